' Emails an invoice as a PDF, looks up UK addresses through a postcode web service, and refreshes
' invoice line prices from a chosen price band. Sending copies the invoice fields into
' FrmPrintInv, has a new instance create the PDF from the user's Documents folder, mails it over
' SMTP, logs a note to tbInvoice and deletes the file. Pressing Enter in the postcode box runs a
' full or partial search. A full search fills a result list whose item IDs the double-click
' handler sends back for a single address. Database work goes through the shared Settings.Sql,
' Settings.Cmd and Settings.Con.
Partial Public Class FrmInvoice
    Inherits System.Windows.Forms.Form

    Private Sub BtnSendEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSendEmail.Click

        ' The sender address is the only field checked before the PDF is built; the customer
        ' address, subject and body are not checked here.
        If TxtFromEmail.Text = vbNullString Then

            MsgBox("Please enter your email address then try again", MsgBoxStyle.Critical)

            TxtFromEmail.Focus()

            Exit Sub

        End If

        ' These values are assigned through FrmPrintInv before Print1 exists, so they must all be
        ' set before CreateInvoicePDF runs. Print1 also gets a reference to this form.
        FrmPrintInv.Total = TxtTotal.Text
        FrmPrintInv.InvDate = CDate(TxtInvDate.Text)
        FrmPrintInv.InvNo = TxtInvNo.Text
        ' The print form gets the purchase order and customer reference as one value, on two
        ' lines.
        FrmPrintInv.CustPONo = TxtCustPo.Text & vbNewLine & TxtCustRef.Text
        FrmPrintInv.CustAccNo = TxtCustAccno.Text
        FrmPrintInv.CustCompName = TxtCustCompName.Text
        FrmPrintInv.CustName = TxtCustName.Text
        FrmPrintInv.CustAddress = TxtCustAddress.Text
        FrmPrintInv.CustAddressLines = TxtCustAddress.Lines
        FrmPrintInv.CustPostCode = TxtCustPostCode.Text
        FrmPrintInv.CustDelCompName = TxtCustDelCompName.Text
        FrmPrintInv.CustDelName = TxtCustDelName.Text
        FrmPrintInv.CustDelAddress = TxtCustDelAddress.Text
        FrmPrintInv.CustDelAddressLines = TxtCustDelAddress.Lines
        FrmPrintInv.CustDelPostCode = TxtCustDelPostCode.Text
        FrmPrintInv.CustCountry = CustCountry

        Dim Print1 As New FrmPrintInv

        Print1.InvoiceForm = Me

        Print1.CreateInvoicePDF()

        Dim AttachmentList As System.Net.Mail.Attachment

        Dim client As System.Net.Mail.SmtpClient

        Dim Email As System.Net.Mail.MailMessage

        ' Only errors from this point on are routed to DispError; the date conversion and PDF
        ' creation above run before the handler is set.
        On Error GoTo DispError

        Dim FromEmail As New System.Net.Mail.MailAddress(TxtFromEmail.Text, Settings.Username)

        Dim ToEmail As New System.Net.Mail.MailAddress(TxtCustEmail.Text, TxtCustCompName.Text)

        Email = New System.Net.Mail.MailMessage(FromEmail, ToEmail)

        Email.Subject = TxtSubject.Text

        Email.Body = TxtBody.Text

        ' This path is built again at the Kill below, which deletes the file after the attempt.
        ' Both expressions must stay identical or the PDF is left behind.
        AttachmentList = New System.Net.Mail.Attachment(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Invoice number - " & TxtInvNo.Text & ".pdf")

        Email.Attachments.Add(AttachmentList)

        client = New System.Net.Mail.SmtpClient(Settings.SMTP, Settings.SMTPPort)

        ' SSL is only turned on inside the authenticated branch. With SMTPAuth false the client
        ' keeps its default of no SSL, whatever SMTPSSLEncrypt says.
        If CBool(Settings.SMTPAuth) = True Then

            client.UseDefaultCredentials = False

            client.Credentials = New System.Net.NetworkCredential(Settings.SMTPUsername, Settings.SMTPPassword)

            If Settings.SMTPSSLEncrypt = "SSL" Then

                client.EnableSsl = True

            End If

        End If

        client.Send(Email)

        MsgBox("Email and PDF invoice attachment sent to " & TxtCustCompName.Text, MsgBoxStyle.Information)

        ' A timestamped line naming the customer company is appended to the existing notes, so
        ' each send adds to the history.
        TxtInvNotes.Text = TxtInvNotes.Text & vbNewLine & Date.Now & vbNewLine & "Invoice emailed to " & TxtCustCompName.Text & vbNewLine

        Settings.Sql = "UPDATE [tbInvoice] SET [Notes]=? WHERE [Id]=?"
        Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
        ' OleDb binds ? placeholders by position, not by name, so Notes must be added before Id to
        ' match the SQL.
        Settings.Cmd.Parameters.AddWithValue("@Notes", TxtInvNotes.Text)
        Settings.Cmd.Parameters.AddWithValue("@Id", InvIdNo)
        Settings.Con.Open()
        Settings.Cmd.ExecuteNonQuery()
        Settings.Con.Close()

    ' Both a successful send and any error raised after On Error GoTo land here. An error is
    ' reported, and the reset below runs either way.
    DispError:
        If Err.Number <> 0 Then MsgBox("The email could not be completed" & vbNewLine & Err.Description, MsgBoxStyle.Critical)

        ' From here on errors are skipped, so the reset runs even when AttachmentList was never
        ' assigned or the PDF file is already gone.
        On Error Resume Next

        AttachmentList.Dispose()

        ' After success or failure the form returns to the first tab and clears the email fields.
        ' Send stays disabled until something else enables it again.
        TcInvDetails.SelectedIndex = 0

        TxtSubject.Text = vbNullString

        TxtBody.Text = vbNullString

        TxtFromEmail.Text = vbNullString

        BtnSendEmail.Enabled = False

        Kill(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Invoice number - " & TxtInvNo.Text & ".pdf")

    End Sub

    Private Sub TxtSearchPostcodeDB_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSearchPostcodeDB.KeyUp

        ' Any key released in the postcode box, not only Enter, clears the invoice fields and
        ' resets the buttons below. A search runs only on Enter.
        On Error GoTo DispError

        DtgPreInv.DataSource = vbNullString

        TimerCredLim.Enabled = False

        BtnPrnInv.Enabled = False
        BtnDelInv.Enabled = False
        BtnEmailCust.Enabled = False
        BtnSaveInv.Enabled = True
        BtnCanSavInv.Enabled = True
        BtnCustomers.Enabled = True

        TxtCustDelCompName.Text = vbNullString
        TxtCustDelName.Text = vbNullString
        TxtCustDelAddress.Text = vbNullString
        TxtCustDelPostCode.Text = vbNullString
        TxtInvNotes.Text = vbNullString
        TxtInvNo.Text = vbNullString
        ' Clearing the invoice resets its date to today rather than leaving it blank.
        TxtInvDate.Text = Date.Today
        TxtNetTotal.Text = vbNullString
        TxtVAT.Text = vbNullString
        TxtTotal.Text = vbNullString
        TxtCustPo.Text = vbNullString
        TxtFromWhere.Text = vbNullString
        CmbBoxInvText.Text = "Select your saved quote text"
        TxtInvText.Text = vbNullString
        TxtSubject.Text = vbNullString
        TxtBody.Text = vbNullString
        TxtFromEmail.Text = vbNullString
        BtnSendEmail.Enabled = False

        ChkBoxPrinted.Checked = False
        ChkBoxPosted.Checked = False
        ChkBoxPaid.Checked = False

        ' This record is local to the handler and is read only by DispError. The search methods
        ' use records of their own.
        Dim Quote As New WebServiceExample.PostcodeWebService.PL_AddressesDataReturnedRecord

        If e.KeyCode = Keys.Enter Then

            On Error GoTo DispError

            ' An empty invoice grid is taken to mean no invoice has been started. The search boxes
            ' are cleared so the user starts again.
            If DtgInvDetails.RowCount = 0 Then

                TxtHouseNoName.Text = vbNullString
                TxtSearchPostcodeDB.Text = vbNullString

                MsgBox("Please click on the 'New Invoice' button before using this feature")

                Exit Sub

            End If

            ' With no PostcodeID, a search runs only for the postcode ZZ99, in any letter case. An
            ' empty house name/number gives the full list search; anything there gives the
            ' single-address search.
            If Settings.PostcodeID = vbNullString Then

                If UCase(TxtSearchPostcodeDB.Text) = "ZZ99" And TxtHouseNoName.Text = vbNullString Then

                    Call FullPostCodeSearch()

                End If

                If UCase(TxtSearchPostcodeDB.Text) = "ZZ99" And Not TxtHouseNoName.Text = vbNullString Then

                    Call PartPostCodeSearch()

                End If

            Else

                ' With a PostcodeID, any non-empty postcode is searched the same way. The Exit Sub
                ' after it means the information message below is never reached in this case.
                If UCase(TxtSearchPostcodeDB.Text) <> vbNullString And TxtHouseNoName.Text = vbNullString Then

                    Call FullPostCodeSearch()

                End If

                If Not UCase(TxtSearchPostcodeDB.Text) = vbNullString And Not TxtHouseNoName.Text = vbNullString Then

                    Call PartPostCodeSearch()

                End If

                Exit Sub

            End If


            ' Only the no-PostcodeID path reaches this point, so after a ZZ99 search the
            ' information message still shows and both search boxes are cleared.
            If Settings.PostcodeID = vbNullString Then

                MsgBox("For more information about the Royal Mail online postcode lookup facility." & vbNewLine & "Please contact Contoso Ltd by telephone or email.", MsgBoxStyle.Information, "Postcode lookup facility")

                TxtHouseNoName.Text = vbNullString
                TxtSearchPostcodeDB.Text = vbNullString

                Exit Sub

            End If

        End If

        Exit Sub

    DispError:

        If Quote.ErrorMessage = vbNullString Then

            MsgBox("Problems connecting to the" & vbNewLine & "Postcode database server.", MsgBoxStyle.Critical)

            Exit Sub

        End If

        MsgBox(Quote.ErrorMessage, MsgBoxStyle.Critical)

    End Sub

    Sub FullPostCodeSearch()

        ' Results from an earlier search are cleared first, so the list only ever shows the
        ' current postcode.
        LstViewPostcodeResults.Items.Clear()

        Dim Wsp As New WebServiceExample.PostcodeWebService.WebService
        Dim SearchReq As New WebServiceExample.PostcodeWebService.PL_SearchPrimaRecord
        Dim Quote As New WebServiceExample.PostcodeWebService.PL_AddressesDataReturnedRecord

        Dim i

        With SearchReq
            .Postcode = TxtSearchPostcodeDB.Text
        End With

        Dim LblDbName = Nothing

        ' When the ID begins with "I", the machine name goes to the service as the second
        ' argument; otherwise Nothing is sent.
        If Strings.Left(Settings.PostcodeID, 1) = "I" Then LblDbName = Environment.MachineName

        ' Call web service method.
        Quote = Wsp.SearchForAddress(Settings.PostcodeID, LblDbName, "UK", SearchReq)

        ' Process returned object.
        If Quote.SearchPerformedWithoutError Then
            ' A message can come back even when the search succeeded; it is shown as a plain
            ' notice and the results are still listed.
            If Quote.ErrorMessage <> vbNullString Then
                MsgBox(Quote.ErrorMessage)
            End If

            With Quote

                LblCreditLeft.Text = .CreditsStatusText
                ' The URL is kept for LnkMoreCredit_LinkClicked, which opens it in the browser
                ' form.
                PostcodeAccountInfo = .BuyMoreCreditsURL

                ' The buy-more-credits link is shown for any searched postcode except ZZ99.
                If UCase(TxtSearchPostcodeDB.Text) <> "ZZ99" Then

                    LnkMoreCredit.Visible = True

                End If

                For i = 0 To .LineCount

                    ' Each result's ID becomes the item's text, with image index 0, and its
                    ' address the first sub-item. The double-click handler reads that ID back to
                    ' fetch the full record.
                    Dim AddLstItem As ListViewItem = LstViewPostcodeResults.Items.Add(.Lines(i).ID, 0)

                    With AddLstItem

                        .SubItems.Add(Quote.Lines(i).Address)

                    End With

                Next

            End With

        Else

            If Quote.ErrorMessage = vbNullString Then

                MsgBox("Problems connecting to the" & vbNewLine & "Postcode database server.", MsgBoxStyle.Critical)

            Else

                MsgBox(Quote.ErrorMessage, MsgBoxStyle.Critical)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Sends the whole postcode box text to the thoroughfare search and appends one address,
    ''' prefixed with the house name/number, to the invoice or delivery address box.
    ''' </summary>
    Sub PartPostCodeSearch()

        Dim Wsp As New WebServiceExample.PostcodeWebService.WebService

        Dim Quote As WebServiceExample.PostcodeWebService.PL_AddressRecord

        Dim LblDbName = Nothing

        If Strings.Left(Settings.PostcodeID, 1) = "I" Then

            LblDbName = Environment.MachineName

        End If

        Quote = Wsp.SearchForThoroughfareAddress(Settings.PostcodeID, LblDbName, "UK", TxtSearchPostcodeDB.Text)


        If Quote.AddressRecordGotWithoutError Then

            If Quote.ErrorMessage <> vbNullString Then

                MsgBox(Quote.ErrorMessage)

            End If

            With Quote

                LblCreditLeft.Text = .CreditsStatusText

                ' ChkBoxDelAdd picks the target: unchecked fills the invoice address and shows tab
                ' 0, checked fills the delivery address and shows tab 1.
                If Not ChkBoxDelAdd.Checked Then

                    ' Company names are cut to their first 50 characters.
                    TxtCustCompName.Text = Strings.Left(.CompanyName, 50)
                    ' The address is appended to whatever the box already holds, so a second
                    ' lookup adds to it. For example, house "12", Line1 "Example Road", empty
                    ' Line2 and Line3 and town "Sometown" gives "12 Example Road", a new line,
                    ' then "Sometown".
                    TxtCustAddress.Text = TxtCustAddress.Text & TxtHouseNoName.Text & " " & .Line1 & vbNewLine

                    If Not .Line2 = vbNullString Then

                        TxtCustAddress.Text = TxtCustAddress.Text & .Line2 & vbNewLine

                    End If

                    If Not .Line3 = vbNullString Then

                        TxtCustAddress.Text = TxtCustAddress.Text & .Line3 & vbNewLine

                    End If

                    TxtCustAddress.Text = TxtCustAddress.Text & .Town

                    ' The county is added on its own line after the town only when ChkBoxCounty is
                    ' ticked. No newline follows it, nor the town.
                    If ChkBoxCounty.Checked Then

                        TxtCustAddress.Text = TxtCustAddress.Text & vbNewLine & .CountyState

                    End If

                    TxtCustPostCode.Text = .PostZipCode

                    TcInvDetails.SelectedIndex = 0

                Else

                    TxtCustDelCompName.Text = Strings.Left(.CompanyName, 50)
                    TxtCustDelAddress.Text = TxtCustDelAddress.Text & TxtHouseNoName.Text & " " & .Line1 & vbNewLine

                    If Not .Line2 = vbNullString Then

                        TxtCustDelAddress.Text = TxtCustDelAddress.Text & .Line2 & vbNewLine

                    End If

                    If Not .Line3 = vbNullString Then

                        TxtCustDelAddress.Text = TxtCustDelAddress.Text & .Line3 & vbNewLine

                    End If

                    TxtCustDelAddress.Text = TxtCustDelAddress.Text & .Town

                    If ChkBoxCounty.Checked Then

                        TxtCustDelAddress.Text = TxtCustDelAddress.Text & vbNewLine & .CountyState

                    End If

                    TxtCustDelPostCode.Text = .PostZipCode

                    TcInvDetails.SelectedIndex = 1

                End If

            End With

        Else

            MsgBox(Quote.ErrorMessage)

        End If

    End Sub

    Private Sub LstViewPostCodeResults_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstViewPostcodeResults.DoubleClick

        ' Errors are skipped from here on: with nothing selected, reading SelectedItems(0) fails,
        ' AddId stays unset and the lookup below still runs.
        On Error Resume Next

        TxtCustCompName.Focus()

        ' Column 0 holds the address ID that FullPostCodeSearch stored as the item text.
        Dim AddId As String = LstViewPostcodeResults.Items(LstViewPostcodeResults.SelectedItems(0).Index).SubItems(0).Text

        Dim Wsp As New WebServiceExample.PostcodeWebService.WebService
        Dim Quote As WebServiceExample.PostcodeWebService.PL_AddressRecord

        Dim LblDbName = Nothing

        If Strings.Left(Settings.PostcodeID, 1) = "I" Then

            LblDbName = Environment.MachineName

        End If

        ' The service arguments follow the same rule as the searches: the machine name is sent
        ' only for an ID starting with "I".
        Quote = Wsp.GetAddressRecord(Settings.PostcodeID, LblDbName, "UK", AddId)

        If Quote.AddressRecordGotWithoutError Then

            If Quote.ErrorMessage <> vbNullString Then MsgBox(Quote.ErrorMessage)

            With Quote

                If Not ChkBoxDelAdd.Checked Then

                    TxtCustCompName.Text = Strings.Left(.CompanyName, 50)
                    ' Unlike PartPostCodeSearch, no house name/number is added, since the record
                    ' from the list holds the full first line. Text is still appended to what the
                    ' box holds.
                    TxtCustAddress.Text = TxtCustAddress.Text & .Line1 & vbNewLine

                    If Not .Line2 = vbNullString Then

                        TxtCustAddress.Text = TxtCustAddress.Text & .Line2 & vbNewLine

                    End If

                    If Not .Line3 = vbNullString Then

                        TxtCustAddress.Text = TxtCustAddress.Text & .Line3 & vbNewLine

                    End If

                    TxtCustAddress.Text = TxtCustAddress.Text & .Town

                    If ChkBoxCounty.Checked Then

                        TxtCustAddress.Text = TxtCustAddress.Text & vbNewLine & .CountyState

                    End If

                    TxtCustPostCode.Text = .PostZipCode

                    TcInvDetails.SelectedIndex = 0

                Else

                    TxtCustDelCompName.Text = Strings.Left(.CompanyName, 50)
                    TxtCustDelAddress.Text = TxtCustDelAddress.Text & .Line1 & vbNewLine

                    If Not .Line2 = vbNullString Then

                        TxtCustDelAddress.Text = TxtCustDelAddress.Text & .Line2 & vbNewLine

                    End If

                    If Not .Line3 = vbNullString Then

                        TxtCustDelAddress.Text = TxtCustDelAddress.Text & .Line3 & vbNewLine

                    End If

                    TxtCustDelAddress.Text = TxtCustDelAddress.Text & .Town

                    If ChkBoxCounty.Checked Then

                        TxtCustDelAddress.Text = TxtCustDelAddress.Text & vbNewLine & .CountyState

                    End If

                    TxtCustDelPostCode.Text = .PostZipCode

                    TcInvDetails.SelectedIndex = 1

                End If

            End With

        Else

            MsgBox(Quote.ErrorMessage)

        End If

    End Sub

    Private Sub LnkMoreCredit_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkMoreCredit.LinkClicked

        ' The browser opens as an MDI child of FrmMain. PostcodeAccountInfo is only set by
        ' FullPostCodeSearch.
        FrmBrowser.MdiParent = FrmMain

        FrmBrowser.WebBrowser.Url = New Uri(PostcodeAccountInfo)

        FrmBrowser.Show()

    End Sub

    Private Sub BtnRefreshRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefreshRate.Click

        ' Loc walks the grid rows from 0, and the loop stops when it reaches Loc3 (RowCount - 1).
        ' A grid with 5 rows therefore updates rows 0 to 3.
        Dim Loc As Integer = 0

        Dim Loc3 As Object = DtgInvDetails.RowCount - 1

        Dim Sell As String = Nothing

        Dim Price As String
        Price = Nothing

        Dim StkCode As String = Nothing

        Dim CmbBoxIndex As Integer
        CmbBoxIndex = CmbBoxBand.SelectedIndex
        ' The band index picks the price column name, which is concatenated into the SQL. Index -1
        ' (nothing selected) matches no case and leaves Sell as Nothing: there is no price to
        ' refresh to, so nothing is done.
        Select Case CmbBoxIndex
            Case Is = "0"
                Sell = "Sell"
            Case Is = "1"
                Sell = "Sell2"
            Case Is = "2"
                Sell = "Sell3"

        End Select
        If Sell = Nothing Then Exit Sub

        FrmMain.PBarMain.Maximum = Loc3

        FrmMain.PBarMain.Visible = True

        Settings.Sql = "SELECT [" & Sell & "] FROM [tbProdDesc] WHERE [Stock Code]='" & StkCode & "'"
        Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Con.Open()

        While Not Loc = Loc3

            StkCode = DtgInvDetails.Item("Stock Code", Loc).Value

            ' Each row gets its own parameterised query for the chosen band column. A Nothing
            ' stock code is sent as an empty string.
            Settings.Sql = "SELECT [" & Sell & "] FROM [tbProdDesc] WHERE [Stock Code]=?"
            Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Cmd.Parameters.AddWithValue("@StockCode", If(StkCode, String.Empty))
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            ' A line whose stock code has no item (a text line) keeps its own price.
            If Settings.Reader.Read Then
                Price = Settings.Reader("" & Sell & "").ToString
            Else
                Price = DtgInvDetails.Item("Sell", Loc).Value
            End If

            ' The lookup happens first, but the first row with an empty stock code ends the loop,
            ' so no row after it is updated.
            If DtgInvDetails.Item("Stock Code", Loc).Value = vbNullString Then Exit While

            DtgInvDetails.Item("Sell", Loc).Value = Price

            ' Line total = quantity × the new price; for example 3 × 4.50 gives 13.50.
            DtgInvDetails.Item("SellTotal", Loc).Value = (DtgInvDetails.Item("Quantity", Loc).Value) * (DtgInvDetails.Item("Sell", Loc).Value)

            ' Tax-exempt invoices force every updated row's VAT percent to "0" before the VAT
            ' columns are worked out.
            If TAXExempt = True Then

                DtgInvDetails.Item("VAT Percent", Loc).Value = "0"

            End If

            If DtgInvDetails.Item("VAT Percent", Loc).Value.ToString = 0 Then

                ' Zero-VAT rows still record in MinusVAT what TaxBand1 would have added to the
                ' line total.
                DtgInvDetails.Item("MinusVAT", Loc).Value = (((DtgInvDetails.Rows(Loc).Cells("SellTotal").Value.ToString) * (Settings.TaxBand1) / 100))

            End If

            ' Rows at "0" copy SellTotal and Cost to two decimals. Every other row adds TaxBand1
            ' whatever its own VAT percent: with SellTotal 10 and TaxBand1 20, IncVAT = 10 × 20 /
            ' 100 + 10 = 12.00.
            If DtgInvDetails.Item("VAT Percent", Loc).Value = "0" Then

                DtgInvDetails.Item("IncVAT", Loc).Value = FormatNumber(DtgInvDetails.Rows(Loc).Cells("SellTotal").Value.ToString, 2)
                DtgInvDetails.Item("CostVAT", Loc).Value = FormatNumber(DtgInvDetails.Rows(Loc).Cells("Cost").Value.ToString, 2)

            Else

                DtgInvDetails.Item("IncVAT", Loc).Value = FormatNumber((((DtgInvDetails.Rows(Loc).Cells("SellTotal").Value.ToString) * (Settings.TaxBand1) / 100) + ((DtgInvDetails.Rows(Loc).Cells("SellTotal").Value.ToString))), 2)
                DtgInvDetails.Item("CostVAT", Loc).Value = FormatNumber((((DtgInvDetails.Rows(Loc).Cells("Cost").Value.ToString) * (Settings.TaxBand1) / 100) + ((DtgInvDetails.Rows(Loc).Cells("Cost").Value.ToString))), 2)

            End If

            ' The grand total and the totals are worked out again after each row, so they stay
            ' current while the bar advances.
            Call CalculateDtgGrandTotal()

            Call GetTotals()

            Loc = Loc + 1

            FrmMain.PBarMain.Value = Loc

        End While

        Settings.Con.Close()

        ' ChangeToEdit is called only when BtnSaveInv is disabled.
        If BtnSaveInv.Enabled = False Then

            Call ChangeToEdit()

        End If

        ' Setting Maximum to Nothing gives 0, resetting the bar before it is hidden.
        FrmMain.PBarMain.Maximum = Nothing

        FrmMain.PBarMain.Visible = False

    End Sub

    Private Sub TxtSearchDescription_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSearchDescription.KeyUp

        ' Typing does not search directly. Each key release sets the interval to 1.5 seconds and
        ' enables TimerSearch, whose Tick handler does the search.
        TimerSearch.Interval = 1500

        TimerSearch.Enabled = True

    End Sub

End Class

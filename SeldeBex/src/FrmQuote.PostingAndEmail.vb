' Filters the quote list, recalculates totals on the quote detail grid, locks or unlocks the
' editing controls, and emails a quote as a PDF. Every filter choice builds an Access SQL string
' into the shared FilterQuotesBy field and then calls Load_QuoteList. Keystrokes in customer and
' quote fields and status changes all go to ChangeToEdit, which puts the form into save mode and
' adds a blank grid row. The tax checkboxes keep a running rate in LblTaxAmount, which
' RecalculateItemsTax copies into Settings.TaxBand1 before it recomputes rows and totals. Emailing
' takes two clicks: BtnEmailCust_Click prepares the subject, the body and the SMTP server, then
' BtnSendEmail_Click creates the PDF, sends it, notes the send on the quote record and deletes the
' file.
Imports System.Data.OleDb
Imports System.IO
Imports System.Runtime
Imports PDFCreatorPilot2
Imports VB = Microsoft.VisualBasic

Partial Public Class FrmQuote
    Inherits Form

#Region " Variables "
#Region "Create and fill datagrid"
#End Region
#End Region

    ''' <summary>
    ''' Each index builds a query on tbQuote, capped at ShowResultsX rows and sorted with the
    ''' highest quote number first. Under On Error Resume Next, a failed conversion or query does
    ''' not raise an error; execution carries on at the next statement.
    ''' </summary>
    Private Sub CmbBoxFilters_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbBoxFilters.SelectedIndexChanged
        On Error Resume Next
        Select Case CmbBoxFilters.SelectedIndex
            Case 0 'Latest Quotes
                FilterQuotesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Quote Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Account Number], [Invoiced] FROM [tbQuote] ORDER BY [Quote Number] DESC"
                Load_QuoteList()
            Case 1 'Users Quotes
                ' Doubling single quotes keeps a value such as Bob's, sent as Bob''s, inside the
                ' SQL string literal.
                FilterQuotesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Quote Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Account Number], [Invoiced] FROM [tbQuote] WHERE [Creator]='" & Replace(Username, "'", "''") & "' ORDER BY [Quote Number] DESC"
                Load_QuoteList()
            Case 2 'Todays Date
                ' The # signs mark an Access date literal, and the value is written month first to
                ' match the MM/dd/yyyy pattern used by every date filter here.
                FilterQuotesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Quote Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Account Number], [Invoiced] FROM [tbQuote] WHERE [Document Date]= #" & Format(Date.Today, "MM/dd/yyyy") & "# ORDER BY [Quote Number] DESC"

                Load_QuoteList()
            Case 3 'Quote No
                Dim QuoteNumber = InputBox("Quote Number", "Filter by date")
                ' Non-numeric input is cleared to Nothing, and that includes the empty string
                ' InputBox returns on Cancel. The check below then exits before the list is
                ' reloaded.
                If Not IsNumeric(QuoteNumber) Then QuoteNumber = Nothing
                FilterQuotesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Quote Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Account Number], [Invoiced] FROM [tbQuote] WHERE [Quote Number]=" & QuoteNumber & " ORDER BY [Quote Number] DESC"

                ' QuoteNumber is a String, and VB treats an empty string as equal to Nothing, so
                ' this catches both cleared and blank input.
                If QuoteNumber = Nothing Then
                    Exit Sub
                End If
                Load_QuoteList()
            Case 4 'Account Number
                Dim AccountNo = InputBox("Customer Account Number", "Filter by date")
                FilterQuotesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Quote Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Account Number], [Invoiced] FROM [tbQuote] WHERE [Account Number]='" & Replace(AccountNo, "'", "''") & "' ORDER BY [Quote Number] DESC"

                ' Cancel or a blank entry returns an empty string, which equals Nothing, so the
                ' list is not reloaded.
                If AccountNo = Nothing Then
                    Exit Sub
                End If
                Load_QuoteList()
            Case 5 'Filtered date Dutch and English
                ' A typed backslash separator becomes a slash before the text is converted to Date
                ' using the current culture.
                Dim InvFirstDate As Date = Replace(InputBox("Start Date", "Filter by date"), "\", "/")
                Dim InvSecondDate As Date = Replace(InputBox("Stop Date", "Filter by date"), "\", "/")

                ' Empty, cancelled or unreadable input leaves the Date at its default value, which
                ' equals Nothing, so the filter is abandoned.
                If InvFirstDate = Nothing Then
                    Exit Sub

                End If

                If InvSecondDate = Nothing Then
                    Exit Sub

                End If

                ' BETWEEN includes both end dates, so quotes dated on the start or stop day are
                ' listed.
                FilterQuotesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Quote Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Account Number], [Invoiced] FROM [tbQuote] WHERE [Document Date] BETWEEN #" & Format(InvFirstDate, "MM/dd/yyyy") & "# AND #" & Format(InvSecondDate, "MM/dd/yyyy") & "# ORDER BY [Quote Number] DESC"

                Load_QuoteList()
            Case 6 'On Date
                Dim FromDate As Date = Replace(InputBox("First Date", "Filter by date"), "\", "/")
                If FromDate = Nothing Then
                    Exit Sub

                End If

                FilterQuotesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Quote Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Account Number], [Invoiced] FROM [tbQuote] WHERE [Document Date]=#" & Format(FromDate, "MM/dd/yyyy") & "# ORDER BY [Quote Number] DESC"
                Load_QuoteList()
            Case 7 'Quotes Invoiced
                ' Access stores a Yes/No True as -1 and False as 0, so cases 7 and 8 split the
                ' quotes by the Invoiced flag.
                FilterQuotesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Quote Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Account Number], [Invoiced] FROM [tbQuote] WHERE [Invoiced]=-1 ORDER BY [Quote Number] DESC"
                Load_QuoteList()
            Case 8 'Quotes UnInvoiced
                FilterQuotesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Quote Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Account Number], [Invoiced] FROM [tbQuote] WHERE [Invoiced]=0 ORDER BY [Quote Number] DESC"
                Load_QuoteList()

        End Select
    End Sub


    ''' <summary>
    ''' Recomputes the row one above the current cell. For example, Quantity 3 and Sell 10 give
    ''' SellTotal 30, and a VAT Percent of 20 gives IncVAT 36.00. Cost 6 gives CostTotal 18 and
    ''' CostVAT 21.60. If the current cell is in row 0 the index is -1, and each failing statement
    ''' is skipped.
    ''' </summary>
    Sub CalculateDtgSubTotal()
        On Error Resume Next

        Dim QtyTotal, Cost, CostExVAT, SellTotal, MinusVAT As Double
        Dim SellExVAT As Double
        Dim CostVAT, SellVAT As Double
        Dim TaxPercent As Double

        SellExVAT = 0

        QtyTotal = DtgQuoDetails.Item("Quantity", DtgQuoDetails.CurrentCell.RowIndex - 1).Value
        SellTotal = DtgQuoDetails.Item("Sell", DtgQuoDetails.CurrentCell.RowIndex - 1).Value
        ' The product is stored as text and read back below, so SellExVAT and CostExVAT come from
        ' the cells just written.
        DtgQuoDetails.Item("SellTotal", DtgQuoDetails.CurrentCell.RowIndex - 1).Value = (QtyTotal * SellTotal).ToString

        'Cost
        Cost = DtgQuoDetails.Item("Cost", DtgQuoDetails.CurrentCell.RowIndex - 1).Value
        DtgQuoDetails.Item("CostTotal", DtgQuoDetails.CurrentCell.RowIndex - 1).Value = (QtyTotal * Cost).ToString

        'Sell + VAT
        SellExVAT = DtgQuoDetails.Item("SellTotal", DtgQuoDetails.CurrentCell.RowIndex - 1).Value
        TaxPercent = DtgQuoDetails.Item("VAT Percent", DtgQuoDetails.CurrentCell.RowIndex - 1).Value
        DtgQuoDetails.Item("IncVAT", DtgQuoDetails.CurrentCell.RowIndex - 1).Value = FormatNumber(SellExVAT * TaxPercent / 100 + SellExVAT, 2)

        'Cost + VAT
        CostExVAT = DtgQuoDetails.Item("CostTotal", DtgQuoDetails.CurrentCell.RowIndex - 1).Value.ToString
        TaxPercent = DtgQuoDetails.Item("VAT Percent", DtgQuoDetails.CurrentCell.RowIndex - 1).Value
        DtgQuoDetails.Item("CostVAT", DtgQuoDetails.CurrentCell.RowIndex - 1).Value = FormatNumber(CostExVAT * TaxPercent / 100 + CostExVAT, 2)

        ' For a zero-rated row, MinusVAT holds the tax that TaxBand1 would have added. For
        ' example, SellTotal 30 at a band of 21 gives 6.3. Any other row gets 0.
        If DtgQuoDetails.Item("VAT Percent", DtgQuoDetails.CurrentCell.RowIndex - 1).Value = 0 Then
            DtgQuoDetails.Item("MinusVAT", (DtgQuoDetails.CurrentCell.RowIndex - 1)).Value = (DtgQuoDetails.Rows(DtgQuoDetails.CurrentCell.RowIndex - 1).Cells("SellTotal").Value * Settings.TaxBand1) / 100
        Else
            DtgQuoDetails.Item("MinusVAT", (DtgQuoDetails.CurrentCell.RowIndex - 1)).Value = 0
        End If

        ' These calls run after this row's cells hold their new values.
        CalculateDtgGrandTotal()
        GetTotals()
    End Sub

#Region "Controls"
    ''' <summary>
    ''' Locks the quote against changes. Because ChangeToEdit exits while the grid is read-only, key
    ''' handlers cannot switch back to save mode. BtnPrnQuo and BtnAccInfo are left as they are.
    ''' </summary>
    Public Sub PostQuote()

        DtgQuoDetails.ReadOnly = True
        ' Commits any cell that is still being edited, so its value stays in the grid.
        DtgQuoDetails.EndEdit()
        BtnCustomers.Enabled = False
        BtnSaveQuo.Enabled = False
        BtnCanSavQuo.Enabled = False
        BtnDelQuo.Enabled = False
        BtnQuoToInv.Enabled = False
        BtnRefreshRate.Enabled = False
        HScrollProf.Enabled = False
        BtnSetMainNet.Enabled = False
        BtnDateTime.Enabled = False

        TxtCustAccno.ReadOnly = True
        TxtCustCompName.ReadOnly = True
        TxtCustName.ReadOnly = True
        TxtCustAddress.ReadOnly = True
        TxtCustPostCode.ReadOnly = True
        TxtCustTelephone.ReadOnly = True
        TxtCustFax.ReadOnly = True
        TxtCustEmail.ReadOnly = True
        TxtCustPo.ReadOnly = True
        TxtToWhere.ReadOnly = True

        ChkBoxPrinted.Enabled = False
        ChkBoxInvoiced.Enabled = False
        CmbBoxBand.Enabled = False
        CmbBoxStatus.Enabled = False
        TxtQuoNotes.ReadOnly = True
        TxtQuoNo.ReadOnly = True
        TxtQuoDate.ReadOnly = True

        If TxtQuoNo.Text = Nothing Then Exit Sub
    End Sub
    ''' <summary>
    ''' Reverses PostQuote and also enables BtnAccInfo and BtnPrnQuo. The save and cancel buttons
    ''' stay as they were until the first edit calls ChangeToEdit.
    ''' </summary>
    Public Sub UnPostQuote()

        DtgQuoDetails.ReadOnly = False
        BtnCustomers.Enabled = True
        BtnAccInfo.Enabled = True
        BtnDelQuo.Enabled = True
        BtnPrnQuo.Enabled = True
        BtnQuoToInv.Enabled = True
        BtnRefreshRate.Enabled = True
        HScrollProf.Enabled = True
        BtnSetMainNet.Enabled = True
        BtnDateTime.Enabled = True

        TxtCustAccno.ReadOnly = False
        TxtCustCompName.ReadOnly = False
        TxtCustName.ReadOnly = False
        TxtCustAddress.ReadOnly = False
        TxtCustPostCode.ReadOnly = False
        TxtCustTelephone.ReadOnly = False
        TxtCustFax.ReadOnly = False
        TxtCustEmail.ReadOnly = False
        TxtCustPo.ReadOnly = False
        TxtToWhere.ReadOnly = False

        ChkBoxPrinted.Enabled = True
        ChkBoxInvoiced.Enabled = True
        CmbBoxBand.Enabled = True
        CmbBoxStatus.Enabled = True
        TxtQuoNotes.ReadOnly = False
        TxtQuoNo.ReadOnly = False
        TxtQuoDate.ReadOnly = False
    End Sub
    '***********************************************************************************************************
    '*                                                                                                         *
    '*      Change only need to be sub and called from different controls TxtBoxes, Combo ect) just change sub  *
    '*                                             name each time                                              *
    '*                                                                                                         *
    '***********************************************************************************************************
    Sub ChangeToEdit()
        ' The grid's ReadOnly flag serves as the posted marker, and a quote with no customer
        ' account is never put into save mode.
        On Error Resume Next
        If DtgQuoDetails.ReadOnly Then Exit Sub
        If TxtCustAccno.Text = Nothing Then Exit Sub
        ' Printing, deleting and converting are blocked while changes are unsaved, and save or
        ' cancel become available.
        BtnPrnQuo.Enabled = False
        BtnDelQuo.Enabled = False
        BtnQuoToInv.Enabled = False
        BtnSaveQuo.Enabled = True
        BtnCanSavQuo.Enabled = True
        BtnCustomers.Enabled = True

        ' If the second-to-last grid row already has a Sell of "0.00", a blank line is waiting and
        ' none is added. Otherwise one more is appended.
        If DtgQuoDetails.Item("Sell", DtgQuoDetails.Rows.Count - 2).Value = "0.00" Then
        Else

            ' The eleven values fill the columns in order: four blanks, a quantity of 1 and six
            ' zero amounts.
            Dim OneRow As String() = {"", "", "", "", "1", "0.00", "0.00", "0.00", "0.00", "0.00", "0.00"}
            Dim RowsToAdd As DataGridViewRowCollection = DtgQuoDetails.Rows
            RowsToAdd.Add(OneRow)
            RowsToAdd = Nothing

        End If
    End Sub

    Private Sub CmbBoxStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbBoxStatus.SelectedIndexChanged
        ChangeToEdit()
    End Sub
    Private Sub TxtFromPo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ChangeToEdit()
    End Sub
    ''' <summary>
    ''' Any keystroke in these handled fields goes to ChangeToEdit, even one that changes nothing,
    ''' such as an arrow key.
    ''' </summary>
    Private Sub TxtFromQuote_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtToWhere.KeyDown
        ChangeToEdit()
    End Sub
    Private Sub TxtCustPo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCustPo.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustEmail_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtCustEmail.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustFax_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtCustFax.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustTelephone_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtCustTelephone.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustPostCode_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtCustPostCode.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustAddress_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtCustAddress.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustName_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtCustName.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustCompName_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtCustCompName.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustNotes_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtQuoNotes.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtSerials_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ChangeToEdit()
    End Sub

    Private Sub TxtEnterSerialNo_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ChangeToEdit()
    End Sub

    Private Sub ChkBoxState_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkBoxTax1.CheckedChanged
        ' Adding a numeric value to the label's text adds the two numbers in VB, so the label
        ' keeps a running sum of the checked rates. For example, 0 plus a state rate of 4 gives 4,
        ' adding a county rate of 1.5 gives 5.5, and unchecking the state rate leaves 1.5.
        If ChkBoxTax1.Checked = True Then
            LblTaxAmount.Text += Val(Settings.USCanTax1)
        ElseIf ChkBoxTax1.Checked = False Then
            LblTaxAmount.Text -= Val(Settings.USCanTax1)
        End If
        RecalculateItemsTax()
    End Sub
    Private Sub ChkBoxCounty_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkBoxTax2.CheckedChanged
        If ChkBoxTax2.Checked = True Then
            LblTaxAmount.Text += Val(Settings.USCanTax2)
        ElseIf ChkBoxTax2.Checked = False Then
            LblTaxAmount.Text -= Val(Settings.USCanTax2)
        End If
        RecalculateItemsTax()
    End Sub
    Private Sub ChkBoxCity_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkBoxTax3.CheckedChanged
        If ChkBoxTax3.Checked = True Then
            LblTaxAmount.Text += Val(Settings.USCanTax3)
        ElseIf ChkBoxTax3.Checked = False Then
            LblTaxAmount.Text -= Val(Settings.USCanTax3)
        End If
        RecalculateItemsTax()
    End Sub
#End Region

    ''' <summary>
    ''' Applies only when Settings.Country is "United States ($)". In that case the summed label
    ''' rate becomes Settings.TaxBand1 for every row. Any other country leaves the rows unchanged.
    ''' </summary>
    Sub RecalculateItemsTax()
        On Error Resume Next
        Dim RowNo As Integer = 0
        Dim LastRow As Integer = DtgQuoDetails.RowCount - 1

        If Settings.Country = "United States ($)" Then
            Settings.TaxBand1 = LblTaxAmount.Text
        Else
            Exit Sub
        End If

        ' Visits every row except the last grid row, which the loop stops before.
        While RowNo <> LastRow
            If DtgQuoDetails.Item("VAT Percent", RowNo).Value = "0" Then
                DtgQuoDetails("IncVAT", RowNo).Value = DtgQuoDetails.Rows(RowNo).Cells("Sell").Value.ToString
            Else
                ' Uses the unit Sell value, not the quantity total. For example, Sell 10 at a rate
                ' of 5.5 gives 10.55. Rows at a "0" VAT Percent copy Sell unchanged.
                DtgQuoDetails("IncVAT", RowNo).Value = FormatNumber(DtgQuoDetails.Rows(RowNo).Cells("Sell").Value.ToString * Settings.TaxBand1 / 100 + DtgQuoDetails.Rows(RowNo).Cells("Sell").Value.ToString, 2)
            End If
            RowNo += 1
        End While
        LblTaxAmount.Text = Settings.TaxBand1

        ' CalculateDtgSubTotal then rewrites IncVAT for the row above the current cell from its
        ' quantity total and its own VAT Percent.
        CalculateDtgSubTotal()
        CalculateDtgGrandTotal()
        GetTotals()
        ' A tax change counts as an edit, so the quote has to be saved again.
        ChangeToEdit()
    End Sub

#Region "Email"

    ''' <summary>
    ''' Prepares the email fields but does not send anything. Sending waits for BtnSendEmail, which
    ''' this handler enables.
    ''' </summary>
    Private Sub BtnEmailCust_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnEmailCust.Click
        If Settings.Useremail <> Nothing Then
            TxtFromEmail.Text = Settings.Useremail
        End If
        ' Both a customer address and a quote number are needed, because the subject, the body and
        ' the PDF file name are all built from the quote number.
        If TxtCustEmail.Text = Nothing Or TxtQuoNo.Text = Nothing Then MsgBox("Missing email address or not a complete quote" & vbNewLine & "This email was not sent", MsgBoxStyle.Critical) : Exit Sub
        If Settings.SMTP = Nothing Then
            Dim SmtpServer As Object = InputBox("Enter your email (SMTP) outgoing server address" & vbNewLine & vbNewLine & "For example:" & vbNewLine & "smtp.myisp.net", "SMTP Settings")
            ' Cancel or a blank entry stops here, before anything is stored.
            If SmtpServer = Nothing Then Exit Sub
            ' OleDb binds "?" placeholders by position, so the parameter name is only a label. The
            ' UPDATE has no WHERE, so every tbHouseKeeping row receives the server.
            Settings.Sql = "UPDATE [tbHouseKeeping] SET [SMTP]=?"
            Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Cmd.Parameters.AddWithValue("@SMTP", SmtpServer)
            ' Finally closes the connection even if the update fails. The error still propagates,
            ' and Settings.SMTP is then left unset.
            Try
                Settings.Con.Open()
                Settings.Cmd.ExecuteNonQuery()
            Finally
                Settings.Con.Close()
            End Try

            Settings.SMTP = SmtpServer
        End If
        TxtSubject.Text = "Quote number " & TxtQuoNo.Text & ", Quote date " & TxtQuoDate.Text

        TxtBody.Text = "Hello," & vbNewLine & "Find attached is your quote number " & TxtQuoNo.Text & vbNewLine & vbNewLine & vbNewLine & vbNewLine & Settings.UrCompanyName
        ' Switches to the fifth tab page of TcQuoDetails.
        TcQuoDetails.SelectedIndex = 4
        BtnSendEmail.Enabled = True
        TxtFromEmail.Focus()
    End Sub

    Private Sub BtnSendEmail_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSendEmail.Click
        Dim MailAtt As Net.Mail.Attachment
        Dim SmtpMail As Net.Mail.SmtpClient
        Dim MailMsg As Net.Mail.MailMessage
        ' The sender address is required because MailAddress is built from it below.
        If TxtFromEmail.Text = Nothing Then MsgBox("Please enter your email address then try again", MsgBoxStyle.Critical) : TxtFromEmail.Focus() : Exit Sub

        'Create the PDF
        FrmPrintQuo.Total = TxtTotal.Text
        FrmPrintQuo.QuoDate = TxtQuoDate.Text
        FrmPrintQuo.QuoNo = TxtQuoNo.Text
        FrmPrintQuo.CustAccNo = TxtCustAccno.Text
        FrmPrintQuo.CustCompName = TxtCustCompName.Text
        FrmPrintQuo.CustName = TxtCustName.Text
        FrmPrintQuo.CustAddress = TxtCustAddress.Text
        FrmPrintQuo.CustAddressLines = TxtCustAddress.Lines
        FrmPrintQuo.CustPostCode = TxtCustPostCode.Text
        FrmPrintQuo.CustCountry = CustCountry

        Dim FrmPrint As New FrmPrintQuo
        FrmPrint.QuoteForm = Me

        FrmPrintQuo.CreateQuotePDF()


        ' Error handling starts only after the PDF step. From here on, any failure jumps to
        ' TheEnd, which shows Err.Description.
        On Error GoTo TheEnd

        Dim MailFrom As New Net.Mail.MailAddress(TxtFromEmail.Text, Settings.Username)
        Dim MailTo As New Net.Mail.MailAddress(TxtCustEmail.Text, TxtCustCompName.Text)

        MailMsg = New Net.Mail.MailMessage(MailFrom, MailTo)

        MailMsg.Subject = TxtSubject.Text
        MailMsg.Body = TxtBody.Text
        ' The attachment is read from My Documents as "Quote number - <number>.pdf", for example
        ' "Quote number - 1042.pdf". The file is deleted from the same path at the end.
        MailAtt = New Net.Mail.Attachment(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Quote number - " & TxtQuoNo.Text & ".pdf")

        MailMsg.Attachments.Add(MailAtt)
        SmtpMail = New Net.Mail.SmtpClient(Settings.SMTP, Settings.SMTPPort)

        ' Credentials are set only when SMTPAuth is on, and SSL is turned on only when
        ' authentication is on and SMTPSSLEncrypt equals "SSL".
        If Settings.SMTPAuth Then
            SmtpMail.UseDefaultCredentials = False
            SmtpMail.Credentials = New System.Net.NetworkCredential(Settings.SMTPUsername, Settings.SMTPPassword)
            If Settings.SMTPSSLEncrypt = "SSL" Then
                SmtpMail.EnableSsl = True
            End If
        End If

        SmtpMail.Send(MailMsg)
        MsgBox("Email and PDF quote attachment sent to " & TxtCustCompName.Text, MsgBoxStyle.Information)

        'Save the date send to Notes
        TxtQuoNotes.Text += vbNewLine & Date.Now & "" & vbNewLine & "Quote emailed to " & TxtCustCompName.Text & vbNewLine

        ' QuoIdNo selects the record. The notes, now carrying the timestamped line, are passed as
        ' a long text parameter.
        Settings.Sql = "UPDATE [tbQuote] SET [Notes]=? WHERE [Id]=" & QuoIdNo & ""
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Cmd.Parameters.Add("@Notes", OleDbType.LongVarWChar).Value = TxtQuoNotes.Text
        Settings.Con.Open()
        Settings.Cmd.ExecuteNonQuery()
        Settings.Con.Close()

' Both a successful send, where Err.Number is 0, and a failure reach this point, so the cleanup
' below always runs.
TheEnd:
        If Err.Number <> 0 Then MsgBox("The email could not be completed" & vbNewLine & Err.Description, MsgBoxStyle.Critical)
        'Dispose of pdf file
        On Error Resume Next
        Settings.Con.Close()
        ' Disposing the attachment releases its open stream on the PDF, which must happen before
        ' Kill can delete the file.
        MailAtt.Dispose()
        'delte files after sending email
        TcQuoDetails.SelectedIndex = 0
        TxtSubject.Text = Nothing
        TxtBody.Text = Nothing
        TxtFromEmail.Text = Nothing
        BtnSendEmail.Enabled = False

        ' Deletes the PDF whether or not the send succeeded. The path is rebuilt from TxtQuoNo, so
        ' it has to match the name used for the attachment.
        Kill(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Quote number - " & TxtQuoNo.Text & ".pdf")

    End Sub
#End Region
End Class

' Handles the quote form's postcode lookups, product search, price band refresh, print hand-off
' and row totals. Pressing Enter in the postcode box runs either a full search, which fills a
' result list, or a thoroughfare search, which writes the customer address directly;
' double-clicking a result then fetches that one address record. A full search stores the URL for
' buying more lookup credits, and the link label later opens it. The price band refresh and the
' product search share Settings.Con, and the refresh recalculates each row's totals before
' CalculateDtgGrandTotal sums the grid into the form's total fields.
Imports WebServiceExample.PostcodeWebService
Imports PDFCreatorPilot2
Partial Public Class FrmQuote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any key released here, not only Enter, clears the customer fields, quote number, notes and
    ''' email text, and resets the buttons to the unsaved state, so the customer details start empty
    ''' before a lookup fills them.
    ''' </summary>
    Private Sub TxtSearchPostcodeDB_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSearchPostcodeDB.KeyUp
        On Error GoTo L0
        DtgPreInv.DataSource = Nothing
        TimerCredLim.Enabled = False
        BtnQuoToInv.Enabled = False
        BtnPrnQuo.Enabled = False
        BtnDelQuo.Enabled = False
        BtnEmailCust.Enabled = False
        BtnSaveQuo.Enabled = True
        BtnCanSavQuo.Enabled = True
        BtnCustomers.Enabled = True
        TxtCustAccno.Text = Nothing
        TxtCustCompName.Text = Nothing
        TxtCustName.Text = Nothing
        TxtCustAddress.Text = Nothing
        TxtCustPostCode.Text = Nothing
        TxtCustTelephone.Text = Nothing
        TxtCustFax.Text = Nothing
        TxtCustEmail.Text = Nothing
        TxtQuoNotes.Text = Nothing
        TxtQuoNo.Text = Nothing
        TxtQuoDate.Text = Date.Today
        TxtCustPo.Text = Nothing
        TxtToWhere.Text = Nothing
        CmbBoxQuoText.Text = "Select your saved quote text"
        TxtQuoText.Text = Nothing
        TxtSubject.Text = Nothing
        TxtBody.Text = Nothing
        TxtFromEmail.Text = Nothing
        BtnSendEmail.Enabled = False
        ChkBoxPrinted.Checked = False
        ChkBoxInvoiced.Checked = False
        ' Record is never filled by a web call in this handler; the error handler shows its
        ' ErrorMessage when one is set and a generic connection message otherwise.
        Dim Record As New WebServiceExample.PostcodeWebService.PL_AddressesDataReturnedRecord

        If e.KeyCode = Keys.Enter Then
            On Error GoTo L0
            ' An empty quote grid means no quote has been started, so the lookup is refused and
            ' both search boxes are cleared.
            If DtgQuoDetails.RowCount = 0 Then
                TxtHouseNoName.Text = Nothing
                TxtSearchPostcodeDB.Text = Nothing
                MsgBox("Please click on the 'New Quote' button before using this feature")
                Exit Sub
            End If
            ' With no PostcodeID configured, searches run only for the literal "ZZ99". In every
            ' other case control falls through to the information message below, which also clears
            ' both boxes.
            If Settings.PostcodeID = Nothing Then
                If UCase(TxtSearchPostcodeDB.Text) = "ZZ99" And TxtHouseNoName.Text = vbNullString Then
                    FullPostCodeSearch()
                End If
                If UCase(TxtSearchPostcodeDB.Text) = "ZZ99" And Not TxtHouseNoName.Text = vbNullString Then
                    PartPostCodeSearch()
                End If
            Else
                ' With a PostcodeID, any non-empty postcode is searched: an empty house number or
                ' name gives the full search list, and a filled one gives a direct thoroughfare
                ' lookup.
                If Not UCase(TxtSearchPostcodeDB.Text) = vbNullString And TxtHouseNoName.Text = vbNullString Then
                    FullPostCodeSearch()
                End If
                If Not UCase(TxtSearchPostcodeDB.Text) = vbNullString And Not TxtHouseNoName.Text = vbNullString Then
                    PartPostCodeSearch()
                End If
                Exit Sub
            End If

            ' Only reached when PostcodeID is Nothing, because the configured branch exits above.
            If Settings.PostcodeID = Nothing Then
                MsgBox("For more information about the Royal Mail online postcode lookup facility." & vbNewLine & _
                       "Please contact Northwind Trading by telephone or email.", MsgBoxStyle.Information, "Postcode lookup facility")
                TxtHouseNoName.Text = vbNullString
                TxtSearchPostcodeDB.Text = vbNullString
            End If
        End If
        Exit Sub
L0:
        If Record.ErrorMessage = Nothing Then
            MsgBox("Problems connecting to the" & vbNewLine & "Postcode database server.", MsgBoxStyle.Critical)
        Else
            MsgBox(Record.ErrorMessage, MsgBoxStyle.Critical)
        End If
    End Sub
    ''' <summary>
    ''' Lists every address for the postcode in LstViewPostcodeResults. Each item's text is the line
    ''' ID, which LstViewPostCodeResults_DoubleClick later sends to GetAddressRecord, and its
    ''' subitem is the readable address.
    ''' </summary>
    Sub FullPostCodeSearch()
        LstViewPostcodeResults.Items.Clear()
        Dim PostcodeService As New WebServiceExample.PostcodeWebService.WebService
        Dim SearchParameters As New WebServiceExample.PostcodeWebService.PL_SearchPrimaRecord
        With SearchParameters
            .Postcode = TxtSearchPostcodeDB.Text
        End With
        Dim AskingMachine = Nothing
        Dim SearchResults As New WebServiceExample.PostcodeWebService.PL_AddressesDataReturnedRecord

        ' A PostcodeID starting with "I" also sends this machine's name with the request;
        ' otherwise Nothing is sent.
        If Strings.Left(Settings.PostcodeID, 1) = "I" Then AskingMachine = Environment.MachineName
        SearchResults = PostcodeService.SearchForAddress(Settings.PostcodeID, AskingMachine, "UK", SearchParameters)

        ' Success can still carry an ErrorMessage, so that message is shown as a plain notice
        ' before the results are used.
        If SearchResults.SearchPerformedWithoutError = True Then
            If Not SearchResults.ErrorMessage = Nothing Then
                MsgBox(SearchResults.ErrorMessage)
            End If

            With SearchResults
                LblCreditLeft.Text = .CreditsStatusText
                ' Kept for LnkMoreCredit_LinkClicked, which opens this URL.
                PostcodeAccountInfo = .BuyMoreCreditsURL
                ' The "ZZ99" postcode never shows the buy-more-credits link.
                If Not UCase(TxtSearchPostcodeDB.Text) = "ZZ99" Then
                    LnkMoreCredit.Visible = True
                End If
                For I As Object = 0 To .LineCount
                    Dim aResult As ListViewItem = LstViewPostcodeResults.Items.Add(.Lines(I).ID, 0)
                    aResult.SubItems.Add(.Lines(I).Address)
                Next
            End With
        Else
            If SearchResults.ErrorMessage = Nothing Then
                MsgBox("Problems connecting to the" & vbNewLine & "Postcode database server.", MsgBoxStyle.Critical)
            Else
                MsgBox(SearchResults.ErrorMessage, MsgBoxStyle.Critical)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up one address from the postcode and fills the customer fields directly, with no
    ''' result list. It switches to the first tab so the filled fields are visible.
    ''' </summary>
    Sub PartPostCodeSearch()
        Dim PostcodeService As New WebServiceExample.PostcodeWebService.WebService
        Dim AddRec As PL_AddressRecord
        Dim AskingMachine = Nothing
        If Strings.Left(Settings.PostcodeID, 1) = "I" Then AskingMachine = Environment.MachineName
        AddRec = PostcodeService.SearchForThoroughfareAddress(Settings.PostcodeID, AskingMachine, "UK", _
                                                              TxtSearchPostcodeDB.Text)
        TcQuoDetails.SelectedIndex = 0
        If AddRec.AddressRecordGotWithoutError = True Then
            If Not AddRec.ErrorMessage = Nothing Then
                MsgBox(AddRec.ErrorMessage)
            End If
            ' Address found!
            With AddRec
                LblCreditLeft.Text = .CreditsStatusText
                TxtCustCompName.Text = Strings.Left(.CompanyName, 50)
                ' Appends rather than replaces. The address box is already empty because the key
                ' handler cleared it. The house number or name typed by the user goes before
                ' Line1.
                TxtCustAddress.Text = TxtCustAddress.Text & TxtHouseNoName.Text & " " & .Line1 & vbNewLine
                ' In VB a String compared with = Nothing is also true for "", so empty Line2 and
                ' Line3 are skipped. For example, "12", Line1 "Mill Lane", an empty Line2 and
                ' Line3, and Town "Leeds" give "12 Mill Lane", a new line, then "Leeds".
                If Not .Line2 = Nothing Then TxtCustAddress.Text = TxtCustAddress.Text & .Line2 & vbNewLine
                If Not .Line3 = Nothing Then TxtCustAddress.Text = TxtCustAddress.Text & .Line3 & vbNewLine
                TxtCustAddress.Text = TxtCustAddress.Text & .Town
                ' The county is added on its own last line only when ChkBoxCounty is ticked;
                ' otherwise the town ends the address with no trailing new line.
                If ChkBoxCounty.Checked = True Then TxtCustAddress.Text = TxtCustAddress.Text & vbNewLine _
                 & .CountyState
                TxtCustPostCode.Text = .PostZipCode
            End With
        Else
            MsgBox(AddRec.ErrorMessage)
        End If
    End Sub
    ''' <summary>
    ''' Fetches the full record for the double-clicked result. SubItems(0) of a ListViewItem is the
    ''' item's own text, which is the line ID stored by FullPostCodeSearch. On Error Resume Next
    ''' lets any failing statement be passed over.
    ''' </summary>
    Private Sub LstViewPostCodeResults_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstViewPostcodeResults.DoubleClick
        On Error Resume Next
        TxtCustCompName.Focus()
        Dim AddrRecord As PL_AddressRecord
        Dim AddAsString As String
        AddAsString = LstViewPostcodeResults.Items.Item(LstViewPostcodeResults.SelectedItems(0).Index).SubItems(0).Text
        Dim PostcodeService As New WebServiceExample.PostcodeWebService.WebService
        Dim AskingMachine = Nothing
        ' Cleared first because the lines below append, so double-clicking several results never
        ' stacks addresses.
        TxtCustAddress.Text = Nothing
        If Strings.Left(Settings.PostcodeID, 1) = "I" Then AskingMachine = Environment.MachineName
        AddrRecord = PostcodeService.GetAddressRecord(Settings.PostcodeID, AskingMachine, "UK", AddAsString)
        TcQuoDetails.SelectedIndex = 0

        If AddrRecord.AddressRecordGotWithoutError = True Then
            If Not AddrRecord.ErrorMessage = Nothing Then
                MsgBox(AddrRecord.ErrorMessage)
            End If
            ' Builds the same layout as PartPostCodeSearch, except that no typed house number is
            ' put before Line1.
            With AddrRecord
                TxtCustCompName.Text = Strings.Left(.CompanyName, 50)
                TxtCustAddress.Text = TxtCustAddress.Text & .Line1 & vbNewLine
                If Not .Line2 = Nothing Then TxtCustAddress.Text = TxtCustAddress.Text & .Line2 & vbNewLine
                If Not .Line3 = Nothing Then TxtCustAddress.Text = TxtCustAddress.Text & .Line3 & vbNewLine
                TxtCustAddress.Text = TxtCustAddress.Text & .Town
                If ChkBoxCounty.Checked = True Then TxtCustAddress.Text = TxtCustAddress.Text & vbNewLine & .CountyState
                TxtCustPostCode.Text = .PostZipCode
            End With
        Else
            MsgBox(AddrRecord.ErrorMessage)
        End If
    End Sub

    ''' <summary>
    ''' Opens the stored buy-credits URL in the browser form as an MDI child of FrmMain.
    ''' </summary>
    Private Sub LnkMoreCredit_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkMoreCredit.LinkClicked
        FrmBrowser.MdiParent = FrmMain
        FrmBrowser.WebBrowser.Url = New Uri(PostcodeAccountInfo)
        FrmBrowser.Show()
    End Sub
    ''' <summary>
    ''' Reprices every quote row from the price column of the selected band and recomputes each
    ''' row's totals and VAT.
    ''' </summary>
    Private Sub BtnRefreshRate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRefreshRate.Click
        Dim Counter As Integer = 0
        Dim CurrencyBand As String = Nothing
        Dim Rate As String = Nothing
        Dim sCode As String = Nothing
        ' RowCount - 1 leaves out the last grid row, so rows 0 to RowCount - 2 are processed, and
        ' that count is also the progress bar maximum.
        Dim DtgCounter As Object = DtgQuoDetails.RowCount - 1
        ' Maps the band to a column name. Column names cannot be parameters, so only these three
        ' fixed names reach the SQL text. With no band selected, CurrencyBand stays Nothing and
        ' nothing is refreshed.
        Select Case CmbBoxBand.SelectedIndex
            Case "0"
                CurrencyBand = "Sell"
            Case "1"
                CurrencyBand = "Sell2"
            Case "2"
                CurrencyBand = "Sell3"
        End Select
        ' No band selected means nothing to refresh, so nothing is changed.
        If CurrencyBand = Nothing Then Exit Sub

        FrmMain.PBarMain.Maximum = DtgCounter
        FrmMain.PBarMain.Visible = True
        '========Rates Update progress Bar========
        Settings.Con.Open()
        While Not Counter = DtgCounter
            sCode = DtgQuoDetails.Item("Stock Code", Counter).Value
            Settings.Sql = "SELECT [" & CurrencyBand & "] FROM [tbProdDesc] WHERE [Stock Code]=?"
            Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Cmd.Parameters.AddWithValue("@StockCode", If(sCode, ""))
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)

            ' When no product matches the stock code, the row's current Sell price is kept as the
            ' rate.
            If Settings.Reader.Read Then
                Rate = Settings.Reader.Item(CurrencyBand).ToString
            Else
                Rate = DtgQuoDetails.Item("Sell", Counter).Value
            End If
            ' The loop stops at the first row with no stock code, and that row keeps its values.
            If DtgQuoDetails.Item("Stock Code", Counter).Value = Nothing Then
                Exit While
            End If

            DtgQuoDetails.Item("Sell", Counter).Value = Rate
            ' For example, Quantity 3 and Sell 2.50 give a SellTotal of 7.50.
            DtgQuoDetails.Item("SellTotal", Counter).Value = DtgQuoDetails.Item("Quantity", Counter).Value * DtgQuoDetails.Item("Sell", Counter).Value
            ' A tax-exempt customer has every refreshed row forced to a VAT percent of "0".
            If TAXExempt = True Then DtgQuoDetails.Item("VAT Percent", Counter).Value = "0"
            ' MinusVAT is set only for zero-VAT rows, as SellTotal times TaxBand1 / 100. With
            ' SellTotal 7.50 and TaxBand1 20 it is 1.50. Rows with VAT keep their existing
            ' MinusVAT.
            If DtgQuoDetails.Item("VAT Percent", Counter).Value.ToString = 0 Then
                DtgQuoDetails.Item("MinusVAT", Counter).Value = DtgQuoDetails.Rows(Counter).Cells("SellTotal").Value.ToString * Settings.TaxBand1 / 100
            End If
            'MinusVat column
            If DtgQuoDetails.Item("VAT Percent", Counter).Value = "0" Then
                DtgQuoDetails.Item("IncVAT", Counter).Value = FormatNumber(DtgQuoDetails.Rows(Counter).Cells("SellTotal").Value.ToString, 2)
                DtgQuoDetails.Item("CostVAT", Counter).Value = FormatNumber(DtgQuoDetails.Rows(Counter).Cells("Cost").Value.ToString, 2)
            Else
                ' With VAT, IncVAT is SellTotal plus TaxBand1 percent of it: 7.50 * 20 / 100 +
                ' 7.50 = 9.00. CostVAT is built the same way from Cost. Zero-VAT rows copy the net
                ' values instead.
                DtgQuoDetails.Item("IncVAT", Counter).Value = FormatNumber((DtgQuoDetails.Rows(Counter).Cells("SellTotal").Value.ToString * Settings.TaxBand1 / 100) + DtgQuoDetails.Rows(Counter).Cells("SellTotal").Value.ToString, 2)
                DtgQuoDetails.Item("CostVAT", Counter).Value = FormatNumber((DtgQuoDetails.Rows(Counter).Cells("Cost").Value.ToString * Settings.TaxBand1 / 100) + DtgQuoDetails.Rows(Counter).Cells("Cost").Value.ToString, 2)
            End If
            ' The totals are recomputed after every row, so they stay current while the progress
            ' bar advances.
            CalculateDtgGrandTotal()
            GetTotals()
            Counter += 1
            FrmMain.PBarMain.Value = Counter
        End While
        Settings.Con.Close()
        ' ChangeToEdit is called only when the save button is disabled.
        If BtnSaveQuo.Enabled = False Then ChangeToEdit()
        FrmMain.PBarMain.Maximum = 0
        FrmMain.PBarMain.Visible = False
    End Sub
    ''' <summary>
    ''' Each key release sets the interval to 1500 ms and enables the timer, so the search runs from
    ''' the tick. The tick then disables the timer, so each enabling gives one search.
    ''' </summary>
    Private Sub TxtSearchDescription_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSearchDescription.KeyUp
        TimerSearch.Interval = 1500
        TimerSearch.Enabled = True
    End Sub
    Private Sub TimerSearch_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        ' On Error Resume Next lets a failing statement be skipped. The timer is still disabled at
        ' the end, so a failed search is not repeated.
        On Error Resume Next
        Dim DataAdapter As New OleDb.OleDbDataAdapter
        Dim DataSet As New DataSet
        DtgDescription.Columns.Clear()
        ' Replaces the shared Settings.Con, which BtnRefreshRate_Click also opens and closes.
        Settings.Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' The first row's placeholder prompt is cleared before results are offered, so it is not
        ' left in the quote.
        If DtgQuoDetails.Item("Category", 0).Value = "- - Click Here 1st - -" Then
            DtgQuoDetails.Item("Category", 0).Value = Nothing
            DtgQuoDetails.Item("Description", 0).Value = Nothing
        End If
        Dim SQLstring As String
        ' Discontinued products are always excluded. When DisplayInStockItems is set, only items
        ' with stock above zero are listed.
        If Settings.DisplayInStockItems = False Then
            SQLstring = "SELECT [Stock Code], [Description], [Cost], [In Stock], [VAT Rate], [Location], [Sell], " & _
              "[Sell2], [Sell3], [Id], [Category], [Special Offer], [Link ID 1], [Reorder Level], [Weight] " & _
              "FROM tbProdDesc " & _
              "WHERE [Description] LIKE ? AND [Discontinued]=0 ORDER BY [Description] Asc"
        Else
            SQLstring = "SELECT [Stock Code], [Description], [Cost], [In Stock], [VAT Rate], [Location], [Sell], " & _
              "[Sell2], [Sell3], [Id], [Category], [Special Offer], [Link ID 1], [Reorder Level], [Weight] " & _
              "FROM tbProdDesc " & _
              "WHERE [Description] LIKE ? AND [Discontinued]=0 AND [In Stock]>0 ORDER BY [Description] Asc"
        End If


        DataAdapter = New OleDb.OleDbDataAdapter(SQLstring, Settings.Con)
        ' Spaces become wildcards, and the text is wrapped in them. For example, "red pen" becomes
        ' "%red%pen%", which matches descriptions containing "red" with "pen" somewhere after it.
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Description", "%" & Replace(TxtSearchDescription.Text, " ", "%") & "%")
        DataAdapter.Fill(DataSet)
        DtgDescription.DataSource = DataSet.Tables(0)
        With DtgDescription
            .Columns("Stock Code").HeaderText = "Item Code"
            .Columns("Stock Code").Width = "97"
            .Columns("Description").Width = "277"
            .Columns("Cost").Visible = False
            .Columns("In Stock").HeaderText = "In"
            .Columns("In Stock").DisplayIndex = 8
            .Columns("In Stock").Width = "40"
            .Columns("VAT Rate").Visible = False
            .Columns("Location").Visible = False
            .Columns("Sell").Width = "65"
            .Columns("Sell").DefaultCellStyle.Format = "c"
            ' The three price column headers take the names of the band combo box items in the
            ' same order as Sell, Sell2 and Sell3.
            .Columns("Sell").HeaderText = CmbBoxBand.Items(0).ToString
            .Columns("Sell2").Width = "65"
            .Columns("Sell2").DefaultCellStyle.Format = "c"
            .Columns("Sell2").HeaderText = CmbBoxBand.Items(1).ToString
            .Columns("Sell3").Width = "65"
            .Columns("Sell3").DefaultCellStyle.Format = "c"
            .Columns("Sell3").HeaderText = CmbBoxBand.Items(2).ToString
            .Columns("Id").Visible = False
            .Columns("Category").Visible = False
            .Columns("Special Offer").Visible = False
            .Columns("Link ID 1").Visible = False
            .Columns("Reorder Level").Visible = False
            .Columns("Weight").Visible = False
        End With
        ' The column of the selected band is shown in Beige and the other two in PowderBlue. With
        ' no band selected, none are recoloured.
        If CmbBoxBand.SelectedIndex = 0 Then
            DtgDescription.Columns("Sell").DefaultCellStyle.BackColor = Color.Beige
            DtgDescription.Columns("Sell2").DefaultCellStyle.BackColor = Color.PowderBlue
            DtgDescription.Columns("Sell3").DefaultCellStyle.BackColor = Color.PowderBlue
        End If
        If CmbBoxBand.SelectedIndex = 1 Then
            DtgDescription.Columns("Sell").DefaultCellStyle.BackColor = Color.PowderBlue
            DtgDescription.Columns("Sell2").DefaultCellStyle.BackColor = Color.Beige
            DtgDescription.Columns("Sell3").DefaultCellStyle.BackColor = Color.PowderBlue
        End If
        If CmbBoxBand.SelectedIndex = 2 Then
            DtgDescription.Columns("Sell").DefaultCellStyle.BackColor = Color.PowderBlue
            DtgDescription.Columns("Sell2").DefaultCellStyle.BackColor = Color.PowderBlue
            DtgDescription.Columns("Sell3").DefaultCellStyle.BackColor = Color.Beige
        End If
        ' Moves the quote grid's current cell to column 3 of the row above the last row.
        DtgQuoDetails.CurrentCell = DtgQuoDetails.Item(3, DtgQuoDetails.Rows.Count - 2)
        TimerSearch.Enabled = False
    End Sub
    ''' <summary>
    ''' Marks the quote as printed, sets the quote and customer values on FrmPrintQuo, then shows a
    ''' new print form owned by this form. QuoteForm gives that form a reference back to this quote.
    ''' </summary>
    Private Sub BtnPrintQuo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrnQuo.Click
        ChkBoxPrinted.Checked = True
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
        Dim NewQuotePrintForm As New FrmPrintQuo
        NewQuotePrintForm.QuoteForm = Me
        NewQuotePrintForm.Show(Me)
    End Sub
    ''' <summary>
    ''' Sums SellTotal, MinusVAT, CostTotal and CostVAT over rows 0 to RowCount - 2 into Total,
    ''' VATTotal, Cost and IncCost. For example, rows with SellTotal 7.50 and 10.00 give a Total of
    ''' 17.50. On Error Resume Next skips any addition that fails, so that cell adds nothing.
    ''' </summary>
    Sub CalculateDtgGrandTotal()
        'Add row totals
        On Error Resume Next
        Dim Count As Integer = Nothing
        Dim Cost As Double = Nothing
        Dim IncCostTotal As Double = Nothing
        Dim SellTotalCost As Double = Nothing
        Dim TotalTheRows As Integer = Nothing
        Dim VATCalc As Double = Nothing
        Total = Nothing
        VATTotal = Nothing
        TotalTheRows = DtgQuoDetails.RowCount - 2
        For Count = Nothing To TotalTheRows
            SellTotalCost += DtgQuoDetails.Item("SellTotal", Count).Value
            VATCalc += DtgQuoDetails.Item("MinusVAT", Count).Value
            'minus vat calc
            Cost += DtgQuoDetails.Item("CostTotal", Count).Value
            IncCostTotal += DtgQuoDetails.Item("CostVAT", Count).Value
        Next
        Total = SellTotalCost
        VATTotal = VATCalc
        ' Me is needed because the local Cost has the same name as the form's Cost field.
        Me.Cost = Cost
        IncCost = IncCostTotal
    End Sub
End Class

' Loads a saved quote into the form when a row of the quote list is double-clicked. The handler
' reads the quote id, quote number and account number from the list into the shared fields
' QuoIdNo, TxtQuoNo and AccNo, then calls Load_Quote. Load_Quote rebuilds the lines grid through
' Load_QuoColumns and reads the customer's tax settings from tbContacts. It then fills one grid
' row per tbQuotePart line with computed totals, and fills the header, totals and state from
' tbQuote. Every query shares Settings.Sql, Settings.Cmd, Settings.Con and Settings.Reader, so
' each read must finish before the next command replaces them.
Imports System.Data.OleDb

Partial Public Class FrmQuote
    Inherits System.Windows.Forms.Form

    'Quote bottom panel totals

    Private Sub DtgQuoList_CellDoubleClick(sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgQuoteList.CellDoubleClick

        ' With On Error Resume Next, any statement that raises an error is skipped and the next
        ' one runs, so the handler goes on to the end instead of stopping.
        On Error Resume Next
        'Clear Customer email panel
        TxtSubject.Text = ""
        TxtBody.Text = ""
        TxtFromEmail.Text = ""
        BtnSendEmail.Enabled = False

        'Blank customer credit limit & balance info
        LblCredLim.Text = String.Format("{0:c}", CDbl(0)) 'Do first so if grid is blank no error
        LblAccBal.Text = String.Format("{0:c}", CDbl(0))
        ' Old rows and columns of the customer's previous invoices grid are removed here;
        ' CustPreInv, called at the end of Load_Quote, fills it again for the new customer.
        If DtgPreInv.Rows.Count >= 1 Then
            On Error Resume Next
            DtgPreInv.Rows.Clear()
            DtgPreInv.Columns.Clear()
        End If

        'Background colours shows all grids etc must be maipulated after cell click event so as to clear grid of cell and select new row listed
        TxtCustAccno.BackColor = Color.FromArgb(255, 255, 192)
        TxtCustCompName.BackColor = Color.FromArgb(255, 255, 192)
        TxtCustName.BackColor = Color.FromArgb(255, 255, 192)
        TxtCustAddress.BackColor = Color.FromArgb(255, 255, 192)
        TxtCustPostCode.BackColor = Color.FromArgb(255, 255, 192)
        TxtQuoNo.BackColor = Color.FromArgb(255, 255, 192)
        TxtQuoDate.BackColor = Color.FromArgb(255, 255, 192)
        TxtCustTelephone.BackColor = Color.FromArgb(255, 255, 192)
        TxtCustFax.BackColor = Color.FromArgb(255, 255, 192)
        TxtCustEmail.BackColor = Color.FromArgb(255, 255, 192)
        CmbBoxBand.BackColor = Color.FromArgb(255, 255, 192)
        CmbBoxStatus.BackColor = Color.FromArgb(255, 255, 192)
        TxtCustPo.BackColor = Color.FromArgb(255, 255, 192)
        TxtToWhere.BackColor = Color.FromArgb(255, 255, 192)

        'Exit sub if datagrid is empty
        If Me.DtgQuoteList.BindingContext.Item(DtgQuoteList.DataSource, DtgQuoteList.DataMember).Count = 0 Then
            Exit Sub
        End If
        'Main selected row population from tbQuote into variables which then populate other relevent controls
        QuoIdNo = (CInt(DtgQuoteList.Item(0, DtgQuoteList.CurrentCell.RowIndex).Value))
        TxtQuoNo.Text = (CStr(DtgQuoteList.Item(1, DtgQuoteList.CurrentCell.RowIndex).Value))
        AccNo = (CStr(DtgQuoteList.Item(7, DtgQuoteList.CurrentCell.RowIndex).Value))

        Load_Quote()
    End Sub

    ''' <summary>
    ''' Shows the saved quote QuoIdNo (number in TxtQuoNo, customer AccNo) with its lines, totals and state.
    ''' </summary>
    Sub Load_Quote()
        ' On Error Resume Next covers the whole routine, so a failed query or conversion leaves
        ' that control unchanged and loading continues.
        On Error Resume Next
        ' Cleared first so that, if no tbQuote row is found, TxtToWhere stays empty and the
        ' UnPostQuote branch is taken.
        TxtToWhere.Text = ""

        'Zero quote total vat
        Total = 0 'Total of all item totals and VAT
        VATTotal = 0
        Cost = 0

        'Create dataTable and it's columns for documents linked invoice details
        Dim i, j, StoreQty As Integer
        Dim VATPer, StockCode, Category, Description, Location, Qty, CostUnit, Sell, Weight
        Dim SORow() As String
        ' Load_QuoColumns clears and re-adds every column, which also removes all rows; it must
        ' run before the Rows.Add calls, because SORow is matched to the columns by position.
        Load_QuoColumns()

        'get TAX RATES
        Settings.Sql = "SELECT [Contact Name], [Email Address], [Credit Limit], [TAX RATE 1], [TAX RATE 2], [TAX RATE 3], [TAX Exempt], [Country] FROM [tbContacts] WHERE [Account Number]=?"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        ' OleDb parameters are bound by position, not by name; If(AccNo, "") sends an empty string
        ' when AccNo is Nothing, which matches no account.
        Settings.Cmd.Parameters.AddWithValue("@AccNo", If(AccNo, ""))
        Settings.Con.Open()
        ' CommandBehavior.CloseConnection closes Settings.Con when the reader is closed.
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Settings.Reader.Read Then
            TxtCustName.Text = (Settings.Reader.Item("Contact Name").ToString)
            TxtCustEmail.Text = (Settings.Reader.Item("Email Address").ToString)
            LblCredLim.Text = String.Format("{0:c}", Settings.Reader.Item("Credit Limit")).ToString 'Customer credit limit

            ' The text is assigned to a Boolean Checked property, so it converts implicitly; it
            ' must read as True/False or as a number.
            Settings.USCanTax1 = Settings.Reader.Item("TAX RATE 1").ToString
            ChkBoxTax1.Checked = Settings.USCanTax1
            Settings.USCanTax2 = Settings.Reader.Item("TAX RATE 2").ToString
            ChkBoxTax2.Checked = Settings.USCanTax2
            Settings.USCanTax3 = Settings.Reader.Item("TAX RATE 3").ToString
            ChkBoxTax3.Checked = Settings.USCanTax3
            TAXExempt = Settings.Reader.Item("TAX Exempt").ToString
            CustCountry = Settings.Reader.Item("Country").ToString
        End If
        Settings.Con.Close()

        'IF USA or CAD 
        If Settings.Country = "United States ($)" Or Settings.Country = "Canadian ($)" Then
            ' Val takes only the leading numeric part of each value and gives 0 when there is
            ' none. The sum is taken from the customer's values before the housekeeping rates
            ' below overwrite USCanTax1 to 3. TaxBand1 is used later for MinusVAT on zero-rate
            ' lines.
            Settings.TaxBand1 = (Val(Settings.USCanTax1) + Val(Settings.USCanTax2) + Val(Settings.USCanTax3))
            VATPer = (Val(Settings.USCanTax1) + Val(Settings.USCanTax2) + Val(Settings.USCanTax3))
            'Harcoded in as these wont change, used to be linked to document
            Settings.Sql = "SELECT [Rate 1], [Rate 2], [Rate 3] FROM [tbHouseKeeping]"
            Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Con.Open()
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If Settings.Reader.Read Then
                Settings.USCanTax1 = Settings.Reader.Item("Rate 1").ToString
                Settings.USCanTax2 = Settings.Reader.Item("Rate 2").ToString
                Settings.USCanTax3 = Settings.Reader.Item("Rate 3").ToString
            End If
            Settings.Con.Close()
        End If


        'Populate quote items 
        'Quote Detail Grid
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' QuoIdNo is an Integer, so it is written into the SQL as plain digits; ORDER BY [Id]
        ' gives the lines in the order they were stored.
        Settings.Sql = "SELECT [Stock Code], [Category], [Description], [Notes], [Quantity], [Location], [Cost], [Sell], [VAT Percent], [Weight] FROM [tbQuotePart] WHERE [DocumentId]=" & QuoIdNo & " ORDER BY [Id] ASC"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Con.Open()
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Settings.Reader.Read
            StockCode = Settings.Reader.Item("Stock Code").ToString
            Category = Settings.Reader.Item("Category").ToString
            Description = Settings.Reader.Item("Description").ToString
            Qty = Settings.Reader.Item("Quantity").ToString
            Location = Settings.Reader.Item("Location").ToString
            CostUnit = [Settings].Reader.Item("Cost").ToString
            Sell = Settings.Reader.Item("Sell").ToString
            Weight = Settings.Reader.Item("Weight").ToString
            VATPer = [Settings].Reader.Item("VAT Percent").ToString
            ' The original quantity is also kept in the hidden StoreQty column.
            StoreQty = CInt(Qty)
            ' The 15 values follow the column order from Load_QuoColumns: VAT Percent, Stock Code,
            ' Category, Description, Quantity, Cost, CostTotal, Sell, SellTotal, MinusVAT, IncVAT,
            ' StoreQty, Location, CostVAT, Weight. The zeros are placeholders filled just below,
            ' and the two button columns get no value. Notes is read but not shown.
            SORow = {VATPer, StockCode, Category, Description, Qty, CostUnit, 0, Sell, 0, 0, 0, StoreQty, Location, 0, Weight}
            DtgQuoDetails.Rows.Add(SORow)
            'Work out totals with pred defined tax %
            Dim QtySO As Double = DtgQuoDetails.Item("Quantity", (i)).Value
            Dim PriceSO As Double = DtgQuoDetails.Item("Sell", (i)).Value
            'Unit Total
            DtgQuoDetails.Item("SellTotal", (i)).Value = (QtySO * PriceSO).ToString
            'Unit Total + SellVat
            Dim SOTotal As Double
            SOTotal = DtgQuoDetails.Item("SellTotal", (i)).Value.ToString
            DtgQuoDetails.Item("IncVAT", (i)).Value = FormatNumber((SOTotal * VATPer / 100) + SOTotal, 2)

            'Tax exempt
            If DtgQuoDetails.Item("VAT Percent", (i)).Value.ToString = 0 Then
                DtgQuoDetails.Item("MinusVAT", (i)).Value = (DtgQuoDetails.Rows(i).Cells.Item("SellTotal").Value.ToString * Settings.TaxBand1 / 100)
            End If
            'Cost total
            DtgQuoDetails.Item("CostTotal", (i)).Value = (Qty * CostUnit).ToString
            Dim CostTotal As Double
            CostTotal = DtgQuoDetails.Item("CostTotal", (i)).Value.ToString
            DtgQuoDetails.Item("CostVAT", (i)).Value = FormatNumber((CostTotal * VATPer / 100) + CostTotal, 2)
            i = i + 1
        End While


        'Sum up all quote items
        'totals for constant variables & textboxes (not in loop as get error trying to fill variable)
        Dim GridCount As Integer = DtgQuoDetails.RowCount - 1
        i = 0
        For i = 0 To GridCount
            ' Each pass adds the line's SellTotal to Total and stores the sum as
            ' currency-formatted text, which Val reads back on the next pass.
            Total = String.Format("{0:c}", Double.Parse(Val(Total)) + DtgQuoDetails.Item("SellTotal", i).Value)
        Next

        'Customer balance at date of open quote
        LblAccBal.Text = String.Format("{0:c}", CDbl(0))

        'Quotes Details From tbQuote
        Settings.Sql = "SELECT [Customer PO Number], [To Where], [Company Name], [Account Number], [Document Date], [Mailing Address], [Mailing PostCode], " _
        & "[Telephone], [Fax], [Notes], [ContactId], [Cost], [Sell], [Inc Sell], [Printed], [SellNum], [Quote Text], [Status], [Inc Cost] FROM [tbQuote] WHERE [Quote Number]=?"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        ' The quote number is sent as a number, since Val turns the text into a Double.
        Settings.Cmd.Parameters.AddWithValue("@QuoNo", Val(TxtQuoNo.Text))
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Settings.Reader.Read Then
            TxtCustPo.Text = (Settings.Reader.Item("Customer PO Number").ToString)
            TxtToWhere.Text = (Settings.Reader.Item("To Where").ToString)
            TxtCustCompName.Text = (Settings.Reader.Item("Company Name").ToString)
            TxtCustAccno.Text = (Settings.Reader.Item("Account Number").ToString)
            ' {0:d} shows the document date in the short date format of the current culture.
            TxtQuoDate.Text = String.Format("{0:d}", Settings.Reader.Item("Document Date")).ToString
            TxtCustAddress.Text = (Settings.Reader.Item("Mailing Address").ToString)
            TxtCustPostCode.Text = (Settings.Reader.Item("Mailing PostCode").ToString)
            TxtCustTelephone.Text = (Settings.Reader.Item("Telephone").ToString)
            TxtCustFax.Text = (Settings.Reader.Item("Fax").ToString)
            TxtQuoNotes.Text = (Settings.Reader.Item("Notes").ToString)
            ConIDNo = Settings.Reader.Item("ContactId").ToString

            ' The header totals come from the values stored in tbQuote, not from the grid sums
            ' worked out above.
            TxtCost.Text = String.Format("{0:c}", Settings.Reader.Item("Cost")).ToString 'net cost total
            TxtNet.Text = String.Format("{0:c}", Settings.Reader.Item("Sell")).ToString
            TxtNetTotal.Text = TxtNet.Text
            TxtTotal.Text = String.Format("{0:c}", Settings.Reader.Item("Inc Sell")).ToString 'grand total

            ChkBoxPrinted.Checked = CBool(Settings.Reader.Item("Printed").ToString)
            DtgQuoDetails.ReadOnly = True
            ' SellNum and Status are stored as item indexes of their combo boxes; the text
            ' converts to Integer for SelectedIndex.
            CmbBoxBand.SelectedIndex = (Settings.Reader.Item("SellNum").ToString)
            TxtQuoText.Text = (Settings.Reader.Item("Quote Text").ToString)
            CmbBoxStatus.SelectedIndex = (Settings.Reader.Item("Status").ToString)
            IncCost = String.Format("{0:c}", Settings.Reader.Item("Inc Cost")).ToString 'net cost total incl tax

            DtgQuoDetails.ReadOnly = False
            CmbBoxQuoText.Text = ""
        End If
        Settings.Con.Close()
        ' The tax shown is gross minus net. Example: TxtTotal 120.00 and TxtNetTotal 100.00 give
        ' 20.00. CDbl accepts the currency-formatted text of the current culture.
        TxtVAT.Text = String.Format("{0:c}", CDbl(TxtTotal.Text) - CDbl(TxtNetTotal.Text))

        ' A stored "0" is treated as not posted, so it is shown as empty and leads to UnPostQuote.
        If TxtToWhere.Text = "0" Then
            TxtToWhere.Text = ""
        End If

        ' Status index 5 is the only one that ticks ChkBoxInvoiced.
        If CmbBoxStatus.SelectedIndex = "5" Then
            ChkBoxInvoiced.Checked = True
        Else
            ChkBoxInvoiced.Checked = False
        End If

        On Error Resume Next
        ' Example: net 100 and cost 80 give profit 20, 25.00% and a scroll value of 25. When the
        ' net is negative only the scroll differs: it is set to 0, since a negative value would be
        ' below the scroll bar's range.
        TxtProfit.Text = String.Format("{0:c}", Double.Parse(CDbl(TxtNet.Text) - CDbl(TxtCost.Text))).ToString
        If TxtNet.Text.StartsWith("-") Then
            TxtProfPercent.Text = FormatNumber((CDbl(TxtProfit.Text) / CDbl(TxtCost.Text)) * 100, 2).ToString & "%"
            HScrollProf.Value = 0
        Else
            TxtProfPercent.Text = FormatNumber((CDbl(TxtProfit.Text) / CDbl(TxtCost.Text)) * 100, 2).ToString & "%"
            HScrollProf.Value = FormatNumber((CDbl(TxtProfit.Text) / CDbl(TxtCost.Text)) * 100, 2).ToString
        End If


        ' These buttons act on a loaded quote, so they are enabled once its data is shown.
        BtnQuoToInv.Enabled = True
        BtnPrnQuo.Enabled = True
        BtnSetMainNet.Visible = False
        BtnEmailCust.Enabled = True
        BtnAccInfo.Enabled = True
        BtnCustMap.Enabled = True
        BtnCopyAddress.Enabled = True

        GrpBoxCost.Visible = False
        GrpBoxTax.Visible = False

        'run sub to populate customers previous invoices
        CustPreInv()
        CheckCredLim()

        'if quote IS posted on sales order and invoice
        If TxtToWhere.Text = Nothing Then
            'if quote has NOT been copied to an Invoice order
            UnPostQuote()
        Else
            'if quote has been copied to an Invoice order
            PostQuote()
        End If
        PnlCategory.Visible = False
        PnlDescription.Visible = False
        ' Moves to the second page of TcQuote and the first page of TcQuoDetails, where the lines
        ' grid gets focus.
        TcQuote.SelectedIndex = 1
        TcQuoDetails.SelectedIndex = 0
        DtgQuoDetails.Focus()

        ' If a save was pending, the buttons go back to the viewing state, because the loaded
        ' quote replaces the unsaved edits.
        If BtnCanSavQuo.Enabled Then
            BtnPrnQuo.Enabled = True
            BtnDelQuo.Enabled = True
            BtnEmailCust.Enabled = True
            BtnSaveQuo.Enabled = False
            BtnCanSavQuo.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the empty quote lines grid: the same columns for a saved quote and a new one.
    ''' </summary>
    Sub Load_QuoColumns()
        Dim j As Integer
        With DtgQuoDetails
            .Columns.Clear()
            ' The header uses the tax band name, but the column stays hidden and read-only; it
            ' only holds each line's rate.
            .Columns.Add("VAT Percent", "" & Settings.TaxBand1Name & "%")
            .Columns("VAT Percent").Width = "40"
            .Columns("VAT Percent").ReadOnly = True
            .Columns("VAT Percent").Visible = False
            .Columns.Add("Stock Code", "Item Code")
            .Columns.Add("Category", "Category")
            ' Description is built as a text box column so that typing is limited to 55
            ' characters.
            Dim DescCell As New DataGridViewTextBoxColumn
            With DescCell
                .Name = "Description"
                .HeaderText = "Description"
                .MaxInputLength = 55
                .Width = 225
            End With
            DtgQuoDetails.Columns.Add(DescCell)
            .Columns.Add("Quantity", "Quantity")
            .Columns("Quantity").Width = "58"
            .Columns.Add("Cost", "Cost Unit")
            .Columns("Cost").Width = "62"
            .Columns("Cost").Visible = False
            .Columns.Add("CostTotal", "Cost Net")
            .Columns("CostTotal").Width = "62"
            .Columns("CostTotal").ReadOnly = True
            .Columns("CostTotal").Visible = False
            .Columns.Add("Sell", "Unit")
            .Columns("Sell").Width = "62"
            .Columns.Add("SellTotal", "Net")
            .Columns("SellTotal").Width = "62"
            .Columns("SellTotal").ReadOnly = True
            .Columns.Add("MinusVAT", "-VAT")
            .Columns("MinusVAT").Visible = False
            .Columns.Add("IncVAT", "+" & Settings.TaxBand1Name & "")
            .Columns("IncVAT").Width = "62"
            .Columns("IncVAT").ReadOnly = True

            ' For Canada the gross column is labelled +TAX instead of using the band name.
            If Settings.Country = "Canadian ($)" Then
                .Columns("IncVAT").HeaderText = "+TAX"
            End If

            .Columns.Add("StoreQty", "StoreQty")
            .Columns("StoreQty").Visible = False
            .Columns.Add("Location", "Location")
            .Columns("Location").Visible = False
            .Columns.Add("CostVAT", "CostVAT")
            .Columns("CostVAT").Visible = False
            .Columns.Add("Weight", "Weight")
            .Columns("Weight").Visible = False

            ' Index 4 is the Quantity column, shown in italics.
            .Columns(4).DefaultCellStyle.Font = New System.Drawing.Font(DefaultFont, System.Drawing.FontStyle.Italic)

            ' The two button columns come after the 15 data columns, so SORow's values never reach
            ' them; their captions come from Text because UseColumnTextForButtonValue is set.
            Dim BtnItemInfo As New DataGridViewButtonColumn
            With BtnItemInfo
                .Name = "ItemInfo"
                .HeaderText = ""
                .Text = " ?"
                .DefaultCellStyle.Font = New System.Drawing.Font("Arial", 6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ToolTipText = "Item Information"
                .UseColumnTextForButtonValue = True
                .Width = 17
            End With
            DtgQuoDetails.Columns.Add(BtnItemInfo)

            Dim BtnLastPrice As New DataGridViewButtonColumn
            With BtnLastPrice
                .Name = "LastPrice"
                .HeaderText = ""
                .Text = (" " & Settings.CurrencySymbol)
                .DefaultCellStyle.Font = New System.Drawing.Font("Arial", 6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ToolTipText = "Customers Last Price"
                .UseColumnTextForButtonValue = True
                .Width = 17
            End With
            DtgQuoDetails.Columns.Add(BtnLastPrice)

            'stop sort
            For j = 0 To .Columns.Count - 1
                .Columns(j).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With
    End Sub

    Private Sub BtnNewQuo_Click(sender As System.Object, e As System.EventArgs) Handles BtnNewQuo.Click
        ' Creates a new quote and puts the cursor in the company name box so entry can start
        ' there.
        Call CreateANewQuote()
        TxtCustCompName.Focus()
    End Sub

End Class

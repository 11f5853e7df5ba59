' Loads one invoice into the form by clearing the entry boxes and resolving which invoice to show,
' either from the selected row of the invoice list or from values a converted quote has set. It
' then rebuilds the line-item grid's columns and fills the form from three database reads: the
' customer's contact, the invoice's lines and the invoice header. All queries share Settings.Sql,
' Settings.Cmd, Settings.Con and Settings.Reader. The invoice is keyed by the form fields InvIdNo,
' InvNo and AccNo, so these must be set before Load_InvoiceDetails runs. Load_InvDetailsColumns
' must run first because each line is added as a plain array whose positions match the column
' order it creates.
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Net.Mail

Partial Public Class FrmInvoice
    Inherits Form

    ''' <summary>
    ''' Picks the invoice to show, runs the post or unpost step, then rebuilds the grid and loads
    ''' everything else; with On Error Resume Next, any statement that fails is skipped and the rest
    ''' still run.
    ''' </summary>
    Sub Load_Invoice()

        ' ************************************************************
        ' Loads selected invoice
        ' ************************************************************

        On Error Resume Next

        ' Clear Textboxes

        TxtCustPo.Text = vbNullString
        ' The reference box is cleared here because the header load fills it only when the stored
        ' PO text holds a second line.
        TxtCustRef.Text = vbNullString
        TxtFromWhere.Text = vbNullString

        TxtChequeNo.Text = vbNullString

        ' The running totals are reset so that the sums from a previously loaded invoice don't
        ' carry into this one.
        Total = 0
        VATTotal = 0

        Cost = 0

        ' "No" means the invoice was picked from the invoice list grid rather than opened from a
        ' converted quote.
        If FromQuote = "No" Then

            ' If the list has no rows there is nothing to load, so the method leaves with the
            ' boxes already cleared and the old grid and header untouched.
            If DtgInvoiceList.BindingContext(DtgInvoiceList.DataSource, DtgInvoiceList.DataMember).Count = 0 Then
                Exit Sub

            Else

                ' Reads the list grid by position: cell 0 holds the invoice Id, cell 1 the invoice
                ' number, cell 9 the account number and cell 7 the posted flag.
                InvIdNo = CInt(DtgInvoiceList(0, DtgInvoiceList.CurrentCell.RowIndex).Value)

                TxtInvNo.Text = CStr(DtgInvoiceList(1, DtgInvoiceList.CurrentCell.RowIndex).Value)

                AccNo = CStr(DtgInvoiceList(9, DtgInvoiceList.CurrentCell.RowIndex).Value)

                InvNo = CInt(TxtInvNo.Text)

                ' The posted flag of the selected row decides whether PostInvoice or UnPostInvoice
                ' runs before the details load.
                If DtgInvoiceList(7, DtgInvoiceList.CurrentCell.RowIndex).Value = True Then
                    PostInvoice()

                Else

                    UnPostInvoice()

                End If

            End If

        Else
            ' Opened from a converted quote: the quote screen has set InvIdNo, InvNo and AccNo.
            TxtInvNo.Text = InvNo
            UnPostInvoice()

        End If

        ' Columns must exist before Load_InvoiceDetails adds rows as string arrays in this exact
        ' column order.
        Load_InvDetailsColumns()
        Load_InvoiceDetails()

    End Sub

    ''' <summary>
    ''' The invoice line columns, shared by Load_Invoice and CreateANewInvoice.
    ''' </summary>
    Sub Load_InvDetailsColumns()

        ' Clear Invoice Parts DataGridView

        With DtgInvDetails

            ' Clearing the columns also empties the grid of rows, so the row index used by the
            ' line loader starts at zero.
            .Columns.Clear()

            ' Bound columns

            .Columns.Add("VAT Percent", "" & Settings.TaxBand1Name & "%")
            ' The VAT percent of each line is kept in a hidden read-only column; its header uses
            ' the configured tax band name.
            .Columns("VAT Percent").Width = "40"
            .Columns("VAT Percent").ReadOnly = True
            .Columns("VAT Percent").Visible = False

            .Columns.Add("Stock Code", "Item Code")

            .Columns.Add("Category", "Category")

            ' Add a text box Column
            Dim col As New DataGridViewTextBoxColumn()
            With col
                .Name = "Description"
                .HeaderText = "Description"
                ' Descriptions are capped at 55 characters when typed into the grid.
                .MaxInputLength = 55
                .Width = 225
            End With
            ' Add Column to DataGridView
            DtgInvDetails.Columns.Add(col)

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

            .Columns.Add("IncVAT", "+" & Settings.TaxBand1Name)
            .Columns("IncVAT").Width = "62"
            .Columns("IncVAT").ReadOnly = True

            .Columns.Add("StoreQty", "StoreQty")
            .Columns("StoreQty").Visible = False

            .Columns.Add("Location", "Location")
            .Columns("Location").Visible = False

            .Columns.Add("CostVAT", "CostVAT")
            .Columns("CostVAT").Visible = False

            .Columns.Add("Weight", "Weight")
            .Columns("Weight").Visible = False

            ' Column 4 is Quantity in the order built above, so quantities show in italics.
            .Columns(4).DefaultCellStyle.Font = New Drawing.Font(DefaultFont, Drawing.FontStyle.Italic)

            ' Item Info Button Column
            Dim clm As New DataGridViewButtonColumn()
            With clm
                .Name = "ItemInfo"
                .HeaderText = ""
                ' Because UseColumnTextForButtonValue is set, every row's button shows this text,
                ' whatever the cell holds.
                .Text = " " & "?"
                .DefaultCellStyle.Font = New Drawing.Font("Arial", 6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ToolTipText = "Item Information"
                .UseColumnTextForButtonValue = True
                .Width = 17
            End With
            ' Add the button column to the control.
            DtgInvDetails.Columns.Add(clm)

            ' Last Price Button Column
            Dim last As New DataGridViewButtonColumn()
            With last
                .Name = "LastPrice"
                .HeaderText = ""
                .Text = " " & Settings.CurrencySymbol
                .DefaultCellStyle.Font = New Drawing.Font("Arial", 6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ToolTipText = "Customers Last Price"
                .UseColumnTextForButtonValue = True
                .Width = 17
            End With
            ' Add the button column to the control.
            DtgInvDetails.Columns.Add(last)

            ' Set no sorting

            Dim ColNo As Integer
            ' Every column, the button columns included, is made unsortable, so clicking a header
            ' can't reorder rows away from the Id order they were loaded in.
            For ColNo = 0 To .Columns.Count - 1
                .Columns(ColNo).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

        End With

    End Sub

    ''' <summary>
    ''' The rest of Load_Invoice: the customer, the lines and the header of invoice InvIdNo.
    ''' </summary>
    Sub Load_InvoiceDetails()

        ' Any failing statement below, such as a missing field or a bad conversion, is skipped and
        ' loading carries on with the next one.
        On Error Resume Next

        ' Load users contact

        Settings.Sql = "SELECT [Contact Name], [Email Address], [Credit Limit], [TAX RATE 1], [TAX RATE 2], [TAX RATE 3], [TAX Exempt], [Country] FROM [tbContacts] WHERE [Account Number]=?"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        ' A Nothing account number is sent as an empty string, which matches no contact, so the
        ' customer boxes keep whatever they held before.
        Settings.Cmd.Parameters.AddWithValue("@AccNo", If(AccNo, String.Empty))

        Settings.Con.Open()
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        If Settings.Reader.Read Then

            TxtCustName.Text = Settings.Reader("Contact Name").ToString
            TxtCustEmail.Text = Settings.Reader("Email Address").ToString
            LblCredLim.Text = String.Format("{0:c}", (Settings.Reader("Credit Limit"))).ToString
            Settings.USCanTax1 = Settings.Reader("TAX RATE 1").ToString
            ' The stored tax values are strings, and they are converted implicitly when assigned
            ' to the Checked properties.
            ChkBoxTax1.Checked = Settings.USCanTax1
            Settings.USCanTax2 = Settings.Reader("TAX RATE 2").ToString
            ChkBoxTax2.Checked = Settings.USCanTax2
            Settings.USCanTax3 = Settings.Reader("TAX RATE 3").ToString
            ChkBoxTax3.Checked = Settings.USCanTax3
            TAXExempt = Settings.Reader("TAX Exempt").ToString
            CustCountry = Settings.Reader("Country").ToString
        End If

        ' The connection is closed directly here, and the reader is left to be replaced by the
        ' next query.
        Settings.Con.Close()

        ' Load users contact end...


        ' Calculate Customers Tax

        If Settings.Country = "United States ($)" Or Settings.Country = "Canadian ($)" Then

            ' For US or Canadian settings, the tax band is the sum of Val of the customer's three
            ' rate values; for example "5", "7" and "" give 12, because Val returns 0 for text
            ' that doesn't start with a number.
            Settings.TaxBand1 = Val(Settings.USCanTax1) + Val(Settings.USCanTax2) + Val(Settings.USCanTax3)

            Dim Cand As Object = Val(Settings.USCanTax1) + Val(Settings.USCanTax2) + Val(Settings.USCanTax3)

            Settings.Sql = "SELECT [Rate 1], [Rate 2], [Rate 3] FROM [tbHouseKeeping]"
            Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Con.Open()
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If Settings.Reader.Read Then

                ' The three USCanTax values are then overwritten with the rates from
                ' tbHouseKeeping, while TaxBand1 keeps the customer sum computed above.
                Settings.USCanTax1 = Settings.Reader("Rate 1").ToString
                Settings.USCanTax2 = Settings.Reader("Rate 2").ToString
                Settings.USCanTax3 = Settings.Reader("Rate 3").ToString

            End If
        End If

        ' Reconnect to main database..
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database & "")

        ' Open Invoices products from Invoice Parts Table and populate the invoice parts datagridview

        Settings.Sql = "SELECT [Stock Code], [Category], [Description], [Notes], [Quantity], [Location], [Cost], [Sell], [VAT Percent], [Weight] FROM [tbInvoicePart] WHERE [DocumentId]=" & InvIdNo & " ORDER BY [Id] ASC"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Con.Open()
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        Dim Stock As Object
        Dim Catg As Object
        Dim StockQty As Object
        Dim ProdDesc As Object
        Dim ProdLoc As Object
        Dim Istock As Object
        Dim I As Integer
        Dim TaxRate As Object
        Dim ProdCost As Object
        Dim ProdSell As Object
        Dim ProdWeight As Object

        Do While Settings.Reader.Read

            Stock = Settings.Reader("Stock Code").ToString
            Catg = Settings.Reader("Category").ToString
            ProdDesc = Settings.Reader("Description").ToString
            StockQty = Settings.Reader("Quantity").ToString
            ProdLoc = Settings.Reader("Location").ToString
            ProdCost = Settings.Reader("Cost").ToString
            ProdSell = Settings.Reader("Sell").ToString
            ProdWeight = Settings.Reader("Weight").ToString
            TaxRate = (Settings.Reader("VAT Percent").ToString)
            Istock = StockQty

            ' The positions match the columns: VAT percent, code, category, description, quantity,
            ' cost, cost net, sell, net, minus VAT, plus VAT, store quantity, location, cost VAT
            ' and weight. The zeros are placeholders that the following lines fill in, and
            ' StoreQty gets a copy of the quantity.
            Dim row As String() = New String() {TaxRate, Stock, Catg, ProdDesc, StockQty, ProdCost, 0, ProdSell, 0, 0, 0, Istock, ProdLoc, 0, ProdWeight}
            With DtgInvDetails.Rows
                .Add(row)
            End With

            Dim UnitDec As Double = DtgInvDetails.Rows(I).Cells("Quantity").Value
            Dim SellDec As Double = DtgInvDetails.Rows(I).Cells("Sell").Value

            DtgInvDetails.Rows(I).Cells("SellTotal").Value = (UnitDec * SellDec).ToString()

            Dim SellTotalDec As Double = CDbl(DtgInvDetails.Rows(I).Cells("SellTotal").Value.ToString)

            ' Quantity 3 at a sell price of 10 gives a net of 30; with a VAT percent of 20 this
            ' becomes 30 × 20 / 100 + 30 = 36.00.
            DtgInvDetails.Rows(I).Cells("IncVAT").Value = FormatNumber((SellTotalDec * TaxRate / 100) + SellTotalDec, 2)

            ' For a zero-rated line, MinusVAT holds the net times the customer tax band; for
            ' example a net of 30 with a band of 12 gives 3.6.
            If DtgInvDetails.Rows(I).Cells("VAT Percent").Value.ToString = 0 Then

                DtgInvDetails.Rows(I).Cells("MinusVAT").Value = DtgInvDetails.Rows(I).Cells("SellTotal").Value.ToString() * Settings.TaxBand1 / 100

            End If

            DtgInvDetails.Rows(I).Cells("CostTotal").Value = (StockQty * ProdCost).ToString()

            Dim CostTotalDec As Double = CDbl(DtgInvDetails.Rows(I).Cells("CostTotal").Value.ToString)

            ' The cost total is grossed up the same way as the sell total: a cost net of 20 at a
            ' VAT percent of 20 gives 24.00.
            DtgInvDetails.Rows(I).Cells("CostVAT").Value = FormatNumber((CostTotalDec * TaxRate / 100) + CostTotalDec, 2)

            I = I + 1

        Loop

        ' Calculate the total for each column
        Dim MaxRow As Integer = DtgInvDetails.RowCount - 1
        I = 0
        For I = 0 To MaxRow

            ' Each step passes the running sum through currency formatting and back, so it is
            ' rounded to the currency's decimals as it adds each row's net.
            Total = CDbl(String.Format("{0:c}", (Double.Parse(Val(Total)) + DtgInvDetails.Item("SellTotal", I).Value)))

        Next

        LblAccBal.Text = String.Format("{0:c}", 0.0)

        ' Open Invoices info from invoices table and populate controls

        Settings.Sql = "SELECT [Customer PO Number], [From Where], [Company Name], [Account Number], [Document Date], [Mailing Address], [Mailing PostCode], [Delivery Address], [Delivery PostCode], [Telephone], [Fax], [Notes], [ContactId], [Cost], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Serial Numbers], [SellNum], [Discount Percent], [Discount Amount], [Eq Return Date], [Returned], [Delivery Company Name], [Delivery Contact Name], [Delivery Telephone], [Delivery Email Address], [Inc Cost], [Invoice Text], [Hired Out], [Part Paid] FROM [tbInvoice] WHERE [Id]=" & InvIdNo & ""
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)

        ' No Open call is made here; the command runs on Settings.Con as it stands after the lines
        ' query.
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        Dim SplitTxt As String

        If Settings.Reader.Read Then

            SplitTxt = Settings.Reader("Customer PO Number").ToString
            ' The PO field stores the PO number and the customer reference on separate lines. When
            ' there is no second line, the reference assignment fails, is skipped, and the box
            ' stays empty.
            TxtCustPo.Text = Split(SplitTxt, vbNewLine)(0)
            TxtCustRef.Text = Split(SplitTxt, vbNewLine)(1)
            TxtFromWhere.Text = Settings.Reader("From Where").ToString
            TxtCustCompName.Text = Settings.Reader("Company Name").ToString
            TxtCustAccno.Text = Settings.Reader("Account Number").ToString
            TxtInvDate.Text = String.Format("{0:d}", (Settings.Reader("Document Date"))).ToString
            TxtCustAddress.Text = Settings.Reader("Mailing Address").ToString
            TxtCustPostCode.Text = Settings.Reader("Mailing PostCode").ToString
            TxtCustDelAddress.Text = Settings.Reader("Delivery Address").ToString
            TxtCustDelPostCode.Text = Settings.Reader("Delivery PostCode").ToString
            TxtCustTelephone.Text = Settings.Reader("Telephone").ToString
            TxtCustFax.Text = Settings.Reader("Fax").ToString
            TxtInvNotes.Text = Settings.Reader("Notes").ToString
            ConIDNo = Settings.Reader("ContactId").ToString
            TxtCost.Text = String.Format("{0:c}", (Settings.Reader("Cost"))).ToString
            TxtNet.Text = String.Format("{0:c}", (Settings.Reader("Sell"))).ToString
            TxtNetTotal.Text = TxtNet.Text
            TxtTotal.Text = String.Format("{0:c}", (Settings.Reader("Inc Sell"))).ToString
            ChkBoxPrinted.Checked = Settings.Reader("Printed").ToString
            ChkBoxPosted.Checked = Settings.Reader("Posted").ToString
            ChkBoxPaid.Checked = Settings.Reader("Paid").ToString
            TxtSerials.Text = Settings.Reader("Serial Numbers").ToString
            ' The stored SellNum is used directly as the selected index of the price band combo
            ' box.
            CmbBoxBand.SelectedIndex = Settings.Reader("SellNum").ToString
            TxtDiscPercent.Text = Settings.Reader("Discount Percent").ToString
            TxtDiscount.Text = String.Format("{0:c}", (Settings.Reader("Discount Amount"))).ToString
            DTPReturnDate.Value = String.Format("{0:d}", (Settings.Reader("Eq Return Date"))).ToString
            ChkBoxReturned.Checked = Settings.Reader("Returned").ToString
            TxtCustDelCompName.Text = Settings.Reader("Delivery Company Name").ToString
            TxtCustDelName.Text = Settings.Reader("Delivery Contact Name").ToString
            TxtCustDelTelephone.Text = Settings.Reader("Delivery Telephone").ToString
            TxtCustDelEmail.Text = Settings.Reader("Delivery Email Address").ToString
            ' The inclusive cost goes through currency formatting before it is parsed back, so it
            ' is rounded to the currency's decimals.
            IncCost = CDbl(String.Format("{0:c}", (Settings.Reader("Inc Cost"))).ToString)
            TxtInvText.Text = Settings.Reader("Invoice Text").ToString
            ChkBoxHiredOut.Checked = Settings.Reader("Hired Out").ToString
            ' A paid invoice shows "Paid". Otherwise the Part Paid flag can show "Part Paid" with
            ' a ticked box, and the remaining cases show "Not Paid" with the box cleared.
            If ChkBoxPaid.Checked = True Then
                ChkBoxPaid.Text = "Paid"
                ChkBoxPaid.CheckState = CheckState.Checked
            Else
                If Settings.Reader("Part Paid").ToString = ChkBoxPaid.Checked = True Then
                    ChkBoxPaid.Text = "Not Paid"
                    ChkBoxPaid.CheckState = CheckState.Unchecked
                Else

                    If Settings.Reader("Part Paid").ToString = True Then
                        ChkBoxPaid.Text = "Part Paid"
                        ChkBoxPaid.CheckState = CheckState.Checked
                    Else
                        If ChkBoxPaid.Checked = False Then
                            ChkBoxPaid.Text = "Not Paid"
                            ChkBoxPaid.CheckState = CheckState.Unchecked
                        End If
                    End If
                End If
            End If

            CmbBoxInvText.Text = vbNullString

        End If

        Settings.Con.Close()

        ' An empty or zero discount hides the discount controls and uses the plain total captions;
        ' any other discount shows them in red with the "New Net Total" caption.
        If TxtDiscount.Text = vbNullString Or TxtDiscount.Text = 0.0 Then
            TxtDiscount.Text = String.Format("{0:c}", 0.0)
            TxtDiscPercent.Text = 0.0
            GrpBoxTotals.Text = "Total Sell Price"
            LblNetTotal.Text = "Net Total:"
            LblDiscount.ForeColor = Color.Yellow
            LblPercent.ForeColor = Color.Yellow
            TxtDiscount.ForeColor = Color.Black
            LblDiscount.Visible = False
            TxtDiscPercent.Visible = False
            LblPercent.Visible = False
            TxtDiscount.Visible = False
        Else
            GrpBoxTotals.Text = "Discount/Total Sell Price"
            LblNetTotal.Text = "New Net Total:"
            LblDiscount.ForeColor = Color.Red
            LblPercent.ForeColor = Color.Red
            TxtDiscount.ForeColor = Color.Red
            LblDiscount.Visible = True
            TxtDiscPercent.Visible = True
            LblPercent.Visible = True
            TxtDiscount.Visible = True
        End If

        ' Tax is worked out from the header totals: with a total of 120, a net of 100 and a
        ' discount of 10, this gives 120 − 90 − 10 = 20.
        TxtVAT.Text = String.Format("{0:c}", (((CDbl(TxtTotal.Text) - (CDbl(TxtNetTotal.Text) - CDbl(TxtDiscount.Text))) - CDbl(TxtDiscount.Text))))

        ' A stored "0" in From Where is shown as an empty box.
        If TxtFromWhere.Text = "0" Then
            TxtFromWhere.Text = vbNullString
        End If

        On Error Resume Next

        ' Profit is net minus cost; for example a net of 100 and a cost of 80 give 20, and the
        ' percentage lines below turn that into 25.00%.
        TxtProfit.Text = String.Format("{0:c}", (Double.Parse(CDbl(TxtNet.Text) - CDbl(TxtCost.Text)))).ToString

        If TxtNet.Text.StartsWith("-") Then

            TxtProfit.Text = String.Format("{0:c}", (Double.Parse(CDbl(TxtNet.Text) - CDbl(TxtCost.Text)))).ToString

            TxtProfPercent.Text = "-" & FormatNumber((CDbl(TxtProfit.Text) / CDbl(TxtCost.Text)) * 100.0, 2).ToString & "%"

            ' A negative net puts the profit bar into marquee style instead of setting its value.
            PBarProfit.Style = ProgressBarStyle.Marquee

        Else

            TxtProfPercent.Text = FormatNumber((CDbl(TxtProfit.Text) / CDbl(TxtCost.Text)) * 100.0, 2).ToString & "%"

            ' The bar value is the profit percentage; a value outside the bar's range raises an
            ' error, which On Error Resume Next skips, so the bar keeps its old value.
            PBarProfit.Value = CInt(FormatNumber((CDbl(TxtProfit.Text) / CDbl(TxtCost.Text)) * 100.0, 2).ToString)

            PBarProfit.Style = ProgressBarStyle.Blocks

        End If

        ' Once an invoice is loaded, the buttons that act on it are enabled.
        BtnPrnInv.Enabled = True
        BtnRefund.Enabled = True
        BtnEmailCust.Enabled = True
        BtnEmailDelCust.Enabled = True
        BtnAccInfo.Enabled = True
        BtnCustMap.Enabled = True
        BtnCopyAddress.Enabled = True

        GrpBoxCost.Visible = False
        GrpBoxTax.Visible = False
        DtgPayments.DataSource = Nothing

        ' These checks run only after every header field and total has been filled in.
        CustPreInv()

        CheckCredLim()

        PnlCategory.Visible = False
        PnlDescription.Visible = False
        TxtAmountPaid.Text = vbNullString
        TcInvoice.SelectedIndex = 1
        TcInvDetails.SelectedIndex = 0
        DtgInvDetails.Focus()

    End Sub

    ''' <summary>
    ''' Starts a blank invoice, fills in the default invoice text from Settings and moves focus to
    ''' the company name box so the user can begin entering the customer.
    ''' </summary>
    Private Sub BtnNewInv_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnNewInv.Click

        ' New Invoice

        CreateANewInvoice()

        TxtInvText.Text = Settings.DefaultInvText
        TxtCustCompName.Focus()

    End Sub

End Class

Imports System.Data.OleDb
Imports System.Text

Partial Public Class FrmSalesPurchases

#Region "Period summary"
    ''' <summary>
    ''' Lists the invoices dated in the picked period and shows their net, tax and gross totals and
    ''' the invoice count.
    ''' </summary>
    Public Sub InvoiceSales()
        On Error Resume Next
        ' The pickers show month first while the #date# text is built, as Jet reads it.
        StartFormatDate()
        FilterPaymentsBy = "SELECT [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Account Number] FROM [tbInvoice] " &
        "WHERE [Document Date] BETWEEN #" & DTPFromDate.Text & "# AND #" & DTPToDate.Text & "# ORDER BY [Invoice Number] DESC"
        StopFormatDate()

        Dim dt As New DataTable
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Dim da As New OleDbDataAdapter(FilterPaymentsBy, Con)
        da.Fill(dt)
        DtgInvSales.DataSource = dt

        Sql = "SELECT SUM([Sell]) AS [Net], SUM([Inc Sell]) AS [Gross] FROM [tbInvoice] WHERE [Document Date] BETWEEN ? AND ?"
        Cmd = New OleDbCommand(Sql, Con)
        ' The time part is dropped, so each picked day is compared from midnight.
        Cmd.Parameters.Add("@Start", OleDbType.Date).Value = DTPFromDate.Value.Date
        Cmd.Parameters.Add("@Stop", OleDbType.Date).Value = DTPToDate.Value.Date
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            TxtInvSalesNet.Text = String.Format("{0:c}", Reader("Net"))
            TxtInvSalesGross.Text = String.Format("{0:c}", Reader("Gross"))
        End If
        Con.Close()

        ' Tax is gross minus net, e.g. 120.00 - 100.00 = 20.00.
        TxtInvSalesVAT.Text = String.Format("{0:c}", CDbl(TxtInvSalesGross.Text) - CDbl(TxtInvSalesNet.Text))
        LblInvCount.Text = dt.Rows.Count
        LblInvNet.Text = TxtInvSalesNet.Text
        ' ClearBoxes leaves the caption "Invoices <tax> Sell Total = " for the amount.
        LblInvoicesTAXTotal.Text &= TxtInvSalesVAT.Text
        LblInvGross.Text = TxtInvSalesGross.Text
        ' With no invoices in range the SUMs are Null and format to empty text.
        If LblInvCount.Text = "0" Then
            LblInvNet.Text = String.Format("{0:c}", 0.0) : LblInvGross.Text = LblInvNet.Text
        End If
    End Sub

    ''' <summary>
    ''' Lists the customer payments made in the period, of the method chosen in
    ''' CmbBoxInvPaymentMethod, and shows their total and count.
    ''' </summary>
    Sub InvoicePayments()
        PeriodPayments("CUSTOMER", "[InvoiceNumber]", CmbBoxInvPaymentMethod, DtgInvPayments, TxtInvPaidGross, LblInvPaidCount, LblInvPaid)
    End Sub

    ''' <summary>
    ''' Lists the payments of one contact type (CUSTOMER or SUPPLIER) made in the period, with their
    ''' document number column, of the method chosen in MethodBox, and shows their total and count.
    ''' </summary>
    Private Sub PeriodPayments(ByVal ContactType As String, ByVal NumberColumn As String, ByVal MethodBox As ComboBox, ByVal Grid As DataGridView, ByVal GrossBox As TextBox, ByVal CountLabel As Label, ByVal PaidLabel As Label)
        On Error Resume Next
        Dim ByMethod As String = Nothing
        ' Index 0 is "All Payment Methods"; any other choice keeps that method's payments only.
        If MethodBox.SelectedIndex > 0 Then ByMethod = " AND [Method]=?"
        StartFormatDate()
        FilterPaymentsBy = "SELECT " & NumberColumn & ", [Amount], [Paydate], [Method], [ContactId], [Company Name] FROM [tbPayments], [tbContacts] WHERE [PayDate] BETWEEN #" & DTPFromDate.Text & "# AND #" & DTPToDate.Text & "# AND [ContactId]=[tbContacts.Id] AND [tbPayments.Contact Type]='" & ContactType & "'" & ByMethod & " ORDER BY [PayDate] DESC"
        Sql = "SELECT SUM(Amount) AS [Gross] FROM [tbPayments] WHERE [Paydate] BETWEEN #" & DTPFromDate.Text & "# AND #" & DTPToDate.Text & "# AND [Contact Type]='" & ContactType & "'" & ByMethod
        StopFormatDate()

        Dim Dt As New DataTable()
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Dim da As New OleDbDataAdapter(FilterPaymentsBy, Con)
        If ByMethod <> Nothing Then da.SelectCommand.Parameters.AddWithValue("?", MethodBox.Text)
        da.Fill(Dt)
        Grid.DataSource = Dt

        GrossBox.Text = String.Format("{0:c}", 0.0)
        Cmd = New OleDbCommand(Sql, Con)
        If ByMethod <> Nothing Then Cmd.Parameters.AddWithValue("?", MethodBox.Text)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        ' SUM over no rows is Null: CDbl fails and the box keeps its zero.
        If Reader.Read Then GrossBox.Text = String.Format("{0:c}", CDbl(Reader("Gross")))
        Con.Close()
        CountLabel.Text = Dt.Rows.Count
        PaidLabel.Text = GrossBox.Text
        If CountLabel.Text = "0" Then PaidLabel.Text = String.Format("{0:c}", 0.0)
    End Sub

    ''' <summary>
    ''' Totals the cost of the invoices dated in the period ([Cost] net, [Inc Cost] gross) for the
    ''' cost and profit figures.
    ''' </summary>
    Sub InvoiceCosts()
        On Error Resume Next
        LblInvCostNet.Text = String.Format("{0:c}", 0.0)
        LblInvCostGross.Text = LblInvCostNet.Text
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Sql = "SELECT SUM([Cost]) AS [Net], SUM([Inc Cost]) AS [Gross] FROM [tbInvoice] WHERE [Document Date] BETWEEN ? AND ?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.Add("@Start", OleDbType.Date).Value = DTPFromDate.Value.Date
        Cmd.Parameters.Add("@Stop", OleDbType.Date).Value = DTPToDate.Value.Date
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        ' Null sums (no invoices) leave the zeros.
        If Reader.Read Then
            LblInvCostNet.Text = String.Format("{0:c}", CDbl(Reader("Net")))
            LblInvCostGross.Text = String.Format("{0:c}", CDbl(Reader("Gross")))
        End If
        Con.Close()
        LblInvoicesCostTAXTotal.Text &= String.Format("{0:c}", CDbl(LblInvCostGross.Text) - CDbl(LblInvCostNet.Text))
    End Sub

    ''' <summary>
    ''' Lists the purchase orders dated in the period and shows their net, tax and gross totals and
    ''' the count.
    ''' </summary>
    Sub POPurchases()
        On Error Resume Next
        StartFormatDate()
        FilterPaymentsBy = "SELECT [PO Number], [Company Name], [Document Date], [Cost], [Inc Cost], [Account Number] FROM [tbPO] WHERE [Document Date] BETWEEN #" & DTPFromDate.Text & "# AND #" & DTPToDate.Text & "# ORDER BY [PO Number] DESC"
        Sql = "SELECT SUM([Cost]) AS [Net], SUM([Inc Cost]) AS [Gross] FROM [tbPO] WHERE [Document Date] BETWEEN #" & DTPFromDate.Text & "# AND #" & DTPToDate.Text & "#"
        StopFormatDate()

        Dim Dt As New DataTable()
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Dim da As New OleDbDataAdapter(FilterPaymentsBy, Con)
        da.Fill(Dt)
        DtgPOPurchases.DataSource = Dt

        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            TxtPOPurchasesNet.Text = String.Format("{0:c}", Reader("Net"))
            TxtPOPurchasesGross.Text = String.Format("{0:c}", Reader("Gross"))
        End If
        Con.Close()
        TxtPOPurchasesVAT.Text = String.Format("{0:c}", CDbl(TxtPOPurchasesGross.Text) - CDbl(TxtPOPurchasesNet.Text))
        LblPOCount.Text = Dt.Rows.Count
        LblPONet.Text = TxtPOPurchasesNet.Text
        LblPOTAXTotal.Text &= TxtPOPurchasesVAT.Text
        LblPOGross.Text = TxtPOPurchasesGross.Text
        If LblPOCount.Text = "0" Then
            LblPONet.Text = String.Format("{0:c}", 0.0) : LblPOGross.Text = LblPONet.Text
        End If
    End Sub

    ''' <summary>
    ''' Lists the supplier payments made in the period, of the method chosen in
    ''' CmbBoxPOPaymentMethod, and shows their total and count.
    ''' </summary>
    Sub POPayments()
        PeriodPayments("SUPPLIER", "[PONumber]", CmbBoxPOPaymentMethod, DtgPOPayments, TxtPOPaidGross, LblPOPaidCount, LblPOPaid)
    End Sub

    ''' <summary>
    ''' Headers, widths and formats of the four period grids, set each time a grid has bound its rows:
    ''' a grid on a tab not yet shown makes its columns afresh when it is first shown (Mono).
    ''' </summary>
    Private Sub PeriodGrids_DataBindingComplete(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs) Handles DtgInvSales.DataBindingComplete, DtgInvPayments.DataBindingComplete, DtgPOPurchases.DataBindingComplete, DtgPOPayments.DataBindingComplete
        On Error Resume Next
        Dim Grid As DataGridView = sender
        If Grid Is DtgInvSales Or Grid Is DtgPOPurchases Then
            StyleColumn(Grid, "Invoice Number", "Inv No", 45)
            StyleColumn(Grid, "PO Number", "PO No", 45)
            StyleColumn(Grid, "Company Name", "Comp / Cust", 160)
            StyleColumn(Grid, "Document Date", If(Grid Is DtgInvSales, " Inv Date", "PO Date"), 75)
            StyleColumn(Grid, "Sell", "Sell Exc", 65, "c")
            StyleColumn(Grid, "Inc Sell", "Sell Inc", 65, "c")
            StyleColumn(Grid, "Cost", "Cost Exc", 65, "c")
            StyleColumn(Grid, "Inc Cost", "Cost Inc", 65, "c")
            Grid.Columns("Account Number").Visible = False
        Else
            StyleColumn(Grid, "InvoiceNumber", "Inv No", 45)
            StyleColumn(Grid, "PONumber", "PO No", 45)
            StyleColumn(Grid, "Company Name", "Comp / Cust", 160)
            StyleColumn(Grid, "Paydate", "Pay Date", 75, "d")
            StyleColumn(Grid, "Amount", "Amount", 65, "c")
            StyleColumn(Grid, "Method", "Method", 80)
            Grid.Columns("ContactId").Visible = False
        End If
    End Sub

    ''' <summary>Header, width and format of one column of a period grid (a grid without it is left as it is).</summary>
    Private Sub StyleColumn(ByVal Grid As DataGridView, ByVal Name As String, ByVal Header As String, ByVal Width As Integer, Optional ByVal Format As String = "")
        If Grid.Columns(Name) Is Nothing Then Exit Sub
        Grid.Columns(Name).HeaderText = Header
        Grid.Columns(Name).Width = Width
        Grid.Columns(Name).DefaultCellStyle.Format = Format
    End Sub
#End Region

#Region "Save / delete period"
    Private Sub BtnSavePeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSavePeriod.Click
        SavePeriod()
        ' Reloads the period list so the new row shows.
        Load_Periods()
    End Sub

    ''' <summary>
    ''' Stores the picker range and the four gross totals as one tbSummaryDates row, the rows the
    ''' period list and the print options read.
    ''' </summary>
    Public Sub SavePeriod()
        Dim insertStr As New StringBuilder
        Dim ValuesArr As New ArrayList
        ' Blank totals are saved as zero currency.
        If TxtInvSalesGross.Text = Nothing Then TxtInvSalesGross.Text = String.Format("{0:c}", 0.0)
        If TxtInvPaidGross.Text = Nothing Then TxtInvPaidGross.Text = String.Format("{0:c}", 0.0)
        If TxtPOPurchasesGross.Text = Nothing Then TxtPOPurchasesGross.Text = String.Format("{0:c}", 0.0)
        If TxtPOPaidGross.Text = Nothing Then TxtPOPaidGross.Text = String.Format("{0:c}", 0.0)

        ' OleDb binds ? parameters by position, so the values follow this column order.
        insertStr.Append("INSERT INTO [tbSummaryDates] ([Start Date], [Stop Date], [InvTotals], [InvPayments], [POTotals], [POPayments])")
        insertStr.Append(" VALUES (?,?,?,?,?,?)")
        ValuesArr.Add(DTPFromDate.Value.Date)
        ValuesArr.Add(DTPToDate.Value.Date)
        ValuesArr.Add(TxtInvSalesGross.Text)
        ValuesArr.Add(TxtInvPaidGross.Text)
        ValuesArr.Add(TxtPOPurchasesGross.Text)
        ValuesArr.Add(TxtPOPaidGross.Text)

        Sql = insertStr.ToString
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Cmd = New OleDbCommand(Sql, Con)
        For Each Value As Object In ValuesArr
            Cmd.Parameters.AddWithValue("?", Value)
        Next
        Con.Open()
        Try
            Cmd.ExecuteNonQuery()
        Catch
            MsgBox("New period update failed", MsgBoxStyle.Critical)
        Finally
            Con.Close()
        End Try
        BtnSavePeriod.Enabled = False
    End Sub

    Private Sub BtnDelPeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelPeriod.Click
        On Error Resume Next
        ' Columns 1 and 2 of the period row picked last hold its dates.
        Dim msg As MsgBoxResult = MsgBox("Delete period " & DtgPeriodDates.Item(1, DateRowIndex).Value & " to " & DtgPeriodDates.Item(2, DateRowIndex).Value, MsgBoxStyle.YesNo)
        If msg = MsgBoxResult.No Then Exit Sub
        DelPeriod()
        Load_Periods()
        BtnDelPeriod.Enabled = False
    End Sub

    ''' <summary>
    ''' Deletes the tbSummaryDates row whose Id is in column 0 of the period row picked last
    ''' (DateRowIndex).
    ''' </summary>
    Public Sub DelPeriod()
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Sql = "DELETE FROM [tbSummaryDates] WHERE [Id]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", DtgPeriodDates.Item(0, DateRowIndex).Value)
        Con.Open()
        Try
            Cmd.ExecuteNonQuery()
        Catch
            MsgBox("Delete period failed", MsgBoxStyle.Critical)
        Finally
            Con.Close()
        End Try
        ' The callers reload the grid through Load_Periods.
        DtgPeriodDates.DataSource = Nothing
    End Sub
#End Region

#Region "Bar chart"
    ''' <summary>
    ''' Runs one gross-total query per month of the year in CmbBoxYear, keeps each in Jan..Dec, the
    ''' largest in MaxValue, and sets the month labels and the chart's scale labels.
    ''' </summary>
    Public Sub FindMaxValue()
        On Error Resume Next
        Dim TmpYear = CmbBoxYear.Text, M As Integer
        Dim Values(11) As Integer
        Dim Totals() As Label = {LblJanTotal, LblFebTotal, LblMarTotal, LblAprTotal, LblMayTotal, LblJunTotal, LblJulTotal, LblAugTotal, LblSepTotal, LblOctTotal, LblNovTotal, LblDecTotal}
        MaxValue = 0
        For M = 1 To 12
            ' Jet reads #...# date literals month first, e.g. #02/01/2024# AND #02/29/2024#.
            FilterTotals = "SELECT SUM([Inc Sell]) As [Gross Total] FROM [tbInvoice] WHERE [Document Date] BETWEEN " &
                           "#" & Format(M, "00") & "/01/" & TmpYear & "# AND #" & Format(M, "00") & "/" & Date.DaysInMonth(TmpYear, M) & "/" & TmpYear & "#"
            ' A month with no sales keeps "-".
            MonthTotal = "-"
            GetGrossTotals()
            Values(M - 1) = GraphGrossTotal
            Totals(M - 1).Text = MonthTotal
            If GraphGrossTotal > MaxValue Then MaxValue = GraphGrossTotal
        Next
        Jan = Values(0) : Feb = Values(1) : Mar = Values(2) : Apr = Values(3) : May = Values(4) : Jun = Values(5)
        Jul = Values(6) : Aug = Values(7) : Sep = Values(8) : Oct = Values(9) : Nov = Values(10) : Dec = Values(11)

        ' The currency text is cut at its "." to drop the pence, e.g. £1,234.99 shows "£1,234".
        LblMax.Text = Split(String.Format("{0:c}", MaxValue + 0), ".")(0)
        LblMid.Text = Split(String.Format("{0:c}", MaxValue / 2), ".")(0)
        LblMin.Text = Split(String.Format("{0:c}", 0), ".")(0)
    End Sub

    ''' <summary>
    ''' Runs FilterTotals: the month's gross goes to MonthTotal (currency text) and GraphGrossTotal,
    ''' and is added to GraphTotal.
    ''' </summary>
    Sub GetGrossTotals()
        ' Any error (a month with no sales sums to Null) jumps to Complete with GraphGrossTotal 0.
        On Error GoTo Complete
        GraphGrossTotal = 0
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Sql = FilterTotals
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read() Then
            MonthTotal = Reader("Gross Total")
            ' Summed before currency formatting, since Val stops at a symbol such as "£".
            GraphTotal = Val(MonthTotal) + Val(GraphTotal)
            MonthTotal = String.Format("{0:c}", Double.Parse(MonthTotal))
            GraphGrossTotal = MonthTotal
        End If
Complete:
        Con.Close()
    End Sub

    ''' <summary>
    ''' Each bar's width is the month's share of MaxValue times the width of PicBoxBarWidth, and its
    ''' total label sits just past the bar's end. Runs after FindMaxValue.
    ''' </summary>
    Public Sub FillBarChart()
        On Error Resume Next
        Dim Bars() As PictureBox = {PicBoxJan, PicBoxFeb, PicBoxMar, PicBoxApr, PicBoxMay, PicBoxJun, PicBoxJul, PicBoxAug, PicBoxSep, PicBoxOct, PicBoxNov, PicBoxDec}
        Dim Totals() As Label = {LblJanTotal, LblFebTotal, LblMarTotal, LblAprTotal, LblMayTotal, LblJunTotal, LblJulTotal, LblAugTotal, LblSepTotal, LblOctTotal, LblNovTotal, LblDecTotal}
        Dim Values() As Object = {Jan, Feb, Mar, Apr, May, Jun, Jul, Aug, Sep, Oct, Nov, Dec}
        For M = 0 To 11
            ' Width 1 first: with MaxValue 0 the division fails and the bar stays 1 pixel wide.
            Bars(M).Width = 1
            Bars(M).Width = (Values(M) / MaxValue) * PicBoxBarWidth.Width
            Totals(M).Location = New Point(63 + Bars(M).Width, Totals(M).Location.Y)
        Next
    End Sub
#End Region

#Region "Unpaid invoices and daily sales"
    ''' <summary>
    ''' Shows the lines and totals of the invoice picked in the unpaid tree and keeps its account
    ''' number for BtnAccInfo. Company and "Tel:" nodes clear the panel.
    ''' </summary>
    Private Sub TvUnpaidInv_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TvUnpaidInv.AfterSelect
        On Error GoTo ErrorHandle
        Dim InvID As Integer = 0, Net As Double
        ' Invoice nodes read "Invoice <number> (<date>) = <amount>": word 1 is the number.
        If Not TvUnpaidInv.SelectedNode.Text.StartsWith("Invoice ") Then GoTo ErrorHandle
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Sql = "SELECT [Id], [Account Number], [Sell], [Inc Sell] FROM [tbInvoice] WHERE [Invoice Number]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", CInt(Split(TvUnpaidInv.SelectedNode.Text, " ")(1)))
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read() Then
            InvID = Reader("Id")
            AccNo = Reader("Account Number").ToString()
            LblUnpaidCustNet.Text = String.Format("{0:c}", Reader("Sell"))
            LblUnpaidCustTotal.Text = String.Format("{0:c}", Reader("Inc Sell"))
        End If
        Con.Close()
        LblUnpaidCustTax.Text = String.Format("{0:c}", CDbl(LblUnpaidCustTotal.Text) - CDbl(LblUnpaidCustNet.Text))

        ' The same 13 columns as the information panel's grid; the item button is column 13.
        With DtgInvDetails
            .Columns.Clear()
            .Columns.Add("VAT Percent", TaxBand1Name & "%") : .Columns.Add("Stock Code", "Item Code") : .Columns.Add("Category", "Category")
            .Columns.Add("Description", "Description") : .Columns.Add("Quantity", "Quantity") : .Columns.Add("Cost", "Cost Unit")
            .Columns.Add("CostTotal", "Cost Net") : .Columns.Add("Sell", "Unit") : .Columns.Add("SellTotal", "Net")
            .Columns.Add("MinusVAT", "-VAT") : .Columns.Add("IncVAT", "+" & TaxBand1Name) : .Columns.Add("StoreQty", "StoreQty")
            .Columns.Add("Location", "Location")
            For Each Hidden As String In {"VAT Percent", "Stock Code", "Category", "Cost", "CostTotal", "MinusVAT", "StoreQty", "Location"}
                .Columns(Hidden).Visible = False
            Next
            .Columns("Description").Width = 318
            .Columns("Quantity").Width = 57
            .Columns("Quantity").DefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Italic)
            .Columns("Sell").Width = 62 : .Columns("SellTotal").Width = 62 : .Columns("IncVAT").Width = 62
            .Columns.Add(New DataGridViewButtonColumn With {.Name = "ItemInfo", .HeaderText = "", .Text = " ?", .ToolTipText = "Item Information", .UseColumnTextForButtonValue = True, .Width = 17})
        End With

        Sql = "SELECT [VAT Percent], [Stock Code], [Category], [Description], [Quantity], [Cost], [Sell] FROM [tbInvoicePart] WHERE [DocumentId]=? ORDER BY [Id] ASC"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", InvID)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Do While Reader.Read()
            ' Net is quantity × unit sell; gross adds the line's VAT percent, e.g. 3 × 12.50 at 20 = 45.00.
            Net = Reader("Quantity") * Reader("Sell")
            DtgInvDetails.Rows.Add(Reader("VAT Percent"), Reader("Stock Code").ToString(), Reader("Category").ToString(), Reader("Description").ToString(),
                                   Reader("Quantity"), Reader("Cost"), Reader("Quantity") * Reader("Cost"), FormatNumber(Reader("Sell"), 2), FormatNumber(Net, 2), 0,
                                   FormatNumber(Net * Reader("VAT Percent") / 100 + Net, 2))
        Loop
        Con.Close()
        BtnAccInfo.Enabled = True
        Exit Sub
ErrorHandle:
        DtgInvDetails.Columns.Clear()
        BtnAccInfo.Enabled = False
        LblUnpaidCustNet.Text = String.Format("{0:c}", 0.0)
        LblUnpaidCustTax.Text = String.Format("{0:c}", 0.0)
        LblUnpaidCustTotal.Text = String.Format("{0:c}", 0.0)
        If Con IsNot Nothing Then Con.Close()
    End Sub

    ''' <summary>
    ''' Picking a month sets MonthNumber for the day labels' invoice lists and fills the day totals.
    ''' </summary>
    Private Sub CmbBoxMonths_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxMonths.SelectedIndexChanged
        MonthNumber = CmbBoxMonths.SelectedIndex + 1
        DaysInMonth = Date.DaysInMonth(ThisYear, MonthNumber)
        CalcDaysTotal()
        ' Days the month does not have show no total.
        If DaysInMonth < 31 Then Lbl31st.Text = Nothing
        If DaysInMonth < 30 Then Lbl30th.Text = Nothing
        If DaysInMonth < 29 Then Lbl29th.Text = Nothing
    End Sub
#End Region

End Class

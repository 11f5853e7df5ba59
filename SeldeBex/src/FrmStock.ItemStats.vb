' Fills the stock form's statistics labels for the item in TxtStockCode by running three queries
' in turn (invoice lines, purchase order lines, then returns) over the shared Settings connection.
' Each pass sums quantities and values and keeps the last document number read.
' GetCompleteItemStat covers all dates. The date-search button handler runs the same three passes
' limited to the calendar range when ChkBoxDate is ticked, and otherwise calls
' GetCompleteItemStat. Both step FrmMain's progress bar once per query, show "-" for empty
' results, and on error close the connection, reset the bar and show a message.
Partial Public Class FrmStock
    Inherits System.Windows.Forms.Form

    Public Sub GetCompleteItemStat()
        ' available  on selecting item via click or keyboard
        On Error GoTo ErrHandler

        ' A Double declared as Nothing starts at 0, so the sums need no other initialising;
        ' SoldCount is reused as the counter for each of the three passes in turn.
        Dim SoldCount As Double = Nothing
        Dim CostCount As Double = Nothing
        Dim RtnCount As Double = Nothing
        Dim NetSold As Double = Nothing
        Dim NetCost As Double = Nothing
        Dim NetRtn As Double = Nothing
        Dim LastDocNum As Integer = Nothing

        'check if form load function has not passed invalid value
        If TxtStockCode.Text = Nothing Then Exit Sub
        ' The bar gets three steps, one per query, so the three increments below bring it to full
        ' on the last pass.
        FrmMain.PBarMain.Maximum = 3
        FrmMain.PBarMain.Visible = True
        BtnPrintItemStats.Enabled = True

        'INVOICE, PO and RETURN STATISTICS

        Settings.Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' The join on [tbInvoice.Id]=[DocumentId] pairs each invoice line with its header, and
        ' ordering by invoice number ascending leaves the highest invoice number in LastDocNum
        ' after the loop.
        Settings.Sql = "SELECT [tbInvoice.Id], [Invoice Number], [Document Date], [DocumentId], [Stock Code], [tbInvoicePart.Sell], [Quantity] FROM [tbInvoice], [tbInvoicePart] WHERE [tbInvoice.Id]=[DocumentId] AND [Stock Code]=? ORDER BY [Invoice Number] ASC"
        Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
        ' OleDb binds ? placeholders by position, not by name, so the parameter name is only a
        ' label; each query here has one placeholder and gets one parameter.
        Settings.Cmd.Parameters.AddWithValue("@StockCode", TxtStockCode.Text)
        Settings.Con.Open()
        ' The PO and returns queries below run on this same Settings.Con without opening it again.
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        'get invoice data
        Do While Settings.Reader.Read
            LastDocNum = Settings.Reader.Item("Invoice Number")
            SoldCount += Settings.Reader.Item("Quantity")
            ' Example: lines of 2 at 5.00 and 3 at 10.00 give SoldCount 5 and NetSold 40, so the
            ' average shown below is 8.00.
            NetSold += Settings.Reader.Item("tbInvoicePart.Sell") * Settings.Reader.Item("Quantity")
        Loop

        LblSoldCnt.Text = SoldCount
        LblSoldNet.Text = String.Format("{0:c}", NetSold)
        LblLastInv.Text = LastDocNum
        ' With no matching rows this is 0/0, which for Double gives NaN instead of raising an
        ' error, so the handler is not reached and the checks below deal with the empty case.
        LblAvSellPrice.Text = String.Format("{0:c}", NetSold / SoldCount)

        'manage errors if occured
        If LblSoldCnt.Text = 0 Then LblSoldCnt.Text = "-"
        ' The net total is compared with zero formatted the same way, so the test follows the
        ' current culture's currency format.
        If LblSoldNet.Text = String.Format("{0:c}", 0) Then LblSoldNet.Text = "-"
        ' The last-invoice label is cleared from the NaN test on the average, so this line must
        ' run before the next one replaces that text with "-".
        If LblAvSellPrice.Text = "NaN" Then LblLastInv.Text = "-"
        If LblAvSellPrice.Text = "NaN" Then LblAvSellPrice.Text = "-"

        FrmMain.PBarMain.Value += 1

        ' Resetting the counter lets it hold PO quantities; NetCost is still 0 at this point and
        ' needs no reset.
        SoldCount = Nothing
        'get po data
        Settings.Sql = "SELECT [tbPO.Id], [PO Number], [Document Date], [DocumentId], [Stock Code], [tbPOPart.Cost], [Quantity] FROM [tbPO], [tbPOPart] WHERE [tbPO.Id]=[DocumentId] AND [Stock Code]=? ORDER BY [PO Number] ASC"
        Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("@StockCode", TxtStockCode.Text)
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        Do While Settings.Reader.Read
            LastDocNum = Settings.Reader.Item("PO Number")
            SoldCount += Settings.Reader.Item("Quantity")
            ' Cost times quantity is summed per PO line, the same way sales were.
            NetCost += Settings.Reader.Item("tbPOPart.Cost") * Settings.Reader.Item("Quantity")
        Loop

        LblCostCnt.Text = SoldCount
        LblCostNet.Text = String.Format("{0:c}", NetCost)
        ' If no PO rows match, LastDocNum still holds the last invoice number; the NaN check below
        ' is what replaces it with "-".
        LblLastPO.Text = LastDocNum
        LblAvCostPrice.Text = String.Format("{0:c}", NetCost / SoldCount)

        'manage errors if occured
        If LblCostCnt.Text = 0 Then LblCostCnt.Text = "-"
        If LblCostNet.Text = String.Format("{0:c}", 0) Then LblCostNet.Text = "-"
        If LblAvCostPrice.Text = "NaN" Then LblLastPO.Text = "-"
        If LblAvCostPrice.Text = "NaN" Then LblAvCostPrice.Text = "-"

        FrmMain.PBarMain.Value += 1

        'get return data
        SoldCount = Nothing
        NetCost = Nothing
        ' Returns come from one table with no join; each row counts as one unit and its Buy Price
        ' is added once, not multiplied by a quantity.
        Settings.Sql = "SELECT [RMA Number], [Accepted Date], [Stock Code], [Buy Price] FROM [tbReturns] WHERE [Stock Code]=? ORDER BY [RMA Number] ASC"
        Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("@StockCode", TxtStockCode.Text)
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        Do While Settings.Reader.Read
            LastDocNum = Settings.Reader.Item("RMA Number")
            SoldCount += 1
            NetCost += Settings.Reader.Item("Buy Price")
        Loop

        LblRtnCnt.Text = SoldCount
        LblRtnNet.Text = String.Format("{0:c}", NetCost)
        ' With no returns this would show the last PO or invoice number carried over in
        ' LastDocNum, so the NaN checks below clear it.
        LblLastRMA.Text = LastDocNum
        LblAvRtnPrice.Text = String.Format("{0:c}", NetCost / SoldCount)

        'manage errors if occured
        If LblRtnCnt.Text = 0 Then LblRtnCnt.Text = "-"
        If LblRtnNet.Text = String.Format("{0:c}", 0) Then LblRtnNet.Text = "-"
        If LblAvRtnPrice.Text = "NaN" Then LblLastRMA.Text = "-"
        If LblAvRtnPrice.Text = "NaN" Then LblAvRtnPrice.Text = "-"

        Settings.Con.Close()

        FrmMain.PBarMain.Value += 1
        FrmMain.PBarMain.Visible = False
        ' Resetting Value to 0 is needed because the next call adds three steps again, and raising
        ' Value above Maximum throws, which would send control to the handler.
        FrmMain.PBarMain.Value = 0
        Exit Sub

ErrHandler:
        ' Close on an already closed connection does nothing, so the handler can close it whatever
        ' step failed.
        If Settings.Con IsNot Nothing Then Settings.Con.Close()
        FrmMain.PBarMain.Visible = False
        FrmMain.PBarMain.Value = 0
        ' Err.Description carries the message of the error that caused the jump here.
        MsgBox("The item statistics could not be loaded: " & Err.Description, MsgBoxStyle.Exclamation)
    End Sub

    'search Items within specified time period
    Private Sub BtnSearchItemByDate_Click(sender As System.Object, e As System.EventArgs) Handles BtnSearchItemByDate.Click
        ' Errors are handled the same way as in GetCompleteItemStat.
        On Error GoTo ErrHandler

        'variables for the proc
        Dim SoldCount As Double = Nothing
        Dim CostCount As Double = Nothing
        Dim RtnCount As Double = Nothing
        Dim NetSold As Double = Nothing
        Dim NetCost As Double = Nothing
        Dim NetRtn As Double = Nothing
        Dim LastDocNum As Integer = Nothing

        'date variables
        Dim FromDate = MonCalRepFromDate.SelectionRange.Start.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
        Dim ToDate = MonCalRepToDate.SelectionRange.End.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)

        'check if form load function has not passed invalid value
        If TxtStockCode.Text = Nothing Then Exit Sub
        ' The bar is set before the branch; the unticked path calls GetCompleteItemStat, which
        ' sets it again.
        FrmMain.PBarMain.Maximum = 3
        FrmMain.PBarMain.Visible = True
        BtnPrintItemStats.Enabled = True

        'initialise connection and execute required reports
        If ChkBoxDate.Checked = True Then

            'INVOICE, PO and RETURN STATISTICS
            Settings.Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            ' The dates go straight into the SQL text while the stock code stays a ? parameter;
            ' BETWEEN includes both end dates, and ordering by date leaves the number of the
            ' latest-dated invoice in LastDocNum, not necessarily the highest number.
            Settings.Sql = "SELECT [tbInvoice.Id], [Invoice Number], [Document Date], [DocumentId], [Stock Code], [tbInvoicePart.Sell], [Quantity] FROM [tbInvoice], [tbInvoicePart] WHERE [Document Date] BETWEEN #" & FromDate & "# AND #" & ToDate & "# AND [tbInvoice.Id]=[DocumentId] AND [Stock Code]=? ORDER BY [Document Date] ASC"
            Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Cmd.Parameters.AddWithValue("@StockCode", TxtStockCode.Text)
            Settings.Con.Open()
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)

            'get invoice data
            Do While Settings.Reader.Read
                LastDocNum = Settings.Reader.Item("Invoice Number")
                SoldCount += Settings.Reader.Item("Quantity")
                NetSold += Settings.Reader.Item("tbInvoicePart.Sell") * Settings.Reader.Item("Quantity")
            Loop

            LblSoldCnt.Text = SoldCount
            LblSoldNet.Text = String.Format("{0:c}", NetSold)
            LblLastInv.Text = LastDocNum
            LblAvSellPrice.Text = String.Format("{0:c}", NetSold / SoldCount)

            'manage errors if occured
            If LblSoldCnt.Text = 0 Then LblSoldCnt.Text = "-"
            If LblSoldNet.Text = String.Format("{0:c}", 0) Then LblSoldNet.Text = "-"
            If LblAvSellPrice.Text = "NaN" Then LblLastInv.Text = "-"
            If LblAvSellPrice.Text = "NaN" Then LblAvSellPrice.Text = "-"

            FrmMain.PBarMain.Value += 1

            SoldCount = Nothing
            'get po data
            Settings.Sql = "SELECT [tbPO.Id], [PO Number], [Document Date], [DocumentId], [Stock Code], [tbPOPart.Cost], [Quantity] FROM [tbPO], [tbPOPart] WHERE [Document Date] BETWEEN #" & FromDate & "# AND #" & ToDate & "# AND [tbPO.Id]=[DocumentId] AND [Stock Code]=? ORDER BY [Document Date] ASC"
            Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Cmd.Parameters.AddWithValue("@StockCode", TxtStockCode.Text)
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)

            Do While Settings.Reader.Read
                LastDocNum = Settings.Reader.Item("PO Number")
                SoldCount += Settings.Reader.Item("Quantity")
                ' As in the full search, PO cost is summed as cost times quantity for each line in
                ' the range.
                NetCost += Settings.Reader.Item("tbPOPart.Cost") * Settings.Reader.Item("Quantity")
            Loop

            LblCostCnt.Text = SoldCount
            LblCostNet.Text = String.Format("{0:c}", NetCost)
            LblLastPO.Text = LastDocNum
            LblAvCostPrice.Text = String.Format("{0:c}", NetCost / SoldCount)

            'manage errors if occured
            If LblCostCnt.Text = 0 Then LblCostCnt.Text = "-"
            If LblCostNet.Text = String.Format("{0:c}", 0) Then LblCostNet.Text = "-"
            If LblAvCostPrice.Text = "NaN" Then LblLastPO.Text = "-"
            If LblAvCostPrice.Text = "NaN" Then LblAvCostPrice.Text = "-"

            FrmMain.PBarMain.Value += 1

            'reset variables
            SoldCount = Nothing
            NetCost = Nothing
            ' Returns are filtered on Accepted Date, since the returns table is not joined to a
            ' document header.
            Settings.Sql = "SELECT [RMA Number], [Accepted Date], [Stock Code], [Buy Price] FROM [tbReturns] WHERE [Accepted Date] BETWEEN #" & FromDate & "# AND #" & ToDate & "# AND [Stock Code]=? ORDER BY [Accepted Date] ASC"
            Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Cmd.Parameters.AddWithValue("@StockCode", TxtStockCode.Text)
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)

            'get returns data
            Do While Settings.Reader.Read
                LastDocNum = Settings.Reader.Item("RMA Number")
                SoldCount += 1
                NetCost += Settings.Reader.Item("Buy Price")
            Loop

            LblRtnCnt.Text = SoldCount
            LblRtnNet.Text = String.Format("{0:c}", NetCost)
            ' When no returns fall in the range, LastDocNum holds a number from an earlier pass
            ' until the NaN checks below clear the label.
            LblLastRMA.Text = LastDocNum
            LblAvRtnPrice.Text = String.Format("{0:c}", NetCost / SoldCount)

            'manage errors if occured
            If LblRtnCnt.Text = 0 Then LblRtnCnt.Text = "-"
            If LblRtnNet.Text = String.Format("{0:c}", 0) Then LblRtnNet.Text = "-"
            If LblAvRtnPrice.Text = "NaN" Then LblLastRMA.Text = "-"
            If LblAvRtnPrice.Text = "NaN" Then LblAvRtnPrice.Text = "-"

            FrmMain.PBarMain.Value += 1
            FrmMain.PBarMain.Visible = False
            FrmMain.PBarMain.Value = 0

            ' The connection closes after the bar is reset; the order does not matter here since
            ' nothing below uses either.
            Settings.Con.Close()

        Else
            'execute complete item search
            GetCompleteItemStat()
        End If
        Exit Sub

ErrHandler:
        If Settings.Con IsNot Nothing Then Settings.Con.Close()
        FrmMain.PBarMain.Visible = False
        FrmMain.PBarMain.Value = 0
        MsgBox("The item statistics could not be loaded: " & Err.Description, MsgBoxStyle.Exclamation)
    End Sub

End Class

Imports System.Text
Imports System.Data.OleDb

Partial Public Class FrmBookKeeping
    Inherits System.Windows.Forms.Form

#Region "WITHDRAW POs PAYMENTS"

    ''' <summary>
    ''' Withdraws the ticked PO payments from the selected account. It writes the new balance, marks
    ''' each ticked payment as withdrawn, copies it into tbPurchaseExpenditure, adds one statement
    ''' line for the whole amount, then reloads the grid.
    ''' </summary>
    Private Sub BtnWithdrawPOPayments_Click(sender As System.Object, e As System.EventArgs) Handles BtnWithdrawPOPayments.Click
        Dim x As Integer            'Counter Integer
        Dim CurrentBal As Double    'Balance
        Dim AmountWithdrawn As Double
        Dim NumOfRows As Integer    'Number of rows in the datagrid
        Dim SqlBuilder As New StringBuilder        'Builds SQL insert statements
        Dim SqlData As New ArrayList        'Temporary holding ground for SQL data
        Dim Rowcount As Integer
        Dim FailedCount As Integer  'Payments that could not be marked withdrawn
        Dim FailedAmount As Double  'Total of those payments

        'Get rowcount
        NumOfRows = DtgPOExpenses.RowCount - 1
        'Set start
        x = 0

        ' The totals are always written with {0:c}, so comparing against a formatted zero means
        ' there is nothing to withdraw. Both sides use the same culture, so this match holds.
        If TxtPurchasedExpensesToWithdraw.Text = String.Format("{0:c}", 0.0) Then
            Exit Sub
        End If

        If CmbBoxExpensesOutAccName.Text = "Select an account" Then
            MsgBox("Please select an account to withdraw payment", MsgBoxStyle.Information)
            Exit Sub
        End If

        'Update Balance
        CurrentBal = TxtExpensesOutBalance.Text
        ' Implicit conversion from the currency text. For example, a balance of 500.00 less 120.50
        ' gives 379.50, and that formatted text is also what gets saved.
        AmountWithdrawn = TxtPurchasedExpensesToWithdraw.Text
        TxtExpensesOutBalance.Text = String.Format("{0:c}", CurrentBal - AmountWithdrawn)

        ' Counts only ticked rows, because the progress bar below advances once per ticked row and
        ' Maximum must match.
        For x = x To NumOfRows
            If DtgPOExpenses.Item("Withdrawn", x).Value = True Then
                Rowcount = Rowcount + 1
            End If
        Next

        'Open Progress bar
        FrmMain.PBarMain.Maximum = Rowcount
        FrmMain.PBarMain.Visible = True

        x = 0

        ' The parameters below must be added in the order Balance, Date, Id to match the
        ' placeholders.
        Sql = "UPDATE [tbAccountNumbers] SET [Balance]=?, [Date]=? WHERE [Id]=?"
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", TxtExpensesOutBalance.Text)
        Cmd.Parameters.AddWithValue("?", DTPExpensesOutPayOut.Text)
        Cmd.Parameters.AddWithValue("?", AccNoId)
        ' One connection serves the balance update, every row write and the statement insert. Each
        ' command runs on its own with no transaction, so later failures leave earlier writes in
        ' place.
        Con.Open()

        'Add data
        Try
            ' A failed balance update stops the withdrawal before any row is written.
            Cmd.ExecuteNonQuery()
        Catch
            MsgBox("Update balance failed", MsgBoxStyle.Critical)
            Con.Close()
            TxtExpensesOutBalance.Text = String.Format("{0:c}", CurrentBal)
            FrmMain.PBarMain.Visible = False
            Exit Sub
        End Try

        ' x restarts from 0 (reset above) because the counting loop left it one past NumOfRows.
        For x = x To NumOfRows
            'Clear sql data
            SqlBuilder = New StringBuilder
            SqlData = New ArrayList()

            'Check if last Row
            If DtgPOExpenses.Item("PONo", x).Value = Nothing Then
                Exit For
            End If

            If DtgPOExpenses.Item("Withdrawn", x).Value = True Then
                'Update payment records with date etc.
                SqlBuilder.Append("UPDATE [tbPayments] SET [Deposited Withdrawn]=?, [Deposited Withdrawn Date]=?, [AccNoId]=?")
                ' Jet stores True as -1 in a Yes/No field.
                SqlData.Add("-1")
                SqlData.Add(DTPExpensesOutPayOut.Text)
                SqlData.Add(Convert.ToString(AccNoId))

                SqlBuilder.Append(" WHERE [Id]=?")
                SqlData.Add(DtgPOExpenses.Item("PaymentId", x).Value)
                Sql = SqlBuilder.ToString()
                Cmd = New OleDbCommand(Sql, Con)
                AddParameters(Cmd, SqlData)
                'Add data
                Try
                    Cmd.ExecuteNonQuery()
                Catch
                    MsgBox("Update payment info failed", MsgBoxStyle.Critical)
                    'The payment stays listed, so its amount is put back below
                    FailedCount += 1
                    FailedAmount += CDbl(DtgPOExpenses.Item("PayOut", x).Value)
                    Continue For
                End Try

                'Clear sql data
                SqlBuilder = New StringBuilder
                SqlData = New ArrayList()

                'Add to tbPurchasedExpenditure
                SqlBuilder.Append("INSERT INTO [tbPurchaseExpenditure] ([AccNoId], [PO Number], [Company Name], [Inc Cost], [Tax], [Cost], [Method], [Paid], [Paid On Date], [Paid Out Date])")
                SqlBuilder.Append(" VALUES (?,?,?,?,?,?,?,?,?,?)")
                SqlData.Add(Convert.ToString(AccNoId))
                SqlData.Add(Convert.ToString(DtgPOExpenses.Item("PONo", x).Value))
                SqlData.Add(Convert.ToString(DtgPOExpenses.Item("Supplier", x).Value))
                SqlData.Add(Convert.ToString(DtgPOExpenses.Item("Total", x).Value))
                ' The grid column must be named after the configured tax band for this lookup to
                ' find it.
                SqlData.Add(Convert.ToString(DtgPOExpenses.Item(Settings.TaxBand1Name, x).Value))
                SqlData.Add(Convert.ToString(DtgPOExpenses.Item("NET", x).Value))
                SqlData.Add(Convert.ToString(DtgPOExpenses.Item("PaymentMethod", x).Value))
                SqlData.Add(Convert.ToString(DtgPOExpenses.Item("Paid", x).Value))
                SqlData.Add(Convert.ToString(DtgPOExpenses.Item("DatePaid", x).Value))
                SqlData.Add(DTPExpensesOutPayOut.Text)
                Sql = SqlBuilder.ToString()

                Cmd = New OleDbCommand(Sql, Con)
                AddParameters(Cmd, SqlData)
                'Add data
                Try
                    Cmd.ExecuteNonQuery()
                Catch
                    MsgBox("Insert payment details failed", MsgBoxStyle.Critical)
                End Try

                'Update progress bar
                FrmMain.PBarMain.Value += 1
            End If

        Next

        'Put back the amount of payments that could not be marked withdrawn
        If FailedCount > 0 Then PutBackFailedAmount(TxtExpensesOutBalance, TxtPurchasedExpensesToWithdraw, DTPExpensesOutPayOut, CurrentBal, AmountWithdrawn, FailedAmount)

        'Clear sql data
        SqlBuilder = New StringBuilder
        SqlData = New ArrayList()

        '-------------------------------------------------------------------------------------------------
        'Insert into statement tbl
        '-------------------------------------------------------------------------------------------------
        SqlBuilder.Append("INSERT INTO [tbAccountStatements] ([AccNoId], [Date], [Details], [Withdraw], [Balance])")
        SqlBuilder.Append(" VALUES (?,?,?,?,?)")
        SqlData.Add(Convert.ToString(AccNoId))
        SqlData.Add(DTPExpensesOutPayOut.Text)
        SqlData.Add(Replace("Purchased Expenses", "'", "`"))
        SqlData.Add(TxtPurchasedExpensesToWithdraw.Text)
        SqlData.Add(TxtExpensesOutBalance.Text)
        Sql = SqlBuilder.ToString()

        Cmd = New OleDbCommand(Sql, Con)
        AddParameters(Cmd, SqlData)
        'Add data
        Try
            Cmd.ExecuteNonQuery()
        Catch
            MsgBox("Insert statement details failed", MsgBoxStyle.Critical)
        End Try
        'Close connection
        Con.Close()

        'Clear Datagrid
        DtgPOExpenses.Rows.Clear()

        'Create sql statement
        FilterExpenditure = "SELECT [tbPayments.Id], [Method], [Paydate], [Amount], [PONumber], [Company Name], [Cost], [Inc Cost] FROM [tbPayments], [tbPO] WHERE [tbPayments.Contact Type]='SUPPLIER' AND [tbPayments.POId]=[tbPO.Id] AND [Deposited Withdrawn]=0 ORDER BY [PONumber] DESC"

        'Clear totals
        TxtPurchasedExpensesToWithdraw.Text = String.Format("{0:c}", 0.0)

        'Update display
        Call Load_RecentPOPayments()
        ' The progress bar is hidden and reset only after the reload, so it is ready for the next
        ' withdrawal.
        FrmMain.PBarMain.Visible = False
        FrmMain.PBarMain.Value = 0

    End Sub


    ''' <summary>
    ''' Unlike PO payments, every non-blank row is written here, not only ticked ones, and the grid
    ''' is cleared, except for rows that could not be written, rather than reloaded.
    ''' </summary>
    Private Sub BtnWithdrawExtraPayments_Click(sender As System.Object, e As System.EventArgs) Handles BtnWithdrawExtraPayments.Click
        Dim x As Integer    'Counter Integer
        Dim SqlBuilder As New StringBuilder        'Builds SQL insert statements
        Dim SqlData As New ArrayList        'Temporary holding ground for SQL data
        Dim NumOfRows As Integer            'Number of rows in the datagrid
        Dim CurrentBal As Double            'Balance
        Dim AmountOut As Double     'Amount out
        Dim FailedRows As New ArrayList     'Rows that could not be written
        Dim FailedAmount As Double  'Total of rows that could not be written

        'Get rowcount
        NumOfRows = DtgExtraExpenses.RowCount - 1
        'Set start
        x = 0

        If TxtExtraExpensesToWithdraw.Text = String.Format("{0:c}", 0.0) Then
            Exit Sub
        End If

        If CmbBoxExtraOutAccName.Text = "Select an account" Then
            MsgBox("Please select an account to withdraw payment", MsgBoxStyle.Information)
            Exit Sub
        End If

        'Update Balance
        CurrentBal = TxtExtraOutBalance.Text
        AmountOut = TxtExtraExpensesToWithdraw.Text
        TxtExtraOutBalance.Text = String.Format("{0:c}", CurrentBal - AmountOut)

        'Open Progress bar
        FrmMain.PBarMain.Maximum = (DtgExtraExpenses.RowCount - 1)
        FrmMain.PBarMain.Visible = True

        x = 0

        'Update tbAccountNumber with new values
        Sql = "UPDATE [tbAccountNumbers] SET [Balance]=?, [Date]=? WHERE [Id]=?"
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", TxtExtraOutBalance.Text)
        Cmd.Parameters.AddWithValue("?", DTPExtraOutPayOut.Text)
        Cmd.Parameters.AddWithValue("?", AccNoId)
        Con.Open()

        'Add data
        Try
            ' A failed balance update stops the withdrawal before any row is written.
            Cmd.ExecuteNonQuery()
        Catch
            MsgBox("Update balance failed", MsgBoxStyle.Critical)
            Con.Close()
            TxtExtraOutBalance.Text = String.Format("{0:c}", CurrentBal)
            FrmMain.PBarMain.Visible = False
            Exit Sub
        End Try

        ' x is already 0; this loop ends at the first row with an empty Description.
        For x = x To NumOfRows
            'Clear sql data
            SqlBuilder = New StringBuilder
            SqlData = New ArrayList()

            'Check if last Row
            If DtgExtraExpenses.Item("Description", x).Value = Nothing Then
                Exit For
            End If

            'Clear sql data
            SqlBuilder = New StringBuilder
            SqlData = New ArrayList()

            'Insert into tbExtraExpenditure int
            SqlBuilder.Append("INSERT INTO [tbExtraExpenditure] ([AccNoId], [Expenditure Description], [Reference], [Tax Rate], [Inc Cost], [Tax], [Cost], [Method], [Category], [Paid Out Date])")
            SqlBuilder.Append(" VALUES (?,?,?,?,?,?,?,?,?,?)")
            SqlData.Add(Convert.ToString(AccNoId))
            SqlData.Add(Replace(DtgExtraExpenses.Item("Description", x).Value, "'", "`"))
            SqlData.Add(Replace(DtgExtraExpenses.Item("Reference", x).Value, "'", "`"))
            ' A blank tax rate is stored as "Z" and written back into the grid before it is read.
            If DtgExtraExpenses.Item("TAXRate", x).Value = Nothing Then
                DtgExtraExpenses.Item("TAXRate", x).Value = "Z"
            End If
            SqlData.Add(Convert.ToString(DtgExtraExpenses.Item("TAXRate", x).Value))
            SqlData.Add(Convert.ToString(DtgExtraExpenses.Item("Total", x).Value))
            SqlData.Add(Convert.ToString(DtgExtraExpenses.Item(Settings.TaxBand1Name, x).Value))
            SqlData.Add(Convert.ToString(DtgExtraExpenses.Item("NET", x).Value))
            SqlData.Add(Convert.ToString(DtgExtraExpenses.Item("PaymentMethod", x).Value))
            SqlData.Add(Convert.ToString(DtgExtraExpenses.Item("Category", x).Value))
            SqlData.Add(DTPExtraOutPayOut.Text)
            Sql = SqlBuilder.ToString()

            Cmd = New OleDbCommand(Sql, Con)
            AddParameters(Cmd, SqlData)
            'Add data
            Try
                Cmd.ExecuteNonQuery()
            Catch
                MsgBox("Insert payment details failed", MsgBoxStyle.Critical)
                FailedRows.Add(DtgExtraExpenses.Rows(x))
                If IsNumeric(DtgExtraExpenses.Item("Total", x).Value) Then FailedAmount += CDbl(DtgExtraExpenses.Item("Total", x).Value)
            End Try

            'Update progress bar
            FrmMain.PBarMain.Value += 1
        Next

        'Put back the amount of rows that could not be written
        If FailedRows.Count > 0 Then PutBackFailedAmount(TxtExtraOutBalance, TxtExtraExpensesToWithdraw, DTPExtraOutPayOut, CurrentBal, AmountOut, FailedAmount)

        SqlBuilder = New StringBuilder
        SqlData = New ArrayList

        '-------------------------------------------------------------------------------------------------
        'Insert into statement tbl
        '-------------------------------------------------------------------------------------------------
        SqlBuilder.Append("INSERT INTO [tbAccountStatements] ([AccNoId], [Date], [Details], [Withdraw], [Balance])")
        SqlBuilder.Append(" VALUES (?,?,?,?,?)")
        SqlData.Add(Convert.ToString(AccNoId))
        SqlData.Add(DTPExtraOutPayOut.Text)
        ' Each withdrawal adds one statement line for the whole total, not one line per row.
        SqlData.Add(Replace("Extra Expenses", "'", "`"))
        SqlData.Add(TxtExtraExpensesToWithdraw.Text)
        SqlData.Add(TxtExtraOutBalance.Text)
        Sql = SqlBuilder.ToString()

        Cmd = New OleDbCommand(Sql, Con)
        AddParameters(Cmd, SqlData)
        'Add data
        Try
            Cmd.ExecuteNonQuery()
        Catch
            MsgBox("Insert statement details failed", MsgBoxStyle.Critical)
        End Try
        'Close connection
        Con.Close()

        'Clear Datagrid
        If FailedRows.Count = 0 Then
            DtgExtraExpenses.Rows.Clear()
        Else
            'Keep only the rows that could not be written
            For x = DtgExtraExpenses.RowCount - 1 To 0 Step -1
                If Not DtgExtraExpenses.Rows(x).IsNewRow AndAlso Not FailedRows.Contains(DtgExtraExpenses.Rows(x)) Then
                    DtgExtraExpenses.Rows.RemoveAt(x)
                End If
            Next
        End If

        'Clear totals
        TxtExtraExpensesToWithdraw.Text = String.Format("{0:c}", FailedAmount)

        FrmMain.PBarMain.Visible = False
        FrmMain.PBarMain.Value = 0

    End Sub

#End Region

#Region "CALCULATE TOTALS"

    Public Sub CalculateSalesInTotal()        'Total of sales income
        ' A cell that won't convert skips that addition, so the row is left out of the total
        ' instead of raising an error.
        On Error Resume Next

        Dim x As Integer
        Dim Total As Double
        Dim NumOfRows As Integer = 0

        'Set start
        x = 0
        Total = 0

        'Get rowcount
        NumOfRows = DtgSalesIncome.RowCount - 1

        For x = x To NumOfRows
            'Total up column
            Total = Val(Total) + CDbl(DtgSalesIncome.Item("PayIn", x).Value)
        Next
        'Display in textbox
        TxtSalesIncomeToDeposit.Text = String.Format("{0:c}", Total)
    End Sub

    ''' <summary>
    ''' This has no On Error Resume Next, so a non-numeric Total cell raises an error here.
    ''' </summary>
    Public Sub CalculateExtraInTotal()        'Total of ext income
        Dim x As Integer
        Dim Total As Double
        Dim NumOfRows As Integer = 0

        'Set start
        x = 0
        Total = 0

        'Get rowcount
        NumOfRows = DtgExtraIncome.RowCount - 1

        For x = x To NumOfRows
            'Total up column
            Total = Val(Total) + CDbl(DtgExtraIncome.Item("Total", x).Value)
        Next
        'Display in textbox
        TxtExtraIncomeToDeposit.Text = String.Format("{0:c}", Total)
    End Sub

    Public Sub CalculatePOExTotal()        'Total of POExTotal
        On Error Resume Next

        Dim x As Integer
        Dim Total As Double
        Dim NumOfRows As Integer = 0

        'Set start
        x = 0
        Total = 0

        'Get rowcount
        NumOfRows = DtgPOExpenses.RowCount - 1

        For x = x To NumOfRows
            'Total up column
            Total = Val(Total) + CDbl(DtgPOExpenses.Item("PayOut", x).Value)
        Next
        'Display in textbox
        TxtPurchasedExpensesToWithdraw.Text = String.Format("{0:c}", Total)
    End Sub

    Public Sub CalculateExtraExTotal()        'Total Extra Expenses
        Dim x As Integer
        Dim Total As Double
        Dim NumOfRows As Integer = 0
        'Set start
        x = 0
        Total = 0

        'Get rowcount
        NumOfRows = DtgExtraExpenses.RowCount - 1

        For x = x To NumOfRows
            'Total up column
            Total = Val(Total) + CDbl(DtgExtraExpenses.Item("Total", x).Value)
        Next
        'Display in textbox
        TxtExtraExpensesToWithdraw.Text = String.Format("{0:c}", Total)
    End Sub

#End Region

#Region "DELETE ROW"

    Private Sub DtgExtraIncome_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DtgExtraIncome.MouseUp
        On Error Resume Next
        ' Column 8 acts as the delete column. Errors, such as trying to remove the new-entry row
        ' or having no current cell, are ignored.
        If DtgExtraIncome.CurrentCell.ColumnIndex = 8 Then
            DtgExtraIncome.Rows.RemoveAt(Me.DtgExtraIncome.CurrentCell.RowIndex)
            ' Recalculate so the total to deposit matches the remaining rows.
            CalculateExtraInTotal()
        End If
    End Sub

    Private Sub DtgExtraExpenses_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DtgExtraExpenses.MouseUp
        On Error Resume Next
        ' Same rule as the extra income grid: a click in column 8 removes the row.
        If DtgExtraExpenses.CurrentCell.ColumnIndex = 8 Then
            DtgExtraExpenses.Rows.RemoveAt(Me.DtgExtraExpenses.CurrentCell.RowIndex)
            CalculateExtraExTotal()
        End If
    End Sub

#End Region

    Private Sub BtnRecSalesIn_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrnRecSalesIn.Click

        ' Paging state is reset before each print so a second report starts again from the first
        ' row and page. It starts at y 280 with 49 rows per page.
        ReloadPage = True
        RowLocation = 280
        MaxRows = 49
        PageNo = 0
        Row = 0

        'Create the filter
        Dim FromDate As Object = Format(MonCalRepFromDate.SelectionRange.Start, "MM\/dd\/yyyy")
        Dim ToDate As Object = Format(MonCalRepToDate.SelectionRange.End, "MM\/dd\/yyyy")
        FilterIncome = "SELECT [Invoice Number], [Company Name], [Received], [Paid In Date] FROM [tbSalesIncome] WHERE [Paid In Date] BETWEEN #" & FromDate & "# AND #" & ToDate & "#"

        PrintDialog1.Document = PrnRecSalesIn
        ' The preview is shown only if the print dialog returns OK.
        Dim dResult As DialogResult = PrintDialog1.ShowDialog
        ' If the selection result was ok then...
        If dResult = System.Windows.Forms.DialogResult.OK Then
            ' Set the document to print...
            PrintPreviewDialog1.Document = PrnRecSalesIn
            ' Print a preview of the report...
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' After a withdrawal, puts the amount of the payments that could not be written back on the
    ''' account: the balance and amount-withdrawn boxes show it, and the stored balance is written again.
    ''' </summary>
    Private Sub PutBackFailedAmount(ByVal BalanceBox As TextBox, ByVal WithdrawnBox As TextBox, ByVal PayOutDate As DateTimePicker, ByVal Balance As Double, ByVal Withdrawn As Double, ByVal FailedAmount As Double)
        BalanceBox.Text = String.Format("{0:c}", Balance - Withdrawn + FailedAmount)
        WithdrawnBox.Text = String.Format("{0:c}", Withdrawn - FailedAmount)
        Sql = "UPDATE [tbAccountNumbers] SET [Balance]=?, [Date]=? WHERE [Id]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", BalanceBox.Text)
        Cmd.Parameters.AddWithValue("?", PayOutDate.Text)
        Cmd.Parameters.AddWithValue("?", AccNoId)
        Try
            Cmd.ExecuteNonQuery()
        Catch
            MsgBox("Update balance failed", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' OLE DB parameters are positional, so Values must be in the same order as the ? placeholders.
    ''' Nothing becomes an empty string so every placeholder gets a value.
    ''' </summary>
    Private Sub AddParameters(ByVal Command As OleDbCommand, ByVal Values As ArrayList)
        For Each Value As Object In Values
            Command.Parameters.AddWithValue("?", If(Value Is Nothing, CObj(String.Empty), Value))
        Next
    End Sub


End Class

' Handles account picking, statement loading, VAT-return display, settings access and fund
' transfers on the bookkeeping form, all against an Access database that each handler opens
' through the Jet OLE DB provider at Settings.Database. The handlers share the form-level Con,
' Sql, Cmd, Reader and AccNoId, rebuilding the connection and command before each use. The
' account-name handlers look the chosen name up in tbAccountNumbers and leave its Id in AccNoId,
' which the statement queries then splice into their WHERE clause. Picking any of the four income
' or expense accounts resets the other three panels. A transfer ends by rerunning the statement
' handler so the shown statement is current.
Imports System.Data.OleDb

Partial Public Class FrmBookKeeping
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Splits the gross amount in column 3 of a DtgExtraExpenses row into NET (column 5) and tax
    ''' (column 4). For example, if ExpensePreVAT were 1.2 and column 3 held 120, column 5 becomes
    ''' 100 and column 4 becomes 120 - 100 = 20, each as currency text.
    ''' </summary>
    Private Sub DtgExtraExpenses_CellValueChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgExtraExpenses.CellValueChanged
        ' Any failing line, such as a blank or non-numeric amount, is skipped and the handler
        ' carries on with the next line.
        On Error Resume Next
        ' The changed cell decides (e.ColumnIndex): the tax and NET cells written here raise this
        ' event again, and must not start the split over (Mono raises it for each new string).
        If e.ColumnIndex = 2 Then
            ' Column 5 (NET) is column 3 divided by ExpensePreVAT and column 4 (tax) is what
            ' remains of column 3, so the two add back to column 3 apart from currency rounding.
            ' Both are stored as currency-formatted strings, not numbers.
            DtgExtraExpenses.CurrentRow.Cells(5).Value = (String.Format("{0:c}", (DtgExtraExpenses.Rows(DtgExtraExpenses.CurrentCell.RowIndex).Cells(3).Value) / ExpensePreVAT))
            ' Tax is taken after column 5 has been written, because it subtracts the new NET
            ' value; swapping these two lines would subtract the previous row's NET.
            DtgExtraExpenses.CurrentRow.Cells(4).Value = (String.Format("{0:c}", (DtgExtraExpenses.Rows(DtgExtraExpenses.CurrentCell.RowIndex).Cells(3).Value - DtgExtraExpenses.Rows(DtgExtraExpenses.CurrentCell.RowIndex).Cells(5).Value)))

        End If

        ' Edits to column 3 repeat the split and then refresh the running total, which edits to
        ' column 2 do not.
        If e.ColumnIndex = 3 Then
            DtgExtraExpenses.CurrentRow.Cells(5).Value = (String.Format("{0:c}", (DtgExtraExpenses.Rows(DtgExtraExpenses.CurrentCell.RowIndex).Cells(3).Value) / ExpensePreVAT))
            DtgExtraExpenses.CurrentRow.Cells(4).Value = (String.Format("{0:c}", (DtgExtraExpenses.Rows(DtgExtraExpenses.CurrentCell.RowIndex).Cells(3).Value - DtgExtraExpenses.Rows(DtgExtraExpenses.CurrentCell.RowIndex).Cells(5).Value)))
            CalculateExtraExTotal()
        End If
    End Sub

    ''' <summary>
    ''' Shows the chosen account's number and balance, then binds DtgStatement to every statement
    ''' line stored under that account's Id.
    ''' </summary>
    Private Sub CmbBoxStatementAccName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxStatementAccName.SelectedIndexChanged
        On Error Resume Next
        'To clear the statement grid
        DtgStatement.Rows.Clear()
        ' The button column is taken out before rebinding so that, once re-added below, it sits
        ' after the data columns; on the first run it does not exist yet and the error is skipped.
        DtgStatement.Columns.Remove("View Payments") 'To reset the button and then the button is re-added at the end of the code below.

        'Displays the Bank Account Number
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Sql = "SELECT [Id], [Account Number], [Balance] FROM [tbAccountNumbers] WHERE [Account Name]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("@AccountName", CmbBoxStatementAccName.Text)
        Con.Open()
        ' CloseConnection ties Con's lifetime to the reader, so the connection is released once
        ' the reader is done as well as by the Close below.
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        ' Only the first row matching the name is used; with no match the boxes and AccNoId keep
        ' their earlier values.
        If Reader.Read Then
            AccNoId = Reader("Id").ToString
            TxtStatementAccNo.Text = Reader("Account Number").ToString
            ' {0:c} formats the stored balance in the current culture's currency style.
            TxtStatementBalance.Text = String.Format("{0:c}", Reader("Balance")).ToString
        End If
        Con.Close()

        'To display the account statements based on the account number selected
        Dim Da As OleDbDataAdapter
        Dim Dt As New DataTable
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' The statement query filters on the Id just stored in AccNoId, so the lookup above must
        ' run first.
        Sql = "Select [Id], [Date], [Details], [Withdraw], [Deposit], [Balance] FROM [tbAccountStatements] WHERE [AccNoId]=" & AccNoId & ""
        ' FilterStatement keeps the exact query text behind the grid now on show.
        FilterStatement = "Select [Id], [Date], [Details], [Withdraw], [Deposit], [Balance] FROM [tbAccountStatements] WHERE [AccNoId]=" & AccNoId & ""
        Da = New OleDbDataAdapter(Sql, Con)
        Da.Fill(Dt)
        ' Binding to the table creates columns named after the SELECT fields, which the lines
        ' below address by name.
        DtgStatement.DataSource = Dt

        DtgStatement.Columns("Id").Visible = False
        ' The width is given as text and converted to an Integer by Visual Basic's implicit
        ' conversion.
        DtgStatement.Columns("Date").Width = "80"
        DtgStatement.Columns("Details").Width = "200"
        DtgStatement.Columns("Withdraw").Width = "80"
        DtgStatement.Columns("Withdraw").DefaultCellStyle.Format = "c"
        DtgStatement.Columns("Withdraw").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DtgStatement.Columns("Deposit").Width = "80"
        DtgStatement.Columns("Deposit").DefaultCellStyle.Format = "c"
        DtgStatement.Columns("Deposit").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DtgStatement.Columns("Balance").Width = "80"
        DtgStatement.Columns("Balance").DefaultCellStyle.Format = "c"
        DtgStatement.Columns("Balance").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' UseColumnTextForButtonValue puts the same "View Payments" caption on every row; the Name
        ' matches the one removed at the top.
        Dim ViewButton As New DataGridViewButtonColumn
        ViewButton.Name = "View Payments"
        ViewButton.HeaderText = ""
        ViewButton.Text = "View Payments"
        ViewButton.UseColumnTextForButtonValue = True
        ViewButton.Width = 90
        DtgStatement.Columns.Add(ViewButton)
    End Sub

    ''' <summary>
    ''' Loads the sales-in account's number and balance, then resets the extra-income, purchase-out
    ''' and extra-out panels so only one account panel holds a selection.
    ''' </summary>
    Private Sub CmbBoxSalesInAccName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxSalesInAccName.SelectedIndexChanged
        On Error Resume Next
        'Displays the sales Bank Account Number
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Sql = "SELECT [Id], [Account Number], [Balance] FROM [tbAccountNumbers] WHERE [Account Name]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("@AccountName", CmbBoxSalesInAccName.Text)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            ' AccNoId is shared, so it holds the Id of whichever account handler ran last.
            AccNoId = Reader("Id").ToString
            TxtSalesInAccNo.Text = Reader("Account Number").ToString
            TxtSalesInBalance.Text = String.Format("{0:c}", Reader("Balance")).ToString
        End If
        Con.Close()

        'To ensure all values on the screen are now completely reset on any account name change
        CmbBoxExtraInAccName.Text = "Select an account"
        TxtExtraInAccNo.Text = Nothing
        TxtExtraInBalance.Text = Nothing
        DtgExtraIncome.Rows.Clear()

        CmbBoxExpensesOutAccName.Text = "Select an account"
        TxtExpensesOutAccNo.Text = Nothing
        TxtExpensesOutBalance.Text = Nothing
        DtgPOExpenses.Rows.Clear()

        CmbBoxExtraOutAccName.Text = "Select an account"
        TxtExtraOutAccNo.Text = Nothing
        TxtExtraOutBalance.Text = Nothing
        DtgExtraExpenses.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Same lookup for the extra-income account; it resets the sales-in, purchase-out and extra-out
    ''' panels.
    ''' </summary>
    Private Sub CmbBoxExtraInAccName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxExtraInAccName.SelectedIndexChanged
        On Error Resume Next
        'Displays the Extra Income Bank Account Number
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Sql = "SELECT [Id], [Account Number], [Balance] FROM [tbAccountNumbers] WHERE [Account Name]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("@AccountName", CmbBoxExtraInAccName.Text)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            AccNoId = Reader("Id").ToString
            TxtExtraInAccNo.Text = Reader("Account Number").ToString
            TxtExtraInBalance.Text = String.Format("{0:c}", Reader("Balance")).ToString
        End If
        Con.Close()

        'To ensure all values on the screen are now completely reset on any account name change
        CmbBoxSalesInAccName.Text = "Select an account"
        TxtSalesInAccNo.Text = Nothing
        TxtSalesInBalance.Text = Nothing
        DtgSalesIncome.Rows.Clear()

        CmbBoxExpensesOutAccName.Text = "Select an account"
        TxtExpensesOutAccNo.Text = Nothing
        TxtExpensesOutBalance.Text = Nothing
        DtgPOExpenses.Rows.Clear()

        CmbBoxExtraOutAccName.Text = "Select an account"
        TxtExtraOutAccNo.Text = Nothing
        TxtExtraOutBalance.Text = Nothing
        DtgExtraExpenses.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Same lookup for the purchase-out account; it resets the sales-in, extra-income and extra-out
    ''' panels.
    ''' </summary>
    Private Sub CmbBoxExpensesOutAccName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxExpensesOutAccName.SelectedIndexChanged
        On Error Resume Next
        'Displays the Purchase Out Bank Account Number
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Sql = "SELECT [Id], [Account Number], [Balance] FROM [tbAccountNumbers] WHERE [Account Name]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("@AccountName", CmbBoxExpensesOutAccName.Text)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            AccNoId = Reader("Id").ToString
            TxtExpensesOutAccNo.Text = Reader("Account Number").ToString
            TxtExpensesOutBalance.Text = String.Format("{0:c}", Reader("Balance")).ToString
        End If
        Con.Close()

        'To ensure all values on the screen are now completely reset on any account name change
        CmbBoxSalesInAccName.Text = "Select an account"
        TxtSalesInAccNo.Text = Nothing
        TxtSalesInBalance.Text = Nothing
        DtgSalesIncome.Rows.Clear()

        CmbBoxExtraInAccName.Text = "Select an account"
        TxtExtraInAccNo.Text = Nothing
        TxtExtraInBalance.Text = Nothing
        DtgExtraIncome.Rows.Clear()

        CmbBoxExtraOutAccName.Text = "Select an account"
        TxtExtraOutAccNo.Text = Nothing
        TxtExtraOutBalance.Text = Nothing
        DtgExtraExpenses.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Same lookup for the extra-out account; it resets the sales-in, extra-income and purchase-out
    ''' panels.
    ''' </summary>
    Private Sub CmbBoxExtraOutAccName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxExtraOutAccName.SelectedIndexChanged
        On Error Resume Next
        'Displays the Extra Expense Out Bank Account Number
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Sql = "SELECT [Id], [Account Number], [Balance] FROM [tbAccountNumbers] WHERE [Account Name]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("@AccountName", CmbBoxExtraOutAccName.Text)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            AccNoId = Reader("Id").ToString
            TxtExtraOutAccNo.Text = Reader("Account Number").ToString
            TxtExtraOutBalance.Text = String.Format("{0:c}", Reader("Balance")).ToString
        End If
        Con.Close()

        'To ensure all values on the screen are now completely reset on any account name change
        CmbBoxSalesInAccName.Text = "Select an account"
        TxtSalesInAccNo.Text = Nothing
        TxtSalesInBalance.Text = Nothing
        DtgSalesIncome.Rows.Clear()

        CmbBoxExtraInAccName.Text = "Select an account"
        TxtExtraInAccNo.Text = Nothing
        TxtExtraInBalance.Text = Nothing
        DtgExtraIncome.Rows.Clear()

        CmbBoxExpensesOutAccName.Text = "Select an account"
        TxtExpensesOutAccNo.Text = Nothing
        TxtExpensesOutBalance.Text = Nothing
        DtgPOExpenses.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Fills the VAT-return labels from the tbVATReturn row whose reconciled date matches the
    ''' chosen entry.
    ''' </summary>
    Private Sub CmbBoxVATDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxVATDate.SelectedIndexChanged
        ' CDate reads the combo text in the current culture; there is no On Error here, so
        ' unreadable text raises an exception.
        Dim NewText = CDate(CmbBoxVATDate.Text)

        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' Jet reads #...# date literals month first, so the date is rewritten as month/day/year
        ' whatever order the combo shows.
        Sql = "SELECT [Row 1], [Row 2], [Row 3], [Row 4], [Row 5], [Row 6], [Row 7], [Row 8], [Row 9] FROM [tbVATReturn] WHERE [Reconciled Date]=#" & Format(NewText, "MM/dd/yyyy") & "#"
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            LblRow1.Text = Reader("Row 1").ToString
            ' Rows 2, 8 and 9 are selected by the query but shown as "N/A" instead of their stored
            ' values.
            LblRow2.Text = "N/A"
            LblRow3.Text = Reader("Row 3").ToString
            LblRow4.Text = Reader("Row 4").ToString
            LblRow5.Text = Reader("Row 5").ToString
            LblRow6.Text = Reader("Row 6").ToString
            LblRow7.Text = Reader("Row 7").ToString
            LblRow8.Text = "N/A"
            LblRow9.Text = "N/A"
        End If
        Con.Close()
        ' The heading is updated even when no return row was found and the labels keep their old
        ' values.
        LblVATInfo.Text = "Below is your 'VAT Return' for " + CmbBoxVATDate.Text
    End Sub

    ''' <summary>
    ''' Opens the settings dialog only when the user's Restrictions string contains the letter "A".
    ''' </summary>
    Private Sub BtnBKSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVATBKSettings.Click

        ' With strings, = Nothing is also true for an empty string, so both null and "" are
        ' refused here.
        If Restrictions = Nothing Then
            MsgBox("Sorry " & Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
            Exit Sub
        End If

        ' Each character is checked; the first "A" opens the dialog modally and leaves the
        ' handler, so the message below is skipped.
        For Each Button As Char In Restrictions
            If Button = "A" Then
                FrmBookKeepSettings.ShowDialog()
                Exit Sub
            End If
        Next

        ' Reached only when Restrictions is non-empty but holds no "A".
        MsgBox("Sorry " & Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")

    End Sub

    ''' <summary>
    ''' Same privilege check as the VAT-tab settings button, used for the reports tab.
    ''' </summary>
    Private Sub BtnReportsBKSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReportsBKSettings.Click

        If Restrictions = Nothing Then
            MsgBox("Sorry " & Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
            Exit Sub
        End If

        For Each Button As Char In Restrictions
            If Button = "A" Then
                FrmBookKeepSettings.ShowDialog()
                Exit Sub
            End If
        Next

        MsgBox("Sorry " & Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")

    End Sub

    ''' <summary>
    ''' Ticks or unticks every sales row at once, copying or clearing its pay-in amount, then
    ''' recalculates the total.
    ''' </summary>
    Private Sub ChkBoxSalesIn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxSalesIn.CheckedChanged
        On Error Resume Next
        Dim NumRows As Integer
        Dim CountFrom As Integer

        'To populate the total amount of rows in the variable
        NumRows = DtgSalesIncome.RowCount - 1
        CountFrom = 0

        If ChkBoxSalesIn.Checked = True Then
            While CountFrom <= NumRows
                DtgSalesIncome("Deposited", CountFrom).Value = True
                ' The received amount is copied as text with two decimals, for example 12.5
                ' becomes 12.50.
                DtgSalesIncome("PayIn", CountFrom).Value = FormatNumber(DtgSalesIncome("Received", CountFrom).Value, 2)
                CountFrom = CountFrom + 1
            End While
        Else
            While CountFrom <= NumRows
                DtgSalesIncome("Deposited", CountFrom).Value = False
                DtgSalesIncome("PayIn", CountFrom).Value = Nothing
                CountFrom = CountFrom + 1
            End While
        End If

        ' The total is recalculated once, after all rows have changed.
        CalculateSalesInTotal()
    End Sub

    ''' <summary>
    ''' Ticks or unticks every purchase-out row at once, copying the paid amount into PayOut or
    ''' clearing it, then recalculates the total.
    ''' </summary>
    Private Sub ChkBoxPurchaseOut_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxPurchaseOut.CheckedChanged
        On Error Resume Next
        Dim NumRows As Integer
        Dim CountFrom As Integer

        'To populate the total amount of rows in the variable
        NumRows = DtgPOExpenses.RowCount - 1
        CountFrom = 0

        If ChkBoxPurchaseOut.Checked = True Then
            While CountFrom <= NumRows
                DtgPOExpenses("Withdrawn", CountFrom).Value = True
                ' The paid amount is copied as text with two decimals, as for the sales rows.
                DtgPOExpenses("PayOut", CountFrom).Value = FormatNumber(DtgPOExpenses("Paid", CountFrom).Value, 2)
                CountFrom = CountFrom + 1
            End While
        Else
            While CountFrom <= NumRows
                DtgPOExpenses("Withdrawn", CountFrom).Value = False
                DtgPOExpenses("PayOut", CountFrom).Value = Nothing
                CountFrom = CountFrom + 1
            End While
        End If

        CalculatePOExTotal()
    End Sub

    ''' <summary>
    ''' Reloads the statement as in the account selection handler, but keeps only lines dated within
    ''' the two pickers.
    ''' </summary>
    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        On Error Resume Next
        'To clear the statement grid
        DtgStatement.Rows.Clear()
        DtgStatement.Columns.Remove("View Payments") 'To reset the button and then the button is re-added at the end of the code below.

        ' This check comes after the grid is cleared, so the grid stays empty when no account is
        ' chosen.
        If CmbBoxStatementAccName.Text = "Select an account" Then
            MsgBox("Please select an account to view the filtered statement", MsgBoxStyle.Information)
            Exit Sub
        End If

        'Displays the Bank Account Number
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Sql = "SELECT [Id], [Account Number], [Balance] FROM [tbAccountNumbers] WHERE [Account Name]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("@AccountName", CmbBoxStatementAccName.Text)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            AccNoId = Reader("Id").ToString
            TxtStatementAccNo.Text = Reader("Account Number").ToString
            TxtStatementBalance.Text = String.Format("{0:c}", Reader("Balance")).ToString
        End If
        Con.Close()

        'Filter statement
        Dim Da As OleDbDataAdapter
        Dim Dt As New DataTable
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' Both dates are written with the invariant culture, so the separator is always "/" and
        ' the month comes first; BETWEEN includes both end dates.
        Sql = "Select [Id], [Date], [Details], [Withdraw], [Deposit], [Balance] FROM [tbAccountStatements] WHERE [AccNoId]=" & AccNoId & " AND [Date] BETWEEN #" & DTPFromStatement.Value.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "# AND #" & DTPToStatement.Value.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "#"
        FilterStatement = "Select [Id], [Date], [Details], [Withdraw], [Deposit], [Balance] FROM [tbAccountStatements] WHERE [AccNoId]=" & AccNoId & " AND [Date] BETWEEN #" & DTPFromStatement.Value.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "# AND #" & DTPToStatement.Value.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "#"
        Da = New OleDbDataAdapter(Sql, Con)
        Da.Fill(Dt)
        DtgStatement.DataSource = Dt
        ' Unlike the selection handler, the money columns here keep their default alignment.
        DtgStatement.Columns("Id").Visible = False
        DtgStatement.Columns("Date").Width = "80"
        DtgStatement.Columns("Details").Width = "200"
        DtgStatement.Columns("Withdraw").Width = "80"
        DtgStatement.Columns("Withdraw").DefaultCellStyle.Format = "c"
        DtgStatement.Columns("Deposit").Width = "80"
        DtgStatement.Columns("Deposit").DefaultCellStyle.Format = "c"
        DtgStatement.Columns("Balance").Width = "80"
        DtgStatement.Columns("Balance").DefaultCellStyle.Format = "c"

        'The view payment button
        Dim ViewButton As New DataGridViewButtonColumn
        ViewButton.Name = "View Payments"
        ViewButton.HeaderText = ""
        ViewButton.Text = "View Payments"
        ViewButton.UseColumnTextForButtonValue = True
        ViewButton.Width = 90
        DtgStatement.Columns.Add(ViewButton)
    End Sub

    ''' <summary>
    ''' Moves TxtTransAmount from the From account to the To account: both balances are updated and
    ''' each account gets a statement line whose details start with "TR> " (lines that have no
    ''' payment details).
    ''' </summary>
    Private Sub BtnTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTransfer.Click
        Dim Amount As Double, Balance As Double, Id As Integer

        ' Both accounts must be chosen and must differ.
        If CmbBoxFromAccount.SelectedIndex < 0 Or CmbBoxToAccount.SelectedIndex < 0 Or CmbBoxFromAccount.Text = CmbBoxToAccount.Text Then
            MsgBox("Please select the two accounts to transfer funds between", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' OrElse stops CDbl from running on non-numeric text; zero and negative amounts are
        ' refused as well.
        If Not IsNumeric(TxtTransAmount.Text) OrElse CDbl(TxtTransAmount.Text) <= 0 Then
            MsgBox("Please enter the amount to transfer", MsgBoxStyle.Information)
            Exit Sub
        End If
        Amount = CDbl(TxtTransAmount.Text)

        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' One open connection serves the read, update and insert for both accounts.
        Con.Open()
        ' The From account pays out (-1), the To account pays in (+1).
        For Each Sign As Integer In {-1, 1}
            Sql = "SELECT [Id], [Balance] FROM [tbAccountNumbers] WHERE [Account Name]=?"
            Cmd = New OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("?", If(Sign < 0, CmbBoxFromAccount.Text, CmbBoxToAccount.Text))
            ' No CloseConnection here, because Con must stay open for the commands that follow.
            Reader = Cmd.ExecuteReader()
            Reader.Read()
            Id = Reader("Id")
            ' The new balance is the stored balance plus Sign times the amount.
            Balance = Reader("Balance") + Sign * Amount
            ' The reader is closed before the update runs on the same connection.
            Reader.Close()

            Sql = "UPDATE [tbAccountNumbers] SET [Balance]=?, [Date]=? WHERE [Id]=?"
            Cmd = New OleDbCommand(Sql, Con)
            ' The balance is stored as currency text, in the same form the statement lines use;
            ' the account's Date is also set to today.
            Cmd.Parameters.AddWithValue("?", String.Format("{0:c}", Balance))
            Cmd.Parameters.AddWithValue("?", Date.Today)
            Cmd.Parameters.AddWithValue("?", Id)
            Cmd.ExecuteNonQuery()

            ' Only the column for the direction is filled: Withdraw for the From account, Deposit
            ' for the To account.
            Sql = "INSERT INTO [tbAccountStatements] ([AccNoId], [Date], [Details], [" & If(Sign < 0, "Withdraw", "Deposit") & "], [Balance]) VALUES (?,?,?,?,?)"
            Cmd = New OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("?", Id)
            Cmd.Parameters.AddWithValue("?", Date.Today)
            ' The details name the other account, for example "TR> To " followed by the To
            ' account's name.
            Cmd.Parameters.AddWithValue("?", "TR> " & If(Sign < 0, "To " & CmbBoxToAccount.Text, "From " & CmbBoxFromAccount.Text))
            Cmd.Parameters.AddWithValue("?", String.Format("{0:c}", Amount))
            Cmd.Parameters.AddWithValue("?", String.Format("{0:c}", Balance))
            Cmd.ExecuteNonQuery()
        Next
        ' The connection is closed only after both accounts have been written.
        Con.Close()
        TxtTransAmount.Text = "0"
        ' The statement on show is reloaded, so the new balance and lines show at once.
        If CmbBoxStatementAccName.SelectedIndex >= 0 Then CmbBoxStatementAccName_SelectedIndexChanged(Nothing, Nothing)
    End Sub

End Class

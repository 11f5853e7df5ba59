' Runs the bookkeeping form's end-of-period routine and the loaders that fill its lists and labels
' from the Access database through the Jet OLE DB provider. Reconciling records today's VAT box
' totals in tbVATReturn. It then moves the settings to the next return month and stamps every
' unreconciled row of six transaction tables with today's date, and then reloads the saved-return
' list. The loaders and handlers share form-level fields (Con, Cmd, Reader, Sql, Country,
' Database, CAS, TaxBand1Name), so only one query is in flight at a time. Several handlers use On
' Error Resume Next, so a failing statement is skipped and the next one runs.
Imports System.Data.OleDb
Imports System.Text

Partial Public Class FrmBookKeeping
    Inherits System.Windows.Forms.Form

#Region "Reconcile"
    Private Sub BtnReconcileSave_Click(sender As Object, e As EventArgs) Handles BtnReconcileSave.Click

        'Purposefully reconciles and inserts Totals (Done here individually for each row as all calculated from Bookkeeping)
        Dim Value As Object, ReconcileMessage As MsgBoxResult, SbSQL As New StringBuilder, Values As New ArrayList, VATReturnDueMonth, ReturnFrequency As String, YearEnd As Date
        ' Clearing the locals means that if tbBKSettings has no row, YearEnd stays at the default
        ' Date and the frequency stays Nothing.
        YearEnd = Nothing : VATReturnDueMonth = Nothing : ReturnFrequency = Nothing : Value = Nothing

        ' The combo shows "Select Date" until a return has been calculated or a saved one picked,
        ' so nothing is saved without totals in the row labels.
        If CmbBoxVATDate.Text = "Select Date" Then MsgBox("Press 'Calculate Current VAT Return' or 'Select a previous VAT Return'", MsgBoxStyle.Information) : Exit Sub
        ReconcileMessage = MsgBox("Reconciling and saving your current Bookkeeping information." & vbNewLine & vbNewLine & _
                    "This will start a new 'VAT Return' Month, Quarter or Year." & vbNewLine & _
                    "This should only be done when filing your 'VAT Return'." & vbNewLine & vbNewLine & _
                    "Do you really want to reconcile and save?", MsgBoxStyle.YesNo)
        If ReconcileMessage = MsgBoxResult.No Then Exit Sub

        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Con.Open()
        ' One return per day is allowed, because the rows stamped below are told apart only by
        ' their Reconciled Date.
        Sql = "SELECT [Reconciled Date] FROM [tbVATReturn] WHERE [Reconciled Date]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", Date.Today)
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        ' The query already filters on today's date, so any row read at all means today has been
        ' reconciled, and the method stops before anything is written.
        While Reader.Read()
            Value = Reader.Item("Reconciled Date")
            If Value = Date.Today Then
                MsgBox("You have already reconciled your accounts today")
                Con.Close()
                Exit Sub
            End If
        End While

        Sql = "SELECT [Year End Date], [VAT Month End], [VAT Return Frequency] FROM [tbBKSettings]"
        Cmd = New OleDbCommand(Sql, Con)
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        ' If the settings table held more than one row, the values of the last row read would be
        ' the ones used.
        While Reader.Read()
            YearEnd = Reader.Item("Year End Date")
            VATReturnDueMonth = Reader.Item("VAT Month End")
            ReturnFrequency = Reader.Item("VAT Return Frequency")
        End While

        ' The year end is moved on once it is reached, for example a stored end of 31 March with
        ' today 15 April becomes 31 March of the following year.
        If YearEnd <= Date.Today Then YearEnd = YearEnd.AddYears(1)
        ' The frequency text becomes a month count held as a string ("1", "3" or "12") so that
        ' CInt below can add it to today.
        If ReturnFrequency = "Monthly" Then ReturnFrequency = 1
        If ReturnFrequency = "Quarterly" Then ReturnFrequency = 3
        If ReturnFrequency = "Annually" Then ReturnFrequency = 12

        ' The due month is counted from today, not from the stored month; for example Quarterly
        ' reconciled in January gives "April" (the month name follows the current culture).
        VATReturnDueMonth = Format(Date.Today.AddMonths(CInt(ReturnFrequency)), "MMMM")

        LblVATReturnDue.ForeColor = Color.Blue
        LblVATReturnDue.Text = "Your next 'VAT Return' is due at the end of " & VATReturnDueMonth & "."
        ' This UPDATE has no WHERE clause, so every row in tbBKSettings gets the new year end and
        ' due month.
        Sql = "UPDATE [tbBKSettings] SET [Year End Date]=?, [VAT Month End]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", YearEnd)
        Cmd.Parameters.AddWithValue("?", VATReturnDueMonth)
        Cmd.ExecuteNonQuery()

        ' OLE DB parameters are positional, so the order of Values must match the column list;
        ' rows 2, 8 and 9 are stored as "0", and they show "N/A" on screen after the reset.
        SbSQL.Append("INSERT INTO [tbVATReturn] ([Reconciled Date], [Row 1], [Row 2], [Row 3], [Row 4], [Row 5], [Row 6], [Row 7], [Row 8], [Row 9])")
        SbSQL.Append(" VALUES (?,?,?,?,?,?,?,?,?,?)")
        Values.Add(Date.Today)
        Values.Add(LblRow1.Text)
        Values.Add("0")
        Values.Add(LblRow3.Text)
        Values.Add(LblRow4.Text)
        Values.Add(LblRow5.Text)
        Values.Add(LblRow6.Text)
        Values.Add(LblRow7.Text)
        Values.Add("0")
        Values.Add("0")
        Sql = SbSQL.ToString
        Cmd = New OleDbCommand(Sql, Con)
        For Each Item As Object In Values
            Cmd.Parameters.AddWithValue("?", Item)
        Next
        Cmd.ExecuteNonQuery()

        ' From here on, a failing update is skipped and the remaining tables are still stamped,
        ' and the return row above stays saved.
        On Error Resume Next

        ' -1 is the Jet value for True, so only rows still marked 0 (False) are closed off into
        ' this return and given today's date.
        Sql = "UPDATE [tbPO] SET [Reconciled]=-1, [Reconciled Date]=? WHERE [Reconciled]=0"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", Date.Today)
        Cmd.ExecuteNonQuery()
        Sql = "UPDATE [tbPurchaseExpenditure] SET [Reconciled]=-1, [Reconciled Date]=? WHERE [Reconciled]=0"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", Date.Today)
        Cmd.ExecuteNonQuery()
        Sql = "UPDATE [tbExtraExpenditure] SET [Reconciled]=-1, [Reconciled Date]=? WHERE [Reconciled]=0"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", Date.Today)
        Cmd.ExecuteNonQuery()
        Sql = "UPDATE [tbInvoice] SET [Reconciled]=-1, [Reconciled Date]=? WHERE [Reconciled]=0"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", Date.Today)
        Cmd.ExecuteNonQuery()
        Sql = "UPDATE [tbSalesIncome] SET [Reconciled]=-1, [Reconciled Date]=? WHERE [Reconciled]=0"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", Date.Today)
        Cmd.ExecuteNonQuery()
        Sql = "UPDATE [tbExtraIncome] SET [Reconciled]=-1, [Reconciled Date]=? WHERE [Reconciled]=0"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", Date.Today)
        Cmd.ExecuteNonQuery()
        Con.Close()

        ' The row labels go back to their empty state and LblVATInfo is cleared, ready for the
        ' next calculation.
        LblRow1.Text = "0" : LblRow2.Text = "N/A" : LblRow3.Text = "0" : LblRow4.Text = "0" : LblRow5.Text = "0" : LblRow6.Text = "0" : LblRow7.Text = "0" : LblRow8.Text = "N/A" : LblRow9.Text = "N/A"
        CmbBoxVATDate.Text = "Select Date" : LblVATInfo.Text = Nothing
        ' Reloading puts today's new return date into the date combo.
        Load_SavedVATReturns()
    End Sub
#End Region

#Region "Load Items"
    Sub Load_VATInformation()
        ' Any failed query or conversion here is skipped and the labels keep whatever they last
        ' showed.
        On Error Resume Next
        ' Only the two listed countries get the VAT return tab; for the others the tab is removed,
        ' CAS is forced off and no settings are read.
        If Not (Country = "United Kingdom (£)" Or Country = "Irish (€)") Then
            LblVATReturnDue.Text = Date.Today : TcReports.TabPages.Remove(TcpVATReturn)
            BtnReportsBKSettings.Visible = True
            CAS = False : Exit Sub
        End If

        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Sql = "SELECT [CAS] FROM [tbBKSettings]"
        Cmd = New OleDbCommand(Sql, Con)

        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read() Then
            ' The field is read as text and then stored in CAS, so "True" or "False" from the
            ' database becomes the Boolean flag.
            CAS = Reader.Item("CAS").ToString
        End If
        Con.Close()

        If CAS Then
            LblInfo.Text = Date.Today & " - SeldeBex will display results and calculate your '" & Replace(TaxBand1Name, ":", "") & " Return' using the 'Cash Accounting Scheme'."
        Else
            LblInfo.Text = Date.Today & " - SeldeBex will display results and calculate your '" & Replace(TaxBand1Name, ":", "") & " Return' using the 'Standard " & Replace(TaxBand1Name, ":", "") & " Return Scheme'."
        End If

        Sql = "SELECT [VAT Registered], [VAT Month End], [VAT Return Frequency] FROM [tbBKSettings]"
        Cmd = New OleDbCommand(Sql, Con)

        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Reader.Read()
            VATRegistered = Reader.Item("VAT Registered")
            VATMonthEnd = Reader.Item("VAT Month End")
            VATFrequency = Reader.Item("VAT Return Frequency")
        End While
        Con.Close()

        ' An unregistered business gets the info message instead of the scheme text set above, and
        ' the due-date warning is replaced by a notice.
        If Not CBool(VATRegistered) Then
            LblInfo.ForeColor = Color.Blue
            LblInfo.Text = "Your business is not '" & Replace(TaxBand1Name, ":", "") & " Registered'. You can still use Bookkeeping for your accounts."
            LblVATReturnDue.Text = "Automatic " & Replace(TaxBand1Name, ":", "") & " payment reminders and date updates have been disabled."
        ElseIf VATMonthEnd = Format(Date.Today, "MMMM") Then
            LblVATReturnDue.ForeColor = Color.Red
            LblVATReturnDue.Text = "Your '" & Replace(TaxBand1Name, ":", "") & " Return' is due in at the end of this month."
        Else
            LblVATReturnDue.ForeColor = Color.Blue
            LblVATReturnDue.Text = "Your next '" & Replace(TaxBand1Name, ":", "") & " Return' is due at the end of " & VATMonthEnd & "."
        End If

        ' The frequency is kept as a phrase such as "3 months" so it can be placed inside a
        ' sentence.
        If VATFrequency = "Monthly" Then VATFrequency = "month"
        If VATFrequency = "Quarterly" Then VATFrequency = "3 months"
        If VATFrequency = "Annually" Then VATFrequency = "year"
    End Sub

    Sub Load_CatIncome()
        On Error Resume Next
        Dim Count As Integer = -1, Category As String = Nothing, i As Integer
        LstBoxCatIncome.Items.Clear()

        ' The built-in categories come first, with "Cheque" spelled "Check" for the United States,
        ' and the user categories from the database follow in alphabetical order.
        For Each Category In IncomeCategories
            If Country = "United States ($)" Then
                LstBoxCatIncome.Items.Add(Replace(Category, "Cheque", "Check"))
            Else : LstBoxCatIncome.Items.Add(Category)
            End If
        Next

        Category = Nothing
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Sql = "SELECT [Income] FROM [tbBKCategories] ORDER BY [Income] Asc"
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Reader.Read()
            ' Only one column is selected, so this loop leaves Category holding that column's
            ' value.
            For i = 0 To Reader.FieldCount - 1
                Category = Reader.Item(i)
            Next

            LstBoxCatIncome.Items.Add(Category)
            Count += 1
        End While
        Con.Close()
    End Sub

    Sub Load_CatExpenditure()
        On Error Resume Next
        Dim Count As Integer = -1, Category As String = Nothing, i As Integer
        LstBoxCatExpenditure.Items.Clear()

        ' This is the same pattern as Load_CatIncome, for the expenditure list and column.
        For Each Category In ExpencesCategories
            If Country = "United States ($)" Then
                LstBoxCatExpenditure.Items.Add(Replace(Category, "Cheque", "Check"))
            Else : LstBoxCatExpenditure.Items.Add(Category)
            End If
        Next

        Category = Nothing
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Sql = "SELECT [Expenditure] FROM [tbBKCategories] ORDER BY [Expenditure] Asc"
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Reader.Read()
            For i = 0 To Reader.FieldCount - 1
                Category = Reader.Item(i)
            Next

            LstBoxCatExpenditure.Items.Add(Category)
            Count += 1
        End While
        Con.Close()
    End Sub

    ''' <summary>
    ''' This fills the date combo that BtnReconcileSave_Click checks, listing each saved return by
    ''' its reconciled date, oldest first.
    ''' </summary>
    Sub Load_SavedVATReturns()
        On Error Resume Next
        Dim Count As Integer = -1, i As Integer, Date1 As String = Nothing : CmbBoxVATDate.Items.Clear()

        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Sql = "SELECT [Reconciled Date] FROM [tbVATReturn] ORDER BY [Reconciled Date] Asc"
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Reader.Read()
            For i = 0 To Reader.FieldCount - 1
                Date1 = Reader.Item(i)
            Next

            CmbBoxVATDate.Items.Add(Date1)
            Count += 1
        End While
        Con.Close()
    End Sub

    ''' <summary>
    ''' Each box is reset to zero in the current culture's currency format, for example "£0.00".
    ''' </summary>
    Sub ClearTotalsBoxes()
        TxtSalesIncomeToDeposit.Text = String.Format("{0:c}", 0.0)
        TxtExtraIncomeToDeposit.Text = String.Format("{0:c}", 0.0)
        TxtPurchasedExpensesToWithdraw.Text = String.Format("{0:c}", 0.0)
        TxtExtraExpensesToWithdraw.Text = String.Format("{0:c}", 0.0)
    End Sub

    ''' <summary>
    ''' This method has no On Error handler, so a database error goes back to the caller; each
    ''' account name is added to all seven account combos in alphabetical order.
    ''' </summary>
    Sub Load_AccountNames()
        Dim Count As Integer = -1, i As Integer, AccountName As String = Nothing
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Sql = "SELECT [Account Name] FROM [tbAccountNumbers] ORDER BY [Account Name] Asc"
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Reader.Read()
            For i = 0 To Reader.FieldCount - 1
                AccountName = Reader.Item(i)
            Next

            CmbBoxSalesInAccName.Items.Add(AccountName)
            CmbBoxExtraInAccName.Items.Add(AccountName)
            CmbBoxExpensesOutAccName.Items.Add(AccountName)
            CmbBoxExtraOutAccName.Items.Add(AccountName)
            CmbBoxStatementAccName.Items.Add(AccountName)
            CmbBoxFromAccount.Items.Add(AccountName)
            CmbBoxToAccount.Items.Add(AccountName)

            Count += 1
        End While
        Con.Close()
    End Sub

    Private Sub BtnShowInvPayments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShowInvPayments.Click
        On Error Resume Next
        ' The query lists customer payments joined to their invoices that are not yet deposited,
        ' newest invoice number first, and is stored in FilterIncome before the grid is cleared
        ' and reloaded.
        FilterIncome = "SELECT [tbPayments.Id], [Method], [Paydate], [Amount], [InvoiceNumber], [Company Name], [Sell], [Inc Sell] FROM [tbPayments], [tbInvoice] WHERE [tbPayments.Contact Type]='CUSTOMER' AND [tbPayments.InvoiceId]=[tbInvoice.Id] AND [Deposited Withdrawn]=0 ORDER BY [InvoiceNumber] DESC"
        DtgSalesIncome.Rows.Clear()
        Load_RecentInvoicePayments()
    End Sub

    Private Sub BtnShowPOPayments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShowPOPayments.Click
        On Error Resume Next
        ' This is the supplier version: payments joined to purchase orders that are not yet
        ' withdrawn, stored in FilterExpenditure.
        FilterExpenditure = "SELECT [tbPayments.Id], [Method], [Paydate], [Amount], [PONumber], [Company Name], [Cost], [Inc Cost] FROM [tbPayments], [tbPO] WHERE [tbPayments.Contact Type]='SUPPLIER' AND [tbPayments.POId]=[tbPO.Id] AND [Deposited Withdrawn]=0 ORDER BY [PONumber] DESC"
        DtgPOExpenses.Rows.Clear()
        Load_RecentPOPayments()
    End Sub

    Function IncomePreVAT()
        ' Turns a rate cell such as "20%" into a divisor that strips tax from a gross amount:
        ' "%" is removed and (20+100)/100 = 1.2; "2.5%" gives 1.025. "Ex" and "Z" count as 0 and
        ' give 1, so the whole amount stays net.
        Dim PreVATcalculation As Object = 100, tRate As Object = Replace(DtgExtraIncome("TAXRate", DtgExtraIncome.CurrentCell.RowIndex).Value, "%", "")
        ' tRate is an Object, so after "Ex" or "Z" becomes 0, or a numeric string such as "20"
        ' stays a string, the late-bound addition with 100 gives a number.
        If tRate = "Ex" Or tRate = "Z" Then tRate = 0
        tRate += PreVATcalculation : tRate /= PreVATcalculation
        Return tRate
    End Function

    Function ExpensePreVAT()
        ' Same conversion as IncomePreVAT, but it reads the rate cell of the extra expenses grid.
        ' For example, "17.5%" gives 1.175.
        Dim PreVATcalculation As Object = 100, tRate As Object = Replace(DtgExtraExpenses("TAXRate", DtgExtraExpenses.CurrentCell.RowIndex).Value, "%", "")
        If tRate = "Ex" Or tRate = "Z" Then tRate = 0
        tRate += PreVATcalculation : tRate /= PreVATcalculation
        Return tRate
    End Function
#End Region

#Region "Deposit Buttons"
    Private Sub DtgSalesIncome_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgSalesIncome.CellContentClick
        Dim Col As Object = DtgSalesIncome.CurrentCell.ColumnIndex, Row As Object = DtgSalesIncome.CurrentCell.RowIndex
        ' Only a click in column index 10 toggles the row; marking it deposited copies the
        ' Received amount, rounded to two decimals, into PayIn, and unmarking clears PayIn.
        If Col = 10 Then
            If DtgSalesIncome("Deposited", DtgSalesIncome.CurrentCell.RowIndex).Value = True Then
                DtgSalesIncome("Deposited", DtgSalesIncome.CurrentCell.RowIndex).Value = False
                DtgSalesIncome("PayIn", DtgSalesIncome.CurrentCell.RowIndex).Value = Nothing
            Else
                DtgSalesIncome("Deposited", DtgSalesIncome.CurrentCell.RowIndex).Value = True
                DtgSalesIncome("PayIn", DtgSalesIncome.CurrentCell.RowIndex).Value = FormatNumber(DtgSalesIncome("Received", DtgSalesIncome.CurrentCell.RowIndex).Value, 2)
            End If
        End If
    End Sub

    Private Sub DtgPOExpenses_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgPOExpenses.CellContentClick
        Dim Col As Object = DtgPOExpenses.CurrentCell.ColumnIndex, Row As Object = DtgPOExpenses.CurrentCell.RowIndex
        ' This mirrors the sales grid: a click in column 10 toggles Withdrawn and copies Paid into
        ' PayOut, or clears it.
        If Col = 10 Then
            If DtgPOExpenses("Withdrawn", DtgPOExpenses.CurrentCell.RowIndex).Value = True Then
                DtgPOExpenses("Withdrawn", DtgPOExpenses.CurrentCell.RowIndex).Value = False
                DtgPOExpenses("PayOut", DtgPOExpenses.CurrentCell.RowIndex).Value = Nothing
            Else
                DtgPOExpenses("Withdrawn", DtgPOExpenses.CurrentCell.RowIndex).Value = True
                DtgPOExpenses("PayOut", DtgPOExpenses.CurrentCell.RowIndex).Value = FormatNumber(DtgPOExpenses("Paid", DtgPOExpenses.CurrentCell.RowIndex).Value, 2)
            End If
        End If
    End Sub
#End Region

#Region "CellValueChanged"
    Private Sub DtgSalesIncome_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgSalesIncome.CellValueChanged
        On Error Resume Next
        ' A change in column 10 (the toggle above) recalculates the sales deposit total.
        If DtgSalesIncome.CurrentCell.ColumnIndex = 10 Then CalculateSalesInTotal()
    End Sub

    Private Sub DtgPOExpenses_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgPOExpenses.CellValueChanged
        On Error Resume Next
        If DtgPOExpenses.CurrentCell.ColumnIndex = 10 Then CalculatePOExTotal()
    End Sub

    Private Sub DtgExtraIncome_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgExtraIncome.CellValueChanged
        On Error Resume Next
        ' The changed cell decides (e.ColumnIndex): the NET and tax cells written here raise this
        ' event again, and must not start the split over (Mono raises it for each new string).
        If e.ColumnIndex = 2 Then
            DtgExtraIncome("NET", DtgExtraIncome.CurrentCell.RowIndex).Value = String.Format("{0:c}", DtgExtraIncome("Total", DtgExtraIncome.CurrentCell.RowIndex).Value / IncomePreVAT())
            DtgExtraIncome(TaxBand1Name, DtgExtraIncome.CurrentCell.RowIndex).Value = String.Format("{0:c}", DtgExtraIncome("Total", DtgExtraIncome.CurrentCell.RowIndex).Value - DtgExtraIncome("NET", DtgExtraIncome.CurrentCell.RowIndex).Value)
        End If

        ' A change in column 3 splits the Total in the same way; for example Total 120 at "20%"
        ' gives NET 120 / 1.2 = 100 and tax 20. It then also updates the extra income total, which
        ' a column 2 change does not.
        If e.ColumnIndex = 3 Then
            DtgExtraIncome("NET", DtgExtraIncome.CurrentCell.RowIndex).Value = String.Format("{0:c}", DtgExtraIncome("Total", DtgExtraIncome.CurrentCell.RowIndex).Value / IncomePreVAT())
            DtgExtraIncome(TaxBand1Name, DtgExtraIncome.CurrentCell.RowIndex).Value = String.Format("{0:c}", DtgExtraIncome("Total", DtgExtraIncome.CurrentCell.RowIndex).Value - DtgExtraIncome("NET", DtgExtraIncome.CurrentCell.RowIndex).Value)
            CalculateExtraInTotal()
        End If
    End Sub
#End Region

End Class

' Builds the columns of the bookkeeping form's grids in code when the form loads, then fills
' lookup lists and applies display settings for the chosen country; closing the form resets the
' main window's toolbar button and forces a garbage collection. The sales income and PO
' expenditure grids are read-only except for a hidden amount column and a tick box, while the
' extra income grid is editable, with drop-down columns filled first from Settings lists and then
' from database tables. The load handler later looks columns up by name, including one named from
' Settings.TaxBand1Name, so the column-adding calls must run before those lookups. Both database
' reads reuse the shared Settings.Sql, Cmd, Con and Reader fields, opening and closing the
' connection themselves.
Partial Public Class FrmBookKeeping
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after the form has closed. The toolbar button on FrmMain is unchecked here so it no
    ''' longer shows this form as open.
    ''' </summary>
    Private Sub FrmBookKeeping_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Clear resources

        Me.Hide()

        FrmMain.TSBBookKeeping.CheckState = CheckState.Unchecked 'Make sure button is in correct state when form opened
        FrmMain.Current_ActiveMdiChild()
        ' Collect queues finalizers for unreachable objects, and the wait below blocks until they
        ' have run, so they finish here rather than later alongside UI drawing.
        GC.Collect()
        ' Under Mono, libgdiplus breaks when fonts are released on the finalizer thread while the UI thread draws.
        GC.WaitForPendingFinalizers()
    End Sub

    ''' <summary>
    ''' Order matters: the Add...Columns calls create the named columns that the country block below
    ''' indexes with Columns("..."); the grid's column indexer gives Nothing for an unknown name, so
    ''' a missing column would raise a NullReferenceException there.
    ''' </summary>
    Private Sub FrmBookKeeping_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Call subs and functions on form load
        'Add columns to DGVs
        AddSalesIncomeColumns()
        AddExtraIncomeColumns()
        AddPOExpenditureColumns()
        AddExtraExpenditureColumns()
        Load_CatIncome()
        Load_CatExpenditure()
        Load_VATInformation()
        Load_AccountNames()
        Load_SavedVATReturns()
        ClearTotalsBoxes()

        'Check if alternative DTG colours setting is enabled
        If Settings.AltDTGColours Then
            ' Linen striping is applied to all six grids only when the setting is on; the Else
            ' branch sets White so alternating rows look like the rest.
            DtgStatement.AlternatingRowsDefaultCellStyle.BackColor = Color.Linen
            DtgPaymentDetails.AlternatingRowsDefaultCellStyle.BackColor = Color.Linen
            DtgSalesIncome.AlternatingRowsDefaultCellStyle.BackColor = Color.Linen
            DtgExtraIncome.AlternatingRowsDefaultCellStyle.BackColor = Color.Linen
            DtgPOExpenses.AlternatingRowsDefaultCellStyle.BackColor = Color.Linen
            DtgExtraExpenses.AlternatingRowsDefaultCellStyle.BackColor = Color.Linen
        Else
            DtgStatement.AlternatingRowsDefaultCellStyle.BackColor = Color.White
            DtgPaymentDetails.AlternatingRowsDefaultCellStyle.BackColor = Color.White
            DtgSalesIncome.AlternatingRowsDefaultCellStyle.BackColor = Color.White
            DtgExtraIncome.AlternatingRowsDefaultCellStyle.BackColor = Color.White
            DtgPOExpenses.AlternatingRowsDefaultCellStyle.BackColor = Color.White
            DtgExtraExpenses.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        End If

        'Change date format according to settings
        If Settings.Country = "United States ($)" Then
            ' Country is matched as an exact string, so any other spelling leaves the pickers in
            ' their designer format. The US uses month-first order.
            DTPSalesInPayIn.CustomFormat = "MM-dd-yyyy"
            DTPExtraInPayIn.CustomFormat = "MM-dd-yyyy"
            DTPExpensesOutPayOut.CustomFormat = "MM-dd-yyyy"
            DTPExtraOutPayOut.CustomFormat = "MM-dd-yyyy"
            DTPFromStatement.CustomFormat = "MM-dd-yyyy"
            DTPToStatement.CustomFormat = "MM-dd-yyyy"
            ' CustomFormat only takes effect once Format is Custom, so both must be set for each
            ' picker.
            DTPSalesInPayIn.Format = DateTimePickerFormat.Custom
            DTPExtraInPayIn.Format = DateTimePickerFormat.Custom
            DTPExpensesOutPayOut.Format = DateTimePickerFormat.Custom
            DTPExtraOutPayOut.Format = DateTimePickerFormat.Custom
            DTPFromStatement.Format = DateTimePickerFormat.Custom
            DTPToStatement.Format = DateTimePickerFormat.Custom
            ' For the US, the extra income and expense grids hide the tax rate, tax amount and NET
            ' columns, leaving only the Total amount visible.
            DtgExtraIncome.Columns("TAXRate").Visible = False
            DtgExtraIncome.Columns(Settings.TaxBand1Name).Visible = False
            DtgExtraIncome.Columns("NET").Visible = False
            DtgExtraExpenses.Columns("TAXRate").Visible = False
            DtgExtraExpenses.Columns(Settings.TaxBand1Name).Visible = False
            DtgExtraExpenses.Columns("NET").Visible = False
        End If
        ' Each country test is a separate If, but the strings differ, so at most one block runs.
        ' Canada keeps the designer date format and only relabels the tax column; the column's
        ' Name stays Settings.TaxBand1Name, so lookups by that name still work.
        If Settings.Country = "Canadian ($)" Then
            DtgSalesIncome.Columns(Settings.TaxBand1Name).HeaderText = "TAX"
            DtgExtraIncome.Columns("TAXRate").Visible = False
            DtgExtraIncome.Columns(Settings.TaxBand1Name).Visible = False
            DtgExtraIncome.Columns("NET").Visible = False
            DtgPOExpenses.Columns(Settings.TaxBand1Name).HeaderText = "TAX"
            DtgExtraExpenses.Columns("TAXRate").Visible = False
            DtgExtraExpenses.Columns(Settings.TaxBand1Name).Visible = False
            DtgExtraExpenses.Columns("NET").Visible = False
        End If
        If Settings.Country = "Europe (€)" Then
            ' Europe uses day-first order with leading zeros on day and month.
            DTPSalesInPayIn.CustomFormat = "dd-MM-yyyy"
            DTPExtraInPayIn.CustomFormat = "dd-MM-yyyy"
            DTPExpensesOutPayOut.CustomFormat = "dd-MM-yyyy"
            DTPExtraOutPayOut.CustomFormat = "dd-MM-yyyy"
            DTPFromStatement.CustomFormat = "dd-MM-yyyy"
            DTPToStatement.CustomFormat = "dd-MM-yyyy"
            DTPSalesInPayIn.Format = DateTimePickerFormat.Custom
            DTPExtraInPayIn.Format = DateTimePickerFormat.Custom
            DTPExpensesOutPayOut.Format = DateTimePickerFormat.Custom
            DTPExtraOutPayOut.Format = DateTimePickerFormat.Custom
            DTPFromStatement.Format = DateTimePickerFormat.Custom
            DTPToStatement.Format = DateTimePickerFormat.Custom
        End If
        If Settings.Country = "Australian ($)" Or Settings.Country = "New Zealand ($)" Then
            ' Day without a leading zero: day 5 of month 3 shows as 5/03/ followed by the
            ' four-digit year.
            DTPSalesInPayIn.CustomFormat = "d/MM/yyyy"
            DTPExtraInPayIn.CustomFormat = "d/MM/yyyy"
            DTPExpensesOutPayOut.CustomFormat = "d/MM/yyyy"
            DTPExtraOutPayOut.CustomFormat = "d/MM/yyyy"
            DTPFromStatement.CustomFormat = "d/MM/yyyy"
            DTPToStatement.CustomFormat = "d/MM/yyyy"
            DTPSalesInPayIn.Format = DateTimePickerFormat.Custom
            DTPExtraInPayIn.Format = DateTimePickerFormat.Custom
            DTPExpensesOutPayOut.Format = DateTimePickerFormat.Custom
            DTPExtraOutPayOut.Format = DateTimePickerFormat.Custom
            DTPFromStatement.Format = DateTimePickerFormat.Custom
            DTPToStatement.Format = DateTimePickerFormat.Custom
        End If

        ' Each label is sized to the width of the calendar it sits over so the two line up.
        LblFromDate.Width = MonCalRepFromDate.Size.Width
        LblToDate.Width = MonCalRepToDate.Size.Width

    End Sub '< --- KEEP AT THE TOP ---

    'Sales Income Module ------------------------------------------------------------------------------
    Public Sub AddSalesIncomeColumns()

        'Add columns into the DGV
        Dim ColPaymentId As New DataGridViewTextBoxColumn
        ' Hidden, but still reachable by name on every row of the grid.
        ColPaymentId.Name = "PaymentId"
        ColPaymentId.Visible = False

        Dim ColInvNo As New DataGridViewTextBoxColumn
        ColInvNo.Name = "InvNo"
        ColInvNo.HeaderText = "Inv No"
        ColInvNo.ReadOnly = True
        ColInvNo.Width = 64

        Dim ColCompCust As New DataGridViewTextBoxColumn
        ColCompCust.Name = "CompCust"
        ColCompCust.HeaderText = "Comp / Cust"
        ColCompCust.ReadOnly = True
        ColCompCust.Width = 150

        Dim ColTotal As New DataGridViewTextBoxColumn
        ColTotal.Name = "Total"
        ColTotal.HeaderText = "Total"
        ColTotal.ReadOnly = True
        ColTotal.Width = 68

        Dim ColTax1 As New DataGridViewTextBoxColumn
        ' Name comes from the setting, so code that finds this column must use
        ' Settings.TaxBand1Name, not a fixed string. No HeaderText is set here.
        ColTax1.Name = Settings.TaxBand1Name 'This column may change dependent on what is selected as the settings
        ColTax1.ReadOnly = True
        ColTax1.Width = 68

        Dim ColNet As New DataGridViewTextBoxColumn
        ColNet.Name = "NET"
        ColNet.HeaderText = "NET"
        ColNet.ReadOnly = True
        ColNet.Width = 68

        Dim ColMethod As New DataGridViewTextBoxColumn
        ColMethod.Name = "PaymentMethod"
        ColMethod.HeaderText = "Payment method"
        ColMethod.ReadOnly = True
        ColMethod.Width = 120

        Dim ColDatePaid As New DataGridViewTextBoxColumn
        ColDatePaid.Name = "DatePaid"
        ColDatePaid.HeaderText = "Date paid"
        ColDatePaid.ReadOnly = True
        ColDatePaid.Width = 78

        Dim ColReceived As New DataGridViewTextBoxColumn
        ColReceived.Name = "Received"
        ColReceived.HeaderText = "Received"
        ColReceived.ReadOnly = True
        ColReceived.Width = 68

        Dim ColPayIn As New DataGridViewTextBoxColumn
        ColPayIn.Name = "PayIn"
        ColPayIn.HeaderText = "Pay in"
        ColPayIn.Width = 68
        ColPayIn.Visible = False

        ' The tick box is not ReadOnly, so it is the one column a user can change while PayIn
        ' stays hidden.
        Dim ColDepositChk As New DataGridViewCheckBoxColumn
        ColDepositChk.Name = "Deposited"
        ColDepositChk.HeaderText = "Deposit"
        ColDepositChk.Width = 55

        'Add Columns to DGV
        DtgSalesIncome.Columns.Add(ColPaymentId)
        ' Add order sets display order: hidden id first, then invoice details and amounts, and the
        ' Deposited tick box last.
        DtgSalesIncome.Columns.Add(ColInvNo)
        DtgSalesIncome.Columns.Add(ColCompCust)
        DtgSalesIncome.Columns.Add(ColTotal)
        DtgSalesIncome.Columns.Add(ColTax1)
        DtgSalesIncome.Columns.Add(ColNet)
        DtgSalesIncome.Columns.Add(ColMethod)
        DtgSalesIncome.Columns.Add(ColDatePaid)
        DtgSalesIncome.Columns.Add(ColReceived)
        DtgSalesIncome.Columns.Add(ColPayIn)
        DtgSalesIncome.Columns.Add(ColDepositChk)

        DtgSalesIncome.Columns.Item("PayIn").DefaultCellStyle.BackColor = Color.LightCyan

    End Sub

    'Extra Income Module --------------------------------------------------------------------------------
    Public Sub AddExtraIncomeColumns()

        'Add columns into the DGV
        Dim ColDescription As New DataGridViewTextBoxColumn
        ColDescription.Name = "Description"
        ColDescription.HeaderText = "Income description"
        ' Limits typed text to 40 characters per cell.
        ColDescription.MaxInputLength = 40
        ColDescription.Width = 140


        Dim ColReference As New DataGridViewTextBoxColumn
        ColReference.Name = "Reference"
        ColReference.HeaderText = "Reference"
        ColReference.Width = 70

        ' Rate choices are built from the settings with a percent sign appended: a TaxBand1 of 20
        ' gives the item "20%". "Ex" and "Z" are added as fixed entries after the two bands.
        Dim ColTaxRate As New DataGridViewComboBoxColumn
        ColTaxRate.Name = "TAXRate"
        ColTaxRate.HeaderText = Settings.TaxBand1Name & " Rate"
        ColTaxRate.Width = 77
        ColTaxRate.Items.Add(Settings.TaxBand1 & "%")
        ColTaxRate.Items.Add(Settings.TaxBand2 & "%")
        ColTaxRate.Items.Add("Ex")
        ColTaxRate.Items.Add("Z")

        Dim ColTotal As New DataGridViewTextBoxColumn
        ColTotal.Name = "Total"
        ColTotal.HeaderText = "Total"
        ColTotal.Width = 68

        Dim ColTax1 As New DataGridViewTextBoxColumn
        ColTax1.Name = Settings.TaxBand1Name
        ColTax1.ReadOnly = True
        ColTax1.Width = 68

        Dim ColNet As New DataGridViewTextBoxColumn
        ColNet.Name = "NET"
        ColNet.HeaderText = "NET"
        ColNet.ReadOnly = True
        ColNet.Width = 68

        Dim ColPaymentMethod As New DataGridViewComboBoxColumn
        ColPaymentMethod.Name = "PaymentMethod"
        ColPaymentMethod.HeaderText = "Payment method"
        ColPaymentMethod.Width = 120


        'Add values to drop down lists
        Dim PayCount As Integer = -1
        ' PayCount starts at -1 and rises once per database row added, so after three rows it
        ' holds 2.
        Dim i As Integer = 0
        Dim MyValue As String = Nothing
        ' Settings entries are added before database rows, so they head the drop-down; nothing
        ' removes duplicates, so a method in both lists appears twice.
        Try
        'Custom method list
        For Each MyValue In Settings.PaymentTypes
            'Change 'Cheque' to 'Check' if user selects US.
            If Settings.Country = "United States ($)" Then
                ' Replace compares case-sensitively by default, so only "Cheque" with that exact
                ' casing becomes "Check", and only in the item added, not in
                ' Settings.PaymentTypes.
                MyValue = Replace(MyValue, "Cheque", "Check")
            End If
            ' A combo cell whose value matches no item here makes the grid raise its DataError
            ' event, so every value put in this column must be in this list.
            ColPaymentMethod.Items.Add(MyValue)
        Next

        'Saved Payment Method list
        MyValue = Nothing
        ' Overwrites the shared Settings.Sql and Cmd, so anything else using them must not rely on
        ' their earlier values.
        Settings.Sql = "SELECT [Method] FROM [tbPaymentMethod] ORDER BY [Method] Asc"
        Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
        ' An already open connection is closed first, because Open on an open connection throws.
        If Settings.Con.State <> ConnectionState.Closed Then Settings.Con.Close()
        Settings.Con.Open()
        ' CloseConnection ties the connection to the reader: closing the reader closes the
        ' connection too.
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Settings.Reader.Read
            ' Reset for each row so a row whose field is null does not add the previous row's
            ' value again.
            MyValue = Nothing
            ' Keeps the last non-null field of the row; the query returns one column, so this is
            ' the Method value.
            For i = 0 To Settings.Reader.FieldCount - 1
                'Read the payment names into string
                If Not IsDBNull(Settings.Reader.Item(i)) Then MyValue = Settings.Reader.Item(i)
            Next
            If MyValue IsNot Nothing Then
                ColPaymentMethod.Items.Add(MyValue)
                PayCount = PayCount + 1
            End If
        End While
        Settings.Con.Close()
        Catch ex As Exception
            ' On failure the column is still added with whatever items were loaded before the
            ' error.
            MsgBox("Payment methods could not be loaded: " & ex.Message)
        Finally
            ' Runs on success and failure alike, so the reader and connection are always closed
            ' before the next query.
            If Settings.Reader IsNot Nothing Then Settings.Reader.Close()
            Settings.Con.Close()
        End Try

        Dim ColCategory As New DataGridViewComboBoxColumn
        ColCategory.Name = "Category"
        ColCategory.HeaderText = "Payment category"
        ColCategory.Width = 120

        ' Custom Category list
        Dim MyText As String = Nothing
        Try
        ' Same pattern as payment methods: settings categories first, then non-null Income values
        ' from the database, with no removal of duplicates.
        For Each MyText In Settings.IncomeCategories
            ColCategory.Items.Add(MyText)
        Next

        ' Saved Category List
        MyText = Nothing
        ' PayCount and i are reset before reuse for the category rows.
        PayCount = -1
        i = 0
        Settings.Sql = "SELECT [Income] FROM [tbBKCategories] ORDER BY [Income] Asc"
        Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
        If Settings.Con.State <> ConnectionState.Closed Then Settings.Con.Close()
        Settings.Con.Open()
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Settings.Reader.Read
            MyText = Nothing
            For i = 0 To Settings.Reader.FieldCount - 1
                If Not IsDBNull(Settings.Reader.Item(i)) Then MyText = Settings.Reader.Item(i)
            Next
            If MyText IsNot Nothing Then
                ColCategory.Items.Add(MyText)
                PayCount = PayCount + 1
            End If
        End While
        Settings.Con.Close()
        Catch ex As Exception
            ' The message names categories, so a user can tell which of the two loads failed.
            MsgBox("Payment categories could not be loaded: " & ex.Message)
        Finally
            If Settings.Reader IsNot Nothing Then Settings.Reader.Close()
            Settings.Con.Close()
        End Try

        'Add delete row button
        Dim ColDelRow As New DataGridViewButtonColumn
        ' UseColumnTextForButtonValue makes every row's button show "Delete Row" while the header
        ' stays blank.
        ColDelRow.Name = "DelRow"
        ColDelRow.HeaderText = "" 'This is the column text.
        ColDelRow.Text = "Delete Row" 'This is the button text
        ColDelRow.UseColumnTextForButtonValue = True 'Set text to true.
        ColDelRow.Width = 68

        'Add columns to DGV
        DtgExtraIncome.Columns.Add(ColDescription)
        ' Columns are added only after their item lists are filled, and in this order they display
        ' left to right, ending with the delete button.
        DtgExtraIncome.Columns.Add(ColReference)
        DtgExtraIncome.Columns.Add(ColTaxRate)
        DtgExtraIncome.Columns.Add(ColTotal)
        DtgExtraIncome.Columns.Add(ColTax1)
        DtgExtraIncome.Columns.Add(ColNet)
        DtgExtraIncome.Columns.Add(ColPaymentMethod)
        DtgExtraIncome.Columns.Add(ColCategory)
        DtgExtraIncome.Columns.Add(ColDelRow)

        ' Total is the only amount column not marked ReadOnly here, since the tax and NET columns
        ' are; the tint sets it apart.
        DtgExtraIncome.Columns.Item("Total").DefaultCellStyle.BackColor = Color.LightCyan

    End Sub

    'PO Expenditure Module -----------------------------------------------------------------------------
    Public Sub AddPOExpenditureColumns()

        'Add columns into the DGV
        Dim ColPaymentId As New DataGridViewTextBoxColumn
        ' Hidden like the sales grid's PaymentId, and reachable by name.
        ColPaymentId.Name = "PaymentId"
        ColPaymentId.Visible = False

        Dim ColPONo As New DataGridViewTextBoxColumn
        ColPONo.Name = "PONo"
        ColPONo.HeaderText = "PO No"
        ColPONo.ReadOnly = True
        ColPONo.Width = 64

        Dim ColSupplier As New DataGridViewTextBoxColumn
        ColSupplier.Name = "Supplier"
        ColSupplier.HeaderText = "Supplier"
        ColSupplier.ReadOnly = True
        ColSupplier.Width = 150

        Dim ColTotal As New DataGridViewTextBoxColumn
        ColTotal.Name = "Total"
        ColTotal.HeaderText = "Total"
        ColTotal.ReadOnly = True
        ColTotal.Width = 68

        ' Named from Settings.TaxBand1Name like the sales grid, so the Canada branch in Load can
        ' relabel it by that name.
        Dim ColTax1 As New DataGridViewTextBoxColumn
        ColTax1.Name = Settings.TaxBand1Name
        ColTax1.ReadOnly = True
        ColTax1.Width = 68

        Dim ColNet As New DataGridViewTextBoxColumn
        ColNet.Name = "NET"
        ColNet.HeaderText = "NET"
        ColNet.ReadOnly = True
        ColNet.Width = 68

        Dim ColMethod As New DataGridViewTextBoxColumn
        ColMethod.Name = "PaymentMethod"
        ColMethod.HeaderText = "Payment method"
        ColMethod.ReadOnly = True
        ColMethod.Width = 120

        Dim ColDatePaid As New DataGridViewTextBoxColumn
        ColDatePaid.Name = "DatePaid"
        ColDatePaid.HeaderText = "Date paid"
        ColDatePaid.ReadOnly = True
        ColDatePaid.Width = 78

        Dim ColPaid As New DataGridViewTextBoxColumn
        ColPaid.Name = "Paid"
        ColPaid.HeaderText = "Paid"
        ColPaid.ReadOnly = True
        ColPaid.Width = 68

        ' PayOut mirrors the sales grid's PayIn: editable, hidden at first, tinted LightCyan
        ' below.
        Dim ColPayOut As New DataGridViewTextBoxColumn
        ColPayOut.Name = "PayOut"
        ColPayOut.HeaderText = "Pay out"
        ColPayOut.Width = 68
        ColPayOut.Visible = False

        ' The Withdrawn tick box is left editable, as Deposited is on the sales grid.
        Dim ColWithdrawnChk As New DataGridViewCheckBoxColumn
        ColWithdrawnChk.Name = "Withdrawn"
        ColWithdrawnChk.HeaderText = "Withdraw"
        ColWithdrawnChk.Width = 55

        'Add Columns to DGV
        DtgPOExpenses.Columns.Add(ColPaymentId)
        ' Same order as the sales grid: hidden id, PO details, amounts, then the tick box last.
        DtgPOExpenses.Columns.Add(ColPONo)
        DtgPOExpenses.Columns.Add(ColSupplier)
        DtgPOExpenses.Columns.Add(ColTotal)
        DtgPOExpenses.Columns.Add(ColTax1)
        DtgPOExpenses.Columns.Add(ColNet)
        DtgPOExpenses.Columns.Add(ColMethod)
        DtgPOExpenses.Columns.Add(ColDatePaid)
        DtgPOExpenses.Columns.Add(ColPaid)
        DtgPOExpenses.Columns.Add(ColPayOut)
        DtgPOExpenses.Columns.Add(ColWithdrawnChk)

        ' Looked up by name after adding, so the name must match the one set on ColPayOut.
        DtgPOExpenses.Columns.Item("PayOut").DefaultCellStyle.BackColor = Color.LightCyan

    End Sub

End Class

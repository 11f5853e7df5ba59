' Loads and edits bookkeeping settings kept in a Jet database through one form: business and tax
' details from tbBKSettings, bank accounts in tbAccountNumbers, payment methods in
' tbPaymentMethod, and income and expenditure categories in tbBKCategories. On load the form
' adapts date formats and labels to Settings.Country and fills every list and grid. Each add or
' delete handler writes to the database and then calls the matching Load_ method to rebuild what
' it changed. Every database call builds a fresh connection and command but stores them, and any
' reader, in shared Settings fields, so each call replaces the objects the previous one left
' there. Built-in entries come from Settings arrays and are listed ahead of the database rows.
Imports System.Data.OleDb
Imports System.Text

Public Class FrmBookKeepSettings
    ''' <summary>
    ''' Adapts the form to the chosen country, then fills the three lists, the business details and
    ''' the accounts grid, and finally hides the Information tab where it does not apply.
    ''' </summary>
    Private Sub FrmBookKeepSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Country values are matched as exact strings. Any country not named here keeps the
        ' picker's default format and still gets the "Post Code:" label.
        If Settings.Country = "United States ($)" Then
            DTPBalanceDate.CustomFormat = "MM-dd-yyyy"
            DTPBalanceDate.Format = DateTimePickerFormat.Custom
            LblPostZip.Text = "Zip Code:"
        Else

            If Settings.Country = "Europe (€)" Then
                DTPBalanceDate.CustomFormat = "dd-MM-yyyy"
                DTPBalanceDate.Format = DateTimePickerFormat.Custom
            End If

            If Settings.Country = "Australian ($)" Or Settings.Country = "New Zealand ($)" Then
                DTPBalanceDate.CustomFormat = "d/MM/yyyy"
                DTPBalanceDate.Format = DateTimePickerFormat.Custom
            End If

            LblPostZip.Text = "Post Code:"
        End If

        ' Colons are stripped from the tax name before it is used in labels. For example, a
        ' TaxBand1Name of "VAT:" gives "VAT Registered:".
        LblVATReg.Text = Replace(Settings.TaxBand1Name, ":", "") & " Registered:"
        LblVATMonthEnd.Text = "Your next " & Replace(Settings.TaxBand1Name, ":", "") & " month end:"
        LblVATFrequency.Text = Replace(Settings.TaxBand1Name, ":", "") & " return frequency:"

        Load_CatIncome()
        Load_CatExpenditure()
        Load_PaymentMethod()
        Load_Bus_Info()
        Load_AccountNumbers()

        ' The Information tab is kept only for the United Kingdom and Irish settings and is
        ' removed for every other country.
        If Not (Settings.Country = "United Kingdom (£)" Or Settings.Country = "Irish (€)") Then
            TcpBoolKeepingSettings.TabPages.Remove(TcpInformation)
        End If

    End Sub

    ''' <summary>
    ''' Copies the first tbBKSettings row into the business controls. Under On Error Resume Next,
    ''' any failing line, such as a missing column or a null date, is skipped, and that control
    ''' keeps its current value.
    ''' </summary>
    Public Sub Load_Bus_Info()
        On Error Resume Next

        Dim CAS As String = Nothing
        Dim VATReg As String = Nothing

        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Sql = "SELECT * FROM [tbBKSettings]"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Con.Open()
        ' CloseConnection ties the connection's lifetime to the reader, and the explicit Close
        ' below also ends it.
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        ' Only one row is read. The save handler's UPDATE has no WHERE clause, so it writes the
        ' same values to every row.
        If Settings.Reader.Read Then
            VATReg = Settings.Reader.Item("VAT Registered").ToString
            CmbBoxBusType.Text = Settings.Reader.Item("Business Type").ToString
            ' Setting the start date raises DTPBusStart_ValueChanged, which moves the year end to
            ' a year later. The next line then overwrites that with the stored year end.
            DTPBusStart.Value = Settings.Reader.Item("Business Start Date")
            DTPYearEnd.Value = Settings.Reader.Item("Year End Date")
            CAS = Settings.Reader.Item("CAS").ToString
            CmbBoxVATMonthEnd.Text = Settings.Reader.Item("VAT Month End").ToString
            CmbBoxVATFrequency.Text = Settings.Reader.Item("VAT Return Frequency").ToString

            TxtCompName.Text = Settings.Reader.Item("Company Name").ToString
            TxtAddress1.Text = Settings.Reader.Item("Company Address1").ToString
            TxtAddress2.Text = Settings.Reader.Item("Company Address2").ToString
            TxtAddress3.Text = Settings.Reader.Item("Company Address3").ToString
            TxtAddress4.Text = Settings.Reader.Item("Company Address4").ToString
            TxtAddress5.Text = Settings.Reader.Item("Company Address5").ToString

        End If
        Settings.Con.Close()

        ' Uses the same rule as CmbBoxBusType_SelectedIndexChanged, so the company panel matches
        ' the loaded business type.
        If CmbBoxBusType.Text = "Limited Company" Then
            PnlCompany.Visible = True
        Else
            PnlCompany.Visible = False
        End If

        ' Visual Basic converts the stored text to Boolean here, so "True" or a non-zero number
        ' selects "Yes". The VAT panel is only made visible in this method, never hidden.
        If VATReg Then
            CmbBoxVATReg.Text = "Yes"
            PnlVATRegInfo.Visible = True
        Else
            CmbBoxVATReg.Text = "No"
        End If

        If CAS Then
            CmbBoxCAS.Text = "Yes"
        Else
            CmbBoxCAS.Text = "No"
        End If

    End Sub

    ''' <summary>
    ''' Rebinds the accounts grid to a fresh DataSet on each call. Fill opens and closes the
    ''' connection on its own when it finds it closed.
    ''' </summary>
    Public Sub Load_AccountNumbers()

        Dim DBCommand As OleDbDataAdapter
        Dim tables As New DataSet

        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        DBCommand = New OleDbDataAdapter("SELECT [Id], [Account Name], [Account Number], [Balance] FROM [tbAccountNumbers] ORDER BY [Account Name] Asc", Settings.Con)
        DBCommand.Fill(tables)
        DtgAccounts.DataSource = tables.Tables(0)
        ' The Id column stays in the data but is hidden, because BtnDeleteAcc_Click reads it to
        ' pick the row to delete.
        DtgAccounts.Columns("Id").Visible = False
        DtgAccounts.Columns("Account Name").Width = "130"
        DtgAccounts.Columns("Account Number").Width = "110"
        DtgAccounts.Columns("Balance").Width = "75"
        ' "c" shows the balance in the currency format of the current culture.
        DtgAccounts.Columns("Balance").DefaultCellStyle.Format = "c"
        Settings.Con.Close()

    End Sub

    ''' <summary>
    ''' Checks that the required combos are set, then writes all business settings back in one
    ''' parameterised UPDATE. On success it closes FrmBookKeeping.
    ''' </summary>
    Private Sub BtnSaveInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveInfo.Click

        Dim str As New StringBuilder
        Dim arr As New ArrayList

        If CmbBoxVATReg.Text = "Select" Then
            MsgBox("Please fill in '" & Replace(Settings.TaxBand1Name, ":", "") & " registered'", MsgBoxStyle.Information)
            Exit Sub
        End If

        If CmbBoxBusType.Text = "Select a business type" Or CmbBoxBusType.Text = Nothing Then
            MsgBox("Please fill in 'Type of business'", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The cash accounting choice is only required when the business is VAT registered.
        ' Otherwise an unset "Select" is saved as 0.
        If CmbBoxVATReg.Text = "Yes" And CmbBoxCAS.Text = "Select" Then
            MsgBox("Please fill in 'Cash accounting scheme'", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' OleDb binds "?" placeholders by position, so the values added to arr below must follow
        ' exactly this column order.
        str.Append("UPDATE [tbBKSettings] SET [VAT Registered]=?,[Business Type]=?,[Business Start Date]=?,[Year End Date]=?,[CAS]=?,[VAT Month End]=?,[VAT Return Frequency]=?,[Company Name]=?, [Company Address1]=?, [Company Address2]=?, [Company Address3]=?, [Company Address4]=?, [Company Address5]=?")

        ' The Yes/No choices are stored as "1" and "0", which Load_Bus_Info later converts back to
        ' Boolean.
        If CmbBoxVATReg.Text = "Yes" Then
            arr.Add("1").ToString()
        Else
            arr.Add("0").ToString()
        End If
        arr.Add(CmbBoxBusType.Text).ToString()
        ' Dates are passed as the pickers' display text, so the saved text follows whatever format
        ' the picker is using.
        arr.Add(DTPBusStart.Text).ToString()
        arr.Add(DTPYearEnd.Text).ToString()

        If CmbBoxCAS.Text = "Yes" Then
            arr.Add("1").ToString()
        Else
            arr.Add("0").ToString()
        End If

        ' If the month end is still on its placeholder, today's date is written into the combo.
        ' That date is shown to the user and saved in place of a month.
        If CmbBoxVATMonthEnd.Text = "Select the month" Then
            CmbBoxVATMonthEnd.Text = Date.Today
            arr.Add(CmbBoxVATMonthEnd.Text).ToString()
        Else
            arr.Add(CmbBoxVATMonthEnd.Text).ToString()
        End If

        ' The frequency placeholder is handled the same way, so today's date is saved as the
        ' frequency text.
        If CmbBoxVATFrequency.Text = "Select frequency" Then
            CmbBoxVATFrequency.Text = Date.Today
            arr.Add(CmbBoxVATFrequency.Text).ToString()
        Else
            arr.Add(CmbBoxVATFrequency.Text).ToString()
        End If

        ' Only the company name has apostrophes replaced by backticks. The address lines are saved
        ' as typed.
        arr.Add(Replace(TxtCompName.Text, "'", "`")).ToString()
        arr.Add(TxtAddress1.Text).ToString()
        arr.Add(TxtAddress2.Text).ToString()
        arr.Add(TxtAddress3.Text).ToString()
        arr.Add(TxtAddress4.Text).ToString()
        arr.Add(TxtAddress5.Text).ToString()

        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Sql = str.ToString
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        ' Each value becomes a parameter named "?" in arr order. The names do not matter to OleDb,
        ' only the order.
        For Each value As Object In arr
            Settings.Cmd.Parameters.AddWithValue("?", value)
        Next
        Settings.Con.Open()

        ' A failed update shows a message and leaves this form open. The Finally block closes the
        ' connection in both cases.
        Try
            Settings.Cmd.ExecuteNonQuery()
            MsgBox("Settings saved", MsgBoxStyle.Information)
            FrmBookKeeping.Close()
        Catch
            MsgBox("Update information failed", MsgBoxStyle.Critical)
        Finally
            Settings.Con.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Shows the built-in income categories first, then those stored in tbBKCategories, sorted by
    ''' name. For the United States, "Cheque" becomes "Check" in the built-in entries only. Database
    ''' rows are shown exactly as stored.
    ''' </summary>
    Public Sub Load_CatIncome()
        On Error Resume Next

        Dim c As Integer = -1
        Dim str As String = Nothing
        Dim i As Integer
        LstBoxCatIncome.Items.Clear()
        For Each str In Settings.IncomeCategories
            If Settings.Country = "United States ($)" Then
                LstBoxCatIncome.Items.Add(Replace(str, "Cheque", "Check"))
            Else
                LstBoxCatIncome.Items.Add(str)
            End If
        Next

        str = Nothing

        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Sql = "SELECT [Income] FROM [tbBKCategories] ORDER BY [Income] Asc"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Con.Open()

        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Settings.Reader.Read
            ' The inner loop keeps the last field of the row. Because the query selects one
            ' column, str ends up holding the Income value.
            For i = 0 To Settings.Reader.FieldCount - 1
                str = Settings.Reader.Item(i)
            Next
            LstBoxCatIncome.Items.Add(str)
            c = c + 1
        End While
        Settings.Con.Close()

    End Sub

    ''' <summary>
    ''' Works like Load_CatIncome, but for expenditure. Income and expenditure rows share
    ''' tbBKCategories, and each insert fills only one of the two columns.
    ''' </summary>
    Public Sub Load_CatExpenditure()
        On Error Resume Next

        Dim c As Integer = -1
        Dim str As String = Nothing
        Dim i As Integer
        LstBoxCatExpenses.Items.Clear()
        For Each str In Settings.ExpencesCategories
            If Settings.Country = "United States ($)" Then
                LstBoxCatExpenses.Items.Add(Replace(str, "Cheque", "Check"))
            Else
                LstBoxCatExpenses.Items.Add(str)
            End If
        Next

        str = Nothing

        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Sql = "SELECT [Expenditure] FROM [tbBKCategories] ORDER BY [Expenditure] Asc"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Con.Open()

        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Settings.Reader.Read
            ' As in Load_CatIncome, the single selected column supplies the value that is added to
            ' the list.
            For i = 0 To Settings.Reader.FieldCount - 1
                str = Settings.Reader.Item(i)
            Next
            LstBoxCatExpenses.Items.Add(str)
            c = c + 1
        End While
        Settings.Con.Close()

    End Sub

    ''' <summary>
    ''' Works like the category loaders: built-in payment types from Settings.PaymentTypes, followed
    ''' by the rows of tbPaymentMethod sorted by method.
    ''' </summary>
    Public Sub Load_PaymentMethod()
        On Error Resume Next

        Dim c As Integer = -1
        Dim str As String = Nothing
        Dim i As Integer
        LstBoxPaymentMethod.Items.Clear()
        For Each str In Settings.PaymentTypes
            If Settings.Country = "United States ($)" Then
                LstBoxPaymentMethod.Items.Add(Replace(str, "Cheque", "Check"))
            Else
                LstBoxPaymentMethod.Items.Add(str)
            End If
        Next

        str = Nothing

        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Sql = "SELECT [Method] FROM [tbPaymentMethod] ORDER BY [Method] Asc"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Con.Open()

        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Settings.Reader.Read
            For i = 0 To Settings.Reader.FieldCount - 1
                str = Settings.Reader.Item(i)
            Next
            LstBoxPaymentMethod.Items.Add(str)
            c = c + 1
        End While
        Settings.Con.Close()

    End Sub

    ''' <summary>
    ''' Shows the VAT registration details panel only while "Yes" is selected.
    ''' </summary>
    Private Sub CmbBoxVATReg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxVATReg.SelectedIndexChanged

        If CmbBoxVATReg.Text = "Yes" Then
            PnlVATRegInfo.Visible = True
        Else
            PnlVATRegInfo.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The company name and address panel applies only to a "Limited Company" business type.
    ''' </summary>
    Private Sub CmbBoxBusType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxBusType.SelectedIndexChanged

        If CmbBoxBusType.Text = "Limited Company" Then
            PnlCompany.Visible = True
        Else
            PnlCompany.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Inserts a new bank account and refreshes the grid. Because errors resume at the next line,
    ''' the Err.Number check after the insert catches a failure anywhere above it. On failure the
    ''' message appears and the typed values stay in place.
    ''' </summary>
    Private Sub BtnSaveAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddAcc.Click
        On Error Resume Next

        Dim str As New StringBuilder
        Dim arr As New ArrayList
        ' An empty account name ends the handler without saving anything.
        If TxtAccName.Text = Nothing Then Exit Sub

        str.Append("INSERT INTO [tbAccountNumbers] ([Account Name], [Account Type], [Sort Code], [Account Number], [Balance], [Date])")
        str.Append(" VALUES (?,?,?,?,?,?)")
        arr.Add(TxtAccName.Text).ToString()
        arr.Add(CmboBoxAccType.Text).ToString()
        arr.Add(TxtSortCode.Text).ToString()
        arr.Add(TxtAccNo.Text).ToString()

        ' An empty balance is saved as "0". Any other text is passed through for the database to
        ' convert.
        If TxtBalance.Text = Nothing Then
            arr.Add("0").ToString()
        Else
            arr.Add(TxtBalance.Text).ToString()
        End If

        arr.Add(DTPBalanceDate.Text).ToString()

        Settings.Sql = str.ToString
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        For Each value As Object In arr
            Settings.Cmd.Parameters.AddWithValue("?", value)
        Next
        Settings.Con.Open()
        Settings.Cmd.ExecuteNonQuery()
        Settings.Con.Close()

        If Err.Number <> 0 Then
            MsgBox("Add account failed", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The inputs are reset to their starting placeholders only after a successful insert, and
        ' then the grid is reloaded.
        TxtAccName.Text = Nothing
        CmboBoxAccType.Text = "Select"
        TxtSortCode.Text = "00-00-00"
        TxtAccNo.Text = "0000000000"
        TxtBalance.Text = Nothing
        DTPBalanceDate.Text = Date.Today

        Load_AccountNumbers()

    End Sub

    ''' <summary>
    ''' Deletes the grid's current account by its hidden Id after an explicit Yes. Errors, such as
    ''' there being no current cell, are skipped.
    ''' </summary>
    Private Sub BtnDeleteAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteAcc.Click
        On Error Resume Next

        Dim Index = DtgAccounts.Rows(DtgAccounts.CurrentCell.RowIndex).Index
        Dim ID = DtgAccounts.Item("Id", Index).Value
        Dim Mgbox As MsgBoxResult

        ' A row with no account name is ignored, so no confirmation is shown for it.
        If DtgAccounts.Item("Account Name", Index).Value = Nothing Then
            Exit Sub
        End If

        Mgbox = MsgBox("Delete account '" & DtgAccounts.Item("Account Name", Index).Value & "'?" & vbNewLine & vbNewLine & _
                       "DELETING THIS ACCOUNT MEANS LOOSING TRACK OF ALL PREVIOUS ACCOUNT TRANSACTIONS" & vbNewLine & vbNewLine & _
                       "EVEN IF YOU ADD THIS ACCOUNT NUMBER BACK INTO SELDEBEX" & vbNewLine & _
                       "THE ORIGINAL ACCOUNT TRANSACTIONS WILL BE LOST FOR EVER" & vbNewLine & vbNewLine & _
                       "Do you really want to delete this account?", MsgBoxStyle.YesNo, "Delete account")

        If Mgbox = MsgBoxResult.No Then Exit Sub

        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Sql = "DELETE FROM [tbAccountNumbers] WHERE [Id]=?"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("?", ID)
        Settings.Con.Open()
        Settings.Cmd.ExecuteNonQuery()
        Settings.Con.Close()

        Load_AccountNumbers()

    End Sub

    ''' <summary>
    ''' Adds a payment method typed by the user, with apostrophes turned into backticks, then
    ''' rebuilds the list.
    ''' </summary>
    Private Sub BtnSavePayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddPayment.Click
        Dim str As New StringBuilder
        Dim arr As New ArrayList

        If TxtPaymentMethods.Text = Nothing Then Exit Sub

        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Sql = "INSERT INTO [tbPaymentMethod] ([Method]) VALUES (?)"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("?", Replace(TxtPaymentMethods.Text, "'", "`"))
        Settings.Con.Open()
        Settings.Cmd.ExecuteNonQuery()
        Settings.Con.Close()

        TxtPaymentMethods.Text = Nothing
        Load_PaymentMethod()

    End Sub

    ''' <summary>
    ''' Deletes rows whose Method equals the selected text. Built-in methods are not rows in
    ''' tbPaymentMethod, so deleting one removes nothing.
    ''' </summary>
    Private Sub BtnDelPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelPayment.Click
        Dim Mgbox As MsgBoxResult

        Mgbox = MsgBox("Delete payment method " & LstBoxPaymentMethod.SelectedItem & "?" & vbNewLine & _
                        "You can not delete pre-installed methods", MsgBoxStyle.YesNo)
        If Mgbox = MsgBoxResult.No Then Exit Sub

        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Sql = "DELETE FROM [tbPaymentMethod] WHERE [Method]=?"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        ' Appending "" turns a missing selection into an empty string, so the parameter is never
        ' Nothing.
        Settings.Cmd.Parameters.AddWithValue("?", LstBoxPaymentMethod.SelectedItem & "")
        Settings.Con.Open()
        Settings.Cmd.ExecuteNonQuery()
        Settings.Con.Close()

        Load_PaymentMethod()

    End Sub

    ''' <summary>
    ''' Stores a new income category as its own tbBKCategories row, with only the Income column
    ''' filled, then rebuilds the income list.
    ''' </summary>
    Private Sub BtnSaveInCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddInCat.Click
        Dim str As New StringBuilder
        Dim arr As New ArrayList

        If TxtCatIncome.Text = Nothing Then Exit Sub

        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Sql = "INSERT INTO [tbBKCategories] ([Income]) VALUES (?)"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("?", Replace(TxtCatIncome.Text, "'", "`"))
        Settings.Con.Open()
        Settings.Cmd.ExecuteNonQuery()
        Settings.Con.Close()

        TxtCatIncome.Text = Nothing
        Load_CatIncome()

    End Sub

    ''' <summary>
    ''' Deletes every tbBKCategories row whose Income equals the selected text. Built-in categories
    ''' have no row, so selecting one deletes nothing.
    ''' </summary>
    Private Sub BtnDelInCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelInCat.Click
        Dim Mgbox As MsgBoxResult

        Mgbox = MsgBox("Delete income category " & LstBoxCatIncome.SelectedItem & "?" & vbNewLine & _
                        "You can not delete pre-installed categories", MsgBoxStyle.YesNo)
        If Mgbox = MsgBoxResult.No Then Exit Sub

        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Sql = "DELETE FROM [tbBKCategories] WHERE [Income]=?"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("?", LstBoxCatIncome.SelectedItem & "")
        Settings.Con.Open()
        Settings.Cmd.ExecuteNonQuery()
        Settings.Con.Close()

        Load_CatIncome()

    End Sub

    ''' <summary>
    ''' Stores a new expenditure category as its own row, with only the Expenditure column filled,
    ''' then rebuilds the list.
    ''' </summary>
    Private Sub BtnsaveExCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddExCat.Click
        Dim str As New StringBuilder
        Dim arr As New ArrayList

        If TxtCatExpenses.Text = Nothing Then Exit Sub

        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Sql = "INSERT INTO [tbBKCategories] ([Expenditure]) VALUES (?)"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("?", Replace(TxtCatExpenses.Text, "'", "`"))
        Settings.Con.Open()
        Settings.Cmd.ExecuteNonQuery()
        Settings.Con.Close()

        TxtCatExpenses.Text = Nothing
        Load_CatExpenditure()

    End Sub

    ''' <summary>
    ''' Deletes by matching the Expenditure text, just as income categories are deleted by matching
    ''' Income.
    ''' </summary>
    Private Sub BtnDelExCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelExCat.Click
        Dim Mgbox As MsgBoxResult

        Mgbox = MsgBox("Delete expenditure category " & LstBoxCatExpenses.SelectedItem & "?" & vbNewLine & _
                        "You can not delete pre-installed categories", MsgBoxStyle.YesNo)
        If Mgbox = MsgBoxResult.No Then Exit Sub

        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Sql = "DELETE FROM [tbBKCategories] WHERE [Expenditure]=?"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("?", LstBoxCatExpenses.SelectedItem & "")
        Settings.Con.Open()
        Settings.Cmd.ExecuteNonQuery()
        Settings.Con.Close()

        Load_CatExpenditure()

    End Sub

    ''' <summary>
    ''' Keeps the year end one year after the business start. For example, a start on 6 April moves
    ''' the year end to 6 April of the following year.
    ''' </summary>
    Private Sub DTPBusStart_ValueChanged(sender As Object, e As EventArgs) Handles DTPBusStart.ValueChanged
        DTPYearEnd.Value = DTPBusStart.Value.AddYears(1)
    End Sub
End Class

' Handles the fault screen's category and description pop-up panels, the user/date stamp buttons,
' the openings of stock and contact forms, the invoice number list and the searches of the fault
' list. A category tree double-click or Enter writes the selected node's full path into the items
' grid, then hides the category panel and returns focus to the grid. Text and date searches both
' build an OleDb data adapter in the shared DA field and store the same SQL in FilterFaultsBy.
' Both then call FilterDataGrid, which fills a fresh table from DA, so DA must be set before
' FilterDataGrid runs. Stock and contact forms open as MDI children of FrmMain, with values set
' through the form's name before the new instance is made.
Partial Public Class FrmFaults
    Inherits System.Windows.Forms.Form

    '*************************************************
    '********************* DECLS *********************
    '**************************************************

    '********************************************************************
    '****************** DOUBLE CLICK TV CATEGORY PRC ********************
    '********************************************************************
    Private Sub TvCategory_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles TvCategories.DoubleClick

        ' ****************** ON ERROR **********************
        On Error Resume Next

        ' The target row depends on the current row. If its Category is empty: with exactly two
        ' grid rows the current row is used; otherwise a Quantity of "0" keeps the current row and
        ' any other quantity writes into the row above. For example, current row 3 with an empty
        ' Category and Quantity "2" puts the path into row 2.
        With DtgItemsList
            ' Under Resume Next any failing step here, such as a row index of -1, is skipped, and
            ' the panel is still hidden and the grid focused.
            If .Item("Category", .CurrentCell.RowIndex).Value = Nothing Then
                If .Rows.Count = 2 Then
                    .Item(.CurrentCell.ColumnIndex, .CurrentCell.RowIndex).Value = TvCategories.SelectedNode.FullPath
                Else
                    If .Item("Quantity", .CurrentCell.RowIndex).Value = "0" Then
                        .Item(.CurrentCell.ColumnIndex, .CurrentCell.RowIndex).Value = TvCategories.SelectedNode.FullPath
                    Else
                        ' When the current row is row 0 this index is -1. The assignment then
                        ' raises, Resume Next skips it and no cell changes.
                        .Item(.CurrentCell.ColumnIndex, .CurrentCell.RowIndex - 1).Value = TvCategories.SelectedNode.FullPath
                    End If
                End If
            Else
                .Item(.CurrentCell.ColumnIndex, .CurrentCell.RowIndex).Value = TvCategories.SelectedNode.FullPath
            End If
        End With

        'Make the display panel invisible
        PnlCategory.Visible = False

        'Give the data grid focus
        DtgItemsList.Focus()

    End Sub

    '*************************************************************
    '****************** KEY DOWN CATEGORY TV PRC *****************
    '*************************************************************
    Private Sub TvCategories_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles TvCategories.KeyDown

        ' ****************** ON ERROR **********************
        On Error GoTo Error_returnkeydown

        ' Enter writes into the row above the current one. If that raises, for example at row 0,
        ' control jumps to Error_returnkeydown, which writes into the current row instead.
        If e.KeyCode = Keys.Enter Then
            'Insert the selected node fullpath into the current datagrid column and row
            DtgItemsList.Item(DtgItemsList.CurrentCell.ColumnIndex, DtgItemsList.CurrentCell.RowIndex - 1).Value = TvCategories.SelectedNode.FullPath
            'Make the display panel invisible
            PnlCategory.Visible = False
            'Give the data grid focus
            DtgItemsList.Focus()
        End If

        ' Escape only closes the panel and writes nothing into the grid.
        If e.KeyCode = Keys.Escape Then
            'Make the display panel invisible
            PnlCategory.Visible = False
            'Give the data grid focus
            DtgItemsList.Focus()
        End If

        ' Keeps the normal path from falling through into the error block below.
        Exit Sub
' Reached only when a statement above raises. It repeats the Enter steps against the current row
' rather than the row above it.
Error_returnkeydown:

        'Insert the selected node fullpath into the current datagrid column and row
        DtgItemsList.Item(DtgItemsList.CurrentCell.ColumnIndex, DtgItemsList.CurrentCell.RowIndex).Value = TvCategories.SelectedNode.FullPath
        'Make the display panel invisible
        PnlCategory.Visible = False
        'Give the data grid focus
        DtgItemsList.Focus()

    End Sub

    '*******************************************************
    '****************** CATEGORY SELECT PRC ****************
    '*******************************************************
    Private Sub TvCategories_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) _
    Handles TvCategories.AfterSelect

        ' Expanding on every selection shows a node's children as soon as it is picked, whether by
        ' mouse or by arrow keys.
        TvCategories.SelectedNode.Expand()

    End Sub

    '*********************************************************
    '****************** CLOSE CATEGORIES PRC *****************
    '*********************************************************
    Private Sub BtnCloseCategory_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles BtnCloseCategory.Click

        'Close categories panel
        PnlCategory.Visible = False

        'Give grid focus
        DtgItemsList.Focus()

    End Sub

    '*********************************************************
    '****************** OPEN ITEM INFO PRC *******************
    '*********************************************************
    Private Sub BtnItemInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles BtnItemInfo.Click

        ' ****************** ON ERROR *********************
        On Error Resume Next

        ' Id and Stock Code of the current description row are set through the FrmStock name
        ' before the new instance is made. If a cell value is missing, ToString raises, Resume
        ' Next skips that assignment, and the earlier value stays.
        FrmStock.ItemIdNo = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Id").Value.ToString
        FrmStock.StockCode = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Stock Code").Value.ToString

        ' MdiParent is set before Show so the stock form opens inside the main window.
        Dim StockForm As New FrmStock
        StockForm.MdiParent = FrmMain

        ' The tab is chosen before Load_Item and Show, so the form appears on its second tab with
        ' the item already loaded.
        StockForm.TcStock.SelectedIndex = 1
        StockForm.Load_Item()
        StockForm.Show()

        'Close the description data gridview
        PnlDescription.Visible = False

    End Sub

    '*******************************************************
    '****************** CLOSE DESC PRC *********************
    '*******************************************************
    Private Sub BtnCloseDescription_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles BtnCloseDescription.Click

        'Close description panel
        PnlDescription.Visible = False

        'Give grid focus
        DtgItemsList.Focus()

    End Sub

    '********************************************************************
    '****************** REP DATESTAMP BUTTON PRC ************************
    '********************************************************************
    Private Sub BtnRepDTStamp_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles BtnRepDTStamp.Click

        ' In VB a string compared to Nothing is also equal when empty, so an empty box gets the
        ' stamp with no leading blank lines.
        If RTBFault.Text = Nothing Then
            ' Produces "User: " plus the user name, a line break, the current date and time, then
            ' two line breaks so typing starts below the stamp.
            RTBFault.Text = RTBFault.Text & "User: " & Settings.Username & vbCrLf & Date.Now & vbCrLf & vbCrLf
        Else
            ' Non-empty text gets two line breaks first, so each stamp is separated from earlier
            ' text by one blank line.
            RTBFault.Text = RTBFault.Text & vbCrLf & vbCrLf & "User: " & Settings.Username & vbCrLf & Date.Now & vbCrLf & vbCrLf
        End If

    End Sub

    '********************************************************************
    '****************** CON DATESTAMP BUTTON PRC ************************
    '********************************************************************
    Private Sub BtnConDTStamp_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles BtnConDTStamp.Click

        ' Same stamp layout and empty-box rule as the reported fault box, applied to the
        ' conclusion box.
        If RTBConclusion.Text = Nothing Then
            RTBConclusion.Text = RTBConclusion.Text & "User: " & Settings.Username & vbCrLf & Date.Now & vbCrLf & vbCrLf
        Else
            RTBConclusion.Text = RTBConclusion.Text & vbCrLf & vbCrLf & "User: " & Settings.Username & vbCrLf & Date.Now & vbCrLf & vbCrLf
        End If

    End Sub

    '********************************************************************
    '****************** NOTES DATESTAMP BUTTON PRC **********************
    '********************************************************************
    Private Sub BtnNotesDTStamp_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles BtnNotesDTStamp.Click

        ' Same stamp layout and empty-box rule, applied to the notes box.
        If RTBNotes.Text = Nothing Then
            RTBNotes.Text = RTBNotes.Text & "User: " & Settings.Username & vbCrLf & Date.Now & vbCrLf & vbCrLf
        Else
            RTBNotes.Text = RTBNotes.Text & vbCrLf & vbCrLf & "User: " & Settings.Username & vbCrLf & Date.Now & vbCrLf & vbCrLf
        End If

    End Sub

    '******************************************************
    '****************** CANCEL SAVE FAULT *****************
    '******************************************************
    Private Sub BtnCanSavFault_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles BtnCanSavFault.Click

        ' Item info is cleared only when the fault number label shows "-". Otherwise the fields
        ' are kept and just the buttons return to their new state.
        If LblFaultNo.Text = "-" Then
            Call ClearItemInfo()
        End If

        Call ResetButtonsToNew()

    End Sub

    '******************************************************
    '****************** OPEN CUSTOMER INFO ****************
    '******************************************************
    Private Sub BtnCustomer_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles BtnCustomer.Click

        ' FromForm is set through the FrmContacts name before the instance exists. It is
        ' "FaultCustomer" here and "FaultAllocTo" in BtnAllocTo_Click, which is what tells the two
        ' openings apart.
        FrmContacts.FromForm = "FaultCustomer"

        Dim ContactsForm As New FrmContacts

        ContactsForm.MdiParent = FrmMain

        ' Passing this form lets the contacts form reach back into it.
        ContactsForm.FaultForm = Me
        ' After these two tabs are removed, the indexes refer to the remaining tabs. Index 1 is
        ' therefore counted after removal.
        ContactsForm.TcContacts.TabPages.Remove(ContactsForm.TpcSuppliers)
        ContactsForm.TcContacts.TabPages.Remove(ContactsForm.TpcOtherContacts)
        ContactsForm.TcContacts.SelectedIndex = 1
        ContactsForm.Show()
        ' The filter is set after Show. Both the index and the text are set to the customers
        ' entry.
        ContactsForm.CmbBoxContFilter.SelectedIndex = 1
        ContactsForm.CmbBoxContFilter.Text = "Customers"
        ' Renames the tab at position 1 after removal, not the original second tab.
        ContactsForm.TcContacts.TabPages(1).Text = "Contact List"
        ContactsForm.TxtSearchCompName.Focus()

        'Finds the main form
        FrmMain.Current_ActiveMdiChild()

        ' Opening a contact picker marks the fault as edited by switching the buttons to their
        ' save state.
        Call ResetButtonsToSave()

    End Sub

    '******************************************************
    '****************** OPEN ALLOCATED TO INFO ************
    '******************************************************
    Private Sub BtnAllocTo_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles BtnAllocTo.Click

        ' Unlike the customer opening, no tabs are removed here, so index 3 is the fourth of the
        ' full tab set.
        FrmContacts.FromForm = "FaultAllocTo"
        Dim ContactsForm As New FrmContacts

        ContactsForm.MdiParent = FrmMain

        ContactsForm.FaultForm = Me
        ContactsForm.TcContacts.SelectedIndex = 3
        ContactsForm.Show()
        ContactsForm.TxtSearchCompName.Focus()

        'Finds the main form
        FrmMain.Current_ActiveMdiChild()

        Call ResetButtonsToSave()

    End Sub

    '*******************************************************
    '****************** GET INVOICE NUMBER *****************
    '*******************************************************
    Private Sub CmbBoxInvNo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles CmbBoxInvNo.MouseDown

        Dim INum As Integer = -1
        Dim Num As String = Nothing

        ' The list is cleared and reloaded from the database on every mouse down, so it always
        ' reflects the current ConAccNo.
        CmbBoxInvNo.Items.Clear()
        Settings.Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' The ? placeholder is bound by position in OleDb, so the parameter name added below is
        ' not matched against the SQL.
        Settings.Sql = "SELECT [Invoice Number] FROM [tbInvoice] WHERE [Account Number]=? ORDER BY [Invoice Number] Asc"
        Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("@AccNo", Convert.ToString(ConAccNo))
        Settings.Con.Open()

        ' CloseConnection makes closing the reader also close the connection.
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While (Settings.Reader.Read())
            ' The loop leaves Num holding the last field of the row. With one selected column,
            ' that is the invoice number.
            For count As Integer = 0 To (Settings.Reader.FieldCount - 1)
                Num = Settings.Reader.Item(count)
            Next

            CmbBoxInvNo.Items.Add(Num)
            INum += 1
        End While

        ' The connection is closed explicitly once all rows are read.
        Settings.Con.Close()

        Call ResetButtonsToSave()

    End Sub

    '*******************************************************
    '****************** REFRESH BUTTON *********************
    '*******************************************************
    Private Sub BtnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles BtnRefresh.Click

        ' Resets FilterFaultsBy to the unfiltered list, newest fault number first, before
        ' Load_FaultList runs.
        FilterFaultsBy = "SELECT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] ORDER BY [Fault Number] DESC"
        Call Load_FaultList()

    End Sub

    '*******************************************************
    '****************** SELECT SEARCH BY ITEM **************
    '*******************************************************
    Private Sub CmbBoxSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CmbBoxSearch.SelectedIndexChanged

        'Clear the fault list and reset the filter drop down box
        TxtSearchText.Focus()
        ' The list stays empty until new search text is typed, so results never belong to the
        ' previous search column.
        DtgFaultList.DataSource = Nothing
        CmbBoxFilters.Text = "Select a filter"

    End Sub

    '*********************************************************
    '****************** SEARCH / FILTER FAULT LIST BY DESC ***
    '*********************************************************
    Private Sub TxtSearchDesc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles TxtSearchText.TextChanged

        ' Doubles single quotes so they stay inside the SQL string literal. For example, O'Brien
        ' becomes O''Brien.
        Dim SearchText As String = Replace(TxtSearchText.Text, "'", "''")

        ' The selected index picks the column that is searched. Index 2 returns without touching
        ' DA or the grid. Any index with no case leaves DA as it was, so FilterDataGrid reruns the
        ' previous adapter.
        Select Case CmbBoxSearch.SelectedIndex
            Case 0 ' Search by Fault Description
                ' LIKE with % on both sides matches the text anywhere in the column, and empty
                ' text matches every non-null value. FilterFaultsBy receives the identical SQL so
                ' later reloads keep the same filter.
                DA = New OleDb.OleDbDataAdapter("SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [Description] LIKE'%" & SearchText & "%' ORDER BY [Fault Number] ASC", myConnection)
                FilterFaultsBy = "SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [Description] LIKE'%" & SearchText & "%' ORDER BY [Fault Number] ASC"
            Case 1 ' Search by Report Fault
                DA = New OleDb.OleDbDataAdapter("SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [Reported Fault] LIKE'%" & SearchText & "%' ORDER BY [Fault Number] ASC", myConnection)
                FilterFaultsBy = "SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [Reported Fault] LIKE'%" & SearchText & "%' ORDER BY [Fault Number] ASC"
            Case 2 ' Search by Date of Fault - Does not go here
                Exit Sub
            Case 3 ' Search by Company Name
                DA = New OleDb.OleDbDataAdapter("SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [Company Name] LIKE'%" & SearchText & "%' ORDER BY [Fault Number] ASC", myConnection)
                FilterFaultsBy = "SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [Company Name] LIKE'%" & SearchText & "%' ORDER BY [Fault Number] ASC"
            Case 4 ' Search by Allocated To
                DA = New OleDb.OleDbDataAdapter("SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [Allocated To] LIKE'%" & SearchText & "%' ORDER BY [Fault Number] ASC", myConnection)
                FilterFaultsBy = "SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [Allocated To] LIKE'%" & SearchText & "%' ORDER BY [Fault Number] ASC"
            Case 5 ' Search by Spares Info
                DA = New OleDb.OleDbDataAdapter("SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [SpareInfo] LIKE'%" & SearchText & "%' ORDER BY [Fault Number] ASC", myConnection)
                FilterFaultsBy = "SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [SpareInfo] LIKE'%" & SearchText & "%' ORDER BY [Fault Number] ASC"
        End Select

        'Reset the filter drop down box
        CmbBoxFilters.Text = "Select a filter"
        ' Runs after every keystroke and refills the grid from the adapter just built.
        FilterDataGrid()

    End Sub

    '*********************************************************
    '****************** SEARCH / FILTER FAULT LIST BY DATE ***
    '*********************************************************
    Private Sub BtnSearchDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles BtnSearchDate.Click

        ' ****************** ON ERROR *********************
        On Error Resume Next

        ' An empty box is refused because the date search always combines the date range with the
        ' text match.
        If TxtSearchText.Text = Nothing Then
            MsgBox("The search text box is empty", MsgBoxStyle.Information)
            Exit Sub
        End If

        'Get the start / stop date
        Dim StartDate As Date = Replace(InputBox("Start Date", "Filter by date"), "\", "/")
        Dim StopDate As Date = Replace(InputBox("Stop Date", "Filter by date"), "\", "/")

        'If the input box is cancelled then exit sub
        If StartDate = #12:00:00 AM# Then Exit Sub
        ' The midnight default set by a failed conversion is how a cancelled or invalid entry is
        ' detected, so either bad date ends the search.
        If StopDate = #12:00:00 AM# Then Exit Sub

        Dim SearchText As String = Replace(TxtSearchText.Text, "'", "''")

        ' Same column choice as the text search, but here without DISTINCT, and with an inclusive
        ' BETWEEN on Accepted Date.
        Select Case CmbBoxSearch.SelectedIndex
            Case 0 ' Search by Fault Description
                DA = New OleDb.OleDbDataAdapter("SELECT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] " & _
                "WHERE [Description] LIKE'%" & SearchText & "%' AND [Accepted Date] BETWEEN #" & Format(StartDate, "MM/dd/yyyy") & "# AND #" & Format(StopDate, "MM/dd/yyyy") & "# ORDER BY [Fault Number] ASC", myConnection)
                FilterFaultsBy = "SELECT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] " & _
                "WHERE [Description] LIKE'%" & SearchText & "%' AND [Accepted Date] BETWEEN #" & Format(StartDate, "MM/dd/yyyy") & "# AND #" & Format(StopDate, "MM/dd/yyyy") & "# ORDER BY [Fault Number] ASC"
            Case 1 ' Search by Report Fault
                DA = New OleDb.OleDbDataAdapter("SELECT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] " & _
                "WHERE [Reported Fault] LIKE'%" & SearchText & "%' AND [Accepted Date] BETWEEN #" & Format(StartDate, "MM/dd/yyyy") & "# AND #" & Format(StopDate, "MM/dd/yyyy") & "# ORDER BY [Fault Number] ASC", myConnection)
                FilterFaultsBy = "SELECT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] " & _
                "WHERE [Reported Fault] LIKE'%" & SearchText & "%' AND [Accepted Date] BETWEEN #" & Format(StartDate, "MM/dd/yyyy") & "# AND #" & Format(StopDate, "MM/dd/yyyy") & "# ORDER BY [Fault Number] ASC"
            Case 2 ' Search by Date of Fault - Does not go here
                Exit Sub
            Case 3 ' Search by Company Name
                DA = New OleDb.OleDbDataAdapter("SELECT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] " & _
                "WHERE [Company Name] LIKE'%" & SearchText & "%' AND [Accepted Date] BETWEEN #" & Format(StartDate, "MM/dd/yyyy") & "# AND #" & Format(StopDate, "MM/dd/yyyy") & "# ORDER BY [Fault Number] ASC", myConnection)
                FilterFaultsBy = "SELECT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] " & _
                "WHERE [Company Name] LIKE'%" & SearchText & "%' AND [Accepted Date] BETWEEN #" & Format(StartDate, "MM/dd/yyyy") & "# AND #" & Format(StopDate, "MM/dd/yyyy") & "# ORDER BY [Fault Number] ASC"
            Case 4 ' Search by Allocated To
                DA = New OleDb.OleDbDataAdapter("SELECT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] " & _
                "WHERE [Allocated To] LIKE'%" & SearchText & "%' AND [Accepted Date] BETWEEN #" & Format(StartDate, "MM/dd/yyyy") & "# AND #" & Format(StopDate, "MM/dd/yyyy") & "# ORDER BY [Fault Number] ASC", myConnection)
                FilterFaultsBy = "SELECT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] " & _
                "WHERE [Allocated To] LIKE'%" & SearchText & "%' AND [Accepted Date] BETWEEN #" & Format(StartDate, "MM/dd/yyyy") & "# AND #" & Format(StopDate, "MM/dd/yyyy") & "# ORDER BY [Fault Number] ASC"
            Case 5 ' Search by Spares Info
                DA = New OleDb.OleDbDataAdapter("SELECT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] " & _
                "WHERE [SpareInfo] LIKE'%" & SearchText & "%' AND [Accepted Date] BETWEEN #" & Format(StartDate, "MM/dd/yyyy") & "# AND #" & Format(StopDate, "MM/dd/yyyy") & "# ORDER BY [Fault Number] ASC", myConnection)
                FilterFaultsBy = "SELECT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] " & _
                "WHERE [SpareInfo] LIKE'%" & SearchText & "%' AND [Accepted Date] BETWEEN #" & Format(StartDate, "MM/dd/yyyy") & "# AND #" & Format(StopDate, "MM/dd/yyyy") & "# ORDER BY [Fault Number] ASC"
        End Select

        ' Refills the grid only once both dates and the column case have produced a new adapter.
        FilterDataGrid()

    End Sub

    'Filter datagrid
    Public Sub FilterDataGrid()

        ' Builds a new DataTable on each call, so the grid never merges old and new results.
        Dim CS As String
        Dim DT As DataTable = New DataTable
        Dim DataGridStyle As New DataGridTableStyle

        CS = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Settings.Database
        ' The adapters are built on myConnection, so setting its connection string here, before
        ' Fill, still applies to them.
        myConnection.ConnectionString = CS
        ' Fill opens and closes the connection itself when it is closed.
        DA.Fill(DT)                        'Adds the returned values in the da to the datatable
        DtgFaultList.DataSource = DT       'Adds the datatable to the data grid
        ' These column names must match the six columns every search and refresh query selects; Id
        ' is loaded but hidden.
        DtgFaultList.Columns("Id").Visible = False
        DtgFaultList.Columns("Fault Number").HeaderText = "Fault No"
        ' The string widths are converted to Integer by VB's implicit conversion.
        DtgFaultList.Columns("Fault Number").Width = "65"
        DtgFaultList.Columns("Accepted Date").HeaderText = "Date"
        DtgFaultList.Columns("Accepted Date").Width = "80"
        DtgFaultList.Columns("Description").HeaderText = "Fault Description"
        DtgFaultList.Columns("Description").Width = "300"
        DtgFaultList.Columns("Status").Width = "130"
        DtgFaultList.Columns("Company Name").HeaderText = "Comp / Cust"
        DtgFaultList.Columns("Company Name").Width = "150"

    End Sub

    '*************************************************
    '****************** ACC INFO PRC *****************
    '*************************************************
    Private Sub BtnAccInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles BtnAccInfo.Click

        ' Without an account number there is no customer to show, so the form is not opened.
        If ConAccNo = Nothing Then
            MsgBox("No Comp / Cust information avaliable", MsgBoxStyle.Information)
            Exit Sub
        End If

        'Shows form frmcontacts and fills in the customer details
        Dim Frmcontacts As New FrmContacts
        Frmcontacts.MdiParent = FrmMain
        ' Takes the first character of zero formatted as currency, which is the culture's currency
        ' symbol where the symbol comes first.
        Frmcontacts.BtnSetCredLim.Text = Strings.Left(String.Format("{0:c}", 0.0), 1)
        ' VB names are case-insensitive, so FrmContacts here resolves to the local Frmcontacts
        ' variable. The account number is therefore set on the new instance before Show and
        ' DisplayInfo.
        FrmContacts.CustAccNo = ConAccNo        'Set the public var to the selected customers Acc No
        Frmcontacts.TcContacts.SelectedIndex = 0
        Frmcontacts.Show()
        ' DisplayInfo runs after Show, with the first tab already selected.
        Frmcontacts.DisplayInfo()
        FrmMain.Current_ActiveMdiChild()

    End Sub

End Class

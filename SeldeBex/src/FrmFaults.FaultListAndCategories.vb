' Lists stored faults, loads one fault and its parts into the editing tabs, and runs the pop-up
' category tree and product list that fill each part line of the items grid. Load_FaultList runs
' the query held in FilterFaultsBy into DtgFaultList. Double-clicking a fault row reads that
' fault's record, the customer's telephone and its parts, while BtnNewFault_Click resets the same
' items grid to one placeholder line. In the items grid, Show_Panels opens the category tree
' (Load_TVcategory) for column 1 or the product list (Load_DtgDescription, filtered by the row's
' category) for column 2, and a double-click or Enter in that list writes the chosen product back
' into the grid. The methods share the Con, Cmd, Sql and Reader variables and state such as
' FaultIdNo and ConAccNo.
Imports System.Data.OleDb

Partial Public Class FrmFaults
    Inherits System.Windows.Forms.Form

                                            '                      FORM FUNCTIONS                    '
    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
    Private Sub FrmFaults_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing hides the form and unchecks its toolbar button on FrmMain so the main window's
        ' toggle matches the form's state.
        Hide()
        FrmMain.TSBFaultReporting.CheckState = CheckState.Unchecked
        FrmMain.Current_ActiveMdiChild()
        ' The forced collection queues finalizers for the form's released resources now, so the
        ' wait below can block until they have run.
        GC.Collect()
        ' Under Mono, libgdiplus breaks when fonts are released on the finalizer thread while the UI thread draws.
        GC.WaitForPendingFinalizers()
    End Sub

    Private Sub FrmFaults_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CmbBoxFilters.SelectedIndex = 0     'Set the filter to "All".
        LblInfo.Text = Nothing
    End Sub

                                           '                  LOAD FAULT FUNCTIONS                  '
    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
    Public Sub Load_FaultList()
                                               '                      LOAD ALL FAULT LIST                       '
        Dim DtaTbl As New DataTable
        Dim OleDbDAdapter As OleDbDataAdapter
        ' A new connection is built on each load; Con stays assigned afterwards and is reused by
        ' the double-click handler for its first two queries.
        Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        ' FilterFaultsBy is the whole SELECT statement, so whatever filter it holds must still
        ' return the Id, Fault Number, Accepted Date, Description, Status and Company Name columns
        ' named below, or those lookups throw. Fill opens and closes the connection itself.
        OleDbDAdapter = New OleDbDataAdapter("" & FilterFaultsBy & "", Con)
        OleDbDAdapter.Fill(DtaTbl)
        DtgFaultList.DataSource = DtaTbl
        ' Id stays in the grid but hidden, because the double-click handler reads it from column
        ' index 0, so the filter query must return Id as its first column.
        DtgFaultList.Columns("Id").Visible = False
        DtgFaultList.Columns("Fault Number").HeaderText = "Fault No"
        DtgFaultList.Columns("Fault Number").Width = "65"
        DtgFaultList.Columns("Accepted Date").HeaderText = "Date"
        DtgFaultList.Columns("Accepted Date").Width = "80"
        DtgFaultList.Columns("Description").HeaderText = "Fault Description"
        DtgFaultList.Columns("Description").Width = "300"
        DtgFaultList.Columns("Status").Width = "130"
        DtgFaultList.Columns("Company Name").HeaderText = "Comp / Cust"
        DtgFaultList.Columns("Company Name").Width = "150"
        ' AltDTGColours picks the colour of every other row: Linen when set, otherwise plain White
        ' so both row kinds look the same.
        If AltDTGColours = True Then
            DtgFaultList.AlternatingRowsDefaultCellStyle.BackColor = Color.Linen
        Else
            DtgFaultList.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        End If
    End Sub

                                               '                       NEW FAULT                        '
    Private Sub BtnNewFault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNewFault.Click
        ' The items grid is rebuilt unbound with five columns in a fixed order (Stock Code,
        ' Category, Description, Quantity, StoreQty); every String array added as a row in this
        ' form fills them by that position.
        With Me.DtgItemsList
            .Columns.Clear()            'Clear old columns.
            .DataSource = Nothing       'Re-set 'DataGridView' datasource.
                                       'Create a record of all new columns.
            .Columns.Add("Stock Code", "Stock Code")
            .Columns("Stock Code").Visible = False
            .Columns.Add("Category", "Category")
            .Columns.Add("Description", "Description")
            .Columns("Description").Width = "225"
            .Columns.Add("Quantity", "Quantity")
            .Columns("Quantity").Width = "58"
            .Columns.Add("StoreQty", "StoreQty")
            .Columns("StoreQty").Visible = False
            ' Index 3 is Quantity, so quantities show in italics.
            .Columns(3).DefaultCellStyle.Font = New Font(Windows.Forms.Control.DefaultFont, FontStyle.Italic)
        End With

        Dim row As String()
        ' A blank line with quantity "0" and StoreQty "0", the same starting line that Show_Panels
        ' and the double-click handler add.
        row = New String() {"", "", "", "0", "0"}
        DtgItemsList.Rows.Add(row)

        ClearItemInfo()
        ' These prompts sit in row 0 until Load_DtgDescription finds the Category prompt there and
        ' clears both cells.
        DtgItemsList.Item("Category", 0).Value = "- - Click Here 1st - -"
        DtgItemsList.Item("Description", 0).Value = "                    - - Click Here 2nd - -                    "
        TxtCustCompName.Text = "Select your customer >"
        TxtAllocTo.Text = "Select your engineer >"
        CmbBoxInvNo.Text = "0"
        LblInfo.Text = Nothing

        Call ResetButtonsToSave()
        LblFaultDate.Text = Date.Today()
        LblFaultTime.Text = Date.Now.ToShortTimeString
        LblFaultCreator.Text = Username
        Dim rndNumber As New Random
        ' Random.Next excludes its upper bound, so the reference is "CRN-" followed by a
        ' seven-digit number from 1000000 to 9999998.
        TxtYourRef.Text = "CRN-" & rndNumber.Next(1000000, 9999999)

        ' Switches to the second page of TcFaults and the first page of TcFaultDetails, where the
        ' new fault is typed.
        Me.TcFaults.SelectedIndex = 1
        Me.TcFaultDetails.SelectedIndex = 0
        TxtShortDesc.Focus()
    End Sub

    Private Sub DtgFaultList_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgFaultList.CellDoubleClick
        ' Any failing statement is skipped, so a missing column or a failed read leaves the
        ' affected fields holding their earlier values.
        On Error Resume Next
        Dim RowCount As Integer
        With DtgItemsList
            .Columns.Clear()            'Clear old columns.
            .DataSource = Nothing       'Re-set 'DataGridView' datasource.

            .Columns.Add("Stock Code", "Stock Code")
            .Columns("Stock Code").Visible = False
            .Columns.Add("Category", "Category")
            .Columns.Add("Description", "Description")
            .Columns("Description").Width = "225"
            .Columns.Add("Quantity", "Quantity")
            .Columns("Quantity").Width = "58"
            .Columns.Add("StoreQty", "StoreQty")
            .Columns("StoreQty").Visible = False
            .Columns(3).DefaultCellStyle.Font = New Font(Windows.Forms.Control.DefaultFont, FontStyle.Italic)
        End With

        ' The columns are rebuilt before this check, so a double-click on an empty list leaves the
        ' items grid empty with its headers.
        If DtgFaultList.BindingContext(DtgFaultList.DataSource, DtgFaultList.DataMember).Count = 0 Then Exit Sub
        ' Column 0 is the hidden Id; it becomes the parameter for both the fault and the parts
        ' queries.
        FaultIdNo = DtgFaultList.Item(0, DtgFaultList.CurrentCell.RowIndex).Value
                                         '                     FAULTS TAB                        '
        Sql = "SELECT * FROM [tbFault] WHERE [Id]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", CInt(FaultIdNo))
        Con.Open()
        ' CommandBehavior.CloseConnection ties Con's closing to the reader; the explicit Close
        ' below closes it straight away whether or not a row was found.
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read() Then
            FaultIdNo = Reader("Id").ToString()
            LblFaultNo.Text = Reader("Fault Number").ToString()
            ' The d and t format specifiers give the current culture's short date and short time.
            LblFaultDate.Text = String.Format("{0:d}", Reader("Accepted Date")).ToString()
            LblFaultTime.Text = String.Format("{0:t}", Reader("Accepted Time")).ToString()
            LblFaultCreator.Text = Reader("Reported By").ToString()
            TxtShortDesc.Text = Reader("Description").ToString()
            TxtCustCompName.Text = Reader("Company Name").ToString()
            ConIdNo = Reader("CompanyId").ToString()
            ' The account number kept here is the key for the telephone lookup that follows.
            ConAccNo = Reader("Company Account Number").ToString()
            CmbBoxInvNo.Text = Reader("Invoice Number").ToString()
            TxtAllocTo.Text = Reader("Allocated To").ToString()
            AllocIdNo = Reader("AllocatedId").ToString
            TxtYourRef.Text = Reader("Your Reference").ToString
            CmbBoxStatus.Text = Reader("Status").ToString()
            DTPFromDate.Text = String.Format("{0:d}", Reader("From Date")).ToString
            DTPToDate.Text = String.Format("{0:d}", Reader("To Date")).ToString
            RTBFault.Text = Reader("Reported Fault").ToString
            RTBConclusion.Text = Reader("Conclusion").ToString
            RTBNotes.Text = Reader("Notes").ToString
            TxtSpareInfo.Text = Reader("SpareInfo").ToString
        End If
        Con.Close()

        Sql = "SELECT [Telephone] FROM [tbContacts] WHERE [Account Number]=?"
        Cmd = New OleDbCommand(Sql, Con)
        ' If no contact has this account number, ConTelNo keeps the value from the last fault that
        ' matched.
        Cmd.Parameters.AddWithValue("?", Convert.ToString(ConAccNo))
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read() Then
            ConTelNo = Reader("Telephone").ToString()
        End If
        Con.Close()
                                              '                     ITEMS TAB                        '
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Sql = "SELECT [Stock Code], [Category], [Description], [Quantity] FROM [tbFaultPart] WHERE [DocumentId]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", CInt(FaultIdNo))
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Reader.Read()
            ' Declared without a type, these locals are Object; ConvertQty turns the quantity text
            ' into an Integer, which goes back into the String row, e.g. "3" becomes 3 and then
            ' "3".
            Dim StockCode, Category, Description, Quantity
            Dim ConvertQty As Integer
            StockCode = Reader("Stock Code").ToString()
            Category = Reader("Category").ToString()
            Description = Reader("Description").ToString()
            Quantity = Reader("Quantity").ToString()
            ConvertQty = Quantity

            Dim row As String()
            ' Quantity fills both the visible Quantity and the hidden StoreQty, so StoreQty keeps
            ' the quantity as read from the database.
            row = New String() {StockCode, Category, Description, Quantity, ConvertQty}
            DtgItemsList.Rows.Add(row)
            RowCount = RowCount + 1
        End While
        Con.Close()

        ' With no parts loaded the grid holds only its new-row placeholder (RowCount 1), so a
        ' blank zero-quantity line is added to match a new fault.
        If DtgItemsList.RowCount = 1 Then 'Can still have 1 row remaining (new style row).
            Dim rowTwo As String()
            rowTwo = New String() {"", "", "", "0", "0"}
            DtgItemsList.Rows.Add(rowTwo)
        End If

        Me.LblInfo.Text = Nothing

        Me.TcFaults.SelectedIndex = 1
        Me.TcFaultDetails.SelectedIndex = 0
        ' Print and delete are enabled only once a stored fault is loaded.
        Me.BtnPrnFault.Enabled = True
        Me.BtnDelFault.Enabled = True

    End Sub
                                                '                    SHOW PANELS                        '
    Public Sub Show_Panels()
        ' In read-only mode no panel opens and no line is added.
        If DtgItemsList.ReadOnly Then Exit Sub                         'Exits if your in read only mode.
        Dim ColIdx = DtgItemsList.CurrentCell.ColumnIndex
        Dim RowIdx = DtgItemsList.CurrentCell.RowIndex

        ' ColIdx is an Integer, so these string literals are compared as numbers; column 3
        ' (Quantity) closes both panels.
        If ColIdx = "3" Then
            PnlCategory.Visible = False
            PnlDescription.Visible = False
        End If

        If ColIdx = "1" Then                                            'Show Category Tree Panel. Triggers load of category list.
            If Me.PnlCategory.Visible = True Then                       'Show Category panel
                ' The panel is placed beside the current row, assuming 17-pixel rows below a
                ' 93-pixel offset and less the scrolled distance; e.g. row 2 with no scrolling
                ' puts it at y = 93 + 34 = 127.
                PnlCategory.Location = New Point(45, (93 + (RowIdx * 17) - DtgItemsList.VerticalScrollingOffset))
                Me.TvCategories.Focus()                                 'Puts focus into Treeview to enable keyboard use.
                ' A second call while the panel is open only moves and focuses it, and the
                ' add-line step at the end is skipped.
                Exit Sub                                                'Exit if open and don't tab through to next line.
            End If

            ' The tree is cleared and reloaded from the database each time the panel opens.
            Call Load_TVcategory(TvCategories)                          'Populate the treeview with Category list.
            PnlDescription.Visible = False
            PnlCategory.Location = New Point(45, (93 + (RowIdx * 17) - DtgItemsList.VerticalScrollingOffset))
            PnlCategory.Visible = True
            Me.TvCategories.Focus()                                     'Puts focus into Treeview to enable keyboard use.
        End If
                                                '                    SHOW DESCRIPTION DTG PANEL            '
        If ColIdx = "2" Then
            PnlDescription.Visible = True                               'Shown first: a hidden grid remakes its columns when shown, losing their settings.
            Call Load_DtgDescription()                                  'Populates DtgDescription, using current category.
            PnlDescription.Location = New Point(145, (93 + (RowIdx * 17) - DtgItemsList.VerticalScrollingOffset))
            PnlDescription.Visible = True                               'Shows panel.
            Me.PnlCategory.Visible = False                              'Hides the category panel.
            DtgDescription.Focus()                                      'Puts focus into Dtg to enable keyboard use.
        End If
                                                '                              ADD NEW LINE                '
        On Error Resume Next
        ' Rows.Count - 2 is the last real line, since the final row is the grid's new-row
        ' placeholder; e.g. two lines plus the placeholder give Count 3 and index 1.
        Dim Qty = DtgItemsList.Item("Quantity", (DtgItemsList.Rows.Count - 2)).Value
        ' A line whose quantity is still "0" counts as unused, so no further blank line is added
        ' until it is filled in.
        If DtgItemsList.Item("Quantity", (DtgItemsList.Rows.Count - 2)).Value = "0" Then
            Exit Sub
        End If

        Dim BlankRow As String()
        BlankRow = New String() {"", "", "", "0", "0"}
        DtgItemsList.Rows.Add(BlankRow)
    End Sub

    ' Shared, and given the tree to fill, so the RMA screen builds its category tree the same way.
    Public Shared Sub Load_TVcategory(ByVal TvCategories As TreeView)
        '                    LOAD CATEGORY LIST               '
        Dim i As Integer = -1
        Dim RtnCat, Cat, subcat, SubIdx As String
        RtnCat = Nothing : Cat = Nothing : subcat = Nothing
        SubIdx = Nothing

        TvCategories.Nodes.Clear()
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Sql = "SELECT [Description] FROM [tbCategories] ORDER BY [Description] Asc"
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Reader.Read()
            ' The query returns a single column, so this loop leaves RtnCat holding the
            ' Description value.
            For cnt As Integer = 0 To (Reader.FieldCount - 1)
                RtnCat = Reader(cnt)
            Next

            ' Descriptions are "Category" or "Category\Subcategory"; with no backslash, Split
            ' gives one element, index 1 throws, the error is skipped and subcat stays Nothing, so
            ' the value becomes a top-level node.
            On Error Resume Next
            Cat = Split(RtnCat, "\")(0)
            subcat = Split(RtnCat, "\")(1)
            ' In VB a String equals Nothing when empty too, so "Cables\" with an empty subcategory
            ' is also treated as a plain category.
            If subcat = Nothing Then  'Category
                TvCategories.Nodes.Add(Cat)
                SubIdx = Cat
                i = i + 1
            Else                      'SubCategory
                ' This relies on ORDER BY: "Cables" sorts before "Cables\HDMI" and "Cables\USB",
                ' so both land under the Cables node at index i.
                If Cat = SubIdx Then  'If the Category from the last loop is the same as this loop, then..
                    TvCategories.Nodes(i).Nodes.Add(subcat).ToString()
                Else                  'If from a new 'Category' then raise a new one.
                    ' A subcategory whose category has no row of its own, e.g. "Drives\SSD",
                    ' creates the Drives node with SSD beneath it.
                    TvCategories.Nodes.Add(Cat).Nodes.Add(subcat).ToString()
                    SubIdx = Cat      'Mark the category as the one just added, so subcategories of the same category don't double up.
                    i = i + 1
                End If
                subcat = Nothing
            End If
            Cat = Nothing
            subcat = Nothing
        End While
        Con.Close()
    End Sub

    Private Sub Load_DtgDescription()
        '                   LOAD DESCRIPTION LIST              '
        On Error Resume Next
        Dim DtaSet As New DataSet, DtaAdapter As OleDbDataAdapter
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)

        ' The "Click Here" prompts are only cleared from row 0, where BtnNewFault_Click put them.
        If DtgItemsList.Item("Category", 0).Value = "- - Click Here 1st - -" Then
            DtgItemsList.Item("Category", 0).Value = Nothing
            DtgItemsList.Item("Description", 0).Value = Nothing
        End If

        Dim SqlItems As String
        ' When DisplayInStockItems is set, products with no stock are left out as well as
        ' discontinued ones.
        If DisplayInStockItems = False Then
            SqlItems = _
            "SELECT [Id], [Stock Code], [Description], [In Stock] FROM tbProdDesc WHERE [Category]=?" & _
            " AND [Discontinued]=0 ORDER BY [Description] Asc"
        Else
            SqlItems = _
            "SELECT [Id], [Stock Code], [Description], [In Stock] FROM tbProdDesc WHERE [Category]=?" & _
            " AND [Discontinued]=0 AND [In Stock]>0 ORDER BY [Description] Asc"
        End If

        DtaAdapter = New OleDbDataAdapter(SqlItems, Con)
        ' The category filter is the displayed text of the Category cell on the current items row,
        ' as chosen from the tree.
        DtaAdapter.SelectCommand.Parameters.AddWithValue("?", Convert.ToString(DtgItemsList.Item("Category", DtgItemsList.CurrentCell.RowIndex).FormattedValue))
        DtaAdapter.Fill(DtaSet)
        ' Fill returns the rows in the first table of the DataSet, which becomes the grid's
        ' source.
        DtgDescription.DataSource = DtaSet.Tables(0)                   'Populate the 'DataGridView' with the 'DataSet'

        With DtgDescription
            .Columns("Id").Visible = False                             'Set the column to hidden.
            .Columns("Stock Code").Visible = False
            .Columns("Description").Width = "228"                      'Set width of column.
            .Columns("In Stock").HeaderText = "In"
            .Columns("In Stock").DisplayIndex = 8
            .Columns("In Stock").Width = "35"
        End With
    End Sub

    Private Sub DtgDescription_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgDescription.CellClick
    End Sub

    Private Sub DtgDescription_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DtgDescription.DoubleClick
        On Error Resume Next
        With Me.DtgItemsList
            ' The selected product's stock code and description go into the current items row,
            ' with its quantity set to 1.
            .Item("Stock Code", DtgItemsList.CurrentCell.RowIndex).Value = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Stock Code").Value.ToString()
            .Item("Description", DtgItemsList.CurrentCell.RowIndex).Value = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Description").Value.ToString()
            .Item("Quantity", DtgItemsList.CurrentCell.RowIndex).Value = "1"
        End With

        ' A product with an In Stock value of 0 or below turns the whole items row red-orange.
        If DtgDescription.Item("In Stock", DtgDescription.CurrentCell.RowIndex).Value <= 0 Or Nothing Then
            DtgItemsList.Rows(DtgItemsList.CurrentCell.RowIndex).DefaultCellStyle.BackColor = Color.FromArgb(242, 87, 49)
        End If

        ' Closing the panel and focusing the items grid returns keyboard input to the line being
        ' edited.
        PnlDescription.Visible = False
        DtgItemsList.Focus()
    End Sub

    Private Sub DtgDescription_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtgDescription.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            With Me.DtgItemsList
                ' Unlike the double-click handler, Enter writes to the row above DtgItemsList's
                ' current cell.
                .Item("Stock Code", DtgItemsList.CurrentCell.RowIndex - 1).Value = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Stock Code").Value.ToString()
                .Item("Description", DtgItemsList.CurrentCell.RowIndex - 1).Value = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Description").Value.ToString()
                .Item("Quantity", DtgItemsList.CurrentCell.RowIndex - 1).Value = "1"
            End With

            If DtgDescription.Item("In Stock", DtgDescription.CurrentCell.RowIndex).Value <= 0 Or Nothing Then
                DtgItemsList.Rows(DtgItemsList.CurrentCell.RowIndex - 1).DefaultCellStyle.BackColor = Color.FromArgb(242, 87, 49)
            End If

            PnlDescription.Visible = False
            DtgItemsList.Focus()
        End If

        ' Escape closes the list without changing the items row.
        If e.KeyCode = Keys.Escape Then
            PnlDescription.Visible = False
            DtgItemsList.Focus()
        End If
    End Sub

End Class

Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class FrmRMA

    ''' <summary>
    ''' Resets the form to an empty RMA. An RMA id of "0" marks one that has not been saved yet.
    ''' </summary>
    Public Sub ClearItemInfo()
        ' "0" is one of the two values BtnSaveRMA_Click reads as a new RMA, so the next save
        ' inserts a row instead of updating one.
        RMAIdNo = "0"
        InvIdNo = Nothing
        POIdNo = Nothing
        ' "-" in the RMA number label is what BtnCanSavRMA_Click checks to tell an RMA that was
        ' never saved; saving or opening one replaces it with a real number.
        LblRtnNo.Text = "-"
        LblRMADate.Text = "-"
        LblRMATime.Text = "-"
        LblRMACreator.Text = "-"
        ' Every text box of the RMA, customer and supplier sections is emptied in one loop.
        ' Setting TxtYourRef and TxtSuppRMANo raises TextChanged when they held text, which
        ' switches the buttons to edit mode through RMA_Edited.
        For Each Box As TextBox In New TextBox() {TxtShortDesc, TxtYourRef, TxtSuppRMANo, TxtStkCode, TxtDescription, TxtSell, TxtCost,
                TxtCustCompName, TxtCustName, TxtCustAddress, TxtCustPostCode, TxtCustAccno, TxtCustTelephone, TxtCustFax, TxtCustEmail, TxtInvNo, TxtInvDate,
                TxtSuppCompName, TxtSuppName, TxtSuppAddress, TxtSuppPostCode, TxtSuppAccno, TxtSuppTelephone, TxtSuppFax, TxtSuppEmail, TxtPONo, TxtPODate}
            Box.Text = Nothing
        Next
        ' The six status flags of the customer and supplier sides start unticked for a new RMA.
        For Each Box As CheckBox In New CheckBox() {ChkBoxCustPrinted, ChkBoxCustPosted, ChkBoxCustPaid, ChkBoxSuppPrinted, ChkBoxSuppLocked, ChkBoxSuppPaid}
            Box.Checked = False
        Next
        RTBDetails.Text = Nothing
        ' The prompts the designer shows; TxtSerialNo_KeyUp skips its prompt and a click clears it.
        TxtSerialNo.Text = "- Now Serial Number -"
        TxtCategory.Text = "     - - - - - - - - Click Here 1st - - - - - - -"
        CmbBoxStatus.Text = "Select Item Status"
        CmbBoxCondition.Text = "Select Item Condition"
        PnlCategory.Visible = False
        PnlDescription.Visible = False
        ' Stop a warranty warning left flashing by the RMA shown before.
        TimerChkDate.Enabled = False
        ' The info label stays visible but empty, so PrnRMA_PrintPage prints nothing in red for a
        ' fresh RMA.
        LblInfo.Visible = True
        LblInfo.Text = Nothing
    End Sub

    ''' <summary>
    ''' Edit mode: save and cancel on, print and delete off until the RMA is saved.
    ''' </summary>
    Public Sub ResetButtonsToSave()
        ' Save and cancel are enabled together, so any edit can be either stored or dropped.
        BtnSaveRMA.Enabled = True
        BtnCanSavRMA.Enabled = True
        BtnPrnRMA.Enabled = False
        BtnDelRMA.Enabled = False
        ' The contact buttons are usable only while editing, so customer and supplier can be
        ' changed only in edit mode.
        BtnCustContacts.Enabled = True
        BtnSuppContacts.Enabled = True
    End Sub

    ''' <summary>
    ''' View mode: the inverse of ResetButtonsToSave.
    ''' </summary>
    Public Sub ResetButtonsToNew()
        ' Called after a load, save or cancel, so nothing waits to be saved and print and delete
        ' act on the stored record.
        BtnSaveRMA.Enabled = False
        BtnCanSavRMA.Enabled = False
        BtnPrnRMA.Enabled = True
        BtnDelRMA.Enabled = True
        BtnCustContacts.Enabled = False
        BtnSuppContacts.Enabled = False
    End Sub

    ' Any change to the RMA's own fields puts the form into edit mode.
    Private Sub RMA_Edited(ByVal sender As Object, ByVal e As EventArgs) Handles CmbBoxCondition.MouseClick, CmbBoxStatus.MouseClick,
            TxtStkCode.MouseClick, RTBDetails.KeyDown, TxtSuppRMANo.TextChanged, TxtYourRef.TextChanged
        ' Combo boxes and the stock code count as edited on a mouse click, even if nothing is
        ' changed. TextChanged also fires when code fills the boxes, so loaders end with
        ' ResetButtonsToNew.
        ResetButtonsToSave()
    End Sub

    '                                   LIST                                   '
    Private Sub CmbBoxFilters_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbBoxFilters.SelectedIndexChanged
        ' Each filter appends its WHERE and ORDER BY clauses to this column list. The result is
        ' kept in FilterRMABy, which Load_RMAList and the list print both run.
        Dim Columns As String = "SELECT [Id], [RMA Number], [Accepted Date], [Overview], [Status], [Customer Company Name] FROM [tbReturns] "
        Select Case CmbBoxFilters.SelectedIndex
            Case 0 'All
                FilterRMABy = Columns & "ORDER BY [RMA Number] DESC"
            Case 1 'Mine
                ' Quotes in the user name are doubled before the name goes into the SQL text, so
                ' O'Neil becomes O''Neil and the string literal stays closed.
                FilterRMABy = Columns & "WHERE [Creator]='" & Replace(Settings.Username, "'", "''") & "' ORDER BY [RMA Number] DESC"
            Case 2 'Today
                ' Jet date literals between # signs are read month first, hence the fixed
                ' MM/dd/yyyy pattern.
                FilterRMABy = Columns & "WHERE [Accepted Date]=#" & Format(Date.Today, "MM/dd/yyyy") & "# ORDER BY [RMA Number] DESC"
            ' Items 4 to 12 hold the status names themselves, so the selected text is compared
            ' directly with the Status column.
            Case 4 To 12 'The item text is the stored status
                FilterRMABy = Columns & "WHERE [Status]='" & CmbBoxFilters.Text & "' ORDER BY [RMA Number] DESC"
            ' Index 3, and -1 when nothing is selected, leave the current filter and list as they
            ' are.
            Case Else 'The separator line
                Exit Sub
        End Select
        Load_RMAList()
    End Sub

    Private Sub BtnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRefresh.Click
        Load_RMAList()
    End Sub

    ''' <summary>
    ''' Opens the RMA of the current row: its own fields from tbReturns, the contact details of its
    ''' customer and supplier from tbContacts.
    ''' </summary>
    Private Sub DtgRMAList_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DtgRMAList.CellDoubleClick
        ' A double-click on a header or an empty grid leaves no current cell, so there is nothing
        ' to open.
        If DtgRMAList.CurrentCell Is Nothing Then Exit Sub
        ' The form is cleared first, so no field keeps a value from the RMA shown before if the
        ' row lacks it.
        ClearItemInfo()
        RMAIdNo = DtgRMAList.Item("Id", DtgRMAList.CurrentCell.RowIndex).Value.ToString
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Cmd = New OleDbCommand("SELECT * FROM [tbReturns] WHERE [Id]=?", Settings.Con)
        ' OleDb binds parameters by position, not by name; "?" is only a placeholder.
        Settings.Cmd.Parameters.AddWithValue("?", CInt(RMAIdNo))
        Settings.Con.Open()
        ' CloseConnection ties the connection to the reader's lifetime, and the connection is also
        ' closed explicitly below.
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Settings.Reader.Read Then
            With Settings.Reader
                LblRtnNo.Text = .Item("RMA Number").ToString
                ' {0:d} and {0:t} show the stored date and time in the short local formats. A
                ' DBNull value formats to an empty string.
                LblRMADate.Text = String.Format("{0:d}", .Item("Accepted Date"))
                LblRMATime.Text = String.Format("{0:t}", .Item("Accepted Time"))
                LblRMACreator.Text = .Item("Creator").ToString
                TxtShortDesc.Text = .Item("Overview").ToString
                TxtYourRef.Text = .Item("Your Reference").ToString
                TxtSerialNo.Text = .Item("Serial Number").ToString
                CmbBoxStatus.Text = .Item("Status").ToString
                CmbBoxCondition.Text = .Item("Condition").ToString
                TxtSuppRMANo.Text = .Item("Supplier RMA Number").ToString
                TxtStkCode.Text = .Item("Stock Code").ToString
                TxtCategory.Text = .Item("Category").ToString
                TxtDescription.Text = .Item("Description").ToString
                RTBDetails.Text = .Item("Details").ToString
                ' The customer and supplier ids are kept for Load_Contact below and for the next
                ' save.
                CustIdNo = .Item("CustomerId").ToString
                TxtCustCompName.Text = .Item("Customer Company Name").ToString
                TxtCustAccno.Text = .Item("Customer Account Number").ToString
                TxtInvNo.Text = .Item("Invoice Number").ToString
                TxtInvDate.Text = String.Format("{0:d}", .Item("Invoice Date"))
                ' Prices are shown as local currency text, and BtnSaveRMA_Click converts them back
                ' with CDec.
                TxtSell.Text = String.Format("{0:c}", .Item("Sell Price"))
                SuppIdNo = .Item("SupplierId").ToString
                TxtSuppCompName.Text = .Item("Supplier Company Name").ToString
                TxtSuppAccno.Text = .Item("Supplier Account Number").ToString
                TxtPONo.Text = .Item("PO Number").ToString
                TxtPODate.Text = String.Format("{0:d}", .Item("PO Date"))
                TxtCost.Text = String.Format("{0:c}", .Item("Buy Price"))
            End With
        End If
        Settings.Con.Close()
        ' Load_Contact reopens the same Settings.Con created above, so it needs that connection
        ' object to exist and be closed.
        Load_Contact(CustIdNo, TxtCustName, TxtCustAddress, TxtCustPostCode, TxtCustTelephone, TxtCustFax, TxtCustEmail)
        Load_Contact(SuppIdNo, TxtSuppName, TxtSuppAddress, TxtSuppPostCode, TxtSuppTelephone, TxtSuppFax, TxtSuppEmail)
        ChkInvDate()
        TcRMA.SelectedIndex = 1
        TcRMADetails.SelectedIndex = 0
        ' This comes last because filling the boxes above fired TextChanged and switched the form
        ' into edit mode. It returns the form to view mode.
        ResetButtonsToNew()
    End Sub

    ' Fills the boxes, in this order: contact name, address, post code, telephone, fax, email.
    Private Sub Load_Contact(ByVal IdNo As String, ByVal ParamArray Boxes() As TextBox)
        ' The six columns are selected in the same order as the Boxes parameters, because they are
        ' copied by index.
        Settings.Cmd = New OleDbCommand("SELECT [Contact Name], [Invoice Address], [Invoice PostCode], [Telephone], [Fax], [Email Address] FROM [tbContacts] WHERE [Id]=?", Settings.Con)
        ' Val reads the leading number of the id and gives 0 for an empty string, so CInt never
        ' sees empty text.
        Settings.Cmd.Parameters.AddWithValue("?", CInt(Val(IdNo)))
        Settings.Con.Open()
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Settings.Reader.Read Then
            ' Copying stops at Boxes.Length, so passing fewer boxes fills only the first columns.
            For i As Integer = 0 To Boxes.Length - 1
                Boxes(i).Text = Settings.Reader.Item(i).ToString
            Next
        End If
        Settings.Con.Close()
    End Sub

    '                              SAVE / CANCEL / DELETE                        '
    ''' <summary>
    ''' A new RMA takes the next RMA number from tbHouseKeeping and moves that on by one; a saved
    ''' one is updated in place.
    ''' </summary>
    Private Sub BtnSaveRMA_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSaveRMA.Click
        ' Cols and Vals are parallel: item n of Vals is bound to column n. Both hold 25 items, and
        ' a new column must be added at the same place in each.
        Dim Cols As String() = {"Accepted Date", "Accepted Time", "Creator", "Status", "Overview", "Details", "Stock Code", "Category", "Description",
            "Serial Number", "Condition", "Buy Price", "Sell Price", "Your Reference", "Supplier RMA Number", "CustomerId", "Customer Company Name",
            "Customer Account Number", "Invoice Number", "Invoice Date", "SupplierId", "Supplier Company Name", "Supplier Account Number", "PO Number", "PO Date"}
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Try
            ' All conversions run before the connection opens, so a bad date or price fails here.
            ' The Catch shows "Save failed" and nothing is written.
            Dim Vals As Object() = {CDate(LblRMADate.Text), CDate(LblRMATime.Text), LblRMACreator.Text, CmbBoxStatus.Text, TxtShortDesc.Text, RTBDetails.Text,
                TxtStkCode.Text, TxtCategory.Text, TxtDescription.Text, TxtSerialNo.Text, CmbBoxCondition.Text, CDec(TxtCost.Text), CDec(TxtSell.Text),
                TxtYourRef.Text, TxtSuppRMANo.Text, CInt(Val(CustIdNo)), TxtCustCompName.Text, TxtCustAccno.Text, CInt(Val(TxtInvNo.Text)), CDate(TxtInvDate.Text),
                CInt(Val(SuppIdNo)), TxtSuppCompName.Text, TxtSuppAccno.Text, CInt(Val(TxtPONo.Text)), CDate(TxtPODate.Text)}
            Settings.Con.Open()
            ' Both Nothing and "0" mean the record has no row yet; ClearItemInfo sets "0".
            Dim NewRMA As Boolean = (RMAIdNo = Nothing OrElse RMAIdNo = "0")
            If NewRMA Then
                ' The counter is read and moved on before the insert. If it held 1000, this RMA
                ' gets number 1000 and the counter becomes 1001.
                Settings.Cmd = New OleDbCommand("SELECT [Next RMA Number] FROM [tbHouseKeeping]", Settings.Con)
                Settings.Reader = Settings.Cmd.ExecuteReader()
                If Settings.Reader.Read Then LblRtnNo.Text = Settings.Reader.Item(0).ToString
                Settings.Reader.Close()
                Settings.Cmd = New OleDbCommand("UPDATE [tbHouseKeeping] SET [Next RMA Number]=?", Settings.Con)
                ' The counter is advanced before the insert runs, so a failed insert still uses up
                ' the number.
                Settings.Cmd.Parameters.AddWithValue("?", CInt(LblRtnNo.Text) + 1)
                Settings.Cmd.ExecuteNonQuery()
                ' Space(25) turned into "?, " repeated gives 25 placeholders, and the final "?"
                ' makes 26. That matches the 25 Cols plus [RMA Number].
                Settings.Sql = "INSERT INTO [tbReturns] ([" & Join(Cols, "], [") & "], [RMA Number]) VALUES (" & Replace(Space(Cols.Length), " ", "?, ") & "?)"
            Else
                ' Twenty-five "column=?" pairs plus the "[Id]=?" of the WHERE clause also need 26
                ' values, in the same order as the insert.
                Settings.Sql = "UPDATE [tbReturns] SET [" & Join(Cols, "]=?, [") & "]=? WHERE [Id]=?"
            End If
            Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
            For Each Value As Object In Vals
                Settings.Cmd.Parameters.AddWithValue("?", Value)
            Next
            ' The 26th value is the RMA number of a new row or the Id of the row being updated,
            ' matching the last placeholder of each statement.
            Settings.Cmd.Parameters.AddWithValue("?", If(NewRMA, CInt(LblRtnNo.Text), CInt(RMAIdNo)))
            Settings.Cmd.ExecuteNonQuery()
            If NewRMA Then
                ' The new row's Id is looked up by its RMA number. Later saves then update this
                ' row, and deletes remove it, instead of inserting again.
                Settings.Cmd = New OleDbCommand("SELECT [Id] FROM [tbReturns] WHERE [RMA Number]=?", Settings.Con)
                Settings.Cmd.Parameters.AddWithValue("?", CInt(LblRtnNo.Text))
                Settings.Reader = Settings.Cmd.ExecuteReader()
                If Settings.Reader.Read Then RMAIdNo = Settings.Reader.Item("Id").ToString
                Settings.Reader.Close()
            End If
        Catch ex As Exception
            ' Exit Sub still runs the Finally block, so the connection is closed. The buttons stay
            ' in edit mode so the user can correct the data and retry.
            MsgBox("Save failed" & vbNewLine & ex.Message, MsgBoxStyle.Critical, Application.ProductName)
            Exit Sub
        Finally
            Settings.Con.Close()
        End Try
        ResetButtonsToNew()
        ' The list is reloaded so a new or changed RMA shows under the current filter.
        Load_RMAList()
    End Sub

    Private Sub BtnCanSavRMA_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCanSavRMA.Click
        ' An RMA never saved is cleared; a saved one keeps what is shown.
        If LblRtnNo.Text = "-" Then ClearItemInfo()
        ' For a saved RMA, the edits stay on screen but are not written to the database.
        ResetButtonsToNew()
    End Sub

    Private Sub BtnDelRMA_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDelRMA.Click
        ' Only an explicit No stops the delete; closing the box counts as going ahead.
        If MsgBox("Delete RMA " & LblRtnNo.Text & "?", MsgBoxStyle.YesNo, Application.ProductName) = MsgBoxResult.No Then Exit Sub
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Cmd = New OleDbCommand("DELETE FROM [tbReturns] WHERE [Id]=?", Settings.Con)
        ' RMAIdNo is the Id found when the RMA was opened or saved, and Val makes an empty id 0.
        Settings.Cmd.Parameters.AddWithValue("?", CInt(Val(RMAIdNo)))
        Try
            Settings.Con.Open()
            Settings.Cmd.ExecuteNonQuery()
        Catch
            ' The Finally block still closes the connection before Exit Sub returns. The record
            ' stays on screen, undeleted.
            MsgBox("Delete failed", MsgBoxStyle.Critical, Application.ProductName)
            Exit Sub
        Finally
            Settings.Con.Close()
        End Try
        ClearItemInfo()
        ' ClearItemInfo does not touch these two buttons, and they would otherwise act on a record
        ' that is gone.
        BtnPrnRMA.Enabled = False
        BtnDelRMA.Enabled = False
        Load_RMAList()
        ' The form goes back to the first tab, the list, now reloaded without the deleted RMA.
        TcRMA.SelectedIndex = 0
    End Sub

    '                          PICK THE ITEM: CATEGORY, THEN DESCRIPTION          '
    Private Sub TxtCategory_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TxtCategory.MouseClick
        ' The tree is rebuilt on every click by FrmFaults.Load_TVcategory, so category changes
        ' made elsewhere show up here.
        FrmFaults.Load_TVcategory(TvCategories)
        PnlDescription.Visible = False
        PnlCategory.Visible = True
        TvCategories.Focus()
        ' Choosing a category changes the RMA, so the form enters edit mode.
        ResetButtonsToSave()
    End Sub

    Private Sub TvCategories_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles TvCategories.DoubleClick
        If TvCategories.SelectedNode Is Nothing Then Exit Sub
        ' FullPath includes the parent node names, so tbProdDesc must store its Category values as
        ' the same full paths.
        TxtCategory.Text = TvCategories.SelectedNode.FullPath
        PnlCategory.Visible = False
        ' Then offer the items of that category (the panel is shown first: a hidden grid makes its
        ' columns again when it is shown, losing the settings below).
        PnlDescription.Visible = True
        Dim DtaTbl As New DataTable
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' The category is passed as a parameter, so tree text containing quotes cannot break the
        ' statement.
        Dim DtaAdapter As New OleDbDataAdapter("SELECT [Id], [Stock Code], [Description] FROM [tbProdDesc] WHERE [Category]=? ORDER BY [Description] Asc", Settings.Con)
        DtaAdapter.SelectCommand.Parameters.AddWithValue("?", TxtCategory.Text)
        DtaAdapter.Fill(DtaTbl)
        DtgDescription.DataSource = DtaTbl
        ' The Id column is fetched but hidden; picking an item copies only its stock code and
        ' description.
        DtgDescription.Columns("Id").Visible = False
        DtgDescription.Columns("Stock Code").HeaderText = "Item Code"
        DtgDescription.Columns("Description").Width = 228
        DtgDescription.Focus()
    End Sub

    Private Sub TvCategories_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TvCategories.KeyDown
        ' Enter works like a double-click on the selected node, and Escape leaves the category
        ' unchanged.
        If e.KeyCode = Keys.Enter Then TvCategories_DoubleClick(sender, e)
        If e.KeyCode = Keys.Escape Then PnlCategory.Visible = False
    End Sub

    Private Sub BtnCloseCategory_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCloseCategory.Click
        PnlCategory.Visible = False
    End Sub

    Private Sub DtgDescription_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DtgDescription.DoubleClick
        If DtgDescription.CurrentRow Is Nothing Then Exit Sub
        ' The cells are read by column name from the DataTable bound in TvCategories_DoubleClick.
        TxtStkCode.Text = DtgDescription.CurrentRow.Cells("Stock Code").Value.ToString
        TxtDescription.Text = DtgDescription.CurrentRow.Cells("Description").Value.ToString
        PnlDescription.Visible = False
    End Sub

    Private Sub DtgDescription_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DtgDescription.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Handled, so the grid does not move down a row.
            e.Handled = True
            ' The double-click handler is reused, so keyboard and mouse picks fill the same boxes.
            DtgDescription_DoubleClick(sender, e)
        End If
        If e.KeyCode = Keys.Escape Then PnlDescription.Visible = False
    End Sub

    Private Sub BtnCloseDescription_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCloseDescription.Click
        PnlDescription.Visible = False
    End Sub

    '                                   PRINT                                   '
    Private Sub BtnPrnRMA_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrnRMA.Click
        ' The print dialog picks the printer; the page itself is then shown in a preview, which
        ' prints from its own button.
        PrintDialog1.Document = PrnRMA
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintPreviewDialog1.Document = PrnRMA
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub

    Private Sub BtnPrnRMAList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrnRMAList.Click
        ' First-page values: the rows start under the header.
        RowLocation = 280
        MaxRows = 49
        PageNo = 0
        Row = 0
        Items = 0
        ' ReloadPage True makes the first PrintPage draw the header and run the query.
        ReloadPage = True
        PrintDialog1.Document = PrnRMAList
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintPreviewDialog1.Document = PrnRMAList
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub

    ' The letterhead both prints share: logo, title and the company's details on the right.
    Private Sub PrintHeader(ByVal e As PrintPageEventArgs, ByVal Title As String)
        ' Any exception from drawing the logo is swallowed below, so the title and company details
        ' still print.
        Load_CompanyLogo()
        Try
            e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)
        Catch
            ' No logo, or one that cannot be drawn: print without it.
        End Try
        e.Graphics.DrawString(Title, New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 325, 100)
        Dim Lines As Object() = {UrCompanyAddress1, UrCompanyAddress2, UrCompanyAddress3, UrCompanyAddress4, UrCompanyAddress5, "Tel:  " & UrCompanyTelephone}
        e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 778, 20, AlignText)
        Dim y As Integer = 40
        For Each Line As Object In Lines
            ' A blank address line is skipped and takes no space, so the following lines move up
            ' 20 units. The Tel line always has text, so it always prints.
            If Not Line = Nothing Then
                e.Graphics.DrawString(Line, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, y, AlignText)
                y += 20
            End If
        Next
    End Sub

    ''' <summary>
    ''' Prints the filtered list across pages: ReloadPage True starts a job (header, query), False
    ''' goes on with the reader left open by the page before.
    ''' </summary>
    Private Sub PrnRMAList_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrnRMAList.PrintPage
        Dim Bold As New Font("Arial", 12, FontStyle.Bold), Body As New Font("Arial", 10, FontStyle.Regular)
        If ReloadPage = True Then
            PrintHeader(e, "RMA List")
            ' The filter name printed is the current combo text, which matches the FilterRMABy
            ' query run below.
            e.Graphics.DrawString("Filter: " & CmbBoxFilters.Text, Bold, Brushes.Black, 15, 165)
            e.Graphics.DrawString("RMA No", Bold, Brushes.Black, 15, 256)
            e.Graphics.DrawString("RMA Date", Bold, Brushes.Black, 95, 256)
            e.Graphics.DrawString("Description", Bold, Brushes.Black, 190, 256)
            e.Graphics.DrawString("Status", Bold, Brushes.Black, 460, 256)
            e.Graphics.DrawString("Customer Name", Bold, Brushes.Black, 620, 256)
            e.Graphics.DrawLine(Pens.Black, 10, 277, 820, 277)
            Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            Settings.Cmd = New OleDbCommand(FilterRMABy, Settings.Con)
            Settings.Con.Open()
            ' The reader stays open across pages. Later calls, with ReloadPage False, carry on
            ' from the row where the previous page stopped.
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        End If
        Do While Settings.Reader.Read
            e.Graphics.DrawString(Settings.Reader("RMA Number").ToString, Body, Brushes.Black, 15, RowLocation)
            e.Graphics.DrawString(String.Format("{0:d}", Settings.Reader("Accepted Date")), Body, Brushes.Black, 95, RowLocation)
            e.Graphics.DrawString(Settings.Reader("Overview").ToString, Body, Brushes.Black, 190, RowLocation)
            e.Graphics.DrawString(Settings.Reader("Status").ToString, Body, Brushes.Black, 460, RowLocation)
            e.Graphics.DrawString(Settings.Reader("Customer Company Name").ToString, Body, Brushes.Black, 620, RowLocation)
            ' Rows are 16 units apart, so page 1 holds 49 rows and later pages hold 65. For
            ' example, 120 rows print 49, 65 and then 6.
            RowLocation = RowLocation + 16
            Row = Row + 1
            Items = Items + 1
            ' Row counts the rows on the current page only, while Items keeps counting across all
            ' pages.
            If Row >= MaxRows Then
                ' Later pages have no header, so their rows start near the top.
                e.HasMorePages = True
                RowLocation = 20
                MaxRows = 65
                Row = 0
                ReloadPage = False
                PageNo = PageNo + 1
                e.Graphics.DrawString("Page " & PageNo, Bold, Brushes.Black, 375, 1080)
                ' Returning with HasMorePages True makes the print system call this handler again
                ' for the next page, with the reader still open.
                Return
            End If
        Loop
        ' Closing the connection also ends the reader, which was opened with CloseConnection.
        Settings.Con.Close()
        PageNo = PageNo + 1
        e.Graphics.DrawString("Page " & PageNo, Bold, Brushes.Black, 375, 1080)
        ' Back to the first-page values, so printing from the preview starts the job again.
        RowLocation = 280
        MaxRows = 49
        PageNo = 0
        Row = 0
        ReloadPage = True
    End Sub

    ''' <summary>
    ''' Prints the RMA shown: its details, the item, the customer's sale and the supplier's
    ''' purchase, then the notes, on one page.
    ''' </summary>
    Private Sub PrnRMA_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrnRMA.PrintPage
        ' Everything fits on one page because HasMorePages is never set, so anything past the
        ' page's height is lost.
        Dim Bold As New Font("Arial", 12, FontStyle.Bold), Body As New Font("Arial", 12, FontStyle.Regular)
        PrintHeader(e, "RMA Details")
        ' The tabs line the values up after the labels; Status needs two tabs because its label is
        ' shorter.
        e.Graphics.DrawString("RMA number:" & vbTab & LblRtnNo.Text, Body, Brushes.Black, 15, 160)
        e.Graphics.DrawString("RMA date:" & vbTab & LblRMADate.Text & "  " & LblRMATime.Text, Body, Brushes.Black, 15, 180)
        e.Graphics.DrawString("Status:" & vbTab & vbTab & CmbBoxStatus.Text, Body, Brushes.Black, 15, 200)
        e.Graphics.DrawString("Condition:" & vbTab & CmbBoxCondition.Text, Body, Brushes.Black, 15, 220)
        e.Graphics.DrawString("Ref number:" & vbTab & TxtYourRef.Text, Body, Brushes.Black, 15, 240)
        e.Graphics.DrawLine(Pens.Black, 10, 270, 820, 270)
        e.Graphics.DrawString("Description: " & vbTab & TxtShortDesc.Text, Bold, Brushes.Black, 15, 280)
        e.Graphics.DrawString("Item:" & vbTab & vbTab & TxtStkCode.Text & "  " & TxtDescription.Text, Body, Brushes.Black, 15, 310)
        e.Graphics.DrawString("Serial number:" & vbTab & TxtSerialNo.Text, Body, Brushes.Black, 15, 330)
        e.Graphics.DrawString("Customer", Bold, Brushes.Black, 15, 370)
        e.Graphics.DrawString(TxtCustCompName.Text & vbNewLine & TxtCustName.Text & vbNewLine & "Account: " & TxtCustAccno.Text & vbNewLine &
            "Invoice: " & TxtInvNo.Text & "  " & TxtInvDate.Text & vbNewLine & "Sold at: " & TxtSell.Text, Body, Brushes.Black, 15, 390)
        ' The supplier heading and the supplier RMA label are taken from the form's own captions,
        ' so the printout uses the same wording as the screen.
        e.Graphics.DrawString(TcRMADetails.TabPages.Item(2).Text, Bold, Brushes.Black, 420, 370)
        e.Graphics.DrawString(TxtSuppCompName.Text & vbNewLine & TxtSuppName.Text & vbNewLine & "Account: " & TxtSuppAccno.Text & vbNewLine &
            "PO: " & TxtPONo.Text & "  " & TxtPODate.Text & vbNewLine & LblRMANo.Text & " " & TxtSuppRMANo.Text, Body, Brushes.Black, 420, 390)
        ' Any warning in the info label is printed in red above the details.
        e.Graphics.DrawString(LblInfo.Text, Bold, Brushes.Red, 15, 500)
        e.Graphics.DrawString("RMA Details:", Bold, Brushes.Black, 15, 530)
        ' The details text wraps inside a 790 by 500 box starting at y 550, so text past y 1050 is
        ' cut off above the closing line at 1064.
        e.Graphics.DrawString(RTBDetails.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, New RectangleF(15, 550, 790, 500))
        e.Graphics.DrawLine(Pens.Black, 10, 1064, 790, 1064)
    End Sub

End Class

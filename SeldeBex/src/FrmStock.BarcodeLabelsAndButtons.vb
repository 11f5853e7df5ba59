' Handlers of the stock form for barcode label sheets, printer offsets, category and supplier
' lists, item button states, cost hiding and report options. Most database handlers share the
' form's Con, Cmd, Sql and Reader fields and reassign them before each use, so only one query can
' run at a time. The label sheet works from two kinds of state: the offset combo boxes, whose
' values BtnSaveOffset_Click writes to tbHouseKeeping and PrnLabels_PrintPage reads, and the forty
' ChkBoxPrnLbl boxes, which ChkBoxSelectAllNone sets together and which choose the cells to print.
' ResetButtonsToSave and ResetButtonsToNew switch the item buttons between editing mode and
' browsing mode.
#Region "Imports"

Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Text
Imports ADOX
Imports JRO
Imports SeldeBex.Settings
Imports System.Drawing.Printing
Imports System.Math

#End Region

Partial Public Class FrmStock
    Inherits System.Windows.Forms.Form

#Region "Supplier Change"
    ''' <summary>
    ''' Stores the label print offsets typed in the two margin combo boxes, but only while an item
    ''' with a barcode is shown, so that an offset is saved only after it can have been tried out on
    ''' a real label.
    ''' </summary>
    Private Sub BtnSaveOffset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSaveOffset.Click
        Dim StrSql As New StringBuilder
        Dim Query As New ArrayList()
        If TxtStockCode.Text = Nothing Then Exit Sub

        If TxtBarcode.Text = Nothing Then
            MsgBox("The item barcode number is empty." & vbCrLf & "You can not save the settings.")
            Exit Sub
        End If

        ' There is no WHERE clause, so the new margins are written to every row of tbHouseKeeping.
        ' The values are stored as the raw combo box text.
        StrSql.Append("UPDATE [tbHouseKeeping] SET [BCTopMargin]=?, [BCLeftMargin]=?")
        Query.Add(CmbBoxTopMargin.Text)
        Query.Add(CmbBoxLeftMargin.Text)
        Sql = StrSql.ToString()
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Cmd = New OleDbCommand(Sql, Con)
        ' OleDb binds ? placeholders by position and ignores the @P names, so the order of
        ' Query.Add calls must match the placeholder order: top margin first, then left margin.
        For Index As Integer = 0 To Query.Count - 1
            Cmd.Parameters.Add(New OleDbParameter("@P" & Index, Query(Index)))
        Next
        ' There is no Catch, so a failed update skips the success message and the exception
        ' reaches the caller once Finally has closed the connection.
        Try
            Con.Open()
            Cmd.ExecuteNonQuery()
            MsgBox("Printer offset settings saved.")
        Finally
            Con.Close()
        End Try
    End Sub
#End Region

#Region "Print Barcodes"
    ''' <summary>
    ''' Draws the same BarcodeBitmap once for each ticked label box on a 4-column by 10-row sheet.
    ''' Column x values are 60, 250, 440 and 630 (190 apart) and row y values run from 72 to 972
    ''' (100 apart), each shifted by the offsets. Box n goes to column (n-1) Mod 4 and row (n-1) \
    ''' 4. For example, box 14 gives column 1 and row 3, so it is drawn at x 250 and y 72 + 300 =
    ''' 372, plus the offsets. HasMorePages is never set, so each print job is one page.
    ''' </summary>
    Private Sub PrnLabels_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnLabels.PrintPage
        ' With Resume Next, a non-numeric margin text leaves that margin at 0 instead of stopping
        ' the print. A missing BarcodeBitmap makes each DrawImage fail silently, which gives a
        ' blank page.
        On Error Resume Next

        Dim TopMargin As Integer = CmbBoxTopMargin.Text
        Dim LeftMargin As Integer = CmbBoxLeftMargin.Text

        If ChkBoxPrnLbl1.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 60 + LeftMargin, 72 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl2.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 250 + LeftMargin, 72 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl3.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 440 + LeftMargin, 72 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl4.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 630 + LeftMargin, 72 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl5.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 60 + LeftMargin, 172 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl6.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 250 + LeftMargin, 172 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl7.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 440 + LeftMargin, 172 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl8.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 630 + LeftMargin, 172 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl9.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 60 + LeftMargin, 272 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl10.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 250 + LeftMargin, 272 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl11.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 440 + LeftMargin, 272 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl12.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 630 + LeftMargin, 272 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl13.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 60 + LeftMargin, 372 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl14.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 250 + LeftMargin, 372 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl15.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 440 + LeftMargin, 372 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl16.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 630 + LeftMargin, 372 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl17.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 60 + LeftMargin, 472 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl18.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 250 + LeftMargin, 472 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl19.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 440 + LeftMargin, 472 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl20.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 630 + LeftMargin, 472 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl21.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 60 + LeftMargin, 572 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl22.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 250 + LeftMargin, 572 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl23.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 440 + LeftMargin, 572 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl24.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 630 + LeftMargin, 572 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl25.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 60 + LeftMargin, 672 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl26.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 250 + LeftMargin, 672 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl27.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 440 + LeftMargin, 672 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl28.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 630 + LeftMargin, 672 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl29.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 60 + LeftMargin, 772 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl30.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 250 + LeftMargin, 772 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl31.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 440 + LeftMargin, 772 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl32.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 630 + LeftMargin, 772 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl33.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 60 + LeftMargin, 872 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl34.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 250 + LeftMargin, 872 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl35.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 440 + LeftMargin, 872 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl36.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 630 + LeftMargin, 872 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl37.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 60 + LeftMargin, 972 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl38.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 250 + LeftMargin, 972 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl39.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 440 + LeftMargin, 972 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If

        If ChkBoxPrnLbl40.Checked = True Then
            e.Graphics.DrawImage(BarcodeBitmap, 630 + LeftMargin, 972 + TopMargin, BarcodeBitmap.Width, BarcodeBitmap.Height)
        End If
    End Sub
#End Region

#Region "All None"
    ''' <summary>
    ''' Copies the master box state to all forty label boxes, so the master gives all-or-nothing and
    ''' single boxes can then be changed by hand. Each assignment raises that box's own
    ''' CheckedChanged event.
    ''' </summary>
    Private Sub ChkBoxSelectAllNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxSelectAllNone.CheckedChanged
        If ChkBoxSelectAllNone.Checked = True Then
            ChkBoxPrnLbl1.Checked = True
            ChkBoxPrnLbl2.Checked = True
            ChkBoxPrnLbl3.Checked = True
            ChkBoxPrnLbl4.Checked = True
            ChkBoxPrnLbl5.Checked = True
            ChkBoxPrnLbl6.Checked = True
            ChkBoxPrnLbl7.Checked = True
            ChkBoxPrnLbl8.Checked = True
            ChkBoxPrnLbl9.Checked = True
            ChkBoxPrnLbl10.Checked = True
            ChkBoxPrnLbl11.Checked = True
            ChkBoxPrnLbl12.Checked = True
            ChkBoxPrnLbl13.Checked = True
            ChkBoxPrnLbl14.Checked = True
            ChkBoxPrnLbl15.Checked = True
            ChkBoxPrnLbl16.Checked = True
            ChkBoxPrnLbl17.Checked = True
            ChkBoxPrnLbl18.Checked = True
            ChkBoxPrnLbl19.Checked = True
            ChkBoxPrnLbl20.Checked = True
            ChkBoxPrnLbl21.Checked = True
            ChkBoxPrnLbl22.Checked = True
            ChkBoxPrnLbl23.Checked = True
            ChkBoxPrnLbl24.Checked = True
            ChkBoxPrnLbl25.Checked = True
            ChkBoxPrnLbl26.Checked = True
            ChkBoxPrnLbl27.Checked = True
            ChkBoxPrnLbl28.Checked = True
            ChkBoxPrnLbl29.Checked = True
            ChkBoxPrnLbl30.Checked = True
            ChkBoxPrnLbl31.Checked = True
            ChkBoxPrnLbl32.Checked = True
            ChkBoxPrnLbl33.Checked = True
            ChkBoxPrnLbl34.Checked = True
            ChkBoxPrnLbl35.Checked = True
            ChkBoxPrnLbl36.Checked = True
            ChkBoxPrnLbl37.Checked = True
            ChkBoxPrnLbl38.Checked = True
            ChkBoxPrnLbl39.Checked = True
            ChkBoxPrnLbl40.Checked = True

        Else
            ChkBoxPrnLbl1.Checked = False
            ChkBoxPrnLbl2.Checked = False
            ChkBoxPrnLbl3.Checked = False
            ChkBoxPrnLbl4.Checked = False
            ChkBoxPrnLbl5.Checked = False
            ChkBoxPrnLbl6.Checked = False
            ChkBoxPrnLbl7.Checked = False
            ChkBoxPrnLbl8.Checked = False
            ChkBoxPrnLbl9.Checked = False
            ChkBoxPrnLbl10.Checked = False
            ChkBoxPrnLbl11.Checked = False
            ChkBoxPrnLbl12.Checked = False
            ChkBoxPrnLbl13.Checked = False
            ChkBoxPrnLbl14.Checked = False
            ChkBoxPrnLbl15.Checked = False
            ChkBoxPrnLbl16.Checked = False
            ChkBoxPrnLbl17.Checked = False
            ChkBoxPrnLbl18.Checked = False
            ChkBoxPrnLbl19.Checked = False
            ChkBoxPrnLbl20.Checked = False
            ChkBoxPrnLbl21.Checked = False
            ChkBoxPrnLbl22.Checked = False
            ChkBoxPrnLbl23.Checked = False
            ChkBoxPrnLbl24.Checked = False
            ChkBoxPrnLbl25.Checked = False
            ChkBoxPrnLbl26.Checked = False
            ChkBoxPrnLbl27.Checked = False
            ChkBoxPrnLbl28.Checked = False
            ChkBoxPrnLbl29.Checked = False
            ChkBoxPrnLbl30.Checked = False
            ChkBoxPrnLbl31.Checked = False
            ChkBoxPrnLbl32.Checked = False
            ChkBoxPrnLbl33.Checked = False
            ChkBoxPrnLbl34.Checked = False
            ChkBoxPrnLbl35.Checked = False
            ChkBoxPrnLbl36.Checked = False
            ChkBoxPrnLbl37.Checked = False
            ChkBoxPrnLbl38.Checked = False
            ChkBoxPrnLbl39.Checked = False
            ChkBoxPrnLbl40.Checked = False
        End If
    End Sub
#End Region

#Region "Load Suppliers"
    ''' <summary>
    ''' Fills the supplier combo box only once. Any existing item makes it return at once, so a new
    ''' supplier shows up only after the list is cleared elsewhere. It reuses the shared Con, which
    ''' must already hold a connection string.
    ''' </summary>
    Public Sub Load_Supplier()
        Dim Supplier As String = Nothing
        If Me.CmbBoxSuppliers.Items.Count >= 1 Then Exit Sub
        CmbBoxSuppliers.Items.Clear()
        Sql = "SELECT [Company Name] " & _
              "FROM [tbContacts] " & _
              "WHERE [Contact Type]='SUPPLIER'" & _
              "ORDER BY [Company Name] Asc"
        Cmd = New OleDbCommand(Sql, Con)

        Con.Open()
        ' "All suppliers" is added before the query results, so it is always index 0 and the
        ' suppliers follow in alphabetical order.
        CmbBoxSuppliers.Items.Add("All suppliers")
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Do While Reader.Read = True
            ' The query returns one column, so after this loop Supplier holds the company name.
            ' With more columns only the last one would be kept.
            For col As Integer = 0 To Reader.FieldCount - 1
                Supplier = Reader.Item(col).ToString
            Next
            Me.CmbBoxSuppliers.Items.Add(Supplier)
        Loop

        ' CloseConnection would also close Con when the reader closes, but the reader is never
        ' closed here, so Con is closed directly.
        Con.Close()
    End Sub
#End Region

#Region "PrintStockList"
    ''' <summary>
    ''' Blocks the stock list printout for users whose Restrictions string contains the letter F. An
    ''' empty string means no restrictions. The current filter query, the visible row count, the
    ''' filter text and the category label are handed on before the print form opens.
    ''' </summary>
    Private Sub BtnPrnStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrnStock.Click
        If Restrictions = "" Then
        Else
            Dim I As Char
            For Each I In Restrictions
                If I = "F" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", vbInformation, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        FrmPrintStock.FilterStockBy = FilterStockBy
        ' The count comes from the grid's currency manager, so it is the number of rows the grid
        ' currently shows under any active filter, not the size of the table.
        FrmPrintStock.ItemCount = DtgStockList.BindingContext(DtgStockList.DataSource, DtgStockList.DataMember).Count
        FrmPrintStock.Filter = CmbBoxFilters.Text
        FrmPrintStock.Category = LblCategory.Text

        Dim NewPrnStock As FrmPrintStock = New FrmPrintStock
        NewPrnStock.StockForm = Me
        NewPrnStock.Show(Me)
    End Sub
#End Region

#Region "Show Item Specs"
    ''' <summary>
    ''' Shows the first Details row from tbspecs for the current ItemIdNo. ItemIdNo is joined into
    ''' the SQL as a number. If no row is found or any step fails (Resume Next), RTBItemSpecs keeps
    ''' its earlier text instead of being cleared.
    ''' </summary>
    Public Sub Load_ProdDesc()
        On Error Resume Next
        Sql = "SELECT [Details] " & _
              "FROM [tbspecs] " & _
              "WHERE [ProdDesc_id]=" & ItemIdNo & ""
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        If Reader.Read Then
            RTBItemSpecs.Text = Reader.Item("details").ToString
        End If
        ' Because the reader was opened with CloseConnection, closing it here also closes Con.
        Reader.Close()
    End Sub
#End Region

#Region "Reset Screen"
    ''' <summary>
    ''' Returns the stock tab to its unfiltered state. It resets the loaded flag, empties DTStock
    ''' and restores the query for all products by description before Load_Datagrid runs.
    ''' </summary>
    Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        DTStockLoaded = "NO"
        DTStock.Clear()
        FilterStockBy = "SELECT [Id], [Stock Code], [Description], [Cost], [Sell], [Sell2], [Sell3], [In Stock], [VAT Rate] " & _
                        "FROM tbProdDesc " & _
                        "ORDER BY [Description] Asc"

        TvCategories.CollapseAll()
        TvCategories.CollapseAll()
        TvCategories.Refresh()

        Load_Datagrid()
        CmbBoxFilters.SelectedIndex = 0
        CmbBoxSuppliers.Text = "All suppliers"
        LblCategory.Text = "All products in description order"
        ' Quick hide runs before the stock code view because both set LblTaxType and the inc-VAT
        ' labels. When both are ticked, the stock code view has the last word.
        If ChkBoxQuickHide.Checked = True Then QuickHideCostPrice()
        If ChkBoxItemCode.Checked = True Then ViewItemsStockCode()

        ' The "c" format uses the current culture's currency, so these labels show a zero amount
        ' in that style.
        LblCost1Inc.Text = String.Format("{0:c}", 0)
        LblSell1Inc.Text = String.Format("{0:c}", 0)
        LblSell2Inc.Text = String.Format("{0:c}", 0)
        LblSell3Inc.Text = String.Format("{0:c}", 0)

        TxtSearchCode.Text = Nothing
        TxtSearchDesc.Text = Nothing
    End Sub
#End Region

#Region "Add Categories"
    ''' <summary>
    ''' Deletes the selected category by matching its tree FullPath against Description, so the
    ''' stored descriptions must be the full backslash-separated paths. With no node selected, the
    ''' prompt line fails under Resume Next and leaves Answer at 0, so the No branch shows the error
    ''' and exits.
    ''' </summary>
    Private Sub BtnDeleteCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteCat.Click
        On Error Resume Next
        Dim Answer As MsgBoxResult = MsgBox("Delete Category " & TvCategories.SelectedNode.FullPath & "?", MsgBoxStyle.YesNo)
        If Answer <> MsgBoxResult.Yes Then
            If Err.Number <> 0 Then MsgBox(Err.Description)
            Exit Sub
        Else
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Sql = "DELETE FROM [tbCategories] " & _
                  "WHERE Description=?"
            Cmd = New OleDbCommand(Sql, Con)
            Cmd.Parameters.Add(New OleDbParameter("@Description", TvCategories.SelectedNode.FullPath))
            Con.Open()
            Cmd.ExecuteNonQuery()
            ' Errors from opening the connection or deleting are shown here, but the connection is
            ' still closed and the tree reloaded, so the tree always shows what the database
            ' holds.
            If Err.Number <> 0 Then MsgBox(Err.Description)
            Con.Close()
            Load_TreeView()
        End If
    End Sub

    ''' <summary>
    ''' Adds a category when Enter is released in the text box. The local Con hides the shared
    ''' field, so this insert never disturbs a connection held by other handlers.
    ''' </summary>
    Private Sub TxtAddCategory_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAddCategory.KeyUp
        Dim Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)

        If e.KeyCode = Keys.Enter Then
            If TxtAddCategory.Text = Nothing Then
                MsgBox("Empty category box not allowed")
                Exit Sub
            Else
                Sql = "INSERT INTO [tbCategories] ([Description]) " & _
                      "VALUES (?)"


                Cmd = New OleDbCommand(Sql, Con)
                ' The text is changed before it is stored: "/" becomes "\" (the TreeView default
                ' path separator, so the name nests), "'" becomes "`", and the result is
                ' upper-cased. For example, "Tools/Hand's" is stored as "TOOLS\HAND`S".
                Cmd.Parameters.Add(New OleDbParameter("@Description", UCase(Replace(Replace(TxtAddCategory.Text, "/", "\"), "'", "`"))))
                Try
                    Con.Open()
                    Cmd.ExecuteNonQuery()
                Finally
                    Con.Close()
                End Try
                ' The tree is reloaded only after a successful insert. If the insert throws, the
                ' text box keeps the entry so it can be corrected.
                Load_TreeView()
                TxtAddCategory.Text = Nothing
            End If
        End If
    End Sub
#End Region

#Region "New Item"
    ''' <summary>
    ''' Puts the form into editing mode for a blank item. Buttons are switched first, then fields,
    ''' links and the barcode image are cleared, and the details tab (index 1) opens with the cursor
    ''' in the now-enabled stock code box. VAT defaults to the first rate and 3-decimal pricing is
    ''' turned off.
    ''' </summary>
    Private Sub BtnNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNewItem.Click
        ResetButtonsToSave()
        ClearItemInfo()
        Call EnableEdit()
        ClearLinkedItems()
        PicBoxBarcode.Image = Nothing
        TxtStockCode.Enabled = True
        TcStock.SelectedIndex = 1
        TxtStockCode.Focus()
        CmbBoxVAT.SelectedIndex = 0
        ChkBox3DP.Checked = False
    End Sub
#End Region

#Region "Cancel"
    ''' <summary>
    ''' Leaves editing mode. If no stock code was entered, the form is cleared and locked again. If
    ''' there is a stock code, the field values are left as they are and only the buttons return to
    ''' browsing mode.
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        ResetButtonsToNew()
        If TxtStockCode.Text = Nothing Then
            ClearItemInfo()
            Call DisableEdit()
        Else
            ResetButtonsToNew()
        End If
    End Sub

    ''' <summary>
    ''' Editing mode: only Save and Cancel are available, so a new item cannot be started, printed
    ''' or deleted while changes are pending.
    ''' </summary>
    Sub ResetButtonsToSave()
        BtnNewItem.Enabled = False
        BtnSave.Enabled = True
        BtnCancel.Enabled = True
        BtnPrnItem.Enabled = False
        BtnDelItem.Enabled = False
    End Sub

    ''' <summary>
    ''' Browsing mode: Print and Delete are enabled only when a stock code is present, because both
    ''' act on the item that is shown.
    ''' </summary>
    Sub ResetButtonsToNew()
        BtnSave.Enabled = False
        BtnCancel.Enabled = False

        If TxtStockCode.Text = Nothing Then
            BtnPrnItem.Enabled = False
            BtnDelItem.Enabled = False
        Else
            BtnPrnItem.Enabled = True
            BtnDelItem.Enabled = True
        End If
        BtnNewItem.Enabled = True
    End Sub

#End Region

#Region "Add/Delete Buttons"
    Private Sub BtnAddCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddCat.Click
        Dim NewCat As FrmAddCategory = New FrmAddCategory
        NewCat.Show()
    End Sub

    Private Sub BtnAddMan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddMan.Click
        Dim NewMan As FrmAddManufacturer = New FrmAddManufacturer
        NewMan.Show()
    End Sub

    ''' <summary>
    ''' Find-and-replace on the item specs, allowed only when specs text exists and BrowsePos is
    ''' True. A cancelled or empty find box leaves the text unchanged, because Replace returns the
    ''' input when the search string is empty. Matching is case-sensitive by default. Any
    ''' replacement marks the item as edited.
    ''' </summary>
    Private Sub BtnReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReplaceText.Click
        If RTBItemSpecs.Text = Nothing Or BrowsePos = False Then Exit Sub
        Dim Txt2BFind As Object
        Dim ReplaceText As Object
        Txt2BFind = InputBox("Text to find", "Find and replace text")
        ReplaceText = InputBox("Replacement text (or leave blank to delete text)", "Find and replace text")
        RTBItemSpecs.Text = Replace(RTBItemSpecs.Text, Txt2BFind, ReplaceText).ToString
        ResetButtonsToSave()
    End Sub
#End Region

#Region "Leaving ComboBox"
    ''' <summary>
    ''' Clicking the weight box puts the form into editing mode, so Save is available before the
    ''' weight changes.
    ''' </summary>
    Private Sub CmbBoxWeight_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TxtWeight.MouseDown
        ResetButtonsToSave()
    End Sub
#End Region

#Region "Price Update"
    ''' <summary>
    ''' Opens the price update form, then sets its three check box captions from the current price
    ''' band labels, so the band names match this form.
    ''' </summary>
    Private Sub BtnUpdatePrices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdatePrices.Click
        Dim NewUpPrice As FrmUpdatePrices = New FrmUpdatePrices
        NewUpPrice.Show()
        NewUpPrice.ChkBoxSell1.Text = "Update " & LblBand1.Text
        NewUpPrice.ChkBoxSell2.Text = "Update " & LblBand2.Text
        NewUpPrice.ChkBoxSell3.Text = "Update " & LblBand3.Text
    End Sub
#End Region

#Region "Treeview functions"
    ''' <summary>
    ''' TreeViewState records the last action: 0 means collapsed and 1 means expanded. Any value
    ''' other than 0 is treated as expanded, so the next click collapses the tree.
    ''' </summary>
    Private Sub BtnAutoTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutoTree.Click
        If TreeViewState = 0 Then
            TvCategories.ExpandAll()
            TreeViewState = 1
        Else
            TvCategories.CollapseAll()
            TreeViewState = 0
        End If
    End Sub
#End Region

#Region "Quick Hide"
    Private Sub ChkBoxQuickHide_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxQuickHide.CheckedChanged
        QuickHideCostPrice()
    End Sub

    ''' <summary>
    ''' Hides cost and margin figures. The cost input boxes stay in place but are recoloured
    ''' PaleGoldenrod, while labels and the grid's Cost column are hidden. ChkBoxItemCode is hidden
    ''' while this is on, and ViewItemsStockCode does the same in reverse, so only one of the two
    ''' views can be switched on at a time. The grid must have a "Cost" column, or the lookup fails.
    ''' </summary>
    Public Sub QuickHideCostPrice()
        If ChkBoxQuickHide.Checked = True Then
            ChkBoxItemCode.Visible = False
            CmbBoxSupp.ForeColor = Color.PaleGoldenrod
            TxtCost.ForeColor = Color.PaleGoldenrod
            TxtCostInc.ForeColor = Color.PaleGoldenrod
            LblCost1Inc.Visible = False
            LblTaxType.Visible = False
            DtgStockList.Columns.Item("Cost").Visible = False
            LblSell1Inc.Visible = False
            LblSell2Inc.Visible = False
            LblSell3Inc.Visible = False
            LblCostNet.Visible = False
            LblAvCostPrice.Visible = False
            LblRtnNet.Visible = False
            LblAvRtnPrice.Visible = False


        Else
            ChkBoxItemCode.Visible = True
            CmbBoxSupp.ForeColor = Color.Black
            TxtCost.ForeColor = Color.Black
            TxtCostInc.ForeColor = Color.Black
            LblCost1Inc.Visible = True
            LblTaxType.Visible = True
            DtgStockList.Columns.Item("Cost").Visible = True
            LblSell1Inc.Visible = True
            LblSell2Inc.Visible = True
            LblSell3Inc.Visible = True
            LblCostNet.Visible = True
            LblAvCostPrice.Visible = True
            LblRtnNet.Visible = True
            LblAvRtnPrice.Visible = True

        End If
    End Sub

#End Region

#Region "View Stock Code"
    Private Sub ChkBoxItemCode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxItemCode.CheckedChanged
        ViewItemsStockCode()
    End Sub

    ''' <summary>
    ''' Shows the Stock Code column and hides the tax and inc-VAT price labels, hiding the
    ''' quick-hide box meanwhile. Unticking shows those labels again even if quick hide hid them,
    ''' which is why each view hides the other's check box.
    ''' </summary>
    Public Sub ViewItemsStockCode()
        If ChkBoxItemCode.Checked = True Then
            ChkBoxQuickHide.Visible = False
            DtgStockList.Columns.Item("Stock Code").Visible = True
            LblTaxType.Visible = False
            LblCost1Inc.Visible = False
            LblSell1Inc.Visible = False
            LblSell2Inc.Visible = False
            LblSell3Inc.Visible = False
        Else
            ChkBoxQuickHide.Visible = True
            DtgStockList.Columns.Item("Stock Code").Visible = False
            LblTaxType.Visible = True
            LblCost1Inc.Visible = True
            LblSell1Inc.Visible = True
            LblSell2Inc.Visible = True
            LblSell3Inc.Visible = True
        End If
    End Sub
#End Region

#Region "Reports - Tick Date Box"
    ''' <summary>
    ''' The from and to calendars are usable only while the date box is ticked, so report dates
    ''' apply only when the user asks for a date range.
    ''' </summary>
    Private Sub ChkBoxDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxDate.CheckedChanged
        If ChkBoxDate.Checked = True Then
            MonCalRepFromDate.Enabled = True
            MonCalRepToDate.Enabled = True
        Else
            MonCalRepFromDate.Enabled = False
            MonCalRepToDate.Enabled = False
        End If
    End Sub
#End Region

End Class

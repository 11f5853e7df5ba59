' Prints a one-page item statistics sheet and refreshes the stock grid from the filter combo, the
' supplier combo and two search boxes. The print handler draws a letterhead from the company
' settings, then the item fields and the statistics labels already shown on the form, so those
' labels must be filled before printing starts. The filter, supplier and search handlers each
' write a SELECT into the shared FilterStockBy. They then either call Load_Datagrid, or fill a new
' DataTable through a Jet OLE DB adapter, bind it to DtgStockList and update the item count.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Windows.Forms.DataGridTableStyle
Imports System.Math

Partial Public Class FrmStock
    Inherits System.Windows.Forms.Form

#Region " Controls "

#End Region

#Region " Variables and constants "

#End Region

#Region " Printing "

    ''' <summary>
    ''' Draws everything at fixed page coordinates and never sets HasMorePages, so the output is
    ''' always a single page. Items appear on the page by their y value, not by their order here:
    ''' the filter line at y 250 prints above the separator at 270, which is above the description
    ''' at 300.
    ''' </summary>
    Private Sub PrnItemStats_PrintPage(ByVal sender As Object, _
    ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnItemStats.PrintPage
        ' Do we have a company logo to print?
        On Error Resume Next
        ' Under On Error Resume Next, a logo that fails to load or draw is simply skipped and the
        ' rest of the page still prints.
        Load_CompanyLogo()
        e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)
        ' Restores normal error handling, so a failure in any of the text drawing below is raised
        ' instead of being silently skipped.
        On Error GoTo 0

        e.Graphics.DrawString("Item Stats", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 320, 100)

        ' The company block is drawn at x 778 with the AlignText format, one line every 20 units
        ' down from y 20.
        e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 778, 20, AlignText)
        e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 40, AlignText)
        e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 60, AlignText)
        e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 80, AlignText)
        e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 100, AlignText)
        ' If UrCompanyAddress4 is empty use the space for UrCompanyAddress5
        If UrCompanyAddress4 = Nothing Then
            ' In VB a string compared to Nothing with = is also true for "", so an empty fourth
            ' address line lets Address5 move up to y 100; otherwise Address5 goes at y 120.
            e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 100, AlignText)
        Else
            e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 120, AlignText)
        End If

        ' Telephone, fax, company number and VAT number have fixed y positions (150, 170, 200,
        ' 220), so a missing fax leaves a gap rather than moving the lines below it up.
        e.Graphics.DrawString("Tel:  " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 150, AlignText)
        If Not UrCompanyFax = Nothing Then
            e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 170, AlignText)
        End If

        'if not equals add
        If UrCompanyNumber <> Nothing Then
            e.Graphics.DrawString("Comp No: " & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 200, AlignText)
        End If

        If UrCompanyVATNumber <> Nothing Then
            e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 220, AlignText)
        End If

        e.Graphics.DrawLine(Pens.Black, 10, 270, 820, 270)

        e.Graphics.DrawString("Item description = " & TxtItemDesc.Text & ".", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 300)
        If ChkBoxDate.Checked = True Then
            ' The default format is dd/MM/yyyy, and the checks below overwrite it. The From date
            ' uses its calendar's selection Start and the To date uses its selection End. A
            ' Country value that matches none of the exact strings keeps the default format.
            Dim frmDate As Object = Format(MonCalRepFromDate.SelectionRange.Start, "dd/MM/yyyy")
            Dim toDate As Object = Format(MonCalRepToDate.SelectionRange.End, "dd/MM/yyyy")
            '/// if the country is set to United States ($) or Canadian ($) the date format is MM/dd/yyyy
            If Country = "United States ($)" Or Country = "Canadian ($)" Then
                frmDate = Format(MonCalRepFromDate.SelectionRange.Start, "MM/dd/yyyy")
                toDate = Format(MonCalRepToDate.SelectionRange.End, "MM/dd/yyyy")
            End If
            '/// if the country is set to Europe (€) the date format is dd-MM-yyyy
            If Country = "Europe (€)" Then
                frmDate = Format(MonCalRepFromDate.SelectionRange.Start, "dd-MM-yyyy")
                toDate = Format(MonCalRepToDate.SelectionRange.End, "dd-MM-yyyy")
            End If
            ' if the country is set to Australian ($) or New Zealand ($) the date format is d/MM/yyyy
            If Country = "Australian ($)" Or Country = "New Zealand ($)" Then
                ' For these two countries d/MM/yyyy prints the day without a leading zero, while
                ' the month keeps its zero.
                frmDate = Format(MonCalRepFromDate.SelectionRange.Start, "d/MM/yyyy")
                toDate = Format(MonCalRepToDate.SelectionRange.End, "d/MM/yyyy")
            End If
            e.Graphics.DrawString("Filtered dates = " & frmDate & " to " & toDate & ".", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 250)
        Else
            e.Graphics.DrawString("Standard statistics for this item.", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 250)
        End If
        e.Graphics.DrawString("Stock code = " & TxtStockCode.Text & ".", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 320)
        e.Graphics.DrawString("In stock = " & TxtInStock.Text & ".", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 340)

        ' Each figure is copied from the text of a label on the form, so the page shows whatever
        ' the statistics labels hold when printing runs.
        e.Graphics.DrawString("Invoice Statistics:", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 180, 440)
        ' Shorter captions get two Chr(9) tabs and longer ones get one, so the dash and the values
        ' line up in a column. Changing a caption may mean changing its tab count.
        e.Graphics.DrawString("Item Sold Count " & Chr(9) & Chr(9) & "   - " & Chr(9) & LblSoldCnt.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 180, 460)
        e.Graphics.DrawString("Item Net Total " & Chr(9) & Chr(9) & "   - " & Chr(9) & LblSoldNet.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 180, 480)
        e.Graphics.DrawString("Last Invoice No. " & Chr(9) & Chr(9) & "   - " & Chr(9) & LblLastInv.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 180, 500)
        e.Graphics.DrawString("Average Sell Price " & Chr(9) & "   - " & Chr(9) & LblAvSellPrice.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 180, 520)

        e.Graphics.DrawString("PO Statistics:", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 180, 560)
        e.Graphics.DrawString("Item Bought Count " & Chr(9) & "   - " & Chr(9) & LblCostCnt.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 180, 580)
        e.Graphics.DrawString("Item Net Total " & Chr(9) & Chr(9) & "   - " & Chr(9) & LblCostNet.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 180, 600)
        e.Graphics.DrawString("Last PO No. " & Chr(9) & Chr(9) & "   - " & Chr(9) & LblLastPO.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 180, 620)
        e.Graphics.DrawString("Average Cost Price " & Chr(9) & "   - " & Chr(9) & LblAvCostPrice.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 180, 640)

        e.Graphics.DrawString("RMA Statistics:", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 180, 680)
        e.Graphics.DrawString("Item Returned Count " & Chr(9) & "   - " & Chr(9) & LblRtnCnt.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 180, 700)
        e.Graphics.DrawString("Item Cost Net Total " & Chr(9) & "   - " & Chr(9) & LblRtnNet.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 180, 720)
        e.Graphics.DrawString("Last RMA No. " & Chr(9) & Chr(9) & "   - " & Chr(9) & LblLastRMA.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 180, 740)
        ' This caption is long enough that no tab comes before the dash.
        e.Graphics.DrawString("Average Cost Return Price " & " - " & Chr(9) & LblAvRtnPrice.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 180, 760)

        Dim Line1 As String = "The above statistics were calculated using the sales, purchases and RMA figures stored"
        Dim Line2 As String = "in your SeldeBex database."
        e.Graphics.DrawString(Line1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 870)
        e.Graphics.DrawString(Line2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 890)

        ' TaxBand1Name is inserted so the note names the tax the printed prices leave out.
        e.Graphics.DrawString("Above prices exclude " & TaxBand1Name & ".", New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 930)

        ' Date.Today is joined to the string using the current culture's short date format, not
        ' the Country-based format used for the filter dates.
        e.Graphics.DrawString("Printed on " & Date.Today & ".", New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 1000)

        ' Three one-unit lines drawn next to each other make one thicker rule above the closing
        ' text.
        e.Graphics.DrawLine(Pens.Black, 10, 1064, 790, 1064)
        e.Graphics.DrawLine(Pens.Black, 10, 1065, 790, 1065)
        e.Graphics.DrawLine(Pens.Black, 10, 1066, 790, 1066)
        e.Graphics.DrawString("Thank you", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 365, 1080)
    End Sub

#End Region

#Region " Combo and List boxes "

    ''' <summary>
    ''' Applies the chosen stock filter. Every case except 0 builds its SQL here and runs it inline
    ''' below.
    ''' </summary>
    Private Sub CmbBoxFilters_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxFilters.SelectedIndexChanged
        ' "{0:c}" with 0 shows zero in the current culture's currency format, which resets the
        ' four price labels.
        LblCost1Inc.Text = String.Format("{0:c}", 0).ToString
        LblSell1Inc.Text = String.Format("{0:c}", 0).ToString
        LblSell2Inc.Text = String.Format("{0:c}", 0).ToString
        LblSell3Inc.Text = String.Format("{0:c}", 0).ToString
        ' The search boxes are cleared before the filter is applied: clearing a box that held text
        ' runs its TextChanged search, which would otherwise replace the filtered list.
        TxtSearchCode.Text = Nothing
        TxtSearchDesc.Text = Nothing

        TvCategories.CollapseAll()
        TvCategories.CollapseAll()
        TvCategories.Refresh()

        ' SelectedIndex -1 (no selection) matches no case, so execution falls through and the
        ' previous FilterStockBy query runs again.
        Select Case CmbBoxFilters.SelectedIndex
            ' Case 0 hands the whole reload to Load_Datagrid and returns, so it skips the inline
            ' fill and is the only case that sets LblCategory.
            Case Is = 0
                FilterStockBy = "SELECT [Id], [Stock Code], [Description], [Cost], [Sell], [Sell2], [Sell3], [In Stock], [VAT Rate] FROM tbProdDesc ORDER BY [Description] Asc"
                LblCategory.Text = "All products in description order"
                Load_Datagrid()
                Exit Sub
            Case Is = 1
                Dim BarCode
                ' InputBox returns "" when cancelled or left blank. That equals Nothing in the
                ' check below, so the handler exits before any query runs and the grid is
                ' unchanged. Replace doubles each single quote, so a code such as AB'1 becomes the
                ' literal 'AB''1'.
                BarCode = InputBox("Bar code", "Filter by bar code")
                FilterStockBy = "SELECT [Id], [Stock Code], [Description], [Cost], [Sell], [Sell2], [Sell3], [In Stock], [VAT Rate] FROM tbProdDesc WHERE [Bar Code]='" & Replace(BarCode, "'", "''") & "' ORDER BY [Description] Asc"
                If BarCode = Nothing Then Exit Sub
            Case Is = 2
                Dim ItemCode
                ItemCode = InputBox("Item code", "Filter by item code")
                FilterStockBy = "SELECT [Id], [Stock Code], [Description], [Cost], [Sell], [Sell2], [Sell3], [In Stock], [VAT Rate] FROM tbProdDesc WHERE [Stock Code]='" & Replace(ItemCode, "'", "''") & "' ORDER BY [Description] Asc"
                If ItemCode = Nothing Then Exit Sub
            Case Is = 3
                FilterStockBy = "SELECT [Id], [Stock Code], [Description], [Cost], [Sell], [Sell2], [Sell3], [In Stock], [VAT Rate] FROM tbProdDesc WHERE [In Stock]>=1 ORDER BY [Description] Asc"
            Case Is = 4
                FilterStockBy = "SELECT [Id], [Stock Code], [Description], [Cost], [Sell], [Sell2], [Sell3], [In Stock], [VAT Rate] FROM tbProdDesc WHERE [In Stock]<=0 ORDER BY [Description] Asc"
            Case Is = 5
                ' Jet stores Yes/No True as -1, so this lists discontinued items.
                FilterStockBy = "SELECT [Id], [Stock Code], [Description], [Cost], [Sell], [Sell2], [Sell3], [In Stock], [VAT Rate] FROM tbProdDesc WHERE [Discontinued]=-1 ORDER BY [Description] Asc"
            Case Is = 6
                ' A Null Link ID 1 does not satisfy <>'', so only rows with a non-empty link value
                ' are listed.
                FilterStockBy = "SELECT [Id], [Stock Code], [Description], [Cost], [Sell], [Sell2], [Sell3], [In Stock], [VAT Rate] FROM tbProdDesc WHERE [Link ID 1]<>'' ORDER BY [Description] Asc"
            Case Is = 7
                ' Reorder list: a stock-controlled, not discontinued item with In Stock 3 and
                ' Reorder Level 5 is included; the same item with In Stock 6 is not.
                FilterStockBy = "SELECT [Id], [Stock Code], [Description], [Cost], [Sell], [Sell2], [Sell3], [In Stock], [VAT Rate] FROM tbProdDesc WHERE [In Stock]<=[Reorder Level] AND [Stock Controlled]=-1 AND [Discontinued]=0 ORDER BY [Description] Asc"
            Case Is = 8
                FilterStockBy = "SELECT [Id], [Stock Code], [Description], [Cost], [Sell], [Sell2], [Sell3], [In Stock], [VAT Rate] FROM tbProdDesc WHERE [Special Offer]=-1 ORDER BY [Description] Asc"
        End Select

        On Error GoTo 0
        Dim StockTableStyle As New System.Windows.Forms.DataGridTableStyle()

        Dim CurrentDataTable As New DataTable
        Dim AccessConnection As String
        ' Connects with the Jet 4.0 OLE DB provider to the database file path held in
        ' Settings.Database.
        AccessConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Settings.Database
        Dim StoredDBConnection As New OleDbConnection

        StoredDBConnection.ConnectionString = AccessConnection
        Dim DataRetrieve As New OleDbDataAdapter("" & FilterStockBy & "", StoredDBConnection)
        ' Fill opens the closed connection itself and closes it again afterwards.
        DataRetrieve.Fill(CurrentDataTable)
        ' Each run binds a new DataTable, which replaces the earlier result set as the grid's
        ' source.
        Me.DtgStockList.DataSource = CurrentDataTable
        LblCachedDB.Visible = False
        ' The count is read from the grid after binding, so it matches the new result set; the
        ' number is converted to text when assigned.
        LblItemCount.Text = DtgStockList.Rows.Count
    End Sub

#End Region

#Region " Supplier filtering "

    ''' <summary>
    ''' The supplier list is reloaded through Load_Supplier on every mouse-up over the combo.
    ''' </summary>
    Private Sub CmbBoxSuppliers_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CmbBoxSuppliers.MouseUp
        Load_Supplier()
    End Sub

    ''' <summary>
    ''' The search boxes are cleared first for the same reason as in the filter handler: their
    ''' TextChanged searches would otherwise rebind the grid after this filter.
    ''' </summary>
    Private Sub CmbBoxSuppliers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxSuppliers.SelectedIndexChanged
        TxtSearchCode.Text = Nothing
        TxtSearchDesc.Text = Nothing
        TvCategories.CollapseAll()
        TvCategories.Refresh()
        ' If none filter then show all products
        If CmbBoxSuppliers.SelectedIndex = 0 Then
            FilterStockBy = "SELECT [Id], [Stock Code], [Description], [Cost], [Sell], [Sell2], [Sell3], [In Stock], [VAT Rate] FROM tbProdDesc ORDER BY [Description] Asc"
            LblCategory.Text = "All products in description order"
            Load_Datagrid()
            Exit Sub
        End If
        ' Matches the supplier name exactly as the combo shows it, with single quotes doubled.
        FilterStockBy = "SELECT [Id], [Stock Code], [Description], [Cost], [Sell], [Sell2], [Sell3], [In Stock], [VAT Rate] FROM [tbProdDesc] WHERE [Supplier]='" & Replace(CmbBoxSuppliers.Text, "'", "''") & "' ORDER BY [Description] Asc"
        LblCategory.Text = "Products supplied by supplier " & CmbBoxSuppliers.Text
        ' Load_Datagrid runs with the supplier query, and then the same query runs again below.
        ' The DataSource assigned afterwards is the one left bound.
        Load_Datagrid()
        Dim StockTableStyle As New System.Windows.Forms.DataGridTableStyle()

        Dim CurrentDataTable As New DataTable
        Dim AccessConnection As String
        AccessConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Settings.Database
        Dim StoredDBConnection As New OleDbConnection

        StoredDBConnection.ConnectionString = AccessConnection
        Dim DataRetrieve As New OleDbDataAdapter("" & FilterStockBy & "", StoredDBConnection)
        DataRetrieve.Fill(CurrentDataTable)
        Me.DtgStockList.DataSource = CurrentDataTable
        LblCachedDB.Visible = False
        LblItemCount.Text = DtgStockList.Rows.Count
    End Sub

#End Region

#Region " Searching "

    ' Code search
    Private Sub TxtSearchCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearchCode.TextChanged
        ' Substring match on the stock code. It runs on every keystroke, and empty text gives LIKE
        ' '%%', which matches every row with a non-null code.
        FilterStockBy = "SELECT [Id], [Stock Code], [Description], [Cost], [Sell], [Sell2], [Sell3], [In Stock], [VAT Rate] FROM tbProdDesc WHERE [Stock Code] LIKE'%" & Replace(TxtSearchCode.Text, "'", "''") & "%' ORDER BY [Description] Asc"
        Dim StockTableStyle As New System.Windows.Forms.DataGridTableStyle()
        Dim CurrentDataTable As New DataTable
        Dim AccessConnection As String
        AccessConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Settings.Database
        Dim StoredDBConnection As New OleDbConnection
        StoredDBConnection.ConnectionString = AccessConnection
        ' The adapter gets FilterStockBy directly; the result is the same as the "" &
        ' FilterStockBy & "" form used in the combo handlers.
        Dim DataRetrieve As New OleDbDataAdapter(FilterStockBy, StoredDBConnection)
        DataRetrieve.Fill(CurrentDataTable)
        Me.DtgStockList.DataSource = CurrentDataTable
        LblCachedDB.Visible = False
        LblItemCount.Text = DtgStockList.Rows.Count
    End Sub

    ' Description search
    Private Sub TxtSearchDesc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearchDesc.TextChanged
        ' Spaces become % before quotes are doubled, so words match in the order typed with
        ' anything between them: "red mug" becomes LIKE '%red%mug%' and matches "red coffee mug".
        FilterStockBy = "SELECT [Id], [Stock Code], [Description], [Cost], [Sell], [Sell2], [Sell3], [In Stock], [VAT Rate] FROM tbProdDesc WHERE [Description] LIKE'%" & Replace(Replace(TxtSearchDesc.Text, " ", "%"), "'", "''") & "%' ORDER BY [Description] Asc"
        Dim StockTableStyle As New System.Windows.Forms.DataGridTableStyle()
        Dim CurrentDataTable As New DataTable
        Dim AccessConnection As String
        AccessConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Settings.Database
        Dim StoredDBConnection As New OleDbConnection
        StoredDBConnection.ConnectionString = AccessConnection
        Dim DataRetrieve As New OleDbDataAdapter(FilterStockBy, StoredDBConnection)
        ' Each keystroke fills a new DataTable from the database; no earlier result is reused.
        DataRetrieve.Fill(CurrentDataTable)
        Me.DtgStockList.DataSource = CurrentDataTable
        LblCachedDB.Visible = False
        LblItemCount.Text = DtgStockList.Rows.Count
    End Sub

#End Region


End Class

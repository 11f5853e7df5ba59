Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.Linq
Imports System.Reflection

''' <summary>
''' Stock: FrmStock from the toolbar, its prints, FrmPrintStock and FrmUpdatePrices.
''' Each test starts fresh with the categories TOOLS, TOOLS\SAWS and GARDEN typed in, and items
''' made through the Item Info tab.
''' </summary>
Public Class StockTests

    ''' <summary>
    ''' Reads Forms.FrmStock afresh on each use. Tests that make other FrmStock instances keep them
    ''' in locals.
    ''' </summary>
    Private Shared ReadOnly Property Stock As SeldeBex.FrmStock
        Get
            Return Forms.FrmStock
        End Get
    End Property

    ''' <summary>
    ''' The files the tests pick in file dialogs, kept out of the home folder: a file dialog left
    ''' from an earlier test can hang Mono's next one when FreshHome empties the folder it showed.
    ''' </summary>
    Private Shared ReadOnly Property Files As String
        Get
            ' CreateDirectory does nothing when the folder already exists, so each read gives the
            ' same path and the folder is there.
            Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "stock-test-files")).FullName
        End Get
    End Property

    ''' <summary>
    ''' Categories are typed in lower case with a forward slash. The tests then expect TOOLS,
    ''' TOOLS\SAWS and GARDEN, so entry turns them to upper case with a backslash.
    ''' </summary>
    Private Shared Sub Setup()
        StartFresh()
        Main.TSBStock.PerformClick()
        Pump()
        For Each c In {"tools", "tools/saws", "garden"}
            Stock.TxtAddCategory.Text = c
            ' Setting Text raises no key events, so the KeyUp handler is invoked with Enter, as
            ' pressing Enter would.
            Invoke(Stock, "TxtAddCategory_KeyUp", Stock.TxtAddCategory, New KeyEventArgs(Keys.Enter))
        Next
    End Sub

    ''' <summary>New Item, the fields typed, Save / Update; returns the new item's Id.</summary>
    Private Shared Function AddItem(ByVal code As String, ByVal desc As String, ByVal cat As String, ByVal cost As String, ByVal sell As String, ByVal qty As String, Optional ByVal supplier As String = "") As Integer
        ' New Item clears the form before the fields are typed. The Id is then looked up by stock
        ' code, so a refused duplicate code returns the earlier item's Id.
        Stock.BtnNewItem.PerformClick()
        Stock.TxtStockCode.Text = code
        Stock.TxtItemDesc.Text = desc
        Stock.CmbBoxCat.Text = cat
        Stock.CmbBoxSupp.Text = supplier
        Stock.TxtCost.Text = cost
        Stock.TxtSell1.Text = sell
        Stock.TxtInStock.Text = qty
        Stock.BtnSave.PerformClick()
        Return CInt(Value("SELECT [Id] FROM [tbProdDesc] WHERE [Stock Code]=?", code))
    End Function

    Private Shared Sub OpenItem(ByVal code As String)
        ' The list tab is selected first. Then the double-click handler is invoked on column 1 of
        ' the matching row, which loads that item.
        Stock.TcStock.SelectedIndex = 0
        Dim row = Stock.DtgStockList.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("Stock Code").Value.ToString = code)
        Invoke(Stock, "DtgStockList_CellDoubleClick", Stock.DtgStockList, New DataGridViewCellEventArgs(1, row.Index))
    End Sub

    Private Shared Sub ShowTab(ByVal index As Integer)
        Stock.TcStock.SelectedIndex = index
        ' Setting SelectedIndex does not run the form's tab Click handler, so it is invoked as a
        ' user's click on the tab would run it.
        Invoke(Stock, "TcStock_Click", Stock.TcStock, EventArgs.Empty)
    End Sub

    ''' <summary>OK in the next printer dialog; the preview that follows is rendered into the pages returned (filled when the preview opens) and closed.</summary>
    Private Shared Function OnPrint() As List(Of Bitmap)
        ' The list is empty when it is returned and is only filled once the preview opens. OnPrint
        ' must therefore be called before the button that prints.
        Dim pages As New List(Of Bitmap)
        ' The printer dialog, whose form type is named DialogForm, is answered OK.
        OnDialog("DialogForm", Sub(f) f.DialogResult = DialogResult.OK)
        OnDialog("PrintPreviewDialog", Sub(f)
                                           Dim preview As New PreviewPrintController
                                           Dim doc = DirectCast(f, PrintPreviewDialog).Document
                                           doc.PrintController = preview
                                           doc.Print()
                                           ' The document is printed again through a
                                           ' PreviewPrintController to capture its pages. Each
                                           ' page is scaled to PhysicalSize, which is in
                                           ' hundredths of an inch, so Ink takes coordinates in
                                           ' those units.
                                           pages.AddRange(preview.GetPreviewPageInfo().Select(Function(p) New Bitmap(p.Image, p.PhysicalSize)))
                                           f.Close()
                                       End Sub)
        Return pages
    End Function

    ''' <summary>Dark pixels in a rectangle of a page (1/100 inch, as the pages are kept).</summary>
    Private Shared Function Ink(ByVal page As Bitmap, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer) As Integer
        ' Counts pixels whose brightness is below 0.5. The rectangle must lie inside the page,
        ' since GetPixel throws outside it. A 100 by 60 rectangle holds 6000 pixels, so "> 500"
        ' asks for just over 8 percent ink.
        Ink = 0
        For px = x To x + w - 1
            For py = y To y + h - 1
                If page.GetPixel(px, py).GetBrightness() < 0.5 Then Ink += 1
            Next
        Next
    End Function

    <Fact>
    Public Sub ItemListFiltersSearchesAndCategoryTree()
        Ui.Run(Sub()
                   Setup()
                   Value("INSERT INTO [tbContacts] ([Account Number], [Company Name], [Contact Type]) VALUES ('S1', 'Acme Tools', 'SUPPLIER')")
                   ' The tree lists GARDEN before TOOLS, and SAWS sits under TOOLS as its one sub
                   ' category.
                   Assert.Equal({"GARDEN", "TOOLS"}, Stock.TvCategories.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                   Assert.Equal("SAWS", Stock.TvCategories.Nodes(1).Nodes(0).Text)
                   Assert.Equal("1", Stock.LblSubCatCount.Text)
                   AddItem("HS-1", "Hand saw", "TOOLS\SAWS", "10", "15", "5", "Acme Tools")
                   AddItem("SP-1", "Spade", "GARDEN", "8", "12", "0")
                   Stock.TcStock.SelectedIndex = 0
                   Dim shown = Function() String.Join(",", Stock.DtgStockList.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Description").Value))
                   Assert.Equal("Hand saw,Spade", shown())
                   Assert.Equal("2", Stock.LblItemCount.Text)
                   Stock.TxtSearchDesc.Text = "sa"
                   Assert.Equal("Hand saw", shown())
                   ' A code search for "sp" shows Spade alone. Spade does not contain "sa", so the
                   ' earlier description search no longer applies once the code is typed.
                   Stock.TxtSearchCode.Text = "sp"
                   Assert.Equal("Spade", shown())
                   ' Clicking TOOLS shows Hand saw, whose category is TOOLS\SAWS, so a category
                   ' also lists the items in its sub categories.
                   Invoke(Stock, "TvCategories_NodeMouseClick", Stock.TvCategories, New TreeNodeMouseClickEventArgs(Stock.TvCategories.Nodes(1), MouseButtons.Left, 1, 0, 0))
                   Assert.Equal("Hand saw", shown())
                   ' Filter 4 leaves only Spade, the item with 0 in stock, and filter 3 leaves
                   ' only Hand saw.
                   Stock.CmbBoxFilters.SelectedIndex = 4
                   Assert.Equal("Spade", shown())
                   Stock.CmbBoxFilters.SelectedIndex = 3
                   Assert.Equal("Hand saw", shown())
                   Invoke(Stock, "CmbBoxSuppliers_MouseUp", Stock.CmbBoxSuppliers, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                   Stock.CmbBoxSuppliers.SelectedItem = "Acme Tools"
                   Assert.Equal("Hand saw", shown())
                   Stock.BtnRefresh.PerformClick()
                   Assert.Equal("Hand saw,Spade", shown())
                   Assert.False(Stock.DtgStockList.Columns("Stock Code").Visible)
                   Stock.ChkBoxQuickHide.Checked = True
                   Assert.False(Stock.DtgStockList.Columns("Cost").Visible)
                   Invoke(Stock, "DtgStockList_CellClick", Stock.DtgStockList, New DataGridViewCellEventArgs(1, 0))
                   ' Clicking the row shows sell price 1 including tax. The 15 saved becomes 18, a
                   ' factor of 1.2.
                   Assert.Equal(String.Format("{0:c}", 18), Stock.LblSell1Inc.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub CategoriesAddDeleteAndTheirScreens()
        Ui.Run(Sub()
                   Setup()
                   ' Sub categories are stored under their full path with a backslash.
                   Assert.Equal("TOOLS\SAWS", Value("SELECT [Description] FROM [tbCategories] WHERE [Description] LIKE 'TOOLS\%'"))
                   Stock.TvCategories.SelectedNode = Stock.TvCategories.Nodes(1).Nodes(0)
                   Stock.BtnDeleteCat.PerformClick()
                   Assert.Contains("Delete Category TOOLS\SAWS?", Messages)
                   Assert.Null(Value("SELECT [Description] FROM [tbCategories] WHERE [Description]='TOOLS\SAWS'"))
                   ' After confirming, the row is gone from tbCategories and TOOLS has no child
                   ' left in the tree.
                   Assert.Equal(0, Stock.TvCategories.Nodes(1).Nodes.Count)
                   Stock.TcStock.SelectedIndex = 1
                   Stock.BtnAddCat.PerformClick()
                   Stock.BtnAddMan.PerformClick()
                   Dim opened = Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType().Name).ToList()
                   Assert.Contains("FrmAddCategory", opened)
                   Assert.Contains("FrmAddManufacturer", opened)
               End Sub)
    End Sub

    <Fact>
    Public Sub ItemSaveLoadUpdateAndDelete()
        Ui.Run(Sub()
                   Setup()
                   Dim pic = Path.Combine(Files, "saw.png")
                   Using b As New Bitmap(40, 20)
                       b.SetPixel(3, 3, Color.Red)
                       b.Save(pic, Imaging.ImageFormat.Png)
                   End Using
                   Stock.BtnNewItem.PerformClick()
                   Stock.TxtStockCode.Text = "HS-1"
                   Stock.TxtItemDesc.Text = "Hand saw"
                   Stock.TxtBarcode.Text = "4006381333931"
                   Stock.ChkBoxStkCon.Checked = True
                   Stock.RTBItemSpecs.Text = "Steel blade" & vbLf & "Wood handle"
                   ' Typing 24 including tax gives 20.00 before tax (24 / 1.2). The KeyUp handler
                   ' named for the cost is the one run for this field.
                   Stock.TxtSell1Inc.Text = "24"
                   Invoke(Stock, "TxtCostInc_KeyUp", Stock.TxtSell1Inc, New KeyEventArgs(Keys.D4))
                   Assert.Equal("20.00", Stock.TxtSell1.Text)
                   OnFileDialog(pic)
                   Stock.BtnInsertPic.PerformClick()
                   Stock.BtnSave.PerformClick()
                   ' With no category, the save asks first and saves anyway.
                   Assert.Contains("No category or sub category selected." & vbCrLf & "Save the item anyway?", Messages)
                   Dim id = CInt(Value("SELECT [Id] FROM [tbProdDesc] WHERE [Stock Code]='HS-1'"))
                   Assert.Equal(20D, Value("SELECT [Sell] FROM [tbProdDesc] WHERE [Id]=?", id))
                   Assert.Equal(True, Value("SELECT [Stock Controlled] FROM [tbProdDesc] WHERE [Id]=?", id))
                   Assert.Equal("Steel blade" & vbLf & "Wood handle", Value("SELECT [Details] FROM [tbSpecs] WHERE [ProdDesc_Id]=?", id))
                   Assert.NotNull(Value("SELECT [Picture] FROM [tbProdPics] WHERE [ProdDesc_Id]=?", id))
                   ' A second item with the same code is refused.
                   AddItem("HS-1", "Other saw", "TOOLS", "1", "2", "0")
                   Assert.Contains("Item code HS-1 is already in use.", Messages)

                   ' Load_Item before Show (stale Id, right code) and after Show.
                   SeldeBex.FrmStock.ItemIdNo = 999 : SeldeBex.FrmStock.StockCode = "HS-1"
                   Dim before As New SeldeBex.FrmStock With {.MdiParent = Main}
                   before.TcStock.SelectedIndex = 1
                   before.Load_Item()
                   before.Show()
                   Dim after As New SeldeBex.FrmStock With {.MdiParent = Main}
                   after.TcStock.SelectedIndex = 1
                   after.Show()
                   after.Load_Item()
                   For Each f In {before, after}
                       Assert.Equal("Hand saw", f.TxtItemDesc.Text)
                       Assert.Equal("20.00", f.TxtSell1.Text)
                       Assert.Equal("24.00", f.TxtSell1Inc.Text)
                       Assert.Equal("Wood handle", f.RTBItemSpecs.Lines(1))
                       ' The red pixel drawn into the picture must come back from the stored
                       ' image.
                       Assert.Equal(Color.FromArgb(255, 0, 0), DirectCast(f.PicBoxItem.Image, Bitmap).GetPixel(3, 3))
                       ' On a loaded item the stock code is locked and the other fields stay
                       ' editable.
                       Assert.False(f.TxtStockCode.Enabled)
                       Assert.True(f.TxtItemDesc.Enabled)
                   Next

                   ' Edit and update; Replace Text in the specs.
                   after.TxtItemDesc.Text = "Hand saw 500mm"
                   ' Item_Edited is run as a keystroke in the description would run it, before the
                   ' update.
                   Invoke(after, "Item_Edited", after.TxtItemDesc, New KeyEventArgs(Keys.A))
                   ' The two input box answers are used in order: the text to find, then its
                   ' replacement. So "Wood handle" becomes "Plastic handle".
                   OnInputBox("Wood")
                   OnInputBox("Plastic")
                   after.BtnReplaceText.PerformClick()
                   after.BtnSave.PerformClick()
                   Assert.Equal("Hand saw 500mm", Value("SELECT [Description] FROM [tbProdDesc] WHERE [Id]=?", id))
                   Assert.Equal("Steel blade" & vbLf & "Plastic handle", Value("SELECT [Details] FROM [tbSpecs] WHERE [ProdDesc_Id]=?", id))

                   after.BtnDelPic.PerformClick()
                   after.BtnSave.PerformClick()
                   Assert.Null(Value("SELECT [Picture] FROM [tbProdPics] WHERE [ProdDesc_Id]=?", id))
                   ' Deleting removes the item row and its specs row and clears the form.
                   after.BtnDelItem.PerformClick()
                   Assert.Contains("Delete item Hand saw 500mm?", Messages)
                   Assert.Null(Value("SELECT [Id] FROM [tbProdDesc] WHERE [Id]=?", id))
                   Assert.Null(Value("SELECT [Details] FROM [tbSpecs] WHERE [ProdDesc_Id]=?", id))
                   Assert.Equal("", after.TxtItemDesc.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AutoCodesAndBarcodeLabels()
        Ui.Run(Sub()
                   Setup()
                   Stock.BtnNewItem.PerformClick()
                   Stock.BtnAutoGenStockCode.PerformClick()
                   Stock.BtnAutoGenBarCode.PerformClick()
                   ' The generated stock code has 8 digits. The generated bar code has 13 digits
                   ' and starts with 2.
                   Assert.Matches("^\d{8}$", Stock.TxtStockCode.Text)
                   Assert.Matches("^2\d{12}$", Stock.TxtBarcode.Text)
                   ShowTab(4)
                   Assert.NotNull(Stock.PicBoxBarcode.Image)

                   AddItem("HS-1", "Hand saw", "TOOLS", "10", "15", "5")
                   Stock.TxtBarcode.Text = "4006381333932"
                   ShowTab(4)
                   ' A bar code with a wrong check digit is reported when the label tab opens.
                   Assert.Contains("The check digit of bar code 4006381333932 is wrong.", Messages)
                   Stock.TxtBarcode.Text = "4006381333931"
                   ShowTab(4)
                   ' The rendered bar code is read from the form's private BarcodeBitmap field by
                   ' reflection.
                   Dim bmp = DirectCast(GetType(SeldeBex.FrmStock).GetField("BarcodeBitmap", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Stock), Bitmap)
                   ' Along pixel row 5, 95 columns from x = 6 are read, with "1" for dark, and
                   ' compared with the expected bar pattern.
                   Dim bars = String.Concat(Enumerable.Range(6, 95).Select(Function(x) If(bmp.GetPixel(x, 5).GetBrightness() < 0.5, "1", "0")))
                   Assert.Equal("10100011010100111010111101111010001001011001101010100001010000101000010111010010000101100110101", bars)

                   Stock.CmbBoxTopMargin.Text = "30"
                   Stock.BtnSaveOffset.PerformClick()
                   Assert.Equal(30, Value("SELECT [BCTopMargin] FROM [tbHouseKeeping]"))
                   ' Checking and then unchecking select-all leaves no label chosen, so only
                   ' labels 1 and 6 print.
                   Stock.ChkBoxSelectAllNone.Checked = True
                   Stock.ChkBoxSelectAllNone.Checked = False
                   Stock.ChkBoxPrnLbl1.Checked = True
                   Stock.ChkBoxPrnLbl6.Checked = True
                   Dim pages = OnPrint()
                   Stock.BtnPrint.PerformClick()
                   Assert.Single(pages)
                   ' Two label areas must carry ink. A third area at the same height as the first,
                   ' and the band just above it, must stay blank.
                   Assert.True(Ink(pages(0), 60, 102, 100, 60) > 500)
                   Assert.True(Ink(pages(0), 250, 202, 100, 60) > 500)
                   Assert.Equal(0, Ink(pages(0), 250, 102, 100, 60))
                   Assert.Equal(0, Ink(pages(0), 60, 72, 100, 25))
               End Sub)
    End Sub

    <Fact>
    Public Sub ItemStatisticsAndTheirPrint()
        Ui.Run(Sub()
                   Setup()
                   AddItem("HS-1", "Hand saw", "TOOLS", "10", "15", "5")
                   ' Two sale lines, 2 at 15 and 3 at 10, give a sold count of 5, a net of 2×15 +
                   ' 3×10 = 60, and an average of 60 / 5 = 12.
                   Value("INSERT INTO [tbInvoice] ([Id], [Invoice Number], [Document Date]) VALUES (41, 7, '2024-03-01 00:00:00')")
                   Value("INSERT INTO [tbInvoicePart] ([DocumentId], [Stock Code], [Sell], [Quantity]) VALUES (41, 'HS-1', 15, 2)")
                   Value("INSERT INTO [tbInvoicePart] ([DocumentId], [Stock Code], [Sell], [Quantity]) VALUES (41, 'HS-1', 10, 3)")
                   Value("INSERT INTO [tbReturns] ([RMA Number], [Stock Code], [Buy Price]) VALUES (3, 'HS-1', 9)")
                   ShowTab(2)
                   Assert.Equal("5", Stock.LblSoldCnt.Text)
                   Assert.Equal(String.Format("{0:c}", 60), Stock.LblSoldNet.Text)
                   Assert.Equal("7", Stock.LblLastInv.Text)
                   Assert.Equal(String.Format("{0:c}", 12), Stock.LblAvSellPrice.Text)
                   Assert.Equal("-", Stock.LblCostCnt.Text)
                   Assert.Equal("3", Stock.LblLastRMA.Text)
                   Dim pages = OnPrint()
                   Stock.BtnPrintItemStats.PerformClick()
                   Assert.Single(pages)
                   Assert.True(Ink(pages(0), 180, 455, 400, 90) > 300)
               End Sub)
    End Sub

    <Fact>
    Public Sub ItemStatisticsSayWhenTheDatabaseHasGone()
        Ui.Run(Sub()
                   Setup()
                   AddItem("HS-1", "Hand saw", "TOOLS", "10", "15", "5")
                   ' The database file goes away while the item is shown, as when a network share drops.
                   Dim database = SeldeBex.Settings.Database
                   ' The Finally moves the file back even when ShowTab throws, so the tests that
                   ' follow still find the database.
                   File.Move(database, database & ".gone")
                   Try
                       ShowTab(2)
                   Finally
                       File.Move(database & ".gone", database)
                   End Try
                   Assert.Contains(Messages, Function(m) m.StartsWith("The item statistics could not be loaded"))
               End Sub)
    End Sub

    <Fact>
    Public Sub LinkedItemsInsertViewAndDelete()
        Ui.Run(Sub()
                   Setup()
                   Dim blade = AddItem("BL-1", "Spare blade", "TOOLS", "2", "4", "9")
                   Dim saw = AddItem("HS-1", "Hand saw", "TOOLS", "10", "15", "5")
                   ShowTab(3)
                   ' Inserting a link switches to the list tab. Double-clicking the blade then
                   ' stores it and returns to the links tab.
                   Stock.BtnInsLnkItem2.PerformClick()
                   Assert.Equal(0, Stock.TcStock.SelectedIndex)
                   Dim row = Stock.DtgStockList.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("Stock Code").Value.ToString = "BL-1")
                   Invoke(Stock, "DtgStockList_CellDoubleClick", Stock.DtgStockList, New DataGridViewCellEventArgs(1, row.Index))
                   ' Item 1 is always used first.
                   Assert.Equal(CStr(blade), Value("SELECT [Link ID 1] FROM [tbProdDesc] WHERE [Id]=?", saw))
                   Assert.Equal(3, Stock.TcStock.SelectedIndex)
                   Assert.Equal("Spare blade", Stock.LblLnkItem1Desc.Text)
                   Assert.Equal("BL-1", Stock.LblStlCodeLnkItem1.Text)
                   Assert.Equal("9", Stock.LblQtyLnkItem1.Text)
                   ' Viewing the link opens a second FrmStock showing BL-1.
                   Stock.BtnViewLnkItem1.PerformClick()
                   Assert.Contains(Application.OpenForms.OfType(Of SeldeBex.FrmStock), Function(f) f IsNot Stock AndAlso f.TxtStockCode.Text = "BL-1")
                   Stock.CmbBoxFilters.SelectedIndex = 6
                   Assert.Equal(1, Stock.DtgStockList.Rows.Count)
                   Stock.BtnDelLnkItem1.PerformClick()
                   ' Removing the link leaves an empty string in the column, not Null.
                   Assert.Equal("", Value("SELECT [Link ID 1] FROM [tbProdDesc] WHERE [Id]=?", saw))
                   Assert.Equal("-", Stock.LblLnkItem1Desc.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ItemInformationPriceListAndStockValuePrints()
        Ui.Run(Sub()
                   Setup()
                   ' Fifty items fill the stock list to two printed pages.
                   For i = 1 To 50
                       AddItem("C" & i, "Chisel " & i, "TOOLS", "2", "3", "4")
                   Next
                   Stock.RTBItemSpecs.Text = "Sharp"
                   Dim pages = OnPrint()
                   Stock.BtnPrnItem.PerformClick()
                   Assert.Single(pages)
                   Assert.True(Ink(pages(0), 15, 170, 300, 250) > 500)

                   Stock.TcStock.SelectedIndex = 0
                   Stock.BtnPrnStock.PerformClick()
                   ' Single throws unless exactly one FrmPrintStock is open, so the print form
                   ' must have closed after each print.
                   Dim print = Application.OpenForms.OfType(Of SeldeBex.FrmPrintStock).Single()
                   pages = OnPrint()
                   print.BtnPrint.PerformClick()
                   Assert.Equal(2, pages.Count)
                   Assert.True(Ink(pages(1), 10, 20, 800, 40) > 100)

                   Stock.BtnPrnStock.PerformClick()
                   print = Application.OpenForms.OfType(Of SeldeBex.FrmPrintStock).Single()
                   print.RadButStkVal.Checked = True
                   pages = OnPrint()
                   print.BtnPrint.PerformClick()
                   Assert.Equal(2, pages.Count)

                   ' With restriction "G", the stock value print is refused even for the
                   ' administrator. No print handlers are queued because no dialog is expected.
                   SeldeBex.Settings.Restrictions = "G"
                   Stock.BtnPrnStock.PerformClick()
                   print = Application.OpenForms.OfType(Of SeldeBex.FrmPrintStock).Single()
                   print.RadButStkVal.Checked = True
                   print.BtnPrint.PerformClick()
                   Assert.Contains("Sorry System Administrator. Insufficient Privileges.", Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExportThenImportRoundTrip()
        Ui.Run(Sub()
                   Setup()
                   ' A description holding a comma and quotes tests the CSV quoting below.
                   AddItem("HS-1", "Hand saw, ""fine""", "TOOLS\SAWS", "10", "15", "5")
                   Stock.RTBItemSpecs.Text = "Steel" & vbLf & "500mm"
                   Invoke(Stock, "Item_Edited", Stock.RTBItemSpecs, New KeyEventArgs(Keys.A))
                   Stock.BtnSave.PerformClick()
                   AddItem("SP-1", "Spade", "GARDEN", "8", "12", "0")
                   Dim csv = Path.Combine(Files, "items.csv"), tab = Path.Combine(Files, "items.txt")
                   Stock.TcStock.SelectedIndex = 0
                   OnFileDialog(csv)
                   Stock.BtnExport.PerformClick()
                   OnFileDialog(tab)
                   Stock.BtnExport.PerformClick()
                   ' The file extension chooses the separator: a comma for .csv and a tab for
                   ' .txt.
                   Assert.StartsWith("Stock Code,Description,Category,", File.ReadAllLines(csv)(0))
                   Assert.StartsWith("Stock Code" & vbTab & "Description" & vbTab, File.ReadAllLines(tab)(0))
                   ' The field is wrapped in quotes, and each quote inside it is doubled.
                   Assert.Contains("HS-1,""Hand saw, """"fine"""""",TOOLS\SAWS,", File.ReadAllText(csv))

                   OpenItem("HS-1")
                   Stock.BtnDelItem.PerformClick()
                   ' After HS-1 is deleted and Spade's price changed to 99, the import recreates
                   ' HS-1 and puts Spade's exported price of 12 back.
                   Value("UPDATE [tbProdDesc] SET [Sell]=99 WHERE [Stock Code]='SP-1'")
                   OnFileDialog(csv)
                   Stock.TcStock.SelectedIndex = 0
                   Stock.BtnImport.PerformClick()
                   Assert.Contains("2 items imported from " & csv, Messages)
                   Assert.Equal(12D, Value("SELECT [Sell] FROM [tbProdDesc] WHERE [Stock Code]='SP-1'"))
                   OpenItem("HS-1")
                   Assert.Equal("Hand saw, ""fine""", Stock.TxtItemDesc.Text)
                   Assert.Equal("TOOLS\SAWS", Stock.CmbBoxCat.Text)
                   Assert.Equal("15.00", Stock.TxtSell1.Text)
                   Assert.Equal("5", Stock.TxtInStock.Text)
                   Assert.Equal("Steel" & vbLf & "500mm", Stock.RTBItemSpecs.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub BulkPriceUpdateFromCostAndSell()
        Ui.Run(Sub()
                   Setup()
                   AddItem("HS-1", "Hand saw", "TOOLS", "10", "11", "5")
                   Stock.TcStock.SelectedIndex = 0
                   Stock.BtnUpdatePrices.PerformClick()
                   Dim upd = Application.OpenForms.OfType(Of SeldeBex.FrmUpdatePrices).Single()
                   upd.ChkBoxSell1.Checked = True
                   upd.TxtSell1.Text = "50"
                   ' From a cost of 10, a 50 percent margin gives 10 × 1.5 = 15.
                   upd.BtnUpdatePricesCost.PerformClick()
                   Assert.Equal(15D, Value("SELECT [Sell] FROM [tbProdDesc] WHERE [Stock Code]='HS-1'"))
                   Value("UPDATE [tbProdDesc] SET [Sell]=21.5 WHERE [Stock Code]='HS-1'")
                   Stock.BtnUpdatePrices.PerformClick()
                   upd = Application.OpenForms.OfType(Of SeldeBex.FrmUpdatePrices).Single()
                   upd.TcUpdatePrices.SelectedIndex = 1
                   upd.TxtPercent.Text = "7.5"
                   upd.CmbBoxSum.Text = "Minus"
                   ' Minus 7.5 percent divides by 1.075 rather than taking 7.5 percent off: 21.5 /
                   ' 1.075 = 20.
                   upd.BtnUpdatePricesSell.PerformClick()
                   Assert.Equal(20D, Value("SELECT [Sell] FROM [tbProdDesc] WHERE [Stock Code]='HS-1'"))
                   upd.TxtPercent.Text = "8.25"
                   ' PreVAT turns the percent text into a factor: 8.25 gives 1.0825.
                   Assert.Equal(1.0825, CDbl(Invoke(upd, "PreVAT")), 10)
               End Sub)
    End Sub

End Class

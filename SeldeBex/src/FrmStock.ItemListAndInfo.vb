Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.IO

Partial Public Class FrmStock

    ''' <summary>
    ''' Id of the item on the Item Info tab, 0 for a new item not saved yet. The shared ItemIdNo can
    ''' be changed by another stock screen, so save, delete and the links use this copy.
    ''' </summary>
    Private ProdId As Integer
    Private Rnd As New Random
    Private Const AllItems As String = "SELECT [Id], [Stock Code], [Description], [Cost], [Sell], [Sell2], [Sell3], [In Stock], [VAT Rate] FROM tbProdDesc ORDER BY [Description] Asc"
    ''' <summary>
    ''' The tbProdDesc columns an item is saved, exported and imported with, in the order of
    ''' ItemControls (the box that shows each one).
    ''' </summary>
    Private Shared ReadOnly ItemColumns As String() = {"Stock Code", "Description", "Category", "Manufacturer", "Supplier", "Bar Code", "Location", "Weight", "Cost", "Sell", "Sell2", "Sell3", "VAT Rate", "In Stock", "Reorder Level", "Stock Controlled", "Discontinued", "Special Offer", "3DP", "Notes"}

    Private Function ItemControls() As Control()
        Return {TxtStockCode, TxtItemDesc, CmbBoxCat, CmbBoxMan, CmbBoxSupp, TxtBarcode, TxtLocation, TxtWeight, TxtCost, TxtSell1, TxtSell2, TxtSell3, CmbBoxVAT, TxtInStock, TxtReOrder, ChkBoxStkCon, ChkBoxStkDis, ChkBoxSpecOffer, ChkBox3DP, TxtItemNotes}
    End Function

    Private Function PriceBoxes() As TextBox()
        Return {TxtCost, TxtSell1, TxtSell2, TxtSell3}
    End Function

#Region "Database helpers"
    ''' <summary>Opens the shared Reader on Sql with the values for its ? markers in order.</summary>
    Private Function ReadRows(ByVal Text As String, ByVal ParamArray Values() As Object) As OleDbDataReader
        Sql = Text
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Cmd = New OleDbCommand(Sql, Con)
        For Each Value As Object In Values
            Cmd.Parameters.AddWithValue("?", Value)
        Next
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Return Reader
    End Function

    Private Sub RunSql(ByVal Text As String, ByVal ParamArray Values() As Object)
        ReadRows(Text, Values).Close()
    End Sub

    Private Function CodeExists(ByVal Column As String, ByVal Value As String) As Boolean
        CodeExists = ReadRows("SELECT [Id] FROM [tbProdDesc] WHERE [" & Column & "]=?", Value).Read()
        Reader.Close()
    End Function

    ''' <summary>A number typed or read in the current culture; anything else counts as 0.</summary>
    Private Shared Function Num(ByVal Value As Object) As Double
        If IsNumeric(Value) Then Return CDbl(Value)
        Return 0
    End Function

    ''' <summary>A yes/no value as the database, a check box ("True") or a file ("-1", "1") gives it.</summary>
    Private Shared Function YesNo(ByVal Value As Object) As Boolean
        Return Not IsDBNull(Value) AndAlso (UCase(CStr(Value)) = "TRUE" Or Num(Value) <> 0)
    End Function

    ''' <summary>
    ''' Inserts (Id 0) or updates an item from its ItemColumns values as text and returns its Id.
    ''' </summary>
    Private Function WriteItem(ByVal Id As Integer, ByVal Values() As String) As Integer
        Dim Params(ItemColumns.Length) As Object
        For i As Integer = 0 To ItemColumns.Length - 1
            Select Case ItemColumns(i)
                Case "Stock Controlled", "Discontinued", "Special Offer", "3DP"
                    Params(i) = YesNo(Values(i))
                Case "Weight", "Cost", "Sell", "Sell2", "Sell3", "VAT Rate", "In Stock", "Reorder Level"
                    Params(i) = Num(Values(i))
                Case Else
                    Params(i) = "" & Values(i)
            End Select
        Next
        If Id = 0 Then
            ReDim Preserve Params(ItemColumns.Length - 1)
            RunSql("INSERT INTO [tbProdDesc] ([" & Join(ItemColumns, "], [") & "]) VALUES (?" & Replace(Space(ItemColumns.Length - 1), " ", ", ?") & ")", Params)
            ReadRows("SELECT MAX([Id]) FROM [tbProdDesc]").Read()
            Id = CInt(Reader.Item(0))
            Reader.Close()
        Else
            Params(ItemColumns.Length) = Id
            RunSql("UPDATE [tbProdDesc] SET [" & Join(ItemColumns, "]=?, [") & "]=? WHERE [Id]=?", Params)
        End If
        Return Id
    End Function

    Private Sub WriteSpecs(ByVal Id As Integer, ByVal Details As String)
        RunSql("DELETE FROM [tbSpecs] WHERE [ProdDesc_Id]=?", Id)
        If Details <> "" Then RunSql("INSERT INTO [tbSpecs] ([ProdDesc_Id], [Details]) VALUES (?, ?)", Id, Details)
    End Sub

    ''' <summary>An item's picture, kept in tbProdPics as Base64 text (as the company logo is).</summary>
    Private Function LoadPicture(ByVal Id As Object) As Image
        LoadPicture = Nothing
        If ReadRows("SELECT [Picture] FROM [tbProdPics] WHERE [ProdDesc_Id]=?", Id).Read() AndAlso Reader.Item("Picture").ToString <> "" Then
            LoadPicture = Image.FromStream(New MemoryStream(Convert.FromBase64String(Reader.Item("Picture").ToString)))
        End If
        Reader.Close()
    End Function
#End Region

#Region "Form load, item list and categories"
    ''' <summary>
    ''' Callers may load an item (Load_Item) or start a new one before Show, so nothing here
    ''' touches the Item Info fields.
    ''' </summary>
    Private Sub FrmStock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim USCan As Boolean = Country = "United States ($)" Or Country = "Canadian ($)"
        Load_Lists()
        LblBand1.Text = SellRateBandName1
        LblBand2.Text = SellRateBandName2
        LblBand3.Text = SellRateBandName3
        LblTaxName.Text = TaxBand1Name & ":"
        LblTaxType.Text = "Inc " & TaxBand1Name & ":"
        LblSellExc.Text = "Sell Exc:"
        LblSellInc.Text = "Sell Inc:"
        LblSupplier.Text = "Supplier:"
        LblItemsIn.Text = "In Stock:"
        LblWeightType.Text = WeightType
        ' In the US and Canada an item's tax is made of up to three rates, as on the invoice.
        If Country = "United States ($)" Then
            ChkBoxTax1.Text = "State" : ChkBoxTax2.Text = "County" : ChkBoxTax3.Text = "City"
        Else
            ChkBoxTax1.Text = TaxBand1Name : ChkBoxTax2.Text = TaxBand2Name : ChkBoxTax3.Text = TaxBand3Name
        End If
        For Each Box As CheckBox In {ChkBoxTax1, ChkBoxTax2, ChkBoxTax3}
            Box.Visible = USCan
            Box.Checked = USCan
        Next
        Load_TreeView()
        FilterStockBy = AllItems
        LblCategory.Text = "All products in description order"
        Load_Datagrid()
    End Sub

    ''' <summary>Fills the tax and manufacturer lists once: Load_Item may run before the form's Load.</summary>
    Private Sub Load_Lists()
        If CmbBoxVAT.Items.Count > 0 Then Exit Sub
        ' VAT Rate 1 is taxed at the first tax band, 0 is not taxed.
        CmbBoxVAT.Items.AddRange(New Object() {"" & TaxBand1, "0"})
        CmbBoxVAT.SelectedIndex = 0
        Load_Manufacturers()
    End Sub

    Private Sub Load_Manufacturers()
        Dim Man As String = CmbBoxMan.Text
        CmbBoxMan.Items.Clear()
        ReadRows("SELECT [Manufacturer] FROM [tbManufacturer] ORDER BY [Manufacturer] Asc")
        Do While Reader.Read
            CmbBoxMan.Items.Add(Reader.Item("Manufacturer").ToString)
        Loop
        Reader.Close()
        CmbBoxMan.Text = Man
    End Sub

    ''' <summary>
    ''' Fills the grid from FilterStockBy. The full list is kept in DTStock until something sets
    ''' DTStockLoaded back to "NO" (Refresh, price update, save, delete, import).
    ''' </summary>
    Public Sub Load_Datagrid()
        Dim Cached As Boolean = FilterStockBy = AllItems And DTStockLoaded = "YES"
        Dim Items As DataTable = DTStock
        If Not Cached Then
            Items = New DataTable
            Call New OleDbDataAdapter(FilterStockBy, New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Settings.Database)).Fill(Items)
            If FilterStockBy = AllItems Then DTStock = Items : DTStockLoaded = "YES"
        End If
        DtgStockList.DataSource = Items
        LblCachedDB.Visible = Cached
        LblItemCount.Text = Items.Rows.Count
    End Sub

    ''' <summary>Every filter and search rebinds the grid, so its columns are set up here for all of them.</summary>
    Private Sub DtgStockList_DataBindingComplete(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs) Handles DtgStockList.DataBindingComplete
        With DtgStockList
            .Columns("Id").Visible = False
            .Columns("VAT Rate").Visible = False
            .Columns("Stock Code").HeaderText = "Item Code"
            .Columns("Stock Code").Visible = ChkBoxItemCode.Checked
            .Columns("Cost").Visible = Not ChkBoxQuickHide.Checked
            .Columns("Description").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns("In Stock").HeaderText = "In"
            .Columns("Sell").HeaderText = LblBand1.Text
            .Columns("Sell2").HeaderText = LblBand2.Text
            .Columns("Sell3").HeaderText = LblBand3.Text
            For Each Col As String In {"Cost", "Sell", "Sell2", "Sell3"}
                .Columns(Col).DefaultCellStyle.Format = "c"
            Next
        End With
    End Sub

    ''' <summary>Shows the clicked item's prices with tax in the labels above the list.</summary>
    Private Sub DtgStockList_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DtgStockList.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Dim Row As DataGridViewRow = DtgStockList.Rows(e.RowIndex)
        Dim Factor As Double = If(Num(Row.Cells("VAT Rate").Value) = 0, 1, 1 + Num(TaxBand1) / 100)
        LblCost1Inc.Text = String.Format("{0:c}", Num(Row.Cells("Cost").Value) * Factor)
        LblSell1Inc.Text = String.Format("{0:c}", Num(Row.Cells("Sell").Value) * Factor)
        LblSell2Inc.Text = String.Format("{0:c}", Num(Row.Cells("Sell2").Value) * Factor)
        LblSell3Inc.Text = String.Format("{0:c}", Num(Row.Cells("Sell3").Value) * Factor)
    End Sub

    ''' <summary>Opens the item on the Item Info tab, or, after a linked-item Insert, links it.</summary>
    Private Sub DtgStockList_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DtgStockList.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim Row As DataGridViewRow = DtgStockList.Rows(e.RowIndex)
        If InsertLink = "YES" Then
            InsertLink = "NO"
            LinkItemIdNo = CInt(Row.Cells("Id").Value)
            If LinkItemIdNo = ProdId Then
                MsgBox("An item can not be linked to itself.", MsgBoxStyle.Exclamation, Application.ProductName)
                Exit Sub
            End If
            Dim Links() As String = ReadLinks()
            Links(LinkNumber - 1) = CStr(LinkItemIdNo)
            SaveLinks(Links)
            TcStock.SelectedIndex = 3
            Load_Link_Items()
            Exit Sub
        End If
        ItemIdNo = CInt(Row.Cells("Id").Value)
        StockCode = Row.Cells("Stock Code").Value.ToString
        Load_Item()
        TcStock.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Builds the tree as the fault and RMA screens do (FrmFaults.Load_TVcategory) and fills the
    ''' Category box from tbCategories.
    ''' </summary>
    Public Sub Load_TreeView()
        Dim Cat As String = CmbBoxCat.Text
        FrmFaults.Load_TVcategory(TvCategories)
        CmbBoxCat.Items.Clear()
        ReadRows("SELECT [Description] FROM [tbCategories] ORDER BY [Description] Asc")
        While Reader.Read
            CmbBoxCat.Items.Add(Reader.Item("Description").ToString)
        End While
        Reader.Close()
        CmbBoxCat.Text = Cat
        LblCategoryCount.Text = TvCategories.Nodes.Count
        LblSubCatCount.Text = TvCategories.GetNodeCount(True) - TvCategories.Nodes.Count
        TreeViewState = 0
    End Sub

    ''' <summary>Lists the items of the clicked category and of its sub categories.</summary>
    Private Sub TvCategories_NodeMouseClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles TvCategories.NodeMouseClick
        Dim Cat As String = Replace(e.Node.FullPath, "'", "''")
        TvCategories.SelectedNode = e.Node
        FilterStockBy = "SELECT [Id], [Stock Code], [Description], [Cost], [Sell], [Sell2], [Sell3], [In Stock], [VAT Rate] FROM tbProdDesc WHERE [Category]='" & Cat & "' OR [Category] LIKE '" & Cat & "\%' ORDER BY [Description] Asc"
        LblCategory.Text = e.Node.FullPath
        Load_Datagrid()
    End Sub

    Private Sub RefreshItems()
        DTStockLoaded = "NO"
        Load_Datagrid()
    End Sub
#End Region

#Region "Item info"
    ''' <summary>
    ''' Shows the item named by the shared ItemIdNo and StockCode. ItemIdNo can be left from an
    ''' earlier look-up (several callers say so), so when the row with that Id has another code the
    ''' item is looked up by its code.
    ''' </summary>
    Public Sub Load_Item()
        Dim Ctls() As Control = ItemControls()
        Load_Lists()
        ClearItemInfo()
        Dim Found As Boolean = ReadRows("SELECT * FROM [tbProdDesc] WHERE [Id]=?", ItemIdNo).Read()
        If StockCode <> "" AndAlso Not (Found AndAlso Reader.Item("Stock Code").ToString = StockCode) Then
            Reader.Close()
            Found = ReadRows("SELECT * FROM [tbProdDesc] WHERE [Stock Code]=?", StockCode).Read()
        End If
        If Not Found Then
            Reader.Close()
            MsgBox("Item " & StockCode & " was not found.", MsgBoxStyle.Exclamation, Application.ProductName)
            Exit Sub
        End If
        ProdId = CInt(Reader.Item("Id"))
        ItemIdNo = ProdId
        StockCode = Reader.Item("Stock Code").ToString
        ' 3DP first: it sets how many decimals the prices show.
        ChkBox3DP.Checked = YesNo(Reader.Item("3DP"))
        For i As Integer = 0 To Ctls.Length - 1
            Dim Value As Object = Reader.Item(ItemColumns(i))
            If TypeOf Ctls(i) Is CheckBox Then
                CType(Ctls(i), CheckBox).Checked = YesNo(Value)
            ElseIf Ctls(i) Is CmbBoxVAT Then
                CmbBoxVAT.SelectedIndex = If(Num(Value) = 0, 1, 0)
            ElseIf Array.IndexOf(PriceBoxes(), Ctls(i)) >= 0 Then
                Ctls(i).Text = Money(Num(Value))
            Else
                Ctls(i).Text = Value.ToString
            End If
        Next
        Reader.Close()
        Load_ProdDesc()
        ProdPic = LoadPicture(ProdId)
        PicBoxItem.Image = ProdPic
        ShowIncPrices()
        EnableEdit()
        TxtStockCode.Enabled = False
        ResetButtonsToNew()
    End Sub

    Public Sub ClearItemInfo()
        For Each Ctl As Control In ItemControls()
            If TypeOf Ctl Is CheckBox Then
                CType(Ctl, CheckBox).Checked = False
            ElseIf Ctl IsNot CmbBoxVAT Then
                Ctl.Text = ""
            End If
        Next
        For Each Box As TextBox In {TxtCostInc, TxtSell1Inc, TxtSell2Inc, TxtSell3Inc}
            Box.Text = ""
        Next
        RTBItemSpecs.Text = ""
        ProdPic = Nothing
        PicBoxItem.Image = Nothing
        PicBoxBarcode.Image = Nothing
        BarcodeBitmap = Nothing
        ProdId = 0
    End Sub

    Private Function ItemValues() As String()
        Dim Ctls() As Control = ItemControls()
        Dim Values(Ctls.Length - 1) As String
        For i As Integer = 0 To Ctls.Length - 1
            If TypeOf Ctls(i) Is CheckBox Then
                Values(i) = CType(Ctls(i), CheckBox).Checked.ToString
            ElseIf Ctls(i) Is CmbBoxVAT Then
                Values(i) = If(Num(CmbBoxVAT.Text) = 0, "0", "1")
            Else
                Values(i) = Ctls(i).Text
            End If
        Next
        Return Values
    End Function

    Public Sub EnableEdit()
        SetEdit(True)
    End Sub

    Public Sub DisableEdit()
        SetEdit(False)
    End Sub

    ''' <summary>The boxes the designer leaves disabled until an item is new or loaded. The item code is opened by the callers of a new item only.</summary>
    Private Sub SetEdit(ByVal OnOff As Boolean)
        For Each Ctl As Control In New Control() {TxtItemDesc, TxtReOrder, TxtInStock, TxtLocation, TxtWeight, TxtBarcode, TxtItemNotes, ChkBoxSpecOffer, ChkBoxStkDis, ChkBoxStkCon, BtnAutoGenStockCode, BtnInsertPic, BtnDelPic, TxtCost, TxtSell1, TxtSell2, TxtSell3}
            Ctl.Enabled = OnOff
        Next
        ' Replace Text works on the specifications of an item being edited.
        BrowsePos = OnOff.ToString
    End Sub

    ''' <summary>Any key or click in a field of an item being edited turns Save and Cancel on.</summary>
    Private Sub Item_Edited(ByVal sender As Object, ByVal e As EventArgs) Handles TxtItemDesc.KeyDown, TxtBarcode.KeyDown, TxtLocation.KeyDown, TxtWeight.KeyDown, TxtInStock.KeyDown, TxtReOrder.KeyDown, TxtItemNotes.KeyDown, RTBItemSpecs.KeyDown, CmbBoxCat.MouseDown, CmbBoxCat.KeyDown, CmbBoxMan.KeyDown, CmbBoxSupp.KeyDown, CmbBoxVAT.MouseDown, CmbBoxVAT.KeyDown, ChkBoxSpecOffer.MouseClick, ChkBoxStkDis.MouseClick, ChkBoxStkCon.MouseClick, ChkBox3DP.MouseClick
        If TxtItemDesc.Enabled Then ResetButtonsToSave()
    End Sub

    Private Sub CmbBoxSupp_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles CmbBoxSupp.MouseDown
        Load_Supplier()
        If CmbBoxSupp.Items.Count = 0 Then
            For i As Integer = 1 To CmbBoxSuppliers.Items.Count - 1
                CmbBoxSupp.Items.Add(CmbBoxSuppliers.Items(i))
            Next
        End If
        Item_Edited(sender, e)
    End Sub

    Private Sub CmbBoxMan_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles CmbBoxMan.MouseDown
        Load_Manufacturers()
        Item_Edited(sender, e)
    End Sub

    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSave.Click
        If TxtStockCode.Text = Nothing Or TxtItemDesc.Text = Nothing Then
            MsgBox("Please enter the item code and description.", MsgBoxStyle.Exclamation, Application.ProductName)
            Exit Sub
        End If
        If CmbBoxCat.Text = Nothing And ChkBoxCatWarning.Checked = False Then
            If MsgBox("No category or sub category selected." & vbCrLf & "Save the item anyway?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Application.ProductName) = MsgBoxResult.No Then Exit Sub
        End If
        If ProdId = 0 AndAlso CodeExists("Stock Code", TxtStockCode.Text) Then
            MsgBox("Item code " & TxtStockCode.Text & " is already in use.", MsgBoxStyle.Exclamation, Application.ProductName)
            Exit Sub
        End If
        ProdId = WriteItem(ProdId, ItemValues())
        WriteSpecs(ProdId, RTBItemSpecs.Text)
        RunSql("DELETE FROM [tbProdPics] WHERE [ProdDesc_Id]=?", ProdId)
        If ProdPic IsNot Nothing Then
            Dim Png As New MemoryStream
            ProdPic.Save(Png, Imaging.ImageFormat.Png)
            RunSql("INSERT INTO [tbProdPics] ([ProdDesc_Id], [Picture]) VALUES (?, ?)", ProdId, Convert.ToBase64String(Png.ToArray))
        End If
        ' Shown again as stored.
        ItemIdNo = ProdId
        StockCode = TxtStockCode.Text
        Load_Item()
        RefreshItems()
    End Sub

    Private Sub BtnDelItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDelItem.Click
        If ProdId = 0 Then Exit Sub
        If MsgBox("Delete item " & TxtItemDesc.Text & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Application.ProductName) = MsgBoxResult.No Then Exit Sub
        RunSql("DELETE FROM [tbProdDesc] WHERE [Id]=?", ProdId)
        RunSql("DELETE FROM [tbProdPics] WHERE [ProdDesc_Id]=?", ProdId)
        RunSql("DELETE FROM [tbSpecs] WHERE [ProdDesc_Id]=?", ProdId)
        ClearItemInfo()
        ClearLinkedItems()
        DisableEdit()
        ResetButtonsToNew()
        RefreshItems()
    End Sub

    Private Sub BtnInsertPic_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnInsertPic.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Pictures (*.bmp;*.gif;*.jpg;*.jpeg;*.png)|*.bmp;*.gif;*.jpg;*.jpeg;*.png"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ProdPic = Image.FromStream(New MemoryStream(File.ReadAllBytes(OpenFileDialog1.FileName)))
        PicBoxItem.Image = ProdPic
        ResetButtonsToSave()
    End Sub

    Private Sub BtnDelPic_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDelPic.Click
        ProdPic = Nothing
        PicBoxItem.Image = Nothing
        ResetButtonsToSave()
    End Sub

    ''' <summary>Shows a picture at its own size.</summary>
    Private Sub PicBox_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles PicBoxItem.DoubleClick, PicBoxLnkItem1.DoubleClick, PicBoxLnkItem2.DoubleClick, PicBoxLnkItem3.DoubleClick, PicBoxLnkItem4.DoubleClick
        Dim Pic As Image = CType(sender, PictureBox).Image
        If Pic Is Nothing Then Exit Sub
        Dim Viewer As New Form With {.Text = Application.ProductName, .AutoScroll = True, .StartPosition = FormStartPosition.CenterScreen,
                                     .ClientSize = New Size(Math.Min(Pic.Width, 1000), Math.Min(Pic.Height, 700))}
        Viewer.Controls.Add(New PictureBox With {.Image = Pic, .SizeMode = PictureBoxSizeMode.AutoSize})
        Viewer.Show()
    End Sub

    ''' <summary>Only a new item's code (its box open) is made; an item's code stays as its documents use it.</summary>
    Private Sub BtnAutoGenStockCode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAutoGenStockCode.Click
        If TxtStockCode.Enabled = False Then Exit Sub
        Do
            TxtStockCode.Text = CStr(Rnd.Next(10000000, 100000000))
        Loop While CodeExists("Stock Code", TxtStockCode.Text)
        ResetButtonsToSave()
    End Sub

    ''' <summary>An EAN-13 number from the 20-29 range a shop numbers its own goods in, with its check digit.</summary>
    Private Sub BtnAutoGenBarCode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAutoGenBarCode.Click
        If TxtBarcode.Enabled = False Then Exit Sub
        Dim Digits As String
        Do
            Digits = "2" & Rnd.Next(0, 10) & Format(Rnd.Next(0, 100000), "00000") & Format(Rnd.Next(0, 100000), "00000")
            TxtBarcode.Text = Digits & EANCheckDigit(Digits)
        Loop While CodeExists("Bar Code", TxtBarcode.Text)
        ResetButtonsToSave()
    End Sub
#End Region

#Region "Prices with and without tax"
    ''' <summary>
    ''' Tax percent on the item's prices: none when the tax box says 0; in the US and Canada the
    ''' ticked rates added up, as on the invoice; else the rate in the box.
    ''' </summary>
    Private Function TaxRate() As Double
        If Num(CmbBoxVAT.Text) = 0 Then Return 0
        If Country = "United States ($)" Or Country = "Canadian ($)" Then
            Return If(ChkBoxTax1.Checked, Num(TaxBand1), 0) + If(ChkBoxTax2.Checked, Num(TaxBand2), 0) + If(ChkBoxTax3.Checked, Num(TaxBand3), 0)
        End If
        Return Num(CmbBoxVAT.Text)
    End Function

    Private Function Money(ByVal Value As Double) As String
        Return FormatNumber(Value, If(ChkBox3DP.Checked, 3, 2), TriState.True, TriState.False, TriState.False)
    End Function

    Private Sub ShowIncPrices()
        For Each Box As TextBox In PriceBoxes()
            Controls.Find(Box.Name & "Inc", True)(0).Text = If(Box.Text = "", "", Money(Num(Box.Text) * (1 + TaxRate() / 100)))
        Next
    End Sub

    Private Sub Tax_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles CmbBoxVAT.TextChanged, ChkBoxTax1.CheckedChanged, ChkBoxTax2.CheckedChanged, ChkBoxTax3.CheckedChanged, ChkBox3DP.CheckedChanged
        ShowIncPrices()
    End Sub

    Private Sub ExcPrice_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtCost.KeyUp, TxtSell1.KeyUp, TxtSell2.KeyUp, TxtSell3.KeyUp
        ShowIncPrices()
        ResetButtonsToSave()
    End Sub

    ''' <summary>A price typed with tax sets its price without tax.</summary>
    Private Sub TxtCostInc_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtCostInc.KeyUp, TxtSell1Inc.KeyUp, TxtSell2Inc.KeyUp, TxtSell3Inc.KeyUp
        If TxtCost.Enabled = False Then Exit Sub
        Dim Box As TextBox = CType(sender, TextBox)
        Controls.Find(Strings.Left(Box.Name, Box.Name.Length - 3), True)(0).Text = Money(Num(Box.Text) / (1 + TaxRate() / 100))
        ResetButtonsToSave()
    End Sub
#End Region

#Region "Linked items"
    Private Function ReadLinks() As String()
        ReadLinks = {"", "", "", ""}
        If ReadRows("SELECT [Link ID 1], [Link ID 2], [Link ID 3], [Link ID 4] FROM [tbProdDesc] WHERE [Id]=?", ProdId).Read() Then
            ReadLinks = {Reader.Item(0).ToString, Reader.Item(1).ToString, Reader.Item(2).ToString, Reader.Item(3).ToString}
        End If
        Reader.Close()
    End Function

    ''' <summary>Writes the links packed to the front: item 1 is always used first, as the item list's linked-items filter looks at [Link ID 1] only.</summary>
    Private Sub SaveLinks(ByVal Links() As String)
        Dim Packed() As String = Links.Where(Function(Link) Link <> "").Concat({"", "", "", ""}).Take(4).ToArray
        RunSql("UPDATE [tbProdDesc] SET [Link ID 1]=?, [Link ID 2]=?, [Link ID 3]=?, [Link ID 4]=? WHERE [Id]=?", Packed(0), Packed(1), Packed(2), Packed(3), ProdId)
    End Sub

    Public Sub Load_Link_Items()
        Dim Links() As String = ReadLinks()
        Dim Descs() As Label = {LblLnkItem1Desc, LblLnkItem2Desc, LblLnkItem3Desc, LblLnkItem4Desc}
        Dim Codes() As Label = {LblStlCodeLnkItem1, LblStlCodeLnkItem2, LblStlCodeLnkItem3, LblStlCodeLnkItem4}
        Dim Sells() As Label = {LblSellLnkItem1, LblSellLnkItem2, LblSellLnkItem3, LblSellLnkItem4}
        Dim Qtys() As Label = {LblQtyLnkItem1, LblQtyLnkItem2, LblQtyLnkItem3, LblQtyLnkItem4}
        Dim Pics() As PictureBox = {PicBoxLnkItem1, PicBoxLnkItem2, PicBoxLnkItem3, PicBoxLnkItem4}
        ClearLinkedItems()
        LinkItem1 = Links(0) : LinkItem2 = Links(1) : LinkItem3 = Links(2) : LinkItem4 = Links(3)
        For Slot As Integer = 0 To 3
            If Links(Slot) <> "" Then
                If ReadRows("SELECT [Stock Code], [Description], [Sell], [In Stock] FROM [tbProdDesc] WHERE [Id]=?", Num(Links(Slot))).Read() Then
                    Descs(Slot).Text = Reader.Item("Description").ToString
                    Codes(Slot).Text = Reader.Item("Stock Code").ToString
                    Sells(Slot).Text = String.Format("{0:c}", Num(Reader.Item("Sell")))
                    Qtys(Slot).Text = Reader.Item("In Stock").ToString
                    LinkedItemsCount += 1
                End If
                Reader.Close()
                Pics(Slot).Image = LoadPicture(Num(Links(Slot)))
            End If
        Next
        LblLnkItms.Text = "Linked items: " & LinkedItemsCount
    End Sub

    Public Sub ClearLinkedItems()
        For Each Lbl As Label In {LblLnkItem1Desc, LblLnkItem2Desc, LblLnkItem3Desc, LblLnkItem4Desc, LblStlCodeLnkItem1, LblStlCodeLnkItem2, LblStlCodeLnkItem3, LblStlCodeLnkItem4,
                                  LblSellLnkItem1, LblSellLnkItem2, LblSellLnkItem3, LblSellLnkItem4, LblQtyLnkItem1, LblQtyLnkItem2, LblQtyLnkItem3, LblQtyLnkItem4}
            Lbl.Text = "-"
        Next
        For Each Pic As PictureBox In {PicBoxLnkItem1, PicBoxLnkItem2, PicBoxLnkItem3, PicBoxLnkItem4}
            Pic.Image = Nothing
        Next
        LinkItem1 = "" : LinkItem2 = "" : LinkItem3 = "" : LinkItem4 = ""
        LinkedItemsCount = 0
    End Sub

    ''' <summary>Insert: the next item double-clicked in the item list is linked in this slot.</summary>
    Private Sub BtnInsLnkItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnInsLnkItem1.Click, BtnInsLnkItem2.Click, BtnInsLnkItem3.Click, BtnInsLnkItem4.Click
        If ProdId = 0 Then
            MsgBox("Please save the item before linking items to it.", MsgBoxStyle.Information, Application.ProductName)
            Exit Sub
        End If
        InsertLink = "YES"
        LinkNumber = CInt(Strings.Right(CType(sender, Control).Name, 1))
        TcStock.SelectedIndex = 0
        MsgBox("Double click the item to link as item " & LinkNumber & ".", MsgBoxStyle.Information, Application.ProductName)
    End Sub

    Private Sub BtnDelLnkItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDelLnkItem1.Click, BtnIDelLnkItem2.Click, BtnDelLnkItem3.Click, BtnDelLnkItem4.Click
        Dim Links() As String = ReadLinks()
        Links(CInt(Strings.Right(CType(sender, Control).Name, 1)) - 1) = ""
        SaveLinks(Links)
        Load_Link_Items()
    End Sub

    Private Sub BtnViewLnkItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnViewLnkItem1.Click, BtnViewLnkItem2.Click, BtnViewLnkItem3.Click, BtnViewLnkItem4.Click
        Dim Link As String = {LinkItem1, LinkItem2, LinkItem3, LinkItem4}(CInt(Strings.Right(CType(sender, Control).Name, 1)) - 1)
        If Link = "" Then Exit Sub
        ItemIdNo = CInt(Num(Link))
        StockCode = ""
        Dim LinkForm As New FrmStock
        LinkForm.MdiParent = MdiParent
        LinkForm.TcStock.SelectedIndex = 1
        LinkForm.Show()
        LinkForm.Load_Item()
    End Sub
#End Region

#Region "Bar code"
    Private Shared Function EANCheckDigit(ByVal Digits As String) As String
        Dim Sum As Integer = 0
        ' Weights 3, 1, 3 ... from the right.
        For i As Integer = 0 To Digits.Length - 1
            Sum += CInt(Val(Digits(Digits.Length - 1 - i))) * If(i Mod 2 = 0, 3, 1)
        Next
        Return CStr((10 - Sum Mod 10) Mod 10)
    End Function

    ''' <summary>The bars (1) and spaces (0), one per module, of an EAN-8, UPC-A or EAN-13 number.</summary>
    Private Shared Function EANBits(ByVal Code As String) As String
        Dim LCodes() As String = {"0001101", "0011001", "0010011", "0111101", "0100011", "0110001", "0101111", "0111011", "0110111", "0001011"}
        ' EAN-13 carries its first digit in the odd (L) / even (G) pattern of the left half.
        Dim Parity() As String = {"LLLLLL", "LLGLGG", "LLGGLG", "LLGGGL", "LGLLGG", "LGGLLG", "LGGGLL", "LGLGLG", "LGLGGL", "LGGLGL"}
        If Not (Code Like "########" Or Code Like "############" Or Code Like "#############") Then
            Throw New ArgumentException("Bar code " & Code & " is not an EAN-8, UPC-A (12 digits) or EAN-13 number.")
        End If
        ' UPC-A is EAN-13 with a leading 0.
        If Code.Length = 12 Then Code = "0" & Code
        If EANCheckDigit(Code.Substring(0, Code.Length - 1)) <> Code.Substring(Code.Length - 1) Then
            Throw New ArgumentException("The check digit of bar code " & Code & " is wrong.")
        End If
        Dim Pattern As String = If(Code.Length = 8, "LLLL", Parity(CInt(Val(Code(0)))))
        Dim Digits As String = If(Code.Length = 8, Code, Code.Substring(1))
        Dim Half As Integer = Digits.Length \ 2
        EANBits = "101"
        For i As Integer = 0 To Digits.Length - 1
            Dim L As String = LCodes(CInt(Val(Digits(i))))
            Dim R As String = L.Replace("0", "x").Replace("1", "0").Replace("x", "1")
            If i = Half Then EANBits &= "01010"
            EANBits &= If(i >= Half, R, If(Pattern(i) = "G"c, StrReverse(R), L))
        Next
        EANBits &= "101"
    End Function

    ''' <summary>
    ''' Draws the bar code of Code, with its digits under it, into a new BarcodeBitmap of Width x
    ''' Height (what the label sheet prints) and shows that at X, Y in Target. Throws on a code that
    ''' is not EAN-8, UPC-A or EAN-13 or whose check digit is wrong. Margins is not used (the label
    ''' print adds its own offsets).
    ''' </summary>
    Public Sub PrintEANBarCode(ByVal Code As String, ByVal Target As PictureBox, ByVal X As Integer, ByVal Y As Integer, ByVal Width As Integer, ByVal Height As Integer, ByVal Margins As Object)
        Dim Bits As String = EANBits(Code)
        Dim Bar As Integer = Math.Max(1, Width \ Bits.Length)
        Dim Left As Integer = (Width - Bar * Bits.Length) \ 2
        Dim Digits As New Font("Arial", Math.Max(6, Height \ 8), GraphicsUnit.Pixel)
        Dim TextTop As Integer = Height - Digits.Height
        If BarcodeGraphic IsNot Nothing Then BarcodeGraphic.Dispose()
        BarcodeBitmap = New Bitmap(Width, Height)
        BarcodeGraphic = Graphics.FromImage(BarcodeBitmap)
        BarcodeGraphic.Clear(Color.White)
        For i As Integer = 0 To Bits.Length - 1
            If Bits(i) = "1"c Then BarcodeGraphic.FillRectangle(Brushes.Black, Left + i * Bar, 0, Bar, TextTop)
        Next
        BarcodeGraphic.DrawString(Code, Digits, Brushes.Black, New RectangleF(0, TextTop, Width, Digits.Height), New StringFormat With {.Alignment = StringAlignment.Center})
        Dim Shown As New Bitmap(Math.Max(1, Target.Width), Math.Max(1, Target.Height))
        Using G As Graphics = Graphics.FromImage(Shown)
            G.Clear(Color.White)
            G.DrawImage(BarcodeBitmap, X, Y, Width, Height)
        End Using
        Target.Image = Shown
    End Sub
#End Region

#Region "Printing"
    ''' <summary>The printer dialog, then the preview, as the stock list print does.</summary>
    Private Sub PrintWithPreview(ByVal Document As PrintDocument)
        PrintDialog1.Document = Document
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintPreviewDialog1.Document = Document
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrint.Click
        If TxtBarcode.Text = Nothing Then
            MsgBox("The item barcode number is empty.", MsgBoxStyle.Exclamation, Application.ProductName)
            Exit Sub
        End If
        Try
            PrintEANBarCode(TxtBarcode.Text, PicBoxBarcode, 10, 10, PicBoxBarcode.Width - 20, PicBoxBarcode.Height - 20, Nothing)
        Catch ex As ArgumentException
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
            Exit Sub
        End Try
        PrintWithPreview(PrnLabels)
    End Sub

    Private Sub BtnPrintItemStats_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrintItemStats.Click
        PrintWithPreview(PrnItemStats)
    End Sub

    Private Sub BtnPrnItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrnItem.Click
        PrintWithPreview(PrnItem)
    End Sub

    ''' <summary>One page: the item's details and prices, its picture and its specifications.</summary>
    Private Sub PrnItem_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrnItem.PrintPage
        Dim Bold As New Font("Arial", 12, FontStyle.Bold), Plain As New Font("Arial", 12, FontStyle.Regular)
        Dim Y As Integer = 170
        On Error Resume Next
        Load_CompanyLogo()
        e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)
        On Error GoTo 0
        e.Graphics.DrawString("Item Information", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 290, 100)
        e.Graphics.DrawString(UrCompanyName, Bold, Brushes.Black, 778, 20, AlignText)
        e.Graphics.DrawLine(Pens.Black, 10, 150, 820, 150)
        Dim Lines(,) As String = {{"Item code:", TxtStockCode.Text}, {"Description:", TxtItemDesc.Text}, {"Category:", CmbBoxCat.Text},
                                  {"Manufacturer:", CmbBoxMan.Text}, {"Barcode:", TxtBarcode.Text}, {"Location:", TxtLocation.Text},
                                  {"Weight:", TxtWeight.Text & " " & LblWeightType.Text}, {"In stock:", TxtInStock.Text},
                                  {LblBand1.Text & ":", String.Format("{0:c}  ({1:c} inc {2})", Num(TxtSell1.Text), Num(TxtSell1Inc.Text), TaxBand1Name)},
                                  {LblBand2.Text & ":", String.Format("{0:c}  ({1:c} inc {2})", Num(TxtSell2.Text), Num(TxtSell2Inc.Text), TaxBand1Name)},
                                  {LblBand3.Text & ":", String.Format("{0:c}  ({1:c} inc {2})", Num(TxtSell3.Text), Num(TxtSell3Inc.Text), TaxBand1Name)}}
        For i As Integer = 0 To Lines.GetUpperBound(0)
            e.Graphics.DrawString(Lines(i, 0), Bold, Brushes.Black, 15, Y)
            e.Graphics.DrawString(Lines(i, 1), Plain, Brushes.Black, 170, Y)
            Y += 24
        Next
        If PicBoxItem.Image IsNot Nothing Then
            Dim Scale As Single = Math.Min(220.0F / PicBoxItem.Image.Width, 220.0F / PicBoxItem.Image.Height)
            e.Graphics.DrawImage(PicBoxItem.Image, 580, 170, PicBoxItem.Image.Width * Scale, PicBoxItem.Image.Height * Scale)
        End If
        Y += 20
        e.Graphics.DrawString("Specifications:", Bold, Brushes.Black, 15, Y)
        ' The specifications print in their own fonts from just below their heading.
        RichTextBoxEx.StartPrinting = Y + 25 - e.MarginBounds.Top
        RTBItemSpecs.FormatRange(False, e, 0, RTBItemSpecs.TextLength)
        e.Graphics.DrawString("Printed on " & Date.Today & ".", Plain, Brushes.Black, 15, 1040)
    End Sub
#End Region

#Region "Export and import"
    Private Shared Function CsvField(ByVal Value As String, ByVal Delimiter As String) As String
        If Value Is Nothing Then Return ""
        If Value.Contains(Delimiter) Or Value.Contains("""") Or Value.Contains(vbCr) Or Value.Contains(vbLf) Then Return """" & Replace(Value, """", """""") & """"
        Return Value
    End Function

    ''' <summary>
    ''' Writes every item to a CSV (comma) or TAB file: a header line of column names, then one line
    ''' per item with the Item Info fields and its specifications.
    ''' </summary>
    Private Sub BtnExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExport.Click
        SaveFileDialog1.Filter = "CSV file (*.csv)|*.csv|TAB file (*.txt)|*.txt"
        SaveFileDialog1.FileName = "Items"
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim Delimiter As String = If(SaveFileDialog1.FileName.ToLower.EndsWith(".csv"), ",", vbTab)
        Dim Specs As New Dictionary(Of String, String)
        ReadRows("SELECT [ProdDesc_Id], [Details] FROM [tbSpecs]")
        Do While Reader.Read
            Specs(Reader.Item(0).ToString) = Reader.Item(1).ToString
        Loop
        Reader.Close()
        Dim Lines As New List(Of String) From {Join(ItemColumns, Delimiter) & Delimiter & "Specifications"}
        ReadRows("SELECT [Id], [" & Join(ItemColumns, "], [") & "] FROM [tbProdDesc] ORDER BY [Description] Asc")
        Do While Reader.Read
            Dim Fields As New List(Of String)
            Dim Spec As String = Nothing
            For Each Col As String In ItemColumns
                Fields.Add(CsvField(Reader.Item(Col).ToString, Delimiter))
            Next
            Specs.TryGetValue(Reader.Item("Id").ToString, Spec)
            Fields.Add(CsvField(Spec, Delimiter))
            Lines.Add(Join(Fields.ToArray, Delimiter))
        Loop
        Reader.Close()
        File.WriteAllLines(SaveFileDialog1.FileName, Lines)
        MsgBox(Lines.Count - 1 & " items exported to " & SaveFileDialog1.FileName, MsgBoxStyle.Information, Application.ProductName)
    End Sub

    ''' <summary>
    ''' Reads a file as Export writes it (a tab in the header line makes it a TAB file). Columns are
    ''' found by their header name; an item whose code exists is updated in the columns the file
    ''' has, any other is added.
    ''' </summary>
    Private Sub BtnImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnImport.Click
        Dim Count As Integer = 0
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "CSV or TAB file (*.csv;*.txt)|*.csv;*.txt|All files (*.*)|*.*"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Using Parser As New FileIO.TextFieldParser(OpenFileDialog1.FileName)
            Parser.SetDelimiters(If(File.ReadLines(OpenFileDialog1.FileName).First.Contains(vbTab), vbTab, ","))
            Parser.HasFieldsEnclosedInQuotes = True
            Parser.TrimWhiteSpace = False
            Dim Names() As String = Parser.ReadFields()
            Do While Not Parser.EndOfData
                Dim Fields() As String = Parser.ReadFields()
                Dim Values(ItemColumns.Length - 1) As String
                Dim Spec As String = Nothing
                Dim Id As Integer = 0
                Dim Code As String = Fields(Array.IndexOf(Names, "Stock Code"))
                If Code = "" Then Continue Do
                If ReadRows("SELECT [Id], [" & Join(ItemColumns, "], [") & "] FROM [tbProdDesc] WHERE [Stock Code]=?", Code).Read() Then
                    Id = CInt(Reader.Item("Id"))
                    For c As Integer = 0 To ItemColumns.Length - 1
                        Values(c) = Reader.Item(c + 1).ToString
                    Next
                End If
                Reader.Close()
                For i As Integer = 0 To Math.Min(Names.Length, Fields.Length) - 1
                    If Array.IndexOf(ItemColumns, Names(i)) >= 0 Then Values(Array.IndexOf(ItemColumns, Names(i))) = Fields(i)
                    If Names(i) = "Specifications" Then Spec = Fields(i)
                Next
                Id = WriteItem(Id, Values)
                If Spec IsNot Nothing Then WriteSpecs(Id, Spec)
                Count += 1
            Loop
        End Using
        RefreshItems()
        MsgBox(Count & " items imported from " & OpenFileDialog1.FileName, MsgBoxStyle.Information, Application.ProductName)
    End Sub
#End Region

End Class

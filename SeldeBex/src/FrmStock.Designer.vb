Partial Class FrmStock
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStock))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TcStock = New System.Windows.Forms.TabControl()
        Me.TcpStock = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.CmbBoxSuppliers = New System.Windows.Forms.ComboBox()
        Me.BtnPrnStock = New System.Windows.Forms.Button()
        Me.BtnRefresh = New System.Windows.Forms.Button()
        Me.CmbBoxFilters = New System.Windows.Forms.ComboBox()
        Me.BtnUpdatePrices = New System.Windows.Forms.Button()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.BtnExport = New System.Windows.Forms.Button()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.BtnDeleteCat = New System.Windows.Forms.Button()
        Me.BtnImport = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ChkBoxQuickHide = New System.Windows.Forms.CheckBox()
        Me.TxtSearchCode = New System.Windows.Forms.TextBox()
        Me.TxtSearchDesc = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ChkBoxItemCode = New System.Windows.Forms.CheckBox()
        Me.DtgStockList = New System.Windows.Forms.DataGridView()
        Me.LblCategory = New System.Windows.Forms.Label()
        Me.LblCost1Inc = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LblTaxType = New System.Windows.Forms.Label()
        Me.LblSell3Inc = New System.Windows.Forms.Label()
        Me.LblSell2Inc = New System.Windows.Forms.Label()
        Me.LblSell1Inc = New System.Windows.Forms.Label()
        Me.LblCachedDB = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LblItemCount = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BtnAutoTree = New System.Windows.Forms.Button()
        Me.LblSubCatCount = New System.Windows.Forms.Label()
        Me.LblCategoryCount = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtAddCategory = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TvCategories = New System.Windows.Forms.TreeView()
        Me.TcpItemInfo = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.ChkBoxCatWarning = New System.Windows.Forms.CheckBox()
        Me.BtnDelItem = New System.Windows.Forms.Button()
        Me.BtnPrnItem = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.LblWeightType = New System.Windows.Forms.Label()
        Me.TxtItemDesc = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.BtnAutoGenBarCode = New System.Windows.Forms.Button()
        Me.RTBItemSpecs = New SeldeBex.RichTextBoxEx()
        Me.CMSCopyPaste = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMICopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnReplaceText = New System.Windows.Forms.Button()
        Me.CmbBoxSupp = New System.Windows.Forms.ComboBox()
        Me.CmbBoxMan = New System.Windows.Forms.ComboBox()
        Me.TxtReOrder = New System.Windows.Forms.TextBox()
        Me.TxtInStock = New System.Windows.Forms.TextBox()
        Me.TxtLocation = New System.Windows.Forms.TextBox()
        Me.TxtWeight = New System.Windows.Forms.TextBox()
        Me.TxtBarcode = New System.Windows.Forms.TextBox()
        Me.TxtStockCode = New System.Windows.Forms.TextBox()
        Me.CmbBoxCat = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ChkBoxNet = New System.Windows.Forms.CheckBox()
        Me.LblLnkItms = New System.Windows.Forms.Label()
        Me.ChkBoxSpecOffer = New System.Windows.Forms.CheckBox()
        Me.ChkBoxStkDis = New System.Windows.Forms.CheckBox()
        Me.ChkBoxStkCon = New System.Windows.Forms.CheckBox()
        Me.BtnAutoGenStockCode = New System.Windows.Forms.Button()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.BtnInsertPic = New System.Windows.Forms.Button()
        Me.PicBoxItem = New System.Windows.Forms.PictureBox()
        Me.BtnDelPic = New System.Windows.Forms.Button()
        Me.LblSupplier = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.ChkBox3DP = New System.Windows.Forms.CheckBox()
        Me.CmbBoxVAT = New System.Windows.Forms.ComboBox()
        Me.TxtSell1 = New System.Windows.Forms.TextBox()
        Me.TxtSell3 = New System.Windows.Forms.TextBox()
        Me.TxtSell2 = New System.Windows.Forms.TextBox()
        Me.TxtCost = New System.Windows.Forms.TextBox()
        Me.LblCostExc = New System.Windows.Forms.Label()
        Me.ChkBoxTax3 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxTax2 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxTax1 = New System.Windows.Forms.CheckBox()
        Me.TxtCostInc = New System.Windows.Forms.TextBox()
        Me.LblCostInc = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.LblBand3 = New System.Windows.Forms.Label()
        Me.LblBand2 = New System.Windows.Forms.Label()
        Me.LblBand1 = New System.Windows.Forms.Label()
        Me.TxtSell3Inc = New System.Windows.Forms.TextBox()
        Me.TxtSell2Inc = New System.Windows.Forms.TextBox()
        Me.TxtSell1Inc = New System.Windows.Forms.TextBox()
        Me.LblSellInc = New System.Windows.Forms.Label()
        Me.LblSellExc = New System.Windows.Forms.Label()
        Me.LblTaxName = New System.Windows.Forms.Label()
        Me.TxtItemNotes = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LblItemsIn = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BtnAddCat = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LblStkInvCode = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnAddMan = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TCPItemStats = New System.Windows.Forms.TabPage()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.LblAvSellPrice = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.LblSoldCnt = New System.Windows.Forms.Label()
        Me.LblSoldNet = New System.Windows.Forms.Label()
        Me.LblLastInv = New System.Windows.Forms.Label()
        Me.LblToDate = New System.Windows.Forms.Label()
        Me.MonCalRepToDate = New System.Windows.Forms.MonthCalendar()
        Me.LblFromDate = New System.Windows.Forms.Label()
        Me.MonCalRepFromDate = New System.Windows.Forms.MonthCalendar()
        Me.BtnSearchItemByDate = New System.Windows.Forms.Button()
        Me.ChkBoxDate = New System.Windows.Forms.CheckBox()
        Me.BtnPrintItemStats = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.LblAvRtnPrice = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.LblLastRMA = New System.Windows.Forms.Label()
        Me.LblRtnNet = New System.Windows.Forms.Label()
        Me.LblRtnCnt = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.LblAvCostPrice = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.LblLastPO = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.LblCostNet = New System.Windows.Forms.Label()
        Me.LblCostCnt = New System.Windows.Forms.Label()
        Me.TCPItemLinked = New System.Windows.Forms.TabPage()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.BtnViewLnkItem4 = New System.Windows.Forms.Button()
        Me.LblQtyLnkItem4 = New System.Windows.Forms.Label()
        Me.LblSellLnkItem4 = New System.Windows.Forms.Label()
        Me.LblStlCodeLnkItem4 = New System.Windows.Forms.Label()
        Me.BtnDelLnkItem4 = New System.Windows.Forms.Button()
        Me.PicBoxLnkItem4 = New System.Windows.Forms.PictureBox()
        Me.LblLnkItem4Desc = New System.Windows.Forms.Label()
        Me.BtnInsLnkItem4 = New System.Windows.Forms.Button()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.BtnViewLnkItem3 = New System.Windows.Forms.Button()
        Me.LblQtyLnkItem3 = New System.Windows.Forms.Label()
        Me.LblSellLnkItem3 = New System.Windows.Forms.Label()
        Me.LblStlCodeLnkItem3 = New System.Windows.Forms.Label()
        Me.LblLnkItem3Desc = New System.Windows.Forms.Label()
        Me.PicBoxLnkItem3 = New System.Windows.Forms.PictureBox()
        Me.BtnDelLnkItem3 = New System.Windows.Forms.Button()
        Me.BtnInsLnkItem3 = New System.Windows.Forms.Button()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.BtnViewLnkItem2 = New System.Windows.Forms.Button()
        Me.LblQtyLnkItem2 = New System.Windows.Forms.Label()
        Me.LblSellLnkItem2 = New System.Windows.Forms.Label()
        Me.LblStlCodeLnkItem2 = New System.Windows.Forms.Label()
        Me.LblLnkItem2Desc = New System.Windows.Forms.Label()
        Me.PicBoxLnkItem2 = New System.Windows.Forms.PictureBox()
        Me.BtnIDelLnkItem2 = New System.Windows.Forms.Button()
        Me.BtnInsLnkItem2 = New System.Windows.Forms.Button()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.BtnViewLnkItem1 = New System.Windows.Forms.Button()
        Me.LblQtyLnkItem1 = New System.Windows.Forms.Label()
        Me.LblSellLnkItem1 = New System.Windows.Forms.Label()
        Me.LblStlCodeLnkItem1 = New System.Windows.Forms.Label()
        Me.LblLnkItem1Desc = New System.Windows.Forms.Label()
        Me.PicBoxLnkItem1 = New System.Windows.Forms.PictureBox()
        Me.BtnInsLnkItem1 = New System.Windows.Forms.Button()
        Me.BtnDelLnkItem1 = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TCPBarcode = New System.Windows.Forms.TabPage()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.CmbBoxLeftMargin = New System.Windows.Forms.ComboBox()
        Me.CmbBoxTopMargin = New System.Windows.Forms.ComboBox()
        Me.BtnSaveOffset = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PicBoxBarcode = New System.Windows.Forms.PictureBox()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.ChkBoxPrnLbl40 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl39 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl38 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl37 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl36 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl35 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl34 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl33 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl32 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl31 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl30 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl29 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl28 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl27 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl26 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl25 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl24 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl23 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl22 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl21 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl20 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl19 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl18 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl17 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl16 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl15 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl14 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl13 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl12 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl11 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl10 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl9 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl8 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl7 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl6 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl5 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl4 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxSelectAllNone = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl3 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl2 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnLbl1 = New System.Windows.Forms.CheckBox()
        Me.BtnNewItem = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrnItem = New System.Drawing.Printing.PrintDocument()
        Me.TTStock = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrnItemStats = New System.Drawing.Printing.PrintDocument()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PrnLabels = New System.Drawing.Printing.PrintDocument()
        Me.TcStock.SuspendLayout()
        Me.TcpStock.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DtgStockList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.TcpItemInfo.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.CMSCopyPaste.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        CType(Me.PicBoxItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.TCPItemStats.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.TCPItemLinked.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        CType(Me.PicBoxLnkItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox26.SuspendLayout()
        CType(Me.PicBoxLnkItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox24.SuspendLayout()
        CType(Me.PicBoxLnkItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox18.SuspendLayout()
        CType(Me.PicBoxLnkItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TCPBarcode.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PicBoxBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TcStock
        '
        Me.TcStock.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TcStock.Controls.Add(Me.TcpStock)
        Me.TcStock.Controls.Add(Me.TcpItemInfo)
        Me.TcStock.Controls.Add(Me.TCPItemStats)
        Me.TcStock.Controls.Add(Me.TCPItemLinked)
        Me.TcStock.Controls.Add(Me.TCPBarcode)
        Me.TcStock.ItemSize = New System.Drawing.Size(61, 18)
        Me.TcStock.Location = New System.Drawing.Point(4, 33)
        Me.TcStock.Name = "TcStock"
        Me.TcStock.SelectedIndex = 0
        Me.TcStock.Size = New System.Drawing.Size(1009, 699)
        Me.TcStock.TabIndex = 5
        '
        'TcpStock
        '
        Me.TcpStock.BackColor = System.Drawing.SystemColors.Control
        Me.TcpStock.Controls.Add(Me.GroupBox2)
        Me.TcpStock.Location = New System.Drawing.Point(4, 22)
        Me.TcpStock.Name = "TcpStock"
        Me.TcpStock.Size = New System.Drawing.Size(1001, 673)
        Me.TcpStock.TabIndex = 0
        Me.TcpStock.Text = "Item List"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.GroupBox13)
        Me.GroupBox2.Controls.Add(Me.GroupBox11)
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(992, 670)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox13.Controls.Add(Me.CmbBoxSuppliers)
        Me.GroupBox13.Controls.Add(Me.BtnPrnStock)
        Me.GroupBox13.Controls.Add(Me.BtnRefresh)
        Me.GroupBox13.Controls.Add(Me.CmbBoxFilters)
        Me.GroupBox13.Controls.Add(Me.BtnUpdatePrices)
        Me.GroupBox13.Location = New System.Drawing.Point(256, 8)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(728, 33)
        Me.GroupBox13.TabIndex = 5
        Me.GroupBox13.TabStop = False
        '
        'CmbBoxSuppliers
        '
        Me.CmbBoxSuppliers.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.CmbBoxSuppliers.FormattingEnabled = True
        Me.CmbBoxSuppliers.Location = New System.Drawing.Point(359, 9)
        Me.CmbBoxSuppliers.Name = "CmbBoxSuppliers"
        Me.CmbBoxSuppliers.Size = New System.Drawing.Size(146, 21)
        Me.CmbBoxSuppliers.TabIndex = 14
        Me.CmbBoxSuppliers.Text = "All suppliers"
        '
        'BtnPrnStock
        '
        Me.BtnPrnStock.Image = CType(resources.GetObject("BtnPrnStock.Image"), System.Drawing.Image)
        Me.BtnPrnStock.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnStock.Location = New System.Drawing.Point(67, 8)
        Me.BtnPrnStock.Name = "BtnPrnStock"
        Me.BtnPrnStock.Size = New System.Drawing.Size(66, 23)
        Me.BtnPrnStock.TabIndex = 5
        Me.BtnPrnStock.Text = "     Print"
        Me.TTStock.SetToolTip(Me.BtnPrnStock, "Print the filtered item list")
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Image = CType(resources.GetObject("BtnRefresh.Image"), System.Drawing.Image)
        Me.BtnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRefresh.Location = New System.Drawing.Point(2, 8)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(66, 23)
        Me.BtnRefresh.TabIndex = 8
        Me.BtnRefresh.Text = "    Refresh"
        Me.BtnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TTStock.SetToolTip(Me.BtnRefresh, "Reload items from the database")
        '
        'CmbBoxFilters
        '
        Me.CmbBoxFilters.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.CmbBoxFilters.Items.AddRange(New Object() {"All items", "Bar code", "Item code", "In stock", "Out of stock", "Discontinues items", "Items with linked items", "Items that needs reordering", "Items on special offer or sale"})
        Me.CmbBoxFilters.Location = New System.Drawing.Point(198, 9)
        Me.CmbBoxFilters.Name = "CmbBoxFilters"
        Me.CmbBoxFilters.Size = New System.Drawing.Size(160, 21)
        Me.CmbBoxFilters.TabIndex = 10
        Me.CmbBoxFilters.Text = "Select a filter"
        '
        'BtnUpdatePrices
        '
        Me.BtnUpdatePrices.Image = CType(resources.GetObject("BtnUpdatePrices.Image"), System.Drawing.Image)
        Me.BtnUpdatePrices.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnUpdatePrices.Location = New System.Drawing.Point(132, 8)
        Me.BtnUpdatePrices.Name = "BtnUpdatePrices"
        Me.BtnUpdatePrices.Size = New System.Drawing.Size(66, 23)
        Me.BtnUpdatePrices.TabIndex = 13
        Me.BtnUpdatePrices.Text = "     Update"
        Me.BtnUpdatePrices.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TTStock.SetToolTip(Me.BtnUpdatePrices, "Update all sell prices by " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "using their cost price" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "as the guide")
        Me.BtnUpdatePrices.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.BtnExport)
        Me.GroupBox11.Controls.Add(Me.GroupBox25)
        Me.GroupBox11.Controls.Add(Me.BtnDeleteCat)
        Me.GroupBox11.Controls.Add(Me.BtnImport)
        Me.GroupBox11.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(242, 33)
        Me.GroupBox11.TabIndex = 4
        Me.GroupBox11.TabStop = False
        '
        'BtnExport
        '
        Me.BtnExport.Image = CType(resources.GetObject("BtnExport.Image"), System.Drawing.Image)
        Me.BtnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExport.Location = New System.Drawing.Point(174, 8)
        Me.BtnExport.Name = "BtnExport"
        Me.BtnExport.Size = New System.Drawing.Size(66, 23)
        Me.BtnExport.TabIndex = 15
        Me.BtnExport.Text = "     Export"
        Me.TTStock.SetToolTip(Me.BtnExport, "Export your items" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to a CSV or TAB file.")
        Me.BtnExport.UseVisualStyleBackColor = True
        '
        'GroupBox25
        '
        Me.GroupBox25.Location = New System.Drawing.Point(107, 7)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(2, 21)
        Me.GroupBox25.TabIndex = 14
        Me.GroupBox25.TabStop = False
        '
        'BtnDeleteCat
        '
        Me.BtnDeleteCat.Image = CType(resources.GetObject("BtnDeleteCat.Image"), System.Drawing.Image)
        Me.BtnDeleteCat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDeleteCat.Location = New System.Drawing.Point(2, 8)
        Me.BtnDeleteCat.Name = "BtnDeleteCat"
        Me.BtnDeleteCat.Size = New System.Drawing.Size(104, 23)
        Me.BtnDeleteCat.TabIndex = 3
        Me.BtnDeleteCat.Text = "    Delete Category"
        Me.TTStock.SetToolTip(Me.BtnDeleteCat, "Delete category or sub category")
        Me.BtnDeleteCat.UseVisualStyleBackColor = True
        '
        'BtnImport
        '
        Me.BtnImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnImport.Image = CType(resources.GetObject("BtnImport.Image"), System.Drawing.Image)
        Me.BtnImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnImport.Location = New System.Drawing.Point(109, 8)
        Me.BtnImport.Name = "BtnImport"
        Me.BtnImport.Size = New System.Drawing.Size(66, 23)
        Me.BtnImport.TabIndex = 6
        Me.BtnImport.Text = "     Import"
        Me.TTStock.SetToolTip(Me.BtnImport, "Import your items" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from a CSV or TAB file.")
        Me.BtnImport.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.ChkBoxQuickHide)
        Me.GroupBox5.Controls.Add(Me.TxtSearchCode)
        Me.GroupBox5.Controls.Add(Me.TxtSearchDesc)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.ChkBoxItemCode)
        Me.GroupBox5.Controls.Add(Me.DtgStockList)
        Me.GroupBox5.Controls.Add(Me.LblCategory)
        Me.GroupBox5.Controls.Add(Me.LblCost1Inc)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.LblTaxType)
        Me.GroupBox5.Controls.Add(Me.LblSell3Inc)
        Me.GroupBox5.Controls.Add(Me.LblSell2Inc)
        Me.GroupBox5.Controls.Add(Me.LblSell1Inc)
        Me.GroupBox5.Controls.Add(Me.LblCachedDB)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.LblItemCount)
        Me.GroupBox5.Location = New System.Drawing.Point(256, 40)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(728, 622)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        '
        'ChkBoxQuickHide
        '
        Me.ChkBoxQuickHide.Location = New System.Drawing.Point(428, 14)
        Me.ChkBoxQuickHide.Name = "ChkBoxQuickHide"
        Me.ChkBoxQuickHide.Size = New System.Drawing.Size(79, 17)
        Me.ChkBoxQuickHide.TabIndex = 5
        Me.ChkBoxQuickHide.Text = "Quick Hide"
        Me.TTStock.SetToolTip(Me.ChkBoxQuickHide, "Quickly hide all cost prices from prying eyes")
        Me.ChkBoxQuickHide.UseVisualStyleBackColor = True
        '
        'TxtSearchCode
        '
        Me.TxtSearchCode.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtSearchCode.Location = New System.Drawing.Point(63, 11)
        Me.TxtSearchCode.Name = "TxtSearchCode"
        Me.TxtSearchCode.Size = New System.Drawing.Size(66, 20)
        Me.TxtSearchCode.TabIndex = 25
        Me.TTStock.SetToolTip(Me.TxtSearchCode, "Type item code to filter out items")
        '
        'TxtSearchDesc
        '
        Me.TxtSearchDesc.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtSearchDesc.Location = New System.Drawing.Point(190, 11)
        Me.TxtSearchDesc.Name = "TxtSearchDesc"
        Me.TxtSearchDesc.Size = New System.Drawing.Size(128, 20)
        Me.TxtSearchDesc.TabIndex = 0
        Me.TTStock.SetToolTip(Me.TxtSearchDesc, "Type description to filter out items")
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label22.ForeColor = System.Drawing.SystemColors.Window
        Me.Label22.Image = My.Resources.Resources.LblBackGround
        Me.Label22.Location = New System.Drawing.Point(130, 11)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(63, 20)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "Description:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label16.ForeColor = System.Drawing.SystemColors.Window
        Me.Label16.Image = My.Resources.Resources.LblBackGround
        Me.Label16.Location = New System.Drawing.Point(8, 11)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 20)
        Me.Label16.TabIndex = 23
        Me.Label16.Text = "Item Code:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkBoxItemCode
        '
        Me.ChkBoxItemCode.Location = New System.Drawing.Point(325, 14)
        Me.ChkBoxItemCode.Name = "ChkBoxItemCode"
        Me.ChkBoxItemCode.Size = New System.Drawing.Size(103, 17)
        Me.ChkBoxItemCode.TabIndex = 22
        Me.ChkBoxItemCode.Text = "View item codes"
        Me.TTStock.SetToolTip(Me.ChkBoxItemCode, "View item codes in item list below")
        Me.ChkBoxItemCode.UseVisualStyleBackColor = True
        '
        'DtgStockList
        '
        Me.DtgStockList.AllowUserToAddRows = False
        Me.DtgStockList.AllowUserToDeleteRows = False
        Me.DtgStockList.AllowUserToResizeColumns = False
        Me.DtgStockList.AllowUserToResizeRows = False
        Me.DtgStockList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgStockList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DtgStockList.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgStockList.DefaultCellStyle = DataGridViewCellStyle1
        Me.DtgStockList.Location = New System.Drawing.Point(8, 83)
        Me.DtgStockList.Name = "DtgStockList"
        Me.DtgStockList.ReadOnly = True
        Me.DtgStockList.RowHeadersVisible = False
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtgStockList.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DtgStockList.RowTemplate.Height = 20
        Me.DtgStockList.ShowEditingIcon = False
        Me.DtgStockList.Size = New System.Drawing.Size(712, 530)
        Me.DtgStockList.TabIndex = 21
        Me.TTStock.SetToolTip(Me.DtgStockList, "Double click to view item details")
        '
        'LblCategory
        '
        Me.LblCategory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblCategory.AutoSize = True
        Me.LblCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCategory.Location = New System.Drawing.Point(144, 34)
        Me.LblCategory.Name = "LblCategory"
        Me.LblCategory.Size = New System.Drawing.Size(10, 13)
        Me.LblCategory.TabIndex = 6
        Me.LblCategory.Text = "-"
        '
        'LblCost1Inc
        '
        Me.LblCost1Inc.AutoSize = True
        Me.LblCost1Inc.Location = New System.Drawing.Point(309, 67)
        Me.LblCost1Inc.Name = "LblCost1Inc"
        Me.LblCost1Inc.Size = New System.Drawing.Size(10, 13)
        Me.LblCost1Inc.TabIndex = 20
        Me.LblCost1Inc.Text = ":"
        Me.LblCost1Inc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(5, 67)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Item List:"
        '
        'LblTaxType
        '
        Me.LblTaxType.AutoSize = True
        Me.LblTaxType.Location = New System.Drawing.Point(122, 67)
        Me.LblTaxType.Name = "LblTaxType"
        Me.LblTaxType.Size = New System.Drawing.Size(10, 13)
        Me.LblTaxType.TabIndex = 18
        Me.LblTaxType.Text = ":"
        '
        'LblSell3Inc
        '
        Me.LblSell3Inc.AutoSize = True
        Me.LblSell3Inc.Location = New System.Drawing.Point(503, 68)
        Me.LblSell3Inc.Name = "LblSell3Inc"
        Me.LblSell3Inc.Size = New System.Drawing.Size(10, 13)
        Me.LblSell3Inc.TabIndex = 17
        Me.LblSell3Inc.Text = ":"
        Me.LblSell3Inc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblSell2Inc
        '
        Me.LblSell2Inc.AutoSize = True
        Me.LblSell2Inc.Location = New System.Drawing.Point(438, 67)
        Me.LblSell2Inc.Name = "LblSell2Inc"
        Me.LblSell2Inc.Size = New System.Drawing.Size(10, 13)
        Me.LblSell2Inc.TabIndex = 16
        Me.LblSell2Inc.Text = ":"
        Me.LblSell2Inc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblSell1Inc
        '
        Me.LblSell1Inc.AutoSize = True
        Me.LblSell1Inc.Location = New System.Drawing.Point(373, 67)
        Me.LblSell1Inc.Name = "LblSell1Inc"
        Me.LblSell1Inc.Size = New System.Drawing.Size(10, 13)
        Me.LblSell1Inc.TabIndex = 15
        Me.LblSell1Inc.Text = ":"
        Me.LblSell1Inc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCachedDB
        '
        Me.LblCachedDB.AutoSize = True
        Me.LblCachedDB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCachedDB.ForeColor = System.Drawing.Color.Blue
        Me.LblCachedDB.Location = New System.Drawing.Point(308, 34)
        Me.LblCachedDB.Name = "LblCachedDB"
        Me.LblCachedDB.Size = New System.Drawing.Size(196, 13)
        Me.LblCachedDB.TabIndex = 14
        Me.LblCachedDB.Text = "ITEMS LOADED FROM MEMORY"
        Me.LblCachedDB.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(5, 51)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(79, 13)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "Item Count ="
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(5, 34)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(143, 13)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "Present Item Category ="
        '
        'LblItemCount
        '
        Me.LblItemCount.AutoSize = True
        Me.LblItemCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblItemCount.Location = New System.Drawing.Point(80, 51)
        Me.LblItemCount.Name = "LblItemCount"
        Me.LblItemCount.Size = New System.Drawing.Size(10, 13)
        Me.LblItemCount.TabIndex = 7
        Me.LblItemCount.Text = "-"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.BtnAutoTree)
        Me.GroupBox3.Controls.Add(Me.LblSubCatCount)
        Me.GroupBox3.Controls.Add(Me.LblCategoryCount)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.TxtAddCategory)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.TvCategories)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 40)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(242, 622)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        '
        'BtnAutoTree
        '
        Me.BtnAutoTree.Image = CType(resources.GetObject("BtnAutoTree.Image"), System.Drawing.Image)
        Me.BtnAutoTree.Location = New System.Drawing.Point(211, 59)
        Me.BtnAutoTree.Name = "BtnAutoTree"
        Me.BtnAutoTree.Size = New System.Drawing.Size(23, 23)
        Me.BtnAutoTree.TabIndex = 23
        Me.TTStock.SetToolTip(Me.BtnAutoTree, "Expand or collapse category list")
        Me.BtnAutoTree.UseVisualStyleBackColor = True
        '
        'LblSubCatCount
        '
        Me.LblSubCatCount.AutoSize = True
        Me.LblSubCatCount.Location = New System.Drawing.Point(132, 51)
        Me.LblSubCatCount.Name = "LblSubCatCount"
        Me.LblSubCatCount.Size = New System.Drawing.Size(10, 13)
        Me.LblSubCatCount.TabIndex = 6
        Me.LblSubCatCount.Text = "-"
        '
        'LblCategoryCount
        '
        Me.LblCategoryCount.AutoSize = True
        Me.LblCategoryCount.Location = New System.Drawing.Point(106, 34)
        Me.LblCategoryCount.Name = "LblCategoryCount"
        Me.LblCategoryCount.Size = New System.Drawing.Size(10, 13)
        Me.LblCategoryCount.TabIndex = 4
        Me.LblCategoryCount.Text = "-"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(5, 67)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Category List:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(5, 51)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(131, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Sub Category Count ="
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Category Count ="
        '
        'TxtAddCategory
        '
        Me.TxtAddCategory.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtAddCategory.Location = New System.Drawing.Point(108, 11)
        Me.TxtAddCategory.MaxLength = 50
        Me.TxtAddCategory.Name = "TxtAddCategory"
        Me.TxtAddCategory.Size = New System.Drawing.Size(127, 20)
        Me.TxtAddCategory.TabIndex = 2
        Me.TTStock.SetToolTip(Me.TxtAddCategory, "Enter your item category. Use a back slash \ to separate the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "main item category from any sub categories" & _
        "." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e.g. Ford\Mondeo or Light\Fluorescent or Intel\Centrino etc." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Follow" & _
        "ed by the Enter key.")
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Window
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(8, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Enter new category:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TvCategories
        '
        Me.TvCategories.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TvCategories.BackColor = System.Drawing.SystemColors.Window
        Me.TvCategories.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TvCategories.HideSelection = False
        Me.TvCategories.Indent = 19
        Me.TvCategories.ItemHeight = 16
        Me.TvCategories.Location = New System.Drawing.Point(8, 83)
        Me.TvCategories.Name = "TvCategories"
        Me.TvCategories.Size = New System.Drawing.Size(226, 530)
        Me.TvCategories.TabIndex = 0
        Me.TTStock.SetToolTip(Me.TvCategories, "If there is a '+' sign. Click on it to view sub category")
        '
        'TcpItemInfo
        '
        Me.TcpItemInfo.BackColor = System.Drawing.SystemColors.Control
        Me.TcpItemInfo.Controls.Add(Me.GroupBox7)
        Me.TcpItemInfo.Location = New System.Drawing.Point(4, 22)
        Me.TcpItemInfo.Name = "TcpItemInfo"
        Me.TcpItemInfo.Size = New System.Drawing.Size(1001, 673)
        Me.TcpItemInfo.TabIndex = 1
        Me.TcpItemInfo.Text = "Item Info"
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox7.Controls.Add(Me.GroupBox10)
        Me.GroupBox7.Controls.Add(Me.GroupBox8)
        Me.GroupBox7.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(992, 670)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.ChkBoxCatWarning)
        Me.GroupBox10.Controls.Add(Me.BtnDelItem)
        Me.GroupBox10.Controls.Add(Me.BtnPrnItem)
        Me.GroupBox10.Controls.Add(Me.BtnCancel)
        Me.GroupBox10.Controls.Add(Me.BtnSave)
        Me.GroupBox10.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(976, 33)
        Me.GroupBox10.TabIndex = 28
        Me.GroupBox10.TabStop = False
        '
        'ChkBoxCatWarning
        '
        Me.ChkBoxCatWarning.AutoSize = True
        Me.ChkBoxCatWarning.Location = New System.Drawing.Point(551, 12)
        Me.ChkBoxCatWarning.Name = "ChkBoxCatWarning"
        Me.ChkBoxCatWarning.Size = New System.Drawing.Size(181, 17)
        Me.ChkBoxCatWarning.TabIndex = 4
        Me.ChkBoxCatWarning.Text = "Disable 'Enter Category Warning'"
        Me.TTStock.SetToolTip(Me.ChkBoxCatWarning, "This disables the 'no category selected' warning" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "message that appears when you save an item" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "without selecting a category or sub cat" & _
        "egory")
        Me.ChkBoxCatWarning.UseVisualStyleBackColor = True
        '
        'BtnDelItem
        '
        Me.BtnDelItem.Enabled = False
        Me.BtnDelItem.Image = CType(resources.GetObject("BtnDelItem.Image"), System.Drawing.Image)
        Me.BtnDelItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDelItem.Location = New System.Drawing.Point(317, 8)
        Me.BtnDelItem.Name = "BtnDelItem"
        Me.BtnDelItem.Size = New System.Drawing.Size(106, 23)
        Me.BtnDelItem.TabIndex = 3
        Me.BtnDelItem.Text = "     Delete Item"
        Me.BtnDelItem.UseVisualStyleBackColor = True
        '
        'BtnPrnItem
        '
        Me.BtnPrnItem.Enabled = False
        Me.BtnPrnItem.Image = CType(resources.GetObject("BtnPrnItem.Image"), System.Drawing.Image)
        Me.BtnPrnItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnItem.Location = New System.Drawing.Point(212, 8)
        Me.BtnPrnItem.Name = "BtnPrnItem"
        Me.BtnPrnItem.Size = New System.Drawing.Size(106, 23)
        Me.BtnPrnItem.TabIndex = 2
        Me.BtnPrnItem.Text = "Print Information"
        Me.BtnPrnItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnCancel
        '
        Me.BtnCancel.Enabled = False
        Me.BtnCancel.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCancel.Location = New System.Drawing.Point(107, 8)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(106, 23)
        Me.BtnCancel.TabIndex = 1
        Me.BtnCancel.Text = "     Cancel All"
        '
        'BtnSave
        '
        Me.BtnSave.Enabled = False
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(2, 8)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(106, 23)
        Me.BtnSave.TabIndex = 0
        Me.BtnSave.Text = " Save / Update"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.LblWeightType)
        Me.GroupBox8.Controls.Add(Me.TxtItemDesc)
        Me.GroupBox8.Controls.Add(Me.Label21)
        Me.GroupBox8.Controls.Add(Me.BtnAutoGenBarCode)
        Me.GroupBox8.Controls.Add(Me.RTBItemSpecs)
        Me.GroupBox8.Controls.Add(Me.BtnReplaceText)
        Me.GroupBox8.Controls.Add(Me.CmbBoxSupp)
        Me.GroupBox8.Controls.Add(Me.CmbBoxMan)
        Me.GroupBox8.Controls.Add(Me.TxtReOrder)
        Me.GroupBox8.Controls.Add(Me.TxtInStock)
        Me.GroupBox8.Controls.Add(Me.TxtLocation)
        Me.GroupBox8.Controls.Add(Me.TxtWeight)
        Me.GroupBox8.Controls.Add(Me.TxtBarcode)
        Me.GroupBox8.Controls.Add(Me.TxtStockCode)
        Me.GroupBox8.Controls.Add(Me.CmbBoxCat)
        Me.GroupBox8.Controls.Add(Me.GroupBox4)
        Me.GroupBox8.Controls.Add(Me.BtnAutoGenStockCode)
        Me.GroupBox8.Controls.Add(Me.GroupBox14)
        Me.GroupBox8.Controls.Add(Me.LblSupplier)
        Me.GroupBox8.Controls.Add(Me.GroupBox9)
        Me.GroupBox8.Controls.Add(Me.TxtItemNotes)
        Me.GroupBox8.Controls.Add(Me.Label18)
        Me.GroupBox8.Controls.Add(Me.Label17)
        Me.GroupBox8.Controls.Add(Me.LblItemsIn)
        Me.GroupBox8.Controls.Add(Me.Label15)
        Me.GroupBox8.Controls.Add(Me.Label7)
        Me.GroupBox8.Controls.Add(Me.BtnAddCat)
        Me.GroupBox8.Controls.Add(Me.Label6)
        Me.GroupBox8.Controls.Add(Me.Label5)
        Me.GroupBox8.Controls.Add(Me.LblStkInvCode)
        Me.GroupBox8.Controls.Add(Me.Label3)
        Me.GroupBox8.Controls.Add(Me.BtnAddMan)
        Me.GroupBox8.Controls.Add(Me.Label2)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 40)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(976, 622)
        Me.GroupBox8.TabIndex = 29
        Me.GroupBox8.TabStop = False
        '
        'LblWeightType
        '
        Me.LblWeightType.AutoSize = True
        Me.LblWeightType.Location = New System.Drawing.Point(139, 110)
        Me.LblWeightType.Name = "LblWeightType"
        Me.LblWeightType.Size = New System.Drawing.Size(10, 13)
        Me.LblWeightType.TabIndex = 80
        Me.LblWeightType.Text = "-"
        '
        'TxtItemDesc
        '
        Me.TxtItemDesc.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtItemDesc.Enabled = False
        Me.TxtItemDesc.Location = New System.Drawing.Point(88, 226)
        Me.TxtItemDesc.MaxLength = 50
        Me.TxtItemDesc.Name = "TxtItemDesc"
        Me.TxtItemDesc.Size = New System.Drawing.Size(345, 20)
        Me.TxtItemDesc.TabIndex = 11
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label21.ForeColor = System.Drawing.SystemColors.Window
        Me.Label21.Image = CType(resources.GetObject("Label21.Image"), System.Drawing.Image)
        Me.Label21.Location = New System.Drawing.Point(436, 226)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(311, 20)
        Me.Label21.TabIndex = 57
        Me.Label21.Text = "Internal Item Notes:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnAutoGenBarCode
        '
        Me.BtnAutoGenBarCode.Location = New System.Drawing.Point(220, 129)
        Me.BtnAutoGenBarCode.Name = "BtnAutoGenBarCode"
        Me.BtnAutoGenBarCode.Size = New System.Drawing.Size(21, 22)
        Me.BtnAutoGenBarCode.TabIndex = 79
        Me.BtnAutoGenBarCode.Text = "G"
        Me.TTStock.SetToolTip(Me.BtnAutoGenBarCode, "Auto generate barcode number")
        Me.BtnAutoGenBarCode.UseVisualStyleBackColor = True
        '
        'RTBItemSpecs
        '
        Me.RTBItemSpecs.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.RTBItemSpecs.ContextMenuStrip = Me.CMSCopyPaste
        Me.RTBItemSpecs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.RTBItemSpecs.Location = New System.Drawing.Point(88, 250)
        Me.RTBItemSpecs.Name = "RTBItemSpecs"
        Me.RTBItemSpecs.Size = New System.Drawing.Size(345, 94)
        Me.RTBItemSpecs.TabIndex = 78
        Me.RTBItemSpecs.Text = ""
        '
        'CMSCopyPaste
        '
        Me.CMSCopyPaste.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMICopy, Me.TSMIPaste})
        Me.CMSCopyPaste.Name = "CMSCopyPaste"
        Me.CMSCopyPaste.ShowImageMargin = False
        Me.CMSCopyPaste.ShowItemToolTips = False
        Me.CMSCopyPaste.Size = New System.Drawing.Size(71, 48)
        '
        'TSMICopy
        '
        Me.TSMICopy.Name = "TSMICopy"
        Me.TSMICopy.ShowShortcutKeys = False
        Me.TSMICopy.Size = New System.Drawing.Size(70, 22)
        Me.TSMICopy.Text = "Copy"
        '
        'TSMIPaste
        '
        Me.TSMIPaste.Name = "TSMIPaste"
        Me.TSMIPaste.ShowShortcutKeys = False
        Me.TSMIPaste.Size = New System.Drawing.Size(70, 22)
        Me.TSMIPaste.Text = "Paste"
        '
        'BtnReplaceText
        '
        Me.BtnReplaceText.Location = New System.Drawing.Point(7, 276)
        Me.BtnReplaceText.Name = "BtnReplaceText"
        Me.BtnReplaceText.Size = New System.Drawing.Size(79, 23)
        Me.BtnReplaceText.TabIndex = 66
        Me.BtnReplaceText.Text = "Replace Text"
        Me.TTStock.SetToolTip(Me.BtnReplaceText, "This allows you to replace text in the specifications box " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with another word without looking for it " & _
        "manually." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Just type the word that you want replacing" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and SeldeBex will replace" & _
        " it for you.")
        Me.BtnReplaceText.UseVisualStyleBackColor = True
        '
        'CmbBoxSupp
        '
        Me.CmbBoxSupp.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.CmbBoxSupp.FormattingEnabled = True
        Me.CmbBoxSupp.Location = New System.Drawing.Point(88, 34)
        Me.CmbBoxSupp.Name = "CmbBoxSupp"
        Me.CmbBoxSupp.Size = New System.Drawing.Size(152, 21)
        Me.CmbBoxSupp.TabIndex = 1
        '
        'CmbBoxMan
        '
        Me.CmbBoxMan.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.CmbBoxMan.DropDownHeight = 256
        Me.CmbBoxMan.DropDownWidth = 152
        Me.CmbBoxMan.IntegralHeight = False
        Me.CmbBoxMan.Location = New System.Drawing.Point(88, 58)
        Me.CmbBoxMan.MaxDropDownItems = 20
        Me.CmbBoxMan.Name = "CmbBoxMan"
        Me.CmbBoxMan.Size = New System.Drawing.Size(152, 21)
        Me.CmbBoxMan.Sorted = True
        Me.CmbBoxMan.TabIndex = 2
        '
        'TxtReOrder
        '
        Me.TxtReOrder.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtReOrder.Enabled = False
        Me.TxtReOrder.Location = New System.Drawing.Point(88, 202)
        Me.TxtReOrder.Name = "TxtReOrder"
        Me.TxtReOrder.Size = New System.Drawing.Size(45, 20)
        Me.TxtReOrder.TabIndex = 10
        '
        'TxtInStock
        '
        Me.TxtInStock.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtInStock.Enabled = False
        Me.TxtInStock.Location = New System.Drawing.Point(88, 178)
        Me.TxtInStock.Name = "TxtInStock"
        Me.TxtInStock.Size = New System.Drawing.Size(45, 20)
        Me.TxtInStock.TabIndex = 9
        '
        'TxtLocation
        '
        Me.TxtLocation.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtLocation.Enabled = False
        Me.TxtLocation.Location = New System.Drawing.Point(88, 154)
        Me.TxtLocation.MaxLength = 25
        Me.TxtLocation.Name = "TxtLocation"
        Me.TxtLocation.Size = New System.Drawing.Size(132, 20)
        Me.TxtLocation.TabIndex = 7
        '
        'TxtWeight
        '
        Me.TxtWeight.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtWeight.Enabled = False
        Me.TxtWeight.Location = New System.Drawing.Point(88, 106)
        Me.TxtWeight.Multiline = True
        Me.TxtWeight.Name = "TxtWeight"
        Me.TxtWeight.Size = New System.Drawing.Size(45, 21)
        Me.TxtWeight.TabIndex = 8
        '
        'TxtBarcode
        '
        Me.TxtBarcode.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtBarcode.Enabled = False
        Me.TxtBarcode.Location = New System.Drawing.Point(88, 130)
        Me.TxtBarcode.MaxLength = 30
        Me.TxtBarcode.Name = "TxtBarcode"
        Me.TxtBarcode.Size = New System.Drawing.Size(132, 20)
        Me.TxtBarcode.TabIndex = 6
        '
        'TxtStockCode
        '
        Me.TxtStockCode.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtStockCode.Enabled = False
        Me.TxtStockCode.Location = New System.Drawing.Point(88, 11)
        Me.TxtStockCode.MaxLength = 20
        Me.TxtStockCode.Name = "TxtStockCode"
        Me.TxtStockCode.Size = New System.Drawing.Size(132, 20)
        Me.TxtStockCode.TabIndex = 0
        Me.TTStock.SetToolTip(Me.TxtStockCode, "Enter your stock code here or press the 'G' button to auto generate one.")
        '
        'CmbBoxCat
        '
        Me.CmbBoxCat.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.CmbBoxCat.DropDownHeight = 232
        Me.CmbBoxCat.DropDownWidth = 260
        Me.CmbBoxCat.IntegralHeight = False
        Me.CmbBoxCat.Location = New System.Drawing.Point(88, 82)
        Me.CmbBoxCat.MaxDropDownItems = 18
        Me.CmbBoxCat.Name = "CmbBoxCat"
        Me.CmbBoxCat.Size = New System.Drawing.Size(152, 21)
        Me.CmbBoxCat.Sorted = True
        Me.CmbBoxCat.TabIndex = 4
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox6)
        Me.GroupBox4.Controls.Add(Me.ChkBoxNet)
        Me.GroupBox4.Controls.Add(Me.LblLnkItms)
        Me.GroupBox4.Controls.Add(Me.ChkBoxSpecOffer)
        Me.GroupBox4.Controls.Add(Me.ChkBoxStkDis)
        Me.GroupBox4.Controls.Add(Me.ChkBoxStkCon)
        Me.GroupBox4.Location = New System.Drawing.Point(291, 160)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(248, 62)
        Me.GroupBox4.TabIndex = 65
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Item Options"
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(131, 8)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(2, 48)
        Me.GroupBox6.TabIndex = 24
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "GroupBox6"
        '
        'ChkBoxNet
        '
        Me.ChkBoxNet.Enabled = False
        Me.ChkBoxNet.Location = New System.Drawing.Point(139, 37)
        Me.ChkBoxNet.Name = "ChkBoxNet"
        Me.ChkBoxNet.Size = New System.Drawing.Size(60, 19)
        Me.ChkBoxNet.TabIndex = 24
        Me.ChkBoxNet.Text = "DOTN"
        Me.TTStock.SetToolTip(Me.ChkBoxNet, "Display this item on your website" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Only availiable if have purchas" & _
        "ed" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SeldeBex 'e-commerce solution'")
        Me.ChkBoxNet.Visible = False
        '
        'LblLnkItms
        '
        Me.LblLnkItms.AutoSize = True
        Me.LblLnkItms.BackColor = System.Drawing.SystemColors.Control
        Me.LblLnkItms.ForeColor = System.Drawing.Color.Blue
        Me.LblLnkItms.Location = New System.Drawing.Point(136, 39)
        Me.LblLnkItms.Name = "LblLnkItms"
        Me.LblLnkItms.Size = New System.Drawing.Size(107, 13)
        Me.LblLnkItms.TabIndex = 79
        Me.LblLnkItms.Text = "Linked Items Counter"
        '
        'ChkBoxSpecOffer
        '
        Me.ChkBoxSpecOffer.AutoSize = True
        Me.ChkBoxSpecOffer.Enabled = False
        Me.ChkBoxSpecOffer.Location = New System.Drawing.Point(8, 38)
        Me.ChkBoxSpecOffer.Name = "ChkBoxSpecOffer"
        Me.ChkBoxSpecOffer.Size = New System.Drawing.Size(124, 17)
        Me.ChkBoxSpecOffer.TabIndex = 66
        Me.ChkBoxSpecOffer.Text = "On sale/special offer"
        Me.TTStock.SetToolTip(Me.ChkBoxSpecOffer, resources.GetString("ChkBoxSpecOffer.ToolTip"))
        Me.ChkBoxSpecOffer.UseVisualStyleBackColor = True
        '
        'ChkBoxStkDis
        '
        Me.ChkBoxStkDis.Enabled = False
        Me.ChkBoxStkDis.Location = New System.Drawing.Point(139, 17)
        Me.ChkBoxStkDis.Name = "ChkBoxStkDis"
        Me.ChkBoxStkDis.Size = New System.Drawing.Size(90, 16)
        Me.ChkBoxStkDis.TabIndex = 22
        Me.ChkBoxStkDis.Text = "Discontinued"
        Me.TTStock.SetToolTip(Me.ChkBoxStkDis, "Use this box if you no longer sell this item")
        '
        'ChkBoxStkCon
        '
        Me.ChkBoxStkCon.Enabled = False
        Me.ChkBoxStkCon.Location = New System.Drawing.Point(8, 17)
        Me.ChkBoxStkCon.Name = "ChkBoxStkCon"
        Me.ChkBoxStkCon.Size = New System.Drawing.Size(103, 16)
        Me.ChkBoxStkCon.TabIndex = 23
        Me.ChkBoxStkCon.Text = "Stock controled"
        Me.TTStock.SetToolTip(Me.ChkBoxStkCon, resources.GetString("ChkBoxStkCon.ToolTip"))
        '
        'BtnAutoGenStockCode
        '
        Me.BtnAutoGenStockCode.Enabled = False
        Me.BtnAutoGenStockCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAutoGenStockCode.Location = New System.Drawing.Point(220, 10)
        Me.BtnAutoGenStockCode.Name = "BtnAutoGenStockCode"
        Me.BtnAutoGenStockCode.Size = New System.Drawing.Size(21, 22)
        Me.BtnAutoGenStockCode.TabIndex = 64
        Me.BtnAutoGenStockCode.Text = "G"
        Me.TTStock.SetToolTip(Me.BtnAutoGenStockCode, "Auto generate stock code number")
        Me.BtnAutoGenStockCode.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.BtnInsertPic)
        Me.GroupBox14.Controls.Add(Me.PicBoxItem)
        Me.GroupBox14.Controls.Add(Me.BtnDelPic)
        Me.GroupBox14.Location = New System.Drawing.Point(568, 7)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(179, 215)
        Me.GroupBox14.TabIndex = 61
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Item Picture"
        '
        'BtnInsertPic
        '
        Me.BtnInsertPic.Enabled = False
        Me.BtnInsertPic.Location = New System.Drawing.Point(5, 187)
        Me.BtnInsertPic.Name = "BtnInsertPic"
        Me.BtnInsertPic.Size = New System.Drawing.Size(82, 23)
        Me.BtnInsertPic.TabIndex = 25
        Me.BtnInsertPic.Text = "Insert Picture"
        '
        'PicBoxItem
        '
        Me.PicBoxItem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicBoxItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicBoxItem.Location = New System.Drawing.Point(6, 16)
        Me.PicBoxItem.Name = "PicBoxItem"
        Me.PicBoxItem.Size = New System.Drawing.Size(167, 167)
        Me.PicBoxItem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicBoxItem.TabIndex = 53
        Me.PicBoxItem.TabStop = False
        Me.TTStock.SetToolTip(Me.PicBoxItem, "Double click to view original size image")
        '
        'BtnDelPic
        '
        Me.BtnDelPic.Enabled = False
        Me.BtnDelPic.Location = New System.Drawing.Point(91, 187)
        Me.BtnDelPic.Name = "BtnDelPic"
        Me.BtnDelPic.Size = New System.Drawing.Size(82, 23)
        Me.BtnDelPic.TabIndex = 59
        Me.BtnDelPic.Text = "Delete Picture"
        Me.BtnDelPic.UseVisualStyleBackColor = True
        '
        'LblSupplier
        '
        Me.LblSupplier.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblSupplier.ForeColor = System.Drawing.SystemColors.Window
        Me.LblSupplier.Image = My.Resources.Resources.LblBackGround
        Me.LblSupplier.Location = New System.Drawing.Point(8, 34)
        Me.LblSupplier.Name = "LblSupplier"
        Me.LblSupplier.Size = New System.Drawing.Size(83, 21)
        Me.LblSupplier.TabIndex = 60
        Me.LblSupplier.Text = ":"
        Me.LblSupplier.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.ChkBox3DP)
        Me.GroupBox9.Controls.Add(Me.CmbBoxVAT)
        Me.GroupBox9.Controls.Add(Me.TxtSell1)
        Me.GroupBox9.Controls.Add(Me.TxtSell3)
        Me.GroupBox9.Controls.Add(Me.TxtSell2)
        Me.GroupBox9.Controls.Add(Me.TxtCost)
        Me.GroupBox9.Controls.Add(Me.LblCostExc)
        Me.GroupBox9.Controls.Add(Me.ChkBoxTax3)
        Me.GroupBox9.Controls.Add(Me.ChkBoxTax2)
        Me.GroupBox9.Controls.Add(Me.ChkBoxTax1)
        Me.GroupBox9.Controls.Add(Me.TxtCostInc)
        Me.GroupBox9.Controls.Add(Me.LblCostInc)
        Me.GroupBox9.Controls.Add(Me.GroupBox12)
        Me.GroupBox9.Controls.Add(Me.LblBand3)
        Me.GroupBox9.Controls.Add(Me.LblBand2)
        Me.GroupBox9.Controls.Add(Me.LblBand1)
        Me.GroupBox9.Controls.Add(Me.TxtSell3Inc)
        Me.GroupBox9.Controls.Add(Me.TxtSell2Inc)
        Me.GroupBox9.Controls.Add(Me.TxtSell1Inc)
        Me.GroupBox9.Controls.Add(Me.LblSellInc)
        Me.GroupBox9.Controls.Add(Me.LblSellExc)
        Me.GroupBox9.Controls.Add(Me.LblTaxName)
        Me.GroupBox9.Location = New System.Drawing.Point(291, 7)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(248, 149)
        Me.GroupBox9.TabIndex = 42
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Item Price"
        '
        'ChkBox3DP
        '
        Me.ChkBox3DP.AutoSize = True
        Me.ChkBox3DP.Location = New System.Drawing.Point(7, 57)
        Me.ChkBox3DP.Name = "ChkBox3DP"
        Me.ChkBox3DP.Size = New System.Drawing.Size(47, 17)
        Me.ChkBox3DP.TabIndex = 25
        Me.ChkBox3DP.Text = "3DP"
        Me.TTStock.SetToolTip(Me.ChkBox3DP, resources.GetString("ChkBox3DP.ToolTip"))
        Me.ChkBox3DP.UseVisualStyleBackColor = True
        '
        'CmbBoxVAT
        '
        Me.CmbBoxVAT.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.CmbBoxVAT.Location = New System.Drawing.Point(7, 28)
        Me.CmbBoxVAT.Name = "CmbBoxVAT"
        Me.CmbBoxVAT.Size = New System.Drawing.Size(66, 21)
        Me.CmbBoxVAT.TabIndex = 13
        Me.TTStock.SetToolTip(Me.CmbBoxVAT, "Total Tax to be added")
        '
        'TxtSell1
        '
        Me.TxtSell1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtSell1.Enabled = False
        Me.TxtSell1.Location = New System.Drawing.Point(91, 74)
        Me.TxtSell1.Name = "TxtSell1"
        Me.TxtSell1.Size = New System.Drawing.Size(74, 20)
        Me.TxtSell1.TabIndex = 16
        '
        'TxtSell3
        '
        Me.TxtSell3.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtSell3.Enabled = False
        Me.TxtSell3.Location = New System.Drawing.Point(91, 122)
        Me.TxtSell3.Name = "TxtSell3"
        Me.TxtSell3.Size = New System.Drawing.Size(74, 20)
        Me.TxtSell3.TabIndex = 20
        '
        'TxtSell2
        '
        Me.TxtSell2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtSell2.Enabled = False
        Me.TxtSell2.Location = New System.Drawing.Point(91, 98)
        Me.TxtSell2.Name = "TxtSell2"
        Me.TxtSell2.Size = New System.Drawing.Size(74, 20)
        Me.TxtSell2.TabIndex = 18
        '
        'TxtCost
        '
        Me.TxtCost.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtCost.Enabled = False
        Me.TxtCost.Location = New System.Drawing.Point(91, 29)
        Me.TxtCost.Name = "TxtCost"
        Me.TxtCost.Size = New System.Drawing.Size(74, 20)
        Me.TxtCost.TabIndex = 14
        '
        'LblCostExc
        '
        Me.LblCostExc.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblCostExc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCostExc.ForeColor = System.Drawing.SystemColors.Window
        Me.LblCostExc.Image = CType(resources.GetObject("LblCostExc.Image"), System.Drawing.Image)
        Me.LblCostExc.Location = New System.Drawing.Point(91, 13)
        Me.LblCostExc.Name = "LblCostExc"
        Me.LblCostExc.Size = New System.Drawing.Size(74, 16)
        Me.LblCostExc.TabIndex = 0
        Me.LblCostExc.Text = "Cost Exc:"
        Me.LblCostExc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkBoxTax3
        '
        Me.ChkBoxTax3.AutoSize = True
        Me.ChkBoxTax3.Location = New System.Drawing.Point(174, 152)
        Me.ChkBoxTax3.Name = "ChkBoxTax3"
        Me.ChkBoxTax3.Size = New System.Drawing.Size(53, 17)
        Me.ChkBoxTax3.TabIndex = 24
        Me.ChkBoxTax3.Text = "Tax 3"
        Me.ChkBoxTax3.UseVisualStyleBackColor = True
        '
        'ChkBoxTax2
        '
        Me.ChkBoxTax2.AutoSize = True
        Me.ChkBoxTax2.Location = New System.Drawing.Point(94, 152)
        Me.ChkBoxTax2.Name = "ChkBoxTax2"
        Me.ChkBoxTax2.Size = New System.Drawing.Size(53, 17)
        Me.ChkBoxTax2.TabIndex = 23
        Me.ChkBoxTax2.Text = "Tax 2"
        Me.ChkBoxTax2.UseVisualStyleBackColor = True
        '
        'ChkBoxTax1
        '
        Me.ChkBoxTax1.AutoSize = True
        Me.ChkBoxTax1.Location = New System.Drawing.Point(10, 153)
        Me.ChkBoxTax1.Name = "ChkBoxTax1"
        Me.ChkBoxTax1.Size = New System.Drawing.Size(53, 17)
        Me.ChkBoxTax1.TabIndex = 22
        Me.ChkBoxTax1.Text = "Tax 1"
        Me.ChkBoxTax1.UseVisualStyleBackColor = True
        '
        'TxtCostInc
        '
        Me.TxtCostInc.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtCostInc.Location = New System.Drawing.Point(171, 29)
        Me.TxtCostInc.Name = "TxtCostInc"
        Me.TxtCostInc.Size = New System.Drawing.Size(71, 20)
        Me.TxtCostInc.TabIndex = 15
        '
        'LblCostInc
        '
        Me.LblCostInc.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblCostInc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCostInc.ForeColor = System.Drawing.SystemColors.Window
        Me.LblCostInc.Image = CType(resources.GetObject("LblCostInc.Image"), System.Drawing.Image)
        Me.LblCostInc.Location = New System.Drawing.Point(171, 13)
        Me.LblCostInc.Name = "LblCostInc"
        Me.LblCostInc.Size = New System.Drawing.Size(71, 16)
        Me.LblCostInc.TabIndex = 16
        Me.LblCostInc.Text = "Cost Inc:"
        Me.LblCostInc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox12
        '
        Me.GroupBox12.Location = New System.Drawing.Point(7, 53)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(236, 2)
        Me.GroupBox12.TabIndex = 2
        Me.GroupBox12.TabStop = False
        '
        'LblBand3
        '
        Me.LblBand3.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblBand3.ForeColor = System.Drawing.SystemColors.Window
        Me.LblBand3.Image = CType(resources.GetObject("LblBand3.Image"), System.Drawing.Image)
        Me.LblBand3.Location = New System.Drawing.Point(7, 122)
        Me.LblBand3.Name = "LblBand3"
        Me.LblBand3.Size = New System.Drawing.Size(91, 20)
        Me.LblBand3.TabIndex = 15
        Me.LblBand3.Text = "Rate 3"
        Me.LblBand3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblBand2
        '
        Me.LblBand2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblBand2.ForeColor = System.Drawing.SystemColors.Window
        Me.LblBand2.Image = CType(resources.GetObject("LblBand2.Image"), System.Drawing.Image)
        Me.LblBand2.Location = New System.Drawing.Point(7, 98)
        Me.LblBand2.Name = "LblBand2"
        Me.LblBand2.Size = New System.Drawing.Size(91, 20)
        Me.LblBand2.TabIndex = 14
        Me.LblBand2.Text = "Rate 2"
        Me.LblBand2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblBand1
        '
        Me.LblBand1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblBand1.ForeColor = System.Drawing.SystemColors.Window
        Me.LblBand1.Image = CType(resources.GetObject("LblBand1.Image"), System.Drawing.Image)
        Me.LblBand1.Location = New System.Drawing.Point(7, 74)
        Me.LblBand1.Name = "LblBand1"
        Me.LblBand1.Size = New System.Drawing.Size(91, 20)
        Me.LblBand1.TabIndex = 13
        Me.LblBand1.Text = "Rate 1"
        Me.LblBand1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSell3Inc
        '
        Me.TxtSell3Inc.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtSell3Inc.Location = New System.Drawing.Point(171, 122)
        Me.TxtSell3Inc.Name = "TxtSell3Inc"
        Me.TxtSell3Inc.Size = New System.Drawing.Size(71, 20)
        Me.TxtSell3Inc.TabIndex = 21
        '
        'TxtSell2Inc
        '
        Me.TxtSell2Inc.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtSell2Inc.Location = New System.Drawing.Point(171, 98)
        Me.TxtSell2Inc.Name = "TxtSell2Inc"
        Me.TxtSell2Inc.Size = New System.Drawing.Size(71, 20)
        Me.TxtSell2Inc.TabIndex = 19
        '
        'TxtSell1Inc
        '
        Me.TxtSell1Inc.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtSell1Inc.Location = New System.Drawing.Point(171, 74)
        Me.TxtSell1Inc.Name = "TxtSell1Inc"
        Me.TxtSell1Inc.Size = New System.Drawing.Size(71, 20)
        Me.TxtSell1Inc.TabIndex = 17
        '
        'LblSellInc
        '
        Me.LblSellInc.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblSellInc.ForeColor = System.Drawing.SystemColors.Window
        Me.LblSellInc.Image = CType(resources.GetObject("LblSellInc.Image"), System.Drawing.Image)
        Me.LblSellInc.Location = New System.Drawing.Point(171, 58)
        Me.LblSellInc.Name = "LblSellInc"
        Me.LblSellInc.Size = New System.Drawing.Size(71, 16)
        Me.LblSellInc.TabIndex = 6
        Me.LblSellInc.Text = ":"
        Me.LblSellInc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSellExc
        '
        Me.LblSellExc.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblSellExc.ForeColor = System.Drawing.SystemColors.Window
        Me.LblSellExc.Image = CType(resources.GetObject("LblSellExc.Image"), System.Drawing.Image)
        Me.LblSellExc.Location = New System.Drawing.Point(91, 58)
        Me.LblSellExc.Name = "LblSellExc"
        Me.LblSellExc.Size = New System.Drawing.Size(74, 16)
        Me.LblSellExc.TabIndex = 5
        Me.LblSellExc.Text = ":"
        Me.LblSellExc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTaxName
        '
        Me.LblTaxName.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblTaxName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTaxName.ForeColor = System.Drawing.SystemColors.Window
        Me.LblTaxName.Image = CType(resources.GetObject("LblTaxName.Image"), System.Drawing.Image)
        Me.LblTaxName.Location = New System.Drawing.Point(7, 13)
        Me.LblTaxName.Name = "LblTaxName"
        Me.LblTaxName.Size = New System.Drawing.Size(66, 16)
        Me.LblTaxName.TabIndex = 3
        Me.LblTaxName.Text = ":"
        Me.LblTaxName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtItemNotes
        '
        Me.TxtItemNotes.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtItemNotes.Enabled = False
        Me.TxtItemNotes.Location = New System.Drawing.Point(436, 250)
        Me.TxtItemNotes.Multiline = True
        Me.TxtItemNotes.Name = "TxtItemNotes"
        Me.TxtItemNotes.Size = New System.Drawing.Size(311, 95)
        Me.TxtItemNotes.TabIndex = 26
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label18.ForeColor = System.Drawing.SystemColors.Window
        Me.Label18.Image = CType(resources.GetObject("Label18.Image"), System.Drawing.Image)
        Me.Label18.Location = New System.Drawing.Point(8, 250)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(83, 20)
        Me.Label18.TabIndex = 54
        Me.Label18.Text = "Specifications:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label17.ForeColor = System.Drawing.SystemColors.Window
        Me.Label17.Image = CType(resources.GetObject("Label17.Image"), System.Drawing.Image)
        Me.Label17.Location = New System.Drawing.Point(8, 202)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(83, 20)
        Me.Label17.TabIndex = 48
        Me.Label17.Text = "Reorder @:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblItemsIn
        '
        Me.LblItemsIn.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblItemsIn.ForeColor = System.Drawing.SystemColors.Window
        Me.LblItemsIn.Image = CType(resources.GetObject("LblItemsIn.Image"), System.Drawing.Image)
        Me.LblItemsIn.Location = New System.Drawing.Point(8, 178)
        Me.LblItemsIn.Name = "LblItemsIn"
        Me.LblItemsIn.Size = New System.Drawing.Size(83, 20)
        Me.LblItemsIn.TabIndex = 45
        Me.LblItemsIn.Text = ":"
        Me.LblItemsIn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label15.ForeColor = System.Drawing.SystemColors.Window
        Me.Label15.Image = CType(resources.GetObject("Label15.Image"), System.Drawing.Image)
        Me.Label15.Location = New System.Drawing.Point(8, 226)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 20)
        Me.Label15.TabIndex = 44
        Me.Label15.Text = "Description:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label7.ForeColor = System.Drawing.SystemColors.Window
        Me.Label7.Image = CType(resources.GetObject("Label7.Image"), System.Drawing.Image)
        Me.Label7.Location = New System.Drawing.Point(8, 154)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 20)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = "Item Location:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnAddCat
        '
        Me.BtnAddCat.Image = CType(resources.GetObject("BtnAddCat.Image"), System.Drawing.Image)
        Me.BtnAddCat.Location = New System.Drawing.Point(240, 81)
        Me.BtnAddCat.Name = "BtnAddCat"
        Me.BtnAddCat.Size = New System.Drawing.Size(23, 23)
        Me.BtnAddCat.TabIndex = 5
        Me.TTStock.SetToolTip(Me.BtnAddCat, "Edit category list")
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label6.ForeColor = System.Drawing.SystemColors.Window
        Me.Label6.Image = CType(resources.GetObject("Label6.Image"), System.Drawing.Image)
        Me.Label6.Location = New System.Drawing.Point(8, 106)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 21)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Weight:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label5.ForeColor = System.Drawing.SystemColors.Window
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.Location = New System.Drawing.Point(8, 130)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 20)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Barcode No:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblStkInvCode
        '
        Me.LblStkInvCode.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblStkInvCode.ForeColor = System.Drawing.SystemColors.Window
        Me.LblStkInvCode.Image = My.Resources.Resources.LblBackGround
        Me.LblStkInvCode.Location = New System.Drawing.Point(8, 11)
        Me.LblStkInvCode.Name = "LblStkInvCode"
        Me.LblStkInvCode.Size = New System.Drawing.Size(83, 20)
        Me.LblStkInvCode.TabIndex = 33
        Me.LblStkInvCode.Text = "Item Code:"
        Me.LblStkInvCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label3.ForeColor = System.Drawing.SystemColors.Window
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(8, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 21)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Manufacturer:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnAddMan
        '
        Me.BtnAddMan.Image = CType(resources.GetObject("BtnAddMan.Image"), System.Drawing.Image)
        Me.BtnAddMan.Location = New System.Drawing.Point(240, 57)
        Me.BtnAddMan.Name = "BtnAddMan"
        Me.BtnAddMan.Size = New System.Drawing.Size(23, 23)
        Me.BtnAddMan.TabIndex = 3
        Me.TTStock.SetToolTip(Me.BtnAddMan, "Edit manufacturers list")
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label2.ForeColor = System.Drawing.SystemColors.Window
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.Location = New System.Drawing.Point(8, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 21)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Category:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TCPItemStats
        '
        Me.TCPItemStats.BackColor = System.Drawing.SystemColors.Control
        Me.TCPItemStats.Controls.Add(Me.GroupBox15)
        Me.TCPItemStats.Location = New System.Drawing.Point(4, 22)
        Me.TCPItemStats.Name = "TCPItemStats"
        Me.TCPItemStats.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPItemStats.Size = New System.Drawing.Size(1001, 673)
        Me.TCPItemStats.TabIndex = 2
        Me.TCPItemStats.Text = "Item Stats"
        '
        'GroupBox15
        '
        Me.GroupBox15.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox15.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox15.Controls.Add(Me.GroupBox19)
        Me.GroupBox15.Controls.Add(Me.LblToDate)
        Me.GroupBox15.Controls.Add(Me.MonCalRepToDate)
        Me.GroupBox15.Controls.Add(Me.LblFromDate)
        Me.GroupBox15.Controls.Add(Me.MonCalRepFromDate)
        Me.GroupBox15.Controls.Add(Me.BtnSearchItemByDate)
        Me.GroupBox15.Controls.Add(Me.ChkBoxDate)
        Me.GroupBox15.Controls.Add(Me.BtnPrintItemStats)
        Me.GroupBox15.Controls.Add(Me.Label12)
        Me.GroupBox15.Controls.Add(Me.GroupBox21)
        Me.GroupBox15.Controls.Add(Me.GroupBox20)
        Me.GroupBox15.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(992, 670)
        Me.GroupBox15.TabIndex = 0
        Me.GroupBox15.TabStop = False
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.GroupBox17)
        Me.GroupBox19.Controls.Add(Me.LblAvSellPrice)
        Me.GroupBox19.Controls.Add(Me.Label13)
        Me.GroupBox19.Controls.Add(Me.Label23)
        Me.GroupBox19.Controls.Add(Me.Label27)
        Me.GroupBox19.Controls.Add(Me.Label30)
        Me.GroupBox19.Controls.Add(Me.LblSoldCnt)
        Me.GroupBox19.Controls.Add(Me.LblSoldNet)
        Me.GroupBox19.Controls.Add(Me.LblLastInv)
        Me.GroupBox19.Location = New System.Drawing.Point(253, 42)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(431, 113)
        Me.GroupBox19.TabIndex = 21
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Invoice Statistics"
        '
        'GroupBox17
        '
        Me.GroupBox17.Location = New System.Drawing.Point(214, 8)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(2, 100)
        Me.GroupBox17.TabIndex = 20
        Me.GroupBox17.TabStop = False
        '
        'LblAvSellPrice
        '
        Me.LblAvSellPrice.AutoSize = True
        Me.LblAvSellPrice.Location = New System.Drawing.Point(367, 65)
        Me.LblAvSellPrice.Name = "LblAvSellPrice"
        Me.LblAvSellPrice.Size = New System.Drawing.Size(10, 13)
        Me.LblAvSellPrice.TabIndex = 19
        Me.LblAvSellPrice.Text = "-"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(230, 65)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 13)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Average Sell Price:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(15, 42)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(85, 13)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "Item Sold Count:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(15, 65)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(77, 13)
        Me.Label27.TabIndex = 9
        Me.Label27.Text = "Item Net Total:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(230, 42)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(88, 13)
        Me.Label30.TabIndex = 12
        Me.Label30.Text = "Last Invoice No.:"
        '
        'LblSoldCnt
        '
        Me.LblSoldCnt.AutoSize = True
        Me.LblSoldCnt.Location = New System.Drawing.Point(140, 42)
        Me.LblSoldCnt.Name = "LblSoldCnt"
        Me.LblSoldCnt.Size = New System.Drawing.Size(10, 13)
        Me.LblSoldCnt.TabIndex = 15
        Me.LblSoldCnt.Text = "-"
        '
        'LblSoldNet
        '
        Me.LblSoldNet.AutoSize = True
        Me.LblSoldNet.Location = New System.Drawing.Point(140, 65)
        Me.LblSoldNet.Name = "LblSoldNet"
        Me.LblSoldNet.Size = New System.Drawing.Size(10, 13)
        Me.LblSoldNet.TabIndex = 16
        Me.LblSoldNet.Text = "-"
        '
        'LblLastInv
        '
        Me.LblLastInv.AutoSize = True
        Me.LblLastInv.Location = New System.Drawing.Point(367, 42)
        Me.LblLastInv.Name = "LblLastInv"
        Me.LblLastInv.Size = New System.Drawing.Size(10, 13)
        Me.LblLastInv.TabIndex = 17
        Me.LblLastInv.Text = "-"
        '
        'LblToDate
        '
        Me.LblToDate.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblToDate.ForeColor = System.Drawing.SystemColors.Window
        Me.LblToDate.Image = CType(resources.GetObject("LblToDate.Image"), System.Drawing.Image)
        Me.LblToDate.Location = New System.Drawing.Point(15, 226)
        Me.LblToDate.Name = "LblToDate"
        Me.LblToDate.Size = New System.Drawing.Size(80, 21)
        Me.LblToDate.TabIndex = 34
        Me.LblToDate.Text = "To Date:"
        Me.LblToDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MonCalRepToDate
        '
        Me.MonCalRepToDate.Enabled = False
        Me.MonCalRepToDate.Location = New System.Drawing.Point(15, 246)
        Me.MonCalRepToDate.Name = "MonCalRepToDate"
        Me.MonCalRepToDate.TabIndex = 36
        '
        'LblFromDate
        '
        Me.LblFromDate.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblFromDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFromDate.ForeColor = System.Drawing.SystemColors.Window
        Me.LblFromDate.Image = CType(resources.GetObject("LblFromDate.Image"), System.Drawing.Image)
        Me.LblFromDate.Location = New System.Drawing.Point(15, 42)
        Me.LblFromDate.Name = "LblFromDate"
        Me.LblFromDate.Size = New System.Drawing.Size(80, 21)
        Me.LblFromDate.TabIndex = 33
        Me.LblFromDate.Text = "From Date:"
        Me.LblFromDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MonCalRepFromDate
        '
        Me.MonCalRepFromDate.Enabled = False
        Me.MonCalRepFromDate.Location = New System.Drawing.Point(15, 62)
        Me.MonCalRepFromDate.Name = "MonCalRepFromDate"
        Me.MonCalRepFromDate.TabIndex = 35
        '
        'BtnSearchItemByDate
        '
        Me.BtnSearchItemByDate.Enabled = False
        Me.BtnSearchItemByDate.Image = CType(resources.GetObject("BtnSearchItemByDate.Image"), System.Drawing.Image)
        Me.BtnSearchItemByDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSearchItemByDate.Location = New System.Drawing.Point(135, 14)
        Me.BtnSearchItemByDate.Name = "BtnSearchItemByDate"
        Me.BtnSearchItemByDate.Size = New System.Drawing.Size(68, 23)
        Me.BtnSearchItemByDate.TabIndex = 32
        Me.BtnSearchItemByDate.Text = "      Search"
        Me.BtnSearchItemByDate.UseVisualStyleBackColor = True
        '
        'ChkBoxDate
        '
        Me.ChkBoxDate.AutoSize = True
        Me.ChkBoxDate.Enabled = False
        Me.ChkBoxDate.Location = New System.Drawing.Point(21, 17)
        Me.ChkBoxDate.Name = "ChkBoxDate"
        Me.ChkBoxDate.Size = New System.Drawing.Size(98, 17)
        Me.ChkBoxDate.TabIndex = 31
        Me.ChkBoxDate.Text = "Search by date"
        Me.TTStock.SetToolTip(Me.ChkBoxDate, "Use this box if you want to filter" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the results by date by using" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the two calendars")
        Me.ChkBoxDate.UseVisualStyleBackColor = True
        '
        'BtnPrintItemStats
        '
        Me.BtnPrintItemStats.Enabled = False
        Me.BtnPrintItemStats.Image = CType(resources.GetObject("BtnPrintItemStats.Image"), System.Drawing.Image)
        Me.BtnPrintItemStats.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrintItemStats.Location = New System.Drawing.Point(252, 14)
        Me.BtnPrintItemStats.Name = "BtnPrintItemStats"
        Me.BtnPrintItemStats.Size = New System.Drawing.Size(112, 23)
        Me.BtnPrintItemStats.TabIndex = 26
        Me.BtnPrintItemStats.Text = "       Print Item Stats"
        Me.BtnPrintItemStats.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(396, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(144, 13)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "All prices below exclude TAX"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.GroupBox23)
        Me.GroupBox21.Controls.Add(Me.LblAvRtnPrice)
        Me.GroupBox21.Controls.Add(Me.Label34)
        Me.GroupBox21.Controls.Add(Me.LblLastRMA)
        Me.GroupBox21.Controls.Add(Me.LblRtnNet)
        Me.GroupBox21.Controls.Add(Me.LblRtnCnt)
        Me.GroupBox21.Controls.Add(Me.Label26)
        Me.GroupBox21.Controls.Add(Me.Label29)
        Me.GroupBox21.Controls.Add(Me.Label32)
        Me.GroupBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox21.Location = New System.Drawing.Point(252, 286)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(431, 113)
        Me.GroupBox21.TabIndex = 23
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "RMA Statistics"
        '
        'GroupBox23
        '
        Me.GroupBox23.Location = New System.Drawing.Point(215, 7)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(2, 100)
        Me.GroupBox23.TabIndex = 26
        Me.GroupBox23.TabStop = False
        '
        'LblAvRtnPrice
        '
        Me.LblAvRtnPrice.AutoSize = True
        Me.LblAvRtnPrice.Location = New System.Drawing.Point(366, 67)
        Me.LblAvRtnPrice.Name = "LblAvRtnPrice"
        Me.LblAvRtnPrice.Size = New System.Drawing.Size(10, 13)
        Me.LblAvRtnPrice.TabIndex = 25
        Me.LblAvRtnPrice.Text = "-"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(229, 68)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(136, 13)
        Me.Label34.TabIndex = 24
        Me.Label34.Text = "Average Cost Return Price:"
        '
        'LblLastRMA
        '
        Me.LblLastRMA.AutoSize = True
        Me.LblLastRMA.Location = New System.Drawing.Point(366, 46)
        Me.LblLastRMA.Name = "LblLastRMA"
        Me.LblLastRMA.Size = New System.Drawing.Size(10, 13)
        Me.LblLastRMA.TabIndex = 23
        Me.LblLastRMA.Text = "-"
        '
        'LblRtnNet
        '
        Me.LblRtnNet.AutoSize = True
        Me.LblRtnNet.Location = New System.Drawing.Point(140, 69)
        Me.LblRtnNet.Name = "LblRtnNet"
        Me.LblRtnNet.Size = New System.Drawing.Size(10, 13)
        Me.LblRtnNet.TabIndex = 22
        Me.LblRtnNet.Text = "-"
        '
        'LblRtnCnt
        '
        Me.LblRtnCnt.AutoSize = True
        Me.LblRtnCnt.Location = New System.Drawing.Point(140, 46)
        Me.LblRtnCnt.Name = "LblRtnCnt"
        Me.LblRtnCnt.Size = New System.Drawing.Size(10, 13)
        Me.LblRtnCnt.TabIndex = 21
        Me.LblRtnCnt.Text = "-"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(15, 46)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(108, 13)
        Me.Label26.TabIndex = 8
        Me.Label26.Text = "Item Returned Count:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(15, 68)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(101, 13)
        Me.Label29.TabIndex = 11
        Me.Label29.Text = "Item Cost Net Total:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(229, 46)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(77, 13)
        Me.Label32.TabIndex = 14
        Me.Label32.Text = "Last RMA No.:"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.GroupBox22)
        Me.GroupBox20.Controls.Add(Me.LblAvCostPrice)
        Me.GroupBox20.Controls.Add(Me.Label14)
        Me.GroupBox20.Controls.Add(Me.Label24)
        Me.GroupBox20.Controls.Add(Me.Label28)
        Me.GroupBox20.Controls.Add(Me.LblLastPO)
        Me.GroupBox20.Controls.Add(Me.Label31)
        Me.GroupBox20.Controls.Add(Me.LblCostNet)
        Me.GroupBox20.Controls.Add(Me.LblCostCnt)
        Me.GroupBox20.Location = New System.Drawing.Point(253, 165)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(431, 113)
        Me.GroupBox20.TabIndex = 22
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "PO Statistics"
        '
        'GroupBox22
        '
        Me.GroupBox22.Location = New System.Drawing.Point(215, 7)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(2, 100)
        Me.GroupBox22.TabIndex = 22
        Me.GroupBox22.TabStop = False
        '
        'LblAvCostPrice
        '
        Me.LblAvCostPrice.AutoSize = True
        Me.LblAvCostPrice.Location = New System.Drawing.Point(366, 67)
        Me.LblAvCostPrice.Name = "LblAvCostPrice"
        Me.LblAvCostPrice.Size = New System.Drawing.Size(10, 13)
        Me.LblAvCostPrice.TabIndex = 21
        Me.LblAvCostPrice.Text = "-"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(229, 67)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(101, 13)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Average Cost Price:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(15, 45)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(98, 13)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "Item Bought Count:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(15, 67)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(77, 13)
        Me.Label28.TabIndex = 10
        Me.Label28.Text = "Item Net Total:"
        '
        'LblLastPO
        '
        Me.LblLastPO.AutoSize = True
        Me.LblLastPO.Location = New System.Drawing.Point(366, 46)
        Me.LblLastPO.Name = "LblLastPO"
        Me.LblLastPO.Size = New System.Drawing.Size(10, 13)
        Me.LblLastPO.TabIndex = 20
        Me.LblLastPO.Text = "-"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(229, 45)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(68, 13)
        Me.Label31.TabIndex = 13
        Me.Label31.Text = "Last PO No.:"
        '
        'LblCostNet
        '
        Me.LblCostNet.AutoSize = True
        Me.LblCostNet.Location = New System.Drawing.Point(138, 68)
        Me.LblCostNet.Name = "LblCostNet"
        Me.LblCostNet.Size = New System.Drawing.Size(10, 13)
        Me.LblCostNet.TabIndex = 19
        Me.LblCostNet.Text = "-"
        '
        'LblCostCnt
        '
        Me.LblCostCnt.AutoSize = True
        Me.LblCostCnt.Location = New System.Drawing.Point(138, 45)
        Me.LblCostCnt.Name = "LblCostCnt"
        Me.LblCostCnt.Size = New System.Drawing.Size(10, 13)
        Me.LblCostCnt.TabIndex = 18
        Me.LblCostCnt.Text = "-"
        '
        'TCPItemLinked
        '
        Me.TCPItemLinked.BackColor = System.Drawing.SystemColors.Control
        Me.TCPItemLinked.Controls.Add(Me.GroupBox16)
        Me.TCPItemLinked.Location = New System.Drawing.Point(4, 22)
        Me.TCPItemLinked.Name = "TCPItemLinked"
        Me.TCPItemLinked.Size = New System.Drawing.Size(1001, 673)
        Me.TCPItemLinked.TabIndex = 3
        Me.TCPItemLinked.Text = "Linked Items"
        '
        'GroupBox16
        '
        Me.GroupBox16.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox16.Controls.Add(Me.GroupBox27)
        Me.GroupBox16.Controls.Add(Me.GroupBox26)
        Me.GroupBox16.Controls.Add(Me.GroupBox24)
        Me.GroupBox16.Controls.Add(Me.GroupBox18)
        Me.GroupBox16.Controls.Add(Me.Label37)
        Me.GroupBox16.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(992, 670)
        Me.GroupBox16.TabIndex = 0
        Me.GroupBox16.TabStop = False
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.BtnViewLnkItem4)
        Me.GroupBox27.Controls.Add(Me.LblQtyLnkItem4)
        Me.GroupBox27.Controls.Add(Me.LblSellLnkItem4)
        Me.GroupBox27.Controls.Add(Me.LblStlCodeLnkItem4)
        Me.GroupBox27.Controls.Add(Me.BtnDelLnkItem4)
        Me.GroupBox27.Controls.Add(Me.PicBoxLnkItem4)
        Me.GroupBox27.Controls.Add(Me.LblLnkItem4Desc)
        Me.GroupBox27.Controls.Add(Me.BtnInsLnkItem4)
        Me.GroupBox27.Location = New System.Drawing.Point(336, 208)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(304, 175)
        Me.GroupBox27.TabIndex = 57
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Item 4"
        '
        'BtnViewLnkItem4
        '
        Me.BtnViewLnkItem4.Location = New System.Drawing.Point(26, 145)
        Me.BtnViewLnkItem4.Name = "BtnViewLnkItem4"
        Me.BtnViewLnkItem4.Size = New System.Drawing.Size(116, 23)
        Me.BtnViewLnkItem4.TabIndex = 57
        Me.BtnViewLnkItem4.Text = "View Item Info"
        Me.BtnViewLnkItem4.UseVisualStyleBackColor = True
        '
        'LblQtyLnkItem4
        '
        Me.LblQtyLnkItem4.AutoSize = True
        Me.LblQtyLnkItem4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblQtyLnkItem4.Location = New System.Drawing.Point(3, 75)
        Me.LblQtyLnkItem4.Name = "LblQtyLnkItem4"
        Me.LblQtyLnkItem4.Size = New System.Drawing.Size(10, 13)
        Me.LblQtyLnkItem4.TabIndex = 56
        Me.LblQtyLnkItem4.Text = "-"
        '
        'LblSellLnkItem4
        '
        Me.LblSellLnkItem4.AutoSize = True
        Me.LblSellLnkItem4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSellLnkItem4.Location = New System.Drawing.Point(3, 57)
        Me.LblSellLnkItem4.Name = "LblSellLnkItem4"
        Me.LblSellLnkItem4.Size = New System.Drawing.Size(10, 13)
        Me.LblSellLnkItem4.TabIndex = 55
        Me.LblSellLnkItem4.Text = "-"
        '
        'LblStlCodeLnkItem4
        '
        Me.LblStlCodeLnkItem4.AutoSize = True
        Me.LblStlCodeLnkItem4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStlCodeLnkItem4.Location = New System.Drawing.Point(3, 39)
        Me.LblStlCodeLnkItem4.Name = "LblStlCodeLnkItem4"
        Me.LblStlCodeLnkItem4.Size = New System.Drawing.Size(10, 13)
        Me.LblStlCodeLnkItem4.TabIndex = 54
        Me.LblStlCodeLnkItem4.Text = "-"
        '
        'BtnDelLnkItem4
        '
        Me.BtnDelLnkItem4.Location = New System.Drawing.Point(87, 116)
        Me.BtnDelLnkItem4.Name = "BtnDelLnkItem4"
        Me.BtnDelLnkItem4.Size = New System.Drawing.Size(55, 23)
        Me.BtnDelLnkItem4.TabIndex = 52
        Me.BtnDelLnkItem4.Text = "Delete"
        Me.BtnDelLnkItem4.UseVisualStyleBackColor = True
        '
        'PicBoxLnkItem4
        '
        Me.PicBoxLnkItem4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicBoxLnkItem4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicBoxLnkItem4.Location = New System.Drawing.Point(168, 40)
        Me.PicBoxLnkItem4.Name = "PicBoxLnkItem4"
        Me.PicBoxLnkItem4.Size = New System.Drawing.Size(130, 130)
        Me.PicBoxLnkItem4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicBoxLnkItem4.TabIndex = 39
        Me.PicBoxLnkItem4.TabStop = False
        Me.TTStock.SetToolTip(Me.PicBoxLnkItem4, "Double click to view original size image")
        '
        'LblLnkItem4Desc
        '
        Me.LblLnkItem4Desc.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblLnkItem4Desc.ForeColor = System.Drawing.SystemColors.Window
        Me.LblLnkItem4Desc.Image = My.Resources.Resources.LblBackGround
        Me.LblLnkItem4Desc.Location = New System.Drawing.Point(6, 16)
        Me.LblLnkItem4Desc.Name = "LblLnkItem4Desc"
        Me.LblLnkItem4Desc.Size = New System.Drawing.Size(293, 20)
        Me.LblLnkItem4Desc.TabIndex = 40
        Me.LblLnkItem4Desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnInsLnkItem4
        '
        Me.BtnInsLnkItem4.Location = New System.Drawing.Point(26, 116)
        Me.BtnInsLnkItem4.Name = "BtnInsLnkItem4"
        Me.BtnInsLnkItem4.Size = New System.Drawing.Size(55, 23)
        Me.BtnInsLnkItem4.TabIndex = 53
        Me.BtnInsLnkItem4.Text = "Insert"
        Me.BtnInsLnkItem4.UseVisualStyleBackColor = True
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.BtnViewLnkItem3)
        Me.GroupBox26.Controls.Add(Me.LblQtyLnkItem3)
        Me.GroupBox26.Controls.Add(Me.LblSellLnkItem3)
        Me.GroupBox26.Controls.Add(Me.LblStlCodeLnkItem3)
        Me.GroupBox26.Controls.Add(Me.LblLnkItem3Desc)
        Me.GroupBox26.Controls.Add(Me.PicBoxLnkItem3)
        Me.GroupBox26.Controls.Add(Me.BtnDelLnkItem3)
        Me.GroupBox26.Controls.Add(Me.BtnInsLnkItem3)
        Me.GroupBox26.Location = New System.Drawing.Point(24, 208)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(304, 175)
        Me.GroupBox26.TabIndex = 56
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Item 3"
        '
        'BtnViewLnkItem3
        '
        Me.BtnViewLnkItem3.Location = New System.Drawing.Point(26, 145)
        Me.BtnViewLnkItem3.Name = "BtnViewLnkItem3"
        Me.BtnViewLnkItem3.Size = New System.Drawing.Size(116, 23)
        Me.BtnViewLnkItem3.TabIndex = 57
        Me.BtnViewLnkItem3.Text = "View Item Info"
        Me.BtnViewLnkItem3.UseVisualStyleBackColor = True
        '
        'LblQtyLnkItem3
        '
        Me.LblQtyLnkItem3.AutoSize = True
        Me.LblQtyLnkItem3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblQtyLnkItem3.Location = New System.Drawing.Point(3, 75)
        Me.LblQtyLnkItem3.Name = "LblQtyLnkItem3"
        Me.LblQtyLnkItem3.Size = New System.Drawing.Size(10, 13)
        Me.LblQtyLnkItem3.TabIndex = 56
        Me.LblQtyLnkItem3.Text = "-"
        '
        'LblSellLnkItem3
        '
        Me.LblSellLnkItem3.AutoSize = True
        Me.LblSellLnkItem3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSellLnkItem3.Location = New System.Drawing.Point(3, 57)
        Me.LblSellLnkItem3.Name = "LblSellLnkItem3"
        Me.LblSellLnkItem3.Size = New System.Drawing.Size(10, 13)
        Me.LblSellLnkItem3.TabIndex = 53
        Me.LblSellLnkItem3.Text = "-"
        '
        'LblStlCodeLnkItem3
        '
        Me.LblStlCodeLnkItem3.AutoSize = True
        Me.LblStlCodeLnkItem3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStlCodeLnkItem3.Location = New System.Drawing.Point(3, 39)
        Me.LblStlCodeLnkItem3.Name = "LblStlCodeLnkItem3"
        Me.LblStlCodeLnkItem3.Size = New System.Drawing.Size(10, 13)
        Me.LblStlCodeLnkItem3.TabIndex = 52
        Me.LblStlCodeLnkItem3.Text = "-"
        '
        'LblLnkItem3Desc
        '
        Me.LblLnkItem3Desc.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblLnkItem3Desc.ForeColor = System.Drawing.SystemColors.Window
        Me.LblLnkItem3Desc.Image = My.Resources.Resources.LblBackGround
        Me.LblLnkItem3Desc.Location = New System.Drawing.Point(6, 16)
        Me.LblLnkItem3Desc.Name = "LblLnkItem3Desc"
        Me.LblLnkItem3Desc.Size = New System.Drawing.Size(293, 20)
        Me.LblLnkItem3Desc.TabIndex = 38
        Me.LblLnkItem3Desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicBoxLnkItem3
        '
        Me.PicBoxLnkItem3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicBoxLnkItem3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicBoxLnkItem3.Location = New System.Drawing.Point(169, 40)
        Me.PicBoxLnkItem3.Name = "PicBoxLnkItem3"
        Me.PicBoxLnkItem3.Size = New System.Drawing.Size(130, 130)
        Me.PicBoxLnkItem3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicBoxLnkItem3.TabIndex = 37
        Me.PicBoxLnkItem3.TabStop = False
        Me.TTStock.SetToolTip(Me.PicBoxLnkItem3, "Double click to view original size image")
        '
        'BtnDelLnkItem3
        '
        Me.BtnDelLnkItem3.Location = New System.Drawing.Point(88, 116)
        Me.BtnDelLnkItem3.Name = "BtnDelLnkItem3"
        Me.BtnDelLnkItem3.Size = New System.Drawing.Size(55, 23)
        Me.BtnDelLnkItem3.TabIndex = 50
        Me.BtnDelLnkItem3.Text = "Delete"
        Me.BtnDelLnkItem3.UseVisualStyleBackColor = True
        '
        'BtnInsLnkItem3
        '
        Me.BtnInsLnkItem3.Location = New System.Drawing.Point(26, 116)
        Me.BtnInsLnkItem3.Name = "BtnInsLnkItem3"
        Me.BtnInsLnkItem3.Size = New System.Drawing.Size(55, 23)
        Me.BtnInsLnkItem3.TabIndex = 51
        Me.BtnInsLnkItem3.Text = "Insert"
        Me.BtnInsLnkItem3.UseVisualStyleBackColor = True
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.BtnViewLnkItem2)
        Me.GroupBox24.Controls.Add(Me.LblQtyLnkItem2)
        Me.GroupBox24.Controls.Add(Me.LblSellLnkItem2)
        Me.GroupBox24.Controls.Add(Me.LblStlCodeLnkItem2)
        Me.GroupBox24.Controls.Add(Me.LblLnkItem2Desc)
        Me.GroupBox24.Controls.Add(Me.PicBoxLnkItem2)
        Me.GroupBox24.Controls.Add(Me.BtnIDelLnkItem2)
        Me.GroupBox24.Controls.Add(Me.BtnInsLnkItem2)
        Me.GroupBox24.Location = New System.Drawing.Point(336, 31)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(304, 175)
        Me.GroupBox24.TabIndex = 55
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Item 2"
        '
        'BtnViewLnkItem2
        '
        Me.BtnViewLnkItem2.Location = New System.Drawing.Point(26, 145)
        Me.BtnViewLnkItem2.Name = "BtnViewLnkItem2"
        Me.BtnViewLnkItem2.Size = New System.Drawing.Size(116, 23)
        Me.BtnViewLnkItem2.TabIndex = 53
        Me.BtnViewLnkItem2.Text = "View Item Info"
        Me.BtnViewLnkItem2.UseVisualStyleBackColor = True
        '
        'LblQtyLnkItem2
        '
        Me.LblQtyLnkItem2.AutoSize = True
        Me.LblQtyLnkItem2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblQtyLnkItem2.Location = New System.Drawing.Point(3, 75)
        Me.LblQtyLnkItem2.Name = "LblQtyLnkItem2"
        Me.LblQtyLnkItem2.Size = New System.Drawing.Size(10, 13)
        Me.LblQtyLnkItem2.TabIndex = 52
        Me.LblQtyLnkItem2.Text = "-"
        '
        'LblSellLnkItem2
        '
        Me.LblSellLnkItem2.AutoSize = True
        Me.LblSellLnkItem2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSellLnkItem2.Location = New System.Drawing.Point(3, 57)
        Me.LblSellLnkItem2.Name = "LblSellLnkItem2"
        Me.LblSellLnkItem2.Size = New System.Drawing.Size(10, 13)
        Me.LblSellLnkItem2.TabIndex = 51
        Me.LblSellLnkItem2.Text = "-"
        '
        'LblStlCodeLnkItem2
        '
        Me.LblStlCodeLnkItem2.AutoSize = True
        Me.LblStlCodeLnkItem2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStlCodeLnkItem2.Location = New System.Drawing.Point(3, 39)
        Me.LblStlCodeLnkItem2.Name = "LblStlCodeLnkItem2"
        Me.LblStlCodeLnkItem2.Size = New System.Drawing.Size(10, 13)
        Me.LblStlCodeLnkItem2.TabIndex = 50
        Me.LblStlCodeLnkItem2.Text = "-"
        '
        'LblLnkItem2Desc
        '
        Me.LblLnkItem2Desc.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblLnkItem2Desc.ForeColor = System.Drawing.SystemColors.Window
        Me.LblLnkItem2Desc.Image = My.Resources.Resources.LblBackGround
        Me.LblLnkItem2Desc.Location = New System.Drawing.Point(6, 16)
        Me.LblLnkItem2Desc.Name = "LblLnkItem2Desc"
        Me.LblLnkItem2Desc.Size = New System.Drawing.Size(293, 20)
        Me.LblLnkItem2Desc.TabIndex = 36
        Me.LblLnkItem2Desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicBoxLnkItem2
        '
        Me.PicBoxLnkItem2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicBoxLnkItem2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicBoxLnkItem2.Location = New System.Drawing.Point(169, 40)
        Me.PicBoxLnkItem2.Name = "PicBoxLnkItem2"
        Me.PicBoxLnkItem2.Size = New System.Drawing.Size(130, 130)
        Me.PicBoxLnkItem2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicBoxLnkItem2.TabIndex = 35
        Me.PicBoxLnkItem2.TabStop = False
        Me.TTStock.SetToolTip(Me.PicBoxLnkItem2, "Double click to view original size image")
        '
        'BtnIDelLnkItem2
        '
        Me.BtnIDelLnkItem2.Location = New System.Drawing.Point(87, 116)
        Me.BtnIDelLnkItem2.Name = "BtnIDelLnkItem2"
        Me.BtnIDelLnkItem2.Size = New System.Drawing.Size(55, 23)
        Me.BtnIDelLnkItem2.TabIndex = 48
        Me.BtnIDelLnkItem2.Text = "Delete"
        Me.BtnIDelLnkItem2.UseVisualStyleBackColor = True
        '
        'BtnInsLnkItem2
        '
        Me.BtnInsLnkItem2.Location = New System.Drawing.Point(26, 116)
        Me.BtnInsLnkItem2.Name = "BtnInsLnkItem2"
        Me.BtnInsLnkItem2.Size = New System.Drawing.Size(55, 23)
        Me.BtnInsLnkItem2.TabIndex = 49
        Me.BtnInsLnkItem2.Text = "Insert"
        Me.BtnInsLnkItem2.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.BtnViewLnkItem1)
        Me.GroupBox18.Controls.Add(Me.LblQtyLnkItem1)
        Me.GroupBox18.Controls.Add(Me.LblSellLnkItem1)
        Me.GroupBox18.Controls.Add(Me.LblStlCodeLnkItem1)
        Me.GroupBox18.Controls.Add(Me.LblLnkItem1Desc)
        Me.GroupBox18.Controls.Add(Me.PicBoxLnkItem1)
        Me.GroupBox18.Controls.Add(Me.BtnInsLnkItem1)
        Me.GroupBox18.Controls.Add(Me.BtnDelLnkItem1)
        Me.GroupBox18.Location = New System.Drawing.Point(24, 31)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(304, 175)
        Me.GroupBox18.TabIndex = 54
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Item 1"
        '
        'BtnViewLnkItem1
        '
        Me.BtnViewLnkItem1.Location = New System.Drawing.Point(26, 145)
        Me.BtnViewLnkItem1.Name = "BtnViewLnkItem1"
        Me.BtnViewLnkItem1.Size = New System.Drawing.Size(116, 23)
        Me.BtnViewLnkItem1.TabIndex = 53
        Me.BtnViewLnkItem1.Text = "View Item Info"
        Me.BtnViewLnkItem1.UseVisualStyleBackColor = True
        '
        'LblQtyLnkItem1
        '
        Me.LblQtyLnkItem1.AutoSize = True
        Me.LblQtyLnkItem1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblQtyLnkItem1.Location = New System.Drawing.Point(3, 75)
        Me.LblQtyLnkItem1.Name = "LblQtyLnkItem1"
        Me.LblQtyLnkItem1.Size = New System.Drawing.Size(10, 13)
        Me.LblQtyLnkItem1.TabIndex = 52
        Me.LblQtyLnkItem1.Text = "-"
        '
        'LblSellLnkItem1
        '
        Me.LblSellLnkItem1.AutoSize = True
        Me.LblSellLnkItem1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSellLnkItem1.Location = New System.Drawing.Point(3, 57)
        Me.LblSellLnkItem1.Name = "LblSellLnkItem1"
        Me.LblSellLnkItem1.Size = New System.Drawing.Size(10, 13)
        Me.LblSellLnkItem1.TabIndex = 49
        Me.LblSellLnkItem1.Text = "-"
        '
        'LblStlCodeLnkItem1
        '
        Me.LblStlCodeLnkItem1.AutoSize = True
        Me.LblStlCodeLnkItem1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStlCodeLnkItem1.Location = New System.Drawing.Point(3, 39)
        Me.LblStlCodeLnkItem1.Name = "LblStlCodeLnkItem1"
        Me.LblStlCodeLnkItem1.Size = New System.Drawing.Size(10, 13)
        Me.LblStlCodeLnkItem1.TabIndex = 48
        Me.LblStlCodeLnkItem1.Text = "-"
        '
        'LblLnkItem1Desc
        '
        Me.LblLnkItem1Desc.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblLnkItem1Desc.ForeColor = System.Drawing.SystemColors.Window
        Me.LblLnkItem1Desc.Image = My.Resources.Resources.LblBackGround
        Me.LblLnkItem1Desc.Location = New System.Drawing.Point(6, 16)
        Me.LblLnkItem1Desc.Name = "LblLnkItem1Desc"
        Me.LblLnkItem1Desc.Size = New System.Drawing.Size(293, 20)
        Me.LblLnkItem1Desc.TabIndex = 34
        Me.LblLnkItem1Desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicBoxLnkItem1
        '
        Me.PicBoxLnkItem1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicBoxLnkItem1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicBoxLnkItem1.Location = New System.Drawing.Point(169, 40)
        Me.PicBoxLnkItem1.Name = "PicBoxLnkItem1"
        Me.PicBoxLnkItem1.Size = New System.Drawing.Size(130, 130)
        Me.PicBoxLnkItem1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicBoxLnkItem1.TabIndex = 0
        Me.PicBoxLnkItem1.TabStop = False
        Me.TTStock.SetToolTip(Me.PicBoxLnkItem1, "Double click to view original size image")
        '
        'BtnInsLnkItem1
        '
        Me.BtnInsLnkItem1.Location = New System.Drawing.Point(26, 116)
        Me.BtnInsLnkItem1.Name = "BtnInsLnkItem1"
        Me.BtnInsLnkItem1.Size = New System.Drawing.Size(55, 23)
        Me.BtnInsLnkItem1.TabIndex = 46
        Me.BtnInsLnkItem1.Text = "Insert"
        Me.BtnInsLnkItem1.UseVisualStyleBackColor = True
        '
        'BtnDelLnkItem1
        '
        Me.BtnDelLnkItem1.Location = New System.Drawing.Point(87, 116)
        Me.BtnDelLnkItem1.Name = "BtnDelLnkItem1"
        Me.BtnDelLnkItem1.Size = New System.Drawing.Size(55, 23)
        Me.BtnDelLnkItem1.TabIndex = 47
        Me.BtnDelLnkItem1.Text = "Delete"
        Me.BtnDelLnkItem1.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(24, 14)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(383, 13)
        Me.Label37.TabIndex = 45
        Me.Label37.Text = "PLEASE NOTE: Item 1 must always be used first if you want to use linked items."
        '
        'TCPBarcode
        '
        Me.TCPBarcode.BackColor = System.Drawing.SystemColors.Control
        Me.TCPBarcode.Controls.Add(Me.GroupBox28)
        Me.TCPBarcode.Location = New System.Drawing.Point(4, 22)
        Me.TCPBarcode.Name = "TCPBarcode"
        Me.TCPBarcode.Size = New System.Drawing.Size(1001, 673)
        Me.TCPBarcode.TabIndex = 4
        Me.TCPBarcode.Text = "Barcode Label"
        '
        'GroupBox28
        '
        Me.GroupBox28.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox28.Controls.Add(Me.Label36)
        Me.GroupBox28.Controls.Add(Me.Label35)
        Me.GroupBox28.Controls.Add(Me.GroupBox31)
        Me.GroupBox28.Controls.Add(Me.Label8)
        Me.GroupBox28.Controls.Add(Me.GroupBox30)
        Me.GroupBox28.Controls.Add(Me.GroupBox29)
        Me.GroupBox28.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(992, 670)
        Me.GroupBox28.TabIndex = 0
        Me.GroupBox28.TabStop = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.Color.Red
        Me.Label36.Location = New System.Drawing.Point(488, 53)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(251, 26)
        Me.Label36.TabIndex = 43
        Me.Label36.Text = "Designed for Avery label sheet L7654 or equivalent." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "There are 40 labels per s" & _
        "heet."
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(488, 93)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(243, 117)
        Me.Label35.TabIndex = 42
        Me.Label35.Text = resources.GetString("Label35.Text")
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.CmbBoxLeftMargin)
        Me.GroupBox31.Controls.Add(Me.CmbBoxTopMargin)
        Me.GroupBox31.Controls.Add(Me.BtnSaveOffset)
        Me.GroupBox31.Controls.Add(Me.Label33)
        Me.GroupBox31.Controls.Add(Me.Label25)
        Me.GroupBox31.Location = New System.Drawing.Point(336, 228)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(146, 155)
        Me.GroupBox31.TabIndex = 41
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "Printer margin offset"
        '
        'CmbBoxLeftMargin
        '
        Me.CmbBoxLeftMargin.FormattingEnabled = True
        Me.CmbBoxLeftMargin.Location = New System.Drawing.Point(85, 67)
        Me.CmbBoxLeftMargin.Name = "CmbBoxLeftMargin"
        Me.CmbBoxLeftMargin.Size = New System.Drawing.Size(48, 21)
        Me.CmbBoxLeftMargin.TabIndex = 29
        Me.CmbBoxLeftMargin.Text = "0"
        '
        'CmbBoxTopMargin
        '
        Me.CmbBoxTopMargin.FormattingEnabled = True
        Me.CmbBoxTopMargin.Location = New System.Drawing.Point(85, 32)
        Me.CmbBoxTopMargin.Name = "CmbBoxTopMargin"
        Me.CmbBoxTopMargin.Size = New System.Drawing.Size(48, 21)
        Me.CmbBoxTopMargin.TabIndex = 28
        Me.CmbBoxTopMargin.Text = "0"
        '
        'BtnSaveOffset
        '
        Me.BtnSaveOffset.Location = New System.Drawing.Point(15, 104)
        Me.BtnSaveOffset.Name = "BtnSaveOffset"
        Me.BtnSaveOffset.Size = New System.Drawing.Size(117, 23)
        Me.BtnSaveOffset.TabIndex = 30
        Me.BtnSaveOffset.Text = "Save settings"
        Me.BtnSaveOffset.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label33.ForeColor = System.Drawing.SystemColors.Window
        Me.Label33.Image = My.Resources.Resources.LblBackGround
        Me.Label33.Location = New System.Drawing.Point(16, 67)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(72, 21)
        Me.Label33.TabIndex = 25
        Me.Label33.Text = "Left Margin:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label25.ForeColor = System.Drawing.SystemColors.Window
        Me.Label25.Image = My.Resources.Resources.LblBackGround
        Me.Label25.Location = New System.Drawing.Point(16, 32)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(72, 21)
        Me.Label25.TabIndex = 24
        Me.Label25.Text = "Top Margin:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(24, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(437, 13)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "PLEASE NOTE: Labels should be printed using a laser printer or a good quality ink" & _
        "let printer"
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.Panel1)
        Me.GroupBox30.Controls.Add(Me.BtnPrint)
        Me.GroupBox30.Location = New System.Drawing.Point(336, 31)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(146, 194)
        Me.GroupBox30.TabIndex = 39
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "EAN or UPC 8, 12 and 13"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PicBoxBarcode)
        Me.Panel1.Location = New System.Drawing.Point(15, 35)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(117, 95)
        Me.Panel1.TabIndex = 16
        '
        'PicBoxBarcode
        '
        Me.PicBoxBarcode.BackColor = System.Drawing.Color.White
        Me.PicBoxBarcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBoxBarcode.Location = New System.Drawing.Point(-1, -8)
        Me.PicBoxBarcode.Name = "PicBoxBarcode"
        Me.PicBoxBarcode.Size = New System.Drawing.Size(128, 117)
        Me.PicBoxBarcode.TabIndex = 13
        Me.PicBoxBarcode.TabStop = False
        '
        'BtnPrint
        '
        Me.BtnPrint.Location = New System.Drawing.Point(15, 149)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(118, 23)
        Me.BtnPrint.TabIndex = 14
        Me.BtnPrint.Text = "Print barcode labels"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl40)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl39)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl38)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl37)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl36)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl35)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl34)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl33)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl32)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl31)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl30)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl29)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl28)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl27)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl26)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl25)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl24)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl23)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl22)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl21)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl20)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl19)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl18)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl17)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl16)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl15)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl14)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl13)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl12)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl11)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl10)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl9)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl8)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl7)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl6)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl5)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl4)
        Me.GroupBox29.Controls.Add(Me.ChkBoxSelectAllNone)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl3)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl2)
        Me.GroupBox29.Controls.Add(Me.ChkBoxPrnLbl1)
        Me.GroupBox29.Location = New System.Drawing.Point(24, 31)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(304, 352)
        Me.GroupBox29.TabIndex = 38
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Which of the 40 labels to print"
        '
        'ChkBoxPrnLbl40
        '
        Me.ChkBoxPrnLbl40.AutoSize = True
        Me.ChkBoxPrnLbl40.Checked = True
        Me.ChkBoxPrnLbl40.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl40.Location = New System.Drawing.Point(246, 319)
        Me.ChkBoxPrnLbl40.Name = "ChkBoxPrnLbl40"
        Me.ChkBoxPrnLbl40.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl40.TabIndex = 61
        Me.ChkBoxPrnLbl40.Text = "40"
        Me.ChkBoxPrnLbl40.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl39
        '
        Me.ChkBoxPrnLbl39.AutoSize = True
        Me.ChkBoxPrnLbl39.Checked = True
        Me.ChkBoxPrnLbl39.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl39.Location = New System.Drawing.Point(174, 319)
        Me.ChkBoxPrnLbl39.Name = "ChkBoxPrnLbl39"
        Me.ChkBoxPrnLbl39.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl39.TabIndex = 60
        Me.ChkBoxPrnLbl39.Text = "39"
        Me.ChkBoxPrnLbl39.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl38
        '
        Me.ChkBoxPrnLbl38.AutoSize = True
        Me.ChkBoxPrnLbl38.Checked = True
        Me.ChkBoxPrnLbl38.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl38.Location = New System.Drawing.Point(102, 319)
        Me.ChkBoxPrnLbl38.Name = "ChkBoxPrnLbl38"
        Me.ChkBoxPrnLbl38.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl38.TabIndex = 59
        Me.ChkBoxPrnLbl38.Text = "38"
        Me.ChkBoxPrnLbl38.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl37
        '
        Me.ChkBoxPrnLbl37.AutoSize = True
        Me.ChkBoxPrnLbl37.Checked = True
        Me.ChkBoxPrnLbl37.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl37.Location = New System.Drawing.Point(30, 319)
        Me.ChkBoxPrnLbl37.Name = "ChkBoxPrnLbl37"
        Me.ChkBoxPrnLbl37.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl37.TabIndex = 58
        Me.ChkBoxPrnLbl37.Text = "37"
        Me.ChkBoxPrnLbl37.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl36
        '
        Me.ChkBoxPrnLbl36.AutoSize = True
        Me.ChkBoxPrnLbl36.Checked = True
        Me.ChkBoxPrnLbl36.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl36.Location = New System.Drawing.Point(246, 289)
        Me.ChkBoxPrnLbl36.Name = "ChkBoxPrnLbl36"
        Me.ChkBoxPrnLbl36.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl36.TabIndex = 57
        Me.ChkBoxPrnLbl36.Text = "36"
        Me.ChkBoxPrnLbl36.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl35
        '
        Me.ChkBoxPrnLbl35.AutoSize = True
        Me.ChkBoxPrnLbl35.Checked = True
        Me.ChkBoxPrnLbl35.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl35.Location = New System.Drawing.Point(174, 289)
        Me.ChkBoxPrnLbl35.Name = "ChkBoxPrnLbl35"
        Me.ChkBoxPrnLbl35.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl35.TabIndex = 56
        Me.ChkBoxPrnLbl35.Text = "35"
        Me.ChkBoxPrnLbl35.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl34
        '
        Me.ChkBoxPrnLbl34.AutoSize = True
        Me.ChkBoxPrnLbl34.Checked = True
        Me.ChkBoxPrnLbl34.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl34.Location = New System.Drawing.Point(102, 289)
        Me.ChkBoxPrnLbl34.Name = "ChkBoxPrnLbl34"
        Me.ChkBoxPrnLbl34.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl34.TabIndex = 55
        Me.ChkBoxPrnLbl34.Text = "34"
        Me.ChkBoxPrnLbl34.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl33
        '
        Me.ChkBoxPrnLbl33.AutoSize = True
        Me.ChkBoxPrnLbl33.Checked = True
        Me.ChkBoxPrnLbl33.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl33.Location = New System.Drawing.Point(30, 289)
        Me.ChkBoxPrnLbl33.Name = "ChkBoxPrnLbl33"
        Me.ChkBoxPrnLbl33.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl33.TabIndex = 54
        Me.ChkBoxPrnLbl33.Text = "33"
        Me.ChkBoxPrnLbl33.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl32
        '
        Me.ChkBoxPrnLbl32.AutoSize = True
        Me.ChkBoxPrnLbl32.Checked = True
        Me.ChkBoxPrnLbl32.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl32.Location = New System.Drawing.Point(246, 260)
        Me.ChkBoxPrnLbl32.Name = "ChkBoxPrnLbl32"
        Me.ChkBoxPrnLbl32.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl32.TabIndex = 53
        Me.ChkBoxPrnLbl32.Text = "32"
        Me.ChkBoxPrnLbl32.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl31
        '
        Me.ChkBoxPrnLbl31.AutoSize = True
        Me.ChkBoxPrnLbl31.Checked = True
        Me.ChkBoxPrnLbl31.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl31.Location = New System.Drawing.Point(174, 260)
        Me.ChkBoxPrnLbl31.Name = "ChkBoxPrnLbl31"
        Me.ChkBoxPrnLbl31.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl31.TabIndex = 52
        Me.ChkBoxPrnLbl31.Text = "31"
        Me.ChkBoxPrnLbl31.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl30
        '
        Me.ChkBoxPrnLbl30.AutoSize = True
        Me.ChkBoxPrnLbl30.Checked = True
        Me.ChkBoxPrnLbl30.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl30.Location = New System.Drawing.Point(102, 260)
        Me.ChkBoxPrnLbl30.Name = "ChkBoxPrnLbl30"
        Me.ChkBoxPrnLbl30.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl30.TabIndex = 51
        Me.ChkBoxPrnLbl30.Text = "30"
        Me.ChkBoxPrnLbl30.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl29
        '
        Me.ChkBoxPrnLbl29.AutoSize = True
        Me.ChkBoxPrnLbl29.Checked = True
        Me.ChkBoxPrnLbl29.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl29.Location = New System.Drawing.Point(30, 260)
        Me.ChkBoxPrnLbl29.Name = "ChkBoxPrnLbl29"
        Me.ChkBoxPrnLbl29.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl29.TabIndex = 50
        Me.ChkBoxPrnLbl29.Text = "29"
        Me.ChkBoxPrnLbl29.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl28
        '
        Me.ChkBoxPrnLbl28.AutoSize = True
        Me.ChkBoxPrnLbl28.Checked = True
        Me.ChkBoxPrnLbl28.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl28.Location = New System.Drawing.Point(246, 231)
        Me.ChkBoxPrnLbl28.Name = "ChkBoxPrnLbl28"
        Me.ChkBoxPrnLbl28.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl28.TabIndex = 49
        Me.ChkBoxPrnLbl28.Text = "28"
        Me.ChkBoxPrnLbl28.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl27
        '
        Me.ChkBoxPrnLbl27.AutoSize = True
        Me.ChkBoxPrnLbl27.Checked = True
        Me.ChkBoxPrnLbl27.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl27.Location = New System.Drawing.Point(174, 231)
        Me.ChkBoxPrnLbl27.Name = "ChkBoxPrnLbl27"
        Me.ChkBoxPrnLbl27.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl27.TabIndex = 48
        Me.ChkBoxPrnLbl27.Text = "27"
        Me.ChkBoxPrnLbl27.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl26
        '
        Me.ChkBoxPrnLbl26.AutoSize = True
        Me.ChkBoxPrnLbl26.Checked = True
        Me.ChkBoxPrnLbl26.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl26.Location = New System.Drawing.Point(102, 231)
        Me.ChkBoxPrnLbl26.Name = "ChkBoxPrnLbl26"
        Me.ChkBoxPrnLbl26.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl26.TabIndex = 47
        Me.ChkBoxPrnLbl26.Text = "26"
        Me.ChkBoxPrnLbl26.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl25
        '
        Me.ChkBoxPrnLbl25.AutoSize = True
        Me.ChkBoxPrnLbl25.Checked = True
        Me.ChkBoxPrnLbl25.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl25.Location = New System.Drawing.Point(30, 231)
        Me.ChkBoxPrnLbl25.Name = "ChkBoxPrnLbl25"
        Me.ChkBoxPrnLbl25.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl25.TabIndex = 46
        Me.ChkBoxPrnLbl25.Text = "25"
        Me.ChkBoxPrnLbl25.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl24
        '
        Me.ChkBoxPrnLbl24.AutoSize = True
        Me.ChkBoxPrnLbl24.Checked = True
        Me.ChkBoxPrnLbl24.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl24.Location = New System.Drawing.Point(246, 202)
        Me.ChkBoxPrnLbl24.Name = "ChkBoxPrnLbl24"
        Me.ChkBoxPrnLbl24.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl24.TabIndex = 45
        Me.ChkBoxPrnLbl24.Text = "24"
        Me.ChkBoxPrnLbl24.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl23
        '
        Me.ChkBoxPrnLbl23.AutoSize = True
        Me.ChkBoxPrnLbl23.Checked = True
        Me.ChkBoxPrnLbl23.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl23.Location = New System.Drawing.Point(174, 202)
        Me.ChkBoxPrnLbl23.Name = "ChkBoxPrnLbl23"
        Me.ChkBoxPrnLbl23.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl23.TabIndex = 44
        Me.ChkBoxPrnLbl23.Text = "23"
        Me.ChkBoxPrnLbl23.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl22
        '
        Me.ChkBoxPrnLbl22.AutoSize = True
        Me.ChkBoxPrnLbl22.Checked = True
        Me.ChkBoxPrnLbl22.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl22.Location = New System.Drawing.Point(102, 202)
        Me.ChkBoxPrnLbl22.Name = "ChkBoxPrnLbl22"
        Me.ChkBoxPrnLbl22.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl22.TabIndex = 43
        Me.ChkBoxPrnLbl22.Text = "22"
        Me.ChkBoxPrnLbl22.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl21
        '
        Me.ChkBoxPrnLbl21.AutoSize = True
        Me.ChkBoxPrnLbl21.Checked = True
        Me.ChkBoxPrnLbl21.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl21.Location = New System.Drawing.Point(30, 202)
        Me.ChkBoxPrnLbl21.Name = "ChkBoxPrnLbl21"
        Me.ChkBoxPrnLbl21.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl21.TabIndex = 42
        Me.ChkBoxPrnLbl21.Text = "21"
        Me.ChkBoxPrnLbl21.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl20
        '
        Me.ChkBoxPrnLbl20.AutoSize = True
        Me.ChkBoxPrnLbl20.Checked = True
        Me.ChkBoxPrnLbl20.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl20.Location = New System.Drawing.Point(246, 173)
        Me.ChkBoxPrnLbl20.Name = "ChkBoxPrnLbl20"
        Me.ChkBoxPrnLbl20.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl20.TabIndex = 41
        Me.ChkBoxPrnLbl20.Text = "20"
        Me.ChkBoxPrnLbl20.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl19
        '
        Me.ChkBoxPrnLbl19.AutoSize = True
        Me.ChkBoxPrnLbl19.Checked = True
        Me.ChkBoxPrnLbl19.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl19.Location = New System.Drawing.Point(174, 173)
        Me.ChkBoxPrnLbl19.Name = "ChkBoxPrnLbl19"
        Me.ChkBoxPrnLbl19.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl19.TabIndex = 40
        Me.ChkBoxPrnLbl19.Text = "19"
        Me.ChkBoxPrnLbl19.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl18
        '
        Me.ChkBoxPrnLbl18.AutoSize = True
        Me.ChkBoxPrnLbl18.Checked = True
        Me.ChkBoxPrnLbl18.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl18.Location = New System.Drawing.Point(102, 173)
        Me.ChkBoxPrnLbl18.Name = "ChkBoxPrnLbl18"
        Me.ChkBoxPrnLbl18.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl18.TabIndex = 39
        Me.ChkBoxPrnLbl18.Text = "18"
        Me.ChkBoxPrnLbl18.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl17
        '
        Me.ChkBoxPrnLbl17.AutoSize = True
        Me.ChkBoxPrnLbl17.Checked = True
        Me.ChkBoxPrnLbl17.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl17.Location = New System.Drawing.Point(30, 173)
        Me.ChkBoxPrnLbl17.Name = "ChkBoxPrnLbl17"
        Me.ChkBoxPrnLbl17.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl17.TabIndex = 38
        Me.ChkBoxPrnLbl17.Text = "17"
        Me.ChkBoxPrnLbl17.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl16
        '
        Me.ChkBoxPrnLbl16.AutoSize = True
        Me.ChkBoxPrnLbl16.Checked = True
        Me.ChkBoxPrnLbl16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl16.Location = New System.Drawing.Point(246, 143)
        Me.ChkBoxPrnLbl16.Name = "ChkBoxPrnLbl16"
        Me.ChkBoxPrnLbl16.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl16.TabIndex = 37
        Me.ChkBoxPrnLbl16.Text = "16"
        Me.ChkBoxPrnLbl16.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl15
        '
        Me.ChkBoxPrnLbl15.AutoSize = True
        Me.ChkBoxPrnLbl15.Checked = True
        Me.ChkBoxPrnLbl15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl15.Location = New System.Drawing.Point(174, 143)
        Me.ChkBoxPrnLbl15.Name = "ChkBoxPrnLbl15"
        Me.ChkBoxPrnLbl15.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl15.TabIndex = 36
        Me.ChkBoxPrnLbl15.Text = "15"
        Me.ChkBoxPrnLbl15.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl14
        '
        Me.ChkBoxPrnLbl14.AutoSize = True
        Me.ChkBoxPrnLbl14.Checked = True
        Me.ChkBoxPrnLbl14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl14.Location = New System.Drawing.Point(102, 143)
        Me.ChkBoxPrnLbl14.Name = "ChkBoxPrnLbl14"
        Me.ChkBoxPrnLbl14.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl14.TabIndex = 35
        Me.ChkBoxPrnLbl14.Text = "14"
        Me.ChkBoxPrnLbl14.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl13
        '
        Me.ChkBoxPrnLbl13.AutoSize = True
        Me.ChkBoxPrnLbl13.Checked = True
        Me.ChkBoxPrnLbl13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl13.Location = New System.Drawing.Point(30, 143)
        Me.ChkBoxPrnLbl13.Name = "ChkBoxPrnLbl13"
        Me.ChkBoxPrnLbl13.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl13.TabIndex = 34
        Me.ChkBoxPrnLbl13.Text = "13"
        Me.ChkBoxPrnLbl13.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl12
        '
        Me.ChkBoxPrnLbl12.AutoSize = True
        Me.ChkBoxPrnLbl12.Checked = True
        Me.ChkBoxPrnLbl12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl12.Location = New System.Drawing.Point(246, 114)
        Me.ChkBoxPrnLbl12.Name = "ChkBoxPrnLbl12"
        Me.ChkBoxPrnLbl12.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl12.TabIndex = 33
        Me.ChkBoxPrnLbl12.Text = "12"
        Me.ChkBoxPrnLbl12.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl11
        '
        Me.ChkBoxPrnLbl11.AutoSize = True
        Me.ChkBoxPrnLbl11.Checked = True
        Me.ChkBoxPrnLbl11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl11.Location = New System.Drawing.Point(174, 114)
        Me.ChkBoxPrnLbl11.Name = "ChkBoxPrnLbl11"
        Me.ChkBoxPrnLbl11.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl11.TabIndex = 32
        Me.ChkBoxPrnLbl11.Text = "11"
        Me.ChkBoxPrnLbl11.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl10
        '
        Me.ChkBoxPrnLbl10.AutoSize = True
        Me.ChkBoxPrnLbl10.Checked = True
        Me.ChkBoxPrnLbl10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl10.Location = New System.Drawing.Point(102, 114)
        Me.ChkBoxPrnLbl10.Name = "ChkBoxPrnLbl10"
        Me.ChkBoxPrnLbl10.Size = New System.Drawing.Size(38, 17)
        Me.ChkBoxPrnLbl10.TabIndex = 31
        Me.ChkBoxPrnLbl10.Text = "10"
        Me.ChkBoxPrnLbl10.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl9
        '
        Me.ChkBoxPrnLbl9.AutoSize = True
        Me.ChkBoxPrnLbl9.Checked = True
        Me.ChkBoxPrnLbl9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl9.Location = New System.Drawing.Point(30, 114)
        Me.ChkBoxPrnLbl9.Name = "ChkBoxPrnLbl9"
        Me.ChkBoxPrnLbl9.Size = New System.Drawing.Size(32, 17)
        Me.ChkBoxPrnLbl9.TabIndex = 30
        Me.ChkBoxPrnLbl9.Text = "9"
        Me.ChkBoxPrnLbl9.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl8
        '
        Me.ChkBoxPrnLbl8.AutoSize = True
        Me.ChkBoxPrnLbl8.Checked = True
        Me.ChkBoxPrnLbl8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl8.Location = New System.Drawing.Point(246, 85)
        Me.ChkBoxPrnLbl8.Name = "ChkBoxPrnLbl8"
        Me.ChkBoxPrnLbl8.Size = New System.Drawing.Size(32, 17)
        Me.ChkBoxPrnLbl8.TabIndex = 29
        Me.ChkBoxPrnLbl8.Text = "8"
        Me.ChkBoxPrnLbl8.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl7
        '
        Me.ChkBoxPrnLbl7.AutoSize = True
        Me.ChkBoxPrnLbl7.Checked = True
        Me.ChkBoxPrnLbl7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl7.Location = New System.Drawing.Point(174, 85)
        Me.ChkBoxPrnLbl7.Name = "ChkBoxPrnLbl7"
        Me.ChkBoxPrnLbl7.Size = New System.Drawing.Size(32, 17)
        Me.ChkBoxPrnLbl7.TabIndex = 28
        Me.ChkBoxPrnLbl7.Text = "7"
        Me.ChkBoxPrnLbl7.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl6
        '
        Me.ChkBoxPrnLbl6.AutoSize = True
        Me.ChkBoxPrnLbl6.Checked = True
        Me.ChkBoxPrnLbl6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl6.Location = New System.Drawing.Point(102, 85)
        Me.ChkBoxPrnLbl6.Name = "ChkBoxPrnLbl6"
        Me.ChkBoxPrnLbl6.Size = New System.Drawing.Size(32, 17)
        Me.ChkBoxPrnLbl6.TabIndex = 27
        Me.ChkBoxPrnLbl6.Text = "6"
        Me.ChkBoxPrnLbl6.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl5
        '
        Me.ChkBoxPrnLbl5.AutoSize = True
        Me.ChkBoxPrnLbl5.Checked = True
        Me.ChkBoxPrnLbl5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl5.Location = New System.Drawing.Point(30, 85)
        Me.ChkBoxPrnLbl5.Name = "ChkBoxPrnLbl5"
        Me.ChkBoxPrnLbl5.Size = New System.Drawing.Size(32, 17)
        Me.ChkBoxPrnLbl5.TabIndex = 26
        Me.ChkBoxPrnLbl5.Text = "5"
        Me.ChkBoxPrnLbl5.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl4
        '
        Me.ChkBoxPrnLbl4.AutoSize = True
        Me.ChkBoxPrnLbl4.Checked = True
        Me.ChkBoxPrnLbl4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl4.Location = New System.Drawing.Point(246, 56)
        Me.ChkBoxPrnLbl4.Name = "ChkBoxPrnLbl4"
        Me.ChkBoxPrnLbl4.Size = New System.Drawing.Size(32, 17)
        Me.ChkBoxPrnLbl4.TabIndex = 25
        Me.ChkBoxPrnLbl4.Text = "4"
        Me.ChkBoxPrnLbl4.UseVisualStyleBackColor = True
        '
        'ChkBoxSelectAllNone
        '
        Me.ChkBoxSelectAllNone.AutoSize = True
        Me.ChkBoxSelectAllNone.Checked = True
        Me.ChkBoxSelectAllNone.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxSelectAllNone.Location = New System.Drawing.Point(30, 27)
        Me.ChkBoxSelectAllNone.Name = "ChkBoxSelectAllNone"
        Me.ChkBoxSelectAllNone.Size = New System.Drawing.Size(122, 17)
        Me.ChkBoxSelectAllNone.TabIndex = 24
        Me.ChkBoxSelectAllNone.Text = "Select/De-Select All"
        Me.ChkBoxSelectAllNone.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl3
        '
        Me.ChkBoxPrnLbl3.AutoSize = True
        Me.ChkBoxPrnLbl3.Checked = True
        Me.ChkBoxPrnLbl3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl3.Location = New System.Drawing.Point(174, 56)
        Me.ChkBoxPrnLbl3.Name = "ChkBoxPrnLbl3"
        Me.ChkBoxPrnLbl3.Size = New System.Drawing.Size(32, 17)
        Me.ChkBoxPrnLbl3.TabIndex = 2
        Me.ChkBoxPrnLbl3.Text = "3"
        Me.ChkBoxPrnLbl3.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl2
        '
        Me.ChkBoxPrnLbl2.AutoSize = True
        Me.ChkBoxPrnLbl2.Checked = True
        Me.ChkBoxPrnLbl2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl2.Location = New System.Drawing.Point(102, 56)
        Me.ChkBoxPrnLbl2.Name = "ChkBoxPrnLbl2"
        Me.ChkBoxPrnLbl2.Size = New System.Drawing.Size(32, 17)
        Me.ChkBoxPrnLbl2.TabIndex = 1
        Me.ChkBoxPrnLbl2.Text = "2"
        Me.ChkBoxPrnLbl2.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnLbl1
        '
        Me.ChkBoxPrnLbl1.AutoSize = True
        Me.ChkBoxPrnLbl1.Checked = True
        Me.ChkBoxPrnLbl1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxPrnLbl1.Location = New System.Drawing.Point(30, 56)
        Me.ChkBoxPrnLbl1.Name = "ChkBoxPrnLbl1"
        Me.ChkBoxPrnLbl1.Size = New System.Drawing.Size(32, 17)
        Me.ChkBoxPrnLbl1.TabIndex = 0
        Me.ChkBoxPrnLbl1.Text = "1"
        Me.ChkBoxPrnLbl1.UseVisualStyleBackColor = True
        '
        'BtnNewItem
        '
        Me.BtnNewItem.Image = CType(resources.GetObject("BtnNewItem.Image"), System.Drawing.Image)
        Me.BtnNewItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNewItem.Location = New System.Drawing.Point(2, 8)
        Me.BtnNewItem.Name = "BtnNewItem"
        Me.BtnNewItem.Size = New System.Drawing.Size(106, 23)
        Me.BtnNewItem.TabIndex = 0
        Me.BtnNewItem.Text = "       New Item"
        Me.TTStock.SetToolTip(Me.BtnNewItem, "Add a new item")
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.BtnNewItem)
        Me.GroupBox1.Location = New System.Drawing.Point(5, -3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1006, 33)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.ShowIcon = False
        Me.PrintPreviewDialog1.Visible = False
        '
        'TTStock
        '
        Me.TTStock.AutoPopDelay = 30000
        Me.TTStock.InitialDelay = 500
        Me.TTStock.ReshowDelay = 100
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'FrmStock
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.Controls.Add(Me.TcStock)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmStock"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Stock"
        Me.TTStock.SetToolTip(Me, "Manage Your Stock/Inventory Items")
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TcStock.ResumeLayout(False)
        Me.TcpStock.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.DtgStockList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TcpItemInfo.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.CMSCopyPaste.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        CType(Me.PicBoxItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TCPItemStats.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.TCPItemLinked.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        CType(Me.PicBoxLnkItem4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        CType(Me.PicBoxLnkItem3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        CType(Me.PicBoxLnkItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        CType(Me.PicBoxLnkItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TCPBarcode.ResumeLayout(False)
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox30.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.PicBoxBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

Partial Class FrmQuote
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmQuote))
        Me.TcQuote = New System.Windows.Forms.TabControl()
        Me.TcpQuoList = New System.Windows.Forms.TabPage()
        Me.DtgQuoteList = New System.Windows.Forms.DataGridView()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.BtnPrnQuoList = New System.Windows.Forms.Button()
        Me.CmbBoxFilters = New System.Windows.Forms.ComboBox()
        Me.BtnRefresh = New System.Windows.Forms.Button()
        Me.TcpQuote = New System.Windows.Forms.TabPage()
        Me.PnlDescription = New System.Windows.Forms.Panel()
        Me.LblDoubleClickWarning = New System.Windows.Forms.Label()
        Me.TxtSearchDescription = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.BtnCloseDescription = New System.Windows.Forms.Button()
        Me.BtnDelItem = New System.Windows.Forms.Button()
        Me.BtnItemInfo = New System.Windows.Forms.Button()
        Me.BtnNewItem = New System.Windows.Forms.Button()
        Me.DtgDescription = New System.Windows.Forms.DataGridView()
        Me.PnlCategory = New System.Windows.Forms.Panel()
        Me.BtnCloseCategory = New System.Windows.Forms.Button()
        Me.TvCategories = New System.Windows.Forms.TreeView()
        Me.BtnTextSpace = New System.Windows.Forms.Button()
        Me.BtnFFText = New System.Windows.Forms.Button()
        Me.BtnProfQuoTotals = New System.Windows.Forms.Button()
        Me.BtnColourLegend = New System.Windows.Forms.Button()
        Me.DtgQuoDetails = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GrpBoxTax = New System.Windows.Forms.GroupBox()
        Me.LblTaxAmount = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ChkBoxTax1 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxTax2 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxTax3 = New System.Windows.Forms.CheckBox()
        Me.GrpBoxCost = New System.Windows.Forms.GroupBox()
        Me.TxtProfPercent = New System.Windows.Forms.TextBox()
        Me.TxtProfit = New System.Windows.Forms.TextBox()
        Me.TxtNet = New System.Windows.Forms.TextBox()
        Me.TxtCost = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.HScrollProf = New System.Windows.Forms.HScrollBar()
        Me.Lbl500 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.PnlPreInv = New System.Windows.Forms.Panel()
        Me.DtgPreInv = New System.Windows.Forms.DataGridView()
        Me.GrpBoxCredLim = New System.Windows.Forms.GroupBox()
        Me.LblAccBal = New System.Windows.Forms.Label()
        Me.LblAccountBalance = New System.Windows.Forms.Label()
        Me.LblCredLim = New System.Windows.Forms.Label()
        Me.LblTotals = New System.Windows.Forms.Label()
        Me.LblCreditLimit = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BtnSetMainNet = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.TxtVAT = New System.Windows.Forms.TextBox()
        Me.TxtNetTotal = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LblTaxName = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TcQuoDetails = New System.Windows.Forms.TabControl()
        Me.TcpQuoDetails = New System.Windows.Forms.TabPage()
        Me.BtnCustMap = New System.Windows.Forms.Button()
        Me.BtnCopyAddress = New System.Windows.Forms.Button()
        Me.CmbBoxStatus = New System.Windows.Forms.ComboBox()
        Me.TxtToWhere = New System.Windows.Forms.TextBox()
        Me.TxtCustPo = New System.Windows.Forms.TextBox()
        Me.BtnRefreshRate = New System.Windows.Forms.Button()
        Me.ChkBoxInvoiced = New System.Windows.Forms.CheckBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CmbBoxBand = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BtnPrnQuo = New System.Windows.Forms.Button()
        Me.BtnDelQuo = New System.Windows.Forms.Button()
        Me.BtnQuoToInv = New System.Windows.Forms.Button()
        Me.BtnCanSavQuo = New System.Windows.Forms.Button()
        Me.BtnSaveQuo = New System.Windows.Forms.Button()
        Me.BtnCustomers = New System.Windows.Forms.Button()
        Me.TxtCustPostCode = New System.Windows.Forms.TextBox()
        Me.TxtCustAddress = New System.Windows.Forms.TextBox()
        Me.TxtCustName = New System.Windows.Forms.TextBox()
        Me.TxtCustCompName = New System.Windows.Forms.TextBox()
        Me.BtnEmailCust = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblPostZip = New System.Windows.Forms.Label()
        Me.ChkBoxPrinted = New System.Windows.Forms.CheckBox()
        Me.BtnAccInfo = New System.Windows.Forms.Button()
        Me.TxtCustEmail = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtCustFax = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtCustTelephone = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtQuoDate = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtQuoNo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtCustAccno = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TcpQuoNotes = New System.Windows.Forms.TabPage()
        Me.TxtQuoNotes = New System.Windows.Forms.TextBox()
        Me.BtnDateTime = New System.Windows.Forms.Button()
        Me.TcpTemplates = New System.Windows.Forms.TabPage()
        Me.DtgQuoTemplates = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.TxtTemplateName = New System.Windows.Forms.TextBox()
        Me.BtnSaveTemplate = New System.Windows.Forms.Button()
        Me.TcpText = New System.Windows.Forms.TabPage()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtQuoText = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CmbBoxQuoText = New System.Windows.Forms.ComboBox()
        Me.BtnClearQuoText = New System.Windows.Forms.Button()
        Me.BtnDeleteText = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.BtnSaveText = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TcpEmail = New System.Windows.Forms.TabPage()
        Me.TxtBody = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.BtnSendEmail = New System.Windows.Forms.Button()
        Me.TxtFromEmail = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TxtSubject = New System.Windows.Forms.TextBox()
        Me.LblSubject = New System.Windows.Forms.Label()
        Me.TCPOnlinePostcodeSearch = New System.Windows.Forms.TabPage()
        Me.TxtHouseNoName = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TxtSearchPostcodeDB = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.LblCreditLeft = New System.Windows.Forms.Label()
        Me.ChkBoxCounty = New System.Windows.Forms.CheckBox()
        Me.LstViewPostcodeResults = New System.Windows.Forms.ListView()
        Me.ID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Address = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LnkMoreCredit = New System.Windows.Forms.LinkLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnNewQuo = New System.Windows.Forms.Button()
        Me.TimerCredLim = New System.Windows.Forms.Timer(Me.components)
        Me.TTQuote = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrnQuoList = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.CmbBoxViewList = New System.Windows.Forms.ComboBox()
        Me.TcQuote.SuspendLayout()
        Me.TcpQuoList.SuspendLayout()
        CType(Me.DtgQuoteList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.TcpQuote.SuspendLayout()
        Me.PnlDescription.SuspendLayout()
        CType(Me.DtgDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlCategory.SuspendLayout()
        CType(Me.DtgQuoDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GrpBoxTax.SuspendLayout()
        Me.GrpBoxCost.SuspendLayout()
        Me.PnlPreInv.SuspendLayout()
        CType(Me.DtgPreInv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpBoxCredLim.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TcQuoDetails.SuspendLayout()
        Me.TcpQuoDetails.SuspendLayout()
        Me.TcpQuoNotes.SuspendLayout()
        Me.TcpTemplates.SuspendLayout()
        CType(Me.DtgQuoTemplates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TcpText.SuspendLayout()
        Me.TcpEmail.SuspendLayout()
        Me.TCPOnlinePostcodeSearch.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TcQuote
        '
        Me.TcQuote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TcQuote.Controls.Add(Me.TcpQuoList)
        Me.TcQuote.Controls.Add(Me.TcpQuote)
        Me.TcQuote.ItemSize = New System.Drawing.Size(42, 18)
        Me.TcQuote.Location = New System.Drawing.Point(4, 33)
        Me.TcQuote.Name = "TcQuote"
        Me.TcQuote.SelectedIndex = 0
        Me.TcQuote.Size = New System.Drawing.Size(1009, 699)
        Me.TcQuote.TabIndex = 7
        '
        'TcpQuoList
        '
        Me.TcpQuoList.BackColor = System.Drawing.SystemColors.Control
        Me.TcpQuoList.Controls.Add(Me.DtgQuoteList)
        Me.TcpQuoList.Controls.Add(Me.GroupBox5)
        Me.TcpQuoList.Location = New System.Drawing.Point(4, 22)
        Me.TcpQuoList.Name = "TcpQuoList"
        Me.TcpQuoList.Size = New System.Drawing.Size(1001, 673)
        Me.TcpQuoList.TabIndex = 0
        Me.TcpQuoList.Text = "List"
        '
        'DtgQuoteList
        '
        Me.DtgQuoteList.AllowUserToAddRows = False
        Me.DtgQuoteList.AllowUserToDeleteRows = False
        Me.DtgQuoteList.AllowUserToResizeColumns = False
        Me.DtgQuoteList.AllowUserToResizeRows = False
        Me.DtgQuoteList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DtgQuoteList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DtgQuoteList.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgQuoteList.DefaultCellStyle = DataGridViewCellStyle1
        Me.DtgQuoteList.Location = New System.Drawing.Point(3, 33)
        Me.DtgQuoteList.Name = "DtgQuoteList"
        Me.DtgQuoteList.ReadOnly = True
        Me.DtgQuoteList.RowHeadersVisible = False
        Me.DtgQuoteList.RowTemplate.Height = 20
        Me.DtgQuoteList.ShowEditingIcon = False
        Me.DtgQuoteList.Size = New System.Drawing.Size(995, 636)
        Me.DtgQuoteList.TabIndex = 4
        Me.TTQuote.SetToolTip(Me.DtgQuoteList, "Double click to view quote")
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.CmbBoxViewList)
        Me.GroupBox5.Controls.Add(Me.BtnPrnQuoList)
        Me.GroupBox5.Controls.Add(Me.CmbBoxFilters)
        Me.GroupBox5.Controls.Add(Me.BtnRefresh)
        Me.GroupBox5.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(992, 33)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        '
        'BtnPrnQuoList
        '
        Me.BtnPrnQuoList.Image = CType(resources.GetObject("BtnPrnQuoList.Image"), System.Drawing.Image)
        Me.BtnPrnQuoList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnQuoList.Location = New System.Drawing.Point(107, 8)
        Me.BtnPrnQuoList.Name = "BtnPrnQuoList"
        Me.BtnPrnQuoList.Size = New System.Drawing.Size(106, 23)
        Me.BtnPrnQuoList.TabIndex = 9
        Me.BtnPrnQuoList.Text = "Print Filtered List"
        Me.BtnPrnQuoList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnPrnQuoList.UseVisualStyleBackColor = True
        '
        'CmbBoxFilters
        '
        Me.CmbBoxFilters.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbBoxFilters.Items.AddRange(New Object() {"All quotes", "My quotes", "Todays quotes", "Quote number", "By account number", "Dates between A and B", "Quotes on a set date", "Converted to an invoice", "Not converted to an invoice"})
        Me.CmbBoxFilters.Location = New System.Drawing.Point(213, 9)
        Me.CmbBoxFilters.Name = "CmbBoxFilters"
        Me.CmbBoxFilters.Size = New System.Drawing.Size(165, 21)
        Me.CmbBoxFilters.TabIndex = 3
        Me.CmbBoxFilters.Text = "Select a filter"
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Image = CType(resources.GetObject("BtnRefresh.Image"), System.Drawing.Image)
        Me.BtnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRefresh.Location = New System.Drawing.Point(2, 8)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(106, 23)
        Me.BtnRefresh.TabIndex = 5
        Me.BtnRefresh.Text = "     Refresh List"
        '
        'TcpQuote
        '
        Me.TcpQuote.BackColor = System.Drawing.SystemColors.Control
        Me.TcpQuote.Controls.Add(Me.PnlDescription)
        Me.TcpQuote.Controls.Add(Me.PnlCategory)
        Me.TcpQuote.Controls.Add(Me.BtnTextSpace)
        Me.TcpQuote.Controls.Add(Me.BtnFFText)
        Me.TcpQuote.Controls.Add(Me.BtnProfQuoTotals)
        Me.TcpQuote.Controls.Add(Me.BtnColourLegend)
        Me.TcpQuote.Controls.Add(Me.DtgQuoDetails)
        Me.TcpQuote.Controls.Add(Me.GroupBox2)
        Me.TcpQuote.Controls.Add(Me.TcQuoDetails)
        Me.TcpQuote.Location = New System.Drawing.Point(4, 22)
        Me.TcpQuote.Name = "TcpQuote"
        Me.TcpQuote.Size = New System.Drawing.Size(1001, 673)
        Me.TcpQuote.TabIndex = 1
        Me.TcpQuote.Text = "Quote"
        '
        'PnlDescription
        '
        Me.PnlDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlDescription.Controls.Add(Me.LblDoubleClickWarning)
        Me.PnlDescription.Controls.Add(Me.TxtSearchDescription)
        Me.PnlDescription.Controls.Add(Me.Label45)
        Me.PnlDescription.Controls.Add(Me.BtnCloseDescription)
        Me.PnlDescription.Controls.Add(Me.BtnDelItem)
        Me.PnlDescription.Controls.Add(Me.BtnItemInfo)
        Me.PnlDescription.Controls.Add(Me.BtnNewItem)
        Me.PnlDescription.Controls.Add(Me.DtgDescription)
        Me.PnlDescription.Location = New System.Drawing.Point(283, 191)
        Me.PnlDescription.Name = "PnlDescription"
        Me.PnlDescription.Size = New System.Drawing.Size(633, 157)
        Me.PnlDescription.TabIndex = 9
        Me.PnlDescription.Visible = False
        '
        'LblDoubleClickWarning
        '
        Me.LblDoubleClickWarning.AutoSize = True
        Me.LblDoubleClickWarning.ForeColor = System.Drawing.Color.Red
        Me.LblDoubleClickWarning.Location = New System.Drawing.Point(380, 4)
        Me.LblDoubleClickWarning.Name = "LblDoubleClickWarning"
        Me.LblDoubleClickWarning.Size = New System.Drawing.Size(134, 13)
        Me.LblDoubleClickWarning.TabIndex = 10
        Me.LblDoubleClickWarning.Text = "Double click on item below"
        '
        'TxtSearchDescription
        '
        Me.TxtSearchDescription.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSearchDescription.Location = New System.Drawing.Point(177, 0)
        Me.TxtSearchDescription.Name = "TxtSearchDescription"
        Me.TxtSearchDescription.Size = New System.Drawing.Size(192, 20)
        Me.TxtSearchDescription.TabIndex = 9
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(13, 4)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(149, 13)
        Me.Label45.TabIndex = 8
        Me.Label45.Text = "Manually search for item:"
        '
        'BtnCloseDescription
        '
        Me.BtnCloseDescription.Location = New System.Drawing.Point(555, 131)
        Me.BtnCloseDescription.Name = "BtnCloseDescription"
        Me.BtnCloseDescription.Size = New System.Drawing.Size(75, 23)
        Me.BtnCloseDescription.TabIndex = 4
        Me.BtnCloseDescription.Text = "&Close"
        Me.BtnCloseDescription.UseVisualStyleBackColor = True
        '
        'BtnDelItem
        '
        Me.BtnDelItem.Location = New System.Drawing.Point(76, 131)
        Me.BtnDelItem.Name = "BtnDelItem"
        Me.BtnDelItem.Size = New System.Drawing.Size(75, 23)
        Me.BtnDelItem.TabIndex = 3
        Me.BtnDelItem.Text = "&Delete Item"
        Me.BtnDelItem.UseVisualStyleBackColor = True
        '
        'BtnItemInfo
        '
        Me.BtnItemInfo.Location = New System.Drawing.Point(278, 131)
        Me.BtnItemInfo.Name = "BtnItemInfo"
        Me.BtnItemInfo.Size = New System.Drawing.Size(75, 23)
        Me.BtnItemInfo.TabIndex = 2
        Me.BtnItemInfo.Text = "&Item Info"
        Me.BtnItemInfo.UseVisualStyleBackColor = True
        '
        'BtnNewItem
        '
        Me.BtnNewItem.Location = New System.Drawing.Point(1, 131)
        Me.BtnNewItem.Name = "BtnNewItem"
        Me.BtnNewItem.Size = New System.Drawing.Size(75, 23)
        Me.BtnNewItem.TabIndex = 1
        Me.BtnNewItem.Text = "&New Item"
        Me.BtnNewItem.UseVisualStyleBackColor = True
        '
        'DtgDescription
        '
        Me.DtgDescription.AllowUserToAddRows = False
        Me.DtgDescription.AllowUserToDeleteRows = False
        Me.DtgDescription.AllowUserToResizeColumns = False
        Me.DtgDescription.AllowUserToResizeRows = False
        Me.DtgDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DtgDescription.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DtgDescription.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtgDescription.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgDescription.DefaultCellStyle = DataGridViewCellStyle3
        Me.DtgDescription.Location = New System.Drawing.Point(1, 21)
        Me.DtgDescription.Name = "DtgDescription"
        Me.DtgDescription.RowHeadersVisible = False
        Me.DtgDescription.RowTemplate.Height = 18
        Me.DtgDescription.ShowCellToolTips = False
        Me.DtgDescription.Size = New System.Drawing.Size(629, 109)
        Me.DtgDescription.TabIndex = 0
        '
        'PnlCategory
        '
        Me.PnlCategory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlCategory.Controls.Add(Me.BtnCloseCategory)
        Me.PnlCategory.Controls.Add(Me.TvCategories)
        Me.PnlCategory.Location = New System.Drawing.Point(183, 191)
        Me.PnlCategory.Name = "PnlCategory"
        Me.PnlCategory.Size = New System.Drawing.Size(270, 157)
        Me.PnlCategory.TabIndex = 7
        Me.PnlCategory.Visible = False
        '
        'BtnCloseCategory
        '
        Me.BtnCloseCategory.Location = New System.Drawing.Point(97, 131)
        Me.BtnCloseCategory.Name = "BtnCloseCategory"
        Me.BtnCloseCategory.Size = New System.Drawing.Size(75, 23)
        Me.BtnCloseCategory.TabIndex = 1
        Me.BtnCloseCategory.Text = "&Close"
        Me.BtnCloseCategory.UseVisualStyleBackColor = True
        '
        'TvCategories
        '
        Me.TvCategories.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TvCategories.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TvCategories.Location = New System.Drawing.Point(1, 1)
        Me.TvCategories.Name = "TvCategories"
        Me.TvCategories.Size = New System.Drawing.Size(266, 129)
        Me.TvCategories.TabIndex = 0
        Me.TTQuote.SetToolTip(Me.TvCategories, "If there is a '+' sign. Click on it to view sub category")
        '
        'BtnTextSpace
        '
        Me.BtnTextSpace.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnTextSpace.BackgroundImage = CType(resources.GetObject("BtnTextSpace.BackgroundImage"), System.Drawing.Image)
        Me.BtnTextSpace.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTextSpace.Location = New System.Drawing.Point(173, 553)
        Me.BtnTextSpace.Name = "BtnTextSpace"
        Me.BtnTextSpace.Size = New System.Drawing.Size(85, 19)
        Me.BtnTextSpace.TabIndex = 14
        Me.BtnTextSpace.Text = "Blank Line"
        Me.TTQuote.SetToolTip(Me.BtnTextSpace, "Click Here:-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To add blank line to the bottom of this quote.")
        Me.BtnTextSpace.UseVisualStyleBackColor = True
        Me.BtnTextSpace.Visible = False
        '
        'BtnFFText
        '
        Me.BtnFFText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnFFText.BackgroundImage = CType(resources.GetObject("BtnFFText.BackgroundImage"), System.Drawing.Image)
        Me.BtnFFText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFFText.Location = New System.Drawing.Point(257, 553)
        Me.BtnFFText.Name = "BtnFFText"
        Me.BtnFFText.Size = New System.Drawing.Size(85, 19)
        Me.BtnFFText.TabIndex = 13
        Me.BtnFFText.Text = "Free Form Text"
        Me.TTQuote.SetToolTip(Me.BtnFFText, "Click Here:-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To add 'Free Form Text' to the bottom of this quot" & _
                "e.")
        Me.BtnFFText.UseVisualStyleBackColor = True
        Me.BtnFFText.Visible = False
        '
        'BtnProfQuoTotals
        '
        Me.BtnProfQuoTotals.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnProfQuoTotals.BackgroundImage = CType(resources.GetObject("BtnProfQuoTotals.BackgroundImage"), System.Drawing.Image)
        Me.BtnProfQuoTotals.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnProfQuoTotals.Location = New System.Drawing.Point(89, 553)
        Me.BtnProfQuoTotals.Name = "BtnProfQuoTotals"
        Me.BtnProfQuoTotals.Size = New System.Drawing.Size(85, 19)
        Me.BtnProfQuoTotals.TabIndex = 46
        Me.BtnProfQuoTotals.Text = "Profit Bar / Totals"
        Me.TTQuote.SetToolTip(Me.BtnProfQuoTotals, "Click Here:-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To show or hide profit bar, cost, sell and profit " & _
                "totals")
        Me.BtnProfQuoTotals.UseVisualStyleBackColor = True
        '
        'BtnColourLegend
        '
        Me.BtnColourLegend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnColourLegend.BackgroundImage = CType(resources.GetObject("BtnColourLegend.BackgroundImage"), System.Drawing.Image)
        Me.BtnColourLegend.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnColourLegend.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnColourLegend.Location = New System.Drawing.Point(5, 553)
        Me.BtnColourLegend.Name = "BtnColourLegend"
        Me.BtnColourLegend.Size = New System.Drawing.Size(85, 19)
        Me.BtnColourLegend.TabIndex = 10
        Me.BtnColourLegend.Text = "Colour Guide"
        Me.TTQuote.SetToolTip(Me.BtnColourLegend, "Click Here:-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For item description line colour guide.")
        Me.BtnColourLegend.UseVisualStyleBackColor = True
        '
        'DtgQuoDetails
        '
        Me.DtgQuoDetails.AllowUserToResizeColumns = False
        Me.DtgQuoDetails.AllowUserToResizeRows = False
        Me.DtgQuoDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DtgQuoDetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DtgQuoDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtgQuoDetails.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgQuoDetails.DefaultCellStyle = DataGridViewCellStyle5
        Me.DtgQuoDetails.Location = New System.Drawing.Point(1, 152)
        Me.DtgQuoDetails.Name = "DtgQuoDetails"
        Me.DtgQuoDetails.RowTemplate.Height = 18
        Me.DtgQuoDetails.Size = New System.Drawing.Size(999, 398)
        Me.DtgQuoDetails.TabIndex = 4
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.GrpBoxTax)
        Me.GroupBox2.Controls.Add(Me.GrpBoxCost)
        Me.GroupBox2.Controls.Add(Me.HScrollProf)
        Me.GroupBox2.Controls.Add(Me.Lbl500)
        Me.GroupBox2.Controls.Add(Me.Lbl0)
        Me.GroupBox2.Controls.Add(Me.PnlPreInv)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 568)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(999, 102)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'GrpBoxTax
        '
        Me.GrpBoxTax.Controls.Add(Me.LblTaxAmount)
        Me.GrpBoxTax.Controls.Add(Me.Label14)
        Me.GrpBoxTax.Controls.Add(Me.ChkBoxTax1)
        Me.GrpBoxTax.Controls.Add(Me.ChkBoxTax2)
        Me.GrpBoxTax.Controls.Add(Me.ChkBoxTax3)
        Me.GrpBoxTax.Location = New System.Drawing.Point(390, 7)
        Me.GrpBoxTax.Name = "GrpBoxTax"
        Me.GrpBoxTax.Size = New System.Drawing.Size(64, 90)
        Me.GrpBoxTax.TabIndex = 15
        Me.GrpBoxTax.TabStop = False
        Me.GrpBoxTax.Text = "Taxes"
        Me.GrpBoxTax.Visible = False
        '
        'LblTaxAmount
        '
        Me.LblTaxAmount.AutoSize = True
        Me.LblTaxAmount.Location = New System.Drawing.Point(30, 72)
        Me.LblTaxAmount.Name = "LblTaxAmount"
        Me.LblTaxAmount.Size = New System.Drawing.Size(13, 13)
        Me.LblTaxAmount.TabIndex = 67
        Me.LblTaxAmount.Text = "0"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(10, 72)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 13)
        Me.Label14.TabIndex = 66
        Me.Label14.Text = "% ="
        '
        'ChkBoxTax1
        '
        Me.ChkBoxTax1.Location = New System.Drawing.Point(4, 15)
        Me.ChkBoxTax1.Name = "ChkBoxTax1"
        Me.ChkBoxTax1.Size = New System.Drawing.Size(53, 17)
        Me.ChkBoxTax1.TabIndex = 2
        Me.ChkBoxTax1.Text = ":"
        Me.ChkBoxTax1.UseVisualStyleBackColor = True
        '
        'ChkBoxTax2
        '
        Me.ChkBoxTax2.Location = New System.Drawing.Point(4, 33)
        Me.ChkBoxTax2.Name = "ChkBoxTax2"
        Me.ChkBoxTax2.Size = New System.Drawing.Size(59, 17)
        Me.ChkBoxTax2.TabIndex = 1
        Me.ChkBoxTax2.Text = ":"
        Me.ChkBoxTax2.UseVisualStyleBackColor = True
        '
        'ChkBoxTax3
        '
        Me.ChkBoxTax3.Location = New System.Drawing.Point(4, 51)
        Me.ChkBoxTax3.Name = "ChkBoxTax3"
        Me.ChkBoxTax3.Size = New System.Drawing.Size(48, 17)
        Me.ChkBoxTax3.TabIndex = 0
        Me.ChkBoxTax3.Text = ":"
        Me.ChkBoxTax3.UseVisualStyleBackColor = True
        '
        'GrpBoxCost
        '
        Me.GrpBoxCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpBoxCost.Controls.Add(Me.TxtProfPercent)
        Me.GrpBoxCost.Controls.Add(Me.TxtProfit)
        Me.GrpBoxCost.Controls.Add(Me.TxtNet)
        Me.GrpBoxCost.Controls.Add(Me.TxtCost)
        Me.GrpBoxCost.Controls.Add(Me.Label35)
        Me.GrpBoxCost.Controls.Add(Me.Label23)
        Me.GrpBoxCost.Controls.Add(Me.Label22)
        Me.GrpBoxCost.Controls.Add(Me.Label21)
        Me.GrpBoxCost.Location = New System.Drawing.Point(672, 7)
        Me.GrpBoxCost.Name = "GrpBoxCost"
        Me.GrpBoxCost.Size = New System.Drawing.Size(134, 90)
        Me.GrpBoxCost.TabIndex = 2
        Me.GrpBoxCost.TabStop = False
        Me.GrpBoxCost.Text = "Total Cost/Sell/Profit"
        Me.GrpBoxCost.Visible = False
        '
        'TxtProfPercent
        '
        Me.TxtProfPercent.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtProfPercent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtProfPercent.Location = New System.Drawing.Point(59, 67)
        Me.TxtProfPercent.Multiline = True
        Me.TxtProfPercent.Name = "TxtProfPercent"
        Me.TxtProfPercent.ReadOnly = True
        Me.TxtProfPercent.Size = New System.Drawing.Size(69, 17)
        Me.TxtProfPercent.TabIndex = 10
        '
        'TxtProfit
        '
        Me.TxtProfit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtProfit.Location = New System.Drawing.Point(59, 49)
        Me.TxtProfit.Multiline = True
        Me.TxtProfit.Name = "TxtProfit"
        Me.TxtProfit.ReadOnly = True
        Me.TxtProfit.Size = New System.Drawing.Size(69, 17)
        Me.TxtProfit.TabIndex = 5
        '
        'TxtNet
        '
        Me.TxtNet.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtNet.Location = New System.Drawing.Point(59, 31)
        Me.TxtNet.Multiline = True
        Me.TxtNet.Name = "TxtNet"
        Me.TxtNet.ReadOnly = True
        Me.TxtNet.Size = New System.Drawing.Size(69, 17)
        Me.TxtNet.TabIndex = 4
        '
        'TxtCost
        '
        Me.TxtCost.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCost.Location = New System.Drawing.Point(59, 13)
        Me.TxtCost.Multiline = True
        Me.TxtCost.Name = "TxtCost"
        Me.TxtCost.ReadOnly = True
        Me.TxtCost.Size = New System.Drawing.Size(69, 17)
        Me.TxtCost.TabIndex = 3
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.Window
        Me.Label35.Image = CType(resources.GetObject("Label35.Image"), System.Drawing.Image)
        Me.Label35.Location = New System.Drawing.Point(6, 67)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(58, 17)
        Me.Label35.TabIndex = 9
        Me.Label35.Text = "Profit %:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.Window
        Me.Label23.Image = CType(resources.GetObject("Label23.Image"), System.Drawing.Image)
        Me.Label23.Location = New System.Drawing.Point(6, 49)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(58, 17)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "Net Profit:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label22.ForeColor = System.Drawing.SystemColors.Window
        Me.Label22.Image = CType(resources.GetObject("Label22.Image"), System.Drawing.Image)
        Me.Label22.Location = New System.Drawing.Point(6, 31)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(58, 17)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "Net Sell:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label21.ForeColor = System.Drawing.SystemColors.Window
        Me.Label21.Image = CType(resources.GetObject("Label21.Image"), System.Drawing.Image)
        Me.Label21.Location = New System.Drawing.Point(6, 13)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(58, 17)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Net Cost:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HScrollProf
        '
        Me.HScrollProf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HScrollProf.Location = New System.Drawing.Point(24, 88)
        Me.HScrollProf.Maximum = 509
        Me.HScrollProf.Name = "HScrollProf"
        Me.HScrollProf.Size = New System.Drawing.Size(335, 10)
        Me.HScrollProf.TabIndex = 9
        Me.TTQuote.SetToolTip(Me.HScrollProf, "Adjust the profit of this quote from 0% to 500%")
        Me.HScrollProf.Visible = False
        '
        'Lbl500
        '
        Me.Lbl500.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lbl500.AutoSize = True
        Me.Lbl500.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl500.Location = New System.Drawing.Point(360, 86)
        Me.Lbl500.Name = "Lbl500"
        Me.Lbl500.Size = New System.Drawing.Size(34, 13)
        Me.Lbl500.TabIndex = 11
        Me.Lbl500.Text = "500%"
        Me.Lbl500.Visible = False
        '
        'Lbl0
        '
        Me.Lbl0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lbl0.AutoSize = True
        Me.Lbl0.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl0.Location = New System.Drawing.Point(4, 86)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.Size = New System.Drawing.Size(22, 13)
        Me.Lbl0.TabIndex = 10
        Me.Lbl0.Text = "0%"
        Me.Lbl0.Visible = False
        '
        'PnlPreInv
        '
        Me.PnlPreInv.Controls.Add(Me.DtgPreInv)
        Me.PnlPreInv.Controls.Add(Me.GrpBoxCredLim)
        Me.PnlPreInv.Location = New System.Drawing.Point(5, 9)
        Me.PnlPreInv.Name = "PnlPreInv"
        Me.PnlPreInv.Size = New System.Drawing.Size(387, 77)
        Me.PnlPreInv.TabIndex = 8
        '
        'DtgPreInv
        '
        Me.DtgPreInv.AllowUserToAddRows = False
        Me.DtgPreInv.AllowUserToDeleteRows = False
        Me.DtgPreInv.AllowUserToResizeColumns = False
        Me.DtgPreInv.AllowUserToResizeRows = False
        Me.DtgPreInv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgPreInv.DefaultCellStyle = DataGridViewCellStyle6
        Me.DtgPreInv.Location = New System.Drawing.Point(1, 1)
        Me.DtgPreInv.Name = "DtgPreInv"
        Me.DtgPreInv.RowHeadersVisible = False
        Me.DtgPreInv.Size = New System.Drawing.Size(256, 75)
        Me.DtgPreInv.TabIndex = 16
        Me.TTQuote.SetToolTip(Me.DtgPreInv, "Press the small 'T' button to the right side" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of this box to view this customers" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "p" & _
                "revious invoices and totals.")
        '
        'GrpBoxCredLim
        '
        Me.GrpBoxCredLim.Controls.Add(Me.LblAccBal)
        Me.GrpBoxCredLim.Controls.Add(Me.LblAccountBalance)
        Me.GrpBoxCredLim.Controls.Add(Me.LblCredLim)
        Me.GrpBoxCredLim.Controls.Add(Me.LblTotals)
        Me.GrpBoxCredLim.Controls.Add(Me.LblCreditLimit)
        Me.GrpBoxCredLim.Location = New System.Drawing.Point(259, -5)
        Me.GrpBoxCredLim.Name = "GrpBoxCredLim"
        Me.GrpBoxCredLim.Size = New System.Drawing.Size(125, 82)
        Me.GrpBoxCredLim.TabIndex = 10
        Me.GrpBoxCredLim.TabStop = False
        '
        'LblAccBal
        '
        Me.LblAccBal.Location = New System.Drawing.Point(59, 57)
        Me.LblAccBal.Name = "LblAccBal"
        Me.LblAccBal.Size = New System.Drawing.Size(64, 13)
        Me.LblAccBal.TabIndex = 51
        Me.LblAccBal.Text = "0"
        Me.LblAccBal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LblAccountBalance
        '
        Me.LblAccountBalance.AutoSize = True
        Me.LblAccountBalance.Location = New System.Drawing.Point(1, 57)
        Me.LblAccountBalance.Name = "LblAccountBalance"
        Me.LblAccountBalance.Size = New System.Drawing.Size(49, 13)
        Me.LblAccountBalance.TabIndex = 47
        Me.LblAccountBalance.Text = "Balance:"
        '
        'LblCredLim
        '
        Me.LblCredLim.Location = New System.Drawing.Point(59, 38)
        Me.LblCredLim.Name = "LblCredLim"
        Me.LblCredLim.Size = New System.Drawing.Size(64, 13)
        Me.LblCredLim.TabIndex = 50
        Me.LblCredLim.Text = "0"
        Me.LblCredLim.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LblTotals
        '
        Me.LblTotals.AutoSize = True
        Me.LblTotals.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotals.Location = New System.Drawing.Point(16, 14)
        Me.LblTotals.Name = "LblTotals"
        Me.LblTotals.Size = New System.Drawing.Size(97, 13)
        Me.LblTotals.TabIndex = 49
        Me.LblTotals.Text = "Account Totals:"
        '
        'LblCreditLimit
        '
        Me.LblCreditLimit.AutoSize = True
        Me.LblCreditLimit.Location = New System.Drawing.Point(1, 38)
        Me.LblCreditLimit.Name = "LblCreditLimit"
        Me.LblCreditLimit.Size = New System.Drawing.Size(61, 13)
        Me.LblCreditLimit.TabIndex = 48
        Me.LblCreditLimit.Text = "Credit Limit:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.BtnSetMainNet)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.TxtTotal)
        Me.GroupBox3.Controls.Add(Me.TxtVAT)
        Me.GroupBox3.Controls.Add(Me.TxtNetTotal)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.LblTaxName)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Location = New System.Drawing.Point(810, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(184, 90)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Total Sell Price"
        '
        'BtnSetMainNet
        '
        Me.BtnSetMainNet.BackgroundImage = CType(resources.GetObject("BtnSetMainNet.BackgroundImage"), System.Drawing.Image)
        Me.BtnSetMainNet.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSetMainNet.Location = New System.Drawing.Point(53, 12)
        Me.BtnSetMainNet.Name = "BtnSetMainNet"
        Me.BtnSetMainNet.Size = New System.Drawing.Size(84, 19)
        Me.BtnSetMainNet.TabIndex = 7
        Me.BtnSetMainNet.Text = "Set Net Total"
        Me.TTQuote.SetToolTip(Me.BtnSetMainNet, "Set the main 'Net Total' price to the new 'Net' price.")
        Me.BtnSetMainNet.UseVisualStyleBackColor = True
        Me.BtnSetMainNet.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(58, 15)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(76, 13)
        Me.Label32.TabIndex = 15
        Me.Label32.Text = "Quote totals"
        '
        'TxtTotal
        '
        Me.TxtTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtTotal.Location = New System.Drawing.Point(106, 67)
        Me.TxtTotal.Multiline = True
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(72, 17)
        Me.TxtTotal.TabIndex = 7
        '
        'TxtVAT
        '
        Me.TxtVAT.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtVAT.Location = New System.Drawing.Point(106, 49)
        Me.TxtVAT.Multiline = True
        Me.TxtVAT.Name = "TxtVAT"
        Me.TxtVAT.ReadOnly = True
        Me.TxtVAT.Size = New System.Drawing.Size(72, 17)
        Me.TxtVAT.TabIndex = 6
        '
        'TxtNetTotal
        '
        Me.TxtNetTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtNetTotal.Location = New System.Drawing.Point(106, 31)
        Me.TxtNetTotal.Multiline = True
        Me.TxtNetTotal.Name = "TxtNetTotal"
        Me.TxtNetTotal.ReadOnly = True
        Me.TxtNetTotal.Size = New System.Drawing.Size(72, 17)
        Me.TxtNetTotal.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label17.ForeColor = System.Drawing.SystemColors.Window
        Me.Label17.Image = CType(resources.GetObject("Label17.Image"), System.Drawing.Image)
        Me.Label17.Location = New System.Drawing.Point(6, 31)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(100, 17)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "Net Total:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTaxName
        '
        Me.LblTaxName.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblTaxName.ForeColor = System.Drawing.SystemColors.Window
        Me.LblTaxName.Image = CType(resources.GetObject("LblTaxName.Image"), System.Drawing.Image)
        Me.LblTaxName.Location = New System.Drawing.Point(6, 49)
        Me.LblTaxName.Name = "LblTaxName"
        Me.LblTaxName.Size = New System.Drawing.Size(100, 17)
        Me.LblTaxName.TabIndex = 2
        Me.LblTaxName.Text = ":"
        Me.LblTaxName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.Window
        Me.Label15.Image = CType(resources.GetObject("Label15.Image"), System.Drawing.Image)
        Me.Label15.Location = New System.Drawing.Point(6, 67)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 17)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Total:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TcQuoDetails
        '
        Me.TcQuoDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TcQuoDetails.Controls.Add(Me.TcpQuoDetails)
        Me.TcQuoDetails.Controls.Add(Me.TcpQuoNotes)
        Me.TcQuoDetails.Controls.Add(Me.TcpTemplates)
        Me.TcQuoDetails.Controls.Add(Me.TcpText)
        Me.TcQuoDetails.Controls.Add(Me.TcpEmail)
        Me.TcQuoDetails.Controls.Add(Me.TCPOnlinePostcodeSearch)
        Me.TcQuoDetails.Location = New System.Drawing.Point(0, 0)
        Me.TcQuoDetails.Name = "TcQuoDetails"
        Me.TcQuoDetails.SelectedIndex = 0
        Me.TcQuoDetails.Size = New System.Drawing.Size(1003, 152)
        Me.TcQuoDetails.TabIndex = 0
        '
        'TcpQuoDetails
        '
        Me.TcpQuoDetails.BackColor = System.Drawing.SystemColors.Control
        Me.TcpQuoDetails.Controls.Add(Me.BtnCustMap)
        Me.TcpQuoDetails.Controls.Add(Me.BtnCopyAddress)
        Me.TcpQuoDetails.Controls.Add(Me.CmbBoxStatus)
        Me.TcpQuoDetails.Controls.Add(Me.TxtToWhere)
        Me.TcpQuoDetails.Controls.Add(Me.TxtCustPo)
        Me.TcpQuoDetails.Controls.Add(Me.BtnRefreshRate)
        Me.TcpQuoDetails.Controls.Add(Me.ChkBoxInvoiced)
        Me.TcpQuoDetails.Controls.Add(Me.LblInfo)
        Me.TcpQuoDetails.Controls.Add(Me.Label11)
        Me.TcpQuoDetails.Controls.Add(Me.CmbBoxBand)
        Me.TcpQuoDetails.Controls.Add(Me.Label27)
        Me.TcpQuoDetails.Controls.Add(Me.Label12)
        Me.TcpQuoDetails.Controls.Add(Me.Label13)
        Me.TcpQuoDetails.Controls.Add(Me.BtnPrnQuo)
        Me.TcpQuoDetails.Controls.Add(Me.BtnDelQuo)
        Me.TcpQuoDetails.Controls.Add(Me.BtnQuoToInv)
        Me.TcpQuoDetails.Controls.Add(Me.BtnCanSavQuo)
        Me.TcpQuoDetails.Controls.Add(Me.BtnSaveQuo)
        Me.TcpQuoDetails.Controls.Add(Me.BtnCustomers)
        Me.TcpQuoDetails.Controls.Add(Me.TxtCustPostCode)
        Me.TcpQuoDetails.Controls.Add(Me.TxtCustAddress)
        Me.TcpQuoDetails.Controls.Add(Me.TxtCustName)
        Me.TcpQuoDetails.Controls.Add(Me.TxtCustCompName)
        Me.TcpQuoDetails.Controls.Add(Me.BtnEmailCust)
        Me.TcpQuoDetails.Controls.Add(Me.Label3)
        Me.TcpQuoDetails.Controls.Add(Me.LblPostZip)
        Me.TcpQuoDetails.Controls.Add(Me.ChkBoxPrinted)
        Me.TcpQuoDetails.Controls.Add(Me.BtnAccInfo)
        Me.TcpQuoDetails.Controls.Add(Me.TxtCustEmail)
        Me.TcpQuoDetails.Controls.Add(Me.Label10)
        Me.TcpQuoDetails.Controls.Add(Me.TxtCustFax)
        Me.TcpQuoDetails.Controls.Add(Me.Label9)
        Me.TcpQuoDetails.Controls.Add(Me.TxtCustTelephone)
        Me.TcpQuoDetails.Controls.Add(Me.Label8)
        Me.TcpQuoDetails.Controls.Add(Me.TxtQuoDate)
        Me.TcpQuoDetails.Controls.Add(Me.Label7)
        Me.TcpQuoDetails.Controls.Add(Me.TxtQuoNo)
        Me.TcpQuoDetails.Controls.Add(Me.Label6)
        Me.TcpQuoDetails.Controls.Add(Me.TxtCustAccno)
        Me.TcpQuoDetails.Controls.Add(Me.Label5)
        Me.TcpQuoDetails.Controls.Add(Me.Label2)
        Me.TcpQuoDetails.Controls.Add(Me.Label1)
        Me.TcpQuoDetails.Location = New System.Drawing.Point(4, 22)
        Me.TcpQuoDetails.Name = "TcpQuoDetails"
        Me.TcpQuoDetails.Size = New System.Drawing.Size(995, 126)
        Me.TcpQuoDetails.TabIndex = 0
        Me.TcpQuoDetails.Text = "Details"
        '
        'BtnCustMap
        '
        Me.BtnCustMap.Enabled = False
        Me.BtnCustMap.Image = CType(resources.GetObject("BtnCustMap.Image"), System.Drawing.Image)
        Me.BtnCustMap.Location = New System.Drawing.Point(172, 104)
        Me.BtnCustMap.Name = "BtnCustMap"
        Me.BtnCustMap.Size = New System.Drawing.Size(22, 22)
        Me.BtnCustMap.TabIndex = 87
        Me.TTQuote.SetToolTip(Me.BtnCustMap, "Get directions using Google maps")
        Me.BtnCustMap.UseVisualStyleBackColor = True
        '
        'BtnCopyAddress
        '
        Me.BtnCopyAddress.Enabled = False
        Me.BtnCopyAddress.Image = CType(resources.GetObject("BtnCopyAddress.Image"), System.Drawing.Image)
        Me.BtnCopyAddress.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCopyAddress.Location = New System.Drawing.Point(193, 104)
        Me.BtnCopyAddress.Name = "BtnCopyAddress"
        Me.BtnCopyAddress.Size = New System.Drawing.Size(22, 22)
        Me.BtnCopyAddress.TabIndex = 85
        Me.TTQuote.SetToolTip(Me.BtnCopyAddress, "Copy names and address details to the clipboard")
        Me.BtnCopyAddress.UseVisualStyleBackColor = True
        '
        'CmbBoxStatus
        '
        Me.CmbBoxStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbBoxStatus.FormattingEnabled = True
        Me.CmbBoxStatus.Items.AddRange(New Object() {"OPEN", "CLOSED", "PROCESSING", "READY", "NOT WANTED", "INVOICED", "ORDER"})
        Me.CmbBoxStatus.Location = New System.Drawing.Point(621, 105)
        Me.CmbBoxStatus.Name = "CmbBoxStatus"
        Me.CmbBoxStatus.Size = New System.Drawing.Size(114, 21)
        Me.CmbBoxStatus.TabIndex = 8
        Me.CmbBoxStatus.Text = "OPEN"
        '
        'TxtToWhere
        '
        Me.TxtToWhere.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtToWhere.Enabled = False
        Me.TxtToWhere.Location = New System.Drawing.Point(621, 84)
        Me.TxtToWhere.Name = "TxtToWhere"
        Me.TxtToWhere.ReadOnly = True
        Me.TxtToWhere.Size = New System.Drawing.Size(114, 20)
        Me.TxtToWhere.TabIndex = 10
        '
        'TxtCustPo
        '
        Me.TxtCustPo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustPo.Location = New System.Drawing.Point(621, 63)
        Me.TxtCustPo.MaxLength = 18
        Me.TxtCustPo.Name = "TxtCustPo"
        Me.TxtCustPo.ReadOnly = True
        Me.TxtCustPo.Size = New System.Drawing.Size(114, 20)
        Me.TxtCustPo.TabIndex = 18
        '
        'BtnRefreshRate
        '
        Me.BtnRefreshRate.Enabled = False
        Me.BtnRefreshRate.Image = CType(resources.GetObject("BtnRefreshRate.Image"), System.Drawing.Image)
        Me.BtnRefreshRate.Location = New System.Drawing.Point(713, -1)
        Me.BtnRefreshRate.Name = "BtnRefreshRate"
        Me.BtnRefreshRate.Size = New System.Drawing.Size(23, 23)
        Me.BtnRefreshRate.TabIndex = 46
        Me.TTQuote.SetToolTip(Me.BtnRefreshRate, "Refresh all the prices in the items list below. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Select the 'Sell Rate' the" & _
                "n click this button.")
        Me.BtnRefreshRate.UseVisualStyleBackColor = True
        '
        'ChkBoxInvoiced
        '
        Me.ChkBoxInvoiced.AutoSize = True
        Me.ChkBoxInvoiced.Enabled = False
        Me.ChkBoxInvoiced.Location = New System.Drawing.Point(455, 23)
        Me.ChkBoxInvoiced.Name = "ChkBoxInvoiced"
        Me.ChkBoxInvoiced.Size = New System.Drawing.Size(67, 17)
        Me.ChkBoxInvoiced.TabIndex = 45
        Me.ChkBoxInvoiced.Text = "Invoiced"
        Me.ChkBoxInvoiced.UseVisualStyleBackColor = True
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.Location = New System.Drawing.Point(538, 22)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(136, 20)
        Me.LblInfo.TabIndex = 33
        Me.LblInfo.Text = "Information Box"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label11.ForeColor = System.Drawing.SystemColors.Window
        Me.Label11.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.Label11.Location = New System.Drawing.Point(541, 84)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 20)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "To Where:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbBoxBand
        '
        Me.CmbBoxBand.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbBoxBand.FormattingEnabled = True
        Me.CmbBoxBand.ItemHeight = 13
        Me.CmbBoxBand.Location = New System.Drawing.Point(621, 0)
        Me.CmbBoxBand.Name = "CmbBoxBand"
        Me.CmbBoxBand.Size = New System.Drawing.Size(92, 21)
        Me.CmbBoxBand.TabIndex = 7
        Me.TTQuote.SetToolTip(Me.CmbBoxBand, "Set the sell rate for items that you are selling.")
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label27.ForeColor = System.Drawing.SystemColors.Window
        Me.Label27.Image = CType(resources.GetObject("Label27.Image"), System.Drawing.Image)
        Me.Label27.Location = New System.Drawing.Point(541, 105)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(83, 21)
        Me.Label27.TabIndex = 37
        Me.Label27.Text = "Quote Status:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label12.ForeColor = System.Drawing.SystemColors.Window
        Me.Label12.Image = CType(resources.GetObject("Label12.Image"), System.Drawing.Image)
        Me.Label12.Location = New System.Drawing.Point(541, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 21)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "Sell Rate:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label13.ForeColor = System.Drawing.SystemColors.Window
        Me.Label13.Image = CType(resources.GetObject("Label13.Image"), System.Drawing.Image)
        Me.Label13.Location = New System.Drawing.Point(541, 63)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 20)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "Customers PO:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnPrnQuo
        '
        Me.BtnPrnQuo.Enabled = False
        Me.BtnPrnQuo.Image = CType(resources.GetObject("BtnPrnQuo.Image"), System.Drawing.Image)
        Me.BtnPrnQuo.Location = New System.Drawing.Point(37, 82)
        Me.BtnPrnQuo.Name = "BtnPrnQuo"
        Me.BtnPrnQuo.Size = New System.Drawing.Size(23, 23)
        Me.BtnPrnQuo.TabIndex = 16
        Me.TTQuote.SetToolTip(Me.BtnPrnQuo, "Print quote")
        Me.BtnPrnQuo.UseVisualStyleBackColor = True
        '
        'BtnDelQuo
        '
        Me.BtnDelQuo.Enabled = False
        Me.BtnDelQuo.Image = CType(resources.GetObject("BtnDelQuo.Image"), System.Drawing.Image)
        Me.BtnDelQuo.Location = New System.Drawing.Point(15, 82)
        Me.BtnDelQuo.Name = "BtnDelQuo"
        Me.BtnDelQuo.Size = New System.Drawing.Size(23, 23)
        Me.BtnDelQuo.TabIndex = 15
        Me.TTQuote.SetToolTip(Me.BtnDelQuo, "Delete quote")
        Me.BtnDelQuo.UseVisualStyleBackColor = True
        '
        'BtnQuoToInv
        '
        Me.BtnQuoToInv.Enabled = False
        Me.BtnQuoToInv.Image = CType(resources.GetObject("BtnQuoToInv.Image"), System.Drawing.Image)
        Me.BtnQuoToInv.Location = New System.Drawing.Point(81, 60)
        Me.BtnQuoToInv.Name = "BtnQuoToInv"
        Me.BtnQuoToInv.Size = New System.Drawing.Size(23, 23)
        Me.BtnQuoToInv.TabIndex = 14
        Me.TTQuote.SetToolTip(Me.BtnQuoToInv, "Convert quote into a new invoice")
        Me.BtnQuoToInv.UseVisualStyleBackColor = True
        '
        'BtnCanSavQuo
        '
        Me.BtnCanSavQuo.Enabled = False
        Me.BtnCanSavQuo.Image = CType(resources.GetObject("BtnCanSavQuo.Image"), System.Drawing.Image)
        Me.BtnCanSavQuo.Location = New System.Drawing.Point(59, 60)
        Me.BtnCanSavQuo.Name = "BtnCanSavQuo"
        Me.BtnCanSavQuo.Size = New System.Drawing.Size(23, 23)
        Me.BtnCanSavQuo.TabIndex = 13
        Me.TTQuote.SetToolTip(Me.BtnCanSavQuo, "Cancel Edit/New quote")
        Me.BtnCanSavQuo.UseVisualStyleBackColor = True
        '
        'BtnSaveQuo
        '
        Me.BtnSaveQuo.Enabled = False
        Me.BtnSaveQuo.Image = CType(resources.GetObject("BtnSaveQuo.Image"), System.Drawing.Image)
        Me.BtnSaveQuo.Location = New System.Drawing.Point(37, 60)
        Me.BtnSaveQuo.Name = "BtnSaveQuo"
        Me.BtnSaveQuo.Size = New System.Drawing.Size(23, 23)
        Me.BtnSaveQuo.TabIndex = 12
        Me.TTQuote.SetToolTip(Me.BtnSaveQuo, "Save or Update this quote")
        Me.BtnSaveQuo.UseVisualStyleBackColor = True
        '
        'BtnCustomers
        '
        Me.BtnCustomers.Enabled = False
        Me.BtnCustomers.Image = CType(resources.GetObject("BtnCustomers.Image"), System.Drawing.Image)
        Me.BtnCustomers.Location = New System.Drawing.Point(15, 60)
        Me.BtnCustomers.Name = "BtnCustomers"
        Me.BtnCustomers.Size = New System.Drawing.Size(23, 23)
        Me.BtnCustomers.TabIndex = 11
        Me.TTQuote.SetToolTip(Me.BtnCustomers, "Pick or Create a customer")
        Me.BtnCustomers.UseVisualStyleBackColor = True
        '
        'TxtCustPostCode
        '
        Me.TxtCustPostCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustPostCode.Location = New System.Drawing.Point(112, 105)
        Me.TxtCustPostCode.Name = "TxtCustPostCode"
        Me.TxtCustPostCode.ReadOnly = True
        Me.TxtCustPostCode.Size = New System.Drawing.Size(60, 20)
        Me.TxtCustPostCode.TabIndex = 3
        '
        'TxtCustAddress
        '
        Me.TxtCustAddress.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustAddress.Location = New System.Drawing.Point(112, 42)
        Me.TxtCustAddress.Multiline = True
        Me.TxtCustAddress.Name = "TxtCustAddress"
        Me.TxtCustAddress.ReadOnly = True
        Me.TxtCustAddress.Size = New System.Drawing.Size(176, 62)
        Me.TxtCustAddress.TabIndex = 2
        '
        'TxtCustName
        '
        Me.TxtCustName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustName.Location = New System.Drawing.Point(112, 21)
        Me.TxtCustName.Name = "TxtCustName"
        Me.TxtCustName.ReadOnly = True
        Me.TxtCustName.Size = New System.Drawing.Size(176, 20)
        Me.TxtCustName.TabIndex = 1
        '
        'TxtCustCompName
        '
        Me.TxtCustCompName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustCompName.Location = New System.Drawing.Point(112, 0)
        Me.TxtCustCompName.Name = "TxtCustCompName"
        Me.TxtCustCompName.ReadOnly = True
        Me.TxtCustCompName.Size = New System.Drawing.Size(176, 20)
        Me.TxtCustCompName.TabIndex = 0
        '
        'BtnEmailCust
        '
        Me.BtnEmailCust.Enabled = False
        Me.BtnEmailCust.Image = CType(resources.GetObject("BtnEmailCust.Image"), System.Drawing.Image)
        Me.BtnEmailCust.Location = New System.Drawing.Point(490, 104)
        Me.BtnEmailCust.Name = "BtnEmailCust"
        Me.BtnEmailCust.Size = New System.Drawing.Size(22, 22)
        Me.BtnEmailCust.TabIndex = 44
        Me.TTQuote.SetToolTip(Me.BtnEmailCust, "Email quote to customer")
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label3.ForeColor = System.Drawing.SystemColors.Window
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(8, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 18)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Quote Address:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPostZip
        '
        Me.LblPostZip.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblPostZip.ForeColor = System.Drawing.SystemColors.Window
        Me.LblPostZip.Image = CType(resources.GetObject("LblPostZip.Image"), System.Drawing.Image)
        Me.LblPostZip.Location = New System.Drawing.Point(8, 105)
        Me.LblPostZip.Name = "LblPostZip"
        Me.LblPostZip.Size = New System.Drawing.Size(108, 20)
        Me.LblPostZip.TabIndex = 6
        Me.LblPostZip.Text = ":"
        Me.LblPostZip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkBoxPrinted
        '
        Me.ChkBoxPrinted.Enabled = False
        Me.ChkBoxPrinted.Location = New System.Drawing.Point(455, 4)
        Me.ChkBoxPrinted.Name = "ChkBoxPrinted"
        Me.ChkBoxPrinted.Size = New System.Drawing.Size(64, 15)
        Me.ChkBoxPrinted.TabIndex = 22
        Me.ChkBoxPrinted.Text = "Printed"
        '
        'BtnAccInfo
        '
        Me.BtnAccInfo.Enabled = False
        Me.BtnAccInfo.Image = CType(resources.GetObject("BtnAccInfo.Image"), System.Drawing.Image)
        Me.BtnAccInfo.Location = New System.Drawing.Point(430, -1)
        Me.BtnAccInfo.Name = "BtnAccInfo"
        Me.BtnAccInfo.Size = New System.Drawing.Size(22, 22)
        Me.BtnAccInfo.TabIndex = 20
        Me.TTQuote.SetToolTip(Me.BtnAccInfo, "View customer information")
        '
        'TxtCustEmail
        '
        Me.TxtCustEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustEmail.Location = New System.Drawing.Point(376, 105)
        Me.TxtCustEmail.Name = "TxtCustEmail"
        Me.TxtCustEmail.ReadOnly = True
        Me.TxtCustEmail.Size = New System.Drawing.Size(114, 20)
        Me.TxtCustEmail.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label10.ForeColor = System.Drawing.SystemColors.Window
        Me.Label10.Image = CType(resources.GetObject("Label10.Image"), System.Drawing.Image)
        Me.Label10.Location = New System.Drawing.Point(320, 105)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 20)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Email:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustFax
        '
        Me.TxtCustFax.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustFax.Location = New System.Drawing.Point(376, 84)
        Me.TxtCustFax.Name = "TxtCustFax"
        Me.TxtCustFax.ReadOnly = True
        Me.TxtCustFax.Size = New System.Drawing.Size(135, 20)
        Me.TxtCustFax.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label9.ForeColor = System.Drawing.SystemColors.Window
        Me.Label9.Image = CType(resources.GetObject("Label9.Image"), System.Drawing.Image)
        Me.Label9.Location = New System.Drawing.Point(320, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 20)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Fax:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustTelephone
        '
        Me.TxtCustTelephone.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustTelephone.Location = New System.Drawing.Point(376, 63)
        Me.TxtCustTelephone.Name = "TxtCustTelephone"
        Me.TxtCustTelephone.ReadOnly = True
        Me.TxtCustTelephone.Size = New System.Drawing.Size(135, 20)
        Me.TxtCustTelephone.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label8.ForeColor = System.Drawing.SystemColors.Window
        Me.Label8.Image = CType(resources.GetObject("Label8.Image"), System.Drawing.Image)
        Me.Label8.Location = New System.Drawing.Point(320, 63)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 20)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Phone:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtQuoDate
        '
        Me.TxtQuoDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtQuoDate.Location = New System.Drawing.Point(376, 42)
        Me.TxtQuoDate.Name = "TxtQuoDate"
        Me.TxtQuoDate.ReadOnly = True
        Me.TxtQuoDate.Size = New System.Drawing.Size(75, 20)
        Me.TxtQuoDate.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label7.ForeColor = System.Drawing.SystemColors.Window
        Me.Label7.Image = CType(resources.GetObject("Label7.Image"), System.Drawing.Image)
        Me.Label7.Location = New System.Drawing.Point(320, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 20)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Quo Date:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtQuoNo
        '
        Me.TxtQuoNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtQuoNo.Location = New System.Drawing.Point(376, 21)
        Me.TxtQuoNo.Name = "TxtQuoNo"
        Me.TxtQuoNo.ReadOnly = True
        Me.TxtQuoNo.Size = New System.Drawing.Size(75, 20)
        Me.TxtQuoNo.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label6.ForeColor = System.Drawing.SystemColors.Window
        Me.Label6.Image = CType(resources.GetObject("Label6.Image"), System.Drawing.Image)
        Me.Label6.Location = New System.Drawing.Point(320, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 20)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Quo No."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustAccno
        '
        Me.TxtCustAccno.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustAccno.Location = New System.Drawing.Point(376, 0)
        Me.TxtCustAccno.Name = "TxtCustAccno"
        Me.TxtCustAccno.ReadOnly = True
        Me.TxtCustAccno.Size = New System.Drawing.Size(54, 20)
        Me.TxtCustAccno.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label5.ForeColor = System.Drawing.SystemColors.Window
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.Location = New System.Drawing.Point(320, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 20)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Acc No."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label2.ForeColor = System.Drawing.SystemColors.Window
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.Location = New System.Drawing.Point(8, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Comp Contact:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label1.ForeColor = System.Drawing.SystemColors.Window
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(8, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Comp / Cust:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TcpQuoNotes
        '
        Me.TcpQuoNotes.BackColor = System.Drawing.SystemColors.Control
        Me.TcpQuoNotes.Controls.Add(Me.TxtQuoNotes)
        Me.TcpQuoNotes.Controls.Add(Me.BtnDateTime)
        Me.TcpQuoNotes.Location = New System.Drawing.Point(4, 22)
        Me.TcpQuoNotes.Name = "TcpQuoNotes"
        Me.TcpQuoNotes.Size = New System.Drawing.Size(995, 126)
        Me.TcpQuoNotes.TabIndex = 1
        Me.TcpQuoNotes.Text = "Notes"
        '
        'TxtQuoNotes
        '
        Me.TxtQuoNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtQuoNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtQuoNotes.Location = New System.Drawing.Point(8, 32)
        Me.TxtQuoNotes.Multiline = True
        Me.TxtQuoNotes.Name = "TxtQuoNotes"
        Me.TxtQuoNotes.ReadOnly = True
        Me.TxtQuoNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxtQuoNotes.Size = New System.Drawing.Size(979, 91)
        Me.TxtQuoNotes.TabIndex = 0
        '
        'BtnDateTime
        '
        Me.BtnDateTime.Enabled = False
        Me.BtnDateTime.Location = New System.Drawing.Point(8, 5)
        Me.BtnDateTime.Name = "BtnDateTime"
        Me.BtnDateTime.Size = New System.Drawing.Size(75, 23)
        Me.BtnDateTime.TabIndex = 1
        Me.BtnDateTime.Text = "D/T Stamp"
        Me.TTQuote.SetToolTip(Me.BtnDateTime, "Date and Time stamp")
        '
        'TcpTemplates
        '
        Me.TcpTemplates.BackColor = System.Drawing.SystemColors.Control
        Me.TcpTemplates.Controls.Add(Me.DtgQuoTemplates)
        Me.TcpTemplates.Controls.Add(Me.Label4)
        Me.TcpTemplates.Controls.Add(Me.BtnDelete)
        Me.TcpTemplates.Controls.Add(Me.TxtTemplateName)
        Me.TcpTemplates.Controls.Add(Me.BtnSaveTemplate)
        Me.TcpTemplates.Location = New System.Drawing.Point(4, 22)
        Me.TcpTemplates.Name = "TcpTemplates"
        Me.TcpTemplates.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpTemplates.Size = New System.Drawing.Size(995, 126)
        Me.TcpTemplates.TabIndex = 2
        Me.TcpTemplates.Text = "Templates"
        '
        'DtgQuoTemplates
        '
        Me.DtgQuoTemplates.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgQuoTemplates.DefaultCellStyle = DataGridViewCellStyle7
        Me.DtgQuoTemplates.Location = New System.Drawing.Point(6, 6)
        Me.DtgQuoTemplates.Name = "DtgQuoTemplates"
        Me.DtgQuoTemplates.RowHeadersVisible = False
        Me.DtgQuoTemplates.Size = New System.Drawing.Size(382, 114)
        Me.DtgQuoTemplates.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label4.ForeColor = System.Drawing.SystemColors.Window
        Me.Label4.Image = My.Resources.Resources.LblBackGround
        Me.Label4.Location = New System.Drawing.Point(398, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 20)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Template Name:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnDelete
        '
        Me.BtnDelete.Location = New System.Drawing.Point(495, 32)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(94, 23)
        Me.BtnDelete.TabIndex = 4
        Me.BtnDelete.Text = "Delete Template"
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'TxtTemplateName
        '
        Me.TxtTemplateName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtTemplateName.Location = New System.Drawing.Point(480, 6)
        Me.TxtTemplateName.MaxLength = 50
        Me.TxtTemplateName.Name = "TxtTemplateName"
        Me.TxtTemplateName.Size = New System.Drawing.Size(223, 20)
        Me.TxtTemplateName.TabIndex = 2
        '
        'BtnSaveTemplate
        '
        Me.BtnSaveTemplate.Location = New System.Drawing.Point(398, 32)
        Me.BtnSaveTemplate.Name = "BtnSaveTemplate"
        Me.BtnSaveTemplate.Size = New System.Drawing.Size(94, 23)
        Me.BtnSaveTemplate.TabIndex = 1
        Me.BtnSaveTemplate.Text = "Save Template"
        Me.BtnSaveTemplate.UseVisualStyleBackColor = True
        '
        'TcpText
        '
        Me.TcpText.BackColor = System.Drawing.SystemColors.Control
        Me.TcpText.Controls.Add(Me.Label25)
        Me.TcpText.Controls.Add(Me.Label24)
        Me.TcpText.Controls.Add(Me.TxtQuoText)
        Me.TcpText.Controls.Add(Me.Label20)
        Me.TcpText.Controls.Add(Me.CmbBoxQuoText)
        Me.TcpText.Controls.Add(Me.BtnClearQuoText)
        Me.TcpText.Controls.Add(Me.BtnDeleteText)
        Me.TcpText.Controls.Add(Me.Label16)
        Me.TcpText.Controls.Add(Me.Label18)
        Me.TcpText.Controls.Add(Me.BtnSaveText)
        Me.TcpText.Controls.Add(Me.Label19)
        Me.TcpText.Location = New System.Drawing.Point(4, 22)
        Me.TcpText.Name = "TcpText"
        Me.TcpText.Size = New System.Drawing.Size(995, 126)
        Me.TcpText.TabIndex = 3
        Me.TcpText.Text = "Quote Text"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(2, 72)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(72, 26)
        Me.Label25.TabIndex = 18
        Me.Label25.Text = "Maximum:-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "50 characters"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(322, 24)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(18, 13)
        Me.Label24.TabIndex = 17
        Me.Label24.Text = "or"
        '
        'TxtQuoText
        '
        Me.TxtQuoText.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtQuoText.Location = New System.Drawing.Point(81, 41)
        Me.TxtQuoText.MaxLength = 50
        Me.TxtQuoText.Name = "TxtQuoText"
        Me.TxtQuoText.Size = New System.Drawing.Size(237, 20)
        Me.TxtQuoText.TabIndex = 9
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label20.ForeColor = System.Drawing.SystemColors.Window
        Me.Label20.Image = CType(resources.GetObject("Label20.Image"), System.Drawing.Image)
        Me.Label20.Location = New System.Drawing.Point(6, 41)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(75, 20)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "Text:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbBoxQuoText
        '
        Me.CmbBoxQuoText.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbBoxQuoText.FormattingEnabled = True
        Me.CmbBoxQuoText.Location = New System.Drawing.Point(344, 41)
        Me.CmbBoxQuoText.Name = "CmbBoxQuoText"
        Me.CmbBoxQuoText.Size = New System.Drawing.Size(320, 21)
        Me.CmbBoxQuoText.TabIndex = 10
        Me.CmbBoxQuoText.Text = "Select your saved quote text"
        '
        'BtnClearQuoText
        '
        Me.BtnClearQuoText.Location = New System.Drawing.Point(344, 97)
        Me.BtnClearQuoText.Name = "BtnClearQuoText"
        Me.BtnClearQuoText.Size = New System.Drawing.Size(75, 23)
        Me.BtnClearQuoText.TabIndex = 15
        Me.BtnClearQuoText.Text = "Clear Text"
        Me.BtnClearQuoText.UseVisualStyleBackColor = True
        '
        'BtnDeleteText
        '
        Me.BtnDeleteText.Location = New System.Drawing.Point(589, 72)
        Me.BtnDeleteText.Name = "BtnDeleteText"
        Me.BtnDeleteText.Size = New System.Drawing.Size(75, 23)
        Me.BtnDeleteText.TabIndex = 14
        Me.BtnDeleteText.Text = "Delete"
        Me.BtnDeleteText.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label16.ForeColor = System.Drawing.SystemColors.Window
        Me.Label16.Image = CType(resources.GetObject("Label16.Image"), System.Drawing.Image)
        Me.Label16.Location = New System.Drawing.Point(344, 21)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(320, 19)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "Select the text to use on this quote:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label18.ForeColor = System.Drawing.SystemColors.Window
        Me.Label18.Image = CType(resources.GetObject("Label18.Image"), System.Drawing.Image)
        Me.Label18.Location = New System.Drawing.Point(6, 21)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(312, 19)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "Enter your quote text below and then click the save button:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnSaveText
        '
        Me.BtnSaveText.Location = New System.Drawing.Point(344, 72)
        Me.BtnSaveText.Name = "BtnSaveText"
        Me.BtnSaveText.Size = New System.Drawing.Size(75, 23)
        Me.BtnSaveText.TabIndex = 11
        Me.BtnSaveText.Text = "Save"
        Me.BtnSaveText.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(7, 5)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(243, 13)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "Create or select bottom line of quote text:"
        '
        'TcpEmail
        '
        Me.TcpEmail.BackColor = System.Drawing.SystemColors.Control
        Me.TcpEmail.Controls.Add(Me.TxtBody)
        Me.TcpEmail.Controls.Add(Me.Label44)
        Me.TcpEmail.Controls.Add(Me.BtnSendEmail)
        Me.TcpEmail.Controls.Add(Me.TxtFromEmail)
        Me.TcpEmail.Controls.Add(Me.Label43)
        Me.TcpEmail.Controls.Add(Me.TxtSubject)
        Me.TcpEmail.Controls.Add(Me.LblSubject)
        Me.TcpEmail.Location = New System.Drawing.Point(4, 22)
        Me.TcpEmail.Name = "TcpEmail"
        Me.TcpEmail.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpEmail.Size = New System.Drawing.Size(995, 126)
        Me.TcpEmail.TabIndex = 4
        Me.TcpEmail.Text = "Email"
        '
        'TxtBody
        '
        Me.TxtBody.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtBody.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtBody.Location = New System.Drawing.Point(112, 42)
        Me.TxtBody.Multiline = True
        Me.TxtBody.Name = "TxtBody"
        Me.TxtBody.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxtBody.Size = New System.Drawing.Size(875, 81)
        Me.TxtBody.TabIndex = 11
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Image = My.Resources.Resources.LblBackGround
        Me.Label44.Location = New System.Drawing.Point(8, 42)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(108, 20)
        Me.Label44.TabIndex = 13
        Me.Label44.Text = "Email Text:"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnSendEmail
        '
        Me.BtnSendEmail.Enabled = False
        Me.BtnSendEmail.Location = New System.Drawing.Point(458, 10)
        Me.BtnSendEmail.Name = "BtnSendEmail"
        Me.BtnSendEmail.Size = New System.Drawing.Size(75, 23)
        Me.BtnSendEmail.TabIndex = 12
        Me.BtnSendEmail.Text = "Send Email"
        Me.BtnSendEmail.UseVisualStyleBackColor = True
        '
        'TxtFromEmail
        '
        Me.TxtFromEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtFromEmail.Location = New System.Drawing.Point(112, 0)
        Me.TxtFromEmail.Name = "TxtFromEmail"
        Me.TxtFromEmail.Size = New System.Drawing.Size(317, 20)
        Me.TxtFromEmail.TabIndex = 10
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Image = My.Resources.Resources.LblBackGround
        Me.Label43.Location = New System.Drawing.Point(8, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(108, 20)
        Me.Label43.TabIndex = 9
        Me.Label43.Text = "From email address:"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSubject
        '
        Me.TxtSubject.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSubject.Location = New System.Drawing.Point(112, 21)
        Me.TxtSubject.Name = "TxtSubject"
        Me.TxtSubject.Size = New System.Drawing.Size(317, 20)
        Me.TxtSubject.TabIndex = 7
        '
        'LblSubject
        '
        Me.LblSubject.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblSubject.ForeColor = System.Drawing.Color.White
        Me.LblSubject.Image = My.Resources.Resources.LblBackGround
        Me.LblSubject.Location = New System.Drawing.Point(8, 21)
        Me.LblSubject.Name = "LblSubject"
        Me.LblSubject.Size = New System.Drawing.Size(108, 20)
        Me.LblSubject.TabIndex = 8
        Me.LblSubject.Text = "Subject:"
        Me.LblSubject.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TCPOnlinePostcodeSearch
        '
        Me.TCPOnlinePostcodeSearch.BackColor = System.Drawing.SystemColors.Control
        Me.TCPOnlinePostcodeSearch.Controls.Add(Me.TxtHouseNoName)
        Me.TCPOnlinePostcodeSearch.Controls.Add(Me.Label68)
        Me.TCPOnlinePostcodeSearch.Controls.Add(Me.TxtSearchPostcodeDB)
        Me.TCPOnlinePostcodeSearch.Controls.Add(Me.Label70)
        Me.TCPOnlinePostcodeSearch.Controls.Add(Me.LblCreditLeft)
        Me.TCPOnlinePostcodeSearch.Controls.Add(Me.ChkBoxCounty)
        Me.TCPOnlinePostcodeSearch.Controls.Add(Me.LstViewPostcodeResults)
        Me.TCPOnlinePostcodeSearch.Controls.Add(Me.LnkMoreCredit)
        Me.TCPOnlinePostcodeSearch.Location = New System.Drawing.Point(4, 22)
        Me.TCPOnlinePostcodeSearch.Name = "TCPOnlinePostcodeSearch"
        Me.TCPOnlinePostcodeSearch.Size = New System.Drawing.Size(995, 126)
        Me.TCPOnlinePostcodeSearch.TabIndex = 5
        Me.TCPOnlinePostcodeSearch.Text = "Postcode Search"
        '
        'TxtHouseNoName
        '
        Me.TxtHouseNoName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtHouseNoName.Location = New System.Drawing.Point(103, 2)
        Me.TxtHouseNoName.Name = "TxtHouseNoName"
        Me.TxtHouseNoName.Size = New System.Drawing.Size(100, 20)
        Me.TxtHouseNoName.TabIndex = 101
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label68.ForeColor = System.Drawing.SystemColors.Window
        Me.Label68.Image = My.Resources.Resources.LblBackGround
        Me.Label68.Location = New System.Drawing.Point(8, 2)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(96, 20)
        Me.Label68.TabIndex = 100
        Me.Label68.Text = "House No./Name:"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSearchPostcodeDB
        '
        Me.TxtSearchPostcodeDB.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSearchPostcodeDB.Location = New System.Drawing.Point(361, 2)
        Me.TxtSearchPostcodeDB.Name = "TxtSearchPostcodeDB"
        Me.TxtSearchPostcodeDB.Size = New System.Drawing.Size(60, 20)
        Me.TxtSearchPostcodeDB.TabIndex = 102
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label70.ForeColor = System.Drawing.SystemColors.Window
        Me.Label70.Image = CType(resources.GetObject("Label70.Image"), System.Drawing.Image)
        Me.Label70.Location = New System.Drawing.Point(255, 2)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(111, 20)
        Me.Label70.TabIndex = 99
        Me.Label70.Text = "Search for postcode:"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCreditLeft
        '
        Me.LblCreditLeft.AutoSize = True
        Me.LblCreditLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCreditLeft.Location = New System.Drawing.Point(666, 5)
        Me.LblCreditLeft.Name = "LblCreditLeft"
        Me.LblCreditLeft.Size = New System.Drawing.Size(10, 13)
        Me.LblCreditLeft.TabIndex = 93
        Me.LblCreditLeft.Text = "-"
        '
        'ChkBoxCounty
        '
        Me.ChkBoxCounty.AutoSize = True
        Me.ChkBoxCounty.Checked = True
        Me.ChkBoxCounty.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxCounty.Location = New System.Drawing.Point(472, 4)
        Me.ChkBoxCounty.Name = "ChkBoxCounty"
        Me.ChkBoxCounty.Size = New System.Drawing.Size(96, 17)
        Me.ChkBoxCounty.TabIndex = 98
        Me.ChkBoxCounty.Text = "Include county"
        Me.TTQuote.SetToolTip(Me.ChkBoxCounty, "Include the county" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in the invoice address" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or delivery address box")
        Me.ChkBoxCounty.UseVisualStyleBackColor = True
        '
        'LstViewPostcodeResults
        '
        Me.LstViewPostcodeResults.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LstViewPostcodeResults.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ID, Me.Address})
        Me.LstViewPostcodeResults.FullRowSelect = True
        Me.LstViewPostcodeResults.GridLines = True
        Me.LstViewPostcodeResults.Location = New System.Drawing.Point(8, 22)
        Me.LstViewPostcodeResults.MultiSelect = False
        Me.LstViewPostcodeResults.Name = "LstViewPostcodeResults"
        Me.LstViewPostcodeResults.Size = New System.Drawing.Size(641, 101)
        Me.LstViewPostcodeResults.TabIndex = 95
        Me.LstViewPostcodeResults.UseCompatibleStateImageBehavior = False
        Me.LstViewPostcodeResults.View = System.Windows.Forms.View.Details
        '
        'ID
        '
        Me.ID.Width = 0
        '
        'Address
        '
        Me.Address.Text = "Address Details"
        Me.Address.Width = 620
        '
        'LnkMoreCredit
        '
        Me.LnkMoreCredit.AutoSize = True
        Me.LnkMoreCredit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LnkMoreCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkMoreCredit.Location = New System.Drawing.Point(666, 27)
        Me.LnkMoreCredit.Name = "LnkMoreCredit"
        Me.LnkMoreCredit.Size = New System.Drawing.Size(112, 13)
        Me.LnkMoreCredit.TabIndex = 94
        Me.LnkMoreCredit.TabStop = True
        Me.LnkMoreCredit.Text = "View your account"
        Me.LnkMoreCredit.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.BtnNewQuo)
        Me.GroupBox1.Location = New System.Drawing.Point(5, -3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1006, 33)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'BtnNewQuo
        '
        Me.BtnNewQuo.Image = CType(resources.GetObject("BtnNewQuo.Image"), System.Drawing.Image)
        Me.BtnNewQuo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNewQuo.Location = New System.Drawing.Point(2, 8)
        Me.BtnNewQuo.Name = "BtnNewQuo"
        Me.BtnNewQuo.Size = New System.Drawing.Size(106, 23)
        Me.BtnNewQuo.TabIndex = 8
        Me.BtnNewQuo.Text = "      New Quote"
        Me.TTQuote.SetToolTip(Me.BtnNewQuo, "Create a new quote")
        Me.BtnNewQuo.UseVisualStyleBackColor = True
        '
        'TimerCredLim
        '
        Me.TimerCredLim.Interval = 1000
        '
        'TTQuote
        '
        Me.TTQuote.AutoPopDelay = 30000
        Me.TTQuote.InitialDelay = 500
        Me.TTQuote.ReshowDelay = 100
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
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'CmbBoxViewList
        '
        Me.CmbBoxViewList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbBoxViewList.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbBoxViewList.FormattingEnabled = True
        Me.CmbBoxViewList.Items.AddRange(New Object() {"All quotes", "Last 100", "Last 250", "Last 500", "Last 750", "Last 1000", "Last 2000", "Last 5000", "Last 7000", "Last 10000", "Last 15000", "Last 20000", "Last 25000", "Last 50000"})
        Me.CmbBoxViewList.Location = New System.Drawing.Point(902, 9)
        Me.CmbBoxViewList.Name = "CmbBoxViewList"
        Me.CmbBoxViewList.Size = New System.Drawing.Size(87, 21)
        Me.CmbBoxViewList.TabIndex = 16
        Me.CmbBoxViewList.Text = "Select count"
        Me.TTQuote.SetToolTip(Me.CmbBoxViewList, resources.GetString("CmbBoxViewList.ToolTip"))
        '
        'FrmQuote
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1016, 733)
        Me.Controls.Add(Me.TcQuote)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FrmQuote"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Quotes"
        Me.TTQuote.SetToolTip(Me, "Manage Quote")
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TcQuote.ResumeLayout(False)
        Me.TcpQuoList.ResumeLayout(False)
        CType(Me.DtgQuoteList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.TcpQuote.ResumeLayout(False)
        Me.PnlDescription.ResumeLayout(False)
        Me.PnlDescription.PerformLayout()
        CType(Me.DtgDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlCategory.ResumeLayout(False)
        CType(Me.DtgQuoDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GrpBoxTax.ResumeLayout(False)
        Me.GrpBoxTax.PerformLayout()
        Me.GrpBoxCost.ResumeLayout(False)
        Me.GrpBoxCost.PerformLayout()
        Me.PnlPreInv.ResumeLayout(False)
        CType(Me.DtgPreInv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpBoxCredLim.ResumeLayout(False)
        Me.GrpBoxCredLim.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TcQuoDetails.ResumeLayout(False)
        Me.TcpQuoDetails.ResumeLayout(False)
        Me.TcpQuoDetails.PerformLayout()
        Me.TcpQuoNotes.ResumeLayout(False)
        Me.TcpQuoNotes.PerformLayout()
        Me.TcpTemplates.ResumeLayout(False)
        Me.TcpTemplates.PerformLayout()
        CType(Me.DtgQuoTemplates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TcpText.ResumeLayout(False)
        Me.TcpText.PerformLayout()
        Me.TcpEmail.ResumeLayout(False)
        Me.TcpEmail.PerformLayout()
        Me.TCPOnlinePostcodeSearch.ResumeLayout(False)
        Me.TCPOnlinePostcodeSearch.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

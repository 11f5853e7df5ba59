Partial Class FrmRMA
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRMA))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnNewRMA = New System.Windows.Forms.Button()
        Me.TcRMA = New System.Windows.Forms.TabControl()
        Me.TcpList = New System.Windows.Forms.TabPage()
        Me.DtgRMAList = New System.Windows.Forms.DataGridView()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.BtnPrnRMAList = New System.Windows.Forms.Button()
        Me.CmbBoxFilters = New System.Windows.Forms.ComboBox()
        Me.BtnRefresh = New System.Windows.Forms.Button()
        Me.TcpRMA = New System.Windows.Forms.TabPage()
        Me.PnlDescription = New System.Windows.Forms.Panel()
        Me.BtnCloseDescription = New System.Windows.Forms.Button()
        Me.DtgDescription = New System.Windows.Forms.DataGridView()
        Me.PnlCategory = New System.Windows.Forms.Panel()
        Me.BtnCloseCategory = New System.Windows.Forms.Button()
        Me.TvCategories = New System.Windows.Forms.TreeView()
        Me.LblRMADescription = New System.Windows.Forms.Label()
        Me.RTBDetails = New System.Windows.Forms.RichTextBox()
        Me.TxtStkCode = New System.Windows.Forms.TextBox()
        Me.TxtDescription = New System.Windows.Forms.TextBox()
        Me.TxtCategory = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.BtnDTStamp = New System.Windows.Forms.Button()
        Me.TcRMADetails = New System.Windows.Forms.TabControl()
        Me.TcpDetails = New System.Windows.Forms.TabPage()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtYourRef = New System.Windows.Forms.TextBox()
        Me.CmbBoxCondition = New System.Windows.Forms.ComboBox()
        Me.TxtSerialNo = New System.Windows.Forms.TextBox()
        Me.TxtSuppRMANo = New System.Windows.Forms.TextBox()
        Me.TxtShortDesc = New System.Windows.Forms.TextBox()
        Me.CmbBoxStatus = New System.Windows.Forms.ComboBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.LblRtnNo = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LblRMATime = New System.Windows.Forms.Label()
        Me.LblRMADate = New System.Windows.Forms.Label()
        Me.LblRMACreator = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LblRMANo = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.BtnPrnRMA = New System.Windows.Forms.Button()
        Me.BtnDelRMA = New System.Windows.Forms.Button()
        Me.BtnCanSavRMA = New System.Windows.Forms.Button()
        Me.BtnSaveRMA = New System.Windows.Forms.Button()
        Me.TcpCustDetails = New System.Windows.Forms.TabPage()
        Me.TxtSell = New System.Windows.Forms.TextBox()
        Me.TxtCustEmail = New System.Windows.Forms.TextBox()
        Me.TxtCustFax = New System.Windows.Forms.TextBox()
        Me.TxtCustTelephone = New System.Windows.Forms.TextBox()
        Me.TxtInvDate = New System.Windows.Forms.TextBox()
        Me.TxtInvNo = New System.Windows.Forms.TextBox()
        Me.TxtCustAccno = New System.Windows.Forms.TextBox()
        Me.BtnCustContacts = New System.Windows.Forms.Button()
        Me.TxtCustPostCode = New System.Windows.Forms.TextBox()
        Me.TxtCustAddress = New System.Windows.Forms.TextBox()
        Me.TxtCustName = New System.Windows.Forms.TextBox()
        Me.TxtCustCompName = New System.Windows.Forms.TextBox()
        Me.LblCustTaxName = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblCustPostZip = New System.Windows.Forms.Label()
        Me.ChkBoxCustPosted = New System.Windows.Forms.CheckBox()
        Me.ChkBoxCustPrinted = New System.Windows.Forms.CheckBox()
        Me.ChkBoxCustPaid = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TcpSuppDetails = New System.Windows.Forms.TabPage()
        Me.TxtSuppPostCode = New System.Windows.Forms.TextBox()
        Me.TxtSuppAddress = New System.Windows.Forms.TextBox()
        Me.TxtSuppName = New System.Windows.Forms.TextBox()
        Me.TxtSuppCompName = New System.Windows.Forms.TextBox()
        Me.TxtCost = New System.Windows.Forms.TextBox()
        Me.TxtSuppEmail = New System.Windows.Forms.TextBox()
        Me.TxtSuppFax = New System.Windows.Forms.TextBox()
        Me.TxtSuppTelephone = New System.Windows.Forms.TextBox()
        Me.TxtPODate = New System.Windows.Forms.TextBox()
        Me.TxtPONo = New System.Windows.Forms.TextBox()
        Me.TxtSuppAccno = New System.Windows.Forms.TextBox()
        Me.BtnSuppContacts = New System.Windows.Forms.Button()
        Me.LblSuppTaxName = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ChkBoxSuppPrinted = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LblSuppPostZip = New System.Windows.Forms.Label()
        Me.ChkBoxSuppLocked = New System.Windows.Forms.CheckBox()
        Me.ChkBoxSuppPaid = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.PrnRMAList = New System.Drawing.Printing.PrintDocument()
        Me.PrnRMA = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.TTRMA = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimerChkDate = New System.Windows.Forms.Timer(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.GroupBox1.SuspendLayout
        Me.TcRMA.SuspendLayout
        Me.TcpList.SuspendLayout
        CType(Me.DtgRMAList,System.ComponentModel.ISupportInitialize).BeginInit
        Me.GroupBox5.SuspendLayout
        Me.TcpRMA.SuspendLayout
        Me.PnlDescription.SuspendLayout
        CType(Me.DtgDescription,System.ComponentModel.ISupportInitialize).BeginInit
        Me.PnlCategory.SuspendLayout
        Me.TcRMADetails.SuspendLayout
        Me.TcpDetails.SuspendLayout
        Me.GroupBox4.SuspendLayout
        Me.TcpCustDetails.SuspendLayout
        Me.TcpSuppDetails.SuspendLayout
        Me.SuspendLayout
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.BtnNewRMA)
        Me.GroupBox1.Location = New System.Drawing.Point(5, -3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1006, 33)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = false
        '
        'BtnNewRMA
        '
        Me.BtnNewRMA.Image = CType(resources.GetObject("BtnNewRMA.Image"),System.Drawing.Image)
        Me.BtnNewRMA.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNewRMA.Location = New System.Drawing.Point(2, 8)
        Me.BtnNewRMA.Name = "BtnNewRMA"
        Me.BtnNewRMA.Size = New System.Drawing.Size(106, 23)
        Me.BtnNewRMA.TabIndex = 8
        Me.BtnNewRMA.Text = "      New RMA"
        Me.TTRMA.SetToolTip(Me.BtnNewRMA, "Create a new RMA")
        Me.BtnNewRMA.UseVisualStyleBackColor = true
        '
        'TcRMA
        '
        Me.TcRMA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TcRMA.Controls.Add(Me.TcpList)
        Me.TcRMA.Controls.Add(Me.TcpRMA)
        Me.TcRMA.Location = New System.Drawing.Point(4, 33)
        Me.TcRMA.Name = "TcRMA"
        Me.TcRMA.SelectedIndex = 0
        Me.TcRMA.Size = New System.Drawing.Size(1009, 699)
        Me.TcRMA.TabIndex = 8
        '
        'TcpList
        '
        Me.TcpList.BackColor = System.Drawing.SystemColors.Control
        Me.TcpList.Controls.Add(Me.DtgRMAList)
        Me.TcpList.Controls.Add(Me.GroupBox5)
        Me.TcpList.Location = New System.Drawing.Point(4, 22)
        Me.TcpList.Name = "TcpList"
        Me.TcpList.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpList.Size = New System.Drawing.Size(1001, 673)
        Me.TcpList.TabIndex = 0
        Me.TcpList.Text = "List"
        '
        'DtgRMAList
        '
        Me.DtgRMAList.AllowUserToAddRows = false
        Me.DtgRMAList.AllowUserToDeleteRows = false
        Me.DtgRMAList.AllowUserToResizeColumns = false
        Me.DtgRMAList.AllowUserToResizeRows = false
        Me.DtgRMAList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.DtgRMAList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DtgRMAList.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgRMAList.DefaultCellStyle = DataGridViewCellStyle1
        Me.DtgRMAList.Location = New System.Drawing.Point(3, 33)
        Me.DtgRMAList.Name = "DtgRMAList"
        Me.DtgRMAList.ReadOnly = true
        Me.DtgRMAList.RowHeadersVisible = false
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.DtgRMAList.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DtgRMAList.RowTemplate.Height = 20
        Me.DtgRMAList.ShowEditingIcon = false
        Me.DtgRMAList.Size = New System.Drawing.Size(995, 636)
        Me.DtgRMAList.TabIndex = 5
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.BtnPrnRMAList)
        Me.GroupBox5.Controls.Add(Me.CmbBoxFilters)
        Me.GroupBox5.Controls.Add(Me.BtnRefresh)
        Me.GroupBox5.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(992, 33)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = false
        '
        'BtnPrnRMAList
        '
        Me.BtnPrnRMAList.Image = CType(resources.GetObject("BtnPrnRMAList.Image"),System.Drawing.Image)
        Me.BtnPrnRMAList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnRMAList.Location = New System.Drawing.Point(107, 8)
        Me.BtnPrnRMAList.Name = "BtnPrnRMAList"
        Me.BtnPrnRMAList.Size = New System.Drawing.Size(106, 23)
        Me.BtnPrnRMAList.TabIndex = 9
        Me.BtnPrnRMAList.Text = "Print Filtered List"
        Me.BtnPrnRMAList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnPrnRMAList.UseVisualStyleBackColor = true
        '
        'CmbBoxFilters
        '
        Me.CmbBoxFilters.BackColor = System.Drawing.Color.Thistle
        Me.CmbBoxFilters.Items.AddRange(New Object() {"All RMAs", "My RMAs", "Todays RMAs", "-----------------------------------------------", "BOOKED IN", "TESTING", "FAULTY", "NOT FAULTY", "SENT TO SUPPLIER", "UNDER WARRENTY", "NO WARRENTY", "REPLACED", "NOT REPLACED"})
        Me.CmbBoxFilters.Location = New System.Drawing.Point(213, 9)
        Me.CmbBoxFilters.Name = "CmbBoxFilters"
        Me.CmbBoxFilters.Size = New System.Drawing.Size(165, 21)
        Me.CmbBoxFilters.TabIndex = 3
        Me.CmbBoxFilters.Text = "Select a filter"
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Image = CType(resources.GetObject("BtnRefresh.Image"),System.Drawing.Image)
        Me.BtnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRefresh.Location = New System.Drawing.Point(2, 8)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(106, 23)
        Me.BtnRefresh.TabIndex = 5
        Me.BtnRefresh.Text = "     Refresh List"
        '
        'TcpRMA
        '
        Me.TcpRMA.BackColor = System.Drawing.SystemColors.Control
        Me.TcpRMA.Controls.Add(Me.PnlDescription)
        Me.TcpRMA.Controls.Add(Me.PnlCategory)
        Me.TcpRMA.Controls.Add(Me.LblRMADescription)
        Me.TcpRMA.Controls.Add(Me.RTBDetails)
        Me.TcpRMA.Controls.Add(Me.TxtStkCode)
        Me.TcpRMA.Controls.Add(Me.TxtDescription)
        Me.TcpRMA.Controls.Add(Me.TxtCategory)
        Me.TcpRMA.Controls.Add(Me.Label33)
        Me.TcpRMA.Controls.Add(Me.Label32)
        Me.TcpRMA.Controls.Add(Me.Label31)
        Me.TcpRMA.Controls.Add(Me.BtnDTStamp)
        Me.TcpRMA.Controls.Add(Me.TcRMADetails)
        Me.TcpRMA.Location = New System.Drawing.Point(4, 22)
        Me.TcpRMA.Name = "TcpRMA"
        Me.TcpRMA.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpRMA.Size = New System.Drawing.Size(1001, 673)
        Me.TcpRMA.TabIndex = 1
        Me.TcpRMA.Text = "RMA"
        '
        'PnlDescription
        '
        Me.PnlDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlDescription.Controls.Add(Me.BtnCloseDescription)
        Me.PnlDescription.Controls.Add(Me.DtgDescription)
        Me.PnlDescription.Location = New System.Drawing.Point(408, 189)
        Me.PnlDescription.Name = "PnlDescription"
        Me.PnlDescription.Size = New System.Drawing.Size(368, 138)
        Me.PnlDescription.TabIndex = 73
        Me.PnlDescription.Visible = false
        '
        'BtnCloseDescription
        '
        Me.BtnCloseDescription.Location = New System.Drawing.Point(144, 112)
        Me.BtnCloseDescription.Name = "BtnCloseDescription"
        Me.BtnCloseDescription.Size = New System.Drawing.Size(75, 23)
        Me.BtnCloseDescription.TabIndex = 4
        Me.BtnCloseDescription.Text = "&Close"
        Me.BtnCloseDescription.UseVisualStyleBackColor = true
        '
        'DtgDescription
        '
        Me.DtgDescription.AllowUserToAddRows = false
        Me.DtgDescription.AllowUserToDeleteRows = false
        Me.DtgDescription.AllowUserToResizeColumns = false
        Me.DtgDescription.AllowUserToResizeRows = false
        Me.DtgDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.DtgDescription.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtgDescription.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Thistle
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgDescription.DefaultCellStyle = DataGridViewCellStyle3
        Me.DtgDescription.Location = New System.Drawing.Point(1, 1)
        Me.DtgDescription.Name = "DtgDescription"
        Me.DtgDescription.ReadOnly = true
        Me.DtgDescription.RowTemplate.Height = 18
        Me.DtgDescription.Size = New System.Drawing.Size(364, 110)
        Me.DtgDescription.TabIndex = 0
        '
        'PnlCategory
        '
        Me.PnlCategory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlCategory.Controls.Add(Me.BtnCloseCategory)
        Me.PnlCategory.Controls.Add(Me.TvCategories)
        Me.PnlCategory.Location = New System.Drawing.Point(216, 189)
        Me.PnlCategory.Name = "PnlCategory"
        Me.PnlCategory.Size = New System.Drawing.Size(270, 138)
        Me.PnlCategory.TabIndex = 73
        Me.PnlCategory.Visible = false
        '
        'BtnCloseCategory
        '
        Me.BtnCloseCategory.Location = New System.Drawing.Point(97, 112)
        Me.BtnCloseCategory.Name = "BtnCloseCategory"
        Me.BtnCloseCategory.Size = New System.Drawing.Size(75, 23)
        Me.BtnCloseCategory.TabIndex = 1
        Me.BtnCloseCategory.Text = "&Close"
        Me.BtnCloseCategory.UseVisualStyleBackColor = true
        '
        'TvCategories
        '
        Me.TvCategories.BackColor = System.Drawing.Color.Thistle
        Me.TvCategories.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TvCategories.Location = New System.Drawing.Point(1, 1)
        Me.TvCategories.Name = "TvCategories"
        Me.TvCategories.Size = New System.Drawing.Size(266, 110)
        Me.TvCategories.TabIndex = 0
        '
        'LblRMADescription
        '
        Me.LblRMADescription.AutoSize = true
        Me.LblRMADescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LblRMADescription.Location = New System.Drawing.Point(307, 197)
        Me.LblRMADescription.Name = "LblRMADescription"
        Me.LblRMADescription.Size = New System.Drawing.Size(104, 13)
        Me.LblRMADescription.TabIndex = 81
        Me.LblRMADescription.Text = "RMA description:"
        '
        'RTBDetails
        '
        Me.RTBDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.RTBDetails.BackColor = System.Drawing.Color.Thistle
        Me.RTBDetails.Location = New System.Drawing.Point(1, 216)
        Me.RTBDetails.Name = "RTBDetails"
        Me.RTBDetails.Size = New System.Drawing.Size(707, 456)
        Me.RTBDetails.TabIndex = 80
        Me.RTBDetails.Text = ""
        '
        'TxtStkCode
        '
        Me.TxtStkCode.BackColor = System.Drawing.Color.Thistle
        Me.TxtStkCode.Location = New System.Drawing.Point(90, 170)
        Me.TxtStkCode.Name = "TxtStkCode"
        Me.TxtStkCode.Size = New System.Drawing.Size(125, 20)
        Me.TxtStkCode.TabIndex = 76
        '
        'TxtDescription
        '
        Me.TxtDescription.BackColor = System.Drawing.Color.Thistle
        Me.TxtDescription.Location = New System.Drawing.Point(408, 170)
        Me.TxtDescription.Name = "TxtDescription"
        Me.TxtDescription.Size = New System.Drawing.Size(300, 20)
        Me.TxtDescription.TabIndex = 75
        Me.TTRMA.SetToolTip(Me.TxtDescription, "Click on category search box")
        '
        'TxtCategory
        '
        Me.TxtCategory.BackColor = System.Drawing.Color.Thistle
        Me.TxtCategory.Location = New System.Drawing.Point(216, 170)
        Me.TxtCategory.Name = "TxtCategory"
        Me.TxtCategory.Size = New System.Drawing.Size(191, 20)
        Me.TxtCategory.TabIndex = 74
        Me.TxtCategory.Text = "     - - - - - - - - Click Here 1st - - - - - - -"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label33.ForeColor = System.Drawing.SystemColors.Window
        Me.Label33.Image = CType(resources.GetObject("Label33.Image"),System.Drawing.Image)
        Me.Label33.Location = New System.Drawing.Point(408, 152)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(300, 20)
        Me.Label33.TabIndex = 79
        Me.Label33.Text = "Description:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label32.ForeColor = System.Drawing.SystemColors.Window
        Me.Label32.Image = CType(resources.GetObject("Label32.Image"),System.Drawing.Image)
        Me.Label32.Location = New System.Drawing.Point(216, 152)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(191, 20)
        Me.Label32.TabIndex = 78
        Me.Label32.Text = "Category:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label31.ForeColor = System.Drawing.SystemColors.Window
        Me.Label31.Image = CType(resources.GetObject("Label31.Image"),System.Drawing.Image)
        Me.Label31.Location = New System.Drawing.Point(90, 152)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(125, 20)
        Me.Label31.TabIndex = 77
        Me.Label31.Text = "Item Code:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnDTStamp
        '
        Me.BtnDTStamp.Location = New System.Drawing.Point(9, 187)
        Me.BtnDTStamp.Name = "BtnDTStamp"
        Me.BtnDTStamp.Size = New System.Drawing.Size(75, 23)
        Me.BtnDTStamp.TabIndex = 4
        Me.BtnDTStamp.Text = "D/T Stamp"
        Me.TTRMA.SetToolTip(Me.BtnDTStamp, "Print the username, date and time into the notes box below")
        Me.BtnDTStamp.UseVisualStyleBackColor = true
        '
        'TcRMADetails
        '
        Me.TcRMADetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TcRMADetails.Controls.Add(Me.TcpDetails)
        Me.TcRMADetails.Controls.Add(Me.TcpCustDetails)
        Me.TcRMADetails.Controls.Add(Me.TcpSuppDetails)
        Me.TcRMADetails.Location = New System.Drawing.Point(0, 0)
        Me.TcRMADetails.Name = "TcRMADetails"
        Me.TcRMADetails.SelectedIndex = 0
        Me.TcRMADetails.Size = New System.Drawing.Size(1003, 152)
        Me.TcRMADetails.TabIndex = 0
        '
        'TcpDetails
        '
        Me.TcpDetails.BackColor = System.Drawing.SystemColors.Control
        Me.TcpDetails.Controls.Add(Me.Label13)
        Me.TcpDetails.Controls.Add(Me.Label4)
        Me.TcpDetails.Controls.Add(Me.TxtYourRef)
        Me.TcpDetails.Controls.Add(Me.CmbBoxCondition)
        Me.TcpDetails.Controls.Add(Me.TxtSerialNo)
        Me.TcpDetails.Controls.Add(Me.TxtSuppRMANo)
        Me.TcpDetails.Controls.Add(Me.TxtShortDesc)
        Me.TcpDetails.Controls.Add(Me.CmbBoxStatus)
        Me.TcpDetails.Controls.Add(Me.LblInfo)
        Me.TcpDetails.Controls.Add(Me.Label30)
        Me.TcpDetails.Controls.Add(Me.BtnSearch)
        Me.TcpDetails.Controls.Add(Me.Label23)
        Me.TcpDetails.Controls.Add(Me.Label1)
        Me.TcpDetails.Controls.Add(Me.Label29)
        Me.TcpDetails.Controls.Add(Me.LblRtnNo)
        Me.TcpDetails.Controls.Add(Me.Label26)
        Me.TcpDetails.Controls.Add(Me.LblRMATime)
        Me.TcpDetails.Controls.Add(Me.LblRMADate)
        Me.TcpDetails.Controls.Add(Me.LblRMACreator)
        Me.TcpDetails.Controls.Add(Me.Label25)
        Me.TcpDetails.Controls.Add(Me.Label24)
        Me.TcpDetails.Controls.Add(Me.LblRMANo)
        Me.TcpDetails.Controls.Add(Me.GroupBox4)
        Me.TcpDetails.Location = New System.Drawing.Point(4, 22)
        Me.TcpDetails.Name = "TcpDetails"
        Me.TcpDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpDetails.Size = New System.Drawing.Size(995, 126)
        Me.TcpDetails.TabIndex = 0
        Me.TcpDetails.Text = "Details"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label13.ForeColor = System.Drawing.SystemColors.Window
        Me.Label13.Image = CType(resources.GetObject("Label13.Image"),System.Drawing.Image)
        Me.Label13.Location = New System.Drawing.Point(281, 85)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(123, 20)
        Me.Label13.TabIndex = 83
        Me.Label13.Text = "Item Condition:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label4.ForeColor = System.Drawing.SystemColors.Window
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"),System.Drawing.Image)
        Me.Label4.Location = New System.Drawing.Point(281, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(123, 21)
        Me.Label4.TabIndex = 82
        Me.Label4.Text = "Item Status:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtYourRef
        '
        Me.TxtYourRef.BackColor = System.Drawing.Color.Thistle
        Me.TxtYourRef.Location = New System.Drawing.Point(404, 21)
        Me.TxtYourRef.Name = "TxtYourRef"
        Me.TxtYourRef.Size = New System.Drawing.Size(132, 20)
        Me.TxtYourRef.TabIndex = 79
        '
        'CmbBoxCondition
        '
        Me.CmbBoxCondition.BackColor = System.Drawing.Color.Thistle
        Me.CmbBoxCondition.FormattingEnabled = true
        Me.CmbBoxCondition.Items.AddRange(New Object() {"NOT OPENED", "AS NEW", "GOOD", "NOT BAD", "BAD", "VERY BAD", "NOT ACCEPTABLE", "BROKEN / SPLIT"})
        Me.CmbBoxCondition.Location = New System.Drawing.Point(404, 84)
        Me.CmbBoxCondition.Name = "CmbBoxCondition"
        Me.CmbBoxCondition.Size = New System.Drawing.Size(132, 21)
        Me.CmbBoxCondition.TabIndex = 76
        Me.CmbBoxCondition.Text = "Select Item Condition"
        '
        'TxtSerialNo
        '
        Me.TxtSerialNo.BackColor = System.Drawing.Color.Thistle
        Me.TxtSerialNo.Location = New System.Drawing.Point(404, 42)
        Me.TxtSerialNo.Name = "TxtSerialNo"
        Me.TxtSerialNo.Size = New System.Drawing.Size(110, 20)
        Me.TxtSerialNo.TabIndex = 75
        '
        'TxtSuppRMANo
        '
        Me.TxtSuppRMANo.BackColor = System.Drawing.Color.Thistle
        Me.TxtSuppRMANo.Location = New System.Drawing.Point(404, 106)
        Me.TxtSuppRMANo.Name = "TxtSuppRMANo"
        Me.TxtSuppRMANo.Size = New System.Drawing.Size(132, 20)
        Me.TxtSuppRMANo.TabIndex = 73
        '
        'TxtShortDesc
        '
        Me.TxtShortDesc.BackColor = System.Drawing.Color.Thistle
        Me.TxtShortDesc.Location = New System.Drawing.Point(404, 0)
        Me.TxtShortDesc.MaxLength = 50
        Me.TxtShortDesc.Name = "TxtShortDesc"
        Me.TxtShortDesc.Size = New System.Drawing.Size(300, 20)
        Me.TxtShortDesc.TabIndex = 72
        '
        'CmbBoxStatus
        '
        Me.CmbBoxStatus.BackColor = System.Drawing.Color.Thistle
        Me.CmbBoxStatus.FormattingEnabled = true
        Me.CmbBoxStatus.Items.AddRange(New Object() {"BOOKED IN", "TESTING", "FAULTY", "NOT FAULTY", "SENT TO SUPPLIER", "UNDER WARRENTY", "NO WARRENTY", "REPLACED", "NOT REPLACED", "DID NOT LIKE ITEM"})
        Me.CmbBoxStatus.Location = New System.Drawing.Point(404, 63)
        Me.CmbBoxStatus.Name = "CmbBoxStatus"
        Me.CmbBoxStatus.Size = New System.Drawing.Size(132, 21)
        Me.CmbBoxStatus.TabIndex = 64
        Me.CmbBoxStatus.Text = "Select Item Status"
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = true
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LblInfo.Location = New System.Drawing.Point(568, 80)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(136, 20)
        Me.LblInfo.TabIndex = 80
        Me.LblInfo.Text = "Information Box"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label30.ForeColor = System.Drawing.SystemColors.Window
        Me.Label30.Image = CType(resources.GetObject("Label30.Image"),System.Drawing.Image)
        Me.Label30.Location = New System.Drawing.Point(281, 21)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(129, 20)
        Me.Label30.TabIndex = 78
        Me.Label30.Text = "Customer Reference No."
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnSearch
        '
        Me.BtnSearch.Image = CType(resources.GetObject("BtnSearch.Image"),System.Drawing.Image)
        Me.BtnSearch.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnSearch.Location = New System.Drawing.Point(514, 41)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(22, 22)
        Me.BtnSearch.TabIndex = 77
        Me.TTRMA.SetToolTip(Me.BtnSearch, "Search for serial number")
        Me.BtnSearch.UseVisualStyleBackColor = true
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label23.ForeColor = System.Drawing.SystemColors.Window
        Me.Label23.Image = CType(resources.GetObject("Label23.Image"),System.Drawing.Image)
        Me.Label23.Location = New System.Drawing.Point(281, 42)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(129, 20)
        Me.Label23.TabIndex = 74
        Me.Label23.Text = "Search for serial number:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(8, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "RMA Creator:"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label29.ForeColor = System.Drawing.SystemColors.Window
        Me.Label29.Image = CType(resources.GetObject("Label29.Image"),System.Drawing.Image)
        Me.Label29.Location = New System.Drawing.Point(281, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(129, 20)
        Me.Label29.TabIndex = 71
        Me.Label29.Text = "A short fault description:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRtnNo
        '
        Me.LblRtnNo.AutoSize = true
        Me.LblRtnNo.Location = New System.Drawing.Point(94, 3)
        Me.LblRtnNo.Name = "LblRtnNo"
        Me.LblRtnNo.Size = New System.Drawing.Size(10, 13)
        Me.LblRtnNo.TabIndex = 66
        Me.LblRtnNo.Text = "-"
        '
        'Label26
        '
        Me.Label26.AutoSize = true
        Me.Label26.Location = New System.Drawing.Point(8, 3)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(51, 13)
        Me.Label26.TabIndex = 65
        Me.Label26.Text = "RMA No:"
        '
        'LblRMATime
        '
        Me.LblRMATime.AutoSize = true
        Me.LblRMATime.Location = New System.Drawing.Point(94, 41)
        Me.LblRMATime.Name = "LblRMATime"
        Me.LblRMATime.Size = New System.Drawing.Size(10, 13)
        Me.LblRMATime.TabIndex = 63
        Me.LblRMATime.Text = "-"
        '
        'LblRMADate
        '
        Me.LblRMADate.AutoSize = true
        Me.LblRMADate.Location = New System.Drawing.Point(94, 22)
        Me.LblRMADate.Name = "LblRMADate"
        Me.LblRMADate.Size = New System.Drawing.Size(10, 13)
        Me.LblRMADate.TabIndex = 62
        Me.LblRMADate.Text = "-"
        '
        'LblRMACreator
        '
        Me.LblRMACreator.AutoSize = true
        Me.LblRMACreator.Location = New System.Drawing.Point(94, 59)
        Me.LblRMACreator.Name = "LblRMACreator"
        Me.LblRMACreator.Size = New System.Drawing.Size(10, 13)
        Me.LblRMACreator.TabIndex = 61
        Me.LblRMACreator.Text = "-"
        '
        'Label25
        '
        Me.Label25.AutoSize = true
        Me.Label25.Location = New System.Drawing.Point(8, 41)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(60, 13)
        Me.Label25.TabIndex = 60
        Me.Label25.Text = "RMA Time:"
        '
        'Label24
        '
        Me.Label24.AutoSize = true
        Me.Label24.Location = New System.Drawing.Point(8, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(60, 13)
        Me.Label24.TabIndex = 59
        Me.Label24.Text = "RMA Date:"
        '
        'LblRMANo
        '
        Me.LblRMANo.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblRMANo.ForeColor = System.Drawing.SystemColors.Window
        Me.LblRMANo.Image = CType(resources.GetObject("LblRMANo.Image"),System.Drawing.Image)
        Me.LblRMANo.Location = New System.Drawing.Point(281, 106)
        Me.LblRMANo.Name = "LblRMANo"
        Me.LblRMANo.Size = New System.Drawing.Size(129, 20)
        Me.LblRMANo.TabIndex = 57
        Me.LblRMANo.Text = ":"
        Me.LblRMANo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.BtnPrnRMA)
        Me.GroupBox4.Controls.Add(Me.BtnDelRMA)
        Me.GroupBox4.Controls.Add(Me.BtnCanSavRMA)
        Me.GroupBox4.Controls.Add(Me.BtnSaveRMA)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 67)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(93, 34)
        Me.GroupBox4.TabIndex = 56
        Me.GroupBox4.TabStop = false
        '
        'BtnPrnRMA
        '
        Me.BtnPrnRMA.Enabled = false
        Me.BtnPrnRMA.Image = CType(resources.GetObject("BtnPrnRMA.Image"),System.Drawing.Image)
        Me.BtnPrnRMA.Location = New System.Drawing.Point(68, 8)
        Me.BtnPrnRMA.Name = "BtnPrnRMA"
        Me.BtnPrnRMA.Size = New System.Drawing.Size(23, 23)
        Me.BtnPrnRMA.TabIndex = 5
        Me.TTRMA.SetToolTip(Me.BtnPrnRMA, "Print RMA")
        Me.BtnPrnRMA.UseVisualStyleBackColor = true
        '
        'BtnDelRMA
        '
        Me.BtnDelRMA.Enabled = false
        Me.BtnDelRMA.Image = CType(resources.GetObject("BtnDelRMA.Image"),System.Drawing.Image)
        Me.BtnDelRMA.Location = New System.Drawing.Point(46, 8)
        Me.BtnDelRMA.Name = "BtnDelRMA"
        Me.BtnDelRMA.Size = New System.Drawing.Size(23, 23)
        Me.BtnDelRMA.TabIndex = 4
        Me.TTRMA.SetToolTip(Me.BtnDelRMA, "Delete RMA")
        Me.BtnDelRMA.UseVisualStyleBackColor = true
        '
        'BtnCanSavRMA
        '
        Me.BtnCanSavRMA.Enabled = false
        Me.BtnCanSavRMA.Image = CType(resources.GetObject("BtnCanSavRMA.Image"),System.Drawing.Image)
        Me.BtnCanSavRMA.Location = New System.Drawing.Point(24, 8)
        Me.BtnCanSavRMA.Name = "BtnCanSavRMA"
        Me.BtnCanSavRMA.Size = New System.Drawing.Size(23, 23)
        Me.BtnCanSavRMA.TabIndex = 2
        Me.TTRMA.SetToolTip(Me.BtnCanSavRMA, "Cancel Edit or New RMA")
        Me.BtnCanSavRMA.UseVisualStyleBackColor = true
        '
        'BtnSaveRMA
        '
        Me.BtnSaveRMA.Enabled = false
        Me.BtnSaveRMA.Image = CType(resources.GetObject("BtnSaveRMA.Image"),System.Drawing.Image)
        Me.BtnSaveRMA.Location = New System.Drawing.Point(2, 8)
        Me.BtnSaveRMA.Name = "BtnSaveRMA"
        Me.BtnSaveRMA.Size = New System.Drawing.Size(23, 23)
        Me.BtnSaveRMA.TabIndex = 1
        Me.TTRMA.SetToolTip(Me.BtnSaveRMA, "Save or Update This RMA")
        Me.BtnSaveRMA.UseVisualStyleBackColor = true
        '
        'TcpCustDetails
        '
        Me.TcpCustDetails.BackColor = System.Drawing.SystemColors.Control
        Me.TcpCustDetails.Controls.Add(Me.TxtSell)
        Me.TcpCustDetails.Controls.Add(Me.TxtCustEmail)
        Me.TcpCustDetails.Controls.Add(Me.TxtCustFax)
        Me.TcpCustDetails.Controls.Add(Me.TxtCustTelephone)
        Me.TcpCustDetails.Controls.Add(Me.TxtInvDate)
        Me.TcpCustDetails.Controls.Add(Me.TxtInvNo)
        Me.TcpCustDetails.Controls.Add(Me.TxtCustAccno)
        Me.TcpCustDetails.Controls.Add(Me.BtnCustContacts)
        Me.TcpCustDetails.Controls.Add(Me.TxtCustPostCode)
        Me.TcpCustDetails.Controls.Add(Me.TxtCustAddress)
        Me.TcpCustDetails.Controls.Add(Me.TxtCustName)
        Me.TcpCustDetails.Controls.Add(Me.TxtCustCompName)
        Me.TcpCustDetails.Controls.Add(Me.LblCustTaxName)
        Me.TcpCustDetails.Controls.Add(Me.Label27)
        Me.TcpCustDetails.Controls.Add(Me.Label3)
        Me.TcpCustDetails.Controls.Add(Me.LblCustPostZip)
        Me.TcpCustDetails.Controls.Add(Me.ChkBoxCustPosted)
        Me.TcpCustDetails.Controls.Add(Me.ChkBoxCustPrinted)
        Me.TcpCustDetails.Controls.Add(Me.ChkBoxCustPaid)
        Me.TcpCustDetails.Controls.Add(Me.Label10)
        Me.TcpCustDetails.Controls.Add(Me.Label9)
        Me.TcpCustDetails.Controls.Add(Me.Label8)
        Me.TcpCustDetails.Controls.Add(Me.Label7)
        Me.TcpCustDetails.Controls.Add(Me.Label6)
        Me.TcpCustDetails.Controls.Add(Me.Label5)
        Me.TcpCustDetails.Controls.Add(Me.Label2)
        Me.TcpCustDetails.Controls.Add(Me.Label11)
        Me.TcpCustDetails.Location = New System.Drawing.Point(4, 22)
        Me.TcpCustDetails.Name = "TcpCustDetails"
        Me.TcpCustDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpCustDetails.Size = New System.Drawing.Size(995, 126)
        Me.TcpCustDetails.TabIndex = 1
        Me.TcpCustDetails.Text = "Customer"
        '
        'TxtSell
        '
        Me.TxtSell.BackColor = System.Drawing.Color.Thistle
        Me.TxtSell.Location = New System.Drawing.Point(605, 63)
        Me.TxtSell.Name = "TxtSell"
        Me.TxtSell.Size = New System.Drawing.Size(73, 20)
        Me.TxtSell.TabIndex = 57
        '
        'TxtCustEmail
        '
        Me.TxtCustEmail.BackColor = System.Drawing.Color.Thistle
        Me.TxtCustEmail.Location = New System.Drawing.Point(381, 42)
        Me.TxtCustEmail.Name = "TxtCustEmail"
        Me.TxtCustEmail.ReadOnly = true
        Me.TxtCustEmail.Size = New System.Drawing.Size(135, 20)
        Me.TxtCustEmail.TabIndex = 50
        '
        'TxtCustFax
        '
        Me.TxtCustFax.BackColor = System.Drawing.Color.Thistle
        Me.TxtCustFax.Location = New System.Drawing.Point(381, 21)
        Me.TxtCustFax.Name = "TxtCustFax"
        Me.TxtCustFax.ReadOnly = true
        Me.TxtCustFax.Size = New System.Drawing.Size(135, 20)
        Me.TxtCustFax.TabIndex = 48
        '
        'TxtCustTelephone
        '
        Me.TxtCustTelephone.BackColor = System.Drawing.Color.Thistle
        Me.TxtCustTelephone.Location = New System.Drawing.Point(381, 0)
        Me.TxtCustTelephone.Name = "TxtCustTelephone"
        Me.TxtCustTelephone.ReadOnly = true
        Me.TxtCustTelephone.Size = New System.Drawing.Size(135, 20)
        Me.TxtCustTelephone.TabIndex = 46
        '
        'TxtInvDate
        '
        Me.TxtInvDate.BackColor = System.Drawing.Color.Thistle
        Me.TxtInvDate.Location = New System.Drawing.Point(605, 42)
        Me.TxtInvDate.Name = "TxtInvDate"
        Me.TxtInvDate.ReadOnly = true
        Me.TxtInvDate.Size = New System.Drawing.Size(73, 20)
        Me.TxtInvDate.TabIndex = 44
        '
        'TxtInvNo
        '
        Me.TxtInvNo.BackColor = System.Drawing.Color.Thistle
        Me.TxtInvNo.Location = New System.Drawing.Point(605, 21)
        Me.TxtInvNo.Name = "TxtInvNo"
        Me.TxtInvNo.ReadOnly = true
        Me.TxtInvNo.Size = New System.Drawing.Size(73, 20)
        Me.TxtInvNo.TabIndex = 42
        '
        'TxtCustAccno
        '
        Me.TxtCustAccno.BackColor = System.Drawing.Color.Thistle
        Me.TxtCustAccno.Location = New System.Drawing.Point(605, 0)
        Me.TxtCustAccno.Name = "TxtCustAccno"
        Me.TxtCustAccno.ReadOnly = true
        Me.TxtCustAccno.Size = New System.Drawing.Size(54, 20)
        Me.TxtCustAccno.TabIndex = 40
        '
        'BtnCustContacts
        '
        Me.BtnCustContacts.Enabled = false
        Me.BtnCustContacts.Image = CType(resources.GetObject("BtnCustContacts.Image"),System.Drawing.Image)
        Me.BtnCustContacts.Location = New System.Drawing.Point(15, 60)
        Me.BtnCustContacts.Name = "BtnCustContacts"
        Me.BtnCustContacts.Size = New System.Drawing.Size(23, 23)
        Me.BtnCustContacts.TabIndex = 1
        Me.TTRMA.SetToolTip(Me.BtnCustContacts, "Pick the customer")
        Me.BtnCustContacts.UseVisualStyleBackColor = true
        '
        'TxtCustPostCode
        '
        Me.TxtCustPostCode.BackColor = System.Drawing.Color.Thistle
        Me.TxtCustPostCode.Location = New System.Drawing.Point(112, 105)
        Me.TxtCustPostCode.Name = "TxtCustPostCode"
        Me.TxtCustPostCode.ReadOnly = true
        Me.TxtCustPostCode.Size = New System.Drawing.Size(60, 20)
        Me.TxtCustPostCode.TabIndex = 38
        '
        'TxtCustAddress
        '
        Me.TxtCustAddress.BackColor = System.Drawing.Color.Thistle
        Me.TxtCustAddress.Location = New System.Drawing.Point(112, 42)
        Me.TxtCustAddress.Multiline = true
        Me.TxtCustAddress.Name = "TxtCustAddress"
        Me.TxtCustAddress.ReadOnly = true
        Me.TxtCustAddress.Size = New System.Drawing.Size(175, 62)
        Me.TxtCustAddress.TabIndex = 35
        '
        'TxtCustName
        '
        Me.TxtCustName.BackColor = System.Drawing.Color.Thistle
        Me.TxtCustName.Location = New System.Drawing.Point(112, 21)
        Me.TxtCustName.Name = "TxtCustName"
        Me.TxtCustName.ReadOnly = true
        Me.TxtCustName.Size = New System.Drawing.Size(175, 20)
        Me.TxtCustName.TabIndex = 34
        '
        'TxtCustCompName
        '
        Me.TxtCustCompName.BackColor = System.Drawing.Color.Thistle
        Me.TxtCustCompName.Location = New System.Drawing.Point(112, 0)
        Me.TxtCustCompName.Name = "TxtCustCompName"
        Me.TxtCustCompName.ReadOnly = true
        Me.TxtCustCompName.Size = New System.Drawing.Size(175, 20)
        Me.TxtCustCompName.TabIndex = 31
        '
        'LblCustTaxName
        '
        Me.LblCustTaxName.AutoSize = true
        Me.LblCustTaxName.Location = New System.Drawing.Point(678, 66)
        Me.LblCustTaxName.Name = "LblCustTaxName"
        Me.LblCustTaxName.Size = New System.Drawing.Size(10, 13)
        Me.LblCustTaxName.TabIndex = 58
        Me.LblCustTaxName.Text = ":"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label27.ForeColor = System.Drawing.SystemColors.Window
        Me.Label27.Image = CType(resources.GetObject("Label27.Image"),System.Drawing.Image)
        Me.Label27.Location = New System.Drawing.Point(549, 63)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 20)
        Me.Label27.TabIndex = 56
        Me.Label27.Text = "Sell Price:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label3.ForeColor = System.Drawing.SystemColors.Window
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"),System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(8, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 18)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Invoice Address:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCustPostZip
        '
        Me.LblCustPostZip.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblCustPostZip.ForeColor = System.Drawing.SystemColors.Window
        Me.LblCustPostZip.Image = CType(resources.GetObject("LblCustPostZip.Image"),System.Drawing.Image)
        Me.LblCustPostZip.Location = New System.Drawing.Point(8, 105)
        Me.LblCustPostZip.Name = "LblCustPostZip"
        Me.LblCustPostZip.Size = New System.Drawing.Size(108, 20)
        Me.LblCustPostZip.TabIndex = 37
        Me.LblCustPostZip.Text = ":"
        Me.LblCustPostZip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkBoxCustPosted
        '
        Me.ChkBoxCustPosted.Enabled = false
        Me.ChkBoxCustPosted.Location = New System.Drawing.Point(381, 106)
        Me.ChkBoxCustPosted.Name = "ChkBoxCustPosted"
        Me.ChkBoxCustPosted.Size = New System.Drawing.Size(60, 18)
        Me.ChkBoxCustPosted.TabIndex = 54
        Me.ChkBoxCustPosted.Text = "Posted"
        '
        'ChkBoxCustPrinted
        '
        Me.ChkBoxCustPrinted.Enabled = false
        Me.ChkBoxCustPrinted.Location = New System.Drawing.Point(381, 86)
        Me.ChkBoxCustPrinted.Name = "ChkBoxCustPrinted"
        Me.ChkBoxCustPrinted.Size = New System.Drawing.Size(60, 17)
        Me.ChkBoxCustPrinted.TabIndex = 53
        Me.ChkBoxCustPrinted.Text = "Printed"
        '
        'ChkBoxCustPaid
        '
        Me.ChkBoxCustPaid.Enabled = false
        Me.ChkBoxCustPaid.Location = New System.Drawing.Point(381, 67)
        Me.ChkBoxCustPaid.Name = "ChkBoxCustPaid"
        Me.ChkBoxCustPaid.Size = New System.Drawing.Size(52, 15)
        Me.ChkBoxCustPaid.TabIndex = 52
        Me.ChkBoxCustPaid.Text = "Paid"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label10.ForeColor = System.Drawing.SystemColors.Window
        Me.Label10.Image = CType(resources.GetObject("Label10.Image"),System.Drawing.Image)
        Me.Label10.Location = New System.Drawing.Point(325, 42)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 20)
        Me.Label10.TabIndex = 49
        Me.Label10.Text = "Email:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label9.ForeColor = System.Drawing.SystemColors.Window
        Me.Label9.Image = CType(resources.GetObject("Label9.Image"),System.Drawing.Image)
        Me.Label9.Location = New System.Drawing.Point(325, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 20)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Fax:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label8.ForeColor = System.Drawing.SystemColors.Window
        Me.Label8.Image = CType(resources.GetObject("Label8.Image"),System.Drawing.Image)
        Me.Label8.Location = New System.Drawing.Point(325, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 20)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "Phone:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label7.ForeColor = System.Drawing.SystemColors.Window
        Me.Label7.Image = CType(resources.GetObject("Label7.Image"),System.Drawing.Image)
        Me.Label7.Location = New System.Drawing.Point(549, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 20)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "Inv Date:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label6.ForeColor = System.Drawing.SystemColors.Window
        Me.Label6.Image = CType(resources.GetObject("Label6.Image"),System.Drawing.Image)
        Me.Label6.Location = New System.Drawing.Point(549, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 20)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "Inv No."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label5.ForeColor = System.Drawing.SystemColors.Window
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"),System.Drawing.Image)
        Me.Label5.Location = New System.Drawing.Point(549, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 20)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "Acc No."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label2.ForeColor = System.Drawing.SystemColors.Window
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"),System.Drawing.Image)
        Me.Label2.Location = New System.Drawing.Point(8, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 20)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Comp Contact:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label11.ForeColor = System.Drawing.SystemColors.Window
        Me.Label11.Image = CType(resources.GetObject("Label11.Image"),System.Drawing.Image)
        Me.Label11.Location = New System.Drawing.Point(8, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 20)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "Comp / Cust:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TcpSuppDetails
        '
        Me.TcpSuppDetails.BackColor = System.Drawing.SystemColors.Control
        Me.TcpSuppDetails.Controls.Add(Me.TxtSuppPostCode)
        Me.TcpSuppDetails.Controls.Add(Me.TxtSuppAddress)
        Me.TcpSuppDetails.Controls.Add(Me.TxtSuppName)
        Me.TcpSuppDetails.Controls.Add(Me.TxtSuppCompName)
        Me.TcpSuppDetails.Controls.Add(Me.TxtCost)
        Me.TcpSuppDetails.Controls.Add(Me.TxtSuppEmail)
        Me.TcpSuppDetails.Controls.Add(Me.TxtSuppFax)
        Me.TcpSuppDetails.Controls.Add(Me.TxtSuppTelephone)
        Me.TcpSuppDetails.Controls.Add(Me.TxtPODate)
        Me.TcpSuppDetails.Controls.Add(Me.TxtPONo)
        Me.TcpSuppDetails.Controls.Add(Me.TxtSuppAccno)
        Me.TcpSuppDetails.Controls.Add(Me.BtnSuppContacts)
        Me.TcpSuppDetails.Controls.Add(Me.LblSuppTaxName)
        Me.TcpSuppDetails.Controls.Add(Me.Label28)
        Me.TcpSuppDetails.Controls.Add(Me.ChkBoxSuppPrinted)
        Me.TcpSuppDetails.Controls.Add(Me.Label12)
        Me.TcpSuppDetails.Controls.Add(Me.LblSuppPostZip)
        Me.TcpSuppDetails.Controls.Add(Me.ChkBoxSuppLocked)
        Me.TcpSuppDetails.Controls.Add(Me.ChkBoxSuppPaid)
        Me.TcpSuppDetails.Controls.Add(Me.Label14)
        Me.TcpSuppDetails.Controls.Add(Me.Label15)
        Me.TcpSuppDetails.Controls.Add(Me.Label16)
        Me.TcpSuppDetails.Controls.Add(Me.Label17)
        Me.TcpSuppDetails.Controls.Add(Me.Label18)
        Me.TcpSuppDetails.Controls.Add(Me.Label19)
        Me.TcpSuppDetails.Controls.Add(Me.Label20)
        Me.TcpSuppDetails.Controls.Add(Me.Label21)
        Me.TcpSuppDetails.Location = New System.Drawing.Point(4, 22)
        Me.TcpSuppDetails.Name = "TcpSuppDetails"
        Me.TcpSuppDetails.Size = New System.Drawing.Size(995, 126)
        Me.TcpSuppDetails.TabIndex = 2
        Me.TcpSuppDetails.Text = "Supplier"
        '
        'TxtSuppPostCode
        '
        Me.TxtSuppPostCode.BackColor = System.Drawing.Color.Thistle
        Me.TxtSuppPostCode.Location = New System.Drawing.Point(112, 105)
        Me.TxtSuppPostCode.Name = "TxtSuppPostCode"
        Me.TxtSuppPostCode.ReadOnly = true
        Me.TxtSuppPostCode.Size = New System.Drawing.Size(60, 20)
        Me.TxtSuppPostCode.TabIndex = 39
        '
        'TxtSuppAddress
        '
        Me.TxtSuppAddress.BackColor = System.Drawing.Color.Thistle
        Me.TxtSuppAddress.Location = New System.Drawing.Point(112, 42)
        Me.TxtSuppAddress.Multiline = true
        Me.TxtSuppAddress.Name = "TxtSuppAddress"
        Me.TxtSuppAddress.ReadOnly = true
        Me.TxtSuppAddress.Size = New System.Drawing.Size(175, 62)
        Me.TxtSuppAddress.TabIndex = 36
        '
        'TxtSuppName
        '
        Me.TxtSuppName.BackColor = System.Drawing.Color.Thistle
        Me.TxtSuppName.Location = New System.Drawing.Point(112, 21)
        Me.TxtSuppName.Name = "TxtSuppName"
        Me.TxtSuppName.ReadOnly = true
        Me.TxtSuppName.Size = New System.Drawing.Size(175, 20)
        Me.TxtSuppName.TabIndex = 35
        '
        'TxtSuppCompName
        '
        Me.TxtSuppCompName.BackColor = System.Drawing.Color.Thistle
        Me.TxtSuppCompName.Location = New System.Drawing.Point(112, 0)
        Me.TxtSuppCompName.Name = "TxtSuppCompName"
        Me.TxtSuppCompName.ReadOnly = true
        Me.TxtSuppCompName.Size = New System.Drawing.Size(175, 20)
        Me.TxtSuppCompName.TabIndex = 32
        '
        'TxtCost
        '
        Me.TxtCost.BackColor = System.Drawing.Color.Thistle
        Me.TxtCost.Location = New System.Drawing.Point(605, 63)
        Me.TxtCost.Name = "TxtCost"
        Me.TxtCost.Size = New System.Drawing.Size(73, 20)
        Me.TxtCost.TabIndex = 57
        '
        'TxtSuppEmail
        '
        Me.TxtSuppEmail.BackColor = System.Drawing.Color.Thistle
        Me.TxtSuppEmail.Location = New System.Drawing.Point(381, 42)
        Me.TxtSuppEmail.Name = "TxtSuppEmail"
        Me.TxtSuppEmail.ReadOnly = true
        Me.TxtSuppEmail.Size = New System.Drawing.Size(135, 20)
        Me.TxtSuppEmail.TabIndex = 51
        '
        'TxtSuppFax
        '
        Me.TxtSuppFax.BackColor = System.Drawing.Color.Thistle
        Me.TxtSuppFax.Location = New System.Drawing.Point(381, 21)
        Me.TxtSuppFax.Name = "TxtSuppFax"
        Me.TxtSuppFax.ReadOnly = true
        Me.TxtSuppFax.Size = New System.Drawing.Size(135, 20)
        Me.TxtSuppFax.TabIndex = 49
        '
        'TxtSuppTelephone
        '
        Me.TxtSuppTelephone.BackColor = System.Drawing.Color.Thistle
        Me.TxtSuppTelephone.Location = New System.Drawing.Point(381, 0)
        Me.TxtSuppTelephone.Name = "TxtSuppTelephone"
        Me.TxtSuppTelephone.ReadOnly = true
        Me.TxtSuppTelephone.Size = New System.Drawing.Size(135, 20)
        Me.TxtSuppTelephone.TabIndex = 47
        '
        'TxtPODate
        '
        Me.TxtPODate.BackColor = System.Drawing.Color.Thistle
        Me.TxtPODate.Location = New System.Drawing.Point(605, 42)
        Me.TxtPODate.Name = "TxtPODate"
        Me.TxtPODate.ReadOnly = true
        Me.TxtPODate.Size = New System.Drawing.Size(73, 20)
        Me.TxtPODate.TabIndex = 45
        '
        'TxtPONo
        '
        Me.TxtPONo.BackColor = System.Drawing.Color.Thistle
        Me.TxtPONo.Location = New System.Drawing.Point(605, 21)
        Me.TxtPONo.Name = "TxtPONo"
        Me.TxtPONo.ReadOnly = true
        Me.TxtPONo.Size = New System.Drawing.Size(73, 20)
        Me.TxtPONo.TabIndex = 43
        '
        'TxtSuppAccno
        '
        Me.TxtSuppAccno.BackColor = System.Drawing.Color.Thistle
        Me.TxtSuppAccno.Location = New System.Drawing.Point(605, 0)
        Me.TxtSuppAccno.Name = "TxtSuppAccno"
        Me.TxtSuppAccno.ReadOnly = true
        Me.TxtSuppAccno.Size = New System.Drawing.Size(54, 20)
        Me.TxtSuppAccno.TabIndex = 41
        '
        'BtnSuppContacts
        '
        Me.BtnSuppContacts.Enabled = false
        Me.BtnSuppContacts.Image = CType(resources.GetObject("BtnSuppContacts.Image"),System.Drawing.Image)
        Me.BtnSuppContacts.Location = New System.Drawing.Point(15, 60)
        Me.BtnSuppContacts.Name = "BtnSuppContacts"
        Me.BtnSuppContacts.Size = New System.Drawing.Size(23, 23)
        Me.BtnSuppContacts.TabIndex = 0
        Me.TTRMA.SetToolTip(Me.BtnSuppContacts, "Pick the supplier")
        Me.BtnSuppContacts.UseVisualStyleBackColor = true
        '
        'LblSuppTaxName
        '
        Me.LblSuppTaxName.AutoSize = true
        Me.LblSuppTaxName.Location = New System.Drawing.Point(678, 66)
        Me.LblSuppTaxName.Name = "LblSuppTaxName"
        Me.LblSuppTaxName.Size = New System.Drawing.Size(10, 13)
        Me.LblSuppTaxName.TabIndex = 59
        Me.LblSuppTaxName.Text = ":"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label28.ForeColor = System.Drawing.SystemColors.Window
        Me.Label28.Image = CType(resources.GetObject("Label28.Image"),System.Drawing.Image)
        Me.Label28.Location = New System.Drawing.Point(549, 63)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(60, 20)
        Me.Label28.TabIndex = 58
        Me.Label28.Text = "Cost Price:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkBoxSuppPrinted
        '
        Me.ChkBoxSuppPrinted.AutoSize = true
        Me.ChkBoxSuppPrinted.Enabled = false
        Me.ChkBoxSuppPrinted.Location = New System.Drawing.Point(381, 86)
        Me.ChkBoxSuppPrinted.Name = "ChkBoxSuppPrinted"
        Me.ChkBoxSuppPrinted.Size = New System.Drawing.Size(59, 17)
        Me.ChkBoxSuppPrinted.TabIndex = 56
        Me.ChkBoxSuppPrinted.Text = "Printed"
        Me.ChkBoxSuppPrinted.UseVisualStyleBackColor = true
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label12.ForeColor = System.Drawing.SystemColors.Window
        Me.Label12.Image = CType(resources.GetObject("Label12.Image"),System.Drawing.Image)
        Me.Label12.Location = New System.Drawing.Point(8, 42)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 18)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "PO Address:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSuppPostZip
        '
        Me.LblSuppPostZip.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblSuppPostZip.ForeColor = System.Drawing.SystemColors.Window
        Me.LblSuppPostZip.Image = CType(resources.GetObject("LblSuppPostZip.Image"),System.Drawing.Image)
        Me.LblSuppPostZip.Location = New System.Drawing.Point(8, 105)
        Me.LblSuppPostZip.Name = "LblSuppPostZip"
        Me.LblSuppPostZip.Size = New System.Drawing.Size(108, 20)
        Me.LblSuppPostZip.TabIndex = 38
        Me.LblSuppPostZip.Text = ":"
        Me.LblSuppPostZip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkBoxSuppLocked
        '
        Me.ChkBoxSuppLocked.Enabled = false
        Me.ChkBoxSuppLocked.Location = New System.Drawing.Point(381, 106)
        Me.ChkBoxSuppLocked.Name = "ChkBoxSuppLocked"
        Me.ChkBoxSuppLocked.Size = New System.Drawing.Size(64, 18)
        Me.ChkBoxSuppLocked.TabIndex = 54
        Me.ChkBoxSuppLocked.Text = "Locked"
        '
        'ChkBoxSuppPaid
        '
        Me.ChkBoxSuppPaid.Enabled = false
        Me.ChkBoxSuppPaid.Location = New System.Drawing.Point(381, 67)
        Me.ChkBoxSuppPaid.Name = "ChkBoxSuppPaid"
        Me.ChkBoxSuppPaid.Size = New System.Drawing.Size(56, 15)
        Me.ChkBoxSuppPaid.TabIndex = 53
        Me.ChkBoxSuppPaid.Text = "Paid"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label14.ForeColor = System.Drawing.SystemColors.Window
        Me.Label14.Image = CType(resources.GetObject("Label14.Image"),System.Drawing.Image)
        Me.Label14.Location = New System.Drawing.Point(325, 42)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 20)
        Me.Label14.TabIndex = 50
        Me.Label14.Text = "Email:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label15.ForeColor = System.Drawing.SystemColors.Window
        Me.Label15.Image = CType(resources.GetObject("Label15.Image"),System.Drawing.Image)
        Me.Label15.Location = New System.Drawing.Point(325, 21)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 20)
        Me.Label15.TabIndex = 48
        Me.Label15.Text = "Fax:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label16.ForeColor = System.Drawing.SystemColors.Window
        Me.Label16.Image = CType(resources.GetObject("Label16.Image"),System.Drawing.Image)
        Me.Label16.Location = New System.Drawing.Point(325, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 20)
        Me.Label16.TabIndex = 46
        Me.Label16.Text = "Phone:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label17.ForeColor = System.Drawing.SystemColors.Window
        Me.Label17.Image = CType(resources.GetObject("Label17.Image"),System.Drawing.Image)
        Me.Label17.Location = New System.Drawing.Point(549, 42)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(60, 20)
        Me.Label17.TabIndex = 44
        Me.Label17.Text = "PO Date:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label18.ForeColor = System.Drawing.SystemColors.Window
        Me.Label18.Image = CType(resources.GetObject("Label18.Image"),System.Drawing.Image)
        Me.Label18.Location = New System.Drawing.Point(549, 21)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(60, 20)
        Me.Label18.TabIndex = 42
        Me.Label18.Text = "PO No."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label19.ForeColor = System.Drawing.SystemColors.Window
        Me.Label19.Image = CType(resources.GetObject("Label19.Image"),System.Drawing.Image)
        Me.Label19.Location = New System.Drawing.Point(549, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(60, 20)
        Me.Label19.TabIndex = 40
        Me.Label19.Text = "Acc No."
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label20.ForeColor = System.Drawing.SystemColors.Window
        Me.Label20.Image = CType(resources.GetObject("Label20.Image"),System.Drawing.Image)
        Me.Label20.Location = New System.Drawing.Point(8, 21)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(108, 20)
        Me.Label20.TabIndex = 34
        Me.Label20.Text = "Comp Contact:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label21.ForeColor = System.Drawing.SystemColors.Window
        Me.Label21.Image = CType(resources.GetObject("Label21.Image"),System.Drawing.Image)
        Me.Label21.Location = New System.Drawing.Point(8, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(108, 20)
        Me.Label21.TabIndex = 33
        Me.Label21.Text = "Comp / Cust:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = true
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"),System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = false
        '
        'TTRMA
        '
        Me.TTRMA.AutoPopDelay = 30000
        Me.TTRMA.InitialDelay = 500
        Me.TTRMA.ReshowDelay = 100
        '
        'TimerChkDate
        '
        Me.TimerChkDate.Interval = 1000
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = true
        '
        'FrmRMA
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.Controls.Add(Me.TcRMA)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FrmRMA"
        Me.ShowIcon = false
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "RMAs"
        Me.TTRMA.SetToolTip(Me, "Track Customer Returns")
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(false)
        Me.TcRMA.ResumeLayout(false)
        Me.TcpList.ResumeLayout(false)
        CType(Me.DtgRMAList,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox5.ResumeLayout(false)
        Me.TcpRMA.ResumeLayout(false)
        Me.TcpRMA.PerformLayout
        Me.PnlDescription.ResumeLayout(false)
        CType(Me.DtgDescription,System.ComponentModel.ISupportInitialize).EndInit
        Me.PnlCategory.ResumeLayout(false)
        Me.TcRMADetails.ResumeLayout(false)
        Me.TcpDetails.ResumeLayout(false)
        Me.TcpDetails.PerformLayout
        Me.GroupBox4.ResumeLayout(false)
        Me.TcpCustDetails.ResumeLayout(false)
        Me.TcpCustDetails.PerformLayout
        Me.TcpSuppDetails.ResumeLayout(false)
        Me.TcpSuppDetails.PerformLayout
        Me.ResumeLayout(false)

    End Sub
End Class

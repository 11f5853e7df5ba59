Partial Class FrmPO
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPO))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TcPO = New System.Windows.Forms.TabControl
        Me.TcpPOList = New System.Windows.Forms.TabPage
        Me.DtgPOList = New System.Windows.Forms.DataGridView
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.BtnPrnPOList = New System.Windows.Forms.Button
        Me.CmbBoxFilters = New System.Windows.Forms.ComboBox
        Me.BtnRefresh = New System.Windows.Forms.Button
        Me.TcpPO = New System.Windows.Forms.TabPage
        Me.BtnTextSpace = New System.Windows.Forms.Button
        Me.BtnFFText = New System.Windows.Forms.Button
        Me.BtnColourLegend = New System.Windows.Forms.Button
        Me.PnlDescription = New System.Windows.Forms.Panel
        Me.LblDoubleClickWarning = New System.Windows.Forms.Label
        Me.TxtSearchDescription = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.BtnCloseDescription = New System.Windows.Forms.Button
        Me.BtnDelItem = New System.Windows.Forms.Button
        Me.BtnItemInfo = New System.Windows.Forms.Button
        Me.BtnNewItem = New System.Windows.Forms.Button
        Me.DtgDescription = New System.Windows.Forms.DataGridView
        Me.PnlCategory = New System.Windows.Forms.Panel
        Me.BtnCloseCategory = New System.Windows.Forms.Button
        Me.TvCategories = New System.Windows.Forms.TreeView
        Me.DtgPODetails = New System.Windows.Forms.DataGridView
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.PnlPreInv = New System.Windows.Forms.Panel
        Me.DtgPrePO = New System.Windows.Forms.DataGridView
        Me.GrpBoxCredLim = New System.Windows.Forms.GroupBox
        Me.LblAccBal = New System.Windows.Forms.Label
        Me.LblAccountBalance = New System.Windows.Forms.Label
        Me.LblCredLim = New System.Windows.Forms.Label
        Me.LblTotals = New System.Windows.Forms.Label
        Me.LblCreditLimit = New System.Windows.Forms.Label
        Me.GrpBoxCost = New System.Windows.Forms.GroupBox
        Me.LblPOQtyRcv = New System.Windows.Forms.Label
        Me.LblPOQty = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TxtTotal = New System.Windows.Forms.TextBox
        Me.TxtVAT = New System.Windows.Forms.TextBox
        Me.TxtNetTotal = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.LblTaxName = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TcPODetails = New System.Windows.Forms.TabControl
        Me.TcpInvDetails = New System.Windows.Forms.TabPage
        Me.BtnCopyAddress = New System.Windows.Forms.Button
        Me.BtnSuppMap = New System.Windows.Forms.Button
        Me.LblInfo = New System.Windows.Forms.Label
        Me.BtnEmailSupp = New System.Windows.Forms.Button
        Me.BtnPrnPO = New System.Windows.Forms.Button
        Me.BtnLockPO = New System.Windows.Forms.Button
        Me.BtnDelPO = New System.Windows.Forms.Button
        Me.BtnCanSavPO = New System.Windows.Forms.Button
        Me.BtnSuppliers = New System.Windows.Forms.Button
        Me.BtnSavePO = New System.Windows.Forms.Button
        Me.TxtSuppPostCode = New System.Windows.Forms.TextBox
        Me.TxtSuppAddress = New System.Windows.Forms.TextBox
        Me.TxtSuppName = New System.Windows.Forms.TextBox
        Me.TxtSuppCompName = New System.Windows.Forms.TextBox
        Me.TxtSuppEmail = New System.Windows.Forms.TextBox
        Me.TxtSuppFax = New System.Windows.Forms.TextBox
        Me.TxtSuppTelephone = New System.Windows.Forms.TextBox
        Me.TxtPODate = New System.Windows.Forms.TextBox
        Me.TxtPONo = New System.Windows.Forms.TextBox
        Me.TxtSuppAccno = New System.Windows.Forms.TextBox
        Me.TxtSuppInvOrd = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ChkBoxPrinted = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.LblPostZip = New System.Windows.Forms.Label
        Me.ChkBoxReceived = New System.Windows.Forms.CheckBox
        Me.ChkBoxPaid = New System.Windows.Forms.CheckBox
        Me.BtnAccInfo = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TcpDelAdd = New System.Windows.Forms.TabPage
        Me.BtnCopyDelAddress = New System.Windows.Forms.Button
        Me.BtnCustDelMap = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtCustAccno = New System.Windows.Forms.TextBox
        Me.BtnCustAccInfo = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.BtnCustomers = New System.Windows.Forms.Button
        Me.BtnEmailDelCust = New System.Windows.Forms.Button
        Me.TxtCustDelEmail = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.TxtCustDelTelephone = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.TxtCustDelAddress = New System.Windows.Forms.TextBox
        Me.TxtCustDelPostCode = New System.Windows.Forms.TextBox
        Me.TxtCustDelName = New System.Windows.Forms.TextBox
        Me.TxtCustDelCompName = New System.Windows.Forms.TextBox
        Me.LblPostZip2 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TcpInvNotes = New System.Windows.Forms.TabPage
        Me.TxtPONotes = New System.Windows.Forms.TextBox
        Me.BtnDateTime = New System.Windows.Forms.Button
        Me.TcpSerials = New System.Windows.Forms.TabPage
        Me.BtnClearSerials = New System.Windows.Forms.Button
        Me.BtnSerialRange = New System.Windows.Forms.Button
        Me.BtnEntSerialNo = New System.Windows.Forms.Button
        Me.TxtEnterSerialNo = New System.Windows.Forms.TextBox
        Me.TxtSerials = New System.Windows.Forms.TextBox
        Me.TcpPayments = New System.Windows.Forms.TabPage
        Me.DTPPayRecDate = New System.Windows.Forms.DateTimePicker
        Me.BtnCopyAmount = New System.Windows.Forms.Button
        Me.LblAmountDue = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.TxtChequeNo = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.DtgPayments = New System.Windows.Forms.DataGridView
        Me.TxtAmountPaid = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.BtnRemovePayment = New System.Windows.Forms.Button
        Me.BtnEnterPayment = New System.Windows.Forms.Button
        Me.LstBoxPaymentMethods = New System.Windows.Forms.ListBox
        Me.TcpEmail = New System.Windows.Forms.TabPage
        Me.TxtBody = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.BtnSendEmail = New System.Windows.Forms.Button
        Me.TxtFromEmail = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.TxtSubject = New System.Windows.Forms.TextBox
        Me.LblSubject = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.BtnNewPO = New System.Windows.Forms.Button
        Me.PrnPOList = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.TimerCredLim = New System.Windows.Forms.Timer(Me.components)
        Me.TTPO = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.CmbBoxViewList = New System.Windows.Forms.ComboBox
        Me.TcPO.SuspendLayout()
        Me.TcpPOList.SuspendLayout()
        CType(Me.DtgPOList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.TcpPO.SuspendLayout()
        Me.PnlDescription.SuspendLayout()
        CType(Me.DtgDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlCategory.SuspendLayout()
        CType(Me.DtgPODetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.PnlPreInv.SuspendLayout()
        CType(Me.DtgPrePO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpBoxCredLim.SuspendLayout()
        Me.GrpBoxCost.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TcPODetails.SuspendLayout()
        Me.TcpInvDetails.SuspendLayout()
        Me.TcpDelAdd.SuspendLayout()
        Me.TcpInvNotes.SuspendLayout()
        Me.TcpSerials.SuspendLayout()
        Me.TcpPayments.SuspendLayout()
        CType(Me.DtgPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TcpEmail.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TcPO
        '
        Me.TcPO.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TcPO.Controls.Add(Me.TcpPOList)
        Me.TcPO.Controls.Add(Me.TcpPO)
        Me.TcPO.ItemSize = New System.Drawing.Size(42, 18)
        Me.TcPO.Location = New System.Drawing.Point(4, 33)
        Me.TcPO.Name = "TcPO"
        Me.TcPO.SelectedIndex = 0
        Me.TcPO.Size = New System.Drawing.Size(1009, 699)
        Me.TcPO.TabIndex = 7
        '
        'TcpPOList
        '
        Me.TcpPOList.BackColor = System.Drawing.SystemColors.Control
        Me.TcpPOList.Controls.Add(Me.DtgPOList)
        Me.TcpPOList.Controls.Add(Me.GroupBox5)
        Me.TcpPOList.Location = New System.Drawing.Point(4, 22)
        Me.TcpPOList.Name = "TcpPOList"
        Me.TcpPOList.Size = New System.Drawing.Size(1001, 673)
        Me.TcpPOList.TabIndex = 0
        Me.TcpPOList.Text = "List"
        '
        'DtgPOList
        '
        Me.DtgPOList.AllowUserToAddRows = False
        Me.DtgPOList.AllowUserToDeleteRows = False
        Me.DtgPOList.AllowUserToResizeColumns = False
        Me.DtgPOList.AllowUserToResizeRows = False
        Me.DtgPOList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgPOList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DtgPOList.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgPOList.DefaultCellStyle = DataGridViewCellStyle1
        Me.DtgPOList.Location = New System.Drawing.Point(3, 33)
        Me.DtgPOList.Name = "DtgPOList"
        Me.DtgPOList.ReadOnly = True
        Me.DtgPOList.RowHeadersVisible = False
        Me.DtgPOList.RowTemplate.Height = 20
        Me.DtgPOList.ShowEditingIcon = False
        Me.DtgPOList.Size = New System.Drawing.Size(995, 636)
        Me.DtgPOList.TabIndex = 4
        Me.TTPO.SetToolTip(Me.DtgPOList, "Double click to view PO")
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.CmbBoxViewList)
        Me.GroupBox5.Controls.Add(Me.BtnPrnPOList)
        Me.GroupBox5.Controls.Add(Me.CmbBoxFilters)
        Me.GroupBox5.Controls.Add(Me.BtnRefresh)
        Me.GroupBox5.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(992, 33)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        '
        'BtnPrnPOList
        '
        Me.BtnPrnPOList.Image = CType(resources.GetObject("BtnPrnPOList.Image"), System.Drawing.Image)
        Me.BtnPrnPOList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnPOList.Location = New System.Drawing.Point(107, 8)
        Me.BtnPrnPOList.Name = "BtnPrnPOList"
        Me.BtnPrnPOList.Size = New System.Drawing.Size(106, 23)
        Me.BtnPrnPOList.TabIndex = 9
        Me.BtnPrnPOList.Text = "Print Filtered List"
        Me.BtnPrnPOList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnPrnPOList.UseVisualStyleBackColor = True
        '
        'CmbBoxFilters
        '
        Me.CmbBoxFilters.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CmbBoxFilters.Items.AddRange(New Object() {"All POs", "Paid POs", "Todays POs", "PO number", "Paid and received", "Not paid POs", "By account number", "Paid but not posted", "Dates between A and B", "All POs on a set date"})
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
        'TcpPO
        '
        Me.TcpPO.BackColor = System.Drawing.SystemColors.Control
        Me.TcpPO.Controls.Add(Me.BtnTextSpace)
        Me.TcpPO.Controls.Add(Me.BtnFFText)
        Me.TcpPO.Controls.Add(Me.BtnColourLegend)
        Me.TcpPO.Controls.Add(Me.PnlDescription)
        Me.TcpPO.Controls.Add(Me.PnlCategory)
        Me.TcpPO.Controls.Add(Me.DtgPODetails)
        Me.TcpPO.Controls.Add(Me.GroupBox2)
        Me.TcpPO.Controls.Add(Me.TcPODetails)
        Me.TcpPO.Location = New System.Drawing.Point(4, 22)
        Me.TcpPO.Name = "TcpPO"
        Me.TcpPO.Size = New System.Drawing.Size(1001, 673)
        Me.TcpPO.TabIndex = 1
        Me.TcpPO.Text = "PO"
        '
        'BtnTextSpace
        '
        Me.BtnTextSpace.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnTextSpace.BackgroundImage = CType(resources.GetObject("BtnTextSpace.BackgroundImage"), System.Drawing.Image)
        Me.BtnTextSpace.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTextSpace.Location = New System.Drawing.Point(88, 571)
        Me.BtnTextSpace.Name = "BtnTextSpace"
        Me.BtnTextSpace.Size = New System.Drawing.Size(85, 19)
        Me.BtnTextSpace.TabIndex = 17
        Me.BtnTextSpace.Text = "Blank Line"
        Me.TTPO.SetToolTip(Me.BtnTextSpace, "Click Here:-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To add blank line to the bottom of this purchase order.")
        Me.BtnTextSpace.UseVisualStyleBackColor = True
        Me.BtnTextSpace.Visible = False
        '
        'BtnFFText
        '
        Me.BtnFFText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnFFText.BackgroundImage = CType(resources.GetObject("BtnFFText.BackgroundImage"), System.Drawing.Image)
        Me.BtnFFText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFFText.Location = New System.Drawing.Point(172, 571)
        Me.BtnFFText.Name = "BtnFFText"
        Me.BtnFFText.Size = New System.Drawing.Size(85, 19)
        Me.BtnFFText.TabIndex = 16
        Me.BtnFFText.Text = "Free Form Text"
        Me.TTPO.SetToolTip(Me.BtnFFText, "Click Here:-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To add 'Free Form Text' to the bottom of this purchase order.")
        Me.BtnFFText.UseVisualStyleBackColor = True
        Me.BtnFFText.Visible = False
        '
        'BtnColourLegend
        '
        Me.BtnColourLegend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnColourLegend.BackgroundImage = CType(resources.GetObject("BtnColourLegend.BackgroundImage"), System.Drawing.Image)
        Me.BtnColourLegend.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnColourLegend.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnColourLegend.Location = New System.Drawing.Point(4, 571)
        Me.BtnColourLegend.Name = "BtnColourLegend"
        Me.BtnColourLegend.Size = New System.Drawing.Size(85, 19)
        Me.BtnColourLegend.TabIndex = 15
        Me.BtnColourLegend.Text = "Colour Guide"
        Me.TTPO.SetToolTip(Me.BtnColourLegend, "Click Here:-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For item description line colo" & _
                "ur guide.")
        Me.BtnColourLegend.UseVisualStyleBackColor = True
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
        Me.PnlDescription.Size = New System.Drawing.Size(503, 157)
        Me.PnlDescription.TabIndex = 9
        Me.PnlDescription.Visible = False
        '
        'LblDoubleClickWarning
        '
        Me.LblDoubleClickWarning.AutoSize = True
        Me.LblDoubleClickWarning.ForeColor = System.Drawing.Color.Red
        Me.LblDoubleClickWarning.Location = New System.Drawing.Point(360, 4)
        Me.LblDoubleClickWarning.Name = "LblDoubleClickWarning"
        Me.LblDoubleClickWarning.Size = New System.Drawing.Size(134, 13)
        Me.LblDoubleClickWarning.TabIndex = 13
        Me.LblDoubleClickWarning.Text = "Double click on item below"
        '
        'TxtSearchDescription
        '
        Me.TxtSearchDescription.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtSearchDescription.Location = New System.Drawing.Point(157, 0)
        Me.TxtSearchDescription.Name = "TxtSearchDescription"
        Me.TxtSearchDescription.Size = New System.Drawing.Size(192, 20)
        Me.TxtSearchDescription.TabIndex = 12
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(3, 4)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(149, 13)
        Me.Label45.TabIndex = 11
        Me.Label45.Text = "Manually search for item:"
        '
        'BtnCloseDescription
        '
        Me.BtnCloseDescription.Location = New System.Drawing.Point(425, 131)
        Me.BtnCloseDescription.Name = "BtnCloseDescription"
        Me.BtnCloseDescription.Size = New System.Drawing.Size(75, 23)
        Me.BtnCloseDescription.TabIndex = 8
        Me.BtnCloseDescription.Text = "&Close"
        Me.BtnCloseDescription.UseVisualStyleBackColor = True
        '
        'BtnDelItem
        '
        Me.BtnDelItem.Location = New System.Drawing.Point(76, 131)
        Me.BtnDelItem.Name = "BtnDelItem"
        Me.BtnDelItem.Size = New System.Drawing.Size(75, 23)
        Me.BtnDelItem.TabIndex = 7
        Me.BtnDelItem.Text = "&Delete Item"
        Me.BtnDelItem.UseVisualStyleBackColor = True
        '
        'BtnItemInfo
        '
        Me.BtnItemInfo.Location = New System.Drawing.Point(213, 131)
        Me.BtnItemInfo.Name = "BtnItemInfo"
        Me.BtnItemInfo.Size = New System.Drawing.Size(75, 23)
        Me.BtnItemInfo.TabIndex = 6
        Me.BtnItemInfo.Text = "&Item Info"
        Me.BtnItemInfo.UseVisualStyleBackColor = True
        '
        'BtnNewItem
        '
        Me.BtnNewItem.Location = New System.Drawing.Point(1, 131)
        Me.BtnNewItem.Name = "BtnNewItem"
        Me.BtnNewItem.Size = New System.Drawing.Size(75, 23)
        Me.BtnNewItem.TabIndex = 5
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
        Me.DtgDescription.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtgDescription.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgDescription.DefaultCellStyle = DataGridViewCellStyle6
        Me.DtgDescription.Location = New System.Drawing.Point(1, 21)
        Me.DtgDescription.Name = "DtgDescription"
        Me.DtgDescription.RowHeadersVisible = False
        Me.DtgDescription.RowTemplate.Height = 18
        Me.DtgDescription.ShowCellToolTips = False
        Me.DtgDescription.Size = New System.Drawing.Size(499, 109)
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
        Me.BtnCloseCategory.TabIndex = 2
        Me.BtnCloseCategory.Text = "&Close"
        Me.BtnCloseCategory.UseVisualStyleBackColor = True
        '
        'TvCategories
        '
        Me.TvCategories.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TvCategories.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TvCategories.Location = New System.Drawing.Point(1, 1)
        Me.TvCategories.Name = "TvCategories"
        Me.TvCategories.Size = New System.Drawing.Size(266, 110)
        Me.TvCategories.TabIndex = 0
        '
        'DtgPODetails
        '
        Me.DtgPODetails.AllowUserToResizeColumns = False
        Me.DtgPODetails.AllowUserToResizeRows = False
        Me.DtgPODetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgPODetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtgPODetails.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgPODetails.DefaultCellStyle = DataGridViewCellStyle7
        Me.DtgPODetails.Location = New System.Drawing.Point(1, 152)
        Me.DtgPODetails.Name = "DtgPODetails"
        Me.DtgPODetails.RowTemplate.Height = 18
        Me.DtgPODetails.Size = New System.Drawing.Size(999, 416)
        Me.DtgPODetails.TabIndex = 4
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.PnlPreInv)
        Me.GroupBox2.Controls.Add(Me.GrpBoxCost)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 586)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(999, 84)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'PnlPreInv
        '
        Me.PnlPreInv.Controls.Add(Me.DtgPrePO)
        Me.PnlPreInv.Controls.Add(Me.GrpBoxCredLim)
        Me.PnlPreInv.Location = New System.Drawing.Point(5, 9)
        Me.PnlPreInv.Name = "PnlPreInv"
        Me.PnlPreInv.Size = New System.Drawing.Size(387, 73)
        Me.PnlPreInv.TabIndex = 13
        '
        'DtgPrePO
        '
        Me.DtgPrePO.AllowUserToAddRows = False
        Me.DtgPrePO.AllowUserToDeleteRows = False
        Me.DtgPrePO.AllowUserToResizeColumns = False
        Me.DtgPrePO.AllowUserToResizeRows = False
        Me.DtgPrePO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgPrePO.DefaultCellStyle = DataGridViewCellStyle8
        Me.DtgPrePO.Location = New System.Drawing.Point(1, 2)
        Me.DtgPrePO.Name = "DtgPrePO"
        Me.DtgPrePO.RowHeadersVisible = False
        Me.DtgPrePO.Size = New System.Drawing.Size(256, 68)
        Me.DtgPrePO.TabIndex = 14
        Me.TTPO.SetToolTip(Me.DtgPrePO, "Press the small 'T' button to the right side" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of this box to view your previous " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "purchase orders and totals.")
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
        Me.GrpBoxCredLim.Size = New System.Drawing.Size(125, 76)
        Me.GrpBoxCredLim.TabIndex = 12
        Me.GrpBoxCredLim.TabStop = False
        '
        'LblAccBal
        '
        Me.LblAccBal.AutoSize = True
        Me.LblAccBal.Location = New System.Drawing.Point(59, 51)
        Me.LblAccBal.Name = "LblAccBal"
        Me.LblAccBal.Size = New System.Drawing.Size(13, 13)
        Me.LblAccBal.TabIndex = 56
        Me.LblAccBal.Text = "0"
        '
        'LblAccountBalance
        '
        Me.LblAccountBalance.AutoSize = True
        Me.LblAccountBalance.Location = New System.Drawing.Point(1, 51)
        Me.LblAccountBalance.Name = "LblAccountBalance"
        Me.LblAccountBalance.Size = New System.Drawing.Size(49, 13)
        Me.LblAccountBalance.TabIndex = 52
        Me.LblAccountBalance.Text = "Balance:"
        '
        'LblCredLim
        '
        Me.LblCredLim.AutoSize = True
        Me.LblCredLim.Location = New System.Drawing.Point(59, 34)
        Me.LblCredLim.Name = "LblCredLim"
        Me.LblCredLim.Size = New System.Drawing.Size(13, 13)
        Me.LblCredLim.TabIndex = 55
        Me.LblCredLim.Text = "0"
        '
        'LblTotals
        '
        Me.LblTotals.AutoSize = True
        Me.LblTotals.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotals.Location = New System.Drawing.Point(16, 11)
        Me.LblTotals.Name = "LblTotals"
        Me.LblTotals.Size = New System.Drawing.Size(97, 13)
        Me.LblTotals.TabIndex = 54
        Me.LblTotals.Text = "Account Totals:"
        '
        'LblCreditLimit
        '
        Me.LblCreditLimit.AutoSize = True
        Me.LblCreditLimit.Location = New System.Drawing.Point(1, 34)
        Me.LblCreditLimit.Name = "LblCreditLimit"
        Me.LblCreditLimit.Size = New System.Drawing.Size(61, 13)
        Me.LblCreditLimit.TabIndex = 53
        Me.LblCreditLimit.Text = "Credit Limit:"
        '
        'GrpBoxCost
        '
        Me.GrpBoxCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpBoxCost.Controls.Add(Me.LblPOQtyRcv)
        Me.GrpBoxCost.Controls.Add(Me.LblPOQty)
        Me.GrpBoxCost.Controls.Add(Me.Label13)
        Me.GrpBoxCost.Controls.Add(Me.Label14)
        Me.GrpBoxCost.Controls.Add(Me.Label18)
        Me.GrpBoxCost.Location = New System.Drawing.Point(649, 7)
        Me.GrpBoxCost.Name = "GrpBoxCost"
        Me.GrpBoxCost.Size = New System.Drawing.Size(157, 72)
        Me.GrpBoxCost.TabIndex = 12
        Me.GrpBoxCost.TabStop = False
        Me.GrpBoxCost.Text = "PO Items"
        '
        'LblPOQtyRcv
        '
        Me.LblPOQtyRcv.AutoSize = True
        Me.LblPOQtyRcv.Location = New System.Drawing.Point(103, 51)
        Me.LblPOQtyRcv.Name = "LblPOQtyRcv"
        Me.LblPOQtyRcv.Size = New System.Drawing.Size(13, 13)
        Me.LblPOQtyRcv.TabIndex = 24
        Me.LblPOQtyRcv.Text = "0"
        '
        'LblPOQty
        '
        Me.LblPOQty.AutoSize = True
        Me.LblPOQty.Location = New System.Drawing.Point(103, 31)
        Me.LblPOQty.Name = "LblPOQty"
        Me.LblPOQty.Size = New System.Drawing.Size(13, 13)
        Me.LblPOQty.TabIndex = 23
        Me.LblPOQty.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 13)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "Quantity Totals:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 31)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(79, 13)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "Quantity count:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 51)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(93, 13)
        Me.Label18.TabIndex = 20
        Me.Label18.Text = "Quantity received:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.TxtTotal)
        Me.GroupBox3.Controls.Add(Me.TxtVAT)
        Me.GroupBox3.Controls.Add(Me.TxtNetTotal)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.LblTaxName)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Location = New System.Drawing.Point(810, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(184, 72)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Total Cost Price"
        '
        'TxtTotal
        '
        Me.TxtTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtTotal.Location = New System.Drawing.Point(106, 49)
        Me.TxtTotal.Multiline = True
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(72, 17)
        Me.TxtTotal.TabIndex = 7
        '
        'TxtVAT
        '
        Me.TxtVAT.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtVAT.Location = New System.Drawing.Point(106, 31)
        Me.TxtVAT.Multiline = True
        Me.TxtVAT.Name = "TxtVAT"
        Me.TxtVAT.ReadOnly = True
        Me.TxtVAT.Size = New System.Drawing.Size(72, 17)
        Me.TxtVAT.TabIndex = 6
        '
        'TxtNetTotal
        '
        Me.TxtNetTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtNetTotal.Location = New System.Drawing.Point(106, 13)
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
        Me.Label17.Location = New System.Drawing.Point(6, 13)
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
        Me.LblTaxName.Location = New System.Drawing.Point(6, 31)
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
        Me.Label15.Location = New System.Drawing.Point(6, 49)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 17)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Total:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TcPODetails
        '
        Me.TcPODetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TcPODetails.Controls.Add(Me.TcpInvDetails)
        Me.TcPODetails.Controls.Add(Me.TcpDelAdd)
        Me.TcPODetails.Controls.Add(Me.TcpInvNotes)
        Me.TcPODetails.Controls.Add(Me.TcpSerials)
        Me.TcPODetails.Controls.Add(Me.TcpPayments)
        Me.TcPODetails.Controls.Add(Me.TcpEmail)
        Me.TcPODetails.Location = New System.Drawing.Point(0, 0)
        Me.TcPODetails.Name = "TcPODetails"
        Me.TcPODetails.SelectedIndex = 0
        Me.TcPODetails.Size = New System.Drawing.Size(1003, 152)
        Me.TcPODetails.TabIndex = 0
        '
        'TcpInvDetails
        '
        Me.TcpInvDetails.BackColor = System.Drawing.SystemColors.Control
        Me.TcpInvDetails.Controls.Add(Me.BtnCopyAddress)
        Me.TcpInvDetails.Controls.Add(Me.BtnSuppMap)
        Me.TcpInvDetails.Controls.Add(Me.LblInfo)
        Me.TcpInvDetails.Controls.Add(Me.BtnEmailSupp)
        Me.TcpInvDetails.Controls.Add(Me.BtnPrnPO)
        Me.TcpInvDetails.Controls.Add(Me.BtnLockPO)
        Me.TcpInvDetails.Controls.Add(Me.BtnDelPO)
        Me.TcpInvDetails.Controls.Add(Me.BtnCanSavPO)
        Me.TcpInvDetails.Controls.Add(Me.BtnSuppliers)
        Me.TcpInvDetails.Controls.Add(Me.BtnSavePO)
        Me.TcpInvDetails.Controls.Add(Me.TxtSuppPostCode)
        Me.TcpInvDetails.Controls.Add(Me.TxtSuppAddress)
        Me.TcpInvDetails.Controls.Add(Me.TxtSuppName)
        Me.TcpInvDetails.Controls.Add(Me.TxtSuppCompName)
        Me.TcpInvDetails.Controls.Add(Me.TxtSuppEmail)
        Me.TcpInvDetails.Controls.Add(Me.TxtSuppFax)
        Me.TcpInvDetails.Controls.Add(Me.TxtSuppTelephone)
        Me.TcpInvDetails.Controls.Add(Me.TxtPODate)
        Me.TcpInvDetails.Controls.Add(Me.TxtPONo)
        Me.TcpInvDetails.Controls.Add(Me.TxtSuppAccno)
        Me.TcpInvDetails.Controls.Add(Me.TxtSuppInvOrd)
        Me.TcpInvDetails.Controls.Add(Me.Label4)
        Me.TcpInvDetails.Controls.Add(Me.ChkBoxPrinted)
        Me.TcpInvDetails.Controls.Add(Me.Label3)
        Me.TcpInvDetails.Controls.Add(Me.LblPostZip)
        Me.TcpInvDetails.Controls.Add(Me.ChkBoxReceived)
        Me.TcpInvDetails.Controls.Add(Me.ChkBoxPaid)
        Me.TcpInvDetails.Controls.Add(Me.BtnAccInfo)
        Me.TcpInvDetails.Controls.Add(Me.Label10)
        Me.TcpInvDetails.Controls.Add(Me.Label9)
        Me.TcpInvDetails.Controls.Add(Me.Label8)
        Me.TcpInvDetails.Controls.Add(Me.Label7)
        Me.TcpInvDetails.Controls.Add(Me.Label6)
        Me.TcpInvDetails.Controls.Add(Me.Label5)
        Me.TcpInvDetails.Controls.Add(Me.Label2)
        Me.TcpInvDetails.Controls.Add(Me.Label1)
        Me.TcpInvDetails.Location = New System.Drawing.Point(4, 22)
        Me.TcpInvDetails.Name = "TcpInvDetails"
        Me.TcpInvDetails.Size = New System.Drawing.Size(995, 126)
        Me.TcpInvDetails.TabIndex = 0
        Me.TcpInvDetails.Text = "Details"
        '
        'BtnCopyAddress
        '
        Me.BtnCopyAddress.Enabled = False
        Me.BtnCopyAddress.Image = CType(resources.GetObject("BtnCopyAddress.Image"), System.Drawing.Image)
        Me.BtnCopyAddress.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCopyAddress.Location = New System.Drawing.Point(193, 104)
        Me.BtnCopyAddress.Name = "BtnCopyAddress"
        Me.BtnCopyAddress.Size = New System.Drawing.Size(22, 22)
        Me.BtnCopyAddress.TabIndex = 86
        Me.TTPO.SetToolTip(Me.BtnCopyAddress, "Copy names and address details to the clipboard")
        Me.BtnCopyAddress.UseVisualStyleBackColor = True
        '
        'BtnSuppMap
        '
        Me.BtnSuppMap.Enabled = False
        Me.BtnSuppMap.Image = CType(resources.GetObject("BtnSuppMap.Image"), System.Drawing.Image)
        Me.BtnSuppMap.Location = New System.Drawing.Point(172, 104)
        Me.BtnSuppMap.Name = "BtnSuppMap"
        Me.BtnSuppMap.Size = New System.Drawing.Size(22, 22)
        Me.BtnSuppMap.TabIndex = 83
        Me.TTPO.SetToolTip(Me.BtnSuppMap, "Get directions using Google maps")
        Me.BtnSuppMap.UseVisualStyleBackColor = True
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.Location = New System.Drawing.Point(538, 22)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(136, 20)
        Me.LblInfo.TabIndex = 34
        Me.LblInfo.Text = "Information Box"
        '
        'BtnEmailSupp
        '
        Me.BtnEmailSupp.Enabled = False
        Me.BtnEmailSupp.Image = CType(resources.GetObject("BtnEmailSupp.Image"), System.Drawing.Image)
        Me.BtnEmailSupp.Location = New System.Drawing.Point(490, 104)
        Me.BtnEmailSupp.Name = "BtnEmailSupp"
        Me.BtnEmailSupp.Size = New System.Drawing.Size(22, 22)
        Me.BtnEmailSupp.TabIndex = 44
        Me.TTPO.SetToolTip(Me.BtnEmailSupp, "Email purchase order to supplier/vendor")
        '
        'BtnPrnPO
        '
        Me.BtnPrnPO.Enabled = False
        Me.BtnPrnPO.Image = CType(resources.GetObject("BtnPrnPO.Image"), System.Drawing.Image)
        Me.BtnPrnPO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnPO.Location = New System.Drawing.Point(37, 82)
        Me.BtnPrnPO.Name = "BtnPrnPO"
        Me.BtnPrnPO.Size = New System.Drawing.Size(23, 23)
        Me.BtnPrnPO.TabIndex = 5
        Me.TTPO.SetToolTip(Me.BtnPrnPO, "Print po")
        Me.BtnPrnPO.UseVisualStyleBackColor = True
        '
        'BtnLockPO
        '
        Me.BtnLockPO.Enabled = False
        Me.BtnLockPO.Image = CType(resources.GetObject("BtnLockPO.Image"), System.Drawing.Image)
        Me.BtnLockPO.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnLockPO.Location = New System.Drawing.Point(81, 60)
        Me.BtnLockPO.Name = "BtnLockPO"
        Me.BtnLockPO.Size = New System.Drawing.Size(23, 23)
        Me.BtnLockPO.TabIndex = 3
        Me.TTPO.SetToolTip(Me.BtnLockPO, "Lock PO - You have received all of the items")
        Me.BtnLockPO.UseVisualStyleBackColor = True
        '
        'BtnDelPO
        '
        Me.BtnDelPO.Enabled = False
        Me.BtnDelPO.Image = CType(resources.GetObject("BtnDelPO.Image"), System.Drawing.Image)
        Me.BtnDelPO.Location = New System.Drawing.Point(15, 82)
        Me.BtnDelPO.Name = "BtnDelPO"
        Me.BtnDelPO.Size = New System.Drawing.Size(23, 23)
        Me.BtnDelPO.TabIndex = 4
        Me.TTPO.SetToolTip(Me.BtnDelPO, "Delete po")
        Me.BtnDelPO.UseVisualStyleBackColor = True
        '
        'BtnCanSavPO
        '
        Me.BtnCanSavPO.Enabled = False
        Me.BtnCanSavPO.Image = CType(resources.GetObject("BtnCanSavPO.Image"), System.Drawing.Image)
        Me.BtnCanSavPO.Location = New System.Drawing.Point(59, 60)
        Me.BtnCanSavPO.Name = "BtnCanSavPO"
        Me.BtnCanSavPO.Size = New System.Drawing.Size(23, 23)
        Me.BtnCanSavPO.TabIndex = 2
        Me.TTPO.SetToolTip(Me.BtnCanSavPO, "Cancel Edit/New po")
        Me.BtnCanSavPO.UseVisualStyleBackColor = True
        '
        'BtnSuppliers
        '
        Me.BtnSuppliers.Enabled = False
        Me.BtnSuppliers.Image = CType(resources.GetObject("BtnSuppliers.Image"), System.Drawing.Image)
        Me.BtnSuppliers.Location = New System.Drawing.Point(15, 60)
        Me.BtnSuppliers.Name = "BtnSuppliers"
        Me.BtnSuppliers.Size = New System.Drawing.Size(23, 23)
        Me.BtnSuppliers.TabIndex = 0
        Me.TTPO.SetToolTip(Me.BtnSuppliers, "Pick or Create a supplier/vendor")
        Me.BtnSuppliers.UseVisualStyleBackColor = True
        '
        'BtnSavePO
        '
        Me.BtnSavePO.Enabled = False
        Me.BtnSavePO.Image = CType(resources.GetObject("BtnSavePO.Image"), System.Drawing.Image)
        Me.BtnSavePO.Location = New System.Drawing.Point(37, 60)
        Me.BtnSavePO.Name = "BtnSavePO"
        Me.BtnSavePO.Size = New System.Drawing.Size(23, 23)
        Me.BtnSavePO.TabIndex = 1
        Me.TTPO.SetToolTip(Me.BtnSavePO, "Save or Update this po")
        Me.BtnSavePO.UseVisualStyleBackColor = True
        '
        'TxtSuppPostCode
        '
        Me.TxtSuppPostCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtSuppPostCode.Location = New System.Drawing.Point(112, 105)
        Me.TxtSuppPostCode.Name = "TxtSuppPostCode"
        Me.TxtSuppPostCode.ReadOnly = True
        Me.TxtSuppPostCode.Size = New System.Drawing.Size(60, 20)
        Me.TxtSuppPostCode.TabIndex = 7
        '
        'TxtSuppAddress
        '
        Me.TxtSuppAddress.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtSuppAddress.Location = New System.Drawing.Point(112, 42)
        Me.TxtSuppAddress.Multiline = True
        Me.TxtSuppAddress.Name = "TxtSuppAddress"
        Me.TxtSuppAddress.ReadOnly = True
        Me.TxtSuppAddress.Size = New System.Drawing.Size(176, 62)
        Me.TxtSuppAddress.TabIndex = 4
        '
        'TxtSuppName
        '
        Me.TxtSuppName.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtSuppName.Location = New System.Drawing.Point(112, 21)
        Me.TxtSuppName.Name = "TxtSuppName"
        Me.TxtSuppName.ReadOnly = True
        Me.TxtSuppName.Size = New System.Drawing.Size(176, 20)
        Me.TxtSuppName.TabIndex = 3
        '
        'TxtSuppCompName
        '
        Me.TxtSuppCompName.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtSuppCompName.Location = New System.Drawing.Point(112, 0)
        Me.TxtSuppCompName.Name = "TxtSuppCompName"
        Me.TxtSuppCompName.ReadOnly = True
        Me.TxtSuppCompName.Size = New System.Drawing.Size(176, 20)
        Me.TxtSuppCompName.TabIndex = 0
        '
        'TxtSuppEmail
        '
        Me.TxtSuppEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtSuppEmail.Location = New System.Drawing.Point(376, 105)
        Me.TxtSuppEmail.Name = "TxtSuppEmail"
        Me.TxtSuppEmail.ReadOnly = True
        Me.TxtSuppEmail.Size = New System.Drawing.Size(114, 20)
        Me.TxtSuppEmail.TabIndex = 19
        '
        'TxtSuppFax
        '
        Me.TxtSuppFax.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtSuppFax.Location = New System.Drawing.Point(376, 84)
        Me.TxtSuppFax.Name = "TxtSuppFax"
        Me.TxtSuppFax.ReadOnly = True
        Me.TxtSuppFax.Size = New System.Drawing.Size(135, 20)
        Me.TxtSuppFax.TabIndex = 17
        '
        'TxtSuppTelephone
        '
        Me.TxtSuppTelephone.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtSuppTelephone.Location = New System.Drawing.Point(376, 63)
        Me.TxtSuppTelephone.Name = "TxtSuppTelephone"
        Me.TxtSuppTelephone.ReadOnly = True
        Me.TxtSuppTelephone.Size = New System.Drawing.Size(135, 20)
        Me.TxtSuppTelephone.TabIndex = 15
        '
        'TxtPODate
        '
        Me.TxtPODate.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtPODate.Location = New System.Drawing.Point(376, 42)
        Me.TxtPODate.Name = "TxtPODate"
        Me.TxtPODate.ReadOnly = True
        Me.TxtPODate.Size = New System.Drawing.Size(75, 20)
        Me.TxtPODate.TabIndex = 13
        '
        'TxtPONo
        '
        Me.TxtPONo.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtPONo.Location = New System.Drawing.Point(376, 21)
        Me.TxtPONo.Name = "TxtPONo"
        Me.TxtPONo.ReadOnly = True
        Me.TxtPONo.Size = New System.Drawing.Size(75, 20)
        Me.TxtPONo.TabIndex = 11
        '
        'TxtSuppAccno
        '
        Me.TxtSuppAccno.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtSuppAccno.Location = New System.Drawing.Point(376, 0)
        Me.TxtSuppAccno.Name = "TxtSuppAccno"
        Me.TxtSuppAccno.ReadOnly = True
        Me.TxtSuppAccno.Size = New System.Drawing.Size(54, 20)
        Me.TxtSuppAccno.TabIndex = 9
        '
        'TxtSuppInvOrd
        '
        Me.TxtSuppInvOrd.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtSuppInvOrd.Location = New System.Drawing.Point(621, 0)
        Me.TxtSuppInvOrd.MaxLength = 18
        Me.TxtSuppInvOrd.Name = "TxtSuppInvOrd"
        Me.TxtSuppInvOrd.ReadOnly = True
        Me.TxtSuppInvOrd.Size = New System.Drawing.Size(68, 20)
        Me.TxtSuppInvOrd.TabIndex = 36
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label4.ForeColor = System.Drawing.SystemColors.Window
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.Location = New System.Drawing.Point(541, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 20)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Supp Inv/Ord:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkBoxPrinted
        '
        Me.ChkBoxPrinted.Enabled = False
        Me.ChkBoxPrinted.Location = New System.Drawing.Point(455, 4)
        Me.ChkBoxPrinted.Name = "ChkBoxPrinted"
        Me.ChkBoxPrinted.Size = New System.Drawing.Size(64, 15)
        Me.ChkBoxPrinted.TabIndex = 31
        Me.ChkBoxPrinted.Text = "Printed"
        Me.ChkBoxPrinted.UseVisualStyleBackColor = True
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
        Me.Label3.Text = "Address:"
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
        'ChkBoxReceived
        '
        Me.ChkBoxReceived.Enabled = False
        Me.ChkBoxReceived.Location = New System.Drawing.Point(455, 24)
        Me.ChkBoxReceived.Name = "ChkBoxReceived"
        Me.ChkBoxReceived.Size = New System.Drawing.Size(75, 15)
        Me.ChkBoxReceived.TabIndex = 23
        Me.ChkBoxReceived.Text = "Received"
        '
        'ChkBoxPaid
        '
        Me.ChkBoxPaid.Enabled = False
        Me.ChkBoxPaid.Location = New System.Drawing.Point(455, 44)
        Me.ChkBoxPaid.Name = "ChkBoxPaid"
        Me.ChkBoxPaid.Size = New System.Drawing.Size(80, 15)
        Me.ChkBoxPaid.TabIndex = 21
        Me.ChkBoxPaid.Text = "Not Paid"
        Me.ChkBoxPaid.ThreeState = True
        '
        'BtnAccInfo
        '
        Me.BtnAccInfo.Enabled = False
        Me.BtnAccInfo.Image = CType(resources.GetObject("BtnAccInfo.Image"), System.Drawing.Image)
        Me.BtnAccInfo.Location = New System.Drawing.Point(430, -1)
        Me.BtnAccInfo.Name = "BtnAccInfo"
        Me.BtnAccInfo.Size = New System.Drawing.Size(22, 22)
        Me.BtnAccInfo.TabIndex = 20
        Me.TTPO.SetToolTip(Me.BtnAccInfo, "View Supplier Information")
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
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label7.ForeColor = System.Drawing.SystemColors.Window
        Me.Label7.Image = CType(resources.GetObject("Label7.Image"), System.Drawing.Image)
        Me.Label7.Location = New System.Drawing.Point(320, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 20)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "PO Date:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.Label6.Text = "PO No."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.Label2.Text = "Contact:"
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
        Me.Label1.Text = "Supplier:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TcpDelAdd
        '
        Me.TcpDelAdd.BackColor = System.Drawing.SystemColors.Control
        Me.TcpDelAdd.Controls.Add(Me.BtnCopyDelAddress)
        Me.TcpDelAdd.Controls.Add(Me.BtnCustDelMap)
        Me.TcpDelAdd.Controls.Add(Me.Label16)
        Me.TcpDelAdd.Controls.Add(Me.TxtCustAccno)
        Me.TcpDelAdd.Controls.Add(Me.BtnCustAccInfo)
        Me.TcpDelAdd.Controls.Add(Me.Label12)
        Me.TcpDelAdd.Controls.Add(Me.BtnCustomers)
        Me.TcpDelAdd.Controls.Add(Me.BtnEmailDelCust)
        Me.TcpDelAdd.Controls.Add(Me.TxtCustDelEmail)
        Me.TcpDelAdd.Controls.Add(Me.Label36)
        Me.TcpDelAdd.Controls.Add(Me.TxtCustDelTelephone)
        Me.TcpDelAdd.Controls.Add(Me.Label37)
        Me.TcpDelAdd.Controls.Add(Me.TxtCustDelAddress)
        Me.TcpDelAdd.Controls.Add(Me.TxtCustDelPostCode)
        Me.TcpDelAdd.Controls.Add(Me.TxtCustDelName)
        Me.TcpDelAdd.Controls.Add(Me.TxtCustDelCompName)
        Me.TcpDelAdd.Controls.Add(Me.LblPostZip2)
        Me.TcpDelAdd.Controls.Add(Me.Label11)
        Me.TcpDelAdd.Controls.Add(Me.Label19)
        Me.TcpDelAdd.Controls.Add(Me.Label20)
        Me.TcpDelAdd.Location = New System.Drawing.Point(4, 22)
        Me.TcpDelAdd.Name = "TcpDelAdd"
        Me.TcpDelAdd.Size = New System.Drawing.Size(995, 126)
        Me.TcpDelAdd.TabIndex = 4
        Me.TcpDelAdd.Text = "Delivery Address"
        '
        'BtnCopyDelAddress
        '
        Me.BtnCopyDelAddress.Image = CType(resources.GetObject("BtnCopyDelAddress.Image"), System.Drawing.Image)
        Me.BtnCopyDelAddress.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCopyDelAddress.Location = New System.Drawing.Point(193, 104)
        Me.BtnCopyDelAddress.Name = "BtnCopyDelAddress"
        Me.BtnCopyDelAddress.Size = New System.Drawing.Size(22, 22)
        Me.BtnCopyDelAddress.TabIndex = 87
        Me.TTPO.SetToolTip(Me.BtnCopyDelAddress, "Copy names and address details to the clipboard")
        Me.BtnCopyDelAddress.UseVisualStyleBackColor = True
        '
        'BtnCustDelMap
        '
        Me.BtnCustDelMap.Image = CType(resources.GetObject("BtnCustDelMap.Image"), System.Drawing.Image)
        Me.BtnCustDelMap.Location = New System.Drawing.Point(172, 104)
        Me.BtnCustDelMap.Name = "BtnCustDelMap"
        Me.BtnCustDelMap.Size = New System.Drawing.Size(22, 22)
        Me.BtnCustDelMap.TabIndex = 86
        Me.TTPO.SetToolTip(Me.BtnCustDelMap, "Get directions using Google Maps")
        Me.BtnCustDelMap.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(318, 67)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(248, 52)
        Me.Label16.TabIndex = 62
        Me.Label16.Text = resources.GetString("Label16.Text")
        '
        'TxtCustAccno
        '
        Me.TxtCustAccno.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtCustAccno.Location = New System.Drawing.Point(376, 0)
        Me.TxtCustAccno.Name = "TxtCustAccno"
        Me.TxtCustAccno.ReadOnly = True
        Me.TxtCustAccno.Size = New System.Drawing.Size(54, 20)
        Me.TxtCustAccno.TabIndex = 60
        '
        'BtnCustAccInfo
        '
        Me.BtnCustAccInfo.Image = CType(resources.GetObject("BtnCustAccInfo.Image"), System.Drawing.Image)
        Me.BtnCustAccInfo.Location = New System.Drawing.Point(430, -1)
        Me.BtnCustAccInfo.Name = "BtnCustAccInfo"
        Me.BtnCustAccInfo.Size = New System.Drawing.Size(22, 22)
        Me.BtnCustAccInfo.TabIndex = 61
        Me.TTPO.SetToolTip(Me.BtnCustAccInfo, "View Supplier Information")
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label12.ForeColor = System.Drawing.SystemColors.Window
        Me.Label12.Image = CType(resources.GetObject("Label12.Image"), System.Drawing.Image)
        Me.Label12.Location = New System.Drawing.Point(320, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 20)
        Me.Label12.TabIndex = 59
        Me.Label12.Text = "Acc No."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnCustomers
        '
        Me.BtnCustomers.BackColor = System.Drawing.SystemColors.Control
        Me.BtnCustomers.Image = CType(resources.GetObject("BtnCustomers.Image"), System.Drawing.Image)
        Me.BtnCustomers.Location = New System.Drawing.Point(15, 60)
        Me.BtnCustomers.Name = "BtnCustomers"
        Me.BtnCustomers.Size = New System.Drawing.Size(23, 23)
        Me.BtnCustomers.TabIndex = 58
        Me.BtnCustomers.UseVisualStyleBackColor = True
        '
        'BtnEmailDelCust
        '
        Me.BtnEmailDelCust.Image = CType(resources.GetObject("BtnEmailDelCust.Image"), System.Drawing.Image)
        Me.BtnEmailDelCust.Location = New System.Drawing.Point(490, 41)
        Me.BtnEmailDelCust.Name = "BtnEmailDelCust"
        Me.BtnEmailDelCust.Size = New System.Drawing.Size(22, 22)
        Me.BtnEmailDelCust.TabIndex = 57
        '
        'TxtCustDelEmail
        '
        Me.TxtCustDelEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtCustDelEmail.Location = New System.Drawing.Point(376, 42)
        Me.TxtCustDelEmail.Name = "TxtCustDelEmail"
        Me.TxtCustDelEmail.ReadOnly = True
        Me.TxtCustDelEmail.Size = New System.Drawing.Size(114, 20)
        Me.TxtCustDelEmail.TabIndex = 54
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label36.ForeColor = System.Drawing.SystemColors.Window
        Me.Label36.Image = CType(resources.GetObject("Label36.Image"), System.Drawing.Image)
        Me.Label36.Location = New System.Drawing.Point(320, 42)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(60, 20)
        Me.Label36.TabIndex = 56
        Me.Label36.Text = "Email:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustDelTelephone
        '
        Me.TxtCustDelTelephone.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtCustDelTelephone.Location = New System.Drawing.Point(376, 21)
        Me.TxtCustDelTelephone.Name = "TxtCustDelTelephone"
        Me.TxtCustDelTelephone.ReadOnly = True
        Me.TxtCustDelTelephone.Size = New System.Drawing.Size(135, 20)
        Me.TxtCustDelTelephone.TabIndex = 53
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label37.ForeColor = System.Drawing.SystemColors.Window
        Me.Label37.Image = CType(resources.GetObject("Label37.Image"), System.Drawing.Image)
        Me.Label37.Location = New System.Drawing.Point(320, 21)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(60, 20)
        Me.Label37.TabIndex = 55
        Me.Label37.Text = "Phone:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustDelAddress
        '
        Me.TxtCustDelAddress.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtCustDelAddress.Location = New System.Drawing.Point(112, 42)
        Me.TxtCustDelAddress.Multiline = True
        Me.TxtCustDelAddress.Name = "TxtCustDelAddress"
        Me.TxtCustDelAddress.ReadOnly = True
        Me.TxtCustDelAddress.Size = New System.Drawing.Size(176, 62)
        Me.TxtCustDelAddress.TabIndex = 49
        '
        'TxtCustDelPostCode
        '
        Me.TxtCustDelPostCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtCustDelPostCode.Location = New System.Drawing.Point(112, 105)
        Me.TxtCustDelPostCode.Name = "TxtCustDelPostCode"
        Me.TxtCustDelPostCode.ReadOnly = True
        Me.TxtCustDelPostCode.Size = New System.Drawing.Size(60, 20)
        Me.TxtCustDelPostCode.TabIndex = 52
        '
        'TxtCustDelName
        '
        Me.TxtCustDelName.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtCustDelName.Location = New System.Drawing.Point(112, 21)
        Me.TxtCustDelName.Name = "TxtCustDelName"
        Me.TxtCustDelName.ReadOnly = True
        Me.TxtCustDelName.Size = New System.Drawing.Size(176, 20)
        Me.TxtCustDelName.TabIndex = 48
        '
        'TxtCustDelCompName
        '
        Me.TxtCustDelCompName.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtCustDelCompName.Location = New System.Drawing.Point(112, 0)
        Me.TxtCustDelCompName.Name = "TxtCustDelCompName"
        Me.TxtCustDelCompName.ReadOnly = True
        Me.TxtCustDelCompName.Size = New System.Drawing.Size(176, 20)
        Me.TxtCustDelCompName.TabIndex = 45
        '
        'LblPostZip2
        '
        Me.LblPostZip2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblPostZip2.ForeColor = System.Drawing.SystemColors.Window
        Me.LblPostZip2.Image = CType(resources.GetObject("LblPostZip2.Image"), System.Drawing.Image)
        Me.LblPostZip2.Location = New System.Drawing.Point(8, 105)
        Me.LblPostZip2.Name = "LblPostZip2"
        Me.LblPostZip2.Size = New System.Drawing.Size(106, 20)
        Me.LblPostZip2.TabIndex = 51
        Me.LblPostZip2.Text = ":"
        Me.LblPostZip2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label11.ForeColor = System.Drawing.SystemColors.Window
        Me.Label11.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.Label11.Location = New System.Drawing.Point(8, 42)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(106, 18)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "Delivery Address:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label19.ForeColor = System.Drawing.SystemColors.Window
        Me.Label19.Image = CType(resources.GetObject("Label19.Image"), System.Drawing.Image)
        Me.Label19.Location = New System.Drawing.Point(8, 21)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(106, 20)
        Me.Label19.TabIndex = 47
        Me.Label19.Text = "Comp Contact:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label20.ForeColor = System.Drawing.SystemColors.Window
        Me.Label20.Image = CType(resources.GetObject("Label20.Image"), System.Drawing.Image)
        Me.Label20.Location = New System.Drawing.Point(8, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(106, 20)
        Me.Label20.TabIndex = 46
        Me.Label20.Text = "Comp / Cust:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TcpInvNotes
        '
        Me.TcpInvNotes.BackColor = System.Drawing.SystemColors.Control
        Me.TcpInvNotes.Controls.Add(Me.TxtPONotes)
        Me.TcpInvNotes.Controls.Add(Me.BtnDateTime)
        Me.TcpInvNotes.Location = New System.Drawing.Point(4, 22)
        Me.TcpInvNotes.Name = "TcpInvNotes"
        Me.TcpInvNotes.Size = New System.Drawing.Size(995, 126)
        Me.TcpInvNotes.TabIndex = 1
        Me.TcpInvNotes.Text = "Notes"
        '
        'TxtPONotes
        '
        Me.TxtPONotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtPONotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtPONotes.Location = New System.Drawing.Point(8, 32)
        Me.TxtPONotes.Multiline = True
        Me.TxtPONotes.Name = "TxtPONotes"
        Me.TxtPONotes.ReadOnly = True
        Me.TxtPONotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxtPONotes.Size = New System.Drawing.Size(979, 91)
        Me.TxtPONotes.TabIndex = 0
        '
        'BtnDateTime
        '
        Me.BtnDateTime.Enabled = False
        Me.BtnDateTime.Location = New System.Drawing.Point(8, 5)
        Me.BtnDateTime.Name = "BtnDateTime"
        Me.BtnDateTime.Size = New System.Drawing.Size(75, 23)
        Me.BtnDateTime.TabIndex = 1
        Me.BtnDateTime.Text = "D/T Stamp"
        Me.TTPO.SetToolTip(Me.BtnDateTime, "Date and Time stamp")
        '
        'TcpSerials
        '
        Me.TcpSerials.BackColor = System.Drawing.SystemColors.Control
        Me.TcpSerials.Controls.Add(Me.BtnClearSerials)
        Me.TcpSerials.Controls.Add(Me.BtnSerialRange)
        Me.TcpSerials.Controls.Add(Me.BtnEntSerialNo)
        Me.TcpSerials.Controls.Add(Me.TxtEnterSerialNo)
        Me.TcpSerials.Controls.Add(Me.TxtSerials)
        Me.TcpSerials.Location = New System.Drawing.Point(4, 22)
        Me.TcpSerials.Name = "TcpSerials"
        Me.TcpSerials.Size = New System.Drawing.Size(995, 126)
        Me.TcpSerials.TabIndex = 2
        Me.TcpSerials.Text = "Serials"
        '
        'BtnClearSerials
        '
        Me.BtnClearSerials.Enabled = False
        Me.BtnClearSerials.Location = New System.Drawing.Point(311, 5)
        Me.BtnClearSerials.Name = "BtnClearSerials"
        Me.BtnClearSerials.Size = New System.Drawing.Size(75, 23)
        Me.BtnClearSerials.TabIndex = 6
        Me.BtnClearSerials.Text = "Clear Serials"
        Me.BtnClearSerials.UseVisualStyleBackColor = True
        '
        'BtnSerialRange
        '
        Me.BtnSerialRange.Enabled = False
        Me.BtnSerialRange.Location = New System.Drawing.Point(388, 5)
        Me.BtnSerialRange.Name = "BtnSerialRange"
        Me.BtnSerialRange.Size = New System.Drawing.Size(75, 23)
        Me.BtnSerialRange.TabIndex = 5
        Me.BtnSerialRange.Text = "Range A-Z"
        Me.BtnSerialRange.Visible = False
        '
        'BtnEntSerialNo
        '
        Me.BtnEntSerialNo.Enabled = False
        Me.BtnEntSerialNo.Location = New System.Drawing.Point(234, 5)
        Me.BtnEntSerialNo.Name = "BtnEntSerialNo"
        Me.BtnEntSerialNo.Size = New System.Drawing.Size(75, 23)
        Me.BtnEntSerialNo.TabIndex = 4
        Me.BtnEntSerialNo.Text = "Enter"
        '
        'TxtEnterSerialNo
        '
        Me.TxtEnterSerialNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtEnterSerialNo.Location = New System.Drawing.Point(9, 6)
        Me.TxtEnterSerialNo.Name = "TxtEnterSerialNo"
        Me.TxtEnterSerialNo.ReadOnly = True
        Me.TxtEnterSerialNo.Size = New System.Drawing.Size(221, 20)
        Me.TxtEnterSerialNo.TabIndex = 3
        Me.TxtEnterSerialNo.Text = "Enter your serial numbers here"
        '
        'TxtSerials
        '
        Me.TxtSerials.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSerials.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtSerials.Location = New System.Drawing.Point(8, 32)
        Me.TxtSerials.Multiline = True
        Me.TxtSerials.Name = "TxtSerials"
        Me.TxtSerials.ReadOnly = True
        Me.TxtSerials.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxtSerials.Size = New System.Drawing.Size(979, 91)
        Me.TxtSerials.TabIndex = 2
        '
        'TcpPayments
        '
        Me.TcpPayments.BackColor = System.Drawing.SystemColors.Control
        Me.TcpPayments.Controls.Add(Me.DTPPayRecDate)
        Me.TcpPayments.Controls.Add(Me.BtnCopyAmount)
        Me.TcpPayments.Controls.Add(Me.LblAmountDue)
        Me.TcpPayments.Controls.Add(Me.Label24)
        Me.TcpPayments.Controls.Add(Me.TxtChequeNo)
        Me.TcpPayments.Controls.Add(Me.Label26)
        Me.TcpPayments.Controls.Add(Me.DtgPayments)
        Me.TcpPayments.Controls.Add(Me.TxtAmountPaid)
        Me.TcpPayments.Controls.Add(Me.Label25)
        Me.TcpPayments.Controls.Add(Me.BtnRemovePayment)
        Me.TcpPayments.Controls.Add(Me.BtnEnterPayment)
        Me.TcpPayments.Controls.Add(Me.LstBoxPaymentMethods)
        Me.TcpPayments.Location = New System.Drawing.Point(4, 22)
        Me.TcpPayments.Name = "TcpPayments"
        Me.TcpPayments.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpPayments.Size = New System.Drawing.Size(995, 126)
        Me.TcpPayments.TabIndex = 3
        Me.TcpPayments.Text = "Payments"
        '
        'DTPPayRecDate
        '
        Me.DTPPayRecDate.Location = New System.Drawing.Point(465, 84)
        Me.DTPPayRecDate.Name = "DTPPayRecDate"
        Me.DTPPayRecDate.Size = New System.Drawing.Size(152, 20)
        Me.DTPPayRecDate.TabIndex = 32
        Me.TTPO.SetToolTip(Me.DTPPayRecDate, "Use this calendar to select the date " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "that you paid your payment")
        '
        'BtnCopyAmount
        '
        Me.BtnCopyAmount.Image = CType(resources.GetObject("BtnCopyAmount.Image"), System.Drawing.Image)
        Me.BtnCopyAmount.Location = New System.Drawing.Point(262, 104)
        Me.BtnCopyAmount.Name = "BtnCopyAmount"
        Me.BtnCopyAmount.Size = New System.Drawing.Size(39, 20)
        Me.BtnCopyAmount.TabIndex = 31
        Me.TTPO.SetToolTip(Me.BtnCopyAmount, "Copy full amount over to amount paid")
        Me.BtnCopyAmount.UseVisualStyleBackColor = True
        '
        'LblAmountDue
        '
        Me.LblAmountDue.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.LblAmountDue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblAmountDue.Location = New System.Drawing.Point(190, 104)
        Me.LblAmountDue.Name = "LblAmountDue"
        Me.LblAmountDue.Size = New System.Drawing.Size(68, 19)
        Me.LblAmountDue.TabIndex = 30
        Me.LblAmountDue.Text = "0"
        Me.LblAmountDue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label24.ForeColor = System.Drawing.SystemColors.Window
        Me.Label24.Image = CType(resources.GetObject("Label24.Image"), System.Drawing.Image)
        Me.Label24.Location = New System.Drawing.Point(190, 84)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(68, 19)
        Me.Label24.TabIndex = 29
        Me.Label24.Text = "Amount due:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtChequeNo
        '
        Me.TxtChequeNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtChequeNo.Location = New System.Drawing.Point(375, 84)
        Me.TxtChequeNo.Multiline = True
        Me.TxtChequeNo.Name = "TxtChequeNo"
        Me.TxtChequeNo.Size = New System.Drawing.Size(86, 19)
        Me.TxtChequeNo.TabIndex = 28
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label26.ForeColor = System.Drawing.SystemColors.Window
        Me.Label26.Image = CType(resources.GetObject("Label26.Image"), System.Drawing.Image)
        Me.Label26.Location = New System.Drawing.Point(304, 84)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(71, 19)
        Me.Label26.TabIndex = 27
        Me.Label26.Text = "Cheque No."
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DtgPayments
        '
        Me.DtgPayments.AllowUserToAddRows = False
        Me.DtgPayments.AllowUserToDeleteRows = False
        Me.DtgPayments.AllowUserToResizeColumns = False
        Me.DtgPayments.AllowUserToResizeRows = False
        Me.DtgPayments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgPayments.DefaultCellStyle = DataGridViewCellStyle10
        Me.DtgPayments.Location = New System.Drawing.Point(190, 7)
        Me.DtgPayments.Name = "DtgPayments"
        Me.DtgPayments.RowHeadersVisible = False
        Me.DtgPayments.RowTemplate.Height = 18
        Me.DtgPayments.Size = New System.Drawing.Size(427, 74)
        Me.DtgPayments.TabIndex = 24
        '
        'TxtAmountPaid
        '
        Me.TxtAmountPaid.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TxtAmountPaid.Location = New System.Drawing.Point(375, 104)
        Me.TxtAmountPaid.Multiline = True
        Me.TxtAmountPaid.Name = "TxtAmountPaid"
        Me.TxtAmountPaid.Size = New System.Drawing.Size(86, 19)
        Me.TxtAmountPaid.TabIndex = 23
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label25.ForeColor = System.Drawing.SystemColors.Window
        Me.Label25.Image = CType(resources.GetObject("Label25.Image"), System.Drawing.Image)
        Me.Label25.Location = New System.Drawing.Point(304, 104)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(71, 19)
        Me.Label25.TabIndex = 22
        Me.Label25.Text = "Amount paid:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnRemovePayment
        '
        Me.BtnRemovePayment.Enabled = False
        Me.BtnRemovePayment.Location = New System.Drawing.Point(542, 104)
        Me.BtnRemovePayment.Name = "BtnRemovePayment"
        Me.BtnRemovePayment.Size = New System.Drawing.Size(75, 21)
        Me.BtnRemovePayment.TabIndex = 21
        Me.BtnRemovePayment.Text = "Remove"
        Me.TTPO.SetToolTip(Me.BtnRemovePayment, "Remove the payment")
        Me.BtnRemovePayment.UseVisualStyleBackColor = True
        '
        'BtnEnterPayment
        '
        Me.BtnEnterPayment.Enabled = False
        Me.BtnEnterPayment.Location = New System.Drawing.Point(465, 104)
        Me.BtnEnterPayment.Name = "BtnEnterPayment"
        Me.BtnEnterPayment.Size = New System.Drawing.Size(75, 21)
        Me.BtnEnterPayment.TabIndex = 20
        Me.BtnEnterPayment.Text = "Enter"
        Me.TTPO.SetToolTip(Me.BtnEnterPayment, "Enter the payment")
        Me.BtnEnterPayment.UseVisualStyleBackColor = True
        '
        'LstBoxPaymentMethods
        '
        Me.LstBoxPaymentMethods.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.LstBoxPaymentMethods.FormattingEnabled = True
        Me.LstBoxPaymentMethods.Location = New System.Drawing.Point(7, 2)
        Me.LstBoxPaymentMethods.Name = "LstBoxPaymentMethods"
        Me.LstBoxPaymentMethods.Size = New System.Drawing.Size(177, 121)
        Me.LstBoxPaymentMethods.TabIndex = 19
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
        Me.TcpEmail.TabIndex = 5
        Me.TcpEmail.Text = "Email"
        '
        'TxtBody
        '
        Me.TxtBody.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtBody.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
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
        Me.TxtFromEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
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
        Me.TxtSubject.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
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
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.BtnNewPO)
        Me.GroupBox1.Location = New System.Drawing.Point(5, -3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1006, 33)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'BtnNewPO
        '
        Me.BtnNewPO.Image = CType(resources.GetObject("BtnNewPO.Image"), System.Drawing.Image)
        Me.BtnNewPO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNewPO.Location = New System.Drawing.Point(2, 8)
        Me.BtnNewPO.Name = "BtnNewPO"
        Me.BtnNewPO.Size = New System.Drawing.Size(106, 23)
        Me.BtnNewPO.TabIndex = 8
        Me.BtnNewPO.Text = "      New PO"
        Me.TTPO.SetToolTip(Me.BtnNewPO, "Create a new purchase order")
        Me.BtnNewPO.UseVisualStyleBackColor = True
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
        'TimerCredLim
        '
        Me.TimerCredLim.Interval = 1000
        '
        'TTPO
        '
        Me.TTPO.AutoPopDelay = 30000
        Me.TTPO.InitialDelay = 500
        Me.TTPO.ReshowDelay = 100
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'CmbBoxViewList
        '
        Me.CmbBoxViewList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbBoxViewList.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CmbBoxViewList.FormattingEnabled = True
        Me.CmbBoxViewList.Items.AddRange(New Object() {"All POs", "Last 100", "Last 250", "Last 500", "Last 750", "Last 1000", "Last 2000", "Last 5000", "Last 7000", "Last 10000", "Last 15000", "Last 20000", "Last 25000", "Last 50000"})
        Me.CmbBoxViewList.Location = New System.Drawing.Point(902, 9)
        Me.CmbBoxViewList.Name = "CmbBoxViewList"
        Me.CmbBoxViewList.Size = New System.Drawing.Size(87, 21)
        Me.CmbBoxViewList.TabIndex = 16
        Me.CmbBoxViewList.Text = "Select count"
        '
        'FrmPO
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 733)
        Me.Controls.Add(Me.TcPO)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FrmPO"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Purchase Orders"
        Me.TTPO.SetToolTip(Me, "Manage Purchase Orders")
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TcPO.ResumeLayout(False)
        Me.TcpPOList.ResumeLayout(False)
        CType(Me.DtgPOList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.TcpPO.ResumeLayout(False)
        Me.PnlDescription.ResumeLayout(False)
        Me.PnlDescription.PerformLayout()
        CType(Me.DtgDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlCategory.ResumeLayout(False)
        CType(Me.DtgPODetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.PnlPreInv.ResumeLayout(False)
        CType(Me.DtgPrePO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpBoxCredLim.ResumeLayout(False)
        Me.GrpBoxCredLim.PerformLayout()
        Me.GrpBoxCost.ResumeLayout(False)
        Me.GrpBoxCost.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TcPODetails.ResumeLayout(False)
        Me.TcpInvDetails.ResumeLayout(False)
        Me.TcpInvDetails.PerformLayout()
        Me.TcpDelAdd.ResumeLayout(False)
        Me.TcpDelAdd.PerformLayout()
        Me.TcpInvNotes.ResumeLayout(False)
        Me.TcpInvNotes.PerformLayout()
        Me.TcpSerials.ResumeLayout(False)
        Me.TcpSerials.PerformLayout()
        Me.TcpPayments.ResumeLayout(False)
        Me.TcpPayments.PerformLayout()
        CType(Me.DtgPayments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TcpEmail.ResumeLayout(False)
        Me.TcpEmail.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

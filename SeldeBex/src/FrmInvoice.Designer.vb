Partial Class FrmInvoice
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInvoice))
        DataGridViewCellStyle10 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle11 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle12 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle13 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle14 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TcInvoice = New System.Windows.Forms.TabControl()
        Me.TcpInvList = New System.Windows.Forms.TabPage()
        Me.DtgInvoiceList = New System.Windows.Forms.DataGridView()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CmbBoxViewList = New System.Windows.Forms.ComboBox()
        Me.CmbBoxSpeFilters = New System.Windows.Forms.ComboBox()
        Me.BtnPrnInvList = New System.Windows.Forms.Button()
        Me.CmbBoxStdFilters = New System.Windows.Forms.ComboBox()
        Me.BtnRefresh = New System.Windows.Forms.Button()
        Me.TcpInvoice = New System.Windows.Forms.TabPage()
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
        Me.BtnInvTotals = New System.Windows.Forms.Button()
        Me.BtnDiscount = New System.Windows.Forms.Button()
        Me.BtnColourLegend = New System.Windows.Forms.Button()
        Me.DtgInvDetails = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GrpBoxTax = New System.Windows.Forms.GroupBox()
        Me.LblTaxAmount = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ChkBoxTax1 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxTax2 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxTax3 = New System.Windows.Forms.CheckBox()
        Me.GrpBoxCost = New System.Windows.Forms.GroupBox()
        Me.TxtProfPercent = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TxtProfit = New System.Windows.Forms.TextBox()
        Me.TxtNet = New System.Windows.Forms.TextBox()
        Me.TxtCost = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.PBarProfit = New System.Windows.Forms.ProgressBar()
        Me.Lbl500 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.PnlPreInv = New System.Windows.Forms.Panel()
        Me.DtgPreInv = New System.Windows.Forms.DataGridView()
        Me.GrpBoxCredLim = New System.Windows.Forms.GroupBox()
        Me.LblAccBal = New System.Windows.Forms.Label()
        Me.LblAccBalance = New System.Windows.Forms.Label()
        Me.LblCredLim = New System.Windows.Forms.Label()
        Me.LblTotals = New System.Windows.Forms.Label()
        Me.LblCreditLimit = New System.Windows.Forms.Label()
        Me.GrpBoxTotals = New System.Windows.Forms.GroupBox()
        Me.TxtDiscPercent = New System.Windows.Forms.TextBox()
        Me.LblDiscount = New System.Windows.Forms.Label()
        Me.LblPercent = New System.Windows.Forms.Label()
        Me.TxtDiscount = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtVAT = New System.Windows.Forms.TextBox()
        Me.LblTaxName = New System.Windows.Forms.Label()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.TxtNetTotal = New System.Windows.Forms.TextBox()
        Me.LblNetTotal = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TcInvDetails = New System.Windows.Forms.TabControl()
        Me.TcpInvDetails = New System.Windows.Forms.TabPage()
        Me.TxtCustPo = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BtnCopyAddress = New System.Windows.Forms.Button()
        Me.BtnCustMap = New System.Windows.Forms.Button()
        Me.TxtFromWhere = New System.Windows.Forms.TextBox()
        Me.TxtCustRef = New System.Windows.Forms.TextBox()
        Me.BtnRefreshRate = New System.Windows.Forms.Button()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BtnRefund = New System.Windows.Forms.Button()
        Me.BtnPrnInv = New System.Windows.Forms.Button()
        Me.BtnPostInv = New System.Windows.Forms.Button()
        Me.BtnCanSavInv = New System.Windows.Forms.Button()
        Me.BtnDelInv = New System.Windows.Forms.Button()
        Me.BtnSaveInv = New System.Windows.Forms.Button()
        Me.BtnCustomers = New System.Windows.Forms.Button()
        Me.TxtCustPostCode = New System.Windows.Forms.TextBox()
        Me.TxtCustAddress = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblPostZip = New System.Windows.Forms.Label()
        Me.CmbBoxBand = New System.Windows.Forms.ComboBox()
        Me.TxtCustName = New System.Windows.Forms.TextBox()
        Me.TxtCustCompName = New System.Windows.Forms.TextBox()
        Me.BtnEmailCust = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ChkBoxPosted = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrinted = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPaid = New System.Windows.Forms.CheckBox()
        Me.BtnAccInfo = New System.Windows.Forms.Button()
        Me.TxtCustEmail = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtCustFax = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtCustTelephone = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtInvDate = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtInvNo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtCustAccno = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TcpDelAdd = New System.Windows.Forms.TabPage()
        Me.BtnCopyDelAddress = New System.Windows.Forms.Button()
        Me.BtnCustDelMap = New System.Windows.Forms.Button()
        Me.BtnEmailDelCust = New System.Windows.Forms.Button()
        Me.TxtCustDelEmail = New System.Windows.Forms.TextBox()
        Me.TxtCustDelTelephone = New System.Windows.Forms.TextBox()
        Me.TxtCustDelAddress = New System.Windows.Forms.TextBox()
        Me.TxtCustDelPostCode = New System.Windows.Forms.TextBox()
        Me.TxtCustDelName = New System.Windows.Forms.TextBox()
        Me.TxtCustDelCompName = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.LblPostZip2 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TcpInvNotes = New System.Windows.Forms.TabPage()
        Me.TxtInvNotes = New System.Windows.Forms.TextBox()
        Me.BtnDateTime = New System.Windows.Forms.Button()
        Me.TcpSerials = New System.Windows.Forms.TabPage()
        Me.BtnClearSerials = New System.Windows.Forms.Button()
        Me.BtnSerialRange = New System.Windows.Forms.Button()
        Me.BtnEntSerialNo = New System.Windows.Forms.Button()
        Me.TxtEnterSerialNo = New System.Windows.Forms.TextBox()
        Me.TxtSerials = New System.Windows.Forms.TextBox()
        Me.TcpPayments = New System.Windows.Forms.TabPage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BtnOpenCashDrawer = New System.Windows.Forms.Button()
        Me.DTPPayRecDate = New System.Windows.Forms.DateTimePicker()
        Me.TxtChequeNo = New System.Windows.Forms.TextBox()
        Me.TxtAmountPaid = New System.Windows.Forms.TextBox()
        Me.DtgPayments = New System.Windows.Forms.DataGridView()
        Me.LblAmountDue = New System.Windows.Forms.Label()
        Me.BtnRemovePayment = New System.Windows.Forms.Button()
        Me.BtnEnterPayment = New System.Windows.Forms.Button()
        Me.BtnCopyAmount = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.LstBoxPaymentMethods = New System.Windows.Forms.ListBox()
        Me.TcpText = New System.Windows.Forms.TabPage()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TxtInvText = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.CmbBoxInvText = New System.Windows.Forms.ComboBox()
        Me.BtnClearInvText = New System.Windows.Forms.Button()
        Me.BtnDeleteText = New System.Windows.Forms.Button()
        Me.BtnSaveText = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TcpCoup = New System.Windows.Forms.TabPage()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.BtnClearCoupText = New System.Windows.Forms.Button()
        Me.BtnSaveCoupon = New System.Windows.Forms.Button()
        Me.TxtCoupLine3 = New System.Windows.Forms.TextBox()
        Me.TxtCoupLine2 = New System.Windows.Forms.TextBox()
        Me.TxtCoupLine1 = New System.Windows.Forms.TextBox()
        Me.TxtCoupHeader = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TcpEmail = New System.Windows.Forms.TabPage()
        Me.TxtBody = New System.Windows.Forms.TextBox()
        Me.BtnSendEmail = New System.Windows.Forms.Button()
        Me.TxtFromEmail = New System.Windows.Forms.TextBox()
        Me.TxtSubject = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.LblSubject = New System.Windows.Forms.Label()
        Me.TcpCalendar = New System.Windows.Forms.TabPage()
        Me.DTPReturnDate = New System.Windows.Forms.DateTimePicker()
        Me.ChkBoxHiredOut = New System.Windows.Forms.CheckBox()
        Me.ChkBoxReturned = New System.Windows.Forms.CheckBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TCPOnlinePostcodeSearch = New System.Windows.Forms.TabPage()
        Me.ChkBoxDelAdd = New System.Windows.Forms.CheckBox()
        Me.TxtHouseNoName = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TxtSearchPostcodeDB = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.LblCreditLeft = New System.Windows.Forms.Label()
        Me.ChkBoxCounty = New System.Windows.Forms.CheckBox()
        Me.LnkMoreCredit = New System.Windows.Forms.LinkLabel()
        Me.LstViewPostcodeResults = New System.Windows.Forms.ListView()
        Me.ID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Address = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PnlNewInvVids = New System.Windows.Forms.Panel()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.LnkNewInvoice2 = New System.Windows.Forms.LinkLabel()
        Me.LnkNewInvoice1 = New System.Windows.Forms.LinkLabel()
        Me.BtnNewInv = New System.Windows.Forms.Button()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrnInvList = New System.Drawing.Printing.PrintDocument()
        Me.TimerCredLim = New System.Windows.Forms.Timer(Me.components)
        Me.TTInvoice = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.PrnEPoSReceipt = New System.Drawing.Printing.PrintDocument()
        Me.ImgListPost = New System.Windows.Forms.ImageList(Me.components)
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.TcInvoice.SuspendLayout()
        Me.TcpInvList.SuspendLayout()
        CType(Me.DtgInvoiceList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.TcpInvoice.SuspendLayout()
        Me.PnlDescription.SuspendLayout()
        CType(Me.DtgDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlCategory.SuspendLayout()
        CType(Me.DtgInvDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GrpBoxTax.SuspendLayout()
        Me.GrpBoxCost.SuspendLayout()
        Me.PnlPreInv.SuspendLayout()
        CType(Me.DtgPreInv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpBoxCredLim.SuspendLayout()
        Me.GrpBoxTotals.SuspendLayout()
        Me.TcInvDetails.SuspendLayout()
        Me.TcpInvDetails.SuspendLayout()
        Me.TcpDelAdd.SuspendLayout()
        Me.TcpInvNotes.SuspendLayout()
        Me.TcpSerials.SuspendLayout()
        Me.TcpPayments.SuspendLayout()
        CType(Me.DtgPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TcpText.SuspendLayout()
        Me.TcpCoup.SuspendLayout()
        Me.TcpEmail.SuspendLayout()
        Me.TcpCalendar.SuspendLayout()
        Me.TCPOnlinePostcodeSearch.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PnlNewInvVids.SuspendLayout()
        Me.SuspendLayout()
        '
        'TcInvoice
        '
        Me.TcInvoice.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TcInvoice.Controls.Add(Me.TcpInvList)
        Me.TcInvoice.Controls.Add(Me.TcpInvoice)
        Me.TcInvoice.ItemSize = New System.Drawing.Size(42, 18)
        Me.TcInvoice.Location = New System.Drawing.Point(4, 33)
        Me.TcInvoice.Name = "TcInvoice"
        Me.TcInvoice.SelectedIndex = 0
        Me.TcInvoice.Size = New System.Drawing.Size(1009, 699)
        Me.TcInvoice.TabIndex = 5
        '
        'TcpInvList
        '
        Me.TcpInvList.Controls.Add(Me.DtgInvoiceList)
        Me.TcpInvList.Controls.Add(Me.GroupBox5)
        Me.TcpInvList.Location = New System.Drawing.Point(4, 22)
        Me.TcpInvList.Name = "TcpInvList"
        Me.TcpInvList.Size = New System.Drawing.Size(1001, 673)
        Me.TcpInvList.TabIndex = 0
        Me.TcpInvList.Text = "List"
        '
        'DtgInvoiceList
        '
        Me.DtgInvoiceList.AllowUserToAddRows = False
        Me.DtgInvoiceList.AllowUserToDeleteRows = False
        Me.DtgInvoiceList.AllowUserToResizeColumns = False
        Me.DtgInvoiceList.AllowUserToResizeRows = False
        Me.DtgInvoiceList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DtgInvoiceList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DtgInvoiceList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DtgInvoiceList.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgInvoiceList.DefaultCellStyle = DataGridViewCellStyle7
        Me.DtgInvoiceList.Location = New System.Drawing.Point(3, 33)
        Me.DtgInvoiceList.Name = "DtgInvoiceList"
        Me.DtgInvoiceList.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DtgInvoiceList.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DtgInvoiceList.RowHeadersVisible = False
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtgInvoiceList.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DtgInvoiceList.RowTemplate.Height = 20
        Me.DtgInvoiceList.ShowEditingIcon = False
        Me.DtgInvoiceList.Size = New System.Drawing.Size(995, 636)
        Me.DtgInvoiceList.TabIndex = 3
        Me.TTInvoice.SetToolTip(Me.DtgInvoiceList, "Double click to view invoice")
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.CmbBoxViewList)
        Me.GroupBox5.Controls.Add(Me.CmbBoxSpeFilters)
        Me.GroupBox5.Controls.Add(Me.BtnPrnInvList)
        Me.GroupBox5.Controls.Add(Me.CmbBoxStdFilters)
        Me.GroupBox5.Controls.Add(Me.BtnRefresh)
        Me.GroupBox5.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(992, 33)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        '
        'CmbBoxViewList
        '
        Me.CmbBoxViewList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbBoxViewList.BackColor = System.Drawing.Color.PowderBlue
        Me.CmbBoxViewList.FormattingEnabled = True
        Me.CmbBoxViewList.Items.AddRange(New Object() {"All invoices", "Last 100", "Last 250", "Last 500", "Last 750", "Last 1000", "Last 2000", "Last 5000", "Last 7000", "Last 10000", "Last 15000", "Last 20000", "Last 25000", "Last 50000"})
        Me.CmbBoxViewList.Location = New System.Drawing.Point(902, 9)
        Me.CmbBoxViewList.Name = "CmbBoxViewList"
        Me.CmbBoxViewList.Size = New System.Drawing.Size(87, 21)
        Me.CmbBoxViewList.TabIndex = 15
        Me.CmbBoxViewList.Text = "Select count"
        Me.TTInvoice.SetToolTip(Me.CmbBoxViewList, resources.GetString("CmbBoxViewList.ToolTip"))
        '
        'CmbBoxSpeFilters
        '
        Me.CmbBoxSpeFilters.BackColor = System.Drawing.Color.PowderBlue
        Me.CmbBoxSpeFilters.Items.AddRange(New Object() {"Hired out but due back today", "Hired out over due equipment", "Invoices 11 months old today", "Invoices 12 months old today", "Not paid & older than 7 days", "Not paid & older than 14 days", "Not paid & older than 21 days", "Not paid & older than 30 days", "Not paid & older than 60 days", "Not paid & older than 90 days"})
        Me.CmbBoxSpeFilters.Location = New System.Drawing.Point(379, 9)
        Me.CmbBoxSpeFilters.Name = "CmbBoxSpeFilters"
        Me.CmbBoxSpeFilters.Size = New System.Drawing.Size(165, 21)
        Me.CmbBoxSpeFilters.TabIndex = 12
        Me.CmbBoxSpeFilters.Text = "Select a special filter"
        '
        'BtnPrnInvList
        '
        Me.BtnPrnInvList.Image = CType(resources.GetObject("BtnPrnInvList.Image"), System.Drawing.Image)
        Me.BtnPrnInvList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnInvList.Location = New System.Drawing.Point(107, 8)
        Me.BtnPrnInvList.Name = "BtnPrnInvList"
        Me.BtnPrnInvList.Size = New System.Drawing.Size(106, 23)
        Me.BtnPrnInvList.TabIndex = 9
        Me.BtnPrnInvList.Text = "Print Filtered List"
        Me.BtnPrnInvList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnPrnInvList.UseVisualStyleBackColor = True
        '
        'CmbBoxStdFilters
        '
        Me.CmbBoxStdFilters.BackColor = System.Drawing.Color.PowderBlue
        Me.CmbBoxStdFilters.Items.AddRange(New Object() {"All invoices", "My invoices", "Paid invoices", "Todays invoices", "Invoice number", "Paid and posted", "Not paid invoices", "Not printed invoices", "Not posted invoices", "By account number", "Paid but not posted", "Search by item code", "Search by serial number", "Dates between A and B", "Invoices on a set date"})
        Me.CmbBoxStdFilters.Location = New System.Drawing.Point(213, 9)
        Me.CmbBoxStdFilters.Name = "CmbBoxStdFilters"
        Me.CmbBoxStdFilters.Size = New System.Drawing.Size(165, 21)
        Me.CmbBoxStdFilters.TabIndex = 3
        Me.CmbBoxStdFilters.Text = "Select a standard filter"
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
        'TcpInvoice
        '
        Me.TcpInvoice.Controls.Add(Me.PnlDescription)
        Me.TcpInvoice.Controls.Add(Me.PnlCategory)
        Me.TcpInvoice.Controls.Add(Me.BtnTextSpace)
        Me.TcpInvoice.Controls.Add(Me.BtnFFText)
        Me.TcpInvoice.Controls.Add(Me.BtnInvTotals)
        Me.TcpInvoice.Controls.Add(Me.BtnDiscount)
        Me.TcpInvoice.Controls.Add(Me.BtnColourLegend)
        Me.TcpInvoice.Controls.Add(Me.DtgInvDetails)
        Me.TcpInvoice.Controls.Add(Me.GroupBox2)
        Me.TcpInvoice.Controls.Add(Me.TcInvDetails)
        Me.TcpInvoice.Location = New System.Drawing.Point(4, 22)
        Me.TcpInvoice.Name = "TcpInvoice"
        Me.TcpInvoice.Size = New System.Drawing.Size(1001, 673)
        Me.TcpInvoice.TabIndex = 1
        Me.TcpInvoice.Text = "Invoice"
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
        Me.LblDoubleClickWarning.TabIndex = 7
        Me.LblDoubleClickWarning.Text = "Double click on item below"
        '
        'TxtSearchDescription
        '
        Me.TxtSearchDescription.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtSearchDescription.Location = New System.Drawing.Point(177, 0)
        Me.TxtSearchDescription.Name = "TxtSearchDescription"
        Me.TxtSearchDescription.Size = New System.Drawing.Size(192, 20)
        Me.TxtSearchDescription.TabIndex = 6
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(13, 4)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(149, 13)
        Me.Label45.TabIndex = 5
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
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DtgDescription.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DtgDescription.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtgDescription.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgDescription.DefaultCellStyle = DataGridViewCellStyle11
        Me.DtgDescription.Location = New System.Drawing.Point(1, 21)
        Me.DtgDescription.Name = "DtgDescription"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DtgDescription.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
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
        Me.TvCategories.BackColor = System.Drawing.Color.PowderBlue
        Me.TvCategories.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TvCategories.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.TvCategories.Location = New System.Drawing.Point(1, 1)
        Me.TvCategories.Name = "TvCategories"
        Me.TvCategories.Size = New System.Drawing.Size(266, 129)
        Me.TvCategories.TabIndex = 0
        Me.TTInvoice.SetToolTip(Me.TvCategories, "If there is a '+' sign. Click on it to view sub category")
        '
        'BtnTextSpace
        '
        Me.BtnTextSpace.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnTextSpace.BackgroundImage = CType(resources.GetObject("BtnTextSpace.BackgroundImage"), System.Drawing.Image)
        Me.BtnTextSpace.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTextSpace.Location = New System.Drawing.Point(257, 553)
        Me.BtnTextSpace.Name = "BtnTextSpace"
        Me.BtnTextSpace.Size = New System.Drawing.Size(85, 19)
        Me.BtnTextSpace.TabIndex = 58
        Me.BtnTextSpace.Text = "Blank Line"
        Me.TTInvoice.SetToolTip(Me.BtnTextSpace, "Click Here:-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To add blank line to the bottom of this invoice.")
        Me.BtnTextSpace.UseVisualStyleBackColor = True
        Me.BtnTextSpace.Visible = False
        '
        'BtnFFText
        '
        Me.BtnFFText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnFFText.BackgroundImage = CType(resources.GetObject("BtnFFText.BackgroundImage"), System.Drawing.Image)
        Me.BtnFFText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFFText.Location = New System.Drawing.Point(341, 553)
        Me.BtnFFText.Name = "BtnFFText"
        Me.BtnFFText.Size = New System.Drawing.Size(85, 19)
        Me.BtnFFText.TabIndex = 57
        Me.BtnFFText.Text = "Free Form Text"
        Me.TTInvoice.SetToolTip(Me.BtnFFText, "Click Here:-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To add 'Free Form Text' to the bottom of this invoice.")
        Me.BtnFFText.UseVisualStyleBackColor = True
        Me.BtnFFText.Visible = False
        '
        'BtnInvTotals
        '
        Me.BtnInvTotals.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnInvTotals.BackgroundImage = CType(resources.GetObject("BtnInvTotals.BackgroundImage"), System.Drawing.Image)
        Me.BtnInvTotals.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnInvTotals.Location = New System.Drawing.Point(173, 553)
        Me.BtnInvTotals.Name = "BtnInvTotals"
        Me.BtnInvTotals.Size = New System.Drawing.Size(85, 19)
        Me.BtnInvTotals.TabIndex = 55
        Me.BtnInvTotals.Text = "Totals"
        Me.TTInvoice.SetToolTip(Me.BtnInvTotals, "Click Here:-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To show or hide cost, sell and profit totals")
        Me.BtnInvTotals.UseVisualStyleBackColor = True
        '
        'BtnDiscount
        '
        Me.BtnDiscount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnDiscount.BackgroundImage = CType(resources.GetObject("BtnDiscount.BackgroundImage"), System.Drawing.Image)
        Me.BtnDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDiscount.Location = New System.Drawing.Point(89, 553)
        Me.BtnDiscount.Name = "BtnDiscount"
        Me.BtnDiscount.Size = New System.Drawing.Size(85, 19)
        Me.BtnDiscount.TabIndex = 59
        Me.BtnDiscount.Text = "Discount"
        Me.TTInvoice.SetToolTip(Me.BtnDiscount, "Click Here:-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To give your customer a precentage discount.")
        Me.BtnDiscount.UseVisualStyleBackColor = True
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
        Me.BtnColourLegend.TabIndex = 56
        Me.BtnColourLegend.Text = "Colour Guide"
        Me.TTInvoice.SetToolTip(Me.BtnColourLegend, "Click Here:-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For item description line colour guide.")
        Me.BtnColourLegend.UseVisualStyleBackColor = True
        '
        'DtgInvDetails
        '
        Me.DtgInvDetails.AllowUserToResizeColumns = False
        Me.DtgInvDetails.AllowUserToResizeRows = False
        Me.DtgInvDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DtgInvDetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DtgInvDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtgInvDetails.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgInvDetails.DefaultCellStyle = DataGridViewCellStyle14
        Me.DtgInvDetails.Location = New System.Drawing.Point(1, 152)
        Me.DtgInvDetails.Name = "DtgInvDetails"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DtgInvDetails.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DtgInvDetails.RowTemplate.Height = 17
        Me.DtgInvDetails.Size = New System.Drawing.Size(999, 398)
        Me.DtgInvDetails.TabIndex = 4
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.GrpBoxTax)
        Me.GroupBox2.Controls.Add(Me.GrpBoxCost)
        Me.GroupBox2.Controls.Add(Me.PBarProfit)
        Me.GroupBox2.Controls.Add(Me.Lbl500)
        Me.GroupBox2.Controls.Add(Me.Lbl0)
        Me.GroupBox2.Controls.Add(Me.PnlPreInv)
        Me.GroupBox2.Controls.Add(Me.GrpBoxTotals)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(0, 568)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(999, 102)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'GrpBoxTax
        '
        Me.GrpBoxTax.Controls.Add(Me.LblTaxAmount)
        Me.GrpBoxTax.Controls.Add(Me.Label17)
        Me.GrpBoxTax.Controls.Add(Me.ChkBoxTax1)
        Me.GrpBoxTax.Controls.Add(Me.ChkBoxTax2)
        Me.GrpBoxTax.Controls.Add(Me.ChkBoxTax3)
        Me.GrpBoxTax.Location = New System.Drawing.Point(390, 7)
        Me.GrpBoxTax.Name = "GrpBoxTax"
        Me.GrpBoxTax.Size = New System.Drawing.Size(64, 90)
        Me.GrpBoxTax.TabIndex = 14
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
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(10, 72)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(32, 13)
        Me.Label17.TabIndex = 66
        Me.Label17.Text = "% ="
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
        Me.GrpBoxCost.Controls.Add(Me.Label35)
        Me.GrpBoxCost.Controls.Add(Me.TxtProfit)
        Me.GrpBoxCost.Controls.Add(Me.TxtNet)
        Me.GrpBoxCost.Controls.Add(Me.TxtCost)
        Me.GrpBoxCost.Controls.Add(Me.Label23)
        Me.GrpBoxCost.Controls.Add(Me.Label22)
        Me.GrpBoxCost.Controls.Add(Me.Label21)
        Me.GrpBoxCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TxtProfPercent.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtProfPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtProfPercent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtProfPercent.Location = New System.Drawing.Point(59, 67)
        Me.TxtProfPercent.Multiline = True
        Me.TxtProfPercent.Name = "TxtProfPercent"
        Me.TxtProfPercent.ReadOnly = True
        Me.TxtProfPercent.Size = New System.Drawing.Size(69, 17)
        Me.TxtProfPercent.TabIndex = 8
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
        Me.Label35.TabIndex = 7
        Me.Label35.Text = "Profit %:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtProfit
        '
        Me.TxtProfit.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtProfit.Location = New System.Drawing.Point(59, 49)
        Me.TxtProfit.Multiline = True
        Me.TxtProfit.Name = "TxtProfit"
        Me.TxtProfit.ReadOnly = True
        Me.TxtProfit.Size = New System.Drawing.Size(69, 17)
        Me.TxtProfit.TabIndex = 5
        '
        'TxtNet
        '
        Me.TxtNet.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtNet.Location = New System.Drawing.Point(59, 31)
        Me.TxtNet.Multiline = True
        Me.TxtNet.Name = "TxtNet"
        Me.TxtNet.ReadOnly = True
        Me.TxtNet.Size = New System.Drawing.Size(69, 17)
        Me.TxtNet.TabIndex = 4
        '
        'TxtCost
        '
        Me.TxtCost.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtCost.Location = New System.Drawing.Point(59, 13)
        Me.TxtCost.Multiline = True
        Me.TxtCost.Name = "TxtCost"
        Me.TxtCost.ReadOnly = True
        Me.TxtCost.Size = New System.Drawing.Size(69, 17)
        Me.TxtCost.TabIndex = 3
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
        Me.Label21.Image = My.Resources.Resources.LblBackGround
        Me.Label21.Location = New System.Drawing.Point(6, 13)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(58, 17)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Net Cost:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PBarProfit
        '
        Me.PBarProfit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PBarProfit.Location = New System.Drawing.Point(24, 88)
        Me.PBarProfit.Maximum = 500
        Me.PBarProfit.Name = "PBarProfit"
        Me.PBarProfit.Size = New System.Drawing.Size(335, 10)
        Me.PBarProfit.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PBarProfit.TabIndex = 7
        Me.TTInvoice.SetToolTip(Me.PBarProfit, "Profit of this invoice upto 500%")
        '
        'Lbl500
        '
        Me.Lbl500.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lbl500.AutoSize = True
        Me.Lbl500.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl500.Location = New System.Drawing.Point(360, 86)
        Me.Lbl500.Name = "Lbl500"
        Me.Lbl500.Size = New System.Drawing.Size(34, 13)
        Me.Lbl500.TabIndex = 13
        Me.Lbl500.Text = "500%"
        '
        'Lbl0
        '
        Me.Lbl0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lbl0.AutoSize = True
        Me.Lbl0.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl0.Location = New System.Drawing.Point(4, 86)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.Size = New System.Drawing.Size(22, 13)
        Me.Lbl0.TabIndex = 12
        Me.Lbl0.Text = "0%"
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
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgPreInv.DefaultCellStyle = DataGridViewCellStyle3
        Me.DtgPreInv.Location = New System.Drawing.Point(1, 1)
        Me.DtgPreInv.Name = "DtgPreInv"
        Me.DtgPreInv.RowHeadersVisible = False
        Me.DtgPreInv.Size = New System.Drawing.Size(256, 75)
        Me.DtgPreInv.TabIndex = 15
        Me.TTInvoice.SetToolTip(Me.DtgPreInv, "Press the small 'T' button to the right side" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of this box to view this customers" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "p" & _
                "revious invoices and totals.")
        '
        'GrpBoxCredLim
        '
        Me.GrpBoxCredLim.Controls.Add(Me.LblAccBal)
        Me.GrpBoxCredLim.Controls.Add(Me.LblAccBalance)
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
        Me.LblAccBal.TabIndex = 19
        Me.LblAccBal.Text = "0"
        Me.LblAccBal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LblAccBalance
        '
        Me.LblAccBalance.AutoSize = True
        Me.LblAccBalance.Location = New System.Drawing.Point(1, 57)
        Me.LblAccBalance.Name = "LblAccBalance"
        Me.LblAccBalance.Size = New System.Drawing.Size(49, 13)
        Me.LblAccBalance.TabIndex = 15
        Me.LblAccBalance.Text = "Balance:"
        Me.TTInvoice.SetToolTip(Me.LblAccBalance, "Your customers outstanding account balance")
        '
        'LblCredLim
        '
        Me.LblCredLim.Location = New System.Drawing.Point(59, 38)
        Me.LblCredLim.Name = "LblCredLim"
        Me.LblCredLim.Size = New System.Drawing.Size(64, 13)
        Me.LblCredLim.TabIndex = 18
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
        Me.LblTotals.TabIndex = 17
        Me.LblTotals.Text = "Account Totals:"
        '
        'LblCreditLimit
        '
        Me.LblCreditLimit.AutoSize = True
        Me.LblCreditLimit.Location = New System.Drawing.Point(1, 38)
        Me.LblCreditLimit.Name = "LblCreditLimit"
        Me.LblCreditLimit.Size = New System.Drawing.Size(61, 13)
        Me.LblCreditLimit.TabIndex = 16
        Me.LblCreditLimit.Text = "Credit Limit:"
        Me.TTInvoice.SetToolTip(Me.LblCreditLimit, "Your customers credit limit")
        '
        'GrpBoxTotals
        '
        Me.GrpBoxTotals.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpBoxTotals.Controls.Add(Me.TxtDiscPercent)
        Me.GrpBoxTotals.Controls.Add(Me.LblDiscount)
        Me.GrpBoxTotals.Controls.Add(Me.LblPercent)
        Me.GrpBoxTotals.Controls.Add(Me.TxtDiscount)
        Me.GrpBoxTotals.Controls.Add(Me.Label32)
        Me.GrpBoxTotals.Controls.Add(Me.TxtVAT)
        Me.GrpBoxTotals.Controls.Add(Me.LblTaxName)
        Me.GrpBoxTotals.Controls.Add(Me.TxtTotal)
        Me.GrpBoxTotals.Controls.Add(Me.TxtNetTotal)
        Me.GrpBoxTotals.Controls.Add(Me.LblNetTotal)
        Me.GrpBoxTotals.Controls.Add(Me.Label15)
        Me.GrpBoxTotals.Location = New System.Drawing.Point(810, 7)
        Me.GrpBoxTotals.Name = "GrpBoxTotals"
        Me.GrpBoxTotals.Size = New System.Drawing.Size(184, 90)
        Me.GrpBoxTotals.TabIndex = 0
        Me.GrpBoxTotals.TabStop = False
        Me.GrpBoxTotals.Text = "Total Sell Price"
        '
        'TxtDiscPercent
        '
        Me.TxtDiscPercent.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtDiscPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDiscPercent.Location = New System.Drawing.Point(63, 13)
        Me.TxtDiscPercent.MaxLength = 4
        Me.TxtDiscPercent.Name = "TxtDiscPercent"
        Me.TxtDiscPercent.Size = New System.Drawing.Size(30, 17)
        Me.TxtDiscPercent.TabIndex = 15
        Me.TxtDiscPercent.Visible = False
        '
        'LblDiscount
        '
        Me.LblDiscount.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDiscount.ForeColor = System.Drawing.Color.Yellow
        Me.LblDiscount.Image = CType(resources.GetObject("LblDiscount.Image"), System.Drawing.Image)
        Me.LblDiscount.Location = New System.Drawing.Point(6, 13)
        Me.LblDiscount.Name = "LblDiscount"
        Me.LblDiscount.Size = New System.Drawing.Size(58, 17)
        Me.LblDiscount.TabIndex = 8
        Me.LblDiscount.Text = "Discount: -"
        Me.LblDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblDiscount.Visible = False
        '
        'LblPercent
        '
        Me.LblPercent.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblPercent.ForeColor = System.Drawing.Color.Yellow
        Me.LblPercent.Image = CType(resources.GetObject("LblPercent.Image"), System.Drawing.Image)
        Me.LblPercent.Location = New System.Drawing.Point(92, 13)
        Me.LblPercent.Name = "LblPercent"
        Me.LblPercent.Size = New System.Drawing.Size(14, 17)
        Me.LblPercent.TabIndex = 14
        Me.LblPercent.Text = "%"
        Me.LblPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblPercent.Visible = False
        '
        'TxtDiscount
        '
        Me.TxtDiscount.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtDiscount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDiscount.Location = New System.Drawing.Point(106, 13)
        Me.TxtDiscount.Multiline = True
        Me.TxtDiscount.Name = "TxtDiscount"
        Me.TxtDiscount.ReadOnly = True
        Me.TxtDiscount.Size = New System.Drawing.Size(72, 17)
        Me.TxtDiscount.TabIndex = 9
        Me.TxtDiscount.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(46, 15)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(84, 13)
        Me.Label32.TabIndex = 14
        Me.Label32.Text = "Invoice totals"
        '
        'TxtVAT
        '
        Me.TxtVAT.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtVAT.Location = New System.Drawing.Point(106, 49)
        Me.TxtVAT.Multiline = True
        Me.TxtVAT.Name = "TxtVAT"
        Me.TxtVAT.ReadOnly = True
        Me.TxtVAT.Size = New System.Drawing.Size(72, 17)
        Me.TxtVAT.TabIndex = 6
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
        'TxtTotal
        '
        Me.TxtTotal.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtTotal.Location = New System.Drawing.Point(106, 67)
        Me.TxtTotal.Multiline = True
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(72, 17)
        Me.TxtTotal.TabIndex = 7
        '
        'TxtNetTotal
        '
        Me.TxtNetTotal.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtNetTotal.Location = New System.Drawing.Point(106, 31)
        Me.TxtNetTotal.Multiline = True
        Me.TxtNetTotal.Name = "TxtNetTotal"
        Me.TxtNetTotal.ReadOnly = True
        Me.TxtNetTotal.Size = New System.Drawing.Size(72, 17)
        Me.TxtNetTotal.TabIndex = 5
        '
        'LblNetTotal
        '
        Me.LblNetTotal.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblNetTotal.ForeColor = System.Drawing.SystemColors.Window
        Me.LblNetTotal.Image = My.Resources.Resources.LblBackGround
        Me.LblNetTotal.Location = New System.Drawing.Point(6, 31)
        Me.LblNetTotal.Name = "LblNetTotal"
        Me.LblNetTotal.Size = New System.Drawing.Size(100, 17)
        Me.LblNetTotal.TabIndex = 3
        Me.LblNetTotal.Text = "Net Total:"
        Me.LblNetTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'TcInvDetails
        '
        Me.TcInvDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TcInvDetails.Controls.Add(Me.TcpInvDetails)
        Me.TcInvDetails.Controls.Add(Me.TcpDelAdd)
        Me.TcInvDetails.Controls.Add(Me.TcpInvNotes)
        Me.TcInvDetails.Controls.Add(Me.TcpSerials)
        Me.TcInvDetails.Controls.Add(Me.TcpPayments)
        Me.TcInvDetails.Controls.Add(Me.TcpText)
        Me.TcInvDetails.Controls.Add(Me.TcpCoup)
        Me.TcInvDetails.Controls.Add(Me.TcpEmail)
        Me.TcInvDetails.Controls.Add(Me.TcpCalendar)
        Me.TcInvDetails.Controls.Add(Me.TCPOnlinePostcodeSearch)
        Me.TcInvDetails.Location = New System.Drawing.Point(0, 0)
        Me.TcInvDetails.Name = "TcInvDetails"
        Me.TcInvDetails.SelectedIndex = 0
        Me.TcInvDetails.Size = New System.Drawing.Size(1003, 152)
        Me.TcInvDetails.TabIndex = 0
        '
        'TcpInvDetails
        '
        Me.TcpInvDetails.BackColor = System.Drawing.SystemColors.Control
        Me.TcpInvDetails.Controls.Add(Me.TxtCustPo)
        Me.TcpInvDetails.Controls.Add(Me.Label13)
        Me.TcpInvDetails.Controls.Add(Me.BtnCopyAddress)
        Me.TcpInvDetails.Controls.Add(Me.BtnCustMap)
        Me.TcpInvDetails.Controls.Add(Me.TxtFromWhere)
        Me.TcpInvDetails.Controls.Add(Me.TxtCustRef)
        Me.TcpInvDetails.Controls.Add(Me.BtnRefreshRate)
        Me.TcpInvDetails.Controls.Add(Me.LblInfo)
        Me.TcpInvDetails.Controls.Add(Me.Label39)
        Me.TcpInvDetails.Controls.Add(Me.Label11)
        Me.TcpInvDetails.Controls.Add(Me.BtnRefund)
        Me.TcpInvDetails.Controls.Add(Me.BtnPrnInv)
        Me.TcpInvDetails.Controls.Add(Me.BtnPostInv)
        Me.TcpInvDetails.Controls.Add(Me.BtnCanSavInv)
        Me.TcpInvDetails.Controls.Add(Me.BtnDelInv)
        Me.TcpInvDetails.Controls.Add(Me.BtnSaveInv)
        Me.TcpInvDetails.Controls.Add(Me.BtnCustomers)
        Me.TcpInvDetails.Controls.Add(Me.TxtCustPostCode)
        Me.TcpInvDetails.Controls.Add(Me.TxtCustAddress)
        Me.TcpInvDetails.Controls.Add(Me.Label3)
        Me.TcpInvDetails.Controls.Add(Me.LblPostZip)
        Me.TcpInvDetails.Controls.Add(Me.CmbBoxBand)
        Me.TcpInvDetails.Controls.Add(Me.TxtCustName)
        Me.TcpInvDetails.Controls.Add(Me.TxtCustCompName)
        Me.TcpInvDetails.Controls.Add(Me.BtnEmailCust)
        Me.TcpInvDetails.Controls.Add(Me.Label12)
        Me.TcpInvDetails.Controls.Add(Me.ChkBoxPosted)
        Me.TcpInvDetails.Controls.Add(Me.ChkBoxPrinted)
        Me.TcpInvDetails.Controls.Add(Me.ChkBoxPaid)
        Me.TcpInvDetails.Controls.Add(Me.BtnAccInfo)
        Me.TcpInvDetails.Controls.Add(Me.TxtCustEmail)
        Me.TcpInvDetails.Controls.Add(Me.Label10)
        Me.TcpInvDetails.Controls.Add(Me.TxtCustFax)
        Me.TcpInvDetails.Controls.Add(Me.Label9)
        Me.TcpInvDetails.Controls.Add(Me.TxtCustTelephone)
        Me.TcpInvDetails.Controls.Add(Me.Label8)
        Me.TcpInvDetails.Controls.Add(Me.TxtInvDate)
        Me.TcpInvDetails.Controls.Add(Me.Label7)
        Me.TcpInvDetails.Controls.Add(Me.TxtInvNo)
        Me.TcpInvDetails.Controls.Add(Me.Label6)
        Me.TcpInvDetails.Controls.Add(Me.TxtCustAccno)
        Me.TcpInvDetails.Controls.Add(Me.Label5)
        Me.TcpInvDetails.Controls.Add(Me.Label2)
        Me.TcpInvDetails.Controls.Add(Me.Label1)
        Me.TcpInvDetails.Location = New System.Drawing.Point(4, 22)
        Me.TcpInvDetails.Name = "TcpInvDetails"
        Me.TcpInvDetails.Size = New System.Drawing.Size(995, 126)
        Me.TcpInvDetails.TabIndex = 0
        Me.TcpInvDetails.Text = "Details"
        '
        'TxtCustPo
        '
        Me.TxtCustPo.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtCustPo.Location = New System.Drawing.Point(621, 63)
        Me.TxtCustPo.MaxLength = 18
        Me.TxtCustPo.Name = "TxtCustPo"
        Me.TxtCustPo.ReadOnly = True
        Me.TxtCustPo.Size = New System.Drawing.Size(114, 20)
        Me.TxtCustPo.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Image = CType(resources.GetObject("Label13.Image"), System.Drawing.Image)
        Me.Label13.Location = New System.Drawing.Point(541, 63)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 20)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "Customer PO:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnCopyAddress
        '
        Me.BtnCopyAddress.Enabled = False
        Me.BtnCopyAddress.Image = CType(resources.GetObject("BtnCopyAddress.Image"), System.Drawing.Image)
        Me.BtnCopyAddress.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCopyAddress.Location = New System.Drawing.Point(193, 104)
        Me.BtnCopyAddress.Name = "BtnCopyAddress"
        Me.BtnCopyAddress.Size = New System.Drawing.Size(22, 22)
        Me.BtnCopyAddress.TabIndex = 83
        Me.TTInvoice.SetToolTip(Me.BtnCopyAddress, "Copy names and address details to the clipboard")
        Me.BtnCopyAddress.UseVisualStyleBackColor = True
        '
        'BtnCustMap
        '
        Me.BtnCustMap.Enabled = False
        Me.BtnCustMap.Image = CType(resources.GetObject("BtnCustMap.Image"), System.Drawing.Image)
        Me.BtnCustMap.Location = New System.Drawing.Point(172, 104)
        Me.BtnCustMap.Name = "BtnCustMap"
        Me.BtnCustMap.Size = New System.Drawing.Size(22, 22)
        Me.BtnCustMap.TabIndex = 82
        Me.TTInvoice.SetToolTip(Me.BtnCustMap, "Get directions using Google maps")
        Me.BtnCustMap.UseVisualStyleBackColor = True
        '
        'TxtFromWhere
        '
        Me.TxtFromWhere.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtFromWhere.Enabled = False
        Me.TxtFromWhere.Location = New System.Drawing.Point(621, 105)
        Me.TxtFromWhere.Name = "TxtFromWhere"
        Me.TxtFromWhere.ReadOnly = True
        Me.TxtFromWhere.Size = New System.Drawing.Size(114, 20)
        Me.TxtFromWhere.TabIndex = 9
        '
        'TxtCustRef
        '
        Me.TxtCustRef.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtCustRef.Location = New System.Drawing.Point(621, 84)
        Me.TxtCustRef.MaxLength = 18
        Me.TxtCustRef.Name = "TxtCustRef"
        Me.TxtCustRef.ReadOnly = True
        Me.TxtCustRef.Size = New System.Drawing.Size(114, 20)
        Me.TxtCustRef.TabIndex = 44
        '
        'BtnRefreshRate
        '
        Me.BtnRefreshRate.Enabled = False
        Me.BtnRefreshRate.Image = CType(resources.GetObject("BtnRefreshRate.Image"), System.Drawing.Image)
        Me.BtnRefreshRate.Location = New System.Drawing.Point(713, -1)
        Me.BtnRefreshRate.Name = "BtnRefreshRate"
        Me.BtnRefreshRate.Size = New System.Drawing.Size(23, 23)
        Me.BtnRefreshRate.TabIndex = 46
        Me.TTInvoice.SetToolTip(Me.BtnRefreshRate, "Refresh all the prices in the items list below. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Select the 'Sell Rate' then c" & _
                "lick this button.")
        Me.BtnRefreshRate.UseVisualStyleBackColor = True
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
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Image = CType(resources.GetObject("Label39.Image"), System.Drawing.Image)
        Me.Label39.Location = New System.Drawing.Point(541, 84)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(83, 20)
        Me.Label39.TabIndex = 45
        Me.Label39.Text = "Customer Ref:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.Label11.Location = New System.Drawing.Point(541, 105)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 20)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "From Where:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnRefund
        '
        Me.BtnRefund.Enabled = False
        Me.BtnRefund.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRefund.Image = CType(resources.GetObject("BtnRefund.Image"), System.Drawing.Image)
        Me.BtnRefund.Location = New System.Drawing.Point(59, 82)
        Me.BtnRefund.Name = "BtnRefund"
        Me.BtnRefund.Size = New System.Drawing.Size(23, 23)
        Me.BtnRefund.TabIndex = 16
        Me.TTInvoice.SetToolTip(Me.BtnRefund, "Give the customer a refund")
        Me.BtnRefund.UseVisualStyleBackColor = True
        '
        'BtnPrnInv
        '
        Me.BtnPrnInv.Enabled = False
        Me.BtnPrnInv.Image = CType(resources.GetObject("BtnPrnInv.Image"), System.Drawing.Image)
        Me.BtnPrnInv.Location = New System.Drawing.Point(37, 82)
        Me.BtnPrnInv.Name = "BtnPrnInv"
        Me.BtnPrnInv.Size = New System.Drawing.Size(23, 23)
        Me.BtnPrnInv.TabIndex = 15
        Me.TTInvoice.SetToolTip(Me.BtnPrnInv, "Print invoice")
        Me.BtnPrnInv.UseVisualStyleBackColor = True
        '
        'BtnPostInv
        '
        Me.BtnPostInv.Enabled = False
        Me.BtnPostInv.Image = CType(resources.GetObject("BtnPostInv.Image"), System.Drawing.Image)
        Me.BtnPostInv.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnPostInv.Location = New System.Drawing.Point(81, 60)
        Me.BtnPostInv.Name = "BtnPostInv"
        Me.BtnPostInv.Size = New System.Drawing.Size(23, 23)
        Me.BtnPostInv.TabIndex = 13
        Me.TTInvoice.SetToolTip(Me.BtnPostInv, "Post invoice - Have you given invoice to customer")
        Me.BtnPostInv.UseVisualStyleBackColor = True
        '
        'BtnCanSavInv
        '
        Me.BtnCanSavInv.Enabled = False
        Me.BtnCanSavInv.Image = CType(resources.GetObject("BtnCanSavInv.Image"), System.Drawing.Image)
        Me.BtnCanSavInv.Location = New System.Drawing.Point(59, 60)
        Me.BtnCanSavInv.Name = "BtnCanSavInv"
        Me.BtnCanSavInv.Size = New System.Drawing.Size(23, 23)
        Me.BtnCanSavInv.TabIndex = 12
        Me.TTInvoice.SetToolTip(Me.BtnCanSavInv, "Cancel Edit/New invoice")
        Me.BtnCanSavInv.UseVisualStyleBackColor = True
        '
        'BtnDelInv
        '
        Me.BtnDelInv.Enabled = False
        Me.BtnDelInv.Image = CType(resources.GetObject("BtnDelInv.Image"), System.Drawing.Image)
        Me.BtnDelInv.Location = New System.Drawing.Point(15, 82)
        Me.BtnDelInv.Name = "BtnDelInv"
        Me.BtnDelInv.Size = New System.Drawing.Size(23, 23)
        Me.BtnDelInv.TabIndex = 14
        Me.TTInvoice.SetToolTip(Me.BtnDelInv, "Delete invoice")
        Me.BtnDelInv.UseVisualStyleBackColor = True
        '
        'BtnSaveInv
        '
        Me.BtnSaveInv.Enabled = False
        Me.BtnSaveInv.Image = CType(resources.GetObject("BtnSaveInv.Image"), System.Drawing.Image)
        Me.BtnSaveInv.Location = New System.Drawing.Point(37, 60)
        Me.BtnSaveInv.Name = "BtnSaveInv"
        Me.BtnSaveInv.Size = New System.Drawing.Size(23, 23)
        Me.BtnSaveInv.TabIndex = 11
        Me.TTInvoice.SetToolTip(Me.BtnSaveInv, "Save or Update this invoice")
        Me.BtnSaveInv.UseVisualStyleBackColor = True
        '
        'BtnCustomers
        '
        Me.BtnCustomers.BackColor = System.Drawing.SystemColors.Control
        Me.BtnCustomers.Enabled = False
        Me.BtnCustomers.Image = CType(resources.GetObject("BtnCustomers.Image"), System.Drawing.Image)
        Me.BtnCustomers.Location = New System.Drawing.Point(15, 60)
        Me.BtnCustomers.Name = "BtnCustomers"
        Me.BtnCustomers.Size = New System.Drawing.Size(23, 23)
        Me.BtnCustomers.TabIndex = 10
        Me.TTInvoice.SetToolTip(Me.BtnCustomers, "Pick or Create a customer")
        Me.BtnCustomers.UseVisualStyleBackColor = True
        '
        'TxtCustPostCode
        '
        Me.TxtCustPostCode.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtCustPostCode.Location = New System.Drawing.Point(112, 105)
        Me.TxtCustPostCode.Name = "TxtCustPostCode"
        Me.TxtCustPostCode.ReadOnly = True
        Me.TxtCustPostCode.Size = New System.Drawing.Size(60, 20)
        Me.TxtCustPostCode.TabIndex = 3
        '
        'TxtCustAddress
        '
        Me.TxtCustAddress.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtCustAddress.Location = New System.Drawing.Point(112, 42)
        Me.TxtCustAddress.Multiline = True
        Me.TxtCustAddress.Name = "TxtCustAddress"
        Me.TxtCustAddress.ReadOnly = True
        Me.TxtCustAddress.Size = New System.Drawing.Size(176, 62)
        Me.TxtCustAddress.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(8, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 18)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Invoice Address:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPostZip
        '
        Me.LblPostZip.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblPostZip.ForeColor = System.Drawing.Color.White
        Me.LblPostZip.Image = CType(resources.GetObject("LblPostZip.Image"), System.Drawing.Image)
        Me.LblPostZip.Location = New System.Drawing.Point(8, 105)
        Me.LblPostZip.Name = "LblPostZip"
        Me.LblPostZip.Size = New System.Drawing.Size(108, 20)
        Me.LblPostZip.TabIndex = 6
        Me.LblPostZip.Text = ":"
        Me.LblPostZip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbBoxBand
        '
        Me.CmbBoxBand.BackColor = System.Drawing.Color.PowderBlue
        Me.CmbBoxBand.Enabled = False
        Me.CmbBoxBand.FormattingEnabled = True
        Me.CmbBoxBand.Location = New System.Drawing.Point(621, 0)
        Me.CmbBoxBand.Name = "CmbBoxBand"
        Me.CmbBoxBand.Size = New System.Drawing.Size(92, 21)
        Me.CmbBoxBand.TabIndex = 7
        Me.TTInvoice.SetToolTip(Me.CmbBoxBand, "Set the sell rate for items that you are selling.")
        '
        'TxtCustName
        '
        Me.TxtCustName.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtCustName.Location = New System.Drawing.Point(112, 21)
        Me.TxtCustName.Name = "TxtCustName"
        Me.TxtCustName.ReadOnly = True
        Me.TxtCustName.Size = New System.Drawing.Size(176, 20)
        Me.TxtCustName.TabIndex = 1
        '
        'TxtCustCompName
        '
        Me.TxtCustCompName.BackColor = System.Drawing.Color.PowderBlue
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
        Me.BtnEmailCust.TabIndex = 43
        Me.TTInvoice.SetToolTip(Me.BtnEmailCust, "Email invoice to customer")
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Image = CType(resources.GetObject("Label12.Image"), System.Drawing.Image)
        Me.Label12.Location = New System.Drawing.Point(541, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 21)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "Sell Rate:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkBoxPosted
        '
        Me.ChkBoxPosted.Enabled = False
        Me.ChkBoxPosted.Location = New System.Drawing.Point(455, 24)
        Me.ChkBoxPosted.Name = "ChkBoxPosted"
        Me.ChkBoxPosted.Size = New System.Drawing.Size(64, 15)
        Me.ChkBoxPosted.TabIndex = 23
        Me.ChkBoxPosted.Text = "Posted"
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
        Me.TTInvoice.SetToolTip(Me.BtnAccInfo, "View customer information")
        '
        'TxtCustEmail
        '
        Me.TxtCustEmail.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtCustEmail.Location = New System.Drawing.Point(376, 105)
        Me.TxtCustEmail.Name = "TxtCustEmail"
        Me.TxtCustEmail.ReadOnly = True
        Me.TxtCustEmail.Size = New System.Drawing.Size(114, 20)
        Me.TxtCustEmail.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label10.ForeColor = System.Drawing.Color.White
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
        Me.TxtCustFax.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtCustFax.Location = New System.Drawing.Point(376, 84)
        Me.TxtCustFax.Name = "TxtCustFax"
        Me.TxtCustFax.ReadOnly = True
        Me.TxtCustFax.Size = New System.Drawing.Size(135, 20)
        Me.TxtCustFax.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label9.ForeColor = System.Drawing.Color.White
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
        Me.TxtCustTelephone.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtCustTelephone.Location = New System.Drawing.Point(376, 63)
        Me.TxtCustTelephone.Name = "TxtCustTelephone"
        Me.TxtCustTelephone.ReadOnly = True
        Me.TxtCustTelephone.Size = New System.Drawing.Size(135, 20)
        Me.TxtCustTelephone.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Image = CType(resources.GetObject("Label8.Image"), System.Drawing.Image)
        Me.Label8.Location = New System.Drawing.Point(320, 63)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 20)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Phone:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtInvDate
        '
        Me.TxtInvDate.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtInvDate.Location = New System.Drawing.Point(376, 42)
        Me.TxtInvDate.Name = "TxtInvDate"
        Me.TxtInvDate.ReadOnly = True
        Me.TxtInvDate.Size = New System.Drawing.Size(75, 20)
        Me.TxtInvDate.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Image = CType(resources.GetObject("Label7.Image"), System.Drawing.Image)
        Me.Label7.Location = New System.Drawing.Point(320, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 20)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Inv Date:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtInvNo
        '
        Me.TxtInvNo.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtInvNo.Location = New System.Drawing.Point(376, 21)
        Me.TxtInvNo.Name = "TxtInvNo"
        Me.TxtInvNo.ReadOnly = True
        Me.TxtInvNo.Size = New System.Drawing.Size(75, 20)
        Me.TxtInvNo.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Image = CType(resources.GetObject("Label6.Image"), System.Drawing.Image)
        Me.Label6.Location = New System.Drawing.Point(320, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 20)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Inv No."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustAccno
        '
        Me.TxtCustAccno.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtCustAccno.Location = New System.Drawing.Point(376, 0)
        Me.TxtCustAccno.Name = "TxtCustAccno"
        Me.TxtCustAccno.ReadOnly = True
        Me.TxtCustAccno.Size = New System.Drawing.Size(54, 20)
        Me.TxtCustAccno.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label5.ForeColor = System.Drawing.Color.White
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
        Me.Label2.ForeColor = System.Drawing.Color.White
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
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(8, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Comp / Cust:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TcpDelAdd
        '
        Me.TcpDelAdd.BackColor = System.Drawing.SystemColors.Control
        Me.TcpDelAdd.Controls.Add(Me.BtnCopyDelAddress)
        Me.TcpDelAdd.Controls.Add(Me.BtnCustDelMap)
        Me.TcpDelAdd.Controls.Add(Me.BtnEmailDelCust)
        Me.TcpDelAdd.Controls.Add(Me.TxtCustDelEmail)
        Me.TcpDelAdd.Controls.Add(Me.TxtCustDelTelephone)
        Me.TcpDelAdd.Controls.Add(Me.TxtCustDelAddress)
        Me.TcpDelAdd.Controls.Add(Me.TxtCustDelPostCode)
        Me.TcpDelAdd.Controls.Add(Me.TxtCustDelName)
        Me.TcpDelAdd.Controls.Add(Me.TxtCustDelCompName)
        Me.TcpDelAdd.Controls.Add(Me.Label36)
        Me.TcpDelAdd.Controls.Add(Me.Label37)
        Me.TcpDelAdd.Controls.Add(Me.LblPostZip2)
        Me.TcpDelAdd.Controls.Add(Me.Label18)
        Me.TcpDelAdd.Controls.Add(Me.Label19)
        Me.TcpDelAdd.Controls.Add(Me.Label20)
        Me.TcpDelAdd.ForeColor = System.Drawing.Color.White
        Me.TcpDelAdd.Location = New System.Drawing.Point(4, 22)
        Me.TcpDelAdd.Name = "TcpDelAdd"
        Me.TcpDelAdd.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpDelAdd.Size = New System.Drawing.Size(995, 126)
        Me.TcpDelAdd.TabIndex = 3
        Me.TcpDelAdd.Text = "Delivery Address"
        '
        'BtnCopyDelAddress
        '
        Me.BtnCopyDelAddress.Image = CType(resources.GetObject("BtnCopyDelAddress.Image"), System.Drawing.Image)
        Me.BtnCopyDelAddress.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCopyDelAddress.Location = New System.Drawing.Point(193, 104)
        Me.BtnCopyDelAddress.Name = "BtnCopyDelAddress"
        Me.BtnCopyDelAddress.Size = New System.Drawing.Size(22, 22)
        Me.BtnCopyDelAddress.TabIndex = 85
        Me.TTInvoice.SetToolTip(Me.BtnCopyDelAddress, "Copy names and address details to the clipboard")
        Me.BtnCopyDelAddress.UseVisualStyleBackColor = True
        '
        'BtnCustDelMap
        '
        Me.BtnCustDelMap.Image = CType(resources.GetObject("BtnCustDelMap.Image"), System.Drawing.Image)
        Me.BtnCustDelMap.Location = New System.Drawing.Point(172, 104)
        Me.BtnCustDelMap.Name = "BtnCustDelMap"
        Me.BtnCustDelMap.Size = New System.Drawing.Size(22, 22)
        Me.BtnCustDelMap.TabIndex = 84
        Me.TTInvoice.SetToolTip(Me.BtnCustDelMap, "Get directions using Google maps")
        Me.BtnCustDelMap.UseVisualStyleBackColor = True
        '
        'BtnEmailDelCust
        '
        Me.BtnEmailDelCust.Enabled = False
        Me.BtnEmailDelCust.Image = CType(resources.GetObject("BtnEmailDelCust.Image"), System.Drawing.Image)
        Me.BtnEmailDelCust.Location = New System.Drawing.Point(490, 20)
        Me.BtnEmailDelCust.Name = "BtnEmailDelCust"
        Me.BtnEmailDelCust.Size = New System.Drawing.Size(22, 22)
        Me.BtnEmailDelCust.TabIndex = 44
        Me.TTInvoice.SetToolTip(Me.BtnEmailDelCust, "Email invoice to customer")
        '
        'TxtCustDelEmail
        '
        Me.TxtCustDelEmail.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtCustDelEmail.Location = New System.Drawing.Point(376, 21)
        Me.TxtCustDelEmail.Name = "TxtCustDelEmail"
        Me.TxtCustDelEmail.ReadOnly = True
        Me.TxtCustDelEmail.Size = New System.Drawing.Size(114, 20)
        Me.TxtCustDelEmail.TabIndex = 20
        '
        'TxtCustDelTelephone
        '
        Me.TxtCustDelTelephone.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtCustDelTelephone.Location = New System.Drawing.Point(376, 0)
        Me.TxtCustDelTelephone.Name = "TxtCustDelTelephone"
        Me.TxtCustDelTelephone.ReadOnly = True
        Me.TxtCustDelTelephone.Size = New System.Drawing.Size(135, 20)
        Me.TxtCustDelTelephone.TabIndex = 19
        '
        'TxtCustDelAddress
        '
        Me.TxtCustDelAddress.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtCustDelAddress.Location = New System.Drawing.Point(112, 42)
        Me.TxtCustDelAddress.Multiline = True
        Me.TxtCustDelAddress.Name = "TxtCustDelAddress"
        Me.TxtCustDelAddress.ReadOnly = True
        Me.TxtCustDelAddress.Size = New System.Drawing.Size(176, 62)
        Me.TxtCustDelAddress.TabIndex = 12
        '
        'TxtCustDelPostCode
        '
        Me.TxtCustDelPostCode.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtCustDelPostCode.Location = New System.Drawing.Point(112, 105)
        Me.TxtCustDelPostCode.Name = "TxtCustDelPostCode"
        Me.TxtCustDelPostCode.ReadOnly = True
        Me.TxtCustDelPostCode.Size = New System.Drawing.Size(60, 20)
        Me.TxtCustDelPostCode.TabIndex = 15
        '
        'TxtCustDelName
        '
        Me.TxtCustDelName.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtCustDelName.Location = New System.Drawing.Point(112, 21)
        Me.TxtCustDelName.Name = "TxtCustDelName"
        Me.TxtCustDelName.ReadOnly = True
        Me.TxtCustDelName.Size = New System.Drawing.Size(176, 20)
        Me.TxtCustDelName.TabIndex = 11
        '
        'TxtCustDelCompName
        '
        Me.TxtCustDelCompName.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtCustDelCompName.Location = New System.Drawing.Point(112, 0)
        Me.TxtCustDelCompName.Name = "TxtCustDelCompName"
        Me.TxtCustDelCompName.ReadOnly = True
        Me.TxtCustDelCompName.Size = New System.Drawing.Size(176, 20)
        Me.TxtCustDelCompName.TabIndex = 8
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Image = CType(resources.GetObject("Label36.Image"), System.Drawing.Image)
        Me.Label36.Location = New System.Drawing.Point(320, 21)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(60, 20)
        Me.Label36.TabIndex = 22
        Me.Label36.Text = "Email:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Image = CType(resources.GetObject("Label37.Image"), System.Drawing.Image)
        Me.Label37.Location = New System.Drawing.Point(320, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(60, 20)
        Me.Label37.TabIndex = 21
        Me.Label37.Text = "Phone:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPostZip2
        '
        Me.LblPostZip2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblPostZip2.ForeColor = System.Drawing.Color.White
        Me.LblPostZip2.Image = CType(resources.GetObject("LblPostZip2.Image"), System.Drawing.Image)
        Me.LblPostZip2.Location = New System.Drawing.Point(8, 105)
        Me.LblPostZip2.Name = "LblPostZip2"
        Me.LblPostZip2.Size = New System.Drawing.Size(106, 20)
        Me.LblPostZip2.TabIndex = 14
        Me.LblPostZip2.Text = ":"
        Me.LblPostZip2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Image = CType(resources.GetObject("Label18.Image"), System.Drawing.Image)
        Me.Label18.Location = New System.Drawing.Point(8, 42)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(106, 18)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "Delivery Address:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Image = CType(resources.GetObject("Label19.Image"), System.Drawing.Image)
        Me.Label19.Location = New System.Drawing.Point(8, 21)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(106, 20)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "Comp Contact:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Image = CType(resources.GetObject("Label20.Image"), System.Drawing.Image)
        Me.Label20.Location = New System.Drawing.Point(8, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(106, 20)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "Comp / Cust:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TcpInvNotes
        '
        Me.TcpInvNotes.BackColor = System.Drawing.SystemColors.Control
        Me.TcpInvNotes.Controls.Add(Me.TxtInvNotes)
        Me.TcpInvNotes.Controls.Add(Me.BtnDateTime)
        Me.TcpInvNotes.Location = New System.Drawing.Point(4, 22)
        Me.TcpInvNotes.Name = "TcpInvNotes"
        Me.TcpInvNotes.Size = New System.Drawing.Size(995, 126)
        Me.TcpInvNotes.TabIndex = 1
        Me.TcpInvNotes.Text = "Notes"
        '
        'TxtInvNotes
        '
        Me.TxtInvNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtInvNotes.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtInvNotes.Location = New System.Drawing.Point(8, 32)
        Me.TxtInvNotes.Multiline = True
        Me.TxtInvNotes.Name = "TxtInvNotes"
        Me.TxtInvNotes.ReadOnly = True
        Me.TxtInvNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxtInvNotes.Size = New System.Drawing.Size(979, 91)
        Me.TxtInvNotes.TabIndex = 0
        '
        'BtnDateTime
        '
        Me.BtnDateTime.Enabled = False
        Me.BtnDateTime.Location = New System.Drawing.Point(8, 5)
        Me.BtnDateTime.Name = "BtnDateTime"
        Me.BtnDateTime.Size = New System.Drawing.Size(75, 23)
        Me.BtnDateTime.TabIndex = 1
        Me.BtnDateTime.Text = "D/T Stamp"
        Me.TTInvoice.SetToolTip(Me.BtnDateTime, "Date and Time stamp")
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
        Me.TxtEnterSerialNo.BackColor = System.Drawing.Color.PowderBlue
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
        Me.TxtSerials.BackColor = System.Drawing.Color.PowderBlue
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
        Me.TcpPayments.Controls.Add(Me.Button3)
        Me.TcpPayments.Controls.Add(Me.Button2)
        Me.TcpPayments.Controls.Add(Me.Button1)
        Me.TcpPayments.Controls.Add(Me.BtnOpenCashDrawer)
        Me.TcpPayments.Controls.Add(Me.DTPPayRecDate)
        Me.TcpPayments.Controls.Add(Me.TxtChequeNo)
        Me.TcpPayments.Controls.Add(Me.TxtAmountPaid)
        Me.TcpPayments.Controls.Add(Me.DtgPayments)
        Me.TcpPayments.Controls.Add(Me.LblAmountDue)
        Me.TcpPayments.Controls.Add(Me.BtnRemovePayment)
        Me.TcpPayments.Controls.Add(Me.BtnEnterPayment)
        Me.TcpPayments.Controls.Add(Me.BtnCopyAmount)
        Me.TcpPayments.Controls.Add(Me.Label26)
        Me.TcpPayments.Controls.Add(Me.Label24)
        Me.TcpPayments.Controls.Add(Me.Label25)
        Me.TcpPayments.Controls.Add(Me.LstBoxPaymentMethods)
        Me.TcpPayments.Location = New System.Drawing.Point(4, 22)
        Me.TcpPayments.Name = "TcpPayments"
        Me.TcpPayments.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpPayments.Size = New System.Drawing.Size(995, 126)
        Me.TcpPayments.TabIndex = 4
        Me.TcpPayments.Text = "Payments"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(675, 58)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 26
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(675, 33)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 25
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(675, 7)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 24
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'BtnOpenCashDrawer
        '
        Me.BtnOpenCashDrawer.Location = New System.Drawing.Point(620, 7)
        Me.BtnOpenCashDrawer.Name = "BtnOpenCashDrawer"
        Me.BtnOpenCashDrawer.Size = New System.Drawing.Size(49, 74)
        Me.BtnOpenCashDrawer.TabIndex = 22
        Me.BtnOpenCashDrawer.Text = "Open Cash Drawer"
        Me.TTInvoice.SetToolTip(Me.BtnOpenCashDrawer, "Bypass 'Enter' payment and open the cash drawer")
        Me.BtnOpenCashDrawer.UseVisualStyleBackColor = True
        Me.BtnOpenCashDrawer.Visible = False
        '
        'DTPPayRecDate
        '
        Me.DTPPayRecDate.Location = New System.Drawing.Point(465, 84)
        Me.DTPPayRecDate.Name = "DTPPayRecDate"
        Me.DTPPayRecDate.Size = New System.Drawing.Size(152, 20)
        Me.DTPPayRecDate.TabIndex = 21
        Me.TTInvoice.SetToolTip(Me.DTPPayRecDate, "Use this calendar to select the date " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "that you received your payment")
        '
        'TxtChequeNo
        '
        Me.TxtChequeNo.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtChequeNo.Location = New System.Drawing.Point(375, 84)
        Me.TxtChequeNo.Multiline = True
        Me.TxtChequeNo.Name = "TxtChequeNo"
        Me.TxtChequeNo.Size = New System.Drawing.Size(86, 19)
        Me.TxtChequeNo.TabIndex = 1
        '
        'TxtAmountPaid
        '
        Me.TxtAmountPaid.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtAmountPaid.Location = New System.Drawing.Point(375, 104)
        Me.TxtAmountPaid.Multiline = True
        Me.TxtAmountPaid.Name = "TxtAmountPaid"
        Me.TxtAmountPaid.Size = New System.Drawing.Size(86, 19)
        Me.TxtAmountPaid.TabIndex = 2
        '
        'DtgPayments
        '
        Me.DtgPayments.AllowUserToAddRows = False
        Me.DtgPayments.AllowUserToDeleteRows = False
        Me.DtgPayments.AllowUserToResizeColumns = False
        Me.DtgPayments.AllowUserToResizeRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DtgPayments.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DtgPayments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgPayments.DefaultCellStyle = DataGridViewCellStyle5
        Me.DtgPayments.Location = New System.Drawing.Point(190, 7)
        Me.DtgPayments.Name = "DtgPayments"
        Me.DtgPayments.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DtgPayments.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DtgPayments.RowHeadersVisible = False
        Me.DtgPayments.RowTemplate.Height = 17
        Me.DtgPayments.Size = New System.Drawing.Size(427, 74)
        Me.DtgPayments.TabIndex = 18
        '
        'LblAmountDue
        '
        Me.LblAmountDue.BackColor = System.Drawing.Color.PowderBlue
        Me.LblAmountDue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblAmountDue.Location = New System.Drawing.Point(190, 104)
        Me.LblAmountDue.Name = "LblAmountDue"
        Me.LblAmountDue.Size = New System.Drawing.Size(68, 19)
        Me.LblAmountDue.TabIndex = 15
        Me.LblAmountDue.Text = "0"
        Me.LblAmountDue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnRemovePayment
        '
        Me.BtnRemovePayment.Enabled = False
        Me.BtnRemovePayment.Location = New System.Drawing.Point(542, 104)
        Me.BtnRemovePayment.Name = "BtnRemovePayment"
        Me.BtnRemovePayment.Size = New System.Drawing.Size(75, 21)
        Me.BtnRemovePayment.TabIndex = 10
        Me.BtnRemovePayment.Text = "Remove"
        Me.TTInvoice.SetToolTip(Me.BtnRemovePayment, "Remove the payment")
        Me.BtnRemovePayment.UseVisualStyleBackColor = True
        '
        'BtnEnterPayment
        '
        Me.BtnEnterPayment.Enabled = False
        Me.BtnEnterPayment.Location = New System.Drawing.Point(465, 104)
        Me.BtnEnterPayment.Name = "BtnEnterPayment"
        Me.BtnEnterPayment.Size = New System.Drawing.Size(75, 21)
        Me.BtnEnterPayment.TabIndex = 9
        Me.BtnEnterPayment.Text = "Enter"
        Me.TTInvoice.SetToolTip(Me.BtnEnterPayment, "Enter the payment")
        Me.BtnEnterPayment.UseVisualStyleBackColor = True
        '
        'BtnCopyAmount
        '
        Me.BtnCopyAmount.Image = CType(resources.GetObject("BtnCopyAmount.Image"), System.Drawing.Image)
        Me.BtnCopyAmount.Location = New System.Drawing.Point(262, 104)
        Me.BtnCopyAmount.Name = "BtnCopyAmount"
        Me.BtnCopyAmount.Size = New System.Drawing.Size(39, 20)
        Me.BtnCopyAmount.TabIndex = 20
        Me.TTInvoice.SetToolTip(Me.BtnCopyAmount, "Copy full amount over to amount paid")
        Me.BtnCopyAmount.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Image = CType(resources.GetObject("Label26.Image"), System.Drawing.Image)
        Me.Label26.Location = New System.Drawing.Point(304, 84)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(71, 19)
        Me.Label26.TabIndex = 19
        Me.Label26.Text = "Cheque No."
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Image = CType(resources.GetObject("Label24.Image"), System.Drawing.Image)
        Me.Label24.Location = New System.Drawing.Point(190, 84)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(68, 19)
        Me.Label24.TabIndex = 14
        Me.Label24.Text = "Amount due:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Image = CType(resources.GetObject("Label25.Image"), System.Drawing.Image)
        Me.Label25.Location = New System.Drawing.Point(304, 104)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(71, 19)
        Me.Label25.TabIndex = 12
        Me.Label25.Text = "Amount paid:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LstBoxPaymentMethods
        '
        Me.LstBoxPaymentMethods.BackColor = System.Drawing.Color.PowderBlue
        Me.LstBoxPaymentMethods.FormattingEnabled = True
        Me.LstBoxPaymentMethods.Location = New System.Drawing.Point(7, 2)
        Me.LstBoxPaymentMethods.Name = "LstBoxPaymentMethods"
        Me.LstBoxPaymentMethods.Size = New System.Drawing.Size(177, 121)
        Me.LstBoxPaymentMethods.TabIndex = 0
        '
        'TcpText
        '
        Me.TcpText.BackColor = System.Drawing.SystemColors.Control
        Me.TcpText.Controls.Add(Me.Label41)
        Me.TcpText.Controls.Add(Me.TxtInvText)
        Me.TcpText.Controls.Add(Me.Label40)
        Me.TcpText.Controls.Add(Me.CmbBoxInvText)
        Me.TcpText.Controls.Add(Me.BtnClearInvText)
        Me.TcpText.Controls.Add(Me.BtnDeleteText)
        Me.TcpText.Controls.Add(Me.BtnSaveText)
        Me.TcpText.Controls.Add(Me.Label4)
        Me.TcpText.Controls.Add(Me.Label38)
        Me.TcpText.Controls.Add(Me.Label27)
        Me.TcpText.Controls.Add(Me.Label16)
        Me.TcpText.Location = New System.Drawing.Point(4, 22)
        Me.TcpText.Name = "TcpText"
        Me.TcpText.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpText.Size = New System.Drawing.Size(995, 126)
        Me.TcpText.TabIndex = 5
        Me.TcpText.Text = "Invoice Text"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(322, 24)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(18, 13)
        Me.Label41.TabIndex = 24
        Me.Label41.Text = "or"
        '
        'TxtInvText
        '
        Me.TxtInvText.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtInvText.Location = New System.Drawing.Point(81, 41)
        Me.TxtInvText.MaxLength = 255
        Me.TxtInvText.Multiline = True
        Me.TxtInvText.Name = "TxtInvText"
        Me.TxtInvText.Size = New System.Drawing.Size(237, 84)
        Me.TxtInvText.TabIndex = 1
        Me.TTInvoice.SetToolTip(Me.TxtInvText, "Press 'Return/Enter' at the end of each line in this box" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "NOTE: No more than 6 lines of tex" & _
                "t or 255 characters")
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(2, 72)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(78, 42)
        Me.Label40.TabIndex = 23
        Me.Label40.Text = "Maximum:-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6 Lines or" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "255 characters"
        '
        'CmbBoxInvText
        '
        Me.CmbBoxInvText.BackColor = System.Drawing.Color.PowderBlue
        Me.CmbBoxInvText.Location = New System.Drawing.Point(344, 41)
        Me.CmbBoxInvText.Name = "CmbBoxInvText"
        Me.CmbBoxInvText.Size = New System.Drawing.Size(320, 21)
        Me.CmbBoxInvText.TabIndex = 2
        Me.CmbBoxInvText.Text = "Select your saved invoice text"
        '
        'BtnClearInvText
        '
        Me.BtnClearInvText.Location = New System.Drawing.Point(344, 97)
        Me.BtnClearInvText.Name = "BtnClearInvText"
        Me.BtnClearInvText.Size = New System.Drawing.Size(75, 23)
        Me.BtnClearInvText.TabIndex = 7
        Me.BtnClearInvText.Text = "Clear Text"
        Me.BtnClearInvText.UseVisualStyleBackColor = True
        '
        'BtnDeleteText
        '
        Me.BtnDeleteText.Location = New System.Drawing.Point(589, 72)
        Me.BtnDeleteText.Name = "BtnDeleteText"
        Me.BtnDeleteText.Size = New System.Drawing.Size(75, 23)
        Me.BtnDeleteText.TabIndex = 6
        Me.BtnDeleteText.Text = "Delete"
        Me.BtnDeleteText.UseVisualStyleBackColor = True
        '
        'BtnSaveText
        '
        Me.BtnSaveText.Location = New System.Drawing.Point(344, 72)
        Me.BtnSaveText.Name = "BtnSaveText"
        Me.BtnSaveText.Size = New System.Drawing.Size(75, 23)
        Me.BtnSaveText.TabIndex = 3
        Me.BtnSaveText.Text = "Save"
        Me.BtnSaveText.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(258, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Create or select bottom lines of invoice text:"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Image = CType(resources.GetObject("Label38.Image"), System.Drawing.Image)
        Me.Label38.Location = New System.Drawing.Point(6, 41)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(75, 20)
        Me.Label38.TabIndex = 22
        Me.Label38.Text = "Invoice text:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Image = CType(resources.GetObject("Label27.Image"), System.Drawing.Image)
        Me.Label27.Location = New System.Drawing.Point(344, 21)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(320, 19)
        Me.Label27.TabIndex = 5
        Me.Label27.Text = "Select the text to use on this invoice:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Image = CType(resources.GetObject("Label16.Image"), System.Drawing.Image)
        Me.Label16.Location = New System.Drawing.Point(6, 21)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(312, 19)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Enter your invoice text below and then click the save button:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TcpCoup
        '
        Me.TcpCoup.BackColor = System.Drawing.SystemColors.Control
        Me.TcpCoup.Controls.Add(Me.Label42)
        Me.TcpCoup.Controls.Add(Me.BtnClearCoupText)
        Me.TcpCoup.Controls.Add(Me.BtnSaveCoupon)
        Me.TcpCoup.Controls.Add(Me.TxtCoupLine3)
        Me.TcpCoup.Controls.Add(Me.TxtCoupLine2)
        Me.TcpCoup.Controls.Add(Me.TxtCoupLine1)
        Me.TcpCoup.Controls.Add(Me.TxtCoupHeader)
        Me.TcpCoup.Controls.Add(Me.Label14)
        Me.TcpCoup.Controls.Add(Me.Label31)
        Me.TcpCoup.Controls.Add(Me.Label30)
        Me.TcpCoup.Controls.Add(Me.Label29)
        Me.TcpCoup.Controls.Add(Me.Label28)
        Me.TcpCoup.Location = New System.Drawing.Point(4, 22)
        Me.TcpCoup.Name = "TcpCoup"
        Me.TcpCoup.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpCoup.Size = New System.Drawing.Size(995, 126)
        Me.TcpCoup.TabIndex = 6
        Me.TcpCoup.Text = "Coupon Text"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Image = CType(resources.GetObject("Label42.Image"), System.Drawing.Image)
        Me.Label42.Location = New System.Drawing.Point(6, 21)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(349, 19)
        Me.Label42.TabIndex = 28
        Me.Label42.Text = "Enter coupon text then click the save button:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnClearCoupText
        '
        Me.BtnClearCoupText.Location = New System.Drawing.Point(469, 81)
        Me.BtnClearCoupText.Name = "BtnClearCoupText"
        Me.BtnClearCoupText.Size = New System.Drawing.Size(75, 23)
        Me.BtnClearCoupText.TabIndex = 27
        Me.BtnClearCoupText.Text = "Clear Text"
        Me.BtnClearCoupText.UseVisualStyleBackColor = True
        '
        'BtnSaveCoupon
        '
        Me.BtnSaveCoupon.Location = New System.Drawing.Point(388, 81)
        Me.BtnSaveCoupon.Name = "BtnSaveCoupon"
        Me.BtnSaveCoupon.Size = New System.Drawing.Size(75, 23)
        Me.BtnSaveCoupon.TabIndex = 26
        Me.BtnSaveCoupon.Text = "Save"
        Me.BtnSaveCoupon.UseVisualStyleBackColor = True
        '
        'TxtCoupLine3
        '
        Me.TxtCoupLine3.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtCoupLine3.Location = New System.Drawing.Point(81, 101)
        Me.TxtCoupLine3.MaxLength = 100
        Me.TxtCoupLine3.Multiline = True
        Me.TxtCoupLine3.Name = "TxtCoupLine3"
        Me.TxtCoupLine3.Size = New System.Drawing.Size(274, 19)
        Me.TxtCoupLine3.TabIndex = 5
        Me.TxtCoupLine3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtCoupLine2
        '
        Me.TxtCoupLine2.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtCoupLine2.Location = New System.Drawing.Point(81, 81)
        Me.TxtCoupLine2.MaxLength = 100
        Me.TxtCoupLine2.Multiline = True
        Me.TxtCoupLine2.Name = "TxtCoupLine2"
        Me.TxtCoupLine2.Size = New System.Drawing.Size(274, 19)
        Me.TxtCoupLine2.TabIndex = 4
        Me.TxtCoupLine2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtCoupLine1
        '
        Me.TxtCoupLine1.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtCoupLine1.ForeColor = System.Drawing.Color.Blue
        Me.TxtCoupLine1.Location = New System.Drawing.Point(81, 61)
        Me.TxtCoupLine1.MaxLength = 100
        Me.TxtCoupLine1.Multiline = True
        Me.TxtCoupLine1.Name = "TxtCoupLine1"
        Me.TxtCoupLine1.Size = New System.Drawing.Size(274, 19)
        Me.TxtCoupLine1.TabIndex = 3
        Me.TxtCoupLine1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtCoupHeader
        '
        Me.TxtCoupHeader.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtCoupHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCoupHeader.ForeColor = System.Drawing.Color.Red
        Me.TxtCoupHeader.Location = New System.Drawing.Point(81, 41)
        Me.TxtCoupHeader.MaxLength = 100
        Me.TxtCoupHeader.Multiline = True
        Me.TxtCoupHeader.Name = "TxtCoupHeader"
        Me.TxtCoupHeader.Size = New System.Drawing.Size(274, 19)
        Me.TxtCoupHeader.TabIndex = 1
        Me.TxtCoupHeader.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(7, 5)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(340, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Create text for printing on 'Standard Invoice With Coupon':"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Image = CType(resources.GetObject("Label31.Image"), System.Drawing.Image)
        Me.Label31.Location = New System.Drawing.Point(6, 101)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(75, 19)
        Me.Label31.TabIndex = 23
        Me.Label31.Text = "Line 3:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Image = CType(resources.GetObject("Label30.Image"), System.Drawing.Image)
        Me.Label30.Location = New System.Drawing.Point(6, 81)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(75, 19)
        Me.Label30.TabIndex = 22
        Me.Label30.Text = "Line 2:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Image = CType(resources.GetObject("Label29.Image"), System.Drawing.Image)
        Me.Label29.Location = New System.Drawing.Point(6, 61)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(75, 19)
        Me.Label29.TabIndex = 21
        Me.Label29.Text = "Line 1:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Image = CType(resources.GetObject("Label28.Image"), System.Drawing.Image)
        Me.Label28.Location = New System.Drawing.Point(6, 41)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(75, 19)
        Me.Label28.TabIndex = 20
        Me.Label28.Text = "Heading:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TcpEmail
        '
        Me.TcpEmail.BackColor = System.Drawing.SystemColors.Control
        Me.TcpEmail.Controls.Add(Me.TxtBody)
        Me.TcpEmail.Controls.Add(Me.BtnSendEmail)
        Me.TcpEmail.Controls.Add(Me.TxtFromEmail)
        Me.TcpEmail.Controls.Add(Me.TxtSubject)
        Me.TcpEmail.Controls.Add(Me.Label44)
        Me.TcpEmail.Controls.Add(Me.Label43)
        Me.TcpEmail.Controls.Add(Me.LblSubject)
        Me.TcpEmail.Location = New System.Drawing.Point(4, 22)
        Me.TcpEmail.Name = "TcpEmail"
        Me.TcpEmail.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpEmail.Size = New System.Drawing.Size(995, 126)
        Me.TcpEmail.TabIndex = 8
        Me.TcpEmail.Text = "Email"
        '
        'TxtBody
        '
        Me.TxtBody.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtBody.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtBody.Location = New System.Drawing.Point(112, 42)
        Me.TxtBody.Multiline = True
        Me.TxtBody.Name = "TxtBody"
        Me.TxtBody.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxtBody.Size = New System.Drawing.Size(875, 81)
        Me.TxtBody.TabIndex = 4
        '
        'BtnSendEmail
        '
        Me.BtnSendEmail.Enabled = False
        Me.BtnSendEmail.Location = New System.Drawing.Point(458, 10)
        Me.BtnSendEmail.Name = "BtnSendEmail"
        Me.BtnSendEmail.Size = New System.Drawing.Size(75, 23)
        Me.BtnSendEmail.TabIndex = 5
        Me.BtnSendEmail.Text = "Send Email"
        Me.BtnSendEmail.UseVisualStyleBackColor = True
        '
        'TxtFromEmail
        '
        Me.TxtFromEmail.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtFromEmail.Location = New System.Drawing.Point(112, 0)
        Me.TxtFromEmail.Name = "TxtFromEmail"
        Me.TxtFromEmail.Size = New System.Drawing.Size(317, 20)
        Me.TxtFromEmail.TabIndex = 3
        '
        'TxtSubject
        '
        Me.TxtSubject.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtSubject.Location = New System.Drawing.Point(112, 21)
        Me.TxtSubject.Name = "TxtSubject"
        Me.TxtSubject.Size = New System.Drawing.Size(317, 20)
        Me.TxtSubject.TabIndex = 0
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Image = My.Resources.Resources.LblBackGround
        Me.Label44.Location = New System.Drawing.Point(8, 42)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(108, 20)
        Me.Label44.TabIndex = 6
        Me.Label44.Text = "Email Text:"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Image = My.Resources.Resources.LblBackGround
        Me.Label43.Location = New System.Drawing.Point(8, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(108, 20)
        Me.Label43.TabIndex = 2
        Me.Label43.Text = "From email address:"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSubject
        '
        Me.LblSubject.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblSubject.ForeColor = System.Drawing.Color.White
        Me.LblSubject.Image = My.Resources.Resources.LblBackGround
        Me.LblSubject.Location = New System.Drawing.Point(8, 21)
        Me.LblSubject.Name = "LblSubject"
        Me.LblSubject.Size = New System.Drawing.Size(108, 20)
        Me.LblSubject.TabIndex = 1
        Me.LblSubject.Text = "Subject:"
        Me.LblSubject.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TcpCalendar
        '
        Me.TcpCalendar.BackColor = System.Drawing.SystemColors.Control
        Me.TcpCalendar.Controls.Add(Me.DTPReturnDate)
        Me.TcpCalendar.Controls.Add(Me.ChkBoxHiredOut)
        Me.TcpCalendar.Controls.Add(Me.ChkBoxReturned)
        Me.TcpCalendar.Controls.Add(Me.Label34)
        Me.TcpCalendar.Controls.Add(Me.Label33)
        Me.TcpCalendar.Location = New System.Drawing.Point(4, 22)
        Me.TcpCalendar.Name = "TcpCalendar"
        Me.TcpCalendar.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpCalendar.Size = New System.Drawing.Size(995, 126)
        Me.TcpCalendar.TabIndex = 7
        Me.TcpCalendar.Text = "Hire/Return"
        '
        'DTPReturnDate
        '
        Me.DTPReturnDate.Enabled = False
        Me.DTPReturnDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPReturnDate.Location = New System.Drawing.Point(134, 28)
        Me.DTPReturnDate.Name = "DTPReturnDate"
        Me.DTPReturnDate.Size = New System.Drawing.Size(181, 20)
        Me.DTPReturnDate.TabIndex = 50
        '
        'ChkBoxHiredOut
        '
        Me.ChkBoxHiredOut.AutoSize = True
        Me.ChkBoxHiredOut.Location = New System.Drawing.Point(12, 31)
        Me.ChkBoxHiredOut.Name = "ChkBoxHiredOut"
        Me.ChkBoxHiredOut.Size = New System.Drawing.Size(124, 17)
        Me.ChkBoxHiredOut.TabIndex = 51
        Me.ChkBoxHiredOut.Text = "Hired out - Return by"
        Me.ChkBoxHiredOut.UseVisualStyleBackColor = True
        '
        'ChkBoxReturned
        '
        Me.ChkBoxReturned.AutoSize = True
        Me.ChkBoxReturned.Location = New System.Drawing.Point(331, 31)
        Me.ChkBoxReturned.Name = "ChkBoxReturned"
        Me.ChkBoxReturned.Size = New System.Drawing.Size(242, 17)
        Me.ChkBoxReturned.TabIndex = 49
        Me.ChkBoxReturned.Text = "Hired out equipment has been returned today."
        Me.ChkBoxReturned.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(9, 58)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(189, 52)
        Me.Label34.TabIndex = 48
        Me.Label34.Text = "If you hire out equipment to customers." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use the above calendar to set the" & Global.Microsoft.VisualBasic.ChrW(13) & _
            Global.Microsoft.VisualBasic.ChrW(10) & "date that the equipment should" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "come back to you."
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(7, 5)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(196, 13)
        Me.Label33.TabIndex = 47
        Me.Label33.Text = "Calendar for hired out equipment:"
        '
        'TCPOnlinePostcodeSearch
        '
        Me.TCPOnlinePostcodeSearch.BackColor = System.Drawing.SystemColors.Control
        Me.TCPOnlinePostcodeSearch.Controls.Add(Me.ChkBoxDelAdd)
        Me.TCPOnlinePostcodeSearch.Controls.Add(Me.TxtHouseNoName)
        Me.TCPOnlinePostcodeSearch.Controls.Add(Me.Label68)
        Me.TCPOnlinePostcodeSearch.Controls.Add(Me.TxtSearchPostcodeDB)
        Me.TCPOnlinePostcodeSearch.Controls.Add(Me.Label70)
        Me.TCPOnlinePostcodeSearch.Controls.Add(Me.LblCreditLeft)
        Me.TCPOnlinePostcodeSearch.Controls.Add(Me.ChkBoxCounty)
        Me.TCPOnlinePostcodeSearch.Controls.Add(Me.LnkMoreCredit)
        Me.TCPOnlinePostcodeSearch.Controls.Add(Me.LstViewPostcodeResults)
        Me.TCPOnlinePostcodeSearch.Location = New System.Drawing.Point(4, 22)
        Me.TCPOnlinePostcodeSearch.Name = "TCPOnlinePostcodeSearch"
        Me.TCPOnlinePostcodeSearch.Size = New System.Drawing.Size(995, 126)
        Me.TCPOnlinePostcodeSearch.TabIndex = 9
        Me.TCPOnlinePostcodeSearch.Text = "Postcode Search"
        '
        'ChkBoxDelAdd
        '
        Me.ChkBoxDelAdd.AutoSize = True
        Me.ChkBoxDelAdd.Location = New System.Drawing.Point(546, 4)
        Me.ChkBoxDelAdd.Name = "ChkBoxDelAdd"
        Me.ChkBoxDelAdd.Size = New System.Drawing.Size(104, 17)
        Me.ChkBoxDelAdd.TabIndex = 110
        Me.ChkBoxDelAdd.Text = "Delivery address"
        Me.TTInvoice.SetToolTip(Me.ChkBoxDelAdd, "Copy the selected address" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to the delivery address")
        Me.ChkBoxDelAdd.UseVisualStyleBackColor = True
        '
        'TxtHouseNoName
        '
        Me.TxtHouseNoName.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtHouseNoName.Location = New System.Drawing.Point(103, 2)
        Me.TxtHouseNoName.Name = "TxtHouseNoName"
        Me.TxtHouseNoName.Size = New System.Drawing.Size(100, 20)
        Me.TxtHouseNoName.TabIndex = 108
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label68.ForeColor = System.Drawing.SystemColors.Window
        Me.Label68.Image = My.Resources.Resources.LblBackGround
        Me.Label68.Location = New System.Drawing.Point(8, 2)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(96, 20)
        Me.Label68.TabIndex = 107
        Me.Label68.Text = "House No./Name:"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSearchPostcodeDB
        '
        Me.TxtSearchPostcodeDB.BackColor = System.Drawing.Color.PowderBlue
        Me.TxtSearchPostcodeDB.Location = New System.Drawing.Point(361, 2)
        Me.TxtSearchPostcodeDB.Name = "TxtSearchPostcodeDB"
        Me.TxtSearchPostcodeDB.Size = New System.Drawing.Size(60, 20)
        Me.TxtSearchPostcodeDB.TabIndex = 109
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label70.ForeColor = System.Drawing.SystemColors.Window
        Me.Label70.Image = CType(resources.GetObject("Label70.Image"), System.Drawing.Image)
        Me.Label70.Location = New System.Drawing.Point(255, 2)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(111, 20)
        Me.Label70.TabIndex = 106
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
        Me.LblCreditLeft.TabIndex = 103
        Me.LblCreditLeft.Text = "-"
        '
        'ChkBoxCounty
        '
        Me.ChkBoxCounty.AutoSize = True
        Me.ChkBoxCounty.Checked = True
        Me.ChkBoxCounty.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxCounty.Location = New System.Drawing.Point(440, 4)
        Me.ChkBoxCounty.Name = "ChkBoxCounty"
        Me.ChkBoxCounty.Size = New System.Drawing.Size(96, 17)
        Me.ChkBoxCounty.TabIndex = 105
        Me.ChkBoxCounty.Text = "Include county"
        Me.TTInvoice.SetToolTip(Me.ChkBoxCounty, "Include the county" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in the invoice address" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or deliv" & _
                "ery address box")
        Me.ChkBoxCounty.UseVisualStyleBackColor = True
        '
        'LnkMoreCredit
        '
        Me.LnkMoreCredit.AutoSize = True
        Me.LnkMoreCredit.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.LnkMoreCredit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LnkMoreCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkMoreCredit.Location = New System.Drawing.Point(666, 27)
        Me.LnkMoreCredit.Name = "LnkMoreCredit"
        Me.LnkMoreCredit.Size = New System.Drawing.Size(112, 13)
        Me.LnkMoreCredit.TabIndex = 104
        Me.LnkMoreCredit.TabStop = True
        Me.LnkMoreCredit.Text = "View your account"
        Me.LnkMoreCredit.Visible = False
        '
        'LstViewPostcodeResults
        '
        Me.LstViewPostcodeResults.BackColor = System.Drawing.Color.PowderBlue
        Me.LstViewPostcodeResults.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ID, Me.Address})
        Me.LstViewPostcodeResults.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LstViewPostcodeResults.FullRowSelect = True
        Me.LstViewPostcodeResults.GridLines = True
        Me.LstViewPostcodeResults.Location = New System.Drawing.Point(8, 22)
        Me.LstViewPostcodeResults.MultiSelect = False
        Me.LstViewPostcodeResults.Name = "LstViewPostcodeResults"
        Me.LstViewPostcodeResults.Size = New System.Drawing.Size(641, 101)
        Me.LstViewPostcodeResults.TabIndex = 89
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
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.PnlNewInvVids)
        Me.GroupBox1.Controls.Add(Me.BtnNewInv)
        Me.GroupBox1.Location = New System.Drawing.Point(5, -3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1006, 33)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'PnlNewInvVids
        '
        Me.PnlNewInvVids.Controls.Add(Me.Label47)
        Me.PnlNewInvVids.Controls.Add(Me.LnkNewInvoice2)
        Me.PnlNewInvVids.Controls.Add(Me.LnkNewInvoice1)
        Me.PnlNewInvVids.Location = New System.Drawing.Point(129, 8)
        Me.PnlNewInvVids.Name = "PnlNewInvVids"
        Me.PnlNewInvVids.Size = New System.Drawing.Size(521, 22)
        Me.PnlNewInvVids.TabIndex = 12
        Me.PnlNewInvVids.Visible = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Blue
        Me.Label47.Location = New System.Drawing.Point(128, 5)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(257, 13)
        Me.Label47.TabIndex = 12
        Me.Label47.Text = "to watch a video on how to create invoices."
        '
        'LnkNewInvoice2
        '
        Me.LnkNewInvoice2.AutoSize = True
        Me.LnkNewInvoice2.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.LnkNewInvoice2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkNewInvoice2.LinkColor = System.Drawing.Color.Red
        Me.LnkNewInvoice2.Location = New System.Drawing.Point(144, 5)
        Me.LnkNewInvoice2.Name = "LnkNewInvoice2"
        Me.LnkNewInvoice2.Size = New System.Drawing.Size(122, 13)
        Me.LnkNewInvoice2.TabIndex = 11
        Me.LnkNewInvoice2.TabStop = True
        Me.LnkNewInvoice2.Text = "Click Here - (Way 2)"
        Me.TTInvoice.SetToolTip(Me.LnkNewInvoice2, "This red help line only appears when you are using the SeldeBex demo databas" & _
                "e.")
        '
        'LnkNewInvoice1
        '
        Me.LnkNewInvoice1.AutoSize = True
        Me.LnkNewInvoice1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.LnkNewInvoice1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkNewInvoice1.LinkColor = System.Drawing.Color.Red
        Me.LnkNewInvoice1.Location = New System.Drawing.Point(5, 5)
        Me.LnkNewInvoice1.Name = "LnkNewInvoice1"
        Me.LnkNewInvoice1.Size = New System.Drawing.Size(122, 13)
        Me.LnkNewInvoice1.TabIndex = 10
        Me.LnkNewInvoice1.TabStop = True
        Me.LnkNewInvoice1.Text = "Click Here - (Way 1)"
        Me.TTInvoice.SetToolTip(Me.LnkNewInvoice1, "This red help line only appears when you are using the SeldeBex demo databas" & _
                "e.")
        '
        'BtnNewInv
        '
        Me.BtnNewInv.Image = CType(resources.GetObject("BtnNewInv.Image"), System.Drawing.Image)
        Me.BtnNewInv.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNewInv.Location = New System.Drawing.Point(2, 8)
        Me.BtnNewInv.Name = "BtnNewInv"
        Me.BtnNewInv.Size = New System.Drawing.Size(106, 23)
        Me.BtnNewInv.TabIndex = 8
        Me.BtnNewInv.Text = "      New Invoice"
        Me.TTInvoice.SetToolTip(Me.BtnNewInv, "Create a new invoice")
        Me.BtnNewInv.UseVisualStyleBackColor = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(398, 298)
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
        'TTInvoice
        '
        Me.TTInvoice.AutoPopDelay = 30000
        Me.TTInvoice.InitialDelay = 500
        Me.TTInvoice.ReshowDelay = 100
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'ImgListPost
        '
        Me.ImgListPost.ImageStream = CType(resources.GetObject("ImgListPost.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgListPost.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgListPost.Images.SetKeyName(0, "Post")
        Me.ImgListPost.Images.SetKeyName(1, "UnPost")
        '
        'FrmInvoice
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 732)
        Me.Controls.Add(Me.TcInvoice)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FrmInvoice"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Invoices"
        Me.TTInvoice.SetToolTip(Me, "Manage Invoices")
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TcInvoice.ResumeLayout(False)
        Me.TcpInvList.ResumeLayout(False)
        CType(Me.DtgInvoiceList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.TcpInvoice.ResumeLayout(False)
        Me.PnlDescription.ResumeLayout(False)
        Me.PnlDescription.PerformLayout()
        CType(Me.DtgDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlCategory.ResumeLayout(False)
        CType(Me.DtgInvDetails, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.GrpBoxTotals.ResumeLayout(False)
        Me.GrpBoxTotals.PerformLayout()
        Me.TcInvDetails.ResumeLayout(False)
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
        Me.TcpText.ResumeLayout(False)
        Me.TcpText.PerformLayout()
        Me.TcpCoup.ResumeLayout(False)
        Me.TcpCoup.PerformLayout()
        Me.TcpEmail.ResumeLayout(False)
        Me.TcpEmail.PerformLayout()
        Me.TcpCalendar.ResumeLayout(False)
        Me.TcpCalendar.PerformLayout()
        Me.TCPOnlinePostcodeSearch.ResumeLayout(False)
        Me.TCPOnlinePostcodeSearch.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.PnlNewInvVids.ResumeLayout(False)
        Me.PnlNewInvVids.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class

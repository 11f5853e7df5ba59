Partial Class FrmSalesPurchases
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSalesPurchases))
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.BtnDelPeriod = New System.Windows.Forms.Button()
        Me.BtnSavePeriod = New System.Windows.Forms.Button()
        Me.BtnPrintOptions = New System.Windows.Forms.Button()
        Me.BtnPrnSummary = New System.Windows.Forms.Button()
        Me.TCSalesPurchases = New System.Windows.Forms.TabControl()
        Me.TCPAccounts = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DtgPeriodDates = New System.Windows.Forms.DataGridView()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.DTPToDate = New System.Windows.Forms.DateTimePicker()
        Me.DTPFromDate = New System.Windows.Forms.DateTimePicker()
        Me.BtnSearchPeriod = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TcStats = New System.Windows.Forms.TabControl()
        Me.TCPInv = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.DtgInvSales = New System.Windows.Forms.DataGridView()
        Me.TxtInvSalesGross = New System.Windows.Forms.TextBox()
        Me.TxtInvSalesVAT = New System.Windows.Forms.TextBox()
        Me.TxtInvSalesNet = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblInvoicesTAX = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TCPInvPaid = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.DtgInvPayments = New System.Windows.Forms.DataGridView()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.CmbBoxInvPaymentMethod = New System.Windows.Forms.ComboBox()
        Me.TxtInvPaidGross = New System.Windows.Forms.TextBox()
        Me.LblInvGross2 = New System.Windows.Forms.Label()
        Me.TCPPO = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.DtgPOPurchases = New System.Windows.Forms.DataGridView()
        Me.TxtPOPurchasesGross = New System.Windows.Forms.TextBox()
        Me.TxtPOPurchasesVAT = New System.Windows.Forms.TextBox()
        Me.TxtPOPurchasesNet = New System.Windows.Forms.TextBox()
        Me.LblPOGross2 = New System.Windows.Forms.Label()
        Me.LblPOTAX = New System.Windows.Forms.Label()
        Me.LblNetGross = New System.Windows.Forms.Label()
        Me.TCPPOPaid = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.DtgPOPayments = New System.Windows.Forms.DataGridView()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.CmbBoxPOPaymentMethod = New System.Windows.Forms.ComboBox()
        Me.TxtPOPaidGross = New System.Windows.Forms.TextBox()
        Me.LblNetGross2 = New System.Windows.Forms.Label()
        Me.TcpSummary = New System.Windows.Forms.TabPage()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.LblPOPaid = New System.Windows.Forms.Label()
        Me.LblPOPaidCount = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LblInvPaidCount = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LblInvPaid = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.GrpBoxUSCanTaxes = New System.Windows.Forms.GroupBox()
        Me.LblTax3Total = New System.Windows.Forms.Label()
        Me.LblTax2Total = New System.Windows.Forms.Label()
        Me.LblTax1Total = New System.Windows.Forms.Label()
        Me.LblTax3 = New System.Windows.Forms.Label()
        Me.LblTax2 = New System.Windows.Forms.Label()
        Me.LblTax1 = New System.Windows.Forms.Label()
        Me.LblTaxProfit = New System.Windows.Forms.Label()
        Me.LblInvGrossProfit = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LblInvNetProfit = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.LblInvCostNet = New System.Windows.Forms.Label()
        Me.LblInvoicesCostTAXTotal = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LblInvCostGross = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.LblPONet = New System.Windows.Forms.Label()
        Me.LblInvNet = New System.Windows.Forms.Label()
        Me.LblPOTAXTotal = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.LblInvoicesTAXTotal = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.LblPOGross = New System.Windows.Forms.Label()
        Me.LblPOGrossTotal = New System.Windows.Forms.Label()
        Me.LblPOCount = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LblInvGross = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LblInvCount = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LblStopDate = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LblStartDate = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TcpChart = New System.Windows.Forms.TabPage()
        Me.GrpBoxChart = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BtnPrintChart = New System.Windows.Forms.Button()
        Me.LblChartTotal = New System.Windows.Forms.Label()
        Me.LblTotal = New System.Windows.Forms.Label()
        Me.LblDecTotal = New System.Windows.Forms.Label()
        Me.LblNovTotal = New System.Windows.Forms.Label()
        Me.LblOctTotal = New System.Windows.Forms.Label()
        Me.LblSepTotal = New System.Windows.Forms.Label()
        Me.LblAugTotal = New System.Windows.Forms.Label()
        Me.LblJulTotal = New System.Windows.Forms.Label()
        Me.LblJunTotal = New System.Windows.Forms.Label()
        Me.LblMayTotal = New System.Windows.Forms.Label()
        Me.LblAprTotal = New System.Windows.Forms.Label()
        Me.LblMarTotal = New System.Windows.Forms.Label()
        Me.LblFebTotal = New System.Windows.Forms.Label()
        Me.LblJanTotal = New System.Windows.Forms.Label()
        Me.LblMax = New System.Windows.Forms.Label()
        Me.LblMid = New System.Windows.Forms.Label()
        Me.LblMin = New System.Windows.Forms.Label()
        Me.PicBoxBarWidth = New System.Windows.Forms.PictureBox()
        Me.CmbBoxYear = New System.Windows.Forms.ComboBox()
        Me.LblDec = New System.Windows.Forms.Label()
        Me.LblNov = New System.Windows.Forms.Label()
        Me.LblOct = New System.Windows.Forms.Label()
        Me.LblSep = New System.Windows.Forms.Label()
        Me.LblAug = New System.Windows.Forms.Label()
        Me.LblJul = New System.Windows.Forms.Label()
        Me.LblJun = New System.Windows.Forms.Label()
        Me.LblMay = New System.Windows.Forms.Label()
        Me.LblApr = New System.Windows.Forms.Label()
        Me.LblMar = New System.Windows.Forms.Label()
        Me.LblFeb = New System.Windows.Forms.Label()
        Me.LblJan = New System.Windows.Forms.Label()
        Me.PicBoxDec = New System.Windows.Forms.PictureBox()
        Me.PicBoxNov = New System.Windows.Forms.PictureBox()
        Me.PicBoxOct = New System.Windows.Forms.PictureBox()
        Me.PicBoxSep = New System.Windows.Forms.PictureBox()
        Me.PicBoxAug = New System.Windows.Forms.PictureBox()
        Me.PicBoxJul = New System.Windows.Forms.PictureBox()
        Me.PicBoxJun = New System.Windows.Forms.PictureBox()
        Me.PicBoxMay = New System.Windows.Forms.PictureBox()
        Me.PicBoxApr = New System.Windows.Forms.PictureBox()
        Me.PicBoxMar = New System.Windows.Forms.PictureBox()
        Me.PicBoxFeb = New System.Windows.Forms.PictureBox()
        Me.PicBoxJan = New System.Windows.Forms.PictureBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TCPUnpaidInv = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.LblUnpaidCustTotal = New System.Windows.Forms.Label()
        Me.LblUnpaidCustTax = New System.Windows.Forms.Label()
        Me.LblUnpaidCustNet = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.LblInvoicesTAX1 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.DtgInvDetails = New System.Windows.Forms.DataGridView()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.BtnAutoTree = New System.Windows.Forms.Button()
        Me.BtnAccInfo = New System.Windows.Forms.Button()
        Me.LblUnpaidTotal = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.LblCustCount = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TvUnpaidInv = New System.Windows.Forms.TreeView()
        Me.TCPDailySales = New System.Windows.Forms.TabPage()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.GrpBoxDaily = New System.Windows.Forms.GroupBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.CmbBoxMonths = New System.Windows.Forms.ComboBox()
        Me.DtgInvoiceList = New System.Windows.Forms.DataGridView()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabLayDaily = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl22nd = New System.Windows.Forms.Label()
        Me.Lbl21st = New System.Windows.Forms.Label()
        Me.Lbl20th = New System.Windows.Forms.Label()
        Me.Lbl19th = New System.Windows.Forms.Label()
        Me.Lbl18th = New System.Windows.Forms.Label()
        Me.Lbl17th = New System.Windows.Forms.Label()
        Me.Lbl16th = New System.Windows.Forms.Label()
        Me.Lbl15th = New System.Windows.Forms.Label()
        Me.Lbl14th = New System.Windows.Forms.Label()
        Me.Lbl13th = New System.Windows.Forms.Label()
        Me.Lbl12th = New System.Windows.Forms.Label()
        Me.Lbl11th = New System.Windows.Forms.Label()
        Me.Lbl10th = New System.Windows.Forms.Label()
        Me.Lbl9th = New System.Windows.Forms.Label()
        Me.Lbl8th = New System.Windows.Forms.Label()
        Me.Lbl7th = New System.Windows.Forms.Label()
        Me.Lbl6th = New System.Windows.Forms.Label()
        Me.Lbl5th = New System.Windows.Forms.Label()
        Me.Lbl4th = New System.Windows.Forms.Label()
        Me.Lbl3rd = New System.Windows.Forms.Label()
        Me.Lbl2nd = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.Lbl11 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl12 = New System.Windows.Forms.Label()
        Me.Lbl13 = New System.Windows.Forms.Label()
        Me.Lbl14 = New System.Windows.Forms.Label()
        Me.Lbl15 = New System.Windows.Forms.Label()
        Me.Lbl16 = New System.Windows.Forms.Label()
        Me.Lbl17 = New System.Windows.Forms.Label()
        Me.Lbl18 = New System.Windows.Forms.Label()
        Me.Lbl19 = New System.Windows.Forms.Label()
        Me.Lbl20 = New System.Windows.Forms.Label()
        Me.Lbl21 = New System.Windows.Forms.Label()
        Me.Lbl22 = New System.Windows.Forms.Label()
        Me.Lbl23 = New System.Windows.Forms.Label()
        Me.Lbl24 = New System.Windows.Forms.Label()
        Me.Lbl25 = New System.Windows.Forms.Label()
        Me.Lbl26 = New System.Windows.Forms.Label()
        Me.Lbl27 = New System.Windows.Forms.Label()
        Me.Lbl28 = New System.Windows.Forms.Label()
        Me.Lbl29 = New System.Windows.Forms.Label()
        Me.Lbl30 = New System.Windows.Forms.Label()
        Me.Lbl31 = New System.Windows.Forms.Label()
        Me.Lbl1st = New System.Windows.Forms.Label()
        Me.Lbl23rd = New System.Windows.Forms.Label()
        Me.Lbl24th = New System.Windows.Forms.Label()
        Me.Lbl25th = New System.Windows.Forms.Label()
        Me.Lbl26th = New System.Windows.Forms.Label()
        Me.Lbl27th = New System.Windows.Forms.Label()
        Me.Lbl28th = New System.Windows.Forms.Label()
        Me.Lbl29th = New System.Windows.Forms.Label()
        Me.Lbl30th = New System.Windows.Forms.Label()
        Me.Lbl31st = New System.Windows.Forms.Label()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrnSummary = New System.Drawing.Printing.PrintDocument()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrnChart = New System.Drawing.Printing.PrintDocument()
        Me.TCSalesPurchases.SuspendLayout()
        Me.TCPAccounts.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DtgPeriodDates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.TcStats.SuspendLayout()
        Me.TCPInv.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DtgInvSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TCPInvPaid.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.DtgInvPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TCPPO.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DtgPOPurchases, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TCPPOPaid.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.DtgPOPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TcpSummary.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GrpBoxUSCanTaxes.SuspendLayout()
        Me.TcpChart.SuspendLayout()
        Me.GrpBoxChart.SuspendLayout()
        CType(Me.PicBoxBarWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoxDec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoxNov, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoxOct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoxSep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoxAug, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoxJul, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoxJun, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoxMay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoxApr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoxMar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoxFeb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoxJan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.TCPUnpaidInv.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        CType(Me.DtgInvDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        Me.TCPDailySales.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GrpBoxDaily.SuspendLayout()
        CType(Me.DtgInvoiceList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabLayDaily.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnDelPeriod
        '
        Me.BtnDelPeriod.Enabled = False
        Me.BtnDelPeriod.Image = CType(resources.GetObject("BtnDelPeriod.Image"), System.Drawing.Image)
        Me.BtnDelPeriod.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDelPeriod.Location = New System.Drawing.Point(106, 86)
        Me.BtnDelPeriod.Name = "BtnDelPeriod"
        Me.BtnDelPeriod.Size = New System.Drawing.Size(103, 23)
        Me.BtnDelPeriod.TabIndex = 13
        Me.BtnDelPeriod.Text = "       Delete Period"
        Me.BtnDelPeriod.UseVisualStyleBackColor = True
        '
        'BtnSavePeriod
        '
        Me.BtnSavePeriod.Enabled = False
        Me.BtnSavePeriod.Image = CType(resources.GetObject("BtnSavePeriod.Image"), System.Drawing.Image)
        Me.BtnSavePeriod.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSavePeriod.Location = New System.Drawing.Point(4, 86)
        Me.BtnSavePeriod.Name = "BtnSavePeriod"
        Me.BtnSavePeriod.Size = New System.Drawing.Size(103, 23)
        Me.BtnSavePeriod.TabIndex = 12
        Me.BtnSavePeriod.Text = "    Save Period"
        '
        'BtnPrintOptions
        '
        Me.BtnPrintOptions.Image = CType(resources.GetObject("BtnPrintOptions.Image"), System.Drawing.Image)
        Me.BtnPrintOptions.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrintOptions.Location = New System.Drawing.Point(106, 64)
        Me.BtnPrintOptions.Name = "BtnPrintOptions"
        Me.BtnPrintOptions.Size = New System.Drawing.Size(103, 23)
        Me.BtnPrintOptions.TabIndex = 11
        Me.BtnPrintOptions.Text = "      Print Options"
        Me.BtnPrintOptions.UseVisualStyleBackColor = True
        '
        'BtnPrnSummary
        '
        Me.BtnPrnSummary.Image = CType(resources.GetObject("BtnPrnSummary.Image"), System.Drawing.Image)
        Me.BtnPrnSummary.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnSummary.Location = New System.Drawing.Point(329, 36)
        Me.BtnPrnSummary.Name = "BtnPrnSummary"
        Me.BtnPrnSummary.Size = New System.Drawing.Size(106, 23)
        Me.BtnPrnSummary.TabIndex = 36
        Me.BtnPrnSummary.Text = "      Print Summary"
        Me.BtnPrnSummary.UseVisualStyleBackColor = True
        '
        'TCSalesPurchases
        '
        Me.TCSalesPurchases.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCSalesPurchases.Controls.Add(Me.TCPAccounts)
        Me.TCSalesPurchases.Controls.Add(Me.TCPUnpaidInv)
        Me.TCSalesPurchases.Controls.Add(Me.TCPDailySales)
        Me.TCSalesPurchases.Location = New System.Drawing.Point(4, 4)
        Me.TCSalesPurchases.Name = "TCSalesPurchases"
        Me.TCSalesPurchases.SelectedIndex = 0
        Me.TCSalesPurchases.Size = New System.Drawing.Size(1008, 726)
        Me.TCSalesPurchases.TabIndex = 1
        '
        'TCPAccounts
        '
        Me.TCPAccounts.BackColor = System.Drawing.SystemColors.Control
        Me.TCPAccounts.Controls.Add(Me.GroupBox2)
        Me.TCPAccounts.Location = New System.Drawing.Point(4, 22)
        Me.TCPAccounts.Name = "TCPAccounts"
        Me.TCPAccounts.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPAccounts.Size = New System.Drawing.Size(1000, 700)
        Me.TCPAccounts.TabIndex = 0
        Me.TCPAccounts.Text = "Item Sales/Purchases"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.DtgPeriodDates)
        Me.GroupBox2.Controls.Add(Me.GroupBox8)
        Me.GroupBox2.Controls.Add(Me.TcStats)
        Me.GroupBox2.Controls.Add(Me.GroupBox7)
        Me.GroupBox2.Location = New System.Drawing.Point(4, -2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(991, 697)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'DtgPeriodDates
        '
        Me.DtgPeriodDates.AllowUserToAddRows = False
        Me.DtgPeriodDates.AllowUserToDeleteRows = False
        Me.DtgPeriodDates.AllowUserToResizeColumns = False
        Me.DtgPeriodDates.AllowUserToResizeRows = False
        Me.DtgPeriodDates.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DtgPeriodDates.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DtgPeriodDates.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgPeriodDates.DefaultCellStyle = DataGridViewCellStyle16
        Me.DtgPeriodDates.Location = New System.Drawing.Point(10, 156)
        Me.DtgPeriodDates.Name = "DtgPeriodDates"
        Me.DtgPeriodDates.ReadOnly = True
        Me.DtgPeriodDates.RowHeadersVisible = False
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtgPeriodDates.RowsDefaultCellStyle = DataGridViewCellStyle23
        Me.DtgPeriodDates.RowTemplate.Height = 20
        Me.DtgPeriodDates.ShowEditingIcon = False
        Me.DtgPeriodDates.Size = New System.Drawing.Size(212, 532)
        Me.DtgPeriodDates.TabIndex = 16
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.BtnDelPeriod)
        Me.GroupBox8.Controls.Add(Me.DTPToDate)
        Me.GroupBox8.Controls.Add(Me.BtnSavePeriod)
        Me.GroupBox8.Controls.Add(Me.DTPFromDate)
        Me.GroupBox8.Controls.Add(Me.BtnPrintOptions)
        Me.GroupBox8.Controls.Add(Me.BtnSearchPeriod)
        Me.GroupBox8.Controls.Add(Me.Label2)
        Me.GroupBox8.Controls.Add(Me.Label1)
        Me.GroupBox8.Location = New System.Drawing.Point(9, 10)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(213, 113)
        Me.GroupBox8.TabIndex = 14
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Period to calculate"
        '
        'DTPToDate
        '
        Me.DTPToDate.CustomFormat = ""
        Me.DTPToDate.Location = New System.Drawing.Point(73, 40)
        Me.DTPToDate.Name = "DTPToDate"
        Me.DTPToDate.Size = New System.Drawing.Size(132, 20)
        Me.DTPToDate.TabIndex = 5
        '
        'DTPFromDate
        '
        Me.DTPFromDate.CustomFormat = ""
        Me.DTPFromDate.Location = New System.Drawing.Point(73, 16)
        Me.DTPFromDate.Name = "DTPFromDate"
        Me.DTPFromDate.Size = New System.Drawing.Size(132, 20)
        Me.DTPFromDate.TabIndex = 4
        '
        'BtnSearchPeriod
        '
        Me.BtnSearchPeriod.Image = CType(resources.GetObject("BtnSearchPeriod.Image"), System.Drawing.Image)
        Me.BtnSearchPeriod.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSearchPeriod.Location = New System.Drawing.Point(4, 64)
        Me.BtnSearchPeriod.Name = "BtnSearchPeriod"
        Me.BtnSearchPeriod.Size = New System.Drawing.Size(103, 23)
        Me.BtnSearchPeriod.TabIndex = 8
        Me.BtnSearchPeriod.Text = "       Search Period"
        Me.BtnSearchPeriod.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Window
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.Location = New System.Drawing.Point(5, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 20)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "To Date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Window
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(5, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 20)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "From Date:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TcStats
        '
        Me.TcStats.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TcStats.Controls.Add(Me.TCPInv)
        Me.TcStats.Controls.Add(Me.TCPInvPaid)
        Me.TcStats.Controls.Add(Me.TCPPO)
        Me.TcStats.Controls.Add(Me.TCPPOPaid)
        Me.TcStats.Controls.Add(Me.TcpSummary)
        Me.TcStats.Controls.Add(Me.TcpChart)
        Me.TcStats.Location = New System.Drawing.Point(230, 15)
        Me.TcStats.Name = "TcStats"
        Me.TcStats.SelectedIndex = 0
        Me.TcStats.Size = New System.Drawing.Size(755, 676)
        Me.TcStats.TabIndex = 15
        '
        'TCPInv
        '
        Me.TCPInv.BackColor = System.Drawing.SystemColors.Control
        Me.TCPInv.Controls.Add(Me.GroupBox4)
        Me.TCPInv.Location = New System.Drawing.Point(4, 22)
        Me.TCPInv.Name = "TCPInv"
        Me.TCPInv.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPInv.Size = New System.Drawing.Size(747, 650)
        Me.TCPInv.TabIndex = 0
        Me.TCPInv.Text = "Invoices"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.DtgInvSales)
        Me.GroupBox4.Controls.Add(Me.TxtInvSalesGross)
        Me.GroupBox4.Controls.Add(Me.TxtInvSalesVAT)
        Me.GroupBox4.Controls.Add(Me.TxtInvSalesNet)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.LblInvoicesTAX)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(735, 639)
        Me.GroupBox4.TabIndex = 16
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Invoices"
        '
        'DtgInvSales
        '
        Me.DtgInvSales.AllowUserToAddRows = False
        Me.DtgInvSales.AllowUserToDeleteRows = False
        Me.DtgInvSales.AllowUserToResizeColumns = False
        Me.DtgInvSales.AllowUserToResizeRows = False
        Me.DtgInvSales.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgInvSales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DtgInvSales.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgInvSales.DefaultCellStyle = DataGridViewCellStyle8
        Me.DtgInvSales.Location = New System.Drawing.Point(11, 44)
        Me.DtgInvSales.Name = "DtgInvSales"
        Me.DtgInvSales.ReadOnly = True
        Me.DtgInvSales.RowHeadersVisible = False
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtgInvSales.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DtgInvSales.RowTemplate.Height = 20
        Me.DtgInvSales.ShowEditingIcon = False
        Me.DtgInvSales.Size = New System.Drawing.Size(718, 589)
        Me.DtgInvSales.TabIndex = 16
        '
        'TxtInvSalesGross
        '
        Me.TxtInvSalesGross.BackColor = System.Drawing.Color.LightCyan
        Me.TxtInvSalesGross.Location = New System.Drawing.Point(400, 18)
        Me.TxtInvSalesGross.Name = "TxtInvSalesGross"
        Me.TxtInvSalesGross.ReadOnly = True
        Me.TxtInvSalesGross.Size = New System.Drawing.Size(88, 20)
        Me.TxtInvSalesGross.TabIndex = 12
        '
        'TxtInvSalesVAT
        '
        Me.TxtInvSalesVAT.BackColor = System.Drawing.Color.LightCyan
        Me.TxtInvSalesVAT.Location = New System.Drawing.Point(230, 18)
        Me.TxtInvSalesVAT.Name = "TxtInvSalesVAT"
        Me.TxtInvSalesVAT.ReadOnly = True
        Me.TxtInvSalesVAT.Size = New System.Drawing.Size(88, 20)
        Me.TxtInvSalesVAT.TabIndex = 11
        '
        'TxtInvSalesNet
        '
        Me.TxtInvSalesNet.BackColor = System.Drawing.Color.LightCyan
        Me.TxtInvSalesNet.Location = New System.Drawing.Point(57, 18)
        Me.TxtInvSalesNet.Name = "TxtInvSalesNet"
        Me.TxtInvSalesNet.ReadOnly = True
        Me.TxtInvSalesNet.Size = New System.Drawing.Size(88, 20)
        Me.TxtInvSalesNet.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label3.ForeColor = System.Drawing.SystemColors.Window
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(354, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 20)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Gross:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblInvoicesTAX
        '
        Me.LblInvoicesTAX.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblInvoicesTAX.ForeColor = System.Drawing.SystemColors.Window
        Me.LblInvoicesTAX.Image = CType(resources.GetObject("LblInvoicesTAX.Image"), System.Drawing.Image)
        Me.LblInvoicesTAX.Location = New System.Drawing.Point(183, 18)
        Me.LblInvoicesTAX.Name = "LblInvoicesTAX"
        Me.LblInvoicesTAX.Size = New System.Drawing.Size(48, 20)
        Me.LblInvoicesTAX.TabIndex = 14
        Me.LblInvoicesTAX.Text = ":"
        Me.LblInvoicesTAX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label5.ForeColor = System.Drawing.SystemColors.Window
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.Location = New System.Drawing.Point(11, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Net:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TCPInvPaid
        '
        Me.TCPInvPaid.BackColor = System.Drawing.SystemColors.Control
        Me.TCPInvPaid.Controls.Add(Me.GroupBox6)
        Me.TCPInvPaid.Location = New System.Drawing.Point(4, 22)
        Me.TCPInvPaid.Name = "TCPInvPaid"
        Me.TCPInvPaid.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPInvPaid.Size = New System.Drawing.Size(747, 650)
        Me.TCPInvPaid.TabIndex = 1
        Me.TCPInvPaid.Text = "Invs Paid"
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.DtgInvPayments)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.CmbBoxInvPaymentMethod)
        Me.GroupBox6.Controls.Add(Me.TxtInvPaidGross)
        Me.GroupBox6.Controls.Add(Me.LblInvGross2)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(735, 639)
        Me.GroupBox6.TabIndex = 21
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Payments Taken / Banked"
        '
        'DtgInvPayments
        '
        Me.DtgInvPayments.AllowUserToAddRows = False
        Me.DtgInvPayments.AllowUserToDeleteRows = False
        Me.DtgInvPayments.AllowUserToResizeColumns = False
        Me.DtgInvPayments.AllowUserToResizeRows = False
        Me.DtgInvPayments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgInvPayments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DtgInvPayments.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgInvPayments.DefaultCellStyle = DataGridViewCellStyle1
        Me.DtgInvPayments.Location = New System.Drawing.Point(11, 44)
        Me.DtgInvPayments.Name = "DtgInvPayments"
        Me.DtgInvPayments.ReadOnly = True
        Me.DtgInvPayments.RowHeadersVisible = False
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtgInvPayments.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DtgInvPayments.RowTemplate.Height = 20
        Me.DtgInvPayments.ShowEditingIcon = False
        Me.DtgInvPayments.Size = New System.Drawing.Size(718, 589)
        Me.DtgInvPayments.TabIndex = 17
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label30.ForeColor = System.Drawing.SystemColors.Window
        Me.Label30.Image = CType(resources.GetObject("Label30.Image"), System.Drawing.Image)
        Me.Label30.Location = New System.Drawing.Point(183, 18)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(79, 21)
        Me.Label30.TabIndex = 12
        Me.Label30.Text = "By payments:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbBoxInvPaymentMethod
        '
        Me.CmbBoxInvPaymentMethod.BackColor = System.Drawing.Color.LightCyan
        Me.CmbBoxInvPaymentMethod.FormattingEnabled = True
        Me.CmbBoxInvPaymentMethod.Items.AddRange(New Object() {"All Payment Methods", "--------------------------------------------------"})
        Me.CmbBoxInvPaymentMethod.Location = New System.Drawing.Point(262, 18)
        Me.CmbBoxInvPaymentMethod.Name = "CmbBoxInvPaymentMethod"
        Me.CmbBoxInvPaymentMethod.Size = New System.Drawing.Size(124, 21)
        Me.CmbBoxInvPaymentMethod.TabIndex = 11
        Me.CmbBoxInvPaymentMethod.Text = "All Payment Methods"
        '
        'TxtInvPaidGross
        '
        Me.TxtInvPaidGross.BackColor = System.Drawing.Color.LightCyan
        Me.TxtInvPaidGross.Location = New System.Drawing.Point(57, 18)
        Me.TxtInvPaidGross.Name = "TxtInvPaidGross"
        Me.TxtInvPaidGross.ReadOnly = True
        Me.TxtInvPaidGross.Size = New System.Drawing.Size(88, 20)
        Me.TxtInvPaidGross.TabIndex = 3
        '
        'LblInvGross2
        '
        Me.LblInvGross2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblInvGross2.ForeColor = System.Drawing.SystemColors.Window
        Me.LblInvGross2.Image = CType(resources.GetObject("LblInvGross2.Image"), System.Drawing.Image)
        Me.LblInvGross2.Location = New System.Drawing.Point(11, 18)
        Me.LblInvGross2.Name = "LblInvGross2"
        Me.LblInvGross2.Size = New System.Drawing.Size(48, 20)
        Me.LblInvGross2.TabIndex = 9
        Me.LblInvGross2.Text = "Total:"
        Me.LblInvGross2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TCPPO
        '
        Me.TCPPO.BackColor = System.Drawing.SystemColors.Control
        Me.TCPPO.Controls.Add(Me.GroupBox5)
        Me.TCPPO.Location = New System.Drawing.Point(4, 22)
        Me.TCPPO.Name = "TCPPO"
        Me.TCPPO.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPPO.Size = New System.Drawing.Size(747, 650)
        Me.TCPPO.TabIndex = 2
        Me.TCPPO.Text = "POs"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.DtgPOPurchases)
        Me.GroupBox5.Controls.Add(Me.TxtPOPurchasesGross)
        Me.GroupBox5.Controls.Add(Me.TxtPOPurchasesVAT)
        Me.GroupBox5.Controls.Add(Me.TxtPOPurchasesNet)
        Me.GroupBox5.Controls.Add(Me.LblPOGross2)
        Me.GroupBox5.Controls.Add(Me.LblPOTAX)
        Me.GroupBox5.Controls.Add(Me.LblNetGross)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(735, 639)
        Me.GroupBox5.TabIndex = 23
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Purchase Orders"
        '
        'DtgPOPurchases
        '
        Me.DtgPOPurchases.AllowUserToAddRows = False
        Me.DtgPOPurchases.AllowUserToDeleteRows = False
        Me.DtgPOPurchases.AllowUserToResizeColumns = False
        Me.DtgPOPurchases.AllowUserToResizeRows = False
        Me.DtgPOPurchases.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgPOPurchases.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DtgPOPurchases.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgPOPurchases.DefaultCellStyle = DataGridViewCellStyle3
        Me.DtgPOPurchases.Location = New System.Drawing.Point(11, 44)
        Me.DtgPOPurchases.Name = "DtgPOPurchases"
        Me.DtgPOPurchases.ReadOnly = True
        Me.DtgPOPurchases.RowHeadersVisible = False
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtgPOPurchases.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DtgPOPurchases.RowTemplate.Height = 20
        Me.DtgPOPurchases.ShowEditingIcon = False
        Me.DtgPOPurchases.Size = New System.Drawing.Size(718, 589)
        Me.DtgPOPurchases.TabIndex = 17
        '
        'TxtPOPurchasesGross
        '
        Me.TxtPOPurchasesGross.BackColor = System.Drawing.Color.LightCyan
        Me.TxtPOPurchasesGross.Location = New System.Drawing.Point(400, 18)
        Me.TxtPOPurchasesGross.Name = "TxtPOPurchasesGross"
        Me.TxtPOPurchasesGross.ReadOnly = True
        Me.TxtPOPurchasesGross.Size = New System.Drawing.Size(88, 20)
        Me.TxtPOPurchasesGross.TabIndex = 12
        '
        'TxtPOPurchasesVAT
        '
        Me.TxtPOPurchasesVAT.BackColor = System.Drawing.Color.LightCyan
        Me.TxtPOPurchasesVAT.Location = New System.Drawing.Point(230, 18)
        Me.TxtPOPurchasesVAT.Name = "TxtPOPurchasesVAT"
        Me.TxtPOPurchasesVAT.ReadOnly = True
        Me.TxtPOPurchasesVAT.Size = New System.Drawing.Size(88, 20)
        Me.TxtPOPurchasesVAT.TabIndex = 11
        '
        'TxtPOPurchasesNet
        '
        Me.TxtPOPurchasesNet.BackColor = System.Drawing.Color.LightCyan
        Me.TxtPOPurchasesNet.Location = New System.Drawing.Point(57, 18)
        Me.TxtPOPurchasesNet.Name = "TxtPOPurchasesNet"
        Me.TxtPOPurchasesNet.ReadOnly = True
        Me.TxtPOPurchasesNet.Size = New System.Drawing.Size(88, 20)
        Me.TxtPOPurchasesNet.TabIndex = 10
        '
        'LblPOGross2
        '
        Me.LblPOGross2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblPOGross2.ForeColor = System.Drawing.SystemColors.Window
        Me.LblPOGross2.Image = CType(resources.GetObject("LblPOGross2.Image"), System.Drawing.Image)
        Me.LblPOGross2.Location = New System.Drawing.Point(354, 18)
        Me.LblPOGross2.Name = "LblPOGross2"
        Me.LblPOGross2.Size = New System.Drawing.Size(47, 20)
        Me.LblPOGross2.TabIndex = 15
        Me.LblPOGross2.Text = "Gross:"
        Me.LblPOGross2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPOTAX
        '
        Me.LblPOTAX.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblPOTAX.ForeColor = System.Drawing.SystemColors.Window
        Me.LblPOTAX.Image = CType(resources.GetObject("LblPOTAX.Image"), System.Drawing.Image)
        Me.LblPOTAX.Location = New System.Drawing.Point(183, 18)
        Me.LblPOTAX.Name = "LblPOTAX"
        Me.LblPOTAX.Size = New System.Drawing.Size(48, 20)
        Me.LblPOTAX.TabIndex = 14
        Me.LblPOTAX.Text = ":"
        Me.LblPOTAX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblNetGross
        '
        Me.LblNetGross.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblNetGross.ForeColor = System.Drawing.SystemColors.Window
        Me.LblNetGross.Image = CType(resources.GetObject("LblNetGross.Image"), System.Drawing.Image)
        Me.LblNetGross.Location = New System.Drawing.Point(11, 18)
        Me.LblNetGross.Name = "LblNetGross"
        Me.LblNetGross.Size = New System.Drawing.Size(48, 20)
        Me.LblNetGross.TabIndex = 13
        Me.LblNetGross.Text = "Net:"
        Me.LblNetGross.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TCPPOPaid
        '
        Me.TCPPOPaid.BackColor = System.Drawing.SystemColors.Control
        Me.TCPPOPaid.Controls.Add(Me.GroupBox9)
        Me.TCPPOPaid.Location = New System.Drawing.Point(4, 22)
        Me.TCPPOPaid.Name = "TCPPOPaid"
        Me.TCPPOPaid.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPPOPaid.Size = New System.Drawing.Size(747, 650)
        Me.TCPPOPaid.TabIndex = 3
        Me.TCPPOPaid.Text = "POs Paid"
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.DtgPOPayments)
        Me.GroupBox9.Controls.Add(Me.Label32)
        Me.GroupBox9.Controls.Add(Me.CmbBoxPOPaymentMethod)
        Me.GroupBox9.Controls.Add(Me.TxtPOPaidGross)
        Me.GroupBox9.Controls.Add(Me.LblNetGross2)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(735, 639)
        Me.GroupBox9.TabIndex = 25
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Purchase Orders Paid"
        '
        'DtgPOPayments
        '
        Me.DtgPOPayments.AllowUserToAddRows = False
        Me.DtgPOPayments.AllowUserToDeleteRows = False
        Me.DtgPOPayments.AllowUserToResizeColumns = False
        Me.DtgPOPayments.AllowUserToResizeRows = False
        Me.DtgPOPayments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgPOPayments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DtgPOPayments.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgPOPayments.DefaultCellStyle = DataGridViewCellStyle10
        Me.DtgPOPayments.Location = New System.Drawing.Point(11, 44)
        Me.DtgPOPayments.Name = "DtgPOPayments"
        Me.DtgPOPayments.ReadOnly = True
        Me.DtgPOPayments.RowHeadersVisible = False
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtgPOPayments.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DtgPOPayments.RowTemplate.Height = 20
        Me.DtgPOPayments.ShowEditingIcon = False
        Me.DtgPOPayments.Size = New System.Drawing.Size(718, 589)
        Me.DtgPOPayments.TabIndex = 18
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label32.ForeColor = System.Drawing.SystemColors.Window
        Me.Label32.Image = CType(resources.GetObject("Label32.Image"), System.Drawing.Image)
        Me.Label32.Location = New System.Drawing.Point(183, 18)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(79, 21)
        Me.Label32.TabIndex = 14
        Me.Label32.Text = "By payments:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbBoxPOPaymentMethod
        '
        Me.CmbBoxPOPaymentMethod.BackColor = System.Drawing.Color.LightCyan
        Me.CmbBoxPOPaymentMethod.FormattingEnabled = True
        Me.CmbBoxPOPaymentMethod.Items.AddRange(New Object() {"All Payment Methods", "--------------------------------------------------"})
        Me.CmbBoxPOPaymentMethod.Location = New System.Drawing.Point(262, 18)
        Me.CmbBoxPOPaymentMethod.Name = "CmbBoxPOPaymentMethod"
        Me.CmbBoxPOPaymentMethod.Size = New System.Drawing.Size(124, 21)
        Me.CmbBoxPOPaymentMethod.TabIndex = 13
        Me.CmbBoxPOPaymentMethod.Text = "All Payment Methods"
        '
        'TxtPOPaidGross
        '
        Me.TxtPOPaidGross.BackColor = System.Drawing.Color.LightCyan
        Me.TxtPOPaidGross.Location = New System.Drawing.Point(57, 18)
        Me.TxtPOPaidGross.Name = "TxtPOPaidGross"
        Me.TxtPOPaidGross.ReadOnly = True
        Me.TxtPOPaidGross.Size = New System.Drawing.Size(88, 20)
        Me.TxtPOPaidGross.TabIndex = 3
        '
        'LblNetGross2
        '
        Me.LblNetGross2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblNetGross2.ForeColor = System.Drawing.SystemColors.Window
        Me.LblNetGross2.Image = CType(resources.GetObject("LblNetGross2.Image"), System.Drawing.Image)
        Me.LblNetGross2.Location = New System.Drawing.Point(11, 18)
        Me.LblNetGross2.Name = "LblNetGross2"
        Me.LblNetGross2.Size = New System.Drawing.Size(48, 20)
        Me.LblNetGross2.TabIndex = 9
        Me.LblNetGross2.Text = "Total:"
        Me.LblNetGross2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TcpSummary
        '
        Me.TcpSummary.BackColor = System.Drawing.SystemColors.Control
        Me.TcpSummary.Controls.Add(Me.GroupBox10)
        Me.TcpSummary.Location = New System.Drawing.Point(4, 22)
        Me.TcpSummary.Name = "TcpSummary"
        Me.TcpSummary.Size = New System.Drawing.Size(747, 650)
        Me.TcpSummary.TabIndex = 5
        Me.TcpSummary.Text = "Summary"
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.LblPOPaid)
        Me.GroupBox10.Controls.Add(Me.LblPOPaidCount)
        Me.GroupBox10.Controls.Add(Me.Label24)
        Me.GroupBox10.Controls.Add(Me.Label23)
        Me.GroupBox10.Controls.Add(Me.LblInvPaidCount)
        Me.GroupBox10.Controls.Add(Me.Label19)
        Me.GroupBox10.Controls.Add(Me.LblInvPaid)
        Me.GroupBox10.Controls.Add(Me.Label16)
        Me.GroupBox10.Controls.Add(Me.GroupBox15)
        Me.GroupBox10.Controls.Add(Me.GrpBoxUSCanTaxes)
        Me.GroupBox10.Controls.Add(Me.LblTaxProfit)
        Me.GroupBox10.Controls.Add(Me.LblInvGrossProfit)
        Me.GroupBox10.Controls.Add(Me.Label13)
        Me.GroupBox10.Controls.Add(Me.LblInvNetProfit)
        Me.GroupBox10.Controls.Add(Me.Label9)
        Me.GroupBox10.Controls.Add(Me.GroupBox13)
        Me.GroupBox10.Controls.Add(Me.BtnPrnSummary)
        Me.GroupBox10.Controls.Add(Me.LblInvCostNet)
        Me.GroupBox10.Controls.Add(Me.LblInvoicesCostTAXTotal)
        Me.GroupBox10.Controls.Add(Me.Label22)
        Me.GroupBox10.Controls.Add(Me.LblInvCostGross)
        Me.GroupBox10.Controls.Add(Me.Label28)
        Me.GroupBox10.Controls.Add(Me.LblPONet)
        Me.GroupBox10.Controls.Add(Me.LblInvNet)
        Me.GroupBox10.Controls.Add(Me.LblPOTAXTotal)
        Me.GroupBox10.Controls.Add(Me.Label31)
        Me.GroupBox10.Controls.Add(Me.LblInvoicesTAXTotal)
        Me.GroupBox10.Controls.Add(Me.Label29)
        Me.GroupBox10.Controls.Add(Me.LblPOGross)
        Me.GroupBox10.Controls.Add(Me.LblPOGrossTotal)
        Me.GroupBox10.Controls.Add(Me.LblPOCount)
        Me.GroupBox10.Controls.Add(Me.Label21)
        Me.GroupBox10.Controls.Add(Me.Label20)
        Me.GroupBox10.Controls.Add(Me.LblInvGross)
        Me.GroupBox10.Controls.Add(Me.Label14)
        Me.GroupBox10.Controls.Add(Me.LblInvCount)
        Me.GroupBox10.Controls.Add(Me.Label18)
        Me.GroupBox10.Controls.Add(Me.Label17)
        Me.GroupBox10.Controls.Add(Me.LblStopDate)
        Me.GroupBox10.Controls.Add(Me.Label15)
        Me.GroupBox10.Controls.Add(Me.LblStartDate)
        Me.GroupBox10.Controls.Add(Me.Label11)
        Me.GroupBox10.Controls.Add(Me.Label10)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(735, 639)
        Me.GroupBox10.TabIndex = 0
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Search Summary Results"
        '
        'LblPOPaid
        '
        Me.LblPOPaid.AutoSize = True
        Me.LblPOPaid.Location = New System.Drawing.Point(363, 118)
        Me.LblPOPaid.Name = "LblPOPaid"
        Me.LblPOPaid.Size = New System.Drawing.Size(13, 13)
        Me.LblPOPaid.TabIndex = 62
        Me.LblPOPaid.Text = "0"
        '
        'LblPOPaidCount
        '
        Me.LblPOPaidCount.AutoSize = True
        Me.LblPOPaidCount.Location = New System.Drawing.Point(336, 103)
        Me.LblPOPaidCount.Name = "LblPOPaidCount"
        Me.LblPOPaidCount.Size = New System.Drawing.Size(13, 13)
        Me.LblPOPaidCount.TabIndex = 61
        Me.LblPOPaidCount.Text = "0"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(280, 118)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(87, 13)
        Me.Label24.TabIndex = 60
        Me.Label24.Text = "POs Paid Total ="
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(280, 103)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(60, 13)
        Me.Label23.TabIndex = 59
        Me.Label23.Text = "POs Paid ="
        '
        'LblInvPaidCount
        '
        Me.LblInvPaidCount.AutoSize = True
        Me.LblInvPaidCount.Location = New System.Drawing.Point(110, 103)
        Me.LblInvPaidCount.Name = "LblInvPaidCount"
        Me.LblInvPaidCount.Size = New System.Drawing.Size(13, 13)
        Me.LblInvPaidCount.TabIndex = 58
        Me.LblInvPaidCount.Text = "0"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(34, 103)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(80, 13)
        Me.Label19.TabIndex = 57
        Me.Label19.Text = "Invoices Paid ="
        '
        'LblInvPaid
        '
        Me.LblInvPaid.AutoSize = True
        Me.LblInvPaid.Location = New System.Drawing.Point(137, 118)
        Me.LblInvPaid.Name = "LblInvPaid"
        Me.LblInvPaid.Size = New System.Drawing.Size(13, 13)
        Me.LblInvPaid.TabIndex = 56
        Me.LblInvPaid.Text = "0"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(34, 118)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(107, 13)
        Me.Label16.TabIndex = 55
        Me.Label16.Text = "Invoices Paid Total ="
        '
        'GroupBox15
        '
        Me.GroupBox15.Location = New System.Drawing.Point(250, 194)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(250, 2)
        Me.GroupBox15.TabIndex = 54
        Me.GroupBox15.TabStop = False
        '
        'GrpBoxUSCanTaxes
        '
        Me.GrpBoxUSCanTaxes.Controls.Add(Me.LblTax3Total)
        Me.GrpBoxUSCanTaxes.Controls.Add(Me.LblTax2Total)
        Me.GrpBoxUSCanTaxes.Controls.Add(Me.LblTax1Total)
        Me.GrpBoxUSCanTaxes.Controls.Add(Me.LblTax3)
        Me.GrpBoxUSCanTaxes.Controls.Add(Me.LblTax2)
        Me.GrpBoxUSCanTaxes.Controls.Add(Me.LblTax1)
        Me.GrpBoxUSCanTaxes.Location = New System.Drawing.Point(306, 220)
        Me.GrpBoxUSCanTaxes.Name = "GrpBoxUSCanTaxes"
        Me.GrpBoxUSCanTaxes.Size = New System.Drawing.Size(153, 85)
        Me.GrpBoxUSCanTaxes.TabIndex = 35
        Me.GrpBoxUSCanTaxes.TabStop = False
        Me.GrpBoxUSCanTaxes.Text = "Invoice Taxes broken down"
        Me.GrpBoxUSCanTaxes.Visible = False
        '
        'LblTax3Total
        '
        Me.LblTax3Total.AutoSize = True
        Me.LblTax3Total.Location = New System.Drawing.Point(84, 56)
        Me.LblTax3Total.Name = "LblTax3Total"
        Me.LblTax3Total.Size = New System.Drawing.Size(13, 13)
        Me.LblTax3Total.TabIndex = 5
        Me.LblTax3Total.Text = "0"
        '
        'LblTax2Total
        '
        Me.LblTax2Total.AutoSize = True
        Me.LblTax2Total.Location = New System.Drawing.Point(84, 40)
        Me.LblTax2Total.Name = "LblTax2Total"
        Me.LblTax2Total.Size = New System.Drawing.Size(13, 13)
        Me.LblTax2Total.TabIndex = 4
        Me.LblTax2Total.Text = "0"
        '
        'LblTax1Total
        '
        Me.LblTax1Total.AutoSize = True
        Me.LblTax1Total.Location = New System.Drawing.Point(84, 23)
        Me.LblTax1Total.Name = "LblTax1Total"
        Me.LblTax1Total.Size = New System.Drawing.Size(13, 13)
        Me.LblTax1Total.TabIndex = 3
        Me.LblTax1Total.Text = "0"
        '
        'LblTax3
        '
        Me.LblTax3.AutoSize = True
        Me.LblTax3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTax3.Location = New System.Drawing.Point(7, 56)
        Me.LblTax3.Name = "LblTax3"
        Me.LblTax3.Size = New System.Drawing.Size(11, 13)
        Me.LblTax3.TabIndex = 2
        Me.LblTax3.Text = ":"
        '
        'LblTax2
        '
        Me.LblTax2.AutoSize = True
        Me.LblTax2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTax2.Location = New System.Drawing.Point(7, 40)
        Me.LblTax2.Name = "LblTax2"
        Me.LblTax2.Size = New System.Drawing.Size(11, 13)
        Me.LblTax2.TabIndex = 1
        Me.LblTax2.Text = ":"
        '
        'LblTax1
        '
        Me.LblTax1.AutoSize = True
        Me.LblTax1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTax1.Location = New System.Drawing.Point(7, 23)
        Me.LblTax1.Name = "LblTax1"
        Me.LblTax1.Size = New System.Drawing.Size(11, 13)
        Me.LblTax1.TabIndex = 0
        Me.LblTax1.Text = ":"
        '
        'LblTaxProfit
        '
        Me.LblTaxProfit.AutoSize = True
        Me.LblTaxProfit.Location = New System.Drawing.Point(34, 257)
        Me.LblTaxProfit.Name = "LblTaxProfit"
        Me.LblTaxProfit.Size = New System.Drawing.Size(13, 13)
        Me.LblTaxProfit.TabIndex = 53
        Me.LblTaxProfit.Text = "="
        '
        'LblInvGrossProfit
        '
        Me.LblInvGrossProfit.AutoSize = True
        Me.LblInvGrossProfit.Location = New System.Drawing.Point(170, 271)
        Me.LblInvGrossProfit.Name = "LblInvGrossProfit"
        Me.LblInvGrossProfit.Size = New System.Drawing.Size(13, 13)
        Me.LblInvGrossProfit.TabIndex = 52
        Me.LblInvGrossProfit.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(34, 270)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(143, 13)
        Me.Label13.TabIndex = 51
        Me.Label13.Text = "Invoices Gross Profit Total = "
        '
        'LblInvNetProfit
        '
        Me.LblInvNetProfit.AutoSize = True
        Me.LblInvNetProfit.Location = New System.Drawing.Point(160, 243)
        Me.LblInvNetProfit.Name = "LblInvNetProfit"
        Me.LblInvNetProfit.Size = New System.Drawing.Size(13, 13)
        Me.LblInvNetProfit.TabIndex = 50
        Me.LblInvNetProfit.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(34, 242)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(133, 13)
        Me.Label9.TabIndex = 49
        Me.Label9.Text = "Invoices Net Profit Total = "
        '
        'GroupBox13
        '
        Me.GroupBox13.Location = New System.Drawing.Point(248, 67)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(2, 262)
        Me.GroupBox13.TabIndex = 48
        Me.GroupBox13.TabStop = False
        '
        'LblInvCostNet
        '
        Me.LblInvCostNet.AutoSize = True
        Me.LblInvCostNet.Location = New System.Drawing.Point(157, 140)
        Me.LblInvCostNet.Name = "LblInvCostNet"
        Me.LblInvCostNet.Size = New System.Drawing.Size(13, 13)
        Me.LblInvCostNet.TabIndex = 47
        Me.LblInvCostNet.Text = "0"
        '
        'LblInvoicesCostTAXTotal
        '
        Me.LblInvoicesCostTAXTotal.AutoSize = True
        Me.LblInvoicesCostTAXTotal.Location = New System.Drawing.Point(34, 155)
        Me.LblInvoicesCostTAXTotal.Name = "LblInvoicesCostTAXTotal"
        Me.LblInvoicesCostTAXTotal.Size = New System.Drawing.Size(13, 13)
        Me.LblInvoicesCostTAXTotal.TabIndex = 46
        Me.LblInvoicesCostTAXTotal.Text = "="
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(34, 140)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(127, 13)
        Me.Label22.TabIndex = 45
        Me.Label22.Text = "Invoices Net Cost Total ="
        '
        'LblInvCostGross
        '
        Me.LblInvCostGross.AutoSize = True
        Me.LblInvCostGross.Location = New System.Drawing.Point(167, 168)
        Me.LblInvCostGross.Name = "LblInvCostGross"
        Me.LblInvCostGross.Size = New System.Drawing.Size(13, 13)
        Me.LblInvCostGross.TabIndex = 44
        Me.LblInvCostGross.Text = "0"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(34, 168)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(137, 13)
        Me.Label28.TabIndex = 43
        Me.Label28.Text = "Invoices Gross Cost Total ="
        '
        'LblPONet
        '
        Me.LblPONet.AutoSize = True
        Me.LblPONet.Location = New System.Drawing.Point(383, 140)
        Me.LblPONet.Name = "LblPONet"
        Me.LblPONet.Size = New System.Drawing.Size(13, 13)
        Me.LblPONet.TabIndex = 34
        Me.LblPONet.Text = "0"
        '
        'LblInvNet
        '
        Me.LblInvNet.AutoSize = True
        Me.LblInvNet.Location = New System.Drawing.Point(153, 193)
        Me.LblInvNet.Name = "LblInvNet"
        Me.LblInvNet.Size = New System.Drawing.Size(13, 13)
        Me.LblInvNet.TabIndex = 31
        Me.LblInvNet.Text = "0"
        '
        'LblPOTAXTotal
        '
        Me.LblPOTAXTotal.AutoSize = True
        Me.LblPOTAXTotal.Location = New System.Drawing.Point(280, 154)
        Me.LblPOTAXTotal.Name = "LblPOTAXTotal"
        Me.LblPOTAXTotal.Size = New System.Drawing.Size(13, 13)
        Me.LblPOTAXTotal.TabIndex = 30
        Me.LblPOTAXTotal.Text = "="
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(280, 140)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(107, 13)
        Me.Label31.TabIndex = 29
        Me.Label31.Text = "POs Net Cost Total ="
        '
        'LblInvoicesTAXTotal
        '
        Me.LblInvoicesTAXTotal.AutoSize = True
        Me.LblInvoicesTAXTotal.Location = New System.Drawing.Point(34, 206)
        Me.LblInvoicesTAXTotal.Name = "LblInvoicesTAXTotal"
        Me.LblInvoicesTAXTotal.Size = New System.Drawing.Size(13, 13)
        Me.LblInvoicesTAXTotal.TabIndex = 28
        Me.LblInvoicesTAXTotal.Text = "="
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(34, 192)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(123, 13)
        Me.Label29.TabIndex = 27
        Me.Label29.Text = "Invoices Net Sell Total ="
        '
        'LblPOGross
        '
        Me.LblPOGross.AutoSize = True
        Me.LblPOGross.Location = New System.Drawing.Point(393, 167)
        Me.LblPOGross.Name = "LblPOGross"
        Me.LblPOGross.Size = New System.Drawing.Size(13, 13)
        Me.LblPOGross.TabIndex = 18
        Me.LblPOGross.Text = "0"
        '
        'LblPOGrossTotal
        '
        Me.LblPOGrossTotal.AutoSize = True
        Me.LblPOGrossTotal.Location = New System.Drawing.Point(280, 167)
        Me.LblPOGrossTotal.Name = "LblPOGrossTotal"
        Me.LblPOGrossTotal.Size = New System.Drawing.Size(117, 13)
        Me.LblPOGrossTotal.TabIndex = 17
        Me.LblPOGrossTotal.Text = "POs Gross Cost Total ="
        '
        'LblPOCount
        '
        Me.LblPOCount.AutoSize = True
        Me.LblPOCount.Location = New System.Drawing.Point(352, 82)
        Me.LblPOCount.Name = "LblPOCount"
        Me.LblPOCount.Size = New System.Drawing.Size(13, 13)
        Me.LblPOCount.TabIndex = 16
        Me.LblPOCount.Text = "0"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(280, 82)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(76, 13)
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "POs Created ="
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(259, 69)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(105, 13)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "Purchase Orders:"
        '
        'LblInvGross
        '
        Me.LblInvGross.AutoSize = True
        Me.LblInvGross.Location = New System.Drawing.Point(163, 219)
        Me.LblInvGross.Name = "LblInvGross"
        Me.LblInvGross.Size = New System.Drawing.Size(13, 13)
        Me.LblInvGross.TabIndex = 10
        Me.LblInvGross.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(34, 219)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(133, 13)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Invoices Gross Sell Total ="
        '
        'LblInvCount
        '
        Me.LblInvCount.AutoSize = True
        Me.LblInvCount.Location = New System.Drawing.Point(126, 83)
        Me.LblInvCount.Name = "LblInvCount"
        Me.LblInvCount.Size = New System.Drawing.Size(13, 13)
        Me.LblInvCount.TabIndex = 7
        Me.LblInvCount.Text = "0"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(34, 82)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 13)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "Invoices Created ="
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(13, 69)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 13)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "Invoices:"
        '
        'LblStopDate
        '
        Me.LblStopDate.AutoSize = True
        Me.LblStopDate.Location = New System.Drawing.Point(131, 49)
        Me.LblStopDate.Name = "LblStopDate"
        Me.LblStopDate.Size = New System.Drawing.Size(10, 13)
        Me.LblStopDate.TabIndex = 4
        Me.LblStopDate.Text = "-"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(12, 49)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(118, 13)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Summary stop date:"
        '
        'LblStartDate
        '
        Me.LblStartDate.AutoSize = True
        Me.LblStartDate.Location = New System.Drawing.Point(131, 35)
        Me.LblStartDate.Name = "LblStartDate"
        Me.LblStartDate.Size = New System.Drawing.Size(10, 13)
        Me.LblStartDate.TabIndex = 2
        Me.LblStartDate.Text = "-"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(12, 35)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(119, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Summary start date:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(49, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(399, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "The following are the results for the search period that you specified."
        '
        'TcpChart
        '
        Me.TcpChart.BackColor = System.Drawing.SystemColors.Control
        Me.TcpChart.Controls.Add(Me.GrpBoxChart)
        Me.TcpChart.Location = New System.Drawing.Point(4, 22)
        Me.TcpChart.Name = "TcpChart"
        Me.TcpChart.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpChart.Size = New System.Drawing.Size(747, 650)
        Me.TcpChart.TabIndex = 4
        Me.TcpChart.Text = "Chart"
        '
        'GrpBoxChart
        '
        Me.GrpBoxChart.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpBoxChart.Controls.Add(Me.Panel2)
        Me.GrpBoxChart.Controls.Add(Me.Panel1)
        Me.GrpBoxChart.Controls.Add(Me.BtnPrintChart)
        Me.GrpBoxChart.Controls.Add(Me.LblChartTotal)
        Me.GrpBoxChart.Controls.Add(Me.LblTotal)
        Me.GrpBoxChart.Controls.Add(Me.LblDecTotal)
        Me.GrpBoxChart.Controls.Add(Me.LblNovTotal)
        Me.GrpBoxChart.Controls.Add(Me.LblOctTotal)
        Me.GrpBoxChart.Controls.Add(Me.LblSepTotal)
        Me.GrpBoxChart.Controls.Add(Me.LblAugTotal)
        Me.GrpBoxChart.Controls.Add(Me.LblJulTotal)
        Me.GrpBoxChart.Controls.Add(Me.LblJunTotal)
        Me.GrpBoxChart.Controls.Add(Me.LblMayTotal)
        Me.GrpBoxChart.Controls.Add(Me.LblAprTotal)
        Me.GrpBoxChart.Controls.Add(Me.LblMarTotal)
        Me.GrpBoxChart.Controls.Add(Me.LblFebTotal)
        Me.GrpBoxChart.Controls.Add(Me.LblJanTotal)
        Me.GrpBoxChart.Controls.Add(Me.LblMax)
        Me.GrpBoxChart.Controls.Add(Me.LblMid)
        Me.GrpBoxChart.Controls.Add(Me.LblMin)
        Me.GrpBoxChart.Controls.Add(Me.PicBoxBarWidth)
        Me.GrpBoxChart.Controls.Add(Me.CmbBoxYear)
        Me.GrpBoxChart.Controls.Add(Me.LblDec)
        Me.GrpBoxChart.Controls.Add(Me.LblNov)
        Me.GrpBoxChart.Controls.Add(Me.LblOct)
        Me.GrpBoxChart.Controls.Add(Me.LblSep)
        Me.GrpBoxChart.Controls.Add(Me.LblAug)
        Me.GrpBoxChart.Controls.Add(Me.LblJul)
        Me.GrpBoxChart.Controls.Add(Me.LblJun)
        Me.GrpBoxChart.Controls.Add(Me.LblMay)
        Me.GrpBoxChart.Controls.Add(Me.LblApr)
        Me.GrpBoxChart.Controls.Add(Me.LblMar)
        Me.GrpBoxChart.Controls.Add(Me.LblFeb)
        Me.GrpBoxChart.Controls.Add(Me.LblJan)
        Me.GrpBoxChart.Controls.Add(Me.PicBoxDec)
        Me.GrpBoxChart.Controls.Add(Me.PicBoxNov)
        Me.GrpBoxChart.Controls.Add(Me.PicBoxOct)
        Me.GrpBoxChart.Controls.Add(Me.PicBoxSep)
        Me.GrpBoxChart.Controls.Add(Me.PicBoxAug)
        Me.GrpBoxChart.Controls.Add(Me.PicBoxJul)
        Me.GrpBoxChart.Controls.Add(Me.PicBoxJun)
        Me.GrpBoxChart.Controls.Add(Me.PicBoxMay)
        Me.GrpBoxChart.Controls.Add(Me.PicBoxApr)
        Me.GrpBoxChart.Controls.Add(Me.PicBoxMar)
        Me.GrpBoxChart.Controls.Add(Me.PicBoxFeb)
        Me.GrpBoxChart.Controls.Add(Me.PicBoxJan)
        Me.GrpBoxChart.Location = New System.Drawing.Point(6, 5)
        Me.GrpBoxChart.Name = "GrpBoxChart"
        Me.GrpBoxChart.Size = New System.Drawing.Size(735, 639)
        Me.GrpBoxChart.TabIndex = 0
        Me.GrpBoxChart.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(52, 48)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1, 259)
        Me.Panel2.TabIndex = 49
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(52, 307)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(380, 1)
        Me.Panel1.TabIndex = 48
        '
        'BtnPrintChart
        '
        Me.BtnPrintChart.Image = CType(resources.GetObject("BtnPrintChart.Image"), System.Drawing.Image)
        Me.BtnPrintChart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrintChart.Location = New System.Drawing.Point(311, 17)
        Me.BtnPrintChart.Name = "BtnPrintChart"
        Me.BtnPrintChart.Size = New System.Drawing.Size(110, 23)
        Me.BtnPrintChart.TabIndex = 47
        Me.BtnPrintChart.Text = "       Print Chart"
        Me.BtnPrintChart.UseVisualStyleBackColor = True
        Me.BtnPrintChart.Visible = False
        '
        'LblChartTotal
        '
        Me.LblChartTotal.AutoSize = True
        Me.LblChartTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblChartTotal.Location = New System.Drawing.Point(55, 22)
        Me.LblChartTotal.Name = "LblChartTotal"
        Me.LblChartTotal.Size = New System.Drawing.Size(14, 13)
        Me.LblChartTotal.TabIndex = 45
        Me.LblChartTotal.Text = "0"
        '
        'LblTotal
        '
        Me.LblTotal.AutoSize = True
        Me.LblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotal.Location = New System.Drawing.Point(12, 22)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(47, 13)
        Me.LblTotal.TabIndex = 44
        Me.LblTotal.Text = "Total ="
        '
        'LblDecTotal
        '
        Me.LblDecTotal.AutoSize = True
        Me.LblDecTotal.Location = New System.Drawing.Point(63, 286)
        Me.LblDecTotal.Name = "LblDecTotal"
        Me.LblDecTotal.Size = New System.Drawing.Size(10, 13)
        Me.LblDecTotal.TabIndex = 43
        Me.LblDecTotal.Text = "-"
        '
        'LblNovTotal
        '
        Me.LblNovTotal.AutoSize = True
        Me.LblNovTotal.Location = New System.Drawing.Point(63, 265)
        Me.LblNovTotal.Name = "LblNovTotal"
        Me.LblNovTotal.Size = New System.Drawing.Size(10, 13)
        Me.LblNovTotal.TabIndex = 42
        Me.LblNovTotal.Text = "-"
        '
        'LblOctTotal
        '
        Me.LblOctTotal.AutoSize = True
        Me.LblOctTotal.Location = New System.Drawing.Point(63, 244)
        Me.LblOctTotal.Name = "LblOctTotal"
        Me.LblOctTotal.Size = New System.Drawing.Size(10, 13)
        Me.LblOctTotal.TabIndex = 41
        Me.LblOctTotal.Text = "-"
        '
        'LblSepTotal
        '
        Me.LblSepTotal.AutoSize = True
        Me.LblSepTotal.Location = New System.Drawing.Point(63, 223)
        Me.LblSepTotal.Name = "LblSepTotal"
        Me.LblSepTotal.Size = New System.Drawing.Size(10, 13)
        Me.LblSepTotal.TabIndex = 40
        Me.LblSepTotal.Text = "-"
        '
        'LblAugTotal
        '
        Me.LblAugTotal.AutoSize = True
        Me.LblAugTotal.Location = New System.Drawing.Point(63, 202)
        Me.LblAugTotal.Name = "LblAugTotal"
        Me.LblAugTotal.Size = New System.Drawing.Size(10, 13)
        Me.LblAugTotal.TabIndex = 39
        Me.LblAugTotal.Text = "-"
        '
        'LblJulTotal
        '
        Me.LblJulTotal.AutoSize = True
        Me.LblJulTotal.Location = New System.Drawing.Point(63, 181)
        Me.LblJulTotal.Name = "LblJulTotal"
        Me.LblJulTotal.Size = New System.Drawing.Size(10, 13)
        Me.LblJulTotal.TabIndex = 38
        Me.LblJulTotal.Text = "-"
        '
        'LblJunTotal
        '
        Me.LblJunTotal.AutoSize = True
        Me.LblJunTotal.Location = New System.Drawing.Point(63, 160)
        Me.LblJunTotal.Name = "LblJunTotal"
        Me.LblJunTotal.Size = New System.Drawing.Size(10, 13)
        Me.LblJunTotal.TabIndex = 37
        Me.LblJunTotal.Text = "-"
        '
        'LblMayTotal
        '
        Me.LblMayTotal.AutoSize = True
        Me.LblMayTotal.Location = New System.Drawing.Point(63, 139)
        Me.LblMayTotal.Name = "LblMayTotal"
        Me.LblMayTotal.Size = New System.Drawing.Size(10, 13)
        Me.LblMayTotal.TabIndex = 36
        Me.LblMayTotal.Text = "-"
        '
        'LblAprTotal
        '
        Me.LblAprTotal.AutoSize = True
        Me.LblAprTotal.Location = New System.Drawing.Point(63, 118)
        Me.LblAprTotal.Name = "LblAprTotal"
        Me.LblAprTotal.Size = New System.Drawing.Size(10, 13)
        Me.LblAprTotal.TabIndex = 35
        Me.LblAprTotal.Text = "-"
        '
        'LblMarTotal
        '
        Me.LblMarTotal.AutoSize = True
        Me.LblMarTotal.Location = New System.Drawing.Point(63, 97)
        Me.LblMarTotal.Name = "LblMarTotal"
        Me.LblMarTotal.Size = New System.Drawing.Size(10, 13)
        Me.LblMarTotal.TabIndex = 34
        Me.LblMarTotal.Text = "-"
        '
        'LblFebTotal
        '
        Me.LblFebTotal.AutoSize = True
        Me.LblFebTotal.Location = New System.Drawing.Point(63, 77)
        Me.LblFebTotal.Name = "LblFebTotal"
        Me.LblFebTotal.Size = New System.Drawing.Size(10, 13)
        Me.LblFebTotal.TabIndex = 33
        Me.LblFebTotal.Text = "-"
        '
        'LblJanTotal
        '
        Me.LblJanTotal.AutoSize = True
        Me.LblJanTotal.Location = New System.Drawing.Point(63, 56)
        Me.LblJanTotal.Name = "LblJanTotal"
        Me.LblJanTotal.Size = New System.Drawing.Size(10, 13)
        Me.LblJanTotal.TabIndex = 32
        Me.LblJanTotal.Text = "-"
        '
        'LblMax
        '
        Me.LblMax.AutoSize = True
        Me.LblMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMax.Location = New System.Drawing.Point(397, 310)
        Me.LblMax.Name = "LblMax"
        Me.LblMax.Size = New System.Drawing.Size(30, 13)
        Me.LblMax.TabIndex = 12
        Me.LblMax.Text = "Max"
        '
        'LblMid
        '
        Me.LblMid.AutoSize = True
        Me.LblMid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMid.Location = New System.Drawing.Point(230, 310)
        Me.LblMid.Name = "LblMid"
        Me.LblMid.Size = New System.Drawing.Size(27, 13)
        Me.LblMid.TabIndex = 26
        Me.LblMid.Text = "Mid"
        '
        'LblMin
        '
        Me.LblMin.AutoSize = True
        Me.LblMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMin.Location = New System.Drawing.Point(54, 310)
        Me.LblMin.Name = "LblMin"
        Me.LblMin.Size = New System.Drawing.Size(27, 13)
        Me.LblMin.TabIndex = 13
        Me.LblMin.Text = "Min"
        '
        'PicBoxBarWidth
        '
        Me.PicBoxBarWidth.Location = New System.Drawing.Point(57, 41)
        Me.PicBoxBarWidth.Name = "PicBoxBarWidth"
        Me.PicBoxBarWidth.Size = New System.Drawing.Size(364, 10)
        Me.PicBoxBarWidth.TabIndex = 31
        Me.PicBoxBarWidth.TabStop = False
        '
        'CmbBoxYear
        '
        Me.CmbBoxYear.AutoCompleteCustomSource.AddRange(New String() {"2005", "2006", "2007", "2008", "2009", "2010"})
        Me.CmbBoxYear.BackColor = System.Drawing.Color.LightCyan
        Me.CmbBoxYear.FormattingEnabled = True
        Me.CmbBoxYear.Items.AddRange(New Object() {"2005", "2006", "2007", "2008", "2009", "2010", "2011", "2012", "2013", "2014", "2015"})
        Me.CmbBoxYear.Location = New System.Drawing.Point(207, 18)
        Me.CmbBoxYear.Name = "CmbBoxYear"
        Me.CmbBoxYear.Size = New System.Drawing.Size(88, 21)
        Me.CmbBoxYear.TabIndex = 27
        Me.CmbBoxYear.Text = "Select a year"
        Me.CmbBoxYear.Visible = False
        '
        'LblDec
        '
        Me.LblDec.AutoSize = True
        Me.LblDec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDec.Location = New System.Drawing.Point(16, 286)
        Me.LblDec.Name = "LblDec"
        Me.LblDec.Size = New System.Drawing.Size(30, 13)
        Me.LblDec.TabIndex = 25
        Me.LblDec.Text = "Dec"
        '
        'LblNov
        '
        Me.LblNov.AutoSize = True
        Me.LblNov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNov.Location = New System.Drawing.Point(16, 265)
        Me.LblNov.Name = "LblNov"
        Me.LblNov.Size = New System.Drawing.Size(30, 13)
        Me.LblNov.TabIndex = 24
        Me.LblNov.Text = "Nov"
        '
        'LblOct
        '
        Me.LblOct.AutoSize = True
        Me.LblOct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOct.Location = New System.Drawing.Point(16, 244)
        Me.LblOct.Name = "LblOct"
        Me.LblOct.Size = New System.Drawing.Size(27, 13)
        Me.LblOct.TabIndex = 23
        Me.LblOct.Text = "Oct"
        '
        'LblSep
        '
        Me.LblSep.AutoSize = True
        Me.LblSep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSep.Location = New System.Drawing.Point(16, 223)
        Me.LblSep.Name = "LblSep"
        Me.LblSep.Size = New System.Drawing.Size(29, 13)
        Me.LblSep.TabIndex = 22
        Me.LblSep.Text = "Sep"
        '
        'LblAug
        '
        Me.LblAug.AutoSize = True
        Me.LblAug.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAug.Location = New System.Drawing.Point(16, 202)
        Me.LblAug.Name = "LblAug"
        Me.LblAug.Size = New System.Drawing.Size(29, 13)
        Me.LblAug.TabIndex = 21
        Me.LblAug.Text = "Aug"
        '
        'LblJul
        '
        Me.LblJul.AutoSize = True
        Me.LblJul.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblJul.Location = New System.Drawing.Point(16, 181)
        Me.LblJul.Name = "LblJul"
        Me.LblJul.Size = New System.Drawing.Size(23, 13)
        Me.LblJul.TabIndex = 20
        Me.LblJul.Text = "Jul"
        '
        'LblJun
        '
        Me.LblJun.AutoSize = True
        Me.LblJun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblJun.Location = New System.Drawing.Point(16, 160)
        Me.LblJun.Name = "LblJun"
        Me.LblJun.Size = New System.Drawing.Size(27, 13)
        Me.LblJun.TabIndex = 19
        Me.LblJun.Text = "Jun"
        '
        'LblMay
        '
        Me.LblMay.AutoSize = True
        Me.LblMay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMay.Location = New System.Drawing.Point(16, 139)
        Me.LblMay.Name = "LblMay"
        Me.LblMay.Size = New System.Drawing.Size(30, 13)
        Me.LblMay.TabIndex = 18
        Me.LblMay.Text = "May"
        '
        'LblApr
        '
        Me.LblApr.AutoSize = True
        Me.LblApr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblApr.Location = New System.Drawing.Point(16, 118)
        Me.LblApr.Name = "LblApr"
        Me.LblApr.Size = New System.Drawing.Size(26, 13)
        Me.LblApr.TabIndex = 17
        Me.LblApr.Text = "Apr"
        '
        'LblMar
        '
        Me.LblMar.AutoSize = True
        Me.LblMar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMar.Location = New System.Drawing.Point(16, 97)
        Me.LblMar.Name = "LblMar"
        Me.LblMar.Size = New System.Drawing.Size(28, 13)
        Me.LblMar.TabIndex = 16
        Me.LblMar.Text = "Mar"
        '
        'LblFeb
        '
        Me.LblFeb.AutoSize = True
        Me.LblFeb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFeb.Location = New System.Drawing.Point(16, 77)
        Me.LblFeb.Name = "LblFeb"
        Me.LblFeb.Size = New System.Drawing.Size(28, 13)
        Me.LblFeb.TabIndex = 15
        Me.LblFeb.Text = "Feb"
        '
        'LblJan
        '
        Me.LblJan.AutoSize = True
        Me.LblJan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblJan.Location = New System.Drawing.Point(16, 56)
        Me.LblJan.Name = "LblJan"
        Me.LblJan.Size = New System.Drawing.Size(27, 13)
        Me.LblJan.TabIndex = 14
        Me.LblJan.Text = "Jan"
        '
        'PicBoxDec
        '
        Me.PicBoxDec.BackColor = System.Drawing.Color.Blue
        Me.PicBoxDec.BackgroundImage = CType(resources.GetObject("PicBoxDec.BackgroundImage"), System.Drawing.Image)
        Me.PicBoxDec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBoxDec.Location = New System.Drawing.Point(57, 283)
        Me.PicBoxDec.MinimumSize = New System.Drawing.Size(1, 0)
        Me.PicBoxDec.Name = "PicBoxDec"
        Me.PicBoxDec.Size = New System.Drawing.Size(1, 20)
        Me.PicBoxDec.TabIndex = 11
        Me.PicBoxDec.TabStop = False
        '
        'PicBoxNov
        '
        Me.PicBoxNov.BackColor = System.Drawing.Color.Blue
        Me.PicBoxNov.BackgroundImage = CType(resources.GetObject("PicBoxNov.BackgroundImage"), System.Drawing.Image)
        Me.PicBoxNov.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBoxNov.Location = New System.Drawing.Point(57, 262)
        Me.PicBoxNov.MinimumSize = New System.Drawing.Size(1, 0)
        Me.PicBoxNov.Name = "PicBoxNov"
        Me.PicBoxNov.Size = New System.Drawing.Size(1, 20)
        Me.PicBoxNov.TabIndex = 10
        Me.PicBoxNov.TabStop = False
        '
        'PicBoxOct
        '
        Me.PicBoxOct.BackColor = System.Drawing.Color.Blue
        Me.PicBoxOct.BackgroundImage = CType(resources.GetObject("PicBoxOct.BackgroundImage"), System.Drawing.Image)
        Me.PicBoxOct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBoxOct.Location = New System.Drawing.Point(57, 241)
        Me.PicBoxOct.MinimumSize = New System.Drawing.Size(1, 0)
        Me.PicBoxOct.Name = "PicBoxOct"
        Me.PicBoxOct.Size = New System.Drawing.Size(1, 20)
        Me.PicBoxOct.TabIndex = 9
        Me.PicBoxOct.TabStop = False
        '
        'PicBoxSep
        '
        Me.PicBoxSep.BackColor = System.Drawing.Color.Blue
        Me.PicBoxSep.BackgroundImage = CType(resources.GetObject("PicBoxSep.BackgroundImage"), System.Drawing.Image)
        Me.PicBoxSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBoxSep.Location = New System.Drawing.Point(57, 220)
        Me.PicBoxSep.MinimumSize = New System.Drawing.Size(1, 0)
        Me.PicBoxSep.Name = "PicBoxSep"
        Me.PicBoxSep.Size = New System.Drawing.Size(1, 20)
        Me.PicBoxSep.TabIndex = 8
        Me.PicBoxSep.TabStop = False
        '
        'PicBoxAug
        '
        Me.PicBoxAug.BackColor = System.Drawing.Color.Blue
        Me.PicBoxAug.BackgroundImage = CType(resources.GetObject("PicBoxAug.BackgroundImage"), System.Drawing.Image)
        Me.PicBoxAug.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBoxAug.Location = New System.Drawing.Point(57, 199)
        Me.PicBoxAug.MinimumSize = New System.Drawing.Size(1, 0)
        Me.PicBoxAug.Name = "PicBoxAug"
        Me.PicBoxAug.Size = New System.Drawing.Size(1, 20)
        Me.PicBoxAug.TabIndex = 7
        Me.PicBoxAug.TabStop = False
        '
        'PicBoxJul
        '
        Me.PicBoxJul.BackColor = System.Drawing.Color.Blue
        Me.PicBoxJul.BackgroundImage = CType(resources.GetObject("PicBoxJul.BackgroundImage"), System.Drawing.Image)
        Me.PicBoxJul.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBoxJul.Location = New System.Drawing.Point(57, 178)
        Me.PicBoxJul.MinimumSize = New System.Drawing.Size(1, 0)
        Me.PicBoxJul.Name = "PicBoxJul"
        Me.PicBoxJul.Size = New System.Drawing.Size(1, 20)
        Me.PicBoxJul.TabIndex = 6
        Me.PicBoxJul.TabStop = False
        '
        'PicBoxJun
        '
        Me.PicBoxJun.BackColor = System.Drawing.Color.Blue
        Me.PicBoxJun.BackgroundImage = CType(resources.GetObject("PicBoxJun.BackgroundImage"), System.Drawing.Image)
        Me.PicBoxJun.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBoxJun.Location = New System.Drawing.Point(57, 157)
        Me.PicBoxJun.MinimumSize = New System.Drawing.Size(1, 0)
        Me.PicBoxJun.Name = "PicBoxJun"
        Me.PicBoxJun.Size = New System.Drawing.Size(1, 20)
        Me.PicBoxJun.TabIndex = 5
        Me.PicBoxJun.TabStop = False
        '
        'PicBoxMay
        '
        Me.PicBoxMay.BackColor = System.Drawing.Color.Blue
        Me.PicBoxMay.BackgroundImage = CType(resources.GetObject("PicBoxMay.BackgroundImage"), System.Drawing.Image)
        Me.PicBoxMay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBoxMay.Location = New System.Drawing.Point(57, 136)
        Me.PicBoxMay.MinimumSize = New System.Drawing.Size(1, 0)
        Me.PicBoxMay.Name = "PicBoxMay"
        Me.PicBoxMay.Size = New System.Drawing.Size(1, 20)
        Me.PicBoxMay.TabIndex = 4
        Me.PicBoxMay.TabStop = False
        '
        'PicBoxApr
        '
        Me.PicBoxApr.BackColor = System.Drawing.Color.Blue
        Me.PicBoxApr.BackgroundImage = CType(resources.GetObject("PicBoxApr.BackgroundImage"), System.Drawing.Image)
        Me.PicBoxApr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBoxApr.Location = New System.Drawing.Point(57, 115)
        Me.PicBoxApr.MinimumSize = New System.Drawing.Size(1, 0)
        Me.PicBoxApr.Name = "PicBoxApr"
        Me.PicBoxApr.Size = New System.Drawing.Size(1, 20)
        Me.PicBoxApr.TabIndex = 3
        Me.PicBoxApr.TabStop = False
        '
        'PicBoxMar
        '
        Me.PicBoxMar.BackColor = System.Drawing.Color.Blue
        Me.PicBoxMar.BackgroundImage = CType(resources.GetObject("PicBoxMar.BackgroundImage"), System.Drawing.Image)
        Me.PicBoxMar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBoxMar.Location = New System.Drawing.Point(57, 94)
        Me.PicBoxMar.MinimumSize = New System.Drawing.Size(1, 0)
        Me.PicBoxMar.Name = "PicBoxMar"
        Me.PicBoxMar.Size = New System.Drawing.Size(1, 20)
        Me.PicBoxMar.TabIndex = 2
        Me.PicBoxMar.TabStop = False
        '
        'PicBoxFeb
        '
        Me.PicBoxFeb.BackColor = System.Drawing.Color.Blue
        Me.PicBoxFeb.BackgroundImage = CType(resources.GetObject("PicBoxFeb.BackgroundImage"), System.Drawing.Image)
        Me.PicBoxFeb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBoxFeb.Location = New System.Drawing.Point(57, 73)
        Me.PicBoxFeb.MinimumSize = New System.Drawing.Size(1, 0)
        Me.PicBoxFeb.Name = "PicBoxFeb"
        Me.PicBoxFeb.Size = New System.Drawing.Size(1, 20)
        Me.PicBoxFeb.TabIndex = 1
        Me.PicBoxFeb.TabStop = False
        '
        'PicBoxJan
        '
        Me.PicBoxJan.BackColor = System.Drawing.Color.Blue
        Me.PicBoxJan.BackgroundImage = CType(resources.GetObject("PicBoxJan.BackgroundImage"), System.Drawing.Image)
        Me.PicBoxJan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBoxJan.Location = New System.Drawing.Point(57, 52)
        Me.PicBoxJan.MinimumSize = New System.Drawing.Size(1, 0)
        Me.PicBoxJan.Name = "PicBoxJan"
        Me.PicBoxJan.Size = New System.Drawing.Size(1, 20)
        Me.PicBoxJan.TabIndex = 0
        Me.PicBoxJan.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Location = New System.Drawing.Point(9, 122)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(213, 29)
        Me.GroupBox7.TabIndex = 10
        Me.GroupBox7.TabStop = False
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(7, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(198, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Choose a period to display results"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TCPUnpaidInv
        '
        Me.TCPUnpaidInv.BackColor = System.Drawing.SystemColors.Control
        Me.TCPUnpaidInv.Controls.Add(Me.GroupBox3)
        Me.TCPUnpaidInv.Location = New System.Drawing.Point(4, 22)
        Me.TCPUnpaidInv.Name = "TCPUnpaidInv"
        Me.TCPUnpaidInv.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPUnpaidInv.Size = New System.Drawing.Size(1000, 700)
        Me.TCPUnpaidInv.TabIndex = 1
        Me.TCPUnpaidInv.Text = "Unpaid Invoices"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.GroupBox14)
        Me.GroupBox3.Controls.Add(Me.GroupBox11)
        Me.GroupBox3.Location = New System.Drawing.Point(4, -2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(991, 697)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'GroupBox14
        '
        Me.GroupBox14.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox14.Controls.Add(Me.LblUnpaidCustTotal)
        Me.GroupBox14.Controls.Add(Me.LblUnpaidCustTax)
        Me.GroupBox14.Controls.Add(Me.LblUnpaidCustNet)
        Me.GroupBox14.Controls.Add(Me.Label59)
        Me.GroupBox14.Controls.Add(Me.LblInvoicesTAX1)
        Me.GroupBox14.Controls.Add(Me.Label57)
        Me.GroupBox14.Controls.Add(Me.DtgInvDetails)
        Me.GroupBox14.Location = New System.Drawing.Point(310, 10)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(673, 678)
        Me.GroupBox14.TabIndex = 2
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Selected invoice information"
        '
        'LblUnpaidCustTotal
        '
        Me.LblUnpaidCustTotal.AutoSize = True
        Me.LblUnpaidCustTotal.Location = New System.Drawing.Point(208, 35)
        Me.LblUnpaidCustTotal.Name = "LblUnpaidCustTotal"
        Me.LblUnpaidCustTotal.Size = New System.Drawing.Size(10, 13)
        Me.LblUnpaidCustTotal.TabIndex = 11
        Me.LblUnpaidCustTotal.Text = ":"
        '
        'LblUnpaidCustTax
        '
        Me.LblUnpaidCustTax.AutoSize = True
        Me.LblUnpaidCustTax.Location = New System.Drawing.Point(110, 35)
        Me.LblUnpaidCustTax.Name = "LblUnpaidCustTax"
        Me.LblUnpaidCustTax.Size = New System.Drawing.Size(10, 13)
        Me.LblUnpaidCustTax.TabIndex = 10
        Me.LblUnpaidCustTax.Text = ":"
        '
        'LblUnpaidCustNet
        '
        Me.LblUnpaidCustNet.AutoSize = True
        Me.LblUnpaidCustNet.Location = New System.Drawing.Point(7, 35)
        Me.LblUnpaidCustNet.Name = "LblUnpaidCustNet"
        Me.LblUnpaidCustNet.Size = New System.Drawing.Size(10, 13)
        Me.LblUnpaidCustNet.TabIndex = 9
        Me.LblUnpaidCustNet.Text = ":"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(208, 17)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(40, 13)
        Me.Label59.TabIndex = 8
        Me.Label59.Text = "Total:"
        '
        'LblInvoicesTAX1
        '
        Me.LblInvoicesTAX1.AutoSize = True
        Me.LblInvoicesTAX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInvoicesTAX1.Location = New System.Drawing.Point(110, 17)
        Me.LblInvoicesTAX1.Name = "LblInvoicesTAX1"
        Me.LblInvoicesTAX1.Size = New System.Drawing.Size(11, 13)
        Me.LblInvoicesTAX1.TabIndex = 7
        Me.LblInvoicesTAX1.Text = ":"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(7, 17)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(64, 13)
        Me.Label57.TabIndex = 6
        Me.Label57.Text = "Net Total:"
        '
        'DtgInvDetails
        '
        Me.DtgInvDetails.AllowUserToAddRows = False
        Me.DtgInvDetails.AllowUserToDeleteRows = False
        Me.DtgInvDetails.AllowUserToResizeColumns = False
        Me.DtgInvDetails.AllowUserToResizeRows = False
        Me.DtgInvDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DtgInvDetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DtgInvDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.LightCyan
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgInvDetails.DefaultCellStyle = DataGridViewCellStyle13
        Me.DtgInvDetails.Location = New System.Drawing.Point(6, 54)
        Me.DtgInvDetails.Name = "DtgInvDetails"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DtgInvDetails.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DtgInvDetails.RowHeadersVisible = False
        Me.DtgInvDetails.RowTemplate.Height = 17
        Me.DtgInvDetails.Size = New System.Drawing.Size(661, 618)
        Me.DtgInvDetails.TabIndex = 5
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.BtnAutoTree)
        Me.GroupBox11.Controls.Add(Me.BtnAccInfo)
        Me.GroupBox11.Controls.Add(Me.LblUnpaidTotal)
        Me.GroupBox11.Controls.Add(Me.Label34)
        Me.GroupBox11.Controls.Add(Me.LblCustCount)
        Me.GroupBox11.Controls.Add(Me.Label6)
        Me.GroupBox11.Controls.Add(Me.TvUnpaidInv)
        Me.GroupBox11.Location = New System.Drawing.Point(9, 10)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(295, 678)
        Me.GroupBox11.TabIndex = 1
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Customers unpaid invoice list"
        '
        'BtnAutoTree
        '
        Me.BtnAutoTree.Image = CType(resources.GetObject("BtnAutoTree.Image"), System.Drawing.Image)
        Me.BtnAutoTree.Location = New System.Drawing.Point(266, 30)
        Me.BtnAutoTree.Name = "BtnAutoTree"
        Me.BtnAutoTree.Size = New System.Drawing.Size(23, 23)
        Me.BtnAutoTree.TabIndex = 22
        Me.BtnAutoTree.Text = "Expand or collapse unpaid invoice list"
        Me.ToolTip1.SetToolTip(Me.BtnAutoTree, "Auto expand or collapse the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "customer unpaid invoice list")
        Me.BtnAutoTree.UseVisualStyleBackColor = True
        '
        'BtnAccInfo
        '
        Me.BtnAccInfo.Enabled = False
        Me.BtnAccInfo.Image = CType(resources.GetObject("BtnAccInfo.Image"), System.Drawing.Image)
        Me.BtnAccInfo.Location = New System.Drawing.Point(243, 30)
        Me.BtnAccInfo.Name = "BtnAccInfo"
        Me.BtnAccInfo.Size = New System.Drawing.Size(23, 23)
        Me.BtnAccInfo.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.BtnAccInfo, "View current account information for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the selected unpaid invoice")
        '
        'LblUnpaidTotal
        '
        Me.LblUnpaidTotal.AutoSize = True
        Me.LblUnpaidTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUnpaidTotal.Location = New System.Drawing.Point(93, 35)
        Me.LblUnpaidTotal.Name = "LblUnpaidTotal"
        Me.LblUnpaidTotal.Size = New System.Drawing.Size(14, 13)
        Me.LblUnpaidTotal.TabIndex = 4
        Me.LblUnpaidTotal.Text = "0"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(6, 35)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(91, 13)
        Me.Label34.TabIndex = 3
        Me.Label34.Text = "Unpaid Total ="
        '
        'LblCustCount
        '
        Me.LblCustCount.AutoSize = True
        Me.LblCustCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustCount.Location = New System.Drawing.Point(109, 18)
        Me.LblCustCount.Name = "LblCustCount"
        Me.LblCustCount.Size = New System.Drawing.Size(14, 13)
        Me.LblCustCount.TabIndex = 2
        Me.LblCustCount.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(107, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Customer Count ="
        '
        'TvUnpaidInv
        '
        Me.TvUnpaidInv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TvUnpaidInv.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TvUnpaidInv.Location = New System.Drawing.Point(6, 54)
        Me.TvUnpaidInv.Name = "TvUnpaidInv"
        Me.TvUnpaidInv.Size = New System.Drawing.Size(283, 618)
        Me.TvUnpaidInv.TabIndex = 0
        '
        'TCPDailySales
        '
        Me.TCPDailySales.BackColor = System.Drawing.SystemColors.Control
        Me.TCPDailySales.Controls.Add(Me.GroupBox12)
        Me.TCPDailySales.Location = New System.Drawing.Point(4, 22)
        Me.TCPDailySales.Name = "TCPDailySales"
        Me.TCPDailySales.Size = New System.Drawing.Size(1000, 700)
        Me.TCPDailySales.TabIndex = 2
        Me.TCPDailySales.Text = "Monthly Sales"
        '
        'GroupBox12
        '
        Me.GroupBox12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox12.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox12.Controls.Add(Me.GrpBoxDaily)
        Me.GroupBox12.Location = New System.Drawing.Point(4, -2)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(991, 697)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        '
        'GrpBoxDaily
        '
        Me.GrpBoxDaily.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpBoxDaily.BackColor = System.Drawing.SystemColors.Control
        Me.GrpBoxDaily.Controls.Add(Me.Label58)
        Me.GrpBoxDaily.Controls.Add(Me.CmbBoxMonths)
        Me.GrpBoxDaily.Controls.Add(Me.DtgInvoiceList)
        Me.GrpBoxDaily.Controls.Add(Me.Label8)
        Me.GrpBoxDaily.Controls.Add(Me.TabLayDaily)
        Me.GrpBoxDaily.Location = New System.Drawing.Point(9, 10)
        Me.GrpBoxDaily.Name = "GrpBoxDaily"
        Me.GrpBoxDaily.Size = New System.Drawing.Size(974, 678)
        Me.GrpBoxDaily.TabIndex = 92
        Me.GrpBoxDaily.TabStop = False
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(9, 149)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(104, 13)
        Me.Label58.TabIndex = 8
        Me.Label58.Text = "Daily invoice list:"
        '
        'CmbBoxMonths
        '
        Me.CmbBoxMonths.FormattingEnabled = True
        Me.CmbBoxMonths.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.CmbBoxMonths.Location = New System.Drawing.Point(11, 16)
        Me.CmbBoxMonths.Name = "CmbBoxMonths"
        Me.CmbBoxMonths.Size = New System.Drawing.Size(101, 21)
        Me.CmbBoxMonths.TabIndex = 34
        Me.CmbBoxMonths.Text = "Select a month"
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
        Me.DtgInvoiceList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DtgInvoiceList.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgInvoiceList.DefaultCellStyle = DataGridViewCellStyle15
        Me.DtgInvoiceList.Location = New System.Drawing.Point(6, 167)
        Me.DtgInvoiceList.Name = "DtgInvoiceList"
        Me.DtgInvoiceList.ReadOnly = True
        Me.DtgInvoiceList.RowHeadersVisible = False
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtgInvoiceList.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DtgInvoiceList.RowTemplate.Height = 20
        Me.DtgInvoiceList.ShowEditingIcon = False
        Me.DtgInvoiceList.Size = New System.Drawing.Size(962, 505)
        Me.DtgInvoiceList.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(115, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(241, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Click on the date below to view invoices:"
        '
        'TabLayDaily
        '
        Me.TabLayDaily.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabLayDaily.ColumnCount = 11
        Me.TabLayDaily.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TabLayDaily.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TabLayDaily.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TabLayDaily.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TabLayDaily.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TabLayDaily.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TabLayDaily.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TabLayDaily.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TabLayDaily.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TabLayDaily.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TabLayDaily.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TabLayDaily.Controls.Add(Me.Lbl22nd, 10, 3)
        Me.TabLayDaily.Controls.Add(Me.Lbl21st, 9, 3)
        Me.TabLayDaily.Controls.Add(Me.Lbl20th, 8, 3)
        Me.TabLayDaily.Controls.Add(Me.Lbl19th, 7, 3)
        Me.TabLayDaily.Controls.Add(Me.Lbl18th, 6, 3)
        Me.TabLayDaily.Controls.Add(Me.Lbl17th, 5, 3)
        Me.TabLayDaily.Controls.Add(Me.Lbl16th, 4, 3)
        Me.TabLayDaily.Controls.Add(Me.Lbl15th, 3, 3)
        Me.TabLayDaily.Controls.Add(Me.Lbl14th, 2, 3)
        Me.TabLayDaily.Controls.Add(Me.Lbl13th, 1, 3)
        Me.TabLayDaily.Controls.Add(Me.Lbl12th, 0, 3)
        Me.TabLayDaily.Controls.Add(Me.Lbl11th, 10, 1)
        Me.TabLayDaily.Controls.Add(Me.Lbl10th, 9, 1)
        Me.TabLayDaily.Controls.Add(Me.Lbl9th, 8, 1)
        Me.TabLayDaily.Controls.Add(Me.Lbl8th, 7, 1)
        Me.TabLayDaily.Controls.Add(Me.Lbl7th, 6, 1)
        Me.TabLayDaily.Controls.Add(Me.Lbl6th, 5, 1)
        Me.TabLayDaily.Controls.Add(Me.Lbl5th, 4, 1)
        Me.TabLayDaily.Controls.Add(Me.Lbl4th, 3, 1)
        Me.TabLayDaily.Controls.Add(Me.Lbl3rd, 2, 1)
        Me.TabLayDaily.Controls.Add(Me.Lbl2nd, 1, 1)
        Me.TabLayDaily.Controls.Add(Me.Lbl5, 4, 0)
        Me.TabLayDaily.Controls.Add(Me.Lbl2, 1, 0)
        Me.TabLayDaily.Controls.Add(Me.Lbl4, 3, 0)
        Me.TabLayDaily.Controls.Add(Me.Lbl3, 2, 0)
        Me.TabLayDaily.Controls.Add(Me.Lbl6, 5, 0)
        Me.TabLayDaily.Controls.Add(Me.Lbl7, 6, 0)
        Me.TabLayDaily.Controls.Add(Me.Lbl8, 7, 0)
        Me.TabLayDaily.Controls.Add(Me.Lbl9, 8, 0)
        Me.TabLayDaily.Controls.Add(Me.Lbl10, 9, 0)
        Me.TabLayDaily.Controls.Add(Me.Lbl11, 10, 0)
        Me.TabLayDaily.Controls.Add(Me.Lbl1, 0, 0)
        Me.TabLayDaily.Controls.Add(Me.Lbl12, 0, 2)
        Me.TabLayDaily.Controls.Add(Me.Lbl13, 1, 2)
        Me.TabLayDaily.Controls.Add(Me.Lbl14, 2, 2)
        Me.TabLayDaily.Controls.Add(Me.Lbl15, 3, 2)
        Me.TabLayDaily.Controls.Add(Me.Lbl16, 4, 2)
        Me.TabLayDaily.Controls.Add(Me.Lbl17, 5, 2)
        Me.TabLayDaily.Controls.Add(Me.Lbl18, 6, 2)
        Me.TabLayDaily.Controls.Add(Me.Lbl19, 7, 2)
        Me.TabLayDaily.Controls.Add(Me.Lbl20, 8, 2)
        Me.TabLayDaily.Controls.Add(Me.Lbl21, 9, 2)
        Me.TabLayDaily.Controls.Add(Me.Lbl22, 10, 2)
        Me.TabLayDaily.Controls.Add(Me.Lbl23, 0, 4)
        Me.TabLayDaily.Controls.Add(Me.Lbl24, 1, 4)
        Me.TabLayDaily.Controls.Add(Me.Lbl25, 2, 4)
        Me.TabLayDaily.Controls.Add(Me.Lbl26, 3, 4)
        Me.TabLayDaily.Controls.Add(Me.Lbl27, 4, 4)
        Me.TabLayDaily.Controls.Add(Me.Lbl28, 5, 4)
        Me.TabLayDaily.Controls.Add(Me.Lbl29, 6, 4)
        Me.TabLayDaily.Controls.Add(Me.Lbl30, 7, 4)
        Me.TabLayDaily.Controls.Add(Me.Lbl31, 8, 4)
        Me.TabLayDaily.Controls.Add(Me.Lbl1st, 0, 1)
        Me.TabLayDaily.Controls.Add(Me.Lbl23rd, 0, 5)
        Me.TabLayDaily.Controls.Add(Me.Lbl24th, 1, 5)
        Me.TabLayDaily.Controls.Add(Me.Lbl25th, 2, 5)
        Me.TabLayDaily.Controls.Add(Me.Lbl26th, 3, 5)
        Me.TabLayDaily.Controls.Add(Me.Lbl27th, 4, 5)
        Me.TabLayDaily.Controls.Add(Me.Lbl28th, 5, 5)
        Me.TabLayDaily.Controls.Add(Me.Lbl29th, 6, 5)
        Me.TabLayDaily.Controls.Add(Me.Lbl30th, 7, 5)
        Me.TabLayDaily.Controls.Add(Me.Lbl31st, 8, 5)
        Me.TabLayDaily.Location = New System.Drawing.Point(12, 44)
        Me.TabLayDaily.Name = "TabLayDaily"
        Me.TabLayDaily.RowCount = 6
        Me.TabLayDaily.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.8832!))
        Me.TabLayDaily.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 21.80234!))
        Me.TabLayDaily.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.88637!))
        Me.TabLayDaily.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 19.77086!))
        Me.TabLayDaily.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.88637!))
        Me.TabLayDaily.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 19.77086!))
        Me.TabLayDaily.Size = New System.Drawing.Size(950, 108)
        Me.TabLayDaily.TabIndex = 6
        '
        'Lbl22nd
        '
        Me.Lbl22nd.AutoSize = True
        Me.Lbl22nd.ForeColor = System.Drawing.Color.Blue
        Me.Lbl22nd.Location = New System.Drawing.Point(863, 49)
        Me.Lbl22nd.Name = "Lbl22nd"
        Me.Lbl22nd.Size = New System.Drawing.Size(13, 13)
        Me.Lbl22nd.TabIndex = 52
        Me.Lbl22nd.Text = "0"
        '
        'Lbl21st
        '
        Me.Lbl21st.AutoSize = True
        Me.Lbl21st.ForeColor = System.Drawing.Color.Blue
        Me.Lbl21st.Location = New System.Drawing.Point(777, 49)
        Me.Lbl21st.Name = "Lbl21st"
        Me.Lbl21st.Size = New System.Drawing.Size(13, 13)
        Me.Lbl21st.TabIndex = 51
        Me.Lbl21st.Text = "0"
        '
        'Lbl20th
        '
        Me.Lbl20th.AutoSize = True
        Me.Lbl20th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl20th.Location = New System.Drawing.Point(691, 49)
        Me.Lbl20th.Name = "Lbl20th"
        Me.Lbl20th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl20th.TabIndex = 50
        Me.Lbl20th.Text = "0"
        '
        'Lbl19th
        '
        Me.Lbl19th.AutoSize = True
        Me.Lbl19th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl19th.Location = New System.Drawing.Point(605, 49)
        Me.Lbl19th.Name = "Lbl19th"
        Me.Lbl19th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl19th.TabIndex = 49
        Me.Lbl19th.Text = "0"
        '
        'Lbl18th
        '
        Me.Lbl18th.AutoSize = True
        Me.Lbl18th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl18th.Location = New System.Drawing.Point(519, 49)
        Me.Lbl18th.Name = "Lbl18th"
        Me.Lbl18th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl18th.TabIndex = 48
        Me.Lbl18th.Text = "0"
        '
        'Lbl17th
        '
        Me.Lbl17th.AutoSize = True
        Me.Lbl17th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl17th.Location = New System.Drawing.Point(433, 49)
        Me.Lbl17th.Name = "Lbl17th"
        Me.Lbl17th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl17th.TabIndex = 47
        Me.Lbl17th.Text = "0"
        '
        'Lbl16th
        '
        Me.Lbl16th.AutoSize = True
        Me.Lbl16th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl16th.Location = New System.Drawing.Point(347, 49)
        Me.Lbl16th.Name = "Lbl16th"
        Me.Lbl16th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl16th.TabIndex = 46
        Me.Lbl16th.Text = "0"
        '
        'Lbl15th
        '
        Me.Lbl15th.AutoSize = True
        Me.Lbl15th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl15th.Location = New System.Drawing.Point(261, 49)
        Me.Lbl15th.Name = "Lbl15th"
        Me.Lbl15th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl15th.TabIndex = 45
        Me.Lbl15th.Text = "0"
        '
        'Lbl14th
        '
        Me.Lbl14th.AutoSize = True
        Me.Lbl14th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl14th.Location = New System.Drawing.Point(175, 49)
        Me.Lbl14th.Name = "Lbl14th"
        Me.Lbl14th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl14th.TabIndex = 44
        Me.Lbl14th.Text = "0"
        '
        'Lbl13th
        '
        Me.Lbl13th.AutoSize = True
        Me.Lbl13th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl13th.Location = New System.Drawing.Point(89, 49)
        Me.Lbl13th.Name = "Lbl13th"
        Me.Lbl13th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl13th.TabIndex = 43
        Me.Lbl13th.Text = "0"
        '
        'Lbl12th
        '
        Me.Lbl12th.AutoSize = True
        Me.Lbl12th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl12th.Location = New System.Drawing.Point(3, 49)
        Me.Lbl12th.Name = "Lbl12th"
        Me.Lbl12th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl12th.TabIndex = 42
        Me.Lbl12th.Text = "0"
        '
        'Lbl11th
        '
        Me.Lbl11th.AutoSize = True
        Me.Lbl11th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl11th.Location = New System.Drawing.Point(863, 13)
        Me.Lbl11th.Name = "Lbl11th"
        Me.Lbl11th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl11th.TabIndex = 41
        Me.Lbl11th.Text = "0"
        '
        'Lbl10th
        '
        Me.Lbl10th.AutoSize = True
        Me.Lbl10th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl10th.Location = New System.Drawing.Point(777, 13)
        Me.Lbl10th.Name = "Lbl10th"
        Me.Lbl10th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl10th.TabIndex = 40
        Me.Lbl10th.Text = "0"
        '
        'Lbl9th
        '
        Me.Lbl9th.AutoSize = True
        Me.Lbl9th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl9th.Location = New System.Drawing.Point(691, 13)
        Me.Lbl9th.Name = "Lbl9th"
        Me.Lbl9th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl9th.TabIndex = 39
        Me.Lbl9th.Text = "0"
        '
        'Lbl8th
        '
        Me.Lbl8th.AutoSize = True
        Me.Lbl8th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl8th.Location = New System.Drawing.Point(605, 13)
        Me.Lbl8th.Name = "Lbl8th"
        Me.Lbl8th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl8th.TabIndex = 38
        Me.Lbl8th.Text = "0"
        '
        'Lbl7th
        '
        Me.Lbl7th.AutoSize = True
        Me.Lbl7th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl7th.Location = New System.Drawing.Point(519, 13)
        Me.Lbl7th.Name = "Lbl7th"
        Me.Lbl7th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl7th.TabIndex = 37
        Me.Lbl7th.Text = "0"
        '
        'Lbl6th
        '
        Me.Lbl6th.AutoSize = True
        Me.Lbl6th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl6th.Location = New System.Drawing.Point(433, 13)
        Me.Lbl6th.Name = "Lbl6th"
        Me.Lbl6th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl6th.TabIndex = 36
        Me.Lbl6th.Text = "0"
        '
        'Lbl5th
        '
        Me.Lbl5th.AutoSize = True
        Me.Lbl5th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl5th.Location = New System.Drawing.Point(347, 13)
        Me.Lbl5th.Name = "Lbl5th"
        Me.Lbl5th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl5th.TabIndex = 35
        Me.Lbl5th.Text = "0"
        '
        'Lbl4th
        '
        Me.Lbl4th.AutoSize = True
        Me.Lbl4th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl4th.Location = New System.Drawing.Point(261, 13)
        Me.Lbl4th.Name = "Lbl4th"
        Me.Lbl4th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl4th.TabIndex = 34
        Me.Lbl4th.Text = "0"
        '
        'Lbl3rd
        '
        Me.Lbl3rd.AutoSize = True
        Me.Lbl3rd.ForeColor = System.Drawing.Color.Blue
        Me.Lbl3rd.Location = New System.Drawing.Point(175, 13)
        Me.Lbl3rd.Name = "Lbl3rd"
        Me.Lbl3rd.Size = New System.Drawing.Size(13, 13)
        Me.Lbl3rd.TabIndex = 33
        Me.Lbl3rd.Text = "0"
        '
        'Lbl2nd
        '
        Me.Lbl2nd.AutoSize = True
        Me.Lbl2nd.ForeColor = System.Drawing.Color.Blue
        Me.Lbl2nd.Location = New System.Drawing.Point(89, 13)
        Me.Lbl2nd.Name = "Lbl2nd"
        Me.Lbl2nd.Size = New System.Drawing.Size(13, 13)
        Me.Lbl2nd.TabIndex = 32
        Me.Lbl2nd.Text = "0"
        '
        'Lbl5
        '
        Me.Lbl5.AutoSize = True
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl5.Location = New System.Drawing.Point(347, 0)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.Size = New System.Drawing.Size(25, 13)
        Me.Lbl5.TabIndex = 4
        Me.Lbl5.Text = "5th"
        Me.ToolTip1.SetToolTip(Me.Lbl5, "Click Here")
        '
        'Lbl2
        '
        Me.Lbl2.AutoSize = True
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl2.Location = New System.Drawing.Point(89, 0)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(28, 13)
        Me.Lbl2.TabIndex = 1
        Me.Lbl2.Text = "2nd"
        Me.ToolTip1.SetToolTip(Me.Lbl2, "Click Here")
        '
        'Lbl4
        '
        Me.Lbl4.AutoSize = True
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl4.Location = New System.Drawing.Point(261, 0)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.Size = New System.Drawing.Size(25, 13)
        Me.Lbl4.TabIndex = 3
        Me.Lbl4.Text = "4th"
        Me.ToolTip1.SetToolTip(Me.Lbl4, "Click Here")
        '
        'Lbl3
        '
        Me.Lbl3.AutoSize = True
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl3.Location = New System.Drawing.Point(175, 0)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.Size = New System.Drawing.Size(25, 13)
        Me.Lbl3.TabIndex = 2
        Me.Lbl3.Text = "3rd"
        Me.ToolTip1.SetToolTip(Me.Lbl3, "Click Here")
        '
        'Lbl6
        '
        Me.Lbl6.AutoSize = True
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl6.Location = New System.Drawing.Point(433, 0)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.Size = New System.Drawing.Size(25, 13)
        Me.Lbl6.TabIndex = 5
        Me.Lbl6.Text = "6th"
        Me.ToolTip1.SetToolTip(Me.Lbl6, "Click Here")
        '
        'Lbl7
        '
        Me.Lbl7.AutoSize = True
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl7.Location = New System.Drawing.Point(519, 0)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.Size = New System.Drawing.Size(25, 13)
        Me.Lbl7.TabIndex = 6
        Me.Lbl7.Text = "7th"
        Me.ToolTip1.SetToolTip(Me.Lbl7, "Click Here")
        '
        'Lbl8
        '
        Me.Lbl8.AutoSize = True
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl8.Location = New System.Drawing.Point(605, 0)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.Size = New System.Drawing.Size(25, 13)
        Me.Lbl8.TabIndex = 7
        Me.Lbl8.Text = "8th"
        Me.ToolTip1.SetToolTip(Me.Lbl8, "Click Here")
        '
        'Lbl9
        '
        Me.Lbl9.AutoSize = True
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl9.Location = New System.Drawing.Point(691, 0)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.Size = New System.Drawing.Size(25, 13)
        Me.Lbl9.TabIndex = 8
        Me.Lbl9.Text = "9th"
        Me.ToolTip1.SetToolTip(Me.Lbl9, "Click Here")
        '
        'Lbl10
        '
        Me.Lbl10.AutoSize = True
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl10.Location = New System.Drawing.Point(777, 0)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.Size = New System.Drawing.Size(32, 13)
        Me.Lbl10.TabIndex = 9
        Me.Lbl10.Text = "10th"
        Me.ToolTip1.SetToolTip(Me.Lbl10, "Click Here")
        '
        'Lbl11
        '
        Me.Lbl11.AutoSize = True
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl11.Location = New System.Drawing.Point(863, 0)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.Size = New System.Drawing.Size(32, 13)
        Me.Lbl11.TabIndex = 10
        Me.Lbl11.Text = "11th"
        Me.ToolTip1.SetToolTip(Me.Lbl11, "Click Here")
        '
        'Lbl1
        '
        Me.Lbl1.AutoSize = True
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl1.Location = New System.Drawing.Point(3, 0)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(24, 13)
        Me.Lbl1.TabIndex = 0
        Me.Lbl1.Text = "1st"
        Me.ToolTip1.SetToolTip(Me.Lbl1, "Click Here")
        '
        'Lbl12
        '
        Me.Lbl12.AutoSize = True
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl12.Location = New System.Drawing.Point(3, 36)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.Size = New System.Drawing.Size(32, 13)
        Me.Lbl12.TabIndex = 11
        Me.Lbl12.Text = "12th"
        Me.ToolTip1.SetToolTip(Me.Lbl12, "Click Here")
        '
        'Lbl13
        '
        Me.Lbl13.AutoSize = True
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl13.Location = New System.Drawing.Point(89, 36)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.Size = New System.Drawing.Size(32, 13)
        Me.Lbl13.TabIndex = 12
        Me.Lbl13.Text = "13th"
        Me.ToolTip1.SetToolTip(Me.Lbl13, "Click Here")
        '
        'Lbl14
        '
        Me.Lbl14.AutoSize = True
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl14.Location = New System.Drawing.Point(175, 36)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.Size = New System.Drawing.Size(32, 13)
        Me.Lbl14.TabIndex = 13
        Me.Lbl14.Text = "14th"
        Me.ToolTip1.SetToolTip(Me.Lbl14, "Click Here")
        '
        'Lbl15
        '
        Me.Lbl15.AutoSize = True
        Me.Lbl15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl15.Location = New System.Drawing.Point(261, 36)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.Size = New System.Drawing.Size(32, 13)
        Me.Lbl15.TabIndex = 14
        Me.Lbl15.Text = "15th"
        Me.ToolTip1.SetToolTip(Me.Lbl15, "Click Here")
        '
        'Lbl16
        '
        Me.Lbl16.AutoSize = True
        Me.Lbl16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl16.Location = New System.Drawing.Point(347, 36)
        Me.Lbl16.Name = "Lbl16"
        Me.Lbl16.Size = New System.Drawing.Size(32, 13)
        Me.Lbl16.TabIndex = 15
        Me.Lbl16.Text = "16th"
        Me.ToolTip1.SetToolTip(Me.Lbl16, "Click Here")
        '
        'Lbl17
        '
        Me.Lbl17.AutoSize = True
        Me.Lbl17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl17.Location = New System.Drawing.Point(433, 36)
        Me.Lbl17.Name = "Lbl17"
        Me.Lbl17.Size = New System.Drawing.Size(32, 13)
        Me.Lbl17.TabIndex = 16
        Me.Lbl17.Text = "17th"
        Me.ToolTip1.SetToolTip(Me.Lbl17, "Click Here")
        '
        'Lbl18
        '
        Me.Lbl18.AutoSize = True
        Me.Lbl18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl18.Location = New System.Drawing.Point(519, 36)
        Me.Lbl18.Name = "Lbl18"
        Me.Lbl18.Size = New System.Drawing.Size(32, 13)
        Me.Lbl18.TabIndex = 17
        Me.Lbl18.Text = "18th"
        Me.ToolTip1.SetToolTip(Me.Lbl18, "Click Here")
        '
        'Lbl19
        '
        Me.Lbl19.AutoSize = True
        Me.Lbl19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl19.Location = New System.Drawing.Point(605, 36)
        Me.Lbl19.Name = "Lbl19"
        Me.Lbl19.Size = New System.Drawing.Size(32, 13)
        Me.Lbl19.TabIndex = 18
        Me.Lbl19.Text = "19th"
        Me.ToolTip1.SetToolTip(Me.Lbl19, "Click Here")
        '
        'Lbl20
        '
        Me.Lbl20.AutoSize = True
        Me.Lbl20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl20.Location = New System.Drawing.Point(691, 36)
        Me.Lbl20.Name = "Lbl20"
        Me.Lbl20.Size = New System.Drawing.Size(32, 13)
        Me.Lbl20.TabIndex = 19
        Me.Lbl20.Text = "20th"
        Me.ToolTip1.SetToolTip(Me.Lbl20, "Click Here")
        '
        'Lbl21
        '
        Me.Lbl21.AutoSize = True
        Me.Lbl21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl21.Location = New System.Drawing.Point(777, 36)
        Me.Lbl21.Name = "Lbl21"
        Me.Lbl21.Size = New System.Drawing.Size(31, 13)
        Me.Lbl21.TabIndex = 20
        Me.Lbl21.Text = "21st"
        Me.ToolTip1.SetToolTip(Me.Lbl21, "Click Here")
        '
        'Lbl22
        '
        Me.Lbl22.AutoSize = True
        Me.Lbl22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl22.Location = New System.Drawing.Point(863, 36)
        Me.Lbl22.Name = "Lbl22"
        Me.Lbl22.Size = New System.Drawing.Size(35, 13)
        Me.Lbl22.TabIndex = 21
        Me.Lbl22.Text = "22nd"
        Me.ToolTip1.SetToolTip(Me.Lbl22, "Click Here")
        '
        'Lbl23
        '
        Me.Lbl23.AutoSize = True
        Me.Lbl23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl23.Location = New System.Drawing.Point(3, 70)
        Me.Lbl23.Name = "Lbl23"
        Me.Lbl23.Size = New System.Drawing.Size(32, 13)
        Me.Lbl23.TabIndex = 22
        Me.Lbl23.Text = "23rd"
        Me.ToolTip1.SetToolTip(Me.Lbl23, "Click Here")
        '
        'Lbl24
        '
        Me.Lbl24.AutoSize = True
        Me.Lbl24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl24.Location = New System.Drawing.Point(89, 70)
        Me.Lbl24.Name = "Lbl24"
        Me.Lbl24.Size = New System.Drawing.Size(32, 13)
        Me.Lbl24.TabIndex = 23
        Me.Lbl24.Text = "24th"
        Me.ToolTip1.SetToolTip(Me.Lbl24, "Click Here")
        '
        'Lbl25
        '
        Me.Lbl25.AutoSize = True
        Me.Lbl25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl25.Location = New System.Drawing.Point(175, 70)
        Me.Lbl25.Name = "Lbl25"
        Me.Lbl25.Size = New System.Drawing.Size(32, 13)
        Me.Lbl25.TabIndex = 24
        Me.Lbl25.Text = "25th"
        Me.ToolTip1.SetToolTip(Me.Lbl25, "Click Here")
        '
        'Lbl26
        '
        Me.Lbl26.AutoSize = True
        Me.Lbl26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl26.Location = New System.Drawing.Point(261, 70)
        Me.Lbl26.Name = "Lbl26"
        Me.Lbl26.Size = New System.Drawing.Size(32, 13)
        Me.Lbl26.TabIndex = 25
        Me.Lbl26.Text = "26th"
        Me.ToolTip1.SetToolTip(Me.Lbl26, "Click Here")
        '
        'Lbl27
        '
        Me.Lbl27.AutoSize = True
        Me.Lbl27.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl27.Location = New System.Drawing.Point(347, 70)
        Me.Lbl27.Name = "Lbl27"
        Me.Lbl27.Size = New System.Drawing.Size(32, 13)
        Me.Lbl27.TabIndex = 26
        Me.Lbl27.Text = "27th"
        Me.ToolTip1.SetToolTip(Me.Lbl27, "Click Here")
        '
        'Lbl28
        '
        Me.Lbl28.AutoSize = True
        Me.Lbl28.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl28.Location = New System.Drawing.Point(433, 70)
        Me.Lbl28.Name = "Lbl28"
        Me.Lbl28.Size = New System.Drawing.Size(32, 13)
        Me.Lbl28.TabIndex = 27
        Me.Lbl28.Text = "28th"
        Me.ToolTip1.SetToolTip(Me.Lbl28, "Click Here")
        '
        'Lbl29
        '
        Me.Lbl29.AutoSize = True
        Me.Lbl29.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl29.Location = New System.Drawing.Point(519, 70)
        Me.Lbl29.Name = "Lbl29"
        Me.Lbl29.Size = New System.Drawing.Size(32, 13)
        Me.Lbl29.TabIndex = 28
        Me.Lbl29.Text = "29th"
        Me.ToolTip1.SetToolTip(Me.Lbl29, "Click Here")
        '
        'Lbl30
        '
        Me.Lbl30.AutoSize = True
        Me.Lbl30.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl30.Location = New System.Drawing.Point(605, 70)
        Me.Lbl30.Name = "Lbl30"
        Me.Lbl30.Size = New System.Drawing.Size(32, 13)
        Me.Lbl30.TabIndex = 29
        Me.Lbl30.Text = "30th"
        Me.ToolTip1.SetToolTip(Me.Lbl30, "Click Here")
        '
        'Lbl31
        '
        Me.Lbl31.AutoSize = True
        Me.Lbl31.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl31.Location = New System.Drawing.Point(691, 70)
        Me.Lbl31.Name = "Lbl31"
        Me.Lbl31.Size = New System.Drawing.Size(31, 13)
        Me.Lbl31.TabIndex = 30
        Me.Lbl31.Text = "31st"
        Me.ToolTip1.SetToolTip(Me.Lbl31, "Click Here")
        '
        'Lbl1st
        '
        Me.Lbl1st.AutoSize = True
        Me.Lbl1st.ForeColor = System.Drawing.Color.Blue
        Me.Lbl1st.Location = New System.Drawing.Point(3, 13)
        Me.Lbl1st.Name = "Lbl1st"
        Me.Lbl1st.Size = New System.Drawing.Size(13, 13)
        Me.Lbl1st.TabIndex = 31
        Me.Lbl1st.Text = "0"
        '
        'Lbl23rd
        '
        Me.Lbl23rd.AutoSize = True
        Me.Lbl23rd.ForeColor = System.Drawing.Color.Blue
        Me.Lbl23rd.Location = New System.Drawing.Point(3, 83)
        Me.Lbl23rd.Name = "Lbl23rd"
        Me.Lbl23rd.Size = New System.Drawing.Size(13, 13)
        Me.Lbl23rd.TabIndex = 53
        Me.Lbl23rd.Text = "0"
        '
        'Lbl24th
        '
        Me.Lbl24th.AutoSize = True
        Me.Lbl24th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl24th.Location = New System.Drawing.Point(89, 83)
        Me.Lbl24th.Name = "Lbl24th"
        Me.Lbl24th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl24th.TabIndex = 54
        Me.Lbl24th.Text = "0"
        '
        'Lbl25th
        '
        Me.Lbl25th.AutoSize = True
        Me.Lbl25th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl25th.Location = New System.Drawing.Point(175, 83)
        Me.Lbl25th.Name = "Lbl25th"
        Me.Lbl25th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl25th.TabIndex = 55
        Me.Lbl25th.Text = "0"
        '
        'Lbl26th
        '
        Me.Lbl26th.AutoSize = True
        Me.Lbl26th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl26th.Location = New System.Drawing.Point(261, 83)
        Me.Lbl26th.Name = "Lbl26th"
        Me.Lbl26th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl26th.TabIndex = 56
        Me.Lbl26th.Text = "0"
        '
        'Lbl27th
        '
        Me.Lbl27th.AutoSize = True
        Me.Lbl27th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl27th.Location = New System.Drawing.Point(347, 83)
        Me.Lbl27th.Name = "Lbl27th"
        Me.Lbl27th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl27th.TabIndex = 57
        Me.Lbl27th.Text = "0"
        '
        'Lbl28th
        '
        Me.Lbl28th.AutoSize = True
        Me.Lbl28th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl28th.Location = New System.Drawing.Point(433, 83)
        Me.Lbl28th.Name = "Lbl28th"
        Me.Lbl28th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl28th.TabIndex = 58
        Me.Lbl28th.Text = "0"
        '
        'Lbl29th
        '
        Me.Lbl29th.AutoSize = True
        Me.Lbl29th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl29th.Location = New System.Drawing.Point(519, 83)
        Me.Lbl29th.Name = "Lbl29th"
        Me.Lbl29th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl29th.TabIndex = 59
        Me.Lbl29th.Text = "0"
        '
        'Lbl30th
        '
        Me.Lbl30th.AutoSize = True
        Me.Lbl30th.ForeColor = System.Drawing.Color.Blue
        Me.Lbl30th.Location = New System.Drawing.Point(605, 83)
        Me.Lbl30th.Name = "Lbl30th"
        Me.Lbl30th.Size = New System.Drawing.Size(13, 13)
        Me.Lbl30th.TabIndex = 60
        Me.Lbl30th.Text = "0"
        '
        'Lbl31st
        '
        Me.Lbl31st.AutoSize = True
        Me.Lbl31st.ForeColor = System.Drawing.Color.Blue
        Me.Lbl31st.Location = New System.Drawing.Point(691, 83)
        Me.Lbl31st.Name = "Lbl31st"
        Me.Lbl31st.Size = New System.Drawing.Size(13, 13)
        Me.Lbl31st.TabIndex = 61
        Me.Lbl31st.Text = "0"
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrnSummary
        '
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 100
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrnChart
        '
        '
        'FrmSalesPurchases
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.Controls.Add(Me.TCSalesPurchases)
        Me.Name = "FrmSalesPurchases"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sales and Purchases"
        Me.ToolTip1.SetToolTip(Me, "View Your Sales and Purchases")
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TCSalesPurchases.ResumeLayout(False)
        Me.TCPAccounts.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DtgPeriodDates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.TcStats.ResumeLayout(False)
        Me.TCPInv.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.DtgInvSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TCPInvPaid.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.DtgInvPayments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TCPPO.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.DtgPOPurchases, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TCPPOPaid.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.DtgPOPayments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TcpSummary.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GrpBoxUSCanTaxes.ResumeLayout(False)
        Me.GrpBoxUSCanTaxes.PerformLayout()
        Me.TcpChart.ResumeLayout(False)
        Me.GrpBoxChart.ResumeLayout(False)
        Me.GrpBoxChart.PerformLayout()
        CType(Me.PicBoxBarWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoxDec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoxNov, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoxOct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoxSep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoxAug, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoxJul, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoxJun, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoxMay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoxApr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoxMar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoxFeb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoxJan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TCPUnpaidInv.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        CType(Me.DtgInvDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TCPDailySales.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GrpBoxDaily.ResumeLayout(False)
        Me.GrpBoxDaily.PerformLayout()
        CType(Me.DtgInvoiceList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabLayDaily.ResumeLayout(False)
        Me.TabLayDaily.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class

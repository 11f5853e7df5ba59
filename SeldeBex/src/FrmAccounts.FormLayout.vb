Partial Public Class FrmAccounts
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAccounts))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.BtnDelPeriod = New System.Windows.Forms.Button
        Me.BtnSavePeriod = New System.Windows.Forms.Button
        Me.BtnPrint = New System.Windows.Forms.Button
        Me.TCAccounts = New System.Windows.Forms.TabControl
        Me.TCPAccounts = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TcStats = New System.Windows.Forms.TabControl
        Me.TCPInv = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.LblInvoicesTAX = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtInvSalesGross = New System.Windows.Forms.TextBox
        Me.TxtInvSalesVAT = New System.Windows.Forms.TextBox
        Me.TxtInvSalesNet = New System.Windows.Forms.TextBox
        Me.DtgInvSales = New System.Windows.Forms.DataGrid
        Me.TCPInvPaid = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.DtgInvPayments = New System.Windows.Forms.DataGrid
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtInvPaidGross = New System.Windows.Forms.TextBox
        Me.TCPPO = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.DtgPOPurchases = New System.Windows.Forms.DataGrid
        Me.Label6 = New System.Windows.Forms.Label
        Me.LblPOTAX = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtPOPurchasesGross = New System.Windows.Forms.TextBox
        Me.TxtPOPurchasesVAT = New System.Windows.Forms.TextBox
        Me.TxtPOPurchasesNet = New System.Windows.Forms.TextBox
        Me.TCPPOPaid = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.DtgPOPayments = New System.Windows.Forms.DataGrid
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtPOPaidGross = New System.Windows.Forms.TextBox
        Me.TcpSummary = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.LblPONet = New System.Windows.Forms.Label
        Me.LblInvNet = New System.Windows.Forms.Label
        Me.LblPOTAXTotal = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.LblInvoicesTAXTotal = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.LblInf2 = New System.Windows.Forms.Label
        Me.LblInf4 = New System.Windows.Forms.Label
        Me.LblInf1 = New System.Windows.Forms.Label
        Me.LblInf3 = New System.Windows.Forms.Label
        Me.LblPOPaid = New System.Windows.Forms.Label
        Me.LblPOPaidCount = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.LblPOGross = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.LblPOCount = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.LblInvPaidCount = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.LblInvPaid = New System.Windows.Forms.Label
        Me.LblInvGross = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.LblInvCount = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.LblStopDate = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.LblStartDate = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TcpChart = New System.Windows.Forms.TabPage
        Me.GrpBoxChart = New System.Windows.Forms.GroupBox
        Me.LblChartTotal = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.LblDecTotal = New System.Windows.Forms.Label
        Me.LblNovTotal = New System.Windows.Forms.Label
        Me.LblOctTotal = New System.Windows.Forms.Label
        Me.LblSepTotal = New System.Windows.Forms.Label
        Me.LblAugTotal = New System.Windows.Forms.Label
        Me.LblJulTotal = New System.Windows.Forms.Label
        Me.LblJunTotal = New System.Windows.Forms.Label
        Me.LblMayTotal = New System.Windows.Forms.Label
        Me.LblAprTotal = New System.Windows.Forms.Label
        Me.LblMarTotal = New System.Windows.Forms.Label
        Me.LbFebTotal = New System.Windows.Forms.Label
        Me.LblJanTotal = New System.Windows.Forms.Label
        Me.LblMax = New System.Windows.Forms.Label
        Me.LblMid = New System.Windows.Forms.Label
        Me.LblMin = New System.Windows.Forms.Label
        Me.PicBoxBarWidth = New System.Windows.Forms.PictureBox
        Me.CmbBoxYear = New System.Windows.Forms.ComboBox
        Me.LblDec = New System.Windows.Forms.Label
        Me.LblNov = New System.Windows.Forms.Label
        Me.LblOct = New System.Windows.Forms.Label
        Me.LblSep = New System.Windows.Forms.Label
        Me.LblAug = New System.Windows.Forms.Label
        Me.LblJul = New System.Windows.Forms.Label
        Me.LblJun = New System.Windows.Forms.Label
        Me.LblMay = New System.Windows.Forms.Label
        Me.LblApr = New System.Windows.Forms.Label
        Me.LblMar = New System.Windows.Forms.Label
        Me.LblFeb = New System.Windows.Forms.Label
        Me.LblJan = New System.Windows.Forms.Label
        Me.PicBoxDec = New System.Windows.Forms.PictureBox
        Me.PicBoxNov = New System.Windows.Forms.PictureBox
        Me.PicBoxOct = New System.Windows.Forms.PictureBox
        Me.PicBoxSep = New System.Windows.Forms.PictureBox
        Me.PicBoxAug = New System.Windows.Forms.PictureBox
        Me.PicBoxJul = New System.Windows.Forms.PictureBox
        Me.PicBoxJun = New System.Windows.Forms.PictureBox
        Me.PicBoxMay = New System.Windows.Forms.PictureBox
        Me.PicBoxApr = New System.Windows.Forms.PictureBox
        Me.PicBoxMar = New System.Windows.Forms.PictureBox
        Me.PicBoxFeb = New System.Windows.Forms.PictureBox
        Me.PicBoxJan = New System.Windows.Forms.PictureBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.DtgPeriodDates = New System.Windows.Forms.DataGrid
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.DTPStop = New System.Windows.Forms.DateTimePicker
        Me.DTPStart = New System.Windows.Forms.DateTimePicker
        Me.BtnCalcPeriod = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.TCAccounts.SuspendLayout()
        Me.TCPAccounts.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        CType(Me.DtgPeriodDates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.BtnDelPeriod)
        Me.GroupBox1.Controls.Add(Me.BtnSavePeriod)
        Me.GroupBox1.Controls.Add(Me.BtnPrint)
        Me.GroupBox1.Location = New System.Drawing.Point(5, -2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1006, 32)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'BtnDelPeriod
        '
        Me.BtnDelPeriod.Enabled = False
        Me.BtnDelPeriod.Image = CType(resources.GetObject("BtnDelPeriod.Image"), System.Drawing.Image)
        Me.BtnDelPeriod.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDelPeriod.Location = New System.Drawing.Point(212, 8)
        Me.BtnDelPeriod.Name = "BtnDelPeriod"
        Me.BtnDelPeriod.Size = New System.Drawing.Size(106, 23)
        Me.BtnDelPeriod.TabIndex = 13
        Me.BtnDelPeriod.Text = "     Delete Period"
        Me.BtnDelPeriod.UseVisualStyleBackColor = True
        '
        'BtnSavePeriod
        '
        Me.BtnSavePeriod.Enabled = False
        Me.BtnSavePeriod.Image = CType(resources.GetObject("BtnSavePeriod.Image"), System.Drawing.Image)
        Me.BtnSavePeriod.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSavePeriod.Location = New System.Drawing.Point(2, 8)
        Me.BtnSavePeriod.Name = "BtnSavePeriod"
        Me.BtnSavePeriod.Size = New System.Drawing.Size(106, 23)
        Me.BtnSavePeriod.TabIndex = 12
        Me.BtnSavePeriod.Text = "      Save Period"
        '
        'BtnPrint
        '
        Me.BtnPrint.Image = CType(resources.GetObject("BtnPrint.Image"), System.Drawing.Image)
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrint.Location = New System.Drawing.Point(107, 8)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(106, 23)
        Me.BtnPrint.TabIndex = 11
        Me.BtnPrint.Text = "      Print Options"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'TCAccounts
        '
        Me.TCAccounts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCAccounts.Controls.Add(Me.TCPAccounts)
        Me.TCAccounts.Location = New System.Drawing.Point(4, 33)
        Me.TCAccounts.Name = "TCAccounts"
        Me.TCAccounts.SelectedIndex = 0
        Me.TCAccounts.Size = New System.Drawing.Size(1009, 699)
        Me.TCAccounts.TabIndex = 1
        '
        'TCPAccounts
        '
        Me.TCPAccounts.BackColor = System.Drawing.SystemColors.Control
        Me.TCPAccounts.Controls.Add(Me.GroupBox2)
        Me.TCPAccounts.Location = New System.Drawing.Point(4, 22)
        Me.TCPAccounts.Name = "TCPAccounts"
        Me.TCPAccounts.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPAccounts.Size = New System.Drawing.Size(1001, 673)
        Me.TCPAccounts.TabIndex = 0
        Me.TCPAccounts.Text = "Accounts"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.TcStats)
        Me.GroupBox2.Controls.Add(Me.GroupBox7)
        Me.GroupBox2.Controls.Add(Me.DtgPeriodDates)
        Me.GroupBox2.Controls.Add(Me.GroupBox8)
        Me.GroupBox2.Location = New System.Drawing.Point(4, -2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(992, 670)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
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
        Me.TcStats.Location = New System.Drawing.Point(237, 15)
        Me.TcStats.Name = "TcStats"
        Me.TcStats.SelectedIndex = 0
        Me.TcStats.Size = New System.Drawing.Size(749, 649)
        Me.TcStats.TabIndex = 15
        '
        'TCPInv
        '
        Me.TCPInv.BackColor = System.Drawing.SystemColors.Control
        Me.TCPInv.Controls.Add(Me.GroupBox4)
        Me.TCPInv.Location = New System.Drawing.Point(4, 22)
        Me.TCPInv.Name = "TCPInv"
        Me.TCPInv.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPInv.Size = New System.Drawing.Size(741, 623)
        Me.TCPInv.TabIndex = 0
        Me.TCPInv.Text = "Invoices"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.LblInvoicesTAX)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.TxtInvSalesGross)
        Me.GroupBox4.Controls.Add(Me.TxtInvSalesVAT)
        Me.GroupBox4.Controls.Add(Me.TxtInvSalesNet)
        Me.GroupBox4.Controls.Add(Me.DtgInvSales)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(729, 612)
        Me.GroupBox4.TabIndex = 16
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Invoices"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(351, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Gross:"
        '
        'LblInvoicesTAX
        '
        Me.LblInvoicesTAX.AutoSize = True
        Me.LblInvoicesTAX.Location = New System.Drawing.Point(180, 21)
        Me.LblInvoicesTAX.Name = "LblInvoicesTAX"
        Me.LblInvoicesTAX.Size = New System.Drawing.Size(10, 13)
        Me.LblInvoicesTAX.TabIndex = 14
        Me.LblInvoicesTAX.Text = ":"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Net:"
        '
        'TxtInvSalesGross
        '
        Me.TxtInvSalesGross.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtInvSalesGross.Location = New System.Drawing.Point(397, 18)
        Me.TxtInvSalesGross.Name = "TxtInvSalesGross"
        Me.TxtInvSalesGross.ReadOnly = True
        Me.TxtInvSalesGross.Size = New System.Drawing.Size(88, 20)
        Me.TxtInvSalesGross.TabIndex = 12
        '
        'TxtInvSalesVAT
        '
        Me.TxtInvSalesVAT.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtInvSalesVAT.Location = New System.Drawing.Point(226, 18)
        Me.TxtInvSalesVAT.Name = "TxtInvSalesVAT"
        Me.TxtInvSalesVAT.ReadOnly = True
        Me.TxtInvSalesVAT.Size = New System.Drawing.Size(88, 20)
        Me.TxtInvSalesVAT.TabIndex = 11
        '
        'TxtInvSalesNet
        '
        Me.TxtInvSalesNet.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtInvSalesNet.Location = New System.Drawing.Point(54, 18)
        Me.TxtInvSalesNet.Name = "TxtInvSalesNet"
        Me.TxtInvSalesNet.ReadOnly = True
        Me.TxtInvSalesNet.Size = New System.Drawing.Size(88, 20)
        Me.TxtInvSalesNet.TabIndex = 10
        '
        'DtgInvSales
        '
        Me.DtgInvSales.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgInvSales.CaptionVisible = False
        Me.DtgInvSales.DataMember = ""
        Me.DtgInvSales.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DtgInvSales.Location = New System.Drawing.Point(11, 44)
        Me.DtgInvSales.Name = "DtgInvSales"
        Me.DtgInvSales.ParentRowsVisible = False
        Me.DtgInvSales.ReadOnly = True
        Me.DtgInvSales.Size = New System.Drawing.Size(712, 562)
        Me.DtgInvSales.TabIndex = 0
        '
        'TCPInvPaid
        '
        Me.TCPInvPaid.BackColor = System.Drawing.SystemColors.Control
        Me.TCPInvPaid.Controls.Add(Me.GroupBox6)
        Me.TCPInvPaid.Location = New System.Drawing.Point(4, 22)
        Me.TCPInvPaid.Name = "TCPInvPaid"
        Me.TCPInvPaid.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPInvPaid.Size = New System.Drawing.Size(741, 623)
        Me.TCPInvPaid.TabIndex = 1
        Me.TCPInvPaid.Text = "Invs Paid"
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.DtgInvPayments)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.TxtInvPaidGross)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(729, 612)
        Me.GroupBox6.TabIndex = 21
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Payments Taken / Banked"
        '
        'DtgInvPayments
        '
        Me.DtgInvPayments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgInvPayments.CaptionVisible = False
        Me.DtgInvPayments.DataMember = ""
        Me.DtgInvPayments.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DtgInvPayments.Location = New System.Drawing.Point(11, 44)
        Me.DtgInvPayments.Name = "DtgInvPayments"
        Me.DtgInvPayments.ParentRowsVisible = False
        Me.DtgInvPayments.ReadOnly = True
        Me.DtgInvPayments.Size = New System.Drawing.Size(712, 562)
        Me.DtgInvPayments.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Gross:"
        '
        'TxtInvPaidGross
        '
        Me.TxtInvPaidGross.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtInvPaidGross.Location = New System.Drawing.Point(54, 18)
        Me.TxtInvPaidGross.Name = "TxtInvPaidGross"
        Me.TxtInvPaidGross.ReadOnly = True
        Me.TxtInvPaidGross.Size = New System.Drawing.Size(88, 20)
        Me.TxtInvPaidGross.TabIndex = 3
        '
        'TCPPO
        '
        Me.TCPPO.BackColor = System.Drawing.SystemColors.Control
        Me.TCPPO.Controls.Add(Me.GroupBox5)
        Me.TCPPO.Location = New System.Drawing.Point(4, 22)
        Me.TCPPO.Name = "TCPPO"
        Me.TCPPO.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPPO.Size = New System.Drawing.Size(741, 623)
        Me.TCPPO.TabIndex = 2
        Me.TCPPO.Text = "POs"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.DtgPOPurchases)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.LblPOTAX)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.TxtPOPurchasesGross)
        Me.GroupBox5.Controls.Add(Me.TxtPOPurchasesVAT)
        Me.GroupBox5.Controls.Add(Me.TxtPOPurchasesNet)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(729, 612)
        Me.GroupBox5.TabIndex = 23
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Purchase Orders"
        '
        'DtgPOPurchases
        '
        Me.DtgPOPurchases.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgPOPurchases.CaptionVisible = False
        Me.DtgPOPurchases.DataMember = ""
        Me.DtgPOPurchases.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DtgPOPurchases.Location = New System.Drawing.Point(11, 44)
        Me.DtgPOPurchases.Name = "DtgPOPurchases"
        Me.DtgPOPurchases.ParentRowsVisible = False
        Me.DtgPOPurchases.ReadOnly = True
        Me.DtgPOPurchases.Size = New System.Drawing.Size(712, 562)
        Me.DtgPOPurchases.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(351, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Gross:"
        '
        'LblPOTAX
        '
        Me.LblPOTAX.AutoSize = True
        Me.LblPOTAX.Location = New System.Drawing.Point(180, 21)
        Me.LblPOTAX.Name = "LblPOTAX"
        Me.LblPOTAX.Size = New System.Drawing.Size(10, 13)
        Me.LblPOTAX.TabIndex = 14
        Me.LblPOTAX.Text = ":"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 13)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Net:"
        '
        'TxtPOPurchasesGross
        '
        Me.TxtPOPurchasesGross.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtPOPurchasesGross.Location = New System.Drawing.Point(397, 18)
        Me.TxtPOPurchasesGross.Name = "TxtPOPurchasesGross"
        Me.TxtPOPurchasesGross.ReadOnly = True
        Me.TxtPOPurchasesGross.Size = New System.Drawing.Size(88, 20)
        Me.TxtPOPurchasesGross.TabIndex = 12
        '
        'TxtPOPurchasesVAT
        '
        Me.TxtPOPurchasesVAT.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtPOPurchasesVAT.Location = New System.Drawing.Point(226, 18)
        Me.TxtPOPurchasesVAT.Name = "TxtPOPurchasesVAT"
        Me.TxtPOPurchasesVAT.ReadOnly = True
        Me.TxtPOPurchasesVAT.Size = New System.Drawing.Size(88, 20)
        Me.TxtPOPurchasesVAT.TabIndex = 11
        '
        'TxtPOPurchasesNet
        '
        Me.TxtPOPurchasesNet.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtPOPurchasesNet.Location = New System.Drawing.Point(54, 18)
        Me.TxtPOPurchasesNet.Name = "TxtPOPurchasesNet"
        Me.TxtPOPurchasesNet.ReadOnly = True
        Me.TxtPOPurchasesNet.Size = New System.Drawing.Size(88, 20)
        Me.TxtPOPurchasesNet.TabIndex = 10
        '
        'TCPPOPaid
        '
        Me.TCPPOPaid.BackColor = System.Drawing.SystemColors.Control
        Me.TCPPOPaid.Controls.Add(Me.GroupBox9)
        Me.TCPPOPaid.Location = New System.Drawing.Point(4, 22)
        Me.TCPPOPaid.Name = "TCPPOPaid"
        Me.TCPPOPaid.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPPOPaid.Size = New System.Drawing.Size(741, 623)
        Me.TCPPOPaid.TabIndex = 3
        Me.TCPPOPaid.Text = "POs Paid"
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.DtgPOPayments)
        Me.GroupBox9.Controls.Add(Me.Label13)
        Me.GroupBox9.Controls.Add(Me.TxtPOPaidGross)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(729, 612)
        Me.GroupBox9.TabIndex = 25
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Purchase Orders Paid"
        '
        'DtgPOPayments
        '
        Me.DtgPOPayments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgPOPayments.CaptionVisible = False
        Me.DtgPOPayments.DataMember = ""
        Me.DtgPOPayments.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DtgPOPayments.Location = New System.Drawing.Point(11, 44)
        Me.DtgPOPayments.Name = "DtgPOPayments"
        Me.DtgPOPayments.ParentRowsVisible = False
        Me.DtgPOPayments.ReadOnly = True
        Me.DtgPOPayments.Size = New System.Drawing.Size(712, 562)
        Me.DtgPOPayments.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 21)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(37, 13)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Gross:"
        '
        'TxtPOPaidGross
        '
        Me.TxtPOPaidGross.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtPOPaidGross.Location = New System.Drawing.Point(54, 18)
        Me.TxtPOPaidGross.Name = "TxtPOPaidGross"
        Me.TxtPOPaidGross.ReadOnly = True
        Me.TxtPOPaidGross.Size = New System.Drawing.Size(88, 20)
        Me.TxtPOPaidGross.TabIndex = 3
        '
        'TcpSummary
        '
        Me.TcpSummary.BackColor = System.Drawing.SystemColors.Control
        Me.TcpSummary.Controls.Add(Me.GroupBox10)
        Me.TcpSummary.Location = New System.Drawing.Point(4, 22)
        Me.TcpSummary.Name = "TcpSummary"
        Me.TcpSummary.Size = New System.Drawing.Size(741, 623)
        Me.TcpSummary.TabIndex = 5
        Me.TcpSummary.Text = "Summary"
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.LblPONet)
        Me.GroupBox10.Controls.Add(Me.LblInvNet)
        Me.GroupBox10.Controls.Add(Me.LblPOTAXTotal)
        Me.GroupBox10.Controls.Add(Me.Label31)
        Me.GroupBox10.Controls.Add(Me.LblInvoicesTAXTotal)
        Me.GroupBox10.Controls.Add(Me.Label29)
        Me.GroupBox10.Controls.Add(Me.LblInf2)
        Me.GroupBox10.Controls.Add(Me.LblInf4)
        Me.GroupBox10.Controls.Add(Me.LblInf1)
        Me.GroupBox10.Controls.Add(Me.LblInf3)
        Me.GroupBox10.Controls.Add(Me.LblPOPaid)
        Me.GroupBox10.Controls.Add(Me.LblPOPaidCount)
        Me.GroupBox10.Controls.Add(Me.Label24)
        Me.GroupBox10.Controls.Add(Me.Label23)
        Me.GroupBox10.Controls.Add(Me.LblPOGross)
        Me.GroupBox10.Controls.Add(Me.Label22)
        Me.GroupBox10.Controls.Add(Me.LblPOCount)
        Me.GroupBox10.Controls.Add(Me.Label21)
        Me.GroupBox10.Controls.Add(Me.Label20)
        Me.GroupBox10.Controls.Add(Me.LblInvPaidCount)
        Me.GroupBox10.Controls.Add(Me.Label19)
        Me.GroupBox10.Controls.Add(Me.LblInvPaid)
        Me.GroupBox10.Controls.Add(Me.LblInvGross)
        Me.GroupBox10.Controls.Add(Me.Label16)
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
        Me.GroupBox10.Size = New System.Drawing.Size(729, 612)
        Me.GroupBox10.TabIndex = 0
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Search Summary Results"
        '
        'LblPONet
        '
        Me.LblPONet.AutoSize = True
        Me.LblPONet.Location = New System.Drawing.Point(174, 204)
        Me.LblPONet.Name = "LblPONet"
        Me.LblPONet.Size = New System.Drawing.Size(13, 13)
        Me.LblPONet.TabIndex = 34
        Me.LblPONet.Text = "0"
        '
        'LblInvNet
        '
        Me.LblInvNet.AutoSize = True
        Me.LblInvNet.Location = New System.Drawing.Point(137, 101)
        Me.LblInvNet.Name = "LblInvNet"
        Me.LblInvNet.Size = New System.Drawing.Size(13, 13)
        Me.LblInvNet.TabIndex = 31
        Me.LblInvNet.Text = "0"
        '
        'LblPOTAXTotal
        '
        Me.LblPOTAXTotal.AutoSize = True
        Me.LblPOTAXTotal.Location = New System.Drawing.Point(44, 217)
        Me.LblPOTAXTotal.Name = "LblPOTAXTotal"
        Me.LblPOTAXTotal.Size = New System.Drawing.Size(13, 13)
        Me.LblPOTAXTotal.TabIndex = 30
        Me.LblPOTAXTotal.Text = "="
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(44, 204)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(134, 13)
        Me.Label31.TabIndex = 29
        Me.Label31.Text = "Purchase orders net total ="
        '
        'LblInvoicesTAXTotal
        '
        Me.LblInvoicesTAXTotal.AutoSize = True
        Me.LblInvoicesTAXTotal.Location = New System.Drawing.Point(44, 115)
        Me.LblInvoicesTAXTotal.Name = "LblInvoicesTAXTotal"
        Me.LblInvoicesTAXTotal.Size = New System.Drawing.Size(13, 13)
        Me.LblInvoicesTAXTotal.TabIndex = 28
        Me.LblInvoicesTAXTotal.Text = "="
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(44, 101)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(97, 13)
        Me.Label29.TabIndex = 27
        Me.Label29.Text = "Invoices net total ="
        '
        'LblInf2
        '
        Me.LblInf2.AutoSize = True
        Me.LblInf2.Location = New System.Drawing.Point(185, 281)
        Me.LblInf2.Name = "LblInf2"
        Me.LblInf2.Size = New System.Drawing.Size(256, 13)
        Me.LblInf2.TabIndex = 26
        Me.LblInf2.Text = "Relates to 'Invoices paid' - Turnover less than £660K"
        '
        'LblInf4
        '
        Me.LblInf4.AutoSize = True
        Me.LblInf4.Location = New System.Drawing.Point(12, 308)
        Me.LblInf4.Name = "LblInf4"
        Me.LblInf4.Size = New System.Drawing.Size(431, 13)
        Me.LblInf4.TabIndex = 25
        Me.LblInf4.Text = "This is ideal for businesses who have some customers that don’t pay invoices imme" & _
            "diately."
        '
        'LblInf1
        '
        Me.LblInf1.AutoSize = True
        Me.LblInf1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInf1.Location = New System.Drawing.Point(12, 281)
        Me.LblInf1.Name = "LblInf1"
        Me.LblInf1.Size = New System.Drawing.Size(178, 13)
        Me.LblInf1.TabIndex = 24
        Me.LblInf1.Text = "The cash accounting scheme."
        '
        'LblInf3
        '
        Me.LblInf3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblInf3.AutoSize = True
        Me.LblInf3.Location = New System.Drawing.Point(12, 295)
        Me.LblInf3.Name = "LblInf3"
        Me.LblInf3.Size = New System.Drawing.Size(436, 13)
        Me.LblInf3.TabIndex = 23
        Me.LblInf3.Text = "You only pay VAT on payments you receive and make, rather than the invoices you i" & _
            "ssued."
        '
        'LblPOPaid
        '
        Me.LblPOPaid.AutoSize = True
        Me.LblPOPaid.Location = New System.Drawing.Point(121, 261)
        Me.LblPOPaid.Name = "LblPOPaid"
        Me.LblPOPaid.Size = New System.Drawing.Size(13, 13)
        Me.LblPOPaid.TabIndex = 22
        Me.LblPOPaid.Text = "0"
        '
        'LblPOPaidCount
        '
        Me.LblPOPaidCount.AutoSize = True
        Me.LblPOPaidCount.Location = New System.Drawing.Point(149, 248)
        Me.LblPOPaidCount.Name = "LblPOPaidCount"
        Me.LblPOPaidCount.Size = New System.Drawing.Size(13, 13)
        Me.LblPOPaidCount.TabIndex = 21
        Me.LblPOPaidCount.Text = "0"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(43, 261)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(82, 13)
        Me.Label24.TabIndex = 20
        Me.Label24.Text = "POs paid total ="
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(43, 248)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 13)
        Me.Label23.TabIndex = 19
        Me.Label23.Text = "Amount of POs paid ="
        '
        'LblPOGross
        '
        Me.LblPOGross.AutoSize = True
        Me.LblPOGross.Location = New System.Drawing.Point(184, 229)
        Me.LblPOGross.Name = "LblPOGross"
        Me.LblPOGross.Size = New System.Drawing.Size(13, 13)
        Me.LblPOGross.TabIndex = 18
        Me.LblPOGross.Text = "0"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(44, 229)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(144, 13)
        Me.Label22.TabIndex = 17
        Me.Label22.Text = "Purchase orders gross total ="
        '
        'LblPOCount
        '
        Me.LblPOCount.AutoSize = True
        Me.LblPOCount.Location = New System.Drawing.Point(222, 191)
        Me.LblPOCount.Name = "LblPOCount"
        Me.LblPOCount.Size = New System.Drawing.Size(13, 13)
        Me.LblPOCount.TabIndex = 16
        Me.LblPOCount.Text = "0"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(44, 191)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(182, 13)
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "Amount of purchase orders created ="
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(13, 178)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(105, 13)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "Purchase Orders:"
        '
        'LblInvPaidCount
        '
        Me.LblInvPaidCount.AutoSize = True
        Me.LblInvPaidCount.Location = New System.Drawing.Point(169, 147)
        Me.LblInvPaidCount.Name = "LblInvPaidCount"
        Me.LblInvPaidCount.Size = New System.Drawing.Size(13, 13)
        Me.LblInvPaidCount.TabIndex = 13
        Me.LblInvPaidCount.Text = "0"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(44, 147)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(129, 13)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "Amount of invoices paid ="
        '
        'LblInvPaid
        '
        Me.LblInvPaid.AutoSize = True
        Me.LblInvPaid.Location = New System.Drawing.Point(142, 160)
        Me.LblInvPaid.Name = "LblInvPaid"
        Me.LblInvPaid.Size = New System.Drawing.Size(13, 13)
        Me.LblInvPaid.TabIndex = 11
        Me.LblInvPaid.Text = "0"
        '
        'LblInvGross
        '
        Me.LblInvGross.AutoSize = True
        Me.LblInvGross.Location = New System.Drawing.Point(147, 127)
        Me.LblInvGross.Name = "LblInvGross"
        Me.LblInvGross.Size = New System.Drawing.Size(13, 13)
        Me.LblInvGross.TabIndex = 10
        Me.LblInvGross.Text = "0"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(44, 160)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(102, 13)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "Invoices paid total ="
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(44, 127)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(107, 13)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Invoices gross total ="
        '
        'LblInvCount
        '
        Me.LblInvCount.AutoSize = True
        Me.LblInvCount.Location = New System.Drawing.Point(185, 88)
        Me.LblInvCount.Name = "LblInvCount"
        Me.LblInvCount.Size = New System.Drawing.Size(13, 13)
        Me.LblInvCount.TabIndex = 7
        Me.LblInvCount.Text = "0"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(44, 88)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(145, 13)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "Amount of invoices created ="
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(13, 75)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 13)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "Invoices:"
        '
        'LblStopDate
        '
        Me.LblStopDate.AutoSize = True
        Me.LblStopDate.Location = New System.Drawing.Point(131, 55)
        Me.LblStopDate.Name = "LblStopDate"
        Me.LblStopDate.Size = New System.Drawing.Size(10, 13)
        Me.LblStopDate.TabIndex = 4
        Me.LblStopDate.Text = "-"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(12, 55)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(118, 13)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Summary stop date:"
        '
        'LblStartDate
        '
        Me.LblStartDate.AutoSize = True
        Me.LblStartDate.Location = New System.Drawing.Point(131, 41)
        Me.LblStartDate.Name = "LblStartDate"
        Me.LblStartDate.Size = New System.Drawing.Size(10, 13)
        Me.LblStartDate.TabIndex = 2
        Me.LblStartDate.Text = "-"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(12, 41)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(119, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Summary start date:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(49, 18)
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
        Me.TcpChart.Size = New System.Drawing.Size(741, 623)
        Me.TcpChart.TabIndex = 4
        Me.TcpChart.Text = "Chart"
        '
        'GrpBoxChart
        '
        Me.GrpBoxChart.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpBoxChart.Controls.Add(Me.LblChartTotal)
        Me.GrpBoxChart.Controls.Add(Me.Label4)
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
        Me.GrpBoxChart.Controls.Add(Me.LbFebTotal)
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
        Me.GrpBoxChart.Size = New System.Drawing.Size(729, 612)
        Me.GrpBoxChart.TabIndex = 0
        Me.GrpBoxChart.TabStop = False
        '
        'LblChartTotal
        '
        Me.LblChartTotal.AutoSize = True
        Me.LblChartTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblChartTotal.Location = New System.Drawing.Point(89, 22)
        Me.LblChartTotal.Name = "LblChartTotal"
        Me.LblChartTotal.Size = New System.Drawing.Size(14, 13)
        Me.LblChartTotal.TabIndex = 45
        Me.LblChartTotal.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Total gross = "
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
        'LbFebTotal
        '
        Me.LbFebTotal.AutoSize = True
        Me.LbFebTotal.Location = New System.Drawing.Point(63, 77)
        Me.LbFebTotal.Name = "LbFebTotal"
        Me.LbFebTotal.Size = New System.Drawing.Size(10, 13)
        Me.LbFebTotal.TabIndex = 33
        Me.LbFebTotal.Text = "-"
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
        Me.LblMax.Location = New System.Drawing.Point(412, 309)
        Me.LblMax.Name = "LblMax"
        Me.LblMax.Size = New System.Drawing.Size(30, 13)
        Me.LblMax.TabIndex = 12
        Me.LblMax.Text = "Max"
        '
        'LblMid
        '
        Me.LblMid.AutoSize = True
        Me.LblMid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMid.Location = New System.Drawing.Point(234, 309)
        Me.LblMid.Name = "LblMid"
        Me.LblMid.Size = New System.Drawing.Size(27, 13)
        Me.LblMid.TabIndex = 26
        Me.LblMid.Text = "Mid"
        '
        'LblMin
        '
        Me.LblMin.AutoSize = True
        Me.LblMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMin.Location = New System.Drawing.Point(54, 309)
        Me.LblMin.Name = "LblMin"
        Me.LblMin.Size = New System.Drawing.Size(27, 13)
        Me.LblMin.TabIndex = 13
        Me.LblMin.Text = "Min"
        '
        'PicBoxBarWidth
        '
        Me.PicBoxBarWidth.Location = New System.Drawing.Point(57, 41)
        Me.PicBoxBarWidth.Name = "PicBoxBarWidth"
        Me.PicBoxBarWidth.Size = New System.Drawing.Size(370, 10)
        Me.PicBoxBarWidth.TabIndex = 31
        Me.PicBoxBarWidth.TabStop = False
        '
        'CmbBoxYear
        '
        Me.CmbBoxYear.AutoCompleteCustomSource.AddRange(New String() {"2005", "2006", "2007", "2008", "2009", "2010"})
        Me.CmbBoxYear.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmbBoxYear.FormattingEnabled = True
        Me.CmbBoxYear.Items.AddRange(New Object() {"2003", "2004", "2005", "2006", "2007", "2008", "2009", "2010", "2011", "2012", "2013", "2014", "2015", "2016"})
        Me.CmbBoxYear.Location = New System.Drawing.Point(226, 18)
        Me.CmbBoxYear.Name = "CmbBoxYear"
        Me.CmbBoxYear.Size = New System.Drawing.Size(88, 21)
        Me.CmbBoxYear.TabIndex = 27
        Me.CmbBoxYear.Text = "Select a year"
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
        Me.GroupBox7.Location = New System.Drawing.Point(9, 104)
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
        'DtgPeriodDates
        '
        Me.DtgPeriodDates.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DtgPeriodDates.CaptionVisible = False
        Me.DtgPeriodDates.DataMember = ""
        Me.DtgPeriodDates.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DtgPeriodDates.Location = New System.Drawing.Point(10, 140)
        Me.DtgPeriodDates.Name = "DtgPeriodDates"
        Me.DtgPeriodDates.ParentRowsVisible = False
        Me.DtgPeriodDates.ReadOnly = True
        Me.DtgPeriodDates.Size = New System.Drawing.Size(212, 524)
        Me.DtgPeriodDates.TabIndex = 9
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.DTPStop)
        Me.GroupBox8.Controls.Add(Me.DTPStart)
        Me.GroupBox8.Controls.Add(Me.BtnCalcPeriod)
        Me.GroupBox8.Controls.Add(Me.Label2)
        Me.GroupBox8.Controls.Add(Me.Label1)
        Me.GroupBox8.Location = New System.Drawing.Point(9, 10)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(213, 93)
        Me.GroupBox8.TabIndex = 14
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Period to calculate"
        '
        'DTPStop
        '
        Me.DTPStop.CustomFormat = ""
        Me.DTPStop.Location = New System.Drawing.Point(73, 40)
        Me.DTPStop.Name = "DTPStop"
        Me.DTPStop.Size = New System.Drawing.Size(132, 20)
        Me.DTPStop.TabIndex = 5
        '
        'DTPStart
        '
        Me.DTPStart.CustomFormat = ""
        Me.DTPStart.Location = New System.Drawing.Point(73, 16)
        Me.DTPStart.Name = "DTPStart"
        Me.DTPStart.Size = New System.Drawing.Size(132, 20)
        Me.DTPStart.TabIndex = 4
        '
        'BtnCalcPeriod
        '
        Me.BtnCalcPeriod.Location = New System.Drawing.Point(55, 64)
        Me.BtnCalcPeriod.Name = "BtnCalcPeriod"
        Me.BtnCalcPeriod.Size = New System.Drawing.Size(107, 23)
        Me.BtnCalcPeriod.TabIndex = 8
        Me.BtnCalcPeriod.Text = "Calculate Period"
        Me.BtnCalcPeriod.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Stop Date:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Start Date:"
        '
        'FrmAccounts
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.Controls.Add(Me.TCAccounts)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FrmAccounts"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Accounts"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.TCAccounts.ResumeLayout(False)
        Me.TCPAccounts.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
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
        CType(Me.DtgPeriodDates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class

Partial Class FrmBookKeeping
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmBookKeeping))
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrnRecSalesIn = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PicBoxCaE = New System.Windows.Forms.PictureBox()
        Me.TcInExp = New System.Windows.Forms.TabControl()
        Me.TCPGenInfo = New System.Windows.Forms.TabPage()
        Me.TcReports = New System.Windows.Forms.TabControl()
        Me.TcpReports = New System.Windows.Forms.TabPage()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.BtnReportsBKSettings = New System.Windows.Forms.Button()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.LblVATReturnDue = New System.Windows.Forms.Label()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.BtnPrnRecExtraInCat = New System.Windows.Forms.Button()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.BtnPrnRecExtraExCat = New System.Windows.Forms.Button()
        Me.LstBoxCatExpenditure = New System.Windows.Forms.ListBox()
        Me.LstBoxCatIncome = New System.Windows.Forms.ListBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.LblToDate = New System.Windows.Forms.Label()
        Me.LblFromDate = New System.Windows.Forms.Label()
        Me.MonCalRepToDate = New System.Windows.Forms.MonthCalendar()
        Me.MonCalRepFromDate = New System.Windows.Forms.MonthCalendar()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.BtnPrnRecExtraEx = New System.Windows.Forms.Button()
        Me.BtnPrnRecExtraIn = New System.Windows.Forms.Button()
        Me.BtnPrnRecPurchasedEx = New System.Windows.Forms.Button()
        Me.BtnPrnRecSalesIn = New System.Windows.Forms.Button()
        Me.TcpStatements = New System.Windows.Forms.TabPage()
        Me.TcStatement = New System.Windows.Forms.TabControl()
        Me.TcpStatementInfo = New System.Windows.Forms.TabPage()
        Me.DtgStatement = New System.Windows.Forms.DataGridView()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.CmbBoxStatementAccName = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.GrpBoxFunds = New System.Windows.Forms.GroupBox()
        Me.TxtTransAmount = New System.Windows.Forms.TextBox()
        Me.CmbBoxToAccount = New System.Windows.Forms.ComboBox()
        Me.CmbBoxFromAccount = New System.Windows.Forms.ComboBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.BtnTransfer = New System.Windows.Forms.Button()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.DTPToStatement = New System.Windows.Forms.DateTimePicker()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.DTPFromStatement = New System.Windows.Forms.DateTimePicker()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.BtnPrnStatement = New System.Windows.Forms.Button()
        Me.TxtStatementAccNo = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtStatementBalance = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TcpPaymentInfo = New System.Windows.Forms.TabPage()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.LblPaymentDetailsInfo = New System.Windows.Forms.Label()
        Me.DtgPaymentDetails = New System.Windows.Forms.DataGridView()
        Me.TcpVATReturn = New System.Windows.Forms.TabPage()
        Me.GrpBoxVATReturn = New System.Windows.Forms.GroupBox()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.CmbBoxVATDate = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.LblVATInfo = New System.Windows.Forms.Label()
        Me.BtnVATBKSettings = New System.Windows.Forms.Button()
        Me.BtnCalcVATReturn = New System.Windows.Forms.Button()
        Me.BtnReconcileSave = New System.Windows.Forms.Button()
        Me.BtnPrnVATReturn = New System.Windows.Forms.Button()
        Me.LblRow9 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.LblRow8 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.LblRow7 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.LblRow6 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.LblRow5 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.LblRow4 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.LblRow3 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.LblRow2 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.LblRow1 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TCPIncome = New System.Windows.Forms.TabPage()
        Me.TCSalesExtraIn = New System.Windows.Forms.TabControl()
        Me.TCPSalesIncome = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DtgSalesIncome = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BtnDepSalesPayments = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TxtSalesIncomeToDeposit = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ChkBoxSalesIn = New System.Windows.Forms.CheckBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.BtnShowInvPayments = New System.Windows.Forms.Button()
        Me.TxtSalesInAccNo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DTPSalesInPayIn = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbBoxSalesInAccName = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtSalesInBalance = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TCPExtraIncome = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.DtgExtraIncome = New System.Windows.Forms.DataGridView()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.BtnDepositExtraPayments = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TxtExtraIncomeToDeposit = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TxtExtraInAccNo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DTPExtraInPayIn = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CmbBoxExtraInAccName = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtExtraInBalance = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.TCPExpenditure = New System.Windows.Forms.TabPage()
        Me.TCPOExpenses = New System.Windows.Forms.TabControl()
        Me.TcpPurchasedExpenses = New System.Windows.Forms.TabPage()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.DtgPOExpenses = New System.Windows.Forms.DataGridView()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.BtnWithdrawPOPayments = New System.Windows.Forms.Button()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.TxtPurchasedExpensesToWithdraw = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.ChkBoxPurchaseOut = New System.Windows.Forms.CheckBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.BtnShowPOPayments = New System.Windows.Forms.Button()
        Me.TxtExpensesOutAccNo = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.DTPExpensesOutPayOut = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CmbBoxExpensesOutAccName = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtExpensesOutBalance = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TCPExtraExpenditure = New System.Windows.Forms.TabPage()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.DtgExtraExpenses = New System.Windows.Forms.DataGridView()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.BtnWithdrawExtraPayments = New System.Windows.Forms.Button()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.TxtExtraExpensesToWithdraw = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TxtExtraOutAccNo = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.DTPExtraOutPayOut = New System.Windows.Forms.DateTimePicker()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CmbBoxExtraOutAccName = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtExtraOutBalance = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.PrnRecExtraIn = New System.Drawing.Printing.PrintDocument()
        Me.PrnRecPurchasedEx = New System.Drawing.Printing.PrintDocument()
        Me.PrnRecExtraEx = New System.Drawing.Printing.PrintDocument()
        Me.PrnFiltExtraInCat = New System.Drawing.Printing.PrintDocument()
        Me.PrnFiltExtraExCat = New System.Drawing.Printing.PrintDocument()
        Me.PrnVATReturn = New System.Drawing.Printing.PrintDocument()
        Me.PrnStatement = New System.Drawing.Printing.PrintDocument()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PicBoxCaE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TcInExp.SuspendLayout()
        Me.TCPGenInfo.SuspendLayout()
        Me.TcReports.SuspendLayout()
        Me.TcpReports.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.TcpStatements.SuspendLayout()
        Me.TcStatement.SuspendLayout()
        Me.TcpStatementInfo.SuspendLayout()
        CType(Me.DtgStatement, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox28.SuspendLayout()
        Me.GrpBoxFunds.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TcpPaymentInfo.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        CType(Me.DtgPaymentDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TcpVATReturn.SuspendLayout()
        Me.GrpBoxVATReturn.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.TCPIncome.SuspendLayout()
        Me.TCSalesExtraIn.SuspendLayout()
        Me.TCPSalesIncome.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DtgSalesIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TCPExtraIncome.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DtgExtraIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TCPExpenditure.SuspendLayout()
        Me.TCPOExpenses.SuspendLayout()
        Me.TcpPurchasedExpenses.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.DtgPOExpenses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.TCPExtraExpenditure.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        CType(Me.DtgExtraExpenses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.SuspendLayout()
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
        'PrnRecSalesIn
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PicBoxCaE
        '
        Me.PicBoxCaE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBoxCaE.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicBoxCaE.Image = CType(resources.GetObject("PicBoxCaE.Image"), System.Drawing.Image)
        Me.PicBoxCaE.Location = New System.Drawing.Point(557, 12)
        Me.PicBoxCaE.Name = "PicBoxCaE"
        Me.PicBoxCaE.Size = New System.Drawing.Size(76, 69)
        Me.PicBoxCaE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoxCaE.TabIndex = 35
        Me.PicBoxCaE.TabStop = False
        '
        'TcInExp
        '
        Me.TcInExp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TcInExp.Controls.Add(Me.TCPGenInfo)
        Me.TcInExp.Controls.Add(Me.TCPIncome)
        Me.TcInExp.Controls.Add(Me.TCPExpenditure)
        Me.TcInExp.Location = New System.Drawing.Point(4, 4)
        Me.TcInExp.Name = "TcInExp"
        Me.TcInExp.SelectedIndex = 0
        Me.TcInExp.Size = New System.Drawing.Size(1008, 726)
        Me.TcInExp.TabIndex = 0
        '
        'TCPGenInfo
        '
        Me.TCPGenInfo.BackColor = System.Drawing.SystemColors.Control
        Me.TCPGenInfo.Controls.Add(Me.TcReports)
        Me.TCPGenInfo.Location = New System.Drawing.Point(4, 22)
        Me.TCPGenInfo.Name = "TCPGenInfo"
        Me.TCPGenInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPGenInfo.Size = New System.Drawing.Size(1000, 700)
        Me.TCPGenInfo.TabIndex = 2
        Me.TCPGenInfo.Text = "Reports"
        '
        'TcReports
        '
        Me.TcReports.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TcReports.Controls.Add(Me.TcpReports)
        Me.TcReports.Controls.Add(Me.TcpStatements)
        Me.TcReports.Controls.Add(Me.TcpVATReturn)
        Me.TcReports.Location = New System.Drawing.Point(4, 4)
        Me.TcReports.Name = "TcReports"
        Me.TcReports.SelectedIndex = 0
        Me.TcReports.Size = New System.Drawing.Size(993, 693)
        Me.TcReports.TabIndex = 0
        '
        'TcpReports
        '
        Me.TcpReports.BackColor = System.Drawing.SystemColors.Control
        Me.TcpReports.Controls.Add(Me.GroupBox12)
        Me.TcpReports.Location = New System.Drawing.Point(4, 22)
        Me.TcpReports.Name = "TcpReports"
        Me.TcpReports.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpReports.Size = New System.Drawing.Size(985, 667)
        Me.TcpReports.TabIndex = 0
        Me.TcpReports.Text = "Payments Reports"
        '
        'GroupBox12
        '
        Me.GroupBox12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox12.Controls.Add(Me.GroupBox30)
        Me.GroupBox12.Controls.Add(Me.GroupBox27)
        Me.GroupBox12.Controls.Add(Me.GroupBox24)
        Me.GroupBox12.Controls.Add(Me.GroupBox23)
        Me.GroupBox12.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(977, 664)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.BtnReportsBKSettings)
        Me.GroupBox30.Controls.Add(Me.LblInfo)
        Me.GroupBox30.Controls.Add(Me.LblVATReturnDue)
        Me.GroupBox30.Location = New System.Drawing.Point(9, 10)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(739, 58)
        Me.GroupBox30.TabIndex = 22
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "Information box"
        '
        'BtnReportsBKSettings
        '
        Me.BtnReportsBKSettings.Location = New System.Drawing.Point(573, 21)
        Me.BtnReportsBKSettings.Name = "BtnReportsBKSettings"
        Me.BtnReportsBKSettings.Size = New System.Drawing.Size(155, 23)
        Me.BtnReportsBKSettings.TabIndex = 23
        Me.BtnReportsBKSettings.Text = "View Bookkeeping Settings"
        Me.BtnReportsBKSettings.UseVisualStyleBackColor = True
        Me.BtnReportsBKSettings.Visible = False
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.Location = New System.Drawing.Point(15, 19)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(167, 13)
        Me.LblInfo.TabIndex = 21
        Me.LblInfo.Text = "SeldeBex Bookkeeping"
        '
        'LblVATReturnDue
        '
        Me.LblVATReturnDue.AutoSize = True
        Me.LblVATReturnDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVATReturnDue.ForeColor = System.Drawing.Color.Blue
        Me.LblVATReturnDue.Location = New System.Drawing.Point(15, 37)
        Me.LblVATReturnDue.Name = "LblVATReturnDue"
        Me.LblVATReturnDue.Size = New System.Drawing.Size(70, 13)
        Me.LblVATReturnDue.TabIndex = 22
        Me.LblVATReturnDue.Text = "Information"
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.BtnPrnRecExtraInCat)
        Me.GroupBox27.Controls.Add(Me.GroupBox25)
        Me.GroupBox27.Controls.Add(Me.BtnPrnRecExtraExCat)
        Me.GroupBox27.Controls.Add(Me.LstBoxCatExpenditure)
        Me.GroupBox27.Controls.Add(Me.LstBoxCatIncome)
        Me.GroupBox27.Controls.Add(Me.Label24)
        Me.GroupBox27.Controls.Add(Me.Label18)
        Me.GroupBox27.Location = New System.Drawing.Point(506, 73)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(242, 312)
        Me.GroupBox27.TabIndex = 20
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Filtered category reports - Filter using calendars"
        '
        'BtnPrnRecExtraInCat
        '
        Me.BtnPrnRecExtraInCat.Location = New System.Drawing.Point(23, 129)
        Me.BtnPrnRecExtraInCat.Name = "BtnPrnRecExtraInCat"
        Me.BtnPrnRecExtraInCat.Size = New System.Drawing.Size(200, 23)
        Me.BtnPrnRecExtraInCat.TabIndex = 45
        Me.BtnPrnRecExtraInCat.Text = "Extra income category"
        Me.BtnPrnRecExtraInCat.UseVisualStyleBackColor = True
        '
        'GroupBox25
        '
        Me.GroupBox25.Location = New System.Drawing.Point(11, 157)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(222, 2)
        Me.GroupBox25.TabIndex = 47
        Me.GroupBox25.TabStop = False
        '
        'BtnPrnRecExtraExCat
        '
        Me.BtnPrnRecExtraExCat.Location = New System.Drawing.Point(23, 271)
        Me.BtnPrnRecExtraExCat.Name = "BtnPrnRecExtraExCat"
        Me.BtnPrnRecExtraExCat.Size = New System.Drawing.Size(200, 23)
        Me.BtnPrnRecExtraExCat.TabIndex = 46
        Me.BtnPrnRecExtraExCat.Text = "Extra expenses category"
        Me.BtnPrnRecExtraExCat.UseVisualStyleBackColor = True
        '
        'LstBoxCatExpenditure
        '
        Me.LstBoxCatExpenditure.FormattingEnabled = True
        Me.LstBoxCatExpenditure.Location = New System.Drawing.Point(23, 185)
        Me.LstBoxCatExpenditure.Name = "LstBoxCatExpenditure"
        Me.LstBoxCatExpenditure.Size = New System.Drawing.Size(200, 82)
        Me.LstBoxCatExpenditure.TabIndex = 44
        '
        'LstBoxCatIncome
        '
        Me.LstBoxCatIncome.FormattingEnabled = True
        Me.LstBoxCatIncome.Location = New System.Drawing.Point(23, 43)
        Me.LstBoxCatIncome.Name = "LstBoxCatIncome"
        Me.LstBoxCatIncome.Size = New System.Drawing.Size(200, 82)
        Me.LstBoxCatIncome.TabIndex = 37
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.Window
        Me.Label24.Image = CType(resources.GetObject("Label24.Image"), System.Drawing.Image)
        Me.Label24.Location = New System.Drawing.Point(23, 164)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(200, 21)
        Me.Label24.TabIndex = 14
        Me.Label24.Text = "Expenses category:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.Window
        Me.Label18.Image = CType(resources.GetObject("Label18.Image"), System.Drawing.Image)
        Me.Label18.Location = New System.Drawing.Point(23, 22)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(200, 21)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "Income category:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.LblToDate)
        Me.GroupBox24.Controls.Add(Me.LblFromDate)
        Me.GroupBox24.Controls.Add(Me.MonCalRepToDate)
        Me.GroupBox24.Controls.Add(Me.MonCalRepFromDate)
        Me.GroupBox24.Location = New System.Drawing.Point(9, 73)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(486, 213)
        Me.GroupBox24.TabIndex = 18
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Deposited/Withdrawn - Filter date calendars"
        '
        'LblToDate
        '
        Me.LblToDate.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblToDate.ForeColor = System.Drawing.SystemColors.Window
        Me.LblToDate.Image = CType(resources.GetObject("LblToDate.Image"), System.Drawing.Image)
        Me.LblToDate.Location = New System.Drawing.Point(248, 24)
        Me.LblToDate.Name = "LblToDate"
        Me.LblToDate.Size = New System.Drawing.Size(80, 21)
        Me.LblToDate.TabIndex = 16
        Me.LblToDate.Text = "To Date:"
        Me.LblToDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblFromDate
        '
        Me.LblFromDate.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblFromDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFromDate.ForeColor = System.Drawing.SystemColors.Window
        Me.LblFromDate.Image = CType(resources.GetObject("LblFromDate.Image"), System.Drawing.Image)
        Me.LblFromDate.Location = New System.Drawing.Point(11, 23)
        Me.LblFromDate.Name = "LblFromDate"
        Me.LblFromDate.Size = New System.Drawing.Size(80, 21)
        Me.LblFromDate.TabIndex = 15
        Me.LblFromDate.Text = "From Date:"
        Me.LblFromDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MonCalRepToDate
        '
        Me.MonCalRepToDate.Location = New System.Drawing.Point(248, 44)
        Me.MonCalRepToDate.Name = "MonCalRepToDate"
        Me.MonCalRepToDate.TabIndex = 24
        '
        'MonCalRepFromDate
        '
        Me.MonCalRepFromDate.Location = New System.Drawing.Point(11, 43)
        Me.MonCalRepFromDate.Name = "MonCalRepFromDate"
        Me.MonCalRepFromDate.TabIndex = 23
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.BtnPrnRecExtraEx)
        Me.GroupBox23.Controls.Add(Me.BtnPrnRecExtraIn)
        Me.GroupBox23.Controls.Add(Me.BtnPrnRecPurchasedEx)
        Me.GroupBox23.Controls.Add(Me.BtnPrnRecSalesIn)
        Me.GroupBox23.Location = New System.Drawing.Point(9, 291)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(486, 94)
        Me.GroupBox23.TabIndex = 4
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Print filtered payment reports, filter using calendars"
        '
        'BtnPrnRecExtraEx
        '
        Me.BtnPrnRecExtraEx.Location = New System.Drawing.Point(256, 55)
        Me.BtnPrnRecExtraEx.Name = "BtnPrnRecExtraEx"
        Me.BtnPrnRecExtraEx.Size = New System.Drawing.Size(164, 23)
        Me.BtnPrnRecExtraEx.TabIndex = 6
        Me.BtnPrnRecExtraEx.Text = "Extra expenses"
        Me.BtnPrnRecExtraEx.UseVisualStyleBackColor = True
        '
        'BtnPrnRecExtraIn
        '
        Me.BtnPrnRecExtraIn.Location = New System.Drawing.Point(62, 55)
        Me.BtnPrnRecExtraIn.Name = "BtnPrnRecExtraIn"
        Me.BtnPrnRecExtraIn.Size = New System.Drawing.Size(164, 23)
        Me.BtnPrnRecExtraIn.TabIndex = 4
        Me.BtnPrnRecExtraIn.Text = "Extra income"
        Me.BtnPrnRecExtraIn.UseVisualStyleBackColor = True
        '
        'BtnPrnRecPurchasedEx
        '
        Me.BtnPrnRecPurchasedEx.Location = New System.Drawing.Point(256, 26)
        Me.BtnPrnRecPurchasedEx.Name = "BtnPrnRecPurchasedEx"
        Me.BtnPrnRecPurchasedEx.Size = New System.Drawing.Size(164, 23)
        Me.BtnPrnRecPurchasedEx.TabIndex = 2
        Me.BtnPrnRecPurchasedEx.Text = "Purchased expenses"
        Me.BtnPrnRecPurchasedEx.UseVisualStyleBackColor = True
        '
        'BtnPrnRecSalesIn
        '
        Me.BtnPrnRecSalesIn.Location = New System.Drawing.Point(62, 26)
        Me.BtnPrnRecSalesIn.Name = "BtnPrnRecSalesIn"
        Me.BtnPrnRecSalesIn.Size = New System.Drawing.Size(164, 23)
        Me.BtnPrnRecSalesIn.TabIndex = 0
        Me.BtnPrnRecSalesIn.Text = "Sales income"
        Me.BtnPrnRecSalesIn.UseVisualStyleBackColor = True
        '
        'TcpStatements
        '
        Me.TcpStatements.BackColor = System.Drawing.SystemColors.Control
        Me.TcpStatements.Controls.Add(Me.TcStatement)
        Me.TcpStatements.Location = New System.Drawing.Point(4, 22)
        Me.TcpStatements.Name = "TcpStatements"
        Me.TcpStatements.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpStatements.Size = New System.Drawing.Size(985, 667)
        Me.TcpStatements.TabIndex = 2
        Me.TcpStatements.Text = "Statements"
        '
        'TcStatement
        '
        Me.TcStatement.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TcStatement.Controls.Add(Me.TcpStatementInfo)
        Me.TcStatement.Controls.Add(Me.TcpPaymentInfo)
        Me.TcStatement.Location = New System.Drawing.Point(4, 4)
        Me.TcStatement.Name = "TcStatement"
        Me.TcStatement.SelectedIndex = 0
        Me.TcStatement.Size = New System.Drawing.Size(978, 660)
        Me.TcStatement.TabIndex = 2
        '
        'TcpStatementInfo
        '
        Me.TcpStatementInfo.BackColor = System.Drawing.SystemColors.Control
        Me.TcpStatementInfo.Controls.Add(Me.DtgStatement)
        Me.TcpStatementInfo.Controls.Add(Me.GroupBox28)
        Me.TcpStatementInfo.Location = New System.Drawing.Point(4, 22)
        Me.TcpStatementInfo.Name = "TcpStatementInfo"
        Me.TcpStatementInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpStatementInfo.Size = New System.Drawing.Size(970, 634)
        Me.TcpStatementInfo.TabIndex = 0
        Me.TcpStatementInfo.Text = "Statements"
        '
        'DtgStatement
        '
        Me.DtgStatement.AllowUserToAddRows = False
        Me.DtgStatement.AllowUserToDeleteRows = False
        Me.DtgStatement.AllowUserToResizeColumns = False
        Me.DtgStatement.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgStatement.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtgStatement.Location = New System.Drawing.Point(4, 118)
        Me.DtgStatement.Name = "DtgStatement"
        Me.DtgStatement.RowHeadersVisible = False
        Me.DtgStatement.Size = New System.Drawing.Size(962, 510)
        Me.DtgStatement.TabIndex = 1
        '
        'GroupBox28
        '
        Me.GroupBox28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox28.Controls.Add(Me.CmbBoxStatementAccName)
        Me.GroupBox28.Controls.Add(Me.Label33)
        Me.GroupBox28.Controls.Add(Me.GrpBoxFunds)
        Me.GroupBox28.Controls.Add(Me.GroupBox11)
        Me.GroupBox28.Controls.Add(Me.BtnPrnStatement)
        Me.GroupBox28.Controls.Add(Me.TxtStatementAccNo)
        Me.GroupBox28.Controls.Add(Me.Label30)
        Me.GroupBox28.Controls.Add(Me.TxtStatementBalance)
        Me.GroupBox28.Controls.Add(Me.Label36)
        Me.GroupBox28.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(962, 115)
        Me.GroupBox28.TabIndex = 0
        Me.GroupBox28.TabStop = False
        '
        'CmbBoxStatementAccName
        '
        Me.CmbBoxStatementAccName.BackColor = System.Drawing.Color.LightCyan
        Me.CmbBoxStatementAccName.FormattingEnabled = True
        Me.CmbBoxStatementAccName.Location = New System.Drawing.Point(107, 12)
        Me.CmbBoxStatementAccName.Name = "CmbBoxStatementAccName"
        Me.CmbBoxStatementAccName.Size = New System.Drawing.Size(130, 21)
        Me.CmbBoxStatementAccName.TabIndex = 16
        Me.CmbBoxStatementAccName.Text = "Select an account"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.Window
        Me.Label33.Image = CType(resources.GetObject("Label33.Image"), System.Drawing.Image)
        Me.Label33.Location = New System.Drawing.Point(6, 12)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(104, 21)
        Me.Label33.TabIndex = 17
        Me.Label33.Text = "Account name:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrpBoxFunds
        '
        Me.GrpBoxFunds.Controls.Add(Me.TxtTransAmount)
        Me.GrpBoxFunds.Controls.Add(Me.CmbBoxToAccount)
        Me.GrpBoxFunds.Controls.Add(Me.CmbBoxFromAccount)
        Me.GrpBoxFunds.Controls.Add(Me.Label56)
        Me.GrpBoxFunds.Controls.Add(Me.BtnTransfer)
        Me.GrpBoxFunds.Controls.Add(Me.Label55)
        Me.GrpBoxFunds.Controls.Add(Me.Label54)
        Me.GrpBoxFunds.Location = New System.Drawing.Point(245, 59)
        Me.GrpBoxFunds.Name = "GrpBoxFunds"
        Me.GrpBoxFunds.Size = New System.Drawing.Size(490, 46)
        Me.GrpBoxFunds.TabIndex = 22
        Me.GrpBoxFunds.TabStop = False
        Me.GrpBoxFunds.Text = "Transfer Funds"
        '
        'TxtTransAmount
        '
        Me.TxtTransAmount.BackColor = System.Drawing.Color.LightCyan
        Me.TxtTransAmount.Location = New System.Drawing.Point(62, 17)
        Me.TxtTransAmount.Name = "TxtTransAmount"
        Me.TxtTransAmount.Size = New System.Drawing.Size(52, 20)
        Me.TxtTransAmount.TabIndex = 23
        Me.TxtTransAmount.Text = "0"
        '
        'CmbBoxToAccount
        '
        Me.CmbBoxToAccount.BackColor = System.Drawing.Color.LightCyan
        Me.CmbBoxToAccount.FormattingEnabled = True
        Me.CmbBoxToAccount.Location = New System.Drawing.Point(313, 16)
        Me.CmbBoxToAccount.Name = "CmbBoxToAccount"
        Me.CmbBoxToAccount.Size = New System.Drawing.Size(112, 21)
        Me.CmbBoxToAccount.TabIndex = 20
        Me.CmbBoxToAccount.Text = "Select an account"
        '
        'CmbBoxFromAccount
        '
        Me.CmbBoxFromAccount.BackColor = System.Drawing.Color.LightCyan
        Me.CmbBoxFromAccount.FormattingEnabled = True
        Me.CmbBoxFromAccount.Location = New System.Drawing.Point(156, 16)
        Me.CmbBoxFromAccount.Name = "CmbBoxFromAccount"
        Me.CmbBoxFromAccount.Size = New System.Drawing.Size(113, 21)
        Me.CmbBoxFromAccount.TabIndex = 18
        Me.CmbBoxFromAccount.Text = "Select an account"
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.SystemColors.Window
        Me.Label56.Image = CType(resources.GetObject("Label56.Image"), System.Drawing.Image)
        Me.Label56.Location = New System.Drawing.Point(9, 17)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(53, 20)
        Me.Label56.TabIndex = 24
        Me.Label56.Text = "Amount:"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnTransfer
        '
        Me.BtnTransfer.Location = New System.Drawing.Point(429, 15)
        Me.BtnTransfer.Name = "BtnTransfer"
        Me.BtnTransfer.Size = New System.Drawing.Size(54, 23)
        Me.BtnTransfer.TabIndex = 22
        Me.BtnTransfer.Text = "Transfer"
        Me.BtnTransfer.UseVisualStyleBackColor = True
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.Window
        Me.Label55.Image = CType(resources.GetObject("Label55.Image"), System.Drawing.Image)
        Me.Label55.Location = New System.Drawing.Point(275, 16)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(38, 21)
        Me.Label55.TabIndex = 21
        Me.Label55.Text = "To:"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.Window
        Me.Label54.Image = CType(resources.GetObject("Label54.Image"), System.Drawing.Image)
        Me.Label54.Location = New System.Drawing.Point(120, 16)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(38, 21)
        Me.Label54.TabIndex = 19
        Me.Label54.Text = "From:"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.DTPToStatement)
        Me.GroupBox11.Controls.Add(Me.BtnSearch)
        Me.GroupBox11.Controls.Add(Me.Label53)
        Me.GroupBox11.Controls.Add(Me.DTPFromStatement)
        Me.GroupBox11.Controls.Add(Me.Label52)
        Me.GroupBox11.Location = New System.Drawing.Point(245, 10)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(490, 46)
        Me.GroupBox11.TabIndex = 21
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Filter statement by date"
        '
        'DTPToStatement
        '
        Me.DTPToStatement.Location = New System.Drawing.Point(288, 16)
        Me.DTPToStatement.Name = "DTPToStatement"
        Me.DTPToStatement.Size = New System.Drawing.Size(137, 20)
        Me.DTPToStatement.TabIndex = 8
        '
        'BtnSearch
        '
        Me.BtnSearch.Location = New System.Drawing.Point(429, 15)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(54, 23)
        Me.BtnSearch.TabIndex = 10
        Me.BtnSearch.Text = "Search"
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.Window
        Me.Label53.Image = CType(resources.GetObject("Label53.Image"), System.Drawing.Image)
        Me.Label53.Location = New System.Drawing.Point(220, 16)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(70, 20)
        Me.Label53.TabIndex = 9
        Me.Label53.Text = "To date:"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DTPFromStatement
        '
        Me.DTPFromStatement.Location = New System.Drawing.Point(77, 16)
        Me.DTPFromStatement.Name = "DTPFromStatement"
        Me.DTPFromStatement.Size = New System.Drawing.Size(137, 20)
        Me.DTPFromStatement.TabIndex = 6
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.Window
        Me.Label52.Image = CType(resources.GetObject("Label52.Image"), System.Drawing.Image)
        Me.Label52.Location = New System.Drawing.Point(8, 16)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(70, 20)
        Me.Label52.TabIndex = 7
        Me.Label52.Text = "From date:"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnPrnStatement
        '
        Me.BtnPrnStatement.Location = New System.Drawing.Point(6, 86)
        Me.BtnPrnStatement.Name = "BtnPrnStatement"
        Me.BtnPrnStatement.Size = New System.Drawing.Size(104, 23)
        Me.BtnPrnStatement.TabIndex = 20
        Me.BtnPrnStatement.Text = "Print Statement"
        Me.BtnPrnStatement.UseVisualStyleBackColor = True
        '
        'TxtStatementAccNo
        '
        Me.TxtStatementAccNo.BackColor = System.Drawing.Color.LightCyan
        Me.TxtStatementAccNo.Location = New System.Drawing.Point(107, 35)
        Me.TxtStatementAccNo.Name = "TxtStatementAccNo"
        Me.TxtStatementAccNo.Size = New System.Drawing.Size(130, 20)
        Me.TxtStatementAccNo.TabIndex = 19
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.Window
        Me.Label30.Image = CType(resources.GetObject("Label30.Image"), System.Drawing.Image)
        Me.Label30.Location = New System.Drawing.Point(6, 35)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(104, 20)
        Me.Label30.TabIndex = 18
        Me.Label30.Text = "Account number:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtStatementBalance
        '
        Me.TxtStatementBalance.BackColor = System.Drawing.Color.LightCyan
        Me.TxtStatementBalance.Location = New System.Drawing.Point(107, 57)
        Me.TxtStatementBalance.Name = "TxtStatementBalance"
        Me.TxtStatementBalance.Size = New System.Drawing.Size(72, 20)
        Me.TxtStatementBalance.TabIndex = 15
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.Window
        Me.Label36.Image = CType(resources.GetObject("Label36.Image"), System.Drawing.Image)
        Me.Label36.Location = New System.Drawing.Point(6, 57)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(104, 20)
        Me.Label36.TabIndex = 14
        Me.Label36.Text = "Balance:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TcpPaymentInfo
        '
        Me.TcpPaymentInfo.BackColor = System.Drawing.SystemColors.Control
        Me.TcpPaymentInfo.Controls.Add(Me.GroupBox26)
        Me.TcpPaymentInfo.Controls.Add(Me.DtgPaymentDetails)
        Me.TcpPaymentInfo.Location = New System.Drawing.Point(4, 22)
        Me.TcpPaymentInfo.Name = "TcpPaymentInfo"
        Me.TcpPaymentInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpPaymentInfo.Size = New System.Drawing.Size(970, 634)
        Me.TcpPaymentInfo.TabIndex = 1
        Me.TcpPaymentInfo.Text = "Payment Info"
        '
        'GroupBox26
        '
        Me.GroupBox26.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox26.Controls.Add(Me.LblPaymentDetailsInfo)
        Me.GroupBox26.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(962, 73)
        Me.GroupBox26.TabIndex = 1
        Me.GroupBox26.TabStop = False
        '
        'LblPaymentDetailsInfo
        '
        Me.LblPaymentDetailsInfo.AutoSize = True
        Me.LblPaymentDetailsInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPaymentDetailsInfo.Location = New System.Drawing.Point(35, 32)
        Me.LblPaymentDetailsInfo.Name = "LblPaymentDetailsInfo"
        Me.LblPaymentDetailsInfo.Size = New System.Drawing.Size(125, 13)
        Me.LblPaymentDetailsInfo.TabIndex = 0
        Me.LblPaymentDetailsInfo.Text = "Payment information:"
        '
        'DtgPaymentDetails
        '
        Me.DtgPaymentDetails.AllowUserToAddRows = False
        Me.DtgPaymentDetails.AllowUserToDeleteRows = False
        Me.DtgPaymentDetails.AllowUserToResizeColumns = False
        Me.DtgPaymentDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgPaymentDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtgPaymentDetails.Location = New System.Drawing.Point(4, 76)
        Me.DtgPaymentDetails.Name = "DtgPaymentDetails"
        Me.DtgPaymentDetails.RowHeadersVisible = False
        Me.DtgPaymentDetails.Size = New System.Drawing.Size(962, 552)
        Me.DtgPaymentDetails.TabIndex = 0
        '
        'TcpVATReturn
        '
        Me.TcpVATReturn.BackColor = System.Drawing.SystemColors.Control
        Me.TcpVATReturn.Controls.Add(Me.GrpBoxVATReturn)
        Me.TcpVATReturn.Location = New System.Drawing.Point(4, 22)
        Me.TcpVATReturn.Name = "TcpVATReturn"
        Me.TcpVATReturn.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpVATReturn.Size = New System.Drawing.Size(985, 667)
        Me.TcpVATReturn.TabIndex = 1
        Me.TcpVATReturn.Text = "VAT Return"
        '
        'GrpBoxVATReturn
        '
        Me.GrpBoxVATReturn.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpBoxVATReturn.Controls.Add(Me.GroupBox29)
        Me.GrpBoxVATReturn.Controls.Add(Me.LblRow9)
        Me.GrpBoxVATReturn.Controls.Add(Me.Label49)
        Me.GrpBoxVATReturn.Controls.Add(Me.Label50)
        Me.GrpBoxVATReturn.Controls.Add(Me.LblRow8)
        Me.GrpBoxVATReturn.Controls.Add(Me.Label46)
        Me.GrpBoxVATReturn.Controls.Add(Me.Label47)
        Me.GrpBoxVATReturn.Controls.Add(Me.LblRow7)
        Me.GrpBoxVATReturn.Controls.Add(Me.Label43)
        Me.GrpBoxVATReturn.Controls.Add(Me.Label44)
        Me.GrpBoxVATReturn.Controls.Add(Me.LblRow6)
        Me.GrpBoxVATReturn.Controls.Add(Me.Label40)
        Me.GrpBoxVATReturn.Controls.Add(Me.Label41)
        Me.GrpBoxVATReturn.Controls.Add(Me.LblRow5)
        Me.GrpBoxVATReturn.Controls.Add(Me.Label37)
        Me.GrpBoxVATReturn.Controls.Add(Me.Label38)
        Me.GrpBoxVATReturn.Controls.Add(Me.LblRow4)
        Me.GrpBoxVATReturn.Controls.Add(Me.Label34)
        Me.GrpBoxVATReturn.Controls.Add(Me.Label35)
        Me.GrpBoxVATReturn.Controls.Add(Me.LblRow3)
        Me.GrpBoxVATReturn.Controls.Add(Me.Label31)
        Me.GrpBoxVATReturn.Controls.Add(Me.Label32)
        Me.GrpBoxVATReturn.Controls.Add(Me.LblRow2)
        Me.GrpBoxVATReturn.Controls.Add(Me.Label28)
        Me.GrpBoxVATReturn.Controls.Add(Me.Label29)
        Me.GrpBoxVATReturn.Controls.Add(Me.LblRow1)
        Me.GrpBoxVATReturn.Controls.Add(Me.Label17)
        Me.GrpBoxVATReturn.Controls.Add(Me.Label15)
        Me.GrpBoxVATReturn.Location = New System.Drawing.Point(4, -3)
        Me.GrpBoxVATReturn.Name = "GrpBoxVATReturn"
        Me.GrpBoxVATReturn.Size = New System.Drawing.Size(977, 664)
        Me.GrpBoxVATReturn.TabIndex = 3
        Me.GrpBoxVATReturn.TabStop = False
        '
        'GroupBox29
        '
        Me.GroupBox29.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox29.Controls.Add(Me.GroupBox31)
        Me.GroupBox29.Controls.Add(Me.LblVATInfo)
        Me.GroupBox29.Controls.Add(Me.BtnVATBKSettings)
        Me.GroupBox29.Controls.Add(Me.BtnCalcVATReturn)
        Me.GroupBox29.Controls.Add(Me.PicBoxCaE)
        Me.GroupBox29.Controls.Add(Me.BtnReconcileSave)
        Me.GroupBox29.Controls.Add(Me.BtnPrnVATReturn)
        Me.GroupBox29.Location = New System.Drawing.Point(9, 10)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(959, 87)
        Me.GroupBox29.TabIndex = 33
        Me.GroupBox29.TabStop = False
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.CmbBoxVATDate)
        Me.GroupBox31.Controls.Add(Me.Label51)
        Me.GroupBox31.Location = New System.Drawing.Point(357, 7)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(161, 73)
        Me.GroupBox31.TabIndex = 38
        Me.GroupBox31.TabStop = False
        '
        'CmbBoxVATDate
        '
        Me.CmbBoxVATDate.FormattingEnabled = True
        Me.CmbBoxVATDate.Location = New System.Drawing.Point(41, 41)
        Me.CmbBoxVATDate.Name = "CmbBoxVATDate"
        Me.CmbBoxVATDate.Size = New System.Drawing.Size(85, 21)
        Me.CmbBoxVATDate.TabIndex = 30
        Me.CmbBoxVATDate.Text = "Select Date"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(7, 16)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(148, 13)
        Me.Label51.TabIndex = 29
        Me.Label51.Text = "Select a previous VAT Return"
        '
        'LblVATInfo
        '
        Me.LblVATInfo.AutoSize = True
        Me.LblVATInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVATInfo.Location = New System.Drawing.Point(5, 67)
        Me.LblVATInfo.Name = "LblVATInfo"
        Me.LblVATInfo.Size = New System.Drawing.Size(0, 13)
        Me.LblVATInfo.TabIndex = 34
        '
        'BtnVATBKSettings
        '
        Me.BtnVATBKSettings.Location = New System.Drawing.Point(165, 37)
        Me.BtnVATBKSettings.Name = "BtnVATBKSettings"
        Me.BtnVATBKSettings.Size = New System.Drawing.Size(155, 23)
        Me.BtnVATBKSettings.TabIndex = 37
        Me.BtnVATBKSettings.Text = "View Bookkeeping Settings"
        Me.BtnVATBKSettings.UseVisualStyleBackColor = True
        '
        'BtnCalcVATReturn
        '
        Me.BtnCalcVATReturn.Location = New System.Drawing.Point(6, 12)
        Me.BtnCalcVATReturn.Name = "BtnCalcVATReturn"
        Me.BtnCalcVATReturn.Size = New System.Drawing.Size(155, 23)
        Me.BtnCalcVATReturn.TabIndex = 36
        Me.BtnCalcVATReturn.Text = "Calculate Current VAT Return"
        Me.BtnCalcVATReturn.UseVisualStyleBackColor = True
        '
        'BtnReconcileSave
        '
        Me.BtnReconcileSave.Location = New System.Drawing.Point(165, 12)
        Me.BtnReconcileSave.Name = "BtnReconcileSave"
        Me.BtnReconcileSave.Size = New System.Drawing.Size(155, 23)
        Me.BtnReconcileSave.TabIndex = 34
        Me.BtnReconcileSave.Text = "Reconcile/Save  VAT Return"
        Me.BtnReconcileSave.UseVisualStyleBackColor = True
        '
        'BtnPrnVATReturn
        '
        Me.BtnPrnVATReturn.Location = New System.Drawing.Point(6, 37)
        Me.BtnPrnVATReturn.Name = "BtnPrnVATReturn"
        Me.BtnPrnVATReturn.Size = New System.Drawing.Size(155, 23)
        Me.BtnPrnVATReturn.TabIndex = 31
        Me.BtnPrnVATReturn.Text = "Print VAT Return"
        Me.BtnPrnVATReturn.UseVisualStyleBackColor = True
        '
        'LblRow9
        '
        Me.LblRow9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRow9.Location = New System.Drawing.Point(561, 355)
        Me.LblRow9.Name = "LblRow9"
        Me.LblRow9.Size = New System.Drawing.Size(85, 29)
        Me.LblRow9.TabIndex = 28
        Me.LblRow9.Text = "N/A"
        Me.LblRow9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label49
        '
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.Location = New System.Drawing.Point(514, 355)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(45, 29)
        Me.Label49.TabIndex = 27
        Me.Label49.Text = "9"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.Location = New System.Drawing.Point(9, 355)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(503, 29)
        Me.Label50.TabIndex = 26
        Me.Label50.Text = "Total value of purchases from other EC members excluding VAT"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRow8
        '
        Me.LblRow8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRow8.Location = New System.Drawing.Point(561, 324)
        Me.LblRow8.Name = "LblRow8"
        Me.LblRow8.Size = New System.Drawing.Size(85, 29)
        Me.LblRow8.TabIndex = 25
        Me.LblRow8.Text = "N/A"
        Me.LblRow8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label46
        '
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Location = New System.Drawing.Point(514, 324)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(45, 29)
        Me.Label46.TabIndex = 24
        Me.Label46.Text = "8"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Location = New System.Drawing.Point(9, 324)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(503, 29)
        Me.Label47.TabIndex = 23
        Me.Label47.Text = "Total value of sales to other EC members excluding VAT"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRow7
        '
        Me.LblRow7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRow7.Location = New System.Drawing.Point(561, 293)
        Me.LblRow7.Name = "LblRow7"
        Me.LblRow7.Size = New System.Drawing.Size(85, 29)
        Me.LblRow7.TabIndex = 22
        Me.LblRow7.Text = "0"
        Me.LblRow7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.Location = New System.Drawing.Point(514, 293)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(45, 29)
        Me.Label43.TabIndex = 21
        Me.Label43.Text = "7"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Location = New System.Drawing.Point(9, 293)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(503, 29)
        Me.Label44.TabIndex = 20
        Me.Label44.Text = "Total value of purchases and extra expenses excluding VAT (including box 9)"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRow6
        '
        Me.LblRow6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRow6.Location = New System.Drawing.Point(561, 262)
        Me.LblRow6.Name = "LblRow6"
        Me.LblRow6.Size = New System.Drawing.Size(85, 29)
        Me.LblRow6.TabIndex = 19
        Me.LblRow6.Text = "0"
        Me.LblRow6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.Location = New System.Drawing.Point(514, 262)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(45, 29)
        Me.Label40.TabIndex = 18
        Me.Label40.Text = "6"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Location = New System.Drawing.Point(9, 262)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(503, 29)
        Me.Label41.TabIndex = 17
        Me.Label41.Text = "Total value of sales and extra income excluding VAT (including box 8)"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRow5
        '
        Me.LblRow5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRow5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRow5.Location = New System.Drawing.Point(561, 231)
        Me.LblRow5.Name = "LblRow5"
        Me.LblRow5.Size = New System.Drawing.Size(85, 29)
        Me.LblRow5.TabIndex = 16
        Me.LblRow5.Text = "0.00"
        Me.LblRow5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Location = New System.Drawing.Point(514, 231)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(45, 29)
        Me.Label37.TabIndex = 15
        Me.Label37.Text = "5"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.Location = New System.Drawing.Point(9, 231)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(503, 29)
        Me.Label38.TabIndex = 14
        Me.Label38.Text = "Net VAT to be paid to or reclaimed from Customs (difference between boxes 3 and 4" & _
            ")"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRow4
        '
        Me.LblRow4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRow4.Location = New System.Drawing.Point(561, 200)
        Me.LblRow4.Name = "LblRow4"
        Me.LblRow4.Size = New System.Drawing.Size(85, 29)
        Me.LblRow4.TabIndex = 13
        Me.LblRow4.Text = "0.00"
        Me.LblRow4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Location = New System.Drawing.Point(514, 200)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(45, 29)
        Me.Label34.TabIndex = 12
        Me.Label34.Text = "4"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Location = New System.Drawing.Point(9, 200)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(503, 29)
        Me.Label35.TabIndex = 11
        Me.Label35.Text = "VAT reclaimed in this period on purchases and extra expenses (including EC)"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRow3
        '
        Me.LblRow3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRow3.Location = New System.Drawing.Point(561, 169)
        Me.LblRow3.Name = "LblRow3"
        Me.LblRow3.Size = New System.Drawing.Size(85, 29)
        Me.LblRow3.TabIndex = 10
        Me.LblRow3.Text = "0.00"
        Me.LblRow3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Location = New System.Drawing.Point(514, 169)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(45, 29)
        Me.Label31.TabIndex = 9
        Me.Label31.Text = "3"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Location = New System.Drawing.Point(9, 169)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(503, 29)
        Me.Label32.TabIndex = 8
        Me.Label32.Text = "Total VAT due (the sum of boxes 1 and 2)"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRow2
        '
        Me.LblRow2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRow2.Location = New System.Drawing.Point(561, 138)
        Me.LblRow2.Name = "LblRow2"
        Me.LblRow2.Size = New System.Drawing.Size(85, 29)
        Me.LblRow2.TabIndex = 7
        Me.LblRow2.Text = "N/A"
        Me.LblRow2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Location = New System.Drawing.Point(514, 138)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(45, 29)
        Me.Label28.TabIndex = 6
        Me.Label28.Text = "2"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Location = New System.Drawing.Point(9, 138)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(503, 29)
        Me.Label29.TabIndex = 5
        Me.Label29.Text = "VAT due in this period from other EC members"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRow1
        '
        Me.LblRow1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRow1.Location = New System.Drawing.Point(561, 107)
        Me.LblRow1.Name = "LblRow1"
        Me.LblRow1.Size = New System.Drawing.Size(85, 29)
        Me.LblRow1.TabIndex = 4
        Me.LblRow1.Text = "0.00"
        Me.LblRow1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Location = New System.Drawing.Point(514, 107)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 29)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "1"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(9, 107)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(503, 29)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "VAT due in this period on sales and extra income"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TCPIncome
        '
        Me.TCPIncome.BackColor = System.Drawing.SystemColors.Control
        Me.TCPIncome.Controls.Add(Me.TCSalesExtraIn)
        Me.TCPIncome.Location = New System.Drawing.Point(4, 22)
        Me.TCPIncome.Name = "TCPIncome"
        Me.TCPIncome.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPIncome.Size = New System.Drawing.Size(1000, 700)
        Me.TCPIncome.TabIndex = 0
        Me.TCPIncome.Text = "Income"
        '
        'TCSalesExtraIn
        '
        Me.TCSalesExtraIn.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCSalesExtraIn.Controls.Add(Me.TCPSalesIncome)
        Me.TCSalesExtraIn.Controls.Add(Me.TCPExtraIncome)
        Me.TCSalesExtraIn.Location = New System.Drawing.Point(4, 4)
        Me.TCSalesExtraIn.Name = "TCSalesExtraIn"
        Me.TCSalesExtraIn.SelectedIndex = 0
        Me.TCSalesExtraIn.Size = New System.Drawing.Size(993, 693)
        Me.TCSalesExtraIn.TabIndex = 1
        '
        'TCPSalesIncome
        '
        Me.TCPSalesIncome.BackColor = System.Drawing.SystemColors.Control
        Me.TCPSalesIncome.Controls.Add(Me.GroupBox2)
        Me.TCPSalesIncome.Location = New System.Drawing.Point(4, 22)
        Me.TCPSalesIncome.Name = "TCPSalesIncome"
        Me.TCPSalesIncome.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPSalesIncome.Size = New System.Drawing.Size(985, 667)
        Me.TCPSalesIncome.TabIndex = 0
        Me.TCPSalesIncome.Text = "Sales Income"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.DtgSalesIncome)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(977, 664)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'DtgSalesIncome
        '
        Me.DtgSalesIncome.AllowUserToResizeRows = False
        Me.DtgSalesIncome.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgSalesIncome.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtgSalesIncome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DtgSalesIncome.Location = New System.Drawing.Point(6, 140)
        Me.DtgSalesIncome.Name = "DtgSalesIncome"
        Me.DtgSalesIncome.RowHeadersVisible = False
        Me.DtgSalesIncome.Size = New System.Drawing.Size(965, 463)
        Me.DtgSalesIncome.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.BtnDepSalesPayments)
        Me.GroupBox3.Controls.Add(Me.GroupBox6)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 602)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(965, 56)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'BtnDepSalesPayments
        '
        Me.BtnDepSalesPayments.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDepSalesPayments.Location = New System.Drawing.Point(694, 21)
        Me.BtnDepSalesPayments.Name = "BtnDepSalesPayments"
        Me.BtnDepSalesPayments.Size = New System.Drawing.Size(110, 23)
        Me.BtnDepSalesPayments.TabIndex = 0
        Me.BtnDepSalesPayments.Text = "Deposit payments"
        Me.BtnDepSalesPayments.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.TxtSalesIncomeToDeposit)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Location = New System.Drawing.Point(809, 7)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(148, 42)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Sales income received"
        '
        'TxtSalesIncomeToDeposit
        '
        Me.TxtSalesIncomeToDeposit.BackColor = System.Drawing.Color.LightCyan
        Me.TxtSalesIncomeToDeposit.Location = New System.Drawing.Point(69, 15)
        Me.TxtSalesIncomeToDeposit.Name = "TxtSalesIncomeToDeposit"
        Me.TxtSalesIncomeToDeposit.ReadOnly = True
        Me.TxtSalesIncomeToDeposit.Size = New System.Drawing.Size(72, 20)
        Me.TxtSalesIncomeToDeposit.TabIndex = 1
        Me.TxtSalesIncomeToDeposit.Text = "0"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.Window
        Me.Label5.Image = My.Resources.Resources.LblBackGround
        Me.Label5.Location = New System.Drawing.Point(8, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Total:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.ChkBoxSalesIn)
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.BtnShowInvPayments)
        Me.GroupBox4.Controls.Add(Me.TxtSalesInAccNo)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.GroupBox1)
        Me.GroupBox4.Controls.Add(Me.DTPSalesInPayIn)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.CmbBoxSalesInAccName)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.TxtSalesInBalance)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 7)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(965, 127)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        '
        'ChkBoxSalesIn
        '
        Me.ChkBoxSalesIn.AutoSize = True
        Me.ChkBoxSalesIn.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkBoxSalesIn.Location = New System.Drawing.Point(597, 107)
        Me.ChkBoxSalesIn.Name = "ChkBoxSalesIn"
        Me.ChkBoxSalesIn.Size = New System.Drawing.Size(122, 17)
        Me.ChkBoxSalesIn.TabIndex = 17
        Me.ChkBoxSalesIn.Text = "Select/De-Select All"
        Me.ChkBoxSalesIn.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(488, 15)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(232, 52)
        Me.Label39.TabIndex = 16
        Me.Label39.Text = "1. Select an account to view the balance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2. Press the 'Show recent payments' button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3. Tick the boxes below for payments" & _
            " to deposit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4. Press the 'Deposit payments' button"
        '
        'BtnShowInvPayments
        '
        Me.BtnShowInvPayments.Location = New System.Drawing.Point(329, 15)
        Me.BtnShowInvPayments.Name = "BtnShowInvPayments"
        Me.BtnShowInvPayments.Size = New System.Drawing.Size(135, 23)
        Me.BtnShowInvPayments.TabIndex = 14
        Me.BtnShowInvPayments.Text = "Show recent payments"
        Me.BtnShowInvPayments.UseVisualStyleBackColor = True
        '
        'TxtSalesInAccNo
        '
        Me.TxtSalesInAccNo.BackColor = System.Drawing.Color.LightCyan
        Me.TxtSalesInAccNo.Location = New System.Drawing.Point(107, 79)
        Me.TxtSalesInAccNo.Name = "TxtSalesInAccNo"
        Me.TxtSalesInAccNo.Size = New System.Drawing.Size(159, 20)
        Me.TxtSalesInAccNo.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.Window
        Me.Label7.Image = CType(resources.GetObject("Label7.Image"), System.Drawing.Image)
        Me.Label7.Location = New System.Drawing.Point(6, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 20)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Account number:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(298, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(2, 115)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'DTPSalesInPayIn
        '
        Me.DTPSalesInPayIn.Location = New System.Drawing.Point(107, 12)
        Me.DTPSalesInPayIn.Name = "DTPSalesInPayIn"
        Me.DTPSalesInPayIn.Size = New System.Drawing.Size(159, 20)
        Me.DTPSalesInPayIn.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Window
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(6, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Deposit date:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbBoxSalesInAccName
        '
        Me.CmbBoxSalesInAccName.BackColor = System.Drawing.Color.LightCyan
        Me.CmbBoxSalesInAccName.FormattingEnabled = True
        Me.CmbBoxSalesInAccName.Location = New System.Drawing.Point(107, 56)
        Me.CmbBoxSalesInAccName.Name = "CmbBoxSalesInAccName"
        Me.CmbBoxSalesInAccName.Size = New System.Drawing.Size(159, 21)
        Me.CmbBoxSalesInAccName.TabIndex = 2
        Me.CmbBoxSalesInAccName.Text = "Select an account"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Window
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.Location = New System.Drawing.Point(6, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 21)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Account name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSalesInBalance
        '
        Me.TxtSalesInBalance.BackColor = System.Drawing.Color.LightCyan
        Me.TxtSalesInBalance.Location = New System.Drawing.Point(107, 101)
        Me.TxtSalesInBalance.Name = "TxtSalesInBalance"
        Me.TxtSalesInBalance.Size = New System.Drawing.Size(72, 20)
        Me.TxtSalesInBalance.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Window
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(6, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Balance:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TCPExtraIncome
        '
        Me.TCPExtraIncome.BackColor = System.Drawing.SystemColors.Control
        Me.TCPExtraIncome.Controls.Add(Me.GroupBox5)
        Me.TCPExtraIncome.Location = New System.Drawing.Point(4, 22)
        Me.TCPExtraIncome.Name = "TCPExtraIncome"
        Me.TCPExtraIncome.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPExtraIncome.Size = New System.Drawing.Size(985, 667)
        Me.TCPExtraIncome.TabIndex = 1
        Me.TCPExtraIncome.Text = "Extra Income"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.DtgExtraIncome)
        Me.GroupBox5.Controls.Add(Me.GroupBox7)
        Me.GroupBox5.Controls.Add(Me.GroupBox9)
        Me.GroupBox5.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(977, 664)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        '
        'DtgExtraIncome
        '
        Me.DtgExtraIncome.AllowUserToResizeRows = False
        Me.DtgExtraIncome.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgExtraIncome.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtgExtraIncome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DtgExtraIncome.Location = New System.Drawing.Point(6, 140)
        Me.DtgExtraIncome.Name = "DtgExtraIncome"
        Me.DtgExtraIncome.RowHeadersVisible = False
        Me.DtgExtraIncome.Size = New System.Drawing.Size(965, 463)
        Me.DtgExtraIncome.TabIndex = 1
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.BtnDepositExtraPayments)
        Me.GroupBox7.Controls.Add(Me.GroupBox8)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 602)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(965, 56)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        '
        'BtnDepositExtraPayments
        '
        Me.BtnDepositExtraPayments.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDepositExtraPayments.Location = New System.Drawing.Point(694, 21)
        Me.BtnDepositExtraPayments.Name = "BtnDepositExtraPayments"
        Me.BtnDepositExtraPayments.Size = New System.Drawing.Size(110, 23)
        Me.BtnDepositExtraPayments.TabIndex = 0
        Me.BtnDepositExtraPayments.Text = "Deposit payments"
        Me.BtnDepositExtraPayments.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.TxtExtraIncomeToDeposit)
        Me.GroupBox8.Controls.Add(Me.Label6)
        Me.GroupBox8.Location = New System.Drawing.Point(809, 7)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(148, 42)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Extra income received"
        '
        'TxtExtraIncomeToDeposit
        '
        Me.TxtExtraIncomeToDeposit.BackColor = System.Drawing.Color.LightCyan
        Me.TxtExtraIncomeToDeposit.Location = New System.Drawing.Point(69, 15)
        Me.TxtExtraIncomeToDeposit.Name = "TxtExtraIncomeToDeposit"
        Me.TxtExtraIncomeToDeposit.ReadOnly = True
        Me.TxtExtraIncomeToDeposit.Size = New System.Drawing.Size(72, 20)
        Me.TxtExtraIncomeToDeposit.TabIndex = 1
        Me.TxtExtraIncomeToDeposit.Text = "0"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.Window
        Me.Label6.Image = My.Resources.Resources.LblBackGround
        Me.Label6.Location = New System.Drawing.Point(8, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Total:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.Label45)
        Me.GroupBox9.Controls.Add(Me.TxtExtraInAccNo)
        Me.GroupBox9.Controls.Add(Me.Label8)
        Me.GroupBox9.Controls.Add(Me.DTPExtraInPayIn)
        Me.GroupBox9.Controls.Add(Me.Label10)
        Me.GroupBox9.Controls.Add(Me.CmbBoxExtraInAccName)
        Me.GroupBox9.Controls.Add(Me.Label11)
        Me.GroupBox9.Controls.Add(Me.TxtExtraInBalance)
        Me.GroupBox9.Controls.Add(Me.Label12)
        Me.GroupBox9.Controls.Add(Me.GroupBox10)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 7)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(965, 127)
        Me.GroupBox9.TabIndex = 0
        Me.GroupBox9.TabStop = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(488, 15)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(211, 39)
        Me.Label45.TabIndex = 25
        Me.Label45.Text = "1. Select an account to view the balance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2. Type income details in to th" & _
            "e table below" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3. Press the 'Deposit payments' button"
        '
        'TxtExtraInAccNo
        '
        Me.TxtExtraInAccNo.BackColor = System.Drawing.Color.LightCyan
        Me.TxtExtraInAccNo.Location = New System.Drawing.Point(107, 79)
        Me.TxtExtraInAccNo.Name = "TxtExtraInAccNo"
        Me.TxtExtraInAccNo.Size = New System.Drawing.Size(159, 20)
        Me.TxtExtraInAccNo.TabIndex = 23
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.Window
        Me.Label8.Image = CType(resources.GetObject("Label8.Image"), System.Drawing.Image)
        Me.Label8.Location = New System.Drawing.Point(6, 79)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 20)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Account number:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DTPExtraInPayIn
        '
        Me.DTPExtraInPayIn.Location = New System.Drawing.Point(107, 12)
        Me.DTPExtraInPayIn.Name = "DTPExtraInPayIn"
        Me.DTPExtraInPayIn.Size = New System.Drawing.Size(159, 20)
        Me.DTPExtraInPayIn.TabIndex = 18
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.Window
        Me.Label10.Image = CType(resources.GetObject("Label10.Image"), System.Drawing.Image)
        Me.Label10.Location = New System.Drawing.Point(6, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 20)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Deposit date:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbBoxExtraInAccName
        '
        Me.CmbBoxExtraInAccName.BackColor = System.Drawing.Color.LightCyan
        Me.CmbBoxExtraInAccName.FormattingEnabled = True
        Me.CmbBoxExtraInAccName.Location = New System.Drawing.Point(107, 56)
        Me.CmbBoxExtraInAccName.Name = "CmbBoxExtraInAccName"
        Me.CmbBoxExtraInAccName.Size = New System.Drawing.Size(159, 21)
        Me.CmbBoxExtraInAccName.TabIndex = 16
        Me.CmbBoxExtraInAccName.Text = "Select an account"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.Window
        Me.Label11.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.Label11.Location = New System.Drawing.Point(6, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(104, 21)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "Account name:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtExtraInBalance
        '
        Me.TxtExtraInBalance.BackColor = System.Drawing.Color.LightCyan
        Me.TxtExtraInBalance.Location = New System.Drawing.Point(107, 101)
        Me.TxtExtraInBalance.Name = "TxtExtraInBalance"
        Me.TxtExtraInBalance.Size = New System.Drawing.Size(72, 20)
        Me.TxtExtraInBalance.TabIndex = 15
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.Window
        Me.Label12.Image = CType(resources.GetObject("Label12.Image"), System.Drawing.Image)
        Me.Label12.Location = New System.Drawing.Point(6, 101)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 20)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "Balance:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox10
        '
        Me.GroupBox10.Location = New System.Drawing.Point(298, 7)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(2, 115)
        Me.GroupBox10.TabIndex = 9
        Me.GroupBox10.TabStop = False
        '
        'TCPExpenditure
        '
        Me.TCPExpenditure.BackColor = System.Drawing.SystemColors.Control
        Me.TCPExpenditure.Controls.Add(Me.TCPOExpenses)
        Me.TCPExpenditure.Location = New System.Drawing.Point(4, 22)
        Me.TCPExpenditure.Name = "TCPExpenditure"
        Me.TCPExpenditure.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPExpenditure.Size = New System.Drawing.Size(1000, 700)
        Me.TCPExpenditure.TabIndex = 1
        Me.TCPExpenditure.Text = "Expenses"
        '
        'TCPOExpenses
        '
        Me.TCPOExpenses.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCPOExpenses.Controls.Add(Me.TcpPurchasedExpenses)
        Me.TCPOExpenses.Controls.Add(Me.TCPExtraExpenditure)
        Me.TCPOExpenses.Location = New System.Drawing.Point(4, 4)
        Me.TCPOExpenses.Name = "TCPOExpenses"
        Me.TCPOExpenses.SelectedIndex = 0
        Me.TCPOExpenses.Size = New System.Drawing.Size(993, 693)
        Me.TCPOExpenses.TabIndex = 2
        '
        'TcpPurchasedExpenses
        '
        Me.TcpPurchasedExpenses.BackColor = System.Drawing.SystemColors.Control
        Me.TcpPurchasedExpenses.Controls.Add(Me.GroupBox13)
        Me.TcpPurchasedExpenses.Location = New System.Drawing.Point(4, 22)
        Me.TcpPurchasedExpenses.Name = "TcpPurchasedExpenses"
        Me.TcpPurchasedExpenses.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpPurchasedExpenses.Size = New System.Drawing.Size(985, 667)
        Me.TcpPurchasedExpenses.TabIndex = 0
        Me.TcpPurchasedExpenses.Text = "Purchased Expenses"
        '
        'GroupBox13
        '
        Me.GroupBox13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox13.Controls.Add(Me.DtgPOExpenses)
        Me.GroupBox13.Controls.Add(Me.GroupBox14)
        Me.GroupBox13.Controls.Add(Me.GroupBox16)
        Me.GroupBox13.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(977, 664)
        Me.GroupBox13.TabIndex = 0
        Me.GroupBox13.TabStop = False
        '
        'DtgPOExpenses
        '
        Me.DtgPOExpenses.AllowUserToResizeRows = False
        Me.DtgPOExpenses.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgPOExpenses.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtgPOExpenses.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DtgPOExpenses.Location = New System.Drawing.Point(6, 140)
        Me.DtgPOExpenses.Name = "DtgPOExpenses"
        Me.DtgPOExpenses.RowHeadersVisible = False
        Me.DtgPOExpenses.Size = New System.Drawing.Size(965, 463)
        Me.DtgPOExpenses.TabIndex = 1
        '
        'GroupBox14
        '
        Me.GroupBox14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox14.Controls.Add(Me.BtnWithdrawPOPayments)
        Me.GroupBox14.Controls.Add(Me.GroupBox15)
        Me.GroupBox14.Location = New System.Drawing.Point(6, 602)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(965, 56)
        Me.GroupBox14.TabIndex = 2
        Me.GroupBox14.TabStop = False
        '
        'BtnWithdrawPOPayments
        '
        Me.BtnWithdrawPOPayments.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnWithdrawPOPayments.Location = New System.Drawing.Point(694, 21)
        Me.BtnWithdrawPOPayments.Name = "BtnWithdrawPOPayments"
        Me.BtnWithdrawPOPayments.Size = New System.Drawing.Size(110, 23)
        Me.BtnWithdrawPOPayments.TabIndex = 0
        Me.BtnWithdrawPOPayments.Text = "Withdraw payments"
        Me.BtnWithdrawPOPayments.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox15.Controls.Add(Me.TxtPurchasedExpensesToWithdraw)
        Me.GroupBox15.Controls.Add(Me.Label13)
        Me.GroupBox15.Location = New System.Drawing.Point(809, 7)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(148, 42)
        Me.GroupBox15.TabIndex = 2
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Purchased expenses paid"
        '
        'TxtPurchasedExpensesToWithdraw
        '
        Me.TxtPurchasedExpensesToWithdraw.BackColor = System.Drawing.Color.LightCyan
        Me.TxtPurchasedExpensesToWithdraw.Location = New System.Drawing.Point(69, 15)
        Me.TxtPurchasedExpensesToWithdraw.Name = "TxtPurchasedExpensesToWithdraw"
        Me.TxtPurchasedExpensesToWithdraw.ReadOnly = True
        Me.TxtPurchasedExpensesToWithdraw.Size = New System.Drawing.Size(72, 20)
        Me.TxtPurchasedExpensesToWithdraw.TabIndex = 1
        Me.TxtPurchasedExpensesToWithdraw.Text = "0"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.Window
        Me.Label13.Image = My.Resources.Resources.LblBackGround
        Me.Label13.Location = New System.Drawing.Point(8, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(62, 20)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Total:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox16
        '
        Me.GroupBox16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox16.Controls.Add(Me.ChkBoxPurchaseOut)
        Me.GroupBox16.Controls.Add(Me.Label42)
        Me.GroupBox16.Controls.Add(Me.BtnShowPOPayments)
        Me.GroupBox16.Controls.Add(Me.TxtExpensesOutAccNo)
        Me.GroupBox16.Controls.Add(Me.Label14)
        Me.GroupBox16.Controls.Add(Me.GroupBox17)
        Me.GroupBox16.Controls.Add(Me.DTPExpensesOutPayOut)
        Me.GroupBox16.Controls.Add(Me.Label19)
        Me.GroupBox16.Controls.Add(Me.CmbBoxExpensesOutAccName)
        Me.GroupBox16.Controls.Add(Me.Label20)
        Me.GroupBox16.Controls.Add(Me.TxtExpensesOutBalance)
        Me.GroupBox16.Controls.Add(Me.Label21)
        Me.GroupBox16.Location = New System.Drawing.Point(6, 7)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(965, 127)
        Me.GroupBox16.TabIndex = 0
        Me.GroupBox16.TabStop = False
        '
        'ChkBoxPurchaseOut
        '
        Me.ChkBoxPurchaseOut.AutoSize = True
        Me.ChkBoxPurchaseOut.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkBoxPurchaseOut.Location = New System.Drawing.Point(597, 107)
        Me.ChkBoxPurchaseOut.Name = "ChkBoxPurchaseOut"
        Me.ChkBoxPurchaseOut.Size = New System.Drawing.Size(122, 17)
        Me.ChkBoxPurchaseOut.TabIndex = 19
        Me.ChkBoxPurchaseOut.Text = "Select/De-Select All"
        Me.ChkBoxPurchaseOut.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(488, 15)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(240, 52)
        Me.Label42.TabIndex = 18
        Me.Label42.Text = "1. Select an account to view the balance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2. Press the 'Show recent payments' butt" & _
            "on" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3. Tick the boxes below for payments to withdraw" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4. Press the 'Withdraw payments' butt" & _
            "on"
        '
        'BtnShowPOPayments
        '
        Me.BtnShowPOPayments.Location = New System.Drawing.Point(329, 15)
        Me.BtnShowPOPayments.Name = "BtnShowPOPayments"
        Me.BtnShowPOPayments.Size = New System.Drawing.Size(135, 23)
        Me.BtnShowPOPayments.TabIndex = 16
        Me.BtnShowPOPayments.Text = "Show recent payments"
        Me.BtnShowPOPayments.UseVisualStyleBackColor = True
        '
        'TxtExpensesOutAccNo
        '
        Me.TxtExpensesOutAccNo.BackColor = System.Drawing.Color.LightCyan
        Me.TxtExpensesOutAccNo.Location = New System.Drawing.Point(107, 79)
        Me.TxtExpensesOutAccNo.Name = "TxtExpensesOutAccNo"
        Me.TxtExpensesOutAccNo.Size = New System.Drawing.Size(159, 20)
        Me.TxtExpensesOutAccNo.TabIndex = 13
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.Window
        Me.Label14.Image = CType(resources.GetObject("Label14.Image"), System.Drawing.Image)
        Me.Label14.Location = New System.Drawing.Point(6, 79)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 20)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Account number:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox17
        '
        Me.GroupBox17.Location = New System.Drawing.Point(298, 7)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(2, 115)
        Me.GroupBox17.TabIndex = 9
        Me.GroupBox17.TabStop = False
        '
        'DTPExpensesOutPayOut
        '
        Me.DTPExpensesOutPayOut.Location = New System.Drawing.Point(107, 12)
        Me.DTPExpensesOutPayOut.Name = "DTPExpensesOutPayOut"
        Me.DTPExpensesOutPayOut.Size = New System.Drawing.Size(159, 20)
        Me.DTPExpensesOutPayOut.TabIndex = 4
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.Window
        Me.Label19.Image = CType(resources.GetObject("Label19.Image"), System.Drawing.Image)
        Me.Label19.Location = New System.Drawing.Point(6, 12)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(104, 20)
        Me.Label19.TabIndex = 5
        Me.Label19.Text = "Withdraw date:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbBoxExpensesOutAccName
        '
        Me.CmbBoxExpensesOutAccName.BackColor = System.Drawing.Color.LightCyan
        Me.CmbBoxExpensesOutAccName.FormattingEnabled = True
        Me.CmbBoxExpensesOutAccName.Location = New System.Drawing.Point(107, 56)
        Me.CmbBoxExpensesOutAccName.Name = "CmbBoxExpensesOutAccName"
        Me.CmbBoxExpensesOutAccName.Size = New System.Drawing.Size(159, 21)
        Me.CmbBoxExpensesOutAccName.TabIndex = 2
        Me.CmbBoxExpensesOutAccName.Text = "Select an account"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.Window
        Me.Label20.Image = CType(resources.GetObject("Label20.Image"), System.Drawing.Image)
        Me.Label20.Location = New System.Drawing.Point(6, 56)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(104, 21)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "Account name:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtExpensesOutBalance
        '
        Me.TxtExpensesOutBalance.BackColor = System.Drawing.Color.LightCyan
        Me.TxtExpensesOutBalance.Location = New System.Drawing.Point(107, 101)
        Me.TxtExpensesOutBalance.Name = "TxtExpensesOutBalance"
        Me.TxtExpensesOutBalance.Size = New System.Drawing.Size(72, 20)
        Me.TxtExpensesOutBalance.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.Window
        Me.Label21.Image = CType(resources.GetObject("Label21.Image"), System.Drawing.Image)
        Me.Label21.Location = New System.Drawing.Point(6, 101)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(104, 20)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Balance:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TCPExtraExpenditure
        '
        Me.TCPExtraExpenditure.BackColor = System.Drawing.SystemColors.Control
        Me.TCPExtraExpenditure.Controls.Add(Me.GroupBox18)
        Me.TCPExtraExpenditure.Location = New System.Drawing.Point(4, 22)
        Me.TCPExtraExpenditure.Name = "TCPExtraExpenditure"
        Me.TCPExtraExpenditure.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPExtraExpenditure.Size = New System.Drawing.Size(985, 667)
        Me.TCPExtraExpenditure.TabIndex = 1
        Me.TCPExtraExpenditure.Text = "Extra Expenses"
        '
        'GroupBox18
        '
        Me.GroupBox18.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox18.Controls.Add(Me.DtgExtraExpenses)
        Me.GroupBox18.Controls.Add(Me.GroupBox19)
        Me.GroupBox18.Controls.Add(Me.GroupBox21)
        Me.GroupBox18.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(977, 664)
        Me.GroupBox18.TabIndex = 1
        Me.GroupBox18.TabStop = False
        '
        'DtgExtraExpenses
        '
        Me.DtgExtraExpenses.AllowUserToResizeRows = False
        Me.DtgExtraExpenses.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgExtraExpenses.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtgExtraExpenses.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DtgExtraExpenses.Location = New System.Drawing.Point(6, 140)
        Me.DtgExtraExpenses.Name = "DtgExtraExpenses"
        Me.DtgExtraExpenses.RowHeadersVisible = False
        Me.DtgExtraExpenses.Size = New System.Drawing.Size(965, 463)
        Me.DtgExtraExpenses.TabIndex = 1
        '
        'GroupBox19
        '
        Me.GroupBox19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox19.Controls.Add(Me.BtnWithdrawExtraPayments)
        Me.GroupBox19.Controls.Add(Me.GroupBox20)
        Me.GroupBox19.Location = New System.Drawing.Point(6, 602)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(965, 56)
        Me.GroupBox19.TabIndex = 2
        Me.GroupBox19.TabStop = False
        '
        'BtnWithdrawExtraPayments
        '
        Me.BtnWithdrawExtraPayments.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnWithdrawExtraPayments.Location = New System.Drawing.Point(694, 21)
        Me.BtnWithdrawExtraPayments.Name = "BtnWithdrawExtraPayments"
        Me.BtnWithdrawExtraPayments.Size = New System.Drawing.Size(110, 23)
        Me.BtnWithdrawExtraPayments.TabIndex = 0
        Me.BtnWithdrawExtraPayments.Text = "Withdraw payments"
        Me.BtnWithdrawExtraPayments.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox20.Controls.Add(Me.TxtExtraExpensesToWithdraw)
        Me.GroupBox20.Controls.Add(Me.Label22)
        Me.GroupBox20.Location = New System.Drawing.Point(809, 7)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(148, 42)
        Me.GroupBox20.TabIndex = 2
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Extra expenses paid"
        '
        'TxtExtraExpensesToWithdraw
        '
        Me.TxtExtraExpensesToWithdraw.BackColor = System.Drawing.Color.LightCyan
        Me.TxtExtraExpensesToWithdraw.Location = New System.Drawing.Point(69, 15)
        Me.TxtExtraExpensesToWithdraw.Name = "TxtExtraExpensesToWithdraw"
        Me.TxtExtraExpensesToWithdraw.ReadOnly = True
        Me.TxtExtraExpensesToWithdraw.Size = New System.Drawing.Size(72, 20)
        Me.TxtExtraExpensesToWithdraw.TabIndex = 1
        Me.TxtExtraExpensesToWithdraw.Text = "0"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.Window
        Me.Label22.Image = CType(resources.GetObject("Label22.Image"), System.Drawing.Image)
        Me.Label22.Location = New System.Drawing.Point(8, 15)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(62, 20)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Total:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox21
        '
        Me.GroupBox21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox21.Controls.Add(Me.Label48)
        Me.GroupBox21.Controls.Add(Me.TxtExtraOutAccNo)
        Me.GroupBox21.Controls.Add(Me.Label23)
        Me.GroupBox21.Controls.Add(Me.DTPExtraOutPayOut)
        Me.GroupBox21.Controls.Add(Me.Label25)
        Me.GroupBox21.Controls.Add(Me.CmbBoxExtraOutAccName)
        Me.GroupBox21.Controls.Add(Me.Label26)
        Me.GroupBox21.Controls.Add(Me.TxtExtraOutBalance)
        Me.GroupBox21.Controls.Add(Me.Label27)
        Me.GroupBox21.Controls.Add(Me.GroupBox22)
        Me.GroupBox21.Location = New System.Drawing.Point(6, 7)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(965, 127)
        Me.GroupBox21.TabIndex = 0
        Me.GroupBox21.TabStop = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(488, 15)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(222, 39)
        Me.Label48.TabIndex = 26
        Me.Label48.Text = "1. Select an account to view the balance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2. Type expenses details in to the t" & _
            "able below" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3. Press the 'Withdraw payments' button"
        '
        'TxtExtraOutAccNo
        '
        Me.TxtExtraOutAccNo.BackColor = System.Drawing.Color.LightCyan
        Me.TxtExtraOutAccNo.Location = New System.Drawing.Point(107, 79)
        Me.TxtExtraOutAccNo.Name = "TxtExtraOutAccNo"
        Me.TxtExtraOutAccNo.Size = New System.Drawing.Size(159, 20)
        Me.TxtExtraOutAccNo.TabIndex = 23
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.Window
        Me.Label23.Image = CType(resources.GetObject("Label23.Image"), System.Drawing.Image)
        Me.Label23.Location = New System.Drawing.Point(6, 79)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(104, 20)
        Me.Label23.TabIndex = 22
        Me.Label23.Text = "Account number:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DTPExtraOutPayOut
        '
        Me.DTPExtraOutPayOut.Location = New System.Drawing.Point(107, 12)
        Me.DTPExtraOutPayOut.Name = "DTPExtraOutPayOut"
        Me.DTPExtraOutPayOut.Size = New System.Drawing.Size(159, 20)
        Me.DTPExtraOutPayOut.TabIndex = 18
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.Window
        Me.Label25.Image = CType(resources.GetObject("Label25.Image"), System.Drawing.Image)
        Me.Label25.Location = New System.Drawing.Point(6, 12)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(104, 20)
        Me.Label25.TabIndex = 19
        Me.Label25.Text = "Withdraw date:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbBoxExtraOutAccName
        '
        Me.CmbBoxExtraOutAccName.BackColor = System.Drawing.Color.LightCyan
        Me.CmbBoxExtraOutAccName.FormattingEnabled = True
        Me.CmbBoxExtraOutAccName.Location = New System.Drawing.Point(107, 56)
        Me.CmbBoxExtraOutAccName.Name = "CmbBoxExtraOutAccName"
        Me.CmbBoxExtraOutAccName.Size = New System.Drawing.Size(159, 21)
        Me.CmbBoxExtraOutAccName.TabIndex = 16
        Me.CmbBoxExtraOutAccName.Text = "Select an account"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.Window
        Me.Label26.Image = CType(resources.GetObject("Label26.Image"), System.Drawing.Image)
        Me.Label26.Location = New System.Drawing.Point(6, 56)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(104, 21)
        Me.Label26.TabIndex = 17
        Me.Label26.Text = "Account name:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtExtraOutBalance
        '
        Me.TxtExtraOutBalance.BackColor = System.Drawing.Color.LightCyan
        Me.TxtExtraOutBalance.Location = New System.Drawing.Point(107, 101)
        Me.TxtExtraOutBalance.Name = "TxtExtraOutBalance"
        Me.TxtExtraOutBalance.Size = New System.Drawing.Size(72, 20)
        Me.TxtExtraOutBalance.TabIndex = 15
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.Window
        Me.Label27.Image = CType(resources.GetObject("Label27.Image"), System.Drawing.Image)
        Me.Label27.Location = New System.Drawing.Point(6, 101)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(104, 20)
        Me.Label27.TabIndex = 14
        Me.Label27.Text = "Balance:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox22
        '
        Me.GroupBox22.Location = New System.Drawing.Point(298, 7)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(2, 115)
        Me.GroupBox22.TabIndex = 9
        Me.GroupBox22.TabStop = False
        '
        'PrnRecExtraIn
        '
        '
        'PrnRecPurchasedEx
        '
        '
        'PrnRecExtraEx
        '
        '
        'PrnFiltExtraInCat
        '
        '
        'PrnFiltExtraExCat
        '
        '
        'PrnVATReturn
        '
        '
        'PrnStatement
        '
        '
        'FrmBookKeeping
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.Controls.Add(Me.TcInExp)
        Me.Name = "FrmBookKeeping"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bookkeeping"
        Me.ToolTip1.SetToolTip(Me, "Manage Your Accounts")
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PicBoxCaE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TcInExp.ResumeLayout(False)
        Me.TCPGenInfo.ResumeLayout(False)
        Me.TcReports.ResumeLayout(False)
        Me.TcpReports.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox23.ResumeLayout(False)
        Me.TcpStatements.ResumeLayout(False)
        Me.TcStatement.ResumeLayout(False)
        Me.TcpStatementInfo.ResumeLayout(False)
        CType(Me.DtgStatement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.GrpBoxFunds.ResumeLayout(False)
        Me.GrpBoxFunds.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.TcpPaymentInfo.ResumeLayout(False)
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        CType(Me.DtgPaymentDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TcpVATReturn.ResumeLayout(False)
        Me.GrpBoxVATReturn.ResumeLayout(False)
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.TCPIncome.ResumeLayout(False)
        Me.TCSalesExtraIn.ResumeLayout(False)
        Me.TCPSalesIncome.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DtgSalesIncome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TCPExtraIncome.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.DtgExtraIncome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TCPExpenditure.ResumeLayout(False)
        Me.TCPOExpenses.ResumeLayout(False)
        Me.TcpPurchasedExpenses.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        CType(Me.DtgPOExpenses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.TCPExtraExpenditure.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        CType(Me.DtgExtraExpenses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class

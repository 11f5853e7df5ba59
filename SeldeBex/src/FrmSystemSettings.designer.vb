Partial Class FrmSystemSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSystemSettings))
        Me.TcSystemSettings1 = New System.Windows.Forms.TabControl()
        Me.TcpBuisDetails = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtAddress4 = New System.Windows.Forms.TextBox()
        Me.TxtEmail = New System.Windows.Forms.TextBox()
        Me.TxtUrl = New System.Windows.Forms.TextBox()
        Me.TxtAddress3 = New System.Windows.Forms.TextBox()
        Me.TxtAddress2 = New System.Windows.Forms.TextBox()
        Me.TxtAddress1 = New System.Windows.Forms.TextBox()
        Me.TxtVATNo = New System.Windows.Forms.TextBox()
        Me.TxtCompNo = New System.Windows.Forms.TextBox()
        Me.TxtFax = New System.Windows.Forms.TextBox()
        Me.TxtTelephone = New System.Windows.Forms.TextBox()
        Me.TxtAddress5 = New System.Windows.Forms.TextBox()
        Me.TxtCompName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LblRegName = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LblTaxName = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblPostZip = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TcpBasicSet = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TcpDocNumbers = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ChkBoxDispInStockItems = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TxtNextQuoteNo = New System.Windows.Forms.TextBox()
        Me.TxtNextInvoiceNo = New System.Windows.Forms.TextBox()
        Me.TxtNextPONo = New System.Windows.Forms.TextBox()
        Me.TxtNextRMANo = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TxtNextFaultNo = New System.Windows.Forms.TextBox()
        Me.TcpOptSettings = New System.Windows.Forms.TabPage()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TxtInvPre = New System.Windows.Forms.TextBox()
        Me.TxtCredDays = New System.Windows.Forms.TextBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.CmbBoxWeight = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.CmbBoxInvText = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TxtCredLim = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.TcSystemSettings2 = New System.Windows.Forms.TabControl()
        Me.TcpSystem = New System.Windows.Forms.TabPage()
        Me.ChkBoxFFT = New System.Windows.Forms.CheckBox()
        Me.TxtPredial = New System.Windows.Forms.TextBox()
        Me.CmbBoxMachineID = New System.Windows.Forms.ComboBox()
        Me.CmbBoxModemPort = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ChkBoxAltGTDColours = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.ChkBoxForm8x6 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxTSPosition = New System.Windows.Forms.CheckBox()
        Me.TcpSMTP = New System.Windows.Forms.TabPage()
        Me.TxtSMTP = New System.Windows.Forms.TextBox()
        Me.TxtSMTPPort = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.ChkBoxSMTPAuth = New System.Windows.Forms.CheckBox()
        Me.GrpBoxSMTPAuth = New System.Windows.Forms.GroupBox()
        Me.CmbBoxEncrypType = New System.Windows.Forms.ComboBox()
        Me.TxtSMTPPassword = New System.Windows.Forms.TextBox()
        Me.TxtSMTPUsername = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TcpEPoS = New System.Windows.Forms.TabPage()
        Me.BntEPoSGuide = New System.Windows.Forms.Button()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.GrpBoxUseEPoS = New System.Windows.Forms.GroupBox()
        Me.ChkBoxUsePoleDisplay = New System.Windows.Forms.CheckBox()
        Me.CmbBoxEPoSPrinter = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.ChkBoxUseCashDrawer = New System.Windows.Forms.CheckBox()
        Me.CmbBoxEPoSPort = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.ChkBoxUseEPoS = New System.Windows.Forms.CheckBox()
        Me.TcpRates = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChkBoxQP = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtTaxName1 = New System.Windows.Forms.TextBox()
        Me.TxtTax1 = New System.Windows.Forms.TextBox()
        Me.TxtTaxName2 = New System.Windows.Forms.TextBox()
        Me.CmbBoxStateProv = New System.Windows.Forms.ComboBox()
        Me.TxtTaxName3 = New System.Windows.Forms.TextBox()
        Me.CmbBoxCountry = New System.Windows.Forms.ComboBox()
        Me.TxtBand3 = New System.Windows.Forms.TextBox()
        Me.TxtBand2 = New System.Windows.Forms.TextBox()
        Me.TxtBand1 = New System.Windows.Forms.TextBox()
        Me.LblStateProv = New System.Windows.Forms.Label()
        Me.TxtTax2 = New System.Windows.Forms.TextBox()
        Me.LblDefault = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.TxtTax3 = New System.Windows.Forms.TextBox()
        Me.LblNameRate3 = New System.Windows.Forms.Label()
        Me.LblNameRate2 = New System.Windows.Forms.Label()
        Me.LblNameRate1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TcpFields = New System.Windows.Forms.TabPage()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.TxtUserTitle7 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TxtUserTitle6 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtUserTitle5 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtUserTitle4 = New System.Windows.Forms.TextBox()
        Me.TxtUserTitle3 = New System.Windows.Forms.TextBox()
        Me.TxtUserTitle2 = New System.Windows.Forms.TextBox()
        Me.TxtUserTitle1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TcpLogo = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.TxtLogoWidth = New System.Windows.Forms.TextBox()
        Me.TxtLogoHeight = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.PicBoxLogo = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.BtnDelLogo = New System.Windows.Forms.Button()
        Me.BtnInsertLogo = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TcSystemSettings1.SuspendLayout()
        Me.TcpBuisDetails.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TcpBasicSet.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TcpDocNumbers.SuspendLayout()
        Me.TcpOptSettings.SuspendLayout()
        Me.TcSystemSettings2.SuspendLayout()
        Me.TcpSystem.SuspendLayout()
        Me.TcpSMTP.SuspendLayout()
        Me.GrpBoxSMTPAuth.SuspendLayout()
        Me.TcpEPoS.SuspendLayout()
        Me.GrpBoxUseEPoS.SuspendLayout()
        Me.TcpRates.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TcpFields.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TcpLogo.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.PicBoxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'TcSystemSettings1
        '
        Me.TcSystemSettings1.Controls.Add(Me.TcpBuisDetails)
        Me.TcSystemSettings1.Controls.Add(Me.TcpBasicSet)
        Me.TcSystemSettings1.Controls.Add(Me.TcpRates)
        Me.TcSystemSettings1.Controls.Add(Me.TcpFields)
        Me.TcSystemSettings1.Controls.Add(Me.TcpLogo)
        Me.TcSystemSettings1.Location = New System.Drawing.Point(5, 4)
        Me.TcSystemSettings1.Name = "TcSystemSettings1"
        Me.TcSystemSettings1.SelectedIndex = 0
        Me.TcSystemSettings1.Size = New System.Drawing.Size(393, 436)
        Me.TcSystemSettings1.TabIndex = 0
        '
        'TcpBuisDetails
        '
        Me.TcpBuisDetails.BackColor = System.Drawing.SystemColors.Control
        Me.TcpBuisDetails.Controls.Add(Me.GroupBox1)
        Me.TcpBuisDetails.Location = New System.Drawing.Point(4, 22)
        Me.TcpBuisDetails.Name = "TcpBuisDetails"
        Me.TcpBuisDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpBuisDetails.Size = New System.Drawing.Size(385, 410)
        Me.TcpBuisDetails.TabIndex = 0
        Me.TcpBuisDetails.Text = "Business Details"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.TxtAddress4)
        Me.GroupBox1.Controls.Add(Me.TxtEmail)
        Me.GroupBox1.Controls.Add(Me.TxtUrl)
        Me.GroupBox1.Controls.Add(Me.TxtAddress3)
        Me.GroupBox1.Controls.Add(Me.TxtAddress2)
        Me.GroupBox1.Controls.Add(Me.TxtAddress1)
        Me.GroupBox1.Controls.Add(Me.TxtVATNo)
        Me.GroupBox1.Controls.Add(Me.TxtCompNo)
        Me.GroupBox1.Controls.Add(Me.TxtFax)
        Me.GroupBox1.Controls.Add(Me.TxtTelephone)
        Me.GroupBox1.Controls.Add(Me.TxtAddress5)
        Me.GroupBox1.Controls.Add(Me.TxtCompName)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.LblRegName)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.LblTaxName)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.LblPostZip)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(367, 399)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'TxtAddress4
        '
        Me.TxtAddress4.Location = New System.Drawing.Point(141, 121)
        Me.TxtAddress4.Name = "TxtAddress4"
        Me.TxtAddress4.Size = New System.Drawing.Size(182, 20)
        Me.TxtAddress4.TabIndex = 4
        '
        'TxtEmail
        '
        Me.TxtEmail.Location = New System.Drawing.Point(141, 203)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(182, 20)
        Me.TxtEmail.TabIndex = 8
        '
        'TxtUrl
        '
        Me.TxtUrl.Location = New System.Drawing.Point(141, 224)
        Me.TxtUrl.Name = "TxtUrl"
        Me.TxtUrl.Size = New System.Drawing.Size(182, 20)
        Me.TxtUrl.TabIndex = 9
        '
        'TxtAddress3
        '
        Me.TxtAddress3.Location = New System.Drawing.Point(141, 102)
        Me.TxtAddress3.Name = "TxtAddress3"
        Me.TxtAddress3.Size = New System.Drawing.Size(182, 20)
        Me.TxtAddress3.TabIndex = 3
        '
        'TxtAddress2
        '
        Me.TxtAddress2.Location = New System.Drawing.Point(141, 83)
        Me.TxtAddress2.Name = "TxtAddress2"
        Me.TxtAddress2.Size = New System.Drawing.Size(182, 20)
        Me.TxtAddress2.TabIndex = 2
        '
        'TxtAddress1
        '
        Me.TxtAddress1.Location = New System.Drawing.Point(141, 64)
        Me.TxtAddress1.Name = "TxtAddress1"
        Me.TxtAddress1.Size = New System.Drawing.Size(182, 20)
        Me.TxtAddress1.TabIndex = 1
        '
        'TxtVATNo
        '
        Me.TxtVATNo.Location = New System.Drawing.Point(141, 337)
        Me.TxtVATNo.Name = "TxtVATNo"
        Me.TxtVATNo.Size = New System.Drawing.Size(100, 20)
        Me.TxtVATNo.TabIndex = 11
        '
        'TxtCompNo
        '
        Me.TxtCompNo.Location = New System.Drawing.Point(141, 316)
        Me.TxtCompNo.Name = "TxtCompNo"
        Me.TxtCompNo.Size = New System.Drawing.Size(100, 20)
        Me.TxtCompNo.TabIndex = 10
        '
        'TxtFax
        '
        Me.TxtFax.Location = New System.Drawing.Point(141, 182)
        Me.TxtFax.Name = "TxtFax"
        Me.TxtFax.Size = New System.Drawing.Size(100, 20)
        Me.TxtFax.TabIndex = 7
        '
        'TxtTelephone
        '
        Me.TxtTelephone.Location = New System.Drawing.Point(141, 161)
        Me.TxtTelephone.Name = "TxtTelephone"
        Me.TxtTelephone.Size = New System.Drawing.Size(100, 20)
        Me.TxtTelephone.TabIndex = 6
        '
        'TxtAddress5
        '
        Me.TxtAddress5.Location = New System.Drawing.Point(141, 140)
        Me.TxtAddress5.Name = "TxtAddress5"
        Me.TxtAddress5.Size = New System.Drawing.Size(61, 20)
        Me.TxtAddress5.TabIndex = 5
        '
        'TxtCompName
        '
        Me.TxtCompName.Location = New System.Drawing.Point(141, 43)
        Me.TxtCompName.Name = "TxtCompName"
        Me.TxtCompName.Size = New System.Drawing.Size(182, 20)
        Me.TxtCompName.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label6.ForeColor = System.Drawing.SystemColors.Window
        Me.Label6.Image = CType(resources.GetObject("Label6.Image"), System.Drawing.Image)
        Me.Label6.Location = New System.Drawing.Point(51, 203)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 20)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Email:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRegName
        '
        Me.LblRegName.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblRegName.ForeColor = System.Drawing.SystemColors.Window
        Me.LblRegName.Image = CType(resources.GetObject("LblRegName.Image"), System.Drawing.Image)
        Me.LblRegName.Location = New System.Drawing.Point(51, 316)
        Me.LblRegName.Name = "LblRegName"
        Me.LblRegName.Size = New System.Drawing.Size(94, 20)
        Me.LblRegName.TabIndex = 40
        Me.LblRegName.Text = ":"
        Me.LblRegName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(8, 281)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(351, 2)
        Me.GroupBox5.TabIndex = 39
        Me.GroupBox5.TabStop = False
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label24.ForeColor = System.Drawing.SystemColors.Window
        Me.Label24.Image = CType(resources.GetObject("Label24.Image"), System.Drawing.Image)
        Me.Label24.Location = New System.Drawing.Point(51, 224)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(94, 20)
        Me.Label24.TabIndex = 38
        Me.Label24.Text = "Web site:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTaxName
        '
        Me.LblTaxName.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblTaxName.ForeColor = System.Drawing.SystemColors.Window
        Me.LblTaxName.Image = CType(resources.GetObject("LblTaxName.Image"), System.Drawing.Image)
        Me.LblTaxName.Location = New System.Drawing.Point(51, 337)
        Me.LblTaxName.Name = "LblTaxName"
        Me.LblTaxName.Size = New System.Drawing.Size(94, 20)
        Me.LblTaxName.TabIndex = 30
        Me.LblTaxName.Text = ":"
        Me.LblTaxName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label5.ForeColor = System.Drawing.SystemColors.Window
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.Location = New System.Drawing.Point(51, 182)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 20)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Fax:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label4.ForeColor = System.Drawing.SystemColors.Window
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.Location = New System.Drawing.Point(51, 161)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 20)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Telephone:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPostZip
        '
        Me.LblPostZip.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblPostZip.ForeColor = System.Drawing.SystemColors.Window
        Me.LblPostZip.Image = CType(resources.GetObject("LblPostZip.Image"), System.Drawing.Image)
        Me.LblPostZip.Location = New System.Drawing.Point(51, 140)
        Me.LblPostZip.Name = "LblPostZip"
        Me.LblPostZip.Size = New System.Drawing.Size(94, 20)
        Me.LblPostZip.TabIndex = 22
        Me.LblPostZip.Text = ":"
        Me.LblPostZip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label2.ForeColor = System.Drawing.SystemColors.Window
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.Location = New System.Drawing.Point(51, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 20)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Address:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label1.ForeColor = System.Drawing.SystemColors.Window
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(51, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 20)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Business name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TcpBasicSet
        '
        Me.TcpBasicSet.BackColor = System.Drawing.SystemColors.Control
        Me.TcpBasicSet.Controls.Add(Me.GroupBox4)
        Me.TcpBasicSet.Location = New System.Drawing.Point(4, 22)
        Me.TcpBasicSet.Name = "TcpBasicSet"
        Me.TcpBasicSet.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpBasicSet.Size = New System.Drawing.Size(385, 410)
        Me.TcpBasicSet.TabIndex = 1
        Me.TcpBasicSet.Text = "Basic Settings"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox4.Controls.Add(Me.TabControl1)
        Me.GroupBox4.Controls.Add(Me.GroupBox16)
        Me.GroupBox4.Controls.Add(Me.TcSystemSettings2)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 2)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(367, 399)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TcpDocNumbers)
        Me.TabControl1.Controls.Add(Me.TcpOptSettings)
        Me.TabControl1.Location = New System.Drawing.Point(5, 10)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(359, 203)
        Me.TabControl1.TabIndex = 75
        '
        'TcpDocNumbers
        '
        Me.TcpDocNumbers.BackColor = System.Drawing.SystemColors.Control
        Me.TcpDocNumbers.Controls.Add(Me.Label8)
        Me.TcpDocNumbers.Controls.Add(Me.Label9)
        Me.TcpDocNumbers.Controls.Add(Me.Label10)
        Me.TcpDocNumbers.Controls.Add(Me.ChkBoxDispInStockItems)
        Me.TcpDocNumbers.Controls.Add(Me.Label28)
        Me.TcpDocNumbers.Controls.Add(Me.TxtNextQuoteNo)
        Me.TcpDocNumbers.Controls.Add(Me.TxtNextInvoiceNo)
        Me.TcpDocNumbers.Controls.Add(Me.TxtNextPONo)
        Me.TcpDocNumbers.Controls.Add(Me.TxtNextRMANo)
        Me.TcpDocNumbers.Controls.Add(Me.Label35)
        Me.TcpDocNumbers.Controls.Add(Me.TxtNextFaultNo)
        Me.TcpDocNumbers.Location = New System.Drawing.Point(4, 22)
        Me.TcpDocNumbers.Name = "TcpDocNumbers"
        Me.TcpDocNumbers.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpDocNumbers.Size = New System.Drawing.Size(351, 177)
        Me.TcpDocNumbers.TabIndex = 0
        Me.TcpDocNumbers.Text = "Document Numbers"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.Window
        Me.Label8.Image = CType(resources.GetObject("Label8.Image"), System.Drawing.Image)
        Me.Label8.Location = New System.Drawing.Point(89, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(113, 20)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Next Quote number:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.Window
        Me.Label9.Image = CType(resources.GetObject("Label9.Image"), System.Drawing.Image)
        Me.Label9.Location = New System.Drawing.Point(89, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(113, 20)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Next Invoice number:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.Window
        Me.Label10.Image = CType(resources.GetObject("Label10.Image"), System.Drawing.Image)
        Me.Label10.Location = New System.Drawing.Point(89, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(113, 20)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Next PO number:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkBoxDispInStockItems
        '
        Me.ChkBoxDispInStockItems.AutoSize = True
        Me.ChkBoxDispInStockItems.Location = New System.Drawing.Point(29, 145)
        Me.ChkBoxDispInStockItems.Name = "ChkBoxDispInStockItems"
        Me.ChkBoxDispInStockItems.Size = New System.Drawing.Size(296, 17)
        Me.ChkBoxDispInStockItems.TabIndex = 16
        Me.ChkBoxDispInStockItems.Text = "Only show items that are in stock in Quotes and Invoices."
        Me.ChkBoxDispInStockItems.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label28.ForeColor = System.Drawing.SystemColors.Window
        Me.Label28.Image = CType(resources.GetObject("Label28.Image"), System.Drawing.Image)
        Me.Label28.Location = New System.Drawing.Point(89, 88)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(113, 20)
        Me.Label28.TabIndex = 24
        Me.Label28.Text = "Next RMA number:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtNextQuoteNo
        '
        Me.TxtNextQuoteNo.Location = New System.Drawing.Point(201, 16)
        Me.TxtNextQuoteNo.MaxLength = 6
        Me.TxtNextQuoteNo.Name = "TxtNextQuoteNo"
        Me.TxtNextQuoteNo.Size = New System.Drawing.Size(60, 20)
        Me.TxtNextQuoteNo.TabIndex = 12
        '
        'TxtNextInvoiceNo
        '
        Me.TxtNextInvoiceNo.Location = New System.Drawing.Point(201, 40)
        Me.TxtNextInvoiceNo.MaxLength = 6
        Me.TxtNextInvoiceNo.Name = "TxtNextInvoiceNo"
        Me.TxtNextInvoiceNo.Size = New System.Drawing.Size(60, 20)
        Me.TxtNextInvoiceNo.TabIndex = 13
        '
        'TxtNextPONo
        '
        Me.TxtNextPONo.Location = New System.Drawing.Point(201, 64)
        Me.TxtNextPONo.MaxLength = 6
        Me.TxtNextPONo.Name = "TxtNextPONo"
        Me.TxtNextPONo.Size = New System.Drawing.Size(60, 20)
        Me.TxtNextPONo.TabIndex = 14
        '
        'TxtNextRMANo
        '
        Me.TxtNextRMANo.Location = New System.Drawing.Point(201, 88)
        Me.TxtNextRMANo.MaxLength = 6
        Me.TxtNextRMANo.Name = "TxtNextRMANo"
        Me.TxtNextRMANo.Size = New System.Drawing.Size(60, 20)
        Me.TxtNextRMANo.TabIndex = 15
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label35.ForeColor = System.Drawing.SystemColors.Window
        Me.Label35.Image = CType(resources.GetObject("Label35.Image"), System.Drawing.Image)
        Me.Label35.Location = New System.Drawing.Point(89, 112)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(113, 20)
        Me.Label35.TabIndex = 26
        Me.Label35.Text = "Next Fault number:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtNextFaultNo
        '
        Me.TxtNextFaultNo.Location = New System.Drawing.Point(201, 112)
        Me.TxtNextFaultNo.MaxLength = 6
        Me.TxtNextFaultNo.Name = "TxtNextFaultNo"
        Me.TxtNextFaultNo.Size = New System.Drawing.Size(60, 20)
        Me.TxtNextFaultNo.TabIndex = 25
        '
        'TcpOptSettings
        '
        Me.TcpOptSettings.BackColor = System.Drawing.SystemColors.Control
        Me.TcpOptSettings.Controls.Add(Me.Label36)
        Me.TcpOptSettings.Controls.Add(Me.TxtInvPre)
        Me.TcpOptSettings.Controls.Add(Me.TxtCredDays)
        Me.TcpOptSettings.Controls.Add(Me.GroupBox12)
        Me.TcpOptSettings.Controls.Add(Me.Label52)
        Me.TcpOptSettings.Controls.Add(Me.CmbBoxWeight)
        Me.TcpOptSettings.Controls.Add(Me.Label27)
        Me.TcpOptSettings.Controls.Add(Me.CmbBoxInvText)
        Me.TcpOptSettings.Controls.Add(Me.GroupBox7)
        Me.TcpOptSettings.Controls.Add(Me.TxtCredLim)
        Me.TcpOptSettings.Controls.Add(Me.Label46)
        Me.TcpOptSettings.Controls.Add(Me.Label53)
        Me.TcpOptSettings.Location = New System.Drawing.Point(4, 22)
        Me.TcpOptSettings.Name = "TcpOptSettings"
        Me.TcpOptSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpOptSettings.Size = New System.Drawing.Size(351, 177)
        Me.TcpOptSettings.TabIndex = 1
        Me.TcpOptSettings.Text = "Optional Settings"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label36.ForeColor = System.Drawing.SystemColors.Window
        Me.Label36.Image = CType(resources.GetObject("Label36.Image"), System.Drawing.Image)
        Me.Label36.Location = New System.Drawing.Point(14, 18)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(189, 20)
        Me.Label36.TabIndex = 27
        Me.Label36.Text = "Invoice number prefix text:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtInvPre
        '
        Me.TxtInvPre.Location = New System.Drawing.Point(203, 18)
        Me.TxtInvPre.MaxLength = 10
        Me.TxtInvPre.Name = "TxtInvPre"
        Me.TxtInvPre.Size = New System.Drawing.Size(60, 20)
        Me.TxtInvPre.TabIndex = 28
        '
        'TxtCredDays
        '
        Me.TxtCredDays.Location = New System.Drawing.Point(203, 97)
        Me.TxtCredDays.Name = "TxtCredDays"
        Me.TxtCredDays.Size = New System.Drawing.Size(30, 20)
        Me.TxtCredDays.TabIndex = 45
        '
        'GroupBox12
        '
        Me.GroupBox12.Location = New System.Drawing.Point(6, 133)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(340, 2)
        Me.GroupBox12.TabIndex = 75
        Me.GroupBox12.TabStop = False
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label52.ForeColor = System.Drawing.SystemColors.Window
        Me.Label52.Image = CType(resources.GetObject("Label52.Image"), System.Drawing.Image)
        Me.Label52.Location = New System.Drawing.Point(14, 145)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(189, 21)
        Me.Label52.TabIndex = 71
        Me.Label52.Text = "Item weights are measured in:"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbBoxWeight
        '
        Me.CmbBoxWeight.BackColor = System.Drawing.SystemColors.Window
        Me.CmbBoxWeight.FormattingEnabled = True
        Me.CmbBoxWeight.Items.AddRange(New Object() {"St (Stones)", "Lbs (Pounds)", "Ozs (Ounces)", "G (Grams)", "Kg (Kilograms)", "Mg (Milligrams)", "_____________", "", "Ml (Millilitres)", "L (Litres)", "Pt (Pints)"})
        Me.CmbBoxWeight.Location = New System.Drawing.Point(203, 145)
        Me.CmbBoxWeight.Name = "CmbBoxWeight"
        Me.CmbBoxWeight.Size = New System.Drawing.Size(108, 21)
        Me.CmbBoxWeight.TabIndex = 70
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label27.ForeColor = System.Drawing.SystemColors.Window
        Me.Label27.Image = My.Resources.Resources.LblBackGround
        Me.Label27.Location = New System.Drawing.Point(14, 73)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(189, 20)
        Me.Label27.TabIndex = 21
        Me.Label27.Text = "Account customer default credit limit:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbBoxInvText
        '
        Me.CmbBoxInvText.BackColor = System.Drawing.SystemColors.Window
        Me.CmbBoxInvText.Location = New System.Drawing.Point(113, 25)
        Me.CmbBoxInvText.Name = "CmbBoxInvText"
        Me.CmbBoxInvText.Size = New System.Drawing.Size(197, 21)
        Me.CmbBoxInvText.TabIndex = 72
        Me.CmbBoxInvText.Text = "Select your saved 'Invoice Text'"
        Me.CmbBoxInvText.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(7, 56)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(340, 2)
        Me.GroupBox7.TabIndex = 12
        Me.GroupBox7.TabStop = False
        '
        'TxtCredLim
        '
        Me.TxtCredLim.Location = New System.Drawing.Point(203, 73)
        Me.TxtCredLim.Name = "TxtCredLim"
        Me.TxtCredLim.Size = New System.Drawing.Size(60, 20)
        Me.TxtCredLim.TabIndex = 20
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label46.ForeColor = System.Drawing.SystemColors.Window
        Me.Label46.Image = My.Resources.Resources.LblBackGround
        Me.Label46.Location = New System.Drawing.Point(14, 97)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(189, 20)
        Me.Label46.TabIndex = 44
        Me.Label46.Text = "Account customer default credit days:"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label53.ForeColor = System.Drawing.SystemColors.Window
        Me.Label53.Image = CType(resources.GetObject("Label53.Image"), System.Drawing.Image)
        Me.Label53.Location = New System.Drawing.Point(14, 25)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(103, 21)
        Me.Label53.TabIndex = 73
        Me.Label53.Text = "Default Invoice text:"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label53.Visible = False
        '
        'GroupBox16
        '
        Me.GroupBox16.Location = New System.Drawing.Point(8, 221)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(351, 2)
        Me.GroupBox16.TabIndex = 43
        Me.GroupBox16.TabStop = False
        '
        'TcSystemSettings2
        '
        Me.TcSystemSettings2.Controls.Add(Me.TcpSystem)
        Me.TcSystemSettings2.Controls.Add(Me.TcpSMTP)
        Me.TcSystemSettings2.Controls.Add(Me.TcpEPoS)
        Me.TcSystemSettings2.Location = New System.Drawing.Point(5, 229)
        Me.TcSystemSettings2.Name = "TcSystemSettings2"
        Me.TcSystemSettings2.SelectedIndex = 0
        Me.TcSystemSettings2.Size = New System.Drawing.Size(359, 167)
        Me.TcSystemSettings2.TabIndex = 41
        '
        'TcpSystem
        '
        Me.TcpSystem.BackColor = System.Drawing.SystemColors.Control
        Me.TcpSystem.Controls.Add(Me.ChkBoxFFT)
        Me.TcpSystem.Controls.Add(Me.TxtPredial)
        Me.TcpSystem.Controls.Add(Me.CmbBoxMachineID)
        Me.TcpSystem.Controls.Add(Me.CmbBoxModemPort)
        Me.TcpSystem.Controls.Add(Me.Label25)
        Me.TcpSystem.Controls.Add(Me.ChkBoxAltGTDColours)
        Me.TcpSystem.Controls.Add(Me.Label26)
        Me.TcpSystem.Controls.Add(Me.Label42)
        Me.TcpSystem.Controls.Add(Me.Label40)
        Me.TcpSystem.Controls.Add(Me.ChkBoxForm8x6)
        Me.TcpSystem.Controls.Add(Me.ChkBoxTSPosition)
        Me.TcpSystem.Location = New System.Drawing.Point(4, 22)
        Me.TcpSystem.Name = "TcpSystem"
        Me.TcpSystem.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpSystem.Size = New System.Drawing.Size(351, 141)
        Me.TcpSystem.TabIndex = 0
        Me.TcpSystem.Text = "This Machine Only"
        '
        'ChkBoxFFT
        '
        Me.ChkBoxFFT.AutoSize = True
        Me.ChkBoxFFT.Location = New System.Drawing.Point(43, 119)
        Me.ChkBoxFFT.Name = "ChkBoxFFT"
        Me.ChkBoxFFT.Size = New System.Drawing.Size(253, 17)
        Me.ChkBoxFFT.TabIndex = 41
        Me.ChkBoxFFT.Text = "Display Free Form Text button Quotes, Invoices."
        Me.ChkBoxFFT.UseVisualStyleBackColor = True
        '
        'TxtPredial
        '
        Me.TxtPredial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPredial.Location = New System.Drawing.Point(255, 33)
        Me.TxtPredial.Name = "TxtPredial"
        Me.TxtPredial.Size = New System.Drawing.Size(47, 20)
        Me.TxtPredial.TabIndex = 39
        '
        'CmbBoxMachineID
        '
        Me.CmbBoxMachineID.FormattingEnabled = True
        Me.CmbBoxMachineID.Location = New System.Drawing.Point(106, 10)
        Me.CmbBoxMachineID.Name = "CmbBoxMachineID"
        Me.CmbBoxMachineID.Size = New System.Drawing.Size(62, 21)
        Me.CmbBoxMachineID.TabIndex = 19
        '
        'CmbBoxModemPort
        '
        Me.CmbBoxModemPort.FormattingEnabled = True
        Me.CmbBoxModemPort.Location = New System.Drawing.Point(106, 33)
        Me.CmbBoxModemPort.Name = "CmbBoxModemPort"
        Me.CmbBoxModemPort.Size = New System.Drawing.Size(62, 21)
        Me.CmbBoxModemPort.TabIndex = 37
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label25.ForeColor = System.Drawing.SystemColors.Window
        Me.Label25.Image = CType(resources.GetObject("Label25.Image"), System.Drawing.Image)
        Me.Label25.Location = New System.Drawing.Point(13, 10)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(95, 21)
        Me.Label25.TabIndex = 19
        Me.Label25.Text = "Unique system ID:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkBoxAltGTDColours
        '
        Me.ChkBoxAltGTDColours.AutoSize = True
        Me.ChkBoxAltGTDColours.Location = New System.Drawing.Point(43, 81)
        Me.ChkBoxAltGTDColours.Name = "ChkBoxAltGTDColours"
        Me.ChkBoxAltGTDColours.Size = New System.Drawing.Size(240, 17)
        Me.ChkBoxAltGTDColours.TabIndex = 31
        Me.ChkBoxAltGTDColours.Text = "Alternate row colours in Quotes, Invoices etc."
        Me.ChkBoxAltGTDColours.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(172, 14)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(170, 13)
        Me.Label26.TabIndex = 20
        Me.Label26.Text = "ID must be unique to this machine."
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label42.ForeColor = System.Drawing.SystemColors.Window
        Me.Label42.Image = My.Resources.Resources.LblBackGround
        Me.Label42.Location = New System.Drawing.Point(174, 33)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(82, 20)
        Me.Label42.TabIndex = 40
        Me.Label42.Text = "Modem pre dial:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label40.ForeColor = System.Drawing.SystemColors.Window
        Me.Label40.Image = CType(resources.GetObject("Label40.Image"), System.Drawing.Image)
        Me.Label40.Location = New System.Drawing.Point(13, 33)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(95, 21)
        Me.Label40.TabIndex = 36
        Me.Label40.Text = "Modem COM Port:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkBoxForm8x6
        '
        Me.ChkBoxForm8x6.AutoSize = True
        Me.ChkBoxForm8x6.Location = New System.Drawing.Point(43, 62)
        Me.ChkBoxForm8x6.Name = "ChkBoxForm8x6"
        Me.ChkBoxForm8x6.Size = New System.Drawing.Size(237, 17)
        Me.ChkBoxForm8x6.TabIndex = 17
        Me.ChkBoxForm8x6.Text = "Run SeldeBex in 800 x 600 screen size."
        Me.ChkBoxForm8x6.UseVisualStyleBackColor = True
        '
        'ChkBoxTSPosition
        '
        Me.ChkBoxTSPosition.AutoSize = True
        Me.ChkBoxTSPosition.Location = New System.Drawing.Point(43, 100)
        Me.ChkBoxTSPosition.Name = "ChkBoxTSPosition"
        Me.ChkBoxTSPosition.Size = New System.Drawing.Size(249, 17)
        Me.ChkBoxTSPosition.TabIndex = 18
        Me.ChkBoxTSPosition.Text = "Place the tool strip on the bottom of the screen."
        Me.ChkBoxTSPosition.UseVisualStyleBackColor = True
        '
        'TcpSMTP
        '
        Me.TcpSMTP.BackColor = System.Drawing.SystemColors.Control
        Me.TcpSMTP.Controls.Add(Me.TxtSMTP)
        Me.TcpSMTP.Controls.Add(Me.TxtSMTPPort)
        Me.TcpSMTP.Controls.Add(Me.Label47)
        Me.TcpSMTP.Controls.Add(Me.ChkBoxSMTPAuth)
        Me.TcpSMTP.Controls.Add(Me.GrpBoxSMTPAuth)
        Me.TcpSMTP.Controls.Add(Me.Label38)
        Me.TcpSMTP.Controls.Add(Me.Label39)
        Me.TcpSMTP.Location = New System.Drawing.Point(4, 22)
        Me.TcpSMTP.Name = "TcpSMTP"
        Me.TcpSMTP.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpSMTP.Size = New System.Drawing.Size(351, 141)
        Me.TcpSMTP.TabIndex = 1
        Me.TcpSMTP.Text = "SMTP Mail Server"
        '
        'TxtSMTP
        '
        Me.TxtSMTP.Location = New System.Drawing.Point(78, 8)
        Me.TxtSMTP.Name = "TxtSMTP"
        Me.TxtSMTP.Size = New System.Drawing.Size(170, 20)
        Me.TxtSMTP.TabIndex = 33
        '
        'TxtSMTPPort
        '
        Me.TxtSMTPPort.Location = New System.Drawing.Point(306, 8)
        Me.TxtSMTPPort.Name = "TxtSMTPPort"
        Me.TxtSMTPPort.Size = New System.Drawing.Size(41, 20)
        Me.TxtSMTPPort.TabIndex = 34
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label47.ForeColor = System.Drawing.SystemColors.Window
        Me.Label47.Image = My.Resources.Resources.LblBackGround
        Me.Label47.Location = New System.Drawing.Point(258, 8)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(49, 20)
        Me.Label47.TabIndex = 38
        Me.Label47.Text = "Port No.:"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkBoxSMTPAuth
        '
        Me.ChkBoxSMTPAuth.AutoSize = True
        Me.ChkBoxSMTPAuth.Location = New System.Drawing.Point(29, 41)
        Me.ChkBoxSMTPAuth.Name = "ChkBoxSMTPAuth"
        Me.ChkBoxSMTPAuth.Size = New System.Drawing.Size(247, 17)
        Me.ChkBoxSMTPAuth.TabIndex = 37
        Me.ChkBoxSMTPAuth.Text = "Outgoing SMTP server requires authentication."
        Me.ChkBoxSMTPAuth.UseVisualStyleBackColor = True
        '
        'GrpBoxSMTPAuth
        '
        Me.GrpBoxSMTPAuth.Controls.Add(Me.CmbBoxEncrypType)
        Me.GrpBoxSMTPAuth.Controls.Add(Me.TxtSMTPPassword)
        Me.GrpBoxSMTPAuth.Controls.Add(Me.TxtSMTPUsername)
        Me.GrpBoxSMTPAuth.Controls.Add(Me.Label45)
        Me.GrpBoxSMTPAuth.Controls.Add(Me.Label44)
        Me.GrpBoxSMTPAuth.Controls.Add(Me.Label43)
        Me.GrpBoxSMTPAuth.Enabled = False
        Me.GrpBoxSMTPAuth.Location = New System.Drawing.Point(5, 68)
        Me.GrpBoxSMTPAuth.Name = "GrpBoxSMTPAuth"
        Me.GrpBoxSMTPAuth.Size = New System.Drawing.Size(341, 68)
        Me.GrpBoxSMTPAuth.TabIndex = 36
        Me.GrpBoxSMTPAuth.TabStop = False
        Me.GrpBoxSMTPAuth.Text = "SMTP Authentication Settings"
        '
        'CmbBoxEncrypType
        '
        Me.CmbBoxEncrypType.FormattingEnabled = True
        Me.CmbBoxEncrypType.Items.AddRange(New Object() {"None", "SSL"})
        Me.CmbBoxEncrypType.Location = New System.Drawing.Point(270, 40)
        Me.CmbBoxEncrypType.Name = "CmbBoxEncrypType"
        Me.CmbBoxEncrypType.Size = New System.Drawing.Size(65, 21)
        Me.CmbBoxEncrypType.TabIndex = 2
        Me.CmbBoxEncrypType.Text = "None"
        '
        'TxtSMTPPassword
        '
        Me.TxtSMTPPassword.Location = New System.Drawing.Point(72, 41)
        Me.TxtSMTPPassword.MaxLength = 40
        Me.TxtSMTPPassword.Name = "TxtSMTPPassword"
        Me.TxtSMTPPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtSMTPPassword.Size = New System.Drawing.Size(192, 20)
        Me.TxtSMTPPassword.TabIndex = 5
        '
        'TxtSMTPUsername
        '
        Me.TxtSMTPUsername.Location = New System.Drawing.Point(72, 18)
        Me.TxtSMTPUsername.MaxLength = 40
        Me.TxtSMTPUsername.Name = "TxtSMTPUsername"
        Me.TxtSMTPUsername.Size = New System.Drawing.Size(192, 20)
        Me.TxtSMTPUsername.TabIndex = 4
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label45.ForeColor = System.Drawing.SystemColors.Window
        Me.Label45.Image = My.Resources.Resources.LblBackGround
        Me.Label45.Location = New System.Drawing.Point(270, 18)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(65, 21)
        Me.Label45.TabIndex = 3
        Me.Label45.Text = "Encryption:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label44.ForeColor = System.Drawing.SystemColors.Window
        Me.Label44.Image = CType(resources.GetObject("Label44.Image"), System.Drawing.Image)
        Me.Label44.Location = New System.Drawing.Point(6, 41)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(82, 20)
        Me.Label44.TabIndex = 1
        Me.Label44.Text = "Password:"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label43.ForeColor = System.Drawing.SystemColors.Window
        Me.Label43.Image = CType(resources.GetObject("Label43.Image"), System.Drawing.Image)
        Me.Label43.Location = New System.Drawing.Point(6, 18)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(82, 20)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "User name:"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label38.ForeColor = System.Drawing.SystemColors.Window
        Me.Label38.Image = CType(resources.GetObject("Label38.Image"), System.Drawing.Image)
        Me.Label38.Location = New System.Drawing.Point(5, 8)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(76, 20)
        Me.Label38.TabIndex = 32
        Me.Label38.Text = "SMTP server:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(247, 11)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(12, 13)
        Me.Label39.TabIndex = 35
        Me.Label39.Text = "/"
        '
        'TcpEPoS
        '
        Me.TcpEPoS.BackColor = System.Drawing.SystemColors.Control
        Me.TcpEPoS.Controls.Add(Me.BntEPoSGuide)
        Me.TcpEPoS.Controls.Add(Me.Label51)
        Me.TcpEPoS.Controls.Add(Me.Label50)
        Me.TcpEPoS.Controls.Add(Me.GrpBoxUseEPoS)
        Me.TcpEPoS.Controls.Add(Me.ChkBoxUseEPoS)
        Me.TcpEPoS.Location = New System.Drawing.Point(4, 22)
        Me.TcpEPoS.Name = "TcpEPoS"
        Me.TcpEPoS.Size = New System.Drawing.Size(351, 141)
        Me.TcpEPoS.TabIndex = 2
        Me.TcpEPoS.Text = "EPoS Settings"
        '
        'BntEPoSGuide
        '
        Me.BntEPoSGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BntEPoSGuide.Location = New System.Drawing.Point(257, 44)
        Me.BntEPoSGuide.Name = "BntEPoSGuide"
        Me.BntEPoSGuide.Size = New System.Drawing.Size(77, 21)
        Me.BntEPoSGuide.TabIndex = 48
        Me.BntEPoSGuide.Text = "EPoS Guide"
        Me.BntEPoSGuide.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(3, 6)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(187, 13)
        Me.Label51.TabIndex = 47
        Me.Label51.Text = "Complete one serial/com port solution:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(4, 24)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(254, 13)
        Me.Label50.TabIndex = 46
        Me.Label50.Text = "Your EPoS hardware must be ESC/POS compatible."
        '
        'GrpBoxUseEPoS
        '
        Me.GrpBoxUseEPoS.Controls.Add(Me.ChkBoxUsePoleDisplay)
        Me.GrpBoxUseEPoS.Controls.Add(Me.CmbBoxEPoSPrinter)
        Me.GrpBoxUseEPoS.Controls.Add(Me.Label49)
        Me.GrpBoxUseEPoS.Controls.Add(Me.ChkBoxUseCashDrawer)
        Me.GrpBoxUseEPoS.Controls.Add(Me.CmbBoxEPoSPort)
        Me.GrpBoxUseEPoS.Controls.Add(Me.Label48)
        Me.GrpBoxUseEPoS.Location = New System.Drawing.Point(5, 68)
        Me.GrpBoxUseEPoS.Name = "GrpBoxUseEPoS"
        Me.GrpBoxUseEPoS.Size = New System.Drawing.Size(341, 68)
        Me.GrpBoxUseEPoS.TabIndex = 45
        Me.GrpBoxUseEPoS.TabStop = False
        Me.GrpBoxUseEPoS.Text = "EPoS settings"
        '
        'ChkBoxUsePoleDisplay
        '
        Me.ChkBoxUsePoleDisplay.Location = New System.Drawing.Point(255, 20)
        Me.ChkBoxUsePoleDisplay.Name = "ChkBoxUsePoleDisplay"
        Me.ChkBoxUsePoleDisplay.Size = New System.Drawing.Size(85, 17)
        Me.ChkBoxUsePoleDisplay.TabIndex = 44
        Me.ChkBoxUsePoleDisplay.Text = "Pole display."
        Me.ChkBoxUsePoleDisplay.UseVisualStyleBackColor = True
        '
        'CmbBoxEPoSPrinter
        '
        Me.CmbBoxEPoSPrinter.FormattingEnabled = True
        Me.CmbBoxEPoSPrinter.Location = New System.Drawing.Point(98, 41)
        Me.CmbBoxEPoSPrinter.Name = "CmbBoxEPoSPrinter"
        Me.CmbBoxEPoSPrinter.Size = New System.Drawing.Size(237, 21)
        Me.CmbBoxEPoSPrinter.TabIndex = 47
        Me.CmbBoxEPoSPrinter.Visible = False
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label49.ForeColor = System.Drawing.SystemColors.Window
        Me.Label49.Image = CType(resources.GetObject("Label49.Image"), System.Drawing.Image)
        Me.Label49.Location = New System.Drawing.Point(6, 41)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(95, 21)
        Me.Label49.TabIndex = 46
        Me.Label49.Text = "EPoS Printer:"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label49.Visible = False
        '
        'ChkBoxUseCashDrawer
        '
        Me.ChkBoxUseCashDrawer.Location = New System.Drawing.Point(169, 20)
        Me.ChkBoxUseCashDrawer.Name = "ChkBoxUseCashDrawer"
        Me.ChkBoxUseCashDrawer.Size = New System.Drawing.Size(88, 17)
        Me.ChkBoxUseCashDrawer.TabIndex = 45
        Me.ChkBoxUseCashDrawer.Text = "Cash drawer."
        Me.ChkBoxUseCashDrawer.UseVisualStyleBackColor = True
        '
        'CmbBoxEPoSPort
        '
        Me.CmbBoxEPoSPort.FormattingEnabled = True
        Me.CmbBoxEPoSPort.Location = New System.Drawing.Point(98, 18)
        Me.CmbBoxEPoSPort.Name = "CmbBoxEPoSPort"
        Me.CmbBoxEPoSPort.Size = New System.Drawing.Size(65, 21)
        Me.CmbBoxEPoSPort.TabIndex = 42
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label48.ForeColor = System.Drawing.SystemColors.Window
        Me.Label48.Image = CType(resources.GetObject("Label48.Image"), System.Drawing.Image)
        Me.Label48.Location = New System.Drawing.Point(6, 18)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(95, 21)
        Me.Label48.TabIndex = 41
        Me.Label48.Text = "EPoS COM Port:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkBoxUseEPoS
        '
        Me.ChkBoxUseEPoS.AutoSize = True
        Me.ChkBoxUseEPoS.Location = New System.Drawing.Point(29, 46)
        Me.ChkBoxUseEPoS.Name = "ChkBoxUseEPoS"
        Me.ChkBoxUseEPoS.Size = New System.Drawing.Size(218, 17)
        Me.ChkBoxUseEPoS.TabIndex = 44
        Me.ChkBoxUseEPoS.Text = "Use EPoS Hardware (This machine only)"
        Me.ChkBoxUseEPoS.UseVisualStyleBackColor = True
        '
        'TcpRates
        '
        Me.TcpRates.BackColor = System.Drawing.SystemColors.Control
        Me.TcpRates.Controls.Add(Me.GroupBox2)
        Me.TcpRates.Location = New System.Drawing.Point(4, 22)
        Me.TcpRates.Name = "TcpRates"
        Me.TcpRates.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpRates.Size = New System.Drawing.Size(385, 410)
        Me.TcpRates.TabIndex = 2
        Me.TcpRates.Text = "Currency/Tax"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.ChkBoxQP)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TxtTaxName1)
        Me.GroupBox2.Controls.Add(Me.TxtTax1)
        Me.GroupBox2.Controls.Add(Me.TxtTaxName2)
        Me.GroupBox2.Controls.Add(Me.CmbBoxStateProv)
        Me.GroupBox2.Controls.Add(Me.TxtTaxName3)
        Me.GroupBox2.Controls.Add(Me.CmbBoxCountry)
        Me.GroupBox2.Controls.Add(Me.TxtBand3)
        Me.GroupBox2.Controls.Add(Me.TxtBand2)
        Me.GroupBox2.Controls.Add(Me.TxtBand1)
        Me.GroupBox2.Controls.Add(Me.LblStateProv)
        Me.GroupBox2.Controls.Add(Me.TxtTax2)
        Me.GroupBox2.Controls.Add(Me.LblDefault)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.GroupBox9)
        Me.GroupBox2.Controls.Add(Me.TxtTax3)
        Me.GroupBox2.Controls.Add(Me.LblNameRate3)
        Me.GroupBox2.Controls.Add(Me.LblNameRate2)
        Me.GroupBox2.Controls.Add(Me.LblNameRate1)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(367, 399)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'ChkBoxQP
        '
        Me.ChkBoxQP.Location = New System.Drawing.Point(277, 213)
        Me.ChkBoxQP.Name = "ChkBoxQP"
        Me.ChkBoxQP.Size = New System.Drawing.Size(68, 24)
        Me.ChkBoxQP.TabIndex = 42
        Me.ChkBoxQP.Text = "Qué/PEI"
        Me.ChkBoxQP.UseVisualStyleBackColor = True
        Me.ChkBoxQP.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(221, 298)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "Default"
        '
        'TxtTaxName1
        '
        Me.TxtTaxName1.Location = New System.Drawing.Point(158, 157)
        Me.TxtTaxName1.Name = "TxtTaxName1"
        Me.TxtTaxName1.Size = New System.Drawing.Size(60, 20)
        Me.TxtTaxName1.TabIndex = 26
        '
        'TxtTax1
        '
        Me.TxtTax1.Location = New System.Drawing.Point(224, 157)
        Me.TxtTax1.Name = "TxtTax1"
        Me.TxtTax1.Size = New System.Drawing.Size(45, 20)
        Me.TxtTax1.TabIndex = 27
        '
        'TxtTaxName2
        '
        Me.TxtTaxName2.Location = New System.Drawing.Point(158, 186)
        Me.TxtTaxName2.Name = "TxtTaxName2"
        Me.TxtTaxName2.Size = New System.Drawing.Size(60, 20)
        Me.TxtTaxName2.TabIndex = 28
        '
        'CmbBoxStateProv
        '
        Me.CmbBoxStateProv.FormattingEnabled = True
        Me.CmbBoxStateProv.Location = New System.Drawing.Point(158, 66)
        Me.CmbBoxStateProv.Name = "CmbBoxStateProv"
        Me.CmbBoxStateProv.Size = New System.Drawing.Size(162, 21)
        Me.CmbBoxStateProv.TabIndex = 22
        Me.CmbBoxStateProv.Visible = False
        '
        'TxtTaxName3
        '
        Me.TxtTaxName3.Location = New System.Drawing.Point(158, 214)
        Me.TxtTaxName3.Name = "TxtTaxName3"
        Me.TxtTaxName3.Size = New System.Drawing.Size(60, 20)
        Me.TxtTaxName3.TabIndex = 30
        '
        'CmbBoxCountry
        '
        Me.CmbBoxCountry.FormattingEnabled = True
        Me.CmbBoxCountry.Items.AddRange(New Object() {"Australian ($)", "* Canadian ($) *", "Europe (€)", "Irish (€)", "New Zealand ($)", "South African (R)", "United Kingdom (£)", "United States ($)"})
        Me.CmbBoxCountry.Location = New System.Drawing.Point(158, 39)
        Me.CmbBoxCountry.Name = "CmbBoxCountry"
        Me.CmbBoxCountry.Size = New System.Drawing.Size(162, 21)
        Me.CmbBoxCountry.TabIndex = 21
        Me.CmbBoxCountry.Text = "Select your currency"
        '
        'TxtBand3
        '
        Me.TxtBand3.Location = New System.Drawing.Point(158, 347)
        Me.TxtBand3.MaxLength = 12
        Me.TxtBand3.Name = "TxtBand3"
        Me.TxtBand3.Size = New System.Drawing.Size(60, 20)
        Me.TxtBand3.TabIndex = 25
        '
        'TxtBand2
        '
        Me.TxtBand2.Location = New System.Drawing.Point(158, 320)
        Me.TxtBand2.MaxLength = 12
        Me.TxtBand2.Name = "TxtBand2"
        Me.TxtBand2.Size = New System.Drawing.Size(60, 20)
        Me.TxtBand2.TabIndex = 24
        '
        'TxtBand1
        '
        Me.TxtBand1.Location = New System.Drawing.Point(158, 294)
        Me.TxtBand1.MaxLength = 12
        Me.TxtBand1.Name = "TxtBand1"
        Me.TxtBand1.Size = New System.Drawing.Size(60, 20)
        Me.TxtBand1.TabIndex = 23
        '
        'LblStateProv
        '
        Me.LblStateProv.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblStateProv.ForeColor = System.Drawing.SystemColors.Window
        Me.LblStateProv.Image = CType(resources.GetObject("LblStateProv.Image"), System.Drawing.Image)
        Me.LblStateProv.Location = New System.Drawing.Point(59, 66)
        Me.LblStateProv.Name = "LblStateProv"
        Me.LblStateProv.Size = New System.Drawing.Size(102, 21)
        Me.LblStateProv.TabIndex = 40
        Me.LblStateProv.Text = ":"
        Me.LblStateProv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblStateProv.Visible = False
        '
        'TxtTax2
        '
        Me.TxtTax2.Location = New System.Drawing.Point(224, 186)
        Me.TxtTax2.Name = "TxtTax2"
        Me.TxtTax2.Size = New System.Drawing.Size(45, 20)
        Me.TxtTax2.TabIndex = 29
        '
        'LblDefault
        '
        Me.LblDefault.AutoSize = True
        Me.LblDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDefault.Location = New System.Drawing.Point(272, 160)
        Me.LblDefault.Name = "LblDefault"
        Me.LblDefault.Size = New System.Drawing.Size(48, 13)
        Me.LblDefault.TabIndex = 37
        Me.LblDefault.Text = "Default"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label31.ForeColor = System.Drawing.SystemColors.Window
        Me.Label31.Image = CType(resources.GetObject("Label31.Image"), System.Drawing.Image)
        Me.Label31.Location = New System.Drawing.Point(158, 138)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(60, 20)
        Me.Label31.TabIndex = 33
        Me.Label31.Text = "Tax Name:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label30.ForeColor = System.Drawing.SystemColors.Window
        Me.Label30.Image = CType(resources.GetObject("Label30.Image"), System.Drawing.Image)
        Me.Label30.Location = New System.Drawing.Point(224, 138)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(45, 20)
        Me.Label30.TabIndex = 32
        Me.Label30.Text = "Rate: %"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.Window
        Me.Label29.Image = CType(resources.GetObject("Label29.Image"), System.Drawing.Image)
        Me.Label29.Location = New System.Drawing.Point(59, 39)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(102, 21)
        Me.Label29.TabIndex = 28
        Me.Label29.Text = "Your currency:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox9
        '
        Me.GroupBox9.Location = New System.Drawing.Point(8, 113)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(351, 2)
        Me.GroupBox9.TabIndex = 27
        Me.GroupBox9.TabStop = False
        '
        'TxtTax3
        '
        Me.TxtTax3.Location = New System.Drawing.Point(224, 214)
        Me.TxtTax3.Name = "TxtTax3"
        Me.TxtTax3.Size = New System.Drawing.Size(45, 20)
        Me.TxtTax3.TabIndex = 31
        '
        'LblNameRate3
        '
        Me.LblNameRate3.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblNameRate3.ForeColor = System.Drawing.SystemColors.Window
        Me.LblNameRate3.Image = CType(resources.GetObject("LblNameRate3.Image"), System.Drawing.Image)
        Me.LblNameRate3.Location = New System.Drawing.Point(59, 214)
        Me.LblNameRate3.Name = "LblNameRate3"
        Me.LblNameRate3.Size = New System.Drawing.Size(102, 20)
        Me.LblNameRate3.TabIndex = 22
        Me.LblNameRate3.Text = ":"
        Me.LblNameRate3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblNameRate2
        '
        Me.LblNameRate2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblNameRate2.ForeColor = System.Drawing.SystemColors.Window
        Me.LblNameRate2.Image = CType(resources.GetObject("LblNameRate2.Image"), System.Drawing.Image)
        Me.LblNameRate2.Location = New System.Drawing.Point(59, 186)
        Me.LblNameRate2.Name = "LblNameRate2"
        Me.LblNameRate2.Size = New System.Drawing.Size(102, 20)
        Me.LblNameRate2.TabIndex = 21
        Me.LblNameRate2.Text = ":"
        Me.LblNameRate2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblNameRate1
        '
        Me.LblNameRate1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblNameRate1.ForeColor = System.Drawing.SystemColors.Window
        Me.LblNameRate1.Image = CType(resources.GetObject("LblNameRate1.Image"), System.Drawing.Image)
        Me.LblNameRate1.Location = New System.Drawing.Point(59, 157)
        Me.LblNameRate1.Name = "LblNameRate1"
        Me.LblNameRate1.Size = New System.Drawing.Size(102, 20)
        Me.LblNameRate1.TabIndex = 20
        Me.LblNameRate1.Text = ":"
        Me.LblNameRate1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(8, 265)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(351, 2)
        Me.GroupBox3.TabIndex = 19
        Me.GroupBox3.TabStop = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label13.ForeColor = System.Drawing.SystemColors.Window
        Me.Label13.Image = CType(resources.GetObject("Label13.Image"), System.Drawing.Image)
        Me.Label13.Location = New System.Drawing.Point(59, 347)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(102, 20)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "Sell rate name 3:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label12.ForeColor = System.Drawing.SystemColors.Window
        Me.Label12.Image = CType(resources.GetObject("Label12.Image"), System.Drawing.Image)
        Me.Label12.Location = New System.Drawing.Point(59, 320)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(102, 20)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "Sell rate name 2:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label11.ForeColor = System.Drawing.SystemColors.Window
        Me.Label11.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.Label11.Location = New System.Drawing.Point(59, 294)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(102, 20)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Sell rate name 1:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TcpFields
        '
        Me.TcpFields.BackColor = System.Drawing.SystemColors.Control
        Me.TcpFields.Controls.Add(Me.GroupBox11)
        Me.TcpFields.Location = New System.Drawing.Point(4, 22)
        Me.TcpFields.Name = "TcpFields"
        Me.TcpFields.Size = New System.Drawing.Size(385, 410)
        Me.TcpFields.TabIndex = 4
        Me.TcpFields.Text = "User Fields"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.TxtUserTitle7)
        Me.GroupBox11.Controls.Add(Me.Label55)
        Me.GroupBox11.Controls.Add(Me.GroupBox14)
        Me.GroupBox11.Controls.Add(Me.Label34)
        Me.GroupBox11.Controls.Add(Me.TxtUserTitle6)
        Me.GroupBox11.Controls.Add(Me.Label33)
        Me.GroupBox11.Controls.Add(Me.TxtUserTitle5)
        Me.GroupBox11.Controls.Add(Me.Label32)
        Me.GroupBox11.Controls.Add(Me.Label19)
        Me.GroupBox11.Controls.Add(Me.TxtUserTitle4)
        Me.GroupBox11.Controls.Add(Me.TxtUserTitle3)
        Me.GroupBox11.Controls.Add(Me.TxtUserTitle2)
        Me.GroupBox11.Controls.Add(Me.TxtUserTitle1)
        Me.GroupBox11.Controls.Add(Me.Label7)
        Me.GroupBox11.Controls.Add(Me.Label14)
        Me.GroupBox11.Controls.Add(Me.Label15)
        Me.GroupBox11.Controls.Add(Me.Label16)
        Me.GroupBox11.Location = New System.Drawing.Point(9, 2)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(367, 399)
        Me.GroupBox11.TabIndex = 0
        Me.GroupBox11.TabStop = False
        '
        'TxtUserTitle7
        '
        Me.TxtUserTitle7.Location = New System.Drawing.Point(177, 101)
        Me.TxtUserTitle7.MaxLength = 18
        Me.TxtUserTitle7.Name = "TxtUserTitle7"
        Me.TxtUserTitle7.Size = New System.Drawing.Size(142, 20)
        Me.TxtUserTitle7.TabIndex = 42
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label55.ForeColor = System.Drawing.SystemColors.Window
        Me.Label55.Image = CType(resources.GetObject("Label55.Image"), System.Drawing.Image)
        Me.Label55.Location = New System.Drawing.Point(43, 101)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(139, 20)
        Me.Label55.TabIndex = 41
        Me.Label55.Text = "First check box name:"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox14
        '
        Me.GroupBox14.Location = New System.Drawing.Point(8, 153)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(351, 2)
        Me.GroupBox14.TabIndex = 40
        Me.GroupBox14.TabStop = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(64, 38)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(247, 26)
        Me.Label34.TabIndex = 39
        Me.Label34.Text = "Set the 'Extra user definable field' name in contacts" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                           under '" & _
    "Main Details'"
        '
        'TxtUserTitle6
        '
        Me.TxtUserTitle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUserTitle6.Location = New System.Drawing.Point(177, 335)
        Me.TxtUserTitle6.MaxLength = 30
        Me.TxtUserTitle6.Name = "TxtUserTitle6"
        Me.TxtUserTitle6.Size = New System.Drawing.Size(142, 20)
        Me.TxtUserTitle6.TabIndex = 37
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label33.ForeColor = System.Drawing.SystemColors.Window
        Me.Label33.Image = CType(resources.GetObject("Label33.Image"), System.Drawing.Image)
        Me.Label33.Location = New System.Drawing.Point(43, 335)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(139, 20)
        Me.Label33.TabIndex = 38
        Me.Label33.Text = "Sixth text box name:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtUserTitle5
        '
        Me.TxtUserTitle5.Location = New System.Drawing.Point(177, 306)
        Me.TxtUserTitle5.MaxLength = 18
        Me.TxtUserTitle5.Name = "TxtUserTitle5"
        Me.TxtUserTitle5.Size = New System.Drawing.Size(142, 20)
        Me.TxtUserTitle5.TabIndex = 34
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label32.ForeColor = System.Drawing.SystemColors.Window
        Me.Label32.Image = CType(resources.GetObject("Label32.Image"), System.Drawing.Image)
        Me.Label32.Location = New System.Drawing.Point(43, 306)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(139, 20)
        Me.Label32.TabIndex = 35
        Me.Label32.Text = "Fifth text box name:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(55, 184)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(266, 26)
        Me.Label19.TabIndex = 33
        Me.Label19.Text = "Set the 6 'Extra user definable fields' names in contacts" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                     " & _
    "       under 'Delivery / Extra'"
        '
        'TxtUserTitle4
        '
        Me.TxtUserTitle4.Location = New System.Drawing.Point(177, 277)
        Me.TxtUserTitle4.MaxLength = 18
        Me.TxtUserTitle4.Name = "TxtUserTitle4"
        Me.TxtUserTitle4.Size = New System.Drawing.Size(142, 20)
        Me.TxtUserTitle4.TabIndex = 31
        '
        'TxtUserTitle3
        '
        Me.TxtUserTitle3.Location = New System.Drawing.Point(177, 248)
        Me.TxtUserTitle3.MaxLength = 18
        Me.TxtUserTitle3.Name = "TxtUserTitle3"
        Me.TxtUserTitle3.Size = New System.Drawing.Size(142, 20)
        Me.TxtUserTitle3.TabIndex = 30
        '
        'TxtUserTitle2
        '
        Me.TxtUserTitle2.Location = New System.Drawing.Point(177, 219)
        Me.TxtUserTitle2.MaxLength = 18
        Me.TxtUserTitle2.Name = "TxtUserTitle2"
        Me.TxtUserTitle2.Size = New System.Drawing.Size(142, 20)
        Me.TxtUserTitle2.TabIndex = 29
        '
        'TxtUserTitle1
        '
        Me.TxtUserTitle1.Location = New System.Drawing.Point(177, 73)
        Me.TxtUserTitle1.MaxLength = 18
        Me.TxtUserTitle1.Name = "TxtUserTitle1"
        Me.TxtUserTitle1.Size = New System.Drawing.Size(142, 20)
        Me.TxtUserTitle1.TabIndex = 28
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label7.ForeColor = System.Drawing.SystemColors.Window
        Me.Label7.Image = CType(resources.GetObject("Label7.Image"), System.Drawing.Image)
        Me.Label7.Location = New System.Drawing.Point(43, 277)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(139, 20)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "Forth text box name:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.Window
        Me.Label14.Image = CType(resources.GetObject("Label14.Image"), System.Drawing.Image)
        Me.Label14.Location = New System.Drawing.Point(43, 248)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(139, 20)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Third text box name:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.Window
        Me.Label15.Image = CType(resources.GetObject("Label15.Image"), System.Drawing.Image)
        Me.Label15.Location = New System.Drawing.Point(43, 219)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(139, 20)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "Second text box name:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.Window
        Me.Label16.Image = CType(resources.GetObject("Label16.Image"), System.Drawing.Image)
        Me.Label16.Location = New System.Drawing.Point(43, 73)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(139, 20)
        Me.Label16.TabIndex = 25
        Me.Label16.Text = "First text box name:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TcpLogo
        '
        Me.TcpLogo.BackColor = System.Drawing.SystemColors.Control
        Me.TcpLogo.Controls.Add(Me.GroupBox8)
        Me.TcpLogo.Location = New System.Drawing.Point(4, 22)
        Me.TcpLogo.Name = "TcpLogo"
        Me.TcpLogo.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpLogo.Size = New System.Drawing.Size(385, 410)
        Me.TcpLogo.TabIndex = 3
        Me.TcpLogo.Text = "Logo"
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox8.Controls.Add(Me.GroupBox10)
        Me.GroupBox8.Controls.Add(Me.PicBoxLogo)
        Me.GroupBox8.Controls.Add(Me.Label18)
        Me.GroupBox8.Controls.Add(Me.BtnDelLogo)
        Me.GroupBox8.Controls.Add(Me.BtnInsertLogo)
        Me.GroupBox8.Location = New System.Drawing.Point(9, 2)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(367, 399)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.TxtLogoWidth)
        Me.GroupBox10.Controls.Add(Me.TxtLogoHeight)
        Me.GroupBox10.Controls.Add(Me.Label20)
        Me.GroupBox10.Controls.Add(Me.Label21)
        Me.GroupBox10.Controls.Add(Me.Label17)
        Me.GroupBox10.Controls.Add(Me.Label22)
        Me.GroupBox10.Controls.Add(Me.Label23)
        Me.GroupBox10.Location = New System.Drawing.Point(61, 260)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(251, 50)
        Me.GroupBox10.TabIndex = 34
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Below you can adjust the logo size to your liking"
        '
        'TxtLogoWidth
        '
        Me.TxtLogoWidth.Location = New System.Drawing.Point(47, 20)
        Me.TxtLogoWidth.Name = "TxtLogoWidth"
        Me.TxtLogoWidth.Size = New System.Drawing.Size(36, 20)
        Me.TxtLogoWidth.TabIndex = 32
        '
        'TxtLogoHeight
        '
        Me.TxtLogoHeight.Location = New System.Drawing.Point(171, 20)
        Me.TxtLogoHeight.Name = "TxtLogoHeight"
        Me.TxtLogoHeight.Size = New System.Drawing.Size(36, 20)
        Me.TxtLogoHeight.TabIndex = 33
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.Window
        Me.Label20.Image = My.Resources.Resources.LblBackGround
        Me.Label20.Location = New System.Drawing.Point(19, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(28, 20)
        Me.Label20.TabIndex = 5
        Me.Label20.Text = "W="
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.Window
        Me.Label21.Image = My.Resources.Resources.LblBackGround
        Me.Label21.Location = New System.Drawing.Point(143, 20)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(28, 20)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "H ="
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(121, 23)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(13, 13)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "x"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(82, 23)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(34, 13)
        Me.Label22.TabIndex = 9
        Me.Label22.Text = "Pixels"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(206, 23)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(34, 13)
        Me.Label23.TabIndex = 10
        Me.Label23.Text = "Pixels"
        '
        'PicBoxLogo
        '
        Me.PicBoxLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBoxLogo.Location = New System.Drawing.Point(6, 12)
        Me.PicBoxLogo.Name = "PicBoxLogo"
        Me.PicBoxLogo.Size = New System.Drawing.Size(355, 155)
        Me.PicBoxLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoxLogo.TabIndex = 3
        Me.PicBoxLogo.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(73, 333)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(225, 13)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Please make sure that your logo size is correct"
        '
        'BtnDelLogo
        '
        Me.BtnDelLogo.Location = New System.Drawing.Point(196, 206)
        Me.BtnDelLogo.Name = "BtnDelLogo"
        Me.BtnDelLogo.Size = New System.Drawing.Size(75, 23)
        Me.BtnDelLogo.TabIndex = 1
        Me.BtnDelLogo.Text = "Delete logo"
        Me.BtnDelLogo.UseVisualStyleBackColor = True
        '
        'BtnInsertLogo
        '
        Me.BtnInsertLogo.Location = New System.Drawing.Point(99, 206)
        Me.BtnInsertLogo.Name = "BtnInsertLogo"
        Me.BtnInsertLogo.Size = New System.Drawing.Size(75, 23)
        Me.BtnInsertLogo.TabIndex = 0
        Me.BtnInsertLogo.Text = "Insert logo"
        Me.BtnInsertLogo.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.BtnSave)
        Me.GroupBox6.Location = New System.Drawing.Point(9, 441)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(385, 38)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(155, 11)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 23)
        Me.BtnSave.TabIndex = 34
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FrmSystemSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(403, 488)
        Me.Controls.Add(Me.TcSystemSettings1)
        Me.Controls.Add(Me.GroupBox6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmSystemSettings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Main System Settings"
        Me.TcSystemSettings1.ResumeLayout(False)
        Me.TcpBuisDetails.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TcpBasicSet.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TcpDocNumbers.ResumeLayout(False)
        Me.TcpDocNumbers.PerformLayout()
        Me.TcpOptSettings.ResumeLayout(False)
        Me.TcpOptSettings.PerformLayout()
        Me.TcSystemSettings2.ResumeLayout(False)
        Me.TcpSystem.ResumeLayout(False)
        Me.TcpSystem.PerformLayout()
        Me.TcpSMTP.ResumeLayout(False)
        Me.TcpSMTP.PerformLayout()
        Me.GrpBoxSMTPAuth.ResumeLayout(False)
        Me.GrpBoxSMTPAuth.PerformLayout()
        Me.TcpEPoS.ResumeLayout(False)
        Me.TcpEPoS.PerformLayout()
        Me.GrpBoxUseEPoS.ResumeLayout(False)
        Me.TcpRates.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TcpFields.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TcpLogo.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.PicBoxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

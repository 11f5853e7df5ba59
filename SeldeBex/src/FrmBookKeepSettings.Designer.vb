<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBookKeepSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmBookKeepSettings))
        Me.TcpBoolKeepingSettings = New System.Windows.Forms.TabControl()
        Me.TcpInformation = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnSaveInfo = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.PnlVATRegInfo = New System.Windows.Forms.Panel()
        Me.CmbBoxCAS = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmbBoxVATFrequency = New System.Windows.Forms.ComboBox()
        Me.CmbBoxVATMonthEnd = New System.Windows.Forms.ComboBox()
        Me.LblVATMonthEnd = New System.Windows.Forms.Label()
        Me.LblVATFrequency = New System.Windows.Forms.Label()
        Me.PnlCompany = New System.Windows.Forms.Panel()
        Me.TxtAddress4 = New System.Windows.Forms.TextBox()
        Me.TxtAddress3 = New System.Windows.Forms.TextBox()
        Me.TxtAddress2 = New System.Windows.Forms.TextBox()
        Me.TxtAddress1 = New System.Windows.Forms.TextBox()
        Me.TxtAddress5 = New System.Windows.Forms.TextBox()
        Me.TxtCompName = New System.Windows.Forms.TextBox()
        Me.LblPostZip = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CmbBoxVATReg = New System.Windows.Forms.ComboBox()
        Me.DTPYearEnd = New System.Windows.Forms.DateTimePicker()
        Me.DTPBusStart = New System.Windows.Forms.DateTimePicker()
        Me.CmbBoxBusType = New System.Windows.Forms.ComboBox()
        Me.LblVATReg = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TcpAccounts = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.DTPBalanceDate = New System.Windows.Forms.DateTimePicker()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtBalance = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtAccName = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CmboBoxAccType = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtAccNo = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtSortCode = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.BtnDeleteAcc = New System.Windows.Forms.Button()
        Me.BtnAddAcc = New System.Windows.Forms.Button()
        Me.DtgAccounts = New System.Windows.Forms.DataGridView()
        Me.TcpPayments = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LstBoxPaymentMethod = New System.Windows.Forms.ListBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.BtnDelPayment = New System.Windows.Forms.Button()
        Me.BtnAddPayment = New System.Windows.Forms.Button()
        Me.TxtPaymentMethods = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TcpCategories = New System.Windows.Forms.TabPage()
        Me.TCCategories = New System.Windows.Forms.TabControl()
        Me.TcpIncome = New System.Windows.Forms.TabPage()
        Me.LstBoxCatIncome = New System.Windows.Forms.ListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnDelInCat = New System.Windows.Forms.Button()
        Me.BtnAddInCat = New System.Windows.Forms.Button()
        Me.TxtCatIncome = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TcpExpenditure = New System.Windows.Forms.TabPage()
        Me.LstBoxCatExpenses = New System.Windows.Forms.ListBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BtnDelExCat = New System.Windows.Forms.Button()
        Me.BtnAddExCat = New System.Windows.Forms.Button()
        Me.TxtCatExpenses = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TcpBoolKeepingSettings.SuspendLayout()
        Me.TcpInformation.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.PnlVATRegInfo.SuspendLayout()
        Me.PnlCompany.SuspendLayout()
        Me.TcpAccounts.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DtgAccounts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TcpPayments.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TcpCategories.SuspendLayout()
        Me.TCCategories.SuspendLayout()
        Me.TcpIncome.SuspendLayout()
        Me.TcpExpenditure.SuspendLayout()
        Me.SuspendLayout()
        '
        'TcpBoolKeepingSettings
        '
        Me.TcpBoolKeepingSettings.Controls.Add(Me.TcpInformation)
        Me.TcpBoolKeepingSettings.Controls.Add(Me.TcpAccounts)
        Me.TcpBoolKeepingSettings.Controls.Add(Me.TcpPayments)
        Me.TcpBoolKeepingSettings.Controls.Add(Me.TcpCategories)
        Me.TcpBoolKeepingSettings.Location = New System.Drawing.Point(4, 4)
        Me.TcpBoolKeepingSettings.Name = "TcpBoolKeepingSettings"
        Me.TcpBoolKeepingSettings.SelectedIndex = 0
        Me.TcpBoolKeepingSettings.Size = New System.Drawing.Size(349, 354)
        Me.TcpBoolKeepingSettings.TabIndex = 0
        '
        'TcpInformation
        '
        Me.TcpInformation.BackColor = System.Drawing.SystemColors.Control
        Me.TcpInformation.Controls.Add(Me.GroupBox2)
        Me.TcpInformation.Location = New System.Drawing.Point(4, 22)
        Me.TcpInformation.Name = "TcpInformation"
        Me.TcpInformation.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpInformation.Size = New System.Drawing.Size(341, 328)
        Me.TcpInformation.TabIndex = 1
        Me.TcpInformation.Text = "Information"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BtnSaveInfo)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.PnlVATRegInfo)
        Me.GroupBox2.Controls.Add(Me.PnlCompany)
        Me.GroupBox2.Controls.Add(Me.CmbBoxVATReg)
        Me.GroupBox2.Controls.Add(Me.DTPYearEnd)
        Me.GroupBox2.Controls.Add(Me.DTPBusStart)
        Me.GroupBox2.Controls.Add(Me.CmbBoxBusType)
        Me.GroupBox2.Controls.Add(Me.LblVATReg)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(330, 319)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'BtnSaveInfo
        '
        Me.BtnSaveInfo.Location = New System.Drawing.Point(128, 291)
        Me.BtnSaveInfo.Name = "BtnSaveInfo"
        Me.BtnSaveInfo.Size = New System.Drawing.Size(75, 23)
        Me.BtnSaveInfo.TabIndex = 43
        Me.BtnSaveInfo.Text = "Save"
        Me.BtnSaveInfo.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(8, 164)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(315, 2)
        Me.GroupBox3.TabIndex = 40
        Me.GroupBox3.TabStop = False
        '
        'PnlVATRegInfo
        '
        Me.PnlVATRegInfo.Controls.Add(Me.CmbBoxCAS)
        Me.PnlVATRegInfo.Controls.Add(Me.Label4)
        Me.PnlVATRegInfo.Controls.Add(Me.CmbBoxVATFrequency)
        Me.PnlVATRegInfo.Controls.Add(Me.CmbBoxVATMonthEnd)
        Me.PnlVATRegInfo.Controls.Add(Me.LblVATMonthEnd)
        Me.PnlVATRegInfo.Controls.Add(Me.LblVATFrequency)
        Me.PnlVATRegInfo.Location = New System.Drawing.Point(8, 95)
        Me.PnlVATRegInfo.Name = "PnlVATRegInfo"
        Me.PnlVATRegInfo.Size = New System.Drawing.Size(316, 67)
        Me.PnlVATRegInfo.TabIndex = 42
        Me.PnlVATRegInfo.Visible = False
        '
        'CmbBoxCAS
        '
        Me.CmbBoxCAS.FormattingEnabled = True
        Me.CmbBoxCAS.Items.AddRange(New Object() {"Yes", "No"})
        Me.CmbBoxCAS.Location = New System.Drawing.Point(132, 1)
        Me.CmbBoxCAS.Name = "CmbBoxCAS"
        Me.CmbBoxCAS.Size = New System.Drawing.Size(61, 21)
        Me.CmbBoxCAS.TabIndex = 5
        Me.CmbBoxCAS.Text = "Select"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label4.ForeColor = System.Drawing.SystemColors.Window
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.Location = New System.Drawing.Point(2, 1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(135, 21)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Cash accounting scheme:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbBoxVATFrequency
        '
        Me.CmbBoxVATFrequency.FormattingEnabled = True
        Me.CmbBoxVATFrequency.Items.AddRange(New Object() {"Monthly", "Quarterly", "Annually"})
        Me.CmbBoxVATFrequency.Location = New System.Drawing.Point(132, 45)
        Me.CmbBoxVATFrequency.Name = "CmbBoxVATFrequency"
        Me.CmbBoxVATFrequency.Size = New System.Drawing.Size(182, 21)
        Me.CmbBoxVATFrequency.TabIndex = 7
        Me.CmbBoxVATFrequency.Text = "Select frequency"
        '
        'CmbBoxVATMonthEnd
        '
        Me.CmbBoxVATMonthEnd.FormattingEnabled = True
        Me.CmbBoxVATMonthEnd.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.CmbBoxVATMonthEnd.Location = New System.Drawing.Point(132, 23)
        Me.CmbBoxVATMonthEnd.Name = "CmbBoxVATMonthEnd"
        Me.CmbBoxVATMonthEnd.Size = New System.Drawing.Size(182, 21)
        Me.CmbBoxVATMonthEnd.TabIndex = 6
        Me.CmbBoxVATMonthEnd.Text = "Select the month"
        '
        'LblVATMonthEnd
        '
        Me.LblVATMonthEnd.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblVATMonthEnd.ForeColor = System.Drawing.SystemColors.Window
        Me.LblVATMonthEnd.Image = CType(resources.GetObject("LblVATMonthEnd.Image"), System.Drawing.Image)
        Me.LblVATMonthEnd.Location = New System.Drawing.Point(2, 23)
        Me.LblVATMonthEnd.Name = "LblVATMonthEnd"
        Me.LblVATMonthEnd.Size = New System.Drawing.Size(135, 21)
        Me.LblVATMonthEnd.TabIndex = 32
        Me.LblVATMonthEnd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblVATFrequency
        '
        Me.LblVATFrequency.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblVATFrequency.ForeColor = System.Drawing.SystemColors.Window
        Me.LblVATFrequency.Image = CType(resources.GetObject("LblVATFrequency.Image"), System.Drawing.Image)
        Me.LblVATFrequency.Location = New System.Drawing.Point(2, 45)
        Me.LblVATFrequency.Name = "LblVATFrequency"
        Me.LblVATFrequency.Size = New System.Drawing.Size(135, 21)
        Me.LblVATFrequency.TabIndex = 30
        Me.LblVATFrequency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PnlCompany
        '
        Me.PnlCompany.Controls.Add(Me.TxtAddress4)
        Me.PnlCompany.Controls.Add(Me.TxtAddress3)
        Me.PnlCompany.Controls.Add(Me.TxtAddress2)
        Me.PnlCompany.Controls.Add(Me.TxtAddress1)
        Me.PnlCompany.Controls.Add(Me.TxtAddress5)
        Me.PnlCompany.Controls.Add(Me.TxtCompName)
        Me.PnlCompany.Controls.Add(Me.LblPostZip)
        Me.PnlCompany.Controls.Add(Me.Label13)
        Me.PnlCompany.Controls.Add(Me.Label14)
        Me.PnlCompany.Location = New System.Drawing.Point(8, 167)
        Me.PnlCompany.Name = "PnlCompany"
        Me.PnlCompany.Size = New System.Drawing.Size(316, 120)
        Me.PnlCompany.TabIndex = 41
        Me.PnlCompany.Visible = False
        '
        'TxtAddress4
        '
        Me.TxtAddress4.Location = New System.Drawing.Point(131, 80)
        Me.TxtAddress4.Name = "TxtAddress4"
        Me.TxtAddress4.Size = New System.Drawing.Size(182, 20)
        Me.TxtAddress4.TabIndex = 12
        '
        'TxtAddress3
        '
        Me.TxtAddress3.Location = New System.Drawing.Point(131, 61)
        Me.TxtAddress3.Name = "TxtAddress3"
        Me.TxtAddress3.Size = New System.Drawing.Size(182, 20)
        Me.TxtAddress3.TabIndex = 11
        '
        'TxtAddress2
        '
        Me.TxtAddress2.Location = New System.Drawing.Point(131, 42)
        Me.TxtAddress2.Name = "TxtAddress2"
        Me.TxtAddress2.Size = New System.Drawing.Size(182, 20)
        Me.TxtAddress2.TabIndex = 10
        '
        'TxtAddress1
        '
        Me.TxtAddress1.Location = New System.Drawing.Point(131, 23)
        Me.TxtAddress1.Name = "TxtAddress1"
        Me.TxtAddress1.Size = New System.Drawing.Size(182, 20)
        Me.TxtAddress1.TabIndex = 9
        '
        'TxtAddress5
        '
        Me.TxtAddress5.Location = New System.Drawing.Point(131, 99)
        Me.TxtAddress5.Name = "TxtAddress5"
        Me.TxtAddress5.Size = New System.Drawing.Size(61, 20)
        Me.TxtAddress5.TabIndex = 13
        '
        'TxtCompName
        '
        Me.TxtCompName.Location = New System.Drawing.Point(131, 2)
        Me.TxtCompName.Name = "TxtCompName"
        Me.TxtCompName.Size = New System.Drawing.Size(182, 20)
        Me.TxtCompName.TabIndex = 8
        '
        'LblPostZip
        '
        Me.LblPostZip.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblPostZip.ForeColor = System.Drawing.SystemColors.Window
        Me.LblPostZip.Image = CType(resources.GetObject("LblPostZip.Image"), System.Drawing.Image)
        Me.LblPostZip.Location = New System.Drawing.Point(2, 99)
        Me.LblPostZip.Name = "LblPostZip"
        Me.LblPostZip.Size = New System.Drawing.Size(134, 20)
        Me.LblPostZip.TabIndex = 58
        Me.LblPostZip.Text = ":"
        Me.LblPostZip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label13.ForeColor = System.Drawing.SystemColors.Window
        Me.Label13.Image = CType(resources.GetObject("Label13.Image"), System.Drawing.Image)
        Me.Label13.Location = New System.Drawing.Point(2, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(134, 20)
        Me.Label13.TabIndex = 57
        Me.Label13.Text = "Registered office:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label14.ForeColor = System.Drawing.SystemColors.Window
        Me.Label14.Image = CType(resources.GetObject("Label14.Image"), System.Drawing.Image)
        Me.Label14.Location = New System.Drawing.Point(2, 2)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(134, 20)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "Company name:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbBoxVATReg
        '
        Me.CmbBoxVATReg.FormattingEnabled = True
        Me.CmbBoxVATReg.Items.AddRange(New Object() {"Yes", "No"})
        Me.CmbBoxVATReg.Location = New System.Drawing.Point(140, 10)
        Me.CmbBoxVATReg.Name = "CmbBoxVATReg"
        Me.CmbBoxVATReg.Size = New System.Drawing.Size(61, 21)
        Me.CmbBoxVATReg.TabIndex = 1
        Me.CmbBoxVATReg.Text = "Select"
        '
        'DTPYearEnd
        '
        Me.DTPYearEnd.Location = New System.Drawing.Point(140, 75)
        Me.DTPYearEnd.Name = "DTPYearEnd"
        Me.DTPYearEnd.Size = New System.Drawing.Size(182, 20)
        Me.DTPYearEnd.TabIndex = 4
        '
        'DTPBusStart
        '
        Me.DTPBusStart.Location = New System.Drawing.Point(140, 54)
        Me.DTPBusStart.Name = "DTPBusStart"
        Me.DTPBusStart.Size = New System.Drawing.Size(182, 20)
        Me.DTPBusStart.TabIndex = 3
        '
        'CmbBoxBusType
        '
        Me.CmbBoxBusType.FormattingEnabled = True
        Me.CmbBoxBusType.Items.AddRange(New Object() {"Charity", "Limited Company", "Limited Liability Partnership", "Partnership", "Sole Trader", "Other"})
        Me.CmbBoxBusType.Location = New System.Drawing.Point(140, 32)
        Me.CmbBoxBusType.Name = "CmbBoxBusType"
        Me.CmbBoxBusType.Size = New System.Drawing.Size(182, 21)
        Me.CmbBoxBusType.TabIndex = 2
        Me.CmbBoxBusType.Text = "Select a business type"
        '
        'LblVATReg
        '
        Me.LblVATReg.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblVATReg.ForeColor = System.Drawing.SystemColors.Window
        Me.LblVATReg.Image = CType(resources.GetObject("LblVATReg.Image"), System.Drawing.Image)
        Me.LblVATReg.Location = New System.Drawing.Point(10, 10)
        Me.LblVATReg.Name = "LblVATReg"
        Me.LblVATReg.Size = New System.Drawing.Size(135, 21)
        Me.LblVATReg.TabIndex = 28
        Me.LblVATReg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label8.ForeColor = System.Drawing.SystemColors.Window
        Me.Label8.Image = CType(resources.GetObject("Label8.Image"), System.Drawing.Image)
        Me.Label8.Location = New System.Drawing.Point(10, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(135, 20)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "Business year end:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label7.ForeColor = System.Drawing.SystemColors.Window
        Me.Label7.Image = CType(resources.GetObject("Label7.Image"), System.Drawing.Image)
        Me.Label7.Location = New System.Drawing.Point(10, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(135, 20)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Business start date:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label3.ForeColor = System.Drawing.SystemColors.Window
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(10, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(135, 21)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Type of business:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TcpAccounts
        '
        Me.TcpAccounts.BackColor = System.Drawing.SystemColors.Control
        Me.TcpAccounts.Controls.Add(Me.GroupBox4)
        Me.TcpAccounts.Location = New System.Drawing.Point(4, 22)
        Me.TcpAccounts.Name = "TcpAccounts"
        Me.TcpAccounts.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpAccounts.Size = New System.Drawing.Size(341, 328)
        Me.TcpAccounts.TabIndex = 2
        Me.TcpAccounts.Text = "Accounts"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.DTPBalanceDate)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.TxtBalance)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.TxtAccName)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.CmboBoxAccType)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.TxtAccNo)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.TxtSortCode)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.BtnDeleteAcc)
        Me.GroupBox4.Controls.Add(Me.BtnAddAcc)
        Me.GroupBox4.Controls.Add(Me.DtgAccounts)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(330, 319)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        '
        'DTPBalanceDate
        '
        Me.DTPBalanceDate.Location = New System.Drawing.Point(124, 118)
        Me.DTPBalanceDate.Name = "DTPBalanceDate"
        Me.DTPBalanceDate.Size = New System.Drawing.Size(182, 20)
        Me.DTPBalanceDate.TabIndex = 6
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label20.ForeColor = System.Drawing.SystemColors.Window
        Me.Label20.Image = CType(resources.GetObject("Label20.Image"), System.Drawing.Image)
        Me.Label20.Location = New System.Drawing.Point(27, 118)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(101, 20)
        Me.Label20.TabIndex = 36
        Me.Label20.Text = "Balance as of date:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtBalance
        '
        Me.TxtBalance.Location = New System.Drawing.Point(124, 97)
        Me.TxtBalance.Name = "TxtBalance"
        Me.TxtBalance.Size = New System.Drawing.Size(67, 20)
        Me.TxtBalance.TabIndex = 5
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label19.ForeColor = System.Drawing.SystemColors.Window
        Me.Label19.Image = CType(resources.GetObject("Label19.Image"), System.Drawing.Image)
        Me.Label19.Location = New System.Drawing.Point(27, 97)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(101, 20)
        Me.Label19.TabIndex = 34
        Me.Label19.Text = "Account balance:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtAccName
        '
        Me.TxtAccName.Location = New System.Drawing.Point(124, 12)
        Me.TxtAccName.MaxLength = 16
        Me.TxtAccName.Name = "TxtAccName"
        Me.TxtAccName.Size = New System.Drawing.Size(135, 20)
        Me.TxtAccName.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label18.ForeColor = System.Drawing.SystemColors.Window
        Me.Label18.Image = CType(resources.GetObject("Label18.Image"), System.Drawing.Image)
        Me.Label18.Location = New System.Drawing.Point(27, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(101, 20)
        Me.Label18.TabIndex = 32
        Me.Label18.Text = "Account name:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmboBoxAccType
        '
        Me.CmboBoxAccType.FormattingEnabled = True
        Me.CmboBoxAccType.ItemHeight = 13
        Me.CmboBoxAccType.Items.AddRange(New Object() {"Bank", "Cash"})
        Me.CmboBoxAccType.Location = New System.Drawing.Point(124, 33)
        Me.CmboBoxAccType.Name = "CmboBoxAccType"
        Me.CmboBoxAccType.Size = New System.Drawing.Size(67, 21)
        Me.CmboBoxAccType.TabIndex = 30
        Me.CmboBoxAccType.Text = "Select"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label17.ForeColor = System.Drawing.SystemColors.Window
        Me.Label17.Image = CType(resources.GetObject("Label17.Image"), System.Drawing.Image)
        Me.Label17.Location = New System.Drawing.Point(27, 33)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(101, 21)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "Account type:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtAccNo
        '
        Me.TxtAccNo.Location = New System.Drawing.Point(124, 76)
        Me.TxtAccNo.MaxLength = 10
        Me.TxtAccNo.Name = "TxtAccNo"
        Me.TxtAccNo.Size = New System.Drawing.Size(67, 20)
        Me.TxtAccNo.TabIndex = 4
        Me.TxtAccNo.Text = "0000000000"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label16.ForeColor = System.Drawing.SystemColors.Window
        Me.Label16.Image = CType(resources.GetObject("Label16.Image"), System.Drawing.Image)
        Me.Label16.Location = New System.Drawing.Point(27, 76)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(101, 20)
        Me.Label16.TabIndex = 28
        Me.Label16.Text = "Account number:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSortCode
        '
        Me.TxtSortCode.Location = New System.Drawing.Point(124, 55)
        Me.TxtSortCode.MaxLength = 8
        Me.TxtSortCode.Name = "TxtSortCode"
        Me.TxtSortCode.Size = New System.Drawing.Size(49, 20)
        Me.TxtSortCode.TabIndex = 3
        Me.TxtSortCode.Text = "00-00-00"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label15.ForeColor = System.Drawing.SystemColors.Window
        Me.Label15.Image = CType(resources.GetObject("Label15.Image"), System.Drawing.Image)
        Me.Label15.Location = New System.Drawing.Point(27, 55)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(101, 20)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "Sort code:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnDeleteAcc
        '
        Me.BtnDeleteAcc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDeleteAcc.Location = New System.Drawing.Point(168, 291)
        Me.BtnDeleteAcc.Name = "BtnDeleteAcc"
        Me.BtnDeleteAcc.Size = New System.Drawing.Size(75, 23)
        Me.BtnDeleteAcc.TabIndex = 2
        Me.BtnDeleteAcc.Text = "Delete"
        Me.BtnDeleteAcc.UseVisualStyleBackColor = True
        '
        'BtnAddAcc
        '
        Me.BtnAddAcc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAddAcc.Location = New System.Drawing.Point(89, 291)
        Me.BtnAddAcc.Name = "BtnAddAcc"
        Me.BtnAddAcc.Size = New System.Drawing.Size(75, 23)
        Me.BtnAddAcc.TabIndex = 1
        Me.BtnAddAcc.Text = "Add"
        Me.BtnAddAcc.UseVisualStyleBackColor = True
        '
        'DtgAccounts
        '
        Me.DtgAccounts.AllowUserToAddRows = False
        Me.DtgAccounts.AllowUserToDeleteRows = False
        Me.DtgAccounts.AllowUserToResizeColumns = False
        Me.DtgAccounts.AllowUserToResizeRows = False
        Me.DtgAccounts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtgAccounts.Location = New System.Drawing.Point(6, 144)
        Me.DtgAccounts.Name = "DtgAccounts"
        Me.DtgAccounts.RowHeadersVisible = False
        Me.DtgAccounts.Size = New System.Drawing.Size(318, 141)
        Me.DtgAccounts.TabIndex = 0
        '
        'TcpPayments
        '
        Me.TcpPayments.BackColor = System.Drawing.SystemColors.Control
        Me.TcpPayments.Controls.Add(Me.GroupBox1)
        Me.TcpPayments.Location = New System.Drawing.Point(4, 22)
        Me.TcpPayments.Name = "TcpPayments"
        Me.TcpPayments.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpPayments.Size = New System.Drawing.Size(341, 328)
        Me.TcpPayments.TabIndex = 4
        Me.TcpPayments.Text = "Payments"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LstBoxPaymentMethod)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.BtnDelPayment)
        Me.GroupBox1.Controls.Add(Me.BtnAddPayment)
        Me.GroupBox1.Controls.Add(Me.TxtPaymentMethods)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(330, 319)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'LstBoxPaymentMethod
        '
        Me.LstBoxPaymentMethod.FormattingEnabled = True
        Me.LstBoxPaymentMethod.Location = New System.Drawing.Point(12, 84)
        Me.LstBoxPaymentMethod.Name = "LstBoxPaymentMethod"
        Me.LstBoxPaymentMethod.Size = New System.Drawing.Size(308, 199)
        Me.LstBoxPaymentMethod.TabIndex = 42
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label22.ForeColor = System.Drawing.SystemColors.Window
        Me.Label22.Image = My.Resources.Resources.LblBackGround
        Me.Label22.Location = New System.Drawing.Point(12, 37)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(227, 20)
        Me.Label22.TabIndex = 41
        Me.Label22.Text = "Payment methods description:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnDelPayment
        '
        Me.BtnDelPayment.Location = New System.Drawing.Point(128, 288)
        Me.BtnDelPayment.Name = "BtnDelPayment"
        Me.BtnDelPayment.Size = New System.Drawing.Size(75, 23)
        Me.BtnDelPayment.TabIndex = 3
        Me.BtnDelPayment.Text = "Delete"
        Me.BtnDelPayment.UseVisualStyleBackColor = True
        '
        'BtnAddPayment
        '
        Me.BtnAddPayment.Location = New System.Drawing.Point(245, 55)
        Me.BtnAddPayment.Name = "BtnAddPayment"
        Me.BtnAddPayment.Size = New System.Drawing.Size(75, 23)
        Me.BtnAddPayment.TabIndex = 2
        Me.BtnAddPayment.Text = "Add"
        Me.BtnAddPayment.UseVisualStyleBackColor = True
        '
        'TxtPaymentMethods
        '
        Me.TxtPaymentMethods.Location = New System.Drawing.Point(12, 57)
        Me.TxtPaymentMethods.MaxLength = 40
        Me.TxtPaymentMethods.Name = "TxtPaymentMethods"
        Me.TxtPaymentMethods.Size = New System.Drawing.Size(227, 20)
        Me.TxtPaymentMethods.TabIndex = 1
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(108, 14)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(87, 13)
        Me.Label23.TabIndex = 37
        Me.Label23.Text = "Payment type:"
        '
        'TcpCategories
        '
        Me.TcpCategories.BackColor = System.Drawing.SystemColors.Control
        Me.TcpCategories.Controls.Add(Me.TCCategories)
        Me.TcpCategories.Location = New System.Drawing.Point(4, 22)
        Me.TcpCategories.Name = "TcpCategories"
        Me.TcpCategories.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpCategories.Size = New System.Drawing.Size(341, 328)
        Me.TcpCategories.TabIndex = 3
        Me.TcpCategories.Text = "Categories"
        '
        'TCCategories
        '
        Me.TCCategories.Controls.Add(Me.TcpIncome)
        Me.TCCategories.Controls.Add(Me.TcpExpenditure)
        Me.TCCategories.Location = New System.Drawing.Point(8, 6)
        Me.TCCategories.Name = "TCCategories"
        Me.TCCategories.SelectedIndex = 0
        Me.TCCategories.Size = New System.Drawing.Size(328, 318)
        Me.TCCategories.TabIndex = 0
        '
        'TcpIncome
        '
        Me.TcpIncome.BackColor = System.Drawing.SystemColors.Control
        Me.TcpIncome.Controls.Add(Me.LstBoxCatIncome)
        Me.TcpIncome.Controls.Add(Me.Label5)
        Me.TcpIncome.Controls.Add(Me.BtnDelInCat)
        Me.TcpIncome.Controls.Add(Me.BtnAddInCat)
        Me.TcpIncome.Controls.Add(Me.TxtCatIncome)
        Me.TcpIncome.Controls.Add(Me.Label1)
        Me.TcpIncome.Location = New System.Drawing.Point(4, 22)
        Me.TcpIncome.Name = "TcpIncome"
        Me.TcpIncome.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpIncome.Size = New System.Drawing.Size(320, 292)
        Me.TcpIncome.TabIndex = 0
        Me.TcpIncome.Text = "Income"
        '
        'LstBoxCatIncome
        '
        Me.LstBoxCatIncome.FormattingEnabled = True
        Me.LstBoxCatIncome.Location = New System.Drawing.Point(6, 85)
        Me.LstBoxCatIncome.Name = "LstBoxCatIncome"
        Me.LstBoxCatIncome.Size = New System.Drawing.Size(308, 173)
        Me.LstBoxCatIncome.TabIndex = 36
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label5.ForeColor = System.Drawing.SystemColors.Window
        Me.Label5.Image = My.Resources.Resources.LblBackGround
        Me.Label5.Location = New System.Drawing.Point(6, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(227, 20)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Category description:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnDelInCat
        '
        Me.BtnDelInCat.Location = New System.Drawing.Point(122, 263)
        Me.BtnDelInCat.Name = "BtnDelInCat"
        Me.BtnDelInCat.Size = New System.Drawing.Size(75, 23)
        Me.BtnDelInCat.TabIndex = 3
        Me.BtnDelInCat.Text = "Delete"
        Me.BtnDelInCat.UseVisualStyleBackColor = True
        '
        'BtnAddInCat
        '
        Me.BtnAddInCat.Location = New System.Drawing.Point(239, 55)
        Me.BtnAddInCat.Name = "BtnAddInCat"
        Me.BtnAddInCat.Size = New System.Drawing.Size(75, 23)
        Me.BtnAddInCat.TabIndex = 2
        Me.BtnAddInCat.Text = "Add"
        Me.BtnAddInCat.UseVisualStyleBackColor = True
        '
        'TxtCatIncome
        '
        Me.TxtCatIncome.Location = New System.Drawing.Point(6, 57)
        Me.TxtCatIncome.MaxLength = 40
        Me.TxtCatIncome.Name = "TxtCatIncome"
        Me.TxtCatIncome.Size = New System.Drawing.Size(227, 20)
        Me.TxtCatIncome.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(104, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Money coming in:"
        '
        'TcpExpenditure
        '
        Me.TcpExpenditure.BackColor = System.Drawing.SystemColors.Control
        Me.TcpExpenditure.Controls.Add(Me.LstBoxCatExpenses)
        Me.TcpExpenditure.Controls.Add(Me.Label6)
        Me.TcpExpenditure.Controls.Add(Me.BtnDelExCat)
        Me.TcpExpenditure.Controls.Add(Me.BtnAddExCat)
        Me.TcpExpenditure.Controls.Add(Me.TxtCatExpenses)
        Me.TcpExpenditure.Controls.Add(Me.Label2)
        Me.TcpExpenditure.Location = New System.Drawing.Point(4, 22)
        Me.TcpExpenditure.Name = "TcpExpenditure"
        Me.TcpExpenditure.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpExpenditure.Size = New System.Drawing.Size(320, 292)
        Me.TcpExpenditure.TabIndex = 1
        Me.TcpExpenditure.Text = "Expenses"
        '
        'LstBoxCatExpenses
        '
        Me.LstBoxCatExpenses.FormattingEnabled = True
        Me.LstBoxCatExpenses.Location = New System.Drawing.Point(6, 85)
        Me.LstBoxCatExpenses.Name = "LstBoxCatExpenses"
        Me.LstBoxCatExpenses.Size = New System.Drawing.Size(308, 173)
        Me.LstBoxCatExpenses.TabIndex = 43
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label6.ForeColor = System.Drawing.SystemColors.Window
        Me.Label6.Image = My.Resources.Resources.LblBackGround
        Me.Label6.Location = New System.Drawing.Point(6, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(227, 20)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Expenses description:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnDelExCat
        '
        Me.BtnDelExCat.Location = New System.Drawing.Point(122, 263)
        Me.BtnDelExCat.Name = "BtnDelExCat"
        Me.BtnDelExCat.Size = New System.Drawing.Size(75, 23)
        Me.BtnDelExCat.TabIndex = 3
        Me.BtnDelExCat.Text = "Delete"
        Me.BtnDelExCat.UseVisualStyleBackColor = True
        '
        'BtnAddExCat
        '
        Me.BtnAddExCat.Location = New System.Drawing.Point(239, 55)
        Me.BtnAddExCat.Name = "BtnAddExCat"
        Me.BtnAddExCat.Size = New System.Drawing.Size(75, 23)
        Me.BtnAddExCat.TabIndex = 2
        Me.BtnAddExCat.Text = "Add"
        Me.BtnAddExCat.UseVisualStyleBackColor = True
        '
        'TxtCatExpenses
        '
        Me.TxtCatExpenses.Location = New System.Drawing.Point(6, 57)
        Me.TxtCatExpenses.MaxLength = 40
        Me.TxtCatExpenses.Name = "TxtCatExpenses"
        Me.TxtCatExpenses.Size = New System.Drawing.Size(227, 20)
        Me.TxtCatExpenses.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(104, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Money going out:"
        '
        'FrmBookKeepSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(357, 360)
        Me.Controls.Add(Me.TcpBoolKeepingSettings)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmBookKeepSettings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bookkeeping Settings"
        Me.TopMost = True
        Me.TcpBoolKeepingSettings.ResumeLayout(False)
        Me.TcpInformation.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.PnlVATRegInfo.ResumeLayout(False)
        Me.PnlCompany.ResumeLayout(False)
        Me.PnlCompany.PerformLayout()
        Me.TcpAccounts.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.DtgAccounts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TcpPayments.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TcpCategories.ResumeLayout(False)
        Me.TCCategories.ResumeLayout(False)
        Me.TcpIncome.ResumeLayout(False)
        Me.TcpIncome.PerformLayout()
        Me.TcpExpenditure.ResumeLayout(False)
        Me.TcpExpenditure.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TcpBoolKeepingSettings As System.Windows.Forms.TabControl
    Friend WithEvents TcpInformation As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TcpAccounts As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbBoxBusType As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DTPYearEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DTPBusStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents CmbBoxVATReg As System.Windows.Forms.ComboBox
    Friend WithEvents LblVATReg As System.Windows.Forms.Label
    Friend WithEvents CmbBoxVATFrequency As System.Windows.Forms.ComboBox
    Friend WithEvents LblVATFrequency As System.Windows.Forms.Label
    Friend WithEvents CmbBoxVATMonthEnd As System.Windows.Forms.ComboBox
    Friend WithEvents LblVATMonthEnd As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PnlCompany As System.Windows.Forms.Panel
    Friend WithEvents LblPostZip As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtAccNo As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtSortCode As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents BtnAddAcc As System.Windows.Forms.Button
    Friend WithEvents DtgAccounts As System.Windows.Forms.DataGridView
    Friend WithEvents CmboBoxAccType As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtBalance As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtAccName As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents DTPBalanceDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents PnlVATRegInfo As System.Windows.Forms.Panel
    Friend WithEvents TcpCategories As System.Windows.Forms.TabPage
    Friend WithEvents TCCategories As System.Windows.Forms.TabControl
    Friend WithEvents TcpIncome As System.Windows.Forms.TabPage
    Friend WithEvents TcpExpenditure As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnDelInCat As System.Windows.Forms.Button
    Friend WithEvents BtnAddInCat As System.Windows.Forms.Button
    Friend WithEvents TxtCatIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BtnDelExCat As System.Windows.Forms.Button
    Friend WithEvents BtnAddExCat As System.Windows.Forms.Button
    Friend WithEvents TxtCatExpenses As System.Windows.Forms.TextBox
    Friend WithEvents LstBoxCatIncome As System.Windows.Forms.ListBox
    Friend WithEvents LstBoxCatExpenses As System.Windows.Forms.ListBox
    Friend WithEvents BtnSaveInfo As System.Windows.Forms.Button
    Friend WithEvents CmbBoxCAS As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtAddress4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAddress5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCompName As System.Windows.Forms.TextBox
    Friend WithEvents TcpPayments As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LstBoxPaymentMethod As System.Windows.Forms.ListBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents BtnDelPayment As System.Windows.Forms.Button
    Friend WithEvents BtnAddPayment As System.Windows.Forms.Button
    Friend WithEvents TxtPaymentMethods As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents BtnDeleteAcc As System.Windows.Forms.Button
End Class

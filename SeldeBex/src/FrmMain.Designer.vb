<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.TSMFileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatabaseOptionsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIOpenDatabase = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateANewDB = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMIRepCom = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIBackupDB = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMISystemSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIBookKeepingSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIAdministerUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIChangeHeaders = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIQuoteHeader = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIInvoiceHeader = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIPurchaseOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMIChangePassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMILogout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMIExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMToolsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMICalculator = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIEmailClient = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMINotepad = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMSendMessage = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMHelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIECommerce = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIGPlus = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIVisitHomePage = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIYourHomePage = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIOnlineHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIEPoSHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMITotd = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIAboutSeldeBex = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIRegisterSoftware = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMITopInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSDDBSettings = New System.Windows.Forms.ToolStripDropDownButton()
        Me.DatabaseOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ChangePasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.RepairCompactToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BackupDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TBSQuote = New System.Windows.Forms.ToolStripButton()
        Me.TBSInvoice = New System.Windows.Forms.ToolStripButton()
        Me.TSBStockFUCK = New System.Windows.Forms.ToolStripButton()
        Me.TBSReturns = New System.Windows.Forms.ToolStripButton()
        Me.TBSContacts = New System.Windows.Forms.ToolStripButton()
        Me.TBSPO = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBTest = New System.Windows.Forms.ToolStripButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSBQuote = New System.Windows.Forms.ToolStripButton()
        Me.TSBInvoice = New System.Windows.Forms.ToolStripButton()
        Me.TSBPO = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBStock = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBContacts = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBInfoPanel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBMoreTools = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TSBRMA = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSBFaultReporting = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSBBulkContactCustomers = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSBEmailCustomers = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSBViaLetter = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBViaDefaultClient = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBMoney = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TSBSP = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSBBookKeeping = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSSLblUsername = New System.Windows.Forms.ToolStripLabel()
        Me.TSBNotificationIcon = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TSSLblGPlus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLblDBLocation = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NISI = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TimerRegistered = New System.Windows.Forms.Timer(Me.components)
        Me.PBarMain = New System.Windows.Forms.ProgressBar()
        Me.TimerCustInfoClock = New System.Windows.Forms.Timer(Me.components)
        Me.TimerMain = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMFileMenu, Me.TSMToolsMenu, Me.TSMHelpMenu, Me.TSMITopInfo})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.MdiWindowListItem = Me.TSMFileMenu
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1016, 24)
        Me.MenuStrip1.TabIndex = 5
        '
        'TSMFileMenu
        '
        Me.TSMFileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatabaseOptionsToolStripMenuItem1, Me.ToolStripSeparator6, Me.SettingsToolStripMenuItem, Me.ToolStripSeparator8, Me.TSMIChangePassword, Me.ToolStripSeparator9, Me.TSMILogout, Me.ToolStripSeparator7, Me.TSMIExit})
        Me.TSMFileMenu.Name = "TSMFileMenu"
        Me.TSMFileMenu.Size = New System.Drawing.Size(37, 20)
        Me.TSMFileMenu.Text = "File"
        '
        'DatabaseOptionsToolStripMenuItem1
        '
        Me.DatabaseOptionsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMIOpenDatabase, Me.CreateANewDB, Me.ToolStripSeparator10, Me.TSMIRepCom, Me.TSMIBackupDB})
        Me.DatabaseOptionsToolStripMenuItem1.Image = CType(resources.GetObject("DatabaseOptionsToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.DatabaseOptionsToolStripMenuItem1.Name = "DatabaseOptionsToolStripMenuItem1"
        Me.DatabaseOptionsToolStripMenuItem1.Size = New System.Drawing.Size(195, 22)
        Me.DatabaseOptionsToolStripMenuItem1.Text = "Database options"
        '
        'TSMIOpenDatabase
        '
        Me.TSMIOpenDatabase.Image = CType(resources.GetObject("TSMIOpenDatabase.Image"), System.Drawing.Image)
        Me.TSMIOpenDatabase.Name = "TSMIOpenDatabase"
        Me.TSMIOpenDatabase.Size = New System.Drawing.Size(192, 22)
        Me.TSMIOpenDatabase.Text = "Open a database"
        Me.TSMIOpenDatabase.ToolTipText = "Use this to open any SeldeBex databases."
        '
        'CreateANewDB
        '
        Me.CreateANewDB.Image = CType(resources.GetObject("CreateANewDB.Image"), System.Drawing.Image)
        Me.CreateANewDB.Name = "CreateANewDB"
        Me.CreateANewDB.Size = New System.Drawing.Size(192, 22)
        Me.CreateANewDB.Text = "Create a new database"
        Me.CreateANewDB.ToolTipText = "Use this to create your own new blank Simply " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Invoice database for your business."
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(189, 6)
        '
        'TSMIRepCom
        '
        Me.TSMIRepCom.Image = CType(resources.GetObject("TSMIRepCom.Image"), System.Drawing.Image)
        Me.TSMIRepCom.Name = "TSMIRepCom"
        Me.TSMIRepCom.Size = New System.Drawing.Size(192, 22)
        Me.TSMIRepCom.Text = "Service database"
        Me.TSMIRepCom.ToolTipText = "This will repair any problems found in your selected" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "database and compact it for more data efficiently."
        '
        'TSMIBackupDB
        '
        Me.TSMIBackupDB.Image = CType(resources.GetObject("TSMIBackupDB.Image"), System.Drawing.Image)
        Me.TSMIBackupDB.Name = "TSMIBackupDB"
        Me.TSMIBackupDB.Size = New System.Drawing.Size(192, 22)
        Me.TSMIBackupDB.Text = "Backup database"
        Me.TSMIBackupDB.ToolTipText = "This will backup your current database" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and use todays date as" & _
    " the file name."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(192, 6)
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMISystemSettings, Me.TSMIBookKeepingSettings, Me.TSMIAdministerUser, Me.TSMIChangeHeaders})
        Me.SettingsToolStripMenuItem.Image = CType(resources.GetObject("SettingsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.SettingsToolStripMenuItem.Text = "Setup SeldeBex"
        '
        'TSMISystemSettings
        '
        Me.TSMISystemSettings.Image = CType(resources.GetObject("TSMISystemSettings.Image"), System.Drawing.Image)
        Me.TSMISystemSettings.Name = "TSMISystemSettings"
        Me.TSMISystemSettings.Size = New System.Drawing.Size(187, 22)
        Me.TSMISystemSettings.Text = "Main system settings"
        '
        'TSMIBookKeepingSettings
        '
        Me.TSMIBookKeepingSettings.Image = CType(resources.GetObject("TSMIBookKeepingSettings.Image"), System.Drawing.Image)
        Me.TSMIBookKeepingSettings.Name = "TSMIBookKeepingSettings"
        Me.TSMIBookKeepingSettings.Size = New System.Drawing.Size(187, 22)
        Me.TSMIBookKeepingSettings.Text = "Bookkeeping settings"
        '
        'TSMIAdministerUser
        '
        Me.TSMIAdministerUser.Image = CType(resources.GetObject("TSMIAdministerUser.Image"), System.Drawing.Image)
        Me.TSMIAdministerUser.Name = "TSMIAdministerUser"
        Me.TSMIAdministerUser.Size = New System.Drawing.Size(187, 22)
        Me.TSMIAdministerUser.Text = "Administer users"
        '
        'TSMIChangeHeaders
        '
        Me.TSMIChangeHeaders.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMIQuoteHeader, Me.TSMIInvoiceHeader, Me.TSMIPurchaseOrder})
        Me.TSMIChangeHeaders.Image = CType(resources.GetObject("TSMIChangeHeaders.Image"), System.Drawing.Image)
        Me.TSMIChangeHeaders.Name = "TSMIChangeHeaders"
        Me.TSMIChangeHeaders.Size = New System.Drawing.Size(187, 22)
        Me.TSMIChangeHeaders.Text = "Header layouts"
        '
        'TSMIQuoteHeader
        '
        Me.TSMIQuoteHeader.Image = CType(resources.GetObject("TSMIQuoteHeader.Image"), System.Drawing.Image)
        Me.TSMIQuoteHeader.Name = "TSMIQuoteHeader"
        Me.TSMIQuoteHeader.Size = New System.Drawing.Size(250, 22)
        Me.TSMIQuoteHeader.Text = "Quote headers"
        '
        'TSMIInvoiceHeader
        '
        Me.TSMIInvoiceHeader.Image = CType(resources.GetObject("TSMIInvoiceHeader.Image"), System.Drawing.Image)
        Me.TSMIInvoiceHeader.Name = "TSMIInvoiceHeader"
        Me.TSMIInvoiceHeader.Size = New System.Drawing.Size(250, 22)
        Me.TSMIInvoiceHeader.Text = "Invoice and delivery note headers"
        '
        'TSMIPurchaseOrder
        '
        Me.TSMIPurchaseOrder.Image = CType(resources.GetObject("TSMIPurchaseOrder.Image"), System.Drawing.Image)
        Me.TSMIPurchaseOrder.Name = "TSMIPurchaseOrder"
        Me.TSMIPurchaseOrder.Size = New System.Drawing.Size(250, 22)
        Me.TSMIPurchaseOrder.Text = "Purchase order header"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(192, 6)
        '
        'TSMIChangePassword
        '
        Me.TSMIChangePassword.Image = CType(resources.GetObject("TSMIChangePassword.Image"), System.Drawing.Image)
        Me.TSMIChangePassword.Name = "TSMIChangePassword"
        Me.TSMIChangePassword.Size = New System.Drawing.Size(195, 22)
        Me.TSMIChangePassword.Text = "Change your password"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(192, 6)
        '
        'TSMILogout
        '
        Me.TSMILogout.Image = CType(resources.GetObject("TSMILogout.Image"), System.Drawing.Image)
        Me.TSMILogout.Name = "TSMILogout"
        Me.TSMILogout.Size = New System.Drawing.Size(195, 22)
        Me.TSMILogout.Text = "Switch user"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(192, 6)
        '
        'TSMIExit
        '
        Me.TSMIExit.Image = CType(resources.GetObject("TSMIExit.Image"), System.Drawing.Image)
        Me.TSMIExit.Name = "TSMIExit"
        Me.TSMIExit.Size = New System.Drawing.Size(195, 22)
        Me.TSMIExit.Text = "Exit"
        '
        'TSMToolsMenu
        '
        Me.TSMToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMICalculator, Me.TSMIEmailClient, Me.TSMINotepad, Me.ToolStripSeparator17, Me.TSMSendMessage})
        Me.TSMToolsMenu.Name = "TSMToolsMenu"
        Me.TSMToolsMenu.Size = New System.Drawing.Size(48, 20)
        Me.TSMToolsMenu.Text = "Tools"
        '
        'TSMICalculator
        '
        Me.TSMICalculator.Image = CType(resources.GetObject("TSMICalculator.Image"), System.Drawing.Image)
        Me.TSMICalculator.Name = "TSMICalculator"
        Me.TSMICalculator.Size = New System.Drawing.Size(200, 22)
        Me.TSMICalculator.Text = "Calculator"
        '
        'TSMIEmailClient
        '
        Me.TSMIEmailClient.Image = CType(resources.GetObject("TSMIEmailClient.Image"), System.Drawing.Image)
        Me.TSMIEmailClient.Name = "TSMIEmailClient"
        Me.TSMIEmailClient.Size = New System.Drawing.Size(200, 22)
        Me.TSMIEmailClient.Text = "Email (System software)"
        '
        'TSMINotepad
        '
        Me.TSMINotepad.Image = CType(resources.GetObject("TSMINotepad.Image"), System.Drawing.Image)
        Me.TSMINotepad.Name = "TSMINotepad"
        Me.TSMINotepad.Size = New System.Drawing.Size(200, 22)
        Me.TSMINotepad.Text = "Notepad"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(197, 6)
        '
        'TSMSendMessage
        '
        Me.TSMSendMessage.Name = "TSMSendMessage"
        Me.TSMSendMessage.Size = New System.Drawing.Size(200, 22)
        Me.TSMSendMessage.Text = "Send a message"
        '
        'TSMHelpMenu
        '
        Me.TSMHelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMIECommerce, Me.TSMIGPlus, Me.TSMIVisitHomePage, Me.TSMIYourHomePage, Me.TSMIHelp, Me.TSMITotd, Me.TSMIAboutSeldeBex, Me.TSMIRegisterSoftware})
        Me.TSMHelpMenu.Name = "TSMHelpMenu"
        Me.TSMHelpMenu.Size = New System.Drawing.Size(44, 20)
        Me.TSMHelpMenu.Text = "Help"
        '
        'TSMIECommerce
        '
        Me.TSMIECommerce.Enabled = False
        Me.TSMIECommerce.Image = CType(resources.GetObject("TSMIECommerce.Image"), System.Drawing.Image)
        Me.TSMIECommerce.Name = "TSMIECommerce"
        Me.TSMIECommerce.Size = New System.Drawing.Size(250, 22)
        Me.TSMIECommerce.Text = "View demo e-commerce solution"
        Me.TSMIECommerce.Visible = False
        '
        'TSMIGPlus
        '
        Me.TSMIGPlus.Image = CType(resources.GetObject("TSMIGPlus.Image"), System.Drawing.Image)
        Me.TSMIGPlus.Name = "TSMIGPlus"
        Me.TSMIGPlus.Size = New System.Drawing.Size(250, 22)
        Me.TSMIGPlus.Text = "Follow us on Google+"
        '
        'TSMIVisitHomePage
        '
        Me.TSMIVisitHomePage.Image = CType(resources.GetObject("TSMIVisitHomePage.Image"), System.Drawing.Image)
        Me.TSMIVisitHomePage.Name = "TSMIVisitHomePage"
        Me.TSMIVisitHomePage.Size = New System.Drawing.Size(250, 22)
        Me.TSMIVisitHomePage.Text = "Visit SeldeBex home page"
        '
        'TSMIYourHomePage
        '
        Me.TSMIYourHomePage.Image = CType(resources.GetObject("TSMIYourHomePage.Image"), System.Drawing.Image)
        Me.TSMIYourHomePage.Name = "TSMIYourHomePage"
        Me.TSMIYourHomePage.Size = New System.Drawing.Size(250, 22)
        Me.TSMIYourHomePage.Text = "Visit your home page"
        '
        'TSMIHelp
        '
        Me.TSMIHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMIOnlineHelp, Me.TSMIEPoSHelp})
        Me.TSMIHelp.Image = CType(resources.GetObject("TSMIHelp.Image"), System.Drawing.Image)
        Me.TSMIHelp.Name = "TSMIHelp"
        Me.TSMIHelp.Size = New System.Drawing.Size(250, 22)
        Me.TSMIHelp.Text = "Help"
        '
        'TSMIOnlineHelp
        '
        Me.TSMIOnlineHelp.Image = CType(resources.GetObject("TSMIOnlineHelp.Image"), System.Drawing.Image)
        Me.TSMIOnlineHelp.Name = "TSMIOnlineHelp"
        Me.TSMIOnlineHelp.Size = New System.Drawing.Size(135, 22)
        Me.TSMIOnlineHelp.Text = "Online help"
        '
        'TSMIEPoSHelp
        '
        Me.TSMIEPoSHelp.Image = CType(resources.GetObject("TSMIEPoSHelp.Image"), System.Drawing.Image)
        Me.TSMIEPoSHelp.Name = "TSMIEPoSHelp"
        Me.TSMIEPoSHelp.Size = New System.Drawing.Size(135, 22)
        Me.TSMIEPoSHelp.Text = "EPoS help"
        '
        'TSMITotd
        '
        Me.TSMITotd.Image = CType(resources.GetObject("TSMITotd.Image"), System.Drawing.Image)
        Me.TSMITotd.Name = "TSMITotd"
        Me.TSMITotd.Size = New System.Drawing.Size(250, 22)
        Me.TSMITotd.Text = "Tips of the day"
        '
        'TSMIAboutSeldeBex
        '
        Me.TSMIAboutSeldeBex.Image = CType(resources.GetObject("TSMIAboutSeldeBex.Image"), System.Drawing.Image)
        Me.TSMIAboutSeldeBex.Name = "TSMIAboutSeldeBex"
        Me.TSMIAboutSeldeBex.Size = New System.Drawing.Size(250, 22)
        Me.TSMIAboutSeldeBex.Text = "About SeldeBex"
        '
        'TSMIRegisterSoftware
        '
        Me.TSMIRegisterSoftware.Image = CType(resources.GetObject("TSMIRegisterSoftware.Image"), System.Drawing.Image)
        Me.TSMIRegisterSoftware.Name = "TSMIRegisterSoftware"
        Me.TSMIRegisterSoftware.Size = New System.Drawing.Size(250, 22)
        Me.TSMIRegisterSoftware.Text = "Register/Unlock software"
        '
        'TSMITopInfo
        '
        Me.TSMITopInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSMITopInfo.ForeColor = System.Drawing.Color.Blue
        Me.TSMITopInfo.Name = "TSMITopInfo"
        Me.TSMITopInfo.Size = New System.Drawing.Size(24, 20)
        Me.TSMITopInfo.Text = "-"
        '
        'TSDDBSettings
        '
        Me.TSDDBSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatabaseOptionsToolStripMenuItem, Me.ToolStripSeparator1, Me.ChangePasswordToolStripMenuItem, Me.ToolStripSeparator2, Me.ExitToolStripMenuItem})
        Me.TSDDBSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSDDBSettings.Image = CType(resources.GetObject("TSDDBSettings.Image"), System.Drawing.Image)
        Me.TSDDBSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSDDBSettings.Name = "TSDDBSettings"
        Me.TSDDBSettings.Size = New System.Drawing.Size(83, 29)
        Me.TSDDBSettings.Text = "Settings"
        '
        'DatabaseOptionsToolStripMenuItem
        '
        Me.DatabaseOptionsToolStripMenuItem.Name = "DatabaseOptionsToolStripMenuItem"
        Me.DatabaseOptionsToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.DatabaseOptionsToolStripMenuItem.Text = "Database Options"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(171, 6)
        '
        'ChangePasswordToolStripMenuItem
        '
        Me.ChangePasswordToolStripMenuItem.Name = "ChangePasswordToolStripMenuItem"
        Me.ChangePasswordToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ChangePasswordToolStripMenuItem.Text = "Change Password"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(171, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'NewDatabaseToolStripMenuItem
        '
        Me.NewDatabaseToolStripMenuItem.Name = "NewDatabaseToolStripMenuItem"
        Me.NewDatabaseToolStripMenuItem.Size = New System.Drawing.Size(32, 19)
        '
        'OpenDatabaseToolStripMenuItem
        '
        Me.OpenDatabaseToolStripMenuItem.Name = "OpenDatabaseToolStripMenuItem"
        Me.OpenDatabaseToolStripMenuItem.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(199, 6)
        '
        'RepairCompactToolStripMenuItem
        '
        Me.RepairCompactToolStripMenuItem.Name = "RepairCompactToolStripMenuItem"
        Me.RepairCompactToolStripMenuItem.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(199, 6)
        '
        'BackupDatabaseToolStripMenuItem
        '
        Me.BackupDatabaseToolStripMenuItem.Name = "BackupDatabaseToolStripMenuItem"
        Me.BackupDatabaseToolStripMenuItem.Size = New System.Drawing.Size(32, 19)
        '
        'TBSQuote
        '
        Me.TBSQuote.Image = CType(resources.GetObject("TBSQuote.Image"), System.Drawing.Image)
        Me.TBSQuote.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TBSQuote.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBSQuote.Name = "TBSQuote"
        Me.TBSQuote.Size = New System.Drawing.Size(65, 29)
        Me.TBSQuote.Text = "Quotes"
        '
        'TBSInvoice
        '
        Me.TBSInvoice.Image = CType(resources.GetObject("TBSInvoice.Image"), System.Drawing.Image)
        Me.TBSInvoice.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TBSInvoice.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBSInvoice.Name = "TBSInvoice"
        Me.TBSInvoice.Size = New System.Drawing.Size(70, 29)
        Me.TBSInvoice.Text = "Invoices"
        '
        'TSBStockFUCK
        '
        Me.TSBStockFUCK.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSBStockFUCK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBStockFUCK.Name = "TSBStockFUCK"
        Me.TSBStockFUCK.Size = New System.Drawing.Size(57, 29)
        Me.TSBStockFUCK.Text = "Stock"
        '
        'TBSReturns
        '
        Me.TBSReturns.Image = CType(resources.GetObject("TBSReturns.Image"), System.Drawing.Image)
        Me.TBSReturns.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TBSReturns.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBSReturns.Name = "TBSReturns"
        Me.TBSReturns.Size = New System.Drawing.Size(68, 29)
        Me.TBSReturns.Text = "Returns"
        '
        'TBSContacts
        '
        Me.TBSContacts.Image = CType(resources.GetObject("TBSContacts.Image"), System.Drawing.Image)
        Me.TBSContacts.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TBSContacts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBSContacts.Name = "TBSContacts"
        Me.TBSContacts.Size = New System.Drawing.Size(73, 29)
        Me.TBSContacts.Text = "Contacts"
        '
        'TBSPO
        '
        Me.TBSPO.Image = CType(resources.GetObject("TBSPO.Image"), System.Drawing.Image)
        Me.TBSPO.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TBSPO.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBSPO.Name = "TBSPO"
        Me.TBSPO.Size = New System.Drawing.Size(110, 29)
        Me.TBSPO.Text = "Purchase Orders"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 32)
        '
        'TSBTest
        '
        Me.TSBTest.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBTest.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBTest.Name = "TSBTest"
        Me.TSBTest.Size = New System.Drawing.Size(23, 29)
        Me.TSBTest.Text = "ToolStripButton1"
        Me.TSBTest.ToolTipText = " "
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBQuote, Me.TSBInvoice, Me.TSBPO, Me.ToolStripSeparator11, Me.TSBStock, Me.ToolStripSeparator14, Me.TSBContacts, Me.ToolStripSeparator15, Me.TSBInfoPanel, Me.ToolStripSeparator13, Me.TSBMoreTools, Me.ToolStripSeparator16, Me.TSBMoney, Me.ToolStripSeparator18, Me.TSSLblUsername, Me.TSBNotificationIcon})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1016, 25)
        Me.ToolStrip1.TabIndex = 3
        '
        'TSBQuote
        '
        Me.TSBQuote.Image = CType(resources.GetObject("TSBQuote.Image"), System.Drawing.Image)
        Me.TSBQuote.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBQuote.Name = "TSBQuote"
        Me.TSBQuote.Size = New System.Drawing.Size(65, 22)
        Me.TSBQuote.Text = "Quotes"
        Me.TSBQuote.ToolTipText = "Create/View/Edit Quotes"
        Me.TSBQuote.Visible = False
        '
        'TSBInvoice
        '
        Me.TSBInvoice.Image = CType(resources.GetObject("TSBInvoice.Image"), System.Drawing.Image)
        Me.TSBInvoice.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBInvoice.Name = "TSBInvoice"
        Me.TSBInvoice.Size = New System.Drawing.Size(70, 22)
        Me.TSBInvoice.Text = "Invoices"
        Me.TSBInvoice.ToolTipText = "Create/View/Edit Invoices"
        Me.TSBInvoice.Visible = False
        '
        'TSBPO
        '
        Me.TSBPO.Image = CType(resources.GetObject("TSBPO.Image"), System.Drawing.Image)
        Me.TSBPO.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBPO.Name = "TSBPO"
        Me.TSBPO.Size = New System.Drawing.Size(113, 22)
        Me.TSBPO.Text = "Purchase Orders"
        Me.TSBPO.ToolTipText = "Create/View/Edit Purchase Orders"
        Me.TSBPO.Visible = False
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'TSBStock
        '
        Me.TSBStock.Image = CType(resources.GetObject("TSBStock.Image"), System.Drawing.Image)
        Me.TSBStock.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBStock.Name = "TSBStock"
        Me.TSBStock.Size = New System.Drawing.Size(56, 22)
        Me.TSBStock.Text = "Stock"
        Me.TSBStock.ToolTipText = "Manage Items"
        Me.TSBStock.Visible = False
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'TSBContacts
        '
        Me.TSBContacts.Image = CType(resources.GetObject("TSBContacts.Image"), System.Drawing.Image)
        Me.TSBContacts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBContacts.Name = "TSBContacts"
        Me.TSBContacts.Size = New System.Drawing.Size(74, 22)
        Me.TSBContacts.Text = "Contacts"
        Me.TSBContacts.ToolTipText = "Contact Management"
        Me.TSBContacts.Visible = False
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'TSBInfoPanel
        '
        Me.TSBInfoPanel.Image = CType(resources.GetObject("TSBInfoPanel.Image"), System.Drawing.Image)
        Me.TSBInfoPanel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBInfoPanel.Name = "TSBInfoPanel"
        Me.TSBInfoPanel.Size = New System.Drawing.Size(80, 22)
        Me.TSBInfoPanel.Text = "Info Panel"
        Me.TSBInfoPanel.ToolTipText = "Sales Information panel"
        Me.TSBInfoPanel.Visible = False
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'TSBMoreTools
        '
        Me.TSBMoreTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBRMA, Me.TSBFaultReporting, Me.TSBBulkContactCustomers})
        Me.TSBMoreTools.Image = CType(resources.GetObject("TSBMoreTools.Image"), System.Drawing.Image)
        Me.TSBMoreTools.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBMoreTools.Name = "TSBMoreTools"
        Me.TSBMoreTools.Size = New System.Drawing.Size(64, 22)
        Me.TSBMoreTools.Text = "More"
        Me.TSBMoreTools.ToolTipText = "More Screen Options"
        Me.TSBMoreTools.Visible = False
        '
        'TSBRMA
        '
        Me.TSBRMA.Image = CType(resources.GetObject("TSBRMA.Image"), System.Drawing.Image)
        Me.TSBRMA.Name = "TSBRMA"
        Me.TSBRMA.Size = New System.Drawing.Size(211, 22)
        Me.TSBRMA.Text = "Customer Returns (RMAs)"
        Me.TSBRMA.ToolTipText = "Return Merchandise Authorisation"
        '
        'TSBFaultReporting
        '
        Me.TSBFaultReporting.Image = CType(resources.GetObject("TSBFaultReporting.Image"), System.Drawing.Image)
        Me.TSBFaultReporting.Name = "TSBFaultReporting"
        Me.TSBFaultReporting.Size = New System.Drawing.Size(211, 22)
        Me.TSBFaultReporting.Text = "Fault Reporting"
        Me.TSBFaultReporting.ToolTipText = "Track Reported Faults"
        '
        'TSBBulkContactCustomers
        '
        Me.TSBBulkContactCustomers.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBEmailCustomers, Me.TSBViaLetter, Me.ToolStripSeparator20, Me.TSBViaDefaultClient})
        Me.TSBBulkContactCustomers.Image = CType(resources.GetObject("TSBBulkContactCustomers.Image"), System.Drawing.Image)
        Me.TSBBulkContactCustomers.Name = "TSBBulkContactCustomers"
        Me.TSBBulkContactCustomers.Size = New System.Drawing.Size(211, 22)
        Me.TSBBulkContactCustomers.Text = "Mail Shot Customers"
        '
        'TSBEmailCustomers
        '
        Me.TSBEmailCustomers.Image = CType(resources.GetObject("TSBEmailCustomers.Image"), System.Drawing.Image)
        Me.TSBEmailCustomers.Name = "TSBEmailCustomers"
        Me.TSBEmailCustomers.Size = New System.Drawing.Size(216, 22)
        Me.TSBEmailCustomers.Text = "By Email (Built-in)"
        '
        'TSBViaLetter
        '
        Me.TSBViaLetter.Image = CType(resources.GetObject("TSBViaLetter.Image"), System.Drawing.Image)
        Me.TSBViaLetter.Name = "TSBViaLetter"
        Me.TSBViaLetter.Size = New System.Drawing.Size(216, 22)
        Me.TSBViaLetter.Text = "By Letter (Built-in)"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(213, 6)
        '
        'TSBViaDefaultClient
        '
        Me.TSBViaDefaultClient.Image = CType(resources.GetObject("TSBViaDefaultClient.Image"), System.Drawing.Image)
        Me.TSBViaDefaultClient.Name = "TSBViaDefaultClient"
        Me.TSBViaDefaultClient.Size = New System.Drawing.Size(216, 22)
        Me.TSBViaDefaultClient.Text = "By Email (System software)"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 25)
        '
        'TSBMoney
        '
        Me.TSBMoney.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBSP, Me.TSBBookKeeping})
        Me.TSBMoney.Image = CType(resources.GetObject("TSBMoney.Image"), System.Drawing.Image)
        Me.TSBMoney.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBMoney.Name = "TSBMoney"
        Me.TSBMoney.Size = New System.Drawing.Size(73, 22)
        Me.TSBMoney.Text = "Money"
        Me.TSBMoney.Visible = False
        '
        'TSBSP
        '
        Me.TSBSP.Image = CType(resources.GetObject("TSBSP.Image"), System.Drawing.Image)
        Me.TSBSP.Name = "TSBSP"
        Me.TSBSP.Size = New System.Drawing.Size(179, 22)
        Me.TSBSP.Text = "Sales and Purchases"
        '
        'TSBBookKeeping
        '
        Me.TSBBookKeeping.Image = CType(resources.GetObject("TSBBookKeeping.Image"), System.Drawing.Image)
        Me.TSBBookKeeping.Name = "TSBBookKeeping"
        Me.TSBBookKeeping.Size = New System.Drawing.Size(179, 22)
        Me.TSBBookKeeping.Text = "Bookkeeping"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'TSSLblUsername
        '
        Me.TSSLblUsername.Name = "TSSLblUsername"
        Me.TSSLblUsername.Size = New System.Drawing.Size(12, 22)
        Me.TSSLblUsername.Text = "-"
        '
        'TSBNotificationIcon
        '
        Me.TSBNotificationIcon.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSBNotificationIcon.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBNotificationIcon.Image = CType(resources.GetObject("TSBNotificationIcon.Image"), System.Drawing.Image)
        Me.TSBNotificationIcon.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBNotificationIcon.Name = "TSBNotificationIcon"
        Me.TSBNotificationIcon.Size = New System.Drawing.Size(23, 22)
        Me.TSBNotificationIcon.Text = "TSBNotificationIcon"
        Me.TSBNotificationIcon.ToolTipText = "Shrink to notification area"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSSLblGPlus, Me.TSSLblDBLocation})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 709)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1016, 22)
        Me.StatusStrip1.TabIndex = 11
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TSSLblGPlus
        '
        Me.TSSLblGPlus.BackColor = System.Drawing.SystemColors.Control
        Me.TSSLblGPlus.Image = CType(resources.GetObject("TSSLblGPlus.Image"), System.Drawing.Image)
        Me.TSSLblGPlus.IsLink = True
        Me.TSSLblGPlus.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.TSSLblGPlus.Name = "TSSLblGPlus"
        Me.TSSLblGPlus.Size = New System.Drawing.Size(53, 17)
        Me.TSSLblGPlus.Text = "+1 V2"
        Me.TSSLblGPlus.ToolTipText = "Follow SeldeBex V2 on Google+"
        '
        'TSSLblDBLocation
        '
        Me.TSSLblDBLocation.BackColor = System.Drawing.SystemColors.Control
        Me.TSSLblDBLocation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSLblDBLocation.ForeColor = System.Drawing.Color.Blue
        Me.TSSLblDBLocation.Name = "TSSLblDBLocation"
        Me.TSSLblDBLocation.Size = New System.Drawing.Size(11, 17)
        Me.TSSLblDBLocation.Text = "-"
        '
        'NISI
        '
        Me.NISI.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NISI.Icon = CType(resources.GetObject("NISI.Icon"), System.Drawing.Icon)
        '
        'TimerRegistered
        '
        Me.TimerRegistered.Enabled = True
        Me.TimerRegistered.Interval = 300000
        '
        'TimerMain
        '
        Me.TimerMain.Enabled = True
        Me.TimerMain.Interval = 10000
        '
        'PBarMain
        '
        Me.PBarMain.AccessibleRole = System.Windows.Forms.AccessibleRole.ProgressBar
        Me.PBarMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBarMain.Location = New System.Drawing.Point(646, 711)
        Me.PBarMain.Name = "PBarMain"
        Me.PBarMain.Size = New System.Drawing.Size(350, 18)
        Me.PBarMain.Step = 1
        Me.PBarMain.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PBarMain.TabIndex = 13
        Me.PBarMain.Visible = False
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1016, 731)
        Me.Controls.Add(Me.PBarMain)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Location = New System.Drawing.Point(1, 1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FrmMain"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TSDDBSettings As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TBSQuote As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBSInvoice As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBStockFUCK As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBSReturns As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBSContacts As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBSPO As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSBTest As System.Windows.Forms.ToolStripButton
    Friend WithEvents DatabaseOptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RepairCompactToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangePasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSBQuote As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBInvoice As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBPO As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBContacts As System.Windows.Forms.ToolStripButton
    Friend WithEvents DatabaseOptionsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateANewDB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMIOpenDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMIRepCom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMIBackupDB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMIChangePassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMIExit As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TSMFileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMILogout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TSSLblDBLocation As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSMISystemSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMHelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMIAboutSeldeBex As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMIRegisterSoftware As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMToolsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMICalculator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSBStock As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSMIVisitHomePage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMIYourHomePage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NISI As System.Windows.Forms.NotifyIcon
    Friend WithEvents TSBNotificationIcon As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSSLblUsername As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMIEmailClient As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMINotepad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMIHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimerRegistered As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents TSMIChangeHeaders As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMIQuoteHeader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMIInvoiceHeader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMIPurchaseOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSBMoreTools As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TSBRMA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSBFaultReporting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSBBulkContactCustomers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSBEmailCustomers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSBViaLetter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSBViaDefaultClient As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMIAdministerUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMIBookKeepingSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSBMoney As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TSBSP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSBBookKeeping As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PBarMain As System.Windows.Forms.ProgressBar
    Friend WithEvents TSMITopInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMITotd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMIOnlineHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMIEPoSHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSBInfoPanel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TimerCustInfoClock As System.Windows.Forms.Timer
    Friend WithEvents TSMIECommerce As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSSLblGPlus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSMIGPlus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMSendMessage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimerMain As System.Windows.Forms.Timer

End Class

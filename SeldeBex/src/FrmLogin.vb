Imports System.IO
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Windows.Forms
''' <summary>
''' Login window shown before the main form. On load it settles trial or registration state and the
''' database path from the settings file. When the credentials check succeeds it loads company
''' settings into shared globals, applies layout and EPoS options to FrmMain, then closes itself.
''' </summary>
Public Class FrmLogin
  ''' <summary>
  ''' Expiry date read from the last line of the trial date file; both SetInstallDate and
  ''' Check_Registration overwrite it.
  ''' </summary>
  Dim ExpiryDate As Date
  Private Sub FrmLogin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Restores full opacity on both forms whether the window closes after a login or by quitting,
    ' so FrmMain is not left faded.
    FrmMain.Opacity = 1
    Opacity = 1
    GC.Collect()
    ' Under Mono, libgdiplus breaks when fonts are released on the finalizer thread while the UI thread draws.
    GC.WaitForPendingFinalizers()
  End Sub
  Private Sub FrmLogin_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
    ' With On Error Resume Next any failing step, such as a missing settings line, is skipped and
    ' loading carries on with the next statement.
    On Error Resume Next
    LblVersion.Text = String.Format("V{0}", My.Application.Info.Version.ToString)
    LblCopyRight.Text = My.Application.Info.Copyright
    Text = My.Application.Info.ProductName
    FindDongle()
    ' Formatting zero as currency puts the current culture's currency symbol first, so the
    ' StartsWith test below is true only when the system culture uses the pound sign.
    Dim bPostcode_Activated As String = String.Format("{0:c}", 0.0) 'FYI: postcode lookup enabled - first character of string should be "£" if enabled
    ' A SoftwareID equal to this value marks the install as registered. The ID is cleared, the
    ' register menu item is hidden, and the unlock and dongle settings are rewritten instead of
    ' running Check_Registration.
    If SoftwareID = "7711395" Then 'auto enable postcode lookup (£) but hide from menu strip
      If (Country.EndsWith("(£)") And Not bPostcode_Activated.StartsWith("£")) Then LblOptions.Text = "Postcode lookup activated"
      SoftwareID = Nothing
      FrmMain.TSMIRegisterSoftware.Visible = False
      ' Each setting is replaced by deleting its line before inserting the new one, so the file
      ' never holds two lines with the same key.
      DeleteSettingsLine("Unlock Code = ")
      InsertSettingsLine("Unlock Code = 000000")
      DeleteSettingsLine("Dongled = ")
      InsertSettingsLine("Dongled = True")
    Else
      If (Country.EndsWith("(£)") And Not bPostcode_Activated.StartsWith("£")) Then LblOptions.Text = "Postcode lookup not activated"
      Check_Registration()
    End If
    ' Recentres the labels after their text is set, since the text can change their width.
    LblOptions.Left = (Width / 2) - (LblOptions.Width / 2)
    LblCopyRight.Left = (Width / 2) - (LblCopyRight.Width / 2)
    ' Check_DataBase must run before the tests below, because on a first run it is what points
    ' Database at the demo file.
    Check_DataBase()
    Alternate_Row_Colours()
    ' The info button, which shows the default login details, appears only when the path ends with
    ' the demo database file name.
    If Database.EndsWith("SeldeBex Database.sid") Then
      BtnInfo.Visible = True
    Else
      BtnInfo.Visible = False
    End If
    If Database = Nothing Or Not File.Exists(Database) Then
      MsgBox("Please use - File > Database Options > Open a database" & vbCrLf & _
      "and select the database you want to use", MsgBoxStyle.Critical, "Database not found")
      Me.Close()
      Exit Sub
    End If
    ' Deletes leftover installer files from the fixed install folder if they are present.
    If File.Exists("C:\Program Files\NormeRo\SeldeBex V2\setup.exe") Then
      Kill("C:\Program Files\NormeRo\SeldeBex V2\setup.exe")
    End If
    If File.Exists("C:\Program Files\NormeRo\SeldeBex V2\File.msi") Then
      Kill("C:\Program Files\NormeRo\SeldeBex V2\File.msi")
    End If
    'check if upgrading db, add new columns/tables
    NewUpdateDB.Check_ForNewTablesColumns()
    Load_UserName()
    Alt_DatagridColours()
  End Sub

  ''' <summary>
  ''' Returns the system directory path rather than a version number.
  ''' </summary>
  Function OSVersion() As String 'Find out which Operating system you are using.
    OSVersion = Environment.SystemDirectory.ToString
  End Function

  ''' <summary>
  ''' On the first call this creates the trial date file holding today plus 15 days, then encrypts
  ''' and hides it. On later calls it reads the expiry back and ends the program once that date is
  ''' reached. The file is set to Normal and decrypted before reading, then encrypted and hidden
  ''' again, because it is stored encrypted.
  ''' </summary>
  Sub SetInstallDate()
    On Error Resume Next
    If Not File.Exists(DateFile) Then
      CreateFile = File.CreateText(DateFile)
      CreateFile.Close()
      CreateFile.Flush()
      CreateFile.Dispose()
      WriteFile = File.AppendText(DateFile)
      ' For example, a first run on day N stores day N+15.
      WriteFile.WriteLine(Date.Today.AddDays(15))
      WriteFile.Close()
      WriteFile.Flush()
      WriteFile.Dispose()
      EncryptDecrypt.EncryptFile()
      File.SetAttributes(DateFile, FileAttributes.Hidden)
    Else 'Then file DateFile already exists
      File.SetAttributes(DateFile, FileAttributes.Normal)
      EncryptDecrypt.DecryptFile()
      ReadFile = File.OpenText(DateFile)
      ' Reads to the end, so ExpiryDate holds the last line of the file.
      While ReadFile.Peek <> -1
        ExpiryDate = ReadFile.ReadLine
      End While
      ReadFile.Close()
      ReadFile.Dispose()
      EncryptDecrypt.EncryptFile()
      File.SetAttributes(DateFile, FileAttributes.Hidden)
      ' The trial counts as expired on the stored day itself, not the day after.
      If Date.Today >= ExpiryDate Then 'if date file is expired or equals
        ' When no dongle flag is set, the trial message and registration run. When the flag is
        ' set, reaching expiry is reported as a missing USB key. In both cases End terminates the
        ' whole application at once.
        If ReadSettingsLine("Dongled = ") = False Or ReadSettingsLine("Dongled = ") = Nothing Then
          MsgBox("Your SeldeBex trial has expired" & vbCrLf & vbCrLf & _
          "If you like SeldeBex, please visit" & vbCrLf & _
          "www.billing-vendor.example and purchase the software" & vbCrLf & _
          vbCrLf & "Thank you for trying our software", MsgBoxStyle.Information)
          FrmRegister.RegisterSoftware()
          End
        Else
          MsgBox("Please plug in your USB software key" & vbCrLf & "SeldeBex will now close")
          End
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Decides between trial and registered use. The unlock code stored in settings is compared with
  ''' two codes derived from the C: drive's volume serial number. A match on either exits; any other
  ''' code is reset to the trial marker and SetInstallDate runs.
  ''' </summary>
  Sub Check_Registration()
    On Error Resume Next
    If SoftwareID = "7711395" Then 'auto regsitration for v2.3.3.8 (£)
      SoftwareID = Nothing
      FrmMain.TSMIRegisterSoftware.Visible = False
      Exit Sub
    End If
    SIUnlockCode = ReadSettingsLine("Unlock Code = ")
    ' The all-zero code is the trial marker. The date file is created or checked, then reread so
    ' the days remaining can be shown.
    If SIUnlockCode = "000000" Then
      SetInstallDate()
      EncryptDecrypt.DecryptFile()
      File.SetAttributes(DateFile, FileAttributes.Normal)
      ReadFile = File.OpenText(DateFile)
      Do While ReadFile.Peek <> -1
        ExpiryDate = ReadFile.ReadLine
      Loop
      ReadFile.Close()
      EncryptDecrypt.EncryptFile()
      File.SetAttributes(DateFile, FileAttributes.Hidden)
      ' Subtracting two Dates gives a TimeSpan, read here late-bound through Object. Fifteen days
      ' away shows "15 days remaining", and exactly 1 uses the singular.
      Dim DaysLeft As Object = ExpiryDate - Date.Today 'find out how many days
      GrpBoxLogin.ForeColor = Color.Red
      If DaysLeft.Days = 1 Then
        GrpBoxLogin.Text = "15 Day Trial Activated. " & DaysLeft.Days & " day remaining."
      Else
        GrpBoxLogin.Text = "15 Day Trial Activated. " & DaysLeft.Days & " days remaining."
      End If
    Else
      ' Reads the C: volume serial through the Scripting.FileSystemObject COM object. The expected
      ' unlock code is the last six digits of a numeric transform of that serial.
      Dim DriveString As Object = Nothing
      Dim WMI, Obj As Object, MyObj As Object
      WMI = CreateObject("Scripting.FileSystemObject")
      Obj = WMI.GetDrive(WMI.GetDriveName("c:\"))
      MyObj = Obj
      DriveString = Replace(MyObj.SerialNumber, "-", "") * 2
      DriveString = Split(DriveString, ".")(0)
      Dim FinalString As Object = Nothing
      FinalString = Split(((DriveString * 2 * Math.PI) / 7), ".")(0)
      FinalString = Split(FinalString, ".")(0)
      CheckUnLockCode = Strings.Right(Split((FinalString), ".")(0), 6)
      MyObj = Nothing
    End If
    'CHECK THE REAL REGISTER
    BKUnlockCode = Strings.Right(Split((CheckUnLockCode * 71171 * Math.PI), ".")(0), 6)
    If SIUnlockCode = CheckUnLockCode Then Exit Sub
    If SIUnlockCode = BKUnlockCode Then Exit Sub
    ' Any code that matches neither value is replaced by the trial marker, and the trial check
    ' runs, which may end the program.
    DeleteSettingsLine("Unlock Code = ")
    InsertSettingsLine("Unlock Code = 000000")
    SIUnlockCode = "000000"
    SetInstallDate()
  End Sub

  ''' <summary>
  ''' On a first run the settings hold "-" as the database path. The user is then shown the default
  ''' login details, and the path is set to the demo database in My Documents. If the read throws,
  ''' the jump to L0 skips the assignment and the current Database value is tested instead.
  ''' </summary>
  Sub Check_DataBase()
    On Error GoTo L0
    Database = ReadSettingsLine("Database = ")
L0:
    If Database = "-" Then
      MsgBox("PLEASE READ THE FOLLOWING INFORMATION:-" & vbCrLf & vbCrLf & _
             "Login to SeldeBex by using the following details:" & vbCrLf & vbCrLf & _
             "Username: ADMIN" & vbCrLf & _
             "Password: 1234" & vbCrLf & vbCrLf & _
             "Please practice with the fully working demo database provided." & vbCrLf & _
             "You can create your own new/empty database if you wish to do so." & vbCrLf & vbCrLf & _
             "Please contact us via email or telephone for any help on how to use SeldeBex." & vbCrLf & vbCrLf & _
             "Thank you.", MsgBoxStyle.Information)
      DeleteSettingsLine("Database = ")
      InsertSettingsLine("Database = " & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SeldeBex Database.sid")
      Database = ReadSettingsLine("Database = ")
      TxtPassword.Text = Nothing
      TxtPassword.Focus()
    End If
  End Sub

  ''' <summary>
  ''' A missing setting is written back as True so later reads find it. Otherwise the string is
  ''' converted to Boolean on assignment to AltDTGColours.
  ''' </summary>
  Sub Alternate_Row_Colours()
    On Error GoTo L0
    Dim AltColours As String = ReadSettingsLine("Alt Row Colours = ")
L0:
    If AltColours = Nothing Then
      DeleteSettingsLine("Alt Row Colours = ")
      InsertSettingsLine("Alt Row Colours = True")
      AltDTGColours = True
    Else
      AltDTGColours = AltColours
    End If
  End Sub

  ''' <summary>
  ''' Prefills the last user name and leaves the password empty. With no saved user, the default
  ''' demo login is filled in. Any error jumps past the focus call.
  ''' </summary>
  Sub Load_UserName()
    On Error GoTo L0
    Dim User As Object = ReadSettingsLine("Last User = ")
    If User = Nothing Then
      txtUsername.Text = "ADMIN"
      txtPassword.Text = "1234"
    Else
      txtUsername.Text = User
      txtPassword.Text = Nothing
    End If
    txtPassword.Focus()
L0:
  End Sub

  ''' <summary>
  ''' Applies the same defaulting as Alternate_Row_Colours, but reads straight into AltDTGColours;
  ''' both run at load.
  ''' </summary>
  Sub Alt_DatagridColours()
    On Error GoTo L0
    AltDTGColours = ReadSettingsLine("Alt Row Colours = ")
    If AltDTGColours = Nothing Then
      DeleteSettingsLine("Alt Row Colours = ")
      InsertSettingsLine("Alt Row Colours = True")
      AltDTGColours = True
    End If
L0:
  End Sub

  Public Sub BtnLogin_Click(sender As System.Object, e As System.EventArgs) Handles BtnLogin.Click
    Login()
  End Sub

  ''' <summary>
  ''' End stops the process after the close, so startup does not go on to FrmMain.
  ''' </summary>
  Private Sub BtnQuit_Click(sender As System.Object, e As System.EventArgs) Handles BtnQuit.Click
    Me.Close()
    End
  End Sub

  Private Sub TxtPassword_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtPassword.KeyDown
    If e.KeyCode = Keys.Enter Then Login()
  End Sub

  ''' <summary>
  ''' Checks the credentials with a parameterised query. OleDb binds the ? markers by position, so
  ''' parameters must be added as UserName then PassWord; their names are ignored. On success it
  ''' copies the user's row into shared globals, saves the name as Last User, configures FrmMain and
  ''' closes this form. On failure it clears the password. If the open or Read throws, LoginOK stays
  ''' False and the error message appears.
  ''' </summary>
  Sub Login()
    On Error Resume Next
    Dim Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
    Sql = "SELECT * FROM [tbUsers] WHERE UserName=? and PassWord=?"
    Cmd = New OleDbCommand(Sql, Con)
    Cmd.Parameters.AddWithValue("@UserName", TxtUsername.Text)
    Cmd.Parameters.AddWithValue("@PassWord", TxtPassword.Text)
    Con.Open()
    ' CloseConnection closes Con when Reader is closed.
    Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
    Dim LoginOK As Boolean = False
    LoginOK = Reader.Read
    If LoginOK Then
      Restrictions = Reader("Restrictions").ToString
      Username = Reader("FullName").ToString
      Useremail = Reader("Email").ToString
      DeleteSettingsLine("Last User = ")
      ' Saved in upper case, so Load_UserName shows it that way next time.
      InsertSettingsLine("Last User = " & UCase(TxtUsername.Text))
      FrmMain.ViewToolStrip()
      ' Company info is loaded before Check_Country because that check reads Country.
      Load_UrCompanyInfo()
      Check_FormSize()
      Check_ToolStripPosition()
      Free_Form_Text()
      Check_TotdLoadOption()
      Check_Country()
      Use_EPoS()
      PrinterCount = Printing.PrinterSettings.InstalledPrinters.Count 'Number of Printers 
      ' With EPoS off, the pole display and cash drawer are forced off. With it on, missing
      ' settings default to False before the port setup and pole display use them.
      If UseEPoS = False Then
        UseEPoS = False
        UsePoleDisplay = False
        UseCashDrawer = False
      Else
        EPoSPrnName = ReadSettingsLine("EPoS Printer = ")
        If EPoSPrnName = Nothing Then EPoSPrnName = False
        UsePoleDisplay = ReadSettingsLine("Use Pole Display = ")
        If UsePoleDisplay = Nothing Then UsePoleDisplay = False
        UseCashDrawer = ReadSettingsLine("Use Cash Drawer = ")
        If UseCashDrawer = Nothing Then UseCashDrawer = False
        PoSPortConfiguration()
        FrmInvoice.DisplayPoleInfo()
      End If
      FrmMain.Opacity = 1
      Me.Close()
    Else
      MsgBox("Incorrect Username or Password", MsgBoxStyle.OkOnly, "Login error")
      TxtPassword.Text = Nothing
      TxtPassword.Focus()
    End If
    Reader.Close()
    Con.Close()
    ' Appends the database file size to the status bar. Files under 1024 KB are shown in KB, for
    ' example 524288 bytes as 512 KB; larger files are shown in MB.
    FrmMain.TSSLblDBLocation.Text = "- Database location is " & Database
    Dim OpenDB As FileStream = File.OpenRead(Database)
    If (OpenDB.Length / 1024) < 1024 Then 'KB
      FrmMain.TSSLblDBLocation.Text = FrmMain.TSSLblDBLocation.Text & " (" & FormatNumber((OpenDB.Length / 1024), 0) & " KB)"
    Else 'MB
      FrmMain.TSSLblDBLocation.Text = FrmMain.TSSLblDBLocation.Text & " (" & FormatNumber((OpenDB.Length / 1024000), 2) & " MB)"
    End If
    OpenDB.Close()
  End Sub

  ''' <summary>
  ''' Shared, so it can reload company settings without a form instance; it reads only the first row
  ''' of tbHouseKeeping. Under Resume Next, a blank SMTP Port or SetCredDays makes CInt throw. The
  ''' global then keeps its previous value and reading continues with the next field.
  ''' </summary>
  Public Shared Sub Load_UrCompanyInfo()
    On Error Resume Next
    Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
    Sql = "SELECT * FROM [tbHouseKeeping]"
    Cmd = New OleDbCommand(Sql, Con)
    Con.Open()
    Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
    If Reader.Read Then
      UrCompanyName = Reader("Company Name").ToString
      UrCompanyAddress1 = Reader("Company Address1").ToString
      UrCompanyAddress2 = Reader("Company Address2").ToString
      UrCompanyAddress3 = Reader("Company Address3").ToString
      UrCompanyAddress4 = Reader("Company Address4").ToString
      UrCompanyAddress5 = Reader("Company Address5").ToString
      UrCompanyURL = Reader("Company URL").ToString
      UrCompanyTelephone = Reader("Company Phone").ToString
      UrCompanyFax = Reader("Company Fax").ToString
      UrCompanyNumber = Reader("Company Number").ToString
      UrCompanyVATNumber = Reader("Company VAT").ToString
      Country = Reader("Country").ToString
      TaxBand1 = Reader("Rate 1").ToString
      TaxBand2 = Reader("Rate 2").ToString
      TaxBand3 = Reader("Rate 3").ToString
      TaxBand1Name = Reader("Rate 1 Name").ToString
      TaxBand2Name = Reader("Rate 2 Name").ToString
      TaxBand3Name = Reader("Rate 3 Name").ToString
      DisplayInStockItems = Reader("Display In Stock Items").ToString 'should EPoS show in stock items
      SMTP = Reader("SMTP").ToString
      RegName = Reader("Reg Name").ToString
      USState = Reader("US State").ToString
      UrCompanyEmail = Reader("Company Email").ToString
      UserTitle1 = Reader("User Title 1").ToString
      UserTitle2 = Reader("User Title 2").ToString
      UserTitle3 = Reader("User Title 3").ToString
      UserTitle4 = Reader("User Title 4").ToString
      UserTitle5 = Reader("User Title 5").ToString
      UserTitle6 = Reader("User Title 6").ToString
      InvPrefix = Reader("Inv Prefix").ToString
      SMTPPort = CInt(Reader("SMTP Port").ToString)
      SMTPAuth = Reader("SMTP Auth").ToString
      SMTPUsername = Reader("SMTP Username").ToString
      SMTPPassword = Reader("SMTP Password").ToString
      SMTPSSLEncrypt = Reader("SMTP SSLEncrypt").ToString
      CreditDays = CInt(Reader("SetCredDays").ToString)
      WeightType = Reader("Weight Type").ToString
      DefaultInvText = Reader("Invoice Text").ToString
      UserTitle7 = Reader("User Title 7").ToString
      SellRateBandName1 = Reader("Band Name").ToString
      SellRateBandName2 = Reader("Band Name2").ToString
      SellRateBandName3 = Reader("Band Name3").ToString
    End If
    Con.Close()
    ' The three tax rates are also copied to the US/Canadian tax globals. The home page menu item
    ' is hidden when no company URL is set.
    USCanTax1 = TaxBand1
    USCanTax2 = TaxBand2
    USCanTax3 = TaxBand3
    If UrCompanyURL = Nothing Then
      FrmMain.TSMIYourHomePage.Visible = False
    Else
      FrmMain.TSMIYourHomePage.Visible = True
    End If
  End Sub

  ''' <summary>
  ''' When the setting is True, the main form is fixed at 802 by 572 in normal state; otherwise it
  ''' is maximised.
  ''' </summary>
  Sub Check_FormSize()
    If ReadSettingsLine("Form Size 8x6 = ") = True Then
      FrmMain.Width = 802
      FrmMain.Height = 572
      FrmMain.WindowState = FormWindowState.Normal
    Else
      FrmMain.WindowState = FormWindowState.Maximized
    End If
  End Sub

  Sub Check_ToolStripPosition()
    If ReadSettingsLine("Tool Strip Bottom = ") = True Then
      FrmMain.ToolStrip1.Dock = DockStyle.Bottom
    Else
      FrmMain.ToolStrip1.Dock = DockStyle.Top
    End If
  End Sub

  Sub Free_Form_Text()
    If ReadSettingsLine("Free Form Text = ") = True Then
      FreeFormTextBut = "True"
    Else
      FreeFormTextBut = "False"
    End If
  End Sub

  ''' <summary>
  ''' The tip-of-the-day form opens when this setting is True or missing.
  ''' </summary>
  Sub Check_TotdLoadOption()
    If ReadSettingsLine("Totd = ") = True Or ReadSettingsLine("Totd = ") = Nothing Then
      FrmTotd.Show()
    End If
  End Sub

  Sub Check_Country()
    Dim bPostcode_Activated As String = String.Format("{0:c}", 0.0) 'FYI: postcode lookup enabled - first character of string should be "£" if enabled
    ' Runs only for a pound-currency country on a system whose currency is not the pound. It sends
    ' the user to the system settings form, opened on tab index 2.
    If (Country.EndsWith("(£)") And Not bPostcode_Activated.StartsWith("£")) Then
      MsgBox("SeldeBex will now send you to the 'Main System Settings' screen." & vbCrLf & _
             "Please fill in as much as you can, starting with 'Your currency:'", MsgBoxStyle.Information)
      FrmSystemSettings.Show()
      FrmSystemSettings.TcSystemSettings1.SelectedIndex = 2
    End If
  End Sub

  Sub Use_EPoS()
    UseEPoS = ReadSettingsLine("Use EPoS = ")
    If UseEPoS = Nothing Then UseEPoS = False
  End Sub

  Private Sub BtnInfo_Click(sender As Object, e As System.EventArgs) Handles BtnInfo.Click
    MsgBox("This information button is only visible when you are using the demo database provided." & vbCrLf & _
    "It is NOT visible when you are using your own personal database." & vbCrLf & vbCrLf & _
    "If you are using the demo database and you have not changed the default password." & vbCrLf & _
    "You can login to SeldeBex by using the following details." & vbCrLf & vbCrLf & _
    "User name: ADMIN" & vbCrLf & _
    "Password: 1234", MsgBoxStyle.Information, "Default login details")
    TxtPassword.Focus()
  End Sub

  ''' <summary>
  ''' Each tick adds 0.05 to the opacity, so a full fade from 0 takes 20 ticks before the timer
  ''' stops itself.
  ''' </summary>
  Private Sub TmrOpacity_Tick(sender As System.Object, e As System.EventArgs) Handles TmrOpacity.Tick
    If Opacity < 1.00 Then
      Opacity = Opacity + 10 / 200
    Else
      TmrOpacity.Enabled = False
    End If
  End Sub

End Class

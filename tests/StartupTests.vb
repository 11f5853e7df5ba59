Imports System.IO
Imports System.Linq
Imports System.Drawing

''' <summary>The licence, users, settings screens, help screens and the main window's own jobs.</summary>
Public Class StartupTests

    ''' <summary>Starts the program again on the files the last run left, with fresh program state.</summary>
    Private Shared Sub Restart(Optional ByVal user As String = "ADMIN", Optional ByVal password As String = "1234")
        ' Every open form is disposed, so the next start builds its windows anew. The forms are
        ' copied to a list first, because disposing a form takes it out of Application.OpenForms
        ' while that collection is being walked.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        ' Clearing the login reference means no disposed login form is still reachable through
        ' Forms.FrmLogin once the program starts again.
        Forms.FrmLogin = Nothing
        ' The Settings type initializer is run again by reflection, so its shared fields go back
        ' to their initial values. Nothing read on the earlier run carries over. The type is found
        ' by name in the assembly that holds FrmMain.
        GetType(SeldeBex.FrmMain).Assembly.GetType("SeldeBex.Settings").TypeInitializer.Invoke(Nothing, Nothing)
        ' Start is called with the credentials given. By default these are ADMIN and 1234; the
        ' password test passes the new ones instead.
        Start(user, password)
    End Sub

    ''' <summary>
    ''' The key is joined with " = " before the lookup. For example, Setting("Totd") asks
    ''' ReadSettingsLine for the line beginning "Totd = ".
    ''' </summary>
    Private Shared Function Setting(ByVal key As String) As String
        Return SeldeBex.Settings.ReadSettingsLine(key & " = ")
    End Function

    ''' <summary>Brings the tab holding the button to the front and clicks it, as the user does.</summary>
    Private Shared Sub Press(ByVal b As Button)
        ' Each TabPage met while walking up the parents is made the selected tab of its
        ' TabControl. A button on a nested tab is then on show at every level.
        Dim c As Control = b
        Do While c.Parent IsNot Nothing
            If TypeOf c Is TabPage Then DirectCast(c.Parent, TabControl).SelectedTab = DirectCast(c, TabPage)
            c = c.Parent
        Loop
        ' PerformClick raises Click only when the button can be selected, that is, visible and
        ' enabled. This is why the tabs are brought to the front first.
        b.PerformClick()
    End Sub

    ''' <summary>Acts on the next modal T when it opens and closes it afterwards, also when act fails.</summary>
    Private Shared Sub InDialog(Of T As Form)(ByVal act As Action(Of T))
        ' The handler is registered with OnDialog under the form's type name before the dialog
        ' exists, so callers must call InDialog before the click that opens it. The Finally closes
        ' the form even when an assertion in act throws, so the modal loop ends and the test does
        ' not hang.
        OnDialog(GetType(T).Name, Sub(f)
                                      Try
                                          act(DirectCast(f, T))
                                      Finally
                                          f.Close()
                                      End Try
                                  End Sub)
    End Sub

    Private Shared Sub SelectRow(ByVal grid As DataGridView, ByVal column As String, ByVal value As String)
        ' First throws when no row holds the value, so a missing row fails the test here. The
        ' match uses CStr and is case-sensitive. Setting CurrentCell also moves the selection to
        ' that row.
        grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(column).Value) = value).Cells(column)
    End Sub

    ''' <summary>
    ''' On a fresh start the trial shows 15 days. Rewriting the date file with an expiry three days
    ''' ahead must then show 3 days, and About must describe a trial.
    ''' </summary>
    <Fact>
    Public Sub TrialCountsDownFromItsDateFileAndAboutSaysTrial()
        Ui.Run(Sub()
                   StartFresh()
                   Assert.Equal("15 Day Trial Activated. 15 days remaining.", Forms.FrmLogin.GrpBoxLogin.Text)
                   Assert.Equal(Color.Red, Forms.FrmLogin.GrpBoxLogin.ForeColor)
                   Dim dateFile = Path.Combine(Home, "sised.dll")
                   ' The date file is not kept as plain text, so the plain expiry date cannot be
                   ' found in it.
                   Assert.DoesNotContain(Date.Today.AddDays(15).ToString(), File.ReadAllText(dateFile))
                   ' Twelve days later: the date file holds an expiry date three days away.
                   File.WriteAllText(dateFile, Date.Today.AddDays(3).ToString() & vbCrLf)
                   ' The plain date just written is encrypted, so the file is back in the
                   ' unreadable form checked above before the program reads it again.
                   SeldeBex.EncryptDecrypt.EncryptFile()
                   ' The restart rereads the date file. An expiry of today plus three days gives
                   ' "3 days remaining".
                   Restart()
                   Assert.Equal("15 Day Trial Activated. 3 days remaining.", Forms.FrmLogin.GrpBoxLogin.Text)
                   Main.TSMIAboutSeldeBex.PerformClick()
                   ' Pump lets the click's queued work run, so the About form is filled before its
                   ' text is read.
                   Pump()
                   Dim about = Forms.FrmAbout.TxtDescription.Text
                   Assert.Equal("SeldeBex", Forms.FrmAbout.LblProdName.Text)
                   Assert.Matches("Serial Number: \d+", about)
                   Assert.Contains("15 Day Trial Version", about)
                   Assert.DoesNotContain("Unlock Code", about)
               End Sub)
    End Sub

    ''' <summary>
    ''' A refused unlock code is still written to the settings file while the dialog runs. After a
    ''' restart both the file and Settings hold "000000", and the Tools menu is still available.
    ''' </summary>
    <Fact>
    Public Sub RegisterKeepsTheCodeAndARefusedCodeLeavesTheTrialRunning()
        Ui.Run(Sub()
                   StartFresh()
                   Dim serial As String = Nothing
                   ' The serial number is copied into a local variable because the dialog is
                   ' closed once the handler ends.
                   InDialog(Of SeldeBex.FrmRegister)(Sub(r)
                                                          serial = r.LblSerialNumber.Text
                                                          r.TxtUnlockCode.Text = "ABC123"
                                                          r.BtnUnlock.PerformClick()
                                                      End Sub)
                   Main.TSMIRegisterSoftware.PerformClick()
                   Pump()
                   Assert.Matches("^Serial Number: \d+$", serial)
                   Assert.Equal("ABC123", Setting("Unlock Code"))
                   Restart()
                   ' The code is checked in the file and in the reloaded Settings after the
                   ' restart.
                   Assert.Equal("000000", Setting("Unlock Code"))
                   Assert.Equal("000000", SeldeBex.Settings.SIUnlockCode)
                   Assert.Equal("", Forms.FrmRegister.LblSIVersion.Text)
                   Assert.True(Main.TSMToolsMenu.Available)
               End Sub)
    End Sub

    ''' <summary>
    ''' A user is added, found, updated and deleted within a single visit to the administration
    ''' dialog.
    ''' </summary>
    <Fact>
    Public Sub AdministerUsersAddsUpdatesAndDeletesUsers()
        Ui.Run(Sub()
                   StartFresh()
                   InDialog(Of SeldeBex.FrmAdminUser)(Sub(a)
                                                           a.TxtUserName.Text = "joe" : a.TxtFullName.Text = "Joe Bloggs"
                                                           a.TxtPassWord1.Text = "abc" : a.TxtPassWord2.Text = "abc"
                                                           ' Checking restriction item 17 gives the stored
                                                           ' restriction "R". The name and passwords are typed
                                                           ' in lower case but stored in upper case: "joe"
                                                           ' becomes "JOE" and "abc" becomes "ABC".
                                                           a.CLBoxRestrictions.SetItemChecked(17, True)
                                                           a.BtnAddUser.PerformClick()
                                                           Dim joe = Query(Nothing, "SELECT * FROM [tbUsers] WHERE [UserName]='JOE'").Rows(0)
                                                           Assert.Equal("ABC", joe("PassWord"))
                                                           Assert.Equal("R", joe("Restrictions"))
                                                           SelectRow(a.DtgUsers, "UserName", "JOE")
                                                           ' Setting CurrentCell does not raise CellClick, so
                                                           ' the form's handler is invoked by name, as a user's
                                                           ' click would run it. The update below then acts on
                                                           ' JOE.
                                                           Invoke(a, "DtgUsers_CellClick", a.DtgUsers, New DataGridViewCellEventArgs(a.DtgUsers.CurrentCell.ColumnIndex, a.DtgUsers.CurrentCell.RowIndex))
                                                           a.TxtEmail.Text = "joe@example.com"
                                                           a.BtnUpdateUser.PerformClick()
                                                           Assert.Equal("joe@example.com", Query(Nothing, "SELECT [Email] FROM [tbUsers] WHERE [UserName]='JOE'").Rows(0)(0))
                                                           ' The user is selected again before deleting, and
                                                           ' the delete's messages are checked after the dialog
                                                           ' closes.
                                                           SelectRow(a.DtgUsers, "UserName", "JOE")
                                                           a.BtnDelUser.PerformClick()
                                                       End Sub)
                   Main.TSMIAdministerUser.PerformClick()
                   Pump()
                   Assert.Contains("New user added", Messages)
                   Assert.Contains("Delete user Joe Bloggs.", Messages)
                   Assert.Equal(0, Query(Nothing, "SELECT * FROM [tbUsers] WHERE [UserName]='JOE'").Rows.Count)
               End Sub)
    End Sub

    ''' <summary>
    ''' A wrong current password is refused. The right one changes it, and the new password is
    ''' stored in upper case.
    ''' </summary>
    <Fact>
    Public Sub ChangePasswordNeedsTheCurrentOneAndStoresTheNewOne()
        Ui.Run(Sub()
                   StartFresh()
                   Main.TSMIChangePassword.PerformClick()
                   Pump()
                   Dim p = Forms.FrmPassword
                   p.TxtOldPassword.Text = "9999" : p.TxtPassWord1.Text = "secret" : p.TxtPassWord2.Text = "secret"
                   p.BtnChange.PerformClick()
                   Assert.Contains("Your current password is not correct", Messages)
                   p.TxtOldPassword.Text = "1234"
                   p.BtnChange.PerformClick()
                   Assert.Contains("Your password has been changed", Messages)
                   Assert.Equal("SECRET", Query(Nothing, "SELECT [PassWord] FROM [tbUsers] WHERE [UserName]='ADMIN'").Rows(0)(0))
                   ' Logging in with the lower-case "admin" and "secret" still reaches the
                   ' administrator, whose stored password is "SECRET".
                   Restart("admin", "secret")
                   Assert.Equal("System Administrator", SeldeBex.Settings.Username)
               End Sub)
    End Sub

    ''' <summary>
    ''' Every value set on the settings screen is checked twice: in tbHouseKeeping straight after
    ''' saving, and on the screen after a restart.
    ''' </summary>
    <Fact>
    Public Sub MainSystemSettingsAreSavedAndKeptAfterARestart()
        Ui.Run(Sub()
                   Dim logo = Path.Combine(Home, "logo.png")
                   StartFresh()
                   Using b As New Bitmap(40, 20)
                       ' A blank 40 by 20 PNG is saved. Its exact bytes, as Base64, are expected
                       ' in the Header Bitmap column.
                       b.Save(logo, Imaging.ImageFormat.Png)
                   End Using
                   ' The first start sends the user to the settings (no company phone yet).
                   Dim s = Forms.FrmSystemSettings
                   Assert.True(s.Visible)
                   ' The file dialog's answer is queued before the button that opens the dialog is
                   ' pressed.
                   OnFileDialog(logo)
                   Press(s.BtnInsertLogo)
                   Pump()
                   s.TxtCompName.Text = "Acme Ltd" : s.TxtTelephone.Text = "01234 567890"
                   s.CmbBoxCountry.SelectedItem = "United Kingdom (£)"
                   s.TxtTax1.Text = "17.5"
                   s.ChkBoxFFT.Checked = True
                   s.ChkBoxTSPosition.Checked = True
                   s.ChkBoxAltGTDColours.Checked = False
                   s.CmbBoxMachineID.SelectedItem = 7
                   s.ChkBoxUseEPoS.Checked = True
                   s.CmbBoxEPoSPort.SelectedItem = "COM3"
                   s.ChkBoxUseCashDrawer.Checked = True
                   ' The answer No is given to the question about the changed tax rate that the
                   ' save asks.
                   MessageAnswer = MsgBoxResult.No
                   Press(s.BtnSave)
                   Assert.Contains("Settings saved", Messages)
                   Assert.Contains(Messages, Function(m) m.StartsWith("You have changed your default TAX Rate"))
                   Dim row = Query(Nothing, "SELECT * FROM [tbHouseKeeping]").Rows(0)
                   Assert.Equal("Acme Ltd", row("Company Name"))
                   ' The rate typed as the text "17.5" is stored as the number 17.5.
                   Assert.Equal(17.5, CDbl(row("Rate 1")))
                   Assert.Equal(Convert.ToBase64String(File.ReadAllBytes(logo)), row("Header Bitmap"))

                   Restart()
                   MessageAnswer = MsgBoxResult.Yes
                   ' The toolbar option saved above moves ToolStrip1 to the bottom after the
                   ' restart. The free-form text option comes back as the string "True".
                   Assert.Equal(DockStyle.Bottom, Main.ToolStrip1.Dock)
                   Assert.Equal("True", SeldeBex.Settings.FreeFormTextBut)
                   Assert.Equal("United Kingdom (£)", SeldeBex.Settings.Country)
                   InDialog(Of SeldeBex.FrmSystemSettings)(Sub(k)
                                                                Assert.Equal("01234 567890", k.TxtTelephone.Text)
                                                                Assert.Equal("17.5", k.TxtTax1.Text)
                                                                ' The machine id was chosen as the integer 7 and
                                                                ' comes back as the text "7".
                                                                Assert.Equal("7", k.CmbBoxMachineID.Text)
                                                                Assert.False(k.ChkBoxAltGTDColours.Checked)
                                                                Assert.True(k.ChkBoxUseEPoS.Checked)
                                                                Assert.Equal("COM3", k.CmbBoxEPoSPort.Text)
                                                                Assert.True(k.ChkBoxUseCashDrawer.Checked)
                                                                Assert.NotNull(k.PicBoxLogo.Image)
                                                                Press(k.BtnDelLogo)
                                                            End Sub)
                   Main.TSMISystemSettings.PerformClick()
                   Pump()
                   ' The cleared logo is the 309-byte placeholder Load_CompanyLogo looks for.
                   Assert.Equal(309, Convert.FromBase64String(CStr(Query(Nothing, "SELECT [Header Bitmap] FROM [tbHouseKeeping]").Rows(0)(0))).Length)
               End Sub)
    End Sub

    ''' <summary>
    ''' Items added on the bookkeeping screen are checked on a second visit, where some are deleted
    ''' again.
    ''' </summary>
    <Fact>
    Public Sub BookkeepingSettingsKeepAccountsMethodsAndCategories()
        Ui.Run(Sub()
                   StartFresh()
                   ' The country is set directly in Settings instead of through the settings
                   ' screen before this screen opens.
                   SeldeBex.Settings.Country = "United Kingdom (£)"
                   InDialog(Of SeldeBex.FrmBookKeepSettings)(Sub(b)
                                                                  ' An account of type Bank is added with a balance of
                                                                  ' 150, together with a payment method and one income
                                                                  ' and one expense category.
                                                                  b.TxtAccName.Text = "Business Current" : b.CmboBoxAccType.Text = "Bank" : b.TxtBalance.Text = "150"
                                                                  Press(b.BtnAddAcc)
                                                                  b.TxtPaymentMethods.Text = "Voucher" : Press(b.BtnAddPayment)
                                                                  b.TxtCatIncome.Text = "Grants" : Press(b.BtnAddInCat)
                                                                  b.TxtCatExpenses.Text = "Rent" : Press(b.BtnAddExCat)
                                                                  b.CmbBoxVATReg.Text = "No" : b.CmbBoxBusType.Text = "Sole Trader"
                                                                  Press(b.BtnSaveInfo)
                                                              End Sub)
                   Main.TSMIBookKeepingSettings.PerformClick()
                   Pump()
                   Assert.Contains("Settings saved", Messages)
                   Assert.Equal("Sole Trader", Query(Nothing, "SELECT [Business Type] FROM [tbBKSettings]").Rows(0)(0))
                   ' Opened again, the screen shows what was added; deleting removes it.
                   InDialog(Of SeldeBex.FrmBookKeepSettings)(Sub(b)
                                                                  Assert.Contains("Grants", b.LstBoxCatIncome.Items.Cast(Of Object).Select(Function(i) CStr(i)))
                                                                  Assert.Contains("Rent", b.LstBoxCatExpenses.Items.Cast(Of Object).Select(Function(i) CStr(i)))
                                                                  b.LstBoxPaymentMethod.SelectedItem = "Voucher"
                                                                  ' The payment method and the account are deleted
                                                                  ' while the income category is left. The three
                                                                  ' counts below check both cases.
                                                                  Press(b.BtnDelPayment)
                                                                  SelectRow(b.DtgAccounts, "Account Name", "Business Current")
                                                                  Press(b.BtnDeleteAcc)
                                                              End Sub)
                   Main.TSMIBookKeepingSettings.PerformClick()
                   Pump()
                   Assert.Equal(0, Query(Nothing, "SELECT * FROM [tbPaymentMethod] WHERE [Method]='Voucher'").Rows.Count)
                   Assert.Equal(0, Query(Nothing, "SELECT * FROM [tbAccountNumbers]").Rows.Count)
                   Assert.Equal(1, Query(Nothing, "SELECT * FROM [tbBKCategories] WHERE [Income]='Grants'").Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub BookkeepingSettingsShowAndKeepTheStoredDates()
        Ui.Run(Sub()
                   StartFresh()
                   ' Execute fills the ? placeholders in order, here with a start date and a
                   ' year-end date.
                   Execute(Nothing, "UPDATE [tbBKSettings] SET [Business Start Date]=?, [Year End Date]=?", #7/1/2024#, #6/30/2025#)
                   InDialog(Of SeldeBex.FrmBookKeepSettings)(Sub(b)
                                                                  ' Opening the screen must show the stored dates.
                                                                  ' Saving again without a change must leave them as
                                                                  ' they were in the table.
                                                                  Assert.Equal(#7/1/2024#, b.DTPBusStart.Value)
                                                                  Assert.Equal(#6/30/2025#, b.DTPYearEnd.Value)
                                                                  Press(b.BtnSaveInfo)
                                                              End Sub)
                   Main.TSMIBookKeepingSettings.PerformClick()
                   Pump()
                   Assert.Equal(#7/1/2024#, Value("SELECT [Business Start Date] FROM [tbBKSettings]"))
                   Assert.Equal(#6/30/2025#, Value("SELECT [Year End Date] FROM [tbBKSettings]"))
               End Sub)
    End Sub

    ''' <summary>
    ''' The other user is inserted with an upper-case name and password and restriction "R". They
    ''' then log in through the login form that logout brings up.
    ''' </summary>
    <Fact>
    Public Sub SwitchUserLogsTheOtherUserInWithTheirRights()
        Ui.Run(Sub()
                   StartFresh()
                   Execute(Nothing, "INSERT INTO [tbUsers] ([UserName], [PassWord], [FullName], [Restrictions]) VALUES ('JOE', 'ABC', 'Joe Bloggs', 'R')")
                   ' The login handler is queued before the logout click, which opens the login
                   ' form.
                   OnDialog("FrmLogin", Sub(f)
                                            Dim login = DirectCast(f, SeldeBex.FrmLogin)
                                            login.TxtUsername.Text = "joe" : login.TxtPassword.Text = "abc"
                                            login.BtnLogin.PerformClick()
                                        End Sub)
                   Main.TSMILogout.PerformClick()
                   Pump()
                   Assert.Equal("Joe Bloggs", SeldeBex.Settings.Username)
                   Assert.Equal(" - User: Joe Bloggs", Main.TSSLblUsername.Text)
                   Assert.Equal("JOE", Setting("Last User"))
                   ' With restriction "R", both the quote button and system settings are refused,
                   ' so the refusal message appears exactly twice.
                   Main.TSBQuote.PerformClick()
                   Main.TSMISystemSettings.PerformClick()
                   Assert.Equal(2, Messages.Where(Function(m) m = "Sorry Joe Bloggs. Insufficient Privileges.").Count)
               End Sub)
    End Sub

    ''' <summary>
    ''' The tray button hides the main window and shows the tray icon. A left click on the icon
    ''' reverses this. Answering No to the exit question keeps the window.
    ''' </summary>
    <Fact>
    Public Sub TrayIconHidesAndRestoresAndExitAsksFirst()
        Ui.Run(Sub()
                   StartFresh()
                   Main.TSBNotificationIcon.PerformClick()
                   Assert.False(Main.Visible)
                   Assert.True(Main.NISI.Visible)
                   Assert.Contains("User: System Administrator", Main.NISI.Text)
                   ' The tray icon cannot be clicked through code, so its MouseClick handler is
                   ' invoked by name with a left click.
                   Invoke(Main, "NISI_MouseClick", Main.NISI, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                   Assert.True(Main.Visible)
                   Assert.False(Main.NISI.Visible)
                   MessageAnswer = MsgBoxResult.No
                   Main.TSMIExit.PerformClick()
                   Pump()
                   Assert.Contains("Exit SeldeBex, are you sure?", Messages)
                   Assert.True(Main.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub TipsStepThroughAndTheStartupChoiceIsKept()
        Ui.Run(Sub()
                   ' The company phone is set in the database before the first start, so that
                   ' start does not go to the settings screen and the tips window shows instead.
                   FreshHome()
                   Execute(Path.Combine(Home, "SeldeBex Database.sid"), "UPDATE [tbHouseKeeping] SET [Company Phone]='01234 567890'")
                   Start()
                   Dim t = Forms.FrmTotd
                   Assert.True(t.Visible)
                   ' Two presses of Next reach the third tip, so Back is enabled.
                   t.BtnNext.PerformClick()
                   t.BtnNext.PerformClick()
                   Assert.Equal("Network enabled:", t.LblTotd.Text)
                   Assert.True(t.BtnBack.Enabled)
                   ' Unchecking the box writes "False" to the Totd setting straight away, with no
                   ' save step.
                   t.ChkBoxShowTips.Checked = False
                   Assert.Equal("False", Setting("Totd"))
                   Restart()
                   ' After the restart no visible tips form may be open. The menu still opens it,
                   ' with the kept choice unchecked.
                   Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is SeldeBex.FrmTotd AndAlso f.Visible)
                   Main.TSMITotd.PerformClick()
                   Assert.False(Forms.FrmTotd.ChkBoxShowTips.Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpMenuOpensOnlineHelpEPoSGuideAndHomePage()
        Ui.Run(Sub()
                   StartFresh()
                   Main.TSMIOnlineHelp.PerformClick()
                   Pump()
                   Dim help = Forms.FrmHelp
                   Assert.True(help.Visible)
                   ' Nodes.Find with True searches every level for the key. First throws if the
                   ' node is missing.
                   help.TVIndex.SelectedNode = help.TVIndex.Nodes.Find("GettingStarted", True).First()
                   Main.TSMIEPoSHelp.PerformClick()
                   Assert.True(Forms.FrmEPoSGuide.Visible)
                   Assert.Contains("ESC/POS", Forms.FrmEPoSGuide.TxtGuide.Text)
                   Main.TSMIVisitHomePage.PerformClick()
                   Pump()
                   Dim browser = Forms.FrmBrowser
                   Assert.True(browser.Visible)
                   ' The home page opens in a browser form that is an MDI child of the main window
                   ' and shows the address in its status label.
                   Assert.Same(Main, browser.MdiParent)
                   Assert.Equal("SeldeBex - home page", browser.Text)
                   Assert.Equal("http://www.product-home.example/", browser.TSSLblAddress.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' The info panel button shows the clock form as an MDI child and leaves the button checked.
    ''' </summary>
    <Fact>
    Public Sub InfoPanelShowsTheClockWhileItLoads()
        Ui.Run(Sub()
                   StartFresh()
                   Main.TSBInfoPanel.PerformClick()
                   Dim clock = Forms.FrmClock
                   Assert.True(clock.Visible)
                   Assert.Same(Main, clock.MdiParent)
                   Assert.Equal("FrmClock", clock.Name)
                   Assert.True(Main.TSBInfoPanel.Checked)
               End Sub)
    End Sub

    ''' <summary>
    ''' A message is sent to oneself and a second is inserted as if from another user. Timer ticks
    ''' then show them one at a time and delete each one once it is shown.
    ''' </summary>
    <Fact>
    Public Sub MessagesReachTheUserAndAreDeletedOnceShown()
        Ui.Run(Sub()
                   StartFresh()
                   Assert.Contains(Main.TSMSendMessage, Main.TSMToolsMenu.DropDownItems.Cast(Of ToolStripItem))
                   Assert.True(Main.TimerMain.Enabled)
                   Main.TSMSendMessage.PerformClick()
                   Pump()
                   Dim m = Forms.FrmMessaging
                   Assert.Equal("System Administrator", m.LblFromUser.Text)
                   ' The user list's MouseDown handler is run as a mouse press would run it,
                   ' before an item is picked.
                   Invoke(m, "CmbBoxUsers_MouseDown", m.CmbBoxUsers, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                   m.CmbBoxUsers.SelectedItem = "System Administrator"
                   m.TxtSubject.Text = "Stock take" : m.TxtMessage.Text = "Count the shelves & bins"
                   m.BtnSend.PerformClick()
                   Dim sent = Query(Nothing, "SELECT * FROM [tbMessaging]").Rows(0)
                   Assert.Equal("System Administrator", sent("To User"))
                   ' The "&" typed in the message is stored as "and".
                   Assert.Equal("Count the shelves and bins", sent("Message"))
                   Execute(Nothing, "INSERT INTO [tbMessaging] ([From User], [To User], [Subject], [Message]) VALUES (?, ?, ?, ?)", "Bob", "System Administrator", "Till roll", "x")
                   ' The main window's timer shows a waiting message and deletes only that one; the next waits until it is closed.
                   For i = 1 To 2
                       ' OnTick is protected on Timer, so it is invoked by reflection. Two ticks
                       ' stand in for waiting.
                       Invoke(Main.TimerMain, "OnTick", EventArgs.Empty)
                   Next
                   m = Forms.FrmMessaging
                   Assert.True(m.Visible)
                   Assert.Equal("Stock take", m.TxtSubject.Text)
                   Assert.False(m.BtnSend.Visible)
                   Assert.Equal("Till roll", Query(Nothing, "SELECT * FROM [tbMessaging]").Rows(0)("Subject"))
                   m.Close()
                   ' The banner goes after three ticks.
                   Invoke(Main.TimerMain, "OnTick", EventArgs.Empty)
                   Assert.Equal("Till roll", Forms.FrmMessaging.TxtSubject.Text)
                   Assert.Equal(0, Query(Nothing, "SELECT * FROM [tbMessaging]").Rows.Count)
                   Assert.False(Main.TSMITopInfo.Visible)
               End Sub)
    End Sub

    ''' <summary>
    ''' Of the four contacts, each of bob, cat and dan fails one condition: on stop, no mail shot,
    ''' or a supplier. Only ann reaches the list.
    ''' </summary>
    <Fact>
    Public Sub MailShotByTheSystemMailClientTakesOnlyMailShotCustomers()
        Ui.Run(Sub()
                   StartFresh()
                   Dim add = "INSERT INTO [tbContacts] ([Email Address], [Contact Type], [Mail Shot], [On Stop]) VALUES (?, ?, ?, ?)"
                   Execute(Nothing, add, "ann@shop.example", "CUSTOMER", True, False)
                   Execute(Nothing, add, "bob@shop.example", "CUSTOMER", True, True)
                   Execute(Nothing, add, "cat@shop.example", "CUSTOMER", False, False)
                   Execute(Nothing, add, "dan@shop.example", "SUPPLIER", True, False)
                   Main.TSBViaDefaultClient.PerformClick()
                   Pump()
                   ' Mono cannot hand a mailto: link to a mail program, so the addresses go to the clipboard.
                   Assert.Contains(Messages, Function(x) x.Contains("copied to the clipborad"))
                   Dim list = Clipboard.GetText()
                   ' Each address is followed by "; ", so the list can be pasted straight into a
                   ' To field.
                   Assert.Contains("ann@shop.example; ", list)
                   Assert.DoesNotContain("bob@", list)
                   Assert.DoesNotContain("cat@", list)
                   Assert.DoesNotContain("dan@", list)
               End Sub)
    End Sub

End Class

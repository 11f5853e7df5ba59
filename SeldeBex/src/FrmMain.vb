' Runs the main MDI window that the program's other screens open inside, and decides which screens
' a user may reach from the login, the unlock codes and per-user restriction letters. Loading
' copies the demo database on first run, shows the login dialog, checks the C: drive serial
' against banned and expired lists, sets toolbar visibility and then makes sure company details
' exist. Each toolbar button checks Settings.Restrictions, reopens its form as a child of this
' window and then calls UnCheck_Toolbar_Buttons so that only the active child's button stays
' checked. Menu items compact, back up or switch the database and open help, browser pages and
' outside tools, while TimerMain polls tbMessaging for the logged-in user. Database work shares
' Settings.Sql, Settings.Cmd, Settings.Con and Settings.Reader, so each method overwrites what the
' previous one left in them.
Imports System.Data.OleDb
Imports System.Math
Imports System.Net.Mail
Imports System.IO
Imports ATSMS.ServiceHandler
Imports ConceptCave.WaitCursor
Public Class FrmMain
    ''' <summary>
    ''' Counts TimerMain ticks since the top info menu item was last hidden; TimerMain_Tick puts it
    ''' back to 0 when it reaches TopMessageNumber.
    ''' </summary>
    Private TopMessageCounter As Integer = 0
    ''' <summary>
    ''' Tick count after which TSMITopInfo is hidden and blanked. With 3 and a start of 0, the third
    ''' tick raises the counter to 3, hides the item and restarts the count, so this repeats every
    ''' third tick.
    ''' </summary>
    Private TopMessageNumber As Integer = 3

    ''' <summary>
    ''' Order matters here: the login dialog has to close before the serial check and ViewToolStrip
    ''' read Settings.Username, and everything after the login depends on the database and user it
    ''' leaves in Settings.
    ''' </summary>
    Private Sub FrmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' First run only. When no demo database exists in My Documents, it is copied there from
        ' the program folder, and so is the settings file (then hidden) unless the user's is
        ' there already.
        If Not System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SeldeBex Database.sid") Then
            FileCopy(Application.StartupPath & "\SeldeBex Database.sid", Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SeldeBex Database.sid")
            If Not System.IO.File.Exists(Settings.SISettingsFile) Then
                FileCopy(Application.StartupPath & "\SI Settings.inf", Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SI Settings.inf")
                System.IO.File.SetAttributes(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SI Settings.inf", IO.FileAttributes.Hidden)
            End If
        End If

        ApplicationWaitCursor.Cursor = Cursors.WaitCursor
        Me.Text = My.Application.Info.ProductName
        ' Printing under Mono (Settings.PrintingUnderMono), removed first so that it is joined once.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            Application.RemoveMessageFilter(PrintingUnderMono.Hook)
            Application.AddMessageFilter(PrintingUnderMono.Hook)
        End If
        ' FrmLogin is shown with ShowDialog, so nothing below runs until the login window has
        ' closed.
        Load_Login()

        ' Can set Settings.Username to Nothing, and then the ViewToolStrip call below hides every
        ' screen button.
        BannedExpired_Serials()
        ' Only these two country settings relabel the stock button; any other value keeps the
        ' designer text.
        If Settings.Country = "United States ($)" Or Settings.Country = "Canadian ($)" Then
            TSBStock.Text = "Inventory"
        End If
        ' Must run before the unlock-code branch below, which hides TSBInfoPanel and TSBMoreTools
        ' after ViewToolStrip has just made them visible.
        Call ViewToolStrip()
        ' From here on, any runtime error, including one raised inside Check_CompDetails, is
        ' skipped and execution resumes at the next statement, so a failed database read does not
        ' stop the window from loading.
        On Error Resume Next
        ' There are three outcomes. Matching codes mark the bookkeeping edition and leave the
        ' toolbar as ViewToolStrip set it. An SI code of "000000" only clears the register label.
        ' Any other code is the standard edition, which keeps Quote visible and hides the info
        ' panel, bookkeeping, tools and their separators.
        If Not Settings.SIUnlockCode = Settings.BKUnlockCode Then
            If Settings.SIUnlockCode = "000000" Then
                FrmRegister.LblSIVersion.Text = Nothing
            Else
                FrmRegister.LblSIVersion.Text = "Standard Code"
                TSBQuote.Visible = True
                TSBInfoPanel.Visible = False
                ToolStripSeparator13.Visible = False
                TSMIBookKeepingSettings.Visible = False
                TSBBookKeeping.Visible = False
                TSMToolsMenu.Visible = False
                TSBMoreTools.Visible = False
                ToolStripSeparator16.Visible = False
            End If
        Else
            FrmRegister.LblSIVersion.Text = "Bookkeeping Code"
        End If
        Call Check_CompDetails()
    End Sub

    ''' <summary>
    ''' Answering No sets e.Cancel, so the window stays open; FrmInvoice.DisplayPoleInfo is called
    ''' whatever the answer. TSMIExit_Click leaves through End, which does not raise this event.
    ''' </summary>
    Private Sub FrmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If MessageBox.Show("Exit SeldeBex" & vbCrLf & "    Are you sure?", "SeldeBex", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            e.Cancel = True
        End If
        FrmInvoice.DisplayPoleInfo()
    End Sub

    ''' <summary>
    ''' With no user, blanks the status labels, hides all nine screen buttons and stops. With a
    ''' user, sets the top info text and shows the same nine buttons again.
    ''' </summary>
    Public Sub ViewToolStrip()
        'this checks to see what toolstrip buttons are view for the current login user - on startup
        On Error Resume Next
        If Settings.Username = Nothing Then
            TSSLblUsername.Text = Nothing
            TSSLblDBLocation.Text = Nothing
            TSBInfoPanel.Visible = False
            TSBQuote.Visible = False
            TSBInvoice.Visible = False
            TSBPO.Visible = False
            TSBStock.Visible = False
            TSBRMA.Visible = False
            TSBContacts.Visible = False
            TSBMoreTools.Visible = False
            TSBMoney.Visible = False
            Exit Sub
        End If

        ' The demo message takes precedence over the registration text whenever the database path
        ' ends with the demo file name. When neither case applies, TSMITopInfo keeps whatever text
        ' it already had.
        If Settings.Database.EndsWith("SeldeBex Database.sid") Then
            TSMITopInfo.Text = "-  You are using the demo database - Please use the online help manual on how to use SeldeBex"
        ElseIf Settings.RegisteredTo <> "- " Then
            TSMITopInfo.Text = "-  Software key registered to " & Settings.RegisteredTo
        End If

        TSSLblUsername.Text = " - User: " & Settings.Username.ToString()
        TSBInfoPanel.Visible = True
        TSBQuote.Visible = True
        TSBInvoice.Visible = True
        TSBPO.Visible = True
        TSBStock.Visible = True
        TSBRMA.Visible = True
        TSBContacts.Visible = True
        TSBMoreTools.Visible = True
        TSBMoney.Visible = True
    End Sub

    ''' <summary>
    ''' Reads only the first row of tbHouseKeeping. When there is no row, or its Company Phone is
    ''' blank, the user is sent to the system settings form on its third tab (index 2) to fill in
    ''' company details.
    ''' </summary>
    Public Sub Check_CompDetails()
        Dim CmpPhone As String = Nothing

        Dim HKCon As Object = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Sql = "SELECT * FROM [tbHouseKeeping]"
        Settings.Cmd = New OleDbCommand(Settings.Sql, HKCon)
        HKCon.Open()
        ' CloseConnection ties the connection to the reader, so closing the reader also closes the
        ' connection; HKCon is closed explicitly just after as well.
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Settings.Reader.Read Then
            CmpPhone = Settings.Reader("Company Phone").ToString
        End If
        HKCon.close()
        ' In Visual Basic an empty string compares equal to Nothing, so a blank phone field
        ' triggers this just as a missing row does.
        If CmpPhone = Nothing Then
            FrmTotd.Close()
            MsgBox("SeldeBex will now send you to the 'Main System Settings' screen" & vbCrLf & "Please fill in as much as you can, starting with 'Select your currency:'", MsgBoxStyle.Information)
            FrmSystemSettings.Show()
            FrmSystemSettings.TcSystemSettings1.SelectedIndex = 2
        End If
    End Sub

    ''' <summary>
    ''' Clears the check state of every screen button, then lets Current_ActiveMdiChild check the
    ''' one that matches the active child. Callers run this after Show, so the form just opened is
    ''' the one found. For example, after TSBPO_Click opens FrmPO, all buttons are cleared and TSBPO
    ''' alone is checked again.
    ''' </summary>
    Public Sub UnCheck_Toolbar_Buttons()
        TSBQuote.CheckState = CheckState.Unchecked
        TSBInvoice.CheckState = CheckState.Unchecked
        TSBPO.CheckState = CheckState.Unchecked
        TSBStock.CheckState = CheckState.Unchecked
        TSBRMA.CheckState = CheckState.Unchecked
        TSBFaultReporting.CheckState = CheckState.Unchecked
        TSBContacts.CheckState = CheckState.Unchecked
        TSBInfoPanel.CheckState = CheckState.Unchecked
        TSBBookKeeping.CheckState = CheckState.Unchecked
        TSBSP.CheckState = CheckState.Unchecked
        TSBEmailCustomers.CheckState = CheckState.Unchecked
        TSBViaLetter.CheckState = CheckState.Unchecked
        Current_ActiveMdiChild()
    End Sub

    ''' <summary>
    ''' Matches on the form's Name property. With no active child every button stays unchecked, and
    ''' so does each button when the active child is one not listed, such as FrmBrowser.
    ''' </summary>
    Public Sub Current_ActiveMdiChild()
        Dim currentform As Form = ActiveMdiChild
        If currentform Is Nothing Then
            Exit Sub
        Else
            Select Case currentform.name
                Case "FrmQuote"
                    TSBQuote.CheckState = CheckState.Checked
                Case "FrmInvoice"
                    TSBInvoice.CheckState = CheckState.Checked
                Case "FrmPO"
                    TSBPO.CheckState = CheckState.Checked
                Case "FrmStock"
                    TSBStock.CheckState = CheckState.Checked
                Case "FrmRMA"
                    TSBRMA.CheckState = CheckState.Checked
                Case "FrmFaults"
                    TSBFaultReporting.CheckState = CheckState.Checked
                Case "FrmContacts"
                    TSBContacts.CheckState = CheckState.Checked
                ' FrmClock counts as the info panel because TSBInfoPanel_Click shows the clock
                ' first and TimerCustInfoClock swaps in FrmInfoPanel later.
                Case "FrmClock"
                    TSBInfoPanel.CheckState = CheckState.Checked
                Case "FrmInfoPanel"
                    TSBInfoPanel.CheckState = CheckState.Checked
                Case "FrmBookKeeping"
                    TSBBookKeeping.CheckState = CheckState.Checked
                Case "FrmSalesPurchases"
                    TSBSP.CheckState = CheckState.Checked
                Case "FrmEmail"
                    TSBEmailCustomers.CheckState = CheckState.Checked
                Case "FrmLetter"
                    TSBViaLetter.CheckState = CheckState.Checked
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Restrictions hold one letter per blocked screen, and an "R" anywhere in the string blocks
    ''' quotes. Nothing and "" both skip the loop, so a user with no letters passes every check of
    ''' this kind.
    ''' </summary>
    Private Sub TSBQuote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBQuote.Click
        If Settings.Restrictions = Nothing Then
        Else
            For Each letter As Char In Settings.Restrictions
                If letter = "R" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        ' Closing first disposes any open quote form, so the default instance hands back a new one
        ' and the screen opens fresh instead of being brought forward with its old contents.
        FrmQuote.Close()
        FrmQuote.MdiParent = Me
        FrmQuote.Show()
        UnCheck_Toolbar_Buttons()
    End Sub

    ''' <summary>
    ''' Same pattern as TSBQuote_Click; the letter "S" blocks the invoice screen.
    ''' </summary>
    Private Sub TSBInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBInvoice.Click
        If Settings.Restrictions = Nothing Then
        Else
            For Each letter As Char In Settings.Restrictions
                If letter = "S" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        FrmInvoice.Close()
        FrmInvoice.MdiParent = Me
        FrmInvoice.Show()
        UnCheck_Toolbar_Buttons()
    End Sub
    ''' <summary>
    ''' Letter "H" blocks purchase orders.
    ''' </summary>
    Private Sub TSBPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBPO.Click
        If Settings.Restrictions = Nothing Then
        Else
            For Each letter As Char In Settings.Restrictions
                If letter = "H" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        FrmPO.Close()
        FrmPO.MdiParent = Me
        FrmPO.Show()
        UnCheck_Toolbar_Buttons()
    End Sub
    ''' <summary>
    ''' Letter "J" blocks the stock screen.
    ''' </summary>
    Private Sub TSBStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBStock.Click
        If Settings.Restrictions = Nothing Then
        Else
            For Each letter As Char In Settings.Restrictions
                If letter = "J" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        FrmStock.Close()
        FrmStock.MdiParent = Me
        FrmStock.Show()
        UnCheck_Toolbar_Buttons()
    End Sub
    ''' <summary>
    ''' Letter "I" blocks contacts.
    ''' </summary>
    Private Sub TSBContacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBContacts.Click
        If Settings.Restrictions = Nothing Then
        Else
            For Each letter As Char In Settings.Restrictions
                If letter = "I" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        FrmContacts.Close()
        FrmContacts.FromForm = Nothing ' must be Nothing
        FrmContacts.MdiParent = Me
        FrmContacts.Show()
        UnCheck_Toolbar_Buttons()
    End Sub

    ''' <summary>
    ''' Letter "K" blocks RMA.
    ''' </summary>
    Private Sub TSBRMA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBRMA.Click
        If Settings.Restrictions = Nothing Then
        Else
            For Each letter As Char In Settings.Restrictions
                If letter = "K" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        FrmRMA.Close()
        FrmRMA.MdiParent = Me
        FrmRMA.Show()
        UnCheck_Toolbar_Buttons()
    End Sub

    ''' <summary>
    ''' Letter "V" blocks fault reporting.
    ''' </summary>
    Private Sub TSBFaultReporting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBFaultReporting.Click
        If Settings.Restrictions = Nothing Then
        Else
            For Each letter As Char In Settings.Restrictions
                If letter = "V" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        FrmFaults.Close()
        FrmFaults.MdiParent = Me
        FrmFaults.Show()
        UnCheck_Toolbar_Buttons()
    End Sub

    ''' <summary>
    ''' Letter "T" blocks the info panel. Rather than opening the panel directly, this shows
    ''' FrmClock and starts TimerCustInfoClock, whose first tick replaces the clock with
    ''' FrmInfoPanel. Closing FrmInfoPanel first means the panel shown later is a new instance.
    ''' </summary>
    Private Sub TSBInfoPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBInfoPanel.Click
        If Settings.Restrictions = Nothing Then
        Else
            For Each letter As Char In Settings.Restrictions
                If letter = "T" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        FrmInfoPanel.Close()
        FrmClock.MdiParent = Me
        FrmClock.Show()
        TimerCustInfoClock.Enabled = True
        UnCheck_Toolbar_Buttons()
    End Sub

    ''' <summary>
    ''' The timer disables itself on its first tick, so each click of TSBInfoPanel swaps clock for
    ''' panel exactly once. The panel is shown before the clock is closed, so the window is not left
    ''' without either.
    ''' </summary>
    Private Sub TimerCustInfoClock_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerCustInfoClock.Tick
        FrmInfoPanel.MdiParent = Me
        FrmInfoPanel.Show()
        TimerCustInfoClock.Enabled = False
        FrmClock.Close()
    End Sub

    ''' <summary>
    ''' Letter "Q" blocks bookkeeping.
    ''' </summary>
    Private Sub TSBBookkeeping_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBBookKeeping.Click
        If Settings.Restrictions = Nothing Then
        Else
            For Each letter As Char In Settings.Restrictions
                If letter = "Q" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        FrmBookKeeping.Close()
        FrmBookKeeping.MdiParent = Me
        FrmBookKeeping.Show()
        UnCheck_Toolbar_Buttons()
    End Sub

    ''' <summary>
    ''' Letter "L" blocks the sales and purchases screen.
    ''' </summary>
    Private Sub TSBSP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBSP.Click
        If Settings.Restrictions = Nothing Then
        Else
            For Each letter As Char In Settings.Restrictions
                If letter = "L" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        FrmSalesPurchases.Close()
        FrmSalesPurchases.MdiParent = Me
        FrmSalesPurchases.Show()
        UnCheck_Toolbar_Buttons()
    End Sub

    ''' <summary>
    ''' Brings the window back from the tray, maximized. This is the reverse of
    ''' TSBNotificationIcon_Click, which hides the window and shows NISI.
    ''' </summary>
    Private Sub NISI_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NISI.MouseClick
        Me.Visible = True
        WindowState = FormWindowState.Maximized
        NISI.Visible = False
    End Sub
    Private Sub TSBNotificationIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBNotificationIcon.Click
        Me.Visible = False
        NISI.Visible = True
        ' The tray tooltip shows the product name and the current user.
        NISI.Text = My.Application.Info.ProductName & vbCrLf & "User: " & Settings.Username
        If Settings.UsePoleDisplay Then
            FrmInvoice.DisplayPoleInfo()
        End If
    End Sub

    ''' <summary>
    ''' Letter "B" blocks changing the password; comparing with "" behaves the same as comparing
    ''' with Nothing.
    ''' </summary>
    Private Sub TSMIChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIChangePassword.Click
        If Settings.Restrictions = "" Then
        Else
            For Each letter As Char In Settings.Restrictions
                If letter = "B" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        FrmPassword.Show()
    End Sub

    ''' <summary>
    ''' The same modal login is used at startup, at logout and after opening another database.
    ''' </summary>
    Private Sub Load_Login()
        FrmLogin.ShowDialog()
    End Sub
    ''' <summary>
    ''' For the administration items the rule is reversed: the letter "A" grants access instead of
    ''' blocking, and a user with no letters is refused. For example, "AR" opens system settings
    ''' while still blocking quotes.
    ''' </summary>
    Private Sub TSMISystemSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMISystemSettings.Click
        If Settings.Restrictions = Nothing Then
            MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
            Exit Sub
        End If
        For Each letter As Char In Settings.Restrictions
            If letter = "A" Then
                FrmSystemSettings.ShowDialog()
                Exit Sub
            End If
        Next
        MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
    End Sub

    ''' <summary>
    ''' Same "A" grant rule as TSMISystemSettings_Click.
    ''' </summary>
    Private Sub TSMIBookKeepingSettings_Click(sender As System.Object, e As System.EventArgs) Handles TSMIBookKeepingSettings.Click
        If Settings.Restrictions = Nothing Then
            MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
            Exit Sub
        End If
        For Each letter As Char In Settings.Restrictions
            If letter = "A" Then
                FrmBookKeepSettings.ShowDialog()
                Exit Sub
            End If
        Next
        MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
    End Sub

    ''' <summary>
    ''' Same "A" grant rule, here for user administration.
    ''' </summary>
    Private Sub TSMIAdministerUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIAdministerUser.Click
        If Settings.Restrictions = Nothing Then
            MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
            Exit Sub
        End If
        For Each letter As Char In Settings.Restrictions
            If letter = "A" Then
                FrmAdminUser.ShowDialog()
                Exit Sub
            End If
        Next
        MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
    End Sub

    ''' <summary>
    ''' End stops the process at once without raising FormClosing, so this is the only confirmation
    ''' asked, and the pole display update runs only when Settings.UsePoleDisplay is set.
    ''' </summary>
    Private Sub TSMIExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIExit.Click
        Dim MsgBoxResult As MsgBoxResult = MsgBox("Exit SeldeBex, are you sure?", MsgBoxStyle.YesNo, "SeldeBex")
        If MsgBoxResult = vbNo Then
            Exit Sub
        End If
        If Settings.UsePoleDisplay Then
            FrmInvoice.DisplayPoleInfo()
        End If
        End
    End Sub

    ''' <summary>
    ''' Services the chosen database by compacting it with JRO into a side file, deleting the
    ''' original, copying the compacted file back under the original name and deleting the side
    ''' file. For a file named Shop.sid, FilNam is the path without its last four characters,
    ''' Extntion is ".sid", and the side file is ShopBackup.sid in the same folder.
    ''' </summary>
    Private Sub TSMIRepCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIRepCom.Click
        ' Any error jumps to Ends, which says which error stopped the service at whichever step it
        ' had reached.
        On Error GoTo Ends
        Dim Database As String = Nothing
        Dim Sql As String = Nothing
        Dim jetEngine As JRO.JetEngine = New JRO.JetEngine
        Dim msg As DialogResult
        Dim FilNam, Extntion

        ' Jet can compact a file only when no other connection holds it open, so other running
        ' copies must be closed first.
        MsgBox("Close all other running copies of SeldeBex then click OK")
        OpenFileDialog1.Title = "SeldeBex - Service selected database"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "SeldeBex|*.sid"
        OpenFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        msg = OpenFileDialog1.ShowDialog()
        If msg = DialogResult.Cancel Then
            Exit Sub
        End If
        Database = OpenFileDialog1.FileName
        FilNam = Microsoft.VisualBasic.Left(Database, Len(Database) - 4)
        Extntion = Microsoft.VisualBasic.Right(Database, 4)
        jetEngine = New JRO.JetEngine
        ' If compacting raises an error, control jumps to Ends before Kill, so the original file
        ' is still in place.
        jetEngine.CompactDatabase("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Database & "", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FilNam & "Backup" & Extntion)
        Kill(Database)
        FileCopy(FilNam & "Backup" & Extntion, Database)
        Kill(FilNam & "Backup" & Extntion)
        MsgBox("Service database complete")
        ' The status shows the size of the current Settings.Database, which need not be the file
        ' just serviced. Under 1024 KB the size is shown in whole KB; otherwise bytes are divided
        ' by 1024000 and shown with two decimals. For example, 2,048,000 bytes is 2000 KB and so
        ' shows as 2.00 MB.
        TSSLblDBLocation.Text = "- Database location is " & Settings.Database
        Dim fs As System.IO.FileStream = System.IO.File.OpenRead(Settings.Database)
        If (fs.Length / 1024) < 1024 Then
            TSSLblDBLocation.Text = TSSLblDBLocation.Text & " (" & FormatNumber(fs.Length / 1024, 0) & " KB)"
        Else
            TSSLblDBLocation.Text = TSSLblDBLocation.Text & " (" & FormatNumber(fs.Length / 1024000, 2) & " MB)"
        End If
        fs.Close()
' Also reached on success, where Err.Number is 0 and no message appears.
Ends:
        If Err.Number <> 0 Then MsgBox("Service database failed" & vbNewLine & Err.Description, MsgBoxStyle.Critical)
    End Sub
    ''' <summary>
    ''' Runs the login dialog first, then rechecks serials, resets the stock cache flag and closes
    ''' every child window, so nothing from the previous session stays open.
    ''' </summary>
    Private Sub TSMILogout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMILogout.Click
        Load_Login()
        BannedExpired_Serials()
        Settings.DTStockLoaded = "NO"
        Dim MyChildForm As Form
        For Each MyChildForm In Me.MdiChildren
            MyChildForm.Close()
        Next
    End Sub

    ''' <summary>
    ''' Copies the chosen database next to itself under its full name plus a space and today's long
    ''' date, so the copy no longer ends in ".sid".
    ''' </summary>
    Private Sub TSMIBackupDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIBackupDB.Click
        Dim msg As DialogResult
        msg = New DialogResult
        OpenFileDialog1.Title = "SeldeBex - Select the database to backup"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "SeldeBex|*.sid"
        OpenFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        msg = OpenFileDialog1.ShowDialog
        If msg = DialogResult.Cancel Then
            Exit Sub
        End If

        Dim Backup As String
        Backup = OpenFileDialog1.FileName & " " & Date.Today.ToLongDateString
        If OpenFileDialog1.FileName = Nothing Then
        Else
            ' File.Copy without overwrite throws when the target exists, so a backup already made
            ' today is deleted first.
            If System.IO.File.Exists(Backup) Then
                Kill(Backup)
            End If
            System.IO.File.Copy(OpenFileDialog1.FileName, Backup)
            MsgBox("Your backup file is called....." & vbCrLf & Backup)
        End If
    End Sub

    Private Sub CreateANewDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateANewDB.Click
        Call New_DataBase()
    End Sub

    ''' <summary>
    ''' Switches databases. It clears the cached stock table, replaces the "Database = " line in the
    ''' settings file so the choice is kept for later runs, points Settings.Database at the new
    ''' file, then logs in again, rechecks serials, refreshes the toolbar and closes every open
    ''' child.
    ''' </summary>
    Private Sub TSMIOpenDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIOpenDatabase.Click
        Dim msg As DialogResult
        msg = New DialogResult
        OpenFileDialog1.Title = "SeldeBex - Open A Database"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "SeldeBex|*.sid"
        OpenFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        msg = OpenFileDialog1.ShowDialog
        If msg = DialogResult.Cancel Then
            Exit Sub
        End If
        Settings.DTStockLoaded = "NO"
        Settings.DTStock.Clear()
        ' Deleting before inserting keeps a single Database line in the settings file.
        Settings.DeleteSettingsLine("Database = ")
        Settings.InsertSettingsLine("Database = " & OpenFileDialog1.FileName)
        Settings.Database = OpenFileDialog1.FileName ' main 
        Settings.DTStockLoaded = "NO"
        Load_Login()
        BannedExpired_Serials()
        ViewToolStrip()
        If Settings.Country = "United States ($)" Then
            TSBStock.Text = "Inventory"
        End If
        Settings.DTStockLoaded = "NO"
        Dim MyChildForm As Form
        For Each MyChildForm In Me.MdiChildren
            MyChildForm.Close()
        Next
    End Sub
    Private Shared Sub TSMIRegisterSoftware_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIRegisterSoftware.Click
        FrmRegister.RegisterSoftware()
    End Sub

    Private Sub TSMICalculator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMICalculator.Click
        System.Diagnostics.Process.Start("calc.exe")
    End Sub
    Private Sub TSMIEmailClient_Click(sender As System.Object, e As System.EventArgs) Handles TSMIEmailClient.Click
        ' Starting the bare "mailto:" link opens whatever mail program Windows has registered for
        ' it.
        System.Diagnostics.Process.Start("mailto:")
    End Sub
    Private Sub TSMINotepad_Click(sender As System.Object, e As System.EventArgs) Handles TSMINotepad.Click
        System.Diagnostics.Process.Start("notepad.exe")
    End Sub
    Private Sub TSMIAboutSeldeBex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIAboutSeldeBex.Click
        FrmAbout.Show()
    End Sub

    ''' <summary>
    ''' FrmBrowser is one shared form; each menu item that uses it only changes the caption and
    ''' address and shows it again as a child window.
    ''' </summary>
    Private Sub TSMIGPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIGPlus.Click
        FrmBrowser.MdiParent = Me
        FrmBrowser.Text = "SeldeBex on Google+"
        FrmBrowser.WebBrowser.Url = New Uri("https://plus.google.com/b/PAGE_ID/PAGE_ID")
        FrmBrowser.Show()
    End Sub
    Private Sub TSMIVisitHomePage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIVisitHomePage.Click
        FrmBrowser.MdiParent = Me
        FrmBrowser.Text = "SeldeBex - home page"
        FrmBrowser.WebBrowser.Url = New Uri("http://www.product-home.example")
        FrmBrowser.Show()
    End Sub

    Private Sub TSMIYourHomePage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIYourHomePage.Click
        If Settings.UrCompanyURL = Nothing Then
            Exit Sub
        End If
        FrmBrowser.MdiParent = Me
        FrmBrowser.Text = Settings.UrCompanyName & " - home page"
        If Not Settings.UrCompanyURL.StartsWith("http://") AndAlso Not Settings.UrCompanyURL.StartsWith("https://") Then
            FrmBrowser.WebBrowser.Url = New Uri("http://" & Settings.UrCompanyURL & "")
        Else
            FrmBrowser.WebBrowser.Url = New Uri("" & Settings.UrCompanyURL & "")
        End If
        FrmBrowser.Show()
    End Sub
    Private Sub TSMIECommerce_Click(sender As System.Object, e As System.EventArgs) Handles TSMIECommerce.Click
        FrmBrowser.MdiParent = Me
        FrmBrowser.Text = "SeldeBex SE - Demo e-commerce website"
        FrmBrowser.WebBrowser.Url = New Uri("http://www.shop-demo.example")
        FrmBrowser.Show()
    End Sub
    ''' <summary>
    ''' Letter "W" blocks the email screen; the letter and default-client buttons check the same
    ''' letter.
    ''' </summary>
    Private Sub TSBEmailCustomers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBEmailCustomers.Click
        If Settings.Restrictions = Nothing Then
        Else
            For Each letter As Char In Settings.Restrictions
                If letter = "W" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        Call EmailCustomers()
        UnCheck_Toolbar_Buttons()
    End Sub
    ''' <summary>
    ''' Asks for the SMTP server only when none is known. Cancel or empty input makes InputBox
    ''' return "", which leaves without opening FrmEmail. Otherwise the value is written to every
    ''' tbHouseKeeping row, since the update has no WHERE, and stored in Settings.SMTP whichever way
    ''' the update ends, so the prompt is not repeated this session.
    ''' </summary>
    Public Sub EmailCustomers()
        If Settings.SMTP = Nothing Then
            Dim y = InputBox("Enter your email (SMTP) outgoing server address" & vbCrLf & vbCrLf & "For example:" & vbCrLf & "smtp.myisp.net", "SMTP Settings")
            If y = Nothing Then
                Exit Sub
            Else
                Settings.Sql = "UPDATE [tbHouseKeeping] SET [SMTP]=?"
                Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
                Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
                Settings.Cmd.Parameters.AddWithValue("@SMTP", y)
                Settings.Con.Open()
                Try
                    Settings.Cmd.ExecuteNonQuery()
                Catch
                    MsgBox("Update failed", MsgBoxStyle.Critical)
                Finally
                    Settings.Con.Close()
                End Try
                Settings.SMTP = y
            End If
        End If
        FrmEmail.MdiParent = Me
        FrmEmail.Show()
    End Sub

    ''' <summary>
    ''' Letter "W" blocks the letter screen as well.
    ''' </summary>
    Private Sub TSBViaLetter_Click_1(sender As System.Object, e As System.EventArgs) Handles TSBViaLetter.Click
        If Settings.Restrictions = Nothing Then
        Else
            For Each letter As Char In Settings.Restrictions
                If letter = "W" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        FrmLetter.MdiParent = Me
        FrmLetter.Show()
        Call UnCheck_Toolbar_Buttons()
    End Sub
    ''' <summary>
    ''' Builds one Bcc list from the customer addresses that have mail shot set and are not on stop,
    ''' and hands it to the default mail program as a mailto link. Settings.Con is not created here,
    ''' so it must already hold a connection made by an earlier method.
    ''' </summary>
    Private Sub TSBViaDefaultClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBViaDefaultClient.Click
        If Settings.Restrictions = Nothing Then
        Else
            For Each letter As Char In Settings.Restrictions
                If letter = "W" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If

        ' Any error from here on, including one from starting the mailto link, jumps to Ends,
        ' which copies the addresses gathered so far to the clipboard.
        On Error GoTo Ends
        Dim i As Integer = 0
        Dim j As String = Nothing
        Dim h As String = Nothing
        Settings.Sql = "SELECT [Email Address] FROM [tbContacts] WHERE [Email Address]<>'' AND [Contact Type]='CUSTOMER' AND [Mail Shot]=-1 AND [On Stop]=0"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Con.Open()
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Settings.Reader.Read
            ' The query returns one column, so each row adds one address followed by "; ". Two
            ' rows give "first; second; ".
            For i = 0 To Settings.Reader.FieldCount - 1
                j = Settings.Reader(i)
                If Not j = Nothing Then
                    h = h & j & "; "
                End If
            Next
        End While
        Settings.Con.Close()
        ' The To part of the link holds the prompt text for the user to replace, and the gathered
        ' list follows Bcc=.
        System.Diagnostics.Process.Start("mailto:" & "Enter your email address?Bcc=" & h)
        ' Keeps the success path from falling through into Ends.
        Exit Sub
Ends:
        Clipboard.SetDataObject(h, True)
        MsgBox("There are too many email addresses to load into your default mail client software." & vbCrLf & "All your mail shot customers email address have been copied to the clipborad." & vbCrLf & "You can now paste all the email addresses into the (BCC) address box of any email client you want including" & vbCrLf & "Outlook, Outlook Express, Mozilla Thunderbird 2, Eudora etc.", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Opens the messaging form for writing a new message: the sender is the current user and Reply
    ''' is hidden.
    ''' </summary>
    Private Sub TSMSendMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMSendMessage.Click
        FrmMessaging.LblFromUser.Text = Settings.Username
        FrmMessaging.BtnReply.Visible = False
        FrmMessaging.Show()
    End Sub
    ''' <summary>
    ''' On each tick this looks for the dongle. When Settings.SoftwareID equals the literal compared
    ''' here, the ID is cleared and the register menu item hidden; otherwise the login form rechecks
    ''' registration. The new-invoice link is hidden on every tick either way.
    ''' </summary>
    Private Sub TimerRegistered_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRegistered.Tick
        Settings.FindDongle()
        If Settings.SoftwareID = "7711395" Then
            Settings.SoftwareID = Nothing
            TSMIRegisterSoftware.Visible = False
        Else
            FrmLogin.Check_Registration()
        End If
        FrmInvoice.LnkNewInvoice1.Visible = False
    End Sub

    ''' <summary>
    ''' Polls for messages to the logged-in user. With nobody logged in the tick does nothing, not
    ''' even the top info count. On Error Resume Next lets a failed query fall through to the
    ''' counter.
    ''' </summary>
    Private Sub TimerMain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMain.Tick
        On Error Resume Next
        Dim ToUser As String = Nothing
        Dim FromUser As String = Nothing
        Dim Subject As String = Nothing
        Dim Message As String = Nothing
        Dim MessageId As String = Nothing
        If Settings.Username = Nothing Then
            Exit Sub
        End If
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Sql = "SELECT * FROM [tbMessaging] Where [To User]=?"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("@ToUser", Settings.Username)
        Settings.Con.Open()
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        ' Only the first matching row is read, so waiting messages are shown one per tick.
        If Settings.Reader.Read Then
            ToUser = Settings.Reader("To User").ToString
            FromUser = Settings.Reader("From User").ToString
            Subject = Settings.Reader("Subject").ToString
            Message = Settings.Reader("Message").ToString
            MessageId = Settings.Reader("Id").ToString
        End If
        Settings.Con.Close()
        ' A message still on screen is not replaced; the next one waits for a later tick.
        If ToUser = Settings.Username And Not FrmMessaging.Visible Then
            FrmMessaging.LblToUser.Text = Settings.Username
            FrmMessaging.LblFromUser.Text = FromUser
            FrmMessaging.TxtSubject.Text = Subject
            FrmMessaging.TxtMessage.Text = Message
            FrmMessaging.BtnSend.Visible = False
            FrmMessaging.CmbBoxUsers.Visible = False
            FrmMessaging.Show()
            ' Deletes only the message shown, so others waiting are shown on later ticks.
            Settings.Sql = "DELETE FROM [tbMessaging] WHERE [Id]=?"
            Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Cmd.Parameters.AddWithValue("@Id", MessageId)
            Settings.Con.Open()
            Settings.Cmd.ExecuteNonQuery()
            Settings.Con.Close()
        End If
        ' Counts every tick that has a user logged in, whether or not a message arrived.
        TopMessageCounter += 1
        If TopMessageCounter = TopMessageNumber Then
            TSMITopInfo.Visible = False
            TSMITopInfo.Text = "- "
            TopMessageCounter = 0
        End If
    End Sub

    Private Sub TSMITotd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMITotd.Click
        FrmTotd.Show()
    End Sub

    ''' <summary>
    ''' Letter "P" blocks each of the three document header screens: quote, invoice and purchase
    ''' order.
    ''' </summary>
    Private Sub TSMIQuoteHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIQuoteHeader.Click
        If Settings.Restrictions = "" Then
        Else
            For Each letter As Char In Settings.Restrictions
                If letter = "P" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        FrmCustQuo.Show()
    End Sub

    Private Sub TSMIInvoiceHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIInvoiceHeader.Click
        If Settings.Restrictions = "" Then
        Else
            For Each letter As Char In Settings.Restrictions
                If letter = "P" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        FrmCustInv.Show()
    End Sub

    Private Sub TSMIPurchaseOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIPurchaseOrder.Click
        If Settings.Restrictions = "" Then
        Else
            For Each letter As Char In Settings.Restrictions
                If letter = "P" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        FrmCustPO.Show()
    End Sub

    ''' <summary>
    ''' Derives a number from the volume serial of drive C, read through the late-bound
    ''' Scripting.FileSystemObject, and compares it with SerialNumbers.BannedSerialNumbers and
    ''' SerialNumbers.ExpiredSerialNumbers. A match in either list shows a message and clears
    ''' Settings.Username, which hides the screen buttons.
    ''' </summary>
    Public Sub BannedExpired_Serials()
        Dim CPUSN As Object = Nothing
        Dim objWMIService As Object = Nothing
        Dim objItems As Object = Nothing
        Dim CP1 As String = Nothing

        objWMIService = CreateObject("Scripting.FileSystemObject")
        objItems = objWMIService.GetDrive(objWMIService.GetDriveName("c:\"))

        ' Hyphens are removed, the text is coerced to a number and doubled, and Split keeps only
        ' the part before any "." in the result. A serial read as 12345 gives 24690, so CP1 is
        ' "24690".
        CPUSN = (Replace(objItems.SerialNumber, "-", "")) * 2
        CP1 = Split(CPUSN, ".")(0)
        objItems = Nothing
        For Each Actual_Serial As String In SerialNumbers.BannedSerialNumbers
            If Actual_Serial = CP1 Then
                MsgBox("This serial number " & CP1 & " is on the banned list." & vbCrLf & vbCrLf & "Please contact NormeRo." & vbCrLf & vbCrLf & "Your tool menu will now close.")
                Settings.Username = Nothing
            End If
            ' ViewToolStrip runs once per list entry, not only on a match, so the toolbar is
            ' refreshed even for a serial on neither list. After a match, every later call hides
            ' the buttons.
            Call ViewToolStrip()
        Next
        ' The expired list is checked even after a banned match, so a serial on both lists shows
        ' both messages.
        For Each Expired_Serial As String In SerialNumbers.ExpiredSerialNumbers
            If Expired_Serial = CP1 Then
                MsgBox("This serial number " & CP1 & " is on the expired update list." & vbCrLf & vbCrLf & "Please used the CD provided or contact NormeRo." & vbCrLf & vbCrLf & "Your tool menu will now close.")
                Settings.Username = Nothing
            End If
            Call ViewToolStrip()
        Next
    End Sub

    Private Sub TSMIOnlineHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIOnlineHelp.Click
        FrmHelp.Show()
    End Sub
    Private Sub TSMIEPoSHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIEPoSHelp.Click
        FrmEPoSGuide.Show()
    End Sub

    ''' <summary>
    ''' Same as TSMIGPlus_Click, reached from the status strip label instead of the menu.
    ''' </summary>
    Private Sub TSSLblGPlus_Click(sender As System.Object, e As System.EventArgs) Handles TSSLblGPlus.Click
        FrmBrowser.MdiParent = Me
        FrmBrowser.Text = "SeldeBex on Google+"
        FrmBrowser.WebBrowser.Url = New Uri("https://plus.google.com/b/PAGE_ID/PAGE_ID")
        FrmBrowser.Show()
    End Sub

End Class

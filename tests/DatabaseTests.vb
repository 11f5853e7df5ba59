Imports System.IO

''' <summary>File > Database options, the upgrade of an older database, and the Jet SQL the screens rest on.</summary>
Public Class DatabaseTests

    ''' <summary>
    ''' Registers an answer for the next login box, which appears when another database is opened.
    ''' It logs in as the administrator, so the program reads the user record from whichever file it
    ''' has just switched to.
    ''' </summary>
    Private Shared Sub LoginAgain()
        OnDialog("FrmLogin", Sub(f)
                                 Dim login = DirectCast(f, SeldeBex.FrmLogin)
                                 login.TxtUsername.Text = "ADMIN"
                                 login.TxtPassword.Text = "1234"
                                 login.BtnLogin.PerformClick()
                             End Sub)
    End Sub

    <Fact>
    Public Sub OpenADatabaseSwitchesToItAndLogsInThere()
        Ui.Run(Sub()
                   StartFresh()
                   Dim shop = Path.Combine(Home, "Shop.sid")
                   File.Copy(SeldeBex.Settings.Database, shop)
                   ' The full name exists only in the copy, so the assertion on Username proves
                   ' which file the login read.
                   Execute(shop, "UPDATE [tbUsers] SET [FullName]=? WHERE [UserName]=?", "Shop Keeper", "ADMIN")
                   ' Both answers are queued before the menu click. Handlers are matched by the
                   ' form's type name, so the file dialog's answer cannot be spent on the login
                   ' box.
                   OnFileDialog(shop)
                   LoginAgain()
                   Main.TSMIOpenDatabase.PerformClick()
                   Pump()
                   Assert.Equal(shop, SeldeBex.Settings.Database)
                   ' The switch is written to the settings file in Home, so a new start would open
                   ' the same database.
                   Assert.Contains("Database = " & shop, File.ReadAllText(Path.Combine(Home, "SI Settings.inf")))
                   Assert.Equal("Shop Keeper", SeldeBex.Settings.Username)
               End Sub)
    End Sub

    <Fact>
    Public Sub CreateANewDatabaseMakesOneTheAdministratorCanUse()
        Ui.Run(Sub()
                   StartFresh()
                   Dim fresh = Path.Combine(Home, "New Shop.sid")
                   OnFileDialog(fresh)
                   Main.CreateANewDB.PerformClick()
                   Pump()
                   Assert.Contains(Messages, Function(m) m.Contains(fresh))
                   ' Text compares ignore case, as the last test shows, so the lower-case name
                   ' matches the administrator however its case is stored.
                   Assert.Equal(1, Query(fresh, "SELECT * FROM [tbUsers] WHERE [UserName]=? AND [PassWord]=?", "admin", "1234").Rows.Count)
                   Assert.Equal(1, Query(fresh, "SELECT * FROM [tbHouseKeeping]").Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub ServiceAndBackupKeepTheData()
        Ui.Run(Sub()
                   StartFresh()
                   Dim db = SeldeBex.Settings.Database
                   Execute(db, "INSERT INTO [tbMessaging] ([From User], [To User], [Subject], [Message]) VALUES (?, ?, ?, ?)", "A", "B", "Kept", "x")
                   ' A compacted copy left by an earlier run: the service fails, says so and leaves the database.
                   Dim leftover = Path.Combine(Home, "SeldeBex DatabaseBackup.sid")
                   File.WriteAllText(leftover, "")
                   OnFileDialog(db)
                   Main.TSMIRepCom.PerformClick()
                   Pump()
                   Assert.Contains(Messages, Function(m) m.StartsWith("Service database failed"))
                   Assert.Equal(1, Query(db, "SELECT * FROM [tbMessaging] WHERE [Subject]=?", "Kept").Rows.Count)
                   ' The leftover is removed so the second run can succeed.
                   File.Delete(leftover)
                   OnFileDialog(db)
                   Main.TSMIRepCom.PerformClick()
                   Pump()
                   Assert.Contains("Service database complete", Messages)
                   Assert.Equal(1, Query(db, "SELECT * FROM [tbMessaging] WHERE [Subject]=?", "Kept").Rows.Count)
                   OnFileDialog(db)
                   Main.TSMIBackupDB.PerformClick()
                   Pump()
                   ' The backup's name is the database path, a space and today's long date. That
                   ' date follows the current culture, so the expected name is built the same way.
                   Dim backup = db & " " & Date.Today.ToLongDateString
                   Assert.True(File.Exists(backup))
                   Assert.Equal(1, Query(backup, "SELECT * FROM [tbMessaging] WHERE [Subject]=?", "Kept").Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub AnOlderDatabaseGetsTheMissingTablesAndColumnsAtTheLoginBox()
        Ui.Run(Sub()
                   FreshHome()
                   Dim db = Path.Combine(Home, "SeldeBex Database.sid")
                   Execute(db, "DROP TABLE [tbCoupon]")
                   Execute(db, "ALTER TABLE [tbUsers] DROP COLUMN [Email]")
                   Start()
                   Assert.Equal(0, Query(db, "SELECT * FROM [tbCoupon]").Rows.Count)
                   Assert.Equal(1, Query(db, "SELECT [Email] FROM [tbUsers]").Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub JetSqlAsTheScreensWriteIt()
        Ui.Run(Sub()
                   FreshHome()
                   Dim db = Path.Combine(Home, "SeldeBex Database.sid")
                   ' Parameters by position, whatever their names; Yes/No and currency sent as text, dates as Date.
                   For Each day In {3, 14, 28}
                       ' ContactId is set to the day, so each row can be recognised later. The
                       ' amount goes in as currency text with a symbol and thousands separator and
                       ' is read back below as the decimal 1234.5.
                       Execute(db, "INSERT INTO [tbPayments] ([Method], [Amount], [Paydate], [ContactId]) VALUES (?, ?, ?, ?)", "Cash", "£1,234.50", New Date(2026, 2, day), day)
                   Next
                   Execute(db, "INSERT INTO [tbUsers] ([UserName], [Restrictions]) VALUES (?, ?)", "CLERK", "R")
                   ' #MM/dd/yyyy# literals and BETWEEN; TOP n.
                   Dim rows = Query(db, "SELECT TOP 1 [Amount], [ContactId] FROM [tbPayments] WHERE [Paydate] BETWEEN #02/10/2026# AND #02/28/2026# ORDER BY [Paydate] DESC")
                   Assert.Equal(1, rows.Rows.Count)
                   ' Only the rows for the 14th and 28th fall between the 10th and the 28th.
                   ' Sorted descending, TOP 1 leaves the row for the 28th, whose ContactId is
                   ' therefore 28.
                   Assert.Equal(28, rows.Rows(0)("ContactId"))
                   Assert.Equal(1234.5D, rows.Rows(0)("Amount"))
                   ' A date the way a DateTimePicker shows it in the user's culture.
                   Assert.Equal(2, Query(db, "SELECT * FROM [tbPayments] WHERE [Paydate] BETWEEN #" & New Date(2026, 2, 10).ToLongDateString & "# AND #28/02/2026#").Rows.Count)
                   ' Text compares without regard to case, as on Jet.
                   Assert.Equal(1, Query(db, "SELECT * FROM [tbUsers] WHERE [UserName]=?", "clerk").Rows.Count)
                   ' DELETE * FROM.
                   Execute(db, "DELETE * FROM [tbPayments] WHERE [ContactId]=?", 3)
                   ' Three rows were inserted and the one with ContactId 3 was deleted, leaving
                   ' two.
                   Assert.Equal(2, Query(db, "SELECT * FROM [tbPayments]").Rows.Count)
                   ' Yes/No written as '-1' text and read back as a Boolean.
                   Execute(db, "UPDATE [tbHouseKeeping] SET [Display In Stock Items]='-1'")
                   ' The text '-1' written into a Yes/No column comes back as the Boolean True.
                   Assert.Equal(True, Query(db, "SELECT [Display In Stock Items] FROM [tbHouseKeeping]").Rows(0)(0))
               End Sub)
    End Sub

End Class

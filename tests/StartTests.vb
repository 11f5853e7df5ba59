Imports System.IO

Public Class StartTests

    <Fact>
    Public Sub FirstStartCopiesDemoDatabaseAndSettingsIntoHome()
        ' The home folder is deleted with its contents and made again, so the program starts with
        ' nothing in it.
        Dim home = Path.Combine(Path.GetTempPath(), "seldebex-first-start")
        If Directory.Exists(home) Then Directory.Delete(home, True)
        Directory.CreateDirectory(home)
        ' The exe path is quoted for the mono command line. UseShellExecute is off because the
        ' environment overrides below need it to reach the child process.
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(ExeFolder, "SeldeBex.exe") & """") With {.UseShellExecute = False}
        ' HOME points the program at the temporary folder, so its copies land there and not in the
        ' real home.
        start.EnvironmentVariables("HOME") = home
        ' MONO_IOMAP=all has Mono resolve file paths without regard to case or separator.
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        ' Starts the program and stops it once the file is there (and the copies beside it are done).
        Dim run = Sub(ByVal file As String)
                      Using p = Process.Start(start)
                          ' Polls every 200 ms for up to 60 seconds; on timeout the loop just ends
                          ' and the asserts after the run fail. The three-second pause then runs
                          ' before the process is killed.
                          Dim until = Date.Now.AddSeconds(60)
                          Do Until IO.File.Exists(Path.Combine(home, file)) OrElse Date.Now > until
                              Threading.Thread.Sleep(200)
                          Loop
                          Threading.Thread.Sleep(3000)
                          If Not p.HasExited Then p.Kill()
                      End Using
                  End Sub
        ' On the first start the settings file is the one waited for, and the database must be
        ' present by then too.
        run("SI Settings.inf")
        Assert.True(File.Exists(Path.Combine(home, "SeldeBex Database.sid")))
        Assert.Contains("Database = -", File.ReadAllText(Path.Combine(home, "SI Settings.inf")))
        ' The demo database deleted later comes back; the user's settings beside it stay.
        Dim settings = Path.Combine(home, "SI Settings.inf")
        File.Delete(Path.Combine(home, "SeldeBex Database.sid"))
        ' Changing 1000 to 50 marks the settings as the user's own; if that text is absent,
        ' Replace changes nothing and the last assert fails.
        File.WriteAllText(settings, File.ReadAllText(settings).Replace("Inv Results X = 1000", "Inv Results X = 50"))
        ' The settings file already exists, so this run waits on the database file instead.
        run("SeldeBex Database.sid")
        Assert.True(File.Exists(Path.Combine(home, "SeldeBex Database.sid")))
        Assert.Contains("Inv Results X = 50", File.ReadAllText(settings))
    End Sub

    <Fact>
    Public Sub AdminLogsInAndReachesTheMainWindow()
        Ui.Run(Sub()
                   FreshHome()
                   Start("admin", "1234")
                   Assert.Equal("System Administrator", SeldeBex.Settings.Username)
                   ' An opacity of 1.0 shows the main window is fully shown after login.
                   Assert.Equal(1.0, Main.Opacity)
                   Assert.True(Main.TSBInvoice.Visible)
                   ' The name typed as "admin" is stored upper-case as the last user.
                   Assert.Contains("Last User = ADMIN", File.ReadAllText(Path.Combine(Home, "SI Settings.inf")))
               End Sub)
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        Ui.Run(Sub()
                   FreshHome()
                   ' The handler answers the login box with a wrong password and then closes the
                   ' box so the test can go on.
                   OnDialog("FrmLogin", Sub(f)
                                            Dim login = DirectCast(f, SeldeBex.FrmLogin)
                                            login.TxtUsername.Text = "ADMIN"
                                            login.TxtPassword.Text = "4321"
                                            login.BtnLogin.PerformClick()
                                            login.Close()
                                        End Sub)
                   ' Showing the main window is what brings up the login box answered above.
                   Main.Show()
                   Pump()
                   Assert.Contains("Incorrect Username or Password", Messages)
                   ' A refused login leaves no username set.
                   Assert.True(String.IsNullOrEmpty(SeldeBex.Settings.Username))
               End Sub)
    End Sub

    <Fact>
    Public Sub LoginIsRefusedWhenTheUsersCannotBeRead()
        Ui.Run(Sub()
                   FreshHome()
                   OnDialog("FrmLogin", Sub(f)
                                            Dim login = DirectCast(f, SeldeBex.FrmLogin)
                                            ' The database file goes away while the login box is up.
                                            File.Move(SeldeBex.Settings.Database, SeldeBex.Settings.Database & ".gone")
                                            login.TxtUsername.Text = "nobody"
                                            login.TxtPassword.Text = "x"
                                            login.BtnLogin.PerformClick()
                                            login.Close()
                                        End Sub)
                   Main.Show()
                   Pump()
                   Assert.Contains("Incorrect Username or Password", Messages)
                   ' The refused name is never recorded as the last user.
                   Assert.DoesNotContain("Last User = NOBODY", File.ReadAllText(Path.Combine(Home, "SI Settings.inf")))
               End Sub)
    End Sub

End Class

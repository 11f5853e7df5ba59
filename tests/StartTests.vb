Imports System.IO

Public Class StartTests

    <Fact>
    Public Sub FirstStartCopiesDemoDatabaseAndSettingsIntoHome()
        Dim home = Path.Combine(Path.GetTempPath(), "seldebex-first-start")
        If Directory.Exists(home) Then Directory.Delete(home, True)
        Directory.CreateDirectory(home)
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(ExeFolder, "SeldeBex.exe") & """") With {.UseShellExecute = False}
        start.EnvironmentVariables("HOME") = home
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p = Process.Start(start)
            Dim until = Date.Now.AddSeconds(60)
            Do Until File.Exists(Path.Combine(home, "SI Settings.inf")) OrElse Date.Now > until
                Threading.Thread.Sleep(200)
            Loop
            If Not p.HasExited Then p.Kill()
        End Using
        Assert.True(File.Exists(Path.Combine(home, "SeldeBex Database.sid")))
        Assert.Contains("Database = -", File.ReadAllText(Path.Combine(home, "SI Settings.inf")))
    End Sub

    <Fact>
    Public Sub AdminLogsInAndReachesTheMainWindow()
        Ui.Run(Sub()
                   FreshHome()
                   Start("admin", "1234")
                   Assert.Equal("System Administrator", SeldeBex.Settings.Username)
                   Assert.Equal(1.0, Main.Opacity)
                   Assert.True(Main.TSBInvoice.Visible)
                   Assert.Contains("Last User = ADMIN", File.ReadAllText(Path.Combine(Home, "SI Settings.inf")))
               End Sub)
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        Ui.Run(Sub()
                   FreshHome()
                   OnDialog("FrmLogin", Sub(f)
                                            Dim login = DirectCast(f, SeldeBex.FrmLogin)
                                            login.TxtUsername.Text = "ADMIN"
                                            login.TxtPassword.Text = "4321"
                                            login.BtnLogin.PerformClick()
                                            login.Close()
                                        End Sub)
                   Main.Show()
                   Pump()
                   Assert.Contains("Incorrect Username or Password", Messages)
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
                   Assert.DoesNotContain("Last User = NOBODY", File.ReadAllText(Path.Combine(Home, "SI Settings.inf")))
               End Sub)
    End Sub

End Class

Imports System.IO

Public Class StartTests

    <Fact>
    Public Sub FirstStartCopiesDemoDatabaseAndAdminLogsIn()
        Ui.Run(Sub()
                   StartFresh()
                   Assert.True(File.Exists(Path.Combine(Home, "SeldeBex Database.sid")))
                   Assert.True(File.Exists(Path.Combine(Home, "SI Settings.inf")))
                   Assert.Equal("System Administrator", SeldeBex.Settings.Username)
                   Assert.Equal(1.0, Main.Opacity)
                   Assert.True(Main.TSBInvoice.Visible)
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
                                            Assert.Contains("Incorrect Username or Password", Messages)
                                            login.Close()
                                        End Sub)
                   Main.Show()
                   Pump()
                   Assert.Contains("Incorrect Username or Password", Messages)
                   Assert.True(String.IsNullOrEmpty(SeldeBex.Settings.Username))
               End Sub)
    End Sub

End Class

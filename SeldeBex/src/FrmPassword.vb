Imports System.Data.OleDb

''' <summary>
''' File > Change your password: the logged-in user changes their own tbUsers password. The
''' user is found by Settings.Username, which holds the FullName, together with the current
''' password; the new one is stored upper-cased, as FrmAdminUser stores passwords.
''' </summary>
Public Class FrmPassword

    Private Sub FrmPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblUser.Text = "User: " & Settings.Username
    End Sub

    Private Sub BtnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChange.Click
        Dim Changed As Integer = 0

        If TxtPassWord1.Text <> TxtPassWord2.Text Then
            MsgBox("Passwords do not match", MsgBoxStyle.Information)
            Exit Sub
        End If
        If TxtPassWord1.Text = Nothing Then
            MsgBox("Empty passwords are not allowed", MsgBoxStyle.Information)
            Exit Sub
        End If

        Sql = "UPDATE [tbUsers] SET [PassWord]=? WHERE [FullName]=? AND [PassWord]=?"
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("@PassWord", UCase(TxtPassWord1.Text))
        Cmd.Parameters.AddWithValue("@FullName", Settings.Username)
        Cmd.Parameters.AddWithValue("@OldPassWord", TxtOldPassword.Text)
        Con.Open()
        Try
            Changed = Cmd.ExecuteNonQuery()
        Catch
            MsgBox("Update failed", MsgBoxStyle.Critical)
            Exit Sub
        Finally
            Con.Close()
        End Try

        If Changed = 0 Then
            MsgBox("Your current password is not correct", MsgBoxStyle.Information)
            TxtOldPassword.Text = Nothing
            TxtOldPassword.Focus()
            Exit Sub
        End If
        MsgBox("Your password has been changed", MsgBoxStyle.Information)
        Close()
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Close()
    End Sub

End Class

Imports System.IO

''' <summary>
''' Register / unlock dialog (Help > Register/Unlock software, and the expired trial). It shows
''' this computer's serial number, as the About box works it out, and keeps the unlock code the
''' user types in the settings file; the next start checks it in FrmLogin.Check_Registration.
''' </summary>
Public Class FrmRegister

    Public Sub RegisterSoftware()
        Dim About As New FrmAbout
        About.GetSerialNumber()
        LblSerialNumber.Text = "Serial Number: " & About.ProductSerialNumber
        About.Dispose()
        TxtUnlockCode.Text = Nothing
        ShowDialog()
    End Sub

    Private Sub BtnUnlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUnlock.Click
        If Trim(TxtUnlockCode.Text) = Nothing Then
            MsgBox("Please enter your unlock code", MsgBoxStyle.Exclamation, Application.ProductName)
            Exit Sub
        End If
        DeleteSettingsLine("Unlock Code = ")
        InsertSettingsLine("Unlock Code = " & Trim(TxtUnlockCode.Text))
        MsgBox("Your unlock code has been saved. It is checked the next time " & Application.ProductName & " starts.", MsgBoxStyle.Information, Application.ProductName)
        Close()
    End Sub

End Class

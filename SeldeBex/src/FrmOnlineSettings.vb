''' <summary>
''' Edits six front-offer values and two email addresses that are stored as string values under the
''' machine-wide registry, and writes each text box back on every change. On load the form fills the
''' boxes from two subkeys, front offers first. A shared writable key stays open for the form's life
''' and is closed when the form is disposed.
''' </summary>
Public Class FrmOnlineSettings
    Private Sub FrmOnlineSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call Load_Prices()
        Call Load_Settings()

    End Sub

    ''' <summary>
    ''' Opened writable when the form is constructed, so it already exists before Load runs and the
    ''' handlers can use it.
    ''' </summary>
    Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
    ''' <summary>
    ''' Creating this subkey at construction means Load_Prices finds it even on first run, although
    ''' it has no error handling.
    ''' </summary>
    Dim newkey As Microsoft.Win32.RegistryKey = key.CreateSubKey("RaldaTo\\SeldeBex\\Online\\Front Offers")

    Private Sub FrmOnlineSettings_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        newkey.Close()
        key.Close()
    End Sub

    ''' <summary>
    ''' Every keystroke stores the box's whole current text, so the stored value tracks the box
    ''' exactly.
    ''' </summary>
    Private Sub TxtFr1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFr1.TextChanged
        newkey.SetValue("FR1", "" & TxtFr1.Text & "")
    End Sub

    Private Sub TxtFr2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFr2.TextChanged
        newkey.SetValue("FR2", "" & TxtFr2.Text & "")
    End Sub
    Private Sub TxtFr3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFr3.TextChanged
        newkey.SetValue("FR3", "" & TxtFr3.Text & "")
    End Sub
    Private Sub TxtFr4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFr4.TextChanged
        newkey.SetValue("FR4", "" & TxtFr4.Text & "")
    End Sub
    Private Sub TxtFr5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFr5.TextChanged
        newkey.SetValue("FR5", "" & TxtFr5.Text & "")
    End Sub
    Private Sub TxtFr6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFr6.TextChanged
        newkey.SetValue("FR6", "" & TxtFr6.Text & "")
    End Sub
    Private Sub TxtPaymentEmail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPaymentEmail.TextChanged
        ' This local key shadows the field. It is created if missing, then opened and closed on
        ' each change.
        Dim newkey As Microsoft.Win32.RegistryKey = key.CreateSubKey("RaldaTo\\SeldeBex\\Online\\Settings")
        newkey.SetValue("PayEmail", "" & TxtPaymentEmail.Text & "")
        newkey.Close()
    End Sub

    Private Sub TxtRegEmail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtRegEmail.TextChanged
        Dim newkey As Microsoft.Win32.RegistryKey = key.CreateSubKey("RaldaTo\\SeldeBex\\Online\\Settings")
        newkey.SetValue("RegEmail", "" & TxtRegEmail.Text & "")
        newkey.Close()
    End Sub
    Private Sub Load_Prices()
        Dim regKey As Microsoft.Win32.RegistryKey

        regKey = Microsoft.Win32.Registry.LocalMachine

        regKey = regKey.OpenSubKey("Software\\RaldaTo\\SeldeBex\\Online\\Front Offers\\")

        ' Assigning Text can raise the TextChanged handlers, which write the same value straight
        ' back.
        TxtFr1.Text = regKey.GetValue("FR1")
        TxtFr2.Text = regKey.GetValue("FR2")
        TxtFr3.Text = regKey.GetValue("FR3")
        TxtFr4.Text = regKey.GetValue("FR4")
        TxtFr5.Text = regKey.GetValue("FR5")
        TxtFr6.Text = regKey.GetValue("FR6")
        regKey.Close()


    End Sub
    Sub Load_Settings()
        ' Errors are skipped because the Settings subkey may not exist yet, which leaves both
        ' boxes unchanged.
        On Error Resume Next
        Dim regKey As Microsoft.Win32.RegistryKey

        regKey = Microsoft.Win32.Registry.LocalMachine

        regKey = regKey.OpenSubKey("Software\\RaldaTo\\SeldeBex\\Online\\Settings\\")

        ' Registry value names ignore case, so this reads the PayEmail value written above.
        TxtPaymentEmail.Text = regKey.GetValue("Payemail")
        TxtRegEmail.Text = regKey.GetValue("RegEmail")
        regKey.Close()

    End Sub
End Class

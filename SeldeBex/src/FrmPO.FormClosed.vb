Imports System.Data.OleDb
Imports System.Net.Mail


Partial Public Class FrmPO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' FormClosed runs after the form has closed, so anything that must stop the close belongs in
    ''' FormClosing instead. This handler only tidies up the screen and the main window.
    ''' </summary>
    Private Sub FrmPO_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Hide()
        ' The main window's toolbar item for this screen is cleared here, before the shared
        ' routine runs.
        My.Forms.FrmMain.TSBPO.CheckState = CheckState.Unchecked
        ' My.Forms gives the default FrmMain instance. These calls act on the main window shown
        ' through it, not on any other FrmMain object.
        My.Forms.FrmMain.UnCheck_Toolbar_Buttons()
        ' GC.Collect forces a full, blocking collection of all generations on the UI thread.
        ' Closing can pause while it runs.
        GC.Collect()
        ' Under Mono, libgdiplus breaks when fonts are released on the finalizer thread while the UI thread draws.
        GC.WaitForPendingFinalizers()
    End Sub

End Class

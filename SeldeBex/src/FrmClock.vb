''' <summary>
''' Shown as an MDI child for the moment FrmInfoPanel takes to load (FrmMain.TSBInfoPanel_Click
''' and TimerCustInfoClock_Tick); its Name "FrmClock" checks the info panel button.
''' </summary>
Public Class FrmClock

    Private Sub FrmClock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblClock.Text = Date.Now.ToLongTimeString
    End Sub

End Class

''' <summary>
''' Sets the form title and line-colour label text on load, choosing the spelling from the country
''' setting.
''' </summary>
Public Class FrmPOColGuide
    Private Sub FrmPOColGuide_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Settings.Country = "United States ($)" Then
            Text = "Item description line color guide"
            LblColour.Text = "Line color"
        Else
            Text = "Item description line colour guide"
            LblColour.Text = "Line colour"
        End If
    End Sub
End Class

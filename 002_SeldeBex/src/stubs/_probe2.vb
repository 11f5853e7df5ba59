Public Class FrmBrowser
    Inherits Form
    Friend WithEvents WebBrowser As WebBrowser
End Class
Public Class FrmClock
    Inherits Form
End Class
Public Class FrmEPoSGuide
    Inherits Form
End Class
Public Class FrmPassword
    Inherits Form
End Class
Public Class FrmRegister
    Inherits Form
    Friend WithEvents LblSIVersion As Label
    Public Sub RegisterSoftware()
    End Sub
End Class
Partial Class FrmFaults
    Private Sub InitializeComponent()
    End Sub
End Class

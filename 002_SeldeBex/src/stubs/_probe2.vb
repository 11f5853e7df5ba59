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

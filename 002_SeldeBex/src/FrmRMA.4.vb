Imports System.Data.OleDb

Partial Public Class FrmRMA

    Public Sub ClearItemInfo()
    End Sub

End Class

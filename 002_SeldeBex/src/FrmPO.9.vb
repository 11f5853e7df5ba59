Imports System.Data.OleDb

Partial Public Class FrmPO

    Public Sub FindByStkCode()
    End Sub

    Public Sub Show_Panels()
    End Sub

End Class

Imports System.Data.OleDb

Partial Public Class FrmQuote

    Public Sub CreateANewQuote()
    End Sub

    Public Sub CustPreInv()
    End Sub

    Public Sub CheckCredLim()
    End Sub

    Public Sub GetTotals()
    End Sub

End Class

Imports System.Data.OleDb

Partial Public Class FrmInvoice

    Public Shared Sub DisplayPoleInfo()
    End Sub

    Public Sub CreateANewInvoice()
    End Sub

    Public Sub EnterPayment()
    End Sub

    Public Sub PaymentInfo()
    End Sub

    Public Sub FindByStkCode()
    End Sub

End Class

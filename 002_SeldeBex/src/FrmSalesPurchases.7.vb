Imports System.Data.OleDb

Partial Public Class FrmSalesPurchases

    Private Sub InvoiceSales()
    End Sub

    Private Sub InvoicePayments()
    End Sub

    Private Sub InvoiceCosts()
    End Sub

    Private Sub POPurchases()
    End Sub

    Private Sub POPayments()
    End Sub

    Private Sub SavePeriod()
    End Sub

    Private Sub DelPeriod()
    End Sub

    Private Sub FindMaxValue()
    End Sub

    Private Sub FillBarChart()
    End Sub

End Class

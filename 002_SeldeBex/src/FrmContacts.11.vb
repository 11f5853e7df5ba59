Imports System.Data.OleDb

Partial Public Class FrmContacts

    Public Sub ClearCustomerInfo()
    End Sub

    Public Sub EnableEdit()
    End Sub

    Public Sub DisableEdit()
    End Sub

    Public Sub LoadCustExtraContacts()
    End Sub

    Public Sub LoadSuppExtraContacts()
    End Sub

End Class

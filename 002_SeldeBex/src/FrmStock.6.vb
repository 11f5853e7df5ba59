Imports System.Data.OleDb

Partial Public Class FrmStock

    Public Sub Load_Datagrid()
    End Sub

    Public Sub Load_TreeView()
    End Sub

    Public Sub Load_Item()
    End Sub

    Public Sub ClearItemInfo()
    End Sub

    Public Sub ClearLinkedItems()
    End Sub

    Public Sub EnableEdit()
    End Sub

    Public Sub DisableEdit()
    End Sub

    Public Sub Load_Link_Items()
    End Sub

    Public Sub PrintEANBarCode(ByVal Code As String, ByVal Target As PictureBox, ByVal X As Integer, ByVal Y As Integer, ByVal Width As Integer, ByVal Height As Integer, ByVal Margins As Object)
    End Sub

End Class

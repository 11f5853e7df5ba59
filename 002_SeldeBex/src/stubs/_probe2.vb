Module NewUpdateDB
    Public Sub Check_ForNewTablesColumns()
    End Sub
End Module
Module New_DataBaseModule
    Public Sub New_DataBase()
    End Sub
End Module

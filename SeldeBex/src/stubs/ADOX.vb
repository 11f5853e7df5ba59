' Stand-in for ADOX (ADO Extensions for DDL and Security, COM): Catalog.Create, which makes a new
' empty database file. The databases are SQLite files (see OleDb.vb); an empty file is an empty
' SQLite database.
Imports System.Data.OleDb

Namespace Global.ADOX
    Public Class Catalog
        Public Function Create(ByVal ConnectString As String) As Object
            Dim f = OleDbConnection.FileOf(ConnectString)
            If IO.File.Exists(f) Then Throw New IO.IOException("Database already exists.")
            IO.File.Create(f).Dispose()
            Return Nothing
        End Function
    End Class
End Namespace

Imports System.Data.OleDb
Module New_DataBaseModule

    ''' <summary>
    ''' File > Database options > Create a new database. Asks where to save it, then makes an empty
    ''' database there from the schema script, with the rows needed to log in (ADMIN / 1234) and
    ''' to start. The database in use stays as it is; Open a database switches to the new one.
    ''' </summary>
    Public Sub New_DataBase()
        Dim SaveDialog As New SaveFileDialog
        SaveDialog.Title = "SeldeBex - Create a new database"
        SaveDialog.FileName = ""
        SaveDialog.Filter = "SeldeBex|*.sid"
        SaveDialog.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        If SaveDialog.ShowDialog = DialogResult.Cancel Then
            Exit Sub
        End If
        Dim NewDatabase As String = SaveDialog.FileName
        Try
            ' The dialog has already asked before replacing an existing file.
            If System.IO.File.Exists(NewDatabase) Then Kill(NewDatabase)
            Dim Cat As New ADOX.Catalog
            Cat.Create("Provider=Microsoft.Jet.OleDb.4.0;data source=" & NewDatabase)
            Dim Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & NewDatabase)
            Con.Open()
            For Each Statement As String In NewUpdateDB.SchemaStatements
                Dim Cmd = New OleDbCommand(Statement, Con)
                Cmd.ExecuteNonQuery()
            Next
            Con.Close()
        Catch ex As Exception
            MsgBox("The new database could not be created" & vbCrLf & ex.Message, MsgBoxStyle.Critical, Application.ProductName)
            Exit Sub
        End Try
        MsgBox("Your new database is called....." & vbCrLf & NewDatabase & vbCrLf & vbCrLf & _
               "Use File > Database Options > Open a database to work in it." & vbCrLf & _
               "Login with Username: ADMIN and Password: 1234", MsgBoxStyle.Information, Application.ProductName)
    End Sub

End Module

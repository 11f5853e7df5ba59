Imports System.Data.OleDb
Imports System.Text.RegularExpressions
''' <summary>
''' Keeps an opened database in step with the program. The schema script the program ships with
''' (SeldeBex Schema.sql, embedded) lists every table and column; a database made by an older
''' version gets the ones it lacks.
''' </summary>
Module NewUpdateDB

    ''' <summary>The statements of the schema script (CREATE TABLE, then the INSERTs of the rows a new database starts with).</summary>
    Public Function SchemaStatements() As String()
        Using SchemaFile As New IO.StreamReader(Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("SeldeBex Schema.sql"))
            Dim Script As String = Regex.Replace(SchemaFile.ReadToEnd, "^--.*$", "", RegexOptions.Multiline)
            Return Script.Split(";"c).Where(Function(Statement) Statement.Trim <> "").ToArray
        End Using
    End Function

    ''' <summary>
    ''' Adds to Settings.Database each table of the schema it does not have (with the script's
    ''' rows for that table) and each column missing from a table it has.
    ''' </summary>
    Public Sub Check_ForNewTablesColumns()
        Dim Statements As String() = SchemaStatements()
        Dim Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Dim Cmd As OleDbCommand
        Con.Open()
        Try
            For Each Statement As String In Statements
                Dim Table As Match = Regex.Match(Statement, "^\s*CREATE TABLE \[([^\]]+)\]\s*\((.*)\)\s*$", RegexOptions.Singleline)
                If Not Table.Success Then Continue For
                Dim TableName As String = Table.Groups(1).Value
                Dim Columns As New List(Of String)
                Try
                    ' No rows, only the names of the columns the table has.
                    Cmd = New OleDbCommand("SELECT * FROM [" & TableName & "] WHERE 1=0", Con)
                    Dim Reader As OleDbDataReader = Cmd.ExecuteReader
                    For i As Integer = 0 To Reader.FieldCount - 1
                        Columns.Add(UCase(Reader.GetName(i)))
                    Next
                    Reader.Close()
                Catch
                    ' No such table: make it and give it its starting rows.
                    Cmd = New OleDbCommand(Statement, Con)
                    Cmd.ExecuteNonQuery()
                    For Each Insert As String In Statements.Where(Function(s) s.Trim.StartsWith("INSERT INTO [" & TableName & "]"))
                        Cmd = New OleDbCommand(Insert, Con)
                        Cmd.ExecuteNonQuery()
                    Next
                    Continue For
                End Try
                ' One column definition per line: [Name] TYPE ...
                For Each Column As Match In Regex.Matches(Table.Groups(2).Value, "^\s*\[([^\]]+)\]\s*([^,\r\n]*)", RegexOptions.Multiline)
                    If Columns.Contains(UCase(Column.Groups(1).Value)) Or Column.Groups(2).Value.Contains("PRIMARY KEY") Then Continue For
                    Cmd = New OleDbCommand("ALTER TABLE [" & TableName & "] ADD COLUMN [" & Column.Groups(1).Value & "] " & Column.Groups(2).Value, Con)
                    Cmd.ExecuteNonQuery()
                Next
            Next
        Finally
            Con.Close()
        End Try
    End Sub

End Module

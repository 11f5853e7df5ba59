' Stand-in for JRO (Jet and Replication Objects, COM): JetEngine.CompactDatabase. The databases
' are SQLite files (see OleDb.vb), so compacting is SQLite's VACUUM INTO the destination file.
Imports System.Data.OleDb
Imports Mono.Data.Sqlite

Namespace Global.JRO
    Public Class JetEngine
        ''' <summary>Writes a compacted copy of the source database to the destination, which must not exist yet (as with Jet).</summary>
        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal DestConnection As String)
            Dim src = OleDbConnection.FileOf(SourceConnection), dst = OleDbConnection.FileOf(DestConnection)
            If Not IO.File.Exists(src) Then Throw New IO.FileNotFoundException("Could not find file '" & src & "'.", src)
            If IO.File.Exists(dst) Then Throw New IO.IOException("Database already exists.")
            Using con As New SqliteConnection("Data Source=" & src), cmd As New SqliteCommand("VACUUM INTO @dst", con)
                con.Open()
                cmd.Parameters.Add(New SqliteParameter("@dst", dst))
                cmd.ExecuteNonQuery()
            End Using
        End Sub
    End Class
End Namespace

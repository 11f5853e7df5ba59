' Maintains the contact-source list held in tbContactSource, using the same load, add and delete
' pattern as the other lookup forms. Load_Source fills LstBoxSource in sorted order, and each add
' or delete runs a single parameterized command, then clears and reloads the list. When the owning
' contacts screen sets SourceBox before showing this form, a double-click copies the chosen source
' into that box and moves the contact screen into its save state.
Option Explicit On

Imports System.Data.OleDb

Public Class FrmAddConSource

    Dim Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
    ''' <summary>
    ''' The contacts screen's source box this list was opened from.
    ''' </summary>
    Public SourceBox As ComboBox

#Region "Load Contact Source"

    Private Sub FrmConSource_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Load_Source()
    End Sub

    ''' <summary>
    ''' Only adds rows; callers must clear LstBoxSource before reloading or entries repeat.
    ''' </summary>
    Public Sub Load_Source()
        Dim Db_str As String = Nothing
        Dim Count As Integer = -1

        Sql = "SELECT [Source] FROM [tbContactSource] ORDER BY [Source] Asc"
        Cmd = New OleDbCommand(Sql, Con)

        Con.Open()
        ' The reader closes the connection when it closes; the Con.Close below ends it here since
        ' the reader itself is not closed.
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Do While Reader.Read()
            For i As Integer = 0 To Reader.FieldCount - 1
                ' The query returns one column, so Db_str ends up holding that row's Source.
                Db_str = Reader(i)
            Next i
            LstBoxSource.Items.Add(Db_str)
            Count += 1
        Loop
        Con.Close()

    End Sub

#End Region

#Region "Add Source"

    Private Sub BtnAddSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddSource.Click

        AddSource()

    End Sub

    Private Sub TxtsourceName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSourceName.KeyDown
        If e.KeyCode = Keys.Enter Then
            AddSource()
        End If
    End Sub

#End Region

#Region "Delete Source"

    Private Sub BtnDelSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelSource.Click

        Sql = "DELETE FROM [tbContactSource] WHERE [Source]=?"
        Cmd = New OleDbCommand(Sql, Con)
        ' Parameters bind by position to the "?"; no selection deletes rows whose Source is the
        ' empty string, which Convert.ToString(Nothing) returns.
        Cmd.Parameters.AddWithValue("@Source", Convert.ToString(LstBoxSource.SelectedItem))
        Con.Open()
        Try
            Cmd.ExecuteNonQuery()
        Finally
            Con.Close()
        End Try

        LstBoxSource.Items.Clear()
        Load_Source()

    End Sub

#End Region

    Public Sub AddSource()

        Sql = "INSERT INTO [tbContactSource] ([Source]) " & _
              "VALUES (?)"
        Cmd = New OleDbCommand(Sql, Con)
        ' Upper-cased with apostrophes swapped for backticks, e.g. "o'neil" is stored as "O`NEIL".
        Cmd.Parameters.AddWithValue("@Source", UCase(Replace(TxtSourceName.Text, "'", "`")) & "")
        Con.Open()
        Try
            Cmd.ExecuteNonQuery()
        Finally
            Con.Close()
        End Try
        ' Clears the entry box before the list is rebuilt so the next entry starts empty.
        TxtSourceName.Text = Nothing
        LstBoxSource.Items.Clear()
        Load_Source()

    End Sub

    ''' <summary>
    ''' The clicked source goes into the source box of the contact the list was opened from, and
    ''' that contact can be saved.
    ''' </summary>
    Private Sub LstBoxSource_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstBoxSource.DoubleClick

        ' Or evaluates both tests, which is harmless here since neither can throw.
        If SourceBox Is Nothing Or LstBoxSource.SelectedItem Is Nothing Then Exit Sub
        SourceBox.Text = LstBoxSource.SelectedItem
        ' The cast assumes SourceBox sits on a FrmContacts; any other owner makes CType throw.
        CType(SourceBox.FindForm, FrmContacts).ResetButtonsToSave()

    End Sub
End Class

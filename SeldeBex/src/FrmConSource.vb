' Shows the contact sources stored in the Access table tbContactSource in a list box, and lets the
' user add one from the text box (button or Enter) or delete the selected one. After each change
' the list is cleared and reloaded from the table, so it always follows the database order. Every
' method opens and closes the one shared connection.
Option Explicit On
Imports System.Data.OleDb

Public Class FrmConSource
    Dim Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database & "")

    Private Sub FrmConSource_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Code to submit contact source into Listbox
        Load_Source()
    End Sub

    Public Sub Load_Source()
        Dim SQLReturn As String
        Dim count As Integer = -1
        SQLReturn = Nothing
        Sql = "SELECT [Source] FROM [tbContactSource] ORDER BY [Source] Asc"
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()

        ' CloseConnection makes closing the reader close the connection too. Load_Source appends,
        ' so callers clear the list first.
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Do While Reader.Read
            ' Only the last field of each row is kept, which is Source here.
            For i As Integer = 0 To Reader.FieldCount - 1
                SQLReturn = CStr(Reader(i))
            Next
            LstBoxSource.Items.Add(SQLReturn)
            count += 1
        Loop
        Con.Close()
    End Sub

    Private Sub BtnAddSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddSource.Click
        AddSource()
    End Sub

    Private Sub TxtsourceName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSourceName.KeyDown
        'Add source when ENTER key pressed
        If e.KeyCode = Keys.Enter Then
            AddSource()
        End If
    End Sub

    Private Sub BtnDelSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelSource.Click
        'Deletes selected contact source from listbox
        Sql = "DELETE FROM [tbContactSource] WHERE [Source]=?"
        Cmd = New OleDbCommand(Sql, Con)
        ' With no selection this is an empty string, so only rows with an empty Source match.
        Cmd.Parameters.AddWithValue("@Source", Convert.ToString(LstBoxSource.SelectedItem))
        Con.Open()
        Cmd.ExecuteNonQuery()
        Con.Close()
        LstBoxSource.Items.Clear()
        Load_Source()
    End Sub


    Public Sub AddSource()
        'Submits new contact source to Access database
        Sql = "INSERT INTO [tbContactSource] ([Source]) VALUES (?)"
        Cmd = New OleDbCommand(Sql, Con)
        ' Text is stored uppercase with apostrophes swapped for backticks, e.g. "o'neil" becomes
        ' "O`NEIL".
        Cmd.Parameters.AddWithValue("@Source", UCase(Replace(TxtSourceName.Text, "'", "`")))
        Con.Open()
        Try
            Cmd.ExecuteNonQuery()
        Finally
            Con.Close()
        End Try
        TxtSourceName.Text = Nothing
        LstBoxSource.Items.Clear()
        Load_Source()
    End Sub

    Private Sub LstBoxSource_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstBoxSource.DoubleClick
        ' Any item sets the contacts form's band box to "2".
        FrmContacts.CmbBoxBand.Text = "2"
    End Sub
End Class

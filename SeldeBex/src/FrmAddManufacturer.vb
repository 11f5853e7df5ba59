' Maintains the manufacturer list stored in tbManufacturer. Load_Manufacturer reads the single
' Manufacturer column in ascending order into LstBoxMan, while the add and delete handlers each
' run one parameterized command on the form's own connection, then clear the list and reload it.
' Adding can be triggered from the button or by pressing Enter in the name box.
Option Explicit On

Imports System.Data.OleDb

Public Class FrmAddManufacturer

    Dim Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)

#Region "Load Manufacturer"

    Private Sub FrmAddManufacturer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Load_Manufacturer()
    End Sub

    ''' <summary>
    ''' Appends to LstBoxMan; the add and delete paths clear it first to avoid duplicates.
    ''' </summary>
    Public Sub Load_Manufacturer()
        Dim Db_str As String = Nothing
        Dim Count As Integer = -1

        ' Sorted by the database, so the list box shows manufacturers alphabetically without
        ' sorting itself.
        Sql = "SELECT [Manufacturer] FROM [tbManufacturer] ORDER BY [Manufacturer] Asc"
        Cmd = New OleDbCommand(Sql, Con)

        Con.Open()
        ' CloseConnection means closing the reader would also close Con; here Con.Close does it
        ' directly.
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Do While Reader.Read()
            For i As Integer = 0 To Reader.FieldCount - 1
                Db_str = Reader(i)
            Next i
            LstBoxMan.Items.Add(Db_str)
            Count += 1
        Loop
        Con.Close()

    End Sub

#End Region

#Region "Add Manufacturer"

    Private Sub BtnAddMan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddMan.Click

        AddManufacturer()

    End Sub

    Private Sub TxtManName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtManName.KeyDown
        If e.KeyCode = Keys.Enter Then
            AddManufacturer()
        End If
    End Sub

    Private Sub BtnDelMan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelMan.Click

        Sql = "DELETE FROM [tbManufacturer] WHERE [Manufacturer]=?"
        Cmd = New OleDbCommand(Sql, Con)
        ' The "?" is filled by position; when nothing is selected the value is an empty string.
        Cmd.Parameters.AddWithValue("@Manufacturer", Convert.ToString(LstBoxMan.SelectedItem))
        Con.Open()
        Try
            Cmd.ExecuteNonQuery()
        Finally
            Con.Close()
        End Try

        LstBoxMan.Items.Clear()
        Load_Manufacturer()

    End Sub

    Public Sub AddManufacturer()

        ' Whitespace-only names are ignored and nothing is inserted.
        If Trim(TxtManName.Text) = "" Then Exit Sub

        Sql = "INSERT INTO [tbManufacturer] ([Manufacturer]) " & _
              "VALUES (?)"
        Cmd = New OleDbCommand(Sql, Con)
        ' Stored upper-cased with "'" replaced by "`", so "d'arcy" becomes "D`ARCY".
        Cmd.Parameters.AddWithValue("@Manufacturer", UCase(Replace(TxtManName.Text, "'", "`")) & "")
        Con.Open()
        Try
            ' The Finally closes the connection even if the insert fails, though the exception
            ' still escapes and the list is not reloaded.
            Cmd.ExecuteNonQuery()
        Finally
            Con.Close()
        End Try
        TxtManName.Text = Nothing
        LstBoxMan.Items.Clear()
        Load_Manufacturer()

    End Sub

#End Region

End Class

' Keeps the list of stock categories in sync with the tbCategories table through a form-level Jet
' connection. Load_Category fills LstBoxCat from the table, and every change (add by button or
' Enter, delete of the selected entry) runs one parameterized command, clears the list and reloads
' it. The Sql, Cmd and Reader variables the methods use are not declared in this class. After an
' add, the stock form's tree view is also reloaded so it picks up the new category.
Option Explicit On

Imports System.Data.OleDb

Public Class FrmAddCategory

    ''' <summary>
    ''' One connection for the form's life; each method opens it and closes it again before
    ''' returning.
    ''' </summary>
    Dim Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)

#Region "Load Category"

    Private Sub FrmAddCategory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Load_Category()
    End Sub

    ''' <summary>
    ''' Appends rather than replaces, so every caller except the form load clears LstBoxCat first,
    ''' or entries would appear twice.
    ''' </summary>
    Public Sub Load_Category()
        Dim Db_str As String = Nothing
        Dim Count As Integer = -1

        Sql = "SELECT [Description] FROM [tbcategories] ORDER BY [Description] Asc"
        Cmd = New OleDbCommand(Sql, Con)

        Con.Open()
        ' CloseConnection ties the connection to the reader, and the explicit Close below still
        ' closes it even though the reader is left open.
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Do While Reader.Read()
            ' With a one-column SELECT this loop keeps the only field; with more columns only the
            ' last would be added.
            For i As Integer = 0 To Reader.FieldCount - 1
                Db_str = Reader(i)
            Next i
            LstBoxCat.Items.Add(Db_str)
            Count += 1
        Loop
        Con.Close()

    End Sub

#End Region

#Region "Add Category"

    Private Sub BtnAddCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddCat.Click

        AddCategory()

    End Sub

    Private Sub TxtCatName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCatName.KeyDown

        If e.KeyCode = Keys.Enter Then
            AddCategory()
        End If

    End Sub

    Private Sub BtnDelCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelCat.Click

        Sql = "DELETE FROM [tbCategories] WHERE [Description]=?"
        Cmd = New OleDbCommand(Sql, Con)
        ' Jet binds "?" placeholders by position, so the parameter name is not used; with no
        ' selection, Convert.ToString(Nothing) gives an empty string.
        Cmd.Parameters.AddWithValue("@Description", Convert.ToString(LstBoxCat.SelectedItem))
        Con.Open()
        Try
            Cmd.ExecuteNonQuery()
        Finally
            Con.Close()
        End Try

        LstBoxCat.Items.Clear()
        Load_Category()

    End Sub

    Public Sub AddCategory()

        ' Blank or whitespace-only text adds nothing.
        If Trim(TxtCatName.Text) = "" Then Exit Sub

        Sql = "INSERT INTO [tbCategories] ([Description]) " & _
              "VALUES (?)"
        Cmd = New OleDbCommand(Sql, Con)
        ' Stored in upper case with "/" turned into "\" and "'" into "`", e.g. "a/b's" becomes
        ' "A\B`S".
        Cmd.Parameters.AddWithValue("@Description", UCase(Replace(Replace(TxtCatName.Text, "/", "\"), "'", "`")) & "")
        Con.Open()
        Try
            Cmd.ExecuteNonQuery()
        Finally
            Con.Close()
        End Try
        TxtCatName.Text = Nothing
        LstBoxCat.Items.Clear()
        Load_Category()

        FrmStock.Load_TreeView()

    End Sub

#End Region


End Class

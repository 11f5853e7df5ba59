''' <summary>
''' A Windows form that lets an administrator list, add, edit and delete rows of the tbUsers table
''' in an Access database through the Jet OLE DB provider. Load_Users binds the whole table to
''' DtgUsers. A cell click copies that row into the text boxes and turns its Restrictions letters
''' into check marks through Fill_Restrictions. Add and Update turn the check marks back into
''' letters through Get_Restrictions and write them with positional "?" parameters. UserRestrictions
''' is the state these steps share; Get_Restrictions only appends to it, so callers reset it first,
''' and every write ends by calling Load_Users, which reloads the grid and clears the checks.
''' </summary>
Public Class FrmAdminUser
    ''' <summary>
    ''' One letter per checked restriction, A for list index 0 up to Z for index 25. For example,
    ''' items 0, 2 and 3 checked give "ACD". It is loaded from the clicked row, filled by
    ''' Get_Restrictions and read by Fill_Restrictions.
    ''' </summary>
    Private UserRestrictions As String

    Private Sub FrmAdminUser_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Must clean out textboxes!!!
        ' Clean out password fields before exit
        ' Remember these values are held in the Class
        TxtUserName.Text = Nothing
        TxtFullName.Text = Nothing
        TxtEmail.Text = Nothing
        TxtPassWord1.Text = Nothing
        TxtPassWord2.Text = Nothing
    End Sub

    Private Sub FrmAdminUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Fills the grid as soon as the form opens, so a row can be clicked straight away.
        Load_Users()

    End Sub

    ''' <summary>
    ''' Builds a fresh DataSet on each call, so a reload after a write shows the table as the
    ''' database now holds it. Each column name used below must exist in tbUsers, or the indexer
    ''' throws.
    ''' </summary>
    Public Sub Load_Users()

        Dim DataSet1 As New DataSet
        Dim DA1 As OleDb.OleDbDataAdapter

        Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)

        DA1 = New OleDb.OleDbDataAdapter("SELECT * FROM [tbUsers] ORDER BY [UserName] Asc", Con)
        ' Fill opens the connection itself when it is closed and closes it again afterwards.
        DA1.Fill(DataSet1)

        DtgUsers.DataSource = DataSet1.Tables(0)
        ' Id, PassWord and Restrictions stay in the bound table, even though hidden, because the
        ' click, delete and update handlers read them from the grid.
        DtgUsers.Columns("Id").Visible = False
        DtgUsers.Columns("UserName").Width = "100"
        DtgUsers.Columns("UserName").HeaderText = "User Name"
        DtgUsers.Columns("FullName").Width = "120"
        DtgUsers.Columns("FullName").HeaderText = "Full Name"
        DtgUsers.Columns("Email").Width = "162"
        DtgUsers.Columns("Email").HeaderText = "Email Address"
        DtgUsers.Columns("EPoS Password").Width = "78"
        DtgUsers.Columns("EPoS Password").HeaderText = "EPoS PW"
        DtgUsers.Columns("PassWord").Visible = False
        DtgUsers.Columns("Restrictions").Visible = False

        Con.Close()

        ' Clear the restrictions check box
        For i = 0 To CLBoxRestrictions.Items.Count - 1
            CLBoxRestrictions.SetItemChecked(i, False)
        Next

        TxtUserName.Focus()

    End Sub

    ''' <summary>
    ''' Encodes the checked items as letters by their position in the list. Because CheckedIndices
    ''' is in ascending order, the letters come out in list order. For example, items 1 and 4
    ''' checked give "B" then "E", so the result is "BE".
    ''' </summary>
    Public Sub Get_Restrictions()


        Dim i As Object
        Dim ReturnValue As Object
        Dim ReturnIndex As Object
        Dim j
        Dim Count As Integer


        Count = CLBoxRestrictions.CheckedItems.Count
        i = Nothing
        ReturnValue = Nothing
        ReturnIndex = Nothing
        j = Nothing

        ' With nothing checked the field becomes Nothing, and the update and insert store it as an
        ' empty string.
        If Count = 0 Then
            UserRestrictions = Nothing
        End If

        ' i starts as Nothing, which the late-bound comparison treats as 0, so the loop runs once
        ' for each checked item.
        Do While i < Count

            ReturnValue = CLBoxRestrictions.CheckedItems(i)
            ReturnIndex = CLBoxRestrictions.CheckedIndices(i)

            Const a = "A"
            Const b = "B"
            Const c = "C"
            Const d = "D"
            Const e = "E"
            Const f = "F"
            Const g = "G"
            Const H = "H"
            Const I2 = "I"
            Const j2 = "J"
            Const k = "K"
            Const L = "L"
            Const M = "M"
            Const N = "N"
            Const O = "O"
            Const P = "P"
            Const Q = "Q"
            Const r = "R"
            Const S = "S"
            Const T = "T"
            Const U = "U"
            Const V = "V"
            Const W = "W"
            Const X = "X"
            Const Y = "Y"
            Const Z = "Z"

            ' ReturnIndex holds a boxed integer, and the late-bound Select compares it with each
            ' string as a number, so index 3 matches "3" and gives "D".
            Select Case ReturnIndex
                Case "0"
                    j = a
                Case "1"
                    j = b
                Case "2"
                    j = c
                Case "3"
                    j = d
                Case "4"
                    j = e
                Case "5"
                    j = f
                Case "6"
                    j = g
                Case "7"
                    j = H
                Case "8"
                    j = I2
                Case "9"
                    j = j2
                Case "10"
                    j = k
                Case "11"
                    j = L
                Case "12"
                    j = M
                Case "13"
                    j = N
                Case "14"
                    j = O
                Case "15"
                    j = P
                Case "16"
                    j = Q
                Case "17"
                    j = r
                Case "18"
                    j = S
                Case "19"
                    j = T
                Case "20"
                    j = U
                Case "21"
                    j = V
                Case "22"
                    j = W
                Case "23"
                    j = X
                Case "24"
                    j = Y
                Case "25"
                    j = Z
            End Select

            ' Appending to Nothing works like appending to an empty string, so the first letter
            ' stands alone.
            UserRestrictions = UserRestrictions & j
            i = i + 1

        Loop

    End Sub

    ''' <summary>
    ''' Does the reverse of Get_Restrictions. Each letter A to Z checks the item at offset 0 to 25,
    ''' so "BE" checks items 1 and 4. Characters outside A to Z are ignored. The method only sets
    ''' checks and never clears them, so the caller clears the list first. The list needs an item at
    ''' the offset of every letter present, because SetItemChecked throws for an index beyond the
    ''' list.
    ''' </summary>
    Public Sub Fill_Restrictions()

        Const a = 0
        Const b = 1
        Const c = 2
        Const d = 3
        Const e = 4
        Const f = 5
        Const g = 6
        Const H = 7
        Const I2 = 8
        Const j2 = 9
        Const k = 10
        Const L = 11
        Const M = 12
        Const N = 13
        Const O = 14
        Const P = 15
        Const Q = 16
        Const r = 17
        Const S = 18
        Const T = 19
        Const U = 20
        Const V = 21
        Const W = 22
        Const X = 23
        Const Y = 24
        Const Z = 25

        Dim value As Object
        Dim i As Char

        value = Nothing

        For Each i In UserRestrictions

            Select Case i

                Case "A"
                    CLBoxRestrictions.SetItemChecked(a, True)
                Case "B"
                    CLBoxRestrictions.SetItemChecked(b, True)
                Case "C"
                    CLBoxRestrictions.SetItemChecked(c, True)
                Case "D"
                    CLBoxRestrictions.SetItemChecked(d, True)
                Case "E"
                    CLBoxRestrictions.SetItemChecked(e, True)
                Case "F"
                    CLBoxRestrictions.SetItemChecked(f, True)
                Case "G"
                    CLBoxRestrictions.SetItemChecked(g, True)
                Case "H"
                    CLBoxRestrictions.SetItemChecked(H, True)
                Case "I"
                    CLBoxRestrictions.SetItemChecked(I2, True)
                Case "J"
                    CLBoxRestrictions.SetItemChecked(j2, True)
                Case "K"
                    CLBoxRestrictions.SetItemChecked(k, True)
                Case "L"
                    CLBoxRestrictions.SetItemChecked(L, True)
                Case "M"
                    CLBoxRestrictions.SetItemChecked(M, True)
                Case "N"
                    CLBoxRestrictions.SetItemChecked(N, True)
                Case "O"
                    CLBoxRestrictions.SetItemChecked(O, True)
                Case "P"
                    CLBoxRestrictions.SetItemChecked(P, True)
                Case "Q"
                    CLBoxRestrictions.SetItemChecked(Q, True)
                Case "R"
                    CLBoxRestrictions.SetItemChecked(r, True)
                Case "S"
                    CLBoxRestrictions.SetItemChecked(S, True)
                Case "T"
                    CLBoxRestrictions.SetItemChecked(T, True)
                Case "U"
                    CLBoxRestrictions.SetItemChecked(U, True)
                Case "V"
                    CLBoxRestrictions.SetItemChecked(V, True)
                Case "W"
                    CLBoxRestrictions.SetItemChecked(W, True)
                Case "X"
                    CLBoxRestrictions.SetItemChecked(X, True)
                Case "Y"
                    CLBoxRestrictions.SetItemChecked(Y, True)
                Case "Z"
                    CLBoxRestrictions.SetItemChecked(Z, True)

            End Select

        Next

    End Sub

    ''' <summary>
    ''' Copies the clicked row into the edit fields. The row whose UserName is exactly "ADMIN" gets
    ''' its inputs disabled and its button group hidden, and LblPassword is shown instead. Every
    ''' other row is editable.
    ''' </summary>
    Private Sub DtgUsers_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgUsers.CellClick

        If DtgUsers.Item("UserName", DtgUsers.CurrentCell.RowIndex).Value = "ADMIN" Then

            TxtUserName.Enabled = False
            TxtFullName.Enabled = False
            TxtEmail.Enabled = False
            TxtPassWord1.Enabled = False
            TxtPassWord2.Enabled = False
            CLBoxRestrictions.Enabled = False
            GrpBoxButtons.Visible = False
            LblPassword.Visible = True

        Else

            TxtUserName.Enabled = True
            TxtFullName.Enabled = True
            TxtEmail.Enabled = True
            TxtPassWord1.Enabled = True
            TxtPassWord2.Enabled = True
            CLBoxRestrictions.Enabled = True
            GrpBoxButtons.Visible = True
            LblPassword.Visible = False

        End If

        TxtUserName.Text = DtgUsers.Item("UserName", DtgUsers.CurrentCell.RowIndex).Value.ToString
        TxtFullName.Text = DtgUsers.Item("FullName", DtgUsers.CurrentCell.RowIndex).Value.ToString
        TxtEmail.Text = DtgUsers.Item("Email", DtgUsers.CurrentCell.RowIndex).Value.ToString
        ' Both password boxes get the stored value, so the match check in Update passes unless one
        ' box is edited.
        TxtPassWord1.Text = DtgUsers.Item("PassWord", DtgUsers.CurrentCell.RowIndex).Value.ToString
        TxtPassWord2.Text = DtgUsers.Item("PassWord", DtgUsers.CurrentCell.RowIndex).Value.ToString

        ' A database null becomes an empty string through ToString, so a user with no restrictions
        ' ends up with no check marks.
        UserRestrictions = DtgUsers.Item("Restrictions", DtgUsers.CurrentCell.RowIndex).Value.ToString

        ' This clear step must come before Fill_Restrictions, because Fill_Restrictions only adds
        ' checks.
        For i = 0 To CLBoxRestrictions.Items.Count - 1
            CLBoxRestrictions.SetItemChecked(i, False)
        Next

        Fill_Restrictions()

        ' A row with an empty user name offers Add; any other row offers Update.
        If DtgUsers.Item("UserName", DtgUsers.CurrentCell.RowIndex).Value = "" Then
            BtnAddUser.Visible = True
            BtnUpdateUser.Visible = False
        Else
            BtnAddUser.Visible = False
            BtnUpdateUser.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Deletes the current grid row by Id after asking for confirmation. On Error Resume Next lets
    ''' every failing line fall through to the next one, so failure is detected only through Err
    ''' after the command runs.
    ''' </summary>
    Private Sub BtnDelUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelUser.Click

        On Error Resume Next

        Dim Index
        Dim ID
        Dim Answer As MsgBoxResult

        Index = DtgUsers.Rows(DtgUsers.CurrentCell.RowIndex).Index
        ID = DtgUsers.Item("Id", Index).Value

        ' Rows without a full name, and the "System Administrator" row, are left in place without
        ' any prompt.
        If DtgUsers.Item("FullName", Index).Value = Nothing Then
            Exit Sub
        End If
        If DtgUsers.Item("FullName", Index).Value = "System Administrator" Then
            Exit Sub
        End If

        Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)

        Answer = MsgBox("Delete user " & DtgUsers.Item("FullName", Index).Value & ".", MsgBoxStyle.YesNo)
        If Answer = MsgBoxResult.No Then
            Exit Sub
        End If

        Sql = "DELETE FROM [tbUsers] WHERE [Id]=?"

        Cmd = New OleDb.OleDbCommand(Sql, Con)
        ' OleDb binds "?" placeholders by position, so this single value fills the single
        ' placeholder.
        Cmd.Parameters.AddWithValue("?", ID)

        ' Clearing Err here means the check below reports only errors from opening, executing or
        ' closing.
        Err.Clear()
        Con.Open()
        Cmd.ExecuteNonQuery()
        Con.Close()
        If Err.Number <> 0 Then
            MsgBox("Delete failed", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' After a successful delete, the form returns to add mode with empty fields before the
        ' grid reloads.
        BtnAddUser.Visible = True
        BtnUpdateUser.Visible = False

        ' Remember these values are held in the Class
        TxtUserName.Text = Nothing
        TxtFullName.Text = Nothing
        TxtEmail.Text = Nothing
        TxtPassWord1.Text = Nothing
        TxtPassWord2.Text = Nothing

        Load_Users()

    End Sub

    ''' <summary>
    ''' Rewrites every column except UserName for the row's Id. The EPoS values are read back from
    ''' the grid row, so they are written back as they stand. The order of items in AL must match
    ''' the order of the "?" placeholders.
    ''' </summary>
    Private Sub BtnUpdateUser_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUpdateUser.Click

        Dim Index As Object = DtgUsers.Rows(DtgUsers.CurrentCell.RowIndex).Index
        Dim SB As New System.Text.StringBuilder
        Dim AL As New ArrayList

        ' Reset because Get_Restrictions appends; without this, the old row's letters would be
        ' sent again.
        UserRestrictions = Nothing

        If TxtPassWord1.Text <> TxtPassWord2.Text Then
            MsgBox("Passwords do not match", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Get set of users restrictions
        Get_Restrictions()

        SB.Append("UPDATE [tbUsers] SET [FullName]=?, [Password]=?, [Restrictions]=?, [Email]=?, [EPoS Password]=?, [EPoS Restrictions]=?")

        AL.Add(TxtFullName.Text)
        ' The password is stored in upper case, the same way BtnAddUser stores it.
        AL.Add(UCase(TxtPassWord1.Text))
        AL.Add(UserRestrictions)
        AL.Add(TxtEmail.Text)
        AL.Add(DtgUsers.Item("EPoS Password", Index).Value)
        AL.Add(DtgUsers.Item("EPoS Restrictions", Index).Value)

        SB.Append(" WHERE [ID]=?")
        AL.Add(DtgUsers.Item("Id", Index).Value)

        Sql = SB.ToString

        Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Cmd = New OleDb.OleDbCommand(Sql, Con)
        For Each Item As Object In AL
            ' If(Item, "") turns Nothing into an empty string, so an empty restriction set or
            ' blank field is written as "". Database nulls read from the grid are not Nothing and
            ' pass through unchanged.
            Cmd.Parameters.AddWithValue("?", If(Item, ""))
        Next

        Con.Open()

        Try
            Cmd.ExecuteNonQuery()
        Catch
            MsgBox("Update failed", MsgBoxStyle.Critical)
        Finally
            Con.Close()
        End Try

        ' Returns the form to add mode; Load_Users then clears the checks.
        BtnAddUser.Visible = True
        BtnUpdateUser.Visible = False

        Load_Users()

    End Sub

    ''' <summary>
    ''' Discards the edit without touching the database by returning to add mode and clearing the
    ''' fields and check marks.
    ''' </summary>
    Private Sub BtnCancel_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancel.Click

        BtnAddUser.Visible = True
        BtnUpdateUser.Visible = False

        ' Remember these values are held in the Class
        TxtUserName.Text = Nothing
        TxtFullName.Text = Nothing
        TxtEmail.Text = Nothing
        TxtPassWord1.Text = Nothing
        TxtPassWord2.Text = Nothing

        For i = 0 To CLBoxRestrictions.Items.Count - 1
            CLBoxRestrictions.SetItemChecked(i, False)
        Next

    End Sub

    ''' <summary>
    ''' Inserts a new user. The user name and password must be non-empty and the two passwords must
    ''' match; email is optional. The user name and password are stored in upper case, and both EPoS
    ''' columns are stored as empty strings.
    ''' </summary>
    Private Sub BtnAddUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddUser.Click

        Dim SB As New System.Text.StringBuilder
        Dim AL As New ArrayList

        If TxtPassWord1.Text <> TxtPassWord2.Text Then
            MsgBox("Passwords do not match", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' In VB, comparing text with Nothing is the same as comparing it with an empty string, so
        ' an empty box fails this check.
        If TxtUserName.Text = Nothing Or TxtFullName.Text = Nothing Or TxtPassWord1.Text = Nothing Or _
           TxtPassWord2.Text = Nothing Then
            MsgBox("Empty Username, Full Name or Passwords are not allowed")
        Else

            ' Get set of users restrictions
            UserRestrictions = Nothing
            Get_Restrictions()


            SB.Append("INSERT INTO [tbUsers] ([UserName], [FullName], [PassWord], [Restrictions], [Email], [EPoS Password], [EPoS Restrictions])")
            SB.Append(" VALUES (?,?,?,?,?,?,?)")

            AL.Add(UCase(TxtUserName.Text))
            AL.Add(TxtFullName.Text)
            AL.Add(UCase(TxtPassWord1.Text))
            AL.Add(UserRestrictions)
            AL.Add(TxtEmail.Text)
            AL.Add(Nothing)
            AL.Add(Nothing)

            Sql = SB.ToString

            Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            For Each Item As Object In AL
                Cmd.Parameters.AddWithValue("?", If(Item, ""))
            Next

            Con.Open()

            Try
                Cmd.ExecuteNonQuery()
                ' The fields are cleared only after a successful insert, so after a failure the
                ' entered data stays in place for another try.
                MsgBox("New user added")

                ' Remember these values are held in the Class
                TxtUserName.Text = Nothing
                TxtFullName.Text = Nothing
                TxtEmail.Text = Nothing
                TxtPassWord1.Text = Nothing
                TxtPassWord2.Text = Nothing

            Catch
                MsgBox("Insert failed", MsgBoxStyle.Critical)

            End Try

            Con.Close()

        End If

        ' Runs on every path, even after a failed validation, so the grid reloads and the check
        ' marks are cleared.
        Load_Users()

    End Sub

End Class

' Lets the user pick a recipient from the users table, write a subject and message, and save them
' as a row in the messaging table. Both queries share one form-level connection, open it just
' before running and close it in a Finally block. Send and Reply both end in SendMessage, which
' checks the input, rewrites quotes and ampersands, inserts the row and closes the form.
Imports System.Data.OleDb

Public Class FrmMessaging
    Dim Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)

    Private Sub CmbBoxUsers_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles CmbBoxUsers.MouseDown
        Dim Count = -1
        Dim Str As String = Nothing
        ' Clearing first rebuilds the list from the table on every mouse-down, so entries never
        ' pile up as duplicates.
        CmbBoxUsers.Items.Clear()
        Sql = "SELECT [FullName] FROM [tbUsers] ORDER BY [FullName] Asc"
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        Try
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            While Reader.Read = True
                For Ctr = 0 To Reader.FieldCount - 1
                    ' Only the last field of each row is kept, which is FullName because the query
                    ' selects one column.
                    Str = Reader(Ctr)
                Next
                CmbBoxUsers.Items.Add(Str)
                Count = Count + 1
            End While
        Finally
            Con.Close()
        End Try
    End Sub

    Private Sub BtnReply_Click(sender As System.Object, e As System.EventArgs) Handles BtnReply.Click
        ' The sender of the shown message becomes the recipient and the current user becomes the
        ' sender, then it sends at once.
        LblToUser.Text = LblFromUser.Text
        LblFromUser.Text = Username
        SendMessage()
    End Sub

    Private Sub BtnSend_Click(sender As System.Object, e As System.EventArgs) Handles BtnSend.Click
        SendMessage()
    End Sub

    Private Sub CmbBoxUsers_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbBoxUsers.SelectedIndexChanged
        LblToUser.Text = CmbBoxUsers.Text
    End Sub

    Sub SendMessage()
        If LblToUser.Text = ":" Then MsgBox("Select a user to send the message to") : Exit Sub
        If TxtSubject.Text = Nothing Or TxtMessage.Text = Nothing Then MsgBox("Fill in subject and message text") : Exit Sub
        ' For example, "Tom's & Co" becomes "Tom`s and Co", and the box shows the rewritten text.
        TxtSubject.Text = Replace(Replace(Replace(TxtSubject.Text, """", "``"), "'", "`"), "&", "and")
        TxtMessage.Text = Replace(Replace(Replace(TxtMessage.Text, """", "``"), "'", "`"), "&", "and")
        '------------------------------------------------------------
        Sql = "INSERT INTO [tbMessaging] ([From User], [To User], [Subject], [Message]) VALUES (?, ?, ?, ?)"
        ' OleDb binds ? placeholders by position, so the AddWithValue calls must follow the column
        ' order.
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("@FromUser", LblFromUser.Text)
        Cmd.Parameters.AddWithValue("@ToUser", LblToUser.Text)
        Cmd.Parameters.AddWithValue("@Subject", TxtSubject.Text)
        Cmd.Parameters.AddWithValue("@Message", TxtMessage.Text)
        Con.Open()
        Try
            Cmd.ExecuteNonQuery()
        Finally
            Con.Close()
        End Try
        ' Reached only if the insert did not throw.
        Close()
    End Sub

    Private Sub BtnClear_Click(sender As System.Object, e As System.EventArgs) Handles BtnClear.Click
        TxtMessage.Text = Nothing
        TxtMessage.Focus()
    End Sub
End Class

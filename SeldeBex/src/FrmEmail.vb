' Sends one mailshot email to customer contacts read from an Access database, with a small rich
' text editor for the message. GetCustomersEmails fills the shared fields EmailAddresses and
' SendCount, first on load and again after each successful send. BtnSend_Click reads that list to
' fill Bcc, adds a signature from Settings, and sends through the SMTP server set in Settings. The
' formatting buttons use their own FlatStyle as an on/off state. The spell check passes the body
' through Word by COM automation.
Imports ATSMS

Public Class FrmEmail

    ''' <summary>
    ''' The form is only hidden here. The check on FrmMain.TSBEmailCustomers is cleared so the main
    ''' toolbar matches, and then FrmMain.Current_ActiveMdiChild is called.
    ''' </summary>
    Private Sub FrmEmail_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Hide()
        FrmMain.TSBEmailCustomers.CheckState = CheckState.Unchecked
        FrmMain.Current_ActiveMdiChild()
    End Sub

    ''' <summary>
    ''' The address list is loaded before the form is shown, so Send already has recipients. The
    ''' From box is filled from Settings only when a user address is set.
    ''' </summary>
    Private Sub FrmEmail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call GetCustomersEmails()
        ' In VB, comparing a String with Nothing treats Nothing as "", so an empty Useremail also
        ' leaves the box as it is.
        If Settings.Useremail <> Nothing Then
            TxtFrom.Text = Settings.Useremail
        End If
        CmbBoxFont.Items.Clear()
        ' The font box lists every installed font family by name, and
        ' CmbBoxFont_SelectedIndexChanged applies the chosen name.
        For Each FontFamily As FontFamily In FontFamily.Families
            CmbBoxFont.Items.Add(FontFamily.Name)
        Next
    End Sub
    ''' <summary>
    ''' EmailAddresses holds entries of the form "address; " plus a line break. SendCount is how
    ''' many were read. GetCustomersEmails only appends, so both must be reset before the list is
    ''' built again.
    ''' </summary>
    Dim EmailAddresses As String = Nothing
    Dim SendCount As Integer = 0
    Private Sub BtnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSend.Click
        ' Any error from here on, such as a bad address, a missing attachment or a server failure,
        ' jumps to L0, which shows the error. The signature is added to a copy of the body, not
        ' to the box itself.
        On Error GoTo L0
        ' This text is the placeholder that TxtFrom_MouseClick clears, so the check stops a send
        ' when no address was typed.
        If TxtFrom.Text = "Type your email address here" Then
            MsgBox("Please fill in the 'From email' box at the bottom" & vbCrLf & "Please use a valid email address otherwise" & vbCrLf & "your mailshot will not be sent", vbCritical)
            Exit Sub
        ElseIf TxtSubject.Text = Nothing Or RTBBody.Text = Nothing Then
            MsgBox("Please fill in Subject and Message", vbCritical)
            Exit Sub
        End If
        ' Example: body "Hi", user U, company C and phone T give "Hi", a blank line, "From U of
        ' C", "Tel:- T" and a blank line. With no company, the line reads "From U".
        Dim BodyText As String = RTBBody.Text & vbCrLf & vbCrLf
        If Settings.UrCompanyName = Nothing Then
            BodyText = BodyText & "From " & Settings.Username & vbCrLf
        Else
            BodyText = BodyText & "From " & Settings.Username & " of " & Settings.UrCompanyName & vbCrLf
        End If
        BodyText = BodyText & "Tel:- " & Settings.UrCompanyTelephone & vbCrLf & vbCrLf

        Dim FromAddress As New System.Net.Mail.MailAddress(TxtFrom.Text, Settings.Username, System.Text.Encoding.UTF8)
        Dim ReplyToAddress As New System.Net.Mail.MailAddress(TxtFrom.Text, Settings.Username, System.Text.Encoding.UTF8)
        ' The second argument of this MailMessage constructor is the To recipient. The sender's
        ' own address is therefore the only visible recipient.
        Dim msg As New System.Net.Mail.MailMessage(FromAddress, ReplyToAddress)

        ' Every customer goes in Bcc, so recipients don't see each other's addresses and only one
        ' message is sent. Bcc.Add takes one address at a time here, as the list is "; "
        ' separated. If no customer qualified, EmailAddresses is Nothing, Split raises, and control
        ' goes to L0.
        For Each Address As String In EmailAddresses.Split(";"c)
            ' Trim removes the space and the CRLF left after each ";". The empty piece after the
            ' last separator is skipped.
            If Address.Trim <> "" Then msg.Bcc.Add(Address.Trim)
        Next
        msg.Subject = TxtSubject.Text
        msg.Body = BodyText

        If TxtAttach.Text <> Nothing Then
            Dim attachedFile As New System.Net.Mail.Attachment(TxtAttach.Text)
            msg.Attachments.Add(attachedFile)
        End If

        ' The host and port come from Settings. Credentials are used only when SMTPAuth is set.
        Dim smtp As New System.Net.Mail.SmtpClient(Settings.SMTP, Settings.SMTPPort)
        If Settings.SMTPAuth Then
            smtp.UseDefaultCredentials = False
            smtp.Credentials = New System.Net.NetworkCredential(Settings.SMTPUsername, Settings.SMTPPassword)
            ' SSL is turned on only when authentication is on and the setting is exactly "SSL".
            If Settings.SMTPSSLEncrypt = "SSL" Then
                smtp.EnableSsl = True
            End If
        End If
        smtp.Send(msg)

        ' SendCount is the number of addresses read, all sent together in one message.
        MsgBox(SendCount & " emails sent to customers", vbInformation)
        ' The list is cleared and built again, so another send from the same open form has
        ' recipients.
        EmailAddresses = Nothing
        SendCount = 0
        Call GetCustomersEmails()
        msg.Dispose()
        smtp.Dispose()
        Exit Sub
L0:
        MsgBox("The mailshot was not sent." & vbCrLf & Err.Description, vbCritical)
        ' msg or smtp is still Nothing if the error came before it was created.
        If msg IsNot Nothing Then msg.Dispose()
        If smtp IsNot Nothing Then smtp.Dispose()
    End Sub

    Private Sub BtnAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAttach.Click
        Dim returnValue As New DialogResult
        Me.OpenFileDialog1.Title = "Attach a file"
        Me.OpenFileDialog1.FileName = ""
        Me.OpenFileDialog1.Filter = "Show all files|*.*"
        returnValue = OpenFileDialog1.ShowDialog()
        If returnValue = Windows.Forms.DialogResult.Cancel Then Exit Sub
        TxtAttach.Text = OpenFileDialog1.FileName
    End Sub

    ''' <summary>
    ''' Runs the query and appends each returned address to EmailAddresses, adding one to SendCount
    ''' for each.
    ''' </summary>
    Public Sub GetCustomersEmails()
        ' A failure goes to L0, which closes the connection and tells the user.
        On Error GoTo L0
        Dim Result As Object = Nothing
        ' Keeps customer contacts with a non-blank address, Mail Shot set (-1 is true in Jet) and
        ' On Stop clear. Rows with a null address fail the <> '' test and are left out.
        Sql = "SELECT [Email Address] FROM [tbContacts] WHERE [Email Address]<>'' AND [Contact Type]='CUSTOMER' AND [Mail Shot]=-1 AND [On Stop]=0" 'get only certain fields
        Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Cmd = New OleDb.OleDbCommand(Sql, Con)
        Con.Open()
        ' CloseConnection ties the connection's life to the reader. The explicit Con.Close after
        ' the loop also closes it.
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Reader.Read()
            ' The query returns one column, so this loop runs once per row.
            For i = 0 To Reader.FieldCount - 1
                Result = Reader(i)
                If Not Result = Nothing Then
                    ' Example: reading a@x then b@y gives "a@x; " CRLF "b@y; " CRLF, with
                    ' SendCount 2.
                    EmailAddresses = EmailAddresses + (Result & "; " & vbCrLf)
                    SendCount += 1
                End If
            Next
        End While
        Con.Close()
        Exit Sub
L0:
        Con.Close()
        MsgBox("The customer email list could not be read." & vbCrLf & Err.Description, vbCritical)
    End Sub
    Private Sub TxtFrom_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TxtFrom.MouseClick
        If TxtFrom.Text = "Type your email address here" Then TxtFrom.Text = Nothing
    End Sub

    Private Sub BtnTextColour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTextColour.Click
        ' The colour applies to the selection, or to the next typing if nothing is selected. Focus
        ' goes back to the box so the user can keep typing.
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then RTBBody.SelectionColor = ColorDialog1.Color
        RTBBody.Focus()
    End Sub

    Private Sub BtnBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBold.Click
        ' A Flat button means the style is on. Clicking switches both the look and the style of
        ' the selection.
        If BtnBold.FlatStyle = FlatStyle.Standard Then
            BtnBold.FlatStyle = FlatStyle.Flat
            RTBBody.SetSelectionBold(True)
        Else
            BtnBold.FlatStyle = FlatStyle.Standard
            RTBBody.SetSelectionBold(False)
        End If
        RTBBody.Focus()

    End Sub

    Private Sub BtnUnderline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUnderline.Click
        If BtnUnderline.FlatStyle = FlatStyle.Standard Then
            BtnUnderline.FlatStyle = FlatStyle.Flat
            RTBBody.SetSelectionUnderlined(True)
        Else
            BtnUnderline.FlatStyle = FlatStyle.Standard
            RTBBody.SetSelectionUnderlined(False)
        End If
        RTBBody.Focus()
    End Sub

    Private Sub BtnItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnItalic.Click
        If BtnItalic.FlatStyle = FlatStyle.Standard Then
            BtnItalic.FlatStyle = FlatStyle.Flat
            RTBBody.SetSelectionItalic(True)
        Else
            BtnItalic.FlatStyle = FlatStyle.Standard
            RTBBody.SetSelectionItalic(False)
        End If
        RTBBody.Focus()
    End Sub

    Private Sub CmbBoxFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxFont.SelectedIndexChanged
        ' The chosen font family name is applied to the current selection.
        RTBBody.SetSelectionFont(CmbBoxFont.Text)
        RTBBody.Focus()
    End Sub

    Private Sub BtnLeftCentre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLeftCentre.Click
        If BtnLeftCentre.FlatStyle = FlatStyle.Standard Then
            BtnLeftCentre.FlatStyle = FlatStyle.Flat
            RTBBody.SelectionAlignment = HorizontalAlignment.Center
        Else
            BtnLeftCentre.FlatStyle = FlatStyle.Standard
            RTBBody.SelectionAlignment = HorizontalAlignment.Left
        End If
        RTBBody.Focus()
    End Sub

    Private Sub BtnBulletLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBulletLines.Click
        If BtnBulletLines.FlatStyle = FlatStyle.Standard Then
            BtnBulletLines.FlatStyle = FlatStyle.Flat
            RTBBody.SelectionBullet = True
        Else
            BtnBulletLines.FlatStyle = FlatStyle.Standard
            RTBBody.SelectionBullet = False
        End If
        RTBBody.Focus()
    End Sub

    Private Sub CmbBoxSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxSize.SelectedIndexChanged
        ' The size box text is converted to an integer, so "12" applies size 12.
        RTBBody.SetSelectionSize(CInt(CmbBoxSize.Text))
        RTBBody.Focus()
    End Sub

    ''' <summary>
    ''' Clicking in the body syncs the alignment and bullet buttons with the text under the cursor.
    ''' Bold, italic and underline buttons keep their last state.
    ''' </summary>
    Private Sub RTBBody_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RTBBody.MouseDown
        If RTBBody.SelectionAlignment = HorizontalAlignment.Center Then
            BtnLeftCentre.FlatStyle = FlatStyle.Flat
        Else
            BtnLeftCentre.FlatStyle = FlatStyle.Standard
        End If

        If RTBBody.SelectionBullet = True Then
            BtnBulletLines.FlatStyle = FlatStyle.Flat
        Else
            BtnBulletLines.FlatStyle = FlatStyle.Standard
        End If
    End Sub
    'Spell check
    Private Sub BtnSpellChk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSpellChk.Click
        On Error GoTo L0
        Dim objWord As Object
        Dim StrLine As String
        Dim OutStr As String
        Dim LineLen As Integer
        ' Word is reached by late binding through the WordBasic interface, so the calls below are
        ' resolved only at run time.
        objWord = CreateObject("Word.Basic")
        ' Only the creation of Word is covered by L0. Errors after this point go to L1, which
        ' closes Word.
        On Error GoTo L1
        ' A new document gets the body text, Word's spelling dialog runs on it, and then all of
        ' the text is read back before Word is closed.
        objWord.FileNew()
        objWord.Insert(RTBBody.Text)
        objWord.ToolsSpelling()
        objWord.EditSelectAll()
        StrLine = objWord.Selection
        objWord.FileExit(2)
        ' Word ends each paragraph with a bare CR. Example: "ab" CR "cd" CR loses its last CR, the
        ' first CR becomes CRLF, and the result is "ab" CRLF "cd".
        If Strings.Right(StrLine, 1) = Chr(13) Then
            StrLine = Strings.Left(StrLine, Len(StrLine) - 1)
            OutStr = ""
            LineLen = InStr(StrLine, Chr(13))
            Do While LineLen > 0
                OutStr = OutStr & Strings.Left(StrLine, LineLen - 1) & vbCrLf
                StrLine = Strings.Right(StrLine, Len(StrLine) - LineLen)
                LineLen = InStr(StrLine, Chr(13))
            Loop
            OutStr = OutStr & StrLine 'adds final line
            ' Setting Text puts plain text into the box, so any formatting in the body is
            ' replaced.
            RTBBody.Text = OutStr
            MsgBox("Spell check complete", vbInformation)
            Exit Sub
        End If
L0:
        MsgBox("Opening Word.", vbInformation)
        Exit Sub
L1:
        ' GoTo -1 ends the handled error, so a failing FileExit (Word already closed or gone) is
        ' skipped and the first error is still shown.
        Dim WordErr As String = Err.Description
        On Error GoTo -1
        On Error Resume Next
        objWord.FileExit(2)
        MsgBox(WordErr, vbCritical)

    End Sub

End Class

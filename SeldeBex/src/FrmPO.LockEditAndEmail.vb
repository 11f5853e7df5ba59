Imports System.Data.OleDb
Imports System.Net
Imports System.Data.SqlClient
Imports System.Net.Mail

Partial Public Class FrmPO
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the tbPO query in FilterPOBy for the chosen filter and then reloads the list through
    ''' Load_POList. Every query returns the same columns, newest PO number first, capped at
    ''' ShowResultsX rows by TOP. Yes/no columns are compared with -1 for ticked and 0 for unticked.
    ''' On Error Resume Next lets a failing prompt or conversion carry on to the next statement
    ''' instead of stopping the handler.
    ''' </summary>
    Private Sub CmbBoxFilters_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxFilters.SelectedIndexChanged
        On Error Resume Next
        Select Case CmbBoxFilters.SelectedIndex
            Case 0
                FilterPOBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [PO Number], [Company Name], [Document Date], [Cost], [Inc Cost], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbPO] ORDER BY [PO Number] DESC"
            Case 1
                FilterPOBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [PO Number], [Company Name], [Document Date], [Cost], [Inc Cost], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbPO] WHERE [Paid]=-1 ORDER BY [PO Number] DESC"
            Case 2
                ' Dates in a Jet #...# literal are formatted month first, so today is passed as
                ' MM/dd/yyyy whatever the machine's regional format is.
                FilterPOBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [PO Number], [Company Name], [Document Date], [Cost], [Inc Cost], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbPO] WHERE [Document Date]=#" & Format(Date.Today, "MM/dd/yyyy") & "# ORDER BY [PO Number] DESC"
            Case 3
                Dim PoNoValue = InputBox("Purchase Order Number", "Filter by date")
                ' Val keeps only the leading number of the reply, so "123abc" filters on 123 and
                ' non-numeric text filters on 0. The query is built before the empty check, so an
                ' empty or cancelled reply still replaces FilterPOBy, but it returns before the
                ' list is reloaded.
                FilterPOBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [PO Number], [Company Name], [Document Date], [Cost], [Inc Cost], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbPO] WHERE [PO Number]=" & Val(PoNoValue) & " ORDER BY [PO Number] DESC"
                If PoNoValue = Nothing Then
                    Exit Sub
                Else
                End If
            Case 4
                FilterPOBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [PO Number], [Company Name], [Document Date], [Cost], [Inc Cost], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbPO] WHERE [Paid]=-1 AND [Posted]=-1 ORDER BY [PO Number] DESC"
            Case 5
                FilterPOBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [PO Number], [Company Name], [Document Date], [Cost], [Inc Cost], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbPO] WHERE [Paid]=0 ORDER BY [PO Number] DESC"
            Case 6
                Dim AccNo = InputBox("Supplier Account Number", "Filter by date")
                ' Doubling single quotes keeps an account number such as O'Neil inside the quoted
                ' SQL string.
                FilterPOBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [PO Number], [Company Name], [Document Date], [Cost], [Inc Cost], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbPO] WHERE [Account Number]='" & Replace(AccNo, "'", "''") & "' ORDER BY [PO Number] DESC"
                If AccNo = Nothing Then
                    Exit Sub
                End If
            Case 7
                FilterPOBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [PO Number], [Company Name], [Document Date], [Cost], [Inc Cost], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbPO] WHERE [Paid]=-1 AND [Posted]=0 ORDER BY [PO Number] DESC"
            Case 8
                ' Backslashes become slashes so that input like 1\2\2020 converts to a Date. Under
                ' On Error Resume Next, empty or unreadable text leaves the variable at its
                ' default value, which the Nothing checks below treat as cancel.
                Dim FirstDate As Date = Replace(InputBox("Start Date", "Filter by date"), "\", "/")
                Dim LastDate As Date = Replace(InputBox("Stop Date", "Filter by date"), "\", "/")

                If FirstDate = Nothing Then
                    Exit Sub
                Else
                End If
                If LastDate = Nothing Then
                    Exit Sub
                Else
                End If
                ' Both ends are inclusive with BETWEEN, and each is reformatted month first for
                ' the Jet literal.
                FilterPOBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [PO Number], [Company Name], [Document Date], [Cost], [Inc Cost], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbPO] WHERE [Document Date] BETWEEN #" & Format(FirstDate, "MM/dd/yyyy") & "# AND #" & Format(LastDate, "MM/dd/yyyy") & "# ORDER BY [PO Number] DESC"
            Case 9
                ' Unlike case 8, this value stays a string and is not converted. After # signs are
                ' stripped, the typed text goes straight into the literal, so Jet reads it in its
                ' own month-first order.
                Dim FirstDate = Replace(InputBox("First Date", "Filter by date"), "\", "/")
                If FirstDate = Nothing Then
                    Exit Sub
                Else
                End If
                FilterPOBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [PO Number], [Company Name], [Document Date], [Cost], [Inc Cost], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbPO] WHERE [Document Date]=#" & Replace(FirstDate, "#", "") & "# ORDER BY [PO Number] DESC"
        End Select
        ' Runs for every case that did not exit early, including the unprompted filters.
        Load_POList()
    End Sub

    ''' <summary>
    ''' Empties the serial list, which holds one bracketed serial per line.
    ''' </summary>
    Private Sub BtnClearSerials_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearSerials.Click
        TxtSerials.Text = Nothing
    End Sub

    ''' <summary>
    ''' Clicking the entry box wipes it, so a new serial can be typed without clearing the previous
    ''' one by hand.
    ''' </summary>
    Private Sub TxtEnterSerialNo_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TxtEnterSerialNo.MouseClick
        TxtEnterSerialNo.Text = Nothing
    End Sub

    Private Sub BtnEntSerialNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEntSerialNo.Click
        ' Each serial is added as [serial] followed by a line break.
        TxtSerials.Text &= "[" & TxtEnterSerialNo.Text & "]" & vbNewLine
    End Sub

    ''' <summary>
    ''' Adds a stepped run of serial numbers to TxtSerials. The three prompts run under On Error
    ''' Resume Next, so a blank or non-numeric reply leaves that Integer at 0.
    ''' </summary>
    Private Sub TxtSerialRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSerialRange.Click
        On Error Resume Next
        Dim SerialNoOne As Integer = InputBox("Enter First Serial Number", "First number in range")
        Dim SerialNoTwo As Integer = InputBox("Enter Last Serial Number", "Last number in range")
        Dim y As Object
        Dim SerialStepTwo As Integer = InputBox("Enter Step Number", "Step number in range")
        On Error GoTo 0
        ' For an Integer, Nothing means 0, so a first or last serial of 0 is treated as cancel.
        If SerialNoOne = Nothing Then
            Exit Sub
        End If
        If SerialNoTwo = Nothing Then
            Exit Sub
        End If
        ' A blank or zero step defaults to 1. For example, first 100, last 110 and step 5 append
        ' [100], [105] and [110].
        If SerialStepTwo = Nothing Then
            SerialStepTwo = 1
        End If
        For y = SerialNoOne To SerialNoTwo Step SerialStepTwo
            ' Unlike the single-entry button, the line break is put before each serial.
            TxtSerials.Text &= vbNewLine & "[" & y & "]"
            If y > SerialNoTwo Then
                Exit Sub
            End If
        Next
        ' Marks the PO as edited so the new serials can be saved. Nothing happens if the PO is
        ' locked or has no supplier account.
        ChangeToEdit()
    End Sub

    ''' <summary>
    ''' Works on the row just above the current cell's row. If the current row is 0, the index is -1
    ''' and the failing reads are skipped by On Error Resume Next.
    ''' </summary>
    Sub CalculateDtgSubTotal()
        On Error Resume Next
        Dim QtyValue As Double = DtgPODetails.Item("Quantity", DtgPODetails.CurrentCell.RowIndex - 1).Value
        Dim PriceValue As Double = DtgPODetails.Item("Cost", DtgPODetails.CurrentCell.RowIndex - 1).Value
        Dim CostCell As DataGridViewCell = DtgPODetails.Item("CostTotal", DtgPODetails.CurrentCell.RowIndex - 1)
        ' The line total is quantity times cost, stored as text. For example, a quantity of 3 at a
        ' cost of 2.5 gives "7.5".
        CostCell.Value = (QtyValue * PriceValue).ToString()

        ' MinusVAT is derived from CostTotal and Settings.TaxBand1 in percent. With CostTotal 7.5
        ' and a band of 20, it gets 1.5 when the VAT Percent cell is 0, and 0 otherwise.
        If DtgPODetails.Item("VAT Percent", DtgPODetails.CurrentCell.RowIndex - 1).Value = 0 Then
            DtgPODetails.Item("MinusVAT", DtgPODetails.CurrentCell.RowIndex - 1).Value = (DtgPODetails.Rows(DtgPODetails.CurrentCell.RowIndex - 1).Cells("CostTotal").Value * Settings.TaxBand1) / 100
        Else
            DtgPODetails.Item("MinusVAT", DtgPODetails.CurrentCell.RowIndex - 1).Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Toggles the PO's Posted flag. Settings.Restrictions is scanned one character at a time. A
    ''' user holding "A" who clicks while Received is ticked takes the unlock path and returns.
    ''' Everyone else, or an "A" user on an unreceived PO, goes through the lock checks below.
    ''' </summary>
    Private Sub BtnLockPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLockPO.Click
        Dim UserRestrictions = Settings.Restrictions
        Dim riCountVar As Integer
        For riCountVar = 0 To UserRestrictions.Length - 1
            Select Case UserRestrictions(riCountVar)
                Case "A"
                    If ChkBoxReceived.Checked = True Then
                        'Unlock 
                        UnLockPO()
                        'Database code
                        Sql = "UPDATE [tbPO] SET [Posted]=0 WHERE [ID]=" & POIdNo & ""
                        Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
                        Cmd = New OleDb.OleDbCommand(Sql, Con)
                        Con.Open()
                        Try
                            Cmd.ExecuteNonQuery()
                            ChkBoxReceived.Checked = False
                            LblInfo.ForeColor = Color.Red
                            LblInfo.Text = "P O UN-LOCKED"
                        Catch
                            MsgBox("Update failed", MsgBoxStyle.Critical)
                        Finally
                            Con.Close()
                        End Try
                        ' Leaves after the first "A" match, so the lock path below never runs for
                        ' an unlock.
                        Exit Sub
                    End If
                Case Else : Continue For
            End Select
        Next riCountVar
        ' The two labels are compared as text, so "5" and "5.00" count as different quantities.
        If LblPOQty.Text <> LblPOQtyRcv.Text Then
            MsgBox("Received quantity must match Ordered quantity" & vbNewLine & "before you can lock this Purchase Order")
        Else
            Dim Result = MsgBox("Locking PO means that you have received all the items." & vbNewLine & "Onced locked no more changes can be made to this PO." & vbNewLine _
            & vbNewLine & "Do you want to lock it?", MsgBoxStyle.YesNo)
            If Result = MsgBoxResult.No Then
                Exit Sub
            End If
            ' The database is written first, the list reloads so it shows the new Posted value,
            ' and only then is the form frozen.
            UpdateLockPO()
            Load_POList()
            LockPO()
        End If
    End Sub

    ''' <summary>
    ''' Sets Posted to -1, Jet's true, for POIdNo. Received is ticked only if the update succeeds.
    ''' </summary>
    Sub UpdateLockPO()
        'Update code
        Sql = "UPDATE [tbPO] SET [Posted]=-1 WHERE [ID]=" & POIdNo & ""
        Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Cmd = New OleDb.OleDbCommand(Sql, Con)
        Con.Open()
        Try
            Cmd.ExecuteNonQuery()
            ChkBoxReceived.Checked = True
        Catch
            MsgBox("Update failed", MsgBoxStyle.Critical)
        Finally
            Con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Freezes every editable control of the loaded PO and shows the locked banner. BtnAccInfo and
    ''' BtnPrnPO are left unchanged.
    ''' </summary>
    Sub LockPO()
        DtgPODetails.ReadOnly = True
        BtnSuppliers.Enabled = False
        BtnSavePO.Enabled = False
        BtnCanSavPO.Enabled = False
        BtnLockPO.Enabled = False
        BtnDelPO.Enabled = False
        BtnDateTime.Enabled = False
        BtnSerialRange.Enabled = False
        BtnEntSerialNo.Enabled = False
        BtnClearSerials.Enabled = False
        TxtSuppAccno.ReadOnly = True
        TxtSuppCompName.ReadOnly = True
        TxtSuppName.ReadOnly = True
        TxtSuppAddress.ReadOnly = True
        TxtSuppPostCode.ReadOnly = True
        TxtSuppTelephone.ReadOnly = True
        TxtSuppFax.ReadOnly = True
        TxtSuppEmail.ReadOnly = True
        ChkBoxPaid.Enabled = False
        ChkBoxPrinted.Enabled = False
        ChkBoxReceived.Enabled = False
        TxtEnterSerialNo.ReadOnly = True
        TxtPONotes.ReadOnly = True
        TxtSerials.ReadOnly = True
        TxtPONo.ReadOnly = True
        TxtPODate.ReadOnly = True
        TxtSuppInvOrd.ReadOnly = True
        LblInfo.ForeColor = Color.Red
        LblInfo.Text = "P O LOCKED"

        ' Re-enables the lock button for users holding "A", because that button is their only way
        ' to unlock a received PO.
        Dim UserRestrictions = Settings.Restrictions
        Dim riCountVar As Integer
        For riCountVar = 0 To UserRestrictions.Length - 1
            Select Case UserRestrictions(riCountVar)
                Case "A"
                    BtnLockPO.Enabled = True
            End Select
        Next riCountVar
    End Sub

    ''' <summary>
    ''' Reverses LockPO for the controls. Save and cancel are left off until ChangeToEdit turns them
    ''' on after the user edits something.
    ''' </summary>
    Sub UnLockPO()
        DtgPODetails.ReadOnly = False
        BtnSuppliers.Enabled = True
        BtnAccInfo.Enabled = True
        BtnDelPO.Enabled = True
        BtnPrnPO.Enabled = True
        BtnLockPO.Enabled = True
        BtnDateTime.Enabled = True
        BtnSerialRange.Enabled = True
        BtnEntSerialNo.Enabled = True
        BtnClearSerials.Enabled = True
        TxtSuppAccno.ReadOnly = False
        TxtSuppCompName.ReadOnly = False
        TxtSuppName.ReadOnly = False
        TxtSuppAddress.ReadOnly = False
        TxtSuppPostCode.ReadOnly = False
        TxtSuppTelephone.ReadOnly = False
        TxtSuppFax.ReadOnly = False
        TxtSuppEmail.ReadOnly = False
        ChkBoxPaid.Enabled = True
        ChkBoxPrinted.Enabled = True
        ChkBoxReceived.Enabled = True
        TxtEnterSerialNo.ReadOnly = False
        TxtPONotes.ReadOnly = False
        TxtSerials.ReadOnly = False
        TxtPONo.ReadOnly = False
        TxtPODate.ReadOnly = False
        TxtSuppInvOrd.ReadOnly = False
    End Sub

    ''' <summary>
    ''' Switches the form into unsaved-edit mode. Print, delete and lock are turned off while save
    ''' and cancel are turned on. It does nothing on a locked PO, which has a read-only grid, or
    ''' when no supplier account has been entered.
    ''' </summary>
    Sub ChangeToEdit()
        On Error Resume Next
        If DtgPODetails.ReadOnly = True Then
            Exit Sub
        End If
        If TxtSuppAccno.Text = Nothing Then
            Exit Sub
        End If
        BtnPrnPO.Enabled = False
        BtnDelPO.Enabled = False
        BtnLockPO.Enabled = False
        BtnSavePO.Enabled = True
        BtnCanSavPO.Enabled = True
        BtnCustomers.Enabled = True
        ' Checks the second-to-last grid row. If its Cost still reads "0.00", a blank line is
        ' taken to exist already. Repeated keystrokes therefore add no more than one empty line at
        ' a time.
        If DtgPODetails.Item("Cost", DtgPODetails.Rows.Count - 2).Value = "0.00" Then
            Exit Sub
        Else
            ' The nine values follow the grid's column order: a blank description area, a quantity
            ' of 1 and zero amounts.
            Dim td As String() = {"", "", "", "", "1", "0", "0.00", "0.00", "0.00"}
            With DtgPODetails.Rows
                .Add(td)
            End With
        End If
    End Sub

    Private Sub TxtFromPo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ChangeToEdit()
    End Sub

    Private Sub TxtFromQuote_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ChangeToEdit()
    End Sub

    Private Sub TxtCustPo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ChangeToEdit()
    End Sub

    ''' <summary>
    ''' Every keystroke in the supplier, notes, serial and invoice boxes wired below calls
    ''' ChangeToEdit, which itself ignores locked POs.
    ''' </summary>
    Private Sub TxtCustEmail_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSuppEmail.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustFax_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSuppFax.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustTelephone_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSuppTelephone.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustPostCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSuppPostCode.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustAddress_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSuppAddress.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSuppName.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustCompName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSuppCompName.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustNotes_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPONotes.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtSerials_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSerials.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtEnterSerialNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtEnterSerialNo.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtSuppInvOrd_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSuppInvOrd.KeyDown
        ChangeToEdit()
    End Sub

    ''' <summary>
    ''' Prepares the email tab for sending the PO to the supplier. It needs a supplier address and a
    ''' PO number. If no SMTP server has been set up yet, it asks for one once and saves it.
    ''' </summary>
    Private Sub BtnEmailSupp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEmailSupp.Click

        ' Pre-fills the sender with the user's stored address. If there is none, the box keeps
        ' whatever it held before.
        If Settings.Useremail <> Nothing Then
            TxtFromEmail.Text = Settings.Useremail
        Else
        End If

        If TxtSuppEmail.Text = Nothing Or TxtPONo.Text = Nothing Then
            MsgBox("Missing email address or not a complete purchase order" & vbNewLine & "This email was not sent", MsgBoxStyle.Critical)
            Exit Sub
        Else
        End If

        If Settings.SMTP = Nothing Then
            Dim SmtpPrompt = InputBox("Enter your email (SMTP) outgoing server address" & vbNewLine & vbNewLine & "For example:" & vbNewLine & "smtp.myisp.net", "SMTP Settings")
            If SmtpPrompt = Nothing Then
                Exit Sub
            End If
            ' The statement has no WHERE clause, so every tbHouseKeeping row gets the server
            ' address.
            Sql = "UPDATE [tbHouseKeeping] SET [SMTP]=?"
            Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("@SMTP", CStr(SmtpPrompt))
            Try
                Con.Open()
                Cmd.ExecuteNonQuery()
            Catch
                MsgBox("Update failed", MsgBoxStyle.Critical)
            Finally
                Con.Close()
            End Try
            ' The in-memory setting is updated even when the database write fails, so the address
            ' still applies for this session.
            Settings.SMTP = SmtpPrompt
        End If

        TxtSubject.Text = "PO number " & TxtPONo.Text & ", PO date " & TxtPODate.Text
        TxtBody.Text = "Hello," & vbNewLine & "Find attached is our purchase order number " & TxtPONo.Text & vbNewLine & vbNewLine & vbNewLine & vbNewLine & Settings.UrCompanyName
        ' Selects the sixth tab, which holds the subject, body and sender boxes filled in above,
        ' and enables sending.
        TcPODetails.SelectedIndex = 5
        BtnSendEmail.Enabled = True
        TxtFromEmail.Focus()
    End Sub

    ''' <summary>
    ''' Builds the PO PDF, mails it to the supplier as an attachment, logs the send in the PO notes,
    ''' and then resets the email tab and deletes the PDF.
    ''' </summary>
    Private Sub BtnSendEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSendEmail.Click
        If TxtFromEmail.Text = Nothing Then
            MsgBox("Please enter your email address then try again", MsgBoxStyle.Critical)
            TxtFromEmail.Focus()
        Else
            ' These values are set on the default FrmPrintPO instance, which is also the one whose
            ' CreatePOPDF is called below.
            FrmPrintPO.Total = TxtTotal.Text
            FrmPrintPO.PODate = TxtPODate.Text
            FrmPrintPO.PONo = TxtPONo.Text
            FrmPrintPO.InvOrdNo = TxtSuppInvOrd.Text
            FrmPrintPO.CustAccNo = TxtSuppAccno.Text
            FrmPrintPO.CustCompName = TxtSuppCompName.Text
            FrmPrintPO.CustName = TxtSuppName.Text
            FrmPrintPO.CustAddress = TxtSuppAddress.Text
            FrmPrintPO.CustAddressLines = TxtSuppAddress.Lines
            FrmPrintPO.CustPostCode = TxtSuppPostCode.Text
            FrmPrintPO.CustDelCompName = TxtCustDelCompName.Text
            FrmPrintPO.CustDelName = TxtCustDelName.Text
            FrmPrintPO.CustDelAddress = TxtCustDelAddress.Text
            FrmPrintPO.CustDelAddressLines = TxtCustDelAddress.Lines
            FrmPrintPO.CustDelPostCode = TxtCustDelPostCode.Text
            FrmPrintPO.CustCountry = CustCountry
            Dim POF As New FrmPrintPO
            POF.POForm = Me
            FrmPrintPO.CreatePOPDF()

            ' From here, any failure jumps to SendMailError. A successful run also falls through
            ' to that label, where Err.Number is 0 and only the cleanup runs.
            On Error GoTo SendMailError

            Dim FromMail As New System.Net.Mail.MailAddress(TxtFromEmail.Text, Settings.Username)
            'To
            Dim ToMail As New System.Net.Mail.MailAddress(TxtSuppEmail.Text, TxtSuppCompName.Text)
            'Create new email
            Dim Email As New System.Net.Mail.MailMessage(FromMail, ToMail)
            Email.Subject = TxtSubject.Text
            Email.Body = TxtBody.Text
            ' Points to the user's Documents folder. The Kill at the end deletes this same path.
            Dim attachFile As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\PO number - " & TxtPONo.Text & ".pdf"
            Dim Attachment As New System.Net.Mail.Attachment(attachFile)
            Email.Attachments.Add(Attachment)
            Dim smtp As New System.Net.Mail.SmtpClient(Settings.SMTP, Settings.SMTPPort)

            ' Credentials are sent only when authentication is enabled, and SSL is turned on only
            ' when SMTPSSLEncrypt is exactly "SSL" and authentication is also on.
            If Settings.SMTPAuth = True Then
                smtp.UseDefaultCredentials = False
                smtp.Credentials = New System.Net.NetworkCredential(Settings.SMTPUsername, Settings.SMTPPassword)
                If Settings.SMTPSSLEncrypt = "SSL" Then
                    smtp.EnableSsl = True
                End If
            End If


            'smtp authentication can be performed with the above setting

            smtp.Send(Email)

            'Email success
            MsgBox("Email and PDF purchase order attachment sent to " & TxtSuppCompName.Text, MsgBoxStyle.Information)
            'Update notes
            TxtPONotes.Text &= vbNewLine & DateTime.Now & vbNewLine & "Purchase Order emailed to " & TxtSuppCompName.Text & vbNewLine
            ' The note line has already been added to TxtPONotes, and the whole notes text is
            ' written back for POIdNo. This uses the form-level Con, so a connection must have
            ' been created by an earlier database call on this form.
            Sql = "UPDATE [tbPO] SET [Notes]=? WHERE [Id]=" & POIdNo & ""
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("@Notes", TxtPONotes.Text)
            Con.Open()
            Cmd.ExecuteNonQuery()
            Con.Close()
SendMailError:
            ' Shows the error only when this label was reached through a failure.
            If Err.Number <> 0 Then MsgBox("Email error" & vbNewLine & Err.Description, MsgBoxStyle.Critical)
            ' Keeps the cleanup running when Attachment was never created because the failure came
            ' earlier.
            On Error Resume Next
            ' Disposing the attachment closes its open file, which lets Kill delete the PDF below.
            Attachment.Dispose()
            TcPODetails.SelectedIndex = 0
            TxtSubject.Text = Nothing
            TxtBody.Text = Nothing
            TxtFromEmail.Text = Nothing
            BtnSendEmail.Enabled = False
            Kill(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & "PO number - " & TxtPONo.Text & ".pdf")
        End If
    End Sub

    ''' <summary>
    ''' Each key release arms TimerSearch with a 1500 ms interval. The description search itself
    ''' runs from that timer rather than from this handler.
    ''' </summary>
    Private Sub TxtSearchDescription_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSearchDescription.KeyUp

        TimerSearch.Interval = 1500
        TimerSearch.Enabled = True

    End Sub

End Class

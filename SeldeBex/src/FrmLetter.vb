' Prints one mail-shot letter per page for every customer row the query returns, reading the rows
' from a Jet database. BtnPrint first checks that at least one customer qualifies, then resets
' ReloadPage and shows the print and preview dialogs. PrnLetter_PrintPage then runs once per page.
' It opens the customer query when a run starts or when the shared Reader has been closed, draws
' the company header, the customer address and the rich text body, and reads one row ahead to set
' HasMorePages. The shared Con, Cmd and Reader, with NextRow, carry the position from one page
' event to the next, so pages must be drawn in order. The other handlers format the body, load it
' from a text file, warn at 42 lines and pass it through Word for spelling.
Imports System.IO

Public Class FrmLetter
    ''' <summary>
    ''' Set True by the print button so the next page event loads the logo and reopens the customer
    ''' query from the first row; cleared once a letter has been drawn.
    ''' </summary>
    Dim ReloadPage = False
    Dim RowLocation = 280
    Dim CustCompName As String = Nothing
    Dim CustContName As String = Nothing
    Dim InvAddress As String = Nothing
    ''' <summary>
    ''' Declared without a type, so it is an Object used late-bound; it never goes on the form and
    ''' exists only so its Lines property splits the invoice address for counting.
    ''' </summary>
    Dim InvAddressTextBox = New TextBox
    Dim InvPostCode As String = Nothing
    ''' <summary>
    ''' True while the reader holds a customer whose letter is still to be printed.
    ''' </summary>
    Dim NextRow As Boolean = False


    ''' <summary>
    ''' Closing only hides the form, unchecks the matching toolbar button on FrmMain and lets
    ''' FrmMain update its active child.
    ''' </summary>
    Private Sub FrmLetter_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Hide()
        FrmMain.TSBViaLetter.CheckState = CheckState.Unchecked
        FrmMain.Current_ActiveMdiChild()
    End Sub

    ''' <summary>
    ''' Fills the font list with the installed family names; at print time the greeting font is
    ''' built from whatever CmbBoxFont.Text holds.
    ''' </summary>
    Private Sub FrmLetter_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'Populate the Font Style combo box
        CmbBoxFont.Items.Clear()
        For Each ff As FontFamily In FontFamily.Families
            CmbBoxFont.Items.Add(ff.Name)
        Next
    End Sub

    Private Sub BtnSend_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrint.Click
        ' With no mail-shot customer there is no letter: a print run would give one blank page.
        Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        ' This query reads a single row only to learn whether any customer qualifies; the rows
        ' themselves are read again in PrintPage.
        Cmd = New OleDb.OleDbCommand("SELECT [Id] FROM [tbContacts] WHERE [Contact Type]='CUSTOMER' AND [Mail Shot]=-1 AND [On Stop]=0", Con)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Dim Customers As Boolean = Reader.Read()
        Con.Close()
        If Not Customers Then
            MsgBox("There are no customers to mail shot", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' ReloadPage = True makes the first page of the coming run reopen the query, so the run
        ' starts at the first customer even after an earlier run.
        RowLocation = 280
        ReloadPage = True
        PrintDialog1.Document = PrnLetter

        ' With PrinterCount at 1 the preview opens at once; otherwise the user picks a printer
        ' first, and the preview opens only on OK.
        If PrinterCount = 1 Then
            PrintPreviewDialog1.Document = PrnLetter
            PrintPreviewDialog1.ShowDialog()
        Else
            Dim PrintDialogResult As DialogResult
            PrintDialogResult = PrintDialog1.ShowDialog()
            If PrintDialogResult = Windows.Forms.DialogResult.OK Then
                PrintPreviewDialog1.Document = PrnLetter
                PrintPreviewDialog1.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Called once per page. It draws one customer's letter and reads the next row to decide
    ''' whether another page follows; Reader and Con stay open between calls until the last customer
    ''' is drawn.
    ''' </summary>
    Private Sub PrnLetter_PrintPage(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnLetter.PrintPage
        Dim InvCounter
        Dim Line
        ' Opened records that a query was opened during this call, so the first row has to be read
        ' here rather than having been read ahead.
        Dim Opened As Boolean = ReloadPage

        'Load Your Company Logo from database
        If ReloadPage = False Then
        Else
            ' The logo and the query are loaded only on the first page of a run started from the
            ' print button.
            Load_CompanyLogo()
            Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Sql = "SELECT [Company Name], [Contact Name], [Invoice Address], [Invoice PostCode] FROM [tbContacts] WHERE [Contact Type]=" & "'" & "CUSTOMER" & "'" & " AND [Mail Shot]=-1 AND [On Stop]=0 ORDER BY [Company Name] ASC"
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            Con.Open()
            Reader = Cmd.ExecuteReader()
        End If

        ' Covers a later pass such as printing from the preview window: ReloadPage is already
        ' False there, but the last page closed the reader.
        If Reader.IsClosed Then
            Opened = True
            Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Sql = "SELECT [Company Name], [Contact Name], [Invoice Address], [Invoice PostCode] FROM [tbContacts] WHERE [Contact Type]=" & "'" & "CUSTOMER" & "'" & " AND [Mail Shot]=-1 AND [On Stop]=0 ORDER BY [Company Name] ASC"
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            Con.Open()
            Reader = Cmd.ExecuteReader()
        End If

        Dim numChars As Integer
        ' A fresh query reads its first customer here; later customers are read ahead at the end
        ' of the page before, so the last letter asks for no further (blank) page.
        If Opened Then NextRow = Reader.Read()
        ' With no row to draw, the reader and connection are closed and the page stays empty;
        ' HasMorePages keeps its default False.
        If NextRow Then
            CustCompName = Reader.Item("Company Name").ToString
            CustContName = Reader.Item("Contact Name").ToString
            InvAddress = Reader.Item("Invoice Address").ToString
            InvPostCode = Reader.Item("Invoice PostCode").ToString
            ' Copied into the hidden text box only so its Lines can be counted below.
            InvAddressTextBox.Text = InvAddress
            ' A failure drawing the logo, for example when UrCompanyLogo is Nothing, is skipped;
            ' GoTo 0 brings back normal error handling for the rest of the page.
            On Error Resume Next
            e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight) 'Company logo 
            On Error GoTo 0

            Dim ArialBold12 As New Font("Arial", 12, FontStyle.Bold)
            Dim ArialReg12 As New Font("Arial", 12, FontStyle.Regular)
            Dim ArialBold10 As New Font("Arial", 10, FontStyle.Bold)
            Dim ArialReg10 As New Font("Arial", 10, FontStyle.Regular)
            Dim GreetFont As New Font(CmbBoxFont.Text, 10, FontStyle.Bold)
            ' The header is drawn at x 778 with the AlignText format, at fixed y steps of 20.
            e.Graphics.DrawString(UrCompanyName, ArialBold12, Brushes.Black, 778, 20, AlignText)  'Company name
            e.Graphics.DrawString(UrCompanyAddress1, ArialReg12, Brushes.Black, 778, 40, AlignText)  'Company address line 1
            e.Graphics.DrawString(UrCompanyAddress2, ArialReg12, Brushes.Black, 778, 60, AlignText)  'Company address line 2
            e.Graphics.DrawString(UrCompanyAddress3, ArialReg12, Brushes.Black, 778, 80, AlignText)  'Company address line 3
            e.Graphics.DrawString(UrCompanyAddress4, ArialReg12, Brushes.Black, 778, 100, AlignText)  'Company address line 4
            If UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(UrCompanyAddress5, ArialReg12, Brushes.Black, 778, 100, AlignText) 'Company address line 5
            Else
                e.Graphics.DrawString(UrCompanyAddress5, ArialReg12, Brushes.Black, 778, 120, AlignText) 'Company address line 5
            End If
            e.Graphics.DrawString("Tel:  " & UrCompanyTelephone, ArialReg12, Brushes.Black, 778, 150, AlignText) 'Company telephone number
            ' Fax, company number and VAT number are each drawn only when non-empty, but each
            ' keeps its own fixed y, so a missing one leaves a gap.
            If Not UrCompanyFax = Nothing Then e.Graphics.DrawString("Fax: " & UrCompanyFax, ArialReg12, Brushes.Black, 778, 170, AlignText) 'Company fax number
            If UrCompanyNumber <> Nothing Then
                e.Graphics.DrawString("Comp No: " & UrCompanyNumber, ArialReg12, Brushes.Black, 778, 200, AlignText) 'Company number
            End If
            If UrCompanyVATNumber <> Nothing Then
                e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, ArialReg12, Brushes.Black, 778, 220, AlignText) 'Company VAT number
            End If

            'Prepare letter and print it
            e.Graphics.DrawString(Date.Today, ArialReg12, Brushes.Black, 580, 260)

            ' Load Customer company name, address and contact name
            'In case there is no contact name, move address up
            If CustContName = Nothing Then
                ' Without a contact name the company name drops to y 180, the row the contact name
                ' would use; the contact line below then draws an empty string.
                e.Graphics.DrawString(CustCompName, ArialBold12, Brushes.Black, 70, 180)
            Else
                e.Graphics.DrawString(CustCompName, ArialBold12, Brushes.Black, 70, 160)
            End If
            e.Graphics.DrawString(CustContName, ArialReg12, Brushes.Black, 70, 180)
            e.Graphics.DrawString(InvAddress, ArialReg12, Brushes.Black, 70, 200)

            'Count multiline address
            Line = Nothing
            InvCounter = Nothing
            ' InvCounter begins as Nothing, which counts as 0 in the sum, so each address line
            ' adds one; the layout below is spaced at 19 per line.
            For Each Line In InvAddressTextBox.Lines
                InvCounter = InvCounter + 1
            Next

            ' For a three-line address the postcode lands at 200 + 3*19 = 257, the subject at 180
            ' + 7*19 = 313, the greeting at 175 + 9*19 - 2 = 344 and StartPrinting at 75 + 10*19 =
            ' 265.
            e.Graphics.DrawString(InvPostCode, ArialReg12, Brushes.Black, 70, (200 + (InvCounter * 19)))

            e.Graphics.DrawString(TxtSubject.Text, ArialBold10, Brushes.Black, 20, ((180 + ((InvCounter + 4) * 19))))
            e.Graphics.DrawString("Dear " & CustCompName & ",", GreetFont, Brushes.Black, 20, (175 + ((((InvCounter + 6) * 19) - (2)))))

            ' Print Your text body
            RichTextBoxEx.StartPrinting = 75 + ((InvCounter + 7) * 19)
            ' numChars is a local and is 0 on every page, so each letter prints the body from its
            ' first character; the returned value is not carried to another page.
            numChars = RTBMessage.FormatRange(False, e, numChars, RTBMessage.TextLength)

            'Print end part of letter
            e.Graphics.DrawString("Yours sincerely", ArialReg10, Brushes.Black, 20, 1040)
            e.Graphics.DrawString(Username, ArialReg10, Brushes.Black, 20, 1060)
            e.Graphics.DrawString(UrCompanyName, ArialBold10, Brushes.Black, 20, 1080)
            ' New fonts are made for every page, so they are disposed here before the page event
            ' ends.
            ArialBold12.Dispose()
            ArialReg12.Dispose()
            ArialBold10.Dispose()
            ArialReg10.Dispose()
            GreetFont.Dispose()


            ' Another page is requested only when there is another customer; after the last one
            ' the query is closed, so a later pass opens it again.
            NextRow = Reader.Read()
            e.HasMorePages = NextRow
            ' Cleared so the following pages neither reload the logo nor reopen the query.
            ReloadPage = False
            ' On a single-line If, both statements after the colon depend on the condition.
            If Not NextRow Then Reader.Close() : Con.Close()
        Else
            Reader.Close()
            Con.Close()
        End If
    End Sub

    ' Add Delimited text file to the message body.
    Private Sub BtnLoad_Click(sender As System.Object, e As System.EventArgs) Handles BtnLoad.Click
        ' Objects for reading text from file.
        Dim Srfile = Nothing

        ' Open user specified text file.
        Dim DialogResult As New DialogResult

        OpenFileDialog1.Title = "Insert text file"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Text files|*.txt"

        ' Show the Open file dialog.
        DialogResult = OpenFileDialog1.ShowDialog()
        If DialogResult = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' An error from FileLen, opening or reading jumps to NoFile, so the same "empty" message
        ' also covers a file that cannot be read.
        On Error GoTo NoFile
        If FileLen(OpenFileDialog1.FileName) <> 0 Then
            Srfile = File.OpenText(OpenFileDialog1.FileName)
            ' The file's text replaces the whole body as plain text, so any earlier formatting is
            ' lost.
            RTBMessage.Text = Srfile.ReadToEnd
            Srfile.Close()
        Else
NoFile:
            MsgBox("This file seems to be empty.", MsgBoxStyle.Information)
        End If
    End Sub

    ' Lets the user pick colors for typing.

    Private Sub BtnTextColour_Click(sender As System.Object, e As System.EventArgs) Handles BtnTextColour.Click
        ' The colour applies to the current selection or typing position only when the dialog
        ' returns OK; focus goes back to the editor either way.
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            RTBMessage.SelectionColor = ColorDialog1.Color
        End If
        RTBMessage.Focus()
    End Sub

    ' Toggle buttons to denote the selection state of the caret.
    Private Sub BtnBold_Click(sender As System.Object, e As System.EventArgs) Handles BtnBold.Click
        ' The button's FlatStyle doubles as the toggle state: Flat means on. The underline,
        ' italic, centre and bullet buttons below follow the same pattern.
        If BtnBold.FlatStyle = FlatStyle.Standard Then
            BtnBold.FlatStyle = FlatStyle.Flat
            RTBMessage.SetSelectionBold(True)
        Else
            BtnBold.FlatStyle = FlatStyle.Standard
            RTBMessage.SetSelectionBold(False)
        End If
        RTBMessage.Focus()
    End Sub

    Private Sub BtnUnderline_Click(sender As System.Object, e As System.EventArgs) Handles BtnUnderline.Click
        If BtnUnderline.FlatStyle = FlatStyle.Standard Then
            BtnUnderline.FlatStyle = FlatStyle.Flat
            RTBMessage.SetSelectionUnderlined(True)
        Else
            BtnUnderline.FlatStyle = FlatStyle.Standard
            RTBMessage.SetSelectionUnderlined(False)
        End If
        RTBMessage.Focus()
    End Sub

    Private Sub BtnItalic_Click(sender As System.Object, e As System.EventArgs) Handles BtnItalic.Click
        If BtnItalic.FlatStyle = FlatStyle.Standard Then
            BtnItalic.FlatStyle = FlatStyle.Flat
            RTBMessage.SetSelectionItalic(True)
        Else
            BtnItalic.FlatStyle = FlatStyle.Standard
            RTBMessage.SetSelectionItalic(False)
        End If
        RTBMessage.Focus()
    End Sub

    Private Sub CmbBoxFont_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbBoxFont.SelectedIndexChanged
        ' Applies the chosen family to the current selection through the editor's
        ' SetSelectionFont.
        RTBMessage.SetSelectionFont(CmbBoxFont.Text)
        RTBMessage.Focus()
    End Sub

    Private Sub BtnLeftCentre_Click(sender As System.Object, e As System.EventArgs) Handles BtnLeftCentre.Click
        If BtnLeftCentre.FlatStyle = FlatStyle.Standard Then
            BtnLeftCentre.FlatStyle = FlatStyle.Flat
            RTBMessage.SelectionAlignment = HorizontalAlignment.Center
        Else
            BtnLeftCentre.FlatStyle = FlatStyle.Standard
            RTBMessage.SelectionAlignment = HorizontalAlignment.Left
        End If
        RTBMessage.Focus()
    End Sub

    Private Sub BtnBulletLines_Click(sender As System.Object, e As System.EventArgs) Handles BtnBulletLines.Click
        If BtnBulletLines.FlatStyle = FlatStyle.Standard Then
            BtnBulletLines.FlatStyle = FlatStyle.Flat
            RTBMessage.SelectionBullet = True
        Else
            BtnBulletLines.FlatStyle = FlatStyle.Standard
            RTBMessage.SelectionBullet = False
        End If
        RTBMessage.Focus()
    End Sub

    Private Sub CmbBoxSize_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbBoxSize.SelectedIndexChanged
        ' CInt throws InvalidCastException if the size box holds text that is not a number.
        RTBMessage.SetSelectionSize(CInt(CmbBoxSize.Text))
        RTBMessage.Focus()
    End Sub

    ''' <summary>
    ''' Only the centre and bullet buttons are synced to the selection on a mouse click; the bold,
    ''' italic and underline buttons keep their last state.
    ''' </summary>
    Private Sub RTBMessage_MouseDown(sender As Object, e As MouseEventArgs) Handles RTBMessage.MouseDown
        If RTBMessage.SelectionAlignment = HorizontalAlignment.Center Then
            BtnLeftCentre.FlatStyle = FlatStyle.Flat
        Else
            BtnLeftCentre.FlatStyle = FlatStyle.Standard
        End If

        If RTBMessage.SelectionBullet = True Then
            BtnBulletLines.FlatStyle = FlatStyle.Flat
        Else
            BtnBulletLines.FlatStyle = FlatStyle.Standard
        End If
    End Sub

    Private Sub RTBMessage_TextChanged(sender As System.Object, e As System.EventArgs) Handles RTBMessage.TextChanged
        ' Lines are recounted on every change; at 42 or more the message is shown again on each
        ' edit, but typing is not blocked.
        On Error Resume Next
        Dim Line = Nothing
        Dim InvCounter = Nothing
        For Each Line In RTBMessage.Lines()
            InvCounter = InvCounter + 1
        Next
        If InvCounter >= 42 Then
            MsgBox("You have reached the 42 line limit", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub BtnSpellChk_Click(sender As System.Object, e As System.EventArgs) Handles BtnSpellChk.Click
        'Open Word, for spell checking
        On Error GoTo noword
        Dim Result As String
        Dim MyStr As String
        Dim Location As Integer
        ' A failure to create the Word.Basic object goes to noword; from then on errors go to
        ' wordfail so Word is shut down.
        Dim Word = CreateObject("Word.Basic")
        On Error GoTo wordfail

        Word.FileNew()
        Word.Insert(RTBMessage.Text)
        Word.ToolsSpelling()
        Word.EditSelectAll()
        ' Select-all followed by reading Selection returns the whole checked document, with
        ' paragraphs ending in vbCr.
        MyStr = CStr(Word.Selection)
        Word.FileExit(2)
        On Error GoTo 0

        ' Remove trailing carriage return
        If Strings.Right(MyStr, 1) = vbCr Then

            MyStr = Strings.Left(MyStr, Len(MyStr) - 1)
        End If
        Result = ""

        ' Get location of next carriage return
        Location = InStr(MyStr, vbCr)
        While Location > 0
            Result = Result & Strings.Left(MyStr, Location - 1) & vbNewLine
            MyStr = Strings.Right(MyStr, Len(MyStr) - Location)
            Location = InStr(MyStr, vbCr)
        End While
        Result = Result & MyStr
        ' The checked text replaces the body as plain text, so its formatting is lost.
        RTBMessage.Text = Result
        MsgBox("Spell check complete", MsgBoxStyle.Information)
        Exit Sub

noword:
        ' Reached only when Word could not be created; the body is left unchanged.
        MsgBox("Opening Word.", MsgBoxStyle.Information)
        Exit Sub

wordfail:
        ' Word is closed before the error is passed on. GoTo -1 ends the handled error, so that
        ' Resume Next also covers a failing FileExit.
        Dim WordErr As Exception = Err.GetException()
        On Error GoTo -1
        On Error Resume Next
        Word.FileExit(2)
        On Error GoTo 0
        Throw WordErr
    End Sub

End Class

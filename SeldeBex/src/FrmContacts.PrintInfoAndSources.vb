' Fills the contact-source combo boxes from the database, copies account, delivery, supplier and
' other addresses to the clipboard, deletes the current contact, and prints customer and supplier
' information sheets. Each print button sets ReloadPage to True and shows a print dialog, then a
' preview that raises the document's PrintPage event. The first PrintPage call draws the info
' sheet. If the notes box has text, that call asks for another page and sets ReloadPage to False,
' so later calls print the notes. A Static character offset carries the notes position from page
' to page. The shared Con, Cmd and Reader fields are reused by the source lookup and by
' DeleteContact.
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic

Partial Public Class FrmContacts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills whichever source combo box was clicked with the current rows of tbContactSource, so
    ''' the list is rebuilt on every mouse press. Sender is an Object, so Items is reached by late
    ''' binding, which lets one handler serve both boxes.
    ''' </summary>
    Private Sub CmbSuppSource_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles CmbBoxSuppSource.MouseDown, CmbBoxCustSource.MouseDown

        Dim SqlCommand As String
        Dim i As Integer
        Dim ans As String = Nothing
        Dim ls_cnt As Integer = -1

        ' Clearing first stops the same sources from being added again on each press.
        sender.Items.Clear()

        ' Replaces the shared Con field with a new connection to Settings.Database. DeleteContact
        ' later opens whatever connection Con holds.
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)

        SqlCommand = "SELECT [Source] FROM [tbContactSource] ORDER BY [Source] Asc"
        Cmd = New OleDbCommand(SqlCommand, Con)
        Con.Open()
        ' CloseConnection makes the connection close when the reader closes. The explicit
        ' Con.Close below also ends it.
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Reader.Read()
            ' The query returns one column, so ans ends up holding the Source value of the current
            ' row.
            For i = 0 To Reader.FieldCount - 1
                ans = Reader.Item(i)
            Next i

            sender.Items.Add(ans)
            ls_cnt = ls_cnt + 1

        End While

        Con.Close()

    End Sub

    Private Sub BtnAddCustSource_Click(sender As System.Object, e As System.EventArgs) Handles BtnAddCustSource.Click
        ' Opens the add-source form without blocking and gives it the customer combo box as its
        ' target.
        Dim ContSource As New FrmAddConSource
        ContSource.SourceBox = CmbBoxCustSource
        ContSource.Show()
    End Sub

    Private Sub BtnAddSuppSource_Click(sender As System.Object, e As System.EventArgs) Handles BtnAddSuppSource.Click
        ' Same form as the customer button, but its target is the supplier combo box.
        Dim ContSource As New FrmAddConSource
        ContSource.SourceBox = CmbBoxSuppSource
        ContSource.Show()
    End Sub

    Public Sub DeleteContact()

        ' An Id of 0 means no contact is loaded, so nothing is deleted.
        If ConIdNo = 0 Then
            Exit Sub
        End If

        ' The Id is joined straight into the SQL text, so it relies on ConIdNo being numeric.
        Sql = "DELETE FROM [tbContacts] WHERE [Id]=" & ConIdNo & ""
        Cmd = New OleDbCommand(Sql, Con)
        ' The Open call sits before the Try, so an open failure is not handled by the message or
        ' the Finally block.
        Con.Open()

        Try
            Cmd.ExecuteNonQuery()
            ' Reloads the grid only after a successful delete, so the grid no longer lists the
            ' removed row.
            Load_DataGrid()
        Catch ex As Exception
            MsgBox("Delete failed", MsgBoxStyle.Critical)
        Finally
            Con.Close()
        End Try

    End Sub

    Private Sub BtnCopyAddress1_Click_1(sender As System.Object, e As System.EventArgs) Handles BtnCopyAddress1.Click

        ' A blank contact name compares equal to Nothing, so the copy has three lines: company,
        ' address and postcode. Otherwise the name is added as a second line. Passing True keeps
        ' the clipboard data after the application exits.
        If TxtCustName.Text = Nothing Then
            'Account address
            Clipboard.SetDataObject(Me.TxtCustCompName.Text & vbNewLine & Me.TxtCustAddress.Text & vbNewLine & Me.TxtCustPostCode.Text, True)
        Else
            'Account address
            Clipboard.SetDataObject(Me.TxtCustCompName.Text & vbNewLine & Me.TxtCustName.Text & vbNewLine & Me.TxtCustAddress.Text & vbNewLine & Me.TxtCustPostCode.Text, True)
        End If

    End Sub

    Private Sub BtnCopyAddress2_Click_1(sender As System.Object, e As System.EventArgs) Handles BtnCopyAddress2.Click
        ' Same layout as the account copy, using the delivery fields.
        If TxtCustDelName.Text = Nothing Then
            'Delivery address
            Clipboard.SetDataObject(Me.TxtCustDelCompName.Text & vbNewLine & Me.TxtCustDelAddress.Text & vbNewLine & Me.TxtCustDelPostcode.Text, True)
        Else
            'Delivery address
            Clipboard.SetDataObject(Me.TxtCustDelCompName.Text & vbNewLine & Me.TxtCustDelName.Text & vbNewLine & Me.TxtCustDelAddress.Text & vbNewLine & Me.TxtCustDelPostcode.Text, True)
        End If
    End Sub

    Private Sub BtnCopyAddress_Click(sender As System.Object, e As System.EventArgs) Handles BtnCopyAddress.Click

        ' Same rule for the supplier fields: the contact name line is included only when it is not
        ' blank.
        If TxtSuppName.Text = Nothing Then
            'Account address
            Clipboard.SetDataObject(Me.TxtSuppCompName.Text & vbNewLine & Me.TxtSuppAddress.Text & vbNewLine & Me.TxtSuppPostCode.Text, True)
        Else
            Clipboard.SetDataObject(Me.TxtSuppCompName.Text & vbNewLine & Me.TxtSuppName.Text & vbNewLine & Me.TxtSuppAddress.Text & vbNewLine & Me.TxtSuppPostCode.Text, True)
        End If

    End Sub

    Private Sub BtnCopyAddress3_Click_1(sender As System.Object, e As System.EventArgs) Handles BtnCopyAddress3.Click

        ' Same rule for the other-contact fields.
        If TxtOtherName.Text = Nothing Then
            Clipboard.SetDataObject(Me.TxtOtherCompName.Text & vbNewLine & Me.TxtOtherAddress.Text & vbNewLine & Me.TxtOtherPostCode.Text, True)
        Else
            Clipboard.SetDataObject(Me.TxtOtherCompName.Text & vbNewLine & Me.TxtOtherName.Text & vbNewLine & Me.TxtOtherAddress.Text & vbNewLine & Me.TxtOtherPostCode.Text, True)
        End If

    End Sub

    Private Sub BtnPrnCust_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrnCust.Click

        ' Resetting the flag means each print run starts with the info sheet, whatever state an
        ' earlier run left behind.
        ReloadPage = True

        PrintDialog1.Document = PrnCustInfo

        ' Printing happens through the preview. Each time the preview renders the document,
        ' PrnCustInfo_PrintPage runs again from the first page.
        Dim result As DialogResult = PrintDialog1.ShowDialog

        If result = Windows.Forms.DialogResult.OK Then
            PrintPreviewDialog1.Document = PrnCustInfo
            PrintPreviewDialog1.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Called once per page. With ReloadPage True it draws the info sheet. With ReloadPage False it
    ''' draws a notes page starting at the saved character offset.
    ''' </summary>
    Private Sub PrnCustInfo_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnCustInfo.PrintPage

        ' Static keeps the offset between PrintPage calls within one run. Its value is used only
        ' after the info page has reset it to 0.
        Static intCurrentChar As Integer

        If ReloadPage = False Then
            ' Setting the flag back to True means a run that ends here starts the next render with
            ' the info sheet.
            ReloadPage = True

            e.Graphics.DrawString("Customer Notes", New System.Drawing.Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 280, 50)
            e.Graphics.DrawString("Customer Name: " & TxtCustCompName.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 100)
            e.Graphics.DrawString("Acc Number: " & TxtCustAccNo.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 120)

            RichTextBoxEx.StartPrinting = 60
            ' intCurrentChar is kept between pages and set to 0 when the info sheet is printed.
            ' While notes remain, another notes page follows.
            intCurrentChar = RTBCustNotes.FormatRange(False, e, intCurrentChar, RTBCustNotes.TextLength)
            ' The offset returned by FormatRange decides whether notes remain. For example, with
            ' 5000 characters, a return of 3000 requests another notes page. A return of 5000 ends
            ' the run with ReloadPage True.
            If intCurrentChar < RTBCustNotes.TextLength Then
                e.HasMorePages = True
                ReloadPage = False
            End If
            Exit Sub
        End If

        ' Any failure loading or drawing the logo is skipped, so the sheet still prints without
        ' it.
        On Error Resume Next

        Settings.Load_CompanyLogo()

        e.Graphics.DrawImage(Settings.UrCompanyLogo, 10, 10, Settings.UrCompanyLogoWidth, Settings.UrCompanyLogoHeight)

        ' Restores normal error handling so later drawing faults are not hidden.
        On Error GoTo 0

        e.Graphics.DrawString("Customer Info", New System.Drawing.Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 300, 100)

        'Top company address
        e.Graphics.DrawString(Settings.UrCompanyName, New System.Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, 778, 20, Settings.AlignText)
        ' The header lines are drawn at x 778 with Settings.AlignText. The supplier sheet draws
        ' the same lines at x 580 with no format.
        e.Graphics.DrawString(Settings.UrCompanyAddress1, New System.Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 40, Settings.AlignText)
        e.Graphics.DrawString(Settings.UrCompanyAddress2, New System.Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 60, Settings.AlignText)
        e.Graphics.DrawString(Settings.UrCompanyAddress3, New System.Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 80, Settings.AlignText)
        e.Graphics.DrawString(Settings.UrCompanyAddress4, New System.Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 100, Settings.AlignText)
        ' When Address4 is empty, Address5 moves up into its slot at y 100. Otherwise it goes at y
        ' 120.
        If Settings.UrCompanyAddress4 = Nothing Then
            e.Graphics.DrawString(Settings.UrCompanyAddress5, New System.Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 100, Settings.AlignText)
        Else
            e.Graphics.DrawString(Settings.UrCompanyAddress5, New System.Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 120, Settings.AlignText)
        End If
        e.Graphics.DrawString("Tel:  " & Settings.UrCompanyTelephone, New System.Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 150, Settings.AlignText)
        ' The fax, company number and VAT lines are drawn only when those settings are not empty.
        ' Each has its own fixed y position, so a skipped line leaves a gap.
        If Not Settings.UrCompanyFax = Nothing Then
            e.Graphics.DrawString("Fax: " & Settings.UrCompanyFax, New System.Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 170, Settings.AlignText)
        End If
        If Settings.UrCompanyNumber <> Nothing Then
            e.Graphics.DrawString("Comp No: " & Settings.UrCompanyNumber, New System.Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 200, Settings.AlignText)
        End If
        If Settings.UrCompanyVATNumber <> Nothing Then
            e.Graphics.DrawString("VAT No: " & Settings.UrCompanyVATNumber, New System.Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 220, Settings.AlignText)
        End If

        'Address 
        e.Graphics.DrawString(TxtCustCompName.Text, New System.Drawing.Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, 230)
        e.Graphics.DrawString(TxtCustName.Text, New System.Drawing.Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, 250)
        ' line across page
        e.Graphics.DrawLine(Pens.Black, 10, 270, 820, 270)

        ' The body fields use fixed y positions, so long values may run into the next line.
        e.Graphics.DrawString("Account Number:   " & TxtCustAccNo.Text, New System.Drawing.Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, 300)
        e.Graphics.DrawString("Credit Limit:     " & TxtCredLim.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 320)
        e.Graphics.DrawString("Contact Source:       " & CmbBoxCustSource.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 360)

        e.Graphics.DrawString("Address:       " & vbNewLine & TxtCustAddress.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 400)

        ' The Object variables are late-bound. v_intLine starts as Nothing, and Nothing + 1 gives
        ' 1.
        Dim v_line, v_intLine As Object

        ' Counts the lines of the address box to find where the postcode should go below it.
        For Each v_line In TxtCustAddress.Lines
            v_intLine = v_intLine + 1
        Next

        ' With a three-line address, the postcode and country go at 400 + 3 * 21 = 463. With an
        ' empty address, the count stays Nothing, which counts as zero, giving y 400.
        e.Graphics.DrawString(TxtCustPostCode.Text & vbNewLine & CmbBoxCountry.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 400 + (v_intLine * 21))

        e.Graphics.DrawString("Telephone: " & TxtCustTelephone.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 520)
        e.Graphics.DrawString("Fax:          " & TxtCustFax.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 540)
        e.Graphics.DrawString("Mobile:      " & TxtCustMobile.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 560)
        e.Graphics.DrawString("Email:  " & TxtCustEmail.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 600)
        e.Graphics.DrawString("Web:   " & TxtCustWeb.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 620)

        e.Graphics.DrawString("Sales Band:   " & CmbBoxBand.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 660)

        e.Graphics.DrawString("WEB PIN:   " & TxtSecurityIDNo.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 700)

        ' Notes add a second page. Setting ReloadPage to False and the offset to 0 makes the next
        ' PrintPage call start the notes from their first character.
        If RTBCustNotes.Text <> Nothing Then
            e.HasMorePages = True
            ReloadPage = False
            intCurrentChar = 0
        End If

    End Sub

    Private Sub BtnPrnSupp_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrnSupp.Click

        ' Same start-of-run reset as the customer print button.
        ReloadPage = True

        PrintDialog1.Document = PrnSuppInfo

        Dim result As DialogResult = PrintDialog1.ShowDialog

        If result = Windows.Forms.DialogResult.OK Then
            PrintPreviewDialog1.Document = PrnSuppInfo
            PrintPreviewDialog1.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the customer handler, using the supplier fields and RTBSuppNotes. The same
    ''' ReloadPage flag switches between the info sheet and notes pages.
    ''' </summary>
    Private Sub PrnSuppInfo_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnSuppInfo.PrintPage

        ' This Static offset belongs only to this handler, so the customer and supplier notes
        ' positions do not share state.
        Static intCurrentChar As Integer

        If ReloadPage = False Then
            ReloadPage = True

            e.Graphics.DrawString("Supplier Notes", New System.Drawing.Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 280, 50)
            e.Graphics.DrawString("Supplier Name: " & TxtSuppCompName.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 100)
            e.Graphics.DrawString("Acc Number: " & TxtSuppAccNo.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 120)

            RichTextBoxEx.StartPrinting = 60
            ' The returned offset is kept for the next notes page when the text does not fit.
            intCurrentChar = RTBSuppNotes.FormatRange(False, e, intCurrentChar, RTBSuppNotes.TextLength)
            If intCurrentChar < RTBSuppNotes.TextLength Then
                e.HasMorePages = True
                ReloadPage = False
            End If
            Exit Sub
        End If

        ' The logo is optional here too, so its errors are skipped.
        On Error Resume Next

        Settings.Load_CompanyLogo()

        e.Graphics.DrawImage(Settings.UrCompanyLogo, 10, 10, Settings.UrCompanyLogoWidth, Settings.UrCompanyLogoHeight)

        On Error GoTo 0

        e.Graphics.DrawString("Supplier Info", New System.Drawing.Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 295, 100)

        'Top company address
        e.Graphics.DrawString(Settings.UrCompanyName, New System.Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, 580, 20)
        e.Graphics.DrawString(Settings.UrCompanyAddress1, New System.Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 40)
        e.Graphics.DrawString(Settings.UrCompanyAddress2, New System.Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 60)
        e.Graphics.DrawString(Settings.UrCompanyAddress3, New System.Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 80)
        e.Graphics.DrawString(Settings.UrCompanyAddress4, New System.Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 100)
        ' Address5 takes Address4's y 100 slot when Address4 is empty, and y 120 otherwise.
        If Settings.UrCompanyAddress4 = Nothing Then
            e.Graphics.DrawString(Settings.UrCompanyAddress5, New System.Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 100)
        Else
            e.Graphics.DrawString(Settings.UrCompanyAddress5, New System.Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 120)
        End If
        e.Graphics.DrawString("Tel:  " & Settings.UrCompanyTelephone, New System.Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 150)
        If Not Settings.UrCompanyFax = Nothing Then
            e.Graphics.DrawString("Fax: " & Settings.UrCompanyFax, New System.Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 170)
        End If
        If Settings.UrCompanyNumber <> Nothing Then
            ' The company number line uses Settings.RegName as its label, where the customer sheet
            ' uses a fixed "Comp No: " label.
            e.Graphics.DrawString(Settings.RegName & Settings.UrCompanyNumber, New System.Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 200)
        End If
        If Settings.UrCompanyVATNumber <> Nothing Then
            e.Graphics.DrawString("VAT No: " & Settings.UrCompanyVATNumber, New System.Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 220)
        End If

        'Address 
        e.Graphics.DrawString(TxtSuppCompName.Text, New System.Drawing.Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, 230)
        e.Graphics.DrawString(TxtSuppName.Text, New System.Drawing.Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, 250)
        ' line across page
        e.Graphics.DrawLine(Pens.Black, 10, 270, 820, 270)

        e.Graphics.DrawString("Account Number:   " & TxtSuppAccNo.Text, New System.Drawing.Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, 300)
        e.Graphics.DrawString("Our Acc Number:     " & TxtOurAccNo.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 320)
        e.Graphics.DrawString("Contact Source:       " & CmbBoxSuppSource.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 360)

        e.Graphics.DrawString("Address: " & vbNewLine & TxtSuppAddress.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 400)

        ' The address line counter is an Object, as in the customer sheet, and starts as Nothing.
        Dim v_line, v_intLine As Object

        For Each v_line In TxtSuppAddress.Lines
            v_intLine = v_intLine + 1
        Next

        ' Placed 21 units per address line below y 400. Unlike the customer sheet, no country is
        ' printed.
        e.Graphics.DrawString(TxtSuppPostCode.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 400 + (v_intLine * 21))

        ' The contact numbers use fixed y positions. Direct Line at y 580 pushes Email and Web
        ' down to y 620 and 640.
        e.Graphics.DrawString("Telephone:    " & TxtSuppTelephone.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 520)
        e.Graphics.DrawString("Fax:             " & TxtSuppFax.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 540)
        e.Graphics.DrawString("Mobile:         " & TxtSuppMobile.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 560)
        e.Graphics.DrawString("Direct Line:   " & TxtSuppDirectLine.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 580)
        e.Graphics.DrawString("Email:  " & TxtSuppEmail.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 620)
        e.Graphics.DrawString("Web:   " & TxtSuppWeb.Text, New System.Drawing.Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 640)

        ' When supplier notes exist, another page is requested with the offset reset to 0.
        If RTBSuppNotes.Text <> Nothing Then
            e.HasMorePages = True
            ReloadPage = False
            intCurrentChar = 0
        End If

    End Sub

    Private Sub BtnPrnOther_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrnOther.Click

        ' Same reset, dialog and preview sequence as the other print buttons, applied to
        ' PrnOtherInfo.
        ReloadPage = True

        PrintDialog1.Document = PrnOtherInfo

        Dim result As DialogResult = PrintDialog1.ShowDialog

        If result = Windows.Forms.DialogResult.OK Then
            PrintPreviewDialog1.Document = PrnOtherInfo
            PrintPreviewDialog1.ShowDialog()
        End If

    End Sub

End Class

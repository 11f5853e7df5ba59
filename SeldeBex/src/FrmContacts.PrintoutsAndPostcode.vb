Imports System.Drawing.Printing

Partial Public Class FrmContacts

    ''' <summary>
    ''' The grid whose rows the statement prints: the customer's invoices or the supplier's POs.
    ''' </summary>
    Dim StatementGrid As DataGridView

#Region " Printouts "
    ''' <summary>
    ''' The preview opens only after the print dialog returns OK, so it renders the same
    ''' PrintDocument the dialog has just configured. Cancelling the dialog shows nothing.
    ''' </summary>
    Private Sub PrintAndPreview(ByVal Document As PrintDocument)
        PrintDialog1.Document = Document
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintPreviewDialog1.Document = Document
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub

    Private Sub BtnPrnConList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrnConList.Click
        PrintAndPreview(PrnContacts)
    End Sub

    ''' <summary>
    ''' StatementGrid and StatementName must be set before PrintAndPreview, because
    ''' PrnStatement_PrintPage reads both on every page. It chooses customer or supplier wording by
    ''' testing whether StatementGrid is DtgCustInvoices.
    ''' </summary>
    Private Sub BtnPrnInvLst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrnInvLst.Click
        CustAccountsInfo()
        StatementGrid = DtgCustInvoices
        StatementName = TxtCustCompName.Text
        PrintAndPreview(PrnStatement)
    End Sub

    ''' <summary>
    ''' SuppAccountsInfo rebinds DtgSuppPO and fills the PO total, paid and due labels, which the
    ''' last statement page prints.
    ''' </summary>
    Private Sub BtnPrnPOLst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrnPOLst.Click
        SuppAccountsInfo()
        StatementGrid = DtgSuppPO
        StatementName = TxtSuppCompName.Text
        PrintAndPreview(PrnStatement)
    End Sub

    ''' <summary>
    ''' CustUnpaidInfo fills DtgCustAgedInvoices and the four age-band boxes, and copies
    ''' LblCustInvDue into the unpaid total. That is why it runs after the account info call, not
    ''' before it.
    ''' </summary>
    Private Sub BtnPrnCustUnpaid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrnCustUnpaid.Click
        CustAccountsInfo()
        CustUnpaidInfo()
        AgedName = TxtCustCompName.Text
        PrintAndPreview(PrnUnpaidInv)
    End Sub

    ''' <summary>
    ''' Every run of a list printout starts again at its first row and page.
    ''' </summary>
    Private Sub ListPrint_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PrnContacts.BeginPrint, PrnStatement.BeginPrint, PrnUnpaidInv.BeginPrint
        ' Row and PageNo are shared by all three list printouts. Without this reset, a second run
        ' (such as printing after a preview) would begin past the last row and print only
        ' headings.
        Row = 0
        PageNo = 0
    End Sub

    ''' <summary>
    ''' Logo, the page title and the company's name and address on the right, as on the contact
    ''' sheets.
    ''' </summary>
    Private Sub PrintCompanyHeader(ByVal e As PrintPageEventArgs, ByVal Title As String)
        ' The first drawn line is bold because it is drawn while y is still 20. If the company
        ' name is empty, the first address line becomes bold instead.
        Dim y As Integer = 20
        ' Errors are skipped here only, so a logo that fails to load or draw still leaves the
        ' title and address printed.
        On Error Resume Next
        Settings.Load_CompanyLogo()
        e.Graphics.DrawImage(Settings.UrCompanyLogo, 10, 10, Settings.UrCompanyLogoWidth, Settings.UrCompanyLogoHeight)
        On Error GoTo 0
        e.Graphics.DrawString(Title, New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 280, 100)
        ' Each printed line moves y down by 20. For example, a name, three address lines and the
        ' Tel line land at 20, 40, 60, 80 and 100, and the VAT line then goes at 120. The Tel
        ' entry always has its prefix, so it is never skipped.
        For Each Line As Object In New Object() {Settings.UrCompanyName, Settings.UrCompanyAddress1, Settings.UrCompanyAddress2, Settings.UrCompanyAddress3, Settings.UrCompanyAddress4, Settings.UrCompanyAddress5, "Tel:  " & Settings.UrCompanyTelephone}
            ' Appending "" turns a Nothing setting into an empty string, which VB compares equal
            ' to Nothing. Both missing and empty lines are therefore skipped without shifting y.
            If Line & "" <> Nothing Then
                e.Graphics.DrawString(Line, New Font("Arial", 12, If(y = 20, FontStyle.Bold, FontStyle.Regular)), Brushes.Black, 778, y, Settings.AlignText)
                y += 20
            End If
        Next
        If Settings.UrCompanyVATNumber & "" <> Nothing Then e.Graphics.DrawString("VAT No: " & Settings.UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, y, Settings.AlignText)
    End Sub

    ''' <summary>
    ''' Prints the rows of Table from Row on under column headings, one line per row from
    ''' RowLocation, as many as fit (MaxRows). Returns True while rows are left for another page.
    ''' </summary>
    Private Function PrintRows(ByVal e As PrintPageEventArgs, ByVal Table As DataTable, ByVal Columns As String(), ByVal XPos As Integer()) As Boolean
        ' Each call prints one page. PageNo counts pages, and Row carries the next unprinted row
        ' from one page to the next.
        Dim y As Integer = RowLocation
        Dim Value As Object
        PageNo += 1
        ' Integer division gives the number of 20-unit rows that fit between RowLocation and 150
        ' above the page bottom. For example, a page height of 1169 with RowLocation 280 gives
        ' (1169 - 150 - 280) \ 20 = 36 rows.
        MaxRows = (e.PageBounds.Height - 150 - RowLocation) \ 20
        Items = Table.Rows.Count
        e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 9, FontStyle.Regular), Brushes.Black, 15, e.PageBounds.Height - 60)
        For i As Integer = 0 To Columns.Length - 1
            e.Graphics.DrawString(Columns(i), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, XPos(i), y)
        Next
        ' The rule under the headings sits 18 below them. The first data row is then drawn 20
        ' lower.
        e.Graphics.DrawLine(Pens.Black, 10, y + 18, 820, y + 18)
        For n As Integer = 1 To MaxRows
            If Row >= Items Then Exit For
            y += 20
            For i As Integer = 0 To Columns.Length - 1
                ' Values are looked up by column name, so every name in Columns must exist in
                ' Table. Dates print short, Decimal and Double values print as currency, and
                ' Booleans print as Yes or No. Anything else prints with ToString.
                Value = Table.Rows(Row)(Columns(i))
                If TypeOf Value Is Date Then Value = CDate(Value).ToShortDateString
                If TypeOf Value Is Decimal Or TypeOf Value Is Double Then Value = String.Format("{0:c}", Value)
                If TypeOf Value Is Boolean Then Value = If(Value, "Yes", "No")
                ' Only the first line of a multi-line value fits the row.
                e.Graphics.DrawString(Split(Value.ToString, vbLf)(0).Trim, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, XPos(i), y)
            Next
            Row += 1
        Next
        ' RowLocation is left 30 below the last row drawn, so a caller can place its totals there
        ' on the final page. An empty table prints only the headings and returns False.
        RowLocation = y + 30
        Return Row < Items
    End Function

    Private Sub PrnContacts_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrnContacts.PrintPage
        e.Graphics.DrawString("Contact List", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 300, 40)
        e.Graphics.DrawString(CmbBoxContFilter.Text & "   " & Date.Today.ToShortDateString, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 100)
        RowLocation = 140
        ' DataSource is passed straight to the DataTable parameter, so the contact grid must be
        ' bound to a DataTable holding these five columns.
        e.HasMorePages = PrintRows(e, DtgContactList.DataSource, New String() {"Account Number", "Company Name", "Contact Name", "Invoice PostCode", "Telephone"}, New Integer() {15, 130, 380, 580, 680})
    End Sub

    ''' <summary>
    ''' Customer account statement (invoices) or supplier PO list: heading, the rows, and on the
    ''' last page the totals shown on the accounts tab.
    ''' </summary>
    Private Sub PrnStatement_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrnStatement.PrintPage
        Dim Cust As Boolean = StatementGrid Is DtgCustInvoices
        PrintCompanyHeader(e, If(Cust, "Statement", "Purchase Orders"))
        e.Graphics.DrawString(StatementName, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, 200)
        e.Graphics.DrawString("Account Number:   " & If(Cust, TxtCustAccNo.Text, TxtSuppAccNo.Text), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 220)
        e.Graphics.DrawString("Date:   " & Date.Today.ToShortDateString, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 240)
        RowLocation = 280
        ' The first column heading comes from the grid's column at index 1. For DtgSuppPO, column
        ' 0 is the hidden Id and column 1 is "PO No".
        e.HasMorePages = PrintRows(e, StatementGrid.DataSource, New String() {StatementGrid.Columns(1).Name, "Date", "Total", "Paid"}, New Integer() {15, 150, 300, 450})
        ' Totals go only on the last page, starting at the RowLocation that PrintRows left below
        ' the final row.
        If e.HasMorePages Then Exit Sub
        e.Graphics.DrawString("Total:   " & If(Cust, LblCustInvTotal.Text, LblSuppPOTotal.Text), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, RowLocation)
        e.Graphics.DrawString("Paid:   " & If(Cust, LblCustInvPaid.Text, LblSuppPOPaid.Text), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, RowLocation + 20)
        e.Graphics.DrawString("Due:   " & If(Cust, LblCustInvDue.Text, LblSuppPODue.Text), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, RowLocation + 40)
    End Sub

    Private Sub PrnUnpaidInv_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrnUnpaidInv.PrintPage
        PrintCompanyHeader(e, "Aged Statement")
        e.Graphics.DrawString(AgedName, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, 200)
        e.Graphics.DrawString("Account Number:   " & TxtCustAccNo.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 220)
        e.Graphics.DrawString("Date:   " & Date.Today.ToShortDateString, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 240)
        RowLocation = 280
        ' Only the aged grid's number, date and total are printed. The age bands follow on the
        ' last page.
        e.HasMorePages = PrintRows(e, DtgCustAgedInvoices.DataSource, New String() {"Inv No", "Date", "Total"}, New Integer() {15, 150, 300})
        If e.HasMorePages Then Exit Sub
        Dim Headings As String() = {"0 - 30 days", "31 - 60 days", "61 - 90 days", "91+ days", "Total unpaid"}
        Dim Amounts As String() = {TxtCust30Days.Text, TxtCust60Days.Text, TxtCust90Days.Text, TxtCust90PlusDays.Text, LblCustUnpainInvsTotal.Text}
        ' The five bands sit side by side 150 apart, at x = 15, 165, 315, 465 and 615, with each
        ' amount 20 below its heading.
        For i As Integer = 0 To 4
            e.Graphics.DrawString(Headings(i), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15 + i * 150, RowLocation)
            e.Graphics.DrawString(Amounts(i), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15 + i * 150, RowLocation + 20)
        Next
    End Sub

    ''' <summary>
    ''' Same layout as the supplier sheet; the notes follow from a second page on.
    ''' </summary>
    Private Sub PrnOtherInfo_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrnOtherInfo.PrintPage
        ' Static keeps the notes position between PrintPage calls. It is set back to 0 just before
        ' the notes pages begin.
        Static intCurrentChar As Integer
        ' The address line count places the postcode below the address. For example, three lines
        ' put it at 400 + (3 + 1) × 16 = 464: one line for "Address:" plus three lines of 16.
        Dim v_intLine As Integer = TxtOtherAddress.Lines.Length
        ' The contact sheet prints when ReloadPage is True on entry. Once every note has been
        ' printed, the notes branch leaves it True, so the next run starts with the sheet again.
        If ReloadPage = False Then
            ReloadPage = True
            e.Graphics.DrawString("Contact Notes", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 280, 50)
            e.Graphics.DrawString("Contact Name: " & TxtOtherCompName.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 100)
            e.Graphics.DrawString("Acc Number: " & TxtOtherAccNo.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 120)
            RichTextBoxEx.StartPrinting = 60
            ' FormatRange's result becomes the start of the next notes page. While it is short of
            ' TextLength, another page is requested and the notes branch runs again.
            intCurrentChar = RTBOtherNotes.FormatRange(False, e, intCurrentChar, RTBOtherNotes.TextLength)
            If intCurrentChar < RTBOtherNotes.TextLength Then
                e.HasMorePages = True
                ReloadPage = False
            End If
            Exit Sub
        End If
        PrintCompanyHeader(e, "Contact Info")
        e.Graphics.DrawString(TxtOtherCompName.Text, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, 230)
        e.Graphics.DrawString(TxtOtherName.Text, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, 250)
        e.Graphics.DrawLine(Pens.Black, 10, 270, 820, 270)
        e.Graphics.DrawString("Account Number:   " & TxtOtherAccNo.Text, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, 300)
        If ChkBoxEmployee.Checked Then e.Graphics.DrawString("Employee", New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 320)
        e.Graphics.DrawString("Address: " & vbNewLine & TxtOtherAddress.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 400)
        e.Graphics.DrawString(TxtOtherPostCode.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 400 + ((v_intLine + 1) * 16))
        e.Graphics.DrawString("Telephone:    " & TxtOtherTelephone.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 520)
        e.Graphics.DrawString("Fax:             " & TxtOtherFax.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 540)
        e.Graphics.DrawString("Mobile:         " & TxtOtherMobile.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 560)
        e.Graphics.DrawString("Direct Line:   " & TxtOtherDirectLine.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 580)
        e.Graphics.DrawString("Email:  " & TxtOtherEmail.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 620)
        e.Graphics.DrawString("Web:   " & TxtOtherWeb.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 640)
        ' Empty notes leave ReloadPage as it is and end the document after the single sheet.
        If RTBOtherNotes.Text <> Nothing Then
            e.HasMorePages = True
            ReloadPage = False
            intCurrentChar = 0
        End If
    End Sub
#End Region

#Region " Online postcode search (UK) "
    ''' <summary>
    ''' Enter looks the postcode up: with a house number or name the one address is filled in,
    ''' without one the addresses at the postcode are listed. Without a PostcodeID only the test
    ''' postcode ZZ99 is looked up.
    ''' </summary>
    Private Sub TxtSearchPostcodeDB_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSearchPostcodeDB.KeyUp
        ' Only the Enter key starts a lookup. Every other key is ignored.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        On Error GoTo DispError
        Dim Wsp As New WebServiceExample.PostcodeWebService.WebService
        Dim LblDbName = Nothing
        ' LblDbName stays Nothing unless the PostcodeID begins with "I", in which case the machine
        ' name is sent with each request.
        If Strings.Left(Settings.PostcodeID, 1) = "I" Then LblDbName = Environment.MachineName
        If Settings.PostcodeID <> Nothing Or UCase(TxtSearchPostcodeDB.Text) = "ZZ99" Then
            ' An empty house number or name lists every address at the postcode. Otherwise a
            ' single address is fetched, and the typed value plus a space is prefixed to its first
            ' line.
            If TxtHouseNoName.Text = Nothing Then
                Dim SearchReq As New WebServiceExample.PostcodeWebService.PL_SearchPrimaRecord
                SearchReq.Postcode = TxtSearchPostcodeDB.Text
                Dim Found As WebServiceExample.PostcodeWebService.PL_AddressesDataReturnedRecord = Wsp.SearchForAddress(Settings.PostcodeID, LblDbName, "UK", SearchReq)
                ' A failed search stops here with the server's message, or with the connection
                ' text when there is none. A message on a successful search is shown but does not
                ' stop the results.
                If Not Found.SearchPerformedWithoutError Then
                    MsgBox(If(Found.ErrorMessage = Nothing, "Problems connecting to the" & vbNewLine & "Postcode database server.", Found.ErrorMessage), MsgBoxStyle.Critical)
                    Exit Sub
                End If
                If Found.ErrorMessage <> Nothing Then MsgBox(Found.ErrorMessage)
                LblCreditLeft.Text = Found.CreditsStatusText
                PostcodeAccountInfo = Found.BuyMoreCreditsURL
                ' The buy-credits link stays hidden for the test postcode.
                LnkMoreCredit.Visible = UCase(TxtSearchPostcodeDB.Text) <> "ZZ99"
                LstViewPostcodeResults.Items.Clear()
                ' The item text is the address ID, read back on double-click.
                For i As Integer = 0 To Found.LineCount
                    ' Each item gets image index 0 and the address as its first subitem.
                    LstViewPostcodeResults.Items.Add(Found.Lines(i).ID, 0).SubItems.Add(Found.Lines(i).Address)
                Next
            Else
                FillAddress(Wsp.SearchForThoroughfareAddress(Settings.PostcodeID, LblDbName, "UK", TxtSearchPostcodeDB.Text), TxtHouseNoName.Text & " ")
            End If
            If Settings.PostcodeID <> Nothing Then Exit Sub
        End If
        MsgBox("For more information about the Royal Mail online postcode lookup facility." & vbNewLine & "Please contact Contoso Ltd by telephone or email.", MsgBoxStyle.Information, "Postcode lookup facility")
        TxtHouseNoName.Text = Nothing
        TxtSearchPostcodeDB.Text = Nothing
        Exit Sub
' Any runtime error in the handler, including a failed web call, ends up here with a single
' generic message.
DispError:
        MsgBox("Problems connecting to the" & vbNewLine & "Postcode database server.", MsgBoxStyle.Critical)
    End Sub

    Private Sub LstViewPostcodeResults_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstViewPostcodeResults.DoubleClick
        On Error GoTo DispError
        ' A double-click with nothing selected does nothing.
        If LstViewPostcodeResults.SelectedItems.Count = 0 Then Exit Sub
        Dim Wsp As New WebServiceExample.PostcodeWebService.WebService
        Dim LblDbName = Nothing
        If Strings.Left(Settings.PostcodeID, 1) = "I" Then LblDbName = Environment.MachineName
        ' The empty house prefix leaves the returned first line unchanged, because the listed
        ' record is already a full address.
        FillAddress(Wsp.GetAddressRecord(Settings.PostcodeID, LblDbName, "UK", LstViewPostcodeResults.SelectedItems(0).Text), "")
        Exit Sub
DispError:
        MsgBox("Problems connecting to the" & vbNewLine & "Postcode database server.", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Puts a looked-up address in the customer's invoice address, or with ChkBoxDelAdd in the
    ''' delivery address, and shows that tab. The company name is kept when the address has none.
    ''' </summary>
    Private Sub FillAddress(ByVal Found As WebServiceExample.PostcodeWebService.PL_AddressRecord, ByVal HouseNo As String)
        ' A failed fetch shows only the service's message and changes no boxes.
        If Not Found.AddressRecordGotWithoutError Then
            MsgBox(Found.ErrorMessage)
            Exit Sub
        End If
        If Found.ErrorMessage <> Nothing Then MsgBox(Found.ErrorMessage)
        LblCreditLeft.Text = Found.CreditsStatusText
        ' Trimming drops the joining space when HouseNo is empty. For example, "12 " and a first
        ' line give "12 " plus that line, while "" gives the first line alone.
        Dim Lines As String = (HouseNo & Found.Line1).Trim & vbNewLine
        ' Empty second and third lines are skipped, so the town follows the last non-empty line.
        ' The county is added only when ChkBoxCounty is ticked.
        If Found.Line2 <> Nothing Then Lines &= Found.Line2 & vbNewLine
        If Found.Line3 <> Nothing Then Lines &= Found.Line3 & vbNewLine
        Lines &= Found.Town
        If ChkBoxCounty.Checked Then Lines &= vbNewLine & Found.CountyState
        ' Boxes holds the name, address and postcode boxes in that order, taken from the delivery
        ' or the invoice set.
        Dim Boxes As TextBox() = If(ChkBoxDelAdd.Checked, New TextBox() {TxtCustDelCompName, TxtCustDelAddress, TxtCustDelPostcode}, New TextBox() {TxtCustCompName, TxtCustAddress, TxtCustPostCode})
        ' The company name is cut to at most 50 characters.
        If Found.CompanyName <> Nothing Then Boxes(0).Text = Strings.Left(Found.CompanyName, 50)
        Boxes(1).Text = Lines
        Boxes(2).Text = Found.PostZipCode
        ' Tab index 1 is shown for the delivery address and index 0 for the invoice address,
        ' matching the boxes just filled.
        TCCustInfo.SelectedIndex = If(ChkBoxDelAdd.Checked, 1, 0)
        ResetButtonsToSave()
    End Sub

    Private Sub LnkMoreCredit_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkMoreCredit.LinkClicked
        ' PostcodeAccountInfo is set only by a listing search. Before one has run, the link does
        ' nothing.
        If PostcodeAccountInfo = Nothing Then Exit Sub
        ShowInBrowser(PostcodeAccountInfo)
    End Sub
#End Region

End Class

' Prints the pages of an invoice-style document through the PrnProInv PrintPage handler. When
' ReloadPage is True, the page is a first page: it draws the logo, document title, company and
' customer blocks at positions read from "X,Y" strings, the item grid, the totals and tax lines
' from tbInvoice, and the footer. It then opens a reader over the tbInvoicePart rows. When
' ReloadPage is False, the page is a continuation page and gets only a taller empty grid. Rows
' come from the shared Settings.Reader, which stays open between PrintPage calls, and
' ItemRowPending, Row and RowLocation carry the position from one page to the next.
#Region " Imports "

Imports System.Data.OleDb
Imports System.Drawing.Printing

#End Region

Partial Public Class FrmPrintInv
    Inherits System.Windows.Forms.Form

#Region " Print Pro Forma Invoice "

    ''' <summary>
    ''' Runs once per printed page. It sets e.HasMorePages and returns early when rows remain, so
    ''' all progress must live in form fields and Settings, not in these locals.
    ''' </summary>
    Private Sub PrnProInv_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnProInv.PrintPage
        ' With DirectionRightToLeft, a string drawn at a point ends at that x, so values drawn at
        ' the column borders 617, 698 and 778 line up on those borders.
        Settings.AlignText = New Drawing.StringFormat(Drawing.StringFormatFlags.DirectionRightToLeft)
        ' All of these are late-bound Objects, so the arithmetic on the string values read below
        ' is converted to numbers at run time.
        Dim NetTotal, VatTotal1, VatTotal2, VatTotal3, DiscTotal, IncTotal, InvTextTotal, Line, I, ItemCode, Description, ItemQty, ItemPrice, SubtotalPrice As Object

        ' False marks a continuation page, which carries no header blocks or totals, only the grid
        ' and further item rows.
        If ReloadPage = False Then

            ' The first row sits just below the header rule at y 44. With 63 rows 16 apart, the
            ' last one starts at 48 + 62 * 16 = 1040, inside the frame bottom at 1070.
            RowLocation = 48
            MaxRows = 63

            ' The headings use the same x positions as on the first page, so the columns line up
            ' across pages.
            e.Graphics.DrawString("Item Code", New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, 53, 23)
            e.Graphics.DrawString("Description", New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, 156, 23)
            e.Graphics.DrawString("Qty", New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, 572, 23)
            e.Graphics.DrawString("Unit", New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, 640, 23)
            e.Graphics.DrawString("Net", New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, 722, 23)

            ' The frame runs from x 50 to 778 (728 wide) and from y 20 to 1070. The vertical lines
            ' are the column borders and also the right edges used for the right-aligned values.
            e.Graphics.DrawRectangle(Drawing.Pens.Black, 50, 20, 728, 1050)
            e.Graphics.DrawLine(Drawing.Pens.Black, 50, 44, 778, 44)
            e.Graphics.DrawLine(Drawing.Pens.Black, 154, 20, 154, 1070)
            e.Graphics.DrawLine(Drawing.Pens.Black, 560, 20, 560, 1070)
            e.Graphics.DrawLine(Drawing.Pens.Black, 617, 20, 617, 1070)
            e.Graphics.DrawLine(Drawing.Pens.Black, 698, 20, 698, 1070)

        Else

            ' Load the company logo
            Settings.Load_CompanyLogo()

            ' Company Logo
            On Error Resume Next
            ' Each position setting is an "X,Y" string split on the comma. With Resume Next, a
            ' malformed value or a failed image draw is skipped instead of stopping the page.
            X = Split(Logo, ",")(0)
            Y = Split(Logo, ",")(1)
            e.Graphics.DrawImage(Settings.UrCompanyLogo, X, Y, Settings.UrCompanyLogoWidth, Settings.UrCompanyLogoHeight)
            On Error GoTo 0

            ' Invoice Text
            On Error Resume Next
            X = Split(InvText, ",")(0)
            Y = Split(InvText, ",")(1)
            ' A total that starts with a minus sign always prints "Refund", whatever document type
            ' is selected in the combo.
            If Strings.Left(Total, 1) = "-" Then
                e.Graphics.DrawString("Refund", New Drawing.Font("Arial", 24, Drawing.FontStyle.Underline), Drawing.Brushes.Blue, X, Y)
            Else
                ' Only the listed combo texts draw a title, and any other text leaves the title
                ' blank. The longer words are shifted left by 10, 14 or 22 so they sit over the
                ' same spot.
                If CmbBoxDocText.Text = "Invoice" Then
                    ' For these two country settings an invoice is titled "Tax Invoice".
                    If Settings.Country = "Australian ($)" Or Settings.Country = "New Zealand ($)" Then
                        e.Graphics.DrawString("Tax Invoice", New Drawing.Font("Arial", 24, Drawing.FontStyle.Underline), Drawing.Brushes.Blue, X, Y)
                    Else
                        e.Graphics.DrawString("Invoice", New Drawing.Font("Arial", 24, Drawing.FontStyle.Underline), Drawing.Brushes.Blue, X, Y)
                    End If
                End If
                If CmbBoxDocText.Text = "Pro Forma" Then
                    e.Graphics.DrawString("Pro Forma", New Drawing.Font("Arial", 24, Drawing.FontStyle.Underline), Drawing.Brushes.Blue, X - 10, Y)
                End If
                If CmbBoxDocText.Text = "Cash Sale" Then
                    e.Graphics.DrawString("Cash Sale", New Drawing.Font("Arial", 24, Drawing.FontStyle.Underline), Drawing.Brushes.Blue, X - 10, Y)
                End If
                If CmbBoxDocText.Text = "Reminder" Then
                    e.Graphics.DrawString("Reminder", New Drawing.Font("Arial", 24, Drawing.FontStyle.Underline), Drawing.Brushes.Red, X - 14, Y)
                End If
                If CmbBoxDocText.Text = "Credit Note" Then
                    e.Graphics.DrawString("Credit Note", New Drawing.Font("Arial", 24, Drawing.FontStyle.Underline), Drawing.Brushes.Blue, X - 22, Y)
                End If
                If CmbBoxDocText.Text = "Sales Order" Then
                    e.Graphics.DrawString("Sales Order", New Drawing.Font("Arial", 24, Drawing.FontStyle.Underline), Drawing.Brushes.Blue, X - 22, Y)
                End If
            End If

            ' My Company Details
            X = Split(UrCompName, ",")(0)
            Y = Split(UrCompName, ",")(1)
            ' The Resume Next set above for the title stays in force through the company block and
            ' the PO block, until the On Error GoTo 0 inside that block. A bad position string
            ' here is therefore silently skipped.
            e.Graphics.DrawString(Settings.UrCompanyName, New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, X, Y)

            X = Split(UrAddress, ",")(0)
            Y = Split(UrAddress, ",")(1)
            ' The address lines are spaced 20 apart from the configured Y.
            e.Graphics.DrawString(Settings.UrCompanyAddress1, New Drawing.Font("Arial", 12, Drawing.FontStyle.Regular), Drawing.Brushes.Black, X, Y)
            e.Graphics.DrawString(Settings.UrCompanyAddress2, New Drawing.Font("Arial", 12, Drawing.FontStyle.Regular), Drawing.Brushes.Black, X, Y + 20)
            e.Graphics.DrawString(Settings.UrCompanyAddress3, New Drawing.Font("Arial", 12, Drawing.FontStyle.Regular), Drawing.Brushes.Black, X, Y + 40)
            e.Graphics.DrawString(Settings.UrCompanyAddress4, New Drawing.Font("Arial", 12, Drawing.FontStyle.Regular), Drawing.Brushes.Black, X, Y + 60)
            If Settings.UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(Settings.UrCompanyAddress5, New Drawing.Font("Arial", 12, Drawing.FontStyle.Regular), Drawing.Brushes.Black, X, Y + 60)
            Else
                e.Graphics.DrawString(Settings.UrCompanyAddress5, New Drawing.Font("Arial", 12, Drawing.FontStyle.Regular), Drawing.Brushes.Black, X, Y + 80)
            End If

            X = Split(Telephone, ",")(0)
            Y = Split(Telephone, ",")(1)
            e.Graphics.DrawString("Tel:  " & Settings.UrCompanyTelephone, New Drawing.Font("Arial", 12, Drawing.FontStyle.Regular), Drawing.Brushes.Black, X, Y)
            ' Fax, company number and VAT number are each drawn only when set, and each has its
            ' own configured position.
            If Not Settings.UrCompanyFax = Nothing Then
                X = Split(Fax, ",")(0)
                Y = Split(Fax, ",")(1)
                e.Graphics.DrawString("Fax: " & Settings.UrCompanyFax, New Drawing.Font("Arial", 12, Drawing.FontStyle.Regular), Drawing.Brushes.Black, X, Y)
            End If

            If Not Settings.UrCompanyNumber = Nothing Then
                X = Split(Company, ",")(0)
                Y = Split(Company, ",")(1)
                ' RegName is joined directly in front of the number, so any label text or spacing
                ' must be part of RegName.
                e.Graphics.DrawString(Settings.RegName & Settings.UrCompanyNumber, New Drawing.Font("Arial", 12, Drawing.FontStyle.Regular), Drawing.Brushes.Black, X, Y)
            End If

            If Not Settings.UrCompanyVATNumber = Nothing Then
                X = Split(Vat, ",")(0)
                Y = Split(Vat, ",")(1)
                e.Graphics.DrawString("VAT No: " & Settings.UrCompanyVATNumber, New Drawing.Font("Arial", 12, Drawing.FontStyle.Regular), Drawing.Brushes.Black, X, Y)
            End If

            If Not CustPONo = Nothing Then
                On Error Resume Next
                X = Split(PCustPONo, ",")(0)
                Y = Split(PCustPONo, ",")(1)
                ' CustPONo holds up to two lines: the first is printed as the PO number and the
                ' second 20 below as the reference.
                If Not Split(CustPONo, vbNewLine)(0) = Nothing Then
                    e.Graphics.DrawString("Cust PO No: " & Split(CustPONo, vbNewLine)(0), New Drawing.Font("Arial", 12, Drawing.FontStyle.Regular), Drawing.Brushes.Black, X, Y)
                End If
                ' If there is no second line, index 1 is out of range. That error is skipped by
                ' Resume Next, so nothing is drawn for the reference.
                If Not Split(CustPONo, vbNewLine)(1) = Nothing Then
                    e.Graphics.DrawString("Cust Ref No: " & Split(CustPONo, vbNewLine)(1), New Drawing.Font("Arial", 12, Drawing.FontStyle.Regular), Drawing.Brushes.Black, X, Y + 20)
                End If
                On Error GoTo 0
            End If

            ' The label changes with the document type, but the number is always InvPrefix
            ' followed by InvNo. For example, prefix "INV" and number 1042 print "INV1042".
            If CmbBoxDocText.Text = "Sales Order" Then
                X = Split(PInvNo, ",")(0)
                Y = Split(PInvNo, ",")(1)
                e.Graphics.DrawString("SO No: " & Settings.InvPrefix & InvNo, New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, X, Y)
                X = Split(PInvDate, ",")(0)
                Y = Split(PInvDate, ",")(1)
                e.Graphics.DrawString("SO Date: " & InvDate, New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, X, Y)
            ElseIf CmbBoxDocText.Text = "Pro Forma" Then
                X = Split(PInvNo, ",")(0)
                Y = Split(PInvNo, ",")(1)
                e.Graphics.DrawString("PF No: " & Settings.InvPrefix & InvNo, New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, X, Y)
                X = Split(PInvDate, ",")(0)
                Y = Split(PInvDate, ",")(1)
                e.Graphics.DrawString("PF Date: " & InvDate, New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, X, Y)
            Else
                X = Split(PInvNo, ",")(0)
                Y = Split(PInvNo, ",")(1)
                e.Graphics.DrawString("Inv No: " & Settings.InvPrefix & InvNo, New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, X, Y)
                X = Split(PInvDate, ",")(0)
                Y = Split(PInvDate, ",")(1)
                e.Graphics.DrawString("Inv Date: " & InvDate, New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, X, Y)
            End If

            ' The credit limit label is compared with zero formatted as currency in the current
            ' culture. Any other text shows a due date of InvDate plus CreditDays, e.g. 1 March
            ' plus 30 gives 31 March.
            If Not InvoiceForm.LblCredLim.Text = String.Format("{0:c}", 0.0) Then
                X = Split(DateDue, ",")(0)
                Y = Split(DateDue, ",")(1)
                e.Graphics.DrawString("Date Due: " & InvDate.AddDays(Settings.CreditDays), New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, X, Y)
            End If

            X = Split(AccNo, ",")(0)
            Y = Split(AccNo, ",")(1)
            e.Graphics.DrawString("Acc No: " & CustAccNo, New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, X, Y)

            ' Customer Details
            Line = Nothing
            I = Nothing
            ' The checkbox chooses between the delivery fields and the billing fields. Both
            ' branches lay out the same way and both print CustCountry.
            If ChkBoxUseDelAddress.Checked = True Then
                X = Split(PCustCompName, ",")(0)
                Y = Split(PCustCompName, ",")(1)
                ' When the contact name is empty, the company name drops 20 into the contact's
                ' slot, so the block has no gap.
                If CustDelName = Nothing Then
                    e.Graphics.DrawString(CustDelCompName, New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, X, Y + 20)
                Else
                    e.Graphics.DrawString(CustDelCompName, New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, X, Y)
                End If
                X = Split(CustContName, ",")(0)
                Y = Split(CustContName, ",")(1)
                e.Graphics.DrawString(CustDelName, New Drawing.Font("Arial", 12, Drawing.FontStyle.Regular), Drawing.Brushes.Black, X, Y)
                X = Split(PCustAddress, ",")(0)
                Y = Split(PCustAddress, ",")(1)
                e.Graphics.DrawString(CustDelAddress, New Drawing.Font("Arial", 12, Drawing.FontStyle.Regular), Drawing.Brushes.Black, X, Y)

                ' Count the address lines
                Line = Nothing
                I = Nothing
                ' The loop counts the address lines to place the postcode and country just below
                ' them, 19 apart. For example, 3 lines put the postcode at Y + 57 and the country
                ' at Y + 76.
                For Each Line In CustDelAddressLines
                    I = I + 1
                Next
                e.Graphics.DrawString(CustDelPostCode, New Drawing.Font("Arial", 12, Drawing.FontStyle.Regular), Drawing.Brushes.Black, X, Y + (I * 19))
                e.Graphics.DrawString(CustCountry, New Drawing.Font("Arial", 12, Drawing.FontStyle.Regular), Drawing.Brushes.Black, X, Y + ((I + 1) * 19))
            Else
                X = Split(PCustCompName, ",")(0)
                Y = Split(PCustCompName, ",")(1)
                If CustName = Nothing Then
                    e.Graphics.DrawString(CustCompName, New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, X, Y + 20)
                Else
                    e.Graphics.DrawString(CustCompName, New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, X, Y)
                End If
                X = Split(CustContName, ",")(0)
                Y = Split(CustContName, ",")(1)
                e.Graphics.DrawString(CustName, New Drawing.Font("Arial", 12, Drawing.FontStyle.Regular), Drawing.Brushes.Black, X, Y)
                X = Split(PCustAddress, ",")(0)
                Y = Split(PCustAddress, ",")(1)
                e.Graphics.DrawString(CustAddress, New Drawing.Font("Arial", 12, Drawing.FontStyle.Regular), Drawing.Brushes.Black, X, Y)

                ' Count the address lines
                Line = Nothing
                I = Nothing
                ' This branch counts the billing address lines the same way as the delivery
                ' branch.
                For Each Line In CustAddressLines
                    I = I + 1
                Next
                e.Graphics.DrawString(CustPostCode, New Drawing.Font("Arial", 12, Drawing.FontStyle.Regular), Drawing.Brushes.Black, X, Y + (I * 19))
                e.Graphics.DrawString(CustCountry, New Drawing.Font("Arial", 12, Drawing.FontStyle.Regular), Drawing.Brushes.Black, X, Y + ((I + 1) * 19))
            End If

            ' On the first page the grid starts at y 340, below the header blocks. It ends at 980,
            ' where the totals area begins.
            e.Graphics.DrawString("Item Code", New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, 53, 345)
            e.Graphics.DrawString("Description", New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, 156, 345)
            e.Graphics.DrawString("Qty", New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, 572, 345)
            e.Graphics.DrawString("Unit", New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, 640, 345)
            e.Graphics.DrawString("Net", New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold), Drawing.Brushes.Black, 722, 345)

            ' The box is 640 tall, so it spans y 340 to 980. The heading rule is at 369.
            e.Graphics.DrawRectangle(Drawing.Pens.Black, 50, 340, 728, 640)
            e.Graphics.DrawLine(Drawing.Pens.Black, 50, 369, 778, 369)
            e.Graphics.DrawLine(Drawing.Pens.Black, 154, 340, 154, 980)
            e.Graphics.DrawLine(Drawing.Pens.Black, 560, 340, 560, 980)
            e.Graphics.DrawLine(Drawing.Pens.Black, 617, 340, 617, 980)
            e.Graphics.DrawLine(Drawing.Pens.Black, 698, 340, 698, 980)

            ' Invoice Total
            On Error GoTo 0
            ' The single tbInvoice row for the current document supplies the totals. With
            ' CloseConnection, closing the reader also closes this connection.
            Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            Settings.Sql = "SELECT [Sell], [Inc Sell], [Discount Amount], [Tax Total 1], [Tax Total 2], [Tax Total 3], [Discount Percent], [Invoice Text] FROM [tbInvoice] WHERE [Id]=?"
            Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Cmd.Parameters.AddWithValue("@Id", FrmInvoice.InvIdNo)
            Settings.Con.Open()
            ' The zero defaults make sure these values exist even if no row matches, since the VAT
            ' totals are used again after the loop.
            DiscTotal = 0
            VatTotal1 = 0
            VatTotal2 = 0
            VatTotal3 = 0
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            Do While Settings.Reader.Read
                ' The fields are read as strings. Double.Parse and the late-bound subtraction
                ' below turn them back into numbers.
                NetTotal = Settings.Reader("Sell").ToString
                DiscTotal = Settings.Reader("Discount Amount").ToString
                IncTotal = Settings.Reader("Inc Sell").ToString
                TempTotal = NetTotal
                ' The tax totals are stored already formatted as currency. Formatting a string
                ' again with {0:c} in the tax lines leaves it unchanged.
                VatTotal1 = String.Format("{0:c}", Settings.Reader("Tax Total 1")).ToString
                VatTotal2 = String.Format("{0:c}", Settings.Reader("Tax Total 2")).ToString
                VatTotal3 = String.Format("{0:c}", Settings.Reader("Tax Total 3")).ToString
                InvTextTotal = Settings.Reader("Invoice Text").ToString

                ' An empty field gives "" from ToString, and "" equals Nothing, so a missing
                ' discount becomes 0.0 and its line is not printed.
                If DiscTotal = Nothing Then DiscTotal = 0.0

                If Not DiscTotal = 0.0 Then
                    ' The label shows the stored percent, and the amount is drawn in red,
                    ' right-aligned on the frame edge at 778.
                    e.Graphics.DrawString("Disc " & Settings.Reader("Discount Percent") & "%:", New Drawing.Font("Arial", 10, Drawing.FontStyle.Bold), Drawing.Brushes.Black, 625, 980)
                    e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(DiscTotal)), New Drawing.Font("Arial", 10, Drawing.FontStyle.Bold), Drawing.Brushes.Red, 778, 980, Settings.AlignText)
                End If


                e.Graphics.DrawString("Net Total:", New Drawing.Font("Arial", 10, Drawing.FontStyle.Bold), Drawing.Brushes.Black, 625, 1000)
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(NetTotal)), New Drawing.Font("Arial", 10, Drawing.FontStyle.Bold), Drawing.Brushes.Black, 778, 1000, Settings.AlignText)

                ' The Canadian layout uses a plain "TAX:" label here because its band names appear
                ' in the detail lines further down.
                If Settings.Country = "Canadian ($)" Then
                    e.Graphics.DrawString("TAX:", New Drawing.Font("Arial", 10, Drawing.FontStyle.Bold), Drawing.Brushes.Black, 625, 1020)
                Else
                    e.Graphics.DrawString(Settings.TaxBand1Name & ":", New Drawing.Font("Arial", 10, Drawing.FontStyle.Bold), Drawing.Brushes.Black, 625, 1020)
                End If

                e.Graphics.DrawString("Total:", New Drawing.Font("Arial", 10, Drawing.FontStyle.Bold), Drawing.Brushes.Black, 625, 1040)
                ' The tax figure reduces to IncTotal minus NetTotal. For example, Inc 120, Net 100
                ' and Disc 10 give 120 - 90 - 10 = 20.
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(IncTotal - (NetTotal - DiscTotal) - DiscTotal)), New Drawing.Font("Arial", 10, Drawing.FontStyle.Bold), Drawing.Brushes.Black, 778, 1020, Settings.AlignText)
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(IncTotal)), New Drawing.Font("Arial", 10, Drawing.FontStyle.Bold), Drawing.Brushes.Black, 778, 1040, Settings.AlignText)

                ' The totals sit in an 80 by 80 box in the last column. The double rule at 1038
                ' and 1039 sets off the Total line.
                e.Graphics.DrawRectangle(Drawing.Pens.Black, 698, 980, 80, 80)
                e.Graphics.DrawLine(Drawing.Pens.Black, 698, 1038, 778, 1038)
                e.Graphics.DrawLine(Drawing.Pens.Black, 698, 1039, 778, 1039)
                ' The free text from the invoice row goes at the bottom left of the totals area in
                ' 8 point.
                e.Graphics.DrawString(InvTextTotal, New Drawing.Font("Arial", 8, Drawing.FontStyle.Regular), Drawing.Brushes.Black, 50, 982)
            Loop
            Settings.Con.Close()

            ' The US and Canadian tax breakdowns go at x 350. A rate of "0" hides its line. When
            ' the second rate is "0", the first line moves down from 1000 to 1020, so it sits next
            ' to the remaining lines.
            If Settings.Country = "United States ($)" Then
                Dim TaxLoc As Integer = 1000
                If CustTax2 = "0" Then TaxLoc = 1020
                If Not CustTax1 = "0" Then e.Graphics.DrawString(Settings.USState & " TAX at " & CustTax1 & "% = " & String.Format("{0:c}", VatTotal1), New Drawing.Font("Arial", 10, Drawing.FontStyle.Bold), Drawing.Brushes.Blue, 350, TaxLoc)
                If Not CustTax2 = "0" Then e.Graphics.DrawString("County TAX at " & CustTax2 & "% = " & String.Format("{0:c}", VatTotal2), New Drawing.Font("Arial", 10, Drawing.FontStyle.Bold), Drawing.Brushes.Blue, 350, 1020)
                If Not CustTax3 = "0" Then e.Graphics.DrawString("City TAX at " & CustTax3 & "% = " & String.Format("{0:c}", VatTotal3), New Drawing.Font("Arial", 10, Drawing.FontStyle.Bold), Drawing.Brushes.Blue, 350, 1040)
            End If

            ' Same layout as the US block, but labelled with the configured tax band names instead
            ' of state, county and city.
            If Settings.Country = "Canadian ($)" Then
                Dim TaxLoc As Integer = 1000
                If CustTax2 = "0" Then TaxLoc = 1020
                If Not CustTax1 = "0" Then e.Graphics.DrawString(Settings.TaxBand1Name & " TAX at " & CustTax1 & "% = " & String.Format("{0:c}", VatTotal1), New Drawing.Font("Arial", 10, Drawing.FontStyle.Bold), Drawing.Brushes.Blue, 350, TaxLoc)
                If Not CustTax2 = "0" Then e.Graphics.DrawString(Settings.TaxBand2Name & " TAX at " & CustTax2 & "% = " & String.Format("{0:c}", VatTotal2), New Drawing.Font("Arial", 10, Drawing.FontStyle.Bold), Drawing.Brushes.Blue, 350, 1020)
                If Not CustTax3 = "0" Then e.Graphics.DrawString(Settings.TaxBand3Name & " TAX at " & CustTax3 & "% = " & String.Format("{0:c}", VatTotal3), New Drawing.Font("Arial", 10, Drawing.FontStyle.Bold), Drawing.Brushes.Blue, 350, 1040)
            End If

            ' Three adjacent one-pixel lines make a thick rule at the foot of the frame.
            e.Graphics.DrawLine(Drawing.Pens.Black, 50, 1064, 778, 1064)
            e.Graphics.DrawLine(Drawing.Pens.Black, 50, 1065, 778, 1065)
            e.Graphics.DrawLine(Drawing.Pens.Black, 50, 1066, 778, 1066)

            ' Bottom email and website
            If Not Settings.Country = "United States ($)" Then
                ' Centering at x 400 places the footer in the middle of the frame. AlignText is
                ' replaced afterwards because the item rows need the right-to-left format for
                ' right alignment.
                Settings.AlignText.Alignment = StringAlignment.Center
                If Not Settings.UrCompanyEmail = Nothing Then e.Graphics.DrawString("Email us via " & Settings.UrCompanyEmail, New Drawing.Font("Arial", 10, Drawing.FontStyle.Regular), Drawing.Brushes.Black, 400, 1068, Settings.AlignText)
                If Not Settings.UrCompanyURL = Nothing Then e.Graphics.DrawString("Visit us at " & Settings.UrCompanyURL, New Drawing.Font("Arial", 10, Drawing.FontStyle.Regular), Drawing.Brushes.Black, 400, 1083, Settings.AlignText)
                Settings.AlignText = New Drawing.StringFormat(Drawing.StringFormatFlags.DirectionRightToLeft)
            End If

            ' This reader is left open in Settings.Reader while pages are emitted. The row loop
            ' below and later PrintPage calls keep reading from it.
            Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            Settings.Sql = "SELECT " & _
                "[VAT Percent], " & _
                "[Stock Code], " & _
                "[Description], " & _
                "[Quantity], " & _
                "[Sell] " & _
                "FROM [tbInvoicePart] " & _
                "WHERE [DocumentId]=? " & _
                "ORDER BY [Id] ASC"
            Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Cmd.Parameters.AddWithValue("@DocumentId", FrmInvoice.InvIdNo)
            Settings.Con.Open()
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            ' Clearing the flag makes the first pass of the loop call Read, instead of printing a
            ' row that was never fetched.
            ItemRowPending = False
        End If

        ' OrElse skips the Read when a row is already pending, so the row fetched at the end of
        ' the previous page is not skipped.
        While ItemRowPending OrElse Settings.Reader.Read
            ItemRowPending = False
            ' The code and description are cut to 10 and 60 characters so they fit their columns.
            ItemCode = Strings.Left(Settings.Reader("Stock Code"), 10).ToString
            Description = Strings.Left(Settings.Reader("Description"), 60).ToString
            ItemQty = Settings.Reader("Quantity").ToString
            ItemPrice = String.Format("{0:c}", Settings.Reader("Sell")).ToString
            ' ItemPrice is already a currency-formatted string here, rounded to whole pence, so the
            ' product uses the stored price.
            SubtotalPrice = String.Format("{0:c}", ItemQty * Settings.Reader("Sell")).ToString
            ' A "BLANK" stock code marks a text-only row: only its description prints, with empty
            ' code, quantity, price and subtotal.
            If ItemCode = "BLANK" Then
                ItemCode = Nothing
                ItemQty = Nothing
                ItemPrice = Nothing
                SubtotalPrice = Nothing
            End If

            ' Using disposes the font after each row.
            Using RowFont As New Drawing.Font("Arial", 10, Drawing.FontStyle.Regular)
                e.Graphics.DrawString(ItemCode, RowFont, Drawing.Brushes.Black, 53, RowLocation)
                e.Graphics.DrawString(Description, RowFont, Drawing.Brushes.Black, 156, RowLocation)
                ' Quantity, unit price and subtotal are right-aligned on the column borders 617,
                ' 698 and 778.
                e.Graphics.DrawString(ItemQty, RowFont, Drawing.Brushes.Black, 617, RowLocation, Settings.AlignText)
                e.Graphics.DrawString(ItemPrice, RowFont, Drawing.Brushes.Black, 698, RowLocation, Settings.AlignText)
                e.Graphics.DrawString(SubtotalPrice, RowFont, Drawing.Brushes.Black, 778, RowLocation, Settings.AlignText)
            End Using

            ' Each row advances 16, and Row counts the rows placed on this page.
            RowLocation = RowLocation + 16
            Row = Row + 1
            ' AndAlso calls Read only once the page is full. A successful Read means at least one
            ' more row exists.
            If Row >= MaxRows AndAlso Settings.Reader.Read Then
                ' The page ends only when a row is left. That row, already read, is printed first
                ' on the next page, so a list that just fills the page adds no empty one.
                ItemRowPending = True
                ' ReloadPage False makes the next call draw the continuation grid. Row is reset
                ' for that page. The reader and connection stay open.
                e.HasMorePages = True
                Row = 0
                ReloadPage = False
                Exit Sub
            End If
        End While

        ' This runs only after the reader is exhausted, so the connection is closed and the page
        ' state is reset once all rows have printed.
        Settings.Con.Close()
        ResetPage()
    End Sub

#End Region

End Class

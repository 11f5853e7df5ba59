' Draws the standard invoice layout for the PrnStdInv print document, one page per PrintPage call.
' The first call draws the logo, document title, company and customer details, the totals read
' from tbInvoice and the column header. It then opens a reader over the tbInvoicePart rows and
' prints them. Later calls, marked by ReloadPage being False, draw only a short header and jump to
' Point1 to keep reading from the same open reader. Settings.Reader, Settings.Con, Row,
' RowLocation, MaxRows and ItemRowPending carry state from one call to the next. Each position
' setting, such as Logo or PInvNo, holds an "x,y" pair split on the comma.
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class FrmPrintInv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ReloadPage must be anything but False on the first call. Only the continuation path sets
    ''' RowLocation and MaxRows here, so the first page uses whatever values they hold on entry.
    ''' </summary>
    Private Sub PrnStdInv_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnStdInv.PrintPage

        ' A fresh right-to-left format is made on each page. With it, the x given to DrawString is
        ' the right edge of the text, so the Qty, Unit, Net and total columns line up on their
        ' right sides.
        Settings.AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
        'PF continuation page, built in to save space

        If ReloadPage = False Then

            ' Continuation rows start just below the header rule at 44. With 63 rows of 16 units,
            ' the last row sits at 48 + 62 × 16 = 1040, above the footer rules at 1064.
            RowLocation = 48
            MaxRows = 63
            'Header Row
            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 23)
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 156, 23)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 572, 23)
            e.Graphics.DrawString("Unit", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 640, 23)
            e.Graphics.DrawString("Net", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 722, 23)
            e.Graphics.DrawLine(Pens.Black, 50, 44, 778, 44)

            ' This jumps past the logo, the totals and both queries. It relies on the reader and
            ' connection left open by the previous page, and on ItemRowPending, so the first page
            ' must have run before this path.
            GoTo Point1

        End If

        ' The logo is loaded before it is drawn, so DrawImage below uses the current
        ' Settings.UrCompanyLogo.
        Call Settings.Load_CompanyLogo()

        ' If Logo has no comma or no image is loaded, the error is passed over, and the page
        ' prints without a logo.
        On Error Resume Next

        X = Split(Logo, ",")(0)
        Y = Split(Logo, ",")(1)
        e.Graphics.DrawImage(Settings.UrCompanyLogo, X, Y, Settings.UrCompanyLogoWidth, Settings.UrCompanyLogoHeight)

        On Error GoTo 0

        ' Resume Next stays in force until the On Error GoTo 0 after the PO block. Failures
        ' after that point are not passed over.
        On Error Resume Next

        X = Split(InvText, ",")(0)
        Y = Split(InvText, ",")(1)

        ' A total that starts with a minus sign prints "Refund" whatever document type is chosen.
        If Strings.Left(Total, 1) = "-" Then

            e.Graphics.DrawString("Refund", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X, Y)

        Else

            ' A title is drawn only when the combo text matches one of these values exactly; any
            ' other text leaves the title area empty.
            If CmbBoxDocText.Text = "Invoice" Then

                ' Only these two country settings get the "Tax Invoice" wording; every other
                ' country gets plain "Invoice".
                If Settings.Country = "Australian ($)" Or Settings.Country = "New Zealand ($)" Then
                    'Top Right Text
                    e.Graphics.DrawString("Tax Invoice", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X, Y)
                Else
                    e.Graphics.DrawString("Invoice", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X, Y)
                End If

            End If

            If CmbBoxDocText.Text = "Pro Forma" Then
                ' Each title is moved left of the InvText x by its own amount (10, 14 or 22
                ' units).
                e.Graphics.DrawString("Pro Forma", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X - 10, Y)
            End If

            If CmbBoxDocText.Text = "Cash Sale" Then
                e.Graphics.DrawString("Cash Sale", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X - 10, Y)
            End If

            If CmbBoxDocText.Text = "Reminder" Then
                e.Graphics.DrawString("Reminder", New Font("Arial", 24, FontStyle.Underline), Brushes.Red, X - 14, Y)
            End If

            If CmbBoxDocText.Text = "Credit Note" Then
                e.Graphics.DrawString("Credit Note", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X - 22, Y)
            End If

            If CmbBoxDocText.Text = "Sales Order" Then
                e.Graphics.DrawString("Sales Order", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X - 22, Y)
            End If

        End If

        'Our Company Name - Invoice Column Header Top Right
        X = Split(UrCompName, ",")(0)
        Y = Split(UrCompName, ",")(1)
        e.Graphics.DrawString(Settings.UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)

        'Our company Address
        X = Split(UrAddress, ",")(0)
        Y = Split(UrAddress, ",")(1)
        e.Graphics.DrawString(Settings.UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
        e.Graphics.DrawString(Settings.UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 20)
        e.Graphics.DrawString(Settings.UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 40)
        e.Graphics.DrawString(Settings.UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 60)
        If Settings.UrCompanyAddress4 = Nothing Then
            e.Graphics.DrawString(Settings.UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 60)
        Else
            e.Graphics.DrawString(Settings.UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 80)
        End If

        'Our company Telephone Number
        X = Split(Telephone, ",")(0)
        Y = Split(Telephone, ",")(1)
        e.Graphics.DrawString("Tel:  " & Settings.UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)

        'COMPANY FAX
        If Not Settings.UrCompanyFax = Nothing Then
            X = Split(Fax, ",")(0)
            Y = Split(Fax, ",")(1)
            e.Graphics.DrawString("Fax: " & Settings.UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
        End If

        'COMPANY NUMBER
        If Not Settings.UrCompanyNumber = Nothing Then
            X = Split(Company, ",")(0)
            Y = Split(Company, ",")(1)
            e.Graphics.DrawString(Settings.RegName & Settings.UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
        End If

        'COMPANY VAT NO
        If Not Settings.UrCompanyVATNumber = Nothing Then
            X = Split(Vat, ",")(0)
            Y = Split(Vat, ",")(1)
            e.Graphics.DrawString("VAT No: " & Settings.UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
        End If

        'Your Ref No
        If Not CustPONo = Nothing Then
            On Error Resume Next
            X = Split(PCustPONo, ",")(0)
            Y = Split(PCustPONo, ",")(1)
            ' The PO field holds up to two CrLf-separated lines: the PO number, then the customer
            ' reference 20 units lower. With no second line, index 1 raises an error, which Resume
            ' Next passes over.
            If Split(CustPONo, vbCrLf)(0) <> Nothing Then e.Graphics.DrawString("Cust PO No: " & Split(CustPONo, vbCrLf)(0), New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            If Split(CustPONo, vbCrLf)(1) <> Nothing Then e.Graphics.DrawString("Cust Ref No: " & Split(CustPONo, vbCrLf)(1), New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 20)
            On Error GoTo 0
        End If
        ' From here on, a position string without a comma stops the print with an error instead of
        ' being skipped.
        On Error GoTo 0

        'INVOICE No
        If CmbBoxDocText.Text = "Sales Order" Then
            X = Split(PInvNo, ",")(0)
            Y = Split(PInvNo, ",")(1)
            e.Graphics.DrawString("SO No: " & Settings.InvPrefix & InvNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            X = Split(PInvDate, ",")(0)
            Y = Split(PInvDate, ",")(1)
            e.Graphics.DrawString("SO Date: " & InvDate, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
        ElseIf CmbBoxDocText.Text = "Pro Forma" Then
            X = Split(PInvNo, ",")(0)
            Y = Split(PInvNo, ",")(1)
            e.Graphics.DrawString("PF No: " & Settings.InvPrefix & InvNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            X = Split(PInvDate, ",")(0)
            Y = Split(PInvDate, ",")(1)
            e.Graphics.DrawString("PF Date: " & InvDate, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
        Else
            X = Split(PInvNo, ",")(0)
            Y = Split(PInvNo, ",")(1)
            e.Graphics.DrawString("Inv No: " & Settings.InvPrefix & InvNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            X = Split(PInvDate, ",")(0)
            Y = Split(PInvDate, ",")(1)
            e.Graphics.DrawString("Inv Date: " & InvDate, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
        End If

        'ONLY SHOW IF CUTOMER HAS CREDIT
        If Not InvoiceForm.LblCredLim.Text = String.Format("{0:c}", 0.0) Then
            'Terms
            X = Split(DateDue, ",")(0)
            Y = Split(DateDue, ",")(1)
            e.Graphics.DrawString("Date Due: " & InvDate.AddDays(Settings.CreditDays), New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
        End If

        'Customer Account No
        X = Split(AccNo, ",")(0)
        Y = Split(AccNo, ",")(1)
        e.Graphics.DrawString("Acc No: " & CustAccNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)

        'Customer Number, Company & Address
        Dim AddrLine As Object = Nothing
        Dim I As Object = Nothing

        ' Which address block prints depends on the checkbox. Both blocks use the same position
        ' settings and the same CustCountry.
        If ChkBoxUseDelAddress.Checked = True Then
            '''''' DELIVERY ADDRESS'''''''

            'Customer Company
            X = Split(PCustCompName, ",")(0)
            Y = Split(PCustCompName, ",")(1)
            ' When there is no contact name, the company name drops 20 units, down toward the
            ' empty contact line.
            If CustDelName = Nothing Then
                e.Graphics.DrawString(CustDelCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y + 20)
            Else
                e.Graphics.DrawString(CustDelCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            End If

            X = Split(CustContName, ",")(0)
            Y = Split(CustContName, ",")(1)
            e.Graphics.DrawString(CustDelName, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)

            'Customer ADDRESS
            X = Split(PCustAddress, ",")(0)
            Y = Split(PCustAddress, ",")(1)
            e.Graphics.DrawString(CustDelAddress, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)

            'Customer Post Code & Country
            AddrLine = Nothing
            I = Nothing
            ' This counts the address lines so that the postcode goes straight under them, 19
            ' units per line. For example, three lines put the postcode at Y + 57 and the country
            ' at Y + 76.
            For Each AddrLine In CustDelAddressLines
                I += 1
            Next
            e.Graphics.DrawString(CustDelPostCode, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + (I * 19))
            e.Graphics.DrawString(CustCountry, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + ((I + 1) * 19))

        Else
            '''''' CUSTOMER ADDRESS''''''
            X = Split(PCustCompName, ",")(0)
            Y = Split(PCustCompName, ",")(1)
            If CustName = Nothing Then
                e.Graphics.DrawString(CustCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y + 20)
            Else
                e.Graphics.DrawString(CustCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            End If

            X = Split(CustContName, ",")(0)
            Y = Split(CustContName, ",")(1)
            e.Graphics.DrawString(CustName, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)

            'Customer ADDRESS
            X = Split(PCustAddress, ",")(0)
            Y = Split(PCustAddress, ",")(1)
            e.Graphics.DrawString(CustAddress, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)

            'Customer Post Code & Country
            AddrLine = Nothing
            I = Nothing
            For Each AddrLine In CustAddressLines
                I += 1
            Next
            e.Graphics.DrawString(CustPostCode, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + (I * 19))
            e.Graphics.DrawString(CustCountry, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + ((I + 1) * 19))

        End If

        'Header Row
        e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 345)
        e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 156, 345)
        e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 572, 345)
        e.Graphics.DrawString("Unit", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 640, 345)
        e.Graphics.DrawString("Net", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 722, 345)
        e.Graphics.DrawLine(Pens.Black, 50, 369, 778, 369)

        ' The totals come from the tbInvoice row whose Id is FrmInvoice.InvIdNo. OleDb binds the
        ' "?" placeholder by position, not by name.
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Sql = "SELECT [Sell], [Inc Sell], [Discount Amount], [Tax Total 1], [Tax Total 2], [Tax Total 3], [Discount Percent], [Invoice Text] FROM [tbInvoice] WHERE [Id]=?"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("?", FrmInvoice.InvIdNo)
        Settings.Con.Open()

        Dim TaxTotal1, TaxTotal2, TaxTotal3, Discount, IncSell, InvoiceText, NetTotal As Object
        ' These start at zero, so the US and Canadian tax lines below still have values if no
        ' tbInvoice row is found.
        Discount = 0
        TaxTotal1 = 0
        TaxTotal2 = 0
        TaxTotal3 = 0

        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        Do While Settings.Reader.Read()
            'Label
            NetTotal = Settings.Reader.Item("Sell").ToString
            Discount = Settings.Reader.Item("Discount Amount").ToString
            IncSell = Settings.Reader.Item("Inc Sell").ToString
            ' Tax totals are stored as currency-formatted strings. Formatting them again with
            ' {0:c} later leaves them unchanged, because format codes do not apply to strings.
            TaxTotal1 = String.Format("{0:c}", Settings.Reader.Item("Tax Total 1")).ToString
            TaxTotal2 = String.Format("{0:c}", Settings.Reader.Item("Tax Total 2")).ToString
            TaxTotal3 = String.Format("{0:c}", Settings.Reader.Item("Tax Total 3")).ToString
            InvoiceText = Settings.Reader.Item("Invoice Text").ToString

            TempTotal = NetTotal

            ' An empty discount is treated as zero, so no discount line is drawn.
            If Discount = Nothing Then Discount = 0.0

            If Not Discount = 0.0 Then

                ' The discount line sits at 980, just above Net Total, and its amount is shown in
                ' red.
                e.Graphics.DrawString("Disc " & Settings.Reader.Item("Discount Percent") & "%:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 980)
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(Discount)), New Font("Arial", 10, FontStyle.Bold), Brushes.Red, 778, 980, Settings.AlignText)

            End If

            e.Graphics.DrawString("Net Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1000)
            e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(NetTotal)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 1000, Settings.AlignText)

            If Settings.Country = "Canadian ($)" Then
                e.Graphics.DrawString("TAX:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1020)
            Else
                e.Graphics.DrawString(Settings.TaxBand1Name & ":", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1020)
            End If

            e.Graphics.DrawString("Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1040)
            ' This is the tax amount, drawn on the tax row at 1020. It works out to IncSell minus
            ' NetTotal; for example, IncSell 120, NetTotal 100 and Discount 10 give 120 − 90 − 10
            ' = 20. The strings are converted to numbers through late binding.
            e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(((IncSell - (NetTotal - Discount)) - Discount))), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 1020, Settings.AlignText)
            e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(IncSell)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 1040, Settings.AlignText)

            ' The invoice free text prints at the left of the totals block, starting at the same
            ' height as the discount line.
            e.Graphics.DrawString(InvoiceText, New Font("Arial", 8, FontStyle.Regular), Brushes.Black, 50, 982)

        Loop

        Settings.Con.Close()

        ' For US invoices, each band with a non-"0" rate gets its own line at x = 350, labelled
        ' state, county and city.
        If Settings.Country = "United States ($)" Then
            Dim TaxYPos As Integer = 1000
            ' When there is no county rate, the state line moves down into the county row at 1020,
            ' just above the city row.
            If CustTax2 = "0" Then TaxYPos = 1020
            If CustTax1 <> "0" Then e.Graphics.DrawString(Settings.USState & " TAX at " & CustTax1 & "% = " & String.Format("{0:c}", TaxTotal1), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, TaxYPos)
            If CustTax2 <> "0" Then e.Graphics.DrawString("County TAX at " & CustTax2 & "% = " & String.Format("{0:c}", TaxTotal2), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 1020)
            If CustTax3 <> "0" Then e.Graphics.DrawString("City TAX at " & CustTax3 & "% = " & String.Format("{0:c}", TaxTotal3), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 1040)
        End If

        If Settings.Country = "Canadian ($)" Then
            Dim TaxYPos As Integer = 1000
            If CustTax2 = "0" Then TaxYPos = 1020
            If CustTax1 <> "0" Then e.Graphics.DrawString(Settings.TaxBand1Name & " TAX at " & CustTax1 & "% = " & String.Format("{0:c}", TaxTotal1), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, TaxYPos)
            If CustTax2 <> "0" Then e.Graphics.DrawString(Settings.TaxBand2Name & " TAX at " & CustTax2 & "% = " & String.Format("{0:c}", TaxTotal2), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 1020)
            If CustTax3 <> "0" Then e.Graphics.DrawString(Settings.TaxBand3Name & " TAX at " & CustTax3 & "% = " & String.Format("{0:c}", TaxTotal3), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 1040)
        End If

        ' A double rule under the tax amount separates it from the grand total at 1040.
        e.Graphics.DrawLine(Pens.Black, 698, 1038, 778, 1038)
        e.Graphics.DrawLine(Pens.Black, 698, 1039, 778, 1039)

        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' Items are read in Id order, so the lines print in the order they were entered on the
        ' document.
        Settings.Sql = "SELECT [VAT Percent], [Stock Code], [Description], [Quantity], [Sell] FROM [tbInvoicePart] WHERE [DocumentId]=? ORDER BY [Id] ASC"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("?", FrmInvoice.InvIdNo)
        Settings.Con.Open()
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        ' This is cleared before the first read so that the loop below starts with a real Read
        ' call.
        ItemRowPending = False

        Dim StockCode, Desc, Qty, Sell, LineTotal As Object

        'PF continuation page, built in to save space
Point1:

        ' OrElse skips Read while a row is pending. The row read ahead at the previous page break
        ' is printed first instead of being skipped.
        Do While ItemRowPending OrElse Settings.Reader.Read()
            ItemRowPending = False

            ' Stock codes are cut to 10 characters and descriptions to 60, so they stay inside
            ' their columns.
            StockCode = Strings.Left(Settings.Reader.Item("Stock Code"), 10).ToString
            Desc = Strings.Left(Settings.Reader.Item("Description"), 60).ToString
            Qty = Settings.Reader.Item("Quantity").ToString
            Sell = String.Format("{0:c}", Settings.Reader.Item("Sell")).ToString
            ' The line total is quantity times unit price; for example, 3 × 2.50 gives 7.50,
            ' formatted as currency.
            LineTotal = String.Format("{0:c}", Qty * Settings.Reader.Item("Sell")).ToString

            ' A "BLANK" stock code marks a text-only row: only the description prints, and the
            ' number columns stay empty.
            If StockCode = "BLANK" Then
                StockCode = Nothing
                Qty = Nothing
                Sell = Nothing
                LineTotal = Nothing
            End If

            ' A single font is shared by the row's five strings and disposed after them.
            Using RowFont As New Font("Arial", 10, FontStyle.Regular)
                e.Graphics.DrawString(StockCode, RowFont, Brushes.Black, 53, RowLocation)
                e.Graphics.DrawString(Desc, RowFont, Brushes.Black, 156, RowLocation)
                e.Graphics.DrawString(Qty, RowFont, Brushes.Black, 617, RowLocation, Settings.AlignText)
                e.Graphics.DrawString(Sell, RowFont, Brushes.Black, 698, RowLocation, Settings.AlignText)
                e.Graphics.DrawString(LineTotal, RowFont, Brushes.Black, 778, RowLocation, Settings.AlignText)
            End Using

            ' Rows are 16 units apart on every page.
            RowLocation = RowLocation + 16

            Row = Row + 1
            ' Because of AndAlso, Read is called here only once the row limit is reached. If it
            ' returns False, the loop's own Read returns False too, and the last page closes
            ' normally.
            If Row >= MaxRows AndAlso Settings.Reader.Read() Then
                ' The page ends only when a row is left. That row, already read, is printed first
                ' on the next page, so a list that just fills the page adds no empty one.
                ItemRowPending = True
                ' On a full page, the closing rule under the rows is drawn 10 units below the next
                ' row position.
                e.Graphics.DrawLine(Pens.Black, 50, RowLocation + 10, 778, RowLocation + 10)
                e.HasMorePages = True
                Row = 0
                ' A False value sends the next PrintPage call down the continuation path.
                ReloadPage = False
                e.Graphics.DrawLine(Pens.Black, 50, 1064, 778, 1064)
                e.Graphics.DrawLine(Pens.Black, 50, 1065, 778, 1065)
                e.Graphics.DrawLine(Pens.Black, 50, 1066, 778, 1066)

                ' The shared format is switched to centred for the footer and then replaced.
                ' Without the replacement, the right-aligned columns on later pages would print
                ' centred.
                If Settings.Country <> "United States ($)" Then '2.0.7.5 CHANGES
                    Settings.AlignText.Alignment = StringAlignment.Center
                    If Not Settings.UrCompanyEmail = Nothing Then e.Graphics.DrawString("Email us via " & Settings.UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1068, Settings.AlignText)
                    If Not Settings.UrCompanyURL = Nothing Then e.Graphics.DrawString("Visit us at " & Settings.UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1083, Settings.AlignText)
                    Settings.AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
                End If

                ' Leaving here keeps Settings.Reader and its connection open for the next page.
                ' Only the normal end of the loop closes them.
                Exit Sub
            End If

        Loop

        ' The connection is closed once every item row has been read.
        Settings.Con.Close()

        ' The closing rule sits 4 units below the next row position, just under the last item.
        e.Graphics.DrawLine(Pens.Black, 50, RowLocation + 4, 778, RowLocation + 4)
        e.Graphics.DrawLine(Pens.Black, 50, 1064, 778, 1064)
        e.Graphics.DrawLine(Pens.Black, 50, 1065, 778, 1065)
        e.Graphics.DrawLine(Pens.Black, 50, 1066, 778, 1066)

        If Settings.Country <> "United States ($)" Then '2.0.7.5 CHANGES
            Settings.AlignText.Alignment = StringAlignment.Center
            If Not Settings.UrCompanyEmail = Nothing Then e.Graphics.DrawString("Email us via " & Settings.UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1068, Settings.AlignText)
            If Not Settings.UrCompanyURL = Nothing Then e.Graphics.DrawString("Visit us at " & Settings.UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1083, Settings.AlignText)
            Settings.AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
        End If


        ' ResetPage runs only after the last page has been drawn; a page that ends at a page break
        ' leaves by Exit Sub and never reaches it.
        Call ResetPage()

    End Sub

End Class

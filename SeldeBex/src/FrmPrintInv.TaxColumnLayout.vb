' Draws each page of the tax-column invoice layout for the PrnStdInvTAX print job, reading totals
' from tbInvoice and line items from tbInvoicePart in a Jet database over OleDb. When ReloadPage
' is True the first page is built in full: logo, title, company and customer blocks, column
' headings, totals and tax breakdown, and then a reader is opened on the item rows. When
' ReloadPage is False only the column headings are redrawn at the top, for a continuation page.
' Settings.Reader and its connection, RowLocation, Row, MaxRows, ReloadPage and ItemRowPending are
' shared form state that carry the place in the item list from one PrintPage call to the next.
' Pages go on while rows remain, and the last page closes the connection and calls ResetPage.
Imports System.Data.OleDb

Partial Public Class FrmPrintInv
    Inherits System.Windows.Forms.Form

    'ALL PRINTING NEW STANDARD INVOICE
    Private Sub PrnStdInvTAX_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnStdInvTAX.PrintPage
        ' Money columns are drawn with this right-to-left format so the given x becomes the right
        ' edge of the text, which lines figures up on their right side. The footer code later
        ' changes its alignment and then puts a fresh one back.
        Settings.AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
        Dim TTax1, TTax2, TTax3, TIncSell, TDiscText, TDiscPer, TTot As Object        'Total Tax Lines and Total Including Tax    
        Dim VATPer, StockCode, PartDesc, Qty, Sell, Tot As Object

        ' ReloadPage False is a continuation page, where item rows start at y 48 with room for up
        ' to 63 rows. The other branch builds the first page and does not set RowLocation or
        ' MaxRows, so that page uses whatever values they already hold.
        If ReloadPage = False Then
            'Page Headings
            RowLocation = 48
            MaxRows = 63

            'Print Headings for Invoice Part Table
            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 23)
            ' These heading x positions match the x positions used for the item cells further
            ' down.
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 156, 23)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 510, 23)
            e.Graphics.DrawString("Unit", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 572, 23)
            e.Graphics.DrawString(Settings.TaxBand1Name, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 645, 23)
            e.Graphics.DrawString("Net", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 722, 23)
            ' This rule sits under the headings, and the first item row is drawn just below it at
            ' RowLocation 48.
            e.Graphics.DrawLine(Pens.Black, 50, 44, 778, 44)

        Else
            ' The logo is loaded again on every first page before it is drawn at the position held
            ' in Logo.
            Settings.Load_CompanyLogo()
            ' Logo and the other position fields are "x,y" strings. Under On Error Resume Next, a
            ' value with no comma or number skips the failing step, and the item is then drawn at
            ' the X and Y left over from before.
            On Error Resume Next
            X = Split(Logo, ",")(0)
            Y = Split(Logo, ",")(1)

            e.Graphics.DrawImage(Settings.UrCompanyLogo, X, Y, Settings.UrCompanyLogoWidth, Settings.UrCompanyLogoHeight)
            On Error GoTo 0

            'Create Heading to say Invoice you can also change position using '++ Y Location is down the page - and X is across the page
            On Error Resume Next
            X = Split(InvText, ",")(0)
            Y = Split(InvText, ",")(1)
            ' A total whose text starts with a minus sign prints the title Refund, whatever
            ' document type is chosen in the combo box.
            If Strings.Left(Total, 1) = "-" Then
                e.Graphics.DrawString("Refund", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X, Y)
            Else
                If CmbBoxDocText.Text = "Invoice" Then
                    ' With the Australian or New Zealand country setting, a plain invoice is
                    ' titled Tax Invoice.
                    If (Settings.Country = "Australian ($)") Or (Settings.Country = "New Zealand ($)") Then e.Graphics.DrawString("Tax Invoice", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X, Y) Else e.Graphics.DrawString("Invoice", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X, Y)
                End If
                ' The longer titles are shifted left of the configured X by 10 to 22 units.
                If CmbBoxDocText.Text = "Pro Forma" Then e.Graphics.DrawString("Pro Forma", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X - 10, Y)
                If CmbBoxDocText.Text = "Cash Sale" Then e.Graphics.DrawString("Cash Sale", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X - 10, Y)
                If CmbBoxDocText.Text = "Reminder" Then e.Graphics.DrawString("Reminder", New Font("Arial", 24, FontStyle.Underline), Brushes.Red, X - 14, Y)
                If CmbBoxDocText.Text = "Credit Note" Then e.Graphics.DrawString("Credit Note", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X - 22, Y)
                If CmbBoxDocText.Text = "Sales Order" Then e.Graphics.DrawString("Sales Order", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X - 22, Y)
            End If

            'Print out the Users Company Details
            X = Split(UrCompName, ",")(0)
            Y = Split(UrCompName, ",")(1)
            ' The company name and address lines share one base position, and each address line
            ' sits 20 units below the one before.
            e.Graphics.DrawString(Settings.UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)

            X = Split(UrAddress, ",")(0)
            Y = Split(UrAddress, ",")(1)
            e.Graphics.DrawString(Settings.UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            e.Graphics.DrawString(Settings.UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 20)
            e.Graphics.DrawString(Settings.UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 40)
            e.Graphics.DrawString(Settings.UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 60)
            ' Comparing a String to Nothing with = is also true for an empty string. So a blank
            ' fourth address line lets the fifth line move up into its slot at Y+60; otherwise the
            ' fifth line goes at Y+80.
            If Settings.UrCompanyAddress4 = Nothing Then e.Graphics.DrawString(Settings.UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 60) Else e.Graphics.DrawString(Settings.UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 80)
            X = Split(Telephone, ",")(0)
            Y = Split(Telephone, ",")(1)
            e.Graphics.DrawString("Tel:  " & Settings.UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)

            ' The fax, company number and VAT number each print only when set, and each has its
            ' own configured position.
            If Not Settings.UrCompanyFax = Nothing Then
                X = Split(Fax, ",")(0)
                Y = Split(Fax, ",")(1)
                e.Graphics.DrawString("Fax: " & Settings.UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If

            If Not Settings.UrCompanyNumber = Nothing Then
                X = Split(Company, ",")(0)
                Y = Split(Company, ",")(1)
                e.Graphics.DrawString(Settings.RegName & Settings.UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If

            If Not Settings.UrCompanyVATNumber = Nothing Then
                X = Split(Vat, ",")(0)
                Y = Split(Vat, ",")(1)
                e.Graphics.DrawString("VAT No: " & Settings.UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If

            ' Error skipping ends here and is turned back on only around the purchase order lines.
            On Error GoTo 0
            If Not CustPONo = Nothing Then
                On Error Resume Next
                X = Split(PCustPONo, ",")(0)
                Y = Split(PCustPONo, ",")(1)
                ' CustPONo holds the PO number and the reference on separate lines. When there is
                ' no second line, the index 1 lookup fails and is skipped, so only the PO line
                ' prints.
                If Not Split(CustPONo, vbNewLine)(0) = Nothing Then e.Graphics.DrawString("Cust PO No: " & Split(CustPONo, vbNewLine)(0), New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
                If Not Split(CustPONo, vbNewLine)(1) = Nothing Then e.Graphics.DrawString("Cust Ref No: " & Split(CustPONo, vbNewLine)(1), New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 20)
                On Error GoTo 0
            End If

            ' The number and date labels follow the document type: SO for Sales Order, PF for Pro
            ' Forma and Inv for all others. All three use the same positions and the configured
            ' InvPrefix.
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

            ' The due date prints unless the invoice form's credit limit label shows zero
            ' formatted as currency. It is InvDate plus CreditDays, so 30 credit days puts it 30
            ' days after the invoice date.
            If Not InvoiceForm.LblCredLim.Text = (String.Format("{0:c}", 0.0)) Then
                X = Split(DateDue, ",")(0)
                Y = Split(DateDue, ",")(1)
                e.Graphics.DrawString("Date Due: " & InvDate.AddDays(Settings.CreditDays), New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            End If

            X = Split(AccNo, ",")(0)
            Y = Split(AccNo, ",")(1)
            e.Graphics.DrawString("Acc No: " & CustAccNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)

            ' i and lin are Objects, so the counting below is late bound.
            Dim i As Object
            i = Nothing
            Dim lin As Object
            lin = Nothing

            ' With the delivery address box ticked, the delivery name, address and postcode
            ' replace the billing ones. The country line uses CustCountry in both cases.
            If ChkBoxUseDelAddress.Checked = True Then
                X = Split(PCustCompName, ",")(0)
                Y = Split(PCustCompName, ",")(1)
                ' When the contact name is empty, the company name drops 20 units into the space
                ' the contact line would use.
                If CustDelName = Nothing Then
                    e.Graphics.DrawString(CustDelCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y + 20)
                Else
                    e.Graphics.DrawString(CustDelCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
                End If

                X = Split(CustContName, ",")(0)
                Y = Split(CustContName, ",")(1)
                e.Graphics.DrawString(CustDelName, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)

                X = Split(PCustAddress, ",")(0)
                Y = Split(PCustAddress, ",")(1)
                e.Graphics.DrawString(CustDelAddress, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)

                i = Nothing
                lin = Nothing

                ' This loop counts the address lines into i, which starts as Nothing; late-bound
                ' addition treats Nothing as zero, so three lines leave i at 3.
                For Each lin In CustDelAddressLines
                    i = i + 1
                Next

                ' The postcode and country follow the address at 19 units per line. With 3 lines,
                ' the postcode sits at Y+57 and the country at Y+76.
                e.Graphics.DrawString(CustDelPostCode, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + (i * 19))
                e.Graphics.DrawString(CustCountry, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + ((i + 1) * 19))
            Else
                X = Split(PCustCompName, ",")(0)
                Y = Split(PCustCompName, ",")(1)
                ' This is the same layout as the delivery branch, built from the billing name,
                ' address lines and postcode.
                If CustName = Nothing Then
                    e.Graphics.DrawString(CustCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y + 20)
                Else
                    e.Graphics.DrawString(CustCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
                End If

                X = Split(CustContName, ",")(0)
                Y = Split(CustContName, ",")(1)
                e.Graphics.DrawString(CustName, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)

                X = Split(PCustAddress, ",")(0)
                Y = Split(PCustAddress, ",")(1)
                e.Graphics.DrawString(CustAddress, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)


                i = Nothing
                lin = Nothing

                For Each lin In CustAddressLines
                    i = i + 1
                Next

                e.Graphics.DrawString(CustPostCode, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + (i * 19))
                e.Graphics.DrawString(CustCountry, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + ((i + 1) * 19))
            End If

            'Headers
            'Print Headings for Invoice Part Table
            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 345)
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 156, 345)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 510, 345)
            e.Graphics.DrawString("Unit", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 572, 345)
            e.Graphics.DrawString(Settings.TaxBand1Name, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 645, 345)
            e.Graphics.DrawString("Net", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 722, 345)
            e.Graphics.DrawLine(Pens.Black, 50, 369, 778, 369)

            'Print the Total Details
            'Get the Total Incuding Tax value
            Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            Settings.Sql = "SELECT [Sell], [Inc Sell], [Discount Amount], [Tax Total 1], [Tax Total 2], [Tax Total 3], [Discount Percent], [Invoice Text] FROM [tbInvoice] WHERE [Id]=" & FrmInvoice.InvIdNo & ""
            Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Con.Open()
            ' These defaults give the tax variables a value even if no row is found.
            TDiscText = 0
            TTax1 = 0
            TTax2 = 0
            TTax3 = 0
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            Do While Settings.Reader.Read()
                TTot = Settings.Reader("Sell").ToString
                TDiscText = Settings.Reader("Discount Amount").ToString
                TIncSell = Settings.Reader("Inc Sell").ToString
                ' The tax totals are turned into currency strings here, before the country tax
                ' lines use them.
                TTax1 = String.Format("{0:c}", Settings.Reader("Tax Total 1")).ToString
                TTax2 = String.Format("{0:c}", Settings.Reader("Tax Total 2")).ToString
                TTax3 = String.Format("{0:c}", Settings.Reader("Tax Total 3")).ToString
                ' Invoice Text is kept in TDiscPer and printed in small type at the bottom left.
                TDiscPer = Settings.Reader("Invoice Text").ToString

                TempTotal = TTot
                ' An empty discount counts as zero, so the discount line is skipped and the
                ' arithmetic below still works.
                If TDiscText = Nothing Then TDiscText = 0.0

                If Not TDiscText = 0.0 Then
                    ' The discount line shows only when the amount is nonzero. It labels the
                    ' stored percent and prints the amount in red, right-aligned at 778.
                    e.Graphics.DrawString("Disc " & Settings.Reader("Discount Percent") & "%:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 980)
                    e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(TDiscText)), New Font("Arial", 10, FontStyle.Bold), Brushes.Red, 778, 980, Settings.AlignText)
                End If

                e.Graphics.DrawString("Net Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1000)
                ' Net Total is the stored Sell figure, and the tax and grand total rows follow at
                ' 20-unit steps.
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(TTot)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 1000, Settings.AlignText)

                ' With the Canadian setting the tax row is labelled TAX; every other country uses
                ' the first tax band name.
                If Settings.Country = "Canadian ($)" Then
                    e.Graphics.DrawString("TAX:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1020)
                Else
                    e.Graphics.DrawString(Settings.TaxBand1Name & ":", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1020)
                End If


                e.Graphics.DrawString("Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1040)
                ' The tax figure is Inc Sell minus the net after discount minus the discount,
                ' which comes to Inc Sell minus Sell. For example, Inc Sell 120, Sell 100 and
                ' discount 10 give 120 - 90 - 10 = 20. It is drawn on the tax row at 1020, while
                ' the Total label beside it sits at 1040.
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(TIncSell - (TTot - TDiscText) - TDiscText)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 1020, Settings.AlignText)
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(TIncSell)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 1040, Settings.AlignText)
                e.Graphics.DrawString(TDiscPer, New Font("Arial", 8, FontStyle.Regular), Brushes.Black, 50, 982)
            Loop
            ' The totals query is finished, and its connection is closed before the item query
            ' opens a new one.
            Settings.Con.Close()

            ' For the United States, a state, county and city tax line is printed at x 350 for
            ' each customer rate that is not "0". With no county rate, the state line moves from
            ' 1000 down to 1020, so the lines stay close to the Total row.
            If Settings.Country = "United States ($)" Then
                Dim TaxRow As Integer
                TaxRow = 1000
                If CustTax2 = "0" Then TaxRow = 1020
                If Not CustTax1 = "0" Then e.Graphics.DrawString(Settings.USState & " TAX at " & CustTax1 & "% = " & String.Format("{0:c}", TTax1), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, TaxRow)
                If Not CustTax2 = "0" Then e.Graphics.DrawString("County TAX at " & CustTax2 & "% = " & String.Format("{0:c}", TTax2), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 1020)
                If Not CustTax3 = "0" Then e.Graphics.DrawString("City TAX at " & CustTax3 & "% = " & String.Format("{0:c}", TTax3), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 1040)
            End If

            ' The Canadian breakdown uses the same row rules as the US one, but labels each line
            ' with the configured tax band names.
            If Settings.Country = "Canadian ($)" Then
                Dim TaxRow As Integer
                TaxRow = 1000
                If CustTax2 = "0" Then TaxRow = 1020
                If Not CustTax1 = "0" Then e.Graphics.DrawString(Settings.TaxBand1Name & " TAX at " & CustTax1 & "% = " & String.Format("{0:c}", TTax1), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, TaxRow)
                If Not CustTax2 = "0" Then e.Graphics.DrawString(Settings.TaxBand2Name & " TAX at " & CustTax2 & "% = " & String.Format("{0:c}", TTax2), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 1020)
                If Not CustTax3 = "0" Then e.Graphics.DrawString(Settings.TaxBand3Name & " TAX at " & CustTax3 & "% = " & String.Format("{0:c}", TTax3), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 1040)
            End If

            'Print the Collumn Total Amount double line art
            e.Graphics.DrawLine(Pens.Black, 698, 1038, 778, 1038)
            e.Graphics.DrawLine(Pens.Black, 698, 1039, 778, 1039)

            ' This item query stays open after the call returns, so Settings.Reader keeps its
            ' place across pages, with rows taken in Id order.
            Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            Settings.Sql = "SELECT [VAT Percent], [Stock Code], [Description], [Quantity], [Sell] FROM [tbInvoicePart] WHERE [DocumentId]=" & FrmInvoice.InvIdNo & " ORDER BY [Id] ASC"
            Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Con.Open()
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            ' No row has been read ahead yet when the first page starts.
            ItemRowPending = False
        End If

        ' ItemRowPending is tested first, so a row read ahead on the page before is printed
        ' without calling Read again, which would skip that row.
        Do While ItemRowPending OrElse Settings.Reader.Read()
            ItemRowPending = False
            VATPer = Settings.Reader("VAT Percent").ToString
            ' Codes are cut to 10 characters and descriptions to 60 so they fit their columns.
            StockCode = Strings.Left(Settings.Reader("Stock Code"), 10).ToString
            PartDesc = Strings.Left(Settings.Reader("Description"), 60).ToString
            Qty = Settings.Reader("Quantity").ToString
            Sell = String.Format("{0:c}", Settings.Reader("Sell")).ToString
            ' The line total is Qty times Sell, so 3 at 4.50 gives 13.50, formatted as currency.
            Tot = String.Format("{0:c}", Qty * Settings.Reader("Sell")).ToString

            ' A BLANK stock code marks a text-only line, and every field except the description is
            ' cleared.
            If StockCode = "BLANK" Then
                VATPer = Nothing
                StockCode = Nothing
                Qty = Nothing
                Sell = Nothing
                Tot = Nothing
            End If

            Using RowFont As New Font("Arial", 10, FontStyle.Regular)
            ' Text columns are drawn from their left x, while Qty, unit price, tax and total are
            ' right-aligned at 545, 625, 698 and 778.
            e.Graphics.DrawString(StockCode, RowFont, Brushes.Black, 53, RowLocation)                   'Stock Code
            e.Graphics.DrawString(PartDesc, RowFont, Brushes.Black, 156, RowLocation)                   'Part Description
            e.Graphics.DrawString(Qty, RowFont, Brushes.Black, 545, RowLocation, Settings.AlignText)          'Qty
            e.Graphics.DrawString(Sell, RowFont, Brushes.Black, 625, RowLocation, Settings.AlignText)         'each
            ' Rows with no code show the raw VATPer, which is empty for BLANK rows. Other rows
            ' show the tax amount Qty × Sell × VATPer / 100, so 2 × 15 × 20 / 100 = 6.
            If StockCode = Nothing Then
                e.Graphics.DrawString(VATPer, RowFont, Brushes.Black, 698, RowLocation, Settings.AlignText)                'VAT %
            Else
                e.Graphics.DrawString(String.Format("{0:c}", ((((Qty * Settings.Reader("Sell")) * VATPer) / 100))), RowFont, Brushes.Black, 698, RowLocation, Settings.AlignText)                'VAT %
            End If
            e.Graphics.DrawString(Tot, RowFont, Brushes.Black, 778, RowLocation, Settings.AlignText)     'Total
            End Using

            'This bit does rows of data so the next one prints under each other :-)
            RowLocation = RowLocation + 16
            ' Row counts the rows on this page against MaxRows, and each row takes 16 units. So 63
            ' rows starting at 48 end at 1056 on a continuation page.
            Row = Row + 1

            ' Once the page is full, another Read is tried. If it finds nothing, the loop's own
            ' Read returns False again, and the list ends on this page with the closing footer
            ' below.
            If Row >= MaxRows AndAlso Settings.Reader.Read() Then
                ' The page ends only when a row is left. That row, already read, is printed first
                ' on the next page, so a list that just fills the page adds no empty one.
                ItemRowPending = True
                ' The closing rule goes 10 units below the last row printed.
                e.Graphics.DrawLine(Pens.Black, 50, RowLocation + 10, 778, RowLocation + 10)
                e.HasMorePages = True
                ' Row restarts at zero for the next page's count.
                Row = 0
                ' ReloadPage False sends the next call into the continuation branch, which puts
                ' the headings at the top.
                ReloadPage = False

                'Print the Box Aound the Footer
                e.Graphics.DrawLine(Pens.Black, 50, 1064, 778, 1064)                                                            '1st Row
                ' The three stacked one-unit lines form a thick rule above the footer text.
                e.Graphics.DrawLine(Pens.Black, 50, 1065, 778, 1065)                                                            '2nd Row
                e.Graphics.DrawLine(Pens.Black, 50, 1066, 778, 1066)                                                            '3rd Row

                'Center align the Text
                If Not Settings.Country = "United States ($)" Then
                    ' The email and web lines are centred on x 400 for every country except the
                    ' United States. Alignment is changed on the shared format, so a new
                    ' right-to-left format is put back for the number columns.
                    Settings.AlignText.Alignment = StringAlignment.Center
                    If Not Settings.UrCompanyEmail = Nothing Then e.Graphics.DrawString("Email us via " & Settings.UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1068, Settings.AlignText)
                    If Not Settings.UrCompanyURL = Nothing Then e.Graphics.DrawString("Visit us at " & Settings.UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1083, Settings.AlignText)
                    'Right align the text
                    Settings.AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
                End If

                ' Return leaves the reader and its connection open for the next page.
                Return
            End If
        Loop

        ' Closing the connection also ends the item reader, which was opened with CloseConnection.
        Settings.Con.Close()

        ' On the last page, a rule goes 4 units under the final row and the same footer as a full
        ' page follows. HasMorePages is left unset, so the job ends.
        e.Graphics.DrawLine(Pens.Black, 50, RowLocation + 4, 778, RowLocation + 4)
        'Print the Box Aound the Footer
        e.Graphics.DrawLine(Pens.Black, 50, 1064, 778, 1064)                                                            '1st Row
        e.Graphics.DrawLine(Pens.Black, 50, 1065, 778, 1065)                                                            '2nd Row
        e.Graphics.DrawLine(Pens.Black, 50, 1066, 778, 1066)                                                            '3rd Row

        'Center align the Text
        If Not Settings.Country = "United States ($)" Then
            ' Like the page-break footer, this centres on the shared format and then replaces it
            ' so later pages start right-aligned.
            Settings.AlignText.Alignment = StringAlignment.Center
            If Not Settings.UrCompanyEmail = Nothing Then e.Graphics.DrawString("Email us via " & Settings.UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1068, Settings.AlignText)
            If Not Settings.UrCompanyURL = Nothing Then e.Graphics.DrawString("Visit us at " & Settings.UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1083, Settings.AlignText)
            'Right align the text
            Settings.AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
        End If

        ' ResetPage is reached only after the item rows run out.
        Call ResetPage()
    End Sub
End Class

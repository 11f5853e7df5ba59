' Prints a sales document with a tear-off coupon at the bottom, one page per PrintPage event, from
' shared company, customer and layout fields and from rows read through OleDb. The first call
' draws the full header, the totals from tbInvoice, the coupon text from tbCoupon and the tax-rate
' lines, then opens a reader over tbInvoicePart and prints item rows. Later calls draw only the
' column headings and go on reading that same reader. Page state is kept in fields shared between
' calls (ReloadPage, Row, RowLocation, MaxRows, ItemRowPending, Settings.Reader and Settings.Con),
' so the first call must come with ReloadPage True, which opens the reader. When rows remain after
' a page fills, the handler sets HasMorePages and returns; when the reader runs out it closes the
' connection, draws the footer and calls ResetPage.
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class FrmPrintInv
    Inherits System.Windows.Forms.Form

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' PRINT STANDARD COUPON ''
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    '-------------------------------------------------------------------------------------------
    ' PRINT PAGE EVENT - DOC
    '-------------------------------------------------------------------------------------------
    Private Sub PrnStdInvCoupon_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnStdInvCoupon.PrintPage

        ' Set String Formattings
        Settings.AlignText = New StringFormat((StringFormatFlags.DirectionRightToLeft))
        ' Invtotal, DiscAmnt and IncTotal take the database text through implicit conversion to
        ' Double so they can be subtracted for the tax figure; Tax1 to Tax3 and Paid are Objects
        ' because they hold text already formatted for display.
        Dim Invtotal As Double
        Dim DiscAmnt As Double
        Dim IncTotal As Double
        Dim Tax1 As Object
        Dim Tax2 As Object
        Dim Tax3 As Object
        Dim Paid As Object

        ' The first page allows 29 item rows because the header, totals and coupon take most of
        ' it; a continuation page overrides this just below.
        MaxRows = 29

        ' ReloadPage False marks a continuation page, since this method sets it False at a page
        ' break; only the Else branch opens the item reader, so the first call must arrive with it
        ' True.
        If ReloadPage = False Then
            ' Continuation rows start just under the headings at y 23 and the rule at 44; with 63
            ' rows of 16 units the last row sits at 48 + 62 × 16 = 1040 and the bottom rule at
            ' 1058, above the footer rules at 1074.
            RowLocation = 48
            MaxRows = 63

            ' Part No Headings
            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 23)
            ' Heading x positions match the item columns drawn in the loop below, so moving one
            ' means moving the other.
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 156, 23)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 572, 23)
            e.Graphics.DrawString("Unit", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 640, 23)
            e.Graphics.DrawString("Net", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 722, 23)
            e.Graphics.DrawLine(Pens.Black, 50, 44, 778, 44)

        Else
            ' Load new company logo
            Settings.Load_CompanyLogo()

            ' Draw Company Logo
            On Error Resume Next  ' If error on print, go to next instruction
            ' Layout positions are stored as "x,y" text; for "50,120" Split gives X 50 and Y 120.
            ' A failure while drawing the logo is passed over by the Resume Next above, so the
            ' page prints without it.
            X = Split(Logo, ",")(0)
            Y = Split(Logo, ",")(1)
            e.Graphics.DrawImage(UrCompanyLogo, X, Y, UrCompanyLogoWidth, UrCompanyLogoHeight) ' Draws the logo
            On Error GoTo 0 ' Reset Error handling

            ' Draw Document Type
            On Error Resume Next  ' If error on print, go to next instruction
            ' The Resume Next set above is not reset before the customer PO block, so a bad
            ' position string or missing value in the header skips that one drawing and the page
            ' is still printed.
            X = Split(InvText, ",")(0)
            Y = Split(InvText, ",")(1)

            ' A total whose text starts with a minus sign prints "Refund" whatever document type
            ' is chosen; otherwise the title follows CmbBoxDocText, and a type not listed here
            ' prints no title.
            If Microsoft.VisualBasic.Left(Total, 1) = "-" Then
                e.Graphics.DrawString("Refund", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X, Y)
            Else
                If CmbBoxDocText.Text = "Invoice" Then
                    ' Only these two country settings print "Tax Invoice"; every other country
                    ' prints plain "Invoice".
                    If Settings.Country = "Australian ($)" Or Settings.Country = "New Zealand ($)" Then
                        e.Graphics.DrawString("Tax Invoice", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X, Y)
                    Else
                        e.Graphics.DrawString("Invoice", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X, Y)
                    End If
                End If
                If CmbBoxDocText.Text = "Pro Forma" Then
                    ' The x offsets of -10, -14 and -22 on these titles move them left of the
                    ' configured title position.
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

            ' Draw Company Name
            X = Split(UrCompName, ",")(0)
            Y = Split(UrCompName, ",")(1)
            ' Name, address and contact lines each take their own configured position, so the
            ' header can be rearranged by changing the position strings alone.
            e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)

            ' Draw Company Address - Horizontal formatting
            X = Split(UrAddress, ",")(0)
            Y = Split(UrAddress, ",")(1)
            ' Address lines sit 20 units apart below the configured top, at Y, Y+20, Y+40 and
            ' Y+60.
            e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 20)
            e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 40)
            e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 60)
            ' When the fourth line is empty the fifth moves up into its slot at Y+60 so no gap is
            ' left; otherwise it goes at Y+80.
            If UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 60)
            Else
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 80)
            End If

            ' Draw Company Telephone, fax & company number
            ' Company Tel No
            X = Split(Telephone, ",")(0)
            Y = Split(Telephone, ",")(1)
            e.Graphics.DrawString("Tel:  " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            ' Fax
            If Not UrCompanyFax = Nothing Then
                ' Fax, registration number and VAT number are drawn only when set; in Visual Basic
                ' an empty string also equals Nothing, so a blank value counts as unset.
                X = Split(Fax, ",")(0)
                Y = Split(Fax, ",")(1)
                e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If
            ' Company Reg No
            If Not UrCompanyNumber = Nothing Then
                X = Split(Company, ",")(0)
                Y = Split(Company, ",")(1)
                ' RegName supplies the label, so the line reads as that label followed by the
                ' number.
                e.Graphics.DrawString(RegName & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If
            If Not UrCompanyVATNumber = Nothing Then
                ' Company VAT No
                X = Split(Vat, ",")(0)
                Y = Split(Vat, ",")(1)
                e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If

            ' CustPONo carries the PO number on its first line and a reference number on its
            ' second; each is drawn only when present, the reference 20 units lower.
            If Not CustPONo = Nothing Then
                ' This trap also covers a value with no second line, where index 1 of the split
                ' does not exist.
                On Error Resume Next
                ' Cust No
                X = Split(PCustPONo, ",")(0)
                Y = Split(PCustPONo, ",")(1)
                If Not Split(CustPONo, vbNewLine)(0) = Nothing Then
                    e.Graphics.DrawString("Cust PO No: " & Split(CustPONo, vbNewLine)(0), New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)  ' If no customer ref show nothing
                End If
                If Not Split(CustPONo, vbNewLine)(1) = Nothing Then
                    ' Ref No
                    e.Graphics.DrawString("Cust Ref No: " & Split(CustPONo, vbNewLine)(1), New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 20)  ' If no customer ref show nothing
                End If
                ' When this block runs, normal error handling resumes from here on.
                On Error GoTo 0
            End If

            ' Sales orders and pro formas label the number and date with their own prefixes and
            ' every other type uses the invoice labels; all three share the PInvNo and PInvDate
            ' positions.
            If CmbBoxDocText.Text = "Sales Order" Then
                ' SO No
                X = Split(PInvNo, ",")(0)
                Y = Split(PInvNo, ",")(1)
                ' The printed number is the configured prefix joined to InvNo, so a prefix "SO"
                ' with number 42 prints "SO42".
                e.Graphics.DrawString("SO No: " & Settings.InvPrefix & InvNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
                ' SO Date
                X = Split(PInvDate, ",")(0)
                Y = Split(PInvDate, ",")(1)
                e.Graphics.DrawString("SO Date: " & InvDate, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            ElseIf CmbBoxDocText.Text = "Pro Forma" Then
                ' PF No
                X = Split(PInvNo, ",")(0)
                Y = Split(PInvNo, ",")(1)
                e.Graphics.DrawString("PF No: " & Settings.InvPrefix & InvNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
                ' PF Date
                X = Split(PInvDate, ",")(0)
                Y = Split(PInvDate, ",")(1)
                e.Graphics.DrawString("PF Date: " & InvDate, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            Else
                ' Inv No
                X = Split(PInvNo, ",")(0)
                Y = Split(PInvNo, ",")(1)
                e.Graphics.DrawString("Inv No: " & Settings.InvPrefix & InvNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
                ' Inv Date
                X = Split(PInvDate, ",")(0)
                Y = Split(PInvDate, ",")(1)
                e.Graphics.DrawString("Inv Date: " & InvDate, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            End If

            ' Due Date should show if credit limit is greater than zero
            If InvoiceForm.LblCredLim.Text <> String.Format("{0:c}", 0.00) Then
                ' Due Date               
                X = Split(DateDue, ",")(0)
                ' The due date shows only when the credit limit label differs from zero in the
                ' current culture's currency format; it is InvDate plus CreditDays, so 30 credit
                ' days on an invoice dated the 1st gives the 31st.
                Y = Split(DateDue, ",")(1)
                e.Graphics.DrawString("Date Due: " & InvDate.AddDays(CreditDays), New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            End If

            ' Inv Account No
            X = Split(AccNo, ",")(0)
            Y = Split(AccNo, ",")(1)
            e.Graphics.DrawString("Acc No: " & CustAccNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)

            ' Draw delivery address
            Dim AddressLine As Object = Nothing
            ' Item counts address lines as an Object starting at Nothing: Nothing + 1 gives 1, and
            ' with no lines it stays Nothing, which multiplies to 0 and puts the post code on the
            ' address's first row.
            Dim Item As Object = Nothing

            ' With the checkbox ticked the delivery name and address take the place of the billing
            ' ones; both branches use the same positions.
            If ChkBoxUseDelAddress.Checked = True Then

                ' Delivery Company Name
                X = Split(PCustCompName, ",")(0)
                Y = Split(PCustCompName, ",")(1)
                If CustDelName = Nothing Then
                    ' With no contact name the company name drops 20 units into the contact's row,
                    ' so the block starts without an empty line.
                    e.Graphics.DrawString(CustDelCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y + 20)
                Else
                    e.Graphics.DrawString(CustDelCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
                End If

                ' Delivery Contact Name                                        
                X = Split(CustContName, ",")(0)
                Y = Split(CustContName, ",")(1)
                e.Graphics.DrawString(CustDelName, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)

                ' Delivery Address
                X = Split(PCustAddress, ",")(0)
                Y = Split(PCustAddress, ",")(1)

                e.Graphics.DrawString(CustDelAddress, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)

                ' Delivery Lines
                AddressLine = Nothing
                Item = Nothing
                ' The address is drawn as one block at Y, and counting its lines at 19 units each
                ' places the post code just beneath it; three lines put the post code at Y+57 and
                ' the country at Y+76.
                For Each AddressLine In CustDelAddressLines
                    Item += 1
                Next

                ' Delivery Post Code
                e.Graphics.DrawString(CustDelPostCode, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + (Item * 19))
                ' Delivery Country
                e.Graphics.DrawString(CustCountry, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + ((Item + 1) * 19)) ' Adds 19 for each line

            Else
                ' No Delivery Address

                ' Company Name
                X = Split(PCustCompName, ",")(0)
                Y = Split(PCustCompName, ",")(1)
                ' Same shift as the delivery branch: no contact name moves the company name down
                ' 20 units.
                If CustName = Nothing Then
                    e.Graphics.DrawString(CustCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y + 20)
                Else
                    e.Graphics.DrawString(CustCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
                End If

                ' Contact Name  
                X = Split(CustContName, ",")(0)
                Y = Split(CustContName, ",")(1)
                e.Graphics.DrawString(CustName, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)  'Don't display if nothing

                ' Address
                X = Split(PCustAddress, ",")(0)
                Y = Split(PCustAddress, ",")(1)
                e.Graphics.DrawString(CustAddress, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)

                ' Lines
                AddressLine = Nothing
                Item = Nothing
                ' Same line count as the delivery branch, taken from the billing address lines.
                For Each AddressLine In CustAddressLines
                    Item += 1 ' Find how many lines to adjust address accordingly
                Next

                ' Post Code
                e.Graphics.DrawString(CustPostCode, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + (Item * 19))
                ' Country
                e.Graphics.DrawString(CustCountry, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + ((Item + 1) * 19))

            End If

            ' Part No Headings
            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 345)
            ' First-page headings sit at y 345 with the rule at 369, below the header block; item
            ' rows then start from RowLocation as it stands when this call begins.
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 156, 345)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 572, 345)
            e.Graphics.DrawString("Unit", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 640, 345)
            e.Graphics.DrawString("Net", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 722, 345)
            e.Graphics.DrawLine(Pens.Black, 50, 369, 778, 369)

            ' Read Document Totals
            Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            ' OleDb binds ? markers by position, not by name, so the order of parameters added
            ' matters and the "@Id" name is not used for matching.
            Settings.Sql = "SELECT [Sell], [Inc Sell], [Discount Amount], [Tax Total 1], [Tax Total 2], [Tax Total 3], [Discount Percent], [Invoice Text] FROM [tbInvoice] WHERE [Id]=?"
            Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
            ' The same InvIdNo selects the item rows below, tying totals and lines to one
            ' document.
            Settings.Cmd.Parameters.AddWithValue("@Id", CInt(FrmInvoice.InvIdNo))
            Settings.Con.Open()
            ' Zeroed before reading; if no row matches, the loop draws no totals at all.
            DiscAmnt = 0.00
            Tax1 = 0
            Tax2 = 0
            Tax3 = 0
            IncTotal = 0.00

            ' With CloseConnection the connection is closed along with the reader.
            Settings.Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            Do While Settings.Reader.Read()
                Invtotal = Settings.Reader("Sell").ToString

                DiscAmnt = Settings.Reader("Discount Amount").ToString

                IncTotal = Settings.Reader("Inc Sell").ToString

                ' Tax totals are kept as currency text, so the tax-rate lines below print them as
                ' they are.
                Tax1 = String.Format("{0:c}", Settings.Reader("Tax Total 1")).ToString

                Tax2 = String.Format("{0:c}", Settings.Reader("Tax Total 2")).ToString

                Tax3 = String.Format("{0:c}", Settings.Reader("Tax Total 3")).ToString

                ' The Invoice Text column is printed in small type at the left of the totals, at y
                ' 842.
                Paid = Settings.Reader("Invoice Text").ToString

                '   Money Formatting
                If DiscAmnt = 0.0 Then
                    ' Setting the Double to Nothing makes it 0 again, so the discount line below
                    ' is drawn only for a non-zero discount.
                    DiscAmnt = Nothing
                End If

                ' If discount percentage is applied show it
                If DiscAmnt <> Nothing Then
                    ' Discount sits on row 840, above Net Total at 860, tax at 880 and Total at
                    ' 900.
                    e.Graphics.DrawString("Disc " & Settings.Reader("Discount Percent") & "%:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 840)
                    ' With the right-to-left format, amounts drawn at x 778 end at that point, so
                    ' the figures line up on their right edge.
                    e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(DiscAmnt)), New Font("Arial", 10, FontStyle.Bold), Brushes.Red, 778, 840, Settings.AlignText)
                End If

                ' Net total
                e.Graphics.DrawString("Net Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 860)
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(Invtotal)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 860, Settings.AlignText)

                ' Tax total variable for each country
                If Settings.Country = "Canadian ($)" Then
                    ' Canada prints a plain "TAX:" label; other countries use the first tax band's
                    ' name.
                    e.Graphics.DrawString("TAX:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 880)
                Else
                    e.Graphics.DrawString(TaxBand1Name & ":", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 880)
                End If

                ' Total
                e.Graphics.DrawString("Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 900)
                ' The two DiscAmnt terms cancel, so the tax figure is IncTotal minus Invtotal:
                ' with Inc Sell 120, Sell 100 and discount 10 it is 120 - 90 - 10 = 20, drawn on
                ' row 880 beside the tax label.
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(IncTotal - (Invtotal - DiscAmnt) - DiscAmnt)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 880, Settings.AlignText)
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(IncTotal)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 900, Settings.AlignText)
                e.Graphics.DrawString(Paid, New Font("Arial", 8, FontStyle.Regular), Brushes.Black, 50, 842)
            Loop
            Settings.Con.Close()


            ' Read Coupon Details
            Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            ' The query has no filter and every row is drawn at the same positions, so with
            ' several rows each one prints over the one before.
            Settings.Sql = "SELECT [Header], [Line 1], [Line 2], [Line 3] FROM [tbCoupon]"
            Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Con.Open()
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            Do While Settings.Reader.Read()
                ' AlignText is shared, so setting Center here changes it for every later use until
                ' it is replaced.
                Settings.AlignText.Alignment = StringAlignment.Center
                e.Graphics.DrawString(Settings.Reader("Header"), New Font("Times New Roman", 26, FontStyle.Bold), Brushes.Red, 400, 940, Settings.AlignText)
                e.Graphics.DrawString(Settings.Reader("Line 1"), New Font("Times New Roman", 18, FontStyle.Regular), Brushes.Blue, 400, 980, Settings.AlignText)
                e.Graphics.DrawString(Settings.Reader("Line 2"), New Font("Times New Roman", 18, FontStyle.Regular), Brushes.Black, 400, 1005, Settings.AlignText)
                e.Graphics.DrawString(Settings.Reader("Line 3"), New Font("Times New Roman", 18, FontStyle.Regular), Brushes.Black, 400, 1030, Settings.AlignText)
                ' A fresh right-to-left format restores right-edge alignment for the figures drawn
                ' after this, including the item columns.
                Settings.AlignText = New StringFormat((StringFormatFlags.DirectionRightToLeft))
            Loop
            Settings.Con.Close()

            ' Print tax rates on document
            Dim start As Integer

            ' US and Canadian documents list each non-zero tax rate with its amount at x 350; the
            ' first line starts at 860, or at 880 when the second rate is zero so it takes that
            ' empty row.
            If Settings.Country = "United States ($)" Then
                start = 860
                If CustTax2 = "0" Then
                    start = 880
                End If
                If Not CustTax1 = "0" Then
                    e.Graphics.DrawString(Settings.USState & " TAX at " & CustTax1 & "% = " & String.Format("{0:c}", Tax1), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, start)
                End If
                If Not CustTax2 = "0" Then
                    ' County and city lines keep fixed rows 880 and 900 whatever the first rate's
                    ' row.
                    e.Graphics.DrawString("County TAX at " & CustTax2 & "% = " & String.Format("{0:c}", Tax2), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 880)
                End If
                If Not CustTax3 = "0" Then
                    e.Graphics.DrawString("City TAX at " & CustTax3 & "% = " & String.Format("{0:c}", Tax3), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 900)
                End If
            End If

            ' Canada uses the three configured band names where the US uses state, county and
            ' city.
            If Settings.Country = "Canadian ($)" Then
                start = 860
                If CustTax2 = "0" Then
                    start = 880
                End If
                If Not CustTax1 = "0" Then
                    e.Graphics.DrawString(TaxBand1Name & " TAX at " & CustTax1 & "% = " & String.Format("{0:c}", Tax1), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, start)
                End If
                If Not CustTax2 = "0" Then
                    e.Graphics.DrawString(TaxBand2Name & " TAX at " & CustTax2 & "% = " & String.Format("{0:c}", Tax2), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 880)
                End If
                If Not CustTax3 = "0" Then
                    e.Graphics.DrawString(TaxBand3Name & " TAX at " & CustTax3 & "% = " & String.Format("{0:c}", Tax3), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 900)
                End If
            End If

            ' Extra Line
            e.Graphics.DrawLine(Pens.Black, 698, 897, 778, 897)
            ' Two adjacent lines at 897 and 898 form a thicker rule between the tax amount and the
            ' total across the figure column, x 698 to 778.
            e.Graphics.DrawLine(Pens.Black, 698, 898, 778, 898)

            ' Footer
            e.Graphics.DrawLine(Pens.Black, 50, 926, 778, 926)
            ' Three stacked lines at 926 to 928 close the document part, and the dashed text rows
            ' at 923 and 1050 frame the coupon drawn between 940 and 1030.
            e.Graphics.DrawLine(Pens.Black, 50, 927, 778, 927)
            e.Graphics.DrawLine(Pens.Black, 50, 928, 778, 928)
            e.Graphics.DrawString("-------------------------------------------------------------------------------------------------", New Font("Times New Roman", 16, FontStyle.Regular), Brushes.Black, 50, 923)
            e.Graphics.DrawString("-------------------------------------------------------------------------------------------------", New Font("Times New Roman", 16, FontStyle.Regular), Brushes.Black, 50, 1050)

            ' This reader stays open when the method returns at a page break; later calls keep
            ' reading it through Settings.Reader, and only the end of the list closes its
            ' connection.
            Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Settings.Sql = "SELECT [VAT Percent], [Stock Code], [Description], [Quantity], [Sell] FROM [tbInvoicePart] WHERE [DocumentId]=? ORDER BY [Id] ASC"
            Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Cmd.Parameters.AddWithValue("@DocumentId", CInt(FrmInvoice.InvIdNo))
            Settings.Con.Open()
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            ' Cleared so the first row comes from a fresh Read and not from a row left pending by
            ' an earlier print.
            ItemRowPending = False

        End If
        ' Object-typed so the "BLANK" case can clear them to Nothing and draw empty text.
        Dim Code As Object
        Dim Description As Object
        Dim Qty As Object
        Dim Sell As Object
        Dim NetSell As Object

        ' After a page break the next row has already been read, so ItemRowPending makes the loop
        ' use it; OrElse keeps Read from running in that case, which would otherwise skip the row.
        Do While ItemRowPending OrElse Settings.Reader.Read()
            ItemRowPending = False
            ' Code is cut to 10 characters and the description to 60 to fit their columns, which
            ' start at x 53 and 156, with Qty at 572.
            Code = Microsoft.VisualBasic.Left(Settings.Reader("Stock Code"), 10).ToString
            Description = Microsoft.VisualBasic.Left(Settings.Reader("Description"), 60).ToString
            Qty = Settings.Reader("Quantity").ToString
            Sell = String.Format("{0:c}", Settings.Reader("Sell")).ToString
            ' Qty is text here and the multiplication converts it back to a number at run time, so
            ' quantity "3" at a price of 2.50 gives 7.50, shown in the current culture's currency.
            NetSell = String.Format("{0:c}", Qty * Settings.Reader("Sell")).ToString

            ' A stock code of "BLANK" marks a description-only row: code, quantity and prices are
            ' cleared, yet the row still takes its 16 units and counts toward the page limit.
            If Code = "BLANK" Then
                Code = Nothing
                Qty = Nothing
                Sell = Nothing
                NetSell = Nothing
            End If

            '   Print Rows
            Using RowFont As New Font("Arial", 10, FontStyle.Regular)
                ' Text columns draw from their left x; Qty, Unit and Net use the right-to-left
                ' format so they end at 617, 698 and 778, beneath their headings.
                e.Graphics.DrawString(Code, RowFont, Brushes.Black, 53, RowLocation)                  'Stock Code
                e.Graphics.DrawString(Description, RowFont, Brushes.Black, 156, RowLocation)          'Description
                e.Graphics.DrawString(Qty, RowFont, Brushes.Black, 617, RowLocation, Settings.AlignText)         'Qty
                e.Graphics.DrawString(Sell, RowFont, Brushes.Black, 698, RowLocation, Settings.AlignText)         'Unit
                e.Graphics.DrawString(NetSell, RowFont, Brushes.Black, 778, RowLocation, Settings.AlignText)         'Net
            End Using
            RowLocation += 16

            ' Counts how many rows have been inserted so far
            Row += 1

            ' AndAlso runs Read only once the page is full; an unconditional Read here would move
            ' past every other row.
            If Row >= MaxRows AndAlso Settings.Reader.Read() Then
                ' The page ends only when a row is left. That row, already read, is printed first
                ' on the next page, so a list that just fills the page adds no empty one.
                ItemRowPending = True

                ' Draw bottom line 
                e.Graphics.DrawLine(Pens.Black, 50, RowLocation + 2, 778, RowLocation + 2)

                ' Load new page 
                e.HasMorePages = True
                ' Row restarts and ReloadPage False sends the next call into the continuation
                ' branch with its 63-row limit; returning below before ResetPage keeps RowLocation
                ' and the open reader for that call.
                Row = 0
                ReloadPage = False

                ' Draw footer to print as we're on a new page with no footer
                e.Graphics.DrawLine(Pens.Black, 50, 1074, 778, 1074)
                ' Each page is a separate call, so the footer rules are drawn here as well as
                ' after the last row.
                e.Graphics.DrawLine(Pens.Black, 50, 1075, 778, 1075)
                e.Graphics.DrawLine(Pens.Black, 50, 1076, 778, 1076)

                If Not Settings.Country = "United States ($)" Then
                    ' Footer details - Exclude if US

                    ' Center align text
                    Settings.AlignText.Alignment = StringAlignment.Center

                    ' Email and URL lines show only when set, centred on x 400 at rows 1078 and
                    ' 1093, and are left off for United States documents.
                    If Not Settings.UrCompanyEmail = Nothing Then
                        e.Graphics.DrawString("Email us via " & UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1078, Settings.AlignText)
                    End If
                    If Not Settings.UrCompanyURL = Nothing Then
                        e.Graphics.DrawString("Visit us at " & UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1093, Settings.AlignText)
                    End If
                    ' Reset alignment of text
                    Settings.AlignText = New StringFormat((StringFormatFlags.DirectionRightToLeft))
                End If
                ' We wanna stop executing this sub code and go right to print page now 
                Exit Sub
            End If
        Loop

        ' Reached only when the reader has no rows left, so the item connection closes here and
        ' never at a page break.
        Settings.Con.Close()

        ' Draw bottom line 
        e.Graphics.DrawLine(Pens.Black, 50, RowLocation + 4, 778, RowLocation + 4)

        ' Draw footer
        e.Graphics.DrawLine(Pens.Black, 50, 1074, 778, 1074)
        ' The footer on the last page matches the one drawn at each page break.
        e.Graphics.DrawLine(Pens.Black, 50, 1075, 778, 1075)
        e.Graphics.DrawLine(Pens.Black, 50, 1076, 778, 1076)

        If Not Settings.Country = "United States ($)" Then
            ' Footer details

            ' Center align text
            Settings.AlignText.Alignment = StringAlignment.Center

            If Not Settings.UrCompanyEmail = Nothing Then
                e.Graphics.DrawString("Email us via " & UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1078, Settings.AlignText)
            End If
            If Not Settings.UrCompanyURL = Nothing Then
                e.Graphics.DrawString("Visit us at " & UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1093, Settings.AlignText)
            End If

            ' Reset alignment of text
            Settings.AlignText = New StringFormat((StringFormatFlags.DirectionRightToLeft))
        End If

        ' ResetPage runs only after the last item row, never at a page break, so the shared page
        ' state survives between pages.
        ResetPage()

    End Sub

End Class

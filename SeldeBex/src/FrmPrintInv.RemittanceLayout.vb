' Prints one page of an invoice with a tear-off remittance slip each time the PrnInvRemitt print
' document raises PrintPage. On the first page (ReloadPage True) it places the logo, document
' title, company details and customer address from "x,y" position strings. It then reads the
' document totals from tbInvoice, draws the tax summary and slip, and opens a reader on
' tbInvoicePart. Item rows are printed from that reader, 16 units apart; when a page fills and
' another row exists, the handler keeps that row pending, sets HasMorePages and ReloadPage False,
' and returns with Reader and Con still open in form fields. Later calls take the continuation
' branch, print only column headers and go on reading the same reader until it ends, then close
' the connection and call ResetPage.
#Region " Imports "

Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D


#End Region

Partial Public Class FrmPrintInv
    Inherits System.Windows.Forms.Form

#Region "Print Document"

#Region "Print Invoice Remittance"

    ''' <summary>
    ''' Runs once per printed page. Reader, Con, Row, RowLocation, ReloadPage and ItemRowPending are
    ''' form-level state, so they carry over between calls; the order of calls is set by
    ''' HasMorePages.
    ''' </summary>
    Private Sub PrnInvRemitt_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnInvRemitt.PrintPage

        ' Headers and content.
        Settings.AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)

        ' This is the row limit for the first page, where the header and totals take space. The
        ' continuation branch overrides it with 63. On the first page, 29 rows at 16 units each
        ' take 464 units.
        MaxRows = 29 'Max rows until new page

        Dim IncSell, Amount, NetTotal As Double
        ' Despite the name, this holds the y position of the first tax line on the page, not an
        ' amount.
        Dim TotalVAT As Integer
        ' These are Object so that they can hold either text or Nothing; arithmetic on them below
        ' is late-bound.
        Dim Quantity, Sell, Net As Object
        Dim ItemCode, Description As Object
        Dim VATBand1, VATBand2, VATBand3, InvoiceText As Object
        Dim Count, Number As Object

        ' ReloadPage False marks a continuation page, so only a compact column header is drawn.
        ' Otherwise the full first-page layout is drawn and the item reader is opened.
        If ReloadPage = False Then
            ' Continuation pages start their item rows just under the header rule drawn at y 44.
            RowLocation = 48

            ' On a page with only the header, 63 rows fit: the last starts at 48 + 62 × 16 = 1040,
            ' before the footer rules at 1074.
            MaxRows = 63  'Max rows until new page
            e.Graphics.DrawString("Item Code", New Font("Arial", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 53, 23)
            e.Graphics.DrawString("Description", New Font("Arial", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 156, 23)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 572, 23)
            e.Graphics.DrawString("Unit", New Font("Arial", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 640, 23)
            e.Graphics.DrawString("Net", New Font("Arial", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 722, 23)

            e.Graphics.DrawLine(Pens.Black, 50, 44, 778, 44)

        Else

            ' Loads the logo image and its size before they are drawn below.
            Call Load_CompanyLogo()

            ' Errors from a malformed Logo string or a missing image are skipped, so the page
            ' still prints without the logo.
            On Error Resume Next

            ' Position settings are "x,y" text; for example "50,30" gives X 50 and Y 30.
            X = CInt(Split(Logo, ",")(0))
            Y = CInt(Split(Logo, ",")(1))

            e.Graphics.DrawImage(UrCompanyLogo, X, Y, UrCompanyLogoWidth, UrCompanyLogoHeight)

            On Error GoTo 0

            ' Get the top right hand position of the Invoice Text
            On Error Resume Next

            X = CInt(Split(InvText, ",")(0))
            Y = CInt(Split(InvText, ",")(1))

            ' A leading minus sign in Total prints "Refund" in place of the chosen document title.
            If Microsoft.VisualBasic.Left(Total, 1) = "-" Then
                e.Graphics.DrawString("Refund", New Font("Arial", 24, System.Drawing.FontStyle.Underline), System.Drawing.Brushes.Blue, Cint(X), Cint(Y))
            Else

                ' The title follows the document type chosen in CmbBoxDocText. Australian and New
                ' Zealand settings print "Tax Invoice" in place of "Invoice".
                If CmbBoxDocText.Text = "Invoice" Then
                    If Country = "Australian ($)" Or Country = "New Zealand ($)" Then
                        e.Graphics.DrawString("Tax Invoice", New Font("Arial", 24, System.Drawing.FontStyle.Underline), System.Drawing.Brushes.Blue, Cint(X), Cint(Y))
                    Else
                        e.Graphics.DrawString("Invoice", New Font("Arial", 24, System.Drawing.FontStyle.Underline), System.Drawing.Brushes.Blue, Cint(X), Cint(Y))
                    End If
                End If

                If CmbBoxDocText.Text = "Pro Forma" Then
                    ' Titles other than "Invoice" are drawn left of the configured point: 10 units
                    ' for these two, 14 for Reminder and 22 for Credit Note and Sales Order.
                    e.Graphics.DrawString("Pro Forma", New Font("Arial", 24, System.Drawing.FontStyle.Underline), System.Drawing.Brushes.Blue, Cint(X - 10), Cint(Y))
                End If
                If CmbBoxDocText.Text = "Cash Sale" Then
                    e.Graphics.DrawString("Cash Sale", New Font("Arial", 24, System.Drawing.FontStyle.Underline), System.Drawing.Brushes.Blue, Cint(X) - 10, Cint(Y))
                End If
                If CmbBoxDocText.Text = "Reminder" Then
                    ' Reminder is the only title drawn in red.
                    e.Graphics.DrawString("Reminder", New Font("Arial", 24, System.Drawing.FontStyle.Underline), System.Drawing.Brushes.Red, Cint(X - 14), Cint(Y))
                End If
                If CmbBoxDocText.Text = "Credit Note" Then
                    e.Graphics.DrawString("Credit Note", New Font("Arial", 24, System.Drawing.FontStyle.Underline), System.Drawing.Brushes.Blue, Cint(X - 22), Cint(Y))
                End If

                If CmbBoxDocText.Text = "Sales Order" Then
                    e.Graphics.DrawString("Sales Order", New Font("Arial", 24, System.Drawing.FontStyle.Underline), System.Drawing.Brushes.Blue, Cint(X - 22), Cint(Y))
                End If

            End If

            'Print Company Name
            X = CInt(Split(UrCompName, ",")(0))
            Y = CInt(Split(UrCompName, ",")(1))
            e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, CInt(X), CInt(Y))
            X = CInt(Split(UrAddress, ",")(0))
            Y = CInt(Split(UrAddress, ",")(1))
            ' Address lines are drawn 20 units apart below the configured address position.
            e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, CInt(X), CInt(Y))
            e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, CInt(X), (CInt(Y + 20)))
            e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, CInt(X), (CInt(Y + 40)))
            e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, CInt(X), (CInt(Y + 60)))

            ' When the fourth address line is empty, the fifth moves up into its slot at Y+60, so
            ' no blank gap is printed.
            If UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, CInt(X), (CInt(Y + 60)))
            Else
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, CInt(X), (CInt(Y + 80)))
            End If


            X = CInt(Split(Telephone, ",")(0))
            Y = CInt(Split(Telephone, ",")(1))
            e.Graphics.DrawString("Tel:  " & UrCompanyTelephone, New Font("Arial", 12, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, CInt(X), CInt(Y))

            ' Fax, company number and VAT number are each printed only when a value exists.
            If UrCompanyFax <> Nothing Then
                X = CInt(Split(Fax, ",")(0))
                Y = CInt(Split(Fax, ",")(1))
                e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, CInt(X), CInt(Y))
            End If

            If UrCompanyNumber <> Nothing Then
                X = CInt(Split(Company, ",")(0))
                Y = CInt(Split(Company, ",")(1))
                ' RegName supplies the label text that goes in front of the company number.
                e.Graphics.DrawString(RegName & UrCompanyNumber, New Font("Arial", 12, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, CInt(X), CInt(Y))
            End If

            If UrCompanyVATNumber <> Nothing Then
                X = CInt(Split(Vat, ",")(0))
                Y = CInt(Split(Vat, ",")(1))
                e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, CInt(X), CInt(Y))
            End If

            If CustPONo <> Nothing Then
                On Error Resume Next
                X = CInt(Split(PCustPONo, ",")(0))
                Y = CInt(Split(PCustPONo, ",")(1))
                ' CustPONo holds up to two lines. For example, "PO123" + newline + "R9" prints
                ' "Cust PO No: PO123" and, 20 units lower, "Cust Ref No: R9". With only one line,
                ' indexing (1) raises an error, which On Error Resume Next skips.
                If Split(CustPONo, vbNewLine)(0) <> Nothing Then
                    e.Graphics.DrawString("Cust PO No: " & Split(CustPONo, vbNewLine)(0), New Font("Arial", 12, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, CInt(X), CInt(Y))
                End If
                If Split(CustPONo, vbNewLine)(1) <> Nothing Then
                    e.Graphics.DrawString("Cust Ref No: " & Split(CustPONo, vbNewLine)(1), New Font("Arial", 12, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, CInt(X), (CInt(Y + 20)))
                End If

                On Error GoTo 0
            End If

            ' Sales orders get "SO" labels; every other document type gets "Inv" labels. Both use
            ' the same positions and add Settings.InvPrefix before the number.
            If CmbBoxDocText.Text = "Sales Order" Then
                X = CInt(Split(PInvNo, ",")(0))
                Y = CInt(Split(PInvNo, ",")(1))
                e.Graphics.DrawString("SO No: " & Settings.InvPrefix & InvNo, New Font("Arial", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, CInt(X), CInt(Y))

                X = CInt(Split(PInvDate, ",")(0))
                Y = CInt(Split(PInvDate, ",")(1))
                e.Graphics.DrawString("SO Date: " & InvDate, New Font("Arial", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, CInt(X), CInt(Y))
            Else
                X = CInt(Split(PInvNo, ",")(0))
                Y = CInt(Split(PInvNo, ",")(1))
                e.Graphics.DrawString("Inv No: " & Settings.InvPrefix & InvNo, New Font("Arial", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, CInt(X), CInt(Y))

                X = CInt(Split(PInvDate, ",")(0))
                Y = CInt(Split(PInvDate, ",")(1))
                e.Graphics.DrawString("Inv Date: " & InvDate, New Font("Arial", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, CInt(X), CInt(Y))
            End If
            ' A due date is printed only when the credit limit label does not show zero in
            ' currency format. The date is InvDate plus Settings.CreditDays; for example, 10
            ' credit days after the 1st gives the 11th.
            If InvoiceForm.LblCredLim.Text <> String.Format("{0:c}", 0.0) Then
                X = CInt(Split(DateDue, ",")(0))
                Y = CInt(Split(DateDue, ",")(1))

                e.Graphics.DrawString("Date Due: " & InvDate.AddDays(Settings.CreditDays), New Font("Arial", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, CInt(X), CInt(Y))
            End If
            X = CInt(Split(AccNo, ",")(0))
            Y = CInt(Split(AccNo, ",")(1))

            e.Graphics.DrawString("Acc No: " & CustAccNo, New Font("Arial", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, CInt(X), CInt(Y))

            '************************************************************************
            ' Use Del Address?
            '************************************************************************

            ' Reset Count to 0
            Count = Nothing
            Number = Nothing

            ' The checkbox chooses whether the delivery address fields or the billing address
            ' fields fill the customer block.
            If ChkBoxUseDelAddress.Checked = True Then

                X = CInt(Split(PCustCompName, ",")(0))
                Y = CInt(Split(PCustCompName, ",")(1))

                ' With no contact name, the company name is drawn 20 units lower.
                If CustDelName = Nothing Then
                    e.Graphics.DrawString(CustDelCompName, New Font("Arial", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, CInt(X), CInt(Y + 20))
                Else
                    e.Graphics.DrawString(CustDelCompName, New Font("Arial", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, CInt(X), CInt(Y))
                End If

                X = CInt(Split(CustContName, ",")(0))
                Y = CInt(Split(CustContName, ",")(1))
                e.Graphics.DrawString(CustDelName, New Font("Arial", 12, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, CInt(X), CInt(Y))
                X = CInt(Split(PCustAddress, ",")(0))
                Y = CInt(Split(PCustAddress, ",")(1))
                e.Graphics.DrawString(CustDelAddress, New Font("Arial", 12, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, CInt(X), CInt(Y))


                'Check loop count for Address Lines
                Count = Nothing
                Number = Nothing
                ' This counts the address lines so that the post code and country go just below
                ' them. For example, 3 lines at 19 units each put the post code at Y+57 and the
                ' country at Y+76.
                For Each Count In CustDelAddressLines
                    Number = Number + 1
                Next

                e.Graphics.DrawString(CustDelPostCode, New Font("Arial", 12, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, CInt(X), CSng(Y + (Number * 19)))
                e.Graphics.DrawString(CustCountry, New Font("Arial", 12, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, CInt(X), CSng(Y + ((Number + 1) * 19)))

            Else  'dont use Del Address?

                X = CInt(Split(PCustCompName, ",")(0))
                Y = CInt(Split(PCustCompName, ",")(1))

                If CustName = Nothing Then
                    e.Graphics.DrawString(CustCompName, New Font("Arial", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, CInt(X), CInt(Y + 20))
                Else
                    e.Graphics.DrawString(CustCompName, New Font("Arial", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, CInt(X), CInt(Y))
                End If

                X = CInt(Split(CustContName, ",")(0))
                Y = CInt(Split(CustContName, ",")(1))
                e.Graphics.DrawString(CustName, New Font("Arial", 12, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, CInt(X), CInt(Y))
                X = CInt(Split(PCustAddress, ",")(0))
                Y = CInt(Split(PCustAddress, ",")(1))
                e.Graphics.DrawString(CustAddress, New Font("Arial", 12, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, CInt(X), CInt(Y))

                'Check loop count for Address Lines
                Count = Nothing
                Number = Nothing
                ' This is the same line count as the delivery branch, taken over the billing
                ' address lines.
                For Each Count In CustAddressLines
                    Number = Number + 1
                Next

                e.Graphics.DrawString(CustPostCode, New Font("Arial", 12, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, CInt(X), CSng(Y + (Number * 19)))
                e.Graphics.DrawString(CustCountry, New Font("Arial", 12, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, CInt(X), CSng(Y + ((Number + 1) * 19)))

            End If

            ' Draw Headers
            e.Graphics.DrawString("Item Code", New Font("Arial", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 53, 345)
            ' On the first page the column headers sit at y 345, below the address blocks. The
            ' header rule follows at 369.
            e.Graphics.DrawString("Description", New Font("Arial", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 156, 345)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 572, 345)
            e.Graphics.DrawString("Unit", New Font("Arial", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 640, 345)
            e.Graphics.DrawString("Net", New Font("Arial", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 722, 345)

            e.Graphics.DrawLine(Pens.Black, 50, 369, 778, 369)

            ' Get VAT Totals
            Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)

            ' The document totals are read with a parameterised query keyed on FrmInvoice.InvIdNo.
            Sql = "SELECT [Sell], [Inc Sell], [Discount Amount], [Tax Total 1], [Tax Total 2], [Tax Total 3], [Discount Percent], [Invoice Text] FROM [tbInvoice] WHERE [Id]=?"

            Cmd = New OleDb.OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("@Id", FrmInvoice.InvIdNo)
            Con.Open()
            Amount = Nothing
            ' The tax band values start as 0 so that the tax lines further down have a value even
            ' when no row is read.
            VATBand1 = 0
            VATBand2 = 0
            VATBand3 = 0
            IncSell = Nothing

            ' CommandBehavior.CloseConnection ties the connection's lifetime to the reader.
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

            While Reader.Read
                NetTotal = CDbl(Reader("Sell").ToString())
                Amount = CDbl(Reader("Discount Amount").ToString())
                IncSell = CDbl(Reader("Inc Sell").ToString())

                ' The tax band totals are stored as currency text, so formatting them again later
                ' leaves them unchanged.
                VATBand1 = String.Format("{0:c}", Reader("Tax Total 1")).ToString
                VATBand2 = String.Format("{0:c}", Reader("Tax Total 2")).ToString
                VATBand3 = String.Format("{0:c}", Reader("Tax Total 3")).ToString
                InvoiceText = Reader("Invoice Text").ToString

                If Amount = 0 Then Amount = Nothing
                If Amount <> 0 Then
                    ' A discount line is drawn only for a non-zero discount amount, with the
                    ' amount in red.
                    e.Graphics.DrawString("Disc " & Reader("Discount Percent") & "%:", New Font("Arial", 10, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 625, 840)
                    e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(Amount)), New Font("Arial", 10, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Red, 778, 840, Settings.AlignText)
                End If
                e.Graphics.DrawString("Net Total:", New Font("Arial", 10, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 625, 860)
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(NetTotal)), New Font("Arial", 10, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 778, 860, Settings.AlignText)

                ' Canadian settings label the tax total "TAX:"; all others use TaxBand1Name.
                If Country = "Canadian ($)" Then
                    e.Graphics.DrawString("TAX:", New Font("Arial", 10, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 625, 880)
                Else
                    e.Graphics.DrawString(TaxBand1Name & ":", New Font("Arial", 10, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 625, 880)
                End If

                e.Graphics.DrawString("Total:", New Font("Arial", 10, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 625, 900)

                ' This simplifies to IncSell minus NetTotal. For example, IncSell 120, NetTotal
                ' 100 and Amount 5 give (120 − 95) − 5 = 20.
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse((IncSell - (NetTotal - Amount)) - Amount)), New Font("Arial", 10, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 778, 880, Settings.AlignText)
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(IncSell)), New Font("Arial", 10, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 778, 900, Settings.AlignText)

                ' The document's free text prints in small type at the left of the totals block.
                e.Graphics.DrawString(CStr(InvoiceText), New Font("Arial", 8, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 50, 842)
            End While

            Con.Close()

            ' The slip heading is centred on x 400. A fresh right-to-left format is then built, so
            ' later amounts again end at their x position instead of being centred.
            Settings.AlignText.Alignment = StringAlignment.Center
            'Headder of Remittance Slip Section 
            e.Graphics.DrawString("Remittance Advice Slip", New Font("Arial", 14, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Blue, 400, 954, Settings.AlignText)
            Settings.AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)

            ' Underline Remittance Area
            e.Graphics.DrawLine(Pens.Blue, 291, 978, 509, 978)
            e.Graphics.DrawString("Amount Due: " & String.Format(InvoiceForm.LblAmountDue.Text), New Font("Times New Roman", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 55, 960)
            e.Graphics.DrawString("Customer Name: " & CustCompName, New Font("Times New Roman", 10, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 55, 1000)
            e.Graphics.DrawString("Account No: " & CustAccNo, New Font("Times New Roman", 10, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 55, 1020)

            If Country = "United States ($)" Then
                e.Graphics.DrawString("Zip Code: " & CustPostCode, New Font("Times New Roman", 10, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 55, 1040)
            Else
                e.Graphics.DrawString("Post Code: " & CustPostCode, New Font("Times New Roman", 10, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 55, 1040)
            End If

            ' The slip shows the invoice number without Settings.InvPrefix, unlike the page
            ' header.
            e.Graphics.DrawString("Invoice No: " & InvNo, New Font("Times New Roman", 10, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 330, 1000)
            e.Graphics.DrawString("Invoice Date: " & InvDate, New Font("Times New Roman", 10, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 330, 1020)

            ' Only print Date Due if Customers Acc is Credited.
            If InvoiceForm.LblCredLim.Text <> String.Format("{0:c}", 0.0) Then
                e.Graphics.DrawString("Date Due: " & InvDate.AddDays(Settings.CreditDays), New Font("Times New Roman", 10, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 330, 1040)
            End If

            ' Customer Signature
            e.Graphics.DrawLine(Pens.Black, 560, 1020, 775, 1020)
            e.Graphics.DrawString("Customer Signature", New Font("Times New Roman", 12, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Black, 600, 1025)

            '*********************************************************************************************  
            ' Print VAT
            '*********************************************************************************************  

            If Country = "United States ($)" Then

                ' Only the United States and Canadian settings print itemised tax bands. When the
                ' second band is "0", the first band moves down to 880, so it prints next to the
                ' tax total; the third band stays at 900.
                TotalVAT = 860
                If CustTax2 = "0" Then
                    TotalVAT = 880
                End If

                If CustTax1 <> "0" Then
                    ' The US first band is labelled with USState; the second and third are
                    ' labelled County and City.
                    e.Graphics.DrawString(USState & " TAX at " & CustTax1 & "% = " & String.Format("{0:c}", VATBand1), New Font("Arial", 10, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Blue, 350, TotalVAT)
                End If

                If CustTax2 <> "0" Then
                    e.Graphics.DrawString("County TAX at " & CustTax2 & "% = " & String.Format("{0:c}", VATBand2), New Font("Arial", 10, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Blue, 350, 880)
                End If

                If CustTax3 <> "0" Then
                    e.Graphics.DrawString("City TAX at " & CustTax3 & "% = " & String.Format("{0:c}", VATBand3), New Font("Arial", 10, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Blue, 350, 900)
                End If

            End If

            If Country = "Canadian ($)" Then

                TotalVAT = 860
                If CustTax2 = "0" Then
                    TotalVAT = 880
                End If

                If CustTax1 <> "0" Then
                    ' Canadian bands use the configured band names as labels.
                    e.Graphics.DrawString(TaxBand1Name & " TAX at " & CustTax1 & "% = " & String.Format("{0:c}", VATBand1), New Font("Arial", 10, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Blue, 350, TotalVAT)
                End If

                If CustTax2 <> "0" Then
                    e.Graphics.DrawString(TaxBand2Name & " TAX at " & CustTax2 & "% = " & String.Format("{0:c}", VATBand2), New Font("Arial", 10, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Blue, 350, 880)
                End If

                If CustTax3 <> "0" Then
                    e.Graphics.DrawString(TaxBand3Name & " TAX at " & CustTax3 & "% = " & String.Format("{0:c}", VATBand3), New Font("Arial", 10, System.Drawing.FontStyle.Bold), System.Drawing.Brushes.Blue, 350, 900)
                End If

            End If


            ' A double rule is drawn under the tax amount, just above the Total at y 900.
            e.Graphics.DrawLine(Pens.Black, 698, 897, 778, 897)
            e.Graphics.DrawLine(Pens.Black, 698, 898, 778, 898)

            ' This dashed line at y 913 marks where the slip is torn off.
            e.Graphics.DrawString("--------------------------------------------------------------------------------------------------", New Font("Times New Roman", 16, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 48, 913)

            e.Graphics.DrawLine(Pens.Black, 50, 937, 778, 937)
            e.Graphics.DrawLine(Pens.Black, 50, 938, 778, 938)
            e.Graphics.DrawLine(Pens.Black, 50, 939, 778, 939)

            ' The box encloses the slip area from y 946 to 1066.
            e.Graphics.DrawRectangle(Pens.Black, 50, 946, 728, 120)

            Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)

            ' Item rows are read in Id order, so they print in the order they were entered.
            Sql = "SELECT [VAT Percent], [Stock Code], [Description], [Quantity], [Sell] FROM [tbInvoicePart] WHERE [DocumentId]=? ORDER BY [Id] ASC"

            Cmd = New OleDb.OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("@DocumentId", FrmInvoice.InvIdNo)
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            ' Clearing the flag makes the loop below read the first item row.
            ItemRowPending = False

        End If

        ' OrElse means a row held over from the previous page is printed before any new read. This
        ' keeps that row from being skipped.
        Do While ItemRowPending OrElse Reader.Read
            ItemRowPending = False

            ' The item code is cut to 10 characters and the description to 60 so that they stay
            ' within their columns.
            ItemCode = Microsoft.VisualBasic.Left(Reader("Stock Code"), 10).ToString
            Description = Microsoft.VisualBasic.Left(Reader("Description"), 60).ToString
            Quantity = Reader("Quantity").ToString
            Sell = String.Format("{0:c}", Reader("Sell")).ToString
            ' Quantity is text here, and the late-bound multiply converts it. For example, "3" ×
            ' 2.50 gives 7.5, shown in the current culture's currency format.
            Net = String.Format("{0:c}", Quantity * Reader("Sell")).ToString

            ' Clear unwanted from the output
            If ItemCode = "BLANK" Then
                ItemCode = Nothing
                Quantity = Nothing
                Sell = Nothing
                Net = Nothing
            End If

            ' PRINT STOCK LINES ON TO THE INVOICE
            Using RowFont As New Font("Arial", 10, System.Drawing.FontStyle.Regular)
                e.Graphics.DrawString(ItemCode, RowFont, System.Drawing.Brushes.Black, 53, CInt(RowLocation))
                e.Graphics.DrawString(Description, RowFont, System.Drawing.Brushes.Black, 156, CInt(RowLocation))
                ' With the right-to-left format, numbers end at x 617, 698 and 778, so they line
                ' up on the right.
                e.Graphics.DrawString(Quantity, RowFont, System.Drawing.Brushes.Black, 617, CInt(RowLocation), Settings.AlignText)
                e.Graphics.DrawString(Sell, RowFont, System.Drawing.Brushes.Black, 698, CInt(RowLocation), Settings.AlignText)
                e.Graphics.DrawString(Net, RowFont, System.Drawing.Brushes.Black, 778, CInt(RowLocation), Settings.AlignText)
            End Using

            RowLocation = RowLocation + 16 'Next Row
            Row = Row + 1 'increment row count

            ' The extra Read runs only once the page is full, because of AndAlso.
            If Row >= MaxRows AndAlso Reader.Read Then
                ' The page ends only when a row is left. That row, already read, is printed first
                ' on the next page, so a list that just fills the page adds no empty one.
                ItemRowPending = True

                ' This closes the item table on the page that is ending.
                e.Graphics.DrawLine(Pens.Black, 50, RowLocation + 2, 778, RowLocation + 2)

                ' HasMorePages makes the print document raise PrintPage again. ReloadPage False
                ' sends that call to the continuation branch.
                e.HasMorePages = True
                Row = 0 'Print Header
                ReloadPage = False 'Reset

                ' Every page gets the triple footer rule at y 1074–1076.
                e.Graphics.DrawLine(Pens.Black, 50, 1074, 778, 1074)
                e.Graphics.DrawLine(Pens.Black, 50, 1075, 778, 1075)
                e.Graphics.DrawLine(Pens.Black, 50, 1076, 778, 1076)

                ' Print Email, web

                If Settings.Country <> "United States ($)" Then

                    Settings.AlignText.Alignment = StringAlignment.Center

                    If UrCompanyEmail <> Nothing Then
                        e.Graphics.DrawString("Email us via " & UrCompanyEmail, New Font("Arial", 10, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 400, 1078, Settings.AlignText)
                    End If

                    If UrCompanyURL <> Nothing Then
                        e.Graphics.DrawString("Visit us at " & UrCompanyURL, New Font("Arial", 10, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 400, 1093, Settings.AlignText)
                    End If

                    ' The right-to-left format is restored because Alignment was changed on the
                    ' shared Settings.AlignText.
                    Settings.AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)

                End If

                ' Leaving here keeps Reader and Con open for the next page.
                Exit Sub

            End If

        Loop


        ' The reader has run out, so the connection is closed after the last page's rows.
        Con.Close()

        ' This closes the item table just below the last printed row.
        e.Graphics.DrawLine(Pens.Black, 50, RowLocation + 4, 778, RowLocation + 4)

        e.Graphics.DrawLine(Pens.Black, 50, 1074, 778, 1074)
        e.Graphics.DrawLine(Pens.Black, 50, 1075, 778, 1075)
        e.Graphics.DrawLine(Pens.Black, 50, 1076, 778, 1076)

        ' Print Email, web

        If Settings.Country <> "United States ($)" Then

            Settings.AlignText.Alignment = StringAlignment.Center

            If UrCompanyEmail <> Nothing Then
                e.Graphics.DrawString("Email us via " & UrCompanyEmail, New Font("Arial", 10, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 400, 1078, Settings.AlignText)
            End If

            If UrCompanyURL <> Nothing Then
                e.Graphics.DrawString("Visit us at " & UrCompanyURL, New Font("Arial", 10, System.Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, 400, 1093, Settings.AlignText)
            End If

            Settings.AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)

        End If

        ' Called only after the final page has been drawn.
        Call ResetPage()

    End Sub

#End Region

#End Region

End Class

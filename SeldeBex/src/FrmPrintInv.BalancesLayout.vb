' Prints a document with an account-balances panel, across one or more pages, through the
' PrnStdInvBalance PrintPage handler. The first page (ReloadPage true) draws the logo, the
' document title, and the company and customer blocks. It then reads totals from tbInvoice and
' opens a reader on the tbInvoicePart rows, while later pages redraw only the column headings.
' Item rows come from the shared Settings.Reader, which stays open between PrintPage calls while
' HasMorePages is set. When a page fills and another row exists, that row is held through
' ItemRowPending and printed first on the next page. The final page closes the connection, draws
' the footer and calls ResetPage.
Imports System.Data.OleDb
Imports ATLL

Imports PDFCreatorPilot2

Partial Public Class FrmPrintInv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set when the reader has already moved onto a row that did not fit on the page. The next
    ''' PrintPage call draws that row before calling Read again. It is cleared when the first page
    ''' opens the item reader and each time a row is drawn.
    ''' </summary>
    Private ItemRowPending As Boolean

    ''' <summary>
    ''' The PrintDocument calls this once per printed page. RowLocation, Row, MaxRows, ReloadPage
    ''' and the Settings reader carry the position from one call to the next, so the pages of one
    ''' print job depend on each other in order.
    ''' </summary>
    Private Sub PrnStdInvBalance_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnStdInvBalance.PrintPage

        ' Rebuilt on every page because later code switches its alignment to Center. With
        ' right-to-left direction, the x passed to DrawString acts as the right edge, so amounts
        ' end at x 778.
        Settings.AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)

        ' Row limit for the first page, where the header blocks take the top of the page. A
        ' continuation page raises it to 63 just below.
        MaxRows = 29

        ' ReloadPage is set False at a page break further down, so this branch draws a
        ' continuation page with headings only. The Else branch draws the full first page.
        If ReloadPage = False Then
            RowLocation = 48
            ' Rows start at 48 and step 16 each, so 63 rows end at 48 + 63*16 = 1056, just above
            ' the footer rules at 1074.
            MaxRows = 63
            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 23) 'col 1
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 156, 23)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 572, 23)
            e.Graphics.DrawString("Unit", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 640, 23)
            e.Graphics.DrawString("Net", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 722, 23)
            e.Graphics.DrawLine(Pens.Black, 50, 44, 778, 44)
        Else

            ' Fills the Settings logo image and its width and height before it is drawn below.
            Settings.Load_CompanyLogo()


            ' ========================================
            ' Image necessary data
            ' ========================================

            On Error Resume Next
            ' Logo and the other position fields hold an "x,y" pair split on the comma. Under On
            ' Error Resume Next, a failing split or draw is skipped, so the rest of the page still
            ' prints.
            X = Split(Logo, ",")(0)
            Y = Split(Logo, ",")(1)
            e.Graphics.DrawImage(Settings.UrCompanyLogo, X, Y, Settings.UrCompanyLogoWidth, Settings.UrCompanyLogoHeight)
            On Error GoTo 0

            On Error Resume Next
            X = Split(InvText, ",")(0)
            Y = Split(InvText, ",")(1)

            ' A total whose text starts with a minus sign prints "Refund" in place of the chosen
            ' document type.
            If Microsoft.VisualBasic.Left(Total, 1) = "-" Then
                e.Graphics.DrawString("Refund", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X, Y)

            Else
                If CmbBoxDocText.Text = "Invoice" Then
                    ' Only these two country settings turn an Invoice title into "Tax Invoice".
                    If Settings.Country = "Australian ($)" Or Settings.Country = "New Zealand ($)" Then
                        e.Graphics.DrawString("Tax Invoice", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X, Y)
                    Else
                        e.Graphics.DrawString("Invoice", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X, Y)
                    End If
                End If
                If CmbBoxDocText.Text = "Pro Forma" Then
                    ' The Pro Forma, Cash Sale, Reminder, Credit Note and Sales Order titles are
                    ' shifted 10 to 22 points left of the stored x. Reminder is the one title
                    ' drawn in red.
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
            On Error GoTo 0

            X = Split(UrCompName, ",")(0)
            Y = Split(UrCompName, ",")(1)
            e.Graphics.DrawString(Settings.UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)

            X = Split(UrAddress, ",")(0)
            Y = Split(UrAddress, ",")(1)
            e.Graphics.DrawString(Settings.UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            e.Graphics.DrawString(Settings.UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 20)
            e.Graphics.DrawString(Settings.UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 40)
            e.Graphics.DrawString(Settings.UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 60)
            ' When the fourth address line is empty, line five moves up into its slot at Y+60, so
            ' no gap is left.
            If Settings.UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(Settings.UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 60)
            Else
                e.Graphics.DrawString(Settings.UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 80)
            End If

            X = Split(Telephone, ",")(0)
            Y = Split(Telephone, ",")(1)
            e.Graphics.DrawString("Tel:  " & Settings.UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            ' Fax, registration number and VAT number are each drawn only when set, each at its
            ' own stored position.
            If Not (Settings.UrCompanyFax = Nothing) Then
                X = Split(Fax, ",")(0)
                Y = Split(Fax, ",")(1)
                e.Graphics.DrawString("Fax: " & Settings.UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If

            If Not (Settings.UrCompanyNumber = Nothing) Then
                X = Split(Company, ",")(0)
                Y = Split(Company, ",")(1)
                e.Graphics.DrawString(Settings.RegName & Settings.UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If

            If Not (Settings.UrCompanyVATNumber = Nothing) Then
                X = Split(Vat, ",")(0)
                Y = Split(Vat, ",")(1)
                e.Graphics.DrawString("VAT No: " & Settings.UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If

            ' CustPONo holds up to two lines: the PO number, then a reference number drawn 20
            ' points lower. With a single line, index 1 raises an error that On Error Resume Next
            ' skips, so only the PO line prints.
            If Not (CustPONo = Nothing) Then
                On Error Resume Next
                X = Split(PCustPONo, ",")(0)
                Y = Split(PCustPONo, ",")(1)
                If Not (Split(CustPONo, vbNewLine)(0) = Nothing) Then
                    e.Graphics.DrawString("Cust PO No: " & Split(CustPONo, vbNewLine)(0), New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
                End If
                If Not (Split(CustPONo, vbNewLine)(1) = Nothing) Then
                    e.Graphics.DrawString("Cust Ref No: " & Split(CustPONo, vbNewLine)(1), New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 20)
                End If
                On Error GoTo 0
            End If

            ' ==================
            ' Default text label
            ' ==================
            If CmbBoxDocText.Text = "Sales Order" Then
                'invoice number section
                X = Split(PInvNo, ",")(0)
                ' Sales orders get SO labels; every other document type gets Inv labels at the
                ' same positions.
                Y = Split(PInvNo, ",")(1)
                e.Graphics.DrawString("SO No: " & Settings.InvPrefix & InvNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)

                X = Split(PInvDate, ",")(0)
                Y = Split(PInvDate, ",")(1)
                e.Graphics.DrawString("SO Date: " & InvDate, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)

            Else
                'invoice number section
                X = Split(PInvNo, ",")(0)
                Y = Split(PInvNo, ",")(1)
                e.Graphics.DrawString("Inv No: " & Settings.InvPrefix & InvNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)

                X = Split(PInvDate, ",")(0)
                Y = Split(PInvDate, ",")(1)
                e.Graphics.DrawString("Inv Date: " & InvDate, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)

            End If

            ' The due date is InvDate plus CreditDays and is printed unless the credit limit label
            ' matches zero formatted as currency in the current culture. An invoice dated the 1st
            ' of a 31-day month with 30 credit days shows the 31st.
            If Not (InvoiceForm.LblCredLim.Text = String.Format("{0:c}", 0.0)) Then
                'Invoice Due
                X = Split(DateDue, ",")(0)
                Y = Split(DateDue, ",")(1)
                e.Graphics.DrawString("Date Due: " & (InvDate.AddDays(Settings.CreditDays)), New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            End If

            X = Split(AccNo, ",")(0)
            Y = Split(AccNo, ",")(1)
            e.Graphics.DrawString("Acc No: " & CustAccNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            '=================================================================================================================================================

            ' = = = = = = = = = = = = = = = = 
            ' Deliver to address text
            ' = = = = = = = = = = = = = = = = 

            Dim o As Object = Nothing
            Dim q As Object = Nothing

            ' The checkbox chooses between the delivery fields and the billing fields. Both
            ' branches use the same positions.
            If ChkBoxUseDelAddress.Checked = True Then
                X = Split(PCustCompName, ",")(0)
                Y = Split(PCustCompName, ",")(1)
                ' With no contact name, the company name drops 20 points to fill the contact line.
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


                'find the number of lines in the deliver to address
                o = Nothing
                q = Nothing

                ' q counts the address lines; as an Object starting at Nothing, it behaves as 0 in
                ' the late-bound addition. The post code goes on the line after the address at
                ' 19-point spacing, and the country one line lower, so three lines put them at
                ' Y+57 and Y+76.
                For Each Line As Object In CustDelAddressLines
                    o = Line
                    q += 1 'count the lines
                Next
                e.Graphics.DrawString(CustDelPostCode, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + (q * 19)) 'load the lines but transfer the post codes below
                e.Graphics.DrawString(CustCountry, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + ((q + 1) * 19))


            Else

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

                X = Split(PCustAddress, ",")(0)
                Y = Split(PCustAddress, ",")(1)
                e.Graphics.DrawString(CustAddress, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)


                'find the number of lines in the customer address
                o = Nothing
                q = Nothing

                ' The same line count for the billing address, placing the post code and country
                ' below its last line.
                For Each Line As Object In CustAddressLines
                    o = Line
                    q += 1 'count the lines
                Next
                e.Graphics.DrawString(CustPostCode, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + (q * 19)) 'load the lines but transfer the post codes below
                e.Graphics.DrawString(CustCountry, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + ((q + 1) * 19))

            End If

            ' First-page column headings sit at 345, under the header blocks, while continuation
            ' pages draw them at 23.
            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 345) 'col 1
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 156, 345)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 572, 345)
            e.Graphics.DrawString("Unit", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 640, 345)
            e.Graphics.DrawString("Net", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 722, 345)

            e.Graphics.DrawLine(Pens.Black, 50, 369, 778, 369)


                ' Replaces the shared Settings connection and command to fetch the totals row of
                ' the invoice selected by FrmInvoice.InvIdNo.
                Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
                Settings.Sql = "SELECT [Sell], [Inc Sell], [Discount Amount], [Tax Total 1], [Tax Total 2], [Tax Total 3], [Discount Percent], [Invoice Text] FROM [tbInvoice] WHERE [Id]=?"
                Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
                Settings.Cmd.Parameters.AddWithValue("?", CInt(FrmInvoice.InvIdNo))
                Settings.Con.Open()

            Dim DiscAmount As Double = 0.0
            Dim TaxTotal1 As Object = 0
            Dim TaxTotal2 As Object = 0
            Dim TaxTotal3 As Object = 0
            Dim SubTotal As Double = 0.0
            Dim Sellex As Double
            Dim InvTxt As Object = Nothing

            ' CloseConnection ties the connection to the reader; the connection is also closed
            ' explicitly after the loop.
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)

            While Settings.Reader.Read
                ' Sell is the net amount and Inc Sell the gross. Their text is converted to Double
                ' implicitly, so these columns must hold numbers.
                Sellex = Settings.Reader("Sell").ToString
                DiscAmount = Settings.Reader("Discount Amount").ToString
                SubTotal = Settings.Reader("Inc Sell").ToString
                ' Tax totals are kept as currency strings, so formatting them again later returns
                ' the same text.
                TaxTotal1 = String.Format("{0:c}", Settings.Reader("Tax Total 1")).ToString
                TaxTotal2 = String.Format("{0:c}", Settings.Reader("Tax Total 2")).ToString
                TaxTotal3 = String.Format("{0:c}", Settings.Reader("Tax Total 3")).ToString
                InvTxt = Settings.Reader("Invoice Text").ToString

                If DiscAmount = 0.0 Then
                    DiscAmount = 0.0
                End If

                ' The discount line at 840 appears only for a nonzero discount, with the amount in
                ' red.
                If DiscAmount <> 0.0 Then
                    e.Graphics.DrawString("Disc " & Settings.Reader("Discount Percent") & "%:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 840)
                    e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(DiscAmount)), New Font("Arial", 10, FontStyle.Bold), Brushes.Red, 778, 840, Settings.AlignText)
                End If

                e.Graphics.DrawString("Net Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 860)
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(Sellex)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 860, Settings.AlignText)

                If Settings.Country = "Canadian ($)" Then
                    e.Graphics.DrawString("TAX:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 880)

                Else
                    e.Graphics.DrawString(Settings.TaxBand1Name & ":", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 880)

                End If

                e.Graphics.DrawString("Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 900)

                ' The tax figure reduces to Inc Sell minus Sell, because the discount terms
                ' cancel. With Inc Sell 120, Sell 100 and discount 10: 120 - 90 - 10 = 20, drawn
                ' beside the tax label at 880, with the gross 120 shown as Total at 900.
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(SubTotal - (Sellex - DiscAmount) - DiscAmount)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 880, Settings.AlignText)



                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(SubTotal)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 900, Settings.AlignText)

                ' Free invoice text prints at the left in 8-point type, level with the totals
                ' block.
                e.Graphics.DrawString(InvTxt, New Font("Arial", 8, FontStyle.Regular), Brushes.Black, 50, 842)

            End While

            Settings.Con.Close()
            ' Center alignment makes x 400 the middle of the heading. The format is rebuilt
            ' right-to-left straight after, for the amount column.
            Settings.AlignText.Alignment = StringAlignment.Center

            ' = = = = = = = = = = = = = = = 
            ' Account Summary Sub Region
            ' = = = = = = = = = = = = = = = 

            e.Graphics.DrawString("Account balances", New Font("Arial", 14, FontStyle.Bold), Brushes.Blue, 400, 954, Settings.AlignText)
            Settings.AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
            'line above acc summary
            e.Graphics.DrawLine(Pens.Blue, 312, 978, 488, 978)

            e.Graphics.DrawString("Paid on this invoice:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 540, 980)
            ' Amount paid is the invoice total less the amount still due, both parsed from the
            ' invoice form's text: a total of 150 and 40 due give 110.
            e.Graphics.DrawString(String.Format("{0:c}", CDbl(InvoiceForm.TxtTotal.Text) - CDbl(InvoiceForm.LblAmountDue.Text)).ToString, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 980, Settings.AlignText)

            e.Graphics.DrawString("This invoice balance:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 540, 1000)
            e.Graphics.DrawString(InvoiceForm.LblAmountDue.Text, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 1000, Settings.AlignText)
            'line above credit limit
            e.Graphics.DrawLine(Pens.Black, 538, 1019, 778, 1019)

            e.Graphics.DrawString("Account credit limit:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 540, 1020)
            e.Graphics.DrawString(InvoiceForm.LblCredLim.Text, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 1020, Settings.AlignText)

            e.Graphics.DrawString("Total account balance:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 540, 1040)
            e.Graphics.DrawString(String.Format("{0:c}", OutStanBalance), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 1040, Settings.AlignText)
            ' Customer name, account number and post code repeat at the left of the summary; the
            ' post code is labelled Zip Code for the United States setting.
            e.Graphics.DrawString("Customer Name: " & CustCompName, New Font("Times New Roman", 10, FontStyle.Regular), Brushes.Black, 50, 1000)
            e.Graphics.DrawString("Account No: " & CustAccNo, New Font("Times New Roman", 10, FontStyle.Regular), Brushes.Black, 50, 1020)

            e.Graphics.DrawString("--------------------------------------------------------------------------------------------------", New Font("Times New Roman", 16, FontStyle.Regular), Brushes.Black, 50, 1060)
            If Settings.Country = "United States ($)" Then
                e.Graphics.DrawString("Zip Code: " & CustPostCode, New Font("Times New Roman", 10, FontStyle.Regular), Brushes.Black, 50, 1040)
            Else
                e.Graphics.DrawString("Post Code: " & CustPostCode, New Font("Times New Roman", 10, FontStyle.Regular), Brushes.Black, 50, 1040)
            End If

            'show state, city, county tax
            Dim loc2 As Integer
            ' For the United States, the state, county and city rates print beside the totals at
            ' 860, 880 and 900, each line skipped when its rate is the string "0". With no county
            ' rate the state line moves to 880, so a state rate of 7 and a city rate of 1 print at
            ' 880 and 900.
            If Settings.Country = "United States ($)" Then
                loc2 = 860 'the row below net total floating
                If CustTax2 = "0" Then 'county region is not used
                    loc2 = 880
                End If

                If Not (CustTax1 = "0") Then
                    e.Graphics.DrawString(Settings.USState & " TAX at " & CustTax1 & "% = " & String.Format("{0:c}", TaxTotal1), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, loc2)
                End If
                If Not (CustTax2 = "0") Then
                    e.Graphics.DrawString("County TAX at " & CustTax2 & "% = " & String.Format("{0:c}", TaxTotal2), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 880)
                End If
                If Not (CustTax3 = "0") Then
                    e.Graphics.DrawString("City TAX at " & CustTax3 & "% = " & String.Format("{0:c}", TaxTotal3), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 900)
                End If
            End If


            ' Canada uses the same placement, labelled with the three tax band names.
            If Settings.Country = "Canadian ($)" Then
                Dim loc As Integer
                loc = 860
                If CustTax2 = "0" Then 'second tax region is not used
                    loc = 880
                End If

                If Not (CustTax1 = "0") Then
                    e.Graphics.DrawString(Settings.TaxBand1Name & " TAX at " & CustTax1 & "% = " & String.Format("{0:c}", TaxTotal1), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, loc)
                End If
                If Not (CustTax2 = "0") Then
                    e.Graphics.DrawString(Settings.TaxBand2Name & " TAX at " & CustTax2 & "% = " & String.Format("{0:c}", TaxTotal2), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 880)
                End If
                If Not (CustTax3 = "0") Then
                    e.Graphics.DrawString(Settings.TaxBand3Name & " TAX at " & CustTax3 & "% = " & String.Format("{0:c}", TaxTotal3), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 900)
                End If

            End If

            'extra line underneath the net total
            e.Graphics.DrawLine(Pens.Black, 698, 897, 778, 897)
            ' This double rule at 897 and 898 separates the Total row at 900 from the rows above
            ' it.
            e.Graphics.DrawLine(Pens.Black, 698, 898, 778, 898)
            ' Dashed rule at 913 closing the totals block, above the account summary.
            e.Graphics.DrawString("--------------------------------------------------------------------------------------------------", New Font("Times New Roman", 16, FontStyle.Regular), Brushes.Black, 50, 913)


                Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
                ' Item rows are read in ascending Id order for the current invoice.
                Settings.Sql = "SELECT [VAT Percent], [Stock Code], [Description], [Quantity], [Sell] FROM [tbInvoicePart] WHERE [DocumentId]=? ORDER BY [Id] ASC"
                Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
                Settings.Cmd.Parameters.AddWithValue("?", CInt(FrmInvoice.InvIdNo))
                Settings.Con.Open()
            ' When a page break occurs, this reader stays open after the handler returns and
            ' continuation pages read on from it. Settings.Reader, Cmd and Con must not be reused
            ' until the last page is printed.
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            ' Clears any held row flag left from an earlier print job before the first row is
            ' read.
            ItemRowPending = False
        End If

        Dim PCode As Object
        Dim PDes As Object
        Dim Pqty As Object
        Dim PSell As Object
        Dim PNet As Object

        ' OrElse skips Read while a row is held, so the row already read at the break is drawn
        ' rather than passed over.
        While ItemRowPending OrElse Settings.Reader.Read
            ItemRowPending = False
            ' The code is cut to 10 characters and the description to 60, so each fits its column.
            PCode = Microsoft.VisualBasic.Left(Settings.Reader("Stock Code"), 10).ToString
            PDes = Microsoft.VisualBasic.Left(Settings.Reader("Description"), 60).ToString
            Pqty = Settings.Reader("Quantity").ToString
            PSell = String.Format("{0:c}", Settings.Reader("Sell")).ToString
            ' Net is quantity times unit price, multiplied late-bound from the quantity text:
            ' quantity 3 at 2.50 gives 7.50 in currency format.
            PNet = String.Format("{0:c}", Pqty * Settings.Reader("Sell")).ToString
            ' A code of BLANK marks a description-only row: code, quantity, unit and net are
            ' cleared, so only the description prints.
            If PCode = "BLANK" Then
                PCode = Nothing
                Pqty = Nothing
                PSell = Nothing
                PNet = Nothing
            End If
            Using RowFont As New Font("Arial", 10, FontStyle.Regular)
                e.Graphics.DrawString(PCode, RowFont, Brushes.Black, 53, RowLocation)
                e.Graphics.DrawString(PDes, RowFont, Brushes.Black, 156, RowLocation)
                ' Quantity, unit and net are right-aligned, ending at 617, 698 and 778.
                e.Graphics.DrawString(Pqty, RowFont, Brushes.Black, 617, RowLocation, Settings.AlignText)
                e.Graphics.DrawString(PSell, RowFont, Brushes.Black, 698, RowLocation, Settings.AlignText)
                e.Graphics.DrawString(PNet, RowFont, Brushes.Black, 778, RowLocation, Settings.AlignText)
            End Using

            RowLocation += 16
            Row += 1

            ' Read runs here only once the limit is reached. With exactly 29 rows on the first
            ' page no second page follows, while with 30, row 30 is read here and printed first on
            ' page two.
            If Row >= MaxRows AndAlso Settings.Reader.Read Then
                ' The page ends only when a row is left. That row, already read, is printed first
                ' on the next page, so a list that just fills the page adds no empty one.
                ItemRowPending = True
                'bottom of the page
                e.Graphics.DrawLine(Pens.Black, 50, RowLocation + 2, 778, RowLocation + 2)
                e.HasMorePages = True
                ' Row restarts for the next page, and ReloadPage False makes the next call draw a
                ' continuation page.
                Row = 0
                ReloadPage = False

                ' Except for the United States setting, the email and web address lines are
                ' centered on x 400 in the footer of each break page. The format is then reset to
                ' right-to-left.
                If Not Settings.Country = "United States ($)" Then
                    Settings.AlignText.Alignment = StringAlignment.Center
                    '--------------------------------------
                    If Settings.UrCompanyEmail <> Nothing Then
                        e.Graphics.DrawString("Email us via " & Settings.UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1078, Settings.AlignText)
                    End If
                    If Settings.UrCompanyURL <> Nothing Then
                        e.Graphics.DrawString("Visit us at " & Settings.UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1093, Settings.AlignText)
                    End If
                    '--------------------------------------
                    Settings.AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
                End If
                ' Returns with the reader still open; the connection is closed only on the final
                ' page.
                Exit Sub
            End If

        End While
        ' Reached only once the reader has no more rows, so this call draws the last page.
        Settings.Con.Close()

        'End of the last page

        e.Graphics.DrawLine(Pens.Black, 50, RowLocation + 4, 778, RowLocation + 4)
        'legal info
        e.Graphics.DrawLine(Pens.Black, 50, 1074, 778, 1074)
        ' Three adjacent 1-point lines form a heavy rule above the footer, drawn on the last page
        ' only.
        e.Graphics.DrawLine(Pens.Black, 50, 1075, 778, 1075)
        e.Graphics.DrawLine(Pens.Black, 50, 1076, 778, 1076)

        ' The same centered email and web footer as on break pages, skipped for the United States
        ' setting.
        If Settings.Country <> "United States ($)" Then
            Settings.AlignText.Alignment = StringAlignment.Center

            'Bottom of page

            If Settings.UrCompanyEmail <> Nothing Then
                e.Graphics.DrawString("Email us via " & Settings.UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1078, Settings.AlignText)
            End If

            If Settings.UrCompanyURL <> Nothing Then
                e.Graphics.DrawString("Visit us at " & Settings.UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1093, Settings.AlignText)
            End If

            Settings.AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
        'alignment off for numeric columns
        End If


        'dont forget to reset ok
        ResetPage()
    End Sub


End Class

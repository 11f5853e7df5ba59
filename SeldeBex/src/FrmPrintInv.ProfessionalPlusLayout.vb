' Prints the Professional Plus invoice layout, one page per PrintPage event, and the ReloadPage
' flag chooses between the full first page and a continuation page. The full page draws the logo,
' document title, company and customer blocks and item grid. It then reads one tbInvoice record to
' draw the totals, tax lines and message box, and opens a reader on the tbInvoicePart rows. The
' reader, RowLocation, Row and ItemRowPending are form fields kept between events, so each later
' page resumes the same reader where the previous page stopped. When the rows run out, the
' connection is closed and ResetPage is called.
Imports System.Data.OleDb
Partial Public Class FrmPrintInv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per printed page, and setting e.HasMorePages before returning makes the print
    ''' document raise it again for the next page. Both branches fall through to the shared item
    ''' loop, which draws rows at RowLocation until MaxRows is reached or the reader is exhausted.
    ''' </summary>
    Private Sub PrnProPlusInv_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnProPlusInv.PrintPage


        'Creat new Large String Format Variable ----------------------------------------------------------------
        AlignText = New System.Drawing.StringFormat(StringFormatFlags.DirectionRightToLeft)


        'Draw Items Section on every page not just the first ---------------------------------------------------

        If ReloadPage = False Then
            ' On a continuation page the grid starts at y=20 and its header strip ends at 44, so
            ' rows start at 48. With 16-pixel spacing and 63 rows, the last row sits at 48 + 62×16
            ' = 1040, inside the box bottom at 1070. The full-layout path does not set RowLocation
            ' and MaxRows here, so they keep the values they already hold.
            RowLocation = 48
            MaxRows = 63
            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 23)
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 156, 23)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 572, 23)
            e.Graphics.DrawString("Unit", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 640, 23)
            e.Graphics.DrawString("Net", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 722, 23)
            ' The box spans 50..778 across and 20..1070 down, and the column lines below use the
            ' same x positions as the first page's grid so the columns line up across pages.
            e.Graphics.DrawRectangle(Pens.Black, 50, 20, 728, 1050)
            e.Graphics.DrawLine(Pens.Black, 50, 44, 778, 44)
            e.Graphics.DrawLine(Pens.Black, 154, 20, 154, 1070)
            e.Graphics.DrawLine(Pens.Black, 560, 20, 560, 1070)
            e.Graphics.DrawLine(Pens.Black, 617, 20, 617, 1070)
            e.Graphics.DrawLine(Pens.Black, 698, 20, 698, 1070)
        Else


            'Company Logo ------------------------------------------------------------------------------------------
            Load_CompanyLogo()
            ' A failure while drawing the logo is skipped so the rest of the page still prints,
            ' and On Error GoTo 0 below restores normal error handling for everything after it.
            On Error Resume Next
            e.Graphics.DrawImage(UrCompanyLogo, 15, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)
            On Error GoTo 0


            'Header ------------------------------------------------------------------------------------------------


            e.Graphics.DrawLine(Pens.Blue, 10, 133, 615, 133)
            ' These six blue lines form a thick band at y=133..136 and a thin one at 139..140,
            ' running from the left margin to just before the title. The right-hand pieces drawn
            ' for each title continue the band past the title text.
            e.Graphics.DrawLine(Pens.Blue, 10, 134, 615, 134)
            e.Graphics.DrawLine(Pens.Blue, 10, 135, 615, 135)
            e.Graphics.DrawLine(Pens.Blue, 10, 136, 615, 136)
            e.Graphics.DrawLine(Pens.Blue, 10, 139, 615, 139)
            e.Graphics.DrawLine(Pens.Blue, 10, 140, 615, 140)

            ' Total here is the form-level value, not the per-row Total declared inside the item
            ' loop. A leading minus sign makes the title "Refund" whatever document type is
            ' selected.
            If Microsoft.VisualBasic.Left(Total, 1) = "-" Then
                e.Graphics.DrawString("Refund", New Font("Arial", 24, FontStyle.Regular), Brushes.Blue, 622, 118)
                e.Graphics.DrawLine(Pens.Blue, 740, 133, 795, 133)
                e.Graphics.DrawLine(Pens.Blue, 740, 134, 795, 134)
                e.Graphics.DrawLine(Pens.Blue, 740, 135, 795, 135)
                e.Graphics.DrawLine(Pens.Blue, 740, 136, 795, 136)
                e.Graphics.DrawLine(Pens.Blue, 740, 139, 795, 139)
                e.Graphics.DrawLine(Pens.Blue, 740, 140, 795, 140)
            Else

                ' For Australia and New Zealand the title reads "Tax Invoice", which is wider, so
                ' the right-hand band pieces starting at x=740 are left out for those countries.
                If CmbBoxDocText.Text = "Invoice" Then
                    If Country = "Australian ($)" Or Country = "New Zealand ($)" Then
                        e.Graphics.DrawString("Tax Invoice", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 612, 118)
                    Else
                        e.Graphics.DrawString("Invoice", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 622, 118)
                    End If
                    If Not (Country = "Australian ($)" Or Country = "New Zealand ($)") Then
                        e.Graphics.DrawLine(Pens.Blue, 740, 133, 795, 133)
                        e.Graphics.DrawLine(Pens.Blue, 740, 134, 795, 134)
                        e.Graphics.DrawLine(Pens.Blue, 740, 135, 795, 135)
                        e.Graphics.DrawLine(Pens.Blue, 740, 136, 795, 136)
                        e.Graphics.DrawLine(Pens.Blue, 740, 139, 795, 139)
                        e.Graphics.DrawLine(Pens.Blue, 740, 140, 795, 140)
                    End If
                End If

                If CmbBoxDocText.Text = "Pro Forma" Then
                    e.Graphics.DrawString("Pro Forma", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 612, 118)
                    ' Longer titles end further right, so the band here resumes only at x=780
                    ' instead of 740. The Credit Note and Sales Order titles get no right-hand
                    ' band at all.
                    e.Graphics.DrawLine(Pens.Blue, 780, 133, 795, 133)
                    e.Graphics.DrawLine(Pens.Blue, 780, 134, 795, 134)
                    e.Graphics.DrawLine(Pens.Blue, 780, 135, 795, 135)
                    e.Graphics.DrawLine(Pens.Blue, 780, 136, 795, 136)
                    e.Graphics.DrawLine(Pens.Blue, 780, 139, 795, 139)
                    e.Graphics.DrawLine(Pens.Blue, 780, 140, 795, 140)
                End If

                If CmbBoxDocText.Text = "Cash Sale" Then
                    e.Graphics.DrawString("Cash Sale", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 618, 118)
                    e.Graphics.DrawLine(Pens.Blue, 780, 133, 795, 133)
                    e.Graphics.DrawLine(Pens.Blue, 780, 134, 795, 134)
                    e.Graphics.DrawLine(Pens.Blue, 780, 135, 795, 135)
                    e.Graphics.DrawLine(Pens.Blue, 780, 136, 795, 136)
                    e.Graphics.DrawLine(Pens.Blue, 780, 139, 795, 139)
                    e.Graphics.DrawLine(Pens.Blue, 780, 140, 795, 140)
                End If

                If CmbBoxDocText.Text = "Reminder" Then
                    e.Graphics.DrawString("Reminder", New Font("Arial", 24, FontStyle.Underline), Brushes.Red, 618, 118)
                    e.Graphics.DrawLine(Pens.Blue, 780, 133, 795, 133)
                    e.Graphics.DrawLine(Pens.Blue, 780, 134, 795, 134)
                    e.Graphics.DrawLine(Pens.Blue, 780, 135, 795, 135)
                    e.Graphics.DrawLine(Pens.Blue, 780, 136, 795, 136)
                    e.Graphics.DrawLine(Pens.Blue, 780, 139, 795, 139)
                    e.Graphics.DrawLine(Pens.Blue, 780, 140, 795, 140)
                End If

                If CmbBoxDocText.Text = "Credit Note" Then
                    e.Graphics.DrawString("Credit Note", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 618, 118)
                End If

                If CmbBoxDocText.Text = "Sales Order" Then
                    e.Graphics.DrawString("Sales Order", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 613, 118)
                End If

            End If


            'Our Company Details -----------------------------------------------------------------------------------

            e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 778, 10, AlignText)                  'Our Co. Name
            ' Company lines use the right-to-left format at x=778, so each line ends at the right
            ' edge of the item grid rather than starting there.
            e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 30, AlignText)           'Address Line 1
            e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 50, AlignText)           'Address Line 2
            e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 70, AlignText)           'Address Line 3
            e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 90, AlignText)           'Address Line 4

            ' When the fourth address line is empty, the fifth moves up into its slot at y=90 so
            ' no gap is left between the lines.
            If UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 90, AlignText)       'Address Line 5
            Else
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 110, AlignText)      'Address Line 5
            End If

            e.Graphics.DrawString("Tel: " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 170)
            ' Fax, registration and VAT numbers are drawn only when present, but their slots are
            ' fixed, so an absent fax leaves a blank line instead of moving the lines below it up.
            If Not UrCompanyFax = Nothing Then
                e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 190)
            End If

            If Not UrCompanyNumber = Nothing Then
                e.Graphics.DrawString(RegName & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 220)      'Our Reg No
            End If

            If Not UrCompanyVATNumber = Nothing Then
                e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 240)  'Our VAT No
            End If

            ' Only the label prefix changes with the document type, and the number is always
            ' InvPrefix joined to InvNo. Every other type, including Credit Note and Reminder,
            ' uses the invoice labels.
            If CmbBoxDocText.Text = "Sales Order" Then
                e.Graphics.DrawString("SO No: " & InvPrefix & InvNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 580, 275)        'Sales Order No
                e.Graphics.DrawString("SO Date: " & InvDate, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 580, 295)                'Sales Order Date
            Else
                If CmbBoxDocText.Text = "Pro Forma" Then
                    e.Graphics.DrawString("PF No: " & InvPrefix & InvNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 580, 275)    'Pro Forma No
                    e.Graphics.DrawString("PF Date: " & InvDate, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 580, 295)            'Pro Forma Date
                Else
                    e.Graphics.DrawString("Inv No: " & InvPrefix & InvNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 580, 275)   'Invoice No
                    e.Graphics.DrawString("Inv Date: " & InvDate, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 580, 295)           'Invoice Date
                End If
            End If

            ' The due date is InvDate plus CreditDays, so 30 credit days print a date 30 days
            ' after the invoice date. It is shown unless the invoice form's credit-limit label
            ' reads zero formatted as currency.
            If Not InvoiceForm.LblCredLim.Text = String.Format("{0:c}", 0.0) Then
                e.Graphics.DrawString("Date Due: " & InvDate.AddDays(CreditDays), New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 580, 315)
            End If

            e.Graphics.DrawString("Acc No: " & CustAccNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 55, 316)                    'Customer Account No


            'Customer Billing Address ------------------------------------------------------------------------------
            If ChkBoxUseDelAddress.Checked = True Then

                ' With no contact name, the company name drops from 160 to 180 and takes the
                ' contact's slot, so the block has no hole.
                If CustDelName = Nothing Then
                    e.Graphics.DrawString(CustDelCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 70, 180)                   'Customer Company Name
                Else
                    e.Graphics.DrawString(CustDelCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 70, 160)                   'Customer Company Name
                End If

                e.Graphics.DrawString(CustDelName, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 70, 180)                        'Customer Contact Name
                e.Graphics.DrawString(CustDelAddress, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 70, 200)                     'Customer Address
                Dim count As Object = Nothing
                Dim CustDelAddressLinesTotal As Object = Nothing

                ' The address lines are counted by enumerating CustDelAddressLines. The counter
                ' starts as Nothing, which late-bound arithmetic treats as zero.
                For Each count In CustDelAddressLines
                    CustDelAddressLinesTotal = CustDelAddressLinesTotal + 1
                Next

                ' The postcode sits below the address at 19 pixels per line, so three lines give
                ' 200 + 3×19 = 257. With no lines the count stays Nothing, multiplies to zero, and
                ' the postcode lands at 200.
                e.Graphics.DrawString(CustDelPostCode, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 70, 200 + (CustDelAddressLinesTotal * 19))   'Customer PostCode
            Else

                ' Uses the same layout as the delivery branch, but with the billing fields.
                If CustName = Nothing Then
                    e.Graphics.DrawString(CustCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 70, 180)                         'Customer Company Name
                Else
                    e.Graphics.DrawString(CustCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 70, 160)                         'Customer Company Name
                End If

                e.Graphics.DrawString(CustName, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 70, 180)                              'Customer Contact Name
                e.Graphics.DrawString(CustAddress, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 70, 200)                           'Customer Address
                Dim count As Object = Nothing
                Dim CustAddressLinesTotal As Object = Nothing

                For Each count In CustAddressLines
                    CustAddressLinesTotal = CustAddressLinesTotal + 1
                Next

                e.Graphics.DrawString(CustPostCode, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 70, 200 + (CustAddressLinesTotal * 19)) 'Customer PostCode
            End If

            'Items Section -----------------------------------------------------------------------------------------
            'headings Field

            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 345)
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 156, 345)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 572, 345)
            e.Graphics.DrawString("Unit", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 640, 345)
            e.Graphics.DrawString("Net", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 722, 345)

            'Items Field
            e.Graphics.DrawRectangle(Pens.Black, 50, 340, 728, 640)                                          'Left, Top, Width, Height
            ' The first-page grid runs from 340 to 980, with the header strip ending at 369. Its
            ' column lines share x positions with the continuation page.
            e.Graphics.DrawLine(Pens.Black, 50, 369, 778, 369)

            'Items Section Vertical Lines

            e.Graphics.DrawLine(Pens.Black, 154, 340, 154, 980)
            e.Graphics.DrawLine(Pens.Black, 560, 340, 560, 980)
            e.Graphics.DrawLine(Pens.Black, 617, 340, 617, 980)
            e.Graphics.DrawLine(Pens.Black, 698, 340, 698, 980)

            'Get Total Info ----------------------------------------------------------------------------------------

            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            ' Reads the document's totals record by its Id. OleDb parameters are positional, so
            ' the single "?" takes InvIdNo. The reader is opened with CloseConnection, so closing
            ' it also closes Con.
            Sql = "SELECT [Sell], [Inc Sell], [Discount Amount], [Tax Total 1], [Tax Total 2], [Tax Total 3], [Discount Percent], [Invoice Text] FROM [tbInvoice] WHERE [Id]=?"
            Cmd = New OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("?", CInt(FrmInvoice.InvIdNo))
            Con.Open()
            ' The tax variables start at zero, so the breakdown drawn after this loop still has
            ' values if no record matches the Id.
            Dim vDiscountAmount As Object = 0
            Dim vTax1 As Object = 0
            Dim vTax2 As Object = 0
            Dim vTax3 As Object = 0
            Dim vSell As Object
            Dim vIncSell As Object
            Dim vInvoiceText As Object

            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            While Reader.Read

                ' The fields are taken as text, and the arithmetic further down relies on
                ' late-bound conversion of these strings back to numbers.
                vSell = Reader("Sell").ToString
                vDiscountAmount = Reader("Discount Amount").ToString
                vIncSell = Reader("Inc Sell").ToString
                TempTotal = vSell

                ' Tax totals are kept as currency-formatted text for the breakdown lines drawn
                ' after the loop.
                vTax1 = String.Format("{0:c}", Reader("Tax Total 1")).ToString
                vTax2 = String.Format("{0:c}", Reader("Tax Total 2")).ToString
                vTax3 = String.Format("{0:c}", Reader("Tax Total 3")).ToString

                vInvoiceText = Reader("Invoice Text").ToString

                ' An empty discount becomes zero, and the discount label and its red amount appear
                ' only when the amount is non-zero.
                If vDiscountAmount = Nothing Then vDiscountAmount = 0.0
                If Not vDiscountAmount = 0.0 Then
                    e.Graphics.DrawString("Disc " & Reader("Discount Percent") & "%:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 980)
                    e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(vDiscountAmount)), New Font("Arial", 10, FontStyle.Bold), Brushes.Red, 778, 980, AlignText)
                End If

                ' Labels start at x=625 and amounts are right-aligned at 778, one 20-pixel row
                ' each: discount at 980, net at 1000, tax at 1020 and total at 1040.
                e.Graphics.DrawString("Net Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1000)

                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(vSell)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 1000, AlignText)

                ' Canada gets a generic "TAX:" label because its bands are itemised in the
                ' breakdown below, while other countries use the first tax band's name.
                If Country = "Canadian ($)" Then
                    e.Graphics.DrawString("TAX:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1020)
                Else
                    e.Graphics.DrawString(TaxBand1Name & ":", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1020)
                End If

                e.Graphics.DrawString("Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1040)
                ' The tax amount works out as Inc Sell minus Sell because the discount cancels.
                ' For example, with Inc Sell 120, Sell 100 and discount 10 it is 120 − (100 − 10)
                ' − 10 = 20. It is drawn at y=1020 beside the tax label, and the gross amount
                ' follows at 1040.
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(vIncSell - (vSell - vDiscountAmount) - vDiscountAmount)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 1020, AlignText)

                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(vIncSell)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 1040, AlignText)


                'Invoice Package Message Box ---------------------------------------------------------------------

                e.Graphics.DrawRectangle(Pens.Black, 698, 980, 80, 80)
                ' The box covers 698..778 by 980..1060 behind the totals, and the doubled line at
                ' 1038..1039 sets off the final total. The invoice text itself prints in small
                ' type at the grid's left edge, below the item rows.
                e.Graphics.DrawLine(Pens.Black, 698, 1038, 778, 1038)
                e.Graphics.DrawLine(Pens.Black, 698, 1039, 778, 1039)
                e.Graphics.DrawString(vInvoiceText, New Font("Arial", 8, FontStyle.Regular), Brushes.Black, 50, 982)

            End While
            Con.Close()

            'Tax Breakdown -----------------------------------------------------------------------------------------

            If Country = "United States ($)" Then
                ' The first band normally sits at 1000. When the county rate is "0" its 1020 slot
                ' is free, so the state line moves down to 1020, directly above the city line at
                ' 1040.
                Dim VatLine1 As Integer = 1000
                If CustTax2 = "0" Then VatLine1 = 1020

                If Not CustTax1 = "0" Then
                    e.Graphics.DrawString(USState & " TAX at " & CustTax1 & "% = " & String.Format("{0:c}", vTax1), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, VatLine1)
                End If

                If Not CustTax2 = "0" Then
                    e.Graphics.DrawString("County TAX at " & CustTax2 & "% = " & String.Format("{0:c}", vTax2), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 1020)
                End If

                If Not CustTax3 = "0" Then
                    e.Graphics.DrawString("City TAX at " & CustTax3 & "% = " & String.Format("{0:c}", vTax3), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 1040)
                End If
            End If

            If Country = "Canadian ($)" Then
                ' Canada uses the same three-slot layout, but labels each line with the configured
                ' tax band names.
                Dim VatLine1 As Integer = 1000
                If CustTax2 = "0" Then VatLine1 = 1020

                If Not CustTax1 = "0" Then
                    e.Graphics.DrawString(TaxBand1Name & " TAX at " & CustTax1 & "% = " & String.Format("{0:c}", vTax1), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, VatLine1)
                End If
                If Not CustTax2 = "0" Then
                    e.Graphics.DrawString(TaxBand2Name & " TAX at " & CustTax2 & "% = " & String.Format("{0:c}", vTax2), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 1020)
                End If
                If Not CustTax3 = "0" Then
                    e.Graphics.DrawString(TaxBand3Name & " TAX at " & CustTax3 & "% = " & String.Format("{0:c}", vTax3), New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 1040)
                End If
            End If

            'Total Section
            e.Graphics.DrawLine(Pens.Black, 50, 1064, 778, 1064)
            ' A three-pixel rule at 1064..1066 closes the page just under the totals.
            e.Graphics.DrawLine(Pens.Black, 50, 1065, 778, 1065)
            e.Graphics.DrawLine(Pens.Black, 50, 1066, 778, 1066)

            ' Contact lines print only for layouts other than the United States. Centre alignment
            ' combined with the right-to-left flag centres each line on x=400. AlignText is
            ' rebuilt afterwards so the item rows get their right-anchored numbers back.
            If Not Country = "United States ($)" Then
                'Text Positioning ----------------------------------------------------------------------------------------
                AlignText.Alignment = StringAlignment.Center
                If Not UrCompanyEmail = Nothing Then
                    e.Graphics.DrawString("Email us via " & UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1068, AlignText)
                End If

                If Not UrCompanyURL = Nothing Then
                    e.Graphics.DrawString("Visit us at " & UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1083, AlignText)
                End If
                AlignText = New System.Drawing.StringFormat(StringFormatFlags.DirectionRightToLeft)
            End If


            'Items
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            ' Item rows are read in Id order, and this reader stays open across PrintPage events
            ' until the last row is printed.
            Sql = "SELECT [VAT Percent], [Stock Code], [Description], [Quantity], [Sell] FROM [tbInvoicePart] WHERE [DocumentId]=? ORDER BY [Id] ASC"
            Cmd = New OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("?", CInt(FrmInvoice.InvIdNo))
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            ' A fresh reader has no row read in advance, so the loop must call Read for the first
            ' one.
            ItemRowPending = False
        End If

        ' ItemRowPending is set when the previous page read a row it had no room for. OrElse then
        ' skips Read, so that row is printed first instead of being passed over.
        While ItemRowPending OrElse Reader.Read
            ItemRowPending = False
            ' Stock codes are cut to 10 characters and descriptions to 60 so they fit their
            ' columns.
            Dim StockCode As Object = Microsoft.VisualBasic.Left(Reader("Stock Code"), 10).ToString
            Dim Desc As Object = Microsoft.VisualBasic.Left(Reader("Description"), 60).ToString
            Dim Qty As Object = Reader("Quantity").ToString
            Dim Price As Object = String.Format("{0:c}", Reader("Sell")).ToString
            ' The line total is quantity times unit sell, and because Qty is text the
            ' multiplication relies on late-bound conversion. For example, "3" × 2.50 gives 7.50,
            ' shown in currency format.
            Dim Total As Object = String.Format("{0:c}", Qty * Reader("Sell")).ToString

            ' A row whose stock code is "BLANK" prints only its description, which puts a line of
            ' free text in the grid with no code, quantity or amounts.
            If StockCode = "BLANK" Then
                StockCode = Nothing
                Qty = Nothing
                Price = Nothing
                Total = Nothing
            End If

            ' The numeric columns use the right-to-left format, so each value ends at its column's
            ' right boundary: quantity at 617, price at 698 and total at 778.
            Using RowFont As New Font("Arial", 10, FontStyle.Regular)
                e.Graphics.DrawString(StockCode, RowFont, Brushes.Black, 53, RowLocation)                           'Stock Code
                e.Graphics.DrawString(Desc, RowFont, Brushes.Black, 156, RowLocation)                               'Description
                e.Graphics.DrawString(Qty, RowFont, Brushes.Black, 617, RowLocation, AlignText)                     'Quantity
                e.Graphics.DrawString(Price, RowFont, Brushes.Black, 698, RowLocation, AlignText)                   'Price
                e.Graphics.DrawString(Total, RowFont, Brushes.Black, 778, RowLocation, AlignText)                   'Total
            End Using
            ' Each row moves down 16 pixels and counts towards MaxRows.
            RowLocation = RowLocation + 16
            Row = Row + 1

            ' If the row variable is equal or greater than maxrows variable
            If Row >= MaxRows AndAlso Reader.Read Then
                ' The page ends only when a row is left. That row, already read, is printed first
                ' on the next page, so a list that just fills the page adds no empty one.
                ItemRowPending = True
                ' Row goes back to zero for the next page's count, and clearing ReloadPage sends
                ' later pages to the continuation branch. Leaving the method here keeps Reader and
                ' Con open for the next event.
                e.HasMorePages = True
                Row = 0
                ReloadPage = False
                Exit Sub
            End If

        End While
        ' This point is reached only after the reader is exhausted. HasMorePages stays false for
        ' this page, which ends the print job, and ResetPage runs after the last page.
        Con.Close()
        ResetPage()
    End Sub

End Class

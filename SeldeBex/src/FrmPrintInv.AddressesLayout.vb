' Prints a standard invoice page that also carries a delivery-address section at its foot, as the
' PrintPage handler of the PrnStdInvAddress print document. The first page draws the title, the
' sender and customer details, and the totals, with most header positions read from "X,Y" strings.
' It then opens a reader over the invoice's part rows and prints them until the row limit is
' reached. When more rows remain, the handler leaves that reader open, sets HasMorePages and
' clears ReloadPage. The next call then skips the header and jumps straight into the row loop, so
' Row, RowLocation, MaxRows, ReloadPage, ItemRowPending and Settings.Reader carry state from one
' page to the next.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Drawing.Text
Partial Public Class FrmPrintInv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called once per printed page. The first page is taken when ReloadPage is True and
    ''' continuation pages when it is False. The 29-row limit set first applies only to the first
    ''' page, because its header and address blocks leave room for fewer item lines.
    ''' </summary>
    Private Sub PrnStdInvAddress_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnStdInvAddress.PrintPage
        'Reset Text Alignments
        Settings.AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
        ' Set the number of rows to print.
        MaxRows = 29
        ' Continuation page: it gets a short column header at the top and a 63-row limit starting
        ' at y=48, so 63 rows of 16 units end near y=1056.
        If ReloadPage = False Then
            RowLocation = 48
            MaxRows = 63
            e.Graphics.DrawString("Item Code", New Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 23)
            e.Graphics.DrawString("Description", New Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, 156, 23)
            e.Graphics.DrawString("Qty", New Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, 572, 23)
            e.Graphics.DrawString("Unit", New Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, 640, 23)
            e.Graphics.DrawString("Net", New Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, 722, 23)
            e.Graphics.DrawLine(Pens.Black, 50, 44, 778, 44)
            ' Jumps into the middle of the row loop below. The reader left open by the previous
            ' page is reused here, and neither query is run again.
            GoTo NextLine
        End If
        ' The logo position comes from a comma-separated "X,Y" string, as do all the positioned
        ' fields below. Split(...)(0) gives X and Split(...)(1) gives Y.
        Call Settings.Load_CompanyLogo()
        ' Under Resume Next, a failing statement is skipped, such as a position string with no
        ' comma or a missing logo. X and Y then keep whatever values they held before.
        On Error Resume Next
        X = Split(Logo, ",")(0) : Y = Split(Logo, ",")(1)
        e.Graphics.DrawImage(Settings.UrCompanyLogo, X, Y, Settings.UrCompanyLogoWidth, settings.urcompanylogoHeight)
        On Error GoTo 0
        ' Print Invoice Header and Text
        On Error Resume Next
        ' Error skipping stays on from here through the address, telephone, fax, registration, VAT
        ' and PO blocks, until the On Error GoTo 0 after the PO block.
        X = Split(InvText, ",")(0) : Y = Split(InvText, ",")(1)
        ' A total whose text starts with "-" always prints "Refund", whatever document type is
        ' chosen in the combo box.
        If Microsoft.VisualBasic.Left(Total, 1) = "-" Then
            e.Graphics.DrawString("Refund", New Drawing.Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X, Y)
        Else
            If CmbBoxDocText.Text = "Invoice" Then
                ' "Invoice" becomes "Tax Invoice" only for the Australian and New Zealand country
                ' settings. The other titles are shifted left by 10 to 22 units so that their
                ' longer text lines up.
                If Settings.Country = "Australian ($)" Or Settings.Country = "New Zealand ($)" Then
                    e.Graphics.DrawString("Tax Invoice", New Drawing.Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X, Y)
                Else
                    e.Graphics.DrawString("Invoice", New Drawing.Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X, Y)
                End If
            End If
            If CmbBoxDocText.Text = "Pro Forma" Then
                e.Graphics.DrawString("Pro Forma", New Drawing.Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X - 10, Y)
            End If
            If CmbBoxDocText.Text = "Cash Sale" Then
                e.Graphics.DrawString("Cash Sale", New Drawing.Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X - 10, Y)
            End If
            If CmbBoxDocText.Text = "Reminder" Then
                e.Graphics.DrawString("Reminder", New Drawing.Font("Arial", 24, FontStyle.Underline), Brushes.Red, X - 14, Y)
            End If
            If CmbBoxDocText.Text = "Credit Note" Then
                e.Graphics.DrawString("Credit Note", New Drawing.Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X - 22, Y)
            End If
            If CmbBoxDocText.Text = "Sales Order" Then
                e.Graphics.DrawString("Sales Order", New Drawing.Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X - 22, Y)
            End If
        End If
        ' Print Urs Company Name
        X = Split(UrCompName, ",")(0) : Y = Split(UrCompName, ",")(1)
        e.Graphics.DrawString(Settings.UrCompanyName, New Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
        ' Print Urs Address
        X = Split(UrAddress, ",")(0) : Y = Split(UrAddress, ",")(1)
        e.Graphics.DrawString(Settings.UrCompanyAddress1, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
        e.Graphics.DrawString(Settings.UrCompanyAddress2, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 20)
        e.Graphics.DrawString(Settings.UrCompanyAddress3, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 40)
        e.Graphics.DrawString(Settings.UrCompanyAddress4, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 60)
        If Settings.UrCompanyAddress4 = Nothing Then
            e.Graphics.DrawString(Settings.UrCompanyAddress5, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 60)
        Else
            e.Graphics.DrawString(Settings.UrCompanyAddress5, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 80)
        End If
        ' Print Urs Telephone Number
        X = Split(Telephone, ",")(0) : Y = Split(Telephone, ",")(1)
        e.Graphics.DrawString("Tel:  " & Settings.UrCompanyTelephone, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
        ' Print Urs Fax Number
        If (Not Settings.UrCompanyFax = Nothing) Then
            X = Split(Fax, ",")(0) : Y = Split(Fax, ",")(1)
            e.Graphics.DrawString("Fax: " & Settings.UrCompanyFax, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
        End If
        ' Print Urs Company Number if it exists
        If (Not Settings.UrCompanyNumber = Nothing) Then
            X = Split(Company, ",")(0) : Y = Split(Company, ",")(1)
            e.Graphics.DrawString(Settings.RegName & Settings.UrCompanyNumber, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
        End If
        ' Print Urs VAT Number if it exists
        If (Not Settings.UrCompanyVATNumber = Nothing) Then
            X = Split(Vat, ",")(0) : Y = Split(Vat, ",")(1)
            e.Graphics.DrawString("VAT No: " & Settings.UrCompanyVATNumber, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
        End If
        ' Print Cust PO Numb if it exists
        If (Not CustPONo = Nothing) Then
            On Error Resume Next
            X = Split(PCustPONo, ",")(0) : Y = Split(PCustPONo, ",")(1)
            ' CustPONo holds up to two lines: the first is the PO number and the second is the
            ' reference number. With only one line, index (1) raises an error, which Resume Next
            ' skips, so no reference line is drawn.
            If Split(CustPONo, vbNewLine)(0) <> Nothing Then
                e.Graphics.DrawString("Cust PO No: " & Split(CustPONo, vbNewLine)(0), New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If
            If Split(CustPONo, vbNewLine)(1) <> Nothing Then
                e.Graphics.DrawString("Cust Ref No: " & Split(CustPONo, vbNewLine)(1), New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 20)
            End If
            On Error GoTo 0
        End If
        ' Errors are raised again from here on, so a malformed position string in the
        ' document-number, date or address blocks stops the print.
        On Error GoTo 0
        'Print Invoice No & Date (or Sales Order No & Date)
        If CmbBoxDocText.Text = "Sales Order" Then
            X = Split(PInvNo, ",")(0) : Y = Split(PInvNo, ",")(1)
            e.Graphics.DrawString("SO No: " & Settings.InvPrefix & InvNo, New Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            X = Split(PInvDate, ",")(0) : Y = Split(PInvDate, ",")(1)
            e.Graphics.DrawString("SO Date: " & InvDate, New Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
        Else
            X = Split(PInvNo, ",")(0) : Y = Split(PInvNo, ",")(1)
            e.Graphics.DrawString("Inv No: " & Settings.InvPrefix & InvNo, New Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            X = Split(PInvDate, ",")(0) : Y = Split(PInvDate, ",")(1)
            e.Graphics.DrawString("Inv Date: " & InvDate, New Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
        End If
        ' Print Date Due
        If (Not InvoiceForm.LblCredLim.Text = String.Format("{0:c}", Val(0))) Then
            ' The due date is printed unless the invoice form's credit limit label reads as zero
            ' in currency format. It is computed as InvDate plus Settings.CreditDays, so 30 credit
            ' days on an invoice dated the 1st gives the 31st.
            X = Split(DateDue, ",")(0) : Y = Split(DateDue, ",")(1)
            e.Graphics.DrawString("Date Due: " & InvDate.AddDays(Settings.CreditDays), New Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
        End If
        ' Print Acc Num
        X = Split(AccNo, ",")(0) : Y = Split(AccNo, ",")(1)
        e.Graphics.DrawString("Acc No: " & CustAccNo, New Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
        ' Print Customers Address Block
        'Set Count to Nothing so Customer Address Doesn't overlap previous address
        Dim CustAddLine As Object : Dim Count As Object
        ' Count is a late-bound Object starting at Nothing, and Count + 1 turns it into a number.
        ' It must be cleared before each counting loop so that an earlier count does not push the
        ' next block down.
        CustAddLine = Nothing : Count = Nothing
        If ChkBoxUseDelAddress.Checked = True Then
            'Print Delivery Address Only
            X = Split(PCustCompName, ",")(0) : Y = Split(PCustCompName, ",")(1)
            ' Without a contact name, the company name is dropped 20 units lower, toward the space
            ' the contact line would use.
            If CustDelName = Nothing Then
                e.Graphics.DrawString(CustDelCompName, New Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y + 20)
            Else
                e.Graphics.DrawString(CustDelCompName, New Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            End If
            X = Split(CustContName, ",")(0) : Y = Split(CustContName, ",")(1)
            e.Graphics.DrawString(CustDelName, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            X = Split(PCustAddress, ",")(0) : Y = Split(PCustAddress, ",")(1)
            e.Graphics.DrawString(CustDelAddress, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            CustAddLine = Nothing : Count = Nothing
            'Print Additional Delivery Address Lines
            For Each CustAddLine In CustDelAddressLines
                Count = Count + 1
            Next
            e.Graphics.DrawString(CustDelPostCode, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + (Count * 19))
            e.Graphics.DrawString(CustCountry, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + ((Count + 1) * 19))
        Else
            'Print Normal Billing Address
            X = Split(PCustCompName, ",")(0) : Y = Split(PCustCompName, ",")(1)
            If CustName = Nothing Then
                e.Graphics.DrawString(CustCompName, New Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y + 20)
            Else
                e.Graphics.DrawString(CustCompName, New Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            End If
            X = Split(CustContName, ",")(0) : Y = Split(CustContName, ",")(1)
            e.Graphics.DrawString(CustName, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            X = Split(PCustAddress, ",")(0) : Y = Split(PCustAddress, ",")(1)
            e.Graphics.DrawString(CustAddress, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            CustAddLine = Nothing : Count = Nothing
            'Print Additional Address Lines
            For Each CustAddLine In CustAddressLines
                Count = Count + 1
            Next
            e.Graphics.DrawString(CustPostCode, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + (Count * 19))
            e.Graphics.DrawString(CustCountry, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + ((Count + 1) * 19))
        End If
        'Print Labels
        e.Graphics.DrawString("Item Code", New Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 345)
        e.Graphics.DrawString("Description", New Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, 156, 345)
        e.Graphics.DrawString("Qty", New Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, 572, 345)
        e.Graphics.DrawString("Unit", New Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, 640, 345)
        e.Graphics.DrawString("Net", New Drawing.Font("Arial", 12, FontStyle.Bold), Brushes.Black, 722, 345)
        e.Graphics.DrawLine(Pens.Black, 50, 369, 778, 369)
        ' Reads the stored invoice totals for FrmInvoice.InvIdNo. CloseConnection ties the
        ' connection's lifetime to the reader.
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Sql = "SELECT [Sell], [Inc Sell], [Discount Amount], [Tax Total 1], [Tax Total 2], [Tax Total 3], [Discount Percent], [Invoice Text] FROM [tbInvoice] WHERE [Id]=?"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("@Id", FrmInvoice.InvIdNo)
        Settings.Con.Open()
        Dim Dis As Double = 0
        Dim Est As Double = 0
        Dim Tax1 As Object = 0
        Dim Tax2 As Object = 0
        Dim Tax3 As Object = 0
        Dim IncSell As Double = 0
        Dim InvTxt As Object
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Do While Settings.Reader.Read
            ' The reader values are converted to text and then implicitly back to Double. Tax
            ' totals 1 to 3 are kept as currency-formatted strings for the tax lines printed
            ' further down.
            Est = Settings.Reader("Sell").ToString : Dis = Settings.Reader("Discount Amount").ToString : IncSell = Settings.Reader("Inc Sell").ToString
            Tax1 = String.Format("{0:c}", Settings.Reader("Tax Total 1")).ToString : Tax2 = String.Format("{0:c}", Settings.Reader("Tax Total 2")).ToString : Tax3 = String.Format("{0:c}", Settings.Reader("Tax Total 3")).ToString
            InvTxt = Settings.Reader("Invoice Text").ToString
            If Dis = 0 Then
                Dis = Nothing
            End If
            ' The discount line and its red amount appear only for a non-zero discount. Dis was
            ' set to Nothing above when zero, which for a Double is still 0, so this test fails in
            ' that case.
            If Dis <> Nothing Then
                e.Graphics.DrawString("Disc " & Settings.Reader("Discount Percent") & "%:", New Drawing.Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 840)
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(Dis)), New Drawing.Font("Arial", 10, FontStyle.Bold), Brushes.Red, 778, 840, Settings.AlignText)
            End If
            e.Graphics.DrawString("Net Total:", New Drawing.Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 860)
            e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(Est)), New Drawing.Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 860, Settings.AlignText)
            ' Canada uses a generic "TAX:" label because its separate bands are itemised further
            ' down. The other countries use the first tax band's name.
            If Settings.Country = "Canadian ($)" Then
                e.Graphics.DrawString("TAX:", New Drawing.Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 880)
            Else
                e.Graphics.DrawString(Settings.TaxBand1Name & ":", New Drawing.Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 880)
            End If
            e.Graphics.DrawString("Total:", New Drawing.Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 900)
            ' The tax figure reduces to IncSell minus Est, because the discount terms cancel. For
            ' example, IncSell 120, Est 100 and Dis 10 give 120 - 90 - 10 = 20.
            e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(IncSell - (Est - Dis) - Dis)), New Drawing.Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 880, Settings.AlignText)
            e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(IncSell)), New Drawing.Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 900, Settings.AlignText)
            ' The free-text invoice note is printed small at the left, level with the totals.
            e.Graphics.DrawString(InvTxt, New Drawing.Font("Arial", 8, FontStyle.Regular), Brushes.Black, 50, 842)
        Loop
        Settings.Con.Close()
        'Print Customers Delivery Open
        If CustName = Nothing Then
            ' This is the bottom delivery section. If the contact name is blank, the company name
            ' takes the contact's line at 980; otherwise it sits above it at 960.
            e.Graphics.DrawString(CustCompName, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 80, 980)
        Else
            e.Graphics.DrawString(CustCompName, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 80, 960)
        End If
        e.Graphics.DrawString(CustName, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 80, 980)
        e.Graphics.DrawString(CustAddress, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 80, 1000)
        CustAddLine = Nothing : Count = Nothing
        'Print Additional Address Lines
        For Each CustAddLine In CustAddressLines
            ' Counted again from Nothing so that the postcode and country sit below the billing
            ' address lines in this lower block, using the same 19-unit step.
            Count = Count + 1
        Next
        e.Graphics.DrawString(CustPostCode, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 80, 1000 + (Count * 19))
        e.Graphics.DrawString(CustCountry, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 80, 1000 + ((Count + 1) * 19))
        'Print Customers Delivery Close
        'Print Urs Delivery Open
        e.Graphics.DrawString(Settings.UrCompanyName, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 500, 980)
        e.Graphics.DrawString(Settings.UrCompanyAddress1, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 500, 1000)
        e.Graphics.DrawString(Settings.UrCompanyAddress2, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 500, 1020)
        e.Graphics.DrawString(Settings.UrCompanyAddress3, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 500, 1040)
        e.Graphics.DrawString(Settings.UrCompanyAddress4, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 500, 1060)
        ' This mirrors the header's address-line-5 shift for the sender's address printed at
        ' x=500.
        If Settings.UrCompanyAddress4 = Nothing Then
            e.Graphics.DrawString(Settings.UrCompanyAddress5, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 500, 1060)
        Else
            e.Graphics.DrawString(Settings.UrCompanyAddress5, New Drawing.Font("Arial", 12, FontStyle.Regular), Brushes.Black, 500, 1080)
        End If
        'Print Urs Delivery Close
        ' Print Tax band text if applicable. 
        If Settings.Country = "United States ($)" Then
            ' US tax lines use fixed rows: state at 860, county at 880 and city at 900. With no
            ' county rate ("0"), the state line drops to 880 so it does not sit alone above a gap.
            Dim V As Integer
            V = 860
            If CustTax2 = "0" Then
                V = 880
            End If
            If CustTax1 <> "0" Then
                ' Tax1 is already a currency string, so the format call here leaves it as it is.
                e.Graphics.DrawString(Settings.USState & " TAX at " & CustTax1 & "% = " & String.Format("{0:c}", Tax1), New Drawing.Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, V)
            End If
            If CustTax2 <> "0" Then
                e.Graphics.DrawString("County TAX at " & CustTax2 & "% = " & String.Format("{0:c}", Tax2), New Drawing.Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 880)
            End If
            If CustTax3 <> "0" Then
                e.Graphics.DrawString("City TAX at " & CustTax3 & "% = " & String.Format("{0:c}", Tax3), New Drawing.Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 900)
            End If
        End If
        If Settings.Country = "Canadian ($)" Then
            ' The Canadian layout uses the same three rows and the same county-gap shift, but it
            ' labels each line with the configured band names.
            Dim V As Integer
            V = 860
            If CustTax2 = "0" Then
                V = 880
            End If
            If CustTax1 <> "0" Then
                e.Graphics.DrawString(Settings.TaxBand1Name & " TAX at " & CustTax1 & "% = " & String.Format("{0:c}", Tax1), New Drawing.Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, V)
            End If
            If CustTax2 <> "0" Then
                e.Graphics.DrawString(Settings.TaxBand2Name & " TAX at " & CustTax2 & "% = " & String.Format("{0:c}", Tax2), New Drawing.Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 880)
            End If
            If CustTax3 <> "0" Then
                e.Graphics.DrawString(Settings.TaxBand3Name & " TAX at " & CustTax3 & "% = " & String.Format("{0:c}", Tax3), New Drawing.Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 900)
            End If
        End If
        'Print line above goods costs
        e.Graphics.DrawLine(Pens.Black, 698, 897, 778, 897)
        ' These two one-unit lines form a double rule under the Net Total / Tax column, just above
        ' the Total row at 900.
        e.Graphics.DrawLine(Pens.Black, 698, 898, 778, 898)
        'Print line before goods list
        e.Graphics.DrawString("--------------------------------------------------------------------------------------------------", New Drawing.Font("Times New Roman", 16, FontStyle.Regular), Brushes.Black, 50, 913)
        'Print Details
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' Selects the invoice's part rows in insertion (Id) order. Page breaks depend on this
        ' reader being left open and resumed across PrintPage calls.
        Settings.Sql = "SELECT [VAT Percent], [Stock Code], [Description], [Quantity], [Sell] FROM [tbInvoicePart] WHERE [DocumentId]=? ORDER BY [Id] ASC"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("@DocumentId", FrmInvoice.InvIdNo)
        Settings.Con.Open()
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        ' No row is pending on the first page, so the loop's first pass calls Read.
        ItemRowPending = False
NextLine:
        ' OrElse skips Read when a row from the previous page is still pending. Without this, that
        ' row would be lost at every page break.
        Do While ItemRowPending OrElse (Settings.Reader.Read)
            ItemRowPending = False
            ' Stock codes are cut to 10 characters and descriptions to 60, so they do not run into
            ' the next column.
            Dim Sc As Object = Microsoft.VisualBasic.Left(Settings.Reader("Stock Code"), 10).ToString
            Dim Desc As Object = Microsoft.VisualBasic.Left(Settings.Reader("Description"), 60).ToString
            Dim Qty As Object = Settings.Reader("Quantity").ToString : Dim Sel As Object = String.Format("{0:c}", Settings.Reader("Sell")).ToString : Dim Tot As Object = String.Format("{0:c}", Qty * Settings.Reader("Sell")).ToString
            ' A "BLANK" stock code prints as a description-only line. The single-line If applies
            ' every statement after Then, clearing the code, quantity, unit price and line total.
            If Sc = "BLANK" Then Sc = Nothing : Qty = Nothing : Sel = Nothing : Tot = Nothing
            Using RowFont As New Drawing.Font("Arial", 10, FontStyle.Regular)
            e.Graphics.DrawString(Sc, RowFont, Brushes.Black, 53, RowLocation)
            e.Graphics.DrawString(Desc, RowFont, Brushes.Black, 156, RowLocation)
            ' AlignText uses right-to-left direction, so each number ends at the given x: 617 for
            ' quantity, 698 for unit price and 778 for the line total.
            e.Graphics.DrawString(Qty, RowFont, Brushes.Black, 617, RowLocation, Settings.AlignText)
            e.Graphics.DrawString(Sel, RowFont, Brushes.Black, 698, RowLocation, Settings.AlignText)
            e.Graphics.DrawString(Tot, RowFont, Brushes.Black, 778, RowLocation, Settings.AlignText)
            End Using
            ' Each item row takes 16 units. Row counts the rows printed on the current page
            ' against MaxRows.
            RowLocation += 16
            Row += 1 'Set Row Counter
            If Row >= MaxRows AndAlso Settings.Reader.Read Then '<---- THIS CAUSES THE PAGE BREAK!
                ' The page ends only when a row is left. That row, already read, is printed first
                ' on the next page, so a list that just fills the page adds no empty one.
                ItemRowPending = True
                ' Closes the page with a rule just under the last row. Exiting here leaves the
                ' reader and connection open for the next call, which resumes at NextLine.
                e.Graphics.DrawLine(Pens.Black, 50, RowLocation + 2, 778, RowLocation + 2)
                e.HasMorePages = True
                Row = 0 'Reset Row
                ReloadPage = False
                Exit Sub
            End If
        Loop
        ' Reached only after the last row, when the reader is exhausted, so the connection opened
        ' for the part rows is closed once per print job.
        Settings.Con.Close()
        ' A final rule under the last row marks the end of the item list.
        e.Graphics.DrawLine(Pens.Black, 50, RowLocation + 4, 778, RowLocation + 4)
        ' Reset locations so multipages look good. 
        Call ResetPage()
    End Sub
End Class

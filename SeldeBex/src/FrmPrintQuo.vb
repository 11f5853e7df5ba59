' Renders a saved quote in one of three ways: as a plain printed page (PrnStdQuo), as a boxed grid
' page (PrnProQuo), or as a PDF written through the PDFCreatorPilot2 library. Every layout places
' its header items from "x,y" strings that Load_Coordinates reads from the first row of
' tbCustQuoHeader. Each layout draws the totals from tbQuote and the item rows from tbQuotePart
' for FrmQuote.QuoIdNo. Pagination lives in shared fields: ResetPage primes them for a first page,
' and each PrintPage call draws rows until MaxRows is reached. At that point it sets HasMorePages
' and leaves the open Reader for the next call to continue from. BtnPrint_Click therefore calls
' Load_Coordinates and ResetPage before any output, and afterwards flags the quote as printed.
Imports System.Data.OleDb
Imports System.IO
Public Class FrmPrintQuo
    Public Shared Total
    Public Shared QuoDate As Date
    ''' <summary>
    ''' Customer and quote details that the caller fills in before this form prints; every layout
    ''' reads them directly. CustAddressLines is enumerated only to count its items, and that count
    ''' sets how far below the address the post code and country are drawn.
    ''' </summary>
    Public Shared QuoNo, CustAccNo, CustCompName, CustName, CustAddress, CustAddressLines, CustPostCode, CustCountry
    ''' <summary>
    ''' Apart from the one-row tax and layout text, each of these holds an "x,y" position string
    ''' read by Load_Coordinates, e.g. "120,40" places the item at X 120, Y 40. CustContName here is
    ''' the position of the contact name, not the name itself, which is in CustName.
    ''' </summary>
    Dim Logo, UrCompName, UrAddress, Telephone, Fax, Company, Vat, PQuoNo, PQuoDate, PCustCompName, CustContName, PCustAddress, AccNo, QuoText, DateDue
    ''' <summary>
    ''' When True, CreateQuotePDF asks the user for a file name; when False it writes straight into
    ''' My Documents. BtnPrint_Click sets it only around its own call and clears it afterwards.
    ''' </summary>
    Public Shared PrintPDF = False
    Dim PDF As PDFCreatorPilot2.IpiPDFDocument2
    Public QuoteForm As FrmQuote

    ''' <summary>
    ''' The customer's three tax rates as text, loaded on form load for the US and Canadian settings
    ''' only; a rate of "0" suppresses that tax line. TempTotal keeps the last net Sell read from
    ''' tbQuote, which is the base for the tax amounts.
    ''' </summary>
    Dim CustTax1, CustTax2, CustTax3, TempTotal As String
    Dim QtyTotal As Integer = Nothing
    ''' <summary>
    ''' Pagination state shared by both PrintPage handlers and CreateQuotePDF. ReloadPage True means
    ''' the next page is a first page, with the full header and rows from Y 373. False means a
    ''' continuation page, with headings at the top and rows from Y 48. Row counts the rows on the
    ''' current page against MaxRows.
    ''' </summary>
    Dim X As Integer = 0, Y As Integer = 0, RowLocation As Integer = 373, ReloadPage = False, MaxRows = 0, Row = 0

    ''' <summary>
    ''' Reads the customer's tax rates so that the US and Canadian totals can split tax into up to
    ''' three bands. The account number is passed as a parameter. If no contact row matches, the
    ''' three rates are left as they were.
    ''' </summary>
    Private Sub FrmPrintQuo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Country = "United States ($)" Or Country = "Canadian ($)" Then
            Sql = "SELECT [TAX RATE 1], [TAX RATE 2], [TAX RATE 3] FROM [tbContacts] WHERE [Account Number]=?"
            Cmd = New OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("@AccountNumber", Convert.ToString(CustAccNo))
            Con.Open()
            ' CloseConnection ties the connection to the reader; the explicit Close below releases
            ' it after the single row is read.
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If Reader.Read Then
                CustTax1 = Reader.Item("TAX RATE 1").ToString
                CustTax2 = Reader.Item("TAX RATE 2").ToString
                CustTax3 = Reader.Item("TAX RATE 3").ToString
            End If
            Con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Loads the header layout. Each column of the first tbCustQuoHeader row is an "x,y" string
    ''' that says where a header item is drawn. Under On Error Resume Next, a failing line, such as
    ''' a missing column, is skipped: that field keeps its earlier value and the rest still load. It
    ''' must run before any layout is drawn, since all of them split these strings.
    ''' </summary>
    Sub Load_Coordinates()
        On Error Resume Next
        Dim sqlstring As String = Nothing
        Dim HeaderCmd As OleDbCommand
        Dim HeaderReader As OleDbDataReader
        Dim HeaderCon As OleDbConnection
        Dim CustAddressline As String = Nothing
        ' Opens its own connection and leaves the shared Con, Cmd and Reader untouched.
        HeaderCon = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        sqlstring = "SELECT * FROM [tbCustQuoHeader]"
        HeaderCmd = New OleDbCommand(sqlstring, HeaderCon)
        HeaderCon.Open()
        HeaderReader = HeaderCmd.ExecuteReader(CommandBehavior.CloseConnection)
        ' Only the first row is used; an empty table leaves every position as it was.
        If HeaderReader.Read Then
            Logo = HeaderReader.Item("Logo").ToString
            UrCompName = HeaderReader.Item("UrCompName").ToString
            UrAddress = HeaderReader.Item("UrAddress").ToString
            Telephone = HeaderReader.Item("Telephone").ToString
            Fax = HeaderReader.Item("Fax").ToString
            Company = HeaderReader.Item("Company").ToString
            Vat = HeaderReader.Item("Vat").ToString
            PQuoNo = HeaderReader.Item("QuoNo").ToString
            PQuoDate = HeaderReader.Item("QuoDate").ToString
            PCustCompName = HeaderReader.Item("CustCompName").ToString
            CustContName = HeaderReader.Item("CustContName").ToString
            PCustAddress = HeaderReader.Item("CustAddress").ToString
            AccNo = HeaderReader.Item("AccNo").ToString
            QuoText = HeaderReader.Item("QuoText").ToString
            DateDue = HeaderReader.Item("DateDue").ToString
        End If
        HeaderCon.Close()
    End Sub

    ''' <summary>
    ''' Draws one page of the plain layout each time the PrintDocument asks for a page. On a first
    ''' page (ReloadPage True) it draws the company and customer header, the totals block and the
    ''' tax lines, then opens the tbQuotePart reader. On a continuation page it draws only the
    ''' column headings and keeps reading from the Reader left open by the previous page. Rows are
    ''' drawn until the reader ends, when ResetPage readies the fields for the next job, or until
    ''' MaxRows is hit, when HasMorePages requests another call.
    ''' </summary>
    Private Sub PrnStdQuo_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnStdQuo.PrintPage
        AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
        ' First-page row limit, replaced below by 63 on a continuation page, where rows start
        ' higher. At 16 points per row, 38 rows from Y 373 put the last row at 373 + 37 × 16 =
        ' 965, above the totals at 1000.
        MaxRows = 38
        ' ReloadPage False means a continuation page: only the column headings are redrawn, and
        ' the existing Reader is not reopened.
        If ReloadPage = False Then
            ' 63 rows from Y 48 put the last row at 48 + 62 × 16 = 1040, above the footer rule at
            ' 1064.
            RowLocation = 48
            MaxRows = 63
            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 23)
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 156, 23)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 572, 23)
            e.Graphics.DrawString("Unit", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 640, 23)
            e.Graphics.DrawString("Net", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 722, 23)
            e.Graphics.DrawLine(Pens.Black, 50, 44, 778, 44)
        Else
            Load_CompanyLogo()
            ' Each header position is split from its "x,y" string. Under On Error Resume Next, a
            ' string without a comma or a logo that cannot be drawn skips only the failing
            ' statement, and X or Y then keeps the value from the previous item.
            On Error Resume Next
            X = Split(Logo, ",")(0)
            Y = Split(Logo, ",")(1)
            e.Graphics.DrawImage(UrCompanyLogo, X, Y, UrCompanyLogoWidth, UrCompanyLogoHeight)
            ' After re-arming, Resume Next stays active for the rest of this handler, row loop
            ' included, so a failure while drawing any later item is skipped rather than ending
            ' the page.
            On Error GoTo 0
            On Error Resume Next
            X = Split(QuoText, ",")(0)
            Y = Split(QuoText, ",")(1)
            e.Graphics.DrawString("Quote", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X, Y)
            X = Split(UrCompName, ",")(0)
            Y = Split(UrCompName, ",")(1)
            e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            X = Split(UrAddress, ",")(0)
            Y = Split(UrAddress, ",")(1)
            e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 20)
            e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 40)
            e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 60)
            ' When the fourth address line is empty, the fifth moves up into its slot at Y + 60 so
            ' no blank gap shows; otherwise it sits at Y + 80.
            If UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 60)
            Else
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 80)
            End If
            X = Split(Telephone, ",")(0)
            Y = Split(Telephone, ",")(1)
            e.Graphics.DrawString("Tel:  " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            ' Fax, company number and VAT number are drawn only when set, so their position
            ' strings are never split for a company that has none.
            If Not UrCompanyFax = Nothing Then
                X = Split(Fax, ",")(0)
                Y = Split(Fax, ",")(1)
                e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If
            If Not UrCompanyNumber = Nothing Then
                X = Split(Company, ",")(0)
                Y = Split(Company, ",")(1)
                e.Graphics.DrawString(RegName & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If
            If Not UrCompanyVATNumber = Nothing Then
                X = Split(Vat, ",")(0)
                Y = Split(Vat, ",")(1)
                e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If

            X = Split(PQuoNo, ",")(0)
            Y = Split(PQuoNo, ",")(1)
            e.Graphics.DrawString("Quo No: " & QuoNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            X = Split(PQuoDate, ",")(0)
            Y = Split(PQuoDate, ",")(1)
            e.Graphics.DrawString("Quo Date: " & QuoDate, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            X = Split(AccNo, ",")(0)
            Y = Split(AccNo, ",")(1)
            e.Graphics.DrawString("Acc No: " & CustAccNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)

            X = Split(PCustCompName, ",")(0)
            Y = Split(PCustCompName, ",")(1)
            ' Without a contact name, the company name drops 20 points into the line the contact
            ' would take, so the block stays closed up.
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
            ' Counts the items in CustAddressLines to place the post code and country below the
            ' address. With three lines the post code goes at Y + 57 and the country at Y + 76, at
            ' 19 points per line. intI starts as Nothing, which late binding treats as 0 in the
            ' first addition.
            Dim Line As Object = Nothing
            Dim intI As Object = Nothing
            For Each Line In CustAddressLines
                intI = intI + 1
            Next
            e.Graphics.DrawString(CustPostCode, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + (intI * 19))
            e.Graphics.DrawString(CustCountry, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + ((intI + 1) * 19))
            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 345)
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 156, 345)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 572, 345)
            e.Graphics.DrawString("Unit", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 640, 345)
            e.Graphics.DrawString("Net", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 722, 345)
            e.Graphics.DrawLine(Pens.Black, 50, 369, 778, 369)
            ' Totals come from the tbQuote row whose Id is FrmQuote.QuoIdNo. The loop draws the
            ' block once per matching row, so a second match would be drawn over the first.
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Sql = "SELECT [Sell], [Inc Sell], [Quote Text] FROM [tbQuote] WHERE [Id]=" & FrmQuote.QuoIdNo & ""
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Dim NetSell, TaxBand1, TaxBand2, TaxBand3, Sell, IncSell, QuoterText
            ' NetSell stays 0, so the tax amount below reduces to IncSell − Sell; e.g. Sell 100
            ' and IncSell 120 print 20 in currency format.
            NetSell = 0 : TaxBand1 = 0 : TaxBand2 = 0 : TaxBand3 = 0
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            While Reader.Read
                Sell = Reader.Item("Sell").ToString
                IncSell = Reader.Item("Inc Sell").ToString
                QuoterText = Reader.Item("Quote Text").ToString
                ' Kept after the loop as the base for the per-band tax amounts.
                TempTotal = Sell
                e.Graphics.DrawString("Net Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1000)
                ' The Canadian setting labels this line TAX, with its bands listed beside it in
                ' blue; every other setting labels it with TaxBand1Name.
                If Country = "Canadian ($)" Then
                    e.Graphics.DrawString("TAX:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1020)
                Else
                    e.Graphics.DrawString(TaxBand1Name & ":", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1020)
                End If
                e.Graphics.DrawString("Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1040)
                ' AlignText's right-to-left direction makes X 778 the right edge of the text, so
                ' the amounts line up on the right margin.
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(Sell)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 1000, AlignText)
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(IncSell - (Sell - NetSell) - NetSell)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 1020, AlignText)
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(IncSell)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 1040, AlignText)
                e.Graphics.DrawString(QuoterText, New Font("Arial", 8, FontStyle.Regular), Brushes.Black, 50, 1020)
            End While
            Con.Close()
            ' For the US setting, each non-zero customer rate gets a blue line left of the totals:
            ' state at 1000, county at 1020 and city at 1040. When the county rate is "0", the
            ' state line drops to 1020, level with the tax total.
            If Country = "United States ($)" Then
                Dim Taxinfo As String
                Dim TaxYPos As Integer = 1000
                If CustTax2 = "0" Then
                    TaxYPos = 1020
                End If
                ' Each band is the net total times its rate; e.g. TempTotal "200" with CustTax1
                ' "7.5" gives 200 × 0.075 = 15. The text values convert through late binding.
                TaxBand1 = TempTotal * (CustTax1 / 100)
                TaxBand2 = TempTotal * (CustTax2 / 100)
                TaxBand3 = TempTotal * (CustTax3 / 100)
                If CustTax1 <> "0" Then
                    Taxinfo = USState & " TAX at " & CustTax1 & "% = " + String.Format("{0:c}", TaxBand1)
                    e.Graphics.DrawString(Taxinfo, New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, TaxYPos)
                End If
                If Not CustTax2 = "0" Then
                    Taxinfo = "County TAX at " & CustTax2 & "% = " + String.Format("{0:c}", TaxBand2)
                    e.Graphics.DrawString(Taxinfo, New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 1020)
                End If
                If Not CustTax3 = "0" Then
                    Taxinfo = "City TAX at " & CustTax3 & "% = " + String.Format("{0:c}", TaxBand3)
                    e.Graphics.DrawString(Taxinfo, New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 1040)
                End If
            End If
            ' Lays out the same three lines as the US block, but labels them with TaxBand1Name,
            ' TaxBand2Name and TaxBand3Name.
            If Country = "Canadian ($)" Then
                Dim Taxinfo As String
                Dim TaxYPos As Integer = 1000

                If CustTax2 = "0" Then
                    TaxYPos = 1020
                End If
                TaxBand1 = TempTotal * (CustTax1 / 100)
                TaxBand2 = TempTotal * (CustTax2 / 100)
                TaxBand3 = TempTotal * (CustTax3 / 100)
                If CustTax1 <> "0" Then
                    Taxinfo = TaxBand1Name & " TAX at " & CustTax1 & "% = " + String.Format("{0:c}", TaxBand1)
                    e.Graphics.DrawString(Taxinfo, New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, TaxYPos)
                End If
                If CustTax2 <> "0" Then
                    Taxinfo = TaxBand2Name & " TAX at " & CustTax2 & "% = " + String.Format("{0:c}", TaxBand2)
                    e.Graphics.DrawString(Taxinfo, New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 1020)
                End If
                If Not CustTax3 = "0" Then
                    Taxinfo = TaxBand3Name & " TAX at " & CustTax3 & "% = " + String.Format("{0:c}", TaxBand3)
                    e.Graphics.DrawString(Taxinfo, New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 1040)
                End If
            End If

            ' A double rule just above the grand total at Y 1040.
            e.Graphics.DrawLine(Pens.Black, 698, 1038, 778, 1038)
            e.Graphics.DrawLine(Pens.Black, 698, 1039, 778, 1039)
            ' The items reader opened here is left open across pages. If the loop below stops at
            ' MaxRows, the next PrintPage call continues from the following row.
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Sql = "SELECT [VAT Percent], [Stock Code], [Description], [Quantity], [Sell] FROM [tbQuotePart] WHERE [DocumentId]=" & FrmQuote.QuoIdNo & " ORDER BY [Id] ASC"
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        End If

        Dim SStockCode, SDescription, SQuantity, SSell, QSellTotal

        ' Draws one item per row, 16 points apart, starting at 373 on a first page and at 48 on a
        ' continuation page.
        While Reader.Read
            ' The stock code and description are cut to 10 and 60 characters. The line net is the
            ' quantity times the currency-formatted unit price.
            SStockCode = Strings.Left(Reader.Item("Stock Code"), 10).ToString
            SDescription = Strings.Left(Reader.Item("Description"), 60).ToString
            SQuantity = Reader.Item("Quantity").ToString
            SSell = String.Format("{0:c}", Reader.Item("Sell")).ToString
            QSellTotal = String.Format("{0:c}", SQuantity * SSell).ToString
            ' A stock code of "BLANK" marks a text-only row: only the description is printed, but
            ' the row still counts towards MaxRows.
            If SStockCode = "BLANK" Then
                SStockCode = Nothing : SQuantity = Nothing : SSell = Nothing : QSellTotal = Nothing
            End If
            e.Graphics.DrawString(SStockCode, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 53, (RowLocation))
            e.Graphics.DrawString(SDescription, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 156, (RowLocation))
            e.Graphics.DrawString(SQuantity, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 617, (RowLocation), AlignText)
            e.Graphics.DrawString(SSell, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 698, (RowLocation), AlignText)
            e.Graphics.DrawString(QSellTotal, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 778, (RowLocation), AlignText)
            RowLocation = RowLocation + 16
            Row = Row + 1
            ' Page full: close the rows with a rule, draw the footer, ask for another page and set
            ' ReloadPage False so that the next call draws a continuation page. Exiting here keeps
            ' Reader and its connection open for that call.
            If Row >= MaxRows Then
                e.Graphics.DrawLine(Pens.Black, 50, RowLocation + 10, 778, RowLocation + 10)

                e.HasMorePages = True
                Row = 0
                ReloadPage = False
                e.Graphics.DrawLine(Pens.Black, 50, 1064, 778, 1064)
                e.Graphics.DrawLine(Pens.Black, 50, 1065, 778, 1065)
                e.Graphics.DrawLine(Pens.Black, 50, 1066, 778, 1066)
                ' The email and URL footer is centred on X 400 by switching AlignText to Center;
                ' afterwards a new right-to-left format is restored for the amounts. The US
                ' setting shows no footer text.
                If Not Country = "United States ($)" Then
                    AlignText.Alignment = StringAlignment.Center
                    If Not UrCompanyEmail = Nothing Then
                        e.Graphics.DrawString("Email us via " & UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1068, AlignText)
                    End If
                    If Not UrCompanyURL = Nothing Then
                        e.Graphics.DrawString("Visit us at " & UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1083, AlignText)
                    End If
                    AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
                End If
                Exit Sub
            End If
        End While
        ' Reader exhausted: close it, draw the closing rule and footer, then ResetPage so the next
        ' print job starts again with a first page.
        Con.Close()
        e.Graphics.DrawLine(Pens.Black, 50, RowLocation + 4, 778, RowLocation + 4)
        e.Graphics.DrawLine(Pens.Black, 50, 1064, 778, 1064)
        e.Graphics.DrawLine(Pens.Black, 50, 1065, 778, 1065)
        e.Graphics.DrawLine(Pens.Black, 50, 1066, 778, 1066)
        If Not Country = "United States ($)" Then
            AlignText.Alignment = StringAlignment.Center
            If Not UrCompanyEmail = Nothing Then
                e.Graphics.DrawString("Email us via " & UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1068, AlignText)
            End If
            If Not UrCompanyURL = Nothing Then
                e.Graphics.DrawString("Visit us at " & UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1083, AlignText)
            End If
            AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
        End If
        ResetPage()
    End Sub

    ''' <summary>
    ''' Boxed variant of the plain layout, with the same header, totals, tax lines and row loop,
    ''' plus a frame and column dividers drawn around the item grid. Unlike PrnStdQuo it does not
    ''' reset MaxRows at the start, so the first page uses the 38 set by ResetPage and continuation
    ''' pages use 63. The footer is drawn on the first page before the items, and continuation pages
    ''' get none.
    ''' </summary>
    Private Sub PrnProQuo_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnProQuo.PrintPage
        AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
        If ReloadPage = False Then
            RowLocation = 48
            MaxRows = 63
            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 23)
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 156, 23)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 572, 23)
            e.Graphics.DrawString("Unit", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 640, 23)
            e.Graphics.DrawString("Net", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 722, 23)
            ' The continuation-page frame spans Y 20 to 1070, with dividers at X 154, 560, 617 and
            ' 698 between the code, description, quantity, unit and net columns.
            e.Graphics.DrawRectangle(Pens.Black, 50, 20, 728, 1050)
            e.Graphics.DrawLine(Pens.Black, 50, 44, 778, 44)
            e.Graphics.DrawLine(Pens.Black, 154, 20, 154, 1070)
            e.Graphics.DrawLine(Pens.Black, 560, 20, 560, 1070)
            e.Graphics.DrawLine(Pens.Black, 617, 20, 617, 1070)
            e.Graphics.DrawLine(Pens.Black, 698, 20, 698, 1070)
        Else
            Load_CompanyLogo()
            On Error Resume Next
            X = Split(Logo, ",")(0)
            Y = Split(Logo, ",")(1)
            e.Graphics.DrawImage(UrCompanyLogo, X, Y, UrCompanyLogoWidth, UrCompanyLogoHeight)
            On Error GoTo 0
            On Error Resume Next
            X = Split(QuoText, ",")(0)
            Y = Split(QuoText, ",")(1)
            e.Graphics.DrawString("Quote", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X, Y)
            X = Split(UrCompName, ",")(0)
            Y = Split(UrCompName, ",")(1)
            e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            X = Split(UrAddress, ",")(0)
            Y = Split(UrAddress, ",")(1)
            e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 20)
            e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 40)
            e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 60)
            If UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 60)
            Else
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 80)
            End If
            X = Split(Telephone, ",")(0)
            Y = Split(Telephone, ",")(1)
            e.Graphics.DrawString("Tel:  " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            If Not UrCompanyFax = Nothing Then
                X = Split(Fax, ",")(0)
                Y = Split(Fax, ",")(1)
                e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If
            If Not UrCompanyNumber = Nothing Then
                X = Split(Company, ",")(0)
                Y = Split(Company, ",")(1)
                e.Graphics.DrawString(RegName & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If
            If Not UrCompanyVATNumber = Nothing Then
                X = Split(Vat, ",")(0)
                Y = Split(Vat, ",")(1)
                e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If
            X = Split(PQuoNo, ",")(0)
            Y = Split(PQuoNo, ",")(1)
            e.Graphics.DrawString("Quo No: " & QuoNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            X = Split(PQuoDate, ",")(0)
            Y = Split(PQuoDate, ",")(1)
            e.Graphics.DrawString("Quo Date: " & QuoDate, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            X = Split(AccNo, ",")(0)
            Y = Split(AccNo, ",")(1)
            e.Graphics.DrawString("Acc No: " & CustAccNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)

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
            Dim Line As Object = Nothing
            Dim intI As Object = Nothing
            For Each Line In CustAddressLines
                intI = intI + 1
            Next
            e.Graphics.DrawString(CustPostCode, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + (intI * 19))
            e.Graphics.DrawString(CustCountry, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + ((intI + 1) * 19))
            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 345)
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 156, 345)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 572, 345)
            e.Graphics.DrawString("Unit", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 640, 345)
            e.Graphics.DrawString("Net", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 722, 345)
            ' The first-page grid runs from Y 340 to 980, leaving room below for the totals box at
            ' 980 to 1060.
            e.Graphics.DrawRectangle(Pens.Black, 50, 340, 728, 640)
            e.Graphics.DrawLine(Pens.Black, 50, 369, 778, 369)
            e.Graphics.DrawLine(Pens.Black, 154, 340, 154, 980)
            e.Graphics.DrawLine(Pens.Black, 560, 340, 560, 980)
            e.Graphics.DrawLine(Pens.Black, 617, 340, 617, 980)
            e.Graphics.DrawLine(Pens.Black, 698, 340, 698, 980)
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Sql = "SELECT [Sell], [Inc Sell], [Quote Text] FROM [tbQuote] WHERE [Id]=" & FrmQuote.QuoIdNo & ""
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Dim NetSell, TaxBand1, TaxBand2, TaxBand3, Sell, IncSell, QuoterText
            NetSell = 0 : TaxBand1 = 0 : TaxBand2 = 0 : TaxBand3 = 0
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            While Reader.Read
                Sell = Reader.Item("Sell").ToString
                IncSell = Reader.Item("Inc Sell").ToString
                QuoterText = Reader.Item("Quote Text").ToString
                TempTotal = Sell
                e.Graphics.DrawString("Net Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1000)
                If Country = "Canadian ($)" Then
                    e.Graphics.DrawString("TAX:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1020)
                Else
                    e.Graphics.DrawString(TaxBand1Name & ":", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1020)
                End If
                e.Graphics.DrawString("Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1040)
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(Sell)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 1000, AlignText)
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(IncSell - (Sell - NetSell) - NetSell)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 1020, AlignText)
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(IncSell)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 1040, AlignText)
                e.Graphics.DrawString(QuoterText, New Font("Arial", 8, FontStyle.Regular), Brushes.Black, 50, 1020)
                ' An 80 × 80 box from X 698 to the right margin at 778 frames the three
                ' right-aligned total amounts.
                e.Graphics.DrawRectangle(Pens.Black, 698, 980, 80, 80)
                e.Graphics.DrawLine(Pens.Black, 698, 1038, 778, 1038)
                e.Graphics.DrawLine(Pens.Black, 698, 1039, 778, 1039)
            End While
            Con.Close()
            If Country = "United States ($)" Then
                Dim Taxinfo As String
                Dim TaxYPos As Integer = 1000
                If CustTax2 = "0" Then
                    TaxYPos = 1020
                End If
                TaxBand1 = TempTotal * (CustTax1 / 100)
                TaxBand2 = TempTotal * (CustTax2 / 100)
                TaxBand3 = TempTotal * (CustTax3 / 100)
                If CustTax1 <> "0" Then
                    Taxinfo = USState & " TAX at " & CustTax1 & "% = " + String.Format("{0:c}", TaxBand1)
                    e.Graphics.DrawString(Taxinfo, New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, TaxYPos)
                End If
                If Not CustTax2 = "0" Then
                    Taxinfo = "County TAX at " & CustTax2 & "% = " + String.Format("{0:c}", TaxBand2)
                    e.Graphics.DrawString(Taxinfo, New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 1020)
                End If
                If Not CustTax3 = "0" Then
                    Taxinfo = "City TAX at " & CustTax3 & "% = " + String.Format("{0:c}", TaxBand3)
                    e.Graphics.DrawString(Taxinfo, New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 1040)
                End If
            End If
            If Country = "Canadian ($)" Then
                Dim Taxinfo As String
                Dim TaxYPos As Integer = 1000
                If CustTax2 = "0" Then
                    TaxYPos = 1020
                End If
                TaxBand1 = TempTotal * (CustTax1 / 100)
                TaxBand2 = TempTotal * (CustTax2 / 100)
                TaxBand3 = TempTotal * (CustTax3 / 100)
                If CustTax1 <> "0" Then
                    Taxinfo = TaxBand1Name & " TAX at " & CustTax1 & "% = " + String.Format("{0:c}", TaxBand1)
                    e.Graphics.DrawString(Taxinfo, New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, TaxYPos)
                End If
                If Not CustTax2 = "0" Then
                    Taxinfo = TaxBand2Name & " TAX at " & CustTax2 & "% = " + String.Format("{0:c}", TaxBand2)
                    e.Graphics.DrawString(Taxinfo, New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 1020)
                End If
                If Not CustTax3 = "0" Then
                    Taxinfo = TaxBand3Name & " TAX at " & CustTax3 & "% = " + String.Format("{0:c}", TaxBand3)
                    e.Graphics.DrawString(Taxinfo, New Font("Arial", 10, FontStyle.Bold), Brushes.Blue, 350, 1040)
                End If
            End If
            e.Graphics.DrawLine(Pens.Black, 50, 1064, 778, 1064)
            e.Graphics.DrawLine(Pens.Black, 50, 1065, 778, 1065)
            e.Graphics.DrawLine(Pens.Black, 50, 1066, 778, 1066)
            If Not Country = "United States ($)" Then
                AlignText.Alignment = StringAlignment.Center
                If Not UrCompanyEmail = Nothing Then
                    e.Graphics.DrawString("Email us via " & UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1068, AlignText)
                End If
                If Not UrCompanyURL = Nothing Then
                    e.Graphics.DrawString("Visit us at " & UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1083, AlignText)
                End If
                AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
            End If
            ' Opened last in the first-page branch, so the row loop below reads items straight
            ' after the header; continuation pages skip this and carry on with the earlier Reader.
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Sql = "SELECT [VAT Percent], [Stock Code], [Description], [Quantity], [Sell] FROM [tbQuotePart] WHERE [DocumentId]=" & FrmQuote.QuoIdNo & " ORDER BY [Id] ASC"
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        End If

        Dim SStockCode, SDescription, SQuantity, SSell, QSellTotal

        While Reader.Read
            SStockCode = Strings.Left(Reader.Item("Stock Code"), 10).ToString
            SDescription = Strings.Left(Reader.Item("Description"), 60).ToString
            SQuantity = Reader.Item("Quantity").ToString
            SSell = String.Format("{0:c}", Reader.Item("Sell")).ToString
            QSellTotal = String.Format("{0:c}", SQuantity * SSell).ToString
            If SStockCode = "BLANK" Then
                SStockCode = Nothing : SQuantity = Nothing : SSell = Nothing : QSellTotal = Nothing
            End If
            e.Graphics.DrawString(SStockCode, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 53, (RowLocation))
            e.Graphics.DrawString(SDescription, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 156, (RowLocation))
            e.Graphics.DrawString(SQuantity, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 617, (RowLocation), AlignText)
            e.Graphics.DrawString(SSell, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 698, (RowLocation), AlignText)
            e.Graphics.DrawString(QSellTotal, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 778, (RowLocation), AlignText)
            RowLocation = RowLocation + 16
            Row = Row + 1
            ' A break here draws no closing rule or footer; the frame drawn on each page already
            ' encloses the rows.
            If Row >= MaxRows Then
                e.HasMorePages = True
                Row = 0
                ReloadPage = False
                Exit Sub
            End If
        End While
        Con.Close()
        ResetPage()
    End Sub

    ''' <summary>
    ''' Writes the whole quote to a PDF in one pass, mirroring the plain print layout by dividing
    ''' print coordinates by 1.4. The header positions from Load_Coordinates and the shared
    ''' RowLocation, Row and MaxRows fields drive the PDF just as they drive printing. Page breaks
    ''' call NewPage and redraw the headings and footer instead of returning. ResetPage runs before
    ''' and after, so the fields are left ready for a printer job.
    ''' </summary>
    Public Sub CreateQuotePDF()
        Load_Coordinates()
        ResetPage()
        PDF = New PDFCreatorPilot2.piPDFDocumentClass
        PDF.StartEngine("YOUR_LICENSE_NAME", "YOUR_LICENSE_KEY")
        PDF.AutoLaunch = False
        ' With PrintPDF set, the user picks the file; otherwise the PDF goes to My Documents as
        ' "Quote number - " followed by QuoNo and ".pdf".
        If PrintPDF = True Then
            Dim strresult As DialogResult = Nothing
            SaveFileDialog1.Title = "Save Quote as a PDF file"
            SaveFileDialog1.FileName = UrCompanyName & " - " & " Quote number " & QuoNo
            SaveFileDialog1.Filter = "PDF File|*.PDF"
            strresult = SaveFileDialog1.ShowDialog()
            ' Cancelling returns before BeginDoc, so no file is written.
            If strresult = DialogResult.Cancel Then
                Exit Sub
            End If
            PDF.FileName = SaveFileDialog1.FileName
        Else
            PDF.FileName = (Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Quote number - " & QuoNo & ".pdf")
        End If
        PDF.BeginDoc()
        Load_CompanyLogo()
        ' The logo is added from a file path, so the bytes are written to a uniquely named
        ' temporary .bmp file first, deleted once the PDF is written.
        Dim LogoPath As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".bmp")
        File.WriteAllBytes(LogoPath, Photo)
        Dim LogoImage As Object = PDF.AddImageFromFilename(LogoPath, PDFCreatorPilot2.TxImageCompressionType.itFlate)
        ' The logo uses the same Logo position as print, scaled by 1.4; e.g. a position "140,70"
        ' becomes 100,50 in the PDF.
        X = Split(Logo, ",")(0)
        Y = Split(Logo, ",")(1)
        PDF.PDFPAGE_ShowImage(LogoImage, X / 1.4, Y / 1.4, UrCompanyLogoWidth / 1.4, UrCompanyLogoHeight / 1.4, 0)
        Load_Coordinates()
        X = Split(QuoText, ",")(0)
        Y = Split(QuoText, ",")(1)
        PDF.PDFPAGE_SetActiveFont("Arial", True, False, True, False, 24, 0)
        PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "Quote")
        X = Split(UrCompName, ",")(0)
        Y = Split(UrCompName, ",")(1)
        PDF.PDFPAGE_SetActiveFont("Arial", True, False, False, False, 12, 0)
        PDF.PDFPAGE_TextOut(X / 1.4, Y + 5, 0, UrCompanyName)
        X = Split(UrAddress, ",")(0)
        Y = Split(UrAddress, ",")(1)
        PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 12, 0)
        PDF.PDFPAGE_TextOut(X / 1.4, Y, 0, UrCompanyAddress1)
        ' These offsets are print's 20, 40, 60 and 80 line steps divided by 1.4, e.g. 20 / 1.4 ≈
        ' 14.29.
        PDF.PDFPAGE_TextOut(X / 1.4, Y + 14.285714285714286, 0, UrCompanyAddress2)
        PDF.PDFPAGE_TextOut(X / 1.4, Y + 28.571428571428573, 0, UrCompanyAddress3)
        PDF.PDFPAGE_TextOut(X / 1.4, Y + 42.85714285714286, 0, UrCompanyAddress4)
        If UrCompanyAddress4 = Nothing Then
            PDF.PDFPAGE_TextOut(X / 1.4, Y + 42.85714285714286, 0, UrCompanyAddress5)
        Else
            PDF.PDFPAGE_TextOut(X / 1.4, Y + 57.142857142857146, 0, UrCompanyAddress5)
        End If
        X = Split(Telephone, ",")(0)
        Y = Split(Telephone, ",")(1)
        PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "Tel: " & UrCompanyTelephone)
        If Not UrCompanyFax = Nothing Then
            X = Split(Fax, ",")(0)
            Y = Split(Fax, ",")(1)
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "Fax: " & UrCompanyFax)
        End If
        If Not UrCompanyNumber = Nothing Then
            X = Split(Company, ",")(0)
            Y = Split(Company, ",")(1)
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, RegName & UrCompanyNumber)
        End If
        If Not UrCompanyVATNumber = Nothing Then
            X = Split(Vat, ",")(0)
            Y = Split(Vat, ",")(1)
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "VAT No: " & UrCompanyVATNumber)
        End If
        PDF.PDFPAGE_SetActiveFont("Arial", True, False, False, False, 12, 0)
        X = Split(PQuoNo, ",")(0)
        Y = Split(PQuoNo, ",")(1)
        PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "Quo No: " & QuoNo)
        X = Split(PQuoDate, ",")(0)
        Y = Split(PQuoDate, ",")(1)
        PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "Quo Date: " & QuoDate)
        X = Split(AccNo, ",")(0)
        Y = Split(AccNo, ",")(1)
        PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "Acc No: " & CustAccNo)

        X = Split(PCustCompName, ",")(0)
        Y = Split(PCustCompName, ",")(1)
        PDF.PDFPAGE_SetActiveFont("Arial", True, False, False, False, 12, 0)
        If CustName = Nothing Then
            PDF.PDFPAGE_TextOut(X / 1.4, Y - 25, 0, CustCompName)
            X = Split(CustContName, ",")(0)
            Y = Split(CustContName, ",")(1)
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, CustName)
        Else
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, CustCompName)
            X = Split(CustContName, ",")(0)
            Y = Split(CustContName, ",")(1)
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, CustName)
        End If

        PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 12, 0)
        X = Split(PCustAddress, ",")(0)
        Y = Split(PCustAddress, ",")(1)
        ' The address is written as one Unicode text box. The post code and country use the same
        ' intI × 19 step as print, divided by 1.4.
        PDF.PDFPAGE_UnicodeTextOutBox(X / 1.4, Y / 1.4, 14, 500, 500, CustAddress)
        Dim Line As Object = Nothing
        Dim intI As Object = Nothing
        For Each Line In CustAddressLines
            intI = intI + 1
        Next
        PDF.PDFPAGE_TextOut(X / 1.4, (Y + (intI * 19)) / 1.4, 0, CustPostCode)
        PDF.PDFPAGE_TextOut(X / 1.4, (Y + ((intI + 1) * 19)) / 1.4, 0, CustCountry)
        PDF.PDFPAGE_SetActiveFont("Arial", True, False, False, False, 12, 0)
        ' Column headings sit at print positions divided by 1.4, e.g. Y 345 / 1.4 ≈ 246.43; the
        ' row of underscores below draws the heading rule.
        PDF.PDFPAGE_TextOut(10.714285714285715, 246.42857142857144, 0, "Item Code")
        PDF.PDFPAGE_TextOut(92.85714285714286, 246.42857142857144, 0, "Description")
        PDF.PDFPAGE_TextOut(415.7142857142857, 246.42857142857144, 0, "Qty")
        PDF.PDFPAGE_TextOut(464.28571428571433, 246.42857142857144, 0, "Unit")
        PDF.PDFPAGE_TextOut(522.8571428571429, 246.42857142857144, 0, "Net")
        PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 12, 0)
        PDF.PDFPAGE_TextOut(7.142857142857143, 250.00000000000003, 0, "____________________________________________________________________________________")
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        ' Totals come from the same tbQuote row as in print. Here the tax line is IncSell − Sell
        ' directly, e.g. 120 − 100 = 20, and no per-band US or Canadian tax lines are added.
        Sql = "SELECT [Sell], [Inc Sell], [Quote Text] FROM [tbQuote] WHERE [Id]=" & FrmQuote.QuoIdNo & ""
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        Dim Sell, IncSell, QuoterText
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Reader.Read
            Sell = Reader.Item("Sell").ToString
            IncSell = Reader.Item("Inc Sell").ToString
            QuoterText = Reader.Item("Quote Text").ToString
            TempTotal = Sell
            PDF.PDFPAGE_SetActiveFont("Arial", True, False, False, False, 10, 0)
            PDF.PDFPAGE_TextOut(453.5714285714286, 714.2857142857143, 0, "Net Total:")
            PDF.PDFPAGE_TextBox(557, 714, 557, 714, String.Format("{0:c}", Double.Parse(Sell)), 2, 0)
            PDF.PDFPAGE_TextOut(453.5714285714286, 728.5714285714287, 0, TaxBand1Name & ":")
            PDF.PDFPAGE_TextOut(453.5714285714286, 742.8571428571429, 0, "Total:")
            PDF.PDFPAGE_TextBox(557, 729, 557, 729, String.Format("{0:c}", Double.Parse(IncSell - Sell)), 2, 0)
            PDF.PDFPAGE_TextBox(557, 743, 557, 743, String.Format("{0:c}", Double.Parse(IncSell)), 2, 0)
            PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 8, 0)
            PDF.PDFPAGE_UnicodeTextOutBox(11, 701, 10, 600, 600, QuoterText)
        End While
        Con.Close()

        PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 12, 0)
        ' Two underscore rows 0.7 apart thicken the rule above the grand total. The three rows
        ' near 744 to 745 form the footer rule, matching print's 1064, 1065 and 1066 divided by
        ' 1.43 (1064 / 1.43 ≈ 744.06).
        PDF.PDFPAGE_TextOut(505.7142857142857, 727.8571428571429, 0, "_________")
        PDF.PDFPAGE_TextOut(505.7142857142857, 728.5714285714287, 0, "_________")
        PDF.PDFPAGE_TextOut(7.142857142857143, 744.0559440559441, 0, "____________________________________________________________________________________")
        PDF.PDFPAGE_TextOut(7.142857142857143, 744.7552447552448, 0, "____________________________________________________________________________________")
        PDF.PDFPAGE_TextOut(7.142857142857143, 745.4545454545455, 0, "____________________________________________________________________________________")
        ' Footer text is added only outside the US setting, as in print.
        If Not Country = "United States ($)" Then
            If Not UrCompanyEmail = Nothing Then
                PDF.PDFPAGE_TextBox(286, 764, 286, 764, "Email us via " & UrCompanyEmail, 1, 0)
            End If
            If Not UrCompanyURL = Nothing Then
                PDF.PDFPAGE_TextBox(286, 779, 286, 779, "Visit us at " & UrCompanyURL, 1, 0)
            End If
        End If
        ' Items are read in ascending Id order through the shared Con, Cmd and Reader. Rows keep
        ' print's 16-point spacing, divided by 1.4 when written.
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Sql = "SELECT [VAT Percent], [Stock Code], [Description], [Quantity], [Sell] FROM [tbQuotePart] WHERE [DocumentId]=" & FrmQuote.QuoIdNo & " ORDER BY [Id] ASC"
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        Dim SStockCode, SDescription, SQuantity, SSell, QSellTotal

        While Reader.Read
            SStockCode = Strings.Left(Reader.Item("Stock Code"), 10).ToString
            SDescription = Strings.Left(Reader.Item("Description"), 60).ToString
            SQuantity = Reader.Item("Quantity").ToString
            SSell = String.Format("{0:c}", Reader.Item("Sell")).ToString
            QSellTotal = String.Format("{0:c}", SQuantity * SSell).ToString
            If SStockCode = "BLANK" Then
                SStockCode = Nothing : SQuantity = Nothing : SSell = Nothing : QSellTotal = Nothing
            End If
            PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 10, 0)
            PDF.PDFPAGE_TextOut(10.714285714285715, RowLocation / 1.4, 0, SStockCode)
            PDF.PDFPAGE_TextOut(92.85714285714286, RowLocation / 1.4, 0, SDescription)
            PDF.PDFPAGE_TextBox(432, RowLocation / 1.4, 432, RowLocation / 1.4, SQuantity, 2, 0)
            PDF.PDFPAGE_TextBox(493, RowLocation / 1.4, 493, RowLocation / 1.4, SSell, 2, 0)
            PDF.PDFPAGE_TextBox(557, RowLocation / 1.4, 557, RowLocation / 1.4, QSellTotal, 2, 0)
            RowLocation = RowLocation + 16
            Row = Row + 1
            ' Page full: finish the page with a rule, start a new PDF page, and redraw the
            ' headings and footer. RowLocation 48 and MaxRows 63 match print's continuation page,
            ' and the headings sit at 23 / 1.4 ≈ 16.43.
            If Row >= MaxRows Then
                PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 12, 0)
                PDF.PDFPAGE_TextOut(7.142857142857143, RowLocation / 1.42, 0, "____________________________________________________________________________________")
                PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 10, 0)
                RowLocation = 48
                MaxRows = 63
                Row = 0
                PDF.NewPage()
                PDF.PDFPAGE_SetActiveFont("Arial", True, False, False, False, 12, 0)
                PDF.PDFPAGE_TextOut(10.714285714285715, 16.42857142857143, 0, "Item Code")
                PDF.PDFPAGE_TextOut(92.85714285714286, 16.42857142857143, 0, "Description")
                PDF.PDFPAGE_TextOut(415.7142857142857, 16.42857142857143, 0, "Qty")
                PDF.PDFPAGE_TextOut(464.28571428571433, 16.42857142857143, 0, "Unit")
                PDF.PDFPAGE_TextOut(522.8571428571429, 16.42857142857143, 0, "Net")
                PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 12, 0)
                PDF.PDFPAGE_TextOut(7.142857142857143, 17.142857142857142, 0, "____________________________________________________________________________________")
                PDF.PDFPAGE_TextOut(7.142857142857143, 744.0559440559441, 0, "____________________________________________________________________________________")
                PDF.PDFPAGE_TextOut(7.142857142857143, 744.7552447552448, 0, "____________________________________________________________________________________")
                PDF.PDFPAGE_TextOut(7.142857142857143, 745.4545454545455, 0, "____________________________________________________________________________________")
                If Not Country = "United States ($)" Then
                    If Not UrCompanyEmail = Nothing Then
                        PDF.PDFPAGE_TextBox(286, 764, 286, 764, "Email us via " & UrCompanyEmail, 1, 0)
                    End If
                    If Not UrCompanyURL = Nothing Then
                        PDF.PDFPAGE_TextBox(286, 779, 286, 779, "Visit us at " & UrCompanyURL, 1, 0)
                    End If
                End If
            End If
        End While
        Con.Close()
        PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 12, 0)
        ' A closing rule goes under the last row; then ResetPage restores the first-page values
        ' before EndDoc writes the file.
        PDF.PDFPAGE_TextOut(7.142857142857143, RowLocation / 1.43, 0, "____________________________________________________________________________________")
        PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 10, 0)
        ResetPage()
        PDF.EndDoc()
        File.Delete(LogoPath)
    End Sub

    ''' <summary>
    ''' Puts the pagination fields back to first-page values: rows from Y 373, at most 38 rows, and
    ''' ReloadPage True so that the next PrintPage call draws the full header. Both print handlers
    ''' call it when the items run out, and BtnPrint_Click and CreateQuotePDF call it before output.
    ''' </summary>
    Sub ResetPage()
        RowLocation = 373
        ReloadPage = True
        MaxRows = 38
        QtyTotal = Nothing
        Row = 0
    End Sub

    ''' <summary>
    ''' Prints or exports the quote according to the chosen radio button. Header positions and
    ''' pagination are reset first, because every layout depends on them. With On Error Resume Next,
    ''' a failing statement is skipped and the handler carries on, so the Printed update and the
    ''' form close still run.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        On Error Resume Next
        Dim strresult As DialogResult = Nothing
        Load_Coordinates()
        ResetPage()
        ' Both the standard and the boxed layout go through the print dialog. With the no-preview
        ' box ticked the document prints directly; otherwise it opens in the preview dialog, which
        ' raises the same PrintPage events.
        If RadButStdQuo.Checked Then
            PrintDialog1.Document = PrnStdQuo
            strresult = PrintDialog1.ShowDialog()
            If (strresult = DialogResult.OK) Then
                PrintPreviewDialog1.Document = PrnStdQuo
                If ChkBoxNoPreview.Checked Then
                    PrintPreviewDialog1.Document.Print()
                Else
                    PrintPreviewDialog1.ShowDialog()
                End If
            End If
        End If
        ' The PDF branch sets PrintPDF so that CreateQuotePDF asks for a file name, then closes
        ' the form and returns before the Printed flag below is set.
        If RadButPDF.Checked Then
            PrintPDF = True
            CreateQuotePDF()
            PrintPDF = False
            Me.Close()
            Exit Sub
        End If
        If RadButProQuo.Checked Then
            PrintDialog1.Document = PrnProQuo
            strresult = PrintDialog1.ShowDialog()
            If (strresult = DialogResult.OK) Then
                PrintPreviewDialog1.Document = PrnProQuo
                If ChkBoxNoPreview.Checked Then
                    PrintPreviewDialog1.Document.Print()
                Else
                    PrintPreviewDialog1.ShowDialog()
                End If
            End If
        End If
        ' Reached for the standard and boxed layouts whatever the print dialog returned. It sets
        ' Printed to '1' on the quote and shows QUOTE PRINTED on the calling FrmQuote, so
        ' QuoteForm must be set before this form is used.
        Sql = "UPDATE [tbQuote] SET [Printed]='1' WHERE [ID]=" & FrmQuote.QuoIdNo & ""
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        Cmd.ExecuteNonQuery()
        QuoteForm.LblInfo.ForeColor = Color.Red
        QuoteForm.LblInfo.Text = "QUOTE PRINTED"
        Con.Close()
        Me.Close()
    End Sub

End Class

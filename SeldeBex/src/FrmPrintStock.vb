''' <summary>
''' Prints two stock reports, a price list and a stock valuation, by drawing rows from a query held
''' in FilterStockBy onto print pages. The button handler resets the shared paging fields and starts
''' one of two print documents, either previewed or sent straight to the printer. Each PrintPage
''' handler draws the logo, company block and column headings only on its first call, which also
''' opens the shared Reader. Later calls reuse that open Reader to continue on the next page. When
''' the rows run out, the handler closes the connection and restores the first-page state so the
''' document can be printed again from the start.
''' </summary>
Public Class FrmPrintStock
    ''' <summary>
    ''' SQL text run as-is by both reports; the result must supply the Stock Code, Description, In
    ''' Stock, Sell, Sell2, Sell3 and VAT Rate columns, and also Cost for the stock value report.
    ''' </summary>
    Public Shared FilterStockBy As String = Nothing
    Public Shared ItemCount As Integer = 0
    Public Shared Filter As String = Nothing
    Public Shared [Category] As String = Nothing
    Public StockForm As FrmStock
    ''' <summary>
    ''' Paging state shared by both print handlers across PrintPage calls. RowLocation is the y
    ''' position of the next row, Row counts rows on the current page, MaxRows is that page's row
    ''' limit, and ReloadPage True means the next call is a first page that must draw the header and
    ''' open the query.
    ''' </summary>
    Dim RowLocation = 280, MaxRows = 0, PageNo = 0, Items = 0, Row = 0, ReloadPage = False, StockTotal As Double = 0.0
    Private Sub FrmPrintStock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Load_Bands()
        ' Load_Bands must run first so that index 0 exists; indexes 0, 1 and 2 select the Sell,
        ' Sell2 and Sell3 columns when printing.
        CmbBoxSellRate.SelectedIndex = 0
    End Sub

    Private Sub PrnStockList_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnStockList.PrintPage
        ' Recreated on every call, so the centre alignment set for the footer on an earlier page
        ' never carries over. The right-to-left direction makes each x coordinate the right edge
        ' of the text, which right-aligns the address block and the number columns.
        AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
        ' Only a first page draws the header and runs the query; a continuation page goes straight
        ' to the row loop and keeps reading the Reader left open by the previous call.
        If ReloadPage = False Then
        Else
            Load_CompanyLogo()

            'Logo
            On Error Resume Next
            e.Graphics.DrawImage(SeldeBex.UrCompanyLogo, 10, 10, SeldeBex.UrCompanyLogoWidth, SeldeBex.UrCompanyLogoHeight)
            On Error GoTo 0

            'VAT Invoice
            e.Graphics.DrawString("Price List", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 310, 100)

            'Invoice No
            e.Graphics.DrawString("Filter: " & Filter & " (" & CmbBoxSellRate.Text & " Price)", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 165)
            e.Graphics.DrawString("Item Count: " & ItemCount, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 185)
            On Error Resume Next
            e.Graphics.DrawString("Category: " & [Category], New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 205)
            On Error GoTo 0

            'Your Company Address
            e.Graphics.DrawString(SeldeBex.UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 778, 20, AlignText)
            e.Graphics.DrawString(SeldeBex.UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 40, AlignText)
            e.Graphics.DrawString(SeldeBex.UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 60, AlignText)
            e.Graphics.DrawString(SeldeBex.UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 80, AlignText)
            e.Graphics.DrawString(SeldeBex.UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 100, AlignText)
            ' An empty fourth address line lets the fifth line move up into its 100 slot instead
            ' of leaving a gap.
            If SeldeBex.UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(SeldeBex.UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 100, AlignText)
            Else
                e.Graphics.DrawString(SeldeBex.UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 120, AlignText)
            End If
            e.Graphics.DrawString("Tel:  " & SeldeBex.UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 150, AlignText)
            If Not SeldeBex.UrCompanyFax = Nothing Then
                e.Graphics.DrawString("Fax: " & SeldeBex.UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 170, AlignText)
            End If
            If SeldeBex.UrCompanyNumber <> Nothing Then
                e.Graphics.DrawString("Comp No: " & SeldeBex.UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 200, AlignText)
            End If
            If SeldeBex.UrCompanyVATNumber <> Nothing Then
                e.Graphics.DrawString("VAT No: " & SeldeBex.UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 220, AlignText)
            End If

            'tbBasket Headings
            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 256)
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 130, 256)
            If ChkBoxQuantity.Checked Then e.Graphics.DrawString("Qty In", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 550, 256)
            e.Graphics.DrawString("Sell", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 620, 256)
            e.Graphics.DrawString("Sell Inc", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 700, 256)
            e.Graphics.DrawLine(Pens.Black, 10, 277, 820, 277)

            'Stock Query
            Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            ' The query and its connection stay open across pages; CloseConnection ties the
            ' connection's lifetime to the Reader.
            Sql = FilterStockBy
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        End If
        Do While Reader.Read
            Dim SellInc, SellIncW, SellEx, SellEx2, SellEx3, VatBand, SellEx1

            ' Codes are cut to 10 characters and descriptions to 60 so they stay left of the
            ' quantity column at x 550.
            Dim iCode = Strings.Left(Reader.Item("Stock Code"), 10).ToString
            Dim Desc = Strings.Left(Reader.Item("Description"), 60).ToString
            Dim Qty = Reader.Item("In Stock").ToString
            SellEx = String.Format("{0:c}", Reader.Item("Sell")).ToString
            SellEx2 = String.Format("{0:c}", Reader.Item("Sell2")).ToString
            SellEx3 = String.Format("{0:c}", Reader.Item("Sell3")).ToString
            VatBand = String.Format("{0:c}", Reader.Item("VAT Rate")).ToString
            ' The VAT-inclusive price adds TaxBand1 percent to the band price. For example, Sell
            ' 10 with TaxBand1 20 gives 10 × 0.2 = 2, added to the Sell value to make 12, shown as
            ' currency.
            SellInc = String.Format("{0:c}", (Reader.Item("Sell") * (TaxBand1 / 100)) + SellEx).ToString
            SellIncW = String.Format("{0:c}", (Reader.Item("Sell2") * (TaxBand1 / 100)) + SellEx2).ToString
            SellEx1 = String.Format("{0:c}", (Reader.Item("Sell3") * (TaxBand1 / 100)) + SellEx3).ToString

            e.Graphics.DrawString(iCode, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, RowLocation)
            e.Graphics.DrawString(Desc, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 130, RowLocation)
            If ChkBoxQuantity.Checked Then e.Graphics.DrawString(Qty, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 590, RowLocation, AlignText)

            'Prices excluding VAT
            If CmbBoxSellRate.SelectedIndex = 0 Then
                e.Graphics.DrawString(SellEx, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 690, RowLocation, AlignText)
            End If
            If CmbBoxSellRate.SelectedIndex = 1 Then
                e.Graphics.DrawString(SellEx2, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 690, RowLocation, AlignText)
            End If
            If CmbBoxSellRate.SelectedIndex = 2 Then
                e.Graphics.DrawString(SellEx3, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 690, RowLocation, AlignText)
            End If

            'Prices including VAT
            If VatBand = 1 Then
                If CmbBoxSellRate.SelectedIndex = 0 Then
                    e.Graphics.DrawString(SellInc, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 778, RowLocation, AlignText)
                End If
                If CmbBoxSellRate.SelectedIndex = 1 Then
                    e.Graphics.DrawString(SellIncW, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 778, RowLocation, AlignText)
                End If
                If CmbBoxSellRate.SelectedIndex = 2 Then
                    e.Graphics.DrawString(SellEx1, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 778, RowLocation, AlignText)
                End If
            Else
                If CmbBoxSellRate.SelectedIndex = 0 Then
                    e.Graphics.DrawString(SellEx, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 778, RowLocation, AlignText)
                End If
                If CmbBoxSellRate.SelectedIndex = 1 Then
                    e.Graphics.DrawString(SellEx2, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 778, RowLocation, AlignText)
                End If
                If CmbBoxSellRate.SelectedIndex = 2 Then
                    e.Graphics.DrawString(SellEx3, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 778, RowLocation, AlignText)
                End If
            End If

            ' Rows are 16 units apart. The first page holds 47 rows from y 280, so the last row
            ' sits at 280 + 46 × 16 = 1016. A continuation page holds 63 rows from y 20, so its
            ' last row sits at 1012. Both stay above the footer rules at 1064.
            RowLocation = RowLocation + 16
            Row = Row + 1
            Items = Items + 1
            ' On a full page, HasMorePages asks for another PrintPage call. ReloadPage False makes
            ' that call skip the header and continue from the current Reader position.
            If Row = MaxRows Then
                e.HasMorePages = True
                RowLocation = 20
                MaxRows = 63
                Row = 0
                ReloadPage = False

                'Sign Off Signature Block
                PageNo = PageNo + 1
                If Country = "United States ($)" Then
                Else
                    e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 700, 1080)
                End If
                e.Graphics.DrawLine(Pens.Black, 10, 1064, 778, 1064)
                e.Graphics.DrawLine(Pens.Black, 10, 1065, 778, 1065)
                e.Graphics.DrawLine(Pens.Black, 10, 1066, 778, 1066)
                ' For this country the page ends without email or URL lines. AlignText is rebuilt
                ' at the start of the next call, so leaving it unchanged here has no effect.
                If Country = "United States ($)" Then Exit Sub
                AlignText.Alignment = StringAlignment.Center
                If Not SeldeBex.UrCompanyEmail = Nothing Then
                    e.Graphics.DrawString("Email us via " & SeldeBex.UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1068, AlignText)
                End If
                If Not SeldeBex.UrCompanyURL = Nothing Then
                    e.Graphics.DrawString("Visit us at " & SeldeBex.UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1083, AlignText)
                End If
                AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
                Exit Sub
            End If
        Loop
        ' Reached only when the Reader is exhausted, so this is always the last page of the list.
        Con.Close()

        'Sign Off Signature Block
        PageNo = PageNo + 1
        If Country = "United States ($)" Then
        Else
            e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 700, 1080)
        End If
        e.Graphics.DrawLine(Pens.Black, 10, 1064, 778, 1064)
        e.Graphics.DrawLine(Pens.Black, 10, 1065, 778, 1065)
        e.Graphics.DrawLine(Pens.Black, 10, 1066, 778, 1066)
        ' This branch skips the contact lines but still runs the reset below.
        If Country = "United States ($)" Then GoTo Finished
        AlignText.Alignment = StringAlignment.Center
        If Not SeldeBex.UrCompanyEmail = Nothing Then
            e.Graphics.DrawString("Email us via " & SeldeBex.UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1068, AlignText)
        End If
        If Not SeldeBex.UrCompanyURL = Nothing Then
            e.Graphics.DrawString("Visit us at " & SeldeBex.UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1083, AlignText)
        End If
        AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
Finished:
        ' These values match the ones BtnPrint_Click sets before printing. The reset lets a second
        ' pass, such as printing from the preview window, start again with the header and a fresh
        ' query.
        RowLocation = 280
        MaxRows = 47
        PageNo = 0
        Row = 0
        ReloadPage = True
    End Sub
    ''' <summary>
    ''' Follows the same paging scheme as the price list. It draws cost and extended value per item
    ''' and a grand total after the last row, with no footer rules or contact lines.
    ''' </summary>
    Private Sub PrnStockValue_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnStockValue.PrintPage
        AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
        If ReloadPage = False Then
        Else
            Load_CompanyLogo()

            'Logo
            On Error Resume Next
            e.Graphics.DrawImage(SeldeBex.UrCompanyLogo, 10, 10, SeldeBex.UrCompanyLogoWidth, SeldeBex.UrCompanyLogoHeight)
            On Error GoTo 0

            'VAT Invoice
            e.Graphics.DrawString("Stock Value", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 310, 100)

            'Invoice No
            e.Graphics.DrawString("Filter: " & Filter, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 165)
            e.Graphics.DrawString("Item Count: " & ItemCount, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 185)
            On Error Resume Next
            e.Graphics.DrawString("Category: " & [Category], New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 205)
            On Error GoTo 0

            'Your Company Address
            e.Graphics.DrawString(SeldeBex.UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 778, 20, AlignText)
            e.Graphics.DrawString(SeldeBex.UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 40, AlignText)
            e.Graphics.DrawString(SeldeBex.UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 60, AlignText)
            e.Graphics.DrawString(SeldeBex.UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 80, AlignText)
            e.Graphics.DrawString(SeldeBex.UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 100, AlignText)
            If SeldeBex.UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(SeldeBex.UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 100, AlignText)
            Else
                e.Graphics.DrawString(SeldeBex.UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 120, AlignText)
            End If
            e.Graphics.DrawString("Tel:  " & SeldeBex.UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 150, AlignText)
            If Not SeldeBex.UrCompanyFax = Nothing Then
                e.Graphics.DrawString("Fax: " & SeldeBex.UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 170, AlignText)
            End If
            If SeldeBex.UrCompanyNumber <> Nothing Then
                e.Graphics.DrawString("Comp No: " & SeldeBex.UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 200, AlignText)
            End If
            If SeldeBex.UrCompanyVATNumber <> Nothing Then
                e.Graphics.DrawString("VAT No: " & SeldeBex.UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 220, AlignText)
            End If

            'tbBasket Headings
            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 256)
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 130, 256)
            e.Graphics.DrawString("Qty In", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 550, 256)
            e.Graphics.DrawString("Cost", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 620, 256)
            e.Graphics.DrawString("Value", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 700, 256)
            e.Graphics.DrawLine(Pens.Black, 10, 277, 820, 277)

            'Stock Query
            Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            Sql = FilterStockBy
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            ' The running total is cleared only on the first page so that it accumulates across
            ' every page of one print run.
            StockTotal = 0.0
        End If
        Do While Reader.Read
            Dim iCode = Strings.Left(Reader.Item("Stock Code"), 10).ToString
            Dim Desc = Strings.Left(Reader.Item("Description"), 60).ToString
            Dim Qty = Reader.Item("In Stock").ToString
            Dim cost = String.Format("{0:c}", Reader.Item("Cost")).ToString
            ' The value is cost times the quantity in stock. For example, Cost 2.50 with 4 in
            ' stock gives 10.00. The same figure is added to StockTotal below.
            Dim cValue = String.Format("{0:c}", Reader.Item("Cost") * Qty).ToString
            e.Graphics.DrawString(iCode, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, RowLocation)
            e.Graphics.DrawString(Desc, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 130, RowLocation)
            e.Graphics.DrawString(Qty, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 590, RowLocation, AlignText)
            e.Graphics.DrawString(cost, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 690, RowLocation, AlignText)
            e.Graphics.DrawString(cValue, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 778, RowLocation, AlignText)
            RowLocation = RowLocation + 16
            Row = Row + 1
            Items = Items + 1
            StockTotal = StockTotal + cValue
            ' The page break mirrors the price list: the first page holds 47 rows and each later
            ' page holds 63. Only a centred page number is drawn before returning.
            If Row = MaxRows Then
                e.HasMorePages = True
                RowLocation = 20
                MaxRows = 63
                Row = 0
                ReloadPage = False
                PageNo = PageNo + 1
                If Country = "United States ($)" Then
                Else
                    e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1080)
                End If
                Exit Sub
            End If
        Loop
        Con.Close()
        ' The total is printed 20 units below the last row on the final page and carries the
        ' TaxBand1Name label.
        e.Graphics.DrawString("Price excluding " & TaxBand1Name & ": ", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 540, RowLocation + 20)
        e.Graphics.DrawString(String.Format("{0:c}", StockTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, RowLocation + 20, AlignText)
        PageNo = PageNo + 1
        If Country = "United States ($)" Then
        Else
            e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1080)
        End If
        ' Restores the first-page state so a reprint from the preview starts cleanly and clears
        ' StockTotal again.
        RowLocation = 280
        MaxRows = 47
        PageNo = 0
        Row = 0
        ReloadPage = True
    End Sub
    ''' <summary>
    ''' Fills the sell-rate list from the first row of tbHouseKeeping only. Its three band names
    ''' become items 0 to 2, matching Sell, Sell2 and Sell3. If the table has no rows, no items are
    ''' added.
    ''' </summary>
    Sub Load_Bands()
        Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Sql = "SELECT * FROM [tbHouseKeeping]"
        Cmd = New OleDb.OleDbCommand(Sql, Con)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            CmbBoxSellRate.Text = Reader.Item("Band Name").ToString
            CmbBoxSellRate.Items.Add(Reader.Item("Band Name")).ToString()
            CmbBoxSellRate.Items.Add(Reader.Item("Band Name2")).ToString()
            CmbBoxSellRate.Items.Add(Reader.Item("Band Name3")).ToString()
        End If
        Con.Close()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ' Every print starts from first-page state, whatever an earlier or interrupted run left in
        ' the shared fields.
        RowLocation = 280
        MaxRows = 47
        PageNo = 0
        Row = 0
        ReloadPage = True
        If RadButCustList.Checked Then
            'Open Windows Printer Dialogue Box
            PrintDialog1.Document = PrnStockList
            Dim result As DialogResult = PrintDialog1.ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                PrintPreviewDialog1.Document = PrnStockList
                ' With preview off, the document prints directly through the preview dialog's
                ' document reference. Otherwise the preview renders the pages, and a print from
                ' the preview runs PrintPage again from the reset state.
                If ChkBoxNoPreview.Checked = True Then
                    PrintPreviewDialog1.Document.Print()
                Else
                    PrintPreviewDialog1.ShowDialog()
                End If
            End If
        End If
        If RadButStkVal.Checked Then
            ' Any "G" in the user's restriction string blocks the valuation report. The method
            ' returns before the form closes, so the user stays on this screen.
            For Each ch As Char In Settings.Restrictions
                Select Case ch
                    Case "G"
                        MsgBox("Sorry " & SeldeBex.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                        Exit Sub
                End Select
            Next ch
            'Open Windows Printer Dialogue Box
            PrintDialog1.Document = PrnStockValue
            Dim result As DialogResult = PrintDialog1.ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                PrintPreviewDialog1.Document = PrnStockValue
                If ChkBoxNoPreview.Checked = True Then
                    PrintPreviewDialog1.Document.Print()
                Else
                    PrintPreviewDialog1.ShowDialog()
                End If
            End If
        End If
        ' The form closes after either report, including when the print dialog was cancelled.
        Me.Close()
    End Sub
End Class

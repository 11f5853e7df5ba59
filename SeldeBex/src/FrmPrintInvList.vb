' Prints, through a print preview, either a list of invoices picked by a caller-supplied SQL query
' or a list of the parts on every invoice dated on the form's date picker. The button handler
' resets the paging fields and sends the chosen document through the print and preview dialogs.
' Each PrintPage handler then draws one page per call and returns with HasMorePages set when the
' page's row limit is reached. The ReloadPage flag and the row, position and page fields persist
' between calls, so a later page skips the header and carries on from the open reader or the
' stored position. Both page handlers and EndPrint restore first-page values once a run ends.
Imports System.Drawing.Printing.PrintDocument
Imports System.Data.OleDb

Public Class FrmPrintInvList

    ''' <summary>
    ''' SQL text that the invoice list runs unchanged as its query. Whatever sets it must select
    ''' Invoice Number, Company Name, Document Date, Paid, Sell, Tax and Inc Sell, because the page
    ''' handler reads those fields by name.
    ''' </summary>
    Public Shared FilterInvoicesBy As String
    ''' <summary>
    ''' Printed as given in the invoice list header after "Filter: ". InvoiceCount is likewise
    ''' printed as given in both list headers.
    ''' </summary>
    Public Shared ComboBoxText As String
    Public Shared InvoiceCount As Integer
    Public Shared InvoiceId

    ''' <summary>
    ''' Vertical position of the next data row in page units; each row adds 16. BtnPrint sets it to
    ''' 320 for the first page, and continuation pages restart it near the top.
    ''' </summary>
    Dim RowLocation As Integer = 280
    ''' <summary>
    ''' Rows allowed on the current page: 49 on the first page, where the header takes the top, and
    ''' more on later pages.
    ''' </summary>
    Dim MaxRows As Integer = 0
    ''' <summary>
    ''' PageNo counts finished pages, and Row counts the rows drawn on the current page for
    ''' comparison with MaxRows.
    ''' </summary>
    Dim PageNo As Integer = 0
    Dim Row As Integer = 0

    ''' <summary>
    ''' Fields of the current invoice and part for the product list; the invoice list declares its
    ''' own local InvNo string instead.
    ''' </summary>
    Dim Id As Integer = 0
    Dim InvNo As Integer = 0
    Dim CompCont As String = Nothing
    Dim StkCode As String = Nothing
    Dim Desc As String = Nothing
    Dim Sell As String = Nothing
    Dim Qty As String = Nothing
    Dim Items As Integer = 0
    ''' <summary>
    ''' Running sums of the Net, Tax and Total columns for the invoice list. They are zeroed when a
    ''' first page is drawn and printed on the last page.
    ''' </summary>
    Dim SellTotal As Double
    Dim TAXTotal As Double
    Dim SellIncTotal As Double
    ''' <summary>
    ''' True means the next PrintPage call starts a new run: it draws the header, zeroes the totals
    ''' and opens the data. False marks a continuation page that reuses what the previous call left
    ''' open.
    ''' </summary>
    Dim ReloadPage = False

    'Call print dialog and print
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ReloadPage = True 'Set reload page to true

        ' First-page values: rows start at 320, below the header rule at 277, and 49 of them fit,
        ' so the last one lands at 320 + 48 × 16 = 1088.
        RowLocation = 320
        MaxRows = 49
        PageNo = 0
        Row = 0

        If RadButInvList.Checked = True Then
            PrintDialog1.Document = PrnInvList

            ' With one printer the print dialog is skipped and the preview opens directly.
            ' Otherwise the dialog, bound to the same document so the chosen printer applies to
            ' it, must return OK before the preview shows.
            If PrinterCount = 1 Then
                PrintPreviewDialog1.Document = PrnInvList
                PrintPreviewDialog1.ShowDialog()
            Else
                Dim Print As DialogResult = PrintDialog1.ShowDialog()
                If Print = DialogResult.OK Then
                    PrintPreviewDialog1.Document = PrnInvList
                    PrintPreviewDialog1.ShowDialog()
                End If
            End If
        End If

        ' Same dialog flow for the product list document.
        If RadButProdList.Checked = True Then
            PrintDialog1.Document = PrnProdList

            If PrinterCount = 1 Then
                PrintPreviewDialog1.Document = PrnProdList
                PrintPreviewDialog1.ShowDialog()
            Else
                Dim Print As DialogResult = PrintDialog1.ShowDialog()
                If Print = DialogResult.OK Then
                    PrintPreviewDialog1.Document = PrnProdList
                    PrintPreviewDialog1.ShowDialog()
                End If
            End If
        End If

    End Sub

    'Print invoice list
    Private Sub PrnInvList_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnInvList.PrintPage

        ' With right-to-left direction, the x passed to DrawString marks where the text ends, so
        ' the money columns line up on their right edges at 580, 680 and 778.
        AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
        If ReloadPage = False Then
        Else
            SellTotal = 0
            TAXTotal = 0
            SellIncTotal = 0

            Load_CompanyLogo() 'Lets ensure that the logo is selected

            'Draw company logo
            On Error Resume Next
            e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)
            On Error GoTo 0

            e.Graphics.DrawString("Invoice List", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 325, 100)
            e.Graphics.DrawString("Filter: " & ComboBoxText, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 165)
            e.Graphics.DrawString("Invoice Count: " & InvoiceCount, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 185)

            'Draw users company name and address on right
            e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 555, 20)
            e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 40)
            e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 60)
            e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 80)
            e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 100)
            ' When the fourth address line is empty, the fifth moves up into its slot at y 100
            ' rather than leaving a gap.
            If UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 100)
            Else
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 120)
            End If
            e.Graphics.DrawString("Tel: " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 150)
            If Not UrCompanyFax = Nothing Then
                e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 170)
            End If
            If Not UrCompanyNumber = Nothing Then
                e.Graphics.DrawString(RegName & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 200)
            End If
            If Not UrCompanyVATNumber = Nothing Then
                e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 220)
            End If

            e.Graphics.DrawString("Inv No", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 256)
            e.Graphics.DrawString("Company Name", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 90, 256)
            e.Graphics.DrawString("Date", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 295, 256)
            e.Graphics.DrawString("Paid", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 405, 256)
            e.Graphics.DrawString("Net", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 500, 256)

            ' Canada gets a fixed "TAX" column title; every other country uses the first tax
            ' band's name.
            If Country = "Canadian ($)" Then
                e.Graphics.DrawString("TAX", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 600, 256)
            Else
                e.Graphics.DrawString(TaxBand1Name, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 600, 256)
            End If

            e.Graphics.DrawString("Total", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 700, 256)
            e.Graphics.DrawLine(Pens.Black, 10, 277, 820, 277)

            '-------- //////////////////////////////// ----------------- //
            'Connect to database and execute command
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            ' The reader is opened on the first page only and stays open across continuation
            ' pages. CloseConnection ties the connection's lifetime to the reader.
            Sql = FilterInvoicesBy
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        End If

        Dim Inv As String
        Dim Date1 As String
        Dim InvNo As String
        Dim Paid As String
        Dim Net As String
        Dim Tax As String
        Dim Total As String

        'Execute until there are no more records to read
        While Reader.Read

            'Read records  
            InvNo = Reader.Item("Invoice Number").ToString
            ' Company names are cut to 30 characters so they stay clear of the Date column at x
            ' 295.
            Inv = Microsoft.VisualBasic.Left(Reader.Item("Company Name"), 30).ToString
            ' The date is formatted as a short date and the money fields as currency, both in the
            ' current culture.
            Date1 = String.Format("{0:d}", Reader.Item("Document Date")).ToString
            Paid = Reader.Item("Paid").ToString
            Net = String.Format("{0:c}", Reader.Item("Sell")).ToString
            Tax = String.Format("{0:c}", Reader.Item("Tax")).ToString
            Total = String.Format("{0:c}", Reader.Item("Inc Sell")).ToString

            ' Paid holds the field's text, "True" or "False" for a Boolean column. Comparing it
            ' with False converts it back before it is replaced by Yes or No.
            If Paid = False Then
                Paid = "No"
            Else
                Paid = "Yes"
            End If

            e.Graphics.DrawString(InvNo, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, RowLocation)
            e.Graphics.DrawString(Inv, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 90, RowLocation)
            e.Graphics.DrawString(Date1, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 295, RowLocation)
            e.Graphics.DrawString(Paid, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 405, RowLocation)

            e.Graphics.DrawString(Net, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 580, RowLocation, AlignText)
            e.Graphics.DrawString(Tax, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 680, RowLocation, AlignText)
            e.Graphics.DrawString(Total, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 778, RowLocation, AlignText)

            ' Net, Tax and Total are already formatted currency strings; adding them to a Double
            ' makes VB convert the text back to a number.
            SellTotal += Net
            TAXTotal += Tax
            SellIncTotal += Total

            RowLocation += 16 'Increment by line spacing
            Row = Row + 1

            'If Rows are equal to max rows on page create a new page
            If Row >= MaxRows Then
                ' Example: on the first page the 49th row makes Row 49, so the handler asks for
                ' another page and returns with the reader on the next record. Later pages start
                ' at y 20 and hold 65 rows, the last at 20 + 64 × 16 = 1044.
                e.HasMorePages = True
                RowLocation = 20
                MaxRows = 65
                Row = 0
                ' Clearing ReloadPage makes the next call skip the header and go straight to the
                ' reading loop.
                ReloadPage = False
                PageNo = PageNo + 1

                'Print the page number
                If Not Country = "United States ($)" Or Country = "Canadian ($)" Then
                    e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1080)
                End If

                Exit Sub 'Exit sub and create new page
            End If

        End While

        'Close tbInvoice connection
        Con.Close()

        ' The last page is counted here, once the loop has emptied the reader.
        PageNo = PageNo + 1

        'Print the page number
        If Not Country = "United States ($)" Or Country = "Canadian ($)" Then
            e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 355, 1080)
        End If

        'Draw total
        e.Graphics.DrawString("Totals:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 400, RowLocation + 25)
        e.Graphics.DrawString(String.Format("{0:c}", SellTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 580, RowLocation + 25, AlignText)
        e.Graphics.DrawString(String.Format("{0:c}", TAXTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 680, RowLocation + 25, AlignText)
        e.Graphics.DrawString(String.Format("{0:c}", SellIncTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, RowLocation + 25, AlignText)

        ' Paging state is reset and ReloadPage is set, so a second render of the same document,
        ' such as from the preview, starts again with the header.
        RowLocation = 280
        MaxRows = 49
        PageNo = 0
        Row = 0
        ReloadPage = True
    End Sub

    ' A run that ends early (cancelled, or a row failed) leaves the Reader open; it is closed and
    ' the next run starts again at the first page.
    Private Sub PrnInvList_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrnInvList.EndPrint
        If Reader IsNot Nothing AndAlso Not Reader.IsClosed Then Reader.Close()
        If Con IsNot Nothing Then Con.Close()
        ' These are the same values the invoice page handler leaves after a complete run.
        RowLocation = 280
        MaxRows = 49
        PageNo = 0
        Row = 0
        ReloadPage = True
    End Sub

    'Print product list
    Private Sub PrnProdList_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnProdList.PrintPage

        ' Count, dtGet1 and PartsPrinted are Static so a continuation page resumes at the next
        ' unprinted part of the same invoice in the same table.
        Static Count As Integer
        Static PartsPrinted As Integer
        Dim Count2 As Integer
        Static dtGet1 As DataTable
        Dim dtGet2 As DataTable
        Dim dtGet3 As DataTable

        AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)

        If ReloadPage = False Then

        Else

            SellTotal = 0
            TAXTotal = 0
            SellIncTotal = 0

            Load_CompanyLogo() 'Lets ensure that the logo is selected 

            'Draw company logo
            On Error Resume Next
            e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)
            On Error GoTo 0

            e.Graphics.DrawString("Product list", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 325, 100)
            e.Graphics.DrawString("Invoice Count: " & InvoiceCount, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 185)
            e.Graphics.DrawString("Invoice Date: " & DTPItemDate.Text, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 205)

            'Draw users company name and address on right
            e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 555, 20)
            e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 40)
            e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 60)
            e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 80)
            e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 100)
            If UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 100)
            Else
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 120)
            End If
            e.Graphics.DrawString("Tel: " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 150)
            If Not UrCompanyFax = Nothing Then
                e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 170)
            End If
            If Not UrCompanyNumber = Nothing Then
                e.Graphics.DrawString(RegName & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 200)
            End If
            If Not UrCompanyVATNumber = Nothing Then
                e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 220)
            End If

            ' The rule at y 270 closes the header; rows start at the RowLocation that BtnPrint
            ' set.
            e.Graphics.DrawLine(Pens.Black, 10, 270, 820, 270)

            ' Zeroed only when a new run starts; on continuation pages the Static values carry the
            ' position over.
            Count = 0
            PartsPrinted = 0
            Count2 = 0

            dtGet3 = New DataTable
            dtGet1 = New DataTable
            dtGet2 = New DataTable

            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            ' Only invoices whose Document Date equals the picker's date, with the time dropped,
            ' are listed, highest invoice number first. The date is passed as a parameter.
            Dim DA1 = New OleDbDataAdapter("SELECT [Id], [Invoice Number], [Company Name]  FROM [tbInvoice] WHERE [Document Date]=? ORDER BY [Invoice Number] DESC", Con)
            DA1.SelectCommand.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DTPItemDate.Value.Date
            Dim DA2 = New OleDbDataAdapter("SELECT [Id], [Stock Code], [Description]  FROM [tbProdDesc] ORDER BY [Stock Code] DESC", Con)
            Dim DA3 = New OleDbDataAdapter("SELECT [Id], [DocumentId], [Stock Code], [Description], [Sell], [Quantity] FROM [tbInvoicePart] ORDER BY [Stock Code] DESC", Con)

            'Fill tables
            DA1.Fill(dtGet1)
            DA2.Fill(dtGet3)
            DA3.Fill(dtGet2)

            'Open database
            Con.Open()
        End If

        ' Walks dtGet1 by index. With no invoices on that date the loop is skipped and only the
        ' header prints.
        While Count <= dtGet1.Rows.Count - 1

            'Get tbInvoice records
            Id = dtGet1.Rows(Count)("Id")
            InvNo = dtGet1.Rows(Count)("Invoice Number")
            CompCont = dtGet1.Rows(Count)("Company Name")

            '-------- //////////////////////////////// ----------------- //
            'Connect to tbInvoicePart and execute command
            Sql = "SELECT [Stock Code], [Description], [Sell], [Quantity] FROM [tbInvoicePart] WHERE [DocumentId]=" & Id & " ORDER BY [Stock Code] ASC"
            Cmd = New OleDbCommand(Sql, Con)
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

            ' Part numbers this invoice's rows from 1, and PartsPrinted is the highest number
            ' already drawn.
            Dim Part As Integer = 0
            'Execute until there are no more records to read
            While Reader.Read

                ' Parts already printed on the page before are skipped.
                Part = Part + 1
                If Part <= PartsPrinted Then Continue While

                'Read records  
                StkCode = Reader.Item("Stock Code").ToString
                Desc = Reader.Item("Description").ToString
                Sell = String.Format("{0:c}", Reader.Item("Sell")).ToString
                Qty = Reader.Item("Quantity").ToString

                e.Graphics.DrawString(InvNo, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, RowLocation)
                e.Graphics.DrawString(CompCont, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 100, RowLocation)
                e.Graphics.DrawString(Qty, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 250, RowLocation)
                e.Graphics.DrawString(Sell, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 400, RowLocation)

                RowLocation += 16 'Increment by line spacing
                Row = Row + 1
                ' Recorded before the page check so the next page knows where this invoice
                ' stopped. Example: an invoice with 60 parts that starts a 49-row first page draws
                ' parts 1 to 49, and the next page skips those and draws 50 to 60.
                PartsPrinted = Part

                ' The page break is tested after each part, so a full page goes on at the
                ' invoice's next part.
                If Row >= MaxRows Then
                    e.HasMorePages = True
                    ' Later pages start at y 50 and take 55 rows, the last at 50 + 54 × 16 = 914.
                    RowLocation = 50
                    MaxRows = 55
                    Row = 0
                    ReloadPage = False
                    PageNo = PageNo + 1
                    Exit Sub
                End If

            End While

            ' Once an invoice's parts are all drawn, the skip count is cleared and the next
            ' invoice begins from its first part.
            PartsPrinted = 0
            Count = Count + 1

        End While

        'Close item part connection
        Reader.Close()
        ' Closing the reader already closes Con through CloseConnection, and closing an already
        ' closed connection does nothing.
        Con.Close()

        dtGet1.Dispose()

        ' Reset as the invoice list does, so printing from the preview starts again at page one.
        RowLocation = 320
        MaxRows = 49
        PageNo = 0
        Row = 0
        ReloadPage = True
    End Sub

    ''' <summary>
    ''' Clicking the date picker selects the product list option, since the picked date is used only
    ''' by that list.
    ''' </summary>
    Private Sub DTPItemDate_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DTPItemDate.MouseDown
        RadButProdList.Checked = True
    End Sub
End Class

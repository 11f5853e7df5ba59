' Prints three payment reports from an Access database through OleDb: invoice payments,
' purchase-order payments and per-period totals. Each report has a PrintPage handler that may be
' called several times for one print run. The form-level fields carry the open reader, the
' vertical position, the line count and the running totals from one page to the next.
' BtnPrint_Click builds the SQL into FilterPaymentDates and sets ReloadPage to True before
' printing. The handler's first call then draws the header and runs the query. When a page fills,
' the handler sets ReloadPage to False, and later calls read on from the same reader.
Imports System.Data.OleDb


Public Class FrmPrintPayments
    ''' <summary>
    ''' Short-date text of the date group most recently started. A row whose date equals it is
    ''' printed under the same group, without a new heading or date.
    ''' </summary>
    Dim TempDate As String = Nothing
    ''' <summary>
    ''' Sum of the amounts in the current date group. It is added into Total and cleared when the
    ''' next date group begins.
    ''' </summary>
    Dim SubTotal As Double = 0.0
    Dim PayDate As String = Nothing
    ''' <summary>
    ''' SQL text chosen by BtnPrint_Click. Each handler runs it only on the first page of a run.
    ''' </summary>
    Dim FilterPaymentDates
    ''' <summary>
    ''' True means the next PrintPage call starts a report: it draws the header and opens a new
    ''' reader. False means the call continues on a further page.
    ''' </summary>
    Dim ReloadPage = False
    ''' <summary>
    ''' Y position in page units where the next line is laid out. Detail rows are drawn relative to
    ''' it, not exactly at it.
    ''' </summary>
    Dim RowLocation = 280
    ''' <summary>
    ''' Line budget for the current page. A date heading costs 4 lines and a detail row costs 1.
    ''' Each handler sets a smaller budget for the first page, which carries the company header.
    ''' </summary>
    Dim MaxRows = 0
    Dim PageNo = 0
    Dim Items = 0
    Dim Row = 0
    ''' <summary>
    ''' Untyped and starts as Nothing. Late-bound addition treats Nothing as zero, so the first
    ''' Total += SubTotal just yields that subtotal.
    ''' </summary>
    Dim Total
    ''' <summary>
    ''' Read once, when the form instance is created, by converting the pickers' text to Date. Later
    ''' changes to those pickers do not reach this form.
    ''' </summary>
    Dim StartDate As Date = FrmSalesPurchases.DTPFromDate.Text
    Dim StopDate As Date = FrmSalesPurchases.DTPToDate.Text
    ''' <summary>
    ''' Text fields that hold the currency-formatted values of the current period row.
    ''' </summary>
    Dim InvTotals As String = Nothing
    Dim InvPayments As String = Nothing
    Dim POTotals As String = Nothing
    Dim POPayments As String = Nothing

    ''' <summary>
    ''' Draws one page of the invoice payments report. Rows come in date order and are grouped by
    ''' pay date, and each group has its own heading and subtotal. The method returns with
    ''' HasMorePages set when the line budget runs out, and the next call resumes from the same
    ''' reader.
    ''' </summary>
    Private Sub PrnInvPayments_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnInvPayments.PrintPage

        ' DirectionRightToLeft makes text drawn with AlignText end at the given x. This
        ' right-aligns the company block at 778 and the amounts at 265.
        AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)

        Dim Method, CompanyName, Amount, InvNo
        ' ReloadPage False means this call continues a report. The reader from the earlier page is
        ' still open and is read on from the next row. Resume Next covers only the reopen; later
        ' errors in this call close the reader and are raised.
        If ReloadPage = False Then
            On Error Resume Next
            Con.Open()
            On Error GoTo PageFailed
        Else
            ReloadPage = True
            RowLocation = 256
            MaxRows = 42
            PageNo = 0
            Row = 0
            TempDate = Nothing
            SubTotal = 0.0
            Total = Nothing

            ' The logo is drawn under Resume Next, so a missing or bad image only drops the logo.
            ' On Error GoTo 0 afterwards lets errors in the rest of the header reach the caller
            ' directly.
            Load_CompanyLogo()

            On Error Resume Next
            e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)
            On Error GoTo 0

            e.Graphics.DrawString("Invoice Payments", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 265, 100)

            e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 778, 20, AlignText)
            e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 40, AlignText)
            e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 60, AlignText)
            e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 80, AlignText)
            e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 100, AlignText)
            ' When the fourth address line is empty, the fifth line moves up into its slot at y
            ' 100, leaving no gap.
            If UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 100, AlignText)
            Else
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 120, AlignText)
            End If

            e.Graphics.DrawString("Tel:  " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 150, AlignText)
            If Not UrCompanyFax = Nothing Then
                e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 170, AlignText)
            End If
            If UrCompanyNumber <> Nothing Then
                e.Graphics.DrawString("Comp No: " & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 200, AlignText)
            End If

            If UrCompanyVATNumber <> Nothing Then
                e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 220, AlignText)
            End If

            ' Rule under the header at y 248. The first date group starts just below it, at
            ' RowLocation 256.
            e.Graphics.DrawLine(Pens.Black, 10, 248, 820, 248)

            ' Each run builds a new connection. The reader is opened with CloseConnection, so
            ' closing the reader also closes the connection.
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Sql = FilterPaymentDates
            Cmd = New OleDbCommand(FilterPaymentDates, Con)

            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            ' The error handler is set only once Reader exists, because PageFailed calls
            ' Reader.Close.
            On Error GoTo PageFailed
        End If

        ' Reads until the data ends or the page fills. The reader stays open between PrintPage
        ' calls, so a new page carries on at the next unread row.
        While Reader.Read
            InvNo = Reader.Item("InvoiceNumber").ToString
            Amount = String.Format("{0:c}", Reader.Item("Amount")).ToString
            ' Grouping compares only with the previous row's date. This works because the query
            ' orders rows by PayDate, which keeps each date together. On a repeated date, PayDate
            ' is cleared so the date is not printed again.
            If String.Format("{0:d}", Reader.Item("PayDate")).ToString = TempDate Then
                PayDate = Nothing
            Else
                ' A new date has started, so the previous group's subtotal is printed on the line
                ' after its last row. It is then added to Total. Before the first group SubTotal
                ' is 0, so nothing is printed.
                If SubTotal <> 0.0 Then

                    e.Graphics.DrawString("Sub Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, RowLocation - 40)
                    e.Graphics.DrawString(String.Format("{0:c}", SubTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 265, RowLocation - 40, AlignText)
                    Total += SubTotal
                    SubTotal = 0.0
                End If
                ' Group heading: "Date:" at RowLocation, and the column titles 20 units lower.
                e.Graphics.DrawString("Inv No.", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, RowLocation + 20)
                e.Graphics.DrawString("Payment", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 200, RowLocation + 20)
                e.Graphics.DrawString("Date:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, RowLocation)
                e.Graphics.DrawString("Method", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 375, RowLocation + 20)
                e.Graphics.DrawString("Contact Name", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 575, RowLocation + 20)

                ' The heading takes 80 units and counts as 4 lines. Starting from 256: "Date:" at
                ' 256, titles at 276, RowLocation becomes 336, and the first detail row prints at
                ' 336 - 40 = 296.
                RowLocation += 80
                Row += 4

                ' PayDate is filled only on the first row of a group. TempDate keeps the same text
                ' for comparing with the rows that follow.
                PayDate = String.Format("{0:d}", Reader.Item("PayDate")).ToString
                TempDate = String.Format("{0:d}", Reader.Item("PayDate")).ToString
            End If
            Method = Reader.Item("Method").ToString
            ' The company name is cut to 30 characters so it stays within the last column.
            CompanyName = Strings.Left(Reader.Item("Company Name"), 30).ToString

            ' Detail rows print 40 units above RowLocation. After a heading, that places the first
            ' row just under the column titles.
            e.Graphics.DrawString(InvNo, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, RowLocation - 40)
            e.Graphics.DrawString(Amount, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 265, RowLocation - 40, AlignText)
            ' The date is drawn 80 units up, which is the group's "Date:" line, beside the label.
            ' On later rows of the group PayDate is Nothing.
            e.Graphics.DrawString(PayDate, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 55, RowLocation - 80)
            e.Graphics.DrawString(Method, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 375, RowLocation - 40)
            e.Graphics.DrawString(CompanyName, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 575, RowLocation - 40)
            ' Amount holds the currency-formatted text. This addition relies on Visual Basic
            ' converting that text back to a number.
            SubTotal += Amount

            RowLocation += 16
            Row += 1

            ' Page full. On the first page (budget 42), one heading (4 lines) plus 38 rows reaches
            ' 42 and forces a break. Later pages allow 55 lines.
            If Row >= MaxRows Then
                e.HasMorePages = True

                ' Later pages have no company header, so rows start near the top at 50 and the
                ' page takes more lines.
                RowLocation = 50
                MaxRows = 55
                Row = 0
                ' Tells the next call to skip the header and resume reading. TempDate, SubTotal
                ' and Total are kept, so a date group can run across the page break.
                ReloadPage = False

                PageNo += 1
                e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1125)
                ' Leaves without closing the reader. The next PrintPage call needs it.
                Exit Sub
            End If
        End While
        ' All rows are read. This closes the connection the reader was using.
        Con.Close()

        ' Last group's subtotal, then the grand total on the line below. For example, with daily
        ' subtotals of 100 and 50, Total is 100 when the second date starts and the printed total
        ' is 100 + 50 = 150. With no rows at all, both figures print as zero.
        e.Graphics.DrawString("Sub Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, RowLocation - 40)
        e.Graphics.DrawString(String.Format("{0:c}", SubTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 265, RowLocation - 40, AlignText)
        e.Graphics.DrawString("Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, RowLocation)
        e.Graphics.DrawString(String.Format("{0:c}", Total + SubTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 265, RowLocation, AlignText)

        ' Two lines one unit apart make a double rule under the grand total.
        e.Graphics.DrawLine(Pens.Black, 10, RowLocation + 18, 285, RowLocation + 18)
        e.Graphics.DrawLine(Pens.Black, 10, RowLocation + 19, 285, RowLocation + 19)
        PageNo += 1

        e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1125)

        ' Restores the start-of-report state. A second rendering of the same document, such as
        ' printing from the preview, then starts again with a header and a fresh query.
        RowLocation = 280
        MaxRows = 55
        PageNo = 0
        Row = 0
        ReloadPage = True
        Exit Sub
' Closes the reader and rethrows the error to the code that started printing.
PageFailed:
        Reader.Close()
        Throw Err.GetException()
    End Sub
    ''' <summary>
    ''' Draws one page of the purchase-order payments report. It follows the same paging, date
    ''' grouping and subtotal rules as the invoice handler, but reads PONumber and uses PO titles.
    ''' </summary>
    Private Sub PrnPOPayments_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnPOPayments.PrintPage

        AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)

        Dim Method, CompanyName, Amount, InvNo
        If ReloadPage = False Then
            On Error Resume Next
            Con.Open()
            On Error GoTo PageFailed
        Else
            ' First page of the run: the same resets and header as the invoice report, under the
            ' title "PO Payments".
            ReloadPage = True
            RowLocation = 256
            MaxRows = 42
            PageNo = 0
            Row = 0
            TempDate = Nothing
            SubTotal = 0.0
            Total = Nothing

            Load_CompanyLogo()

            On Error Resume Next
            e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)
            On Error GoTo 0

            e.Graphics.DrawString("PO Payments", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 300, 100)

            e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 778, 20, AlignText)
            e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 40, AlignText)
            e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 60, AlignText)
            e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 80, AlignText)
            e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 100, AlignText)
            If UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 100, AlignText)
            Else
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 120, AlignText)
            End If

            e.Graphics.DrawString("Tel:  " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 150, AlignText)
            If Not UrCompanyFax = Nothing Then
                e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 170, AlignText)
            End If
            If UrCompanyNumber <> Nothing Then
                e.Graphics.DrawString("Comp No: " & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 200, AlignText)
            End If

            If UrCompanyVATNumber <> Nothing Then
                e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 220, AlignText)
            End If

            e.Graphics.DrawLine(Pens.Black, 10, 248, 820, 248)

            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Sql = FilterPaymentDates
            Cmd = New OleDbCommand(FilterPaymentDates, Con)

            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            On Error GoTo PageFailed
        End If

        ' Same row loop as the invoice report. Date groups rely on the PayDate ordering from the
        ' query.
        While Reader.Read
            InvNo = Reader.Item("PONumber").ToString
            Amount = String.Format("{0:c}", Reader.Item("Amount")).ToString
            If String.Format("{0:d}", Reader.Item("PayDate")).ToString = TempDate Then
                PayDate = Nothing
            Else
                If SubTotal <> 0.0 Then

                    e.Graphics.DrawString("Sub Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, RowLocation - 40)
                    e.Graphics.DrawString(String.Format("{0:c}", SubTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 265, RowLocation - 40, AlignText)
                    Total += SubTotal
                    SubTotal = 0.0
                End If
                e.Graphics.DrawString("PO No.", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, RowLocation + 20)
                e.Graphics.DrawString("Payment", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 200, RowLocation + 20)
                e.Graphics.DrawString("Date:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, RowLocation)
                e.Graphics.DrawString("Method", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 375, RowLocation + 20)
                e.Graphics.DrawString("Contact Name", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 575, RowLocation + 20)

                RowLocation += 80
                Row += 4

                PayDate = String.Format("{0:d}", Reader.Item("PayDate")).ToString
                TempDate = String.Format("{0:d}", Reader.Item("PayDate")).ToString
            End If
            Method = Reader.Item("Method").ToString
            CompanyName = Strings.Left(Reader.Item("Company Name"), 30).ToString

            e.Graphics.DrawString(InvNo, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, RowLocation - 40)
            e.Graphics.DrawString(Amount, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 265, RowLocation - 40, AlignText)
            e.Graphics.DrawString(PayDate, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 55, RowLocation - 80)
            e.Graphics.DrawString(Method, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 375, RowLocation - 40)
            e.Graphics.DrawString(CompanyName, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 575, RowLocation - 40)
            SubTotal += Amount

            RowLocation += 16
            Row += 1

            ' Page break on the line budget: 42 lines on the first page, 55 after. The reader and
            ' totals are kept for the next call.
            If Row >= MaxRows Then
                e.HasMorePages = True

                RowLocation = 50
                MaxRows = 55
                Row = 0
                ReloadPage = False

                PageNo += 1
                e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1125)
                Exit Sub
            End If
        End While
        ' Closes the connection once every row is read. The final subtotal and grand total then
        ' follow.
        Con.Close()

        e.Graphics.DrawString("Sub Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, RowLocation - 40)
        e.Graphics.DrawString(String.Format("{0:c}", SubTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 265, RowLocation - 40, AlignText)
        e.Graphics.DrawString("Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, RowLocation)
        e.Graphics.DrawString(String.Format("{0:c}", Total + SubTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 265, RowLocation, AlignText)

        e.Graphics.DrawLine(Pens.Black, 10, RowLocation + 18, 285, RowLocation + 18)
        e.Graphics.DrawLine(Pens.Black, 10, RowLocation + 19, 285, RowLocation + 19)
        PageNo += 1

        e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1125)

        ' Reset so that printing again from the preview starts a fresh report.
        RowLocation = 280
        MaxRows = 55
        PageNo = 0
        Row = 0
        ReloadPage = True
        Exit Sub
PageFailed:
        Reader.Close()
        Throw Err.GetException()
    End Sub
    ''' <summary>
    ''' Prints one row per summary period with the invoice and PO totals and payments. It has no
    ''' grouping or totals. It pages the same way as the other handlers, but checks for an exact
    ''' match on the line budget.
    ''' </summary>
    Private Sub PrnPeriodPayments_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnPeriodPayments.PrintPage

        AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)

        ' This handler does not reset RowLocation, MaxRows, PageNo or Row on the first page. It
        ' relies on the values BtnPrint_Click set or the values left by its own last run.
        If ReloadPage = False Then
            On Error Resume Next
            Con.Open()
            On Error GoTo PageFailed
        Else
            Load_CompanyLogo()

            On Error Resume Next
            e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)
            On Error GoTo 0

            e.Graphics.DrawString("Inv/PO Payments", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 260, 100)

            e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 778, 20, AlignText)
            e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 40, AlignText)
            e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 60, AlignText)
            e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 80, AlignText)
            e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 100, AlignText)
            If UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 100, AlignText)
            Else
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 120, AlignText)
            End If

            e.Graphics.DrawString("Tel:  " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 150, AlignText)
            If Not UrCompanyFax = Nothing Then
                e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 170, AlignText)
            End If
            If UrCompanyNumber <> Nothing Then
                e.Graphics.DrawString("Comp No: " & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 200, AlignText)
            End If

            If UrCompanyVATNumber <> Nothing Then
                e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 220, AlignText)
            End If

            ' Column titles are placed at the current RowLocation, which is 256 when started from
            ' BtnPrint_Click. The rule 20 units lower separates them from the rows.
            e.Graphics.DrawString("From Date", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, RowLocation)
            e.Graphics.DrawString("To Date", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 150, RowLocation)
            e.Graphics.DrawString("Inv Totals", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 275, RowLocation)
            e.Graphics.DrawString("Inv Payments", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 400, RowLocation)
            e.Graphics.DrawString("PO Totals", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 550, RowLocation)
            e.Graphics.DrawString("PO Payments", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 675, RowLocation)

            e.Graphics.DrawLine(Pens.Black, 10, RowLocation + 20, 820, RowLocation + 20)

            ' Builds the command from Sql, which holds the same text as FilterPaymentDates. The
            ' reader closes the connection when it closes.
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Sql = FilterPaymentDates
            Cmd = New OleDbCommand(Sql, Con)

            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            On Error GoTo PageFailed
        End If

        While Reader.Read
            ' The short-date text is converted back into the Date fields StartDate and StopDate,
            ' overwriting the range read when the form opened. DrawString then turns them into
            ' text again.
            StartDate = String.Format("{0:d}", Reader.Item("Start Date"))
            StopDate = String.Format("{0:d}", Reader.Item("Stop Date"))
            InvTotals = String.Format("{0:c}", Reader.Item("InvTotals")).ToString
            InvPayments = String.Format("{0:c}", Reader.Item("InvPayments")).ToString
            POTotals = String.Format("{0:c}", Reader.Item("POTotals")).ToString
            POPayments = String.Format("{0:c}", Reader.Item("POPayments")).ToString

            ' Each row prints 25 units below RowLocation. On the first page the first row lands at
            ' 281, under the rule at 276.
            e.Graphics.DrawString(StartDate, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, RowLocation + 25)
            e.Graphics.DrawString(StopDate, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 150, RowLocation + 25)
            ' Money columns are right-aligned at their x values so the figures line up on the
            ' right.
            e.Graphics.DrawString(InvTotals, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 355, RowLocation + 25, AlignText)
            e.Graphics.DrawString(InvPayments, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 490, RowLocation + 25, AlignText)
            e.Graphics.DrawString(POTotals, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 630, RowLocation + 25, AlignText)
            e.Graphics.DrawString(POPayments, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 765, RowLocation + 25, AlignText)

            RowLocation += 16
            Row += 1
            Items += 1

            ' The test is for equality, not >=, so Row must step exactly onto MaxRows. From the
            ' button's setup, 42 rows fill the first page.
            If Row = MaxRows Then
                e.HasMorePages = True

                ' Continuation pages start at y 20 with a 65-line budget. ReloadPage set to False
                ' makes the next call read on from the open reader.
                RowLocation = 20
                MaxRows = 65
                Row = 0
                ReloadPage = False

                PageNo += 1
                e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1125)

                Exit Sub
            End If

        End While
        Con.Close()

        PageNo += 1

        e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1125)

        ' End-of-report state. A repeat rendering without going through the button starts its
        ' column titles at 300 and breaks after 49 rows.
        RowLocation = 300
        MaxRows = 49
        PageNo = 0
        Row = 0
        ReloadPage = True
        Exit Sub
PageFailed:
        ' Closes the reader and passes the error on to the code that started printing.
        Reader.Close()
        Throw Err.GetException()
    End Sub

    ''' <summary>
    ''' Builds the query for the checked report, sets the page state, and asks for a printer. It
    ''' then either prints at once or shows a preview, and closes the form.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ' Any error in this handler is reported, and the form still closes at the end.
        On Error GoTo PrintFailed

        If RadButInvPayments.Checked = True Then

            ' Customer payments are joined to their contact by ContactId, and only dates between
            ' StartDate and StopDate are kept. The escaped slashes keep "/" literal in the
            ' #MM/dd/yyyy# form Jet reads, whatever the local date separator. The descending
            ' PayDate order keeps each date's rows together, which the date grouping depends on.
            FilterPaymentDates = "SELECT [InvoiceNumber], [Amount], [Paydate], [Method], [ContactId], [Company Name] " _
                                    & "FROM [tbPayments], [tbContacts] " _
                                    & "WHERE [PayDate]" _
                                    & " BETWEEN #" & Format(StartDate, "MM\/dd\/yyyy") & "# AND #" & Format(StopDate, "MM\/dd\/yyyy") & "# " _
                                    & "AND [ContactId]=[tbContacts.Id] AND [tbPayments.Contact Type]='CUSTOMER' ORDER BY [PayDate] DESC"

            ' Puts the handler into start-of-report mode with the first-page layout: y 256 and 42
            ' lines.
            ReloadPage = True
            RowLocation = 256
            MaxRows = 42
            PageNo = 0
            Row = 0
            TempDate = Nothing
            SubTotal = 0.0
            Total = Nothing

            ' The print dialog picks the printer settings for this document. Nothing is printed
            ' unless it returns OK.
            PrintDialog1.Document = PrnInvPayments

            Dim result As DialogResult = PrintDialog1.ShowDialog()

            If result = Windows.Forms.DialogResult.OK Then
                PrintPreviewDialog1.Document = PrnInvPayments

                ' With the box checked, the document prints directly and no preview is shown.
                ' Either path runs the PrintPage handler from its first page.
                If ChkBoxNoPreview.Checked Then
                    PrintPreviewDialog1.Document.Print()
                Else
                    PrintPreviewDialog1.ShowDialog()
                End If
            End If
        End If

        If RadButPOPayments.Checked = True Then

            ' Same query as the invoice report, but it takes PONumber and only SUPPLIER payments.
            FilterPaymentDates = "SELECT [PONumber], [Amount], [Paydate], [Method], [ContactId], [Company Name] " _
                                    & "FROM [tbPayments], [tbContacts] " _
                                    & "WHERE [PayDate]" _
                                    & " BETWEEN #" & Format(StartDate, "MM\/dd\/yyyy") & "# AND #" & Format(StopDate, "MM\/dd\/yyyy") & "# " _
                                    & "AND [ContactId]=[tbContacts.Id] AND [tbPayments.Contact Type]='SUPPLIER' ORDER BY [PayDate] DESC"

            ' Fresh run state for the PO report, so its first PrintPage call draws the header and
            ' opens the query.
            ReloadPage = True
            RowLocation = 256
            MaxRows = 42
            PageNo = 0
            Row = 0
            TempDate = Nothing
            SubTotal = 0.0
            Total = Nothing

            PrintDialog1.Document = PrnPOPayments

            Dim result As DialogResult = PrintDialog1.ShowDialog()

            If result = Windows.Forms.DialogResult.OK Then
                PrintPreviewDialog1.Document = PrnPOPayments

                If ChkBoxNoPreview.Checked Then
                    PrintPreviewDialog1.Document.Print()
                Else
                    PrintPreviewDialog1.ShowDialog()
                End If
            End If

        End If

        If RadButPeriods.Checked = True Then

            ' Every row of the period summary table, newest period first, with no date filter.
            FilterPaymentDates = "SELECT [Start Date], [Stop Date], [InvTotals], [InvPayments], [POTotals], [POPayments] FROM [tbSummaryDates] ORDER BY [Start Date] DESC"

            ' Only the layout counters are reset here. The period handler never uses TempDate,
            ' SubTotal or Total.
            ReloadPage = True
            RowLocation = 256
            MaxRows = 42
            PageNo = 0
            Row = 0

            PrintDialog1.Document = PrnPeriodPayments

            Dim result As DialogResult = PrintDialog1.ShowDialog()

            If result = Windows.Forms.DialogResult.OK Then
                PrintPreviewDialog1.Document = PrnPeriodPayments

                If ChkBoxNoPreview.Checked Then
                    PrintPreviewDialog1.Document.Print()
                Else
                    PrintPreviewDialog1.ShowDialog()
                End If
            End If

        End If

        ' The form closes after a report is printed, previewed or cancelled.
        Me.Close()
        Exit Sub
PrintFailed:
        ' Shows the error text and still closes the form. This includes errors rethrown from a
        ' PrintPage handler.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        Me.Close()
    End Sub

End Class

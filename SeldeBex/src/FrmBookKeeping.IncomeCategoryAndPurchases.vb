' Prints two tabular reports, filtered extra income and purchased expenses, and handles the
' buttons that start the purchased and extra expense reports. A button click resets the shared
' paging fields, builds a Jet SQL query for the chosen date range, and shows the print dialog and
' then a preview; the preview raises PrintPage once per page. Each PrintPage handler draws the
' company header and opens Settings.Reader only while ReloadPage is True. It then keeps reading
' rows across calls until a page fills or the reader runs out. The last page prints the totals and
' restores the paging fields so the same document can be rendered again.
Imports System.Drawing.Printing

Partial Public Class FrmBookKeeping
    Inherits System.Windows.Forms.Form

    Private Sub PrnFiltExtraInCat_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnFiltExtraInCat.PrintPage
        ' The right-to-left format makes the given x the right edge of the text, so the money
        ' columns line up on their last digit at 545, 655 and 765.
        Settings.AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
        ' These are untyped Object locals, and the loop fills them with formatted strings.
        Dim InDate, Description, Sell, InTAX, InSell
        ' ReloadPage True marks the first page of a run. Only then are the totals zeroed, the
        ' header drawn and the query opened. Later pages skip straight to the row loop and carry
        ' on with the reader left open by the previous page.
        If ReloadPage = False Then
        Else
            NetTotal = 0
            TAXTotal = 0
            ReceivedTotal = 0
            'Close any reader left open by an unfinished print job, before Load_CompanyLogo reuses Reader
            If Settings.Reader IsNot Nothing Then Settings.Reader.Close()
            Settings.Load_CompanyLogo()
            ' Any error while drawing the logo is ignored so the report still prints, and GoTo 0
            ' restores normal error raising straight after.
            On Error Resume Next
            e.Graphics.DrawImage(Settings.UrCompanyLogo, 10, 10, Settings.UrCompanyLogoWidth, Settings.UrCompanyLogoHeight)
            On Error GoTo 0
            e.Graphics.DrawString("Extra Income", New Font("Arial", 16, FontStyle.Underline), Brushes.Blue, 325, 120)
            e.Graphics.DrawString("Filtered category: " & LstBoxCatIncome.SelectedItem, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 200)
            e.Graphics.DrawString("Filtered between: " & MonCalRepFromDate.SelectionRange.Start & " and " & MonCalRepToDate.SelectionRange.End, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 220)
            e.Graphics.DrawString(Settings.UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 555, 20)
            e.Graphics.DrawString(Settings.UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 40)
            e.Graphics.DrawString(Settings.UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 60)
            e.Graphics.DrawString(Settings.UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 80)
            e.Graphics.DrawString(Settings.UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 100)

            ' When Address4 is empty, Address5 is drawn at y 100 to take its line instead of
            ' leaving a gap.
            If Settings.UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(Settings.UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 100)
            Else
                e.Graphics.DrawString(Settings.UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 120)
            End If

            e.Graphics.DrawString("Tel: " & Settings.UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 150)
            If Not Settings.UrCompanyFax = Nothing Then
                e.Graphics.DrawString("Fax: " & Settings.UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 170)
            End If

            If Settings.UrCompanyNumber <> Nothing Then
                e.Graphics.DrawString(Settings.RegName & Settings.UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 200)
            End If
            If Settings.UrCompanyVATNumber <> Nothing Then
                e.Graphics.DrawString("VAT No: " & Settings.UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 220)
            End If
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 256)
            e.Graphics.DrawString("Deposit Date", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 300, 256)
            e.Graphics.DrawString("NET", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 495, 256)
            e.Graphics.DrawString(Settings.TaxBand1Name, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 605, 256)
            e.Graphics.DrawString("Total", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 705, 256)
            e.Graphics.DrawLine(Pens.Black, 10, 277, 820, 277)
            ' CloseConnection means closing the reader also closes Con. The reader is kept in
            ' Settings so the next PrintPage call can continue where this page stopped.
            Settings.Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            Settings.Cmd = New OleDb.OleDbCommand(FilterIncome, Settings.Con)
            Settings.Con.Open()
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        End If

        ' Each row is 16 units tall. The first page starts at 280 and holds 49 rows, so its last
        ' row sits at 280 + 48 × 16 = 1048. Continuation pages start at 20 and hold 65 rows, so
        ' the last row sits at 1044. Both stay above the page number at 1080.
        While Settings.Reader.Read
            Description = Settings.Reader.Item("Income Description").ToString
            InDate = String.Format("{0:d}", Settings.Reader.Item("Paid In Date")).ToString
            InSell = String.Format("{0:c}", Settings.Reader.Item("Inc Sell")).ToString
            InTAX = String.Format("{0:c}", Settings.Reader.Item("Tax")).ToString
            Sell = String.Format("{0:c}", Settings.Reader.Item("Sell")).ToString

            e.Graphics.DrawString(Description, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, RowLocation)
            e.Graphics.DrawString(InDate, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 300, RowLocation)
            e.Graphics.DrawString(Sell, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 545, RowLocation, Settings.AlignText)
            e.Graphics.DrawString(InTAX, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 655, RowLocation, Settings.AlignText)
            e.Graphics.DrawString(InSell, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 765, RowLocation, Settings.AlignText)
            ' The totals add the currency-formatted strings, not the raw column values. They
            ' therefore rely on VB converting that text back to a number when the Object values
            ' are summed.
            NetTotal = NetTotal + Sell
            TAXTotal = TAXTotal + InTAX
            ReceivedTotal = ReceivedTotal + InSell

            RowLocation = RowLocation + 16
            Row = Row + 1
            ' On a full page, the handler sets HasMorePages and the continuation layout, then
            ' returns. The reader stays open and ReloadPage is False, so the next call resumes
            ' this loop without redrawing the header.
            If Row >= MaxRows Then
                e.HasMorePages = True
                RowLocation = 20
                MaxRows = 65
                Row = 0
                ReloadPage = False
                PageNo = PageNo + 1
                ' The page number is left off when Country is exactly "United States ($)".
                If Not Settings.Country = "United States ($)" Then
                    e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1080)
                End If
                Exit Sub
            End If
        End While

        ' This is reached only after Read returns False, so the whole result set has been printed.
        ' The reader object itself is closed by the check at the start of the next run.
        Settings.Con.Close()

        PageNo = PageNo + 1

        If Not Settings.Country = "United States ($)" Then
            e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 355, 1080)
        End If
        ' The totals row is drawn 25 units below the next free row position on the last page.
        e.Graphics.DrawString("Totals:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 375, RowLocation + 25)
        e.Graphics.DrawString(String.Format("{0:c}", NetTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 545, RowLocation + 25, Settings.AlignText)
        e.Graphics.DrawString(String.Format("{0:c}", TAXTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 655, RowLocation + 25, Settings.AlignText)
        e.Graphics.DrawString(String.Format("{0:c}", ReceivedTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 765, RowLocation + 25, Settings.AlignText)

        ' These lines restore the first-page values so that a later run of the same document
        ' starts from the header again, for example printing from the preview after viewing it.
        RowLocation = 280
        MaxRows = 49
        PageNo = 0
        Row = 0
        ReloadPage = True
    End Sub

    ''' <summary>
    ''' Paging is reset before any dialog opens, so a run that stopped part-way earlier cannot carry
    ''' its row count or page number into this one.
    ''' </summary>
    Private Sub BtnRecPurchasedEx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrnRecPurchasedEx.Click
        ReloadPage = True
        RowLocation = 280
        MaxRows = 49
        PageNo = 0
        Row = 0

        ' The backslash makes the slash literal instead of the culture's date separator.
        ' Month-first order is how Jet reads #...# date literals, so the filter does not depend on
        ' the machine's locale.
        Dim dateFrom = Format(MonCalRepFromDate.SelectionRange.Start, "MM\/dd\/yyyy")
        Dim dateTo = Format(MonCalRepToDate.SelectionRange.End, "MM\/dd\/yyyy")

        ' BETWEEN includes both end dates. The query is kept in FilterExpenditure, which
        ' PrnRecPurchasedEx_PrintPage reads when it opens the reader on its first page.
        FilterExpenditure = "SELECT [PO Number], [Company Name], [Paid], [Paid Out Date] FROM [tbPurchaseExpenditure] WHERE [Paid Out Date] BETWEEN #" & dateFrom & "# AND #" & dateTo & "#"
        PrintDialog1.Document = PrnRecPurchasedEx
        ' The preview opens only if the user confirms the print dialog, and the printer chosen
        ' there is applied to the document that the preview renders.
        Dim result As DialogResult = PrintDialog1.ShowDialog()
        If (result = DialogResult.OK) Then
            PrintPreviewDialog1.Document = PrnRecPurchasedEx
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' This uses the same paging scheme as the extra income report: header and query on the first
    ''' call, row continuation on later calls, and one total on the last page.
    ''' </summary>
    Private Sub PrnRecPurchasedEx_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnRecPurchasedEx.PrintPage
        Settings.AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
        Dim PurchPaid, PurchName, PurchPO, PaidOutDate

        If ReloadPage = False Then
        Else
            ' Only PaidTotal is zeroed, since this report keeps a single running total.
            PaidTotal = 0
            'Close any reader left open by an unfinished print job, before Load_CompanyLogo reuses Reader
            If Settings.Reader IsNot Nothing Then Settings.Reader.Close()
            Settings.Load_CompanyLogo()
            On Error Resume Next
            e.Graphics.DrawImage(Settings.UrCompanyLogo, 10, 10, Settings.UrCompanyLogoWidth, Settings.UrCompanyLogoHeight)
            On Error GoTo 0

            e.Graphics.DrawString("Purchased Expenses", New Font("Arial", 16, FontStyle.Underline), Brushes.Blue, 305, 120)
            e.Graphics.DrawString("Filtered between: " & MonCalRepFromDate.SelectionRange.Start & " and " & MonCalRepToDate.SelectionRange.End, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 220)


            e.Graphics.DrawString(Settings.UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 555, 20)
            e.Graphics.DrawString(Settings.UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 40)
            e.Graphics.DrawString(Settings.UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 60)
            e.Graphics.DrawString(Settings.UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 80)
            e.Graphics.DrawString(Settings.UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 100)

            If Settings.UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(Settings.UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 100)
            Else
                e.Graphics.DrawString(Settings.UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 120)
            End If

            e.Graphics.DrawString("Tel: " & Settings.UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 150)
            If Not Settings.UrCompanyFax = Nothing Then
                e.Graphics.DrawString("Fax: " & Settings.UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 170)
            End If

            If Settings.UrCompanyNumber <> Nothing Then
                e.Graphics.DrawString(Settings.RegName & Settings.UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 200)
            End If
            If Settings.UrCompanyVATNumber <> Nothing Then
                e.Graphics.DrawString("VAT No: " & Settings.UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 220)
            End If

            e.Graphics.DrawString("PO No", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 256)
            e.Graphics.DrawString("Company Name", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 90, 256)
            e.Graphics.DrawString("Withdraw Date", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 350, 256)
            e.Graphics.DrawString("Paid out", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 600, 256)

            e.Graphics.DrawLine(Pens.Black, 10, 277, 820, 277)


            Settings.Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            ' This runs the query text that BtnRecPurchasedEx_Click stored in FilterExpenditure
            ' just before showing the dialogs.
            Settings.Cmd = New OleDb.OleDbCommand(FilterExpenditure, Settings.Con)
            Settings.Con.Open()
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        End If

        While Settings.Reader.Read
            PurchPO = Settings.Reader.Item("PO Number").ToString
            PurchName = Settings.Reader.Item("Company Name").ToString
            PaidOutDate = String.Format("{0:d}", Settings.Reader.Item("Paid Out Date")).ToString
            PurchPaid = String.Format("{0:c}", Settings.Reader.Item("Paid")).ToString

            e.Graphics.DrawString(PurchPO, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, RowLocation)
            e.Graphics.DrawString(PurchName, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 90, RowLocation)
            e.Graphics.DrawString(PaidOutDate, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 350, RowLocation)
            e.Graphics.DrawString(PurchPaid, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 660, RowLocation, Settings.AlignText)

            ' As in the income report, the formatted PurchPaid text is what gets summed, so the
            ' total depends on that currency string converting back to a number.
            PaidTotal = PaidTotal + PurchPaid

            RowLocation = RowLocation + 16
            Row = Row + 1

            ' Page-break handling matches the income report: 49 rows on page one, 65 on
            ' continuation pages, and the reader is left open between calls.
            If Row >= MaxRows Then
                e.HasMorePages = True
                RowLocation = 20
                MaxRows = 65
                Row = 0
                ReloadPage = False
                PageNo = PageNo + 1

                If Not Settings.Country = "United States ($)" Then
                    e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1080)
                End If

                Exit Sub
            End If
        End While

        Settings.Con.Close()

        PageNo = PageNo + 1

        If Not Settings.Country = "United States ($)" Then
            e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 355, 1080)
        End If
        ' The label and amount are one string, right-aligned at 660, the same right edge used for
        ' the Paid out amounts.
        e.Graphics.DrawString("Total:   " & String.Format("{0:c}", PaidTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 660, RowLocation + 25, Settings.AlignText)

        ' Paging is reset so previewing and then printing the same document both start on a fresh
        ' first page.
        RowLocation = 280
        MaxRows = 49
        PageNo = 0
        Row = 0
        ReloadPage = True
    End Sub

    ''' <summary>
    ''' This repeats the purchased-expenses click handler for a different table and document.
    ''' </summary>
    Private Sub BtnRecExtraEx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrnRecExtraEx.Click
        ReloadPage = True
        RowLocation = 280
        MaxRows = 49
        PageNo = 0
        Row = 0

        Dim dateFrom = Format(MonCalRepFromDate.SelectionRange.Start, "MM\/dd\/yyyy")
        Dim dateTo = Format(MonCalRepToDate.SelectionRange.End, "MM\/dd\/yyyy")

        ' This overwrites FilterExpenditure, the same field the purchased-expenses report reads,
        ' so the stored query always reflects whichever expense button was pressed last. It
        ' selects from tbExtraExpenditure with the same inclusive, month-first date range.
        FilterExpenditure = "SELECT [Expenditure Description], [Inc Cost], [Tax], [Cost], [Paid Out Date] FROM [tbExtraExpenditure] WHERE [Paid Out Date] BETWEEN #" & dateFrom & "# AND #" & dateTo & "#"
        ' Assigning PrnRecExtraEx here means the dialogs print and preview the extra expenses
        ' document.
        PrintDialog1.Document = PrnRecExtraEx
        Dim result As DialogResult = PrintDialog1.ShowDialog()
        If (result = DialogResult.OK) Then
            PrintPreviewDialog1.Document = PrnRecExtraEx
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub
End Class

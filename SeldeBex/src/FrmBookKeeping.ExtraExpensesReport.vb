' Prints a paginated report of extra expenses read from the Jet database, and prepares a
' category-filtered query for printing. The click handler checks that a category is selected,
' resets the shared paging and total fields, stores a SQL string in FilterExpenditure and shows
' the print and preview dialogs. The PrintPage handler draws the company header and column
' headings only while ReloadPage is True, opens a reader on FilterExpenditure, then draws rows
' until MaxRows is reached. The open Reader, running totals and row counters are form fields that
' carry over between page calls, and after the last row the handler prints the totals and restores
' the first-page settings.
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class FrmBookKeeping
    Inherits System.Windows.Forms.Form

    '***PRINT RECORD OF EXTRA EXPENDITURE BY CATEGORY CODE STARTS HERE***

    Private Sub PrnRecExtraEx_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnRecExtraEx.PrintPage

        ' With right-to-left direction the x coordinate marks where the text ends, so the currency
        ' amounts line up on their right edges at 545, 655 and 765.
        AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft) ''This object is used for the right to left format

        Dim NetA, TaxA, IncA, DescB, PaidDateB As Object

        ' The header, totals reset and query run only on the first page; continuation pages skip
        ' to the row loop and reuse the Reader left open by the previous call.
        If ReloadPage = False Then
        Else

            NetTotal = 0 : TAXTotal = 0 : PaidTotal = 0

            'Close any reader left open by an unfinished print job, before Load_CompanyLogo reuses Reader
            If Reader IsNot Nothing Then Reader.Close()

            Load_CompanyLogo()

            ' A missing or unloadable logo must not stop the report, so any error from DrawImage
            ' is ignored, and the next line restores normal error handling.
            On Error Resume Next
            e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, _
                                 UrCompanyLogoHeight)
            On Error GoTo 0

            e.Graphics.DrawString("Extra Expenses", New Font("Arial", 16, FontStyle.Underline), Brushes.Blue, 320, 120)
            e.Graphics.DrawString("Filtered between: " & MonCalRepFromDate.SelectionRange.Start & " and " & MonCalRepToDate.SelectionRange.End, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 220)

            e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 555, 20)
            e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 40)
            e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 60)
            e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 80)
            e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 100)
            ' When the fourth address line is empty, the fifth moves up into its slot at y=100 so
            ' no blank gap is printed.
            If UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 100)
            Else
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 120)
            End If

            e.Graphics.DrawString("Tel: " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 150)
            If Not UrCompanyFax = Nothing Then e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 170)
            If UrCompanyNumber <> Nothing Then e.Graphics.DrawString(RegName & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 200)
            If UrCompanyVATNumber <> Nothing Then e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 220)

            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 256)
            e.Graphics.DrawString("Withdraw Date", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 300, 256)
            e.Graphics.DrawString("NET", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 495, 256)
            e.Graphics.DrawString(TaxBand1Name, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 605, 256)
            e.Graphics.DrawString("Total", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 705, 256)

            e.Graphics.DrawLine(Pens.Black, 10, 277, 820, 277)

            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & _
                                         Settings.Database)

            Cmd = New OleDbCommand(FilterExpenditure, Con)

            Con.Open()
            ' CloseConnection ties the connection's lifetime to the reader, so closing Reader also
            ' closes Con.
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        End If

        ' Each PrintPage call resumes from the next unread row, because Reader stays open between
        ' pages.
        Do While Reader.Read()

            DescB = Reader("Expenditure Description").ToString
            PaidDateB = String.Format("{0:d}", Reader("Paid Out Date")).ToString
            ' "Inc Cost" is printed in the Total column at 765 and "Cost" in the NET column at
            ' 545.
            NetA = String.Format("{0:c}", Reader("Inc Cost")).ToString
            TaxA = String.Format("{0:c}", Reader("Tax")).ToString
            IncA = String.Format("{0:c}", Reader("Cost")).ToString

            e.Graphics.DrawString(DescB, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, RowLocation)
            e.Graphics.DrawString(PaidDateB, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 300, RowLocation)
            e.Graphics.DrawString(IncA, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 545, RowLocation, AlignText)
            e.Graphics.DrawString(TaxA, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 655, RowLocation, AlignText)
            e.Graphics.DrawString(NetA, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 765, RowLocation, AlignText)

            ' The totals take the formatted currency text and convert it back to a number when
            ' adding it; a field whose formatted text is empty adds nothing.
            If IncA <> "" Then NetTotal += IncA 'LINES 3-5 ADD UP THE NET VALUES OF EVERY PRODUCT PRINTED UNTIL IT REACHES
            If TaxA <> "" Then TAXTotal += TaxA 'THE ROWLINE = 49, THEN THE CODE WILL OVERFLOW AND PRINT ANOTHER
            If NetA <> "" Then PaidTotal += NetA 'ADDITIONAL PAGE THAT WILL PRINT REST OF THE INFO REQUIRED ON THE GRID
            '                           AND PRINT THE NEW TOTAL VALUE AT THE SAME TIME AS PRINTING NEW PAGE

            RowLocation += 16    'LINES 1-3 DICTATE WHEN TO ADD AN ADDITIONAL PAGE ONLY WHEN MAXROWS IS MET,
            ' The first page starts at y=280 with 49 rows, so its last row lands at
            ' 280+48*16=1048. Continuation pages start at y=20 with 65 rows, ending at
            ' 20+64*16=1044, which leaves room for the page number at y=1080.
            Row += 1            'AND WHEN TO STOP ADDING THE TOTAL VALUES ON TOP OF EACH OTHER, WHICH AGAIN
            '                         RESULTS IN THE TREASURER NOT BEING ABLE TO RECONCILE ACCOUNTS IF 1 DIGIT
            '                         IS INCORRECT OR MISSING

            If Row >= MaxRows Then
                ' Setting HasMorePages makes the print system call this handler again for the next
                ' page, and clearing ReloadPage keeps the header from being drawn again.
                e.HasMorePages = True
                RowLocation = 20
                MaxRows = 65
                Row = 0
                ReloadPage = False
                PageNo += 1
                ' No page number is printed when Country is "United States ($)".
                If Not Country = "United States ($)" Then
                    e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1080)
                End If
                Exit Sub
            End If

        Loop

        ' The rest runs only on the last page, after the reader is exhausted.
        Con.Close()
        PageNo += 1
        If Not Country = "United States ($)" Then
            e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 355, 1080)

        End If
        e.Graphics.DrawString("Totals:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 375, RowLocation + 25)
        e.Graphics.DrawString(String.Format("{0:c}", NetTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 545, RowLocation + 25, AlignText)
        e.Graphics.DrawString(String.Format("{0:c}", TAXTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 655, RowLocation + 25, AlignText)
        e.Graphics.DrawString(String.Format("{0:c}", PaidTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 765, RowLocation + 25, AlignText)

        ' These are the first-page values, restored so that the next print job starts with a full
        ' header layout.
        RowLocation = 280 : MaxRows = 49 : PageNo = 0 : Row = 0 : ReloadPage = True

    End Sub


    Private Sub BtnPrnRecExtraExCat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrnRecExtraExCat.Click

        ' SelectedItem is Nothing when no category is chosen, and the query needs one.
        If LstBoxCatExpenditure.SelectedItem = Nothing Then
            MsgBox("Please select an expenses category", MsgBoxStyle.Information)
            Exit Sub
        End If

        NetTotal = 0
        TAXTotal = 0
        PaidTotal = 0
        ReloadPage = True
        RowLocation = 280
        MaxRows = 49
        PageNo = 0
        Row = 0

        ' Jet reads #...# date literals as month/day/year; the escaped slashes keep "/" even where
        ' the culture uses another date separator.
        Dim StartDate As Object = Format(MonCalRepFromDate.SelectionRange.Start, "MM\/dd\/yyyy")
        Dim result As DialogResult
        Dim EndDate As Object = Format(MonCalRepToDate.SelectionRange.End, "MM\/dd\/yyyy")

        ' Single quotes in the category name are doubled so that they stay inside the SQL string
        ' literal.
        FilterExpenditure = "SELECT [Expenditure Description], [Inc Cost], [Tax], [Cost], [Paid Out Date] FROM [tbExtraExpenditure] WHERE [Paid Out Date] BETWEEN #" & StartDate & "# AND #" & EndDate & "# AND [Category]='" & Replace(LstBoxCatExpenditure.SelectedItem.ToString, "'", "''") & "'"

        PrintDialog1.Document = PrnFiltExtraExCat

        result = PrintDialog1.ShowDialog()

        ' The preview opens only when the print dialog is confirmed with OK.
        If (result = DialogResult.OK) Then
            PrintPreviewDialog1.Document = PrnFiltExtraExCat
            PrintPreviewDialog1.ShowDialog()
        End If

    End Sub

End Class

' Prints the Extra Expenses report one page at a time from a database reader, and fills the
' payment details grid when a statement row is clicked. Printing keeps its state between PrintPage
' calls in form-level fields. ReloadPage decides whether a call draws the page header and opens
' the query, or carries on with the already open Settings.Reader. RowLocation, Row, MaxRows,
' PageNo and the three totals carry layout and sums across pages and are reset after the last
' page. The statement handler takes the clicked row's Details and Date, runs one of four
' date-filtered queries for the current AccNoId, binds the result to DtgPaymentDetails and adds a
' Delete Payment button column again.
Imports System.Data.OleDb
Partial Public Class FrmBookKeeping
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Extra Expenses Printing"
    Private Sub PrnFiltExtraExCat_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnFiltExtraExCat.PrintPage
        ' The right-to-left flag makes each string drawn with AlignText end at the given x, so the
        ' money columns (545, 655, 765) line up on their right edge.
        AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)

        ' These locals are declared without a type, so they are Object and are late-bound; their
        ' formatted text is later added straight into the numeric totals.
        Dim NetVal, TAXVal, PaidVal, ExDesc, WithDate

        ' ReloadPage True marks the first page of a report, which draws the header block and opens
        ' the query. False marks a continuation page that only keeps reading the reader left open
        ' by the previous call.
        If ReloadPage = False Then
        Else
            ' The totals start again with each report, also when the preview prints it.
            NetTotal = 0 : TAXTotal = 0 : PaidTotal = 0

            'Close any reader left open by an unfinished print job, before Load_CompanyLogo reuses Reader
            If Reader IsNot Nothing Then Reader.Close()

            ' The logo is loaded afresh for each report, before anything is drawn on the first
            ' page.
            Load_CompanyLogo()
            ' Write Company Logo to print
            On Error Resume Next
            ' Under On Error Resume Next, a failure to draw the logo skips the image instead of
            ' stopping the print job; On Error GoTo 0 then restores normal error handling.
            e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)
            On Error GoTo 0

            ' Write Title to print
            e.Graphics.DrawString("Extra Expenses", New Font("Arial", 16, FontStyle.Underline), Brushes.Blue, 320, 120)

            ' Write Filtered Categories to print
            e.Graphics.DrawString("Filtered category: " & LstBoxCatExpenditure.SelectedItem, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 200)

            ' Write Filtered Date to print
            e.Graphics.DrawString("Filtered between: " & MonCalRepFromDate.SelectionRange.Start & " and " & MonCalRepToDate.SelectionRange.End, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 220)

            ' Write Company Details to print
            e.Graphics.DrawString([UrCompanyName], New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 555, 20)
            ' The address lines sit 20 points apart in a fixed column at x=555, to the right of
            ' the title and filter lines.
            e.Graphics.DrawString([UrCompanyAddress1], New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 40)
            e.Graphics.DrawString([UrCompanyAddress2], New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 60)
            e.Graphics.DrawString([UrCompanyAddress3], New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 80)
            e.Graphics.DrawString([UrCompanyAddress4], New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 100)
            ' In VB, a string equals Nothing when it is empty too. An empty fourth address line
            ' lets the fifth move up into its slot at y=100, leaving no gap.
            If [UrCompanyAddress4] = Nothing Then
                e.Graphics.DrawString([UrCompanyAddress5], New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 100)
            Else
                e.Graphics.DrawString([UrCompanyAddress5], New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 120)
            End If
            e.Graphics.DrawString("Tel: " & [UrCompanyTelephone], New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 150)
            ' Fax, registration number and VAT number are drawn only when they have a value, each
            ' at its own fixed y, so missing ones leave a blank line rather than shifting the
            ' others.
            If Not [UrCompanyFax] = Nothing Then
                e.Graphics.DrawString("Fax: " & [UrCompanyFax], New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 170)
            End If
            If UrCompanyNumber <> Nothing Then
                ' RegName supplies the label text in front of the company number.
                e.Graphics.DrawString(RegName & [UrCompanyNumber], New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 200)
            End If
            If [UrCompanyVATNumber] <> Nothing Then
                e.Graphics.DrawString("VAT No: " & [UrCompanyVATNumber], New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 220)
            End If

            ' Write Data Headers
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 256)
            ' The header x positions match the data columns below. The money headers start left of
            ' the right edge their values are aligned to, for example NET at 495 over values
            ' ending at 545.
            e.Graphics.DrawString("Withdraw Date", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 300, 256)
            e.Graphics.DrawString("NET", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 495, 256)
            ' The tax column header takes its label from Settings.TaxBand1Name, not a fixed word.
            e.Graphics.DrawString(Settings.TaxBand1Name, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 605, 256)
            e.Graphics.DrawString("Total", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 705, 256)
            ' The rule at y=277 sits just above the first data row, which starts at RowLocation
            ' 280 on a first page.
            e.Graphics.DrawLine(Pens.Black, 10, 277, 820, 277)

            ' Setup a new database connection
            Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            ' Setup a new database command object based on the Connection and SQL selection statement
            Settings.Cmd = New OleDbCommand(FilterExpenditure, Settings.Con)
            ' Open the database connection
            Settings.Con.Open()
            ' Retrieve all the records based on the SQL selection filter to the command object
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        End If

        'Read all matching records from the database one after one and print them
        While Settings.Reader.Read()
            ' The column names must match those returned by the FilterExpenditure query, or the
            ' reader lookup fails.
            ExDesc = [Reader]("Expenditure Description").ToString
            ' {0:d} gives the short date pattern of the current culture.
            WithDate = String.Format("{0:d}", [Reader]("Paid Out Date")).ToString
            PaidVal = String.Format("{0:c}", [Reader]("Inc Cost")).ToString
            TAXVal = String.Format("{0:c}", [Reader]("Tax")).ToString
            ' Formatting a DBNull field yields an empty string, which the total checks below rely
            ' on to skip missing amounts.
            NetVal = String.Format("{0:c}", [Reader]("Cost")).ToString

            ' Write the record based on the data filter and Location values
            e.Graphics.DrawString(ExDesc, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, RowLocation)
            ' Description and date are drawn left-aligned from their x; the three amounts use
            ' AlignText to end at their x.
            e.Graphics.DrawString(WithDate, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 300, RowLocation)
            e.Graphics.DrawString(NetVal, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 545, RowLocation, AlignText)
            e.Graphics.DrawString(TAXVal, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 655, RowLocation, AlignText)
            e.Graphics.DrawString(PaidVal, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 765, RowLocation, AlignText)

            ' Each total skips empty values. For example, a row with a null Cost leaves NetTotal
            ' unchanged while its Tax and Inc Cost are still added.
            If NetVal <> "" Then NetTotal = NetTotal + NetVal
            If TAXVal <> "" Then TAXTotal = TAXTotal + TAXVal
            If PaidVal <> "" Then PaidTotal = PaidTotal + PaidVal

            ' Each row takes 16 points. On a first page, 49 rows from 280 put the last row at 280
            ' + 48 × 16 = 1048, just above the page number at y=1080.
            RowLocation = RowLocation + 16
            Row = Row + 1

            ' Check if the Location value has passed the intended space on the page
            If Row >= MaxRows Then
                ' Generate a new page
                e.HasMorePages = True

                ' Set the location values back to the top of the page and keep the currently selected data filters
                RowLocation = 20
                ' Continuation pages have no header block, so they start at y=20 and hold 65 rows,
                ' the last at 20 + 64 × 16 = 1044.
                MaxRows = 65
                Row = 0
                ' With ReloadPage False, the next PrintPage call skips the header and query and
                ' keeps reading the same open reader.
                ReloadPage = False

                ' Print Page Count Info
                PageNo = PageNo + 1
                ' The page number is drawn on every page except when country equals "United States
                ' ($)".
                If Not country = "United States ($)" Then e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1080)
                ' Returning with HasMorePages True and the reader still open makes the print
                ' document raise PrintPage again for the next page; the loop resumes at the next
                ' unread record.
                Return

            End If
        End While
        ' Close the database connection
        Con.Close()

        ' Show the page number of the last page
        PageNo = PageNo + 1
        ' Print Page Count Info
        If Not country = "United States ($)" Then e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 355, 1080)

        ' Print Report Totals
        e.Graphics.DrawString("Totals:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 375, RowLocation + 25)
        ' The totals are drawn 25 points below the last row, right-aligned under their columns
        ' with the same AlignText.
        e.Graphics.DrawString(String.Format("{0:c}", NetTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 545, RowLocation + 25, AlignText)
        e.Graphics.DrawString(String.Format("{0:c}", TAXTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 655, RowLocation + 25, AlignText)
        e.Graphics.DrawString(String.Format("{0:c}", PaidTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 765, RowLocation + 25, AlignText)

        ' Retype the original Location values for the next report print
        RowLocation = 280
        ' The reset values match a first page again (start at 280, 49 rows, no pages counted), so
        ' the next report begins with the header layout.
        MaxRows = 49
        PageNo = 0
        Row = 0
        ' ReloadPage True makes the next print draw the header, zero the totals and run the query
        ' again.
        ReloadPage = True

    End Sub
#End Region

#Region "Datagrids, Statements, Budget, Profit"
    ''' <summary>
    ''' Replaces the contents of the payment details grid with the records behind the clicked
    ''' statement row.
    ''' </summary>
    Private Sub DtgStatement_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DtgStatement.MouseUp
        ' Show Payment Details of clicked cell in statement datagrid
        On Error Resume Next
        ' An empty statement grid has no current row to read.
        If DtgStatement.Rows.Count <= 0 Then Exit Sub
        ' Rows whose Id cell is empty are ignored.
        If DtgStatement("Id", DtgStatement.CurrentCell.RowIndex).Value = Nothing Then Exit Sub
        DtgPaymentDetails.Rows.Clear()
        ' This removes the DeletePayment button column added by an earlier click, so the branch
        ' below can add it once more without a duplicate. When no such column exists, the error is
        ' passed over by On Error Resume Next.
        DtgPaymentDetails.Columns.Remove("DeletePayment")

        ' Details are shown only for clicks in column index 6; clicks in other columns just leave
        ' the grid cleared.
        If DtgStatement.CurrentCell.ColumnIndex = 6 Then
            ' The cell value is copied into a TextBox only so its Text can be tested with
            ' StartsWith.
            Dim DetailText As New TextBox
            DetailText.Text = DtgStatement("Details", DtgStatement.CurrentCell.RowIndex).Value
            ' Rows whose Details text starts with "TR> " get no payment details.
            If DetailText.Text.StartsWith("TR> ") Then Exit Sub
            LblPaymentDetailsInfo.Text = "Account statement payment details for '" & DtgStatement("Details", DtgStatement.CurrentCell.RowIndex).Value & "' on " & DtgStatement("Date", DtgStatement.CurrentCell.RowIndex).Value & "."
            ' Switch to the information tab before loading the payment details: Mono makes the grid's
            ' columns afresh when it is first shown, which would drop the column settings below.
            TcStatement.SelectedIndex = 1

            ' SALES INCOME
            If DtgStatement("Details", DtgStatement.CurrentCell.RowIndex).Value = "Sales Income" Then
                Dim DaSaInc As OleDbDataAdapter
                Dim DtSaInc As New DataTable
                Dim BtnDel As DataGridViewButtonColumn

                'Read Income Details from the Database
                Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
                ' Jet reads #...# date literals in month-first order, so the date is formatted
                ' MM/dd/yyyy whatever the user's locale is. Only payments to the current AccNoId
                ' on that exact day are returned.
                Sql = "Select  [Id], [Invoice Number], [Company Name], [Received], [Method] FROM [tbSalesIncome] WHERE [AccNoId]=" & AccNoId & " AND [Paid In Date]=#" & Format(DtgStatement("Date", DtgStatement.CurrentCell.RowIndex).Value, "MM/dd/yyyy") & "# ORDER BY [Invoice Number] DESC"
                DaSaInc = New OleDbDataAdapter(Sql, Con)
                ' Fill opens the connection itself when it is closed and closes it again
                ' afterwards, so no explicit Open or Close is needed here.
                DaSaInc.Fill(DtSaInc)
                ' The new DataTable replaces the previous binding, and the grid builds its columns
                ' from the query's field names. The column settings below therefore refer to those
                ' names.
                DtgPaymentDetails.DataSource = DtSaInc
                ' Id stays in the bound table but is hidden from the user.
                DtgPaymentDetails.Columns("Id").Visible = False
                DtgPaymentDetails.Columns("Invoice Number").HeaderText = "Inv No"
                ' The width is given as text and converted implicitly to the integer Width
                ' expects.
                DtgPaymentDetails.Columns("Invoice Number").Width = "64"
                DtgPaymentDetails.Columns("Company Name").HeaderText = "Comp / Cust"
                DtgPaymentDetails.Columns("Company Name").Width = "150"
                DtgPaymentDetails.Columns("Received").DefaultCellStyle.Format = "c"
                DtgPaymentDetails.Columns("Received").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                DtgPaymentDetails.Columns("Received").Width = "80"
                DtgPaymentDetails.Columns("Method").Width = "120"

                ' Create a new column in the datagrid
                BtnDel = New DataGridViewButtonColumn
                ' The name DeletePayment must match the one removed at the start of this handler,
                ' or the columns would pile up on repeated clicks.
                BtnDel.Name = "DeletePayment"
                BtnDel.HeaderText = ""
                BtnDel.Text = "Delete Payment"
                ' UseColumnTextForButtonValue shows the column's Text on every button instead of a
                ' per-cell value.
                BtnDel.UseColumnTextForButtonValue = True
                BtnDel.Width = 90
                ' The button column is added after binding, so it appears as the last column, to
                ' the right of the data.
                DtgPaymentDetails.Columns.Add(BtnDel)
            End If

            ' EXTRA INCOME
            If DtgStatement("Details", DtgStatement.CurrentCell.RowIndex).Value = "Extra Income" Then
                Dim DaExInc As OleDbDataAdapter
                Dim DtExInc As New DataTable
                Dim BtnDel As DataGridViewButtonColumn

                'Read Income Details from the Database
                Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
                ' Unlike the Sales Income query, this one has no ORDER BY.
                Sql = "Select  [Id], [Income Description], [Reference], [Inc Sell], [Method] FROM [tbExtraIncome] WHERE [AccNoId]=" & AccNoId & " AND [Paid In Date]=#" & Format(DtgStatement("Date", DtgStatement.CurrentCell.RowIndex).Value, "MM/dd/yyyy") & "#"
                DaExInc = New OleDbDataAdapter(Sql, Con)
                DaExInc.Fill(DtExInc)
                DtgPaymentDetails.DataSource = DtExInc
                DtgPaymentDetails.Columns("Id").Visible = False
                DtgPaymentDetails.Columns("Income Description").Width = "200"
                DtgPaymentDetails.Columns("Reference").Width = "125"
                ' Inc Sell is the amount shown to the user as Received.
                DtgPaymentDetails.Columns("Inc Sell").HeaderText = "Received"
                DtgPaymentDetails.Columns("Inc Sell").DefaultCellStyle.Format = "c"
                DtgPaymentDetails.Columns("Inc Sell").Width = "80"
                DtgPaymentDetails.Columns("Method").Width = "120"

                ' Create a new column in the datagrid
                BtnDel = New DataGridViewButtonColumn
                BtnDel.Name = "DeletePayment"
                BtnDel.HeaderText = ""
                BtnDel.Text = "Delete Payment"
                BtnDel.UseColumnTextForButtonValue = True
                BtnDel.Width = 90
                DtgPaymentDetails.Columns.Add(BtnDel)
            End If

            ' PURCHASED EXPENSES
            If DtgStatement("Details", DtgStatement.CurrentCell.RowIndex).Value = "Purchased Expenses" Then
                Dim DaExpen As OleDbDataAdapter
                Dim DtExpen As New DataTable
                Dim BtnDel As DataGridViewButtonColumn

                'Read Expense Details from the Database
                Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
                ' Purchased expenses match on Paid Out Date rather than Paid In Date and are
                ' listed with the highest PO number first.
                Sql = "Select  [Id], [PO Number], [Company Name], [Paid], [Method] FROM [tbPurchaseExpenditure] WHERE [AccNoId]=" & AccNoId & " AND [Paid Out Date]=#" & Format(DtgStatement("Date", DtgStatement.CurrentCell.RowIndex).Value, "MM/dd/yyyy") & "# ORDER BY [PO Number] DESC"
                DaExpen = New OleDbDataAdapter(Sql, Con)
                DaExpen.Fill(DtExpen)
                DtgPaymentDetails.DataSource = DtExpen
                DtgPaymentDetails.Columns("Id").Visible = False
                DtgPaymentDetails.Columns("PO Number").HeaderText = "PO No"
                DtgPaymentDetails.Columns("PO Number").Width = "64"
                ' Here the Company Name column holds the supplier, so it is relabelled to match.
                DtgPaymentDetails.Columns("Company Name").HeaderText = "Supplier"
                DtgPaymentDetails.Columns("Company Name").Width = "150"
                DtgPaymentDetails.Columns("Paid").DefaultCellStyle.Format = "c"
                DtgPaymentDetails.Columns("Paid").Width = "80"
                DtgPaymentDetails.Columns("Method").Width = "120"

                ' Create a new column in the datagrid
                BtnDel = New DataGridViewButtonColumn
                BtnDel.Name = "DeletePayment"
                BtnDel.HeaderText = ""
                BtnDel.Text = "Delete Payment"
                BtnDel.UseColumnTextForButtonValue = True
                BtnDel.Width = 90
                DtgPaymentDetails.Columns.Add(BtnDel)
            End If

            ' EXTRA EXPENSES
            If DtgStatement("Details", DtgStatement.CurrentCell.RowIndex).Value = "Extra Expenses" Then
                Dim DaExEx As OleDbDataAdapter
                Dim DtExEx As New DataTable
                Dim BtnDel As DataGridViewButtonColumn

                'Read Expense Details from the Database
                Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
                ' Extra expenses are read from tbExtraExpenditure for the same account and day.
                ' Inc Cost, the amount including tax, is shown as the paid amount.
                Sql = "Select  [Id], [Expenditure Description], [Reference], [Inc Cost], [Method] FROM [tbExtraExpenditure] WHERE [AccNoId]=" & AccNoId & " AND [Paid Out Date]=#" & Format(DtgStatement("Date", DtgStatement.CurrentCell.RowIndex).Value, "MM/dd/yyyy") & "#"
                DaExEx = New OleDbDataAdapter(Sql, Con)
                DaExEx.Fill(DtExEx)
                DtgPaymentDetails.DataSource = DtExEx
                DtgPaymentDetails.Columns("Id").Visible = False
                DtgPaymentDetails.Columns("Expenditure Description").Width = "200"
                DtgPaymentDetails.Columns("Reference").Width = "125"
                DtgPaymentDetails.Columns("Inc Cost").HeaderText = "Paid"
                DtgPaymentDetails.Columns("Inc Cost").DefaultCellStyle.Format = "c"
                DtgPaymentDetails.Columns("Inc Cost").Width = "80"
                DtgPaymentDetails.Columns("Method").Width = "120"

                ' Create a new column in the datagrid
                BtnDel = New DataGridViewButtonColumn
                ' This branch adds the same button column with the same name, so the removal at
                ' the start of the handler covers all four branches.
                BtnDel.Name = "DeletePayment"
                BtnDel.HeaderText = ""
                BtnDel.Text = "Delete Payment"
                BtnDel.UseColumnTextForButtonValue = True
                BtnDel.Width = 90
                DtgPaymentDetails.Columns.Add(BtnDel)
            End If

        End If
    End Sub
#End Region

End Class

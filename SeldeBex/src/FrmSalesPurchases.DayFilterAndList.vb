' Lists the invoices for a single day of the current month and formats the list for display,
' switches the two date pickers between month-first and local date layouts, and opens printing for
' the summary document. Each day label writes a complete SQL query into the shared
' FilterInvoicesBy field and then calls Load_InvoiceList. That method runs whatever query is
' currently stored, so FilterInvoicesBy must hold a valid query before it is called.
' Load_InvoiceList fills DtgInvoiceList through an OleDb adapter on Con and then sets headers,
' widths and visibility by column name. StartFormatDate and StopFormatDate read Country, and the
' print button runs the print dialog and then the preview for PrnSummary.
Imports System.Drawing.Printing
Partial Public Class FrmSalesPurchases
    Inherits System.Windows.Forms.Form

    '=================================================================================
    'Filter invoice list acording to day of month 
    Private Sub Lbl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl1.Click
        ' The date literal sits between # signs in month/day/year order, with MonthNumber first,
        ' then the fixed day, then ThisYear. With MonthNumber 3 the WHERE clause reads #3/01/
        ' followed by ThisYear and a closing #. Only rows whose Document Date equals that value
        ' are returned, newest invoice number first.
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/01/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        ' The grid is reloaded straight away, so the list reflects the new filter as soon as the
        ' label is clicked.
        Load_InvoiceList()
    End Sub
    ''' <summary>
    ''' Identical to the day 1 handler except for the fixed day segment "02". Every label handler
    ''' below follows the same pattern, with its label number used as the day.
    ''' </summary>
    Private Sub Lbl2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl2.Click
        ' The day is written as two digits here and in the later handlers, so the month/day/year
        ' literal keeps the same shape for every label.
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/02/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub
    Private Sub Lbl3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl3.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/03/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub
    Private Sub Lbl4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl4.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/04/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub
    Private Sub Lbl5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl5.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/05/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub
    Private Sub Lbl6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl6.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/06/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub
    Private Sub Lbl7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl7.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/07/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub
    Private Sub Lbl8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl8.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/08/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub
    Private Sub Lbl9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl9.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/09/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub
    Private Sub Lbl10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl10.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/10/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    Private Sub Lbl11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl11.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/11/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    Private Sub Lbl12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl12.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/12/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    ''' <summary>
    ''' With day 13 and above, the day can no longer be read as a month, so the literal only parses
    ''' as intended because MonthNumber comes first.
    ''' </summary>
    Private Sub Lbl13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl13.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/13/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    Private Sub Lbl14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl14.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/14/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    Private Sub Lbl15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl15.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/15/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    Private Sub Lbl16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl16.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/16/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    Private Sub Lbl17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl17.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/17/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    Private Sub Lbl18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl18.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/18/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    Private Sub Lbl19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl19.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/19/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    Private Sub Lbl20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl20.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/20/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    Private Sub Lbl21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl21.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/21/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    Private Sub Lbl22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl22.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/22/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    Private Sub Lbl23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl23.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/23/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    Private Sub Lbl24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl24.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/24/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    Private Sub Lbl25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl25.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/25/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    Private Sub Lbl26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl26.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/26/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    Private Sub Lbl27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl27.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/27/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    Private Sub Lbl28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl28.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/28/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    Private Sub Lbl29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl29.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/29/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    Private Sub Lbl30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl30.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/30/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    ''' <summary>
    ''' As with every handler, no check is made against the length of the current month. The literal
    ''' is built from MonthNumber, the fixed day and ThisYear exactly as given.
    ''' </summary>
    Private Sub Lbl31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl31.Click
        FilterInvoicesBy = "SELECT [Id], [Invoice Number], [Company Name], [Document Date], [Inc Sell], [Printed], [Posted], [Paid], [Account Number] FROM [tbInvoice] WHERE [Document Date]= #" & MonthNumber & "/31/" & ThisYear & "# ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub
    '=================================================================================
    'Loads Invoices in DB into Grid acording to the current filter
    Public Sub Load_InvoiceList()
        ' When a statement raises an error, execution moves on to the next statement. If the query
        ' fails, dt stays empty and the column lookups below fail in turn without anything being
        ' shown to the user.
        On Error Resume Next
        Dim dt As New DataTable ' Data Table
        ' The adapter takes the stored query as its select command and uses the shared connection
        ' Con. Fill opens a closed connection itself and closes it again afterwards.
        Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("" & FilterInvoicesBy & "", Con) 'Adapter SQL
        da.Fill(dt)
        ' Binding a new table replaces the previous result. The grid's columns are generated again
        ' from the SELECT list, which is why the settings below must be reapplied after every
        ' load.
        DtgInvoiceList.DataSource = dt

        ' Columns are found by the field names in the query text. Renaming or removing a field in
        ' the label queries requires the same change here.
        DtgInvoiceList.Columns.Item("Id").Visible = False
        DtgInvoiceList.Columns.Item("Invoice Number").HeaderText = "Inv No"
        ' The width is given as a string and converted to an integer by Visual Basic's implicit
        ' conversion, so "52" becomes a width of 52 pixels.
        DtgInvoiceList.Columns.Item("Invoice Number").Width = "52"
        DtgInvoiceList.Columns.Item("Company Name").HeaderText = "Comp / Cust"
        ' Company Name gets the widest column, 175 against 52 to 80 for the others, because it
        ' holds free text rather than a short code or value.
        DtgInvoiceList.Columns.Item("Company Name").Width = "175"
        DtgInvoiceList.Columns.Item("Document Date").HeaderText = "Date"
        DtgInvoiceList.Columns.Item("Document Date").Width = "80"
        ' Only the header text changes here. The bound field remains "Inc Sell", and that name is
        ' still used for the later lookups.
        DtgInvoiceList.Columns.Item("Inc Sell").HeaderText = "Sell Inc"
        DtgInvoiceList.Columns.Item("Inc Sell").Width = "68"
        ' The "c" format shows each value as currency using the current culture, so 12.5 displays
        ' with that culture's currency symbol and two decimals.
        DtgInvoiceList.Columns.Item("Inc Sell").DefaultCellStyle.Format = "c"
        ' Printed, Posted and Paid all get the same width of 65 so the three status columns line
        ' up evenly.
        DtgInvoiceList.Columns.Item("Printed").Width = "65"
        DtgInvoiceList.Columns.Item("Posted").Width = "65"
        DtgInvoiceList.Columns.Item("Paid").Width = "65"
        ' Id and Account Number are hidden from view but remain in each bound row, so their values
        ' can still be read from the grid's data.
        DtgInvoiceList.Columns.Item("Account Number").Visible = False
        ' AltDTGColours picks Linen for alternating rows. Otherwise alternating rows are set to
        ' White, so a previously applied Linen is cleared on reload.
        If AltDTGColours Then DtgInvoiceList.AlternatingRowsDefaultCellStyle.BackColor = Color.Linen Else DtgInvoiceList.AlternatingRowsDefaultCellStyle.BackColor = Color.White
    End Sub
    ''' <summary>
    ''' For all three recognised Country values this sets a month-first layout: "MM/dd/yyyy" for the
    ''' US and for Australia/New Zealand, and "MM-dd-yyyy" for Europe, which keeps its dash
    ''' separator. Country must match these strings exactly, currency symbol included. Any other
    ''' value leaves both pickers as they were.
    ''' </summary>
    Public Sub StartFormatDate()
        If Country = "United States ($)" Then
            DTPFromDate.CustomFormat = "MM/dd/yyyy"
            DTPToDate.CustomFormat = "MM/dd/yyyy"
            ' CustomFormat only takes effect once Format is Custom, so both properties are set for
            ' each picker.
            DTPFromDate.Format = DateTimePickerFormat.Custom
            DTPToDate.Format = DateTimePickerFormat.Custom
        End If
        If Country = "Europe (€)" Then
            DTPFromDate.CustomFormat = "MM-dd-yyyy"
            DTPToDate.CustomFormat = "MM-dd-yyyy"
            DTPFromDate.Format = DateTimePickerFormat.Custom
            DTPToDate.Format = DateTimePickerFormat.Custom
        End If
        ' Australia and New Zealand share one branch because they use the same layout. The Or test
        ' covers both strings.
        If Country = "Australian ($)" Or Country = "New Zealand ($)" Then
            DTPFromDate.CustomFormat = "MM/dd/yyyy"
            DTPToDate.CustomFormat = "MM/dd/yyyy"
            DTPFromDate.Format = DateTimePickerFormat.Custom
            DTPToDate.Format = DateTimePickerFormat.Custom
        End If
    End Sub
    ''' <summary>
    ''' Sets each recognised Country back to its own layout. The US stays "MM/dd/yyyy", Europe
    ''' becomes "dd-MM-yyyy" and Australia/New Zealand become "dd/MM/yyyy". Calling StartFormatDate
    ''' and then this method leaves the US pickers unchanged and switches the others from
    ''' month-first to day-first.
    ''' </summary>
    Public Sub StopFormatDate()
        If Country = "United States ($)" Then
            DTPFromDate.CustomFormat = "MM/dd/yyyy"
            DTPToDate.CustomFormat = "MM/dd/yyyy"
            DTPFromDate.Format = DateTimePickerFormat.Custom
            DTPToDate.Format = DateTimePickerFormat.Custom
        End If
        ' Only the order of day and month differs from StartFormatDate. The separator stays the
        ' same, so a European date shows as day-month-year with dashes.
        If Country = "Europe (€)" Then
            DTPFromDate.CustomFormat = "dd-MM-yyyy"
            DTPToDate.CustomFormat = "dd-MM-yyyy"
            DTPFromDate.Format = DateTimePickerFormat.Custom
            DTPToDate.Format = DateTimePickerFormat.Custom
        End If
        ' Same pattern as the European branch, but with slashes, matching the separator used by
        ' StartFormatDate for these countries.
        If Country = "Australian ($)" Or Country = "New Zealand ($)" Then
            DTPFromDate.CustomFormat = "dd/MM/yyyy"
            DTPToDate.CustomFormat = "dd/MM/yyyy"
            DTPFromDate.Format = DateTimePickerFormat.Custom
            DTPToDate.Format = DateTimePickerFormat.Custom
        End If
    End Sub

    ''' <summary>
    ''' Assigning PrnSummary to the print dialog first means the printer the user picks is stored in
    ''' that document's printer settings. The preview is shown only when the dialog returns OK, so
    ''' cancelling prints and previews nothing.
    ''' </summary>
    Private Sub BtnPrnSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrnSummary.Click
        PrintDialog1.Document = PrnSummary
        Dim result As DialogResult = PrintDialog1.ShowDialog()
        If (result = DialogResult.OK) Then
            ' The preview dialog renders the same PrnSummary document with the printer settings
            ' chosen in the print dialog. Printing from the preview therefore uses that printer.
            PrintPreviewDialog1.Document = PrnSummary
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub
End Class

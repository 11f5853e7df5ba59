' Works out twelve monthly gross invoice totals for the year chosen in CmbBoxYear, draws them as a
' horizontal bar chart, and recalculates the sales and purchase figures for a date period.
' FindMaxValue runs one query per month through shared form state: it writes the SQL into
' FilterTotals, calls GetGrossTotals, then reads GraphGrossTotal and MonthTotal back. From these
' it fills the twelve month fields, the running MaxValue and the three axis labels. FillBarChart
' must run afterwards, because it scales each bar by month value over MaxValue. The period button
' and the period grid both reset the total boxes before running the four sales and purchase
' calculations.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO.File
Partial Public Class FrmAccounts
    Inherits Form

    ''' <summary>
    ''' Months are handled strictly in order, January to December, and each repeats the same
    ''' pattern: build start and end strings, convert them to Date, format them into an Access
    ''' date-literal query, fetch the total, then update the month field, its label and MaxValue.
    ''' </summary>
    Public Sub FindMaxValue()
        ' Any runtime error ends the run and is reported, so no month is queried with the dates
        ' from the previous step.
        On Error GoTo FindMaxValueError
        ' TmpYear is left untyped and holds the raw combo text, which is pasted straight into each
        ' date string; text that cannot form a date makes the first Date assignment throw and
        ' jumps to the handler.
        Dim TmpYear
        TmpYear = CmbBoxYear.Text
        Dim JanStartDate As Date = Nothing
        Dim JanEndDate As Date = Nothing

        ' The country setting only chooses the month/day order of the string, which is then
        ' implicitly converted to Date by the assignment; for the US setting and year 2023 January
        ' becomes "01/01/2023" to "01/31/2023".
        If Settings.Country = "United States ($)" Then
            JanStartDate = "01/01/" & TmpYear : JanEndDate = "01/31/" & TmpYear
        Else
            JanStartDate = "01/01/" & TmpYear : JanEndDate = "31/01/" & TmpYear
        End If

        ' BETWEEN includes both ends, so the last day of the month is counted; the query returns a
        ' single summed value.
        FilterTotals = "SELECT SUM([Inc Sell]) As [Gross Total] FROM [tbInvoice] WHERE [Document Date] BETWEEN " & _
                       "#" & Format(JanStartDate, "dd/MM/yyyy") & "# AND #" & _
                              Format(JanEndDate, "dd/MM/yyyy") & "#"

        ' GetGrossTotals takes its input only through FilterTotals and hands its results back
        ' through GraphGrossTotal and MonthTotal, so FilterTotals must be assigned before each
        ' call.
        GetGrossTotals()
        Jan = GraphGrossTotal
        LblJanTotal.Text = MonthTotal
        MonthTotal = "-"
        ' MaxValue is seeded with January's total, so the later months only need a greater-than
        ' comparison against it.
        MaxValue = GraphGrossTotal

        ' Gregorian leap rule: divisible by 4, except centuries that are not divisible by 400;
        ' 2024 and 2000 give 29 days, 1900 and 2023 give 28; a non-numeric year falls to 28.
        If IsNumeric(TmpYear) AndAlso Val(TmpYear) Mod 4 = 0 AndAlso (Val(TmpYear) Mod 100 <> 0 OrElse Val(TmpYear) Mod 400 = 0) Then
            If Settings.Country = "United States ($)" Then
                JanStartDate = "02/01/" & TmpYear : JanEndDate = "02/29/" & TmpYear
            Else
                JanStartDate = "01/02/" & TmpYear : JanEndDate = "29/02/" & TmpYear
            End If
        Else
            If Settings.Country = "United States ($)" Then
                JanStartDate = "02/01/" & TmpYear : JanEndDate = "02/28/" & TmpYear
            Else
                JanStartDate = "01/02/" & TmpYear : JanEndDate = "28/02/" & TmpYear
            End If
        End If

        FilterTotals = "SELECT SUM([Inc Sell]) As [Gross Total] FROM [tbInvoice] WHERE [Document Date] BETWEEN " &
                       "#" & Format(JanStartDate, "MM/dd/yyyy") & "# AND #" &
                              Format(JanEndDate, "MM/dd/yyyy") & "#"

        GetGrossTotals()
        Feb = GraphGrossTotal
        LbFebTotal.Text = MonthTotal
        MonthTotal = "-"

        ' After December, MaxValue holds the largest of the twelve totals, and FillBarChart uses
        ' it as the full-width reference.
        If GraphGrossTotal > MaxValue Then MaxValue = GraphGrossTotal

        If Settings.Country = "United States ($)" Then
            JanStartDate = "03/01/" & TmpYear : JanEndDate = "03/31/" & TmpYear
        Else
            JanStartDate = "01/03/" & TmpYear : JanEndDate = "31/03/" & TmpYear
        End If

        If Settings.Country = "United States ($)" Then
            JanStartDate = "03/01/" & TmpYear : JanEndDate = "03/31/" & TmpYear
        End If

        FilterTotals = "SELECT SUM([Inc Sell]) As [Gross Total] FROM [tbInvoice] WHERE [Document Date] BETWEEN " &
                       "#" & Format(JanStartDate, "MM/dd/yyyy") & "# AND #" &
                              Format(JanEndDate, "MM/dd/yyyy") & "#"

        GetGrossTotals()
        Mar = GraphGrossTotal
        LblMarTotal.Text = MonthTotal
        MonthTotal = "-"
        If GraphGrossTotal > MaxValue Then MaxValue = GraphGrossTotal

        If Settings.Country = "United States ($)" Then
            JanStartDate = "04/01/" & TmpYear : JanEndDate = "04/30/" & TmpYear
        Else
            JanStartDate = "01/04/" & TmpYear : JanEndDate = "30/04/" & TmpYear
        End If

        FilterTotals = "SELECT SUM([Inc Sell]) As [Gross Total] FROM [tbInvoice] WHERE [Document Date] BETWEEN " &
                       "#" & Format(JanStartDate, "MM/dd/yyyy") & "# AND #" &
                              Format(JanEndDate, "MM/dd/yyyy") & "#"

        GetGrossTotals()
        Apr = GraphGrossTotal
        LblAprTotal.Text = MonthTotal
        MonthTotal = "-"
        If GraphGrossTotal > MaxValue Then MaxValue = GraphGrossTotal

        If Settings.Country = "United States ($)" Then
            JanStartDate = "05/01/" & TmpYear : JanEndDate = "05/31/" & TmpYear
        Else
            JanStartDate = "01/05/" & TmpYear : JanEndDate = "31/05/" & TmpYear
        End If

        FilterTotals = "SELECT SUM([Inc Sell]) As [Gross Total] FROM [tbInvoice] WHERE [Document Date] BETWEEN " &
                       "#" & Format(JanStartDate, "MM/dd/yyyy") & "# AND #" &
                              Format(JanEndDate, "MM/dd/yyyy") & "#"

        GetGrossTotals()
        May = GraphGrossTotal
        LblMayTotal.Text = MonthTotal
        MonthTotal = "-"
        If GraphGrossTotal > MaxValue Then MaxValue = GraphGrossTotal

        If Settings.Country = "United States ($)" Then
            JanStartDate = "06/01/" & TmpYear : JanEndDate = "06/30/" & TmpYear
        Else
            JanStartDate = "01/06/" & TmpYear : JanEndDate = "30/06/" & TmpYear
        End If

        FilterTotals = "SELECT SUM([Inc Sell]) As [Gross Total] FROM [tbInvoice] WHERE [Document Date] BETWEEN " &
                       "#" & Format(JanStartDate, "MM/dd/yyyy") & "# AND #" &
                              Format(JanEndDate, "MM/dd/yyyy") & "#"

        GetGrossTotals()
        Jun = GraphGrossTotal
        LblJunTotal.Text = MonthTotal
        MonthTotal = "-"
        If GraphGrossTotal > MaxValue Then MaxValue = GraphGrossTotal

        If Settings.Country = "United States ($)" Then
            JanStartDate = "07/01/" & TmpYear : JanEndDate = "07/31/" & TmpYear
        Else
            JanStartDate = "01/07/" & TmpYear : JanEndDate = "31/07/" & TmpYear
        End If

        FilterTotals = "SELECT SUM([Inc Sell]) As [Gross Total] FROM [tbInvoice] WHERE [Document Date] BETWEEN " &
                       "#" & Format(JanStartDate, "MM/dd/yyyy") & "# AND #" &
                              Format(JanEndDate, "MM/dd/yyyy") & "#"

        GetGrossTotals()
        Jul = GraphGrossTotal
        LblJulTotal.Text = MonthTotal
        MonthTotal = "-"
        If GraphGrossTotal > MaxValue Then MaxValue = GraphGrossTotal

        If Settings.Country = "United States ($)" Then
            JanStartDate = "08/01/" & TmpYear : JanEndDate = "08/31/" & TmpYear
        Else
            JanStartDate = "01/08/" & TmpYear : JanEndDate = "31/08/" & TmpYear
        End If

        FilterTotals = "SELECT SUM([Inc Sell]) As [Gross Total] FROM [tbInvoice] WHERE [Document Date] BETWEEN " &
                       "#" & Format(JanStartDate, "MM/dd/yyyy") & "# AND #" &
                              Format(JanEndDate, "MM/dd/yyyy") & "#"

        GetGrossTotals()
        Aug = GraphGrossTotal
        LblAugTotal.Text = MonthTotal
        MonthTotal = "-"
        If GraphGrossTotal > MaxValue Then MaxValue = GraphGrossTotal

        If Settings.Country = "United States ($)" Then
            JanStartDate = "09/01/" & TmpYear : JanEndDate = "09/30/" & TmpYear
        Else
            JanStartDate = "01/09/" & TmpYear : JanEndDate = "30/09/" & TmpYear
        End If

        FilterTotals = "SELECT SUM([Inc Sell]) As [Gross Total] FROM [tbInvoice] WHERE [Document Date] BETWEEN " &
                       "#" & Format(JanStartDate, "MM/dd/yyyy") & "# AND #" &
                              Format(JanEndDate, "MM/dd/yyyy") & "#"

        GetGrossTotals()
        Sep = GraphGrossTotal
        LblSepTotal.Text = MonthTotal
        MonthTotal = "-"
        If GraphGrossTotal > MaxValue Then MaxValue = GraphGrossTotal

        If Settings.Country = "United States ($)" Then
            JanStartDate = "10/01/" & TmpYear : JanEndDate = "10/31/" & TmpYear
        Else
            JanStartDate = "01/10/" & TmpYear : JanEndDate = "31/10/" & TmpYear
        End If

        FilterTotals = "SELECT SUM([Inc Sell]) As [Gross Total] FROM [tbInvoice] WHERE [Document Date] BETWEEN " &
                       "#" & Format(JanStartDate, "MM/dd/yyyy") & "# AND #" &
                              Format(JanEndDate, "MM/dd/yyyy") & "#"

        GetGrossTotals()
        Oct = GraphGrossTotal
        LblOctTotal.Text = MonthTotal
        MonthTotal = "-"
        If GraphGrossTotal > MaxValue Then MaxValue = GraphGrossTotal

        If Settings.Country = "United States ($)" Then
            JanStartDate = "11/01/" & TmpYear : JanEndDate = "11/30/" & TmpYear
        Else
            JanStartDate = "01/11/" & TmpYear : JanEndDate = "30/11/" & TmpYear
        End If

        FilterTotals = "SELECT SUM([Inc Sell]) As [Gross Total] FROM [tbInvoice] WHERE [Document Date] BETWEEN " &
                       "#" & Format(JanStartDate, "MM/dd/yyyy") & "# AND #" &
                              Format(JanEndDate, "MM/dd/yyyy") & "#"

        GetGrossTotals()
        Nov = GraphGrossTotal
        LblNovTotal.Text = MonthTotal
        MonthTotal = "-"
        If GraphGrossTotal > MaxValue Then MaxValue = GraphGrossTotal

        If Settings.Country = "United States ($)" Then
            JanStartDate = "12/01/" & TmpYear : JanEndDate = "12/31/" & TmpYear
        Else
            JanStartDate = "01/12/" & TmpYear : JanEndDate = "31/12/" & TmpYear
        End If

        FilterTotals = "SELECT SUM([Inc Sell]) As [Gross Total] FROM [tbInvoice] WHERE [Document Date] BETWEEN " &
                       "#" & Format(JanStartDate, "MM/dd/yyyy") & "# AND #" &
                              Format(JanEndDate, "MM/dd/yyyy") & "#"

        GetGrossTotals()
        Dec = GraphGrossTotal
        LblDecTotal.Text = MonthTotal
        MonthTotal = "-"
        If GraphGrossTotal > MaxValue Then MaxValue = GraphGrossTotal

        ' Axis labels show the maximum, half of it, and zero, each currency-formatted and cut at
        ' the first "."; for example, a MaxValue of 1234.56 formatted as "$1,234.56" shows
        ' "$1,234", and the middle label shows "$617".
        LblMax.Text = Split(String.Format("{0:c}", MaxValue + 0), ".")(0)
        LblMid.Text = Split(String.Format("{0:c}", MaxValue / 2), ".")(0)
        LblMin.Text = Split(String.Format("{0:c}", 0), ".")(0)
        ' Without this exit, a normal run would fall through into the error handler and show an
        ' empty message box.
        Exit Sub

FindMaxValueError:
        ' Months already processed keep their new values and labels, while later months and the
        ' axis labels keep whatever they held before this run.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' Each bar's width is the month total divided by MaxValue, multiplied by the width of
    ''' PicBoxBarWidth, so the biggest month fills that width; its total label is then placed 63
    ''' pixels plus the bar width from the left, one row about 21 pixels apart from the next.
    ''' </summary>
    Public Sub FillBarChart()
        ' A failing width assignment, for example when MaxValue is zero, skips just that line, and
        ' the remaining months are still drawn.
        On Error Resume Next
        ' The 1-pixel width is set first so a bar whose scaled width cannot be assigned still
        ' shows as a stub instead of keeping its old length.
        PicBoxJan.Width = 1
        ' For example, Jan = 500, MaxValue = 2000 and a 400-pixel reference give a 100-pixel bar,
        ' with LblJanTotal placed at x = 163.
        PicBoxJan.Width = (Jan / MaxValue) * PicBoxBarWidth.Width
        LblJanTotal.Location = New Point(63 + PicBoxJan.Width, 56)
        PicBoxFeb.Width = 1
        PicBoxFeb.Width = (Feb / MaxValue) * PicBoxBarWidth.Width
        LbFebTotal.Location = New Point(63 + PicBoxFeb.Width, 77)
        PicBoxMar.Width = 1
        PicBoxMar.Width = (Mar / MaxValue) * PicBoxBarWidth.Width
        LblMarTotal.Location = New Point(63 + PicBoxMar.Width, 97)
        PicBoxApr.Width = 1
        PicBoxApr.Width = (Apr / MaxValue) * PicBoxBarWidth.Width
        LblAprTotal.Location = New Point(63 + PicBoxApr.Width, 118)
        PicBoxMay.Width = 1
        PicBoxMay.Width = (May / MaxValue) * PicBoxBarWidth.Width
        LblMayTotal.Location = New Point(63 + PicBoxMay.Width, 139)
        PicBoxJun.Width = 1
        PicBoxJun.Width = (Jun / MaxValue) * PicBoxBarWidth.Width
        LblJunTotal.Location = New Point(63 + PicBoxJun.Width, 160)
        PicBoxJul.Width = 1
        PicBoxJul.Width = (Jul / MaxValue) * PicBoxBarWidth.Width
        LblJulTotal.Location = New Point(63 + PicBoxJul.Width, 181)
        PicBoxAug.Width = 1
        PicBoxAug.Width = (Aug / MaxValue) * PicBoxBarWidth.Width
        LblAugTotal.Location = New Point(63 + PicBoxAug.Width, 202)
        PicBoxSep.Width = 1
        PicBoxSep.Width = (Sep / MaxValue) * PicBoxBarWidth.Width
        LblSepTotal.Location = New Point(63 + PicBoxSep.Width, 223)
        PicBoxOct.Width = 1
        PicBoxOct.Width = (Oct / MaxValue) * PicBoxBarWidth.Width
        LblOctTotal.Location = New Point(63 + PicBoxOct.Width, 244)
        PicBoxNov.Width = 1
        PicBoxNov.Width = (Nov / MaxValue) * PicBoxBarWidth.Width
        LblNovTotal.Location = New Point(63 + PicBoxNov.Width, 265)
        PicBoxDec.Width = 1
        PicBoxDec.Width = (Dec / MaxValue) * PicBoxBarWidth.Width
        LblDecTotal.Location = New Point(63 + PicBoxDec.Width, 286)
    End Sub

    ''' <summary>
    ''' The print form is shown modeless with this form as its owner.
    ''' </summary>
    Private Sub BtnPrnPeriod_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        Dim FrmPrintPayments As New FrmPrintPayments
        FrmPrintPayments.Show(Me)
    End Sub

    ''' <summary>
    ''' Recalculates the totals for the dates currently in the two pickers and enables saving that
    ''' period.
    ''' </summary>
    Private Sub BtnCalcPeriod_Click(sender As Object, e As EventArgs) Handles BtnCalcPeriod.Click
        TcStats.SelectedIndex = 0
        BtnSavePeriod.Enabled = True
        ' The boxes are zeroed first so that any box a calculation does not fill shows zero
        ' currency instead of a figure from the previous period.
        ClearBoxes()
        InvoiceSales()
        InvoicePayments()
        POPurchases()
        POPayments()
        ' The period captions copy the pickers' display text, not a reformatted date.
        LblStartDate.Text = DTPStart.Text
        LblStopDate.Text = DTPStop.Text
    End Sub

    ''' <summary>
    ''' Resets the eight total boxes to a currency-formatted zero and restores both tax captions to
    ''' the first tax band name followed by " total = ".
    ''' </summary>
    Sub ClearBoxes()
        TxtInvSalesNet.Text = String.Format("{0:c}", 0.0)
        TxtInvSalesVAT.Text = String.Format("{0:c}", 0.0)
        TxtInvSalesGross.Text = String.Format("{0:c}", 0.0)
        TxtInvPaidGross.Text = String.Format("{0:c}", 0.0)
        LblInvoicesTAXTotal.Text = Settings.TaxBand1Name & " total = "
        TxtPOPurchasesNet.Text = String.Format("{0:c}", 0.0)
        TxtPOPurchasesVAT.Text = String.Format("{0:c}", 0.0)
        TxtPOPurchasesGross.Text = String.Format("{0:c}", 0.0)
        TxtPOPaidGross.Text = String.Format("{0:c}", 0.0)
        LblPOTAXTotal.Text = Settings.TaxBand1Name & " total = "
    End Sub

    ''' <summary>
    ''' Clicking a saved period loads its dates into the pickers, recalculates its totals, and then
    ''' runs the period delete, save and reload steps.
    ''' </summary>
    Private Sub DtgPeriodDates_Click(sender As Object, e As EventArgs) Handles DtgPeriodDates.Click
        TcStats.SelectedIndex = 0
        ' Column 1 of the clicked row gives the start date and column 2 the stop date; they are
        ' applied through the pickers' Text, so the recalculation below uses them.
        DTPStart.Text = DtgPeriodDates.Item(DtgPeriodDates.CurrentCell.RowNumber, 1)
        DTPStop.Text = DtgPeriodDates.Item(DtgPeriodDates.CurrentCell.RowNumber, 2)
        ClearBoxes()
        InvoiceSales()
        InvoicePayments()
        POPurchases()
        POPayments()
        BtnDelPeriod.Enabled = True
        LblStartDate.Text = DTPStart.Text
        LblStopDate.Text = DTPStop.Text
        ' DelPeriod, SavePeriod and Load_Periods run in that order, only after the totals and
        ' captions have been recalculated for the clicked row, and Load_Periods comes last.
        DelPeriod()
        SavePeriod()
        Load_Periods()
    End Sub


End Class

' Fills thirty-one day labels on the sales form with the total invoice sell amount for each day of
' the month picked in CmbBoxMonths, in the current year. CalcDaysTotal opens the shared CON
' connection, then for days 1 to 31 in turn builds a one-parameter SUM query on tbInvoice. It
' binds the date that DayOfChosenMonth builds from the combo box text and the day number, and
' writes the result as currency into the matching label. The shared Sql, cmd and Reader members
' are reassigned for every day, and the connection is closed at the end. CmbBoxMonths must hold a
' month number or month name before the call, since every date is derived from it.
Imports System.Data.OleDb
Imports System.Globalization
Partial Public Class FrmSalesPurchases
    Inherits Form


    ''' <summary>
    ''' Takes no arguments and returns nothing; its result is the Text of labels Lbl1st to Lbl31st,
    ''' one per day number, each set from its own query so that the total for day N lands in the
    ''' label whose name carries N.
    ''' </summary>
    Public Sub CalcDaysTotal()
        ' Any runtime error in a statement below, such as a bad date from DayOfChosenMonth or a
        ' failed query, makes execution continue with the next statement instead of leaving the
        ' sub, so a label whose statements fail can keep the text it had before the call.
        On Error Resume Next

        ' Opened once here and reused by all 31 commands; it is closed either when a reader opened
        ' with CloseConnection is closed or by the state check at the end.
        CON.Open()

        'INVOICES
        'SUM 1ST COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [1st] FROM [tbInvoice] WHERE [Document Date]= ?"
        ' The ? placeholder is positional in OleDb, so the value binds by the order of
        ' Parameters.Add, not by the @DocumentDate name; adding a second ? to the query would need
        ' a second Add in matching order.
        cmd = New OleDbCommand(Sql, CON)
        ' DayOfChosenMonth(1) gives midnight of the 1st of the chosen month in the current year,
        ' and the WHERE tests exact equality with that value; for March it binds the 1st of March
        ' at 00:00.
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(1)
        ' CommandBehavior.CloseConnection ties CON to this reader, so closing the reader also
        ' closes the connection.
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        ' An aggregate query with no GROUP BY yields one row even when no invoice matches, so Read
        ' returns True and the row carries either the sum or a database null.
        If Reader.Read Then
            ' The c format uses the current culture's currency pattern, e.g. a sum of 1234.5 shows
            ' as $1,234.50 under en-US. A null sum arrives as DBNull, which formats to an empty
            ' string.
            Lbl1st.Text = String.Format("{0:c}", Reader.Item("1st"))
        End If

        ' In VB a string compared with = to Nothing is treated as an empty string, so this catches
        ' the empty text left by a DBNull sum on a day with no invoices.
        If Lbl1st.Text = Nothing Then
            ' The zero is formatted with the same currency pattern as real sums, so a day with no
            ' invoices shows e.g. $0.00 rather than a blank label.
            Lbl1st.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 2ND COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [2nd] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        ' Each later block repeats the first with only the day number, the column alias and the
        ' target label changed; the alias in the SQL and the key passed to Reader.Item must match
        ' or Item throws for an unknown column.
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(2)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl2nd.Text = String.Format("{0:c}", Reader.Item("2nd"))
        End If

        If Lbl2nd.Text = Nothing Then
            Lbl2nd.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 3RD COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [3rd] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(3)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl3rd.Text = String.Format("{0:c}", Reader.Item("3rd"))
        End If

        If Lbl3rd.Text = Nothing Then
            Lbl3rd.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 4TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [4th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(4)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl4th.Text = String.Format("{0:c}", Reader.Item("4th"))
        End If

        If Lbl4th.Text = Nothing Then
            Lbl4th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 5TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [5th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(5)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl5th.Text = String.Format("{0:c}", Reader.Item("5th"))
        End If

        If Lbl5th.Text = Nothing Then
            Lbl5th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 6TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [6th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(6)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl6th.Text = String.Format("{0:c}", Reader.Item("6th"))
        End If

        If Lbl6th.Text = Nothing Then
            Lbl6th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 7TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [7th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(7)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl7th.Text = String.Format("{0:c}", Reader.Item("7th"))
        End If

        If Lbl7th.Text = Nothing Then
            Lbl7th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 8TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [8th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(8)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl8th.Text = String.Format("{0:c}", Reader.Item("8th"))
        End If

        If Lbl8th.Text = Nothing Then
            Lbl8th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 9TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [9th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(9)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl9th.Text = String.Format("{0:c}", Reader.Item("9th"))
        End If

        If Lbl9th.Text = Nothing Then
            Lbl9th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 10TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [10th] FROM [tbInvoice] WHERE [Document Date]= ?"
        ' From here the aliases and label names carry two-digit day numbers with the same ordinal
        ' suffixes, e.g. 10th, 21st, 22nd, 23rd.
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(10)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl10th.Text = String.Format("{0:c}", Reader.Item("10th"))
        End If

        If Lbl10th.Text = Nothing Then
            Lbl10th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 11TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [11th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(11)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl11th.Text = String.Format("{0:c}", Reader.Item("11th"))
        End If

        If Lbl11th.Text = Nothing Then
            Lbl11th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 12TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [12th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(12)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl12th.Text = String.Format("{0:c}", Reader.Item("12th"))
        End If

        If Lbl12th.Text = Nothing Then
            Lbl12th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 13TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [13th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(13)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl13th.Text = String.Format("{0:c}", Reader.Item("13th"))
        End If

        If Lbl13th.Text = Nothing Then
            Lbl13th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 14TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [14th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(14)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl14th.Text = String.Format("{0:c}", Reader.Item("14th"))
        End If

        If Lbl14th.Text = Nothing Then
            Lbl14th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 15TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [15th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(15)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl15th.Text = String.Format("{0:c}", Reader.Item("15th"))
        End If

        If Lbl15th.Text = Nothing Then
            Lbl15th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 16TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [16th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(16)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl16th.Text = String.Format("{0:c}", Reader.Item("16th"))
        End If

        If Lbl16th.Text = Nothing Then
            Lbl16th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 17TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [17th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(17)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl17th.Text = String.Format("{0:c}", Reader.Item("17th"))
        End If

        If Lbl17th.Text = Nothing Then
            Lbl17th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 18TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [18th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(18)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl18th.Text = String.Format("{0:c}", Reader.Item("18th"))
        End If

        If Lbl18th.Text = Nothing Then
            Lbl18th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 19TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [19th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(19)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl19th.Text = String.Format("{0:c}", Reader.Item("19th"))
        End If

        If Lbl19th.Text = Nothing Then
            Lbl19th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 20TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [20th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(20)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl20th.Text = String.Format("{0:c}", Reader.Item("20th"))
        End If

        If Lbl20th.Text = Nothing Then
            Lbl20th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 21ST COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [21st] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(21)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl21st.Text = String.Format("{0:c}", Reader.Item("21st"))
        End If

        If Lbl21st.Text = Nothing Then
            Lbl21st.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 22ND COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [22nd] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(22)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl22nd.Text = String.Format("{0:c}", Reader.Item("22nd"))
        End If

        If Lbl22nd.Text = Nothing Then
            Lbl22nd.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 23RD COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [23rd] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(23)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl23rd.Text = String.Format("{0:c}", Reader.Item("23rd"))
        End If

        If Lbl23rd.Text = Nothing Then
            Lbl23rd.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 24TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [24th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(24)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl24th.Text = String.Format("{0:c}", Reader.Item("24th"))
        End If

        If Lbl24th.Text = Nothing Then
            Lbl24th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 25TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [25th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(25)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl25th.Text = String.Format("{0:c}", Reader.Item("25th"))
        End If

        If Lbl25th.Text = Nothing Then
            Lbl25th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 26TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [26th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(26)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl26th.Text = String.Format("{0:c}", Reader.Item("26th"))
        End If

        If Lbl26th.Text = Nothing Then
            Lbl26th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 27TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [27th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(27)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl27th.Text = String.Format("{0:c}", Reader.Item("27th"))
        End If

        If Lbl27th.Text = Nothing Then
            Lbl27th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 28TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [28th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        ' Day 28 exists in every month, so this is the last day whose date can always be built.
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(28)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl28th.Text = String.Format("{0:c}", Reader.Item("28th"))
        End If

        If Lbl28th.Text = Nothing Then
            Lbl28th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 29TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [29th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        ' Day 29 exists in February only in leap years; in any other year the Date constructor in
        ' DayOfChosenMonth throws here and On Error Resume Next carries on with the next
        ' statement.
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(29)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl29th.Text = String.Format("{0:c}", Reader.Item("29th"))
        End If

        If Lbl29th.Text = Nothing Then
            Lbl29th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 30TH COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [30th] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        ' Day 30 never exists in February, so choosing February always raises an error at this
        ' call.
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(30)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl30th.Text = String.Format("{0:c}", Reader.Item("30th"))
        End If

        If Lbl30th.Text = Nothing Then
            Lbl30th.Text = String.Format("{0:c}", 0.0)
        End If

        'SUM 31ST COLUMN
        Sql = "SELECT SUM([Inc Sell]) AS [31st] FROM [tbInvoice] WHERE [Document Date]= ?"
        cmd = New OleDbCommand(Sql, CON)
        ' Day 31 is out of range for February, April, June, September and November, e.g. April
        ' leads to New Date(year, 4, 31), which throws ArgumentOutOfRangeException.
        cmd.Parameters.Add("@DocumentDate", OleDbType.Date).Value = DayOfChosenMonth(31)
        Reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Lbl31st.Text = String.Format("{0:c}", Reader.Item("31st"))
        End If

        If Lbl31st.Text = Nothing Then
            Lbl31st.Text = String.Format("{0:c}", 0.0)
        End If


        ' Because the reader was opened with CloseConnection, closing it here also closes CON.
        Reader.Close()


        ' Checks the state first, since closing the last reader may already have shut the
        ' connection.
        If CON.State = ConnectionState.Open Then CON.Close()

    End Sub

    ''' <summary>
    ''' Builds midnight of the given day in the month named by CmbBoxMonths, in the calendar year
    ''' taken from Date.Today at each call. The day is not checked here, so a day below 1 or past
    ''' the month's length makes the Date constructor throw.
    ''' </summary>
    Private Function DayOfChosenMonth(ByVal day As Integer) As Date
        ' Trim lets leading or trailing spaces in the combo text pass both parse paths below.
        Dim monthText As String = CmbBoxMonths.Text.Trim()
        Dim month As Integer
        ' Numeric text is used directly as the month number, e.g. "3" gives March; a number
        ' outside 1 to 12 passes TryParse but fails later in the Date constructor.
        If Not Integer.TryParse(monthText, month) Then
            ' Otherwise the text must be a full or abbreviated month name in the current culture,
            ' e.g. "March" or "Mar" both give 3; other text throws FormatException. Only the Month
            ' of the parsed date is used, so its day and year do not matter.
            month = Date.ParseExact(monthText, {"MMMM", "MMM"}, CultureInfo.CurrentCulture, DateTimeStyles.None).Month
        End If
        ' Example: combo text "Mar" with day 15 gives 15 March of the current year at 00:00; the
        ' zero time part is what the exact match in CalcDaysTotal's WHERE compares against.
        Return New Date(Date.Today.Year, month, day)
    End Function


End Class

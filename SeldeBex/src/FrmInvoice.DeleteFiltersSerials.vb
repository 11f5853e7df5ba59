' Handles invoice deletion (including putting sold stock back), builds the SQL used to filter the
' invoice list, and collects serial numbers into a text box. Deletion runs as a confirmed chain: a
' privilege check, then DeleteInvoice, then Load_InvoiceList so the list is rebuilt without the
' removed invoice. Both filter combo handlers write a complete SELECT into the shared
' FilterInvoicesBy field and then call Load_InvoiceList, which is expected to run that query. The
' database work shares the form-level Con, Cmd, Sql and Reader fields, so each step replaces
' whatever command the previous step left there. The serial handlers only append to TxtSerials,
' one bracketed value per line.
Imports System.Data.OleDb

Partial Public Class FrmInvoice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns early when there is no total, then reads Restrictions one character at a time as a
    ''' set of single-letter codes; a "K" anywhere in the string, for example in "AKN", shows the
    ''' message and ends the handler.
    ''' </summary>
    Private Sub BtnPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TxtTotal.Text = vbNullString Then
            Exit Sub
        End If

        Dim RestrictItem As Char

        For Each RestrictItem In Restrictions
            If RestrictItem = "K" Then
                MsgBox("Sorry " & Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' A user whose Restrictions contain "N" cannot delete; everyone else must confirm before the
    ''' invoice is removed, the list reloaded, the cost group hidden and the first tab shown again.
    ''' </summary>
    Private Sub BtnDelInv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelInv.Click

        If Restrictions = "" Then
        Else
            Dim RestrictItem As Char
                For Each RestrictItem In Restrictions
                If RestrictItem = "N" Then
                    MsgBox("Sorry " & Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
                Next
            End If

        Dim Result As MsgBoxResult
        Result = MsgBox("Delete Invoice " & TxtInvNo.Text & "?", MsgBoxStyle.YesNo)
        ' With a Yes/No box the only other answer is Yes, so anything but No goes on to the
        ' deletion.
        If Result = MsgBoxResult.No Then Exit Sub

            ' DeleteInvoice has to finish before Load_InvoiceList, otherwise the reloaded list
            ' would still contain the invoice.
            DeleteInvoice()
            Load_InvoiceList()
            GrpBoxCost.Visible = False
            TcInvoice.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' Takes one of two paths depending on InvUpdate. When it is "YES" only the invoice header and
    ''' its part rows are deleted. Otherwise stock is first put back for each grid line, then the
    ''' header, part rows and payments are deleted, and the form is cleared to an empty state.
    ''' </summary>
    Sub DeleteInvoice()
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        If InvUpdate = "YES" Then
            ' InvIdNo is joined in without quotes, so the ID is compared as a number.
            Sql = "DELETE FROM [tbInvoice] WHERE [ID]=" & InvIdNo & ""
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Cmd.ExecuteNonQuery()
            Con.Close()

            ' Part lines are tied to their invoice through DocumentId.
            Sql = "DELETE FROM [tbInvoicePart] WHERE [DocumentId]=" & InvIdNo & ""
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Cmd.ExecuteNonQuery()
            Con.Close()
        Else
            Dim DataRow As Integer = 0
            Dim CostInStock As Integer
            Dim StockCont = Nothing

            ' One connection stays open for the whole loop so that each row's read and update
            ' share it.
            Con.Open()
            ' Stops one row short of RowCount. With RowCount 4, rows 0, 1 and 2 are processed and
            ' the last grid row is skipped; in a DataGridView that allows adding rows, that last
            ' row is the empty new-entry row.
            While Not DataRow = DtgInvDetails.RowCount - 1
                ' Single quotes in the stock code are doubled so that a code containing an
                ' apostrophe still forms a valid SQL string literal.
                Sql = "SELECT [In Stock], [Stock Controlled] FROM [tbProdDesc] WHERE [Stock Code]='" & Replace(DtgInvDetails.Item("Stock Code", DataRow).Value & "", "'", "''") & "'"
                Cmd = New OleDbCommand(Sql, Con)
                Reader = Cmd.ExecuteReader

                ' Errors while reading or converting these two columns are skipped. The variables
                ' start empty for each row, so a failed read never reuses the previous row's values.
                CostInStock = 0
                StockCont = Nothing
                On Error Resume Next
                If Reader.Read Then
                    CostInStock = Reader.Item("In Stock")
                    StockCont = Reader.Item("Stock Controlled").ToString
                End If
                On Error GoTo 0
                ' The reader has to be closed before ExecuteNonQuery runs on the same connection,
                ' because an OleDb connection cannot run a command while a reader is still open on
                ' it.
                Reader.Close()

                If CostInStock = Nothing Then
                    CostInStock = "0"
                End If

                ' StockCont holds the column's text form, such as "True" or "False", and is
                ' converted for the comparison; items that are not stock-controlled keep their
                ' stock count unchanged.
                If StockCont = True Then
                    ' Adds the sold quantity back. For example, In Stock 5 plus an invoiced
                    ' Quantity of 3 is written back as '8'.
                    CostInStock += DtgInvDetails.Item("Quantity", DataRow).Value()
                    Sql = "UPDATE [tbProdDesc] SET [In Stock]='" & CStr(CostInStock) & "' WHERE [Stock Code]='" & Replace(DtgInvDetails.Item("Stock Code", DataRow).Value & "", "'", "''") & "'"
                    Cmd = New OleDbCommand(Sql, Con)
                    Cmd.ExecuteNonQuery()
                End If

                DataRow += 1
            End While
            Con.Close()

            ' These deletes run only after the loop, so the grid rows that drive the stock return
            ' are read before their invoice data is removed.
            Sql = "DELETE FROM [tbInvoice] WHERE [ID]=" & InvIdNo & ""
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Cmd.ExecuteNonQuery()
            Con.Close()

            Sql = "DELETE FROM [tbInvoicePart] WHERE [DocumentId]=" & InvIdNo & ""
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Cmd.ExecuteNonQuery()
            Con.Close()

            ' Payments are removed only on this path; the "YES" path leaves tbPayments untouched.
            Sql = "DELETE FROM [tbPayments] WHERE [InvoiceId]=" & InvIdNo & ""
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Cmd.ExecuteNonQuery()
            Con.Close()

            ' Puts the form back into a state with no invoice loaded: the detail columns are
            ' cleared, the preview grid is shown, and the editing buttons and customer fields are
            ' blanked or disabled.
            DtgInvDetails.Columns.Clear()
            DtgPreInv.DataSource = Nothing
            DtgPreInv.Visible = True
            BtnRefresh.Enabled = True
            BtnNewInv.Enabled = True
            BtnCustomers.Enabled = True
            BtnSaveInv.Enabled = False
            BtnCanSavInv.Enabled = False
            BtnCustomers.Enabled = False
            BtnAccInfo.Enabled = False
            BtnDelInv.Enabled = False

            TxtCustAccno.Enabled = False
            TxtCustAccno.Text = vbNullString
            TxtCustCompName.Text = vbNullString
            TxtCustName.Text = vbNullString
            TxtCustAddress.Text = vbNullString
            TxtCustPostCode.Text = vbNullString
            TxtCustTelephone.Text = vbNullString
            TxtCustFax.Text = vbNullString
            TxtCustEmail.Text = vbNullString
            TxtInvNotes.Text = vbNullString

            TxtInvNo.Text = vbNullString
            TxtInvDate.Text = vbNullString
            TxtNetTotal.Text = vbNullString
            TxtVAT.Text = vbNullString
            TxtTotal.Text = vbNullString
            ChkBoxPaid.Checked = 0
            ChkBoxPrinted.Checked = 0
            ChkBoxPosted.Checked = 0

            DtgInvDetails.Focus()
        End If

        ' Last guard to close the connection, whichever path was taken.
        If Con.State = ConnectionState.Open Then Con.Close()
    End Sub


    ''' <summary>
    ''' Each index builds the same column list, limited to the first ShowResultsX rows and ordered
    ''' with the highest invoice number first. Load_InvoiceList then runs the query. Because of On
    ''' Error Resume Next, a failing statement, such as a bad date conversion, is skipped and
    ''' execution moves on to the next line.
    ''' </summary>
    Private Sub CmbBoxStdFilters_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxStdFilters.SelectedIndexChanged
        On Error Resume Next

        ' Resets the other combo's caption so that only one kind of filter appears to be selected.
        CmbBoxSpeFilters.Text = "Select a special filter"

        Select Case CmbBoxStdFilters.SelectedIndex
            Case 0 'All Invoices
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] ORDER BY [Invoice Number] DESC"

            Case 1 'By Me
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Creator]='" & Replace(Username, "'", "''") & "' ORDER BY [Invoice Number] DESC"

            Case 2 'By Paid
                ' Jet stores a Yes/No value as -1 for true and 0 for false, so -1 means paid.
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Paid]=-1 ORDER BY [Invoice Number] DESC"

            Case 3 'Todays Invois
                ' Jet date literals are read in month/day/year order, so the date is formatted
                ' that way whatever the machine's locale.
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Document Date]= #" & Format(Date.Today, "MM/dd/yyyy") & "# ORDER BY [Invoice Number] DESC"

            Case 4 'By Invoice Number
                Dim ReturnStr
                ReturnStr = InputBox("Invoce Number", "Filter by number")
                ' Val keeps only the leading number: "12A" gives 12 and "" gives 0. An empty
                ' reply, which is also what Cancel returns, exits before the list is reloaded.
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Invoice Number]=" & Val(ReturnStr) & " ORDER BY [Invoice Number] DESC"
                If ReturnStr = vbNullString Then Exit Sub

            Case 5 'Paid and Closed
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Paid]=-1 AND [Posted]=-1 ORDER BY [Invoice Number] DESC"

            Case 6 'Not paid
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Paid]=0 ORDER BY [Invoice Number] DESC"

            Case 7 'Not printed
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Printed]=0 ORDER BY [Invoice Number] DESC"

            Case 8 'Not posted
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Posted]=0 ORDER BY [Invoice Number] DESC"

            Case 9 'By Customer Account Number
                Dim ReturnStr
                ' The account number is upper-cased before matching.
                ReturnStr = UCase(InputBox("Customer Account Number", "Filter by date"))
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Account Number]='" & Replace(ReturnStr, "'", "''") & "' ORDER BY [Invoice Number] DESC"
                If ReturnStr = vbNullString Then Exit Sub

            Case 10 'Paid, not posted
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Paid]=-1 AND [Posted]=0 ORDER BY [Invoice Number] DESC"

            Case 11 'By Item Code
                Dim ReturnStrB
                ReturnStrB = UCase(InputBox("Item Code", "Filter by Item Code"))
                ' Joins invoices to their part lines on DocumentId. DISTINCT collapses an invoice
                ' that has several matching lines into one row, and Id and Sell are qualified by
                ' table and aliased so the result columns keep the same names as in the other
                ' filters.
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [tbInvoice.Id] AS [Id], [Invoice Number], [Company Name], [Document Date], [tbInvoice.Sell] AS [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice], [tbInvoicePart] WHERE [Stock Code]='" & Replace(ReturnStrB, "'", "''") & "' AND [tbInvoice.Id]=[DocumentId] ORDER BY [Invoice Number] DESC"
                If ReturnStrB = vbNullString Then Exit Sub

            Case 12 'Search for serial numbers
                Dim ReturnStrC
                ReturnStrC = InputBox("Serial Number", "Search for serial number")
                ' The % wildcards match the serial anywhere inside the stored Serial Numbers text,
                ' for example a value stored in brackets on its own line.
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Serial Numbers] LIKE'%" & Replace(ReturnStrC, "'", "''") & "%' ORDER BY [Invoice Number] DESC"
                If ReturnStrC = vbNullString Then Exit Sub

            Case 13 'By Dates
                ' Backslashes are turned into slashes before the text is converted to Date. Input
                ' that cannot be converted raises an error, which is skipped, so the variable
                ' keeps its default Date; that equals Nothing, and the filter then exits.
                Dim StartDate, FinishDate As Date

                StartDate = Replace(InputBox("Start Date", "Filter by date"), "\", "/")
                FinishDate = Replace(InputBox("Stop Date", "Filter by date"), "\", "/")
                If StartDate = Nothing Then Exit Sub
                If FinishDate = Nothing Then Exit Sub
                ' BETWEEN includes both the start date and the stop date.
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Document Date] BETWEEN #" & Format(StartDate, "MM/dd/yyyy") & "# AND #" & Format(FinishDate, "MM/dd/yyyy") & "# ORDER BY [Invoice Number] DESC"

            Case 14 'On Date
                Dim DateSearch As Date

                DateSearch = Replace(InputBox("First Date", "Filter by date"), "\", "/")
                If DateSearch = Nothing Then Exit Sub
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Document Date]=#" & Format(DateSearch, "MM/dd/yyyy") & "# ORDER BY [Invoice Number] DESC"

        End Select

        Load_InvoiceList()
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the standard filters: it clears the other combo's caption,
    ''' writes FilterInvoicesBy and reloads the list.
    ''' </summary>
    Private Sub CmbBoxSpeFilters_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxSpeFilters.SelectedIndexChanged
        On Error Resume Next

        CmbBoxStdFilters.Text = "Select a standard filter"

        Select Case CmbBoxSpeFilters.SelectedIndex
            Case 0 'Due to be returned today
                ' Selects hire invoices that are still out (Hired Out true, Returned false) whose
                ' return date is exactly today.
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Eq Return Date]=#" & Format(Date.Today, "MM/dd/yyyy") & "# AND [Returned]=0 AND [Hired Out]=-1 ORDER BY [Invoice Number] DESC"

            Case 1 'Overdue for return
                ' The literal is written on the left, so the condition means the return date is
                ' strictly before today.
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE #" & Format(Date.Today, "MM/dd/yyyy") & "#>[Eq Return Date] AND [Returned]=0 AND [Hired Out]=-1 ORDER BY [Invoice Number] DESC"

            Case 2 'One year old
                ' This compares for equality, so only invoices dated on exactly that one day
                ' match, not everything older.
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Document Date]=#" & Format(Date.Today.AddMonths(-11), "MM/dd/yyyy") & "# ORDER BY [Invoice Number] DESC"

            Case 3 'Two years old
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Document Date]=#" & Format(Date.Today.AddMonths(-12), "MM/dd/yyyy") & "# ORDER BY [Invoice Number] DESC"

            Case 4 'One week and not paid
                ' The condition is strictly older than the cutoff and unpaid, so these filters
                ' overlap: an unpaid invoice that is 40 days old also appears under the one, two
                ' and three week filters and the 30-day filter.
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Document Date]<#" & Format(Date.Today.AddDays(-7), "MM/dd/yyyy") & "# AND [Paid]=0 ORDER BY [Invoice Number] DESC"

            Case 5 'Two weeks and not paid
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Document Date]<#" & Format(Date.Today.AddDays(-14), "MM/dd/yyyy") & "# AND [Paid]=0 ORDER BY [Invoice Number] DESC"

            Case 6 'Three weeks and not paid
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Document Date]<#" & Format(Date.Today.AddDays(-21), "MM/dd/yyyy") & "# AND [Paid]=0 ORDER BY [Invoice Number] DESC"

            Case 7 'A month and not paid
                ' A month is counted as 30 days here; two and three months below are counted as 60
                ' and 90 days.
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Document Date]<#" & Format(Date.Today.AddDays(-30), "MM/dd/yyyy") & "# AND [Paid]=0 ORDER BY [Invoice Number] DESC"

            Case 8 'Two months and not paid
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Document Date]<#" & Format(Date.Today.AddDays(-60), "MM/dd/yyyy") & "# AND [Paid]=0 ORDER BY [Invoice Number] DESC"

            Case 9 'Three months and not paid
                FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] WHERE [Document Date]<#" & Format(Date.Today.AddDays(-90), "MM/dd/yyyy") & "# AND [Paid]=0 ORDER BY [Invoice Number] DESC"

        End Select

        Load_InvoiceList()
    End Sub

    Private Sub BtnClearSerials_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearSerials.Click
        TxtSerials.Text = vbNullString
    End Sub

    ''' <summary>
    ''' Pressing Enter appends the current entry in brackets on its own line. The entry box is not
    ''' cleared, so pressing Enter twice adds the same serial twice.
    ''' </summary>
    Private Sub TxtEnterSerialNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtEnterSerialNo.KeyUp
        If e.KeyCode = Keys.Enter Then
            TxtSerials.Text += "[" & TxtEnterSerialNo.Text & "]" & vbNewLine
        End If
    End Sub

    ''' <summary>
    ''' Clicking the entry box empties it, ready for the next serial.
    ''' </summary>
    Private Sub TxtEnterSerialNo_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TxtEnterSerialNo.MouseClick
        TxtEnterSerialNo.Text = vbNullString
    End Sub

    Private Sub BtnEntSerialNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEntSerialNo.Click
        TxtSerials.Text += "[" & TxtEnterSerialNo.Text & "]" & vbNewLine
    End Sub

    ''' <summary>
    ''' Builds a sequence of serials from three prompts. Input that is not numeric, or a cancelled
    ''' prompt, makes CInt fail; the error is skipped and the value stays 0. A start or stop of 0
    ''' ends the handler, and a step of 0 becomes 1. For example, 100, 104 and 2 append [100], [102]
    ''' and [104].
    ''' </summary>
    Private Sub TxtSerialRange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSerialRange.Click
        On Error Resume Next

        Dim StartSerialNo As Integer = CInt(InputBox("Enter First Serial Number", "First number in range"))
        Dim StopSerialNo As Integer = CInt(InputBox("Enter Last Serial Number", "Last number in range"))
        Dim StepSerialNo As Integer = CInt(InputBox("Enter Step Number", "Step number in range"))
        ' Declared without a type, so Count is an Object. The loop still counts numerically, and a
        ' negative step counts downward, for example 10 to 1 step -3 gives 10, 7, 4 and 1.
        Dim Count

        On Error GoTo 0

        If StartSerialNo = Nothing Then Exit Sub
        If StopSerialNo = Nothing Then Exit Sub
        If StepSerialNo = Nothing Then StepSerialNo = 1

        For Count = StartSerialNo To StopSerialNo Step StepSerialNo
            ' Each value is preceded by a line break, while the single-entry handlers end each
            ' value with one.
            TxtSerials.Text &= vbNewLine & "[" & Count & "]"
            If Count > StopSerialNo Then Exit Sub
        Next
        ' Runs only once the whole range has been appended.
        ChangeToEdit()
    End Sub
End Class

Imports System.Data.OleDb
Imports System.Text

Partial Public Class FrmBookKeeping
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the nine columns of DtgExtraExpenses in one pass. The two combo columns list fixed
    ''' in-memory values first and then the rows read from tbPaymentMethod and tbBKCategories. Con
    ''' is used as it stands here, not recreated, so it must already hold a connection string before
    ''' this runs.
    ''' </summary>
    Sub AddExtraExpenditureColumns()

        ' DataGridView control declaration.
        Dim DescriptionColumn As New DataGridViewTextBoxColumn
        With DescriptionColumn
            .Name = "Description"
            .HeaderText = "Expenses description"
            ' Typing in a description cell stops at 40 characters.
            .MaxInputLength = 40
            .Width = 140
        End With
        Dim MethodColIndex As Integer

        Dim returnString As String
        Dim J As Integer

        Dim RefColumn As New DataGridViewTextBoxColumn
        With RefColumn
            .Name = "Reference"
            .HeaderText = "Reference"
            .Width = 70
        End With

        Dim TaxRateColumn As New DataGridViewComboBoxColumn
        With TaxRateColumn
            .Name = "TAXRate"
            .HeaderText = TaxBand1Name & " Rate"
            .Width = 77
            ' The rate choices are built from the tax settings, so with TaxBand1 = 20 and TaxBand2
            ' = 5 the list reads "20%", "5%", "Ex", "Z".
            .Items.Add(TaxBand1 & "%")
            .Items.Add(TaxBand2 & "%")
            .Items.Add("Ex")
            .Items.Add("Z")
        End With

        Dim TotalColumn As New DataGridViewTextBoxColumn
        With TotalColumn
            .Name = "Total"
            .HeaderText = "Total"
            .Width = 68
        End With

        Dim TaxColumn As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        With TaxColumn
            ' The tax column is named after the tax band rather than a fixed string, so code
            ' reading its cells must look it up by TaxBand1Name, as the deposit handlers below do
            ' for their grids.
            .Name = TaxBand1Name
            ' Tax and NET are read-only, so the user cannot type into them.
            .ReadOnly = True
            .Width = 68
        End With

        Dim NetColumn As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        With NetColumn
            .Name = "NET"
            .HeaderText = "NET"
            .ReadOnly = True
            .Width = 68
        End With

        Dim PayMethodColumn As DataGridViewComboBoxColumn = New DataGridViewComboBoxColumn
        With PayMethodColumn
            .Name = "PaymentMethod"
            .HeaderText = "Payment method"
            .Width = 120
        End With

        MethodColIndex = -1
        returnString = Nothing
        For Each returnString In PaymentTypes
            ' For the "United States ($)" country setting, every "Cheque" in a fixed payment type
            ' is shown as "Check". Replace here is case-sensitive, so other spellings stay as they
            ' are.
            If Country = "United States ($)" Then
                PayMethodColumn.Items.Add(Replace(returnString, "Cheque", "Check"))
            Else
                PayMethodColumn.Items.Add(returnString)
            End If
        Next

        returnString = Nothing
        ' Methods from the database are added after the fixed PaymentTypes, in ascending order.
        sql = "SELECT [Method] FROM [tbPaymentMethod] ORDER BY [Method] Asc"
        Cmd = New OleDbCommand(sql, Con)
        Try
            Con.Open()
            ' With CloseConnection, closing Reader also closes Con. Reader is a form-level field
            ' that other methods reuse.
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            While Reader.Read()
                ' The inner loop keeps the last field of the row. Only [Method] is selected, so
                ' that is the method name.
                For J = 0 To Reader.FieldCount - 1
                    returnString = Reader.Item(J)
                Next
                PayMethodColumn.Items.Add(returnString)
                MethodColIndex = MethodColIndex + 1
            End While
        Catch ex As Exception
            ' If the load fails, the column keeps the fixed types plus any rows read before the
            ' error.
            MsgBox("Load payment methods failed: " & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' Closing in Finally shuts the connection whether or not the reader ran, so the next
            ' query can open Con again.
            Con.Close()
        End Try

        ' DataGridView control declaration.
        Dim CategoryColumn As New DataGridViewComboBoxColumn
        With CategoryColumn
            .Name = "Category"
            .HeaderText = "Payment category"
            .Width = 120
        End With

        Dim ExpensesItem As String
        ' Fixed categories come first. Database categories are appended after them in ascending
        ' order.
        For Each ExpensesItem In ExpencesCategories
            CategoryColumn.Items.Add(ExpensesItem)
        Next

        ExpensesItem = Nothing
        MethodColIndex = -1
        J = 0
        sql = "SELECT [Expenditure] FROM [tbBKCategories] ORDER BY [Expenditure] Asc"
        Cmd = New OleDbCommand(sql, Con)
        Try
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            While Reader.Read()
                ' Income category rows leave [Expenditure] Null; those rows are skipped.
                ExpensesItem = Nothing
                For J = 0 To Reader.FieldCount - 1
                    If Not IsDBNull(Reader.Item(J)) Then ExpensesItem = Reader.Item(J)
                Next
                If ExpensesItem IsNot Nothing Then
                    CategoryColumn.Items.Add(ExpensesItem)
                    MethodColIndex = MethodColIndex + 1
                End If
            End While
        Catch ex As Exception
            MsgBox("Load payment categories failed: " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Con.Close()
        End Try

        Dim DeleteButtonColumn As DataGridViewButtonColumn = New DataGridViewButtonColumn
        With DeleteButtonColumn
            .Name = "DelRow"
            .HeaderText = ""
            .Text = "Delete Row"
            .UseColumnTextForButtonValue = True
            .Width = 68
        End With

        ' The add order sets the column indexes: Description 0, Reference 1, TAXRate 2, Total 3,
        ' tax 4, NET 5, PaymentMethod 6, Category 7, DelRow 8. Total is the only column given its
        ' own background colour.
        With DtgExtraExpenses
            .Columns.Add(DescriptionColumn)
            .Columns.Add(RefColumn)
            .Columns.Add(TaxRateColumn)
            .Columns.Add(TotalColumn)
            .Columns.Add(TaxColumn)
            .Columns.Add(NetColumn)
            .Columns.Add(PayMethodColumn)
            .Columns.Add(CategoryColumn)
            .Columns.Add(DeleteButtonColumn)
            .Columns.Item("Total").DefaultCellStyle.BackColor = Color.LightCyan
        End With
    End Sub

    'Filter by recent business finance
    Sub Load_RecentInvoicePayments()
        ' A fresh connection replaces Con on each call. The query in FilterIncome must return
        ' every column read below, and each record becomes one grid row.
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Cmd = New OleDbCommand(FilterIncome, Con)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Reader.Read()
            Dim PaymentID = Reader.Item("tbPayments.Id").ToString
            Dim VarPayMethod = Reader.Item("Method").ToString
            Dim VarPayDate = Reader.Item("Paydate")
            ' "{0:c}" formats the amount as currency in the current culture.
            Dim VarPayAmount = String.Format("{0:c}", Reader.Item("Amount")).ToString
            Dim InvNum = Reader.Item("InvoiceNumber").ToString
            Dim CompName = Reader.Item("Company Name").ToString
            Dim Row As String()
            Dim VarSell = String.Format("{0:c}", (Reader.Item("Sell"))).ToString
            Dim VarIncSell = String.Format("{0:c}", (Reader.Item("Inc Sell"))).ToString
            ' Tax is the difference of the two currency strings, which VB converts back to numbers
            ' with the current culture. For example, Inc Sell 120 and Sell 100 give 20, shown as
            ' currency.
            Dim VarTax = String.Format("{0:c}", VarIncSell - VarSell)
            ' The array order must match the column order of DtgSalesIncome, because Rows.Add
            ' fills cells by position.
            Row = New String() {PaymentID, InvNum, CompName, VarIncSell, VarTax, VarSell,
                                VarPayMethod, VarPayDate, VarPayAmount, Nothing, False}
            With DtgSalesIncome.Rows
                .Add(Row)
            End With
        End While
        Con.Close()
    End Sub

    'Filter by recent business finance
    Sub Load_RecentPOPayments()
        ' Mirrors Load_RecentInvoicePayments for supplier payments. FilterExpenditure is also read
        ' by the extra-expenses print handler, so when this runs it must hold a query that returns
        ' PONumber, Cost and Inc Cost.
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Cmd = New OleDbCommand(FilterExpenditure, Con)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Reader.Read()
            Dim PaymentID = Reader.Item("tbPayments.Id").ToString
            Dim VarPayMethod = Reader.Item("Method").ToString
            Dim VarPayDate = Reader.Item("Paydate")
            Dim VarPayAmount = String.Format("{0:c}", Reader.Item("Amount")).ToString
            Dim VarPOnum = Reader.Item("PONumber").ToString
            Dim CompName = Reader.Item("Company Name").ToString
            Dim VarCost = String.Format("{0:c}", (Reader.Item("Cost"))).ToString
            Dim VarIncCost = String.Format("{0:c}", (Reader.Item("Inc Cost"))).ToString
            Dim Row As String()
            ' Tax here is Inc Cost minus Cost, worked out from the currency strings in the same
            ' way as for sales.
            Dim VarTax = String.Format("{0:c}", VarIncCost - VarCost)
            Row = New String() {PaymentID, VarPOnum, CompName, VarIncCost, VarTax, VarCost,
                                VarPayMethod, VarPayDate, VarPayAmount, Nothing, False}
            With DtgPOExpenses.Rows
                .Add(Row)
            End With
        End While
        Con.Close()
    End Sub

    ''' <summary>
    ''' Deposits the ticked sales payments in order. It updates the account balance, marks each
    ''' ticked payment as deposited and copies it to tbSalesIncome, adds one statement line, then
    ''' reloads the grid with the payments still undeposited.
    ''' </summary>
    Private Sub BtnDepSalesPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDepSalesPayments.Click
        Dim X As Integer
        Dim strSQL As New StringBuilder
        Dim argList As New System.Collections.ArrayList
        ' MaxRows is the last row index, and the loops below run from 0 to MaxRows inclusive.
        Dim MaxRows As Integer = DtgSalesIncome.RowCount - 1 'get row count
        X = 0 'set row index to 0

        Dim CountBanked As Integer = 0

        'Check payment to deposit>0
        If TxtSalesIncomeToDeposit.Text = String.Format("{0:c}", 0.00) Then
            ' Only an exact match with zero formatted in the current culture stops the deposit
            ' here.
            Exit Sub
        End If

        'Check account name is selected
        If CmbBoxSalesInAccName.Text = "Select an account" Then
            ' "Select an account" is the combo's placeholder text, so any other text counts as a
            ' chosen account.
            MsgBox("Please select an account to deposit payment", MsgBoxStyle.Information)
            Exit Sub
        End If

        'Capture bank payments to deposit
        Dim VarBankBalance As Double = CDbl(TxtSalesInBalance.Text)
        ' CDbl reads the currency-formatted text back as a number in the current culture.
        Dim VarPayment As Double = CDbl(TxtSalesIncomeToDeposit.Text)
        'Add payment to bank balance
        TxtSalesInBalance.Text = String.Format("{0:c}", VarBankBalance + VarPayment)

        'Retrieve the row to deposit
        For X = X To MaxRows 'do through until end of rows
            ' Ticked rows are counted first so the progress bar's Maximum equals the number of
            ' increments made later. For example, 3 ticked rows give a Maximum of 3.
            If DtgSalesIncome.Item("Deposited", X).Value = True Then
                CountBanked = CountBanked + 1
            End If
        Next

        FrmMain.PBarMain.Maximum = CountBanked
        FrmMain.PBarMain.Visible = True

        'Update progress bar position
        X = 0

        'Update Bank details
        sql = "UPDATE [tbAccountNumbers] " &
              "SET [Balance]='" & TxtSalesInBalance.Text & "', " &
              "[Date]='" & DTPSalesInPayIn.Text & "' " &
              "WHERE [Id]=" & AccNoId & ""
        ' Con is opened once, outside the Try, and stays open for every command until the close
        ' after the statement insert.
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Cmd = New OleDbCommand(sql, Con)
        Con.Open()
        Try
            ' Balance is stored as the currency text shown on screen, and Date as the date
            ' picker's text, for the account given by AccNoId.
            Cmd.ExecuteNonQuery()
        Catch
            ' A failed balance update stops the deposit before any row is written.
            MsgBox("Update balance failed", MsgBoxStyle.Critical)
            ' The connection is closed here because the early exit skips the normal close further
            ' down.
            Con.Close()
            ' The displayed balance goes back to its value before the deposit, so the form matches
            ' the unchanged database.
            TxtSalesInBalance.Text = String.Format("{0:c}", VarBankBalance)
            FrmMain.PBarMain.Visible = False
            Exit Sub
        Finally

        End Try

        ' X was reset to 0 above, so this second pass starts again at the first row.
        For X = X To MaxRows 'do through until end of rows
            'Get data row and update bank
            strSQL = New StringBuilder
            argList = New System.Collections.ArrayList

            ' The pass stops at the first row without an invoice number. Rows after it are not
            ' deposited, even when ticked.
            If DtgSalesIncome.Item("InvNo", X).Value = Nothing Then
                Exit For
            End If

            If DtgSalesIncome.Item("Deposited", X).Value = True Then
                'Update payment withdrawl value
                strSQL.Append("UPDATE [tbPayments] SET [Deposited Withdrawn]='{0}', [Deposited Withdrawn Date]='{1}', [AccNoId]='{2}'")
                ' "-1" is Jet's True for a Yes/No field. The reload query below selects [Deposited
                ' Withdrawn]=0, so rows marked here no longer appear.
                argList.Add("-1")
                argList.Add(DTPSalesInPayIn.Text)
                argList.Add(AccNoId)
                strSQL.Append(" WHERE [Id]=" & DtgSalesIncome.Item("PaymentId", X).Value & "")
                ' String.Format puts each argList value into its numbered placeholder.
                sql = String.Format(strSQL.ToString, argList.ToArray)
                Cmd = New OleDbCommand(sql, Con)
                Try
                    ' A failure only shows a message. The loop goes on, and the balance update
                    ' already made stays in place.
                    Cmd.ExecuteNonQuery()
                Catch
                    MsgBox("Update payment info failed", MsgBoxStyle.Critical)
                Finally

                End Try

                'Save transaction in Income table
                strSQL = New StringBuilder
                argList = New System.Collections.ArrayList
                strSQL.Append("INSERT INTO [tbSalesIncome] ([AccNoId], [Invoice Number], [Company Name], [Inc Sell], " &
                                "[Tax], [Sell], [Method], [Received], [Received On Date], [Paid In Date])")
                strSQL.Append(" VALUES ('{0}','{1}','{2}','{3}','{4}','{5}','{6}','{7}','{8}','{9}')")
                argList.Add(AccNoId)
                ' The grid values are copied as they are shown, including the currency-formatted
                ' amounts.
                argList.Add(DtgSalesIncome.Item("InvNo", X).Value)
                argList.Add(DtgSalesIncome.Item("CompCust", X).Value)
                argList.Add(DtgSalesIncome.Item("Total", X).Value)
                argList.Add(DtgSalesIncome.Item(TaxBand1Name, X).Value)
                argList.Add(DtgSalesIncome.Item("NET", X).Value)
                argList.Add(DtgSalesIncome.Item("PaymentMethod", X).Value)
                argList.Add(DtgSalesIncome.Item("Received", X).Value)
                argList.Add(DtgSalesIncome.Item("DatePaid", X).Value)
                argList.Add(DTPSalesInPayIn.Text)
                For I As Integer = 0 To argList.Count - 1
                    ' Convert.ToString turns an empty cell into "", and each quote is doubled so
                    ' the value stays inside its quoted literal. For example, "O'Neil" becomes
                    ' "O''Neil".
                    argList(I) = Replace(Convert.ToString(argList(I)), "'", "''")
                Next
                sql = String.Format(strSQL.ToString, argList.ToArray)
                Cmd = New OleDbCommand(sql, Con)
                Try
                    Cmd.ExecuteNonQuery()
                Catch
                    MsgBox("Insert payment details failed", MsgBoxStyle.Critical)
                Finally

                End Try

                ' The bar moves one step per ticked row, matching the CountBanked Maximum.
                FrmMain.PBarMain.Value += 1
            End If
        Next

        'Save transfer in statement table
        strSQL = New StringBuilder
        argList = New System.Collections.ArrayList
        strSQL.Append("INSERT INTO [tbAccountStatements] ([AccNoId], [Date], [Details], [Deposit], [Balance])")
        strSQL.Append(" VALUES ('{0}','{1}','{2}','{3}','{4}')")
        argList.Add(AccNoId)
        argList.Add(DTPSalesInPayIn.Text)
        ' Details must stay exactly "Sales Income". The statement grid's MouseUp handler matches
        ' this text to load this deposit's rows from tbSalesIncome by account and paid-in date.
        argList.Add(Replace("Sales Income", "'", "`"))
        ' Deposit records the total that was banked, and Balance records the new balance written
        ' to tbAccountNumbers above.
        argList.Add(TxtSalesIncomeToDeposit.Text)
        argList.Add(TxtSalesInBalance.Text)
        sql = String.Format(strSQL.ToString, argList.ToArray)
        Cmd = New OleDbCommand(sql, Con)
        Try
            Cmd.ExecuteNonQuery()
        Catch
            MsgBox("Insert statement details failed", MsgBoxStyle.Critical)
        Finally

        End Try

        Con.Close()

        DtgSalesIncome.Rows.Clear()
        ' FilterIncome is reset to the query for customer payments not yet deposited, so the
        ' reloaded grid shows only what is left to bank.
        FilterIncome = "SELECT [tbPayments.Id], [Method], [Paydate], [Amount], [InvoiceNumber], [Company Name], [Sell], [Inc Sell] " &
                    "FROM [tbPayments], [tbInvoice] " &
                    "WHERE [tbPayments.Contact Type]='CUSTOMER' AND [tbPayments.InvoiceId]=[tbInvoice.Id] AND [Deposited Withdrawn]=0 " &
                    "ORDER BY [InvoiceNumber] DESC"
        ' The amount goes back to zero in currency format, which is the value the guard at the top
        ' treats as nothing to deposit.
        TxtSalesIncomeToDeposit.Text = String.Format("{0:c}", 0.00)
        Load_RecentInvoicePayments()

        ' The progress bar is on the main form, so it is hidden and reset here for the next
        ' operation.
        FrmMain.PBarMain.Visible = False
        FrmMain.PBarMain.Value = 0
    End Sub

    ''' <summary>
    ''' Unlike sales deposits, no tick is checked here: every row up to the first blank description
    ''' is deposited into tbExtraIncome, followed by one statement line.
    ''' </summary>
    Private Sub BtnDepositExtraPayments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDepositExtraPayments.Click
        Dim X As Integer
        Dim strSQL As New StringBuilder
        Dim argList As New System.Collections.ArrayList
        Dim MaxRows As Integer = DtgExtraIncome.RowCount - 1
        X = 0

        'Check payment to deposit>0
        If TxtExtraIncomeToDeposit.Text = String.Format("{0:c}", 0.00) Then
            Exit Sub
        End If

        'Check account name is selected
        If CmbBoxExtraInAccName.Text = "Select an account" Then
            MsgBox("Please select an account to deposit payment", MsgBoxStyle.Information)
            Exit Sub
        End If

        'Capture bank payments to deposit
        Dim VarBankBalance As Double = CDbl(TxtExtraInBalance.Text)
        Dim VarPayment As Double = CDbl(TxtExtraIncomeToDeposit.Text)
        'Add payment to bank balance
        TxtExtraInBalance.Text = String.Format("{0:c}", VarBankBalance + VarPayment)

        ' The Maximum is the last row index, while one step is added per row written before the
        ' first blank description.
        FrmMain.PBarMain.Maximum = DtgExtraIncome.RowCount - 1
        FrmMain.PBarMain.Visible = True

        'Update progress bar position
        X = 0

        'Update Bank details
        sql = "UPDATE [tbAccountNumbers] " &
              "SET [Balance]='" & TxtExtraInBalance.Text & "', " &
              "[Date]='" & DTPExtraInPayIn.Text & "' " &
              "WHERE [Id]=" & AccNoId & ""

        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Cmd = New OleDbCommand(sql, Con)
        Con.Open()
        Try
            Cmd.ExecuteNonQuery()
        Catch
            ' A failed balance update stops the deposit before any row is written.
            MsgBox("Update balance failed", MsgBoxStyle.Critical)
            Con.Close()
            TxtExtraInBalance.Text = String.Format("{0:c}", VarBankBalance)
            FrmMain.PBarMain.Visible = False
            Exit Sub
        Finally

        End Try

        For X = X To MaxRows 'do through until end of rows
            'Get data row and update bank
            strSQL = New StringBuilder
            argList = New System.Collections.ArrayList

            ' A blank description ends the rows to deposit.
            If DtgExtraIncome.Item("Description", X).Value = Nothing Then
                Exit For
            End If

            'Save transaction in Income table
            strSQL = New StringBuilder
            argList = New System.Collections.ArrayList
            strSQL.Append("INSERT INTO [tbExtraIncome] ([AccNoId], [Income Description], [Reference], [Tax Rate], [Inc Sell], " &
                          "[Tax], [Sell], [Method], [Category], [Paid In Date])")

            strSQL.Append(" VALUES ('{0}','{1}','{2}','{3}','{4}','{5}','{6}','{7}','{8}','{9}')")
            argList.Add(AccNoId)
            ' Quotes in the description and reference become backticks. The later quote-doubling
            ' pass then finds none in these two values.
            argList.Add(Replace(DtgExtraIncome.Item("Description", X).Value, "'", "`"))
            argList.Add(Replace(DtgExtraIncome.Item("Reference", X).Value, "'", "`"))

            'Check tax rate type. If nothing then tax =0.00
            If DtgExtraIncome.Item("TAXRate", X).Value = Nothing Then
                ' The "Z" is written back into the grid cell itself, so the saved row and the
                ' visible cell agree.
                DtgExtraIncome.Item("TAXRate", X).Value = "Z"
            End If

            ' The tax value is read from the grid column named by TaxBand1Name, so that column
            ' must exist in DtgExtraIncome.
            argList.Add(DtgExtraIncome.Item("TAXRate", X).Value)
            argList.Add(DtgExtraIncome.Item("Total", X).Value)
            argList.Add(DtgExtraIncome.Item(TaxBand1Name, X).Value)
            argList.Add(DtgExtraIncome.Item("NET", X).Value)
            argList.Add(DtgExtraIncome.Item("PaymentMethod", X).Value)
            argList.Add(DtgExtraIncome.Item("Category", X).Value)
            argList.Add(DTPExtraInPayIn.Text)
            For I As Integer = 0 To argList.Count - 1
                ' As in the sales handler, each value is made a string and its quotes are doubled
                ' before it goes into the literal.
                argList(I) = Replace(Convert.ToString(argList(I)), "'", "''")
            Next
            sql = String.Format(strSQL.ToString, argList.ToArray)
            Cmd = New OleDbCommand(sql, Con)
            Try
                Cmd.ExecuteNonQuery()
            Catch
                MsgBox("Insert payment details failed", MsgBoxStyle.Critical)
            Finally

            End Try

            ' This adds one step for each row written, even when its insert failed.
            FrmMain.PBarMain.Value += 1
        Next

        'Save transfer in statement table
        strSQL = New StringBuilder
        argList = New System.Collections.ArrayList
        strSQL.Append("INSERT INTO [tbAccountStatements] ([AccNoId], [Date], [Details], [Deposit], [Balance])")
        strSQL.Append(" VALUES ('{0}','{1}','{2}','{3}','{4}')")
        argList.Add(AccNoId)
        argList.Add(DTPExtraInPayIn.Text)
        ' "Extra Income" must match the text the statement grid's MouseUp handler checks before it
        ' reads tbExtraIncome.
        argList.Add(Replace("Extra Income", "'", "`"))
        argList.Add(TxtExtraIncomeToDeposit.Text)
        argList.Add(TxtExtraInBalance.Text)
        sql = String.Format(strSQL.ToString, argList.ToArray)
        Cmd = New OleDbCommand(sql, Con)
        Try
            Cmd.ExecuteNonQuery()
        Catch
            MsgBox("Insert statement details failed", MsgBoxStyle.Critical)
        Finally

        End Try

        Con.Close()

        ' The grid is cleared rather than reloaded, so the rows just deposited leave the screen.
        DtgExtraIncome.Rows.Clear()
        TxtExtraIncomeToDeposit.Text = String.Format("{0:c}", 0.00)

        FrmMain.PBarMain.Visible = False
        ' The progress bar is set back to zero so the next deposit starts from an empty bar.
        FrmMain.PBarMain.Value = 0
    End Sub

End Class

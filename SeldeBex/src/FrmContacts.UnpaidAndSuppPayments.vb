' Drives the customer and supplier payment panels of the contacts form. On the customer side it
' shows what is owed and paid on a chosen invoice, lists that invoice's payments, and ages unpaid
' invoices into 30, 60, 90 and 90-plus day totals. On the supplier side it lists purchase orders
' with their totals and amount due, and records a payment against each selected order. It marks an
' order paid once its payments reach its total, and clears that mark when a deletion leaves the
' payments short. All queries share the form-level Sql, Cmd, Con and Reader, and several methods
' build a new Con from Settings.Database before using it.
Imports System.Data.OleDb
Imports System.Text

Partial Public Class FrmContacts
    Inherits System.Windows.Forms.Form

    Private Sub DtgCustInvoices_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DtgCustInvoices.MouseUp
        ' Any runtime error skips to the next statement, so a failed query leaves InvTotal or
        ' AmountPaid as Nothing and the label is still built from whatever was read.
        On Error Resume Next
        Dim InvTotal As String = Nothing
        Dim AmountPaid As String = Nothing
        Dim LastRow As Integer
        Dim RowCount As Integer
        Dim AmountTotal As Double

        BtnRemoveCustPayment.Enabled = False 'Disable delete payment button
        BtnEnterCustPayment.Enabled = True 'Enable enter payment button
        TxtCustChequeNo.Enabled = True 'Enable cheque number textbox
        TxtCustAmountPaid.Enabled = True 'Enable amount paid textbox

        'Display chosen customer invoice Amount
        LblCustChosenInvTotal.Text = ("Invoice number " & DtgCustInvoices.Item("Inv No", DtgCustInvoices.CurrentRow.Index).Value & " is valued at ")
        'Select chosen customer invoice Total
        Sql = "SELECT [Inc Sell] FROM [tbInvoice] WHERE [Invoice Number]=?"
        ' This reuses Con as it was last set, without creating a new connection first.
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", DtgCustInvoices.Item("Inv No", DtgCustInvoices.CurrentRow.Index).Value)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            ' Formatting with "c" turns a null total into an empty string rather than raising an
            ' error.
            InvTotal = String.Format("{0:c}", Reader.Item("Inc Sell")).ToString
        End If
        LblCustChosenInvTotal.Text &= InvTotal & ". There is "
        'Select chosen customer invoice paid amount
        Sql = "SELECT SUM([Amount]) as [Total] FROM [tbPayments] WHERE [InvoiceID]=?"
        Cmd = New OleDbCommand(Sql, Con)
        ' Payments are linked by the invoice's hidden Id column, while the total above was looked
        ' up by its displayed invoice number.
        Cmd.Parameters.AddWithValue("?", DtgCustInvoices.Item("Id", DtgCustInvoices.CurrentRow.Index).Value)
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            AmountPaid = String.Format("{0:c}", Reader.Item("Total")).ToString
        End If
        ' SUM over no payments returns null, which formats to an empty string, and an empty string
        ' compares equal to Nothing in Visual Basic. The whole invoice total is then shown as left
        ' to pay.
        If AmountPaid = Nothing Then
            LblCustChosenInvTotal.Text &= String.Format("{0:c}", InvTotal).ToString
            LblCustChosenInvTotal.Text &= " left to pay on this invoice. " & String.Format("{0:c}", 0.0) & " has been paid."
        Else
            ' Both operands are currency strings that Visual Basic converts back to numbers for
            ' the subtraction, e.g. $120.00 minus $50.00 shows $70.00 left to pay.
            LblCustChosenInvTotal.Text &= String.Format("{0:c}", InvTotal - AmountPaid).ToString
            LblCustChosenInvTotal.Text &= " left to pay on this invoice. " & AmountPaid & " has been paid."
        End If
        Con.Close()
        ' The loop runs from row 0 up to Rows.Count - 2, so the final grid row is never summed.
        LastRow = (DtgCustInvoices.Rows.Count - 1)
        RowCount = 0
        AmountTotal = 0
        If ChkBoxCustPartPayment.Checked = False Then
            'Add total amount column
            Do Until RowCount = LastRow
                ' A row counts only when its Inv No cell is selected, e.g. selected rows with
                ' totals 100 and 250 put $350.00 in the amount box.
                If DtgCustInvoices.Item("Inv No", RowCount).Selected = True Then
                    AmountTotal += DtgCustInvoices.Item("Total", RowCount).Value
                End If
                RowCount += 1
            Loop
            TxtCustAmountPaid.Text = String.Format("{0:c}", AmountTotal)
        End If
        CustPayments() 'Display customer payments
    End Sub

    ''' <summary>
    ''' Binds DtgCustPayments to the payments of the invoice holding DtgCustInvoices' current cell,
    ''' so that grid must have a current cell. The Id column stays in the table but is hidden.
    ''' </summary>
    Public Sub CustPayments()
        Dim data As New DataSet
        Dim adp As OleDbDataAdapter

        DtgCustPayments.DataSource = Nothing
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        adp = New OleDbDataAdapter("SELECT [Id], [Method] as [Payment], [PayDate] as [Date], [Amount], [ChequeNumber] as [Chq] FROM [tbPayments] WHERE [InvoiceId]=?", Con)
        adp.SelectCommand.Parameters.AddWithValue("?", DtgCustInvoices.Item("Id", DtgCustInvoices.CurrentCell.RowIndex).Value)
        ' Fill opens and closes the new connection itself.
        adp.Fill(data)
        With DtgCustPayments
            .DataSource = data.Tables(0)
            .Columns("Id").Visible = False
            .Columns("Payment").Width = "75"
            .Columns("Date").Width = "66"
            .Columns("Amount").Width = "59"
            .Columns("Amount").DefaultCellStyle.Format = "c"
            .Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Chq").Width = "45"
        End With
    End Sub

    ''' <summary>
    ''' Choosing a payment is the only thing here that re-enables removal; clicking an invoice
    ''' disables it again.
    ''' </summary>
    Private Sub DtgCustPayments_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgCustPayments.CellClick
        BtnRemoveCustPayment.Enabled = True
    End Sub

    ''' <summary>
    ''' Part payment limits the grid to one invoice so that a typed amount applies to a single
    ''' invoice. Both branches clear the amount so that a total summed under the other mode is not
    ''' carried over.
    ''' </summary>
    Private Sub ChkBoxCustPartPayment_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxCustPartPayment.CheckedChanged
        If ChkBoxCustPartPayment.Checked = True Then
            DtgCustInvoices.MultiSelect = False 'Stop user selecting multiple invoices
            TxtCustAmountPaid.Text = Nothing 'Reset total amount textbox
        Else
            DtgCustInvoices.MultiSelect = True 'User can select multiple invoices
            TxtCustAmountPaid.Text = Nothing 'Reset total amount textbox
        End If
    End Sub

    ''' <summary>
    ''' Loads the unpaid ([Paid]=0) invoices for the account number in TxtCustAccNo. It then sums
    ''' them into four age bands, using one open connection that each reader carries forward.
    ''' </summary>
    Public Sub CustUnpaidInfo()
        Dim data As New DataSet
        Dim adp As OleDbDataAdapter

        'Display customer unpaid invoices by age
        DtgCustAgedInvoices.DataSource = Nothing
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        adp = New OleDbDataAdapter("SELECT [Id], [Invoice Number] as [Inv No], [Document Date] as [Date], [Inc Sell] as [Total] FROM [tbInvoice] WHERE [Account Number]=? AND [Paid]=0", Con)
        adp.SelectCommand.Parameters.AddWithValue("?", TxtCustAccNo.Text)
        adp.Fill(data)
        With DtgCustAgedInvoices
            .DataSource = data.Tables(0)
            .Columns("Id").Visible = False
            .Columns("Inv No").Width = "68"
            .Columns("Date").Width = "66"
            .Columns("Total").Width = "59"
            .Columns("Total").DefaultCellStyle.Format = "c"
            .Columns("Total").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        'Select total for 30 days
        Sql = ("SELECT SUM([Inc Sell]) as Total FROM [tbInvoice] WHERE [Account Number]=? AND [Document date] BETWEEN #" & Format(Date.Today.AddDays(-30), "MM/dd/yyyy") & "# AND #" & Format(Date.Today, "MM/dd/yyyy") & "# AND [Paid]=0")
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", TxtCustAccNo.Text)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            TxtCust30Days.Text = String.Format("{0:c}", Reader.Item("Total")).ToString
            ' A band with no invoices sums to null and formats to an empty string, so it is shown
            ' as zero currency instead.
            If TxtCust30Days.Text = Nothing Then
                TxtCust30Days.Text = String.Format("{0:c}", 0)
            End If
        End If

        'Select total for 31 - 60 days
        Sql = ("SELECT SUM([Inc Sell]) as Total FROM [tbInvoice] WHERE [Account Number]=? AND [Document date] BETWEEN #" & Format(Date.Today.AddDays(-60), "MM/dd/yyyy") & "# AND #" & Format(Date.Today.AddDays(-31), "MM/dd/yyyy") & "# AND [Paid]=0")
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", TxtCustAccNo.Text)
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            TxtCust60Days.Text = String.Format("{0:c}", Reader.Item("Total")).ToString
            If TxtCust60Days.Text = Nothing Then
                TxtCust60Days.Text = String.Format("{0:c}", 0)
            End If
        End If

        'Select total for 61 - 90 days
        Sql = ("SELECT SUM([Inc Sell]) as Total FROM [tbInvoice] WHERE [Account Number]=? AND [Document date] BETWEEN #" & Format(Date.Today.AddDays(-90), "MM/dd/yyyy") & "# AND #" & Format(Date.Today.AddDays(-61), "MM/dd/yyyy") & "# AND [Paid]=0")
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", TxtCustAccNo.Text)
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            TxtCust90Days.Text = String.Format("{0:c}", Reader.Item("Total")).ToString
            If TxtCust90Days.Text = Nothing Then
                TxtCust90Days.Text = String.Format("{0:c}", 0)
            End If
        End If

        'Select amount for 91 Plus days
        Sql = ("SELECT SUM([Inc Sell]) as Total FROM [tbInvoice] WHERE [Account Number]=? AND [Document date]<=#" & Format(Date.Today.AddDays(-91), "MM/dd/yyyy") & "# AND [Paid]=0")
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", TxtCustAccNo.Text)
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            TxtCust90PlusDays.Text = String.Format("{0:c}", Reader.Item("Total")).ToString
            If TxtCust90PlusDays.Text = Nothing Then
                TxtCust90PlusDays.Text = String.Format("{0:c}", 0)
            End If
        End If
        Con.Close()
        ' The unpaid total is copied from LblCustInvDue as it stands at the time of the call, so
        ' that label must already be filled.
        LblCustUnpainInvsTotal.Text = LblCustInvDue.Text 'Customer total amount still unpaid
    End Sub

    ''' <summary>
    ''' Lists every purchase order for the contact in ConIdNo, including the Paid column that the
    ''' payment removal code reads. It then shows the total ordered, the total paid and the
    ''' difference as the amount due.
    ''' </summary>
    Public Sub SuppAccountsInfo()
        Dim data As New DataSet
        Dim adp As OleDbDataAdapter
        'Display supplier payments to make
        DtgSuppPO.DataSource = Nothing
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' ConIdNo is concatenated into the statement text rather than passed as a parameter.
        adp = New OleDbDataAdapter("SELECT [Id], [PO Number] as [PO No], [Document Date] as [Date], [Inc Cost] as Total, [Paid] FROM [tbPO] WHERE [ContactId]=" & ConIdNo & "", Con)
        adp.Fill(data)
        With DtgSuppPO
            .DataSource = data.Tables(0)
            .Columns("Id").Visible = False
            .Columns("PO No").Width = "68"
            .Columns("PO No").DefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
            .Columns("Date").Width = "66"
            .Columns("Total").Width = "59"
            .Columns("Total").DefaultCellStyle.Format = "c"
            .Columns("Total").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Paid").Width = "34"
        End With

        'Purchase order total
        Sql = ("SELECT SUM([Inc Cost]) as Total FROM [tbPO] WHERE [ContactId]=" & ConIdNo & "")
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            LblSuppPOTotal.Text = String.Format("{0:c}", Reader.Item("Total")).ToString
        End If
        'Purchase order payments total
        Sql = ("SELECT SUM([Amount]) as Total FROM [tbPayments] WHERE [ContactId]=" & ConIdNo & "")
        Cmd = New OleDbCommand(Sql, Con)
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            LblSuppPOPaid.Text = String.Format("{0:c}", Reader.Item("Total")).ToString
        End If
        Con.Close()
        ' A null sum formats to an empty string, so it is set to 0 before the subtraction below
        ' converts both label texts to numbers.
        If LblSuppPOPaid.Text = Nothing Then LblSuppPOPaid.Text = 0
        If LblSuppPOTotal.Text = Nothing Then LblSuppPOTotal.Text = 0
        ' E.g. $500.00 ordered and $200.00 paid gives $300.00 due.
        LblSuppPODue.Text = String.Format("{0:c}", (LblSuppPOTotal.Text - LblSuppPOPaid.Text)).ToString
        LblSuppChosenPOTotal.Text = "-"
    End Sub

    ''' <summary>
    ''' Records one payment row for each selected purchase order and rechecks that order's paid
    ''' status. It finishes by refreshing the supplier panel. Both an amount and a payment method
    ''' are required.
    ''' </summary>
    Public Sub EnterSuppPayment()
        Dim RowCount As Integer
        Dim LastRow As Integer
        Dim Builder As StringBuilder
        Dim PayVars As ArrayList
        Dim AmountPaid As String

        LblSuppChosenPOTotal.Text = "-" 'Reset frame total
        LastRow = (DtgSuppPO.Rows.Count - 1)
        RowCount = 0
        'Check that all fields are populated
        If TxtSuppAmountPaid.Text = Nothing Or _
                        LstBoxSuppPaymentMethods.SelectedItems.Count = 0 Then
            MsgBox("Amount not entered or Payment method not selected")
        Else
            'Enter the supplier purchase order payments
            Do Until RowCount = LastRow
                Builder = New StringBuilder
                PayVars = New ArrayList
                If DtgSuppPO.Item("PO No", RowCount).Selected = False Then
                Else
                    ' The nine values are added to PayVars in the same order as these columns,
                    ' because OleDb binds ? placeholders by position.
                    Builder.Append("INSERT INTO [tbPayments] ([Method], [MachineId], [Paydate], [Amount], [POId], [PONumber]," & _
                                   " [ChequeNumber], [ContactId], [Contact Type])")
                    Builder.Append(" VALUES (?,?,?,?,?,?,?,?,?)")
                    PayVars.Add(LstBoxSuppPaymentMethods.SelectedItem)
                    PayVars.Add(Settings.ReadSettingsLine("Machine ID = "))
                    PayVars.Add(CDate(Date.Today))
                    ' A part payment records the typed amount against each selected order;
                    ' otherwise each order is paid its full Total.
                    If ChkBoxSuppPartPayment.Checked = True Then
                        PayVars.Add(TxtSuppAmountPaid.Text)
                    Else
                        PayVars.Add(DtgSuppPO.Item("Total", RowCount).Value)
                    End If
                    PayVars.Add(DtgSuppPO.Item("Id", RowCount).Value)
                    PayVars.Add(DtgSuppPO.Item("PO No", RowCount).Value)
                    PayVars.Add(TxtSuppChequeNo.Text)
                    PayVars.Add(CInt(ConIdNo))
                    PayVars.Add("SUPPLIER")
                    Sql = Builder.ToString
                    Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
                    Cmd = New OleDbCommand(Sql, Con)
                    For Each PayVar As Object In PayVars
                        ' Nothing values are sent as empty strings so that every placeholder has a
                        ' value.
                        Cmd.Parameters.AddWithValue("?", If(PayVar, ""))
                    Next
                    Con.Open()
                    Try
                        Cmd.ExecuteNonQuery()
                        Con.Close()
                        AmountPaid = Nothing
                        ' After the insert, the order's payments are summed again, including the
                        ' one just written.
                        Sql = "SELECT SUM([Amount]) as [Total] FROM [tbPayments] WHERE [POID]=?"
                        Cmd = New OleDbCommand(Sql, Con)
                        Cmd.Parameters.AddWithValue("?", DtgSuppPO.Item("Id", RowCount).Value)
                        Con.Open()
                        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
                        If Reader.Read Then
                            AmountPaid = String.Format("{0:c}", Reader.Item("Total")).ToString
                        End If
                        Con.Close()
                        'If purchase order is paid then mark it as paid
                        If AmountPaid >= DtgSuppPO.Item("Total", RowCount).Value Then
                            Sql = "UPDATE [tbPO] SET [Paid]='-1' WHERE [Id]=?"
                            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
                            Cmd = New OleDbCommand(Sql, Con)
                            Cmd.Parameters.AddWithValue("?", DtgSuppPO.Item("Id", RowCount).Value)
                            Con.Open()
                            Try
                                Cmd.ExecuteNonQuery()
                            Catch
                                MsgBox("Update set supplier paid failed", MsgBoxStyle.Critical)
                            Finally
                                Con.Close()
                            End Try
                        End If
                    Catch
                        ' A failure here is reported and the loop moves on to the next selected
                        ' order.
                        MsgBox("Supplier payment failed", MsgBoxStyle.Critical)
                    Finally
                        Con.Close()
                    End Try
                End If
                RowCount += 1
            Loop
        End If
        ' These lines run whether or not validation passed, so a rejected entry also clears the
        ' typed amount and cheque number.
        TxtSuppAmountPaid.Text = Nothing 'Clear the amount paid textbox
        TxtSuppChequeNo.Text = Nothing 'Clear the cheque number textbox
        SuppAccountsInfo()
    End Sub

    ''' <summary>
    ''' Deletes the supplier payment in DtgSuppPayments' current row after a privilege check and a
    ''' confirmation. If the current purchase order was flagged paid, it then resets that flag when
    ''' the remaining payments no longer equal the order total.
    ''' </summary>
    Private Sub BtnRemoveSuppPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveSuppPayment.Click
        Dim AmountPaid As String = Nothing
        Dim answer As MsgBoxResult
        Dim value As Char 'Piece of restriction information

        ' A grid with a single row is treated as holding no payments.
        If DtgSuppPayments.Rows.Count = 1 Then 'If no payments then exit
            Exit Sub
        End If
        BtnRemoveSuppPayment.Enabled = False 'Remove payment button
        'Look for restricted usage
        If Settings.Restrictions = "" Then
        Else
            ' Any "C" anywhere in the restrictions string blocks this action.
            For Each value In Settings.Restrictions 'Go through each piece of information in 'restrictions' string
                If CStr(value) = "C" Then 'If information in 'restrictions' matches this screen's purpose then inform the user and exit
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        'Make sure user wants to delete the payment
        answer = MsgBox("Delete payment", MsgBoxStyle.YesNo)
        If answer = MsgBoxResult.No Then Exit Sub
        'Remove the payment from the system
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Sql = "DELETE FROM tbPayments WHERE ID=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", DtgSuppPayments.Item("Id", DtgSuppPayments.CurrentCell.RowIndex).Value)
        Con.Open()
        Try
            Cmd.ExecuteNonQuery()
        Catch
            MsgBox("Delete failed", MsgBoxStyle.Critical)
        Finally
            Con.Close()
        End Try
        SuppPayments() 'Display supplier payments
        ' Orders not flagged paid need no recheck after a deletion.
        If DtgSuppPO.Item("Paid", DtgSuppPO.CurrentCell.RowIndex).Value = False Then
            Exit Sub
        End If
        'Select purchase order Total
        Sql = "SELECT SUM([Amount]) as [Total] FROM [tbPayments] WHERE [POId]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", DtgSuppPO.Item("Id", DtgSuppPO.CurrentCell.RowIndex).Value)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            AmountPaid = String.Format("{0:c}", Reader.Item("Total")).ToString
        End If
        Con.Close()
        ' With no payments left, the sum is null and formats to an empty string, so it is treated
        ' as 0.
        If AmountPaid = Nothing Then
            AmountPaid = 0
        End If
        ' Any sum other than exactly the total, above or below, clears the flag. E.g. payments of
        ' 100 and 200 on a 300 order, minus the 100, leave $200.00, so Paid becomes 0.
        If Not AmountPaid = DtgSuppPO.Item("Total", DtgSuppPO.CurrentCell.RowIndex).Value Then
            Sql = "UPDATE [tbPO] SET [Paid]='0' WHERE [Id]=?"
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            Cmd = New OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("?", DtgSuppPO.Item("Id", DtgSuppPO.CurrentCell.RowIndex).Value)
            Con.Open()
            Try
                Cmd.ExecuteNonQuery()
            Catch
                MsgBox("Update set supplier paid failed", MsgBoxStyle.Critical)
            Finally
                Con.Close()
            End Try
            ' The supplier panel is refreshed only when the flag changed.
            SuppAccountsInfo() 'Refresh supplier account information
        End If
    End Sub

    Private Sub LBSuppPayment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstBoxSuppPaymentMethods.Click
        ' Method names that start or end with "Cheque" send focus to the cheque number first;
        ' other methods go straight to the amount.
        If LstBoxSuppPaymentMethods.Text.StartsWith("Cheque") Or LstBoxSuppPaymentMethods.Text.EndsWith("Cheque") Then
            TxtSuppChequeNo.Focus()
        Else
            TxtSuppAmountPaid.Focus()
        End If
        BtnRemoveSuppPayment.Enabled = False
    End Sub

    Private Sub TxtSuppAmountPaid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSuppAmountPaid.KeyDown
        ' Pressing Enter in the amount box submits the payment the same way as the enter button.
        If e.KeyCode = Keys.Enter Then EnterSuppPayment()
    End Sub

    Private Sub BtnEnterSuppPayment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEnterSuppPayment.Click
        EnterSuppPayment()
    End Sub

End Class

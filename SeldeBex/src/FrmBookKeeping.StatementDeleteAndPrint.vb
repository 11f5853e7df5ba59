' Handles three actions on the bookkeeping form: deleting a payment from an account statement,
' printing that statement over several pages, and showing VAT return figures. Deleting a payment
' reverses its amount in the account balance and in the statement row, removes or resets the
' source records, then clears the statement view so it has to be reloaded. Printing relies on
' form-level fields (ReloadPage, RowLocation, MaxRows, PageNo, Row, Reader) shared by the button
' handler and PrintPage, and the reader stays open between pages. The VAT figures come from totals
' filled by VATPurchased and VATSold, which the button formats and then clears.
Imports System.Data.OleDb

Partial Public Class FrmBookKeeping
    Inherits System.Windows.Forms.Form

    Private Sub DtgPaymentDetails_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DtgPaymentDetails.MouseUp
        ' Errors do not stop this handler: each failing statement is skipped and the next one
        ' runs, including the database commands that follow it.
        On Error Resume Next
        ' Only a click on a "Delete Payment" button deletes.
        Dim Hit As DataGridView.HitTestInfo = DtgPaymentDetails.HitTest(e.X, e.Y)
        ' A click anywhere else, such as a header or another column, leaves without asking or
        ' changing anything.
        If Hit.Type <> DataGridViewHitTestType.Cell OrElse DtgPaymentDetails.Columns(Hit.ColumnIndex).Name <> "DeletePayment" Then Exit Sub

        Dim DeletePayment As MsgBoxResult
        ' The prompt names the Details text of the selected statement row, and that text also
        ' picks which of the four branches below runs.
        DeletePayment = MsgBox("Delete '" & DtgStatement.Item("Details", DtgStatement.CurrentCell.RowIndex).Value & "' payment?", MsgBoxStyle.YesNo)
        If DeletePayment = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The four Details values are distinct, so at most one branch runs; if none matches,
        ' nothing is written but the view below is still reset.
        If DtgStatement.Item("Details", DtgStatement.CurrentCell.RowIndex).Value = "Sales Income" Then
            Dim UrDeposit2, UrDeposit1, UrBalance As Double
            ' Sales income reverses a deposit. Example: shown balance 500, payment received 120,
            ' statement deposit 300 gives an account balance of 380, a statement deposit of 180
            ' and a statement balance of 380.
            UrDeposit1 = DtgPaymentDetails.Item("Received", DtgPaymentDetails.CurrentCell.RowIndex).Value
            UrDeposit2 = DtgStatement.Item("Deposit", DtgStatement.CurrentCell.RowIndex).Value
            UrBalance = TxtStatementBalance.Text

            Sql = "UPDATE [tbAccountNumbers] SET [Balance]=?, [Date]=? WHERE [Id]=?"
            Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            ' Amounts and the date are sent as strings built with CStr, so they follow the current
            ' culture's number and date formats.
            Cmd.Parameters.AddWithValue("@Balance", CStr(UrBalance - UrDeposit1))
            Cmd.Parameters.AddWithValue("@Date", CStr(Date.Today))
            Cmd.Parameters.AddWithValue("@Id", AccNoId)
            ' The connection opens once, after the first command is built, and the later commands
            ' reuse it until Close.
            Con.Open()
            Cmd.ExecuteNonQuery()
            Sql = "UPDATE [tbAccountStatements] SET [Deposit]=?, [Balance]=? WHERE [Id]=?"
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("@Deposit", CStr(UrDeposit2 - UrDeposit1))
            Cmd.Parameters.AddWithValue("@Balance", CStr(UrBalance - UrDeposit1))
            Cmd.Parameters.AddWithValue("@Id", DtgStatement.Item("Id", DtgStatement.CurrentCell.RowIndex).Value)
            Cmd.ExecuteNonQuery()
            ' The matching payment record is marked '0' by invoice number, and only then is the
            ' sales income row deleted by its Id.
            Sql = "UPDATE [tbPayments] SET [Deposited Withdrawn]='0' WHERE [InvoiceNumber]=?"
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("@InvoiceNumber", DtgPaymentDetails.Item("Invoice Number", DtgPaymentDetails.CurrentCell.RowIndex).Value)
            Cmd.ExecuteNonQuery()
            Sql = "DELETE FROM [tbSalesIncome] WHERE [Id]=?"
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("@Id", DtgPaymentDetails.Item("Id", DtgPaymentDetails.CurrentCell.RowIndex).Value)
            Cmd.ExecuteNonQuery()
            Con.Close()
        End If

        ' Works like the sales income branch, but the amount comes from the "Inc Sell" column, no
        ' payment record is reset, and the row is removed from tbExtraIncome.
        If DtgStatement.Item("Details", DtgStatement.CurrentCell.RowIndex).Value = "Extra Income" Then
            Dim UrDeposit2, UrDeposit1, UrBalance As Double
            UrDeposit1 = DtgPaymentDetails.Item("Inc Sell", DtgPaymentDetails.CurrentCell.RowIndex).Value
            UrDeposit2 = DtgStatement.Item("Deposit", DtgStatement.CurrentCell.RowIndex).Value
            UrBalance = TxtStatementBalance.Text

            Sql = "UPDATE [tbAccountNumbers] SET [Balance]=?, [Date]=? WHERE [Id]=?"
            Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("@Balance", CStr(UrBalance - UrDeposit1))
            Cmd.Parameters.AddWithValue("@Date", CStr(Date.Today))
            Cmd.Parameters.AddWithValue("@Id", AccNoId)
            Con.Open()
            Cmd.ExecuteNonQuery()
            Sql = "UPDATE [tbAccountStatements] SET [Deposit]=?, [Balance]=? WHERE [Id]=?"
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("@Deposit", CStr(UrDeposit2 - UrDeposit1))
            Cmd.Parameters.AddWithValue("@Balance", CStr(UrBalance - UrDeposit1))
            Cmd.Parameters.AddWithValue("@Id", DtgStatement.Item("Id", DtgStatement.CurrentCell.RowIndex).Value)
            Cmd.ExecuteNonQuery()
            Sql = "DELETE FROM [tbExtraIncome] WHERE [Id]=?"
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("@Id", DtgPaymentDetails.Item("Id", DtgPaymentDetails.CurrentCell.RowIndex).Value)
            Cmd.ExecuteNonQuery()
            Con.Close()
        End If

        ' Purchased expenses reverse a withdrawal, so the balance goes up. Example: shown balance
        ' 400, paid 50, statement withdraw 200 gives a balance of 450 and a statement withdraw of
        ' 150.
        If DtgStatement.Item("Details", DtgStatement.CurrentCell.RowIndex).Value = "Purchased Expenses" Then
            Dim UrWithdraw2, UrWithdraw1, UrBalance As Double
            UrWithdraw1 = DtgPaymentDetails.Item("Paid", DtgPaymentDetails.CurrentCell.RowIndex).Value
            UrWithdraw2 = DtgStatement.Item("Withdraw", DtgStatement.CurrentCell.RowIndex).Value
            UrBalance = TxtStatementBalance.Text

            Sql = "UPDATE [tbAccountNumbers] SET [Balance]=?, [Date]=? WHERE [Id]=?"
            Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("@Balance", CStr(UrBalance + UrWithdraw1))
            Cmd.Parameters.AddWithValue("@Date", CStr(Date.Today))
            Cmd.Parameters.AddWithValue("@Id", AccNoId)
            Con.Open()
            Cmd.ExecuteNonQuery()
            Sql = "UPDATE [tbAccountStatements] SET [Withdraw]=?, [Balance]=? WHERE [Id]=?"
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("@Withdraw", CStr(UrWithdraw2 - UrWithdraw1))
            Cmd.Parameters.AddWithValue("@Balance", CStr(UrBalance + UrWithdraw1))
            Cmd.Parameters.AddWithValue("@Id", DtgStatement.Item("Id", DtgStatement.CurrentCell.RowIndex).Value)
            Cmd.ExecuteNonQuery()
            ' The payment record is matched by PO number here, not by invoice number as in the
            ' sales income branch.
            Sql = "UPDATE [tbPayments] SET [Deposited Withdrawn]='0' WHERE [PONumber]=?"
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("@PONumber", DtgPaymentDetails.Item("PO Number", DtgPaymentDetails.CurrentCell.RowIndex).Value)
            Cmd.ExecuteNonQuery()
            Sql = "DELETE FROM [tbPurchaseExpenditure] WHERE [Id]=?"
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("@Id", DtgPaymentDetails.Item("Id", DtgPaymentDetails.CurrentCell.RowIndex).Value)
            Cmd.ExecuteNonQuery()
            Con.Close()
        End If

        ' Works like the purchased expenses branch, but the amount comes from "Inc Cost", no
        ' payment record is reset, and the row is removed from tbExtraExpenditure.
        If DtgStatement.Item("Details", DtgStatement.CurrentCell.RowIndex).Value = "Extra Expenses" Then
            Dim UrWithdraw2, UrWithdraw1, UrBalance As Double
            UrWithdraw1 = DtgPaymentDetails.Item("Inc Cost", DtgPaymentDetails.CurrentCell.RowIndex).Value
            UrWithdraw2 = DtgStatement.Item("Withdraw", DtgStatement.CurrentCell.RowIndex).Value
            UrBalance = TxtStatementBalance.Text

            Sql = "UPDATE [tbAccountNumbers] SET [Balance]=?, [Date]=? WHERE [Id]=?"
            Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("@Balance", CStr(UrBalance + UrWithdraw1))
            Cmd.Parameters.AddWithValue("@Date", CStr(Date.Today))
            Cmd.Parameters.AddWithValue("@Id", AccNoId)
            Con.Open()
            Cmd.ExecuteNonQuery()
            Sql = "UPDATE [tbAccountStatements] SET [Withdraw]=?, [Balance]=? WHERE [Id]=?"
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("@Withdraw", CStr(UrWithdraw2 - UrWithdraw1))
            Cmd.Parameters.AddWithValue("@Balance", CStr(UrBalance + UrWithdraw1))
            Cmd.Parameters.AddWithValue("@Id", DtgStatement.Item("Id", DtgStatement.CurrentCell.RowIndex).Value)
            Cmd.ExecuteNonQuery()
            Sql = "DELETE FROM [tbExtraExpenditure] WHERE [Id]=?"
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("@Id", DtgPaymentDetails.Item("Id", DtgPaymentDetails.CurrentCell.RowIndex).Value)
            Cmd.ExecuteNonQuery()
            Con.Close()
        End If

        ' Both grids now show figures from before the delete, so they are cleared and the first
        ' tab is shown; the user has to pick the account again to see the new balance.
        CmbBoxStatementAccName.Text = "Select an account"
        TxtStatementAccNo.Text = Nothing
        TxtStatementBalance.Text = Nothing
        DtgStatement.DataSource = Nothing
        LblPaymentDetailsInfo.Text = "Payment information:"
        DtgPaymentDetails.DataSource = Nothing
        TcStatement.SelectedIndex = 0

    End Sub

    Private Sub BtnPrnStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrnStatement.Click

        ' The paging state is reset before the account check, so every job starts from the
        ' first-page layout: rows from y=280, 49 rows per page.
        ReloadPage = True
        RowLocation = 280
        MaxRows = 49
        PageNo = 0
        Row = 0

        If TxtStatementAccNo.Text = Nothing Then
            MsgBox("Please select an account to view statement", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The print dialog only approves the job; the preview opened on OK is what calls PrintPage
        ' for each page.
        PrintDialog1.Document = PrnStatement
        Dim dr As DialogResult
        dr = PrintDialog1.ShowDialog()

        If dr = DialogResult.OK Then
            PrintPreviewDialog1.Document = PrnStatement
            PrintPreviewDialog1.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Runs once per page. When ReloadPage is True it draws the header and opens a reader on
    ''' FilterStatement; on later pages it carries on reading from the same reader.
    ''' </summary>
    Private Sub PrnStatement_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnStatement.PrintPage

        Dim DeliveryDate, StatementDetails, Withdraw, Deposit, Balance

        ' With right-to-left formatting the x coordinate is the right edge of the text, so the
        ' currency columns line up on their right side.
        AlignText = New System.Drawing.StringFormat(Drawing.StringFormatFlags.DirectionRightToLeft)
        If ReloadPage = False Then
        Else
            'Close any reader left open by an unfinished print job, before Load_CompanyLogo reuses Reader
            If Reader IsNot Nothing Then Reader.Close()
            Call Load_CompanyLogo()

            ' A missing or unreadable logo is skipped; normal error handling comes back right
            ' after the image is drawn.
            On Error Resume Next
            e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)
            On Error GoTo 0

            e.Graphics.DrawString("Account Statement", New Font("Arial", 16, FontStyle.Underline), Brushes.Blue, 315, 120)
            e.Graphics.DrawString("Account name: " & CmbBoxStatementAccName.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 180)
            e.Graphics.DrawString("Account number: " & TxtStatementAccNo.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 200)
            e.Graphics.DrawString("Account balance: " & TxtStatementBalance.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 220)

            e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 555, 20)
            e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 40)
            e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 60)
            e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 80)
            e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 100)
            ' When the fourth address line is empty, the fifth moves up to its place at y=100 so
            ' no gap is left.
            If UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 100)
            Else
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 120)
            End If

            e.Graphics.DrawString("Tel: " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 150)
            If Not UrCompanyFax = Nothing Then e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 170)
            If UrCompanyNumber <> Nothing Then e.Graphics.DrawString(RegName & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 200)
            If UrCompanyVATNumber <> Nothing Then e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 220)

            e.Graphics.DrawString("Date", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 256)
            e.Graphics.DrawString("Details", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 120, 256)
            e.Graphics.DrawString("Withdraw", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 350, 256)
            e.Graphics.DrawString("Deposit", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 510, 256)
            e.Graphics.DrawString("Balance", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 650, 256)

            ' The rule under the column headings sits at y=277, just above the first data row at
            ' y=280.
            e.Graphics.DrawLine(Pens.Black, 10, 277, 820, 277)

            Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Cmd = New OleDb.OleDbCommand(FilterStatement, Con)
            Con.Open()
            ' CloseConnection ties the connection to the reader. The reader is kept in a form
            ' field so later PrintPage calls can keep reading it.
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        End If

        While Reader.Read
            DeliveryDate = Reader.Item("Date")
            StatementDetails = Reader.Item("Details").ToString
            Withdraw = String.Format("{0:c}", Reader.Item("Withdraw")).ToString
            Deposit = String.Format("{0:c}", Reader.Item("Deposit")).ToString
            Balance = String.Format("{0:c}", Reader.Item("Balance")).ToString

            e.Graphics.DrawString(DeliveryDate, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, RowLocation)
            e.Graphics.DrawString(StatementDetails, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 120, RowLocation)
            e.Graphics.DrawString(Withdraw, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 430, RowLocation, AlignText)
            e.Graphics.DrawString(Deposit, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 580, RowLocation, AlignText)
            e.Graphics.DrawString(Balance, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 720, RowLocation, AlignText)

            ' Rows are 16 units apart. On the first page, 49 rows from 280 put the last one at
            ' 1048; on later pages, 65 rows from 20 put it at 1044. Both stay above the page
            ' number at y=1080.
            RowLocation += 16
            Row += 1

            ' A full page sets HasMorePages so the print system calls again. ReloadPage False
            ' skips the header and the query, and Exit Sub leaves the reader open at the next row.
            If Row >= MaxRows Then
                e.HasMorePages = True
                RowLocation = 20
                MaxRows = 65
                Row = 0
                ReloadPage = False
                PageNo += 1
                ' Page numbers are left off when Country is "United States ($)"; the same check
                ' applies to the last page below.
                If Not Country = "United States ($)" Then
                    e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1080)
                End If
                Exit Sub
            End If

        End While

        ' Reached only when the reader has no more rows, which ends the job.
        Con.Close()

        PageNo += 1
        If Not Country = "United States ($)" Then
            e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 355, 1080)
        End If

        ' The first-page state is restored so a reprint, or a new render from the preview, draws
        ' the header and runs the query again.
        RowLocation = 280
        MaxRows = 49
        PageNo = 0
        Row = 0

        ReloadPage = True

    End Sub

#Region "VAT RETURN"

    ''' <summary>
    ''' Stamps today's date in the VAT date box, then lets VATPurchased and VATSold fill the row
    ''' totals before the labels are built.
    ''' </summary>
    Private Sub BtnCalcVATReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalcVATReturn.Click
        CmbBoxVATDate.Text = Date.Today
        Call VATPurchased()
        Call VATSold()
        LblRow1.Text = FormatNumber(Row1Total, 2)
        ' Some labels are derived rather than read. Row 3 is Row1Total plus Row2Total, and Row 5
        ' subtracts Row4Total from that. Example: 200 and 0 with Row4Total 80 shows 200.00 and
        ' 120.00.
        LblRow3.Text = FormatNumber(Row1Total + Row2Total, 2)
        ' Rows 6 and 7 each add two totals and are shown with no decimals.
        LblRow6.Text = FormatNumber(Row6Total + Row8Total, 0)
        LblRow4.Text = FormatNumber(Row4Total, 2)
        LblRow5.Text = FormatNumber(Row1Total + Row2Total - Row4Total, 2)
        LblRow7.Text = FormatNumber(Row7Total + Row9Total, 0)
        LblVATInfo.Text = "Below is your current 'VAT Return' status"
        ' The totals are cleared once they are shown; Nothing assigned to a numeric total makes it
        ' zero, the same as the explicit 0 used for rows 6 to 9.
        Row1Total = Nothing
        Row2Total = Nothing
        Row3Total = Nothing
        Row4Total = Nothing
        Row5Total = Nothing
        Row6Total = 0
        Row7Total = 0
        Row8Total = 0
        Row9Total = 0
    End Sub

#End Region

End Class

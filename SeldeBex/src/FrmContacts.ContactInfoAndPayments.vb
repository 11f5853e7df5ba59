' Shows one contact's record on a form: a customer's details plus their invoices and payments, a
' supplier's details, or an "other" contact's details. It also records payments against selected
' invoices and deletes single payments. DisplayInfo reads the selected grid row into ConAccNo and
' ConIdNo, which CustAccountsInfo and the payment routines then use. DisplayInfo looks up the
' contact type first and fills the matching tab. When FromForm names a calling form, DisplayInfo
' hands the record to that form and closes this one. Every query builds a new Jet connection on
' the shared Con, Cmd and Reader fields, so each routine opens and closes its own connection.
Imports System.Data.OleDb
Imports System.Text
Imports ATSMS.BulkSMS
Imports System.Text.RegularExpressions
Imports ConceptCave.WaitCursor
Partial Public Class FrmContacts
    Inherits System.Windows.Forms.Form
#Region "Contact Info"
    ''' <summary>
    ''' Chooses the data source, then the layout. With a single grid row, row 0 is read, and
    ''' otherwise the row of the current cell. Column 6 holds the account number used in the
    ''' tbContacts lookups, and column 0 holds the id used for invoices and payments.
    ''' </summary>
    Public Sub DisplayInfo()

        ' Until the On Error GoTo 0 further down, any failing line is skipped and the next one
        ' runs. This includes the supplier and other branches, because they are reached by GoTo
        ' before that point.
        On Error Resume Next

        If DtgContactList.RowCount = 1 Then
            ConAccNo = DtgContactList(6, 0).Value
            ConIdNo = DtgContactList(0, 0).Value
        Else
            ConAccNo = DtgContactList(6, DtgContactList.CurrentCell.RowIndex).Value
            ConIdNo = DtgContactList(0, DtgContactList.CurrentCell.RowIndex).Value
        End If

        'Get details from database that match Account number
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        ' Only the contact type is read here, so the branch can be chosen before any fields are
        ' filled.
        Sql = "SELECT [Contact Type] FROM tbContacts Where [Account Number]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", ConAccNo & "")
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection) 'Open DB
        If Reader.Read Then
            ContactType = (Reader("Contact Type").ToString)
        End If
        Con.Close()

        'Get details from database that match Account number
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        ' The full record is opened now so that the hand-off branches below run with Reader
        ' already open on this contact's row. The shared Reader field is still open when each Fill
        ' routine runs.
        Sql = "SELECT * FROM tbContacts Where [Account Number]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", ConAccNo & "")
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection) 'Open DB

        'When called from Customer/Supplier
        If FromForm = "Quote" Then
            FromForm = Nothing
            FillQuote()
            Close()
            ' The customer's notes pop up after the form closes, but only if the quote form has
            ' its popup option ticked.
            If FrmQuote.PopupNotes.Checked = True Then MsgBox(FrmQuote.CustNotes.Text, MsgBoxStyle.Information, "Customer Notes for:- " & QuoteForm.TxtCustCompName.Text & ".")
            Exit Sub
        End If

        If FromForm = "Invoice" Then
            FromForm = Nothing
            FillInvoice()
            Close()
            If FrmInvoice.PopupNotes.Checked = True Then MsgBox(FrmInvoice.CustNotes.Text, MsgBoxStyle.Information, "Customer Notes for:- " & InvoiceForm.TxtCustCompName.Text & ".")
            Exit Sub

        End If
        If FromForm = "POSupplier" Then
            FromForm = Nothing
            FillSuppPO()
            Close()
            Exit Sub
        End If
        If FromForm = "POCustomer" Then
            FromForm = Nothing
            FillCustPO()
            Close()
            Exit Sub
        End If
        If FromForm = "RMACustomer" Then
            FromForm = Nothing
            FillCustRMA()
            Close()
            Exit Sub
        End If
        If FromForm = "RMASupplier" Then
            FromForm = Nothing
            FillSuppRMA()
            Close()
            Exit Sub
        End If
        If FromForm = "FaultCustomer" Then
            FromForm = Nothing
            FillCustFault()
            Close()
            Exit Sub
        End If
        If FromForm = "FaultAllocTo" Then
            FromForm = Nothing
            FillAllocToFault()
            Close()
            Exit Sub
        End If
        ' Supplier and other contacts close this reader and jump to their own sections, which
        ' query the row again. Any other type, including a blank one, is shown as a customer.
        If ContactType = "SUPPLIER" Then Con.Close() : GoTo SuppInfo
        If ContactType = "OTHER" Then Con.Close() : GoTo OtherInfo
        If Reader.Read Then
            TxtCustAccNo.Text = Reader("Account Number").ToString
            TxtCustCompName.Text = Reader("Company Name").ToString
            TxtCustName.Text = Reader("Contact Name").ToString
            TxtCustAddress.Text = Reader("Invoice Address").ToString 'Load Invoice Address
            TxtCustPostCode.Text = Reader("Invoice PostCode").ToString 'Load Invoice PostCode
            TxtCustDelAddress.Text = Reader("Delivery Address").ToString 'Load Delivery Address
            TxtCustDelPostcode.Text = Reader("Delivery PostCode").ToString 'Load Delivery PostCode
            TxtCustTelephone.Text = Reader("Telephone").ToString
            TxtCustFax.Text = Reader("Fax").ToString
            TxtCustMobile.Text = Reader("Mobile").ToString
            TxtCustEmail.Text = Reader("Email Address").ToString
            TxtCustWeb.Text = Reader("Web Address").ToString
            RTBCustNotes.Text = Reader("Notes").ToString
            CmbBoxBand.Text = Reader("SellNum").ToString
            TxtSecurityIDNo.Text = Reader("PIN").ToString
            CmbBoxCustSource.Text = Reader("Contact Source").ToString
            ' A Boolean Checked property is assigned the column's text. A "True" or "False" string
            ' converts, while a value that fails to convert just skips this line under Resume
            ' Next.
            ChkBoxStop.Checked = Reader("On Stop").ToString
            TxtCustDirectLine.Text = Reader("Contact Direct Line").ToString
            TxtDateCreated.Text = Reader("First Contact").ToString
            ' The {0:c} format shows the credit limit as currency in the current culture.
            TxtCredLim.Text = (String.Format("{0:c}", Reader("Credit Limit"))).ToString
            ChkBoxTax1.Checked = Reader("TAX RATE 1").ToString
            ChkBoxTax2.Checked = Reader("TAX RATE 2").ToString
            ChkBoxTax3.Checked = Reader("TAX RATE 3").ToString
            ChkBoxMailShotEmail.Checked = Reader("Mail Shot").ToString
            ChkBoxTAXExempt.Checked = Reader("TAX Exempt").ToString
            ChkBoxPopup.Checked = Reader("Popup Notes").ToString

            'Delivery infirmation
            TxtCustDelCompName.Text = Reader("Delivery Company Name").ToString
            TxtCustDelName.Text = Reader("Delivery Contact Name").ToString
            TxtCustDelTelephone.Text = Reader("Delivery Telephone").ToString
            TxtCustDelEmail.Text = Reader("Delivery Email Address").ToString

            'User information
            TxtUserInfo1.Text = Reader("User Info 1").ToString
            TxtUserInfo2.Text = Reader("User Info 2").ToString
            TxtUserInfo3.Text = Reader("User Info 3").ToString
            TxtUserInfo4.Text = Reader("User Info 4").ToString
            TxtUserInfo5.Text = Reader("User Info 5").ToString
            TxtUserInfo6.Text = Reader("User Info 6").ToString
            CmbBoxCountry.Text = Reader("Country").ToString

            ChkboxUserInfo7.Checked = Reader("User Info 7").ToString

        End If
        Con.Close()
        On Error Resume Next
        'Decides which pricing band customer is on
        If CmbBoxBand.Text = "0" Then CmbBoxBand.Text = Nothing : CmbBoxBand.SelectedIndex = 0
        If CmbBoxBand.Text = "1" Then CmbBoxBand.Text = Nothing : CmbBoxBand.SelectedIndex = 1
        If CmbBoxBand.Text = "2" Then CmbBoxBand.Text = Nothing : CmbBoxBand.SelectedIndex = 2
        EnableEdit()
        ResetButtonsToNew()
        OnStop()
        ' From here on, errors are raised again rather than skipped.
        On Error GoTo 0
        ' The invoice and payment grids are emptied so figures from the previously shown contact
        ' do not remain. They are filled again only when CustAccountsInfo or CustPayments runs.
        DtgCustInvoices.DataSource = Nothing
        DtgCustPayments.DataSource = Nothing
        DtgCustAgedInvoices.DataSource = Nothing
        TxtCustAmountPaid.Text = Nothing
        GrpBoxCustPayments.Text = ("All Invoices and payments received by " & TxtCustCompName.Text)
        GrpBoxCustUnpaidInv.Text = ("All unpaid invoices owed by " & TxtCustCompName.Text)

        'Enables printouts
        BtnPrnInvLst.Enabled = True
        BtnPrnCustUnpaid.Enabled = True
        TcContacts.SelectedIndex = 0 'Display Customer Info
        TCCustInfo.SelectedIndex = 0 'Display Invoice Info
        TCCustNotes.SelectedIndex = 0
        Exit Sub

' Reached only by GoTo when the contact type is OTHER. It re-queries the same account number and
' fills the Other tab, which is tab 2.
OtherInfo:
        'Get details from database that match Account number
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Sql = "SELECT * FROM tbContacts Where [Account Number]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", ConAccNo & "")
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection) 'Open DB
        If Reader.Read Then
            TxtOtherAccNo.Text = Reader("Account Number").ToString
            TxtOtherCompName.Text = Reader("Company Name").ToString
            TxtOtherName.Text = Reader("Contact Name").ToString
            TxtOtherAddress.Text = Reader("Invoice Address").ToString 'Load Invoice Address
            TxtOtherPostCode.Text = Reader("Invoice PostCode").ToString 'Load Invoice PostCode
            TxtOtherTelephone.Text = Reader("Telephone").ToString
            TxtOtherFax.Text = Reader("Fax").ToString
            TxtOtherMobile.Text = Reader("Mobile").ToString
            TxtOtherEmail.Text = Reader("Email Address").ToString
            TxtOtherWeb.Text = Reader("Web Address").ToString
            RTBOtherNotes.Text = Reader("Notes").ToString
            TxtOtherDirectLine.Text = Reader("Contact Direct Line").ToString
            ChkBoxEmployee.Checked = Reader("Employee").ToString
        End If
        Con.Close()
        EnableEdit()
        ResetButtonsToNew()
        TcContacts.SelectedIndex = 2 'Display Other Info
        Exit Sub

' Reached only by GoTo when the contact type is SUPPLIER. It fills the Supplier tab, which is tab
' 1, and clears the supplier PO and payment grids.
SuppInfo:
        'Get details from database that match Account number
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Sql = "SELECT * FROM tbContacts Where [Account Number]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", ConAccNo & "")
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection) 'Open DB
        If Reader.Read Then
            TxtSuppAccNo.Text = Reader("Account Number").ToString
            TxtSuppCompName.Text = Reader("Company Name").ToString
            TxtSuppName.Text = Reader("Contact Name").ToString
            TxtSuppAddress.Text = Reader("Invoice Address").ToString 'Load Invoice Address
            TxtSuppPostCode.Text = Reader("Invoice PostCode").ToString 'Load Invoice PostCode
            TxtSuppTelephone.Text = Reader("Telephone").ToString
            TxtSuppFax.Text = Reader("Fax").ToString
            TxtSuppMobile.Text = Reader("Mobile").ToString
            TxtSuppEmail.Text = Reader("Email Address").ToString
            TxtSuppWeb.Text = Reader("Web Address").ToString
            RTBSuppNotes.Text = Reader("Notes").ToString
            TxtSecurityIDNo.Text = Reader("PIN").ToString
            CmbBoxSuppSource.Text = Reader("Contact Source").ToString
            TxtOurAccNo.Text = Reader("Our Account Number").ToString
            TxtSuppDirectLine.Text = Reader("Contact Direct Line").ToString
            TxtOurCredLim.Text = (String.Format("{0:c}", Reader("Credit Limit"))).ToString
        End If
        Con.Close()
        EnableEdit()
        ResetButtonsToNew()

        DtgSuppPO.DataSource = Nothing
        DtgSuppPayments.DataSource = Nothing
        TxtSuppAmountPaid.Text = Nothing
        GrpBoxSuppPayments.Text = ("Payments paid to " & TxtSuppCompName.Text)
        BtnPrnPOLst.Enabled = True
        TcContacts.SelectedIndex = 1 'Display Supplier Info
        TCSuppInfo.SelectedIndex = 0
        TCSuppNotes.SelectedIndex = 0
    End Sub
#End Region
#Region "Customer Invoice and Payment Information"
    ''' <summary>
    ''' Lists every invoice for the contact in ConIdNo, then computes the total invoiced, the total
    ''' paid and the balance due. ConIdNo must already be set by DisplayInfo.
    ''' </summary>
    Public Sub CustAccountsInfo()
        Dim dataset As New DataSet
        DtgCustInvoices.DataSource = Nothing
        Dim Adaptor As OleDbDataAdapter
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Adaptor = New OleDbDataAdapter("SELECT [Id], [Invoice Number] as [Inv No], [Document Date] as [Date], [Inc Sell] as Total, [Paid] FROM [tbInvoice] WHERE [ContactId]=?", Con)
        Adaptor.SelectCommand.Parameters.AddWithValue("?", ConIdNo)
        Adaptor.Fill(dataset)

        With DtgCustInvoices
            .DataSource = dataset.Tables(0)
            ' The hidden Id column is still read by the payment routines to link payments and Paid
            ' updates to the invoice.
            .Columns.Item("Id").Visible = False
            ' The width strings are converted to integer pixel widths.
            .Columns.Item("Inv No").Width = "68"
            .Columns.Item("Inv No").DefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold) 'bold for inv no
            .Columns.Item("Date").Width = "66"
            .Columns.Item("Total").Width = "59"
            .Columns.Item("Total").DefaultCellStyle.Format = "c" 'Sets the formatting to correct currency
            .Columns.Item("Total").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item("Paid").Width = "34"
        End With

        ' A SUM over no rows returns null, and formatting null gives an empty label. That empty
        ' label is replaced by 0 further down.
        Sql = "SELECT SUM([Inc Sell]) as Total FROM [tbInvoice] WHERE [ContactId]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", ConIdNo)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            LblCustInvTotal.Text = (String.Format("{0:c}", Reader("Total"))).ToString
        End If
        ' Payments are summed by contact, not by invoice, so the paid total covers every payment
        ' recorded for this contact.
        Sql = "SELECT SUM([Amount]) as Total FROM [tbPayments] WHERE [ContactId]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", ConIdNo)
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            LblCustInvPaid.Text = (String.Format("{0:c}", Reader("Total"))).ToString
        End If
        Con.Close()
        If LblCustInvPaid.Text = Nothing Then LblCustInvPaid.Text = 0
        If LblCustInvTotal.Text = Nothing Then LblCustInvTotal.Text = 0

        ' CDbl reads the currency-formatted label text back as a number. For example, a total of
        ' 150 and paid of 100 gives a due amount of 50, shown as currency.
        LblCustInvDue.Text = (String.Format("{0:c}", CDbl(LblCustInvTotal.Text) - CDbl(LblCustInvPaid.Text))).ToString
        LblCustChosenInvTotal.Text = "-"

    End Sub
#End Region
#Region "Enter Customer Payment"
    ''' <summary>
    ''' Inserts one tbPayments row for each invoice selected in the "Inv No" column, then marks an
    ''' invoice Paid once its payments reach its total. After the loop it refreshes the totals.
    ''' </summary>
    Public Sub EnterCustPayment()
        LblCustChosenInvTotal.Text = "-"
        ' The loop stops at this index, so the last grid row is never visited.
        Dim x As Integer = DtgCustInvoices.Rows.Count - 1
        Dim row As Integer = 0

        ' Without an amount and a payment method, nothing is inserted. The jump still reaches the
        ' code that clears the inputs and refreshes the totals.
        If TxtCustAmountPaid.Text = Nothing Or LstBoxCustPaymentMethods.SelectedItems.Count = Nothing Then MsgBox("Amount not entered or Payment method not selected") : GoTo ExitLoop

        Do While row <> x 'Loops through each invoice entering them into Payments

            Dim sb As New StringBuilder
            Dim paramList As New ArrayList


            ' Only a selected invoice-number cell counts as choosing that invoice. Other selected
            ' cells in the row are ignored.
            If Not DtgCustInvoices.Item("Inv No", row).Selected Then
                GoTo CheckLoop 'If no invoice is selected - jump to checkloop without running any of the sql
            End If

            sb.Append("INSERT INTO [tbPayments] ([Method], [MachineId], [Paydate], [Amount], [InvoiceId], [InvoiceNumber], [ChequeNumber], [ContactId], [Contact Type])")
            sb.Append(" VALUES (?,?,?,?,?,?,?,?,?)")

            paramList.Add(LstBoxCustPaymentMethods.SelectedItem) 'payment Method
            paramList.Add(ReadSettingsLine("Machine ID = ")) 'Machine ID
            paramList.Add(Date.Today) 'Date
            ' For a part payment, the typed amount is recorded for every selected invoice.
            ' Otherwise each invoice is paid its full Total.
            If ChkBoxCustPartPayment.Checked Then
                paramList.Add(TxtCustAmountPaid.Text)
            Else
                paramList.Add(DtgCustInvoices.Item("Total", row).Value) 'total
            End If
            paramList.Add(DtgCustInvoices.Item("Id", row).Value) 'InvoiceId
            paramList.Add(DtgCustInvoices.Item("Inv No", row).Value) 'InvoiceNumber
            paramList.Add(TxtCustChequeNo.Text) 'ChequeNumber
            paramList.Add(ConIdNo) 'ContactId
            paramList.Add("CUSTOMER") 'Contact Type

            Sql = sb.ToString
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Cmd = New OleDbCommand(Sql, Con)
            For Each param As Object In paramList
                ' Every value is bound as text, in the same order as the nine placeholders. Jet
                ' converts the text to the column types when it inserts the row.
                Cmd.Parameters.AddWithValue("?", String.Format("{0}", param))
            Next

            Con.Open()
            Try
                Cmd.ExecuteNonQuery()
                Con.Close()
                Dim paidamount As String = Nothing
                ' The sum is taken after the insert so it includes the payment just recorded.
                Sql = "SELECT SUM([Amount]) as [Total] FROM [tbPayments] WHERE [InvoiceID]=?"
                Cmd = New OleDbCommand(Sql, Con)
                Cmd.Parameters.AddWithValue("?", DtgCustInvoices.Item("Id", row).Value)
                Con.Open()
                Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection) 'Open DB
                If Reader.Read Then
                    paidamount = (String.Format("{0:c}", Reader("Total"))).ToString
                End If
                Con.Close()
                If paidamount >= DtgCustInvoices.Item("Total", row).Value Then
                    ' Paid is set to -1, which is Access's value for true, so the invoice counts
                    ' as settled.
                    Sql = "UPDATE [tbInvoice] SET [Paid]='-1' WHERE [Id]=?"
                    Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
                    Cmd = New OleDbCommand(Sql, Con)
                    Cmd.Parameters.AddWithValue("?", DtgCustInvoices.Item("Id", row).Value)
                    Con.Open()
                    Try
                        Cmd.ExecuteNonQuery()
                    Catch
                        MsgBox("Update set customer paid failed", MsgBoxStyle.Critical)
                    Finally
                        Con.Close()
                    End Try
                End If
            Catch
                MsgBox("Customer payment failed", MsgBoxStyle.Critical)
            Finally
                ' The connection may already be closed here, and calling Close again on a closed
                ' connection has no effect.
                Con.Close()
            End Try
CheckLoop:
            row = row + 1
        Loop
ExitLoop:

        TxtCustAmountPaid.Text = Nothing
        TxtCustChequeNo.Text = Nothing
        ' The grid is rebuilt from the database, so the new Paid flags and totals show and the
        ' selection is cleared.
        CustAccountsInfo()
    End Sub
    ''' <summary>
    ''' Deletes the payment in the current row of the payments grid. If the current invoice was
    ''' marked Paid and its remaining payments no longer equal its total, the invoice is reset to
    ''' unpaid.
    ''' </summary>
    Private Sub BtnRemoveCustPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveCustPayment.Click

        Dim paidamount As String = Nothing
        ' The method stops when the payments grid has only one row.
        If DtgCustPayments.Rows.Count = 1 Then Exit Sub
        BtnRemoveCustPayment.Enabled = False
        ' An empty Restrictions string grants access. If it contains the letter C anywhere, the
        ' user is refused before the confirmation prompt.
        If Restrictions = "" Then GoTo guidlabel1
        For Each restricted As Char In Restrictions
            If restricted = "C" Then
                MsgBox("Sorry " & Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                Exit Sub
            End If
        Next
guidlabel1:
        If MsgBox("Delete payment", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Sql = "DELETE FROM tbPayments WHERE ID=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", DtgCustPayments.Item("Id", DtgCustPayments.CurrentCell.RowIndex).Value)
        Con.Open()
        Try
            Cmd.ExecuteNonQuery()
        Catch
            MsgBox("Delete failed", MsgBoxStyle.Critical)
        Finally
            Con.Close()
        End Try
        ' The payments grid is reloaded first, and then the Paid flag of the invoice currently
        ' selected in the invoices grid is checked.
        CustPayments()
        ' An invoice that is not marked Paid needs no change after a deletion.
        If DtgCustInvoices.Item("Paid", DtgCustInvoices.CurrentCell.RowIndex).Value = False Then Exit Sub

        Sql = "SELECT SUM([Amount]) as [Total] FROM [tbPayments] WHERE [InvoiceID]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", DtgCustInvoices.Item("Id", DtgCustInvoices.CurrentCell.RowIndex).Value)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection) 'Open DB
        If Reader.Read Then
            paidamount = (String.Format("{0:c}", Reader("Total"))).ToString
        End If
        Con.Close()
        ' When no payments remain, the empty formatted sum becomes 0, so it will not match a
        ' non-zero total and the invoice is reset.
        If paidamount = Nothing Then paidamount = 0
        If Not paidamount = DtgCustInvoices.Item("Total", DtgCustInvoices.CurrentCell.RowIndex).Value Then
            ' Paid is set to 0, which is false, so the invoice shows as unpaid again.
            Sql = "UPDATE [tbInvoice] SET [Paid]='0' WHERE [Id]=?"
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Cmd = New OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("?", DtgCustInvoices.Item("Id", DtgCustInvoices.CurrentCell.RowIndex).Value)
            Con.Open()
            Try
                Cmd.ExecuteNonQuery()
            Catch
                MsgBox("Update set customer paid failed", MsgBoxStyle.Critical)
            Finally
                Con.Close()
            End Try
            ' The totals are refreshed only when the flag changed.
            CustAccountsInfo()
        End If

    End Sub
    Private Sub LBCustPayment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstBoxCustPaymentMethods.Click

        ' A method whose name starts or ends with "Cheque" sends focus to the cheque number first.
        ' Any other method sends it straight to the amount.
        If LstBoxCustPaymentMethods.Text.StartsWith("Cheque") = True Or LstBoxCustPaymentMethods.Text.EndsWith("Cheque") = True Then
            TxtCustChequeNo.Focus()
        Else
            TxtCustAmountPaid.Focus()
        End If
        BtnRemoveCustPayment.Enabled = False

    End Sub
    Private Sub TxtCustAmountPaid_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCustAmountPaid.KeyDown

        ' Key code 13 is Enter, so pressing Enter in the amount box records the payment just as
        ' the button does.
        If e.KeyCode = 13 Then EnterCustPayment()

    End Sub
    Private Sub BtnEnterCustPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEnterCustPayment.Click

        EnterCustPayment()

    End Sub
#End Region

End Class

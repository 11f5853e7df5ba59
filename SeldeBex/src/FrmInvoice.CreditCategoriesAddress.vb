' Drives the customer side of the invoice form. Pressing Enter in the account number box loads the
' contact into the invoice and delivery fields. CustPreInv then lists that account's invoices and
' subtracts its recorded payments to show a balance, and CheckCredLim colours the form red when
' the balance passes the credit limit. The key handler must set AccNo and ConIDNo before
' CustPreInv runs, because invoices are matched by account number and payments by contact Id;
' entering a payment reruns CustPreInv so the balance follows. Load_TVcategory builds the category
' tree from backslash-separated descriptions, and Load_DtgDescription lists the products of the
' current invoice row's category, marking the customer's price band.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.IO.Path
Imports System.Drawing
Imports System.Math
Imports System.Threading
Imports System.Net.Mail
Imports System.Net.Mail.LinkedResource
Imports System.Net.Mime.MediaTypeNames
Imports System.IO.File

Partial Public Class FrmInvoice
    Inherits System.Windows.Forms.Form

    '*************************************************
    ' VARIABLES USED IN SUB/MODULES
    '*************************************************

#Region "Invoice Addresses"
    Private Sub BtnEnterPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEnterPayment.Click
        ' The guard is on the account number box, so a payment can only be entered once a customer
        ' has been loaded; leaving early also skips the balance refresh below.
        If TxtCustAccno.Text = Nothing Then
            MsgBox("Please save the invoice before making any paymens", MsgBoxStyle.Information)
            Exit Sub
        Else
            EnterPayment()
        End If
        ' Reloading the account's invoices and payments makes the balance label include the
        ' payment just entered.
        CustPreInv()
    End Sub

    Private Sub DtgPayments_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgPayments.CellClick
        ' The remove button stays disabled until a payment row has been clicked, so a removal
        ' always has a selected row to act on.
        BtnRemovePayment.Enabled = True
    End Sub

    Private Sub LBPayment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstBoxPaymentMethods.SelectedIndexChanged
        ' Entering a payment is only offered once a payment method has been picked from the list.
        BtnEnterPayment.Enabled = True
    End Sub
#End Region

#Region "Credit Limit"


    ''' <summary>
    ''' Builds the balance as the sum of every invoice total for AccNo minus the sum of payments for
    ''' ConIDNo, so both fields must already be set by the account lookup.
    ''' </summary>
    Public Sub CustPreInv()
        'LOAD AND CALCULATE BALANCE
        With DtgPreInv
            .DataSource = Nothing
            .Columns.Clear()
            .Columns.Add("Id", "Id")
            .Columns("Id").Visible = False
            .Columns.Add("Invoice Number", "Invoice Number")
            .Columns("Invoice Number").HeaderText = "Inv No"
            .Columns("Invoice Number").Width = 62
            .Columns.Add("Document Date", "Document Date")
            .Columns("Document Date").HeaderText = "Date"
            .Columns("Document Date").Width = 72
            .Columns.Add("Inc Sell", "Inc Sell")
            .Columns("Inc Sell").HeaderText = "Total"
            .Columns("Inc Sell").Width = 66
            .Columns("Inc Sell").DefaultCellStyle.Format = "c"
            Dim sDirBtn As New DataGridViewCheckBoxColumn()
            With sDirBtn
                .Name = "Paid"
                .Width = 35
                .ReadOnly = True
            End With
            DtgPreInv.Columns.Add(sDirBtn)
        End With
        Dim command As System.Data.OleDb.OleDbDataAdapter
        Dim table As System.Data.DataTable
        command = New System.Data.OleDb.OleDbDataAdapter
        table = New System.Data.DataTable

        ' Clearing the columns lets the DataSource binding below create one column per selected
        ' field, and those columns are then styled by name.
        DtgPreInv.Columns.Clear()

        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        command = New OleDbDataAdapter("SELECT [Id], [Invoice Number], [Document Date], [Inc Sell], [Paid] FROM [tbInvoice] WHERE [Account Number]=? ORDER BY [Invoice Number] DESC", Con)
        ' A Nothing AccNo is sent as an empty string, so the parameter always has a value.
        command.SelectCommand.Parameters.AddWithValue("?", If(AccNo, ""))
        command.Fill(table)
        DtgPreInv.DataSource = table
        With DtgPreInv
            .Columns("Id").Visible = False
            .Columns("Invoice Number").HeaderText = "Inv No"
            .Columns("Invoice Number").Width = 62
            .Columns("Document Date").HeaderText = "Date"
            .Columns("Document Date").Width = 72
            .Columns("Inc Sell").HeaderText = "Total"
            .Columns("Inc Sell").Width = 66
            .Columns("Inc Sell").DefaultCellStyle.Format = "c"
            .Columns("Paid").Width = 35
        End With
        Dim amount As Double
        LblAccBal.Text = String.Format("{0:c}", amount)
        LblAccBal.Text = String.Format("{0:c}", 0.0)   'set account balance to 0 while calculating with price
        Dim rowsno As Integer = 0
        Dim X As Integer = 0
        Dim Total As Double = 0
        ' With no invoices RowCount is 0, the loop does not run and the total stays 0.
        rowsno = DtgPreInv.RowCount - 1
        For X = 0 To rowsno
            ' Example: invoices of 100 and 50 give a total of 150, which is shown as currency
            ' before payments are taken off.
            Total = Double.Parse(Val(Total)) + DtgPreInv.Item("Inc Sell", X).Value
        Next X
        LblAccBal.Text = String.Format("{0:c}", Total)

        'SQL GET SUM OF PAYMENT AMOUNT
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        ' Payments are matched by contact Id rather than account number, so ConIDNo must belong to
        ' the same customer as AccNo.
        Sql = "SELECT SUM([Amount]) AS [Paid] FROM [tbPayments] WHERE [ContactId]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", ConIDNo)
        Con.Open()
        ' SUM always returns one row; with no payments its value is DBNull, which formats to an
        ' empty string.
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Paid = 0  'reset Paid
        Dim PendPay As String
        PendPay = Nothing  'clear PendPay
        If Reader.Read Then
            PendPay = String.Format("{0:c}", Reader("Paid"))
        End If
        Con.Close()
        ' In VB an empty string equals Nothing, so an account with no payments falls into this
        ' branch and Paid becomes a formatted zero.
        If PendPay = Nothing Then
            Paid = String.Format("{0:c}", 0.0)
        Else
            Paid = PendPay
        End If

        If LblAccBal.Text = Nothing Then
            LblAccBal.Text = String.Format("{0:c}", 0.0)
        End If
        ' Both operands are currency strings that VB converts to numbers for the subtraction.
        ' Example: invoices totalling 150 and payments of 40 show a balance of 110.
        LblAccBal.Text = String.Format("{0:c}", LblAccBal.Text - Paid)
    End Sub
    '*************************************************
    ' CHECK IF CUSTOMER IS OVER CREDIT LIMIT
    '*************************************************
    Public Sub CheckCredLim()
        ' Both labels hold currency text, which is converted to Double here, so they must already
        ' hold formatted amounts from the lookup and CustPreInv.
        Dim CredLim As Double = LblCredLim.Text
        Dim Balance As Double = LblAccBal.Text


        ' ''check if a credit limit is set and the account balance is over it
        If LblCredLim.Text <> String.Format("{0:c}", 0.0) AndAlso Val(Balance) > Val(CredLim) Then
            'YES
            LblTotals.ForeColor = Color.Red
            ' The alert only applies when a credit limit is set (not a formatted zero) and the
            ' balance is strictly above it. Example: a limit of 500 with a balance of 620 turns
            ' these labels red, starts the flashing timer and beeps, while a limit of 0 never
            ' alerts.
            LblCreditLimit.ForeColor = Color.Red
            LblCredLim.ForeColor = Color.Red
            LblAccBalance.ForeColor = Color.Red

            LblAccBal.ForeColor = Color.Red 'turn text red
            TimerCredLim.Enabled = True 'start flash
            LblInfo.ForeColor = Color.Red
            LblInfo.Text = "CREDIT LIMIT REACHED"

            Beep()
        Else
            'NO
            LblTotals.ForeColor = Color.Black
            LblCreditLimit.ForeColor = Color.Black
            LblCredLim.ForeColor = Color.Black
            LblAccBalance.ForeColor = Color.Black

            LblAccBal.ForeColor = Color.Black 'turn text black
            ' Stopping the timer here ends any flashing left from a customer who was over their
            ' limit.
            TimerCredLim.Enabled = False 'stop flash
            LblInfo.ForeColor = Color.Black
            ' Clearing the info text also removes any earlier message; the on-stop path in the key
            ' handler writes its own message after calling this method.
            LblInfo.Text = Nothing
        End If
    End Sub
#End Region

#Region "Categories / Description"
    ''' <summary>
    ''' Descriptions are split at the first backslash into a category and a subcategory. Sorting by
    ''' description keeps a category's rows together, so a subcategory is attached to the most
    ''' recently added top-level node. Example: "Tools", "Tools\Drills", "Wood\Oak" give node Tools
    ''' (Col 0) with child Drills, then node Wood (Col 1) with child Oak.
    ''' </summary>
    Public Sub Load_TVcategory() 'load TVcategories and subnodes from database
        Dim Result As String
        ' Col is the index of the last top-level node added; it starts at -1 so the first node
        ' added becomes index 0.
        Dim Col As Integer = -1
        Dim Cat As String = Nothing
        Dim SubCat As String = Nothing
        Dim Main_Node As String = Nothing
        TvCategories.Nodes.Clear()
        Dim Count As Integer

        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Sql = "SELECT [Description] FROM [tbCategories] ORDER BY [Description] Asc"
        Cmd = New OleDbCommand(Sql, Con)

        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        While Reader.Read
            ' Only one column is selected, so Result ends up holding the Description of the
            ' current row.
            For Count = 0 To (Reader.FieldCount - 1) 'Looks for all the data in the selected database
                Result = Reader.Item(Count)
            Next

            ' When a category has no backslash, indexing (1) fails and this statement is skipped,
            ' so SubCat keeps whatever it held before; the resets at the end of each row keep that
            ' Nothing.
            On Error Resume Next
            ' On Error Resume Next stays in effect for the rest of the procedure, so any later
            ' error inside the loop is also passed over.
            Cat = Split(Result, "\", -1, CompareMethod.Binary)(0)         'splits the result at \
            SubCat = Split(Result, "\", -1, CompareMethod.Binary)(1)

            If SubCat = Nothing Then
                TvCategories.Nodes.Add(Cat)
                Main_Node = Cat
                Col += 1
            Else
                ' A subcategory whose category matches the last node is added under it; otherwise
                ' the category node is created together with its first child.
                If Cat = Main_Node Then
                    TvCategories.Nodes.Item(Col).Nodes.Add(SubCat).ToString  'adds subnode to node
                Else
                    TvCategories.Nodes.Add(Cat).Nodes.Add(SubCat).ToString  'adds main node
                    Main_Node = Cat
                    Col += 1
                End If
                SubCat = Nothing
            End If
            Cat = Nothing
            SubCat = Nothing
        End While
        Con.Close()
    End Sub

    Private Sub Load_DtgDescription()
        ' Every failing statement in this procedure is skipped, including the column styling if a
        ' column or price band item does not exist.
        On Error Resume Next

        Dim command As OleDbDataAdapter
        Dim dset As New DataSet

        DtgDescription.Columns.Clear()
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)

        ' The placeholder text in the first invoice row is cleared so it is never sent as a
        ' category name or left in the invoice.
        If DtgInvDetails.Item("Category", 0).Value = "- - Click Here 1st - -" Then
            DtgInvDetails.Item("Category", 0).Value = Nothing
            DtgInvDetails.Item("Description", 0).Value = Nothing
        End If

        Dim strSql As String
        ' When DisplayInStockItems is set, only items with a positive stock count are listed;
        ' discontinued items are always left out.
        If DisplayInStockItems = False Then
            strSql = "SELECT [Stock Code], [Description], [Cost], [In Stock], [VAT Rate], [Location], [Sell], [Sell2], [Sell3], [Id], [Category], [Special Offer], [Link ID 1], [Reorder Level], [Weight] FROM tbProdDesc WHERE [Category]=? AND [Discontinued]=0 ORDER BY [Description] Asc"
        Else
            strSql = "SELECT [Stock Code], [Description], [Cost], [In Stock], [VAT Rate], [Location], [Sell], [Sell2], [Sell3], [Id], [Category], [Special Offer], [Link ID 1], [Reorder Level], [Weight] FROM tbProdDesc WHERE [Category]=? AND [Discontinued]=0 AND [In Stock]>0 ORDER BY [Description] Asc"
        End If
        command = New OleDbDataAdapter(strSql, Con)
        ' The category filter is taken from the invoice row that holds the current cell, so the
        ' list follows whichever row the user is editing.
        command.SelectCommand.Parameters.AddWithValue("?", DtgInvDetails.Item("Category", DtgInvDetails.CurrentCell.RowIndex).FormattedValue)
        command.Fill(dset)
        DtgDescription.DataSource = dset.Tables(0)

        With DtgDescription
            .Columns("Stock Code").HeaderText = "Item Code"
            .Columns("Stock Code").Width = 97
            .Columns("Description").Width = 277
            .Columns("Cost").Visible = False

            .Columns("In Stock").HeaderText = "In"
            ' Moving the stock count to display position 8 places it among the visible columns
            ' rather than where the query put it.
            .Columns("In Stock").DisplayIndex = 8
            .Columns("In Stock").Width = 40
            .Columns("VAT Rate").Visible = False
            .Columns("Location").Visible = False
            .Columns("Sell").Width = 65
            .Columns("Sell").DefaultCellStyle.Format = "c"
            ' The three price column headers take their names from the first three price band
            ' entries, so the combo box must hold at least three items.
            .Columns("Sell").HeaderText = CmbBoxBand.Items(0).ToString
            .Columns("Sell2").Width = 65
            .Columns("Sell2").DefaultCellStyle.Format = "c"
            .Columns("Sell2").HeaderText = CmbBoxBand.Items(1).ToString
            .Columns("Sell3").Width = 65
            .Columns("Sell3").DefaultCellStyle.Format = "c"
            .Columns("Sell3").HeaderText = CmbBoxBand.Items(2).ToString
            .Columns("Id").Visible = False
            .Columns("Category").Visible = False
            .Columns("Special Offer").Visible = False
            .Columns("Link ID 1").Visible = False
            .Columns("Reorder Level").Visible = False
            .Columns("Weight").Visible = False
        End With

        'LOAD PRICE BAND PRICE COLOURS
        If CmbBoxBand.SelectedIndex = 0 Then
            DtgDescription.Columns("Sell").DefaultCellStyle.BackColor = Color.Beige
            DtgDescription.Columns("Sell2").DefaultCellStyle.BackColor = Color.PowderBlue
            DtgDescription.Columns("Sell3").DefaultCellStyle.BackColor = Color.PowderBlue
        End If
        If CmbBoxBand.SelectedIndex = 1 Then
            DtgDescription.Columns("Sell").DefaultCellStyle.BackColor = Color.PowderBlue
            DtgDescription.Columns("Sell2").DefaultCellStyle.BackColor = Color.Beige
            DtgDescription.Columns("Sell3").DefaultCellStyle.BackColor = Color.PowderBlue
        End If
        If CmbBoxBand.SelectedIndex = 2 Then
            DtgDescription.Columns("Sell").DefaultCellStyle.BackColor = Color.PowderBlue
            DtgDescription.Columns("Sell2").DefaultCellStyle.BackColor = Color.PowderBlue
            DtgDescription.Columns("Sell3").DefaultCellStyle.BackColor = Color.Beige
        End If

    End Sub
#End Region

#Region "Load Address Data"
    Private Sub TxtCustAccno_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCustAccno.KeyUp
        ' OnStop starts as False so that an account number with no matching contact is treated as
        ' not on stop.
        Dim OnStop As Object = False
        '------------------------------------------------------------------------------------------------------
        'Creates Connection to the database and selects all datafrom tbContacts where account number is equal
        'to one typed into customer account number box and passes the data to the relevant text boxes
        '------------------------------------------------------------------------------------------------------

        GrpBoxTax.Visible = False   'hide tax checkbox groupbox

        ' The lookup runs only when Enter is pressed, while the tax group box above is hidden on
        ' every key release.
        If e.KeyCode = Keys.Enter Then

            ' Upper-casing the account number means the lookup and the stored AccNo both use the
            ' upper-case form.
            TxtCustAccno.Text = UCase(TxtCustAccno.Text)

            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Sql = "SELECT * FROM tbContacts Where [Account Number]=?"
            Cmd = New OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("?", TxtCustAccno.Text)
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

            Try
            If Reader.Read Then

                ' ConIDNo is the key used later by CustPreInv to total this contact's payments.
                ConIDNo = Reader.Item("Id").ToString
                TxtCustCompName.Text = Reader.Item("Company Name").ToString
                TxtCustName.Text = Reader.Item("Contact Name").ToString
                TxtCustAddress.Text = Reader.Item("Invoice Address").ToString
                TxtCustPostCode.Text = Reader.Item("Invoice PostCode").ToString

                ' The delivery company and contact start as the invoice ones and are overwritten
                ' further down from the delivery columns.
                TxtCustDelCompName.Text = Reader.Item("Company Name").ToString
                TxtCustDelName.Text = Reader.Item("Contact Name").ToString
                TxtCustDelAddress.Text = Reader.Item("Delivery Address").ToString
                TxtCustDelPostCode.Text = Reader.Item("Delivery PostCode").ToString

                TxtCustTelephone.Text = Reader.Item("Telephone").ToString
                TxtCustFax.Text = Reader.Item("Fax").ToString
                TxtCustEmail.Text = Reader.Item("Email Address").ToString

                CustNotes.Text = Reader.Item("Notes").ToString

                CmbBoxBand.Text = Reader.Item("SellNum").ToString
                ' A null credit limit is shown as a formatted zero, which CheckCredLim treats as
                ' no limit set.
                LblCredLim.Text = String.Format("{0:c}", If(IsDBNull(Reader.Item("Credit Limit")), 0.0, CDbl(Reader.Item("Credit Limit")))).ToString()
                TAXExempt = Reader.Item("TAX Exempt").ToString
                PopupNotes.Checked = CBool(Reader.Item("Popup Notes").ToString)

                USCanTax1 = Reader.Item("TAX RATE 1").ToString
                ChkBoxTax1.Checked = USCanTax1

                USCanTax2 = Reader.Item("TAX RATE 2").ToString
                ChkBoxTax2.Checked = USCanTax2

                USCanTax3 = Reader.Item("TAX RATE 3").ToString
                ChkBoxTax3.Checked = USCanTax3

                OnStop = Reader.Item("On Stop").ToString  'check if account is on stop

                TxtCustDelCompName.Text = Reader.Item("Delivery Company Name").ToString
                TxtCustDelName.Text = Reader.Item("Delivery Contact Name").ToString
                TxtCustDelTelephone.Text = Reader.Item("Delivery Telephone").ToString
                TxtCustDelEmail.Text = Reader.Item("Delivery Email Address").ToString

                CustCountry = Reader.Item("Country").ToString

            Else
                ' No contact has this account number, so nothing from the previous customer is kept.
                ' Id 0 belongs to no contact, so no payments are counted against this account.
                ConIDNo = 0
                TAXExempt = Nothing
                TxtCustCompName.Text = Nothing
                TxtCustName.Text = Nothing
                TxtCustAddress.Text = Nothing
                TxtCustPostCode.Text = Nothing
                TxtCustDelCompName.Text = Nothing
                TxtCustDelName.Text = Nothing
                TxtCustDelAddress.Text = Nothing
                TxtCustDelPostCode.Text = Nothing
                TxtCustTelephone.Text = Nothing
                TxtCustFax.Text = Nothing
                TxtCustEmail.Text = Nothing
                TxtCustDelTelephone.Text = Nothing
                TxtCustDelEmail.Text = Nothing
                CustNotes.Text = Nothing
                PopupNotes.Checked = False
                CmbBoxBand.Text = Nothing
                LblCredLim.Text = String.Format("{0:c}", 0.0)
                CustCountry = Nothing
            End If
            Finally
                ' Closing in Finally releases the connection even if reading a column fails.
                Con.Close()
            End Try
            ' ChangeToEdit runs after every lookup, whether or not a contact was found.
            ChangeToEdit()

            If PopupNotes.Checked = True Then
                MsgBox(CustNotes.Text, MsgBoxStyle.Information, "Customer Notes for:- " & TxtCustCompName.Text)
            End If

            If Country = "United States ($)" Or Country = "Canadian ($)" Then
                ' Example: tax rates of 5, 7 and 0 give TaxBand1 = 12, which happens only for the
                ' two listed country settings.
                TaxBand1 = Val(USCanTax1) + Val(USCanTax2) + Val(USCanTax3)
            End If

            ' AccNo must be set before CustPreInv below, which selects invoices by this value.
            AccNo = TxtCustAccno.Text  'used in create pre-invoice
            DtgInvDetails.Focus()


            ' The balance is recalculated here so that the credit limit checks further down
            ' compare up-to-date figures.
            CustPreInv()

            ' A band stored as "0", "1" or "2" selects that price band; an empty value also
            ' matches Case Nothing and selects the first band, and any other value leaves the box
            ' as it is.
            Select Case CmbBoxBand.Text
                Case Nothing
                    CmbBoxBand.Text = Nothing
                    CmbBoxBand.SelectedIndex = 0
                Case "0"
                    CmbBoxBand.Text = Nothing
                    CmbBoxBand.SelectedIndex = 0
                Case "1"
                    CmbBoxBand.Text = Nothing
                    CmbBoxBand.SelectedIndex = 1
                Case "2"
                    CmbBoxBand.Text = Nothing
                    CmbBoxBand.SelectedIndex = 2
            End Select

            ' OnStop holds the On Stop column as text, which is converted for this comparison.
            If OnStop = True Then 'if account is on stop, check label. If true change color.
                TxtCustAccno.BackColor = Color.Red  'highlight account number box
                TxtCustCompName.BackColor = Color.Red
                TxtCustName.BackColor = Color.Red
                TxtCustAddress.BackColor = Color.Red
                TxtCustPostCode.BackColor = Color.Red
                TxtInvNo.BackColor = Color.Red
                TxtInvDate.BackColor = Color.Red
                TxtCustTelephone.BackColor = Color.Red
                TxtCustFax.BackColor = Color.Red
                TxtCustEmail.BackColor = Color.Red
                CmbBoxBand.BackColor = Color.Red
                TxtCustPo.BackColor = Color.Red
                TxtCustRef.BackColor = Color.Red
                TxtFromWhere.BackColor = Color.Red

                ' CheckCredLim runs first so that the on-stop message below replaces whatever info
                ' text it set.
                CheckCredLim()  'also do credit limit check
                LblInfo.ForeColor = Color.Red
                LblInfo.Text = "CUSTOMER ON STOP"
            Else
                ' When the fields are already PowderBlue the recolouring is skipped, but the
                ' credit limit is still checked before leaving.
                If TxtCustAccno.BackColor = Color.PowderBlue Then
                    CheckCredLim() 'also do credit limit check
                    Exit Sub
                End If
                TxtCustAccno.BackColor = Color.PowderBlue  'highlight account number box
                TxtCustCompName.BackColor = Color.PowderBlue
                TxtCustName.BackColor = Color.PowderBlue
                TxtCustAddress.BackColor = Color.PowderBlue
                TxtCustPostCode.BackColor = Color.PowderBlue

                TxtInvNo.BackColor = Color.PowderBlue
                TxtInvDate.BackColor = Color.PowderBlue

                TxtCustTelephone.BackColor = Color.PowderBlue
                TxtCustFax.BackColor = Color.PowderBlue
                TxtCustEmail.BackColor = Color.PowderBlue
                CmbBoxBand.BackColor = Color.PowderBlue
                TxtCustPo.BackColor = Color.PowderBlue
                TxtCustRef.BackColor = Color.PowderBlue
                TxtFromWhere.BackColor = Color.PowderBlue
                CheckCredLim() 'also do credit limit check
            End If

        End If

    End Sub
#End Region
End Class

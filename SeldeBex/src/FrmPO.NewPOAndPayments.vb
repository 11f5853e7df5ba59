Imports System.Data.OleDb
Imports System.Text


Partial Public Class FrmPO
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the PO lines grid from nothing for a blank purchase order. It sets up ten text
    ''' columns, adds one default line, then adds an item-info button column. It then resets the
    ''' supplier, totals, mail and payment controls. Setting POIdNo to 0 means later saves and
    ''' payment updates see the order as not yet stored.
    ''' </summary>
    Public Sub CreateANewPO()


        'Declare variables for creating document lines
        Dim column As DataGridViewTextBoxColumn
        Dim buttonColumn As DataGridViewButtonColumn
        Dim row() As String


        'Declare Grid Object-DtgPODetails
        With DtgPODetails

            'Clear Columns (no current cell first: a grid whose current row was removed keeps no new row on Mono)
            .CurrentCell = Nothing
            ' The current cell is cleared first, then the columns, then the data source is
            ' detached. After this the grid holds only the unbound columns added below, and no
            ' rows from the previously shown PO.
            .Columns.Clear()
            .DataSource = Nothing

            'Add Columns
            .Columns.Add("VAT Percent", "" & Settings.TaxBand1Name & "%")
            ' Widths are given as strings here. VB converts "40" to the Integer the property
            ' expects.
            .Columns("VAT Percent").Width = "40"
            .Columns("VAT Percent").ReadOnly = True
            ' Only this exact country text hides the tax column. Every other setting leaves it
            ' visible.
            If Settings.Country = "United States ($)" Then
                .Columns("VAT Percent").Visible = False
            End If
            'Add Stock Code
            .Columns.Add("Stock Code", "Item Code")
            .Columns.Add("Category", "Category")

            'Add Text Column
            column = New DataGridViewTextBoxColumn

            With column
                .Name = "Description"
                .HeaderText = "Description"
                ' Typed descriptions are cut off at 55 characters.
                .MaxInputLength = 55
                .Width = 225

            End With

            DtgPODetails.Columns.Add(column)

            .Columns.Add("Quantity", "Quantity")
            .Columns("Quantity").Width = "60"
            .Columns.Add("Received", "Received")
            .Columns("Received").Width = "60"
            .Columns.Add("Cost", "Unit")
            .Columns("Cost").Width = "65"
            .Columns.Add("CostTotal", "Net")
            .Columns("CostTotal").Width = "65"
            .Columns("CostTotal").ReadOnly = True
            .Columns.Add("MinusVAT", "-VAT")
            .Columns("MinusVAT").Visible = False
            .Columns.Add("StoreQty", "StoreQty")
            .Columns("StoreQty").Visible = False

            ' Index 4 counts the columns in the order they were added: VAT Percent, Stock Code,
            ' Category, Description, Quantity. So the italic font lands on the Quantity column.
            .Columns(4).DefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Italic)

            'Add Row
            'Add 1 as Default Quantity
            row = New String() {"", "", "", "", "1", "0", "0.00", "0.00", "0.00", 0}

            'Add Row to Grid
            DtgPODetails.Rows.Add(row)

            'Add Button Column
            buttonColumn = New DataGridViewButtonColumn

            ' The default row was added while only the ten text columns existed. Its ten values
            ' line up with them: blanks for the first four, Quantity 1, Received 0, then 0.00 for
            ' Cost, CostTotal and MinusVAT, and 0 for StoreQty. The button column added afterwards
            ' needs no value in that row.
            With buttonColumn
                .Name = "ItemInfo"
                .HeaderText = ""
                .Text = " ?"
                .DefaultCellStyle.Font = New Font("Arial", 6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ToolTipText = "Item Information"
                ' With column text used as the button value, every row shows " ?", including the
                ' row already added.
                .UseColumnTextForButtonValue = True
                .Width = 17
            End With

            DtgPODetails.Columns.Add(buttonColumn)

            'Set Columns to being 'not sortable' by clicking the Column Header
            Dim intColumnCount As Integer
            Dim intColumnLoop As Integer

            ' The count is taken after the button column is added. So every column, the button
            ' included, gets the non-sorting mode.
            intColumnCount = .Columns.Count - 1

            For intColumnLoop = 0 To intColumnCount

                DtgPODetails.Columns(intColumnLoop).SortMode = DataGridViewColumnSortMode.NotSortable

            Next

        End With

        ' Row 0 gets prompt text as cell values. The Description prompt is padded with spaces on
        ' both sides.
        DtgPODetails.Item("Category", 0).Value = "- - Click Here 1st - -"
        DtgPODetails.Item("Description", 0).Value = "                    - - Click Here 2nd - -                    "

        UnLockPO() ' Grid Object is Unlocked in Sub so you can edit the Grid

        BtnPrnPO.Enabled = False  'Disable Print Button
        BtnDelPO.Enabled = False

        BtnLockPO.Enabled = False  'Disable Lock Button
        BtnSavePO.Enabled = True   'Enable Save Button        
        BtnCanSavPO.Enabled = True  'Enable Cancel Save Button
        BtnSuppliers.Enabled = True 'Enable Supplier Button so can get Contact Info. 
        BtnEmailSupp.Enabled = True 'Enable email button
        BtnSuppMap.Enabled = True  'Enable Locate on Map Button
        BtnCopyAddress.Enabled = True 'Enable Copy Address Button

        'Set Controls to Null so Blank
        TxtSuppAccno.Text = Nothing
        TxtSuppCompName.Text = Nothing
        TxtSuppName.Text = Nothing
        TxtSuppAddress.Text = Nothing
        TxtSuppPostCode.Text = Nothing
        TxtSuppTelephone.Text = Nothing
        TxtSuppFax.Text = Nothing
        TxtSuppEmail.Text = Nothing
        TxtPONotes.Text = Nothing

        TxtSerials.Text = Nothing
        TxtPONo.Text = Nothing
        ' Today's date is turned into text using the current culture's short date format.
        TxtPODate.Text = Date.Today
        TxtNetTotal.Text = Nothing
        TxtVAT.Text = Nothing
        TxtTotal.Text = Nothing

        'Turn off Mail Screen Controls
        TxtSubject.Text = Nothing
        TxtBody.Text = Nothing
        TxtFromEmail.Text = Nothing
        BtnSendEmail.Enabled = False
        BtnSuppMap.Enabled = True
        BtnCopyAddress.Enabled = True

        PnlCategory.Visible = False ' Turn off Category Filter
        PnlDescription.Visible = False ' Turn off Description Filter
        ChkBoxPaid.Checked = False
        ChkBoxPaid.Text = "Not Paid"
        ChkBoxReceived.Checked = False
        ' The "c" format shows zero as currency in the current culture.
        LblCredLim.Text = String.Format("{0:c}", 0.0)
        LblAccBal.Text = String.Format("{0:c}", 0.0)
        LblInfo.ForeColor = Color.Black
        LblInfo.Text = Nothing

        'Controls to Default to Zero at start of New Document
        TcPO.SelectedIndex = 1
        TcPODetails.SelectedIndex = 0
        ' POIdNo is written as the POId of each new payment, and UpdatePaidPO uses it to pick the
        ' tbPO row. Resetting it to 0 keeps a new PO from touching the previous one.
        POIdNo = 0
        CustCountry = Nothing

        'Payments Tab
        DtgPayments.DataSource = Nothing
        TxtChequeNo.Text = Nothing
        TxtAmountPaid.Text = Nothing
        ' A plain 0 here makes EnterPayment's first zero test true. Non-refund payments are then
        ' refused until PaymentInfo sets a real amount due.
        LblAmountDue.Text = 0
        LblPOQty.Text = 0
        LblPOQtyRcv.Text = 0
        TxtSuppInvOrd.Text = Nothing
        TxtCustAccno.Text = Nothing

        DtgPODetails.Focus()


    End Sub

    ''' <summary>
    ''' Totals the payments stored for the PO number in TxtPONo and lists them in DtgPayments. It
    ''' then shows TxtTotal minus that sum as the amount due, saves the unclamped figure in
    ''' Remaining, and shows zero when the result is negative.
    ''' </summary>
    Public Sub PaymentInfo()

        'Fill Data Table
        Dim da As OleDbDataAdapter
        Dim ds As New DataSet


        Dim Paid As Object
        ' This local Paid hides the form-level Paid that UpdatePaidPO writes, so nothing here
        ' changes the stored paid flag.
        Paid = 0

        Dim left_Input As String
        ' A blank PO number is replaced with 0. Both queries then look for PONumber 0, and the box
        ' keeps showing 0.
        If TxtPONo.Text = Nothing Then
            TxtPONo.Text = 0
        End If

        DtgPayments.DataSource = Nothing

        'Count Total Paid
        Settings.Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)

        ' SUM over no matching rows still returns one row, holding a null Total.
        Settings.Sql = "SELECT SUM(Amount) as Total " &
                        "FROM [tbPayments] " &
                        "WHERE [PONumber]=?"

        Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("?", TxtPONo.Text)
        Settings.Con.Open()
        'Execute SQL Command
        Dim Items As OleDbDataReader = Settings.Cmd.ExecuteReader()
        If Items.Read() Then
            ' A null Total turns into an empty string. VB treats an empty string as equal to
            ' Nothing, so Paid falls back to 0.
            Paid = Items("Total").ToString()
            If Paid = Nothing Then
                Paid = 0
            End If
        End If
        ' The connection is closed before the adapter runs, because Fill opens and closes the
        ' connection itself.
        Settings.Con.Close()

        'Fill Data Table Final
        da = New OleDbDataAdapter("SELECT [Id], [Method] as [Payment], [MachineID] as [Machine], [PayDate] as [Date], [Amount], [ChequeNumber] as [Chq No] " &
                                  "FROM [tbPayments] " &
                                  "WHERE [PONumber]=?", Settings.Con)
        da.SelectCommand.Parameters.AddWithValue("?", TxtPONo.Text)
        da.Fill(ds)

        'Fill in data Grid Object
        With DtgPayments
            ' The grid's columns come from the query aliases: Id, Payment, Machine, Date, Amount
            ' and Chq No. The lines below refer to those names.
            .DataSource = ds.Tables(0)
            .Columns("Id").Visible = False
            .Columns("Machine").Width = "65"
            .Columns("Machine").Visible = False
            .Columns("Amount").Width = "80"
            .Columns("Amount").DefaultCellStyle.Format = "c"

            .Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Chq No").Width = "72"

        End With

        'Put Zero in Total if Nothing
        If TxtTotal.Text = Nothing Then
            ' A blank total becomes 0 so the subtraction below has a number to work with.
            TxtTotal.Text = 0
        End If

        'Work out Amount Due
        LblAmountDue.Text = String.Format("{0:c}", Double.Parse(Val(TxtTotal.Text - Paid)))

        ' Remaining keeps the due figure before the negative check below. An overpayment is
        ' therefore still visible there after the label shows zero.
        Remaining = LblAmountDue.Text

        'Create NEGATIVE remainder if to pay back (money refunded)
        left_Input = Microsoft.VisualBasic.Left(LblAmountDue.Text, 1)

        ' Only a formatted amount whose first character is "-" counts as negative here. That
        ' amount is shown as zero due.
        If left_Input = "-" Then
            LblAmountDue.Text = String.Format("{0:c}", Double.Parse(Val(0)))
        End If

    End Sub

    ''' <summary>
    ''' Records the selected payment for the current PO. Methods whose name ends in "(-)" skip the
    ''' due and change checks. For all others it stops when nothing is due, and an amount above the
    ''' due figure is cut down to that figure after showing the change. After the insert,
    ''' PaymentInfo recomputes the amount due, and UpdatePaidPO stores Paid or Part Paid.
    ''' </summary>
    Public Sub EnterPayment()

        Dim Method As String
        Method = LstBoxPaymentMethods.SelectedItem

        If Method IsNot Nothing AndAlso Method.EndsWith("(-)") Then
        Else

            ' The two tests match a plain 0, as set by CreateANewPO, and a zero currency string,
            ' as set by PaymentInfo.
            If LblAmountDue.Text = 0.0 Or LblAmountDue.Text = String.Format("{0:c}", 0.0) Then
                Exit Sub
            End If

            'Assign local variables to the screen text values the double value is taken from the string and converted to double for the change and database save.
            Dim doubRemaining As Double
            ' The currency symbol is stripped before the text becomes a Double, for example
            ' "£45.00" becomes 45.
            doubRemaining = Replace(LblAmountDue.Text, Settings.CurrencySymbol, Nothing)
            Dim doubAmountPaid As Double
            If TxtAmountPaid.Text <> Nothing Then doubAmountPaid = Replace(TxtAmountPaid.Text, Settings.CurrencySymbol, Nothing)


            ' Example: 45 due and 50 entered. The message shows change of 5, and the amount box is
            ' overwritten with the due text, so only 45 is saved.
            If doubRemaining < doubAmountPaid Then
                MsgBox("Change " & Settings.CurrencySymbol & (doubAmountPaid - doubRemaining))

                TxtAmountPaid.Text = LblAmountDue.Text
            End If

        End If

        'Now Save the payment(s)
        Dim strSQL As New StringBuilder
        Dim paramList As New ArrayList

        ' Nothing is saved unless both an amount and a payment method are present.
        If TxtAmountPaid.Text = Nothing Or LstBoxPaymentMethods.SelectedItems.Count = 0 Then
            MsgBox("Amount not entered or Payment method not selected")
            Exit Sub
        Else

            ' OleDb parameters are matched by position. The order of paramList must therefore
            ' follow this column list exactly: nine columns, nine markers.
            strSQL.Append("INSERT INTO [tbPayments] ([Method], [MachineId], [Paydate], [Amount], [POId], [PONumber], [ChequeNumber], [ContactId], [Contact Type])")
            strSQL.Append(" VALUES (?,?,?,?,?,?,?,?,?)")
            'add params 
            paramList.Add(LstBoxPaymentMethods.SelectedItem)
            paramList.Add(Settings.ReadSettingsLine("Machine ID = "))
            paramList.Add(DTPPayRecDate.Text).ToString()
            paramList.Add(TxtAmountPaid.Text)
            paramList.Add(POIdNo)
            paramList.Add(TxtPONo.Text)
            paramList.Add(TxtChequeNo.Text)
            paramList.Add(ConIDNo)
            paramList.Add("SUPPLIER")

            Settings.Sql = strSQL.ToString()

            Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database & "")

            Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
            For Each paramValue As Object In paramList
                ' Every value is passed as text, so the database converts it to each column's
                ' type. POIdNo 0 goes in as "0".
                Settings.Cmd.Parameters.AddWithValue("?", String.Format("{0}", paramValue))
            Next

            Settings.Con.Open()
            Try
                Settings.Cmd.ExecuteNonQuery()
                ' The amount box is cleared only when the insert succeeds. On failure the method
                ' returns before any paid status is changed.
                TxtAmountPaid.Text = Nothing
            Catch
                MsgBox("Payment failed", MsgBoxStyle.Critical)
                Exit Sub
            Finally
                Settings.Con.Close()
            End Try

        End If

        ' Recomputing from the database makes the amount due include the payment just inserted.
        PaymentInfo()

        ' A zero due, which includes an overpayment shown as zero, marks the PO paid. Anything
        ' else marks it part paid, for example 60 left on a 100 total. In both cases the box is
        ' ticked, and UpdatePaidPO writes the form-level Paid and PartPaid values.
        If LblAmountDue.Text = String.Format("{0:c}", Double.Parse(Val(0))) Then
            Paid = 1
            PartPaid = 0
            ChkBoxPaid.CheckState = CheckState.Checked
            ChkBoxPaid.Text = "Paid"
            UpdatePaidPO()

        Else
            Paid = 0
            PartPaid = 1
            ChkBoxPaid.CheckState = CheckState.Checked
            ChkBoxPaid.Text = "Part Paid"
            UpdatePaidPO()

        End If


    End Sub

    ''' <summary>
    ''' The button is disabled straight away. It becomes usable again only after another click on a
    ''' payment cell.
    ''' </summary>
    Private Sub BtnRemovePayment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRemovePayment.Click

        BtnRemovePayment.Enabled = False

        If Settings.Restrictions = "" Then
        Else
            'check user settings for restriction on screen
            For Each c As Char In Settings.Restrictions
                ' Any "C" in the user's restriction string blocks payment removal.
                If c = "C" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If

        'Declare local payment variable
        Dim PayID As Object
        Dim answer As MsgBoxResult
        Dim grdRow As Object
        ' The payment to delete is taken from the current cell's row. PayID is the display text of
        ' the hidden Id column.
        grdRow = DtgPayments.Rows(DtgPayments.CurrentCell.RowIndex).Index
        PayID = DtgPayments.Item("Id", grdRow).FormattedValue

        answer = MsgBox("Delete payment?", MsgBoxStyle.YesNo)
        If answer = MsgBoxResult.No Then Exit Sub

        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database & "")
        'command
        Settings.Sql = "DELETE FROM [tbPayments] WHERE [Id]=" & PayID & ""

        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)

        Try
            Settings.Con.Open()
            'run sql
            Settings.Cmd.ExecuteNonQuery()
            Settings.Con.Close()
            Paid = 0

            ChkBoxPaid.CheckState = CheckState.Unchecked

            ' Rows.Count is read before PaymentInfo reloads the grid, so it still includes the
            ' deleted payment. A count of 1 is taken to mean no payments remain.
            If DtgPayments.Rows.Count = 1 Then
                PartPaid = 0
                ChkBoxPaid.CheckState = CheckState.Unchecked
                ChkBoxPaid.Text = "Not Paid"

            Else
                PartPaid = 1
                ChkBoxPaid.CheckState = CheckState.Checked
                ChkBoxPaid.Text = "Part Paid"

            End If

            ' The grid and amount due are refreshed before UpdatePaidPO stores the flags and
            ' recomputes the account balance.
            PaymentInfo()
            UpdatePaidPO()
        Catch
            MsgBox("Delete failed", MsgBoxStyle.Critical)
        Finally
            Settings.Con.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes the form-level Paid and PartPaid values, as quoted text, into the tbPO row whose ID
    ''' is POIdNo. It then recomputes the supplier balance and the credit limit check. That order
    ''' matters because CheckCredLim reads the balance label that YourPrePO fills.
    ''' </summary>
    Public Sub UpdatePaidPO()
        'Changes 'No' to Paid if Customer Pays Invoice in Full

        Settings.Sql = "UPDATE [tbPO] " &
                        "SET [Paid]='" & Paid & "', [Part Paid]='" & PartPaid & "' " &
                        "WHERE [ID]=" & POIdNo & ""

        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database & "")

        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)

        Settings.Con.Open()
        Try
            Settings.Cmd.ExecuteNonQuery()
        Catch
            MsgBox("Update failed", MsgBoxStyle.Critical)
        Finally
            Settings.Con.Close()
        End Try

        YourPrePO()
        CheckCredLim()


    End Sub

    Private Sub TxtAmountPaid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAmountPaid.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' The cheque number is cleared after the attempt whether or not the payment was saved.
            EnterPayment()
            TxtChequeNo.Text = Nothing
        End If
    End Sub

    Private Sub LBPayment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstBoxPaymentMethods.Click

        ' Cheque methods move focus to the cheque number box first, and all others go straight to
        ' the amount.
        If LstBoxPaymentMethods.Text.StartsWith("Cheque") Or LstBoxPaymentMethods.Text.EndsWith("Cheque") Then
            TxtChequeNo.Focus()
        Else
            TxtAmountPaid.Focus()
        End If

    End Sub

    Private Sub BtnEnterPayment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEnterPayment.Click
        EnterPayment()
        ' When a payment is saved, UpdatePaidPO has already run YourPrePO. This call also
        ' refreshes the list when EnterPayment returned early.
        YourPrePO()
    End Sub

    Private Sub DtgPayments_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgPayments.CellClick
        BtnRemovePayment.Enabled = True
    End Sub

    Private Sub LBPayment_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstBoxPaymentMethods.SelectedIndexChanged
        BtnEnterPayment.Enabled = True
    End Sub

    ''' <summary>
    ''' Lists the POs for AccNo, newest first, with their totals and paid flags. The account balance
    ''' is the sum of their Inc Cost values minus every payment stored against ConIDNo.
    ''' </summary>
    Public Sub YourPrePO()

        'YourPrePO Grid
        With DtgPrePO

            .DataSource = Nothing
            .Columns.Clear()

            .Columns.Add("PO Number", "PO Number")
            .Columns("PO Number").HeaderText = "PO No"
            .Columns("PO Number").Width = 62

            .Columns.Add("Document Date", "Document Date")
            .Columns("Document Date").HeaderText = "Date"
            .Columns("Document Date").Width = 72

            .Columns.Add("Inc Cost", "Inc Cost")
            .Columns("Inc Cost").HeaderText = "Total"
            .Columns("Inc Cost").Width = 66
            .Columns("Inc Cost").DefaultCellStyle.Format = "c"
        End With

        'Paid
        Dim PaidCheckbox As New DataGridViewCheckBoxColumn
        With PaidCheckbox
            .Name = "Paid"
            .Width = 35
            .ReadOnly = True
        End With

        DtgPrePO.Columns.Add(PaidCheckbox)

        ' Declare form variables
        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable
        ' The columns built above are removed again before binding. The grid ends up with columns
        ' generated from the query, which are restyled below.
        DtgPrePO.Columns.Clear()

        'Load Grid with Database Query by passing SQL Select
        Settings.Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        da = New OleDb.OleDbDataAdapter("SELECT [PO Number], [Document Date], [Inc Cost], [Paid] " &
                                        "FROM [tbPO] WHERE [Account Number]=? ORDER BY [Id] DESC", Settings.Con)
        ' Joining with "" turns a Nothing AccNo into an empty string, so the parameter always has
        ' a value.
        da.SelectCommand.Parameters.AddWithValue("?", "" & AccNo)
        da.Fill(dt)
        DtgPrePO.DataSource = dt

        With DtgPrePO
            .Columns("PO Number").HeaderText = "PO No"
            .Columns("PO Number").Width = 62
            .Columns("Document Date").HeaderText = "Date"
            .Columns("Document Date").Width = 72

            .Columns("Inc Cost").HeaderText = "Total"
            .Columns("Inc Cost").Width = 66
            .Columns("Inc Cost").DefaultCellStyle.Format = "c"
            .Columns("Paid").Width = 35
        End With

        LblAccBal.Text = String.Format("{0:c}", New Double)
        LblAccBal.Text = String.Format("{0:c}", 0.0)

        Dim intCount As Integer = 0 'Loop
        Dim int As Integer = 0  'Loop
        Dim dblValue As Double = 0 ' Value returned from grid
        ' The loop covers row indexes 0 to RowCount - 1. For example, POs of 100, 50 and 25.50 add
        ' up to 175.50.
        intCount = DtgPrePO.RowCount - 1 'Loop

        ' loop
        For int = 0 To intCount
            ' The running total goes through Val and Double.Parse each time and comes back as the
            ' same number.
            dblValue = Double.Parse(Val(dblValue)) + DtgPrePO.Item("Inc Cost", int).Value
        Next int
        LblAccBal.Text = String.Format("{0:c}", dblValue)

        Dim PA As String

        Settings.Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Sql = "SELECT SUM([Amount]) AS [Paid] " &
                       "FROM [tbPayments] " &
                       "WHERE [ContactId]=" & ConIDNo & ""

        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Con.Open()
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)


        PA = 0
        Dim Paid As String
        Paid = Nothing
        If Settings.Reader.Read() Then
            ' With no matching payments, SUM yields null, and formatting a null gives an empty
            ' string. That string equals Nothing, so PA becomes zero currency.
            Paid = String.Format("{0:c}", Settings.Reader.Item("Paid"))
        End If
        Settings.Con.Close()

        If Paid = Nothing Then
            PA = String.Format("{0:c}", 0.0)
        Else
            PA = Paid
        End If

        If PA = Nothing Then
            PA = String.Format("{0:c}", 0.0)
        End If

        'Take Invoice Total from Account Balance
        If LblAccBal.Text = Nothing Then
            LblAccBal.Text = String.Format("{0:c}", 0.0)
        End If

        ' Payments are taken off the PO total. For example, 175.50 minus 100 paid shows 75.50.
        LblAccBal.Text = String.Format("{0:c}", CDbl(LblAccBal.Text) - CDbl(PA))




    End Sub

    ''' <summary>
    ''' Compares the account balance label with the credit limit label. Over the limit, the credit
    ''' labels turn red, the timer starts, a warning shows, and the method beeps and exits.
    ''' Otherwise everything is set back to black and the timer stops.
    ''' </summary>
    Public Sub CheckCredLim()

        Dim RemCredLim As Double
        Dim RemAccBal As Double
        RemCredLim = LblCredLim.Text
        RemAccBal = LblAccBal.Text


        ' A zero credit limit skips the comparison and falls through to the black reset.
        If LblCredLim.Text = String.Format("{0:c}", 0.0) Then
        ElseIf Val(RemAccBal) > Val(RemCredLim) Then
            LblTotals.ForeColor = Color.Red
            LblCreditLimit.ForeColor = Color.Red
            LblCredLim.ForeColor = Color.Red
            LblAccountBalance.ForeColor = Color.Red
            LblAccBal.ForeColor = Color.Red
            TimerCredLim.Enabled = True
            LblInfo.ForeColor = Color.Red
            LblInfo.Text = "CREDIT LIMIT REACHED"
            Beep()
            Exit Sub
        End If

        LblTotals.ForeColor = Color.Black
        LblCreditLimit.ForeColor = Color.Black
        LblCredLim.ForeColor = Color.Black
        LblAccountBalance.ForeColor = Color.Black
        LblAccBal.ForeColor = Color.Black
        TimerCredLim.Enabled = False
        LblInfo.ForeColor = Color.Black
        LblInfo.Text = Nothing


    End Sub

    'Load Treeview Category
    Public Sub Load_TVcategory()
        ' ControlCounter holds the index of the last top-level node added. It starts at -1 so the
        ' first main category becomes node 0. Categories arrive sorted, so an entry like "Tools"
        ' comes before "Tools\Drills". Sub-categories can then attach to the last main node, or
        ' create a new main node when their main part differs.
        Dim ControlCounter As Integer = -1
        Dim Description As String = Nothing
        Dim Description1 As String = Nothing
        Dim Description2 As String = Nothing
        Dim LastMainCatergory As String = Nothing
        Dim ColumnID As Integer

        'Clear Tree View
        TvCategories.Nodes.Clear()

        Settings.Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)

        Settings.Sql = "SELECT [Description] FROM [tbCategories] ORDER BY [Description] Asc"

        Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)

        Settings.Con.Open()
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        Do While Settings.Reader.Read
            ' Each column in turn is copied into Description, so the value kept is the last
            ' column's, and the query returns only one.
            For ColumnID = 0 To Settings.Reader.FieldCount - 1
                Description = Settings.Reader(ColumnID)
            Next

            ' This is an error trap to prevent null properly errors resulting from an item not being in a category/sub category

            On Error Resume Next

            'Separate the main category from the sub category
            Description1 = Split(Description, "\")(0)
            ' An entry with no "\" splits into one part, so index 1 raises an error. On Error
            ' Resume Next skips that assignment, and Description2 stays Nothing because it is
            ' reset at the end of every pass. Only the first two levels of a path are used.
            Description2 = Split(Description, "\")(1)

            'Checking if the element to be added has a sub category if so add as son if not as mother

            If Description2 = Nothing Then

                TvCategories.Nodes.Add(Description1)


                LastMainCatergory = Description1
                ControlCounter = ControlCounter + 1

            Else

                'Checking if the sub category is for the last main category if so add in otherwise add in main+sub

                If Description1 = LastMainCatergory Then

                    TvCategories.Nodes(ControlCounter).Nodes.Add(Description2).ToString()
                Else

                    TvCategories.Nodes.Add(Description1).Nodes.Add(Description2).ToString()
                    LastMainCatergory = Description1
                    ControlCounter = ControlCounter + 1
                End If
                Description2 = Nothing

            End If
            Description1 = Nothing
            Description2 = Nothing
        Loop

        ' The reader was opened with CloseConnection, and this Close also shuts the connection.
        Settings.Con.Close()



    End Sub ' CATEGORY TREE VIEW BUILDER

End Class

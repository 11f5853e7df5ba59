' Handles supplier payment selection on the contacts form and copies a looked-up contact record
' into the quote, invoice and purchase-order forms. Clicking a purchase order row runs
' DtgSuppPO_MouseUp, which queries that order's cost and payments, writes a balance summary, fills
' in the amount to pay from the selected rows and then calls SuppPayments to list that order's
' payments. The four Fill methods share the form-level Reader and Con. A caller must already have
' run a contact query so that Reader sits before its first row; each method reads one row and
' closes Con. Each fill then colours the target fields red for a contact flagged on stop, or sets
' that form's normal colour.
Imports ATSMS.csASCII
Imports System.Security.Cryptography
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Net.Mail
Imports System.Drawing.Printing

Partial Public Class FrmContacts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after a click on the purchase order grid and builds the text in LblSuppChosenPOTotal in
    ''' three parts: the order number, its cost, and then the balance and the amount already paid.
    ''' </summary>
    Private Sub DtgSuppPO_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DtgSuppPO.MouseUp
        ' Any failing line is skipped and the next one runs, so a failed cost lookup leaves STotal
        ' as Nothing and the label is still built.
        On Error Resume Next
        Dim i As Integer
        Dim x As Integer
        Dim y As Double
        Dim STotal As String = Nothing
        Dim RTotal As String = Nothing
        ' Removing a payment stays off until a row in the payments grid is clicked, which
        ' DtgSuppPayments_CellClick handles.
        BtnRemoveSuppPayment.Enabled = False
        BtnEnterSuppPayment.Enabled = True
        TxtSuppChequeNo.Enabled = True
        TxtSuppAmountPaid.Enabled = True
        'finds out which PO number has been selected and lets user know
        LblSuppChosenPOTotal.Text = "PO number " & DtgSuppPO.Item("PO No", DtgSuppPO.CurrentRow.Index).Value & " is valued at "
        'find the Inc Cost of the chosen PO and update LblSuppChosenPOTotal
        Sql = "SELECT [Inc Cost] FROM [tbPO] WHERE [PO Number]=?"
        ' OleDb binds "?" placeholders by position, so the parameter name passed to AddWithValue
        ' has no effect.
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", DtgSuppPO.Item("PO No", DtgSuppPO.CurrentRow.Index).Value)
        Con.Open()
        ' With CloseConnection, closing the reader also closes Con; Con.Close further down closes
        ' it as well.
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            ' STotal holds the cost as a currency string, not as a number.
            STotal = String.Format("{0:c}", Reader("Inc Cost")).ToString
        End If
        LblSuppChosenPOTotal.Text = LblSuppChosenPOTotal.Text & STotal & ". There is "
        'finds out if there have already been payments against this PO and gives a total
        Sql = "SELECT SUM([Amount]) as [Total] FROM [tbPayments] WHERE [POId]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", DtgSuppPO.Item("Id", DtgSuppPO.CurrentRow.Index).Value)
        ' The payments are matched on the grid's hidden Id column, not on PO No. A SUM over no
        ' matching rows still returns one row, with a DBNull Total, and formatting DBNull gives an
        ' empty string.
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            RTotal = String.Format("{0:c}", Reader("Total")).ToString
        End If
        'updates the LblSuppChosenPOTotal to advise the operator if any payments have been made
        If RTotal = Nothing Then
            ' In VB an empty string equals Nothing, so an order with no payments comes here. For
            ' example, a $500 order reads "...valued at $500.00. There is $500.00 left to pay on
            ' this PO. $0.00 has been paid." STotal is already a string, so the currency format
            ' passes it through unchanged.
            LblSuppChosenPOTotal.Text = LblSuppChosenPOTotal.Text & String.Format("{0:c}", STotal).ToString
            LblSuppChosenPOTotal.Text = LblSuppChosenPOTotal.Text & " left to pay on this PO" _
            & ". " & String.Format("{0:c}", 0.00) & " has been paid."
        Else
            ' The two currency strings are subtracted through late-bound string-to-number
            ' conversion and the result is formatted again. For example, $500.00 cost and $200.00
            ' paid gives "$300.00 left to pay on this PO. $200.00 has been paid."
            LblSuppChosenPOTotal.Text = LblSuppChosenPOTotal.Text & String.Format("{0:c}", (STotal - RTotal)).ToString
            LblSuppChosenPOTotal.Text = LblSuppChosenPOTotal.Text & " left to pay on this PO. " & RTotal & " has been paid."
        End If
        Con.Close()
        'sets the payment field as equal to the total(s) selected in the DtgSuppPO datagrid
        x = DtgSuppPO.Rows.Count - 1
        i = 0
        y = 0
        ' Only when part payment is off, the amount box becomes the sum of Total over the rows
        ' whose PO No cell is selected. Selected rows with totals 120 and 80 give $200.00. With
        ' part payment on, the operator types the amount.
        If ChkBoxSuppPartPayment.Checked = False Then
            Do Until i = x
                If DtgSuppPO.Item("PO No", i).Selected = True Then
                    y = y + DtgSuppPO.Item("Total", i).Value
                End If
                i = i + 1
            Loop
            TxtSuppAmountPaid.Text = String.Format("{0:c}", y)
        End If
        ' Refreshes the payments grid for the current order after the summary is built.
        SuppPayments()
    End Sub

    ''' <summary>
    ''' Loads every payment for the purchase order in the current cell's row into DtgSuppPayments
    ''' and sets its column layout.
    ''' </summary>
    Sub SuppPayments()
        Dim Da As OleDbDataAdapter
        Dim Ds As New DataSet
        DtgSuppPayments.DataSource = Nothing
        ' Puts a new connection to the Jet database file named by Database into the shared Con, so
        ' later code that uses Con works with this connection object.
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Da = New OleDbDataAdapter("SELECT [Id], [Method] as [Payment], [PayDate] as [Date], [Amount], [ChequeNumber] as [Chq]" _
                                  & " FROM [tbPayments] WHERE [POId]=?", Con)
        ' The row is taken from CurrentCell, and its Id value is matched against POId, the same
        ' key the balance query in DtgSuppPO_MouseUp uses.
        Da.SelectCommand.Parameters.AddWithValue("?", DtgSuppPO.Item("Id", DtgSuppPO.CurrentCell.RowIndex).Value)
        ' The data adapter opens the closed connection for the fill and closes it again
        ' afterwards.
        Da.Fill(Ds)
        With DtgSuppPayments
            .DataSource = Ds.Tables(0)
            ' Id stays in the bound table but is hidden from the operator.
            .Columns.Item("Id").Visible = False
            ' The width strings are converted to integers when assigned.
            .Columns.Item("Payment").Width = "75"
            .Columns.Item("Date").Width = "66"
            .Columns.Item("Amount").Width = "59"
            .Columns.Item("Amount").DefaultCellStyle.Format = "c"
            .Columns.Item("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item("Chq").Width = "45"
        End With
    End Sub

    ''' <summary>
    ''' Selecting any payment cell makes the remove button available.
    ''' </summary>
    Private Sub DtgSuppPayments_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgSuppPayments.CellClick
        BtnRemoveSuppPayment.Enabled = True
    End Sub

    ''' <summary>
    ''' Part payment allows one order row at a time and clears the amount, because DtgSuppPO_MouseUp
    ''' no longer fills it in. Turning part payment off allows multi-select again for summed full
    ''' payments.
    ''' </summary>
    Private Sub ChkBoxSuppPartPayment_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxSuppPartPayment.CheckedChanged
        If ChkBoxSuppPartPayment.Checked = True Then
            DtgSuppPO.MultiSelect = False
            TxtSuppAmountPaid.Text = Nothing
        Else
            DtgSuppPO.MultiSelect = True
            TxtSuppAmountPaid.Text = Nothing
        End If
    End Sub

#Region "Customer Functions"

    ''' <summary>
    ''' Copies the first contact row from the shared Reader into the quote form and FrmQuote's
    ''' shared values, works out the US tax band, maps the price band and colours the fields by
    ''' on-stop status.
    ''' </summary>
    Sub FillQuote()
        On Error Resume Next
        Dim CustOnStop As Object = Nothing
        ' Only the first row is used. If the query returned nothing, the quote fields keep their
        ' earlier values and CustOnStop stays Nothing.
        If Reader.Read Then
            FrmQuote.ConIDNo = Reader.Item("Id").ToString
            QuoteForm.TxtCustAccno.Text = Reader.Item("Account Number").ToString
            FrmQuote.AccNo = Reader.Item("Account Number").ToString
            QuoteForm.TxtCustCompName.Text = Reader.Item("Company Name").ToString
            QuoteForm.TxtCustName.Text = Reader.Item("Contact Name").ToString
            QuoteForm.TxtCustAddress.Text = Reader.Item("Invoice Address").ToString
            QuoteForm.TxtCustPostCode.Text = Reader.Item("Invoice PostCode").ToString
            QuoteForm.TxtCustTelephone.Text = Reader.Item("Telephone").ToString
            QuoteForm.TxtCustFax.Text = Reader.Item("Fax").ToString
            QuoteForm.TxtCustEmail.Text = Reader.Item("Email Address").ToString
            FrmQuote.CustNotes.Text = Reader.Item("Notes").ToString
            QuoteForm.CmbBoxBand.Text = Reader.Item("SellNum").ToString
            ' Double.Parse fails on a null credit limit, and that error is skipped, leaving the
            ' label as it was.
            QuoteForm.LblCredLim.Text = String.Format("{0:c}", Double.Parse(Reader.Item("Credit Limit"))).ToString
            FrmQuote.TAXExempt = Reader.Item("TAX Exempt").ToString
            ' The "True"/"False" text is converted to Boolean when assigned to Checked.
            FrmQuote.PopupNotes.Checked = Reader.Item("Popup Notes").ToString
            'looks up tax rate values and if they are true enters them in the QuoteForm checkboxes
            'also enters a value
            'added for countries who use double tax
            QuoteForm.ChkBoxTax1.Checked = Reader.Item("TAX RATE 1").ToString
            QuoteForm.ChkBoxTax2.Checked = Reader.Item("TAX RATE 2").ToString
            QuoteForm.ChkBoxTax3.Checked = Reader.Item("TAX RATE 3").ToString
            'checks if this customer is on stop
            CustOnStop = Reader.Item("On Stop").ToString
            'finds out which country this customer is from and adds it to the field for Footnotes
            FrmQuote.CustCountry = Reader.Item("Country").ToString
        End If
        ' Con is closed here whether or not a row was read.
        Con.Close()
        QuoteForm.GrpBoxTax.Visible = False
        ' Only for the US setting. Val reads the leading number of each rate string, so with boxes
        ' 1 and 3 ticked and rates "5" and "2.5", TaxBand1 becomes 7.5.
        If Country = "United States ($)" Then
            ' USCanTax1 to 3 keep the house rates; the band is the sum of those ticked for the customer.
            TaxBand1 = If(QuoteForm.ChkBoxTax1.Checked, Val(USCanTax1), 0) + If(QuoteForm.ChkBoxTax2.Checked, Val(USCanTax2), 0) + If(QuoteForm.ChkBoxTax3.Checked, Val(USCanTax3), 0)
        End If
        ' Runs after the tax band is set and before the band combo box is mapped.
        QuoteForm.CustPreInv()
        On Error Resume Next
        ' The stored SellNum text "0", "1" or "2" is turned into the matching list selection by
        ' clearing the text and setting SelectedIndex. Any other value stays as plain text.
        If QuoteForm.CmbBoxBand.Text = "0" Then
            QuoteForm.CmbBoxBand.Text = Nothing
            QuoteForm.CmbBoxBand.SelectedIndex = 0
        End If
        If QuoteForm.CmbBoxBand.Text = "1" Then
            QuoteForm.CmbBoxBand.Text = Nothing
            QuoteForm.CmbBoxBand.SelectedIndex = 1
        End If
        If QuoteForm.CmbBoxBand.Text = "2" Then
            QuoteForm.CmbBoxBand.Text = Nothing
            QuoteForm.CmbBoxBand.SelectedIndex = 2
        End If
        ' A late-bound comparison: "True" selects the red on-stop display, while "False" or
        ' Nothing (no row read) selects the normal branch.
        If CustOnStop = True Then
            QuoteForm.TxtCustAccno.BackColor = Color.Red
            QuoteForm.TxtCustCompName.BackColor = Color.Red
            QuoteForm.TxtCustName.BackColor = Color.Red
            QuoteForm.TxtCustAddress.BackColor = Color.Red
            QuoteForm.TxtCustPostCode.BackColor = Color.Red
            QuoteForm.TxtQuoNo.BackColor = Color.Red
            QuoteForm.TxtQuoDate.BackColor = Color.Red
            QuoteForm.TxtCustTelephone.BackColor = Color.Red
            QuoteForm.TxtCustFax.BackColor = Color.Red
            QuoteForm.TxtCustEmail.BackColor = Color.Red
            QuoteForm.CmbBoxBand.BackColor = Color.Red
            QuoteForm.CmbBoxStatus.BackColor = Color.Red
            QuoteForm.TxtCustPo.BackColor = Color.Red
            QuoteForm.TxtToWhere.BackColor = Color.Red
            QuoteForm.CheckCredLim()
            QuoteForm.LblInfo.ForeColor = Color.Red
            QuoteForm.LblInfo.Text = "CUSTOMER ON STOP"
        Else
            ' If the account box is already PowderBlue, the method returns without repainting the
            ' fields or running CheckCredLim.
            If QuoteForm.TxtCustAccno.BackColor = Color.PowderBlue Then
                Exit Sub
            End If
            ' Sets the quote form's normal light-yellow colour, which also clears red left over
            ' from an earlier on-stop customer.
            QuoteForm.TxtCustAccno.BackColor = Color.FromArgb(255, 255, 192)
            QuoteForm.TxtCustCompName.BackColor = Color.FromArgb(255, 255, 192)
            QuoteForm.TxtCustName.BackColor = Color.FromArgb(255, 255, 192)
            QuoteForm.TxtCustAddress.BackColor = Color.FromArgb(255, 255, 192)
            QuoteForm.TxtCustPostCode.BackColor = Color.FromArgb(255, 255, 192)
            QuoteForm.TxtQuoNo.BackColor = Color.FromArgb(255, 255, 192)
            QuoteForm.TxtQuoDate.BackColor = Color.FromArgb(255, 255, 192)
            QuoteForm.TxtCustTelephone.BackColor = Color.FromArgb(255, 255, 192)
            QuoteForm.TxtCustFax.BackColor = Color.FromArgb(255, 255, 192)
            QuoteForm.TxtCustEmail.BackColor = Color.FromArgb(255, 255, 192)
            QuoteForm.CmbBoxBand.BackColor = Color.FromArgb(255, 255, 192)
            QuoteForm.CmbBoxStatus.BackColor = Color.FromArgb(255, 255, 192)
            QuoteForm.TxtCustPo.BackColor = Color.FromArgb(255, 255, 192)
            QuoteForm.TxtToWhere.BackColor = Color.FromArgb(255, 255, 192)
            QuoteForm.CheckCredLim()
        End If
    End Sub

    ''' <summary>
    ''' Does the same work as FillQuote for the invoice form, and also fills in the delivery name,
    ''' address and contact fields.
    ''' </summary>
    Sub FillInvoice()
        On Error Resume Next
        Dim CustOnStop As Object = Nothing
        If Reader.Read Then
            FrmInvoice.ConIDNo = Reader.Item("Id").ToString
            InvoiceForm.TxtCustAccno.Text = Reader.Item("Account Number").ToString
            FrmInvoice.AccNo = Reader.Item("Account Number").ToString
            InvoiceForm.TxtCustCompName.Text = Reader.Item("Company Name").ToString
            InvoiceForm.TxtCustName.Text = Reader.Item("Contact Name").ToString
            InvoiceForm.TxtCustAddress.Text = Reader.Item("Invoice Address").ToString
            InvoiceForm.TxtCustPostCode.Text = Reader.Item("Invoice PostCode").ToString
            ' The delivery company and contact are first set from the invoice names and then
            ' replaced by the delivery columns further down.
            InvoiceForm.TxtCustDelCompName.Text = Reader.Item("Company Name").ToString
            InvoiceForm.TxtCustDelName.Text = Reader.Item("Contact Name").ToString
            InvoiceForm.TxtCustDelAddress.Text = Reader.Item("Delivery Address").ToString
            InvoiceForm.TxtCustDelPostCode.Text = Reader.Item("Delivery PostCode").ToString
            InvoiceForm.TxtCustTelephone.Text = Reader.Item("Telephone").ToString
            InvoiceForm.TxtCustFax.Text = Reader.Item("Fax").ToString
            InvoiceForm.TxtCustEmail.Text = Reader.Item("Email Address").ToString
            FrmInvoice.CustNotes.Text = Reader.Item("Notes").ToString
            InvoiceForm.CmbBoxBand.Text = Reader.Item("SellNum").ToString
            InvoiceForm.LblCredLim.Text = String.Format("{0:c}", Double.Parse(Reader.Item("Credit Limit"))).ToString
            FrmInvoice.TAXExempt = Reader.Item("TAX Exempt").ToString
            FrmInvoice.PopupNotes.Checked = Reader.Item("Popup Notes").ToString
            'looks up tax rate values and if they are true enters them in the InvoiceForm checkboxes
            'also enters a value
            'added for countries who use double tax
            InvoiceForm.ChkBoxTax1.Checked = Reader.Item("TAX RATE 1").ToString
            InvoiceForm.ChkBoxTax2.Checked = Reader.Item("TAX RATE 2").ToString
            InvoiceForm.ChkBoxTax3.Checked = Reader.Item("TAX RATE 3").ToString
            'checks if this customer is on stop
            CustOnStop = Reader.Item("On Stop").ToString
            'enters the delivery details
            InvoiceForm.TxtCustDelCompName.Text = Reader.Item("Delivery Company Name").ToString
            InvoiceForm.TxtCustDelName.Text = Reader.Item("Delivery Contact Name").ToString
            InvoiceForm.TxtCustDelTelephone.Text = Reader.Item("Delivery Telephone").ToString
            InvoiceForm.TxtCustDelEmail.Text = Reader.Item("Delivery Email Address").ToString
            'finds out which country this customer is from and adds it to the field for Footnotes
            FrmInvoice.CustCountry = Reader.Item("Country").ToString
        End If
        Con.Close()
        InvoiceForm.GrpBoxTax.Visible = False
        ' Same rule as in FillQuote: TaxBand1 is the sum of the ticked house rates, and only for
        ' the US setting.
        If Country = "United States ($)" Then
            TaxBand1 = If(InvoiceForm.ChkBoxTax1.Checked, Val(USCanTax1), 0) + If(InvoiceForm.ChkBoxTax2.Checked, Val(USCanTax2), 0) + If(InvoiceForm.ChkBoxTax3.Checked, Val(USCanTax3), 0)
        End If

        InvoiceForm.CustPreInv()
        On Error Resume Next
        If InvoiceForm.CmbBoxBand.Text = "0" Then
            InvoiceForm.CmbBoxBand.Text = Nothing
            InvoiceForm.CmbBoxBand.SelectedIndex = 0
        End If
        If InvoiceForm.CmbBoxBand.Text = "1" Then
            InvoiceForm.CmbBoxBand.Text = Nothing
            InvoiceForm.CmbBoxBand.SelectedIndex = 1
        End If
        If InvoiceForm.CmbBoxBand.Text = "2" Then
            InvoiceForm.CmbBoxBand.Text = Nothing
            InvoiceForm.CmbBoxBand.SelectedIndex = 2
        End If

        ' The same late-bound test as in FillQuote: the text "True" gives red fields and the
        ' on-stop message.
        If CustOnStop = True Then
            InvoiceForm.TxtCustAccno.BackColor = Color.Red
            InvoiceForm.TxtCustCompName.BackColor = Color.Red
            InvoiceForm.TxtCustName.BackColor = Color.Red
            InvoiceForm.TxtCustAddress.BackColor = Color.Red
            InvoiceForm.TxtCustPostCode.BackColor = Color.Red
            InvoiceForm.TxtInvNo.BackColor = Color.Red
            InvoiceForm.TxtInvDate.BackColor = Color.Red
            InvoiceForm.TxtCustTelephone.BackColor = Color.Red
            InvoiceForm.TxtCustFax.BackColor = Color.Red
            InvoiceForm.TxtCustEmail.BackColor = Color.Red
            InvoiceForm.CmbBoxBand.BackColor = Color.Red
            InvoiceForm.TxtCustPo.BackColor = Color.Red
            InvoiceForm.TxtCustRef.BackColor = Color.Red
            InvoiceForm.TxtFromWhere.BackColor = Color.Red
            InvoiceForm.CheckCredLim()
            InvoiceForm.LblInfo.ForeColor = Color.Red
            InvoiceForm.LblInfo.Text = "CUSTOMER ON STOP"
        Else
            ' The colour checked here is the one set below, so once the form shows normal colours
            ' a later fill skips the colour reset but still calls CheckCredLim.
            If InvoiceForm.TxtCustAccno.BackColor = Color.PowderBlue Then
                InvoiceForm.CheckCredLim()
                Exit Sub
            End If
            InvoiceForm.TxtCustAccno.BackColor = Color.PowderBlue
            InvoiceForm.TxtCustCompName.BackColor = Color.PowderBlue
            InvoiceForm.TxtCustName.BackColor = Color.PowderBlue
            InvoiceForm.TxtCustAddress.BackColor = Color.PowderBlue
            InvoiceForm.TxtCustPostCode.BackColor = Color.PowderBlue
            InvoiceForm.TxtInvNo.BackColor = Color.PowderBlue
            InvoiceForm.TxtInvDate.BackColor = Color.PowderBlue
            InvoiceForm.TxtCustTelephone.BackColor = Color.PowderBlue
            InvoiceForm.TxtCustFax.BackColor = Color.PowderBlue
            InvoiceForm.TxtCustEmail.BackColor = Color.PowderBlue
            InvoiceForm.CmbBoxBand.BackColor = Color.PowderBlue
            InvoiceForm.TxtCustPo.BackColor = Color.PowderBlue
            InvoiceForm.TxtCustRef.BackColor = Color.PowderBlue
            InvoiceForm.TxtFromWhere.BackColor = Color.PowderBlue
            InvoiceForm.CheckCredLim()
        End If
    End Sub

    ''' <summary>
    ''' Copies the first supplier row from the shared Reader into the supplier fields of the
    ''' purchase-order form, prepares the form and colours the fields by on-stop status; there is no
    ''' tax or band handling.
    ''' </summary>
    Sub FillSuppPO()
        On Error Resume Next
        Dim CustOnStop As Object = Nothing
        If Reader.Read Then
            FrmPO.ConIDNo = Reader.Item("Id").ToString
            POForm.TxtSuppAccno.Text = Reader.Item("Account Number").ToString
            FrmPO.AccNo = Reader.Item("Account Number").ToString
            POForm.TxtSuppCompName.Text = Reader.Item("Company Name").ToString
            POForm.TxtSuppName.Text = Reader.Item("Contact Name").ToString
            POForm.TxtSuppAddress.Text = Reader.Item("Invoice Address").ToString
            POForm.TxtSuppPostCode.Text = Reader.Item("Invoice PostCode").ToString
            POForm.TxtSuppTelephone.Text = Reader.Item("Telephone").ToString
            POForm.TxtSuppFax.Text = Reader.Item("Fax").ToString
            POForm.TxtSuppEmail.Text = Reader.Item("Email Address").ToString
            ' A null credit limit makes Double.Parse fail, the line is skipped, and the label
            ' keeps its text.
            POForm.LblCredLim.Text = String.Format("{0:c}", Double.Parse(Reader.Item("Credit Limit"))).ToString
            CustOnStop = Reader.Item("On Stop").ToString
        End If
        Con.Close()
        ' YourPrePO runs first, and then focus moves to the detail grid so the operator can start
        ' entering lines.
        POForm.YourPrePO()
        POForm.DtgPODetails.Focus()
        ' An on-stop supplier gets red fields only. Unlike the quote and invoice fills, no credit
        ' check or message follows.
        If CustOnStop = True Then
            POForm.TxtSuppAccno.BackColor = Color.Red
            POForm.TxtSuppCompName.BackColor = Color.Red
            POForm.TxtSuppName.BackColor = Color.Red
            POForm.TxtSuppAddress.BackColor = Color.Red
            POForm.TxtSuppPostCode.BackColor = Color.Red
            POForm.TxtPONo.BackColor = Color.Red
            POForm.TxtPODate.BackColor = Color.Red
            POForm.TxtSuppTelephone.BackColor = Color.Red
            POForm.TxtSuppFax.BackColor = Color.Red
            POForm.TxtSuppEmail.BackColor = Color.Red
        Else
            ' Here the tested colour is the same pink that is set below, so once the fields show
            ' normal colours a later fill skips the repaint.
            If POForm.TxtSuppAccno.BackColor = Color.FromArgb(251, 214, 254) Then
                Exit Sub
            End If
            POForm.TxtSuppAccno.BackColor = Color.FromArgb(251, 214, 254)
            POForm.TxtSuppCompName.BackColor = Color.FromArgb(251, 214, 254)
            POForm.TxtSuppName.BackColor = Color.FromArgb(251, 214, 254)
            POForm.TxtSuppAddress.BackColor = Color.FromArgb(251, 214, 254)
            POForm.TxtSuppPostCode.BackColor = Color.FromArgb(251, 214, 254)
            POForm.TxtPONo.BackColor = Color.FromArgb(251, 214, 254)
            POForm.TxtPODate.BackColor = Color.FromArgb(251, 214, 254)
            POForm.TxtSuppTelephone.BackColor = Color.FromArgb(251, 214, 254)
            POForm.TxtSuppFax.BackColor = Color.FromArgb(251, 214, 254)
            POForm.TxtSuppEmail.BackColor = Color.FromArgb(251, 214, 254)
        End If
    End Sub

    ''' <summary>
    ''' Copies the first customer row from the shared Reader into the delivery-customer fields of
    ''' the purchase-order form and colours them by on-stop status.
    ''' </summary>
    Sub FillCustPO()
        On Error Resume Next
        Dim CustOnStop As Object = Nothing
        If Reader.Read Then
            POForm.TxtCustAccno.Text = Reader.Item("Account Number").ToString
            POForm.TxtCustDelCompName.Text = Reader.Item("Company Name").ToString
            POForm.TxtCustDelName.Text = Reader.Item("Contact Name").ToString
            ' The customer's invoice address and postcode are used as the order's delivery
            ' address.
            POForm.TxtCustDelAddress.Text = Reader.Item("Invoice Address").ToString
            POForm.TxtCustDelPostCode.Text = Reader.Item("Invoice PostCode").ToString
            POForm.TxtCustDelTelephone.Text = Reader.Item("Telephone").ToString
            POForm.TxtCustDelEmail.Text = Reader.Item("Email Address").ToString
            ' Stores the customer's country in FrmPO.CustCountry; no contact Id or account number
            ' is stored on FrmPO here.
            FrmPO.CustCountry = Reader.Item("Country").ToString
            CustOnStop = Reader.Item("On Stop").ToString
        End If
        Con.Close()
        If CustOnStop = True Then
            POForm.TxtCustAccno.BackColor = Color.Red
            POForm.TxtCustDelCompName.BackColor = Color.Red
            POForm.TxtCustDelName.BackColor = Color.Red
            POForm.TxtCustDelAddress.BackColor = Color.Red
            POForm.TxtCustDelPostCode.BackColor = Color.Red
            POForm.TxtCustDelTelephone.BackColor = Color.Red
            POForm.TxtCustDelEmail.BackColor = Color.Red
        Else
            ' As in FillSuppPO, fields that are already pink are not repainted; a red set of
            ' fields is reset to pink.
            If POForm.TxtCustAccno.BackColor = Color.FromArgb(251, 214, 254) Then
                Exit Sub
            End If
            POForm.TxtCustAccno.BackColor = Color.FromArgb(251, 214, 254)
            POForm.TxtCustDelCompName.BackColor = Color.FromArgb(251, 214, 254)
            POForm.TxtCustDelName.BackColor = Color.FromArgb(251, 214, 254)
            POForm.TxtCustDelAddress.BackColor = Color.FromArgb(251, 214, 254)
            POForm.TxtCustDelPostCode.BackColor = Color.FromArgb(251, 214, 254)
            POForm.TxtCustDelTelephone.BackColor = Color.FromArgb(251, 214, 254)
            POForm.TxtCustDelEmail.BackColor = Color.FromArgb(251, 214, 254)
        End If
    End Sub

#End Region

End Class

' Code for the invoice form that sets up the screen on load, fills the invoice list and opens a
' listed invoice on double-click. On load, the country setting picks the label wording, the
' date-picker format and, for the United States and Canada, three tax rates that are read into
' shared variables. Load_InvoiceList binds the list grid to whatever query text FilterInvoicesBy
' holds. A double-clicked row resets the customer and e-mail fields, empties the pre-invoice grid,
' calls Load_Invoice and then switches the buttons to the saved-invoice state. The shared
' FromQuote flag links these paths: a double-click sets it to "No", and Load checks it before
' clearing the customer labels.
Imports System.Data.OleDb

Partial Public Class FrmInvoice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared fields, so there is one value of each for every FrmInvoice instance rather than one
    ''' per form.
    ''' </summary>
    Public Shared PopupNotes As New CheckBox
    Public Shared CustNotes As New TextBox
    ''' <summary>
    ''' An Object compared with the string "No" through late binding, so any other value (as set
    ''' elsewhere) counts as opened from a quote.
    ''' </summary>
    Public Shared FromQuote As Object = "No"
    Public Shared CustCountry As String = Nothing

    Private Sub FrmInvoice_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Hide()
        ' Closing the invoice form also clears its toolbar button's checked state on the main
        ' form.
        FrmMain.TSBInvoice.CheckState = CheckState.Unchecked
        FrmMain.UnCheck_Toolbar_Buttons()
        GC.Collect()
        ' Under Mono, libgdiplus breaks when fonts are released on the finalizer thread while the UI thread draws.
        GC.WaitForPendingFinalizers()
    End Sub

    Private Sub FrmInvoice_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The pole display is refreshed whenever the form begins to close.
        If UsePoleDisplay = True Then
            Call DisplayPoleInfo()
        End If
    End Sub

    Private Sub FrmInvoice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono makes a grid's window only when its tab is first shown and then binds it again,
        ' dropping the headings set on an invoice opened from the list or a quote and working the
        ' totals out from all but its last line; the invoice tab's grids' windows are made first.
        Dim Made As Long = DtgInvDetails.Handle.ToInt64 + DtgPreInv.Handle.ToInt64

        ' A failure while reading the tax rates, such as a missing database or table, is reported
        ' to the user; other failures below are skipped silently. The tax rates and settings then
        ' keep whatever values they held before.
        On Error Resume Next
        If Country = "United States ($)" Then
            DTPPayRecDate.CustomFormat = "MM-dd-yyyy"
            DTPPayRecDate.Format = DateTimePickerFormat.Custom
            LblPostZip.Text = "Zipcode:"
            LblPostZip2.Text = "Zipcode:"
            LblTaxName.Text = TaxBand1Name & ":"
            ' The US checkboxes get fixed State, County and City labels, while the Canadian branch
            ' below uses the configured band names instead.
            ChkBoxTax1.Text = "State" : ChkBoxTax2.Text = "County" : ChkBoxTax3.Text = "City"
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Sql = "SELECT [Rate 1], [Rate 2], [Rate 3] FROM [tbHouseKeeping]"
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If Reader.Read() Then
                ' Only the first row of tbHouseKeeping is read, and the rates are stored as text;
                ' if the table has no rows, the rates keep their old values.
                USCanTax1 = Reader.Item("Rate 1").ToString()
                USCanTax2 = Reader.Item("Rate 2").ToString()
                USCanTax3 = Reader.Item("Rate 3").ToString()
            End If
            Con.Close()
        Else
            LblPostZip.Text = "Postcode:"
            LblPostZip2.Text = "Postcode:"
            LblTaxName.Text = TaxBand1Name & ":"
        End If

        ' For Canada the Else branch above has already set Postcode labels and TaxBand1Name, so
        ' only the tax label is overwritten here, with "TAX:".
        If Country = "Canadian ($)" Then
            LblTaxName.Text = "TAX:"
            ChkBoxTax1.Text = TaxBand1Name
            ChkBoxTax2.Text = TaxBand2Name
            ChkBoxTax3.Text = TaxBand3Name
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Sql = "SELECT [Rate 1], [Rate 2], [Rate 3] FROM [tbHouseKeeping]"
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If Reader.Read() Then
                USCanTax1 = Reader.Item("Rate 1").ToString()
                USCanTax2 = Reader.Item("Rate 2").ToString()
                USCanTax3 = Reader.Item("Rate 3").ToString()
            End If
            Con.Close()
        End If
        ' This check also catches any error raised earlier in Load, and Err holds only the most
        ' recent one, so the message shows the last failure in a chain.
        If Err.Number <> 0 Then
            MsgBox("The tax rates could not be read from the database. " & Err.Description, MsgBoxStyle.Exclamation)
            Err.Clear()
        End If

        Dim ResultsText As String = ReadSettingsLine("Inv Results Text = ")
        ' When the returned text still contains "=", the two default lines are written first and
        ' then read back, so the view list starts at Last 1000.
        If ResultsText.Contains("=") Then
            InsertSettingsLine("Inv Results Text = Last 1000")
            InsertSettingsLine("Inv Results X = 1000")
            CmbBoxViewList.Text = ReadSettingsLine("Inv Results Text = ")
            ShowResultsX = ReadSettingsLine("Inv Results X = ")
        Else
            CmbBoxViewList.Text = ReadSettingsLine("Inv Results Text = ")
            ShowResultsX = ReadSettingsLine("Inv Results X = ")
        End If
        CmbBoxStdFilters.SelectedIndex = 0

        Call Load_Band()
        ' Opening from a quote leaves the info, credit-limit and balance labels as the quote path
        ' set them; otherwise they are reset to empty and zero currency.
        If FromQuote = "No" Then : LblInfo.Text = Nothing : End If
        If FromQuote = "No" Then : LblCredLim.Text = String.Format("{0:c}", 0.0) : End If
        If FromQuote = "No" Then : LblAccBal.Text = String.Format("{0:c}", 0.0) : End If
        ' Countries not listed here or above keep the date picker's designer format.
        If Country = "Europe (€)" Then
            DTPPayRecDate.CustomFormat = "dd-MM-yyyy"
            DTPPayRecDate.Format = DateTimePickerFormat.Custom
        End If
        If Country = "Australian ($)" Or Country = "New Zealand ($)" Then
            DTPPayRecDate.CustomFormat = "d/MM/yyyy"
            DTPPayRecDate.Format = DateTimePickerFormat.Custom
        End If

        ' Only the exact string "True" shows the buttons; any other value, including an empty one,
        ' hides them.
        If FreeFormTextBut = "True" Then
            BtnFFText.Visible = True : BtnTextSpace.Visible = True
        Else
            BtnFFText.Visible = False : BtnTextSpace.Visible = False
        End If

        ' Neither panel is hidden here when its test fails, so it keeps whatever visibility it
        ' already had.
        If Database.EndsWith("SeldeBex Database.sid") Then
            PnlNewInvVids.Visible = True
        End If

        If UseCashDrawer = True Then
            BtnOpenCashDrawer.Visible = True
        End If

    End Sub

    Sub Load_InvoiceList()

        Dim Db_Cmd As OleDbDataAdapter
        Dim Data_Set As New DataTable

        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        ' The adapter's Fill opens and closes the connection itself, so no explicit Open or Close
        ' is needed.
        Db_Cmd = New OleDbDataAdapter("" & FilterInvoicesBy & "", Con)

        Db_Cmd.Fill(Data_Set)
        DtgInvoiceList.DataSource = Data_Set

        ' These lines require the query to return every named column; no error handler is active
        ' in this method.
        DtgInvoiceList.Columns("Id").Visible = False

        DtgInvoiceList.Columns("Invoice Number").HeaderText = "Inv No"
        DtgInvoiceList.Columns("Invoice Number").Width = "52"
        DtgInvoiceList.Columns("Company Name").HeaderText = "Comp / Cust"
        DtgInvoiceList.Columns("Company Name").Width = "175"
        DtgInvoiceList.Columns("Document Date").HeaderText = "Date"
        DtgInvoiceList.Columns("Document Date").Width = "80"
        DtgInvoiceList.Columns("Sell").Visible = False
        DtgInvoiceList.Columns("Inc Sell").HeaderText = "Total"
        DtgInvoiceList.Columns("Inc Sell").Width = "68"
        DtgInvoiceList.Columns("Inc Sell").DefaultCellStyle.Format = "c"
        DtgInvoiceList.Columns("Inc Sell").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DtgInvoiceList.Columns("Printed").Width = "65"
        DtgInvoiceList.Columns("Posted").Width = "65"
        DtgInvoiceList.Columns("Paid").Width = "65"
        DtgInvoiceList.Columns("Account Number").Visible = False
        DtgInvoiceList.Columns("Tax").Visible = False
        If AltDTGColours = True Then
            DtgInvoiceList.AlternatingRowsDefaultCellStyle.BackColor = Color.Linen
        Else
            DtgInvoiceList.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        End If

    End Sub

    Sub Load_Band()

        '' Load Sell Rate Bands into CmbBox on Load
        CmbBoxBand.Items.Add(SellRateBandName1)
        ' Items are appended without clearing, so each call adds three more entries.
        CmbBoxBand.Items.Add(SellRateBandName2)
        CmbBoxBand.Items.Add(SellRateBandName3)

    End Sub


    Private Sub DtgInvoiceList_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgInvoiceList.CellDoubleClick
        If UsePoleDisplay = True Then
            Call DisplayPoleInfo()
        End If

        TxtSubject.Text = Nothing
        TxtBody.Text = Nothing
        TxtFromEmail.Text = Nothing
        BtnSendEmail.Enabled = False
        ' Marks the invoice as opened from the list, so later code takes the non-quote path.
        FromQuote = "No"

        TxtCustAccno.BackColor = Color.PowderBlue : TxtCustCompName.BackColor = Color.PowderBlue : TxtCustName.BackColor = Color.PowderBlue : TxtCustAddress.BackColor = Color.PowderBlue : TxtCustPostCode.BackColor = Color.PowderBlue : TxtInvNo.BackColor = Color.PowderBlue : TxtInvDate.BackColor = Color.PowderBlue : TxtCustTelephone.BackColor = Color.PowderBlue : TxtCustFax.BackColor = Color.PowderBlue : TxtCustEmail.BackColor = Color.PowderBlue : CmbBoxBand.BackColor = Color.PowderBlue : TxtCustPo.BackColor = Color.PowderBlue : TxtFromWhere.BackColor = Color.PowderBlue
        LblCredLim.Text = String.Format("{0:c}", 0.0) : LblAccBal.Text = String.Format("{0:c}", 0.0)

        If DtgPreInv.Rows.Count >= 1 Then
            ' Once enabled, Resume Next stays active for the rest of this handler, including
            ' errors that Load_Invoice does not handle; it is enabled only when the grid has rows.
            On Error Resume Next
            DtgPreInv.Rows.Clear()
            DtgPreInv.Columns.Clear()
        End If

        Call Load_Invoice()

        ' The swap happens only when cancel-save is enabled, meaning an edit was in progress;
        ' otherwise the button states are left as they are.
        If BtnCanSavInv.Enabled = True Then
            BtnPrnInv.Enabled = True
            BtnDelInv.Enabled = True
            BtnPostInv.Enabled = True
            BtnRefund.Enabled = True
            BtnEmailCust.Enabled = True
            BtnSaveInv.Enabled = False
            BtnCanSavInv.Enabled = False
        End If

    End Sub

End Class

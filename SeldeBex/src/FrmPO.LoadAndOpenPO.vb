' Sets up the purchase-order form and loads a chosen order into it from a Jet database over OleDb.
' On load, the form sets country-specific labels, the tax rate and the date format from Settings,
' and seeds or reads the saved results-view choice. Load_POList fills the order list grid from the
' SQL text held in FilterPOBy. Double-clicking a row in that list rebuilds the details grid, reads
' the order's lines, the supplier contact, the header fields and an optional customer delivery
' contact, then runs the total, credit and count helpers and switches to the details tab.
' Settings.Con, Cmd and Reader are shared, and each step reassigns or reopens them in turn, so the
' queries run one after another.
Imports System.Data.OleDb

Partial Public Class FrmPO
    Inherits System.Windows.Forms.Form

    Private Sub FrmPO_Load(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                                Handles MyBase.Load

        ' Only the United States and Canadian branches refresh Settings.TaxBand1 from
        ' HouseTaxRate; other countries keep the stored rate. In the US a band name of "TAX" shows
        ' as "TAXES:".
        If Settings.Country = "United States ($)" Then
            LblPostZip.Text = "Zipcode:"
            LblPostZip2.Text = "Zipcode:"
            LblTaxName.Text = Settings.TaxBand1Name + "ES:"

            Settings.TaxBand1 = HouseTaxRate()

        ElseIf Settings.Country = "Canadian ($)" Then

            ' This text is overwritten a few lines down, so the Canadian label ends as the band
            ' name followed by a colon.
            LblTaxName.Text = "TAXES:"
            Settings.TaxBand1 = HouseTaxRate()

            LblPostZip.Text = "Postcode:"
            LblPostZip2.Text = "Postcode:"

            LblTaxName.Text = Settings.TaxBand1Name + ":"
        Else
            LblPostZip.Text = "Postcode:"
            LblPostZip2.Text = "Postcode:"
            LblTaxName.Text = Settings.TaxBand1Name + ":"
        End If

        Dim ResultsText As String = Settings.ReadSettingsLine("PO Results Text = ")

        ' When the value read back contains "=", the defaults "Last 1000" and 1000 are inserted
        ' before reading again. Both branches then set the combo text and ShowResultsX from the
        ' same two settings lines.
        If ResultsText.Contains("=") = True Then

            Settings.InsertSettingsLine("PO Results Text = Last 1000")
            Settings.InsertSettingsLine("PO Results X = 1000")
            CmbBoxViewList.Text = Settings.ReadSettingsLine("PO Results Text = ")
            ShowResultsX = Settings.ReadSettingsLine("PO Results X = ")
        Else
            CmbBoxViewList.Text = Settings.ReadSettingsLine("PO Results Text = ")
            ShowResultsX = Settings.ReadSettingsLine("PO Results X = ")
        End If

        CmbBoxFilters.SelectedIndex = 0
        LblInfo.Text = Nothing

        LblCredLim.Text = String.Format("{0:c}", 0)
        LblAccBal.Text = String.Format("{0:c}", 0)

        ' Countries not matched by these three tests keep the picker's existing format.
        If Settings.Country = "United States ($)" Then

            DTPPayRecDate.CustomFormat = "MM-dd-yyyy"
            DTPPayRecDate.Format = DateTimePickerFormat.Custom
        End If

        If Settings.Country = "Europe (€)" Then

            DTPPayRecDate.CustomFormat = "dd-MM-yyyy"
            DTPPayRecDate.Format = DateTimePickerFormat.Custom
        End If

        If Settings.Country = "Australian ($)" Or Settings.Country = "New Zealand ($)" Then

            DTPPayRecDate.CustomFormat = "d/MM/yyyy"
            DTPPayRecDate.Format = DateTimePickerFormat.Custom
        End If

        ' The setting is compared as the string "True", so any other text hides both buttons.
        If Settings.FreeFormTextBut = "True" Then

            BtnFFText.Visible = True
            BtnTextSpace.Visible = True
        Else
            BtnFFText.Visible = False
            BtnTextSpace.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' FilterPOBy must hold a complete SELECT. The formatting below indexes columns by name, so the
    ''' query must return Id, PO Number, Company Name, Document Date, Cost, Inc Cost, Printed,
    ''' Posted, Paid, Account Number and Tax, or the lookup throws.
    ''' </summary>
    Sub Load_POList()

        Dim dtTableList As New DataTable
        Dim dtadOrdersList As OleDbDataAdapter

        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" + Settings.Database)

        ' The adapter's Fill opens the closed connection itself and closes it again afterwards, so
        ' no explicit Open is needed here.
        dtadOrdersList = New OleDbDataAdapter("" & FilterPOBy & "", Settings.Con)
        dtadOrdersList.Fill(dtTableList)

        DtgPOList.DataSource = dtTableList

        ' Hidden columns stay in the grid, so the double-click handler can still read the Id and
        ' the account number by position.
        DtgPOList.Columns("Id").Visible = False

        DtgPOList.Columns("PO Number").HeaderText = "PO No"
        DtgPOList.Columns("PO Number").Width = "52"
        DtgPOList.Columns("Company Name").HeaderText = "Supplier"
        DtgPOList.Columns("Company Name").Width = "175"
        DtgPOList.Columns("Document Date").HeaderText = "Date"
        DtgPOList.Columns("Document Date").Width = "80"
        DtgPOList.Columns("Cost").Visible = False
        DtgPOList.Columns("Inc Cost").HeaderText = "Total"
        DtgPOList.Columns("Inc Cost").Width = "68"
        DtgPOList.Columns("Inc Cost").DefaultCellStyle.Format = "c"
        DtgPOList.Columns("Inc Cost").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DtgPOList.Columns("Printed").Width = "65"
        DtgPOList.Columns("Posted").Width = "65"
        DtgPOList.Columns("Posted").HeaderText = "Received"
        DtgPOList.Columns("Paid").Width = "65"
        DtgPOList.Columns("Account Number").Visible = False
        DtgPOList.Columns("Tax").Visible = False

        If Settings.AltDTGColours Then
            DtgPOList.AlternatingRowsDefaultCellStyle.BackColor = Color.Linen
        Else
            DtgPOList.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        End If

    End Sub

    Private Sub DtgPOList_CellDoubleClick(ByVal sender As Object, _
                                          ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                                          Handles DtgPOList.CellDoubleClick

        ' From here on, any runtime error makes execution continue with the next statement instead
        ' of leaving the handler.
        On Error Resume Next

        TxtSubject.Text = Nothing
        TxtBody.Text = Nothing
        TxtFromEmail.Text = Nothing
        BtnSendEmail.Enabled = False
        LblCredLim.Text = String.Format("{0:c}", 0)
        LblAccBal.Text = String.Format("{0:c}", 0)

        If DtgPrePO.Rows.Count >= 1 Then

            On Error Resume Next
            DtgPrePO.Rows.Clear()
            DtgPrePO.Columns.Clear()

        End If

        ' These running totals are reset so the sum built from the Net cells further down starts
        ' from zero for the new order.
        Total = 0
        VATTotal = 0
        Cost = 0
        TxtCustAccno.Text = Nothing
        TxtChequeNo.Text = Nothing

        ' With an empty list the form stays cleared and nothing is loaded.
        If DtgPOList.RowCount = 0 Then

            Exit Sub

        End If

        ' The cell positions follow the column order of the FilterPOBy query: 0 is the Id used as
        ' DocumentId for the lines, 1 is the PO number, and 9 is the supplier account. A True in
        ' column 7 locks the form against edits.
        POIdNo = DtgPOList(0, DtgPOList.CurrentCell.RowIndex).Value
        TxtPONo.Text = DtgPOList(1, DtgPOList.CurrentCell.RowIndex).Value

        AccNo = DtgPOList(9, DtgPOList.CurrentCell.RowIndex).Value

        If DtgPOList(7, DtgPOList.CurrentCell.RowIndex).Value = True Then

            LockPO()
        Else
            UnLockPO()
        End If
        ' Clearing the columns also removes every row, so the row index RowNo used below starts at
        ' 0 for the first line added.
        With DtgPODetails

            ' No current cell first: a grid whose current row was removed keeps no new row on Mono.
            .CurrentCell = Nothing
            .Columns.Clear()

            ' The header follows the tax band name; for example, "VAT" gives "VAT%". The US hides
            ' this column.
            .Columns.Add("VAT Percent", "" & Settings.TaxBand1Name & "%")
            .Columns("VAT Percent").Width = "40"
            .Columns("VAT Percent").ReadOnly = True

            If Settings.Country = "United States ($)" Then
                .Columns("VAT Percent").Visible = False
            End If

            .Columns.Add("Stock Code", "Item Code")

            .Columns.Add("Category", "Category")

            ' An explicit text-box column is used so the description can be capped at 55
            ' characters on input.
            Dim TXT As New DataGridViewTextBoxColumn
            With TXT

                .Name = "Description"
                .HeaderText = "Description"
                .MaxInputLength = 55
                .Width = 225

            End With

            DtgPODetails.Columns.Add(TXT)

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

            ' StoreQty receives the Received value when the order is loaded, so it holds the
            ' received quantity as first read, alongside the editable Received column.
            .Columns.Add("StoreQty", "StoreQty")
            .Columns("StoreQty").Visible = False

            ' Index 4 is the Quantity column (VAT Percent, Stock Code, Category and Description
            ' come first), so quantities show in italics.
            .Columns.Item(4).DefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Italic)

            Dim BTN As New DataGridViewButtonColumn
            With BTN

                .Name = "ItemInfo"
                .HeaderText = ""
                .Text = " ?"
                .DefaultCellStyle.Font = New Font("Arial", 6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ToolTipText = "Item Information"
                .UseColumnTextForButtonValue = True
                .Width = 17

            End With

            ' The column order matters because each row is added as a positional array of ten
            ' values. The button column comes last and takes its text from the column itself.
            DtgPODetails.Columns.Add(BTN)
            ' Prevent Sort On All Columns
            Dim columnCount As Integer = .Columns.Count - 1

            Dim columnIndex As Integer = 0

            ' Every column is made non-sortable, so clicking a header never reorders the lines.
            While columnIndex <= columnCount

                .Columns(columnIndex).SortMode = DataGridViewColumnSortMode.NotSortable

                columnIndex += 1

            End While
        End With

        DtgPODetails.Columns("Cost").DefaultCellStyle.Format = "c"

        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" + Settings.Database)

        ' POIdNo is concatenated straight into the SQL as a number. Ordering by Id keeps the lines
        ' in the order they were stored.
        Settings.Sql = "SELECT [Stock Code], [Category], [Description], [Notes], [Quantity], [Received], [Cost], [VAT Percent] FROM [tbPOPart]" & _
                        " WHERE [DocumentId]=" & POIdNo & " ORDER BY [Id] ASC"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Con.Open()
        ' With CloseConnection, closing the reader also closes Settings.Con.
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        Dim RowNo As Integer

        Do While Settings.Reader.Read

            Dim TaxVal
            Dim StockCode
            Dim Category
            Dim Desc
            Dim Qty
            Dim Received
            Dim Cost
            Dim VATPercent

            StockCode = Settings.Reader("Stock Code").ToString
            Category = Settings.Reader("Category").ToString
            Desc = Settings.Reader("Description").ToString
            Qty = Settings.Reader("Quantity").ToString
            Received = Settings.Reader("Received").ToString
            Cost = Settings.Reader("Cost").ToString
            VATPercent = Settings.Reader("VAT Percent").ToString

            ' The values map one-to-one onto the columns: VAT Percent, Stock Code, Category,
            ' Description, Quantity, Received, Cost, Net (0 for now), MinusVAT (0) and StoreQty
            ' (Received).
            Dim row As String() = New String() {VATPercent, StockCode, Category, _
                Desc, Qty, Received, Cost, 0, 0, Received}

            With DtgPODetails.Rows

                .Add(row)

            End With

            Dim Quantity As Double = DtgPODetails.Item("Quantity", RowNo).Value
            Dim GetCost As Double = DtgPODetails.Item("Cost", RowNo).Value

            ' Net is quantity times unit cost; for example, 3 × 2.50 gives "7.5", stored as text.
            DtgPODetails.Item("CostTotal", RowNo).Value = (Quantity * GetCost).ToString

            TaxVal = (Quantity * GetCost)

            ' Only lines with a 0 tax percent get MinusVAT, set to the Net value times TaxBand1 /
            ' 100. For example, 7.5 at a band of 20 gives 1.5. All other lines keep 0.
            If DtgPODetails.Item("VAT Percent", RowNo).Value.ToString = 0 Then

                DtgPODetails.Item("MinusVAT", RowNo).Value = (DtgPODetails.Rows(RowNo).Cells("CostTotal").Value.ToString * Settings.TaxBand1 / 100)

            End If

            Dim TotNetGBP As Double = 0
            Dim VatMinused As Double = 0
            Dim VATTotal As Double = 0

            Dim myValue As Double

            On Error Resume Next

            ''NEGATIVE

            If Strings.Left(TotNetGBP, 2) = "0-" Then

                TotNetGBP = Split(TotNetGBP, "-")(1)
                TotNetGBP = "-" & TotNetGBP
            End If

            myValue = Double.Parse(Val(TotNetGBP))
            TotNetGBP = (myValue.ToString & DtgPODetails.Item("CostTotal", RowNo).Value.ToString)

            myValue = Double.Parse(Val(VatMinused))
            VatMinused = (myValue.ToString & DtgPODetails.Item("MinusVAT", RowNo).Value.ToString)

            On Error GoTo 0              ' Turns error checking off.

            RowNo = RowNo + 1

        Loop

        Settings.Con.Close()

        Dim CalculatesDt As New DataTable

        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" + Settings.Database)
        Dim CalcSql As String = "SELECT [VAT Percent], [Stock Code], [Category], [Description], [Quantity], [Sell], (Sell * Quantity) as SubTotal" & _
                                " FROM [tbInvoicePart]" & _
                                " WHERE [DocumentId]=" & POIdNo & ""
        Dim CalcDa As New OleDbDataAdapter(CalcSql, Settings.Con)

        Dim Calcds As New DataSet
        CalcDa.Fill(Calcds)

        ' Total is rebuilt by adding each row's Net cell and is stored back as currency-formatted
        ' text on every pass.
        For RowNo = 0 To DtgPODetails.RowCount - 1
            Total = String.Format("{0:c}", Double.Parse(Val(Total)) + DtgPODetails.Item("CostTotal", RowNo).Value)

        Next

        LblAccBal.Text = String.Format("{0:c}", 0)

        ' OleDb matches "?" placeholders by position, so the parameter name is ignored. If(AccNo,
        ' String.Empty) passes an empty string when AccNo is Nothing.
        Settings.Sql = "SELECT [Contact Name], [Email Address], [Credit limit] FROM [tbContacts] WHERE [Account Number]=?"

        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("@AccountNumber", If(AccNo, String.Empty))

        Settings.Con.Open()

        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        If Settings.Reader.Read Then

            TxtSuppName.Text = Settings.Reader("Contact Name").ToString
            TxtSuppEmail.Text = Settings.Reader("Email Address").ToString
            LblCredLim.Text = String.Format("{0:c}", Settings.Reader("Credit Limit")).ToString

        End If

        ' The header row is found by PO number, with the text box value converted through Val,
        ' rather than by the Id used for the lines.
        Settings.Sql = "SELECT [Company Name], [Account Number], [Document Date], [Mailing Address], [Mailing PostCode], [Telephone], [Fax], [Notes], [ContactId], [Cost], [Inc Cost], [Printed], [Posted], [Paid], [Serial Numbers], [Supp InvOrd Number], [Cust Acc Number], [Part Paid] FROM [tbPO] WHERE [PO Number]=?"

        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("@PONumber", Val(TxtPONo.Text))

        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        If Settings.Reader.Read Then

            TxtSuppCompName.Text = Settings.Reader("Company Name").ToString
            TxtSuppAccno.Text = Settings.Reader("Account Number").ToString
            TxtPODate.Text = String.Format("{0:d}", Settings.Reader("Document Date")).ToString
            TxtSuppAddress.Text = Settings.Reader("Mailing Address").ToString
            TxtSuppPostCode.Text = Settings.Reader("Mailing PostCode").ToString
            TxtSuppTelephone.Text = Settings.Reader("Telephone").ToString
            TxtSuppFax.Text = Settings.Reader("Fax").ToString
            TxtPONotes.Text = Settings.Reader("Notes").ToString
            ConIDNo = Settings.Reader("ContactId").ToString
            TxtNetTotal.Text = String.Format("{0:c}", Settings.Reader("Cost")).ToString
            TxtTotal.Text = String.Format("{0:c}", Settings.Reader("Inc Cost")).ToString
            ' The field text "True" or "False" is converted by Visual Basic into the Boolean the
            ' check box needs.
            ChkBoxPrinted.Checked = Settings.Reader("Printed").ToString
            ChkBoxReceived.Checked = Settings.Reader("Posted").ToString
            ChkBoxPaid.Checked = Settings.Reader("Paid").ToString
            TxtSerials.Text = Settings.Reader("Serial Numbers").ToString
            TxtSuppInvOrd.Text = Settings.Reader("Supp InvOrd Number").ToString
            TxtCustAccno.Text = Settings.Reader("Cust Acc Number").ToString

            ' Part Paid
            If ChkBoxPaid.Checked = True Then

                ChkBoxPaid.Text = "Paid"
                ChkBoxPaid.CheckState = CheckState.Checked

            ElseIf Settings.Reader("Part Paid").ToString = ChkBoxPaid.Checked Then

                ChkBoxPaid.Text = "Not Paid"
                ChkBoxPaid.CheckState = CheckState.Unchecked

            ElseIf Settings.Reader("Part Paid").ToString = True Then

                ChkBoxPaid.Text = "Part Paid"
                ChkBoxPaid.CheckState = CheckState.Checked

            Else

                If ChkBoxPaid.Checked = False Then

                    ChkBoxPaid.Text = "Not Paid"
                    ChkBoxPaid.CheckState = CheckState.Unchecked
                End If
            End If

        End If

        Settings.Con.Close()

        ' The two currency texts are converted implicitly and subtracted to get the tax. For
        ' example, 120.00 − 100.00 shows as 20.00 in currency format.
        TxtVAT.Text = String.Format("{0:c}", TxtTotal.Text - TxtNetTotal.Text)

        ' An empty customer account clears the delivery fields. Otherwise the customer's invoice
        ' address and contact details fill them.
        If TxtCustAccno.Text = Nothing Then

            TxtCustDelCompName.Text = Nothing
            TxtCustDelName.Text = Nothing
            TxtCustDelAddress.Text = Nothing
            TxtCustDelPostCode.Text = Nothing
            TxtCustDelTelephone.Text = Nothing
            TxtCustDelEmail.Text = Nothing
            CustCountry = Nothing
        Else

            Settings.Sql = "SELECT * FROM [tbContacts] WHERE [Account Number]=?"

            Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Cmd.Parameters.AddWithValue("@AccountNumber", TxtCustAccno.Text)

            Settings.Con.Open()

            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)

            If Settings.Reader.Read Then

                TxtCustDelCompName.Text = Settings.Reader("Company Name").ToString
                TxtCustDelName.Text = Settings.Reader("Contact Name").ToString
                TxtCustDelAddress.Text = Settings.Reader("Invoice Address").ToString
                TxtCustDelPostCode.Text = Settings.Reader("Invoice PostCode").ToString
                TxtCustDelTelephone.Text = Settings.Reader("Telephone").ToString
                TxtCustDelEmail.Text = Settings.Reader("Email Address").ToString
                CustCountry = Settings.Reader("Country").ToString
            End If

            Settings.Con.Close()

        End If

        BtnPrnPO.Enabled = True
        BtnAccInfo.Enabled = True
        BtnEmailSupp.Enabled = True
        BtnSuppMap.Enabled = True
        BtnCopyAddress.Enabled = True

        DtgPayments.DataSource = Nothing

        ' These helpers run only after the grids and header fields above have been filled for the
        ' selected order.
        YourPrePO()
        CheckCredLim()
        ItemCountOrdered()
        ItemCountReceived()

        PnlCategory.Visible = False
        PnlDescription.Visible = False

        TxtAmountPaid.Text = Nothing
        ' The view switches to the second tab page with its first details page showing.
        TcPO.SelectedIndex = 1
        TcPODetails.SelectedIndex = 0

        DtgPODetails.Focus()

        'SAVE BUTTONS
        If BtnCanSavPO.Enabled = True Then
            BtnPrnPO.Enabled = True
            BtnDelPO.Enabled = True
            BtnEmailSupp.Enabled = True
            BtnSavePO.Enabled = False
            BtnCanSavPO.Enabled = False
        End If

    End Sub

    Private Sub BtnNewPO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNewPO.Click

        ' Focus moves to the supplier company name once the new order has been created.
        CreateANewPO()
        TxtSuppCompName.Focus()

    End Sub

End Class

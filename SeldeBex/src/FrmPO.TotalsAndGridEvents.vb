Imports System.Data.OleDb
Imports System.Net.Mail
Imports PopupControl
Imports PleaseWait

Partial Public Class FrmPO
    Inherits System.Windows.Forms.Form

    Private Sub TimerSearch_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        On Error Resume Next 'an error is raised without this line if program closed while search still active
        Dim Ds As New DataSet

        ' The placeholder line is cleared before results arrive so its text is not left in the
        ' first order line.
        If DtgPODetails.Item("Category", 0).Value = "- - Click Here 1st - -" Then
            DtgPODetails.Item("Category", 0).Value = Nothing
            DtgPODetails.Item("Description", 0).Value = Nothing
        End If

        'Get Search text from textbox and load all matching records
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        ' Jet binds "?" parameters by position, not by name, so the one value added below fills
        ' the LIKE; discontinued items are never listed.
        Dim sda As New OleDbDataAdapter("SELECT [Stock Code], [Description], [Cost], [In Stock], [VAT Rate], [Category], [Id], [Reorder Level] FROM tbProdDesc WHERE [Description] LIKE ? AND [Discontinued]=0 ORDER BY [Description] Asc", Con)
        ' Spaces become wildcards, so "red pen" is sent as "%red%pen%" and matches descriptions
        ' holding both words in that order with anything between.
        sda.SelectCommand.Parameters.AddWithValue("?", "%" & Replace(TxtSearchDescription.Text, " ", "%") & "%")

        sda.Fill(Ds)
        DtgDescription.DataSource = Ds.Tables(0)

        With DtgDescription
            .Columns("Stock Code").HeaderText = "Item Code"
            .Columns("Stock Code").Width = CInt("97")
            .Columns("Description").Width = CInt("277")
            .Columns("Cost").Width = CInt("65")
            .Columns("Cost").ReadOnly = True 'stop editing of item cells
            .Columns("Cost").DefaultCellStyle.Format = "c" 'Set to Currency format
            .Columns("In Stock").HeaderText = "In"
            .Columns("In Stock").DisplayIndex = 7 'Change column position (start at 0)
            .Columns("In Stock").Width = CInt("40")
            .Columns("VAT Rate").Visible = False
            .Columns("Category").Visible = False
            .Columns("Id").Visible = False
            .Columns("Reorder Level").Visible = False
        End With

        ' RowCount - 2 is the last data row, because the grid keeps an empty new row at the
        ' bottom; column 3 is the column the free-text line writes its description into.
        DtgPODetails.CurrentCell = DtgPODetails.Item(3, DtgPODetails.Rows.Count - 2)
        ' The timer turns itself off, so each search runs once per time the timer is enabled.
        TimerSearch.Enabled = False

    End Sub

    Sub Load_PaymentMethod()
        On Error Resume Next
        Dim RecordCount As Integer = -1
        Dim Str1 As String = Nothing

        LstBoxPaymentMethods.Items.Clear()

        'Pick up Inserted default Payment Types from Settings.vb
        For Each Str1 In PaymentTypes
            ' Exact text match on the stored country name decides the spelling shown.
            If Country = "United States ($)" Then
                LstBoxPaymentMethods.Items.Add(Replace(Str1, "Cheque", "Check")) 'Replace default UK spelling cheque with American check
            Else
                LstBoxPaymentMethods.Items.Add(Str1)
            End If
        Next
        Str1 = Nothing
        'Pick up Added Payment Types
        Sql = "SELECT [Method] FROM [tbPaymentMethod] ORDER BY [Method] Asc"
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()

        ' CloseConnection closes Con as soon as the reader is closed.
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        While Reader.Read
            Dim i As Integer
            ' Only one column is selected, so Str1 ends up holding the Method value.
            For i = 0 To Reader.FieldCount - 1
                Str1 = Reader.Item(i)
            Next i
            LstBoxPaymentMethods.Items.Add(Str1)

            RecordCount = RecordCount + 1
        End While
        Con.Close()

    End Sub

    Private Sub BtnPrintPO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrnPO.Click
        ' Ticked as soon as the button is clicked, before the print form appears.
        ChkBoxPrinted.Checked = True 'Tick Print check box when clicked

        ' These values are set before the print form is created and shown, so it finds them when
        ' it opens.
        FrmPrintPO.Total = TxtTotal.Text
        FrmPrintPO.PODate = TxtPODate.Text
        FrmPrintPO.PONo = TxtPONo.Text
        FrmPrintPO.InvOrdNo = TxtSuppInvOrd.Text
        FrmPrintPO.CustAccNo = TxtSuppAccno.Text
        FrmPrintPO.CustCompName = TxtSuppCompName.Text
        FrmPrintPO.CustName = TxtSuppName.Text
        FrmPrintPO.CustAddress = TxtSuppAddress.Text
        FrmPrintPO.CustAddressLines = TxtSuppAddress.Lines
        FrmPrintPO.CustPostCode = TxtSuppPostCode.Text
        FrmPrintPO.Notes = TxtPONotes.Text

        FrmPrintPO.CustDelCompName = TxtCustDelCompName.Text
        FrmPrintPO.CustDelName = TxtCustDelName.Text
        FrmPrintPO.CustDelAddress = TxtCustDelAddress.Text
        FrmPrintPO.CustDelAddressLines = TxtCustDelAddress.Lines
        FrmPrintPO.CustDelPostCode = TxtCustDelPostCode.Text

        FrmPrintPO.CustCountry = CustCountry

        'Show Printing Page
        Dim PrintPO As New FrmPrintPO
        ' Gives the print form a reference back to this order form.
        PrintPO.POForm = Me 'Assign inherits properties
        PrintPO.Show(Me)
    End Sub

    Sub CalculateDtgGrandTotal()
        On Error Resume Next
        Dim y As Integer = Nothing 'for loop
        Dim CostTotal As Double = Nothing
        Dim GrandTotal As Double = Nothing
        Dim GrandMinusVat As Double = Nothing

        Total = Nothing
        VATTotal = Nothing

        ' With three order lines plus the new row, RowCount is 4 and the loop runs over rows 0 to
        ' 2.
        For y = 0 To DtgPODetails.RowCount - 2 'take away one from row count because starts from 0 for Rows.count

            'Add all Total Cell columns together
            CostTotal = CostTotal + DtgPODetails.Item("CostTotal", y).Value
            ' This sum becomes VATTotal, which GetTotals subtracts from the VAT figure.
            GrandMinusVat = GrandMinusVat + DtgPODetails.Item("MinusVAT", y).Value
        Next

        Total = CostTotal 'GrandTotalText
        VATTotal = GrandMinusVat
    End Sub

    Sub ItemCountOrdered() 'Count all items ordered
        Dim y As Integer = Nothing
        Dim QtyCount As Integer
        ' Same row range as the totals loop, leaving out the empty new row.
        For y = 0 To DtgPODetails.RowCount - 2
            'Add cell columns together
            QtyCount = QtyCount + DtgPODetails.Item("Quantity", y).Value
        Next
        LblPOQty.Text = QtyCount
    End Sub

    Sub ItemCountReceived()
        Dim y As Integer = Nothing 'for loop

        Dim QtyCount As Integer

        For y = 0 To DtgPODetails.RowCount - 2
            'Add cell columns together
            QtyCount = QtyCount + DtgPODetails.Item("Received", y).Value
        Next

        LblPOQtyRcv.Text = QtyCount
    End Sub

    Sub GetTotals()
        'Catch Total from DtgGrandTotal for further VAT calculation
        On Error Resume Next
        TxtNetTotal.Text = Val(Total)
        ' VAT is the full band rate on the net total less the summed MinusVAT column, e.g. Total
        ' 200, TaxBand1 20, VATTotal 5 gives 40 - 5 = 35.
        TxtVAT.Text = Double.Parse(CStr(Total * TaxBand1 / 100)) - VATTotal
        ' Total1 and Total2 are read back while both boxes still hold plain numbers, so the
        ' currency formatting below has to come after these two reads.
        Dim Total1 As Double = TxtNetTotal.Text 'Grand Total without VAT
        Dim Total2 As Double = TxtVAT.Text 'Total VAT
        TxtVAT.Text = String.Format("{0:c}", Total2) 'Apply Currency format
        TxtTotal.Text = String.Format("{0:c}", Total1 + Total2) 'Total (GrandTotal) with VAT. Apply Currency format
        TxtNetTotal.Text = String.Format("{0:c}", Val(Total)) 'Must be kept after all Total 1 and 2 calculations
    End Sub

    Private Sub DtgPODetails_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgPODetails.CellClick
        Show_Panels()
    End Sub

    Private Sub DtgPODetails_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgPODetails.CellDoubleClick
        PnlCategory.Visible = False
        PnlDescription.Visible = False
    End Sub

    Private Sub DtgPODetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtgPODetails.KeyDown
        If e.KeyCode = Keys.Enter Then
            Show_Panels()
        End If
    End Sub

    Private Sub TvCategories_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TvCategories.KeyDown
        'Catch Enter Key and Esc key
        On Error GoTo L0
        If e.KeyCode = Keys.Enter Then
            ' Enter has already moved the current cell one row down, so the category goes to the
            ' row above, the one the user was on.
            DtgPODetails.Item(DtgPODetails.CurrentCell.ColumnIndex, DtgPODetails.CurrentCell.RowIndex - 1).Value = TvCategories.SelectedNode.FullPath
            PnlCategory.Visible = False
            DtgPODetails.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            PnlCategory.Visible = False
            DtgPODetails.Focus()
        End If

        Exit Sub
' Reached when the row above does not exist, e.g. on the first row; an error raised inside this
' handler is not trapped again and goes to the caller.
L0:
        'Used when list is empty and cell is empty
        DtgPODetails.Item(DtgPODetails.CurrentCell.ColumnIndex, DtgPODetails.CurrentCell.RowIndex).Value = TvCategories.SelectedNode.FullPath
        PnlCategory.Visible = False
        DtgPODetails.Focus()
    End Sub

    Private Sub DtgPODetails_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgPODetails.CellContentClick
        'If Quantity or Cost or In touched, reflect these changes in serial cell columns
        CalculateDtgSubTotal()
        CalculateDtgGrandTotal()
        GetTotals()
    End Sub

    Private Sub BtnAccInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAccInfo.Click 'Supplier Account Information
        'Value passed via ComLine to FrmContacts. Needs to be public with Shared keyword.
        If TxtSuppAccno.Text = Nothing Then
            MsgBox("Account number box is empty", MsgBoxStyle.Information)
        Else
            Dim SuppCont As New FrmContacts

            SuppCont.MdiParent = FrmMain
            ' Set before Show and DisplayInfo so the contacts form picks the right supplier
            ' record.
            FrmContacts.SuppAccno = TxtSuppAccno.Text 'RefNo is used on frmcontacts for relevant cust acc no on search window on load

            SuppCont.TcContacts.SelectedIndex = 1 'Fire FrmContacts in Supplier TAB

            SuppCont.Show()
            SuppCont.DisplayInfo() 'Display frmcontacts record info
            FrmMain.Current_ActiveMdiChild()
        End If
    End Sub

    Private Sub BtnCustAccInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCustAccInfo.Click 'Customer Address Info
        'Value passed via ComLine to FrmContacts. Needs to be public with Shared keyword
        If TxtCustAccno.Text = Nothing Then
            MsgBox("Account number box is empty", MsgBoxStyle.Information)
        Else
            Dim CompInfo As New FrmContacts

            CompInfo.MdiParent = FrmMain
            FrmContacts.CustAccNo = TxtCustAccno.Text 'A_No is used on frmcontacts for relevant cust acc no on search window on load

            CompInfo.TcContacts.SelectedIndex = 0 'Fire FrmContacts in Customer TAB

            CompInfo.Show()
            CompInfo.DisplayInfo() 'Display frmcontacts record info
        End If
    End Sub

    Private Sub TvCategory_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TvCategories.DoubleClick
        With DtgPODetails 'Writes to last cell column if double clicked in empty list and blank cell. Removes clicking a level down into rows
            If .Item("Category", .CurrentCell.RowIndex).Value = Nothing Then 'Accepts nothing in the Category column of new added row (due to (CurrentCell.RowIndex) being on next None row
                ' Two rows means one order line plus the new row, so the current row is the one to
                ' fill.
                If .Rows.Count = 2 Then
                    .Item(.CurrentCell.ColumnIndex, .CurrentCell.RowIndex).Value = TvCategories.SelectedNode.FullPath
                ' Blank lines are added with a Cost text of "0.00", so such a row is treated as
                ' the line being filled.
                ElseIf .Item("Cost", .CurrentCell.RowIndex).Value = "0.00" Then
                    .Item(.CurrentCell.ColumnIndex, .CurrentCell.RowIndex).Value = TvCategories.SelectedNode.FullPath
                Else
                    .Item(.CurrentCell.ColumnIndex, .CurrentCell.RowIndex - 1).Value = TvCategories.SelectedNode.FullPath
                End If
            Else 'Default PO Form record category info
                .Item(.CurrentCell.ColumnIndex, .CurrentCell.RowIndex).Value = TvCategories.SelectedNode.FullPath
            End If
        End With
        PnlCategory.Visible = False
        DtgPODetails.Focus()
    End Sub

    Private Sub DtgPODetails_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtgPODetails.KeyUp
        On Error Resume Next

        ' Arrow keys only move between cells and never trigger a lookup or recalculation.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Then
            Exit Sub
        End If

        'Find Stock Code on Enter
        If e.KeyCode = Keys.Enter And DtgPODetails.CurrentCell.ColumnIndex = 1 Then
            ' As with the category panel, Enter has already moved down a row, so the stock code is
            ' read from the row above the current cell.
            If DtgPODetails.Item("Stock Code", DtgPODetails.CurrentCell.RowIndex - 1).Value = Nothing Then Exit Sub
            Call FindByStkCode()
        End If

        'If Quantity or Cost or In touched, reflect these changes in serial cell columns
        If e.KeyCode = Keys.Enter And DtgPODetails.CurrentCell.ColumnIndex = 4 Then
            ' Enter in column 4 refreshes the line, the order totals, VAT and the ordered count in
            ' that order, since each step reads what the one before wrote.
            CalculateDtgSubTotal()
            CalculateDtgGrandTotal()
            GetTotals()
            ItemCountOrdered()
            Show_Panels()
        End If

        'Same as above for Received Qty
        If e.KeyCode = Keys.Enter And DtgPODetails.CurrentCell.ColumnIndex = 5 Then
            ' Enter in column 5 only changes the received count; no cost total depends on it.
            ItemCountReceived()
            Show_Panels()
        End If

        'Same as above for Cost
        If e.KeyCode = Keys.Enter And DtgPODetails.CurrentCell.ColumnIndex = 6 Then
            CalculateDtgSubTotal()
            CalculateDtgGrandTotal()
            GetTotals()
            Show_Panels()
        End If
    End Sub

    Private Sub BtnSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSuppliers.Click
        ' FromForm is set before the contacts form is created and shown, so it is in place when
        ' that form loads.
        FrmContacts.FromForm = "POSupplier" 'Dictates whether customer information is loaded in FrmContacts. If not, for users with no supplier details, FrmContacts customer information details will load automatically in Delivery Address box causing confusion.

        Dim PSIBox As New FrmContacts 'Supplier BUTTON option (which loads a new frmCompany)
        PSIBox.MdiParent = FrmMain
        PSIBox.POForm = Me 'Mode = 1 is added to double click and rowheader click options in order to send Supplier details here instead of Search window
        'Disable Customer Tab in SupDetails
        PSIBox.TcContacts.TabPages.Remove(PSIBox.TpcCustomers)
        PSIBox.TcContacts.TabPages.Remove(PSIBox.TpcOtherContacts)
        ' After the two tabs are removed, index 1 counts only the tab pages that are left.
        PSIBox.TcContacts.SelectedIndex = 1 'Fire FrmContacts in Supplier TAB

        PSIBox.Show()
        ' The filter is set after Show, once the contacts form has loaded.
        PSIBox.CmbBoxContFilter.SelectedIndex = 2
        PSIBox.CmbBoxContFilter.Text = "Suppliers/Vendors"
        PSIBox.TcContacts.TabPages(1).Text = "Contact List"
        PSIBox.TxtSearchCompName.Focus()
        FrmMain.Current_ActiveMdiChild()
        ChangeToEdit()
        CheckCredLim()
    End Sub

    Private Sub BtnCustomers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCustomers.Click
        FrmContacts.FromForm = "POCustomer" 'Dictates whether customer information is loaded in FrmContacts. If not, for users with no supplier details, FrmContacts customer information details will load automatically in Delivery Address box causing confusion.
        Dim PSIBox As New FrmContacts 'Supplier BUTTON option (which loads a new frmCompany)
        PSIBox.MdiParent = FrmMain
        PSIBox.POForm = Me 'Mode = 1 is added to double click and rowheader click options in order to send Supplier details here instead of Search window
        'Disable Supplier Tab in SupDetails
        PSIBox.TcContacts.TabPages.Remove(PSIBox.TpcSuppliers)
        PSIBox.TcContacts.TabPages.Remove(PSIBox.TpcOtherContacts)
        PSIBox.TcContacts.SelectedIndex = 1 'Fire FrmContacts in Customer list TAB

        PSIBox.Show()
        PSIBox.CmbBoxContFilter.SelectedIndex = 1
        PSIBox.CmbBoxContFilter.Text = "Customers"
        PSIBox.TcContacts.TabPages(1).Text = "Contact List"
        ChangeToEdit()
    End Sub

    Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        Load_POList()
    End Sub

    Private Sub BtnDateTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDateTime.Click
        ' Date.Now is written in the current culture's date and time format.
        TxtPONotes.Text += vbNewLine & Date.Now & vbNewLine
        TxtPONotes.Focus()
    End Sub

    Private Sub DtgPODetails_RowsRemoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DtgPODetails.RowsRemoved
        'If Quantity or Cost or In touched, reflect these changes in serial cell columns
        CalculateDtgSubTotal()
        CalculateDtgGrandTotal()
        GetTotals()
    End Sub

    Private Sub BtnEmailDelCust_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEmailDelCust.Click
        On Error Resume Next
        If TxtCustDelEmail.Text = Nothing Then Exit Sub
        ' A mailto address passed to Process.Start opens the default mail program.
        Dim url As String = "mailto:" & TxtCustDelEmail.Text & ""
        Process.Start(url)
    End Sub

    Private Sub BtnCopyAmount_Click(sender As Object, e As EventArgs) Handles BtnCopyAmount.Click
        ' The amount due may hold a raw "0" or a currency-formatted zero; either way nothing is
        ' copied.
        If LblAmountDue.Text = "0" Or LblAmountDue.Text = String.Format("{0:c}", 0) Then
            Exit Sub
        Else
            TxtAmountPaid.Text = LblAmountDue.Text
        End If
    End Sub

    Private Sub BtnItemInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnItemInfo.Click
        On Error Resume Next
        'Information button (must load FrmStock.Load_Item FIRST, BEFORE setting Stock Item to editable
        FrmStock.ItemIdNo = CInt(DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Id").Value.ToString)
        FrmStock.StockCode = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Stock Code").Value.ToString

        Dim Letter As Char
        ' Restrictions is a string of letters; "J" here blocks viewing an item and adding one, "E"
        ' blocks deleting.
        If Restrictions = "" Then
            'No restrictions
        Else
            For Each Letter In Restrictions
                If Letter = "J" Then
                    MsgBox("Sorry " & Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If

        Dim StockForm As New FrmStock
        StockForm.MdiParent = FrmMain
        StockForm.TcStock.SelectedIndex = 1 'Fire FrmStock in Item Tab
        StockForm.Show()
        StockForm.Load_Item() 'Load Item Info on Item Tab (frmStock)

        PnlDescription.Visible = False
        DtgPODetails.Focus()
    End Sub

    Private Sub BtnDelItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelItem.Click
        On Error GoTo L0
        Dim Letter As Char
        If Restrictions = "" Then
            'No restrictions
        Else
            For Each Letter In Restrictions
                If Letter = "E" Then
                    MsgBox("Sorry " & Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If

        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)

        ' The user confirms before the connection is opened; No leaves the database untouched.
        Dim DelItem As MsgBoxResult = MsgBox("Delete item " & DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Description").Value.ToString & ".", MsgBoxStyle.YesNo)
        If DelItem = MsgBoxResult.No Then
            Exit Sub
        End If

        Con.Open()
        ' The same Id from the selected row is used for the product, its pictures and its specs;
        ' a failing statement stops the ones after it and the user is told.
        Sql = "DELETE FROM [tbProdDesc] WHERE [ID]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", CInt(DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Id").Value.ToString))
        Cmd.ExecuteNonQuery()

        Sql = "DELETE FROM [tbProdPics] WHERE [ProdDesc_Id]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", CInt(DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Id").Value.ToString))
        Cmd.ExecuteNonQuery()

        Sql = "DELETE FROM [tbSpecs] WHERE [ProdDesc_Id]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", CInt(DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Id").Value.ToString))
        Cmd.ExecuteNonQuery()
        Con.Close()

        PnlDescription.Visible = False
        DtgPODetails.Focus()
        Exit Sub
L0:
        If Con IsNot Nothing Then Con.Close()
        MsgBox("The item could not be deleted. " & Err.Description, MsgBoxStyle.Exclamation)
    End Sub

    Private Sub BtnNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNewItem.Click
        Dim Letter As Char
        If Restrictions = "" Then
            'No restrictions
        Else
            For Each Letter In Restrictions
                If Letter = "J" Then
                    MsgBox("Sorry " & Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If

        Dim NewProd As New FrmStock
        NewProd.MdiParent = FrmMain
        NewProd.TcStock.SelectedIndex = 1
        NewProd.ResetButtonsToSave()
        NewProd.ClearItemInfo()
        NewProd.EnableEdit()
        NewProd.TxtStockCode.Enabled = True
        NewProd.TcStock.SelectedIndex = 1 'Very important. Need to keep. 
        NewProd.Show()

        PnlDescription.Visible = False
        DtgPODetails.Focus()
    End Sub

    Private Sub BtnCloseCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCloseCategory.Click
        PnlCategory.Visible = False
        DtgPODetails.Focus()
    End Sub

    Private Sub BtnCloseDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCloseDescription.Click
        PnlDescription.Visible = False
        DtgPODetails.Focus()
    End Sub

    Private Sub BtnColourLegend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnColourLegend.Click
        FrmPOColGuide.PicBoxLineColour.BackColor = Color.FromArgb(251, 214, 254)
        FrmPOColGuide.Show()
    End Sub

    Private Sub TcPODetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TcPODetails.Click
        ' Tab 4 only loads payment methods once, while the list is still empty, and needs a
        ' supplier account number.
        If TcPODetails.SelectedIndex = 4 Then
            If TxtSuppAccno.Text = Nothing Then Exit Sub
            If LstBoxPaymentMethods.Items.Count = 0 Then Load_PaymentMethod()
            PaymentInfo()
        End If
    End Sub

    Private Sub BtnSuppMap_Click(sender As Object, e As EventArgs) Handles BtnSuppMap.Click
        If TxtSuppPostCode.Text = Nothing Then Exit Sub
        FrmBrowser.Hide()
        FrmBrowser.MdiParent = FrmMain
        ' The map searches for a route from the company's address to the supplier postcode.
        FrmBrowser.WebBrowser.Url = New System.Uri("http://maps.google.co.uk/maps?q=" & UrCompanyAddress5 & " to " & TxtSuppPostCode.Text & "")
        FrmBrowser.Show()
    End Sub

    Private Sub BtnCustDelMap_Click(sender As Object, e As EventArgs) Handles BtnCustDelMap.Click
        If TxtCustDelPostCode.Text = Nothing Then Exit Sub
        FrmBrowser.Hide()
        FrmBrowser.MdiParent = FrmMain
        FrmBrowser.WebBrowser.Url = New System.Uri("http://maps.google.co.uk/maps?q=" & UrCompanyAddress5 & " to " & TxtCustDelPostCode.Text & "")
        FrmBrowser.Show()
    End Sub

    Private Sub BtnCopyAddress_Click(sender As Object, e As EventArgs) Handles BtnCopyAddress.Click
        If TxtSuppName.Text = Nothing Then
            ' The contact name line is left out when empty, so the copied address has no blank
            ' line.
            Clipboard.SetDataObject(TxtSuppCompName.Text & vbNewLine & TxtSuppAddress.Text & vbNewLine & TxtSuppPostCode.Text, True)
        Else
            Clipboard.SetDataObject(TxtSuppCompName.Text & vbNewLine & TxtSuppName.Text & vbNewLine & TxtSuppAddress.Text & vbNewLine & TxtSuppPostCode.Text, True)
        End If
    End Sub

    Private Sub BtnCopyDelAddress_Click(sender As Object, e As EventArgs) Handles BtnCopyDelAddress.Click
        If TxtCustDelName.Text = Nothing Then
            Clipboard.SetDataObject(TxtCustDelCompName.Text & vbNewLine & TxtCustDelAddress.Text & vbNewLine & TxtCustDelPostCode.Text, True)
        Else
            Clipboard.SetDataObject(TxtCustDelCompName.Text & vbNewLine & TxtCustDelName.Text & vbNewLine & TxtCustDelAddress.Text & vbNewLine & TxtCustDelPostCode.Text, True)
        End If
    End Sub

    Private Sub BtnFFText_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFFText.Click
        On Error Resume Next

        Dim ArrFFText() As String
        Dim ArrBlank() As String

        Dim DtgRowCount As Integer
        DtgRowCount = DtgPODetails.RowCount

        ' Stops before any row is indexed when the grid has no rows.
        If DtgPODetails.RowCount = 0 Then Exit Sub

        Dim FFTextInBox
        ' Cancel and an empty entry both return an empty string and end the routine below.
        FFTextInBox = InputBox("Enter item description less than 55 characters.", "New item line description")

        'Add blank row to grid (due to starting from 0 row equal to total row number)
        If FFTextInBox.Length = 0 Then Exit Sub

        ' The placeholder row is dropped, or else a trailing blank line (no VAT Percent, Cost
        ' "0.00") is dropped, so the text line takes its place.
        If DtgPODetails.Item("Category", 0).Value = "- - Click Here 1st - -" Then
            DtgPODetails.Rows.RemoveAt(0)
        ElseIf DtgPODetails.Item("VAT Percent", DtgRowCount - 2).Value = Nothing And DtgPODetails.Item("Cost", DtgRowCount - 2).Value = "0.00" Then
            DtgPODetails.Rows.RemoveAt(DtgRowCount - 2)
        End If

        ' Values are in grid column order, eleven in all; Strings.Left cuts the text to 55
        ' characters whatever the user typed.
        ArrFFText = New String() {"0", "BLANK", "MANUAL TEXT", "" & Strings.Left(FFTextInBox, 55) & "", "1", "0.00", "0.00", "0.00", "0.00", "0.00", "0.00"}

        ' A fresh blank line follows the text line, so the grid always ends with an empty line for
        ' the next entry.
        ArrBlank = New String() {"", "", "", "", "1", "0.00", "0.00", "0.00", "0.00", "0.00", "0.00"}

        With DtgPODetails.Rows
            .Add(ArrFFText)
            .Add(ArrBlank)
        End With
    End Sub
End Class

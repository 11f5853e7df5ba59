' Drives the invoice form's item grid. A timer-started search fills the product lookup grid, and
' key and click handlers on the invoice grid show the category and description panels, copy
' category tree paths into cells and rerun the totals. The totals always run in this order:
' CalculateDtgSubTotal, then CalculateDtgGrandTotal, which sums grid columns into the fields
' Total, VATTotal, Cost and IncCost, then GetTotals, which turns those fields and the discount
' boxes into currency text and a profit figure. Other handlers pass invoice and customer data to
' the print, contact and stock forms, delete a product with its pictures and specs, and write the
' entered line to a serial pole display. All of them share Settings.Con, Settings.Cmd,
' Settings.Sql and Settings.Restrictions, and each handler overwrites the shared connection and
' command objects.
Imports System.Data.OleDb
Partial Public Class FrmInvoice
    Inherits System.Windows.Forms.Form
   
    ''' <summary>
    ''' Runs one search each time the timer is enabled, because the last step turns the timer off.
    ''' Under On Error Resume Next a failing step is passed over and the later steps still run, so
    ''' the timer is still disabled.
    ''' </summary>
    Private Sub TimerSearch_Tick(sender As System.Object, e As System.EventArgs) Handles TimerSearch.Tick
        On Error Resume Next
        Dim data As OleDbDataAdapter
        Dim ds1 As DataSet = New DataSet()
        
        ' The old columns are cleared so that the new DataSource generates fresh columns, which
        ' the With block below then sizes and hides.
        DtgDescription.Columns.Clear()
        ' Makes a new shared connection. The adapter's Fill opens and closes it by itself.
        Settings.Con = New OleDb.OleDbConnection(("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database))
        ' Clears the placeholder text from the first row's Category and Description cells once a
        ' search runs.
        If DtgInvDetails.Item("Category", 0).Value = "- - Click Here 1st - -" Then
            DtgInvDetails.Item("Category", 0).Value = Nothing
            DtgInvDetails.Item("Description", 0).Value = Nothing
        End If
        ' The two queries differ only in [In Stock]>0. Both leave out discontinued products and
        ' sort by Description.
        If Not Settings.DisplayInStockItems Then
            Settings.Sql = "SELECT [Stock Code], [Description], [Cost], [In Stock], [VAT Rate], [Location], [Sell], [Sell2], [Sell3], [Id], [Category], [Special Offer], [Link ID 1]," & _
                           " [Reorder Level], [Weight] FROM tbProdDesc WHERE [Description] LIKE ? AND [Discontinued]=0 ORDER BY [Description] Asc"
        Else
            Settings.Sql = "SELECT [Stock Code], [Description], [Cost], [In Stock], [VAT Rate], [Location], [Sell], [Sell2], [Sell3], [Id], [Category], [Special Offer], [Link ID 1]," & _
                           " [Reorder Level], [Weight] FROM tbProdDesc WHERE [Description] LIKE ?  AND [Discontinued]=0 AND [In Stock]>0 ORDER BY [Description] Asc"
        End If
        data = New OleDbDataAdapter(Settings.Sql, Settings.Con)
        ' Spaces become wildcards, so the words must appear in order with anything between them.
        ' For example, "red pen" becomes "%red%pen%", which matches "red ball pen" but not "pen
        ' red". OLE DB binds the ? by position, so the name "@Search" has no effect.
        data.SelectCommand.Parameters.AddWithValue("@Search", "%" & Replace(TxtSearchDescription.Text, " ", "%") & "%")
        data.Fill(ds1)
        ' The column names here must match the SELECT list. Hidden columns stay in the bound
        ' table, so later handlers can still read Id and Description from the selected row.
        With DtgDescription
            .DataSource = ds1.Tables(0)
            .Columns("Stock Code").HeaderText = "Item Code"
            .Columns("Stock Code").Width = "97"
            .Columns("Description").Width = "277"
            .Columns("Cost").Visible = False
            .Columns("In Stock").HeaderText = "In"
            .Columns("In Stock").DisplayIndex = 8
            .Columns("In Stock").Width = "40"
            .Columns("VAT Rate").Visible = False
            .Columns("Location").Visible = False
            .Columns("Sell").Width = "65"
            .Columns("Sell").DefaultCellStyle.Format = ("c")
            ' The three sell columns take their headers from the first three band combo entries,
            ' so the combo must hold at least three items.
            .Columns("Sell").HeaderText = (CmbBoxBand.Items(0).ToString)
            .Columns("Sell2").Width = "65"
            .Columns("Sell2").DefaultCellStyle.Format = ("c")
            .Columns("Sell2").HeaderText = (CmbBoxBand.Items(1).ToString)
            .Columns("Sell3").Width = "65"
            .Columns("Sell3").DefaultCellStyle.Format = ("c")
            .Columns("Sell3").HeaderText = (CmbBoxBand.Items(2).ToString)
            .Columns("Id").Visible = False
            .Columns("Category").Visible = False
            .Columns("Special Offer").Visible = False
            .Columns("Link ID 1").Visible = False
            .Columns("Reorder Level").Visible = False
            .Columns("Weight").Visible = False
        End With
        ' The column for the selected price band is shaded Beige and the other two PowderBlue. An
        ' index outside 0 to 2 leaves the new columns without band shading.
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
        ' Rows.Count - 2 is the row above the grid's last row. For example, with 5 rows the
        ' current cell becomes row 3, column 3.
        DtgInvDetails.CurrentCell = DtgInvDetails.Item(3, DtgInvDetails.Rows.Count - 2)
        TimerSearch.Enabled = False
    End Sub

    ''' <summary>
    ''' Lists the built-in Settings.PaymentTypes first and then the rows of tbPaymentMethod. A
    ''' method found in both sources appears twice. For the United States setting, "Cheque" becomes
    ''' "Check" only in the built-in entries.
    ''' </summary>
    Sub Load_PaymentMethod()
        On Error Resume Next
        Dim z As Integer = -1
        Dim PayMethod As String = Nothing
        Dim i As Integer
        LstBoxPaymentMethods.Items.Clear()
        For Each PayMethod In Settings.PaymentTypes
            If Settings.Country = "United States ($)" Then
                LstBoxPaymentMethods.Items.Add(Replace(PayMethod, "Cheque", "Check"))
            Else
                LstBoxPaymentMethods.Items.Add(PayMethod)
            End If
        Next
        PayMethod = Nothing
        Settings.Sql = "SELECT [Method] FROM [tbPaymentMethod] ORDER BY [Method] Asc"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Con.Open()
        ' CommandBehavior.CloseConnection ties the connection's lifetime to the reader, and the
        ' explicit Close below also closes it.
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Do While Settings.Reader.Read()
            ' Only the last field of each row is kept. The query selects only [Method], so that
            ' field is the method name.
            For i = 0 To Settings.Reader.FieldCount - 1
                PayMethod = Settings.Reader.Item(i)
            Next
            LstBoxPaymentMethods.Items.Add(PayMethod)
            z += 1
        Loop
        Settings.Con.Close()
    End Sub

    ''' <summary>
    ''' Marks the invoice as printed before anything else runs. The values are assigned through
    ''' FrmPrintInv itself before a new FrmPrintInv is created, and the only value set on the new
    ''' instance is InvoiceForm.
    ''' </summary>
    Private Sub BtnPrintInv_Click(sender As Object, e As System.EventArgs) Handles BtnPrnInv.Click
        ChkBoxPrinted.Checked = True
        FrmPrintInv.Total = TxtTotal.Text
        ' CDate throws on unreadable date text. This handler has no error trap, so the print form
        ' is not shown, although the Printed box is already ticked.
        FrmPrintInv.InvDate = CDate(TxtInvDate.Text)
        FrmPrintInv.InvNo = TxtInvNo.Text
        ' The PO number and the customer reference are sent as one value, split by a line break.
        FrmPrintInv.CustPONo = TxtCustPo.Text & vbCrLf & TxtCustRef.Text
        FrmPrintInv.OutStanBalance = LblAccBal.Text
        FrmPrintInv.CustAccNo = TxtCustAccno.Text
        FrmPrintInv.CustCompName = TxtCustCompName.Text
        FrmPrintInv.CustName = TxtCustName.Text
        FrmPrintInv.CustAddress = TxtCustAddress.Text
        FrmPrintInv.CustAddressLines = TxtCustAddress.Lines
        FrmPrintInv.CustPostCode = TxtCustPostCode.Text
        FrmPrintInv.CustDelCompName = TxtCustDelCompName.Text
        FrmPrintInv.CustDelName = TxtCustDelName.Text
        FrmPrintInv.CustDelAddress = TxtCustDelAddress.Text
        FrmPrintInv.CustDelAddressLines = TxtCustDelAddress.Lines
        FrmPrintInv.CustDelPostCode = TxtCustDelPostCode.Text
        FrmPrintInv.CustCountry = CustCountry
        Dim FrmPrintO As New FrmPrintInv
        FrmPrintO.InvoiceForm = Me
        FrmPrintO.Show(Me)
    End Sub

    ''' <summary>
    ''' Sums the grid's per-row columns into the form fields. The MinusVAT sum goes to VATTotal, the
    ''' CostTotal sum goes to Cost and the CostVAT sum goes to IncCost. GetTotals reads these
    ''' fields, so it must run after this method.
    ''' </summary>
    Sub CalculateDtgGrandTotal()
        Dim i As Integer
        Dim CostIncVAT As Double
        Dim CostMinusVAT As Double
        CostIncVAT = 0
        CostMinusVAT = 0
        Dim SelTotal As Double = 0.0
        Dim LastRow As Integer
        Dim TotalMinusVAT As Double = 0.0
        Total = 0.0
        VATTotal = 0.0
        ' The last grid row is left out. For example, with 4 rows, rows 0 to 2 are summed. With a
        ' single row, LastRow is -1, the loop does not run and every total stays 0.
        LastRow = DtgInvDetails.RowCount - 2
        For i = 0 To LastRow
            SelTotal += DtgInvDetails.Item("SellTotal", i).Value
            TotalMinusVAT += DtgInvDetails.Item("MinusVAT", i).Value
            CostIncVAT += DtgInvDetails.Item("CostTotal", i).Value
            CostMinusVAT += DtgInvDetails.Item("CostVAT", i).Value
        Next i
        Total = SelTotal
        VATTotal = TotalMinusVAT
        Cost = CostIncVAT
        IncCost = CostMinusVAT
    End Sub

    ''' <summary>
    ''' Needs the Total, VATTotal and Cost fields already set by CalculateDtgGrandTotal. It reads
    ''' the discount and discount percent boxes and rewrites the discount, VAT, total, net, cost and
    ''' profit boxes as currency text.
    ''' </summary>
    Sub GetTotals()
        On Error Resume Next
        Dim TotalDisc As Double = TxtDiscount.Text
        If Double.Parse(TxtDiscPercent.Text) = 0 Then
            TxtNetTotal.Text = Val(Total)
        End If
       
        ' With Option Strict off, the string results are converted back to numbers by - and +.
        ' Worked example: Total 100, discount 10, TaxBand1 20, VATTotal 5, discount percent 10
        ' gives 90*20/100 = 18, minus 5 is 13, plus 5/100*10 = 0.5, for a VAT of 13.5.
        TxtVAT.Text = ((Double.Parse(((Total - TotalDisc) * Double.Parse(Settings.TaxBand1)) / 100)).ToString - VATTotal) + ((VATTotal / 100) * Double.Parse(TxtDiscPercent.Text)).ToString

        Dim TotalVat As Double = TxtVAT.Text
        ' The net after the discount, the same sum that TxtNetTotal is given further down.
        Dim NetTotal As Double = Total - TotalDisc

        TxtDiscount.Text = String.Format("{0:c}", TotalDisc)
        TxtVAT.Text = String.Format("{0:c}", TotalVat)
        ' Continuing the example, 90 + 13.5 is shown as a total of 103.50 in the current culture's
        ' currency format.
        TxtTotal.Text = String.Format("{0:c}", NetTotal + TotalVat)
        ' The net is worked out again from the discount text just formatted, with the currency
        ' symbol stripped. When only the number remains, this equals NetTotal.
        TxtNetTotal.Text = String.Format("{0:c}", Val(Total - Replace(TxtDiscount.Text, Settings.CurrencySymbol, Nothing)))

        On Error Resume Next
        TxtCost.Text = String.Format("{0:c}", Cost)

        ' Profit uses the net before VAT, minus the cost.
        TxtNet.Text = TxtNetTotal.Text

        'Total Profit
        TxtProfit.Text = String.Format("{0:c}", (Double.Parse(CDbl(TxtNet.Text) - CDbl(TxtCost.Text)))).ToString()
        ' When the net is negative, profit becomes the cost minus the absolute net, then is forced
        ' to show a leading minus. For example, cost 30 and net -50 give 30 - 50 = -20, and the
        ' text after the "-" is rebuilt as "-20". The bar switches to Marquee because it cannot
        ' show a negative value.
        If TxtNet.Text.StartsWith("-") Then
            TxtProfit.Text = TxtCost.Text - Replace(TxtNet.Text, "-", "")
            TxtProfit.Text = "-" & Split(TxtProfit.Text, "-")(1)
            TxtProfPercent.Text = FormatNumber(TxtProfit.Text / TxtCost.Text * 100, 2).ToString & "%"
            PBarProfit.Style = ProgressBarStyle.Marquee
        Else
            ' For example, net 120 and cost 90 give a profit of 30, and 30/90*100 gives "33.33%".
            ' A percentage outside the bar's range raises an error that On Error Resume Next
            ' passes over, so the bar keeps its old value while the style still changes.
            TxtProfPercent.Text = FormatNumber(TxtProfit.Text / TxtCost.Text * 100, 2).ToString & "%"
            PBarProfit.Value = FormatNumber(TxtProfit.Text / TxtCost.Text * 100, 2).ToString
            PBarProfit.Style = ProgressBarStyle.Blocks
        End If
    End Sub

    ''' <summary>
    ''' Show_Panels decides which lookup panel opens. Focus goes back to the grid so that its
    ''' KeyDown and KeyUp handlers keep getting keys.
    ''' </summary>
    Private Sub DtgInvDetails_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgInvDetails.CellClick
        Show_Panels()
        DtgInvDetails.Focus()
    End Sub

    Private Sub DtgInvDetails_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgInvDetails.CellDoubleClick
        PnlCategory.Visible = False
        PnlDescription.Visible = False
    End Sub

    ''' <summary>
    ''' Enter opens the lookup panels. F2 toggles the cost columns, but it is blocked when the
    ''' letter "G" appears anywhere in Settings.Restrictions.
    ''' </summary>
    Private Sub DtgInvDetails_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DtgInvDetails.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            Show_Panels()
        End If
        
        If e.KeyCode = Keys.F2 Then
            If Settings.Restrictions = "" Then
            Else
                Dim c As Char
                For Each c In Settings.Restrictions
                    If c = "G" Then
                        MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                        Exit Sub
                    End If
                Next
            End If
            ' Hiding the costs always shows IncVAT again. Showing them hides IncVAT only on an
            ' 800x600 primary screen, leaving room for the two cost columns.
            If GrpBoxCost.Visible = True Then
                GrpBoxCost.Visible = False
                DtgInvDetails.Columns("Cost").Visible = False
                DtgInvDetails.Columns("CostTotal").Visible = False
                DtgInvDetails.Columns("IncVAT").Visible = True
            Else
                GrpBoxCost.Visible = True
                DtgInvDetails.Columns("Cost").Visible = True
                DtgInvDetails.Columns("CostTotal").Visible = True
                Dim ScreenWidth As Integer = Screen.PrimaryScreen.Bounds.Width
                Dim ScreenHeight As Integer = Screen.PrimaryScreen.Bounds.Height

                If ScreenWidth = 800 And ScreenHeight = 600 Then
                    DtgInvDetails.Columns("IncVAT").Visible = False
                End If
            End If
            
        End If

    End Sub

    ''' <summary>
    ''' Enter writes the selected category path into the row above the current cell. If that write
    ''' raises an error, for example on row 0 where the index becomes -1, control jumps to
    ''' UseCurrentRow and the path goes into the current row instead.
    ''' </summary>
    Private Sub TvCategories_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TvCategories.KeyDown
        On Error GoTo UseCurrentRow
        
        If e.KeyCode = Keys.Enter Then
            DtgInvDetails.Item(DtgInvDetails.CurrentCell.ColumnIndex, DtgInvDetails.CurrentCell.RowIndex - 1).Value = TvCategories.SelectedNode.FullPath
            PnlCategory.Visible = False
            DtgInvDetails.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            PnlCategory.Visible = False
            DtgInvDetails.Focus()
        End If
        ' Keeps the normal path from falling through into the fallback label.
        Exit Sub
UseCurrentRow:
        DtgInvDetails.Item(DtgInvDetails.CurrentCell.ColumnIndex, DtgInvDetails.CurrentCell.RowIndex).Value = TvCategories.SelectedNode.FullPath
        PnlCategory.Visible = False
        DtgInvDetails.Focus()
    End Sub

    Private Sub BtnAccInfo_Click(sender As System.Object, e As System.EventArgs) Handles BtnAccInfo.Click
        ' Comparing to Nothing treats empty text as a match, so an empty box shows the message.
        If TxtCustAccno.Text = Nothing Then
            MsgBox("Account number box is empty", MsgBoxStyle.Information)
        Else


            Dim FrmContact As New FrmContacts
            FrmContact.MdiParent = FrmMain

            ' Uses the first character of zero formatted as currency as the button caption. For
            ' example, "$0.00" gives "$" where the symbol comes before the number.
            FrmContact.BtnSetCredLim.Text = Strings.Left(String.Format("{0:c}", 0.0), 1)
            ' The account number is set on FrmContacts itself, not on the new instance.
            ' DisplayInfo then runs after Show.
            FrmContacts.CustAccNo = TxtCustAccno.Text
            FrmContact.TcContacts.SelectedIndex = 0
            FrmContact.Show()
            FrmContact.DisplayInfo()
            FrmMain.Current_ActiveMdiChild()
        End If
    End Sub

    ''' <summary>
    ''' Chooses the target row for the double-clicked category path. If the current row's Category
    ''' is already filled, that row is overwritten. If it is empty, the path goes into the current
    ''' row when the grid has exactly 2 rows or when Sell matches "0.00", and otherwise into the row
    ''' above.
    ''' </summary>
    Private Sub TvCategory_DoubleClick(sender As System.Object, e As System.EventArgs) Handles TvCategories.DoubleClick
        On Error Resume Next
        With DtgInvDetails
            If .Item("Category", .CurrentCell.RowIndex).Value = Nothing Then
                If .Rows.Count = 2 Then
                    .Item(.CurrentCell.ColumnIndex, .CurrentCell.RowIndex).Value = TvCategories.SelectedNode.FullPath
                Else
                    Select Case .Item("Sell", .CurrentCell.RowIndex).Value
                        Case "0.00"
                            .Item(.CurrentCell.ColumnIndex, .CurrentCell.RowIndex).Value = TvCategories.SelectedNode.FullPath
                        Case Else
                            .Item(.CurrentCell.ColumnIndex, .CurrentCell.RowIndex - 1).Value = TvCategories.SelectedNode.FullPath
                    End Select
                End If
            Else
                .Item(.CurrentCell.ColumnIndex, .CurrentCell.RowIndex).Value = TvCategories.SelectedNode.FullPath
            End If
        End With
        PnlCategory.Visible = False
        DtgInvDetails.Focus()
    End Sub

    Private Sub DtgInvDetails_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DtgInvDetails.KeyUp
        On Error Resume Next
       
        ' Arrow keys only move around and do nothing here. Every other key release runs the three
        ' total methods in their required order.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Then
        Else
            If e.KeyCode = Keys.Enter And DtgInvDetails.CurrentCell.ColumnIndex = 1 Then
                ' Case Nothing also matches an empty string, so Enter in column 1 stops before
                ' FindByStkCode and before the totals when the row above has no stock code.
                Select Case DtgInvDetails.Item("Stock Code", DtgInvDetails.CurrentCell.RowIndex - 1).Value
                    Case Nothing
                        Exit Sub
                End Select
                FindByStkCode()
            End If

            CalculateDtgSubTotal()
            CalculateDtgGrandTotal()
            GetTotals()


            ' Enter in column 4 sends the row above's Description and IncVAT to the pole display.
            ' This happens only when the display is enabled and a port name other than "None" is
            ' set.
            If e.KeyCode = Keys.Enter And DtgInvDetails.CurrentCell.ColumnIndex = 4 Then
                If Settings.UsePoleDisplay Then
                    If Settings.EPoSCOMName = Nothing Or Settings.EPoSCOMName = "None" Then
                        Exit Sub
                    Else
                        '20x2 Pole display ESC/POS version

                        Dim PoleDisplay As System.IO.Ports.SerialPort
                        ' The port object comes from Settings and is opened and closed within this
                        ' one write.
                        PoleDisplay = Settings.EPoSCOMPort
                        Dim CustLine1 As String = Strings.Left(DtgInvDetails.Item("Description", DtgInvDetails.CurrentCell.RowIndex - 1).Value, 21)
                        Dim LenStr = 0
                        Dim Counter = 0
                        LenStr = CustLine1.ToString.Length()
x:

                        ' A description that fits is sent whole. A longer one is cut back until it
                        ' ends with a space, so no part-word is shown. With no space at all, LenStr
                        ' reaches zero and nothing is sent to the display.
                        Select Case True
                            Case Len(DtgInvDetails.Item("Description", DtgInvDetails.CurrentCell.RowIndex - 1).Value) <= 21
                            Case CustLine1.EndsWith(" ")
                                ' Worked example: "Large blue widget set" (21 characters) from a
                                ' longer description is cut one character at a time until "Large
                                ' blue widget " ends with a space. This branch then keeps LenStr
                                ' (17) characters, so the line becomes "Large blue widget".
                                CustLine1 = Strings.Left(CustLine1.ToString, LenStr)
                            Case Else
                                CustLine1 = Strings.Left(CustLine1, LenStr)
                                LenStr -= 1
                                If LenStr = 0 Then
                                    Exit Sub
                                End If
                                GoTo x
                        End Select

                        Dim ItemLen As Integer = Len(DtgInvDetails.Item("IncVAT", DtgInvDetails.CurrentCell.RowIndex - 1).Value)
                        Dim Space As Object = Nothing
                        ' Pads the price line to the display width. The spaces plus "#" plus the
                        ' price total 20 characters. For example, "12.50" (5 characters) gets 14
                        ' spaces.
                        For Counter = 1 To 20 - ItemLen - 1
                            Space = Space & " "
                        Next
                        With PoleDisplay
                            .Open()
                            'Reset display
                            .Write(Chr(12))
                            .Write(Chr(27) & "=" & Chr(2) & CustLine1 & vbCrLf)
                            .Write(Chr(27) & Chr(31) & vbCr & Chr(2) & Space & "#" & DtgInvDetails.Item("IncVAT", DtgInvDetails.CurrentCell.RowIndex - 1).Value & vbCrLf)
                            .Close()
                        End With
                        PoleDisplay = Nothing
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' FromForm and InvoiceForm let the contacts form send a chosen customer back to this invoice.
    ''' Removing two tabs changes the tab indexes, so index 1 refers to the remaining order. Show
    ''' does not wait, so ChangeToEdit and CheckCredLim run straight away.
    ''' </summary>
    Private Sub BtnCustomers_Click(sender As System.Object, e As System.EventArgs) Handles BtnCustomers.Click
        FrmContacts.FromForm = "Invoice"
        Dim FrmContact As New FrmContacts
        FrmContact.MdiParent = FrmMain
        FrmContact.InvoiceForm = Me
        FrmContact.TcContacts.TabPages.Remove(FrmContact.TpcSuppliers)
        FrmContact.TcContacts.TabPages.Remove(FrmContact.TpcOtherContacts)
        FrmContact.TcContacts.SelectedIndex = 1
        FrmContact.Show()
        FrmContact.CmbBoxContFilter.SelectedIndex = 1
        FrmContact.CmbBoxContFilter.Text = "Customers"
        FrmContact.TcContacts.TabPages.Item(1).Text = "Contact List"
        FrmContact.TxtSearchCompName.Focus()
        FrmMain.Current_ActiveMdiChild()
        ChangeToEdit()
        CheckCredLim()
    End Sub

    ''' <summary>
    ''' Recalculates after a deletion, in the same order as KeyUp.
    ''' </summary>
    Private Sub DtgInvDetails_RowsRemoved(sender As Object, e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DtgInvDetails.RowsRemoved
        CalculateDtgSubTotal()
        CalculateDtgGrandTotal()
        GetTotals()
    End Sub

    Private Sub BtnItemInfo_Click(sender As System.Object, e As System.EventArgs) Handles BtnItemInfo.Click
        On Error Resume Next
        ' The selected product's Id and stock code are handed to FrmStock before the "J"
        ' restriction check, so they are set even when access is refused.
        FrmStock.ItemIdNo = DtgDescription.Rows.Item(DtgDescription.CurrentCell.RowIndex).Cells.Item("Id").Value.ToString
        FrmStock.StockCode = DtgDescription.Rows.Item(DtgDescription.CurrentCell.RowIndex).Cells.Item("Stock Code").Value.ToString
        If Settings.Restrictions = "" Then
        Else
            Dim c As Char
            For Each c In Settings.Restrictions
                If c = "J" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If

        Dim FrmStockInfo As New FrmStock
        FrmStockInfo.MdiParent = FrmMain
        FrmStockInfo.TcStock.SelectedIndex = 1
        FrmStockInfo.Show()
        ' Load_Item runs after Show and uses the Id and stock code set above.
        FrmStockInfo.Load_Item()
        PnlDescription.Visible = False
        DtgInvDetails.Focus()
    End Sub

    ''' <summary>
    ''' The letter "E" in Settings.Restrictions blocks deletion. Any error after that point,
    ''' including reading the selected row, lands at L0.
    ''' </summary>
    Private Sub BtnDelItem_Click(sender As System.Object, e As System.EventArgs) Handles BtnDelItem.Click
        On Error GoTo L0
        If Settings.Restrictions = "" Then
        Else
            Dim c As Char
            For Each c In Settings.Restrictions
                If c = "E" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        Settings.Con = New OleDbConnection(("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database))
        Dim m = MsgBox("Delete item " & DtgDescription.Rows.Item(DtgDescription.CurrentCell.RowIndex).Cells.Item("Description").Value.ToString & ".", MsgBoxStyle.YesNo)
        If m = vbNo Then
        Else
            Settings.Con.Open()
            'Delete Product
            Settings.Sql = "DELETE FROM [tbProdDesc] WHERE [ID]=?"
            Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Cmd.Parameters.AddWithValue("@Id", DtgDescription.Rows.Item(DtgDescription.CurrentCell.RowIndex).Cells.Item("Id").Value)
            ' The product, its pictures and its specs are deleted by the same Id on one
            ' connection. A failed delete stops the later ones and the user is told.
            Settings.Cmd.ExecuteNonQuery()
            'Delete image records
            Settings.Sql = "DELETE FROM [tbProdPics] WHERE [ProdDesc_Id]=?"
            Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Cmd.Parameters.AddWithValue("@Id", DtgDescription.Rows.Item(DtgDescription.CurrentCell.RowIndex).Cells.Item("Id").Value)
            Settings.Cmd.ExecuteNonQuery()
            'Delete specs
            Settings.Sql = "DELETE FROM [tbSpecs] WHERE [ProdDesc_Id]=?"
            Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Cmd.Parameters.AddWithValue("@Id", DtgDescription.Rows.Item(DtgDescription.CurrentCell.RowIndex).Cells.Item("Id").Value)
            Settings.Cmd.ExecuteNonQuery()
            Settings.Con.Close()
            PnlDescription.Visible = False
            DtgInvDetails.Focus()
        End If
        Exit Sub
L0:
        ' Closes the shared connection if one exists and reports the error text. Deletes that have
        ' already run stay done.
        If Settings.Con IsNot Nothing Then Settings.Con.Close()
        MsgBox("The item could not be deleted. " & Err.Description, MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' Uses the same "J" restriction as the item info button. The new stock form is set to a blank,
    ''' editable save state with the stock code box enabled before it is shown.
    ''' </summary>
    Private Sub BtnNewItem_Click(sender As System.Object, e As System.EventArgs) Handles BtnNewItem.Click
        If Settings.Restrictions = "" Then
        Else
            Dim i As Char
            For Each i In Settings.Restrictions
                If i = "J" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        Dim FrmNewStock As New FrmStock
        FrmNewStock.MdiParent = FrmMain
        FrmNewStock.TcStock.SelectedIndex = 1
        FrmNewStock.ResetButtonsToSave()
        FrmNewStock.ClearItemInfo()
        FrmNewStock.EnableEdit()
        FrmNewStock.TxtStockCode.Enabled = True
        FrmNewStock.TcStock.SelectedIndex = 1
        FrmNewStock.Show()
        PnlDescription.Visible = False
        DtgInvDetails.Focus()
    End Sub

    ''' <summary>
    ''' Each close button hides its panel and gives focus back to the invoice grid.
    ''' </summary>
    Private Sub BtnCloseCategory_Click(sender As System.Object, e As System.EventArgs) Handles BtnCloseCategory.Click
        PnlCategory.Visible = False
        DtgInvDetails.Focus()
    End Sub

    Private Sub BtnCloseDescription_Click(sender As System.Object, e As System.EventArgs) Handles BtnCloseDescription.Click
        PnlDescription.Visible = False
        DtgInvDetails.Focus()
    End Sub

End Class

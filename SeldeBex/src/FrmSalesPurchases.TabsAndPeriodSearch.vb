' Fills the sales and purchases screen in response to clicks on its tabs, grids and buttons. The
' unpaid-invoice tree is built from tbInvoice over OleDb, and FrmMain's progress bar tracks the
' rows read. A period search and a period-grid click both run the same sequence: ClearBoxes, the
' five query routines, then CalcProfit last, since it works from the net, gross and cost labels.
' The Con, Cmd, Reader and Sql fields are shared by every query here, so each query reassigns them
' and reopens Con.
Imports System.Data.OleDb
Partial Public Class FrmSalesPurchases
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works only when the second tab is selected. Rows are first counted to size the progress bar,
    ''' then read sorted by company. Invoiceno holds the index of the last top-level company node
    ''' and starts at -1, so the first company becomes node 0.
    ''' </summary>
    Private Sub TCSalesPurchases_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCSalesPurchases.Click ' Fill tree view of unpaid invoices
        If TCSalesPurchases.SelectedIndex = 1 Then
            Dim FoundNode As String
            Dim Invoiceno As Integer = -1
            Dim Company, CompanyName, Invoice, Insert As String
            Dim InvNo As Integer
            Dim CountNo, InvDate, InvTotal2, PrevCompanyName As String
            Dim TotalValue As Double
            Dim Phone As String
            Dim Rc As Integer = 0

            FoundNode = Nothing
            Company = Nothing
            Invoice = Nothing
            InvNo = Nothing
            PrevCompanyName = Nothing
            CountNo = Nothing
            InvDate = Nothing
            Phone = Nothing
            InvTotal2 = CStr(0)
            TotalValue = CDbl(0)

            Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Sql = "SELECT COUNT(*) AS [RowCount] FROM [tbInvoice] WHERE [Paid]=0"
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            ' Errors from here until the handler changes at the loop jump to CloseCon, which
            ' closes the connection and rethrows.
            On Error GoTo CloseCon
            Con.Open()
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                FrmMain.PBarMain.Maximum = Reader("RowCount")
                FrmMain.PBarMain.Visible = True
            End If
            Reader.Close()

            TvUnpaidInv.Nodes.Clear()
            Sql = "SELECT [Invoice Number], [Company Name], [Document Date], [Telephone], [Inc Sell] FROM [tbInvoice] WHERE [Paid]=0 ORDER BY [Company Name] ASC"
            Cmd = New OleDb.OleDbCommand(Sql, Con)
            ' CloseConnection makes closing the reader also close Con.
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            While Reader.Read
                InvNo = CInt(Reader("Invoice Number").ToString)
                CompanyName = Reader("Company Name").ToString
                InvDate = Reader("Document Date")
                Phone = Reader("Telephone").ToString
                InvTotal2 = String.Format("{0:c}", Reader("Inc Sell"))

                ' In VB a string compared with Nothing is also equal when it is empty, so a blank
                ' Telephone gets the placeholder text.
                If Phone = Nothing Then
                    Phone = "N/A - View account"
                End If

                ' Builds a company name and an invoice label joined by a backslash. For example,
                ' company Acme with invoice 12 gives "Acme\Invoice 12 (date) = total", which the
                ' Split calls below turn back into "Acme" and "Invoice 12 (date) = total".
                Insert = CompanyName & "\" & "Invoice " & InvNo & " (" & InvDate & ") = " & InvTotal2

                ' Put fullstring text node into variable
                FoundNode = Insert
                ' From this point, errors inside the loop are skipped and execution carries on
                ' with the next statement instead of going to CloseCon.
                On Error Resume Next

                ' Put first string value before \ of FoundNode
                Company = Split(FoundNode, "\")(0)

                ' Put second string value after \ of FoundNode
                Invoice = Split(FoundNode, "\")(1)

                If Invoice = Nothing Then
                    TvUnpaidInv.Nodes.Add(Company)
                    PrevCompanyName = Company
                    Invoiceno = Invoiceno + 1
                Else
                    ' Rows arrive sorted by company, so consecutive rows with the same name share
                    ' one node. For example, rows Acme, Acme, Beta give node 0 for Acme (Tel child
                    ' plus two invoices) and node 1 for Beta.
                    If Company = PrevCompanyName Then
                        ' Add invoice to the company already added
                        TvUnpaidInv.Nodes(Invoiceno).Nodes.Add(Invoice).ToString()
                    Else
                        ' Add company with its telephone, then the invoice
                        TvUnpaidInv.Nodes.Add(Company).Nodes.Add("Tel: " & Phone).ForeColor = Color.Blue
                        ' The company just added sits at index Invoiceno + 1, because Invoiceno is
                        ' only advanced on the next line.
                        TvUnpaidInv.Nodes(Invoiceno + 1).Nodes.Add(Invoice).ToString()
                        PrevCompanyName = Company
                        Invoiceno = Invoiceno + 1
                    End If
                    Invoice = Nothing
                End If

                Rc = Rc + 1
                ' CDbl parses the currency-formatted total back into a number to keep a running
                ' sum of unpaid value.
                TotalValue += CDbl(InvTotal2)
                ' Advances once per row, matching the maximum set from the COUNT query.
                FrmMain.PBarMain.Value += 1
            End While

            Con.Close()
            LblUnpaidTotal.Text = String.Format("{0:c}", TotalValue)
            TotalValue = 0
            Company = Nothing
            Invoice = Nothing

            ' The number of top-level nodes equals the number of distinct consecutive company
            ' names, which is the count of customers with unpaid invoices.
            LblCustCount.Text = CStr(TvUnpaidInv.Nodes.Count())
        End If
        ' Reached for any tab selection, so the progress bar is always hidden and reset to zero
        ' here.
        FrmMain.PBarMain.Visible = False
        FrmMain.PBarMain.Value = 0
        Exit Sub
' Error target for the connection and reader setup: closes Con, then rethrows the captured error
' to the caller.
CloseCon:
        Con.Close()
        Throw Err.GetException()
    End Sub

    Private Sub TcStats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TcStats.Click
        ' Only the sixth stats tab shows the chart controls, and it defaults the year box to the
        ' current year.
        If TcStats.SelectedIndex = 5 Then
            BtnPrintChart.Visible = True
            CmbBoxYear.Visible = True
            CmbBoxYear.Text = Format(Date.Today, "yyyy")
            GrpBoxChart.Text = "Monthly/Yearly Gross bar chart sales for " & CmbBoxYear.Text
        End If
    End Sub

    ''' <summary>
    ''' Each profit figure is a difference of two labels. For example, net 100 minus net cost 60
    ''' gives 40, and gross 120 minus gross cost 72 gives 48. The tax profit is gross profit minus
    ''' net profit, here 8. If a label fails to convert, that line is skipped.
    ''' </summary>
    Sub CalcProfit()
        On Error Resume Next

        LblInvNetProfit.Text = String.Format("{0:c}", CDbl(LblInvNet.Text) - CDbl(LblInvCostNet.Text))
        LblInvGrossProfit.Text = String.Format("{0:c}", CDbl(LblInvGross.Text) - CDbl(LblInvCostGross.Text))
        LblTaxProfit.Text = "Invoices " & TaxBand1Name & " Profit Total = " & String.Format("{0:c}", CDbl(LblInvGrossProfit.Text) - CDbl(LblInvNetProfit.Text))

    End Sub

    Private Sub BtnPrnOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintOptions.Click
        Dim NewPrnOptions As New FrmPrintPayments
        NewPrnOptions.Show(Me)
    End Sub

    ''' <summary>
    ''' Resets the stats tab and totals, then runs each query routine before CalcProfit, which needs
    ''' their results in the labels.
    ''' </summary>
    Private Sub BtnSearchPeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearchPeriod.Click
        TcStats.SelectedIndex = 0
        BtnSavePeriod.Enabled = True
        ClearBoxes()
        InvoiceSales()
        InvoicePayments()
        InvoiceCosts()
        POPurchases()
        POPayments()
        CalcProfit()
        LblStartDate.Text = DTPFromDate.Text
        LblStopDate.Text = DTPToDate.Text
    End Sub

    ''' <summary>
    ''' Zeroes every total as currency and labels the tax lines with TaxBand1Name. For Country
    ''' "Canadian ($)" the generic "TAX" wording is used instead.
    ''' </summary>
    Sub ClearBoxes()
        TxtInvSalesNet.Text = String.Format("{0:c}", CDbl(0))
        TxtInvSalesVAT.Text = String.Format("{0:c}", CDbl(0))
        TxtInvSalesGross.Text = String.Format("{0:c}", CDbl(0))
        TxtInvPaidGross.Text = String.Format("{0:c}", CDbl(0))
        LblInvoicesTAXTotal.Text = "Invoices " & TaxBand1Name & " Sell Total = "
        LblInvoicesCostTAXTotal.Text = "Invoices " & TaxBand1Name & " Cost Total = "
        TxtPOPurchasesNet.Text = String.Format("{0:c}", CDbl(0))
        TxtPOPurchasesVAT.Text = String.Format("{0:c}", CDbl(0))
        TxtPOPurchasesGross.Text = String.Format("{0:c}", CDbl(0))
        TxtPOPaidGross.Text = String.Format("{0:c}", CDbl(0))
        LblPOTAXTotal.Text = "POs " & TaxBand1Name & " Cost Total = "

        If Country = "Canadian ($)" Then
            LblInvoicesTAXTotal.Text = "Invoices TAX Sell Total = "
            LblInvoicesCostTAXTotal.Text = "Invoices TAX Cost Total = "
            LblPOTAXTotal.Text = "POs TAX Cost Total = "
        End If

    End Sub

    ''' <summary>
    ''' Takes the start and end dates from columns 1 and 2 of the clicked row, then reruns the same
    ''' calculation as a period search. Afterwards it calls DelPeriod, SavePeriod and Load_Periods
    ''' in that order. Errors anywhere in this handler are skipped.
    ''' </summary>
    Private Sub DtgPeriodDates_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgPeriodDates.CellClick
        On Error Resume Next
        TcStats.SelectedIndex = 0
        DateRowIndex = CInt(DtgPeriodDates.CurrentCell.RowIndex)
        DTPFromDate.Text = DtgPeriodDates.Item(1, DtgPeriodDates.CurrentCell.RowIndex).Value
        DTPToDate.Text = DtgPeriodDates.Item(2, DtgPeriodDates.CurrentCell.RowIndex).Value
        ClearBoxes()
        InvoiceSales()
        InvoicePayments()
        InvoiceCosts()
        POPurchases()
        POPayments()
        CalcProfit()
        BtnDelPeriod.Enabled = True
        LblStartDate.Text = DTPFromDate.Text
        LblStopDate.Text = DTPToDate.Text
        DelPeriod()
        SavePeriod()
        Load_Periods()
    End Sub

    ''' <summary>
    ''' Resets GraphTotal to zero, then finds the maximum value before filling the chart.
    ''' </summary>
    Private Sub CmbBoxYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxYear.SelectedIndexChanged
        GrpBoxChart.Text = "Monthly/Yearly Gross bar chart sales for " & CmbBoxYear.Text
        GraphTotal = String.Format("{0:c}", CDbl(0))
        FindMaxValue()
        FillBarChart()
        LblChartTotal.Text = String.Format("{0:c}", Val(GraphTotal))
    End Sub

    Private Sub BtnAccInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAccInfo.Click
        Dim NewContact As New FrmContacts

        NewContact.MdiParent = FrmMain

        ' CustAccNo is set through the class name FrmContacts rather than through NewContact,
        ' before Show and DisplayInfo run.
        FrmContacts.CustAccNo = AccNo

        NewContact.TcContacts.SelectedIndex = 0
        NewContact.TCCustInfo.SelectedIndex = 0

        NewContact.Show()
        NewContact.DisplayInfo()
    End Sub

    Private Sub BtnAutoTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutoTree.Click
        ' TreeViewState alternates between 0 and 1, so each click flips the tree between fully
        ' expanded and fully collapsed.
        If TreeViewState = 0 Then
            TvUnpaidInv.ExpandAll()
            TreeViewState = 1
        Else
            TvUnpaidInv.CollapseAll()
            TreeViewState = 0
        End If
    End Sub

    ''' <summary>
    ''' Changing the payment method recomputes only the invoice payment totals.
    ''' </summary>
    Private Sub CmbBoxInvPaymentMethod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxInvPaymentMethod.SelectedIndexChanged
        InvoicePayments()
    End Sub

    Private Sub CmbBoxPOPaymentMethod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxPOPaymentMethod.SelectedIndexChanged
        POPayments()
    End Sub

    ''' <summary>
    ''' Only clicks on column 13 act. The product Id is looked up by stock code before the privilege
    ''' check, and a "J" anywhere in Restrictions stops the stock screen from opening.
    ''' </summary>
    Private Sub DtgInvDetails_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgInvDetails.CellClick
        Select Case Me.DtgInvDetails.CurrentCell.ColumnIndex
            Case Is = 13
                On Error Resume Next
                ' A row without a stock code has nothing to look up, so the click is ignored.
                If DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).Cells("Stock Code").Value = Nothing Then
                    Exit Sub
                Else

                    Sql = "SELECT [Id] FROM [tbProdDesc] WHERE [Stock Code]=?"
                    Cmd = New OleDb.OleDbCommand(Sql, Con)
                    Cmd.Parameters.AddWithValue("?", DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).Cells("Stock Code").Value)

                    Con.Open()
                    Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
                    If Reader.Read Then
                        FrmStock.ItemIdNo = CInt(Reader("Id").ToString)
                    End If
                    Con.Close()

                    FrmStock.StockCode = DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).Cells("Stock Code").Value

                    ' An empty Restrictions string means no character checks are made.
                    If Restrictions = "" Then
                    Else
                        For Each R As Char In Restrictions
                            If R = "J" Then
                                MsgBox("Sorry " & Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                                Exit Sub
                            End If
                        Next
                    End If

                    Dim NewProdDesc As New FrmStock

                    NewProdDesc.MdiParent = FrmMain
                    ' The stock form opens on its second tab. Load_Item runs after Show, and focus
                    ' then returns to this grid.
                    NewProdDesc.TcStock.SelectedIndex = 1
                    NewProdDesc.Show()
                    NewProdDesc.Load_Item()
                    DtgInvDetails.Focus()

                End If

            Case Else
        End Select
    End Sub

End Class

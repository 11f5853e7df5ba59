Imports System.Drawing

''' <summary>
''' Bookkeeping, sales and purchases, the information panel and the payment reports, driven from
''' the toolbar as a user does. The invoices, POs and payments they read are written here as the
''' invoice/PO screens write them.
''' </summary>
Public Class MoneyTests

    ''' <summary>
    ''' Customer Acme (invoice 1001 unpaid 120.00 with one line of stock item W1; 1002 paid 60.00 in cash), supplier
    ''' Parts (PO 501 paid 48.00 by BACS), all dated today; accounts Current (1000) and Savings (500).
    ''' </summary>
    Private Shared Sub Seed()
        Db.Execute(Nothing, "INSERT INTO [tbContacts] ([Account Number], [Contact Type], [Company Name], [Telephone]) VALUES ('ACM001', 'CUSTOMER', 'Acme Ltd', '0123')")
        Db.Execute(Nothing, "INSERT INTO [tbContacts] ([Account Number], [Contact Type], [Company Name]) VALUES ('PAR001', 'SUPPLIER', 'Parts Co')")
        ' Invoice 1001 is 100 net plus 20 tax, giving 120; its cost is 60 net and 72 gross. With
        ' Paid 0 it is the one unpaid invoice, so it is what the unpaid-invoice tree and the
        ' information panel show: 120 owed, 20 of it tax.
        Db.Execute(Nothing, "INSERT INTO [tbInvoice] ([Invoice Number], [Company Name], [Account Number], [Document Date], [Sell], [Inc Sell], [Cost], [Inc Cost], [Tax], [Paid], [Telephone], [ContactId]) VALUES (1001, 'Acme Ltd', 'ACM001', ?, 100, 120, 60, 72, 20, 0, '0123', 1)", Date.Today)
        ' Invoice 1002 is 50 net plus 10 tax, giving 60, with Paid -1 as the true value. Together
        ' with 1001 the period totals are 150 net, 180 gross, 30 tax, 80 cost net and 96 cost
        ' gross.
        Db.Execute(Nothing, "INSERT INTO [tbInvoice] ([Invoice Number], [Company Name], [Account Number], [Document Date], [Sell], [Inc Sell], [Cost], [Inc Cost], [Tax], [Paid], [ContactId]) VALUES (1002, 'Acme Ltd', 'ACM001', ?, 50, 60, 20, 24, 10, -1, 1)", Date.Today)
        ' DocumentId 1 ties this line to invoice 1001. Two at 50 gives its 100 net, and at 20
        ' percent the 120 that the tree, the panel and the top items all show.
        Db.Execute(Nothing, "INSERT INTO [tbInvoicePart] ([DocumentId], [Stock Code], [Description], [Quantity], [Cost], [Sell], [VAT Percent]) VALUES (1, 'W1', 'Widget', 2, 30, 50, 20)")
        Db.Execute(Nothing, "INSERT INTO [tbProdDesc] ([Stock Code], [Description], [Cost], [Sell], [VAT Rate]) VALUES ('W1', 'Widget', 30, 50, 1)")
        ' This is the only invoice payment: cash 60 against InvoiceId 2 and invoice 1002 for
        ' contact 1. Bookkeeping lists it for depositing and sets its Deposited Withdrawn flag
        ' once it is deposited.
        Db.Execute(Nothing, "INSERT INTO [tbPayments] ([Method], [Paydate], [Amount], [InvoiceId], [InvoiceNumber], [ContactId], [Contact Type]) VALUES ('Cash', ?, 60, 2, 1002, 1, 'CUSTOMER')", Date.Today)
        ' PO 501 is 40 net plus 8 tax, giving 48. ContactId 2 is used for the supplier, just as 1
        ' is used for the customer above.
        Db.Execute(Nothing, "INSERT INTO [tbPO] ([PO Number], [Company Name], [Account Number], [Document Date], [Cost], [Inc Cost], [Tax], [ContactId]) VALUES (501, 'Parts Co', 'PAR001', ?, 40, 48, 8, 2)", Date.Today)
        ' This BACS payment of 48 against POId 1 is the only PO payment. A BACS method filter
        ' therefore leaves no invoice payments but keeps this one.
        Db.Execute(Nothing, "INSERT INTO [tbPayments] ([Method], [Paydate], [Amount], [POId], [PONumber], [ContactId], [Contact Type]) VALUES ('BACS', ?, 48, 1, 501, 2, 'SUPPLIER')", Date.Today)
        ' The balance checks below read Current as [Id]=1 and Savings as the second account, so
        ' the two rows are inserted in this order.
        Db.Execute(Nothing, "INSERT INTO [tbAccountNumbers] ([Account Name], [Account Number], [Balance]) VALUES ('Current', '12345678', 1000)")
        Db.Execute(Nothing, "INSERT INTO [tbAccountNumbers] ([Account Name], [Account Number], [Balance]) VALUES ('Savings', '87654321', 500)")
    End Sub

    ''' <summary>
    ''' Uses the thread culture's currency pattern, so the expected label text follows the same
    ''' formatting the screens use.
    ''' </summary>
    Private Shared Function Money(ByVal v As Double) As String
        Return String.Format("{0:c}", v)
    End Function

    ''' <summary>Answers the next print dialog with OK and renders the preview's document to page images.</summary>
    Private Shared Function OnPrint() As List(Of Bitmap)
        ' The preview callback fills this list later, so the caller reads it only after the click
        ' that opens the print dialogs.
        Dim pages As New List(Of Bitmap)
        ' Both handlers are registered here, before the caller clicks a print button. That click
        ' then gets OK on the print dialog and the rendered preview pages.
        OnDialog("DialogForm", Sub(f) f.DialogResult = DialogResult.OK)
        OnDialog("PrintPreviewDialog", Sub(f)
                                           ' Each page is rendered inside the callback, before the
                                           ' preview is closed, while its Document is still at
                                           ' hand.
                                           pages.AddRange(Render(DirectCast(f, PrintPreviewDialog).Document))
                                           f.Close()
                                       End Sub)
        Return pages
    End Function

    ''' <summary>
    ''' A PreviewPrintController makes Print draw pages to images instead of a printer. The
    ''' document's PrintPage handlers run again on every call, which the reports test depends on.
    ''' </summary>
    Private Shared Function Render(ByVal doc As Drawing.Printing.PrintDocument) As List(Of Bitmap)
        Dim preview As New Drawing.Printing.PreviewPrintController
        doc.PrintController = preview
        doc.Print()
        ' Each preview page image is copied into a new Bitmap, so the caller holds its own images
        ' to compare pixel by pixel.
        Return preview.GetPreviewPageInfo().Select(Function(p) New Bitmap(p.Image)).ToList()
    End Function

    ''' <summary>
    ''' Checks only even x and y, about a quarter of the pixels, over the size of a. If b is
    ''' smaller, GetPixel throws.
    ''' </summary>
    Private Shared Function Same(ByVal a As Bitmap, ByVal b As Bitmap) As Boolean
        For x = 0 To a.Width - 1 Step 2
            For y = 0 To a.Height - 1 Step 2
                If a.GetPixel(x, y) <> b.GetPixel(x, y) Then Return False
            Next
        Next
        Return True
    End Function

    ''' <summary>
    ''' A fresh start with the seed rows and a UK user (the currency chosen in the system settings),
    ''' then prepare, the main window active and the toolbar button.
    ''' </summary>
    Private Shared Sub Open(ByVal button As Func(Of SeldeBex.FrmMain, ToolStripItem), Optional ByVal prepare As Action = Nothing)
        ' The fresh database is seeded first. The UK country comes before prepare, so prepare can
        ' override it, for example with Europe or Irish. All of this happens before the toolbar
        ' button opens the form.
        StartFresh()
        Seed()
        SeldeBex.Settings.Country = "United Kingdom (£)"
        If prepare IsNot Nothing Then prepare()
        ' The selector is given the main window and returns the toolbar item to click.
        button(Main).PerformClick()
        Pump()
    End Sub

    ''' <summary>Brings the tab pages holding the control to the front, as the user does, and clicks it.</summary>
    Private Shared Sub Click(ByVal button As Button)
        Dim c As Control = button
        Do While c IsNot Nothing
            ' Walks up from the button to the form, selecting every enclosing TabPage in its
            ' parent TabControl, so even nested tabs bring the button into view.
            If TypeOf c Is TabPage Then DirectCast(c.Parent, TabControl).SelectedTab = DirectCast(c, TabPage)
            c = c.Parent
        Loop
        ' Pumping before and after lets the tab changes and the click's own work be processed
        ' before the caller checks anything.
        Pump(50)
        button.PerformClick()
        Pump(50)
    End Sub

    ''' <summary>Bookkeeping with the invoice payments listed, ticked and deposited into Current.</summary>
    Private Shared Function DepositSalesIncome() As SeldeBex.FrmBookKeeping
        ' Leaves Current at 1000 + 60 = 1060, with invoice 1002's cash payment deposited and a
        ' Sales Income statement line.
        Open(Function(m) m.TSBBookKeeping)
        Dim bk = Forms.FrmBookKeeping
        bk.CmbBoxSalesInAccName.SelectedItem = "Current"
        Click(bk.BtnShowInvPayments)
        bk.ChkBoxSalesIn.Checked = True
        Click(bk.BtnDepSalesPayments)
        Return bk
    End Function

    <Fact>
    Public Sub BookkeepingDepositsInvoicePaymentsAndWithdrawsPOPayments()
        Ui.Run(Sub()
                   Open(Function(m) m.TSBBookKeeping)
                   Dim bk = Forms.FrmBookKeeping
                   bk.CmbBoxSalesInAccName.SelectedItem = "Current"
                   ' Picking an account fills its balance, here the seeded 1000 for Current.
                   Assert.Equal(Money(1000), bk.TxtSalesInBalance.Text)
                   Click(bk.BtnShowInvPayments)
                   ' Only the undeposited invoice payment is listed: invoice 1002's cash 60. The
                   ' PO payment belongs to the purchases side.
                   Assert.Equal("1002", bk.DtgSalesIncome("InvNo", 0).Value)
                   bk.ChkBoxSalesIn.Checked = True
                   ' Ticking the box selects the listed payments, so the amount to deposit is
                   ' their sum, 60.
                   Assert.Equal(Money(60), bk.TxtSalesIncomeToDeposit.Text)
                   ' A report printed meanwhile leaves its query behind; the deposit still reloads the payments.
                   OnPrint()
                   Click(bk.BtnPrnRecSalesIn)
                   Click(bk.BtnDepSalesPayments)
                   ' Depositing 60 makes 1000 + 60 = 1060. It also flags the payment, stores a
                   ' sales income row carrying invoice 1002's 10 tax for account 1, and writes a
                   ' statement line with the new balance.
                   Assert.Equal(1060D, Value("SELECT [Balance] FROM [tbAccountNumbers] WHERE [Id]=1"))
                   Assert.Equal(True, Value("SELECT [Deposited Withdrawn] FROM [tbPayments] WHERE [InvoiceNumber]=1002"))
                   Assert.Equal(10D, Value("SELECT [Tax] FROM [tbSalesIncome] WHERE [Invoice Number]=1002 AND [Received]=60 AND [AccNoId]=1"))
                   Assert.Equal(1060D, Value("SELECT [Balance] FROM [tbAccountStatements] WHERE [Details]='Sales Income' AND [Deposit]=60"))
                   ' Counts only rows that hold an invoice number, so a blank row the grid keeps
                   ' does not count as a listed payment.
                   Assert.Equal(0, bk.DtgSalesIncome.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Cells("InvNo").Value IsNot Nothing))
                   Assert.Equal(Money(0), bk.TxtSalesIncomeToDeposit.Text)

                   ' The purchase side mirrors the sales side. Withdrawing PO 501's 48 from 1060
                   ' leaves 1012, with its 8 tax kept as purchase expenditure.
                   bk.CmbBoxExpensesOutAccName.SelectedItem = "Current"
                   Click(bk.BtnShowPOPayments)
                   Assert.Equal("501", bk.DtgPOExpenses("PONo", 0).Value)
                   bk.ChkBoxPurchaseOut.Checked = True
                   Click(bk.BtnWithdrawPOPayments)
                   Assert.Equal(1012D, Value("SELECT [Balance] FROM [tbAccountNumbers] WHERE [Id]=1"))
                   Assert.Equal(True, Value("SELECT [Deposited Withdrawn] FROM [tbPayments] WHERE [PONumber]=501"))
                   Assert.Equal(8D, Value("SELECT [Tax] FROM [tbPurchaseExpenditure] WHERE [PO Number]=501 AND [Paid]=48"))
                   Assert.Equal(1012D, Value("SELECT [Balance] FROM [tbAccountStatements] WHERE [Details]='Purchased Expenses' AND [Withdraw]=48"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ExtraIncomeAndExpensesAreSplitByTheirRate()
        Ui.Run(Sub()
                   ' prepare sets the second tax band to 2.5 before bookkeeping opens, so a 2.5%
                   ' rate can be chosen for the expense row.
                   Open(Function(m) m.TSBBookKeeping, Sub() SeldeBex.Settings.TaxBand2 = "2.5")
                   Dim bk = Forms.FrmBookKeeping
                   bk.CmbBoxExtraInAccName.SelectedItem = "Current"
                   ' A total of 120 at 20% splits into 120 / 1.2 = 100 net and 20 VAT.
                   EnterExtra(bk.DtgExtraIncome, "Bank interest", "20%", "120")
                   Assert.Equal({Money(100), Money(20)}, {bk.DtgExtraIncome("NET", 0).Value, bk.DtgExtraIncome("VAT", 0).Value})
                   Click(bk.BtnDepositExtraPayments)
                   ' Depositing the extra income gives 1000 + 120 = 1120, stored with its 100 net
                   ' and 20 tax.
                   Assert.Equal(1120D, Value("SELECT [Balance] FROM [tbAccountNumbers] WHERE [Id]=1"))
                   Assert.Equal(100D, Value("SELECT [Sell] FROM [tbExtraIncome] WHERE [Income Description]='Bank interest' AND [Tax]=20 AND [Inc Sell]=120"))
                   Assert.Equal(120D, Value("SELECT [Deposit] FROM [tbAccountStatements] WHERE [Details]='Extra Income'"))

                   bk.CmbBoxExtraOutAccName.SelectedItem = "Current"
                   ' A total of 102.50 at 2.5% splits into 102.50 / 1.025 = 100 net and 2.50 VAT.
                   EnterExtra(bk.DtgExtraExpenses, "Books", "2.5%", "102.50")
                   Assert.Equal({Money(100), Money(2.5)}, {bk.DtgExtraExpenses("NET", 0).Value, bk.DtgExtraExpenses("VAT", 0).Value})
                   Click(bk.BtnWithdrawExtraPayments)
                   ' Withdrawing the expense gives 1120 - 102.50 = 1017.50.
                   Assert.Equal(1017.5D, Value("SELECT [Balance] FROM [tbAccountNumbers] WHERE [Id]=1"))
                   Assert.Equal(100D, Value("SELECT [Cost] FROM [tbExtraExpenditure] WHERE [Expenditure Description]='Books' AND [Tax]=2.5"))
                   Assert.Equal(102.5D, Value("SELECT [Withdraw] FROM [tbAccountStatements] WHERE [Details]='Extra Expenses'"))
               End Sub)
    End Sub

    ''' <summary>Types one row into an extra income/expenses grid: description, rate, then the total.</summary>
    Private Shared Sub EnterExtra(ByVal g As DataGridView, ByVal text As String, ByVal rate As String, ByVal total As String)
        ' Columns by index: 0 is the description, 2 the rate, 3 the total, and 7 a combo column
        ' given its first item. CurrentCell is moved onto the rate and total cells before they are
        ' set, as typing into them would do.
        g.Rows.Add()
        g(0, 0).Value = text
        g.CurrentCell = g(2, 0) : g(2, 0).Value = rate
        g.CurrentCell = g(3, 0) : g(3, 0).Value = total
        g(7, 0).Value = DirectCast(g.Columns(7), DataGridViewComboBoxColumn).Items(0)
    End Sub

    <Fact>
    Public Sub StatementShowsPaymentDetailsDeletesOnlyFromItsButtonAndPrints()
        Ui.Run(Sub()
                   ' Starts with Current at 1060 after the 60 deposit.
                   Dim bk = DepositSalesIncome()
                   ' Selects outer tab 0 and then the statements tab, so the statement controls
                   ' are the ones in view.
                   bk.TcInExp.SelectedIndex = 0 : bk.TcReports.SelectedTab = bk.TcpStatements
                   bk.CmbBoxStatementAccName.SelectedItem = "Current"
                   Assert.Equal({"12345678", Money(1060)}, {bk.TxtStatementAccNo.Text, bk.TxtStatementBalance.Text})
                   ' A range ending yesterday leaves out today's deposit, so the search finds no
                   ' rows. Moving the end to today then finds the Sales Income line.
                   bk.DTPFromStatement.Value = Date.Today.AddDays(-7) : bk.DTPToStatement.Value = Date.Today.AddDays(-1)
                   Click(bk.BtnSearch)
                   Assert.Equal(0, bk.DtgStatement.Rows.Count)
                   bk.DTPToStatement.Value = Date.Today
                   Click(bk.BtnSearch)
                   Assert.Equal("Sales Income", bk.DtgStatement("Details", 0).Value)
                   Dim pages = OnPrint()
                   Click(bk.BtnPrnStatement)
                   Assert.Equal(1, pages.Count)

                   ' Clicking column 6 of a statement line switches to the payment info tab and
                   ' lists the payment behind it, invoice 1002.
                   ClickCell(bk, bk.DtgStatement, 6, 0)
                   Assert.Same(bk.TcpPaymentInfo, bk.TcStatement.SelectedTab)
                   Assert.Equal(1002, bk.DtgPaymentDetails("Invoice Number", 0).Value)
                   Assert.Equal({"Inv No", "Comp / Cust"}, {bk.DtgPaymentDetails.Columns("Invoice Number").HeaderText, bk.DtgPaymentDetails.Columns("Company Name").HeaderText})
                   ' A click anywhere else in the details grid asks nothing and deletes nothing.
                   ClickCell(bk, bk.DtgPaymentDetails, 2, 0)
                   Assert.Empty(Messages.Where(Function(m) m.StartsWith("Delete")))
                   ' The delete column asks for confirmation and then undoes the deposit. Current
                   ' goes back to 1060 - 60 = 1000, the statement deposit becomes 0, the payment
                   ' is marked undeposited and the sales income row is removed.
                   ClickCell(bk, bk.DtgPaymentDetails, bk.DtgPaymentDetails.Columns("DeletePayment").Index, 0)
                   Assert.Contains("Delete 'Sales Income' payment?", Messages)
                   Assert.Equal(1000D, Value("SELECT [Balance] FROM [tbAccountNumbers] WHERE [Id]=1"))
                   Assert.Equal(0D, Value("SELECT [Deposit] FROM [tbAccountStatements] WHERE [Details]='Sales Income'"))
                   Assert.Equal(False, Value("SELECT [Deposited Withdrawn] FROM [tbPayments] WHERE [InvoiceNumber]=1002"))
                   Assert.Equal(0, Value("SELECT COUNT(*) FROM [tbSalesIncome]"))
               End Sub)
    End Sub

    <Fact>
    Public Sub EuropeanStatementSearchFindsThePickedDay()
        Ui.Run(Sub()
                   ' Europe's pickers show the day first: 05-03-2026 is 5 March.
                   Open(Function(m) m.TSBBookKeeping, Sub() SeldeBex.Settings.Country = "Europe (€)")
                   ' Writes a statement line straight into the table for account 1 on one fixed
                   ' day.
                   Db.Execute(Nothing, "INSERT INTO [tbAccountStatements] ([AccNoId], [Date], [Details], [Deposit], [Balance]) VALUES (1, ?, 'Extra Income', 10, 1010)", New Date(2026, 3, 5))
                   Dim bk = Forms.FrmBookKeeping
                   bk.TcInExp.SelectedIndex = 0 : bk.TcReports.SelectedTab = bk.TcpStatements
                   bk.CmbBoxStatementAccName.SelectedItem = "Current"
                   ' The same day is used at both ends of the range, so the search has to match on
                   ' the day as the pickers show it.
                   bk.DTPFromStatement.Value = New Date(2026, 3, 5) : bk.DTPToStatement.Value = New Date(2026, 3, 5)
                   Click(bk.BtnSearch)
                   Assert.Equal(1, bk.DtgStatement.Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub TransferMovesFundsBetweenAccounts()
        Ui.Run(Sub()
                   Open(Function(m) m.TSBBookKeeping)
                   Dim bk = Forms.FrmBookKeeping
                   ' The Savings statement is kept on show so its balance and first line can be
                   ' checked after the transfer.
                   bk.CmbBoxStatementAccName.SelectedItem = "Savings"
                   bk.CmbBoxFromAccount.SelectedItem = "Current"
                   ' Picking the same account at both ends is refused with the message checked
                   ' below.
                   bk.CmbBoxToAccount.SelectedItem = "Current"
                   bk.TxtTransAmount.Text = "250"
                   Click(bk.BtnTransfer)
                   Assert.Contains("Please select the two accounts to transfer funds between", Messages)
                   bk.CmbBoxToAccount.SelectedItem = "Savings"
                   ' Transfers 250: Current goes to 1000 - 250 = 750 and Savings to 500 + 250 =
                   ' 750. Each account gets a statement line naming the other, with its own new
                   ' balance.
                   Click(bk.BtnTransfer)
                   Assert.Equal(750D, Value("SELECT [Balance] FROM [tbAccountNumbers] WHERE [Account Name]='Current'"))
                   Assert.Equal(750D, Value("SELECT [Balance] FROM [tbAccountNumbers] WHERE [Account Name]='Savings'"))
                   Assert.Equal(250D, Value("SELECT [Withdraw] FROM [tbAccountStatements] WHERE [AccNoId]=1 AND [Details]='TR> To Savings' AND [Balance]=750"))
                   Assert.Equal(250D, Value("SELECT [Deposit] FROM [tbAccountStatements] WHERE [AccNoId]=2 AND [Details]='TR> From Current' AND [Balance]=750"))
                   ' The Savings statement on show has the new line and balance.
                   Assert.Equal(Money(750), bk.TxtStatementBalance.Text)
                   Assert.Equal("TR> From Current", bk.DtgStatement("Details", 0).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReportsPrintFromThePreviewWithTheSameTotals()
        Ui.Run(Sub()
                   Open(Function(m) m.TSBBookKeeping)
                   Dim bk = Forms.FrmBookKeeping
                   ' Rows go straight into the tables so that each of the six reports has
                   ' something dated today. The extra income row is in Loan and both extra expense
                   ' rows are in Stationary, the categories picked below.
                   Db.Execute(Nothing, "INSERT INTO [tbSalesIncome] ([AccNoId], [Invoice Number], [Company Name], [Received], [Paid In Date]) VALUES (1, 1002, 'Acme Ltd', 60, ?)", Date.Today)
                   Db.Execute(Nothing, "INSERT INTO [tbExtraIncome] ([AccNoId], [Income Description], [Inc Sell], [Tax], [Sell], [Category], [Paid In Date]) VALUES (1, 'Loan in', 120, 20, 100, 'Loan', ?)", Date.Today)
                   Db.Execute(Nothing, "INSERT INTO [tbPurchaseExpenditure] ([AccNoId], [PO Number], [Company Name], [Paid], [Paid Out Date]) VALUES (1, 501, 'Parts Co', 48, ?)", Date.Today)
                   For Each row In {New Object() {"Books", 102.5, 2.5, 100}, New Object() {"Paper", 12, 2, 10}}
                       Db.Execute(Nothing, "INSERT INTO [tbExtraExpenditure] ([AccNoId], [Expenditure Description], [Inc Cost], [Tax], [Cost], [Category], [Paid Out Date]) VALUES (1, ?, ?, ?, ?, 'Stationary', ?)", row(0), row(1), row(2), row(3), Date.Today)
                   Next
                   bk.LstBoxCatIncome.SelectedItem = "Loan"
                   bk.LstBoxCatExpenditure.SelectedItem = "Stationary"
                   ' Each report gets its own OnPrint handlers before its print click, and expects
                   ' exactly one page.
                   For Each b In {bk.BtnPrnRecSalesIn, bk.BtnPrnRecExtraIn, bk.BtnPrnRecExtraInCat, bk.BtnPrnRecPurchasedEx, bk.BtnPrnRecExtraEx, bk.BtnPrnRecExtraExCat}
                       Dim pages = OnPrint()
                       Click(b)
                       Assert.Equal(1, pages.Count)
                       ' Printing from the preview renders the report again: the same page, totals included.
                       Assert.True(Same(pages(0), Render(bk.PrintPreviewDialog1.Document)(0)), b.Name)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub VatReturnCalculatesPrintsReconcilesAndShowsSavedReturns()
        Ui.Run(Sub()
                   Open(Function(m) m.TSBBookKeeping)
                   Dim bk = Forms.FrmBookKeeping
                   ' These rows have no date or account; they are counted together with the seeded
                   ' invoices and PO.
                   Db.Execute(Nothing, "INSERT INTO [tbExtraIncome] ([Income Description], [Inc Sell], [Tax], [Sell]) VALUES ('Fee', 120, 20, 100)")
                   Db.Execute(Nothing, "INSERT INTO [tbExtraExpenditure] ([Expenditure Description], [Inc Cost], [Tax], [Cost]) VALUES ('Books', 102.5, 2.5, 100)")
                   Click(bk.BtnCalcVATReturn)
                   ' Reads rows 1 and 3 to 7 of the return as shown. Row 2 is not checked.
                   Dim Rows = Function() {bk.LblRow1.Text, bk.LblRow3.Text, bk.LblRow4.Text, bk.LblRow5.Text, bk.LblRow6.Text, bk.LblRow7.Text}
                   ' Sales 30 + 20 tax on 250 net; purchases 8 + 2.50 tax on 140 net.
                   Assert.Equal({"50.00", "50.00", "10.50", "39.50", "250", "140"}, Rows())
                   Dim pages = OnPrint()
                   Click(bk.BtnPrnVATReturn)
                   Assert.Equal(1, pages.Count)
                   ' Saving stores today's return with its rows and marks the counted invoices and
                   ' extra expenditure as reconciled, as the two counts confirm.
                   Click(bk.BtnReconcileSave)
                   Assert.Equal("39.50", Value("SELECT [Row 5] FROM [tbVATReturn] WHERE [Reconciled Date]=?", Date.Today))
                   Assert.Equal(0, Value("SELECT COUNT(*) FROM [tbInvoice] WHERE [Reconciled]=0"))
                   Assert.Equal(0, Value("SELECT COUNT(*) FROM [tbExtraExpenditure] WHERE [Reconciled]=0"))
                   ' The saved return can be viewed again; the next one starts from nothing.
                   bk.CmbBoxVATDate.SelectedIndex = 0
                   Assert.Equal({"50.00", "50.00", "10.50", "39.50", "250", "140"}, Rows())
                   ' Everything counted before is now reconciled, so a new calculation comes out
                   ' all zeros.
                   Click(bk.BtnCalcVATReturn)
                   Assert.Equal({"0.00", "0.00", "0.00", "0.00", "0", "0"}, Rows())
                   ' A second save on the same day is refused with the message below.
                   Click(bk.BtnReconcileSave)
                   Assert.Contains("You have already reconciled your accounts today", Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub IrishUsersHaveTheVatReturnAndCashAccountingCountsEachPaidInvoiceOnce()
        Ui.Run(Sub()
                   Open(Function(m) m.TSBBookKeeping, Sub()
                                                          SeldeBex.Settings.Country = "Irish (€)"
                                                          ' -1 sets both flags true. The two identical sales
                                                          ' income rows for invoice 1002, each with 10 tax and
                                                          ' 50 net, are added before bookkeeping opens.
                                                          Db.Execute(Nothing, "UPDATE [tbBKSettings] SET [CAS]=-1, [VAT Registered]=-1")
                                                          For i = 1 To 2
                                                              Db.Execute(Nothing, "INSERT INTO [tbSalesIncome] ([Invoice Number], [Tax], [Sell], [Received]) VALUES (1002, 10, 50, 30)")
                                                          Next
                                                      End Sub)
                   Dim bk = Forms.FrmBookKeeping
                   ' With the Irish setting the VAT return tab stays among the report tabs.
                   Assert.Contains(bk.TcpVATReturn, bk.TcReports.TabPages.Cast(Of TabPage))
                   Assert.Contains("Cash Accounting Scheme", bk.LblInfo.Text)
                   Click(bk.BtnCalcVATReturn)
                   ' Invoice 1002 is counted once, not per row: row 1 is 10.00 and row 6 is 50,
                   ' not 20.00 and 100.
                   Assert.Equal({"10.00", "50"}, {bk.LblRow1.Text, bk.LblRow6.Text})
               End Sub)
    End Sub

    <Fact>
    Public Sub PeriodSummaryFiltersSavesRecallsDeletesAndPrints()
        Ui.Run(Sub()
                   Open(Function(m) m.TSBSP)
                   Dim sp = Forms.FrmSalesPurchases
                   ' Searching with the period as the form opens counts all of today's seeded
                   ' rows.
                   Click(sp.BtnSearchPeriod)
                   ' There are 2 invoices: 100 + 50 = 150 net, 120 + 60 = 180 gross, 30 tax. Costs
                   ' are 60 + 20 = 80 net and 72 + 24 = 96 gross. Profit is 150 - 80 = 70 net and
                   ' 180 - 96 = 84 gross.
                   Assert.Equal({"2", Money(150), Money(180), "Invoices VAT Sell Total = " & Money(30), Money(80), Money(96), Money(70), Money(84)},
                                {sp.LblInvCount.Text, sp.LblInvNet.Text, sp.LblInvGross.Text, sp.LblInvoicesTAXTotal.Text, sp.LblInvCostNet.Text, sp.LblInvCostGross.Text, sp.LblInvNetProfit.Text, sp.LblInvGrossProfit.Text})
                   ' One paid invoice of 60; one PO of 40 net, 8 tax and 48 gross; and one PO
                   ' payment of 48.
                   Assert.Equal({"1", Money(60), "1", Money(40), "POs VAT Cost Total = " & Money(8), Money(48), "1", Money(48)},
                                {sp.LblInvPaidCount.Text, sp.LblInvPaid.Text, sp.LblPOCount.Text, sp.LblPONet.Text, sp.LblPOTAXTotal.Text, sp.LblPOGross.Text, sp.LblPOPaidCount.Text, sp.LblPOPaid.Text})
                   ' The payments tab, shown after the search, keeps its column headings.
                   sp.TcStats.SelectedTab = sp.TCPInvPaid
                   Pump()
                   Assert.Equal({"Inv No", "Amount", "c"}, {sp.DtgInvPayments.Columns("InvoiceNumber").HeaderText, sp.DtgInvPayments.Columns("Amount").HeaderText, sp.DtgInvPayments.Columns("Amount").DefaultCellStyle.Format})
                   ' Filtering both methods by BACS: the only invoice payment is cash, so the
                   ' invoice side drops to 0, while the PO's BACS 48 stays.
                   sp.CmbBoxInvPaymentMethod.SelectedItem = "BACS"
                   sp.CmbBoxPOPaymentMethod.SelectedItem = "BACS"
                   Assert.Equal({"0", Money(0), "1", Money(48)}, {sp.LblInvPaidCount.Text, sp.LblInvPaid.Text, sp.LblPOPaidCount.Text, sp.LblPOPaid.Text})
                   ' Index 0 brings the cash invoice payment back into the count.
                   sp.CmbBoxInvPaymentMethod.SelectedIndex = 0
                   Assert.Equal("1", sp.LblInvPaidCount.Text)

                   ' Saves the period, dated today, with its four totals: invoices 180, invoice
                   ' payments 60, POs 48 and PO payments 48.
                   Click(sp.BtnSavePeriod)
                   Assert.Equal(1, sp.DtgPeriodDates.Rows.Count)
                   Assert.Equal(180D, Value("SELECT [InvTotals] FROM [tbSummaryDates] WHERE [Start Date]=? AND [InvPayments]=60 AND [POTotals]=48 AND [POPayments]=48", Date.Today))
                   ' A period picked from the list is worked out again and stored again.
                   Db.Execute(Nothing, "UPDATE [tbInvoice] SET [Inc Sell]=70 WHERE [Invoice Number]=1002")
                   ' Clicking column 1 of the saved row works the period out again with 1002 now
                   ' at 70 gross, so 120 + 70 = 190. The stored row is replaced rather than added,
                   ' so there is still one.
                   sp.DtgPeriodDates.CurrentCell = sp.DtgPeriodDates(1, 0)
                   Invoke(sp, "DtgPeriodDates_CellClick", sp.DtgPeriodDates, New DataGridViewCellEventArgs(1, 0))
                   Assert.Equal(Money(190), sp.LblInvGross.Text)
                   Assert.Equal(190D, Value("SELECT [InvTotals] FROM [tbSummaryDates]"))
                   Assert.Equal(1, Value("SELECT COUNT(*) FROM [tbSummaryDates]"))

                   Dim pages = OnPrint()
                   Click(sp.BtnPrnSummary)
                   Assert.Equal(1, pages.Count)
                   ' A second pair of handlers serves the print started from the print options
                   ' form with the periods option.
                   pages = OnPrint()
                   Click(sp.BtnPrintOptions)
                   Dim pp = Application.OpenForms.OfType(Of SeldeBex.FrmPrintPayments).Single()
                   pp.RadButPeriods.Checked = True
                   Click(pp.BtnPrint)
                   Assert.Equal(1, pages.Count)

                   ' Deleting asks a question starting "Delete period ", then removes both the
                   ' stored row and the grid row.
                   Click(sp.BtnDelPeriod)
                   Assert.Contains(Messages, Function(m) m.StartsWith("Delete period "))
                   Assert.Equal(0, Value("SELECT COUNT(*) FROM [tbSummaryDates]"))
                   Assert.Equal(0, sp.DtgPeriodDates.Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub PaymentReportsListThePeriodsPayments()
        Ui.Run(Sub()
                   Open(Function(m) m.TSBSP)
                   Dim sp = Forms.FrmSalesPurchases
                   ' Uses the same print options form for invoice payments and then PO payments,
                   ' picking the option by control name.
                   For Each radio In {"RadButInvPayments", "RadButPOPayments"}
                       Dim pages = OnPrint()
                       Click(sp.BtnPrintOptions)
                       Dim pp = Application.OpenForms.OfType(Of SeldeBex.FrmPrintPayments).Single()
                       ' Controls.Find with True searches nested containers, and the first match
                       ' is the radio button.
                       DirectCast(pp.Controls.Find(radio, True)(0), RadioButton).Checked = True
                       Click(pp.BtnPrint)
                       Assert.Equal(1, pages.Count)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub YearlyChartReachesTheCurrentYearAndPrints()
        Ui.Run(Sub()
                   Open(Function(m) m.TSBSP)
                   Dim sp = Forms.FrmSalesPurchases
                   sp.TcStats.SelectedTab = sp.TcpChart
                   ' Setting SelectedTab alone does not raise the tab control's Click, so the
                   ' handler is invoked directly.
                   Invoke(sp, "TcStats_Click", sp.TcStats, EventArgs.Empty)
                   Assert.Equal(CStr(Date.Today.Year), sp.CmbBoxYear.SelectedItem)
                   ' All 180 of today's invoice value falls in the current month, which is also
                   ' the highest month.
                   Assert.Equal(Money(180), sp.LblChartTotal.Text)
                   Assert.Equal(Money(180), sp.Controls.Find("Lbl" & Format(Date.Today, "MMM") & "Total", True)(0).Text)
                   ' The month with the highest total gets the full bar width.
                   Assert.Equal(sp.PicBoxBarWidth.Width, sp.Controls.Find("PicBox" & Format(Date.Today, "MMM"), True)(0).Width)
                   ' LblMax shows the maximum without decimals: the currency text up to the
                   ' decimal point.
                   Assert.Equal(Money(180).Split("."c)(0), sp.LblMax.Text)
                   Dim pages = OnPrint()
                   Click(sp.BtnPrintChart)
                   Assert.Equal(1, pages.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub UnpaidInvoicesTreeShowsTheInvoiceAndOpensTheAccount()
        Ui.Run(Sub()
                   Open(Function(m) m.TSBSP)
                   Dim sp = Forms.FrmSalesPurchases
                   sp.TCSalesPurchases.SelectedTab = sp.TCPUnpaidInv
                   ' As with the chart, the handler is invoked because selecting the tab does not
                   ' raise Click.
                   Invoke(sp, "TCSalesPurchases_Click", sp.TCSalesPurchases, EventArgs.Empty)
                   Dim root = sp.TvUnpaidInv.Nodes(0)
                   ' The company node's first child holds the telephone and its second holds the
                   ' unpaid invoice 1001.
                   Assert.Equal({"Acme Ltd", "Tel: 0123"}, {root.Text, root.Nodes(0).Text})
                   Assert.Equal({Money(120), "1"}, {sp.LblUnpaidTotal.Text, sp.LblCustCount.Text})
                   sp.TvUnpaidInv.SelectedNode = root.Nodes(1)
                   ' Selecting the invoice node lists its line: 2 x 50 = 100.00 net and 120.00
                   ' with 20% tax. The customer's unpaid tax is 20.
                   Assert.Equal({"Widget", "100.00", "120.00"}, {sp.DtgInvDetails("Description", 0).Value, sp.DtgInvDetails("SellTotal", 0).Value, sp.DtgInvDetails("IncVAT", 0).Value})
                   Assert.Equal(Money(20), sp.LblUnpaidCustTax.Text)
                   Click(sp.BtnAccInfo)
                   Assert.Equal("ACM001", Application.OpenForms.OfType(Of SeldeBex.FrmContacts).Single().TxtSearchAccNo.Text)
                   ' The line's "?" button opens the stock item.
                   sp.DtgInvDetails.CurrentCell = sp.DtgInvDetails(13, 0)
                   Invoke(sp, "DtgInvDetails_CellClick", sp.DtgInvDetails, New DataGridViewCellEventArgs(13, 0))
                   Assert.Equal({"W1", "1"}, {SeldeBex.FrmStock.StockCode, CStr(SeldeBex.FrmStock.ItemIdNo)})
                   Assert.NotEmpty(Application.OpenForms.OfType(Of SeldeBex.FrmStock))
                   ' A company node shows no invoice.
                   sp.TvUnpaidInv.SelectedNode = root
                   ' A company node clears the details grid and disables the account button.
                   Assert.Equal({0, False}, {sp.DtgInvDetails.Rows.Count, sp.BtnAccInfo.Enabled})
               End Sub)
    End Sub

    <Fact>
    Public Sub MonthlySalesShowDayTotalsAndTheDaysInvoices()
        Ui.Run(Sub()
                   Open(Function(m) m.TSBSP)
                   Dim sp = Forms.FrmSalesPurchases
                   sp.TCSalesPurchases.SelectedTab = sp.TCPDailySales
                   ' The month list starts with January at index 0, so Month - 1 selects the
                   ' current month.
                   sp.CmbBoxMonths.SelectedIndex = Date.Today.Month - 1
                   ' Day labels are named "Lbl", then the day number, then a two-letter suffix
                   ' such as 1st or 30th. The regex finds today's label whatever its suffix.
                   Dim dayTotal = sp.TabLayDaily.Controls.Cast(Of Control).Single(Function(c) System.Text.RegularExpressions.Regex.IsMatch(c.Name, "^Lbl" & Date.Today.Day & "[a-z]{2}$"))
                   Assert.Equal(Money(180), dayTotal.Text)
                   ' The click handler is named from "Lbl" and the day number without the suffix.
                   ' It lists that day's two invoices.
                   Invoke(sp, "Lbl" & Date.Today.Day & "_Click", sp, EventArgs.Empty)
                   Assert.Equal(2, sp.DtgInvoiceList.Rows.Count)
                   ' February has no 30th or 31st.
                   sp.CmbBoxMonths.SelectedItem = "February"
                   Assert.Equal({"", ""}, {sp.Lbl30th.Text, sp.Lbl31st.Text})
               End Sub)
    End Sub

    <Fact>
    Public Sub InformationPanelShowsUnpaidInvoicesChartTopCustomersAndItems()
        Ui.Run(Sub()
                   Open(Function(m) m.TSBInfoPanel)
                   ' A longer pump gives the panel time to fill its tree and grids before they are
                   ' read.
                   Pump(500)
                   Dim ip = Application.OpenForms.OfType(Of SeldeBex.FrmInfoPanel).Single()
                   Assert.Equal({"Acme Ltd", Money(120)}, {ip.TvUnpaidInv.Nodes(0).Text, ip.LblUnpaidTotal.Text})
                   ip.TvUnpaidInv.SelectedNode = ip.TvUnpaidInv.Nodes(0).Nodes(1)
                   Assert.Equal("Widget", ip.DtgInvDetails("Description", 0).Value)
                   ' The top customer is the only customer, with 120 + 60 = 180. The top item is
                   ' the one stock line: 100 net, 120 with tax.
                   Assert.Equal({"Acme Ltd", Money(180)}, {ip.DtgTopCustomers("Customer", 0).Value, ip.DtgTopCustomers("Total", 0).Value})
                   Assert.Equal({"Widget", Money(120)}, {ip.DtgTopItems("Description", 0).Value, ip.DtgTopItems("Total", 0).Value})
                   ' Switching to customer sales keeps the same 180 for the only customer.
                   Click(ip.BtnCustSales)
                   Assert.Equal(Money(180), ip.DtgTopCustomers("Total", 0).Value)
                   Click(ip.BtnAccInfo)
                   Assert.Equal("ACM001", Application.OpenForms.OfType(Of SeldeBex.FrmContacts).Single().TxtSearchAccNo.Text)
                   ' Column 3 of the top items grid opens stock item W1, Id 1.
                   ip.DtgTopItems.CurrentCell = ip.DtgTopItems(3, 0)
                   Invoke(ip, "DtgTopItems_CellClick", ip.DtgTopItems, New DataGridViewCellEventArgs(3, 0))
                   Assert.Equal({"W1", "1"}, {SeldeBex.FrmStock.StockCode, CStr(SeldeBex.FrmStock.ItemIdNo)})
                   Assert.NotEmpty(Application.OpenForms.OfType(Of SeldeBex.FrmStock))
               End Sub)
    End Sub

End Class

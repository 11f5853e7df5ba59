Imports System.Drawing

''' <summary>
''' Bookkeeping, sales and purchases, the information panel and the payment reports, driven from
''' the toolbar as a user does. The invoices, POs and payments they read are written here as the
''' invoice/PO screens write them.
''' </summary>
Public Class MoneyTests

    ''' <summary>Runs SQL through the program's own OleDb (its stand-in in SeldeBex); a SELECT gives its first value.</summary>
    Private Shared Function Db(ByVal sql As String, ParamArray values As Object()) As Object
        Dim asm = GetType(SeldeBex.FrmMain).Assembly
        Dim con As Object = Activator.CreateInstance(asm.GetType("System.Data.OleDb.OleDbConnection"), "Provider=Microsoft.Jet.OleDb.4.0;data source=" & SeldeBex.Settings.Database)
        Try
            Dim cmd As Object = Activator.CreateInstance(asm.GetType("System.Data.OleDb.OleDbCommand"), sql, con)
            For Each v In values
                cmd.Parameters.AddWithValue("?", v)
            Next
            con.Open()
            If Not sql.StartsWith("SELECT") Then Return cmd.ExecuteNonQuery()
            Dim r = cmd.ExecuteReader()
            Return If(r.Read(), r(0), Nothing)
        Finally
            con.Close()
        End Try
    End Function

    ''' <summary>
    ''' Customer Acme (invoice 1001 unpaid 120.00 with one line of stock item W1; 1002 paid 60.00 in cash), supplier
    ''' Parts (PO 501 paid 48.00 by BACS), all dated today; accounts Current (1000) and Savings (500).
    ''' </summary>
    Private Shared Sub Seed()
        Db("INSERT INTO [tbContacts] ([Account Number], [Contact Type], [Company Name], [Telephone]) VALUES ('ACM001', 'CUSTOMER', 'Acme Ltd', '0123')")
        Db("INSERT INTO [tbContacts] ([Account Number], [Contact Type], [Company Name]) VALUES ('PAR001', 'SUPPLIER', 'Parts Co')")
        Db("INSERT INTO [tbInvoice] ([Invoice Number], [Company Name], [Account Number], [Document Date], [Sell], [Inc Sell], [Cost], [Inc Cost], [Tax], [Paid], [Telephone], [ContactId]) VALUES (1001, 'Acme Ltd', 'ACM001', ?, 100, 120, 60, 72, 20, 0, '0123', 1)", Date.Today)
        Db("INSERT INTO [tbInvoice] ([Invoice Number], [Company Name], [Account Number], [Document Date], [Sell], [Inc Sell], [Cost], [Inc Cost], [Tax], [Paid], [ContactId]) VALUES (1002, 'Acme Ltd', 'ACM001', ?, 50, 60, 20, 24, 10, -1, 1)", Date.Today)
        Db("INSERT INTO [tbInvoicePart] ([DocumentId], [Stock Code], [Description], [Quantity], [Cost], [Sell], [VAT Percent]) VALUES (1, 'W1', 'Widget', 2, 30, 50, 20)")
        Db("INSERT INTO [tbProdDesc] ([Stock Code], [Description], [Cost], [Sell], [VAT Rate]) VALUES ('W1', 'Widget', 30, 50, 1)")
        Db("INSERT INTO [tbPayments] ([Method], [Paydate], [Amount], [InvoiceId], [InvoiceNumber], [ContactId], [Contact Type]) VALUES ('Cash', ?, 60, 2, 1002, 1, 'CUSTOMER')", Date.Today)
        Db("INSERT INTO [tbPO] ([PO Number], [Company Name], [Account Number], [Document Date], [Cost], [Inc Cost], [Tax], [ContactId]) VALUES (501, 'Parts Co', 'PAR001', ?, 40, 48, 8, 2)", Date.Today)
        Db("INSERT INTO [tbPayments] ([Method], [Paydate], [Amount], [POId], [PONumber], [ContactId], [Contact Type]) VALUES ('BACS', ?, 48, 1, 501, 2, 'SUPPLIER')", Date.Today)
        Db("INSERT INTO [tbAccountNumbers] ([Account Name], [Account Number], [Balance]) VALUES ('Current', '12345678', 1000)")
        Db("INSERT INTO [tbAccountNumbers] ([Account Name], [Account Number], [Balance]) VALUES ('Savings', '87654321', 500)")
    End Sub

    Private Shared Function Money(ByVal v As Double) As String
        Return String.Format("{0:c}", v)
    End Function

    ''' <summary>Answers the next print dialog with OK and renders the preview's document to page images.</summary>
    Private Shared Function OnPrint() As List(Of Bitmap)
        Dim pages As New List(Of Bitmap)
        OnDialog("DialogForm", Sub(f) f.DialogResult = DialogResult.OK)
        OnDialog("PrintPreviewDialog", Sub(f)
                                           pages.AddRange(Render(DirectCast(f, PrintPreviewDialog).Document))
                                           f.Close()
                                       End Sub)
        Return pages
    End Function

    Private Shared Function Render(ByVal doc As Drawing.Printing.PrintDocument) As List(Of Bitmap)
        Dim preview As New Drawing.Printing.PreviewPrintController
        doc.PrintController = preview
        doc.Print()
        Return preview.GetPreviewPageInfo().Select(Function(p) New Bitmap(p.Image)).ToList()
    End Function

    Private Shared Function Same(ByVal a As Bitmap, ByVal b As Bitmap) As Boolean
        For x = 0 To a.Width - 1 Step 2
            For y = 0 To a.Height - 1 Step 2
                If a.GetPixel(x, y) <> b.GetPixel(x, y) Then Return False
            Next
        Next
        Return True
    End Function

    ' Without a window manager nothing sets the X root's _NET_ACTIVE_WINDOW, so Form.ActiveForm
    ' (which FrmMain's toolbar code reads) stays Nothing; this sets it to the main window.
    <Runtime.InteropServices.DllImport("libX11")> Private Shared Function XOpenDisplay(ByVal name As IntPtr) As IntPtr
    End Function
    <Runtime.InteropServices.DllImport("libX11")> Private Shared Function XDefaultRootWindow(ByVal display As IntPtr) As IntPtr
    End Function
    <Runtime.InteropServices.DllImport("libX11")> Private Shared Function XInternAtom(ByVal display As IntPtr, ByVal name As String, ByVal onlyIfExists As Boolean) As IntPtr
    End Function
    <Runtime.InteropServices.DllImport("libX11")> Private Shared Function XChangeProperty(ByVal display As IntPtr, ByVal window As IntPtr, ByVal prop As IntPtr, ByVal type As IntPtr, ByVal format As Integer, ByVal mode As Integer, ByRef data As IntPtr, ByVal count As Integer) As Integer
    End Function
    <Runtime.InteropServices.DllImport("libX11")> Private Shared Function XFlush(ByVal display As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' A fresh start with the seed rows and a UK user (the currency chosen in the system settings),
    ''' then prepare, the main window active and the toolbar button.
    ''' </summary>
    Private Shared Sub Open(ByVal button As ToolStripItem, Optional ByVal prepare As Action = Nothing)
        StartFresh()
        Seed()
        SeldeBex.Settings.Country = "United Kingdom (£)"
        If prepare IsNot Nothing Then prepare()
        Dim d = XOpenDisplay(IntPtr.Zero), h = Main.Handle
        XChangeProperty(d, XDefaultRootWindow(d), XInternAtom(d, "_NET_ACTIVE_WINDOW", False), XInternAtom(d, "WINDOW", False), 32, 0, h, 1)
        XFlush(d)
        Pump()
        button.PerformClick()
        Pump()
    End Sub

    ''' <summary>Brings the tab pages holding the control to the front, as the user does, and clicks it.</summary>
    Private Shared Sub Click(ByVal button As Button)
        Dim c As Control = button
        Do While c IsNot Nothing
            If TypeOf c Is TabPage Then DirectCast(c.Parent, TabControl).SelectedTab = DirectCast(c, TabPage)
            c = c.Parent
        Loop
        Pump(50)
        button.PerformClick()
        Pump(50)
    End Sub

    ''' <summary>A mouse click in a grid cell: the cell becomes current, then the grid's MouseUp.</summary>
    Private Shared Sub ClickCell(ByVal form As Form, ByVal grid As DataGridView, ByVal col As Integer, ByVal row As Integer)
        grid.CurrentCell = grid(col, row)
        Dim r = grid.GetCellDisplayRectangle(col, row, False)
        Invoke(form, grid.Name & "_MouseUp", grid, New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0))
    End Sub

    ''' <summary>Bookkeeping with the invoice payments listed, ticked and deposited into Current.</summary>
    Private Shared Function DepositSalesIncome() As SeldeBex.FrmBookKeeping
        Open(Main.TSBBookKeeping)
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
                   Open(Main.TSBBookKeeping)
                   Dim bk = Forms.FrmBookKeeping
                   ' A report printed first leaves its query behind; the deposit must still reload the payments.
                   OnPrint()
                   Click(bk.BtnPrnRecSalesIn)
                   bk.CmbBoxSalesInAccName.SelectedItem = "Current"
                   Assert.Equal(Money(1000), bk.TxtSalesInBalance.Text)
                   Click(bk.BtnShowInvPayments)
                   Assert.Equal("1002", bk.DtgSalesIncome("InvNo", 0).Value)
                   bk.ChkBoxSalesIn.Checked = True
                   Assert.Equal(Money(60), bk.TxtSalesIncomeToDeposit.Text)
                   Click(bk.BtnDepSalesPayments)
                   Assert.Equal(1060D, Db("SELECT [Balance] FROM [tbAccountNumbers] WHERE [Id]=1"))
                   Assert.Equal(True, Db("SELECT [Deposited Withdrawn] FROM [tbPayments] WHERE [InvoiceNumber]=1002"))
                   Assert.Equal(10D, Db("SELECT [Tax] FROM [tbSalesIncome] WHERE [Invoice Number]=1002 AND [Received]=60 AND [AccNoId]=1"))
                   Assert.Equal(1060D, Db("SELECT [Balance] FROM [tbAccountStatements] WHERE [Details]='Sales Income' AND [Deposit]=60"))
                   Assert.Equal(0, bk.DtgSalesIncome.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Cells("InvNo").Value IsNot Nothing))
                   Assert.Equal(Money(0), bk.TxtSalesIncomeToDeposit.Text)

                   bk.CmbBoxExpensesOutAccName.SelectedItem = "Current"
                   Click(bk.BtnShowPOPayments)
                   Assert.Equal("501", bk.DtgPOExpenses("PONo", 0).Value)
                   bk.ChkBoxPurchaseOut.Checked = True
                   Click(bk.BtnWithdrawPOPayments)
                   Assert.Equal(1012D, Db("SELECT [Balance] FROM [tbAccountNumbers] WHERE [Id]=1"))
                   Assert.Equal(True, Db("SELECT [Deposited Withdrawn] FROM [tbPayments] WHERE [PONumber]=501"))
                   Assert.Equal(8D, Db("SELECT [Tax] FROM [tbPurchaseExpenditure] WHERE [PO Number]=501 AND [Paid]=48"))
                   Assert.Equal(1012D, Db("SELECT [Balance] FROM [tbAccountStatements] WHERE [Details]='Purchased Expenses' AND [Withdraw]=48"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ExtraIncomeAndExpensesAreSplitByTheirRate()
        Ui.Run(Sub()
                   Open(Main.TSBBookKeeping, Sub() SeldeBex.Settings.TaxBand2 = "2.5")
                   Dim bk = Forms.FrmBookKeeping
                   bk.CmbBoxExtraInAccName.SelectedItem = "Current"
                   EnterExtra(bk.DtgExtraIncome, "Bank interest", "20%", "120")
                   Assert.Equal({Money(100), Money(20)}, {bk.DtgExtraIncome("NET", 0).Value, bk.DtgExtraIncome("VAT", 0).Value})
                   Click(bk.BtnDepositExtraPayments)
                   Assert.Equal(1120D, Db("SELECT [Balance] FROM [tbAccountNumbers] WHERE [Id]=1"))
                   Assert.Equal(100D, Db("SELECT [Sell] FROM [tbExtraIncome] WHERE [Income Description]='Bank interest' AND [Tax]=20 AND [Inc Sell]=120"))
                   Assert.Equal(120D, Db("SELECT [Deposit] FROM [tbAccountStatements] WHERE [Details]='Extra Income'"))

                   bk.CmbBoxExtraOutAccName.SelectedItem = "Current"
                   EnterExtra(bk.DtgExtraExpenses, "Books", "2.5%", "102.50")
                   Assert.Equal({Money(100), Money(2.5)}, {bk.DtgExtraExpenses("NET", 0).Value, bk.DtgExtraExpenses("VAT", 0).Value})
                   Click(bk.BtnWithdrawExtraPayments)
                   Assert.Equal(1017.5D, Db("SELECT [Balance] FROM [tbAccountNumbers] WHERE [Id]=1"))
                   Assert.Equal(100D, Db("SELECT [Cost] FROM [tbExtraExpenditure] WHERE [Expenditure Description]='Books' AND [Tax]=2.5"))
                   Assert.Equal(102.5D, Db("SELECT [Withdraw] FROM [tbAccountStatements] WHERE [Details]='Extra Expenses'"))
               End Sub)
    End Sub

    ''' <summary>Types one row into an extra income/expenses grid: description, rate, then the total.</summary>
    Private Shared Sub EnterExtra(ByVal g As DataGridView, ByVal text As String, ByVal rate As String, ByVal total As String)
        g.Rows.Add()
        g(0, 0).Value = text
        g.CurrentCell = g(2, 0) : g(2, 0).Value = rate
        g.CurrentCell = g(3, 0) : g(3, 0).Value = total
        g(7, 0).Value = DirectCast(g.Columns(7), DataGridViewComboBoxColumn).Items(0)
    End Sub

    <Fact>
    Public Sub StatementShowsPaymentDetailsDeletesOnlyFromItsButtonAndPrints()
        Ui.Run(Sub()
                   Dim bk = DepositSalesIncome()
                   bk.TcInExp.SelectedIndex = 0 : bk.TcReports.SelectedTab = bk.TcpStatements
                   bk.CmbBoxStatementAccName.SelectedItem = "Current"
                   Assert.Equal({"12345678", Money(1060)}, {bk.TxtStatementAccNo.Text, bk.TxtStatementBalance.Text})
                   bk.DTPFromStatement.Value = Date.Today.AddDays(-7) : bk.DTPToStatement.Value = Date.Today.AddDays(-1)
                   Click(bk.BtnSearch)
                   Assert.Equal(0, bk.DtgStatement.Rows.Count)
                   bk.DTPToStatement.Value = Date.Today
                   Click(bk.BtnSearch)
                   Assert.Equal("Sales Income", bk.DtgStatement("Details", 0).Value)
                   Dim pages = OnPrint()
                   Click(bk.BtnPrnStatement)
                   Assert.Equal(1, pages.Count)

                   ClickCell(bk, bk.DtgStatement, 6, 0)
                   Assert.Same(bk.TcpPaymentInfo, bk.TcStatement.SelectedTab)
                   Assert.Equal(1002, bk.DtgPaymentDetails("Invoice Number", 0).Value)
                   ' A click anywhere else in the details grid asks nothing and deletes nothing.
                   ClickCell(bk, bk.DtgPaymentDetails, 2, 0)
                   Assert.Empty(Messages.Where(Function(m) m.StartsWith("Delete")))
                   ClickCell(bk, bk.DtgPaymentDetails, bk.DtgPaymentDetails.Columns("DeletePayment").Index, 0)
                   Assert.Contains("Delete 'Sales Income' payment?", Messages)
                   Assert.Equal(1000D, Db("SELECT [Balance] FROM [tbAccountNumbers] WHERE [Id]=1"))
                   Assert.Equal(0D, Db("SELECT [Deposit] FROM [tbAccountStatements] WHERE [Details]='Sales Income'"))
                   Assert.Equal(False, Db("SELECT [Deposited Withdrawn] FROM [tbPayments] WHERE [InvoiceNumber]=1002"))
                   Assert.Equal(0, Db("SELECT COUNT(*) FROM [tbSalesIncome]"))
               End Sub)
    End Sub

    <Fact>
    Public Sub TransferMovesFundsBetweenAccounts()
        Ui.Run(Sub()
                   Open(Main.TSBBookKeeping)
                   Dim bk = Forms.FrmBookKeeping
                   bk.CmbBoxStatementAccName.SelectedItem = "Savings"
                   bk.CmbBoxFromAccount.SelectedItem = "Current"
                   bk.CmbBoxToAccount.SelectedItem = "Current"
                   bk.TxtTransAmount.Text = "250"
                   Click(bk.BtnTransfer)
                   Assert.Contains("Please select the two accounts to transfer funds between", Messages)
                   bk.CmbBoxToAccount.SelectedItem = "Savings"
                   Click(bk.BtnTransfer)
                   Assert.Equal(750D, Db("SELECT [Balance] FROM [tbAccountNumbers] WHERE [Account Name]='Current'"))
                   Assert.Equal(750D, Db("SELECT [Balance] FROM [tbAccountNumbers] WHERE [Account Name]='Savings'"))
                   Assert.Equal(250D, Db("SELECT [Withdraw] FROM [tbAccountStatements] WHERE [AccNoId]=1 AND [Details]='TR> To Savings' AND [Balance]=750"))
                   Assert.Equal(250D, Db("SELECT [Deposit] FROM [tbAccountStatements] WHERE [AccNoId]=2 AND [Details]='TR> From Current' AND [Balance]=750"))
                   ' The Savings statement on show has the new line and balance.
                   Assert.Equal(Money(750), bk.TxtStatementBalance.Text)
                   Assert.Equal("TR> From Current", bk.DtgStatement("Details", 0).Value)
               End Sub)
    End Sub

End Class

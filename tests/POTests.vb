Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' Purchase orders: FrmPO from the toolbar, its print form FrmPrintPO, and the PO header
''' layout FrmCustPO. Each test starts fresh with a supplier SUP1, a customer CUS1 and three stock
''' items: W1 "Widget cable" 2.50 (stock-controlled, 5 in stock), W2 "Widget plug" 4.00
''' (stock-controlled, none in stock), W3 "Widget manual" 10.00 (zero rate, not stock-controlled).
''' </summary>
Public Class POTests

    ''' <summary>
    ''' Reads the shared PO form instance on each use, so it also follows a form reopened from the
    ''' toolbar.
    ''' </summary>
    Private Shared ReadOnly Property PO As SeldeBex.FrmPO
        Get
            Return Forms.FrmPO
        End Get
    End Property

    ''' <summary>
    ''' creditLimit applies to the supplier only; the customer always gets 0.
    ''' </summary>
    Private Shared Sub Setup(Optional ByVal creditLimit As Decimal = 0)
        StartFresh()
        Dim contact = "INSERT INTO [tbContacts] ([Account Number], [Company Name], [Contact Name], [Invoice Address], [Invoice PostCode], [Email Address], [Credit Limit], [Country]) VALUES (?,?,?,?,?,?,?,?)"
        ' The supplier's invoice address is two lines joined by CrLf.
        Value(contact, "SUP1", "Acme Supplies", "Sam Supplier", "1 Mill Lane" & vbCrLf & "Leeds", "LS1 1AA", "sam@acme.test", creditLimit, "England")
        Value(contact, "CUS1", "Bell Retail", "Bea Bell", "2 High St", "YO1 2BB", "bea@bell.test", 0, "Wales")
        Value("INSERT INTO [tbCategories] ([Description]) VALUES ('Parts')")
        ' The backslash path puts Cables under Parts, the node that the category test picks as
        ' Nodes(0).Nodes(0).
        Value("INSERT INTO [tbCategories] ([Description]) VALUES ('Parts\Cables')")
        ' Discontinued is fixed at 0; the other values follow the column order.
        Dim item = "INSERT INTO [tbProdDesc] ([Stock Code], [Category], [Description], [Cost], [VAT Rate], [In Stock], [Reorder Level], [Stock Controlled], [Discontinued]) VALUES (?,?,?,?,?,?,?,?,0)"
        ' W1 has cost 2.50, VAT rate 1, 5 in stock, reorder level 2, and stock control set to -1.
        Value(item, "W1", "Parts\Cables", "Widget cable", 2.5, 1, 5, 2, -1)
        Value(item, "W2", "Parts", "Widget plug", 4, 1, 0, 1, -1)
        ' W3 has VAT rate 0 and no stock control, so its line adds no tax. That is why the first
        ' test sees 15 net but 16 in total.
        Value(item, "W3", "Parts", "Widget manual", 10, 0, 0, 0, 0)
        ' The PO form is opened only after the contacts and items exist.
        Main.TSBPO.PerformClick()
        Pump()
    End Sub

    Private Shared Sub Click(ByVal col As Integer, ByVal row As Integer)
        ' Sets CurrentCell before invoking the cell-click handler by name, matching what a mouse
        ' click produces.
        PO.DtgPODetails.CurrentCell = PO.DtgPODetails(col, row)
        Invoke(PO, "DtgPODetails_CellClick", PO.DtgPODetails, New DataGridViewCellEventArgs(col, row))
    End Sub

    ''' <summary>Types into a cell and presses Enter, which has moved the grid a row down first.</summary>
    Private Shared Sub Enter(ByVal col As Integer, ByVal row As Integer, ByVal value As String)
        PO.DtgPODetails(col, row).Value = value
        ' The current cell moves a row down before the key events, as the grid's own Enter
        ' handling does, so the handlers see the same state.
        PO.DtgPODetails.CurrentCell = PO.DtgPODetails(col, row + 1)
        Invoke(PO, "DtgPODetails_KeyDown", PO.DtgPODetails, New KeyEventArgs(Keys.Enter))
        Invoke(PO, "DtgPODetails_KeyUp", PO.DtgPODetails, New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>Clicks a line's description, searches the items and double-clicks the first found.</summary>
    Private Shared Sub Pick(ByVal row As Integer, ByVal search As String)
        ' Column 3 is the description, and clicking it must open the search panel.
        Click(3, row)
        Assert.True(PO.PnlDescription.Visible)
        PO.TxtSearchDescription.Text = search
        ' The search timer's tick is run directly rather than waiting for the timer.
        Invoke(PO, "TimerSearch_Tick", PO.TimerSearch, EventArgs.Empty)
        PO.DtgDescription.CurrentCell = PO.DtgDescription("Description", 0)
        Invoke(PO, "DtgDescription_DoubleClick", PO.DtgDescription, EventArgs.Empty)
    End Sub

    Private Shared Sub Supplier(ByVal accountNumber As String)
        PO.TxtSuppAccno.Text = accountNumber
        ' Pressing Enter in the account box looks up the supplier and fills its details.
        Invoke(PO, "TxtSuppAccno_KeyUp", PO.TxtSuppAccno, New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>New PO to SUP1: 2 x W1 and 1 x W2 (net 9.00, VAT 1.80), saved.</summary>
    Private Shared Sub NewPO()
        PO.BtnNewPO.PerformClick()
        Supplier("SUP1")
        Pick(0, "cable")
        Click(4, 0)
        Enter(4, 0, "2")
        Pick(1, "plug")
        PO.BtnSavePO.PerformClick()
    End Sub

    Private Shared Sub OpenFromList(ByVal row As Integer)
        ' Points at column 1 of the list row, then runs its double-click handler to open that PO.
        PO.DtgPOList.CurrentCell = PO.DtgPOList(1, row)
        Invoke(PO, "DtgPOList_CellDoubleClick", PO.DtgPOList, New DataGridViewCellEventArgs(1, row))
    End Sub

    <Fact>
    Public Sub NewPOIsNumberedAndSavedAsOpeningReadsItBack()
        Ui.Run(Sub()
                   Setup()
                   PO.BtnNewPO.PerformClick()
                   Supplier("SUP1")
                   Assert.Equal("Acme Supplies", PO.TxtSuppCompName.Text)
                   Pick(0, "cable")
                   Assert.Equal("W1", PO.DtgPODetails("Stock Code", 0).Value)
                   Click(4, 0)
                   Enter(4, 0, "2")
                   ' The line total is 2 x 2.50 = 5.
                   Assert.Equal("5", PO.DtgPODetails("CostTotal", 0).Value)
                   ' category tree, then the stock code typed into the new line
                   Click(2, 1)
                   Assert.True(PO.PnlCategory.Visible)
                   PO.TvCategories.SelectedNode = PO.TvCategories.Nodes(0).Nodes(0)
                   Invoke(PO, "TvCategory_DoubleClick", PO.TvCategories, EventArgs.Empty)
                   Assert.Equal("Parts\Cables", PO.DtgPODetails("Category", 1).Value)
                   Click(1, 1)
                   ' Typing W3 into the stock code column fills the line from the item.
                   Enter(1, 1, "W3")
                   Assert.Equal("Widget manual", PO.DtgPODetails("Description", 1).Value)
                   ' Net is 5 + 10 = 15. Tax is 20% of W1's 5 only, which is 1, because W3 is zero
                   ' rate, giving 16.
                   Assert.Equal("£15.00", PO.TxtNetTotal.Text)
                   Assert.Equal("£16.00", PO.TxtTotal.Text)
                   Click(1, 2)
                   ' An unknown code gives a message; the line is then blanked so it does not
                   ' become a third part.
                   Enter(1, 2, "NOPE")
                   Assert.Contains("Item code NOPE not found", Messages)
                   PO.DtgPODetails("Stock Code", 2).Value = ""
                   ' Tab 3 takes the serial number, and on tab 2 the date/time button writes into
                   ' the notes. The save happens back on tab 0.
                   PO.TcPODetails.SelectedIndex = 3
                   PO.TxtEnterSerialNo.Text = "SN1"
                   PO.BtnEntSerialNo.PerformClick()
                   PO.TcPODetails.SelectedIndex = 2
                   PO.BtnDateTime.PerformClick()
                   PO.TcPODetails.SelectedIndex = 0
                   PO.BtnSavePO.PerformClick()

                   ' The first PO gets number 1, and the housekeeping counter moves on to 2.
                   Assert.Equal("1", PO.TxtPONo.Text)
                   Assert.Equal(2, CInt(Value("SELECT [Next PO Number] FROM [tbHouseKeeping]")))
                   Assert.Equal(16D, Value("SELECT [Inc Cost] FROM [tbPO] WHERE [PO Number]=1"))
                   Assert.Equal(1D, Value("SELECT [Tax] FROM [tbPO] WHERE [PO Number]=1"))
                   ' Only the two filled lines are saved as parts.
                   Assert.Equal(2, CInt(Value("SELECT COUNT(*) FROM [tbPOPart]")))
                   ' Saving disables the save button until something changes.
                   Assert.False(PO.BtnSavePO.Enabled)

                   PO.BtnNewPO.PerformClick()
                   ' The PO is reopened from the list to check that the header, serials, notes,
                   ' totals and lines are read back.
                   OpenFromList(0)
                   Assert.Equal("Acme Supplies", PO.TxtSuppCompName.Text)
                   Assert.Equal("[SN1]", PO.TxtSerials.Text.Trim())
                   Assert.Contains(Date.Today.Year.ToString, PO.TxtPONotes.Text)
                   Assert.Equal("£16.00", PO.TxtTotal.Text)
                   Assert.Equal("W3", PO.DtgPODetails("Stock Code", 1).Value)
                   ' The quantity label is the sum of the lines: 2 + 1 = 3.
                   Assert.Equal("3", PO.LblPOQty.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReceivingRaisesStockOnceAndLockingNeedsAllReceived()
        Ui.Run(Sub()
                   Setup()
                   NewPO()
                   ' Column 5 is the received quantity. Receiving 2 of W1 raises its stock from 5
                   ' to 7.
                   Click(5, 0)
                   Enter(5, 0, "2")
                   PO.BtnSavePO.PerformClick()
                   Assert.Equal(7, CInt(Value("SELECT [In Stock] FROM [tbProdDesc] WHERE [Stock Code]='W1'")))
                   ' W2 has 0 of 1 received, so locking is refused.
                   PO.BtnLockPO.PerformClick()
                   Assert.Contains("Received quantity must match Ordered quantity" & vbNewLine & "before you can lock this Purchase Order", Messages)
                   ' saved again unchanged, and once more after reopening: no second rise
                   Click(6, 0)
                   PO.BtnSavePO.PerformClick()
                   OpenFromList(0)
                   Assert.Equal("2", PO.DtgPODetails("StoreQty", 0).Value)
                   ' Receiving W2's 1 raises its stock from 0 to 1, while W1 stays at 7.
                   Click(5, 1)
                   Enter(5, 1, "1")
                   PO.BtnSavePO.PerformClick()
                   Assert.Equal(7, CInt(Value("SELECT [In Stock] FROM [tbProdDesc] WHERE [Stock Code]='W1'")))
                   Assert.Equal(1, CInt(Value("SELECT [In Stock] FROM [tbProdDesc] WHERE [Stock Code]='W2'")))

                   ' With everything received, locking sets Posted and makes the lines read-only.
                   ' Pressing it again unlocks.
                   PO.BtnLockPO.PerformClick()
                   Assert.True(CBool(Value("SELECT [Posted] FROM [tbPO] WHERE [PO Number]=1")))
                   Assert.True(PO.DtgPODetails.ReadOnly)
                   Assert.Equal("P O LOCKED", PO.LblInfo.Text)
                   PO.BtnLockPO.PerformClick()
                   Assert.False(CBool(Value("SELECT [Posted] FROM [tbPO] WHERE [PO Number]=1")))
               End Sub)
    End Sub

    <Fact>
    Public Sub DeletingAPOTakesReceivedStockBackOut()
        Ui.Run(Sub()
                   Setup()
                   NewPO()
                   Click(5, 0)
                   Enter(5, 0, "2")
                   PO.BtnSavePO.PerformClick()
                   ' Restriction "O" refuses the delete; "A" allows it.
                   SeldeBex.Settings.Restrictions = "O"
                   PO.BtnDelPO.PerformClick()
                   Assert.Contains("Sorry System Administrator. Insufficient Privileges.", Messages)
                   SeldeBex.Settings.Restrictions = "A"
                   ' A blank stock figure on the next line's item does not take the line before's.
                   Value("UPDATE [tbProdDesc] SET [In Stock]=NULL WHERE [Stock Code]='W2'")
                   ' Deleting takes received stock back out: W1 goes 7 - 2 = 5, and W2, with
                   ' nothing received and a NULL stock figure, ends at 0. The header and the lines
                   ' are removed.
                   PO.BtnDelPO.PerformClick()
                   Assert.Equal(5, CInt(Value("SELECT [In Stock] FROM [tbProdDesc] WHERE [Stock Code]='W1'")))
                   Assert.Equal(0, CInt(Value("SELECT [In Stock] FROM [tbProdDesc] WHERE [Stock Code]='W2'")))
                   Assert.Equal(0, CInt(Value("SELECT COUNT(*) FROM [tbPO]")))
                   Assert.Equal(0, CInt(Value("SELECT COUNT(*) FROM [tbPOPart]")))
               End Sub)
    End Sub

    <Fact>
    Public Sub PaymentsMarkThePOPaidAndComeOffTheSupplierBalance()
        Ui.Run(Sub()
                   Setup()
                   NewPO()
                   ' Tab 4 holds the payments; its click handler fills the amount due.
                   PO.TcPODetails.SelectedIndex = 4
                   Invoke(PO, "TcPODetails_Click", PO.TcPODetails, EventArgs.Empty)
                   ' The amount due is 9.00 + 1.80 = 10.80.
                   Assert.Equal("£10.80", PO.LblAmountDue.Text)
                   ' no method chosen: nothing recorded, not marked part paid
                   PO.TxtAmountPaid.Text = "5"
                   Invoke(PO, "TxtAmountPaid_KeyDown", PO.TxtAmountPaid, New KeyEventArgs(Keys.Enter))
                   Assert.Contains("Amount not entered or Payment method not selected", Messages)
                   Assert.False(CBool(Value("SELECT [Part Paid] FROM [tbPO]")))

                   PO.LstBoxPaymentMethods.SelectedItem = "Cash"
                   PO.TxtAmountPaid.Text = "5"
                   ' Paying 5 in cash leaves 10.80 - 5 = 5.80 and marks the PO part paid.
                   PO.BtnEnterPayment.PerformClick()
                   Assert.True(CBool(Value("SELECT [Part Paid] FROM [tbPO]")))
                   Assert.Equal("£5.80", PO.LblAccBal.Text)
                   ' Copy puts the remaining balance into the amount box.
                   PO.BtnCopyAmount.PerformClick()
                   Assert.Equal("£5.80", PO.TxtAmountPaid.Text)
                   ' Tendering 20.00 against 5.80 gives 14.20 change. Only 5.80 is recorded, so
                   ' the payments total 5 + 5.80 = 10.80 and the PO is paid.
                   PO.TxtAmountPaid.Text = "£20.00"
                   PO.BtnEnterPayment.PerformClick()
                   Assert.Contains("Change £14.2", Messages)
                   Assert.True(CBool(Value("SELECT [Paid] FROM [tbPO]")))
                   Assert.Equal("Paid", PO.ChkBoxPaid.Text)
                   Assert.Equal("£0.00", PO.LblAccBal.Text)
                   Assert.Equal(10.8D, Value("SELECT SUM([Amount]) FROM [tbPayments] WHERE [POId]=? AND [Contact Type]='SUPPLIER'", SeldeBex.FrmPO.POIdNo))

                   ' Row 1 is the second payment. Removing it leaves one payment and turns the PO
                   ' back to part paid.
                   PO.DtgPayments.CurrentCell = PO.DtgPayments("Amount", 1)
                   Invoke(PO, "DtgPayments_CellClick", PO.DtgPayments, New DataGridViewCellEventArgs(0, 1))
                   PO.BtnRemovePayment.PerformClick()
                   Assert.Equal(1, CInt(Value("SELECT COUNT(*) FROM [tbPayments]")))
                   Assert.Equal("Part Paid", PO.ChkBoxPaid.Text)
                   Assert.False(CBool(Value("SELECT [Paid] FROM [tbPO]")))
               End Sub)
    End Sub

    <Fact>
    Public Sub BlankAndFreeTextLinesKeepTheLastItem()
        Ui.Run(Sub()
                   Setup()
                   ' The toolbar is clicked again after the setting changes, so the free-text
                   ' button is used on the form as it is shown again.
                   SeldeBex.Settings.FreeFormTextBut = "True"
                   Main.TSBPO.PerformClick()
                   PO.BtnNewPO.PerformClick()
                   Supplier("SUP1")
                   Pick(0, "cable")
                   ' Adds a blank line, then a free-text line whose text comes from the input box
                   ' answered beforehand.
                   PO.BtnTextSpace.PerformClick()
                   OnInputBox("Deliver to the back door")
                   PO.BtnFFText.PerformClick()
                   Assert.Equal("W1", PO.DtgPODetails("Stock Code", 0).Value)
                   Assert.Equal("BLANK LINE", PO.DtgPODetails("Category", 2).Value)
                   Assert.Equal("Deliver to the back door", PO.DtgPODetails("Description", 3).Value)
                   PO.BtnSavePO.PerformClick()
                   ' The item line, the blank line and the text line are saved as three parts.
                   Assert.Equal(3, CInt(Value("SELECT COUNT(*) FROM [tbPOPart]")))
               End Sub)
    End Sub

    <Fact>
    Public Sub ListFiltersAndViewCount()
        Ui.Run(Sub()
                   Setup()
                   Dim header = "INSERT INTO [tbPO] ([PO Number], [Company Name], [Account Number], [Document Date], [Cost], [Inc Cost], [Tax], [Paid]) VALUES (?,?,?,?,10,12,2,?)"
                   ' PO 7 is paid and dated today; PO 8 is unpaid, three days old and on another
                   ' account.
                   Value(header, 7, "Acme Supplies", "SUP1", Date.Today, -1)
                   Value(header, 8, "Other Ltd", "OTH1", Date.Today.AddDays(-3), 0)
                   PO.BtnRefresh.PerformClick()
                   Assert.Equal(2, PO.DtgPOList.RowCount)
                   ' Filter index 1 leaves only PO 7.
                   PO.CmbBoxFilters.SelectedIndex = 1
                   Assert.Equal(7, CInt(PO.DtgPOList("PO Number", 0).Value))
                   Assert.Equal(1, PO.DtgPOList.RowCount)
                   ' Each input box answer is queued before the filter that asks for it: index 3
                   ' asks for a PO number, 8, and index 6 for an account, SUP1.
                   OnInputBox("8")
                   PO.CmbBoxFilters.SelectedIndex = 3
                   Assert.Equal(8, CInt(PO.DtgPOList("PO Number", 0).Value))
                   OnInputBox("SUP1")
                   PO.CmbBoxFilters.SelectedIndex = 6
                   Assert.Equal(7, CInt(PO.DtgPOList("PO Number", 0).Value))
                   PO.CmbBoxFilters.SelectedIndex = 2
                   Assert.Equal(1, PO.DtgPOList.RowCount)
                   ' Choosing the view size writes it to the settings file under Home.
                   PO.CmbBoxViewList.SelectedItem = "Last 100"
                   Assert.Contains("PO Results X = 100", File.ReadAllText(Path.Combine(Home, "SI Settings.inf")))
               End Sub)
    End Sub

    <Fact>
    Public Sub OpeningAPOFromAFreshListShowsItsStoredTotals()
        Ui.Run(Sub()
                   Setup()
                   ' The header and lines go straight into the tables, with 10.80 stored as the
                   ' total, so opening after a refresh shows what was stored.
                   Value("INSERT INTO [tbPO] ([PO Number], [Company Name], [Account Number], [Document Date], [Cost], [Inc Cost], [Tax], [ContactId]) VALUES (1, 'Acme Supplies', 'SUP1', ?, 9, 10.8, 1.8, 1)", Date.Today)
                   Dim part = "INSERT INTO [tbPOPart] ([DocumentId], [Stock Code], [Category], [Description], [Quantity], [Received], [Cost], [VAT Percent]) VALUES (1,?,'Parts',?,?,0,?,20)"
                   Value(part, "W1", "Widget cable", 2, 2.5)
                   Value(part, "W2", "Widget plug", 1, 4)
                   PO.BtnRefresh.PerformClick()
                   OpenFromList(0)
                   Assert.Equal("£10.80", PO.TxtTotal.Text)
                   Assert.Equal("3", PO.LblPOQty.Text)
                   Assert.Equal("PO No", PO.DtgPrePO.Columns(0).HeaderText)
               End Sub)
    End Sub

    <Fact>
    Public Sub EmailSendsThePOAsPdfWithoutTheDeliveryCountryUnderTheSupplier()
        Ui.Run(Sub()
                   Setup()
                   PO.BtnNewPO.PerformClick()
                   Supplier("SUP1")
                   ' CUS1 is the delivery customer, so reopening the PO reads its country into
                   ' CustCountry.
                   PO.TxtCustAccno.Text = "CUS1"
                   Pick(0, "cable")
                   PO.BtnSavePO.PerformClick()
                   OpenFromList(0)
                   Assert.Equal("Wales", SeldeBex.FrmPO.CustCountry)
                   Dim port As Integer
                   ' SmtpOnce gives a port and a task for the received message; the settings then
                   ' point sending at the local host on that port.
                   Dim mail = SmtpOnce(port)
                   SeldeBex.Settings.SMTP = "127.0.0.1"
                   SeldeBex.Settings.SMTPPort = port
                   PO.BtnEmailSupp.PerformClick()
                   PO.TxtFromEmail.Text = "buyer@us.test"
                   PO.BtnSendEmail.PerformClick()
                   ' Waits up to 20 seconds for the message to arrive.
                   Assert.True(mail.Wait(20000))
                   Assert.Contains("Email and PDF purchase order attachment sent to Acme Supplies", Messages)
                   Dim message = mail.Result
                   Assert.Contains("Subject: PO number 1", message)
                   Assert.Contains("sam@acme.test", message)
                   ' the attachment: base64 lines after its part header, up to the closing boundary
                   Dim part = message.Substring(message.IndexOf("PO number - 1.pdf"))
                   ' Skips the attachment's part headers to the first blank line, then cuts at the
                   ' first "--" of the closing boundary. With the line breaks removed, the rest is
                   ' the base64 body.
                   part = part.Substring(part.IndexOf(Environment.NewLine & Environment.NewLine))
                   part = part.Substring(0, part.IndexOf("--"))
                   Dim pdf = Path.Combine(Home, "mailed.pdf")
                   File.WriteAllBytes(pdf, Convert.FromBase64String(part.Replace(Environment.NewLine, "")))
                   ' The extracted text must show the title, the supplier and the line, but not
                   ' the delivery customer's country.
                   Dim text = PdfText(pdf)
                   Assert.Contains("Purchase Order", text)
                   Assert.Contains("Acme Supplies", text)
                   Assert.Contains("Widget cable", text)
                   Assert.DoesNotContain("Wales", text)
                   Assert.Contains("Purchase Order emailed to Acme Supplies", CStr(Value("SELECT [Notes] FROM [tbPO]")))
               End Sub)
    End Sub

    ''' <summary>The next print dialog gets OK.</summary>
    Private Shared Sub OnPrintDialog()
        ' Finds the button labelled OK on the next print dialog and clicks it.
        OnDialog("DialogForm", Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick())
    End Sub

    ''' <summary>Renders the next print preview's document to pages and closes the preview; gives the page count.</summary>
    Private Shared Function OnPreview() As List(Of Integer)
        ' Gets one entry per preview, holding its page count, added when the preview opens.
        Dim pages As New List(Of Integer)
        OnDialog("PrintPreviewDialog", Sub(f)
                                           Dim render As New Drawing.Printing.PreviewPrintController
                                           Dim doc = DirectCast(f, PrintPreviewDialog).Document
                                           doc.PrintController = render
                                           doc.Print()
                                           pages.Add(render.GetPreviewPageInfo().Length)
                                           f.Close()
                                       End Sub)
        Return pages
    End Function

    Private Shared Function PrintForm() As SeldeBex.FrmPrintPO
        ' Tab 0 is selected before the print button is pressed; the most recently opened
        ' FrmPrintPO is returned.
        PO.TcPODetails.SelectedIndex = 0
        PO.BtnPrnPO.PerformClick()
        Return Application.OpenForms.OfType(Of SeldeBex.FrmPrintPO)().Last()
    End Function

    <Fact>
    Public Sub PrintPOPickingListAndFilteredList()
        Ui.Run(Sub()
                   Setup()
                   NewPO()
                   Dim print = PrintForm()
                   OnPrintDialog()
                   Dim pages = OnPreview()
                   print.RadButPO.Checked = True
                   ' Printing the PO gives one page, sets its Printed flag and shows the printed
                   ' state.
                   print.BtnPrint.PerformClick()
                   Assert.Equal(1, pages.Single())
                   Assert.True(CBool(Value("SELECT [Printed] FROM [tbPO]")))
                   Assert.Equal("PO PRINTED", PO.LblInfo.Text)

                   print = PrintForm()
                   OnPrintDialog()
                   pages = OnPreview()
                   print.RadButPickItems.Checked = True
                   print.BtnPrint.PerformClick()
                   Assert.Equal(1, pages.Single())

                   ' The list tab is selected, and the list prints as one page.
                   PO.TcPO.SelectedIndex = 0
                   OnPrintDialog()
                   pages = OnPreview()
                   PO.BtnPrnPOList.PerformClick()
                   Assert.Equal(1, pages.Single())
               End Sub)
    End Sub

    <Fact>
    Public Sub HeaderLayoutIsSavedAndThePdfFollowsIt()
        Ui.Run(Sub()
                   Setup()
                   NewPO()
                   Main.TSMIPurchaseOrder.PerformClick()
                   Dim layout = Forms.FrmCustPO
                   ' The label is moved to 400,150, the "PO Text" item is chosen, and one step
                   ' right moves it to 401. It is saved as "401,150".
                   layout.LblPOText.Location = New Drawing.Point(400, 150)
                   layout.LblItem.Text = "PO Text"
                   layout.BtnRight.PerformClick()
                   layout.BtnSave.PerformClick()
                   Assert.Contains("PO header saved", Messages)
                   Assert.Equal("401,150", Value("SELECT [POText] FROM [tbCustPOHeader]"))

                   Dim print = PrintForm()
                   Dim pdf = Path.Combine(Home, "saved po.pdf")
                   ' The save dialog is answered with this path before the PDF option prints.
                   OnFileDialog(pdf)
                   print.RadButPDF.Checked = True
                   print.BtnPrint.PerformClick()
                   ' Takes the -bbox output, where the word "Purchase" should start at 401 / 1.4,
                   ' compared to zero decimal places.
                   Dim box = Text.RegularExpressions.Regex.Match(PdfText(pdf, "-bbox"), "xMin=""([\d.]+)"" yMin=""([\d.]+)""[^>]*>Purchase<")
                   Assert.Equal(401 / 1.4, Double.Parse(box.Groups(1).Value, Globalization.CultureInfo.InvariantCulture), 0)
                   Assert.Contains("Widget cable", PdfText(pdf))
               End Sub)
    End Sub

    <Fact>
    Public Sub CreditLimitWarningFlashes()
        Ui.Run(Sub()
                   Setup(creditLimit:=5)
                   NewPO()
                   ' A total of 10.80 against a credit limit of 5 shows the warning and starts the
                   ' timer.
                   Assert.Equal("CREDIT LIMIT REACHED", PO.LblInfo.Text)
                   Assert.True(PO.TimerCredLim.Enabled)
                   Dim before = PO.LblAccBal.ForeColor
                   ' Each tick switches the balance colour, so two ticks bring back the first one.
                   Invoke(PO, "TimerCredLim_Tick", PO.TimerCredLim, EventArgs.Empty)
                   Assert.NotEqual(before, PO.LblAccBal.ForeColor)
                   Invoke(PO, "TimerCredLim_Tick", PO.TimerCredLim, EventArgs.Empty)
                   Assert.Equal(before, PO.LblAccBal.ForeColor)
               End Sub)
    End Sub

    <Fact>
    Public Sub UsTaxRateDoesNotGrowWhenTheScreenReopens()
        Ui.Run(Sub()
                   Setup()
                   SeldeBex.Settings.Country = "United States ($)"
                   ' Opening the form twice under the US setting must leave tax band 1 at 25.
                   Main.TSBPO.PerformClick()
                   Main.TSBPO.PerformClick()
                   Assert.Equal(25, Val(SeldeBex.Settings.TaxBand1))
               End Sub)
    End Sub

    <Fact>
    Public Sub ItemInfoColourGuideAndCancel()
        Ui.Run(Sub()
                   Setup()
                   PO.BtnNewPO.PerformClick()
                   Supplier("SUP1")
                   Pick(0, "plug")
                   ' Picking W2, which has none in stock, gives its row this back colour.
                   Assert.Equal(Drawing.Color.FromArgb(242, 87, 49), PO.DtgPODetails.Rows(0).DefaultCellStyle.BackColor)
                   ' Column 10 records W2 as the stock code and opens the stock form.
                   Click(10, 0)
                   Assert.Equal("W2", SeldeBex.FrmStock.StockCode)
                   Assert.True(Application.OpenForms.OfType(Of SeldeBex.FrmStock)().Any())
                   PO.BtnColourLegend.PerformClick()
                   Assert.True(Forms.FrmPOColGuide.Visible)
                   ' Cancel returns to list tab 0, disables save and writes no PO header.
                   PO.BtnCanSavPO.PerformClick()
                   Assert.Equal(0, PO.TcPO.SelectedIndex)
                   Assert.False(PO.BtnSavePO.Enabled)
                   Assert.Equal(0, CInt(Value("SELECT COUNT(*) FROM [tbPO]")))
               End Sub)
    End Sub

End Class

Imports System.Drawing.Printing
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Text

''' <summary>
''' The invoice screen as a user drives it: a customer invoiced two stock items and a text line,
''' saved, reopened, paid, printed, e-mailed, hired out; EPoS, texts, list prints, header layout.
''' </summary>
Public Class InvoiceTests

    ''' <summary>
    ''' Fresh start (free form text buttons on) with a customer ACME1 (credit limit 100) and two
    ''' stock-controlled items at 20 % VAT, HAM1 (10.00, 10 in stock) and SAW1 (15.50, 5 in stock);
    ''' then the invoice screen from the toolbar.
    ''' </summary>
    Private Shared Function OpenInvoices() As SeldeBex.FrmInvoice
        ' FreshHome comes first, so the settings edit below lands in the new copy before Start
        ' reads it.
        FreshHome()
        Dim inf = Path.Combine(Home, "SI Settings.inf")
        ' The flag is changed in the file before the program starts. If the shipped file lacks
        ' this exact text, Replace leaves the file as it was.
        File.WriteAllText(inf, File.ReadAllText(inf).Replace("Free Form Text = False", "Free Form Text = True"))
        Start()
        ' The two-line invoice address reappears later as the saved invoice's Mailing Address. The
        ' credit limit of 100 stays above the 30.60 of SavedInvoice until a test lowers it.
        Sql("INSERT INTO tbContacts ([Account Number], [Company Name], [Contact Name], [Invoice Address], [Invoice PostCode], [Email Address], [Credit Limit], [Contact Type]) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            "ACME1", "Acme Tools", "Ann Smith", "1 High Street" & vbCrLf & "Leeds", "LS1 1AA", "ann@acme.example", 100, "Customer")
        ' One statement is shared by both items. The parameters are, in order: stock code,
        ' description, cost, sell, sell2, sell3 and in stock. The second price is the one used
        ' when the band at index 1 is chosen in the reprice test. VAT Rate 1 is the rate the
        ' fixture calls 20 %.
        Dim item = "INSERT INTO tbProdDesc ([Stock Code], [Description], [Category], [Cost], [Sell], [Sell2], [Sell3], [VAT Rate], [In Stock], [Stock Controlled]) VALUES (?, ?, 'Tools', ?, ?, ?, ?, 1, ?, -1)"
        Sql(item, "HAM1", "Claw hammer", 4, 10, 9, 8, 10)
        Sql(item, "SAW1", "Tenon saw twelve inch", 6, 15.5, 14, 13, 5)
        Main.TSBInvoice.PerformClick()
        Pump()
        ' The program's own default instance is returned, so assertions see the same form that the
        ' program's code reaches.
        Return Forms.FrmInvoice
    End Function

    ''' <summary>Clicks a line's cell in the named column, types the value and presses Enter on the next line, as the user does.</summary>
    Private Shared Sub EnterCell(ByVal inv As SeldeBex.FrmInvoice, ByVal row As Integer, ByVal name As String, ByVal value As String)
        ' EnterCell makes the cell current and raises the screen's own CellClick, then writes the
        ' value. It then moves to the same column on the next row before raising KeyUp with Enter,
        ' so the handler sees the edit as finished. Row row+1 must already exist, or Item throws.
        Dim column = inv.DtgInvDetails.Columns(name).Index
        inv.DtgInvDetails.CurrentCell = inv.DtgInvDetails.Item(column, row)
        Invoke(inv, "DtgInvDetails_CellClick", inv.DtgInvDetails, New DataGridViewCellEventArgs(column, row))
        inv.DtgInvDetails.Item(name, row).Value = value
        inv.DtgInvDetails.CurrentCell = inv.DtgInvDetails.Item(column, row + 1)
        Invoke(inv, "DtgInvDetails_KeyUp", inv.DtgInvDetails, New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>Invoice 1 for ACME1: HAM1 and SAW1 by their codes and a free text line, saved.</summary>
    Private Shared Function SavedInvoice() As SeldeBex.FrmInvoice
        Dim inv = OpenInvoices()
        inv.BtnNewInv.PerformClick()
        inv.TxtCustAccno.Text = "acme1"
        ' The account number is typed in lower case. The saved header later holds ACME1, so the
        ' screen takes the account number from the stored contact.
        Invoke(inv, "TxtCustAccno_KeyUp", inv.TxtCustAccno, New KeyEventArgs(Keys.Enter))
        EnterCell(inv, 0, "Stock Code", "HAM1")
        EnterCell(inv, 1, "Stock Code", "SAW1")
        ' The answer is queued before the button that opens the input box. Its text becomes the
        ' description of a line with stock code BLANK.
        OnInputBox("Delivered by van")
        inv.BtnFFText.PerformClick()
        ' Saving gives the invoice number 1 and takes one of each item from stock.
        inv.BtnSaveInv.PerformClick()
        Return inv
    End Function

    ''' <summary>
    ''' OpenFromList switches to the list tab and makes column 1 current, which holds the invoice
    ''' number. It then raises the list's double-click handler, which loads that row's invoice into
    ''' the screen.
    ''' </summary>
    Private Shared Sub OpenFromList(ByVal inv As SeldeBex.FrmInvoice, ByVal row As Integer)
        inv.TcInvoice.SelectedIndex = 0
        inv.DtgInvoiceList.CurrentCell = inv.DtgInvoiceList.Item(1, row)
        Invoke(inv, "DtgInvoiceList_CellDoubleClick", inv.DtgInvoiceList, New DataGridViewCellEventArgs(1, row))
    End Sub

    <Fact>
    Public Sub ScreenListsFiltersAndKeepsTheViewCount()
        Ui.Run(Sub()
                   Dim inv = OpenInvoices()
                   Assert.Equal(3, inv.CmbBoxBand.Items.Count)
                   Assert.Equal("Last 1000", inv.CmbBoxViewList.Text)
                   ' Two headers are written directly: invoice 7 is dated today and marked paid,
                   ' and invoice 8 is 40 days old and unpaid.
                   Dim head = "INSERT INTO tbInvoice ([Invoice Number], [Company Name], [Account Number], [Document Date], [Inc Sell], [Paid], [Creator]) VALUES (?, ?, 'ACME1', ?, ?, ?, ?)"
                   Sql(head, 7, "Acme Tools", Date.Today, 12, -1, "Someone")
                   Sql(head, 8, "Acme Tools", Date.Today.AddDays(-40), 30, 0, "System Administrator")
                   inv.BtnRefresh.PerformClick()
                   Assert.Equal(2, inv.DtgInvoiceList.RowCount)
                   ' With standard filter 2, invoice 7 comes first. Special filter 7 then leaves
                   ' only invoice 8.
                   inv.CmbBoxStdFilters.SelectedIndex = 2
                   Assert.Equal(7, inv.DtgInvoiceList.Item(1, 0).Value)
                   inv.CmbBoxSpeFilters.SelectedIndex = 7
                   Assert.Equal(8, inv.DtgInvoiceList.Item(1, 0).Value)
                   Assert.Equal(1, inv.DtgInvoiceList.RowCount)
                   ' Setting the text alone reloads the list, which shows both rows again. Both
                   ' settings lines are rewritten, as the number 100 and as the text.
                   inv.CmbBoxViewList.Text = "Last 100"
                   Assert.Equal(2, inv.DtgInvoiceList.RowCount)
                   Assert.Equal("100", SeldeBex.Settings.ReadSettingsLine("Inv Results X = "))
                   Assert.Equal("Last 100", SeldeBex.Settings.ReadSettingsLine("Inv Results Text = "))
               End Sub)
    End Sub

    <Fact>
    Public Sub NewInvoiceIsSavedWithItsLinesAndStockGoesDown()
        Ui.Run(Sub()
                   Dim inv = SavedInvoice()
                   Dim head = Sql("SELECT * FROM tbInvoice").Rows.Cast(Of DataRow).Single()
                   Assert.Equal({1, "ACME1", "Acme Tools", 25.5D, 30.6D, 5.1D, 10D, "System Administrator", "1 High Street" & vbCrLf & "Leeds"},
                                {head("Invoice Number"), head("Account Number"), head("Company Name"), head("Sell"), head("Inc Sell"), head("Tax"), head("Cost"), head("Creator"), head("Mailing Address")})
                   Dim lines = Sql("SELECT [Stock Code], [Description], [Quantity], [Sell], [VAT Percent] FROM tbInvoicePart WHERE [DocumentId]=? ORDER BY [Id]", head("Id")).Rows
                   ' The free text line is saved with stock code BLANK and its text in
                   ' Description.
                   Assert.Equal({"HAM1", "SAW1", "BLANK"}, lines.Cast(Of DataRow).Select(Function(r) r(0)).ToArray())
                   Assert.Equal({"Tenon saw twelve inch", 1, 15.5D, 20.0}, {lines(1)(1), lines(1)(2), lines(1)(3), lines(1)(4)})
                   Assert.Equal("Delivered by van", lines(2)(1))
                   ' Each item went down by one (10 to 9 and 5 to 4), and the next invoice number
                   ' moved on to 2.
                   Assert.Equal(9, Value("SELECT [In Stock] FROM tbProdDesc WHERE [Stock Code]='HAM1'"))
                   Assert.Equal(4, Value("SELECT [In Stock] FROM tbProdDesc WHERE [Stock Code]='SAW1'"))
                   Assert.Equal(2, Value("SELECT [Next Invoice Number] FROM tbHouseKeeping"))
                   Assert.Equal("1", inv.TxtInvNo.Text)
                   ' Once the invoice is saved, the save button stays off until something changes.
                   Assert.False(inv.BtnSaveInv.Enabled)
                   Assert.Equal(1, inv.DtgInvoiceList.RowCount)
                   ' The account balance is the unpaid total of the one invoice.
                   Assert.Equal("£30.60", inv.LblAccBal.Text)
                   ' Over a credit limit of 20 the balance flashes.
                   Sql("UPDATE tbContacts SET [Credit Limit]=20")
                   ' Running the account lookup again makes the screen compare the 30.60 balance
                   ' with the new limit of 20.
                   Invoke(inv, "TxtCustAccno_KeyUp", inv.TxtCustAccno, New KeyEventArgs(Keys.Enter))
                   Assert.Equal("CREDIT LIMIT REACHED", inv.LblInfo.Text)
                   Assert.True(inv.TimerCredLim.Enabled)
                   ' A single tick is raised by hand, and after it the balance label must not be
                   ' red.
                   Invoke(inv, "TimerCredLim_Tick", inv.TimerCredLim, EventArgs.Empty)
                   Assert.NotEqual(Drawing.Color.Red, inv.LblAccBal.ForeColor)
               End Sub)
    End Sub

    <Fact>
    Public Sub UnknownAccountNumberKeepsNothingOfThePreviousCustomer()
        Ui.Run(Sub()
                   Dim inv = SavedInvoice()
                   ' ACME1 has paid something and is TAX exempt; the next account number typed is unknown.
                   Sql("INSERT INTO tbPayments ([ContactId], [Amount]) VALUES (?, ?)", CInt(Value("SELECT [Id] FROM tbContacts")), 10)
                   Sql("UPDATE tbContacts SET [TAX Exempt]=-1")
                   inv.BtnNewInv.PerformClick()
                   inv.TxtCustAccno.Text = "acme1"
                   Invoke(inv, "TxtCustAccno_KeyUp", inv.TxtCustAccno, New KeyEventArgs(Keys.Enter))
                   inv.TxtCustAccno.Text = "nope1"
                   Invoke(inv, "TxtCustAccno_KeyUp", inv.TxtCustAccno, New KeyEventArgs(Keys.Enter))
                   ' The expected text is formatted with {0:c}, so it follows the current
                   ' culture's currency format.
                   Assert.Equal(String.Format("{0:c}", 0.0), inv.LblAccBal.Text)
                   Assert.Equal("", inv.TxtCustCompName.Text)
                   EnterCell(inv, 0, "Stock Code", "HAM1")
                   Assert.Equal(20.0, CDbl(inv.DtgInvDetails.Item("VAT Percent", 0).Value))
               End Sub)
    End Sub

    <Fact>
    Public Sub SavedInvoiceReopensUpdatesPostsAndDeletes()
        Ui.Run(Sub()
                   Dim inv = SavedInvoice()
                   ' A new invoice that is cancelled takes the screen back to the list tab.
                   inv.BtnNewInv.PerformClick()
                   inv.BtnCanSavInv.PerformClick()
                   Assert.Equal(0, inv.TcInvoice.SelectedIndex)
                   OpenFromList(inv, 0)
                   Assert.Equal({"Acme Tools", "1", "£30.60"}, {inv.TxtCustCompName.Text, inv.TxtInvNo.Text, inv.TxtTotal.Text})
                   Assert.Equal("Claw hammer", inv.DtgInvDetails.Item("Description", 0).Value)
                   ' Three hammers instead of one: the update keeps the invoice and takes two more from stock.
                   EnterCell(inv, 0, "Quantity", "3")
                   ' The notes key handler is raised first, as a user's typing would raise it, and
                   ' then the text is set.
                   Invoke(inv, "TxtCustNotes_KeyDown", inv.TxtInvNotes, New KeyEventArgs(Keys.C))
                   inv.TxtInvNotes.Text = "Call first"
                   inv.BtnSaveInv.PerformClick()
                   Dim head = Sql("SELECT [Id], [Invoice Number], [Inc Sell], [Notes] FROM tbInvoice").Rows.Cast(Of DataRow).Single()
                   Assert.Equal({1, 1, 54.6D, "Call first"}, {head(0), head(1), head(2), head(3)})
                   Assert.Equal(7, Value("SELECT [In Stock] FROM tbProdDesc WHERE [Stock Code]='HAM1'"))
                   Assert.Equal(4, Value("SELECT [In Stock] FROM tbProdDesc WHERE [Stock Code]='SAW1'"))
                   ' The post button toggles. The first press posts the invoice and locks its
                   ' lines, and the second unposts it.
                   inv.BtnPostInv.PerformClick()
                   Assert.True(CBool(Value("SELECT [Posted] FROM tbInvoice")))
                   Assert.True(inv.DtgInvDetails.ReadOnly)
                   inv.BtnPostInv.PerformClick()
                   Assert.False(CBool(Value("SELECT [Posted] FROM tbInvoice")))
                   ' The payment belongs to invoice Id 1. Deleting the invoice removes its parts
                   ' and payments and puts back the 3 hammers and 1 saw, giving 10 and 5.
                   Sql("INSERT INTO tbPayments ([InvoiceId], [Amount]) VALUES (1, 5)")
                   inv.BtnDelInv.PerformClick()
                   ' The confirmation box is answered Yes by the harness default, and its text is
                   ' kept in Messages.
                   Assert.Contains("Delete Invoice 1?", Messages)
                   Assert.Equal(0, Sql("SELECT * FROM tbInvoice").Rows.Count + Sql("SELECT * FROM tbInvoicePart").Rows.Count + Sql("SELECT * FROM tbPayments").Rows.Count)
                   Assert.Equal(10, Value("SELECT [In Stock] FROM tbProdDesc WHERE [Stock Code]='HAM1'"))
                   Assert.Equal(5, Value("SELECT [In Stock] FROM tbProdDesc WHERE [Stock Code]='SAW1'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ConvertedQuoteShowsItsTotalsAndReopensInAFreshScreenForEditing()
        Ui.Run(Sub()
                   QuoteTests.SavedQuote(False).BtnQuoToInv.PerformClick()
                   Dim inv = Forms.FrmInvoice
                   Assert.Equal({"£40.00", "£4.00", "£44.00"}, {inv.TxtNetTotal.Text, inv.TxtVAT.Text, inv.TxtTotal.Text})
                   inv.Close()
                   Main.TSBInvoice.PerformClick()
                   ' The default instance is read again after Close, because the closed form is no
                   ' longer the one the toolbar opens.
                   inv = Forms.FrmInvoice
                   OpenFromList(inv, 0)
                   Assert.Equal("£44.00", inv.TxtTotal.Text)
                   EnterCell(inv, 0, "Quantity", "3")
                   inv.BtnSaveInv.PerformClick()
                   ' The first line's quantity of 3 moves the net from 40 to 50 and the tax from 4
                   ' to 6. The saved columns are read in the order selected.
                   Assert.Equal({50D, 6D, 56D}, Sql("SELECT [Sell], [Tax], [Inc Sell] FROM tbInvoice").Rows(0).ItemArray)
               End Sub)
    End Sub

    <Fact>
    Public Sub DiscountBlankLineSearchAndRepriceByBand()
        Ui.Run(Sub()
                   Dim inv = SavedInvoice()
                   OpenFromList(inv, 0)
                   ' The answer to the discount prompt is a percentage.
                   OnInputBox("10")
                   inv.BtnDiscount.PerformClick()
                   ' 10 % of 25.50 is 2.55, leaving a net of 22.95. Adding 4.59 tax gives 27.54.
                   Assert.Equal({"£2.55", "£22.95", "£27.54"}, {inv.TxtDiscount.Text, inv.TxtNetTotal.Text, inv.TxtTotal.Text})
                   ' A changed line: the grand total is the new discounted net plus its tax, not the net before the change.
                   EnterCell(inv, 0, "Quantity", "2")
                   ' Two hammers make 35.50. Less the 2.55 discount that was kept, that gives
                   ' 32.95, and adding 20 % gives 39.54.
                   Assert.Equal({"£32.95", "£39.54"}, {inv.TxtNetTotal.Text, inv.TxtTotal.Text})
                   EnterCell(inv, 0, "Quantity", "1")
                   ' The new blank line comes after the hammer, the saw and the free text line, so
                   ' it is row 3.
                   inv.BtnTextSpace.PerformClick()
                   Assert.Equal("BLANK LINE", inv.DtgInvDetails.Item("Category", 3).Value)
                   inv.TxtSearchDescription.Text = "saw"
                   ' The search timer's tick is raised by hand instead of waiting for it to fire.
                   Invoke(inv, "TimerSearch_Tick", inv.TimerSearch, EventArgs.Empty)
                   Assert.Equal("SAW1", inv.DtgDescription.Item("Stock Code", 0).Value)
                   ' With no band (as typing over the band's name leaves it) nothing is repriced and nothing is left showing.
                   inv.CmbBoxBand.SelectedIndex = -1
                   inv.BtnRefreshRate.PerformClick()
                   ' The progress bar is the one that would be left showing.
                   Assert.False(Main.PBarMain.Visible)
                   ' Band 2 prices for the items; the text lines keep theirs.
                   inv.CmbBoxBand.SelectedIndex = 1
                   inv.BtnRefreshRate.PerformClick()
                   ' Band index 1 gives the second prices, 9 and 14. Both text lines stay at 0.
                   Assert.Equal({9.0, 14.0, 0.0, 0.0}, Enumerable.Range(0, 4).Select(Function(r) CDbl(inv.DtgInvDetails.Item("Sell", r).Value)).ToArray())
                   inv.BtnSaveInv.PerformClick()
                   Dim head = Sql("SELECT [Sell], [Inc Sell], [Discount Amount], [Discount Percent], [SellNum] FROM tbInvoice").Rows(0)
                   ' The net is 9 + 14 = 23, and the 10 % discount of 2.30 leaves 20.70. Adding 20
                   ' % gives 24.84. SellNum holds the chosen band's index, 1.
                   Assert.Equal({20.7D, 24.84D, 2.3D, 10.0, 1}, head.ItemArray)
               End Sub)
    End Sub

    <Fact>
    Public Sub PartPaymentThenTheRestMarksTheInvoicePaid()
        Ui.Run(Sub()
                   Dim inv = SavedInvoice()
                   ' Tab 4 holds the payments. Its click handler loads the amount due, which is
                   ' the full 30.60.
                   inv.TcInvDetails.SelectedIndex = 4
                   Invoke(inv, "TcInvDetails_Click", inv.TcInvDetails, EventArgs.Empty)
                   Assert.Equal("£30.60", inv.LblAmountDue.Text)
                   inv.LstBoxPaymentMethods.SelectedItem = "Cash"
                   inv.TxtAmountPaid.Text = "10.50"
                   inv.BtnEnterPayment.PerformClick()
                   ' 30.60 − 10.50 leaves 20.10 due. The invoice is marked part paid, not paid.
                   Assert.Equal({"£20.10", "Part Paid"}, {inv.LblAmountDue.Text, inv.ChkBoxPaid.Text})
                   Assert.Equal({False, True}, {CBool(Value("SELECT [Paid] FROM tbInvoice")), CBool(Value("SELECT [Part Paid] FROM tbInvoice"))})
                   Assert.Equal("£20.10", inv.LblAccBal.Text)
                   ' Copy amount fills in the 20.10 still due, and the Visa payment clears it.
                   inv.BtnCopyAmount.PerformClick()
                   inv.LstBoxPaymentMethods.SelectedItem = "Visa"
                   inv.BtnEnterPayment.PerformClick()
                   Assert.Equal({"£0.00", "Paid"}, {inv.LblAmountDue.Text, inv.ChkBoxPaid.Text})
                   Assert.True(CBool(Value("SELECT [Paid] FROM tbInvoice")))
                   Dim paid = Sql("SELECT [Method], [Amount], [InvoiceNumber], [Contact Type] FROM tbPayments ORDER BY [Id]").Rows
                   ' The second payment row holds the invoice number and the contact type in upper
                   ' case, although the contact was stored as Customer.
                   Assert.Equal({"Visa", 20.1D, 1, "CUSTOMER"}, {paid(1)(0), paid(1)(1), paid(1)(2), paid(1)(3)})
                   ' Taking the second payment off leaves the invoice part paid.
                   inv.DtgPayments.CurrentCell = inv.DtgPayments.Item("Amount", 1)
                   inv.BtnRemovePayment.Enabled = True
                   ' Removing the 20.10 payment brings the amount due back to 20.10.
                   inv.BtnRemovePayment.PerformClick()
                   Assert.Equal({"£20.10", "Part Paid"}, {inv.LblAmountDue.Text, inv.ChkBoxPaid.Text})
                   Assert.True(CBool(Value("SELECT [Part Paid] FROM tbInvoice")))
               End Sub)
    End Sub

    ' The print dialog's OK, then the preview's document rendered to pages (their count kept) and the preview closed.
    Private Shared Function OnPrintAndPreview() As List(Of Integer)
        ' OnPrintAndPreview queues two answers: OK for the print dialog, then a handler that
        ' renders the preview's document off screen and records its page count. The list stays
        ' empty until that handler has run, so callers read it only after the print click and a
        ' Pump.
        Dim pages As New List(Of Integer)
        OnDialog("DialogForm", Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick())
        OnDialog("PrintPreviewDialog", Sub(f)
                                           Dim render As New PreviewPrintController
                                           Dim doc = DirectCast(f, PrintPreviewDialog).Document
                                           doc.PrintController = render
                                           doc.Print()
                                           pages.Add(render.GetPreviewPageInfo().Length)
                                           f.Close()
                                       End Sub)
        Return pages
    End Function

    ''' <summary>
    ''' Earlier print forms may still be open, so the newest one is taken.
    ''' </summary>
    Private Shared Function PrintForm(ByVal inv As SeldeBex.FrmInvoice) As SeldeBex.FrmPrintInv
        inv.BtnPrnInv.PerformClick()
        Return Application.OpenForms.OfType(Of SeldeBex.FrmPrintInv)().Last()
    End Function

    <Fact>
    Public Sub PrintsEveryLayoutAndSavesAPdf()
        Ui.Run(Sub()
                   Dim inv = SavedInvoice()
                   inv.TcInvDetails.SelectedIndex = 4
                   Invoke(inv, "TcInvDetails_Click", inv.TcInvDetails, EventArgs.Empty)
                   inv.TcInvDetails.SelectedIndex = 0
                   ' Each of the ten layouts must print exactly one page. The radio buttons are
                   ' read by reflection, including non-public members, and the radio's name is the
                   ' assertion message.
                   For Each radio In {"RadButStdInv", "RadButCoupon", "RadButAddress", "RadButTAX", "RadButRemitt", "RadButBalances", "RadButProInv", "RadButPlusInv", "RadButDelNote", "RadButPickItems"}
                       Dim print = PrintForm(inv)
                       CType(print.GetType().GetProperty(radio, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public).GetValue(print), RadioButton).Checked = True
                       ' The delivery address box is on only for the one layout that uses it.
                       print.ChkBoxUseDelAddress.Checked = radio = "RadButPlusInv"
                       Dim pages = OnPrintAndPreview()
                       print.BtnPrint.PerformClick()
                       ' The pause lets the posted preview handler run and fill pages.
                       Pump(200)
                       Assert.True(pages.Count = 1 AndAlso pages(0) = 1, radio)
                   Next
                   Assert.True(CBool(Value("SELECT [Printed] FROM tbInvoice")))
                   Assert.Equal("INVOICE PRINTED", inv.LblInfo.Text)
                   ' As a credit note, saved as a PDF file; the logo file it used is tidied away.
                   Dim pdfPrint = PrintForm(inv)
                   pdfPrint.CmbBoxDocText.Text = "Credit Note"
                   pdfPrint.RadButPDF.Checked = True
                   Dim pdf = Path.Combine(Home, "inv1.pdf")
                   OnFileDialog(pdf)
                   pdfPrint.BtnPrint.PerformClick()
                   Dim text = PdfText(pdf)
                   For Each shown In {"Credit Note", "Inv No: 1", "Acme Tools", "Claw hammer", "Delivered by van", "30.60"}
                       Assert.Contains(shown, text)
                   Next
                   ' The logo file the export used is not left in Home.
                   Assert.False(File.Exists(Path.Combine(Home, "Logo.bmp")))
               End Sub)
    End Sub

    <Fact>
    Public Sub PdfExportWorksFromTheStoredPriceAndLeavesTheUsersOwnLogoBmpAlone()
        Ui.Run(Sub()
                   Dim inv = SavedInvoice()
                   Dim own = Path.Combine(Home, "Logo.bmp")
                   File.WriteAllBytes(own, New Byte() {1, 2, 3})
                   ' Ten at 0.125 make 1.25; the price shown is rounded to 0.13.
                   Sql("INSERT INTO tbInvoicePart ([DocumentId], [Stock Code], [Description], [Quantity], [Sell], [VAT Percent]) VALUES (?, ?, ?, ?, ?, ?)", SeldeBex.FrmInvoice.InvIdNo, "WASH1", "Washer", 10, 0.125, 20)
                   Dim pdfPrint = PrintForm(inv)
                   pdfPrint.RadButPDF.Checked = True
                   Dim pdf = Path.Combine(Home, "inv1.pdf")
                   OnFileDialog(pdf)
                   pdfPrint.BtnPrint.PerformClick()
                   Dim text = PdfText(pdf)
                   Assert.Contains("Claw hammer", text)
                   Assert.Contains("1.25", text)
                   Assert.DoesNotContain("1.30", text)
                   Assert.True(File.Exists(own), "Logo.bmp deleted")
                   Assert.Equal(New Byte() {1, 2, 3}, File.ReadAllBytes(own))
               End Sub)
    End Sub

    <Fact>
    Public Sub EmailSendsTheInvoiceAsPdfAndNotesIt()
        Ui.Run(Sub()
                   Dim inv = SavedInvoice()
                   Dim port As Integer
                   ' The port is filled in before the listener accepts, so the settings can point
                   ' at it.
                   Dim mail = SmtpOnce(port)
                   SeldeBex.Settings.SMTP = "127.0.0.1"
                   SeldeBex.Settings.SMTPPort = port
                   inv.BtnEmailCust.PerformClick()
                   ' The e-mail button switches the screen to tab 7.
                   Assert.Equal(7, inv.TcInvDetails.SelectedIndex)
                   inv.TxtFromEmail.Text = "sales@shop.example"
                   inv.BtnSendEmail.PerformClick()
                   ' The listener's task finishes when the client quits or closes, and the wait
                   ' allows it 20 seconds.
                   Assert.True(mail.Wait(20000))
                   Assert.Contains("Email and PDF invoice attachment sent to Acme Tools", Messages)
                   Dim message = mail.Result
                   Assert.Contains("Subject: Invoice number 1", message)
                   Assert.Contains("ann@acme.example", message)
                   ' The attachment is cut out of the raw message. It starts at its file name,
                   ' skips to the blank line that ends the part's headers, and stops at the next
                   ' "--", which begins the MIME boundary. Base64 uses no '-', so that cut cannot
                   ' fall inside the data.
                   Dim part = message.Substring(message.IndexOf("Invoice number - 1.pdf"))
                   part = part.Substring(part.IndexOf(Environment.NewLine & Environment.NewLine))
                   part = part.Substring(0, part.IndexOf("--"))
                   Dim pdf = Path.Combine(Home, "mailed.pdf")
                   File.WriteAllBytes(pdf, Convert.FromBase64String(part.Replace(Environment.NewLine, "")))
                   Dim text = PdfText(pdf)
                   Assert.Contains("Invoice", text)
                   Assert.Contains("Tenon saw twelve inch", text)
                   Assert.Contains("Invoice emailed to Acme Tools", CStr(Value("SELECT [Notes] FROM tbInvoice")))
                   ' The PDF written for the attachment is removed from Home after sending.
                   Assert.False(File.Exists(Path.Combine(Home, "Invoice number - 1.pdf")))
               End Sub)
    End Sub

    ''' <summary>
    ''' The text of the printed page that shows marker, as the PDF printer (cups-pdf) writes each
    ''' print into the user's own ~/PDF, where other prints may land at the same time.
    ''' </summary>
    Private Shared Function PrintedPage(ByVal marker As String) As String
        ' The sixth colon-separated field of the user's passwd line is the home directory, and the
        ' printer writes into its PDF folder.
        Dim folder = Path.Combine(File.ReadAllLines("/etc/passwd").First(Function(l) l.StartsWith(Environment.UserName & ":")).Split(":"c)(5), "PDF")
        For i = 1 To 60
            ' Only PDFs written in the last five minutes are read. The folder is searched once a
            ' second up to 60 times, after which a TimeoutException is thrown.
            For Each pdf In If(Directory.Exists(folder), Directory.GetFiles(folder, "*.pdf"), {}).Where(Function(f) File.GetLastWriteTime(f) > Date.Now.AddMinutes(-5))
                Dim text = PdfText(pdf)
                If text.Contains(marker) Then Return text
            Next
            Threading.Thread.Sleep(1000)
        Next
        Throw New TimeoutException("No printed page shows " & marker)
    End Function

    <Fact>
    Public Sub PrintedPagesKeepTheirRightHandColumns()
        Ui.Run(Sub()
                   Dim inv = SavedInvoice()
                   ' The invoice, printed at the print dialog's OK without a preview, keeps its totals column.
                   Dim marker = Guid.NewGuid().ToString("N").Substring(0, 12)
                   inv.TxtCustPo.Text = marker
                   Dim print = PrintForm(inv)
                   ' With no preview, the invoice prints straight after the print dialog's OK.
                   print.ChkBoxNoPreview.Checked = True
                   OnDialog("DialogForm", Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick())
                   print.BtnPrint.PerformClick()
                   Dim page = PrintedPage(marker)
                   ' 15.50 is the saw's price and 30.60 the total, both in the right-hand columns.
                   Assert.Contains("15.50", page)
                   Assert.Contains("30.60", page)
                   ' With one printer the invoice list opens in the preview at once; its print button prints it, Total column and all.
                   marker = Guid.NewGuid().ToString("N").Substring(0, 12)
                   ' The UPDATE goes through Value, which runs it and returns Nothing. The marker
                   ' becomes the company name shown in the list.
                   Value("UPDATE tbInvoice SET [Company Name]=?", marker)
                   SeldeBex.Settings.PrinterCount = 1
                   inv.TcInvoice.SelectedIndex = 0
                   inv.BtnPrnInvList.PerformClick()
                   Dim list = Application.OpenForms.OfType(Of SeldeBex.FrmPrintInvList)().Last()
                   OnDialog("PrintPreviewDialog", Sub(f)
                                                      ' The preview's first toolbar button gets a real
                                                      ' posted click, and the preview is closed after that
                                                      ' click has been handled.
                                                      Dim buttons = f.Controls.OfType(Of ToolBar)().First()
                                                      UserClick(buttons, buttons.Buttons(0).Rectangle, AddressOf f.Close)
                                                  End Sub)
                   list.BtnPrint.PerformClick()
                   page = PrintedPage(marker)
                   Assert.Contains("Total", page)
                   Assert.Contains("30.60", page)
               End Sub)
    End Sub

    <Fact>
    Public Sub PrintsTheFilteredListAndTheProductList()
        Ui.Run(Sub()
                   Dim inv = SavedInvoice()
                   inv.TcInvoice.SelectedIndex = 0
                   ' Both the invoice list and the product list are printed, and each must fit one
                   ' page.
                   For Each products In {False, True}
                       inv.BtnPrnInvList.PerformClick()
                       Dim list = Application.OpenForms.OfType(Of SeldeBex.FrmPrintInvList)().Last()
                       Assert.Equal(1, SeldeBex.FrmPrintInvList.InvoiceCount)
                       list.RadButProdList.Checked = products
                       Dim pages = OnPrintAndPreview()
                       list.BtnPrint.PerformClick()
                       Pump(200)
                       Assert.Equal(1, pages.Single())
                       ' Printing again starts from page one (the preview's print runs the pages again).
                       Dim again As New PreviewPrintController
                       Dim doc = list.PrintPreviewDialog1.Document
                       doc.PrintController = again
                       doc.Print()
                       Assert.Equal(1, again.GetPreviewPageInfo().Length)
                       list.Close()
                   Next
                   ' An invoice with more parts than a page holds goes on over the pages that follow.
                   For part = 1 To 120
                       Sql("INSERT INTO tbInvoicePart ([DocumentId], [Stock Code], [Description], [Quantity], [Sell]) VALUES (?, ?, 'Washer', 1, 1)", SeldeBex.FrmInvoice.InvIdNo, "W" & part)
                   Next
                   inv.BtnPrnInvList.PerformClick()
                   Dim longList = Application.OpenForms.OfType(Of SeldeBex.FrmPrintInvList)().Last()
                   longList.RadButProdList.Checked = True
                   Dim sheets = OnPrintAndPreview()
                   longList.BtnPrint.PerformClick()
                   Pump(200)
                   Assert.Equal(3, sheets.Single())
               End Sub)
    End Sub

    ''' <summary>
    ''' openpty from libc returns 0 on success and fills name with the slave terminal's path.
    ''' </summary>
    <DllImport("libc", SetLastError:=True)> Private Shared Function openpty(ByRef master As Integer, ByRef slave As Integer, ByVal name As Byte(), ByVal termp As IntPtr, ByVal winp As IntPtr) As Integer
    End Function
    ''' <summary>
    ''' The read call returns the number of bytes read, or a negative value when nothing is waiting
    ''' on the non-blocking master.
    ''' </summary>
    <DllImport("libc", SetLastError:=True)> Private Shared Function read(ByVal fd As Integer, ByVal buffer As Byte(), ByVal count As IntPtr) As IntPtr
    End Function

    ' Mono's SerialPort sets the DTR and RTS lines when it opens a port; a pseudo-terminal has no
    ' modem lines (ENOTTY), so for the test port that one helper call is pointed at a harmless one
    ' of the same library, as if the lines had been set.
    <DllImport("__Internal")> Private Shared Sub mono_dllmap_insert(ByVal image As IntPtr, ByVal dll As String, ByVal func As String, ByVal tdll As String, ByVal tfunc As String)
    End Sub
    <DllImport("libc")> Private Shared Function fcntl(ByVal fd As Integer, ByVal cmd As Integer, ByVal arg As Integer) As Integer
    End Function

    ' What has come out of the port so far (the master end is non-blocking: nothing gives "").
    Private Shared Function ReadPort(ByVal master As Integer) As String
        ' ReadPort pumps first, so the program's writes reach the terminal. A negative read result
        ' is clamped to 0, which yields "".
        Dim buffer(4095) As Byte
        Pump(200)
        Return Encoding.ASCII.GetString(buffer, 0, Math.Max(0, CInt(read(master, buffer, New IntPtr(buffer.Length)))))
    End Function

    <Fact>
    Public Sub PoleDisplayCashDrawerAndReceiptUseTheEPoSPort()
        Ui.Run(Sub()
                   Dim inv = OpenInvoices()
                   ' No pole display in use (as at every login, exit and tray call): nothing is sent, nothing fails.
                   SeldeBex.FrmInvoice.DisplayPoleInfo()
                   ' The EPoS port on a pseudo-terminal; the test reads what the display would show.
                   Dim master, slave As Integer, name(127) As Byte
                   ' This mapping is set before PoSPortConfiguration opens the port, so the open
                   ' finds the mapped call.
                   mono_dllmap_insert(IntPtr.Zero, "MonoPosixHelper", "set_signal", "libMonoPosixHelper.so", "get_bytes_in_buffer")
                   Assert.Equal(0, openpty(master, slave, name, IntPtr.Zero, IntPtr.Zero))
                   ' This makes the master end non-blocking, which ReadPort relies on.
                   fcntl(master, 4, &H800)
                   ' The EPoS Port line is deleted before the new one is inserted, so only one
                   ' such line remains.
                   SeldeBex.Settings.DeleteSettingsLine("EPoS Port = ")
                   SeldeBex.Settings.InsertSettingsLine("EPoS Port = " & Encoding.ASCII.GetString(name).TrimEnd(Chr(0)))
                   SeldeBex.Settings.PoSPortConfiguration()
                   SeldeBex.Settings.UseEPoS = "True"
                   SeldeBex.Settings.UsePoleDisplay = "True"
                   SeldeBex.Settings.UseCashDrawer = "True"
                   SeldeBex.Settings.UrCompanyName = "Test Shop"
                   ' The display must start with the company name after its control bytes.
                   SeldeBex.FrmInvoice.DisplayPoleInfo()
                   Assert.Contains(Chr(27) & "=" & Chr(2) & "Test Shop", ReadPort(master))
                   inv.BtnNewInv.PerformClick()
                   inv.TxtCustAccno.Text = "ACME1"
                   Invoke(inv, "TxtCustAccno_KeyUp", inv.TxtCustAccno, New KeyEventArgs(Keys.Enter))
                   EnterCell(inv, 0, "Stock Code", "HAM1")
                   Dim line = ReadPort(master)
                   Assert.Contains("Claw hammer", line)
                   ' The display price includes VAT: 10 at 20 % is 12.00.
                   Assert.Contains("#12.00", line)
                   ' The quantity entered: the line is shown again at its new price, even though its text is short.
                   inv.DtgInvDetails.Item("Quantity", 0).Value = "2"
                   ' As in EnterCell, the cell on the next row is made current before Enter is
                   ' raised.
                   inv.DtgInvDetails.CurrentCell = inv.DtgInvDetails.Item(4, 1)
                   Invoke(inv, "DtgInvDetails_KeyUp", inv.DtgInvDetails, New KeyEventArgs(Keys.Enter))
                   line = ReadPort(master)
                   Assert.Contains("Claw hammer", line)
                   Assert.Contains("#24.00", line)
                   inv.BtnSaveInv.PerformClick()
                   ' A payment opens the drawer and prints the receipt on the EPoS printer.
                   SeldeBex.Settings.EPoSPrnName = "PDF"
                   ' The receipt is rendered off screen so its pages can be counted.
                   Dim receipt As New PreviewPrintController
                   inv.PrnEPoSReceipt.PrintController = receipt
                   inv.TcInvDetails.SelectedIndex = 4
                   Invoke(inv, "TcInvDetails_Click", inv.TcInvDetails, EventArgs.Empty)
                   inv.LstBoxPaymentMethods.SelectedItem = "Cash"
                   ' 30 paid against 24.00 gives 6.00 change.
                   inv.TxtAmountPaid.Text = "30"
                   inv.BtnEnterPayment.PerformClick()
                   Assert.Contains("Change £6.00", Messages)
                   Assert.Contains(Chr(27) & "p" & Chr(0), ReadPort(master))
                   Assert.Equal(1, receipt.GetPreviewPageInfo().Length)
                   inv.BtnOpenCashDrawer.Visible = True
                   ' The drawer's bytes must be sent again when the button is pressed.
                   inv.BtnOpenCashDrawer.PerformClick()
                   Assert.Contains(Chr(27) & "p" & Chr(0), ReadPort(master))
               End Sub)
    End Sub

    <Fact>
    Public Sub HiredOutEquipmentReturnedGoesBackIntoStock()
        Ui.Run(Sub()
                   Dim inv = SavedInvoice()
                   OpenFromList(inv, 0)
                   inv.TcInvDetails.SelectedIndex = 8
                   Assert.False(inv.BtnSaveInv.Enabled)
                   ' Focus succeeds only while the checkbox is on the visible tab, which the
                   ' assertion checks.
                   Assert.True(inv.ChkBoxHiredOut.Focus(), "focus")
                   inv.ChkBoxHiredOut.Checked = True
                   ' Checking the box enables both the return date and saving.
                   Assert.True(inv.DTPReturnDate.Enabled And inv.BtnSaveInv.Enabled)
                   inv.DTPReturnDate.Value = Date.Today.AddDays(-1)
                   inv.TcInvDetails.SelectedIndex = 0
                   inv.BtnSaveInv.PerformClick()
                   Assert.True(CBool(Value("SELECT [Hired Out] FROM tbInvoice")))
                   ' With special filter 1, the hired invoice is the only one listed.
                   inv.CmbBoxSpeFilters.SelectedIndex = 1
                   Assert.Equal(1, inv.DtgInvoiceList.RowCount)
                   OpenFromList(inv, 0)
                   inv.ChkBoxReturned.Checked = True
                   Invoke(inv, "ChkBoxReturned_MouseClick", inv.ChkBoxReturned, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                   Assert.Equal(10, Value("SELECT [In Stock] FROM tbProdDesc WHERE [Stock Code]='HAM1'"))
                   Assert.Contains("Equipment have been put back into stock.", inv.TxtInvNotes.Text)
                   inv.TcInvDetails.SelectedIndex = 0
                   inv.BtnSaveInv.PerformClick()
                   Assert.True(CBool(Value("SELECT [Returned] FROM tbInvoice")))
                   Assert.Equal(10, Value("SELECT [In Stock] FROM tbProdDesc WHERE [Stock Code]='HAM1'"))
                   Assert.Equal(5, Value("SELECT [In Stock] FROM tbProdDesc WHERE [Stock Code]='SAW1'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub SerialsInvoiceTextAndCouponAreKept()
        Ui.Run(Sub()
                   Dim inv = SavedInvoice()
                   OpenFromList(inv, 0)
                   inv.TcInvDetails.SelectedIndex = 3
                   ' Enter's KeyDown comes before the text is set and KeyUp after it. The serial
                   ' is stored in brackets followed by a line break.
                   Invoke(inv, "TxtEnterSerialNo_KeyDown", inv.TxtEnterSerialNo, New KeyEventArgs(Keys.Enter))
                   inv.TxtEnterSerialNo.Text = "SN-42"
                   Invoke(inv, "TxtEnterSerialNo_KeyUp", inv.TxtEnterSerialNo, New KeyEventArgs(Keys.Enter))
                   inv.TcInvDetails.SelectedIndex = 5
                   inv.TxtInvText.Text = "Payment within 30 days"
                   inv.BtnSaveText.PerformClick()
                   inv.BtnClearInvText.PerformClick()
                   ' The tab's click handler reloads the saved texts, so index 0 brings the text
                   ' back.
                   Invoke(inv, "TcInvDetails_Click", inv.TcInvDetails, EventArgs.Empty)
                   inv.CmbBoxInvText.SelectedIndex = 0
                   Assert.Equal("Payment within 30 days", inv.TxtInvText.Text)
                   inv.TcInvDetails.SelectedIndex = 0
                   inv.BtnSaveInv.PerformClick()
                   Assert.Equal({"[SN-42]" & vbCrLf, "Payment within 30 days"}, {Value("SELECT [Serial Numbers] FROM tbInvoice"), Value("SELECT [Invoice Text] FROM tbInvoice")})
                   ' Filter 12 asks for a serial through an input box, and part of the serial
                   ' finds the invoice.
                   OnInputBox("SN-4")
                   inv.CmbBoxStdFilters.SelectedIndex = 12
                   Assert.Equal(1, inv.DtgInvoiceList.RowCount)
                   inv.TcInvDetails.SelectedIndex = 5
                   inv.CmbBoxInvText.SelectedIndex = 0
                   inv.BtnDeleteText.PerformClick()
                   Assert.Equal(0, Sql("SELECT * FROM tbInvQuoText").Rows.Count)
                   inv.TcInvDetails.SelectedIndex = 6
                   inv.TxtCoupHeader.Text = "10% OFF"
                   inv.TxtCoupLine1.Text = "your next order"
                   inv.BtnSaveCoupon.PerformClick()
                   ' Saving twice must still leave a single coupon row.
                   inv.BtnSaveCoupon.PerformClick()
                   Assert.Equal({"10% OFF", "your next order"}, Sql("SELECT [Header], [Line 1] FROM tbCoupon").Rows.Cast(Of DataRow).Single().ItemArray.Cast(Of Object).ToArray())
                   inv.BtnClearCoupText.PerformClick()
                   ' Clicking the tab again reloads the saved coupon into the cleared fields.
                   Invoke(inv, "TcInvDetails_Click", inv.TcInvDetails, EventArgs.Empty)
                   Assert.Equal("10% OFF", inv.TxtCoupHeader.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub PostcodeTabAndDetailsButtons()
        ' The server is started outside Ui.Run and killed in Finally, so it stops even when the
        ' body fails.
        Using server = StartPostcodeServer()
            Try
                Ui.Run(Sub()
                           Dim inv = OpenInvoices()
                           inv.BtnNewInv.PerformClick()
                           inv.TcInvDetails.SelectedIndex = 9
                           inv.TxtSearchPostcodeDB.Text = "zz99"
                           Invoke(inv, "TxtSearchPostcodeDB_KeyUp", inv.TxtSearchPostcodeDB, New KeyEventArgs(Keys.Enter))
                           ' The results list is a non-public member, so it is read by reflection.
                           Dim results = CType(inv.GetType().GetProperty("LstViewPostcodeResults", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(inv), ListView)
                           Assert.True(results.Items.Count > 0)
                           results.Items(0).Selected = True
                           Invoke(inv, "LstViewPostCodeResults_DoubleClick", results, EventArgs.Empty)
                           ' The double-click fills in the company name and the postcode, which is
                           ' upper-cased.
                           Assert.Equal("Contoso Ltd", inv.TxtCustCompName.Text)
                           Assert.Equal("ZZ99", inv.TxtCustPostCode.Text)
                           inv.BtnCopyAddress.Enabled = True
                           inv.BtnCopyAddress.PerformClick()
                           ' The copied address joins its parts with vbNewLine, starting with the
                           ' company.
                           Assert.StartsWith("Contoso Ltd" & vbNewLine & "1 Test Street", Clipboard.GetText())
                           inv.TcInvDetails.SelectedIndex = 2
                           inv.BtnDateTime.Enabled = True
                           inv.BtnDateTime.PerformClick()
                           ' The date button appends today's short date to the notes.
                           Assert.Contains(Date.Today.ToShortDateString, inv.TxtInvNotes.Text)
                           inv.BtnColourLegend.PerformClick()
                           Assert.True(Forms.FrmPOColGuide.Visible)
                       End Sub)
            Finally
                server.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub HeaderLayoutIsSavedAndPrintingFollowsIt()
        Ui.Run(Sub()
                   OpenInvoices()
                   Main.TSMIInvoiceHeader.PerformClick()
                   Dim layout = Forms.FrmCustInv
                   Assert.Equal("Invoice", layout.LblInvText.Text)
                   ' LblItem chooses which header field the arrow buttons move.
                   layout.LblItem.Text = "Invoice Number"
                   Dim before = layout.LblInvNo.Location
                   layout.BtnRight.PerformClick()
                   layout.BtnDown.PerformClick()
                   layout.BtnSave.PerformClick()
                   ' One press of right and one of down moves the invoice number's label by one on
                   ' each axis. The position is saved as "X,Y" text.
                   Dim saved = (before.X + 1) & "," & (before.Y + 1)
                   Assert.Equal(saved, Value("SELECT [InvNo] FROM tbCustInvHeader"))
                   Dim print As New SeldeBex.FrmPrintInv
                   print.Load_Coordinates()
                   ' A new print form reads the same saved position into its own field.
                   Assert.Equal(saved, GetType(SeldeBex.FrmPrintInv).GetField("PInvNo", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(print))
               End Sub)
    End Sub

End Class

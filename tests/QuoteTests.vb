Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' The quote screen as a user drives it: a customer with two items and a text line, saved,
''' reopened, printed, e-mailed, converted, deleted; templates, texts, filters, layout.
''' </summary>
Public Class QuoteTests

    ''' <summary>
    ''' Formats with the current culture's currency pattern, so expected totals match what the form
    ''' shows whatever culture the tests run under.
    ''' </summary>
    Private Shared Function Money(ByVal value As Double) As String
        Return String.Format("{0:c}", value)
    End Function

    ' Fresh start with a customer (credit limit 50), a stock controlled item W1 (5 in stock) and
    ' an item W2 that is out of stock; then the quote screen from the toolbar.
    Private Shared Function OpenQuotes() As SeldeBex.FrmQuote
        ' Everything after this works on the empty database that StartFresh leaves, so row 0 and
        ' the first quote and invoice numbers can be taken as 1.
        StartFresh()
        Sql("INSERT INTO [tbContacts] ([Account Number], [Company Name], [Contact Name], [Invoice Address], [Invoice PostCode], [Email Address], [Credit Limit], [Contact Type], [Delivery Address]) " &
           "VALUES ('ACME1', 'Acme Ltd', 'Ann Smith', '1 High St', 'ZZ99 1AA', 'ann@acme.test', 50, 'Customer', 'Dock 4')")
        Sql("INSERT INTO [tbCategories] ([Description]) VALUES ('Tools')")
        ' W1 costs 6 and sells at 10, 9 and 8 for the three bands; W2 costs 15 and sells at 20, 19
        ' and 18. The quote totals asserted later are built from these prices.
        Sql("INSERT INTO [tbProdDesc] ([Stock Code], [Description], [Category], [Cost], [Sell], [Sell2], [Sell3], [VAT Rate], [In Stock], [Stock Controlled], [Discontinued], [Reorder Level]) " &
           "VALUES ('W1', 'Widget one', 'Tools', 6, 10, 9, 8, 1, 5, -1, 0, 1), ('W2', 'Gadget two', 'Tools', 15, 20, 19, 18, 0, 0, 0, 0, 0)")
        ' The screen is opened through the toolbar button and Pump lets its load finish before
        ' Forms.FrmQuote is read.
        Main.TSBQuote.PerformClick()
        Pump()
        Return Forms.FrmQuote
    End Function

    ''' <summary>
    ''' Setting CurrentCell first makes the grid's own state agree with the cell named in the event
    ''' arguments passed to the handler.
    ''' </summary>
    Private Shared Sub Click(ByVal q As SeldeBex.FrmQuote, ByVal column As Integer, ByVal row As Integer)
        q.DtgQuoDetails.CurrentCell = q.DtgQuoDetails.Item(column, row)
        Invoke(q, "DtgQuoDetails_CellClick", q.DtgQuoDetails, New DataGridViewCellEventArgs(column, row))
    End Sub

    ''' <summary>
    ''' KeyEventArgs carries no cell, so CurrentCell is what tells the key handler which cell Enter
    ''' was pressed in.
    ''' </summary>
    Private Shared Sub EnterKey(ByVal q As SeldeBex.FrmQuote, ByVal column As Integer, ByVal row As Integer)
        q.DtgQuoDetails.CurrentCell = q.DtgQuoDetails.Item(column, row)
        Invoke(q, "DtgQuoDetails_KeyUp", q.DtgQuoDetails, New KeyEventArgs(Keys.Enter))
    End Sub

    ' New quote for ACME1: 2 x W1 by its code, W2 from the search list, a free text line (unless
    ' withText is False); saved.
    Friend Shared Function SavedQuote(Optional ByVal withText As Boolean = True) As SeldeBex.FrmQuote
        Dim q = OpenQuotes()
        q.BtnNewQuo.PerformClick()
        ' Typed in lower case; the header is later expected to hold ACME1 and Acme Ltd, so the
        ' account lookup on Enter ignores case.
        q.TxtCustAccno.Text = "acme1"
        Invoke(q, "TxtCustAccno_KeyUp", q.TxtCustAccno, New KeyEventArgs(Keys.Enter))
        q.DtgQuoDetails.Item("Stock Code", 0).Value = "W1"
        ' Enter confirms the stock code typed into row 0, and the same follows the quantity of 2.
        EnterKey(q, 1, 1)
        q.DtgQuoDetails.Item("Quantity", 0).Value = "2"
        EnterKey(q, 4, 1)
        Click(q, 3, 1)
        ' Calling the timer's Tick handler directly runs the description search at once instead of
        ' waiting for the timer, and the double-click then puts W2 on the next line.
        q.TxtSearchDescription.Text = "gadget"
        Invoke(q, "TimerSearch_Tick", q.TimerSearch, EventArgs.Empty)
        q.DtgDescription.CurrentCell = q.DtgDescription.Item("Description", 0)
        Invoke(q, "DtgDescription_DoubleClick", q.DtgDescription, EventArgs.Empty)
        If withText Then
            ' The input box answer is queued before the button is clicked, because the click
            ' blocks on the box until it is answered.
            OnInputBox("Delivery in 5 days")
            Invoke(q, "BtnFFText_Click", q.BtnFFText, EventArgs.Empty)
        End If
        q.BtnSaveQuo.PerformClick()
        Return q
    End Function

    ''' <summary>
    ''' Column 1 of the quote list is used for both the current cell and the double-click, so the
    ''' quote in that row is loaded into the screen.
    ''' </summary>
    Private Shared Sub OpenFromList(ByVal q As SeldeBex.FrmQuote, ByVal row As Integer)
        q.DtgQuoteList.CurrentCell = q.DtgQuoteList.Item(1, row)
        Invoke(q, "DtgQuoList_CellDoubleClick", q.DtgQuoteList, New DataGridViewCellEventArgs(1, row))
    End Sub

    <Fact>
    Public Sub NewQuoteIsSavedNumberedTakesStockAndReopensAsSaved()
        Ui.Run(Sub()
                   Dim q = SavedQuote()
                   Dim h = Sql("SELECT * FROM [tbQuote]").Rows(0)
                   ' Sell 40 is 2 x 10 for W1 plus 20 for W2; Cost 27 is 2 x 6 + 15; Inc Sell 44
                   ' adds 4 of VAT. The free text line adds nothing.
                   Assert.Equal({1, "Acme Ltd", "ACME1", 40D, 44D, 27D}, {h("Quote Number"), h("Company Name"), h("Account Number"), h("Sell"), h("Inc Sell"), h("Cost")})
                   Dim lines = Sql("SELECT [Stock Code], [Quantity], [Description] FROM [tbQuotePart] WHERE [DocumentId]=? ORDER BY [Id]", h("Id"))
                   ' Lines come back in insert order by Id; the free text line is stored with
                   ' stock code BLANK and quantity 1.
                   Assert.Equal("W1 2|W2 1|BLANK 1", String.Join("|", lines.Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1))))
                   Assert.Equal("Delivery in 5 days", lines.Rows(2)("Description"))
                   ' Numbering starts at 1, so after one saved quote the next number waiting in
                   ' housekeeping is 2.
                   Assert.Equal(2, Sql("SELECT [Next Quote Number] FROM [tbHouseKeeping]").Rows(0)(0))
                   ' W1 is stock controlled with 5 in stock, so saving the quote takes its 2 away,
                   ' leaving 3; W2 is not stock controlled and is not checked.
                   Assert.Equal(3, Sql("SELECT [In Stock] FROM [tbProdDesc] WHERE [Stock Code]='W1'").Rows(0)(0))

                   ' Clearing with New first means the values below can only come from reopening
                   ' the quote out of the list.
                   q.BtnNewQuo.PerformClick()
                   OpenFromList(q, 0)
                   Assert.Equal("1", q.TxtQuoNo.Text)
                   Assert.Equal("Ann Smith", q.TxtCustName.Text)
                   Assert.Equal(Money(44), q.TxtTotal.Text)
                   Assert.Equal(Money(4), q.TxtVAT.Text)
                   Assert.Equal("Delivery in 5 days", q.DtgQuoDetails.Item("Description", 2).Value)
                   ' A freshly reopened, unchanged quote can be converted or deleted but not saved
                   ' again.
                   Assert.True(q.BtnQuoToInv.Enabled And q.BtnDelQuo.Enabled And Not q.BtnSaveQuo.Enabled)

                   ' Saving again after a change takes only the new quantity from stock.
                   Click(q, 4, 0)
                   ' Raising W1 from 2 to 3 on the saved quote: only the extra 1 should leave
                   ' stock, 3 down to 2, and the quote is updated in place rather than added.
                   q.DtgQuoDetails.Item("Quantity", 0).Value = "3"
                   EnterKey(q, 4, 1)
                   q.BtnSaveQuo.PerformClick()
                   Assert.Equal(2, Sql("SELECT [In Stock] FROM [tbProdDesc] WHERE [Stock Code]='W1'").Rows(0)(0))
                   Assert.Equal(1, Sql("SELECT * FROM [tbQuote]").Rows.Count)
                   ' 3 x 10 + 20 gives 50 net; 56 includes 6 of VAT.
                   Assert.Equal(56D, Sql("SELECT [Inc Sell] FROM [tbQuote]").Rows(0)(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub QuoteReopenedInAFreshScreenShowsEveryLineAndSavesItsTotals()
        Ui.Run(Sub()
                   ' The first screen is closed so the quote is read back by a new form instance
                   ' with no leftover grid state.
                   SavedQuote(False).Close()
                   Main.TSBQuote.PerformClick()
                   Dim q = Forms.FrmQuote
                   OpenFromList(q, 0)
                   ' The totals are recomputed from the loaded lines: 40 net and 44 including VAT.
                   Assert.Equal({Money(40), Money(44)}, {q.TxtNetTotal.Text, q.TxtTotal.Text})
                   Assert.Equal("Inv No", q.DtgPreInv.Columns("Invoice Number").HeaderText)
                   Click(q, 4, 0)
                   q.DtgQuoDetails.Item("Quantity", 0).Value = "3"
                   EnterKey(q, 4, 1)
                   q.BtnSaveQuo.PerformClick()
                   Dim h = Sql("SELECT [Sell], [Inc Sell] FROM [tbQuote]").Rows(0)
                   ' Same change as in the first test, from a fresh screen: 3 x 10 + 20 = 50 net
                   ' and 56 with VAT.
                   Assert.Equal({50D, 56D}, {h(0), h(1)})
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomerOverCreditLimitIsFlagged()
        Ui.Run(Sub()
                   Dim q = OpenQuotes()
                   ' An 80 invoice less the 20 payment below gives a balance of 60, above the
                   ' customer's credit limit of 50.
                   Sql("INSERT INTO [tbInvoice] ([Invoice Number], [Account Number], [Inc Sell], [Document Date]) VALUES (7, 'ACME1', 80, '2026-01-05 00:00:00')")
                   Sql("INSERT INTO [tbPayments] ([Amount], [ContactId]) VALUES (20, (SELECT [Id] FROM [tbContacts]))")
                   q.BtnNewQuo.PerformClick()
                   q.TxtCustAccno.Text = "ACME1"
                   Invoke(q, "TxtCustAccno_KeyUp", q.TxtCustAccno, New KeyEventArgs(Keys.Enter))
                   Assert.Equal(Money(60), q.LblAccBal.Text)
                   ' The single existing invoice is listed in the customer's previous invoices
                   ' grid when the account is entered.
                   Assert.Equal(1, q.DtgPreInv.RowCount)
                   Assert.Equal("CREDIT LIMIT REACHED", q.LblInfo.Text)
                   ' The credit limit timer is left running once the limit is passed.
                   Assert.True(q.TimerCredLim.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub CostViewProfitBarSetsNetAndLineDeleteUpdatesTotals()
        Ui.Run(Sub()
                   Dim q = SavedQuote()
                   ' F2 shows the cost column and cost box; the second F2 below toggles it back
                   ' before the profit button is used.
                   Invoke(q, "DtgQuoDetails_KeyDown", q.DtgQuoDetails, New KeyEventArgs(Keys.F2))
                   Assert.True(q.DtgQuoDetails.Columns("Cost").Visible And q.GrpBoxCost.Visible)
                   Invoke(q, "DtgQuoDetails_KeyDown", q.DtgQuoDetails, New KeyEventArgs(Keys.F2))
                   q.BtnProfQuoTotals.PerformClick()
                   Assert.True(q.GrpBoxCost.Visible And q.HScrollProf.Visible)
                   ' Moving the profit bar to 100 gives a net of 54 against the quote's cost of
                   ' 27, which is 54 - 27 = 27 of profit, 100% on cost.
                   Invoke(q, "HScrollProf_Scroll", q.HScrollProf, New ScrollEventArgs(ScrollEventType.ThumbPosition, 100))
                   Assert.Equal(Money(54), q.TxtNet.Text)
                   q.BtnSetMainNet.PerformClick()
                   Assert.Equal(Money(54), q.TxtNetTotal.Text)
                   ' Setting the main net spreads the change over the lines in proportion: 40
                   ' becomes 54, a factor of 1.35, so W1's 10 becomes 13.5.
                   Assert.Equal(13.5, CDbl(q.DtgQuoDetails.Item("Sell", 0).Value))
                   Assert.True(q.BtnSaveQuo.Enabled)
                   Click(q, 0, 1)
                   ' Removing the W2 line, 20 x 1.35 = 27, leaves only W1's 2 x 13.5 = 27, and the
                   ' totals follow the grid's row removal without a button press.
                   q.DtgQuoDetails.Rows.RemoveAt(1)
                   Assert.Equal(Money(27), q.TxtNetTotal.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteQuotePutsStockBack()
        Ui.Run(Sub()
                   Dim q = SavedQuote()
                   ' Deleting removes the header and all its lines, and the 2 of W1 the quote had
                   ' taken go back, returning stock to 5.
                   q.BtnDelQuo.PerformClick()
                   Assert.Equal(0, Sql("SELECT * FROM [tbQuote]").Rows.Count)
                   Assert.Equal(0, Sql("SELECT * FROM [tbQuotePart]").Rows.Count)
                   Assert.Equal(5, Sql("SELECT [In Stock] FROM [tbProdDesc] WHERE [Stock Code]='W1'").Rows(0)(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub ConvertQuoteMakesInvoiceAndLocksQuote()
        Ui.Run(Sub()
                   Dim q = SavedQuote()
                   q.BtnQuoToInv.PerformClick()
                   Dim inv = Sql("SELECT * FROM [tbInvoice]").Rows(0)
                   ' The invoice takes number 1, records quote 1 in From Where, and copies the
                   ' company, the 40 and 44 totals and the customer's delivery address.
                   Assert.Equal({1, "1", "Acme Ltd", 40D, 44D, "Dock 4"}, {inv("Invoice Number"), inv("From Where"), inv("Company Name"), inv("Sell"), inv("Inc Sell"), inv("Delivery Address")})
                   Assert.Equal(3, Sql("SELECT * FROM [tbInvoicePart] WHERE [DocumentId]=?", inv("Id")).Rows.Count)
                   Dim h = Sql("SELECT [To Where], [Invoiced], [Status] FROM [tbQuote]").Rows(0)
                   ' The quote records invoice 1 in To Where, is marked invoiced and gets status
                   ' 5.
                   Assert.Equal({"1", True, 5}, {h(0), h(1), h(2)})
                   Assert.True(q.DtgQuoDetails.ReadOnly And Not q.BtnQuoToInv.Enabled And Not q.BtnDelQuo.Enabled)
                   ' Stock stays at 3 after converting: the quote already took W1's 2, and
                   ' conversion takes no more.
                   Assert.Equal(3, Sql("SELECT [In Stock] FROM [tbProdDesc] WHERE [Stock Code]='W1'").Rows(0)(0))
                   Assert.True(Forms.FrmInvoice.Visible)
                   Assert.Equal("1", Forms.FrmInvoice.TxtInvNo.Text)
                   Assert.Equal("Acme Ltd", Forms.FrmInvoice.TxtCustCompName.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub EmailSendsQuotePdfAndNotesIt()
        Ui.Run(Sub()
                   Dim q = SavedQuote()
                   Dim port As Integer
                   ' SmtpOnce fills port with the port it listens on and returns a task that ends
                   ' with the text of the mail it receives; the settings below point the program's
                   ' mail at it.
                   Dim mail = SmtpOnce(port)
                   SeldeBex.Settings.SMTP = "127.0.0.1"
                   SeldeBex.Settings.SMTPPort = port
                   q.BtnEmailCust.PerformClick()
                   q.TxtFromEmail.Text = "sales@us.test"
                   q.BtnSendEmail.PerformClick()
                   ' The confirmation message is checked before waiting on the server task; the 20
                   ' second wait bounds the test if no mail ever arrives.
                   Assert.Contains("Email and PDF quote attachment sent to Acme Ltd", Messages)
                   Assert.True(mail.Wait(20000))
                   Assert.Contains("Quote number 1", mail.Result)
                   Assert.Contains("Quote number - 1.pdf", mail.Result)
                   Assert.Contains("JVBERi0", mail.Result)
                   ' Sending also appends a note to the quote's Notes field.
                   Assert.Contains("Quote emailed to Acme Ltd", Sql("SELECT [Notes] FROM [tbQuote]").Rows(0)(0).ToString)
                   ' The PDF made for the attachment is not left in the home folder after sending.
                   Assert.False(File.Exists(Home & "\Quote number - 1.pdf"))
               End Sub)
    End Sub

    <Fact>
    Public Sub PostcodeTabFillsAddressAndDetailsButtonsWork()
        ' The postcode service runs as a separate process; killing it in Finally stops it even
        ' when an assertion inside the UI run fails.
        Using server = StartPostcodeServer()
            Try
                Ui.Run(Sub()
                           Dim q = OpenQuotes()
                           q.BtnNewQuo.PerformClick()
                           ' Tab 5 holds the postcode search used below.
                           q.TcQuoDetails.SelectedIndex = 5
                           q.TxtSearchPostcodeDB.Text = "zz99"
                           Invoke(q, "TxtSearchPostcodeDB_KeyUp", q.TxtSearchPostcodeDB, New KeyEventArgs(Keys.Enter))
                           ' The results list is not public, so it is fetched through reflection
                           ' as a non-public instance property.
                           Dim results = CType(q.GetType().GetProperty("LstViewPostcodeResults", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(q), ListView)
                           Assert.Equal(5, results.Items.Count)
                           Assert.Equal("Contoso Ltd, 1 Test Street, Testville", results.Items(0).SubItems(1).Text)
                           results.Items(0).Selected = True
                           ' Double-clicking the first result copies its company and postcode into
                           ' the customer fields of the new quote.
                           Invoke(q, "LstViewPostCodeResults_DoubleClick", results, EventArgs.Empty)
                           Assert.Equal("Contoso Ltd", q.TxtCustCompName.Text)
                           Assert.Equal("ZZ99", q.TxtCustPostCode.Text)
                           q.TcQuoDetails.SelectedIndex = 0
                           ' The copied address is company and street joined by a newline, so the
                           ' clipboard text starts with both.
                           q.BtnCopyAddress.PerformClick()
                           Assert.StartsWith("Contoso Ltd" & vbNewLine & "1 Test Street", Clipboard.GetText())
                           q.TcQuoDetails.SelectedIndex = 1
                           ' Tab 1 holds the notes; the date and time button puts today's date
                           ' into them.
                           q.BtnDateTime.PerformClick()
                           Assert.Contains(Date.Today.ToShortDateString, q.TxtQuoNotes.Text)
                       End Sub)
            Finally
                server.Kill()
            End Try
        End Using
    End Sub

    ' The print dialog's OK and, when a preview follows, its window painted (the document prints then) and closed.
    Private Shared Sub AnswerPrint(ByVal withPreview As Boolean)
        ' Handlers are queued before the print is started, because the print dialog is modal and
        ' blocks until its OK is pressed; the preview handler then paints the preview, which
        ' renders the pages, before closing it.
        OnDialog("DialogForm", Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick())
        If withPreview Then OnDialog("PrintPreviewDialog", Sub(f)
                                                              f.Controls.OfType(Of PrintPreviewControl)().First().Refresh()
                                                              f.Close()
                                                          End Sub)
    End Sub

    <Fact>
    Public Sub PrintWithPreviewAndSaveAsPdf()
        Ui.Run(Sub()
                   Dim q = SavedQuote()
                   ' Both the standard and the professional layout are printed through the dialog
                   ' and a preview.
                   For Each professional In {False, True}
                       q.BtnPrnQuo.PerformClick()
                       ' Last picks the print form just opened, since earlier instances can still
                       ' be in OpenForms.
                       Dim print = Application.OpenForms.OfType(Of SeldeBex.FrmPrintQuo)().Last()
                       If professional Then print.RadButProQuo.Checked = True Else print.RadButStdQuo.Checked = True
                       AnswerPrint(True)
                       print.BtnPrint.PerformClick()
                       ' Pump lets the queued dialog answers and the printing finish before the
                       ' next round starts.
                       Pump(300)
                   Next
                   ' After printing, the quote is flagged as printed and the info label says so.
                   Assert.True(CBool(Sql("SELECT [Printed] FROM [tbQuote]").Rows(0)(0)))
                   Assert.Equal("QUOTE PRINTED", q.LblInfo.Text)
                   q.BtnPrnQuo.PerformClick()
                   Dim toPdf = Application.OpenForms.OfType(Of SeldeBex.FrmPrintQuo)().Last()
                   toPdf.RadButPDF.Checked = True
                   Dim pdf = Path.Combine(Home, "quote1.pdf")
                   ' The save dialog answer is queued first, for the same modal reason as the
                   ' print dialog.
                   OnFileDialog(pdf)
                   toPdf.BtnPrint.PerformClick()
                   Pump(300)
                   ' A PDF file starts with the four bytes %PDF, which is enough to tell the file
                   ' was written as one.
                   Assert.Equal("%PDF", Encoding.ASCII.GetString(File.ReadAllBytes(pdf), 0, 4))
               End Sub)
    End Sub

    ' The standard quote's first page drawn onto a bitmap; true when ink lies in the box.
    Private Shared Function InkAt(ByVal box As Rectangle) As Boolean
        ' A new print form that is never shown; its handlers are called directly to draw the first
        ' page.
        Dim print As New SeldeBex.FrmPrintQuo
        ' Coordinates are loaded before the page is reset and drawn, so the page uses the saved
        ' header layout.
        Invoke(print, "Load_Coordinates")
        Invoke(print, "ResetPage")
        ' 850 by 1100 matches a letter page at the 100 units per inch used by printing, so printed
        ' coordinates map straight onto pixels.
        Using page As New Bitmap(850, 1100), g = Graphics.FromImage(page)
            g.Clear(Color.White)
            Invoke(print, "PrnStdQuo_PrintPage", print.PrnStdQuo, New PrintPageEventArgs(g, New Rectangle(0, 0, 850, 1100), New Rectangle(0, 0, 850, 1100), New PageSettings))
            For x = box.Left To box.Right
                For y = box.Top To box.Bottom
                    ' A pixel with a red value under 128 counts as ink; the scan covers the box
                    ' including its right and bottom edges.
                    If page.GetPixel(x, y).R < 128 Then Return True
                Next
            Next
        End Using
        Return False
    End Function

    <Fact>
    Public Sub HeaderLayoutIsSavedAndPrintedQuoteFollowsIt()
        Ui.Run(Sub()
                   SavedQuote()
                   ' Before the layout is changed, nothing is drawn in the box at 300,700, so the
                   ' later ink there comes from the moved label.
                   Assert.False(InkAt(New Rectangle(300, 700, 120, 14)))
                   Main.TSMIQuoteHeader.PerformClick()
                   Dim layout = Forms.FrmCustQuo
                   layout.LblQuoNo.Location = New Point(300, 700)
                   layout.LblDateDue.Location = New Point(500, 330)
                   layout.BtnSave.PerformClick()
                   Assert.Contains("Quote header saved", Messages)
                   ' A label position is stored as x and y joined by a comma, here 300,700 for the
                   ' quote number.
                   Assert.Equal("300,700", Sql("SELECT [QuoNo] FROM [tbCustQuoHeader]").Rows(0)(0))
                   Assert.True(InkAt(New Rectangle(300, 700, 120, 14)))
                   layout.Close()
                   Main.TSMIQuoteHeader.PerformClick()
                   ' Reopening the layout screen reads the saved positions back into the labels.
                   Assert.Equal(New Point(500, 330), Forms.FrmCustQuo.LblDateDue.Location)
               End Sub)
    End Sub

    <Fact>
    Public Sub TemplateIsSavedLoadedIntoNewQuoteAndDeleted()
        Ui.Run(Sub()
                   Dim q = SavedQuote()
                   q.TcQuoDetails.SelectedIndex = 2
                   q.TxtTemplateName.Text = "Kit"
                   ' The template stores one part per quote line: W1, W2 and the text line make 3.
                   q.BtnSaveTemplate.PerformClick()
                   Assert.Equal(3, Sql("SELECT * FROM [tbQuoteTemplatePart]").Rows.Count)
                   q.BtnNewQuo.PerformClick()
                   q.TcQuoDetails.SelectedIndex = 2
                   ' Clicking the tab reloads the template list, which is empty on a new quote
                   ' until this click.
                   Invoke(q, "TcQuoDetails_Click", q.TcQuoDetails, EventArgs.Empty)
                   Assert.Equal("Kit", q.DtgQuoTemplates.Item("Template Name", 0).Value)
                   Invoke(q, "DtgQuoTemplates_CellDoubleClick", q.DtgQuoTemplates, New DataGridViewCellEventArgs(1, 0))
                   Assert.Equal("W1|W2|BLANK", String.Join("|", Enumerable.Range(0, 3).Select(Function(r) q.DtgQuoDetails.Item("Stock Code", r).Value)))
                   ' The template brings back the lines with their prices, so the new quote totals
                   ' the same 44 as the original.
                   Assert.Equal(Money(44), q.TxtTotal.Text)
                   q.TcQuoDetails.SelectedIndex = 2
                   q.DtgQuoTemplates.CurrentCell = q.DtgQuoTemplates.Item("Template Name", 0)
                   q.BtnDelete.PerformClick()
                   ' Deleting the template removes both its header and its parts.
                   Assert.Equal(0, Sql("SELECT * FROM [tbQuoteTemplate]").Rows.Count + Sql("SELECT * FROM [tbQuoteTemplatePart]").Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub QuoteTextsAreSavedPickedClearedAndDeleted()
        Ui.Run(Sub()
                   Dim q = SavedQuote()
                   q.TcQuoDetails.SelectedIndex = 3
                   q.TxtQuoText.Text = "Valid for 30 days"
                   q.BtnSaveText.PerformClick()
                   ' Clearing only empties the text box; the saved text stays in the list and
                   ' picking it fills the box again.
                   q.BtnClearQuoText.PerformClick()
                   Assert.Equal("", q.TxtQuoText.Text)
                   q.CmbBoxQuoText.SelectedIndex = 0
                   Assert.Equal("Valid for 30 days", q.TxtQuoText.Text)
                   q.TcQuoDetails.SelectedIndex = 0
                   q.BtnSaveQuo.PerformClick()
                   ' The picked text is saved with the quote.
                   Assert.Equal("Valid for 30 days", Sql("SELECT [Quote Text] FROM [tbQuote]").Rows(0)(0))
                   q.TcQuoDetails.SelectedIndex = 3
                   q.CmbBoxQuoText.SelectedIndex = 0
                   q.BtnDeleteText.PerformClick()
                   ' Deleting removes the saved text from the table and from the drop-down.
                   Assert.Equal(0, Sql("SELECT * FROM [tbInvQuoText]").Rows.Count)
                   Assert.Equal(0, q.CmbBoxQuoText.Items.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub FiltersViewCountAndListPrint()
        Ui.Run(Sub()
                   Dim q = SavedQuote()
                   q.BtnNewQuo.PerformClick()
                   ' A second quote with only a typed company name, numbered 2, which is then
                   ' converted to an invoice.
                   q.TxtCustCompName.Text = "Walk-in"
                   q.BtnSaveQuo.PerformClick()
                   q.BtnQuoToInv.PerformClick()
                   ' Filter 7 lists only the converted Walk-in quote and filter 8 only the Acme
                   ' quote, which stays unconverted.
                   q.CmbBoxFilters.SelectedIndex = 7
                   Assert.Equal("Walk-in", q.DtgQuoteList.Item("Company Name", 0).Value)
                   Assert.Equal(1, q.DtgQuoteList.RowCount)
                   q.CmbBoxFilters.SelectedIndex = 8
                   Assert.Equal("Acme Ltd", q.DtgQuoteList.Item("Company Name", 0).Value)
                   ' Filter 3 asks for a value through an input box, answered here with 2, and
                   ' then lists quote number 2.
                   OnInputBox("2")
                   q.CmbBoxFilters.SelectedIndex = 3
                   Assert.Equal(2, q.DtgQuoteList.Item("Quote Number", 0).Value)
                   q.CmbBoxViewList.SelectedItem = "Last 100"
                   ' Choosing Last 100 is written to the settings file in the home folder.
                   Assert.Contains("Quo Results X = 100", File.ReadAllText(Path.Combine(Home, "SI Settings.inf")))
                   q.CmbBoxFilters.SelectedIndex = 0
                   ' Filter 0 lists both quotes.
                   Assert.Equal(2, q.DtgQuoteList.RowCount)
                   ' The filtered list prints from its first page: both quotes are printed.
                   q.TcQuote.SelectedIndex = 0
                   AnswerPrint(True)
                   q.BtnPrnQuoList.PerformClick()
                   Pump(300)
                   ' The non-public Items field, read by reflection, counts the quotes printed
                   ' from the list: 2.
                   Assert.Equal(2, q.GetType().GetField("Items", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(q))
               End Sub)
    End Sub

    <Fact>
    Public Sub SlipsNegativeProfitRefreshRatesInStockSearch()
        Ui.Run(Sub()
                   Dim q = SavedQuote()
                   ' Re-pricing at band 2 changes the items, not the text line.
                   Click(q, 4, 0)
                   ' Refreshing with no band chosen comes first; the second refresh at band index
                   ' 1 re-prices W1 at its Sell2 of 9.
                   q.CmbBoxBand.SelectedIndex = -1
                   q.BtnRefreshRate.PerformClick()
                   q.CmbBoxBand.SelectedIndex = 1
                   q.BtnRefreshRate.PerformClick()
                   Assert.Equal(9.0, CDbl(q.DtgQuoDetails.Item("Sell", 0).Value))
                   ' The text line has no stock item, so re-pricing leaves its total at 0.
                   Assert.Equal(0.0, CDbl(q.DtgQuoDetails.Item("SellTotal", 2).Value))
                   ' Out of stock items are found unless only in-stock items are to be shown.
                   q.TxtSearchDescription.Text = "gadget"
                   Invoke(q, "TimerSearch_Tick", q.TimerSearch, EventArgs.Empty)
                   ' W2 has 0 in stock but is still found while DisplayInStockItems is not set.
                   Assert.Equal(1, q.DtgDescription.RowCount)
                   SeldeBex.Settings.DisplayInStockItems = "True"
                   Invoke(q, "TimerSearch_Tick", q.TimerSearch, EventArgs.Empty)
                   Assert.Equal(0, q.DtgDescription.RowCount)
                   ' In the US the house rates are read back when a quote opens.
                   Dim country = SeldeBex.Settings.Country
                   SeldeBex.Settings.Country = "United States ($)"
                   ' Reopening under the US country setting reads the house tax rate into the
                   ' settings; the country is restored after so later code runs as before.
                   OpenFromList(q, 0)
                   Assert.Equal("20", SeldeBex.Settings.USCanTax1)
                   SeldeBex.Settings.Country = country
                   ' A negative net shows the loss on cost.
                   Sql("UPDATE [tbQuote] SET [Sell]=-100, [Cost]=50")
                   OpenFromList(q, 0)
                   ' Profit is net minus cost, -100 - 50 = -150, and the percentage is taken on
                   ' cost, -150 / 50 = -300%.
                   Assert.Equal(Money(-150), q.TxtProfit.Text)
                   Assert.Equal("-300.00%", q.TxtProfPercent.Text)
               End Sub)
    End Sub

End Class

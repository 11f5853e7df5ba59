Imports System.Linq
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports SeldeBex

''' <summary>
''' Contacts screen: list filters, new/save/show/delete, pickers, account info, payments,
''' extra contacts, prints, import/export, list editors and the e-mail and letter mail shots.
''' </summary>
Public Class ContactsTests

    ''' <summary>A fresh start (StartFresh), logged in as ADMIN, and the contacts screen from the toolbar.</summary>
    Private Shared Function OpenContacts() As FrmContacts
        ' With no house settings the run starts from StartFresh's default state.
        Return OpenContacts(Nothing)
    End Function

    ''' <summary>
    ''' house is the SET part of an UPDATE, and its ? placeholders are filled from values in order:
    ''' "[SMTP]=?, [SMTP Port]=?" with a host and a port, for example. The settings are written to
    ''' the database file before Start, so the login already reads them.
    ''' </summary>
    Private Shared Function OpenContacts(ByVal house As String, ParamArray values As Object()) As FrmContacts
        If house Is Nothing Then
            StartFresh()
        Else
            ' House settings the login reads, as the settings screen stores them ("[Column]=?, ...").
            FreshHome()
            Db.Execute(Path.Combine(Home, "SeldeBex Database.sid"), "UPDATE [tbHouseKeeping] SET " & house, values)
            Start()
        End If
        ' The screen opens from the toolbar as a user would open it, and Pump lets it load before
        ' the test reads the form.
        Main.TSBContacts.PerformClick()
        Pump()
        Return Forms.FrmContacts
    End Function

    ''' <summary>New customer, supplier or other through its tab's New and Save buttons.</summary>
    Private Shared Sub AddContact(ByVal f As FrmContacts, ByVal type As String, ByVal name As String, Optional ByVal email As String = Nothing)
        ' Tab 0 holds customers, 1 suppliers and 2 others. Any type other than SUPPLIER or OTHER
        ' is taken as a customer.
        f.TcContacts.SelectedIndex = If(type = "SUPPLIER", 1, If(type = "OTHER", 2, 0))
        Select Case type
            Case "SUPPLIER"
                ' Only customers and suppliers get an e-mail; on the Other tab just the name is
                ' set.
                f.BtnNewSupp.PerformClick() : f.TxtSuppCompName.Text = name : f.TxtSuppEmail.Text = email : f.BtnSaveSupp.PerformClick()
            Case "OTHER"
                f.BtnNewOther.PerformClick() : f.TxtOtherCompName.Text = name : f.BtnSaveOther.PerformClick()
            Case Else
                f.BtnNewCust.PerformClick() : f.TxtCustCompName.Text = name : f.TxtCustEmail.Text = email
                ' Every customer gets the same address and postcode, so a postcode search in the
                ' list finds all of them.
                f.TxtCustAddress.Text = "1 High Street" & vbCrLf & "Leeds" : f.TxtCustPostCode.Text = "LS1 1AA"
                ' The mail-shot box is ticked only when an e-mail is given, which is why two of
                ' the three customers in the mail-shot tests are on the list.
                f.ChkBoxMailShotEmail.Checked = email IsNot Nothing
                f.BtnSaveCust.PerformClick()
        End Select
    End Sub

    ''' <summary>Double-clicks the list row of this account, as the user does.</summary>
    Private Shared Sub Show(ByVal f As FrmContacts, ByVal acc As String)
        f.TcContacts.SelectedIndex = 3
        ' Tab 3 is the list. Searching by account number narrows it so that row 0 is the wanted
        ' account.
        f.TxtSearchAccNo.Text = acc
        f.DtgContactList.CurrentCell = f.DtgContactList(1, 0)
        ' The handler is called directly with row 0, column 1, the cell the line above made
        ' current.
        Invoke(f, "DtgConList_CellDoubleClick", f.DtgContactList, New DataGridViewCellEventArgs(1, 0))
    End Sub

    Private Shared Function ListNames(ByVal f As FrmContacts) As String
        ' The Company Name of each row, in the grid's order, joined by commas; an empty list gives
        ' "".
        Return String.Join(",", f.DtgContactList.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Company Name").Value.ToString))
    End Function

    ''' <summary>Prints a document through a preview controller, as the preview window does.</summary>
    Private Shared Function Pages(ByVal doc As PrintDocument) As PreviewPageInfo()
        ' The preview controller keeps the printed pages in memory instead of sending them to a
        ' printer, so the page count is the length of the array.
        Dim preview As New PreviewPrintController
        doc.PrintController = preview
        doc.Print()
        Return preview.GetPreviewPageInfo()
    End Function

    <Fact>
    Public Sub NewCustomerSupplierOtherAreSavedUpdatedAndFilteredInTheList()
        Ui.Run(Sub()
                   Dim f = OpenContacts()
                   ' The list as first shown keeps its headings (Mono binds a grid again when its tab first shows).
                   f.TcContacts.SelectedIndex = 3
                   Pump()
                   Assert.Equal("Comp / Cust", f.DtgContactList.Columns("Company Name").HeaderText)
                   AddContact(f, "CUSTOMER", "Acme Widgets", "sales@acme.test")
                   ' The account number is the company name's first three letters plus a counter:
                   ' Acme Widgets gets ACM001, Acme Tools ACM002 and Bolt Supplies BOL001.
                   Assert.Equal("ACM001", f.TxtCustAccNo.Text)
                   ' Save is disabled again once the contact is stored.
                   Assert.False(f.BtnSaveCust.Enabled)
                   AddContact(f, "CUSTOMER", "Acme Tools")
                   AddContact(f, "SUPPLIER", "Bolt Supplies")
                   AddContact(f, "OTHER", "Carrier Co")
                   Assert.Equal("ACM002", f.TxtCustAccNo.Text)
                   Assert.Equal("SUPPLIER", Value("SELECT [Contact Type] FROM tbContacts WHERE [Account Number]='BOL001'"))
                   ' True, because an e-mail was given (see AddContact).
                   Assert.Equal(True, Value("SELECT [Mail Shot] FROM tbContacts WHERE [Account Number]='ACM001'"))
                   Assert.Equal("LS1 1AA", Value("SELECT [Invoice PostCode] FROM tbContacts WHERE [Account Number]='ACM001'"))
                   ' Typing in a shown contact enables Save, which updates it.
                   Show(f, "ACM001")
                   f.TxtCustName.Text = "Ann Smith"
                   ' Save is enabled by the key handler, called here as a typed key would call it.
                   Invoke(f, "ContactEdited", f.TxtCustName, New KeyEventArgs(Keys.A))
                   Assert.True(f.BtnSaveCust.Enabled)
                   f.BtnSaveCust.PerformClick()
                   Assert.Equal("Ann Smith", Value("SELECT [Contact Name] FROM tbContacts WHERE [Account Number]='ACM001'"))
                   ' The update changed a row and added none, so the count is still the four
                   ' contacts added.
                   Assert.Equal(4, CInt(Value("SELECT COUNT(*) FROM tbContacts")))
                   ' Filters, search boxes, A-Z and Clear.
                   f.TcContacts.SelectedIndex = 3
                   ' Clearing the account search brings back every contact, in company-name order.
                   f.TxtSearchAccNo.Text = ""
                   Assert.Equal("Acme Tools,Acme Widgets,Bolt Supplies,Carrier Co", ListNames(f))
                   f.CmbBoxContFilter.SelectedIndex = 2
                   ' Filter 2 lists only suppliers.
                   Assert.Equal("Bolt Supplies", ListNames(f))
                   f.CmbBoxContFilter.SelectedIndex = 1
                   f.TxtSearchCompName.Text = "widg"
                   Assert.Equal("Acme Widgets", ListNames(f))
                   ' The letter button narrows the list further: with "widg" typed, no company
                   ' starting with C is left. After Clear, C finds the Other contact, so Clear
                   ' also resets the type filter.
                   f.BtnC.PerformClick()
                   Assert.Equal("", ListNames(f))
                   f.BtnClear.PerformClick()
                   f.BtnC.PerformClick()
                   Assert.Equal("Carrier Co", ListNames(f))
                   f.TxtSearchPostCode.Text = "ls1"
                   ' The postcode search ignores case: "ls1" finds both customers, which share LS1
                   ' 1AA.
                   Assert.Equal("Acme Tools,Acme Widgets", ListNames(f))
                   f.TxtSearchConName.Text = "ann"
                   ' The contact-name search narrows it further: only ACM001 has Ann Smith.
                   Assert.Equal("Acme Widgets", ListNames(f))
                   Value("UPDATE tbContacts SET [On Stop]=-1 WHERE [Account Number]='ACM002'")
                   ' ACM002 is marked on stop, and filter 4 then lists only that contact.
                   f.CmbBoxContFilter.SelectedIndex = 4
                   Assert.Equal("Acme Tools", ListNames(f))
               End Sub)
    End Sub

    <Fact>
    Public Sub ManualAccountNumberIsKeptAndADuplicateRefused()
        Ui.Run(Sub()
                   Dim f = OpenContacts()
                   ' The same manual number is tried for two companies, and the second save is
                   ' refused.
                   For Each name In {"First", "Second"}
                       f.BtnNewCust.PerformClick()
                       ' Ticking the manual box lets the account number be typed.
                       f.ChkBoxManAccNo.Checked = True
                       Assert.True(f.TxtCustAccNo.Enabled)
                       f.TxtCustAccNo.Text = "PAI001"
                       f.TxtCustCompName.Text = name
                       f.BtnSaveCust.PerformClick()
                   Next
                   Assert.Contains("Account number PAI001 is already in use", Messages)
                   ' Only the first company was stored.
                   Assert.Equal(1, CInt(Value("SELECT COUNT(*) FROM tbContacts")))
                   ' Cancel, then New and Save with no name: the save is refused with a message.
                   f.BtnCanSavCust.PerformClick()
                   f.BtnNewCust.PerformClick()
                   f.BtnSaveCust.PerformClick()
                   Assert.Contains("Please enter the company or contact name", Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub ShowingAContactFillsItsTabAndDeleteProtectsPAI001()
        Ui.Run(Sub()
                   Dim f = OpenContacts()
                   AddContact(f, "SUPPLIER", "Bolt Supplies")
                   AddContact(f, "OTHER", "Carrier Co")
                   f.ChkBoxManAccNo.Checked = False
                   ' The Other contact is changed in the database into customer PAI001, the
                   ' account the screen refuses to delete.
                   Value("UPDATE tbContacts SET [Account Number]='PAI001', [Contact Type]='CUSTOMER' WHERE [Account Number]='CAR001'")
                   Show(f, "BOL001")
                   ' Showing a contact switches to its type's tab: 1 for a supplier, 0 for a
                   ' customer.
                   Assert.Equal(1, f.TcContacts.SelectedIndex)
                   Assert.Equal("Bolt Supplies", f.TxtSuppCompName.Text)
                   Show(f, "PAI001")
                   Assert.Equal(0, f.TcContacts.SelectedIndex)
                   f.BtnDelCust.PerformClick()
                   Assert.Contains("Can not delete contact 'Carrier Co'", Messages)
                   ' An Other contact is deleted however the customer tab's account reads.
                   Value("UPDATE tbContacts SET [Account Number]='CAR001', [Contact Type]='OTHER' WHERE [Account Number]='PAI001'")
                   ' Turned back into an Other contact, it shows on tab 2, and that tab's Delete
                   ' removes it and clears the tab.
                   Show(f, "CAR001")
                   Assert.Equal(2, f.TcContacts.SelectedIndex)
                   f.BtnDelOther.PerformClick()
                   Assert.Equal(0, CInt(Value("SELECT COUNT(*) FROM tbContacts WHERE [Account Number]='CAR001'")))
                   Assert.DoesNotContain("Delete failed", Messages)
                   Assert.Equal("", f.TxtOtherCompName.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomerPaymentMarksTheInvoicePaidAndTheStatementsPrint()
        Ui.Run(Sub()
                   Dim f = OpenContacts()
                   AddContact(f, "CUSTOMER", "Acme Widgets")
                   Dim id = Value("SELECT [Id] FROM tbContacts")
                   ' Sixty unpaid invoices, 1001 to 1060. The nth is dated n days ago and is for
                   ' 10 × n, so 1001 is the newest at 10 and 1060 the oldest at 600.
                   For n = 1 To 60
                       Value("INSERT INTO tbInvoice ([Invoice Number], [Document Date], [Inc Sell], [Paid], [ContactId], [Account Number]) VALUES (?,?,?,0,?,'ACM001')", 1000 + n, Date.Today.AddDays(-n), 10 * n, id)
                   Next
                   Show(f, "ACM001")
                   ' Tab 2 of the customer info holds the invoices. The tab's click handler is
                   ' called to fill its grid, as a click on the tab would.
                   f.TCCustInfo.SelectedIndex = 2
                   Invoke(f, "TCCustInfo_Click", f.TCCustInfo, EventArgs.Empty)
                   f.DtgCustInvoices.ClearSelection()
                   ' Row 1 is invoice 1002, since the grid lists the newest first, as the Paid
                   ' check below shows. Choosing it fills in its amount of 20.
                   ClickCell(f, f.DtgCustInvoices, f.DtgCustInvoices.Columns("Inv No").Index, 1)
                   Assert.Equal(String.Format("{0:c}", 20), f.TxtCustAmountPaid.Text)
                   f.LstBoxCustPaymentMethods.SelectedItem = "Cash"
                   f.BtnEnterCustPayment.PerformClick()
                   Assert.Equal(True, Value("SELECT [Paid] FROM tbInvoice WHERE [Invoice Number]=1002"))
                   ' The payment table holds this one payment of 20.
                   Assert.Equal(20D, Value("SELECT SUM([Amount]) FROM tbPayments"))
                   ' The statement runs to a second page.
                   OnDialog("DialogForm", Sub(d) d.DialogResult = DialogResult.Cancel)
                   f.BtnPrnInvLst.PerformClick()
                   Assert.Equal(2, Pages(f.PrnStatement).Length)
                   ' Unpaid tab: aged buckets and the amount due.
                   f.TCCustInfo.SelectedIndex = 3
                   Invoke(f, "TCCustInfo_Click", f.TCCustInfo, EventArgs.Empty)
                   ' The unpaid total is 10 × (1 + 2 + … + 60) = 18300, less the 20 paid, which
                   ' gives 18280.
                   Assert.Equal(String.Format("{0:c}", 18280), f.LblCustUnpainInvsTotal.Text)
                   OnDialog("DialogForm", Sub(d) d.DialogResult = DialogResult.Cancel)
                   f.BtnPrnCustUnpaid.PerformClick()
                   Assert.Equal(2, Pages(f.PrnUnpaidInv).Length)
                   ' The contact's own sheet fits on one page.
                   Assert.Single(Pages(f.PrnContacts))
               End Sub)
    End Sub

    <Fact>
    Public Sub ChosenInvoiceShowsWhatIsLeftToPayAfterAPartPayment()
        Ui.Run(Sub()
                   Dim f = OpenContacts()
                   AddContact(f, "CUSTOMER", "Acme Widgets")
                   Value("INSERT INTO tbInvoice ([Invoice Number], [Document Date], [Inc Sell], [Paid], [ContactId], [Account Number]) VALUES (1001,?,120,0,?,'ACM001')", Date.Today, Value("SELECT [Id] FROM tbContacts"))
                   Show(f, "ACM001")
                   f.TCCustInfo.SelectedIndex = 2
                   Invoke(f, "TCCustInfo_Click", f.TCCustInfo, EventArgs.Empty)
                   ' Part payment is ticked and 50 typed before the invoice is chosen, and 50 is
                   ' the amount paid.
                   f.ChkBoxCustPartPayment.Checked = True
                   f.TxtCustAmountPaid.Text = "50"
                   f.LstBoxCustPaymentMethods.SelectedItem = "Cash"
                   ClickCell(f, f.DtgCustInvoices, f.DtgCustInvoices.Columns("Inv No").Index, 0)
                   f.BtnEnterCustPayment.PerformClick()
                   ' Chosen again, the invoice tells what is left to pay and what has been paid.
                   ClickCell(f, f.DtgCustInvoices, f.DtgCustInvoices.Columns("Inv No").Index, 0)
                   ' The invoice of 120, less the 50 paid, leaves 70 to pay.
                   Assert.EndsWith(String.Format("{0:c}", 70) & " left to pay on this invoice. " & String.Format("{0:c}", 50) & " has been paid.", f.LblCustChosenInvTotal.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SupplierPaymentMarksThePOPaid()
        Ui.Run(Sub()
                   Dim f = OpenContacts()
                   AddContact(f, "SUPPLIER", "Bolt Supplies")
                   Value("INSERT INTO tbPO ([PO Number], [Document Date], [Inc Cost], [Paid], [ContactId], [Account Number]) VALUES (501,?,80,0,?,'BOL001')", Date.Today, Value("SELECT [Id] FROM tbContacts"))
                   Show(f, "BOL001")
                   ' Tab 1 of the supplier info holds the purchase orders.
                   f.TCSuppInfo.SelectedIndex = 1
                   Invoke(f, "TCSuppInfo_Click", f.TCSuppInfo, EventArgs.Empty)
                   ClickCell(f, f.DtgSuppPO, f.DtgSuppPO.Columns("PO No").Index, 0)
                   f.LstBoxSuppPaymentMethods.SelectedItem = "Cash"
                   f.BtnEnterSuppPayment.PerformClick()
                   ' The PO for 80 is paid in full, so it is marked paid.
                   Assert.Equal(80D, Value("SELECT SUM([Amount]) FROM tbPayments WHERE [PONumber]=501"))
                   Assert.Equal(True, Value("SELECT [Paid] FROM tbPO WHERE [PO Number]=501"))
                   Assert.DoesNotContain("Supplier payment failed", Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExtraContactsAreAddedListedAndDeleted()
        Ui.Run(Sub()
                   Dim f = OpenContacts()
                   AddContact(f, "SUPPLIER", "Bolt Supplies")
                   f.TCSuppNotes.SelectedIndex = 1
                   f.TxtSuppExtConName.Text = "Bob Jones"
                   f.TxtSuppExtPosition.Text = "Buyer"
                   f.TxtSuppExtConTelephone.Text = "0113 000"
                   f.BtnAddSuppExtCon.PerformClick()
                   ' The subquery returns a single Id because the supplier is the only contact.
                   Assert.Equal("Buyer", Value("SELECT [Position] FROM tbExtraContacts WHERE [ContactId]=(SELECT [Id] FROM tbContacts)"))
                   ' Column 1 of the extra-contact grid holds the name.
                   Assert.Equal("Bob Jones", f.DtgSuppExtraCon(1, 0).Value)
                   ' Delete removes the grid's current row, from the grid and from the table.
                   f.DtgSuppExtraCon.CurrentCell = f.DtgSuppExtraCon(1, 0)
                   f.BtnDelSuppExtCon.PerformClick()
                   Assert.Equal(0, f.DtgSuppExtraCon.RowCount)
                   Assert.Equal(0, CInt(Value("SELECT COUNT(*) FROM tbExtraContacts")))
               End Sub)
    End Sub

    <Fact>
    Public Sub SourceListDoubleClickFillsTheContactsSource()
        Ui.Run(Sub()
                   Dim f = OpenContacts()
                   f.TcContacts.SelectedIndex = 1
                   f.BtnNewSupp.PerformClick()
                   ' The source list opens as a form of its own and is found among the open forms.
                   f.BtnAddSuppSource.PerformClick()
                   Dim src = Application.OpenForms.OfType(Of FrmAddConSource).Single()
                   src.TxtSourceName.Text = "trade show"
                   src.BtnAddSource.PerformClick()
                   src.LstBoxSource.SelectedIndex = 0
                   Invoke(src, "LstBoxSource_DoubleClick", src.LstBoxSource, EventArgs.Empty)
                   ' The source is stored upper-cased. The double-click puts it in the supplier's
                   ' source box and enables Save.
                   Assert.Equal("TRADE SHOW", f.CmbBoxSuppSource.Text)
                   Assert.True(f.BtnSaveSupp.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub StockCategoriesAndManufacturersAreAddedAndDeleted()
        Ui.Run(Sub()
                   StartFresh()
                   Main.TSBStock.PerformClick()
                   Dim stock = Forms.FrmStock
                   ' The stock screen's openers (their buttons are the stock screen's to join).
                   Invoke(stock, "BtnAddCat_Click", stock.BtnAddCat, EventArgs.Empty)
                   Dim cat = Application.OpenForms.OfType(Of FrmAddCategory).Single()
                   cat.TxtCatName.Text = "cables/power"
                   cat.BtnAddCat.PerformClick()
                   ' "/" becomes "\" and the name is upper-cased: "cables/power" is stored and
                   ' listed as CABLES\POWER.
                   Assert.Equal("CABLES\POWER", Value("SELECT [Description] FROM tbCategories"))
                   Assert.Equal("CABLES\POWER", cat.LstBoxCat.Items(0))
                   cat.LstBoxCat.SelectedIndex = 0
                   cat.BtnDelCat.PerformClick()
                   Assert.Equal(0, cat.LstBoxCat.Items.Count)
                   Invoke(stock, "BtnAddMan_Click", stock.BtnAddMan, EventArgs.Empty)
                   Dim man = Application.OpenForms.OfType(Of FrmAddManufacturer).Single()
                   man.TxtManName.Text = "o'neil"
                   ' Enter in the name box adds the name as the button would. The apostrophe is
                   ' stored as a backquote and the name upper-cased.
                   Invoke(man, "TxtManName_KeyDown", man.TxtManName, New KeyEventArgs(Keys.Enter))
                   Assert.Equal("O`NEIL", Value("SELECT [Manufacturer] FROM tbManufacturer"))
                   man.LstBoxMan.SelectedIndex = 0
                   man.BtnDelMan.PerformClick()
                   ' Both tables are empty after the deletes.
                   Assert.Equal(0, CInt(Value("SELECT COUNT(*) FROM tbManufacturer") + Value("SELECT COUNT(*) FROM tbCategories")))
               End Sub)
    End Sub

    <Fact>
    Public Sub MailShotEmailGoesToEveryMailShotCustomerInBcc()
        Ui.Run(Sub()
                   ' Port 0 lets the system choose a free port. That port and the loopback address
                   ' become the house SMTP settings.
                   Dim listener As New TcpListener(IPAddress.Loopback, 0)
                   listener.Start()
                   Dim f = OpenContacts("[SMTP]=?, [SMTP Port]=?", "127.0.0.1", CType(listener.LocalEndpoint, IPEndPoint).Port)
                   AddContact(f, "CUSTOMER", "Acme Widgets", "a@acme.test")
                   AddContact(f, "CUSTOMER", "Bolt Ltd", "b@bolt.test")
                   ' This customer has no e-mail and so is not on the mail shot, leaving two
                   ' customers to mail.
                   AddContact(f, "CUSTOMER", "No Shot")
                   Dim received As New List(Of String)
                   ' The sink runs on its own thread so that it can answer while the Send click
                   ' runs on this one.
                   Dim server = Threading.Tasks.Task.Run(Sub() SmtpSink(listener, received))
                   Main.TSBEmailCustomers.PerformClick()
                   Dim mail = Forms.FrmEmail
                   mail.TxtFrom.Text = "me@shop.test"
                   mail.TxtSubject.Text = "Sale"
                   mail.RTBBody.Text = "Half price"
                   mail.BtnSend.PerformClick()
                   ' At most five seconds are spent waiting for the sink to finish, and Stop then
                   ' frees the port.
                   server.Wait(5000)
                   listener.Stop()
                   Assert.Contains("2 emails sent to customers", Messages)
                   ' Both addresses arrive as recipients over the one connection the sink accepts.
                   Assert.Contains("RCPT TO:<a@acme.test>", received)
                   Assert.Contains("RCPT TO:<b@bolt.test>", received)
                   Assert.Contains("Subject: Sale", received)
               End Sub)
    End Sub

    ''' <summary>A minimal SMTP listener: accepts one message and keeps the lines it was sent.</summary>
    Private Shared Sub SmtpSink(ByVal listener As TcpListener, ByVal received As List(Of String))
        ' Only one connection is accepted, and its streams are closed when it ends.
        Using client = listener.AcceptTcpClient(), stream = client.GetStream(),
              reader As New StreamReader(stream), writer As New StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
            ' The greeting is sent first, because a client waits for it before sending anything.
            writer.WriteLine("220 test")
            Dim inData = False
            Do
                Dim line = reader.ReadLine()
                ' Nothing means the client closed the connection.
                If line Is Nothing Then Exit Do
                ' The test thread also reads the list, so lines are added under a lock.
                SyncLock received
                    received.Add(line)
                End SyncLock
                If inData Then
                    ' While in DATA mode every line is kept until a lone ".", which ends the
                    ' message and gets the 250 reply.
                    If line = "." Then inData = False : writer.WriteLine("250 queued")
                ElseIf line.StartsWith("DATA") Then
                    inData = True : writer.WriteLine("354 go on")
                ElseIf line.StartsWith("QUIT") Then
                    writer.WriteLine("221 bye") : Exit Do
                Else
                    ' Every other command, such as HELO, MAIL FROM or RCPT TO, gets 250.
                    writer.WriteLine("250 ok")
                End If
            Loop
        End Using
    End Sub

    <Fact>
    Public Sub MailShotLetterPrintsOnePagePerCustomerAndNoBlankPage()
        Ui.Run(Sub()
                   Dim f = OpenContacts()
                   Main.TSBViaLetter.PerformClick()
                   Dim letter = Forms.FrmLetter
                   letter.TxtSubject.Text = "Sale"
                   letter.RTBMessage.Text = "Half price on everything."
                   ' The letters as the preview window shows them (after the print dialog when there are several printers).
                   Dim printed = Function() As PreviewPageInfo()
                                     Dim shown As PreviewPageInfo() = Nothing
                                     ' OK answers the print dialog. The preview handler prints the
                                     ' letters through Pages and closes the preview, and the pages
                                     ' are returned once the click returns.
                                     OnDialog("DialogForm", Sub(d) d.DialogResult = DialogResult.OK)
                                     OnDialog("PrintPreviewDialog", Sub(d)
                                                                        shown = Pages(letter.PrnLetter)
                                                                        d.Close()
                                                                    End Sub)
                                     letter.BtnPrint.PerformClick()
                                     Return shown
                                 End Function
                   ' The contacts are added after the function is defined but before it is called,
                   ' so it sees all three.
                   AddContact(f, "CUSTOMER", "Acme Widgets", "a@acme.test")
                   AddContact(f, "CUSTOMER", "Bolt Ltd", "b@bolt.test")
                   AddContact(f, "CUSTOMER", "No Shot")
                   ' One page for each of the two mail-shot customers, and no blank page after
                   ' them.
                   Assert.Equal(2, printed().Length)
                   ' With no customer on the mail shot nothing is printed (not a blank page).
                   Value("UPDATE tbContacts SET [Mail Shot]=0")
                   Dim previewed = False
                   OnDialog("PrintPreviewDialog", Sub(d)
                                                      previewed = True
                                                      d.Close()
                                                  End Sub)
                   letter.BtnPrint.PerformClick()
                   ' The preview never opened, and the user is told why.
                   Assert.False(previewed)
                   Assert.Contains("There are no customers to mail shot", Messages)
               End Sub)
    End Sub

    ''' <summary>A customer ACM001 and a supplier BOL001, seeded as saved contacts.</summary>
    Private Shared Sub Seed()
        ' Stored straight into the table without going through the screen; both contacts have a
        ' credit limit of 0.
        Dim ins = "INSERT INTO [tbContacts] ([Account Number], [Contact Type], [Company Name], [Contact Name], [Invoice Address], [Invoice PostCode], [Telephone], [Credit Limit]) VALUES (?,?,?,?,?,?,?,0)"
        Value(ins, "ACM001", "CUSTOMER", "Acme Widgets", "Ann Smith", "1 High Street", "LS1 1AA", "0113 1")
        Value(ins, "BOL001", "SUPPLIER", "Bolt Supplies", "Bob Jones", "2 Mill Lane", "YO1 2BB", "0190 2")
    End Sub

    ''' <summary>Chooses an account in the picker the last button opened, as a double-click on its row does.</summary>
    Private Shared Sub Pick(ByVal acc As String, Optional ByVal filter As Integer = -1)
        ' Pump lets the picker show first.
        Pump()
        ' The picker is the newest contacts form and must not be the main contacts screen.
        Dim picker = Application.OpenForms.OfType(Of FrmContacts)().Last()
        Assert.NotSame(Forms.FrmContacts, picker)
        ' A filter below 0 leaves the picker's own filter as it is.
        If filter >= 0 Then picker.CmbBoxContFilter.SelectedIndex = filter
        Show(picker, acc)
        Pump()
        ' Choosing a row hands the contact back and closes the picker.
        Assert.True(picker.IsDisposed)
    End Sub

    <Fact>
    Public Sub PickersHandTheChosenContactToQuoteInvoicePoRmaAndFault()
        Ui.Run(Sub()
                   StartFresh()
                   Seed()
                   Main.TSBQuote.PerformClick()
                   Dim q = Forms.FrmQuote
                   q.BtnNewQuo.PerformClick()
                   q.BtnCustomers.PerformClick()
                   Pick("ACM001")
                   Assert.Equal("ACM001", q.TxtCustAccno.Text)
                   Assert.Equal("Acme Widgets", q.TxtCustCompName.Text)
                   Main.TSBPO.PerformClick()
                   Dim po = Forms.FrmPO
                   po.BtnNewPO.PerformClick()
                   po.BtnSuppliers.PerformClick()
                   Pick("BOL001")
                   Assert.Equal("Bolt Supplies", po.TxtSuppCompName.Text)
                   po.TcPODetails.SelectedTab = po.TcpDelAdd
                   po.BtnCustomers.PerformClick()
                   ' The delivery picker opens on the customers.
                   Pick("ACM001")
                   Assert.Equal("1 High Street", po.TxtCustDelAddress.Text)
                   Main.TSBRMA.PerformClick()
                   Dim rma = Forms.FrmRMA
                   rma.BtnNewRMA.PerformClick()
                   rma.TcRMADetails.SelectedTab = rma.TcpCustDetails
                   rma.BtnCustContacts.PerformClick()
                   Pick("ACM001")
                   Assert.Equal("Acme Widgets", rma.TxtCustCompName.Text)
                   rma.TcRMADetails.SelectedTab = rma.TcpSuppDetails
                   rma.BtnSuppContacts.PerformClick()
                   Pick("BOL001")
                   Assert.Equal("BOL001", rma.TxtSuppAccno.Text)
                   Main.TSBFaultReporting.PerformClick()
                   Dim fault = Forms.FrmFaults
                   fault.BtnNewFault.PerformClick()
                   fault.BtnCustomer.PerformClick()
                   Pick("ACM001")
                   Assert.Equal("Acme Widgets", fault.TxtCustCompName.Text)
                   fault.BtnAllocTo.PerformClick()
                   Pick("BOL001")
                   Assert.Equal("Bolt Supplies", fault.TxtAllocTo.Text)
                   Main.TSBInvoice.PerformClick()
                   Dim inv = Forms.FrmInvoice
                   inv.BtnNewInv.PerformClick()
                   inv.BtnCustomers.PerformClick()
                   Pick("ACM001")
                   Assert.Equal("Acme Widgets", inv.TxtCustCompName.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub InvoicePickerChecksTheChosenCustomersCreditLimit()
        Ui.Run(Sub()
                   StartFresh()
                   Seed()
                   ' ACM001's limit is 20, and it owes an unpaid 30, which is over the limit.
                   Value("UPDATE tbContacts SET [Credit Limit]=20 WHERE [Account Number]='ACM001'")
                   Value("INSERT INTO tbInvoice ([Invoice Number], [Document Date], [Inc Sell], [Paid], [ContactId], [Account Number]) VALUES (1001,?,30,0,?,'ACM001')", Date.Today, Value("SELECT [Id] FROM tbContacts WHERE [Account Number]='ACM001'"))
                   Main.TSBInvoice.PerformClick()
                   Dim inv = Forms.FrmInvoice
                   inv.BtnNewInv.PerformClick()
                   inv.BtnCustomers.PerformClick()
                   Pick("ACM001")
                   Assert.Equal("Acme Widgets", inv.TxtCustCompName.Text)
                   Assert.Equal("CREDIT LIMIT REACHED", inv.LblInfo.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AccountInfoOpensTheContactOnItsAccount()
        Ui.Run(Sub()
                   StartFresh()
                   Seed()
                   Main.TSBQuote.PerformClick()
                   Dim q = Forms.FrmQuote
                   q.BtnNewQuo.PerformClick()
                   q.TxtCustAccno.Text = "ACM001"
                   ' Enter in the account box loads the customer, and Account info then opens that
                   ' customer.
                   Invoke(q, "TxtCustAccno_KeyUp", q.TxtCustAccno, New KeyEventArgs(Keys.Enter))
                   q.BtnAccInfo.PerformClick()
                   Dim shown = Application.OpenForms.OfType(Of FrmContacts)().Last()
                   Assert.Equal(0, shown.TcContacts.SelectedIndex)
                   Assert.Equal("Acme Widgets", shown.TxtCustCompName.Text)
                   Assert.Equal("ACM001", shown.TxtCustAccNo.Text)
                   ' The credit-limit button shows £, and the list filter shows all contacts.
                   Assert.Equal({"£", "Show All Contacts"}, {shown.BtnSetCredLim.Text, shown.CmbBoxContFilter.Text})
                   Main.TSBPO.PerformClick()
                   Dim po = Forms.FrmPO
                   po.BtnNewPO.PerformClick()
                   po.BtnSuppliers.PerformClick()
                   Pick("BOL001")
                   po.BtnAccInfo.PerformClick()
                   shown = Application.OpenForms.OfType(Of FrmContacts)().Last()
                   ' A supplier opens on tab 1.
                   Assert.Equal(1, shown.TcContacts.SelectedIndex)
                   Assert.Equal("Bolt Supplies", shown.TxtSuppCompName.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub NewQuoteInvoiceAndPOFromTheShownContact()
        Ui.Run(Sub()
                   Dim f = OpenContacts()
                   Seed()
                   Show(f, "ACM001")
                   f.BtnNewQuo.PerformClick()
                   Pump()
                   Dim quote = Application.OpenForms.OfType(Of FrmQuote)().Last()
                   Assert.Equal("Acme Widgets", quote.TxtCustCompName.Text)
                   Assert.True(quote.BtnSaveQuo.Enabled)
                   ' The contacts screen closes once it has handed the contact on, so it is opened
                   ' again from the toolbar before each later step.
                   Assert.True(f.IsDisposed)
                   Main.TSBContacts.PerformClick()
                   f = Forms.FrmContacts
                   Show(f, "ACM001")
                   f.BtnNewInv.PerformClick()
                   Pump()
                   Dim inv = Application.OpenForms.OfType(Of FrmInvoice)().Last()
                   Assert.Equal("Acme Widgets", inv.TxtCustCompName.Text)
                   Assert.True(inv.BtnSaveInv.Enabled)
                   Main.TSBContacts.PerformClick()
                   f = Forms.FrmContacts
                   Show(f, "BOL001")
                   f.BtnNewPO.PerformClick()
                   Pump()
                   Dim po = Application.OpenForms.OfType(Of FrmPO)().Last()
                   Assert.Equal("BOL001", po.TxtSuppAccno.Text)
                   Assert.Equal("Bolt Supplies", po.TxtSuppCompName.Text)
                   Assert.True(po.BtnSavePO.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub ContactsAreExportedAndImportedAsCsvAndTab()
        Ui.Run(Sub()
                   Dim f = OpenContacts()
                   Seed()
                   ' A comma in the company name and a two-line address exercise the CSV quoting
                   ' and the address columns.
                   Value("UPDATE tbContacts SET [Invoice Address]=?, [Company Name]='Acme, Widgets' WHERE [Account Number]='ACM001'", "1 High Street" & vbCrLf & "Leeds")
                   f.TcContacts.SelectedIndex = 3
                   ' Filter 1 lists only customers, so the file has a heading line and one
                   ' contact.
                   f.CmbBoxContFilter.SelectedIndex = 1
                   Dim csv = Path.Combine(Home, "out.csv"), tab = Path.Combine(Home, "out.txt")
                   OnFileDialog(csv)
                   f.BtnExportCont.PerformClick()
                   Dim lines = File.ReadAllLines(csv)
                   Assert.Equal(2, lines.Length)
                   ' The quoted name keeps its comma, and the two address lines go into two
                   ' address columns.
                   Assert.Equal("""Acme, Widgets"",Ann Smith,1 High Street,Leeds,,,,,LS1 1AA,0113 1,,,CUSTOMER,,,,,,", lines(1))
                   ' The TAB type chosen in the dialog.
                   f.CmbBoxContFilter.SelectedIndex = 2
                   ' In the export dialog, the drop-down list's second entry is the TAB type, the
                   ' editable box takes the path, and Save writes the file.
                   OnDialog("DialogForm", Sub(d)
                                              d.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDownList).SelectedIndex = 1
                                              d.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = tab
                                              d.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                                          End Sub)
                   f.BtnExportCont.PerformClick()
                   Assert.StartsWith("Bolt Supplies" & vbTab & "Bob Jones" & vbTab & "2 Mill Lane", File.ReadAllLines(tab)(1))
                   Value("DELETE FROM tbContacts")
                   ' Each file is chosen in turn and imported into the emptied table.
                   For Each file In {csv, tab}
                       OnFileDialog(file)
                       f.BtnImportCont.PerformClick()
                   Next
                   ' The CSV's address columns are joined back together with CRLF.
                   Assert.Equal("1 High Street" & vbCrLf & "Leeds", Value("SELECT [Invoice Address] FROM tbContacts WHERE [Account Number]='ACM001' AND [Contact Type]='CUSTOMER'"))
                   Assert.Equal("YO1 2BB", Value("SELECT [Invoice PostCode] FROM tbContacts WHERE [Account Number]='BOL001' AND [Contact Type]='SUPPLIER'"))
                   ' The list still filters on suppliers, so it shows only the imported supplier.
                   Assert.Equal("Bolt Supplies", ListNames(f))
                   Assert.Contains("1 contacts imported", Messages)
                   ' Export is refused to a user restricted from it (U).
                   Settings.Restrictions = "U"
                   f.BtnExportCont.PerformClick()
                   Assert.Contains("Sorry " & Settings.Username & ". Insufficient Privileges.", Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub PostcodeTabFillsTheCustomersAddressFromTheLookupServer()
        ' The lookup server runs as a process of its own and is killed in Finally, so it does not
        ' outlive a failed test.
        Using server = StartPostcodeServer()
            Try
                Ui.Run(Sub()
                           ' The house country is set to the United Kingdom entry before the
                           ' screen opens.
                           Dim f = OpenContacts("[Country]=?", "United Kingdom (£)")
                           f.BtnNewCust.PerformClick()
                           f.TCCustInfo.SelectedTab = f.TCPOnlinePostcodeSearch
                           ' Lower case works because the server normalises postcodes, and ZZ99
                           ' needs no data key.
                           f.TxtSearchPostcodeDB.Text = "zz99"
                           Invoke(f, "TxtSearchPostcodeDB_KeyUp", f.TxtSearchPostcodeDB, New KeyEventArgs(Keys.Enter))
                           ' The address file lists five addresses for ZZ99.
                           Assert.Equal(5, f.LstViewPostcodeResults.Items.Count)
                           f.LstViewPostcodeResults.Items(2).Selected = True
                           ' Double-clicking the third address fetches its full record, fills in
                           ' the customer's company and address, and returns to tab 0.
                           Invoke(f, "LstViewPostcodeResults_DoubleClick", f.LstViewPostcodeResults, EventArgs.Empty)
                           Assert.Equal(0, f.TCCustInfo.SelectedIndex)
                           Assert.Equal("Northwind Trading", f.TxtCustCompName.Text)
                           Assert.Equal("Unit 3, Test Park" & vbNewLine & "Test Street" & vbNewLine & "Testville" & vbNewLine & "Testshire", f.TxtCustAddress.Text)
                           ' With a house number the street's address is filled, here as the delivery address.
                           f.TCCustInfo.SelectedTab = f.TCPOnlinePostcodeSearch
                           ' With the delivery box ticked, the look-up fills the delivery address
                           ' and shows tab 1.
                           f.ChkBoxDelAdd.Checked = True
                           f.TxtSearchPostcodeDB.Text = "ZZ99"
                           ' With a house number given, the street record is fetched and the
                           ' number is put before the street.
                           f.TxtHouseNoName.Text = "7"
                           Invoke(f, "TxtSearchPostcodeDB_KeyUp", f.TxtSearchPostcodeDB, New KeyEventArgs(Keys.Enter))
                           Assert.Equal("7 Test Street" & vbNewLine & "Testville" & vbNewLine & "Testshire", f.TxtCustDelAddress.Text)
                           Assert.Equal(1, f.TCCustInfo.SelectedIndex)
                           f.TCCustInfo.SelectedIndex = 0
                           f.BtnSaveCust.PerformClick()
                           ' The account number NOR001 comes from the company name, and the
                           ' delivery postcode saved is the record's.
                           Assert.Equal("ZZ99", Value("SELECT [Delivery PostCode] FROM tbContacts WHERE [Account Number]='NOR001'"))
                       End Sub)
            Finally
                server.Kill()
            End Try
        End Using
    End Sub

End Class

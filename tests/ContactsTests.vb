Imports System.Linq
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports SeldeBex

''' <summary>
''' Contacts screen (issue 6): list filters, new/save/show/delete, pickers, account info, payments,
''' extra contacts, prints, import/export, list editors and the e-mail and letter mail shots.
''' </summary>
Public Class ContactsTests

    Private Shared Function Sql(ByVal text As String, ParamArray args As Object()) As Object
        ' The program's own OleDb (its stand-in shares System.Data's namespace, so it is reached by name).
        Dim asm = GetType(FrmMain).Assembly
        Dim con As Object = Activator.CreateInstance(asm.GetType("System.Data.OleDb.OleDbConnection"), "Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Dim cmd As Object = Activator.CreateInstance(asm.GetType("System.Data.OleDb.OleDbCommand"), text, con)
        For Each a In args
            cmd.Parameters.AddWithValue("?", a)
        Next
        con.Open()
        Try
            If Not text.StartsWith("SELECT") Then Return cmd.ExecuteNonQuery()
            Dim r = cmd.ExecuteReader()
            Return If(r.Read(), r(0), Nothing)
        Finally
            con.Close()
        End Try
    End Function

    Private Shared Clicker As Timer

    ''' <summary>
    ''' Mono's message box stays open when its DialogResult is set, so its button is pressed: the
    ''' one the harness chose (Yes/OK, or No/Cancel with MessageAnswer = No).
    ''' </summary>
    Private Shared Sub PressMessageBoxButtons()
        If Clicker IsNot Nothing Then Return
        Clicker = New Timer With {.Interval = 100}
        AddHandler Clicker.Tick, Sub()
                                     For Each box In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso x.GetType().Name = "MessageBoxForm").ToList()
                                         Messages.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
                                         Dim wanted = If(MessageAnswer = MsgBoxResult.No, {DialogResult.No, DialogResult.Cancel}, {DialogResult.Yes, DialogResult.OK})
                                         Dim buttons = box.Controls.OfType(Of Button)()
                                         Dim b = If(buttons.FirstOrDefault(Function(x) wanted.Contains(x.DialogResult)), buttons.FirstOrDefault())
                                         If b IsNot Nothing Then b.PerformClick()
                                     Next
                                 End Sub
        Clicker.Start()
    End Sub

    ''' <summary>
    ''' A fresh demo database, the administrator's session as the login leaves it, and the contacts
    ''' screen shown as the toolbar does. (The harness's start cannot be used yet: the first-run copy
    ''' reads Application.StartupPath, the test host's folder here, and the first-run login repeats
    ''' its database notice; so the login's results are set directly.)
    ''' </summary>
    Private Shared Function OpenContacts() As FrmContacts
        PressMessageBoxButtons()
        FreshHome()
        For Each name In {"SeldeBex Database.sid", "SI Settings.inf"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), Path.Combine(Home, name))
        Next
        Settings.Database = Path.Combine(Home, "SeldeBex Database.sid")
        Settings.Username = "System Administrator"
        Settings.Restrictions = "A"
        Settings.Country = "United Kingdom (£)"
        Settings.AltDTGColours = "True"
        Settings.SMTPAuth = "False"
        FrmContacts.FromForm = Nothing
        Forms.FrmContacts.Show()
        Forms.FrmContacts.Activate()
        Pump()
        Return Forms.FrmContacts
    End Function

    ''' <summary>New customer, supplier or other through its tab's New and Save buttons.</summary>
    Private Shared Sub AddContact(ByVal f As FrmContacts, ByVal type As String, ByVal name As String, Optional ByVal email As String = Nothing)
        f.TcContacts.SelectedIndex = If(type = "SUPPLIER", 1, If(type = "OTHER", 2, 0))
        Select Case type
            Case "SUPPLIER"
                f.BtnNewSupp.PerformClick() : f.TxtSuppCompName.Text = name : f.TxtSuppEmail.Text = email : f.BtnSaveSupp.PerformClick()
            Case "OTHER"
                f.BtnNewOther.PerformClick() : f.TxtOtherCompName.Text = name : f.BtnSaveOther.PerformClick()
            Case Else
                f.BtnNewCust.PerformClick() : f.TxtCustCompName.Text = name : f.TxtCustEmail.Text = email
                f.TxtCustAddress.Text = "1 High Street" & vbCrLf & "Leeds" : f.TxtCustPostCode.Text = "LS1 1AA"
                f.ChkBoxMailShotEmail.Checked = email IsNot Nothing
                f.BtnSaveCust.PerformClick()
        End Select
    End Sub

    ''' <summary>Double-clicks the list row of this account, as the user does.</summary>
    Private Shared Sub Show(ByVal f As FrmContacts, ByVal acc As String)
        f.TcContacts.SelectedIndex = 3
        f.TxtSearchAccNo.Text = acc
        f.DtgContactList.CurrentCell = f.DtgContactList(1, 0)
        Invoke(f, "DtgConList_CellDoubleClick", f.DtgContactList, New DataGridViewCellEventArgs(1, 0))
    End Sub

    Private Shared Function ListNames(ByVal f As FrmContacts) As String
        Return String.Join(",", f.DtgContactList.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Company Name").Value.ToString))
    End Function

    ''' <summary>Prints a document through a preview controller, as the preview window does.</summary>
    Private Shared Function Pages(ByVal doc As PrintDocument) As PreviewPageInfo()
        Dim preview As New PreviewPrintController
        doc.PrintController = preview
        doc.Print()
        Return preview.GetPreviewPageInfo()
    End Function

    <Fact>
    Public Sub NewCustomerSupplierOtherAreSavedUpdatedAndFilteredInTheList()
        Ui.Run(Sub()
                   Dim f = OpenContacts()
                   AddContact(f, "CUSTOMER", "Acme Widgets", "sales@acme.test")
                   Assert.Equal("ACM001", f.TxtCustAccNo.Text)
                   Assert.False(f.BtnSaveCust.Enabled)
                   AddContact(f, "CUSTOMER", "Acme Tools")
                   AddContact(f, "SUPPLIER", "Bolt Supplies")
                   AddContact(f, "OTHER", "Carrier Co")
                   Assert.Equal("ACM002", f.TxtCustAccNo.Text)
                   Assert.Equal("SUPPLIER", Sql("SELECT [Contact Type] FROM tbContacts WHERE [Account Number]='BOL001'"))
                   Assert.Equal(True, Sql("SELECT [Mail Shot] FROM tbContacts WHERE [Account Number]='ACM001'"))
                   Assert.Equal("LS1 1AA", Sql("SELECT [Invoice PostCode] FROM tbContacts WHERE [Account Number]='ACM001'"))
                   ' Typing in a shown contact enables Save, which updates it.
                   Show(f, "ACM001")
                   f.TxtCustName.Text = "Ann Smith"
                   Invoke(f, "ContactEdited", f.TxtCustName, New KeyEventArgs(Keys.A))
                   Assert.True(f.BtnSaveCust.Enabled)
                   f.BtnSaveCust.PerformClick()
                   Assert.Equal("Ann Smith", Sql("SELECT [Contact Name] FROM tbContacts WHERE [Account Number]='ACM001'"))
                   Assert.Equal(4, CInt(Sql("SELECT COUNT(*) FROM tbContacts")))
                   ' Filters, search boxes, A-Z and Clear.
                   f.TcContacts.SelectedIndex = 3
                   f.TxtSearchAccNo.Text = ""
                   Assert.Equal("Acme Tools,Acme Widgets,Bolt Supplies,Carrier Co", ListNames(f))
                   f.CmbBoxContFilter.SelectedIndex = 2
                   Assert.Equal("Bolt Supplies", ListNames(f))
                   f.CmbBoxContFilter.SelectedIndex = 1
                   f.TxtSearchCompName.Text = "widg"
                   Assert.Equal("Acme Widgets", ListNames(f))
                   f.BtnC.PerformClick()
                   Assert.Equal("", ListNames(f))
                   f.BtnClear.PerformClick()
                   f.BtnC.PerformClick()
                   Assert.Equal("Carrier Co", ListNames(f))
                   f.TxtSearchPostCode.Text = "ls1"
                   Assert.Equal("Acme Tools,Acme Widgets", ListNames(f))
                   f.TxtSearchConName.Text = "ann"
                   Assert.Equal("Acme Widgets", ListNames(f))
                   Sql("UPDATE tbContacts SET [On Stop]=-1 WHERE [Account Number]='ACM002'")
                   f.CmbBoxContFilter.SelectedIndex = 4
                   Assert.Equal("Acme Tools", ListNames(f))
               End Sub)
    End Sub

    <Fact>
    Public Sub ManualAccountNumberIsKeptAndADuplicateRefused()
        Ui.Run(Sub()
                   Dim f = OpenContacts()
                   For Each name In {"First", "Second"}
                       f.BtnNewCust.PerformClick()
                       f.ChkBoxManAccNo.Checked = True
                       Assert.True(f.TxtCustAccNo.Enabled)
                       f.TxtCustAccNo.Text = "PAI001"
                       f.TxtCustCompName.Text = name
                       f.BtnSaveCust.PerformClick()
                   Next
                   Assert.Contains("Account number PAI001 is already in use", Messages)
                   Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM tbContacts")))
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
                   Sql("UPDATE tbContacts SET [Account Number]='PAI001', [Contact Type]='CUSTOMER' WHERE [Account Number]='CAR001'")
                   Show(f, "BOL001")
                   Assert.Equal(1, f.TcContacts.SelectedIndex)
                   Assert.Equal("Bolt Supplies", f.TxtSuppCompName.Text)
                   Show(f, "PAI001")
                   Assert.Equal(0, f.TcContacts.SelectedIndex)
                   f.BtnDelCust.PerformClick()
                   Assert.Contains("Can not delete contact 'Carrier Co'", Messages)
                   ' An Other contact is deleted however the customer tab's account reads.
                   Sql("UPDATE tbContacts SET [Account Number]='CAR001', [Contact Type]='OTHER' WHERE [Account Number]='PAI001'")
                   Show(f, "CAR001")
                   Assert.Equal(2, f.TcContacts.SelectedIndex)
                   f.BtnDelOther.PerformClick()
                   Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM tbContacts WHERE [Account Number]='CAR001'")))
                   Assert.DoesNotContain("Delete failed", Messages)
                   Assert.Equal("", f.TxtOtherCompName.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomerPaymentMarksTheInvoicePaidAndTheStatementsPrint()
        Ui.Run(Sub()
                   Dim f = OpenContacts()
                   AddContact(f, "CUSTOMER", "Acme Widgets")
                   Dim id = Sql("SELECT [Id] FROM tbContacts")
                   For n = 1 To 60
                       Sql("INSERT INTO tbInvoice ([Invoice Number], [Document Date], [Inc Sell], [Paid], [ContactId], [Account Number]) VALUES (?,?,?,0,?,'ACM001')", 1000 + n, Date.Today.AddDays(-n), 10 * n, id)
                   Next
                   Show(f, "ACM001")
                   f.TCCustInfo.SelectedIndex = 2
                   Invoke(f, "TCCustInfo_Click", f.TCCustInfo, EventArgs.Empty)
                   f.DtgCustInvoices.ClearSelection()
                   f.DtgCustInvoices.CurrentCell = f.DtgCustInvoices("Inv No", 1)
                   Invoke(f, "DtgCustInvoices_MouseUp", f.DtgCustInvoices, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                   Assert.Equal(String.Format("{0:c}", 20), f.TxtCustAmountPaid.Text)
                   f.LstBoxCustPaymentMethods.SelectedItem = "Cash"
                   f.BtnEnterCustPayment.PerformClick()
                   Assert.Equal(True, Sql("SELECT [Paid] FROM tbInvoice WHERE [Invoice Number]=1002"))
                   Assert.Equal(20D, Sql("SELECT SUM([Amount]) FROM tbPayments"))
                   ' The statement runs to a second page.
                   OnDialog("DialogForm", Sub(d) d.DialogResult = DialogResult.Cancel)
                   f.BtnPrnInvLst.PerformClick()
                   Assert.Equal(2, Pages(f.PrnStatement).Length)
                   ' Unpaid tab: aged buckets and the amount due.
                   f.TCCustInfo.SelectedIndex = 3
                   Invoke(f, "TCCustInfo_Click", f.TCCustInfo, EventArgs.Empty)
                   Assert.Equal(String.Format("{0:c}", 18280), f.LblCustUnpainInvsTotal.Text)
                   OnDialog("DialogForm", Sub(d) d.DialogResult = DialogResult.Cancel)
                   f.BtnPrnCustUnpaid.PerformClick()
                   Assert.Equal(2, Pages(f.PrnUnpaidInv).Length)
                   Assert.Single(Pages(f.PrnContacts))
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
                   Assert.Equal("Buyer", Sql("SELECT [Position] FROM tbExtraContacts WHERE [ContactId]=(SELECT [Id] FROM tbContacts)"))
                   Assert.Equal("Bob Jones", f.DtgSuppExtraCon(1, 0).Value)
                   f.DtgSuppExtraCon.CurrentCell = f.DtgSuppExtraCon(1, 0)
                   f.BtnDelSuppExtCon.PerformClick()
                   Assert.Equal(0, f.DtgSuppExtraCon.RowCount)
                   Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM tbExtraContacts")))
               End Sub)
    End Sub

    <Fact>
    Public Sub SourceListDoubleClickFillsTheContactsSourceAndCategoriesAreKept()
        Ui.Run(Sub()
                   Dim f = OpenContacts()
                   f.TcContacts.SelectedIndex = 1
                   f.BtnAddSuppSource.PerformClick()
                   Dim src = Application.OpenForms.OfType(Of FrmAddConSource).Single()
                   src.TxtSourceName.Text = "trade show"
                   src.BtnAddSource.PerformClick()
                   src.LstBoxSource.SelectedIndex = 0
                   Invoke(src, "LstBoxSource_DoubleClick", src.LstBoxSource, EventArgs.Empty)
                   Assert.Equal("TRADE SHOW", f.CmbBoxSuppSource.Text)
                   Assert.True(f.BtnSaveSupp.Enabled)
                   Dim man As New FrmAddManufacturer
                   man.Show()
                   man.TxtManName.Text = "Makers"
                   man.BtnAddMan.PerformClick()
                   Assert.Equal("MAKERS", Sql("SELECT [Manufacturer] FROM tbManufacturer"))
                   man.LstBoxMan.SelectedIndex = 0
                   man.BtnDelMan.PerformClick()
                   Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM tbManufacturer")))
               End Sub)
    End Sub

    <Fact>
    Public Sub MailShotEmailGoesToEveryMailShotCustomerInBcc()
        Ui.Run(Sub()
                   Dim f = OpenContacts()
                   AddContact(f, "CUSTOMER", "Acme Widgets", "a@acme.test")
                   AddContact(f, "CUSTOMER", "Bolt Ltd", "b@bolt.test")
                   AddContact(f, "CUSTOMER", "No Shot")
                   Dim listener As New TcpListener(IPAddress.Loopback, 0)
                   listener.Start()
                   Settings.SMTP = "127.0.0.1"
                   Settings.SMTPPort = CType(listener.LocalEndpoint, IPEndPoint).Port
                   Dim received As New List(Of String)
                   Dim server = Threading.Tasks.Task.Run(Sub() SmtpSink(listener, received))
                   Dim mail = Forms.FrmEmail
                   mail.Show()
                   mail.TxtFrom.Text = "me@shop.test"
                   mail.TxtSubject.Text = "Sale"
                   mail.RTBBody.Text = "Half price"
                   mail.BtnSend.PerformClick()
                   server.Wait(5000)
                   listener.Stop()
                   Assert.Contains("2 emails sent to customers", Messages)
                   Assert.Contains("RCPT TO:<a@acme.test>", received)
                   Assert.Contains("RCPT TO:<b@bolt.test>", received)
                   Assert.Contains("Subject: Sale", received)
               End Sub)
    End Sub

    ''' <summary>A minimal SMTP listener: accepts one message and keeps the lines it was sent.</summary>
    Private Shared Sub SmtpSink(ByVal listener As TcpListener, ByVal received As List(Of String))
        Using client = listener.AcceptTcpClient(), stream = client.GetStream(),
              reader As New StreamReader(stream), writer As New StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
            writer.WriteLine("220 test")
            Dim inData = False
            Do
                Dim line = reader.ReadLine()
                If line Is Nothing Then Exit Do
                SyncLock received
                    received.Add(line)
                End SyncLock
                If inData Then
                    If line = "." Then inData = False : writer.WriteLine("250 queued")
                ElseIf line.StartsWith("DATA") Then
                    inData = True : writer.WriteLine("354 go on")
                ElseIf line.StartsWith("QUIT") Then
                    writer.WriteLine("221 bye") : Exit Do
                Else
                    writer.WriteLine("250 ok")
                End If
            Loop
        End Using
    End Sub

    <Fact>
    Public Sub MailShotLetterPrintsOnePagePerCustomerAndNoBlankPage()
        Ui.Run(Sub()
                   Dim f = OpenContacts()
                   AddContact(f, "CUSTOMER", "Acme Widgets", "a@acme.test")
                   AddContact(f, "CUSTOMER", "Bolt Ltd", "b@bolt.test")
                   AddContact(f, "CUSTOMER", "No Shot")
                   Dim letter = Forms.FrmLetter
                   letter.Show()
                   letter.TxtSubject.Text = "Sale"
                   letter.RTBMessage.Text = "Half price on everything."
                   Dim shown As PreviewPageInfo() = Nothing
                   OnDialog("DialogForm", Sub(d) d.DialogResult = DialogResult.OK)
                   OnDialog("PrintPreviewDialog", Sub(d)
                                                      shown = Pages(letter.PrnLetter)
                                                      d.Close()
                                                  End Sub)
                   SeldeBex.Settings.PrinterCount = 2
                   letter.BtnPrint.PerformClick()
                   Assert.Equal(2, shown.Length)
               End Sub)
    End Sub

End Class

''' <summary>
''' Shows the program's online help inside an embedded web browser, steered by a tree index of
''' topics. On load the browser opens the videos page. After that, each selection in the tree is
''' matched by the selected node's Name against a fixed set of topic names, and a match points the
''' browser at that topic's hosted HTML page. A label click hands a prefilled mailto request to the
''' operating system so the user can send a help query by email. The only state the handlers share
''' is the browser's current Url, which each navigation overwrites.
''' </summary>
Public Class FrmHelp

    Private Sub FrmHelp_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        ' Runs when the form first loads, so the browser shows a page before any topic is picked.
        ' It opens the same page as the WatchOnlineVideos branch below, so changing one address
        ' means changing the other to keep them in step.
        WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Videos.html")


    End Sub

    Private Sub LblEmail_Click(sender As System.Object, e As System.EventArgs) Handles LblEmail.Click
        ' Nothing is sent here: the mailto request goes to the system's registered mail handler,
        ' which opens a new message with the recipient and subject already filled in.
        Process.Start("mailto:enquiries@billingapp.example?subject=SeldeBex help query")
    End Sub

    ''' <summary>
    ''' Maps the selected topic node to its help page. The match uses the node's Name property, not
    ''' the Text shown in the tree, so relabelling a node does not affect this mapping, but renaming
    ''' it in the designer stops its page from loading. A node whose Name matches none of the
    ''' branches, such as a grouping node, leaves the browser on whatever page it last showed.
    ''' </summary>
    Private Sub TVIndex_AfterSelect(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TVIndex.AfterSelect

        ' Each test is a separate If rather than ElseIf, so every comparison is evaluated on every
        ' selection. Because the names tested are all different, at most one branch assigns the
        ' Url. Adding a topic means giving the new node a unique Name and adding a matching block
        ' here.
        If TVIndex.SelectedNode.Name = "WatchOnlineVideos" Then
            ' Assigning Url starts a fresh navigation in the browser. The path contains a space,
            ' which Uri accepts and escapes when the address is used.
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Videos.html")
        End If

        If TVIndex.SelectedNode.Name = "GettingStarted" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/GettingStarted.html")
        End If

        ' The settings topics from here through Logo live in the main system settings folder, one
        ' page per node.
        If TVIndex.SelectedNode.Name = "BusinessDetails" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/MainSystemSettings/BusinessDetails.html")
        End If

        If TVIndex.SelectedNode.Name = "BasicSettings" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/MainSystemSettings/BasicSettings.html")
        End If

        If TVIndex.SelectedNode.Name = "CountryTax" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/MainSystemSettings/CountryTax.html")
        End If

        If TVIndex.SelectedNode.Name = "UserFields" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/MainSystemSettings/UserFields.html")
        End If

        If TVIndex.SelectedNode.Name = "Logo" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/MainSystemSettings/Logo.html")
        End If

        ' The bookkeeping settings topics Information, Accounts, Payments and Categories share one
        ' folder.
        If TVIndex.SelectedNode.Name = "Information" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/BookkeepingSettings/Information.html")
        End If

        If TVIndex.SelectedNode.Name = "Accounts" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/BookkeepingSettings/Accounts.html")
        End If

        If TVIndex.SelectedNode.Name = "Payments" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/BookkeepingSettings/Payments.html")
        End If

        If TVIndex.SelectedNode.Name = "Categories" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/BookkeepingSettings/Categories.html")
        End If

        ' Several nodes end in List, Details or Buttons and map to same-named pages, so the folder
        ' is what keeps them apart. For example, QuoteList opens List.html in the Quote folder,
        ' while InvoiceList below opens List.html in the Invoice folder. Node names must therefore
        ' carry the section prefix even though page names do not.
        If TVIndex.SelectedNode.Name = "QuoteList" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Quote/List.html")
        End If

        If TVIndex.SelectedNode.Name = "QuoteDetails" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Quote/Details.html")
        End If

        If TVIndex.SelectedNode.Name = "QuoteButtons" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Quote/Buttons.html")
        End If

        If TVIndex.SelectedNode.Name = "QuoteTemplate" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Quote/Template.html")
        End If

        If TVIndex.SelectedNode.Name = "NewQuote" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Quote/NewQuote.html")
        End If

        ' The Invoice topics start here and run to NewInvoice. The DeliveryAddress and Payment
        ' pages are mirrored in the purchase order folder further down, where the PO prefix
        ' selects them.
        If TVIndex.SelectedNode.Name = "InvoiceList" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Invoice/List.html")
        End If

        If TVIndex.SelectedNode.Name = "InvoiceDetails" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Invoice/Details.html")
        End If

        If TVIndex.SelectedNode.Name = "InvoiceButtons" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Invoice/Buttons.html")
        End If

        If TVIndex.SelectedNode.Name = "InvoiceDeliveryAddress" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Invoice/DeliveryAddress.html")
        End If

        If TVIndex.SelectedNode.Name = "InvoicePayment" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Invoice/Payment.html")
        End If

        If TVIndex.SelectedNode.Name = "InvoiceText" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Invoice/InvoiceText.html")
        End If

        If TVIndex.SelectedNode.Name = "CouponText" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Invoice/CouponText.html")
        End If

        If TVIndex.SelectedNode.Name = "ReturnDate" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Invoice/ReturnDate.html")
        End If

        If TVIndex.SelectedNode.Name = "NewInvoice" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Invoice/NewInvoice.html")
        End If

        ' The purchase order branches reuse the Invoice page names under their own folder.
        If TVIndex.SelectedNode.Name = "POList" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/PO/List.html")
        End If

        If TVIndex.SelectedNode.Name = "PODetails" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/PO/Details.html")
        End If

        If TVIndex.SelectedNode.Name = "POButtons" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/PO/Buttons.html")
        End If

        If TVIndex.SelectedNode.Name = "PODeliveryAddress" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/PO/DeliveryAddress.html")
        End If

        If TVIndex.SelectedNode.Name = "POPayment" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/PO/Payment.html")
        End If

        If TVIndex.SelectedNode.Name = "NewPO" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/PO/NewPO.html")
        End If

        If TVIndex.SelectedNode.Name = "StockList" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Stock/List.html")
        End If

        ' Here the node Name and the page name differ: StockImport opens Imported.html. When
        ' adding or checking entries, do not assume the two match.
        If TVIndex.SelectedNode.Name = "StockImport" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Stock/Imported.html")
        End If

        If TVIndex.SelectedNode.Name = "StockDetails" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Stock/Details.html")
        End If

        If TVIndex.SelectedNode.Name = "StockStatistics" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Stock/Statistics.html")
        End If

        If TVIndex.SelectedNode.Name = "NewItem" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Stock/NewItem.html")
        End If

        If TVIndex.SelectedNode.Name = "ContactList" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Contact/List.html")
        End If

        ' ContactImport likewise opens Imported.html, but in the Contact folder.
        If TVIndex.SelectedNode.Name = "ContactImport" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Contact/Imported.html")
        End If

        If TVIndex.SelectedNode.Name = "ContactDetails" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Contact/Details.html")
        End If

        If TVIndex.SelectedNode.Name = "DeliveryExtra" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Contact/DeliveryExtra.html")
        End If

        If TVIndex.SelectedNode.Name = "ContactAccounts" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Contact/Accounts.html")
        End If

        ' ContactUnpaidInvoices opens the shorter Unpaid.html.
        If TVIndex.SelectedNode.Name = "ContactUnpaidInvoices" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Contact/Unpaid.html")
        End If

        If TVIndex.SelectedNode.Name = "MailShotEmail" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/MailShot/Email.html")
        End If

        If TVIndex.SelectedNode.Name = "MailShotLetter" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/MailShot/Letter.html")
        End If

        If TVIndex.SelectedNode.Name = "SPDetails" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/SalesPurchases/Details.html")
        End If

        ' SPInvoicesPOs opens InvPO.html. The SP prefix groups the sales and purchases topics
        ' through SPMonthlySales.
        If TVIndex.SelectedNode.Name = "SPInvoicesPOs" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/SalesPurchases/InvPO.html")
        End If

        If TVIndex.SelectedNode.Name = "SPSummary" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/SalesPurchases/Summary.html")
        End If

        If TVIndex.SelectedNode.Name = "SPChart" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/SalesPurchases/Chart.html")
        End If

        ' SPUnpaidInvoices opens UnpaidInv.html. This is a different page from the contact
        ' section's Unpaid.html, so the two unpaid-invoice nodes show separate help.
        If TVIndex.SelectedNode.Name = "SPUnpaidInvoices" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/SalesPurchases/UnpaidInv.html")
        End If

        If TVIndex.SelectedNode.Name = "SPMonthlySales" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/SalesPurchases/MonthlySales.html")
        End If

        ' The bookkeeping report topics use a BK prefix to keep them apart from the bookkeeping
        ' settings nodes above, whose pages live in a different folder.
        If TVIndex.SelectedNode.Name = "BKPaymentReports" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Bookkeeping/PaymentReports.html")
        End If

        If TVIndex.SelectedNode.Name = "BKStatements" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Bookkeeping/Statements.html")
        End If

        If TVIndex.SelectedNode.Name = "BKVATReturn" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Bookkeeping/VATReturn.html")
        End If

        If TVIndex.SelectedNode.Name = "BKSalesIncome" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Bookkeeping/SalesIncome.html")
        End If

        If TVIndex.SelectedNode.Name = "BKExtraIncome" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Bookkeeping/ExtraIncome.html")
        End If

        If TVIndex.SelectedNode.Name = "BKPurchasedExpenses" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Bookkeeping/PurchasedExpenses.html")
        End If

        ' This is the last mapping. After it the handler simply returns, so selecting a node that
        ' matched nothing above neither clears nor resets the browser.
        If TVIndex.SelectedNode.Name = "BKExtraExpenses" Then
            WebBrowser.Url = New Uri("http://www.billingapp.example/Online-Help/Online help/Bookkeeping/ExtraExpenses.html")
        End If

    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmHelp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Getting Started")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Watch Online Videos")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Business Details")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Basic Settings")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Country and Tax")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("User Fields")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Logo")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Main Systems Settings", New System.Windows.Forms.TreeNode() {TreeNode3, TreeNode4, TreeNode5, TreeNode6, TreeNode7})
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Information")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Accounts")
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Payments")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Categories")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bookkeping Settings", New System.Windows.Forms.TreeNode() {TreeNode9, TreeNode10, TreeNode11, TreeNode12})
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("List")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Details")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Buttons")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Template")
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Creating A New Quote")
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Quote", New System.Windows.Forms.TreeNode() {TreeNode14, TreeNode15, TreeNode16, TreeNode17, TreeNode18})
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("List")
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Details")
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Buttons")
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delivery Address")
        Dim TreeNode24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Payment")
        Dim TreeNode25 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Invoice Text")
        Dim TreeNode26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Coupon Text")
        Dim TreeNode27 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Return Date")
        Dim TreeNode28 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Create A New Invoice")
        Dim TreeNode29 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Invoice", New System.Windows.Forms.TreeNode() {TreeNode20, TreeNode21, TreeNode22, TreeNode23, TreeNode24, TreeNode25, TreeNode26, TreeNode27, TreeNode28})
        Dim TreeNode30 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("List")
        Dim TreeNode31 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Details")
        Dim TreeNode32 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Buttons")
        Dim TreeNode33 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delivery Address")
        Dim TreeNode34 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Payment")
        Dim TreeNode35 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Creating A New P O")
        Dim TreeNode36 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Purchase Order", New System.Windows.Forms.TreeNode() {TreeNode30, TreeNode31, TreeNode32, TreeNode33, TreeNode34, TreeNode35})
        Dim TreeNode37 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("List")
        Dim TreeNode38 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Import Items")
        Dim TreeNode39 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Details")
        Dim TreeNode40 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Statistics")
        Dim TreeNode41 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Enter New Item")
        Dim TreeNode42 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock/Inventory", New System.Windows.Forms.TreeNode() {TreeNode37, TreeNode38, TreeNode39, TreeNode40, TreeNode41})
        Dim TreeNode43 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("List")
        Dim TreeNode44 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Import Contacts")
        Dim TreeNode45 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Details")
        Dim TreeNode46 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delivery and Extra")
        Dim TreeNode47 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Accounts")
        Dim TreeNode48 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Unpaid Invoices")
        Dim TreeNode49 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Contact", New System.Windows.Forms.TreeNode() {TreeNode43, TreeNode44, TreeNode45, TreeNode46, TreeNode47, TreeNode48})
        Dim TreeNode50 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Email")
        Dim TreeNode51 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Letter")
        Dim TreeNode52 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Mail Shot", New System.Windows.Forms.TreeNode() {TreeNode50, TreeNode51})
        Dim TreeNode53 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Details")
        Dim TreeNode54 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Invoices and POs")
        Dim TreeNode55 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Summary")
        Dim TreeNode56 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Chart")
        Dim TreeNode57 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Unpaid Invoices")
        Dim TreeNode58 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Monthly Sales")
        Dim TreeNode59 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sales and Purchases", New System.Windows.Forms.TreeNode() {TreeNode53, TreeNode54, TreeNode55, TreeNode56, TreeNode57, TreeNode58})
        Dim TreeNode60 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Payment Reports")
        Dim TreeNode61 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Account Statements")
        Dim TreeNode62 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("VAT Return")
        Dim TreeNode63 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sales Income")
        Dim TreeNode64 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Extra Income")
        Dim TreeNode65 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Purchased Expenses")
        Dim TreeNode66 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Extra Expenses")
        Dim TreeNode67 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bookkeeping", New System.Windows.Forms.TreeNode() {TreeNode60, TreeNode61, TreeNode62, TreeNode63, TreeNode64, TreeNode65, TreeNode66})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmHelp))
        Me.WebBrowser = New System.Windows.Forms.WebBrowser()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblEmail = New System.Windows.Forms.Label()
        Me.TVIndex = New System.Windows.Forms.TreeView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'WebBrowser
        '
        Me.WebBrowser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowser.Location = New System.Drawing.Point(187, 79)
        Me.WebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser.Name = "WebBrowser"
        Me.WebBrowser.Size = New System.Drawing.Size(783, 473)
        Me.WebBrowser.TabIndex = 0
        Me.WebBrowser.Url = New System.Uri("", System.UriKind.Relative)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(376, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(391, 25)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "SeldeBex V2 - Online help manual"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(430, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(289, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Please email us with any questions that you need answering"
        '
        'LblEmail
        '
        Me.LblEmail.AutoSize = True
        Me.LblEmail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEmail.ForeColor = System.Drawing.Color.Blue
        Me.LblEmail.Location = New System.Drawing.Point(512, 56)
        Me.LblEmail.Name = "LblEmail"
        Me.LblEmail.Size = New System.Drawing.Size(129, 13)
        Me.LblEmail.TabIndex = 3
        Me.LblEmail.Text = "Click here to email us"
        '
        'TVIndex
        '
        Me.TVIndex.Location = New System.Drawing.Point(3, 79)
        Me.TVIndex.Name = "TVIndex"
        TreeNode1.Name = "GettingStarted"
        TreeNode1.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TreeNode1.Text = "Getting Started"
        TreeNode2.Name = "WatchOnlineVideos"
        TreeNode2.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TreeNode2.Text = "Watch Online Videos"
        TreeNode3.Name = "BusinessDetails"
        TreeNode3.Text = "Business Details"
        TreeNode4.Name = "BasicSettings"
        TreeNode4.Text = "Basic Settings"
        TreeNode5.Name = "CountryTax"
        TreeNode5.Text = "Country and Tax"
        TreeNode6.Name = "UserFields"
        TreeNode6.Text = "User Fields"
        TreeNode7.Name = "Logo"
        TreeNode7.Text = "Logo"
        TreeNode8.Name = "MainSystemSettings"
        TreeNode8.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TreeNode8.Text = "Main Systems Settings"
        TreeNode9.Name = "Information"
        TreeNode9.Text = "Information"
        TreeNode10.Name = "Accounts"
        TreeNode10.Text = "Accounts"
        TreeNode11.Name = "Payments"
        TreeNode11.Text = "Payments"
        TreeNode12.Name = "Categories"
        TreeNode12.Text = "Categories"
        TreeNode13.Name = "BookkepingSettings"
        TreeNode13.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TreeNode13.Text = "Bookkeping Settings"
        TreeNode14.Name = "QuoteList"
        TreeNode14.Text = "List"
        TreeNode15.Name = "QuoteDetails"
        TreeNode15.Text = "Details"
        TreeNode16.Name = "QuoteButtons"
        TreeNode16.Text = "Buttons"
        TreeNode17.Name = "QuoteTemplate"
        TreeNode17.Text = "Template"
        TreeNode18.Name = "NewQuote"
        TreeNode18.Text = "Creating A New Quote"
        TreeNode19.Name = "Quote"
        TreeNode19.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TreeNode19.Text = "Quote"
        TreeNode20.Name = "InvoiceList"
        TreeNode20.Text = "List"
        TreeNode21.Name = "InvoiceDetails"
        TreeNode21.Text = "Details"
        TreeNode22.Name = "InvoiceButtons"
        TreeNode22.Text = "Buttons"
        TreeNode23.Name = "InvoiceDeliveryAddress"
        TreeNode23.Text = "Delivery Address"
        TreeNode24.Name = "InvoicePayment"
        TreeNode24.Text = "Payment"
        TreeNode25.Name = "InvoiceText"
        TreeNode25.Text = "Invoice Text"
        TreeNode26.Name = "CouponText"
        TreeNode26.Text = "Coupon Text"
        TreeNode27.Name = "ReturnDate"
        TreeNode27.Text = "Return Date"
        TreeNode28.Name = "NewInvoice"
        TreeNode28.Text = "Create A New Invoice"
        TreeNode29.Name = "Invoice"
        TreeNode29.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TreeNode29.Text = "Invoice"
        TreeNode30.Name = "POList"
        TreeNode30.Text = "List"
        TreeNode31.Name = "PODetails"
        TreeNode31.Text = "Details"
        TreeNode32.Name = "POButtons"
        TreeNode32.Text = "Buttons"
        TreeNode33.Name = "PODeliveryAddress"
        TreeNode33.Text = "Delivery Address"
        TreeNode34.Name = "POPayment"
        TreeNode34.Text = "Payment"
        TreeNode35.Name = "NewPO"
        TreeNode35.Text = "Creating A New P O"
        TreeNode36.Name = "Purchase Order"
        TreeNode36.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TreeNode36.Text = "Purchase Order"
        TreeNode37.Name = "StockList"
        TreeNode37.Text = "List"
        TreeNode38.Name = "StockImport"
        TreeNode38.Text = "Import Items"
        TreeNode39.Name = "StockDetails"
        TreeNode39.Text = "Details"
        TreeNode40.Name = "StockStatistics"
        TreeNode40.Text = "Statistics"
        TreeNode41.Name = "NewItem"
        TreeNode41.Text = "Enter New Item"
        TreeNode42.Name = "Stock"
        TreeNode42.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TreeNode42.Text = "Stock/Inventory"
        TreeNode43.Name = "ContactList"
        TreeNode43.Text = "List"
        TreeNode44.Name = "ContactImport"
        TreeNode44.Text = "Import Contacts"
        TreeNode45.Name = "ContactDetails"
        TreeNode45.Text = "Details"
        TreeNode46.Name = "DeliveryExtra"
        TreeNode46.Text = "Delivery and Extra"
        TreeNode47.Name = "ContactAccounts"
        TreeNode47.Text = "Accounts"
        TreeNode48.Name = "ContactUnpaidInvoices"
        TreeNode48.Text = "Unpaid Invoices"
        TreeNode49.Name = "Contact"
        TreeNode49.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TreeNode49.Text = "Contact"
        TreeNode50.Name = "MailShotEmail"
        TreeNode50.Text = "Email"
        TreeNode51.Name = "MailShotLetter"
        TreeNode51.Text = "Letter"
        TreeNode52.Name = "MailShot"
        TreeNode52.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TreeNode52.Text = "Mail Shot"
        TreeNode53.Name = "SPDetails"
        TreeNode53.Text = "Details"
        TreeNode54.Name = "SPInvoicesPOs"
        TreeNode54.Text = "Invoices and POs"
        TreeNode55.Name = "SPSummary"
        TreeNode55.Text = "Summary"
        TreeNode56.Name = "SPChart"
        TreeNode56.Text = "Chart"
        TreeNode57.Name = "SPUnpaidInvoices"
        TreeNode57.Text = "Unpaid Invoices"
        TreeNode58.Name = "SPMonthlySales"
        TreeNode58.Text = "Monthly Sales"
        TreeNode59.Name = "SalesPurchases"
        TreeNode59.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TreeNode59.Text = "Sales and Purchases"
        TreeNode60.Name = "BKPaymentReports"
        TreeNode60.Text = "Payment Reports"
        TreeNode61.Name = "BKStatements"
        TreeNode61.Text = "Account Statements"
        TreeNode62.Name = "BKVATReturn"
        TreeNode62.Text = "VAT Return"
        TreeNode63.Name = "BKSalesIncome"
        TreeNode63.Text = "Sales Income"
        TreeNode64.Name = "BKExtraIncome"
        TreeNode64.Text = "Extra Income"
        TreeNode65.Name = "BKPurchasedExpenses"
        TreeNode65.Text = "Purchased Expenses"
        TreeNode66.Name = "BKExtraExpenses"
        TreeNode66.Text = "Extra Expenses"
        TreeNode67.Name = "Bookkeeping"
        TreeNode67.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TreeNode67.Text = "Bookkeeping"
        Me.TVIndex.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode8, TreeNode13, TreeNode19, TreeNode29, TreeNode36, TreeNode42, TreeNode49, TreeNode52, TreeNode59, TreeNode67})
        Me.TVIndex.Size = New System.Drawing.Size(180, 474)
        Me.TVIndex.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(22, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Click to view a document"
        '
        'FrmHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(974, 556)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TVIndex)
        Me.Controls.Add(Me.LblEmail)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.WebBrowser)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Online Help"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WebBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblEmail As System.Windows.Forms.Label
    Friend WithEvents TVIndex As System.Windows.Forms.TreeView
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class

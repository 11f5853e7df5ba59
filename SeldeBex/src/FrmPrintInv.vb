Imports System.Drawing.Printing
Imports PDFCreatorPilot2
Imports System.IO
Imports System.Security.Permissions


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPrintInv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds a FrmInvoice reference for this dialog and is Nothing until something assigns it.
    ''' </summary>
    Public InvoiceForm As FrmInvoice
    '******** These are used to get the information for the form****
    Public Shared Total As Object, InvDate As Date
    ''' <summary>
    ''' Shared fields keep their values from one opening of the dialog to the next and are visible
    ''' to every instance, so each must be set again for a new invoice. Declared without As, they
    ''' are typed Object.
    ''' </summary>
    Public Shared CustPONo
    Public Shared OutStanBalance
    Public Shared CustAddressLines
    Public Shared CustPostCode
    Public Shared CustDelCompName
    Public Shared CustDelName
    Public Shared CustDelAddress
    Public Shared CustDelAddressLines
    Public Shared CustDelPostCode
    Public Shared CustCountry
    ''' <summary>
    ''' QtyTotal has no initialiser and starts at 0.
    ''' </summary>
    Dim CustTax1 As String = Nothing, CustTax2 As String = Nothing, CustTax3 As String = Nothing, TempTotal As String = Nothing, QtyTotal As Integer
    ''' <summary>
    ''' Assigning Nothing to an Integer gives 0.
    ''' </summary>
    Dim X As Integer = Nothing, Y As Integer = Nothing
    ''' <summary>
    ''' This is an instance field, so its starting value of 373 is set only when a new form is
    ''' constructed. It is not restored between print jobs run from the same form.
    ''' </summary>
    Dim RowLocation As Integer = 373
    ''' <summary>
    ''' Declared without As, so this holds a boxed Boolean in an Object, not a Boolean.
    ''' </summary>
    Dim ReloadPage = False
    ''' <summary>
    ''' Fields get no type inference, so with no As clause both hold a boxed Integer 0 in an Object.
    ''' Arithmetic on them is therefore late-bound.
    ''' </summary>
    Dim MaxRows = 0, Row = 0
    ''' <summary>
    ''' Starts as Nothing. It must be assigned before any member is called on it, or a
    ''' NullReferenceException follows.
    ''' </summary>
    Dim PDF As IpiPDFDocument2

    '************* These are used get the Details for the firm *********

    ''' <summary>
    ''' InitializeComponent must run before any control or PrintDocument field is used, because
    ''' until then they are all Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' InitializeComponent never assigns components, so the Nothing check keeps this from
        ' throwing. When disposing is False, as on a finalizer call, only the base class is
        ' disposed.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposing the container disposes every component that was added to it.
            components.Dispose()
        End If
        ' This runs whether or not disposing is True, so the Form always releases its handle and
        ' child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPrintInv))
        Me.RadButStdInv = New System.Windows.Forms.RadioButton
        Me.RadButProInv = New System.Windows.Forms.RadioButton
        Me.BtnPrint = New System.Windows.Forms.Button
        Me.PrnStdInv = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PrnProInv = New System.Drawing.Printing.PrintDocument
        Me.PrnPickList = New System.Drawing.Printing.PrintDocument
        Me.Label1 = New System.Windows.Forms.Label
        Me.RadButPlusInv = New System.Windows.Forms.RadioButton
        Me.PrnProPlusInv = New System.Drawing.Printing.PrintDocument
        Me.RadButCoupon = New System.Windows.Forms.RadioButton
        Me.PrnStdInvCoupon = New System.Drawing.Printing.PrintDocument
        Me.PrnDelNote = New System.Drawing.Printing.PrintDocument
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadButTAX = New System.Windows.Forms.RadioButton
        Me.RadButBalances = New System.Windows.Forms.RadioButton
        Me.RadButAddress = New System.Windows.Forms.RadioButton
        Me.RadButPDF = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.CmbBoxDocText = New System.Windows.Forms.ComboBox
        Me.RadButPickItems = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadButDelNote = New System.Windows.Forms.RadioButton
        Me.ChkBoxDelAddress = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.RadButRemitt = New System.Windows.Forms.RadioButton
        Me.PrnInvRemitt = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.PrnStdInvAddress = New System.Drawing.Printing.PrintDocument
        Me.PrnStdInvBalance = New System.Drawing.Printing.PrintDocument
        Me.PrnStdInvTAX = New System.Drawing.Printing.PrintDocument
        Me.ChkBoxNoPreview = New System.Windows.Forms.CheckBox
        Me.ChkBoxUseDelAddress = New System.Windows.Forms.CheckBox
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'RadButStdInv
        '
        Me.RadButStdInv.AutoSize = True
        Me.RadButStdInv.Checked = True
        Me.RadButStdInv.Location = New System.Drawing.Point(17, 44)
        Me.RadButStdInv.Name = "RadButStdInv"
        Me.RadButStdInv.Size = New System.Drawing.Size(106, 17)
        Me.RadButStdInv.TabIndex = 0
        Me.RadButStdInv.TabStop = True
        Me.RadButStdInv.Text = "Standard Invoice"
        Me.RadButStdInv.UseVisualStyleBackColor = True
        '
        'RadButProInv
        '
        Me.RadButProInv.AutoSize = True
        Me.RadButProInv.Location = New System.Drawing.Point(17, 200)
        Me.RadButProInv.Name = "RadButProInv"
        Me.RadButProInv.Size = New System.Drawing.Size(120, 17)
        Me.RadButProInv.TabIndex = 6
        Me.RadButProInv.TabStop = True
        Me.RadButProInv.Text = "Professional Invoice"
        Me.RadButProInv.UseVisualStyleBackColor = True
        '
        'BtnPrint
        '
        Me.BtnPrint.Image = CType(resources.GetObject("BtnPrint.Image"), System.Drawing.Image)
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrint.Location = New System.Drawing.Point(184, 377)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(75, 23)
        Me.BtnPrint.TabIndex = 11
        Me.BtnPrint.Text = "     Print"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'PrnStdInv
        '
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrnProInv
        '
        '
        'PrnPickList
        '
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(233, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Select one of the following print options"
        '
        'RadButPlusInv
        '
        Me.RadButPlusInv.AutoSize = True
        Me.RadButPlusInv.Location = New System.Drawing.Point(17, 222)
        Me.RadButPlusInv.Name = "RadButPlusInv"
        Me.RadButPlusInv.Size = New System.Drawing.Size(143, 17)
        Me.RadButPlusInv.TabIndex = 7
        Me.RadButPlusInv.TabStop = True
        Me.RadButPlusInv.Text = "Professional Plus Invoice"
        Me.RadButPlusInv.UseVisualStyleBackColor = True
        '
        'PrnProPlusInv
        '
        '
        'RadButCoupon
        '
        Me.RadButCoupon.AutoSize = True
        Me.RadButCoupon.Location = New System.Drawing.Point(17, 89)
        Me.RadButCoupon.Name = "RadButCoupon"
        Me.RadButCoupon.Size = New System.Drawing.Size(167, 17)
        Me.RadButCoupon.TabIndex = 2
        Me.RadButCoupon.TabStop = True
        Me.RadButCoupon.Text = "Standard Invoice with coupon"
        Me.RadButCoupon.UseVisualStyleBackColor = True
        '
        'PrnStdInvCoupon
        '
        '
        'PrnDelNote
        '
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ChkBoxUseDelAddress)
        Me.GroupBox2.Controls.Add(Me.RadButTAX)
        Me.GroupBox2.Controls.Add(Me.RadButBalances)
        Me.GroupBox2.Controls.Add(Me.RadButAddress)
        Me.GroupBox2.Controls.Add(Me.RadButPDF)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.CmbBoxDocText)
        Me.GroupBox2.Controls.Add(Me.RadButPickItems)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.RadButDelNote)
        Me.GroupBox2.Controls.Add(Me.ChkBoxDelAddress)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.RadButRemitt)
        Me.GroupBox2.Controls.Add(Me.RadButStdInv)
        Me.GroupBox2.Controls.Add(Me.RadButPlusInv)
        Me.GroupBox2.Controls.Add(Me.RadButCoupon)
        Me.GroupBox2.Controls.Add(Me.RadButProInv)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 26)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(252, 345)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Print"
        '
        'RadButTAX
        '
        Me.RadButTAX.AutoSize = True
        Me.RadButTAX.Location = New System.Drawing.Point(17, 134)
        Me.RadButTAX.Name = "RadButTAX"
        Me.RadButTAX.Size = New System.Drawing.Size(189, 17)
        Me.RadButTAX.TabIndex = 17
        Me.RadButTAX.TabStop = True
        Me.RadButTAX.Text = "Standard Invoice with TAX column"
        Me.RadButTAX.UseVisualStyleBackColor = True
        '
        'RadButBalances
        '
        Me.RadButBalances.AutoSize = True
        Me.RadButBalances.Location = New System.Drawing.Point(17, 178)
        Me.RadButBalances.Name = "RadButBalances"
        Me.RadButBalances.Size = New System.Drawing.Size(216, 17)
        Me.RadButBalances.TabIndex = 5
        Me.RadButBalances.TabStop = True
        Me.RadButBalances.Text = "Standard Invoice with account balances"
        Me.RadButBalances.UseVisualStyleBackColor = True
        '
        'RadButAddress
        '
        Me.RadButAddress.AutoSize = True
        Me.RadButAddress.Location = New System.Drawing.Point(17, 112)
        Me.RadButAddress.Name = "RadButAddress"
        Me.RadButAddress.Size = New System.Drawing.Size(179, 17)
        Me.RadButAddress.TabIndex = 3
        Me.RadButAddress.TabStop = True
        Me.RadButAddress.Text = "Standard Invoice with addresses"
        Me.RadButAddress.UseVisualStyleBackColor = True
        '
        'RadButPDF
        '
        Me.RadButPDF.AutoSize = True
        Me.RadButPDF.Location = New System.Drawing.Point(17, 66)
        Me.RadButPDF.Name = "RadButPDF"
        Me.RadButPDF.Size = New System.Drawing.Size(169, 17)
        Me.RadButPDF.TabIndex = 1
        Me.RadButPDF.TabStop = True
        Me.RadButPDF.Text = "Standard Invoice as a PDF file"
        Me.RadButPDF.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Document text header"
        '
        'CmbBoxDocText
        '
        Me.CmbBoxDocText.FormattingEnabled = True
        Me.CmbBoxDocText.Items.AddRange(New Object() {"Invoice", "Cash Sale", "Credit Note", "Pro Forma", "Reminder", "Sales Order"})
        Me.CmbBoxDocText.Location = New System.Drawing.Point(131, 18)
        Me.CmbBoxDocText.Name = "CmbBoxDocText"
        Me.CmbBoxDocText.Size = New System.Drawing.Size(89, 21)
        Me.CmbBoxDocText.TabIndex = 12
        Me.CmbBoxDocText.Text = "Invoice"
        '
        'RadButPickItems
        '
        Me.RadButPickItems.AutoSize = True
        Me.RadButPickItems.Location = New System.Drawing.Point(17, 318)
        Me.RadButPickItems.Name = "RadButPickItems"
        Me.RadButPickItems.Size = New System.Drawing.Size(79, 17)
        Me.RadButPickItems.TabIndex = 10
        Me.RadButPickItems.TabStop = True
        Me.RadButPickItems.Text = "Picking List"
        Me.RadButPickItems.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(6, 313)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 2)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        '
        'RadButDelNote
        '
        Me.RadButDelNote.AutoSize = True
        Me.RadButDelNote.Location = New System.Drawing.Point(17, 271)
        Me.RadButDelNote.Name = "RadButDelNote"
        Me.RadButDelNote.Size = New System.Drawing.Size(89, 17)
        Me.RadButDelNote.TabIndex = 8
        Me.RadButDelNote.TabStop = True
        Me.RadButDelNote.Text = "Delivery Note"
        Me.RadButDelNote.UseVisualStyleBackColor = True
        '
        'ChkBoxDelAddress
        '
        Me.ChkBoxDelAddress.AutoSize = True
        Me.ChkBoxDelAddress.Location = New System.Drawing.Point(35, 292)
        Me.ChkBoxDelAddress.Name = "ChkBoxDelAddress"
        Me.ChkBoxDelAddress.Size = New System.Drawing.Size(209, 17)
        Me.ChkBoxDelAddress.TabIndex = 9
        Me.ChkBoxDelAddress.Text = "Use 'Delivery Address' on delivery note"
        Me.ChkBoxDelAddress.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(6, 268)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(240, 2)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.TabStop = False
        '
        'RadButRemitt
        '
        Me.RadButRemitt.AutoSize = True
        Me.RadButRemitt.Location = New System.Drawing.Point(17, 156)
        Me.RadButRemitt.Name = "RadButRemitt"
        Me.RadButRemitt.Size = New System.Drawing.Size(215, 17)
        Me.RadButRemitt.TabIndex = 4
        Me.RadButRemitt.TabStop = True
        Me.RadButRemitt.Text = "Standard Invoice with remittance advice"
        Me.RadButRemitt.UseVisualStyleBackColor = True
        '
        'PrnInvRemitt
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrnStdInvAddress
        '
        '
        'PrnStdInvBalance
        '
        '
        'PrnStdInvTAX
        '
        '
        'ChkBoxNoPreview
        '
        Me.ChkBoxNoPreview.AutoSize = True
        Me.ChkBoxNoPreview.Location = New System.Drawing.Point(24, 381)
        Me.ChkBoxNoPreview.Name = "ChkBoxNoPreview"
        Me.ChkBoxNoPreview.Size = New System.Drawing.Size(154, 17)
        Me.ChkBoxNoPreview.TabIndex = 12
        Me.ChkBoxNoPreview.Text = "No print preview necessary"
        Me.ChkBoxNoPreview.UseVisualStyleBackColor = True
        '
        'ChkBoxUseDelAddress
        '
        Me.ChkBoxUseDelAddress.AutoSize = True
        Me.ChkBoxUseDelAddress.Location = New System.Drawing.Point(35, 245)
        Me.ChkBoxUseDelAddress.Name = "ChkBoxUseDelAddress"
        Me.ChkBoxUseDelAddress.Size = New System.Drawing.Size(188, 17)
        Me.ChkBoxUseDelAddress.TabIndex = 18
        Me.ChkBoxUseDelAddress.Text = "Use 'Delivery Address' on invoices"
        Me.ChkBoxUseDelAddress.UseVisualStyleBackColor = True
        '
        'FrmPrintInv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(266, 407)
        Me.Controls.Add(Me.ChkBoxNoPreview)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnPrint)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmPrintInv"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Options"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' InitializeComponent sets this button's Checked to True, making the standard invoice the
    ''' default choice when the dialog opens.
    ''' </summary>
    Friend WithEvents RadButStdInv As System.Windows.Forms.RadioButton
    Friend WithEvents RadButProInv As System.Windows.Forms.RadioButton
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    ''' <summary>
    ''' WithEvents is what lets Handles clauses attach to these fields. Renaming or removing one
    ''' detaches its handlers.
    ''' </summary>
    Friend WithEvents PrnStdInv As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrnPickList As System.Drawing.Printing.PrintDocument
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadButPlusInv As System.Windows.Forms.RadioButton
    Friend WithEvents PrnProPlusInv As System.Drawing.Printing.PrintDocument
    Friend WithEvents RadButCoupon As System.Windows.Forms.RadioButton
    Friend WithEvents PrnStdInvCoupon As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrnDelNote As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' All eleven radio buttons are placed inside this group box, so checking any one of them
    ''' clears the others.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadButRemitt As System.Windows.Forms.RadioButton
    Friend WithEvents PrnInvRemitt As System.Drawing.Printing.PrintDocument
    Friend WithEvents RadButPickItems As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' At 2 pixels high with no text, this box draws only a horizontal rule. It separates the
    ''' picking list option from the rest.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadButDelNote As System.Windows.Forms.RadioButton
    Friend WithEvents ChkBoxDelAddress As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Like GroupBox1, this is a 2-pixel divider line, drawn above the delivery note option.
    ''' </summary>
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' DropDownStyle is left at its editable default, so the user can type any header text as well
    ''' as pick one of the six items. The starting text is "Invoice".
    ''' </summary>
    Friend WithEvents CmbBoxDocText As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' UseEXDialog is True, so the newer style of print dialog is shown.
    ''' </summary>
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents RadButPDF As System.Windows.Forms.RadioButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrnStdInvAddress As System.Drawing.Printing.PrintDocument
    Friend WithEvents RadButAddress As System.Windows.Forms.RadioButton
    Friend WithEvents RadButBalances As System.Windows.Forms.RadioButton
    Friend WithEvents PrnStdInvBalance As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrnProInv As System.Drawing.Printing.PrintDocument
    Friend WithEvents RadButTAX As System.Windows.Forms.RadioButton
    Friend WithEvents PrnStdInvTAX As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Starts unchecked, so a preview is the default path.
    ''' </summary>
    Friend WithEvents ChkBoxNoPreview As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Both delivery address check boxes start unchecked.
    ''' </summary>
    Friend WithEvents ChkBoxUseDelAddress As System.Windows.Forms.CheckBox
End Class

Partial Class FrmContacts
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmContacts))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        '
        'GrpBoxCustPayments
        '
        Me.GrpBoxCustPayments.TabIndex = 0
        Me.GrpBoxCustPayments.TabStop = False
        '
        'ChkBoxCustPartPayment
        '
        Me.ChkBoxCustPartPayment.AutoSize = True
        Me.ChkBoxCustPartPayment.Location = New System.Drawing.Point(284, 261)
        Me.ChkBoxCustPartPayment.Name = "ChkBoxCustPartPayment"
        Me.ChkBoxCustPartPayment.Size = New System.Drawing.Size(89, 17)
        Me.ChkBoxCustPartPayment.TabIndex = 37
        Me.ChkBoxCustPartPayment.Text = "Part Payment"
        Me.TTContact.SetToolTip(Me.ChkBoxCustPartPayment, "Use this box if you want to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "make a part payment for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "one" & _
                " single invoice.")
        Me.ChkBoxCustPartPayment.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.Window
        Me.Label42.Image = CType(resources.GetObject("Label42.Image"), System.Drawing.Image)
        Me.Label42.Location = New System.Drawing.Point(469, 18)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(248, 20)
        Me.Label42.TabIndex = 34
        Me.Label42.Text = "Invoice Payments:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DtgCustPayments
        '
        Me.DtgCustPayments.AllowUserToResizeColumns = False
        Me.DtgCustPayments.AllowUserToResizeRows = False
        Me.DtgCustPayments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgCustPayments.DefaultCellStyle = DataGridViewCellStyle1
        Me.DtgCustPayments.Location = New System.Drawing.Point(469, 38)
        Me.DtgCustPayments.Name = "DtgCustPayments"
        Me.DtgCustPayments.ReadOnly = True
        Me.DtgCustPayments.RowHeadersVisible = False
        Me.DtgCustPayments.Size = New System.Drawing.Size(248, 204)
        Me.DtgCustPayments.TabIndex = 32
        '
        'LstBoxCustPaymentMethods
        '
        Me.LstBoxCustPaymentMethods.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LstBoxCustPaymentMethods.FormattingEnabled = True
        Me.LstBoxCustPaymentMethods.Location = New System.Drawing.Point(284, 38)
        Me.LstBoxCustPaymentMethods.Name = "LstBoxCustPaymentMethods"
        Me.LstBoxCustPaymentMethods.Size = New System.Drawing.Size(177, 147)
        Me.LstBoxCustPaymentMethods.TabIndex = 0
        '
        'DtgCustInvoices
        '
        Me.DtgCustInvoices.AllowUserToResizeColumns = False
        Me.DtgCustInvoices.AllowUserToResizeRows = False
        Me.DtgCustInvoices.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgCustInvoices.DefaultCellStyle = DataGridViewCellStyle2
        Me.DtgCustInvoices.Location = New System.Drawing.Point(27, 38)
        Me.DtgCustInvoices.Name = "DtgCustInvoices"
        Me.DtgCustInvoices.ReadOnly = True
        Me.DtgCustInvoices.RowHeadersVisible = False
        Me.DtgCustInvoices.Size = New System.Drawing.Size(248, 204)
        Me.DtgCustInvoices.TabIndex = 28
        Me.TTContact.SetToolTip(Me.DtgCustInvoices, "Use the 'Control' (Ctrl) key on your keyboard with your" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "left mouse button to highlight multiple line" & _
                "s if you are" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "receiving one payment for multiple invoices.")
        '
        'BtnPrnInvLst
        '
        Me.BtnPrnInvLst.Enabled = False
        Me.BtnPrnInvLst.Image = CType(resources.GetObject("BtnPrnInvLst.Image"), System.Drawing.Image)
        Me.BtnPrnInvLst.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnInvLst.Location = New System.Drawing.Point(115, 257)
        Me.BtnPrnInvLst.Name = "BtnPrnInvLst"
        Me.BtnPrnInvLst.Size = New System.Drawing.Size(75, 23)
        Me.BtnPrnInvLst.TabIndex = 36
        Me.BtnPrnInvLst.Text = "     Print"
        Me.TTContact.SetToolTip(Me.BtnPrnInvLst, "Print customer account statement")
        Me.BtnPrnInvLst.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.Window
        Me.Label46.Image = CType(resources.GetObject("Label46.Image"), System.Drawing.Image)
        Me.Label46.Location = New System.Drawing.Point(284, 18)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(177, 20)
        Me.Label46.TabIndex = 35
        Me.Label46.Text = "Payment Methods:"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.Window
        Me.Label39.Image = CType(resources.GetObject("Label39.Image"), System.Drawing.Image)
        Me.Label39.Location = New System.Drawing.Point(27, 18)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(248, 20)
        Me.Label39.TabIndex = 33
        Me.Label39.Text = "Customer Invoices:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.LblCustChosenInvTotal)
        Me.GroupBox19.Location = New System.Drawing.Point(27, 327)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(690, 31)
        Me.GroupBox19.TabIndex = 31
        Me.GroupBox19.TabStop = False
        '
        'LblCustChosenInvTotal
        '
        Me.LblCustChosenInvTotal.AutoSize = True
        Me.LblCustChosenInvTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustChosenInvTotal.Location = New System.Drawing.Point(6, 12)
        Me.LblCustChosenInvTotal.Name = "LblCustChosenInvTotal"
        Me.LblCustChosenInvTotal.Size = New System.Drawing.Size(112, 13)
        Me.LblCustChosenInvTotal.TabIndex = 0
        Me.LblCustChosenInvTotal.Text = "Invoice Information = -"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.LblCustInvDue)
        Me.GroupBox18.Controls.Add(Me.Label45)
        Me.GroupBox18.Controls.Add(Me.LblCustInvPaid)
        Me.GroupBox18.Controls.Add(Me.Label43)
        Me.GroupBox18.Controls.Add(Me.LblCustInvTotal)
        Me.GroupBox18.Controls.Add(Me.Label41)
        Me.GroupBox18.Location = New System.Drawing.Point(27, 292)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(690, 30)
        Me.GroupBox18.TabIndex = 30
        Me.GroupBox18.TabStop = False
        '
        'LblCustInvDue
        '
        Me.LblCustInvDue.AutoSize = True
        Me.LblCustInvDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustInvDue.Location = New System.Drawing.Point(407, 11)
        Me.LblCustInvDue.Name = "LblCustInvDue"
        Me.LblCustInvDue.Size = New System.Drawing.Size(10, 13)
        Me.LblCustInvDue.TabIndex = 34
        Me.LblCustInvDue.Text = "-"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(348, 11)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(63, 13)
        Me.Label45.TabIndex = 33
        Me.Label45.Text = "Due Total ="
        '
        'LblCustInvPaid
        '
        Me.LblCustInvPaid.AutoSize = True
        Me.LblCustInvPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustInvPaid.Location = New System.Drawing.Point(243, 11)
        Me.LblCustInvPaid.Name = "LblCustInvPaid"
        Me.LblCustInvPaid.Size = New System.Drawing.Size(10, 13)
        Me.LblCustInvPaid.TabIndex = 32
        Me.LblCustInvPaid.Text = "-"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(183, 11)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(64, 13)
        Me.Label43.TabIndex = 31
        Me.Label43.Text = "Paid Total ="
        '
        'LblCustInvTotal
        '
        Me.LblCustInvTotal.AutoSize = True
        Me.LblCustInvTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustInvTotal.Location = New System.Drawing.Point(85, 11)
        Me.LblCustInvTotal.Name = "LblCustInvTotal"
        Me.LblCustInvTotal.Size = New System.Drawing.Size(10, 13)
        Me.LblCustInvTotal.TabIndex = 30
        Me.LblCustInvTotal.Text = "-"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(6, 11)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(83, 13)
        Me.Label41.TabIndex = 29
        Me.Label41.Text = "Invoices Total ="
        '
        'TxtCustChequeNo
        '
        Me.TxtCustChequeNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustChequeNo.Enabled = False
        Me.TxtCustChequeNo.Location = New System.Drawing.Point(375, 196)
        Me.TxtCustChequeNo.Name = "TxtCustChequeNo"
        Me.TxtCustChequeNo.Size = New System.Drawing.Size(75, 20)
        Me.TxtCustChequeNo.TabIndex = 1
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label36.ForeColor = System.Drawing.SystemColors.Window
        Me.Label36.Image = CType(resources.GetObject("Label36.Image"), System.Drawing.Image)
        Me.Label36.Location = New System.Drawing.Point(284, 196)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(93, 20)
        Me.Label36.TabIndex = 27
        Me.Label36.Text = "Cheque No."
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustAmountPaid
        '
        Me.TxtCustAmountPaid.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustAmountPaid.Enabled = False
        Me.TxtCustAmountPaid.Location = New System.Drawing.Point(375, 222)
        Me.TxtCustAmountPaid.Name = "TxtCustAmountPaid"
        Me.TxtCustAmountPaid.Size = New System.Drawing.Size(75, 20)
        Me.TxtCustAmountPaid.TabIndex = 2
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label40.ForeColor = System.Drawing.SystemColors.Window
        Me.Label40.Image = CType(resources.GetObject("Label40.Image"), System.Drawing.Image)
        Me.Label40.Location = New System.Drawing.Point(284, 222)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(93, 20)
        Me.Label40.TabIndex = 24
        Me.Label40.Text = "Amount paid:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnRemoveCustPayment
        '
        Me.BtnRemoveCustPayment.Enabled = False
        Me.BtnRemoveCustPayment.Image = CType(resources.GetObject("BtnRemoveCustPayment.Image"), System.Drawing.Image)
        Me.BtnRemoveCustPayment.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRemoveCustPayment.Location = New System.Drawing.Point(552, 257)
        Me.BtnRemoveCustPayment.Name = "BtnRemoveCustPayment"
        Me.BtnRemoveCustPayment.Size = New System.Drawing.Size(75, 23)
        Me.BtnRemoveCustPayment.TabIndex = 23
        Me.BtnRemoveCustPayment.Text = "      Remove"
        Me.TTContact.SetToolTip(Me.BtnRemoveCustPayment, "Remove the payment")
        Me.BtnRemoveCustPayment.UseVisualStyleBackColor = True
        '
        'BtnEnterCustPayment
        '
        Me.BtnEnterCustPayment.Enabled = False
        Me.BtnEnterCustPayment.Image = CType(resources.GetObject("BtnEnterCustPayment.Image"), System.Drawing.Image)
        Me.BtnEnterCustPayment.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEnterCustPayment.Location = New System.Drawing.Point(375, 257)
        Me.BtnEnterCustPayment.Name = "BtnEnterCustPayment"
        Me.BtnEnterCustPayment.Size = New System.Drawing.Size(75, 23)
        Me.BtnEnterCustPayment.TabIndex = 22
        Me.BtnEnterCustPayment.Text = "     Enter"
        Me.TTContact.SetToolTip(Me.BtnEnterCustPayment, "Save the payment")
        Me.BtnEnterCustPayment.UseVisualStyleBackColor = True
        '
        'TCPCustUnpaidInv
        '
        Me.TCPCustUnpaidInv.BackColor = System.Drawing.SystemColors.Control
        Me.TCPCustUnpaidInv.Controls.Add(Me.GroupBox9)
        Me.TCPCustUnpaidInv.Location = New System.Drawing.Point(4, 22)
        Me.TCPCustUnpaidInv.Name = "TCPCustUnpaidInv"
        Me.TCPCustUnpaidInv.Size = New System.Drawing.Size(984, 669)
        Me.TCPCustUnpaidInv.TabIndex = 2
        Me.TCPCustUnpaidInv.Text = "Unpaid Invoices"
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox9.Controls.Add(Me.GrpBoxCustUnpaidInv)
        Me.GroupBox9.Location = New System.Drawing.Point(4, -2)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(976, 668)
        Me.GroupBox9.TabIndex = 0
        Me.GroupBox9.TabStop = False
        '
        'GrpBoxCustUnpaidInv
        '
        Me.GrpBoxCustUnpaidInv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpBoxCustUnpaidInv.Controls.Add(Me.Label61)
        Me.GrpBoxCustUnpaidInv.Controls.Add(Me.Label60)
        Me.GrpBoxCustUnpaidInv.Controls.Add(Me.Label59)
        Me.GrpBoxCustUnpaidInv.Controls.Add(Me.Label58)
        Me.GrpBoxCustUnpaidInv.Controls.Add(Me.GroupBox24)
        Me.GrpBoxCustUnpaidInv.Controls.Add(Me.BtnPrnCustUnpaid)
        Me.GrpBoxCustUnpaidInv.Controls.Add(Me.TxtCust90PlusDays)
        Me.GrpBoxCustUnpaidInv.Controls.Add(Me.TxtCust90Days)
        Me.GrpBoxCustUnpaidInv.Controls.Add(Me.TxtCust60Days)
        Me.GrpBoxCustUnpaidInv.Controls.Add(Me.TxtCust30Days)
        Me.GrpBoxCustUnpaidInv.Controls.Add(Me.Label56)
        Me.GrpBoxCustUnpaidInv.Controls.Add(Me.Label55)
        Me.GrpBoxCustUnpaidInv.Controls.Add(Me.Label33)
        Me.GrpBoxCustUnpaidInv.Controls.Add(Me.Label18)
        Me.GrpBoxCustUnpaidInv.Controls.Add(Me.DtgCustAgedInvoices)
        Me.GrpBoxCustUnpaidInv.Controls.Add(Me.Label15)
        Me.GrpBoxCustUnpaidInv.Location = New System.Drawing.Point(6, 7)
        Me.GrpBoxCustUnpaidInv.Name = "GrpBoxCustUnpaidInv"
        Me.GrpBoxCustUnpaidInv.Size = New System.Drawing.Size(964, 655)
        Me.GrpBoxCustUnpaidInv.TabIndex = 0
        Me.GrpBoxCustUnpaidInv.TabStop = False
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(358, 225)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(313, 13)
        Me.Label61.TabIndex = 51
        Me.Label61.Text = "This customers none paid invoices total that are over 91 days old"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(358, 163)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(308, 13)
        Me.Label60.TabIndex = 50
        Me.Label60.Text = "This customers none paid invoices total in the last 61 to 90 days"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(358, 103)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(308, 13)
        Me.Label59.TabIndex = 49
        Me.Label59.Text = "This customers none paid invoices total in the last 31 to 60 days"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(358, 41)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(302, 13)
        Me.Label58.TabIndex = 48
        Me.Label58.Text = "This customers none paid invoices total in the last 0 to 30 days"
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.Label57)
        Me.GroupBox24.Controls.Add(Me.LblCustUnpainInvsTotal)
        Me.GroupBox24.Location = New System.Drawing.Point(27, 292)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(690, 30)
        Me.GroupBox24.TabIndex = 47
        Me.GroupBox24.TabStop = False
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(6, 11)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(169, 13)
        Me.Label57.TabIndex = 45
        Me.Label57.Text = "Total amount due on all invoices ="
        '
        'LblCustUnpainInvsTotal
        '
        Me.LblCustUnpainInvsTotal.AutoSize = True
        Me.LblCustUnpainInvsTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustUnpainInvsTotal.Location = New System.Drawing.Point(171, 11)
        Me.LblCustUnpainInvsTotal.Name = "LblCustUnpainInvsTotal"
        Me.LblCustUnpainInvsTotal.Size = New System.Drawing.Size(10, 13)
        Me.LblCustUnpainInvsTotal.TabIndex = 46
        Me.LblCustUnpainInvsTotal.Text = "-"
        '
        'BtnPrnCustUnpaid
        '
        Me.BtnPrnCustUnpaid.Enabled = False
        Me.BtnPrnCustUnpaid.Image = CType(resources.GetObject("BtnPrnCustUnpaid.Image"), System.Drawing.Image)
        Me.BtnPrnCustUnpaid.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnCustUnpaid.Location = New System.Drawing.Point(115, 257)
        Me.BtnPrnCustUnpaid.Name = "BtnPrnCustUnpaid"
        Me.BtnPrnCustUnpaid.Size = New System.Drawing.Size(75, 23)
        Me.BtnPrnCustUnpaid.TabIndex = 44
        Me.BtnPrnCustUnpaid.Text = "     Print"
        Me.TTContact.SetToolTip(Me.BtnPrnCustUnpaid, "Print customer aged invoices statement")
        Me.BtnPrnCustUnpaid.UseVisualStyleBackColor = True
        '
        'TxtCust90PlusDays
        '
        Me.TxtCust90PlusDays.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCust90PlusDays.Location = New System.Drawing.Point(284, 222)
        Me.TxtCust90PlusDays.Name = "TxtCust90PlusDays"
        Me.TxtCust90PlusDays.ReadOnly = True
        Me.TxtCust90PlusDays.Size = New System.Drawing.Size(70, 20)
        Me.TxtCust90PlusDays.TabIndex = 43
        '
        'TxtCust90Days
        '
        Me.TxtCust90Days.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCust90Days.Location = New System.Drawing.Point(284, 160)
        Me.TxtCust90Days.Name = "TxtCust90Days"
        Me.TxtCust90Days.ReadOnly = True
        Me.TxtCust90Days.Size = New System.Drawing.Size(70, 20)
        Me.TxtCust90Days.TabIndex = 42
        '
        'TxtCust60Days
        '
        Me.TxtCust60Days.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCust60Days.Location = New System.Drawing.Point(284, 100)
        Me.TxtCust60Days.Name = "TxtCust60Days"
        Me.TxtCust60Days.ReadOnly = True
        Me.TxtCust60Days.Size = New System.Drawing.Size(70, 20)
        Me.TxtCust60Days.TabIndex = 41
        '
        'TxtCust30Days
        '
        Me.TxtCust30Days.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCust30Days.Location = New System.Drawing.Point(284, 38)
        Me.TxtCust30Days.Name = "TxtCust30Days"
        Me.TxtCust30Days.ReadOnly = True
        Me.TxtCust30Days.Size = New System.Drawing.Size(70, 20)
        Me.TxtCust30Days.TabIndex = 40
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label56.ForeColor = System.Drawing.SystemColors.Window
        Me.Label56.Image = CType(resources.GetObject("Label56.Image"), System.Drawing.Image)
        Me.Label56.Location = New System.Drawing.Point(284, 202)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(70, 20)
        Me.Label56.TabIndex = 39
        Me.Label56.Text = "91+ Days"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label55.ForeColor = System.Drawing.SystemColors.Window
        Me.Label55.Image = CType(resources.GetObject("Label55.Image"), System.Drawing.Image)
        Me.Label55.Location = New System.Drawing.Point(284, 140)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(70, 20)
        Me.Label55.TabIndex = 38
        Me.Label55.Text = "61-90 Days"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label33.ForeColor = System.Drawing.SystemColors.Window
        Me.Label33.Image = CType(resources.GetObject("Label33.Image"), System.Drawing.Image)
        Me.Label33.Location = New System.Drawing.Point(284, 80)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(70, 20)
        Me.Label33.TabIndex = 37
        Me.Label33.Text = "31-60 Days"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label18.ForeColor = System.Drawing.SystemColors.Window
        Me.Label18.Image = CType(resources.GetObject("Label18.Image"), System.Drawing.Image)
        Me.Label18.Location = New System.Drawing.Point(284, 18)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 20)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "0-30 Days"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DtgCustAgedInvoices
        '
        Me.DtgCustAgedInvoices.AllowUserToResizeColumns = False
        Me.DtgCustAgedInvoices.AllowUserToResizeRows = False
        Me.DtgCustAgedInvoices.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgCustAgedInvoices.DefaultCellStyle = DataGridViewCellStyle3
        Me.DtgCustAgedInvoices.Location = New System.Drawing.Point(27, 38)
        Me.DtgCustAgedInvoices.Name = "DtgCustAgedInvoices"
        Me.DtgCustAgedInvoices.ReadOnly = True
        Me.DtgCustAgedInvoices.RowHeadersVisible = False
        Me.DtgCustAgedInvoices.Size = New System.Drawing.Size(248, 204)
        Me.DtgCustAgedInvoices.TabIndex = 35
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.Window
        Me.Label15.Image = CType(resources.GetObject("Label15.Image"), System.Drawing.Image)
        Me.Label15.Location = New System.Drawing.Point(27, 18)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(248, 20)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "Unpaid Invoice List:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TCPOnlinePostcodeSearch
        '
        Me.TCPOnlinePostcodeSearch.BackColor = System.Drawing.SystemColors.Control
        Me.TCPOnlinePostcodeSearch.Controls.Add(Me.GroupBox22)
        Me.TCPOnlinePostcodeSearch.Location = New System.Drawing.Point(4, 22)
        Me.TCPOnlinePostcodeSearch.Name = "TCPOnlinePostcodeSearch"
        Me.TCPOnlinePostcodeSearch.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPOnlinePostcodeSearch.Size = New System.Drawing.Size(984, 669)
        Me.TCPOnlinePostcodeSearch.TabIndex = 4
        Me.TCPOnlinePostcodeSearch.Text = "Postcode Search"
        '
        'GroupBox22
        '
        Me.GroupBox22.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox22.Controls.Add(Me.ChkBoxDelAdd)
        Me.GroupBox22.Controls.Add(Me.TxtHouseNoName)
        Me.GroupBox22.Controls.Add(Me.Label68)
        Me.GroupBox22.Controls.Add(Me.ChkBoxCounty)
        Me.GroupBox22.Controls.Add(Me.TxtSearchPostcodeDB)
        Me.GroupBox22.Controls.Add(Me.Label70)
        Me.GroupBox22.Controls.Add(Me.LstViewPostcodeResults)
        Me.GroupBox22.Controls.Add(Me.GroupBox17)
        Me.GroupBox22.Location = New System.Drawing.Point(4, -2)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(976, 668)
        Me.GroupBox22.TabIndex = 2
        Me.GroupBox22.TabStop = False
        '
        'ChkBoxDelAdd
        '
        Me.ChkBoxDelAdd.AutoSize = True
        Me.ChkBoxDelAdd.Location = New System.Drawing.Point(543, 22)
        Me.ChkBoxDelAdd.Name = "ChkBoxDelAdd"
        Me.ChkBoxDelAdd.Size = New System.Drawing.Size(104, 17)
        Me.ChkBoxDelAdd.TabIndex = 111
        Me.ChkBoxDelAdd.Text = "Delivery address"
        Me.TTContact.SetToolTip(Me.ChkBoxDelAdd, "Copy the selected address" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to the delivery address")
        Me.ChkBoxDelAdd.UseVisualStyleBackColor = True
        '
        'TxtHouseNoName
        '
        Me.TxtHouseNoName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtHouseNoName.Location = New System.Drawing.Point(110, 20)
        Me.TxtHouseNoName.Name = "TxtHouseNoName"
        Me.TxtHouseNoName.Size = New System.Drawing.Size(100, 20)
        Me.TxtHouseNoName.TabIndex = 89
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label68.ForeColor = System.Drawing.SystemColors.Window
        Me.Label68.Image = Global.SeldeBex.My.Resources.Resources.LblBackGround
        Me.Label68.Location = New System.Drawing.Point(15, 20)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(96, 20)
        Me.Label68.TabIndex = 88
        Me.Label68.Text = "House No./Name:"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkBoxCounty
        '
        Me.ChkBoxCounty.AutoSize = True
        Me.ChkBoxCounty.Checked = True
        Me.ChkBoxCounty.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxCounty.Location = New System.Drawing.Point(435, 22)
        Me.ChkBoxCounty.Name = "ChkBoxCounty"
        Me.ChkBoxCounty.Size = New System.Drawing.Size(96, 17)
        Me.ChkBoxCounty.TabIndex = 87
        Me.ChkBoxCounty.Text = "Include county"
        Me.TTContact.SetToolTip(Me.ChkBoxCounty, "Include the county" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in the invoice address" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or delivery add" & _
                "ress box")
        Me.ChkBoxCounty.UseVisualStyleBackColor = True
        '
        'TxtSearchPostcodeDB
        '
        Me.TxtSearchPostcodeDB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSearchPostcodeDB.Location = New System.Drawing.Point(352, 20)
        Me.TxtSearchPostcodeDB.Name = "TxtSearchPostcodeDB"
        Me.TxtSearchPostcodeDB.Size = New System.Drawing.Size(60, 20)
        Me.TxtSearchPostcodeDB.TabIndex = 90
        Me.TTContact.SetToolTip(Me.TxtSearchPostcodeDB, "Type the full UK postcode then press the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enter/Return key to get your results." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For " & _
                "test purposes, you can use the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "postcode ZZ99.")
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label70.ForeColor = System.Drawing.SystemColors.Window
        Me.Label70.Image = CType(resources.GetObject("Label70.Image"), System.Drawing.Image)
        Me.Label70.Location = New System.Drawing.Point(246, 20)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(111, 20)
        Me.Label70.TabIndex = 86
        Me.Label70.Text = "Search for postcode:"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LstViewPostcodeResults
        '
        Me.LstViewPostcodeResults.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LstViewPostcodeResults.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ID, Me.Address})
        Me.LstViewPostcodeResults.FullRowSelect = True
        Me.LstViewPostcodeResults.GridLines = True
        Me.LstViewPostcodeResults.Location = New System.Drawing.Point(15, 40)
        Me.LstViewPostcodeResults.MultiSelect = False
        Me.LstViewPostcodeResults.Name = "LstViewPostcodeResults"
        Me.LstViewPostcodeResults.Size = New System.Drawing.Size(641, 225)
        Me.LstViewPostcodeResults.TabIndex = 84
        Me.LstViewPostcodeResults.UseCompatibleStateImageBehavior = False
        Me.LstViewPostcodeResults.View = System.Windows.Forms.View.Details
        '
        'ID
        '
        Me.ID.Width = 0
        '
        'Address
        '
        Me.Address.Text = "Address Details"
        Me.Address.Width = 620
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.LblCreditLeft)
        Me.GroupBox17.Controls.Add(Me.LnkMoreCredit)
        Me.GroupBox17.Location = New System.Drawing.Point(15, 264)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(641, 30)
        Me.GroupBox17.TabIndex = 83
        Me.GroupBox17.TabStop = False
        '
        'LblCreditLeft
        '
        Me.LblCreditLeft.AutoSize = True
        Me.LblCreditLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCreditLeft.Location = New System.Drawing.Point(8, 11)
        Me.LblCreditLeft.Name = "LblCreditLeft"
        Me.LblCreditLeft.Size = New System.Drawing.Size(10, 13)
        Me.LblCreditLeft.TabIndex = 46
        Me.LblCreditLeft.Text = "-"
        '
        'LnkMoreCredit
        '
        Me.LnkMoreCredit.AutoSize = True
        Me.LnkMoreCredit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LnkMoreCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkMoreCredit.Location = New System.Drawing.Point(523, 11)
        Me.LnkMoreCredit.Name = "LnkMoreCredit"
        Me.LnkMoreCredit.Size = New System.Drawing.Size(112, 13)
        Me.LnkMoreCredit.TabIndex = 47
        Me.LnkMoreCredit.TabStop = True
        Me.LnkMoreCredit.Text = "View your account"
        Me.TTContact.SetToolTip(Me.LnkMoreCredit, "Click here to view account information " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and purchase more searches")
        Me.LnkMoreCredit.Visible = False
        '
        'TpcSuppliers
        '
        Me.TpcSuppliers.BackColor = System.Drawing.SystemColors.Control
        Me.TpcSuppliers.Controls.Add(Me.TCSuppInfo)
        Me.TpcSuppliers.Location = New System.Drawing.Point(4, 22)
        Me.TpcSuppliers.Name = "TpcSuppliers"
        Me.TpcSuppliers.Size = New System.Drawing.Size(1001, 702)
        Me.TpcSuppliers.TabIndex = 1
        Me.TpcSuppliers.Text = "Supplier"
        '
        'TCSuppInfo
        '
        Me.TCSuppInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCSuppInfo.Controls.Add(Me.TCPSuppMainInfo)
        Me.TCSuppInfo.Controls.Add(Me.TCPSuppAccountInfo)
        Me.TCSuppInfo.Location = New System.Drawing.Point(4, 4)
        Me.TCSuppInfo.Name = "TCSuppInfo"
        Me.TCSuppInfo.SelectedIndex = 0
        Me.TCSuppInfo.Size = New System.Drawing.Size(992, 695)
        Me.TCSuppInfo.TabIndex = 0
        '
        'TCPSuppMainInfo
        '
        Me.TCPSuppMainInfo.BackColor = System.Drawing.Color.Transparent
        Me.TCPSuppMainInfo.Controls.Add(Me.GroupBox5)
        Me.TCPSuppMainInfo.Location = New System.Drawing.Point(4, 22)
        Me.TCPSuppMainInfo.Name = "TCPSuppMainInfo"
        Me.TCPSuppMainInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPSuppMainInfo.Size = New System.Drawing.Size(984, 669)
        Me.TCPSuppMainInfo.TabIndex = 0
        Me.TCPSuppMainInfo.Text = "Main Details"
        Me.TCPSuppMainInfo.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox5.Controls.Add(Me.GroupBox11)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Location = New System.Drawing.Point(-4, -16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(992, 698)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.BtnDelSupp)
        Me.GroupBox11.Controls.Add(Me.BtnPrnSupp)
        Me.GroupBox11.Controls.Add(Me.BtnSaveSupp)
        Me.GroupBox11.Controls.Add(Me.BtnCanSavSupp)
        Me.GroupBox11.Controls.Add(Me.BtnNewSupp)
        Me.GroupBox11.Location = New System.Drawing.Point(8, 14)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(976, 33)
        Me.GroupBox11.TabIndex = 4
        Me.GroupBox11.TabStop = False
        '
        'BtnDelSupp
        '
        Me.BtnDelSupp.Enabled = False
        Me.BtnDelSupp.Image = CType(resources.GetObject("BtnDelSupp.Image"), System.Drawing.Image)
        Me.BtnDelSupp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDelSupp.Location = New System.Drawing.Point(422, 8)
        Me.BtnDelSupp.Name = "BtnDelSupp"
        Me.BtnDelSupp.Size = New System.Drawing.Size(106, 23)
        Me.BtnDelSupp.TabIndex = 4
        Me.BtnDelSupp.Text = ":"
        Me.BtnDelSupp.UseVisualStyleBackColor = True
        '
        'BtnPrnSupp
        '
        Me.BtnPrnSupp.Enabled = False
        Me.BtnPrnSupp.Image = CType(resources.GetObject("BtnPrnSupp.Image"), System.Drawing.Image)
        Me.BtnPrnSupp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnSupp.Location = New System.Drawing.Point(317, 8)
        Me.BtnPrnSupp.Name = "BtnPrnSupp"
        Me.BtnPrnSupp.Size = New System.Drawing.Size(106, 23)
        Me.BtnPrnSupp.TabIndex = 3
        Me.BtnPrnSupp.Text = "Print Information"
        Me.BtnPrnSupp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnSaveSupp
        '
        Me.BtnSaveSupp.Enabled = False
        Me.BtnSaveSupp.Image = CType(resources.GetObject("BtnSaveSupp.Image"), System.Drawing.Image)
        Me.BtnSaveSupp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSaveSupp.Location = New System.Drawing.Point(107, 8)
        Me.BtnSaveSupp.Name = "BtnSaveSupp"
        Me.BtnSaveSupp.Size = New System.Drawing.Size(106, 23)
        Me.BtnSaveSupp.TabIndex = 2
        Me.BtnSaveSupp.Text = "Save / Update"
        Me.BtnSaveSupp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnCanSavSupp
        '
        Me.BtnCanSavSupp.Enabled = False
        Me.BtnCanSavSupp.Image = CType(resources.GetObject("BtnCanSavSupp.Image"), System.Drawing.Image)
        Me.BtnCanSavSupp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCanSavSupp.Location = New System.Drawing.Point(212, 8)
        Me.BtnCanSavSupp.Name = "BtnCanSavSupp"
        Me.BtnCanSavSupp.Size = New System.Drawing.Size(106, 23)
        Me.BtnCanSavSupp.TabIndex = 1
        Me.BtnCanSavSupp.Text = "    Cancel All"
        '
        'BtnNewSupp
        '
        Me.BtnNewSupp.Image = CType(resources.GetObject("BtnNewSupp.Image"), System.Drawing.Image)
        Me.BtnNewSupp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNewSupp.Location = New System.Drawing.Point(2, 8)
        Me.BtnNewSupp.Name = "BtnNewSupp"
        Me.BtnNewSupp.Size = New System.Drawing.Size(106, 23)
        Me.BtnNewSupp.TabIndex = 0
        Me.BtnNewSupp.Text = ":"
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.TCSuppNotes)
        Me.GroupBox6.Controls.Add(Me.BtnNewPO)
        Me.GroupBox6.Controls.Add(Me.BtnDirectSupp)
        Me.GroupBox6.Controls.Add(Me.BtnFaxSupp)
        Me.GroupBox6.Controls.Add(Me.BtnPhoneSuppMob)
        Me.GroupBox6.Controls.Add(Me.BtnPhoneSupp)
        Me.GroupBox6.Controls.Add(Me.BtnSuppMap)
        Me.GroupBox6.Controls.Add(Me.TxtOurCredLim)
        Me.GroupBox6.Controls.Add(Me.Label38)
        Me.GroupBox6.Controls.Add(Me.BtnCopyAddress)
        Me.GroupBox6.Controls.Add(Me.LblSuppSource)
        Me.GroupBox6.Controls.Add(Me.TxtSuppPostCode)
        Me.GroupBox6.Controls.Add(Me.BtnGotoSuppUrl)
        Me.GroupBox6.Controls.Add(Me.BtnEmailSupp)
        Me.GroupBox6.Controls.Add(Me.TxtSuppWeb)
        Me.GroupBox6.Controls.Add(Me.TxtSuppEmail)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Controls.Add(Me.BtnAddSuppSource)
        Me.GroupBox6.Controls.Add(Me.CmbBoxSuppSource)
        Me.GroupBox6.Controls.Add(Me.GroupBox7)
        Me.GroupBox6.Controls.Add(Me.TxtSuppAccNo)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.TxtOurAccNo)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.TxtSuppDirectLine)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.TxtSuppMobile)
        Me.GroupBox6.Controls.Add(Me.LblSuppMobile)
        Me.GroupBox6.Controls.Add(Me.TxtSuppFax)
        Me.GroupBox6.Controls.Add(Me.TxtSuppTelephone)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.GroupBox14)
        Me.GroupBox6.Controls.Add(Me.TxtSuppAddress)
        Me.GroupBox6.Controls.Add(Me.LblSuppPostZip)
        Me.GroupBox6.Controls.Add(Me.TxtSuppName)
        Me.GroupBox6.Controls.Add(Me.TxtSuppCompName)
        Me.GroupBox6.Controls.Add(Me.LblSuppAddress)
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 44)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(976, 638)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.TabStop = False
        '
        'TCSuppNotes
        '
        Me.TCSuppNotes.Controls.Add(Me.TCPSuppNotes)
        Me.TCSuppNotes.Controls.Add(Me.TCPMoreSuppContacts)
        Me.TCSuppNotes.Location = New System.Drawing.Point(290, 88)
        Me.TCSuppNotes.Name = "TCSuppNotes"
        Me.TCSuppNotes.SelectedIndex = 0
        Me.TCSuppNotes.Size = New System.Drawing.Size(456, 261)
        Me.TCSuppNotes.TabIndex = 92
        '
        'TCPSuppNotes
        '
        Me.TCPSuppNotes.BackColor = System.Drawing.SystemColors.Control
        Me.TCPSuppNotes.Controls.Add(Me.RTBSuppNotes)
        Me.TCPSuppNotes.Controls.Add(Me.BtnSuppDateTime)
        Me.TCPSuppNotes.Location = New System.Drawing.Point(4, 22)
        Me.TCPSuppNotes.Name = "TCPSuppNotes"
        Me.TCPSuppNotes.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPSuppNotes.Size = New System.Drawing.Size(448, 235)
        Me.TCPSuppNotes.TabIndex = 0
        Me.TCPSuppNotes.Text = "Short Notes"
        '
        'RTBSuppNotes
        '
        Me.RTBSuppNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RTBSuppNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.RTBSuppNotes.Location = New System.Drawing.Point(3, 25)
        Me.RTBSuppNotes.Name = "RTBSuppNotes"
        Me.RTBSuppNotes.Size = New System.Drawing.Size(442, 207)
        Me.RTBSuppNotes.TabIndex = 78
        Me.RTBSuppNotes.Text = ""
        '
        'BtnSuppDateTime
        '
        Me.BtnSuppDateTime.Location = New System.Drawing.Point(3, 3)
        Me.BtnSuppDateTime.Name = "BtnSuppDateTime"
        Me.BtnSuppDateTime.Size = New System.Drawing.Size(75, 20)
        Me.BtnSuppDateTime.TabIndex = 75
        Me.BtnSuppDateTime.Text = "D/T Stamp"
        Me.TTContact.SetToolTip(Me.BtnSuppDateTime, "Date and Time stamp")
        '
        'TCPMoreSuppContacts
        '
        Me.TCPMoreSuppContacts.BackColor = System.Drawing.SystemColors.Control
        Me.TCPMoreSuppContacts.Controls.Add(Me.Label83)
        Me.TCPMoreSuppContacts.Controls.Add(Me.Label84)
        Me.TCPMoreSuppContacts.Controls.Add(Me.Label85)
        Me.TCPMoreSuppContacts.Controls.Add(Me.TxtSuppExtPosition)
        Me.TCPMoreSuppContacts.Controls.Add(Me.TxtSuppExtConTelephone)
        Me.TCPMoreSuppContacts.Controls.Add(Me.TxtSuppExtConName)
        Me.TCPMoreSuppContacts.Controls.Add(Me.BtnDelSuppExtCon)
        Me.TCPMoreSuppContacts.Controls.Add(Me.BtnAddSuppExtCon)
        Me.TCPMoreSuppContacts.Controls.Add(Me.DtgSuppExtraCon)
        Me.TCPMoreSuppContacts.Location = New System.Drawing.Point(4, 22)
        Me.TCPMoreSuppContacts.Name = "TCPMoreSuppContacts"
        Me.TCPMoreSuppContacts.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPMoreSuppContacts.Size = New System.Drawing.Size(448, 235)
        Me.TCPMoreSuppContacts.TabIndex = 1
        Me.TCPMoreSuppContacts.Text = "More Contacts"
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label83.ForeColor = System.Drawing.SystemColors.Window
        Me.Label83.Image = CType(resources.GetObject("Label83.Image"), System.Drawing.Image)
        Me.Label83.Location = New System.Drawing.Point(3, 213)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(63, 20)
        Me.Label83.TabIndex = 108
        Me.Label83.Text = "Position:"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label84.ForeColor = System.Drawing.SystemColors.Window
        Me.Label84.Image = CType(resources.GetObject("Label84.Image"), System.Drawing.Image)
        Me.Label84.Location = New System.Drawing.Point(3, 191)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(63, 20)
        Me.Label84.TabIndex = 107
        Me.Label84.Text = "Phone No:"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label85.ForeColor = System.Drawing.SystemColors.Window
        Me.Label85.Image = CType(resources.GetObject("Label85.Image"), System.Drawing.Image)
        Me.Label85.Location = New System.Drawing.Point(3, 169)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(63, 20)
        Me.Label85.TabIndex = 106
        Me.Label85.Text = "Name:"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSuppExtPosition
        '
        Me.TxtSuppExtPosition.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSuppExtPosition.Location = New System.Drawing.Point(66, 213)
        Me.TxtSuppExtPosition.Name = "TxtSuppExtPosition"
        Me.TxtSuppExtPosition.Size = New System.Drawing.Size(124, 20)
        Me.TxtSuppExtPosition.TabIndex = 104
        '
        'TxtSuppExtConTelephone
        '
        Me.TxtSuppExtConTelephone.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSuppExtConTelephone.Location = New System.Drawing.Point(66, 191)
        Me.TxtSuppExtConTelephone.Name = "TxtSuppExtConTelephone"
        Me.TxtSuppExtConTelephone.Size = New System.Drawing.Size(124, 20)
        Me.TxtSuppExtConTelephone.TabIndex = 101
        '
        'TxtSuppExtConName
        '
        Me.TxtSuppExtConName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSuppExtConName.Location = New System.Drawing.Point(66, 169)
        Me.TxtSuppExtConName.Name = "TxtSuppExtConName"
        Me.TxtSuppExtConName.Size = New System.Drawing.Size(124, 20)
        Me.TxtSuppExtConName.TabIndex = 100
        '
        'BtnDelSuppExtCon
        '
        Me.BtnDelSuppExtCon.Image = CType(resources.GetObject("BtnDelSuppExtCon.Image"), System.Drawing.Image)
        Me.BtnDelSuppExtCon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDelSuppExtCon.Location = New System.Drawing.Point(321, 190)
        Me.BtnDelSuppExtCon.Name = "BtnDelSuppExtCon"
        Me.BtnDelSuppExtCon.Size = New System.Drawing.Size(75, 23)
        Me.BtnDelSuppExtCon.TabIndex = 99
        Me.BtnDelSuppExtCon.Text = "     Delete"
        Me.BtnDelSuppExtCon.UseVisualStyleBackColor = True
        '
        'BtnAddSuppExtCon
        '
        Me.BtnAddSuppExtCon.Image = CType(resources.GetObject("BtnAddSuppExtCon.Image"), System.Drawing.Image)
        Me.BtnAddSuppExtCon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAddSuppExtCon.Location = New System.Drawing.Point(243, 190)
        Me.BtnAddSuppExtCon.Name = "BtnAddSuppExtCon"
        Me.BtnAddSuppExtCon.Size = New System.Drawing.Size(75, 23)
        Me.BtnAddSuppExtCon.TabIndex = 98
        Me.BtnAddSuppExtCon.Text = "     Add"
        Me.BtnAddSuppExtCon.UseVisualStyleBackColor = True
        '
        'DtgSuppExtraCon
        '
        Me.DtgSuppExtraCon.AllowUserToAddRows = False
        Me.DtgSuppExtraCon.AllowUserToDeleteRows = False
        Me.DtgSuppExtraCon.AllowUserToResizeColumns = False
        Me.DtgSuppExtraCon.AllowUserToResizeRows = False
        Me.DtgSuppExtraCon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgSuppExtraCon.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DtgSuppExtraCon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DtgSuppExtraCon.Location = New System.Drawing.Point(3, 3)
        Me.DtgSuppExtraCon.Name = "DtgSuppExtraCon"
        Me.DtgSuppExtraCon.ReadOnly = True
        Me.DtgSuppExtraCon.RowHeadersVisible = False
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DtgSuppExtraCon.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DtgSuppExtraCon.ShowEditingIcon = False
        Me.DtgSuppExtraCon.Size = New System.Drawing.Size(442, 164)
    End Sub

End Class

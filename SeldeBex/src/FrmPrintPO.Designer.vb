<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrintPO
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPrintPO))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.RadButPickItems = New System.Windows.Forms.RadioButton()
        Me.RadButPO = New System.Windows.Forms.RadioButton()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrnStdPO = New System.Drawing.Printing.PrintDocument()
        Me.PrnPOList = New System.Drawing.Printing.PrintDocument()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadButPDF = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChkBoxDNDelAddress = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPODelAddress = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadButDelNote = New System.Windows.Forms.RadioButton()
        Me.PrnCustDelNote = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ChkBoxNoPreview = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPrnPONotes = New System.Windows.Forms.CheckBox()
        Me.PrnPONotes = New System.Drawing.Printing.PrintDocument()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(233, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Select one of the following print options"
        '
        'BtnPrint
        '
        Me.BtnPrint.Image = CType(resources.GetObject("BtnPrint.Image"), System.Drawing.Image)
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrint.Location = New System.Drawing.Point(189, 237)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(75, 23)
        Me.BtnPrint.TabIndex = 6
        Me.BtnPrint.Text = "     Print"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'RadButPickItems
        '
        Me.RadButPickItems.AutoSize = True
        Me.RadButPickItems.Location = New System.Drawing.Point(17, 176)
        Me.RadButPickItems.Name = "RadButPickItems"
        Me.RadButPickItems.Size = New System.Drawing.Size(79, 17)
        Me.RadButPickItems.TabIndex = 5
        Me.RadButPickItems.Text = "Picking List"
        Me.RadButPickItems.UseVisualStyleBackColor = True
        '
        'RadButPO
        '
        Me.RadButPO.AutoSize = True
        Me.RadButPO.Checked = True
        Me.RadButPO.Location = New System.Drawing.Point(17, 19)
        Me.RadButPO.Name = "RadButPO"
        Me.RadButPO.Size = New System.Drawing.Size(145, 17)
        Me.RadButPO.TabIndex = 0
        Me.RadButPO.TabStop = True
        Me.RadButPO.Text = "Standard Purchase Order"
        Me.RadButPO.UseVisualStyleBackColor = True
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
        'PrnStdPO
        '
        '
        'PrnPOList
        '
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ChkBoxPrnPONotes)
        Me.GroupBox1.Controls.Add(Me.RadButPDF)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.ChkBoxDNDelAddress)
        Me.GroupBox1.Controls.Add(Me.ChkBoxPODelAddress)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.RadButDelNote)
        Me.GroupBox1.Controls.Add(Me.RadButPickItems)
        Me.GroupBox1.Controls.Add(Me.RadButPO)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(257, 205)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Print"
        '
        'RadButPDF
        '
        Me.RadButPDF.AutoSize = True
        Me.RadButPDF.Location = New System.Drawing.Point(17, 88)
        Me.RadButPDF.Name = "RadButPDF"
        Me.RadButPDF.Size = New System.Drawing.Size(208, 17)
        Me.RadButPDF.TabIndex = 2
        Me.RadButPDF.TabStop = True
        Me.RadButPDF.Text = "Standard Purchase Order as a PDF file"
        Me.RadButPDF.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(8, 167)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(240, 2)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        '
        'ChkBoxDNDelAddress
        '
        Me.ChkBoxDNDelAddress.AutoSize = True
        Me.ChkBoxDNDelAddress.Location = New System.Drawing.Point(35, 143)
        Me.ChkBoxDNDelAddress.Name = "ChkBoxDNDelAddress"
        Me.ChkBoxDNDelAddress.Size = New System.Drawing.Size(209, 17)
        Me.ChkBoxDNDelAddress.TabIndex = 4
        Me.ChkBoxDNDelAddress.Text = "Use 'Delivery Address' on delivery note"
        Me.ChkBoxDNDelAddress.UseVisualStyleBackColor = True
        '
        'ChkBoxPODelAddress
        '
        Me.ChkBoxPODelAddress.AutoSize = True
        Me.ChkBoxPODelAddress.Location = New System.Drawing.Point(35, 67)
        Me.ChkBoxPODelAddress.Name = "ChkBoxPODelAddress"
        Me.ChkBoxPODelAddress.Size = New System.Drawing.Size(220, 17)
        Me.ChkBoxPODelAddress.TabIndex = 1
        Me.ChkBoxPODelAddress.Text = "Use 'Delivery Address' on purchase order"
        Me.ChkBoxPODelAddress.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(9, 112)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(240, 2)
        Me.GroupBox4.TabIndex = 14
        Me.GroupBox4.TabStop = False
        '
        'RadButDelNote
        '
        Me.RadButDelNote.AutoSize = True
        Me.RadButDelNote.Location = New System.Drawing.Point(17, 120)
        Me.RadButDelNote.Name = "RadButDelNote"
        Me.RadButDelNote.Size = New System.Drawing.Size(89, 17)
        Me.RadButDelNote.TabIndex = 3
        Me.RadButDelNote.TabStop = True
        Me.RadButDelNote.Text = "Delivery Note"
        Me.RadButDelNote.UseVisualStyleBackColor = True
        '
        'PrnCustDelNote
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'ChkBoxNoPreview
        '
        Me.ChkBoxNoPreview.AutoSize = True
        Me.ChkBoxNoPreview.Location = New System.Drawing.Point(24, 241)
        Me.ChkBoxNoPreview.Name = "ChkBoxNoPreview"
        Me.ChkBoxNoPreview.Size = New System.Drawing.Size(154, 17)
        Me.ChkBoxNoPreview.TabIndex = 14
        Me.ChkBoxNoPreview.Text = "No print preview necessary"
        Me.ChkBoxNoPreview.UseVisualStyleBackColor = True
        '
        'ChkBoxPrnPONotes
        '
        Me.ChkBoxPrnPONotes.AutoSize = True
        Me.ChkBoxPrnPONotes.Location = New System.Drawing.Point(35, 41)
        Me.ChkBoxPrnPONotes.Name = "ChkBoxPrnPONotes"
        Me.ChkBoxPrnPONotes.Size = New System.Drawing.Size(96, 17)
        Me.ChkBoxPrnPONotes.TabIndex = 16
        Me.ChkBoxPrnPONotes.Text = "Print PO Notes"
        Me.ChkBoxPrnPONotes.UseVisualStyleBackColor = True
        '
        'PrnPONotes
        '
        '
        'FrmPrintPO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(272, 268)
        Me.Controls.Add(Me.ChkBoxNoPreview)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnPrint)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmPrintPO"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Options"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents RadButPickItems As System.Windows.Forms.RadioButton
    Friend WithEvents RadButPO As System.Windows.Forms.RadioButton
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrnStdPO As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrnPOList As System.Drawing.Printing.PrintDocument
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PrnCustDelNote As System.Drawing.Printing.PrintDocument
    Friend WithEvents RadButDelNote As System.Windows.Forms.RadioButton
    Friend WithEvents ChkBoxPODelAddress As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkBoxDNDelAddress As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents RadButPDF As System.Windows.Forms.RadioButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ChkBoxNoPreview As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnPONotes As System.Windows.Forms.CheckBox
    Friend WithEvents PrnPONotes As System.Drawing.Printing.PrintDocument
End Class

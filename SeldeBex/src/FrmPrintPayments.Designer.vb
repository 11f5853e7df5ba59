<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrintPayments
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPrintPayments))
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.RadButInvPayments = New System.Windows.Forms.RadioButton()
        Me.RadButPOPayments = New System.Windows.Forms.RadioButton()
        Me.PrnInvPayments = New System.Drawing.Printing.PrintDocument()
        Me.PrnPOPayments = New System.Drawing.Printing.PrintDocument()
        Me.RadButPeriods = New System.Windows.Forms.RadioButton()
        Me.PrnPeriodPayments = New System.Drawing.Printing.PrintDocument()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.ChkBoxNoPreview = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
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
        'BtnPrint
        '
        Me.BtnPrint.Image = CType(resources.GetObject("BtnPrint.Image"), System.Drawing.Image)
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrint.Location = New System.Drawing.Point(184, 123)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(75, 23)
        Me.BtnPrint.TabIndex = 7
        Me.BtnPrint.Text = "     Print"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'RadButInvPayments
        '
        Me.RadButInvPayments.AutoSize = True
        Me.RadButInvPayments.Checked = True
        Me.RadButInvPayments.Location = New System.Drawing.Point(17, 19)
        Me.RadButInvPayments.Name = "RadButInvPayments"
        Me.RadButInvPayments.Size = New System.Drawing.Size(109, 17)
        Me.RadButInvPayments.TabIndex = 8
        Me.RadButInvPayments.TabStop = True
        Me.RadButInvPayments.Text = "Invoice Payments"
        Me.RadButInvPayments.UseVisualStyleBackColor = True
        '
        'RadButPOPayments
        '
        Me.RadButPOPayments.AutoSize = True
        Me.RadButPOPayments.Location = New System.Drawing.Point(17, 42)
        Me.RadButPOPayments.Name = "RadButPOPayments"
        Me.RadButPOPayments.Size = New System.Drawing.Size(89, 17)
        Me.RadButPOPayments.TabIndex = 9
        Me.RadButPOPayments.Text = "PO Payments"
        Me.RadButPOPayments.UseVisualStyleBackColor = True
        '
        'RadButPeriods
        '
        Me.RadButPeriods.AutoSize = True
        Me.RadButPeriods.Location = New System.Drawing.Point(17, 65)
        Me.RadButPeriods.Name = "RadButPeriods"
        Me.RadButPeriods.Size = New System.Drawing.Size(134, 17)
        Me.RadButPeriods.TabIndex = 10
        Me.RadButPeriods.Text = "Saved Period Statistics"
        Me.RadButPeriods.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadButInvPayments)
        Me.GroupBox1.Controls.Add(Me.RadButPeriods)
        Me.GroupBox1.Controls.Add(Me.RadButPOPayments)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(252, 91)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Print"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(233, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Select one of the following print options"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'ChkBoxNoPreview
        '
        Me.ChkBoxNoPreview.AutoSize = True
        Me.ChkBoxNoPreview.Location = New System.Drawing.Point(24, 127)
        Me.ChkBoxNoPreview.Name = "ChkBoxNoPreview"
        Me.ChkBoxNoPreview.Size = New System.Drawing.Size(154, 17)
        Me.ChkBoxNoPreview.TabIndex = 13
        Me.ChkBoxNoPreview.Text = "No print preview necessary"
        Me.ChkBoxNoPreview.UseVisualStyleBackColor = True
        '
        'FrmPrintPayments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(266, 152)
        Me.Controls.Add(Me.ChkBoxNoPreview)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmPrintPayments"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Options"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents RadButInvPayments As System.Windows.Forms.RadioButton
    Friend WithEvents RadButPOPayments As System.Windows.Forms.RadioButton
    Friend WithEvents PrnInvPayments As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrnPOPayments As System.Drawing.Printing.PrintDocument
    Friend WithEvents RadButPeriods As System.Windows.Forms.RadioButton
    Friend WithEvents PrnPeriodPayments As System.Drawing.Printing.PrintDocument
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents ChkBoxNoPreview As CheckBox
End Class

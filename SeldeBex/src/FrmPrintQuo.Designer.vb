<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrintQuo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPrintQuo))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.RadButProQuo = New System.Windows.Forms.RadioButton()
        Me.RadButStdQuo = New System.Windows.Forms.RadioButton()
        Me.PrnProQuo = New System.Drawing.Printing.PrintDocument()
        Me.PrnStdQuo = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadButPDF = New System.Windows.Forms.RadioButton()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ChkBoxNoPreview = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(233, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Select one of the following print options"
        '
        'BtnPrint
        '
        Me.BtnPrint.Image = CType(resources.GetObject("BtnPrint.Image"), System.Drawing.Image)
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrint.Location = New System.Drawing.Point(184, 127)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(75, 23)
        Me.BtnPrint.TabIndex = 3
        Me.BtnPrint.Text = "     Print"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'RadButProQuo
        '
        Me.RadButProQuo.AutoSize = True
        Me.RadButProQuo.Location = New System.Drawing.Point(17, 66)
        Me.RadButProQuo.Name = "RadButProQuo"
        Me.RadButProQuo.Size = New System.Drawing.Size(114, 17)
        Me.RadButProQuo.TabIndex = 2
        Me.RadButProQuo.Text = "Professional Quote"
        Me.RadButProQuo.UseVisualStyleBackColor = True
        '
        'RadButStdQuo
        '
        Me.RadButStdQuo.AutoSize = True
        Me.RadButStdQuo.Checked = True
        Me.RadButStdQuo.Location = New System.Drawing.Point(17, 19)
        Me.RadButStdQuo.Name = "RadButStdQuo"
        Me.RadButStdQuo.Size = New System.Drawing.Size(100, 17)
        Me.RadButStdQuo.TabIndex = 0
        Me.RadButStdQuo.TabStop = True
        Me.RadButStdQuo.Text = "Standard Quote"
        Me.RadButStdQuo.UseVisualStyleBackColor = True
        '
        'PrnProQuo
        '
        '
        'PrnStdQuo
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadButPDF)
        Me.GroupBox1.Controls.Add(Me.RadButStdQuo)
        Me.GroupBox1.Controls.Add(Me.RadButProQuo)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(252, 93)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Print"
        '
        'RadButPDF
        '
        Me.RadButPDF.AutoSize = True
        Me.RadButPDF.Location = New System.Drawing.Point(17, 42)
        Me.RadButPDF.Name = "RadButPDF"
        Me.RadButPDF.Size = New System.Drawing.Size(163, 17)
        Me.RadButPDF.TabIndex = 1
        Me.RadButPDF.TabStop = True
        Me.RadButPDF.Text = "Standard Quote as a PDF file"
        Me.RadButPDF.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'ChkBoxNoPreview
        '
        Me.ChkBoxNoPreview.AutoSize = True
        Me.ChkBoxNoPreview.Location = New System.Drawing.Point(24, 131)
        Me.ChkBoxNoPreview.Name = "ChkBoxNoPreview"
        Me.ChkBoxNoPreview.Size = New System.Drawing.Size(154, 17)
        Me.ChkBoxNoPreview.TabIndex = 14
        Me.ChkBoxNoPreview.Text = "No print preview necessary"
        Me.ChkBoxNoPreview.UseVisualStyleBackColor = True
        '
        'FrmPrintQuo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(266, 158)
        Me.Controls.Add(Me.ChkBoxNoPreview)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnPrint)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmPrintQuo"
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
    Friend WithEvents RadButProQuo As System.Windows.Forms.RadioButton
    Friend WithEvents RadButStdQuo As System.Windows.Forms.RadioButton
    Friend WithEvents PrnProQuo As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrnStdQuo As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents RadButPDF As System.Windows.Forms.RadioButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ChkBoxNoPreview As System.Windows.Forms.CheckBox
End Class

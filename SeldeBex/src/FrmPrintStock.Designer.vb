<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrintStock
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPrintStock))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadButCustList = New System.Windows.Forms.RadioButton()
        Me.RadButStkVal = New System.Windows.Forms.RadioButton()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.PrnStockList = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrnStockValue = New System.Drawing.Printing.PrintDocument()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmbBoxSellRate = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChkBoxQuantity = New System.Windows.Forms.CheckBox()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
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
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Select one of the following print options"
        '
        'RadButCustList
        '
        Me.RadButCustList.AutoSize = True
        Me.RadButCustList.Checked = True
        Me.RadButCustList.Location = New System.Drawing.Point(17, 19)
        Me.RadButCustList.Name = "RadButCustList"
        Me.RadButCustList.Size = New System.Drawing.Size(110, 17)
        Me.RadButCustList.TabIndex = 7
        Me.RadButCustList.TabStop = True
        Me.RadButCustList.Text = "Customer price list"
        Me.RadButCustList.UseVisualStyleBackColor = True
        '
        'RadButStkVal
        '
        Me.RadButStkVal.AutoSize = True
        Me.RadButStkVal.Location = New System.Drawing.Point(17, 75)
        Me.RadButStkVal.Name = "RadButStkVal"
        Me.RadButStkVal.Size = New System.Drawing.Size(141, 17)
        Me.RadButStkVal.TabIndex = 8
        Me.RadButStkVal.Text = "Your current stock value"
        Me.RadButStkVal.UseVisualStyleBackColor = True
        '
        'BtnPrint
        '
        Me.BtnPrint.Image = CType(resources.GetObject("BtnPrint.Image"), System.Drawing.Image)
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrint.Location = New System.Drawing.Point(228, 134)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(75, 23)
        Me.BtnPrint.TabIndex = 10
        Me.BtnPrint.Text = "     Print"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'PrnStockList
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
        Me.PrintPreviewDialog1.ShowIcon = False
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrnStockValue
        '
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CmbBoxSellRate)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.ChkBoxQuantity)
        Me.GroupBox1.Controls.Add(Me.RadButCustList)
        Me.GroupBox1.Controls.Add(Me.RadButStkVal)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(296, 102)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Print"
        '
        'CmbBoxSellRate
        '
        Me.CmbBoxSellRate.FormattingEnabled = True
        Me.CmbBoxSellRate.Location = New System.Drawing.Point(191, 16)
        Me.CmbBoxSellRate.Name = "CmbBoxSellRate"
        Me.CmbBoxSellRate.Size = New System.Drawing.Size(99, 21)
        Me.CmbBoxSellRate.TabIndex = 11
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(6, 66)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(284, 2)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        '
        'ChkBoxQuantity
        '
        Me.ChkBoxQuantity.AutoSize = True
        Me.ChkBoxQuantity.Location = New System.Drawing.Point(37, 42)
        Me.ChkBoxQuantity.Name = "ChkBoxQuantity"
        Me.ChkBoxQuantity.Size = New System.Drawing.Size(159, 17)
        Me.ChkBoxQuantity.TabIndex = 9
        Me.ChkBoxQuantity.Text = "Include the in stock quantity"
        Me.ChkBoxQuantity.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'ChkBoxNoPreview
        '
        Me.ChkBoxNoPreview.AutoSize = True
        Me.ChkBoxNoPreview.Location = New System.Drawing.Point(24, 138)
        Me.ChkBoxNoPreview.Name = "ChkBoxNoPreview"
        Me.ChkBoxNoPreview.Size = New System.Drawing.Size(154, 17)
        Me.ChkBoxNoPreview.TabIndex = 15
        Me.ChkBoxNoPreview.Text = "No print preview necessary"
        Me.ChkBoxNoPreview.UseVisualStyleBackColor = True
        '
        'FrmPrintStock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(310, 164)
        Me.Controls.Add(Me.ChkBoxNoPreview)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmPrintStock"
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
    Friend WithEvents RadButCustList As System.Windows.Forms.RadioButton
    Friend WithEvents RadButStkVal As System.Windows.Forms.RadioButton
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents PrnStockList As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrnStockValue As System.Drawing.Printing.PrintDocument
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents ChkBoxQuantity As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbBoxSellRate As System.Windows.Forms.ComboBox
    Friend WithEvents ChkBoxNoPreview As System.Windows.Forms.CheckBox
End Class

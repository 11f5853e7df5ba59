<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrintInvList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPrintInvList))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadButProdList = New System.Windows.Forms.RadioButton
        Me.RadButInvList = New System.Windows.Forms.RadioButton
        Me.BtnPrint = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrnInvList = New System.Drawing.Printing.PrintDocument
        Me.DTPItemDate = New System.Windows.Forms.DateTimePicker
        Me.PrnProdList = New System.Drawing.Printing.PrintDocument
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DTPItemDate)
        Me.GroupBox2.Controls.Add(Me.RadButProdList)
        Me.GroupBox2.Controls.Add(Me.RadButInvList)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 26)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(252, 68)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Print"
        '
        'RadButProdList
        '
        Me.RadButProdList.AutoSize = True
        Me.RadButProdList.Location = New System.Drawing.Point(17, 39)
        Me.RadButProdList.Name = "RadButProdList"
        Me.RadButProdList.Size = New System.Drawing.Size(99, 17)
        Me.RadButProdList.TabIndex = 1
        Me.RadButProdList.TabStop = True
        Me.RadButProdList.Text = "Product List on "
        Me.RadButProdList.UseVisualStyleBackColor = True
        '
        'RadButInvList
        '
        Me.RadButInvList.AutoSize = True
        Me.RadButInvList.Checked = True
        Me.RadButInvList.Location = New System.Drawing.Point(17, 17)
        Me.RadButInvList.Name = "RadButInvList"
        Me.RadButInvList.Size = New System.Drawing.Size(114, 17)
        Me.RadButInvList.TabIndex = 0
        Me.RadButInvList.TabStop = True
        Me.RadButInvList.Text = "Filtered Invoce List"
        Me.RadButInvList.UseVisualStyleBackColor = True
        '
        'BtnPrint
        '
        Me.BtnPrint.Image = CType(resources.GetObject("BtnPrint.Image"), System.Drawing.Image)
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrint.Location = New System.Drawing.Point(184, 100)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(75, 23)
        Me.BtnPrint.TabIndex = 13
        Me.BtnPrint.Text = "     Print"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(233, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Select one of the following print options"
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
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrnInvList
        '
        '
        'DTPItemDate
        '
        Me.DTPItemDate.Location = New System.Drawing.Point(110, 39)
        Me.DTPItemDate.Name = "DTPItemDate"
        Me.DTPItemDate.Size = New System.Drawing.Size(134, 20)
        Me.DTPItemDate.TabIndex = 2
        '
        'PrnProdList
        '
        '
        'FrmPrintInvList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(266, 129)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.BtnPrint)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmPrintInvList"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Options"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadButProdList As System.Windows.Forms.RadioButton
    Friend WithEvents RadButInvList As System.Windows.Forms.RadioButton
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrnInvList As System.Drawing.Printing.PrintDocument
    Friend WithEvents DTPItemDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents PrnProdList As System.Drawing.Printing.PrintDocument
End Class

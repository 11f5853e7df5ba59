<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTotd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTotd))
        Me.BtnBack = New System.Windows.Forms.Button
        Me.BtnNext = New System.Windows.Forms.Button
        Me.ChkBoxShowTips = New System.Windows.Forms.CheckBox
        Me.RTBTotd = New System.Windows.Forms.RichTextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.LblTotd = New System.Windows.Forms.Label
        Me.BtnClose = New System.Windows.Forms.Button
        Me.HSBarTips = New System.Windows.Forms.HScrollBar
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnBack
        '
        Me.BtnBack.Enabled = False
        Me.BtnBack.Location = New System.Drawing.Point(49, 190)
        Me.BtnBack.Name = "BtnBack"
        Me.BtnBack.Size = New System.Drawing.Size(75, 23)
        Me.BtnBack.TabIndex = 0
        Me.BtnBack.Text = "Back"
        Me.BtnBack.UseVisualStyleBackColor = True
        '
        'BtnNext
        '
        Me.BtnNext.Location = New System.Drawing.Point(187, 190)
        Me.BtnNext.Name = "BtnNext"
        Me.BtnNext.Size = New System.Drawing.Size(75, 23)
        Me.BtnNext.TabIndex = 1
        Me.BtnNext.Text = "Next"
        Me.BtnNext.UseVisualStyleBackColor = True
        '
        'ChkBoxShowTips
        '
        Me.ChkBoxShowTips.AutoSize = True
        Me.ChkBoxShowTips.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBoxShowTips.Location = New System.Drawing.Point(13, 226)
        Me.ChkBoxShowTips.Name = "ChkBoxShowTips"
        Me.ChkBoxShowTips.Size = New System.Drawing.Size(122, 17)
        Me.ChkBoxShowTips.TabIndex = 2
        Me.ChkBoxShowTips.Text = "Show tips on startup"
        Me.ChkBoxShowTips.UseVisualStyleBackColor = True
        '
        'RTBTotd
        '
        Me.RTBTotd.Location = New System.Drawing.Point(13, 25)
        Me.RTBTotd.Name = "RTBTotd"
        Me.RTBTotd.Size = New System.Drawing.Size(290, 140)
        Me.RTBTotd.TabIndex = 3
        Me.RTBTotd.Text = resources.GetString("RTBTotd.Text")
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(13, 217)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(290, 2)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'LblTotd
        '
        Me.LblTotd.AutoSize = True
        Me.LblTotd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotd.ForeColor = System.Drawing.Color.Blue
        Me.LblTotd.Location = New System.Drawing.Point(28, 6)
        Me.LblTotd.Name = "LblTotd"
        Me.LblTotd.Size = New System.Drawing.Size(79, 13)
        Me.LblTotd.TabIndex = 5
        Me.LblTotd.Text = "Introduction:"
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(262, 223)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(41, 21)
        Me.BtnClose.TabIndex = 6
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'HSBarTips
        '
        Me.HSBarTips.LargeChange = 1
        Me.HSBarTips.Location = New System.Drawing.Point(13, 169)
        Me.HSBarTips.Maximum = 1
        Me.HSBarTips.Minimum = 1
        Me.HSBarTips.Name = "HSBarTips"
        Me.HSBarTips.Size = New System.Drawing.Size(290, 17)
        Me.HSBarTips.TabIndex = 7
        Me.HSBarTips.Value = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(13, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 17)
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        'FrmTotd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(315, 250)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.HSBarTips)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.LblTotd)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.RTBTotd)
        Me.Controls.Add(Me.ChkBoxShowTips)
        Me.Controls.Add(Me.BtnNext)
        Me.Controls.Add(Me.BtnBack)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmTotd"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tips of the day"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnBack As System.Windows.Forms.Button
    Friend WithEvents BtnNext As System.Windows.Forms.Button
    Friend WithEvents ChkBoxShowTips As System.Windows.Forms.CheckBox
    Friend WithEvents RTBTotd As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LblTotd As System.Windows.Forms.Label
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents HSBarTips As System.Windows.Forms.HScrollBar
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class

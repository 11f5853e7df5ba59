<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOnlineSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOnlineSettings))
        Me.TcOnlineSettings = New System.Windows.Forms.TabControl()
        Me.TcpFront = New System.Windows.Forms.TabPage()
        Me.TxtFr6 = New System.Windows.Forms.TextBox()
        Me.TxtFr5 = New System.Windows.Forms.TextBox()
        Me.TxtFr4 = New System.Windows.Forms.TextBox()
        Me.TxtFr3 = New System.Windows.Forms.TextBox()
        Me.TxtFr2 = New System.Windows.Forms.TextBox()
        Me.TxtFr1 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TcpMailSettings = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtRegEmail = New System.Windows.Forms.TextBox()
        Me.TxtPaymentEmail = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TcOnlineSettings.SuspendLayout()
        Me.TcpFront.SuspendLayout()
        Me.TcpMailSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'TcOnlineSettings
        '
        Me.TcOnlineSettings.Controls.Add(Me.TcpFront)
        Me.TcOnlineSettings.Controls.Add(Me.TcpMailSettings)
        Me.TcOnlineSettings.Location = New System.Drawing.Point(5, 5)
        Me.TcOnlineSettings.Name = "TcOnlineSettings"
        Me.TcOnlineSettings.SelectedIndex = 0
        Me.TcOnlineSettings.Size = New System.Drawing.Size(367, 160)
        Me.TcOnlineSettings.TabIndex = 0
        '
        'TcpFront
        '
        Me.TcpFront.BackColor = System.Drawing.Color.Transparent
        Me.TcpFront.Controls.Add(Me.TxtFr6)
        Me.TcpFront.Controls.Add(Me.TxtFr5)
        Me.TcpFront.Controls.Add(Me.TxtFr4)
        Me.TcpFront.Controls.Add(Me.TxtFr3)
        Me.TcpFront.Controls.Add(Me.TxtFr2)
        Me.TcpFront.Controls.Add(Me.TxtFr1)
        Me.TcpFront.Controls.Add(Me.Label19)
        Me.TcpFront.Controls.Add(Me.Label18)
        Me.TcpFront.Controls.Add(Me.Label14)
        Me.TcpFront.Controls.Add(Me.Label13)
        Me.TcpFront.Controls.Add(Me.Label12)
        Me.TcpFront.Controls.Add(Me.Label11)
        Me.TcpFront.Controls.Add(Me.Label10)
        Me.TcpFront.Controls.Add(Me.Label9)
        Me.TcpFront.Location = New System.Drawing.Point(4, 22)
        Me.TcpFront.Name = "TcpFront"
        Me.TcpFront.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpFront.Size = New System.Drawing.Size(359, 134)
        Me.TcpFront.TabIndex = 1
        Me.TcpFront.Text = "Front Page"
        Me.TcpFront.UseVisualStyleBackColor = True
        '
        'TxtFr6
        '
        Me.TxtFr6.Location = New System.Drawing.Point(244, 90)
        Me.TxtFr6.Name = "TxtFr6"
        Me.TxtFr6.Size = New System.Drawing.Size(100, 20)
        Me.TxtFr6.TabIndex = 11
        '
        'TxtFr5
        '
        Me.TxtFr5.Location = New System.Drawing.Point(244, 64)
        Me.TxtFr5.Name = "TxtFr5"
        Me.TxtFr5.Size = New System.Drawing.Size(100, 20)
        Me.TxtFr5.TabIndex = 10
        '
        'TxtFr4
        '
        Me.TxtFr4.Location = New System.Drawing.Point(244, 38)
        Me.TxtFr4.Name = "TxtFr4"
        Me.TxtFr4.Size = New System.Drawing.Size(100, 20)
        Me.TxtFr4.TabIndex = 9
        '
        'TxtFr3
        '
        Me.TxtFr3.Location = New System.Drawing.Point(70, 90)
        Me.TxtFr3.Name = "TxtFr3"
        Me.TxtFr3.Size = New System.Drawing.Size(100, 20)
        Me.TxtFr3.TabIndex = 5
        '
        'TxtFr2
        '
        Me.TxtFr2.Location = New System.Drawing.Point(70, 64)
        Me.TxtFr2.Name = "TxtFr2"
        Me.TxtFr2.Size = New System.Drawing.Size(100, 20)
        Me.TxtFr2.TabIndex = 4
        '
        'TxtFr1
        '
        Me.TxtFr1.Location = New System.Drawing.Point(70, 38)
        Me.TxtFr1.Name = "TxtFr1"
        Me.TxtFr1.Size = New System.Drawing.Size(100, 20)
        Me.TxtFr1.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(258, 19)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(73, 13)
        Me.Label19.TabIndex = 19
        Me.Label19.Text = "Stock Code"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(83, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(73, 13)
        Me.Label18.TabIndex = 18
        Me.Label18.Text = "Stock Code"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label14.ForeColor = System.Drawing.SystemColors.Window
        Me.Label14.Image = CType(resources.GetObject("Label14.Image"), System.Drawing.Image)
        Me.Label14.Location = New System.Drawing.Point(187, 90)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 20)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Front 6:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label13.ForeColor = System.Drawing.SystemColors.Window
        Me.Label13.Image = CType(resources.GetObject("Label13.Image"), System.Drawing.Image)
        Me.Label13.Location = New System.Drawing.Point(187, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 20)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Front 5:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label12.ForeColor = System.Drawing.SystemColors.Window
        Me.Label12.Image = CType(resources.GetObject("Label12.Image"), System.Drawing.Image)
        Me.Label12.Location = New System.Drawing.Point(187, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 20)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Front 4:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label11.ForeColor = System.Drawing.SystemColors.Window
        Me.Label11.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.Label11.Location = New System.Drawing.Point(13, 90)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 20)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Front 3:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label10.ForeColor = System.Drawing.SystemColors.Window
        Me.Label10.Image = CType(resources.GetObject("Label10.Image"), System.Drawing.Image)
        Me.Label10.Location = New System.Drawing.Point(13, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 20)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Front 2:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label9.ForeColor = System.Drawing.SystemColors.Window
        Me.Label9.Image = CType(resources.GetObject("Label9.Image"), System.Drawing.Image)
        Me.Label9.Location = New System.Drawing.Point(13, 38)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 20)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Front 1:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TcpMailSettings
        '
        Me.TcpMailSettings.BackColor = System.Drawing.Color.Transparent
        Me.TcpMailSettings.Controls.Add(Me.Label1)
        Me.TcpMailSettings.Controls.Add(Me.TxtRegEmail)
        Me.TcpMailSettings.Controls.Add(Me.TxtPaymentEmail)
        Me.TcpMailSettings.Controls.Add(Me.Label23)
        Me.TcpMailSettings.Controls.Add(Me.Label22)
        Me.TcpMailSettings.Location = New System.Drawing.Point(4, 22)
        Me.TcpMailSettings.Name = "TcpMailSettings"
        Me.TcpMailSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpMailSettings.Size = New System.Drawing.Size(359, 134)
        Me.TcpMailSettings.TabIndex = 2
        Me.TcpMailSettings.Text = "Mail Settings"
        Me.TcpMailSettings.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Your email addresses"
        '
        'TxtRegEmail
        '
        Me.TxtRegEmail.Location = New System.Drawing.Point(139, 77)
        Me.TxtRegEmail.Name = "TxtRegEmail"
        Me.TxtRegEmail.Size = New System.Drawing.Size(199, 20)
        Me.TxtRegEmail.TabIndex = 3
        '
        'TxtPaymentEmail
        '
        Me.TxtPaymentEmail.Location = New System.Drawing.Point(139, 50)
        Me.TxtPaymentEmail.Name = "TxtPaymentEmail"
        Me.TxtPaymentEmail.Size = New System.Drawing.Size(199, 20)
        Me.TxtPaymentEmail.TabIndex = 2
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.Window
        Me.Label23.Image = CType(resources.GetObject("Label23.Image"), System.Drawing.Image)
        Me.Label23.Location = New System.Drawing.Point(20, 77)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(121, 20)
        Me.Label23.TabIndex = 5
        Me.Label23.Text = "Registration Email:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.Window
        Me.Label22.Image = CType(resources.GetObject("Label22.Image"), System.Drawing.Image)
        Me.Label22.Location = New System.Drawing.Point(20, 50)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(121, 20)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Payment Email:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FrmOnlineSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(376, 169)
        Me.Controls.Add(Me.TcOnlineSettings)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmOnlineSettings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Main Online settings"
        Me.TopMost = True
        Me.TcOnlineSettings.ResumeLayout(False)
        Me.TcpFront.ResumeLayout(False)
        Me.TcpFront.PerformLayout()
        Me.TcpMailSettings.ResumeLayout(False)
        Me.TcpMailSettings.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TcOnlineSettings As System.Windows.Forms.TabControl
    Friend WithEvents TcpFront As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtFr4 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtFr3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtFr2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtFr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtFr6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtFr5 As System.Windows.Forms.TextBox
    Friend WithEvents TcpMailSettings As System.Windows.Forms.TabPage
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtRegEmail As System.Windows.Forms.TextBox
    Friend WithEvents TxtPaymentEmail As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class

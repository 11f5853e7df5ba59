<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLogin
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
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLogin))
    Me.LblVersion = New System.Windows.Forms.Label()
    Me.GrpBoxLogin = New System.Windows.Forms.GroupBox()
    Me.BtnInfo = New System.Windows.Forms.Button()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.TxtPassword = New System.Windows.Forms.TextBox()
    Me.TxtUsername = New System.Windows.Forms.TextBox()
    Me.BtnLogin = New System.Windows.Forms.Button()
    Me.BtnQuit = New System.Windows.Forms.Button()
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    Me.LblCopyRight = New System.Windows.Forms.Label()
    Me.TmrOpacity = New System.Windows.Forms.Timer(Me.components)
    Me.LblOptions = New System.Windows.Forms.Label()
    Me.GrpBoxLogin.SuspendLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'LblVersion
    '
    Me.LblVersion.AutoSize = True
    Me.LblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblVersion.Location = New System.Drawing.Point(220, 31)
    Me.LblVersion.Name = "LblVersion"
    Me.LblVersion.Size = New System.Drawing.Size(10, 13)
    Me.LblVersion.TabIndex = 9
    Me.LblVersion.Text = "-"
    '
    'GrpBoxLogin
    '
    Me.GrpBoxLogin.Controls.Add(Me.BtnInfo)
    Me.GrpBoxLogin.Controls.Add(Me.Label1)
    Me.GrpBoxLogin.Controls.Add(Me.Label2)
    Me.GrpBoxLogin.Controls.Add(Me.TxtPassword)
    Me.GrpBoxLogin.Controls.Add(Me.TxtUsername)
    Me.GrpBoxLogin.Controls.Add(Me.BtnLogin)
    Me.GrpBoxLogin.Controls.Add(Me.BtnQuit)
    Me.GrpBoxLogin.Location = New System.Drawing.Point(6, 41)
    Me.GrpBoxLogin.Name = "GrpBoxLogin"
    Me.GrpBoxLogin.Size = New System.Drawing.Size(264, 98)
    Me.GrpBoxLogin.TabIndex = 7
    Me.GrpBoxLogin.TabStop = False
    Me.GrpBoxLogin.Text = "Login"
    '
    'BtnInfo
    '
    Me.BtnInfo.Cursor = System.Windows.Forms.Cursors.Help
    Me.BtnInfo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.BtnInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.BtnInfo.Location = New System.Drawing.Point(243, 40)
    Me.BtnInfo.Name = "BtnInfo"
    Me.BtnInfo.Size = New System.Drawing.Size(16, 20)
    Me.BtnInfo.TabIndex = 4
    Me.BtnInfo.Text = "?"
    Me.BtnInfo.UseVisualStyleBackColor = True
    '
    'Label1
    '
    Me.Label1.BackColor = System.Drawing.Color.CornflowerBlue
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.SystemColors.Window
    Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
    Me.Label1.Location = New System.Drawing.Point(25, 17)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(71, 20)
    Me.Label1.TabIndex = 2
    Me.Label1.Text = "User name:"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label2
    '
    Me.Label2.BackColor = System.Drawing.Color.CornflowerBlue
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.ForeColor = System.Drawing.SystemColors.Window
    Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
    Me.Label2.Location = New System.Drawing.Point(25, 40)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(71, 20)
    Me.Label2.TabIndex = 3
    Me.Label2.Text = "Password:"
    Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'TxtPassword
    '
    Me.TxtPassword.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.TxtPassword.Location = New System.Drawing.Point(95, 40)
    Me.TxtPassword.Name = "TxtPassword"
    Me.TxtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
    Me.TxtPassword.Size = New System.Drawing.Size(145, 20)
    Me.TxtPassword.TabIndex = 1
    '
    'TxtUsername
    '
    Me.TxtUsername.Location = New System.Drawing.Point(95, 17)
    Me.TxtUsername.Name = "TxtUsername"
    Me.TxtUsername.Size = New System.Drawing.Size(145, 20)
    Me.TxtUsername.TabIndex = 0
    '
    'BtnLogin
    '
    Me.BtnLogin.BackColor = System.Drawing.SystemColors.Control
    Me.BtnLogin.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.BtnLogin.Location = New System.Drawing.Point(45, 67)
    Me.BtnLogin.Name = "BtnLogin"
    Me.BtnLogin.Size = New System.Drawing.Size(75, 23)
    Me.BtnLogin.TabIndex = 2
    Me.BtnLogin.Text = "Login"
    Me.BtnLogin.UseVisualStyleBackColor = False
    '
    'BtnQuit
    '
    Me.BtnQuit.BackColor = System.Drawing.SystemColors.Control
    Me.BtnQuit.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.BtnQuit.Location = New System.Drawing.Point(145, 67)
    Me.BtnQuit.Name = "BtnQuit"
    Me.BtnQuit.Size = New System.Drawing.Size(75, 23)
    Me.BtnQuit.TabIndex = 3
    Me.BtnQuit.Text = "Quit"
    Me.BtnQuit.UseVisualStyleBackColor = False
    '
    'PictureBox1
    '
    Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
    Me.PictureBox1.Location = New System.Drawing.Point(31, 0)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(215, 36)
    Me.PictureBox1.TabIndex = 10
    Me.PictureBox1.TabStop = False
    '
    'LblCopyRight
    '
    Me.LblCopyRight.BackColor = System.Drawing.Color.White
    Me.LblCopyRight.ForeColor = System.Drawing.SystemColors.HotTrack
    Me.LblCopyRight.Location = New System.Drawing.Point(6, 156)
    Me.LblCopyRight.Name = "LblCopyRight"
    Me.LblCopyRight.Size = New System.Drawing.Size(264, 15)
    Me.LblCopyRight.TabIndex = 11
    Me.LblCopyRight.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'TmrOpacity
    '
    Me.TmrOpacity.Enabled = True
    Me.TmrOpacity.Interval = 50
    '
    'LblOptions
    '
    Me.LblOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.LblOptions.AutoSize = True
    Me.LblOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblOptions.ForeColor = System.Drawing.Color.Blue
    Me.LblOptions.Location = New System.Drawing.Point(7, 142)
    Me.LblOptions.Name = "LblOptions"
    Me.LblOptions.Size = New System.Drawing.Size(11, 13)
    Me.LblOptions.TabIndex = 12
    Me.LblOptions.Text = "-"
    Me.LblOptions.Visible = False
    '
    'FrmLogin
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.ClientSize = New System.Drawing.Size(272, 172)
    Me.Controls.Add(Me.LblOptions)
    Me.Controls.Add(Me.LblVersion)
    Me.Controls.Add(Me.PictureBox1)
    Me.Controls.Add(Me.LblCopyRight)
    Me.Controls.Add(Me.GrpBoxLogin)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.MaximumSize = New System.Drawing.Size(288, 211)
    Me.MinimumSize = New System.Drawing.Size(288, 211)
    Me.Name = "FrmLogin"
    Me.Opacity = 0R
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.GrpBoxLogin.ResumeLayout(False)
    Me.GrpBoxLogin.PerformLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents LblVersion As System.Windows.Forms.Label
  Friend WithEvents GrpBoxLogin As System.Windows.Forms.GroupBox
  Friend WithEvents TxtUsername As System.Windows.Forms.TextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents BtnLogin As System.Windows.Forms.Button
  Friend WithEvents BtnQuit As System.Windows.Forms.Button
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  Friend WithEvents TxtPassword As System.Windows.Forms.TextBox
  Friend WithEvents LblCopyRight As System.Windows.Forms.Label
  Friend WithEvents BtnInfo As System.Windows.Forms.Button
  Friend WithEvents TmrOpacity As System.Windows.Forms.Timer
  Friend WithEvents LblOptions As System.Windows.Forms.Label
End Class

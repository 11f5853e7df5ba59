<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMessaging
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
        Me.TxtMessage = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbBoxUsers = New System.Windows.Forms.ComboBox()
        Me.LblToUser = New System.Windows.Forms.Label()
        Me.LblFromUser = New System.Windows.Forms.Label()
        Me.TxtSubject = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnSend = New System.Windows.Forms.Button()
        Me.BtnReply = New System.Windows.Forms.Button()
        Me.BtnClear = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TxtMessage
        '
        Me.TxtMessage.Location = New System.Drawing.Point(12, 81)
        Me.TxtMessage.Multiline = True
        Me.TxtMessage.Name = "TxtMessage"
        Me.TxtMessage.Size = New System.Drawing.Size(308, 96)
        Me.TxtMessage.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Message from:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Message to:"
        '
        'CmbBoxUsers
        '
        Me.CmbBoxUsers.FormattingEnabled = True
        Me.CmbBoxUsers.Location = New System.Drawing.Point(218, 28)
        Me.CmbBoxUsers.Name = "CmbBoxUsers"
        Me.CmbBoxUsers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbBoxUsers.Size = New System.Drawing.Size(102, 21)
        Me.CmbBoxUsers.TabIndex = 1
        Me.CmbBoxUsers.Text = "Select a user"
        '
        'LblToUser
        '
        Me.LblToUser.AutoSize = True
        Me.LblToUser.Location = New System.Drawing.Point(88, 31)
        Me.LblToUser.Name = "LblToUser"
        Me.LblToUser.Size = New System.Drawing.Size(10, 13)
        Me.LblToUser.TabIndex = 4
        Me.LblToUser.Text = ":"
        '
        'LblFromUser
        '
        Me.LblFromUser.AutoSize = True
        Me.LblFromUser.Location = New System.Drawing.Point(88, 9)
        Me.LblFromUser.Name = "LblFromUser"
        Me.LblFromUser.Size = New System.Drawing.Size(10, 13)
        Me.LblFromUser.TabIndex = 5
        Me.LblFromUser.Text = ":"
        '
        'TxtSubject
        '
        Me.TxtSubject.Location = New System.Drawing.Point(64, 55)
        Me.TxtSubject.Name = "TxtSubject"
        Me.TxtSubject.Size = New System.Drawing.Size(256, 20)
        Me.TxtSubject.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label3.ForeColor = System.Drawing.SystemColors.Window
        Me.Label3.Image = Global.SeldeBex.My.Resources.Resources.LblBackGround
        Me.Label3.Location = New System.Drawing.Point(12, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 20)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Subject:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnSend
        '
        Me.BtnSend.Location = New System.Drawing.Point(243, 184)
        Me.BtnSend.Name = "BtnSend"
        Me.BtnSend.Size = New System.Drawing.Size(75, 23)
        Me.BtnSend.TabIndex = 6
        Me.BtnSend.Text = "Send"
        Me.BtnSend.UseVisualStyleBackColor = True
        '
        'BtnReply
        '
        Me.BtnReply.Location = New System.Drawing.Point(12, 184)
        Me.BtnReply.Name = "BtnReply"
        Me.BtnReply.Size = New System.Drawing.Size(75, 23)
        Me.BtnReply.TabIndex = 4
        Me.BtnReply.Text = "Reply"
        Me.BtnReply.UseVisualStyleBackColor = True
        '
        'BtnClear
        '
        Me.BtnClear.Location = New System.Drawing.Point(130, 184)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(75, 23)
        Me.BtnClear.TabIndex = 5
        Me.BtnClear.Text = "Clear"
        Me.BtnClear.UseVisualStyleBackColor = True
        '
        'FrmMessaging
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(332, 213)
        Me.Controls.Add(Me.BtnClear)
        Me.Controls.Add(Me.TxtSubject)
        Me.Controls.Add(Me.BtnReply)
        Me.Controls.Add(Me.BtnSend)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CmbBoxUsers)
        Me.Controls.Add(Me.LblFromUser)
        Me.Controls.Add(Me.LblToUser)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmMessaging"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Messaging"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtMessage As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbBoxUsers As System.Windows.Forms.ComboBox
    Friend WithEvents LblToUser As System.Windows.Forms.Label
    Friend WithEvents LblFromUser As System.Windows.Forms.Label
    Friend WithEvents TxtSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnSend As System.Windows.Forms.Button
    Friend WithEvents BtnReply As System.Windows.Forms.Button
    Friend WithEvents BtnClear As System.Windows.Forms.Button
End Class

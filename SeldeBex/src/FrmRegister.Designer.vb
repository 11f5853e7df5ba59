<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRegister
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
        Me.LblSIVersion = New System.Windows.Forms.Label()
        Me.LblSerialNumber = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtUnlockCode = New System.Windows.Forms.TextBox()
        Me.BtnUnlock = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblSIVersion
        '
        Me.LblSIVersion.AutoSize = True
        Me.LblSIVersion.Location = New System.Drawing.Point(12, 12)
        Me.LblSIVersion.Name = "LblSIVersion"
        Me.LblSIVersion.Size = New System.Drawing.Size(0, 13)
        Me.LblSIVersion.TabIndex = 0
        '
        'LblSerialNumber
        '
        Me.LblSerialNumber.AutoSize = True
        Me.LblSerialNumber.Location = New System.Drawing.Point(12, 36)
        Me.LblSerialNumber.Name = "LblSerialNumber"
        Me.LblSerialNumber.Size = New System.Drawing.Size(76, 13)
        Me.LblSerialNumber.TabIndex = 1
        Me.LblSerialNumber.Text = "Serial Number:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Unlock Code:"
        '
        'TxtUnlockCode
        '
        Me.TxtUnlockCode.Location = New System.Drawing.Point(100, 63)
        Me.TxtUnlockCode.MaxLength = 6
        Me.TxtUnlockCode.Name = "TxtUnlockCode"
        Me.TxtUnlockCode.Size = New System.Drawing.Size(120, 20)
        Me.TxtUnlockCode.TabIndex = 3
        '
        'BtnUnlock
        '
        Me.BtnUnlock.Location = New System.Drawing.Point(100, 96)
        Me.BtnUnlock.Name = "BtnUnlock"
        Me.BtnUnlock.Size = New System.Drawing.Size(75, 23)
        Me.BtnUnlock.TabIndex = 4
        Me.BtnUnlock.Text = "Unlock"
        Me.BtnUnlock.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(185, 96)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.BtnCancel.TabIndex = 5
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'FrmRegister
        '
        Me.AcceptButton = Me.BtnUnlock
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(284, 131)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnUnlock)
        Me.Controls.Add(Me.TxtUnlockCode)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LblSerialNumber)
        Me.Controls.Add(Me.LblSIVersion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmRegister"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Register / Unlock software"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblSIVersion As System.Windows.Forms.Label
    Friend WithEvents LblSerialNumber As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtUnlockCode As System.Windows.Forms.TextBox
    Friend WithEvents BtnUnlock As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAddManufacturer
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
        Me.LstBoxMan = New System.Windows.Forms.ListBox()
        Me.BtnAddMan = New System.Windows.Forms.Button()
        Me.BtnDelMan = New System.Windows.Forms.Button()
        Me.TxtManName = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'LstBoxMan
        '
        Me.LstBoxMan.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.LstBoxMan.FormattingEnabled = True
        Me.LstBoxMan.Location = New System.Drawing.Point(12, 12)
        Me.LstBoxMan.Name = "LstBoxMan"
        Me.LstBoxMan.Size = New System.Drawing.Size(199, 212)
        Me.LstBoxMan.TabIndex = 0
        '
        'BtnAddMan
        '
        Me.BtnAddMan.Location = New System.Drawing.Point(217, 229)
        Me.BtnAddMan.Name = "BtnAddMan"
        Me.BtnAddMan.Size = New System.Drawing.Size(75, 23)
        Me.BtnAddMan.TabIndex = 1
        Me.BtnAddMan.Text = "Add"
        Me.BtnAddMan.UseVisualStyleBackColor = True
        '
        'BtnDelMan
        '
        Me.BtnDelMan.Location = New System.Drawing.Point(217, 201)
        Me.BtnDelMan.Name = "BtnDelMan"
        Me.BtnDelMan.Size = New System.Drawing.Size(75, 23)
        Me.BtnDelMan.TabIndex = 2
        Me.BtnDelMan.Text = "Delete"
        Me.BtnDelMan.UseVisualStyleBackColor = True
        '
        'TxtManName
        '
        Me.TxtManName.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtManName.Location = New System.Drawing.Point(13, 231)
        Me.TxtManName.MaxLength = 25
        Me.TxtManName.Name = "TxtManName"
        Me.TxtManName.Size = New System.Drawing.Size(198, 20)
        Me.TxtManName.TabIndex = 4
        '
        'FrmAddManufacturer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(297, 262)
        Me.Controls.Add(Me.TxtManName)
        Me.Controls.Add(Me.BtnDelMan)
        Me.Controls.Add(Me.BtnAddMan)
        Me.Controls.Add(Me.LstBoxMan)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmAddManufacturer"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Manufacturers"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LstBoxMan As System.Windows.Forms.ListBox
    Friend WithEvents BtnAddMan As System.Windows.Forms.Button
    Friend WithEvents BtnDelMan As System.Windows.Forms.Button
    Friend WithEvents TxtManName As System.Windows.Forms.TextBox
End Class

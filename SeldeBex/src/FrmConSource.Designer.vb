<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConSource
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
        Me.TxtSourceName = New System.Windows.Forms.TextBox
        Me.BtnDelSource = New System.Windows.Forms.Button
        Me.BtnAddSource = New System.Windows.Forms.Button
        Me.LstBoxSource = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'TxtSourceName
        '
        Me.TxtSourceName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSourceName.Location = New System.Drawing.Point(13, 231)
        Me.TxtSourceName.Name = "TxtSourceName"
        Me.TxtSourceName.Size = New System.Drawing.Size(198, 20)
        Me.TxtSourceName.TabIndex = 9
        '
        'BtnDelSource
        '
        Me.BtnDelSource.Location = New System.Drawing.Point(217, 201)
        Me.BtnDelSource.Name = "BtnDelSource"
        Me.BtnDelSource.Size = New System.Drawing.Size(75, 23)
        Me.BtnDelSource.TabIndex = 7
        Me.BtnDelSource.Text = "Delete"
        Me.BtnDelSource.UseVisualStyleBackColor = True
        '
        'BtnAddSource
        '
        Me.BtnAddSource.Location = New System.Drawing.Point(217, 229)
        Me.BtnAddSource.Name = "BtnAddSource"
        Me.BtnAddSource.Size = New System.Drawing.Size(75, 23)
        Me.BtnAddSource.TabIndex = 6
        Me.BtnAddSource.Text = "Add"
        Me.BtnAddSource.UseVisualStyleBackColor = True
        '
        'LstBoxSource
        '
        Me.LstBoxSource.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LstBoxSource.FormattingEnabled = True
        Me.LstBoxSource.Location = New System.Drawing.Point(12, 12)
        Me.LstBoxSource.Name = "LstBoxSource"
        Me.LstBoxSource.Size = New System.Drawing.Size(199, 212)
        Me.LstBoxSource.TabIndex = 5
        '
        'FrmConSource
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(297, 262)
        Me.Controls.Add(Me.TxtSourceName)
        Me.Controls.Add(Me.BtnDelSource)
        Me.Controls.Add(Me.BtnAddSource)
        Me.Controls.Add(Me.LstBoxSource)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmConSource"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contact Source"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtSourceName As System.Windows.Forms.TextBox
    Friend WithEvents BtnDelSource As System.Windows.Forms.Button
    Friend WithEvents BtnAddSource As System.Windows.Forms.Button
    Friend WithEvents LstBoxSource As System.Windows.Forms.ListBox
End Class

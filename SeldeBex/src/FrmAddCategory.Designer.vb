<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAddCategory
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
        Me.LstBoxCat = New System.Windows.Forms.ListBox()
        Me.TxtCatName = New System.Windows.Forms.TextBox()
        Me.BtnAddCat = New System.Windows.Forms.Button()
        Me.BtnDelCat = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LstBoxCat
        '
        Me.LstBoxCat.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.LstBoxCat.FormattingEnabled = True
        Me.LstBoxCat.Location = New System.Drawing.Point(12, 12)
        Me.LstBoxCat.Name = "LstBoxCat"
        Me.LstBoxCat.Size = New System.Drawing.Size(199, 212)
        Me.LstBoxCat.TabIndex = 1
        '
        'TxtCatName
        '
        Me.TxtCatName.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtCatName.Location = New System.Drawing.Point(12, 231)
        Me.TxtCatName.MaxLength = 50
        Me.TxtCatName.Name = "TxtCatName"
        Me.TxtCatName.Size = New System.Drawing.Size(199, 20)
        Me.TxtCatName.TabIndex = 2
        '
        'BtnAddCat
        '
        Me.BtnAddCat.Location = New System.Drawing.Point(217, 229)
        Me.BtnAddCat.Name = "BtnAddCat"
        Me.BtnAddCat.Size = New System.Drawing.Size(75, 23)
        Me.BtnAddCat.TabIndex = 3
        Me.BtnAddCat.Text = "Add"
        Me.BtnAddCat.UseVisualStyleBackColor = True
        '
        'BtnDelCat
        '
        Me.BtnDelCat.Location = New System.Drawing.Point(217, 201)
        Me.BtnDelCat.Name = "BtnDelCat"
        Me.BtnDelCat.Size = New System.Drawing.Size(75, 23)
        Me.BtnDelCat.TabIndex = 4
        Me.BtnDelCat.Text = "Delete"
        Me.BtnDelCat.UseVisualStyleBackColor = True
        '
        'FrmAddCategory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(297, 262)
        Me.Controls.Add(Me.BtnDelCat)
        Me.Controls.Add(Me.BtnAddCat)
        Me.Controls.Add(Me.TxtCatName)
        Me.Controls.Add(Me.LstBoxCat)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmAddCategory"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Categories"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LstBoxCat As System.Windows.Forms.ListBox
    Friend WithEvents TxtCatName As System.Windows.Forms.TextBox
    Friend WithEvents BtnAddCat As System.Windows.Forms.Button
    Friend WithEvents BtnDelCat As System.Windows.Forms.Button
End Class

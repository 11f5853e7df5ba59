<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAbout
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

    Friend WithEvents TLPMainLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblProdName As System.Windows.Forms.Label
    Friend WithEvents LblVersion As System.Windows.Forms.Label
    Friend WithEvents LblCompName As System.Windows.Forms.Label
    Friend WithEvents TxtDescription As System.Windows.Forms.TextBox
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents LblCopyright As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAbout))
        Me.TLPMainLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.PicBoxBluePic = New System.Windows.Forms.PictureBox()
        Me.LblProdName = New System.Windows.Forms.Label()
        Me.LblVersion = New System.Windows.Forms.Label()
        Me.LblCopyright = New System.Windows.Forms.Label()
        Me.LblCompName = New System.Windows.Forms.Label()
        Me.TxtDescription = New System.Windows.Forms.TextBox()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.TLPMainLayout.SuspendLayout()
        CType(Me.PicBoxBluePic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TLPMainLayout
        '
        Me.TLPMainLayout.ColumnCount = 2
        Me.TLPMainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TLPMainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 67.0!))
        Me.TLPMainLayout.Controls.Add(Me.PicBoxBluePic, 0, 0)
        Me.TLPMainLayout.Controls.Add(Me.LblProdName, 1, 0)
        Me.TLPMainLayout.Controls.Add(Me.LblVersion, 1, 1)
        Me.TLPMainLayout.Controls.Add(Me.LblCopyright, 1, 2)
        Me.TLPMainLayout.Controls.Add(Me.LblCompName, 1, 3)
        Me.TLPMainLayout.Controls.Add(Me.TxtDescription, 1, 4)
        Me.TLPMainLayout.Controls.Add(Me.BtnOK, 1, 5)
        Me.TLPMainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLPMainLayout.Location = New System.Drawing.Point(9, 9)
        Me.TLPMainLayout.Name = "TLPMainLayout"
        Me.TLPMainLayout.RowCount = 6
        Me.TLPMainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TLPMainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TLPMainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TLPMainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TLPMainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 47.18615!))
        Me.TLPMainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.98701!))
        Me.TLPMainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLPMainLayout.Size = New System.Drawing.Size(401, 231)
        Me.TLPMainLayout.TabIndex = 0
        '
        'PicBoxBluePic
        '
        Me.PicBoxBluePic.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicBoxBluePic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicBoxBluePic.Image = CType(resources.GetObject("PicBoxBluePic.Image"), System.Drawing.Image)
        Me.PicBoxBluePic.Location = New System.Drawing.Point(3, 3)
        Me.PicBoxBluePic.Name = "PicBoxBluePic"
        Me.TLPMainLayout.SetRowSpan(Me.PicBoxBluePic, 6)
        Me.PicBoxBluePic.Size = New System.Drawing.Size(126, 225)
        Me.PicBoxBluePic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoxBluePic.TabIndex = 0
        Me.PicBoxBluePic.TabStop = False
        '
        'LblProdName
        '
        Me.LblProdName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblProdName.Location = New System.Drawing.Point(138, 0)
        Me.LblProdName.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.LblProdName.MaximumSize = New System.Drawing.Size(0, 17)
        Me.LblProdName.Name = "LblProdName"
        Me.LblProdName.Size = New System.Drawing.Size(260, 17)
        Me.LblProdName.TabIndex = 0
        Me.LblProdName.Text = "Product Name"
        Me.LblProdName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblVersion
        '
        Me.LblVersion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblVersion.Location = New System.Drawing.Point(138, 23)
        Me.LblVersion.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.LblVersion.MaximumSize = New System.Drawing.Size(0, 17)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(260, 17)
        Me.LblVersion.TabIndex = 0
        Me.LblVersion.Text = "Version"
        Me.LblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCopyright
        '
        Me.LblCopyright.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCopyright.Location = New System.Drawing.Point(138, 46)
        Me.LblCopyright.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.LblCopyright.MaximumSize = New System.Drawing.Size(0, 17)
        Me.LblCopyright.Name = "LblCopyright"
        Me.LblCopyright.Size = New System.Drawing.Size(260, 17)
        Me.LblCopyright.TabIndex = 0
        Me.LblCopyright.Text = "Copyright"
        Me.LblCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCompName
        '
        Me.LblCompName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCompName.Location = New System.Drawing.Point(138, 69)
        Me.LblCompName.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.LblCompName.MaximumSize = New System.Drawing.Size(0, 17)
        Me.LblCompName.Name = "LblCompName"
        Me.LblCompName.Size = New System.Drawing.Size(260, 17)
        Me.LblCompName.TabIndex = 0
        Me.LblCompName.Text = "Company Name"
        Me.LblCompName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDescription
        '
        Me.TxtDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtDescription.Location = New System.Drawing.Point(138, 95)
        Me.TxtDescription.Margin = New System.Windows.Forms.Padding(6, 3, 3, 3)
        Me.TxtDescription.Multiline = True
        Me.TxtDescription.Name = "TxtDescription"
        Me.TxtDescription.ReadOnly = True
        Me.TxtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxtDescription.Size = New System.Drawing.Size(260, 102)
        Me.TxtDescription.TabIndex = 0
        Me.TxtDescription.TabStop = False
        Me.TxtDescription.Text = resources.GetString("TxtDescription.Text")
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnOK.Location = New System.Drawing.Point(340, 205)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnOK.Size = New System.Drawing.Size(58, 23)
        Me.BtnOK.TabIndex = 0
        Me.BtnOK.Text = "&OK"
        '
        'FrmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(419, 249)
        Me.Controls.Add(Me.TLPMainLayout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAbout"
        Me.Padding = New System.Windows.Forms.Padding(9)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About Simple Invoice"
        Me.TLPMainLayout.ResumeLayout(False)
        Me.TLPMainLayout.PerformLayout()
        CType(Me.PicBoxBluePic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PicBoxBluePic As System.Windows.Forms.PictureBox

End Class

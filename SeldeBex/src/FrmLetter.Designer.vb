<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLetter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLetter))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnSpellChk = New System.Windows.Forms.Button()
        Me.BtnTextColour = New System.Windows.Forms.Button()
        Me.BtnBulletLines = New System.Windows.Forms.Button()
        Me.BtnLeftCentre = New System.Windows.Forms.Button()
        Me.CmbBoxSize = New System.Windows.Forms.ComboBox()
        Me.CmbBoxFont = New System.Windows.Forms.ComboBox()
        Me.BtnItalic = New System.Windows.Forms.Button()
        Me.BtnUnderline = New System.Windows.Forms.Button()
        Me.BtnBold = New System.Windows.Forms.Button()
        Me.RTBMessage = New SeldeBex.RichTextBoxEx()
        Me.BtnLoad = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtSubject = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.PrnLetter = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.BtnSpellChk)
        Me.GroupBox2.Controls.Add(Me.BtnTextColour)
        Me.GroupBox2.Controls.Add(Me.BtnBulletLines)
        Me.GroupBox2.Controls.Add(Me.BtnLeftCentre)
        Me.GroupBox2.Controls.Add(Me.CmbBoxSize)
        Me.GroupBox2.Controls.Add(Me.CmbBoxFont)
        Me.GroupBox2.Controls.Add(Me.BtnItalic)
        Me.GroupBox2.Controls.Add(Me.BtnUnderline)
        Me.GroupBox2.Controls.Add(Me.BtnBold)
        Me.GroupBox2.Controls.Add(Me.RTBMessage)
        Me.GroupBox2.Controls.Add(Me.BtnLoad)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TxtSubject)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(5, 35)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1006, 695)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Letter to all your customers - Please limit to 1 Page, about 42 lines."
        '
        'BtnSpellChk
        '
        Me.BtnSpellChk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSpellChk.Location = New System.Drawing.Point(695, 89)
        Me.BtnSpellChk.Name = "BtnSpellChk"
        Me.BtnSpellChk.Size = New System.Drawing.Size(42, 23)
        Me.BtnSpellChk.TabIndex = 18
        Me.BtnSpellChk.Text = "AbC"
        Me.ToolTip1.SetToolTip(Me.BtnSpellChk, "Spell Checker")
        Me.BtnSpellChk.UseVisualStyleBackColor = True
        '
        'BtnTextColour
        '
        Me.BtnTextColour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTextColour.ForeColor = System.Drawing.Color.Blue
        Me.BtnTextColour.Location = New System.Drawing.Point(524, 89)
        Me.BtnTextColour.Name = "BtnTextColour"
        Me.BtnTextColour.Size = New System.Drawing.Size(23, 23)
        Me.BtnTextColour.TabIndex = 17
        Me.BtnTextColour.Text = "A"
        Me.ToolTip1.SetToolTip(Me.BtnTextColour, "Font Colour")
        Me.BtnTextColour.UseVisualStyleBackColor = True
        '
        'BtnBulletLines
        '
        Me.BtnBulletLines.Image = CType(resources.GetObject("BtnBulletLines.Image"), System.Drawing.Image)
        Me.BtnBulletLines.Location = New System.Drawing.Point(667, 89)
        Me.BtnBulletLines.Name = "BtnBulletLines"
        Me.BtnBulletLines.Size = New System.Drawing.Size(23, 23)
        Me.BtnBulletLines.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.BtnBulletLines, "Bullet Point")
        Me.BtnBulletLines.UseVisualStyleBackColor = True
        '
        'BtnLeftCentre
        '
        Me.BtnLeftCentre.Image = CType(resources.GetObject("BtnLeftCentre.Image"), System.Drawing.Image)
        Me.BtnLeftCentre.Location = New System.Drawing.Point(639, 89)
        Me.BtnLeftCentre.Name = "BtnLeftCentre"
        Me.BtnLeftCentre.Size = New System.Drawing.Size(23, 23)
        Me.BtnLeftCentre.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.BtnLeftCentre, "Justify")
        Me.BtnLeftCentre.UseVisualStyleBackColor = True
        '
        'CmbBoxSize
        '
        Me.CmbBoxSize.FormattingEnabled = True
        Me.CmbBoxSize.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "24", "26", "28", "30", "32", "34", "36", "38", "40"})
        Me.CmbBoxSize.Location = New System.Drawing.Point(696, 67)
        Me.CmbBoxSize.Name = "CmbBoxSize"
        Me.CmbBoxSize.Size = New System.Drawing.Size(41, 21)
        Me.CmbBoxSize.TabIndex = 14
        Me.CmbBoxSize.Text = "10"
        Me.ToolTip1.SetToolTip(Me.CmbBoxSize, "Font Size")
        '
        'CmbBoxFont
        '
        Me.CmbBoxFont.FormattingEnabled = True
        Me.CmbBoxFont.Location = New System.Drawing.Point(524, 67)
        Me.CmbBoxFont.Name = "CmbBoxFont"
        Me.CmbBoxFont.Size = New System.Drawing.Size(166, 21)
        Me.CmbBoxFont.TabIndex = 13
        Me.CmbBoxFont.Text = "Arial"
        Me.ToolTip1.SetToolTip(Me.CmbBoxFont, "Font Style")
        '
        'BtnItalic
        '
        Me.BtnItalic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnItalic.Location = New System.Drawing.Point(610, 89)
        Me.BtnItalic.Name = "BtnItalic"
        Me.BtnItalic.Size = New System.Drawing.Size(23, 23)
        Me.BtnItalic.TabIndex = 12
        Me.BtnItalic.Text = "I"
        Me.ToolTip1.SetToolTip(Me.BtnItalic, "Italic")
        Me.BtnItalic.UseVisualStyleBackColor = True
        '
        'BtnUnderline
        '
        Me.BtnUnderline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUnderline.Location = New System.Drawing.Point(582, 89)
        Me.BtnUnderline.Name = "BtnUnderline"
        Me.BtnUnderline.Size = New System.Drawing.Size(23, 23)
        Me.BtnUnderline.TabIndex = 11
        Me.BtnUnderline.Text = "U"
        Me.ToolTip1.SetToolTip(Me.BtnUnderline, "Under Line")
        Me.BtnUnderline.UseVisualStyleBackColor = True
        '
        'BtnBold
        '
        Me.BtnBold.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBold.Location = New System.Drawing.Point(553, 89)
        Me.BtnBold.Name = "BtnBold"
        Me.BtnBold.Size = New System.Drawing.Size(23, 23)
        Me.BtnBold.TabIndex = 10
        Me.BtnBold.Text = "B"
        Me.ToolTip1.SetToolTip(Me.BtnBold, "Bold")
        Me.BtnBold.UseVisualStyleBackColor = True
        '
        'RTBMessage
        '
        Me.RTBMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RTBMessage.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTBMessage.Location = New System.Drawing.Point(54, 113)
        Me.RTBMessage.Name = "RTBMessage"
        Me.RTBMessage.Size = New System.Drawing.Size(683, 538)
        Me.RTBMessage.TabIndex = 8
        Me.RTBMessage.Text = ""
        '
        'BtnLoad
        '
        Me.BtnLoad.Image = CType(resources.GetObject("BtnLoad.Image"), System.Drawing.Image)
        Me.BtnLoad.Location = New System.Drawing.Point(134, 63)
        Me.BtnLoad.Name = "BtnLoad"
        Me.BtnLoad.Size = New System.Drawing.Size(22, 22)
        Me.BtnLoad.TabIndex = 1
        Me.BtnLoad.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.Window
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.Location = New System.Drawing.Point(54, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Load text:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Window
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.Location = New System.Drawing.Point(54, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Letter text:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Window
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(54, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Subject:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSubject
        '
        Me.TxtSubject.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSubject.Location = New System.Drawing.Point(134, 37)
        Me.TxtSubject.Name = "TxtSubject"
        Me.TxtSubject.Size = New System.Drawing.Size(262, 20)
        Me.TxtSubject.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.BtnPrint)
        Me.GroupBox1.Location = New System.Drawing.Point(5, -2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1006, 32)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'BtnPrint
        '
        Me.BtnPrint.Image = CType(resources.GetObject("BtnPrint.Image"), System.Drawing.Image)
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrint.Location = New System.Drawing.Point(2, 8)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(106, 23)
        Me.BtnPrint.TabIndex = 12
        Me.BtnPrint.Text = "      Print Letters"
        '
        'PrnLetter
        '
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
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'FrmLetter
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FrmLetter"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Mailshot customers by letter"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnLoad As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtSubject As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents PrnLetter As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents RTBMessage As SeldeBex.RichTextBoxEx
    Friend WithEvents BtnBold As System.Windows.Forms.Button
    Friend WithEvents BtnItalic As System.Windows.Forms.Button
    Friend WithEvents BtnUnderline As System.Windows.Forms.Button
    Friend WithEvents CmbBoxFont As System.Windows.Forms.ComboBox
    Friend WithEvents CmbBoxSize As System.Windows.Forms.ComboBox
    Friend WithEvents BtnLeftCentre As System.Windows.Forms.Button
    Friend WithEvents BtnBulletLines As System.Windows.Forms.Button
    Friend WithEvents BtnTextColour As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BtnSpellChk As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEmail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEmail))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnSend = New System.Windows.Forms.Button()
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
        Me.TxtFrom = New System.Windows.Forms.TextBox()
        Me.RTBBody = New SeldeBex.RichTextBoxEx()
        Me.TxtAttach = New System.Windows.Forms.TextBox()
        Me.TxtSubject = New System.Windows.Forms.TextBox()
        Me.BtnAttach = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.BtnSend)
        Me.GroupBox1.Location = New System.Drawing.Point(5, -2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1006, 32)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'BtnSend
        '
        Me.BtnSend.Image = CType(resources.GetObject("BtnSend.Image"), System.Drawing.Image)
        Me.BtnSend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSend.Location = New System.Drawing.Point(2, 8)
        Me.BtnSend.Name = "BtnSend"
        Me.BtnSend.Size = New System.Drawing.Size(106, 23)
        Me.BtnSend.TabIndex = 12
        Me.BtnSend.Text = "      Send Emails"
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
        Me.GroupBox2.Controls.Add(Me.TxtFrom)
        Me.GroupBox2.Controls.Add(Me.RTBBody)
        Me.GroupBox2.Controls.Add(Me.TxtAttach)
        Me.GroupBox2.Controls.Add(Me.TxtSubject)
        Me.GroupBox2.Controls.Add(Me.BtnAttach)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 35)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1006, 695)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Email to all your customers"
        '
        'BtnSpellChk
        '
        Me.BtnSpellChk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSpellChk.Location = New System.Drawing.Point(695, 89)
        Me.BtnSpellChk.Name = "BtnSpellChk"
        Me.BtnSpellChk.Size = New System.Drawing.Size(42, 23)
        Me.BtnSpellChk.TabIndex = 27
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
        Me.BtnTextColour.TabIndex = 26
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
        Me.BtnBulletLines.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.BtnBulletLines, "Bullet Point")
        Me.BtnBulletLines.UseVisualStyleBackColor = True
        '
        'BtnLeftCentre
        '
        Me.BtnLeftCentre.Image = CType(resources.GetObject("BtnLeftCentre.Image"), System.Drawing.Image)
        Me.BtnLeftCentre.Location = New System.Drawing.Point(639, 89)
        Me.BtnLeftCentre.Name = "BtnLeftCentre"
        Me.BtnLeftCentre.Size = New System.Drawing.Size(23, 23)
        Me.BtnLeftCentre.TabIndex = 24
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
        Me.CmbBoxSize.TabIndex = 23
        Me.CmbBoxSize.Text = "10"
        Me.ToolTip1.SetToolTip(Me.CmbBoxSize, "Font Size")
        '
        'CmbBoxFont
        '
        Me.CmbBoxFont.FormattingEnabled = True
        Me.CmbBoxFont.Location = New System.Drawing.Point(524, 67)
        Me.CmbBoxFont.Name = "CmbBoxFont"
        Me.CmbBoxFont.Size = New System.Drawing.Size(166, 21)
        Me.CmbBoxFont.TabIndex = 22
        Me.CmbBoxFont.Text = "Arial"
        Me.ToolTip1.SetToolTip(Me.CmbBoxFont, "Font Style")
        '
        'BtnItalic
        '
        Me.BtnItalic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnItalic.Location = New System.Drawing.Point(610, 89)
        Me.BtnItalic.Name = "BtnItalic"
        Me.BtnItalic.Size = New System.Drawing.Size(23, 23)
        Me.BtnItalic.TabIndex = 21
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
        Me.BtnUnderline.TabIndex = 20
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
        Me.BtnBold.TabIndex = 19
        Me.BtnBold.Text = "B"
        Me.ToolTip1.SetToolTip(Me.BtnBold, "Bold")
        Me.BtnBold.UseVisualStyleBackColor = True
        '
        'TxtFrom
        '
        Me.TxtFrom.Location = New System.Drawing.Point(590, 37)
        Me.TxtFrom.Name = "TxtFrom"
        Me.TxtFrom.Size = New System.Drawing.Size(147, 20)
        Me.TxtFrom.TabIndex = 3
        Me.TxtFrom.Text = "Type your email address here"
        '
        'RTBBody
        '
        Me.RTBBody.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RTBBody.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTBBody.Location = New System.Drawing.Point(54, 113)
        Me.RTBBody.Name = "RTBBody"
        Me.RTBBody.Size = New System.Drawing.Size(683, 538)
        Me.RTBBody.TabIndex = 18
        Me.RTBBody.Text = ""
        '
        'TxtAttach
        '
        Me.TxtAttach.Location = New System.Drawing.Point(134, 64)
        Me.TxtAttach.Name = "TxtAttach"
        Me.TxtAttach.Size = New System.Drawing.Size(241, 20)
        Me.TxtAttach.TabIndex = 1
        '
        'TxtSubject
        '
        Me.TxtSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSubject.Location = New System.Drawing.Point(134, 37)
        Me.TxtSubject.Name = "TxtSubject"
        Me.TxtSubject.Size = New System.Drawing.Size(262, 20)
        Me.TxtSubject.TabIndex = 0
        '
        'BtnAttach
        '
        Me.BtnAttach.Location = New System.Drawing.Point(375, 63)
        Me.BtnAttach.Name = "BtnAttach"
        Me.BtnAttach.Size = New System.Drawing.Size(22, 22)
        Me.BtnAttach.TabIndex = 8
        Me.BtnAttach.Text = "~"
        Me.BtnAttach.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.Window
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.Location = New System.Drawing.Point(54, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Attach a file:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Window
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(492, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "From your email:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.Label2.Text = "Email text:"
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
        Me.Label1.Size = New System.Drawing.Size(81, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Subject:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FrmEmail
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FrmEmail"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Mailshot customers by email"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSend As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnAttach As System.Windows.Forms.Button
    Friend WithEvents TxtAttach As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents RTBBody As SeldeBex.RichTextBoxEx
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BtnTextColour As System.Windows.Forms.Button
    Friend WithEvents BtnBulletLines As System.Windows.Forms.Button
    Friend WithEvents BtnLeftCentre As System.Windows.Forms.Button
    Friend WithEvents CmbBoxSize As System.Windows.Forms.ComboBox
    Friend WithEvents CmbBoxFont As System.Windows.Forms.ComboBox
    Friend WithEvents BtnItalic As System.Windows.Forms.Button
    Friend WithEvents BtnUnderline As System.Windows.Forms.Button
    Friend WithEvents BtnBold As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents BtnSpellChk As System.Windows.Forms.Button
End Class

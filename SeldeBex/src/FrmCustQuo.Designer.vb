<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCustQuo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCustQuo))
        Me.LblDateDue = New System.Windows.Forms.Label
        Me.LblCustAddress = New System.Windows.Forms.Label
        Me.LblCustContactName = New System.Windows.Forms.Label
        Me.LblCustCompanyName = New System.Windows.Forms.Label
        Me.LblAccNo = New System.Windows.Forms.Label
        Me.LblTotalSell = New System.Windows.Forms.Label
        Me.LblSell = New System.Windows.Forms.Label
        Me.LblQty = New System.Windows.Forms.Label
        Me.LblDesc = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.LblStkCode = New System.Windows.Forms.Label
        Me.LblQuoDate = New System.Windows.Forms.Label
        Me.LblQuoNo = New System.Windows.Forms.Label
        Me.LblVatTax = New System.Windows.Forms.Label
        Me.LblItem = New System.Windows.Forms.Label
        Me.BtnDown = New System.Windows.Forms.Button
        Me.BtnUp = New System.Windows.Forms.Button
        Me.LblCompReg = New System.Windows.Forms.Label
        Me.LblFax = New System.Windows.Forms.Label
        Me.LblPhone = New System.Windows.Forms.Label
        Me.LblQuoText = New System.Windows.Forms.Label
        Me.LblUrAddress = New System.Windows.Forms.Label
        Me.LblUrCompanyName = New System.Windows.Forms.Label
        Me.BtnRight = New System.Windows.Forms.Button
        Me.PicBoxLogo = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ChkBoxSafeArea = New System.Windows.Forms.CheckBox
        Me.BtnLeft = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        CType(Me.PicBoxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblDateDue
        '
        Me.LblDateDue.AutoSize = True
        Me.LblDateDue.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblDateDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDateDue.Location = New System.Drawing.Point(600, 317)
        Me.LblDateDue.Name = "LblDateDue"
        Me.LblDateDue.Size = New System.Drawing.Size(91, 20)
        Me.LblDateDue.TabIndex = 46
        Me.LblDateDue.Text = "Date Due:"
        Me.LblDateDue.Visible = False
        '
        'LblCustAddress
        '
        Me.LblCustAddress.AutoSize = True
        Me.LblCustAddress.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblCustAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustAddress.Location = New System.Drawing.Point(70, 180)
        Me.LblCustAddress.Name = "LblCustAddress"
        Me.LblCustAddress.Size = New System.Drawing.Size(141, 100)
        Me.LblCustAddress.TabIndex = 45
        Me.LblCustAddress.Text = "Customer Address" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Line 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Line 3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Line 4" & Global.Microsoft.VisualBasic.ChrW(13) & _
            Global.Microsoft.VisualBasic.ChrW(10) & "Post/Zip Code"
        '
        'LblCustContactName
        '
        Me.LblCustContactName.AutoSize = True
        Me.LblCustContactName.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblCustContactName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustContactName.Location = New System.Drawing.Point(70, 160)
        Me.LblCustContactName.Name = "LblCustContactName"
        Me.LblCustContactName.Size = New System.Drawing.Size(111, 20)
        Me.LblCustContactName.TabIndex = 44
        Me.LblCustContactName.Text = "Contact Name"
        '
        'LblCustCompanyName
        '
        Me.LblCustCompanyName.AutoSize = True
        Me.LblCustCompanyName.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblCustCompanyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustCompanyName.Location = New System.Drawing.Point(70, 140)
        Me.LblCustCompanyName.Name = "LblCustCompanyName"
        Me.LblCustCompanyName.Size = New System.Drawing.Size(216, 20)
        Me.LblCustCompanyName.TabIndex = 43
        Me.LblCustCompanyName.Text = "Customer/Company Name"
        '
        'LblAccNo
        '
        Me.LblAccNo.AutoSize = True
        Me.LblAccNo.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblAccNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccNo.Location = New System.Drawing.Point(15, 310)
        Me.LblAccNo.Name = "LblAccNo"
        Me.LblAccNo.Size = New System.Drawing.Size(71, 20)
        Me.LblAccNo.TabIndex = 42
        Me.LblAccNo.Text = "Acc No:"
        '
        'LblTotalSell
        '
        Me.LblTotalSell.AutoSize = True
        Me.LblTotalSell.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalSell.Location = New System.Drawing.Point(715, 345)
        Me.LblTotalSell.Name = "LblTotalSell"
        Me.LblTotalSell.Size = New System.Drawing.Size(33, 17)
        Me.LblTotalSell.TabIndex = 41
        Me.LblTotalSell.Text = "Net"
        '
        'LblSell
        '
        Me.LblSell.AutoSize = True
        Me.LblSell.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSell.Location = New System.Drawing.Point(649, 345)
        Me.LblSell.Name = "LblSell"
        Me.LblSell.Size = New System.Drawing.Size(37, 17)
        Me.LblSell.TabIndex = 40
        Me.LblSell.Text = "Unit"
        '
        'LblQty
        '
        Me.LblQty.AutoSize = True
        Me.LblQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblQty.Location = New System.Drawing.Point(584, 345)
        Me.LblQty.Name = "LblQty"
        Me.LblQty.Size = New System.Drawing.Size(33, 17)
        Me.LblQty.TabIndex = 39
        Me.LblQty.Text = "Qty"
        '
        'LblDesc
        '
        Me.LblDesc.AutoSize = True
        Me.LblDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDesc.Location = New System.Drawing.Point(130, 345)
        Me.LblDesc.Name = "LblDesc"
        Me.LblDesc.Size = New System.Drawing.Size(90, 17)
        Me.LblDesc.TabIndex = 38
        Me.LblDesc.Text = "Description"
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(19, 368)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(775, 2)
        Me.GroupBox2.TabIndex = 37
        Me.GroupBox2.TabStop = False
        '
        'LblStkCode
        '
        Me.LblStkCode.AutoSize = True
        Me.LblStkCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStkCode.Location = New System.Drawing.Point(15, 345)
        Me.LblStkCode.Name = "LblStkCode"
        Me.LblStkCode.Size = New System.Drawing.Size(80, 17)
        Me.LblStkCode.TabIndex = 36
        Me.LblStkCode.Text = "Item Code"
        '
        'LblQuoDate
        '
        Me.LblQuoDate.AutoSize = True
        Me.LblQuoDate.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblQuoDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblQuoDate.Location = New System.Drawing.Point(600, 297)
        Me.LblQuoDate.Name = "LblQuoDate"
        Me.LblQuoDate.Size = New System.Drawing.Size(91, 20)
        Me.LblQuoDate.TabIndex = 35
        Me.LblQuoDate.Text = "Quo Date:"
        '
        'LblQuoNo
        '
        Me.LblQuoNo.AutoSize = True
        Me.LblQuoNo.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblQuoNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblQuoNo.Location = New System.Drawing.Point(600, 260)
        Me.LblQuoNo.Name = "LblQuoNo"
        Me.LblQuoNo.Size = New System.Drawing.Size(74, 20)
        Me.LblQuoNo.TabIndex = 34
        Me.LblQuoNo.Text = "Quo No:"
        '
        'LblVatTax
        '
        Me.LblVatTax.AutoSize = True
        Me.LblVatTax.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblVatTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVatTax.Location = New System.Drawing.Point(600, 220)
        Me.LblVatTax.Name = "LblVatTax"
        Me.LblVatTax.Size = New System.Drawing.Size(91, 20)
        Me.LblVatTax.TabIndex = 33
        Me.LblVatTax.Text = "Vat/Tax No:"
        '
        'LblItem
        '
        Me.LblItem.AutoSize = True
        Me.LblItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblItem.Location = New System.Drawing.Point(362, 13)
        Me.LblItem.Name = "LblItem"
        Me.LblItem.Size = New System.Drawing.Size(14, 17)
        Me.LblItem.TabIndex = 5
        Me.LblItem.Text = "-"
        '
        'BtnDown
        '
        Me.BtnDown.Image = CType(resources.GetObject("BtnDown.Image"), System.Drawing.Image)
        Me.BtnDown.Location = New System.Drawing.Point(160, 10)
        Me.BtnDown.Name = "BtnDown"
        Me.BtnDown.Size = New System.Drawing.Size(75, 23)
        Me.BtnDown.TabIndex = 4
        Me.BtnDown.UseVisualStyleBackColor = True
        '
        'BtnUp
        '
        Me.BtnUp.Image = CType(resources.GetObject("BtnUp.Image"), System.Drawing.Image)
        Me.BtnUp.Location = New System.Drawing.Point(82, 10)
        Me.BtnUp.Name = "BtnUp"
        Me.BtnUp.Size = New System.Drawing.Size(75, 23)
        Me.BtnUp.TabIndex = 3
        Me.BtnUp.UseVisualStyleBackColor = True
        '
        'LblCompReg
        '
        Me.LblCompReg.AutoSize = True
        Me.LblCompReg.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblCompReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCompReg.Location = New System.Drawing.Point(600, 200)
        Me.LblCompReg.Name = "LblCompReg"
        Me.LblCompReg.Size = New System.Drawing.Size(138, 20)
        Me.LblCompReg.TabIndex = 32
        Me.LblCompReg.Text = "Company/Reg No:"
        '
        'LblFax
        '
        Me.LblFax.AutoSize = True
        Me.LblFax.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFax.Location = New System.Drawing.Point(600, 170)
        Me.LblFax.Name = "LblFax"
        Me.LblFax.Size = New System.Drawing.Size(63, 20)
        Me.LblFax.TabIndex = 31
        Me.LblFax.Text = "Fax No:"
        '
        'LblPhone
        '
        Me.LblPhone.AutoSize = True
        Me.LblPhone.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPhone.Location = New System.Drawing.Point(600, 150)
        Me.LblPhone.Name = "LblPhone"
        Me.LblPhone.Size = New System.Drawing.Size(112, 20)
        Me.LblPhone.TabIndex = 30
        Me.LblPhone.Text = "Telephone No:"
        '
        'LblQuoText
        '
        Me.LblQuoText.AutoSize = True
        Me.LblQuoText.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblQuoText.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblQuoText.ForeColor = System.Drawing.Color.Blue
        Me.LblQuoText.Location = New System.Drawing.Point(345, 175)
        Me.LblQuoText.Name = "LblQuoText"
        Me.LblQuoText.Size = New System.Drawing.Size(109, 37)
        Me.LblQuoText.TabIndex = 29
        Me.LblQuoText.Text = "Quote"
        '
        'LblUrAddress
        '
        Me.LblUrAddress.AutoSize = True
        Me.LblUrAddress.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblUrAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUrAddress.Location = New System.Drawing.Point(600, 40)
        Me.LblUrAddress.Name = "LblUrAddress"
        Me.LblUrAddress.Size = New System.Drawing.Size(177, 100)
        Me.LblUrAddress.TabIndex = 28
        Me.LblUrAddress.Text = "Your Company Address" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Line 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Line 3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Line 4" & Global.Microsoft.VisualBasic.ChrW(13) & _
            Global.Microsoft.VisualBasic.ChrW(10) & "Post/Zip Code"
        '
        'LblUrCompanyName
        '
        Me.LblUrCompanyName.AutoSize = True
        Me.LblUrCompanyName.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblUrCompanyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUrCompanyName.Location = New System.Drawing.Point(600, 20)
        Me.LblUrCompanyName.Name = "LblUrCompanyName"
        Me.LblUrCompanyName.Size = New System.Drawing.Size(177, 20)
        Me.LblUrCompanyName.TabIndex = 27
        Me.LblUrCompanyName.Text = "Your Company Name"
        '
        'BtnRight
        '
        Me.BtnRight.Image = CType(resources.GetObject("BtnRight.Image"), System.Drawing.Image)
        Me.BtnRight.Location = New System.Drawing.Point(238, 10)
        Me.BtnRight.Name = "BtnRight"
        Me.BtnRight.Size = New System.Drawing.Size(75, 23)
        Me.BtnRight.TabIndex = 2
        Me.BtnRight.UseVisualStyleBackColor = True
        '
        'PicBoxLogo
        '
        Me.PicBoxLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBoxLogo.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.PicBoxLogo.Location = New System.Drawing.Point(10, 10)
        Me.PicBoxLogo.Name = "PicBoxLogo"
        Me.PicBoxLogo.Size = New System.Drawing.Size(290, 135)
        Me.PicBoxLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoxLogo.TabIndex = 26
        Me.PicBoxLogo.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ChkBoxSafeArea)
        Me.GroupBox1.Controls.Add(Me.LblItem)
        Me.GroupBox1.Controls.Add(Me.BtnDown)
        Me.GroupBox1.Controls.Add(Me.BtnUp)
        Me.GroupBox1.Controls.Add(Me.BtnRight)
        Me.GroupBox1.Controls.Add(Me.BtnLeft)
        Me.GroupBox1.Controls.Add(Me.BtnSave)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 372)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(775, 36)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        '
        'ChkBoxSafeArea
        '
        Me.ChkBoxSafeArea.AutoSize = True
        Me.ChkBoxSafeArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBoxSafeArea.ForeColor = System.Drawing.Color.DarkMagenta
        Me.ChkBoxSafeArea.Location = New System.Drawing.Point(590, 14)
        Me.ChkBoxSafeArea.Name = "ChkBoxSafeArea"
        Me.ChkBoxSafeArea.Size = New System.Drawing.Size(105, 17)
        Me.ChkBoxSafeArea.TabIndex = 29
        Me.ChkBoxSafeArea.Text = "Info safe area"
        Me.ChkBoxSafeArea.UseVisualStyleBackColor = True
        '
        'BtnLeft
        '
        Me.BtnLeft.Image = CType(resources.GetObject("BtnLeft.Image"), System.Drawing.Image)
        Me.BtnLeft.Location = New System.Drawing.Point(4, 10)
        Me.BtnLeft.Name = "BtnLeft"
        Me.BtnLeft.Size = New System.Drawing.Size(75, 23)
        Me.BtnLeft.TabIndex = 1
        Me.BtnLeft.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(697, 10)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 23)
        Me.BtnSave.TabIndex = 0
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(19, 341)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(775, 2)
        Me.GroupBox3.TabIndex = 47
        Me.GroupBox3.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(825, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 52)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "Place items not needed to be" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "print below this text." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Then hit the 'Save' button."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(817, 10)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(2, 398)
        Me.GroupBox4.TabIndex = 48
        Me.GroupBox4.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(822, 70)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(181, 2)
        Me.GroupBox5.TabIndex = 50
        Me.GroupBox5.TabStop = False
        '
        'FrmCustQuo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1006, 416)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.LblCustAddress)
        Me.Controls.Add(Me.LblCustContactName)
        Me.Controls.Add(Me.LblCustCompanyName)
        Me.Controls.Add(Me.LblAccNo)
        Me.Controls.Add(Me.LblDateDue)
        Me.Controls.Add(Me.LblQuoDate)
        Me.Controls.Add(Me.LblQuoNo)
        Me.Controls.Add(Me.LblVatTax)
        Me.Controls.Add(Me.LblCompReg)
        Me.Controls.Add(Me.LblFax)
        Me.Controls.Add(Me.LblPhone)
        Me.Controls.Add(Me.LblQuoText)
        Me.Controls.Add(Me.LblUrAddress)
        Me.Controls.Add(Me.LblUrCompanyName)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.LblTotalSell)
        Me.Controls.Add(Me.LblSell)
        Me.Controls.Add(Me.LblQty)
        Me.Controls.Add(Me.LblDesc)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.LblStkCode)
        Me.Controls.Add(Me.PicBoxLogo)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmCustQuo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Quote Header layout - For Standard Quote & Professional Quote."
        Me.TopMost = True
        CType(Me.PicBoxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblDateDue As System.Windows.Forms.Label
    Friend WithEvents LblCustAddress As System.Windows.Forms.Label
    Friend WithEvents LblCustContactName As System.Windows.Forms.Label
    Friend WithEvents LblCustCompanyName As System.Windows.Forms.Label
    Friend WithEvents LblAccNo As System.Windows.Forms.Label
    Friend WithEvents LblTotalSell As System.Windows.Forms.Label
    Friend WithEvents LblSell As System.Windows.Forms.Label
    Friend WithEvents LblQty As System.Windows.Forms.Label
    Friend WithEvents LblDesc As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LblStkCode As System.Windows.Forms.Label
    Friend WithEvents LblQuoDate As System.Windows.Forms.Label
    Friend WithEvents LblQuoNo As System.Windows.Forms.Label
    Friend WithEvents LblVatTax As System.Windows.Forms.Label
    Friend WithEvents LblItem As System.Windows.Forms.Label
    Friend WithEvents BtnDown As System.Windows.Forms.Button
    Friend WithEvents BtnUp As System.Windows.Forms.Button
    Friend WithEvents LblCompReg As System.Windows.Forms.Label
    Friend WithEvents LblFax As System.Windows.Forms.Label
    Friend WithEvents LblPhone As System.Windows.Forms.Label
    Friend WithEvents LblQuoText As System.Windows.Forms.Label
    Friend WithEvents LblUrAddress As System.Windows.Forms.Label
    Friend WithEvents LblUrCompanyName As System.Windows.Forms.Label
    Friend WithEvents BtnRight As System.Windows.Forms.Button
    Friend WithEvents PicBoxLogo As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnLeft As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkBoxSafeArea As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCustInv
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCustInv))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ChkBoxSafeArea = New System.Windows.Forms.CheckBox
        Me.LblItem = New System.Windows.Forms.Label
        Me.BtnDown = New System.Windows.Forms.Button
        Me.BtnUp = New System.Windows.Forms.Button
        Me.BtnRight = New System.Windows.Forms.Button
        Me.BtnLeft = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.PicBoxLogo = New System.Windows.Forms.PictureBox
        Me.LblUrCompanyName = New System.Windows.Forms.Label
        Me.LblUrAddress = New System.Windows.Forms.Label
        Me.LblInvText = New System.Windows.Forms.Label
        Me.LblPhone = New System.Windows.Forms.Label
        Me.LblFax = New System.Windows.Forms.Label
        Me.LblCompReg = New System.Windows.Forms.Label
        Me.LblVatTax = New System.Windows.Forms.Label
        Me.LblInvNo = New System.Windows.Forms.Label
        Me.LblInvDate = New System.Windows.Forms.Label
        Me.LblStkCode = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.LblDesc = New System.Windows.Forms.Label
        Me.LblQty = New System.Windows.Forms.Label
        Me.LblSell = New System.Windows.Forms.Label
        Me.LblTotalSell = New System.Windows.Forms.Label
        Me.LblAccNo = New System.Windows.Forms.Label
        Me.LblCustCompanyName = New System.Windows.Forms.Label
        Me.LblCustContactName = New System.Windows.Forms.Label
        Me.LblCustAddress = New System.Windows.Forms.Label
        Me.LblDateDue = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.LblCustPONo = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.PicBoxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.GroupBox1.TabIndex = 2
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
        Me.ChkBoxSafeArea.TabIndex = 28
        Me.ChkBoxSafeArea.Text = "Info safe area"
        Me.ChkBoxSafeArea.UseVisualStyleBackColor = True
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
        'BtnRight
        '
        Me.BtnRight.Image = CType(resources.GetObject("BtnRight.Image"), System.Drawing.Image)
        Me.BtnRight.Location = New System.Drawing.Point(238, 10)
        Me.BtnRight.Name = "BtnRight"
        Me.BtnRight.Size = New System.Drawing.Size(75, 23)
        Me.BtnRight.TabIndex = 2
        Me.BtnRight.UseVisualStyleBackColor = True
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
        'PicBoxLogo
        '
        Me.PicBoxLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBoxLogo.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.PicBoxLogo.Location = New System.Drawing.Point(10, 10)
        Me.PicBoxLogo.Name = "PicBoxLogo"
        Me.PicBoxLogo.Size = New System.Drawing.Size(290, 135)
        Me.PicBoxLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBoxLogo.TabIndex = 4
        Me.PicBoxLogo.TabStop = False
        '
        'LblUrCompanyName
        '
        Me.LblUrCompanyName.AutoSize = True
        Me.LblUrCompanyName.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblUrCompanyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUrCompanyName.Location = New System.Drawing.Point(600, 20)
        Me.LblUrCompanyName.Name = "LblUrCompanyName"
        Me.LblUrCompanyName.Size = New System.Drawing.Size(177, 20)
        Me.LblUrCompanyName.TabIndex = 5
        Me.LblUrCompanyName.Text = "Your Company Name"
        '
        'LblUrAddress
        '
        Me.LblUrAddress.AutoSize = True
        Me.LblUrAddress.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblUrAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUrAddress.Location = New System.Drawing.Point(600, 40)
        Me.LblUrAddress.Name = "LblUrAddress"
        Me.LblUrAddress.Size = New System.Drawing.Size(177, 100)
        Me.LblUrAddress.TabIndex = 6
        Me.LblUrAddress.Text = "Your Company Address" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Line 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Line 3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Line 4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Post/Zip Code"
        '
        'LblInvText
        '
        Me.LblInvText.AutoSize = True
        Me.LblInvText.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblInvText.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInvText.ForeColor = System.Drawing.Color.Blue
        Me.LblInvText.Location = New System.Drawing.Point(345, 175)
        Me.LblInvText.Name = "LblInvText"
        Me.LblInvText.Size = New System.Drawing.Size(103, 37)
        Me.LblInvText.TabIndex = 7
        Me.LblInvText.Text = "TEXT"
        '
        'LblPhone
        '
        Me.LblPhone.AutoSize = True
        Me.LblPhone.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPhone.Location = New System.Drawing.Point(600, 150)
        Me.LblPhone.Name = "LblPhone"
        Me.LblPhone.Size = New System.Drawing.Size(112, 20)
        Me.LblPhone.TabIndex = 8
        Me.LblPhone.Text = "Telephone No:"
        '
        'LblFax
        '
        Me.LblFax.AutoSize = True
        Me.LblFax.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFax.Location = New System.Drawing.Point(600, 170)
        Me.LblFax.Name = "LblFax"
        Me.LblFax.Size = New System.Drawing.Size(63, 20)
        Me.LblFax.TabIndex = 9
        Me.LblFax.Text = "Fax No:"
        '
        'LblCompReg
        '
        Me.LblCompReg.AutoSize = True
        Me.LblCompReg.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblCompReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCompReg.Location = New System.Drawing.Point(600, 194)
        Me.LblCompReg.Name = "LblCompReg"
        Me.LblCompReg.Size = New System.Drawing.Size(138, 20)
        Me.LblCompReg.TabIndex = 10
        Me.LblCompReg.Text = "Company/Reg No:"
        '
        'LblVatTax
        '
        Me.LblVatTax.AutoSize = True
        Me.LblVatTax.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblVatTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVatTax.Location = New System.Drawing.Point(600, 214)
        Me.LblVatTax.Name = "LblVatTax"
        Me.LblVatTax.Size = New System.Drawing.Size(91, 20)
        Me.LblVatTax.TabIndex = 11
        Me.LblVatTax.Text = "Vat/Tax No:"
        '
        'LblInvNo
        '
        Me.LblInvNo.AutoSize = True
        Me.LblInvNo.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblInvNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInvNo.Location = New System.Drawing.Point(600, 277)
        Me.LblInvNo.Name = "LblInvNo"
        Me.LblInvNo.Size = New System.Drawing.Size(65, 20)
        Me.LblInvNo.TabIndex = 12
        Me.LblInvNo.Text = "Inv No:"
        '
        'LblInvDate
        '
        Me.LblInvDate.AutoSize = True
        Me.LblInvDate.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblInvDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInvDate.Location = New System.Drawing.Point(600, 297)
        Me.LblInvDate.Name = "LblInvDate"
        Me.LblInvDate.Size = New System.Drawing.Size(82, 20)
        Me.LblInvDate.TabIndex = 13
        Me.LblInvDate.Text = "Inv Date:"
        '
        'LblStkCode
        '
        Me.LblStkCode.AutoSize = True
        Me.LblStkCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStkCode.Location = New System.Drawing.Point(15, 345)
        Me.LblStkCode.Name = "LblStkCode"
        Me.LblStkCode.Size = New System.Drawing.Size(80, 17)
        Me.LblStkCode.TabIndex = 14
        Me.LblStkCode.Text = "Item Code"
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(19, 368)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(775, 2)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        '
        'LblDesc
        '
        Me.LblDesc.AutoSize = True
        Me.LblDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDesc.Location = New System.Drawing.Point(130, 345)
        Me.LblDesc.Name = "LblDesc"
        Me.LblDesc.Size = New System.Drawing.Size(90, 17)
        Me.LblDesc.TabIndex = 16
        Me.LblDesc.Text = "Description"
        '
        'LblQty
        '
        Me.LblQty.AutoSize = True
        Me.LblQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblQty.Location = New System.Drawing.Point(584, 345)
        Me.LblQty.Name = "LblQty"
        Me.LblQty.Size = New System.Drawing.Size(33, 17)
        Me.LblQty.TabIndex = 17
        Me.LblQty.Text = "Qty"
        '
        'LblSell
        '
        Me.LblSell.AutoSize = True
        Me.LblSell.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSell.Location = New System.Drawing.Point(649, 345)
        Me.LblSell.Name = "LblSell"
        Me.LblSell.Size = New System.Drawing.Size(37, 17)
        Me.LblSell.TabIndex = 18
        Me.LblSell.Text = "Unit"
        '
        'LblTotalSell
        '
        Me.LblTotalSell.AutoSize = True
        Me.LblTotalSell.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalSell.Location = New System.Drawing.Point(715, 345)
        Me.LblTotalSell.Name = "LblTotalSell"
        Me.LblTotalSell.Size = New System.Drawing.Size(33, 17)
        Me.LblTotalSell.TabIndex = 19
        Me.LblTotalSell.Text = "Net"
        '
        'LblAccNo
        '
        Me.LblAccNo.AutoSize = True
        Me.LblAccNo.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblAccNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccNo.Location = New System.Drawing.Point(15, 310)
        Me.LblAccNo.Name = "LblAccNo"
        Me.LblAccNo.Size = New System.Drawing.Size(71, 20)
        Me.LblAccNo.TabIndex = 20
        Me.LblAccNo.Text = "Acc No:"
        '
        'LblCustCompanyName
        '
        Me.LblCustCompanyName.AutoSize = True
        Me.LblCustCompanyName.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblCustCompanyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustCompanyName.Location = New System.Drawing.Point(70, 140)
        Me.LblCustCompanyName.Name = "LblCustCompanyName"
        Me.LblCustCompanyName.Size = New System.Drawing.Size(216, 20)
        Me.LblCustCompanyName.TabIndex = 21
        Me.LblCustCompanyName.Text = "Customer/Company Name"
        '
        'LblCustContactName
        '
        Me.LblCustContactName.AutoSize = True
        Me.LblCustContactName.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblCustContactName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustContactName.Location = New System.Drawing.Point(70, 160)
        Me.LblCustContactName.Name = "LblCustContactName"
        Me.LblCustContactName.Size = New System.Drawing.Size(111, 20)
        Me.LblCustContactName.TabIndex = 22
        Me.LblCustContactName.Text = "Contact Name"
        '
        'LblCustAddress
        '
        Me.LblCustAddress.AutoSize = True
        Me.LblCustAddress.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblCustAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustAddress.Location = New System.Drawing.Point(70, 180)
        Me.LblCustAddress.Name = "LblCustAddress"
        Me.LblCustAddress.Size = New System.Drawing.Size(141, 100)
        Me.LblCustAddress.TabIndex = 23
        Me.LblCustAddress.Text = "Customer Address" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Line 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Line 3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Line 4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Post/Zip Code"
        '
        'LblDateDue
        '
        Me.LblDateDue.AutoSize = True
        Me.LblDateDue.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblDateDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDateDue.Location = New System.Drawing.Point(600, 317)
        Me.LblDateDue.Name = "LblDateDue"
        Me.LblDateDue.Size = New System.Drawing.Size(91, 20)
        Me.LblDateDue.TabIndex = 24
        Me.LblDateDue.Text = "Date Due:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(19, 341)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(775, 2)
        Me.GroupBox3.TabIndex = 25
        Me.GroupBox3.TabStop = False
        '
        'LblCustPONo
        '
        Me.LblCustPONo.AutoSize = True
        Me.LblCustPONo.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.LblCustPONo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustPONo.Location = New System.Drawing.Point(600, 235)
        Me.LblCustPONo.Name = "LblCustPONo"
        Me.LblCustPONo.Size = New System.Drawing.Size(100, 40)
        Me.LblCustPONo.TabIndex = 26
        Me.LblCustPONo.Text = "Cust PO No:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cust Ref No:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(817, 10)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(2, 398)
        Me.GroupBox4.TabIndex = 27
        Me.GroupBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(825, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 52)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Place items not needed to be" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "print below this text." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "T" & _
            "hen hit the 'Save' button."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(822, 70)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(181, 2)
        Me.GroupBox5.TabIndex = 29
        Me.GroupBox5.TabStop = False
        '
        'FrmCustInv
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
        Me.Controls.Add(Me.LblCustPONo)
        Me.Controls.Add(Me.LblDateDue)
        Me.Controls.Add(Me.LblInvDate)
        Me.Controls.Add(Me.LblInvNo)
        Me.Controls.Add(Me.LblVatTax)
        Me.Controls.Add(Me.LblCompReg)
        Me.Controls.Add(Me.LblFax)
        Me.Controls.Add(Me.LblPhone)
        Me.Controls.Add(Me.LblInvText)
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
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmCustInv"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice and Delivery Note header layouts - For Standard Invoice, Professional In" & _
            "voice and Delivery Note."
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PicBoxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnLeft As System.Windows.Forms.Button
    Friend WithEvents BtnRight As System.Windows.Forms.Button
    Friend WithEvents BtnDown As System.Windows.Forms.Button
    Friend WithEvents BtnUp As System.Windows.Forms.Button
    Friend WithEvents PicBoxLogo As System.Windows.Forms.PictureBox
    Friend WithEvents LblUrCompanyName As System.Windows.Forms.Label
    Friend WithEvents LblUrAddress As System.Windows.Forms.Label
    Friend WithEvents LblInvText As System.Windows.Forms.Label
    Friend WithEvents LblPhone As System.Windows.Forms.Label
    Friend WithEvents LblFax As System.Windows.Forms.Label
    Friend WithEvents LblCompReg As System.Windows.Forms.Label
    Friend WithEvents LblVatTax As System.Windows.Forms.Label
    Friend WithEvents LblInvNo As System.Windows.Forms.Label
    Friend WithEvents LblInvDate As System.Windows.Forms.Label
    Friend WithEvents LblStkCode As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LblDesc As System.Windows.Forms.Label
    Friend WithEvents LblQty As System.Windows.Forms.Label
    Friend WithEvents LblSell As System.Windows.Forms.Label
    Friend WithEvents LblTotalSell As System.Windows.Forms.Label
    Friend WithEvents LblAccNo As System.Windows.Forms.Label
    Friend WithEvents LblItem As System.Windows.Forms.Label
    Friend WithEvents LblCustCompanyName As System.Windows.Forms.Label
    Friend WithEvents LblCustContactName As System.Windows.Forms.Label
    Friend WithEvents LblCustAddress As System.Windows.Forms.Label
    Friend WithEvents LblDateDue As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LblCustPONo As System.Windows.Forms.Label
    Friend WithEvents ChkBoxSafeArea As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
End Class

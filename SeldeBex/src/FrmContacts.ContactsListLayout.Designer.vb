Partial Class FrmContacts
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmContacts))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.BtnCopyAddress3.Location = New System.Drawing.Point(179, 171)
        Me.BtnCopyAddress3.Name = "BtnCopyAddress3"
        Me.BtnCopyAddress3.Size = New System.Drawing.Size(22, 22)
        Me.BtnCopyAddress3.TabIndex = 49
        Me.TTContact.SetToolTip(Me.BtnCopyAddress3, "Copy names and address details to the clipboard")
        Me.BtnCopyAddress3.UseVisualStyleBackColor = True
        Me.TxtOtherPostCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtOtherPostCode.Enabled = False
        Me.TxtOtherPostCode.Location = New System.Drawing.Point(98, 172)
        Me.TxtOtherPostCode.Name = "TxtOtherPostCode"
        Me.TxtOtherPostCode.Size = New System.Drawing.Size(60, 20)
        Me.TxtOtherPostCode.TabIndex = 4
        Me.Label69.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.SystemColors.Window
        Me.Label69.Image = CType(resources.GetObject("Label69.Image"), System.Drawing.Image)
        Me.Label69.Location = New System.Drawing.Point(291, 44)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(96, 20)
        Me.Label69.TabIndex = 41
        Me.Label69.Text = "Short Notes:"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GroupBox34.Location = New System.Drawing.Point(282, 8)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(2, 340)
        Me.GroupBox34.TabIndex = 26
        Me.GroupBox34.TabStop = False
        Me.TxtOtherAccNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtOtherAccNo.Enabled = False
        Me.TxtOtherAccNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOtherAccNo.Location = New System.Drawing.Point(98, 16)
        Me.TxtOtherAccNo.Name = "TxtOtherAccNo"
        Me.TxtOtherAccNo.Size = New System.Drawing.Size(57, 20)
        Me.TxtOtherAccNo.TabIndex = 0
        Me.Label71.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label71.ForeColor = System.Drawing.SystemColors.Window
        Me.Label71.Image = CType(resources.GetObject("Label71.Image"), System.Drawing.Image)
        Me.Label71.Location = New System.Drawing.Point(10, 16)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(89, 20)
        Me.Label71.TabIndex = 22
        Me.Label71.Text = "Acc No:"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TxtOtherDirectLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtOtherDirectLine.Enabled = False
        Me.TxtOtherDirectLine.Location = New System.Drawing.Point(98, 280)
        Me.TxtOtherDirectLine.Name = "TxtOtherDirectLine"
        Me.TxtOtherDirectLine.Size = New System.Drawing.Size(155, 20)
        Me.TxtOtherDirectLine.TabIndex = 8
        Me.Label72.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label72.ForeColor = System.Drawing.SystemColors.Window
        Me.Label72.Image = CType(resources.GetObject("Label72.Image"), System.Drawing.Image)
        Me.Label72.Location = New System.Drawing.Point(10, 280)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(88, 20)
        Me.Label72.TabIndex = 20
        Me.Label72.Text = "Direct Line No:"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TxtOtherMobile.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtOtherMobile.Enabled = False
        Me.TxtOtherMobile.Location = New System.Drawing.Point(98, 256)
        Me.TxtOtherMobile.MaxLength = 20
        Me.TxtOtherMobile.Name = "TxtOtherMobile"
        Me.TxtOtherMobile.Size = New System.Drawing.Size(155, 20)
        Me.TxtOtherMobile.TabIndex = 7
        Me.LblOtherMobile.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblOtherMobile.ForeColor = System.Drawing.SystemColors.Window
        Me.LblOtherMobile.Image = CType(resources.GetObject("LblOtherMobile.Image"), System.Drawing.Image)
        Me.LblOtherMobile.Location = New System.Drawing.Point(10, 256)
        Me.LblOtherMobile.Name = "LblOtherMobile"
        Me.LblOtherMobile.Size = New System.Drawing.Size(88, 20)
        Me.LblOtherMobile.TabIndex = 18
        Me.LblOtherMobile.Text = ":"
        Me.LblOtherMobile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TxtOtherFax.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtOtherFax.Enabled = False
        Me.TxtOtherFax.Location = New System.Drawing.Point(98, 232)
        Me.TxtOtherFax.MaxLength = 20
        Me.TxtOtherFax.Name = "TxtOtherFax"
        Me.TxtOtherFax.Size = New System.Drawing.Size(155, 20)
        Me.TxtOtherFax.TabIndex = 6
        Me.TxtOtherTelephone.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtOtherTelephone.Enabled = False
        Me.TxtOtherTelephone.Location = New System.Drawing.Point(98, 208)
        Me.TxtOtherTelephone.MaxLength = 20
        Me.TxtOtherTelephone.Name = "TxtOtherTelephone"
        Me.TxtOtherTelephone.Size = New System.Drawing.Size(155, 20)
        Me.TxtOtherTelephone.TabIndex = 5
        Me.Label74.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label74.ForeColor = System.Drawing.SystemColors.Window
        Me.Label74.Image = CType(resources.GetObject("Label74.Image"), System.Drawing.Image)
        Me.Label74.Location = New System.Drawing.Point(10, 232)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(88, 20)
        Me.Label74.TabIndex = 14
        Me.Label74.Text = "Fax No:"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label75.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label75.ForeColor = System.Drawing.SystemColors.Window
        Me.Label75.Image = CType(resources.GetObject("Label75.Image"), System.Drawing.Image)
        Me.Label75.Location = New System.Drawing.Point(10, 208)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(88, 20)
        Me.Label75.TabIndex = 13
        Me.Label75.Text = "Phone No:"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GroupBox35.Location = New System.Drawing.Point(10, 194)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(272, 8)
        Me.GroupBox35.TabIndex = 11
        Me.GroupBox35.TabStop = False
        Me.TxtOtherAddress.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtOtherAddress.Enabled = False
        Me.TxtOtherAddress.Location = New System.Drawing.Point(98, 88)
        Me.TxtOtherAddress.Multiline = True
        Me.TxtOtherAddress.Name = "TxtOtherAddress"
        Me.TxtOtherAddress.Size = New System.Drawing.Size(176, 80)
        Me.TxtOtherAddress.TabIndex = 3
        Me.LblOtherPostZip.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblOtherPostZip.ForeColor = System.Drawing.SystemColors.Window
        Me.LblOtherPostZip.Image = CType(resources.GetObject("LblOtherPostZip.Image"), System.Drawing.Image)
        Me.LblOtherPostZip.Location = New System.Drawing.Point(10, 172)
        Me.LblOtherPostZip.Name = "LblOtherPostZip"
        Me.LblOtherPostZip.Size = New System.Drawing.Size(89, 20)
        Me.LblOtherPostZip.TabIndex = 9
        Me.LblOtherPostZip.Text = ":"
        Me.LblOtherPostZip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TxtOtherName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtOtherName.Enabled = False
        Me.TxtOtherName.Location = New System.Drawing.Point(98, 64)
        Me.TxtOtherName.Name = "TxtOtherName"
        Me.TxtOtherName.Size = New System.Drawing.Size(176, 20)
        Me.TxtOtherName.TabIndex = 2
        Me.TxtOtherCompName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtOtherCompName.Enabled = False
        Me.TxtOtherCompName.Location = New System.Drawing.Point(98, 40)
        Me.TxtOtherCompName.Name = "TxtOtherCompName"
        Me.TxtOtherCompName.Size = New System.Drawing.Size(176, 20)
        Me.TxtOtherCompName.TabIndex = 1
        Me.Label77.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label77.ForeColor = System.Drawing.SystemColors.Window
        Me.Label77.Image = CType(resources.GetObject("Label77.Image"), System.Drawing.Image)
        Me.Label77.Location = New System.Drawing.Point(10, 88)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(89, 20)
        Me.Label77.TabIndex = 6
        Me.Label77.Text = "Address:"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label78.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label78.ForeColor = System.Drawing.SystemColors.Window
        Me.Label78.Image = CType(resources.GetObject("Label78.Image"), System.Drawing.Image)
        Me.Label78.Location = New System.Drawing.Point(10, 64)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(88, 20)
        Me.Label78.TabIndex = 4
        Me.Label78.Text = "Contact Name:"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label79.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label79.ForeColor = System.Drawing.SystemColors.Window
        Me.Label79.Image = CType(resources.GetObject("Label79.Image"), System.Drawing.Image)
        Me.Label79.Location = New System.Drawing.Point(10, 40)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(89, 20)
        Me.Label79.TabIndex = 3
        Me.Label79.Text = "Comp / Cont:"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TpcConList.BackColor = System.Drawing.SystemColors.Control
        Me.TpcConList.Controls.Add(Me.DtgContactList)
        Me.TpcConList.Controls.Add(Me.GroupBox10)
        Me.TpcConList.Location = New System.Drawing.Point(4, 22)
        Me.TpcConList.Name = "TpcConList"
        Me.TpcConList.Size = New System.Drawing.Size(1001, 702)
        Me.TpcConList.TabIndex = 2
        Me.TpcConList.Text = "Contacts List"
        Me.DtgContactList.AllowUserToAddRows = False
        Me.DtgContactList.AllowUserToDeleteRows = False
        Me.DtgContactList.AllowUserToResizeColumns = False
        Me.DtgContactList.AllowUserToResizeRows = False
        Me.DtgContactList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DtgContactList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DtgContactList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DtgContactList.Location = New System.Drawing.Point(3, 124)
        Me.DtgContactList.MultiSelect = False
        Me.DtgContactList.Name = "DtgContactList"
        Me.DtgContactList.ReadOnly = True
        Me.DtgContactList.RowHeadersVisible = False
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DtgContactList.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DtgContactList.RowTemplate.Height = 20
        Me.DtgContactList.ShowEditingIcon = False
        Me.DtgContactList.Size = New System.Drawing.Size(995, 574)
        Me.DtgContactList.TabIndex = 1
        Me.TTContact.SetToolTip(Me.DtgContactList, "Double click to view contact")
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.TxtSearchAddress)
        Me.GroupBox10.Controls.Add(Me.Label64)
        Me.GroupBox10.Controls.Add(Me.BtnZ)
        Me.GroupBox10.Controls.Add(Me.BtnY)
        Me.GroupBox10.Controls.Add(Me.BtnX)
        Me.GroupBox10.Controls.Add(Me.BtnW)
        Me.GroupBox10.Controls.Add(Me.BtnV)
        Me.GroupBox10.Controls.Add(Me.BtnU)
        Me.GroupBox10.Controls.Add(Me.BtnT)
        Me.GroupBox10.Controls.Add(Me.BtnS)
        Me.GroupBox10.Controls.Add(Me.BtnR)
        Me.GroupBox10.Controls.Add(Me.BtnQ)
        Me.GroupBox10.Controls.Add(Me.BtnP)
        Me.GroupBox10.Controls.Add(Me.BtnO)
        Me.GroupBox10.Controls.Add(Me.BtnN)
        Me.GroupBox10.Controls.Add(Me.BtnM)
        Me.GroupBox10.Controls.Add(Me.BtnL)
        Me.GroupBox10.Controls.Add(Me.BtnK)
        Me.GroupBox10.Controls.Add(Me.BtnJ)
        Me.GroupBox10.Controls.Add(Me.BtnI)
        Me.GroupBox10.Controls.Add(Me.BtnH)
        Me.GroupBox10.Controls.Add(Me.BtnG)
        Me.GroupBox10.Controls.Add(Me.BtnF)
        Me.GroupBox10.Controls.Add(Me.BtnE)
        Me.GroupBox10.Controls.Add(Me.BtnD)
        Me.GroupBox10.Controls.Add(Me.BtnC)
        Me.GroupBox10.Controls.Add(Me.BtnB)
        Me.GroupBox10.Controls.Add(Me.BtnA)
        Me.GroupBox10.Controls.Add(Me.Label8)
        Me.GroupBox10.Controls.Add(Me.TxtSearchNotes)
        Me.GroupBox10.Controls.Add(Me.GroupBox15)
        Me.GroupBox10.Controls.Add(Me.TxtSearchAccNo)
        Me.GroupBox10.Controls.Add(Me.Label34)
        Me.GroupBox10.Controls.Add(Me.TxtSearchPostCode)
        Me.GroupBox10.Controls.Add(Me.LblPostZipCodeSearch)
        Me.GroupBox10.Controls.Add(Me.TxtSearchConName)
        Me.GroupBox10.Controls.Add(Me.Label32)
        Me.GroupBox10.Controls.Add(Me.TxtSearchCompName)
        Me.GroupBox10.Controls.Add(Me.Label31)
        Me.GroupBox10.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(992, 121)
        Me.GroupBox10.TabIndex = 0
        Me.GroupBox10.TabStop = False
        Me.TxtSearchAddress.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSearchAddress.Location = New System.Drawing.Point(249, 67)
        Me.TxtSearchAddress.Name = "TxtSearchAddress"
        Me.TxtSearchAddress.Size = New System.Drawing.Size(117, 20)
        Me.TxtSearchAddress.TabIndex = 46
        Me.Label64.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label64.ForeColor = System.Drawing.SystemColors.Window
        Me.Label64.Image = CType(resources.GetObject("Label64.Image"), System.Drawing.Image)
        Me.Label64.Location = New System.Drawing.Point(249, 47)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(117, 20)
        Me.Label64.TabIndex = 47
        Me.Label64.Text = "Invoice Address:"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnZ.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnZ.Location = New System.Drawing.Point(613, 92)
        Me.BtnZ.Name = "BtnZ"
        Me.BtnZ.Size = New System.Drawing.Size(23, 23)
        Me.BtnZ.TabIndex = 45
        Me.BtnZ.Text = "Z"
        Me.BtnZ.UseVisualStyleBackColor = False
        Me.BtnY.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnY.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnY.Location = New System.Drawing.Point(589, 92)
        Me.BtnY.Name = "BtnY"
        Me.BtnY.Size = New System.Drawing.Size(23, 23)
        Me.BtnY.TabIndex = 44
        Me.BtnY.Text = "Y"
        Me.BtnY.UseVisualStyleBackColor = False
        Me.BtnX.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnX.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnX.Location = New System.Drawing.Point(565, 92)
        Me.BtnX.Name = "BtnX"
        Me.BtnX.Size = New System.Drawing.Size(23, 23)
        Me.BtnX.TabIndex = 43
        Me.BtnX.Text = "X"
        Me.BtnX.UseVisualStyleBackColor = False
        Me.BtnW.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnW.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnW.Location = New System.Drawing.Point(541, 92)
        Me.BtnW.Name = "BtnW"
        Me.BtnW.Size = New System.Drawing.Size(23, 23)
        Me.BtnW.TabIndex = 42
        Me.BtnW.Text = "W"
        Me.BtnW.UseVisualStyleBackColor = False
        Me.BtnV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnV.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnV.Location = New System.Drawing.Point(517, 92)
        Me.BtnV.Name = "BtnV"
        Me.BtnV.Size = New System.Drawing.Size(23, 23)
        Me.BtnV.TabIndex = 41
        Me.BtnV.Text = "V"
        Me.BtnV.UseVisualStyleBackColor = False
        Me.BtnU.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnU.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnU.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnU.Location = New System.Drawing.Point(493, 92)
        Me.BtnU.Name = "BtnU"
        Me.BtnU.Size = New System.Drawing.Size(23, 23)
        Me.BtnU.TabIndex = 40
        Me.BtnU.Text = "U"
        Me.BtnU.UseVisualStyleBackColor = False
        Me.BtnT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnT.Location = New System.Drawing.Point(469, 92)
        Me.BtnT.Name = "BtnT"
        Me.BtnT.Size = New System.Drawing.Size(23, 23)
        Me.BtnT.TabIndex = 39
        Me.BtnT.Text = "T"
        Me.BtnT.UseVisualStyleBackColor = False
        Me.BtnS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnS.Location = New System.Drawing.Point(445, 92)
        Me.BtnS.Name = "BtnS"
        Me.BtnS.Size = New System.Drawing.Size(23, 23)
        Me.BtnS.TabIndex = 38
        Me.BtnS.Text = "S"
        Me.BtnS.UseVisualStyleBackColor = False
        Me.BtnR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnR.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnR.Location = New System.Drawing.Point(421, 92)
        Me.BtnR.Name = "BtnR"
        Me.BtnR.Size = New System.Drawing.Size(23, 23)
        Me.BtnR.TabIndex = 37
        Me.BtnR.Text = "R"
        Me.BtnR.UseVisualStyleBackColor = False
        Me.BtnQ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQ.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnQ.Location = New System.Drawing.Point(397, 92)
        Me.BtnQ.Name = "BtnQ"
        Me.BtnQ.Size = New System.Drawing.Size(23, 23)
        Me.BtnQ.TabIndex = 36
        Me.BtnQ.Text = "Q"
        Me.BtnQ.UseVisualStyleBackColor = False
        Me.BtnP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnP.Location = New System.Drawing.Point(373, 92)
        Me.BtnP.Name = "BtnP"
        Me.BtnP.Size = New System.Drawing.Size(23, 23)
        Me.BtnP.TabIndex = 35
        Me.BtnP.Text = "P"
        Me.BtnP.UseVisualStyleBackColor = False
        Me.BtnO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnO.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnO.Location = New System.Drawing.Point(349, 92)
        Me.BtnO.Name = "BtnO"
        Me.BtnO.Size = New System.Drawing.Size(23, 23)
        Me.BtnO.TabIndex = 34
        Me.BtnO.Text = "O"
        Me.BtnO.UseVisualStyleBackColor = False
        Me.BtnN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnN.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnN.Location = New System.Drawing.Point(325, 92)
        Me.BtnN.Name = "BtnN"
        Me.BtnN.Size = New System.Drawing.Size(23, 23)
        Me.BtnN.TabIndex = 33
        Me.BtnN.Text = "N"
        Me.BtnN.UseVisualStyleBackColor = False
        Me.BtnM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnM.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnM.Location = New System.Drawing.Point(301, 92)
        Me.BtnM.Name = "BtnM"
        Me.BtnM.Size = New System.Drawing.Size(23, 23)
        Me.BtnM.TabIndex = 32
        Me.BtnM.Text = "M"
        Me.BtnM.UseVisualStyleBackColor = False
        Me.BtnL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnL.Location = New System.Drawing.Point(277, 92)
        Me.BtnL.Name = "BtnL"
        Me.BtnL.Size = New System.Drawing.Size(23, 23)
        Me.BtnL.TabIndex = 31
        Me.BtnL.Text = "L"
        Me.BtnL.UseVisualStyleBackColor = False
        Me.BtnK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnK.Location = New System.Drawing.Point(253, 92)
        Me.BtnK.Name = "BtnK"
        Me.BtnK.Size = New System.Drawing.Size(23, 23)
        Me.BtnK.TabIndex = 30
        Me.BtnK.Text = "K"
        Me.BtnK.UseVisualStyleBackColor = False
        Me.BtnJ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnJ.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnJ.Location = New System.Drawing.Point(229, 92)
        Me.BtnJ.Name = "BtnJ"
        Me.BtnJ.Size = New System.Drawing.Size(23, 23)
        Me.BtnJ.TabIndex = 29
        Me.BtnJ.Text = "J"
        Me.BtnJ.UseVisualStyleBackColor = False
        Me.BtnI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnI.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnI.Location = New System.Drawing.Point(205, 92)
        Me.BtnI.Name = "BtnI"
        Me.BtnI.Size = New System.Drawing.Size(23, 23)
        Me.BtnI.TabIndex = 28
        Me.BtnI.Text = "I"
        Me.BtnI.UseVisualStyleBackColor = False
        Me.BtnH.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnH.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnH.Location = New System.Drawing.Point(181, 92)
        Me.BtnH.Name = "BtnH"
        Me.BtnH.Size = New System.Drawing.Size(23, 23)
        Me.BtnH.TabIndex = 27
        Me.BtnH.Text = "H"
        Me.BtnH.UseVisualStyleBackColor = False
        Me.BtnG.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnG.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnG.Location = New System.Drawing.Point(157, 92)
        Me.BtnG.Name = "BtnG"
        Me.BtnG.Size = New System.Drawing.Size(23, 23)
        Me.BtnG.TabIndex = 26
        Me.BtnG.Text = "G"
        Me.BtnG.UseVisualStyleBackColor = False
        Me.BtnF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnF.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnF.Location = New System.Drawing.Point(133, 92)
        Me.BtnF.Name = "BtnF"
        Me.BtnF.Size = New System.Drawing.Size(23, 23)
        Me.BtnF.TabIndex = 25
        Me.BtnF.Text = "F"
        Me.BtnF.UseVisualStyleBackColor = False
        Me.BtnE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnE.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnE.Location = New System.Drawing.Point(109, 92)
        Me.BtnE.Name = "BtnE"
        Me.BtnE.Size = New System.Drawing.Size(23, 23)
        Me.BtnE.TabIndex = 24
        Me.BtnE.Text = "E"
        Me.BtnE.UseVisualStyleBackColor = False
        Me.BtnD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnD.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnD.Location = New System.Drawing.Point(85, 92)
        Me.BtnD.Name = "BtnD"
        Me.BtnD.Size = New System.Drawing.Size(23, 23)
        Me.BtnD.TabIndex = 23
        Me.BtnD.Text = "D"
        Me.BtnD.UseVisualStyleBackColor = False
        Me.BtnC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnC.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnC.Location = New System.Drawing.Point(61, 92)
        Me.BtnC.Name = "BtnC"
        Me.BtnC.Size = New System.Drawing.Size(23, 23)
        Me.BtnC.TabIndex = 22
        Me.BtnC.Text = "C"
        Me.BtnC.UseVisualStyleBackColor = False
        Me.BtnB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnB.Location = New System.Drawing.Point(37, 92)
        Me.BtnB.Name = "BtnB"
        Me.BtnB.Size = New System.Drawing.Size(23, 23)
        Me.BtnB.TabIndex = 21
        Me.BtnB.Text = "B"
        Me.BtnB.UseVisualStyleBackColor = False
        Me.BtnA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnA.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnA.Location = New System.Drawing.Point(13, 92)
        Me.BtnA.Name = "BtnA"
        Me.BtnA.Size = New System.Drawing.Size(23, 23)
        Me.BtnA.TabIndex = 20
        Me.BtnA.Text = "A"
        Me.BtnA.UseVisualStyleBackColor = False
        Me.Label8.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label8.ForeColor = System.Drawing.SystemColors.Window
        Me.Label8.Image = CType(resources.GetObject("Label8.Image"), System.Drawing.Image)
        Me.Label8.Location = New System.Drawing.Point(499, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(137, 20)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Search in notes for:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TxtSearchNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSearchNotes.Location = New System.Drawing.Point(499, 67)
        Me.TxtSearchNotes.Name = "TxtSearchNotes"
        Me.TxtSearchNotes.Size = New System.Drawing.Size(137, 20)
        Me.TxtSearchNotes.TabIndex = 14
        Me.GroupBox15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox15.Controls.Add(Me.BtnImportCont)
        Me.GroupBox15.Controls.Add(Me.BtnCopyEmails)
        Me.GroupBox15.Controls.Add(Me.BtnExportCont)
        Me.GroupBox15.Controls.Add(Me.btnRefresh)
        Me.GroupBox15.Controls.Add(Me.BtnPrnConList)
        Me.GroupBox15.Controls.Add(Me.BtnClear)
        Me.GroupBox15.Controls.Add(Me.CmbBoxContFilter)
        Me.GroupBox15.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(976, 33)
        Me.GroupBox15.TabIndex = 13
        Me.GroupBox15.TabStop = False
        Me.BtnImportCont.Image = CType(resources.GetObject("BtnImportCont.Image"), System.Drawing.Image)
        Me.BtnImportCont.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnImportCont.Location = New System.Drawing.Point(418, 8)
        Me.BtnImportCont.Name = "BtnImportCont"
        Me.BtnImportCont.Size = New System.Drawing.Size(105, 23)
        Me.BtnImportCont.TabIndex = 15
        Me.BtnImportCont.Text = "     Import Contacts"
        Me.TTContact.SetToolTip(Me.BtnImportCont, "Import your customers" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from a CSV or TAB file.")
        Me.BtnImportCont.UseVisualStyleBackColor = True
        Me.BtnCopyEmails.Image = CType(resources.GetObject("BtnCopyEmails.Image"), System.Drawing.Image)
        Me.BtnCopyEmails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCopyEmails.Location = New System.Drawing.Point(314, 8)
        Me.BtnCopyEmails.Name = "BtnCopyEmails"
        Me.BtnCopyEmails.Size = New System.Drawing.Size(105, 23)
        Me.BtnCopyEmails.TabIndex = 14
        Me.BtnCopyEmails.Text = "      Copy Emails"
        Me.TTContact.SetToolTip(Me.BtnCopyEmails, "Copy customers email addresses to the clipboard")
        Me.BtnCopyEmails.UseVisualStyleBackColor = True
        Me.BtnExportCont.Image = CType(resources.GetObject("BtnExportCont.Image"), System.Drawing.Image)
        Me.BtnExportCont.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExportCont.Location = New System.Drawing.Point(522, 8)
        Me.BtnExportCont.Name = "BtnExportCont"
        Me.BtnExportCont.Size = New System.Drawing.Size(105, 23)
        Me.BtnExportCont.TabIndex = 13
        Me.BtnExportCont.Text = "     Export Contacts"
        Me.TTContact.SetToolTip(Me.BtnExportCont, "Export your customers" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to a CSV or TAB file.")
        Me.BtnExportCont.UseVisualStyleBackColor = True
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(2, 8)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(105, 23)
        Me.btnRefresh.TabIndex = 11
        Me.btnRefresh.Text = "      Refresh List"
        Me.BtnPrnConList.Image = CType(resources.GetObject("BtnPrnConList.Image"), System.Drawing.Image)
        Me.BtnPrnConList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnConList.Location = New System.Drawing.Point(106, 8)
        Me.BtnPrnConList.Name = "BtnPrnConList"
        Me.BtnPrnConList.Size = New System.Drawing.Size(105, 23)
        Me.BtnPrnConList.TabIndex = 10
        Me.BtnPrnConList.Text = "Print Filtered List"
        Me.BtnPrnConList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnClear.Image = CType(resources.GetObject("BtnClear.Image"), System.Drawing.Image)
        Me.BtnClear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnClear.Location = New System.Drawing.Point(210, 8)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(105, 23)
        Me.BtnClear.TabIndex = 12
        Me.BtnClear.Text = "     Clear All Filters"
        Me.CmbBoxContFilter.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbBoxContFilter.FormattingEnabled = True
        Me.CmbBoxContFilter.Items.AddRange(New Object() {"Show All Contacts", "Customers", "Suppliers/Vendors", "Other Contacts", "Customers On-Stop"})
        Me.CmbBoxContFilter.Location = New System.Drawing.Point(628, 9)
        Me.CmbBoxContFilter.Name = "CmbBoxContFilter"
        Me.CmbBoxContFilter.Size = New System.Drawing.Size(120, 21)
        Me.CmbBoxContFilter.TabIndex = 18
        Me.TTContact.SetToolTip(Me.CmbBoxContFilter, "Select contact type")
        Me.TxtSearchAccNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSearchAccNo.Location = New System.Drawing.Point(435, 67)
        Me.TxtSearchAccNo.Name = "TxtSearchAccNo"
        Me.TxtSearchAccNo.Size = New System.Drawing.Size(63, 20)
        Me.TxtSearchAccNo.TabIndex = 3
        Me.Label34.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label34.ForeColor = System.Drawing.SystemColors.Window
        Me.Label34.Image = CType(resources.GetObject("Label34.Image"), System.Drawing.Image)
        Me.Label34.Location = New System.Drawing.Point(435, 47)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(63, 20)
        Me.Label34.TabIndex = 6
        Me.Label34.Text = "Acc No."
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TxtSearchPostCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSearchPostCode.Location = New System.Drawing.Point(367, 67)
        Me.TxtSearchPostCode.Name = "TxtSearchPostCode"
        Me.TxtSearchPostCode.Size = New System.Drawing.Size(67, 20)
        Me.TxtSearchPostCode.TabIndex = 2
        Me.LblPostZipCodeSearch.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblPostZipCodeSearch.ForeColor = System.Drawing.SystemColors.Window
        Me.LblPostZipCodeSearch.Image = CType(resources.GetObject("LblPostZipCodeSearch.Image"), System.Drawing.Image)
        Me.LblPostZipCodeSearch.Location = New System.Drawing.Point(367, 47)
        Me.LblPostZipCodeSearch.Name = "LblPostZipCodeSearch"
        Me.LblPostZipCodeSearch.Size = New System.Drawing.Size(67, 20)
        Me.LblPostZipCodeSearch.TabIndex = 4
        Me.LblPostZipCodeSearch.Text = ":"
        Me.LblPostZipCodeSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TxtSearchConName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSearchConName.Location = New System.Drawing.Point(131, 67)
        Me.TxtSearchConName.Name = "TxtSearchConName"
        Me.TxtSearchConName.Size = New System.Drawing.Size(117, 20)
        Me.TxtSearchConName.TabIndex = 1
        Me.Label32.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label32.ForeColor = System.Drawing.SystemColors.Window
        Me.Label32.Image = CType(resources.GetObject("Label32.Image"), System.Drawing.Image)
        Me.Label32.Location = New System.Drawing.Point(131, 47)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(117, 20)
        Me.Label32.TabIndex = 2
        Me.Label32.Text = "Comp Contact:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TxtSearchCompName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSearchCompName.Location = New System.Drawing.Point(13, 67)
        Me.TxtSearchCompName.Name = "TxtSearchCompName"
        Me.TxtSearchCompName.Size = New System.Drawing.Size(117, 20)
        Me.TxtSearchCompName.TabIndex = 0
        Me.Label31.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label31.ForeColor = System.Drawing.SystemColors.Window
        Me.Label31.Image = CType(resources.GetObject("Label31.Image"), System.Drawing.Image)
        Me.Label31.Location = New System.Drawing.Point(13, 47)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(117, 20)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Comp / Cust:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.ShowIcon = False
        Me.PrintPreviewDialog1.Visible = False
        Me.TTContact.AutoPopDelay = 30000
        Me.TTContact.InitialDelay = 500
        Me.TTContact.ReshowDelay = 100
        'PrintDialog1
        Me.PrintDialog1.UseEXDialog = True
        'OpenFileDialog1
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        'FrmContacts
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.Controls.Add(Me.TcContacts)
        Me.Name = "FrmContacts"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Contacts"
        Me.TTContact.SetToolTip(Me, "Manage Your Contacts")
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TcContacts.ResumeLayout(False)
        Me.TpcCustomers.ResumeLayout(False)
        Me.TCCustInfo.ResumeLayout(False)
        Me.TCPCustMainInfo.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.PnlUSCANTax.ResumeLayout(False)
        Me.PnlUSCANTax.PerformLayout()
        Me.TCCustNotes.ResumeLayout(False)
        Me.TCPCustNotes.ResumeLayout(False)
        Me.TCPMoreCustContacts.ResumeLayout(False)
        Me.TCPMoreCustContacts.PerformLayout()
        CType(Me.DtgCustExtraCon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TCPDelExtra.ResumeLayout(False)
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.TCPCustAccountInfo.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GrpBoxCustPayments.ResumeLayout(False)
        Me.GrpBoxCustPayments.PerformLayout()
        CType(Me.DtgCustPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtgCustInvoices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.TCPCustUnpaidInv.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GrpBoxCustUnpaidInv.ResumeLayout(False)
        Me.GrpBoxCustUnpaidInv.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        CType(Me.DtgCustAgedInvoices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TCPOnlinePostcodeSearch.ResumeLayout(False)
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.TpcSuppliers.ResumeLayout(False)
        Me.TCSuppInfo.ResumeLayout(False)
        Me.TCPSuppMainInfo.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TCSuppNotes.ResumeLayout(False)
        Me.TCPSuppNotes.ResumeLayout(False)
        Me.TCPMoreSuppContacts.ResumeLayout(False)
        Me.TCPMoreSuppContacts.PerformLayout()
        CType(Me.DtgSuppExtraCon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TCPSuppAccountInfo.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GrpBoxSuppPayments.ResumeLayout(False)
        Me.GrpBoxSuppPayments.PerformLayout()
        CType(Me.DtgSuppPayments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        CType(Me.DtgSuppPO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TpcOtherContacts.ResumeLayout(False)
        Me.TCOtherContacts.ResumeLayout(False)
        Me.TcpOthers.ResumeLayout(False)
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        Me.TpcConList.ResumeLayout(False)
        CType(Me.DtgContactList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

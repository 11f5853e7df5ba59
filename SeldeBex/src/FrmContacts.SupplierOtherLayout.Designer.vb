Partial Class FrmContacts
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmContacts))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'DtgSuppExtraCon
        '
        Me.DtgSuppExtraCon.TabIndex = 97
        '
        'BtnNewPO
        '
        Me.BtnNewPO.Image = CType(resources.GetObject("BtnNewPO.Image"), System.Drawing.Image)
        Me.BtnNewPO.Location = New System.Drawing.Point(155, 15)
        Me.BtnNewPO.Name = "BtnNewPO"
        Me.BtnNewPO.Size = New System.Drawing.Size(22, 22)
        Me.BtnNewPO.TabIndex = 87
        Me.TTContact.SetToolTip(Me.BtnNewPO, "Create a new Purchase Order for this supplier")
        Me.BtnNewPO.UseVisualStyleBackColor = True
        '
        'BtnDirectSupp
        '
        Me.BtnDirectSupp.Image = CType(resources.GetObject("BtnDirectSupp.Image"), System.Drawing.Image)
        Me.BtnDirectSupp.Location = New System.Drawing.Point(253, 279)
        Me.BtnDirectSupp.Name = "BtnDirectSupp"
        Me.BtnDirectSupp.Size = New System.Drawing.Size(22, 22)
        Me.BtnDirectSupp.TabIndex = 86
        Me.TTContact.SetToolTip(Me.BtnDirectSupp, "Dial suppliers land line number")
        Me.BtnDirectSupp.UseVisualStyleBackColor = True
        '
        'BtnFaxSupp
        '
        Me.BtnFaxSupp.Image = CType(resources.GetObject("BtnFaxSupp.Image"), System.Drawing.Image)
        Me.BtnFaxSupp.Location = New System.Drawing.Point(253, 231)
        Me.BtnFaxSupp.Name = "BtnFaxSupp"
        Me.BtnFaxSupp.Size = New System.Drawing.Size(22, 22)
        Me.BtnFaxSupp.TabIndex = 85
        Me.TTContact.SetToolTip(Me.BtnFaxSupp, "Dial suppliers fax line number")
        Me.BtnFaxSupp.UseVisualStyleBackColor = True
        '
        'BtnPhoneSuppMob
        '
        Me.BtnPhoneSuppMob.Image = CType(resources.GetObject("BtnPhoneSuppMob.Image"), System.Drawing.Image)
        Me.BtnPhoneSuppMob.Location = New System.Drawing.Point(253, 255)
        Me.BtnPhoneSuppMob.Name = "BtnPhoneSuppMob"
        Me.BtnPhoneSuppMob.Size = New System.Drawing.Size(22, 22)
        Me.BtnPhoneSuppMob.TabIndex = 84
        Me.TTContact.SetToolTip(Me.BtnPhoneSuppMob, "Dial suppliers mobile number")
        Me.BtnPhoneSuppMob.UseVisualStyleBackColor = True
        '
        'BtnPhoneSupp
        '
        Me.BtnPhoneSupp.Image = CType(resources.GetObject("BtnPhoneSupp.Image"), System.Drawing.Image)
        Me.BtnPhoneSupp.Location = New System.Drawing.Point(253, 207)
        Me.BtnPhoneSupp.Name = "BtnPhoneSupp"
        Me.BtnPhoneSupp.Size = New System.Drawing.Size(22, 22)
        Me.BtnPhoneSupp.TabIndex = 83
        Me.TTContact.SetToolTip(Me.BtnPhoneSupp, "Dial suppliers land line number")
        Me.BtnPhoneSupp.UseVisualStyleBackColor = True
        '
        'BtnSuppMap
        '
        Me.BtnSuppMap.Image = CType(resources.GetObject("BtnSuppMap.Image"), System.Drawing.Image)
        Me.BtnSuppMap.Location = New System.Drawing.Point(158, 171)
        Me.BtnSuppMap.Name = "BtnSuppMap"
        Me.BtnSuppMap.Size = New System.Drawing.Size(22, 22)
        Me.BtnSuppMap.TabIndex = 82
        Me.TTContact.SetToolTip(Me.BtnSuppMap, "Get directions using Google maps")
        Me.BtnSuppMap.UseVisualStyleBackColor = True
        '
        'TxtOurCredLim
        '
        Me.TxtOurCredLim.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtOurCredLim.Enabled = False
        Me.TxtOurCredLim.Location = New System.Drawing.Point(386, 15)
        Me.TxtOurCredLim.Name = "TxtOurCredLim"
        Me.TxtOurCredLim.Size = New System.Drawing.Size(80, 20)
        Me.TxtOurCredLim.TabIndex = 10
        Me.TTContact.SetToolTip(Me.TxtOurCredLim, "Set your credit limit for this supplier")
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label38.ForeColor = System.Drawing.SystemColors.Window
        Me.Label38.Image = CType(resources.GetObject("Label38.Image"), System.Drawing.Image)
        Me.Label38.Location = New System.Drawing.Point(291, 15)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(96, 20)
        Me.Label38.TabIndex = 50
        Me.Label38.Text = "Credit Limit:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnCopyAddress
        '
        Me.BtnCopyAddress.Image = CType(resources.GetObject("BtnCopyAddress.Image"), System.Drawing.Image)
        Me.BtnCopyAddress.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCopyAddress.Location = New System.Drawing.Point(179, 171)
        Me.BtnCopyAddress.Name = "BtnCopyAddress"
        Me.BtnCopyAddress.Size = New System.Drawing.Size(22, 22)
        Me.BtnCopyAddress.TabIndex = 49
        Me.TTContact.SetToolTip(Me.BtnCopyAddress, "Copy names and address details to the clipboard")
        Me.BtnCopyAddress.UseVisualStyleBackColor = True
        '
        'LblSuppSource
        '
        Me.LblSuppSource.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblSuppSource.ForeColor = System.Drawing.SystemColors.Window
        Me.LblSuppSource.Image = CType(resources.GetObject("LblSuppSource.Image"), System.Drawing.Image)
        Me.LblSuppSource.Location = New System.Drawing.Point(291, 63)
        Me.LblSuppSource.Name = "LblSuppSource"
        Me.LblSuppSource.Size = New System.Drawing.Size(96, 21)
        Me.LblSuppSource.TabIndex = 48
        Me.LblSuppSource.Text = ":"
        Me.LblSuppSource.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSuppPostCode
        '
        Me.TxtSuppPostCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSuppPostCode.Enabled = False
        Me.TxtSuppPostCode.Location = New System.Drawing.Point(98, 172)
        Me.TxtSuppPostCode.Name = "TxtSuppPostCode"
        Me.TxtSuppPostCode.Size = New System.Drawing.Size(60, 20)
        Me.TxtSuppPostCode.TabIndex = 4
        '
        'BtnGotoSuppUrl
        '
        Me.BtnGotoSuppUrl.Image = CType(resources.GetObject("BtnGotoSuppUrl.Image"), System.Drawing.Image)
        Me.BtnGotoSuppUrl.Location = New System.Drawing.Point(253, 327)
        Me.BtnGotoSuppUrl.Name = "BtnGotoSuppUrl"
        Me.BtnGotoSuppUrl.Size = New System.Drawing.Size(22, 22)
        Me.BtnGotoSuppUrl.TabIndex = 47
        Me.TTContact.SetToolTip(Me.BtnGotoSuppUrl, "View suppliers web site")
        '
        'BtnEmailSupp
        '
        Me.BtnEmailSupp.Image = CType(resources.GetObject("BtnEmailSupp.Image"), System.Drawing.Image)
        Me.BtnEmailSupp.Location = New System.Drawing.Point(253, 303)
        Me.BtnEmailSupp.Name = "BtnEmailSupp"
        Me.BtnEmailSupp.Size = New System.Drawing.Size(22, 22)
        Me.BtnEmailSupp.TabIndex = 46
        Me.TTContact.SetToolTip(Me.BtnEmailSupp, "Email supplier")
        '
        'TxtSuppWeb
        '
        Me.TxtSuppWeb.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSuppWeb.Enabled = False
        Me.TxtSuppWeb.Location = New System.Drawing.Point(98, 328)
        Me.TxtSuppWeb.Name = "TxtSuppWeb"
        Me.TxtSuppWeb.Size = New System.Drawing.Size(155, 20)
        Me.TxtSuppWeb.TabIndex = 13
        '
        'TxtSuppEmail
        '
        Me.TxtSuppEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSuppEmail.Enabled = False
        Me.TxtSuppEmail.Location = New System.Drawing.Point(98, 304)
        Me.TxtSuppEmail.Name = "TxtSuppEmail"
        Me.TxtSuppEmail.Size = New System.Drawing.Size(155, 20)
        Me.TxtSuppEmail.TabIndex = 12
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label30.ForeColor = System.Drawing.SystemColors.Window
        Me.Label30.Image = CType(resources.GetObject("Label30.Image"), System.Drawing.Image)
        Me.Label30.Location = New System.Drawing.Point(10, 328)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(88, 20)
        Me.Label30.TabIndex = 43
        Me.Label30.Text = "Web:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label29.ForeColor = System.Drawing.SystemColors.Window
        Me.Label29.Image = CType(resources.GetObject("Label29.Image"), System.Drawing.Image)
        Me.Label29.Location = New System.Drawing.Point(10, 304)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(88, 20)
        Me.Label29.TabIndex = 42
        Me.Label29.Text = "Email:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnAddSuppSource
        '
        Me.BtnAddSuppSource.Image = CType(resources.GetObject("BtnAddSuppSource.Image"), System.Drawing.Image)
        Me.BtnAddSuppSource.Location = New System.Drawing.Point(507, 62)
        Me.BtnAddSuppSource.Name = "BtnAddSuppSource"
        Me.BtnAddSuppSource.Size = New System.Drawing.Size(23, 23)
        Me.BtnAddSuppSource.TabIndex = 29
        Me.TTContact.SetToolTip(Me.BtnAddSuppSource, "Edit contact source list")
        '
        'CmbBoxSuppSource
        '
        Me.CmbBoxSuppSource.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbBoxSuppSource.Location = New System.Drawing.Point(386, 63)
        Me.CmbBoxSuppSource.Name = "CmbBoxSuppSource"
        Me.CmbBoxSuppSource.Size = New System.Drawing.Size(121, 21)
        Me.CmbBoxSuppSource.TabIndex = 11
        Me.TTContact.SetToolTip(Me.CmbBoxSuppSource, "How did you hear of this contact")
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(282, 8)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(2, 340)
        Me.GroupBox7.TabIndex = 26
        Me.GroupBox7.TabStop = False
        '
        'TxtSuppAccNo
        '
        Me.TxtSuppAccNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSuppAccNo.Enabled = False
        Me.TxtSuppAccNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSuppAccNo.Location = New System.Drawing.Point(98, 16)
        Me.TxtSuppAccNo.Name = "TxtSuppAccNo"
        Me.TxtSuppAccNo.Size = New System.Drawing.Size(57, 20)
        Me.TxtSuppAccNo.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label12.ForeColor = System.Drawing.SystemColors.Window
        Me.Label12.Image = CType(resources.GetObject("Label12.Image"), System.Drawing.Image)
        Me.Label12.Location = New System.Drawing.Point(291, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 20)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Our Acc No:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtOurAccNo
        '
        Me.TxtOurAccNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtOurAccNo.Enabled = False
        Me.TxtOurAccNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOurAccNo.Location = New System.Drawing.Point(386, 39)
        Me.TxtOurAccNo.Name = "TxtOurAccNo"
        Me.TxtOurAccNo.Size = New System.Drawing.Size(100, 20)
        Me.TxtOurAccNo.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label13.ForeColor = System.Drawing.SystemColors.Window
        Me.Label13.Image = CType(resources.GetObject("Label13.Image"), System.Drawing.Image)
        Me.Label13.Location = New System.Drawing.Point(10, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(89, 20)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "Acc No:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSuppDirectLine
        '
        Me.TxtSuppDirectLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSuppDirectLine.Enabled = False
        Me.TxtSuppDirectLine.Location = New System.Drawing.Point(98, 280)
        Me.TxtSuppDirectLine.Name = "TxtSuppDirectLine"
        Me.TxtSuppDirectLine.Size = New System.Drawing.Size(155, 20)
        Me.TxtSuppDirectLine.TabIndex = 8
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label14.ForeColor = System.Drawing.SystemColors.Window
        Me.Label14.Image = CType(resources.GetObject("Label14.Image"), System.Drawing.Image)
        Me.Label14.Location = New System.Drawing.Point(10, 280)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 20)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Direct Line No:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSuppMobile
        '
        Me.TxtSuppMobile.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSuppMobile.Enabled = False
        Me.TxtSuppMobile.Location = New System.Drawing.Point(98, 256)
        Me.TxtSuppMobile.MaxLength = 20
        Me.TxtSuppMobile.Name = "TxtSuppMobile"
        Me.TxtSuppMobile.Size = New System.Drawing.Size(155, 20)
        Me.TxtSuppMobile.TabIndex = 7
        '
        'LblSuppMobile
        '
        Me.LblSuppMobile.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblSuppMobile.ForeColor = System.Drawing.SystemColors.Window
        Me.LblSuppMobile.Image = CType(resources.GetObject("LblSuppMobile.Image"), System.Drawing.Image)
        Me.LblSuppMobile.Location = New System.Drawing.Point(10, 256)
        Me.LblSuppMobile.Name = "LblSuppMobile"
        Me.LblSuppMobile.Size = New System.Drawing.Size(88, 20)
        Me.LblSuppMobile.TabIndex = 18
        Me.LblSuppMobile.Text = ":"
        Me.LblSuppMobile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSuppFax
        '
        Me.TxtSuppFax.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSuppFax.Enabled = False
        Me.TxtSuppFax.Location = New System.Drawing.Point(98, 232)
        Me.TxtSuppFax.MaxLength = 20
        Me.TxtSuppFax.Name = "TxtSuppFax"
        Me.TxtSuppFax.Size = New System.Drawing.Size(155, 20)
        Me.TxtSuppFax.TabIndex = 6
        '
        'TxtSuppTelephone
        '
        Me.TxtSuppTelephone.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSuppTelephone.Enabled = False
        Me.TxtSuppTelephone.Location = New System.Drawing.Point(98, 208)
        Me.TxtSuppTelephone.MaxLength = 20
        Me.TxtSuppTelephone.Name = "TxtSuppTelephone"
        Me.TxtSuppTelephone.Size = New System.Drawing.Size(155, 20)
        Me.TxtSuppTelephone.TabIndex = 5
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label16.ForeColor = System.Drawing.SystemColors.Window
        Me.Label16.Image = CType(resources.GetObject("Label16.Image"), System.Drawing.Image)
        Me.Label16.Location = New System.Drawing.Point(10, 232)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 20)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "Fax No:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label17.ForeColor = System.Drawing.SystemColors.Window
        Me.Label17.Image = CType(resources.GetObject("Label17.Image"), System.Drawing.Image)
        Me.Label17.Location = New System.Drawing.Point(10, 208)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 20)
        Me.Label17.TabIndex = 13
        Me.Label17.Text = "Phone No:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox14
        '
        Me.GroupBox14.Location = New System.Drawing.Point(10, 194)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(272, 8)
        Me.GroupBox14.TabIndex = 11
        Me.GroupBox14.TabStop = False
        '
        'TxtSuppAddress
        '
        Me.TxtSuppAddress.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSuppAddress.Enabled = False
        Me.TxtSuppAddress.Location = New System.Drawing.Point(98, 88)
        Me.TxtSuppAddress.Multiline = True
        Me.TxtSuppAddress.Name = "TxtSuppAddress"
        Me.TxtSuppAddress.Size = New System.Drawing.Size(176, 80)
        Me.TxtSuppAddress.TabIndex = 3
        '
        'LblSuppPostZip
        '
        Me.LblSuppPostZip.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblSuppPostZip.ForeColor = System.Drawing.SystemColors.Window
        Me.LblSuppPostZip.Image = CType(resources.GetObject("LblSuppPostZip.Image"), System.Drawing.Image)
        Me.LblSuppPostZip.Location = New System.Drawing.Point(10, 172)
        Me.LblSuppPostZip.Name = "LblSuppPostZip"
        Me.LblSuppPostZip.Size = New System.Drawing.Size(89, 20)
        Me.LblSuppPostZip.TabIndex = 9
        Me.LblSuppPostZip.Text = ":"
        Me.LblSuppPostZip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSuppName
        '
        Me.TxtSuppName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSuppName.Enabled = False
        Me.TxtSuppName.Location = New System.Drawing.Point(98, 64)
        Me.TxtSuppName.Name = "TxtSuppName"
        Me.TxtSuppName.Size = New System.Drawing.Size(176, 20)
        Me.TxtSuppName.TabIndex = 2
        '
        'TxtSuppCompName
        '
        Me.TxtSuppCompName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSuppCompName.Enabled = False
        Me.TxtSuppCompName.Location = New System.Drawing.Point(98, 40)
        Me.TxtSuppCompName.Name = "TxtSuppCompName"
        Me.TxtSuppCompName.Size = New System.Drawing.Size(176, 20)
        Me.TxtSuppCompName.TabIndex = 1
        '
        'LblSuppAddress
        '
        Me.LblSuppAddress.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblSuppAddress.ForeColor = System.Drawing.SystemColors.Window
        Me.LblSuppAddress.Image = CType(resources.GetObject("LblSuppAddress.Image"), System.Drawing.Image)
        Me.LblSuppAddress.Location = New System.Drawing.Point(10, 88)
        Me.LblSuppAddress.Name = "LblSuppAddress"
        Me.LblSuppAddress.Size = New System.Drawing.Size(89, 20)
        Me.LblSuppAddress.TabIndex = 6
        Me.LblSuppAddress.Text = ":"
        Me.LblSuppAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label23.ForeColor = System.Drawing.SystemColors.Window
        Me.Label23.Image = CType(resources.GetObject("Label23.Image"), System.Drawing.Image)
        Me.Label23.Location = New System.Drawing.Point(10, 64)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 20)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "Contact Name:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label24.ForeColor = System.Drawing.SystemColors.Window
        Me.Label24.Image = CType(resources.GetObject("Label24.Image"), System.Drawing.Image)
        Me.Label24.Location = New System.Drawing.Point(10, 40)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(89, 20)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "Company Name:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TCPSuppAccountInfo
        '
        Me.TCPSuppAccountInfo.BackColor = System.Drawing.SystemColors.Control
        Me.TCPSuppAccountInfo.Controls.Add(Me.GroupBox16)
        Me.TCPSuppAccountInfo.Location = New System.Drawing.Point(4, 22)
        Me.TCPSuppAccountInfo.Name = "TCPSuppAccountInfo"
        Me.TCPSuppAccountInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPSuppAccountInfo.Size = New System.Drawing.Size(984, 669)
        Me.TCPSuppAccountInfo.TabIndex = 1
        Me.TCPSuppAccountInfo.Text = "Accounts"
        '
        'GroupBox16
        '
        Me.GroupBox16.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox16.Controls.Add(Me.GrpBoxSuppPayments)
        Me.GroupBox16.Location = New System.Drawing.Point(4, -2)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(976, 668)
        Me.GroupBox16.TabIndex = 1
        Me.GroupBox16.TabStop = False
        '
        'GrpBoxSuppPayments
        '
        Me.GrpBoxSuppPayments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpBoxSuppPayments.Controls.Add(Me.ChkBoxSuppPartPayment)
        Me.GrpBoxSuppPayments.Controls.Add(Me.BtnPrnPOLst)
        Me.GrpBoxSuppPayments.Controls.Add(Me.Label53)
        Me.GrpBoxSuppPayments.Controls.Add(Me.Label52)
        Me.GrpBoxSuppPayments.Controls.Add(Me.Label48)
        Me.GrpBoxSuppPayments.Controls.Add(Me.DtgSuppPayments)
        Me.GrpBoxSuppPayments.Controls.Add(Me.GroupBox20)
        Me.GrpBoxSuppPayments.Controls.Add(Me.GroupBox21)
        Me.GrpBoxSuppPayments.Controls.Add(Me.DtgSuppPO)
        Me.GrpBoxSuppPayments.Controls.Add(Me.TxtSuppChequeNo)
        Me.GrpBoxSuppPayments.Controls.Add(Me.Label50)
        Me.GrpBoxSuppPayments.Controls.Add(Me.TxtSuppAmountPaid)
        Me.GrpBoxSuppPayments.Controls.Add(Me.Label51)
        Me.GrpBoxSuppPayments.Controls.Add(Me.BtnRemoveSuppPayment)
        Me.GrpBoxSuppPayments.Controls.Add(Me.BtnEnterSuppPayment)
        Me.GrpBoxSuppPayments.Controls.Add(Me.LstBoxSuppPaymentMethods)
        Me.GrpBoxSuppPayments.Location = New System.Drawing.Point(6, 7)
        Me.GrpBoxSuppPayments.Name = "GrpBoxSuppPayments"
        Me.GrpBoxSuppPayments.Size = New System.Drawing.Size(964, 655)
        Me.GrpBoxSuppPayments.TabIndex = 1
        Me.GrpBoxSuppPayments.TabStop = False
        '
        'ChkBoxSuppPartPayment
        '
        Me.ChkBoxSuppPartPayment.AutoSize = True
        Me.ChkBoxSuppPartPayment.Location = New System.Drawing.Point(284, 261)
        Me.ChkBoxSuppPartPayment.Name = "ChkBoxSuppPartPayment"
        Me.ChkBoxSuppPartPayment.Size = New System.Drawing.Size(89, 17)
        Me.ChkBoxSuppPartPayment.TabIndex = 37
        Me.ChkBoxSuppPartPayment.Text = "Part Payment"
        Me.ChkBoxSuppPartPayment.UseVisualStyleBackColor = True
        '
        'BtnPrnPOLst
        '
        Me.BtnPrnPOLst.Enabled = False
        Me.BtnPrnPOLst.Image = CType(resources.GetObject("BtnPrnPOLst.Image"), System.Drawing.Image)
        Me.BtnPrnPOLst.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnPOLst.Location = New System.Drawing.Point(115, 257)
        Me.BtnPrnPOLst.Name = "BtnPrnPOLst"
        Me.BtnPrnPOLst.Size = New System.Drawing.Size(75, 23)
        Me.BtnPrnPOLst.TabIndex = 36
        Me.BtnPrnPOLst.Text = "     Print"
        Me.BtnPrnPOLst.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.Window
        Me.Label53.Image = CType(resources.GetObject("Label53.Image"), System.Drawing.Image)
        Me.Label53.Location = New System.Drawing.Point(469, 18)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(248, 20)
        Me.Label53.TabIndex = 35
        Me.Label53.Text = "Purchase Order Payments:"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.Window
        Me.Label52.Image = CType(resources.GetObject("Label52.Image"), System.Drawing.Image)
        Me.Label52.Location = New System.Drawing.Point(284, 18)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(177, 20)
        Me.Label52.TabIndex = 34
        Me.Label52.Text = "Payment Methods:"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.Window
        Me.Label48.Image = CType(resources.GetObject("Label48.Image"), System.Drawing.Image)
        Me.Label48.Location = New System.Drawing.Point(27, 18)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(248, 20)
        Me.Label48.TabIndex = 33
        Me.Label48.Text = "Your Purchase Orders:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DtgSuppPayments
        '
        Me.DtgSuppPayments.AllowUserToResizeColumns = False
        Me.DtgSuppPayments.AllowUserToResizeRows = False
        Me.DtgSuppPayments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgSuppPayments.DefaultCellStyle = DataGridViewCellStyle1
        Me.DtgSuppPayments.Location = New System.Drawing.Point(469, 38)
        Me.DtgSuppPayments.Name = "DtgSuppPayments"
        Me.DtgSuppPayments.ReadOnly = True
        Me.DtgSuppPayments.RowHeadersVisible = False
        Me.DtgSuppPayments.Size = New System.Drawing.Size(248, 204)
        Me.DtgSuppPayments.TabIndex = 32
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.LblSuppChosenPOTotal)
        Me.GroupBox20.Location = New System.Drawing.Point(27, 327)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(690, 31)
        Me.GroupBox20.TabIndex = 31
        Me.GroupBox20.TabStop = False
        '
        'LblSuppChosenPOTotal
        '
        Me.LblSuppChosenPOTotal.AutoSize = True
        Me.LblSuppChosenPOTotal.Location = New System.Drawing.Point(6, 12)
        Me.LblSuppChosenPOTotal.Name = "LblSuppChosenPOTotal"
        Me.LblSuppChosenPOTotal.Size = New System.Drawing.Size(151, 13)
        Me.LblSuppChosenPOTotal.TabIndex = 0
        Me.LblSuppChosenPOTotal.Text = "Purchase Order Information = -"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.LblSuppPODue)
        Me.GroupBox21.Controls.Add(Me.Label44)
        Me.GroupBox21.Controls.Add(Me.LblSuppPOPaid)
        Me.GroupBox21.Controls.Add(Me.Label47)
        Me.GroupBox21.Controls.Add(Me.LblSuppPOTotal)
        Me.GroupBox21.Controls.Add(Me.Label49)
        Me.GroupBox21.Location = New System.Drawing.Point(27, 292)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(690, 30)
        Me.GroupBox21.TabIndex = 30
        Me.GroupBox21.TabStop = False
        '
        'LblSuppPODue
        '
        Me.LblSuppPODue.AutoSize = True
        Me.LblSuppPODue.Location = New System.Drawing.Point(407, 11)
        Me.LblSuppPODue.Name = "LblSuppPODue"
        Me.LblSuppPODue.Size = New System.Drawing.Size(10, 13)
        Me.LblSuppPODue.TabIndex = 34
        Me.LblSuppPODue.Text = "-"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(348, 11)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(63, 13)
        Me.Label44.TabIndex = 33
        Me.Label44.Text = "Due Total ="
        '
        'LblSuppPOPaid
        '
        Me.LblSuppPOPaid.AutoSize = True
        Me.LblSuppPOPaid.Location = New System.Drawing.Point(243, 11)
        Me.LblSuppPOPaid.Name = "LblSuppPOPaid"
        Me.LblSuppPOPaid.Size = New System.Drawing.Size(10, 13)
        Me.LblSuppPOPaid.TabIndex = 32
        Me.LblSuppPOPaid.Text = "-"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(183, 11)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(64, 13)
        Me.Label47.TabIndex = 31
        Me.Label47.Text = "Paid Total ="
        '
        'LblSuppPOTotal
        '
        Me.LblSuppPOTotal.AutoSize = True
        Me.LblSuppPOTotal.Location = New System.Drawing.Point(85, 11)
        Me.LblSuppPOTotal.Name = "LblSuppPOTotal"
        Me.LblSuppPOTotal.Size = New System.Drawing.Size(10, 13)
        Me.LblSuppPOTotal.TabIndex = 30
        Me.LblSuppPOTotal.Text = "-"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(6, 11)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(83, 13)
        Me.Label49.TabIndex = 29
        Me.Label49.Text = "Invoices Total ="
        '
        'DtgSuppPO
        '
        Me.DtgSuppPO.AllowUserToResizeColumns = False
        Me.DtgSuppPO.AllowUserToResizeRows = False
        Me.DtgSuppPO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgSuppPO.DefaultCellStyle = DataGridViewCellStyle2
        Me.DtgSuppPO.Location = New System.Drawing.Point(27, 38)
        Me.DtgSuppPO.Name = "DtgSuppPO"
        Me.DtgSuppPO.ReadOnly = True
        Me.DtgSuppPO.RowHeadersVisible = False
        Me.DtgSuppPO.Size = New System.Drawing.Size(248, 204)
        Me.DtgSuppPO.TabIndex = 28
        Me.TTContact.SetToolTip(Me.DtgSuppPO, "Use the 'Control' (Ctrl) key on your keyboard with your" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "left mouse butt" &
                "on to highlight multiple lines if you are" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "making one payment for mult" &
                "iple purchase orders.")
        '
        'TxtSuppChequeNo
        '
        Me.TxtSuppChequeNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSuppChequeNo.Enabled = False
        Me.TxtSuppChequeNo.Location = New System.Drawing.Point(375, 196)
        Me.TxtSuppChequeNo.Name = "TxtSuppChequeNo"
        Me.TxtSuppChequeNo.Size = New System.Drawing.Size(75, 20)
        Me.TxtSuppChequeNo.TabIndex = 1
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label50.ForeColor = System.Drawing.SystemColors.Window
        Me.Label50.Image = CType(resources.GetObject("Label50.Image"), System.Drawing.Image)
        Me.Label50.Location = New System.Drawing.Point(284, 196)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(93, 20)
        Me.Label50.TabIndex = 27
        Me.Label50.Text = "Cheque No."
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSuppAmountPaid
        '
        Me.TxtSuppAmountPaid.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSuppAmountPaid.Enabled = False
        Me.TxtSuppAmountPaid.Location = New System.Drawing.Point(375, 222)
        Me.TxtSuppAmountPaid.Name = "TxtSuppAmountPaid"
        Me.TxtSuppAmountPaid.Size = New System.Drawing.Size(75, 20)
        Me.TxtSuppAmountPaid.TabIndex = 2
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label51.ForeColor = System.Drawing.SystemColors.Window
        Me.Label51.Image = CType(resources.GetObject("Label51.Image"), System.Drawing.Image)
        Me.Label51.Location = New System.Drawing.Point(284, 222)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(93, 20)
        Me.Label51.TabIndex = 24
        Me.Label51.Text = "Amount paid:"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnRemoveSuppPayment
        '
        Me.BtnRemoveSuppPayment.Enabled = False
        Me.BtnRemoveSuppPayment.Image = CType(resources.GetObject("BtnRemoveSuppPayment.Image"), System.Drawing.Image)
        Me.BtnRemoveSuppPayment.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRemoveSuppPayment.Location = New System.Drawing.Point(552, 257)
        Me.BtnRemoveSuppPayment.Name = "BtnRemoveSuppPayment"
        Me.BtnRemoveSuppPayment.Size = New System.Drawing.Size(75, 23)
        Me.BtnRemoveSuppPayment.TabIndex = 23
        Me.BtnRemoveSuppPayment.Text = "      Remove"
        Me.TTContact.SetToolTip(Me.BtnRemoveSuppPayment, "Remove the payment")
        Me.BtnRemoveSuppPayment.UseVisualStyleBackColor = True
        '
        'BtnEnterSuppPayment
        '
        Me.BtnEnterSuppPayment.Enabled = False
        Me.BtnEnterSuppPayment.Image = CType(resources.GetObject("BtnEnterSuppPayment.Image"), System.Drawing.Image)
        Me.BtnEnterSuppPayment.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEnterSuppPayment.Location = New System.Drawing.Point(375, 257)
        Me.BtnEnterSuppPayment.Name = "BtnEnterSuppPayment"
        Me.BtnEnterSuppPayment.Size = New System.Drawing.Size(75, 23)
        Me.BtnEnterSuppPayment.TabIndex = 22
        Me.BtnEnterSuppPayment.Text = "     Enter"
        Me.TTContact.SetToolTip(Me.BtnEnterSuppPayment, "Enter the payment")
        Me.BtnEnterSuppPayment.UseVisualStyleBackColor = True
        '
        'LstBoxSuppPaymentMethods
        '
        Me.LstBoxSuppPaymentMethods.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LstBoxSuppPaymentMethods.FormattingEnabled = True
        Me.LstBoxSuppPaymentMethods.Location = New System.Drawing.Point(284, 38)
        Me.LstBoxSuppPaymentMethods.Name = "LstBoxSuppPaymentMethods"
        Me.LstBoxSuppPaymentMethods.Size = New System.Drawing.Size(177, 147)
        Me.LstBoxSuppPaymentMethods.TabIndex = 0
        '
        'TpcOtherContacts
        '
        Me.TpcOtherContacts.BackColor = System.Drawing.SystemColors.Control
        Me.TpcOtherContacts.Controls.Add(Me.TCOtherContacts)
        Me.TpcOtherContacts.Location = New System.Drawing.Point(4, 22)
        Me.TpcOtherContacts.Name = "TpcOtherContacts"
        Me.TpcOtherContacts.Padding = New System.Windows.Forms.Padding(3)
        Me.TpcOtherContacts.Size = New System.Drawing.Size(1001, 702)
        Me.TpcOtherContacts.TabIndex = 3
        Me.TpcOtherContacts.Text = "Other Contact"
        '
        'TCOtherContacts
        '
        Me.TCOtherContacts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCOtherContacts.Controls.Add(Me.TcpOthers)
        Me.TCOtherContacts.Location = New System.Drawing.Point(4, 4)
        Me.TCOtherContacts.Name = "TCOtherContacts"
        Me.TCOtherContacts.SelectedIndex = 0
        Me.TCOtherContacts.Size = New System.Drawing.Size(992, 695)
        Me.TCOtherContacts.TabIndex = 0
        '
        'TcpOthers
        '
        Me.TcpOthers.Controls.Add(Me.GroupBox30)
        Me.TcpOthers.Location = New System.Drawing.Point(4, 22)
        Me.TcpOthers.Name = "TcpOthers"
        Me.TcpOthers.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpOthers.Size = New System.Drawing.Size(984, 669)
        Me.TcpOthers.TabIndex = 0
        Me.TcpOthers.Text = "Main Details"
        Me.TcpOthers.UseVisualStyleBackColor = True
        '
        'GroupBox30
        '
        Me.GroupBox30.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox30.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox30.Controls.Add(Me.GroupBox31)
        Me.GroupBox30.Controls.Add(Me.GroupBox32)
        Me.GroupBox30.Location = New System.Drawing.Point(-4, -16)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(992, 698)
        Me.GroupBox30.TabIndex = 2
        Me.GroupBox30.TabStop = False
        '
        'GroupBox31
        '
        Me.GroupBox31.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox31.Controls.Add(Me.BtnDelOther)
        Me.GroupBox31.Controls.Add(Me.BtnPrnOther)
        Me.GroupBox31.Controls.Add(Me.BtnSaveOther)
        Me.GroupBox31.Controls.Add(Me.BtnCanSavOther)
        Me.GroupBox31.Controls.Add(Me.BtnNewOther)
        Me.GroupBox31.Location = New System.Drawing.Point(8, 14)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(976, 33)
        Me.GroupBox31.TabIndex = 4
        Me.GroupBox31.TabStop = False
        '
        'BtnDelOther
        '
        Me.BtnDelOther.Enabled = False
        Me.BtnDelOther.Image = CType(resources.GetObject("BtnDelOther.Image"), System.Drawing.Image)
        Me.BtnDelOther.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDelOther.Location = New System.Drawing.Point(422, 8)
        Me.BtnDelOther.Name = "BtnDelOther"
        Me.BtnDelOther.Size = New System.Drawing.Size(106, 23)
        Me.BtnDelOther.TabIndex = 4
        Me.BtnDelOther.Text = "     Delete Contact"
        Me.BtnDelOther.UseVisualStyleBackColor = True
        '
        'BtnPrnOther
        '
        Me.BtnPrnOther.Enabled = False
        Me.BtnPrnOther.Image = CType(resources.GetObject("BtnPrnOther.Image"), System.Drawing.Image)
        Me.BtnPrnOther.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnOther.Location = New System.Drawing.Point(317, 8)
        Me.BtnPrnOther.Name = "BtnPrnOther"
        Me.BtnPrnOther.Size = New System.Drawing.Size(106, 23)
        Me.BtnPrnOther.TabIndex = 3
        Me.BtnPrnOther.Text = "Print Information"
        Me.BtnPrnOther.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnSaveOther
        '
        Me.BtnSaveOther.Enabled = False
        Me.BtnSaveOther.Image = CType(resources.GetObject("BtnSaveOther.Image"), System.Drawing.Image)
        Me.BtnSaveOther.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSaveOther.Location = New System.Drawing.Point(107, 8)
        Me.BtnSaveOther.Name = "BtnSaveOther"
        Me.BtnSaveOther.Size = New System.Drawing.Size(106, 23)
        Me.BtnSaveOther.TabIndex = 2
        Me.BtnSaveOther.Text = "Save / Update"
        Me.BtnSaveOther.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnCanSavOther
        '
        Me.BtnCanSavOther.Enabled = False
        Me.BtnCanSavOther.Image = CType(resources.GetObject("BtnCanSavOther.Image"), System.Drawing.Image)
        Me.BtnCanSavOther.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCanSavOther.Location = New System.Drawing.Point(212, 8)
        Me.BtnCanSavOther.Name = "BtnCanSavOther"
        Me.BtnCanSavOther.Size = New System.Drawing.Size(106, 23)
        Me.BtnCanSavOther.TabIndex = 1
        Me.BtnCanSavOther.Text = "    Cancel All"
        '
        'BtnNewOther
        '
        Me.BtnNewOther.Image = CType(resources.GetObject("BtnNewOther.Image"), System.Drawing.Image)
        Me.BtnNewOther.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNewOther.Location = New System.Drawing.Point(2, 8)
        Me.BtnNewOther.Name = "BtnNewOther"
        Me.BtnNewOther.Size = New System.Drawing.Size(106, 23)
        Me.BtnNewOther.TabIndex = 0
        Me.BtnNewOther.Text = "    New Contact"
        '
        'GroupBox32
        '
        Me.GroupBox32.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox32.Controls.Add(Me.BtnDirectOther)
        Me.GroupBox32.Controls.Add(Me.BtnFaxOther)
        Me.GroupBox32.Controls.Add(Me.BtnPhoneOtherMob)
        Me.GroupBox32.Controls.Add(Me.BtnPhoneOther)
        Me.GroupBox32.Controls.Add(Me.BtnOtherMap)
        Me.GroupBox32.Controls.Add(Me.RTBOtherNotes)
        Me.GroupBox32.Controls.Add(Me.ChkBoxEmployee)
        Me.GroupBox32.Controls.Add(Me.BtnGotoOtherUrl)
        Me.GroupBox32.Controls.Add(Me.BtnEmailOther)
        Me.GroupBox32.Controls.Add(Me.TxtOtherWeb)
        Me.GroupBox32.Controls.Add(Me.TxtOtherEmail)
        Me.GroupBox32.Controls.Add(Me.Label65)
        Me.GroupBox32.Controls.Add(Me.Label66)
        Me.GroupBox32.Controls.Add(Me.BtnOtherDateTime)
        Me.GroupBox32.Controls.Add(Me.BtnCopyAddress3)
        Me.GroupBox32.Controls.Add(Me.TxtOtherPostCode)
        Me.GroupBox32.Controls.Add(Me.Label69)
        Me.GroupBox32.Controls.Add(Me.GroupBox34)
        Me.GroupBox32.Controls.Add(Me.TxtOtherAccNo)
        Me.GroupBox32.Controls.Add(Me.Label71)
        Me.GroupBox32.Controls.Add(Me.TxtOtherDirectLine)
        Me.GroupBox32.Controls.Add(Me.Label72)
        Me.GroupBox32.Controls.Add(Me.TxtOtherMobile)
        Me.GroupBox32.Controls.Add(Me.LblOtherMobile)
        Me.GroupBox32.Controls.Add(Me.TxtOtherFax)
        Me.GroupBox32.Controls.Add(Me.TxtOtherTelephone)
        Me.GroupBox32.Controls.Add(Me.Label74)
        Me.GroupBox32.Controls.Add(Me.Label75)
        Me.GroupBox32.Controls.Add(Me.GroupBox35)
        Me.GroupBox32.Controls.Add(Me.TxtOtherAddress)
        Me.GroupBox32.Controls.Add(Me.LblOtherPostZip)
        Me.GroupBox32.Controls.Add(Me.TxtOtherName)
        Me.GroupBox32.Controls.Add(Me.TxtOtherCompName)
        Me.GroupBox32.Controls.Add(Me.Label77)
        Me.GroupBox32.Controls.Add(Me.Label78)
        Me.GroupBox32.Controls.Add(Me.Label79)
        Me.GroupBox32.Location = New System.Drawing.Point(8, 44)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(976, 638)
        Me.GroupBox32.TabIndex = 3
        Me.GroupBox32.TabStop = False
        Me.TTContact.SetToolTip(Me.GroupBox32, "Dial contacts mobile phone number")
        '
        'BtnDirectOther
        '
        Me.BtnDirectOther.Image = CType(resources.GetObject("BtnDirectOther.Image"), System.Drawing.Image)
        Me.BtnDirectOther.Location = New System.Drawing.Point(253, 279)
        Me.BtnDirectOther.Name = "BtnDirectOther"
        Me.BtnDirectOther.Size = New System.Drawing.Size(22, 22)
        Me.BtnDirectOther.TabIndex = 88
        Me.TTContact.SetToolTip(Me.BtnDirectOther, "Dial contacts land line number")
        Me.BtnDirectOther.UseVisualStyleBackColor = True
        '
        'BtnFaxOther
        '
        Me.BtnFaxOther.Image = CType(resources.GetObject("BtnFaxOther.Image"), System.Drawing.Image)
        Me.BtnFaxOther.Location = New System.Drawing.Point(253, 231)
        Me.BtnFaxOther.Name = "BtnFaxOther"
        Me.BtnFaxOther.Size = New System.Drawing.Size(22, 22)
        Me.BtnFaxOther.TabIndex = 87
        Me.TTContact.SetToolTip(Me.BtnFaxOther, "Dial contacts fax line number")
        Me.BtnFaxOther.UseVisualStyleBackColor = True
        '
        'BtnPhoneOtherMob
        '
        Me.BtnPhoneOtherMob.Image = CType(resources.GetObject("BtnPhoneOtherMob.Image"), System.Drawing.Image)
        Me.BtnPhoneOtherMob.Location = New System.Drawing.Point(253, 255)
        Me.BtnPhoneOtherMob.Name = "BtnPhoneOtherMob"
        Me.BtnPhoneOtherMob.Size = New System.Drawing.Size(22, 22)
        Me.BtnPhoneOtherMob.TabIndex = 86
        Me.TTContact.SetToolTip(Me.BtnPhoneOtherMob, "Dial contacts mobile number")
        Me.BtnPhoneOtherMob.UseVisualStyleBackColor = True
        '
        'BtnPhoneOther
        '
        Me.BtnPhoneOther.Image = CType(resources.GetObject("BtnPhoneOther.Image"), System.Drawing.Image)
        Me.BtnPhoneOther.Location = New System.Drawing.Point(253, 207)
        Me.BtnPhoneOther.Name = "BtnPhoneOther"
        Me.BtnPhoneOther.Size = New System.Drawing.Size(22, 22)
        Me.BtnPhoneOther.TabIndex = 85
        Me.TTContact.SetToolTip(Me.BtnPhoneOther, "Dial contacts land line number")
        Me.BtnPhoneOther.UseVisualStyleBackColor = True
        '
        'BtnOtherMap
        '
        Me.BtnOtherMap.Image = CType(resources.GetObject("BtnOtherMap.Image"), System.Drawing.Image)
        Me.BtnOtherMap.Location = New System.Drawing.Point(158, 171)
        Me.BtnOtherMap.Name = "BtnOtherMap"
        Me.BtnOtherMap.Size = New System.Drawing.Size(22, 22)
        Me.BtnOtherMap.TabIndex = 84
        Me.TTContact.SetToolTip(Me.BtnOtherMap, "Get directions using Google maps")
        Me.BtnOtherMap.UseVisualStyleBackColor = True
        '
        'RTBOtherNotes
        '
        Me.RTBOtherNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RTBOtherNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.RTBOtherNotes.Location = New System.Drawing.Point(291, 64)
        Me.RTBOtherNotes.Name = "RTBOtherNotes"
        Me.RTBOtherNotes.Size = New System.Drawing.Size(444, 284)
        Me.RTBOtherNotes.TabIndex = 83
        Me.RTBOtherNotes.Text = ""
        '
        'ChkBoxEmployee
        '
        Me.ChkBoxEmployee.AutoSize = True
        Me.ChkBoxEmployee.BackColor = System.Drawing.SystemColors.Control
        Me.ChkBoxEmployee.Location = New System.Drawing.Point(291, 18)
        Me.ChkBoxEmployee.Name = "ChkBoxEmployee"
        Me.ChkBoxEmployee.Size = New System.Drawing.Size(241, 17)
        Me.ChkBoxEmployee.TabIndex = 82
        Me.ChkBoxEmployee.Text = "This contact is an employee or sub contractor"
        Me.ChkBoxEmployee.UseVisualStyleBackColor = False
        '
        'BtnGotoOtherUrl
        '
        Me.BtnGotoOtherUrl.Image = CType(resources.GetObject("BtnGotoOtherUrl.Image"), System.Drawing.Image)
        Me.BtnGotoOtherUrl.Location = New System.Drawing.Point(253, 327)
        Me.BtnGotoOtherUrl.Name = "BtnGotoOtherUrl"
        Me.BtnGotoOtherUrl.Size = New System.Drawing.Size(22, 22)
        Me.BtnGotoOtherUrl.TabIndex = 81
        Me.TTContact.SetToolTip(Me.BtnGotoOtherUrl, "View contacts web site")
        '
        'BtnEmailOther
        '
        Me.BtnEmailOther.Image = CType(resources.GetObject("BtnEmailOther.Image"), System.Drawing.Image)
        Me.BtnEmailOther.Location = New System.Drawing.Point(253, 303)
        Me.BtnEmailOther.Name = "BtnEmailOther"
        Me.BtnEmailOther.Size = New System.Drawing.Size(22, 22)
        Me.BtnEmailOther.TabIndex = 80
        Me.TTContact.SetToolTip(Me.BtnEmailOther, "Email contact")
        '
        'TxtOtherWeb
        '
        Me.TxtOtherWeb.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtOtherWeb.Enabled = False
        Me.TxtOtherWeb.Location = New System.Drawing.Point(98, 328)
        Me.TxtOtherWeb.Name = "TxtOtherWeb"
        Me.TxtOtherWeb.Size = New System.Drawing.Size(155, 20)
        Me.TxtOtherWeb.TabIndex = 77
        '
        'TxtOtherEmail
        '
        Me.TxtOtherEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtOtherEmail.Enabled = False
        Me.TxtOtherEmail.Location = New System.Drawing.Point(98, 304)
        Me.TxtOtherEmail.Name = "TxtOtherEmail"
        Me.TxtOtherEmail.Size = New System.Drawing.Size(155, 20)
        Me.TxtOtherEmail.TabIndex = 76
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label65.ForeColor = System.Drawing.SystemColors.Window
        Me.Label65.Image = CType(resources.GetObject("Label65.Image"), System.Drawing.Image)
        Me.Label65.Location = New System.Drawing.Point(10, 328)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(88, 20)
        Me.Label65.TabIndex = 79
        Me.Label65.Text = "Web:"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label66.ForeColor = System.Drawing.SystemColors.Window
        Me.Label66.Image = CType(resources.GetObject("Label66.Image"), System.Drawing.Image)
        Me.Label66.Location = New System.Drawing.Point(10, 304)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(88, 20)
        Me.Label66.TabIndex = 78
        Me.Label66.Text = "Email:"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnOtherDateTime
        '
        Me.BtnOtherDateTime.Location = New System.Drawing.Point(389, 43)
        Me.BtnOtherDateTime.Name = "BtnOtherDateTime"
        Me.BtnOtherDateTime.Size = New System.Drawing.Size(75, 20)
        Me.BtnOtherDateTime.TabIndex = 75
        Me.BtnOtherDateTime.Text = "D/T Stamp"
        Me.TTContact.SetToolTip(Me.BtnOtherDateTime, "Date and Time stamp")
        '
        'BtnCopyAddress3
        '
        Me.BtnCopyAddress3.Image = CType(resources.GetObject("BtnCopyAddress3.Image"), System.Drawing.Image)
        Me.BtnCopyAddress3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    End Sub
End Class

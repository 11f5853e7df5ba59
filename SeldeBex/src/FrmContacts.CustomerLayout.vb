Partial Public Class FrmContacts
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmContacts))
        '
        'BtnCustMap
        '
        Me.TTContact.SetToolTip(Me.BtnCustMap, "Get directions using Google maps")
        Me.BtnCustMap.UseVisualStyleBackColor = True
        '
        'TxtSecurityIDNo
        '
        Me.TxtSecurityIDNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSecurityIDNo.Enabled = False
        Me.TxtSecurityIDNo.Location = New System.Drawing.Point(222, 16)
        Me.TxtSecurityIDNo.Name = "TxtSecurityIDNo"
        Me.TxtSecurityIDNo.Size = New System.Drawing.Size(31, 20)
        Me.TxtSecurityIDNo.TabIndex = 16
        '
        'TxtCustDirectLine
        '
        Me.TxtCustDirectLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustDirectLine.Enabled = False
        Me.TxtCustDirectLine.Location = New System.Drawing.Point(98, 280)
        Me.TxtCustDirectLine.Name = "TxtCustDirectLine"
        Me.TxtCustDirectLine.Size = New System.Drawing.Size(155, 20)
        Me.TxtCustDirectLine.TabIndex = 8
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label67.ForeColor = System.Drawing.SystemColors.Window
        Me.Label67.Image = CType(resources.GetObject("Label67.Image"), System.Drawing.Image)
        Me.Label67.Location = New System.Drawing.Point(10, 280)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(88, 20)
        Me.Label67.TabIndex = 76
        Me.Label67.Text = "Direct Line No:"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnClearCountry
        '
        Me.BtnClearCountry.Image = CType(resources.GetObject("BtnClearCountry.Image"), System.Drawing.Image)
        Me.BtnClearCountry.Location = New System.Drawing.Point(546, 112)
        Me.BtnClearCountry.Name = "BtnClearCountry"
        Me.BtnClearCountry.Size = New System.Drawing.Size(23, 23)
        Me.BtnClearCountry.TabIndex = 73
        Me.TTContact.SetToolTip(Me.BtnClearCountry, "Clear country")
        Me.BtnClearCountry.UseVisualStyleBackColor = True
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label63.ForeColor = System.Drawing.SystemColors.Window
        Me.Label63.Image = CType(resources.GetObject("Label63.Image"), System.Drawing.Image)
        Me.Label63.Location = New System.Drawing.Point(291, 113)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(96, 21)
        Me.Label63.TabIndex = 72
        Me.Label63.Text = "Country:"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbBoxCountry
        '
        Me.CmbBoxCountry.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbBoxCountry.FormattingEnabled = True
        Me.CmbBoxCountry.Items.AddRange(New Object() {"", "A", "Afghanistan", "Albania", "Algeria", "American Samoa", "Andorra", "Angola", "Anguilla", "Antarctica", "Antigua", "Argentina", "Armenia", "Aruba", "Australia", "Austria", "Azerbaijan", "", "B", "Bahamas", "Bahrain", "Bangladesh", "Barbados", "Belarus", "Belgium", "Belize", "Benin", "Bermuda", "Bhutan", "Bolivia", "Bosnia and Herzegovina", "Botswana", "Brazil", "British Virgin Islands", "Brunei", "Bulgaria", "Burkina Faso", "Burma", "Burundi", "", "C", "Cambodia", "Cameroon", "Canada", "Cape Verde", "Central African Republic", "Chad", "Chile", "China", "Colombia", "Comoros", "Congo", "Congo", "Cook Islands", "Costa Rica", "Cote d Ivoire", "Croatia", "Cuba", "Cyprus", "Czech Republic", "", "D", "Denmark", "Djibouti", "Dominica", "Dominican Republic", "", "E", "East Africa", "Ecuador", "Egypt", "El Salvador", "Equatorial Guinea", "Eritrea", "Estonia", "Ethiopia", "", "F", "Falkland Islands", "Fiji", "Finland", "France", "French Guiana", "French Polynesia", "", "G", "Gabon", "The Gambia", "Gaza Strip and West Bank", "Georgia", "Germany", "Ghana", "Gibraltar", "Greece", "Greenland", "Grenada", "Guadeloupe", "Guam", "Guatemala", "Guinea", "Guinea-Bissau", "Guyana", "", "H", "Haiti", "The Holy See", "Honduras", "Hong Kong", "Hungary", "", "I", "Iceland", "India", "Indonesia", "Iran", "Iraq", "Ireland", "Israel", "Italy", "Ivory Coast", "", "J", "Jamaica", "Japan", "Jordan", "", "K", "Kazakhstan", "Kenya", "Kiribati", "Kuwait", "Kyrgyzstan", "", "L", "Laos", "Latvia", "Lebanon", "Lesotho", "Liberia", "Libya", "Liechtenstein", "Lithuania", "Luxembourg", "", "M", "Macau", "Macedonia", "Madagascar", "Malawi", "Malaysia", "Maldives", "Mali", "Malta", "Marshall Islands", "Martinique", "Mauritania", "Mauritius", "Mayotte", "Mexico", "Federated States of Micronesia", "Moldova", "Monaco", "Mongolia", "Montserrat", "Morocco", "Mozambique", "", "N", "Namibia", "Nauru", "Nepal", "Netherlands", "Netherlands Antilles", "New Caledonia", "New Zealand", "Nicaragua", "Niger", "Nigeria", "North Korea", "Northern Mariana Islands", "Norway", "", "O", "Oman", "", "P", "Pakistan", "Palau", "Panama", "Papua New Guinea", "Paraguay", "Peru", "Philippines", "Pitcairn Islands", "Poland", "Portugal", "Puerto Rico", "", "Q", "Qatar", "", "R", "Reunion", "Romania", "Russia", "Rwanda", "", "S", "Saint Kitts and Nevis", "Saint Lucia", "Saint Pierre and Miquelon", "Saint Vincent and the Grenadines", "Samoa", "San Marino", "Sao Tome and Principe", "Saudi Arabia", "Senegal", "Serbia and Montenegro", "Seychelles", "Sierra Leone", "Singapore", "Slovakia", "Slovenia", "Solomon Islands", "Somalia", "South Africa", "South Korea", "Spain", "Sri Lanka", "Sudan", "Suriname", "Swaziland", "Sweden", "Switzerland", "Syria", "", "T", "Taiwan", "Tajikistan", "Tanzania", "Thailand", "Togo", "Tonga", "Trinidad and Tobago", "Tunisia", "Turkey", "Turkmenistan", "Turks and Caicos Islands", "Tuvalu", "", "U", "Uganda", "Ukraine", "United Arab Emirates", "United Kingdom", "United States", "United States Virgin Islands", "Uruguay", "Uzbekistan", "", "V", "Vanuatu", "Venezuela", "Vietnam", "", "W", "West Bank and Gaza Strip", "Western Sahara", "", "X", "Sorry - No countries", "", "Y", "Yemen", "Yugoslavia", "", "Z", "Zaire", "Zambia", "Zimbabwe"})
        Me.CmbBoxCountry.Location = New System.Drawing.Point(386, 113)
        Me.CmbBoxCountry.Name = "CmbBoxCountry"
        Me.CmbBoxCountry.Size = New System.Drawing.Size(160, 21)
        Me.CmbBoxCountry.TabIndex = 14
        Me.TTContact.SetToolTip(Me.CmbBoxCountry, "Select a country if the customer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "is not in your country.")
        '
        'TxtUserInfo1
        '
        Me.TxtUserInfo1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtUserInfo1.Enabled = False
        Me.TxtUserInfo1.Location = New System.Drawing.Point(386, 138)
        Me.TxtUserInfo1.MaxLength = 30
        Me.TxtUserInfo1.Name = "TxtUserInfo1"
        Me.TxtUserInfo1.Size = New System.Drawing.Size(183, 20)
        Me.TxtUserInfo1.TabIndex = 15
        '
        'LblUserTitle1
        '
        Me.LblUserTitle1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblUserTitle1.ForeColor = System.Drawing.SystemColors.Window
        Me.LblUserTitle1.Image = CType(resources.GetObject("LblUserTitle1.Image"), System.Drawing.Image)
        Me.LblUserTitle1.Location = New System.Drawing.Point(291, 138)
        Me.LblUserTitle1.Name = "LblUserTitle1"
        Me.LblUserTitle1.Size = New System.Drawing.Size(96, 20)
        Me.LblUserTitle1.TabIndex = 69
        Me.LblUserTitle1.Text = ":"
        Me.LblUserTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TTContact.SetToolTip(Me.LblUserTitle1, "Set this label text by going in " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to the main system settings")
        '
        'ChkBoxTAXExempt
        '
        Me.ChkBoxTAXExempt.Location = New System.Drawing.Point(583, 71)
        Me.ChkBoxTAXExempt.Name = "ChkBoxTAXExempt"
        Me.ChkBoxTAXExempt.Size = New System.Drawing.Size(163, 17)
        Me.ChkBoxTAXExempt.TabIndex = 67
        Me.ChkBoxTAXExempt.Text = "This customer is TAX exempt"
        Me.TTContact.SetToolTip(Me.ChkBoxTAXExempt, "Use this option if this customer is Tax exempt." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tax will not be" & _
                " added to quotes or invoices.")
        Me.ChkBoxTAXExempt.UseVisualStyleBackColor = True
        '
        'ChkBoxPopup
        '
        Me.ChkBoxPopup.Location = New System.Drawing.Point(583, 52)
        Me.ChkBoxPopup.Name = "ChkBoxPopup"
        Me.ChkBoxPopup.Size = New System.Drawing.Size(166, 17)
        Me.ChkBoxPopup.TabIndex = 68
        Me.ChkBoxPopup.Text = "Popup customer 'Short Notes'"
        Me.TTContact.SetToolTip(Me.ChkBoxPopup, "Do you want this customers notes to popup" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "every time you create a new quot" & _
                "e or invoice")
        Me.ChkBoxPopup.UseVisualStyleBackColor = True
        '
        'TxtCustAddress
        '
        Me.TxtCustAddress.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustAddress.Enabled = False
        Me.TxtCustAddress.Location = New System.Drawing.Point(98, 88)
        Me.TxtCustAddress.Multiline = True
        Me.TxtCustAddress.Name = "TxtCustAddress"
        Me.TxtCustAddress.Size = New System.Drawing.Size(176, 80)
        Me.TxtCustAddress.TabIndex = 3
        '
        'ChkBoxMailShotEmail
        '
        Me.ChkBoxMailShotEmail.Location = New System.Drawing.Point(583, 14)
        Me.ChkBoxMailShotEmail.Name = "ChkBoxMailShotEmail"
        Me.ChkBoxMailShotEmail.Size = New System.Drawing.Size(138, 17)
        Me.ChkBoxMailShotEmail.TabIndex = 66
        Me.ChkBoxMailShotEmail.Text = "Mail shot this customer"
        Me.TTContact.SetToolTip(Me.ChkBoxMailShotEmail, "Include this customer in both" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "email and letter mail shots")
        Me.ChkBoxMailShotEmail.UseVisualStyleBackColor = True
        '
        'BtnSetCredLim
        '
        Me.BtnSetCredLim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSetCredLim.Location = New System.Drawing.Point(461, 38)
        Me.BtnSetCredLim.Name = "BtnSetCredLim"
        Me.BtnSetCredLim.Size = New System.Drawing.Size(22, 22)
        Me.BtnSetCredLim.TabIndex = 58
        Me.TTContact.SetToolTip(Me.BtnSetCredLim, "Set account customers standard credit limit.")
        Me.BtnSetCredLim.UseVisualStyleBackColor = True
        '
        'CmbBoxCustSource
        '
        Me.CmbBoxCustSource.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbBoxCustSource.Location = New System.Drawing.Point(386, 88)
        Me.CmbBoxCustSource.Name = "CmbBoxCustSource"
        Me.CmbBoxCustSource.Size = New System.Drawing.Size(121, 21)
        Me.CmbBoxCustSource.TabIndex = 13
        Me.TTContact.SetToolTip(Me.CmbBoxCustSource, "How did this customer hear of you")
        '
        'TxtCredLim
        '
        Me.TxtCredLim.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCredLim.Enabled = False
        Me.TxtCredLim.Location = New System.Drawing.Point(386, 39)
        Me.TxtCredLim.Name = "TxtCredLim"
        Me.TxtCredLim.Size = New System.Drawing.Size(75, 20)
        Me.TxtCredLim.TabIndex = 11
        Me.TTContact.SetToolTip(Me.TxtCredLim, "Set the credit limit for this customer")
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label37.ForeColor = System.Drawing.SystemColors.Window
        Me.Label37.Image = CType(resources.GetObject("Label37.Image"), System.Drawing.Image)
        Me.Label37.Location = New System.Drawing.Point(291, 39)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(96, 20)
        Me.Label37.TabIndex = 55
        Me.Label37.Text = "Credit Limit:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label35.ForeColor = System.Drawing.SystemColors.Window
        Me.Label35.Image = CType(resources.GetObject("Label35.Image"), System.Drawing.Image)
        Me.Label35.Location = New System.Drawing.Point(291, 63)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(96, 21)
        Me.Label35.TabIndex = 54
        Me.Label35.Text = "Sell Rate:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbBoxBand
        '
        Me.CmbBoxBand.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbBoxBand.FormattingEnabled = True
        Me.CmbBoxBand.Location = New System.Drawing.Point(386, 63)
        Me.CmbBoxBand.Name = "CmbBoxBand"
        Me.CmbBoxBand.Size = New System.Drawing.Size(121, 21)
        Me.CmbBoxBand.TabIndex = 12
        '
        'BtnCopyAddress1
        '
        Me.BtnCopyAddress1.Image = CType(resources.GetObject("BtnCopyAddress1.Image"), System.Drawing.Image)
        Me.BtnCopyAddress1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCopyAddress1.Location = New System.Drawing.Point(179, 171)
        Me.BtnCopyAddress1.Name = "BtnCopyAddress1"
        Me.BtnCopyAddress1.Size = New System.Drawing.Size(22, 22)
        Me.BtnCopyAddress1.TabIndex = 51
        Me.TTContact.SetToolTip(Me.BtnCopyAddress1, "Copy names and address details to the clipboard")
        Me.BtnCopyAddress1.UseVisualStyleBackColor = True
        '
        'BtnAutoGenIDNo
        '
        Me.BtnAutoGenIDNo.Image = CType(resources.GetObject("BtnAutoGenIDNo.Image"), System.Drawing.Image)
        Me.BtnAutoGenIDNo.Location = New System.Drawing.Point(253, 15)
        Me.BtnAutoGenIDNo.Name = "BtnAutoGenIDNo"
        Me.BtnAutoGenIDNo.Size = New System.Drawing.Size(22, 22)
        Me.BtnAutoGenIDNo.TabIndex = 50
        Me.TTContact.SetToolTip(Me.BtnAutoGenIDNo, "Auto generate customer security ID number")
        Me.BtnAutoGenIDNo.UseVisualStyleBackColor = True
        '
        'BtnAddCustSource
        '
        Me.BtnAddCustSource.Image = CType(resources.GetObject("BtnAddCustSource.Image"), System.Drawing.Image)
        Me.BtnAddCustSource.Location = New System.Drawing.Point(507, 87)
        Me.BtnAddCustSource.Name = "BtnAddCustSource"
        Me.BtnAddCustSource.Size = New System.Drawing.Size(23, 23)
        Me.BtnAddCustSource.TabIndex = 49
        Me.TTContact.SetToolTip(Me.BtnAddCustSource, "Edit contact source list")
        Me.BtnAddCustSource.UseVisualStyleBackColor = True
        '
        'BtnGotoCustURL
        '
        Me.BtnGotoCustURL.Image = CType(resources.GetObject("BtnGotoCustURL.Image"), System.Drawing.Image)
        Me.BtnGotoCustURL.Location = New System.Drawing.Point(253, 327)
        Me.BtnGotoCustURL.Name = "BtnGotoCustURL"
        Me.BtnGotoCustURL.Size = New System.Drawing.Size(22, 22)
        Me.BtnGotoCustURL.TabIndex = 48
        Me.TTContact.SetToolTip(Me.BtnGotoCustURL, "Visit customers web site")
        Me.BtnGotoCustURL.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label25.ForeColor = System.Drawing.SystemColors.Window
        Me.Label25.Image = CType(resources.GetObject("Label25.Image"), System.Drawing.Image)
        Me.Label25.Location = New System.Drawing.Point(291, 88)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(96, 21)
        Me.Label25.TabIndex = 47
        Me.Label25.Text = "Customer Source:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustWeb
        '
        Me.TxtCustWeb.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustWeb.Enabled = False
        Me.TxtCustWeb.Location = New System.Drawing.Point(98, 328)
        Me.TxtCustWeb.Name = "TxtCustWeb"
        Me.TxtCustWeb.Size = New System.Drawing.Size(155, 20)
        Me.TxtCustWeb.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label11.ForeColor = System.Drawing.SystemColors.Window
        Me.Label11.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.Label11.Location = New System.Drawing.Point(10, 328)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 20)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "Web:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnEmailCust
        '
        Me.BtnEmailCust.Image = CType(resources.GetObject("BtnEmailCust.Image"), System.Drawing.Image)
        Me.BtnEmailCust.Location = New System.Drawing.Point(253, 303)
        Me.BtnEmailCust.Name = "BtnEmailCust"
        Me.BtnEmailCust.Size = New System.Drawing.Size(22, 22)
        Me.BtnEmailCust.TabIndex = 42
        Me.TTContact.SetToolTip(Me.BtnEmailCust, "Email customer")
        '
        'TxtCustPostCode
        '
        Me.TxtCustPostCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustPostCode.Enabled = False
        Me.TxtCustPostCode.Location = New System.Drawing.Point(98, 172)
        Me.TxtCustPostCode.Name = "TxtCustPostCode"
        Me.TxtCustPostCode.Size = New System.Drawing.Size(60, 20)
        Me.TxtCustPostCode.TabIndex = 4
        '
        'ChkBoxStop
        '
        Me.ChkBoxStop.Location = New System.Drawing.Point(583, 33)
        Me.ChkBoxStop.Name = "ChkBoxStop"
        Me.ChkBoxStop.Size = New System.Drawing.Size(138, 17)
        Me.ChkBoxStop.TabIndex = 41
        Me.ChkBoxStop.Text = "Put customer 'On-Stop'"
        Me.TTContact.SetToolTip(Me.ChkBoxStop, "WARNING - Put customer on stop." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Usually for none payment of invoices." & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Customer details will appear in red in" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Qu" & _
                "otes, Invoices and Contacts")
        '
        'TxtCustCompName
        '
        Me.TxtCustCompName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustCompName.Enabled = False
        Me.TxtCustCompName.Location = New System.Drawing.Point(98, 40)
        Me.TxtCustCompName.Name = "TxtCustCompName"
        Me.TxtCustCompName.Size = New System.Drawing.Size(176, 20)
        Me.TxtCustCompName.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label21.ForeColor = System.Drawing.SystemColors.Window
        Me.Label21.Image = CType(resources.GetObject("Label21.Image"), System.Drawing.Image)
        Me.Label21.Location = New System.Drawing.Point(199, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(25, 20)
        Me.Label21.TabIndex = 27
        Me.Label21.Text = "SID"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TTContact.SetToolTip(Me.Label21, "Security Identification Number:")
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(282, 8)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(2, 340)
        Me.GroupBox8.TabIndex = 26
        Me.GroupBox8.TabStop = False
        '
        'TxtCustEmail
        '
        Me.TxtCustEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustEmail.Enabled = False
        Me.TxtCustEmail.Location = New System.Drawing.Point(98, 304)
        Me.TxtCustEmail.Name = "TxtCustEmail"
        Me.TxtCustEmail.Size = New System.Drawing.Size(155, 20)
        Me.TxtCustEmail.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label9.ForeColor = System.Drawing.SystemColors.Window
        Me.Label9.Image = CType(resources.GetObject("Label9.Image"), System.Drawing.Image)
        Me.Label9.Location = New System.Drawing.Point(10, 304)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 20)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Email:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustMobile
        '
        Me.TxtCustMobile.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustMobile.Enabled = False
        Me.TxtCustMobile.Location = New System.Drawing.Point(98, 256)
        Me.TxtCustMobile.MaxLength = 20
        Me.TxtCustMobile.Name = "TxtCustMobile"
        Me.TxtCustMobile.Size = New System.Drawing.Size(155, 20)
        Me.TxtCustMobile.TabIndex = 7
        '
        'LblCustMobile
        '
        Me.LblCustMobile.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblCustMobile.ForeColor = System.Drawing.SystemColors.Window
        Me.LblCustMobile.Image = CType(resources.GetObject("LblCustMobile.Image"), System.Drawing.Image)
        Me.LblCustMobile.Location = New System.Drawing.Point(10, 256)
        Me.LblCustMobile.Name = "LblCustMobile"
        Me.LblCustMobile.Size = New System.Drawing.Size(88, 20)
        Me.LblCustMobile.TabIndex = 18
        Me.LblCustMobile.Text = ":"
        Me.LblCustMobile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustFax
        '
        Me.TxtCustFax.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustFax.Enabled = False
        Me.TxtCustFax.Location = New System.Drawing.Point(98, 232)
        Me.TxtCustFax.MaxLength = 20
        Me.TxtCustFax.Name = "TxtCustFax"
        Me.TxtCustFax.Size = New System.Drawing.Size(155, 20)
        Me.TxtCustFax.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label7.ForeColor = System.Drawing.SystemColors.Window
        Me.Label7.Image = CType(resources.GetObject("Label7.Image"), System.Drawing.Image)
        Me.Label7.Location = New System.Drawing.Point(10, 232)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 20)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Fax No:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label6.ForeColor = System.Drawing.SystemColors.Window
        Me.Label6.Image = CType(resources.GetObject("Label6.Image"), System.Drawing.Image)
        Me.Label6.Location = New System.Drawing.Point(10, 208)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 20)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Phone No:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox13
        '
        Me.GroupBox13.Location = New System.Drawing.Point(10, 194)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(272, 8)
        Me.GroupBox13.TabIndex = 11
        Me.GroupBox13.TabStop = False
        '
        'LblCustPostZip
        '
        Me.LblCustPostZip.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblCustPostZip.ForeColor = System.Drawing.SystemColors.Window
        Me.LblCustPostZip.Image = CType(resources.GetObject("LblCustPostZip.Image"), System.Drawing.Image)
        Me.LblCustPostZip.Location = New System.Drawing.Point(10, 172)
        Me.LblCustPostZip.Name = "LblCustPostZip"
        Me.LblCustPostZip.Size = New System.Drawing.Size(88, 20)
        Me.LblCustPostZip.TabIndex = 9
        Me.LblCustPostZip.Text = ":"
        Me.LblCustPostZip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustName
        '
        Me.TxtCustName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustName.Enabled = False
        Me.TxtCustName.Location = New System.Drawing.Point(98, 64)
        Me.TxtCustName.Name = "TxtCustName"
        Me.TxtCustName.Size = New System.Drawing.Size(176, 20)
        Me.TxtCustName.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label3.ForeColor = System.Drawing.SystemColors.Window
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(10, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 20)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Invoice Address:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label2.ForeColor = System.Drawing.SystemColors.Window
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.Location = New System.Drawing.Point(10, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Comp Contact:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label1.ForeColor = System.Drawing.SystemColors.Window
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(10, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Comp / Cust:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TCPDelExtra
        '
        Me.TCPDelExtra.BackColor = System.Drawing.SystemColors.Control
        Me.TCPDelExtra.Controls.Add(Me.GroupBox23)
        Me.TCPDelExtra.Location = New System.Drawing.Point(4, 22)
        Me.TCPDelExtra.Name = "TCPDelExtra"
        Me.TCPDelExtra.Size = New System.Drawing.Size(984, 669)
        Me.TCPDelExtra.TabIndex = 3
        Me.TCPDelExtra.Text = "Delivery / Extra"
        '
        'GroupBox23
        '
        Me.GroupBox23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox23.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox23.Controls.Add(Me.GroupBox25)
        Me.GroupBox23.Location = New System.Drawing.Point(4, -2)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(976, 668)
        Me.GroupBox23.TabIndex = 0
        Me.GroupBox23.TabStop = False
        '
        'GroupBox25
        '
        Me.GroupBox25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox25.Controls.Add(Me.BtnCustPhoneDelivery)
        Me.GroupBox25.Controls.Add(Me.BtnCustDelMap)
        Me.GroupBox25.Controls.Add(Me.TxtUserInfo6)
        Me.GroupBox25.Controls.Add(Me.LblUserTitle6)
        Me.GroupBox25.Controls.Add(Me.TxtUserInfo5)
        Me.GroupBox25.Controls.Add(Me.LblUserTitle5)
        Me.GroupBox25.Controls.Add(Me.TxtUserInfo4)
        Me.GroupBox25.Controls.Add(Me.TxtUserInfo2)
        Me.GroupBox25.Controls.Add(Me.TxtUserInfo3)
        Me.GroupBox25.Controls.Add(Me.LblUserTitle3)
        Me.GroupBox25.Controls.Add(Me.LblUserTitle2)
        Me.GroupBox25.Controls.Add(Me.LblUserTitle4)
        Me.GroupBox25.Controls.Add(Me.Label62)
        Me.GroupBox25.Controls.Add(Me.BtnEmailDelCust)
        Me.GroupBox25.Controls.Add(Me.TxtCustDelEmail)
        Me.GroupBox25.Controls.Add(Me.Label28)
        Me.GroupBox25.Controls.Add(Me.TxtCustDelTelephone)
        Me.GroupBox25.Controls.Add(Me.Label54)
        Me.GroupBox25.Controls.Add(Me.GroupBox26)
        Me.GroupBox25.Controls.Add(Me.GroupBox27)
        Me.GroupBox25.Controls.Add(Me.TxtCustDelPostcode)
        Me.GroupBox25.Controls.Add(Me.TxtCustDelCompName)
        Me.GroupBox25.Controls.Add(Me.TxtCustDelName)
        Me.GroupBox25.Controls.Add(Me.Label20)
        Me.GroupBox25.Controls.Add(Me.Label26)
        Me.GroupBox25.Controls.Add(Me.Label5)
        Me.GroupBox25.Controls.Add(Me.TxtCustDelAddress)
        Me.GroupBox25.Controls.Add(Me.BtnCopyAddress2)
        Me.GroupBox25.Controls.Add(Me.LblCustPostZip2)
        Me.GroupBox25.Controls.Add(Me.Label22)
        Me.GroupBox25.Location = New System.Drawing.Point(6, 7)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(964, 655)
        Me.GroupBox25.TabIndex = 1
        Me.GroupBox25.TabStop = False
        '
        'BtnCustPhoneDelivery
        '
        Me.BtnCustPhoneDelivery.Image = CType(resources.GetObject("BtnCustPhoneDelivery.Image"), System.Drawing.Image)
        Me.BtnCustPhoneDelivery.Location = New System.Drawing.Point(247, 230)
        Me.BtnCustPhoneDelivery.Name = "BtnCustPhoneDelivery"
        Me.BtnCustPhoneDelivery.Size = New System.Drawing.Size(22, 22)
        Me.BtnCustPhoneDelivery.TabIndex = 97
        Me.BtnCustPhoneDelivery.UseVisualStyleBackColor = True
        '
        'BtnCustDelMap
        '
        Me.BtnCustDelMap.Image = CType(resources.GetObject("BtnCustDelMap.Image"), System.Drawing.Image)
        Me.BtnCustDelMap.Location = New System.Drawing.Point(152, 194)
        Me.BtnCustDelMap.Name = "BtnCustDelMap"
        Me.BtnCustDelMap.Size = New System.Drawing.Size(22, 22)
        Me.BtnCustDelMap.TabIndex = 96
        Me.TTContact.SetToolTip(Me.BtnCustDelMap, "Get directions using Google maps")
        Me.BtnCustDelMap.UseVisualStyleBackColor = True
        '
        'TxtUserInfo6
        '
        Me.TxtUserInfo6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtUserInfo6.Location = New System.Drawing.Point(285, 182)
        Me.TxtUserInfo6.Multiline = True
        Me.TxtUserInfo6.Name = "TxtUserInfo6"
        Me.TxtUserInfo6.Size = New System.Drawing.Size(444, 93)
        Me.TxtUserInfo6.TabIndex = 69
        '
        'LblUserTitle6
        '
        Me.LblUserTitle6.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblUserTitle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUserTitle6.ForeColor = System.Drawing.SystemColors.Window
        Me.LblUserTitle6.Image = CType(resources.GetObject("LblUserTitle6.Image"), System.Drawing.Image)
        Me.LblUserTitle6.Location = New System.Drawing.Point(285, 162)
        Me.LblUserTitle6.Name = "LblUserTitle6"
        Me.LblUserTitle6.Size = New System.Drawing.Size(444, 20)
        Me.LblUserTitle6.TabIndex = 94
        Me.LblUserTitle6.Text = ":"
        Me.LblUserTitle6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TTContact.SetToolTip(Me.LblUserTitle6, "Set this label text by going in " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to the main system settings")
        '
        'TxtUserInfo5
        '
        Me.TxtUserInfo5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtUserInfo5.Location = New System.Drawing.Point(373, 137)
        Me.TxtUserInfo5.MaxLength = 30
        Me.TxtUserInfo5.Name = "TxtUserInfo5"
        Me.TxtUserInfo5.Size = New System.Drawing.Size(197, 20)
        Me.TxtUserInfo5.TabIndex = 68
        '
        'LblUserTitle5
        '
        Me.LblUserTitle5.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblUserTitle5.ForeColor = System.Drawing.SystemColors.Window
        Me.LblUserTitle5.Image = CType(resources.GetObject("LblUserTitle5.Image"), System.Drawing.Image)
        Me.LblUserTitle5.Location = New System.Drawing.Point(285, 137)
        Me.LblUserTitle5.Name = "LblUserTitle5"
        Me.LblUserTitle5.Size = New System.Drawing.Size(92, 20)
        Me.LblUserTitle5.TabIndex = 93
        Me.LblUserTitle5.Text = ":"
        Me.LblUserTitle5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TTContact.SetToolTip(Me.LblUserTitle5, "Set this label text by going in " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to the main system settings")
        '
        'TxtUserInfo4
        '
        Me.TxtUserInfo4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtUserInfo4.Location = New System.Drawing.Point(373, 112)
        Me.TxtUserInfo4.MaxLength = 30
        Me.TxtUserInfo4.Name = "TxtUserInfo4"
        Me.TxtUserInfo4.Size = New System.Drawing.Size(197, 20)
        Me.TxtUserInfo4.TabIndex = 67
        '
        'TxtUserInfo2
        '
        Me.TxtUserInfo2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtUserInfo2.Location = New System.Drawing.Point(373, 62)
        Me.TxtUserInfo2.MaxLength = 30
        Me.TxtUserInfo2.Name = "TxtUserInfo2"
        Me.TxtUserInfo2.Size = New System.Drawing.Size(197, 20)
        Me.TxtUserInfo2.TabIndex = 65
        '
        'TxtUserInfo3
        '
        Me.TxtUserInfo3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtUserInfo3.Location = New System.Drawing.Point(373, 87)
        Me.TxtUserInfo3.MaxLength = 30
        Me.TxtUserInfo3.Name = "TxtUserInfo3"
        Me.TxtUserInfo3.Size = New System.Drawing.Size(197, 20)
        Me.TxtUserInfo3.TabIndex = 66
        '
        'LblUserTitle3
        '
        Me.LblUserTitle3.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblUserTitle3.ForeColor = System.Drawing.SystemColors.Window
        Me.LblUserTitle3.Image = CType(resources.GetObject("LblUserTitle3.Image"), System.Drawing.Image)
        Me.LblUserTitle3.Location = New System.Drawing.Point(285, 87)
        Me.LblUserTitle3.Name = "LblUserTitle3"
        Me.LblUserTitle3.Size = New System.Drawing.Size(88, 20)
        Me.LblUserTitle3.TabIndex = 92
        Me.LblUserTitle3.Text = ":"
        Me.LblUserTitle3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TTContact.SetToolTip(Me.LblUserTitle3, "Set this label text by going in " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to the main system settings")
        '
        'LblUserTitle2
        '
        Me.LblUserTitle2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblUserTitle2.ForeColor = System.Drawing.SystemColors.Window
        Me.LblUserTitle2.Image = CType(resources.GetObject("LblUserTitle2.Image"), System.Drawing.Image)
        Me.LblUserTitle2.Location = New System.Drawing.Point(285, 62)
        Me.LblUserTitle2.Name = "LblUserTitle2"
        Me.LblUserTitle2.Size = New System.Drawing.Size(88, 20)
        Me.LblUserTitle2.TabIndex = 91
        Me.LblUserTitle2.Text = ":"
        Me.LblUserTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TTContact.SetToolTip(Me.LblUserTitle2, "Set this label text by going in " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to the main system settings")
        '
        'LblUserTitle4
        '
        Me.LblUserTitle4.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblUserTitle4.ForeColor = System.Drawing.SystemColors.Window
        Me.LblUserTitle4.Image = CType(resources.GetObject("LblUserTitle4.Image"), System.Drawing.Image)
        Me.LblUserTitle4.Location = New System.Drawing.Point(285, 112)
        Me.LblUserTitle4.Name = "LblUserTitle4"
        Me.LblUserTitle4.Size = New System.Drawing.Size(92, 20)
        Me.LblUserTitle4.TabIndex = 90
        Me.LblUserTitle4.Text = ":"
        Me.LblUserTitle4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TTContact.SetToolTip(Me.LblUserTitle4, "Set this label text by going in " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to the main system settings")
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.SystemColors.Control
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(285, 20)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(285, 27)
        Me.Label62.TabIndex = 87
        Me.Label62.Text = "Extra user definable fields:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You can name and then use the boxes below"
        '
        'BtnEmailDelCust
        '
        Me.BtnEmailDelCust.Image = CType(resources.GetObject("BtnEmailDelCust.Image"), System.Drawing.Image)
        Me.BtnEmailDelCust.Location = New System.Drawing.Point(247, 254)
        Me.BtnEmailDelCust.Name = "BtnEmailDelCust"
        Me.BtnEmailDelCust.Size = New System.Drawing.Size(22, 22)
        Me.BtnEmailDelCust.TabIndex = 69
        Me.TTContact.SetToolTip(Me.BtnEmailDelCust, "Email customer")
        '
        'TxtCustDelEmail
        '
        Me.TxtCustDelEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustDelEmail.Enabled = False
        Me.TxtCustDelEmail.Location = New System.Drawing.Point(92, 255)
        Me.TxtCustDelEmail.Name = "TxtCustDelEmail"
        Me.TxtCustDelEmail.Size = New System.Drawing.Size(155, 20)
        Me.TxtCustDelEmail.TabIndex = 64
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label28.ForeColor = System.Drawing.SystemColors.Window
        Me.Label28.Image = CType(resources.GetObject("Label28.Image"), System.Drawing.Image)
        Me.Label28.Location = New System.Drawing.Point(4, 255)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(88, 20)
        Me.Label28.TabIndex = 68
        Me.Label28.Text = "Email:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustDelTelephone
        '
        Me.TxtCustDelTelephone.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustDelTelephone.Enabled = False
        Me.TxtCustDelTelephone.Location = New System.Drawing.Point(92, 231)
        Me.TxtCustDelTelephone.MaxLength = 20
        Me.TxtCustDelTelephone.Name = "TxtCustDelTelephone"
        Me.TxtCustDelTelephone.Size = New System.Drawing.Size(155, 20)
        Me.TxtCustDelTelephone.TabIndex = 63
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label54.ForeColor = System.Drawing.SystemColors.Window
        Me.Label54.Image = CType(resources.GetObject("Label54.Image"), System.Drawing.Image)
        Me.Label54.Location = New System.Drawing.Point(4, 231)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(88, 20)
        Me.Label54.TabIndex = 67
        Me.Label54.Text = "Phone No:"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox26
        '
        Me.GroupBox26.Location = New System.Drawing.Point(276, 8)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(2, 280)
        Me.GroupBox26.TabIndex = 64
        Me.GroupBox26.TabStop = False
        '
        'GroupBox27
        '
        Me.GroupBox27.Location = New System.Drawing.Point(4, 217)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(272, 8)
        Me.GroupBox27.TabIndex = 63
        Me.GroupBox27.TabStop = False
        '
        'TxtCustDelPostcode
        '
        Me.TxtCustDelPostcode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustDelPostcode.Enabled = False
        Me.TxtCustDelPostcode.Location = New System.Drawing.Point(92, 195)
        Me.TxtCustDelPostcode.Name = "TxtCustDelPostcode"
        Me.TxtCustDelPostcode.Size = New System.Drawing.Size(60, 20)
        Me.TxtCustDelPostcode.TabIndex = 62
        '
        'TxtCustDelCompName
        '
        Me.TxtCustDelCompName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustDelCompName.Enabled = False
        Me.TxtCustDelCompName.Location = New System.Drawing.Point(92, 63)
        Me.TxtCustDelCompName.Name = "TxtCustDelCompName"
        Me.TxtCustDelCompName.Size = New System.Drawing.Size(176, 20)
        Me.TxtCustDelCompName.TabIndex = 59
        '
        'TxtCustDelName
        '
        Me.TxtCustDelName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustDelName.Enabled = False
        Me.TxtCustDelName.Location = New System.Drawing.Point(92, 87)
        Me.TxtCustDelName.Name = "TxtCustDelName"
        Me.TxtCustDelName.Size = New System.Drawing.Size(176, 20)
        Me.TxtCustDelName.TabIndex = 60
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label20.ForeColor = System.Drawing.SystemColors.Window
        Me.Label20.Image = CType(resources.GetObject("Label20.Image"), System.Drawing.Image)
        Me.Label20.Location = New System.Drawing.Point(4, 87)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 20)
        Me.Label20.TabIndex = 62
        Me.Label20.Text = "Comp Contact:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label26.ForeColor = System.Drawing.SystemColors.Window
        Me.Label26.Image = CType(resources.GetObject("Label26.Image"), System.Drawing.Image)
        Me.Label26.Location = New System.Drawing.Point(4, 63)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(88, 20)
        Me.Label26.TabIndex = 61
        Me.Label26.Text = "Comp / Cust:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(4, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(264, 27)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "Delivery Address:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If different from invoice address"
        '
        'TxtCustDelAddress
        '
        Me.TxtCustDelAddress.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustDelAddress.Enabled = False
        Me.TxtCustDelAddress.Location = New System.Drawing.Point(92, 111)
        Me.TxtCustDelAddress.Multiline = True
        Me.TxtCustDelAddress.Name = "TxtCustDelAddress"
        Me.TxtCustDelAddress.Size = New System.Drawing.Size(176, 80)
        Me.TxtCustDelAddress.TabIndex = 61
        '
        'BtnCopyAddress2
        '
        Me.BtnCopyAddress2.Image = CType(resources.GetObject("BtnCopyAddress2.Image"), System.Drawing.Image)
        Me.BtnCopyAddress2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCopyAddress2.Location = New System.Drawing.Point(173, 194)
        Me.BtnCopyAddress2.Name = "BtnCopyAddress2"
        Me.BtnCopyAddress2.Size = New System.Drawing.Size(22, 22)
        Me.BtnCopyAddress2.TabIndex = 58
        Me.TTContact.SetToolTip(Me.BtnCopyAddress2, "Copy names and address details to the clipboard")
        Me.BtnCopyAddress2.UseVisualStyleBackColor = True
        '
        'LblCustPostZip2
        '
        Me.LblCustPostZip2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblCustPostZip2.ForeColor = System.Drawing.SystemColors.Window
        Me.LblCustPostZip2.Image = CType(resources.GetObject("LblCustPostZip2.Image"), System.Drawing.Image)
        Me.LblCustPostZip2.Location = New System.Drawing.Point(4, 195)
        Me.LblCustPostZip2.Name = "LblCustPostZip2"
        Me.LblCustPostZip2.Size = New System.Drawing.Size(88, 20)
        Me.LblCustPostZip2.TabIndex = 57
        Me.LblCustPostZip2.Text = ":"
        Me.LblCustPostZip2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label22.ForeColor = System.Drawing.SystemColors.Window
        Me.Label22.Image = CType(resources.GetObject("Label22.Image"), System.Drawing.Image)
        Me.Label22.Location = New System.Drawing.Point(4, 111)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(92, 20)
        Me.Label22.TabIndex = 56
        Me.Label22.Text = "Delivery Address:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TCPCustAccountInfo
        '
        Me.TCPCustAccountInfo.BackColor = System.Drawing.SystemColors.Control
        Me.TCPCustAccountInfo.Controls.Add(Me.GroupBox1)
        Me.TCPCustAccountInfo.Location = New System.Drawing.Point(4, 22)
        Me.TCPCustAccountInfo.Name = "TCPCustAccountInfo"
        Me.TCPCustAccountInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPCustAccountInfo.Size = New System.Drawing.Size(984, 669)
        Me.TCPCustAccountInfo.TabIndex = 1
        Me.TCPCustAccountInfo.Text = "Accounts"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.GrpBoxCustPayments)
        Me.GroupBox1.Location = New System.Drawing.Point(4, -2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(976, 668)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'GrpBoxCustPayments
        '
        Me.GrpBoxCustPayments.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GrpBoxCustPayments.Controls.Add(Me.ChkBoxCustPartPayment)
        Me.GrpBoxCustPayments.Controls.Add(Me.Label42)
        Me.GrpBoxCustPayments.Controls.Add(Me.DtgCustPayments)
        Me.GrpBoxCustPayments.Controls.Add(Me.LstBoxCustPaymentMethods)
        Me.GrpBoxCustPayments.Controls.Add(Me.DtgCustInvoices)
        Me.GrpBoxCustPayments.Controls.Add(Me.BtnPrnInvLst)
        Me.GrpBoxCustPayments.Controls.Add(Me.Label46)
        Me.GrpBoxCustPayments.Controls.Add(Me.Label39)
        Me.GrpBoxCustPayments.Controls.Add(Me.GroupBox19)
        Me.GrpBoxCustPayments.Controls.Add(Me.GroupBox18)
        Me.GrpBoxCustPayments.Controls.Add(Me.TxtCustChequeNo)
        Me.GrpBoxCustPayments.Controls.Add(Me.Label36)
        Me.GrpBoxCustPayments.Controls.Add(Me.TxtCustAmountPaid)
        Me.GrpBoxCustPayments.Controls.Add(Me.Label40)
        Me.GrpBoxCustPayments.Controls.Add(Me.BtnRemoveCustPayment)
        Me.GrpBoxCustPayments.Controls.Add(Me.BtnEnterCustPayment)
        Me.GrpBoxCustPayments.Location = New System.Drawing.Point(6, 7)
        Me.GrpBoxCustPayments.Name = "GrpBoxCustPayments"
        Me.GrpBoxCustPayments.Size = New System.Drawing.Size(964, 655)
    End Sub

End Class

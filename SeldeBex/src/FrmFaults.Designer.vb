Partial Class FrmFaults
    Inherits System.Windows.Forms.Form

    Friend WithEvents TTFault As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnNewFault As System.Windows.Forms.Button
    Friend WithEvents TcFaults As System.Windows.Forms.TabControl
    Friend WithEvents TcpFaultList As System.Windows.Forms.TabPage
    Friend WithEvents TcpFaults As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnRefresh As System.Windows.Forms.Button
    Friend WithEvents BtnPrnFauList As System.Windows.Forms.Button
    Friend WithEvents CmbBoxFilters As System.Windows.Forms.ComboBox
    Friend WithEvents TcFaultDetails As System.Windows.Forms.TabControl
    Friend WithEvents TcpDetails As System.Windows.Forms.TabPage
    Friend WithEvents TxtSearchText As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PrnFaultList As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents PrnFault As System.Drawing.Printing.PrintDocument
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblFaultNo As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents LblFaultTime As System.Windows.Forms.Label
    Friend WithEvents LblFaultDate As System.Windows.Forms.Label
    Friend WithEvents LblFaultCreator As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnPrnFault As System.Windows.Forms.Button
    Friend WithEvents BtnDelFault As System.Windows.Forms.Button
    Friend WithEvents BtnCanSavFault As System.Windows.Forms.Button
    Friend WithEvents BtnSaveFault As System.Windows.Forms.Button
    Friend WithEvents TxtShortDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TxtYourRef As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents CmbBoxStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbBoxSearch As System.Windows.Forms.ComboBox
    Friend WithEvents TxtCustCompName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtAllocTo As System.Windows.Forms.TextBox
    Friend WithEvents BtnAllocTo As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BtnCustomer As System.Windows.Forms.Button
    Friend WithEvents CmbBoxInvNo As System.Windows.Forms.ComboBox
    Friend WithEvents TcpItems As System.Windows.Forms.TabPage
    Friend WithEvents BtnRepDTStamp As System.Windows.Forms.Button
    Friend WithEvents BtnConDTStamp As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PnlDescription As System.Windows.Forms.Panel
    Friend WithEvents BtnCloseDescription As System.Windows.Forms.Button
    Friend WithEvents BtnItemInfo As System.Windows.Forms.Button
    Friend WithEvents DtgDescription As System.Windows.Forms.DataGridView
    Friend WithEvents PnlCategory As System.Windows.Forms.Panel
    Friend WithEvents BtnCloseCategory As System.Windows.Forms.Button
    Friend WithEvents TvCategories As System.Windows.Forms.TreeView
    Friend WithEvents DtgItemsList As System.Windows.Forms.DataGridView
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents DTPFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents DTPToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents BtnNotesDTStamp As System.Windows.Forms.Button
    Friend WithEvents RTBNotes As System.Windows.Forms.RichTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TcInfo As System.Windows.Forms.TabControl
    Friend WithEvents TcpRepFault As System.Windows.Forms.TabPage
    Friend WithEvents TcpConclusion As System.Windows.Forms.TabPage
    Friend WithEvents RTBFault As SeldeBex.RichTextBoxEx
    Friend WithEvents RTBConclusion As SeldeBex.RichTextBoxEx
    Friend WithEvents BtnSearchDate As System.Windows.Forms.Button
    Friend WithEvents DtgFaultList As System.Windows.Forms.DataGridView

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnNewFault = New System.Windows.Forms.Button()
        Me.TcFaults = New System.Windows.Forms.TabControl()
        Me.TcpFaultList = New System.Windows.Forms.TabPage()
        Me.DtgFaultList = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnSearchDate = New System.Windows.Forms.Button()
        Me.TxtSearchText = New System.Windows.Forms.TextBox()
        Me.CmbBoxSearch = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CmbBoxFilters = New System.Windows.Forms.ComboBox()
        Me.BtnPrnFauList = New System.Windows.Forms.Button()
        Me.BtnRefresh = New System.Windows.Forms.Button()
        Me.TcpFaults = New System.Windows.Forms.TabPage()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.BtnPrnFault = New System.Windows.Forms.Button()
        Me.BtnDelFault = New System.Windows.Forms.Button()
        Me.BtnCanSavFault = New System.Windows.Forms.Button()
        Me.BtnSaveFault = New System.Windows.Forms.Button()
        Me.TcFaultDetails = New System.Windows.Forms.TabControl()
        Me.TcpDetails = New System.Windows.Forms.TabPage()
        Me.RTBNotes = New System.Windows.Forms.RichTextBox()
        Me.BtnNotesDTStamp = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TcInfo = New System.Windows.Forms.TabControl()
        Me.TcpRepFault = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnRepDTStamp = New System.Windows.Forms.Button()
        Me.RTBFault = New SeldeBex.RichTextBoxEx()
        Me.TcpConclusion = New System.Windows.Forms.TabPage()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BtnConDTStamp = New System.Windows.Forms.Button()
        Me.RTBConclusion = New SeldeBex.RichTextBoxEx()
        Me.TxtSpareInfo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DTPToDate = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.DTPFromDate = New System.Windows.Forms.DateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CmbBoxStatus = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtYourRef = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.CmbBoxInvNo = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BtnAllocTo = New System.Windows.Forms.Button()
        Me.TxtAllocTo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BtnAccInfo = New System.Windows.Forms.Button()
        Me.BtnCustomer = New System.Windows.Forms.Button()
        Me.TxtCustCompName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtShortDesc = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.LblFaultCreator = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblFaultTime = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.LblFaultDate = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LblFaultNo = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TcpItems = New System.Windows.Forms.TabPage()
        Me.PnlDescription = New System.Windows.Forms.Panel()
        Me.BtnCloseDescription = New System.Windows.Forms.Button()
        Me.BtnItemInfo = New System.Windows.Forms.Button()
        Me.DtgDescription = New System.Windows.Forms.DataGridView()
        Me.PnlCategory = New System.Windows.Forms.Panel()
        Me.BtnCloseCategory = New System.Windows.Forms.Button()
        Me.TvCategories = New System.Windows.Forms.TreeView()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DtgItemsList = New System.Windows.Forms.DataGridView()
        Me.PrnFaultList = New System.Drawing.Printing.PrintDocument()
        Me.PrnFault = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.TTFault = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.TcFaults.SuspendLayout()
        Me.TcpFaultList.SuspendLayout()
        CType(Me.DtgFaultList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TcpFaults.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TcFaultDetails.SuspendLayout()
        Me.TcpDetails.SuspendLayout()
        Me.TcInfo.SuspendLayout()
        Me.TcpRepFault.SuspendLayout()
        Me.TcpConclusion.SuspendLayout()
        Me.TcpItems.SuspendLayout()
        Me.PnlDescription.SuspendLayout()
        CType(Me.DtgDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlCategory.SuspendLayout()
        CType(Me.DtgItemsList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.BtnNewFault)
        Me.GroupBox1.Location = New System.Drawing.Point(5, -3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1006, 33)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        '
        'BtnNewFault
        '
        Me.BtnNewFault.Location = New System.Drawing.Point(2, 8)
        Me.BtnNewFault.Name = "BtnNewFault"
        Me.BtnNewFault.Size = New System.Drawing.Size(106, 23)
        Me.BtnNewFault.TabIndex = 8
        Me.BtnNewFault.Text = "New Fault"
        Me.TTFault.SetToolTip(Me.BtnNewFault, "Report a new fault")
        Me.BtnNewFault.UseVisualStyleBackColor = True
        '
        'TcFaults
        '
        Me.TcFaults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TcFaults.Controls.Add(Me.TcpFaultList)
        Me.TcFaults.Controls.Add(Me.TcpFaults)
        Me.TcFaults.Location = New System.Drawing.Point(4, 33)
        Me.TcFaults.Name = "TcFaults"
        Me.TcFaults.SelectedIndex = 0
        Me.TcFaults.Size = New System.Drawing.Size(1009, 699)
        Me.TcFaults.TabIndex = 8
        '
        'TcpFaultList
        '
        Me.TcpFaultList.BackColor = System.Drawing.SystemColors.Control
        Me.TcpFaultList.Controls.Add(Me.DtgFaultList)
        Me.TcpFaultList.Controls.Add(Me.GroupBox2)
        Me.TcpFaultList.Location = New System.Drawing.Point(4, 22)
        Me.TcpFaultList.Name = "TcpFaultList"
        Me.TcpFaultList.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpFaultList.Size = New System.Drawing.Size(1001, 673)
        Me.TcpFaultList.TabIndex = 0
        Me.TcpFaultList.Text = "Fault List"
        '
        'DtgFaultList
        '
        Me.DtgFaultList.AllowUserToAddRows = False
        Me.DtgFaultList.AllowUserToDeleteRows = False
        Me.DtgFaultList.AllowUserToResizeRows = False
        Me.DtgFaultList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgFaultList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DtgFaultList.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgFaultList.DefaultCellStyle = DataGridViewCellStyle1
        Me.DtgFaultList.Location = New System.Drawing.Point(3, 33)
        Me.DtgFaultList.MultiSelect = False
        Me.DtgFaultList.Name = "DtgFaultList"
        Me.DtgFaultList.ReadOnly = True
        Me.DtgFaultList.RowHeadersVisible = False
        Me.DtgFaultList.RowTemplate.Height = 20
        Me.DtgFaultList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DtgFaultList.ShowEditingIcon = False
        Me.DtgFaultList.Size = New System.Drawing.Size(995, 636)
        Me.DtgFaultList.TabIndex = 5
        Me.TTFault.SetToolTip(Me.DtgFaultList, "Double click a fault to open it")
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.BtnSearchDate)
        Me.GroupBox2.Controls.Add(Me.TxtSearchText)
        Me.GroupBox2.Controls.Add(Me.CmbBoxSearch)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.CmbBoxFilters)
        Me.GroupBox2.Controls.Add(Me.BtnPrnFauList)
        Me.GroupBox2.Controls.Add(Me.BtnRefresh)
        Me.GroupBox2.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(992, 33)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'BtnSearchDate
        '
        Me.BtnSearchDate.Location = New System.Drawing.Point(797, 8)
        Me.BtnSearchDate.Name = "BtnSearchDate"
        Me.BtnSearchDate.Size = New System.Drawing.Size(106, 23)
        Me.BtnSearchDate.TabIndex = 7
        Me.BtnSearchDate.Text = "Search by Date"
        Me.TTFault.SetToolTip(Me.BtnSearchDate, "Search for the text above between two dates")
        Me.BtnSearchDate.UseVisualStyleBackColor = True
        '
        'TxtSearchText
        '
        Me.TxtSearchText.BackColor = System.Drawing.Color.Thistle
        Me.TxtSearchText.Location = New System.Drawing.Point(597, 9)
        Me.TxtSearchText.Name = "TxtSearchText"
        Me.TxtSearchText.Size = New System.Drawing.Size(195, 20)
        Me.TxtSearchText.TabIndex = 6
        Me.TTFault.SetToolTip(Me.TxtSearchText, "Type to search the field chosen on the left")
        '
        'CmbBoxSearch
        '
        Me.CmbBoxSearch.BackColor = System.Drawing.Color.Thistle
        Me.CmbBoxSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBoxSearch.FormattingEnabled = True
        Me.CmbBoxSearch.Items.AddRange(New Object() {"Fault description", "Reported fault", "Date", "Company name", "Allocated to", "Spares info"})
        Me.CmbBoxSearch.Location = New System.Drawing.Point(457, 9)
        Me.CmbBoxSearch.Name = "CmbBoxSearch"
        Me.CmbBoxSearch.Size = New System.Drawing.Size(135, 21)
        Me.CmbBoxSearch.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(392, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Search in:"
        '
        'CmbBoxFilters
        '
        Me.CmbBoxFilters.BackColor = System.Drawing.Color.Thistle
        Me.CmbBoxFilters.FormattingEnabled = True
        Me.CmbBoxFilters.Items.AddRange(New Object() {"All faults", "My faults", "Todays faults", "Dates between A and B", "-----------------------------------------------", "Reported valid", "Reported Invalid", "Allocated", "In progress", "Dispatched", "To be re-viewed", "Sent out (awaiting return)", "Repair completed", "Parts required (repair ongoing)"})
        Me.CmbBoxFilters.Location = New System.Drawing.Point(213, 9)
        Me.CmbBoxFilters.Name = "CmbBoxFilters"
        Me.CmbBoxFilters.Size = New System.Drawing.Size(165, 21)
        Me.CmbBoxFilters.TabIndex = 3
        Me.CmbBoxFilters.Text = "Select a filter"
        '
        'BtnPrnFauList
        '
        Me.BtnPrnFauList.Location = New System.Drawing.Point(107, 8)
        Me.BtnPrnFauList.Name = "BtnPrnFauList"
        Me.BtnPrnFauList.Size = New System.Drawing.Size(106, 23)
        Me.BtnPrnFauList.TabIndex = 2
        Me.BtnPrnFauList.Text = "Print Filtered List"
        Me.BtnPrnFauList.UseVisualStyleBackColor = True
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Location = New System.Drawing.Point(2, 8)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(106, 23)
        Me.BtnRefresh.TabIndex = 1
        Me.BtnRefresh.Text = "Refresh List"
        Me.BtnRefresh.UseVisualStyleBackColor = True
        '
        'TcpFaults
        '
        Me.TcpFaults.BackColor = System.Drawing.SystemColors.Control
        Me.TcpFaults.Controls.Add(Me.LblInfo)
        Me.TcpFaults.Controls.Add(Me.GroupBox4)
        Me.TcpFaults.Controls.Add(Me.TcFaultDetails)
        Me.TcpFaults.Location = New System.Drawing.Point(4, 22)
        Me.TcpFaults.Name = "TcpFaults"
        Me.TcpFaults.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpFaults.Size = New System.Drawing.Size(1001, 673)
        Me.TcpFaults.TabIndex = 1
        Me.TcpFaults.Text = "Fault"
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Red
        Me.LblInfo.Location = New System.Drawing.Point(345, 8)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(0, 20)
        Me.LblInfo.TabIndex = 2
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.BtnPrnFault)
        Me.GroupBox4.Controls.Add(Me.BtnDelFault)
        Me.GroupBox4.Controls.Add(Me.BtnCanSavFault)
        Me.GroupBox4.Controls.Add(Me.BtnSaveFault)
        Me.GroupBox4.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(326, 34)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        '
        'BtnPrnFault
        '
        Me.BtnPrnFault.Enabled = False
        Me.BtnPrnFault.Location = New System.Drawing.Point(242, 8)
        Me.BtnPrnFault.Name = "BtnPrnFault"
        Me.BtnPrnFault.Size = New System.Drawing.Size(80, 23)
        Me.BtnPrnFault.TabIndex = 4
        Me.BtnPrnFault.Text = "Print"
        Me.TTFault.SetToolTip(Me.BtnPrnFault, "Print this fault")
        Me.BtnPrnFault.UseVisualStyleBackColor = True
        '
        'BtnDelFault
        '
        Me.BtnDelFault.Enabled = False
        Me.BtnDelFault.Location = New System.Drawing.Point(162, 8)
        Me.BtnDelFault.Name = "BtnDelFault"
        Me.BtnDelFault.Size = New System.Drawing.Size(80, 23)
        Me.BtnDelFault.TabIndex = 3
        Me.BtnDelFault.Text = "Delete"
        Me.TTFault.SetToolTip(Me.BtnDelFault, "Delete this fault")
        Me.BtnDelFault.UseVisualStyleBackColor = True
        '
        'BtnCanSavFault
        '
        Me.BtnCanSavFault.Enabled = False
        Me.BtnCanSavFault.Location = New System.Drawing.Point(82, 8)
        Me.BtnCanSavFault.Name = "BtnCanSavFault"
        Me.BtnCanSavFault.Size = New System.Drawing.Size(80, 23)
        Me.BtnCanSavFault.TabIndex = 2
        Me.BtnCanSavFault.Text = "Cancel"
        Me.TTFault.SetToolTip(Me.BtnCanSavFault, "Cancel Edit or New Fault")
        Me.BtnCanSavFault.UseVisualStyleBackColor = True
        '
        'BtnSaveFault
        '
        Me.BtnSaveFault.Enabled = False
        Me.BtnSaveFault.Location = New System.Drawing.Point(2, 8)
        Me.BtnSaveFault.Name = "BtnSaveFault"
        Me.BtnSaveFault.Size = New System.Drawing.Size(80, 23)
        Me.BtnSaveFault.TabIndex = 1
        Me.BtnSaveFault.Text = "Save"
        Me.TTFault.SetToolTip(Me.BtnSaveFault, "Save or Update This Fault")
        Me.BtnSaveFault.UseVisualStyleBackColor = True
        '
        'TcFaultDetails
        '
        Me.TcFaultDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TcFaultDetails.Controls.Add(Me.TcpDetails)
        Me.TcFaultDetails.Controls.Add(Me.TcpItems)
        Me.TcFaultDetails.Location = New System.Drawing.Point(0, 32)
        Me.TcFaultDetails.Name = "TcFaultDetails"
        Me.TcFaultDetails.SelectedIndex = 0
        Me.TcFaultDetails.Size = New System.Drawing.Size(1001, 641)
        Me.TcFaultDetails.TabIndex = 1
        '
        'TcpDetails
        '
        Me.TcpDetails.BackColor = System.Drawing.SystemColors.Control
        Me.TcpDetails.Controls.Add(Me.RTBNotes)
        Me.TcpDetails.Controls.Add(Me.BtnNotesDTStamp)
        Me.TcpDetails.Controls.Add(Me.Label12)
        Me.TcpDetails.Controls.Add(Me.TcInfo)
        Me.TcpDetails.Controls.Add(Me.TxtSpareInfo)
        Me.TcpDetails.Controls.Add(Me.Label2)
        Me.TcpDetails.Controls.Add(Me.DTPToDate)
        Me.TcpDetails.Controls.Add(Me.Label13)
        Me.TcpDetails.Controls.Add(Me.DTPFromDate)
        Me.TcpDetails.Controls.Add(Me.Label14)
        Me.TcpDetails.Controls.Add(Me.CmbBoxStatus)
        Me.TcpDetails.Controls.Add(Me.Label4)
        Me.TcpDetails.Controls.Add(Me.TxtYourRef)
        Me.TcpDetails.Controls.Add(Me.Label30)
        Me.TcpDetails.Controls.Add(Me.CmbBoxInvNo)
        Me.TcpDetails.Controls.Add(Me.Label7)
        Me.TcpDetails.Controls.Add(Me.BtnAllocTo)
        Me.TcpDetails.Controls.Add(Me.TxtAllocTo)
        Me.TcpDetails.Controls.Add(Me.Label6)
        Me.TcpDetails.Controls.Add(Me.BtnAccInfo)
        Me.TcpDetails.Controls.Add(Me.BtnCustomer)
        Me.TcpDetails.Controls.Add(Me.TxtCustCompName)
        Me.TcpDetails.Controls.Add(Me.Label5)
        Me.TcpDetails.Controls.Add(Me.TxtShortDesc)
        Me.TcpDetails.Controls.Add(Me.Label29)
        Me.TcpDetails.Controls.Add(Me.LblFaultCreator)
        Me.TcpDetails.Controls.Add(Me.Label1)
        Me.TcpDetails.Controls.Add(Me.LblFaultTime)
        Me.TcpDetails.Controls.Add(Me.Label25)
        Me.TcpDetails.Controls.Add(Me.LblFaultDate)
        Me.TcpDetails.Controls.Add(Me.Label24)
        Me.TcpDetails.Controls.Add(Me.LblFaultNo)
        Me.TcpDetails.Controls.Add(Me.Label26)
        Me.TcpDetails.Location = New System.Drawing.Point(4, 22)
        Me.TcpDetails.Name = "TcpDetails"
        Me.TcpDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpDetails.Size = New System.Drawing.Size(993, 615)
        Me.TcpDetails.TabIndex = 0
        Me.TcpDetails.Text = "Details"
        '
        'RTBNotes
        '
        Me.RTBNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTBNotes.BackColor = System.Drawing.Color.Thistle
        Me.RTBNotes.Location = New System.Drawing.Point(634, 154)
        Me.RTBNotes.Name = "RTBNotes"
        Me.RTBNotes.Size = New System.Drawing.Size(353, 455)
        Me.RTBNotes.TabIndex = 15
        Me.RTBNotes.Text = ""
        '
        'BtnNotesDTStamp
        '
        Me.BtnNotesDTStamp.Location = New System.Drawing.Point(720, 127)
        Me.BtnNotesDTStamp.Name = "BtnNotesDTStamp"
        Me.BtnNotesDTStamp.Size = New System.Drawing.Size(75, 23)
        Me.BtnNotesDTStamp.TabIndex = 14
        Me.BtnNotesDTStamp.Text = "D/T Stamp"
        Me.TTFault.SetToolTip(Me.BtnNotesDTStamp, "Print the username, date and time into the notes box below")
        Me.BtnNotesDTStamp.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label12.ForeColor = System.Drawing.SystemColors.Window
        Me.Label12.Location = New System.Drawing.Point(634, 129)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 20)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "Notes:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TcInfo
        '
        Me.TcInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TcInfo.Controls.Add(Me.TcpRepFault)
        Me.TcInfo.Controls.Add(Me.TcpConclusion)
        Me.TcInfo.Location = New System.Drawing.Point(6, 127)
        Me.TcInfo.Name = "TcInfo"
        Me.TcInfo.SelectedIndex = 0
        Me.TcInfo.Size = New System.Drawing.Size(620, 482)
        Me.TcInfo.TabIndex = 12
        '
        'TcpRepFault
        '
        Me.TcpRepFault.BackColor = System.Drawing.SystemColors.Control
        Me.TcpRepFault.Controls.Add(Me.Label3)
        Me.TcpRepFault.Controls.Add(Me.BtnRepDTStamp)
        Me.TcpRepFault.Controls.Add(Me.RTBFault)
        Me.TcpRepFault.Location = New System.Drawing.Point(4, 22)
        Me.TcpRepFault.Name = "TcpRepFault"
        Me.TcpRepFault.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpRepFault.Size = New System.Drawing.Size(612, 456)
        Me.TcpRepFault.TabIndex = 0
        Me.TcpRepFault.Text = "Reported Fault"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(84, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(231, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "The fault as the customer reported it."
        '
        'BtnRepDTStamp
        '
        Me.BtnRepDTStamp.Location = New System.Drawing.Point(3, 3)
        Me.BtnRepDTStamp.Name = "BtnRepDTStamp"
        Me.BtnRepDTStamp.Size = New System.Drawing.Size(75, 23)
        Me.BtnRepDTStamp.TabIndex = 0
        Me.BtnRepDTStamp.Text = "D/T Stamp"
        Me.TTFault.SetToolTip(Me.BtnRepDTStamp, "Print the username, date and time into the box below")
        Me.BtnRepDTStamp.UseVisualStyleBackColor = True
        '
        'RTBFault
        '
        Me.RTBFault.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTBFault.BackColor = System.Drawing.Color.Thistle
        Me.RTBFault.Location = New System.Drawing.Point(3, 29)
        Me.RTBFault.Name = "RTBFault"
        Me.RTBFault.Size = New System.Drawing.Size(606, 424)
        Me.RTBFault.TabIndex = 1
        Me.RTBFault.Text = ""
        '
        'TcpConclusion
        '
        Me.TcpConclusion.BackColor = System.Drawing.SystemColors.Control
        Me.TcpConclusion.Controls.Add(Me.Label11)
        Me.TcpConclusion.Controls.Add(Me.BtnConDTStamp)
        Me.TcpConclusion.Controls.Add(Me.RTBConclusion)
        Me.TcpConclusion.Location = New System.Drawing.Point(4, 22)
        Me.TcpConclusion.Name = "TcpConclusion"
        Me.TcpConclusion.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpConclusion.Size = New System.Drawing.Size(612, 456)
        Me.TcpConclusion.TabIndex = 1
        Me.TcpConclusion.Text = "Conclusion"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(84, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(231, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "What was found and what was done."
        '
        'BtnConDTStamp
        '
        Me.BtnConDTStamp.Location = New System.Drawing.Point(3, 3)
        Me.BtnConDTStamp.Name = "BtnConDTStamp"
        Me.BtnConDTStamp.Size = New System.Drawing.Size(75, 23)
        Me.BtnConDTStamp.TabIndex = 0
        Me.BtnConDTStamp.Text = "D/T Stamp"
        Me.TTFault.SetToolTip(Me.BtnConDTStamp, "Print the username, date and time into the box below")
        Me.BtnConDTStamp.UseVisualStyleBackColor = True
        '
        'RTBConclusion
        '
        Me.RTBConclusion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTBConclusion.BackColor = System.Drawing.Color.Thistle
        Me.RTBConclusion.Location = New System.Drawing.Point(3, 29)
        Me.RTBConclusion.Name = "RTBConclusion"
        Me.RTBConclusion.Size = New System.Drawing.Size(606, 424)
        Me.RTBConclusion.TabIndex = 1
        Me.RTBConclusion.Text = ""
        '
        'TxtSpareInfo
        '
        Me.TxtSpareInfo.BackColor = System.Drawing.Color.Thistle
        Me.TxtSpareInfo.Location = New System.Drawing.Point(796, 72)
        Me.TxtSpareInfo.Name = "TxtSpareInfo"
        Me.TxtSpareInfo.Size = New System.Drawing.Size(190, 20)
        Me.TxtSpareInfo.TabIndex = 11
        Me.TTFault.SetToolTip(Me.TxtSpareInfo, "Spare parts used or ordered for this fault")
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label2.ForeColor = System.Drawing.SystemColors.Window
        Me.Label2.Location = New System.Drawing.Point(696, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Spares Info:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DTPToDate
        '
        Me.DTPToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPToDate.Location = New System.Drawing.Point(796, 50)
        Me.DTPToDate.Name = "DTPToDate"
        Me.DTPToDate.Size = New System.Drawing.Size(110, 20)
        Me.DTPToDate.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label13.ForeColor = System.Drawing.SystemColors.Window
        Me.Label13.Location = New System.Drawing.Point(696, 50)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 20)
        Me.Label13.TabIndex = 45
        Me.Label13.Text = "To Date:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DTPFromDate
        '
        Me.DTPFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFromDate.Location = New System.Drawing.Point(796, 28)
        Me.DTPFromDate.Name = "DTPFromDate"
        Me.DTPFromDate.Size = New System.Drawing.Size(110, 20)
        Me.DTPFromDate.TabIndex = 9
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label14.ForeColor = System.Drawing.SystemColors.Window
        Me.Label14.Location = New System.Drawing.Point(696, 28)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 20)
        Me.Label14.TabIndex = 44
        Me.Label14.Text = "From Date:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbBoxStatus
        '
        Me.CmbBoxStatus.BackColor = System.Drawing.Color.Thistle
        Me.CmbBoxStatus.FormattingEnabled = True
        Me.CmbBoxStatus.Items.AddRange(New Object() {"Reported valid", "Reported Invalid", "Allocated", "In progress", "Dispatched", "To be re-viewed", "Sent out (awaiting return)", "Repair completed", "Parts required (repair ongoing)"})
        Me.CmbBoxStatus.Location = New System.Drawing.Point(796, 6)
        Me.CmbBoxStatus.Name = "CmbBoxStatus"
        Me.CmbBoxStatus.Size = New System.Drawing.Size(190, 21)
        Me.CmbBoxStatus.TabIndex = 8
        Me.CmbBoxStatus.Text = "Select Fault Status"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label4.ForeColor = System.Drawing.SystemColors.Window
        Me.Label4.Location = New System.Drawing.Point(696, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 21)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Fault Status:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtYourRef
        '
        Me.TxtYourRef.BackColor = System.Drawing.Color.Thistle
        Me.TxtYourRef.Location = New System.Drawing.Point(370, 94)
        Me.TxtYourRef.Name = "TxtYourRef"
        Me.TxtYourRef.Size = New System.Drawing.Size(150, 20)
        Me.TxtYourRef.TabIndex = 7
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label30.ForeColor = System.Drawing.SystemColors.Window
        Me.Label30.Location = New System.Drawing.Point(230, 94)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(140, 20)
        Me.Label30.TabIndex = 42
        Me.Label30.Text = "Customer Reference No."
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbBoxInvNo
        '
        Me.CmbBoxInvNo.BackColor = System.Drawing.Color.Thistle
        Me.CmbBoxInvNo.FormattingEnabled = True
        Me.CmbBoxInvNo.Location = New System.Drawing.Point(370, 72)
        Me.CmbBoxInvNo.Name = "CmbBoxInvNo"
        Me.CmbBoxInvNo.Size = New System.Drawing.Size(120, 21)
        Me.CmbBoxInvNo.TabIndex = 6
        Me.TTFault.SetToolTip(Me.CmbBoxInvNo, "Click to list this customer's invoices")
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label7.ForeColor = System.Drawing.SystemColors.Window
        Me.Label7.Location = New System.Drawing.Point(230, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 21)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "Invoice No."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnAllocTo
        '
        Me.BtnAllocTo.Location = New System.Drawing.Point(622, 49)
        Me.BtnAllocTo.Name = "BtnAllocTo"
        Me.BtnAllocTo.Size = New System.Drawing.Size(26, 22)
        Me.BtnAllocTo.TabIndex = 5
        Me.BtnAllocTo.Text = "..."
        Me.TTFault.SetToolTip(Me.BtnAllocTo, "Pick the engineer")
        Me.BtnAllocTo.UseVisualStyleBackColor = True
        '
        'TxtAllocTo
        '
        Me.TxtAllocTo.BackColor = System.Drawing.Color.Thistle
        Me.TxtAllocTo.Location = New System.Drawing.Point(370, 50)
        Me.TxtAllocTo.Name = "TxtAllocTo"
        Me.TxtAllocTo.ReadOnly = True
        Me.TxtAllocTo.Size = New System.Drawing.Size(250, 20)
        Me.TxtAllocTo.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label6.ForeColor = System.Drawing.SystemColors.Window
        Me.Label6.Location = New System.Drawing.Point(230, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(140, 20)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "Allocated To:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnAccInfo
        '
        Me.BtnAccInfo.Location = New System.Drawing.Point(648, 27)
        Me.BtnAccInfo.Name = "BtnAccInfo"
        Me.BtnAccInfo.Size = New System.Drawing.Size(40, 22)
        Me.BtnAccInfo.TabIndex = 3
        Me.BtnAccInfo.Text = "Info"
        Me.TTFault.SetToolTip(Me.BtnAccInfo, "View the Comp / Cust account details")
        Me.BtnAccInfo.UseVisualStyleBackColor = True
        '
        'BtnCustomer
        '
        Me.BtnCustomer.Location = New System.Drawing.Point(622, 27)
        Me.BtnCustomer.Name = "BtnCustomer"
        Me.BtnCustomer.Size = New System.Drawing.Size(26, 22)
        Me.BtnCustomer.TabIndex = 2
        Me.BtnCustomer.Text = "..."
        Me.TTFault.SetToolTip(Me.BtnCustomer, "Pick the customer")
        Me.BtnCustomer.UseVisualStyleBackColor = True
        '
        'TxtCustCompName
        '
        Me.TxtCustCompName.BackColor = System.Drawing.Color.Thistle
        Me.TxtCustCompName.Location = New System.Drawing.Point(370, 28)
        Me.TxtCustCompName.Name = "TxtCustCompName"
        Me.TxtCustCompName.ReadOnly = True
        Me.TxtCustCompName.Size = New System.Drawing.Size(250, 20)
        Me.TxtCustCompName.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label5.ForeColor = System.Drawing.SystemColors.Window
        Me.Label5.Location = New System.Drawing.Point(230, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(140, 20)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "Comp / Cust:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtShortDesc
        '
        Me.TxtShortDesc.BackColor = System.Drawing.Color.Thistle
        Me.TxtShortDesc.Location = New System.Drawing.Point(370, 6)
        Me.TxtShortDesc.MaxLength = 50
        Me.TxtShortDesc.Name = "TxtShortDesc"
        Me.TxtShortDesc.Size = New System.Drawing.Size(318, 20)
        Me.TxtShortDesc.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label29.ForeColor = System.Drawing.SystemColors.Window
        Me.Label29.Location = New System.Drawing.Point(230, 6)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(140, 20)
        Me.Label29.TabIndex = 38
        Me.Label29.Text = "A short fault description:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFaultCreator
        '
        Me.LblFaultCreator.AutoSize = True
        Me.LblFaultCreator.Location = New System.Drawing.Point(94, 65)
        Me.LblFaultCreator.Name = "LblFaultCreator"
        Me.LblFaultCreator.Size = New System.Drawing.Size(10, 13)
        Me.LblFaultCreator.TabIndex = 37
        Me.LblFaultCreator.Text = "-"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Fault Creator:"
        '
        'LblFaultTime
        '
        Me.LblFaultTime.AutoSize = True
        Me.LblFaultTime.Location = New System.Drawing.Point(94, 46)
        Me.LblFaultTime.Name = "LblFaultTime"
        Me.LblFaultTime.Size = New System.Drawing.Size(10, 13)
        Me.LblFaultTime.TabIndex = 35
        Me.LblFaultTime.Text = "-"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(8, 46)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(61, 13)
        Me.Label25.TabIndex = 34
        Me.Label25.Text = "Fault Time:"
        '
        'LblFaultDate
        '
        Me.LblFaultDate.AutoSize = True
        Me.LblFaultDate.Location = New System.Drawing.Point(94, 27)
        Me.LblFaultDate.Name = "LblFaultDate"
        Me.LblFaultDate.Size = New System.Drawing.Size(10, 13)
        Me.LblFaultDate.TabIndex = 33
        Me.LblFaultDate.Text = "-"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 27)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(61, 13)
        Me.Label24.TabIndex = 32
        Me.Label24.Text = "Fault Date:"
        '
        'LblFaultNo
        '
        Me.LblFaultNo.AutoSize = True
        Me.LblFaultNo.Location = New System.Drawing.Point(94, 8)
        Me.LblFaultNo.Name = "LblFaultNo"
        Me.LblFaultNo.Size = New System.Drawing.Size(10, 13)
        Me.LblFaultNo.TabIndex = 31
        Me.LblFaultNo.Text = "-"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(8, 8)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(52, 13)
        Me.Label26.TabIndex = 30
        Me.Label26.Text = "Fault No:"
        '
        'TcpItems
        '
        Me.TcpItems.BackColor = System.Drawing.SystemColors.Control
        Me.TcpItems.Controls.Add(Me.PnlDescription)
        Me.TcpItems.Controls.Add(Me.PnlCategory)
        Me.TcpItems.Controls.Add(Me.Label10)
        Me.TcpItems.Controls.Add(Me.Label9)
        Me.TcpItems.Controls.Add(Me.DtgItemsList)
        Me.TcpItems.Location = New System.Drawing.Point(4, 22)
        Me.TcpItems.Name = "TcpItems"
        Me.TcpItems.Padding = New System.Windows.Forms.Padding(3)
        Me.TcpItems.Size = New System.Drawing.Size(993, 615)
        Me.TcpItems.TabIndex = 1
        Me.TcpItems.Text = "Parts"
        '
        'PnlDescription
        '
        Me.PnlDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlDescription.Controls.Add(Me.BtnCloseDescription)
        Me.PnlDescription.Controls.Add(Me.BtnItemInfo)
        Me.PnlDescription.Controls.Add(Me.DtgDescription)
        Me.PnlDescription.Location = New System.Drawing.Point(145, 93)
        Me.PnlDescription.Name = "PnlDescription"
        Me.PnlDescription.Size = New System.Drawing.Size(368, 157)
        Me.PnlDescription.TabIndex = 3
        Me.PnlDescription.Visible = False
        '
        'BtnCloseDescription
        '
        Me.BtnCloseDescription.Location = New System.Drawing.Point(290, 131)
        Me.BtnCloseDescription.Name = "BtnCloseDescription"
        Me.BtnCloseDescription.Size = New System.Drawing.Size(75, 23)
        Me.BtnCloseDescription.TabIndex = 2
        Me.BtnCloseDescription.Text = "&Close"
        Me.BtnCloseDescription.UseVisualStyleBackColor = True
        '
        'BtnItemInfo
        '
        Me.BtnItemInfo.Location = New System.Drawing.Point(1, 131)
        Me.BtnItemInfo.Name = "BtnItemInfo"
        Me.BtnItemInfo.Size = New System.Drawing.Size(75, 23)
        Me.BtnItemInfo.TabIndex = 1
        Me.BtnItemInfo.Text = "&Item Info"
        Me.TTFault.SetToolTip(Me.BtnItemInfo, "Open the selected item in the stock screen")
        Me.BtnItemInfo.UseVisualStyleBackColor = True
        '
        'DtgDescription
        '
        Me.DtgDescription.AllowUserToAddRows = False
        Me.DtgDescription.AllowUserToDeleteRows = False
        Me.DtgDescription.AllowUserToResizeRows = False
        Me.DtgDescription.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DtgDescription.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Thistle
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgDescription.DefaultCellStyle = DataGridViewCellStyle2
        Me.DtgDescription.Location = New System.Drawing.Point(1, 1)
        Me.DtgDescription.MultiSelect = False
        Me.DtgDescription.Name = "DtgDescription"
        Me.DtgDescription.ReadOnly = True
        Me.DtgDescription.RowHeadersVisible = False
        Me.DtgDescription.RowTemplate.Height = 18
        Me.DtgDescription.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DtgDescription.Size = New System.Drawing.Size(364, 129)
        Me.DtgDescription.TabIndex = 0
        Me.TTFault.SetToolTip(Me.DtgDescription, "Double click an item (or press Enter) to add it")
        '
        'PnlCategory
        '
        Me.PnlCategory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlCategory.Controls.Add(Me.BtnCloseCategory)
        Me.PnlCategory.Controls.Add(Me.TvCategories)
        Me.PnlCategory.Location = New System.Drawing.Point(45, 93)
        Me.PnlCategory.Name = "PnlCategory"
        Me.PnlCategory.Size = New System.Drawing.Size(270, 157)
        Me.PnlCategory.TabIndex = 2
        Me.PnlCategory.Visible = False
        '
        'BtnCloseCategory
        '
        Me.BtnCloseCategory.Location = New System.Drawing.Point(97, 131)
        Me.BtnCloseCategory.Name = "BtnCloseCategory"
        Me.BtnCloseCategory.Size = New System.Drawing.Size(75, 23)
        Me.BtnCloseCategory.TabIndex = 1
        Me.BtnCloseCategory.Text = "&Close"
        Me.BtnCloseCategory.UseVisualStyleBackColor = True
        '
        'TvCategories
        '
        Me.TvCategories.BackColor = System.Drawing.Color.Thistle
        Me.TvCategories.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TvCategories.Location = New System.Drawing.Point(1, 1)
        Me.TvCategories.Name = "TvCategories"
        Me.TvCategories.Size = New System.Drawing.Size(266, 129)
        Me.TvCategories.TabIndex = 0
        Me.TTFault.SetToolTip(Me.TvCategories, "Double click a category (or press Enter) to choose it")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(560, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Click a Category cell to choose the category, then its Description cell to choose the part; then type the Quantity."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(200, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Parts used or required for this fault:"
        '
        'DtgItemsList
        '
        Me.DtgItemsList.AllowUserToResizeRows = False
        Me.DtgItemsList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgItemsList.ColumnHeadersHeight = 22
        Me.DtgItemsList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DtgItemsList.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Thistle
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DtgItemsList.DefaultCellStyle = DataGridViewCellStyle3
        Me.DtgItemsList.Location = New System.Drawing.Point(3, 53)
        Me.DtgItemsList.Name = "DtgItemsList"
        Me.DtgItemsList.RowHeadersWidth = 41
        Me.DtgItemsList.RowTemplate.Height = 18
        Me.DtgItemsList.Size = New System.Drawing.Size(987, 559)
        Me.DtgItemsList.TabIndex = 4
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'TTFault
        '
        Me.TTFault.AutoPopDelay = 30000
        Me.TTFault.InitialDelay = 500
        Me.TTFault.ReshowDelay = 100
        '
        'FrmFaults
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.Controls.Add(Me.TcFaults)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FrmFaults"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fault Reporting"
        Me.TTFault.SetToolTip(Me, "Track Reported Faults")
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.TcFaults.ResumeLayout(False)
        Me.TcpFaultList.ResumeLayout(False)
        CType(Me.DtgFaultList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TcpFaults.ResumeLayout(False)
        Me.TcpFaults.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.TcFaultDetails.ResumeLayout(False)
        Me.TcpDetails.ResumeLayout(False)
        Me.TcpDetails.PerformLayout()
        Me.TcInfo.ResumeLayout(False)
        Me.TcpRepFault.ResumeLayout(False)
        Me.TcpRepFault.PerformLayout()
        Me.TcpConclusion.ResumeLayout(False)
        Me.TcpConclusion.PerformLayout()
        Me.TcpItems.ResumeLayout(False)
        Me.TcpItems.PerformLayout()
        Me.PnlDescription.ResumeLayout(False)
        CType(Me.DtgDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlCategory.ResumeLayout(False)
        CType(Me.DtgItemsList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

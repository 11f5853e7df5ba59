<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAdminUser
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAdminUser))
        Me.DtgUsers = New System.Windows.Forms.DataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TxtEmail = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.CLBoxRestrictions = New System.Windows.Forms.CheckedListBox
        Me.TxtPassWord2 = New System.Windows.Forms.TextBox
        Me.TxtPassWord1 = New System.Windows.Forms.TextBox
        Me.TxtFullName = New System.Windows.Forms.TextBox
        Me.TxtUserName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GrpBoxButtons = New System.Windows.Forms.GroupBox
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.BtnDelUser = New System.Windows.Forms.Button
        Me.BtnUpdateUser = New System.Windows.Forms.Button
        Me.BtnAddUser = New System.Windows.Forms.Button
        Me.LblPassword = New System.Windows.Forms.Label
        CType(Me.DtgUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GrpBoxButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'DtgUsers
        '
        Me.DtgUsers.AllowUserToAddRows = False
        Me.DtgUsers.AllowUserToDeleteRows = False
        Me.DtgUsers.AllowUserToResizeColumns = False
        Me.DtgUsers.AllowUserToResizeRows = False
        Me.DtgUsers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgUsers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtgUsers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DtgUsers.Location = New System.Drawing.Point(299, 9)
        Me.DtgUsers.Name = "DtgUsers"
        Me.DtgUsers.ReadOnly = True
        Me.DtgUsers.RowHeadersVisible = False
        Me.DtgUsers.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DtgUsers.Size = New System.Drawing.Size(481, 226)
        Me.DtgUsers.TabIndex = 10
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtEmail)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.CLBoxRestrictions)
        Me.GroupBox1.Controls.Add(Me.TxtPassWord2)
        Me.GroupBox1.Controls.Add(Me.TxtPassWord1)
        Me.GroupBox1.Controls.Add(Me.TxtFullName)
        Me.GroupBox1.Controls.Add(Me.TxtUserName)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(288, 232)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "User Information"
        '
        'TxtEmail
        '
        Me.TxtEmail.Location = New System.Drawing.Point(133, 59)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(149, 20)
        Me.TxtEmail.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label6.ForeColor = System.Drawing.SystemColors.Window
        Me.Label6.Image = CType(resources.GetObject("Label6.Image"), System.Drawing.Image)
        Me.Label6.Location = New System.Drawing.Point(6, 59)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(129, 20)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Business Email:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CLBoxRestrictions
        '
        Me.CLBoxRestrictions.CheckOnClick = True
        Me.CLBoxRestrictions.FormattingEnabled = True
        Me.CLBoxRestrictions.Items.AddRange(New Object() {"Is a SeldeBex administrator", "Cannot change password", "Cannot delete payments", "Cannot delete quotes", "Cannot delete stock", "Cannot print stock list", "Cannot view cost price", "Cannot view purchase orders", "Cannot view contacts", "Cannot view stock items", "Cannot view RMA", "Cannot view sales and purchases", "Cannot delete contacts", "Cannot delete invoice", "Cannot delete PO", "Cannot view header designers", "Cannot view bookkeeping", "Cannot view quotes", "Cannot view invoices", "Cannot view dashboard", "Cannot export contacts or items", "Cannot view faults", "Cannot mail shot customers"})
        Me.CLBoxRestrictions.Location = New System.Drawing.Point(6, 145)
        Me.CLBoxRestrictions.Name = "CLBoxRestrictions"
        Me.CLBoxRestrictions.Size = New System.Drawing.Size(276, 79)
        Me.CLBoxRestrictions.TabIndex = 5
        '
        'TxtPassWord2
        '
        Me.TxtPassWord2.Location = New System.Drawing.Point(133, 101)
        Me.TxtPassWord2.Name = "TxtPassWord2"
        Me.TxtPassWord2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPassWord2.Size = New System.Drawing.Size(149, 20)
        Me.TxtPassWord2.TabIndex = 4
        '
        'TxtPassWord1
        '
        Me.TxtPassWord1.Location = New System.Drawing.Point(133, 80)
        Me.TxtPassWord1.Name = "TxtPassWord1"
        Me.TxtPassWord1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPassWord1.Size = New System.Drawing.Size(149, 20)
        Me.TxtPassWord1.TabIndex = 3
        '
        'TxtFullName
        '
        Me.TxtFullName.Location = New System.Drawing.Point(133, 38)
        Me.TxtFullName.Name = "TxtFullName"
        Me.TxtFullName.Size = New System.Drawing.Size(149, 20)
        Me.TxtFullName.TabIndex = 1
        '
        'TxtUserName
        '
        Me.TxtUserName.Location = New System.Drawing.Point(133, 17)
        Me.TxtUserName.Name = "TxtUserName"
        Me.TxtUserName.Size = New System.Drawing.Size(149, 20)
        Me.TxtUserName.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.Window
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.Location = New System.Drawing.Point(6, 125)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(276, 20)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "User restrictions:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label4.ForeColor = System.Drawing.SystemColors.Window
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.Location = New System.Drawing.Point(6, 101)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(129, 20)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Re-enter Login Password:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label3.ForeColor = System.Drawing.SystemColors.Window
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(6, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(129, 20)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Login Password:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label2.ForeColor = System.Drawing.SystemColors.Window
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.Location = New System.Drawing.Point(6, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(129, 20)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Full Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label1.ForeColor = System.Drawing.SystemColors.Window
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(6, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 20)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Username:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrpBoxButtons
        '
        Me.GrpBoxButtons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpBoxButtons.Controls.Add(Me.BtnCancel)
        Me.GrpBoxButtons.Controls.Add(Me.BtnDelUser)
        Me.GrpBoxButtons.Controls.Add(Me.BtnUpdateUser)
        Me.GrpBoxButtons.Controls.Add(Me.BtnAddUser)
        Me.GrpBoxButtons.Location = New System.Drawing.Point(5, 239)
        Me.GrpBoxButtons.Name = "GrpBoxButtons"
        Me.GrpBoxButtons.Size = New System.Drawing.Size(775, 41)
        Me.GrpBoxButtons.TabIndex = 5
        Me.GrpBoxButtons.TabStop = False
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(93, 12)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.BtnCancel.TabIndex = 7
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnDelUser
        '
        Me.BtnDelUser.Location = New System.Drawing.Point(498, 12)
        Me.BtnDelUser.Name = "BtnDelUser"
        Me.BtnDelUser.Size = New System.Drawing.Size(75, 23)
        Me.BtnDelUser.TabIndex = 9
        Me.BtnDelUser.Text = "Delete User"
        Me.BtnDelUser.UseVisualStyleBackColor = True
        '
        'BtnUpdateUser
        '
        Me.BtnUpdateUser.Location = New System.Drawing.Point(179, 12)
        Me.BtnUpdateUser.Name = "BtnUpdateUser"
        Me.BtnUpdateUser.Size = New System.Drawing.Size(75, 23)
        Me.BtnUpdateUser.TabIndex = 8
        Me.BtnUpdateUser.Text = "Update"
        Me.BtnUpdateUser.UseVisualStyleBackColor = True
        Me.BtnUpdateUser.Visible = False
        '
        'BtnAddUser
        '
        Me.BtnAddUser.Location = New System.Drawing.Point(5, 12)
        Me.BtnAddUser.Name = "BtnAddUser"
        Me.BtnAddUser.Size = New System.Drawing.Size(75, 23)
        Me.BtnAddUser.TabIndex = 6
        Me.BtnAddUser.Text = "Add User"
        Me.BtnAddUser.UseVisualStyleBackColor = True
        '
        'LblPassword
        '
        Me.LblPassword.AutoSize = True
        Me.LblPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPassword.ForeColor = System.Drawing.Color.Red
        Me.LblPassword.Location = New System.Drawing.Point(201, 256)
        Me.LblPassword.Name = "LblPassword"
        Me.LblPassword.Size = New System.Drawing.Size(400, 13)
        Me.LblPassword.TabIndex = 12
        Me.LblPassword.Text = "ADMIN. Change your password via File Menu\Change Your Password"
        Me.LblPassword.Visible = False
        '
        'FrmAdminUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(786, 301)
        Me.Controls.Add(Me.LblPassword)
        Me.Controls.Add(Me.GrpBoxButtons)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DtgUsers)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmAdminUser"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Administer Users"
        Me.TopMost = True
        CType(Me.DtgUsers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrpBoxButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DtgUsers As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CLBoxRestrictions As System.Windows.Forms.CheckedListBox
    Friend WithEvents TxtPassWord2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPassWord1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtFullName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GrpBoxButtons As System.Windows.Forms.GroupBox
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnDelUser As System.Windows.Forms.Button
    Friend WithEvents BtnUpdateUser As System.Windows.Forms.Button
    Friend WithEvents BtnAddUser As System.Windows.Forms.Button
    Friend WithEvents LblPassword As System.Windows.Forms.Label
    Friend WithEvents TxtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class

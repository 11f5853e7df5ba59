<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUpdatePrices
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
        Me.ChkBoxSell1 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtSell1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ChkBoxSell2 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxSell3 = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtSell2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtSell3 = New System.Windows.Forms.TextBox()
        Me.BtnUpdatePricesCost = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TcUpdatePrices = New System.Windows.Forms.TabControl()
        Me.Sell1 = New System.Windows.Forms.TabPage()
        Me.Sell2 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CmbBoxSum = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BtnUpdatePricesSell = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtPercent = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.TcUpdatePrices.SuspendLayout()
        Me.Sell1.SuspendLayout()
        Me.Sell2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ChkBoxSell1
        '
        Me.ChkBoxSell1.AutoSize = True
        Me.ChkBoxSell1.Location = New System.Drawing.Point(32, 114)
        Me.ChkBoxSell1.Name = "ChkBoxSell1"
        Me.ChkBoxSell1.Size = New System.Drawing.Size(58, 17)
        Me.ChkBoxSell1.TabIndex = 0
        Me.ChkBoxSell1.Text = "Rate 1"
        Me.ChkBoxSell1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(27, 234)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(285, 26)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "PLEASE MAKE A BACKUP OF YOUR DATABASE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "BEFORE USING THIS PR" & _
            "ICE UPDATE FACILITY"
        '
        'TxtSell1
        '
        Me.TxtSell1.Location = New System.Drawing.Point(153, 111)
        Me.TxtSell1.Name = "TxtSell1"
        Me.TxtSell1.Size = New System.Drawing.Size(41, 20)
        Me.TxtSell1.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(196, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "%  more than cost price"
        '
        'ChkBoxSell2
        '
        Me.ChkBoxSell2.AutoSize = True
        Me.ChkBoxSell2.Location = New System.Drawing.Point(32, 137)
        Me.ChkBoxSell2.Name = "ChkBoxSell2"
        Me.ChkBoxSell2.Size = New System.Drawing.Size(58, 17)
        Me.ChkBoxSell2.TabIndex = 2
        Me.ChkBoxSell2.Text = "Rate 2"
        Me.ChkBoxSell2.UseVisualStyleBackColor = True
        '
        'ChkBoxSell3
        '
        Me.ChkBoxSell3.AutoSize = True
        Me.ChkBoxSell3.Location = New System.Drawing.Point(32, 160)
        Me.ChkBoxSell3.Name = "ChkBoxSell3"
        Me.ChkBoxSell3.Size = New System.Drawing.Size(58, 17)
        Me.ChkBoxSell3.TabIndex = 4
        Me.ChkBoxSell3.Text = "Rate 3"
        Me.ChkBoxSell3.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(196, 137)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "%  more than cost price"
        '
        'TxtSell2
        '
        Me.TxtSell2.Location = New System.Drawing.Point(153, 134)
        Me.TxtSell2.Name = "TxtSell2"
        Me.TxtSell2.Size = New System.Drawing.Size(41, 20)
        Me.TxtSell2.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(196, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(117, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "%  more than cost price"
        '
        'TxtSell3
        '
        Me.TxtSell3.Location = New System.Drawing.Point(153, 157)
        Me.TxtSell3.Name = "TxtSell3"
        Me.TxtSell3.Size = New System.Drawing.Size(41, 20)
        Me.TxtSell3.TabIndex = 5
        '
        'BtnUpdatePricesCost
        '
        Me.BtnUpdatePricesCost.Location = New System.Drawing.Point(107, 203)
        Me.BtnUpdatePricesCost.Name = "BtnUpdatePricesCost"
        Me.BtnUpdatePricesCost.Size = New System.Drawing.Size(122, 23)
        Me.BtnUpdatePricesCost.TabIndex = 6
        Me.BtnUpdatePricesCost.Text = "Update selected rates"
        Me.BtnUpdatePricesCost.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(85, 188)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(163, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Updating prices may take a while"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.ChkBoxSell1)
        Me.GroupBox1.Controls.Add(Me.BtnUpdatePricesCost)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TxtSell3)
        Me.GroupBox1.Controls.Add(Me.TxtSell1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TxtSell2)
        Me.GroupBox1.Controls.Add(Me.ChkBoxSell2)
        Me.GroupBox1.Controls.Add(Me.ChkBoxSell3)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(333, 277)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Update Net Prices"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(312, 39)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Using this option will allow you to update all your items Net prices" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "at the " & _
            "same time. This will set the Net price of your items by using" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the current Net cost price as " & _
            "the guide." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(312, 13)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Set your additional Net prices using your default price"
        '
        'TcUpdatePrices
        '
        Me.TcUpdatePrices.Controls.Add(Me.Sell1)
        Me.TcUpdatePrices.Controls.Add(Me.Sell2)
        Me.TcUpdatePrices.Location = New System.Drawing.Point(13, 13)
        Me.TcUpdatePrices.Name = "TcUpdatePrices"
        Me.TcUpdatePrices.SelectedIndex = 0
        Me.TcUpdatePrices.Size = New System.Drawing.Size(353, 314)
        Me.TcUpdatePrices.TabIndex = 15
        '
        'Sell1
        '
        Me.Sell1.BackColor = System.Drawing.SystemColors.Control
        Me.Sell1.Controls.Add(Me.GroupBox1)
        Me.Sell1.Location = New System.Drawing.Point(4, 22)
        Me.Sell1.Name = "Sell1"
        Me.Sell1.Padding = New System.Windows.Forms.Padding(3)
        Me.Sell1.Size = New System.Drawing.Size(345, 288)
        Me.Sell1.TabIndex = 0
        Me.Sell1.Text = "From Cost Price"
        '
        'Sell2
        '
        Me.Sell2.BackColor = System.Drawing.SystemColors.Control
        Me.Sell2.Controls.Add(Me.GroupBox2)
        Me.Sell2.Location = New System.Drawing.Point(4, 22)
        Me.Sell2.Name = "Sell2"
        Me.Sell2.Padding = New System.Windows.Forms.Padding(3)
        Me.Sell2.Size = New System.Drawing.Size(345, 288)
        Me.Sell2.TabIndex = 1
        Me.Sell2.Text = "From Sell Price"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.CmbBoxSum)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.BtnUpdatePricesSell)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.TxtPercent)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(333, 277)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Update Net Prices"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(5, 71)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(323, 39)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "Using this option will allow you to update all your items Net prices" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in at the sam" & _
            "e time. This will set the Net price of your items by using" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the current Net price as the" & _
            " guide."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(10, 35)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(306, 13)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "Set your Net sell prices using your current sell prices"
        '
        'CmbBoxSum
        '
        Me.CmbBoxSum.FormattingEnabled = True
        Me.CmbBoxSum.Items.AddRange(New Object() {"Minus", "Plus"})
        Me.CmbBoxSum.Location = New System.Drawing.Point(54, 132)
        Me.CmbBoxSum.Name = "CmbBoxSum"
        Me.CmbBoxSum.Size = New System.Drawing.Size(52, 21)
        Me.CmbBoxSum.TabIndex = 14
        Me.CmbBoxSum.Text = "Select"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(79, 166)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(163, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Updating prices may take a while"
        '
        'BtnUpdatePricesSell
        '
        Me.BtnUpdatePricesSell.Location = New System.Drawing.Point(101, 181)
        Me.BtnUpdatePricesSell.Name = "BtnUpdatePricesSell"
        Me.BtnUpdatePricesSell.Size = New System.Drawing.Size(122, 23)
        Me.BtnUpdatePricesSell.TabIndex = 6
        Me.BtnUpdatePricesSell.Text = "Update rates"
        Me.BtnUpdatePricesSell.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(21, 227)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(285, 26)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "PLEASE MAKE A BACKUP OF YOUR DATABASE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "BEFORE USING THIS PR" & _
            "ICE UPDATE FACILITY"
        '
        'TxtPercent
        '
        Me.TxtPercent.Location = New System.Drawing.Point(107, 133)
        Me.TxtPercent.Name = "TxtPercent"
        Me.TxtPercent.Size = New System.Drawing.Size(35, 20)
        Me.TxtPercent.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(143, 136)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(123, 13)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "%  from current Net price"
        '
        'FrmUpdatePrices
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(378, 340)
        Me.Controls.Add(Me.TcUpdatePrices)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmUpdatePrices"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update sell prices"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TcUpdatePrices.ResumeLayout(False)
        Me.Sell1.ResumeLayout(False)
        Me.Sell2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ChkBoxSell1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtSell1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ChkBoxSell2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxSell3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtSell2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtSell3 As System.Windows.Forms.TextBox
    Friend WithEvents BtnUpdatePricesCost As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TcUpdatePrices As System.Windows.Forms.TabControl
    Friend WithEvents Sell1 As System.Windows.Forms.TabPage
    Friend WithEvents Sell2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BtnUpdatePricesSell As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtPercent As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents CmbBoxSum As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
End Class

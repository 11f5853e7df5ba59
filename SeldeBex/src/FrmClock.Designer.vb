<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmClock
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
        Me.LblClock = New System.Windows.Forms.Label()
        Me.LblLoading = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LblClock
        '
        Me.LblClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblClock.ForeColor = System.Drawing.Color.Blue
        Me.LblClock.Location = New System.Drawing.Point(12, 9)
        Me.LblClock.Name = "LblClock"
        Me.LblClock.Size = New System.Drawing.Size(260, 40)
        Me.LblClock.TabIndex = 0
        Me.LblClock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblLoading
        '
        Me.LblLoading.Location = New System.Drawing.Point(12, 55)
        Me.LblLoading.Name = "LblLoading"
        Me.LblLoading.Size = New System.Drawing.Size(260, 20)
        Me.LblLoading.TabIndex = 1
        Me.LblLoading.Text = "Loading the information panel..."
        Me.LblLoading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmClock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 84)
        Me.ControlBox = False
        Me.Controls.Add(Me.LblLoading)
        Me.Controls.Add(Me.LblClock)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmClock"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Information panel"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblClock As System.Windows.Forms.Label
    Friend WithEvents LblLoading As System.Windows.Forms.Label
End Class

Partial Public Class FrmInvoice
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"
    Friend WithEvents TcInvoice As System.Windows.Forms.TabControl

    Friend WithEvents TcpInvList As System.Windows.Forms.TabPage
    Friend WithEvents TcpInvoice As System.Windows.Forms.TabPage

    Friend WithEvents PnlCategory As System.Windows.Forms.Panel

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GrpBoxTotals As System.Windows.Forms.GroupBox
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents TxtVAT As System.Windows.Forms.TextBox
    Friend WithEvents TxtNetTotal As System.Windows.Forms.TextBox
    Friend WithEvents LblNetTotal As System.Windows.Forms.Label
    Friend WithEvents LblTaxName As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TcInvDetails As System.Windows.Forms.TabControl
    Friend WithEvents TcpInvDetails As System.Windows.Forms.TabPage
    Friend WithEvents TxtFromWhere As System.Windows.Forms.TextBox
    Friend WithEvents TxtCustPo As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ChkBoxPosted As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrinted As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPaid As System.Windows.Forms.CheckBox
    Friend WithEvents BtnAccInfo As System.Windows.Forms.Button
    Friend WithEvents TxtCustEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtCustFax As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtCustTelephone As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtInvDate As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtInvNo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtCustPostCode As System.Windows.Forms.TextBox
    Friend WithEvents LblPostZip As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCustAddress As System.Windows.Forms.TextBox
    Friend WithEvents TxtCustName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtCustCompName As System.Windows.Forms.TextBox
    Friend WithEvents TcpInvNotes As System.Windows.Forms.TabPage
    Friend WithEvents TxtInvNotes As System.Windows.Forms.TextBox
    Friend WithEvents BtnDateTime As System.Windows.Forms.Button
    Friend WithEvents TcpSerials As System.Windows.Forms.TabPage
    Friend WithEvents BtnSerialRange As System.Windows.Forms.Button
    Friend WithEvents BtnEntSerialNo As System.Windows.Forms.Button
    Friend WithEvents TxtSerials As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnRefresh As System.Windows.Forms.Button
    Friend WithEvents CmbBoxStdFilters As System.Windows.Forms.ComboBox
    Friend WithEvents DtgInvDetails As System.Windows.Forms.DataGridView
    Friend WithEvents TcpDelAdd As System.Windows.Forms.TabPage
    Friend WithEvents TxtCustDelPostCode As System.Windows.Forms.TextBox
    Friend WithEvents LblPostZip2 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtCustDelAddress As System.Windows.Forms.TextBox
    Friend WithEvents TxtCustDelName As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtCustDelCompName As System.Windows.Forms.TextBox
    Friend WithEvents PnlDescription As System.Windows.Forms.Panel
    Friend WithEvents BtnNewInv As System.Windows.Forms.Button
    Friend WithEvents TvCategories As System.Windows.Forms.TreeView
    Friend WithEvents DtgDescription As System.Windows.Forms.DataGridView
    Friend WithEvents BtnSaveInv As System.Windows.Forms.Button
    Friend WithEvents BtnCustomers As System.Windows.Forms.Button
    Friend WithEvents BtnCanSavInv As System.Windows.Forms.Button
    Friend WithEvents CmbBoxBand As System.Windows.Forms.ComboBox

#End Region

End Class

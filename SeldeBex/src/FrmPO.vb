' Declares a Windows Forms window's controls, among them grids, a payment-entry area,
' delivery-address fields, an email tab, a tooltip, a print dialog and a search timer, plus its
' order and totals state. The constructor runs InitializeComponent, which must create these
' controls before any code touches them. Dispose releases the designer's component container and
' then hands off to the base form. The Shared fields hold one value for the whole application, not
' one per open form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Partial Class FrmPO
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call (disposing True), because other
        ' managed objects must not be touched on the finalizer path; components stays Nothing when
        ' the form holds no designer components, so the null check prevents a
        ' NullReferenceException.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths, so the base form still releases its window handle and child controls
        ' even when called from the finalizer.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means that assigning a control to one of these fields attaches any handler in
    ''' this class with a matching Handles clause, and reassigning the field moves those handlers to
    ''' the new control; Friend lets other code in the same assembly reach each control.
    ''' </summary>
    Friend WithEvents LblPOQty As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PnlPreInv As System.Windows.Forms.Panel
    Friend WithEvents GrpBoxCredLim As System.Windows.Forms.GroupBox
    Friend WithEvents TTPO As System.Windows.Forms.ToolTip
    Friend WithEvents TcpPayments As System.Windows.Forms.TabPage
    Friend WithEvents DtgPayments As System.Windows.Forms.DataGridView
    Friend WithEvents TxtAmountPaid As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents BtnRemovePayment As System.Windows.Forms.Button
    Friend WithEvents BtnEnterPayment As System.Windows.Forms.Button
    Friend WithEvents LstBoxPaymentMethods As System.Windows.Forms.ListBox
    Friend WithEvents TxtChequeNo As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TxtSuppInvOrd As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BtnEmailSupp As System.Windows.Forms.Button
    Friend WithEvents LblAmountDue As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TcpDelAdd As System.Windows.Forms.TabPage
    Friend WithEvents BtnEmailDelCust As System.Windows.Forms.Button
    Friend WithEvents TxtCustDelEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TxtCustDelTelephone As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TxtCustDelAddress As System.Windows.Forms.TextBox
    Friend WithEvents TxtCustDelPostCode As System.Windows.Forms.TextBox
    Friend WithEvents TxtCustDelName As System.Windows.Forms.TextBox
    Friend WithEvents TxtCustDelCompName As System.Windows.Forms.TextBox
    Friend WithEvents LblPostZip2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents BtnCustomers As System.Windows.Forms.Button
    Friend WithEvents TxtCustAccno As System.Windows.Forms.TextBox
    Friend WithEvents BtnCustAccInfo As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents BtnCopyAmount As System.Windows.Forms.Button
    Friend WithEvents DtgPOList As System.Windows.Forms.DataGridView
    Friend WithEvents BtnCloseDescription As System.Windows.Forms.Button
    Friend WithEvents BtnDelItem As System.Windows.Forms.Button
    Friend WithEvents BtnItemInfo As System.Windows.Forms.Button
    Friend WithEvents BtnNewItem As System.Windows.Forms.Button
    Friend WithEvents BtnCloseCategory As System.Windows.Forms.Button
    Friend WithEvents DtgPrePO As System.Windows.Forms.DataGridView
    Friend WithEvents DTPPayRecDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TcpEmail As System.Windows.Forms.TabPage
    Friend WithEvents TxtBody As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents BtnSendEmail As System.Windows.Forms.Button
    Friend WithEvents TxtFromEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TxtSubject As System.Windows.Forms.TextBox
    Friend WithEvents LblSubject As System.Windows.Forms.Label
    Friend WithEvents LblAccBal As System.Windows.Forms.Label
    Friend WithEvents LblAccountBalance As System.Windows.Forms.Label
    Friend WithEvents LblCredLim As System.Windows.Forms.Label
    Friend WithEvents LblTotals As System.Windows.Forms.Label
    Friend WithEvents LblCreditLimit As System.Windows.Forms.Label
    Friend WithEvents BtnSuppMap As System.Windows.Forms.Button
    Friend WithEvents BtnCopyAddress As System.Windows.Forms.Button
    Friend WithEvents BtnCopyDelAddress As System.Windows.Forms.Button
    Friend WithEvents BtnCustDelMap As System.Windows.Forms.Button
    Friend WithEvents BtnTextSpace As System.Windows.Forms.Button
    Friend WithEvents BtnFFText As System.Windows.Forms.Button
    Friend WithEvents BtnColourLegend As System.Windows.Forms.Button
    Friend WithEvents LblDoubleClickWarning As System.Windows.Forms.Label
    Friend WithEvents TxtSearchDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    ''' <summary>
    ''' As a WithEvents Timer, its Tick event fires on the UI thread only while the timer is
    ''' enabled.
    ''' </summary>
    Friend WithEvents TimerSearch As System.Windows.Forms.Timer
    Friend WithEvents CmbBoxViewList As System.Windows.Forms.ComboBox

    Private ShowResultsX As Integer
    Private FilterPOBy As String
    ''' <summary>
    ''' Shared, so every open FrmPO and any other code reads and writes the same value; opening a
    ''' second form overwrites what the first one relied on.
    ''' </summary>
    Public Shared POIdNo As Integer
    Public Shared AccNo As String
    ''' <summary>
    ''' With no As clause and no initializer, this field is typed Object, so any value can be stored
    ''' and later uses are late-bound.
    ''' </summary>
    Public Shared ConIDNo
    Private Total As Double
    Private VATTotal As Double
    Private Cost As Double
    ''' <summary>
    ''' Declared without As, so its type follows the project's Option Infer and Option Strict
    ''' settings: Integer when inference is on, Object otherwise.
    ''' </summary>
    Dim RowLocation = 280
    Dim MaxRows = 0
    Dim PageNo = 0
    Dim Items = 0
    Dim Row = 0
    ''' <summary>
    ''' Holds a text flag rather than a Boolean, so every check must compare the exact string,
    ''' including its case.
    ''' </summary>
    Dim POUpdate = "NO"
    ''' <summary>
    ''' Shared and typed Object, like ConIDNo, so one value is visible to every instance.
    ''' </summary>
    Public Shared CustCountry
    Dim Remaining As Double
    Dim Paid As Integer
    Dim PartPaid As Integer
    Dim CostTotal As Double
    Dim TAXTotal As Double
    Dim CostIncTotal As Double
    Dim ReloadPage = False

    ''' <summary>
    ''' InitializeComponent must run first, because until it does every control field above is
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class

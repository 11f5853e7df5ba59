' Holds the state and controls of a Windows Forms bookkeeping window, built as a partial class.
' The WithEvents fields hold a tab control with statement and payment pages, a payment grid, date
' pickers, account combo boxes, an amount box with a transfer button, and two month calendars.
' Class-level fields keep filter strings, running totals, VAT settings and paging counters that
' the form's methods share. The constructor calls InitializeComponent, and Dispose releases the
' components container.
Imports ADOX
Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmBookKeeping
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are declared WithEvents, any method with a Handles clause on them is hooked up
    ''' again whenever the field is assigned.
    ''' </summary>
    Friend WithEvents TcStatement As System.Windows.Forms.TabControl
    Friend WithEvents TcpStatementInfo As System.Windows.Forms.TabPage
    Friend WithEvents TcpPaymentInfo As System.Windows.Forms.TabPage
    Friend WithEvents DtgPaymentDetails As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents LblPaymentDetailsInfo As System.Windows.Forms.Label
    Friend WithEvents BtnReportsBKSettings As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ChkBoxSalesIn As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPurchaseOut As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents DTPToStatement As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents DTPFromStatement As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents GrpBoxFunds As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents CmbBoxToAccount As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents CmbBoxFromAccount As System.Windows.Forms.ComboBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents TxtTransAmount As System.Windows.Forms.TextBox
    Friend WithEvents BtnTransfer As System.Windows.Forms.Button
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents MonCalRepFromDate As System.Windows.Forms.MonthCalendar
    Friend WithEvents MonCalRepToDate As System.Windows.Forms.MonthCalendar

    ''' <summary>
    ''' These VAT and CAS strings start as Nothing, so code that reads them must allow for a value
    ''' that was never set.
    ''' </summary>
    Dim CAS As String = Nothing
    Dim VATRegistered As String = Nothing
    Dim VATMonthEnd As String = Nothing
    Dim VATFrequency As String = Nothing
    Dim FilterStatement As String
    Dim FilterIncome As String
    Dim FilterExpenditure As String
    ''' <summary>
    ''' These Double totals start at zero when the form is created and are never reset here.
    ''' </summary>
    Dim ReceivedTotal As Double
    Dim NetTotal As Double
    Dim PaidTotal As Double
    Dim SellTotal As Double
    Dim CostTotal As Double
    Dim TAXTotal As Double
    Dim VATRetPrnDate As String
    ''' <summary>
    ''' With no As clause, these class-level fields are typed Object rather than inferred.
    ''' RowLocation starts at 280, and MaxRows, PageNo and Row start at 0.
    ''' </summary>
    Dim RowLocation = 280
    Dim MaxRows = 0
    Dim PageNo = 0
    Dim Row = 0
    Dim ReloadPage = False
    Dim VATResult As Double = 0.0
    Dim Row1Total As Double = 0.0
    Dim Row2Total As Double = 0.0
    Dim Row3Total As Double = 0.0
    Dim Row4Total As Double = 0.0
    Dim Row5Total As Double = 0.0
    ''' <summary>
    ''' Row6Total to Row9Total are Integer, unlike the Double totals above, so they hold only whole
    ''' numbers.
    ''' </summary>
    Dim Row6Total As Integer = 0
    Dim Row7Total As Integer = 0
    Dim Row8Total As Integer = 0
    Dim Row9Total As Integer = 0
    Dim AccNoId As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Child components are released only on an explicit Dispose. The check also skips the call
        ' when no container was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on every path, so the form's own handle and resources are still
        ' released.
        MyBase.Dispose(disposing)
    End Sub

End Class

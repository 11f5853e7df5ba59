' Holds the controls and working state of an invoice form: Windows Forms controls declared
' WithEvents, plus per-form values for totals, tax, cost, payments and paging. Shared fields such
' as InvNo, InvIdNo and AccNo keep a single value for the whole application, so every open
' FrmInvoice and any code reading FrmInvoice.InvNo sees the same value. The Private fields belong
' to each form instance. With Option Strict On, the fields typed Object or String need explicit
' conversion before arithmetic or comparison, while the Double fields can be summed directly.
Option Strict On
Option Explicit On
#Region " Imports "
Imports SeldeBex.Database
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports System.ComponentModel
Imports SeldeBex.PCUploadFunctions
Imports atsms
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmInvoice
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events. Assigning a different
    ''' control to one of these fields moves those handlers from the old control to the new one, and
    ''' each field is Nothing until it is assigned.
    ''' </summary>
    Friend WithEvents TxtCustAccno As System.Windows.Forms.TextBox
    Friend WithEvents BtnDelInv As System.Windows.Forms.Button
    Friend WithEvents BtnPrnInv As System.Windows.Forms.Button
    ''' <summary>
    ''' A PrintPreviewDialog shows whatever PrintDocument is set as its Document property, by
    ''' running that document's page events.
    ''' </summary>
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    ''' <summary>
    ''' A PrintDocument raises PrintPage once per page and keeps doing so while the handler sets
    ''' e.HasMorePages to True, so any per-page position must be kept in fields between calls.
    ''' </summary>
    Friend WithEvents PrnInvList As System.Drawing.Printing.PrintDocument
    Friend WithEvents BtnPrnInvList As System.Windows.Forms.Button
    Friend WithEvents GrpBoxCost As System.Windows.Forms.GroupBox
    Friend WithEvents TxtProfit As System.Windows.Forms.TextBox
    Friend WithEvents TxtNet As System.Windows.Forms.TextBox
    Friend WithEvents TxtCost As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents BtnPostInv As System.Windows.Forms.Button
    ''' <summary>
    ''' Setting Value outside the range from Minimum to Maximum throws ArgumentOutOfRangeException,
    ''' so a value such as a profit figure has to be clamped before it is assigned.
    ''' </summary>
    Friend WithEvents PBarProfit As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtEnterSerialNo As System.Windows.Forms.TextBox
    Friend WithEvents BtnClearSerials As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents BtnRefund As System.Windows.Forms.Button
    Friend WithEvents PnlPreInv As System.Windows.Forms.Panel
    Friend WithEvents GrpBoxCredLim As System.Windows.Forms.GroupBox
    Friend WithEvents LblAccBal As System.Windows.Forms.Label
    Friend WithEvents LblCredLim As System.Windows.Forms.Label
    Friend WithEvents LblTotals As System.Windows.Forms.Label
    Friend WithEvents LblCreditLimit As System.Windows.Forms.Label
    Friend WithEvents LblAccBalance As System.Windows.Forms.Label
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, every Interval milliseconds, only while
    ''' Enabled is True.
    ''' </summary>
    Friend WithEvents TimerCredLim As System.Windows.Forms.Timer
    Friend WithEvents BtnDelItem As System.Windows.Forms.Button
    Friend WithEvents BtnItemInfo As System.Windows.Forms.Button
    Friend WithEvents BtnNewItem As System.Windows.Forms.Button
    Friend WithEvents BtnCloseDescription As System.Windows.Forms.Button
    Friend WithEvents BtnCloseCategory As System.Windows.Forms.Button
    Friend WithEvents TTInvoice As System.Windows.Forms.ToolTip
    Friend WithEvents TcpPayments As System.Windows.Forms.TabPage
    Friend WithEvents LstBoxPaymentMethods As System.Windows.Forms.ListBox
    Friend WithEvents LblAmountDue As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtAmountPaid As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents BtnRemovePayment As System.Windows.Forms.Button
    Friend WithEvents BtnEnterPayment As System.Windows.Forms.Button
    Friend WithEvents DtgPayments As System.Windows.Forms.DataGridView
    Friend WithEvents TxtChequeNo As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Lbl500 As System.Windows.Forms.Label
    Friend WithEvents Lbl0 As System.Windows.Forms.Label
    Friend WithEvents BtnEmailCust As System.Windows.Forms.Button
    Friend WithEvents TcpText As System.Windows.Forms.TabPage
    Friend WithEvents BtnSaveText As System.Windows.Forms.Button
    Friend WithEvents CmbBoxInvText As System.Windows.Forms.ComboBox
    Friend WithEvents TxtInvText As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BtnDeleteText As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents BtnClearInvText As System.Windows.Forms.Button
    Friend WithEvents TcpCoup As System.Windows.Forms.TabPage
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtCoupHeader As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtCoupLine3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCoupLine2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCoupLine1 As System.Windows.Forms.TextBox
    Friend WithEvents BtnSaveCoupon As System.Windows.Forms.Button
    Friend WithEvents BtnClearCoupText As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscount As System.Windows.Forms.TextBox
    Friend WithEvents LblDiscount As System.Windows.Forms.Label
    Friend WithEvents TxtProfPercent As System.Windows.Forms.TextBox
    Friend WithEvents TxtDiscPercent As System.Windows.Forms.TextBox
    Friend WithEvents LblPercent As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents GrpBoxTax As System.Windows.Forms.GroupBox
    Friend WithEvents PnlNewInvVids As System.Windows.Forms.Panel
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents LnkNewInvoice2 As System.Windows.Forms.LinkLabel
    Friend WithEvents CmbBoxViewList As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' These are per-instance values that start as Nothing for the strings and 0 for the integer.
    ''' </summary>
    Private PostcodeAccountInfo As String
    Private ShowResultsX As Integer
    Private FilterInvoicesBy As String

#Region " Propeties & Variables "
    ''' <summary>
    ''' Shared, so one number serves all instances and starts at 0. A second open invoice form
    ''' overwrites it for the first.
    ''' </summary>
    Public Shared InvNo As Integer
    Public Shared InvIdNo As Integer
    Public Shared AccNo As String
    Public Shared IncCost As Double
    ''' <summary>
    ''' Dim at class level declares Private fields. All three are Strings, so each one starts as
    ''' Nothing and must be converted, for example with CDbl, before it is added.
    ''' </summary>
    Dim Tax1Total, Tax2Total, Tax3Total As String
    ''' <summary>
    ''' These are typed Object, so Option Strict rejects late-bound member calls on them and needs a
    ''' cast such as CStr or CInt before use.
    ''' </summary>
    Public Shared ConIDNo As Object
    Public Shared TAXExempt As Object
    Private FoundPostCode As String
    Private AccNoStart As Object
    Private ConAccNo As Object
    ''' <summary>
    ''' These running Double totals start at 0 for each new form.
    ''' </summary>
    Private Total As Double
    Private VATTotal As Double
    Private Cost As Double
    ''' <summary>
    ''' Each of these Object fields starts as Nothing, and CInt(Nothing) gives 0, so a first
    ''' conversion of MaxRows or PageNo yields 0 rather than an error.
    ''' </summary>
    Private RowLocation As Object
    Private MaxRows As Object
    Private PageNo As Object
    Private Row As Object
    Private InvUpdate As Object
    ''' <summary>
    ''' This Double starts at 0 for each new form.
    ''' </summary>
    Private Remaining As Double
    ''' <summary>
    ''' Paid (a currency amount, so a Double) and PartPaid are per-instance and start at 0.
    ''' Unlike InvNo, they are not shared.
    ''' </summary>
    Private Paid As Double
    Private PartPaid As Integer
    ''' <summary>
    ''' A Const is implicitly Shared, so it can be read as FrmInvoice.StatusOpen without an
    ''' instance. Its value is fixed at 0.
    ''' </summary>
    Public Const StatusOpen As Integer = 0
    ''' <summary>
    ''' These per-instance Double totals start at 0 for each new form.
    ''' </summary>
    Private SellTotal As Double
    Private TAXTotal As Double
    Private SellIncTotal As Double
    ''' <summary>
    ''' This field is typed Object, starts as Nothing and needs an explicit conversion under Option
    ''' Strict before it is tested.
    ''' </summary>
    Private ReloadPage As Object

#End Region

End Class

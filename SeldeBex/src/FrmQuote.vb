' Partial Windows Forms class for the quote screen, holding the designer-declared controls,
' disposal of the component container, and a set of totals, paging and lookup state fields; the
' static fields are shared across every instance and reachable from other code without a form
' reference.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmQuote
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit dispose, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents BtnTextSpace As System.Windows.Forms.Button
    Friend WithEvents LblDoubleClickWarning As System.Windows.Forms.Label
    Friend WithEvents TxtSearchDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TimerSearch As System.Windows.Forms.Timer
    Friend WithEvents CmbBoxViewList As System.Windows.Forms.ComboBox

#Region "DECLERATIONS"

    Private PostcodeAccountInfo As String
    Private ShowResultsX As Integer
    Private FilterQuotesBy As String

    ''' <summary>
    ''' Shared fields keep one value for all instances, so opening a second quote form overwrites
    ''' these.
    ''' </summary>
    Public Shared QuoIdNo As Integer
    Public Shared AccNo As String
    Public Shared IncCost As Double

    ''' <summary>
    ''' Integer 0 assigned to String converts implicitly, so each starts as "0".
    ''' </summary>
    Private Tax1Total As String = 0
    Private Tax2Total As String = 0
    Private Tax3Total As String = 0

    Public Shared ConIDNo As Object
    Public Shared TAXExempt As Object
    Public Shared GTotal As Object
    Private FoundPostCode As String = Nothing

    Private AccNoStart As Object = Nothing
    Private ConAccNo As Object = Nothing
    Private Total As Double
    Private VATTotal As Double
    Private Cost As Double

    Private RowLocation As Object = 280
    Private MaxRows As Object = 0
    Private PageNo As Object = 0
    Private Items As Object = 0
    Private Row As Object = 0
    Private QuoUpdate As Object = "NO"
    Private Remaining As String

    Private SellTotal As Double
    Private TAXTotal As Double
    Private SellIncTotal As Double
    Private Invoiced As String

    Private ReloadPage As Object = False

#End Region

    ''' <summary>
    ''' Controls are created here, so they exist only after construction finishes.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

' Designer half of a partial Windows Forms class that declares the form's controls and some
' private state. The constructor builds the form through InitializeComponent, and Dispose releases
' the designer's component container before the base form cleans up. The labels cover twelve
' monthly totals, a chart total, date range labels, and invoice and purchase-order counts, gross,
' paid, tax and net figures. Private fields hold filter text, graph totals and one value per
' month.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmAccounts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field stays Nothing
    ''' until it is assigned there.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True; on the finalizer path they
        ' are left alone, and components may be Nothing if no component was added to it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases so the base form still frees its window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields let Handles clauses attach event handlers, and assigning a new control to
    ''' a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents LblMid As System.Windows.Forms.Label
    Friend WithEvents CmbBoxYear As System.Windows.Forms.ComboBox
    Friend WithEvents PicBoxBarWidth As System.Windows.Forms.PictureBox
    Friend WithEvents LblJanTotal As System.Windows.Forms.Label
    ''' <summary>
    ''' The February total label uses the Lb prefix, unlike the other eleven month labels, so code
    ''' must refer to it by this exact name.
    ''' </summary>
    Friend WithEvents LbFebTotal As System.Windows.Forms.Label
    Friend WithEvents LblJunTotal As System.Windows.Forms.Label
    Friend WithEvents LblMayTotal As System.Windows.Forms.Label
    Friend WithEvents LblAprTotal As System.Windows.Forms.Label
    Friend WithEvents LblMarTotal As System.Windows.Forms.Label
    Friend WithEvents LblSepTotal As System.Windows.Forms.Label
    Friend WithEvents LblAugTotal As System.Windows.Forms.Label
    Friend WithEvents LblJulTotal As System.Windows.Forms.Label
    Friend WithEvents LblDecTotal As System.Windows.Forms.Label
    Friend WithEvents LblNovTotal As System.Windows.Forms.Label
    Friend WithEvents LblOctTotal As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LblStartDate As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LblStopDate As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TcpSummary As System.Windows.Forms.TabPage
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LblInvCount As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LblInvPaidCount As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents LblInvPaid As System.Windows.Forms.Label
    Friend WithEvents LblInvGross As System.Windows.Forms.Label
    Friend WithEvents LblPOCount As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LblPOGross As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LblPOPaid As System.Windows.Forms.Label
    Friend WithEvents LblPOPaidCount As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents LblInf3 As System.Windows.Forms.Label
    Friend WithEvents LblInf1 As System.Windows.Forms.Label
    Friend WithEvents LblInf2 As System.Windows.Forms.Label
    Friend WithEvents LblInf4 As System.Windows.Forms.Label
    Friend WithEvents LblInvoicesTAXTotal As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents LblPOTAXTotal As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents LblInvNet As System.Windows.Forms.Label
    Friend WithEvents LblPONet As System.Windows.Forms.Label
    Friend WithEvents LblChartTotal As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label

#Region "Variables"

    ''' <summary>
    ''' Filter criteria held as plain strings for the lifetime of the form.
    ''' </summary>
    Private FilterPaymentsBy As String
    Private FilterTotals As String

    ''' <summary>
    ''' GraphGrossTotal and MaxValue are Integer, so any fractional amount stored in them is
    ''' rounded.
    ''' </summary>
    Private GraphGrossTotal As Integer
    Private MonthTotal As String
    Private MaxValue As Integer

    ''' <summary>
    ''' Month values typed as Object are late bound, so arithmetic on them compiles only with Option
    ''' Strict Off and is resolved at run time.
    ''' </summary>
    Private Jan As Object
    Private Feb As Object
    Private Mar As Object
    Private Apr As Object
    Private May As Object
    Private Jun As Object
    Private Jul As Object
    Private Aug As Object
    Private Sep As Object
    Private Oct As Object
    Private Nov As Object
    Private Dec As Object

    ''' <summary>
    ''' Unlike GraphGrossTotal, this graph total is held as text.
    ''' </summary>
    Private GraphTotal As String

#End Region

End Class

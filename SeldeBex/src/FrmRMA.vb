' Declares a Windows Forms form's controls, a tooltip, a timer and a print dialog, along with
' private counters and identifier fields. The constructor runs InitializeComponent, and Dispose
' releases the components container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmRMA
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the partial class bind to these controls, and
    ''' assigning a new control instance to a field rewires those handlers automatically.
    ''' </summary>
    Friend WithEvents BtnCloseDescription As System.Windows.Forms.Button
    Friend WithEvents DtgDescription As System.Windows.Forms.DataGridView
    Friend WithEvents TxtSuppRMANo As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerialNo As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents CmbBoxCondition As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents TxtSell As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtCost As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtStkCode As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtYourRef As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents LblCustTaxName As System.Windows.Forms.Label
    Friend WithEvents LblSuppTaxName As System.Windows.Forms.Label
    Friend WithEvents TTRMA As System.Windows.Forms.ToolTip
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents TimerChkDate As System.Windows.Forms.Timer
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents RTBDetails As System.Windows.Forms.RichTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DtgRMAList As DataGridView
    Friend WithEvents LblRMADescription As Label

    ''' <summary>
    ''' Dim at class level makes these private instance fields, so each form instance starts with
    ''' its own copy of these initial values.
    ''' </summary>
    Dim FilterRMABy As String = Nothing
    Dim POIdNo, InvIdNo, RMAIdNo As String
    ''' <summary>
    ''' These are typed As Object, so the numbers and the Boolean are stored boxed rather than as
    ''' typed values.
    ''' </summary>
    Dim RowLocation As Object = 280
    Dim MaxRows As Object = 0
    Dim PageNo As Object = 0
    Dim Items As Object = 0
    Dim Row As Object = 0
    Dim ReloadPage As Object = False

    ''' <summary>
    ''' InitializeComponent must run first, because every control field stays Nothing until it has
    ''' been called.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the disposing path releases the container's components, and components stays
        ' Nothing when nothing was added to it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form itself and its child controls are always
        ' released.
        MyBase.Dispose(disposing)
    End Sub
End Class

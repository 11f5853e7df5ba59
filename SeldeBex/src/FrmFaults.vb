' Declares part of a Windows Forms window: its designer-placed labels, text box and button, a
' database connection, and private and shared fields. It also overrides Dispose to release the
' designer's component container.
Option Explicit On
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmFaults
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TxtSpareInfo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnAccInfo As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label

    ''' <summary>
    ''' The connection object exists from construction but has no connection string set here.
    ''' </summary>
    Private myConnection As New OleDbConnection
    Dim FilterFaultsBy As String = Nothing
    ''' <summary>
    ''' Shared fields hold one value for all instances of the form and are reachable through the
    ''' class name.
    ''' </summary>
    Public Shared ConIdNo, ConAccNo, ConTelNo, AllocIdNo, AllocAccNo As Object
    Public Shared FaultIdNo As Object
    ''' <summary>
    ''' Declared As Object, so these fields hold boxed values, starting here at 280, 0 and False.
    ''' </summary>
    Private RowLocation As Object = 280
    Private MaxRows As Object = 0
    Private PageNo As Object = 0
    Private Items As Object = 0
    Private Row As Object = 0
    Dim DA As OleDbDataAdapter
    Private ReloadPage As Object = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose, and only if the container was
        ' created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class

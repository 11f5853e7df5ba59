Imports System.Data.OleDb

Partial Public Class FrmContacts
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim myConnection As New OleDbConnection

    ''' <summary>
    ''' These fields are Object, so arithmetic and comparisons on them are late-bound and compile
    ''' only with Option Strict Off.
    ''' </summary>
    Dim RowLocation As Object = 280          '= Start Location of Rows
    Dim MaxRows As Object = 0                '= Maximum number of rows on Page
    Dim PageNo As Object = 0                 '= Page No
    Dim Items As Object = 0                  '= No of items in total in recordset
    Dim Row As Object = 0                    '= Loop Counter that is reset every page display
    Dim ReloadPage As Object = False         '= True when page needs to be reloaded to show new page

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' On the finalizer path disposing is False and managed objects must not be touched;
        ' components stays Nothing when the designer added nothing that needs disposal.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class

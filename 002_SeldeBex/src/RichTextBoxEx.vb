Imports System.Drawing.Printing

Public Class RichTextBoxEx
    Inherits RichTextBox

    Public Shared Property StartPrinting As Integer

    Public Function FormatRange(ByVal measureOnly As Boolean, ByVal e As PrintPageEventArgs, ByVal charFrom As Integer, ByVal charTo As Integer) As Integer
        Return charTo
    End Function

    Public Sub SetSelectionBold(ByVal bold As Boolean)
    End Sub

    Public Sub SetSelectionItalic(ByVal italic As Boolean)
    End Sub

    Public Sub SetSelectionUnderlined(ByVal underlined As Boolean)
    End Sub

    Public Sub SetSelectionFont(ByVal face As String)
    End Sub

    Public Sub SetSelectionSize(ByVal size As Integer)
    End Sub

End Class

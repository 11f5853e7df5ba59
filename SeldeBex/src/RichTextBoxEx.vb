Imports System.Drawing.Printing

''' <summary>
''' A RichTextBox that prints its own formatted text into a page (Mono's RichTextBox has no FormatRange) and changes
''' one font attribute of the selection at a time, keeping the others.
''' </summary>
Public Class RichTextBoxEx
    Inherits RichTextBox

    ' Where the printed text begins, below the page's top margin. Callers set it just before FormatRange.
    Public Shared Property StartPrinting As Integer

    ' A run of text of one font and colour within one line (or one line break), or a word, space or line break of it.
    Private Class Piece
        Public Start, Length As Integer, Font As Font, Color As Color, Align As HorizontalAlignment, Width As Single
    End Class

    Private Shared Function IsBreak(ByVal c As Char) As Boolean
        Return c = vbCr OrElse c = vbLf
    End Function

    ' The runs of charFrom..charTo, read character by character through the selection, which is put back after.
    ' Mono formats a selection that crosses a line end one character too far, so a run never crosses one. Its
    ' SelectionLength can count one too many at the end of a wrapped line of a shown box; the selected text is right.
    Private Function GetRuns(ByVal charFrom As Integer, ByVal charTo As Integer) As List(Of Piece)
        Dim runs As New List(Of Piece), last As Piece = Nothing, txt As String = Text
        Dim selStart As Integer = SelectionStart, selLength As Integer = SelectedText.Length
        For i As Integer = Math.Max(charFrom, 0) To Math.Min(charTo, txt.Length) - 1
            Me.Select(i, 1)
            Dim f As Font = SelectionFont, c As Color = SelectionColor
            If f Is Nothing OrElse c.IsEmpty Then
                ' A line break, or on a shown box the last character of a wrapped line, reads as mixed: it takes the
                ' format of the character before it.
                f = If(last Is Nothing, Font, last.Font)
                c = If(last Is Nothing, ForeColor, last.Color)
            End If
            If last Is Nothing OrElse IsBreak(txt(i)) OrElse IsBreak(txt(i - 1)) OrElse Not last.Font.Equals(f) OrElse last.Color <> c Then
                Dim run As New Piece With {.Start = i, .Font = f, .Color = c}
                If last Is Nothing OrElse IsBreak(txt(i - 1)) Then
                    Me.Select(i, 0)
                    run.Align = SelectionAlignment
                Else
                    run.Align = last.Align
                End If
                last = run
                runs.Add(run)
            End If
            last.Length += 1
        Next
        Me.Select(selStart, selLength)
        Return runs
    End Function

    ' Mono's RichTextBox throws a NullReferenceException reading or setting the alignment from inside the wrapped
    ' lines of the first paragraph. From the start of the paragraph the selection begins in it works, and covers
    ' the same paragraphs, so the selection is moved there for the call and put back after.
    Public Shadows Property SelectionAlignment As HorizontalAlignment
        Get
            Dim selStart As Integer = SelectionStart, selLength As Integer = SelectedText.Length
            Me.Select(ParagraphStart(selStart), selLength + selStart - ParagraphStart(selStart))
            Dim align As HorizontalAlignment = MyBase.SelectionAlignment
            Me.Select(selStart, selLength)
            Return align
        End Get
        Set(ByVal value As HorizontalAlignment)
            Dim selStart As Integer = SelectionStart, selLength As Integer = SelectedText.Length
            Me.Select(ParagraphStart(selStart), selLength + selStart - ParagraphStart(selStart))
            MyBase.SelectionAlignment = value
            Me.Select(selStart, selLength)
        End Set
    End Property

    Private Function ParagraphStart(ByVal index As Integer) As Integer
        If index = 0 Then Return 0
        Return Text.LastIndexOfAny({CChar(vbCr), CChar(vbLf)}, index - 1) + 1
    End Function

    ''' <summary>
    ''' Draws characters charFrom..charTo word-wrapped within e.MarginBounds, from StartPrinting below its top down to
    ''' its bottom, each run in its own font and colour, lines on a common baseline and aligned as in the box.
    ''' Returns the first character not printed (charTo when all of it fitted). measureOnly measures without drawing.
    ''' </summary>
    Public Function FormatRange(ByVal measureOnly As Boolean, ByVal e As PrintPageEventArgs, ByVal charFrom As Integer, ByVal charTo As Integer) As Integer
        Dim g As Graphics = e.Graphics, area As Rectangle = e.MarginBounds, txt As String = Text
        Dim fmt As New StringFormat(StringFormat.GenericTypographic)
        fmt.FormatFlags = fmt.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces
        Dim show = Function(p As Piece) txt.Substring(p.Start, p.Length).Replace(vbTab, "    ")
        Dim ascent = Function(f As Font) f.GetHeight(g) * f.FontFamily.GetCellAscent(f.Style) / f.FontFamily.GetLineSpacing(f.Style)

        ' Cut the runs into words, spaces and line breaks (a CR LF pair counts as one), each measured in its font.
        Dim parts As New List(Of Piece)
        For Each run As Piece In GetRuns(charFrom, charTo)
            Dim i As Integer = run.Start
            Do While i < run.Start + run.Length
                Dim j As Integer = i + 1
                If Not IsBreak(txt(i)) Then
                    Do While j < run.Start + run.Length AndAlso Char.IsWhiteSpace(txt(j)) = Char.IsWhiteSpace(txt(i))
                        j += 1
                    Loop
                End If
                If Not (txt(i) = vbLf AndAlso i > 0 AndAlso txt(i - 1) = vbCr) Then
                    Dim p As New Piece With {.Start = i, .Length = j - i, .Font = run.Font, .Color = run.Color, .Align = run.Align}
                    If Not IsBreak(txt(i)) Then p.Width = g.MeasureString(show(p), p.Font, PointF.Empty, fmt).Width
                    parts.Add(p)
                End If
                i = j
            Loop
        Next

        Dim y As Single = area.Top + StartPrinting, k As Integer = 0
        Do While k < parts.Count
            ' Fill one line from part k: it ends at a line break (taken with it) or, when a word would cross the
            ' right margin, after the last space before that word. A word wider than the whole line is cut.
            Dim n As Integer = k, x As Single = 0, wrapAt As Integer = -1
            Do While n < parts.Count
                Dim p As Piece = parts(n)
                If IsBreak(txt(p.Start)) Then
                    n += 1
                    Exit Do
                End If
                If Not Char.IsWhiteSpace(txt(p.Start)) AndAlso x + p.Width > area.Width Then
                    If wrapAt > k Then n = wrapAt
                    If n > k Then Exit Do
                    Dim rest As New Piece With {.Start = p.Start, .Length = p.Length, .Font = p.Font, .Color = p.Color, .Align = p.Align}
                    Do While p.Length > 1 AndAlso p.Width > area.Width
                        p.Length -= 1
                        p.Width = g.MeasureString(show(p), p.Font, PointF.Empty, fmt).Width
                    Loop
                    rest.Start += p.Length
                    rest.Length -= p.Length
                    rest.Width = g.MeasureString(show(rest), rest.Font, PointF.Empty, fmt).Width
                    If rest.Length > 0 Then parts.Insert(n + 1, rest)
                End If
                x += p.Width
                n += 1
                If Char.IsWhiteSpace(txt(p.Start)) Then wrapAt = n
            Loop

            ' The line's height and baseline come from its largest font; its width and drawing leave out trailing spaces.
            Dim height As Single = 0, baseline As Single = 0, width As Single = 0
            For m As Integer = k To n - 1
                height = Math.Max(height, parts(m).Font.GetHeight(g))
                baseline = Math.Max(baseline, ascent(parts(m).Font))
            Next
            If y + height > area.Bottom Then
                ' Only spaces and line breaks left over are not worth another page.
                For m As Integer = k To parts.Count - 1
                    If Not Char.IsWhiteSpace(txt(parts(m).Start)) Then Return parts(k).Start
                Next
                Return charTo
            End If
            Dim last As Integer = k - 1
            x = 0
            For m As Integer = k To n - 1
                x += parts(m).Width
                If Not Char.IsWhiteSpace(txt(parts(m).Start)) Then width = x : last = m
            Next
            If Not measureOnly Then
                x = area.Left
                If parts(k).Align = HorizontalAlignment.Center Then x += (area.Width - width) / 2
                If parts(k).Align = HorizontalAlignment.Right Then x += area.Width - width
                For m As Integer = k To last
                    Dim p As Piece = parts(m)
                    Using b As New SolidBrush(p.Color)
                        g.DrawString(show(p), p.Font, b, x, y + baseline - ascent(p.Font), fmt)
                    End Using
                    x += p.Width
                Next
            End If
            y += height
            k = n
        Loop
        Return charTo
    End Function

    ' Gives each run of the selection the font that change makes of its own one. An empty selection sets the
    ' font at the caret.
    Private Sub ChangeSelectionFont(ByVal change As Func(Of Font, Font))
        Dim selStart As Integer = SelectionStart, selLength As Integer = SelectedText.Length
        If selLength = 0 Then
            SelectionFont = change(If(SelectionFont, Font))
            Return
        End If
        For Each run As Piece In GetRuns(selStart, selStart + selLength)
            If Not IsBreak(Text(run.Start)) Then
                Me.Select(run.Start, run.Length)
                SelectionFont = change(run.Font)
            End If
        Next
        Me.Select(selStart, selLength)
    End Sub

    Private Sub SetSelectionStyle(ByVal style As FontStyle, ByVal value As Boolean)
        ChangeSelectionFont(Function(f) New Font(f, If(value, f.Style Or style, f.Style And Not style)))
    End Sub

    Public Sub SetSelectionBold(ByVal bold As Boolean)
        SetSelectionStyle(FontStyle.Bold, bold)
    End Sub

    Public Sub SetSelectionItalic(ByVal italic As Boolean)
        SetSelectionStyle(FontStyle.Italic, italic)
    End Sub

    Public Sub SetSelectionUnderlined(ByVal underlined As Boolean)
        SetSelectionStyle(FontStyle.Underline, underlined)
    End Sub

    Public Sub SetSelectionFont(ByVal face As String)
        ChangeSelectionFont(Function(f) New Font(face, f.Size, f.Style, f.Unit))
    End Sub

    Public Sub SetSelectionSize(ByVal size As Integer)
        ChangeSelectionFont(Function(f) New Font(f.FontFamily, size, f.Style, f.Unit))
    End Sub

End Class

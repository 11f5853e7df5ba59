' Stand-in for the PDFCreatorPilot2 COM PDF engine (outside code, not available here).
' Only the members the print forms call. Coordinates are points on an A4 page, 0,0 top-left, y downward;
' text is placed by its top edge. The drawing is handed on to PdfSharpCore; "Arial" (the only font the
' callers name) is taken from Liberation Sans (Debian fonts-liberation, metric-compatible with Arial),
' else DejaVu Sans, else the Windows font folder.
Imports System.IO
Imports PdfSharpCore.Drawing
Imports PdfSharpCore.Fonts
Imports PdfSharpCore.Pdf

Namespace Global.PDFCreatorPilot2

    ''' <summary>
    ''' The only compression the callers pass; AddImageFromFilename accepts it and does not act on
    ''' it.
    ''' </summary>
    Public Enum TxImageCompressionType
        itFlate = 0
    End Enum

    ''' <summary>
    ''' The engine members the print forms call. piPDFDocumentClass implements each one by drawing
    ''' through PdfSharpCore, in points, with y growing downward from the top-left corner of an A4
    ''' page.
    ''' </summary>
    Public Interface IpiPDFDocument2
        Property AutoLaunch As Boolean
        Property FileName As String
        Sub StartEngine(ByVal Name As String, ByVal Key As String)
        Sub BeginDoc()
        Sub EndDoc()
        Sub NewPage()
        Function AddImageFromFilename(ByVal FileName As String, Optional ByVal Compression As TxImageCompressionType = TxImageCompressionType.itFlate) As Integer
        Sub PDFPAGE_ShowImage(ByVal ImageIndex As Integer, ByVal X As Double, ByVal Y As Double, ByVal Width As Double, ByVal Height As Double, Optional ByVal Angle As Double = 0)
        Sub PDFPAGE_SetActiveFont(ByVal FontName As String, ByVal Bold As Boolean, ByVal Italic As Boolean, ByVal Underline As Boolean, ByVal StrikeOut As Boolean, ByVal Size As Double, Optional ByVal Charset As Integer = 0)
        Sub PDFPAGE_TextOut(ByVal X As Double, ByVal Y As Double, ByVal Angle As Double, ByVal Text As String)
        Sub PDFPAGE_TextBox(ByVal Left As Double, ByVal Top As Double, ByVal Right As Double, ByVal Bottom As Double, ByVal Text As String, ByVal Alignment As Integer, Optional ByVal Flags As Integer = 0)
        Sub PDFPAGE_UnicodeTextOutBox(ByVal X As Double, ByVal Y As Double, ByVal LineHeight As Double, ByVal Width As Double, ByVal Height As Double, ByVal Text As String)
    End Interface

    ''' <summary>
    ''' The methods share this state: Doc is the open document, Gfx draws on its newest page,
    ''' ActiveFont is the font every text call uses, and Images holds the pictures at the indices
    ''' AddImageFromFilename returned. Calls must come as BeginDoc, then drawing (with NewPage
    ''' between pages), then EndDoc.
    ''' </summary>
    Public Class piPDFDocumentClass
        Implements IpiPDFDocument2
        Private Doc As PdfDocument
        Private Gfx As XGraphics
        Private ActiveFont As XFont
        Private ReadOnly Images As New List(Of XImage)

        ''' <summary>
        ''' Runs once, before the first instance is used, so the resolver is in place before
        ''' BeginDoc builds any XFont.
        ''' </summary>
        Shared Sub New()
            GlobalFontSettings.FontResolver = New ArialResolver
        End Sub

        ''' <summary>
        ''' Only EndDoc reads these: FileName is where the document is written, and AutoLaunch says
        ''' whether it is opened afterwards.
        ''' </summary>
        Public Property AutoLaunch As Boolean Implements IpiPDFDocument2.AutoLaunch
        Public Property FileName As String Implements IpiPDFDocument2.FileName

        ' The engine's own registration; not a licence check of the program.
        Public Sub StartEngine(ByVal Name As String, ByVal Key As String) Implements IpiPDFDocument2.StartEngine
        End Sub

        Public Sub BeginDoc() Implements IpiPDFDocument2.BeginDoc
            Doc = New PdfDocument
            ' Image indices start again at 0 for each document.
            Images.Clear()
            ' A default font, so text drawn before any SetActiveFont call still has one: Arial, 10
            ' points, plain.
            PDFPAGE_SetActiveFont("Arial", False, False, False, False, 10)
            ' The first page is opened here, so callers call NewPage only for the second and later
            ' pages.
            NewPage()
        End Sub

        Public Sub NewPage() Implements IpiPDFDocument2.NewPage
            ' Disposing the previous page's graphics ends drawing on that page; later calls draw
            ' only on the new one.
            If Gfx IsNot Nothing Then Gfx.Dispose()
            Dim Page As PdfPage = Doc.AddPage()
            Page.Size = PdfSharpCore.PageSize.A4
            Gfx = XGraphics.FromPdfPage(Page)
        End Sub

        ' Writes the file at FileName; AutoLaunch opens it in the viewer afterwards.
        Public Sub EndDoc() Implements IpiPDFDocument2.EndDoc
            ' The last page's graphics are disposed before saving so that its content is written
            ' with the document. Gfx is cleared so that it is not disposed a second time.
            Gfx.Dispose()
            Gfx = Nothing
            ' FileMode.Create replaces any file of that name. Save is told to leave the stream
            ' open, and the Using block closes it.
            Using Stream As New FileStream(FileName, FileMode.Create, FileAccess.Write)
                Doc.Save(Stream, False)
            End Using
            Doc.Dispose()
            If AutoLaunch Then Process.Start(FileName)
        End Sub

        ' Returns the index that PDFPAGE_ShowImage takes.
        Public Function AddImageFromFilename(ByVal FileName As String, Optional ByVal Compression As TxImageCompressionType = TxImageCompressionType.itFlate) As Integer Implements IpiPDFDocument2.AddImageFromFilename
            ' Backslashes are turned into the platform's separator, so "img\logo.png" opens as
            ' img/logo.png where the separator is "/". The returned index is the image's position
            ' in Images: 0 for a document's first image, 1 for the next.
            Images.Add(XImage.FromFile(FileName.Replace("\", Path.DirectorySeparatorChar)))
            Return Images.Count - 1
        End Function

        Public Sub PDFPAGE_ShowImage(ByVal ImageIndex As Integer, ByVal X As Double, ByVal Y As Double, ByVal Width As Double, ByVal Height As Double, Optional ByVal Angle As Double = 0) Implements IpiPDFDocument2.PDFPAGE_ShowImage
            ' Save/Restore limits the rotation to this image. The angle is negated and the image
            ' turned about X,Y, its top-left corner, so with y downward a positive Angle turns
            ' counter-clockwise.
            Dim State As XGraphicsState = Gfx.Save()
            Gfx.RotateAtTransform(-Angle, New XPoint(X, Y))
            Gfx.DrawImage(Images(ImageIndex), X, Y, Width, Height)
            Gfx.Restore(State)
        End Sub

        Public Sub PDFPAGE_SetActiveFont(ByVal FontName As String, ByVal Bold As Boolean, ByVal Italic As Boolean, ByVal Underline As Boolean, ByVal StrikeOut As Boolean, ByVal Size As Double, Optional ByVal Charset As Integer = 0) Implements IpiPDFDocument2.PDFPAGE_SetActiveFont
            ' Each True flag adds its XFontStyle bit; with all four False the style is 0, the
            ' regular face. Charset is not used.
            Dim Style As XFontStyle = If(Bold, XFontStyle.Bold, 0) Or If(Italic, XFontStyle.Italic, 0) Or If(Underline, XFontStyle.Underline, 0) Or If(StrikeOut, XFontStyle.Strikeout, 0)
            ' Unicode encoding lets any character the font has be drawn, £ for example. FontName
            ' goes to ArialResolver, which serves the same faces for every family.
            ActiveFont = New XFont(FontName, Size, Style, New XPdfFontOptions(PdfFontEncoding.Unicode))
        End Sub

        Public Sub PDFPAGE_TextOut(ByVal X As Double, ByVal Y As Double, ByVal Angle As Double, ByVal Text As String) Implements IpiPDFDocument2.PDFPAGE_TextOut
            ' A zero-size box with TopLeft puts the text's top-left corner at X,Y.
            DrawText(Text, New XRect(X, Y, 0, 0), XStringFormats.TopLeft, Angle)
        End Sub

        ' Alignment 0 left, 1 centre, 2 right within Left..Right; the callers give Left = Right, so the
        ' text starts at, is centred on or ends at that x.
        Public Sub PDFPAGE_TextBox(ByVal Left As Double, ByVal Top As Double, ByVal Right As Double, ByVal Bottom As Double, ByVal Text As String, ByVal Alignment As Integer, Optional ByVal Flags As Integer = 0) Implements IpiPDFDocument2.PDFPAGE_TextBox
            ' Any Alignment other than 1 or 2 falls back to left.
            Dim Format As XStringFormat = If(Alignment = 1, XStringFormats.TopCenter, If(Alignment = 2, XStringFormats.TopRight, XStringFormats.TopLeft))
            ' When Left = Right the box has no width, so TopCenter centres the text on that x and
            ' TopRight ends the text there.
            DrawText(Text, New XRect(New XPoint(Left, Top), New XPoint(Right, Bottom)), Format, 0)
        End Sub

        ' Multi-line text from X,Y: breaks at CR/LF and wraps words at Width, one line every LineHeight
        ' points, no lower than Y + Height.
        Public Sub PDFPAGE_UnicodeTextOutBox(ByVal X As Double, ByVal Y As Double, ByVal LineHeight As Double, ByVal Width As Double, ByVal Height As Double, ByVal Text As String) Implements IpiPDFDocument2.PDFPAGE_UnicodeTextOutBox
            ' Nothing or an empty string draws nothing.
            If String.IsNullOrEmpty(Text) Then Exit Sub
            Dim Top As Double = Y
            ' CRLF and lone CR are first turned into LF, so each kind of line ending starts a
            ' paragraph: "a", CRLF, "b", CR, "c" gives a, b and c.
            For Each Para As String In Text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(CChar(vbLf))
                Dim Line As String = ""
                For Each Word As String In Para.Split(" "c)
                    ' A word joins the line while the line with it still fits Width. The first
                    ' word of a line goes on however wide it is, so a word too long for Width is
                    ' drawn past it rather than lost.
                    If Line <> "" AndAlso Gfx.MeasureString(Line & " " & Word, ActiveFont).Width > Width Then
                        ' A line is drawn only if its whole height fits above Y + Height, and the
                        ' first line that does not fit ends the text. With Y 100, Height 30 and
                        ' LineHeight 12, lines at 100 and 112 fit; a third at 124 would reach 136
                        ' > 130 and is dropped.
                        If Top + LineHeight > Y + Height Then Exit Sub
                        DrawText(Line, New XRect(X, Top, 0, 0), XStringFormats.TopLeft, 0)
                        Top += LineHeight
                        Line = Word
                    Else
                        Line = If(Line = "", Word, Line & " " & Word)
                    End If
                Next
                ' The paragraph's last line is checked and drawn the same way. An empty paragraph
                ' (a blank line) draws nothing in DrawText but still moves Top down one line.
                If Top + LineHeight > Y + Height Then Exit Sub
                DrawText(Line, New XRect(X, Top, 0, 0), XStringFormats.TopLeft, 0)
                Top += LineHeight
            Next
        End Sub

        Private Sub DrawText(ByVal Text As String, ByVal Box As XRect, ByVal Format As XStringFormat, ByVal Angle As Double)
            ' Empty text is skipped here, so callers need not check for it.
            If String.IsNullOrEmpty(Text) Then Exit Sub
            Dim State As XGraphicsState = Gfx.Save()
            ' Turning about the box's top-left corner rotates the text about the point it is
            ' placed at; Save/Restore keeps the turn from reaching later drawing.
            Gfx.RotateAtTransform(-Angle, Box.TopLeft)
            Gfx.DrawString(Text, ActiveFont, XBrushes.Black, Box, Format)
            Gfx.Restore(State)
        End Sub
    End Class

    ''' <summary>
    ''' Adds nothing: the same engine under the class name the callers create.
    ''' </summary>
    Public Class piPDFDocument
        Inherits piPDFDocumentClass
    End Class

    ' Any family name is served by an Arial-like face: Liberation Sans, DejaVu Sans or Windows Arial.
    Friend Class ArialResolver
        Implements IFontResolver

        ''' <summary>
        ''' One row per style, in the order of ResolveTypeface's face names: regular, bold, italic,
        ''' bold italic. Each row lists candidate files, tried in order. Path.Combine keeps the
        ''' absolute paths as they are; the bare file names are looked for in the system fonts
        ''' folder.
        ''' </summary>
        Private Shared ReadOnly Faces As String()() = {
            New String() {"/usr/share/fonts/truetype/liberation/LiberationSans-Regular.ttf", "/usr/share/fonts/truetype/dejavu/DejaVuSans.ttf", "arial.ttf"},
            New String() {"/usr/share/fonts/truetype/liberation/LiberationSans-Bold.ttf", "/usr/share/fonts/truetype/dejavu/DejaVuSans-Bold.ttf", "arialbd.ttf"},
            New String() {"/usr/share/fonts/truetype/liberation/LiberationSans-Italic.ttf", "/usr/share/fonts/truetype/dejavu/DejaVuSans-Oblique.ttf", "ariali.ttf"},
            New String() {"/usr/share/fonts/truetype/liberation/LiberationSans-BoldItalic.ttf", "/usr/share/fonts/truetype/dejavu/DejaVuSans-BoldOblique.ttf", "arialbi.ttf"}}

        Public ReadOnly Property DefaultFontName As String Implements IFontResolver.DefaultFontName
            Get
                Return "Arial"
            End Get
        End Property

        Public Function ResolveTypeface(ByVal familyName As String, ByVal isBold As Boolean, ByVal isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            ' The face name is the style as a number: bold adds 1 and italic adds 2, so bold
            ' italic is "3". familyName is ignored, so every family gets the same faces.
            Return New FontResolverInfo(CStr(If(isBold, 1, 0) + If(isItalic, 2, 0)))
        End Function

        Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
            ' The number is turned back into a row of Faces, and the first candidate file that
            ' exists is read whole.
            For Each Candidate As String In Faces(CInt(faceName))
                Dim FontFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Fonts), Candidate)
                If File.Exists(FontFile) Then Return File.ReadAllBytes(FontFile)
            Next
            ' No candidate file of this style exists.
            Throw New FileNotFoundException("No TrueType font for Arial (install fonts-liberation)")
        End Function
    End Class

End Namespace

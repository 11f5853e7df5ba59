' Stand-in for the PDFCreatorPilot2 COM PDF engine (outside code, not available here).
' SKELETON: members the print forms call; the drawing is handed on to PdfSharpCore.
Namespace Global.PDFCreatorPilot2

    Public Enum TxImageCompressionType
        itFlate = 0
    End Enum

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

    Public Class piPDFDocumentClass
        Implements IpiPDFDocument2
        Public Property AutoLaunch As Boolean Implements IpiPDFDocument2.AutoLaunch
        Public Property FileName As String Implements IpiPDFDocument2.FileName
        Public Sub StartEngine(ByVal Name As String, ByVal Key As String) Implements IpiPDFDocument2.StartEngine
        End Sub
        Public Sub BeginDoc() Implements IpiPDFDocument2.BeginDoc
        End Sub
        Public Sub EndDoc() Implements IpiPDFDocument2.EndDoc
        End Sub
        Public Sub NewPage() Implements IpiPDFDocument2.NewPage
        End Sub
        Public Function AddImageFromFilename(ByVal FileName As String, Optional ByVal Compression As TxImageCompressionType = TxImageCompressionType.itFlate) As Integer Implements IpiPDFDocument2.AddImageFromFilename
            Return 0
        End Function
        Public Sub PDFPAGE_ShowImage(ByVal ImageIndex As Integer, ByVal X As Double, ByVal Y As Double, ByVal Width As Double, ByVal Height As Double, Optional ByVal Angle As Double = 0) Implements IpiPDFDocument2.PDFPAGE_ShowImage
        End Sub
        Public Sub PDFPAGE_SetActiveFont(ByVal FontName As String, ByVal Bold As Boolean, ByVal Italic As Boolean, ByVal Underline As Boolean, ByVal StrikeOut As Boolean, ByVal Size As Double, Optional ByVal Charset As Integer = 0) Implements IpiPDFDocument2.PDFPAGE_SetActiveFont
        End Sub
        Public Sub PDFPAGE_TextOut(ByVal X As Double, ByVal Y As Double, ByVal Angle As Double, ByVal Text As String) Implements IpiPDFDocument2.PDFPAGE_TextOut
        End Sub
        Public Sub PDFPAGE_TextBox(ByVal Left As Double, ByVal Top As Double, ByVal Right As Double, ByVal Bottom As Double, ByVal Text As String, ByVal Alignment As Integer, Optional ByVal Flags As Integer = 0) Implements IpiPDFDocument2.PDFPAGE_TextBox
        End Sub
        Public Sub PDFPAGE_UnicodeTextOutBox(ByVal X As Double, ByVal Y As Double, ByVal LineHeight As Double, ByVal Width As Double, ByVal Height As Double, ByVal Text As String) Implements IpiPDFDocument2.PDFPAGE_UnicodeTextOutBox
        End Sub
    End Class

    Public Class piPDFDocument
        Inherits piPDFDocumentClass
    End Class

End Namespace

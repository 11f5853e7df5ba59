' Stand-in for Microsoft Word's WordBasic automation object (COM ProgId "Word.Basic"), which the spell-check buttons of
' FrmEmail and FrmLetter reach through CreateObject. Word is a host program and is not rebuilt here: this holds the
' text it is given in one document and hands it back as Word does, paragraphs ended by Chr(13), the last one too.
' Its spelling check changes nothing. Only the members the two forms call.
Imports System.Runtime.InteropServices

Namespace Global.Word
    <ProgId("Word.Basic")>
    Public Class Basic
        Private Document As String = ""
        Private AllSelected As Boolean

        Public Sub FileNew()
            Document = ""
            AllSelected = False
        End Sub

        ' Typed at the caret (the end of the document), or in place of the whole document when it is selected.
        Public Sub Insert(ByVal text As String)
            If AllSelected Then Document = ""
            Document &= text.Replace(vbCrLf, vbCr).Replace(vbLf, vbCr)
            AllSelected = False
        End Sub

        Public Sub ToolsSpelling()
        End Sub

        Public Sub EditSelectAll()
            AllSelected = True
        End Sub

        ' The selected text; a whole-document selection takes the closing paragraph mark with it.
        Public ReadOnly Property Selection As String
            Get
                Return If(AllSelected, Document & vbCr, "")
            End Get
        End Property

        ' Closes Word; the document is dropped whatever the save option.
        Public Sub FileExit(Optional ByVal saveOption As Integer = 0)
            FileNew()
        End Sub
    End Class
End Namespace

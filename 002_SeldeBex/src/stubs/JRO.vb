' Stand-in for JRO (Jet Replication Objects, COM): CompactDatabase. SKELETON.
Namespace Global.JRO
    Public Class JetEngine
        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal DestConnection As String)
        End Sub
    End Class
End Namespace

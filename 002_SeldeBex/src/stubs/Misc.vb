' Stand-ins: ATSMS.GSMModem (GSM modem library) and ConceptCave.WaitCursor (wait-cursor library). SKELETON.
Namespace Global.ATSMS
    Public Class GSMModem
    End Class
End Namespace
Namespace Global.ConceptCave.WaitCursor
    Public Class ApplicationWaitCursor
        Public Shared Property Cursor As System.Windows.Forms.Cursor
    End Class
End Namespace

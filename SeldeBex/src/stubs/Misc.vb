' Stand-ins for two small outside libraries:
' - ATSMS.GSMModem (GSM modem / SMS library): Settings only constructs one and calls no member.
' - ConceptCave.WaitCursor (automatic wait cursor): FrmMain sets ApplicationWaitCursor.Cursor; from
'   then on that cursor shows while the program works on a click or key press, until it takes the
'   next mouse move or key release.
Namespace Global.ATSMS
    Public Class GSMModem
    End Class
End Namespace

Namespace Global.ConceptCave.WaitCursor
    Public Class ApplicationWaitCursor
        Implements System.Windows.Forms.IMessageFilter

        Private Shared BusyCursor As System.Windows.Forms.Cursor
        Private Shared Watcher As ApplicationWaitCursor
        Private Shared Before As System.Windows.Forms.Cursor
        Private Shared Busy As Boolean

        ''' <summary>The cursor shown while the application is busy; Nothing shows none.</summary>
        Public Shared Property Cursor As System.Windows.Forms.Cursor
            Get
                Return BusyCursor
            End Get
            Set(ByVal value As System.Windows.Forms.Cursor)
                BusyCursor = value
                If Watcher Is Nothing Then
                    Watcher = New ApplicationWaitCursor
                    System.Windows.Forms.Application.AddMessageFilter(Watcher)
                End If
            End Set
        End Property

        ' Key down and mouse button messages start work; the next mouse move or key release is only
        ' taken once that work is done.
        Private Function PreFilterMessage(ByRef m As System.Windows.Forms.Message) As Boolean Implements System.Windows.Forms.IMessageFilter.PreFilterMessage
            If Busy AndAlso (m.Msg = &H200 OrElse m.Msg = &H101) Then
                Busy = False
                System.Windows.Forms.Cursor.Current = Before
            ElseIf BusyCursor IsNot Nothing AndAlso Not Busy AndAlso (m.Msg = &H100 OrElse m.Msg = &H201 OrElse m.Msg = &H202 OrElse m.Msg = &H204) Then
                Busy = True
                Before = System.Windows.Forms.Cursor.Current
                System.Windows.Forms.Cursor.Current = BusyCursor
            End If
            Return False
        End Function
    End Class
End Namespace

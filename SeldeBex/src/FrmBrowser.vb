''' <summary>
''' Web page window, opened as an MDI child by the Help links, home pages, maps and postcode
''' account pages. Callers set Text and WebBrowser.Url, then Show. The status bar shows the
''' address of the page.
''' </summary>
Public Class FrmBrowser

    ''' <summary>
    ''' The page control. It keeps the address it was last given, so the status bar shows it even
    ''' where the browser engine neither loads the page nor reports it (Mono without Gecko).
    ''' </summary>
    Public Class BrowserView
        Inherits System.Windows.Forms.WebBrowser
        Public Event AddressGiven As EventHandler
        Private Given As Uri

        Public Shadows Property Url As Uri
            Get
                Return If(MyBase.Url, Given)
            End Get
            Set(ByVal value As Uri)
                Given = value
                MyBase.Url = value
                RaiseEvent AddressGiven(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

    Private Sub WebBrowser_AddressGiven(ByVal sender As Object, ByVal e As System.EventArgs) Handles WebBrowser.AddressGiven
        TSSLblAddress.Text = WebBrowser.Url.ToString
    End Sub

    Private Sub WebBrowser_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles WebBrowser.Navigated
        TSSLblAddress.Text = e.Url.ToString
    End Sub

End Class

' Stands in for the remote postcode lookup web service (SOAP 1.1, namespace http://www.simply-postcode-lookup.com/) that
' 001's proxy WebServiceExample.PostcodeWebService.WebService calls. It serves the three operations the screens use,
' SearchForAddress, SearchForThoroughfareAddress and GetAddressRecord, on http://127.0.0.1:<port>/ from the address file
' beside it (addresses.txt). Without a data key only the test postcode ZZ99 is answered.
' Run: mono PostcodeServer.exe [port, default 8085] [address file]
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml

Module PostcodeServer
    ''' <summary>
    ''' The namespace of the operations and their arguments; an operation in any other namespace
    ''' gets a fault.
    ''' </summary>
    Const Ns As String = "http://www.simply-postcode-lookup.com/"
    Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
    ''' <summary>
    ''' The one postcode answered without a data key, compared after Norm.
    ''' </summary>
    Const TestPostcode As String = "ZZ99"
    ' One address a row: ID, Postcode, Organisation, Premises, Street, Locality, Town, County.
    Dim Rows As New List(Of String())

    Sub Main(ByVal args() As String)
        ' The first argument is the port and the second the address file. By default the file is
        ' addresses.txt in the program's own folder.
        Dim Port As String = If(args.Length > 0, args(0), "8085")
        Dim DataFile As String = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "addresses.txt"))
        For Each L As String In File.ReadAllLines(DataFile)
            ' Blank lines and lines starting with # are skipped. Seven | are appended before
            ' splitting, so even a short row has at least eight fields and R(7) exists: "1|ZZ99"
            ' splits into nine fields. Each field is trimmed.
            If L.Trim <> "" And Not L.StartsWith("#") Then Rows.Add((L & "|||||||").Split("|"c).Select(Function(s) s.Trim).ToArray)
        Next
        Dim Listener As New HttpListener
        Listener.Prefixes.Add("http://127.0.0.1:" & Port & "/")
        Listener.Start()
        Console.WriteLine("Postcode server on http://127.0.0.1:" & Port & "/WebService.asmx (" & Rows.Count & " addresses from " & DataFile & ")")
        ' Requests are served one at a time on this thread. An error in Serve is printed and the
        ' response is still closed, so the client gets an answer instead of waiting.
        Do
            Dim Ctx As HttpListenerContext = Listener.GetContext
            Try
                Serve(Ctx)
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
            Ctx.Response.Close()
        Loop
    End Sub

    Function Norm(ByVal Postcode As String) As String
        ' & "" turns Nothing into an empty string. Spaces are removed and letters upper-cased, so
        ' "zz9 9" and "ZZ99" compare equal.
        Return UCase(Replace(Postcode & "", " ", ""))
    End Function

    ' A look-up without a data key is answered for the test postcode only.
    Function KeyError(ByVal DataKey As String, ByVal Postcode As String) As String
        ' A missing key also reads as "" here. Returns Nothing when the look-up may go ahead, and
        ' otherwise the message to send back.
        If DataKey = "" And Norm(Postcode) <> TestPostcode Then Return "No data key was sent. Without an account only the test postcode " & TestPostcode & " can be looked up."
        Return Nothing
    End Function

    ' Address lines of a row: a house number goes before the street, a building name on a line of its own.
    Function AddressLines(ByVal R() As String) As List(Of String)
        Dim Lines As New List(Of String)
        ' R(3) is the premises, R(4) the street and R(5) the locality. "12" with "High St" gives
        ' "12 High St"; "Unit 3" gives "Unit 3" and "High St" on two lines; no premises gives the
        ' street alone. The empty test comes first, so R(3)(0) always has a character.
        If R(3) = "" Then
            Lines.Add(R(4))
        ElseIf Char.IsDigit(R(3)(0)) Then
            Lines.Add(R(3) & " " & R(4))
        Else
            Lines.Add(R(3)) : Lines.Add(R(4))
        End If
        If R(5) <> "" Then Lines.Add(R(5))
        Return Lines
    End Function

    Sub Serve(ByVal Ctx As HttpListenerContext)
        ' Built from the request's host and port, so the link points at this server whichever port
        ' it runs on.
        Dim Base As String = "http://" & Ctx.Request.Url.Authority & "/"
        If Ctx.Request.HttpMethod <> "POST" Then
            ' The page BuyMoreCreditsURL points at.
            Send(Ctx.Response, 200, "text/html", "<html><body>Postcode server stand-in: no credits are counted.</body></html>")
            Return
        End If
        Dim Req As New XmlDocument
        Req.Load(Ctx.Request.InputStream)
        Dim Nsm As New XmlNamespaceManager(Req.NameTable)
        Nsm.AddNamespace("s", SoapNs)
        ' The operation is the first element in the SOAP body, and its child elements are the
        ' arguments.
        Dim Op As XmlElement = Req.SelectSingleNode("/s:Envelope/s:Body/*", Nsm)
        ' Arg returns an argument's text in the service namespace, or Nothing when the element is
        ' absent.
        Dim Arg = Function(Name As String) If(Op(Name, Ns) Is Nothing, Nothing, Op(Name, Ns).InnerText)
        Console.WriteLine(Op.LocalName & " " & Op.InnerXml)

        Dim Ms As New MemoryStream
        ' UTF-8 without a byte order mark, so the text decoded for Send does not begin with one.
        Dim W As XmlWriter = XmlWriter.Create(Ms, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False)})
        W.WriteStartElement("soap", "Envelope", SoapNs)
        W.WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")
        W.WriteAttributeString("xmlns", "xsd", Nothing, "http://www.w3.org/2001/XMLSchema")
        W.WriteStartElement("Body", SoapNs)
        Dim Status As Integer = 200
        Dim Found As List(Of String()), Err As String
        ' An operation outside the service namespace matches no case and falls to the fault below.
        Select Case If(Op.NamespaceURI = Ns, Op.LocalName, "")
            Case "SearchForAddress"
                ' The postcode sits one level down, inside SearchPrima; if either element is
                ' missing the search runs for "".
                Dim Postcode As String = If(Op("SearchPrima", Ns) Is Nothing OrElse Op("SearchPrima", Ns)("Postcode", Ns) Is Nothing, "", Op("SearchPrima", Ns)("Postcode", Ns).InnerText)
                Found = Rows.Where(Function(R) Norm(R(1)) = Norm(Postcode)).ToList
                Err = KeyError(Arg("DataKey"), Postcode)
                ' The not-found message is used only when there is no key error, so a key error
                ' takes precedence.
                If Err = Nothing And Found.Count = 0 Then Err = "No addresses were found for the postcode " & UCase(Postcode) & "."
                W.WriteStartElement(Op.LocalName & "Response", Ns)
                W.WriteStartElement(Op.LocalName & "Result", Ns)
                If Err = Nothing Then
                    W.WriteStartElement("Lines", Ns)
                    For Each R In Found
                        W.WriteStartElement("AddressLinesClass", Ns)
                        W.WriteElementString("ID", Ns, R(0))
                        ' One string per address: organisation, address lines and town, joined by
                        ' ", " with empty parts left out.
                        W.WriteElementString("Address", Ns, String.Join(", ", {R(2)}.Concat(AddressLines(R)).Concat({R(6)}).Where(Function(s) s <> "")))
                        W.WriteEndElement()
                    Next
                    W.WriteEndElement()
                End If
                ' The screens loop For i = 0 To LineCount, so LineCount is the index of the last line.
                W.WriteElementString("LineCount", Ns, If(Err = Nothing, Found.Count - 1, 0))
                W.WriteElementString("SearchPerformedWithoutError", Ns, If(Err = Nothing, "true", "false"))
                If Err <> Nothing Then W.WriteElementString("ErrorMessage", Ns, Err)
                W.WriteElementString("BuyMoreCreditsURL", Ns, Base)
                W.WriteElementString("CreditsStatusText", Ns, "Credits not counted")
                W.WriteElementString("CreditsLeft", Ns, "0")
            Case "GetAddressRecord", "SearchForThoroughfareAddress"
                Dim Thoroughfare As Boolean = Op.LocalName = "SearchForThoroughfareAddress"
                If Thoroughfare Then
                    Found = Rows.Where(Function(R) Norm(R(1)) = Norm(Arg("Postcode"))).ToList
                    ' The two-argument If returns the key error if there is one, otherwise the
                    ' not-found message or Nothing.
                    Err = If(KeyError(Arg("DataKey"), Arg("Postcode")), If(Found.Count = 0, "No addresses were found for the postcode " & UCase(Arg("Postcode")) & ".", Nothing))
                Else
                    Found = Rows.Where(Function(R) R(0) = Arg("AddressID")).ToList
                    ' The If operator evaluates only the branch it picks, so Found(0) is read only
                    ' when a row was found. The key check uses that row's postcode, so without a
                    ' key only ZZ99 records come back.
                    Err = If(Found.Count = 0, "No address has the ID '" & Arg("AddressID") & "'.", KeyError(Arg("DataKey"), Found(0)(1)))
                End If
                W.WriteStartElement(Op.LocalName & "Response", Ns)
                W.WriteStartElement(Op.LocalName & "Result", Ns)
                W.WriteElementString("AddressRecordGotWithoutError", Ns, If(Err = Nothing, "true", "false"))
                If Err <> Nothing Then W.WriteElementString("ErrorMessage", Ns, Err)
                ' CreditsStatusText is typed Object in the proxy, so it is sent typed as a string.
                W.WriteStartElement("CreditsStatusText", Ns)
                W.WriteAttributeString("type", "http://www.w3.org/2001/XMLSchema-instance", "xsd:string")
                W.WriteString("Credits not counted")
                W.WriteEndElement()
                If Err = Nothing Then
                    ' The thoroughfare record is the street of the postcode, without premises or organisation.
                    Dim R() As String = Found(0)
                    ' A thoroughfare record's lines are the street and then the locality, with
                    ' empty ones dropped; a full record uses AddressLines.
                    Dim Lines As List(Of String) = If(Thoroughfare, {R(4), R(5)}.Where(Function(s) s <> "").ToList, AddressLines(R))
                    ' CompanyName is sent only for a full record whose organisation is not empty.
                    If Not Thoroughfare And R(2) <> "" Then W.WriteElementString("CompanyName", Ns, R(2))
                    For i As Integer = 0 To Lines.Count - 1
                        ' Lines are numbered from 1: Line1, Line2 and so on, as many as the record
                        ' has.
                        W.WriteElementString("Line" & (i + 1), Ns, Lines(i))
                    Next
                    W.WriteElementString("Town", Ns, R(6))
                    W.WriteElementString("CountyState", Ns, R(7))
                    W.WriteElementString("PostZipCode", Ns, R(1))
                    W.WriteElementString("Country", Ns, "United Kingdom")
                End If
            Case Else
                ' An unknown operation is answered with a SOAP fault and HTTP status 500.
                Status = 500
                W.WriteStartElement("Fault", SoapNs)
                W.WriteElementString("faultcode", "soap:Client")
                W.WriteElementString("faultstring", "Unknown operation " & Op.LocalName & ".")
        End Select
        ' Closing the writer ends every element still open and flushes the XML into Ms before the
        ' bytes are read.
        W.Close()
        Send(Ctx.Response, Status, "text/xml; charset=utf-8", Encoding.UTF8.GetString(Ms.ToArray))
    End Sub

    Sub Send(ByVal Res As HttpListenerResponse, ByVal Status As Integer, ByVal ContentType As String, ByVal Text As String)
        Dim Bytes() As Byte = Encoding.UTF8.GetBytes(Text)
        Res.StatusCode = Status
        Res.ContentType = ContentType
        ' The length is the count of UTF-8 bytes, not characters: "£" takes two bytes.
        Res.ContentLength64 = Bytes.Length
        Res.OutputStream.Write(Bytes, 0, Bytes.Length)
    End Sub
End Module

' Defines a SOAP client for a postcode and address lookup service, plus the record type it sends
' as search criteria. Each service operation comes in four forms: a blocking call, a Begin/End
' pair, and an Async overload that reports back through an event; all of them pass the operation
' name and an ordered argument array to the base protocol class. The endpoint is read from
' application settings when the client is constructed. The constructor and the shadowed Url and
' UseDefaultCredentials properties share one flag, which decides whether Windows credentials are
' dropped when the endpoint moves off the local machine. Option Strict Off allows late binding and
' implicit narrowing in this file, although every result is still converted with an explicit
' CType.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The binding attribute fixes the XML namespace and binding name used for every request, so each
''' operation's SOAP action and namespaces below must agree with it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://www.simply-postcode-lookup.com/")>  _
Public Class WebService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' This field and the four like it are filled lazily by the matching Async method on its first
    ''' call, then reused so every later call passes the same completion delegate.
    ''' </summary>
    Private SearchForAddressOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetAddressRecordOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetUrlforPrefuredMapOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SearchForThoroughfareAddressOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SearchForPostZonDataOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' True once the caller, or the constructor for a non-local endpoint, has chosen the credential
    ''' setting; while False, the Url setter may switch default credentials off again.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    Public Sub New()
        MyBase.New
        ' The address comes from the key PostcodeWebServiceUrl in the running program's config file, if given.
        Dim ConfiguredUrl As String = System.Configuration.ConfigurationManager.AppSettings("PostcodeWebServiceUrl")
        ' In Visual Basic, comparing a String to Nothing with = also matches an empty string, so a
        ' key that is present but blank falls back to the built-in endpoint too.
        If ConfiguredUrl = Nothing Then ConfiguredUrl = "http://www.simplylookupadmin.co.uk/WebService.asmx"
        Me.Url = ConfiguredUrl
        ' Default credentials are switched on only for an endpoint on localhost with a port of
        ' 1024 or above, as IsLocalFileSystemWebService decides.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            ' This must follow the line above, because the shadowed UseDefaultCredentials setter
            ' marks the choice as explicit; resetting the flag lets a later move to a remote Url
            ' turn the credentials off again.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For a remote endpoint the flag is set so that later Url changes never alter the
            ' credential setting.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base Url so that moving away from a local endpoint can drop credentials that
    ''' only the constructor switched on.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writing to the base property rather than the shadowed one keeps the explicit
                ' flag False.
                MyBase.UseDefaultCredentials = false
            End If
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Any assignment through this property counts as an explicit choice, even one that sets the
    ''' value already in place.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' These events are raised only for calls started through the Async overloads; the Begin/End
    ''' pairs and the blocking calls never raise them.
    ''' </summary>
    Public Event SearchForAddressCompleted As SearchForAddressCompletedEventHandler
    
    Public Event GetAddressRecordCompleted As GetAddressRecordCompletedEventHandler
    
    Public Event GetUrlforPrefuredMapCompleted As GetUrlforPrefuredMapCompletedEventHandler
    
    Public Event SearchForThoroughfareAddressCompleted As SearchForThoroughfareAddressCompletedEventHandler
    
    Public Event SearchForPostZonDataCompleted As SearchForPostZonDataCompletedEventHandler
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.simply-postcode-lookup.com/SearchForAddress", RequestNamespace:="http://www.simply-postcode-lookup.com/", ResponseNamespace:="http://www.simply-postcode-lookup.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SearchForAddress(ByVal DataKey As String, ByVal Username As String, ByVal SearchType As String, ByVal SearchPrima As PL_SearchPrimaRecord) As PL_AddressesDataReturnedRecord
        ' The base Invoke finds this method by the name given and serialises the array in the
        ' order of its parameters, so the name string and the argument order must match the
        ' signature above.
        Dim results() As Object = Me.Invoke("SearchForAddress", New Object() {DataKey, Username, SearchType, SearchPrima})
        ' The response is unwrapped into a one-element array; its first item is the operation's
        ' return value.
        Return CType(results(0),PL_AddressesDataReturnedRecord)
    End Function
    
    ''' <summary>
    ''' Starts the same request without blocking; callback and asyncState are handed to the base
    ''' protocol unchanged.
    ''' </summary>
    Public Function BeginSearchForAddress(ByVal DataKey As String, ByVal Username As String, ByVal SearchType As String, ByVal SearchPrima As PL_SearchPrimaRecord, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SearchForAddress", New Object() {DataKey, Username, SearchType, SearchPrima}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Must receive the IAsyncResult returned by BeginSearchForAddress; EndInvoke waits if the call
    ''' is still running and rethrows any fault it raised.
    ''' </summary>
    Public Function EndSearchForAddress(ByVal asyncResult As System.IAsyncResult) As PL_AddressesDataReturnedRecord
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),PL_AddressesDataReturnedRecord)
    End Function
    
    Public Overloads Sub SearchForAddressAsync(ByVal DataKey As String, ByVal Username As String, ByVal SearchType As String, ByVal SearchPrima As PL_SearchPrimaRecord)
        ' Passes Nothing as the user state, so this call carries no state object of its own to
        ' match in CancelAsync.
        Me.SearchForAddressAsync(DataKey, Username, SearchType, SearchPrima, Nothing)
    End Sub
    
    Public Overloads Sub SearchForAddressAsync(ByVal DataKey As String, ByVal Username As String, ByVal SearchType As String, ByVal SearchPrima As PL_SearchPrimaRecord, ByVal userState As Object)
        If (Me.SearchForAddressOperationCompleted Is Nothing) Then
            ' The delegate is created once and shared, so several overlapping calls all report
            ' through the same handler.
            Me.SearchForAddressOperationCompleted = AddressOf Me.OnSearchForAddressOperationCompleted
        End If
        ' userState travels with the call and comes back in the completed event, which lets a
        ' caller match results to requests when several are in flight.
        Me.InvokeAsync("SearchForAddress", New Object() {DataKey, Username, SearchType, SearchPrima}, Me.SearchForAddressOperationCompleted, userState)
    End Sub
    
    Private Sub OnSearchForAddressOperationCompleted(ByVal arg As Object)
        ' SearchForAddressCompletedEvent is the hidden field Visual Basic creates for the event;
        ' when no handler is attached, the result is dropped without a cast or an allocation.
        If (Not (Me.SearchForAddressCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are copied from the base arguments into the
            ' operation's own event arguments.
            RaiseEvent SearchForAddressCompleted(Me, New SearchForAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.simply-postcode-lookup.com/GetAddressRecord", RequestNamespace:="http://www.simply-postcode-lookup.com/", ResponseNamespace:="http://www.simply-postcode-lookup.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetAddressRecord(ByVal DataKey As String, ByVal Username As String, ByVal SearchType As String, ByVal AddressID As String) As PL_AddressRecord
        ' Same pattern as SearchForAddress, except that the fourth argument is an address
        ' identifier rather than a criteria record.
        Dim results() As Object = Me.Invoke("GetAddressRecord", New Object() {DataKey, Username, SearchType, AddressID})
        Return CType(results(0),PL_AddressRecord)
    End Function
    
    Public Function BeginGetAddressRecord(ByVal DataKey As String, ByVal Username As String, ByVal SearchType As String, ByVal AddressID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetAddressRecord", New Object() {DataKey, Username, SearchType, AddressID}, callback, asyncState)
    End Function
    
    Public Function EndGetAddressRecord(ByVal asyncResult As System.IAsyncResult) As PL_AddressRecord
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),PL_AddressRecord)
    End Function
    
    Public Overloads Sub GetAddressRecordAsync(ByVal DataKey As String, ByVal Username As String, ByVal SearchType As String, ByVal AddressID As String)
        Me.GetAddressRecordAsync(DataKey, Username, SearchType, AddressID, Nothing)
    End Sub
    
    Public Overloads Sub GetAddressRecordAsync(ByVal DataKey As String, ByVal Username As String, ByVal SearchType As String, ByVal AddressID As String, ByVal userState As Object)
        If (Me.GetAddressRecordOperationCompleted Is Nothing) Then
            Me.GetAddressRecordOperationCompleted = AddressOf Me.OnGetAddressRecordOperationCompleted
        End If
        ' Shares its lazily created delegate with every later GetAddressRecordAsync call.
        Me.InvokeAsync("GetAddressRecord", New Object() {DataKey, Username, SearchType, AddressID}, Me.GetAddressRecordOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetAddressRecordOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetAddressRecordCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetAddressRecordCompleted(Me, New GetAddressRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.simply-postcode-lookup.com/GetUrlforPrefuredMap", RequestNamespace:="http://www.simply-postcode-lookup.com/", ResponseNamespace:="http://www.simply-postcode-lookup.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetUrlforPrefuredMap(ByVal PostCode As String, ByVal ZoomLevel As String) As String
        ' Unlike the other operations, this one sends only a postcode and a zoom level, with no
        ' DataKey or Username, and its result is cast straight to a String.
        Dim results() As Object = Me.Invoke("GetUrlforPrefuredMap", New Object() {PostCode, ZoomLevel})
        Return CType(results(0),String)
    End Function
    
    Public Function BeginGetUrlforPrefuredMap(ByVal PostCode As String, ByVal ZoomLevel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetUrlforPrefuredMap", New Object() {PostCode, ZoomLevel}, callback, asyncState)
    End Function
    
    Public Function EndGetUrlforPrefuredMap(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub GetUrlforPrefuredMapAsync(ByVal PostCode As String, ByVal ZoomLevel As String)
        Me.GetUrlforPrefuredMapAsync(PostCode, ZoomLevel, Nothing)
    End Sub
    
    Public Overloads Sub GetUrlforPrefuredMapAsync(ByVal PostCode As String, ByVal ZoomLevel As String, ByVal userState As Object)
        If (Me.GetUrlforPrefuredMapOperationCompleted Is Nothing) Then
            Me.GetUrlforPrefuredMapOperationCompleted = AddressOf Me.OnGetUrlforPrefuredMapOperationCompleted
        End If
        ' The completion handler raises GetUrlforPrefuredMapCompleted only when a handler is
        ' attached.
        Me.InvokeAsync("GetUrlforPrefuredMap", New Object() {PostCode, ZoomLevel}, Me.GetUrlforPrefuredMapOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetUrlforPrefuredMapOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetUrlforPrefuredMapCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetUrlforPrefuredMapCompleted(Me, New GetUrlforPrefuredMapCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.simply-postcode-lookup.com/SearchForThoroughfareAddress", RequestNamespace:="http://www.simply-postcode-lookup.com/", ResponseNamespace:="http://www.simply-postcode-lookup.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SearchForThoroughfareAddress(ByVal DataKey As String, ByVal Username As String, ByVal SearchType As String, ByVal Postcode As String) As PL_AddressRecord
        ' The fourth argument is a plain postcode string, and the reply is read as a single
        ' PL_AddressRecord.
        Dim results() As Object = Me.Invoke("SearchForThoroughfareAddress", New Object() {DataKey, Username, SearchType, Postcode})
        Return CType(results(0),PL_AddressRecord)
    End Function
    
    Public Function BeginSearchForThoroughfareAddress(ByVal DataKey As String, ByVal Username As String, ByVal SearchType As String, ByVal Postcode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SearchForThoroughfareAddress", New Object() {DataKey, Username, SearchType, Postcode}, callback, asyncState)
    End Function
    
    Public Function EndSearchForThoroughfareAddress(ByVal asyncResult As System.IAsyncResult) As PL_AddressRecord
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),PL_AddressRecord)
    End Function
    
    Public Overloads Sub SearchForThoroughfareAddressAsync(ByVal DataKey As String, ByVal Username As String, ByVal SearchType As String, ByVal Postcode As String)
        Me.SearchForThoroughfareAddressAsync(DataKey, Username, SearchType, Postcode, Nothing)
    End Sub
    
    Public Overloads Sub SearchForThoroughfareAddressAsync(ByVal DataKey As String, ByVal Username As String, ByVal SearchType As String, ByVal Postcode As String, ByVal userState As Object)
        If (Me.SearchForThoroughfareAddressOperationCompleted Is Nothing) Then
            Me.SearchForThoroughfareAddressOperationCompleted = AddressOf Me.OnSearchForThoroughfareAddressOperationCompleted
        End If
        ' Follows the same lazy-delegate pattern as the other Async overloads.
        Me.InvokeAsync("SearchForThoroughfareAddress", New Object() {DataKey, Username, SearchType, Postcode}, Me.SearchForThoroughfareAddressOperationCompleted, userState)
    End Sub
    
    Private Sub OnSearchForThoroughfareAddressOperationCompleted(ByVal arg As Object)
        If (Not (Me.SearchForThoroughfareAddressCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SearchForThoroughfareAddressCompleted(Me, New SearchForThoroughfareAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.simply-postcode-lookup.com/SearchForPostZonData", RequestNamespace:="http://www.simply-postcode-lookup.com/", ResponseNamespace:="http://www.simply-postcode-lookup.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SearchForPostZonData(ByVal DataKey As String, ByVal Username As String, ByVal SearchType As String, ByVal Postcode As String, ByVal HomePostCode As String) As PL_AddressRecord
        ' The only operation with five arguments; HomePostCode is serialised last, after Postcode.
        Dim results() As Object = Me.Invoke("SearchForPostZonData", New Object() {DataKey, Username, SearchType, Postcode, HomePostCode})
        Return CType(results(0),PL_AddressRecord)
    End Function
    
    Public Function BeginSearchForPostZonData(ByVal DataKey As String, ByVal Username As String, ByVal SearchType As String, ByVal Postcode As String, ByVal HomePostCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SearchForPostZonData", New Object() {DataKey, Username, SearchType, Postcode, HomePostCode}, callback, asyncState)
    End Function
    
    Public Function EndSearchForPostZonData(ByVal asyncResult As System.IAsyncResult) As PL_AddressRecord
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),PL_AddressRecord)
    End Function
    
    Public Overloads Sub SearchForPostZonDataAsync(ByVal DataKey As String, ByVal Username As String, ByVal SearchType As String, ByVal Postcode As String, ByVal HomePostCode As String)
        Me.SearchForPostZonDataAsync(DataKey, Username, SearchType, Postcode, HomePostCode, Nothing)
    End Sub
    
    Public Overloads Sub SearchForPostZonDataAsync(ByVal DataKey As String, ByVal Username As String, ByVal SearchType As String, ByVal Postcode As String, ByVal HomePostCode As String, ByVal userState As Object)
        If (Me.SearchForPostZonDataOperationCompleted Is Nothing) Then
            Me.SearchForPostZonDataOperationCompleted = AddressOf Me.OnSearchForPostZonDataOperationCompleted
        End If
        ' The argument array must keep HomePostCode in fifth place to match the synchronous
        ' signature.
        Me.InvokeAsync("SearchForPostZonData", New Object() {DataKey, Username, SearchType, Postcode, HomePostCode}, Me.SearchForPostZonDataOperationCompleted, userState)
    End Sub
    
    Private Sub OnSearchForPostZonDataOperationCompleted(ByVal arg As Object)
        If (Not (Me.SearchForPostZonDataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' As with the other handlers, the result is raised only when
            ' SearchForPostZonDataCompleted has a subscriber.
            RaiseEvent SearchForPostZonDataCompleted(Me, New SearchForPostZonDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The userState given here must be the same object passed to one of the Async overloads for
    ''' the base class to find the pending call.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Decides whether an endpoint counts as local for the credential rules used by the constructor
    ''' and the Url setter.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            ' A missing Url is treated as not local and returns before any parsing is attempted.
            Return false
        End If
        ' The Uri constructor throws on a relative or badly formed address, so an invalid Url
        ' raises an exception here rather than returning False.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

''' <summary>
''' Holds the search criteria sent with SearchForAddress; XmlSerializer writes each public property
''' as an element in the namespace given by the XmlType attribute.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.simply-postcode-lookup.com/")>  _
Public Class PL_SearchPrimaRecord
    
    ''' <summary>
    ''' Each field backs one property and stays Nothing until set; XmlSerializer omits an element
    ''' whose value is Nothing.
    ''' </summary>
    Private organistaionField As String
    
    Private buildingOrNumberField As String
    
    Private streetField As String
    
    Private townOrVillageField As String
    
    Private countyField As String
    
    Private pOBoxField As String
    
    Private postcodeField As String
    
    ''' <summary>
    ''' The property name becomes the XML element name as it stands, so renaming it would change
    ''' what the service receives.
    ''' </summary>
    Public Property Organistaion() As String
        Get
            Return Me.organistaionField
        End Get
        Set
            Me.organistaionField = value
        End Set
    End Property
    
    Public Property BuildingOrNumber() As String
        Get
            Return Me.buildingOrNumberField
        End Get
        Set
            Me.buildingOrNumberField = value
        End Set
    End Property
    
    Public Property Street() As String
        Get
            Return Me.streetField
        End Get
        Set
            Me.streetField = value
        End Set
    End Property
    
    Public Property TownOrVillage() As String
        Get
            Return Me.townOrVillageField
        End Get
        Set
            Me.townOrVillageField = value
        End Set
    End Property
    
    Public Property County() As String
        Get
            Return Me.countyField
        End Get
        Set
            Me.countyField = value
        End Set
    End Property
    
    Public Property POBox() As String
        Get
            Return Me.pOBoxField
        End Get
        Set
            Me.pOBoxField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Like the other properties, it stores the value as given, with no trimming or format check
    ''' before it is sent.
    ''' </summary>
    Public Property Postcode() As String
        Get
            Return Me.postcodeField
        End Get
        Set
            Me.postcodeField = value
        End Set
    End Property
End Class

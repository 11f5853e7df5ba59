' Holds the reply records and async completion types for a postcode lookup web service client.
' Three serializable record classes carry the service's replies. Five event-args classes, each
' with a matching delegate, deliver those replies when an asynchronous call finishes. A finished
' call passes its raw reply as an Object array to an event-args constructor, and that class's
' Result property checks for error or cancellation before casting element zero to the expected
' type. Option Strict Off lets the Object-typed members below be assigned to String variables
' without a cast, with the conversion done at run time.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' XmlType puts this type in the service's XML namespace, and the XML serializer matches reply
''' elements to the public property names, so renaming a property stops that element from being
''' read. DebuggerStepThrough makes the debugger step over the trivial accessors below.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.simply-postcode-lookup.com/")>  _
Public Class PL_AddressRecord
    
    ''' <summary>
    ''' Defaults to False, so a freshly built record reads as failed until this is set; nothing in
    ''' this class ties the flag to ErrorMessage or to the address fields, so callers must read them
    ''' separately.
    ''' </summary>
    Private addressRecordGotWithoutErrorField As Boolean
    
    Private errorMessageField As String
    
    ''' <summary>
    ''' Typed Object, unlike the String member of the same name in PL_AddressesDataReturnedRecord,
    ''' so code that treats it as text needs a conversion, which is implicit only because Option
    ''' Strict is Off.
    ''' </summary>
    Private creditsStatusTextField As Object
    
    ''' <summary>
    ''' Object-typed for the same reason as CreditsStatusText; convert it before passing it where a
    ''' String is expected.
    ''' </summary>
    Private buyMoreCreditsURLField As Object
    
    Private companyNameField As String
    
    Private line1Field As String
    
    Private line2Field As String
    
    Private line3Field As String
    
    Private townField As String
    
    Private countyStateField As String
    
    Private postZipCodeField As String
    
    Private countryField As String
    
    Private deliveryPointSuffixField As String
    
    ''' <summary>
    ''' Kept as text like every other address field here, so a count-like value has to be parsed
    ''' before any arithmetic.
    ''' </summary>
    Private noHouseHoldsField As String
    
    Private smallOrgField As String
    
    Private mailSortField As String
    
    ''' <summary>
    ''' Coordinates are stored as strings; to compute with them, parse with the invariant culture,
    ''' so that "-0.1276" becomes -0.1276 whatever the machine's decimal separator is.
    ''' </summary>
    Private longitude_WGS84Field As String
    
    Private latitude_WGS84Field As String
    
    Private uK_os_referenceField As String
    
    ''' <summary>
    ''' Grid east and north are strings as well and must be parsed before they are used in distance
    ''' or offset calculations.
    ''' </summary>
    Private uK_OS_grid_eastField As String
    
    Private uK_OS_grid_northField As String
    
    Private uK_NHS_codeField As String
    
    Private uK_NHS_regionField As String
    
    Private uK_countryField As String
    
    ''' <summary>
    ''' Stored as plain text with no date parsing, so its format is whatever the reply contained.
    ''' </summary>
    Private uK_IntroductionDateField As String
    
    Private uK_countyField As String
    
    Private uK_districtField As String
    
    Private uK_wardField As String
    
    Private uK_wardstatusField As String
    
    Private uK_gridstatusField As String
    
    ''' <summary>
    ''' No unit or number format is enforced here; the value is passed through exactly as received.
    ''' </summary>
    Private geoDistanceToHomePostcodeField As String
    
    ''' <summary>
    ''' Every property in these record classes passes straight through to its backing field with no
    ''' validation, so any value, including Nothing, is stored and returned unchanged; the XML
    ''' serializer fills the object through these public accessors.
    ''' </summary>
    Public Property AddressRecordGotWithoutError() As Boolean
        Get
            Return Me.addressRecordGotWithoutErrorField
        End Get
        Set
            Me.addressRecordGotWithoutErrorField = value
        End Set
    End Property
    
    Public Property ErrorMessage() As String
        Get
            Return Me.errorMessageField
        End Get
        Set
            Me.errorMessageField = value
        End Set
    End Property
    
    Public Property CreditsStatusText() As Object
        Get
            Return Me.creditsStatusTextField
        End Get
        Set
            Me.creditsStatusTextField = value
        End Set
    End Property
    
    Public Property BuyMoreCreditsURL() As Object
        Get
            Return Me.buyMoreCreditsURLField
        End Get
        Set
            Me.buyMoreCreditsURLField = value
        End Set
    End Property
    
    Public Property CompanyName() As String
        Get
            Return Me.companyNameField
        End Get
        Set
            Me.companyNameField = value
        End Set
    End Property
    
    Public Property Line1() As String
        Get
            Return Me.line1Field
        End Get
        Set
            Me.line1Field = value
        End Set
    End Property
    
    Public Property Line2() As String
        Get
            Return Me.line2Field
        End Get
        Set
            Me.line2Field = value
        End Set
    End Property
    
    Public Property Line3() As String
        Get
            Return Me.line3Field
        End Get
        Set
            Me.line3Field = value
        End Set
    End Property
    
    Public Property Town() As String
        Get
            Return Me.townField
        End Get
        Set
            Me.townField = value
        End Set
    End Property
    
    Public Property CountyState() As String
        Get
            Return Me.countyStateField
        End Get
        Set
            Me.countyStateField = value
        End Set
    End Property
    
    Public Property PostZipCode() As String
        Get
            Return Me.postZipCodeField
        End Get
        Set
            Me.postZipCodeField = value
        End Set
    End Property
    
    Public Property Country() As String
        Get
            Return Me.countryField
        End Get
        Set
            Me.countryField = value
        End Set
    End Property
    
    Public Property DeliveryPointSuffix() As String
        Get
            Return Me.deliveryPointSuffixField
        End Get
        Set
            Me.deliveryPointSuffixField = value
        End Set
    End Property
    
    Public Property NoHouseHolds() As String
        Get
            Return Me.noHouseHoldsField
        End Get
        Set
            Me.noHouseHoldsField = value
        End Set
    End Property
    
    Public Property SmallOrg() As String
        Get
            Return Me.smallOrgField
        End Get
        Set
            Me.smallOrgField = value
        End Set
    End Property
    
    Public Property MailSort() As String
        Get
            Return Me.mailSortField
        End Get
        Set
            Me.mailSortField = value
        End Set
    End Property
    
    Public Property longitude_WGS84() As String
        Get
            Return Me.longitude_WGS84Field
        End Get
        Set
            Me.longitude_WGS84Field = value
        End Set
    End Property
    
    Public Property latitude_WGS84() As String
        Get
            Return Me.latitude_WGS84Field
        End Get
        Set
            Me.latitude_WGS84Field = value
        End Set
    End Property
    
    Public Property UK_os_reference() As String
        Get
            Return Me.uK_os_referenceField
        End Get
        Set
            Me.uK_os_referenceField = value
        End Set
    End Property
    
    Public Property UK_OS_grid_east() As String
        Get
            Return Me.uK_OS_grid_eastField
        End Get
        Set
            Me.uK_OS_grid_eastField = value
        End Set
    End Property
    
    Public Property UK_OS_grid_north() As String
        Get
            Return Me.uK_OS_grid_northField
        End Get
        Set
            Me.uK_OS_grid_northField = value
        End Set
    End Property
    
    Public Property UK_NHS_code() As String
        Get
            Return Me.uK_NHS_codeField
        End Get
        Set
            Me.uK_NHS_codeField = value
        End Set
    End Property
    
    Public Property UK_NHS_region() As String
        Get
            Return Me.uK_NHS_regionField
        End Get
        Set
            Me.uK_NHS_regionField = value
        End Set
    End Property
    
    Public Property UK_country() As String
        Get
            Return Me.uK_countryField
        End Get
        Set
            Me.uK_countryField = value
        End Set
    End Property
    
    Public Property UK_IntroductionDate() As String
        Get
            Return Me.uK_IntroductionDateField
        End Get
        Set
            Me.uK_IntroductionDateField = value
        End Set
    End Property
    
    Public Property UK_county() As String
        Get
            Return Me.uK_countyField
        End Get
        Set
            Me.uK_countyField = value
        End Set
    End Property
    
    Public Property UK_district() As String
        Get
            Return Me.uK_districtField
        End Get
        Set
            Me.uK_districtField = value
        End Set
    End Property
    
    Public Property UK_ward() As String
        Get
            Return Me.uK_wardField
        End Get
        Set
            Me.uK_wardField = value
        End Set
    End Property
    
    Public Property UK_wardstatus() As String
        Get
            Return Me.uK_wardstatusField
        End Get
        Set
            Me.uK_wardstatusField = value
        End Set
    End Property
    
    Public Property UK_gridstatus() As String
        Get
            Return Me.uK_gridstatusField
        End Get
        Set
            Me.uK_gridstatusField = value
        End Set
    End Property
    
    Public Property GeoDistanceToHomePostcode() As String
        Get
            Return Me.geoDistanceToHomePostcodeField
        End Get
        Set
            Me.geoDistanceToHomePostcodeField = value
        End Set
    End Property
End Class

''' <summary>
''' One entry in a search reply's list: two strings stored as received, with no check that IDs are
''' unique or non-empty.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.simply-postcode-lookup.com/")>  _
Public Class AddressLinesClass
    
    Private idField As String
    
    Private addressField As String
    
    Public Property ID() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    Public Property Address() As String
        Get
            Return Me.addressField
        End Get
        Set
            Me.addressField = value
        End Set
    End Property
End Class

''' <summary>
''' Reply to an address search, combining the list of matched entries with status and credit details
''' in one object.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.simply-postcode-lookup.com/")>  _
Public Class PL_AddressesDataReturnedRecord
    
    ''' <summary>
    ''' Nothing here initializes the array, so it stays Nothing until it is assigned; check for
    ''' Nothing before reading Length or looping over it.
    ''' </summary>
    Private linesField() As AddressLinesClass
    
    ''' <summary>
    ''' Set independently of Lines, and nothing keeps the two in step: a reply with LineCount 3 and
    ''' only two entries is stored as is, so loop over Lines.Length rather than this value.
    ''' </summary>
    Private lineCountField As Long
    
    ''' <summary>
    ''' Defaults to False, like the flag in PL_AddressRecord, so an unfilled record looks like a
    ''' failed search.
    ''' </summary>
    Private searchPerformedWithoutErrorField As Boolean
    
    Private errorMessageField As String
    
    Private buyMoreCreditsURLField As String
    
    Private creditsStatusTextField As String
    
    ''' <summary>
    ''' A Long defaults to 0, so a reply that omits this value cannot be told apart from one that
    ''' reports zero credits left.
    ''' </summary>
    Private creditsLeftField As Long
    
    Public Property Lines() As AddressLinesClass()
        Get
            Return Me.linesField
        End Get
        Set
            Me.linesField = value
        End Set
    End Property
    
    Public Property LineCount() As Long
        Get
            Return Me.lineCountField
        End Get
        Set
            Me.lineCountField = value
        End Set
    End Property
    
    Public Property SearchPerformedWithoutError() As Boolean
        Get
            Return Me.searchPerformedWithoutErrorField
        End Get
        Set
            Me.searchPerformedWithoutErrorField = value
        End Set
    End Property
    
    Public Property ErrorMessage() As String
        Get
            Return Me.errorMessageField
        End Get
        Set
            Me.errorMessageField = value
        End Set
    End Property
    
    Public Property BuyMoreCreditsURL() As String
        Get
            Return Me.buyMoreCreditsURLField
        End Get
        Set
            Me.buyMoreCreditsURLField = value
        End Set
    End Property
    
    Public Property CreditsStatusText() As String
        Get
            Return Me.creditsStatusTextField
        End Get
        Set
            Me.creditsStatusTextField = value
        End Set
    End Property
    
    Public Property CreditsLeft() As Long
        Get
            Return Me.creditsLeftField
        End Get
        Set
            Me.creditsLeftField = value
        End Set
    End Property
End Class

''' <summary>
''' Passed to SearchForAddressCompletedEventHandler when the asynchronous search finishes; the
''' constructor is Friend, so only code in this assembly can create one.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class SearchForAddressCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Raw reply values from the finished call; only element 0 is ever read.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' The base class keeps the exception, the cancel flag and the user state as Error,
        ' Cancelled and UserState, which RaiseExceptionIfNecessary checks later.
        MyBase.New(exception, cancelled, userState)
        ' Arrays are reference types, so this keeps the caller's array itself rather than a copy.
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As PL_AddressesDataReturnedRecord
        Get
            ' If Error is set, this throws a TargetInvocationException that wraps it; if Cancelled
            ' is True, it throws InvalidOperationException, so handlers should test e.Error and
            ' e.Cancelled before reading Result.
            Me.RaiseExceptionIfNecessary
            ' With results = {record}, this returns that record. A Nothing element returns
            ' Nothing, an element of another type throws InvalidCastException, and an empty array
            ' throws IndexOutOfRangeException.
            Return CType(Me.results(0),PL_AddressesDataReturnedRecord)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetAddressRecordCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Same construction as SearchForAddressCompletedEventArgs, only with a different result type.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As PL_AddressRecord
        Get
            Me.RaiseExceptionIfNecessary
            ' Returns a single full address rather than a list; the same error and cancellation
            ' checks run first.
            Return CType(Me.results(0),PL_AddressRecord)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetUrlforPrefuredMapCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Built the same way as the other completion classes; here the reply is expected to be a plain
    ''' String.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' For a String element the cast is direct, and a Nothing element returns Nothing
            ' instead of an empty string.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class SearchForThoroughfareAddressCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Shares its result type with GetAddressRecord and SearchForPostZonData, so a single routine
    ''' that takes PL_AddressRecord can handle all three replies.
    ''' </summary>
    Public ReadOnly Property Result() As PL_AddressRecord
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),PL_AddressRecord)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class SearchForPostZonDataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Follows the same sequence as the other Result properties: check Error and Cancelled, then
    ''' cast element 0.
    ''' </summary>
    Public ReadOnly Property Result() As PL_AddressRecord
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),PL_AddressRecord)
        End Get
    End Property
End Class

''' <summary>
''' A handler with this signature receives the search results; sender is whatever raised the event,
''' and e.Result must only be read once the error and cancellation checks pass.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
Public Delegate Sub SearchForAddressCompletedEventHandler(ByVal sender As Object, ByVal e As SearchForAddressCompletedEventArgs)

''' <summary>
''' Handler signature for a completed single-record lookup.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
Public Delegate Sub GetAddressRecordCompletedEventHandler(ByVal sender As Object, ByVal e As GetAddressRecordCompletedEventArgs)

''' <summary>
''' Handler signature for a completed thoroughfare search; its result is a PL_AddressRecord, not a
''' list.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
Public Delegate Sub SearchForThoroughfareAddressCompletedEventHandler(ByVal sender As Object, ByVal e As SearchForThoroughfareAddressCompletedEventArgs)

''' <summary>
''' Handler signature for a completed SearchForPostZonData call, which also yields a
''' PL_AddressRecord.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
Public Delegate Sub SearchForPostZonDataCompletedEventHandler(ByVal sender As Object, ByVal e As SearchForPostZonDataCompletedEventArgs)

''' <summary>
''' Handler signature for the call whose result is a single String.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
Public Delegate Sub GetUrlforPrefuredMapCompletedEventHandler(ByVal sender As Object, ByVal e As GetUrlforPrefuredMapCompletedEventArgs)

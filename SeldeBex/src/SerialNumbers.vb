Option Strict On

Module SerialNumbers
    ''' <summary>
    ''' New String(-1) makes an empty array; entries go between the braces.
    ''' </summary>
    Public BannedSerialNumbers As String() = New String(-1) {}
    'Add Serial Number Expired Customers here, can use Excel to create list
    Public ExpiredSerialNumbers As String() = New String(-1) {}
    'Add Software Key Expired Customers here, can use Excel to create list
    Public ExpiredSoftwareKeys As String() = New String(-1) {}
End Module

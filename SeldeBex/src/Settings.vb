' Holds the program's shared state as module-level fields (option lists, settings values, file
' paths, the OleDb connection objects, company details) together with the routines that fill and
' use them. Settings are "name = value" lines in a text file in My Documents. ReadSettingsLine
' returns the value from the first line that starts with a given name, InsertSettingsLine appends
' a line, and DeleteSettingsLine rewrites the file through a temporary copy that leaves out
' matching lines. ReadFile, WriteFile, LineIN, Sql, Con, Cmd and Reader are shared by these
' routines, so calls that overlap would disturb each other's state. Load_CompanyLogo fills Photo
' and UrCompanyLogo from the database, FindDongle fills SoftwareID, RegisteredTo and PostcodeID
' from a hardware key, and the two classes adapt printing under Mono.
Option Explicit On
'---------------------------
Imports System
Imports System.IO
Imports System.Math
Imports System.Text
Imports System.Windows
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Security.Cryptography
'---------------------------
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.Odbc
'---------------------------
Imports System.Drawing.Printing.PrintDocument
Imports System.Drawing.Printing.PageSettings
Imports System.Drawing.Printing.PaperSize
Imports System.Drawing.Printing.PaperSource
Imports System.Drawing.Printing.Margins
'----------------------------------------------
Imports ADOX
Imports JRO
Imports System.Drawing.Image
'---------------------------
Imports UnikeyNP
Imports System.Management
Imports System.Net.Mail
Imports ATSMS
Imports System.Windows.Forms.DataGridViewCellStyle

Module Settings

    ''' <summary>
    ''' The separator entry placed between groups in the lists below.
    ''' </summary>
    Private UnderLine As Object = "----------------------------------------------------------------------------------------------------"
    ''' <summary>
    ''' An array's stated upper bound must equal the entry count minus one (32 for the 33 entries
    ''' here), so adding an entry means raising the bound. Each of the three lists ends with a blank
    ''' entry, "YOUR OPTIONS" and a separator.
    ''' </summary>
    Public PaymentTypes As String() = New String(32) {"Cash", "Cash Refund(-)", "Contra", "Counter(Bank)", "Credit Note", UnderLine, "BACS", "Bank Transfer", "CHAPS", "Direct Debit", "Wire Transfer", "Paypal", "Online Payment", UnderLine, "Bank/BS Cheque", "Bounced Cheque(-)", "Cheque (Business)", "Cheque (Personal)", "Cheque Refund(-)", "Postal Order", UnderLine, "American Express", "Card Refund(-)", "Delta", "Electron", "Master Card", "Maestro", "Solo", "Switch", "Visa", " ", "YOUR OPTIONS", UnderLine}
    Public IncomeCategories As String() = New String(7) {"Interest received", "Loan", "Money owed", "Refund", "Sale of assets", " ", "YOUR OPTIONS", UnderLine}
    Public ExpencesCategories As String() = New String(32) {"Accountant Fees", "Advertising", "Bank charges", "Bookkeeper Fees", "Computer equipment", "Custom and Excise", "Direct debit", "Electric bill", "Gas bill", "General Purchase", "Hire/Rental", "Petrol/Diesel/Gas", "Insurance", "Labour charge", "Interest", "Mobile phone bill", "MOT Vehicle", "National Insurance", "Office equipment", "Packaging", "Pension", "Postage fees", "Refund", "Stationary", "Telephone bill", "Travel (taxi,train etc)", "Vehicle bills", "Vehicle TAX", "TAX bill", "Wages", " ", "YOUR OPTIONS", UnderLine}
    ''' <summary>
    ''' These flags hold text, "NO" by default, rather than Boolean values.
    ''' </summary>
    Public DTStockLoaded As String = "NO"
    Public DTStock As New DataTable
    Public DisplayInStockItems As String = "NO"
    Public Form8x6 As String = "NO"
    ''' <summary>
    ''' ReadFile and WriteFile are reused by the settings routines below, and each call opens and
    ''' closes them itself.
    ''' </summary>
    Public CreateFile As StreamWriter
    Public ReadFile As StreamReader
    Public WriteFile As StreamWriter
    Public LineIN As String = Nothing
    ''' <summary>
    ''' DeleteSettingsLine builds its temporary path by replacing "\SI Settings.inf" in this path
    ''' and sets attributes on a path rebuilt from My Documents, so renaming the file means changing
    ''' those lines too.
    ''' </summary>
    Public SISettingsFile = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SI Settings.inf"
    ''' <summary>
    ''' PoSPortConfiguration sets this port up, but nothing here opens it.
    ''' </summary>
    Public EPoSCOMPort As New System.IO.Ports.SerialPort
    Public EPoSCOMName As String = Nothing
    Public EPoSPrnName As String = Nothing
    Public UseEPoS As String = Nothing
    Public UsePoleDisplay As String = Nothing
    Public UseCashDrawer As String = Nothing
    Public AlignText As New StringFormat(StringFormatFlags.DirectionRightToLeft)
    Public PrinterCount As Integer = 0
    Public CheckUnLockCode = Nothing
    Public SIUnlockCode = Nothing
    Public BKUnlockCode = Nothing
    ''' <summary>
    ''' Shared by every query; Load_CompanyLogo replaces all three with new objects.
    ''' </summary>
    Public Cmd As OleDbCommand
    Public Con As OleDbConnection
    Public Reader As OleDbDataReader
    Public WithEvents oGsmModem As New GSMModem
    ''' <summary>
    ''' Takes the first character of zero formatted as currency in the current culture. "£0.00"
    ''' gives "£", but a culture that writes the symbol after the number gives "0".
    ''' </summary>
    Public CurrencySymbol = Strings.Left(String.Format("{0:c}", 0), 1)
    Public Sql As String = Nothing
    Public EnDecryptionKey As String = "00000000"
    Public DateFile As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\sised.dll"
    Public DateFileTemp As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\sised.tmp"
    Public Database As String = Nothing
    Public Restrictions As String = Nothing
    Public Username As String = Nothing
    Public Useremail As String = Nothing
    Public SMTP As String = Nothing
    Public SMTPPort As Integer = 0
    Public SMTPAuth As String = Nothing
    Public SMTPUsername As String = Nothing
    Public SMTPPassword As String = Nothing
    Public SMTPSSLEncrypt As String = Nothing
    Public CreditDays As Integer = 0
    Public WeightType As String = Nothing
    Public DefaultInvText As String = Nothing
    'USER PREFERENCES
    Public UserTitle1 As String = Nothing
    Public UserTitle2 As String = Nothing
    Public UserTitle3 As String = Nothing
    Public UserTitle4 As String = Nothing
    Public UserTitle5 As String = Nothing
    Public UserTitle6 As String = Nothing
    Public UserTitle7 As String = Nothing
    '---------------------------
    'Settings Tab- Preferences-1 (Tax Management) 
    Public Country As String = Nothing
    Public USState As String = Nothing
    Public USCanTax1 As String = Nothing
    Public USCanTax2 As String = Nothing
    Public USCanTax3 As String = Nothing
    Public TaxBand1 As String = Nothing
    Public TaxBand2 As String = Nothing
    Public TaxBand3 As String = Nothing
    Public TaxBand1Name As String = Nothing
    Public TaxBand2Name As String = Nothing
    Public TaxBand3Name As String = Nothing
    Public SellRateBandName1 As String = Nothing
    Public SellRateBandName2 As String = Nothing
    Public SellRateBandName3 As String = Nothing
    '---------------------------
    'EmailSettings
    'RunFromControl
    Public RegName As String = Nothing
    Public InvPrefix As String = Nothing
    Public AltDTGColours As String = Nothing
    Public FreeFormTextBut As String = Nothing
    '---------------------------
    'When Run from Main Form
    Public UrCompanyName
    Public UrCompanyAddress1
    Public UrCompanyAddress2
    Public UrCompanyAddress3
    Public UrCompanyAddress4
    Public UrCompanyAddress5
    Public UrCompanyTelephone
    Public UrCompanyFax
    Public UrCompanyEmail
    Public UrCompanyURL
    Public UrCompanyNumber
    Public UrCompanyVATNumber
    Public UrCompanyLogo
    Public UrCompanyLogoWidth As Integer
    Public UrCompanyLogoHeight As Integer
    ''' <summary>
    ''' Holds the decoded logo bytes; the stream the image is built on wraps this array.
    ''' </summary>
    Public Photo As Byte()
    Public SoftwareID As String = Nothing
    ''' <summary>
    ''' Keeps "- " unless FindDongle reads a name.
    ''' </summary>
    Public RegisteredTo As String = "- "
    Public PostcodeID As String = Nothing


    ''' <summary>
    ''' Reads the first row of tbHousekeeping and turns its Base64 text into the logo image and its
    ''' size.
    ''' </summary>
    Public Sub Load_CompanyLogo()
        ' A failing statement is skipped, so a failed open or an empty table leaves Photo and the
        ' sizes as they were.
        On Error Resume Next

        ' Sql is shared with other code, so it is saved here and restored on both exits.
        Dim SqlSAVE = Sql
        Sql = "SELECT [Header Bitmap], [Header Width], [Header Height] FROM [tbHousekeeping]"
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        ' CloseConnection closes the connection when the reader closes; the later Con.Close closes
        ' it directly.
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read() Then
            Photo = Convert.FromBase64String(Reader.Item("Header Bitmap").ToString)
            UrCompanyLogoWidth = CInt(Reader.Item("Header Width").ToString)
            UrCompanyLogoHeight = CInt(Reader.Item("Header Height").ToString)
            'Check For Cleared Logo and set minimal size
            If Photo.Length = 309 Then
                UrCompanyLogoWidth = 5
                UrCompanyLogoHeight = 5
            End If
        End If
        Con.Close()
        ' Returning early with an empty Photo leaves UrCompanyLogo as Nothing. Sql is restored
        ' on this path too.
        If Photo.Length = 0 Then
            '--------------------------------------
            UrCompanyLogo = Nothing
            '--------------------------------------
            Sql = SqlSAVE
            Exit Sub
        End If
        '--------------------------------------
        UrCompanyLogo = System.Drawing.Image.FromStream(New IO.MemoryStream(Photo))
        Sql = SqlSAVE
    End Sub

    '**************************************************
    'POS PORT CONFIGURATION
    Public Sub PoSPortConfiguration()
        ' The value after " = " on the "EPoS Port" settings line; with no such line,
        ' ReadSettingsLine returns the last line read.
        EPoSCOMName = ReadSettingsLine("EPoS Port")
        With EPoSCOMPort
            ' SerialPort refuses a new PortName while the port is open, so this must run while the
            ' port is closed.
            .PortName = EPoSCOMName
            .BaudRate = CInt("9600")
            .DataBits = 8
            .Handshake = System.IO.Ports.Handshake.None
            .Parity = System.IO.Ports.Parity.None
            ' The value 1 is StopBits.One.
            .StopBits = 1
        End With
    End Sub
    '**************************************************
    Declare Function UniKey Lib "UniKey.DLL" (ByVal fcode As Integer, ByRef handle As Integer, ByRef LP1 As Long, ByRef LP2 As Long, ByRef P1 As Integer, ByRef P2 As Integer, ByRef P3 As Integer, ByRef P4 As Integer, ByRef Buffer As Byte) As Integer
    ''' <summary>
    ''' Each UniKey call returns a status, and any nonzero status ends the routine, so later fields
    ''' keep their earlier values.
    ''' </summary>
    Public Sub FindDongle()
        On Error Resume Next
        ' The buffer is passed by its first element, and the native call works from that address.
        Dim DefByte(4096) As Byte
        Dim handle As Integer
        Dim LP1, LP2, Status As Long
        Dim p1, p2, p3, p4 As Long
        p1 = 65143
        p2 = 39181
        p3 = 52359
        p4 = 20485
        Status = UniKey(1, handle, LP1, LP2, p1, p2, p3, p4, DefByte(0))
        If Status <> 0 Then
             Exit Sub
        End If
        Status = UniKey(3, handle, LP1, LP2, p1, p2, p3, p4, DefByte(0))
        If Status <> 0 Then
            Exit Sub
        End If
        LP1 = 0
        Status = UniKey(10, handle, LP1, LP2, p1, p2, p3, p4, DefByte(0))
        If Status <> 0 Then
            Exit Sub
        End If
        ' LP1 as filled by the previous call, stored as text.
        SoftwareID = LP1
        'Second read user name
        p1 = 3
        p2 = 100
        ' The buffer becomes the UTF-16 bytes of 100 spaces, 200 bytes, so any part the read does
        ' not fill stays as spaces.
        DefByte = System.Text.Encoding.Unicode.GetBytes("                                                                                                    ")
        Status = UniKey(5, handle, LP1, LP2, p1, p2, p3, p4, DefByte(0))
        If Status <> 0 Then
            Exit Sub
        End If
        ' The text before the first backslash becomes RegisteredTo, and the text after it, with
        ' spaces removed, becomes PostcodeID. With no backslash, index 1 fails, the error is
        ' skipped, and PostcodeID is left unchanged.
        RegisteredTo = Split(StrConv(System.Text.Encoding.Unicode.GetString(DefByte), 0), "\")(0)
        PostcodeID = Replace(Split(StrConv(System.Text.Encoding.Unicode.GetString(DefByte), 0), "\")(1), " ", Nothing)
        'Read application handle
        Status = UniKey(4, handle, LP1, LP2, p1, p2, p3, p4, DefByte(0))
        If Status <> 0 Then
            Exit Sub
        End If
    End Sub
    '**********************************
    'ROUND UP NUMBER TO FIT PAPER SIZE
    '**********************************
    Public Function RoundUpNumber(ByVal WholeNumber As Integer)
        ' For example, 57 gives 60, 450 gives 500 and 3200 gives 4000. Values outside 0 to
        ' 999,999 match no case and return 0.
        Dim TwoPlacedWholeNumber = 0
        ' Adds one to the leading digit and appends one zero per remaining digit: 0 gives 10, 50
        ' gives 60, 950 gives 1000.
        Select Case WholeNumber
            Case 0 To 99
                ' A leading 9 gives 10 once incremented, so 95 becomes "10" & "0", which is 100.
                TwoPlacedWholeNumber = CStr(CDbl(Strings.Left(CStr(Val(WholeNumber)), 1)) + 1) & "0"
            Case 100 To 999
                TwoPlacedWholeNumber = CStr(CDbl(Strings.Left(CStr(Val(WholeNumber)), 1)) + 1) & "00"
            Case 1000 To 9999
                TwoPlacedWholeNumber = CStr(CDbl(Strings.Left(CStr(Val(WholeNumber)), 1)) + 1) & "000"
            Case 10000 To 99999
                TwoPlacedWholeNumber = CStr(CDbl(Strings.Left(CStr(Val(WholeNumber)), 1)) + 1) & "0000"
            Case 100000 To 999999
                TwoPlacedWholeNumber = CStr(CDbl(Strings.Left(CStr(Val(WholeNumber)), 1)) + 1) & "00000"
        End Select
        Return TwoPlacedWholeNumber
    End Function
    '****************************************
    'DELETE SETTINGS LINE FROM SETTINGS FILE-----------------------------
    Public Function DeleteSettingsLine(ByVal SettingsLine As String)
        ' Creates the temporary file before the loop, so the rename still finds it when no line is
        ' copied.
        File.AppendText(Replace(SISettingsFile, "\SI Settings.inf", "\SI Temp.inf")).Close()
        ReadFile = File.OpenText(SISettingsFile)
        Do While ReadFile.Peek <> -1
            LineIN = ReadFile.ReadLine
            ' The right side is always True, because a string starts with itself, so only lines
            ' not starting with the name are kept. The name "EPoS Port" also drops "EPoS Port
            ' Name" lines, and an empty name drops every line.
            If LineIN.StartsWith(SettingsLine) <> SettingsLine.StartsWith(SettingsLine) Then
                ' The writer is opened and closed once for each copied line.
                WriteFile = File.AppendText(Replace(SISettingsFile, "\SI Settings.inf", "\SI Temp.inf"))
                WriteFile.WriteLine(LineIN)
                WriteFile.Close()
            End If
        Loop
        ReadFile.Close()
        ' The attribute is set to Normal before the delete, and the new file is hidden again after
        ' the rename.
        File.SetAttributes(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SI Settings.inf", FileAttributes.Normal)
        Kill(SISettingsFile)
        Rename(Replace(SISettingsFile, "\SI Settings.inf", "\SI Temp.inf"), SISettingsFile)
        'Hide file
        File.SetAttributes(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SI Settings.inf", FileAttributes.Hidden)
        Return "Done"
    End Function

    '****************************************
    'INSERT SETTINGS LINE INTO SETTINGS FILE
    Public Function InsertSettingsLine(ByVal SettingsLine As String)
        ' Appends without checking for an existing line with the same name. ReadSettingsLine
        ' returns the first match, so changing a value needs DeleteSettingsLine first.
        WriteFile = File.AppendText(SISettingsFile)
        WriteFile.WriteLine(SettingsLine)
        WriteFile.Close()
        Return "Done"
    End Function
    '****************************************
    'READ SETTINGS LINE FROM SETTINGS FILE
    Public Function ReadSettingsLine(ByVal SettingsLine As String)
        ' Scans from the top and stops at the first line that starts with the name.
        ReadFile = File.OpenText(SISettingsFile)
        Do While ReadFile.Peek <> -1
            LineIN = ReadFile.ReadLine()
            If LineIN.StartsWith(SettingsLine) Then
                ' Keeps only the text between the first and second " = ": "a = b = c" gives "b". A
                ' matching line with no " = " fails here.
                LineIN = (Split(LineIN, " = ")(1))
                Exit Do
            End If
        Loop
        ReadFile.Close()
        ' When nothing matches, this is the whole last line read, or LineIN's earlier value if the
        ' file is empty.
        Return LineIN
    End Function

    '****************************************
    'PRINTING UNDER MONO
    ''' <summary>
    ''' On Mono's printer pages text takes one drawing unit as one point (1/72 inch) whatever the
    ''' page unit, while lines and pictures follow the page unit. With the page unit in points and
    ''' the page scaled by 72/100, both take one unit as the 1/100 inch of Windows. Mono draws every
    ''' page of a job on the same Graphics, so the scale is set afresh on each page.
    ''' </summary>
    Public Class PrinterPageController
        Inherits StandardPrintController
        Public Overrides Function OnStartPage(ByVal document As PrintDocument, ByVal e As PrintPageEventArgs) As Graphics
            Dim Page As Graphics = MyBase.OnStartPage(document, e)
            ' Mono reuses the Graphics, so without this reset the scale would compound, giving
            ' 0.72 × 0.72 = 0.5184 on the second page.
            Page.ResetTransform()
            Page.PageUnit = GraphicsUnit.Point
            Page.ScaleTransform(0.72F, 0.72F)
            Return Page
        End Function
    End Class

    ''' <summary>
    ''' Joined once by FrmMain under Mono as a message filter, so that it meets each window when the
    ''' window first takes part in the program's messages. The window's printouts that print straight
    ''' to the printer go through PrinterPageController (previews keep their own controller), and the
    ''' print button of a print preview, which under Mono only writes "do print here", prints the
    ''' preview's document.
    ''' </summary>
    Public Class PrintingUnderMono
        Implements IMessageFilter
        ''' <summary>
        ''' The single filter instance to be added to the message loop.
        ''' </summary>
        Public Shared ReadOnly Hook As New PrintingUnderMono
        ''' <summary>
        ''' Forms already handled, so each form is handled once.
        ''' </summary>
        Private ReadOnly Joined As New List(Of Form)

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            ' Disposed forms are dropped first, so the list does not grow as windows close.
            Joined.RemoveAll(Function(Done) Done.IsDisposed)
            For Each Open As Form In Application.OpenForms
                If Joined.Contains(Open) Then Continue For
                Joined.Add(Open)
                ' Reflection on the form's own type with NonPublic returns that class's private
                ' fields, not private fields declared in its base classes.
                For Each Field In Open.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                    ' An exact type match, so fields typed as a subclass of PrintDocument are
                    ' passed over.
                    If Field.FieldType IsNot GetType(PrintDocument) Then Continue For
                    Dim Document = CType(Field.GetValue(Open), PrintDocument)
                    ' Only a controller of exactly StandardPrintController is replaced. A document
                    ' assigned to the field after the form was first seen is not changed.
                    If Document IsNot Nothing AndAlso Document.PrintController.GetType() Is GetType(StandardPrintController) Then Document.PrintController = New PrinterPageController
                Next
                ' Hooks the preview's first toolbar.
                If TypeOf Open Is PrintPreviewDialog Then AddHandler Open.Controls.OfType(Of ToolBar)().First().ButtonClick, AddressOf PreviewPrint_Click
            Next
            ' False lets every message go on to its window.
            Return False
        End Function

        Private Sub PreviewPrint_Click(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs)
            ' Only the first button acts; the others keep their normal behaviour.
            If CType(sender, ToolBar).Buttons.IndexOf(e.Button) <> 0 Then Exit Sub
            Dim Document As PrintDocument = CType(CType(sender, ToolBar).FindForm(), PrintPreviewDialog).Document
            ' Set on every click, because the preview may have put its own controller on the
            ' document.
            Document.PrintController = New PrinterPageController
            Document.Print()
        End Sub
    End Class
End Module

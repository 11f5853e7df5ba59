' Holds the declarations of a Windows Forms form: its control references, its OleDb data-access
' objects and the working values that every part of the partial class FrmContacts shares. Controls
' are declared WithEvents so that methods of the class can attach to their events through Handles
' clauses. Plain Dim fields are private to the class and last as long as each form instance does.
' The Shared fields hold a single value for the whole program.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmContacts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for non-visual components; it is declared without New, so it stays Nothing until
    ''' something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets a Handles clause attach to each control's events, and assigning a different
    ''' instance to one of these fields moves those handlers onto the new instance.
    ''' </summary>
    Friend WithEvents ChkBoxEmployee As System.Windows.Forms.CheckBox
    Friend WithEvents TxtCustDirectLine As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    ''' <summary>
    ''' The three notes boxes are typed RichTextBoxEx rather than the stock RichTextBox, so they
    ''' must be created as that type.
    ''' </summary>
    Friend WithEvents RTBCustNotes As RichTextBoxEx
    Friend WithEvents RTBSuppNotes As RichTextBoxEx
    Friend WithEvents RTBOtherNotes As RichTextBoxEx
    Friend WithEvents DtgContactList As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Twenty-six single-letter buttons, A to Z, are declared here in three runs of eight, nine and
    ''' nine rather than in alphabetical order; declaration order has no effect on behaviour.
    ''' </summary>
    Friend WithEvents BtnH As System.Windows.Forms.Button
    Friend WithEvents BtnG As System.Windows.Forms.Button
    Friend WithEvents BtnF As System.Windows.Forms.Button
    Friend WithEvents BtnE As System.Windows.Forms.Button
    Friend WithEvents BtnD As System.Windows.Forms.Button
    Friend WithEvents BtnC As System.Windows.Forms.Button
    Friend WithEvents BtnB As System.Windows.Forms.Button
    Friend WithEvents BtnA As System.Windows.Forms.Button
    Friend WithEvents BtnQ As System.Windows.Forms.Button
    Friend WithEvents BtnP As System.Windows.Forms.Button
    Friend WithEvents BtnO As System.Windows.Forms.Button
    Friend WithEvents BtnN As System.Windows.Forms.Button
    Friend WithEvents BtnM As System.Windows.Forms.Button
    Friend WithEvents BtnL As System.Windows.Forms.Button
    Friend WithEvents BtnK As System.Windows.Forms.Button
    Friend WithEvents BtnJ As System.Windows.Forms.Button
    Friend WithEvents BtnI As System.Windows.Forms.Button
    Friend WithEvents BtnZ As System.Windows.Forms.Button
    Friend WithEvents BtnY As System.Windows.Forms.Button
    Friend WithEvents BtnX As System.Windows.Forms.Button
    Friend WithEvents BtnW As System.Windows.Forms.Button
    Friend WithEvents BtnV As System.Windows.Forms.Button
    Friend WithEvents BtnU As System.Windows.Forms.Button
    Friend WithEvents BtnT As System.Windows.Forms.Button
    Friend WithEvents BtnS As System.Windows.Forms.Button
    Friend WithEvents BtnR As System.Windows.Forms.Button
    Friend WithEvents BtnCopyEmails As System.Windows.Forms.Button
    Friend WithEvents ChkBoxManAccNo As System.Windows.Forms.CheckBox
    Friend WithEvents BtnImportCont As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TCPOnlinePostcodeSearch As System.Windows.Forms.TabPage
    Friend WithEvents BtnCustMap As System.Windows.Forms.Button
    Friend WithEvents BtnSuppMap As System.Windows.Forms.Button
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents LblCreditLeft As System.Windows.Forms.Label
    Friend WithEvents LnkMoreCredit As System.Windows.Forms.LinkLabel
    Friend WithEvents BtnOtherMap As System.Windows.Forms.Button
    Friend WithEvents BtnCustDelMap As System.Windows.Forms.Button
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents LstViewPostcodeResults As System.Windows.Forms.ListView
    ''' <summary>
    ''' ID and Address are ListView column header objects, not data values; they are separate from
    ''' the Address1 to Address6 strings declared further down.
    ''' </summary>
    Friend WithEvents ID As System.Windows.Forms.ColumnHeader
    Friend WithEvents Address As System.Windows.Forms.ColumnHeader
    Friend WithEvents TxtSearchPostcodeDB As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents ChkBoxCounty As System.Windows.Forms.CheckBox
    Friend WithEvents BtnPhoneCust As System.Windows.Forms.Button
    Friend WithEvents BtnPhoneCustMob As System.Windows.Forms.Button
    Friend WithEvents BtnPhoneSuppMob As System.Windows.Forms.Button
    Friend WithEvents BtnPhoneSupp As System.Windows.Forms.Button
    Friend WithEvents BtnPhoneOtherMob As System.Windows.Forms.Button
    Friend WithEvents BtnPhoneOther As System.Windows.Forms.Button
    Friend WithEvents BtnFaxCust As System.Windows.Forms.Button
    Friend WithEvents BtnFaxSupp As System.Windows.Forms.Button
    Friend WithEvents BtnFaxOther As System.Windows.Forms.Button
    Friend WithEvents BtnDirectCust As System.Windows.Forms.Button
    Friend WithEvents BtnDirectSupp As System.Windows.Forms.Button
    Friend WithEvents BtnDirectOther As System.Windows.Forms.Button
    Friend WithEvents BtnCustPhoneDelivery As System.Windows.Forms.Button
    Friend WithEvents ChkBoxCustPartPayment As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxSuppPartPayment As System.Windows.Forms.CheckBox
    Friend WithEvents TxtSearchAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents TxtHouseNoName As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents BtnNewInv As System.Windows.Forms.Button
    Friend WithEvents BtnNewQuo As System.Windows.Forms.Button
    Friend WithEvents BtnNewPO As System.Windows.Forms.Button
    Friend WithEvents ChkBoxDelAdd As System.Windows.Forms.CheckBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents TxtDateCreated As System.Windows.Forms.TextBox
    Friend WithEvents TCCustNotes As System.Windows.Forms.TabControl
    Friend WithEvents TCPCustNotes As System.Windows.Forms.TabPage
    Friend WithEvents TCPMoreCustContacts As System.Windows.Forms.TabPage
    Friend WithEvents TxtCustExtConTelephone As System.Windows.Forms.TextBox
    Friend WithEvents TxtCustExtConName As System.Windows.Forms.TextBox
    Friend WithEvents BtnDelCustExtCon As System.Windows.Forms.Button
    Friend WithEvents BtnAddCustExtCon As System.Windows.Forms.Button
    Friend WithEvents DtgCustExtraCon As System.Windows.Forms.DataGridView
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents TxtCustExtPosition As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents TCSuppNotes As System.Windows.Forms.TabControl
    Friend WithEvents TCPSuppNotes As System.Windows.Forms.TabPage
    Friend WithEvents TCPMoreSuppContacts As System.Windows.Forms.TabPage
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents TxtSuppExtPosition As System.Windows.Forms.TextBox
    Friend WithEvents TxtSuppExtConTelephone As System.Windows.Forms.TextBox
    Friend WithEvents TxtSuppExtConName As System.Windows.Forms.TextBox
    Friend WithEvents BtnDelSuppExtCon As System.Windows.Forms.Button
    Friend WithEvents BtnAddSuppExtCon As System.Windows.Forms.Button
    Friend WithEvents DtgSuppExtraCon As System.Windows.Forms.DataGridView
    Friend WithEvents ChkboxUserInfo7 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Dim at class level makes a field Private to FrmContacts, so only code inside the partial
    ''' class can read or write these.
    ''' </summary>
    Dim PostcodeAccountInfo As String
    Dim FilterContactsBy As String
    ''' <summary>
    ''' Public references to other forms start as Nothing, so a form must be created or assigned to
    ''' one of these fields before its members are used.
    ''' </summary>
    Public QuoteForm As FrmQuote
    Public InvoiceForm As FrmInvoice
    Public POForm As FrmPO
    Public RMAForm As FrmRMA
    Public FaultForm As FrmFaults
    ''' <summary>
    ''' These are Shared and have no As clause, so each is an Object held once for every FrmContacts
    ''' instance and reachable from other classes as, for example, FrmContacts.CustAccNo; a value
    ''' set through one window is therefore seen by all of them. Leaving out the type compiles only
    ''' with Option Strict Off.
    ''' </summary>
    Public Shared FromForm
    Public Shared CustAccNo
    Public Shared SuppAccno
    Dim Sql As String
    Dim WebPin As Integer
    ''' <summary>
    ''' Untyped, so this is an Object field; any value stored here is boxed, and operations on it
    ''' are late bound.
    ''' </summary>
    Dim AccNoStart

    ''' <summary>
    ''' ConAccNo and StatementName, like AgedName below, are also untyped Object fields, unlike the
    ''' Integer ConIdNo between them.
    ''' </summary>
    Dim ConAccNo
    Dim StatementName
    Dim ConIdNo As Integer

    Dim AgedName
    Dim ContactType As String

    Dim BackToForm As String

    ''' <summary>
    ''' Numeric fields such as SellTotal, SellIncTotal, WebPin and ConIdNo start at 0, and String
    ''' and Object fields start at Nothing, until code assigns them.
    ''' </summary>
    Dim SellTotal As Double
    Dim SellIncTotal As Double
    ''' <summary>
    ''' The data-access objects are fields rather than locals, so one method can open a connection
    ''' or reader that another method later uses or closes. An OleDbConnection serving an open
    ''' OleDbDataReader stays busy until that reader is closed.
    ''' </summary>
    Dim Reader As OleDbDataReader
    Dim Con As OleDbConnection
    Dim DA As OleDbDataAdapter
    Dim Cmd As OleDbCommand

    ''' <summary>
    ''' Working string fields keep their last assigned value between calls, because they live on the
    ''' form instance rather than inside a method.
    ''' </summary>
    Dim LineIn As String
    Dim CompContact As String
    Dim Contact As String
    Dim Address1 As String
    Dim Address2 As String
    Dim Address3 As String
    Dim Address4 As String
    Dim Address5 As String
    Dim Address6 As String
    Dim PostCode As String
    Dim Telephone As String
    Dim Fax As String
    Dim Email As String
    Dim ContType As String
    Dim UserInfo1 As String
    Dim UserInfo2 As String
    Dim UserInfo3 As String
    Dim UserInfo4 As String
    Dim UserInfo5 As String
    Dim UserInfo6 As String

End Class

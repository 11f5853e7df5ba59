' Holds the designer-generated half of the system settings form. It declares every control the
' form shows: business details, document numbering, tax rates and bands, logo, custom field
' titles, SMTP, modem and EPoS options. It also holds the per-form state: a Jet OleDb connection,
' state and province name lists, and a VAT value. Field initialisers run before the constructor
' body, so the connection string and the region arrays exist before InitializeComponent builds the
' controls. Dispose releases the designer's component container first and then lets the base form
' tear down its handle and child controls.
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSystemSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The flag is True only on an explicit Dispose call, not from the finaliser. The container
        ' stays Nothing when the designer added no components needing it, so the check avoids a
        ' null reference.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This always runs, whatever the flag, so the base Form still releases its window handle
        ' and child controls after the container is gone.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Outer tab control; the Tcp-prefixed fields that follow are its candidate pages. A second
    ''' control, TcSystemSettings2, and TabControl1 further down hold further pages.
    ''' </summary>
    Friend WithEvents TcSystemSettings1 As System.Windows.Forms.TabControl
    Friend WithEvents TcpBuisDetails As System.Windows.Forms.TabPage
    Friend WithEvents TcpBasicSet As System.Windows.Forms.TabPage
    Friend WithEvents TcpRates As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Next-number values for purchase orders, invoices and quotes are plain text boxes. Anything
    ''' reading them gets strings and must convert and check them itself; an empty box yields an
    ''' empty string, not zero.
    ''' </summary>
    Friend WithEvents TxtNextPONo As System.Windows.Forms.TextBox
    Friend WithEvents TxtNextInvoiceNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtNextQuoteNo As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' Three tax rate boxes, matched by index to the LblNameRate labels below and to TxtTaxName1 to
    ''' TxtTaxName3. Keep all three sets in step if a rate is added or removed.
    ''' </summary>
    Friend WithEvents TxtTax3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtTax2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtTax1 As System.Windows.Forms.TextBox
    Friend WithEvents LblNameRate3 As System.Windows.Forms.Label
    Friend WithEvents LblNameRate2 As System.Windows.Forms.Label
    Friend WithEvents LblNameRate1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Three band boxes, again numbered 1 to 3 and held as text like the tax rates.
    ''' </summary>
    Friend WithEvents TxtBand3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBand2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBand1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Address lines one to four sit here; TxtAddress5 is declared further down next to the
    ''' LblPostZip label. Code that walks the address should use the names, not declaration order.
    ''' </summary>
    Friend WithEvents TxtAddress4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtVATNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtCompNo As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A label whose text can be changed at run time, unlike the numbered static labels around it.
    ''' </summary>
    Friend WithEvents LblTaxName As System.Windows.Forms.Label
    Friend WithEvents TxtFax As System.Windows.Forms.TextBox
    Friend WithEvents TxtTelephone As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtAddress5 As System.Windows.Forms.TextBox
    Friend WithEvents LblPostZip As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtCompName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The single save button for the form; the fields it reads span several tab pages.
    ''' </summary>
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TcpLogo As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents BtnDelLogo As System.Windows.Forms.Button
    Friend WithEvents BtnInsertLogo As System.Windows.Forms.Button
    ''' <summary>
    ''' The logo picture box works together with the insert and delete buttons, OpenFileDialog1 and
    ''' the two size text boxes.
    ''' </summary>
    Friend WithEvents PicBoxLogo As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ChkBoxDispInStockItems As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' Logo width and height are entered as text, so non-numeric or empty input has to be handled
    ''' wherever they are parsed.
    ''' </summary>
    Friend WithEvents TxtLogoWidth As System.Windows.Forms.TextBox
    Friend WithEvents TxtLogoHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ChkBoxForm8x6 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxTSPosition As System.Windows.Forms.CheckBox
    Friend WithEvents TxtUrl As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' A combo box whose item list is not fixed by a declaration.
    ''' </summary>
    Friend WithEvents CmbBoxMachineID As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TxtCredLim As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtNextRMANo As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The country combo sits beside CmbBoxStateProv and LblStateProv. The USAStates and
    ''' CanadianProvinces arrays below are lists that can fill the state or province combo.
    ''' </summary>
    Friend WithEvents CmbBoxCountry As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtTaxName3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtTaxName2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtTaxName1 As System.Windows.Forms.TextBox
    Friend WithEvents LblDefault As System.Windows.Forms.Label
    Friend WithEvents LblRegName As System.Windows.Forms.Label
    Friend WithEvents CmbBoxStateProv As System.Windows.Forms.ComboBox
    Friend WithEvents LblStateProv As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TcpFields As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' Six of the seven user title boxes are declared here out of numeric order, and TxtUserTitle7
    ''' comes much later. Rely on the field names, not their position.
    ''' </summary>
    Friend WithEvents TxtUserTitle4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtUserTitle3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtUserTitle2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtUserTitle1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtUserTitle5 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TxtUserTitle6 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TxtNextFaultNo As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TxtInvPre As System.Windows.Forms.TextBox
    Friend WithEvents ChkBoxAltGTDColours As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxQP As System.Windows.Forms.CheckBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    ''' <summary>
    ''' The SMTP port is a text box, so a blank or non-numeric entry is possible until it is
    ''' converted.
    ''' </summary>
    Friend WithEvents TxtSMTP As System.Windows.Forms.TextBox
    Friend WithEvents TxtSMTPPort As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    ''' <summary>
    ''' The modem port combo works with TxtPredial on the same settings area.
    ''' </summary>
    Friend WithEvents CmbBoxModemPort As System.Windows.Forms.ComboBox
    Friend WithEvents TxtPredial As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TcSystemSettings2 As System.Windows.Forms.TabControl
    Friend WithEvents TcpSystem As System.Windows.Forms.TabPage
    Friend WithEvents TcpSMTP As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The authentication group box works with ChkBoxSMTPAuth, grouping the username, password and
    ''' encryption type inputs.
    ''' </summary>
    Friend WithEvents GrpBoxSMTPAuth As System.Windows.Forms.GroupBox
    Friend WithEvents ChkBoxSMTPAuth As System.Windows.Forms.CheckBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents CmbBoxEncrypType As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Holds the SMTP password as ordinary form text.
    ''' </summary>
    Friend WithEvents TxtSMTPPassword As System.Windows.Forms.TextBox
    Friend WithEvents TxtSMTPUsername As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtCredDays As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    ''' <summary>
    ''' The EPoS serial port choice, alongside the EPoS printer, pole display and cash drawer
    ''' options in GrpBoxUseEPoS.
    ''' </summary>
    Friend WithEvents CmbBoxEPoSPort As System.Windows.Forms.ComboBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TcpEPoS As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Paired with GrpBoxUseEPoS, the group holding the EPoS-specific controls.
    ''' </summary>
    Friend WithEvents ChkBoxUseEPoS As System.Windows.Forms.CheckBox
    Friend WithEvents GrpBoxUseEPoS As System.Windows.Forms.GroupBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents ChkBoxUsePoleDisplay As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Name kept as spelled; renaming it means updating every Handles clause that refers to it.
    ''' </summary>
    Friend WithEvents BntEPoSGuide As System.Windows.Forms.Button
    Friend WithEvents ChkBoxUseCashDrawer As System.Windows.Forms.CheckBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents CmbBoxEPoSPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents CmbBoxWeight As System.Windows.Forms.ComboBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents CmbBoxInvText As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents TxtUserTitle7 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A third tab control, holding the document number and optional settings pages.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TcpDocNumbers As System.Windows.Forms.TabPage
    Friend WithEvents TcpOptSettings As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkBoxFFT As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Settings.Database is read once, when the form is constructed, so it must be set before the
    ''' form is created. A later change does not reach this connection. Constructing an
    ''' OleDbConnection does not open it, so creating the form touches no database file.
    ''' </summary>
    Dim Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
    ''' <summary>
    ''' Fifty state names in alphabetical order, five per source row across ten rows. Index 0 is
    ''' Alabama and index 49 is Wyoming.
    ''' </summary>
    Dim USAStates() As String = {"Alabama", "Alaska", "Arizona", "Arkansas", "California", _
                                "Colorado", "Connecticut", "Delaware", "Florida", "Georgia", _
                                "Hawaii", "Idaho", "Illinois", "Indiana", "Iowa", _
                                "Kansas", "Kentucky", "Louisiana", "Maine", "Maryland", _
                                "Massachusetts", "Michigan", "Minnesota", "Mississippi", "Missouri", _
                                "Montana", "Nebraska", "Nevada", "New Hampshire", "New Jersey", _
                                "New Mexico", "New York", "North Carolina", "North Dakota", "Ohio", _
                                "Oklahoma", "Oregon", "Pennsylvania", "Rhode Island", "South Carolina", _
                                "South Dakota", "Tennessee", "Texas", "Utah", "Vermont", _
                                "Virginia", "Washington", "West Virginia", "Wisconsin", "Wyoming"}

    ''' <summary>
    ''' Fourteen entries: ten provinces, then a single-space entry at index 10, then three
    ''' territories. Two entries carry surrounding asterisks, so code comparing or storing these
    ''' strings sees those characters and the space as part of the value.
    ''' </summary>
    Dim CanadianProvinces() As String = {"Alberta", "British Columbia", "Manitoba", "New Brunswick", "Newfoundland and Labrador", _
                                         "Nova Scotia", "Ontario", "* Prince Edward Island *", "* Quebec *", "Saskatchewan", " ", "Northwest Territories", "Nunavut", "Yukon"}
    ''' <summary>
    ''' Starts at 0.0 for each new form instance.
    ''' </summary>
    Dim DefaultVATChanged As Double = 0.0

    ''' <summary>
    ''' InitializeComponent must run before any control field is touched; until then they are all
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class

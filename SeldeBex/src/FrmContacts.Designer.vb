Partial Class FrmContacts
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmContacts))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TcContacts = New System.Windows.Forms.TabControl
        Me.TpcCustomers = New System.Windows.Forms.TabPage
        Me.TCCustInfo = New System.Windows.Forms.TabControl
        Me.TCPCustMainInfo = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.ChkBoxManAccNo = New System.Windows.Forms.CheckBox
        Me.BtnDelCust = New System.Windows.Forms.Button
        Me.BtnPrnCust = New System.Windows.Forms.Button
        Me.BtnSaveCust = New System.Windows.Forms.Button
        Me.BtnCanSavCust = New System.Windows.Forms.Button
        Me.BtnNewCust = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ChkboxUserInfo7 = New System.Windows.Forms.CheckBox
        Me.PnlUSCANTax = New System.Windows.Forms.Panel
        Me.ChkBoxTax3 = New System.Windows.Forms.CheckBox
        Me.ChkBoxTax2 = New System.Windows.Forms.CheckBox
        Me.LblTaxAmount = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.ChkBoxTax1 = New System.Windows.Forms.CheckBox
        Me.TCCustNotes = New System.Windows.Forms.TabControl
        Me.TCPCustNotes = New System.Windows.Forms.TabPage
        Me.BtnCustDateTime = New System.Windows.Forms.Button
        Me.RTBCustNotes = New SeldeBex.RichTextBoxEx
        Me.TCPMoreCustContacts = New System.Windows.Forms.TabPage
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.TxtCustExtPosition = New System.Windows.Forms.TextBox
        Me.TxtCustExtConTelephone = New System.Windows.Forms.TextBox
        Me.TxtCustExtConName = New System.Windows.Forms.TextBox
        Me.BtnDelCustExtCon = New System.Windows.Forms.Button
        Me.BtnAddCustExtCon = New System.Windows.Forms.Button
        Me.DtgCustExtraCon = New System.Windows.Forms.DataGridView
        Me.TxtDateCreated = New System.Windows.Forms.TextBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtCustAccNo = New System.Windows.Forms.TextBox
        Me.BtnNewInv = New System.Windows.Forms.Button
        Me.BtnNewQuo = New System.Windows.Forms.Button
        Me.BtnDirectCust = New System.Windows.Forms.Button
        Me.BtnFaxCust = New System.Windows.Forms.Button
        Me.BtnPhoneCustMob = New System.Windows.Forms.Button
        Me.TxtCustTelephone = New System.Windows.Forms.TextBox
        Me.BtnPhoneCust = New System.Windows.Forms.Button
        Me.BtnCustMap = New System.Windows.Forms.Button
        Me.TxtSecurityIDNo = New System.Windows.Forms.TextBox
        Me.TxtCustDirectLine = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.BtnClearCountry = New System.Windows.Forms.Button
        Me.Label63 = New System.Windows.Forms.Label
        Me.CmbBoxCountry = New System.Windows.Forms.ComboBox
        Me.TxtUserInfo1 = New System.Windows.Forms.TextBox
        Me.LblUserTitle1 = New System.Windows.Forms.Label
        Me.ChkBoxTAXExempt = New System.Windows.Forms.CheckBox
        Me.ChkBoxPopup = New System.Windows.Forms.CheckBox
        Me.TxtCustAddress = New System.Windows.Forms.TextBox
        Me.ChkBoxMailShotEmail = New System.Windows.Forms.CheckBox
        Me.BtnSetCredLim = New System.Windows.Forms.Button
        Me.CmbBoxCustSource = New System.Windows.Forms.ComboBox
        Me.TxtCredLim = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.CmbBoxBand = New System.Windows.Forms.ComboBox
        Me.BtnCopyAddress1 = New System.Windows.Forms.Button
        Me.BtnAutoGenIDNo = New System.Windows.Forms.Button
        Me.BtnAddCustSource = New System.Windows.Forms.Button
        Me.BtnGotoCustURL = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.TxtCustWeb = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.BtnEmailCust = New System.Windows.Forms.Button
        Me.TxtCustPostCode = New System.Windows.Forms.TextBox
        Me.ChkBoxStop = New System.Windows.Forms.CheckBox
        Me.TxtCustCompName = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.TxtCustEmail = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtCustMobile = New System.Windows.Forms.TextBox
        Me.LblCustMobile = New System.Windows.Forms.Label
        Me.TxtCustFax = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.LblCustPostZip = New System.Windows.Forms.Label
        Me.TxtCustName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TCPDelExtra = New System.Windows.Forms.TabPage
        Me.GroupBox23 = New System.Windows.Forms.GroupBox
        Me.GroupBox25 = New System.Windows.Forms.GroupBox
        Me.BtnCustPhoneDelivery = New System.Windows.Forms.Button
        Me.BtnCustDelMap = New System.Windows.Forms.Button
        Me.TxtUserInfo6 = New System.Windows.Forms.TextBox
        Me.LblUserTitle6 = New System.Windows.Forms.Label
        Me.TxtUserInfo5 = New System.Windows.Forms.TextBox
        Me.LblUserTitle5 = New System.Windows.Forms.Label
        Me.TxtUserInfo4 = New System.Windows.Forms.TextBox
        Me.TxtUserInfo2 = New System.Windows.Forms.TextBox
        Me.TxtUserInfo3 = New System.Windows.Forms.TextBox
        Me.LblUserTitle3 = New System.Windows.Forms.Label
        Me.LblUserTitle2 = New System.Windows.Forms.Label
        Me.LblUserTitle4 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.BtnEmailDelCust = New System.Windows.Forms.Button
        Me.TxtCustDelEmail = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TxtCustDelTelephone = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.GroupBox26 = New System.Windows.Forms.GroupBox
        Me.GroupBox27 = New System.Windows.Forms.GroupBox
        Me.TxtCustDelPostcode = New System.Windows.Forms.TextBox
        Me.TxtCustDelCompName = New System.Windows.Forms.TextBox
        Me.TxtCustDelName = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtCustDelAddress = New System.Windows.Forms.TextBox
        Me.BtnCopyAddress2 = New System.Windows.Forms.Button
        Me.LblCustPostZip2 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.TCPCustAccountInfo = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GrpBoxCustPayments = New System.Windows.Forms.GroupBox
        Me.ChkBoxCustPartPayment = New System.Windows.Forms.CheckBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.DtgCustPayments = New System.Windows.Forms.DataGridView
        Me.LstBoxCustPaymentMethods = New System.Windows.Forms.ListBox
        Me.DtgCustInvoices = New System.Windows.Forms.DataGridView
        Me.BtnPrnInvLst = New System.Windows.Forms.Button
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.LblCustChosenInvTotal = New System.Windows.Forms.Label
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.LblCustInvDue = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.LblCustInvPaid = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.LblCustInvTotal = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.TxtCustChequeNo = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.TxtCustAmountPaid = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.BtnRemoveCustPayment = New System.Windows.Forms.Button
        Me.BtnEnterCustPayment = New System.Windows.Forms.Button
        Me.TCPCustUnpaidInv = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.GrpBoxCustUnpaidInv = New System.Windows.Forms.GroupBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.GroupBox24 = New System.Windows.Forms.GroupBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.LblCustUnpainInvsTotal = New System.Windows.Forms.Label
        Me.BtnPrnCustUnpaid = New System.Windows.Forms.Button
        Me.TxtCust90PlusDays = New System.Windows.Forms.TextBox
        Me.TxtCust90Days = New System.Windows.Forms.TextBox
        Me.TxtCust60Days = New System.Windows.Forms.TextBox
        Me.TxtCust30Days = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.DtgCustAgedInvoices = New System.Windows.Forms.DataGridView
        Me.Label15 = New System.Windows.Forms.Label
        Me.TCPOnlinePostcodeSearch = New System.Windows.Forms.TabPage
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.ChkBoxDelAdd = New System.Windows.Forms.CheckBox
        Me.TxtHouseNoName = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.ChkBoxCounty = New System.Windows.Forms.CheckBox
        Me.TxtSearchPostcodeDB = New System.Windows.Forms.TextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.LstViewPostcodeResults = New System.Windows.Forms.ListView
        Me.ID = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Address = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.LblCreditLeft = New System.Windows.Forms.Label
        Me.LnkMoreCredit = New System.Windows.Forms.LinkLabel
        Me.TpcSuppliers = New System.Windows.Forms.TabPage
        Me.TCSuppInfo = New System.Windows.Forms.TabControl
        Me.TCPSuppMainInfo = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.BtnDelSupp = New System.Windows.Forms.Button
        Me.BtnPrnSupp = New System.Windows.Forms.Button
        Me.BtnSaveSupp = New System.Windows.Forms.Button
        Me.BtnCanSavSupp = New System.Windows.Forms.Button
        Me.BtnNewSupp = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.TCSuppNotes = New System.Windows.Forms.TabControl
        Me.TCPSuppNotes = New System.Windows.Forms.TabPage
        Me.RTBSuppNotes = New SeldeBex.RichTextBoxEx
        Me.BtnSuppDateTime = New System.Windows.Forms.Button
        Me.TCPMoreSuppContacts = New System.Windows.Forms.TabPage
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.TxtSuppExtPosition = New System.Windows.Forms.TextBox
        Me.TxtSuppExtConTelephone = New System.Windows.Forms.TextBox
        Me.TxtSuppExtConName = New System.Windows.Forms.TextBox
        Me.BtnDelSuppExtCon = New System.Windows.Forms.Button
        Me.BtnAddSuppExtCon = New System.Windows.Forms.Button
        Me.DtgSuppExtraCon = New System.Windows.Forms.DataGridView
        Me.BtnNewPO = New System.Windows.Forms.Button
        Me.BtnDirectSupp = New System.Windows.Forms.Button
        Me.BtnFaxSupp = New System.Windows.Forms.Button
        Me.BtnPhoneSuppMob = New System.Windows.Forms.Button
        Me.BtnPhoneSupp = New System.Windows.Forms.Button
        Me.BtnSuppMap = New System.Windows.Forms.Button
        Me.TxtOurCredLim = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.BtnCopyAddress = New System.Windows.Forms.Button
        Me.LblSuppSource = New System.Windows.Forms.Label
        Me.TxtSuppPostCode = New System.Windows.Forms.TextBox
        Me.BtnGotoSuppUrl = New System.Windows.Forms.Button
        Me.BtnEmailSupp = New System.Windows.Forms.Button
        Me.TxtSuppWeb = New System.Windows.Forms.TextBox
        Me.TxtSuppEmail = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.BtnAddSuppSource = New System.Windows.Forms.Button
        Me.CmbBoxSuppSource = New System.Windows.Forms.ComboBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.TxtSuppAccNo = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtOurAccNo = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtSuppDirectLine = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtSuppMobile = New System.Windows.Forms.TextBox
        Me.LblSuppMobile = New System.Windows.Forms.Label
        Me.TxtSuppFax = New System.Windows.Forms.TextBox
        Me.TxtSuppTelephone = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.TxtSuppAddress = New System.Windows.Forms.TextBox
        Me.LblSuppPostZip = New System.Windows.Forms.Label
        Me.TxtSuppName = New System.Windows.Forms.TextBox
        Me.TxtSuppCompName = New System.Windows.Forms.TextBox
        Me.LblSuppAddress = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.TCPSuppAccountInfo = New System.Windows.Forms.TabPage
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.GrpBoxSuppPayments = New System.Windows.Forms.GroupBox
        Me.ChkBoxSuppPartPayment = New System.Windows.Forms.CheckBox
        Me.BtnPrnPOLst = New System.Windows.Forms.Button
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.DtgSuppPayments = New System.Windows.Forms.DataGridView
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.LblSuppChosenPOTotal = New System.Windows.Forms.Label
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.LblSuppPODue = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.LblSuppPOPaid = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.LblSuppPOTotal = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.DtgSuppPO = New System.Windows.Forms.DataGridView
        Me.TxtSuppChequeNo = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.TxtSuppAmountPaid = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.BtnRemoveSuppPayment = New System.Windows.Forms.Button
        Me.BtnEnterSuppPayment = New System.Windows.Forms.Button
        Me.LstBoxSuppPaymentMethods = New System.Windows.Forms.ListBox
        Me.TpcOtherContacts = New System.Windows.Forms.TabPage
        Me.TCOtherContacts = New System.Windows.Forms.TabControl
        Me.TcpOthers = New System.Windows.Forms.TabPage
        Me.GroupBox30 = New System.Windows.Forms.GroupBox
        Me.GroupBox31 = New System.Windows.Forms.GroupBox
        Me.BtnDelOther = New System.Windows.Forms.Button
        Me.BtnPrnOther = New System.Windows.Forms.Button
        Me.BtnSaveOther = New System.Windows.Forms.Button
        Me.BtnCanSavOther = New System.Windows.Forms.Button
        Me.BtnNewOther = New System.Windows.Forms.Button
        Me.GroupBox32 = New System.Windows.Forms.GroupBox
        Me.BtnDirectOther = New System.Windows.Forms.Button
        Me.BtnFaxOther = New System.Windows.Forms.Button
        Me.BtnPhoneOtherMob = New System.Windows.Forms.Button
        Me.BtnPhoneOther = New System.Windows.Forms.Button
        Me.BtnOtherMap = New System.Windows.Forms.Button
        Me.RTBOtherNotes = New SeldeBex.RichTextBoxEx
        Me.ChkBoxEmployee = New System.Windows.Forms.CheckBox
        Me.BtnGotoOtherUrl = New System.Windows.Forms.Button
        Me.BtnEmailOther = New System.Windows.Forms.Button
        Me.TxtOtherWeb = New System.Windows.Forms.TextBox
        Me.TxtOtherEmail = New System.Windows.Forms.TextBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.BtnOtherDateTime = New System.Windows.Forms.Button
        Me.BtnCopyAddress3 = New System.Windows.Forms.Button
        Me.TxtOtherPostCode = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.GroupBox34 = New System.Windows.Forms.GroupBox
        Me.TxtOtherAccNo = New System.Windows.Forms.TextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.TxtOtherDirectLine = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.TxtOtherMobile = New System.Windows.Forms.TextBox
        Me.LblOtherMobile = New System.Windows.Forms.Label
        Me.TxtOtherFax = New System.Windows.Forms.TextBox
        Me.TxtOtherTelephone = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.GroupBox35 = New System.Windows.Forms.GroupBox
        Me.TxtOtherAddress = New System.Windows.Forms.TextBox
        Me.LblOtherPostZip = New System.Windows.Forms.Label
        Me.TxtOtherName = New System.Windows.Forms.TextBox
        Me.TxtOtherCompName = New System.Windows.Forms.TextBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.TpcConList = New System.Windows.Forms.TabPage
        Me.DtgContactList = New System.Windows.Forms.DataGridView
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.TxtSearchAddress = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.BtnZ = New System.Windows.Forms.Button
        Me.BtnY = New System.Windows.Forms.Button
        Me.BtnX = New System.Windows.Forms.Button
        Me.BtnW = New System.Windows.Forms.Button
        Me.BtnV = New System.Windows.Forms.Button
        Me.BtnU = New System.Windows.Forms.Button
        Me.BtnT = New System.Windows.Forms.Button
        Me.BtnS = New System.Windows.Forms.Button
        Me.BtnR = New System.Windows.Forms.Button
        Me.BtnQ = New System.Windows.Forms.Button
        Me.BtnP = New System.Windows.Forms.Button
        Me.BtnO = New System.Windows.Forms.Button
        Me.BtnN = New System.Windows.Forms.Button
        Me.BtnM = New System.Windows.Forms.Button
        Me.BtnL = New System.Windows.Forms.Button
        Me.BtnK = New System.Windows.Forms.Button
        Me.BtnJ = New System.Windows.Forms.Button
        Me.BtnI = New System.Windows.Forms.Button
        Me.BtnH = New System.Windows.Forms.Button
        Me.BtnG = New System.Windows.Forms.Button
        Me.BtnF = New System.Windows.Forms.Button
        Me.BtnE = New System.Windows.Forms.Button
        Me.BtnD = New System.Windows.Forms.Button
        Me.BtnC = New System.Windows.Forms.Button
        Me.BtnB = New System.Windows.Forms.Button
        Me.BtnA = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtSearchNotes = New System.Windows.Forms.TextBox
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.BtnImportCont = New System.Windows.Forms.Button
        Me.BtnCopyEmails = New System.Windows.Forms.Button
        Me.BtnExportCont = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.BtnPrnConList = New System.Windows.Forms.Button
        Me.BtnClear = New System.Windows.Forms.Button
        Me.CmbBoxContFilter = New System.Windows.Forms.ComboBox
        Me.TxtSearchAccNo = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.TxtSearchPostCode = New System.Windows.Forms.TextBox
        Me.LblPostZipCodeSearch = New System.Windows.Forms.Label
        Me.TxtSearchConName = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.TxtSearchCompName = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.PrnCustInfo = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PrnSuppInfo = New System.Drawing.Printing.PrintDocument
        Me.PrnContacts = New System.Drawing.Printing.PrintDocument
        Me.TTContact = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrnStatement = New System.Drawing.Printing.PrintDocument
        Me.PrnUnpaidInv = New System.Drawing.Printing.PrintDocument
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.PrnOtherInfo = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.TcContacts.SuspendLayout()
        Me.TpcCustomers.SuspendLayout()
        Me.TCCustInfo.SuspendLayout()
        Me.TCPCustMainInfo.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.PnlUSCANTax.SuspendLayout()
        Me.TCCustNotes.SuspendLayout()
        Me.TCPCustNotes.SuspendLayout()
        Me.TCPMoreCustContacts.SuspendLayout()
        CType(Me.DtgCustExtraCon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TCPDelExtra.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.TCPCustAccountInfo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrpBoxCustPayments.SuspendLayout()
        CType(Me.DtgCustPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtgCustInvoices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.TCPCustUnpaidInv.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GrpBoxCustUnpaidInv.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        CType(Me.DtgCustAgedInvoices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TCPOnlinePostcodeSearch.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.TpcSuppliers.SuspendLayout()
        Me.TCSuppInfo.SuspendLayout()
        Me.TCPSuppMainInfo.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TCSuppNotes.SuspendLayout()
        Me.TCPSuppNotes.SuspendLayout()
        Me.TCPMoreSuppContacts.SuspendLayout()
        CType(Me.DtgSuppExtraCon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TCPSuppAccountInfo.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GrpBoxSuppPayments.SuspendLayout()
        CType(Me.DtgSuppPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        CType(Me.DtgSuppPO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TpcOtherContacts.SuspendLayout()
        Me.TCOtherContacts.SuspendLayout()
        Me.TcpOthers.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.TpcConList.SuspendLayout()
        CType(Me.DtgContactList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.SuspendLayout()
        '
        'TcContacts
        '
        Me.TcContacts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TcContacts.Controls.Add(Me.TpcCustomers)
        Me.TcContacts.Controls.Add(Me.TpcSuppliers)
        Me.TcContacts.Controls.Add(Me.TpcOtherContacts)
        Me.TcContacts.Controls.Add(Me.TpcConList)
        Me.TcContacts.Location = New System.Drawing.Point(4, 4)
        Me.TcContacts.Name = "TcContacts"
        Me.TcContacts.SelectedIndex = 0
        Me.TcContacts.Size = New System.Drawing.Size(1009, 728)
        Me.TcContacts.TabIndex = 3
        '
        'TpcCustomers
        '
        Me.TpcCustomers.BackColor = System.Drawing.SystemColors.Control
        Me.TpcCustomers.Controls.Add(Me.TCCustInfo)
        Me.TpcCustomers.Location = New System.Drawing.Point(4, 22)
        Me.TpcCustomers.Name = "TpcCustomers"
        Me.TpcCustomers.Size = New System.Drawing.Size(1001, 702)
        Me.TpcCustomers.TabIndex = 0
        Me.TpcCustomers.Text = "Customer"
        '
        'TCCustInfo
        '
        Me.TCCustInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCCustInfo.Controls.Add(Me.TCPCustMainInfo)
        Me.TCCustInfo.Controls.Add(Me.TCPDelExtra)
        Me.TCCustInfo.Controls.Add(Me.TCPCustAccountInfo)
        Me.TCCustInfo.Controls.Add(Me.TCPCustUnpaidInv)
        Me.TCCustInfo.Controls.Add(Me.TCPOnlinePostcodeSearch)
        Me.TCCustInfo.Location = New System.Drawing.Point(4, 4)
        Me.TCCustInfo.Name = "TCCustInfo"
        Me.TCCustInfo.SelectedIndex = 0
        Me.TCCustInfo.Size = New System.Drawing.Size(992, 695)
        Me.TCCustInfo.TabIndex = 0
        '
        'TCPCustMainInfo
        '
        Me.TCPCustMainInfo.BackColor = System.Drawing.Color.Transparent
        Me.TCPCustMainInfo.Controls.Add(Me.GroupBox2)
        Me.TCPCustMainInfo.Location = New System.Drawing.Point(4, 22)
        Me.TCPCustMainInfo.Name = "TCPCustMainInfo"
        Me.TCPCustMainInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPCustMainInfo.Size = New System.Drawing.Size(984, 669)
        Me.TCPCustMainInfo.TabIndex = 0
        Me.TCPCustMainInfo.Text = "Main Details"
        Me.TCPCustMainInfo.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.GroupBox12)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(-4, -16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(992, 701)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'GroupBox12
        '
        Me.GroupBox12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox12.Controls.Add(Me.ChkBoxManAccNo)
        Me.GroupBox12.Controls.Add(Me.BtnDelCust)
        Me.GroupBox12.Controls.Add(Me.BtnPrnCust)
        Me.GroupBox12.Controls.Add(Me.BtnSaveCust)
        Me.GroupBox12.Controls.Add(Me.BtnCanSavCust)
        Me.GroupBox12.Controls.Add(Me.BtnNewCust)
        Me.GroupBox12.Location = New System.Drawing.Point(8, 14)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(976, 33)
        Me.GroupBox12.TabIndex = 3
        Me.GroupBox12.TabStop = False
        '
        'ChkBoxManAccNo
        '
        Me.ChkBoxManAccNo.AutoSize = True
        Me.ChkBoxManAccNo.Location = New System.Drawing.Point(583, 12)
        Me.ChkBoxManAccNo.Name = "ChkBoxManAccNo"
        Me.ChkBoxManAccNo.Size = New System.Drawing.Size(171, 17)
        Me.ChkBoxManAccNo.TabIndex = 12
        Me.ChkBoxManAccNo.Text = "Manual Account Number Entry"
        Me.TTContact.SetToolTip(Me.ChkBoxManAccNo, "Use this to manually enter your customers" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "account number. Simp" & _
                "ly Invoice will not" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "auto generate an account number.")
        Me.ChkBoxManAccNo.UseVisualStyleBackColor = True
        Me.ChkBoxManAccNo.Visible = False
        '
        'BtnDelCust
        '
        Me.BtnDelCust.Enabled = False
        Me.BtnDelCust.Image = CType(resources.GetObject("BtnDelCust.Image"), System.Drawing.Image)
        Me.BtnDelCust.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDelCust.Location = New System.Drawing.Point(422, 8)
        Me.BtnDelCust.Name = "BtnDelCust"
        Me.BtnDelCust.Size = New System.Drawing.Size(106, 23)
        Me.BtnDelCust.TabIndex = 11
        Me.BtnDelCust.Text = "Delete Customer"
        Me.BtnDelCust.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelCust.UseVisualStyleBackColor = True
        '
        'BtnPrnCust
        '
        Me.BtnPrnCust.Enabled = False
        Me.BtnPrnCust.Image = CType(resources.GetObject("BtnPrnCust.Image"), System.Drawing.Image)
        Me.BtnPrnCust.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnCust.Location = New System.Drawing.Point(317, 8)
        Me.BtnPrnCust.Name = "BtnPrnCust"
        Me.BtnPrnCust.Size = New System.Drawing.Size(106, 23)
        Me.BtnPrnCust.TabIndex = 10
        Me.BtnPrnCust.Text = "Print Information"
        Me.BtnPrnCust.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnSaveCust
        '
        Me.BtnSaveCust.Enabled = False
        Me.BtnSaveCust.Image = CType(resources.GetObject("BtnSaveCust.Image"), System.Drawing.Image)
        Me.BtnSaveCust.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSaveCust.Location = New System.Drawing.Point(107, 8)
        Me.BtnSaveCust.Name = "BtnSaveCust"
        Me.BtnSaveCust.Size = New System.Drawing.Size(106, 23)
        Me.BtnSaveCust.TabIndex = 9
        Me.BtnSaveCust.Text = "Save / Update"
        Me.BtnSaveCust.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnCanSavCust
        '
        Me.BtnCanSavCust.Enabled = False
        Me.BtnCanSavCust.Image = CType(resources.GetObject("BtnCanSavCust.Image"), System.Drawing.Image)
        Me.BtnCanSavCust.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCanSavCust.Location = New System.Drawing.Point(212, 8)
        Me.BtnCanSavCust.Name = "BtnCanSavCust"
        Me.BtnCanSavCust.Size = New System.Drawing.Size(106, 23)
        Me.BtnCanSavCust.TabIndex = 8
        Me.BtnCanSavCust.Text = "    Cancel All"
        '
        'BtnNewCust
        '
        Me.BtnNewCust.Image = CType(resources.GetObject("BtnNewCust.Image"), System.Drawing.Image)
        Me.BtnNewCust.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNewCust.Location = New System.Drawing.Point(2, 8)
        Me.BtnNewCust.Name = "BtnNewCust"
        Me.BtnNewCust.Size = New System.Drawing.Size(106, 23)
        Me.BtnNewCust.TabIndex = 6
        Me.BtnNewCust.Text = "     New Customer"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.ChkboxUserInfo7)
        Me.GroupBox3.Controls.Add(Me.PnlUSCANTax)
        Me.GroupBox3.Controls.Add(Me.TCCustNotes)
        Me.GroupBox3.Controls.Add(Me.TxtDateCreated)
        Me.GroupBox3.Controls.Add(Me.Label73)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.TxtCustAccNo)
        Me.GroupBox3.Controls.Add(Me.BtnNewInv)
        Me.GroupBox3.Controls.Add(Me.BtnNewQuo)
        Me.GroupBox3.Controls.Add(Me.BtnDirectCust)
        Me.GroupBox3.Controls.Add(Me.BtnFaxCust)
        Me.GroupBox3.Controls.Add(Me.BtnPhoneCustMob)
        Me.GroupBox3.Controls.Add(Me.TxtCustTelephone)
        Me.GroupBox3.Controls.Add(Me.BtnPhoneCust)
        Me.GroupBox3.Controls.Add(Me.BtnCustMap)
        Me.GroupBox3.Controls.Add(Me.TxtSecurityIDNo)
        Me.GroupBox3.Controls.Add(Me.TxtCustDirectLine)
        Me.GroupBox3.Controls.Add(Me.Label67)
        Me.GroupBox3.Controls.Add(Me.BtnClearCountry)
        Me.GroupBox3.Controls.Add(Me.Label63)
        Me.GroupBox3.Controls.Add(Me.CmbBoxCountry)
        Me.GroupBox3.Controls.Add(Me.TxtUserInfo1)
        Me.GroupBox3.Controls.Add(Me.LblUserTitle1)
        Me.GroupBox3.Controls.Add(Me.ChkBoxTAXExempt)
        Me.GroupBox3.Controls.Add(Me.ChkBoxPopup)
        Me.GroupBox3.Controls.Add(Me.TxtCustAddress)
        Me.GroupBox3.Controls.Add(Me.ChkBoxMailShotEmail)
        Me.GroupBox3.Controls.Add(Me.BtnSetCredLim)
        Me.GroupBox3.Controls.Add(Me.CmbBoxCustSource)
        Me.GroupBox3.Controls.Add(Me.TxtCredLim)
        Me.GroupBox3.Controls.Add(Me.Label37)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.CmbBoxBand)
        Me.GroupBox3.Controls.Add(Me.BtnCopyAddress1)
        Me.GroupBox3.Controls.Add(Me.BtnAutoGenIDNo)
        Me.GroupBox3.Controls.Add(Me.BtnAddCustSource)
        Me.GroupBox3.Controls.Add(Me.BtnGotoCustURL)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.TxtCustWeb)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.BtnEmailCust)
        Me.GroupBox3.Controls.Add(Me.TxtCustPostCode)
        Me.GroupBox3.Controls.Add(Me.ChkBoxStop)
        Me.GroupBox3.Controls.Add(Me.TxtCustCompName)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.GroupBox8)
        Me.GroupBox3.Controls.Add(Me.TxtCustEmail)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.TxtCustMobile)
        Me.GroupBox3.Controls.Add(Me.LblCustMobile)
        Me.GroupBox3.Controls.Add(Me.TxtCustFax)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.GroupBox13)
        Me.GroupBox3.Controls.Add(Me.LblCustPostZip)
        Me.GroupBox3.Controls.Add(Me.TxtCustName)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 44)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(976, 638)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'ChkboxUserInfo7
        '
        Me.ChkboxUserInfo7.AutoSize = True
        Me.ChkboxUserInfo7.Location = New System.Drawing.Point(583, 91)
        Me.ChkboxUserInfo7.Name = "ChkboxUserInfo7"
        Me.ChkboxUserInfo7.Size = New System.Drawing.Size(29, 17)
        Me.ChkboxUserInfo7.TabIndex = 92
        Me.ChkboxUserInfo7.Text = ":"
        Me.ChkboxUserInfo7.UseVisualStyleBackColor = True
        '
        'PnlUSCANTax
        '
        Me.PnlUSCANTax.Controls.Add(Me.ChkBoxTax3)
        Me.PnlUSCANTax.Controls.Add(Me.ChkBoxTax2)
        Me.PnlUSCANTax.Controls.Add(Me.LblTaxAmount)
        Me.PnlUSCANTax.Controls.Add(Me.Label4)
        Me.PnlUSCANTax.Controls.Add(Me.Label19)
        Me.PnlUSCANTax.Controls.Add(Me.ChkBoxTax1)
        Me.PnlUSCANTax.Location = New System.Drawing.Point(574, 112)
        Me.PnlUSCANTax.Name = "PnlUSCANTax"
        Me.PnlUSCANTax.Size = New System.Drawing.Size(175, 62)
        Me.PnlUSCANTax.TabIndex = 65
        '
        'ChkBoxTax3
        '
        Me.ChkBoxTax3.Location = New System.Drawing.Point(119, 23)
        Me.ChkBoxTax3.Name = "ChkBoxTax3"
        Me.ChkBoxTax3.Size = New System.Drawing.Size(53, 17)
        Me.ChkBoxTax3.TabIndex = 63
        Me.ChkBoxTax3.Text = ":"
        Me.ChkBoxTax3.UseVisualStyleBackColor = True
        '
        'ChkBoxTax2
        '
        Me.ChkBoxTax2.Location = New System.Drawing.Point(60, 23)
        Me.ChkBoxTax2.Name = "ChkBoxTax2"
        Me.ChkBoxTax2.Size = New System.Drawing.Size(59, 17)
        Me.ChkBoxTax2.TabIndex = 62
        Me.ChkBoxTax2.Text = ":"
        Me.ChkBoxTax2.UseVisualStyleBackColor = True
        '
        'LblTaxAmount
        '
        Me.LblTaxAmount.AutoSize = True
        Me.LblTaxAmount.Location = New System.Drawing.Point(74, 43)
        Me.LblTaxAmount.Name = "LblTaxAmount"
        Me.LblTaxAmount.Size = New System.Drawing.Size(13, 13)
        Me.LblTaxAmount.TabIndex = 65
        Me.LblTaxAmount.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(2, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(168, 13)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "Tax that applies to customer"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(3, 43)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, 13)
        Me.Label19.TabIndex = 64
        Me.Label19.Text = "Total Tax % ="
        '
        'ChkBoxTax1
        '
        Me.ChkBoxTax1.Location = New System.Drawing.Point(9, 23)
        Me.ChkBoxTax1.Name = "ChkBoxTax1"
        Me.ChkBoxTax1.Size = New System.Drawing.Size(55, 17)
        Me.ChkBoxTax1.TabIndex = 61
        Me.ChkBoxTax1.Text = ":"
        Me.ChkBoxTax1.UseVisualStyleBackColor = True
        '
        'TCCustNotes
        '
        Me.TCCustNotes.Controls.Add(Me.TCPCustNotes)
        Me.TCCustNotes.Controls.Add(Me.TCPMoreCustContacts)
        Me.TCCustNotes.Location = New System.Drawing.Point(290, 161)
        Me.TCCustNotes.Name = "TCCustNotes"
        Me.TCCustNotes.SelectedIndex = 0
        Me.TCCustNotes.Size = New System.Drawing.Size(456, 188)
        Me.TCCustNotes.TabIndex = 91
        '
        'TCPCustNotes
        '
        Me.TCPCustNotes.BackColor = System.Drawing.SystemColors.Control
        Me.TCPCustNotes.Controls.Add(Me.BtnCustDateTime)
        Me.TCPCustNotes.Controls.Add(Me.RTBCustNotes)
        Me.TCPCustNotes.Location = New System.Drawing.Point(4, 22)
        Me.TCPCustNotes.Name = "TCPCustNotes"
        Me.TCPCustNotes.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPCustNotes.Size = New System.Drawing.Size(448, 162)
        Me.TCPCustNotes.TabIndex = 0
        Me.TCPCustNotes.Text = "Short Notes"
        '
        'BtnCustDateTime
        '
        Me.BtnCustDateTime.Location = New System.Drawing.Point(3, 3)
        Me.BtnCustDateTime.Name = "BtnCustDateTime"
        Me.BtnCustDateTime.Size = New System.Drawing.Size(75, 20)
        Me.BtnCustDateTime.TabIndex = 74
        Me.BtnCustDateTime.Text = "D/T Stamp"
        Me.TTContact.SetToolTip(Me.BtnCustDateTime, "Date and Time stamp")
        '
        'RTBCustNotes
        '
        Me.RTBCustNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RTBCustNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.RTBCustNotes.Location = New System.Drawing.Point(3, 25)
        Me.RTBCustNotes.Name = "RTBCustNotes"
        Me.RTBCustNotes.Size = New System.Drawing.Size(442, 134)
        Me.RTBCustNotes.TabIndex = 77
        Me.RTBCustNotes.Text = ""
        '
        'TCPMoreCustContacts
        '
        Me.TCPMoreCustContacts.BackColor = System.Drawing.SystemColors.Control
        Me.TCPMoreCustContacts.Controls.Add(Me.Label80)
        Me.TCPMoreCustContacts.Controls.Add(Me.Label76)
        Me.TCPMoreCustContacts.Controls.Add(Me.Label82)
        Me.TCPMoreCustContacts.Controls.Add(Me.TxtCustExtPosition)
        Me.TCPMoreCustContacts.Controls.Add(Me.TxtCustExtConTelephone)
        Me.TCPMoreCustContacts.Controls.Add(Me.TxtCustExtConName)
        Me.TCPMoreCustContacts.Controls.Add(Me.BtnDelCustExtCon)
        Me.TCPMoreCustContacts.Controls.Add(Me.BtnAddCustExtCon)
        Me.TCPMoreCustContacts.Controls.Add(Me.DtgCustExtraCon)
        Me.TCPMoreCustContacts.Location = New System.Drawing.Point(4, 22)
        Me.TCPMoreCustContacts.Name = "TCPMoreCustContacts"
        Me.TCPMoreCustContacts.Padding = New System.Windows.Forms.Padding(3)
        Me.TCPMoreCustContacts.Size = New System.Drawing.Size(448, 162)
        Me.TCPMoreCustContacts.TabIndex = 1
        Me.TCPMoreCustContacts.Text = "More Contacts"
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label80.ForeColor = System.Drawing.SystemColors.Window
        Me.Label80.Image = CType(resources.GetObject("Label80.Image"), System.Drawing.Image)
        Me.Label80.Location = New System.Drawing.Point(3, 140)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(63, 20)
        Me.Label80.TabIndex = 108
        Me.Label80.Text = "Position:"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label76.ForeColor = System.Drawing.SystemColors.Window
        Me.Label76.Image = CType(resources.GetObject("Label76.Image"), System.Drawing.Image)
        Me.Label76.Location = New System.Drawing.Point(3, 118)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(63, 20)
        Me.Label76.TabIndex = 107
        Me.Label76.Text = "Phone No:"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label82.ForeColor = System.Drawing.SystemColors.Window
        Me.Label82.Image = CType(resources.GetObject("Label82.Image"), System.Drawing.Image)
        Me.Label82.Location = New System.Drawing.Point(3, 96)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(63, 20)
        Me.Label82.TabIndex = 106
        Me.Label82.Text = "Name:"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustExtPosition
        '
        Me.TxtCustExtPosition.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustExtPosition.Location = New System.Drawing.Point(66, 140)
        Me.TxtCustExtPosition.Name = "TxtCustExtPosition"
        Me.TxtCustExtPosition.Size = New System.Drawing.Size(124, 20)
        Me.TxtCustExtPosition.TabIndex = 104
        '
        'TxtCustExtConTelephone
        '
        Me.TxtCustExtConTelephone.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustExtConTelephone.Location = New System.Drawing.Point(66, 118)
        Me.TxtCustExtConTelephone.Name = "TxtCustExtConTelephone"
        Me.TxtCustExtConTelephone.Size = New System.Drawing.Size(124, 20)
        Me.TxtCustExtConTelephone.TabIndex = 101
        '
        'TxtCustExtConName
        '
        Me.TxtCustExtConName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustExtConName.Location = New System.Drawing.Point(66, 96)
        Me.TxtCustExtConName.Name = "TxtCustExtConName"
        Me.TxtCustExtConName.Size = New System.Drawing.Size(124, 20)
        Me.TxtCustExtConName.TabIndex = 100
        '
        'BtnDelCustExtCon
        '
        Me.BtnDelCustExtCon.Image = CType(resources.GetObject("BtnDelCustExtCon.Image"), System.Drawing.Image)
        Me.BtnDelCustExtCon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDelCustExtCon.Location = New System.Drawing.Point(321, 117)
        Me.BtnDelCustExtCon.Name = "BtnDelCustExtCon"
        Me.BtnDelCustExtCon.Size = New System.Drawing.Size(75, 23)
        Me.BtnDelCustExtCon.TabIndex = 99
        Me.BtnDelCustExtCon.Text = "     Delete"
        Me.BtnDelCustExtCon.UseVisualStyleBackColor = True
        '
        'BtnAddCustExtCon
        '
        Me.BtnAddCustExtCon.Image = CType(resources.GetObject("BtnAddCustExtCon.Image"), System.Drawing.Image)
        Me.BtnAddCustExtCon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAddCustExtCon.Location = New System.Drawing.Point(243, 117)
        Me.BtnAddCustExtCon.Name = "BtnAddCustExtCon"
        Me.BtnAddCustExtCon.Size = New System.Drawing.Size(75, 23)
        Me.BtnAddCustExtCon.TabIndex = 98
        Me.BtnAddCustExtCon.Text = "     Add"
        Me.BtnAddCustExtCon.UseVisualStyleBackColor = True
        '
        'DtgCustExtraCon
        '
        Me.DtgCustExtraCon.AllowUserToAddRows = False
        Me.DtgCustExtraCon.AllowUserToDeleteRows = False
        Me.DtgCustExtraCon.AllowUserToResizeColumns = False
        Me.DtgCustExtraCon.AllowUserToResizeRows = False
        Me.DtgCustExtraCon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtgCustExtraCon.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DtgCustExtraCon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DtgCustExtraCon.Location = New System.Drawing.Point(3, 3)
        Me.DtgCustExtraCon.Name = "DtgCustExtraCon"
        Me.DtgCustExtraCon.ReadOnly = True
        Me.DtgCustExtraCon.RowHeadersVisible = False
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DtgCustExtraCon.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DtgCustExtraCon.ShowEditingIcon = False
        Me.DtgCustExtraCon.Size = New System.Drawing.Size(442, 91)
        Me.DtgCustExtraCon.TabIndex = 97
        '
        'TxtDateCreated
        '
        Me.TxtDateCreated.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtDateCreated.Enabled = False
        Me.TxtDateCreated.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDateCreated.Location = New System.Drawing.Point(386, 15)
        Me.TxtDateCreated.Name = "TxtDateCreated"
        Me.TxtDateCreated.Size = New System.Drawing.Size(75, 20)
        Me.TxtDateCreated.TabIndex = 90
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label73.ForeColor = System.Drawing.SystemColors.Window
        Me.Label73.Image = CType(resources.GetObject("Label73.Image"), System.Drawing.Image)
        Me.Label73.Location = New System.Drawing.Point(291, 15)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(96, 20)
        Me.Label73.TabIndex = 89
        Me.Label73.Text = "Date Created:"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label10.ForeColor = System.Drawing.SystemColors.Window
        Me.Label10.Image = CType(resources.GetObject("Label10.Image"), System.Drawing.Image)
        Me.Label10.Location = New System.Drawing.Point(10, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 20)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Acc No:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustAccNo
        '
        Me.TxtCustAccNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustAccNo.Enabled = False
        Me.TxtCustAccNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCustAccNo.Location = New System.Drawing.Point(98, 16)
        Me.TxtCustAccNo.Name = "TxtCustAccNo"
        Me.TxtCustAccNo.Size = New System.Drawing.Size(57, 20)
        Me.TxtCustAccNo.TabIndex = 0
        '
        'BtnNewInv
        '
        Me.BtnNewInv.Image = CType(resources.GetObject("BtnNewInv.Image"), System.Drawing.Image)
        Me.BtnNewInv.Location = New System.Drawing.Point(176, 15)
        Me.BtnNewInv.Name = "BtnNewInv"
        Me.BtnNewInv.Size = New System.Drawing.Size(22, 22)
        Me.BtnNewInv.TabIndex = 87
        Me.TTContact.SetToolTip(Me.BtnNewInv, "Create a new Invoice for this customer")
        Me.BtnNewInv.UseVisualStyleBackColor = True
        '
        'BtnNewQuo
        '
        Me.BtnNewQuo.Image = CType(resources.GetObject("BtnNewQuo.Image"), System.Drawing.Image)
        Me.BtnNewQuo.Location = New System.Drawing.Point(155, 15)
        Me.BtnNewQuo.Name = "BtnNewQuo"
        Me.BtnNewQuo.Size = New System.Drawing.Size(22, 22)
        Me.BtnNewQuo.TabIndex = 86
        Me.TTContact.SetToolTip(Me.BtnNewQuo, "Create a new Quote for this customer")
        Me.BtnNewQuo.UseVisualStyleBackColor = True
        '
        'BtnDirectCust
        '
        Me.BtnDirectCust.Image = CType(resources.GetObject("BtnDirectCust.Image"), System.Drawing.Image)
        Me.BtnDirectCust.Location = New System.Drawing.Point(253, 279)
        Me.BtnDirectCust.Name = "BtnDirectCust"
        Me.BtnDirectCust.Size = New System.Drawing.Size(22, 22)
        Me.BtnDirectCust.TabIndex = 85
        Me.TTContact.SetToolTip(Me.BtnDirectCust, "Dial customers land line number")
        Me.BtnDirectCust.UseVisualStyleBackColor = True
        '
        'BtnFaxCust
        '
        Me.BtnFaxCust.Image = CType(resources.GetObject("BtnFaxCust.Image"), System.Drawing.Image)
        Me.BtnFaxCust.Location = New System.Drawing.Point(253, 231)
        Me.BtnFaxCust.Name = "BtnFaxCust"
        Me.BtnFaxCust.Size = New System.Drawing.Size(22, 22)
        Me.BtnFaxCust.TabIndex = 84
        Me.TTContact.SetToolTip(Me.BtnFaxCust, "Dial customers fax line number")
        Me.BtnFaxCust.UseVisualStyleBackColor = True
        '
        'BtnPhoneCustMob
        '
        Me.BtnPhoneCustMob.Image = CType(resources.GetObject("BtnPhoneCustMob.Image"), System.Drawing.Image)
        Me.BtnPhoneCustMob.Location = New System.Drawing.Point(253, 255)
        Me.BtnPhoneCustMob.Name = "BtnPhoneCustMob"
        Me.BtnPhoneCustMob.Size = New System.Drawing.Size(22, 22)
        Me.BtnPhoneCustMob.TabIndex = 83
        Me.TTContact.SetToolTip(Me.BtnPhoneCustMob, "Dial customers mobile number")
        Me.BtnPhoneCustMob.UseVisualStyleBackColor = True
        '
        'TxtCustTelephone
        '
        Me.TxtCustTelephone.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCustTelephone.Enabled = False
        Me.TxtCustTelephone.Location = New System.Drawing.Point(98, 208)
        Me.TxtCustTelephone.MaxLength = 20
        Me.TxtCustTelephone.Name = "TxtCustTelephone"
        Me.TxtCustTelephone.Size = New System.Drawing.Size(155, 20)
        Me.TxtCustTelephone.TabIndex = 5
        '
        'BtnPhoneCust
        '
        Me.BtnPhoneCust.Image = CType(resources.GetObject("BtnPhoneCust.Image"), System.Drawing.Image)
        Me.BtnPhoneCust.Location = New System.Drawing.Point(253, 207)
        Me.BtnPhoneCust.Name = "BtnPhoneCust"
        Me.BtnPhoneCust.Size = New System.Drawing.Size(22, 22)
        Me.BtnPhoneCust.TabIndex = 82
        Me.TTContact.SetToolTip(Me.BtnPhoneCust, "Dial customers land line number")
        Me.BtnPhoneCust.UseVisualStyleBackColor = True
        '
        'BtnCustMap
        '
        Me.BtnCustMap.Image = CType(resources.GetObject("BtnCustMap.Image"), System.Drawing.Image)
        Me.BtnCustMap.Location = New System.Drawing.Point(158, 171)
        Me.BtnCustMap.Name = "BtnCustMap"
        Me.BtnCustMap.Size = New System.Drawing.Size(22, 22)
        Me.BtnCustMap.TabIndex = 81
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class

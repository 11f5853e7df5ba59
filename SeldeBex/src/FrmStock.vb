' Declares the controls and form-level state of a stock form with two tab pages. One page has a
' category tree with refresh and print buttons; the other edits a single item: code, barcode,
' category, manufacturer, supplier, location, weight, cost, VAT, three sell-price bands, stock
' figures, notes and a picture. A bank of numbered check boxes and two margin combo boxes with a
' save button sit beside these. The fields below hold the current item's values, mostly as text,
' along with link, tree-view and barcode-drawing state. Because the class is Partial and marked
' DesignerGenerated, these declarations join any other Partial Class FrmStock into a single type,
' while the Imports above apply only to this file.
#Region "Imports"
Imports SeldeBex.My.Resources
Imports System.ComponentModel
Imports ADOX
Imports System.Drawing.Printing

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmStock
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class bind to each control's events. Assigning a new
    ''' control to one of these fields moves those handlers to the new control and detaches them
    ''' from the old one.
    ''' </summary>
    Friend WithEvents TcStock As System.Windows.Forms.TabControl
    Friend WithEvents TcpStock As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnRefresh As System.Windows.Forms.Button
    Friend WithEvents BtnPrnStock As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TvCategories As System.Windows.Forms.TreeView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtAddCategory As System.Windows.Forms.TextBox
    Friend WithEvents TcpItemInfo As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtItemNotes As System.Windows.Forms.TextBox
    Friend WithEvents BtnInsertPic As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PicBoxItem As System.Windows.Forms.PictureBox
    Friend WithEvents ChkBoxNet As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxStkDis As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxStkCon As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtReOrder As System.Windows.Forms.TextBox
    Friend WithEvents TxtInStock As System.Windows.Forms.TextBox
    Friend WithEvents LblItemsIn As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtItemDesc As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents LblBand3 As System.Windows.Forms.Label
    Friend WithEvents LblBand2 As System.Windows.Forms.Label
    Friend WithEvents LblBand1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Three rows of paired boxes, TxtSell1/TxtSell1Inc through TxtSell3/TxtSell3Inc, line up with
    ''' LblBand1 to LblBand3 and the column labels LblSellExc and LblSellInc. CmbBoxVAT and TxtCost
    ''' are declared alongside them.
    ''' </summary>
    Friend WithEvents TxtSell3Inc As System.Windows.Forms.TextBox
    Friend WithEvents TxtSell3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtSell2Inc As System.Windows.Forms.TextBox
    Friend WithEvents TxtSell2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtSell1Inc As System.Windows.Forms.TextBox
    Friend WithEvents TxtSell1 As System.Windows.Forms.TextBox
    Friend WithEvents LblSellInc As System.Windows.Forms.Label
    Friend WithEvents LblSellExc As System.Windows.Forms.Label
    Friend WithEvents CmbBoxVAT As System.Windows.Forms.ComboBox
    Friend WithEvents TxtCost As System.Windows.Forms.TextBox
    Friend WithEvents LblCostExc As System.Windows.Forms.Label
    Friend WithEvents TxtLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BtnAddCat As System.Windows.Forms.Button
    Friend WithEvents TxtWeight As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtBarcode As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtStockCode As System.Windows.Forms.TextBox
    Friend WithEvents LblStkInvCode As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnAddMan As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbBoxCat As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnPrnItem As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnNewItem As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnDeleteCat As System.Windows.Forms.Button
    Friend WithEvents CmbBoxMan As System.Windows.Forms.ComboBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BtnDelItem As System.Windows.Forms.Button

    ''' <summary>
    ''' Twenty-eight check boxes, declared from 32 down to 5. Any code that finds them by building
    ''' names from numbers has to use that range.
    ''' </summary>
    Friend WithEvents ChkBoxPrnLbl32 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl31 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl30 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl29 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl28 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl27 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl26 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl25 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl24 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl23 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl22 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl21 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl20 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl19 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl18 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl17 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl16 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl15 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl14 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl13 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl12 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl11 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl10 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl9 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl8 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl7 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl6 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPrnLbl5 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox31 As System.Windows.Forms.GroupBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' The left and top margin choices are declared next to BtnSaveOffset, which sits in the same
    ''' block.
    ''' </summary>
    Friend WithEvents CmbBoxLeftMargin As System.Windows.Forms.ComboBox
    Friend WithEvents CmbBoxTopMargin As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSaveOffset As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents CmbBoxSuppliers As System.Windows.Forms.ComboBox
    Friend WithEvents LblWeightType As System.Windows.Forms.Label

#Region "Public Variables"
    'filters
    Public FilterStockBy As String
#End Region
#Region "Private Dims"
    'item
    Private ProdPic As Image
    Private ContactType As String

#End Region
#Region "Variables"
    Private Length As Integer
    ''' <summary>
    ''' BrowsePos is a String rather than a Boolean, so its starting value is the text "False".
    ''' Under VB's default binary Option Compare, a check against "false" in lower case would not
    ''' match it.
    ''' </summary>
    Private BrowsePos As String = "False"
    Private InsertLink As String
    ''' <summary>
    ''' LinkNumber, LinkItemIdNo, LinkStockCode and LinkedItemsCount are separate scalars. They can
    ''' describe only one link at a time alongside an overall count.
    ''' </summary>
    Private LinkNumber As Integer
    Private LinkItemIdNo As Integer
    Private LinkStockCode As String
    Private LinkedItemsCount As Integer
    Private TreeViewState As Integer
    ''' <summary>
    ''' ItemIdNo and StockCode are Shared, so one value serves every FrmStock instance and can be
    ''' read as FrmStock.ItemIdNo without a form. If two forms are open, whichever assigns last wins
    ''' for both.
    ''' </summary>
    Public Shared ItemIdNo As Integer
    Public Shared StockCode As String

    ''' <summary>
    ''' There are four fixed slots rather than an array, so code must address each linked item field
    ''' by name.
    ''' </summary>
    Private LinkItem1 As String
    Private LinkItem2 As String
    Private LinkItem3 As String
    Private LinkItem4 As String

    ''' <summary>
    ''' Description, Cost and the sell prices are held as String, so any arithmetic needs a
    ''' conversion first. Text that is not a number, such as "12,5x", makes CDbl throw rather than
    ''' return zero.
    ''' </summary>
    Private Description As String
    Private Cost As String

    Private Sell As String
    Private Sell2 As String
    Private Sell3 As String

    ''' <summary>
    ''' VATRate, Barcode, Manufacturer, Category and Weight are also kept as text, matching the text
    ''' boxes and combo boxes they sit beside.
    ''' </summary>
    Private VATRate As String
    Private Barcode As String
    Private Manufacturer As String

    Private Category As String
    Private Weight As String

    ''' <summary>
    ''' Quantity is the only numeric item value here. As a Double it can hold fractional stock such
    ''' as 2.5, unlike the Integer identifiers above it.
    ''' </summary>
    Private Quantity As Double
    Private StockControlled As String

    ''' <summary>
    ''' BarcodeBitmap and BarcodeGraphic are form-level fields, so both live as long as the form
    ''' does, or until they are replaced, rather than ending with a single method call.
    ''' </summary>
    Private BarcodeBitmap As Bitmap
    Private BarcodeGraphic As Graphics
#End Region
End Class

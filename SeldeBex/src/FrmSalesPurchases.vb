' Declares a Windows Forms window whose fields hold its designer-placed controls and the working
' state for period statistics. Labels show net, tax, gross and profit figures for invoices and
' purchase orders, three tax labels with their totals, and paid counts and amounts. A
' TableLayoutPanel holds two series of day labels: an ordinal series (1st to 31st) and a numeric
' series (1 to 31). Data grids, a tree view of unpaid invoices, payment-method and month combo
' boxes, and two PrintDocuments with print and preview dialogs make up the rest of the controls.
' The private fields after the controls hold filter strings, graph and month totals, cost and sell
' tax values, a date row index, tree state and calendar numbers, each starting at its type default
' until code assigns it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSalesPurchases
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is declared WithEvents. A method whose Handles clause names one of these
    ''' fields is wired to that control's events automatically. Assigning a different control to the
    ''' field moves that wiring to the new instance.
    ''' </summary>
    Friend WithEvents LblPOTAXTotal As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents LblInvNet As System.Windows.Forms.Label
    Friend WithEvents LblPONet As System.Windows.Forms.Label
    Friend WithEvents LblChartTotal As System.Windows.Forms.Label
    Friend WithEvents LblTotal As System.Windows.Forms.Label
    ''' <summary>
    ''' The tax name labels LblTax1 to LblTax3 pair by number with LblTax1Total to LblTax3Total, so
    ''' changing how many tax lines are shown means editing both sets together.
    ''' </summary>
    Friend WithEvents GrpBoxUSCanTaxes As System.Windows.Forms.GroupBox
    Friend WithEvents LblTax2Total As System.Windows.Forms.Label
    Friend WithEvents LblTax1Total As System.Windows.Forms.Label
    Friend WithEvents LblTax3 As System.Windows.Forms.Label
    Friend WithEvents LblTax2 As System.Windows.Forms.Label
    Friend WithEvents LblTax1 As System.Windows.Forms.Label
    Friend WithEvents LblTax3Total As System.Windows.Forms.Label
    ''' <summary>
    ''' PrnSummary and PrnChart are separate PrintDocument instances, so each raises its own
    ''' PrintPage event. The preview dialog renders whichever document is set in its Document
    ''' property when it is shown.
    ''' </summary>
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrnSummary As System.Drawing.Printing.PrintDocument
    Friend WithEvents BtnPrnSummary As System.Windows.Forms.Button
    Friend WithEvents TCPUnpaidInv As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents LblUnpaidTotal As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents LblCustCount As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' TvUnpaidInv is a TreeView, so its nodes can nest and entries can sit under parent nodes
    ''' rather than in flat rows.
    ''' </summary>
    Friend WithEvents TvUnpaidInv As System.Windows.Forms.TreeView
    Friend WithEvents TCPDailySales As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GrpBoxDaily As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' TabLayDaily places its children by row and column, so a day label's position comes from its
    ''' cell and not from its own Location.
    ''' </summary>
    Friend WithEvents TabLayDaily As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' The ordinal labels are declared out of order: 22nd down to 2nd, then 1st, then 23rd to 31st.
    ''' Field order has no effect on layout or behaviour, so find them by name.
    ''' </summary>
    Friend WithEvents Lbl22nd As System.Windows.Forms.Label
    Friend WithEvents Lbl21st As System.Windows.Forms.Label
    Friend WithEvents Lbl20th As System.Windows.Forms.Label
    Friend WithEvents Lbl19th As System.Windows.Forms.Label
    Friend WithEvents Lbl18th As System.Windows.Forms.Label
    Friend WithEvents Lbl17th As System.Windows.Forms.Label
    Friend WithEvents Lbl16th As System.Windows.Forms.Label
    Friend WithEvents Lbl15th As System.Windows.Forms.Label
    Friend WithEvents Lbl14th As System.Windows.Forms.Label
    Friend WithEvents Lbl13th As System.Windows.Forms.Label
    Friend WithEvents Lbl12th As System.Windows.Forms.Label
    Friend WithEvents Lbl11th As System.Windows.Forms.Label
    Friend WithEvents Lbl10th As System.Windows.Forms.Label
    Friend WithEvents Lbl9th As System.Windows.Forms.Label
    Friend WithEvents Lbl8th As System.Windows.Forms.Label
    Friend WithEvents Lbl7th As System.Windows.Forms.Label
    Friend WithEvents Lbl6th As System.Windows.Forms.Label
    Friend WithEvents Lbl5th As System.Windows.Forms.Label
    Friend WithEvents Lbl4th As System.Windows.Forms.Label
    Friend WithEvents Lbl3rd As System.Windows.Forms.Label
    Friend WithEvents Lbl2nd As System.Windows.Forms.Label
    ''' <summary>
    ''' The numbered labels Lbl1 to Lbl31 are also declared out of sequence. There are 31 of them,
    ''' the length of the longest month, the same count as the ordinal series.
    ''' </summary>
    Friend WithEvents Lbl5 As System.Windows.Forms.Label
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents Lbl4 As System.Windows.Forms.Label
    Friend WithEvents Lbl3 As System.Windows.Forms.Label
    Friend WithEvents Lbl6 As System.Windows.Forms.Label
    Friend WithEvents Lbl7 As System.Windows.Forms.Label
    Friend WithEvents Lbl8 As System.Windows.Forms.Label
    Friend WithEvents Lbl9 As System.Windows.Forms.Label
    Friend WithEvents Lbl10 As System.Windows.Forms.Label
    Friend WithEvents Lbl11 As System.Windows.Forms.Label
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents Lbl12 As System.Windows.Forms.Label
    Friend WithEvents Lbl13 As System.Windows.Forms.Label
    Friend WithEvents Lbl14 As System.Windows.Forms.Label
    Friend WithEvents Lbl15 As System.Windows.Forms.Label
    Friend WithEvents Lbl16 As System.Windows.Forms.Label
    Friend WithEvents Lbl17 As System.Windows.Forms.Label
    Friend WithEvents Lbl18 As System.Windows.Forms.Label
    Friend WithEvents Lbl19 As System.Windows.Forms.Label
    Friend WithEvents Lbl20 As System.Windows.Forms.Label
    Friend WithEvents Lbl21 As System.Windows.Forms.Label
    Friend WithEvents Lbl22 As System.Windows.Forms.Label
    Friend WithEvents Lbl23 As System.Windows.Forms.Label
    Friend WithEvents Lbl24 As System.Windows.Forms.Label
    Friend WithEvents Lbl25 As System.Windows.Forms.Label
    Friend WithEvents Lbl26 As System.Windows.Forms.Label
    Friend WithEvents Lbl27 As System.Windows.Forms.Label
    Friend WithEvents Lbl28 As System.Windows.Forms.Label
    Friend WithEvents Lbl29 As System.Windows.Forms.Label
    Friend WithEvents Lbl30 As System.Windows.Forms.Label
    Friend WithEvents Lbl31 As System.Windows.Forms.Label
    Friend WithEvents Lbl1st As System.Windows.Forms.Label
    Friend WithEvents Lbl23rd As System.Windows.Forms.Label
    Friend WithEvents Lbl24th As System.Windows.Forms.Label
    Friend WithEvents Lbl25th As System.Windows.Forms.Label
    Friend WithEvents Lbl26th As System.Windows.Forms.Label
    Friend WithEvents Lbl27th As System.Windows.Forms.Label
    Friend WithEvents Lbl28th As System.Windows.Forms.Label
    Friend WithEvents Lbl29th As System.Windows.Forms.Label
    Friend WithEvents Lbl30th As System.Windows.Forms.Label
    Friend WithEvents Lbl31st As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents DtgInvDetails As System.Windows.Forms.DataGridView
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents LblInvoicesTAX1 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents LblUnpaidCustTotal As System.Windows.Forms.Label
    Friend WithEvents LblUnpaidCustTax As System.Windows.Forms.Label
    Friend WithEvents LblUnpaidCustNet As System.Windows.Forms.Label
    Friend WithEvents BtnAccInfo As System.Windows.Forms.Button
    Friend WithEvents Label58 As System.Windows.Forms.Label
    ''' <summary>
    ''' One ToolTip component can attach hint text to any number of controls on the form through its
    ''' SetToolTip method.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BtnAutoTree As System.Windows.Forms.Button
    Friend WithEvents LblInvCostNet As System.Windows.Forms.Label
    Friend WithEvents LblInvoicesCostTAXTotal As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LblInvCostGross As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LblInvNetProfit As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LblInvGrossProfit As System.Windows.Forms.Label
    Friend WithEvents LblTaxProfit As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents LblPOPaid As System.Windows.Forms.Label
    Friend WithEvents LblPOPaidCount As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents LblInvPaidCount As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents LblInvPaid As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents Label30 As System.Windows.Forms.Label
    ''' <summary>
    ''' The invoice and purchase order payment-method combo boxes are separate controls, so each
    ''' keeps its own selection.
    ''' </summary>
    Friend WithEvents CmbBoxInvPaymentMethod As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents CmbBoxPOPaymentMethod As System.Windows.Forms.ComboBox
    Friend WithEvents DtgPeriodDates As System.Windows.Forms.DataGridView
    Friend WithEvents DtgInvSales As System.Windows.Forms.DataGridView
    Friend WithEvents DtgPOPurchases As System.Windows.Forms.DataGridView
    Friend WithEvents DtgInvPayments As System.Windows.Forms.DataGridView
    Friend WithEvents DtgPOPayments As System.Windows.Forms.DataGridView
    Friend WithEvents DtgInvoiceList As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' CmbBoxMonths reports SelectedIndex -1 while nothing is selected, so code must handle that
    ''' case before treating the index as a month.
    ''' </summary>
    Friend WithEvents CmbBoxMonths As System.Windows.Forms.ComboBox
    Friend WithEvents BtnPrintChart As System.Windows.Forms.Button
    Friend WithEvents PrnChart As System.Drawing.Printing.PrintDocument
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel


    ' MODULE FOR TOTAL STATS OF INVOICES, JOBs, PURCHASE ORDERS AND PAYMENTS FOR A SELECTED DATE PERIOD.

    ' *****************************************************************************************************************************************
    Private FilterInvoicesBy As String
    ''' <summary>
    ''' These String fields, like FilterInvoicesBy, start as Nothing. Concatenating one with &amp;
    ''' contributes no text, but calling a member on it throws NullReferenceException.
    ''' </summary>
    Private FilterPaymentsBy As String
    Private FilterTotals As String
    ''' <summary>
    ''' GraphGrossTotal is a 32-bit Integer. Assigning a Decimal or Double to it rounds halves to
    ''' the even neighbour, so 2.5 becomes 2 and 3.5 becomes 4. A value above 2,147,483,647 raises
    ''' OverflowException.
    ''' </summary>
    Private GraphGrossTotal As Integer

    ''' <summary>
    ''' MonthTotal is a String, so any arithmetic on it first converts text to a number. That
    ''' conversion throws InvalidCastException for text that is not numeric.
    ''' </summary>
    Private MonthTotal As String
    ''' <summary>
    ''' MaxValue has the same Integer range and rounding rules as GraphGrossTotal and starts at 0.
    ''' </summary>
    Private MaxValue As Integer
    Private AccNo As String
    ''' <summary>
    ''' CostTax and SellTax are typed Object, so a stored value keeps its own runtime type.
    ''' Arithmetic on them is resolved at run time rather than checked at compile time.
    ''' </summary>
    Private CostTax As Object
    Private SellTax As Object
    ''' <summary>
    ''' DateRowIndex starts at 0, which is also a valid DataGridView row index, so the default
    ''' cannot be told apart from a chosen first row.
    ''' </summary>
    Private DateRowIndex As Integer
    Private TreeViewState As Integer
    ''' <summary>
    ''' DaysInMonth and MonthNumber both start at 0. If MonthNumber is passed to Date.DaysInMonth,
    ''' it must be from 1 to 12, or the call throws ArgumentOutOfRangeException; valid months return
    ''' 28 to 31.
    ''' </summary>
    Private DaysInMonth As Integer
    Private MonthNumber As Integer

    ''' <summary>
    ''' ThisYear is a plain Integer with no tie to the system clock, so it stays 0 until assigned.
    ''' </summary>
    Private ThisYear As Integer

    ''' <summary>
    ''' The twelve month fields are Object and start as Nothing. Each can hold a number or text, and
    ''' operations on them are late-bound like those on CostTax and SellTax.
    ''' </summary>
    Private Jan As Object
    Private Feb As Object
    Private Mar As Object
    Private Apr As Object
    Private May As Object
    Private Jun As Object
    Private Jul As Object
    Private Aug As Object
    Private Sep As Object
    Private Oct As Object
    Private Nov As Object
    Private Dec As Object

    ''' <summary>
    ''' GraphTotal is a String, unlike the Integer GraphGrossTotal, so numeric use of it needs the
    ''' same text-to-number conversion as MonthTotal.
    ''' </summary>
    Private GraphTotal As String

End Class

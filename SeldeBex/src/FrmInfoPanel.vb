' Runs a dashboard form over the invoice database. It shows unpaid invoices grouped by customer, a
' bar chart of gross sales per month for the current year, and customer and item grids with gross
' totals that can be cut down to a top ten. Load fills the tree first, then FindMaxValue queries
' each month through GetGrossTotals, which leaves its figure in shared fields that the Paint
' handler later scales into bars. The grid builders share the class fields Rows, CurrentRow, Total
' and AccNo with the totalling and top-ten routines. Several routines reuse the shared Con, Cmd
' and Reader objects without creating Con, so an earlier call must already have set Con up. Cell
' and button clicks open the contact or stock forms for the chosen row after setting shared values
' on those form classes.
Imports System.Data.OleDb

Public Class FrmInfoPanel

    ''' <summary>
    ''' Whole-number gross total for the month last queried. GetGrossTotals sets it, and
    ''' FindMaxValue copies it into the matching month field and compares it with MaxValue.
    ''' </summary>
    Private GraphGrossTotal As Integer = Nothing
    Private MonthTotal As String = Nothing
    ''' <summary>
    ''' Largest monthly total found by FindMaxValue, from which the Paint handler picks its scale.
    ''' Nothing in this class resets it, so a later FindMaxValue run keeps the largest value from
    ''' earlier runs.
    ''' </summary>
    Private MaxValue As Integer = Nothing
    ''' <summary>
    ''' Account number of the invoice picked in the tree, used by BtnAccInfo_Click. TopCustomers and
    ''' TopCustomersTotals also write this field while they loop, so it holds the picked account
    ''' only until one of them runs again.
    ''' </summary>
    Private AccNo As String = Nothing
    Private StkCode As String = Nothing
    Private Description As String = Nothing
    Private DeleteRow As Integer = Nothing
    ''' <summary>
    ''' Last grid row index to visit. The totalling and top-ten routines each set it before looping,
    ''' and together with CurrentRow it is a class field rather than a local, so those loops must
    ''' run one after another and never inside each other.
    ''' </summary>
    Private Rows As Integer = Nothing
    Private CurrentRow As Integer = Nothing
    Private BackupSQL As String = Nothing
    Private CompName As String = Nothing
    ''' <summary>
    ''' VAT percent of the last invoice line read for an item in TopItemsTotals, which that routine
    ''' then reuses to hold the item's VAT amount.
    ''' </summary>
    Private VATPercent As Object = 0 ' vat percent
    ''' <summary>
    ''' Running sum for one grid row in the totalling routines. Each of them resets it to 0 after
    ''' writing a row, and the next row's sum starts from that value.
    ''' </summary>
    Private Total As Object = 0 ' Temp place holder for total
    Private Quantity As Object = 0
    Private ItemCount As String = Nothing
    ''' <summary>
    ''' 0 means the tree was last collapsed or never toggled, and 1 means BtnAutoTree last expanded
    ''' it.
    ''' </summary>
    Private TreeViewState As Integer = Nothing
    ' ****************************************************************************
    '               VARIABLES FOR FILTER
    Private FilterTotals As String = Nothing
    ' ****************************************************************************
    ' ****************************************************************************
    '               VARIABLES FOR YEAR GRAPH BY MONTH TOTALS
    Private Jan As Object = Nothing
    Private Feb As Object = Nothing
    Private Mar As Object = Nothing
    Private Apr As Object = Nothing
    Private May As Object = Nothing
    Private Jun As Object = Nothing
    Private Jul As Object = Nothing
    Private Aug As Object = Nothing
    Private Sep As Object = Nothing
    Private Oct As Object = Nothing
    Private Nov As Object = Nothing
    Private Dec As Object = Nothing
    ''' <summary>
    ''' Text running sum of every month total read by GetGrossTotals, kept up to date with Val.
    ''' </summary>
    Private GraphTotal As String = Nothing
    ' ****************************************************************************

#Region "Form Cosed - does absolutely nothing other than hide the form"
    ''' <summary>
    ''' Runs when the panel closes. The toolbar uncheck and the button refresh keep FrmMain in step
    ''' with the panel no longer being shown.
    ''' </summary>
    Private Sub FrmInfoPanel_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' ****************************************************************************
        '               HIDES THE FORM
        Me.Hide()
        ' Uncheck the information panel option on the main toolbar
        FrmMain.TSBInfoPanel.CheckState = CheckState.Unchecked
        ' Update the buttons present on FrmMain depending on which respective mdi form is open.
        FrmMain.Current_ActiveMdiChild()
        ' Call garbage collection to release memory
        GC.Collect()
        ' Under Mono, libgdiplus breaks when fonts are released on the finalizer thread while the UI thread draws.
        GC.WaitForPendingFinalizers()
        ' ****************************************************************************
    End Sub
#End Region

#Region "Form Function - auto-load when the form is active"
    ''' <summary>
    ''' The order of calls matters. The tree is filled first. LblYear must hold the current year
    ''' before FindMaxValue reads it as the chart year. The progress bar is set to 0 of 5 only after
    ''' the twelve monthly queries have run.
    ''' </summary>
    Private Sub FrmInfoPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' ****************************************************************************
        '               LOAD UPPERMOST TREEVIEW WITH UNPAID INVOICES WITH SUBNODES
        Load_Unpaid_Invoices()
        ' ****************************************************************************
        ' ****************************************************************************
        '               DISPLAY EU VAT NAME OVER PANEL
        LblInvoicesTAX1.Text = TaxBand1Name & ":"
        ' ****************************************************************************
        ' ****************************************************************************
        '               DISPLAY CURRENT YEAR OVER CHART
        LblYear.Text = Format(Date.Today, "yyyy")
        ' ****************************************************************************
        ' ****************************************************************************
        '               FIND MAX VALUE OF SALES 
        FindMaxValue()
        ' ****************************************************************************
        ' ****************************************************************************
        '               PARAMETERS FOR PROGRESS BAR
        FrmMain.PBarMain.Maximum = 5
        FrmMain.PBarMain.Value = 0
        FrmMain.PBarMain.Visible = True
        ' ****************************************************************************
        ' ****************************************************************************
        '               LOAD TOP CUSTOMERS AND ITEMS
        TopCustomers()
        ' Each totals routine reads the rows its builder just added, so TopCustomersTotals must
        ' follow TopCustomers and TopItemsTotals must follow TopItems.
        TopCustomersTotals()
        TopItems()
        TopItemsTotals()
        ' ****************************************************************************
    End Sub
#End Region

#Region "Load_Unpaid_Invoices"
    ''' <summary>
    ''' Builds a two-level tree of unpaid invoices: one top node per company, whose first child is a
    ''' blue telephone line and whose further children are one per invoice. It relies on the query
    ''' sorting by company, so that all invoices of a company arrive together. The running total of
    ''' their gross amounts goes to LblUnpaidTotal, and the count of top nodes, one per company,
    ''' goes to LblCustCount.
    ''' </summary>
    Public Sub Load_Unpaid_Invoices()
        ' ****************************************************************************
        '               DECLARE VARIABLES AND OBJECTS
        Dim NodeCount As Integer = -1
        Dim Inv1 As String = Nothing
        Dim Inv2 As String = Nothing
        Dim InvNo As String = Nothing
        Dim TempNode As String = Nothing
        Dim Counter As Integer = Nothing
        Dim InvoiceNumber As Integer = Nothing
        Dim CompanyName As String = Nothing
        Dim DocumentDate As String = Nothing
        Dim TotalNo As String = Nothing
        Dim Telephone As String = Nothing
        Dim TotalDifference As Double = Nothing
        ' ****************************************************************************
        ' ****************************************************************************
        '               INITIALISE AMOUNT NUMBER VARIABLE
        TotalNo = 0
        ' ****************************************************************************
        ' ****************************************************************************
        '               CLEAR TREEVIEW
        TvUnpaidInv.Nodes.Clear()
        ' ****************************************************************************
        ' ****************************************************************************
        '               GET INVOICES FROM DATABASE
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" + Database)
        ' Only invoices with Paid equal to 0 are listed, sorted by company name, and the grouping
        ' below depends on that order.
        Sql = "SELECT [Invoice Number], [Company Name], [Document Date], [Telephone], [Inc Sell] FROM [tbInvoice] WHERE [Paid]=0 ORDER BY [Company Name] ASC"
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        ' ****************************************************************************
        ' ****************************************************************************
        '               ADD INVOICES TO TREEVIEW
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Do While (Reader.Read() = True)
            ' The invoice number passes through text into an Integer before it is put into the
            ' node label.
            InvoiceNumber = CInt(Reader.Item("Invoice Number").ToString())
            CompanyName = Reader.Item("Company Name").ToString()
            DocumentDate = CStr(Reader.Item("Document Date"))
            Telephone = Reader.Item("Telephone").ToString()
            ' TotalNo holds the gross amount as currency text. It is used both in the node label
            ' and, converted back to a number, in the running total below.
            TotalNo = String.Format("{0:c}", Reader.Item("Inc Sell"))
            ' An empty telephone field is replaced by a prompt to open the account, so the Tel
            ' child never reads blank.
            If Telephone = Nothing Then
                Telephone = "N/A - View account"
            End If
            ' Joins company and invoice text with a backslash so the Split below can separate them
            ' again. For example, company Acme with invoice 12 and gross 120 gives Acme\Invoice 12
            ' (document date) = 120.00 in currency format.
            InvNo = CompanyName & "\" & "Invoice" & " " & InvoiceNumber & " " & "(" & DocumentDate & ")" & " = " & TotalNo
            ' From here to the end of the routine any runtime error is skipped, and execution goes
            ' on with the next statement.
            On Error Resume Next
            ' Inv1 is the company part and Inv2 the invoice part of the text built above.
            Inv1 = Split(InvNo, "\", -1)(0)
            Inv2 = Split(InvNo, "\", -1)(1)
            ' With no invoice part, the company becomes a bare top node with no telephone child.
            If Inv2 = Nothing Then
                TvUnpaidInv.Nodes.Add(Inv1)
                TempNode = Inv1
                NodeCount = NodeCount + 1
            Else
                ' Same company as the previous row, so the invoice joins the node at NodeCount.
                ' For example, rows Acme 5, Acme 7, Beta 3 give Acme with children Tel, Invoice 5,
                ' Invoice 7, then Beta with Tel, Invoice 3.
                If Inv1 = TempNode Then
                    TvUnpaidInv.Nodes.Item(NodeCount).Nodes.Add(Inv2).ToString()
                Else
                    ' New company: adds the top node with its blue Tel child, then the invoice
                    ' under the new node at NodeCount + 1, before NodeCount is moved up to it.
                    TvUnpaidInv.Nodes.Add(Inv1).Nodes.Add("Tel: " & Telephone).ForeColor = Color.Blue
                    TvUnpaidInv.Nodes.Item(NodeCount + 1).Nodes.Add(Inv2).ToString()
                    TempNode = Inv1
                    NodeCount = NodeCount + 1
                End If
                ' Cleared so that a value from this row cannot carry into the Nothing test of the
                ' next row if the split there fails under Resume Next.
                Inv2 = Nothing
            End If
            Counter = Counter + 1
            ' Adds the currency text of TotalNo, converted to a number, to the running gross total
            ' of unpaid invoices.
            TotalDifference = TotalDifference + TotalNo
        Loop
        Con.Close()
        ' ****************************************************************************
        ' ****************************************************************************
        '               GET TOTALS FROM DATABASE AND ADD TO LABEL
        LblUnpaidTotal.Text = String.Format("{0:c}", TotalDifference)
        ' ****************************************************************************
        ' ****************************************************************************
        '               RELEASE ALL VARIABLE FROM MEMORY
        TotalDifference = Nothing
        Inv1 = Nothing
        Inv2 = Nothing
        ' ****************************************************************************
        ' ****************************************************************************
        '          COUNT AND DISPLAY NUMBER OF CUSTOMERS CURRENTLY SHOWN IN TREEVIEW
        LblCustCount.Text = TvUnpaidInv.Nodes.Count()
        ' ****************************************************************************
    End Sub
#End Region

#Region "TvUnpaidInv AfterSelect - finds entry on database upon clicking node in treeview"
    ''' <summary>
    ''' Shows the lines and the net, tax and gross of the invoice picked in the tree. The invoice
    ''' number is taken as the second space-separated word of the node text. A company node with no
    ''' second word, or one that is not a number, raises an error and lands at ErrorHandle. The Tel
    ''' child skips the query and reaches the same code, which clears the grid and zeroes the
    ''' totals.
    ''' </summary>
    Private Sub TvUnpaidInv_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TvUnpaidInv.AfterSelect
        ' ****************************************************************************
        '               GO TO LABEL "ErrorHandle" UPON AN ERROR 
        On Error GoTo ErrorHandle
        ' ****************************************************************************
        ' ****************************************************************************
        '               DECLARE VARIABLES AND OBJECTS
        Dim Rows As Integer = Nothing
        Dim Found As Boolean = Nothing
        Dim InvID As Integer = Nothing
        Dim i As Integer = Nothing
        Dim CostTotal As Double = Nothing
        Dim SellTotal As Double = Nothing
        Dim ResWidth As Integer = Nothing
        Dim ResHeight As Integer = Nothing
        Dim VATPercent1 As Object = Nothing
        Dim ProductCode1 As Object = Nothing
        Dim Category1 As Object = Nothing
        Dim Description1 As Object = Nothing
        Dim Quantity1 As Object = Nothing
        Dim Cost1 As Object = Nothing
        Dim Sell1 As Object = Nothing
        Dim QuantityInt As Integer = Nothing
        Dim AryList As String() = Nothing
        ' ****************************************************************************
        ' ****************************************************************************
        '              DOES CHECK TO SEE IF ROOT NODE HAS BEEN SELECTED
        Found = TvUnpaidInv.SelectedNode.Text.StartsWith("Tel:")
        ' ****************************************************************************
        '               LOAD ACCOUNT INFORMATION WHEN SUBNODE NOT SELECTED
        If Found.ToString() Then
            ' Hides the ROOT NODE (Main Node)
        Else
            ' ****************************************************************************
            '              CONNECTION FOR LOADING CUSTOMER INVOICE INFO AND DISPLAY IN LABELS
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" + Database)
            ' Reads the invoice Id that links to tbInvoicePart, the account number used later by
            ' BtnAccInfo_Click, and the net and gross amounts.
            Sql = "SELECT [Id], [Account Number], [Sell], [Inc Sell] FROM [tbInvoice] WHERE [Invoice Number]=?"
            Cmd = New OleDbCommand(Sql, Con)
            ' An invoice node's text is Invoice, number, date and amount separated by spaces, so
            ' the word at index 1 is the number, for example 12.
            Cmd.Parameters.AddWithValue("?", CInt(Split(TvUnpaidInv.SelectedNode.Text, " ", -1)(1)))
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            ' With no matching invoice the labels keep what they held before, and InvID stays 0,
            ' so the parts query below asks for DocumentId 0.
            If Reader.Read() Then
                InvID = CInt(Reader.Item("Id").ToString())
                AccNo = Reader.Item("Account Number").ToString()
                '                   DISPLAY NET, TOTAL AND TAX VALUES
                LblUnpaidCustNet.Text = String.Format("{0:c}", Reader.Item("Sell")).ToString()
                LblUnpaidCustTotal.Text = String.Format("{0:c}", Reader.Item("Inc Sell")).ToString()
            End If
            Con.Close()
            ' Tax is worked out from the two label texts rather than from the database: net 100.00
            ' and gross 120.00 give 20.00.
            LblUnpaidCustTax.Text = String.Format("{0:c}", CDbl(LblUnpaidCustTotal.Text) - CDbl(LblUnpaidCustNet.Text))
            ' ****************************************************************************
            ' ****************************************************************************
            '         POPULATE DATAGRID COLUMNS
            With DtgInvDetails
                ' The grid is rebuilt on every selection. The order of the Add calls sets the
                ' column indexes, from 0 for VAT Percent to 12 for Location, with the ItemInfo
                ' button added last at 13, which DtgInvDetails_CellClick tests for. Columns(4)
                ' below is therefore Quantity.
                .Columns.Clear()
                .Columns.Add("VAT Percent", "" & TaxBand1Name & "%")
                .Columns("VAT Percent").Width = "40"
                .Columns("VAT Percent").ReadOnly = True
                ' Hidden columns still hold values that the calculations below read or write, such
                ' as VAT Percent and MinusVAT.
                .Columns("VAT Percent").Visible = False
                .Columns.Add("Stock Code", "Item Code")
                .Columns("Stock Code").Visible = False
                .Columns.Add("Category", "Category")
                .Columns("Category").Visible = False
                .Columns.Add("Description", "Description")
                .Columns("Description").Width = "318"
                .Columns.Add("Quantity", "Quantity")
                .Columns("Quantity").Width = "57"
                .Columns.Add("Cost", "Cost Unit")
                .Columns("Cost").Width = "62"
                .Columns("Cost").ReadOnly = True
                .Columns("Cost").Visible = False
                .Columns.Add("CostTotal", "Cost Net")
                .Columns("CostTotal").Width = "62"
                .Columns("CostTotal").ReadOnly = True
                .Columns("CostTotal").Visible = False
                .Columns.Add("Sell", "Unit")
                .Columns("Sell").Width = "62"
                .Columns.Add("SellTotal", "Net")
                .Columns("SellTotal").Width = "62"
                .Columns("SellTotal").ReadOnly = True
                .Columns.Add("MinusVAT", "-VAT")
                .Columns("MinusVAT").Visible = False
                .Columns.Add("IncVAT", "+" & TaxBand1Name & "")
                .Columns("IncVAT").Width = "62"
                .Columns("IncVAT").ReadOnly = True
                .Columns.Add("StoreQty", "StoreQty")
                .Columns("StoreQty").Visible = False
                .Columns.Add("Location", "Location")
                .Columns("Location").Visible = False
            End With
            ' QUANTITY COLUMN IN ITALICS
            DtgInvDetails.Columns(4).DefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Italic)
            ' Button cell showing ? that DtgInvDetails_CellClick uses to open the stock form for
            ' the row's Stock Code.
            Dim Button As New DataGridViewButtonColumn
            ' ADDS A BUTTON TO THE COLUMN
            With Button
                .Name = "ItemInfo"
                .HeaderText = ""
                .Text = " ?"
                .DefaultCellStyle.Font = New Font("Arial", 6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ToolTipText = "Item Information"
                .UseColumnTextForButtonValue = True
                .Width = 17
            End With
            DtgInvDetails.Columns.Add(Button)
            ' ****************************************************************************
            ' ****************************************************************************
            '          DETECT CURRENT SCREEN RESOLUTION
            ResWidth = Screen.PrimaryScreen.Bounds.Width
            ResHeight = Screen.PrimaryScreen.Bounds.Height
            ' ****************************************************************************
            '              LOWER RESOLUTION SETTINGS = 800 x 600 (VGA)
            If ResWidth = "800" And ResHeight = "600" Then
                ' On an 800 x 600 primary screen the gross column is hidden so that the remaining
                ' visible columns fit.
                DtgInvDetails.Columns("IncVAT").Visible = False
            End If
            ' ****************************************************************************
            ' ****************************************************************************
            '          CONNECT TO DATABASE AND POPULATE DATAGRID
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" + Database)
            ' Lines of the invoice in stored order. InvID is an Integer read from the database, so
            ' it is joined into the text directly.
            Sql = "SELECT [VAT Percent], [Stock Code], [Category], [Description], [Notes], [Quantity], [Cost], [Sell] FROM [tbInvoicePart] WHERE [DocumentId]=" & InvID & " ORDER BY [Id] ASC"
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            ' i counts the rows added so far, so in each pass it is the index of the row just
            ' added.
            Do While (Reader.Read() = True)
                VATPercent1 = Reader("VAT Percent").ToString()
                ProductCode1 = Reader("Stock Code").ToString()
                Category1 = Reader("Category").ToString()
                Description1 = Reader("Description").ToString()
                Quantity1 = Reader("Quantity").ToString()          'enter these values into variables
                Cost1 = Reader("Cost").ToString()            'in readiness for loading into grid
                Sell1 = Reader("Sell").ToString()
                ' CInt turns the quantity text into a whole number, rounding halves to the even
                ' number, so 2.5 becomes 2.
                QuantityInt = CInt(Quantity1)
                ' Values in column order. The 0 entries in the computed columns are overwritten by
                ' the lines below.
                AryList = (New String() {VATPercent1, ProductCode1, Category1, Description1, Quantity1, Cost1, "0", Sell1, "0", "0", QuantityInt})
                DtgInvDetails.Rows.Add(AryList)
                ' CostTotal first holds the quantity and SellTotal the unit price. Their product
                ' is the net line value, so 3 at 10.00 gives 30.
                CostTotal = CDbl(DtgInvDetails("Quantity", i).Value)
                SellTotal = CDbl(DtgInvDetails("Sell", i).Value)
                DtgInvDetails("SellTotal", i).Value = (CostTotal * SellTotal).ToString()
                'loads the net value in the net values column.
                CostTotal = DtgInvDetails("SellTotal", i).Value.ToString()
                DtgInvDetails("IncVAT", i).Value = FormatNumber((CostTotal * VATPercent1 / 100) + CostTotal, 2)
                'loads the gross value in the gross values column. This is net price plus vat.
                If CDbl(DtgInvDetails("VAT Percent", i).Value.ToString()) = 0 Then
                    DtgInvDetails("MinusVAT", i).Value = (CDbl(DtgInvDetails.Rows(i).Cells("SellTotal").Value.ToString()) * TaxBand1) / 100
                End If
                ' VALUES FOR COSTTOTAL COLUMN
                DtgInvDetails("CostTotal", i).Value = (Quantity1 * Cost1).ToString()
                i = i + 1
            Loop
            Con.Close()
            ' ENABLE BUTTON ONCE VALUES HAVE BEEN POPULATED
            BtnAccInfo.Enabled = True
            ' ****************************************************************************
            Exit Sub
        End If
' Reached on any error above, and also by falling through when the Tel child was selected, since
' only the invoice branch exits before this label.
ErrorHandle:
        ' CLEAR VARIABLE DATA GRID VIEW
        DtgInvDetails.Columns.Clear()
        ' ****************************************************************************
        '          DISABLE BUTTON UPON NO SEARCH RESULTS IN DATABASE FILE
        BtnAccInfo.Enabled = False
        ' ****************************************************************************
        ' ****************************************************************************
        '               DISPLAY TOTALS
        LblUnpaidCustNet.Text = String.Format("{0:c}", 0.0)
        LblUnpaidCustTax.Text = String.Format("{0:c}", 0.0)
        LblUnpaidCustTotal.Text = String.Format("{0:c}", 0.0)
        Con.Close()
        ' ****************************************************************************
    End Sub
#End Region

#Region "Find Max Value - This function find the maximum one month sales total on database"
    ''' <summary>
    ''' Queries the gross invoice total of each month of the chart year in turn. It stores each
    ''' total in the month fields Jan to Dec for the Paint handler and keeps the largest in
    ''' MaxValue. Each month's SQL is left in FilterTotals and run by GetGrossTotals, which returns
    ''' the figure through GraphGrossTotal, so FilterTotals must be set before each call. A month
    ''' with no invoices gets 0, because GetGrossTotals resets GraphGrossTotal before reading.
    ''' </summary>
    Public Sub FindMaxValue()
        ' ****************************************************************************
        '               DECLARE VARIABLES AND OBJECTS
        'means if something goes wrong just ignore and carry on computing.
        On Error Resume Next
        '-------------------------------------------
        '            VARIABLES FOR FILTER
        Dim Filter1 As Date = Nothing
        Dim Filter2 As Date = Nothing
        '-------------------------------------------
        '        VARIABLE FOR LOOP OBJECTS
        Dim i As Object
        Dim Days As Integer = Nothing
        Dim Month As Integer = Nothing
        Dim MonthInString As String = Nothing
        '-------------------------------------------
        '       DECLARES YEAR VALUE
        Dim ChartYear As Object = LblYear.Text
        '-------------------------------------------
        '       DECLARES ARRAYS
        Dim Months() As Integer = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12}
        Dim StringMonths() As String = {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
        ' ****************************************************************************
        ' ****************************************************************************
        '               INITIALISE VARIABLES
        Days = 0
        Filter1 = Nothing
        Filter2 = Nothing
        ' ****************************************************************************
        ' ****************************************************************************
        '           LOOP FOR MAX VAR JAN-DEC BY YEAR USING ARRAYS
        For Each i In Months
            ' VARIABLE TO FIND THE CURRENT YEAR
            Month = i
            ' Days is the last day of the month in today's year. This matches ChartYear because
            ' Load puts today's year into LblYear before this runs.
            Days = DateTime.DaysInMonth(Format(Date.Today, "yyyy"), Month)
            ' For each perform sql code
            '-------------------------------------------
            '             SETS MM/DD/YYYY FORMAT BASED UPON COUNTRY
            If Country = "United States ($)" Then
                Filter1 = Month & "/01/" & ChartYear
                Filter2 = Month & "/" & Days & "/" & ChartYear
            Else
                Filter2 = Days & "/" & Month & "/" & ChartYear
                Filter1 = "01/" & Month & "/" & ChartYear
            End If
            '-------------------------------------------
            '       COMPUTE GIT INVOICE TOTALS
            FilterTotals = "SELECT SUM([Inc Sell]) As [Gross Total] FROM [tbInvoice] WHERE [Document Date] BETWEEN #" & Format(Filter1, "MM/dd/yyyy") & "# AND #" & Format(Filter2, "MM/dd/yyyy") & "#"
            GetGrossTotals()
            '-------------------------------------------
            MonthInString = StringMonths(Month - 1)
            ' Select case on textbox to day which month to change depending on the loops value
            Select Case MonthInString
                Case "Jan"
                    Jan = GraphGrossTotal
                Case "Feb"
                    Feb = GraphGrossTotal
                Case "Mar"
                    Mar = GraphGrossTotal
                Case "Apr"
                    Apr = GraphGrossTotal
                Case "May"
                    May = GraphGrossTotal
                Case "Jun"
                    Jun = GraphGrossTotal
                Case "Jul"
                    Jul = GraphGrossTotal
                Case "Aug"
                    Aug = GraphGrossTotal
                Case "Sep"
                    Sep = GraphGrossTotal
                Case "Oct"
                    Oct = GraphGrossTotal
                Case "Nov"
                    Nov = GraphGrossTotal
                Case "Dec"
                    Dec = GraphGrossTotal
            End Select
            '-----------------------------------------------
            ' RESET VALUE
            MonthTotal = 0
            '-----------------------------------------------
            'Means the loop will always find the highest value and place in the maxvalue variable.
            If GraphGrossTotal > MaxValue Then
                MaxValue = GraphGrossTotal
            End If
            '-----------------------------------------------    
        Next
        ' ****************************************************************************
    End Sub
#End Region

#Region "Get Gross Total - Finds gross total by yearly using query parameters based upon current filter" 
    ''' <summary>
    ''' Runs the SQL left in FilterTotals, expecting one row with a Gross Total column, and leaves
    ''' that sum as a whole number in GraphGrossTotal. It also adds the sum to GraphTotal and
    ''' advances FrmMain's progress bar by one. Any error jumps to CloseDatabase, so the progress
    ''' step is skipped and GraphGrossTotal keeps the 0 set at the start. A month with no invoices
    ''' gives a null SUM, and CStr of a database null raises exactly such an error.
    ''' </summary>
    Public Sub GetGrossTotals()
        ' *****************************************************************************
        '                   GOES TO CLOSE DATABASE ON ERROR
        On Error GoTo CloseDatabase
        ' *****************************************************************************
        ' *****************************************************************************
        '                   INITIALISE VARIABLE
        GraphGrossTotal = 0
        ' *****************************************************************************
        ' *****************************************************************************
        '                   OPENS DATABASE 
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" + Database)
        ' *****************************************************************************
        ' *****************************************************************************
        '                   INSTANTIATE SQL VARIABLES / OBJECTS
        Sql = FilterTotals
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        ' CloseConnection makes closing the reader close Con as well. The Con.Close under
        ' CloseDatabase runs on the error path too.
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        ' *****************************************************************************
        ' *****************************************************************************
        '                   READ DATA
        If Reader.Read() Then
            ' GET AND FORMAT 
            MonthTotal = CStr(Reader.Item("Gross Total"))
            ' Val reads the leading number of each text, so GraphTotal grows by each month's sum,
            ' and an empty GraphTotal counts as 0.
            GraphTotal = Val(MonthTotal) + Val(GraphTotal)
            MonthTotal = String.Format("{0:c}", Double.Parse(MonthTotal))
            ' The currency text is converted back to a whole number, dropping the pence. CInt
            ' rounds halves to the even number, so 1234.50 becomes 1234 and 1235.50 becomes 1236.
            GraphGrossTotal = CInt(MonthTotal)
        End If
        ' *****************************************************************************
        ' *****************************************************************************
        '                   PARAMETERS FOR MAIN FORM'S PROGRESS BAR IN FRONT OF CONTROLS                    
        FrmMain.PBarMain.Value = FrmMain.PBarMain.Value + 1
        ' *****************************************************************************
CloseDatabase:
        Con.Close()
        ' *****************************************************************************
    End Sub
#End Region

#Region "Line Graph - draws a line graph based upon month totals for a specific year"
    ''' <summary>
    ''' Draws twelve bars, one per month, scaled so that the largest month fits within a frame 100
    ''' units high. Value labels go on the left, month names below and a target line above. The
    ''' scale comes from MaxValue and the bar heights from the month fields, both filled by
    ''' FindMaxValue, so the picture reflects the data only after that has run. The handler also
    ''' hides and resets FrmMain's progress bar once drawing is done.
    ''' </summary>
    Public Sub PnlLineGraph_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlLineGraph.Paint
        ' *****************************************************************************
        '           DECLARE VARIABLES AND OBJECTS
        '-------------------------------------------
        ' INITIALISES VALUE 
        Dim g As Graphics = e.Graphics
        '-------------------------------------------
        Dim RatioValue As Integer = Nothing
        ' *****************************************************************************
        '           INITIALISE VARIABLE
        RatioValue = 0
        '            SET SIX VARIABLES VERSION
        If MaxValue <= 10000000 And MaxValue <= 99999999.99 Then
            RatioValue = 1000000
        End If
        '            PERFORMS COMPARISONS TO FIND A ROUGH APPROXIMATION
        If MaxValue >= 1000000 And MaxValue <= 1999999.99 Then
            RatioValue = 100000
        End If
        If MaxValue >= 900000 And MaxValue <= 999999.99 Then
            RatioValue = 10000
        End If
        If MaxValue >= 800000 And MaxValue <= 899999.99 Then
            RatioValue = 9000
        End If
        If MaxValue >= 700000 And MaxValue <= 799999.99 Then
            RatioValue = 8000
        End If
        If MaxValue >= 600000 And MaxValue <= 699999.99 Then
            RatioValue = 7000
        End If
        If MaxValue >= 500000 And MaxValue <= 599999.99 Then
            RatioValue = 6000
        End If
        If MaxValue >= 400000 And MaxValue <= 499999.99 Then
            RatioValue = 5000
        End If
        If MaxValue >= 300000 And MaxValue <= 399999.99 Then
            RatioValue = 4000
        End If
        If MaxValue >= 200000 And MaxValue <= 299999.99 Then
            RatioValue = 3000
        End If
        If MaxValue >= 100000 And MaxValue <= 199999.99 Then
            RatioValue = 2000
        End If
        If MaxValue >= 90000 And MaxValue <= 99999.99 Then
            RatioValue = 1000
        End If
        If MaxValue >= 80000 And MaxValue <= 89999.99 Then
            RatioValue = 900
        End If
        If MaxValue >= 70000 And MaxValue <= 79999.99 Then
            RatioValue = 800
        End If
        If MaxValue >= 60000 And MaxValue <= 69999.99 Then
            RatioValue = 700
        End If
        If MaxValue >= 50000 And MaxValue <= 59999.99 Then
            RatioValue = 600
        End If
        If MaxValue >= 40000 And MaxValue <= 49999.99 Then
            RatioValue = 500
        End If
        If MaxValue >= 30000 And MaxValue <= 39999.99 Then
            RatioValue = 400
        End If
        If MaxValue >= 20000 And MaxValue <= 29999.99 Then
            RatioValue = 300
        End If
        If MaxValue >= 10000 And MaxValue <= 19999.99 Then
            RatioValue = 200
        End If
        If MaxValue >= 9000 And MaxValue <= 9999.99 Then
            RatioValue = 100
        End If
        If MaxValue >= 8000 And MaxValue <= 8999.99 Then
            RatioValue = 90
        End If
        If MaxValue >= 7000 And MaxValue <= 7999.99 Then
            RatioValue = 80
        End If
        If MaxValue >= 6000 And MaxValue <= 6999.99 Then
            RatioValue = 70
        End If
        If MaxValue >= 5000 And MaxValue <= 5999.99 Then
            RatioValue = 60
        End If
        If MaxValue >= 4000 And MaxValue <= 4999.99 Then
            RatioValue = 50
        End If
        If MaxValue >= 3000 And MaxValue <= 3999.99 Then
            RatioValue = 40
        End If
        If MaxValue >= 2000 And MaxValue <= 2999.99 Then
            RatioValue = 30
        End If
        If MaxValue >= 1000 And MaxValue <= 1999.99 Then
            RatioValue = 20
        End If
        If MaxValue >= 900 And MaxValue <= 999.99 Then
            RatioValue = 10
        End If
        If MaxValue >= 800 And MaxValue <= 899.99 Then
            RatioValue = 9
        End If
        If MaxValue >= 700 And MaxValue <= 799.99 Then
            RatioValue = 8
        End If
        If MaxValue >= 600 And MaxValue <= 699.99 Then
            RatioValue = 7
        End If
        If MaxValue >= 500 And MaxValue <= 599.99 Then
            RatioValue = 6
        End If
        If MaxValue >= 400 And MaxValue <= 499.99 Then
            RatioValue = 5
        End If
        If MaxValue >= 300 And MaxValue <= 399.99 Then
            RatioValue = 4
        End If
        If MaxValue >= 200 And MaxValue <= 299.99 Then
            RatioValue = 3
        End If
        If MaxValue >= 100 And MaxValue <= 199.99 Then
            RatioValue = 2
        End If
        ' Totals below 100, including zero, are drawn at one unit per currency unit.
        If MaxValue >= 0 And MaxValue <= 99.99 Then
            RatioValue = 1
        End If
        ' *****************************************************************************
        ' *****************************************************************************
        '           ARRAY FOR PRINTING UP TO 12 BARS FOR MONTH TOTAL FOR THE YEAR
        '-------------------------------------------------------
        Dim Totals As Single() = {Jan / RatioValue, Feb / RatioValue, Mar / RatioValue, Apr / RatioValue, May / RatioValue, Jun / RatioValue, Jul / RatioValue, Aug / RatioValue, Sep / RatioValue, Oct / RatioValue, Nov / RatioValue, Dec / RatioValue}
        Dim MonthsAry As String() = {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
        '-------------------------------------------------------
        ' *****************************************************************************
        ' *****************************************************************************
        '           INSTANTIATORS FOR DRAWING OBJECTS
        '-------------------------------------------------------
        Dim FramePen As New Pen(Color.DarkGray, -1)
        ' Size 2 is enlarged by the scale transform along with everything else, so the text grows
        ' with the panel.
        Dim GridFont As New Font("Arial", 2, FontStyle.Regular)
        Dim GridBrush As New SolidBrush(Color.Blue)
        '-------------------------------------------------------
        Dim Llimit As Single = -20
        Dim Tlimit As Single = -20
        Dim Rlimit As Single = 130
        Dim Blimit As Single = 120
        '------------------------------------------
        '   DEFINES HALF A GRID SPACE
        Const GridFixUp1 As Double = 0.6
        '-------------------------------------------------------
        Dim x As Single
        Dim y As Single
        Dim Bar As RectangleF
        '-------------------------------------------------------
        ' *****************************************************************************
        ' *****************************************************************************
        '           SCALES PANEL CONTROL TO MAIN GRAPH
        '*************************************************
        Dim R As Single = PnlLineGraph.ClientSize.Width / (Rlimit - Llimit)
        Dim B As Single = PnlLineGraph.ClientSize.Height / (Blimit - Tlimit)
        '*************************************************
        ' *****************************************************************************
        ' *****************************************************************************
        '           SCALE AND TRANSLATE PANEL
        '*************************************************
        g.ScaleTransform(R, -B)
        g.TranslateTransform(-Llimit, -Blimit)
        g.Clear(Color.Cornsilk)
        '*************************************************
        ' *****************************************************************************
        ' *****************************************************************************
        '           DRAW RECTANGLE TO GRAPH PANEL
        '*************************************************
        g.DrawRectangle(FramePen, New Rectangle(0, 0, 120, 100))
        '*************************************************
        ' *****************************************************************************
        ' *****************************************************************************
        '           DRAWS SMALL VERTICAL LINES - NO MEASURMENT LINES
        '*************************************************
        For x = 10 To 120 Step 10
            g.DrawLine(FramePen, x, 0, x, 100)
        Next
        '*************************************************
        ' *****************************************************************************
        ' *****************************************************************************
        '           DRAWS SMALL HORIZONTAL LINES - NO MEASURMENT LINES
        '**************************************************
        For y = 10 To 90 Step 10
            g.DrawLine(FramePen, 0, y, 120, y)
        Next
        '*************************************************
        ' *****************************************************************************
        ' *****************************************************************************
        '           DRAWS GRAPH BARS FOR MONTHLY TOTALS
        '*************************************************
        For x = 0 To 110 Step 10
            With Bar
                ' A translucent grey bar 2 units shorter and shifted left is drawn first as a
                ' shadow. The coloured bar then goes over it at x + 2, keeping the width of 6 set
                ' here because Bar is reused.
                .X = x + GridFixUp1
                .Y = 0
                .Width = 6
                .Height = Totals(x / 10) - 2
                g.FillRectangle(New SolidBrush(Color.FromArgb(127, Color.Gray)), Bar)
            End With
            With Bar
                .X = x + 2
                .Y = 0
                .Height = Totals(x / 10)
                g.FillRectangle(New SolidBrush(Color.MediumOrchid), Bar)
            End With
        Next
        '*************************************************
        ' *****************************************************************************
        ' *****************************************************
        '           RESETS COORDINATE SYSTEM (Y only needed)
        g.ResetTransform()
        g.ScaleTransform(R, B)
        g.TranslateTransform(-Llimit, -Tlimit)
        ' *****************************************************
        ' *****************************************************************************
        ' *****************************************************
        '           DRAWS NUMBER STRING TO LINE GRAPH
        For y = 0 To 100 Step 10
            ' Each label shows y times RatioValue, the value of its grid line, with the top of the
            ' text placed one unit above the line; with RatioValue 500 the labels read 0 to
            ' 50,000. The loop leaves y at 110, which places the target text: x is -2 times 3
            ' digits minus 4, giving -10, and its top is 97 - 110 + 3 = -10, in the top margin.
            ' The target is 100 times RatioValue.
            g.DrawString(CurrencySymbol & (y * RatioValue), GridFont, GridBrush, -15, 97 - y + 2)
        Next
        ' *****************************************************************************
        ' *****************************************************
        '           DRAWS TEXT BOX WITH NEXT TARGET
        g.DrawString("                                             " _
                     & "YOUR " _
                     & " NEXT " _
                     & " LOGICAL " _
                     & " SALES " _
                     & " TARGET " _
                     & " IS  " _
                     & String.Format("{0:c}", 100 * RatioValue), GridFont, Brushes.Red, -2 * (y.ToString.Length) - 4, 97 - y + 2 + 1)
        ' *****************************************************************************
        ' *****************************************************
        '           DRAWS CURRENT GRAPH MONTH STRINGS
        '*************************************************
        Dim m As String
        ' Month names start 2.5 units into each column and sit at y = 103, just below the frame's
        ' bottom edge at 100.
        x = 2.5
        For Each m In MonthsAry
            g.DrawString(m, GridFont, GridBrush, x, 103)
            x = x + 10
        Next
        ' *****************************************************
        ' *****************************************************************************
        '           DISPERSES OBJECTS FROM MEMORY
        '*************************************************
        GridFont.Dispose()
        GridBrush.Dispose()
        FramePen.Dispose()
        g = Nothing
        '*************************************************
        ' *****************************************************
        '           DISABLES PROGRESS BAR UPON COMPLETION
        FrmMain.PBarMain.Visible = False
        '-----------------------------------------------
        ' Changes the progress bar back to "Normal" set to a value of 0 so future call will be displayed.
        FrmMain.PBarMain.Value = 0
        ' *****************************************************
    End Sub
#End Region

#Region "Top Customers - Does initialising of datagrid for top customers"
    ''' <summary>
    ''' Rebuilds the customer grid with account, name, an empty Gross column and a ? button column
    ''' at index 3, then adds one row per CUSTOMER contact in account order. It reuses the shared
    ''' Con without creating it, so Con must already be set up, as Load_Unpaid_Invoices does during
    ''' Load. TopCustomersTotals fills the Gross column afterwards.
    ''' </summary>
    Public Sub TopCustomers()
        ' *****************************************************************************
        ' SETS UP DATAGRID VIEW
        With DtgTopCustomers
            '            INDICIES FOR DATA COLUMNS
            .Columns.Clear()
            '-----------------------------------------------
            .Columns.Add("Account Number", "Acc No")
            .Columns("Account Number").Width = "66"
            '-----------------------------------------------
            .Columns.Add("Customer", "Customer")
            .Columns("Customer").Width = "178"
            '-----------------------------------------------
            .Columns.Add("Total", "Gross")
            .Columns("Total").Width = "70"
            .Columns("Total").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            '-----------------------------------------------
            Dim Button As New DataGridViewButtonColumn
            With Button
                .Name = "CustInfo"
                .HeaderText = ""
                .Text = " ?"
                .DefaultCellStyle.Font = New Font("Arial", 6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ToolTipText = "Customer Information"
                .UseColumnTextForButtonValue = True
                .Width = 17
            End With
            DtgTopCustomers.Columns.Add(Button)
            '-----------------------------------------------
        End With
        ' *****************************************************************************
        ' *****************************************************************************
        '           LOAD CUSTOMER LIST INFO INTO GRID
        Sql = "SELECT [Account Number], [Company Name] FROM [tbContacts] " & _
            "WHERE [Contact Type]='CUSTOMER' " & _
            "ORDER BY [Account Number] Asc"
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        ' The reader is opened without CloseConnection, so the reader and the connection are each
        ' closed explicitly after the loop.
        Reader = Cmd.ExecuteReader()
        Do While (Reader.Read() = True)
            AccNo = Reader.Item("Account Number").ToString()         ' enter these values into variables
            CompName = Reader.Item("Company Name").ToString()     ' in readiness for loading into grid
            ' Only two values are given, so each row's Gross cell stays empty until
            ' TopCustomersTotals runs.
            Dim Ary As String() = (New String() {AccNo, CompName})
            DtgTopCustomers.Rows.Add(Ary)
        Loop
        Reader.Close()
        Con.Close() ' close connection
    End Sub
#End Region

#Region "Top Customers Totals - Does totals for given customers by account number"
    ''' <summary>
    ''' Writes each customer's gross invoice total into the Gross column. All invoices are read once
    ''' into a DataTable, then every grid row scans the whole table and sums Inc Sell where the
    ''' account matches, so the work grows with customers times invoices. For example, invoices of
    ''' 120 and 80 on one account show 200.00 in currency format.
    ''' </summary>
    Public Sub TopCustomersTotals()
        ' *****************************************************************************
        '           INITIALISE VARIABLES 
        Rows = DtgTopCustomers.RowCount - 1 ' Gets the row count and deducts one.
        CurrentRow = 0 ' Sets currentrow to 0. Counter starts from 0
        ' *****************************************************************************
        ' *****************************************************************************
        '           DECLARE VARIABLES AND OBJECTS
        Dim Counter As Object = 0
        Dim dt As New DataTable()
        ' *****************************************************************************
        ' *****************************************************************************
        '           ADD SELECT STATEMENT
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" + Database)
        ' Column 0 of each table row is Inc Sell and column 1 is Account Number, the order the
        ' loop below indexes them by.
        Dim da As New OleDbDataAdapter("SELECT [Inc Sell], [Account Number] FROM [tbInvoice] ORDER BY [Invoice Number] DESC", Con)
        ' Fill opens the connection when it is closed and closes it again, so the table is
        ' complete before the loop starts.
        da.Fill(dt)
        ' *****************************************************************************
        Con.Open()
        ' *****************************************************************************
        '           LOOP STARTS 
        For CurrentRow = CurrentRow To Rows
            ' *****************************************************************************
            '           GET VALUES FROM DATAGRID
            AccNo = DtgTopCustomers.Item("Account Number", CurrentRow).Value
            ' *****************************************************************************
            ' *****************************************************************************
            '           ADDS TOTALS FOR PARTICULAR ACCOUNT NUMBER 
            For Counter = Counter To dt.Rows.Count - 1      '-----------------------------------------------------------------------------
                ' LOOPS THROUGH INVOICES USING DATATABLE FINDING TOTALS FOR SPECIFIC ACCOUNTS
                If AccNo = dt.Rows(Counter)(1) Then
                    ' Total is the class field, which is 0 on entry to each row, and it
                    ' accumulates as an Object through late-bound addition.
                    Total = Total + dt.Rows(Counter)(0)
                End If
            Next
            ' *****************************************************************************
            ' *****************************************************************************
            '           INSERT VALUE INTO DATAGRID AT CURRENT ROW
            If Total = Nothing Then
                ' A row with no matches leaves Total at 0, which compares equal to Nothing, so
                ' Total becomes zero currency text. Formatting that text again below leaves it
                ' unchanged.
                Total = String.Format("{0:c}", 0.0)
            End If
            DtgTopCustomers.Item("Total", CurrentRow).Value = String.Format("{0:c}", Total)
            ' *****************************************************************************
            ' *****************************************************************************
            '           SETS VALUES TO 0 FOR FUTURE FUNCTION CALLS
            Total = 0
            ' Counter is reset so that the inner loop scans the table from its first row for the
            ' next customer.
            Counter = 0
            '-----------------------------------------------------------------------------
            ' *****************************************************************************
        Next
        ' *****************************************************************************
        ' *****************************************************************************
        '           LOOP ENDS 
        Con.Close()
        dt.Dispose()
        ' The For loop leaves CurrentRow at Rows + 1, so this clears the Gross cell of the last
        ' row, index RowCount - 1, which the loop also filled. The top-ten routine stops one row
        ' short of that row.
        DtgTopCustomers.Item("Total", CurrentRow - 1).Value = Nothing
        ' *****************************************************************************
    End Sub
#End Region

#Region "Multiple account information (Gross and net total for a specific customer"
    ''' <summary>
    ''' Toggles the customer grid between all customers and the ten highest gross totals, using the
    ''' button text as the state. The top-ten pass is an in-place selection sort. Each round finds
    ''' the highest Gross among the remaining original rows, appends a copy at the end and removes
    ''' the original. The copies end up in descending order after the originals, which are then
    ''' deleted.
    ''' </summary>
    Private Sub BtnCustSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCustSales.Click
        ' *****************************************************************************
        '           DECLARES VARIABLES AND OBJECTS
        ' ***************************************************************************** 
        '           ARRAY FOR DG
        Dim StkCodeArray As String() = Nothing
        ' *****************************************************************************
        '           TOP 10 CUSTOMER VARIABLES 
        Dim AccNo As Object = Nothing
        Dim CompName As Object = Nothing
        Dim Total As Object = Nothing
        '-----------------------------------------------------------------------------
        Dim TopRows As Integer = Nothing
        Dim TotalCounter As Double = Nothing
        Dim HighestTotal As Double = Nothing
        ' *****************************************************************************
        ' *****************************************************************************
        '           SETS TOPROWS TO HIGHEST VALUE FOR LOOP TO READ
        TopRows = 0
        ' *****************************************************************************
        ' *****************************************************************************
        '           SETS VALUES TO NOTHING 
        AccNo = Nothing
        CompName = Nothing
        Total = Nothing
        ' *****************************************************************************
        ' *****************************************************************************
        '           SETS TOTALCOUNTER TO 0 FOR STARTING POINT 
        If BtnCustSales.Text = "View top 10 spenders" Then
            TotalCounter = 0.0
            HighestTotal = 0.0
            Dim MaxRow As Integer = Nothing
            ' *****************************************************************************
            '                   SETS MAXROW TO LENGTH OF DB - 2 (TO ALLOW FOR BLANK ROW AT INDEX 0 AND -1)
            Rows = DtgTopCustomers.RowCount - 2
            CurrentRow = 0
            '*****************************************************************************
            ' *****************************************************************************
            '                   LOOP FOR TOP 10 CUSTOMERS (OR FEWER WHEN LESS CUSTOMERS EXIST)
            Do While TopRows < 10 And Rows >= 0
                ' *****************************************************************************
                '                   LOOP THROUGH DATAGRID TO FIND GREATEST VALUE
                For CurrentRow = CurrentRow To Rows
                    '*****************************************************************************
                    '                               SETS TOTALCOUNTER TO NEXT VALUE IN DG
                    TotalCounter = DtgTopCustomers.Item("Total", CurrentRow).Value.ToString()
                    '-----------------------------------------------------------------------------
                    ' *****************************************************************************
                    '                               PROCEEDS UPON TOTALS IN DG BEING HIGHER THAN HIGHEST TOTAL
                    If TotalCounter >= HighestTotal Then
                        ' *****************************************************************************
                        '                           SETS VALUES TO FOUND ITMES 
                        AccNo = DtgTopCustomers.Item("Account Number", CurrentRow).Value
                        ' The Gross text, formatted as currency, is converted to a Double for the
                        ' comparison. Because the test is >=, the last row in the scan wins among
                        ' equal totals.
                        CompName = DtgTopCustomers.Item("Customer", CurrentRow).Value
                        Total = DtgTopCustomers.Item("Total", CurrentRow).Value
                        ' *****************************************************************************
                        ' *****************************************************************************
                        '                           KEEP HIGHEST TOTAL FOUND SO FAR
                        HighestTotal = TotalCounter
                        ' *****************************************************************************
                        ' *****************************************************************************
                        '                           ASIGNS CURRENT ROW TO ROW VARIABLE
                        MaxRow = CurrentRow     '-------------------------------------------------------------------------------
                        '                           END OF IF STATMENT
                    End If
                    ' *****************************************************************************
                Next
                ' *****************************************************************************
                '                   ASSIGN VALUES TO ARRAY
                StkCodeArray = (New String() {AccNo, CompName, Total})
                ' *****************************************************************************
                ' *****************************************************************************
                '                   ADD ARRAY TO DG
                DtgTopCustomers.Rows.Add(StkCodeArray)
                ' *****************************************************************************
                ' *****************************************************************************
                '                   REMOVE ROW FROM DG
                DtgTopCustomers.Rows.RemoveAt(MaxRow)
                '-----------------------------------------------------------------------------
                '                   GIVES MAXROWS ONE LESS ROW THAN MAXROW ASSIGNMENT and increments top ten code
                Rows = Rows - 1
                ' *****************************************************************************
                ' *****************************************************************************
                '                   LOOP ENDS WHEN 10 HAS BEEN REACHED
                '                   INCREMENTS TOP INVOICE CODE
                TopRows = TopRows + 1
                ' *****************************************************************************
                ' *****************************************************************************
                '                   RESET VALUES FOR LOOP
                CurrentRow = 0
                ' CurrentRow goes back to 0 so that the next round scans from the top again.
                ' HighestTotal goes back to 0, so a row worth 0 still qualifies through the >=
                ' test.
                TotalCounter = 0.0
                HighestTotal = 0.0
                '-----------------------------------------------------------------------------            
                '                   LOOP ENDS 
            Loop
            ' *****************************************************************************
            ' *****************************************************************************
            '           REMOVES ROWS OTHER THAN TOP 10 
            For CurrentRow = CurrentRow To Rows
                ' CurrentRow is 0 here, so index 0 is removed Rows + 1 times, deleting every
                ' original row left. With 15 customers, Rows ends at 4 and five rows go, leaving
                ' the ten copies. With 3 customers, Rows ends at -1 and nothing is removed.
                DtgTopCustomers.Rows.RemoveAt(0)
            Next
            ' *****************************************************************************
            ' *****************************************************************************
            '           SET BUTTON TEXT 
            BtnCustSales.Text = "View all customers"    '-----------------------------------------------------------------------------
        Else
            ' *****************************************************************************
            ' SETS BUTTON TEXT 
            BtnCustSales.Text = "View top 10 spenders"
            ' *****************************************************************************
            ' *****************************************************************************
            '           RELOAD TOP CUSTOMERS
            TopCustomers()
            ' *****************************************************************************
            ' *****************************************************************************
            '           RELOAD TOP CUSTOMER TOTALS 
            TopCustomersTotals()
        End If
        '-----------------------------------------------------------------------------
    End Sub
#End Region

#Region "Datagrid Cell Click - does a loop based upon total value greater button click"
    ''' <summary>
    ''' Opens the contact form for the clicked row when the ? button column, index 3, is clicked.
    ''' The account is handed over through the FrmContacts.CustAccNo field before the form is shown
    ''' and DisplayInfo is called. The credit limit button gets the first character of a formatted
    ''' zero amount, which is the currency symbol in cultures that put the symbol first.
    ''' </summary>
    Private Sub DtgTopCustomers_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgTopCustomers.CellClick
        ' ***************************************************************************** 
        '           IF CURRENT CELL CLICKED IS A BUTTON THEN FIND INFO ON CUSTOMER
        If DtgTopCustomers.CurrentCell.ColumnIndex = 3 Then
            ' *****************************************************************************
            '           IF DATAGRID ROWS ARE NOT NULL
            If DtgTopCustomers.Rows.Item(DtgTopCustomers.CurrentCell.RowIndex).Cells("CustInfo").Value = Nothing Then
            Else
                ' *****************************************************************************
                '           LOADS AND DISPLAY FORM WITH CUSTOMER INFORMATION
                Dim FrmSearch As New FrmContacts
                ' SET PARENT
                FrmSearch.MdiParent = FrmMain
                ' *****************************************************************************
                ' *****************************************************************************
                '           SETS BUTTON TEXT ON CUSTOMER CONTACT FORM
                FrmSearch.BtnSetCredLim.Text = Strings.Left(String.Format("{0:c}", 0.0), 1)
                ' *****************************************************************************
                ' *****************************************************************************
                '           SETS VARIABLES VALUES FOR STATIC VARIABLE PARAMETERS IN FRMCONTACTS
                ' *****************************************************************************
                'these varaibles are used as parameters in the class "formloadcontacts"which goes to the database and gets the current data.
                'these variables in the class are marked at static. Static means remember the value of the variable untill it is altered. 
                FrmContacts.CustAccNo = DtgTopCustomers.Rows.Item(DtgTopCustomers.CurrentCell.RowIndex).Cells("Account Number").Value
                ' *****************************************************************************
                ' *****************************************************************************
                '           SET THE CONTACTS TAB DISPLAYED TO CUSTOMER
                FrmSearch.TcContacts.SelectedIndex = 0
                ' *****************************************************************************
                ' *****************************************************************************
                '           SHOWS THE FORM
                FrmSearch.Show()
                ' *****************************************************************************
                ' *****************************************************************************
                '           CALLS DISPLAY INFO FUNCTION IN FRMCONTACTS
                'The reason for the call back is that when a contact is selected required information of the selected contact is returned.
                FrmSearch.DisplayInfo()
                ' *****************************************************************************
                ' END OF IF STATEMENT ((if not nothing))
            End If
            ' *****************************************************************************
            ' END OF IF STATEMENT (if column index = 3)
        End If
    End Sub
#End Region

#Region "Top Items - Does initialising of datagrid for top items"
    ''' <summary>
    ''' Rebuilds the item grid with a hidden Stock Code, a Description, an empty Gross column and a
    ''' ? button at index 3, then adds one row per product sorted by description. Like TopCustomers,
    ''' it reuses the shared Con without creating it and closes the reader and the connection
    ''' itself.
    ''' </summary>
    Public Sub TopItems()
        ' *****************************************************************************
        '           SETS UP DATAGRID VIEW 
        With DtgTopItems
            '           INDICIES FOR DATA COLUMNS   '-----------------------------------------------------------------------------
            .Columns.Clear()
            '-----------------------------------------------------------------------------
            .Columns.Add("Stock Code", "Stock Code")
            .Columns("Stock Code").Visible = False
            '-----------------------------------------------------------------------------
            .Columns.Add("Description", "Description")
            .Columns("Description").Width = "244"
            '-----------------------------------------------------------------------------
            .Columns.Add("Total", "Gross")
            .Columns("Total").Width = "70"
            .Columns("Total").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            '-----------------------------------------------------------------------------
            Dim Button As New DataGridViewButtonColumn
            With Button
                .Name = "ItemInfo"
                .HeaderText = ""
                .Text = " ?"
                .DefaultCellStyle.Font = New Font("Arial", 6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ToolTipText = "Item Information"
                .UseColumnTextForButtonValue = True
                .Width = 17
            End With
            DtgTopItems.Columns.Add(Button)
            '-----------------------------------------------------------------------------    
        End With
        ' *****************************************************************************
        ' *****************************************************************************
        '           LOAD ITEM LIST INFO INTO GRID
        Sql = "SELECT [VAT Rate], [Stock Code], [Description] FROM [tbProdDesc] " & _
            "ORDER BY [Description] Asc"
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        Reader = Cmd.ExecuteReader()
        Do While (Reader.Read() = True)
            '-----------------------------------------------------------------------------
            '           ENTER VALUES INTO VARIABLES IN READINESS FOR LOADING INTO GRID
            StkCode = Reader.Item("Stock Code").ToString()
            Description = Reader.Item("Description").ToString()
            '-----------------------------------------------------------------------------
            '           LOADS VARIABLES INTO ARRAY
            Dim Ary As String() = (New String() {StkCode, Description})
            '-----------------------------------------------------------------------------
            '           ADDS ARRAY INTO DATAGRID
            DtgTopItems.Rows.Add(Ary)
            '-----------------------------------------------------------------------------
        Loop
        Reader.Close()
        ' *****************************************************************************
        '           CLOSE DATABASE CONNECTION
        Con.Close()
        ' *****************************************************************************
    End Sub
#End Region

#Region "Top Items Totals - Does totals for given items"
    ''' <summary>
    ''' For each item row, sums quantity times unit sell price over every invoice line with that
    ''' stock code, adds VAT and writes the result as currency to the Gross column. The VAT percent
    ''' applied to the whole sum is the one on the last line read for the item. For example, lines
    ''' of 2 at 10.00 and 1 at 5.00 with 20 percent give 25 + 5 = 30.00. It opens the shared Con
    ''' once for all items and needs Con already created, as the routines run before it in Load do.
    ''' </summary>
    Public Sub TopItemsTotals()
        ' *****************************************************************************
        '           INITIALISE VARIABLES 
        Rows = DtgTopItems.RowCount - 1 ' Gets the row count and deducts one.
        CurrentRow = 0 ' Sets currentrow to 0. Counter starts from 0  '-----------------------------------------------------------------------------
        ' One connection serves every item query, and each reader is closed before the next
        ' command runs on it.
        Con.Open()
        ' *****************************************************************************
        '           LOOP STARTS 
        For CurrentRow = CurrentRow To Rows
            ' *****************************************************************************
            '           GET VALUES FROM DATAGRID 
            StkCode = DtgTopItems.Item("Stock Code", CurrentRow).Value
            ' *****************************************************************************
            ' *****************************************************************************
            '           LOADS INVOICE AND INVOICE PART DATABASE INFO INTO ARRAYS 
            'the connection to the database.
            Sql = "SELECT [tbInvoice.Id], [Invoice Number], [DocumentId], [VAT Percent], [tbInvoicePart.Sell], [Quantity] FROM [tbInvoice], [tbInvoicePart] WHERE [tbInvoice.Id]=[DocumentId] AND [Stock Code]=? ORDER BY [Document Date] ASC"
            Cmd = New OleDbCommand(Sql, Con)
            ' A null stock code is sent as an empty string.
            Cmd.Parameters.AddWithValue("?", If(StkCode, ""))
            ' From here on, errors are skipped for the rest of the routine, including in later
            ' passes of the loop.
            On Error Resume Next
            Reader = Cmd.ExecuteReader()
            Do While (Reader.Read() = True)
                '-----------------------------------------------------------------------------
                '           GET AND ENTER VALUES INTO VARIABLES IN READINESS FOR LOADING INTO GRID
                ItemCount = ItemCount + Reader.Item("Quantity")
                ' Overwritten on each line, so after the loop it holds the VAT percent of the
                ' item's last invoice line by document date.
                VATPercent = Reader.Item("VAT Percent").ToString()
                ' The column is named with its table because tbInvoice also has a Sell column.
                Total = Total + (Reader.Item("tbInvoicePart.Sell") * Reader.Item("Quantity"))
                '-----------------------------------------------------------------------------
            Loop
            Reader.Close()
            ' *****************************************************************************
            ' *****************************************************************************
            '           If Total = null then change to 0
            If Total = Nothing Then
                Total = 0
            End If
            ' *****************************************************************************
            ' *****************************************************************************
            '           GET VAT AMOUNT TO ADD
            VATPercent = (Total * VATPercent) / 100
            ' *****************************************************************************
            ' *****************************************************************************
            '           ADD VAT PRICE TO GRAND TOTAL FOR NET PRICE 
            Total = Total + VATPercent
            ' *****************************************************************************
            ' *****************************************************************************
            '           IF ITEM NOT PURCHASED THEN SET TOTAL TO ZERO 
            If Total = Nothing Then
                ' A zero total is written as zero currency text, and formatting it again below
                ' leaves it unchanged.
                Total = String.Format("{0:c}", 0.0)
            End If
            DtgTopItems.Item("Total", CurrentRow).Value = String.Format("{0:c}", Total)
            ' *****************************************************************************
            ' *****************************************************************************
            '           SETS VALUES TO 0 FOR FUTURE FUNCTION CALLS
            VATPercent = 0
            ' VATPercent and Total go back to 0 so that the next item starts a fresh sum.
            Total = 0
            '-----------------------------------------------------------------------------
        Next
        ' *****************************************************************************
        Con.Close()
        ' *****************************************************************************
        '           LOOP ENDS 
        DtgTopItems.Item("Total", CurrentRow - 1).Value = Nothing
        ' *****************************************************************************
    End Sub
#End Region

#Region "Multiple Item - Item group by button click (removes highest total items)"
    ''' <summary>
    ''' Runs the same top-ten selection as BtnCustSales on the item grid. Each round moves the
    ''' highest remaining Gross row to the end as a copy, and Rows shrinks by one so the copies are
    ''' never rescanned. The originals left at the top are deleted afterwards. The other button
    ''' state reloads every item and its totals.
    ''' </summary>
    Private Sub BtnItemSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnItemSales.Click
        ' *****************************************************************************
        '           IF STATEMENT FOR TOP 10 ITEMS
        If BtnItemSales.Text = "View top 10 items" Then
            ' *****************************************************************************
            '           DECLARATIONS 
            '-----------------------------------------------------------------------------
            'ARRAY FOR DG
            Dim StkCodeArray As String() = Nothing
            Dim TopRows As Integer = Nothing
            '-----------------------------------------------------------------------------
            'TOP 10 ITEM VARIABLES
            Dim StkCode As Object = Nothing
            ' These locals, with StkCode just above, hide the class fields of the same names, so
            ' the pass leaves the fields that TopItems and TopItemsTotals use as they were.
            Dim Description As Object = Nothing
            Dim Total As Object = Nothing
            '-----------------------------------------------------------------------------
            Dim MaxRow As Integer = 0
            Dim TotalCounter As Double = 0.0
            Dim HighestTotal As Double = 0.0
            ' *****************************************************************************
            '           SETS TOPROWS TO HIGHEST VALUE FOR LOOP TO READ 
            TopRows = 0
            ' *****************************************************************************
            ' *****************************************************************************
            '           SETS VALUES TO NOTHING
            StkCode = Nothing
            Description = Nothing
            Total = Nothing
            ' *****************************************************************************
            ' *****************************************************************************
            '           SETS TOTALCOUNTER TO 0 FOR STARTING POINT 
            TotalCounter = 0.0
            HighestTotal = 0.0
            ' *****************************************************************************
            ' *****************************************************************************
            '           SETS MAXROW TO LENGTH OF DB - 2 (TO ALLOW FOR BLANK ROW AT INDEX 0 AND -1)
            Rows = DtgTopItems.RowCount - 2
            CurrentRow = 0
            ' *****************************************************************************
            ' *****************************************************************************
            '           LOOP FOR TOP 10 ITEMS (OR FEWER WHEN LESS ITEMS EXIST)
            Do While TopRows < 10 And Rows >= 0
                '           LOOP THROUGH DATAGRID TO FIND GREATEST VALUE
                For CurrentRow = CurrentRow To Rows
                    ' *****************************************************************************
                    '           SETS TOTALCOUNTER TO NEXT VALUE IN DG 
                    TotalCounter = DtgTopItems.Item("Total", CurrentRow).Value.ToString()
                    ' *****************************************************************************
                    ' *****************************************************************************
                    '           PROCEEDS UPON TOTALS IN DG BEING HIGHER THAN HIGHEST TOTAL 
                    If TotalCounter >= HighestTotal Then
                        ' *****************************************************************************
                        '           SETS VALUES TO FOUND ITEMS 
                        StkCode = DtgTopItems.Item("Stock Code", CurrentRow).Value
                        ' The Gross text is converted to a Double for the comparison, and with >=
                        ' the last row scanned wins among equal totals.
                        Description = DtgTopItems.Item("Description", CurrentRow).Value
                        Total = DtgTopItems.Item("Total", CurrentRow).Value
                        ' *****************************************************************************
                        ' *****************************************************************************
                        '           KEEP HIGHEST TOTAL FOUND SO FAR
                        HighestTotal = TotalCounter
                        ' *****************************************************************************
                        ' *****************************************************************************
                        '           ASIGNS CURRENT ROW TO ROW VARIABLE
                        MaxRow = CurrentRow
                        ' *****************************************************************************
                        ' *****************************************************************************
                        '           END OF IF STATMENT 
                    End If
                    ' *****************************************************************************
                    ' *****************************************************************************
                    '           END OF FOR LOOP STATMENT
                Next
                ' *****************************************************************************
                ' *****************************************************************************
                '           ASSIGN VALUES TO ARRAY
                StkCodeArray = (New String() {StkCode, Description, Total})
                ' *****************************************************************************
                ' *****************************************************************************
                '           ADD ARRAY TO DG 
                DtgTopItems.Rows.Add(StkCodeArray)
                ' *****************************************************************************
                ' *****************************************************************************
                '           REMOVE ROW FROM DG 
                DtgTopItems.Rows.RemoveAt(MaxRow)
                ' *****************************************************************************
                ' *****************************************************************************
                '           GIVES MAXROWS ONE LESS ROW THAN MAXROW ASSIGNMENT
                Rows = Rows - 1
                ' *****************************************************************************
                ' *****************************************************************************
                '           LOOP ENDS WHEN 10 HAS BEEN REACHED
                '           INCREMENTS TOP INVOICE CODE
                TopRows = TopRows + 1
                ' *****************************************************************************
                ' *****************************************************************************
                '           RESET VALUES FOR LOOP
                CurrentRow = 0
                ' Reset so that each round rescans from row 0 against a fresh highest value of 0.
                TotalCounter = 0.0
                HighestTotal = 0.0
                ' *****************************************************************************
                ' *****************************************************************************
                '           TOP TEN LOOP ENDS 
            Loop
            ' *****************************************************************************
            ' *****************************************************************************
            '           REMOVES ROWS OTHER THAN TOP 10 
            For CurrentRow = CurrentRow To Rows
                ' CurrentRow is 0 after the last round, so index 0 is removed Rows + 1 times,
                ' clearing every original row above the copies. For example, 25 items leave Rows
                ' at 14 after ten rounds, and 15 rows go.
                DtgTopItems.Rows.RemoveAt(0)
            Next
            ' *****************************************************************************
            ' *****************************************************************************
            '           SET BUTTON TEXT 
            BtnItemSales.Text = "View all items"    '-----------------------------------------------------------------------------
        Else
            ' *****************************************************************************
            '           SETS BUTTON TEXT
            BtnItemSales.Text = "View top 10 items"
            ' *****************************************************************************
            ' *****************************************************************************
            '           RELOAD TOP ITEMS 
            TopItems()
            ' *****************************************************************************
            ' *****************************************************************************
            '           RELOAD TOP ITEM TOTALS
            TopItemsTotals()
            ' *****************************************************************************
        End If
        ' *****************************************************************************
    End Sub
#End Region

#Region "Datagrid Invoice Details Cell Click - Datagrid Button click that snds customer to FrmStock"
    ''' <summary>
    ''' Opens the stock form for the invoice line whose ? button, column 13, was clicked, unless the
    ''' user's Restrictions text contains J. The item's Id and Stock Code are handed over through
    ''' the FrmStock class fields ItemIdNo and StockCode before the new form is shown and Load_Item
    ''' is called. These fields are set even when access is then refused.
    ''' </summary>
    Private Sub DtgInvDetails_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgInvDetails.CellClick
        ' ColumnIndex is held as an Object, so the comparison with the text 13 below is late-bound
        ' and compares as a number.
        Dim Index As Object = DtgInvDetails.CurrentCell.ColumnIndex
        ' *****************************************************************************
        '           IF CLICKED COLUMN CONTAINS A BUTTON 
        If Index = "13" Then
            ' *****************************************************************************
            '           IF CELL CONTENTS ARE NOTHING DO NOT GO FURTHER 
            On Error Resume Next
            ' A row whose Stock Code is empty or missing goes no further.
            If DtgInvDetails.Rows.Item(DtgInvDetails.CurrentCell.RowIndex).Cells("Stock Code").Value = Nothing Then
            Else
                ' *****************************************************************************
                '           SEARCHES FOR ITEM IN DB AND GETS ID
                Sql = "SELECT [Id] FROM [tbProdDesc] WHERE [Stock Code]=?"
                ' Reuses the shared Con without creating a new one, so an earlier routine must
                ' have set it up.
                Cmd = New OleDbCommand(Sql, Con)
                Cmd.Parameters.AddWithValue("?", CStr(DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).Cells("Stock Code").Value))
                Con.Open()
                Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
                ' *****************************************************************************
                '           SETS ID
                If Reader.Read() Then
                    ' If no product matches, ItemIdNo keeps its earlier value.
                    FrmStock.ItemIdNo = CInt(Reader.Item("Id").ToString())
                End If
                Con.Close()
                ' *****************************************************************************
                ' *****************************************************************************
                '           SETS THE STOCK CODE 
                FrmStock.StockCode = DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).Cells("Stock Code").Value
                ' *****************************************************************************
                ' *****************************************************************************
                '           CHECKS USER RESTRICTION 
                If Restrictions = "" Then
                Else
                    Dim RestrictionChars As Char
                    ' Any J anywhere in the Restrictions text blocks the stock screen, and an
                    ' empty text skips the check.
                    For Each RestrictionChars In Restrictions
                        ' *****************************************************************************
                        '           DENIES ACCESS 
                        If RestrictionChars = "J" Then
                            MsgBox("Sorry " & Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                            Exit Sub
                        End If
                        ' *****************************************************************************
                        ' *****************************************************************************
                        '           END OF FOR LOOP 
                    Next
                End If
                ' *****************************************************************************
                ' *****************************************************************************
                '           LOADS AND DISPLAYS ITEM
                Dim FormItem As New FrmStock
                FormItem.MdiParent = FrmMain
                ' Tab 1 is selected before the form is shown, and Load_Item runs only after Show.
                FormItem.TcStock.SelectedIndex = 1
                FormItem.Show()
                FormItem.Load_Item()
                ' *****************************************************************************
                ' *****************************************************************************
                '           SETS FOCUS OF DATAGRID
                DtgInvDetails.Focus()
                ' *****************************************************************************
                ' *****************************************************************************
                '           IF STATEMENT ENDS (IF NOT NOTHING) 
            End If
            ' *****************************************************************************
            ' ****************************************************************************
            '           IF STATEMENT ENDS (IF COLUMN = 13) 
        Else
            Exit Sub
        End If
    End Sub
#End Region

#Region "Datagrid Item Cell Click - Datagrid Button click that sends customer to FrmStock"
    ''' <summary>
    ''' Works like DtgInvDetails_CellClick but for the top-items grid, where the ? button is column
    ''' 3. It looks up the item's Id, sets the FrmStock fields, checks for the J restriction and
    ''' opens the stock form on tab 1.
    ''' </summary>
    Private Sub DtgTopItems_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgTopItems.CellClick
        Dim Index As Object = DtgTopItems.CurrentCell.ColumnIndex
        ' *****************************************************************************
        '           IF CLICKED COLUMN CONTAINS A BUTTON 
        If Index = "3" Then
            ' *****************************************************************************
            '           IF CELL CONTENTS ARE NOTHING DO NOT GO FURTHER 
            On Error Resume Next
            If DtgTopItems.Rows.Item(DtgTopItems.CurrentCell.RowIndex).Cells("Stock Code").Value = Nothing Then
            Else
                ' *****************************************************************************
                '           SEARCHES FOR ITEM IN DB AND GETS ID
                Sql = "SELECT [Id] FROM [tbProdDesc] WHERE [Stock Code]=?"
                Cmd = New OleDbCommand(Sql, Con)
                Cmd.Parameters.AddWithValue("?", CStr(DtgTopItems.Rows(DtgTopItems.CurrentCell.RowIndex).Cells("Stock Code").Value))
                Con.Open()
                Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
                ' *****************************************************************************
                '           SETS ID 
                If Reader.Read() Then
                    FrmStock.ItemIdNo = CInt(Reader.Item("Id").ToString())
                End If
                Con.Close()
                ' *****************************************************************************
                ' *****************************************************************************
                '           SETS THE STOCK CODE 
                FrmStock.StockCode = DtgTopItems.Rows(DtgTopItems.CurrentCell.RowIndex).Cells("Stock Code").Value
                ' *****************************************************************************
                ' *****************************************************************************
                '           CHECKS USER RESTRICTION 
                If Restrictions = "" Then
                Else
                    Dim RestrictionChars As Char
                    For Each RestrictionChars In Restrictions
                        ' *****************************************************************************
                        '           DENIES ACCESS 
                        If RestrictionChars = "J" Then
                            MsgBox("Sorry " & Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                            Exit Sub
                        End If
                        ' *****************************************************************************
                        ' *****************************************************************************
                        '           END OF FOR LOOP 
                    Next
                End If
                ' *****************************************************************************
                ' *****************************************************************************
                '           LOADS AND DISPLAYS ITEM
                Dim FormItem As New FrmStock
                FormItem.MdiParent = FrmMain
                FormItem.TcStock.SelectedIndex = 1
                FormItem.Show()
                FormItem.Load_Item()
                ' *****************************************************************************
                ' *****************************************************************************
                '           SETS FOCUS OF DATAGRID
                DtgTopItems.Focus()
                ' *****************************************************************************
                ' *****************************************************************************
                '           IF STATEMENT ENDS (IF NOT NOTHING) 
            End If
            ' *****************************************************************************
            ' ****************************************************************************
            '           IF STATEMENT ENDS (IF COLUMN = 3) 
        Else
            Exit Sub
        End If
    End Sub
#End Region

#Region "Button Account Info Click - Button click that sends customer to FrmContacts"
    ''' <summary>
    ''' Opens the contact form for the account of the invoice last loaded by
    ''' TvUnpaidInv_AfterSelect, which is what enables this button. AccNo is the class field, so it
    ''' gives that invoice's account only if nothing has overwritten it since. Both tab controls are
    ''' set to their first page before the form is shown and DisplayInfo is called.
    ''' </summary>
    Private Sub BtnAccInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAccInfo.Click
        ' *****************************************************************************
        '               INITIALISE FRMCONTACTS INSTANCE
        Dim FrmSearch As New FrmContacts
        ' *****************************************************************************
        '               LOADS AND DISPLAY FORM WITH CUSTOMER INFORMATION 
        ' SET PARENT 
        FrmSearch.MdiParent = FrmMain
        ' *****************************************************************************
        ' *****************************************************************************
        '               SETS VARIABLES VALUES FOR STATIC VARIABLE PARAMETERS IN FRMCONTACTS
        'these varaibles are used as parameters in the class "formloadcontacts"which goes to 
        'the database and gets the current data.
        'these variables in the class are marked at static. Static means remember the
        'value of the variable untill it is altered. 
        FrmContacts.CustAccNo = AccNo
        ' *****************************************************************************
        ' *****************************************************************************
        '               SET THE TABCONTROL TO DISPLAY CUSTOMER INFO
        FrmSearch.TcContacts.SelectedIndex = 0
        ' *****************************************************************************
        ' *****************************************************************************
        '               SET THE TABCONTROL TO DISPLAY CUSTOMER INFO
        FrmSearch.TCCustInfo.SelectedIndex = 0
        ' *****************************************************************************
        ' *****************************************************************************
        '               SHOWS THE FORM
        FrmSearch.Show()
        ' *****************************************************************************
        ' *****************************************************************************
        '               CALLS DISPLAY INFO FUNCTION IN FRMCONTACTS
        ' The reason for the call back is that when a contact is selected by clicking a contact from the datagrid
        ' required information of the selected contact is returned.
        FrmSearch.DisplayInfo()
        ' *************************************************************************** End 
    End Sub
#End Region

#Region "BtnAutoTree Click - Auto expand or collapse the customers invoices"
    ''' <summary>
    ''' Expands or collapses every node of the unpaid-invoice tree in turn. TreeViewState changes
    ''' only here, so expanding or collapsing nodes by hand does not change what the next click
    ''' does.
    ''' </summary>
    Private Sub BtnAutoTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutoTree.Click
        ' *****************************************************************************
        '                       IF statement switch variable
        '-----------------------------------------------------------------------------
        '               IF STATEMENT - BUTTON IS CLOSED IF TREEVIEWSTATE = 0
        If TreeViewState = 0 Then
            ' Expand Treeview
            TvUnpaidInv.ExpandAll()
            ' Flick State to 1
            TreeViewState = 1
            '-----------------------------------------------------------------------------
        Else
            ' Collapse Treeview
            TvUnpaidInv.CollapseAll()
            ' Flick State to 0
            TreeViewState = 0
            '-----------------------------------------------------------------------------
        End If
        ' *****************************************************************************
    End Sub
#End Region

End Class

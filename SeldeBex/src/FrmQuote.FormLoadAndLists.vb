' Sets up the quote form when it loads and fills its grids and its band list from the Jet
' database. On load it picks the postcode and tax labels by Settings.Country, and for US or
' Canadian settings it reads three tax rates from tbHouseKeeping into Settings. It then restores
' the saved results-view choice from settings lines and fills the band combo through Load_Band.
' Load_QuoteList and Load_Templates each put a new OleDb connection in the shared Settings.Con,
' fill a DataTable and then restyle the bound grid's columns by name. On closing, the form hides
' and the main toolbar's quote button is cleared.
Partial Public Class FrmQuote
    Inherits System.Windows.Forms.Form

    ' Load Form
    Public Shared PopupNotes As New CheckBox ' Used to load settings
    Public Shared CustNotes As New TextBox ' Used to load settings
    Public Shared CustCountry As String = Nothing ' Used to load settings


    ' Form Closed or Closing 
    Private Sub FrmQuote_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form is hidden before the main form's toolbar is reset, so the toolbar never shows
        ' the quote button unticked while the form is still on screen.
        Me.Hide()
        FrmMain.TSBQuote.CheckState = CheckState.Unchecked
        FrmMain.UnCheck_Toolbar_Buttons()
        ' A full collection queues finalizers for unreachable objects, and the wait that follows
        ' lets those finalizers run now rather than during later drawing.
        GC.Collect()
        ' Under Mono, libgdiplus breaks when fonts are released on the finalizer thread while the UI thread draws.
        GC.WaitForPendingFinalizers()
    End Sub

    Private Sub FrmQuote_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Form Setting

        ' Mono makes a grid's window only when its tab is first shown and then binds it again,
        ' dropping the headings set on a quote opened from the list and working the totals out
        ' from all but its last line; the quote tab's grids' windows are made first.
        Dim Made As Long = DtgQuoDetails.Handle.ToInt64 + DtgPreInv.Handle.ToInt64

        '******************************************************************************************
        ' Tax / PostCode Settings Open
        If Settings.Country = "United States ($)" Then
            ' Only the exact string "United States ($)" takes this branch, and any other country
            ' text falls to the Else.
            LblPostZip.Text = "Zipcode:"
            LblTaxName.Text = Settings.TaxBand1Name & ":"
            ChkBoxTax1.Text = "State"
            ChkBoxTax2.Text = "County"
            ChkBoxTax3.Text = "City"

            Settings.Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" + Settings.Database)
            Settings.Sql = "SELECT [Rate 1], [Rate 2], [Rate 3] FROM [tbHouseKeeping]"
            Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Con.Open()
            Settings.Reader = Settings.Cmd.ExecuteReader(System.Data.CommandBehavior.CloseConnection)
            ' Only the first row of tbHouseKeeping is read, and if the table is empty the three
            ' rates keep whatever values Settings already held.
            If Settings.Reader.Read Then
                Settings.USCanTax1 = Settings.Reader("Rate 1").ToString
                Settings.USCanTax2 = Settings.Reader("Rate 2").ToString
                Settings.USCanTax3 = Settings.Reader("Rate 3").ToString
            End If
            Settings.Con.Close()
        Else
            ' Canadian settings also come through here and get "Postcode:", and the block below
            ' then replaces the tax label with "TAX:".
            LblPostZip.Text = "Postcode:"
            LblTaxName.Text = Settings.TaxBand1Name & ":"
        End If

        If Settings.Country = "Canadian ($)" Then
            LblTaxName.Text = "TAX:"
            ' For Canada the check boxes take the configured band names, whereas for the US they
            ' are fixed as State, County and City.
            ChkBoxTax1.Text = Settings.TaxBand1Name
            ChkBoxTax2.Text = Settings.TaxBand2Name
            ChkBoxTax3.Text = Settings.TaxBand3Name

            Settings.Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" + Settings.Database)
            Settings.Sql = "SELECT [Rate 1], [Rate 2], [Rate 3] FROM [tbHouseKeeping]"
            Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Con.Open()
            Settings.Reader = Settings.Cmd.ExecuteReader(System.Data.CommandBehavior.CloseConnection)
            If Settings.Reader.Read Then
                Settings.USCanTax1 = Settings.Reader("Rate 1").ToString
                Settings.USCanTax2 = Settings.Reader("Rate 2").ToString
                Settings.USCanTax3 = Settings.Reader("Rate 3").ToString
            End If
            Settings.Con.Close()
        End If
        '******************************************************************************************
        ' Freeform Invoice text

        If Settings.FreeFormTextBut = "True" Then
            BtnFFText.Visible = True
            BtnTextSpace.Visible = True
        Else
            ' Any value other than exactly "True", for example "true" or an empty setting, hides
            ' both free-form buttons.
            BtnFFText.Visible = False
            BtnTextSpace.Visible = False
        End If

        '******************************************************************************************
        ' View Results: Saves view choise when closing and opening the forms
        ' ReadSettingsLine will return a string if there is no value saved so use = as a trip
        Dim ResultsText As String = Settings.ReadSettingsLine("Quo Results Text = ")
        If ResultsText.Contains("=") Then
            ' On a first run the defaults "Last 1000" and 1000 are written, and both branches then
            ' read the values back from the same settings lines.
            Settings.InsertSettingsLine("Quo Results Text = Last 1000")
            Settings.InsertSettingsLine("Quo Results X = 1000")
            CmbBoxViewList.Text = Settings.ReadSettingsLine("Quo Results Text = ")
            ShowResultsX = Settings.ReadSettingsLine("Quo Results X = ")
        Else
            CmbBoxViewList.Text = Settings.ReadSettingsLine("Quo Results Text = ")
            ShowResultsX = Settings.ReadSettingsLine("Quo Results X = ")
        End If

        '******************************************************************************************
        ' Selected filter to view list
        ' Filter Quote List options
        CmbBoxFilters.SelectedIndex = 0

        ' Load the band
        Load_Band()

        '******************************************************************************************
        ' Refresh the Quotes Tab 
        LblInfo.Text = Nothing
        ' The "c" format uses the current culture, so zero shows as "$0.00" under US settings.
        LblCredLim.Text = String.Format("{0:c}", CDbl(0))
        LblAccBal.Text = String.Format("{0:c}", CDbl(0))

    End Sub

    '******************************************************************************************
    ' Load Quotes
    '******************************************************************************************

    Public Sub Load_QuoteList()
        ' Load Quotes List MRU
        Dim dt As New DataTable
        Dim da As OleDb.OleDbDataAdapter

        Settings.Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" + Settings.Database)
        ' The query text is taken whole from FilterQuotesBy, so every column styled below must be
        ' in that query's results, or the Columns lookup returns Nothing and the property set
        ' throws.
        da = New OleDb.OleDbDataAdapter("" & FilterQuotesBy & "", Settings.Con)
        ' Fill opens the closed connection itself and closes it again afterwards, which is why no
        ' Open or Close call appears here.
        da.Fill(dt)
        DtgQuoteList.DataSource = dt

        ' Hidden Headers
        DtgQuoteList.Columns("Id").Visible = False

        DtgQuoteList.Columns("Quote Number").HeaderText = "Quo No"
        ' The widths are given as strings, which VB converts to integers at run time.
        DtgQuoteList.Columns("Quote Number").Width = "52"

        DtgQuoteList.Columns("Company Name").HeaderText = "Comp / Cust"
        DtgQuoteList.Columns("Company Name").Width = "175"

        DtgQuoteList.Columns("Document Date").HeaderText = "Date"
        DtgQuoteList.Columns("Document Date").Width = "80"

        DtgQuoteList.Columns("Sell").Visible = False

        DtgQuoteList.Columns("Inc Sell").HeaderText = "Total"
        DtgQuoteList.Columns("Inc Sell").Width = "68"
        DtgQuoteList.Columns("Inc Sell").DefaultCellStyle.Format = "c"
        DtgQuoteList.Columns("Inc Sell").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DtgQuoteList.Columns("Printed").Width = "65"
        DtgQuoteList.Columns("Account Number").Visible = False
        DtgQuoteList.Columns("Invoiced").Width = "65"

        ' AltDTGColours picks the alternating row colour, Linen when it is on and White when it is
        ' off.
        If Settings.AltDTGColours Then
            DtgQuoteList.AlternatingRowsDefaultCellStyle.BackColor = Color.Linen
        Else
            DtgQuoteList.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        End If

    End Sub


    Public Sub Load_Templates()


        ' Load Quotes Template MRU
        Dim dt As New DataTable
        Dim da As OleDb.OleDbDataAdapter

        Settings.Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" + Settings.Database)
        ' Sorting by Template Name descending lists templates from Z to A.
        da = New OleDb.OleDbDataAdapter("SELECT * FROM [tbQuoteTemplate] ORDER BY [Template Name] DESC", Settings.Con)
        da.Fill(dt)

        DtgQuoTemplates.DataSource = dt
        DtgQuoTemplates.Columns("Id").Visible = False
        DtgQuoTemplates.Columns("Template Name").HeaderText = "Quote Template Name"
        DtgQuoTemplates.Columns("Template Name").Width = 228
        DtgQuoTemplates.Columns("Cost").Width = 66
        DtgQuoTemplates.Columns("Cost").DefaultCellStyle.Format = "c"
        ' Cost is given a width and a currency format but is then hidden, so that styling only
        ' matters if the column is shown again.
        DtgQuoTemplates.Columns("Cost").Visible = False
        ' Sell is shown with the heading "Net" and Inc Sell with the heading "Total", which
        ' matches the headings in the quote list.
        DtgQuoTemplates.Columns("Sell").HeaderText = "Net"
        DtgQuoTemplates.Columns("Sell").Width = 66
        DtgQuoTemplates.Columns("Sell").DefaultCellStyle.Format = "c"
        DtgQuoTemplates.Columns("Inc Sell").HeaderText = "Total"
        DtgQuoTemplates.Columns("Inc Sell").Width = 66
        DtgQuoTemplates.Columns("Inc Sell").DefaultCellStyle.Format = "c"


    End Sub


    ''' <summary>
    ''' Appends the three configured sell-band names without clearing the combo first, so every call
    ''' adds three more entries.
    ''' </summary>
    Public Sub Load_Band()
        ' Load the Sell Band Names in each combo box
        CmbBoxBand.Items.Add(Settings.SellRateBandName1)
        CmbBoxBand.Items.Add(Settings.SellRateBandName2)
        CmbBoxBand.Items.Add(Settings.SellRateBandName3)
    End Sub

End Class

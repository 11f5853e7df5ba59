Imports System.Data
Imports System.Data.OleDb

Partial Public Class FrmSalesPurchases
    Inherits System.Windows.Forms.Form

#Region "FORM AND TAXATION OPTIONS CODE"
    ''' <summary>
    ''' Hiding keeps this instance, so reopening it does not reload the data. FrmMain.TSBSP is
    ''' unchecked so it matches the hidden form.
    ''' </summary>
    Private Sub FrmSalesPurchases_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'This entire sub closes the form and checks for any MDI forms which remain open
        'When an mdichildform is closed, this code reorders any remaining forms.
        'When the form isnt being used it is closed but put on standby incase the user wants
        'to use it again, rather than it having to reload the data again. Just 'Hide' the form.
        Me.Hide()
        FrmMain.TSBSP.CheckState = CheckState.Unchecked
        'Reorder the remaining MDI forms..
        FrmMain.Current_ActiveMdiChild()
        ' This forces a full garbage collection every time the form closes.
        GC.Collect()
        ' Under Mono, libgdiplus breaks when fonts are released on the finalizer thread while the UI thread draws.
        GC.WaitForPendingFinalizers()

    End Sub
    Private Sub FrmInvoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'This is a form version where sales and purchases are combined

        TaxName() 'call the taxation name 

        Load_Periods()

        ' Currency formatting follows the current culture. Under en-US this shows "$0.00".
        LblUnpaidCustNet.Text = String.Format("{0:c}", 0.0)
        LblUnpaidCustTax.Text = String.Format("{0:c}", 0.0)
        LblUnpaidCustTotal.Text = String.Format("{0:c}", 0.0)

        ' Formatting with "yyyy" gives the four-digit year as text.
        ThisYear = Format(DateTime.Today, "yyyy") 'Store The Current Year In Thisyear

        ' Country values must match the settings text exactly, including the currency symbol. Any
        ' other country keeps the picker formats set in the designer.
        If Settings.Country = "United States ($)" Then ''Changes the date to the american style and changes the tax name
            ' CustomFormat only takes effect once Format is Custom. 5 March shows as 03-05-
            ' followed by the year.
            DTPFromDate.CustomFormat = "MM-dd-yyyy"
            DTPFromDate.Format = DateTimePickerFormat.Custom
            DTPToDate.CustomFormat = "MM-dd-yyyy"
            DTPToDate.Format = DateTimePickerFormat.Custom

            LblTax1.Text = "State"
            LblTax2.Text = "County"
            LblTax3.Text = "City"
            ' US and Canadian layouts show the three-band group and hide the single-tax and gross
            ' fields for purchase orders.
            GrpBoxUSCanTaxes.Visible = True
            TxtPOPurchasesVAT.Visible = False
            LblPOTAXTotal.Visible = False
            LblPOTAX.Visible = False
            LblPOGrossTotal.Visible = False
            LblPOGross.Visible = False
            LblPOGross2.Visible = False
            TxtPOPurchasesGross.Visible = False
            LblNetGross.Text = "Total:"
        End If

        If Settings.Country = "Canadian ($)" Then 'Changes the tax names
            LblTax1.Text = Settings.TaxBand1Name + " = "
            LblTax2.Text = Settings.TaxBand2Name + " = "
            LblTax3.Text = Settings.TaxBand3Name + " = "
            GrpBoxUSCanTaxes.Visible = True
            TxtPOPurchasesVAT.Visible = False
            LblPOTAXTotal.Visible = False
            LblPOTAX.Visible = False
            LblPOGrossTotal.Visible = False
            LblPOGross.Visible = False
            LblPOGross2.Visible = False
            TxtPOPurchasesGross.Visible = False
            LblNetGross.Text = "Total:"
        End If

        If Settings.Country = "Europe (€)" Then 'Changes the date to the european style
            ' 5 March shows as 05-03- followed by the year.
            DTPFromDate.CustomFormat = "dd-MM-yyyy"
            DTPFromDate.Format = DateTimePickerFormat.Custom
            DTPToDate.CustomFormat = "dd-MM-yyyy"
            DTPToDate.Format = DateTimePickerFormat.Custom
        End If

        If Settings.Country = "Australian ($)" Or Settings.Country = "New Zealand ($)" Then 'Changes the date to the australian style
            ' The day has no leading zero but the month does. 5 March shows as 5/03/ followed by
            ' the year.
            DTPFromDate.CustomFormat = "d/MM/yyyy"
            DTPFromDate.Format = DateTimePickerFormat.Custom
            DTPToDate.CustomFormat = "d/MM/yyyy"
            DTPToDate.Format = DateTimePickerFormat.Custom
        End If

        ' **** Database Code ****
        Dim i As Integer = Nothing
        Dim x As String = Nothing
        Dim D As String = Nothing

        ' The chart's year list (designer) ends in 2015; it runs on to the current year.
        For i = 2016 To Date.Today.Year
            CmbBoxYear.Items.Add(CStr(i))
        Next

        'Generate The Payment Methods For Payment Choice Dropdown
        CmbBoxInvPaymentMethod.Items.Clear() 'Clear The Items in the dropbox
        CmbBoxPOPaymentMethod.Items.Clear() 'Clear The Items in the dropbox
        ' Both dropdowns share one item order. Index 0 is "All Payment Methods" and index 1 is the
        ' separator line. The settings types come next, then the database methods.
        CmbBoxInvPaymentMethod.Items.Add("All Payment Methods") 'Add first combobox item in dropbox

        CmbBoxInvPaymentMethod.Items.Add("----------------------------------------------------------------------------------------------------")
        CmbBoxPOPaymentMethod.Items.Add("All Payment Methods") 'Add first combobox item in dropbox
        CmbBoxPOPaymentMethod.Items.Add("----------------------------------------------------------------------------------------------------")
        'Load the payment types from the settings
        For Each x In Settings.PaymentTypes
            If Settings.Country = "United States ($)" Then
                ' For the US the word "Cheque" becomes "Check" wherever it appears in a settings
                ' payment type.
                CmbBoxInvPaymentMethod.Items.Add(Replace$(x, "Cheque", "Check"))
                CmbBoxPOPaymentMethod.Items.Add(Replace$(x, "Cheque", "Check"))
            Else
                CmbBoxInvPaymentMethod.Items.Add(x)
                CmbBoxPOPaymentMethod.Items.Add(x)
            End If
        Next
        'Load the payment methods from the database
        On Error Resume Next
        ' From here On Error Resume Next is in force to the end of the sub. A failed open or query
        ' is skipped silently, and the dropdowns keep only the settings entries. recordcount
        ' starts at -1, so after reading 3 methods it holds 2.
        Dim recordcount As Integer = -1
        Dim Found As String = Nothing
        D = Nothing
        ' Settings.Con, Sql, Cmd and Reader are shared fields, so this replaces whatever they held
        ' before. CloseConnection closes the connection when the reader is closed.
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Sql = "SELECT [Method] FROM [tbPaymentMethod] ORDER BY [Method] Asc"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Con.Open()
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection) 'read file
        While Settings.Reader.Read()
            ' Only the last field of each row survives this loop. With the single [Method] column
            ' selected, that is field 0.
            For i = 0 To Settings.Reader.FieldCount - 1
                D = Settings.Reader(i)
            Next
            ' Database methods are added unchanged, so the US "Check" wording applies only to
            ' settings entries. A method found in both the settings and the table is listed twice.
            CmbBoxInvPaymentMethod.Items.Add(D)
            CmbBoxPOPaymentMethod.Items.Add(D)
            recordcount = recordcount + 1 'count the records read from the database
        End While
        Settings.Con.Close()

        'set alternative row colours from settings colours page
        If Settings.AltDTGColours = True Then
            'Datagridview alternate rows
            DtgInvSales.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.Linen
            DtgInvPayments.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.Linen
            DtgPOPurchases.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.Linen
            DtgPOPayments.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.Linen
        Else
            'Datagridview alternate rows
            DtgInvSales.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.White
            DtgInvPayments.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.White
            DtgPOPurchases.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.White
            DtgPOPayments.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.White
        End If

    End Sub
    Public Sub TaxName()
        LblInvoicesTAX.Text = Settings.TaxBand1Name + ":"
        LblInvoicesTAX1.Text = Settings.TaxBand1Name + ":"
        LblInvoicesTAXTotal.Text = "Invoices " + Settings.TaxBand1Name + " Sell Total = "
        LblInvoicesCostTAXTotal.Text = "Invoices " + Settings.TaxBand1Name + " Cost Total = "
        LblPOTAX.Text = Settings.TaxBand1Name + ":"
        LblPOTAXTotal.Text = "POs " + Settings.TaxBand1Name + " Cost Total = "
        LblTaxProfit.Text = "Invoices " + Settings.TaxBand1Name + " Profit Total = "
        ' For Canada the totals use "TAX", while LblTax1 to LblTax3 carry the three band names set
        ' in the load code.
        If Settings.Country = "Canadian ($)" Then
            LblInvoicesTAX.Text = "TAX:"
            LblInvoicesTAX1.Text = "TAX:"
            LblInvoicesTAXTotal.Text = "Invoices TAX Sell Total = "
            LblInvoicesCostTAXTotal.Text = "Invoices TAX Cost Total = "
            LblPOTAX.Text = "TAX:"
            LblPOTAXTotal.Text = "POs TAX Cost Total = "
            LblTaxProfit.Text = "Invoices TAX Profit Total = "
        End If
    End Sub
    Public Sub Load_Periods()
        'ADO.net library
        Dim da As OleDbDataAdapter
        Dim dt As New DataTable
        ' Fill opens and closes the connection itself when it is closed. DESC puts the newest
        ' period first.
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Sql = "SELECT [Id], [Start Date], [Stop Date] FROM [tbSummaryDates] ORDER BY [Start Date] DESC"

        da = New OleDbDataAdapter(Settings.Sql, Settings.Con) 'Fill the da with the Database
        da.Fill(dt)
        DtgPeriodDates.DataSource = dt
        ' The column names must match the query's field names. Columns() returns Nothing for an
        ' unknown name, and setting a property on it throws.
        DtgPeriodDates.Columns("Id").Visible = False 'remove columns
        DtgPeriodDates.Columns("Start Date").HeaderText = "From Date"
        DtgPeriodDates.Columns("Start Date").Width = 95
        DtgPeriodDates.Columns("Stop Date").HeaderText = "To Date"
        DtgPeriodDates.Columns("Stop Date").Width = 95

    End Sub
#End Region

End Class

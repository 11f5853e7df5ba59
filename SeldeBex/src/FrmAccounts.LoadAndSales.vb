' ==============================================
' SeldeBex, Quote and Account Book Keeping
' ==============================================
Imports System.Data.OleDb
Partial Public Class FrmAccounts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On load, the tax captions and the period list are filled first, then the year box is set to
    ''' the current year as four digits, and the chart group caption is built from that year text;
    ''' for the three listed Country values only, the date pickers switch to short format and the
    ''' purchase tax and info labels are hidden.
    ''' </summary>
    Private Sub FrmInvoice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This must run before InvoiceSales, because InvoiceSales appends its tax amount to
        ' LblInvoicesTAXTotal rather than replacing the text.
        TaxName()
        Load_Periods()

        CmbBoxYear.Text = Format(Date.Today, "yyyy")
        GrpBoxChart.Text = "Monthly Gross Bar Chart Sales For " & CmbBoxYear.Text

        ' These are exact string matches, so any other Country value leaves every control visible.
        If Country = "United States ($)" Or Country = "Australian ($)" Or Country = "New Zealand ($)" Then

            DTPStart.Format = DateTimePickerFormat.Short
            DTPStop.Format = DateTimePickerFormat.Short
            TxtPOPurchasesVAT.Visible = False
            LblPOTAXTotal.Visible = False
            LblPOTAX.Visible = False
            LblInf1.Visible = False
            LblInf2.Visible = False
            LblInf3.Visible = False
            LblInf4.Visible = False

        End If

    End Sub
    ''' <summary>
    ''' This resets the four labels to their base captions built from TaxBand1Name; calling it again
    ''' clears any total that InvoiceSales appended.
    ''' </summary>
    Public Sub TaxName()
        LblInvoicesTAX.Text = TaxBand1Name & ":"
        LblInvoicesTAXTotal.Text = TaxBand1Name & " total = "
        LblPOTAX.Text = TaxBand1Name & ":"
        LblPOTAXTotal.Text = TaxBand1Name & " total = "
    End Sub
    Public Sub Load_Periods()

        Dim dt As New DataTable
        Dim dgts As New DataGridTableStyle

        ' The style maps to the same unnamed table that later becomes the grid's DataSource, so
        ' the column styles below apply to it.
        dgts.MappingName = dt.TableName

        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;" & _
                "data source=" & _
                          Database & "")
        ' Periods are listed newest first.
        Sql = "SELECT [Id], [Start Date], [Stop Date] FROM [tbAccounts] ORDER BY [Start Date] DESC"

        Dim da As New OleDbDataAdapter(Sql, Con)
        da.Fill(dt)

        Dim col As New DataGridTextBoxColumn

        col = New DataGridTextBoxColumn
        col.MappingName = "Id"
        ' A width of zero keeps Id in the bound row but hides it in the grid.
        col.Width = 0
        dgts.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn
        col.MappingName = "Start Date"
        col.HeaderText = "Start Date"
        dgts.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn
        col.MappingName = "Stop Date"
        col.HeaderText = "Stop Date"
        dgts.GridColumnStyles.Add(col)

        DtgPeriodDates.TableStyles.Add(dgts)
        DtgPeriodDates.DataSource = dt

    End Sub
    ''' <summary>
    ''' On Error Resume Next makes any failing statement be skipped, so the controls it would have
    ''' set keep their previous text.
    ''' </summary>
    Public Sub InvoiceSales()
        On Error Resume Next
        '=========================
        '= Retrieve Sales Amount =
        '=========================

        FilterPaymentsBy = ("SELECT [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Account Number] FROM [tbInvoice] " & _
        "WHERE [Document Date] BETWEEN #" & DTPStart.Value.ToString("yyyy-MM-dd") & "# AND #" & DTPStop.Value.ToString("yyyy-MM-dd") & "# ORDER BY [Invoice Number] DESC")

        Dim dt As New DataTable
        Dim dgts As New DataGridTableStyle

        dgts.MappingName = dt.TableName

        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;" & _
                "data source=" & _
                      Database & "")

        ' The query text built above puts the picker dates into #yyyy-MM-dd# literals, which drops
        ' the time of day; BETWEEN includes both end dates.
        Dim da As New OleDbDataAdapter("" & FilterPaymentsBy & "", Con)

        da.Fill(dt)
        Dim col As New DataGridTextBoxColumn

        col = New DataGridTextBoxColumn
        col.MappingName = "Invoice Number"
        col.HeaderText = "Inv No"
        col.Width = 45
        dgts.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn
        col.MappingName = "Company Name"
        col.HeaderText = "Comp / Cust"
        col.Width = 160
        dgts.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn
        col.MappingName = "Document Date"
        col.HeaderText = " Inv Date"
        col.Width = 75
        dgts.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn
        col.MappingName = "Sell"
        col.HeaderText = "Sell Exc"
        col.Width = 65
        col.Format = "c"
        dgts.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn
        col.MappingName = "Inc Sell"
        col.HeaderText = "Sell Inc"
        col.Width = 65
        col.Format = "C"
        dgts.GridColumnStyles.Add(col)

        col = New DataGridTextBoxColumn
        col.MappingName = "Account Number"
        col.HeaderText = "Acc no"
        ' A width of zero keeps Account Number bound but hidden.
        col.Width = 0
        dgts.GridColumnStyles.Add(col)

        DtgInvSales.TableStyles.Add(dgts)
        DtgInvSales.DataSource = dt


        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;" & _
                "data source=" & _
                       Database & "")

        ' OLE DB binds the ? markers by the order the parameters are added, not by their names;
        ' both sums cover the same inclusive date range as the grid.
        Sql = "SELECT SUM([Sell]) AS [Net], SUM([Inc Sell]) AS [Gross] FROM [tbInvoice] WHERE [Document Date] BETWEEN ? AND ?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.Add("@Start", OleDbType.Date).Value = DTPStart.Value.Date
        Cmd.Parameters.Add("@Stop", OleDbType.Date).Value = DTPStop.Value.Date

        Con.Open()

        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        If Reader.Read Then
            ' When no invoice falls in the range, SUM returns null, so these boxes get empty text.
            TxtInvSalesNet.Text = String.Format("{0:c}", Reader("Net"))
            TxtInvSalesGross.Text = String.Format("{0:c}", Reader("Gross"))
        End If

        Con.Close()

        ' CDbl parses the currency text back into numbers, so a gross of 120 and a net of 100 give
        ' a tax of 20, which is shown as currency.
        TxtInvSalesVAT.Text = String.Format("{0:c}", CDbl(String.Format("{0:c}", TxtInvSalesGross.Text)) - CDbl(String.Format("{0:c}", TxtInvSalesNet.Text)))
        ' The binding manager's count equals the number of rows filled into the grid's table.
        LblInvCount.Text = DtgInvSales.BindingContext(DtgInvSales.DataSource, DtgInvSales.DataMember).Count

        LblInvNet.Text = TxtInvSalesNet.Text
        ' This appends to the caption that TaxName set, so each call without TaxName adds another
        ' amount.
        LblInvoicesTAXTotal.Text &= TxtInvSalesVAT.Text
        LblInvGross.Text = TxtInvSalesGross.Text

        ' With no invoices, the gross label is forced to a zero currency value instead of the
        ' empty sum.
        If LblInvCount.Text = "0" Then LblInvGross.Text = String.Format("{0:c}", 0.0#)

    End Sub

End Class

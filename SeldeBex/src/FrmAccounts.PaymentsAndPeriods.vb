' For the range picked in DTPStart and DTPStop, the form loads customer payments, purchase orders
' and supplier payments from a Jet database into three grids and fills total boxes and summary
' labels from SUM queries. Each load method follows the same path: build a query with the dates as
' # literals, fill a DataTable, add a hand-built column style, bind the grid, then run an
' aggregate query and copy its totals to the labels. SavePeriod writes the date texts and four
' gross boxes as one tbAccounts row, and DelPeriod removes the tbAccounts row selected in
' DtgPeriodDates. Both click handlers then call Load_Periods. All methods reassign the class-level
' Con, Cmd, Reader, Sql and FilterPaymentsBy, and the totals must be loaded before saving, because
' SavePeriod reads the boxes the load methods fill.
Imports System.Drawing.Printing
Imports System.Text
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class FrmAccounts
    Inherits System.Windows.Forms.Form

#Region "Invoices"
    ''' <summary>
    ''' Shows customer payments for the period in DtgInvPayments and puts their summed amount in
    ''' TxtInvPaidGross and LblInvPaid, with the row count in LblInvPaidCount.
    ''' </summary>
    Sub InvoicePayments()
        ' Any failing statement is skipped and execution goes on, so a failed query leaves the
        ' total boxes with whatever text they already held.
        On Error Resume Next

        ' Dates go in as Jet # literals in yyyy-MM-dd form, and BETWEEN includes both end dates.
        ' The two tables are joined through ContactId = tbContacts.Id, only CUSTOMER payments are
        ' kept, and the newest come first.
        FilterPaymentsBy = "SELECT [InvoiceNumber], [Amount], [Paydate], [Method], [ContactId], [Company Name] FROM [tbPayments], [tbContacts] WHERE [PayDate] BETWEEN #" & DTPStart.Value.ToString("yyyy-MM-dd") & "# AND #" & DTPStop.Value.ToString("yyyy-MM-dd") & "# AND [ContactId]=[tbContacts.Id] AND [tbPayments.Contact Type]='CUSTOMER' ORDER BY [PayDate] DESC"

        ' create the DataTable
        Dim Dt As New DataTable()
        ' create the DataGridTable style
        Dim Ts As New DataGridTableStyle()
        ' associate the data table to the data grid table style
        Ts.MappingName = Dt.TableName
        ' create the connection object
        Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database & "")

        ' fill the data table using a data adapter
        Dim da As New OleDb.OleDbDataAdapter("" & FilterPaymentsBy & "", Con)
        ' Fill opens and closes Con itself, so no explicit Open is needed before it.
        da.Fill(Dt)
        Dim column As DataGridTextBoxColumn
        ' create the first column, which is a text column
        column = New DataGridTextBoxColumn()
        column = New DataGridTextBoxColumn()
        ' Each MappingName must equal a column name returned by the SELECT for the style to bind
        ' to that column.
        column.MappingName = "InvoiceNumber"
        column.HeaderText = "Inv No"
        column.Width = 45

        Ts.GridColumnStyles.Add(column)

        column = New DataGridTextBoxColumn()
        column.MappingName = "Company Name"
        column.HeaderText = "Comp / Cust"
        column.Width = 160

        Ts.GridColumnStyles.Add(column)

        column = New DataGridTextBoxColumn()
        column.MappingName = "Paydate"
        column.HeaderText = "Pay Date"
        column.Width = 75
        ' "d" shows the short date pattern of the current culture, and "c" on Amount below shows
        ' currency.
        column.Format = "d"

        Ts.GridColumnStyles.Add(column)


        column = New DataGridTextBoxColumn()
        column.MappingName = "Amount"
        column.HeaderText = "Amount"
        column.Width = 65
        column.Format = "c"

        Ts.GridColumnStyles.Add(column)


        column = New DataGridTextBoxColumn()
        column.MappingName = "Method"
        column.HeaderText = "Method"
        column.Width = 80

        Ts.GridColumnStyles.Add(column)

        ' add the grid table style to the grid's TableStyles collection
        Me.DtgInvPayments.TableStyles.Add(Ts)
        ' The grid matches the added style to the table through the MappingName set from
        ' Dt.TableName.
        Me.DtgInvPayments.DataSource = Dt
        'Invoice Gross 
        Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database & "")
        ' The total uses tbPayments alone with the same date and contact-type filter but no join,
        ' so it can include payments whose ContactId has no tbContacts row while the grid cannot.
        Sql = "SELECT SUM(Amount) AS [Gross] FROM [tbPayments] WHERE [Paydate] BETWEEN #" & DTPStart.Value.ToString("yyyy-MM-dd") & "# AND #" & DTPStop.Value.ToString("yyyy-MM-dd") & "# AND [Contact Type]='CUSTOMER'"
        Cmd = New OleDb.OleDbCommand(Sql, Con)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            ' When no payment falls in the range, SUM returns NULL and the conversion raises. That
            ' statement is then skipped, leaving the box's earlier text.
            Me.TxtInvPaidGross.Text = String.Format("{0:c}", Double.Parse(Reader("Gross")))
        End If
        Con.Close()
        ' The binding manager's Count is the number of rows in the bound DataTable, stored here as
        ' text.
        LblInvPaidCount.Text = Me.DtgInvPayments.BindingContext(Me.DtgInvPayments.DataSource, Me.DtgInvPayments.DataMember).Count

        LblInvPaid.Text = TxtInvPaidGross.Text
        ' The count is compared as text. With zero rows the label is forced to a zero currency
        ' value, because the gross box may still hold a stale total.
        If LblInvPaidCount.Text = "0" Then LblInvPaid.Text = System.String.Format("{0:c}", 0.0)


    End Sub
#End Region

#Region "Purchases"
    ''' <summary>
    ''' Lists every purchase order whose Document Date is in the range, newest PO number first, and
    ''' fills the net, gross and tax boxes and labels.
    ''' </summary>
    Sub POPurchases()
        On Error Resume Next
        FilterPaymentsBy = "SELECT [PO Number], [Company Name], [Document Date], [Cost], [Inc Cost], [Account Number] FROM [tbPO] WHERE [Document Date] BETWEEN #" & DTPStart.Value.ToString("yyyy-MM-dd") & "# AND #" & DTPStop.Value.ToString("yyyy-MM-dd") & "# ORDER BY [PO Number] DESC"

        ' create the DataTable
        Dim Dt As New DataTable()
        ' create the DataGridTable style
        Dim Ts As New DataGridTableStyle()
        ' associate the data table to the data grid table style
        Ts.MappingName = Dt.TableName
        ' create the connection object
        Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database & "")

        ' fill the data table using a data adapter
        Dim da As New OleDb.OleDbDataAdapter("" & FilterPaymentsBy & "", Con)
        da.Fill(Dt)
        Dim column As DataGridTextBoxColumn
        ' create the first column, which is a text column
        column = New DataGridTextBoxColumn()
        column = New DataGridTextBoxColumn()
        column.MappingName = "PO Number"
        column.HeaderText = "PO No"
        column.Width = 45

        Ts.GridColumnStyles.Add(column)

        column = New DataGridTextBoxColumn()
        column.MappingName = "Company Name"
        column.HeaderText = "Comp / Cust"
        column.Width = 160

        Ts.GridColumnStyles.Add(column)

        column = New DataGridTextBoxColumn()
        column.MappingName = "Document Date"
        column.HeaderText = "PO Date"
        column.Width = 75

        Ts.GridColumnStyles.Add(column)


        column = New DataGridTextBoxColumn()
        column.MappingName = "Cost"
        column.HeaderText = "Cost Exc"
        column.Width = 65
        column.Format = "c"

        Ts.GridColumnStyles.Add(column)


        column = New DataGridTextBoxColumn()
        column.MappingName = "Inc Cost"
        column.HeaderText = "Cost Inc"
        column.Width = 65
        column.Format = "C"

        Ts.GridColumnStyles.Add(column)

        column = New DataGridTextBoxColumn()
        column.MappingName = "Account Number"
        column.HeaderText = "Acc no"
        ' A zero width keeps Account Number in the style but hides it from view.
        column.Width = 0

        Ts.GridColumnStyles.Add(column)
        ' add the grid table style to the grid's TableStyles collection
        Me.DtgPOPurchases.TableStyles.Add(Ts)
        Me.DtgPOPurchases.DataSource = Dt
        Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database & "")
        Sql = "SELECT SUM([Cost]) AS [Net], SUM([Inc Cost]) AS [Gross] FROM [tbPO] WHERE [Document Date] BETWEEN #" & DTPStart.Value.ToString("yyyy-MM-dd") & "# AND #" & DTPStop.Value.ToString("yyyy-MM-dd") & "#"
        Cmd = New OleDb.OleDbCommand(Sql, Con)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Me.TxtPOPurchasesNet.Text = String.Format("{0:c}", Reader("Net"))
            Me.TxtPOPurchasesGross.Text = String.Format("{0:c}", Reader("Gross"))
        End If
        Con.Close()
        ' Formatting a string with {0:c} returns it unchanged, so CDbl parses the currency text of
        ' each box. For example, Gross 120.00 and Net 100.00 give 20.00 shown as currency. If
        ' either box is empty, CDbl raises and the line is skipped.
        TxtPOPurchasesVAT.Text = String.Format("{0:c}", CDbl(String.Format("{0:c}", TxtPOPurchasesGross.Text)) - CDbl(String.Format("{0:c}", TxtPOPurchasesNet.Text)))
        LblPOCount.Text = Me.DtgPOPurchases.BindingContext(Me.DtgPOPurchases.DataSource, Me.DtgPOPurchases.DataMember).Count
        LblPONet.Text = TxtPOPurchasesNet.Text
        LblPOTAXTotal.Text &= TxtPOPurchasesVAT.Text
        LblPOGross.Text = TxtPOPurchasesGross.Text
        ' Only the gross label is reset when no orders match.
        If LblPOCount.Text = "0" Then LblPOGross.Text = System.String.Format("{0:c}", 0.0)
    End Sub
#End Region

#Region "POPayments"
    ''' <summary>
    ''' Mirrors InvoicePayments for SUPPLIER payments, showing PONumber instead of InvoiceNumber and
    ''' filling TxtPOPaidGross, LblPOPaid and LblPOPaidCount.
    ''' </summary>
    Sub POPayments()
        'Orders Paid
        On Error Resume Next

        FilterPaymentsBy = "SELECT [PONumber], [Amount], [Paydate], [Method], [ContactId], [Company Name] FROM [tbPayments], [tbContacts] WHERE [PayDate] BETWEEN #" & DTPStart.Value.ToString("yyyy-MM-dd") & "# AND #" & DTPStop.Value.ToString("yyyy-MM-dd") & "# AND [ContactId]=[tbContacts.Id] AND [tbPayments.Contact Type]='SUPPLIER' ORDER BY [PayDate] DESC"
        ' create the DataTable
        Dim Dt As New DataTable()
        ' create the DataGridTable style
        Dim Ts As New DataGridTableStyle()
        ' associate the data table to the data grid table style
        Ts.MappingName = Dt.TableName
        ' create the connection object
        Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database & "")

        ' fill the data table using a data adapter
        Dim da As New OleDb.OleDbDataAdapter("" & FilterPaymentsBy & "", Con)
        da.Fill(Dt)
        Dim column As DataGridTextBoxColumn
        ' create the first column, which is a text column
        column = New DataGridTextBoxColumn()
        column = New DataGridTextBoxColumn()
        column.MappingName = "PONumber"
        column.HeaderText = "PO No"
        column.Width = 45

        Ts.GridColumnStyles.Add(column)

        column = New DataGridTextBoxColumn()
        column.MappingName = "Company Name"
        column.HeaderText = "Comp / Cust"
        column.Width = 160

        Ts.GridColumnStyles.Add(column)

        column = New DataGridTextBoxColumn()
        column.MappingName = "Paydate"
        column.HeaderText = "Pay Date"
        column.Width = 75
        column.Format = "d"

        Ts.GridColumnStyles.Add(column)

        column = New DataGridTextBoxColumn()
        column.MappingName = "Amount"
        column.HeaderText = "Amount"
        column.Width = 65
        column.Format = "c"

        Ts.GridColumnStyles.Add(column)

        column = New DataGridTextBoxColumn()
        column.MappingName = "Method"
        column.HeaderText = "Method"
        column.Width = 80

        Ts.GridColumnStyles.Add(column)

        ' add the grid table style to the grid's TableStyles collection
        Me.DtgPOPayments.TableStyles.Add(Ts)
        Me.DtgPOPayments.DataSource = Dt
        Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database & "")
        Sql = "SELECT SUM(Amount) AS [Gross] FROM [tbPayments] WHERE [Paydate] BETWEEN #" & DTPStart.Value.ToString("yyyy-MM-dd") & "# AND #" & DTPStop.Value.ToString("yyyy-MM-dd") & "# AND [Contact Type]='SUPPLIER'"
        Cmd = New OleDb.OleDbCommand(Sql, Con)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            ' As for invoices, a NULL sum for an empty range makes this statement fail and be
            ' skipped.
            Me.TxtPOPaidGross.Text = String.Format("{0:c}", Double.Parse(Reader("Gross")))
        End If
        Con.Close()

        LblPOPaidCount.Text = Me.DtgPOPayments.BindingContext(Me.DtgPOPayments.DataSource, Me.DtgPOPayments.DataMember).Count
        LblPOPaid.Text = TxtPOPaidGross.Text
        If LblPOPaidCount.Text = "0" Then LblPOPaid.Text = System.String.Format("{0:c}", 0.0)
    End Sub
#End Region

#Region "Save Period"

    ''' <summary>
    ''' The period is stored first so that the reload that follows includes it.
    ''' </summary>
    Private Sub BtnSavePeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSavePeriod.Click

        SavePeriod()
        Load_Periods()

    End Sub

    ''' <summary>
    ''' Inserts one tbAccounts row holding the displayed start and stop dates and the four gross
    ''' totals, taken as the text shown in their boxes.
    ''' </summary>
    Public Sub SavePeriod()


        Dim insertStr As New StringBuilder
        Dim ValuesArr As New ArrayList
        ' In VB a string compared with Nothing is also equal when it is empty, so blank boxes
        ' become a zero currency value before saving.
        If TxtInvSalesGross.Text = Nothing Then TxtInvSalesGross.Text = System.String.Format("{0:c}", 0.0)
        If TxtInvPaidGross.Text = Nothing Then TxtInvPaidGross.Text = System.String.Format("{0:c}", 0.0)
        If TxtPOPurchasesGross.Text = Nothing Then TxtPOPurchasesGross.Text = System.String.Format("{0:c}", 0.0)
        If TxtPOPaidGross.Text = Nothing Then TxtPOPaidGross.Text = System.String.Format("{0:c}", 0.0)


        insertStr.Append("INSERT INTO tbAccounts ([Start Date], [Stop Date], [InvTotals], [InvPayments], [POTotals], [POPayments])")
        ' OleDb matches ? placeholders by position, not by name, so the order of the ValuesArr
        ' additions below must follow the column list exactly.
        insertStr.Append(" VALUES (?,?,?,?,?,?)")
        ' DTPStart.Text and DTPStop.Text are the pickers' displayed text, not their DateTime
        ' values.
        ValuesArr.Add(DTPStart.Text)
        ValuesArr.Add(DTPStop.Text)
        ValuesArr.Add(TxtInvSalesGross.Text)
        ValuesArr.Add(TxtInvPaidGross.Text)
        ValuesArr.Add(TxtPOPurchasesGross.Text)
        ValuesArr.Add(TxtPOPaidGross.Text)


        Sql = insertStr.ToString
        Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database & "")
        Cmd = New OleDb.OleDbCommand(Sql, Con)
        For Each Value As Object In ValuesArr
            Cmd.Parameters.AddWithValue("?", Value)
        Next

        Con.Open()
        Try
            Cmd.ExecuteNonQuery()
        Catch
            MsgBox("New period update failed", MsgBoxStyle.Critical)

        Finally
            ' The connection is closed whether or not the insert succeeded.
            Con.Close()
        End Try
        ' The button is disabled after any attempt, including a failed one.
        BtnSavePeriod.Enabled = False

    End Sub


#End Region

#Region "Delete Period"
    Private Sub BtnDelPeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelPeriod.Click
        On Error Resume Next
        ' The prompt shows columns 1 and 2 of the grid's current row. Only an explicit No cancels
        ' the delete.
        Dim msg As MsgBoxResult = MsgBox("Delete period " & Me.DtgPeriodDates.Item(Me.DtgPeriodDates.CurrentCell.RowNumber, 1) & " to " & Me.DtgPeriodDates.Item(Me.DtgPeriodDates.CurrentCell.RowNumber, 2), MsgBoxStyle.YesNo)
        If msg = MsgBoxResult.No Then Exit Sub
        DelPeriod()
        Load_Periods()
    End Sub

    Public Sub DelPeriod()

        'Delete a Period

        Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database & "")
        Sql = "DELETE FROM [tbAccounts] WHERE [Id]=?"
        Cmd = New OleDb.OleDbCommand(Sql, Con)
        ' Column 0 of the current row supplies the tbAccounts Id to delete.
        Cmd.Parameters.AddWithValue("?", Me.DtgPeriodDates.Item(Me.DtgPeriodDates.CurrentCell.RowNumber, 0))
        Con.Open()
        Try
            Cmd.ExecuteNonQuery()
        Catch
            MsgBox("Delete period failed", MsgBoxStyle.Critical)
        Finally
            Con.Close()
        End Try
        ' Unbinding empties the grid until the caller's Load_Periods binds it again.
        Me.DtgPeriodDates.DataSource = Nothing
    End Sub


#End Region



End Class

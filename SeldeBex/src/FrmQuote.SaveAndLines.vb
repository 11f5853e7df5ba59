Imports System.Data.OleDb

Partial Public Class FrmQuote

#Region "New, save, cancel"

    ''' <summary>
    ''' Clears the quote tab for a new quote: empty customer, today's date, the quote's own grid
    ''' columns and the "Click Here" first line that the category and search code look for.
    ''' </summary>
    Public Sub CreateANewQuote()
        ' Load_QuoColumns runs first because the grid needs its columns before any row can be
        ' added or any cell can be addressed by name.
        Load_QuoColumns()
        ' The values fill the columns in display order, as the template loader's rows do: 0 VAT
        ' Percent, 1 Stock Code, 2 Category, 3 Description, 4 Quantity, 5 Cost and 7 Sell. The
        ' first line therefore starts at quantity 1 with every money cell "0.00". Show_Panels
        ' tests for that exact Sell text before it adds another spare line.
        DtgQuoDetails.Rows.Add(New String() {"", "", "", "", "1", "0.00", "0.00", "0.00", "0.00", "0.00", "0.00"})
        ' SaveLines, the template loader and Load_DtgDescription all compare Category with this
        ' exact text to skip or clear the placeholder line. Changing it here means changing it in
        ' each of those places.
        DtgQuoDetails.Item("Category", 0).Value = "- - Click Here 1st - -"
        ' Only the Category placeholder is ever compared, so the wording and padding of this
        ' Description text affect nothing but how it looks.
        DtgQuoDetails.Item("Description", 0).Value = "                    - - Click Here 2nd - -                    "
        UnPostQuote()

        ' QuoIdNo 0 and the empty TxtQuoNo (cleared below) together mark the quote as unsaved.
        ' BtnSaveQuo_Click and BtnCanSavQuo_Click branch on TxtQuoNo being empty. QuoUpdate is
        ' left at "NO", the same value BtnSaveQuo_Click puts back after its update call to
        ' DeleteQuote.
        QuoIdNo = 0 : AccNo = Nothing : ConIDNo = Nothing : TAXExempt = Nothing : CustCountry = Nothing : QuoUpdate = "NO"
        ' These totals feed GetTotals and the tbQuote insert, so they are zeroed here. A fresh
        ' quote shows nothing until CalculateDtgGrandTotal fills them again.
        Total = 0 : VATTotal = 0 : Cost = 0 : IncCost = 0
        ' Clearing TxtQuoNo in this list is what makes the next save take a new number from
        ' NextNumber rather than rewriting an old quote.
        For Each Box As TextBox In New TextBox() {TxtCustAccno, TxtCustCompName, TxtCustName, TxtCustAddress, TxtCustPostCode, TxtCustTelephone, TxtCustFax, TxtCustEmail,
                                                  TxtQuoNo, TxtCustPo, TxtToWhere, TxtQuoNotes, TxtQuoText, TxtSubject, TxtBody, TxtFromEmail, TxtCost, TxtNet, TxtProfit, TxtProfPercent}
            Box.Text = Nothing
        Next
        ' The date is stored as text in the current culture's short form. BtnSaveQuo_Click reads
        ' it back with IsDate and CDate, and uses today if the user has typed something that is
        ' not a date.
        TxtQuoDate.Text = Date.Today
        ' The zero amount is formatted once as currency and copied into the tax and grand total
        ' boxes, so all three read the same.
        TxtNetTotal.Text = String.Format("{0:c}", 0.0)
        TxtVAT.Text = TxtNetTotal.Text
        TxtTotal.Text = TxtNetTotal.Text
        ChkBoxPrinted.Checked = False
        ChkBoxInvoiced.Checked = False
        ' Index 0 is the default status and band. The save clamps SelectedIndex to at least 0, so
        ' an empty selection is stored as 0 as well.
        CmbBoxStatus.SelectedIndex = 0
        CmbBoxBand.SelectedIndex = 0
        CmbBoxQuoText.Text = "Select your saved quote text"
        ' This is the normal background for the customer fields. TxtCustAccno_KeyUp switches the
        ' same set of fields to red for a customer on stop and back to this colour otherwise.
        SetCustColour(Color.FromArgb(255, 255, 192))

        ' The previous customer's invoice list is unbound and its columns removed, so Show_Panels'
        ' last-price lookup cannot read invoices from an earlier quote.
        DtgPreInv.DataSource = Nothing
        DtgPreInv.Columns.Clear()
        LblCredLim.Text = String.Format("{0:c}", 0.0)
        LblAccBal.Text = String.Format("{0:c}", 0.0)
        ' With both labels at the formatted zero, CheckCredLim treats the limit as unset. The
        ' labels turn black, the flashing timer stops and the warning text is cleared.
        CheckCredLim()

        ' Save, cancel and the customer buttons are on for editing. Print, delete, convert and
        ' email stay off until a saved quote is opened.
        TxtCustAccno.Enabled = True
        BtnSaveQuo.Enabled = True
        BtnCanSavQuo.Enabled = True
        BtnCustomers.Enabled = True
        BtnCustMap.Enabled = True
        BtnCopyAddress.Enabled = True
        BtnPrnQuo.Enabled = False
        BtnDelQuo.Enabled = False
        BtnQuoToInv.Enabled = False
        BtnEmailCust.Enabled = False
        BtnSendEmail.Enabled = False
        PnlCategory.Visible = False
        PnlDescription.Visible = False
        GrpBoxCost.Visible = False
        ' TcQuote page 1 holds the detail grid. Cancelling a new quote sends the user back to page
        ' 0.
        TcQuote.SelectedIndex = 1
        TcQuoDetails.SelectedIndex = 0
        DtgQuoDetails.Focus()
    End Sub

    ''' <summary>
    ''' Writes the header and lines that Load_Quote reads back. A new quote takes the next quote
    ''' number from tbHouseKeeping; an open quote is updated by putting back the stock its saved
    ''' lines took, deleting it (DeleteQuote's update branch) and writing it again under its
    ''' number. Stock controlled lines take their quantity out of [In Stock], which DeleteQuote
    ''' puts back.
    ''' </summary>
    Private Sub BtnSaveQuo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSaveQuo.Click
        Dim QuoNo As Integer
        ' EndEdit commits the cell still being typed in. Without it, the totals and SaveLines
        ' would miss the last keystrokes.
        DtgQuoDetails.EndEdit()
        ' The header insert below writes Total, Cost, IncCost and the formatted grand total. These
        ' must be worked out from the grid first.
        CalculateDtgGrandTotal()
        GetTotals()

        If TxtQuoNo.Text = Nothing Then
            ' NextNumber also moves the counter on, so each new quote takes a number once. For
            ' example, a stored 57 gives this quote 57 and leaves 58 for the next one.
            QuoNo = NextNumber("Next Quote Number")
        Else
            ' An open quote keeps its number. Its Id, however, changes, because the header row is
            ' deleted and written again.
            QuoNo = Val(TxtQuoNo.Text)
            ' The stock of the saved lines is put back before DeleteQuote removes those lines,
            ' because MoveStock reads them from tbQuotePart. After the rewrite the new lines take
            ' stock again. A line saved at 3 and edited to 5 therefore moves In Stock by +3 and
            ' then -5, a net change of -2.
            MoveStock("tbQuotePart", QuoIdNo, 1)
            ' QuoUpdate is "YES" only for the length of this DeleteQuote call, which selects its
            ' update branch. It is set back to "NO" at once so later calls behave normally.
            QuoUpdate = "YES"
            DeleteQuote()
            QuoUpdate = "NO"
        End If

        ' OleDb binds "?" markers by position, not by name. The 22 values added below must stay in
        ' exactly this column order.
        Settings.Sql = "INSERT INTO [tbQuote] ([Quote Number], [Company Name], [Account Number], [Document Date], [Sell], [Inc Sell], [Cost], [Inc Cost], [Printed], [Invoiced], [Creator], " &
            "[Customer PO Number], [To Where], [Mailing Address], [Mailing PostCode], [Telephone], [Fax], [Notes], [ContactId], [SellNum], [Quote Text], [Status]) " &
            "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        ' Each data method opens its own connection to Settings.Database and keeps it in the
        ' shared Settings.Con, Cmd and Reader fields. Calls here are ordered so that another data
        ' method runs only before a connection is opened or after it is closed.
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        ' Printed and Invoiced go in as CInt of a Boolean, giving -1 for checked and 0 otherwise.
        ' ConIDNo & "" turns Nothing into "", which Val makes 0. Math.Max turns a SelectedIndex of
        ' -1 (nothing chosen) into 0. Inc Sell is read back from the formatted grand total through
        ' Num.
        For Each Value As Object In New Object() {QuoNo, TxtCustCompName.Text, TxtCustAccno.Text, If(IsDate(TxtQuoDate.Text), CDate(TxtQuoDate.Text), Date.Today),
                                                   Total, Num(TxtTotal.Text), Cost, IncCost, CInt(ChkBoxPrinted.Checked), CInt(ChkBoxInvoiced.Checked), Settings.Username,
                                                   TxtCustPo.Text, TxtToWhere.Text, TxtCustAddress.Text, TxtCustPostCode.Text, TxtCustTelephone.Text, TxtCustFax.Text,
                                                   TxtQuoNotes.Text, Val(ConIDNo & ""), Math.Max(CmbBoxBand.SelectedIndex, 0), TxtQuoText.Text, Math.Max(CmbBoxStatus.SelectedIndex, 0)}
            Settings.Cmd.Parameters.AddWithValue("?", Value)
        Next
        Settings.Con.Open()
        Settings.Cmd.ExecuteNonQuery()
        ' The new row's Id is found as the highest Id under this quote number. On an update the
        ' old row has already been deleted, so the newest row is the one just written.
        Settings.Cmd = New OleDbCommand("SELECT MAX([Id]) AS [NewId] FROM [tbQuote] WHERE [Quote Number]=?", Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("?", QuoNo)
        Settings.Reader = Settings.Cmd.ExecuteReader()
        ' QuoIdNo is the key that the lines, the stock move, the reopen and a later conversion to
        ' an invoice all use.
        If Settings.Reader.Read Then QuoIdNo = Settings.Reader("NewId")
        Settings.Reader.Close()
        Settings.Con.Close()

        ' Lines are written under the new Id first, and stock is then taken from what was actually
        ' saved. Lines that SaveLines skips therefore never move stock.
        SaveLines("tbQuotePart", QuoIdNo)
        MoveStock("tbQuotePart", QuoIdNo, -1)
        Load_QuoteList()
        ' The quote is reloaded from the database, so the screen shows what was stored rather than
        ' the grid as it was edited.
        Open_Quote(QuoIdNo)
    End Sub

    ''' <summary>
    ''' Drops the edit: an open quote is shown again as saved, a new one is cleared away.
    ''' </summary>
    Private Sub BtnCanSavQuo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCanSavQuo.Click
        ' An empty quote number means the quote was never saved. There is nothing to reload, so
        ' the screen is reset and the grid left with no columns.
        If TxtQuoNo.Text = Nothing Then
            CreateANewQuote()
            ' Removing the columns leaves the grid empty. DtgQuoTemplates_CellDoubleClick checks
            ' for this state (ColumnCount 0) and asks for New Quote first.
            DtgQuoDetails.Columns.Clear()
            BtnSaveQuo.Enabled = False
            BtnCanSavQuo.Enabled = False
            TcQuote.SelectedIndex = 0
        Else
            ' An existing quote is reloaded by its Id, which drops every unsaved edit.
            Open_Quote(QuoIdNo)
        End If
    End Sub

    ''' <summary>
    ''' Shows the saved quote with this Id through Load_Quote, which takes its number and customer
    ''' from TxtQuoNo and AccNo.
    ''' </summary>
    Sub Open_Quote(ByVal Id As Integer)
        ' QuoIdNo is set before the lookup. A later save or conversion uses this Id even if no row
        ' is found.
        QuoIdNo = Id
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Cmd = New OleDbCommand("SELECT [Quote Number], [Account Number] FROM [tbQuote] WHERE [Id]=?", Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("?", Id)
        Settings.Con.Open()
        ' CloseConnection ties the connection to the reader. Closing the connection explicitly
        ' afterwards also ends the reader.
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        ' If no row has this Id, TxtQuoNo and AccNo keep their previous values and Load_Quote runs
        ' with those.
        If Settings.Reader.Read Then
            TxtQuoNo.Text = Settings.Reader("Quote Number").ToString
            AccNo = Settings.Reader("Account Number").ToString
        End If
        Settings.Con.Close()
        Load_Quote()
    End Sub

    ''' <summary>
    ''' Reads a document number from tbHouseKeeping (Next Quote Number / Next Invoice Number) and
    ''' moves the counter on by one.
    ''' </summary>
    Private Function NextNumber(ByVal Column As String) As Integer
        ' If tbHouseKeeping has no row, 1 is returned. The UPDATE then matches nothing, so the
        ' counter is not stored.
        Dim Number As Integer = 1
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' The column name is joined into the SQL text rather than bound, because OleDb parameters
        ' can carry only values. Callers pass fixed column names.
        Settings.Cmd = New OleDbCommand("SELECT [" & Column & "] FROM [tbHouseKeeping]", Settings.Con)
        Settings.Con.Open()
        Settings.Reader = Settings.Cmd.ExecuteReader()
        ' Math.Max turns a blank, zero or negative stored counter into 1. For example, a stored 0
        ' gives 1 and writes 2 back.
        If Settings.Reader.Read Then Number = Math.Max(Val(Settings.Reader(Column).ToString), 1)
        ' The reader is closed before the UPDATE runs on the same connection.
        Settings.Reader.Close()
        ' There is no WHERE clause, so every row of tbHouseKeeping gets the new counter. The read
        ' above uses only the first row.
        Settings.Cmd = New OleDbCommand("UPDATE [tbHouseKeeping] SET [" & Column & "]=?", Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("?", Number + 1)
        Settings.Cmd.ExecuteNonQuery()
        Settings.Con.Close()
        Return Number
    End Function

    ''' <summary>
    ''' Writes the grid lines (all rows but the grid's new row; empty spare lines and the "Click
    ''' Here" line are left out) into tbQuotePart or tbQuoteTemplatePart under DocumentId.
    ''' </summary>
    Private Sub SaveLines(ByVal Table As String, ByVal DocumentId As Integer)
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Con.Open()
        ' RowCount - 2 stops before the grid's new row. A grid of 4 rows saves rows 0 to 2, and a
        ' grid holding only the new row saves nothing.
        For Row As Integer = 0 To DtgQuoDetails.RowCount - 2
            With DtgQuoDetails.Rows(Row)
                ' The placeholder line from CreateANewQuote is never stored.
                If .Cells("Category").Value & "" = "- - Click Here 1st - -" Then Continue For
                ' A line with no code and a blank description is skipped. The spare lines that
                ' Show_Panels adds with quantity 1 and zero prices are therefore not saved.
                If .Cells("Stock Code").Value & "" = "" And Trim(.Cells("Description").Value & "") = "" Then Continue For
                Settings.Cmd = New OleDbCommand("INSERT INTO [" & Table & "] ([DocumentId], [Stock Code], [Category], [Description], [Notes], [Quantity], [Location], [Cost], [Sell], [VAT Percent], [Weight]) " &
                                                "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", Settings.Con)
                ' Notes is always written as an empty string. Quantity goes through CInt, which
                ' rounds halves to even, so "2.5" is stored as 2 and "3.5" as 4. Text that is not
                ' a number becomes 0 through Num.
                For Each Value As Object In New Object() {DocumentId, .Cells("Stock Code").Value & "", .Cells("Category").Value & "", .Cells("Description").Value & "", "",
                                                           CInt(Num(.Cells("Quantity").Value)), .Cells("Location").Value & "", Num(.Cells("Cost").Value), Num(.Cells("Sell").Value),
                                                           Num(.Cells("VAT Percent").Value), Num(.Cells("Weight").Value)}
                    Settings.Cmd.Parameters.AddWithValue("?", Value)
                Next
                Settings.Cmd.ExecuteNonQuery()
            End With
        Next
        Settings.Con.Close()
    End Sub

    ''' <summary>
    ''' Adds (Sign 1) or takes (Sign -1) the quantities of a saved document's stock controlled
    ''' lines to or from tbProdDesc [In Stock].
    ''' </summary>
    Private Sub MoveStock(ByVal Table As String, ByVal DocumentId As Integer, ByVal Sign As Integer)
        Dim Lines As New DataTable
        ' The saved lines are read into a DataTable first. The adapter opens and closes its own
        ' connection, so the updates below can use Settings.Con without a reader still open.
        Dim Adapter As New OleDbDataAdapter("SELECT [Stock Code], [Quantity] FROM [" & Table & "] WHERE [DocumentId]=?", New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database))
        Adapter.SelectCommand.Parameters.AddWithValue("?", DocumentId)
        Adapter.Fill(Lines)
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Con.Open()
        For Each Line As DataRow In Lines.Rows
            ' [Stock Controlled]=-1 matches the database's true value, so only items marked as
            ' stock controlled change. A code with no matching item changes nothing.
            Settings.Cmd = New OleDbCommand("UPDATE [tbProdDesc] SET [In Stock]=[In Stock]+? WHERE [Stock Code]=? AND [Stock Controlled]=-1", Settings.Con)
            ' Sign sets the direction: with Sign -1, a line of quantity 3 adds -3 to In Stock, and
            ' with Sign 1 it adds 3 back.
            Settings.Cmd.Parameters.AddWithValue("?", Sign * CInt(Num(Line("Quantity"))))
            Settings.Cmd.Parameters.AddWithValue("?", Line("Stock Code").ToString)
            Settings.Cmd.ExecuteNonQuery()
        Next
        Settings.Con.Close()
    End Sub

    ' Grid cells hold numbers as typed or formatted text ("1,234.50"); anything else counts as 0.
    Private Function Num(ByVal Value As Object) As Double
        ' Nothing, DBNull, empty text and words all fail IsNumeric and count as 0. Text with a
        ' group separator, such as "1,234.50", converts to 1234.5 in a culture that uses the comma
        ' for grouping.
        If IsNumeric(Value) Then Return CDbl(Value)
        Return 0
    End Function

    ' True, after the program's refusal message, when the user's restrictions hold Letter.
    Private Function Restricted(ByVal Letter As Char) As Boolean
        ' Restrictions is searched for single letters. The callers here use J for the stock
        ' screen, G for cost and profit views and E for deleting items. When Restrictions is
        ' unset, every feature is allowed.
        If Settings.Restrictions <> Nothing AndAlso Settings.Restrictions.Contains(Letter) Then
            MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' This is the one place that sets the background of the customer and header fields, so the
    ''' on-stop colour and the normal colour always cover the same controls.
    ''' </summary>
    Private Sub SetCustColour(ByVal Colour As Color)
        For Each Box As Control In New Control() {TxtCustAccno, TxtCustCompName, TxtCustName, TxtCustAddress, TxtCustPostCode, TxtQuoNo, TxtQuoDate,
                                                  TxtCustTelephone, TxtCustFax, TxtCustEmail, CmbBoxBand, CmbBoxStatus, TxtCustPo, TxtToWhere}
            Box.BackColor = Colour
        Next
    End Sub

#End Region

#Region "Convert to invoice"

    ''' <summary>
    ''' Writes a new invoice (next invoice number, From Where = this quote) and its lines from the
    ''' saved quote, marks the quote invoiced (To Where = invoice number, Invoiced, status
    ''' INVOICED) so it shows locked, and opens the invoice on the invoice screen. The stock the
    ''' quote's lines took stays taken for the invoice.
    ''' </summary>
    Private Sub BtnQuoToInv_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnQuoToInv.Click
        ' Conversion reads the saved quote from tbQuote and tbQuotePart, so a quote that has never
        ' been saved cannot be converted. Unsaved grid edits are not carried over either.
        If TxtQuoNo.Text = Nothing Then Exit Sub
        If MsgBox("Convert quote " & TxtQuoNo.Text & " into a new invoice?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' The invoice number is taken only after the user confirms, so cancelling does not use up
        ' a number.
        Dim InvNo As Integer = NextNumber("Next Invoice Number")
        Dim InvId As Integer

        ' Six empty strings stand in for the delivery fields. A customer with no contact row still
        ' gives the insert all six values.
        Dim Delivery() As Object = {"", "", "", "", "", ""}
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Con.Open()
        Settings.Cmd = New OleDbCommand("SELECT [Delivery Company Name], [Delivery Contact Name], [Delivery Address], [Delivery PostCode], [Delivery Telephone], [Delivery Email Address] FROM [tbContacts] WHERE [Account Number]=?", Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("?", TxtCustAccno.Text)
        Settings.Reader = Settings.Cmd.ExecuteReader()
        If Settings.Reader.Read Then
            ' Fields are read by position 0 to 5, which matches the order of the six columns in
            ' the SELECT above.
            For Field As Integer = 0 To 5
                Delivery(Field) = Settings.Reader(Field).ToString
            Next
        End If
        Settings.Reader.Close()
        ' INSERT ... SELECT copies the customer, money and contact fields from the quote row on
        ' the database side. The tax is worked out there as Inc Sell less Sell: a quote of 100.00
        ' net and 120.00 gross gives a Tax of 20.00. Every payment, posting and return flag starts
        ' at 0.
        Settings.Cmd = New OleDbCommand("INSERT INTO [tbInvoice] ([Invoice Number], [Document Date], [Creator], [From Where], [Invoice Text], [Delivery Company Name], [Delivery Contact Name], [Delivery Address], " &
            "[Delivery PostCode], [Delivery Telephone], [Delivery Email Address], [Company Name], [Account Number], [Sell], [Inc Sell], [Cost], [Inc Cost], [Tax], [SellNum], [ContactId], [Customer PO Number], " &
            "[Mailing Address], [Mailing PostCode], [Telephone], [Fax], [Notes], [Serial Numbers], [Discount Percent], [Discount Amount], [Printed], [Posted], [Paid], [Part Paid], [Returned], [Hired Out]) " &
            "SELECT ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, [Company Name], [Account Number], [Sell], [Inc Sell], [Cost], [Inc Cost], [Inc Sell]-[Sell], [SellNum], [ContactId], [Customer PO Number], " &
            "[Mailing Address], [Mailing PostCode], [Telephone], [Fax], [Notes], '', 0, 0, 0, 0, 0, 0, 0, 0 FROM [tbQuote] WHERE [Id]=?", Settings.Con)
        ' The 12 markers are bound in order: the five header values, then the six delivery fields,
        ' and last the quote Id for the WHERE clause.
        For Each Value As Object In New Object() {InvNo, Date.Today, Settings.Username, TxtQuoNo.Text, Settings.DefaultInvText & ""}.Concat(Delivery).Concat({QuoIdNo})
            Settings.Cmd.Parameters.AddWithValue("?", Value)
        Next
        Settings.Cmd.ExecuteNonQuery()
        ' The new invoice's Id is found by its number, in the same way the quote save finds the
        ' new quote's Id.
        Settings.Cmd = New OleDbCommand("SELECT MAX([Id]) AS [NewId] FROM [tbInvoice] WHERE [Invoice Number]=?", Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("?", InvNo)
        Settings.Reader = Settings.Cmd.ExecuteReader()
        If Settings.Reader.Read Then InvId = Settings.Reader("NewId")
        Settings.Reader.Close()
        ' The lines are copied in the quote's Id order, so the invoice lists them in the same
        ' order. Stock is not moved here, because the quantities were already taken when the quote
        ' was saved.
        Settings.Cmd = New OleDbCommand("INSERT INTO [tbInvoicePart] ([DocumentId], [Stock Code], [Category], [Description], [Notes], [Quantity], [Location], [Cost], [Sell], [VAT Percent], [Weight]) " &
            "SELECT ?, [Stock Code], [Category], [Description], [Notes], [Quantity], [Location], [Cost], [Sell], [VAT Percent], [Weight] FROM [tbQuotePart] WHERE [DocumentId]=? ORDER BY [Id]", Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("?", InvId)
        Settings.Cmd.Parameters.AddWithValue("?", QuoIdNo)
        Settings.Cmd.ExecuteNonQuery()
        ' To Where receives the invoice number as text, so the quote records where it went. The
        ' invoice's From Where holds the quote number, so each document points to the other.
        Settings.Cmd = New OleDbCommand("UPDATE [tbQuote] SET [To Where]=?, [Invoiced]=-1, [Status]=5 WHERE [Id]=?", Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("?", CStr(InvNo))
        Settings.Cmd.Parameters.AddWithValue("?", QuoIdNo)
        Settings.Cmd.ExecuteNonQuery()
        Settings.Con.Close()

        Load_QuoteList()
        ' Reopening reads back the Invoiced flag and status just written, so the quote shows in
        ' its converted state.
        Open_Quote(QuoIdNo)

        ' These fields on the invoice form's default instance are set before the toolbar button
        ' opens that form.
        FrmInvoice.FromQuote = "Yes"
        FrmInvoice.InvIdNo = InvId
        FrmInvoice.InvNo = InvNo
        FrmInvoice.AccNo = AccNo
        FrmInvoice.ConIDNo = ConIDNo
        ' The invoice is loaded only if the form is visible after the toolbar click.
        FrmMain.TSBInvoice.PerformClick()
        If FrmInvoice.Visible Then
            FrmInvoice.TxtInvNo.Text = InvNo
            FrmInvoice.Load_Invoice()
            FrmInvoice.UnPostInvoice()
        End If
    End Sub

#End Region

#Region "Customer"

    ''' <summary>
    ''' Previous invoices of AccNo into DtgPreInv; balance = their Inc Sell total less all payments
    ''' of the contact ConIDNo.
    ''' </summary>
    Public Sub CustPreInv()
        Dim Invoices As New DataTable
        Dim Adapter As OleDbDataAdapter
        Dim Balance As Double = 0
        DtgPreInv.DataSource = Nothing
        DtgPreInv.Columns.Clear()
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Adapter = New OleDbDataAdapter("SELECT [Id], [Invoice Number], [Document Date], [Inc Sell], [Paid] FROM [tbInvoice] WHERE [Account Number]=? ORDER BY [Invoice Number] DESC", Settings.Con)
        ' If(AccNo, "") replaces Nothing with an empty account number, so the query still has a
        ' value to bind.
        Adapter.SelectCommand.Parameters.AddWithValue("?", If(AccNo, ""))
        Adapter.Fill(Invoices)
        ' Binding the DataTable creates one grid column per selected field. The columns can then
        ' be renamed, sized and formatted by field name.
        DtgPreInv.DataSource = Invoices
        With DtgPreInv
            .Columns("Id").Visible = False
            .Columns("Invoice Number").HeaderText = "Inv No"
            .Columns("Invoice Number").Width = 62
            .Columns("Document Date").HeaderText = "Date"
            .Columns("Document Date").Width = 72
            .Columns("Inc Sell").HeaderText = "Total"
            .Columns("Inc Sell").Width = 66
            .Columns("Inc Sell").DefaultCellStyle.Format = "c"
            .Columns("Paid").Width = 35
        End With
        ' The balance adds up the Inc Sell of every listed invoice, whether marked paid or not,
        ' and then subtracts every payment. Invoices of 120.00 and 80.00 with payments of 150.00
        ' give a balance of 50.00.
        For Each Invoice As DataRow In Invoices.Rows
            Balance += Num(Invoice("Inc Sell"))
        Next

        ' Fill opened and closed Settings.Con by itself, so the connection is opened again here
        ' for the payments sum.
        Settings.Cmd = New OleDbCommand("SELECT SUM([Amount]) AS [Paid] FROM [tbPayments] WHERE [ContactId]=?", Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("?", Val(ConIDNo & ""))
        Settings.Con.Open()
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        ' SUM over no payments returns DBNull, which Num turns into 0, so the balance stays at the
        ' invoice total.
        If Settings.Reader.Read Then Balance -= Num(Settings.Reader("Paid"))
        Settings.Con.Close()
        ' CheckCredLim reads this formatted text back as a number, so it must stay a plain
        ' currency string.
        LblAccBal.Text = String.Format("{0:c}", Balance)
    End Sub

    ''' <summary>
    ''' Red labels, a beep and a flashing balance while the balance is over a set credit limit.
    ''' </summary>
    Public Sub CheckCredLim()
        ' Both labels hold currency text, which is converted back to Double implicitly.
        Dim CredLim As Double = LblCredLim.Text
        Dim Balance As Double = LblAccBal.Text
        ' A limit shown as the formatted zero means no limit, so any balance passes. A limit of
        ' 500.00 with a balance of 650.00 counts as over the limit.
        Dim Over As Boolean = LblCredLim.Text <> String.Format("{0:c}", 0.0) AndAlso Balance > CredLim
        For Each Lbl As Label In New Label() {LblTotals, LblCreditLimit, LblCredLim, LblAccountBalance, LblAccBal, LblInfo}
            Lbl.ForeColor = If(Over, Color.Red, Color.Black)
        Next
        TimerCredLim.Enabled = Over
        ' The balance is made visible again, so stopping the timer can never leave it hidden in
        ' mid-flash.
        LblAccBal.Visible = True
        If Over Then
            LblInfo.Text = "CREDIT LIMIT REACHED"
            Beep()
        Else
            LblInfo.Text = Nothing
        End If
    End Sub

    Private Sub TimerCredLim_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerCredLim.Tick
        ' Each tick flips the balance's visibility. This makes it flash while CheckCredLim keeps
        ' the timer running.
        LblAccBal.Visible = Not LblAccBal.Visible
    End Sub

    ''' <summary>
    ''' Enter in the account number box fills the customer from tbContacts, as the contacts picker
    ''' does for a quote.
    ''' </summary>
    Private Sub TxtCustAccno_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtCustAccno.KeyUp
        ' Any failure while reading the contact, such as a null field in a conversion, is passed
        ' over line by line. The remaining fields are still filled.
        On Error Resume Next
        ' OnStop starts as False, so a customer who is not found is never treated as on stop.
        Dim OnStop As Object = False
        GrpBoxTax.Visible = False
        ' The tax group is hidden on every key, but the lookup runs only on Enter.
        If e.KeyCode <> Keys.Enter Then Exit Sub

        ' The code is uppercased in the box before the search. That uppercased text is also what
        ' AccNo and the later save use.
        TxtCustAccno.Text = UCase(TxtCustAccno.Text)
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Cmd = New OleDbCommand("SELECT * FROM tbContacts Where [Account Number]=?", Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("?", TxtCustAccno.Text)
        Settings.Con.Open()
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Settings.Reader.Read Then
            ' ConIDNo keeps the contact Id as text. Save and CustPreInv turn it into a number with
            ' Val.
            ConIDNo = Settings.Reader("Id").ToString
            TxtCustCompName.Text = Settings.Reader("Company Name").ToString
            TxtCustName.Text = Settings.Reader("Contact Name").ToString
            TxtCustAddress.Text = Settings.Reader("Invoice Address").ToString
            TxtCustPostCode.Text = Settings.Reader("Invoice PostCode").ToString
            TxtCustTelephone.Text = Settings.Reader("Telephone").ToString
            TxtCustFax.Text = Settings.Reader("Fax").ToString
            TxtCustEmail.Text = Settings.Reader("Email Address").ToString
            CustNotes.Text = Settings.Reader("Notes").ToString
            CmbBoxBand.Text = Settings.Reader("SellNum").ToString
            ' A null credit limit is shown as the formatted zero, which CheckCredLim treats as no
            ' limit.
            LblCredLim.Text = String.Format("{0:c}", Num(Settings.Reader("Credit Limit")))
            TAXExempt = Settings.Reader("TAX Exempt").ToString
            PopupNotes.Checked = CBool(Settings.Reader("Popup Notes").ToString)
            Settings.USCanTax1 = Settings.Reader("TAX RATE 1").ToString
            ChkBoxTax1.Checked = Settings.USCanTax1
            Settings.USCanTax2 = Settings.Reader("TAX RATE 2").ToString
            ChkBoxTax2.Checked = Settings.USCanTax2
            Settings.USCanTax3 = Settings.Reader("TAX RATE 3").ToString
            ChkBoxTax3.Checked = Settings.USCanTax3
            ' The On Stop field is kept as its text and compared with True below through a
            ' late-bound conversion.
            OnStop = Settings.Reader("On Stop").ToString
            CustCountry = Settings.Reader("Country").ToString
        Else
            ' No contact has this account number, so nothing from the previous customer is kept.
            ConIDNo = Nothing : TAXExempt = Nothing : CustCountry = Nothing : CustNotes.Text = Nothing : PopupNotes.Checked = False
            For Each Box As TextBox In New TextBox() {TxtCustCompName, TxtCustName, TxtCustAddress, TxtCustPostCode, TxtCustTelephone, TxtCustFax, TxtCustEmail}
                Box.Text = Nothing
            Next
            CmbBoxBand.Text = Nothing
            LblCredLim.Text = String.Format("{0:c}", 0.0)
        End If
        Settings.Con.Close()
        ' Only for these two country settings does the first tax band become the sum of the
        ' customer's three rates, so rates of 5, 7 and 0 give 12. In other countries TaxBand1 is
        ' left alone.
        If Settings.Country = "United States ($)" Or Settings.Country = "Canadian ($)" Then
            Settings.TaxBand1 = Val(Settings.USCanTax1) + Val(Settings.USCanTax2) + Val(Settings.USCanTax3)
        End If

        ' AccNo is set even when no contact matched, so the invoice list and the save use the
        ' typed code.
        AccNo = TxtCustAccno.Text
        CustPreInv()
        ' A stored band of "0", "1" or "2", or an empty band, selects that list index, and Val("")
        ' gives index 0. The text is cleared first so the selection shows the list's own label.
        ' Any other text is left as read.
        Select Case CmbBoxBand.Text
            Case Nothing, "0", "1", "2"
                Dim Band As Integer = Val(CmbBoxBand.Text)
                CmbBoxBand.Text = Nothing
                CmbBoxBand.SelectedIndex = Band
        End Select
        SetCustColour(If(OnStop = True, Color.Red, Color.FromArgb(255, 255, 192)))
        CheckCredLim()
        ' This runs after CheckCredLim so that the on-stop message replaces any credit limit text
        ' and is shown in red.
        If OnStop = True Then
            LblInfo.ForeColor = Color.Red
            LblInfo.Text = "CUSTOMER ON STOP"
        End If
        ChangeToEdit()
        ' Notes pop up only for contacts flagged for it, titled with the company just filled in.
        If PopupNotes.Checked = True Then MsgBox(CustNotes.Text, MsgBoxStyle.Information, "Customer Notes for:- " & TxtCustCompName.Text)
        DtgQuoDetails.Focus()
    End Sub

    Private Sub BtnCustomers_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCustomers.Click
        ' FromForm is shared across the contacts class and is set before the instance is made.
        ' QuoteForm gives that instance a reference back to this form.
        FrmContacts.FromForm = "Quote"
        Dim FrmContact As New FrmContacts
        FrmContact.MdiParent = FrmMain
        FrmContact.QuoteForm = Me
        ' The supplier and other-contacts tabs are removed so only customers can be picked.
        FrmContact.TcContacts.TabPages.Remove(FrmContact.TpcSuppliers)
        FrmContact.TcContacts.TabPages.Remove(FrmContact.TpcOtherContacts)
        FrmContact.TcContacts.SelectedIndex = 1
        FrmContact.Show()
        ' The filter is set only after Show, once the form has loaded.
        FrmContact.CmbBoxContFilter.SelectedIndex = 1
        FrmContact.CmbBoxContFilter.Text = "Customers"
        FrmContact.TcContacts.TabPages.Item(1).Text = "Contact List"
        FrmContact.TxtSearchCompName.Focus()
        FrmMain.Current_ActiveMdiChild()
        ChangeToEdit()
        ' This check runs as soon as the picker opens, before any customer is picked, so it
        ' reflects the labels as they are now.
        CheckCredLim()
    End Sub

    Private Sub BtnAccInfo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAccInfo.Click
        If TxtCustAccno.Text = Nothing Then
            MsgBox("Account number box is empty", MsgBoxStyle.Information)
        Else
            Dim FrmContact As New FrmContacts
            FrmContact.MdiParent = FrmMain
            ' The button shows the first character of the culture's zero currency text, which is
            ' the currency symbol in cultures that write it before the number.
            FrmContact.BtnSetCredLim.Text = Strings.Left(String.Format("{0:c}", 0.0), 1)
            ' CustAccNo is shared on the contacts class. It must be set before DisplayInfo runs on
            ' the new instance.
            FrmContacts.CustAccNo = TxtCustAccno.Text
            FrmContact.TcContacts.SelectedIndex = 0
            FrmContact.Show()
            FrmContact.DisplayInfo()
            FrmMain.Current_ActiveMdiChild()
        End If
    End Sub

    Private Sub BtnCustMap_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCustMap.Click
        ' Without a postcode there is no destination, so nothing opens.
        If TxtCustPostCode.Text = Nothing Then Exit Sub
        FrmBrowser.Hide()
        FrmBrowser.MdiParent = FrmMain
        ' The route search runs from the company's own address field to the customer's postcode
        ' and is shown in the shared browser form.
        FrmBrowser.WebBrowser.Url = New System.Uri("http://maps.google.co.uk/maps?q=" & Settings.UrCompanyAddress5 & " to " & TxtCustPostCode.Text & "")
        FrmBrowser.Show()
    End Sub

    Private Sub BtnCopyAddress_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCopyAddress.Click
        ' The contact name line is added only when one is filled in. Otherwise the copied address
        ' runs straight from the company name to the address.
        If TxtCustName.Text = Nothing Then
            ' Passing True keeps the text on the clipboard after the program exits.
            Clipboard.SetDataObject(TxtCustCompName.Text & vbNewLine & TxtCustAddress.Text & vbNewLine & TxtCustPostCode.Text, True)
        Else
            Clipboard.SetDataObject(TxtCustCompName.Text & vbNewLine & TxtCustName.Text & vbNewLine & TxtCustAddress.Text & vbNewLine & TxtCustPostCode.Text, True)
        End If
    End Sub

#End Region

#Region "Lines and totals"

    ''' <summary>
    ''' Net, tax and grand totals from the fields CalculateDtgGrandTotal sets: tax is the band rate
    ''' on the net less the zero-rated lines' share (VATTotal); profit is net less cost.
    ''' </summary>
    Public Sub GetTotals()
        ' When Cost is 0 the profit percent divides by zero. Setting the bar to that value, or to
        ' more than its maximum, then fails, and the error is passed over, leaving the bar where
        ' it was.
        On Error Resume Next
        ' With a Total of 200.00, TaxBand1 of 20 and a VATTotal of 10.00, tax is 40.00 - 10.00 =
        ' 30.00 and the grand total is 230.00.
        Dim TotalVAT As Double = (Total * Settings.TaxBand1 / 100) - VATTotal
        TxtNetTotal.Text = String.Format("{0:c}", Total)
        TxtVAT.Text = String.Format("{0:c}", TotalVAT)
        TxtTotal.Text = String.Format("{0:c}", Total + TotalVAT)
        TxtCost.Text = String.Format("{0:c}", Cost)
        TxtNet.Text = TxtNetTotal.Text
        TxtProfit.Text = String.Format("{0:c}", Total - Cost)
        ' A Total of 150.00 against a Cost of 100.00 gives 50.00% here and puts the profit bar at
        ' 50. A loss is held at 0 on the bar.
        TxtProfPercent.Text = FormatNumber((Total - Cost) / Cost * 100, 2) & "%"
        HScrollProf.Value = Math.Max(CInt((Total - Cost) / Cost * 100), 0)
    End Sub

    ''' <summary>
    ''' Shows the category tree (column 2) or the item list of the line's category (column 3) under
    ''' the current line, opens the item (column 15, "?") or tells the customer's last price
    ''' (column 16); any other cell starts editing with a spare blank line.
    ''' </summary>
    Sub Show_Panels()
        ' A read-only grid ignores clicks, so panels and spare lines appear only while a quote can
        ' be edited.
        If DtgQuoDetails.ReadOnly = True Then Exit Sub
        Dim Column As Integer = DtgQuoDetails.CurrentCell.ColumnIndex
        Dim Row As Integer = DtgQuoDetails.CurrentCell.RowIndex
        ' The panel is placed under the clicked row: 191 plus 17 per row, less the scroll offset.
        ' Row 2 with no scrolling gives a y of 225. This assumes rows 17 pixels high.
        Dim PnlLocation As New Point(143, 191 + (Row * 17) - DtgQuoDetails.VerticalScrollingOffset)
        PnlCategory.Visible = False
        PnlDescription.Visible = False

        ' Opening a panel closes the other, since both were hidden just above.
        If Column = 2 Then
            Load_TVcategory()
            PnlCategory.Location = PnlLocation
            PnlCategory.Visible = True
            TvCategories.Focus()
        ElseIf Column = 3 Then
            PnlDescription.Location = PnlLocation
            PnlDescription.Visible = True
            Load_DtgDescription()
            TxtSearchDescription.Text = Nothing
            DtgDescription.Focus()
        End If

        ' This is a separate If chain, so clicks in columns 2 and 3 also reach the Else branch
        ' below. Those clicks can add a spare line as well as opening the panels.
        If Column = 15 Then
            On Error Resume Next
            ' A line with no item code has nothing to open.
            If DtgQuoDetails.Item("Stock Code", Row).Value = Nothing Then Exit Sub
            Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            Settings.Cmd = New OleDbCommand("SELECT [Id] FROM [tbProdDesc] WHERE [Stock Code]=?", Settings.Con)
            Settings.Cmd.Parameters.AddWithValue("?", DtgQuoDetails.Item("Stock Code", Row).Value.ToString)
            Settings.Con.Open()
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            ' ItemIdNo and StockCode are shared fields on the stock form class and must be set
            ' before the new instance loads the item. They are set even if the restriction then
            ' stops the form from opening.
            If Settings.Reader.Read Then FrmStock.ItemIdNo = Settings.Reader("Id")
            Settings.Con.Close()
            FrmStock.StockCode = DtgQuoDetails.Item("Stock Code", Row).Value
            If Restricted("J") Then Exit Sub
            Dim FrmSto As New FrmStock
            FrmSto.MdiParent = FrmMain
            FrmSto.TcStock.SelectedIndex = 1
            FrmSto.Load_Item()
            FrmSto.Show()
        ElseIf Column = 16 Then
            On Error Resume Next
            ' The last price needs both a customer and an item code.
            If TxtCustAccno.Text = Nothing Or DtgQuoDetails.Item("Stock Code", Row).Value = Nothing Then Exit Sub
            Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            Settings.Con.Open()
            ' The invoices in DtgPreInv come newest first, as CustPreInv sorts them by invoice
            ' number descending. The first invoice that holds the code is therefore the most
            ' recent sale.
            For Each Invoice As DataRow In CType(DtgPreInv.DataSource, DataTable).Rows
                Settings.Cmd = New OleDbCommand("SELECT [Sell] FROM [tbInvoicePart] WHERE [DocumentId]=? AND [Stock Code]=?", Settings.Con)
                Settings.Cmd.Parameters.AddWithValue("?", Invoice("Id"))
                Settings.Cmd.Parameters.AddWithValue("?", DtgQuoDetails.Item("Stock Code", Row).Value.ToString)
                Settings.Reader = Settings.Cmd.ExecuteReader()
                If Settings.Reader.Read Then
                    MsgBox("Previous 'Unit' sell price was " & String.Format("{0:c}", Settings.Reader("Sell")) & " on invoice number " & Invoice("Invoice Number").ToString &
                           " dated " & String.Format("{0:d}", Invoice("Document Date")) & ".", MsgBoxStyle.Information)
                    ' The connection is closed before leaving, which also ends the reader still
                    ' open on it.
                    Settings.Con.Close()
                    Exit Sub
                End If
                Settings.Reader.Close()
            Next
            Settings.Con.Close()
            MsgBox("This customer does not appear to have purchased this item before.", MsgBoxStyle.Information)
        Else
            On Error Resume Next
            ' Row Count - 2 is the last line above the grid's new row. A spare line is added only
            ' when that line has a price other than "0.00", so at most one unpriced line sits at
            ' the end. A new quote's first line keeps "0.00", so no line is added.
            If DtgQuoDetails.Item("Sell", DtgQuoDetails.Rows.Count - 2).Value = "0.00" Then Exit Sub
            BtnPrnQuo.Enabled = False
            BtnDelQuo.Enabled = False
            BtnQuoToInv.Enabled = False
            BtnSaveQuo.Enabled = True
            BtnCanSavQuo.Enabled = True
            BtnCustomers.Enabled = True
            ' The spare line uses the same defaults as CreateANewQuote's first line, so SaveLines
            ' skips it while it stays blank.
            DtgQuoDetails.Rows.Add(New String() {"", "", "", "", "1", "0.00", "0.00", "0.00", "0.00", "0.00", "0.00"})
        End If
    End Sub

    ''' <summary>
    ''' Category tree from tbCategories; "Main\Sub" categories become sub nodes.
    ''' </summary>
    Sub Load_TVcategory()
        Dim Parts() As String
        TvCategories.Nodes.Clear()
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' Sorting by description puts every "Main\Sub" entry of the same main category next to the
        ' others. This lets the loop reuse the last top node instead of searching all nodes.
        Settings.Cmd = New OleDbCommand("SELECT [Description] FROM [tbCategories] ORDER BY [Description] Asc", Settings.Con)
        Settings.Con.Open()
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Settings.Reader.Read
            ' Only the first two parts are used, so "Cables\USB" and "Cables\HDMI" make one Cables
            ' node with two sub nodes. Any deeper level is dropped.
            Parts = Split(Settings.Reader("Description").ToString, "\")
            Dim Main As TreeNode = If(TvCategories.Nodes.Count > 0 AndAlso TvCategories.Nodes(TvCategories.Nodes.Count - 1).Text = Parts(0),
                                      TvCategories.Nodes(TvCategories.Nodes.Count - 1), TvCategories.Nodes.Add(Parts(0)))
            ' A category with no backslash only creates or reuses its top node.
            If Parts.Length > 1 Then Main.Nodes.Add(Parts(1))
        End While
        Settings.Con.Close()
    End Sub

    ''' <summary>
    ''' Items of the current line's category (in stock only when Display In Stock Items is set).
    ''' </summary>
    Private Sub Load_DtgDescription()
        On Error Resume Next
        Dim Items As New DataTable
        Dim Adapter As OleDbDataAdapter
        ' When the item list opens, the placeholder text is cleared from the first line, so the
        ' placeholder never ends up in a priced line.
        If DtgQuoDetails.Item("Category", 0).Value = "- - Click Here 1st - -" Then
            DtgQuoDetails.Item("Category", 0).Value = Nothing
            DtgQuoDetails.Item("Description", 0).Value = Nothing
        End If
        DtgDescription.Columns.Clear()
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' Discontinued items never appear. The In Stock filter is added to the SQL text only when
        ' the setting asks for it.
        Adapter = New OleDbDataAdapter("SELECT [Stock Code], [Description], [Cost], [In Stock], [VAT Rate], [Location], [Sell], [Sell2], [Sell3], [Id], [Category], [Special Offer], [Link ID 1], [Reorder Level], [Weight] " &
                                       "FROM tbProdDesc WHERE [Category]=? AND [Discontinued]=0" & If(Settings.DisplayInStockItems = False, "", " AND [In Stock]>0") & " ORDER BY [Description] Asc", Settings.Con)
        ' The category is the current line's text, which the tree sets to its full "Main\Sub"
        ' path, so the match is on the whole stored description.
        Adapter.SelectCommand.Parameters.AddWithValue("?", DtgQuoDetails.Item("Category", DtgQuoDetails.CurrentCell.RowIndex).FormattedValue)
        Adapter.Fill(Items)
        DtgDescription.DataSource = Items
        With DtgDescription
            .Columns("Stock Code").HeaderText = "Item Code"
            .Columns("Stock Code").Width = 97
            .Columns("Description").Width = 277
            .Columns("In Stock").HeaderText = "In"
            ' Display index 8 moves the "In" column to the right of the three prices.
            .Columns("In Stock").DisplayIndex = 8
            .Columns("In Stock").Width = 40
            ' Band 0 maps to the Sell column, 1 to Sell2 and 2 to Sell3, with headers taken from
            ' CmbBoxBand's first three items. The quote's own band column is highlighted.
            For Band As Integer = 0 To 2
                Dim BandColumn As String = If(Band = 0, "Sell", "Sell" & (Band + 1))
                .Columns(BandColumn).Width = 65
                .Columns(BandColumn).DefaultCellStyle.Format = "c"
                .Columns(BandColumn).HeaderText = CmbBoxBand.Items(Band).ToString
                .Columns(BandColumn).DefaultCellStyle.BackColor = If(CmbBoxBand.SelectedIndex = Band, Color.Beige, Color.PowderBlue)
            Next
            For Each Hidden As String In New String() {"Cost", "VAT Rate", "Location", "Id", "Category", "Special Offer", "Link ID 1", "Reorder Level", "Weight"}
                .Columns(Hidden).Visible = False
            Next
        End With
    End Sub

    ''' <summary>
    ''' Puts the chosen item on the current line at the quote's band price (a special offer at band
    ''' 2), colours the line by stock level and works out its tax and totals.
    ''' </summary>
    Private Sub DtgDescription_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DtgDescription.DoubleClick
        On Error Resume Next
        Dim Item As DataGridViewRow = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex)
        Dim Row As Integer = DtgQuoDetails.CurrentCell.RowIndex
        Dim Line As DataGridViewRow = DtgQuoDetails.Rows(Row)
        ' Band index 1 reads Sell2 and index 2 reads Sell3. Index 0, or -1 when nothing is
        ' selected, reads Sell.
        Dim Band As String = If(CmbBoxBand.SelectedIndex > 0, "Sell" & (CmbBoxBand.SelectedIndex + 1), "Sell")
        Line.DefaultCellStyle.BackColor = Color.PowderBlue
        ' The offer price is used only when the quote is on the first band. Customers on other
        ' bands keep their own band price.
        If CmbBoxBand.SelectedIndex = 0 And Item.Cells("Special Offer").Value.ToString = "True" Then
            Band = "Sell2"
            Line.DefaultCellStyle.BackColor = Color.GreenYellow
            MsgBox("This item is on Sale or Special Offer" & vbNewLine & "This item will be sold using the '" & CmbBoxBand.Items(1).ToString & "' Sales Rate.", MsgBoxStyle.Information)
        End If
        ' Values are copied as text, the same form that SaveLines and the totals read back through
        ' Num.
        For Each Name As String In New String() {"Stock Code", "Category", "Description", "Location", "Weight", "Cost"}
            Line.Cells(Name).Value = Item.Cells(Name).Value.ToString
        Next
        Line.Cells("Sell").Value = Item.Cells(Band).Value.ToString
        Line.Cells("Quantity").Value = "1"
        ' The colour checks run in order and a later match wins. An item at zero stock gets the
        ' last colour, even if it is also linked or below its reorder level.
        If Item.Cells("In Stock").Value <= Item.Cells("Reorder Level").Value Then Line.DefaultCellStyle.BackColor = Color.DarkOrange
        If Item.Cells("Link ID 1").Value.ToString <> vbNullString Then Line.DefaultCellStyle.BackColor = Color.FromArgb(250, 201, 242)
        If Item.Cells("In Stock").Value <= 0 Then Line.DefaultCellStyle.BackColor = Color.FromArgb(242, 87, 49)
        ' A VAT Rate of 1 takes the first tax band unless the customer is tax exempt. Any other
        ' rate, or an exempt customer, gives 0.
        Line.Cells("VAT Percent").Value = If(Item.Cells("VAT Rate").Value = 1 And Not TAXExempt = True, Settings.TaxBand1, "0")

        PnlDescription.Visible = False
        DtgQuoDetails.Focus()
        ' The current cell moves to the next row before CalculateDtgSubTotal, the same pattern
        ' used when applying a template and setting the net. The subtotal is worked out for the
        ' line above the current cell, and the cell is then moved back.
        DtgQuoDetails.CurrentCell = DtgQuoDetails.Item(3, Row + 1)
        CalculateDtgSubTotal()
        DtgQuoDetails.CurrentCell = DtgQuoDetails.Item(3, Row)
    End Sub

    Private Sub DtgDescription_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DtgDescription.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Handled stops the grid's own Enter move, so the picked row stays current for the
            ' double-click handler.
            e.Handled = True
            DtgDescription_DoubleClick(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            PnlDescription.Visible = False
            DtgQuoDetails.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the Item Code column: the item with the code typed on the line just left is put on
    ''' that line as if picked from the item list.
    ''' </summary>
    Public Sub FindByStkCode()
        On Error Resume Next
        ' Enter has already moved the current cell down a row, so the code was typed on the row
        ' above.
        Dim Row As Integer = DtgQuoDetails.CurrentCell.RowIndex - 1
        Dim Items As New DataTable
        Dim Adapter As New OleDbDataAdapter("SELECT [Stock Code], [Description], [Cost], [In Stock], [VAT Rate], [Location], [Sell], [Sell2], [Sell3], [Id], [Category], [Special Offer], [Link ID 1], [Reorder Level], [Weight] " &
                                            "FROM tbProdDesc WHERE [Stock Code]=? AND [Discontinued]=0", New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database))
        Adapter.SelectCommand.Parameters.AddWithValue("?", DtgQuoDetails.Item("Stock Code", Row).Value.ToString)
        Adapter.Fill(Items)
        ' An unknown or discontinued code leaves the line as typed and only reports the failure.
        If Items.Rows.Count = 0 Then
            MsgBox("Item code " & DtgQuoDetails.Item("Stock Code", Row).Value.ToString & " was not found.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The single match is bound to the item list and the quote's current cell is set back to
        ' the typed line. The double-click path then applies the same band price, offer, colours
        ' and tax as a manual pick.
        DtgDescription.Columns.Clear()
        DtgDescription.DataSource = Items
        PnlDescription.Visible = True
        DtgDescription.CurrentCell = DtgDescription.Item("Description", 0)
        DtgQuoDetails.CurrentCell = DtgQuoDetails.Item(3, Row)
        DtgDescription_DoubleClick(DtgDescription, EventArgs.Empty)
    End Sub

    Private Sub DtgQuoDetails_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DtgQuoDetails.CellClick
        Show_Panels()
        DtgQuoDetails.Focus()
    End Sub

    Private Sub DtgQuoDetails_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DtgQuoDetails.CellDoubleClick
        PnlCategory.Visible = False
        PnlDescription.Visible = False
    End Sub

    ''' <summary>
    ''' Enter opens the panels; F2 shows or hides the cost columns and the cost box (restriction G).
    ''' </summary>
    Private Sub DtgQuoDetails_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DtgQuoDetails.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then Show_Panels()
        If e.KeyCode = Keys.F2 Then
            ' The restriction is checked on every F2, whether it would show the cost view or hide
            ' it.
            If Restricted("G") Then Exit Sub
            GrpBoxCost.Visible = Not GrpBoxCost.Visible
            DtgQuoDetails.Columns("Cost").Visible = GrpBoxCost.Visible
            DtgQuoDetails.Columns("CostTotal").Visible = GrpBoxCost.Visible
            ' The gross column is hidden only when the cost columns are shown on an 800 by 600
            ' primary screen. In every other case it stays visible.
            DtgQuoDetails.Columns("IncVAT").Visible = Not GrpBoxCost.Visible Or Not (Screen.PrimaryScreen.Bounds.Width = 800 And Screen.PrimaryScreen.Bounds.Height = 600)
        End If
    End Sub

    ''' <summary>
    ''' After a cell is left with Enter: a typed item code is looked up, then the line above and the
    ''' totals are worked out again.
    ''' </summary>
    Private Sub DtgQuoDetails_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DtgQuoDetails.KeyUp
        On Error Resume Next
        ' Arrow keys only move between cells, so they skip the lookup and the recalculation.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Then Exit Sub
        ' Column 1 is Stock Code. Enter there has moved down a row, so the code to look up is on
        ' the row above. An empty code there means nothing was typed.
        If e.KeyCode = Keys.Enter And DtgQuoDetails.CurrentCell.ColumnIndex = 1 Then
            If DtgQuoDetails.Item("Stock Code", DtgQuoDetails.CurrentCell.RowIndex - 1).Value = Nothing Then Exit Sub
            FindByStkCode()
            Exit Sub
        End If
        ' Every other key triggers the line subtotal, then the grand total, then the displayed
        ' totals, in that order, because each step reads what the one before it set.
        CalculateDtgSubTotal()
        CalculateDtgGrandTotal()
        GetTotals()
    End Sub

    Private Sub DtgQuoDetails_RowsRemoved(ByVal sender As Object, ByVal e As DataGridViewRowsRemovedEventArgs) Handles DtgQuoDetails.RowsRemoved
        ' Deleting lines changes the totals, so the same three-step recalculation runs.
        CalculateDtgSubTotal()
        CalculateDtgGrandTotal()
        GetTotals()
    End Sub

    Private Sub TvCategories_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles TvCategories.DoubleClick
        On Error Resume Next
        With DtgQuoDetails
            ' The chosen path goes into the row above when the current row has no category, is
            ' priced (Sell not "0.00"), and the grid holds more than its starting two rows.
            ' Otherwise it goes into the current row. The column is whichever cell is current,
            ' which is Category when the tree was opened by Show_Panels.
            If .Item("Category", .CurrentCell.RowIndex).Value = Nothing And .Rows.Count <> 2 And .Item("Sell", .CurrentCell.RowIndex).Value <> "0.00" Then
                ' FullPath joins the nodes with a backslash by default, giving the same "Main\Sub"
                ' text stored in tbCategories. This is the text Load_DtgDescription searches on.
                .Item(.CurrentCell.ColumnIndex, .CurrentCell.RowIndex - 1).Value = TvCategories.SelectedNode.FullPath
            Else
                .Item(.CurrentCell.ColumnIndex, .CurrentCell.RowIndex).Value = TvCategories.SelectedNode.FullPath
            End If
        End With
        PnlCategory.Visible = False
        DtgQuoDetails.Focus()
    End Sub

    Private Sub TvCategories_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TvCategories.KeyDown
        If e.KeyCode = Keys.Enter Then
            TvCategories_DoubleClick(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            PnlCategory.Visible = False
            DtgQuoDetails.Focus()
        End If
    End Sub

    Private Sub BtnCloseCategory_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCloseCategory.Click
        PnlCategory.Visible = False
        DtgQuoDetails.Focus()
    End Sub

    Private Sub BtnCloseDescription_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCloseDescription.Click
        PnlDescription.Visible = False
        DtgQuoDetails.Focus()
    End Sub

    Private Sub BtnItemInfo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnItemInfo.Click
        On Error Resume Next
        ' The shared stock fields are set from the item list's selected row before the restriction
        ' check, as Show_Panels does for a quote line.
        FrmStock.ItemIdNo = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Id").Value.ToString
        FrmStock.StockCode = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Stock Code").Value.ToString
        If Restricted("J") Then Exit Sub
        Dim FrmStockInfo As New FrmStock
        FrmStockInfo.MdiParent = FrmMain
        FrmStockInfo.TcStock.SelectedIndex = 1
        FrmStockInfo.Show()
        FrmStockInfo.Load_Item()
        PnlDescription.Visible = False
        DtgQuoDetails.Focus()
    End Sub

    Private Sub BtnNewItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnNewItem.Click
        If Restricted("J") Then Exit Sub
        Dim FrmNewStock As New FrmStock
        FrmNewStock.MdiParent = FrmMain
        FrmNewStock.TcStock.SelectedIndex = 1
        ' The new stock form is put into its blank, editable new-item state before it is shown,
        ' with the code box enabled for typing.
        FrmNewStock.ResetButtonsToSave()
        FrmNewStock.ClearItemInfo()
        FrmNewStock.EnableEdit()
        FrmNewStock.TxtStockCode.Enabled = True
        FrmNewStock.Show()
        PnlDescription.Visible = False
        DtgQuoDetails.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the item picked in the item list from stock, with its pictures and specs
    ''' (restriction E).
    ''' </summary>
    Private Sub BtnDelItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDelItem.Click
        ' Any failure jumps to L0, which closes the connection and reports the error text.
        On Error GoTo L0
        If Restricted("E") Then Exit Sub
        Dim Item As DataGridViewRow = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex)
        If MsgBox("Delete item " & Item.Cells("Description").Value.ToString & ".", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Con.Open()
        ' All three deletes use the same item Id: the product row by ID, and its pictures and
        ' specs by ProdDesc_Id.
        For Each Sql As String In New String() {"DELETE FROM [tbProdDesc] WHERE [ID]=?", "DELETE FROM [tbProdPics] WHERE [ProdDesc_Id]=?", "DELETE FROM [tbSpecs] WHERE [ProdDesc_Id]=?"}
            Settings.Cmd = New OleDbCommand(Sql, Settings.Con)
            Settings.Cmd.Parameters.AddWithValue("?", Item.Cells("Id").Value)
            Settings.Cmd.ExecuteNonQuery()
        Next
        Settings.Con.Close()
        PnlDescription.Visible = False
        DtgQuoDetails.Focus()
        Exit Sub
L0:
        If Settings.Con IsNot Nothing Then Settings.Con.Close()
        MsgBox("The item could not be deleted. " & Err.Description, MsgBoxStyle.Exclamation)
    End Sub

    Private Sub CmbBoxBand_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbBoxBand.SelectedIndexChanged
        ' Changing the band only marks the quote as edited. Lines already on the quote keep their
        ' prices, and only later picks use the new band.
        ChangeToEdit()
    End Sub

    ''' <summary>
    ''' Shows or hides the cost, net and profit box with the profit bar (restriction G, as the cost
    ''' view).
    ''' </summary>
    Private Sub BtnProfQuoTotals_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnProfQuoTotals.Click
        ' The restriction is checked only when showing the box, so hiding it is always allowed.
        If Not GrpBoxCost.Visible AndAlso Restricted("G") Then Exit Sub
        GrpBoxCost.Visible = Not GrpBoxCost.Visible
        HScrollProf.Visible = GrpBoxCost.Visible
        Lbl0.Visible = GrpBoxCost.Visible
        Lbl500.Visible = GrpBoxCost.Visible
        ' Set Net Total stays hidden until the profit bar is moved.
        BtnSetMainNet.Visible = False
    End Sub

    ''' <summary>
    ''' The profit bar sets a profit of 0% to 500% on the cost and shows the net it gives; Set Net
    ''' Total applies it.
    ''' </summary>
    Private Sub HScrollProf_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles HScrollProf.Scroll
        ' The cost is read back from its formatted currency box. A cost of 80.00 with the bar at
        ' 25 shows a profit of 20.00 and a net of 100.00.
        Dim NetCost As Double = Num(TxtCost.Text)
        TxtProfPercent.Text = FormatNumber(e.NewValue, 2) & "%"
        TxtProfit.Text = String.Format("{0:c}", NetCost * e.NewValue / 100)
        TxtNet.Text = String.Format("{0:c}", NetCost + NetCost * e.NewValue / 100)
        BtnSetMainNet.Visible = True
    End Sub

    ''' <summary>
    ''' Sets the quote's net total to the profit bar's net by changing every line's unit price in
    ''' proportion.
    ''' </summary>
    Private Sub BtnSetMainNet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSetMainNet.Click
        ' A zero net total would be a division by zero and cannot be scaled, so nothing changes.
        If Num(TxtNetTotal.Text) = 0 Then Exit Sub
        ' A net of 200.00 and a target of 250.00 give a factor of 1.25, so a unit price of 10.00
        ' becomes 12.50. Each price is rounded to two places, so the new total can differ from the
        ' target by a few pennies.
        Dim Factor As Double = Num(TxtNet.Text) / Num(TxtNetTotal.Text)
        For Row As Integer = 0 To DtgQuoDetails.RowCount - 2
            DtgQuoDetails.Item("Sell", Row).Value = Math.Round(Num(DtgQuoDetails.Item("Sell", Row).Value) * Factor, 2).ToString
            ' Each line is scaled and the cell moved below it, so CalculateDtgSubTotal works out
            ' that line's totals. Unpriced lines stay at 0.
            DtgQuoDetails.CurrentCell = DtgQuoDetails.Item(3, Row + 1)
            CalculateDtgSubTotal()
        Next
        BtnSetMainNet.Visible = False
        ChangeToEdit()
    End Sub

#End Region

#Region "Screen buttons"

    Private Sub BtnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRefresh.Click
        Load_QuoteList()
    End Sub

    ''' <summary>
    ''' Prints the filtered list; the first page starts with the header and the query.
    ''' </summary>
    Private Sub BtnPrnQuoList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrnQuoList.Click
        ' The paging fields are reset before each print, so a second print starts again from page
        ' 0 and row 0 with the header page.
        RowLocation = 280 : MaxRows = 49 : PageNo = 0 : Row = 0 : ReloadPage = True
        PrintDialog1.Document = PrnQuoList
        ' The preview opens only after the print dialog is confirmed.
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintPreviewDialog1.Document = PrnQuoList
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub

    Private Sub BtnDateTime_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDateTime.Click
        ' The current date and time go on a line of their own at the end of the notes.
        TxtQuoNotes.Text += vbNewLine & Date.Now & vbNewLine
        TxtQuoNotes.Focus()
        ChangeToEdit()
    End Sub

    Private Sub BtnColourLegend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnColourLegend.Click
        ' Lines are shown in this colour, the normal colour DtgDescription_DoubleClick gives a
        ' picked item, so the guide uses it as the sample.
        FrmPOColGuide.PicBoxLineColour.BackColor = Color.PowderBlue
        FrmPOColGuide.Show()
    End Sub

    ''' <summary>
    ''' The Templates tab lists the templates, the Quote Text tab the saved texts.
    ''' </summary>
    Private Sub TcQuoDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TcQuoDetails.Click
        ' Each click on the Templates or Quote Text page reloads its list from the database.
        If TcQuoDetails.SelectedIndex = 2 Then Load_Templates()
        If TcQuoDetails.SelectedIndex = 3 Then Load_QuoTexts()
    End Sub

#End Region

#Region "Templates and texts"

    ''' <summary>
    ''' Saves the quote's lines under the typed name as a template (tbQuoteTemplate with its lines
    ''' in tbQuoteTemplatePart).
    ''' </summary>
    Private Sub BtnSaveTemplate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSaveTemplate.Click
        Dim TemplateId As Integer
        ' A grid with fewer than two rows holds only the new row and has no lines to save.
        If TxtTemplateName.Text = Nothing Or DtgQuoDetails.RowCount < 2 Then
            MsgBox("Enter a template name for the items of this quote", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The template header stores cost, net and gross totals, so these are worked out from the
        ' grid first.
        CalculateDtgGrandTotal()
        GetTotals()
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Cmd = New OleDbCommand("INSERT INTO [tbQuoteTemplate] ([Template Name], [Cost], [Sell], [Inc Sell]) VALUES (?, ?, ?, ?)", Settings.Con)
        For Each Value As Object In New Object() {TxtTemplateName.Text, Cost, Total, Num(TxtTotal.Text)}
            Settings.Cmd.Parameters.AddWithValue("?", Value)
        Next
        Settings.Con.Open()
        Settings.Cmd.ExecuteNonQuery()
        ' With no filter, the template's Id is taken as the highest Id in tbQuoteTemplate.
        Settings.Cmd = New OleDbCommand("SELECT MAX([Id]) AS [NewId] FROM [tbQuoteTemplate]", Settings.Con)
        Settings.Reader = Settings.Cmd.ExecuteReader()
        If Settings.Reader.Read Then TemplateId = Settings.Reader("NewId")
        Settings.Reader.Close()
        Settings.Con.Close()
        ' Lines go through SaveLines, so the placeholder and blank lines are skipped just as in a
        ' quote save.
        SaveLines("tbQuoteTemplatePart", TemplateId)
        TxtTemplateName.Text = Nothing
        Load_Templates()
    End Sub

    ''' <summary>
    ''' Adds the double-clicked template's lines to the quote being made.
    ''' </summary>
    Private Sub DtgQuoTemplates_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DtgQuoTemplates.CellDoubleClick
        ' A RowIndex below 0 is a click on the header row.
        If e.RowIndex < 0 Then Exit Sub
        ' A grid with no columns or a locked quote cannot take lines.
        If DtgQuoDetails.ColumnCount = 0 Or DtgQuoDetails.ReadOnly Then
            MsgBox("Please click on the 'New Quote' button before using this feature")
            Exit Sub
        End If
        Dim Lines As New DataTable
        Dim Adapter As New OleDbDataAdapter("SELECT [VAT Percent], [Stock Code], [Category], [Description], [Quantity], [Cost], [Sell], [Location], [Weight] FROM [tbQuoteTemplatePart] WHERE [DocumentId]=? ORDER BY [Id]",
                                            New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database))
        Adapter.SelectCommand.Parameters.AddWithValue("?", DtgQuoTemplates.Item("Id", e.RowIndex).Value)
        Adapter.Fill(Lines)
        ' The loop runs backwards, so removing a row does not shift the rows still to be checked.
        ' It clears the placeholder and blank spare lines before the template's lines are added.
        For Row As Integer = DtgQuoDetails.RowCount - 2 To 0 Step -1
            If DtgQuoDetails.Item("Category", Row).Value & "" = "- - Click Here 1st - -" Or (DtgQuoDetails.Item("Stock Code", Row).Value & "" = "" And Trim(DtgQuoDetails.Item("Description", Row).Value & "") = "") Then DtgQuoDetails.Rows.RemoveAt(Row)
        Next
        For Each Line As DataRow In Lines.Rows
            ' The 15 values follow the grid's column order, with Cost at 5 and Sell at 7. The
            ' cells given "0" are worked out by CalculateDtgSubTotal. Rows.Add places each line
            ' above the new row and returns its index.
            Dim Row As Integer = DtgQuoDetails.Rows.Add(New String() {Line("VAT Percent").ToString, Line("Stock Code").ToString, Line("Category").ToString, Line("Description").ToString,
                                                                       Line("Quantity").ToString, Line("Cost").ToString, "0", Line("Sell").ToString, "0", "0", "0", "", Line("Location").ToString, "0", Line("Weight").ToString})
            ' As with a picked item, the current cell moves below the new line so its subtotal is
            ' worked out.
            DtgQuoDetails.CurrentCell = DtgQuoDetails.Item(3, Row + 1)
            CalculateDtgSubTotal()
        Next
        TcQuoDetails.SelectedIndex = 0
        BtnSaveQuo.Enabled = True
        BtnCanSavQuo.Enabled = True
        ChangeToEdit()
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDelete.Click
        If DtgQuoTemplates.CurrentRow Is Nothing Then Exit Sub
        ' The Id is read before the prompt, so the rows deleted are those of the template named in
        ' the message.
        Dim TemplateId As Object = DtgQuoTemplates.CurrentRow.Cells("Id").Value
        If MsgBox("Delete template " & DtgQuoTemplates.CurrentRow.Cells("Template Name").Value.ToString & "?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Con.Open()
        ' The header and its lines are deleted by the same Id, one after the other on one
        ' connection.
        For Each Sql As String In New String() {"DELETE FROM [tbQuoteTemplate] WHERE [Id]=?", "DELETE FROM [tbQuoteTemplatePart] WHERE [DocumentId]=?"}
            Settings.Cmd = New OleDbCommand(Sql, Settings.Con)
            Settings.Cmd.Parameters.AddWithValue("?", TemplateId)
            Settings.Cmd.ExecuteNonQuery()
        Next
        Settings.Con.Close()
        Load_Templates()
    End Sub

    ''' <summary>
    ''' The saved quote texts (tbInvQuoText [Quote Text]) into CmbBoxQuoText.
    ''' </summary>
    Sub Load_QuoTexts()
        CmbBoxQuoText.Items.Clear()
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' Blank and empty saved texts are left out of the list.
        Settings.Cmd = New OleDbCommand("SELECT [Quote Text] FROM [tbInvQuoText] WHERE [Quote Text]<>'' ORDER BY [Quote Text] Asc", Settings.Con)
        Settings.Con.Open()
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Settings.Reader.Read
            CmbBoxQuoText.Items.Add(Settings.Reader("Quote Text").ToString)
        End While
        Settings.Con.Close()
    End Sub

    Private Sub CmbBoxQuoText_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbBoxQuoText.SelectedIndexChanged
        ' SelectedIndex is -1 after Items.Clear or when the prompt text is set, and that must not
        ' overwrite the quote text.
        If CmbBoxQuoText.SelectedIndex < 0 Then Exit Sub
        TxtQuoText.Text = CmbBoxQuoText.SelectedItem.ToString
        ChangeToEdit()
    End Sub

    Private Sub BtnSaveText_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSaveText.Click
        If TxtQuoText.Text = Nothing Then Exit Sub
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' The text is inserted without checking for an existing copy, so the same text can be
        ' saved more than once.
        Settings.Cmd = New OleDbCommand("INSERT INTO [tbInvQuoText] ([Quote Text]) VALUES (?)", Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("?", TxtQuoText.Text)
        Settings.Con.Open()
        Settings.Cmd.ExecuteNonQuery()
        Settings.Con.Close()
        Load_QuoTexts()
    End Sub

    Private Sub BtnDeleteText_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDeleteText.Click
        If CmbBoxQuoText.SelectedIndex < 0 Then Exit Sub
        If MsgBox("Delete the saved text '" & CmbBoxQuoText.SelectedItem.ToString & "'?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' The delete matches on the text itself, so every saved copy of that exact text is removed
        ' together.
        Settings.Cmd = New OleDbCommand("DELETE FROM [tbInvQuoText] WHERE [Quote Text]=?", Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("?", CmbBoxQuoText.SelectedItem.ToString)
        Settings.Con.Open()
        Settings.Cmd.ExecuteNonQuery()
        Settings.Con.Close()
        Load_QuoTexts()
        ' The prompt text goes back after the reload, since the deleted entry is gone from the
        ' list.
        CmbBoxQuoText.Text = "Select your saved quote text"
    End Sub

    Private Sub BtnClearQuoText_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnClearQuoText.Click
        TxtQuoText.Text = Nothing
        ' Only the quote's text and the list prompt are cleared. The saved texts stay in the
        ' database.
        CmbBoxQuoText.Text = "Select your saved quote text"
        ChangeToEdit()
    End Sub

#End Region

End Class

Imports System.Data.OleDb

Partial Public Class FrmInvoice

#Region "EPoS"
    ''' <summary>
    ''' Puts the resting text (your company name and a greeting) on the pole display. It is called at
    ''' login, when an invoice is opened or closed, from the tray and at exit, so it checks the
    ''' settings itself and does nothing when no pole display is used or its port cannot be opened.
    ''' </summary>
    Public Shared Sub DisplayPoleInfo()
        ' LCase makes "True", "TRUE" and "true" all pass. Any other value, including an empty
        ' setting, leaves the display alone.
        If LCase(Settings.UsePoleDisplay) <> "true" Then Exit Sub
        ' Or evaluates both sides. Either an empty port name or the word "None" in the settings
        ' means no EPoS port is configured.
        If Settings.EPoSCOMName = Nothing Or Settings.EPoSCOMName = "None" Then Exit Sub
        Try
            ' Settings.EPoSCOMPort is one shared port object, also used by OpenCashDrawer. Any
            ' failure to open or write lands in the empty Catch, so the display simply stays as it
            ' was.
            With Settings.EPoSCOMPort
                .Open()
                'Reset display, then line 1 and line 2 of the 20x2 display
                .Write(Chr(12))
                ' Strings.Left cuts the company name to 20 characters so it fits one display line.
                ' Shorter names are sent as they are.
                .Write(Chr(27) & "=" & Chr(2) & Strings.Left(Settings.UrCompanyName, 20) & vbCrLf)
                .Write(Chr(27) & Chr(31) & vbCr & Chr(2) & "Welcome" & vbCrLf)
            End With
        Catch
        Finally
            ' The port is closed in Finally even after a failed Open or Write, so it is not left
            ' open for the next display or drawer call.
            Settings.EPoSCOMPort.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The cash drawer hangs on the EPoS port with the display (one serial port for both): ESC p 0
    ''' sends the drawer kick pulse.
    ''' </summary>
    Private Sub OpenCashDrawer()
        ' Unlike DisplayPoleInfo, this does not check UsePoleDisplay. EnterPayment checks
        ' UseCashDrawer before calling it, and the button calls it directly.
        If Settings.EPoSCOMName = Nothing Or Settings.EPoSCOMName = "None" Then Exit Sub
        Try
            Settings.EPoSCOMPort.Open()
            ' Write(buffer, offset, count) sends all five bytes in one call.
            Settings.EPoSCOMPort.Write(New Byte() {27, 112, 0, 25, 250}, 0, 5)
        Catch
            ' The message names the configured port so the user can see which setting was used.
            MsgBox("The cash drawer could not be opened on " & Settings.EPoSCOMName, MsgBoxStyle.Critical)
        Finally
            Settings.EPoSCOMPort.Close()
        End Try
    End Sub

    Private Sub BtnOpenCashDrawer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOpenCashDrawer.Click
        OpenCashDrawer()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Puts the resting text back on the display on demand.
        DisplayPoleInfo()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Prints the receipt of the invoice currently open, whether or not a payment was just
        ' taken.
        PrintEPoSReceipt()
    End Sub

    ''' <summary>
    ''' Prints the receipt for this invoice on the EPoS printer chosen in the settings.
    ''' </summary>
    Public Sub PrintEPoSReceipt()
        Try
            ' The printer is chosen by name from the settings. An invalid name makes Print throw,
            ' which lands in the Catch.
            PrnEPoSReceipt.PrinterSettings.PrinterName = Settings.EPoSPrnName
            ' Print raises PrintPage, and the handler below never sets HasMorePages, so the
            ' receipt is a single page.
            PrnEPoSReceipt.Print()
        Catch
            MsgBox("The receipt could not be printed on " & Settings.EPoSPrnName, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' A till receipt, 280 wide: your company, the invoice, its lines with their price including tax,
    ''' the totals, what has been paid and what is still due.
    ''' </summary>
    Private Sub PrnEPoSReceipt_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnEPoSReceipt.PrintPage
        Dim Small As New Font("Arial", 8, FontStyle.Regular)
        Dim Bold As New Font("Arial", 9, FontStyle.Bold)
        Dim AlignRight As New StringFormat With {.Alignment = StringAlignment.Far}
        ' Y is the top of the next line. Each line moves it down: 18 after the bold company name,
        ' 14 per small line, 16 per totals line.
        Dim Y As Integer = 5
        e.Graphics.DrawString(Settings.UrCompanyName, Bold, Brushes.Black, 5, Y) : Y += 18
        For Each Line As String In New String() {Settings.UrCompanyAddress1, Settings.UrCompanyAddress2, Settings.UrCompanyAddress5, Settings.UrCompanyTelephone}
            ' In a single-line If the statement after the colon belongs to the Then, so Y only
            ' moves down when a line is actually drawn and empty address lines leave no gap.
            If Line <> Nothing Then e.Graphics.DrawString(Line, Small, Brushes.Black, 5, Y) : Y += 14
        Next
        Y += 6
        ' InvPrefix goes in front of the number, so the printed number can differ from the one
        ' stored in tbInvoice.
        e.Graphics.DrawString("Inv No: " & Settings.InvPrefix & TxtInvNo.Text & "   " & TxtInvDate.Text, Small, Brushes.Black, 5, Y) : Y += 14
        ' The rule spans the same 5 to 280 width that the right-aligned figures use.
        e.Graphics.DrawLine(Pens.Black, 5, Y + 2, 280, Y + 2) : Y += 6
        For Each Row As DataGridViewRow In DtgInvDetails.Rows
            ' Value & "" turns an empty cell into "" so the comparisons work on blank cells. The
            ' grid's new row, lines without a description and the "Click Here" placeholder are
            ' left off.
            If Row.IsNewRow OrElse Row.Cells("Description").Value & "" = "" OrElse Row.Cells("Category").Value & "" = "- - Click Here 1st - -" Then Continue For
            ' Descriptions are cut to 32 characters to fit the receipt width.
            e.Graphics.DrawString(Strings.Left(Row.Cells("Description").Value, 32), Small, Brushes.Black, 5, Y) : Y += 14
            ' Text and blank lines carry the stock code "BLANK", so they print their description
            ' only, with no quantity or price.
            If Row.Cells("Stock Code").Value & "" <> "BLANK" Then
                ' Example: Quantity 3 and Sell 10 print "3 x" followed by 10 in the current
                ' culture's currency format, indented to x=15.
                e.Graphics.DrawString(Row.Cells("Quantity").Value & " x " & String.Format("{0:c}", Num(Row.Cells("Sell").Value)), Small, Brushes.Black, 15, Y)
                ' With AlignRight, x=280 is where the text ends, so the line's price including tax
                ' lines up on the right edge.
                e.Graphics.DrawString(String.Format("{0:c}", Num(Row.Cells("IncVAT").Value)), Small, Brushes.Black, 280, Y, AlignRight) : Y += 14
            End If
        Next
        e.Graphics.DrawLine(Pens.Black, 5, Y + 2, 280, Y + 2) : Y += 6
        ' Paid is Total minus Remaining, as last worked out by PaymentInfo. Example: Total 36.00
        ' and Remaining 16 print Paid 20.00. ClearInvoice resets Remaining to 0, which makes Paid
        ' equal the total.
        For Each Figure As String() In New String()() {New String() {"Net", TxtNetTotal.Text}, New String() {Settings.TaxBand1Name, TxtVAT.Text}, New String() {"Total", TxtTotal.Text}, New String() {"Paid", String.Format("{0:c}", Num(TxtTotal.Text) - Remaining)}, New String() {"Due", LblAmountDue.Text}}
            ' Labels start at x=120 and the figures are right-aligned to 280, giving two columns.
            e.Graphics.DrawString(Figure(0) & ":", Bold, Brushes.Black, 120, Y)
            e.Graphics.DrawString(Figure(1), Bold, Brushes.Black, 280, Y, AlignRight) : Y += 16
        Next
        e.Graphics.DrawString("Thank you", Small, Brushes.Black, 5, Y + 10)
    End Sub
#End Region

#Region "New / Save / Cancel"
    Public Sub CreateANewInvoice()
        FromQuote = "No"
        ' Rows.Add with a String array fills cells by column position, so the columns must exist
        ' before the placeholder row is added.
        Load_InvDetailsColumns()
        ' The placeholder is recognised elsewhere by its exact Category text: SaveInvoice and the
        ' receipt skip it, and AddTextLine replaces it. Changing this text means changing those
        ' checks too.
        DtgInvDetails.Rows.Add(New String() {"", "", "- - Click Here 1st - -", "                    - - Click Here 2nd - -                    ", "1", "0.00", "0.00", "0.00", "0.00", "0.00", "0.00"})
        ' UnPostInvoice unlocks every control and enables Print, Delete, Post and the rest. The
        ' button states set a few lines below then override it, so that order matters.
        UnPostInvoice()
        ClearInvoice()
        ' The short date uses the current culture. SaveInvoice reads it back with CDate, which
        ' parses it in the same culture.
        TxtInvDate.Text = String.Format("{0:d}", Date.Today)
        ' A new invoice has no Id yet, so printing, deleting, posting, refunding and e-mailing
        ' stay off until SaveInvoice turns them on.
        BtnPrnInv.Enabled = False : BtnDelInv.Enabled = False : BtnPostInv.Enabled = False : BtnRefund.Enabled = False : BtnEmailCust.Enabled = False
        BtnSaveInv.Enabled = True : BtnCanSavInv.Enabled = True : BtnCustomers.Enabled = True
        TcInvoice.SelectedIndex = 1
        TcInvDetails.SelectedIndex = 0
        DtgInvDetails.Focus()
    End Sub

    ''' <summary>
    ''' Empties the customer, invoice and payment fields and forgets the invoice and customer ids.
    ''' </summary>
    Private Sub ClearInvoice()
        ' InvIdNo 0 marks an unsaved invoice. SaveInvoice, BtnCanSavInv_Click and EnterPayment all
        ' branch on it.
        InvIdNo = 0 : InvNo = 0 : AccNo = Nothing : ConIDNo = Nothing : CustCountry = Nothing : TAXExempt = Nothing
        ' Remaining 0 makes the receipt's Paid figure equal the total until PaymentInfo runs
        ' again.
        Total = 0 : VATTotal = 0 : Cost = 0 : IncCost = 0 : Remaining = 0
        ' The first group of boxes also gets the PowderBlue background. The second group only has
        ' its text emptied.
        For Each Box As TextBox In New TextBox() {TxtCustAccno, TxtCustCompName, TxtCustName, TxtCustAddress, TxtCustPostCode, TxtCustTelephone, TxtCustFax, TxtCustEmail, TxtInvNo, TxtCustPo, TxtCustRef, TxtFromWhere}
            Box.Text = Nothing
            Box.BackColor = Color.PowderBlue
        Next
        For Each Box As TextBox In New TextBox() {TxtCustDelCompName, TxtCustDelName, TxtCustDelAddress, TxtCustDelPostCode, TxtCustDelTelephone, TxtCustDelEmail, TxtInvNotes, TxtSerials, TxtInvText, TxtNetTotal, TxtVAT, TxtTotal, TxtCost, TxtNet, TxtProfit, TxtProfPercent, TxtSubject, TxtBody, TxtFromEmail, TxtAmountPaid, TxtChequeNo}
            Box.Text = Nothing
        Next
        TxtCustAccno.Enabled = True
        CmbBoxBand.BackColor = Color.PowderBlue
        ' The guard is there because setting SelectedIndex to 0 on an empty ComboBox throws.
        If CmbBoxBand.Items.Count > 0 Then CmbBoxBand.SelectedIndex = 0
        ' Text is set rather than SelectedIndex, so CmbBoxInvText_SelectedIndexChanged sees no
        ' selection and does not copy a saved text.
        CmbBoxInvText.Text = "Select your saved invoice text"
        ' These settings leave the same discount state that ApplyDiscount(0) produces.
        TxtDiscPercent.Text = 0
        TxtDiscount.Text = String.Format("{0:c}", 0.0)
        LblDiscount.Visible = False : TxtDiscPercent.Visible = False : LblPercent.Visible = False : TxtDiscount.Visible = False
        GrpBoxTotals.Text = "Total Sell Price" : LblNetTotal.Text = "Net Total:"
        ChkBoxPaid.Checked = False : ChkBoxPaid.Text = "Not Paid"
        ' Setting Checked in code raises CheckedChanged. Those handlers only call ChangeToEdit
        ' when the box has the focus, and the stock-moving handler runs only on a mouse click, so
        ' clearing here moves no stock.
        ChkBoxPrinted.Checked = False : ChkBoxPosted.Checked = False : ChkBoxHiredOut.Checked = False : ChkBoxReturned.Checked = False
        DTPReturnDate.Value = Date.Today
        LblCredLim.Text = String.Format("{0:c}", 0.0)
        LblAccBal.Text = String.Format("{0:c}", 0.0)
        LblAmountDue.Text = String.Format("{0:c}", 0.0)
        CheckCredLim()
        ' With DataSource set to Nothing, UpdatePaidInvoice cannot run until PaymentInfo has bound
        ' a new DataTable.
        DtgPreInv.DataSource = Nothing
        DtgPayments.DataSource = Nothing
        GrpBoxCost.Visible = False : GrpBoxTax.Visible = False
        PnlCategory.Visible = False : PnlDescription.Visible = False
        BtnSendEmail.Enabled = False
    End Sub

    Private Sub BtnSaveInv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSaveInv.Click
        SaveInvoice()
    End Sub

    ''' <summary>
    ''' Writes the invoice as Load_Invoice reads it back. A new invoice takes the next invoice number
    ''' of tbHouseKeeping. An update keeps its Id and number (so its payments stay with it): its saved
    ''' lines go back into stock and its old rows are removed by DeleteInvoice's update path before the
    ''' invoice is written again. The lines of stock-controlled items are then taken out of stock.
    ''' </summary>
    Public Sub SaveInvoice()
        ' Comparing with Nothing is also true for an empty box, so a blank account number stops
        ' the save.
        If TxtCustAccno.Text = Nothing Then
            MsgBox("Please enter the customer's account number before saving this invoice", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' EndEdit commits a cell still being edited, so the loops below read its new value.
        DtgInvDetails.EndEdit()
        ' The totals, net total and discount boxes are recalculated first, because the values
        ' inserted below are read from those boxes.
        ApplyDiscount(Num(TxtDiscPercent.Text))

        ' An update keeps its current number. A new invoice replaces it below with the
        ' housekeeping counter.
        Dim Number As Integer = InvNo
        ' A new invoice is credited to the current user. An update reads back the stored Creator
        ' so resaving does not change it.
        Dim Creator As Object = Settings.Username
        Dim Conn As New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Dim Command As OleDbCommand
        Dim Read As OleDbDataReader
        ' The connection is opened outside the Try, so a failure to open the database propagates
        ' to the caller instead of showing "Save failed".
        Conn.Open()
        Try
            If InvIdNo = 0 Then
                ' Example: a Next Invoice Number of 1005 gives this invoice 1005 and stores 1006.
                ' If tbHouseKeeping has no row, Number keeps InvNo.
                Command = New OleDbCommand("SELECT [Next Invoice Number] FROM [tbHouseKeeping]", Conn)
                Read = Command.ExecuteReader()
                If Read.Read Then Number = Num(Read(0))
                Read.Close()
                ' There is no WHERE clause, so every row of tbHouseKeeping gets the new counter.
                Command = New OleDbCommand("UPDATE [tbHouseKeeping] SET [Next Invoice Number]=?", Conn)
                Command.Parameters.AddWithValue("?", Number + 1)
                Command.ExecuteNonQuery()
            Else
                Command = New OleDbCommand("SELECT [Creator] FROM [tbInvoice] WHERE [Id]=?", Conn)
                Command.Parameters.AddWithValue("?", InvIdNo)
                Read = Command.ExecuteReader()
                If Read.Read Then Creator = Read(0).ToString
                Read.Close()
                ' The old lines are put back into stock before DeleteInvoice runs, while their
                ' tbInvoicePart rows still exist to be read.
                StockFromParts(Conn, InvIdNo, 1)
                ' The flag is set only around the DeleteInvoice call and cleared straight after,
                ' so later calls of DeleteInvoice take their other path.
                InvUpdate = "YES"
                DeleteInvoice()
                InvUpdate = Nothing
            End If

            ' US and Canadian invoices keep the amount of each ticked tax rate for the printouts.
            Tax1Total = 0 : Tax2Total = 0 : Tax3Total = 0
            If Settings.Country = "United States ($)" Or Settings.Country = "Canadian ($)" Then
                ' Example: a net total of 100 and tax 1 at 6 give Tax1Total 6.00. Math.Round
                ' rounds halves to even, so 0.125 becomes 0.12.
                If ChkBoxTax1.Checked Then Tax1Total = Math.Round(Num(TxtNetTotal.Text) * Val(Settings.USCanTax1) / 100, 2)
                If ChkBoxTax2.Checked Then Tax2Total = Math.Round(Num(TxtNetTotal.Text) * Val(Settings.USCanTax2) / 100, 2)
                If ChkBoxTax3.Checked Then Tax3Total = Math.Round(Num(TxtNetTotal.Text) * Val(Settings.USCanTax3) / 100, 2)
            End If

            ' OleDb parameters are positional. This column list and the Values list must stay in
            ' the same order, 39 entries each, or data lands in the wrong fields.
            Dim Columns As String = "[Invoice Number], [Company Name], [Account Number], [Document Date], [Sell], [Inc Sell], [Cost], [Inc Cost], [Tax], [Tax Total 1], [Tax Total 2], [Tax Total 3], [Discount Amount], [Discount Percent], [Printed], [Posted], [Paid], [Part Paid], [Returned], [Hired Out], [Eq Return Date], [SellNum], [ContactId], [Creator], [Customer PO Number], [From Where], [Mailing Address], [Mailing PostCode], [Delivery Address], [Delivery PostCode], [Telephone], [Fax], [Delivery Company Name], [Delivery Contact Name], [Delivery Telephone], [Delivery Email Address], [Notes], [Serial Numbers], [Invoice Text]"
            ' The Paid check box maps to two fields: checked with the text "Part Paid" sets Part
            ' Paid, checked otherwise sets Paid. SellNum clamps a missing band selection (-1) to
            ' 0, and the PO and reference are joined by a newline into one field.
            Dim Values As New ArrayList From {Number, TxtCustCompName.Text, UCase(TxtCustAccno.Text), CDate(TxtInvDate.Text), Num(TxtNetTotal.Text), Num(TxtTotal.Text), Math.Round(Cost, 2), Math.Round(IncCost, 2), Num(TxtVAT.Text), Num(Tax1Total), Num(Tax2Total), Num(Tax3Total), Num(TxtDiscount.Text), Num(TxtDiscPercent.Text),
                ChkBoxPrinted.Checked, ChkBoxPosted.Checked, ChkBoxPaid.Checked And ChkBoxPaid.Text <> "Part Paid", ChkBoxPaid.Checked And ChkBoxPaid.Text = "Part Paid", ChkBoxReturned.Checked, ChkBoxHiredOut.Checked, DTPReturnDate.Value.Date, Math.Max(CmbBoxBand.SelectedIndex, 0), Num(ConIDNo), Creator,
                TxtCustPo.Text & vbNewLine & TxtCustRef.Text, TxtFromWhere.Text, TxtCustAddress.Text, TxtCustPostCode.Text, TxtCustDelAddress.Text, TxtCustDelPostCode.Text, TxtCustTelephone.Text, TxtCustFax.Text, TxtCustDelCompName.Text, TxtCustDelName.Text, TxtCustDelTelephone.Text, TxtCustDelEmail.Text, TxtInvNotes.Text, TxtSerials.Text, TxtInvText.Text}
            If InvIdNo <> 0 Then
                ' The Id goes first in both lists, keeping columns and values aligned, so the
                ' rewritten invoice has its old Id again.
                Columns = "[Id], " & Columns
                Values.Insert(0, InvIdNo)
            End If
            ' Space(n - 1) gives n - 1 spaces, each replaced by ", ?". Example: 39 values give "?"
            ' plus 38 ", ?", which is 39 markers.
            Command = New OleDbCommand("INSERT INTO [tbInvoice] (" & Columns & ") VALUES (?" & Replace(Space(Values.Count - 1), " ", ", ?") & ")", Conn)
            For Each Value As Object In Values
                Command.Parameters.AddWithValue("?", Value)
            Next
            Command.ExecuteNonQuery()

            If InvIdNo = 0 Then
                ' The new Id is found by invoice number. Newest Id first means that if the number
                ' already exists, the row just inserted is the one picked.
                Command = New OleDbCommand("SELECT [Id] FROM [tbInvoice] WHERE [Invoice Number]=? ORDER BY [Id] DESC", Conn)
                Command.Parameters.AddWithValue("?", Number)
                Read = Command.ExecuteReader()
                If Read.Read Then InvIdNo = Read(0)
                Read.Close()
            End If

            ' One tbInvoicePart row per line; the "Click Here" line and empty lines are not kept.
            For Each Row As DataGridViewRow In DtgInvDetails.Rows
                ' The skip covers the grid's new row, the placeholder and lines with neither stock
                ' code nor description, such as the trailing blank row. Text lines keep their
                ' "BLANK" code and are saved.
                If Row.IsNewRow OrElse Row.Cells("Category").Value & "" = "- - Click Here 1st - -" OrElse (Row.Cells("Stock Code").Value & "" = "" And Row.Cells("Description").Value & "" = "") Then Continue For
                Command = New OleDbCommand("INSERT INTO [tbInvoicePart] ([DocumentId], [Stock Code], [Category], [Description], [Quantity], [Location], [Cost], [Sell], [VAT Percent], [Weight]) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", Conn)
                ' Num turns cell text such as "0.00" into a number, and an empty or non-numeric
                ' cell into 0.
                For Each Value As Object In New Object() {InvIdNo, Row.Cells("Stock Code").Value & "", Row.Cells("Category").Value & "", Row.Cells("Description").Value & "", Num(Row.Cells("Quantity").Value), Row.Cells("Location").Value & "", Num(Row.Cells("Cost").Value), Num(Row.Cells("Sell").Value), Num(Row.Cells("VAT Percent").Value), Num(Row.Cells("Weight").Value)}
                    Command.Parameters.AddWithValue("?", Value)
                Next
                Command.ExecuteNonQuery()
            Next
            ' Stock is taken out from the rows just written, not from the grid. Example: an update
            ' changing a line from 5 to 3 adds 5 back above and removes 3 here, a net return of 2.
            StockFromParts(Conn, InvIdNo, -1)
        Catch
            MsgBox("Save failed", MsgBoxStyle.Critical)
            Exit Sub
        Finally
            Conn.Close()
        End Try

        ' The invoice number and account are stored on the form only after a successful save.
        InvNo = Number
        TxtInvNo.Text = Number
        AccNo = UCase(TxtCustAccno.Text)
        BtnSaveInv.Enabled = False : BtnCanSavInv.Enabled = False
        BtnPrnInv.Enabled = True : BtnDelInv.Enabled = True : BtnPostInv.Enabled = True : BtnRefund.Enabled = True : BtnEmailCust.Enabled = True : BtnAccInfo.Enabled = True
        ' Refreshes the invoice list, the customer's invoice list and the credit-limit display
        ' with the saved figures.
        Load_InvoiceList()
        CustPreInv()
        CheckCredLim()
    End Sub

    ''' <summary>
    ''' Adds Sign times the quantity of each saved line of invoice DocId to [In Stock] of the
    ''' stock-controlled items (1 puts the lines back into stock, -1 takes them out).
    ''' </summary>
    Private Sub StockFromParts(ByVal Conn As OleDbConnection, ByVal DocId As Integer, ByVal Sign As Integer)
        Dim Parts As New DataTable
        ' The adapter runs on the caller's open connection, so StockFromParts works inside
        ' SaveInvoice's single connection.
        Dim Adapter As New OleDbDataAdapter("SELECT [Stock Code], [Quantity] FROM [tbInvoicePart] WHERE [DocumentId]=?", Conn)
        Adapter.SelectCommand.Parameters.AddWithValue("?", DocId)
        Adapter.Fill(Parts)
        For Each Part As DataRow In Parts.Rows
            ' The addition happens inside the UPDATE, so no separate read is needed. Items not
            ' marked Stock Controlled, and codes with no product such as "BLANK", are left
            ' unchanged. Example: Sign -1, Quantity 3, In Stock 10 gives 7.
            Dim Command As New OleDbCommand("UPDATE [tbProdDesc] SET [In Stock]=[In Stock]+? WHERE [Stock Code]=? AND [Stock Controlled]<>0", Conn)
            Command.Parameters.AddWithValue("?", Sign * Num(Part("Quantity")))
            Command.Parameters.AddWithValue("?", Part("Stock Code").ToString)
            Command.ExecuteNonQuery()
        Next
    End Sub

    ''' <summary>
    ''' Unsaved changes are dropped: a saved invoice is opened again from the list as it was saved,
    ''' a new one is cleared.
    ''' </summary>
    Private Sub BtnCanSavInv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCanSavInv.Click
        ' AndAlso stops the Id test for an unsaved invoice. A new invoice, or a saved one not
        ' shown in the current list, falls through to be cleared.
        For Each Row As DataGridViewRow In DtgInvoiceList.Rows
            If InvIdNo <> 0 AndAlso Num(Row.Cells("Id").Value) = InvIdNo Then
                ' CurrentCell is moved to that row before the double-click handler is called
                ' directly, with no event args.
                DtgInvoiceList.CurrentCell = Row.Cells("Invoice Number")
                DtgInvoiceList_CellDoubleClick(DtgInvoiceList, Nothing)
                Exit Sub
            End If
        Next
        ' Clearing the columns also removes every line. CreateANewInvoice rebuilds the columns
        ' before adding its first row.
        DtgInvDetails.Columns.Clear()
        ClearInvoice()
        BtnSaveInv.Enabled = False : BtnCanSavInv.Enabled = False
        BtnPrnInv.Enabled = False : BtnDelInv.Enabled = False : BtnPostInv.Enabled = False : BtnEmailCust.Enabled = False
        TcInvoice.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' A number from a cell or a currency text, 0 when there is none.
    ''' </summary>
    Private Function Num(ByVal Value As Object) As Double
        ' VB's IsNumeric and CDbl accept the current culture's currency format. Example:
        ' Num("£12.50") gives 12.5 under a UK culture, and Num(""), Nothing or DBNull give 0.
        If IsNumeric(Value) Then Return CDbl(Value) Else Return 0
    End Function
#End Region

#Region "Lines"
    ''' <summary>
    ''' Enter in the Item Code column: the item with that code fills the line just left, as a
    ''' double-click in the item list does.
    ''' </summary>
    Public Sub FindByStkCode()
        ' By the time Enter is handled, the current cell has moved down a row, so the code just
        ' typed is on the row above.
        Dim Row As Integer = DtgInvDetails.CurrentCell.RowIndex - 1
        Dim Items As New DataTable
        ' Discontinued items are never found. Fill opens and closes the new connection itself.
        Dim Adapter As New OleDbDataAdapter("SELECT [Stock Code], [Description], [Cost], [In Stock], [VAT Rate], [Location], [Sell], [Sell2], [Sell3], [Id], [Category], [Special Offer], [Link ID 1], [Reorder Level], [Weight] FROM tbProdDesc WHERE [Stock Code]=? AND [Discontinued]=0", New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database))
        ' & "" turns an empty cell into "", which matches no stock code and leads to the not-found
        ' message.
        Adapter.SelectCommand.Parameters.AddWithValue("?", DtgInvDetails.Item("Stock Code", Row).Value & "")
        Adapter.Fill(Items)
        If Items.Rows.Count = 0 Then
            MsgBox("Item code " & DtgInvDetails.Item("Stock Code", Row).Value & " was not found", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The item list is loaded with just this one item and its first row is made current. The
        ' line's Description cell is made current too, so the double-click handler fills that line
        ' as a pick from the list would.
        DtgDescription.Columns.Clear()
        DtgDescription.DataSource = Items
        DtgDescription.CurrentCell = DtgDescription.Item("Description", 0)
        DtgInvDetails.CurrentCell = DtgInvDetails.Item("Description", Row)
        DtgDescription_DoubleClick(DtgDescription, EventArgs.Empty)
    End Sub

    Private Sub DtgDescription_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtgDescription.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Handled stops the list's own Enter handling from moving to another row before the
            ' item is taken.
            e.Handled = True
            DtgDescription_DoubleClick(sender, e)
        End If
        If e.KeyCode = Keys.Escape Then
            PnlDescription.Visible = False
            DtgInvDetails.Focus()
        End If
    End Sub

    'Insert a line of manual text followed by a blank line
    Private Sub BtnFFText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFFText.Click
        ' With no rows there is no invoice grid to add to, and AddTextLine reads row 0.
        If DtgInvDetails.RowCount = 0 Then Exit Sub
        Dim Txt As String = InputBox("Enter item description less than 55 characters.", "New item line description")
        ' InputBox returns an empty string when cancelled, so Cancel adds nothing.
        If Txt.Length = 0 Then Exit Sub
        ' The text is cut to 55 characters. The stock code "BLANK" makes the receipt print only
        ' the description and keeps the line when saving.
        AddTextLine(New String() {"0", "BLANK", "MANUAL TEXT", Strings.Left(Txt, 55), "1", "0.00", "0.00", "0.00", "0.00", "0.00", "0.00"})
    End Sub

    'Allow a simple blank line
    Private Sub BtnTextSpace_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnTextSpace.Click
        If DtgInvDetails.RowCount = 0 Then Exit Sub
        ' The description is a single space, not empty, so the receipt still prints the blank
        ' line.
        AddTextLine(New String() {"0", "BLANK", "BLANK LINE", " ", "1", "0.00", "0.00", "0.00", "0.00", "0.00", "0.00"})
    End Sub

    ''' <summary>
    ''' The text line takes the place of the "Click Here" line or of a trailing empty line, and a
    ''' fresh empty line follows it.
    ''' </summary>
    Private Sub AddTextLine(ByVal Line As String())
        Dim RowNumber As Integer = DtgInvDetails.RowCount
        ' The placeholder is replaced only while it is still the first row.
        If DtgInvDetails.Item("Category", 0).Value = "- - Click Here 1st - -" Then
            DtgInvDetails.Rows.RemoveAt(0)
        ElseIf RowNumber >= 2 AndAlso DtgInvDetails.Item("VAT Percent", RowNumber - 2).Value = Nothing And DtgInvDetails.Item("Sell", RowNumber - 2).Value = "0.00" Then
            DtgInvDetails.Rows.RemoveAt(RowNumber - 2)
        End If
        DtgInvDetails.Rows.Add(Line)
        ' A fresh blank line with quantity 1 follows the text line, ready for the next item.
        DtgInvDetails.Rows.Add(New String() {"", "", "", "", "1", "0.00", "0.00", "0.00", "0.00", "0.00", "0.00"})
        ChangeToEdit()
    End Sub

    Private Sub BtnDiscount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDiscount.Click
        ' Or evaluates both sides. With no columns no invoice is open, and a read-only grid means
        ' it is posted.
        If DtgInvDetails.ColumnCount = 0 Or DtgInvDetails.ReadOnly = True Then Exit Sub
        ' The box starts with the current percentage. Cancel returns an empty string, which fails
        ' IsNumeric and changes nothing.
        Dim Percent As String = InputBox("Enter the percentage discount to give this customer", "Discount", TxtDiscPercent.Text)
        If Not IsNumeric(Percent) Then Exit Sub
        ApplyDiscount(CDbl(Percent))
        ChangeToEdit()
    End Sub

    ''' <summary>
    ''' Works the totals out again with a percentage discount on the net total (0 for none).
    ''' </summary>
    Private Sub ApplyDiscount(ByVal Percent As Double)
        CalculateDtgGrandTotal()
        ' The discount is taken from Total as it stands after CalculateDtgGrandTotal. Example:
        ' Total 250 at 10 percent gives 25.00 and a net total of 225.
        Dim Discount As Double = Math.Round(Total * Percent / 100, 2)
        TxtDiscPercent.Text = Percent
        TxtDiscount.Text = String.Format("{0:c}", Discount)
        ' The net total is written without currency formatting. SaveInvoice and the tax figures
        ' read it back through Num.
        TxtNetTotal.Text = Total - Discount
        ' Percent 0 hides every discount control, so ApplyDiscount(0) also undoes an earlier
        ' discount.
        LblDiscount.Visible = Percent <> 0 : TxtDiscPercent.Visible = Percent <> 0 : LblPercent.Visible = Percent <> 0 : TxtDiscount.Visible = Percent <> 0
        LblDiscount.ForeColor = Color.Red : LblPercent.ForeColor = Color.Red : TxtDiscount.ForeColor = Color.Red
        GrpBoxTotals.Text = If(Percent <> 0, "Discount/Total Sell Price", "Total Sell Price")
        LblNetTotal.Text = If(Percent <> 0, "New Net Total:", "Net Total:")
        ' GetTotals runs last, after the net total box holds the discounted figure.
        GetTotals()
    End Sub

    Private Sub BtnInvTotals_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnInvTotals.Click
        ' The same cost, sell and profit view as F2 on the lines.
        DtgInvDetails_KeyDown(DtgInvDetails, New KeyEventArgs(Keys.F2))
    End Sub

    Private Sub BtnColourLegend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnColourLegend.Click
        ' Assembly lines are this pink on the invoice.
        FrmPOColGuide.PicBoxLineColour.BackColor = Color.FromArgb(250, 201, 242)
        FrmPOColGuide.Show()
    End Sub

    ' Here and on the Hire/Return tab only a change the user makes (the control has the focus) puts
    ' the invoice into edit mode: opening an invoice sets these controls too.
    Private Sub CmbBoxBand_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBoxBand.SelectedIndexChanged
        If CmbBoxBand.Focused Then ChangeToEdit()
    End Sub
#End Region

#Region "List"
    Private Sub BtnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        Load_InvoiceList()
    End Sub

    'What results should be displayed in the TOP clause, kept in the settings for use later
    Private Sub CmbBoxViewList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBoxViewList.SelectedIndexChanged
        If CmbBoxViewList.Text = "All invoices" Then
            ' "All invoices" uses a TOP so large that no realistic list is cut short.
            ShowResultsX = 1000000000
        ElseIf CmbBoxViewList.Text.StartsWith("Last ") Then
            ' Example: "Last 50" becomes 50. Texts that match neither pattern, such as the prompt,
            ' change nothing.
            ShowResultsX = CInt(Replace(CmbBoxViewList.Text, "Last ", Nothing))
        Else
            Exit Sub
        End If
        ' Each key is deleted before it is inserted, so the settings keep one line per key.
        Settings.DeleteSettingsLine("Inv Results X = ")
        Settings.InsertSettingsLine("Inv Results X = " & ShowResultsX)
        Settings.DeleteSettingsLine("Inv Results Text = ")
        Settings.InsertSettingsLine("Inv Results Text = " & CmbBoxViewList.Text)
        ' The list query is rebuilt with the new TOP, replacing any filter FilterInvoicesBy held
        ' before.
        FilterInvoicesBy = "SELECT DISTINCT TOP " & ShowResultsX & " [Id], [Invoice Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbInvoice] ORDER BY [Invoice Number] DESC"
        Load_InvoiceList()
    End Sub

    Private Sub BtnPrnInvList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrnInvList.Click
        FrmPrintInvList.FilterInvoicesBy = FilterInvoicesBy
        ' While the standard filter box still shows its prompt, the special filter's text names
        ' the printed list.
        FrmPrintInvList.ComboBoxText = If(CmbBoxStdFilters.Text = "Select a standard filter", CmbBoxSpeFilters.Text, CmbBoxStdFilters.Text)
        FrmPrintInvList.InvoiceCount = DtgInvoiceList.RowCount
        Dim PrintList As New FrmPrintInvList
        PrintList.Show(Me)
    End Sub

    Private Sub TcInvoice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TcInvoice.Click
        ' Clicking the tab control hides the category and item pop-up panels.
        PnlCategory.Visible = False
        PnlDescription.Visible = False
    End Sub

    Private Sub LnkNewInvoice_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkNewInvoice1.LinkClicked, LnkNewInvoice2.LinkClicked
        ' Both links open the same help page in the browser form inside the main window.
        ShowInBrowser("http://www.billingapp.example/Online-Help/Online help/Videos.html")
    End Sub
#End Region

#Region "Tabs"
    Private Sub TcInvDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TcInvDetails.Click
        Select Case TcInvDetails.SelectedIndex
            Case 4 'Payments
                ' The Payments tab needs a customer. The payment methods are loaded only once,
                ' when the list is still empty.
                If TxtCustAccno.Text = Nothing Then Exit Sub
                PaymentInfo()
                If LstBoxPaymentMethods.Items.Count = 0 Then Load_PaymentMethod()
            Case 5 'Invoice Text
                Load_InvTexts()
            Case 6 'Coupon Text
                Load_Coupon()
        End Select
    End Sub

    Private Sub BtnDateTime_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDateTime.Click
        ' The timestamp goes on its own line at the end of the notes.
        TxtInvNotes.Text += vbNewLine & Date.Now & vbNewLine
        TxtInvNotes.Focus()
        ChangeToEdit()
    End Sub

    Private Sub BtnCopyAddress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCopyAddress.Click
        ' The contact name line is left out of the copied address when it is empty.
        If TxtCustName.Text = Nothing Then
            Clipboard.SetDataObject(TxtCustCompName.Text & vbNewLine & TxtCustAddress.Text & vbNewLine & TxtCustPostCode.Text, True)
        Else
            Clipboard.SetDataObject(TxtCustCompName.Text & vbNewLine & TxtCustName.Text & vbNewLine & TxtCustAddress.Text & vbNewLine & TxtCustPostCode.Text, True)
        End If
    End Sub

    Private Sub BtnCopyDelAddress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCopyDelAddress.Click
        If TxtCustDelName.Text = Nothing Then
            Clipboard.SetDataObject(TxtCustDelCompName.Text & vbNewLine & TxtCustDelAddress.Text & vbNewLine & TxtCustDelPostCode.Text, True)
        Else
            Clipboard.SetDataObject(TxtCustDelCompName.Text & vbNewLine & TxtCustDelName.Text & vbNewLine & TxtCustDelAddress.Text & vbNewLine & TxtCustDelPostCode.Text, True)
        End If
    End Sub

    Private Sub BtnCustMap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCustMap.Click
        If TxtCustPostCode.Text = Nothing Then Exit Sub
        ShowInBrowser("http://maps.google.co.uk/maps?q=" & Settings.UrCompanyAddress5 & " to " & TxtCustPostCode.Text)
    End Sub

    Private Sub BtnCustDelMap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCustDelMap.Click
        If TxtCustDelPostCode.Text = Nothing Then Exit Sub
        ShowInBrowser("http://maps.google.co.uk/maps?q=" & Settings.UrCompanyAddress5 & " to " & TxtCustDelPostCode.Text)
    End Sub

    Private Sub ShowInBrowser(ByVal Url As String)
        ' FrmBrowser is the form's default instance, so every link reuses the one browser window
        ' inside FrmMain.
        FrmBrowser.Hide()
        FrmBrowser.MdiParent = FrmMain
        FrmBrowser.WebBrowser.Url = New System.Uri(Url)
        FrmBrowser.Show()
    End Sub

    Private Sub BtnEmailDelCust_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEmailDelCust.Click
        ' On Error Resume Next ignores a failure to start the mail program.
        On Error Resume Next
        If TxtCustDelEmail.Text = Nothing Then Exit Sub
        Process.Start("mailto:" & TxtCustDelEmail.Text)
    End Sub

    Private Sub TimerCredLim_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerCredLim.Tick
        ' Flashes the account balance while the credit limit is reached.
        LblAccBal.ForeColor = If(LblAccBal.ForeColor = Color.Red, GrpBoxCredLim.BackColor, Color.Red)
    End Sub

    Private Sub ChkBoxHiredOut_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxHiredOut.CheckedChanged
        ' The return date can only be changed while the invoice is marked as hired out.
        DTPReturnDate.Enabled = ChkBoxHiredOut.Checked
        If ChkBoxHiredOut.Focused Then ChangeToEdit()
    End Sub

    Private Sub ChkBoxReturned_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxReturned.CheckedChanged
        ' Stock is moved only by the MouseClick handler. This handler only switches to edit mode.
        If ChkBoxReturned.Focused Then ChangeToEdit()
    End Sub

    Private Sub DTPReturnDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPReturnDate.TextChanged
        If DTPReturnDate.Focused Then ChangeToEdit()
    End Sub

    Private Sub TxtInvText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvText.KeyDown
        ChangeToEdit()
    End Sub
#End Region

#Region "Invoice and coupon texts"
    ''' <summary>
    ''' Saved invoice texts are the rows of tbInvQuoText with an [Invoice Text].
    ''' </summary>
    Private Sub Load_InvTexts()
        ' The list is cleared and reloaded, so texts just saved or deleted show at once, in
        ' alphabetical order.
        CmbBoxInvText.Items.Clear()
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Cmd = New OleDbCommand("SELECT [Invoice Text] FROM [tbInvQuoText] WHERE [Invoice Text] IS NOT NULL ORDER BY [Invoice Text] Asc", Settings.Con)
        Settings.Con.Open()
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Do While Settings.Reader.Read
            CmbBoxInvText.Items.Add(Settings.Reader(0).ToString)
        Loop
        Settings.Con.Close()
    End Sub

    Private Sub CmbBoxInvText_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBoxInvText.SelectedIndexChanged
        ' SelectedIndex is -1 when no saved text is chosen, for example after the prompt text is
        ' put back.
        If CmbBoxInvText.SelectedIndex < 0 Then Exit Sub
        TxtInvText.Text = CmbBoxInvText.SelectedItem.ToString
        ChangeToEdit()
    End Sub

    Private Sub BtnSaveText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSaveText.Click
        If TxtInvText.Text = Nothing Then Exit Sub
        InvTextCommand("INSERT INTO [tbInvQuoText] ([Invoice Text]) VALUES (?)", TxtInvText.Text)
    End Sub

    Private Sub BtnDeleteText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDeleteText.Click
        If CmbBoxInvText.SelectedIndex < 0 Then Exit Sub
        If MsgBox("Delete the saved text?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' Every saved row with exactly this text is deleted.
        InvTextCommand("DELETE FROM [tbInvQuoText] WHERE [Invoice Text]=?", CmbBoxInvText.SelectedItem.ToString)
        ' Puts the prompt back into the combo box after the list is reloaded.
        CmbBoxInvText.Text = "Select your saved invoice text"
    End Sub

    ''' <summary>
    ''' Runs one statement with a single text parameter, then reloads the combo box so it matches
    ''' the table.
    ''' </summary>
    Private Sub InvTextCommand(ByVal Statement As String, ByVal Text As String)
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Cmd = New OleDbCommand(Statement, Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("?", Text)
        Settings.Con.Open()
        Settings.Cmd.ExecuteNonQuery()
        Settings.Con.Close()
        Load_InvTexts()
    End Sub

    Private Sub BtnClearInvText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClearInvText.Click
        TxtInvText.Text = Nothing
        ChangeToEdit()
    End Sub

    ''' <summary>
    ''' tbCoupon holds the one coupon that the coupon layout prints.
    ''' </summary>
    Private Sub Load_Coupon()
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Cmd = New OleDbCommand("SELECT [Header], [Line 1], [Line 2], [Line 3] FROM [tbCoupon]", Settings.Con)
        Settings.Con.Open()
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        ' Only the first row is read. With an empty table the four boxes keep what they held.
        If Settings.Reader.Read Then
            TxtCoupHeader.Text = Settings.Reader("Header").ToString
            TxtCoupLine1.Text = Settings.Reader("Line 1").ToString
            TxtCoupLine2.Text = Settings.Reader("Line 2").ToString
            TxtCoupLine3.Text = Settings.Reader("Line 3").ToString
        End If
        Settings.Con.Close()
    End Sub

    Private Sub BtnSaveCoupon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSaveCoupon.Click
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Con.Open()
        Try
            ' Every stored coupon is deleted before the single new one is inserted.
            Settings.Cmd = New OleDbCommand("DELETE * FROM [tbCoupon]", Settings.Con)
            Settings.Cmd.ExecuteNonQuery()
            Settings.Cmd = New OleDbCommand("INSERT INTO [tbCoupon] ([Header], [Line 1], [Line 2], [Line 3]) VALUES (?, ?, ?, ?)", Settings.Con)
            ' Parameters are added in the same order as the four columns.
            For Each Box As TextBox In New TextBox() {TxtCoupHeader, TxtCoupLine1, TxtCoupLine2, TxtCoupLine3}
                Settings.Cmd.Parameters.AddWithValue("?", Box.Text)
            Next
            Settings.Cmd.ExecuteNonQuery()
            MsgBox("Coupon text saved", MsgBoxStyle.Information)
        Catch
            MsgBox("Save failed", MsgBoxStyle.Critical)
        Finally
            Settings.Con.Close()
        End Try
    End Sub

    Private Sub BtnClearCoupText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClearCoupText.Click
        TxtCoupHeader.Text = Nothing : TxtCoupLine1.Text = Nothing : TxtCoupLine2.Text = Nothing : TxtCoupLine3.Text = Nothing
    End Sub
#End Region

#Region "Payments"
    ''' <summary>
    ''' Lists the payments of this invoice and works out the amount still due (0 when more has been
    ''' paid; Remaining keeps the real figure).
    ''' </summary>
    Public Sub PaymentInfo()
        Dim Payments As New DataTable
        Dim Adapter As OleDbDataAdapter
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' The aliases become the grid's column headers. The Id is fetched, but hidden below, so
        ' BtnRemovePayment_Click can delete the chosen payment.
        Adapter = New OleDbDataAdapter("SELECT [Id], [Method] AS [Payment], [MachineId] AS [Machine], [Paydate] AS [Date], [Amount], [ChequeNumber] AS [Chq No] FROM [tbPayments] WHERE [InvoiceId]=?", Settings.Con)
        ' An unsaved invoice has InvIdNo 0, so no payments are listed and the whole total is due.
        Adapter.SelectCommand.Parameters.AddWithValue("?", InvIdNo)
        Adapter.Fill(Payments)
        With DtgPayments
            .DataSource = Payments
            .Columns("Id").Visible = False
            .Columns("Machine").Visible = False
            .Columns("Amount").Width = 80
            .Columns("Amount").DefaultCellStyle.Format = "c"
            .Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Chq No").Width = 72
        End With
        Dim PaidSum As Double = 0
        For Each Payment As DataRow In Payments.Rows
            PaidSum += Num(Payment("Amount"))
        Next
        ' Example: a total of 36.00 with payments of 20 and 10 leaves 6.00 due. Payments of 40
        ' give Remaining -4 and 0.00 shown as due.
        Remaining = Math.Round(Num(TxtTotal.Text) - PaidSum, 2)
        LblAmountDue.Text = String.Format("{0:c}", Math.Max(Remaining, 0))
    End Sub

    Public Sub EnterPayment()
        If InvIdNo = 0 Then
            MsgBox("Please save the invoice before making any payments", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Or evaluates both sides. Either an empty amount or no chosen method stops the payment.
        If TxtAmountPaid.Text = Nothing Or LstBoxPaymentMethods.SelectedItems.Count = 0 Then
            MsgBox("Amount not entered or Payment method not selected")
            Exit Sub
        End If
        Dim Method As String = LstBoxPaymentMethods.SelectedItem.ToString
        Dim Amount As Double = Num(TxtAmountPaid.Text)
        ' A refund method ("(-)") is taken as entered; anything else only up to the amount due, with
        ' the change shown.
        If Not Method.EndsWith("(-)") Then
            ' With nothing due, an ordinary payment is refused without a message.
            If Num(LblAmountDue.Text) = 0 Then Exit Sub
            ' Example: 6.00 due and 10 tendered show "Change" with 4.00, and only 6.00 is stored.
            If Amount > Num(LblAmountDue.Text) Then
                MsgBox("Change " & String.Format("{0:c}", Amount - Num(LblAmountDue.Text)))
                Amount = Num(LblAmountDue.Text)
            End If
        End If

        Settings.Sql = "INSERT INTO [tbPayments] ([Method], [MachineId], [Paydate], [Amount], [InvoiceId], [InvoiceNumber], [ChequeNumber], [ContactId], [Contact Type]) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        ' The nine values match the nine columns in order. The machine id comes from the settings
        ' file, and only the date part of the chosen date is stored.
        For Each Value As Object In New Object() {Method, Settings.ReadSettingsLine("Machine ID = "), DTPPayRecDate.Value.Date, Amount, InvIdNo, InvNo, TxtChequeNo.Text, Num(ConIDNo), "CUSTOMER"}
            Settings.Cmd.Parameters.AddWithValue("?", Value)
        Next
        Settings.Con.Open()
        Try
            Settings.Cmd.ExecuteNonQuery()
            ' The boxes are cleared only after a successful insert, so a failed payment keeps what
            ' was typed.
            TxtAmountPaid.Text = Nothing
            TxtChequeNo.Text = Nothing
        Catch
            MsgBox("Payment failed", MsgBoxStyle.Critical)
            ' Exit Sub skips the refresh, the cash drawer and the receipt, but Finally still
            ' closes the connection.
            Exit Sub
        Finally
            Settings.Con.Close()
        End Try

        ' PaymentInfo must run first: UpdatePaidInvoice reads the DataTable it binds and the
        ' Remaining value it sets.
        PaymentInfo()
        UpdatePaidInvoice()
        If LCase(Settings.UseCashDrawer) = "true" Then OpenCashDrawer()
        ' And evaluates every part. A receipt prints only when EPoS is on and a printer name is
        ' set other than "False".
        If LCase(Settings.UseEPoS) = "true" And Settings.EPoSPrnName <> Nothing And Settings.EPoSPrnName <> "False" Then PrintEPoSReceipt()
    End Sub

    Private Sub BtnRemovePayment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRemovePayment.Click
        ' The button is disabled before any check, so it stays off even when the user is refused
        ' or says No.
        BtnRemovePayment.Enabled = False
        If Settings.Restrictions <> "" Then
            For Each c As Char In Settings.Restrictions
                ' A "K" anywhere in the user's Restrictions blocks removing payments.
                If c = "K" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        If DtgPayments.CurrentRow Is Nothing Then Exit Sub
        If MsgBox("Delete payment?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Cmd = New OleDbCommand("DELETE FROM [tbPayments] WHERE [Id]=?", Settings.Con)
        ' The hidden Id column still holds each payment's key.
        Settings.Cmd.Parameters.AddWithValue("?", DtgPayments.CurrentRow.Cells("Id").Value)
        Settings.Con.Open()
        Try
            Settings.Cmd.ExecuteNonQuery()
        Catch
            MsgBox("Delete failed", MsgBoxStyle.Critical)
        Finally
            Settings.Con.Close()
        End Try
        ' The list and the paid state are refreshed even when the delete failed.
        PaymentInfo()
        UpdatePaidInvoice()
    End Sub

    Private Sub BtnCopyAmount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCopyAmount.Click
        If Num(LblAmountDue.Text) = 0 Then Exit Sub
        ' The currency text is copied as shown. EnterPayment reads it back through Num.
        TxtAmountPaid.Text = LblAmountDue.Text
    End Sub

    ''' <summary>
    ''' Paid in full or part paid, from the payments PaymentInfo has just listed, is kept on the
    ''' invoice.
    ''' </summary>
    Public Sub UpdatePaidInvoice()
        ' The cast needs a DataTable already bound by PaymentInfo. After ClearInvoice the
        ' DataSource is Nothing and this line fails.
        Dim Count As Integer = CType(DtgPayments.DataSource, DataTable).Rows.Count
        ' Example: one payment with Remaining 0 gives Paid 1 and the text "Paid". Remaining 6
        ' gives Part Paid. No payments leaves both 0 and the box unticked.
        Paid = If(Count > 0 And Remaining <= 0, 1, 0)
        PartPaid = If(Count > 0 And Remaining > 0, 1, 0)
        ChkBoxPaid.Checked = Count > 0
        ChkBoxPaid.Text = If(Paid = 1, "Paid", If(PartPaid = 1, "Part Paid", "Not Paid"))
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Cmd = New OleDbCommand("UPDATE [tbInvoice] SET [Paid]=?, [Part Paid]=? WHERE [Id]=?", Settings.Con)
        ' The flags are stored as Jet Yes/No values, -1 for true and 0 for false.
        Settings.Cmd.Parameters.AddWithValue("?", If(Paid = 1, -1, 0))
        Settings.Cmd.Parameters.AddWithValue("?", If(PartPaid = 1, -1, 0))
        Settings.Cmd.Parameters.AddWithValue("?", InvIdNo)
        Settings.Con.Open()
        Try
            Settings.Cmd.ExecuteNonQuery()
        Catch
            MsgBox("Update failed", MsgBoxStyle.Critical)
        Finally
            Settings.Con.Close()
        End Try
        ' The customer's invoice list and credit-limit display are refreshed with the new paid
        ' state.
        CustPreInv()
        CheckCredLim()
    End Sub
#End Region

End Class

' Posts and un-posts an invoice, locks or unlocks the form's editing controls to match, and
' switches the form into edit mode when a header field is typed in. It also keeps the detail
' grid's per-row totals current, moves stock in and out when hired equipment is marked returned,
' applies US tax toggles, and prepares the invoice email. The database methods share Settings.Con,
' Settings.Cmd, Settings.Reader and Settings.Sql, and each builds a fresh Jet connection from
' Settings.Database. Posting runs in a fixed order: store the Posted flag, check that it stuck,
' refresh the invoice list, then lock the form.
Imports SeldeBex.CalculateModule
Imports System.Data.OleDb
Imports SeldeBex.Common
Imports SeldeBex.CreatePDF
Imports SeldeBex.ConvTxtNum
Imports SeldeBex.DeleteOrders
Imports SeldeBex.GetID
Imports SeldeBex.Input
Imports SeldeBex.LoadDgv
Imports SeldeBex.LoadOrders
Imports SeldeBex.SaveOrder
Imports SeldeBex.UpdateDgv
Imports SeldeBex.SaveChanges

Partial Public Class FrmInvoice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works on the row one above the current cell, not the current row. Quantity times Sell and
    ''' Quantity times Cost give SellTotal and CostTotal, and VAT Percent is added to each to give
    ''' IncVAT and CostVAT. For example, quantity 2, sell 10 and VAT 20 give SellTotal 20 and IncVAT
    ''' 24.00. On Error Resume Next skips any step that fails silently, such as a current row of 0
    ''' or a non-numeric cell.
    ''' </summary>
    Public Sub CalculateDtgSubTotal()
        On Error Resume Next
        Dim Quantity As Double = DtgInvDetails.Item("Quantity", DtgInvDetails.CurrentCell.RowIndex - 1).Value
        Dim Cost As Double
        Dim CostTotal As Double
        Dim Sell As Double = DtgInvDetails.Item("Sell", DtgInvDetails.CurrentCell.RowIndex - 1).Value
        Dim SellTotal As Double
        Dim VatBand As Double
        SellTotal = Quantity * Sell
        DtgInvDetails.Item("SellTotal", DtgInvDetails.CurrentCell.RowIndex - 1).Value = SellTotal.ToString
        Cost = DtgInvDetails.Item("Cost", DtgInvDetails.CurrentCell.RowIndex - 1).Value
        CostTotal = Quantity * Cost
        DtgInvDetails.Item("CostTotal", DtgInvDetails.CurrentCell.RowIndex - 1).Value = CostTotal.ToString
        ' Reads back the value just written to the cell, so the VAT step works from the grid's
        ' stored value rather than the local.
        SellTotal = DtgInvDetails.Item("SellTotal", DtgInvDetails.CurrentCell.RowIndex - 1).Value.ToString()
        VatBand = DtgInvDetails.Item("VAT Percent", DtgInvDetails.CurrentCell.RowIndex - 1).Value
        DtgInvDetails.Item("IncVAT", DtgInvDetails.CurrentCell.RowIndex - 1).Value = FormatNumber((SellTotal * VatBand / 100) + SellTotal, 2, , , )
        CostTotal = DtgInvDetails.Item("CostTotal", DtgInvDetails.CurrentCell.RowIndex - 1).Value.ToString()
        VatBand = DtgInvDetails.Item("VAT Percent", DtgInvDetails.CurrentCell.RowIndex - 1).Value
        DtgInvDetails.Item("CostVAT", DtgInvDetails.CurrentCell.RowIndex - 1).Value = FormatNumber((CostTotal * VatBand / 100) + CostTotal, 2, , , )
        ' A zero VAT Percent means the row is taxed with Settings.TaxBand1 instead: SellTotal 20
        ' with TaxBand1 8 gives MinusVAT 1.6. Every other row gets MinusVAT 0.
        If DtgInvDetails.Item("VAT Percent", DtgInvDetails.CurrentCell.RowIndex - 1).Value = 0 Then
            DtgInvDetails.Item("MinusVAT", DtgInvDetails.CurrentCell.RowIndex - 1).Value _
                = ((DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex - 1).Cells("SellTotal").Value * Settings.TaxBand1) / 100)
        Else
            DtgInvDetails.Item("MinusVAT", DtgInvDetails.CurrentCell.RowIndex - 1).Value = 0
        End If
    End Sub

    ''' <summary>
    ''' A user whose Settings.Restrictions contains "A" can press this button on a posted invoice to
    ''' un-post it. Everyone else gets the posting confirmation. Exit Sub after the first match
    ''' means the un-post runs at most once, however many "A" characters there are.
    ''' </summary>
    Private Sub BtnPostInv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPostInv.Click
        For Each RestOp As Char In Settings.Restrictions
            If RestOp = "A" And ChkBoxPosted.Checked = True Then
                ' The controls are unlocked here, before the Posted=0 update runs.
                UnPostInvoice()
                Settings.Sql = "UPDATE [tbInvoice] SET [Posted]=0 WHERE [ID]=" & InvIdNo & ""
                Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
                Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
                Settings.Con.Open()
                Try
                    Settings.Cmd.ExecuteNonQuery()
                    ' The check box and the label change only after the update succeeds.
                    ChkBoxPosted.Checked = False
                    LblInfo.ForeColor = Color.Red
                    LblInfo.Text = "INVOICE UN-POSTED"
                Catch
                    MsgBox("Update failed", MsgBoxStyle.Critical)
                Finally
                    Settings.Con.Close()
                End Try
                Exit Sub
            End If
        Next
        Dim Result As MsgBoxResult = MsgBox("Posting invoice means that you can not" & _
                                            vbCrLf & "make any changes to this invoice." & vbCrLf & vbCrLf & _
                                            "Do you want to post it?", _
                                            MsgBoxStyle.YesNo)
        If Result = MsgBoxResult.No Then
            Exit Sub
        End If
        ' UpdatePostInvoice catches its own failure, so the check box shows whether the update
        ' succeeded before the form is locked.
        UpdatePostInvoice()
        If ChkBoxPosted.Checked = False Then
            Exit Sub
        End If
        ' Runs only once the Posted flag has been stored, and PostInvoice locks the form after it.
        Load_InvoiceList()
        PostInvoice()
    End Sub

    ''' <summary>
    ''' Sets Posted to -1, which is Jet's True for a Yes/No field. ChkBoxPosted is ticked only when
    ''' the update succeeds, and BtnPostInv_Click reads that tick to decide whether to go on locking
    ''' the form.
    ''' </summary>
    Public Sub UpdatePostInvoice()
        Settings.Sql = "UPDATE [tbInvoice] SET [Posted]=-1 WHERE [ID]=" & InvIdNo & ""
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Con.Open()
        Try
            Settings.Cmd.ExecuteNonQuery()
            ChkBoxPosted.Checked = True
        Catch
            MsgBox("Update failed", MsgBoxStyle.Critical)
        Finally
            Settings.Con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Locks the form against editing. The grid's ReadOnly flag is also the signal ChangeToEdit
    ''' checks, so once it is set, keystrokes in the header fields no longer reopen editing.
    ''' </summary>
    Public Sub PostInvoice()
        BtnPostInv.Image = ImgListPost.Images.Item("Post")
        DtgInvDetails.ReadOnly = True
        ' Commits any cell that is still being edited so its value is not left pending once the
        ' grid becomes read-only.
        DtgInvDetails.EndEdit()
        BtnCustomers.Enabled = False
        BtnSaveInv.Enabled = False
        BtnCanSavInv.Enabled = False
        BtnPostInv.Enabled = False
        BtnDelInv.Enabled = False
        BtnRefreshRate.Enabled = False
        BtnDateTime.Enabled = False
        BtnSerialRange.Enabled = False
        BtnEntSerialNo.Enabled = False
        BtnClearSerials.Enabled = False
        TxtCustAccno.ReadOnly = True
        TxtCustCompName.ReadOnly = True
        TxtCustName.ReadOnly = True
        TxtCustAddress.ReadOnly = True
        TxtCustPostCode.ReadOnly = True
        TxtCustTelephone.ReadOnly = True
        TxtCustFax.ReadOnly = True
        TxtCustEmail.ReadOnly = True
        TxtCustDelCompName.ReadOnly = True
        TxtCustDelName.ReadOnly = True
        TxtCustDelAddress.ReadOnly = True
        TxtCustDelPostCode.ReadOnly = True
        TxtCustDelTelephone.ReadOnly = True
        TxtCustDelEmail.ReadOnly = True
        TxtEnterSerialNo.ReadOnly = True
        TxtCustPo.ReadOnly = True
        TxtCustRef.ReadOnly = True
        TxtFromWhere.ReadOnly = True
        ChkBoxPaid.Enabled = False
        ChkBoxPrinted.Enabled = False
        ChkBoxPosted.Enabled = False
        CmbBoxBand.Enabled = False
        TxtInvNotes.ReadOnly = True
        TxtSerials.ReadOnly = True
        TxtInvNo.ReadOnly = True
        TxtInvDate.ReadOnly = True
        ' With no invoice number the controls stay locked but no "INVOICE POSTED" label is shown
        ' and the button is not re-enabled.
        If TxtInvNo.Text = Nothing Then
            Exit Sub
        Else
            LblInfo.ForeColor = Color.Red
            LblInfo.Text = "INVOICE POSTED"
            For Each RestOp As Char In Settings.Restrictions
                ' Only users with restriction "A" get the post button back, so they alone can
                ' un-post.
                If RestOp = "A" Then
                    BtnPostInv.Enabled = True
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Undoes PostInvoice and also enables BtnAccInfo, BtnPrnInv and BtnEmailCust, which
    ''' PostInvoice never disables. BtnSaveInv and BtnCanSavInv stay as they were until ChangeToEdit
    ''' enables them.
    ''' </summary>
    Public Sub UnPostInvoice()
        BtnPostInv.Image = ImgListPost.Images.Item("UnPost")
        DtgInvDetails.ReadOnly = False
        BtnCustomers.Enabled = True
        BtnAccInfo.Enabled = True
        BtnDelInv.Enabled = True
        BtnPrnInv.Enabled = True
        BtnPostInv.Enabled = True
        BtnEmailCust.Enabled = True
        BtnRefreshRate.Enabled = True
        BtnDateTime.Enabled = True
        BtnSerialRange.Enabled = True
        BtnEntSerialNo.Enabled = True
        BtnClearSerials.Enabled = True
        TxtCustAccno.ReadOnly = False
        TxtCustCompName.ReadOnly = False
        TxtCustName.ReadOnly = False
        TxtCustAddress.ReadOnly = False
        TxtCustPostCode.ReadOnly = False
        TxtCustTelephone.ReadOnly = False
        TxtCustFax.ReadOnly = False
        TxtCustEmail.ReadOnly = False
        TxtCustDelCompName.ReadOnly = False
        TxtCustDelName.ReadOnly = False
        TxtCustDelAddress.ReadOnly = False
        TxtCustDelPostCode.ReadOnly = False
        TxtCustDelTelephone.ReadOnly = False
        TxtCustDelEmail.ReadOnly = False
        TxtEnterSerialNo.ReadOnly = False
        TxtCustPo.ReadOnly = False
        TxtCustRef.ReadOnly = False
        TxtFromWhere.ReadOnly = False
        ChkBoxPaid.Enabled = True
        ChkBoxPrinted.Enabled = True
        ChkBoxPosted.Enabled = True
        CmbBoxBand.Enabled = True
        TxtInvNotes.ReadOnly = False
        TxtSerials.ReadOnly = False
        TxtInvNo.ReadOnly = False
        TxtInvDate.ReadOnly = False
        LblInfo.ForeColor = Color.Red
        LblInfo.Text = Nothing
    End Sub

    ''' <summary>
    ''' Does nothing on a posted invoice, where the grid is read-only, or when no customer account
    ''' is filled in. Otherwise it disables print, delete, post and refund, and enables save and
    ''' cancel, so the invoice must be saved or cancelled before those actions come back.
    ''' </summary>
    Public Sub ChangeToEdit()
        On Error Resume Next
        If DtgInvDetails.ReadOnly = True Then
        Else
            If TxtCustAccno.Text = Nothing Then
            Else
                BtnPrnInv.Enabled = False
                BtnDelInv.Enabled = False
                BtnPostInv.Enabled = False
                BtnRefund.Enabled = False
                BtnSaveInv.Enabled = True
                BtnCanSavInv.Enabled = True
                BtnCustomers.Enabled = True
                ' Checks the second-to-last row: a Sell of "0.00" means a blank row is already
                ' waiting, so no second one is added.
                If DtgInvDetails.Item("Sell", DtgInvDetails.Rows.Count - 2).Value = "0.00" Then
                Else
                    ' Eleven cells in grid column order: the fifth is 1 and the six after it are
                    ' 0.00.
                    Dim NewRow As String() = New String() {"", "", "", "", "1", "0.00", "0.00", "0.00", "0.00", "0.00", "0.00"}
                    With DtgInvDetails.Rows
                        .Add(NewRow)
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every header-field KeyDown handler below does the same thing: any key pressed in the field,
    ''' navigation keys included, calls ChangeToEdit. Handler names may differ from the control they
    ''' are bound to, so check the Handles clause.
    ''' </summary>
    Private Sub TxtFromQuote_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFromWhere.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustPo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCustPo.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustRef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCustRef.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustEmail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCustEmail.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustFax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCustFax.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustTelephone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCustTelephone.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustPostCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCustPostCode.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustAddress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCustAddress.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCustName.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustCompName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCustCompName.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustNotes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvNotes.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtSerials_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSerials.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtEnterSerialNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtEnterSerialNo.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustDelCompName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCustDelCompName.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustDelName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCustDelName.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustDelAddress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCustDelAddress.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustDelPostCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCustDelPostCode.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustDelTelephone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCustDelTelephone.KeyDown
        ChangeToEdit()
    End Sub

    Private Sub TxtCustDelEmail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCustDelEmail.KeyDown
        ChangeToEdit()
    End Sub

    ''' <summary>
    ''' Ticking the box puts each stock-controlled line's quantity back into In Stock. Unticking
    ''' takes it out again. Any error jumps to L0, which closes the reader and the connection. The
    ''' normal path also falls through L0 after its own close.
    ''' </summary>
    Private Sub ChkBoxReturned_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ChkBoxReturned.MouseClick
        On Error GoTo L0
        Dim I As Integer = 0
        Dim NoRows As Object = DtgInvDetails.RowCount - 1
        Dim NoOf As Integer = 0
        Dim StockContr As Object = False
        Dim InvoiceDate As New DateTime
        ' The invoice date text is converted to a DateTime here; if it cannot be parsed, the
        ' handler jumps to L0 before any database work.
        InvoiceDate = TxtInvDate.Text
        Dim DaysTaken As System.TimeSpan = Date.Today - InvoiceDate
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Con.Open()

        If ChkBoxReturned.Checked = True Then
            ' Visits rows 0 through RowCount-2, leaving the grid's last row out.
            While Not I = NoRows
                Settings.Sql = "SELECT [In Stock], [Stock Controlled] FROM [tbProdDesc] WHERE [Stock Code]=?"
                Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
                Settings.Cmd.Parameters.AddWithValue("?", "" & DtgInvDetails.Item("Stock Code", I).Value)
                Settings.Reader = Settings.Cmd.ExecuteReader
                NoOf = 0
                StockContr = False
                ' Resume Next while reading means a missing product or a null field leaves NoOf at
                ' 0 and StockContr at False. The error handler is set back to L0 afterwards.
                On Error Resume Next
                If Settings.Reader.Read Then
                    NoOf = Settings.Reader("In Stock")
                    StockContr = Settings.Reader("Stock Controlled").ToString
                End If
                Settings.Reader.Close()
                On Error GoTo L0
                If NoOf = Nothing Then
                    NoOf = "0"
                End If
                ' StockContr holds the field's text, such as "True". The late-bound comparison
                ' converts that text to Boolean.
                If StockContr = True Then
                    ' With In Stock 5 and Quantity 2, the value 7 is written back. The unticked
                    ' branch below writes 3 instead.
                    NoOf += DtgInvDetails.Item("Quantity", I).Value
                    ' The new count is built into the SQL text as a quoted value, while the stock
                    ' code goes in as a parameter.
                    Settings.Sql = "UPDATE [tbProdDesc] SET [In Stock]='" & NoOf & "' WHERE [Stock Code]=?"
                    Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
                    Settings.Cmd.Parameters.AddWithValue("?", "" & DtgInvDetails.Item("Stock Code", I).Value)
                    Settings.Cmd.ExecuteNonQuery()
                End If
                I += 1
            End While
            ' DaysTaken counts whole days from the invoice date to today, so an invoice dated
            ' three days ago reports 3. Tab 2 is then selected so the added notes are visible.
            TxtInvNotes.Text += vbNewLine & "Amount of days the equipment was out on hire was " & DaysTaken.Days
            TxtInvNotes.Text += vbNewLine & "Hired out equipment was returned on " & DateTime.Now & vbNewLine
            TxtInvNotes.Text += vbNewLine & "Equipment have been put back into stock." & vbNewLine
            TcInvDetails.SelectedIndex = 2
        Else
            While Not I = NoRows
                Settings.Sql = "SELECT [In Stock], [Stock Controlled] FROM [tbProdDesc] WHERE [Stock Code]=?"
                Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
                Settings.Cmd.Parameters.AddWithValue("?", "" & DtgInvDetails.Item("Stock Code", I).Value)
                Settings.Reader = Settings.Cmd.ExecuteReader
                NoOf = 0
                StockContr = False
                On Error Resume Next
                If Settings.Reader.Read Then
                    NoOf = Settings.Reader("In Stock")
                    StockContr = Settings.Reader("Stock Controlled").ToString
                End If
                Settings.Reader.Close()
                On Error GoTo L0
                If NoOf = Nothing Then
                    NoOf = "0"
                End If
                If StockContr = True Then
                    NoOf -= DtgInvDetails.Item("Quantity", I).Value
                    Settings.Sql = "UPDATE [tbProdDesc] SET [In Stock]='" & NoOf & "' WHERE [Stock Code]=?"
                    Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
                    Settings.Cmd.Parameters.AddWithValue("?", "" & DtgInvDetails.Item("Stock Code", I).Value)
                    Settings.Cmd.ExecuteNonQuery()
                End If
                I += 1
            End While
        End If
        Settings.Con.Close()
        ' Marks the invoice as changed, though ChangeToEdit does nothing if the invoice is posted.
        ChangeToEdit()
L0:
        If Settings.Reader IsNot Nothing Then Settings.Reader.Close()
        If Settings.Con IsNot Nothing Then Settings.Con.Close()
    End Sub

    ''' <summary>
    ''' Treats LblTaxAmount's text as a number. With the label at 5 and USCanTax1 at 2.5, ticking
    ''' gives 7.5 and unticking gives 5 again. The other two tax boxes follow the same pattern, and
    ''' all three then call RecalculateItemsTax.
    ''' </summary>
    Private Sub ChkBoxState_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxTax1.CheckedChanged
        If ChkBoxTax1.Checked = True Then
            LblTaxAmount.Text += Val(Settings.USCanTax1)
        Else
            LblTaxAmount.Text -= Val(Settings.USCanTax1)
        End If
        RecalculateItemsTax()
    End Sub

    Private Sub ChkBoxCounty_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxTax2.CheckedChanged
        If ChkBoxTax2.Checked = True Then
            LblTaxAmount.Text += Val(Settings.USCanTax2)
        Else
            LblTaxAmount.Text -= Val(Settings.USCanTax2)
        End If
        RecalculateItemsTax()
    End Sub

    Private Sub ChkBoxCity_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxTax3.CheckedChanged
        If ChkBoxTax3.Checked = True Then
            LblTaxAmount.Text += Val(Settings.USCanTax3)
        Else
            LblTaxAmount.Text -= Val(Settings.USCanTax3)
        End If
        RecalculateItemsTax()
    End Sub

    ''' <summary>
    ''' Acts only when Settings.Country is "United States ($)". For any other country the caller has
    ''' already changed the label, but no rows are touched. The label value becomes
    ''' Settings.TaxBand1, which CalculateDtgSubTotal also uses for MinusVAT.
    ''' </summary>
    Public Sub RecalculateItemsTax()
        On Error Resume Next
        Dim I As Integer = 0
        Dim CountRows As Integer = DtgInvDetails.RowCount - 1
        If Settings.Country = "United States ($)" Then
            Settings.TaxBand1 = LblTaxAmount.Text
        Else
            Exit Sub
        End If
        ' Covers every row except the last. A VAT Percent of "0" copies the unit Sell into IncVAT.
        ' Any other value adds TaxBand1 to the unit Sell, so Sell 100 at 8.25 gives 108.25.
        While Not I = CountRows
            If DtgInvDetails.Item("VAT Percent", I).Value = "0" Then
                DtgInvDetails.Item("IncVAT", I).Value = DtgInvDetails.Rows(I).Cells("Sell").Value.ToString
            Else
                DtgInvDetails.Item("IncVAT", I).Value = FormatNumber(((DtgInvDetails.Rows(I).Cells("Sell").Value.ToString * Settings.TaxBand1 / 100) _
                                               + DtgInvDetails.Rows(I).Cells("Sell").Value.ToString), 2, , , )
            End If
            I += 1
        End While
        LblTaxAmount.Text = Settings.TaxBand1
        ' Only the row above the current cell gets its totals recalculated here. The grand total
        ' and GetTotals then run, and ChangeToEdit marks the invoice as changed.
        CalculateDtgSubTotal()
        CalculateDtgGrandTotal()
        GetTotals()
        ChangeToEdit()
    End Sub

    ''' <summary>
    ''' Only fills in the email tab; BtnSendEmail does the sending. A customer email address and an
    ''' invoice number are both required.
    ''' </summary>
    Private Sub BtnEmailCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEmailCust.Click
        If Settings.Useremail <> Nothing Then
            TxtFromEmail.Text = Settings.Useremail
        End If
        If TxtCustEmail.Text = Nothing Or TxtInvNo.Text = Nothing Then
            MsgBox("Missing email address or not a complete invoice" & vbCrLf & "This email was not sent", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' If no SMTP server is stored yet, the user is asked for one. Cancelling or leaving it
        ' blank returns an empty answer and stops the handler.
        If Settings.SMTP = Nothing Then
            Dim SmtpInputBox As Object = InputBox("Enter your email (SMTP) outgoing server address" & vbCrLf & _
                                                  vbCrLf & "For example:" & vbCrLf & "smtp.myisp.net", "SMTP Settings")
            If SmtpInputBox = Nothing Then
                Exit Sub
            End If
            ' The UPDATE has no WHERE clause, so every row of tbHouseKeeping gets the new server.
            ' Settings.SMTP is updated as well, so the prompt does not appear again this session.
            Settings.Sql = "UPDATE [tbHouseKeeping] SET [SMTP]=?"
            Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Cmd.Parameters.AddWithValue("?", "" & SmtpInputBox)
            Settings.Con.Open()
            Settings.Cmd.ExecuteNonQuery()
            Settings.Con.Close()
            Settings.SMTP = SmtpInputBox
        End If
        TxtSubject.Text = "Invoice number " & TxtInvNo.Text & ", Invoice date " & TxtInvDate.Text
        TxtBody.Text = "Hello," & vbCrLf & "Find attached is your invoice number " & TxtInvNo.Text & vbCrLf & vbNewLine & vbCrLf & vbNewLine & Settings.UrCompanyName
        ' Tab 7 holds the email fields. The send button is enabled only after the subject and body
        ' are filled in.
        TcInvDetails.SelectedIndex = 7
        BtnSendEmail.Enabled = True
        TxtFromEmail.Focus()
    End Sub

End Class

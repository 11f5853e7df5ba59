' Fills other forms from contact records in tbContacts. The four Fill methods each read at most
' one row from the shared Reader into FrmRMA or FrmFaults and then close Con, so Reader must
' already be running a contacts query on Con when they are called. The three button handlers open
' a new quote, invoice or purchase order form inside FrmMain and close this form. Each then looks
' up ConAccNo in tbContacts through the shared Con, Cmd and Reader and copies the row across.
' Finally it paints the header fields red for an on-stop account, or a colour of its own
' otherwise. OnStop applies the same red or green scheme to this form's own fields, driven by
' ChkBoxStop.
Imports System.Data.OleDb

Partial Public Class FrmContacts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When Reader has no further row, FrmRMA is left unchanged, but Con is still closed. On Error
    ''' Resume Next makes a missing column or a failed assignment skip only that line, so the form
    ''' can end up partly filled.
    ''' </summary>
    Public Sub FillCustRMA()
        On Error Resume Next
        If Reader.Read() = True Then
            FrmRMA.CustIdNo = Reader.Item("Id").ToString
            FrmRMA.TxtCustCompName.Text = Reader.Item("Company Name").ToString
            FrmRMA.TxtCustAccno.Text = Reader.Item("Account Number").ToString
            FrmRMA.TxtCustName.Text = Reader.Item("Contact Name").ToString
            FrmRMA.TxtCustAddress.Text = Reader.Item("Invoice Address").ToString
            FrmRMA.TxtCustPostCode.Text = Reader.Item("Invoice PostCode").ToString
            FrmRMA.TxtCustTelephone.Text = Reader.Item("Telephone").ToString
            FrmRMA.TxtCustFax.Text = Reader.Item("Fax").ToString
        End If
        Con.Close()
    End Sub

    ''' <summary>
    ''' Same pattern as FillCustRMA, but for the supplier half of FrmRMA and SuppIdNo. Each call
    ''' reads the next row and then closes Con, which ends the reader, so filling both halves needs
    ''' a new query before each call.
    ''' </summary>
    Public Sub FillSuppRMA()
        On Error Resume Next
        If Reader.Read() = True Then
            FrmRMA.SuppIdNo = Reader.Item("Id").ToString
            FrmRMA.TxtSuppCompName.Text = Reader.Item("Company Name").ToString
            FrmRMA.TxtSuppAccno.Text = Reader.Item("Account Number").ToString
            FrmRMA.TxtSuppName.Text = Reader.Item("Contact Name").ToString
            FrmRMA.TxtSuppAddress.Text = Reader.Item("Invoice Address").ToString
            FrmRMA.TxtSuppPostCode.Text = Reader.Item("Invoice PostCode").ToString
            FrmRMA.TxtSuppTelephone.Text = Reader.Item("Telephone").ToString
            FrmRMA.TxtSuppFax.Text = Reader.Item("Fax").ToString
        End If
        Con.Close()
    End Sub
    ''' <summary>
    ''' Only the company name is shown on FrmFaults. The Id, account number and telephone are kept
    ''' in ConIdNo, ConAccNo and ConTelNo.
    ''' </summary>
    Public Sub FillCustFault()
        On Error Resume Next
        If Reader.Read() = True Then
            FrmFaults.ConIdNo = Reader.Item("Id").ToString
            FrmFaults.TxtCustCompName.Text = Reader.Item("Company Name").ToString
            FrmFaults.ConAccNo = Reader.Item("Account Number").ToString
            FrmFaults.ConTelNo = Reader.Item("Telephone").ToString
        End If
        Con.Close()
    End Sub
    ''' <summary>
    ''' Fills the allocated-to side of FrmFaults, keeping the Id and account number in AllocIdNo and
    ''' AllocAccNo. When no row is read, they keep their previous values.
    ''' </summary>
    Public Sub FillAllocToFault()
        On Error Resume Next
        If Reader.Read() = True Then
            FrmFaults.AllocIdNo = Reader.Item("Id").ToString
            FrmFaults.TxtAllocTo.Text = Reader.Item("Company Name").ToString
            FrmFaults.AllocAccNo = Reader.Item("Account Number").ToString
        End If
        Con.Close()
    End Sub






    Private Sub BtnNewQuo_Click(sender As System.Object, e As System.EventArgs) Handles BtnNewQuo.Click

        ' In VB, comparing a String with Nothing is also true for an empty string, so a blank
        ' account box stops here too.
        If TxtCustAccNo.Text = Nothing Then
            MsgBox("Select a customer before pressing this button", MsgBoxStyle.Information)

        Else
            Dim StopCust As Object
            Dim NewQuoPage As New FrmQuote
            NewQuoPage.MdiParent = FrmMain
            NewQuoPage.Show()
            ' Closing this form does not end the handler. Everything below still runs, and it
            ' still reads ConAccNo from this instance.
            Me.Close()
            ' CreateANewQuote runs before the customer fields are filled, so anything it puts in
            ' those fields is overwritten below when a row is found.
            NewQuoPage.CreateANewQuote()
            'Instructions to get information for that customer from tbContacts and place in NewQuoPage
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            Sql = "SELECT * FROM tbContacts Where [Account Number]=?"
            Cmd = New OleDbCommand(Sql, Con)
            ' OleDb binds parameters by position, so the "?" name is never matched against the
            ' SQL. "" & ConAccNo sends an empty string instead of Nothing.
            Cmd.Parameters.AddWithValue("?", "" & ConAccNo)
            Con.Open()
            ' CloseConnection makes closing the reader close Con as well; Con.Close below closes
            ' it directly in any case.
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            ' StopCust stays Nothing when no row matches. In the late-bound comparison with True
            ' below, Nothing counts as False, so the normal colour branch runs.
            StopCust = Nothing
            If Reader.Read() = True Then
                ' ConIDNo, AccNo, CustNotes, TAXExempt, PopupNotes and CustCountry are written
                ' through the FrmQuote name rather than NewQuoPage. The notes popups further down
                ' read PopupNotes and CustNotes the same way.
                FrmQuote.ConIDNo = Reader.Item("Id").ToString
                NewQuoPage.TxtCustAccno.Text = Reader.Item("Account Number").ToString
                FrmQuote.AccNo = Reader.Item("Account Number").ToString
                NewQuoPage.TxtCustCompName.Text = Reader.Item("Company Name").ToString
                NewQuoPage.TxtCustName.Text = Reader.Item("Contact Name").ToString
                NewQuoPage.TxtCustAddress.Text = Reader.Item("Invoice Address").ToString
                NewQuoPage.TxtCustPostCode.Text = Reader.Item("Invoice PostCode").ToString
                NewQuoPage.TxtCustTelephone.Text = Reader.Item("Telephone").ToString
                NewQuoPage.TxtCustFax.Text = Reader.Item("Fax").ToString
                NewQuoPage.TxtCustEmail.Text = Reader.Item("Email Address").ToString
                FrmQuote.CustNotes.Text = Reader.Item("Notes").ToString
                NewQuoPage.CmbBoxBand.Text = Reader.Item("SellNum").ToString
                ' When Credit Limit holds no number, the label is left as it was. "{0:c}" formats
                ' it as currency in the current culture, for example 1500 becomes "£1,500.00" under
                ' en-GB.
                Dim CredLim As Double
                If Double.TryParse(Reader("Credit Limit").ToString, CredLim) Then NewQuoPage.LblCredLim.Text = String.Format("{0:c}", CredLim).ToString
                FrmQuote.TAXExempt = Reader.Item("TAX Exempt").ToString
                ' Checked is given a string, which VB converts to Boolean. "True", "False" and
                ' numeric text such as "0" or "-1" convert; other text, including an empty string,
                ' raises an InvalidCastException here.
                FrmQuote.PopupNotes.Checked = Reader.Item("Popup Notes").ToString
                NewQuoPage.ChkBoxTax1.Checked = Reader.Item("TAX RATE 1").ToString
                NewQuoPage.ChkBoxTax2.Checked = Reader.Item("TAX RATE 2").ToString
                NewQuoPage.ChkBoxTax3.Checked = Reader.Item("TAX RATE 3").ToString
                ' On Stop is kept as text, for example "True", in an Object and is only converted
                ' when it is compared with True below.
                StopCust = Reader.Item("On Stop").ToString
                FrmQuote.CustCountry = Reader.Item("Country").ToString
            End If
            Con.Close()
            ' The tax group box is hidden whatever the country, but the ticks read above still
            ' feed the TaxBand1 sum.
            NewQuoPage.GrpBoxTax.Visible = False
            If Settings.Country = "United States ($)" Then
                ' The house rates of the taxes ticked for this customer, e.g. 6.25 and 1 give a
                ' TaxBand1 of 7.25. This sum is only made when the country setting is exactly
                ' "United States ($)".
                Settings.TaxBand1 = If(NewQuoPage.ChkBoxTax1.Checked, Val(Settings.USCanTax1), 0) + If(NewQuoPage.ChkBoxTax2.Checked, Val(Settings.USCanTax2), 0) + If(NewQuoPage.ChkBoxTax3.Checked, Val(Settings.USCanTax3), 0)
            End If

            ' CustPreInv runs after TaxBand1 has been recalculated, so under the US setting any
            ' read of TaxBand1 inside it sees this customer's rate.
            NewQuoPage.CustPreInv()
            ' From here on, any error moves on to the next line. A SellNum position that the combo
            ' box lacks therefore leaves it with no selection instead of stopping the handler.
            On Error Resume Next
            ' SellNum "0", "1" or "2" becomes the matching list position; any other value stays as
            ' typed text. The three tests run in order on the live Text, and selecting an item
            ' replaces Text with that item's caption. For example, if item 0's caption were "1",
            ' the next test would move the selection to index 1.
            If NewQuoPage.CmbBoxBand.Text = "0" Then
                NewQuoPage.CmbBoxBand.Text = Nothing
                NewQuoPage.CmbBoxBand.SelectedIndex = 0
            End If
            If NewQuoPage.CmbBoxBand.Text = "1" Then
                NewQuoPage.CmbBoxBand.Text = Nothing
                NewQuoPage.CmbBoxBand.SelectedIndex = 1
            End If
            If NewQuoPage.CmbBoxBand.Text = "2" Then
                NewQuoPage.CmbBoxBand.Text = Nothing
                NewQuoPage.CmbBoxBand.SelectedIndex = 2
            End If

            ' CheckCredLim runs before LblInfo is set, so if it also writes that label, "CUSTOMER
            ' ON STOP" is the text that remains.
            If StopCust = True Then
                NewQuoPage.TxtCustAccno.BackColor = Color.Red
                NewQuoPage.TxtCustCompName.BackColor = Color.Red
                NewQuoPage.TxtCustName.BackColor = Color.Red
                NewQuoPage.TxtCustAddress.BackColor = Color.Red
                NewQuoPage.TxtCustPostCode.BackColor = Color.Red
                NewQuoPage.TxtQuoNo.BackColor = Color.Red
                NewQuoPage.TxtQuoDate.BackColor = Color.Red
                NewQuoPage.TxtCustTelephone.BackColor = Color.Red
                NewQuoPage.TxtCustFax.BackColor = Color.Red
                NewQuoPage.TxtCustEmail.BackColor = Color.Red
                NewQuoPage.CmbBoxBand.BackColor = Color.Red
                NewQuoPage.CmbBoxStatus.BackColor = Color.Red
                NewQuoPage.TxtCustPo.BackColor = Color.Red
                NewQuoPage.TxtToWhere.BackColor = Color.Red
                NewQuoPage.CheckCredLim()
                NewQuoPage.LblInfo.ForeColor = Color.Red
                NewQuoPage.LblInfo.Text = ("CUSTOMER ON STOP")

            Else
                ' Only TxtCustAccno's colour is tested, standing for the whole header. On this
                ' path the notes popup is shown here, and Exit Sub skips the popup at the end, so
                ' the notes appear only once.
                If NewQuoPage.TxtCustAccno.BackColor = Color.FromArgb(255, 255, 192) Then
                    'don't change the color of the backcolor for that customer
                    NewQuoPage.CheckCredLim()
                    'Check if Customer Notes popup checkbox is checked and if so show notes
                    If FrmQuote.PopupNotes.Checked = True Then
                        MsgBox(FrmQuote.CustNotes.Text, MsgBoxStyle.Information, "Customer Notes for:- " & NewQuoPage.TxtCustCompName.Text & ".")
                    End If
                    Exit Sub
                Else
                    ' Every header field is painted pale yellow, and control then falls through to
                    ' the notes popup after the If.
                    NewQuoPage.TxtCustAccno.BackColor = Color.FromArgb(255, 255, 192)
                    NewQuoPage.TxtCustCompName.BackColor = Color.FromArgb(255, 255, 192)
                    NewQuoPage.TxtCustName.BackColor = Color.FromArgb(255, 255, 192)
                    NewQuoPage.TxtCustAddress.BackColor = Color.FromArgb(255, 255, 192)
                    NewQuoPage.TxtCustPostCode.BackColor = Color.FromArgb(255, 255, 192)
                    NewQuoPage.TxtQuoNo.BackColor = Color.FromArgb(255, 255, 192)
                    NewQuoPage.TxtQuoDate.BackColor = Color.FromArgb(255, 255, 192)
                    NewQuoPage.TxtCustTelephone.BackColor = Color.FromArgb(255, 255, 192)
                    NewQuoPage.TxtCustFax.BackColor = Color.FromArgb(255, 255, 192)
                    NewQuoPage.TxtCustEmail.BackColor = Color.FromArgb(255, 255, 192)
                    NewQuoPage.CmbBoxBand.BackColor = Color.FromArgb(255, 255, 192)
                    NewQuoPage.CmbBoxStatus.BackColor = Color.FromArgb(255, 255, 192)
                    NewQuoPage.TxtCustPo.BackColor = Color.FromArgb(255, 255, 192)
                    NewQuoPage.TxtToWhere.BackColor = Color.FromArgb(255, 255, 192)
                    NewQuoPage.CheckCredLim()
                End If
            End If
            'Check if Customer Notes popup checkbox is checked and if so show notes
            If FrmQuote.PopupNotes.Checked = True Then
                ' This is reached on the on-stop path and after the repaint, and the early-exit
                ' path never gets here, so the notes are shown at most once per click.
                MsgBox(FrmQuote.CustNotes.Text, MsgBoxStyle.Information, "Customer Notes for:- " & NewQuoPage.TxtCustCompName.Text & ".")
            End If

        End If
    End Sub

    Private Sub BtnNewInv_Click(sender As System.Object, e As System.EventArgs) Handles BtnNewInv.Click
        ' Unlike the quote handler, errors are ignored from the start, so a failed conversion
        ' anywhere in the row copy just skips that line.
        On Error Resume Next
        If TxtCustAccNo.Text = Nothing Then
            MsgBox("Select a customer before pressing this button", MsgBoxStyle.Information)

        Else
            Dim StopCust As Object
            Dim NewInvPage As New FrmInvoice
            NewInvPage.MdiParent = FrmMain
            NewInvPage.Show()
            ' As with quotes, the handler keeps running after Close and uses ConAccNo from this
            ' instance.
            Me.Close()
            NewInvPage.CreateANewInvoice()
            'Instructions to get information for that customer from tbContacts and place in NewInvPage
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            Sql = "SELECT * FROM tbContacts Where [Account Number]=?"
            Cmd = New OleDbCommand(Sql, Con)
            ' The same positional parameter and empty-string conversion as in the quote lookup.
            Cmd.Parameters.AddWithValue("?", "" & ConAccNo)
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            StopCust = Nothing
            If Reader.Read() = True Then
                ' ConIDNo, AccNo, CustNotes, TAXExempt, PopupNotes and CustCountry go through the
                ' FrmInvoice name, and the popups below read them the same way.
                FrmInvoice.ConIDNo = Reader.Item("Id").ToString
                NewInvPage.TxtCustAccno.Text = Reader.Item("Account Number").ToString
                FrmInvoice.AccNo = Reader.Item("Account Number").ToString
                NewInvPage.TxtCustCompName.Text = Reader.Item("Company Name").ToString
                NewInvPage.TxtCustName.Text = Reader.Item("Contact Name").ToString
                NewInvPage.TxtCustAddress.Text = Reader.Item("Invoice Address").ToString
                NewInvPage.TxtCustPostCode.Text = Reader.Item("Invoice PostCode").ToString
                ' The delivery company and contact start as the invoice ones and are replaced by
                ' the Delivery Company Name and Delivery Contact Name reads below. If one of those
                ' reads fails, the invoice value stays, but an empty column still overwrites it
                ' with an empty string.
                NewInvPage.TxtCustDelCompName.Text = Reader.Item("Company Name").ToString
                NewInvPage.TxtCustDelName.Text = Reader.Item("Contact Name").ToString
                NewInvPage.TxtCustDelAddress.Text = Reader.Item("Delivery Address").ToString
                NewInvPage.TxtCustDelPostCode.Text = Reader.Item("Delivery PostCode").ToString
                NewInvPage.TxtCustTelephone.Text = Reader.Item("Telephone").ToString
                NewInvPage.TxtCustFax.Text = Reader.Item("Fax").ToString
                NewInvPage.TxtCustEmail.Text = Reader.Item("Email Address").ToString
                FrmInvoice.CustNotes.Text = Reader.Item("Notes").ToString
                NewInvPage.CmbBoxBand.Text = Reader.Item("SellNum").ToString
                ' Double.Parse needs Credit Limit to convert to a number. A DBNull or non-numeric
                ' value raises an error, which is skipped, so the label keeps its previous text.
                ' For example, 250 shows as "£250.00" under en-GB.
                NewInvPage.LblCredLim.Text = String.Format("{0:c}", Double.Parse(Reader("Credit Limit"))).ToString
                FrmInvoice.TAXExempt = Reader.Item("TAX Exempt").ToString
                FrmInvoice.PopupNotes.Checked = Reader.Item("Popup Notes").ToString
                NewInvPage.ChkBoxTax1.Checked = Reader.Item("TAX RATE 1").ToString
                NewInvPage.ChkBoxTax2.Checked = Reader.Item("TAX RATE 2").ToString
                NewInvPage.ChkBoxTax3.Checked = Reader.Item("TAX RATE 3").ToString
                ' When the On Stop read fails, StopCust stays Nothing and the account is treated
                ' as not on stop.
                StopCust = Reader.Item("On Stop").ToString
                NewInvPage.TxtCustDelCompName.Text = Reader.Item("Delivery Company Name").ToString
                NewInvPage.TxtCustDelName.Text = Reader.Item("Delivery Contact Name").ToString
                NewInvPage.TxtCustDelTelephone.Text = Reader.Item("Delivery Telephone").ToString
                NewInvPage.TxtCustDelEmail.Text = Reader.Item("Delivery Email Address").ToString
                FrmInvoice.CustCountry = Reader.Item("Country").ToString


            End If
            Con.Close()
            NewInvPage.GrpBoxTax.Visible = False
            If Settings.Country = "United States ($)" Then
                ' The same house-rate sum as in the quote handler, taken from NewInvPage's tax
                ' ticks.
                Settings.TaxBand1 = If(NewInvPage.ChkBoxTax1.Checked, Val(Settings.USCanTax1), 0) + If(NewInvPage.ChkBoxTax2.Checked, Val(Settings.USCanTax2), 0) + If(NewInvPage.ChkBoxTax3.Checked, Val(Settings.USCanTax3), 0)
            End If

            NewInvPage.CustPreInv()
            On Error Resume Next
            ' The same in-order SellNum-to-position mapping as for quotes. An out-of-range
            ' position is skipped by the error setting.
            If NewInvPage.CmbBoxBand.Text = "0" Then
                NewInvPage.CmbBoxBand.Text = Nothing
                NewInvPage.CmbBoxBand.SelectedIndex = 0
            End If
            If NewInvPage.CmbBoxBand.Text = "1" Then
                NewInvPage.CmbBoxBand.Text = Nothing
                NewInvPage.CmbBoxBand.SelectedIndex = 1
            End If
            If NewInvPage.CmbBoxBand.Text = "2" Then
                NewInvPage.CmbBoxBand.Text = Nothing
                NewInvPage.CmbBoxBand.SelectedIndex = 2
            End If

            ' For invoices, the reference and from-where boxes are painted instead of the quote's
            ' status and to-where boxes.
            If StopCust = True Then
                NewInvPage.TxtCustAccno.BackColor = Color.Red
                NewInvPage.TxtCustCompName.BackColor = Color.Red
                NewInvPage.TxtCustName.BackColor = Color.Red
                NewInvPage.TxtCustAddress.BackColor = Color.Red
                NewInvPage.TxtCustPostCode.BackColor = Color.Red
                NewInvPage.TxtInvNo.BackColor = Color.Red
                NewInvPage.TxtInvDate.BackColor = Color.Red
                NewInvPage.TxtCustTelephone.BackColor = Color.Red
                NewInvPage.TxtCustFax.BackColor = Color.Red
                NewInvPage.TxtCustEmail.BackColor = Color.Red
                NewInvPage.CmbBoxBand.BackColor = Color.Red
                NewInvPage.TxtCustPo.BackColor = Color.Red
                NewInvPage.TxtCustRef.BackColor = Color.Red
                NewInvPage.TxtFromWhere.BackColor = Color.Red
                NewInvPage.CheckCredLim()
                NewInvPage.LblInfo.ForeColor = Color.Red
                NewInvPage.LblInfo.Text = ("CUSTOMER ON STOP")

            Else
                'On Form_Load event for NewInvPage change the colour of the backcolor so people know it has been activated
                If NewInvPage.TxtCustAccno.BackColor = Color.PowderBlue Then
                    'don't change the color of the backcolor for that customer
                    NewInvPage.CheckCredLim()
                    'Check if Customer Notes popup checkbox is checked and if so show notes
                    If FrmInvoice.PopupNotes.Checked = True Then
                        MsgBox(FrmInvoice.CustNotes.Text, MsgBoxStyle.Information, "Customer Notes for:- " & NewInvPage.TxtCustCompName.Text & ".")
                    End If
                    Exit Sub
                Else
                    ' Once repainted, control falls through to the single notes popup after the
                    ' If.
                    NewInvPage.TxtCustAccno.BackColor = Color.PowderBlue
                    NewInvPage.TxtCustCompName.BackColor = Color.PowderBlue
                    NewInvPage.TxtCustName.BackColor = Color.PowderBlue
                    NewInvPage.TxtCustAddress.BackColor = Color.PowderBlue
                    NewInvPage.TxtCustPostCode.BackColor = Color.PowderBlue
                    NewInvPage.TxtInvNo.BackColor = Color.PowderBlue
                    NewInvPage.TxtInvDate.BackColor = Color.PowderBlue
                    NewInvPage.TxtCustTelephone.BackColor = Color.PowderBlue
                    NewInvPage.TxtCustFax.BackColor = Color.PowderBlue
                    NewInvPage.TxtCustEmail.BackColor = Color.PowderBlue
                    NewInvPage.CmbBoxBand.BackColor = Color.PowderBlue
                    NewInvPage.TxtCustPo.BackColor = Color.PowderBlue
                    NewInvPage.TxtCustRef.BackColor = Color.PowderBlue
                    NewInvPage.TxtFromWhere.BackColor = Color.PowderBlue
                    NewInvPage.CheckCredLim()
                End If
            End If
            'Check if Customer Notes popup checkbox is checked and if so show notes
            If FrmInvoice.PopupNotes.Checked = True Then
                ' This is skipped on the PowderBlue early-exit path, which has already shown the
                ' notes.
                MsgBox(FrmInvoice.CustNotes.Text, MsgBoxStyle.Information, "Customer Notes for:- " & NewInvPage.TxtCustCompName.Text & ".")
            End If
        End If
    End Sub

    Private Sub BtnNewPO_Click(sender As System.Object, e As System.EventArgs) Handles BtnNewPO.Click
        ' A blank or Nothing supplier box both count as empty here.
        If TxtSuppAccNo.Text = Nothing Then
            MsgBox("Select a supplier before pressing this button", MsgBoxStyle.Information)

        Else
            Dim StopCust As Object
            Dim NewPOPage As New FrmPO
            NewPOPage.MdiParent = FrmMain
            NewPOPage.Show()
            Me.Close()
            NewPOPage.CreateANewPO()
            'Instructions to get information for that supplier from tbContacts and place in NewPOPage
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            Sql = "SELECT * FROM tbContacts Where [Account Number]=?"
            Cmd = New OleDbCommand(Sql, Con)
            ' The lookup key is ConAccNo, as in the other two handlers, not the TxtSuppAccNo text
            ' tested above.
            Cmd.Parameters.AddWithValue("?", "" & ConAccNo)
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            StopCust = Nothing
            ' No notes, tax or band fields are read for a supplier.
            If Reader.Read() = True Then
                FrmPO.ConIDNo = Reader.Item("Id").ToString
                NewPOPage.TxtSuppAccno.Text = Reader.Item("Account Number").ToString
                FrmPO.AccNo = Reader.Item("Account Number").ToString
                NewPOPage.TxtSuppCompName.Text = Reader.Item("Company Name").ToString
                NewPOPage.TxtSuppName.Text = Reader.Item("Contact Name").ToString
                NewPOPage.TxtSuppAddress.Text = Reader.Item("Invoice Address").ToString
                NewPOPage.TxtSuppPostCode.Text = Reader.Item("Invoice PostCode").ToString
                NewPOPage.TxtSuppTelephone.Text = Reader.Item("Telephone").ToString
                NewPOPage.TxtSuppFax.Text = Reader.Item("Fax").ToString
                NewPOPage.TxtSuppEmail.Text = Reader.Item("Email Address").ToString
                Dim CredLim As Double
                ' TryParse leaves the label unchanged when the limit is blank or non-numeric.
                If Double.TryParse(Reader("Credit Limit").ToString, CredLim) Then NewPOPage.LblCredLim.Text = String.Format("{0:c}", CredLim).ToString
                ' With no error handling in this handler, a failed read here propagates instead of
                ' being skipped.
                StopCust = Reader.Item("On Stop").ToString

            End If
            Con.Close()
            'Find the next PO number using the database
            NewPOPage.YourPrePO()
            ' Focus moves to the details grid after YourPrePO and before the colours are applied.
            NewPOPage.DtgPODetails.Focus()


            ' An On Stop text that does not convert to Boolean raises an error here. Suppliers get
            ' no LblInfo warning and no credit check.
            If StopCust = True Then
                NewPOPage.TxtSuppAccno.BackColor = Color.Red
                NewPOPage.TxtSuppCompName.BackColor = Color.Red
                NewPOPage.TxtSuppName.BackColor = Color.Red
                NewPOPage.TxtSuppAddress.BackColor = Color.Red
                NewPOPage.TxtSuppPostCode.BackColor = Color.Red
                NewPOPage.TxtPONo.BackColor = Color.Red
                NewPOPage.TxtPODate.BackColor = Color.Red
                NewPOPage.TxtSuppTelephone.BackColor = Color.Red
                NewPOPage.TxtSuppFax.BackColor = Color.Red
                NewPOPage.TxtSuppEmail.BackColor = Color.Red
            Else
                ' Exit Sub here has the same effect as falling through, because nothing follows
                ' the If.
                If NewPOPage.TxtSuppAccno.BackColor = Color.FromArgb(251, 214, 254) Then
                    'don't change the color of the backcolor for that supplier
                    Exit Sub
                Else
                    NewPOPage.TxtSuppAccno.BackColor = Color.FromArgb(251, 214, 254)
                    NewPOPage.TxtSuppCompName.BackColor = Color.FromArgb(251, 214, 254)
                    NewPOPage.TxtSuppName.BackColor = Color.FromArgb(251, 214, 254)
                    NewPOPage.TxtSuppAddress.BackColor = Color.FromArgb(251, 214, 254)
                    NewPOPage.TxtSuppPostCode.BackColor = Color.FromArgb(251, 214, 254)
                    NewPOPage.TxtPONo.BackColor = Color.FromArgb(251, 214, 254)
                    NewPOPage.TxtPODate.BackColor = Color.FromArgb(251, 214, 254)
                    NewPOPage.TxtSuppTelephone.BackColor = Color.FromArgb(251, 214, 254)
                    NewPOPage.TxtSuppFax.BackColor = Color.FromArgb(251, 214, 254)
                    NewPOPage.TxtSuppEmail.BackColor = Color.FromArgb(251, 214, 254)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only TxtCustAccNo's colour decides whether to repaint, so the nineteen fields are expected
    ''' to share one colour. For example, unticking after a red display repaints all of them pale
    ''' green.
    ''' </summary>
    Public Sub OnStop()

        If ChkBoxStop.Checked = True Then
            TxtCustAccNo.BackColor = Color.Red
            TxtCustCompName.BackColor = Color.Red
            TxtCustName.BackColor = Color.Red
            TxtCustAddress.BackColor = Color.Red
            TxtCustPostCode.BackColor = Color.Red
            TxtCustTelephone.BackColor = Color.Red
            TxtCustFax.BackColor = Color.Red
            TxtCustMobile.BackColor = Color.Red
            TxtDateCreated.BackColor = Color.Red
            TxtCustDirectLine.BackColor = Color.Red
            TxtCustEmail.BackColor = Color.Red
            TxtCustWeb.BackColor = Color.Red
            CmbBoxBand.BackColor = Color.Red
            TxtSecurityIDNo.BackColor = Color.Red
            CmbBoxCustSource.BackColor = Color.Red
            CmbBoxCountry.BackColor = Color.Red
            TxtUserInfo1.BackColor = Color.Red
            RTBCustNotes.BackColor = Color.Red
            TxtCredLim.BackColor = Color.Red

        Else
            ' Already green means every field is taken to be green already, so nothing is
            ' repainted.
            If TxtCustAccNo.BackColor = Color.FromArgb(192, 255, 192) Then
                'don't change the color of the backcolor for that customer
                Exit Sub

            Else
                ' This branch is reached from red or from any other starting colour, and it sets
                ' all nineteen fields together.
                TxtCustAccNo.BackColor = Color.FromArgb(192, 255, 192)
                TxtCustCompName.BackColor = Color.FromArgb(192, 255, 192)
                TxtCustName.BackColor = Color.FromArgb(192, 255, 192)
                TxtCustAddress.BackColor = Color.FromArgb(192, 255, 192)
                TxtCustPostCode.BackColor = Color.FromArgb(192, 255, 192)
                TxtCustTelephone.BackColor = Color.FromArgb(192, 255, 192)
                TxtCustFax.BackColor = Color.FromArgb(192, 255, 192)
                TxtCustMobile.BackColor = Color.FromArgb(192, 255, 192)
                TxtDateCreated.BackColor = Color.FromArgb(192, 255, 192)
                TxtCustDirectLine.BackColor = Color.FromArgb(192, 255, 192)
                TxtCustEmail.BackColor = Color.FromArgb(192, 255, 192)
                TxtCustWeb.BackColor = Color.FromArgb(192, 255, 192)
                CmbBoxBand.BackColor = Color.FromArgb(192, 255, 192)
                TxtSecurityIDNo.BackColor = Color.FromArgb(192, 255, 192)
                CmbBoxCustSource.BackColor = Color.FromArgb(192, 255, 192)
                CmbBoxCountry.BackColor = Color.FromArgb(192, 255, 192)
                TxtUserInfo1.BackColor = Color.FromArgb(192, 255, 192)
                RTBCustNotes.BackColor = Color.FromArgb(192, 255, 192)
                TxtCredLim.BackColor = Color.FromArgb(192, 255, 192)
            End If
        End If
    End Sub
End Class

' Loads the RMA list, starts new RMAs and looks up a serial number's purchase order and invoice to
' fill the form. A serial search reads the PO table, then the invoice table, then the invoice's
' line for the entered stock code to get cost and sell. The Search button then runs a warranty
' check, which flashes a red label by timer when the invoice date is at least a year old. The
' contact ids found are kept in shared fields, so every instance of the form sees the same values.
Option Explicit On
Imports System.ComponentModel
Imports System.Data.OleDb

Partial Public Class FrmRMA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared across all instances. Set to "0" for a new RMA and to the ContactId of the matched PO
    ''' row by a serial search.
    ''' </summary>
    Public Shared SuppIdNo As String = Nothing
    ''' <summary>
    ''' Same as SuppIdNo, but taken from the ContactId of the matched invoice row.
    ''' </summary>
    Public Shared CustIdNo As String = Nothing

    ''' <summary>
    ''' Besides hiding the form, clears the RMA toolbar button's checked state on FrmMain and has
    ''' FrmMain refresh its active child handling.
    ''' </summary>
    Private Sub FrmRMA_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Hide()
        FrmMain.TSBRMA.CheckState = CheckState.Unchecked
        FrmMain.Current_ActiveMdiChild()
        System.GC.Collect()
        ' Under Mono, libgdiplus breaks when fonts are released on the finalizer thread while the UI thread draws.
        System.GC.WaitForPendingFinalizers()
    End Sub

    ''' <summary>
    ''' The country setting chooses the US wording ("Zip Code", "Vendor") or the other wording
    ''' ("Post Code", "Supplier RMA No") for the labels and the third details tab.
    ''' </summary>
    Private Sub FrmRMA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Settings.Country = "United States ($)" = True Then
            LblCustPostZip.Text = "Zip Code:"
            LblSuppPostZip.Text = "Zip Code:"
            TcRMADetails.TabPages.Item(2).Text = "Vendor"
            LblRMANo.Text = "Vendor RMA No:"
        Else
            If Settings.Country = "United States ($)" = True Then
                TcRMADetails.TabPages.Item(2).Text = "Vendor"
                LblRMANo.Text = "Vendor RMA No:"
            End If
            LblCustPostZip.Text = "Post Code:"
            LblSuppPostZip.Text = "Post Code:"
            LblRMANo.Text = "Supplier RMA No:"
        End If
        ' Both tax labels take the first tax band's name, so a band named VAT shows as "Ex VAT:".
        Me.LblSuppTaxName.Text = "Ex " & Settings.TaxBand1Name + ":"
        Me.LblCustTaxName.Text = "Ex " & Settings.TaxBand1Name + ":"
        CmbBoxFilters.SelectedIndex = 0
        LblInfo.Text = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from whatever SQL FilterRMABy holds. That result must include the columns
    ''' Id, RMA Number, Accepted Date, Overview, Status and Customer Company Name, or the column
    ''' lookups below throw.
    ''' </summary>
    Public Sub Load_RMAList()
        Dim TableRMAList As New DataTable
        ' Replaces the shared Settings.Con with a new Jet connection to the configured database
        ' file.
        Settings.Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Dim RMADtAd As New OleDbDataAdapter("" & FilterRMABy & "", Settings.Con)
        ' Fill opens and closes the connection itself, so no explicit Open or Close is needed
        ' here.
        RMADtAd.Fill(TableRMAList)
        DtgRMAList.DataSource = TableRMAList
        DtgRMAList.Columns.Item("Id").Visible = False
        DtgRMAList.Columns.Item("RMA Number").HeaderText = "RMA No"
        DtgRMAList.Columns.Item("RMA Number").Width = "65"
        DtgRMAList.Columns.Item("Accepted Date").HeaderText = "Date"
        DtgRMAList.Columns.Item("Accepted Date").Width = "80"
        DtgRMAList.Columns.Item("Overview").HeaderText = "Fault Description"
        DtgRMAList.Columns.Item("Overview").Width = "300"
        DtgRMAList.Columns.Item("Status").Width = "130"
        DtgRMAList.Columns.Item("Customer Company Name").HeaderText = "Comp / Cust"
        DtgRMAList.Columns.Item("Customer Company Name").Width = "150"

        If Settings.AltDTGColours = True Then
            DtgRMAList.AlternatingRowsDefaultCellStyle.BackColor = Color.Linen
        Else
            DtgRMAList.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' ClearItemInfo runs first, so the defaults below are written into emptied fields.
    ''' </summary>
    Private Sub BtnNewRMA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNewRMA.Click
        'This will allow the user to create a new RMA
        ClearItemInfo()

        BtnCanSavRMA.Enabled = True
        BtnSaveRMA.Enabled = True

        BtnCustContacts.Enabled = True
        BtnSuppContacts.Enabled = True

        LblRMADate.Text = Date.Today
        LblRMATime.Text = Date.Now.ToShortTimeString
        LblRMACreator.Text = Settings.Username

        ' "0" stands for no linked customer or supplier contact, until a serial search sets these
        ' ids.
        CustIdNo = "0"
        TxtInvNo.Text = "0"
        ' Formatting a string with "{0:d}" leaves it unchanged, so the box gets the literal
        ' 01/01/1000. If the warranty check reads it, the date plus one year is 1001, which is
        ' long past, so the item shows as out of warranty.
        TxtInvDate.Text = String.Format("{0:d}", "01/01/1000").ToString
        TxtSell.Text = String.Format("{0:c}", 0.0).ToString

        SuppIdNo = "0"
        TxtPONo.Text = "0"
        TxtPODate.Text = String.Format("{0:d}", "01/01/1000").ToString
        TxtCost.Text = String.Format("{0:c}", 0.0).ToString

        ' Random.Next excludes the upper bound, so the reference is "CRN-" plus a seven-digit
        ' number from 1000000 to 9999998. The number is not checked against existing references.
        Dim R As New Random
        TxtYourRef.Text = "CRN-" & R.Next(1000000, 9999999)

        ' Switches to the second tab and puts the cursor in the short description box.
        TcRMA.SelectedIndex = 1
        TxtShortDesc.Focus()
    End Sub

    ''' <summary>
    ''' The warranty check runs even when FindInformation exits early. It then reads whatever the
    ''' invoice date box already holds.
    ''' </summary>
    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        FindInformation()
        ChkInvDate()
    End Sub

    ''' <summary>
    ''' Enter runs only the search. The warranty check runs only from the Search button.
    ''' </summary>
    Private Sub TxtSerialNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSerialNo.KeyUp
        ' The prompt text in the box is not searched.
        If TxtSerialNo.Text = "- Now Serial Number -" Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            FindInformation()
        End If
    End Sub

    ''' <summary>
    ''' The PO and invoice halves run one after the other. A PO miss only shows a message and goes
    ''' on, but an invoice miss shows a message and exits.
    ''' </summary>
    Public Sub FindInformation()
        ' Any runtime error skips to the next statement. A failed read or a bad conversion
        ' therefore leaves that box unchanged and the search carries on.
        On Error Resume Next

        If TxtStkCode.Text = Nothing Then
            MsgBox("Please fill in stock code", MsgBoxStyle.Critical)
            Exit Sub
        End If
        'ITEM FROM PO
        Dim Serials As String = ""
        ' Cleared first so that stale ids from an earlier search can't survive a miss.
        InvIdNo = Nothing
        POIdNo = Nothing
        Sql = "SELECT * FROM [tbPO] WHERE [Serial Numbers] LIKE ?"
        Cmd = New OleDbCommand(Sql, Con)
        ' Inside a Jet LIKE pattern a bracket opens a character list, so the opening bracket is
        ' written as the list "[[]" to match the literal "[serial]" form.
        Cmd.Parameters.AddWithValue("?", "%[[]" & TxtSerialNo.Text & "]%")
        Con.Open()
        ' CloseConnection closes Con when the reader closes. Only the first matching row is read.
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Serials = Reader.Item("Serial Numbers").ToString
        End If
        Con.Close()
        ' The LIKE match is confirmed by an exact "[serial]" substring test. Only after that is
        ' the same command run again to read the full row, since the first reader already used up
        ' the connection.
        If Serials.Contains("[" & TxtSerialNo.Text & "]") Then
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If Reader.Read Then
                POIdNo = Reader.Item("Id").ToString
                TxtPONo.Text = Reader.Item("PO Number").ToString
                TxtSuppCompName.Text = Reader.Item("Company Name").ToString
                TxtSuppAccno.Text = Reader.Item("Account Number").ToString
                TxtPODate.Text = Reader.Item("Document Date")
                TxtSuppAddress.Text = Reader.Item("Mailing Address").ToString
                TxtSuppPostCode.Text = Reader.Item("Mailing PostCode").ToString
                TxtSuppTelephone.Text = Reader.Item("Telephone").ToString
                TxtSuppFax.Text = Reader.Item("Fax").ToString
                SuppIdNo = Reader.Item("ContactId").ToString
                ' The flag fields are converted from their text form, so "True" and "False" map to
                ' the check state.
                ChkBoxSuppPrinted.Checked = CBool(Reader.Item("Printed").ToString)
                ChkBoxSuppLocked.Checked = CBool(Reader.Item("Posted").ToString)
                ChkBoxSuppPaid.Checked = CBool(Reader.Item("Paid").ToString)
            End If
            ' The contact is found by the account number just copied from the PO row. This runs on
            ' the connection opened above without reopening it.
            Sql = "SELECT [Contact Name], [Email Address] FROM [tbContacts] WHERE [Account Number]=?"
            Cmd = New OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("?", TxtSuppAccno.Text)
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If Reader.Read Then
                TxtSuppName.Text = Reader.Item("Contact Name").ToString
                TxtSuppEmail.Text = Reader.Item("Email Address").ToString
            End If
            Con.Close()
        Else
            ' A PO miss doesn't stop the invoice lookup below.
            MsgBox("Serial number not found in any PO", MsgBoxStyle.Information)
        End If

        'ITEM FROM INVOICE
        Serials = ""
        Sql = "SELECT * FROM [tbInvoice] WHERE [Serial Numbers] LIKE ?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", "%[[]" & TxtSerialNo.Text & "]%")
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            Serials = Reader.Item("Serial Numbers").ToString
        End If
        Con.Close()

        ' Uses the same confirm-then-reread sequence as the PO half, this time against tbInvoice.
        If Serials.Contains("[" & TxtSerialNo.Text & "]") Then
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If Reader.Read Then
                InvIdNo = Reader.Item("Id").ToString
                TxtInvNo.Text = Reader.Item("Invoice Number").ToString
                TxtCustCompName.Text = Reader.Item("Company Name").ToString
                TxtCustAccno.Text = Reader.Item("Account Number").ToString
                TxtInvDate.Text = Reader.Item("Document Date")
                TxtCustAddress.Text = Reader.Item("Mailing Address").ToString
                TxtCustPostCode.Text = Reader.Item("Mailing PostCode").ToString
                TxtCustTelephone.Text = Reader.Item("Telephone").ToString
                TxtCustFax.Text = Reader.Item("Fax").ToString
                CustIdNo = Reader.Item("ContactId").ToString
                ChkBoxCustPrinted.Checked = CBool(Reader.Item("Printed").ToString)
                ChkBoxCustPosted.Checked = CBool(Reader.Item("Posted").ToString)
                ChkBoxCustPaid.Checked = CBool(Reader.Item("Paid").ToString)
            End If
            Sql = "SELECT [Contact Name], [Email Address] FROM [tbContacts] WHERE [Account Number]=?"
            Cmd = New OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("?", TxtCustAccno.Text)
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If Reader.Read Then
                TxtCustName.Text = Reader.Item("Contact Name").ToString
                TxtCustEmail.Text = Reader.Item("Email Address").ToString
            End If

            'ITEM INFO
            Sql = "SELECT [Cost], [Sell] FROM [tbInvoicePart] WHERE [DocumentId]=? AND [Stock Code]=?"
            ' The price is read from the matched invoice's line for the entered stock code, and
            ' shown as currency in the current culture.
            Cmd = New OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("?", InvIdNo)
            Cmd.Parameters.AddWithValue("?", TxtStkCode.Text)
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If Reader.Read Then
                TxtCost.Text = String.Format("{0:c}", Reader.Item("Cost")).ToString
                TxtSell.Text = String.Format("{0:c}", Reader.Item("Sell")).ToString
            End If
            Con.Close()
        Else
            ' Exiting here skips the tab switch and the "No Information Found" message.
            MsgBox("Serial number not found in any Invoice", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' InvIdNo can still be empty here if the second invoice read failed under On Error Resume
        ' Next.
        If Not InvIdNo = Nothing Then
            TcRMADetails.SelectedIndex = 1
        Else
            MsgBox("No Information Found", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Reads only the invoice date box, so it depends on a prior search or on the new-RMA default.
    ''' </summary>
    Public Sub ChkInvDate()
        On Error Resume Next

        ' This uses the current culture to turn the text into a date, as the box was filled. If that
        ' fails, InvDate stays at its default year 1, which also shows the item as out of warranty.
        Dim InvDate As Date = TxtInvDate.Text
        Dim WarrantyDate As Date
        Dim TodayDate As Date
        If Settings.Country = "United States ($)" = True Then
            ' Both country branches give a one-year warranty from the invoice date.
            WarrantyDate = InvDate.AddYears(1)
            TodayDate = Format(Date.Today, "MM/dd/yyyy")
        Else
            WarrantyDate = InvDate.AddYears(1)
            TodayDate = Format(Date.Today, "dd/MM/yyyy")
        End If
        ' Because the test is <=, an item is already out of warranty on the anniversary of its
        ' invoice date.
        If WarrantyDate <= Today Then
            ' Starting the timer makes the warning flash. Stopping it in the other branch ends the
            ' flashing.
            TimerChkDate.Enabled = True
            LblInfo.ForeColor = Color.Red
            LblInfo.Text = "ITEM OUT OF WARRANTY"
        Else
            TimerChkDate.Enabled = False
            LblInfo.ForeColor = Color.Black
            LblInfo.Text = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Each tick flips the label's visibility, which makes the warranty warning blink at the
    ''' timer's interval.
    ''' </summary>
    Private Sub TimerChkDate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerChkDate.Tick
        If LblInfo.Visible = True Then
            LblInfo.Visible = False
        Else
            LblInfo.Visible = True
        End If
    End Sub
End Class

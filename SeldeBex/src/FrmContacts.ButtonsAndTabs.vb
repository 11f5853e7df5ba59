' Drives the button and tab behaviour of the contacts form's customer, supplier and other pages.
' ResetButtonsToSave and ResetButtonsToNew switch the three button rows between an editing mode
' and a browsing mode, and most data-entry clicks call the save variant so Save and Cancel become
' available. Delete handlers scan Settings.Restrictions for an "M" before asking for confirmation.
' Tab clicks load account, payment-method and extra-contact data only once an account number is
' shown. Queries go through the form-wide Sql, Cmd, Con and Reader fields, which each query
' reassigns, opens and closes in turn.
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class FrmContacts
    Inherits System.Windows.Forms.Form

#Region " Supplier Methods "
    'Clear all supplier info
    Public Sub ClearSupplierInfo()
        ' Blanking the account number also matters to ResetButtonsToNew, which enables supplier
        ' Print and Delete only while TxtSuppAccNo holds text.
        TxtSuppAccNo.Text = Nothing
        TxtSuppCompName.Text = Nothing
        TxtSuppName.Text = Nothing
        TxtSuppAddress.Text = Nothing
        TxtSuppPostCode.Text = Nothing
        TxtSuppTelephone.Text = Nothing
        TxtSuppFax.Text = Nothing
        TxtSuppMobile.Text = Nothing
        TxtSuppDirectLine.Text = Nothing
        TxtSuppEmail.Text = Nothing
        TxtSuppWeb.Text = Nothing
        TxtOurAccNo.Text = Nothing
        CmbBoxSuppSource.Text = Nothing
        TxtSuppDirectLine.Text = Nothing
        RTBSuppNotes.Text = Nothing
        TxtOurCredLim.Text = Nothing
        TxtSuppExtConName.Text = Nothing
        TxtSuppExtConTelephone.Text = Nothing
        TxtSuppExtPosition.Text = Nothing
        ' Leaves the cursor on the company name so a new supplier can be typed in straight away.
        TxtSuppCompName.Focus()
    End Sub

#End Region

#Region " Other Methods "
    'Clear all other info
    Private Sub BtnNewOther_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNewOther.Click
        ' Blanks the fields, unlocks them and switches every page's buttons to save mode, in that
        ' order, so the page is ready for a new entry.
        ClearOtherInfo()
        EnableEdit()
        ResetButtonsToSave()
        TxtOtherCompName.Focus()
    End Sub

    Public Sub ClearOtherInfo()
        ' As with the supplier page, an empty account number makes ResetButtonsToNew disable Print
        ' and Delete for this page.
        TxtOtherAccNo.Text = Nothing
        TxtOtherCompName.Text = Nothing
        TxtOtherName.Text = Nothing
        TxtOtherAddress.Text = Nothing
        TxtOtherPostCode.Text = Nothing
        TxtOtherTelephone.Text = Nothing
        TxtOtherFax.Text = Nothing
        TxtOtherMobile.Text = Nothing
        TxtOtherDirectLine.Text = Nothing
        TxtOtherEmail.Text = Nothing
        TxtOtherWeb.Text = Nothing
        RTBOtherNotes.Text = Nothing
        TxtOtherCompName.Focus()
    End Sub
#End Region

#Region " Buttons "
    'Cancel and Save - Customer/Supplier/Other
    Private Sub BtnCanSavCust_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCanSavCust.Click
        ' Cancel reloads no values here; it only returns the buttons to browsing mode and locks
        ' the fields again, so anything typed stays on screen.
        ResetButtonsToNew()
        DisableEdit()
    End Sub
    Private Sub BtnCanSavSupp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCanSavSupp.Click
        ResetButtonsToNew()
        DisableEdit()
    End Sub
    Private Sub BtnCanSavOther_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCanSavOther.Click
        ResetButtonsToNew()
        DisableEdit()
    End Sub
    Private Sub BtnAutoGenIDNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutoGenIDNo.Click
        ' A new Random is created on each click; Next's upper bound is exclusive, so the number is
        ' always four digits, from 1000 through 9998.
        Dim rnd As New Random
        TxtSecurityIDNo.Text = CStr(rnd.Next(1000, 9999))
        ' Changing the ID number counts as an edit, so Save and Cancel are enabled.
        ResetButtonsToSave()
    End Sub
    Public Sub ResetButtonsToSave()
        ' All three pages switch together: New, Print and Delete are disabled and Cancel and Save
        ' enabled, so no record can be printed or deleted mid-edit.
        BtnNewCust.Enabled = False
        BtnCanSavCust.Enabled = True
        BtnSaveCust.Enabled = True
        BtnPrnCust.Enabled = False
        BtnDelCust.Enabled = False

        BtnNewSupp.Enabled = False
        BtnCanSavSupp.Enabled = True
        BtnSaveSupp.Enabled = True
        BtnPrnSupp.Enabled = False
        BtnDelSupp.Enabled = False

        BtnNewOther.Enabled = False
        BtnCanSavOther.Enabled = True
        BtnSaveOther.Enabled = True
        BtnPrnOther.Enabled = False
        BtnDelOther.Enabled = False
    End Sub
    Public Sub ResetButtonsToNew()
        BtnNewCust.Enabled = True
        BtnCanSavCust.Enabled = False
        BtnSaveCust.Enabled = False
        ' Hides and unchecks the manual account-number option, so it starts unchecked the next
        ' time it is shown.
        ChkBoxManAccNo.Visible = False
        ChkBoxManAccNo.Checked = False
        ' Print and Delete only make sense for a loaded contact, so they follow whether an account
        ' number is shown; for example, after a delete blanks TxtCustAccNo both stay disabled.
        If TxtCustAccNo.Text = Nothing Then
            BtnPrnCust.Enabled = False
            BtnDelCust.Enabled = False
        Else
            BtnPrnCust.Enabled = True
            BtnDelCust.Enabled = True
        End If

        BtnNewSupp.Enabled = True
        BtnCanSavSupp.Enabled = False
        BtnSaveSupp.Enabled = False
        If TxtSuppAccNo.Text = Nothing Then
            BtnPrnSupp.Enabled = False
            BtnDelSupp.Enabled = False
        Else
            BtnPrnSupp.Enabled = True
            BtnDelSupp.Enabled = True
        End If

        BtnNewOther.Enabled = True
        BtnCanSavOther.Enabled = False
        BtnSaveOther.Enabled = False
        If TxtOtherAccNo.Text = Nothing Then
            BtnPrnOther.Enabled = False
            BtnDelOther.Enabled = False
        Else
            BtnPrnOther.Enabled = True
            BtnDelOther.Enabled = True
        End If
    End Sub
    Private Sub BtnDelCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelCust.Click
        ' Settings.Restrictions is a string of single-character flags; an "M" anywhere in it
        ' blocks deletion for the current user before any prompt appears.
        If Settings.Restrictions = "" Then
        Else
            Dim RestrictedItems As Char
            For Each RestrictedItems In Settings.Restrictions
                If RestrictedItems = "M" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If


        ' The contact with account number PAI001 is kept from deletion on the customer page, and
        ' the handler stops before the confirmation prompt.
        If TxtCustAccNo.Text = "PAI001" Then
            MsgBox("Can not delete contact '" & TxtCustCompName.Text & "'")
            Exit Sub
        End If

        Dim MsgDelCust As MsgBoxResult
        ' Only a Yes answer goes on to delete; No leaves the record and fields untouched.
        MsgDelCust = MsgBox("Delete " & TxtCustCompName.Text & "?", MsgBoxStyle.YesNo)
        If MsgDelCust = vbNo Then
            Exit Sub
        Else
            DeleteContact()
            ' Once DeleteContact has run, the customer fields are blanked, which removes the
            ' account number that ResetButtonsToNew checks when deciding Print and Delete.
            ClearCustomerInfo()
        End If
    End Sub
    Private Sub BtnDelSupp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelSupp.Click
        ' Same privilege check as the customer delete: any "M" flag stops here with a message.
        If Settings.Restrictions = "" Then
        Else
            Dim RestrictedItems As Char
            For Each RestrictedItems In Settings.Restrictions
                If RestrictedItems = "M" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        Dim MsgDelCust As MsgBoxResult
        MsgDelCust = MsgBox("Delete " & TxtSuppCompName.Text & "?", MsgBoxStyle.YesNo)
        If MsgDelCust = vbNo Then
            Exit Sub
        Else
            DeleteContact()
            ' After DeleteContact, the supplier fields are cleared rather than reloaded.
            ClearSupplierInfo()
        End If
    End Sub
    Private Sub BtnDelOther_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelOther.Click
        If Settings.Restrictions = "" Then
        Else
            Dim RestrictedItems As Char
            For Each RestrictedItems In Settings.Restrictions
                If RestrictedItems = "M" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If
        ' Same PAI001 guard as the customer page, checked against the other page's account number.
        If TxtOtherAccNo.Text = "PAI001" Then
            MsgBox("Can not delete contact '" & TxtOtherCompName.Text & "'")
            Exit Sub
        End If
        Dim MsgDelCust As MsgBoxResult
        MsgDelCust = MsgBox("Delete " & TxtOtherCompName.Text & "?", MsgBoxStyle.YesNo)
        If MsgDelCust = vbNo Then
            Exit Sub
        Else
            DeleteContact()
            ClearOtherInfo()
        End If
    End Sub
    Private Sub BtnSetCredLim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSetCredLim.Click
        'Retrieve default credit limit from Housekeeping table
        Sql = "SELECT [SetCredLim] FROM [tbHouseKeeping]"
        ' Cmd and Reader are form-level fields, so this query replaces whatever command and reader
        ' an earlier query left there.
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        ' CloseConnection ties Con to the reader's lifetime; the explicit Con.Close below closes
        ' the connection directly.
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        ' Only the first row of tbHouseKeeping is read; with no rows, TxtCredLim keeps its current
        ' text.
        If Reader.Read Then
            TxtCredLim.Text = Reader("SetCredLim").ToString
        End If
        Con.Close()
        ' Filling in the default limit is treated as an edit, so saving becomes possible.
        ResetButtonsToSave()
    End Sub
    Private Sub BtnClearCountry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearCountry.Click
        ' Setting the country to Nothing empties the combo box text and counts as an edit.
        CmbBoxCountry.Text = Nothing
        ResetButtonsToSave()
    End Sub
    Private Sub CmbBoxCountry_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CmbBoxCountry.MouseDown
        'When the country list is clicked, enable saving
        ResetButtonsToSave()
    End Sub
    Private Sub BtnTimeDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCustDateTime.Click
        'Enter new datetime in notes
        RTBCustNotes.Text &= vbNewLine & vbNewLine & Date.Now & vbNewLine
        RTBCustNotes.Focus()
    End Sub
    Private Sub BtnSuppTimeDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSuppDateTime.Click
        'Enter new datetime in notes
        RTBSuppNotes.Text &= vbNewLine & Date.Now & vbNewLine
        RTBSuppNotes.Focus()
    End Sub
    Private Sub BtnOtherTimeDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOtherDateTime.Click
        'Enter new datetime in notes
        RTBOtherNotes.Text &= vbNewLine & Date.Now & vbNewLine
        RTBOtherNotes.Focus()
    End Sub
#End Region

#Region " Tab Controls "
    Private Sub TCCustInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TCCustInfo.Click
        ' With no account number there is no loaded customer, so no tab loads any data.
        If TxtCustAccNo.Text = Nothing Then
            Exit Sub
        End If

        ' Index 2 is the customer accounts tab; its account figures are refreshed on every click.
        If TCCustInfo.SelectedIndex = 2 Then
            CustAccountsInfo()

            ' Once the list has items, later clicks stop here, so payment methods are loaded only
            ' the first time the tab is opened.
            If (LstBoxCustPaymentMethods.Items.Count) <> 0 Then Exit Sub

            'Populate listbox with payment types from application settings
            On Error Resume Next
            Dim ListItem As Integer = -1
            Dim ListItemsFromSettings As String = Nothing
            LstBoxCustPaymentMethods.Items.Clear() '(Fills listbox with duplicates each time button is clicked without this line)

            For Each ListItemsFromSettings In Settings.PaymentTypes  'Loads from our Application Settings
                ' For the exact setting "United States ($)" every "Cheque" in a payment type is
                ' shown as "Check"; other countries see the stored text unchanged.
                If Settings.Country = "United States ($)" Then
                    LstBoxCustPaymentMethods.Items.Add(Replace(ListItemsFromSettings, "Cheque", "Check"))
                Else
                    LstBoxCustPaymentMethods.Items.Add(ListItemsFromSettings)
                End If
            Next

            'Populate listbox with payment types added by user
            ListItemsFromSettings = Nothing
            Sql = "SELECT [Method] FROM [tbPaymentMethod] ORDER BY [Method] Asc"
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            While Reader.Read()
                ' The inner loop assigns each column in turn and keeps the last; the query selects
                ' only Method, so each row adds that one value.
                For Z As Integer = 0 To Reader.FieldCount - 1
                    ListItemsFromSettings = CStr(Reader(Z))
                Next
                LstBoxCustPaymentMethods.Items.Add(ListItemsFromSettings)
                ListItem = ListItem + 1
            End While
            Con.Close()
        End If

        ' Index 3 needs the account figures refreshed before the unpaid details are loaded.
        If TCCustInfo.SelectedIndex = 3 Then
            ' The unpaid total is the amount due the accounts tab works out.
            CustAccountsInfo()
            CustUnpaidInfo()
        End If

        ' Index 4 puts the cursor in the postcode search box.
        If TCCustInfo.SelectedIndex = 4 Then
            TxtSearchPostcodeDB.Focus()
        End If
    End Sub
    Private Sub TCSuppInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TCSuppInfo.Click
        ' The supplier tabs follow the customer rules, with no loading while no supplier is shown.
        If TxtSuppAccNo.Text = Nothing Then
            Exit Sub
        End If

        ' On the supplier side the accounts tab is index 1, and it fills the payment-method list
        ' the same way as the customer tab.
        If TCSuppInfo.SelectedIndex = 1 Then
            SuppAccountsInfo()

            ' Returns once the list already has items, so later clicks only refresh the accounts
            ' data.
            If (LstBoxSuppPaymentMethods.Items.Count) <> 0 Then Exit Sub

            'Populate listbox with payment types from application settings
            On Error Resume Next
            Dim ListItem As Integer = -1
            Dim ListItemsFromSettings As String = Nothing
            LstBoxSuppPaymentMethods.Items.Clear() '(Fills listbox with duplicates each time button is clicked without this line)

            For Each ListItemsFromSettings In Settings.PaymentTypes  'Loads from our Application Settings
                ' Uses the same country check and "Cheque" to "Check" swap as the customer list.
                If Settings.Country = "United States ($)" Then
                    LstBoxSuppPaymentMethods.Items.Add(Replace(ListItemsFromSettings, "Cheque", "Check"))
                Else
                    LstBoxSuppPaymentMethods.Items.Add(ListItemsFromSettings)
                End If
            Next

            'Populate listbox with payment types added by user
            ListItemsFromSettings = Nothing
            Sql = "SELECT [Method] FROM [tbPaymentMethod] ORDER BY [Method] Asc"
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            While Reader.Read()
                For Z As Integer = 0 To Reader.FieldCount - 1
                    ListItemsFromSettings = CStr(Reader(Z))
                Next
                LstBoxSuppPaymentMethods.Items.Add(ListItemsFromSettings)
                ListItem = ListItem + 1
            End While
            Con.Close()
        End If
    End Sub
    Private Sub TCCustNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TCCustNotes.Click
        If TxtCustAccNo.Text = Nothing Then
            Exit Sub
        End If
        ' Index 1 of the notes tabs holds the extra contacts, which are loaded on each click while
        ' a customer is shown.
        If TCCustNotes.SelectedIndex = 1 Then
            LoadCustExtraContacts()
        End If
    End Sub
    Private Sub TCSuppNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TCSuppNotes.Click
        If TxtSuppAccNo.Text = Nothing Then
            Exit Sub
        End If
        ' Supplier extra contacts load under the same rule: index 1 and a supplier account number
        ' present.
        If TCSuppNotes.SelectedIndex = 1 Then
            LoadSuppExtraContacts()
        End If
    End Sub

    Private Sub TcContacts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TcContacts.SelectedIndexChanged
        ' Index 3 of the main tab control puts the cursor in the company-name search box.
        If TcContacts.SelectedIndex = 3 Then
            TxtSearchCompName.Focus()
        End If
    End Sub

    Private Sub LblCustMobile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblCustMobile.Click

    End Sub
#End Region

End Class

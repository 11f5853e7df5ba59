Imports System.Data.OleDb
Imports System.IO
Imports System.Text.RegularExpressions

Partial Public Class FrmContacts

    ''' <summary>
    ''' Values for the ? placeholders of FilterContactsBy, in order.
    ''' </summary>
    Dim FilterValues As New ArrayList

#Region " Contact list filters "
    ''' <summary>
    ''' Builds FilterContactsBy from the contact type filter and one optional LIKE condition on a
    ''' column, then reloads the list. The columns are in the order DisplayInfo reads them: Id is
    ''' cell 0 and Account Number cell 6.
    ''' </summary>
    Public Sub FilterContacts(Optional ByVal Column As String = Nothing, Optional ByVal Pattern As String = Nothing)
        ' FilterValues is refilled on every call, so the values always line up with the ? marks of
        ' the new statement: the contact type first, then the column pattern if there is one.
        FilterValues.Clear()
        FilterContactsBy = "SELECT [Id], [Company Name], [Contact Name], [Invoice Address], [Invoice PostCode], [Telephone], [Account Number], [Email Address], [Country] FROM [tbContacts] WHERE [Contact Type] LIKE ?"
        ' Index 0, and -1 when nothing is selected, fall to Case Else, where "%" matches every
        ' contact type; index 4 asks for customers and is narrowed to those on stop below.
        Select Case CmbBoxContFilter.SelectedIndex
            Case 1, 4 : FilterValues.Add("CUSTOMER")
            Case 2 : FilterValues.Add("SUPPLIER")
            Case 3 : FilterValues.Add("OTHER")
            Case Else : FilterValues.Add("%")
        End Select
        ' Jet stores a ticked Yes/No field as -1, so this keeps only contacts whose On Stop box is
        ' ticked.
        If CmbBoxContFilter.SelectedIndex = 4 Then FilterContactsBy &= " AND [On Stop]=-1"
        ' Only one column condition is applied at a time, so the latest search box or letter
        ' button replaces any earlier one, while the contact type filter is kept.
        If Column <> Nothing Then
            ' The column name goes into the text between brackets, and its pattern goes in as the
            ' second parameter.
            FilterContactsBy &= " AND [" & Column & "] LIKE ?"
            FilterValues.Add(Pattern)
        End If
        FilterContactsBy &= " ORDER BY [Company Name] Asc"
        ' Load_DataGrid runs the statement just built, so any change to the column list here also
        ' changes which cell DisplayInfo reads.
        Load_DataGrid()
    End Sub

    Private Sub CmbBoxContFilter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBoxContFilter.SelectedIndexChanged
        ' Changing the type drops any search condition, because FilterContacts is called without a
        ' column.
        FilterContacts()
    End Sub

    ''' <summary>
    ''' Each search box filters the list on its own column as the user types; the account number
    ''' matches from its start, the others anywhere in the text.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearchCompName.TextChanged, TxtSearchConName.TextChanged, TxtSearchPostCode.TextChanged, TxtSearchAccNo.TextChanged, TxtSearchAddress.TextChanged, TxtSearchNotes.TextChanged
        ' Company Name is the default, so TxtSearchCompName needs no test of its own;
        ' TxtSearchAccNo is handled by its own branch below.
        Dim Column As String = "Company Name"
        If sender Is TxtSearchConName Then Column = "Contact Name"
        If sender Is TxtSearchPostCode Then Column = "Invoice PostCode"
        If sender Is TxtSearchAddress Then Column = "Invoice Address"
        If sender Is TxtSearchNotes Then Column = "Notes"
        ' An emptied box falls back to the type filter alone, so deleting the last character shows
        ' the whole list again.
        If sender.Text = Nothing Then
            FilterContacts()
        ElseIf sender Is TxtSearchAccNo Then
            ' For example, typing "PAI" gives the pattern "PAI%", which matches PAI001 but not
            ' XPAI01.
            FilterContacts("Account Number", sender.Text & "%")
        Else
            ' For example, typing "ab" in the contact name box gives "%ab%", which matches
            ' "Abbott" and "Jabbar".
            FilterContacts(Column, "%" & sender.Text & "%")
        End If
    End Sub

    Private Sub BtnLetter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnA.Click, BtnB.Click, BtnC.Click, BtnD.Click, BtnE.Click, BtnF.Click, BtnG.Click, BtnH.Click, BtnI.Click, BtnJ.Click, BtnK.Click, BtnL.Click, BtnM.Click, BtnN.Click, BtnO.Click, BtnP.Click, BtnQ.Click, BtnR.Click, BtnS.Click, BtnT.Click, BtnU.Click, BtnV.Click, BtnW.Click, BtnX.Click, BtnY.Click, BtnZ.Click
        ' The button's own text becomes a prefix on the company name, so a button reading "A"
        ' lists the companies starting with A.
        FilterContacts("Company Name", sender.Text & "%")
    End Sub

    Private Sub BtnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        ' Emptying a box that holds text raises its TextChanged, which reloads the list, so
        ' clearing several boxes can cause several reloads before the final one below.
        For Each Box As TextBox In New TextBox() {TxtSearchCompName, TxtSearchConName, TxtSearchPostCode, TxtSearchAccNo, TxtSearchAddress, TxtSearchNotes}
            Box.Text = Nothing
        Next
        ' Returning to index 0 shows all contact types; if the index changes, SelectedIndexChanged
        ' reloads the list once more.
        CmbBoxContFilter.SelectedIndex = 0
        FilterContacts()
    End Sub

    ''' <summary>
    ''' Reloads with the statement and values left by the last FilterContacts call, so the current
    ''' filter is kept.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Load_DataGrid()
    End Sub

    ''' <summary>
    ''' Copies the e-mail addresses of the contacts in the list, separated by "; ".
    ''' </summary>
    Private Sub BtnCopyEmails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCopyEmails.Click
        ' Only rows of the grid are read, so the copied list follows whatever filter is shown.
        Dim Emails As String = Nothing
        For Each ListRow As DataGridViewRow In DtgContactList.Rows
            ' A database null turns into an empty string through ToString, so contacts without an
            ' address are skipped; every address, the last included, is followed by "; ".
            If ListRow.Cells("Email Address").Value.ToString <> Nothing Then Emails &= ListRow.Cells("Email Address").Value.ToString & "; "
        Next
        If Emails = Nothing Then
            MsgBox("There are no email addresses in this list", MsgBoxStyle.Information)
        Else
            ' The True argument keeps the text on the clipboard after the program closes.
            Clipboard.SetDataObject(Emails, True)
        End If
    End Sub
#End Region

#Region " New, edit and save "
    Public Sub ClearCustomerInfo()
        ' TxtCustAccNo and TxtDateCreated are cleared here too, so a new customer starts with no
        ' account number, and SaveContact then generates one.
        For Each Box As Control In New Control() {TxtCustAccNo, TxtCustCompName, TxtCustName, TxtCustAddress, TxtCustPostCode, TxtCustTelephone, TxtCustFax, TxtCustMobile, TxtCustDirectLine, TxtCustEmail, TxtCustWeb, RTBCustNotes, TxtSecurityIDNo, CmbBoxCustSource, CmbBoxCountry, TxtDateCreated, TxtCredLim, TxtCustDelCompName, TxtCustDelName, TxtCustDelAddress, TxtCustDelPostcode, TxtCustDelTelephone, TxtCustDelEmail, TxtUserInfo1, TxtUserInfo2, TxtUserInfo3, TxtUserInfo4, TxtUserInfo5, TxtUserInfo6, TxtCustExtConName, TxtCustExtConTelephone, TxtCustExtPosition}
            Box.Text = Nothing
        Next
        For Each Box As CheckBox In New CheckBox() {ChkBoxStop, ChkBoxMailShotEmail, ChkBoxPopup, ChkBoxTAXExempt, ChkBoxTax1, ChkBoxTax2, ChkBoxTax3, ChkboxUserInfo7}
            Box.Checked = False
        Next
        ' Index 0 is the band saved as SellNum "0" by BtnSaveCust_Click.
        CmbBoxBand.SelectedIndex = 0
        ' Dropping the data sources empties the invoice, payment, aged and extra contact grids of
        ' the customer shown before.
        DtgCustInvoices.DataSource = Nothing
        DtgCustPayments.DataSource = Nothing
        DtgCustAgedInvoices.DataSource = Nothing
        DtgCustExtraCon.DataSource = Nothing
        ' Unticking the boxes above counts as an edit; with nothing shown there is nothing to save.
        ResetButtonsToNew()
        TxtCustCompName.Focus()
    End Sub

    ''' <summary>
    ''' The boxes the designer leaves disabled until a contact is shown or a new one started.
    ''' </summary>
    Private Function EditBoxes() As Control()
        ' TxtCustAccNo is not in this list, so EnableEdit never unlocks it; only ChkBoxManAccNo
        ' does.
        Return New Control() {TxtCustCompName, TxtCustName, TxtCustAddress, TxtCustPostCode, TxtCustTelephone, TxtCustFax, TxtCustMobile, TxtCustDirectLine, TxtCustEmail, TxtCustWeb, TxtSecurityIDNo, TxtCredLim, TxtUserInfo1, TxtCustDelCompName, TxtCustDelName, TxtCustDelAddress, TxtCustDelPostcode, TxtCustDelTelephone, TxtCustDelEmail,
                              TxtSuppCompName, TxtSuppName, TxtSuppAddress, TxtSuppPostCode, TxtSuppTelephone, TxtSuppFax, TxtSuppMobile, TxtSuppDirectLine, TxtSuppEmail, TxtSuppWeb, TxtOurAccNo, TxtOurCredLim,
                              TxtOtherCompName, TxtOtherName, TxtOtherAddress, TxtOtherPostCode, TxtOtherTelephone, TxtOtherFax, TxtOtherMobile, TxtOtherDirectLine, TxtOtherEmail, TxtOtherWeb}
    End Function

    Public Sub EnableEdit()
        For Each Box As Control In EditBoxes()
            Box.Enabled = True
        Next
    End Sub

    Public Sub DisableEdit()
        For Each Box As Control In EditBoxes()
            Box.Enabled = False
        Next
        ' The account number box may have been unlocked by manual entry, so it is locked again
        ' here as well.
        TxtCustAccNo.Enabled = False
    End Sub

    Private Sub BtnNewCust_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNewCust.Click
        ' ClearCustomerInfo ends in ResetButtonsToNew, so ResetButtonsToSave has to come after it
        ' for Save to be left available.
        ClearCustomerInfo()
        EnableEdit()
        ResetButtonsToSave()
        ' Manual entry is offered only while a new customer is being made.
        ChkBoxManAccNo.Visible = True
        TxtCustCompName.Focus()
    End Sub

    Private Sub BtnNewSupp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNewSupp.Click
        ' The supplier grids are emptied here rather than in ClearSupplierInfo, so the previous
        ' supplier's orders, payments and extra contacts are not left on show.
        ClearSupplierInfo()
        DtgSuppPO.DataSource = Nothing
        DtgSuppPayments.DataSource = Nothing
        DtgSuppExtraCon.DataSource = Nothing
        EnableEdit()
        ResetButtonsToSave()
        TxtSuppCompName.Focus()
    End Sub

    ''' <summary>
    ''' With manual entry ticked the account number box is typed in, and no number is generated.
    ''' </summary>
    Private Sub ChkBoxManAccNo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxManAccNo.CheckedChanged
        ' The box is unlocked only while the tick is on; BtnSaveCust_Click passes the same tick to
        ' SaveContact as Manual.
        TxtCustAccNo.Enabled = ChkBoxManAccNo.Checked
        If ChkBoxManAccNo.Checked Then TxtCustAccNo.Focus()
    End Sub

    ''' <summary>
    ''' Typing in a contact's box, or changing one of its lists, is an edit: Save is enabled.
    ''' </summary>
    Private Sub ContactEdited(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCredLim.KeyDown, TxtCustAddress.KeyDown, TxtCustCompName.KeyDown, TxtCustDelAddress.KeyDown, TxtCustDelCompName.KeyDown, TxtCustDelEmail.KeyDown, TxtCustDelName.KeyDown, TxtCustDelPostcode.KeyDown, TxtCustDelTelephone.KeyDown, TxtCustEmail.KeyDown, TxtCustFax.KeyDown, TxtCustMobile.KeyDown, TxtCustName.KeyDown, TxtCustPostCode.KeyDown, TxtCustTelephone.KeyDown, TxtCustWeb.KeyDown, TxtCustDirectLine.KeyDown, RTBCustNotes.KeyDown,
            TxtOtherAddress.KeyDown, TxtOtherCompName.KeyDown, TxtOtherDirectLine.KeyDown, TxtOtherEmail.KeyDown, TxtOtherFax.KeyDown, TxtOtherMobile.KeyDown, TxtOtherName.KeyDown, TxtOtherPostCode.KeyDown, TxtOtherTelephone.KeyDown, TxtOtherWeb.KeyDown, RTBOtherNotes.KeyDown,
            TxtOurAccNo.KeyDown, TxtOurCredLim.KeyDown, TxtSecurityIDNo.KeyDown, TxtSuppAddress.KeyDown, TxtSuppCompName.KeyDown, TxtSuppDirectLine.KeyDown, TxtSuppEmail.KeyDown, TxtSuppFax.KeyDown, TxtSuppMobile.KeyDown, TxtSuppName.KeyDown, TxtSuppPostCode.KeyDown, TxtSuppTelephone.KeyDown, TxtSuppWeb.KeyDown, RTBSuppNotes.KeyDown,
            TxtUserInfo1.KeyDown, TxtUserInfo2.KeyDown, TxtUserInfo3.KeyDown, TxtUserInfo4.KeyDown, TxtUserInfo5.KeyDown, TxtUserInfo6.KeyDown,
            ChkBoxMailShotEmail.CheckedChanged, ChkBoxPopup.CheckedChanged, ChkBoxTAXExempt.CheckedChanged, ChkboxUserInfo7.CheckedChanged, ChkBoxEmployee.CheckedChanged,
            CmbBoxBand.MouseClick, CmbBoxCustSource.SelectedIndexChanged, CmbBoxSuppSource.SelectedIndexChanged
        ' CmbBoxBand reacts to a mouse click rather than to a change of index, so setting its
        ' index in code, as ClearCustomerInfo does, does not count as an edit.
        ResetButtonsToSave()
    End Sub

    Private Sub ChkBoxStop_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxStop.CheckedChanged
        ' ChkBoxStop is kept out of ContactEdited so that OnStop runs as well as enabling Save.
        OnStop()
        ResetButtonsToSave()
    End Sub

    ''' <summary>
    ''' LblTaxAmount holds the sum of the house rates of the ticked taxes, as on the invoice.
    ''' </summary>
    Private Sub ChkBoxTax_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxTax1.CheckedChanged, ChkBoxTax2.CheckedChanged, ChkBoxTax3.CheckedChanged
        ' Val reads the leading number of each setting and gives 0 for text that does not start
        ' with one, so an unset rate adds nothing.
        Dim Rate As Double = Val(Settings.USCanTax1)
        If sender Is ChkBoxTax2 Then Rate = Val(Settings.USCanTax2)
        If sender Is ChkBoxTax3 Then Rate = Val(Settings.USCanTax3)
        ' Ticking adds the box's rate to the label and unticking takes it away, so the label stays
        ' the sum only while each tick is matched by one change; with rates of 5 and 7.5 and both
        ' ticked, it shows 12.5.
        If sender.Checked Then
            LblTaxAmount.Text += Rate
        Else
            LblTaxAmount.Text -= Rate
        End If
        ResetButtonsToSave()
    End Sub

    ''' <summary>
    ''' A new account number: the first three letters or digits of the company name and the
    ''' lowest free three-digit number, e.g. "Paid Cash" gives PAI001, then PAI002.
    ''' </summary>
    Public Function NewAccountNumber(ByVal CompName As String) As String
        Dim Used As New ArrayList
        Dim No As Integer = 1
        ' Every character other than a letter or digit is removed before the first three are
        ' taken, so "A & B Ltd" gives ABL; a name shorter than three characters gives a shorter
        ' prefix, for example "Al" gives AL.
        AccNoStart = UCase(Microsoft.VisualBasic.Left(Regex.Replace(CompName & "", "[^A-Za-z0-9]", ""), 3))
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Cmd = New OleDbCommand("SELECT [Account Number] FROM [tbContacts] WHERE [Account Number] LIKE ?", Con)
        ' The pattern fetches every account number that starts with the prefix, so numbers typed
        ' by hand are counted as used too.
        Cmd.Parameters.AddWithValue("?", AccNoStart & "%")
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Reader.Read
            ' Numbers are compared in capitals, so a hand-typed "pai001" blocks PAI001.
            Used.Add(UCase(Reader(0).ToString))
        End While
        Con.Close()
        ' Format pads to three digits, so 7 gives 007; with 001 and 003 already used the loop
        ' stops at 002, and past 999 the number takes four digits.
        Do While Used.Contains(AccNoStart & Format(No, "000"))
            No += 1
        Loop
        Return AccNoStart & Format(No, "000")
    End Function

    ''' <summary>
    ''' The Id of the contact with this account number, 0 when there is none.
    ''' </summary>
    Public Function ContactIdOf(ByVal AccNo As String) As Integer
        ' Con is replaced with a new connection each time, and callers such as LoadExtraContacts
        ' then use that same connection.
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Cmd = New OleDbCommand("SELECT [Id] FROM [tbContacts] WHERE [Account Number]=?", Con)
        Cmd.Parameters.AddWithValue("?", AccNo & "")
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        ' Only the first matching row is read.
        ContactIdOf = If(Reader.Read, CInt(Reader("Id")), 0)
        Con.Close()
    End Function

    ''' <summary>
    ''' Adds a contact when AccNo is empty or typed by hand (Manual), else updates the one with
    ''' that account number. Columns(0) is the company name. Returns the account number, or
    ''' Nothing when nothing was saved.
    ''' </summary>
    Public Function SaveContact(ByVal ContType As String, ByVal AccNo As String, ByVal Manual As Boolean, ByVal Columns As String(), ByVal Values As Object()) As String
        ' A number typed by hand always means a new contact, never an update of the contact that
        ' already has that number.
        Dim NewContact As Boolean = AccNo = Nothing Or Manual
        If Values(0) & "" = Nothing Then
            MsgBox("Please enter the company or contact name", MsgBoxStyle.Information)
            Return Nothing
        End If
        ' A blank account number always gets a generated one, even when Manual is ticked.
        If AccNo = Nothing Then
            AccNo = NewAccountNumber(Values(0))
        ElseIf Manual AndAlso ContactIdOf(AccNo) <> 0 Then
            MsgBox("Account number " & AccNo & " is already in use", MsgBoxStyle.Information)
            Return Nothing
        End If
        If NewContact Then
            ' Space(n + 2) turned into "?, " pieces plus a final "?" gives n + 3 marks, one for
            ' each column plus Contact Type, First Contact and Account Number; two columns give
            ' "?, ?, ?, ?, ?".
            Sql = "INSERT INTO [tbContacts] ([" & String.Join("], [", Columns) & "], [Contact Type], [First Contact], [Account Number]) VALUES (" & Replace(Space(Columns.Length + 2), " ", "?, ") & "?)"
        Else
            ' For the columns A and B this gives "UPDATE [tbContacts] SET [A]=?, [B]=? WHERE
            ' [Account Number]=?", so the account number is always the last parameter.
            Sql = "UPDATE [tbContacts] SET [" & String.Join("]=?, [", Columns) & "]=? WHERE [Account Number]=?"
        End If
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Cmd = New OleDbCommand(Sql, Con)
        Try
            For i As Integer = 0 To Columns.Length - 1
                ' The limit box shows currency text such as "£1,500.00"; an empty one is no limit.
                If Columns(i) = "Credit Limit" Then Values(i) = If(Values(i) & "" = Nothing, 0, CDbl(Values(i)))
                ' OleDb parameters are matched by position, not by name, so Values must be in the
                ' same order as Columns; Nothing is sent as an empty string.
                Cmd.Parameters.AddWithValue("?", If(Values(i), ""))
            Next
            ' The type and today's date are added only for an insert, which puts the account
            ' number last in both statements.
            If NewContact Then
                Cmd.Parameters.AddWithValue("?", ContType)
                Cmd.Parameters.AddWithValue("?", Date.Today)
            End If
            Cmd.Parameters.AddWithValue("?", AccNo)
            Con.Open()
            Cmd.ExecuteNonQuery()
        Catch
            MsgBox("Save failed", MsgBoxStyle.Critical)
            ' Returning Nothing here makes ContactSaved do nothing and stops an import.
            Return Nothing
        Finally
            Con.Close()
        End Try
        ' ConAccNo and ConIdNo are set to the contact just saved, and the Id is read back because
        ' an insert does not return it.
        ConAccNo = AccNo
        ConIdNo = ContactIdOf(AccNo)
        Return AccNo
    End Function

    ''' <summary>
    ''' Once saved the contact shows its account number, the list shows it and the buttons are back
    ''' to New / Print / Delete.
    ''' </summary>
    Private Sub ContactSaved(ByVal AccBox As TextBox, ByVal AccNo As String)
        ' Nothing means the save was refused or failed, so the form is left as it was and Save
        ' stays available.
        If AccNo = Nothing Then Exit Sub
        AccBox.Text = AccNo
        ResetButtonsToNew()
        Load_DataGrid()
    End Sub

    Private Sub BtnSaveCust_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSaveCust.Click
        ' Columns and Values are paired by position, so a field added to one array must be added
        ' to the other at the same place.
        Dim AccNo As String = SaveContact("CUSTOMER", TxtCustAccNo.Text, ChkBoxManAccNo.Checked,
            New String() {"Company Name", "Contact Name", "Invoice Address", "Invoice PostCode", "Telephone", "Fax", "Mobile", "Contact Direct Line", "Email Address", "Web Address", "Notes", "SellNum", "PIN", "Contact Source", "Country", "Credit Limit",
                          "On Stop", "Mail Shot", "Popup Notes", "TAX Exempt", "TAX RATE 1", "TAX RATE 2", "TAX RATE 3",
                          "Delivery Company Name", "Delivery Contact Name", "Delivery Address", "Delivery PostCode", "Delivery Telephone", "Delivery Email Address",
                          "User Info 1", "User Info 2", "User Info 3", "User Info 4", "User Info 5", "User Info 6", "User Info 7"},
            New Object() {TxtCustCompName.Text, TxtCustName.Text, TxtCustAddress.Text, TxtCustPostCode.Text, TxtCustTelephone.Text, TxtCustFax.Text, TxtCustMobile.Text, TxtCustDirectLine.Text, TxtCustEmail.Text, TxtCustWeb.Text, RTBCustNotes.Text, CStr(Math.Max(CmbBoxBand.SelectedIndex, 0)), TxtSecurityIDNo.Text, CmbBoxCustSource.Text, CmbBoxCountry.Text, TxtCredLim.Text,
                          ChkBoxStop.Checked, ChkBoxMailShotEmail.Checked, ChkBoxPopup.Checked, ChkBoxTAXExempt.Checked, ChkBoxTax1.Checked, ChkBoxTax2.Checked, ChkBoxTax3.Checked,
                          TxtCustDelCompName.Text, TxtCustDelName.Text, TxtCustDelAddress.Text, TxtCustDelPostcode.Text, TxtCustDelTelephone.Text, TxtCustDelEmail.Text,
                          TxtUserInfo1.Text, TxtUserInfo2.Text, TxtUserInfo3.Text, TxtUserInfo4.Text, TxtUserInfo5.Text, TxtUserInfo6.Text, ChkboxUserInfo7.Checked})
        ' A date is filled in only after a successful save and only when the box is empty, so an
        ' update keeps the date already shown.
        If AccNo <> Nothing And TxtDateCreated.Text = Nothing Then TxtDateCreated.Text = Date.Today
        ContactSaved(TxtCustAccNo, AccNo)
    End Sub

    Private Sub BtnSaveSupp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSaveSupp.Click
        ' Manual is always False for suppliers, so a supplier with no number gets a generated one
        ' and one with a number is updated.
        ContactSaved(TxtSuppAccNo, SaveContact("SUPPLIER", TxtSuppAccNo.Text, False,
            New String() {"Company Name", "Contact Name", "Invoice Address", "Invoice PostCode", "Telephone", "Fax", "Mobile", "Contact Direct Line", "Email Address", "Web Address", "Notes", "Contact Source", "Our Account Number", "Credit Limit"},
            New Object() {TxtSuppCompName.Text, TxtSuppName.Text, TxtSuppAddress.Text, TxtSuppPostCode.Text, TxtSuppTelephone.Text, TxtSuppFax.Text, TxtSuppMobile.Text, TxtSuppDirectLine.Text, TxtSuppEmail.Text, TxtSuppWeb.Text, RTBSuppNotes.Text, CmbBoxSuppSource.Text, TxtOurAccNo.Text, TxtOurCredLim.Text}))
    End Sub

    Private Sub BtnSaveOther_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSaveOther.Click
        ContactSaved(TxtOtherAccNo, SaveContact("OTHER", TxtOtherAccNo.Text, False,
            New String() {"Company Name", "Contact Name", "Invoice Address", "Invoice PostCode", "Telephone", "Fax", "Mobile", "Contact Direct Line", "Email Address", "Web Address", "Notes", "Employee"},
            New Object() {TxtOtherCompName.Text, TxtOtherName.Text, TxtOtherAddress.Text, TxtOtherPostCode.Text, TxtOtherTelephone.Text, TxtOtherFax.Text, TxtOtherMobile.Text, TxtOtherDirectLine.Text, TxtOtherEmail.Text, TxtOtherWeb.Text, RTBOtherNotes.Text, ChkBoxEmployee.Checked}))
    End Sub
#End Region

#Region " Extra contacts "
    Public Sub LoadCustExtraContacts()
        ' The grid is filled for the account number in the box, and an unknown number gives Id 0
        ' and an empty grid.
        LoadExtraContacts(DtgCustExtraCon, TxtCustAccNo.Text)
    End Sub

    Public Sub LoadSuppExtraContacts()
        LoadExtraContacts(DtgSuppExtraCon, TxtSuppAccNo.Text)
    End Sub

    Private Sub LoadExtraContacts(ByVal Grid As DataGridView, ByVal AccNo As String)
        Dim dt As New DataTable
        ' ContactIdOf must run first, because it creates the Con that the adapter below uses; Fill
        ' opens and closes that connection itself.
        Dim ContactId As Integer = ContactIdOf(AccNo)
        DA = New OleDbDataAdapter("SELECT [Id], [Contact Name], [Position], [Telephone] FROM [tbExtraContacts] WHERE [ContactId]=? ORDER BY [Contact Name] Asc", Con)
        DA.SelectCommand.Parameters.AddWithValue("?", ContactId)
        DA.Fill(dt)
        Grid.DataSource = dt
        ' The Id column is hidden but kept, because BtnDelExtCon_Click deletes by it.
        Grid.Columns("Id").Visible = False
    End Sub

    Private Sub BtnAddExtCon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAddCustExtCon.Click, BtnAddSuppExtCon.Click
        ' Account number, name, position and telephone of the tab the button is on.
        Dim Boxes As TextBox() = New TextBox() {TxtCustAccNo, TxtCustExtConName, TxtCustExtPosition, TxtCustExtConTelephone}
        If sender Is BtnAddSuppExtCon Then Boxes = New TextBox() {TxtSuppAccNo, TxtSuppExtConName, TxtSuppExtPosition, TxtSuppExtConTelephone}
        ' A blank account number means the contact has not been saved yet, so there is no Id to
        ' attach the extra contact to.
        If Boxes(0).Text = Nothing Or Boxes(1).Text = Nothing Then
            MsgBox("Save the contact and enter a name first", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' This call also sets up the Con that the insert command below is built on.
        Dim ContactId As Integer = ContactIdOf(Boxes(0).Text)
        Sql = "INSERT INTO [tbExtraContacts] ([ContactId], [Contact Name], [Position], [Telephone]) VALUES (?,?,?,?)"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", ContactId)
        For i As Integer = 1 To 3
            ' Each value is copied into its parameter before its box is cleared, so clearing the
            ' boxes does not change what is saved.
            Cmd.Parameters.AddWithValue("?", Boxes(i).Text)
            Boxes(i).Text = Nothing
        Next
        Con.Open()
        Try
            Cmd.ExecuteNonQuery()
        Catch
            MsgBox("Save failed", MsgBoxStyle.Critical)
        Finally
            Con.Close()
        End Try
        ' The grid is reloaded whether or not the insert succeeded.
        If sender Is BtnAddSuppExtCon Then LoadSuppExtraContacts() Else LoadCustExtraContacts()
    End Sub

    Private Sub BtnDelExtCon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDelCustExtCon.Click, BtnDelSuppExtCon.Click
        Dim Grid As DataGridView = If(sender Is BtnDelSuppExtCon, DtgSuppExtraCon, DtgCustExtraCon)
        ' CurrentRow is Nothing when the grid has no rows.
        If Grid.CurrentRow Is Nothing Then Exit Sub
        If MsgBox("Delete " & Grid.CurrentRow.Cells("Contact Name").Value.ToString & "?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Cmd = New OleDbCommand("DELETE FROM [tbExtraContacts] WHERE [Id]=?", Con)
        ' The hidden Id cell picks out the one row to delete, even when two extra contacts share a
        ' name.
        Cmd.Parameters.AddWithValue("?", Grid.CurrentRow.Cells("Id").Value)
        Con.Open()
        Try
            Cmd.ExecuteNonQuery()
        Catch
            MsgBox("Delete failed", MsgBoxStyle.Critical)
        Finally
            Con.Close()
        End Try
        If sender Is BtnDelSuppExtCon Then LoadSuppExtraContacts() Else LoadCustExtraContacts()
    End Sub
#End Region

#Region " Import and export "
    ''' <summary>
    ''' The file layout, one contact a line: company, contact, six address lines, postcode,
    ''' telephone, fax, e-mail, contact type and user fields 1 to 6. The first line holds these
    ''' headings.
    ''' </summary>
    Private ReadOnly FileHeadings As String() = {"Company Name", "Contact Name", "Address 1", "Address 2", "Address 3", "Address 4", "Address 5", "Address 6", "PostCode", "Telephone", "Fax", "Email Address", "Contact Type", "User Info 1", "User Info 2", "User Info 3", "User Info 4", "User Info 5", "User Info 6"}

    ''' <summary>
    ''' Writes the contacts of the filtered list to a CSV or TAB file.
    ''' </summary>
    Private Sub BtnExportCont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExportCont.Click
        ' Any "U" in the user's restriction letters blocks the export; empty restrictions allow
        ' it.
        For Each Restricted As Char In Settings.Restrictions & ""
            If Restricted = "U" Then
                MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                Exit Sub
            End If
        Next
        SaveFileDialog1.Title = "Export contacts"
        SaveFileDialog1.FileName = "Contacts"
        SaveFileDialog1.Filter = "CSV file|*.csv|TAB file|*.txt"
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' FilterIndex starts at 1, so 2 is the TAB entry of the filter.
        Dim Delimiter As String = If(SaveFileDialog1.FilterIndex = 2, vbTab, ",")
        Dim Count As Integer = 0
        Dim Out As New StreamWriter(SaveFileDialog1.FileName)
        Out.WriteLine(String.Join(Delimiter, FileHeadings))
        ' The same contacts as the list, through the list's own conditions.
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' Everything from " FROM " onwards is taken from the list's statement, including its WHERE
        ' and ORDER BY, so the values in FilterValues fit its ? marks in the same order.
        Cmd = New OleDbCommand("SELECT [Company Name], [Contact Name], [Invoice Address], [Invoice PostCode], [Telephone], [Fax], [Email Address], [Contact Type], [User Info 1], [User Info 2], [User Info 3], [User Info 4], [User Info 5], [User Info 6]" & Mid(FilterContactsBy, InStr(FilterContactsBy, " FROM ")), Con)
        For Each Value As Object In FilterValues
            Cmd.Parameters.AddWithValue("?", Value)
        Next
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Reader.Read
            ' Carriage returns are removed before splitting on line feeds, so lines ending in CR
            ' LF or in LF alone both split correctly.
            Dim Lines As String() = Replace(Reader("Invoice Address").ToString, vbCr, "").Split(vbLf)
            Dim Fields As New List(Of String) From {Reader("Company Name").ToString, Reader("Contact Name").ToString}
            For i As Integer = 0 To 5
                ' A sixth line takes whatever lines are left.
                Fields.Add(If(i < Lines.Length, If(i = 5, String.Join(" ", Lines, 5, Lines.Length - 5), Lines(i)), ""))
            Next
            ' From the fourth column on, the fields are the postcode, telephone, fax, e-mail,
            ' contact type and user info 1 to 6, which brings the count to the 19 headings.
            For i As Integer = 3 To Reader.FieldCount - 1
                Fields.Add(Reader(i).ToString)
            Next
            For i As Integer = 0 To Fields.Count - 1
                ' A field holding the delimiter, a quote or a line feed is quoted and its quotes
                ' doubled, so Smith, "Jo" becomes "Smith, ""Jo""".
                If Fields(i).Contains(Delimiter) Or Fields(i).Contains("""") Or Fields(i).Contains(vbLf) Then Fields(i) = """" & Replace(Fields(i), """", """""") & """"
            Next
            ' For example, an address of eight lines gives seven fields and joins its lines six to
            ' eight with spaces; an address of two lines leaves fields three to six empty.
            Out.WriteLine(String.Join(Delimiter, Fields))
            Count += 1
        End While
        Con.Close()
        Out.Close()
        MsgBox(Count & " contacts exported to " & SaveFileDialog1.FileName, MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Adds every line of a CSV or TAB file (as the export writes it) as a new contact with its
    ''' own account number. A line without a company name, such as the headings, is skipped; a
    ''' contact type other than SUPPLIER or OTHER makes a customer.
    ''' </summary>
    Private Sub BtnImportCont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnImportCont.Click
        Dim Count As Integer = 0
        OpenFileDialog1.Title = "Import contacts"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "CSV or TAB files|*.csv;*.txt|All files|*.*"
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' The whole file is read first so that its text can decide the delimiter: a file with a
        ' tab anywhere in it is read as TAB, and any other file as CSV.
        LineIn = File.ReadAllText(OpenFileDialog1.FileName)
        Dim Parser As New FileIO.TextFieldParser(New StringReader(LineIn))
        Parser.SetDelimiters(If(LineIn.Contains(vbTab), vbTab, ","))
        ' This reads the quoted fields the export writes, doubled quotes included.
        Parser.HasFieldsEnclosedInQuotes = True
        Do Until Parser.EndOfData
            Dim Fields As String() = Parser.ReadFields()
            ' Lines are padded to 19 fields with Nothing, so short lines leave the missing fields
            ' blank, and any fields past the 19th are dropped.
            ReDim Preserve Fields(18)
            CompContact = Fields(0) : Contact = Fields(1)
            Address1 = Fields(2) : Address2 = Fields(3) : Address3 = Fields(4) : Address4 = Fields(5) : Address5 = Fields(6) : Address6 = Fields(7)
            PostCode = Fields(8) : Telephone = Fields(9) : Fax = Fields(10) : Email = Fields(11) : ContType = UCase(Fields(12))
            UserInfo1 = Fields(13) : UserInfo2 = Fields(14) : UserInfo3 = Fields(15) : UserInfo4 = Fields(16) : UserInfo5 = Fields(17) : UserInfo6 = Fields(18)
            ' Skipped lines are not counted, so the headings line never makes a contact.
            If CompContact = Nothing Or CompContact = FileHeadings(0) Then Continue Do
            If ContType <> "SUPPLIER" And ContType <> "OTHER" Then ContType = "CUSTOMER"
            ' Blank address lines are left out and the others joined with CR LF, so what the
            ' export split into six fields comes back as one address.
            Dim InvAddress As String = String.Join(vbCrLf, New String() {Address1, Address2, Address3, Address4, Address5, Address6}.Where(Function(Line) Line <> Nothing))
            ' Passing Nothing as the account number makes SaveContact generate one for each line,
            ' and the first refused or failed save ends the import with the lines saved so far
            ' counted.
            If SaveContact(ContType, Nothing, False,
                New String() {"Company Name", "Contact Name", "Invoice Address", "Invoice PostCode", "Telephone", "Fax", "Email Address", "User Info 1", "User Info 2", "User Info 3", "User Info 4", "User Info 5", "User Info 6"},
                New Object() {CompContact, Contact, InvAddress, PostCode, Telephone, Fax, Email, UserInfo1, UserInfo2, UserInfo3, UserInfo4, UserInfo5, UserInfo6}) = Nothing Then Exit Do
            Count += 1
        Loop
        Parser.Close()
        MsgBox(Count & " contacts imported", MsgBoxStyle.Information)
        Load_DataGrid()
    End Sub
#End Region

#Region " E-mail, web, maps and dialling "
    ''' <summary>
    ''' The contact box each e-mail, web, map and dial button works on.
    ''' </summary>
    Private Function BoxOf(ByVal Button As Object) As Control
        ' Buttons and boxes alternate, so the box for a button is the entry right after it; each
        ' button handled below appears in this array.
        Dim Pairs As Object() = {BtnEmailCust, TxtCustEmail, BtnEmailDelCust, TxtCustDelEmail, BtnEmailSupp, TxtSuppEmail, BtnEmailOther, TxtOtherEmail,
                                 BtnGotoCustURL, TxtCustWeb, BtnGotoSuppUrl, TxtSuppWeb, BtnGotoOtherUrl, TxtOtherWeb,
                                 BtnCustMap, TxtCustPostCode, BtnCustDelMap, TxtCustDelPostcode, BtnSuppMap, TxtSuppPostCode, BtnOtherMap, TxtOtherPostCode,
                                 BtnPhoneCust, TxtCustTelephone, BtnPhoneCustMob, TxtCustMobile, BtnFaxCust, TxtCustFax, BtnDirectCust, TxtCustDirectLine, BtnCustPhoneDelivery, TxtCustDelTelephone,
                                 BtnPhoneSupp, TxtSuppTelephone, BtnPhoneSuppMob, TxtSuppMobile, BtnFaxSupp, TxtSuppFax, BtnDirectSupp, TxtSuppDirectLine,
                                 BtnPhoneOther, TxtOtherTelephone, BtnPhoneOtherMob, TxtOtherMobile, BtnFaxOther, TxtOtherFax, BtnDirectOther, TxtOtherDirectLine}
        Return Pairs(Array.IndexOf(Pairs, Button) + 1)
    End Function

    Private Sub BtnEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEmailCust.Click, BtnEmailDelCust.Click, BtnEmailSupp.Click, BtnEmailOther.Click
        ' Any error, such as no program being registered for mailto, is ignored and nothing
        ' happens.
        On Error Resume Next
        If BoxOf(sender).Text = Nothing Then Exit Sub
        ' A mailto address passed to Process.Start opens the default mail program.
        Process.Start("mailto:" & BoxOf(sender).Text)
    End Sub

    Private Sub BtnDial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPhoneCust.Click, BtnPhoneCustMob.Click, BtnFaxCust.Click, BtnDirectCust.Click, BtnCustPhoneDelivery.Click, BtnPhoneSupp.Click, BtnPhoneSuppMob.Click, BtnFaxSupp.Click, BtnDirectSupp.Click, BtnPhoneOther.Click, BtnPhoneOtherMob.Click, BtnFaxOther.Click, BtnDirectOther.Click
        ' Errors from starting the dialler are ignored in the same way.
        On Error Resume Next
        ' Spaces are removed before the number is passed on, so "01234 567890" is dialled as
        ' 01234567890.
        If BoxOf(sender).Text = Nothing Then Exit Sub
        ' A tel address passed to Process.Start hands the number to the default dialler.
        Process.Start("tel:" & Replace(BoxOf(sender).Text, " ", ""))
    End Sub

    Private Sub BtnGotoUrl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnGotoCustURL.Click, BtnGotoSuppUrl.Click, BtnGotoOtherUrl.Click
        Dim Url As String = BoxOf(sender).Text
        If Url = Nothing Then Exit Sub
        If Not Url.StartsWith("http://") AndAlso Not Url.StartsWith("https://") Then Url = "http://" & Url
        ShowInBrowser(Url)
    End Sub

    Private Sub BtnMap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCustMap.Click, BtnCustDelMap.Click, BtnSuppMap.Click, BtnOtherMap.Click
        If BoxOf(sender).Text = Nothing Then Exit Sub
        ' The map searches for a route from the company's address to the contact's postcode.
        ShowInBrowser("http://maps.google.co.uk/maps?q=" & Settings.UrCompanyAddress5 & " to " & BoxOf(sender).Text)
    End Sub

    ''' <summary>
    ''' The browser form is a single shared form, so each call replaces the page it shows and brings
    ''' it up inside FrmMain.
    ''' </summary>
    Private Sub ShowInBrowser(ByVal Url As String)
        FrmBrowser.Hide()
        FrmBrowser.MdiParent = FrmMain
        ' Building the Uri throws on text it cannot read as an address, and that is not caught
        ' here.
        FrmBrowser.WebBrowser.Url = New System.Uri(Url)
        FrmBrowser.Show()
    End Sub
#End Region

End Class

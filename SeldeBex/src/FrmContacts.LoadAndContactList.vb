' Sets up the contacts form for the configured country, reads tax rates and band names from the
' single-row tbHouseKeeping table, and fills the contact list grid from a query built elsewhere.
' The data access shares the form-level Con, Sql, cmd, reader and DA fields, so each routine
' replaces the connection and reader the previous one left behind. FilterContactsBy and
' FilterValues must be set before Load_DataGrid runs. On close, the form resets the main window's
' Contacts button and toolbar, then forces pending finalizers to finish.
Imports System.Runtime
Imports System.Data.OleDb
Imports System.Globalization.CultureInfo
Imports System.Drawing.Printing
Imports ATSMS
Partial Public Class FrmContacts
    Inherits System.Windows.Forms.Form

    Private Sub FrmContacts_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) _
        Handles Me.FormClosed

        Hide()
        ' Unticks the main window's Contacts button so it no longer shows this form as open.
        FrmMain.TSBContacts.CheckState = CheckState.Unchecked
        FrmMain.UnCheck_Toolbar_Buttons()
        ' A full collection queues unreachable objects' finalizers, so the following wait has the
        ' finalizers to drain before control returns to the UI thread.
        GC.Collect()
        ' Under Mono, libgdiplus breaks when fonts are released on the finalizer thread while the UI thread draws.
        GC.WaitForPendingFinalizers()
    End Sub

    Private Sub FrmContacts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Mono makes a grid's window only when its tab is first shown and then binds it again,
        ' dropping the hidden columns and headings set here; the list's window is made first.
        Dim Made As Long = DtgContactList.Handle.ToInt64

        ' Country values are compared as exact strings, currency sign included, so the postcode
        ' search tab stays only for an exact "United Kingdom (£)".
        If Settings.Country <> "United Kingdom (£)" Then
            TCCustInfo.TabPages.Remove(TCPOnlinePostcodeSearch)
        End If

        ' For the US, the three tax boxes are named State, County and City, and their rates are
        ' read fresh from the database.
        If Settings.Country = "United States ($)" Then

            PnlUSCANTax.Visible = True
            ChkBoxTAXExempt.Visible = False

            ChkBoxTax1.Text = "State"
            ChkBoxTax2.Text = "County"
            ChkBoxTax3.Text = "City"

            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            Sql = "SELECT [Rate 1], [Rate 2], [Rate 3] FROM [tbHouseKeeping]"
            cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)

            ' Only the first row is read; if the table is empty, the previous USCanTax values are
            ' kept.
            If reader.Read Then
                Settings.USCanTax1 = reader("Rate 1").ToString
                Settings.USCanTax2 = reader("Rate 2").ToString
                Settings.USCanTax3 = reader("Rate 3").ToString
            End If

            Con.Close()


            LblCustPostZip.Text = "Zipcode:"
            LblCustPostZip2.Text = "Zipcode:"
            LblSuppPostZip.Text = "Zipcode:"
            LblOtherPostZip.Text = "Zipcode:"
            LblPostZipCodeSearch.Text = "Zipcode:"

            LblCustMobile.Text = "Cellular No:"
            LblSuppMobile.Text = "Cellular No:"
            LblOtherMobile.Text = "Cellular No:"
            ' Tab index 1 is the supplier tab; renaming it depends on the tab order staying fixed.
            TcContacts.TabPages.Item(1).Text = "Vendor"

            BtnNewSupp.Text = "    New Vendor"
            BtnDelSupp.Text = "     Delete Vendor"

            LblSuppSource.Text = "Vendor Source:"
            LblSuppAddress.Text = "Vendor Address:"

        Else

            ' This branch covers every non-US country, Canada included, so Canada gets the
            ' Postcode, Mobile and Supplier wording.
            PnlUSCANTax.Visible = False


            LblCustPostZip.Text = "Postcode:"
            LblCustPostZip2.Text = "Postcode:"
            LblSuppPostZip.Text = "Postcode:"
            LblOtherPostZip.Text = "Postcode:"
            LblPostZipCodeSearch.Text = "Postcode:"

            LblCustMobile.Text = "Mobile No:"
            LblSuppMobile.Text = "Mobile No:"
            LblOtherMobile.Text = "Mobile No:"
            TcContacts.TabPages.Item(1).Text = "Supplier"

            BtnNewSupp.Text = "    New Supplier"
            BtnDelSupp.Text = "     Delete Supplier"

            LblSuppSource.Text = "Supplier Source:"
            LblSuppAddress.Text = "Supplier Address:"

        End If


        ' This check runs after the branch above has hidden the panel for non-US countries, so for
        ' Canada the panel is shown again with the band names from settings.
        If Settings.Country = "Canadian ($)" Then

            PnlUSCANTax.Visible = True
            ChkBoxTAXExempt.Visible = False

            ChkBoxTax1.Text = Settings.TaxBand1Name
            ChkBoxTax2.Text = Settings.TaxBand2Name
            ChkBoxTax3.Text = Settings.TaxBand3Name


            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            Sql = "SELECT [Rate 1], [Rate 2], [Rate 3] FROM [tbHouseKeeping]"
            cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)

            If reader.Read Then
                Settings.USCanTax1 = reader("Rate 1").ToString
                Settings.USCanTax2 = reader("Rate 2").ToString
                Settings.USCanTax3 = reader("Rate 3").ToString
            End If

            Con.Close()

        End If

        Load_Band()

        LblUserTitle1.Text = Settings.UserTitle1
        LblUserTitle2.Text = Settings.UserTitle2
        LblUserTitle3.Text = Settings.UserTitle3
        LblUserTitle4.Text = Settings.UserTitle4
        LblUserTitle5.Text = Settings.UserTitle5
        LblUserTitle6.Text = Settings.UserTitle6
        ChkboxUserInfo7.Text = Settings.UserTitle7

        CmbBoxContFilter.SelectedIndex = 0
        ' Formats zero as currency in the current culture and keeps the first character. "£0.00"
        ' gives "£" and "$0.00" gives "$", but a culture that puts the symbol after the amount,
        ' such as "0,00 €", gives "0".
        BtnSetCredLim.Text = Microsoft.VisualBasic.Left(String.Format("{0:c}", 0.0), 1)

        ' A waiting customer account number wins over a supplier one. It is cleared once used, so
        ' later loads do not jump to it again. The search box lists that one account.
        If Not CustAccNo = Nothing Then
            TxtSearchAccNo.Text = CustAccNo
            CustAccNo = Nothing
            Exit Sub
        End If

        If Not SuppAccno = Nothing Then
            TxtSearchAccNo.Text = SuppAccno
            SuppAccno = Nothing
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Fills the grid from the SQL in FilterContactsBy. OleDb binds "?" placeholders by position,
    ''' not by name, so FilterValues must list the values in the order the placeholders appear. The
    ''' query must return every column named below.
    ''' </summary>
    Public Sub Load_DataGrid()

        ' A new table is built on each call, so rebinding replaces the earlier rows instead of
        ' adding to them.
        Dim dt As New DataTable()
        Dim TStyle As DataGridTableStyle = New DataGridTableStyle

        ' DA.Fill opens Con itself if it is closed and closes it again afterwards. Con is
        ' whichever connection an earlier routine last assigned.
        DA = New OleDbDataAdapter("" & FilterContactsBy & "", Con)
        For Each Value As Object In FilterValues
            DA.SelectCommand.Parameters.AddWithValue("?", Value)
        Next
        DA.Fill(dt)
        DtgContactList.DataSource = dt
        DtgContactList.Columns("Id").Visible = False
        DtgContactList.Columns("Company Name").HeaderText = "Comp / Cust"
        ' Width takes an Integer, and the string is converted implicitly.
        DtgContactList.Columns("Company Name").Width = "175"
        DtgContactList.Columns("Contact Name").HeaderText = "Comp Contact"
        DtgContactList.Columns("Contact Name").Width = "138"
        DtgContactList.Columns("Invoice Address").HeaderText = "Address"
        DtgContactList.Columns("Invoice Address").Width = "190"

        ' Only the exact US setting gets "Zip Code"; every other country, Canada included, shows
        ' "Post Code".
        If Settings.Country = "United States ($)" Then
            DtgContactList.Columns("Invoice PostCode").HeaderText = "Zip Code"
        Else
            DtgContactList.Columns("Invoice PostCode").HeaderText = "Post Code"
        End If

        DtgContactList.Columns("Invoice PostCode").Width = "75"
        DtgContactList.Columns("Telephone").Width = "100"

        DtgContactList.Columns("Account Number").HeaderText = "Acc No"
        DtgContactList.Columns("Account Number").Width = "55"

        DtgContactList.Columns("Email Address").Visible = False
        DtgContactList.Columns("Country").Visible = False

        If Settings.AltDTGColours Then
            DtgContactList.AlternatingRowsDefaultCellStyle.BackColor = Color.Linen
        Else
            DtgContactList.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        End If

    End Sub

    Public Sub Load_Band()
        ' Any error moves on to the next statement. If the database cannot be opened, the combo
        ' gets no items and the SelectedIndex assignment below fails silently too.
        On Error Resume Next
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Sql = "SELECT [Band Name], [Band Name2], [Band Name3] FROM [tbHouseKeeping]"
        cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)

        ' Each row adds its three band names in column order, so a one-row table gives exactly
        ' three items.
        Do While reader.Read = True
            CmbBoxBand.Items.Add(reader("Band Name"))
            CmbBoxBand.Items.Add(reader("Band Name2"))
            CmbBoxBand.Items.Add(reader("Band Name3"))
        Loop

        Con.Close()

        ' Selects the first band name. This only succeeds if at least one row was read.
        CmbBoxBand.SelectedIndex = 0

    End Sub

    Private Sub DtgConList_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles DtgContactList.CellDoubleClick

        ' The event's row and column are not passed on to DisplayInfo.
        DisplayInfo()

    End Sub

End Class

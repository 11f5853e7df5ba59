''' <summary>
''' Lets the user lay out the header of a customer quote by positioning the logo picture box and
''' fourteen labels, and stores each position in the table tbCustQuoHeader as "X,Y" text, one column
''' per item. On load, Load_Coordinates reads the first row and moves every control to its stored
''' point. The user then drags an item with the left mouse button or nudges it one pixel at a time
''' with the arrow buttons. LblItem.Text is the shared state between the two: each drag handler
''' writes the item's display name there, and the arrow handlers switch on that exact text. BtnSave
''' replaces the table's contents with a single row holding the current positions, so the next load
''' restores this layout.
''' </summary>
Public Class FrmCustQuo 

    Private Sub FrmCustInv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' 815 by 440 is the same size ChkBoxSafeArea restores when unchecked, so the form opens in
        ' its narrow layout.
        Me.Width = 815
        Me.Height = 440

        ' Positions are applied before the logo is loaded. The picture box is therefore already in
        ' place when its image and size are set below.
        Call Load_Coordinates()
        Call Load_CompanyLogo()

        ' The border is removed only when a company logo exists. Otherwise the picture box keeps
        ' whatever border style it already has.
        If UrCompanyLogo IsNot Nothing Then
            PicBoxLogo.BorderStyle = BorderStyle.None
        End If
        ' The image and dimensions come from Settings, so the box takes the stored logo's size
        ' rather than a size saved in tbCustQuoHeader.
        PicBoxLogo.Image = Settings.UrCompanyLogo
        PicBoxLogo.Width = Settings.UrCompanyLogoWidth
        PicBoxLogo.Height = Settings.UrCompanyLogoHeight

    End Sub

    Dim LocalMousePosition As Point

    ''' <summary>
    ''' These fields hold the raw "X,Y" strings read by Load_Coordinates, one per column of
    ''' tbCustQuoHeader. They are typed Object and stay Nothing until a row has been read.
    ''' </summary>
    Dim Logo, UrCompName, UrAddress, Telephone, Fax, Company, Vat, QuoNo, QuoDate, CustCompName, CustContName, CustAddress, AccNo, QuoText, DateDue As Object

    ''' <summary>
    ''' Reads the saved layout and moves the fifteen controls to the positions it holds. Each column
    ''' is expected to contain two integers separated by a comma, in the same form that
    ''' BtnSave_Click writes.
    ''' </summary>
    Sub Load_Coordinates()

        ' Any statement that raises an error is skipped and execution carries on with the next
        ' one. An empty table or a malformed value therefore never stops the form from opening;
        ' the affected controls are simply not moved to a stored point.
        On Error Resume Next

        Dim Strsql As String = Nothing
        Dim Cmd As OleDb.OleDbCommand
        Dim Con As OleDb.OleDbConnection
        Dim Dr As OleDb.OleDbDataReader
        Dim MyRecords As Integer

        MyRecords = Nothing

        ' Database is the path of the Access file and is supplied outside this class. The Jet 4.0
        ' OLE DB provider opens it.
        Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)

        Strsql = "SELECT * FROM [tbCustQuoHeader]"
        Cmd = New OleDb.OleDbCommand(Strsql, Con)

        Con.Open()

        ' CloseConnection ties the connection's lifetime to the reader. The explicit Con.Close
        ' below also closes it once the values have been copied out.
        Dr = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        ' Only the first row is read. BtnSave_Click keeps the table at a single row, so this is
        ' the saved layout. If there is no row, every field stays Nothing and the position lines
        ' below have nothing to apply.
        If Dr.Read Then
            Logo = Dr.Item("Logo").ToString
            UrCompName = Dr.Item("UrCompName").ToString
            UrAddress = Dr.Item("UrAddress").ToString
            Telephone = Dr.Item("Telephone").ToString
            Fax = Dr.Item("Fax").ToString
            Company = Dr.Item("Company").ToString
            Vat = Dr.Item("Vat").ToString
            QuoNo = Dr.Item("QuoNo").ToString
            QuoDate = Dr.Item("QuoDate").ToString
            CustCompName = Dr.Item("CustCompName").ToString
            CustContName = Dr.Item("CustContName").ToString
            CustAddress = Dr.Item("CustAddress").ToString
            AccNo = Dr.Item("AccNo").ToString
            QuoText = Dr.Item("QuoText").ToString
            DateDue = Dr.Item("DateDue").ToString
        End If

        ' The connection is released before any control is touched, because the remaining work
        ' only uses the copied strings.
        Con.Close()

        'Logo
        Dim Sp0 As Object = Split(Logo, ",")(0)
        ' A value with no comma has no element 1, so this line fails and is skipped under On Error
        ' Resume Next.
        Dim Sp1 As Object = Split(Logo, ",")(1)
        ' The same split-and-place pattern repeats below for each label, pairing every column with
        ' its control in the same order BtnSave_Click uses.
        PicBoxLogo.Location = New Point(Sp0, Sp1)

        'UrComp Name
        Sp0 = Split(UrCompName, ",")(0)
        Sp1 = Split(UrCompName, ",")(1)
        LblUrCompanyName.Location = New Point(Sp0, Sp1)

        'Address
        Sp0 = Split(UrAddress, ",")(0)
        Sp1 = Split(UrAddress, ",")(1)
        LblUrAddress.Location = New Point(Sp0, Sp1)

        'Telephone
        Sp0 = Split(Telephone, ",")(0)
        Sp1 = Split(Telephone, ",")(1)
        LblPhone.Location = New Point(Sp0, Sp1)

        'Fax
        Sp0 = Split(Fax, ",")(0)
        Sp1 = Split(Fax, ",")(1)
        LblFax.Location = New Point(Sp0, Sp1)

        'Company
        Sp0 = Split(Company, ",")(0)
        Sp1 = Split(Company, ",")(1)
        LblCompReg.Location = New Point(Sp0, Sp1)

        'Vat
        Sp0 = Split(Vat, ",")(0)
        Sp1 = Split(Vat, ",")(1)
        LblVatTax.Location = New Point(Sp0, Sp1)

        'Quote No
        Sp0 = Split(QuoNo, ",")(0)
        Sp1 = Split(QuoNo, ",")(1)
        LblQuoNo.Location = New Point(Sp0, Sp1)

        'Quote Date
        Sp0 = Split(QuoDate, ",")(0)
        Sp1 = Split(QuoDate, ",")(1)
        LblQuoDate.Location = New Point(Sp0, Sp1)

        'Customer company name
        Sp0 = Split(CustCompName, ",")(0)
        Sp1 = Split(CustCompName, ",")(1)
        LblCustCompanyName.Location = New Point(Sp0, Sp1)

        'Customer Contact name
        Sp0 = Split(CustContName, ",")(0)
        Sp1 = Split(CustContName, ",")(1)
        LblCustContactName.Location = New Point(Sp0, Sp1)

        'Customer Address
        Sp0 = Split(CustAddress, ",")(0)
        Sp1 = Split(CustAddress, ",")(1)
        LblCustAddress.Location = New Point(Sp0, Sp1)

        'Aacount Number
        Sp0 = Split(AccNo, ",")(0)
        Sp1 = Split(AccNo, ",")(1)
        LblAccNo.Location = New Point(Sp0, Sp1)

        'Quote Text
        Sp0 = Split(QuoText, ",")(0)
        Sp1 = Split(QuoText, ",")(1)
        LblQuoText.Location = New Point(Sp0, Sp1)

        'Date Due
        Sp0 = Split(DateDue, ",")(0)
        Sp1 = Split(DateDue, ",")(1)
        ' The due-date label is the last of the fifteen items. Its column is the last placeholder,
        ' {14}, in the save statement.
        LblDateDue.Location = New Point(Sp0, Sp1)

    End Sub

    ''' <summary>
    ''' Saves the current layout in three steps against the connection Con: delete every row, insert
    ''' one starting row, then update that row with all fifteen positions.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        ' Removing all rows first means the table can never hold more than the single row written
        ' below. That is the row Load_Coordinates reads first.
        Sql = "DELETE * FROM [tbCustQuoHeader]" 'Clear the current record before adding changes
        Cmd = New OleDb.OleDbCommand(Sql, Con)

        Try
            Con.Open()
            Cmd.ExecuteNonQuery()
        Finally
            Con.Close()
        End Try

        ' The UPDATE below has no WHERE clause, so it only has something to change once this row
        ' exists. Logo is seeded with "0,0", and the other columns get the table's defaults until
        ' the update fills them.
        Sql = "INSERT INTO [tbCustQuoHeader] ([Logo]) VALUES ('0,0')" 'Add blank record to the table before updating
        Cmd = New OleDb.OleDbCommand(Sql, Con)

        Try
            Con.Open()
            Cmd.ExecuteNonQuery()
        Finally
            Con.Close()
        End Try

        Dim Buffer As New System.Text.StringBuilder

        Dim parms As New ArrayList

        ' Placeholders {0} to {14} are filled by position from parms. The Add calls below must
        ' stay in the same order as the columns here, or positions will be saved into the wrong
        ' columns.
        Buffer.Append("UPDATE [tbCustQuoHeader] SET [Logo]='{0}', [UrCompName]='{1}', [UrAddress]='{2}', [Telephone]='{3}', [Fax]='{4}'," & _
                    " [Company]='{5}', [Vat]='{6}', [QuoNo]='{7}', [QuoDate]='{8}', [CustCompName]='{9}', [CustContName]='{10}', [CustAddress]='{11}', [AccNo]='{12}', [QuoText]='{13}', [DateDue]='{14}'")

        ' Each entry is "X,Y" built from the control's current location. For example, a logo at
        ' (12, 30) becomes "12,30", which Load_Coordinates later splits back into a point.
        parms.Add(PicBoxLogo.Location.X & "," & PicBoxLogo.Location.Y).ToString()
        parms.Add(LblUrCompanyName.Location.X & "," & LblUrCompanyName.Location.Y).ToString()
        parms.Add(LblUrAddress.Location.X & "," & LblUrAddress.Location.Y).ToString()
        parms.Add(LblPhone.Location.X & "," & LblPhone.Location.Y).ToString()
        parms.Add(LblFax.Location.X & "," & LblFax.Location.Y).ToString()
        parms.Add(LblCompReg.Location.X & "," & LblCompReg.Location.Y).ToString()
        parms.Add(LblVatTax.Location.X & "," & LblVatTax.Location.Y).ToString()
        parms.Add(LblQuoNo.Location.X & "," & LblQuoNo.Location.Y).ToString()
        parms.Add(LblQuoDate.Location.X & "," & LblQuoDate.Location.Y).ToString()
        parms.Add(LblCustCompanyName.Location.X & "," & LblCustCompanyName.Location.Y).ToString()
        parms.Add(LblCustContactName.Location.X & "," & LblCustContactName.Location.Y).ToString()
        parms.Add(LblCustAddress.Location.X & "," & LblCustAddress.Location.Y).ToString()
        parms.Add(LblAccNo.Location.X & "," & LblAccNo.Location.Y).ToString()
        parms.Add(LblQuoText.Location.X & "," & LblQuoText.Location.Y).ToString()
        parms.Add(LblDateDue.Location.X & "," & LblDateDue.Location.Y).ToString()

        ' String.Format receives the ArrayList as an object array, so each entry fills the
        ' placeholder with the matching index.
        Sql = String.Format(Buffer.ToString, parms.ToArray)

        Cmd = New OleDb.OleDbCommand(Sql, Con)
        ' Only this final UPDATE reports a failure. The DELETE and INSERT above only close the
        ' connection when they fail.
        Try
            Con.Open()
            Cmd.ExecuteNonQuery()
            MsgBox("Quote header saved", MsgBoxStyle.Information)
        Catch
            MsgBox("Save failed", MsgBoxStyle.Critical)
        Finally
            Con.Close()
        End Try

    End Sub

    ''' <summary>
    ''' While the left button is held, the logo follows the cursor. The handler also records "Logo"
    ''' as the item that the arrow buttons will move.
    ''' </summary>
    Private Sub PicBoxLogo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicBoxLogo.MouseMove

        If e.Button = MouseButtons.Left Then
            ' Cursor.Position is in screen coordinates. PointToClient converts it to the form's
            ' client coordinates, which Location uses, so the control's top-left corner lands
            ' under the pointer.
            PicBoxLogo.Location = New Point(Me.PointToClient(Cursor.Position))
            ' This text is the key the arrow-button handlers match on. It must equal their Case
            ' label exactly, including case and spacing.
            LblItem.Text = "Logo"
        End If

    End Sub

    ''' <summary>
    ''' Each label below uses the same drag pattern as the logo, each writing its own display name
    ''' into LblItem.
    ''' </summary>
    Private Sub LblUrCompanyName_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblUrCompanyName.MouseMove

        If e.Button = MouseButtons.Left Then
            LblUrCompanyName.Location = New Point(Me.PointToClient(Cursor.Position))
            LblItem.Text = "Your Company Name"
        End If

    End Sub

    Private Sub LblUrAddress_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblUrAddress.MouseMove

        If e.Button = MouseButtons.Left Then
            LblUrAddress.Location = New Point(Me.PointToClient(Cursor.Position))
            LblItem.Text = "Your Address"
        End If

    End Sub

    Private Sub LblPhone_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblPhone.MouseMove

        If e.Button = MouseButtons.Left Then
            LblPhone.Location = New Point(Me.PointToClient(Cursor.Position))
            LblItem.Text = "Phone Number"
        End If

    End Sub

    Private Sub LblFax_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblFax.MouseMove

        If e.Button = MouseButtons.Left Then
            LblFax.Location = New Point(Me.PointToClient(Cursor.Position))
            LblItem.Text = "Fax Number"
        End If

    End Sub

    ''' <summary>
    ''' The name "Company/Reg" includes the slash, and BtnLeft_Click and the other arrow handlers
    ''' expect that exact text.
    ''' </summary>
    Private Sub LblCompReg_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblCompReg.MouseMove

        If e.Button = MouseButtons.Left Then
            LblCompReg.Location = New Point(Me.PointToClient(Cursor.Position))
            LblItem.Text = "Company/Reg"
        End If

    End Sub

    Private Sub LblVatTax_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblVatTax.MouseMove

        If e.Button = MouseButtons.Left Then
            LblVatTax.Location = New Point(Me.PointToClient(Cursor.Position))
            LblItem.Text = "Vat/Tax"
        End If

    End Sub

    Private Sub LblQuoNo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblQuoNo.MouseMove

        If e.Button = MouseButtons.Left Then
            LblQuoNo.Location = New Point(Me.PointToClient(Cursor.Position))
            LblItem.Text = "Quote Number"
        End If

    End Sub

    Private Sub LblQuoDate_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblQuoDate.MouseMove

        If e.Button = MouseButtons.Left Then
            LblQuoDate.Location = New Point(Me.PointToClient(Cursor.Position))
            LblItem.Text = "Quote Date"
        End If

    End Sub

    Private Sub LblCustCompanyName_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblCustCompanyName.MouseMove

        If e.Button = MouseButtons.Left Then
            LblCustCompanyName.Location = New Point(Me.PointToClient(Cursor.Position))
            LblItem.Text = "Customer Company Name"
        End If

    End Sub

    Private Sub LblCustContactName_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblCustContactName.MouseMove

        If e.Button = MouseButtons.Left Then
            LblCustContactName.Location = New Point(Me.PointToClient(Cursor.Position))
            LblItem.Text = "Customer Contact Name"
        End If

    End Sub

    Private Sub LblCustAddress_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblCustAddress.MouseMove

        If e.Button = MouseButtons.Left Then
            LblCustAddress.Location = New Point(Me.PointToClient(Cursor.Position))
            LblItem.Text = "Customer Address"
        End If

    End Sub

    Private Sub LblAccNo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblAccNo.MouseMove

        If e.Button = MouseButtons.Left Then
            LblAccNo.Location = New Point(Me.PointToClient(Cursor.Position))
            LblItem.Text = "Account Number"
        End If

    End Sub

    Private Sub LblQuoText_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblQuoText.MouseMove

        If e.Button = MouseButtons.Left Then
            LblQuoText.Location = New Point(Me.PointToClient(Cursor.Position))
            LblItem.Text = "Quote Text"
        End If

    End Sub

    ''' <summary>
    ''' This is the last drag handler. Together the handlers cover the same fifteen items that
    ''' Load_Coordinates places and BtnSave_Click saves.
    ''' </summary>
    Private Sub LblDateDue_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblDateDue.MouseMove

        If e.Button = MouseButtons.Left Then
            LblDateDue.Location = New Point(Me.PointToClient(Cursor.Position))
            LblItem.Text = "Date Due"
        End If

    End Sub

    ''' <summary>
    ''' Moves the item last dragged one pixel left by taking 1 from X. If LblItem.Text matches no
    ''' Case, for example before anything has been dragged, nothing moves.
    ''' </summary>
    Private Sub BtnLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnLeft.Click
        Select Case LblItem.Text
            Case "Logo"
                PicBoxLogo.Location = New Point(PicBoxLogo.Location.X() - 1, PicBoxLogo.Location.Y)
            Case "Your Company Name"
                LblUrCompanyName.Location = New Point(LblUrCompanyName.Location.X() - 1, LblUrCompanyName.Location.Y)
            Case "Your Address"
                LblUrAddress.Location = New Point(LblUrAddress.Location.X() - 1, LblUrAddress.Location.Y)
            Case "Phone Number"
                LblPhone.Location = New Point(LblPhone.Location.X() - 1, LblPhone.Location.Y)
            Case "Fax Number"
                LblFax.Location = New Point(LblFax.Location.X() - 1, LblFax.Location.Y)
            Case "Company/Reg"
                LblCompReg.Location = New Point(LblCompReg.Location.X() - 1, LblCompReg.Location.Y)
            Case "Vat/Tax"
                LblVatTax.Location = New Point(LblVatTax.Location.X() - 1, LblVatTax.Location.Y)
            Case "Quote Number"
                LblQuoNo.Location = New Point(LblQuoNo.Location.X() - 1, LblQuoNo.Location.Y)
            Case "Quote Date"
                LblQuoDate.Location = New Point(LblQuoDate.Location.X() - 1, LblQuoDate.Location.Y)
            Case "Customer Company Name"
                LblCustCompanyName.Location = New Point(LblCustCompanyName.Location.X() - 1, LblCustCompanyName.Location.Y)
            Case "Customer Contact Name"
                LblCustContactName.Location = New Point(LblCustContactName.Location.X() - 1, LblCustContactName.Location.Y)
            Case "Customer Address"
                LblCustAddress.Location = New Point(LblCustAddress.Location.X() - 1, LblCustAddress.Location.Y)
            Case "Account Number"
                LblAccNo.Location = New Point(LblAccNo.Location.X() - 1, LblAccNo.Location.Y)
            Case "Quote Text"
                LblQuoText.Location = New Point(LblQuoText.Location.X() - 1, LblQuoText.Location.Y)
            Case "Date Due"
                LblDateDue.Location = New Point(LblDateDue.Location.X() - 1, LblDateDue.Location.Y)
        End Select
    End Sub

    ''' <summary>
    ''' Moves the selected item one pixel right. For example, a label at (200, 50) moves to (201,
    ''' 50).
    ''' </summary>
    Private Sub BtnRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRight.Click
        Select Case LblItem.Text
            Case "Logo"
                PicBoxLogo.Location = New Point(PicBoxLogo.Location.X() + 1, PicBoxLogo.Location.Y)
            Case "Your Company Name"
                LblUrCompanyName.Location = New Point(LblUrCompanyName.Location.X() + 1, LblUrCompanyName.Location.Y)
            Case "Your Address"
                LblUrAddress.Location = New Point(LblUrAddress.Location.X() + 1, LblUrAddress.Location.Y)
            Case "Phone Number"
                LblPhone.Location = New Point(LblPhone.Location.X() + 1, LblPhone.Location.Y)
            Case "Fax Number"
                LblFax.Location = New Point(LblFax.Location.X() + 1, LblFax.Location.Y)
            Case "Company/Reg"
                LblCompReg.Location = New Point(LblCompReg.Location.X() + 1, LblCompReg.Location.Y)
            Case "Vat/Tax"
                LblVatTax.Location = New Point(LblVatTax.Location.X() + 1, LblVatTax.Location.Y)
            Case "Quote Number"
                LblQuoNo.Location = New Point(LblQuoNo.Location.X() + 1, LblQuoNo.Location.Y)
            Case "Quote Date"
                LblQuoDate.Location = New Point(LblQuoDate.Location.X() + 1, LblQuoDate.Location.Y)
            Case "Customer Company Name"
                LblCustCompanyName.Location = New Point(LblCustCompanyName.Location.X() + 1, LblCustCompanyName.Location.Y)
            Case "Customer Contact Name"
                LblCustContactName.Location = New Point(LblCustContactName.Location.X() + 1, LblCustContactName.Location.Y)
            Case "Customer Address"
                LblCustAddress.Location = New Point(LblCustAddress.Location.X() + 1, LblCustAddress.Location.Y)
            Case "Account Number"
                LblAccNo.Location = New Point(LblAccNo.Location.X() + 1, LblAccNo.Location.Y)
            Case "Quote Text"
                LblQuoText.Location = New Point(LblQuoText.Location.X() + 1, LblQuoText.Location.Y)
            Case "Date Due"
                LblDateDue.Location = New Point(LblDateDue.Location.X() + 1, LblDateDue.Location.Y)
        End Select
    End Sub

    ''' <summary>
    ''' In form client coordinates Y grows downward, so subtracting 1 from Y moves the item up one
    ''' pixel.
    ''' </summary>
    Private Sub BtnUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUp.Click
        Select Case LblItem.Text
            Case "Logo"
                PicBoxLogo.Location = New Point(PicBoxLogo.Location.X(), PicBoxLogo.Location.Y() - 1)
            Case "Your Company Name"
                LblUrCompanyName.Location = New Point(LblUrCompanyName.Location.X(), LblUrCompanyName.Location.Y() - 1)
            Case "Your Address"
                LblUrAddress.Location = New Point(LblUrAddress.Location.X(), LblUrAddress.Location.Y() - 1)
            Case "Phone Number"
                LblPhone.Location = New Point(LblPhone.Location.X(), LblPhone.Location.Y() - 1)
            Case "Fax Number"
                LblFax.Location = New Point(LblFax.Location.X(), LblFax.Location.Y() - 1)
            Case "Company/Reg"
                LblCompReg.Location = New Point(LblCompReg.Location.X(), LblCompReg.Location.Y() - 1)
            Case "Vat/Tax"
                LblVatTax.Location = New Point(LblVatTax.Location.X(), LblVatTax.Location.Y() - 1)
            Case "Quote Number"
                LblQuoNo.Location = New Point(LblQuoNo.Location.X(), LblQuoNo.Location.Y() - 1)
            Case "Quote Date"
                LblQuoDate.Location = New Point(LblQuoDate.Location.X(), LblQuoDate.Location.Y() - 1)
            Case "Customer Company Name"
                LblCustCompanyName.Location = New Point(LblCustCompanyName.Location.X(), LblCustCompanyName.Location.Y() - 1)
            Case "Customer Contact Name"
                LblCustContactName.Location = New Point(LblCustContactName.Location.X(), LblCustContactName.Location.Y() - 1)
            Case "Customer Address"
                LblCustAddress.Location = New Point(LblCustAddress.Location.X(), LblCustAddress.Location.Y() - 1)
            Case "Account Number"
                LblAccNo.Location = New Point(LblAccNo.Location.X(), LblAccNo.Location.Y() - 1)
            Case "Quote Text"
                LblQuoText.Location = New Point(LblQuoText.Location.X(), LblQuoText.Location.Y() - 1)
            Case "Date Due"
                LblDateDue.Location = New Point(LblDateDue.Location.X(), LblDateDue.Location.Y() - 1)
        End Select
    End Sub

    ''' <summary>
    ''' Adds 1 to Y, which moves the selected item down one pixel, for example from (200, 50) to
    ''' (200, 51).
    ''' </summary>
    Private Sub BtnDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDown.Click
        Select Case LblItem.Text
            Case "Logo"
                PicBoxLogo.Location = New Point(PicBoxLogo.Location.X(), PicBoxLogo.Location.Y() + 1)
            Case "Your Company Name"
                LblUrCompanyName.Location = New Point(LblUrCompanyName.Location.X(), LblUrCompanyName.Location.Y() + 1)
            Case "Your Address"
                LblUrAddress.Location = New Point(LblUrAddress.Location.X(), LblUrAddress.Location.Y() + 1)
            Case "Phone Number"
                LblPhone.Location = New Point(LblPhone.Location.X(), LblPhone.Location.Y() + 1)
            Case "Fax Number"
                LblFax.Location = New Point(LblFax.Location.X(), LblFax.Location.Y() + 1)
            Case "Company/Reg"
                LblCompReg.Location = New Point(LblCompReg.Location.X(), LblCompReg.Location.Y() + 1)
            Case "Vat/Tax"
                LblVatTax.Location = New Point(LblVatTax.Location.X(), LblVatTax.Location.Y() + 1)
            Case "Quote Number"
                LblQuoNo.Location = New Point(LblQuoNo.Location.X(), LblQuoNo.Location.Y() + 1)
            Case "Quote Date"
                LblQuoDate.Location = New Point(LblQuoDate.Location.X(), LblQuoDate.Location.Y() + 1)
            Case "Customer Company Name"
                LblCustCompanyName.Location = New Point(LblCustCompanyName.Location.X(), LblCustCompanyName.Location.Y() + 1)
            Case "Customer Contact Name"
                LblCustContactName.Location = New Point(LblCustContactName.Location.X(), LblCustContactName.Location.Y() + 1)
            Case "Customer Address"
                LblCustAddress.Location = New Point(LblCustAddress.Location.X(), LblCustAddress.Location.Y() + 1)
            Case "Account Number"
                LblAccNo.Location = New Point(LblAccNo.Location.X(), LblAccNo.Location.Y() + 1)
            Case "Quote Text"
                LblQuoText.Location = New Point(LblQuoText.Location.X(), LblQuoText.Location.Y() + 1)
            Case "Date Due"
                LblDateDue.Location = New Point(LblDateDue.Location.X(), LblDateDue.Location.Y() + 1)
        End Select
    End Sub

    ''' <summary>
    ''' Switches the form between 1012 and 815 pixels wide while the height stays at 440. Unchecking
    ''' returns the form to the size set in the Load handler.
    ''' </summary>
    Private Sub ChkBoxSafeArea_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxSafeArea.CheckedChanged
        If ChkBoxSafeArea.Checked = True Then
            Me.Width = 1012
            Me.Height = 440
        Else
            Me.Width = 815
            Me.Height = 440
        End If
    End Sub

End Class

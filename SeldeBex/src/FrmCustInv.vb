''' <summary>
''' Lets the user lay out the header of an invoice and delivery note on screen, then stores and
''' restores that layout from an Access database. On load, one row of "x,y" strings is read from
''' tbCustInvHeader and used to place the logo picture box and each header label. The user drags a
''' control with the left mouse button, or fine-tunes it with the four arrow buttons, and Save
''' writes every position back. Each drag handler writes a caption into LblItem, and the arrow
''' buttons pick their target by matching that exact caption text, so the two sets of strings must
''' stay in step. The module-level fields hold the raw strings read on load, and saving goes through
''' the shared Settings connection and command.
''' </summary>
Public Class FrmCustInv

    Dim LocalMousePosition As System.Drawing.Point

    ''' <summary>
    ''' Each of these untyped fields holds the raw stored position of one control as text, for
    ''' example "120,15". The field name matches its column in tbCustInvHeader, except CustPONo,
    ''' which comes from the "Customer PO Number" column. They are filled only by Load_Coordinates.
    ''' </summary>
    Dim Logo
    Dim UrCompName
    Dim UrAddress
    Dim Telephone
    Dim Fax
    Dim Company
    Dim Vat
    Dim InvNo
    Dim InvDate
    Dim CustCompName
    Dim CustContName
    Dim CustAddress
    Dim AccNo
    Dim InvText
    Dim DateDue
    Dim CustPONo

    Private Sub FrmCustInv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only these two exact Settings.Country strings produce "Tax Invoice"; any other value,
        ' including an empty one, falls to "Invoice". The text is set before Load_Coordinates
        ' runs, which moves the label but leaves its text alone.
        If Settings.Country <> "Australian ($)" And Settings.Country <> "New Zealand ($)" Then
            LblInvText.Text = "Invoice"
        Else
            LblInvText.Text = "Tax Invoice"
        End If


        'Find and load previously saved layout
        Me.Width = 815
        ' This 815 x 440 size is the same one ChkBoxSafeArea_CheckedChanged restores when the box
        ' is cleared, so the form opens in its narrow state.
        Me.Height = 440

        ' Positions are applied before the logo image and size are set, so the picture box gets
        ' its stored location first and its dimensions afterwards.
        Load_Coordinates()
        ' UrCompanyLogo, UrCompanyLogoWidth and UrCompanyLogoHeight are read from Settings
        ' straight after this call, so the call has to come first.
        Call Settings.Load_CompanyLogo()
        If Settings.UrCompanyLogo IsNot Nothing Then
            PicBoxLogo.BorderStyle = BorderStyle.None 'change from fixed single otherwise a border appeared below the image selected for the logo
        End If
        ' When no logo is loaded the image is Nothing and the box keeps its designer border, which
        ' still gives the user a visible area to drag.
        PicBoxLogo.Image = Settings.UrCompanyLogo
        PicBoxLogo.Width = Settings.UrCompanyLogoWidth
        PicBoxLogo.Height = Settings.UrCompanyLogoHeight
    End Sub

    ''' <summary>
    ''' Reads the saved layout and moves each control to it. Because of On Error Resume Next, any
    ''' failing statement is skipped and the next one runs. That covers an unreachable database, an
    ''' empty table, a missing column or a value without a comma. A control whose value fails can
    ''' therefore keep its designer position, or pick up values left over from an earlier block.
    ''' </summary>
    Sub Load_Coordinates()

        On Error Resume Next
        Dim Sql As String = Nothing
        Dim Cmd As OleDb.OleDbCommand
        Dim Con As OleDb.OleDbConnection
        Dim Read As OleDb.OleDbDataReader

        Dim MyDir As String = Nothing
        ' Opens the Access file named by Settings.Database through the Jet 4.0 OLE DB provider.
        ' This is a private connection, separate from the shared Settings.Con used when saving.
        Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)

        ' There is no WHERE or ORDER BY clause. This works only because BtnSave_Click leaves
        ' exactly one row in the table.
        Sql = "SELECT * FROM [tbCustInvHeader]"
        Cmd = New OleDb.OleDbCommand(Sql, Con)
        Con.Open()
        ' CloseConnection ties the connection's lifetime to the reader.
        Read = Cmd.ExecuteReader(System.Data.CommandBehavior.CloseConnection)

        ' Only the first row is used. If the table has no row the fields keep their earlier
        ' values, which on first load are Nothing, and every Split below then fails and is
        ' skipped.
        If Read.Read Then
            Logo = Read("Logo").ToString
            UrCompName = Read("UrCompName").ToString
            UrAddress = Read("UrAddress").ToString
            Telephone = Read("Telephone").ToString
            Fax = Read("Fax").ToString
            Company = Read("Company").ToString
            Vat = Read("Vat").ToString
            InvNo = Read("InvNo").ToString
            InvDate = Read("InvDate").ToString
            CustCompName = Read("CustCompName").ToString
            CustContName = Read("CustContName").ToString
            CustAddress = Read("CustAddress").ToString
            AccNo = Read("AccNo").ToString
            InvText = Read("InvText").ToString
            DateDue = Read("DateDue").ToString
            ' This column name contains spaces and is indexed by its exact text, while the form
            ' keeps it in the shorter field CustPONo.
            CustPONo = Read("Customer PO Number").ToString

        End If

        ' The data has all been copied into fields, so the database is released before any control
        ' is moved.
        Con.Close()

        ' These are untyped and hold strings. New Point converts them to Integer at run time, so
        ' "120" becomes 120 and a non-numeric piece raises an error that Resume Next skips. They
        ' are reused by every block below, so a skipped assignment leaves the previous control's
        ' value in place.
        Dim xPos
        Dim yPos

        'Set Logo Hor and Ver coordinates
        xPos = Split(Logo, ",")(0)
        ' Index 1 exists only if the stored text contains a comma. A stored "120,15" gives xPos
        ' "120" and yPos "15", so the logo lands at (120,15). A bare "120" errors on this line.
        yPos = Split(Logo, ",")(1)
        ' The point is relative to the form's client area, the same space the drag handlers use,
        ' so saved and restored positions agree.
        PicBoxLogo.Location = New System.Drawing.Point(xPos, yPos)

        'Set UrCompName Hor and Ver coordinates
        xPos = Split(UrCompName, ",")(0)
        yPos = Split(UrCompName, ",")(1)
        LblUrCompanyName.Location = New System.Drawing.Point(xPos, yPos)

        'Set UrAddress Hor and Ver coordinates
        xPos = Split(UrAddress, ",")(0)
        yPos = Split(UrAddress, ",")(1)
        LblUrAddress.Location = New System.Drawing.Point(xPos, yPos)

        'Set Telephone Hor and Ver coordinates
        xPos = Split(Telephone, ",")(0)
        yPos = Split(Telephone, ",")(1)
        LblPhone.Location = New System.Drawing.Point(xPos, yPos)

        'Set Fax Hor and Ver coordinates
        xPos = Split(Fax, ",")(0)
        yPos = Split(Fax, ",")(1)
        LblFax.Location = New System.Drawing.Point(xPos, yPos)

        'Set Company Hor and Ver coordinates
        xPos = Split(Company, ",")(0)
        yPos = Split(Company, ",")(1)
        LblCompReg.Location = New System.Drawing.Point(xPos, yPos)

        'Set Vat Hor and Ver coordinates
        xPos = Split(Vat, ",")(0)
        yPos = Split(Vat, ",")(1)
        LblVatTax.Location = New System.Drawing.Point(xPos, yPos)

        'Set InvNo Hor and Ver coordinates
        xPos = Split(InvNo, ",")(0)
        yPos = Split(InvNo, ",")(1)
        LblInvNo.Location = New System.Drawing.Point(xPos, yPos)

        'Set InvDate Hor and Ver coordinates
        xPos = Split(InvDate, ",")(0)
        yPos = Split(InvDate, ",")(1)
        LblInvDate.Location = New System.Drawing.Point(xPos, yPos)

        'Set CustCompName Hor and Ver coordinates
        xPos = Split(CustCompName, ",")(0)
        yPos = Split(CustCompName, ",")(1)
        LblCustCompanyName.Location = New System.Drawing.Point(xPos, yPos)

        'Set CustContName Hor and Ver coordinates
        xPos = Split(CustContName, ",")(0)
        yPos = Split(CustContName, ",")(1)
        LblCustContactName.Location = New System.Drawing.Point(xPos, yPos)

        'Set CustAddress Hor and Ver coordinates
        xPos = Split(CustAddress, ",")(0)
        yPos = Split(CustAddress, ",")(1)
        LblCustAddress.Location = New System.Drawing.Point(xPos, yPos)

        'Set AccNo Hor and Ver coordinates
        xPos = Split(AccNo, ",")(0)
        yPos = Split(AccNo, ",")(1)
        LblAccNo.Location = New System.Drawing.Point(xPos, yPos)

        'Set InvText Hor and Ver coordinates
        xPos = Split(InvText, ",")(0)
        yPos = Split(InvText, ",")(1)
        ' The same label gets its "Invoice" or "Tax Invoice" text in FrmCustInv_Load; only its
        ' position comes from here.
        LblInvText.Location = New System.Drawing.Point(xPos, yPos)

        'Set DateDue Hor and Ver coordinates
        xPos = Split(DateDue, ",")(0)
        yPos = Split(DateDue, ",")(1)
        LblDateDue.Location = New System.Drawing.Point(xPos, yPos)

        'Set CustPONo Hor and Ver coordinates
        xPos = Split(CustPONo, ",")(0)
        yPos = Split(CustPONo, ",")(1)
        LblCustPONo.Location = New System.Drawing.Point(xPos, yPos)

    End Sub


    ''' <summary>
    ''' Replaces the stored layout in three steps on the shared connection: delete all rows, insert
    ''' one blank row, then update it. The UPDATE has no WHERE clause and changes every row.
    ''' Deleting first keeps the table at the single row Load_Coordinates expects, and the INSERT
    ''' gives the UPDATE a row to change. The first two blocks have Finally but no Catch, so their
    ''' exceptions leave the handler after the connection closes, and only the final step reports
    ''' success or failure.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        'Delete previous layout if exists
        Settings.Sql = "DELETE * FROM [tbCustInvHeader]"
        ' The asterisk in DELETE * is accepted by Jet SQL, and the statement removes every row
        ' whether or not one exists.
        Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
        Try
            Settings.Con.Open()
            Settings.Cmd.ExecuteNonQuery()
        Finally
            Settings.Con.Close()
        End Try

        'Create new line to update
        Settings.Sql = "INSERT INTO [tbCustInvHeader] ([Logo]) VALUES ('0,0')"
        ' The '0,0' in Logo is a temporary value that the UPDATE below overwrites, along with all
        ' other columns.
        Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
        Try
            Settings.Con.Open()
            Settings.Cmd.ExecuteNonQuery()
        Finally
            Settings.Con.Close()
        End Try

        Dim UpdateStr As New System.Text.StringBuilder
        ' Placeholder numbers {0} to {15} are matched by position to the items added to PicStr
        ' below. Adding, removing or reordering a column means changing both lists together. Each
        ' value is a pair of integers, for example '120,15' or '-3,40', so it contains no quote
        ' character.
        UpdateStr.Append("UPDATE [tbCustInvHeader] SET " & _
        "[Logo]='{0}', " & _
        "[UrCompName]='{1}', " & _
        "[UrAddress]='{2}', " & _
        "[Telephone]='{3}', " & _
        "[Fax]='{4}', " & _
        "[Company]='{5}', " & _
        "[Vat]='{6}', " & _
        "[InvNo]='{7}', " & _
        "[InvDate]='{8}', " & _
        "[CustCompName]='{9}', " & _
        "[CustContName]='{10}', " & _
        "[CustAddress]='{11}', " & _
        "[AccNo]='{12}', " & _
        "[InvText]='{13}', " & _
        "[DateDue]='{14}', " & _
        "[Customer PO Number]='{15}'")

        ' Holds one "X,Y" string per control, in exactly the placeholder order of UpdateStr: logo
        ' first, customer PO number last, 16 items in all.
        Dim PicStr As New ArrayList
        ' A logo at X=120, Y=15 gives "120,15", which becomes [Logo]='120,15' and is split back
        ' into 120 and 15 on the next load.
        PicStr.Add(PicBoxLogo.Location.X & "," & PicBoxLogo.Location.Y).ToString()
        PicStr.Add(LblUrCompanyName.Location.X & "," & LblUrCompanyName.Location.Y).ToString()
        PicStr.Add(LblUrAddress.Location.X & "," & LblUrAddress.Location.Y).ToString()
        PicStr.Add(LblPhone.Location.X & "," & LblPhone.Location.Y).ToString()
        PicStr.Add(LblFax.Location.X & "," & LblFax.Location.Y).ToString()
        PicStr.Add(LblCompReg.Location.X & "," & LblCompReg.Location.Y).ToString()
        PicStr.Add(LblVatTax.Location.X & "," & LblVatTax.Location.Y).ToString()
        PicStr.Add(LblInvNo.Location.X & "," & LblInvNo.Location.Y).ToString()
        PicStr.Add(LblInvDate.Location.X & "," & LblInvDate.Location.Y).ToString()
        PicStr.Add(LblCustCompanyName.Location.X & "," & LblCustCompanyName.Location.Y).ToString()
        PicStr.Add(LblCustContactName.Location.X & "," & LblCustContactName.Location.Y).ToString()
        PicStr.Add(LblCustAddress.Location.X & "," & LblCustAddress.Location.Y).ToString()
        PicStr.Add(LblAccNo.Location.X & "," & LblAccNo.Location.Y).ToString()
        PicStr.Add(LblInvText.Location.X & "," & LblInvText.Location.Y).ToString()
        PicStr.Add(LblDateDue.Location.X & "," & LblDateDue.Location.Y).ToString()
        PicStr.Add(LblCustPONo.Location.X & "," & LblCustPONo.Location.Y).ToString()

        ' ToArray gives an Object array that String.Format takes as its argument list. If the list
        ' held fewer than 16 items, a FormatException would be thrown here, before the Try below.
        Settings.Sql = String.Format(UpdateStr.ToString, PicStr.ToArray)
        Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)

        Try
            Settings.Con.Open()
            Settings.Cmd.ExecuteNonQuery()
            MsgBox("Invoice and Delivery Note header saved", MsgBoxStyle.Information)
        Catch
            MsgBox("Save failed", MsgBoxStyle.Critical)
        Finally
            Settings.Con.Close()
        End Try

    End Sub

    ''' <summary>
    ''' While the left button is held, each mouse move puts the control's top-left corner at the
    ''' cursor, converted to the form's client coordinates. The point where the user grabbed the
    ''' control is not kept, so the control jumps so its corner sits under the pointer. The caption
    ''' written to LblItem selects this control for the arrow buttons.
    ''' </summary>
    Private Sub PicBoxLogo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicBoxLogo.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            PicBoxLogo.Location = New Point(PointToClient(Windows.Forms.Cursor.Position))
            LblItem.Text = "Logo"
        End If
    End Sub
    ''' <summary>
    ''' Same drag pattern as the logo. The caption "Your Company Name" must match its Case in the
    ''' four arrow-button handlers.
    ''' </summary>
    Private Sub LblUrCompanyName_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblUrCompanyName.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LblUrCompanyName.Location = New Point(PointToClient(Windows.Forms.Cursor.Position))
            LblItem.Text = "Your Company Name"
        End If
    End Sub
    Private Sub LblUrAddress_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblUrAddress.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LblUrAddress.Location = New Point(PointToClient(Windows.Forms.Cursor.Position))
            LblItem.Text = "Your Address"
        End If
    End Sub

    ''' <summary>
    ''' Every label uses this pattern; only the control and the caption change between handlers.
    ''' </summary>
    Private Sub LblPhone_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblPhone.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LblPhone.Location = New Point(PointToClient(Windows.Forms.Cursor.Position))
            LblItem.Text = "Phone Number"
        End If
    End Sub
    Private Sub LblFax_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblFax.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LblFax.Location = New Point(PointToClient(Windows.Forms.Cursor.Position))
            LblItem.Text = "Fax Number"
        End If
    End Sub
    Private Sub LblCompReg_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblCompReg.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LblCompReg.Location = New Point(PointToClient(Windows.Forms.Cursor.Position))
            LblItem.Text = "Company/Reg"
        End If
    End Sub
    Private Sub LblVatTax_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblVatTax.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LblVatTax.Location = New Point(PointToClient(Windows.Forms.Cursor.Position))
            LblItem.Text = "Vat/Tax"
        End If
    End Sub
    Private Sub LblInvNo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblInvNo.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LblInvNo.Location = New Point(PointToClient(Windows.Forms.Cursor.Position))
            LblItem.Text = "Invoice Number"
        End If
    End Sub
    Private Sub LblInvDate_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblInvDate.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LblInvDate.Location = New Point(PointToClient(Windows.Forms.Cursor.Position))
            LblItem.Text = "Invoice Date"
        End If
    End Sub

    ''' <summary>
    ''' Captions for the customer-side labels follow the same rule: exact text, matched
    ''' case-sensitively by Select Case in the arrow handlers.
    ''' </summary>
    Private Sub LblCustCompanyName_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblCustCompanyName.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LblCustCompanyName.Location = New Point(PointToClient(Windows.Forms.Cursor.Position))
            LblItem.Text = "Customer Company Name"
        End If
    End Sub
    Private Sub LblCustContactName_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblCustContactName.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LblCustContactName.Location = New Point(PointToClient(Windows.Forms.Cursor.Position))
            LblItem.Text = "Customer Contact Name"
        End If
    End Sub
    Private Sub LblCustAddress_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblCustAddress.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LblCustAddress.Location = New Point(PointToClient(Windows.Forms.Cursor.Position))
            LblItem.Text = "Customer Address"
        End If
    End Sub

    Private Sub LblAccNo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblAccNo.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LblAccNo.Location = New Point(PointToClient(Windows.Forms.Cursor.Position))
            LblItem.Text = "Account Number"
        End If
    End Sub
    ''' <summary>
    ''' Dragging the invoice title moves the label that shows "Invoice" or "Tax Invoice", depending
    ''' on the country setting.
    ''' </summary>
    Private Sub LblInvText_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblInvText.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LblInvText.Location = New Point(PointToClient(Windows.Forms.Cursor.Position))
            LblItem.Text = "Invoice Text"
        End If
    End Sub
    Private Sub LblDateDue_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblDateDue.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LblDateDue.Location = New Point(PointToClient(Windows.Forms.Cursor.Position))
            LblItem.Text = "Date Due"
        End If
    End Sub
    ''' <summary>
    ''' This caption happens to equal the database column name, but only its match with the
    ''' arrow-button Cases matters here.
    ''' </summary>
    Private Sub LblCustPONo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblCustPONo.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LblCustPONo.Location = New Point(PointToClient(Windows.Forms.Cursor.Position))
            LblItem.Text = "Customer PO Number"
        End If
    End Sub
    ''' <summary>
    ''' Moves the control named by LblItem.Text one pixel left, one click at a time. If no control
    ''' has been dragged yet, or the caption matches no Case, nothing happens. There is no lower
    ''' bound, so X can go negative. A position of (0,10) becomes (-1,10) and is saved as "-1,10",
    ''' which Load_Coordinates still splits and converts.
    ''' </summary>
    Private Sub BtnLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLeft.Click
        Select Case LblItem.Text
            Case "Logo"
                PicBoxLogo.Location = New Point(PicBoxLogo.Location.X - 1, PicBoxLogo.Location.Y)
            Case "Your Company Name"
                LblUrCompanyName.Location = New Point(LblUrCompanyName.Location.X - 1, LblUrCompanyName.Location.Y)
            Case "Your Address"
                LblUrAddress.Location = New Point(LblUrAddress.Location.X - 1, LblUrAddress.Location.Y)
            Case "Phone Number"
                LblPhone.Location = New Point(LblPhone.Location.X - 1, LblPhone.Location.Y)
            Case "Fax Number"
                LblFax.Location = New Point(LblFax.Location.X - 1, LblFax.Location.Y)
            Case "Company/Reg"
                LblCompReg.Location = New Point(LblCompReg.Location.X - 1, LblCompReg.Location.Y)
            Case "Vat/Tax"
                LblVatTax.Location = New Point(LblVatTax.Location.X - 1, LblVatTax.Location.Y)
            Case "Invoice Number"
                LblInvNo.Location = New Point(LblInvNo.Location.X - 1, LblInvNo.Location.Y)
            Case "Invoice Date"
                LblInvDate.Location = New Point(LblInvDate.Location.X - 1, LblInvDate.Location.Y)
            Case "Customer Company Name"
                LblCustCompanyName.Location = New Point(LblCustCompanyName.Location.X - 1, LblCustCompanyName.Location.Y)
            Case "Customer Contact Name"
                LblCustContactName.Location = New Point(LblCustContactName.Location.X - 1, LblCustContactName.Location.Y)
            Case "Customer Address"
                LblCustAddress.Location = New Point(LblCustAddress.Location.X - 1, LblCustAddress.Location.Y)
            Case "Account Number"
                LblAccNo.Location = New Point(LblAccNo.Location.X - 1, LblAccNo.Location.Y)
            Case "Invoice Text"
                LblInvText.Location = New Point(LblInvText.Location.X - 1, LblInvText.Location.Y)
            Case "Date Due"
                LblDateDue.Location = New Point(LblDateDue.Location.X - 1, LblDateDue.Location.Y)
            Case "Customer PO Number"
                LblCustPONo.Location = New Point(LblCustPONo.Location.X - 1, LblCustPONo.Location.Y)
        End Select
    End Sub

    ''' <summary>
    ''' Mirror of BtnLeft_Click: X increases by one pixel for the selected control. There is no
    ''' upper limit, so a control can be pushed past the visible width.
    ''' </summary>
    Private Sub BtnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRight.Click
        Select Case LblItem.Text
            Case "Logo"
                PicBoxLogo.Location = New Point(PicBoxLogo.Location.X + 1, PicBoxLogo.Location.Y)
            Case "Your Company Name"
                LblUrCompanyName.Location = New Point(LblUrCompanyName.Location.X + 1, LblUrCompanyName.Location.Y)
            Case "Your Address"
                LblUrAddress.Location = New Point(LblUrAddress.Location.X + 1, LblUrAddress.Location.Y)
            Case "Phone Number"
                LblPhone.Location = New Point(LblPhone.Location.X + 1, LblPhone.Location.Y)
            Case "Fax Number"
                LblFax.Location = New Point(LblFax.Location.X + 1, LblFax.Location.Y)
            Case "Company/Reg"
                LblCompReg.Location = New Point(LblCompReg.Location.X + 1, LblCompReg.Location.Y)
            Case "Vat/Tax"
                LblVatTax.Location = New Point(LblVatTax.Location.X + 1, LblVatTax.Location.Y)
            Case "Invoice Number"
                LblInvNo.Location = New Point(LblInvNo.Location.X + 1, LblInvNo.Location.Y)
            Case "Invoice Date"
                LblInvDate.Location = New Point(LblInvDate.Location.X + 1, LblInvDate.Location.Y)
            Case "Customer Company Name"
                LblCustCompanyName.Location = New Point(LblCustCompanyName.Location.X + 1, LblCustCompanyName.Location.Y)
            Case "Customer Contact Name"
                LblCustContactName.Location = New Point(LblCustContactName.Location.X + 1, LblCustContactName.Location.Y)
            Case "Customer Address"
                LblCustAddress.Location = New Point(LblCustAddress.Location.X + 1, LblCustAddress.Location.Y)
            Case "Account Number"
                LblAccNo.Location = New Point(LblAccNo.Location.X + 1, LblAccNo.Location.Y)
            Case "Invoice Text"
                LblInvText.Location = New Point(LblInvText.Location.X + 1, LblInvText.Location.Y)
            Case "Date Due"
                LblDateDue.Location = New Point(LblDateDue.Location.X + 1, LblDateDue.Location.Y)
            Case "Customer PO Number"
                LblCustPONo.Location = New Point(LblCustPONo.Location.X + 1, LblCustPONo.Location.Y)
        End Select
    End Sub

    ''' <summary>
    ''' Up means Y minus one, because form client coordinates grow downward from the top edge. A
    ''' label at (50,20) moves to (50,19).
    ''' </summary>
    Private Sub BtnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUp.Click
        Select Case LblItem.Text
            Case "Logo"
                PicBoxLogo.Location = New Point(PicBoxLogo.Location.X, PicBoxLogo.Location.Y - 1)
            Case "Your Company Name"
                LblUrCompanyName.Location = New Point(LblUrCompanyName.Location.X, LblUrCompanyName.Location.Y - 1)
            Case "Your Address"
                LblUrAddress.Location = New Point(LblUrAddress.Location.X, LblUrAddress.Location.Y - 1)
            Case "Phone Number"
                LblPhone.Location = New Point(LblPhone.Location.X, LblPhone.Location.Y - 1)
            Case "Fax Number"
                LblFax.Location = New Point(LblFax.Location.X, LblFax.Location.Y - 1)
            Case "Company/Reg"
                LblCompReg.Location = New Point(LblCompReg.Location.X, LblCompReg.Location.Y - 1)
            Case "Vat/Tax"
                LblVatTax.Location = New Point(LblVatTax.Location.X, LblVatTax.Location.Y - 1)
            Case "Invoice Number"
                LblInvNo.Location = New Point(LblInvNo.Location.X, LblInvNo.Location.Y - 1)
            Case "Invoice Date"
                LblInvDate.Location = New Point(LblInvDate.Location.X, LblInvDate.Location.Y - 1)
            Case "Customer Company Name"
                LblCustCompanyName.Location = New Point(LblCustCompanyName.Location.X, LblCustCompanyName.Location.Y - 1)
            Case "Customer Contact Name"
                LblCustContactName.Location = New Point(LblCustContactName.Location.X, LblCustContactName.Location.Y - 1)
            Case "Customer Address"
                LblCustAddress.Location = New Point(LblCustAddress.Location.X, LblCustAddress.Location.Y - 1)
            Case "Account Number"
                LblAccNo.Location = New Point(LblAccNo.Location.X, LblAccNo.Location.Y - 1)
            Case "Invoice Text"
                LblInvText.Location = New Point(LblInvText.Location.X, LblInvText.Location.Y - 1)
            Case "Date Due"
                LblDateDue.Location = New Point(LblDateDue.Location.X, LblDateDue.Location.Y - 1)
            Case "Customer PO Number"
                LblCustPONo.Location = New Point(LblCustPONo.Location.X, LblCustPONo.Location.Y - 1)
        End Select
    End Sub

    ''' <summary>
    ''' Down adds one to Y. The Case list has to match the other three arrow handlers and the drag
    ''' captions.
    ''' </summary>
    Private Sub BtnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDown.Click
        Select Case LblItem.Text
            Case "Logo"
                PicBoxLogo.Location = New Point(PicBoxLogo.Location.X, PicBoxLogo.Location.Y + 1)
            Case "Your Company Name"
                LblUrCompanyName.Location = New Point(LblUrCompanyName.Location.X, LblUrCompanyName.Location.Y + 1)
            Case "Your Address"
                LblUrAddress.Location = New Point(LblUrAddress.Location.X, LblUrAddress.Location.Y + 1)
            Case "Phone Number"
                LblPhone.Location = New Point(LblPhone.Location.X, LblPhone.Location.Y + 1)
            Case "Fax Number"
                LblFax.Location = New Point(LblFax.Location.X, LblFax.Location.Y + 1)
            Case "Company/Reg"
                LblCompReg.Location = New Point(LblCompReg.Location.X, LblCompReg.Location.Y + 1)
            Case "Vat/Tax"
                LblVatTax.Location = New Point(LblVatTax.Location.X, LblVatTax.Location.Y + 1)
            Case "Invoice Number"
                LblInvNo.Location = New Point(LblInvNo.Location.X, LblInvNo.Location.Y + 1)
            Case "Invoice Date"
                LblInvDate.Location = New Point(LblInvDate.Location.X, LblInvDate.Location.Y + 1)
            Case "Customer Company Name"
                LblCustCompanyName.Location = New Point(LblCustCompanyName.Location.X, LblCustCompanyName.Location.Y + 1)
            Case "Customer Contact Name"
                LblCustContactName.Location = New Point(LblCustContactName.Location.X, LblCustContactName.Location.Y + 1)
            Case "Customer Address"
                LblCustAddress.Location = New Point(LblCustAddress.Location.X, LblCustAddress.Location.Y + 1)
            Case "Account Number"
                LblAccNo.Location = New Point(LblAccNo.Location.X, LblAccNo.Location.Y + 1)
            Case "Invoice Text"
                LblInvText.Location = New Point(LblInvText.Location.X, LblInvText.Location.Y + 1)
            Case "Date Due"
                LblDateDue.Location = New Point(LblDateDue.Location.X, LblDateDue.Location.Y + 1)
            Case "Customer PO Number"
                LblCustPONo.Location = New Point(LblCustPONo.Location.X, LblCustPONo.Location.Y + 1)
        End Select
    End Sub

    ''' <summary>
    ''' Switches only the width, between 1012 and the starting 815, keeping the height at 440.
    ''' Controls stay where they are, so anything placed beyond 815 is hidden again when the box is
    ''' cleared.
    ''' </summary>
    Private Sub ChkBoxSafeArea_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxSafeArea.CheckedChanged
        If ChkBoxSafeArea.Checked = True Then
            Me.Width = 1012
            Me.Height = 440
        Else
            Me.Width = 815
            Me.Height = 440
        End If
    End Sub

End Class

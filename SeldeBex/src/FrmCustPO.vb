' Lets the user arrange the header of a customer purchase order by dragging the logo and the
' header labels with the left mouse button, or by nudging the selected one a pixel at a time with
' the arrow buttons. Each position is stored as an "X,Y" string in a single row of tbCustPOHeader.
' On load that row is read and split into control locations. On save every row is deleted, one
' placeholder row is inserted, and that row is updated with the current locations. LblItem.Text is
' the shared selection state: each MouseMove handler writes a caption into it, and the nudge
' buttons choose their target by matching that exact caption.
Imports System.Data.OleDb
Imports SeldeBex.Settings
Imports System.Drawing.Printing

Public Class FrmCustPO

    'Locate mouse
    Dim LocalMousePosition As Point

    'Layout positions read from the database
    Dim Logo, UrCompName, UrAddress, Telephone, Fax, Company, Vat As Object
    ''' <summary>
    ''' These Object fields hold the raw "X,Y" strings read from the layout row, one per positioned
    ''' control. They stay Nothing if the table has no row, and they are used only inside
    ''' Load_Coordinates.
    ''' </summary>
    Dim PONo, PODate, CustCompName, CustContName, CustAddress, AccNo, POText, DateDue, InvOrdNo As Object

    ''' <summary>
    ''' Fixes the form at 815 by 440, which is the same size the safe-area checkbox restores when it
    ''' is cleared. The saved layout is applied before the logo image and size are set.
    ''' </summary>
    Private Sub FrmCustInv_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Width = 815
        Me.Height = 440

        Load_Coordinates()

        'Load logo
        Load_CompanyLogo()

        ' The border is removed only when a logo image exists, so an empty picture box stays
        ' visible with its designer border and can still be dragged into place.
        If UrCompanyLogo IsNot Nothing Then PicBoxLogo.BorderStyle = BorderStyle.None
        PicBoxLogo.Image = UrCompanyLogo
        ' The box takes the logo's own width and height, so a dragged or nudged location always
        ' refers to the top-left corner of the actual image.
        PicBoxLogo.Width = UrCompanyLogoWidth
        PicBoxLogo.Height = UrCompanyLogoHeight
    End Sub

    ''' <summary>
    ''' Reads the one layout row and moves each of the sixteen positioned controls to its stored
    ''' point. Under On Error Resume Next, any statement that fails is skipped and the next one
    ''' runs. No exception leaves this method, so a bad or missing value does not stop the remaining
    ''' controls from being placed.
    ''' </summary>
    Sub Load_Coordinates()
        'Load saved layout
        On Error Resume Next

        Dim dbSql As String = Nothing
        Dim dr As OleDbDataReader
        Dim dbCmd As OleDbCommand
        Dim dbCon As OleDbConnection

        ' Opens a private Jet 4.0 connection to the Database path. The Con connection used by the
        ' save handler is left untouched.
        dbCon = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)

        dbSql = "SELECT * FROM [tbCustPOHeader]"
        dbCmd = New OleDbCommand(dbSql, dbCon)
        dbCon.Open()
        ' With CloseConnection, closing the reader would also close dbCon. Here dbCon.Close is
        ' called directly after the read.
        dr = dbCmd.ExecuteReader(CommandBehavior.CloseConnection)

        ' Only the first row is used. The save handler keeps the table at exactly one row.
        If dr.Read Then
            ' ToString turns a DBNull column into an empty string rather than Nothing.
            Logo = dr("Logo").ToString
            UrCompName = dr("UrCompName").ToString
            UrAddress = dr("UrAddress").ToString
            Telephone = dr("Telephone").ToString
            Fax = dr("Fax").ToString
            Company = dr("Company").ToString
            Vat = dr("Vat").ToString
            PONo = dr("PONo").ToString
            PODate = dr("PODate").ToString
            CustCompName = dr("CustCompName").ToString
            CustContName = dr("CustContName").ToString
            CustAddress = dr("CustAddress").ToString
            AccNo = dr("AccNo").ToString
            POText = dr("POText").ToString
            DateDue = dr("DateDue").ToString
            ' The reader looks up this column by its name as written, spaces included, so it must
            ' match the bracketed name in the UPDATE.
            InvOrdNo = dr("Inv Ord Number").ToString
        End If
        dbCon.Close()

        Dim Hor, Ver As Object

        '************************
        Hor = Split(Logo, ",")(0)
        ' Each stored value is split at the comma. For example, "120,35" gives Hor "120" and Ver
        ' "35", and with late binding New Point converts both, placing the logo at x 120, y 35.
        Ver = Split(Logo, ",")(1)
        PicBoxLogo.Location = New Point(Hor, Ver)
        '************************
        Hor = Split(UrCompName, ",")(0)
        Ver = Split(UrCompName, ",")(1)
        LblUrCompanyName.Location = New Point(Hor, Ver)
        '************************
        Hor = Split(UrAddress, ",")(0)
        Ver = Split(UrAddress, ",")(1)
        LblUrAddress.Location = New Point(Hor, Ver)
        '************************
        Hor = Split(Telephone, ",")(0)
        Ver = Split(Telephone, ",")(1)
        LblPhone.Location = New Point(Hor, Ver)
        '************************
        Hor = Split(Fax, ",")(0)
        Ver = Split(Fax, ",")(1)
        LblFax.Location = New Point(Hor, Ver)
        '************************
        Hor = Split(Company, ",")(0)
        Ver = Split(Company, ",")(1)
        LblCompReg.Location = New Point(Hor, Ver)
        '************************
        Hor = Split(Vat, ",")(0)
        Ver = Split(Vat, ",")(1)
        LblVatTax.Location = New Point(Hor, Ver)
        '************************
        Hor = Split(PONo, ",")(0)
        Ver = Split(PONo, ",")(1)
        LblPONo.Location = New Point(Hor, Ver)
        '************************
        Hor = Split(PODate, ",")(0)
        Ver = Split(PODate, ",")(1)
        LblPODate.Location = New Point(Hor, Ver)
        '************************
        Hor = Split(CustCompName, ",")(0)
        Ver = Split(CustCompName, ",")(1)
        ' The stored Cust columns feed the Supp labels. Changing this pairing means changing the
        ' matching position in the save list as well.
        LblSuppCompanyName.Location = New Point(Hor, Ver)
        '************************
        Hor = Split(CustContName, ",")(0)
        Ver = Split(CustContName, ",")(1)
        LblSuppContactName.Location = New Point(Hor, Ver)
        '************************
        Hor = Split(CustAddress, ",")(0)
        Ver = Split(CustAddress, ",")(1)
        LblSuppAddress.Location = New Point(Hor, Ver)
        '************************
        Hor = Split(AccNo, ",")(0)
        Ver = Split(AccNo, ",")(1)
        LblAccNo.Location = New Point(Hor, Ver)
        '************************
        Hor = Split(POText, ",")(0)
        Ver = Split(POText, ",")(1)
        LblPOText.Location = New Point(Hor, Ver)
        '************************
        '************************
        Hor = Split(DateDue, ",")(0)
        Ver = Split(DateDue, ",")(1)
        LblDateDue.Location = New Point(Hor, Ver)
        '************************
        '************************
        Hor = Split(InvOrdNo, ",")(0)
        Ver = Split(InvOrdNo, ",")(1)
        ' The Inv Ord Number value positions the last control. The same control is the last value
        ' appended on save, so placeholder {15} lines up with it.
        LblInvOrdNo.Location = New Point(Hor, Ver)
        '************************

    End Sub

    ''' <summary>
    ''' Rewrites the layout table so it holds one row with the current positions. The delete and the
    ''' placeholder insert run first, then a single UPDATE sets all sixteen columns.
    ''' </summary>
    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        'save positioning

        Try
            'Clear the table of records
            Sql = "DELETE * FROM [tbCustPOHeader]"
            ' The DELETE has no condition, so every stored layout row is removed before the new
            ' one is written.
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Cmd.ExecuteNonQuery()
            Con.Close()

            'Insert one default record that the update below fills in.
            Sql = "INSERT INTO [tbCustPOHeader] ([Logo]) VALUES ('0,0')"
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Cmd.ExecuteNonQuery()
            Con.Close()
        Finally
            ' There is no Catch in this block, so a failed delete or insert closes Con and then
            ' leaves the handler with the exception.
            Con.Close()
        End Try

        ' STR holds the UPDATE template with placeholders {0} to {15}. ARD collects the sixteen
        ' "X,Y" values in the same order as those placeholders, which is also the order
        ' Load_Coordinates reads the columns.
        Dim STR As New Text.StringBuilder
        Dim ARD As New ArrayList

        'sql update
        STR.Append("UPDATE [tbCustPOHeader] SET [Logo]='{0}', [UrCompName]='{1}', [UrAddress]='{2}', [Telephone]='{3}', [Fax]='{4}', [Company]='{5}', [Vat]='{6}', [PONo]='{7}', [PODate]='{8}', [CustCompName]='{9}', [CustContName]='{10}', [CustAddress]='{11}', [AccNo]='{12}', [POText]='{13}', [DateDue]='{14}', [Inv Ord Number]='{15}'")

        'variables - coordinates, position
        ARD.Add(PicBoxLogo.Location.X & "," & PicBoxLogo.Location.Y).ToString()
        ARD.Add(LblUrCompanyName.Location.X & "," & LblUrCompanyName.Location.Y).ToString()
        ARD.Add(LblUrAddress.Location.X & "," & LblUrAddress.Location.Y).ToString()
        ARD.Add(LblPhone.Location.X & "," & LblPhone.Location.Y).ToString()
        ARD.Add(LblFax.Location.X & "," & LblFax.Location.Y).ToString()
        ARD.Add(LblCompReg.Location.X & "," & LblCompReg.Location.Y).ToString()
        ARD.Add(LblVatTax.Location.X & "," & LblVatTax.Location.Y).ToString()
        ARD.Add(LblPONo.Location.X & "," & LblPONo.Location.Y).ToString()
        ARD.Add(LblPODate.Location.X & "," & LblPODate.Location.Y).ToString()
        ARD.Add(LblSuppCompanyName.Location.X & "," & LblSuppCompanyName.Location.Y).ToString()
        ARD.Add(LblSuppContactName.Location.X & "," & LblSuppContactName.Location.Y).ToString()
        ARD.Add(LblSuppAddress.Location.X & "," & LblSuppAddress.Location.Y).ToString()
        ARD.Add(LblAccNo.Location.X & "," & LblAccNo.Location.Y).ToString()
        ARD.Add(LblPOText.Location.X & "," & LblPOText.Location.Y).ToString()
        ARD.Add(LblDateDue.Location.X & "," & LblDateDue.Location.Y).ToString()
        ARD.Add(LblInvOrdNo.Location.X & "," & LblInvOrdNo.Location.Y).ToString()

        ' String.Format fills each placeholder from the object array. For example, a logo at
        ' (120,35) becomes [Logo]='120,35'. The UPDATE has no WHERE clause, so it sets every row,
        ' which after the delete and insert is exactly the one placeholder row.
        Sql = String.Format(STR.ToString, ARD.ToArray)
        Cmd = New OleDbCommand(Sql, Con)

        Try
            Con.Open()
            Cmd.ExecuteNonQuery()
            ' The confirmation appears only when the UPDATE raised no exception. Any failure shows
            ' the critical message instead and is not passed on.
            MsgBox("PO header saved", MsgBoxStyle.Information)
        Catch
            MsgBox("Save failed", MsgBoxStyle.Critical)
        Finally
            Con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' While the left button is held, the logo's top-left corner is moved to the cursor.
    ''' Cursor.Position is in screen coordinates, and PointToClient converts it to the form's client
    ''' area. The caption "Logo" selects the logo as the target for the nudge buttons.
    ''' </summary>
    Private Sub PicBoxLogo_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PicBoxLogo.MouseMove
        'If Mouse is down and moving, then move imaged
        If e.Button = MouseButtons.Left Then
            ' The control's corner, not the point where it was grabbed, follows the cursor, so the
            ' image jumps by the grab offset on the first move.
            PicBoxLogo.Location = Me.PointToClient(Cursor.Position)
            LblItem.Text = "Logo"
        End If
    End Sub

    ''' <summary>
    ''' Same drag rule as the logo. The caption written here must equal the matching Case text in
    ''' the four nudge handlers, or the buttons will not move this label.
    ''' </summary>
    Private Sub LblUrCompanyName_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LblUrCompanyName.MouseMove
        'If Mouse is down and moving, then move Label
        If e.Button = MouseButtons.Left Then
            LblUrCompanyName.Location = Me.PointToClient(Cursor.Position)
            LblItem.Text = "Your Company Name"
        End If
    End Sub

    Private Sub LblUrAddress_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LblUrAddress.MouseMove
        'If Mouse is down and moving, then move Label
        If e.Button = MouseButtons.Left Then
            LblUrAddress.Location = Me.PointToClient(Cursor.Position)
            LblItem.Text = "Your Address"
        End If
    End Sub

    ''' <summary>
    ''' Dragging the phone label also selects it for nudging under the caption "Phone Number".
    ''' </summary>
    Private Sub LblPhone_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LblPhone.MouseMove
        'If Mouse is down and moving, then move Label
        If e.Button = MouseButtons.Left Then
            LblPhone.Location = Me.PointToClient(Cursor.Position)
            LblItem.Text = "Phone Number"
        End If
    End Sub

    Private Sub LblFax_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LblFax.MouseMove
        'If Mouse is down and moving, then move Label
        If e.Button = MouseButtons.Left Then
            LblFax.Location = Me.PointToClient(Cursor.Position)
            LblItem.Text = "Fax Number"
        End If
    End Sub

    ''' <summary>
    ''' Dragging the Company/Reg label selects it under that exact caption, slash included.
    ''' </summary>
    Private Sub LblCompReg_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LblCompReg.MouseMove
        'If Mouse is down and moving, then move Label
        If e.Button = MouseButtons.Left Then
            LblCompReg.Location = Me.PointToClient(Cursor.Position)
            LblItem.Text = "Company/Reg"
        End If
    End Sub

    Private Sub LblVatTax_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LblVatTax.MouseMove
        'If Mouse is down and moving, then move Label
        If e.Button = MouseButtons.Left Then
            LblVatTax.Location = Me.PointToClient(Cursor.Position)
            LblItem.Text = "Vat/Tax"
        End If
    End Sub

    ''' <summary>
    ''' Although its name says Quo, this handler is wired to LblPONo. It selects that label under
    ''' "PO Number".
    ''' </summary>
    Private Sub LblQuoNo_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LblPONo.MouseMove
        'If Mouse is down and moving, then move Label
        If e.Button = MouseButtons.Left Then
            LblPONo.Location = Me.PointToClient(Cursor.Position)
            LblItem.Text = "PO Number"
        End If
    End Sub

    ''' <summary>
    ''' Wired to LblPODate, this handler selects it under the caption "PO Date".
    ''' </summary>
    Private Sub LblQuoDate_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LblPODate.MouseMove
        'If Mouse is down and moving, then move Label
        If e.Button = MouseButtons.Left Then
            LblPODate.Location = Me.PointToClient(Cursor.Position)
            LblItem.Text = "PO Date"
        End If
    End Sub

    ''' <summary>
    ''' Wired to LblSuppCompanyName, whose position is stored in the CustCompName column. It selects
    ''' the label under "Supplier/Vendor/Company".
    ''' </summary>
    Private Sub LblCustCompanyName_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LblSuppCompanyName.MouseMove
        'If Mouse is down and moving, then move Label
        If e.Button = MouseButtons.Left Then
            LblSuppCompanyName.Location = Me.PointToClient(Cursor.Position)
            LblItem.Text = "Supplier/Vendor/Company"
        End If
    End Sub

    Private Sub LblCustContactName_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LblSuppContactName.MouseMove
        'If Mouse is down and moving, then move Label
        If e.Button = MouseButtons.Left Then
            LblSuppContactName.Location = Me.PointToClient(Cursor.Position)
            LblItem.Text = "Contact Name"
        End If
    End Sub

    ''' <summary>
    ''' The caption here is just "Address", which the nudge handlers keep distinct from "Your
    ''' Address" for LblUrAddress.
    ''' </summary>
    Private Sub LblCustAddress_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LblSuppAddress.MouseMove
        'If Mouse is down and moving, then move Label
        If e.Button = MouseButtons.Left Then
            LblSuppAddress.Location = Me.PointToClient(Cursor.Position)
            LblItem.Text = "Address"
        End If
    End Sub

    Private Sub LblAccNo_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LblAccNo.MouseMove
        'If Mouse is down and moving, then move Label
        If e.Button = MouseButtons.Left Then
            LblAccNo.Location = Me.PointToClient(Cursor.Position)
            LblItem.Text = "Account Number"
        End If
    End Sub

    ''' <summary>
    ''' Wired to LblPOText, this handler selects it under the caption "PO Text".
    ''' </summary>
    Private Sub LblQuoText_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LblPOText.MouseMove
        'If Mouse is down and moving, then move Label
        If e.Button = MouseButtons.Left Then
            LblPOText.Location = Me.PointToClient(Cursor.Position)
            LblItem.Text = "PO Text"
        End If
    End Sub

    Private Sub LblDateDue_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LblDateDue.MouseMove
        'If Mouse is down and moving, then move Label
        If e.Button = MouseButtons.Left Then
            LblDateDue.Location = Me.PointToClient(Cursor.Position)
            LblItem.Text = "Date Due"
        End If
    End Sub

    ''' <summary>
    ''' This is the last drag handler. Its caption "Inv/Ord Number" matches the final Case in each
    ''' nudge handler.
    ''' </summary>
    Private Sub LblInvOrdNo_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LblInvOrdNo.MouseMove
        'If Mouse is down and moving, then move Label
        If e.Button = MouseButtons.Left Then
            LblInvOrdNo.Location = Me.PointToClient(Cursor.Position)
            LblItem.Text = "Inv/Ord Number"
        End If
    End Sub

    'Move controls
    Private Sub BtnLeft_Click(sender As System.Object, e As System.EventArgs) Handles BtnLeft.Click
        ' Moves the currently selected control one pixel to the left, for example from X 120 to
        ' 119. Selection depends only on the caption in LblItem.Text. If no control has been
        ' dragged yet, or the caption matches no Case, nothing moves.
        Select Case LblItem.Text
            Case "Logo" : PicBoxLogo.Location = New Point(PicBoxLogo.Location.X - 1, PicBoxLogo.Location.Y)
            Case "Your Company Name" : LblUrCompanyName.Location = New Point(LblUrCompanyName.Location.X - 1, LblUrCompanyName.Location.Y)
            Case "Your Address" : LblUrAddress.Location = New Point(LblUrAddress.Location.X - 1, LblUrAddress.Location.Y)
            Case "Phone Number" : LblPhone.Location = New Point(LblPhone.Location.X - 1, LblPhone.Location.Y)
            Case "Fax Number" : LblFax.Location = New Point(LblFax.Location.X - 1, LblFax.Location.Y)
            Case "Company/Reg" : LblCompReg.Location = New Point(LblCompReg.Location.X - 1, LblCompReg.Location.Y)
            Case "Vat/Tax" : LblVatTax.Location = New Point(LblVatTax.Location.X - 1, LblVatTax.Location.Y)
            Case "PO Number" : LblPONo.Location = New Point(LblPONo.Location.X - 1, LblPONo.Location.Y)
            Case "PO Date" : LblPODate.Location = New Point(LblPODate.Location.X - 1, LblPODate.Location.Y)
            Case "Supplier/Vendor/Company" : LblSuppCompanyName.Location = New Point(LblSuppCompanyName.Location.X - 1, LblSuppCompanyName.Location.Y)
            Case "Contact Name" : LblSuppContactName.Location = New Point(LblSuppContactName.Location.X - 1, LblSuppContactName.Location.Y)
            Case "Address" : LblSuppAddress.Location = New Point(LblSuppAddress.Location.X - 1, LblSuppAddress.Location.Y)
            Case "Account Number" : LblAccNo.Location = New Point(LblAccNo.Location.X - 1, LblAccNo.Location.Y)
            Case "PO Text" : LblPOText.Location = New Point(LblPOText.Location.X - 1, LblPOText.Location.Y)
            Case "Date Due" : LblDateDue.Location = New Point(LblDateDue.Location.X - 1, LblDateDue.Location.Y)
            ' X is not clamped, so repeated clicks can push a control past the form's left edge to
            ' a negative X. That negative value is then saved like any other.
            Case "Inv/Ord Number" : LblInvOrdNo.Location = New Point(LblInvOrdNo.Location.X - 1, LblInvOrdNo.Location.Y)
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors BtnLeft_Click with X plus one, using the same captions. A caption changed in one
    ''' handler must be changed in all four nudge handlers and in the drag handler that sets it.
    ''' </summary>
    Private Sub BtnRight_Click(sender As System.Object, e As System.EventArgs) Handles BtnRight.Click
        Select Case LblItem.Text
            Case "Logo" : PicBoxLogo.Location = New Point(PicBoxLogo.Location.X + 1, PicBoxLogo.Location.Y)
            Case "Your Company Name" : LblUrCompanyName.Location = New Point(LblUrCompanyName.Location.X + 1, LblUrCompanyName.Location.Y)
            Case "Your Address" : LblUrAddress.Location = New Point(LblUrAddress.Location.X + 1, LblUrAddress.Location.Y)
            Case "Phone Number" : LblPhone.Location = New Point(LblPhone.Location.X + 1, LblPhone.Location.Y)
            Case "Fax Number" : LblFax.Location = New Point(LblFax.Location.X + 1, LblFax.Location.Y)
            Case "Company/Reg" : LblCompReg.Location = New Point(LblCompReg.Location.X + 1, LblCompReg.Location.Y)
            Case "Vat/Tax" : LblVatTax.Location = New Point(LblVatTax.Location.X + 1, LblVatTax.Location.Y)
            Case "PO Number" : LblPONo.Location = New Point(LblPONo.Location.X + 1, LblPONo.Location.Y)
            Case "PO Date" : LblPODate.Location = New Point(LblPODate.Location.X + 1, LblPODate.Location.Y)
            Case "Supplier/Vendor/Company" : LblSuppCompanyName.Location = New Point(LblSuppCompanyName.Location.X + 1, LblSuppCompanyName.Location.Y)
            Case "Contact Name" : LblSuppContactName.Location = New Point(LblSuppContactName.Location.X + 1, LblSuppContactName.Location.Y)
            Case "Address" : LblSuppAddress.Location = New Point(LblSuppAddress.Location.X + 1, LblSuppAddress.Location.Y)
            Case "Account Number" : LblAccNo.Location = New Point(LblAccNo.Location.X + 1, LblAccNo.Location.Y)
            Case "PO Text" : LblPOText.Location = New Point(LblPOText.Location.X + 1, LblPOText.Location.Y)
            Case "Date Due" : LblDateDue.Location = New Point(LblDateDue.Location.X + 1, LblDateDue.Location.Y)
            Case "Inv/Ord Number" : LblInvOrdNo.Location = New Point(LblInvOrdNo.Location.X + 1, LblInvOrdNo.Location.Y)
        End Select
    End Sub

    ''' <summary>
    ''' Form coordinates grow downward, so moving up subtracts one from Y, for example from 35 to
    ''' 34.
    ''' </summary>
    Private Sub BtnUp_Click(sender As System.Object, e As System.EventArgs) Handles BtnUp.Click
        Select Case LblItem.Text
            Case "Logo" : PicBoxLogo.Location = New Point(PicBoxLogo.Location.X, PicBoxLogo.Location.Y - 1)
            Case "Your Company Name" : LblUrCompanyName.Location = New Point(LblUrCompanyName.Location.X, LblUrCompanyName.Location.Y - 1)
            Case "Your Address" : LblUrAddress.Location = New Point(LblUrAddress.Location.X, LblUrAddress.Location.Y - 1)
            Case "Phone Number" : LblPhone.Location = New Point(LblPhone.Location.X, LblPhone.Location.Y - 1)
            Case "Fax Number" : LblFax.Location = New Point(LblFax.Location.X, LblFax.Location.Y - 1)
            Case "Company/Reg" : LblCompReg.Location = New Point(LblCompReg.Location.X, LblCompReg.Location.Y - 1)
            Case "Vat/Tax" : LblVatTax.Location = New Point(LblVatTax.Location.X, LblVatTax.Location.Y - 1)
            Case "PO Number" : LblPONo.Location = New Point(LblPONo.Location.X, LblPONo.Location.Y - 1)
            Case "PO Date" : LblPODate.Location = New Point(LblPODate.Location.X, LblPODate.Location.Y - 1)
            Case "Supplier/Vendor/Company" : LblSuppCompanyName.Location = New Point(LblSuppCompanyName.Location.X, LblSuppCompanyName.Location.Y - 1)
            Case "Contact Name" : LblSuppContactName.Location = New Point(LblSuppContactName.Location.X, LblSuppContactName.Location.Y - 1)
            Case "Address" : LblSuppAddress.Location = New Point(LblSuppAddress.Location.X, LblSuppAddress.Location.Y - 1)
            Case "Account Number" : LblAccNo.Location = New Point(LblAccNo.Location.X, LblAccNo.Location.Y - 1)
            Case "PO Text" : LblPOText.Location = New Point(LblPOText.Location.X, LblPOText.Location.Y - 1)
            Case "Date Due" : LblDateDue.Location = New Point(LblDateDue.Location.X, LblDateDue.Location.Y - 1)
            Case "Inv/Ord Number" : LblInvOrdNo.Location = New Point(LblInvOrdNo.Location.X, LblInvOrdNo.Location.Y - 1)
        End Select
    End Sub

    ''' <summary>
    ''' Moves the selected control one pixel down by adding one to Y. The other nudge handlers use
    ''' the same caption table.
    ''' </summary>
    Private Sub BtnDown_Click(sender As System.Object, e As System.EventArgs) Handles BtnDown.Click
        Select Case LblItem.Text
            Case "Logo" : PicBoxLogo.Location = New Point(PicBoxLogo.Location.X, PicBoxLogo.Location.Y + 1)
            Case "Your Company Name" : LblUrCompanyName.Location = New Point(LblUrCompanyName.Location.X, LblUrCompanyName.Location.Y + 1)
            Case "Your Address" : LblUrAddress.Location = New Point(LblUrAddress.Location.X, LblUrAddress.Location.Y + 1)
            Case "Phone Number" : LblPhone.Location = New Point(LblPhone.Location.X, LblPhone.Location.Y + 1)
            Case "Fax Number" : LblFax.Location = New Point(LblFax.Location.X, LblFax.Location.Y + 1)
            Case "Company/Reg" : LblCompReg.Location = New Point(LblCompReg.Location.X, LblCompReg.Location.Y + 1)
            Case "Vat/Tax" : LblVatTax.Location = New Point(LblVatTax.Location.X, LblVatTax.Location.Y + 1)
            Case "PO Number" : LblPONo.Location = New Point(LblPONo.Location.X, LblPONo.Location.Y + 1)
            Case "PO Date" : LblPODate.Location = New Point(LblPODate.Location.X, LblPODate.Location.Y + 1)
            Case "Supplier/Vendor/Company" : LblSuppCompanyName.Location = New Point(LblSuppCompanyName.Location.X, LblSuppCompanyName.Location.Y + 1)
            Case "Contact Name" : LblSuppContactName.Location = New Point(LblSuppContactName.Location.X, LblSuppContactName.Location.Y + 1)
            Case "Address" : LblSuppAddress.Location = New Point(LblSuppAddress.Location.X, LblSuppAddress.Location.Y + 1)
            Case "Account Number" : LblAccNo.Location = New Point(LblAccNo.Location.X, LblAccNo.Location.Y + 1)
            Case "PO Text" : LblPOText.Location = New Point(LblPOText.Location.X, LblPOText.Location.Y + 1)
            Case "Date Due" : LblDateDue.Location = New Point(LblDateDue.Location.X, LblDateDue.Location.Y + 1)
            Case "Inv/Ord Number" : LblInvOrdNo.Location = New Point(LblInvOrdNo.Location.X, LblInvOrdNo.Location.Y + 1)
        End Select
    End Sub

    ''' <summary>
    ''' Checking the box widens the form to 1012 so more of the layout area is visible. Clearing it
    ''' returns to the 815 width set on load. The height stays 440 either way.
    ''' </summary>
    Private Sub ChkBoxSafeArea_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkBoxSafeArea.CheckedChanged
        If ChkBoxSafeArea.Checked Then
            Me.Width = 1012
            Me.Height = 440
        Else
            Me.Width = 815
            Me.Height = 440
        End If
    End Sub
End Class

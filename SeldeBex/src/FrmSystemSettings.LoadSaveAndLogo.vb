' Loads the settings form from the single-row [tbHouseKeeping] table in the Jet database and from
' the text settings store behind Settings.ReadSettingsLine, then writes edits back with one UPDATE
' statement. Load_Settings fills the controls, and BtnSave_Click rebuilds the row from them, then
' calls Save_Logo and FrmLogin.Load_UrCompanyInfo, in that order. The shared Con connection and
' the Settings.Sql and Settings.Cmd fields are reused by every method, and Save_Logo relies on Con
' already being built by BtnSave_Click. The logo goes from an image file into the PictureBox on
' selection, and into the database only when settings are saved.
Imports System.Text
Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing.Printing

Partial Public Class FrmSystemSettings
    Inherits System.Windows.Forms.Form

    Sub Load_Settings()
        ' Any failing line is skipped and the next one runs, so a missing column or a value that
        ' will not convert leaves that control unchanged instead of stopping the load.
        On Error Resume Next
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Sql = "SELECT * FROM [tbHouseKeeping]"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Con)
        Con.Open()
        ' CloseConnection ties the connection's lifetime to the reader, so both are released when
        ' Con.Close runs below.
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        ' Only the first row is read; an empty table leaves every control with its designer value.
        If Settings.Reader.Read() Then
            TxtCompName.Text = Settings.Reader("Company Name").ToString
            TxtAddress1.Text = Settings.Reader("Company Address1").ToString
            TxtAddress2.Text = Settings.Reader("Company Address2").ToString
            TxtAddress3.Text = Settings.Reader("Company Address3").ToString
            TxtAddress4.Text = Settings.Reader("Company Address4").ToString
            TxtAddress5.Text = Settings.Reader("Company Address5").ToString
            TxtTelephone.Text = Settings.Reader("Company Phone").ToString
            TxtFax.Text = Settings.Reader("Company Fax").ToString
            TxtUrl.Text = Settings.Reader("Company URL").ToString
            TxtCompNo.Text = Settings.Reader("Company Number").ToString
            TxtVATNo.Text = Settings.Reader("Company VAT").ToString
            TxtNextQuoteNo.Text = Settings.Reader("Next Quote Number").ToString
            TxtInvPre.Text = Settings.Reader("Inv Prefix").ToString
            TxtNextInvoiceNo.Text = Settings.Reader("Next Invoice Number").ToString
            TxtNextPONo.Text = Settings.Reader("Next PO Number").ToString
            TxtNextRMANo.Text = Settings.Reader("Next RMA Number").ToString
            ' Assigning the column's text to Checked relies on implicit conversion, so the stored
            ' value must read as "True" or "False".
            ChkBoxDispInStockItems.Checked = Settings.Reader("Display In Stock Items").ToString
            TxtLogoWidth.Text = Settings.Reader("Header Width").ToString
            TxtLogoHeight.Text = Settings.Reader("Header Height").ToString
            TxtCredLim.Text = String.Format("{0:c}", Settings.Reader("SetCredLim")).ToString
            TxtSMTP.Text = Settings.Reader("SMTP").ToString
            TxtBand1.Text = Settings.Reader("Band Name").ToString
            TxtBand2.Text = Settings.Reader("Band Name2").ToString
            TxtBand3.Text = Settings.Reader("Band Name3").ToString
            CmbBoxCountry.Text = Settings.Reader("Country").ToString
            ' The tax rate as loaded is kept so BtnSave_Click can tell whether the default rate
            ' was edited.
            DefaultVATChanged = Settings.Reader("Rate 1").ToString
            TxtTax1.Text = Settings.Reader("Rate 1").ToString
            TxtTax2.Text = Settings.Reader("Rate 2").ToString
            TxtTax3.Text = Settings.Reader("Rate 3").ToString
            TxtTaxName1.Text = Settings.Reader("Rate 1 Name").ToString
            TxtTaxName2.Text = Settings.Reader("Rate 2 Name").ToString
            TxtTaxName3.Text = Settings.Reader("Rate 3 Name").ToString
            LblRegName.Text = Settings.Reader("Reg Name").ToString
            CmbBoxStateProv.Text = Settings.Reader("US State").ToString
            TxtEmail.Text = Settings.Reader("Company Email").ToString
            TxtUserTitle1.Text = Settings.Reader("User Title 1").ToString
            TxtUserTitle2.Text = Settings.Reader("User Title 2").ToString
            TxtUserTitle3.Text = Settings.Reader("User Title 3").ToString
            TxtUserTitle4.Text = Settings.Reader("User Title 4").ToString
            TxtUserTitle5.Text = Settings.Reader("User Title 5").ToString
            TxtUserTitle6.Text = Settings.Reader("User Title 6").ToString
            TxtNextFaultNo.Text = Settings.Reader("Next Fault Number").ToString
            TxtSMTPPort.Text = Settings.Reader("SMTP Port").ToString
            ChkBoxSMTPAuth.Checked = Settings.Reader("SMTP Auth").ToString
            TxtSMTPUsername.Text = Settings.Reader("SMTP Username").ToString
            TxtSMTPPassword.Text = Settings.Reader("SMTP Password").ToString
            CmbBoxEncrypType.Text = Settings.Reader("SMTP SSLEncrypt").ToString
            TxtCredDays.Text = Settings.Reader("SetCredDays").ToString
            CmbBoxWeight.Text = Settings.Reader("Weight Type").ToString
            CmbBoxInvText.Text = Settings.Reader("Invoice Text").ToString
            TxtUserTitle7.Text = Settings.Reader("User Title 7").ToString
        End If
        Con.Close()

        ' The prompt text doubles as a sentinel; BtnSave_Click turns it back into an empty value
        ' so it is never stored.
        If CmbBoxInvText.Text = Nothing Then
            CmbBoxInvText.Text = "Select your saved 'Invoice Text'"
        End If

        ' If this changes the box's state, its CheckedChanged handler runs, which rewrites the
        ' settings line and resizes FrmMain.
        If Settings.ReadSettingsLine("Form Size 8x6 = ") = True Then
            ChkBoxForm8x6.Checked = True
        Else
            ChkBoxForm8x6.Checked = False
        End If

        If Settings.ReadSettingsLine("Tool Strip Bottom = ") = True Then
            ChkBoxTSPosition.Checked = True
        Else
            ChkBoxTSPosition.Checked = False
        End If

        If Settings.ReadSettingsLine("Free Form Text = ") = True Then
            ChkBoxFFT.Checked = True
        Else
            ChkBoxFFT.Checked = False
        End If

        If ChkBoxSMTPAuth.Checked = True Then
            GrpBoxSMTPAuth.Enabled = True
        Else
            GrpBoxSMTPAuth.Enabled = False
        End If

        ' A stored ID of "0" keeps the combo at "0" and asks the user to set a system ID.
        If Settings.ReadSettingsLine("Machine ID = ") = "0" Then
            CmbBoxMachineID.Text = "0"
            MsgBox("Please fill in the 'System ID'" & vbCrLf & "It is under Basic Settings > Unique system ID.")
        Else
            CmbBoxMachineID.Text = Settings.ReadSettingsLine("Machine ID = ")
        End If

        CmbBoxModemPort.Text = Settings.ReadSettingsLine("Modem Port = ")
        ChkBoxUseEPoS.Checked = Settings.ReadSettingsLine("Use EPoS = ")
        GrpBoxUseEPoS.Enabled = Settings.ReadSettingsLine("Use EPoS = ")
        CmbBoxEPoSPort.Text = Settings.ReadSettingsLine("EPoS Port = ")
        CmbBoxEPoSPrinter.Text = Settings.ReadSettingsLine("EPoS Printer = ")
        ChkBoxUsePoleDisplay.Checked = Settings.ReadSettingsLine("Use Pole Display = ")
        ChkBoxUseCashDrawer.Checked = Settings.ReadSettingsLine("Use Cash Drawer = ")

        TxtPredial.Text = Settings.ReadSettingsLine("Pre Dial = ")

        ' Error skipping is repeated here so a missing or unloadable company logo leaves the
        ' PictureBox empty without stopping the form.
        On Error Resume Next
        PicBoxLogo.Image = Settings.UrCompanyLogo
        PicBoxLogo.Width = Settings.UrCompanyLogoWidth
        PicBoxLogo.Height = Settings.UrCompanyLogoHeight

        ' The logo is centred within a 355-pixel-wide area starting 6 pixels in: a 255-wide logo
        ' gives backsize 100 and x = 6 + 50 = 56.
        Dim backsize = 355 - Settings.UrCompanyLogoWidth
        PicBoxLogo.Location = New Point(6 + (backsize) / 2, 12)


    End Sub

    ''' <summary>
    ''' Validates the state or province choice, writes every field back in one UPDATE, then saves
    ''' the logo, refreshes company info and offers a price adjustment if the default tax rate
    ''' changed.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        Dim Answer As MsgBoxResult
        Dim updateSql As StringBuilder = New StringBuilder()
        Dim CompData As ArrayList = New ArrayList()

        ' The state/province combo still showing its prompt means nothing was chosen, so the save
        ' stops before anything is written.
        If CmbBoxCountry.Text = "United States ($)" And CmbBoxStateProv.Text = "Select your state" Then
            MsgBox("Please select the state that you are in", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If CmbBoxCountry.Text = "Canadian ($)" And CmbBoxStateProv.Text = "Select your province" Then
            MsgBox("Please select the province that you are in", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Placeholders {0} to {50} are filled in list order from CompData, so each value below
        ' must be added at the same index as its column here.
        updateSql.Append("UPDATE [tbHouseKeeping] SET [Company Name]='{0}', [Company Address1]='{1}', [Company Address2]='{2}', [Company Address3]='{3}', [Company Address4]='{4}', [Company Address5]='{5}', [Company Phone]='{6}', [Company Fax]='{7}', [Company URL]='{8}', [Company Number]='{9}', [Company VAT]='{10}', [Next Quote Number]='{11}', [Next Invoice Number]='{12}', [Next PO Number]='{13}', [Next RMA Number]='{14}', [Display In Stock Items]='{15}', [Header Width]='{16}', [Header Height]='{17}' ,[Band Name]='{18}', [Band Name2]='{19}', [Band Name3]='{20}', [Country]='{21}', [Rate 1]='{22}', [Rate 2]='{23}', [Rate 3]='{24}', [Rate 1 Name]='{25}', [Rate 2 Name]='{26}', [Rate 3 Name]='{27}', [SetCredLim]='{28}', [SMTP]='{29}', [Reg Name]='{30}', [US State]='{31}', [Company Email]='{32}', [User Title 1]='{33}', [User Title 2]='{34}', [User Title 3]='{35}', [User Title 4]='{36}', [User Title 5]='{37}', [User Title 6]='{38}', [Next Fault Number]='{39}', [Next Job Number]='{40}', [Inv Prefix]='{41}', [SMTP Port]='{42}', [SMTP Auth]='{43}', [SMTP Username]='{44}', [SMTP Password]='{45}', [SMTP SSLEncrypt]='{46}', [SetCredDays]='{47}', [Weight Type]='{48}', [Invoice Text]='{49}', [User Title 7]='{50}'")

        ' Free-text fields first have apostrophes changed to backticks, so "O'Brien" is stored as
        ' "O`Brien".
        CompData.Add(Replace(TxtCompName.Text, "'", "`"))
        CompData.Add(Replace(TxtAddress1.Text, "'", "`"))
        CompData.Add(Replace(TxtAddress2.Text, "'", "`"))
        CompData.Add(Replace(TxtAddress3.Text, "'", "`"))
        CompData.Add(Replace(TxtAddress4.Text, "'", "`"))
        CompData.Add(Replace(TxtAddress5.Text, "'", "`"))
        CompData.Add(TxtTelephone.Text)
        CompData.Add(TxtFax.Text)
        CompData.Add(TxtUrl.Text)
        CompData.Add(TxtCompNo.Text)
        CompData.Add(TxtVATNo.Text)
        CompData.Add(TxtNextQuoteNo.Text)
        CompData.Add(TxtNextInvoiceNo.Text)
        CompData.Add(TxtNextPONo.Text)
        CompData.Add(TxtNextRMANo.Text)
        ' Yes/No columns receive -1 for true and 0 for false, matching Jet's boolean values.
        If ChkBoxDispInStockItems.Checked = True Then
            CompData.Add("-1")
        Else
            CompData.Add("0")
        End If
        CompData.Add(TxtLogoWidth.Text)
        CompData.Add(TxtLogoHeight.Text)
        CompData.Add(TxtBand1.Text)
        CompData.Add(TxtBand2.Text)
        CompData.Add(TxtBand3.Text)
        CompData.Add(CmbBoxCountry.Text)
        ' An empty rate is written back to the box as "0" before use, so the box and the stored
        ' value agree; a "%" typed by the user is stripped only from the stored copy.
        If TxtTax1.Text = Nothing Then
            TxtTax1.Text = "0"
        End If
        CompData.Add(Replace(TxtTax1.Text, "%", ""))
        If TxtTax2.Text = Nothing Then
            TxtTax2.Text = "0"
        End If
        CompData.Add(Replace(TxtTax2.Text, "%", ""))
        If TxtTax3.Text = Nothing Then
            TxtTax3.Text = "0"
        End If
        CompData.Add(Replace(TxtTax3.Text, "%", ""))
        CompData.Add(Replace(TxtTaxName1.Text, "'", "`"))
        CompData.Add(Replace(TxtTaxName2.Text, "'", "`"))
        CompData.Add(Replace(TxtTaxName3.Text, "'", "`"))
        ' Empty credit limit, SMTP port and credit-day boxes get the defaults 250, 25 and 30,
        ' written back to the controls as well as stored.
        If TxtCredLim.Text = Nothing Then
            TxtCredLim.Text = "250"
        End If
        CompData.Add(TxtCredLim.Text)
        CompData.Add(TxtSMTP.Text)
        CompData.Add(Me.LblRegName.Text)
        CompData.Add(CmbBoxStateProv.Text)
        CompData.Add(TxtEmail.Text)
        CompData.Add(Replace(TxtUserTitle1.Text, "'", "`"))
        CompData.Add(Replace(TxtUserTitle2.Text, "'", "`"))
        CompData.Add(Replace(TxtUserTitle3.Text, "'", "`"))
        CompData.Add(Replace(TxtUserTitle4.Text, "'", "`"))
        CompData.Add(Replace(TxtUserTitle5.Text, "'", "`"))
        CompData.Add(Replace(TxtUserTitle6.Text, "'", "`"))
        CompData.Add(Replace(TxtNextFaultNo.Text, "'", "`"))
        ' Index 40 feeds [Next Job Number], which is always given 0 here.
        CompData.Add("0")
        CompData.Add(TxtInvPre.Text)
        If TxtSMTPPort.Text = Nothing Then
            TxtSMTPPort.Text = "25"
        End If
        CompData.Add(TxtSMTPPort.Text)
        If ChkBoxSMTPAuth.Checked = True Then
            CompData.Add("-1")
        Else
            CompData.Add("0")
        End If
        CompData.Add(TxtSMTPUsername.Text)
        CompData.Add(TxtSMTPPassword.Text)
        CompData.Add(CmbBoxEncrypType.Text)
        If TxtCredDays.Text = Nothing Then
            TxtCredDays.Text = "30"
        End If
        CompData.Add(TxtCredDays.Text)
        CompData.Add(CmbBoxWeight.Text)
        ' Both the prompt text and the clear option are saved as an empty invoice text, and the
        ' combo is then reset to the prompt.
        If CmbBoxInvText.Text = "Select your saved 'Invoice Text'" Then
            CmbBoxInvText.Text = Nothing
        End If
        If CmbBoxInvText.Text = "-- CLEAR DEFAULT INVOICE TEXT --" Then
            CmbBoxInvText.Text = Nothing
        End If
        CompData.Add(Replace(CmbBoxInvText.Text, "'", "`"))
        CmbBoxInvText.Text = "Select your saved 'Invoice Text'"
        CompData.Add(Replace(TxtUserTitle7.Text, "'", "`"))
        ' Every value, including those not backtick-replaced, has remaining apostrophes doubled so
        ' the quoted SQL literals stay intact: a password a'b becomes a''b in the statement.
        For i As Integer = 0 To CompData.Count - 1
            CompData(i) = Replace(CStr(CompData(i)), "'", "''")
        Next
        ' The update has no WHERE clause, so every row of [tbHouseKeeping] takes these values.
        Settings.Sql = String.Format(updateSql.ToString(), CompData.ToArray())
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        Settings.Cmd = New OleDbCommand(Settings.Sql, Con)
        Con.Open()
        Try
            Settings.Cmd.ExecuteNonQuery()
            MsgBox("Settings saved", MsgBoxStyle.Information)
        Catch
            MsgBox("Update settings failed", MsgBoxStyle.Critical)
            Exit Sub
        Finally
            Con.Close()
        End Try

        ' Save_Logo reopens this same Con, which the Finally has already closed.
        Save_Logo()

        FrmLogin.Load_UrCompanyInfo()

        ' TxtTax1 is compared including any "%" typed, while DefaultVATChanged holds the loaded
        ' column text.
        If TxtTax1.Text <> DefaultVATChanged Then
            Answer = MsgBox("You have changed your default TAX Rate" & vbCrLf & "Do you want to adjust stocks Net prices to adjust for Tax difference" & vbCrLf & "This means that your customers will pay the same price as before the TAX Rate change", MsgBoxStyle.YesNo)
            If Answer = MsgBoxResult.No Then
                Exit Sub
            Else
                ' The price-update form opens without its Sell1 tab and is given the old rate;
                ' DefaultVATChanged then takes the new rate so a second save does not prompt
                ' again.
                Dim eVat As New FrmUpdatePrices
                eVat.TcUpdatePrices.TabPages.Remove(eVat.Sell1)
                eVat.PreviousVATAmount = DefaultVATChanged
                eVat.Show()
                DefaultVATChanged = TxtTax1.Text
            End If
        End If

    End Sub

    ''' <summary>
    ''' Lets the user pick an image, rejects files over 64000 bytes, and shows the image without
    ''' touching the database; the chosen path stays in OpenFileDialog1.FileName for Save_Logo.
    ''' </summary>
    Private Sub BtnInsertLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnInsertLogo.Click

        Dim Result As New DialogResult

        OpenFileDialog1.Title = "SeldeBex - Select Your Logo"

        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Image Files|*.png;*.jpg;*.bmp"
        Result = OpenFileDialog1.ShowDialog

        If Result = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Dim fs As IO.FileStream
        fs = File.OpenRead(OpenFileDialog1.FileName)

        ' The limit is 64000 bytes while the message shows size divided by 1024: a 70000-byte file
        ' is reported as 68.4 KB.
        If fs.Length > 64000 Then
            MsgBox("Your logo file size is " & FormatNumber(fs.Length / 1024, 1) & " KB. Please try to keep your logo file size to less than 64.0 KB" & vbCrLf & "We recommend you use JPEG images .jpg extension" & vbCrLf & "Supported file types are gif, jpg, bmp, wmf and png" & vbCrLf & "Please re-optimise your logo then try again" & vbCrLf & vbCrLf & "Thank you", MsgBoxStyle.Information)
            fs.Close()
            ' Clearing the file name makes Save_Logo skip storing the rejected file.
            OpenFileDialog1.FileName = ""
            Exit Sub
        End If

        fs.Close()

        Dim bm As Image
        ' Decoding from an in-memory copy and then cloning into a new Bitmap means the displayed
        ' image depends on neither the file nor a stream left open.
        Using ms As New MemoryStream(File.ReadAllBytes(OpenFileDialog1.FileName))
            Using img As Image = Image.FromStream(ms)
                bm = New Bitmap(img)
            End Using
        End Using
        Dim oldImage As Image = PicBoxLogo.Image
        PicBoxLogo.Image = bm
        ' The previous image is disposed unless it is the shared Settings.UrCompanyLogo, which
        ' other code still holds.
        If oldImage IsNot Nothing AndAlso oldImage IsNot Settings.UrCompanyLogo Then oldImage.Dispose()

    End Sub

    ''' <summary>
    ''' Reads the selected image file whole, encodes it as Base64 and stores it in [Header Bitmap]
    ''' of every row.
    ''' </summary>
    Sub Save_Logo()

        ' "OpenFileDialog1" is the dialog's designer default, so either value means no logo was
        ' picked in this session.
        If OpenFileDialog1.FileName = "OpenFileDialog1" Or OpenFileDialog1.FileName = "" Then Exit Sub

        Dim fs As IO.FileStream
        fs = New IO.FileStream(OpenFileDialog1.FileName, IO.FileMode.Open, IO.FileAccess.Read)

        Dim bytData(CInt(fs.Length) - 1) As Byte
        fs.Read(bytData, 0, CInt(Convert.ToInt64(fs.Length)))

        Dim mybits = Convert.ToBase64String(bytData)
        fs.Close()

        ' Base64 text contains no apostrophe, so it can be placed inside the quoted literal
        ' without escaping.
        Settings.Sql = "UPDATE [tbHouseKeeping] SET [Header Bitmap]='" & mybits & "'"
        ' Con is not created here; it must already exist, as it does after BtnSave_Click.
        Settings.Cmd = New OleDbCommand(Settings.Sql, Con)
        Con.Open()
        Try
            Settings.Cmd.ExecuteNonQuery()
        Catch
            MsgBox("Update logo failed, try making it smaller then try again.", MsgBoxStyle.Critical)
        Finally
            Con.Close()
        End Try

    End Sub

    ''' <summary>
    ''' After confirmation, overwrites [Header Bitmap] in every row with a fixed Base64 string and
    ''' clears the displayed logo.
    ''' </summary>
    Private Sub BtnDelLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelLogo.Click

        Dim Answer As MsgBoxResult

        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)

        Answer = MsgBox("Delete logo from database?", MsgBoxStyle.YesNo)

        If Answer = MsgBoxResult.No Then
            Exit Sub
        End If

        Settings.Sql = "UPDATE [tbHouseKeeping] SET [Header Bitmap]='/9j/4AAQSkZJRgABAgAAZABkAAD/7AARRHVja3kAAQAEAAAAMgAA/+4ADkFkb2JlAGTAAAAAAf/bAIQACAYGBgYGCAYGCAwIBwgMDgoICAoOEA0NDg0NEBEMDg0NDgwRDxITFBMSDxgYGhoYGCMiIiIjJycnJycnJycnJwEJCAgJCgkLCQkLDgsNCw4RDg4ODhETDQ0ODQ0TGBEPDw8PERgWFxQUFBcWGhoYGBoaISEgISEnJycnJycnJycn/8AAEQgACgAKAwEiAAIRAQMRAf/EAE4AAQEAAAAAAAAAAAAAAAAAAAAHAQEAAAAAAAAAAAAAAAAAAAAAEAEAAwAAAAAAAAAAAAAAAAAAEUFhEQEAAAAAAAAAAAAAAAAAAAAA/9oADAMBAAIRAxEAPwC/E4UA/9kA'"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Con)
        Con.Open()
        Try
            Settings.Cmd.ExecuteNonQuery()
        Catch
            MsgBox("Delete logo failed", MsgBoxStyle.Critical)
            Exit Sub
        Finally
            Con.Close()
        End Try

        ' The PictureBox is cleared only when the update succeeded, since failure exits inside the
        ' Catch.
        PicBoxLogo.Image = Nothing

    End Sub

    ''' <summary>
    ''' Heights above 155 raise a message and leave the PictureBox unchanged; non-numeric text fails
    ''' the assignment, which error skipping ignores.
    ''' </summary>
    Private Sub TxtLogoHeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtLogoHeight.TextChanged
        On Error Resume Next
        If IsNumeric(TxtLogoHeight.Text) AndAlso CDbl(TxtLogoHeight.Text) > 155 Then
            MsgBox("Logo to high. 155 Max")
            Exit Sub
        End If
        PicBoxLogo.Height = TxtLogoHeight.Text
    End Sub

    ''' <summary>
    ''' Widths above 355 are refused, then the logo is resized and recentred with the same formula
    ''' as Load_Settings.
    ''' </summary>
    Private Sub TxtLogoWidth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtLogoWidth.TextChanged
        On Error Resume Next
        If IsNumeric(TxtLogoWidth.Text) AndAlso CDbl(TxtLogoWidth.Text) > 355 Then
            MsgBox("Logo to wide. 355 Max")
            Exit Sub
        End If
        PicBoxLogo.Width = TxtLogoWidth.Text

        ' The text is converted implicitly in the subtraction: "155" gives backsize 200 and x = 6
        ' + 100 = 106.
        Dim backsize = 355 - TxtLogoWidth.Text
        PicBoxLogo.Location = New Point(6 + (backsize) / 2, 12)
    End Sub

    ''' <summary>
    ''' Disables the 800x600 form option only when the primary screen is exactly 800 by 600.
    ''' </summary>
    Sub Check_ScreenSize()

        Dim screenWidth As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim screenHeight As Integer = Screen.PrimaryScreen.Bounds.Height

        'Check if screen resolution is set to 800X600
        If screenWidth = 800 And screenHeight = 600 Then
            ChkBoxForm8x6.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Deleting the key before inserting it keeps a single line per setting; checking sets FrmMain
    ''' to a normal 806x572 window, unchecking maximises it.
    ''' </summary>
    Private Sub ChkBoxForm8x6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxForm8x6.CheckedChanged

        If ChkBoxForm8x6.Checked = True Then
            Settings.DeleteSettingsLine("Form Size 8x6 = ")
            Settings.InsertSettingsLine("Form Size 8x6 = True")
            FrmMain.Width = 806
            FrmMain.Height = 572
            FrmMain.WindowState = FormWindowState.Normal
        Else
            Settings.DeleteSettingsLine("Form Size 8x6 = ")
            Settings.InsertSettingsLine("Form Size 8x6 = False")
            FrmMain.WindowState = FormWindowState.Maximized
        End If

    End Sub

    ''' <summary>
    ''' Stores the choice as its settings line and docks FrmMain's tool strip at the bottom when
    ''' checked, at the top otherwise.
    ''' </summary>
    Private Sub ChkBoxTSPosition_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxTSPosition.CheckedChanged

        If ChkBoxTSPosition.Checked = True Then
            Settings.DeleteSettingsLine("Tool Strip Bottom = ")
            Settings.InsertSettingsLine("Tool Strip Bottom = True")

            FrmMain.ToolStrip1.Dock = DockStyle.Bottom
        Else
            Settings.DeleteSettingsLine("Tool Strip Bottom = ")
            Settings.InsertSettingsLine("Tool Strip Bottom = False")

            FrmMain.ToolStrip1.Dock = DockStyle.Top
        End If

    End Sub

    ''' <summary>
    ''' Besides storing the line, the in-memory Settings.FreeFormTextBut flag is set as text, "True"
    ''' or "False", so other code sees the change without rereading settings.
    ''' </summary>
    Private Sub ChkBoxFFT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxFFT.CheckedChanged

        If ChkBoxFFT.Checked = True Then
            Settings.DeleteSettingsLine("Free Form Text = ")
            Settings.InsertSettingsLine("Free Form Text = True")
            Settings.FreeFormTextBut = "True"
        Else
            Settings.DeleteSettingsLine("Free Form Text = ")
            Settings.InsertSettingsLine("Free Form Text = False")
            Settings.FreeFormTextBut = "False"
        End If

    End Sub

End Class

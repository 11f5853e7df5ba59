' Prepares the system settings form on load by adjusting tax, registration and postal labels to
' the country, then filling the machine ID, serial port and EPoS printer lists. The stored country
' and tax band names come from Settings. The company logo, Load_Settings and the screen size check
' run last, after every list is filled.
Imports System.Drawing.Printing
Partial Public Class FrmSystemSettings
    Inherits System.Windows.Forms.Form

    Private Sub FrmSystemSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblTaxName.Text = Settings.TaxBand1Name + " No: "
        ' Only the stored country decides this; a United States match hides the VAT box and shows
        ' a zip label.
        If Settings.Country = "United States ($)" Then
            TxtVATNo.Text = Nothing
            TxtVATNo.Visible = False
            LblTaxName.Visible = False
            LblPostZip.Text = "Zip Code:"
        Else
            TxtVATNo.Visible = True
            LblTaxName.Visible = True
            LblPostZip.Text = "Post Code:"
        End If
        ' These checks read the combo box text instead; a match overrides the labels and
        ' visibility set above and always hides the VAT box.
        If CmbBoxCountry.Text = "Australian ($)" Then
            TxtTaxName1.Text = Settings.TaxBand1Name
            TxtTaxName2.Text = Settings.TaxBand2Name
            LblRegName.Text = "ABN No: "
            LblTaxName.Text = Nothing
            TxtVATNo.Visible = False
            LblTaxName.Visible = False
            LblPostZip.Text = "Post Code:"

        End If
        If CmbBoxCountry.Text = "New Zealand ($)" Then
            ' New Zealand uses the fixed name GST for both bands, not the stored names.
            TxtTaxName1.Text = "GST"
            TxtTaxName2.Text = "GST"
            LblRegName.Text = "GST No: "
            LblTaxName.Text = Nothing
            TxtVATNo.Visible = False
            LblTaxName.Visible = False
            LblPostZip.Text = "Post Code:"

        End If
        If CmbBoxCountry.Text = "Europe (€)" Then
            TxtTaxName1.Text = Settings.TaxBand1Name
            TxtTaxName2.Text = Settings.TaxBand2Name
            LblRegName.Text = "Reg No: "
            LblTaxName.Text = Nothing
            TxtVATNo.Visible = False
            LblTaxName.Visible = False
            LblPostZip.Text = "Post Code:"
        End If

        If Settings.AltDTGColours Then ChkBoxAltGTDColours.Checked = True Else ChkBoxAltGTDColours.Checked = False

        Dim machineid As Object

        ' Items are boxed integers 1 to 255, not strings.
        For machineid = 1 To 255 Step 1
            CmbBoxMachineID.Items.Add(machineid)
        Next

        Dim comport As Object
        Dim epos_printer As Object

        ' Clearing before adding puts None at index 0, followed by COM1 to COM30, 31 items in all.
        CmbBoxModemPort.Items.Clear()
        CmbBoxEPoSPort.Items.Clear()
        CmbBoxEPoSPrinter.Items.Clear()
        CmbBoxModemPort.Items.Add("None")
        CmbBoxEPoSPort.Items.Add("None")
        CmbBoxEPoSPrinter.Items.Add("None")

        For comport = 1 To 30 Step 1
            CmbBoxModemPort.Items.Add("COM" & comport)
            CmbBoxEPoSPort.Items.Add("COM" & comport)
        Next

        ' InstalledPrinters yields each installed printer's name as a string.
        For Each epos_printer In PrinterSettings.InstalledPrinters
            CmbBoxEPoSPrinter.Items.Add(epos_printer)
        Next

        Settings.Load_CompanyLogo()
        Load_Settings()
        Check_ScreenSize()


    End Sub


End Class

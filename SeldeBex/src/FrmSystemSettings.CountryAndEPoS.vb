' Event handlers for the system settings form that save country, display, modem and EPoS choices
' as soon as the user changes them. Each saved setting is a "Key = value" line: DeleteSettingsLine
' is called first with the key prefix alone, then InsertSettingsLine with the full line. Several
' handlers also copy the choice into shared flags such as AltDTGColours, UseEPoS, UsePoleDisplay
' and UseCashDrawer. Some handlers change other controls, which can run those controls' handlers
' in turn. The invoice text list is reloaded from the Jet database each time the user presses the
' mouse on it.
Imports System.Data.OleDb
Partial Public Class FrmSystemSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the alternate row colour choice as "True" or "False" and keeps AltDTGColours in step
    ''' with it.
    ''' </summary>
    Private Sub ChkBoxAltGTDColours_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxAltGTDColours.CheckedChanged
        If ChkBoxAltGTDColours.Checked = True Then
            DeleteSettingsLine("Alt Row Colours = ")
            InsertSettingsLine("Alt Row Colours = True")
            AltDTGColours = True
        Else
            DeleteSettingsLine("Alt Row Colours = ")
            InsertSettingsLine("Alt Row Colours = False")
            AltDTGColours = False
        End If
    End Sub

    ''' <summary>
    ''' Saves whatever text the combo box shows as the machine ID.
    ''' </summary>
    Private Sub CmbBoxMachineID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxMachineID.SelectedIndexChanged
        DeleteSettingsLine("Machine ID = ")
        InsertSettingsLine("Machine ID = " & CmbBoxMachineID.Text)
    End Sub

    ''' <summary>
    ''' Saves the modem port exactly as it is shown in the combo box.
    ''' </summary>
    Private Sub CmbBoxModemPort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxModemPort.SelectedIndexChanged
        DeleteSettingsLine("Modem Port = ")
        InsertSettingsLine("Modem Port = " & CmbBoxModemPort.Text)
    End Sub

    ''' <summary>
    ''' Runs on every key release, including keys that do not change the text, so the line is
    ''' rewritten after each keystroke. A comma is added to the stored value, so typing "9" stores
    ''' "Pre Dial = 9,".
    ''' </summary>
    Private Sub TxtPredial_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPredial.KeyUp
        DeleteSettingsLine("Pre Dial = ")
        InsertSettingsLine("Pre Dial = " & TxtPredial.Text & ",")
    End Sub

    ''' <summary>
    ''' A port of "None" returns before anything is written, so the last saved EPoS port stays in
    ''' the settings.
    ''' </summary>
    Private Sub CmbBoxEPoSPort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxEPoSPort.SelectedIndexChanged
        If CmbBoxEPoSPort.Text = "None" Then
            Exit Sub
        End If

        DeleteSettingsLine("EPoS Port = ")
        InsertSettingsLine("EPoS Port = " & CmbBoxEPoSPort.Text)
        ' The serial port object takes the new name here; the stored line and the live port get
        ' the same text.
        EPoSCOMPort.PortName = CmbBoxEPoSPort.Text
        ' The port and the printer exclude each other, so choosing a port resets the printer box.
        CmbBoxEPoSPrinter.Text = "None"
    End Sub

    ''' <summary>
    ''' A printer is saved only when no port is chosen. While a port is set, a change here is
    ''' ignored and nothing is written.
    ''' </summary>
    Private Sub CmbBoxEPoSPrinter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxEPoSPrinter.SelectedIndexChanged
        If CmbBoxEPoSPort.Text = "None" Then
            DeleteSettingsLine("EPoS Printer = ")
            InsertSettingsLine("EPoS Printer = " & CmbBoxEPoSPrinter.Text)
            CmbBoxEPoSPort.Text = "None"
            ' Setting Checked to False runs the cash drawer and pole display handlers when the
            ' value changes, so those flags and lines become False too.
            ChkBoxUseCashDrawer.Checked = False
            ChkBoxUsePoleDisplay.Checked = False
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Reshapes the tax and address fields for the chosen country. Every branch sets all three tax
    ''' rates back to "0", so changing country discards any rates the user entered.
    ''' </summary>
    Private Sub CmbBoxCountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxCountry.SelectedIndexChanged

        ' A trailing "*" marks a country that is not fully supported. The box is set back to its
        ' prompt and no fields change.
        If CmbBoxCountry.Text.EndsWith("*") Then
            MsgBox("This country has not been fully integrated into SeldeBex but we are working on it", MsgBoxStyle.Information)
            CmbBoxCountry.Text = "Select Country"

        Else
            Dim USAState As String
            Dim CanadianProvince As String
            ' United States uses three named rates (state, county and city), no VAT number, and a
            ' state list.
            If CmbBoxCountry.Text = "United States ($)" Then

                LblRegName.Text = "Reg No: "
                LblTaxName.Text = Nothing
                TxtTaxName1.Text = "TAX"
                TxtTaxName2.Text = "TAX"
                TxtTaxName3.Text = "TAX"
                CmbBoxStateProv.Text = "Select your state"
                LblStateProv.Text = "Your state:"
                LblNameRate1.Text = "Your State Rate:"
                LblNameRate2.Text = "Your County Rate:"
                LblNameRate3.Text = "Your City Rate:"
                TxtTax1.Text = "0"
                TxtTax2.Text = "0"
                TxtTax3.Text = "0"
                LblNameRate3.Visible = True
                TxtTaxName3.Visible = True
                TxtTax3.Visible = True
                TxtVATNo.Text = Nothing
                TxtVATNo.Visible = False
                LblTaxName.Visible = False
                CmbBoxStateProv.Visible = True
                LblStateProv.Visible = True
                LblPostZip.Text = "Zip Code:"
                LblDefault.Visible = False

                ' The list is cleared before it is filled, so choosing the country again does not
                ' add the states twice.
                USAState = Nothing
                CmbBoxStateProv.Items.Clear()
                For Each USAState In USAStates
                    CmbBoxStateProv.Items.Add(USAState)
                Next
            Else
                ' The general VAT layout is applied first and shows two rates. The country blocks
                ' below override only some of these fields, so this part must run before them.
                LblRegName.Text = "Comp No: "
                LblTaxName.Text = "VAT No: "
                TxtTaxName1.Text = "VAT"
                TxtTaxName2.Text = "VAT"
                TxtTaxName3.Text = "VAT"
                LblNameRate1.Text = "VAT Rate 1:"
                LblNameRate2.Text = "VAT Rate 2:"
                LblNameRate3.Text = "VAT Rate 3:"
                TxtTax1.Text = "0"
                TxtTax2.Text = "0"
                TxtTax3.Text = "0"
                LblNameRate3.Visible = False
                TxtTaxName3.Visible = False
                TxtTax3.Visible = False
                TxtVATNo.Visible = True
                LblTaxName.Visible = True
                ' Outside North America the state/province box is emptied and hidden.
                CmbBoxStateProv.Text = Nothing
                CmbBoxStateProv.Visible = False
                LblStateProv.Visible = False
                LblPostZip.Text = "Post Code:"
                LblDefault.Visible = True

                ' Canada shows the third rate again, with the GST, HST and PST names, and fills
                ' the province list.
                If CmbBoxCountry.Text = "Canadian ($)" Then

                    LblRegName.Text = "Reg No: "
                    LblTaxName.Text = Nothing
                    TxtVATNo.Text = Nothing
                    TxtTaxName1.Text = "GST"
                    TxtTaxName2.Text = "HST"
                    TxtTaxName3.Text = "PST"
                    CmbBoxStateProv.Text = "Select your province"
                    LblStateProv.Text = "Your province:"
                    LblNameRate1.Text = "GST/TPS:"
                    LblNameRate2.Text = "HST:"
                    LblNameRate3.Text = "PST/TVQ:"
                    LblNameRate3.Visible = True
                    TxtTaxName3.Visible = True
                    TxtTax3.Visible = True
                    TxtTax1.Text = "0"
                    TxtTax2.Text = "0"
                    TxtTax3.Text = "0"
                    TxtVATNo.Text = Nothing
                    TxtVATNo.Visible = False
                    LblTaxName.Visible = False
                    TxtVATNo.Visible = False
                    LblTaxName.Visible = False
                    CmbBoxStateProv.Visible = True
                    LblStateProv.Visible = True
                    LblPostZip.Text = "Post Code:"

                    CanadianProvince = Nothing
                    CmbBoxStateProv.Items.Clear()
                    For Each CanadianProvince In CanadianProvinces
                        CmbBoxStateProv.Items.Add(CanadianProvince)
                    Next
                End If

                ' Australia and New Zealand keep the two-rate VAT layout from above but rename the
                ' taxes to GST. They also hide the VAT number field and change the registration
                ' label.
                If CmbBoxCountry.Text = "Australian ($)" Then
                    TxtTaxName1.Text = "GST"
                    TxtTaxName2.Text = "GST"
                    LblRegName.Text = "ABN No: "
                    LblTaxName.Text = Nothing
                    TxtVATNo.Text = Nothing
                    TxtVATNo.Visible = False
                    LblTaxName.Visible = False
                    LblPostZip.Text = "Post Code:"
                End If

                If CmbBoxCountry.Text = "New Zealand ($)" Then
                    TxtTaxName1.Text = "GST"
                    TxtTaxName2.Text = "GST"
                    LblRegName.Text = "GST Reg: "
                    LblTaxName.Text = Nothing
                    TxtVATNo.Text = Nothing
                    TxtVATNo.Visible = False
                    LblTaxName.Visible = False
                    LblPostZip.Text = "Post Code:"
                End If

                ' Europe also keeps the two-rate layout, using the TVA name.
                If CmbBoxCountry.Text = "Europe (€)" Then
                    TxtTaxName1.Text = "TVA"
                    TxtTaxName2.Text = "TVA"
                    LblRegName.Text = "Reg No: "
                    LblTaxName.Text = Nothing
                    TxtVATNo.Text = Nothing
                    TxtVATNo.Visible = False
                    LblTaxName.Visible = False
                    LblPostZip.Text = "Post Code:"
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' A leading "*" marks a province whose PST is not yet handled. Replace removes every asterisk
    ''' from the joined text, so the marker does not appear in the message.
    ''' </summary>
    Private Sub CmbBoxStateProv_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxStateProv.SelectedIndexChanged
        If CmbBoxStateProv.Text.StartsWith("*") Then
            MsgBox(Replace(Me.CmbBoxStateProv.Text & "PST will be integrated shortly", "*", ""), MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Turning authentication off resets the SMTP port text to "25", clears the username and
    ''' password, and sets encryption to "None". Turning it on only enables the group box.
    ''' </summary>
    Private Sub ChkBoxSMTPAuth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxSMTPAuth.CheckedChanged
        If ChkBoxSMTPAuth.Checked Then
            GrpBoxSMTPAuth.Enabled = True
        Else
            TxtSMTPPort.Text = 25
            GrpBoxSMTPAuth.Enabled = False
            TxtSMTPUsername.Text = Nothing
            TxtSMTPPassword.Text = Nothing
            CmbBoxEncrypType.Text = "None"

        End If
    End Sub

    ''' <summary>
    ''' On Error Resume Next skips any failing statement and carries on, so later control resets
    ''' still run if a settings write fails.
    ''' </summary>
    Private Sub ChkBoxUseEPoS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxUseEPoS.CheckedChanged
        On Error Resume Next
        If ChkBoxUseEPoS.Checked Then

            DeleteSettingsLine("Use EPoS = ")
            InsertSettingsLine("Use EPoS = True")
            GrpBoxUseEPoS.Enabled = True
            UseEPoS = True
        Else
            DeleteSettingsLine("Use EPoS = ")
            InsertSettingsLine("Use EPoS = False")
            ' Unchecking these boxes runs their own handlers, so pole display and cash drawer are
            ' also saved as False.
            ChkBoxUsePoleDisplay.Checked = False
            ChkBoxUseCashDrawer.Checked = False
            GrpBoxUseEPoS.Enabled = False
            ' Both EPoS boxes go back to "None" when EPoS is turned off.
            CmbBoxEPoSPort.Text = "None"
            CmbBoxEPoSPrinter.Text = "None"
            UseEPoS = False
        End If

    End Sub

    ''' <summary>
    ''' Saves the pole display choice and keeps UsePoleDisplay in step with it.
    ''' </summary>
    Private Sub ChkBoxUsePoleDisplay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxUsePoleDisplay.CheckedChanged
        If ChkBoxUsePoleDisplay.Checked Then
            DeleteSettingsLine("Use Pole Display = ")
            InsertSettingsLine("Use Pole Display = True")
            UsePoleDisplay = True
        Else
            DeleteSettingsLine("Use Pole Display = ")
            InsertSettingsLine("Use Pole Display = False")
            UsePoleDisplay = False
        End If
    End Sub

    ''' <summary>
    ''' Saves the cash drawer choice and keeps UseCashDrawer in step with it.
    ''' </summary>
    Private Sub ChkBoxUseCashDrawer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxUseCashDrawer.CheckedChanged
        If ChkBoxUseCashDrawer.Checked Then
            DeleteSettingsLine("Use Cash Drawer = ")
            InsertSettingsLine("Use Cash Drawer = True")
            UseCashDrawer = True
        Else
            DeleteSettingsLine("Use Cash Drawer = ")
            InsertSettingsLine("Use Cash Drawer = False")
            UseCashDrawer = False
        End If
    End Sub

    Private Sub BntEPoSGuide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntEPoSGuide.Click
        FrmEPoSGuide.Show()
    End Sub

    ''' <summary>
    ''' The list is rebuilt on every mouse press, so texts added to the database since the last
    ''' press appear.
    ''' </summary>
    Private Sub CmbBoxInvText_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CmbBoxInvText.MouseDown
        ' Any failure, such as a missing database, stops the load and tells the user. The list can
        ' then be left holding only the clear entry.
        On Error GoTo InvTextError
        Dim f, i As Integer
        Dim c As String = Nothing
        i = -1
        CmbBoxInvText.Items.Clear()
        ' The clear entry is added before the query runs, so it is always the first item.
        CmbBoxInvText.Items.Add("-- CLEAR DEFAULT INVOICE TEXT --")
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        ' Null texts are left out and the rest are sorted, so the list only holds real texts in
        ' alphabetical order.
        Sql = "SELECT [Invoice Text] FROM [tbInvQuoText] WHERE [Invoice Text] IS NOT NULL ORDER BY [Invoice Text] Asc"
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        ' CloseConnection makes closing the reader also close the connection.
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Do While Reader.Read
            ' c ends up holding the last column of the row. The query selects one column, so that
            ' value is the invoice text.
            For f = 0 To Reader.FieldCount - 1

                c = Reader(f).ToString()
            Next
            CmbBoxInvText.Items.Add(c)
            i = i + 1
        Loop
        Con.Close()
        ' Returns here so a successful load does not fall through into the error block.
        Exit Sub
InvTextError:
        ' The connection is closed only if it was created before the failure.
        If Con IsNot Nothing Then Con.Close()
        MsgBox("Unable to load invoice texts: " & Err.Description, MsgBoxStyle.Exclamation)
    End Sub
End Class

Option Explicit On
Option Infer Off
Option Strict Off
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.Devices
Imports System.IO
Imports Microsoft.Win32

Partial Public NotInheritable Class FrmAbout

    ''' <summary>
    ''' Holds the drive-derived serial shown in the description; it stays Nothing until
    ''' GetSerialNumber runs, so that call must come before the description is built.
    ''' </summary>
    Friend ProductSerialNumber As String = Nothing
    ''' <summary>
    ''' Default value that also serves as the "no unlock code" marker; the load handler compares
    ''' against the same literal, so both must change together.
    ''' </summary>
    Private UnlockCode As String = "000000"

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim ApplicationTitle As String
        ' Without a title, the assembly name is used with anything after its last dot removed,
        ' giving the form text "About " followed by that name.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", ApplicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.LblProdName.Text = My.Application.Info.ProductName
        Me.LblVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.LblCopyright.Text = My.Application.Info.Copyright
        Me.LblCompName.Text = My.Application.Info.CompanyName
        ' Both calls fill fields read just below, so they have to stay ahead of the description
        ' text.
        Call GetSerialNumber()
        Call GetUnlockSICode()
        Me.TxtDescription.Text = My.Application.Info.Description & vbNewLine & vbNewLine & "Network up to 255 concurrent users/computers." & vbNewLine & "Create unlimited number of databases." & vbNewLine & vbNewLine & "Serial Number: " & Me.ProductSerialNumber
        ' A stored unlock code is shown directly and skips the dongle check; FindDongle runs only
        ' when the default remains, and SoftwareID and RegisteredTo are inspected after it.
        If Me.UnlockCode <> "000000" Then
            TxtDescription.Text &= vbNewLine & "Unlock Code: " & UnlockCode
        Else
            Call FindDongle()
            ' On a match SoftwareID is cleared and the line names the registered owner, or shows a
            ' generic key line when RegisteredTo is empty; any other value gives the trial line.
            If SoftwareID = "7711395" Then
                SoftwareID = Nothing
                If RegisteredTo = vbNullString Then
                    TxtDescription.Text &= vbNewLine & "Software key available"
                Else
                    TxtDescription.Text &= vbNewLine & "Key registered to " & RegisteredTo
                End If
            Else
                TxtDescription.Text &= vbNewLine & "15 Day Trial Version"
            End If
        End If
        If PostcodeID <> String.Empty Then
            TxtDescription.Text &= vbNewLine & "Postcode search enabled"
        End If

        TxtDescription.Text &= vbNewLine & vbNewLine & "Copyright and Disclaimer Notice:"
        Dim Copyright As String = Nothing
        Copyright &= vbNewLine & vbNewLine & "Copyright restrictions apply to this software." & vbNewLine & vbNewLine & "This software is protected by international copyright laws. Reproduction of any part of this software is strictly prohibited. Duplicating this software with the sole purpose of selling the duplicates is not allowed and the perpetrator(s) will be prosecuted to the full extent of the law. Reverse engineering of this software is also prohibited. The owner of a purchased copy may make a backup copy of this software for themselves. This software is not freeware." & vbNewLine & vbNewLine & "The 15 day trialware version of this software may be distributed free of charge as trialware software."
        Dim Disclaimer As String = Nothing
        Disclaimer &= vbNewLine & vbNewLine & "Every effort is made to ensure that this software performs as accurately as possible. No legal responsibility is accepted for any errors or loss of data you may or may not get while using this software. Every effort is made to make sure that no bugs are left in this software." & vbNewLine & vbNewLine & "Note to registered users:" & vbNewLine & "Registered users will receive 12 months worth of technical support and software updates free of charge starting from the purchase date of the software." & vbNewLine & vbNewLine & "Thank you" & vbNewLine & "Brightwater Apps"
        TxtDescription.Text &= Copyright & Disclaimer
    End Sub

    ''' <summary>
    ''' Reads the C: volume serial through the late-bound Scripting.FileSystemObject, which Option
    ''' Strict Off permits. Hyphens are removed, the number is doubled and any fractional part is
    ''' cut off by splitting on the dot; a serial reported as -1234 becomes 1234, then 2468. Nothing
    ''' here handles errors, so a failure from the object or the drive reaches the caller.
    ''' </summary>
    Public Sub GetSerialNumber()
        Dim SerialAsNumbers As Object = "000000"
        Dim MyDrive As Object = Nothing
        Dim MyTempDrive As Object = Nothing
        Dim FSO As Object = Nothing

        ' current drive C: hard-coded in this version
        FSO = CreateObject("Scripting.FileSystemObject")
        'poll the drive c: and get it's properties object
        MyTempDrive = FSO.GetDrive(FSO.GetDriveName("c:\"))

        With MyTempDrive
            SerialAsNumbers = CDbl(Replace(.SerialNumber, "-", "")) * 2
            Me.ProductSerialNumber = Split(SerialAsNumbers, ".")(0)
        End With

    End Sub

    ''' <summary>
    ''' With On Error Resume Next, a failing ReadSettingsLine leaves the field at its previous
    ''' value, which on first load is the default.
    ''' </summary>
    Public Sub GetUnlockSICode()
        On Error Resume Next
        UnlockCode = ReadSettingsLine("Unlock Code = ")
        If UnlockCode = "000000" Then Exit Sub
        UnlockCode = UnlockCode
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.Close()
    End Sub

End Class

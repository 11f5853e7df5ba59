' Handles the print button of the invoice printing form. It loads coordinates and resets the
' shared paging fields, then checks each option button in turn. Each checked option sends its
' PrintDocument through the printer dialog and then either straight to the printer or into the
' preview. The PDF, delivery-note and pick-list options close the form and return at once. Every
' other path falls through to a Jet OleDb UPDATE that sets the invoice's Printed flag and shows a
' red notice on the invoice form.
Imports PDFCreatorPilot2
Imports System.Windows.Forms
Partial Public Class FrmPrintInv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the paging fields back to their starting values so a new job does not carry on from
    ''' where the last one stopped; BtnPrint_Click calls it before any dialog opens.
    ''' </summary>
    Public Sub ResetPage()
        ' A job stopped after a page break leaves its item reader, and so its connection, open.
        If Settings.Reader IsNot Nothing AndAlso Not Settings.Reader.IsClosed Then Settings.Reader.Close()
        ' These are the values a fresh job begins from: ReloadPage is set to True and the counters
        ' are zeroed, so no rows or quantity carry over from a previous job.
        RowLocation = 373
        ReloadPage = True
        MaxRows = 37
        QtyTotal = 0
        Row = 0
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ' Until the handler is switched further down, any error while loading coordinates, in a
        ' dialog or while printing is ignored and execution moves on, so a failing branch still
        ' reaches the later checks.
        On Error Resume Next
        ' Coordinates are loaded before any document is handed to the dialogs.
        Load_Coordinates()
        ResetPage()
        If RadButStdInv.Checked = True Then
            ' Assigning the document first lets the dialog edit that document's printer settings,
            ' so the printer chosen there applies to the print or preview that follows.
            PrintDialog1.Document = PrnStdInv
            'GetPrinter
            Dim result As DialogResult = PrintDialog1.ShowDialog()
            ' On Cancel nothing is printed, and execution continues with the next option check.
            If (result = System.Windows.Forms.DialogResult.OK) Then
                PrintPreviewDialog1.Document = PrnStdInv
                ' With no preview, Print sends the document straight to the chosen printer;
                ' otherwise the preview dialog renders it and the user prints from there.
                If ChkBoxNoPreview.Checked = True Then
                    PrintPreviewDialog1.Document.Print()
                Else
                    PrintPreviewDialog1.ShowDialog()
                End If
            End If
        End If

        ' PrintPDF is raised only while CreateInvoicePDF runs. The branch exits before the
        ' UPDATE, so a PDF never marks the invoice printed.
        If RadButPDF.Checked = True Then
            PrintPDF = True
            CreateInvoicePDF()
            PrintPDF = False
            Me.Close()
            Exit Sub
        End If

        ' Each option below repeats the same dialog, then print or preview, pattern with its own
        ' PrintDocument; the checks are separate Ifs, not ElseIf.
        If RadButCoupon.Checked = True Then
            PrintDialog1.Document = PrnStdInvCoupon
            'GetPrinter
            Dim result As DialogResult = PrintDialog1.ShowDialog()
            If (result = DialogResult.OK) Then
                PrintPreviewDialog1.Document = PrnStdInvCoupon
                If ChkBoxNoPreview.Checked = True Then
                    PrintPreviewDialog1.Document.Print()
                Else
                    PrintPreviewDialog1.ShowDialog()
                End If
            End If
        End If

        If (RadButTAX.Checked = True) Then
            PrintDialog1.Document = PrnStdInvTAX
            'GetPrinter
            Dim result As DialogResult = PrintDialog1.ShowDialog()
            If (result = DialogResult.OK) Then
                PrintPreviewDialog1.Document = PrnStdInvTAX
                If ChkBoxNoPreview.Checked = True Then
                    PrintPreviewDialog1.Document.Print()
                Else
                    PrintPreviewDialog1.ShowDialog()
                End If
            End If
        End If

        If RadButRemitt.Checked = True Then
            ' PaymentInfo runs on the invoice form before the dialog opens, so whatever it
            ' prepares is in place before the remittance document prints.
            Call InvoiceForm.PaymentInfo()
            PrintDialog1.Document = PrnInvRemitt
            'GetPrinter
            Dim result As DialogResult = PrintDialog1.ShowDialog()
            If (result = System.Windows.Forms.DialogResult.OK) Then
                PrintPreviewDialog1.Document = PrnInvRemitt
                If ChkBoxNoPreview.Checked = True Then
                    PrintPreviewDialog1.Document.Print()
                Else
                    PrintPreviewDialog1.ShowDialog()
                End If
            End If
        End If

        If RadButAddress.Checked = True Then
            PrintDialog1.Document = PrnStdInvAddress
            'GetPrinter
            Dim result As DialogResult = PrintDialog1.ShowDialog()
            If (result = System.Windows.Forms.DialogResult.OK) Then
                PrintPreviewDialog1.Document = PrnStdInvAddress
                If ChkBoxNoPreview.Checked = True Then
                    PrintPreviewDialog1.Document.Print()
                Else
                    PrintPreviewDialog1.ShowDialog()
                End If
            End If
        End If

        If RadButBalances.Checked = True Then
            ' As with the remittance, PaymentInfo is called before the balance document is
            ' printed.
            Call InvoiceForm.PaymentInfo()
            PrintDialog1.Document = PrnStdInvBalance
            'GetPrinter
            Dim result As DialogResult = PrintDialog1.ShowDialog()
            If (result = System.Windows.Forms.DialogResult.OK) Then
                PrintPreviewDialog1.Document = PrnStdInvBalance
                If ChkBoxNoPreview.Checked = True Then
                    PrintPreviewDialog1.Document.Print()
                Else
                    PrintPreviewDialog1.ShowDialog()
                End If
            End If
        End If

        If RadButProInv.Checked = True Then
            PrintDialog1.Document = PrnProInv
            'GetPrinter
            Dim result As DialogResult = PrintDialog1.ShowDialog()
            If (result = System.Windows.Forms.DialogResult.OK) Then
                PrintPreviewDialog1.Document = PrnProInv
                If ChkBoxNoPreview.Checked = True Then
                    PrintPreviewDialog1.Document.Print()
                Else
                    PrintPreviewDialog1.ShowDialog()
                End If

            End If
        End If

        If RadButPlusInv.Checked = True Then
            PrintDialog1.Document = PrnProPlusInv
            'GetPrinter
            Dim result As DialogResult = PrintDialog1.ShowDialog()
            If (result = System.Windows.Forms.DialogResult.OK) Then
                PrintPreviewDialog1.Document = PrnProPlusInv
                If ChkBoxNoPreview.Checked = True Then
                    PrintPreviewDialog1.Document.Print()
                Else
                    PrintPreviewDialog1.ShowDialog()
                End If
            End If
        End If

        If RadButDelNote.Checked = True Then
            PrintDialog1.Document = PrnDelNote
            'GetPrinter
            Dim result As DialogResult = PrintDialog1.ShowDialog()
            If (result = System.Windows.Forms.DialogResult.OK) Then
                PrintPreviewDialog1.Document = PrnDelNote
                If ChkBoxNoPreview.Checked = True Then
                    PrintPreviewDialog1.Document.Print()
                Else
                    PrintPreviewDialog1.ShowDialog()
                End If
            End If
            ' The delivery note closes the form and returns whether or not the dialog was
            ' accepted, so it never sets the Printed flag.
            Me.Close()
            Exit Sub
        End If

        If RadButPickItems.Checked = True Then
            PrintDialog1.Document = PrnPickList
            'GetPrinter
            Dim result As DialogResult = PrintDialog1.ShowDialog()
            If (result = System.Windows.Forms.DialogResult.OK) Then
                PrintPreviewDialog1.Document = PrnPickList
                If ChkBoxNoPreview.Checked = True Then
                    PrintPreviewDialog1.Document.Print()
                Else
                    PrintPreviewDialog1.ShowDialog()
                End If
            End If
            ' The pick list does the same: the form closes and the UPDATE below is skipped.
            Me.Close()
            Exit Sub
        End If
        ' From here on, a failure jumps to DbFailed instead of being ignored, so a database error
        ' is reported to the user.
        On Error GoTo DbFailed
        ' OleDb binds ? placeholders by position, not by name, so "@ID" is only a label; the one
        ' parameter added below fills the one placeholder.
        Sql = "UPDATE [tbInvoice] SET [Printed]='1' WHERE [ID]=?"
        Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Cmd = New OleDb.OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("@ID", FrmInvoice.InvIdNo)
        Con.Open()
        Cmd.ExecuteNonQuery()
        ' The red notice is written only after ExecuteNonQuery returns without error.
        InvoiceForm.LblInfo.ForeColor = Color.Red
        InvoiceForm.LblInfo.Text = "INVOICE PRINTED"

        Con.Close()
        Me.Close()
        Exit Sub
DbFailed:
        ' Shows the error text and closes the connection; unlike the success path, the form stays
        ' open.
        MessageBox.Show(Err.Description)
        Con.Close()
    End Sub

End Class

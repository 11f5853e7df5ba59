' Works out and prints a nine-box VAT return. VATPurchased fills Row4Total and Row7Total from
' purchase and extra-expenditure tables, and VATSold fills Row1Total and Row6Total from sales and
' extra-income tables. Both count only rows with Reconciled=0, and CAS chooses between a per-row
' table and a summed table. The print button needs a date in CmbBoxVATDate, then runs a printer
' dialog and a preview of PrnVATReturn. Its PrintPage handler draws company details and the nine
' boxes from the LblRow1 to LblRow9 label texts. Con, Sql, Cmd and Reader are declared elsewhere
' and reused by every query here.
Imports System.Data.OleDb
Partial Public Class FrmBookKeeping
    Inherits System.Windows.Forms.Form

    'VAT
    Sub VATPurchased()
        ' Any statement that raises an error is skipped and execution carries on at the next one,
        ' so a failed open, read or conversion leaves the affected total as it was and no message
        ' is shown.
        On Error Resume Next
        Dim CurrentPurchaseOrderNumber As Integer = 0
        Dim NextPurchaseOrderNumber As Integer = 0
        Dim Tax As Double = 0.0
        Dim Cost As Double = 0.0

        ' With CAS set, rows come one per line from tbPurchaseExpenditure, sorted by PO number
        ' descending so rows sharing a PO number sit next to each other.
        If CAS = True Then

            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Sql = "SELECT [PO Number], [Tax], [Cost] FROM [tbPurchaseExpenditure] WHERE [Reconciled]=0 ORDER BY [PO Number] DESC"
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            Do While Reader.Read()
                CurrentPurchaseOrderNumber = Reader.Item("PO Number")
                Tax = Reader.Item("Tax")
                Cost = Reader.Item("Cost")
                ' Only the first row of each PO number is counted. For PO numbers 12, 12, 9 with
                ' tax 5, 5, 3, the total grows by 5 and then 3, giving 8. Because
                ' NextPurchaseOrderNumber starts at 0, a first row whose PO number is 0 is not
                ' counted.
                If CurrentPurchaseOrderNumber <> NextPurchaseOrderNumber Then
                    ' This branch adds to whatever Row4Total and Row7Total already hold, whereas
                    ' the Else branch overwrites them.
                    Row4Total = Row4Total + Tax
                    Row7Total = Row7Total + Cost
                    NextPurchaseOrderNumber = CurrentPurchaseOrderNumber
                End If
            Loop
        Else

            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            ' Without CAS, one aggregate row from tbPO gives the tax and cost totals directly.
            Sql = "SELECT SUM(Tax) as [Tax], SUM(Cost) as [Cost] FROM [tbPO] WHERE [Reconciled]=0"
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If Reader.Read() Then
                Row4Total = Reader.Item("Tax")
                Row7Total = Reader.Item("Cost")
            End If
        End If

        'Now for extra expenditure, add it to the VAT reclaimed and the cost of the purchases.
        Sql = "SELECT SUM(Tax) as [Tax], SUM(Cost) as [Cost] FROM [tbExtraExpenditure] WHERE [Reconciled]=0"
        ' Reuses Con from whichever branch ran, so this query sees the same database file.
        Cmd = New OleDbCommand(Sql, Con)
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read() Then
            ' Adds extra expenditure on top of the branch result, so box 4 is purchase tax plus
            ' extra tax and box 7 is purchase cost plus extra cost.
            Row4Total += Reader.Item("Tax")
            Row7Total += Reader.Item("Cost")
        End If
        'End of the Row 4 Total
        Con.Close()
    End Sub
    ''' <summary>
    ''' Sales-side counterpart of VATPurchased. It fills box 1 with VAT on sales and extra income,
    ''' and box 6 with their values excluding VAT.
    ''' </summary>
    Sub VATSold()
        ' As in VATPurchased, a failing statement is skipped silently and the affected total keeps
        ' its previous value.
        On Error Resume Next
        Dim CurrentInvoiceNumber As Integer = 0
        Dim NextInvoiceNumber As Integer = 0
        Dim Tax As Double = 0.0
        Dim Sell As Double = 0.0

        ' With CAS, tbSalesIncome rows are read one by one in descending invoice order so rows of
        ' the same invoice are adjacent.
        If CAS = True Then
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Sql = "SELECT [Invoice Number], [Tax], [Sell] FROM [tbSalesIncome] WHERE [Reconciled]=0 ORDER BY [Invoice Number] DESC"
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            Do While Reader.Read()
                CurrentInvoiceNumber = Reader.Item("Invoice Number")
                Tax = Reader.Item("Tax")
                Sell = Reader.Item("Sell")
                ' Counts each invoice number once, using its first row. Invoices 30, 30, 28 with
                ' sell 100, 100, 40 add 140 to Row6Total. An invoice numbered 0 as the first row
                ' is skipped because NextInvoiceNumber starts at 0.
                If CurrentInvoiceNumber <> NextInvoiceNumber Then
                    'Increase the invoice total and VAT total
                    Row1Total = Row1Total + Tax
                    Row6Total = Row6Total + Sell
                    NextInvoiceNumber = CurrentInvoiceNumber
                End If
            Loop
        Else

            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            ' Without CAS, tbInvoice is summed in one query and the result replaces Row1Total and
            ' Row6Total.
            Sql = "SELECT SUM(Tax) as [Tax], SUM(Sell) as [Sell] FROM [tbInvoice] WHERE [Reconciled]=0"
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If Reader.Read() Then
                Row1Total = Reader.Item("Tax")
                Row6Total = Reader.Item("Sell")
            End If
        End If

        'Now for extra income, add it to the VAT paid and the cost of sales
        Sql = "SELECT SUM(Tax) as [Tax], SUM(Sell) as [Sell] FROM [tbExtraIncome] WHERE [Reconciled]=0"
        Cmd = New OleDbCommand(Sql, Con)
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read() Then
            ' Extra income is added after the branch, so it counts under both schemes.
            Row1Total += Reader.Item("Tax")
            Row6Total += Reader.Item("Sell")
        End If
        'End of the Row 1 Total
        Con.Close()
    End Sub


    ''' <summary>
    ''' Opens the printer dialog and then a preview of PrnVATReturn; actual printing is started from
    ''' the preview window.
    ''' </summary>
    Private Sub BtnPrnVATReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrnVATReturn.Click
        'Create new AlignText string format.
        AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)

        ' "Select Date" is the combo box's placeholder text, meaning no return has been calculated
        ' or chosen yet.
        If CmbBoxVATDate.Text = "Select Date" Then
            MsgBox("Press 'Calculate Current VAT Return' or 'Select a previous VAT Return'", MsgBoxStyle.Information)
            Exit Sub
        End If
        'Select a printer.
        PrintDialog1.Document = PrnVATReturn
        Dim result As DialogResult = PrintDialog1.ShowDialog()

        'If the result is OK then print the document.
        If (result = DialogResult.OK) Then
            ' The preview only appears when the printer dialog returns OK; cancelling ends the
            ' handler with nothing shown.
            PrintPreviewDialog1.Document = PrnVATReturn
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Draws one page, in hundredths of an inch by default. HasMorePages is never set, so the
    ''' return always prints as a single page.
    ''' </summary>
    Private Sub PrnVATReturn_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnVATReturn.PrintPage
        Load_CompanyLogo()
        ' Errors are suppressed just around each image so a missing logo or picture is left out
        ' instead of stopping the page. On Error GoTo 0 then restores normal error handling for
        ' the drawing that follows.
        On Error Resume Next
        e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)
        On Error GoTo 0 'use this to allow the user to print without a logo.
        On Error Resume Next
        ' Draws the PicBoxCaE picture as a 166-unit square near the top centre of the page.
        e.Graphics.DrawImage(PicBoxCaE.Image, 330, 60, 166, 166)
        On Error GoTo 0

        'Company Address
        e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 555, 20)
        e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 40)
        e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 60)
        e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 80)
        e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 100)
        ' In Visual Basic a string equal to Nothing also matches an empty string. A blank fourth
        ' address line therefore lets line five move up into its slot at y=100.
        If UrCompanyAddress4 = Nothing Then
            e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 100)
        Else
            e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 120)
        End If

        'Office Contact Details
        e.Graphics.DrawString("Tel: " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 150)
        ' The fax line is drawn only when a fax number is set, leaving a gap at y=170 otherwise.
        If Not UrCompanyFax = Nothing Then
            e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 170)
        End If

        'Company Number.
        If UrCompanyNumber <> Nothing Then
            ' RegName is printed in front of the company number as its label.
            e.Graphics.DrawString(RegName & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 200)
        End If

        If UrCompanyVATNumber <> Nothing Then
            e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 220)
        End If

        'What date is this VAT return valid from?
        e.Graphics.DrawString("Printed on: " & CmbBoxVATDate.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 240)

        'Draw line under 'Due To'
        e.Graphics.DrawLine(Pens.Black, 10, 277, 820, 277)

        ' The scheme line is drawn only for VAT-registered companies, and its wording follows the
        ' same CAS flag the totals used.
        If VATRegistered = True Then
            If CAS = True Then
                e.Graphics.DrawString("Using the 'Cash Accounting Scheme' for your previous " & VATFrequency & ".", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 300)
            Else
                e.Graphics.DrawString("Using the 'Standard VAT Return Scheme' for your previous " & VATFrequency & ".", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 300)
            End If
        End If

        'Draws the table
        'Row 1
        e.Graphics.DrawRectangle(Pens.Black, 15, 340, 550, 40)
        ' Each row has three boxes: a 550-wide description, a 50-wide box number and a 120-wide
        ' value cell from x=645 to 765. Rows start 80 units apart, with text 12 units below each
        ' row's top.
        e.Graphics.DrawRectangle(Pens.Black, 580, 340, 50, 40)
        e.Graphics.DrawRectangle(Pens.Black, 645, 340, 120, 40)
        e.Graphics.DrawString("VAT due in this period on sales and extra income", New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 25, 352)
        e.Graphics.DrawString("1", New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 599, 352)
        ' AlignText lays the figure out right to left from x=750, so values line up on their right
        ' edge inside the value cell.
        e.Graphics.DrawString(LblRow1.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 750, 352, AlignText)
        'Row 2
        e.Graphics.DrawRectangle(Pens.Black, 15, 420, 550, 40)
        e.Graphics.DrawRectangle(Pens.Black, 580, 420, 50, 40)
        e.Graphics.DrawRectangle(Pens.Black, 645, 420, 120, 40)
        e.Graphics.DrawString("VAT due in this period from other EC members", New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 25, 432)
        e.Graphics.DrawString("2", New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 599, 432)
        e.Graphics.DrawString(LblRow2.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 750, 432, AlignText)
        'Row 3
        e.Graphics.DrawRectangle(Pens.Black, 15, 500, 550, 40)
        e.Graphics.DrawRectangle(Pens.Black, 580, 500, 50, 40)
        e.Graphics.DrawRectangle(Pens.Black, 645, 500, 120, 40)
        ' Box 3 shows LblRow3's text, and this drawing code does not add boxes 1 and 2 itself.
        e.Graphics.DrawString("Total VAT due (the sum of boxes 1 and 2)", New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 25, 512)
        e.Graphics.DrawString("3", New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 599, 512)
        e.Graphics.DrawString(LblRow3.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 750, 512, AlignText)
        'Row 4
        e.Graphics.DrawRectangle(Pens.Black, 15, 580, 550, 40)
        e.Graphics.DrawRectangle(Pens.Black, 580, 580, 50, 40)
        e.Graphics.DrawRectangle(Pens.Black, 645, 580, 120, 40)
        e.Graphics.DrawString("VAT reclaimed in this period on purchases and extra expendses (including EC)", New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 25, 592)
        e.Graphics.DrawString("4", New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 599, 592)
        e.Graphics.DrawString(LblRow4.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 750, 592, AlignText)
        'Row 5
        e.Graphics.DrawRectangle(Pens.Black, 15, 660, 550, 40)
        e.Graphics.DrawRectangle(Pens.Black, 580, 660, 50, 40)
        e.Graphics.DrawRectangle(Pens.Black, 645, 660, 120, 40)
        ' Box 5 shows LblRow5's text as given, and no subtraction happens here.
        e.Graphics.DrawString("Net VAT to be paid to or reclaimed from Customs " &
                              "(difference between boxes 3 and 4)", New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 25, 672)
        e.Graphics.DrawString("5", New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 599, 672)
        e.Graphics.DrawString(LblRow5.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 750, 672, AlignText)
        'Row 6
        e.Graphics.DrawRectangle(Pens.Black, 15, 740, 550, 40)
        e.Graphics.DrawRectangle(Pens.Black, 580, 740, 50, 40)
        e.Graphics.DrawRectangle(Pens.Black, 645, 740, 120, 40)
        e.Graphics.DrawString("Total value of sales and extra income excluding " &
                              "VAT (including box 8)", New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 25, 752)
        e.Graphics.DrawString("6", New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 599, 752)
        e.Graphics.DrawString(LblRow6.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 750, 752, AlignText)
        'Row 7
        e.Graphics.DrawRectangle(Pens.Black, 15, 820, 550, 40)
        e.Graphics.DrawRectangle(Pens.Black, 580, 820, 50, 40)
        e.Graphics.DrawRectangle(Pens.Black, 645, 820, 120, 40)
        e.Graphics.DrawString("Total value of purchases and extra expendses excluding " &
                              "VAT (including box 9)", New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 25, 832)
        e.Graphics.DrawString("7", New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 599, 832)
        e.Graphics.DrawString(LblRow7.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 750, 832, AlignText)
        'Row 8
        e.Graphics.DrawRectangle(Pens.Black, 15, 900, 550, 40)
        e.Graphics.DrawRectangle(Pens.Black, 580, 900, 50, 40)
        e.Graphics.DrawRectangle(Pens.Black, 645, 900, 120, 40)
        e.Graphics.DrawString("Total value of sales to other EC members excluding " &
                              "VAT", New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 25, 912)
        e.Graphics.DrawString("8", New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 599, 912)
        e.Graphics.DrawString(LblRow8.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 750, 912, AlignText)
        'Row 9
        e.Graphics.DrawRectangle(Pens.Black, 15, 980, 550, 40)
        e.Graphics.DrawRectangle(Pens.Black, 580, 980, 50, 40)
        e.Graphics.DrawRectangle(Pens.Black, 645, 980, 120, 40)
        e.Graphics.DrawString("Total value of purchases from other EC members " &
                              "excluding VAT", New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 25, 992)
        e.Graphics.DrawString("9", New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 599, 992)
        e.Graphics.DrawString(LblRow9.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 750, 992, AlignText)

        ' Three one-unit lines on consecutive y values make a single thick rule below the table.
        e.Graphics.DrawLine(Pens.Black, 10, 1064, 790, 1064)
        e.Graphics.DrawLine(Pens.Black, 10, 1065, 790, 1065)
        e.Graphics.DrawLine(Pens.Black, 10, 1066, 790, 1066)

        'Not required in USA
        If Country <> "United States ($)" Then
            e.Graphics.DrawString("Thank you", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 365, 1080)
        End If
    End Sub
End Class

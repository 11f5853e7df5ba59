' Prints two fixed-layout, single-page reports: a sales and purchases summary and a monthly sales
' chart. Each page copies its data from this form's labels, picture boxes and combo box, so the
' screen figures must be calculated before printing starts. Each handler draws the same header,
' with the logo and a company details column, then its body, then a footer. A button click sends
' the chart document through the printer dialog and then the preview. Every position is an
' absolute coordinate in the printer Graphics' default units, hundredths of an inch, and
' HasMorePages is never set, so each document ends after one page.
Imports System.Drawing.Printing

Partial Public Class FrmSalesPurchases
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the summary page for the PrnSummary document. The company details column starts at
    ''' x=580 here, while the chart page uses 540. Vertical gaps of 40 rather than 20 separate the
    ''' count, paid, cost, sell and profit groups.
    ''' </summary>
    Private Sub PrnSummary_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnSummary.PrintPage
        'COMPANY LOGO RE-LOAD
        'This is needed to fix a problem I do not yet understand as the wrong logo can print!
        On Error Resume Next
        'Call the company logo from settings.vb module
        Call Load_CompanyLogo()
        'Set the location on the form/document where the agreed image logo will be loaded
        e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)
        ' Restores normal error handling after the logo step, so errors from the text drawing
        ' below are raised again instead of being silently skipped.
        On Error GoTo 0
        'END COMPANY LOGO RE-LOAD
        'TITLE
        e.Graphics.DrawString("SUMMARY", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 300, 100)
        'DRAW COMPANY DETAILS
        e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 580, 20)
        ' The address lines use a fixed 20-unit pitch and are drawn even when empty; only Address5
        ' moves, and the later lines never shift up.
        e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 40)
        e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 60)
        e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 80)
        e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 100)
        ' VB compares a String to Nothing as an empty string, so a blank Address4 also counts as
        ' missing. Address5 is then drawn at y=100 in the unused Address4 slot. Otherwise it goes
        ' at y=120.
        If UrCompanyAddress4 = Nothing Then
            e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 100)
        Else
            e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 120)
        End If
        e.Graphics.DrawString("Tel:  " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 150)
        ' Fax, company number and VAT lines each keep their fixed y position, so a missing value
        ' leaves a gap rather than moving the lines below it up.
        If Not UrCompanyFax = Nothing Then
            e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 170)
        End If
        If UrCompanyNumber <> Nothing Then
            e.Graphics.DrawString(RegName & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 200)
        End If
        If UrCompanyVATNumber <> Nothing Then
            e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 220)
        End If
        'Draw Line
        e.Graphics.DrawLine(Pens.Black, 10, 270, 820, 270)


        'Summary text etc
        e.Graphics.DrawString("Sales and purchases summary.", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, 280)
        ' The start and stop dates are copied from the label text as shown, not from the
        ' underlying dates, so they print in whatever format the labels display.
        e.Graphics.DrawString("Summary Start Date: " & LblStartDate.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 320)
        e.Graphics.DrawString("Summary Stop Date: " & LblStopDate.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, 340)

        e.Graphics.DrawString("Invoices:- ", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, 380)

        ' Invoice figures fill the left column at x=40 under a heading at x=15. Purchase orders
        ' use a second column at x=490 with matching y values, so each row pairs up across the
        ' page.
        e.Graphics.DrawString("Invoices Created = " & LblInvCount.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 40, 400)
        e.Graphics.DrawString("Invoices Paid = " & LblInvPaidCount.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 40, 440)
        e.Graphics.DrawString("Invoices Paid Total = " & LblInvPaid.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 40, 460)
        e.Graphics.DrawString("Invoices Net Cost Total = " & LblInvCostNet.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 40, 500)
        ' For the exact country string "United States ($)", the cost tax line and the gross cost
        ' line are left out, leaving a blank band at y=520–540. Any other value, including an
        ' empty one, prints them. The tax label's text is drawn with no caption, so the label must
        ' hold its own wording.
        If Not Country = "United States ($)" Then
            e.Graphics.DrawString(LblInvoicesCostTAXTotal.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 40, 520)
            e.Graphics.DrawString("Invoices Gross Cost Total = " & LblInvCostGross.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 40, 540)
        End If
        e.Graphics.DrawString("Invoices Net Sell Total = " & LblInvNet.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 40, 580)
        ' The sell-side tax line has no country test, so it prints for every country, unlike the
        ' cost and profit tax lines.
        e.Graphics.DrawString(LblInvoicesTAXTotal.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 40, 600)
        e.Graphics.DrawString("Invoices Gross Sell Total = " & LblInvGross.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 40, 620)
        e.Graphics.DrawString("Invoices Net Profit Total = " & LblInvNetProfit.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 40, 660)
        ' Same country test as the cost block above: the tax profit and gross profit lines print
        ' for every country except "United States ($)".
        If Not Country = "United States ($)" Then
            e.Graphics.DrawString(LblTaxProfit.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 40, 680)
            e.Graphics.DrawString("Invoices Gross Profit Total = " & LblInvGrossProfit.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 40, 700)
        End If

        ' Only United States and Canadian settings get a three-line tax breakdown at y=740–800;
        ' any other country leaves that area blank. The US version uses fixed State/County/City
        ' captions.
        If Country = "United States ($)" Then
            e.Graphics.DrawString("All Taxes Invoiced Out Broken Down:-", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, 740)
            e.Graphics.DrawString("State Tax = " & LblTax1Total.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 40, 760)
            e.Graphics.DrawString("County Tax = " & LblTax2Total.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 40, 780)
            e.Graphics.DrawString("City Tax = " & LblTax3Total.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 40, 800)

        End If

        ' The Canadian breakdown reuses the same three total labels and positions but captions
        ' them with the configured tax band names. The two country strings cannot both match, so
        ' the blocks never overlap.
        If Country = "Canadian ($)" Then
            e.Graphics.DrawString("All Taxes Invoiced Out Broken Down:-", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 15, 740)
            e.Graphics.DrawString(TaxBand1Name & " = " & LblTax1Total.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 40, 760)
            e.Graphics.DrawString(TaxBand2Name & " = " & LblTax2Total.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 40, 780)
            e.Graphics.DrawString(TaxBand3Name & " = " & LblTax3Total.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 40, 800)

        End If

        ' The purchase order column has no profit rows, so it stops at y=540 while the invoice
        ' column goes down to y=700.
        e.Graphics.DrawString("Purchase Orders:- ", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 450, 380)
        e.Graphics.DrawString("POs created = " & LblPOCount.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 490, 400)
        e.Graphics.DrawString("POs Paid = " & LblPOPaidCount.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 490, 440)
        e.Graphics.DrawString("POs Paid Total = " & LblPOPaid.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 490, 460)
        e.Graphics.DrawString("POs Net Cost Total = " & LblPONet.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 490, 500)
        ' Same country test as the invoice column, applied to the PO tax and gross cost lines.
        If Not Country = "United States ($)" Then
            e.Graphics.DrawString(LblPOTAXTotal.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 490, 520)
            e.Graphics.DrawString("POs Gross Cost Total = " & LblPOGross.Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 490, 540)
        End If

        'DRAW FOOTER LINE
        e.Graphics.DrawString("Printed on " & Date.Today & ".", New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 1000)
        ' Three adjacent one-unit lines at y=1064, 1065 and 1066 draw a single rule about three
        ' units thick. It stops at x=790, while the header rule reaches 820. "Printed on" uses
        ' VB's Date-to-String conversion. Date.Today has a midnight time, so only the date part
        ' appears, in the current culture's short format.
        e.Graphics.DrawLine(Pens.Black, 10, 1064, 790, 1064)
        e.Graphics.DrawLine(Pens.Black, 10, 1065, 790, 1065)
        e.Graphics.DrawLine(Pens.Black, 10, 1066, 790, 1066)
        e.Graphics.DrawString("Thank you", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 365, 1080)

    End Sub

    ''' <summary>
    ''' Shows the printer selection dialog for PrnChart and, on OK, an on-screen preview of the same
    ''' document. Printing itself happens from the preview window, which triggers
    ''' PrnChart_PrintPage. Cancel or closing the dialog does nothing further.
    ''' </summary>
    Private Sub BtnPrnChart_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrintChart.Click
        'CALL PRINT DIALOG SELECTING PRINTER etc
        PrintDialog1.Document = PrnChart
        ' The dialog works on PrnChart's own printer settings, so the printer picked here is the
        ' one the preview and its print button use.
        Dim Result As DialogResult
        Result = PrintDialog1.ShowDialog
        If Result = DialogResult.OK Then
            PrintPreviewDialog1.Document = PrnChart
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Draws the chart page. It uses the same header and footer as the summary with the details
    ''' column at x=540, then rebuilds the on-screen bar chart from the sizes of the month picture
    ''' boxes.
    ''' </summary>
    Private Sub PrnChart_PrintPage(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnChart.PrintPage
        'COMPANY LOGO RE-LOAD
        'This is needed to fix a problem I do not yet understand as the wrong logo can print!
        On Error Resume Next
        'Call the company logo from settings.vb module
        Call Load_CompanyLogo()
        'Set the location on the form/document where the agreed image logo will be loaded
        e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)
        ' As in the summary handler, turns off the skip-on-error mode that was set only for the
        ' logo step.
        On Error GoTo 0
        'END COMPANY LOGO RE-LOAD
        'TITLE
        e.Graphics.DrawString("Sales Chart", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 300, 100)

        'DRAW COMPANY DETAILS
        e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 540, 20)
        e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 540, 40)
        e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 540, 60)
        e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 540, 80)
        e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 540, 100)
        ' Same empty-Address4 rule as the summary, at x=540: a blank Address4 moves Address5 up to
        ' y=100.
        If UrCompanyAddress4 = Nothing Then
            e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 540, 100)
        Else
            e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 540, 120)
        End If
        e.Graphics.DrawString("Tel:  " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 540, 150)
        If Not UrCompanyFax = Nothing Then
            e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 540, 170)
        End If
        If UrCompanyNumber <> Nothing Then
            e.Graphics.DrawString(RegName & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 540, 200)
        End If
        If UrCompanyVATNumber <> Nothing Then
            e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 540, 220)
        End If
        'Draw Line
        e.Graphics.DrawLine(Pens.Black, 10, 270, 820, 270)


        ' The year heading shows the combo box text as displayed, whatever year is currently
        ' selected on screen.
        e.Graphics.DrawString("Monthly sales chart for " & CmbBoxYear.Text & ".", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 300)

        e.Graphics.DrawString("Yearly total sales = " & LblChartTotal.Text & ".", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 340)

        ' Month labels sit at x=180 with a 25-unit row pitch from y=460 (Jan) to y=735 (Dec). The
        ' bar and value rows below must use the same y values to stay aligned.
        e.Graphics.DrawString("Jan", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 180, 460)
        e.Graphics.DrawString("Feb", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 180, 485)
        e.Graphics.DrawString("Mar", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 180, 510)
        e.Graphics.DrawString("Apr", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 180, 535)
        e.Graphics.DrawString("May", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 180, 560)
        e.Graphics.DrawString("Jun", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 180, 585)
        e.Graphics.DrawString("Jul", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 180, 610)
        e.Graphics.DrawString("Aug", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 180, 635)
        e.Graphics.DrawString("Sep", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 180, 660)
        e.Graphics.DrawString("Oct", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 180, 685)
        e.Graphics.DrawString("Nov", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 180, 710)
        e.Graphics.DrawString("Dec", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 180, 735)

        ' Each bar starts at x=230 and takes the picture box's current Width and Height. The pixel
        ' sizes on screen become page units unchanged, so the printed bar lengths match the screen
        ' chart's proportions.
        e.Graphics.FillRectangle(Brushes.Blue, 230, 460, PicBoxJan.Width, PicBoxJan.Height)
        e.Graphics.FillRectangle(Brushes.Blue, 230, 485, PicBoxFeb.Width, PicBoxFeb.Height)
        e.Graphics.FillRectangle(Brushes.Blue, 230, 510, PicBoxMar.Width, PicBoxMar.Height)
        e.Graphics.FillRectangle(Brushes.Blue, 230, 535, PicBoxApr.Width, PicBoxApr.Height)
        e.Graphics.FillRectangle(Brushes.Blue, 230, 560, PicBoxMay.Width, PicBoxMay.Height)
        e.Graphics.FillRectangle(Brushes.Blue, 230, 585, PicBoxJun.Width, PicBoxJun.Height)
        e.Graphics.FillRectangle(Brushes.Blue, 230, 610, PicBoxJul.Width, PicBoxJul.Height)
        e.Graphics.FillRectangle(Brushes.Blue, 230, 635, PicBoxAug.Width, PicBoxAug.Height)
        e.Graphics.FillRectangle(Brushes.Blue, 230, 660, PicBoxSep.Width, PicBoxSep.Height)
        e.Graphics.FillRectangle(Brushes.Blue, 230, 685, PicBoxOct.Width, PicBoxOct.Height)
        e.Graphics.FillRectangle(Brushes.Blue, 230, 710, PicBoxNov.Width, PicBoxNov.Height)
        e.Graphics.FillRectangle(Brushes.Blue, 230, 735, PicBoxDec.Width, PicBoxDec.Height)

        ' Each value label sits 10 units past the end of its bar. The bar spans x=230 to
        ' 230+Width, and the label goes at Width+240. For example, a 150-wide bar ends at 380 and
        ' its total prints at 390.
        e.Graphics.DrawString(LblJanTotal.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, PicBoxJan.Width + 240, 460)
        e.Graphics.DrawString(LblFebTotal.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, PicBoxFeb.Width + 240, 485)
        e.Graphics.DrawString(LblMarTotal.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, PicBoxMar.Width + 240, 510)
        e.Graphics.DrawString(LblAprTotal.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, PicBoxApr.Width + 240, 535)
        e.Graphics.DrawString(LblMayTotal.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, PicBoxMay.Width + 240, 560)
        e.Graphics.DrawString(LblJunTotal.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, PicBoxJun.Width + 240, 585)
        e.Graphics.DrawString(LblJulTotal.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, PicBoxJul.Width + 240, 610)
        e.Graphics.DrawString(LblAugTotal.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, PicBoxAug.Width + 240, 635)
        e.Graphics.DrawString(LblSepTotal.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, PicBoxSep.Width + 240, 660)
        e.Graphics.DrawString(LblOctTotal.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, PicBoxOct.Width + 240, 685)
        e.Graphics.DrawString(LblNovTotal.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, PicBoxNov.Width + 240, 710)
        e.Graphics.DrawString(LblDecTotal.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, PicBoxDec.Width + 240, 735)

        ' These are the chart axes: a vertical line at x=224, just left of the bars' 230 start,
        ' from y=455 to 761, and a horizontal baseline at y=761 out to x=610. The Dec row starts
        ' at y=735, so the baseline sits 26 units below it.
        e.Graphics.DrawLine(Pens.Black, 224, 455, 224, 761)
        e.Graphics.DrawLine(Pens.Black, 224, 761, 610, 761)

        ' Scale labels are copied from the form at fixed x positions 230, 400 and 570 under the
        ' baseline. Their values come from the labels' text, not from anything worked out here.
        e.Graphics.DrawString(LblMin.Text, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 230, 765)
        e.Graphics.DrawString(LblMid.Text, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 400, 765)
        e.Graphics.DrawString(LblMax.Text, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 570, 765)


        Dim StrLine1, StrLine2 As String
        StrLine1 = "The above monthly sales chart was calculated using the sales figures stored in your"
        StrLine2 = "SeldeBex database."

        e.Graphics.DrawString(StrLine1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 850)
        e.Graphics.DrawString(StrLine2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 870)

        ' The tax note uses only the first tax band name and prints for every country setting.
        e.Graphics.DrawString("Above prices includes " & TaxBand1Name & ".", New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 930)

        'DRAW FOOTER LINE
        e.Graphics.DrawString("Printed on " & Date.Today & ".", New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 1000)
        ' Same three-line footer rule and closing text as the summary page, at identical
        ' positions.
        e.Graphics.DrawLine(Pens.Black, 10, 1064, 790, 1064)
        e.Graphics.DrawLine(Pens.Black, 10, 1065, 790, 1065)
        e.Graphics.DrawLine(Pens.Black, 10, 1066, 790, 1066)
        e.Graphics.DrawString("Thank you", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 365, 1080)
    End Sub


End Class

Imports System.Data.OleDb

Partial Public Class FrmBookKeeping
    Inherits System.Windows.Forms.Form

	Private Sub PrnRecSalesIn_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnRecSalesIn.PrintPage

		Dim SuppName, InvNo, CompName
		Dim DepDate As String

		' With right-to-left direction, the x coordinate marks the right edge of the text, so
		' amounts line up on their right side.
		AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)

		' ReloadPage is True only on the first page of a print job, so the letterhead, column
		' headings and query run once. On later pages the reader opened here stays open and the
		' loop below resumes from the next unread row.
		If ReloadPage = False Then
		Else

			ReceivedTotal = 0

			'Close any reader left open by an unfinished print job, before Load_CompanyLogo reuses Reader
			If Reader IsNot Nothing Then Reader.Close()

			Load_CompanyLogo()

			'Print the company logo?
			On Error Resume Next
			' If the logo cannot be drawn, the error is ignored and the page prints without it.
			e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)
			On Error GoTo 0

			'Print company details
			e.Graphics.DrawString("Sales Income", New Font("Arial", 16, FontStyle.Underline), Brushes.Blue, 325, 120)
			e.Graphics.DrawString("Filtered between: " & MonCalRepFromDate.SelectionRange.Start & " and " & MonCalRepToDate.SelectionRange.End, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 220)
			e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 555, 20)
			e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 40)
			e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 60)
			e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 80)
			e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 100)

			If UrCompanyAddress4 = Nothing Then
				e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 100)
			Else
				e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 120)
			End If

			e.Graphics.DrawString("Tel: " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 150)

			If Not UrCompanyFax = Nothing Then
				e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 170)
			End If

			If UrCompanyNumber <> Nothing Then
				e.Graphics.DrawString(RegName & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 200)
			End If

			If UrCompanyVATNumber <> Nothing Then
				e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 220)
			End If

			e.Graphics.DrawString("Inv No", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 256)
			e.Graphics.DrawString("Company Name", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 90, 256)
			e.Graphics.DrawString("Deposit Date", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 350, 256)
			e.Graphics.DrawString("Paid In", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 600, 256)
			e.Graphics.DrawLine(Pens.Black, 10, 277, 820, 277)

			'Create the DB connection
			Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
			'Define SQL command variable
			Cmd = New OleDbCommand(FilterIncome, Con)
			'Open the DB connection
			Con.Open()
			'Create the DB reader
			Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

		End If

		While Reader.Read

			InvNo = Reader("Invoice Number").ToString()
			SuppName = Reader("Company Name").ToString()

			' {0:d} gives the short date and {0:c} gives currency, both in the current culture.
			DepDate = String.Format("{0:d}", Reader("Paid In Date")).ToString
			CompName = String.Format("{0:c}", Reader("Received")).ToString


			'Print the details 
			e.Graphics.DrawString(InvNo, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, RowLocation)
			e.Graphics.DrawString(SuppName, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 90, RowLocation)
			e.Graphics.DrawString(DepDate, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 350, RowLocation)
			e.Graphics.DrawString(CompName, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 660, RowLocation, AlignText)
			' The currency text, not the raw field, is added here. Late binding converts it back
			' to a number, so the total depends on the current culture reading its own currency
			' format.
			ReceivedTotal = ReceivedTotal + CompName

			RowLocation = RowLocation + 16
			Row = Row + 1

			'Leave room at the bottom to print
			If Row >= MaxRows Then
				'Set to True to print next page
				e.HasMorePages = True
				'Reset variables
				RowLocation = 20
				' Continuation pages have no letterhead, so rows start near the top. For example,
				' 20 + 65 rows × 16 = 1060, which stays just above the page number at 1080.
				MaxRows = 65
				Row = 0
				ReloadPage = False

				PageNo = PageNo + 1

				' Pages are not numbered when the country is set to "United States ($)".
				If Not Country = "United States ($)" Then
					e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1080)
				End If

				' Leaving here keeps the reader and connection open for the next PrintPage call.
				' The connection is closed only after the last row has been read.
				Exit Sub

			End If
		End While

		'Close the DB connection
		Con.Close()

		PageNo = PageNo + 1

		If Not Country = "United States ($)" Then
			e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 355, 1080)
		End If

		' The total is drawn 25 units below the last printed row.
		e.Graphics.DrawString("Total:" & "   " & String.Format("{0:c}", ReceivedTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 660, RowLocation + 25, AlignText)

		' These values are reset after the last page so the next render starts again from page
		' one. The print preview renders the document again when it prints, so this reset is
		' needed for that output too.
		RowLocation = 280
		MaxRows = 49
		PageNo = 0
		Row = 0
		ReloadPage = True

	End Sub

	'Print Extra Income Button
	Private Sub BtnRecExtraIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrnRecExtraIn.Click

		'Prepare the report
		ReloadPage = True

		' The first page starts rows just below the heading rule at 277. For example, 280 + 49
		' rows × 16 = 1064, which clears the page number at 1080.
		RowLocation = 280
		MaxRows = 49
		PageNo = 0
		Row = 0

		' Jet reads a #...# date literal as month/day/year whatever the Windows locale is, so the
		' dates are formatted in that order. BETWEEN includes both end dates.
		Dim FromDate As Object = Format(MonCalRepFromDate.SelectionRange.Start, "MM\/dd\/yyyy")
		Dim ToDate As Object = Format(MonCalRepToDate.SelectionRange.End, "MM\/dd\/yyyy")

		'Filter extra income and add it to a result set: Note # must come first for the date range to work. 
		FilterIncome = "SELECT [Income Description], [Inc Sell], [Tax], [Sell], [Paid In Date] FROM [tbExtraIncome]" & " WHERE [Paid In Date] BETWEEN #" & FromDate & "# AND #" & ToDate & "#"

		'Open the print preview window if the user selects the OK button
		'Create a variable (dr) to store the result from displaying the print dialog
		Dim dr As DialogResult
		'Assign the printer in the print dialog to the Printing Class name
		PrintDialog1.Document = PrnRecExtraIn
		'Assign the value the user selects on the dialog to the dialog result variable
		dr = PrintDialog1.ShowDialog()
		'If the user clicked the OKbutton on the print dialog then assign the printer selected in the dialog to the Printing Class name 
		'and show the document in the preview printing window
		If (dr = DialogResult.OK) Then
			' The preview uses the same document, so the printer chosen in the print dialog also
			' applies to the preview.
			PrintPreviewDialog1.Document = PrnRecExtraIn
			PrintPreviewDialog1.ShowDialog()
		End If

	End Sub

	'Print rows from the database
	Private Sub PrnRecExtraIn_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnRecExtraIn.PrintPage

		Dim SuppName, DepDate, NetAmount, TaxAmount, CompName

		AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)

		If ReloadPage = False Then
		Else

			NetTotal = 0
			TAXTotal = 0
			ReceivedTotal = 0

			'Close any reader left open by an unfinished print job, before Load_CompanyLogo reuses Reader
			If Reader IsNot Nothing Then Reader.Close()

			Load_CompanyLogo()

			'Print the company logo?
			On Error Resume Next
			e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)
			On Error GoTo 0

			'Print company details
			e.Graphics.DrawString("Extra Income", New Font("Arial", 16, FontStyle.Underline), Brushes.Blue, 325, 120)
			e.Graphics.DrawString("Filtered between: " & MonCalRepFromDate.SelectionRange.Start & " and " & MonCalRepToDate.SelectionRange.End, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 220)
			e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 555, 20)
			e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 40)
			e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 60)
			e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 80)
			e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 100)

			If UrCompanyAddress4 = Nothing Then
				e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 100)
			Else
				e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 120)
			End If

			e.Graphics.DrawString("Tel: " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 150)

			If Not UrCompanyFax = Nothing Then
				e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 170)
			End If

			If UrCompanyNumber <> Nothing Then
				e.Graphics.DrawString(RegName & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 200)
			End If

			If UrCompanyVATNumber <> Nothing Then
				e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 220)
			End If

			e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 256)
			e.Graphics.DrawString("Deposit Date", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 300, 256)
			e.Graphics.DrawString("NET", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 495, 256)
			' The tax column heading takes the name of the first tax band.
			e.Graphics.DrawString(TaxBand1Name, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 605, 256)
			e.Graphics.DrawString("Total", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 705, 256)
			e.Graphics.DrawLine(Pens.Black, 10, 277, 820, 277)

			'Create the DB connection
			Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
			'Define SQL command variable
			Cmd = New OleDbCommand(FilterIncome, Con)
			'Open the DB connection
			Con.Open()
			'Create the DB reader
			Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

		End If

		While Reader.Read

			CompName = Reader("Income Description").ToString()
			DepDate = String.Format("{0:d}", Reader("Paid In Date")).ToString
			NetAmount = String.Format("{0:c}", Reader("Inc Sell")).ToString
			TaxAmount = String.Format("{0:c}", Reader("Tax")).ToString
			SuppName = String.Format("{0:c}", Reader("Sell")).ToString


			'Print the details 
			e.Graphics.DrawString(CompName, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, RowLocation)
			e.Graphics.DrawString(DepDate, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 300, RowLocation)
			' SuppName holds the Sell amount and goes in the NET column. NetAmount holds Inc Sell
			' and goes in the Total column.
			e.Graphics.DrawString(SuppName, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 545, RowLocation, AlignText)
			e.Graphics.DrawString(TaxAmount, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 655, RowLocation, AlignText)
			e.Graphics.DrawString(NetAmount, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 765, RowLocation, AlignText)

			' NetTotal sums Sell, shown under NET. ReceivedTotal sums Inc Sell, shown under Total.
			' Keep these in step with the columns drawn above.
			NetTotal = NetTotal + SuppName
			TAXTotal = TAXTotal + TaxAmount
			ReceivedTotal = ReceivedTotal + NetAmount

			RowLocation = RowLocation + 16
			Row = Row + 1

			'Leave room at the bottom to print
			If Row >= MaxRows Then
				'Set to True to print next page
				e.HasMorePages = True
				'Reset variables
				RowLocation = 20
				MaxRows = 65
				Row = 0
				ReloadPage = False

				PageNo = PageNo + 1

				If Not Country = "United States ($)" Then
					e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1080)
				End If

				Exit Sub

			End If
		End While

		'Close the DB connection
		Con.Close()

		PageNo = PageNo + 1

		If Not Country = "United States ($)" Then
			e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 355, 1080)
		End If

		e.Graphics.DrawString("Totals:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 375, RowLocation + 25)
		e.Graphics.DrawString(String.Format("{0:c}", NetTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 545, RowLocation + 25, AlignText)
		e.Graphics.DrawString(String.Format("{0:c}", TAXTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 655, RowLocation + 25, AlignText)
		e.Graphics.DrawString(String.Format("{0:c}", ReceivedTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 765, RowLocation + 25, AlignText)

		RowLocation = 280
		MaxRows = 49
		PageNo = 0
		Row = 0
		ReloadPage = True

	End Sub

	Private Sub BtnPrnRecExtraInCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrnRecExtraInCat.Click

		' A category is required because the query filters on the selected item.
		If LstBoxCatIncome.SelectedItem = Nothing Then
			MsgBox("Please select an income category", MsgBoxStyle.Information)
			Exit Sub
		End If

		' The totals are cleared before the category report is built.
		NetTotal = 0
		TAXTotal = 0
		PaidTotal = 0

		'Prepare the report
		ReloadPage = True

		RowLocation = 280
		MaxRows = 49
		PageNo = 0
		Row = 0

		Dim FromDate As Object = Format(MonCalRepFromDate.SelectionRange.Start, "MM\/dd\/yyyy")
		Dim ToDate As Object = Format(MonCalRepToDate.SelectionRange.End, "MM\/dd\/yyyy")

		'Filter extra income of the selected category and add it to a result set: Note # must come first for the date range to work. 
		FilterIncome = "SELECT [Income Description], [Inc Sell], [Tax], [Sell], [Paid In Date] FROM [tbExtraIncome]" & " WHERE [Paid In Date] BETWEEN #" & FromDate & "# AND #" & ToDate & "# AND [Category]='" & Replace(LstBoxCatIncome.SelectedItem.ToString(), "'", "''") & "'"

		'Open the print preview window if the user selects the OK button
		'Create a variable (dr) to store the result from displaying the print dialog
		Dim dr As DialogResult
		'Assign the printer in the print dialog to the Printing Class name
		PrintDialog1.Document = PrnFiltExtraInCat
		'Assign the value the user selects on the dialog to the dialog result variable
		dr = PrintDialog1.ShowDialog()
		'If the user clicked the OKbutton on the print dialog then assign the printer selected in the dialog to the Printing Class name 
		'and show the document in the preview printing window
		If (dr = DialogResult.OK) Then
			PrintPreviewDialog1.Document = PrnFiltExtraInCat
			PrintPreviewDialog1.ShowDialog()
		End If

	End Sub

End Class

' Prints the delivery note page by page. The first page draws the company block, the invoice and
' customer block, and the column headers, then opens a reader over the invoice's part lines. Every
' page then prints rows from that shared reader until the page is full or the rows run out. When a
' page fills, HasMorePages is set, ReloadPage is cleared and the handler returns with the reader
' still open, so the next PrintPage call resumes from the next row under short continuation
' headers. After the last row the connection is closed, the quantity total is printed and
' ResetPage runs.
Imports System.Drawing.Printing
Imports System.Data.OleDb

Partial Public Class FrmPrintInv
    Inherits System.Windows.Forms.Form

#Region " THE PRINTER CODE "
    Private Sub PrnDelNote_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnDelNote.PrintPage
        ' AlignText is rebuilt on every page because the footer changes its alignment to centred
        ' and later pages need the right-to-left format for the quantity column.
        Settings.AlignText = New System.Drawing.StringFormat(System.Drawing.StringFormatFlags.DirectionRightToLeft)
        ' 42 rows is the limit for the first page, which has the tall header block; continuation
        ' pages raise it to 58 just below.
        MaxRows = 42
        ' When ReloadPage is False the page is a continuation: there is no company or customer
        ' block and no new query, and rows carry on from the open reader.
        If ReloadPage = False Then
            ' Continuation rows start at y 48, under the header line at y 44; 58 rows of 16 points
            ' end at 48 + 928 = 976, above the footer at 1064.
            RowLocation = 48
            MaxRows = 58
            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 23)
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 200, 23)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 650, 23)
            e.Graphics.DrawLine(Pens.Black, 50, 44, 778, 44)
        Else

#Region " COMPANY DETAILS "
            Settings.Load_CompanyLogo()
            ' Each position setting is an "x,y" string split on the comma; a missing part or a
            ' failed draw is skipped under Resume Next, and printing carries on.
            On Error Resume Next
            X = Split(Logo, ",")(0)
            Y = Split(Logo, ",")(1)
            e.Graphics.DrawImage(Settings.UrCompanyLogo, X, Y, Settings.UrCompanyLogoWidth, Settings.UrCompanyLogoHeight)
            On Error GoTo 0

            ' This Resume Next stays in force through the VAT number, so any bad coordinate string
            ' in the company block only drops that one item.
            On Error Resume Next
            X = Split(InvText, ",")(0)
            Y = Split(InvText, ",")(1)
            e.Graphics.DrawString("Delivery Note", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X - 30, Y)


            X = Split(UrCompName, ",")(0)
            Y = Split(UrCompName, ",")(1)
            e.Graphics.DrawString(Settings.UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)

            X = Split(UrAddress, ",")(0)
            Y = Split(UrAddress, ",")(1)
            e.Graphics.DrawString(Settings.UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            e.Graphics.DrawString(Settings.UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 20)
            e.Graphics.DrawString(Settings.UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 40)
            e.Graphics.DrawString(Settings.UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 60)
            ' When the fourth address line is empty, the fifth takes its place at Y + 60, so no
            ' gap is left.
            If Settings.UrCompanyAddress4 = Nothing Then e.Graphics.DrawString(Settings.UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 60) Else e.Graphics.DrawString(Settings.UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 80)

            X = Split(Telephone, ",")(0)
            Y = Split(Telephone, ",")(1)
            e.Graphics.DrawString("Tel:  " & Settings.UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)

            If Not Settings.UrCompanyFax = Nothing Then
                X = Split(Fax, ",")(0)
                Y = Split(Fax, ",")(1)
                e.Graphics.DrawString("Fax: " & Settings.UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If

            If Not Settings.UrCompanyNumber = Nothing Then
                X = Split(Company, ",")(0)
                Y = Split(Company, ",")(1)
                e.Graphics.DrawString(Settings.RegName & Settings.UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If

            If Not Settings.UrCompanyVATNumber = Nothing Then
                X = Split(Vat, ",")(0)
                Y = Split(Vat, ",")(1)
                e.Graphics.DrawString("VAT No: " & Settings.UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If

            On Error GoTo 0
            If Not CustPONo = Nothing Then
                On Error Resume Next
                X = Split(PCustPONo, ",")(0)
                Y = Split(PCustPONo, ",")(1)
                ' CustPONo holds the PO number on its first line and a reference on its second;
                ' with no second line the index error on the next statement is swallowed by Resume
                ' Next.
                If Not Split(CustPONo, vbNewLine)(0) = Nothing Then e.Graphics.DrawString("Cust PO No: " & Split(CustPONo, vbNewLine)(0), New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
                If Not Split(CustPONo, vbNewLine)(1) = Nothing Then e.Graphics.DrawString("Cust Ref No: " & Split(CustPONo, vbNewLine)(1), New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 20)
                On Error GoTo 0
            End If

            X = Split(PInvNo, ",")(0)
            Y = Split(PInvNo, ",")(1)
            e.Graphics.DrawString("Inv No: " & InvNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)

            X = Split(PInvDate, ",")(0)
            Y = Split(PInvDate, ",")(1)
            e.Graphics.DrawString("Inv Date: " & InvDate, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)


            ' The due date prints only when the credit-limit label differs from zero in the
            ' current currency format, and it is InvDate plus Settings.CreditDays days.
            If Not InvoiceForm.LblCredLim.Text = String.Format("{0:c}", 0.0) Then
                X = Split(DateDue, ",")(0)
                Y = Split(DateDue, ",")(1)
                e.Graphics.DrawString("Date Due: " & InvDate.AddDays(Settings.CreditDays), New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            End If

            X = Split(AccNo, ",")(0)
            Y = Split(AccNo, ",")(1)
            e.Graphics.DrawString("Acc No: " & CustAccNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)

            If ChkBoxDelAddress.Checked = True Then
                X = Split(PCustCompName, ",")(0)
                Y = Split(PCustCompName, ",")(1)
                ' With no contact name, the company name moves down 20 into the line the name
                ' would have used.
                If CustDelName = Nothing Then
                    e.Graphics.DrawString(CustDelCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y + 20)
                Else
                    e.Graphics.DrawString(CustDelCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
                End If

                X = Split(CustContName, ",")(0)
                Y = Split(CustContName, ",")(1)
                e.Graphics.DrawString(CustDelName, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)

                X = Split(PCustAddress, ",")(0)
                Y = Split(PCustAddress, ",")(1)
                e.Graphics.DrawString(CustDelAddress, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
                ' Count tallies the delivery address lines so the postcode lands one 19-point line
                ' below them; three lines put it at Y + 57.
                Dim Item As Object = Nothing, Count As Object = Nothing
                For Each Item In CustDelAddressLines
                    Count = Count + 1
                Next
                e.Graphics.DrawString(CustDelPostCode, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + (Count * 19))
            Else
                X = Split(PCustCompName, ",")(0)
                Y = Split(PCustCompName, ",")(1)
                If CustName = Nothing Then
                    e.Graphics.DrawString(CustCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y + 20)
                Else
                    e.Graphics.DrawString(CustCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
                End If

                X = Split(CustContName, ",")(0)
                Y = Split(CustContName, ",")(1)
                e.Graphics.DrawString(CustName, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)

                X = Split(PCustAddress, ",")(0)
                Y = Split(PCustAddress, ",")(1)
                e.Graphics.DrawString(CustAddress, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
                Dim Item As Object = Nothing, Count As Object = Nothing
                For Each Item In CustAddressLines
                    Count = Count + 1
                Next
                ' Unlike the delivery branch, the billing branch also prints the country, one
                ' 19-point line under the postcode.
                e.Graphics.DrawString(CustPostCode, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + (Count * 19))
                e.Graphics.DrawString(CustCountry, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + ((Count + 1) * 19))
            End If
#End Region

            ' On the first page, the column headers and rule sit at y 345–369, below the customer
            ' block.
            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 345)
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 200, 345)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 650, 345)
            e.Graphics.DrawLine(Pens.Black, 50, 369, 778, 369)

            ' The command and reader live in Settings so they outlast this call; later pages read
            ' from the same open reader.
            Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            Settings.Sql = "SELECT [Stock Code], [Description], [Quantity] FROM [tbInvoicePart] WHERE [DocumentId]=? ORDER BY [Id] ASC"
            Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
            ' Rows belong to FrmInvoice.InvIdNo and are ordered by Id, so the printed order is
            ' stable across pages.
            Settings.Cmd.Parameters.AddWithValue("@DocumentId", FrmInvoice.InvIdNo)
            Settings.Con.Open()

            ' CloseConnection ties the connection's lifetime to the reader; it stays open between
            ' pages until the close after the loop.
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        End If

        Dim ColOne, ColTwo, ColThree As Object
        Using RowFont As New Font("Arial", 10, FontStyle.Regular)
        Do While Settings.Reader.Read = True
            ' Stock code and description are cut to 10 and 60 characters so they fit their
            ' columns.
            ColOne = Strings.Left((Settings.Reader("Stock Code")), 10).ToString
            ColTwo = Strings.Left((Settings.Reader("Description")), 60).ToString
            ColThree = Settings.Reader("Quantity").ToString
            ' A row whose stock code is "BLANK" prints only its description, with empty code and
            ' quantity cells.
            If ColOne = "BLANK" Then ColOne = Nothing : ColThree = Nothing
            e.Graphics.DrawString(ColOne, RowFont, Brushes.Black, 53, RowLocation)
            e.Graphics.DrawString(ColTwo, RowFont, Brushes.Black, 200, RowLocation)
            ' With the right-to-left format, quantities end at x 680, so their right edges line
            ' up.
            e.Graphics.DrawString(ColThree, RowFont, Brushes.Black, 680, RowLocation, Settings.AlignText)
            ' QtyTotal runs across all pages and is printed only after the last row.
            QtyTotal = QtyTotal + ColThree
            RowLocation = RowLocation + 16
            Row = Row + 1

            ' Row counts rows on the current page and is set back to 0 before the next page
            ' starts.
            If Row >= MaxRows Then
                e.HasMorePages = True
                Row = 0
                ' Clearing ReloadPage makes the next PrintPage call take the continuation branch.
                ReloadPage = False
                ' Begin RESPONSIVE FOOTER. 
                e.Graphics.DrawLine(Pens.Black, 50, 1064, 778, 1064)
                e.Graphics.DrawLine(Pens.Black, 50, 1065, 778, 1065)
                e.Graphics.DrawLine(Pens.Black, 50, 1066, 778, 1066)
                ' The email and website footer lines are centred on x 400 and are left out when
                ' Settings.Country is "United States ($)".
                If Not Settings.Country = "United States ($)" Then
                    Settings.AlignText.Alignment = StringAlignment.Center
                    If Not Settings.UrCompanyEmail = Nothing Then e.Graphics.DrawString("Email us via " & Settings.UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1068, Settings.AlignText)
                    If Not Settings.UrCompanyURL = Nothing Then e.Graphics.DrawString("Visit us at " & Settings.UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1083, Settings.AlignText)
                    ' A fresh right-to-left format replaces the centred one, so the quantity
                    ' column on the next page is aligned correctly.
                    Settings.AlignText = New System.Drawing.StringFormat(System.Drawing.StringFormatFlags.DirectionRightToLeft)
                End If
                ' End RESPONSIVE FOOTER. 
                Exit Sub
            End If
        Loop
        End Using

        ' Reaching this point means the reader has no more rows, so the connection can be
        ' released.
        Settings.Con.Close()

        ' The closing rule and total are placed relative to RowLocation, directly under the last
        ' printed row.
        e.Graphics.DrawLine(Pens.Black, 50, RowLocation + 4, 778, RowLocation + 4)
        e.Graphics.DrawString("Quantity Total = " & QtyTotal & " items.", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 53, RowLocation + 20)
        ' Begin RESPONSIVE FOOTER. 
        e.Graphics.DrawLine(Pens.Black, 50, 1064, 778, 1064)
        e.Graphics.DrawLine(Pens.Black, 50, 1065, 778, 1065)
        e.Graphics.DrawLine(Pens.Black, 50, 1066, 778, 1066)
        If Not Settings.Country = "United States ($)" Then
            Settings.AlignText.Alignment = StringAlignment.Center
            If Not Settings.UrCompanyEmail = Nothing Then e.Graphics.DrawString("Email us via " & Settings.UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1068, Settings.AlignText)
            If Not Settings.UrCompanyURL = Nothing Then e.Graphics.DrawString("Visit us at " & Settings.UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1083, Settings.AlignText)
            ' The right-to-left alignment is restored after the final footer as well, matching the
            ' page-break footer.
            Settings.AlignText = New System.Drawing.StringFormat(System.Drawing.StringFormatFlags.DirectionRightToLeft)
        End If
        ' End RESPONSIVE FOOTER. 
        ResetPage()
    End Sub
#End Region

End Class

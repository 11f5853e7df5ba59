' Builds a PDF of the current invoice and either asks where to save it or writes it to the user's
' Personal folder. Layout positions are read as "x,y" strings, company details come from Settings,
' header values come from form fields, and the money figures and line items come from two Jet
' (Access) database queries. Control runs in a fixed order: choose the file, begin the document,
' draw the logo and header, draw the totals block at the page foot, then draw the item rows with
' page breaks, and end the document. The class-level X and Y are reused as scratch for every
' position, and RowLocation, Row, MaxRows and ItemRowPending carry the row layout across pages.
' Settings.Con, Cmd and Reader are reassigned for each of the two queries.
Imports System.IO, System.Data.OleDb

Partial Public Class FrmPrintInv
    Inherits System.Windows.Forms.Form

    Public Sub CreateInvoicePDF()

        Settings.AlignText = New System.Drawing.StringFormat(System.Drawing.StringFormatFlags.DirectionRightToLeft)
        ' After this call, fields such as Logo, InvText, UrCompName and Telephone are split on the
        ' comma below: index 0 is X and index 1 is Y.
        Load_Coordinates()
        ResetPage()

        PDF = New PDFCreatorPilot2.piPDFDocumentClass
        PDF.StartEngine("licensee@vendor.example", "LICENSE_KEY")
        PDF.AutoLaunch = False
        Dim LogoImage
        ' Cancelling the dialog leaves the method before BeginDoc, so nothing is written.
        ' Otherwise the file name comes from the dialog, or is built from InvNo, e.g. InvNo 1042
        ' gives "...\Invoice number - 1042.pdf" in the Personal folder.
        If PrintPDF = True Then
            Dim SaveResult As System.Windows.Forms.DialogResult
            SaveFileDialog1.Title = "Save Invoice as a PDF file"
            SaveFileDialog1.FileName = (Settings.UrCompanyName & " - " & " Invoice number " & InvNo)
            SaveFileDialog1.Filter = "PDF File|*.PDF"
            SaveResult = SaveFileDialog1.ShowDialog()
            If SaveResult = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            Else
                PDF.FileName = Me.SaveFileDialog1.FileName
            End If

        Else
            PDF.FileName = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Invoice number - " & InvNo & ".pdf"
        End If

        PDF.BeginDoc()

        'Company Logo
        Settings.Load_CompanyLogo()

        ' The logo is written to a uniquely named temporary .bmp file on every export, read back
        ' from there and deleted once the PDF is written.
        Dim LogoPath As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".bmp")
        File.WriteAllBytes(LogoPath, Settings.Photo)
        LogoImage = PDF.AddImageFromFilename(LogoPath)
        X = Split(Logo, ",")(0)
        Y = Split(Logo, ",")(1)
        ' Position and size are each divided by 1.4 before drawing, and most stored coordinates
        ' below are scaled the same way.
        PDF.PDFPAGE_ShowImage(LogoImage, X / 1.4, Y / 1.4, Settings.UrCompanyLogoWidth / 1.4, Settings.UrCompanyLogoHeight / 1.4)
        Load_Coordinates()

        'Invoice wording
        X = Split(InvText, ",")(0)
        Y = Split(InvText, ",")(1)
        PDF.PDFPAGE_SetActiveFont("Arial", True, False, True, False, 24.0!)

        ' From here until On Error GoTo 0, any failing statement is skipped and the method carries
        ' on with the next one, so a malformed coordinate string does not stop the export.
        On Error Resume Next
        X = Split(InvText, ",")(0)
        Y = Split(InvText, ",")(1)
        ' A total that starts with "-" always prints "Refund", whatever document type is chosen.
        ' If the combo text matches none of the names below, no title is drawn.
        If Strings.Left(Total, 1) = "-" Then
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "Refund")
        Else

            If CmbBoxDocText.Text = "Invoice" Then
                If Settings.Country = "Australian ($)" Or Settings.Country = "New Zealand ($)" Then
                    PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "Tax Invoice")
                Else
                    PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "Invoice")
                End If
            End If

            If CmbBoxDocText.Text = "Pro Forma" Then
                ' The longer titles are moved left by 10, 14 or 22 units so they stay inside the
                ' same area as "Invoice".
                PDF.PDFPAGE_TextOut((X / 1.4) - 10, Y / 1.4, 0, "Pro Forma")
            End If

            If CmbBoxDocText.Text = "Cash Sale" Then
                PDF.PDFPAGE_TextOut((X / 1.4) - 10, Y / 1.4, 0, "Cash Sale")
            End If

            If CmbBoxDocText.Text = "Reminder" Then
                PDF.PDFPAGE_TextOut((X / 1.4) - 14, Y / 1.4, 0, "Reminder")
            End If

            If CmbBoxDocText.Text = "Credit Note" Then
                PDF.PDFPAGE_TextOut((X / 1.4) - 22, Y / 1.4, 0, "Credit Note")
            End If

            If CmbBoxDocText.Text = "Sales Order" Then
                PDF.PDFPAGE_TextOut((X / 1.4) - 22, Y / 1.4, 0, "Sales Order")
            End If

        End If

        'Company Name
        X = Split(UrCompName, ",")(0)
        Y = Split(UrCompName, ",")(1)
        PDF.PDFPAGE_SetActiveFont("Arial", True, False, False, False, 12.0!)
        ' Y is used here without the 1.4 scaling and is moved down 5 units.
        PDF.PDFPAGE_TextOut(X / 1.4, (Y + 5), 0, Settings.UrCompanyName)

        'Company Address
        X = Split(UrAddress, ",")(0)
        Y = Split(UrAddress, ",")(1)
        PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 12.0!)
        ' The address uses the raw Y with steps of 20/1.4, about 14.3 units per line, while X is
        ' still scaled.
        PDF.PDFPAGE_TextOut(X / 1.4, Y, 0, Settings.UrCompanyAddress1)
        PDF.PDFPAGE_TextOut(X / 1.4, Y + 20 / 1.4, 0, Settings.UrCompanyAddress2)
        PDF.PDFPAGE_TextOut(X / 1.4, Y + 40 / 1.4, 0, Settings.UrCompanyAddress3)
        PDF.PDFPAGE_TextOut(X / 1.4, Y + 60 / 1.4, 0, Settings.UrCompanyAddress4)
        If Settings.UrCompanyAddress4 = Nothing Then
            PDF.PDFPAGE_TextOut(X / 1.4, Y + 60 / 1.4, 0, Settings.UrCompanyAddress5)
        Else
            PDF.PDFPAGE_TextOut(X / 1.4, Y + 80 / 1.4, 0, Settings.UrCompanyAddress5)
        End If

        X = Split(Telephone, ",")(0)
        Y = Split(Telephone, ",")(1)
        PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "Tel: " & Settings.UrCompanyTelephone)

        If Not Settings.UrCompanyFax = Nothing Then
            X = Split(Fax, ",")(0)
            Y = Split(Fax, ",")(1)
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "Fax: " & Settings.UrCompanyFax)
        End If

        If Not Settings.UrCompanyNumber = Nothing Then
            X = Split(Company, ",")(0)
            Y = Split(Company, ",")(1)
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, Settings.RegName & Settings.UrCompanyNumber)
        End If

        If Not Settings.UrCompanyVATNumber = Nothing Then
            X = Split(Vat, ",")(0)
            Y = Split(Vat, ",")(1)
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "VAT No: " & Settings.UrCompanyVATNumber)
        End If

        If Not CustPONo = Nothing Then
            On Error Resume Next
            X = Split(PCustPONo, ",")(0)
            Y = Split(PCustPONo, ",")(1)

            ' CustPONo holds the PO number on its first line and a reference on its second. If
            ' there is no second line, the index (1) fails and Resume Next skips that print.
            If Not Split(CustPONo, vbNewLine)(0) = Nothing Then
                PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "Cust PO No: " & Split(CustPONo, vbNewLine)(0))
            End If

            If Not Split(CustPONo, vbNewLine)(1) = Nothing Then
                PDF.PDFPAGE_TextOut(X / 1.4, (Y + 20) / 1.4, 0, "Cust Ref No: " & Split(CustPONo, vbNewLine)(1))
            End If
            On Error GoTo 0
        End If
        On Error GoTo 0

        If CmbBoxDocText.Text = "Pro Forma" Then
            'Proforma number
            PDF.PDFPAGE_SetActiveFont("Arial", True, False, False, False, 12.0!)
            X = Split(PInvNo, ",")(0)
            Y = Split(PInvNo, ",")(1)
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "PF No: " & Settings.InvPrefix & InvNo)

            'Proforma date
            X = Split(PInvDate, ",")(0)
            Y = Split(PInvDate, ",")(1)
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "PF Date: " & InvDate)
        Else
            'Invoice number
            PDF.PDFPAGE_SetActiveFont("Arial", True, False, False, False, 12.0!)
            X = Split(PInvNo, ",")(0)
            Y = Split(PInvNo, ",")(1)
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "Inv No: " & Settings.InvPrefix & InvNo)

            'Invoice date
            X = Split(PInvDate, ",")(0)
            Y = Split(PInvDate, ",")(1)
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "Inv Date: " & InvDate)
        End If

        ' The due date is shown only when the credit-limit label differs from zero in the current
        ' currency format. For example, 30 credit days after the invoice date gives a due date 30
        ' days later.
        If InvoiceForm.LblCredLim.Text <> String.Format("{0:c}", 0.0) Then
            X = Split(DateDue, ",")(0)
            Y = Split(DateDue, ",")(1)
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "Date Due: " & InvDate.AddDays(Settings.CreditDays))
        End If

        'Account number
        X = Split(AccNo, ",")(0)
        Y = Split(AccNo, ",")(1)
        PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "Acc No: " & CustAccNo)

        X = Split(PCustCompName, ",")(0)
        Y = Split(PCustCompName, ",")(1)
        PDF.PDFPAGE_SetActiveFont("Arial", True, False, False, False, 12.0!)
        ' With no contact name, the company name goes 25 raw units above Y, e.g. Y=200 draws at
        ' 175 instead of 200/1.4 ≈ 142.9. The contact name is still printed, but it is empty.
        If CustName = Nothing Then
            PDF.PDFPAGE_TextOut(X / 1.4, (Y - 25), 0, CustCompName)
            'Customer contact name
            X = Split(CustContName, ",")(0)
            Y = Split(CustContName, ",")(1)
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, CustName)
        Else
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, CustCompName)
            'Customer contact name
            X = Split(CustContName, ",")(0)
            Y = Split(CustContName, ",")(1)
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, CustName)
        End If

        PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 12.0!)

        X = Split(PCustAddress, ",")(0)
        Y = Split(PCustAddress, ",")(1)
        'Customer address 
        PDF.PDFPAGE_UnicodeTextOutBox(X / 1.4, Y / 1.4, 14, 500, 500, CustAddress)


        Dim Line
        Dim Count

        Line = Nothing
        Count = Nothing

        ' Count ends as the number of customer address lines. It sets how far the postcode and
        ' country sit below the address box.
        For Each Line In CustAddressLines
            Count += 1
        Next

        'Customer postcode
        PDF.PDFPAGE_TextOut(X / 1.4, ((Y) + (Count * 19)) / 1.4, 0, CustPostCode)

        'Customer country
        PDF.PDFPAGE_TextOut(X / 1.4, ((Y) + ((Count + 1) * 19)) / 1.4, 0, CustCountry)

        PDF.PDFPAGE_SetActiveFont("Arial", True, False, False, False, 12.0!)
        ' Heading X values match the stock-code and description columns used for each item row, so
        ' headings and data line up.
        PDF.PDFPAGE_TextOut(9.285714285714286, 246.42857142857144, 0, "Item Code")
        PDF.PDFPAGE_TextOut(92.85714285714286, 246.42857142857144, 0, "Description")
        PDF.PDFPAGE_TextOut(415.7142857142857, 246.42857142857144, 0, "Qty")
        PDF.PDFPAGE_TextOut(464.28571428571433, 246.42857142857144, 0, "Unit")
        PDF.PDFPAGE_TextOut(522.8571428571429, 246.42857142857144, 0, "Net")

        PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 12.0!)
        PDF.PDFPAGE_TextOut(7.142857142857143, 250, 0, "____________________________________________________________________________________")

        ' From here on, any error jumps to CloseData, which closes the reader and connection and
        ' rethrows.
        On Error GoTo CloseData
        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' OleDb binds "?" parameters by position, not by name, so the order of AddWithValue calls
        ' must match the placeholders.
        Settings.Sql = "SELECT [Sell], [Inc Sell], [Discount Amount], [Tax Total 1], [Tax Total 2], [Tax Total 3], [Discount Percent], [Invoice Text] FROM [tbInvoice] WHERE [Id]=?"
        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("@Id", FrmInvoice.InvIdNo)
        Settings.Con.Open()

        Dim SubTot, Discount, Tax1, Tax2, Tax3, InvoiceText, IncTotal
        Discount = 0
        Tax1 = 0
        Tax2 = 0
        Tax3 = 0

        ' CloseConnection ties the connection's life to the reader, so closing the reader in
        ' CloseData also frees the connection.
        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        ' Each matching tbInvoice row redraws the totals block at the same fixed positions near
        ' the page foot. This happens before any item rows, so the block sits on the first page.
        While Settings.Reader.Read()
            SubTot = Settings.Reader("Sell").ToString
            Discount = Settings.Reader("Discount Amount").ToString
            IncTotal = Settings.Reader("Inc Sell").ToString
            Tax1 = String.Format("{0:c}", Settings.Reader("Tax Total 1")).ToString
            Tax2 = String.Format("{0:c}", Settings.Reader("Tax Total 2")).ToString
            Tax3 = String.Format("{0:c}", Settings.Reader("Tax Total 3")).ToString

            InvoiceText = Settings.Reader("Invoice Text").ToString

            TempTotal = SubTot
            ' An empty Discount Amount field counts as zero, so the discount line is left out.
            If Discount = Nothing Then Discount = 0.0

            PDF.PDFPAGE_SetActiveFont("Arial", True, False, False, False, 10.0!)
            If Not Discount = 0.0 Then
                PDF.PDFPAGE_TextOut(453.5714285714286, 700, 0, "Disc " & Settings.Reader("Discount Percent") & "%:")
                PDF.PDFPAGE_TextBox(557, 700, 557, 700, String.Format("{0:c}", Double.Parse(Discount)), 2, 0) 'Disc amount
            End If
            PDF.PDFPAGE_TextOut(453.5714285714286, 714.2857142857143, 0, "Net Total:")
            PDF.PDFPAGE_TextBox(557, 714, 557, 714, String.Format("{0:c}", Double.Parse(SubTot)), 2, 0) 'net amount
            PDF.PDFPAGE_TextOut(453.5714285714286, 728.5714285714287, 0, Settings.TaxBand1Name & ":")
            PDF.PDFPAGE_TextOut(453.5714285714286, 742.8571428571429, 0, "Total:")
            ' IncTotal - (SubTot - Discount) - Discount reduces to IncTotal - SubTot, e.g. 120 -
            ' (100 - 10) - 10 = 20 shown as tax.
            PDF.PDFPAGE_TextBox(557, 729, 557, 729, String.Format("{0:c}", Double.Parse(IncTotal - (SubTot - Discount) - Discount)), 2, 0) 'Tax amount
            PDF.PDFPAGE_TextBox(557, 743, 557, 743, String.Format("{0:c}", Double.Parse(IncTotal)), 2, 0) 'Total amount
            PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 8.0!)
            ' The invoice free text is printed in 8pt in a box at the lower left, beside the
            ' totals.
            PDF.PDFPAGE_UnicodeTextOutBox(11, 701, 10, 600, 600, InvoiceText)
        End While

        Settings.Con.Close()

        PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 12.0!)
        ' Two strokes 0.7 apart give a heavier rule above the total, and three strokes below make
        ' a thick rule at the page foot.
        PDF.PDFPAGE_TextOut(505.7142857142857, 727.8571428571429, 0, "_________")
        PDF.PDFPAGE_TextOut(505.7142857142857, 728.5714285714287, 0, "_________")
        PDF.PDFPAGE_TextOut(7.142857142857143, 744.055944055944, 0, "____________________________________________________________________________________")
        PDF.PDFPAGE_TextOut(7.142857142857143, 744.7552447552448, 0, "____________________________________________________________________________________")
        PDF.PDFPAGE_TextOut(7.142857142857143, 745.4545454545455, 0, "____________________________________________________________________________________")


        ' The email and web footer is left out when Country is "United States ($)". The same rule
        ' is repeated on each continuation page.
        If Settings.Country <> "United States ($)" Then
            If Not Settings.UrCompanyEmail = Nothing Then
                PDF.PDFPAGE_TextBox(286, 764, 286, 764, "Email us via " & Settings.UrCompanyEmail, 1, 0)
            End If
            If Not Settings.UrCompanyURL = Nothing Then
                PDF.PDFPAGE_TextBox(286, 779, 286, 779, "Visit us at " & Settings.UrCompanyURL, 1, 0)
            End If
        End If

        Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
        ' Sorting by Id prints the items in the order they were entered.
        Settings.Sql = "SELECT [VAT Percent], [Stock Code], [Description], [Quantity], [Sell] FROM [tbInvoicePart] WHERE [DocumentId]=? ORDER BY [Id] ASC"

        Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)
        Settings.Cmd.Parameters.AddWithValue("@DocumentId", FrmInvoice.InvIdNo)

        Settings.Con.Open()

        Dim StkCode
        Dim Desc
        Dim Quan
        Dim UnitP
        Dim NetP

        Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        ' The flag must start False, or the first pass would skip Read and use a reader with no
        ' current row.
        ItemRowPending = False

        'Invoice Body

        While ItemRowPending OrElse Settings.Reader.Read()
            ItemRowPending = False
            ' Stock code is cut to 10 characters and description to 60, so they fit between the
            ' columns.
            StkCode = Strings.Left(Settings.Reader("Stock Code"), 10).ToString
            Desc = Strings.Left(Settings.Reader("Description"), 60).ToString
            Quan = Settings.Reader("Quantity").ToString
            UnitP = String.Format("{0:c}", Settings.Reader("Sell")).ToString
            ' Quantity is a string multiplied by the price through late binding, e.g. "3" × 2.50
            ' gives 7.50, formatted in the current culture's currency.
            NetP = String.Format("{0:c}", Quan * Settings.Reader("Sell")).ToString

            ' A "BLANK" stock code turns the row into a description-only line: code, quantity,
            ' unit price and net amount are all cleared.
            If StkCode = "BLANK" Then
                StkCode = Nothing
                Quan = Nothing
                UnitP = Nothing
                NetP = Nothing
            End If

            PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 10.0!)
            PDF.PDFPAGE_TextOut(9.285714285714286, RowLocation / 1.4, 0, StkCode) 'stock code
            PDF.PDFPAGE_TextOut(92.85714285714286, RowLocation / 1.4, 0, Desc) 'description
            PDF.PDFPAGE_TextBox(432, RowLocation / 1.4, 432, RowLocation / 1.4, Quan, 2, 0) 'qty
            PDF.PDFPAGE_TextBox(493, RowLocation / 1.4, 493, RowLocation / 1.4, UnitP, 2, 0) 'unit
            PDF.PDFPAGE_TextBox(557, RowLocation / 1.4, 557, RowLocation / 1.4, NetP, 2, 0) 'net amount
            ' Rows are 16 raw units apart, about 11.4 units on the page after the 1.4 scaling.
            RowLocation = RowLocation + 16
            Row = Row + 1
            ' AndAlso calls Read only once the page is full. If that read finds no more rows, the
            ' loop ends on this page and no empty page is added.
            If Row >= MaxRows AndAlso Settings.Reader.Read() Then
                ' The page ends only when a row is left. That row, already read, is printed first
                ' on the next page, so a list that just fills the page adds no empty one.
                ItemRowPending = True
                PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 12.0!)
                ' The rule that closes the full page is drawn under the last row before the page
                ' changes.
                PDF.PDFPAGE_TextOut(7.142857142857143, RowLocation / 1.42, 0, "____________________________________________________________________________________")
                PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 10.0!)
                ' On continuation pages rows start at 48 raw units, just under the repeated
                ' header. With 63 rows, the last row sits at (48+62×16)/1.4 ≈ 742.9, just above
                ' the foot rule at 744.
                RowLocation = 48
                MaxRows = 63
                Row = 0
                ' The heading, rules and footer are drawn again after NewPage because each page
                ' needs its own copy.
                PDF.NewPage()
                PDF.PDFPAGE_SetActiveFont("Arial", True, False, False, False, 12.0!)
                PDF.PDFPAGE_TextOut(9.285714285714286, 16.42857142857143, 0, "Item Code")
                PDF.PDFPAGE_TextOut(92.85714285714286, 16.42857142857143, 0, "Description")
                PDF.PDFPAGE_TextOut(415.7142857142857, 16.42857142857143, 0, "Qty")
                PDF.PDFPAGE_TextOut(464.28571428571433, 16.42857142857143, 0, "Unit")
                PDF.PDFPAGE_TextOut(522.8571428571429, 16.42857142857143, 0, "Net")
                PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 12.0!)
                PDF.PDFPAGE_TextOut(7.142857142857143, 17.142857142857142, 0, "____________________________________________________________________________________")
                PDF.PDFPAGE_TextOut(7.142857142857143, 744.055944055944, 0, "____________________________________________________________________________________")
                PDF.PDFPAGE_TextOut(7.142857142857143, 744.7552447552448, 0, "____________________________________________________________________________________")
                PDF.PDFPAGE_TextOut(7.142857142857143, 745.4545454545455, 0, "____________________________________________________________________________________")
                If Settings.Country <> "United States ($)" Then
                    If Not Settings.UrCompanyEmail = Nothing Then
                        PDF.PDFPAGE_TextBox(286, 764, 286, 764, "Email us via " & Settings.UrCompanyEmail, 1, 0)
                    End If
                    If Not Settings.UrCompanyURL = Nothing Then
                        PDF.PDFPAGE_TextBox(286, 779, 286, 779, "Visit us at " & Settings.UrCompanyURL, 1, 0)
                    End If
                End If
            Else
            End If
        End While

        Settings.Con.Close()

        PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 12.0!)
        ' The closing rule sits under the last item row drawn, on whichever page the items end.
        PDF.PDFPAGE_TextOut(7.142857142857143, RowLocation / 1.43, 0, "____________________________________________________________________________________")
        PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 10.0!)

        ' ResetPage runs again before the document is closed, as it did at the start.
        ResetPage()

        PDF.EndDoc()
        File.Delete(LogoPath)
        Exit Sub

CloseData:
        ' Reader and connection are closed before the error is rethrown. Err.GetException passes
        ' on the original exception to the caller.
        If Settings.Reader IsNot Nothing Then Settings.Reader.Close()
        If Settings.Con IsNot Nothing Then Settings.Con.Close()
        Throw Err.GetException()
    End Sub

End Class

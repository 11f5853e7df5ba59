' Prints a purchase order as a standard order, a delivery note, a picking list or a notes page,
' each through PrintDocument page events, and can also write the standard order to a PDF file.
' Load_Coordinates reads one row of "x,y" text pairs from tbCustPOHeader, and both the printed
' pages and the PDF split those pairs to place each header item. Each PrintPage handler uses
' ReloadPage to tell a first page from a later one. A first page gets the full header and opens
' the line-item reader, while a later page keeps reading that still-open reader and draws only
' column headings. ResetPage must run before a job starts and runs again after the last page, so a
' second pass, such as printing from the preview window, again starts with the header.
' BtnPrint_Click picks the output from radio buttons and, on some paths, marks the order as
' printed in tbPO.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports PDFCreatorPilot2
Imports System.IO
Imports System.Drawing.Printing

Public Class FrmPrintPO
    ''' <summary>
    ''' Shared flag read by CreatePOPDF: True shows a save dialog for the file name, while False
    ''' writes straight to the user's Documents folder. BtnPrint_Click sets it to True only for the
    ''' length of one CreatePOPDF call.
    ''' </summary>
    Public Shared PrintPDF = False
    ''' <summary>
    ''' PDF document object, created new at the start of each CreatePOPDF run and used for every
    ''' drawing call in it.
    ''' </summary>
    Private PDF As IpiPDFDocument2
    ''' <summary>
    ''' Order form whose info label BtnPrint_Click turns red after printing; nothing in this class
    ''' assigns it, so the code that opens this form is expected to set it.
    ''' </summary>
    Public POForm As FrmPO
    ''' <summary>
    ''' Running sum of line quantities, printed under the last row of the picking list and delivery
    ''' note. It is zeroed when a document's first page opens its reader and by ResetPage, so the
    ''' total spans every page of one document.
    ''' </summary>
    Private QtyTotal As Integer
    ''' <summary>
    ''' X and Y hold the position most recently split from a coordinate pair. The splits run under
    ''' On Error Resume Next, so a pair that fails to split leaves the previous X or Y in place.
    ''' </summary>
    Dim X As Integer = 0
    Dim Y As Integer = 0
    ''' <summary>
    ''' Y of the next line-item row. 373 puts the first row just under the first-page column rule at
    ''' 369 to 370, and continuation pages restart it near the top.
    ''' </summary>
    Dim RowLocation As Integer = 373
    ''' <summary>
    ''' True means the next PrintPage call draws the first page of a document, with the full header,
    ''' and opens the reader. The page-break code sets it to False so later pages get only the short
    ''' heading, and ResetPage sets it back to True.
    ''' </summary>
    Dim ReloadPage = False
    ''' <summary>
    ''' Row limit for the current page. Each handler sets its first-page limit at its top and
    ''' overwrites it with a larger continuation limit when ReloadPage is False.
    ''' </summary>
    Dim MaxRows = 0
    ''' <summary>
    ''' Rows drawn on the current page, compared with MaxRows and reset to 0 at each break; it is
    ''' held as Object, so the additions are late-bound.
    ''' </summary>
    Dim Row As Object = 0

    'Create variables for generic customer details
    Public Shared Total, PODate, PONo, InvOrdNo, Notes, CustAccNo, CustCompName, CustName, CustAddress, CustAddressLines, CustPostCode, CustDelCompName, CustDelName, CustDelAddress, CustDelAddressLines, CustDelPostCode, CustCountry

    'Create variables for generic tbCustPOHeader details
    Dim Logo, UrCompName, UrAddress, Telephone, Fax, Company, Vat, PPONo, PPODate, PCustCompName, CustContName, PCustAddress, AccNo, POText, DateDue, PInvOrdNo


    ''' <summary>
    ''' The delivery-address checkboxes are offered only when a delivery company name is set;
    ''' otherwise both are hidden and the printed forms use the billing address.
    ''' </summary>
    Private Sub FrmPrintPO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'If NO customer Delivery Address Then hide MDC checkbox
        If CustDelCompName = Nothing Then
            ChkBoxPODelAddress.Visible = False
            ChkBoxDNDelAddress.Visible = False
        Else
            ChkBoxPODelAddress.Visible = True
            ChkBoxDNDelAddress.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Reads only the first row of tbCustPOHeader. Each column is an "x,y" text pair in print units
    ''' that places one header item, and the Split calls in the print handlers and in CreatePOPDF
    ''' consume it. With no row, the fields keep their earlier values. On Error Resume Next means
    ''' that a missing column skips only its own assignment. The connection, command and reader are
    ''' locals, so calling this between pages does not disturb the reader a print job is still
    ''' reading.
    ''' </summary>
    Public Sub Load_Coordinates()
        'If ERROR THEN RESUME NEXT
        On Error Resume Next
        'GET INFO FROM 'tbCustPOHeader' TABLE
        Dim Sql As String = Nothing
        Dim Cmd As OleDbCommand
        Dim Con As OleDbConnection
        Dim Reader As OleDbDataReader

        Dim ID As String
        ID = Nothing

        'Connect to DB to read the print coordinates
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Sql = "SELECT * FROM [tbCustPOHeader]"
        Cmd = New OleDbCommand(Sql, Con)
        Con.Open()
        ' CloseConnection ties the connection to the reader; Con.Close below closes it either way.
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        ' If rather than While: any rows after the first are ignored.
        If Reader.Read() Then
            Logo = Reader("Logo").ToString
            UrCompName = Reader("UrCompName").ToString
            UrAddress = Reader("UrAddress").ToString
            Telephone = Reader("Telephone").ToString
            Fax = Reader("Fax").ToString
            Company = Reader("Company").ToString
            Vat = Reader("Vat").ToString
            ' The P-prefixed fields hold positions, while the shared fields of the same unprefixed
            ' name hold the values printed at those positions.
            PPONo = Reader("PONo").ToString
            PPODate = Reader("PODate").ToString
            PCustCompName = Reader("CustCompName").ToString
            CustContName = Reader("CustContName").ToString
            PCustAddress = Reader("CustAddress").ToString
            AccNo = Reader("AccNo").ToString
            POText = Reader("POText").ToString
            DateDue = Reader("DateDue").ToString
            PInvOrdNo = Reader("Inv Ord Number").ToString
        End If

        Con.Close()
    End Sub

#Region "Print Pick List"
    ''' <summary>
    ''' Runs once per printed page of the picking list. A first page draws the logo, title, account
    ''' and PO number, customer name and column headings, then opens a reader over the order's
    ''' tbPOPart rows. Every page draws rows until Row reaches MaxRows; it then asks for another
    ''' page and exits, leaving the reader open, so the next call carries on from the next row. The
    ''' last page closes the connection, prints the quantity total and calls ResetPage.
    ''' </summary>
    Private Sub PrnPickList_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
    Handles PrnPOList.PrintPage
        ' First-page limit of 42 rows: starting at 373 with 16 units per row, the last row lands
        ' at 373 + 41 × 16 = 1029, above the footer rule at 1064.
        MaxRows = 42

        Dim Qty, Code, Descr
        ' Continuation page: no heading is drawn, and rows start at 16, up to 59 of them, so the
        ' last row is at 16 + 58 × 16 = 944.
        If ReloadPage = False Then
            RowLocation = 16
            MaxRows = 59
        Else
            ' The logo draw runs under On Error Resume Next so that a failed image draw does not
            ' stop the page; normal error handling comes back right after it.
            Load_CompanyLogo()
            'IF ERROR THEN RESUME NEXT
            On Error Resume Next
            'Print Company Logo
            e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)
            'IF ERROR THEN GOTO 0
            On Error GoTo 0

            e.Graphics.DrawString("Picking list", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 330, 100)
            e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 600, 20)

            e.Graphics.DrawString("Acc No: " & CustAccNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 25, 240)

            e.Graphics.DrawString("PO No:  " & PONo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 25, 280)


            ' With no contact name, the company name drops to y 200, the contact slot, so no blank
            ' line is left; with a contact, it sits at 180 above the name at 200.
            If CustName = Nothing Then
                e.Graphics.DrawString(CustCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 25, 200)
            Else
                e.Graphics.DrawString(CustCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 25, 180)
            End If
            e.Graphics.DrawString(CustName, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 25, 200)

            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 345)
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 156, 345)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 600, 345)
            e.Graphics.DrawString("Received", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 700, 345)
            e.Graphics.DrawLine(Pens.Black, 50, 370, 790, 370)

            'Connect to DB to display purchase order
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            ' Parameterised by FrmPO.POIdNo, with rows ordered by Id so the lines print in entry
            ' order.
            Sql = "SELECT [Stock Code], [Description], [Quantity] FROM [tbPOPart] WHERE [DocumentId]=? ORDER BY [Id] ASC"
            Cmd = New OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("?", FrmPO.POIdNo)
            Con.Open()

            Code = Nothing
            Descr = Nothing
            Qty = Nothing
            ' Zeroed only here, in the first-page branch, so the total keeps adding up across page
            ' breaks.
            QtyTotal = 0

            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        End If
        ' On a continuation page this reader is the one opened on the first page, so reading
        ' resumes at the first row not yet printed.
        While Reader.Read
            ' Strings.Left cuts the stock code to 53 characters and the description to 60, so long
            ' text cannot run far across the columns.
            Code = Strings.Left(Reader("Stock Code"), 53).ToString
            Descr = Strings.Left(Reader("Description"), 60).ToString
            Qty = Reader("Quantity").ToString
            e.Graphics.DrawString(Code, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 53, RowLocation)
            e.Graphics.DrawString(Descr, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 156, RowLocation)
            e.Graphics.DrawString(Qty, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 625, RowLocation, AlignText)
            e.Graphics.DrawString("YES / NO", New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 700, RowLocation)

            ' Qty is text; late-bound addition converts it to a number, so rows of "3" and "2"
            ' give a total of 5.
            QtyTotal = QtyTotal + Qty

            ' Each row takes 16 units of height.
            RowLocation = RowLocation + 16
            Row = Row + 1

            'Add a new page if MaxRows is reached
            If Row >= MaxRows Then

                ' Three adjacent one-unit lines at 1064 to 1066 make a heavier footer rule.
                e.Graphics.DrawLine(Pens.Black, 50, 1064, 790, 1064)
                e.Graphics.DrawLine(Pens.Black, 50, 1065, 790, 1065)
                e.Graphics.DrawLine(Pens.Black, 50, 1066, 790, 1066)

                ' The thank-you line is drawn only on pages that end at a page break, and not when
                ' Country equals the one value compared here.
                If Not Country = "United States ($)" Then
                    e.Graphics.DrawString("Thank you", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 365, 1080)
                End If

                ' HasMorePages makes the PrintDocument call this handler again. ReloadPage False
                ' makes that call a continuation page, and Exit Sub skips Con.Close so the reader
                ' stays open.
                e.HasMorePages = True
                Row = 0
                ReloadPage = False
                Exit Sub
            End If
        End While

        ' Reached only once the reader runs out of rows, on the last page.
        Con.Close()

        ' The total sits 20 units below the next free row; for example, 5 rows on a first page
        ' leave RowLocation at 373 + 5 × 16 = 453, so the total is drawn at 473.
        e.Graphics.DrawString("Quantity Total = " & QtyTotal & " items.", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 50, RowLocation + 20)
        e.Graphics.DrawLine(Pens.Black, 50, 1064, 790, 1064)
        e.Graphics.DrawLine(Pens.Black, 50, 1065, 790, 1065)
        e.Graphics.DrawLine(Pens.Black, 50, 1066, 790, 1066)

        ' Restores first-page state so that a later run of this document, for instance printing
        ' from the preview window, draws the header again and opens a new reader.
        ResetPage()
    End Sub
#End Region

#Region "Print Delivery Note"
    ''' <summary>
    ''' Same paging scheme as the picking list. On the first page, every header item is placed from
    ''' the pairs read by Load_Coordinates, and either the billing or the delivery address is
    ''' printed depending on the checkbox. Continuation pages repeat the column headings at the top,
    ''' with rows starting at 48.
    ''' </summary>
    Private Sub PrnCustDelNote_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
    Handles PrnCustDelNote.PrintPage
        ' First-page limit of 42 rows starting at 373.
        MaxRows = 42

        Dim ID, Code, Descr, Qty
        ' Continuation page: headings at 23, a rule at 44 and rows from 48, up to 58 of them, so
        ' the last row is at 48 + 57 × 16 = 960.
        If ReloadPage = False Then
            RowLocation = 48
            MaxRows = 58

            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 23)
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 200, 23)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 650, 23)
            e.Graphics.DrawLine(Pens.Black, 50, 44, 778, 44)
        Else

            ' Each position string is split on its comma into X and Y; a pair of "10,10" gives X
            ' 10 and Y 10. Under On Error Resume Next, a value with no comma fails on index 1 and
            ' leaves Y as it was.
            Load_CompanyLogo()

            'IF ERROR THEN RESUME NEXT
            On Error Resume Next

            'Split image coordinates
            X = Split(Logo, ",")(0)
            Y = Split(Logo, ",")(1)
            'Print Company Logo
            e.Graphics.DrawImage(UrCompanyLogo, X, Y, UrCompanyLogoWidth, UrCompanyLogoHeight)

            'IF ERROR THEN GOTO 0
            On Error GoTo 0

            'IF ERROR THEN RESUME NEXT
            On Error Resume Next

            'PRINT COMPANY ADDRESS
            X = Split(POText, ",")(0)
            Y = Split(POText, ",")(1)
            ' The title is drawn 20 units right of the stored POText position.
            e.Graphics.DrawString("Delivery Note", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X + 20, Y)

            X = Split(UrCompName, ",")(0)
            Y = Split(UrCompName, ",")(1)
            e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            X = Split(UrAddress, ",")(0)
            Y = Split(UrAddress, ",")(1)
            ' Address lines are stacked 20 units apart, starting at the stored address position.
            e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 20)
            e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 40)
            'True when Sage account has address line 4 - otherwise address line 5 prints
            e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 60)
            If UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 60)
            Else
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 80)
            End If
            X = Split(Telephone, ",")(0)
            Y = Split(Telephone, ",")(1)
            e.Graphics.DrawString("Tel:  " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            ' The fax, company number and VAT lines are drawn only when a value exists, each at
            ' its own stored position.
            If Not UrCompanyFax = Nothing Then
                X = Split(Fax, ",")(0)
                Y = Split(Fax, ",")(1)
                e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If
            If Not UrCompanyNumber = Nothing Then
                X = Split(Company, ",")(0)
                Y = Split(Company, ",")(1)
                e.Graphics.DrawString(RegName & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If
            If Not UrCompanyVATNumber = Nothing Then
                X = Split(Vat, ",")(0)
                Y = Split(Vat, ",")(1)
                e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If

            ' Unchecked prints the billing address and checked prints the delivery address; the
            ' load handler shows this checkbox only when a delivery company name exists.
            If ChkBoxDNDelAddress.Checked = False Then
                'PRINT CUSTOMER ADDRESS
                X = Split(PCustCompName, ",")(0)
                Y = Split(PCustCompName, ",")(1)
                ' As in the picking list, the company name moves down 20 into the contact slot
                ' when there is no contact name.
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

                Dim InfoCustAddress = Nothing
                Dim AddLines = Nothing
                ' Counts the entries in CustAddressLines. AddLines starts as Nothing, which
                ' late-bound addition treats as 0, so 3 entries give 3.
                For Each InfoCustAddress In CustAddressLines
                    AddLines = AddLines + 1
                Next

                ' The postcode goes 19 units per counted line below the address start; with 3
                ' lines and a Y of 240, it lands at 240 + 57 = 297.
                e.Graphics.DrawString(CustPostCode, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, (Y + (AddLines * 19)))
            Else
                'PRINT CUSTOMER DELIVERY ADDRESS
                X = Split(PCustCompName, ",")(0)
                Y = Split(PCustCompName, ",")(1)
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

                Dim InfoCustDelAddress = Nothing
                Dim AddDelLines = Nothing
                For Each InfoCustDelAddress In CustDelAddressLines
                    AddDelLines = AddDelLines + 1
                Next

                e.Graphics.DrawString(CustDelPostCode, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, (Y + (AddDelLines * 19)))
                ' The delivery branch also prints the country one line below the postcode, which
                ' the billing branch does not.
                e.Graphics.DrawString(CustCountry, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, (Y + ((AddDelLines + 1) * 19)))
            End If

            'Draw 1st line.
            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 345)
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 200, 345)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 650, 345)
            ' The rule at 369 sits under the headings at 345, just above the first row at 373.
            e.Graphics.DrawLine(Pens.Black, 50, 369, 778, 369)

            'Connect to DB to display the delivery note lines
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            ' Same line-item query as the picking list: the order's tbPOPart rows in Id order.
            Sql = "SELECT [Stock Code], [Description], [Quantity] FROM [tbPOPart] WHERE [DocumentId]=? ORDER BY [Id] ASC"
            Cmd = New OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("?", FrmPO.POIdNo)
            Con.Open()

            ' Zeroed once per document, here in the first-page branch.
            QtyTotal = 0
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        End If
        ' Resumes the reader left open by the previous page.
        While Reader.Read
            ' The stock code is cut to 15 characters here, which still leaves the 5-character
            ' "BLANK" test below intact.
            Code = Strings.Left(Reader("Stock Code"), 15).ToString
            Descr = Strings.Left(Reader("Description"), 60).ToString
            Qty = Reader("Quantity").ToString

            ' Rows whose code is exactly "BLANK" print only the description. Their quantity
            ' becomes Nothing, which adds 0 to the total.
            If Code = "BLANK" Then
                Code = Nothing
                Qty = Nothing
            End If

            e.Graphics.DrawString(Code, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 53, RowLocation)
            e.Graphics.DrawString(Descr, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 200, RowLocation)
            e.Graphics.DrawString(Qty, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 675, RowLocation, AlignText)

            ' Late-bound addition turns the quantity text into a number.
            QtyTotal = QtyTotal + Qty

            RowLocation = RowLocation + 16
            Row = Row + 1

            'Add a new page if MaxRows is reached
            If Row >= MaxRows Then
                ' Asks for another page, starts its row count at 0 and marks it as a continuation
                ' page. Exit Sub below leaves the reader open for it.
                e.HasMorePages = True
                Row = 0
                ReloadPage = False

                e.Graphics.DrawLine(Pens.Black, 50, 1064, 778, 1064)
                e.Graphics.DrawLine(Pens.Black, 50, 1065, 778, 1065)
                e.Graphics.DrawLine(Pens.Black, 50, 1066, 778, 1066)

                ' Contact footer: alignment switches to Center so both lines are centred on x 400.
                ' AlignText is then rebuilt as a right-to-left format, so later quantities draw
                ' the same way as before the footer.
                If Not Country = "United States ($)" Then
                    AlignText.Alignment = StringAlignment.Center
                    If Not UrCompanyEmail = Nothing Then
                        e.Graphics.DrawString("Email us via " & UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1068, AlignText)
                    End If
                    If Not UrCompanyURL = Nothing Then
                        e.Graphics.DrawString("Visit us at " & UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1083, AlignText)
                    End If
                    AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
                End If

                Exit Sub
            End If
        End While

        Con.Close()

        ' Closing rule 4 units under the last row, with the total 20 units below the next free
        ' row.
        e.Graphics.DrawLine(Pens.Black, 50, RowLocation + 4, 778, RowLocation + 4)
        e.Graphics.DrawString("Quantity Total = " & QtyTotal & " items.", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 50, RowLocation + 20)
        e.Graphics.DrawLine(Pens.Black, 50, 1064, 778, 1064)
        e.Graphics.DrawLine(Pens.Black, 50, 1065, 778, 1065)
        e.Graphics.DrawLine(Pens.Black, 50, 1066, 778, 1066)

        If Not Country = "United States ($)" Then
            AlignText.Alignment = StringAlignment.Center
            If Not UrCompanyEmail = Nothing Then
                e.Graphics.DrawString("Email us via " & UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1068, AlignText)
            End If
            If Not UrCompanyURL = Nothing Then
                e.Graphics.DrawString("Visit us at " & UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1083, AlignText)
            End If
            AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
        End If

        ' Back to first-page state so a rerun starts with the header and a new reader.
        ResetPage()
    End Sub
#End Region

#Region "Print Standard Purchase Order"
    ''' <summary>
    ''' Prints the standard order. The first page carries the positioned company block, the optional
    ''' invoice/order number, the PO number and date, the chosen address, a totals block from tbPO
    ''' at the bottom, and then the line items with quantity, unit price and net value. Paging works
    ''' as in the other handlers: the reader opened on the first page is read on by later pages
    ''' until it runs out.
    ''' </summary>
    Private Sub PrnStdPO_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
    Handles PrnStdPO.PrintPage
        ' Rebuilt at the start of every page so that a Center alignment set by the footer code
        ' cannot carry over to the numeric columns.
        AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)

        ' 38 rows on the first page: the last row lands at 373 + 37 × 16 = 965, clear of the
        ' totals block that starts at 1000.
        MaxRows = 38

        Dim ID, Code, Descr, Qty, Price, Total
        ' Continuation page: headings at 23 and rows from 48, up to 63 of them, so the last row is
        ' at 48 + 62 × 16 = 1040.
        If ReloadPage = False Then
            RowLocation = 48
            MaxRows = 63

            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 23)
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 156, 23)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 572, 23)
            e.Graphics.DrawString("Unit", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 640, 23)
            e.Graphics.DrawString("Net", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 722, 23)
            e.Graphics.DrawLine(Pens.Black, 50, 44, 778, 44)
        Else
            'Process Graphic Header
            Load_CompanyLogo()

            'IF ERROR THEN RESUME NEXT
            On Error Resume Next

            'Split image coordinates
            X = Split(Logo, ",")(0)
            Y = Split(Logo, ",")(1)
            'Print Company Logo
            e.Graphics.DrawImage(UrCompanyLogo, X, Y, UrCompanyLogoWidth, UrCompanyLogoHeight)

            'IF ERROR THEN GOTO 0
            On Error GoTo 0

            'IF ERROR THEN RESUME NEXT
            On Error Resume Next
            ' POText places the title; a failed split keeps the X and Y from the logo.
            X = Split(POText, ",")(0)
            Y = Split(POText, ",")(1)
            e.Graphics.DrawString("Purchase Order", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, X, Y)

            'PRINT COMPANY ADDRESS
            X = Split(UrCompName, ",")(0)
            Y = Split(UrCompName, ",")(1)
            e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            X = Split(UrAddress, ",")(0)
            Y = Split(UrAddress, ",")(1)
            e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 20)
            e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 40)
            e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 60)
            'True when Sage account has address line 4 - otherwise address line 5 prints
            If UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 60)
            Else
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y + 80)
            End If
            X = Split(Telephone, ",")(0)
            Y = Split(Telephone, ",")(1)
            e.Graphics.DrawString("Tel:  " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            If Not UrCompanyFax = Nothing Then
                X = Split(Fax, ",")(0)
                Y = Split(Fax, ",")(1)
                e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If
            If Not UrCompanyNumber = Nothing Then
                X = Split(Company, ",")(0)
                Y = Split(Company, ",")(1)
                e.Graphics.DrawString(RegName & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If
            If Not UrCompanyVATNumber = Nothing Then
                X = Split(Vat, ",")(0)
                Y = Split(Vat, ",")(1)
                e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If

            'PRINT INVOICE/ORDER NUMBER - IF ANY
            If Not InvOrdNo = Nothing Then
                X = Split(PInvOrdNo, ",")(0)
                Y = Split(PInvOrdNo, ",")(1)
                e.Graphics.DrawString("Inv/Ord No: " & InvOrdNo, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, Y)
            End If

            'PRINT PO NUMBER AND DATE
            X = Split(PPONo, ",")(0)
            Y = Split(PPONo, ",")(1)
            e.Graphics.DrawString("PO No: " & PONo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)
            X = Split(PPODate, ",")(0)
            Y = Split(PPODate, ",")(1)
            e.Graphics.DrawString("PO Date: " & PODate, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, X, Y)

            ' Billing or delivery address, chosen by the PO checkbox, with the same name-shift and
            ' postcode-by-line-count rules as the delivery note.
            If ChkBoxPODelAddress.Checked = False Then
                'PRINT CUSTOMER ADDRESS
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

                Dim InfoCustAddress = Nothing
                Dim AddLines = Nothing
                For Each InfoCustAddress In CustAddressLines
                    AddLines = AddLines + 1
                Next

                e.Graphics.DrawString(CustPostCode, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, (Y + (AddLines * 19)))
            Else
                'PRINT CUSTOMER DELIVERY ADDRESS
                X = Split(PCustCompName, ",")(0)
                Y = Split(PCustCompName, ",")(1)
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

                Dim InfoCustDelAddress = Nothing
                Dim AddDelLines = Nothing
                For Each InfoCustDelAddress In CustDelAddressLines
                    AddDelLines = AddDelLines + 1
                Next

                e.Graphics.DrawString(CustDelPostCode, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, (Y + (AddDelLines * 19)))
                e.Graphics.DrawString(CustCountry, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, X, (Y + ((AddDelLines + 1) * 19)))
            End If

            'Draw 1st line.
            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 345)
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 156, 345)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 572, 345)
            e.Graphics.DrawString("Unit", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 640, 345)
            e.Graphics.DrawString("Net", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 722, 345)
            e.Graphics.DrawLine(Pens.Black, 50, 369, 778, 369)

            'Connect to DB to display purchase order totals
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            ' Header totals for the order come from tbPO by Id, separately from the line items.
            Sql = "SELECT [Cost], [Inc Cost] FROM [tbPO] WHERE [Id]=?"
            Cmd = New OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("?", FrmPO.POIdNo)
            Con.Open()

            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            While Reader.Read
                'Header Totals
                Total = Reader("Cost").ToString
                Price = Reader("Inc Cost").ToString
                e.Graphics.DrawString("Net Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1000)
                e.Graphics.DrawString(TaxBand1Name & ":", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1020)
                e.Graphics.DrawString("Total:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 625, 1040)
                ' Cost is the net total, Inc Cost minus Cost is the tax line labelled with
                ' TaxBand1Name, and Inc Cost is the grand total. For example, 100 and 120 print as
                ' 100.00, 20.00 and 120.00 in the current culture's currency format.
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(Total)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 1000, AlignText)
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(Price - Total)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 1020, AlignText)
                e.Graphics.DrawString(String.Format("{0:c}", Double.Parse(Price)), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, 1040, AlignText)
            End While
            Con.Close()

            ' A double rule from 698 to 778 at 1038 and 1039 sits just above the total at 1040.
            e.Graphics.DrawLine(Pens.Black, 698, 1038, 778, 1038)
            e.Graphics.DrawLine(Pens.Black, 698, 1039, 778, 1039)

            'Connect to DB to display purchase order
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Sql = "SELECT [VAT Percent], [Stock Code], [Description], [Quantity], [Cost] FROM [tbPOPart] WHERE [DocumentId]=? ORDER BY [Id] ASC"
            Cmd = New OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("?", FrmPO.POIdNo)
            Con.Open()

            ' This reader stays open across page breaks; later pages go straight to the loop
            ' below.
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        End If
        While Reader.Read
            ' The stock code is cut to 10 characters for the narrower code column of this form,
            ' and the description to 60.
            Code = Strings.Left(Reader("Stock Code"), 10).ToString
            Descr = Strings.Left(Reader("Description"), 60).ToString

            'Format pound signs to the local currency
            Qty = Reader("Quantity").ToString
            ' The unit price is formatted as currency text. Net is quantity times that price,
            ' formatted the same way.
            Price = String.Format("{0:c}", Reader("Cost")).ToString
            Total = String.Format("{0:c}", (Qty * Price)).ToString

            'Print purchase order lines
            e.Graphics.DrawString(Code, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 53, RowLocation)
            e.Graphics.DrawString(Descr, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 156, RowLocation)
            ' AlignText, rebuilt right-to-left at the top of this handler, draws quantity, unit
            ' and net so each ends at its x position: 617, 698 and 778.
            e.Graphics.DrawString(Qty, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 617, RowLocation, AlignText)
            e.Graphics.DrawString(Price, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 698, RowLocation, AlignText)
            e.Graphics.DrawString(Total, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 778, RowLocation, AlignText)

            RowLocation = RowLocation + 16
            Row = Row + 1

            'Add a new page if MaxRows is reached
            If Row >= MaxRows Then
                ' At a break, a rule is drawn 10 units under the last row; after 38 first-page
                ' rows it falls at 981 + 10 = 991.
                e.Graphics.DrawLine(Pens.Black, 50, RowLocation + 10, 778, RowLocation + 10)
                e.HasMorePages = True
                Row = 0
                ReloadPage = False

                e.Graphics.DrawLine(Pens.Black, 50, 1064, 778, 1064)
                e.Graphics.DrawLine(Pens.Black, 50, 1065, 778, 1065)
                e.Graphics.DrawLine(Pens.Black, 50, 1066, 778, 1066)

                If Not Country = "United States ($)" Then
                    AlignText.Alignment = StringAlignment.Center
                    If Not UrCompanyEmail = Nothing Then
                        e.Graphics.DrawString("Email us via " & UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1068, AlignText)
                    End If
                    If Not UrCompanyURL = Nothing Then
                        e.Graphics.DrawString("Visit us at " & UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1083, AlignText)
                    End If
                    AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
                End If

                Exit Sub
            End If
        End While

        Con.Close()

        ' Closing rule 4 units under the last row on the final page; the totals were already drawn
        ' on the first page.
        e.Graphics.DrawLine(Pens.Black, 50, RowLocation + 4, 778, RowLocation + 4)
        e.Graphics.DrawLine(Pens.Black, 50, 1064, 778, 1064)
        e.Graphics.DrawLine(Pens.Black, 50, 1065, 778, 1065)
        e.Graphics.DrawLine(Pens.Black, 50, 1066, 778, 1066)

        If Not Country = "United States ($)" Then
            AlignText.Alignment = StringAlignment.Center
            If Not UrCompanyEmail = Nothing Then
                e.Graphics.DrawString("Email us via " & UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1068, AlignText)
            End If
            If Not UrCompanyURL = Nothing Then
                e.Graphics.DrawString("Visit us at " & UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1083, AlignText)
            End If
            AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
        End If

        ' Back to first-page state for any later run.
        ResetPage()
    End Sub
#End Region

    ''' <summary>
    ''' Writes the standard order to a PDF with the same layout as PrnStdPO, dividing print
    ''' coordinates by 1.4 for the PDF page. Unlike the print handlers, it walks all lines in one
    ''' loop and starts new pages itself, redrawing the headings and footer on each one.
    ''' </summary>
    Public Sub CreatePOPDF()
        'CALL GENERIC DOCUMENT PROPERTIES
        Load_Coordinates()

        ' Gives RowLocation 373 and MaxRows 38 for the first PDF page.
        ResetPage()

        'Initialize the object and activate it.
        PDF = New piPDFDocument
        ' The engine has to be started before any document call is made.
        PDF.StartEngine("licensee@company.example", "YOUR_LICENSE_KEY")

        Dim Result
        Dim Dialog As System.Windows.Forms.DialogResult
        Dim Code, Descr, Qty, Price, Total

        'Turn off AutoLaunch of the Reader.
        PDF.AutoLaunch = False

        ' With PrintPDF set, the user chooses the file; Cancel leaves before BeginDoc, so no file
        ' is written.
        If PrintPDF = True Then
            Dialog = New System.Windows.Forms.DialogResult
            SaveFileDialog1.Title = "Save PO as a PDF file"
            SaveFileDialog1.FileName = UrCompanyName & " - " & " PO number " & PONo
            SaveFileDialog1.Filter = "PDF File|*.PDF"
            Dialog = SaveFileDialog1.ShowDialog
            If Dialog = DialogResult.Cancel Then
                Exit Sub
            End If
            PDF.FileName = SaveFileDialog1.FileName
        Else
            ' Otherwise the name is built from the PO number; PONo 123 gives "PO number - 123.pdf"
            ' in the Documents folder.
            PDF.FileName = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & "PO number - " & PONo & ".pdf"
        End If

        PDF.BeginDoc()

        'Process Graphic Header
        Load_CompanyLogo()
        ' The logo bytes are written to a uniquely named temporary .bmp file because the image is
        ' added by file name. The file is deleted once the PDF is written.
        Dim LogoPath As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".bmp")
        File.WriteAllBytes(LogoPath, Photo)

        ' The value returned when the image is added is the handle that PDFPAGE_ShowImage needs
        ' below.
        Result = PDF.AddImageFromFilename(LogoPath, 0)

        'Split image coordinates
        X = Split(Logo, ",")(0)
        Y = Split(Logo, ",")(1)
        'Print Company Logo
        PDF.PDFPAGE_ShowImage(Result, X / 1.4, Y / 1.4, UrCompanyLogoWidth / 1.4, UrCompanyLogoHeight / 1.4, 0)

        ' Loaded again after the logo, before the remaining positions are split.
        Load_Coordinates()

        X = Split(POText, ",")(0)
        Y = Split(POText, ",")(1)
        PDF.PDFPAGE_SetActiveFont("Arial", True, False, True, False, 24, 0)
        ' A stored POText of 280,70 gives 200,50 in the PDF.
        PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "Purchase Order")

        X = Split(UrCompName, ",")(0)
        Y = Split(UrCompName, ",")(1)
        PDF.PDFPAGE_SetActiveFont("Arial", True, False, False, False, 12, 0)
        PDF.PDFPAGE_TextOut(X / 1.4, (Y + 5), 0, UrCompanyName)
        X = Split(UrAddress, ",")(0)
        Y = Split(UrAddress, ",")(1)
        PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 12, 0)
        PDF.PDFPAGE_TextOut(X / 1.4, (Y), 0, UrCompanyAddress1)
        PDF.PDFPAGE_TextOut(X / 1.4, Y + 14.285714285714286, 0, UrCompanyAddress2)
        PDF.PDFPAGE_TextOut(X / 1.4, Y + 28.571428571428573, 0, UrCompanyAddress3)
        PDF.PDFPAGE_TextOut(X / 1.4, Y + 42.85714285714286, 0, UrCompanyAddress4)
        If UrCompanyAddress4 = Nothing Then
            PDF.PDFPAGE_TextOut(X / 1.4, Y + 42.85714285714286, 0, UrCompanyAddress5)
        Else
            PDF.PDFPAGE_TextOut(X / 1.4, Y + 57.142857142857146, 0, UrCompanyAddress5)
        End If
        X = Split(Telephone, ",")(0)
        Y = Split(Telephone, ",")(1)
        ' Telephone, fax, company number and VAT follow the printed form, with the last three only
        ' when set.
        PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "Tel:  " & UrCompanyTelephone)
        If Not UrCompanyFax = Nothing Then
            X = Split(Fax, ",")(0)
            Y = Split(Fax, ",")(1)
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "Fax: " & UrCompanyFax)
        End If
        If Not UrCompanyNumber = Nothing Then
            X = Split(Company, ",")(0)
            Y = Split(Company, ",")(1)
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, RegName & UrCompanyNumber)
        End If
        If Not UrCompanyVATNumber = Nothing Then
            X = Split(Vat, ",")(0)
            Y = Split(Vat, ",")(1)
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "VAT No: " & UrCompanyVATNumber)
        End If

        PDF.PDFPAGE_SetActiveFont("Arial", True, False, False, False, 12, 0)
        'PRINT PO NUMBER AND DATE
        X = Split(PPONo, ",")(0)
        Y = Split(PPONo, ",")(1)
        ' InvPrefix is prepended to the PO number in the PDF only.
        PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "PO No: " & InvPrefix & PONo)
        X = Split(PPODate, ",")(0)
        Y = Split(PPODate, ",")(1)
        PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "PO Date: " & PODate)

        'PRINT ACCOUNT NUMBER
        X = Split(AccNo, ",")(0)
        Y = Split(AccNo, ",")(1)
        ' The account number line appears in the PDF but not on the printed standard order.
        PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, "Acc No: " & CustAccNo)

        X = Split(PCustCompName, ",")(0)
        Y = Split(PCustCompName, ",")(1)
        PDF.PDFPAGE_SetActiveFont("Arial", True, False, False, False, 12, 0)
        If CustName = Nothing Then
            PDF.PDFPAGE_TextOut(X / 1.4, (Y - 25), 0, CustCompName)
            X = Split(CustContName, ",")(0)
            Y = Split(CustContName, ",")(1)
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, CustName)
        Else
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, CustCompName)
            X = Split(CustContName, ",")(0)
            Y = Split(CustContName, ",")(1)
            PDF.PDFPAGE_TextOut(X / 1.4, Y / 1.4, 0, CustName)
        End If
        PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 12, 0)
        X = Split(PCustAddress, ",")(0)
        Y = Split(PCustAddress, ",")(1)
        ' The supplier address is drawn as a text box. The postcode is then placed by
        ' counting CustAddressLines at 19 print units per line. For example, 4 lines at Y 200 put
        ' the postcode at (200 + 76) / 1.4 ≈ 197.1.
        PDF.PDFPAGE_UnicodeTextOutBox(X / 1.4, Y / 1.4, 14, 500, 500, CustAddress)

        ' Counts the address lines for the postcode offset, starting from Nothing, which counts as
        ' 0.
        Dim InfoCustAddress = Nothing
        Dim AddLines = Nothing
        For Each InfoCustAddress In CustAddressLines
            AddLines = AddLines + 1
        Next

        PDF.PDFPAGE_TextOut(X / 1.4, ((Y + (AddLines * 19)) / 1.4), 0, CustPostCode)


        'Draw 1st line.
        PDF.PDFPAGE_SetActiveFont("Arial", True, False, False, False, 12, 0)
        ' Headings at 345 / 1.4 ≈ 246.4, with a rule of underscores at 350 / 1.4 = 250 below them.
        PDF.PDFPAGE_TextOut((13 / 1.4), (345 / 1.4), 0, "Item Code")
        PDF.PDFPAGE_TextOut((130 / 1.4), (345 / 1.4), 0, "Description")
        PDF.PDFPAGE_TextOut((582 / 1.4), (345 / 1.4), 0, "Qty")
        PDF.PDFPAGE_TextOut((650 / 1.4), (345 / 1.4), 0, "Unit")
        PDF.PDFPAGE_TextOut((732 / 1.4), (345 / 1.4), 0, "Net")
        PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 12, 0)
        PDF.PDFPAGE_TextOut((10 / 1.4), (350 / 1.4), 0, "____________________________________________________________________________________")

        'Connect to DB to display purchase order totals
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Sql = "SELECT [Cost], [Inc Cost] FROM [tbPO] WHERE [Id]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", FrmPO.POIdNo)
        Con.Open()

        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Reader.Read
            'Header Totals
            Total = Reader("Cost").ToString
            Price = Reader("Inc Cost").ToString

            PDF.PDFPAGE_SetActiveFont("Arial", True, False, False, False, 10, 0)
            ' 714.29, 728.57 and 742.86 are 1000, 1020 and 1040 divided by 1.4, the same rows as
            ' the printed totals.
            PDF.PDFPAGE_TextOut((453.5714285714286), (714.2857142857143), 0, "Net Total:")
            ' Amounts go in text boxes at x 557, with the net total first, then inc minus net,
            ' then inc.
            PDF.PDFPAGE_TextBox(557, 714, 557, 714, String.Format("{0:c}", Double.Parse(Total)), 2, 0)
            PDF.PDFPAGE_TextOut((453.5714285714286), (728.5714285714287), 0, TaxBand1Name & ":")
            PDF.PDFPAGE_TextOut((453.5714285714286), (742.8571428571429), 0, "Total:")
            PDF.PDFPAGE_TextBox(557, 729, 557, 729, String.Format("{0:c}", Double.Parse(Price - Total)), 2, 0)
            PDF.PDFPAGE_TextBox(557, 743, 557, 743, String.Format("{0:c}", Double.Parse(Price)), 2, 0)
        End While
        Con.Close()

        PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 12, 0)
        ' Two underscore rows 0.7 apart form the double rule above the grand total.
        PDF.PDFPAGE_TextOut(505.7142857142857, 727.8571428571429, 0, "_________")
        PDF.PDFPAGE_TextOut(505.7142857142857, 728.5714285714287, 0, "_________")

        ' Footer rule of three underscore rows at 1064 / 1.43 ≈ 744.06, 1065 / 1.43 ≈ 744.76 and
        ' 1066 / 1.43 ≈ 745.45.
        PDF.PDFPAGE_TextOut((7.142857142857143), (744.0559440559441), 0, "____________________________________________________________________________________")
        PDF.PDFPAGE_TextOut((7.142857142857143), (744.7552447552448), 0, "____________________________________________________________________________________")
        PDF.PDFPAGE_TextOut((7.142857142857143), (745.4545454545455), 0, "____________________________________________________________________________________")

        ' Contact footer on the first page, skipped for the one Country value, as on the printed
        ' form.
        If Not Country = "United States ($)" Then
            If Not UrCompanyEmail = Nothing Then
                PDF.PDFPAGE_TextBox(286, 764, 286, 764, "Email us via " & UrCompanyEmail, 1, 0)
            End If
            If Not UrCompanyURL = Nothing Then
                PDF.PDFPAGE_TextBox(286, 779, 286, 779, "Visit us at " & UrCompanyURL, 1, 0)
            End If
        End If

        'Connect to DB to display purchase order
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Sql = "SELECT [VAT Percent], [Stock Code], [Description], [Quantity], [Cost] FROM [tbPOPart] WHERE [DocumentId]=? ORDER BY [Id] ASC"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", FrmPO.POIdNo)
        Con.Open()

        ' A single reader covers every page here, since the loop starts new pages itself instead
        ' of returning to a caller.
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While Reader.Read
            Code = Strings.Left(Reader("Stock Code"), 10).ToString
            Descr = Strings.Left(Reader("Description"), 60).ToString
            Qty = Reader("Quantity").ToString

            Price = String.Format("{0:c}", Reader("Cost")).ToString

            Total = String.Format("{0:c}", (Qty * Price)).ToString

            'Print purchase order lines
            PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 10, 0)
            ' Rows are placed at RowLocation / 1.4, so the first is at 373 / 1.4 ≈ 266.4. Code
            ' sits at 13 / 1.4 ≈ 9.29 and the description at 130 / 1.4 ≈ 92.86.
            PDF.PDFPAGE_TextOut((9.285714285714286), (RowLocation / 1.4), 0, Code)
            PDF.PDFPAGE_TextOut((92.85714285714286), (RowLocation / 1.4), 0, Descr)
            ' Quantity, unit price and net are text boxes at x 432, 493 and 557.
            PDF.PDFPAGE_TextBox((432), (RowLocation / 1.4), (432), (RowLocation / 1.4), Qty, 2, 0)
            PDF.PDFPAGE_TextBox((493), (RowLocation / 1.4), (493), (RowLocation / 1.4), Price, 2, 0)
            PDF.PDFPAGE_TextBox((557), (RowLocation / 1.4), (557), (RowLocation / 1.4), Total, 2, 0)

            ' Each row still advances 16 print units, or about 11.4 PDF units.
            RowLocation = RowLocation + 16
            Row = Row + 1

            'Add a new page if MaxRows is reached
            If Row >= MaxRows Then
                PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 12, 0)
                PDF.PDFPAGE_TextOut((7.142857142857143), (RowLocation / 1.42), 0, "____________________________________________________________________________________")

                PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 10, 0)

                RowLocation = 48
                MaxRows = 63

                Row = 0

                ' Drawing calls after NewPage go onto the new page.
                PDF.NewPage()

                PDF.PDFPAGE_SetActiveFont("Arial", True, False, False, False, 12, 0)
                PDF.PDFPAGE_TextOut((9.285714285714286), (16.42857142857143), 0, "Item Code")
                PDF.PDFPAGE_TextOut((92.85714285714286), (16.42857142857143), 0, "Description")
                PDF.PDFPAGE_TextOut((415.7142857142857), (16.42857142857143), 0, "Qty")
                PDF.PDFPAGE_TextOut((464.28571428571433), (16.42857142857143), 0, "Unit")
                PDF.PDFPAGE_TextOut((522.8571428571429), (16.42857142857143), 0, "Net")
                PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 12, 0)
                PDF.PDFPAGE_TextOut((7.142857142857143), (17.142857142857142), 0, "____________________________________________________________________________________")

                PDF.PDFPAGE_TextOut((7.142857142857143), (744.0559440559441), 0, "____________________________________________________________________________________")
                PDF.PDFPAGE_TextOut((7.142857142857143), (744.7552447552448), 0, "____________________________________________________________________________________")
                PDF.PDFPAGE_TextOut((7.142857142857143), (745.4545454545455), 0, "____________________________________________________________________________________")

                If Not Country = "United States ($)" Then
                    If Not UrCompanyEmail = Nothing Then
                        PDF.PDFPAGE_TextBox(286, 764, 286, 764, "Email us via " & UrCompanyEmail, 1, 0)
                    End If
                    If Not UrCompanyURL = Nothing Then
                        PDF.PDFPAGE_TextBox(286, 779, 286, 779, "Visit us at " & UrCompanyURL, 1, 0)
                    End If
                End If

            End If

        End While
        Con.Close()

        'Draw last line.
        PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 12, 0)
        ' Closing rule under the last row, placed at RowLocation / 1.43.
        PDF.PDFPAGE_TextOut((7.142857142857143), (RowLocation / 1.43), 0, "____________________________________________________________________________________")

        PDF.PDFPAGE_SetActiveFont("Arial", False, False, False, False, 10, 0)

        'Call reset prodecure
        ResetPage()

        'End the DOC
        PDF.EndDoc()
        File.Delete(LogoPath)
    End Sub

#Region "Reset Page"
    ''' <summary>
    ''' First-page state for any document: rows from 373, header on, a 38-row limit, and zero totals
    ''' and row count. The print handlers replace the limit with their own at the top of each page.
    ''' It must run before each print job, and each handler calls it again after its last page.
    ''' </summary>
    Public Sub ResetPage()
        RowLocation = 373
        ReloadPage = True
        MaxRows = 38
        QtyTotal = 0
        Row = 0
    End Sub
#End Region

#Region "Call Print Options"
    ''' <summary>
    ''' Loads positions and resets paging, then runs the chosen output. The standard order does not
    ''' return early, so it goes on to the optional notes page and to marking the order as printed.
    ''' PDF, delivery note and picking list close the form and return before that step. On Error
    ''' Resume Next makes any failing statement be skipped.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        'IF ERROR THEN RESUME NEXT
        On Error Resume Next
        ' Done before any output so that the first PrintPage call draws the header from fresh
        ' positions.
        Load_Coordinates()
        ResetPage()

        If RadButPO.Checked = True Then
            ' The print dialog sets the printer for the document; any result other than OK skips
            ' printing.
            PrintDialog1.Document = PrnStdPO
            Dim dr As DialogResult = Me.PrintDialog1.ShowDialog()
            If (dr = Windows.Forms.DialogResult.OK) Then
                PrintPreviewDialog1.Document = PrnStdPO
                ' With no preview the document prints at once; otherwise the preview window calls
                ' the PrintPage handler to render the pages.
                If ChkBoxNoPreview.Checked = True Then
                    PrintPreviewDialog1.Document.Print()
                Else
                    PrintPreviewDialog1.ShowDialog()
                End If
            End If
        End If
        ' The flag is on only for this call, so CreatePOPDF shows its save dialog.
        If RadButPDF.Checked = True Then
            PrintPDF = True
            CreatePOPDF()
            PrintPDF = False
            Me.Close()
            Exit Sub
        End If
        ' The delivery note and picking list close the form here, so neither runs the notes or
        ' printed-status steps below.
        If RadButDelNote.Checked = True Then
            PrintDialog1.Document = PrnCustDelNote
            Dim dr As DialogResult = Me.PrintDialog1.ShowDialog()
            If (dr = Windows.Forms.DialogResult.OK) Then
                PrintPreviewDialog1.Document = PrnCustDelNote
                If ChkBoxNoPreview.Checked = True Then
                    PrintPreviewDialog1.Document.Print()
                Else
                    PrintPreviewDialog1.ShowDialog()
                End If
            End If
            Me.Close()
            Exit Sub
        End If
        If RadButPickItems.Checked = True Then
            PrintDialog1.Document = PrnPOList
            Dim dr As DialogResult = Me.PrintDialog1.ShowDialog()
            If (dr = Windows.Forms.DialogResult.OK) Then
                PrintPreviewDialog1.Document = PrnPOList
                If ChkBoxNoPreview.Checked = True Then
                    PrintPreviewDialog1.Document.Print()
                Else
                    PrintPreviewDialog1.ShowDialog()
                End If
            End If
            Me.Close()
            Exit Sub
        End If

        ' The notes page prints straight to the document's printer with no dialog or preview, and
        ' only on paths that reach here.
        If ChkBoxPrnPONotes.Checked = True Then
            PrintPreviewDialog1.Document = PrnPONotes
            PrintPreviewDialog1.Document.Print()
        End If

        'CHANGE 'PRINTED' STATUS TO -1 FOR 'YES' IN PO DB
        Sql = "UPDATE [tbPO] SET [Printed]=-1 WHERE [ID]=?"
        ' Jet stores True in a Yes/No field as -1, so Printed = -1 marks the order as printed.
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", FrmPO.POIdNo)
        Con.Open()
        Cmd.ExecuteNonQuery()

        'CHANGE LABEL TO 'PRINTED'
        POForm.LblInfo.ForeColor = Color.Red
        ' The label on the open order form shows the new status without a reload.
        POForm.LblInfo.Text = "PO PRINTED"

        Con.Close()
        Me.Close()
    End Sub
#End Region

    ''' <summary>
    ''' Prints one notes page: logo, a company block at x 580, a title, a rule at 270, the notes
    ''' text and the contact footer.
    ''' </summary>
    Private Sub PrnPONotes_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnPONotes.PrintPage
        'IF ERROR THEN RESUME NEXT
        On Error Resume Next

        'Process Graphic Header
        Load_CompanyLogo()

        'Print Company Logo
        e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)

        'IF ERROR THEN GOTO 0
        On Error GoTo 0

        'COMPANY ADDRESS
        e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 580, 20)
        e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 40)
        e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 60)
        e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 80)
        e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 100)
        If UrCompanyAddress4 = Nothing Then
            e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 100)
        Else
            e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 120)
        End If
        e.Graphics.DrawString("Tel:  " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 150)
        If Not UrCompanyFax = Nothing Then
            e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 170)
        End If
        ' <> Nothing is the same test as Not = Nothing used elsewhere: the line prints only when a
        ' value is set.
        If UrCompanyNumber <> Nothing Then
            e.Graphics.DrawString(RegName & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 200)
        End If
        'IF COMPANY HAS VAT
        If UrCompanyVATNumber <> Nothing Then
            e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 580, 220)
        End If


        e.Graphics.DrawString("PO Notes", New Font("Arial", 30, FontStyle.Bold), Brushes.Black, 250, 150)

        e.Graphics.DrawLine(Pens.Black, 10, 270, 820, 270)

        'Notes
        Dim manyChar As Integer = 0
        Dim manyLines As Integer = 0
        Dim reminder As String = Nothing
        Dim strFormat As New StringFormat
        Dim mFont As Object = New Font("Arial", 10, FontStyle.Regular)
        Dim mString As String
        'Update mString with the User notes.
        mString = Notes
        ' Pushes the notes to 288, just under the rule at 270.
        Dim Yoff As Integer = 3

        'The page's RectangleF allows us a certain size. This differs per printer driver
        '  We set a Rectangle which will take all the page's height and part of the width.
        Dim rectPrintingArea As New RectangleF(270, 690, 500, e.MarginBounds.Height)

        'Now we tell it how to measure an area to print from our rectPrintingArea.
        Dim sizeMeasurement As New SizeF(e.MarginBounds.Width, e.MarginBounds.Height - mFont.GetHeight(e.Graphics))


        ' MeasureString below sets manyChar to how many characters of the notes fit within the
        ' margin width and the margin height less one line, with word trimming. Only that leading
        ' part is drawn, into this box at 75,288 that is 700 wide. HasMorePages is never set, so
        ' the notes always take a single page.
        Dim rectPrintingArea2 As New RectangleF(75, (285 + Yoff), 700, e.MarginBounds.Height)


        'Customize the StringFormat to be able to use MeasureString. 
        '  This is to have more control over our aligning, trimming, etc.
        strFormat.Trimming = StringTrimming.Word

        'Check how many carachters (manyChar) we can hold in our rectangle( sizeMeasurement ) 
        '  and how many lines that makes us(manyLines).
        e.Graphics.MeasureString(mString, mFont, sizeMeasurement, strFormat,
          manyChar, manyLines)
        'Now we send to reminder var that amount of text that fits in our rectangle
        reminder = mString.Substring(0, manyChar)

        'Now we print only that amount of text
        e.Graphics.DrawString(reminder, mFont, Brushes.Black, rectPrintingArea2, strFormat)

        ' Footer rule made of three one-unit lines, as on the other forms.
        e.Graphics.DrawLine(Pens.Black, 10, 1064, 790, 1064)
        e.Graphics.DrawLine(Pens.Black, 10, 1065, 790, 1065)
        e.Graphics.DrawLine(Pens.Black, 10, 1066, 790, 1066)

        ' The contact footer is centred on x 400, after which AlignText is rebuilt right-to-left
        ' for the next document.
        If Not Country = "United States ($)" Then
            AlignText.Alignment = StringAlignment.Center
            If Not UrCompanyEmail = Nothing Then
                e.Graphics.DrawString("Email us via " & UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1067, AlignText)
            End If
            If Not UrCompanyURL = Nothing Then
                e.Graphics.DrawString("Visit us at " & UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1083, AlignText)
            End If
            AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
        End If
    End Sub

End Class

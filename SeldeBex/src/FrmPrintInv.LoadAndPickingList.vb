' Prints a warehouse picking list for one invoice and loads the data it needs. The form's Load
' handler fetches the customer's three tax rates for US or Canadian settings, and Load_Coordinates
' copies the first invoice-header row into private fields. PrnPickList_PrintPage draws the header
' and opens a reader over the invoice's line items on a first page, then prints rows until the
' page limit. The reader, connection, row counters and ReloadPage are not local, so each later
' PrintPage call resumes reading where the previous page stopped.
Imports System.Data.OleDb
Imports ATSMS
Imports WebServiceExample.PostcodeWebService

Partial Public Class FrmPrintInv
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    ''' <summary>
    ''' Shared so other code can set them before the form loads or prints; CustAccNo picks the
    ''' tax-rate row, and CustAccNo, InvNo, CustCompName and CustName feed the picking list header.
    ''' </summary>
    Public Shared InvNo As Object
    Public Shared CustAccNo As Object
    Public Shared CustCompName As Object
    Public Shared CustName As Object
    Public Shared CustAddress As Object
    ''' <summary>
    ''' Each of these private fields is filled by Load_Coordinates from one column of the invoice
    ''' header row.
    ''' </summary>
    Private Logo As Object
    Private UrCompName As Object
    Private UrAddress As Object
    Private Telephone As Object
    Private Fax As Object
    Private Company As Object
    Private Vat As Object
    Private PInvNo As Object
    Private PInvDate As Object
    Private PCustCompName As Object
    Private CustContName As Object
    Private PCustAddress As Object
    Private AccNo As Object
    Private InvText As Object
    Private DateDue As Object
    Private PCustPONo As Object

    Public Shared PrintPDF = False

#End Region

    Private Sub FrmPrintInv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'If the country is US or Canada then load the tax rates to display the tax fields else ignore

        If Country = "United States ($)" Or Country = "Canadian ($)" Then
            ' The tax columns are loaded only for the two dollar settings named in the condition.
            Sql = "SELECT [TAX RATE 1], [TAX RATE 2], [TAX RATE 3] FROM [tbContacts] WHERE [Account Number]=?"

            Cmd = New OleDbCommand(Sql, Con)
            ' OleDb binds parameters by position against the ? marker, so the name given here is
            ' only a label.
            Cmd.Parameters.AddWithValue("@AccountNumber", Convert.ToString(CustAccNo))
            Con.Open()

            ' If no contact matches the account number, CustTax1 to CustTax3 keep whatever values
            ' they already held.
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If Reader.Read Then
                CustTax1 = Reader.Item("TAX RATE 1").ToString
                CustTax2 = Reader.Item("TAX RATE 2").ToString
                CustTax3 = Reader.Item("TAX RATE 3").ToString
            End If
            Con.Close()
        End If

    End Sub


    Public Sub Load_Coordinates()
        ' Any failure, such as a missing column, is skipped and the affected fields keep their
        ' previous values.
        On Error Resume Next

        ' These locals shadow the non-local Sql, Cmd, Con and Reader, so calling this method does
        ' not replace the reader the print handler keeps open between pages.
        Dim Sql As String = Nothing
        Dim Cmd As OleDbCommand
        Dim Con As OleDbConnection
        Dim Reader As OleDbDataReader
        'Company Address decs
        Dim LogoName As String
        LogoName = Nothing
        'Open conneciton to the database
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        'Query that pulls the record out of the database
        Sql = "SELECT * FROM [tbCustInvHeader]"
        'Excuting query
        Cmd = New OleDbCommand(Sql, Con)
        ''Opening connection
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        'Loads data into field

        If Reader.Read Then
            ' Only the first row of tbCustInvHeader is read; any further rows are ignored.
            Logo = Reader.Item("Logo").ToString
            UrCompName = Reader.Item("UrCompName").ToString
            UrAddress = Reader.Item("UrAddress").ToString
            Telephone = Reader.Item("Telephone").ToString
            Fax = Reader.Item("Fax").ToString
            Company = Reader.Item("Company").ToString
            Vat = Reader.Item("Vat").ToString
            'invoice information
            PInvNo = Reader.Item("InvNo").ToString
            PInvDate = Reader.Item("InvDate").ToString
            PCustCompName = Reader.Item("CustCompName").ToString
            CustContName = Reader.Item("CustContName").ToString
            PCustAddress = Reader.Item("CustAddress").ToString
            AccNo = Reader.Item("AccNo").ToString
            InvText = Reader.Item("InvText").ToString
            DateDue = Reader.Item("DateDue").ToString
            PCustPONo = Reader.Item("Customer PO Number").ToString
        End If
        'close connection to the database
        Con.Close()

    End Sub
    'Sub below setup the print page event handler function
    Private Sub PrnPickList_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnPickList.PrintPage
        On Error Resume Next

        ' A right-to-left format treats the x coordinate as the right edge, so quantities line up
        ' by their last digit.
        AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)

        Dim StockCode, Descrip, Loc, Qty As Object

        'Set max rows value
        MaxRows = 42
        ' ReloadPage False marks a continuation page: no header, rows start at y 16 and 58 fit,
        ' against 42 below the header on a first page.
        If ReloadPage = False Then
            RowLocation = 16
            MaxRows = 58
        Else
            Load_CompanyLogo()
            ' On Error GoTo 0 also cancels the handler set at the top, so on a first page errors
            ' after the logo are raised, while continuation pages still skip them.
            On Error Resume Next
            e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)
            On Error GoTo 0


            'Print Header
            e.Graphics.DrawString("Picking List", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 300, 100)
            e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 600, 20)

            'Print Invoice and customer information 
            e.Graphics.DrawString("Acc No: " & CustAccNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 25, 240)
            e.Graphics.DrawString("Inv No: " & InvNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 25, 280)

            ' With no contact name, the company name moves down to y 200 into the slot the contact
            ' name would use.
            If CustName = Nothing Then
                e.Graphics.DrawString(CustCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 25, 200)
            Else
                e.Graphics.DrawString(CustCompName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 25, 180)
            End If


            e.Graphics.DrawString(CustName, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 25, 200)

            'Print Header of sales items
            e.Graphics.DrawString("Item Code", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 53, 345)
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 156, 345)
            e.Graphics.DrawString("Location", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 515, 345)
            e.Graphics.DrawString("Qty", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 625, 345)
            e.Graphics.DrawString("Picked", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 700, 345)

            'Print spacer
            e.Graphics.DrawLine(Pens.Black, 10, 369, 778, 369)

            'Print line items
            If Reader IsNot Nothing AndAlso Not Reader.IsClosed Then Reader.Close()
            If Con IsNot Nothing Then Con.Close()
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)

            Sql = "SELECT [Stock Code], [Description], [Quantity], [Location] FROM [tbInvoicePart] WHERE [DocumentId]=? ORDER BY [Id] ASC"

            Cmd = New OleDbCommand(Sql, Con)
            ' Rows are taken for the invoice id held by FrmInvoice and ordered by Id, so pages
            ' follow the order items were entered.
            Cmd.Parameters.AddWithValue("@DocumentId", FrmInvoice.InvIdNo)
            Con.Open()
            StockCode = Nothing
            Descrip = Nothing
            Loc = Nothing
            Qty = Nothing
            ' CloseConnection ties the connection's lifetime to this reader, which stays open
            ' across PrintPage calls.
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        End If


        'End of Reload page If

        While Reader.Read
            ' Stock code and description are cut to 10 and 60 characters so they fit their
            ' columns.
            StockCode = Microsoft.VisualBasic.Left(Reader.Item("Stock Code"), 10).ToString
            Descrip = Microsoft.VisualBasic.Left(Reader.Item("Description"), 60).ToString
            Qty = Reader.Item("Quantity").ToString
            Loc = Reader.Item("Location").ToString

            'Print rows
            Using RowFont As New Font("Arial", 10, FontStyle.Regular)
                e.Graphics.DrawString(StockCode, RowFont, Brushes.Black, 53, RowLocation)
                e.Graphics.DrawString(Descrip, RowFont, Brushes.Black, 156, RowLocation)
                e.Graphics.DrawString(Loc, RowFont, Brushes.Black, 515, RowLocation)
                e.Graphics.DrawString(Qty, RowFont, Brushes.Black, 660, RowLocation, AlignText)
                e.Graphics.DrawString("YES / NO", RowFont, Brushes.Black, 700, RowLocation)
            End Using

            'Add up item quantity
            QtyTotal = QtyTotal + Qty

            'Increse row by 16 pixels each time
            RowLocation = RowLocation + 16
            'Increate the row count
            Row = Row + 1

            'Check to see if Max row value has been reached
            If Row >= MaxRows Then
                e.Graphics.DrawLine(Pens.Black, 50, 1064, 778, 1064)
                e.Graphics.DrawLine(Pens.Black, 50, 1065, 778, 1065)
                e.Graphics.DrawLine(Pens.Black, 50, 1066, 778, 1066)
                ' The "Thank you" line is drawn only on page breaks and skipped for the United
                ' States setting.
                If Country <> "United States ($)" Then
                    e.Graphics.DrawString("Thank you", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 365, 1080)
                End If
                e.HasMorePages = True
                Row = 0
                ReloadPage = False
                ' Leaving here keeps the reader open, and ReloadPage False makes the next call
                ' skip the header and continue with the next row.
                Exit Sub 'Start fresh invoice page
            End If
        End While

        Con.Close()

        ' The total is printed 20 pixels below the last row's position.
        e.Graphics.DrawString("Quantity Total = " & QtyTotal & " items.", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 53, RowLocation + 20)
        e.Graphics.DrawLine(Pens.Black, 50, 1064, 778, 1064)
        e.Graphics.DrawLine(Pens.Black, 50, 1065, 778, 1065)
        e.Graphics.DrawLine(Pens.Black, 50, 1066, 778, 1066)

        ' ResetPage runs only once all rows have been read and printed.
        ResetPage()
    End Sub

End Class

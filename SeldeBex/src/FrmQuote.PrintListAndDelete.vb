' Prints the filtered quote list across pages and deletes the open quote. PrnQuoList_PrintPage
' runs once per page. On the first call (ReloadPage True) it draws the company header and column
' titles and opens a reader on the FilterQuotesBy query; later calls keep reading that same
' Settings.Reader. Row position, page number and running totals are kept in form-level fields
' between calls, and EndPrint closes the reader and connection and restores the first-page values.
' The delete button checks the user's restriction letters and asks for confirmation before
' DeleteQuote removes the quote and its part rows, first returning stock-controlled items to stock
' when the quote is not flagged as an update.
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class FrmQuote
    Inherits System.Windows.Forms.Form

#Region "Global Variables"

#End Region


#Region "Print Quote List"
    ''' <summary>
    ''' Draws one page per call, and the print document calls it again while HasMorePages is set, so
    ''' all paging state lives outside this method and must survive between calls.
    ''' </summary>
    Private Sub PrnQuoList_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnQuoList.PrintPage

        ' With right-to-left direction, the x passed to DrawString is where the text ends, so the
        ' company lines and money columns drawn with AlignText are right-aligned against those
        ' positions.
        Settings.AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)
        ' These untyped locals are Object, so the formatted currency strings below are turned back
        ' into numbers by late binding when they are subtracted and added to the totals.
        Dim Company
        Dim Quote
        Dim Document
        Dim Prints
        Dim SellPrice
        Dim GrossPrice
        Dim NetPrice
        Dim Sales

        ' ReloadPage True marks the first page of a job: totals reset, the header is drawn and the
        ' reader is opened. False means a continuation page that only prints more rows from the
        ' reader left open by the previous call.
        If ReloadPage = False Then
        Else
            SellTotal = 0
            TAXTotal = 0
            SellIncTotal = 0


            'LOAD COMPANY LOGO
            Settings.Load_CompanyLogo()


            ' A missing or unloadable logo would otherwise stop the page, so the error is ignored
            ' and normal error handling is restored right after.
            On Error Resume Next
            e.Graphics.DrawImage(Settings.UrCompanyLogo, 10, 10, Settings.UrCompanyLogoWidth, Settings.UrCompanyLogoHeight)
            On Error GoTo 0

            'PRINT QUOTE DETAILS AND HEADERS ON THE FIRST PAGE
            e.Graphics.DrawString("Quote List", _
            New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 325, 100)
            e.Graphics.DrawString("Filter: " & CmbBoxFilters.Text, _
            New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 165)
            ' The count comes from the grid's binding list, not from the rows that the query below
            ' returns.
            e.Graphics.DrawString("Item Count: " & DtgQuoteList.BindingContext(DtgQuoteList.DataSource, DtgQuoteList.DataMember).Count, _
            New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 185)


            'PRINT QUOTATION HEADER DETAILS
            e.Graphics.DrawString(Settings.UrCompanyName, _
            New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 778, 20, Settings.AlignText)
            e.Graphics.DrawString(Settings.UrCompanyAddress1, _
            New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 40, Settings.AlignText)
            e.Graphics.DrawString(Settings.UrCompanyAddress2, _
            New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 60, Settings.AlignText)
            e.Graphics.DrawString(Settings.UrCompanyAddress3, _
            New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 80, Settings.AlignText)
            e.Graphics.DrawString(Settings.UrCompanyAddress4, _
            New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 100, Settings.AlignText)

            ' Comparing a string to Nothing is also true for an empty string, so when the fourth
            ' address line is blank the fifth moves up into its slot at y 100.
            If Settings.UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(Settings.UrCompanyAddress5, _
                New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 100, Settings.AlignText)
            Else
                e.Graphics.DrawString(Settings.UrCompanyAddress5, _
                New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 120, Settings.AlignText)
            End If


            e.Graphics.DrawString("Tel:  " & Settings.UrCompanyTelephone, _
            New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 150, Settings.AlignText)
            If Not (Settings.UrCompanyFax = Nothing) Then
                e.Graphics.DrawString("Fax: " & Settings.UrCompanyFax, _
                New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 170, Settings.AlignText)
            End If
            If Settings.UrCompanyNumber <> Nothing Then
                e.Graphics.DrawString("Comp No: " & Settings.UrCompanyNumber, _
                New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 200, Settings.AlignText)
            End If
            If Settings.UrCompanyVATNumber <> Nothing Then
                e.Graphics.DrawString("VAT No: " & Settings.UrCompanyVATNumber, _
                New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 220, Settings.AlignText)
            End If

            'PRINT QUOTE COLUMN HEADERS
            e.Graphics.DrawString("Quo No", _
            New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 256)
            e.Graphics.DrawString("Company Name", _
            New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 90, 256)
            e.Graphics.DrawString("Date", _
            New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 295, 256)
            e.Graphics.DrawString("Invoiced", _
            New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 405, 256)
            e.Graphics.DrawString("Net", _
            New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 500, 256)
            ' Canada gets a fixed "TAX" title, and other countries use the name of the first tax
            ' band.
            If Settings.Country = "Canadian ($)" Then
                e.Graphics.DrawString("TAX", _
                   New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 600, 256)
            Else
                e.Graphics.DrawString(Settings.TaxBand1Name, _
                 New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 600, 256)
            End If

            e.Graphics.DrawString("Total", _
            New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 700, 256)

            e.Graphics.DrawLine(Pens.Black, 10, 277, 820, 277)


            'CONNECT TO DATABASE
            Settings.Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            ' The query text comes from FilterQuotesBy. The reader stays open across pages, and
            ' CloseConnection ties the connection's lifetime to it.
            Settings.Sql = FilterQuotesBy
            Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Con.Open()
            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        End If

        'PRINT QUOTE DETAILS
        While Settings.Reader.Read

            Quote = Settings.Reader("Quote Number").ToString
            ' Company names are cut to 30 characters so they fit before the Date column at x 295.
            Company = Microsoft.VisualBasic.Left(Settings.Reader("Company Name"), 30).ToString
            Document = (String.Format("{0:d}", Settings.Reader("Document Date"))).ToString
            Prints = Settings.Reader("Printed").ToString
            SellPrice = (String.Format("{0:c}", Settings.Reader("Sell"))).ToString
            GrossPrice = (String.Format("{0:c}", Settings.Reader("Inc Sell"))).ToString
            Sales = (String.Format("{0:c}", Settings.Reader("Invoiced"))).ToString
            ' Despite its name, this holds the tax: the gap between the tax-inclusive and net sell
            ' prices. For example, Inc Sell 120 and Sell 100 give 20, printed under the tax column
            ' at x 680.
            NetPrice = (String.Format("{0:c}", (GrossPrice - SellPrice))).ToString

            ' The Invoiced flag is shown as No or Yes text in the Invoiced column.
            If Sales = False Then
                Sales = "No"
            Else
                Sales = "Yes"
            End If

            e.Graphics.DrawString(Quote, _
            New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, RowLocation)
            e.Graphics.DrawString(Company, _
            New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 90, RowLocation)
            e.Graphics.DrawString(Document, _
            New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 295, RowLocation)
            e.Graphics.DrawString(Sales, _
            New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 405, RowLocation)
            ' SellPrice fills the Net column, NetPrice the tax column and GrossPrice the Total
            ' column, each right-aligned at its x position.
            e.Graphics.DrawString(SellPrice, _
            New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 580, RowLocation, Settings.AlignText)
            e.Graphics.DrawString(NetPrice, _
            New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 680, RowLocation, Settings.AlignText)
            e.Graphics.DrawString(GrossPrice, _
            New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 778, RowLocation, Settings.AlignText)

            ' The running totals carry over between pages and are printed only after the last row.
            SellTotal += SellPrice
            TAXTotal += NetPrice
            SellIncTotal += GrossPrice

            RowLocation += 16
            Row += 1
            Items += 1


            ' The first page starts at y 280 with 49 rows, so the last row is at 280 + 48*16 =
            ' 1048. Continuation pages start at y 20 with 65 rows, so the last is at 1044. Both
            ' stay clear of the page number at y 1080.
            If Row >= MaxRows Then
                e.HasMorePages = True
                RowLocation = 20
                MaxRows = 65
                Row = 0
                ' Returning here leaves the reader open, so the next call continues with the
                ' following record.
                ReloadPage = False
                PageNo += 1
                ' Not applies only to the first comparison, so the page number is printed for
                ' every country except "United States ($)".
                If Not Settings.Country = "United States ($)" Or Settings.Country = "Canadian ($)" Then
                    e.Graphics.DrawString("Page " & PageNo, _
                    New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1080)
                End If
                Exit Sub
            End If
        End While

        ' This is reached once the reader is exhausted, so this is the last page and the page
        ' number and totals go below the final row.
        Settings.Con.Close()

        PageNo += 1
        If Not Settings.Country = "United States ($)" Or Settings.Country = "Canadian ($)" Then
            e.Graphics.DrawString("Page " & PageNo, _
            New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1080)
        End If


        ' The totals sit 25 units below where the next row would have been drawn.
        e.Graphics.DrawString("Totals:", _
        New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 400, RowLocation + 25)
        e.Graphics.DrawString(String.Format("{0:c}", SellTotal), _
        New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 580, RowLocation + 25, Settings.AlignText)
        e.Graphics.DrawString(String.Format("{0:c}", TAXTotal), _
        New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 680, RowLocation + 25, Settings.AlignText)
        e.Graphics.DrawString(String.Format("{0:c}", SellIncTotal), _
       New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, RowLocation + 25, Settings.AlignText)

        'RESTART PAGE COUNTER
        RowLocation = 280
        ' These match the values EndPrint restores, so both a completed and an interrupted job
        ' leave the next one starting on a header page.
        MaxRows = 49
        PageNo = 0
        Row = 0
        ReloadPage = True


    End Sub

    Private Sub PrnQuoList_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrnQuoList.EndPrint
        ' Releases the reader and connection when a job ends early and restores first-page values.
        If Settings.Reader IsNot Nothing AndAlso Not Settings.Reader.IsClosed Then Settings.Reader.Close()
        If Settings.Con IsNot Nothing AndAlso Settings.Con.State = Data.ConnectionState.Open Then Settings.Con.Close()
        ' 280 and 49 are the first-page start position and row limit that PrintPage uses when
        ' ReloadPage is True.
        RowLocation = 280
        MaxRows = 49
        PageNo = 0
        Row = 0
        ReloadPage = True
    End Sub
#End Region


    Private Sub BtnDelQuo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelQuo.Click

        'CHECK USER CAN ACCESS THIS OPTION
        If Not Settings.Restrictions = "" Then
            ' Any "D" in the user's restriction letters blocks deletion before the confirmation
            ' prompt appears.
            For Each MyChar As Char In Settings.Restrictions
                If MyChar = "D" Then
                    MsgBox("Sorry " & Settings.Username & ". Insufficient Privileges.", vbInformation, "Restricted Screen")
                    Exit Sub
                End If
            Next
        End If

        ' Answering No leaves the quote and the stock levels untouched.
        If MsgBox("Delete Quote " & TxtQuoNo.Text & "?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        DeleteQuote()
        ' The list is reloaded after the delete so the removed quote disappears, then the cost
        ' group is hidden and the view returns to the first tab.
        Load_QuoteList()

        GrpBoxCost.Visible = False
        TcQuote.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Deletes the quote header from tbQuote and its lines from tbQuotePart by QuoIdNo. When
    ''' QuoUpdate is not "YES", it first adds each stock-controlled line's quantity back to stock
    ''' and afterwards clears the editing screen.
    ''' </summary>
    Sub DeleteQuote()

        'ESTABLISH CONNECTION
        Settings.Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)

        ' The "YES" branch deletes only the records, with no stock adjustment and no reset of the
        ' form controls.
        If QuoUpdate = "YES" Then

            Settings.Sql = "DELETE FROM [tbQuote] WHERE [ID]=" & QuoIdNo & ""
            Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
            ' Each statement opens and closes the shared connection around its own command, and
            ' the header is removed before its part rows.
            Settings.Con.Open()
            Settings.Cmd.ExecuteNonQuery()
            Settings.Con.Close()


            Settings.Sql = "DELETE FROM [tbQuotePart] WHERE [DocumentId]=" & QuoIdNo & ""
            Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Con.Open()
            Settings.Cmd.ExecuteNonQuery()
            Settings.Con.Close()

        Else

            'CHECK IF STOCK ITEM AND PUT BACK INTO STOCK
            Dim Counter As Integer = 0
            ' Rows from 0 to RowCount-2 are walked: the last grid row is the new-row placeholder.
            Dim TotalCount As Object = DtgQuoDetails.RowCount - 1
            Dim TotalIns As Integer = 0
            Dim StockControlled As Object = False


            ' One connection stays open for the whole stock loop and serves both the lookup and
            ' the update for each line.
            Settings.Con.Open()

            Do Until Counter = TotalCount
                ' Each grid row is matched to its product by Stock Code, passed as a parameter.
                Settings.Sql = "SELECT [In Stock], [Stock Controlled] FROM [tbProdDesc] WHERE [Stock Code]=?"
                Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
                Settings.Cmd.Parameters.AddWithValue("?", DtgQuoDetails.Item("Stock Code", Counter).Value & "")
                Settings.Reader = Settings.Cmd.ExecuteReader

                'CHECK IF STOCK CONTROLLED
                TotalIns = 0
                ' A failed read or conversion is ignored, leaving TotalIns at 0 for that line.
                On Error Resume Next
                If Settings.Reader.Read Then
                    TotalIns = Settings.Reader("In Stock")
                    StockControlled = Settings.Reader("Stock Controlled").ToString
                End If
                On Error GoTo 0
                ' The reader is closed before the UPDATE runs on the same connection.
                Settings.Reader.Close()

                If TotalIns = False Then
                    TotalIns = "0"
                End If

                ' For example, In Stock 5 and a line quantity of 3 write 8 back. Items that are
                ' not stock controlled are left unchanged.
                If StockControlled = True Then
                    TotalIns = TotalIns + DtgQuoDetails.Item("Quantity", Counter).Value
                    ' The new stock level is written as quoted text, while the stock code goes in
                    ' as a parameter.
                    Settings.Sql = "UPDATE [tbProdDesc] SET [In Stock]='" & TotalIns & "'" & " WHERE [Stock Code]=?"
                    Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
                    Settings.Cmd.Parameters.AddWithValue("?", DtgQuoDetails.Item("Stock Code", Counter).Value & "")
                    Settings.Cmd.ExecuteNonQuery()
                End If
                Counter += 1

            Loop

            Settings.Con.Close()

            'DELETE DOCUMENT FROM DATABASE
            Settings.Sql = "DELETE FROM [tbQuote] WHERE [ID]=" & QuoIdNo & ""
            Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Con.Open()
            Settings.Cmd.ExecuteNonQuery()
            Settings.Con.Close()


            'DELETE DOCUMENT DETAILS FROM DATABASE
            Settings.Sql = "DELETE FROM [tbQuotePart] WHERE [DocumentId]=" & QuoIdNo & ""
            Settings.Cmd = New OleDb.OleDbCommand(Settings.Sql, Settings.Con)
            Settings.Con.Open()
            Settings.Cmd.ExecuteNonQuery()
            Settings.Con.Close()


            'RELEASE RECORD FROM MEMORY
            DtgQuoDetails.Columns.Clear()

            'RESET DATAGRID AFTER DELETE
            DtgPreInv.DataSource = Nothing
            DtgPreInv.Visible = True

            'SET BUTTON STATES
            BtnRefresh.Enabled = True
            BtnNewQuo.Enabled = True
            BtnCustomers.Enabled = True
            BtnSaveQuo.Enabled = False
            BtnCanSavQuo.Enabled = False
            BtnCustomers.Enabled = False
            BtnAccInfo.Enabled = False
            BtnDelQuo.Enabled = False
            TxtCustAccno.Enabled = False


            'CLEAR CUSTOMER TEXTBOX DETAILS
            TxtCustAccno.Text = Nothing
            TxtCustCompName.Text = Nothing
            TxtCustName.Text = Nothing
            TxtCustAddress.Text = Nothing
            TxtCustPostCode.Text = Nothing
            TxtCustTelephone.Text = Nothing
            TxtCustFax.Text = Nothing
            TxtCustEmail.Text = Nothing
            TxtQuoNotes.Text = Nothing
            TxtQuoNo.Text = Nothing
            TxtQuoDate.Text = Nothing
            TxtNetTotal.Text = Nothing
            TxtVAT.Text = Nothing
            TxtTotal.Text = Nothing
            ChkBoxPrinted.Checked = False


            DtgQuoDetails.Focus()
        End If


        'CLOSE CONNECTION WITH DATABASE
        If Settings.Con.State = Data.ConnectionState.Open Then Settings.Con.Close()

    End Sub


End Class

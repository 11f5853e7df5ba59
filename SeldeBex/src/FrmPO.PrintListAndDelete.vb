' Prints the purchase order list page by page and deletes a purchase order's records, reversing
' received stock when the PO is not being updated. Printing runs over several PrintPage calls that
' share form-level state. One OleDb reader opened on the first page stays open between calls.
' ReloadPage, Row, MaxRows, RowLocation, PageNo and the three running totals carry the position
' and the sums from page to page. The last page and EndPrint both put that state back to its
' first-page values, so a new print run starts fresh. Deleting goes from the button's privilege
' check and confirmation to DeletePO, and then the list is reloaded.
Imports System.Data.OleDb

Partial Public Class FrmPO
    Inherits System.Windows.Forms.Form

    '########################## Run Calculations ############################

    '########################## Full Document Totals ############################

#Region " PO Reports "

#Region " Print PO List "

    ''' <summary>
    ''' Draws one page of the list on each call, and the printing system calls it again while
    ''' HasMorePages is set.
    ''' </summary>
    Private Sub PrnPOList_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnPOList.PrintPage

        ' Right-to-left format makes the given x the right edge of the text, so the company block
        ' and the money columns line up on their right side at 778, 580 and 680.
        AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)

        Dim CompanyName As Object
        Dim Paid As Object
        Dim IncCost As Object
        Dim Cost As Object
        Dim TimeDate As Object
        Dim Itemcode As Object
        Dim Tax As Object

        ' Only the first page, marked by ReloadPage True, draws the header and opens the reader;
        ' continuation pages jump to label 10 and keep reading from the reader left open by the
        ' previous page.
        If ReloadPage = False Then GoTo 10

        ' Totals are cleared only on the first page, so they build up across every page of one
        ' run.
        CostTotal = 0
        TAXTotal = 0
        CostIncTotal = 0

        Load_CompanyLogo()
        ' A missing or unloadable logo must not stop the page, so errors are ignored for this one
        ' drawing call.
        On Error Resume Next
        e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)
        On Error GoTo 0

        e.Graphics.DrawString("PO List", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 300, 100)

        e.Graphics.DrawString("Filter: " & CmbBoxFilters.Text, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 165)
        ' The item count comes from the grid's binding count, not from the reader, so it reflects
        ' the rows bound to DtgPOList.
        e.Graphics.DrawString("Item Count: " & DtgPOList.BindingContext(DtgPOList.DataSource, DtgPOList.DataMember).Count, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 185)

        e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 778, 20, AlignText)
        e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 40, AlignText)
        e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 60, AlignText)
        e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 80, AlignText)
        e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 100, AlignText)
        ' When the fourth address line is empty, the fifth moves up into its slot at y 100 so no
        ' gap is left.
        If UrCompanyAddress4 = Nothing Then
            e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 100, AlignText)
        Else
            e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 120, AlignText)
        End If
        e.Graphics.DrawString("Tel:  " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 150, AlignText)

        If Not UrCompanyFax = Nothing Then e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 170, AlignText)
        If UrCompanyNumber <> Nothing Then e.Graphics.DrawString("Comp No: " & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 200, AlignText)
        If UrCompanyVATNumber <> Nothing Then e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 220, AlignText)

        e.Graphics.DrawString("PO No", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 256)                   'PO No
        e.Graphics.DrawString("Company Name", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 90, 256)            'Company Name
        e.Graphics.DrawString("Date", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 295, 256)                 'Date
        e.Graphics.DrawString("Paid", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 405, 256)                   'Paid
        e.Graphics.DrawString("Net", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 500, 256)                    'Cost
        ' The tax column title is TAX for the Canadian setting and the first tax band's name
        ' otherwise.
        If Country = "Canadian ($)" Then : e.Graphics.DrawString("TAX", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 600, 256)
        Else : e.Graphics.DrawString(TaxBand1Name, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 600, 256)
        End If
        e.Graphics.DrawString("Total", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 700, 256)                  'Total
        e.Graphics.DrawLine(Pens.Black, 10, 277, 820, 277)

        '-------------------- Main image loop for document list ------------------------

        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        ' The printed rows come from the query held in FilterPOBy.
        Sql = FilterPOBy
        Cmd = New OleDbCommand(Sql, Con)

        Con.Open()
        ' CloseConnection ties the connection to the reader, which must stay open across PrintPage
        ' calls until the last row is read.
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        '---------------------------------------------------------------------------------------------------

10:     While Reader.Read()

            Itemcode = Reader("PO Number").ToString
            ' Company names are cut to 30 characters to fit between the name and date columns.
            CompanyName = Strings.Left(Reader("Company Name"), 30).ToString
            TimeDate = String.Format("{0:d}", Reader("Document Date")).ToString
            Paid = Reader("Paid").ToString
            Cost = String.Format("{0:c}", Reader("Cost")).ToString
            Tax = String.Format("{0:c}", Reader("Tax")).ToString
            IncCost = String.Format("{0:c}", Reader("Inc Cost")).ToString

            ' The Paid field text is compared with False through late binding and replaced by Yes
            ' or No for printing.
            If Paid = False Then
                Paid = "No"
            Else
                Paid = "Yes"
            End If

            e.Graphics.DrawString(Itemcode, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, RowLocation)
            e.Graphics.DrawString(CompanyName, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 90, RowLocation)
            e.Graphics.DrawString(TimeDate, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 295, RowLocation)
            e.Graphics.DrawString(Paid, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 405, RowLocation)
            e.Graphics.DrawString(Cost, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 580, RowLocation, AlignText)
            e.Graphics.DrawString(Tax, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 680, RowLocation, AlignText)
            e.Graphics.DrawString(IncCost, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 778, RowLocation, AlignText)

            ' The running totals are added from the values printed in this row and carry over
            ' between pages.
            CostTotal = CostTotal + Cost
            TAXTotal = TAXTotal + Tax
            CostIncTotal = CostIncTotal + IncCost

            RowLocation = RowLocation + 16 : Row = Row + 1

            ' The first page fits 49 rows from y 280, so the last row sits at 280 + 48 × 16 =
            ' 1048. Later pages have no header, so their rows start at y 20 and up to 68 fit.
            If Row >= MaxRows Then
                e.HasMorePages = True
                RowLocation = 20 : MaxRows = 68 : Row = 0 : ReloadPage = False : PageNo = PageNo + 1
                '-------------------------------------------------------------
                If Country <> "United States ($)" Then
                    ' Page numbers are left off for the United States setting; PageNo is raised
                    ' first, so the first page prints as Page 1.
                    e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1080)
                End If

                ' Returning here leaves the reader open, and the next call resumes at label 10
                ' with the following row.
                Exit Sub
            End If
        End While

        ' Every row has been read, so this is the final page and the totals go below its last row.
        Con.Close()

        '-------------------------------------------------------------------------------
        '                               TOTALS
        '-------------------------------------------------------------------------------

        PageNo = PageNo + 1

        If Country <> "United States ($)" Then
            e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1080)
        End If

        ' The totals sit 25 units below where the next row would have gone, right-aligned under
        ' the money columns.
        e.Graphics.DrawString("Totals:", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 400, RowLocation + 25)
        e.Graphics.DrawString(String.Format("{0:c}", CostTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 580, (RowLocation + 25), AlignText)
        e.Graphics.DrawString(String.Format("{0:c}", TAXTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 680, (RowLocation + 25), AlignText)
        e.Graphics.DrawString(String.Format("{0:c}", CostIncTotal), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 778, (RowLocation + 25), AlignText)

        ' State goes back to first-page values so the next print run draws the header again and
        ' counts pages from 1.
        RowLocation = 280 : MaxRows = 49 : PageNo = 0 : Row = 0 : ReloadPage = True

    End Sub

    Private Sub PrnPOList_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrnPOList.EndPrint
        ' A run that ends early (cancelled, or a row failed) leaves the Reader open; it is closed and
        ' the next run starts again at the first page.
        If Reader IsNot Nothing AndAlso Not Reader.IsClosed Then Reader.Close()
        If Con IsNot Nothing Then Con.Close()
        RowLocation = 280 : MaxRows = 49 : PageNo = 0 : Row = 0 : ReloadPage = True
    End Sub

#End Region

#End Region

#Region " Payments "

    ''' <summary>
    ''' Returns at once when there is no total, then scans each character of Restrictions and
    ''' refuses the user with a message when one is K.
    ''' </summary>
    Private Sub BtnPayment_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs)

        If TxtTotal.Text = Nothing Then Exit Sub

        For Each item In Restrictions
            If item = "K" Then MsgBox("Sorry " & Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen") : Exit Sub
        Next

    End Sub

#End Region

#Region " Delete PO "

    ''' <summary>
    ''' An empty Restrictions skips the check; otherwise any character O blocks the delete. After a
    ''' Yes confirmation the PO is deleted, the list is reloaded and the first tab is shown.
    ''' </summary>
    Private Sub BtnDelPO_Click(Byval sender As System.Object, Byval e As System.EventArgs) Handles BtnDelPO.Click

        If Restrictions = "" Then GoTo Skip
        For Each item In Restrictions
            If item = "O" Then MsgBox("Sorry " & Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen") : Exit Sub
        Next

Skip:   Dim Response As MsgBoxResult
        Response = MsgBox("Delete PO " & TxtPONo.Text & "?", MsgBoxStyle.YesNo)
        If Response = MsgBoxResult.No Then
            ' User chose No
        ElseIf Response = MsgBoxResult.Yes Then
            'User chose Yes
            DeletePO()
            Load_POList()
            TcPO.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Deletes the PO identified by POIdNo. When POUpdate is YES, only the header and line records
    ''' are removed and the method jumps to Last. Otherwise the received stock is first taken back
    ''' out for each line, then the header, line and payment records are deleted and the form is
    ''' cleared.
    ''' </summary>
    Public Sub DeletePO()

        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)

        If POUpdate = "YES" Then
            Sql = "DELETE FROM [tbPO] WHERE [ID]=" & POIdNo & ""
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Cmd.ExecuteNonQuery()
            Con.Close()
            Sql = "DELETE FROM [tbPOPart] WHERE [DocumentId]=" & POIdNo & ""
            Cmd = New OleDbCommand(Sql, Con)
            Con.Open()
            Cmd.ExecuteNonQuery()
            Con.Close()
            GoTo Last
        End If

Start:  Dim CheckStock As Integer
        Dim RowIndex As Integer = 0
        ' Rows 0 through RowCount − 2 are visited, which leaves out the grid's last row. For
        ' example, with 4 rows MaxCount is 3, and rows 0, 1 and 2 are processed.
        Dim MaxCount = DtgPODetails.RowCount - 1
        Dim StockControlled = False
        ' One connection stays open for the whole loop of selects and updates.
        Con.Open()

        Do Until RowIndex = MaxCount

            Sql = "SELECT [In Stock], [Stock Controlled] FROM [tbProdDesc] WHERE [Stock Code]=?"
            Cmd = New OleDbCommand(Sql, Con)
            Cmd.Parameters.AddWithValue("@StockCode", "" & DtgPODetails.Item("Stock Code", RowIndex).Value)
            Reader = Cmd.ExecuteReader
            ' A product field that cannot be read does not abort the delete. Both values start
            ' empty for each row, so a failed read never reuses the previous row's values.
            CheckStock = 0
            StockControlled = False
            On Error Resume Next
            If Reader.Read = True Then
                CheckStock = Reader("In Stock")
                StockControlled = Reader("Stock Controlled").ToString
            End If
            On Error GoTo 0
            If CheckStock = Nothing Then CheckStock = "0"

            ' Only stock-controlled products get their received quantity taken back out of In
            ' Stock. For example, In Stock 8 with Received 3 becomes 5.
            If StockControlled = True Then
                CheckStock = CheckStock - DtgPODetails.Item("Received", RowIndex).Value

                Sql = "UPDATE [tbProdDesc] SET [In Stock]=?" & " WHERE [Stock Code]=?"
                Cmd = New OleDbCommand(Sql, Con)
                ' OleDb binds ? placeholders by position, so the In Stock value must be added
                ' before the stock code.
                Cmd.Parameters.AddWithValue("@InStock", CheckStock)
                Cmd.Parameters.AddWithValue("@StockCode", "" & DtgPODetails.Item("Stock Code", RowIndex).Value)
                Cmd.ExecuteNonQuery()
            End If
            RowIndex = RowIndex + 1
        Loop

        Con.Close()
        ' The header, line and payment records are removed in that order, each on its own open and
        ' close, after all stock updates have finished.
        Sql = "DELETE FROM [tbPO] WHERE [ID]=" & POIdNo & ""
        Cmd = New OleDbCommand(Sql, Con)

        Con.Open()
        Cmd.ExecuteNonQuery()
        Con.Close()

        Sql = "DELETE FROM [tbPOPart] WHERE [DocumentId]=" & POIdNo & ""
        Cmd = New OleDbCommand(Sql, Con)

        Con.Open()
        Cmd.ExecuteNonQuery()
        Con.Close()

        Sql = "DELETE FROM [tbPayments] WHERE [POId]=" & POIdNo & ""
        Cmd = New OleDbCommand(Sql, Con)

        Con.Open()
        Cmd.ExecuteNonQuery()
        Con.Close()

        DtgPODetails.Columns.Clear() 'Cleared here to stop update query from working

        ' The form then goes back to its empty, no-PO state: Refresh and New PO are enabled, while
        ' the supplier and PO fields are emptied and the editing buttons are disabled.
        DtgPrePO.DataSource = Nothing
        DtgPrePO.Visible = True

        BtnRefresh.Enabled = True
        BtnNewPO.Enabled = True
        BtnSuppliers.Enabled = True
        BtnSavePO.Enabled = False
        BtnCanSavPO.Enabled = False
        BtnSuppliers.Enabled = False
        BtnAccInfo.Enabled = False
        BtnDelPO.Enabled = False
        TxtSuppAccno.Enabled = False
        TxtSuppAccno.Text = Nothing
        TxtSuppCompName.Text = Nothing
        TxtSuppName.Text = Nothing
        TxtSuppAddress.Text = Nothing
        TxtSuppPostCode.Text = Nothing
        TxtSuppTelephone.Text = Nothing
        TxtSuppFax.Text = Nothing
        TxtSuppEmail.Text = Nothing
        TxtPONotes.Text = Nothing
        TxtPONo.Text = Nothing
        TxtPODate.Text = Nothing
        TxtNetTotal.Text = Nothing
        TxtVAT.Text = Nothing
        TxtTotal.Text = Nothing
        ChkBoxPaid.Checked = False
        ChkBoxReceived.Checked = False
        DtgPODetails.Focus()
' Both branches end here, so the connection is closed whichever path ran.
Last:   If Con.State = ConnectionState.Open Then Con.Close()

    End Sub

#End Region

End Class

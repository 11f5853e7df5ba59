Imports System.Data.OleDb

Partial Public Class FrmPO

    ''' <summary>
    ''' Mono makes a grid's window only when its tab is first shown, and then binds it again and drops
    ''' and re-adds its new row: the headers set on the supplier's earlier POs are lost and RowsRemoved
    ''' works the totals out again from all but the last line. The windows are made here, before any
    ''' PO is loaded.
    ''' </summary>
    Private Sub FrmPO_Load_Grids(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Made As Long = DtgPODetails.Handle.ToInt64 + DtgPrePO.Handle.ToInt64 + DtgPayments.Handle.ToInt64
    End Sub

    ''' <summary>
    ''' Enter in the Item Code column: the line above (Enter has moved down a row) is filled from the
    ''' item with that stock code.
    ''' </summary>
    Public Sub FindByStkCode()
        Dim RowNo As Integer = DtgPODetails.CurrentCell.RowIndex - 1

        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Sql = "SELECT [Stock Code], [Category], [Description], [Cost], [VAT Rate], [In Stock], [Reorder Level] FROM [tbProdDesc] WHERE [Stock Code]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("?", DtgPODetails.Item("Stock Code", RowNo).Value.ToString)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            FillLine(RowNo, Reader("Stock Code"), Reader("Category"), Reader("Description"), Reader("Cost"), Reader("VAT Rate"), Reader("In Stock"), Reader("Reorder Level"))
        Else
            MsgBox("Item code " & DtgPODetails.Item("Stock Code", RowNo).Value.ToString & " not found", MsgBoxStyle.Information)
        End If
        Con.Close()
    End Sub

    ''' <summary>
    ''' Shows and places the panel for the current column: Category opens the category tree,
    ''' Description the item search, the "?" column the item in the stock screen. Then the PO goes
    ''' into edit mode with a fresh line at the bottom (ChangeToEdit).
    ''' </summary>
    Public Sub Show_Panels()
        If DtgPODetails.ReadOnly = True Or DtgPODetails.CurrentCell Is Nothing Then
            Exit Sub
        End If

        Dim Column As Integer = DtgPODetails.CurrentCell.ColumnIndex
        Dim RowNo As Integer = DtgPODetails.CurrentCell.RowIndex
        Dim PnlTop As Integer = 174 + ((RowNo + 1) * DtgPODetails.RowTemplate.Height) - DtgPODetails.VerticalScrollingOffset

        If Column <> 2 And Column <> 3 Then
            PnlCategory.Visible = False
            PnlDescription.Visible = False
        End If

        If Column = 2 Then
            If PnlCategory.Visible = False Then Load_TVcategory()
            PnlDescription.Visible = False
            PnlCategory.Location = New Point(183, PnlTop)
            PnlCategory.Visible = True
            TvCategories.Focus()
        End If

        If Column = 3 Then
            TxtSearchDescription.Text = Nothing
            PnlCategory.Visible = False
            PnlDescription.Location = New Point(283, PnlTop)
            PnlDescription.Visible = True
            TxtSearchDescription.Focus()
        End If

        If Column = 10 And DtgPODetails.Item("Stock Code", RowNo).Value <> Nothing Then
            'Item information in the stock screen
            For Each Letter As Char In "" & Restrictions
                If Letter = "J" Then
                    MsgBox("Sorry " & Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
                    Exit Sub
                End If
            Next
            Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
            Cmd = New OleDbCommand("SELECT [Id] FROM [tbProdDesc] WHERE [Stock Code]=?", Con)
            Cmd.Parameters.AddWithValue("?", DtgPODetails.Item("Stock Code", RowNo).Value.ToString)
            Con.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If Reader.Read Then
                FrmStock.ItemIdNo = Reader("Id")
                FrmStock.StockCode = DtgPODetails.Item("Stock Code", RowNo).Value.ToString
                Dim StockForm As New FrmStock
                StockForm.MdiParent = FrmMain
                StockForm.TcStock.SelectedIndex = 1
                StockForm.Show()
                StockForm.Load_Item()
            End If
            Con.Close()
        End If

        ChangeToEdit()
    End Sub

    ''' <summary>
    ''' Fills PO line RowNo from a stock item, works out its net and -VAT values and the PO totals, and
    ''' colours it as the colour guide shows: orange at or below the re-order level, red out of stock.
    ''' </summary>
    Private Sub FillLine(ByVal RowNo As Integer, ByVal StockCode As Object, ByVal Category As Object, ByVal Description As Object, ByVal ItemCost As Object, ByVal VATRate As Object, ByVal InStock As Object, ByVal ReorderLevel As Object)
        With DtgPODetails.Rows(RowNo)
            .Cells("Stock Code").Value = StockCode.ToString
            .Cells("Category").Value = Category.ToString
            .Cells("Description").Value = Description.ToString
            If Num(.Cells("Quantity").Value) = 0 Then .Cells("Quantity").Value = "1"
            .Cells("Cost").Value = ItemCost.ToString
            If Val(VATRate.ToString) = 1 Then .Cells("VAT Percent").Value = TaxBand1 Else .Cells("VAT Percent").Value = "0"
            .Cells("CostTotal").Value = (Num(.Cells("Quantity").Value) * Num(ItemCost)).ToString
            If Val(.Cells("VAT Percent").Value) = 0 Then
                .Cells("MinusVAT").Value = Num(.Cells("CostTotal").Value) * Val(TaxBand1) / 100
            Else
                .Cells("MinusVAT").Value = 0
            End If
            .DefaultCellStyle.BackColor = DtgPODetails.DefaultCellStyle.BackColor
            If Num(InStock) <= Num(ReorderLevel) Then .DefaultCellStyle.BackColor = Color.DarkOrange
            If Num(InStock) <= 0 Then .DefaultCellStyle.BackColor = Color.FromArgb(242, 87, 49)
        End With
        CalculateDtgGrandTotal()
        GetTotals()
        ItemCountOrdered()
    End Sub

    'A grid or box value as a number; empty is 0, currency text converts in the user's culture
    Private Function Num(ByVal Value As Object) As Double
        If Value Is Nothing OrElse IsDBNull(Value) OrElse Trim(Value.ToString) = "" Then Return 0
        Return CDbl(Value)
    End Function

    Private Sub DtgDescription_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtgDescription.DoubleClick
        'Copy the picked item into the current PO line
        If DtgDescription.CurrentCell Is Nothing Or DtgPODetails.CurrentCell Is Nothing Then Exit Sub
        With DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex)
            FillLine(DtgPODetails.CurrentCell.RowIndex, .Cells("Stock Code").Value, .Cells("Category").Value, .Cells("Description").Value, .Cells("Cost").Value, .Cells("VAT Rate").Value, .Cells("In Stock").Value, .Cells("Reorder Level").Value)
        End With
        PnlDescription.Visible = False
        DtgPODetails.Focus()
    End Sub

    Private Sub DtgDescription_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtgDescription.KeyDown
        'Enter picks the item, Esc closes the list
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            DtgDescription_DoubleClick(sender, e)
        End If
        If e.KeyCode = Keys.Escape Then
            PnlDescription.Visible = False
            DtgPODetails.Focus()
        End If
    End Sub

    Private Sub TxtSuppAccno_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSuppAccno.KeyUp
        'Enter loads the supplier with this account number
        If e.KeyCode <> Keys.Enter Or TxtSuppAccno.ReadOnly = True Then Exit Sub

        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Cmd = New OleDbCommand("SELECT * FROM [tbContacts] WHERE [Account Number]=?", Con)
        Cmd.Parameters.AddWithValue("?", TxtSuppAccno.Text)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then
            ConIDNo = Reader("Id").ToString
            AccNo = Reader("Account Number").ToString
            TxtSuppAccno.Text = AccNo
            TxtSuppCompName.Text = Reader("Company Name").ToString
            TxtSuppName.Text = Reader("Contact Name").ToString
            TxtSuppAddress.Text = Reader("Invoice Address").ToString
            TxtSuppPostCode.Text = Reader("Invoice PostCode").ToString
            TxtSuppTelephone.Text = Reader("Telephone").ToString
            TxtSuppFax.Text = Reader("Fax").ToString
            TxtSuppEmail.Text = Reader("Email Address").ToString
            LblCredLim.Text = String.Format("{0:c}", Num(Reader("Credit Limit")))
            Con.Close()
            YourPrePO()
            CheckCredLim()
            ChangeToEdit()
            DtgPODetails.Focus()
        Else
            Con.Close()
            MsgBox("Account number " & TxtSuppAccno.Text & " not found", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub TimerCredLim_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerCredLim.Tick
        'Flash the account balance while the credit limit is exceeded (CheckCredLim starts and stops this)
        If LblAccBal.ForeColor = Color.Red Then LblAccBal.ForeColor = LblAccBal.BackColor Else LblAccBal.ForeColor = Color.Red
    End Sub

    Private Sub BtnSavePO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSavePO.Click
        If TxtSuppAccno.Text = Nothing Then
            MsgBox("Please select a supplier before saving this PO", MsgBoxStyle.Information)
            Exit Sub
        End If
        SavePO()
    End Sub

    ''' <summary>
    ''' Writes the header to tbPO (a new PO takes [Next PO Number] from tbHouseKeeping) and the lines
    ''' to tbPOPart, as opening a PO reads them back. Stock-controlled items get [In Stock] raised by
    ''' what was received since the PO was loaded (Received less the hidden StoreQty). Empty lines
    ''' are not saved and leave the grid.
    ''' </summary>
    Public Sub SavePO()
        CalculateDtgGrandTotal()
        GetTotals()

        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Con.Open()
        If POIdNo = 0 Then
            Cmd = New OleDbCommand("SELECT [Next PO Number] FROM [tbHouseKeeping]", Con)
            Reader = Cmd.ExecuteReader()
            If Reader.Read Then TxtPONo.Text = Val(Reader(0).ToString)
            Reader.Close()
            Cmd = New OleDbCommand("UPDATE [tbHouseKeeping] SET [Next PO Number]=?", Con)
            Cmd.Parameters.AddWithValue("?", Val(TxtPONo.Text) + 1)
            Cmd.ExecuteNonQuery()
            Sql = "INSERT INTO [tbPO] ([Company Name], [Account Number], [Document Date], [Mailing Address], [Mailing PostCode], [Telephone], [Fax], [Notes], [ContactId], [Cost], [Inc Cost], [Tax], [Printed], [Posted], [Paid], [Part Paid], [Serial Numbers], [Supp InvOrd Number], [Cust Acc Number], [PO Number])" &
                  " VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
        Else
            Sql = "UPDATE [tbPO] SET [Company Name]=?, [Account Number]=?, [Document Date]=?, [Mailing Address]=?, [Mailing PostCode]=?, [Telephone]=?, [Fax]=?, [Notes]=?, [ContactId]=?, [Cost]=?, [Inc Cost]=?, [Tax]=?," &
                  " [Printed]=?, [Posted]=?, [Paid]=?, [Part Paid]=?, [Serial Numbers]=?, [Supp InvOrd Number]=?, [Cust Acc Number]=? WHERE [PO Number]=?"
        End If
        Cmd = New OleDbCommand(Sql, Con)
        For Each Value As Object In New Object() {TxtSuppCompName.Text, TxtSuppAccno.Text, CDate(TxtPODate.Text), TxtSuppAddress.Text, TxtSuppPostCode.Text, TxtSuppTelephone.Text, TxtSuppFax.Text, TxtPONotes.Text, Val("" & ConIDNo),
                                                  Num(TxtNetTotal.Text), Num(TxtTotal.Text), Num(TxtVAT.Text), CInt(ChkBoxPrinted.Checked), CInt(ChkBoxReceived.Checked), CInt(ChkBoxPaid.Text = "Paid"), CInt(ChkBoxPaid.Text = "Part Paid"),
                                                  TxtSerials.Text, TxtSuppInvOrd.Text, TxtCustAccno.Text, Val(TxtPONo.Text)}
            Cmd.Parameters.AddWithValue("?", Value)
        Next
        Cmd.ExecuteNonQuery()

        If POIdNo = 0 Then
            Cmd = New OleDbCommand("SELECT [Id] FROM [tbPO] WHERE [PO Number]=?", Con)
            Cmd.Parameters.AddWithValue("?", Val(TxtPONo.Text))
            Reader = Cmd.ExecuteReader()
            If Reader.Read Then POIdNo = Reader("Id")
            Reader.Close()
        End If

        Cmd = New OleDbCommand("DELETE FROM [tbPOPart] WHERE [DocumentId]=?", Con)
        Cmd.Parameters.AddWithValue("?", POIdNo)
        Cmd.ExecuteNonQuery()

        Dim Unsaved As New List(Of DataGridViewRow)
        For Each Line As DataGridViewRow In DtgPODetails.Rows
            If Line.IsNewRow Then Continue For
            If Line.Cells("Category").Value = "- - Click Here 1st - -" Or "" & Line.Cells("Stock Code").Value & Line.Cells("Category").Value & Line.Cells("Description").Value = "" Then
                Unsaved.Add(Line)
                Continue For
            End If
            Cmd = New OleDbCommand("INSERT INTO [tbPOPart] ([DocumentId], [Stock Code], [Category], [Description], [Quantity], [Received], [Cost], [VAT Percent]) VALUES (?,?,?,?,?,?,?,?)", Con)
            For Each Value As Object In New Object() {POIdNo, "" & Line.Cells("Stock Code").Value, "" & Line.Cells("Category").Value, "" & Line.Cells("Description").Value,
                                                      Num(Line.Cells("Quantity").Value), Num(Line.Cells("Received").Value), Num(Line.Cells("Cost").Value), Num(Line.Cells("VAT Percent").Value)}
                Cmd.Parameters.AddWithValue("?", Value)
            Next
            Cmd.ExecuteNonQuery()

            'Stock received since the PO was loaded
            If Num(Line.Cells("Received").Value) <> Num(Line.Cells("StoreQty").Value) Then
                Cmd = New OleDbCommand("UPDATE [tbProdDesc] SET [In Stock]=[In Stock]+? WHERE [Stock Code]=? AND [Stock Controlled]=-1", Con)
                Cmd.Parameters.AddWithValue("?", Num(Line.Cells("Received").Value) - Num(Line.Cells("StoreQty").Value))
                Cmd.Parameters.AddWithValue("?", "" & Line.Cells("Stock Code").Value)
                Cmd.ExecuteNonQuery()
                Line.Cells("StoreQty").Value = Line.Cells("Received").Value
            End If
        Next
        Con.Close()

        ' No current cell while rows go: Mono's grid otherwise loses its new row for good.
        DtgPODetails.CurrentCell = Nothing
        For Each Line As DataGridViewRow In Unsaved
            DtgPODetails.Rows.Remove(Line)
        Next

        AccNo = TxtSuppAccno.Text
        BtnSavePO.Enabled = False
        BtnCanSavPO.Enabled = False
        BtnPrnPO.Enabled = True
        BtnDelPO.Enabled = True
        BtnLockPO.Enabled = True
        BtnEmailSupp.Enabled = True
        Load_POList()
        YourPrePO()
        CheckCredLim()
        ItemCountOrdered()
        ItemCountReceived()
    End Sub

    Private Sub BtnCanSavPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCanSavPO.Click
        'A saved PO is read back as stored; a new one is dropped
        If POIdNo <> 0 Then
            For Each Line As DataGridViewRow In DtgPOList.Rows
                If Line.Cells("Id").Value = POIdNo Then
                    DtgPOList.CurrentCell = Line.Cells("PO Number")
                    DtgPOList_CellDoubleClick(DtgPOList, Nothing)
                    Exit Sub
                End If
            Next
        End If
        CreateANewPO()
        DtgPODetails.Columns.Clear()
        BtnSavePO.Enabled = False
        BtnCanSavPO.Enabled = False
        TcPO.SelectedIndex = 0
    End Sub

    Private Sub BtnPrnPOList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrnPOList.Click
        'Print the filtered list from its first page
        RowLocation = 280 : MaxRows = 49 : PageNo = 0 : Row = 0 : ReloadPage = True
        PrintDialog1.Document = PrnPOList
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintPreviewDialog1.Document = PrnPOList
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' The US/Canadian PO tax rate: the sum of the three house rates, read afresh each time so that
    ''' it does not grow every time the screen opens.
    ''' </summary>
    Private Function HouseTaxRate() As Double
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Cmd = New OleDbCommand("SELECT [Rate 1], [Rate 2], [Rate 3] FROM [tbHouseKeeping]", Con)
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If Reader.Read Then HouseTaxRate = Val(Reader("Rate 1").ToString) + Val(Reader("Rate 2").ToString) + Val(Reader("Rate 3").ToString)
        Con.Close()
    End Function

End Class

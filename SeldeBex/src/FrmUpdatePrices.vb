' Rewrites the sell prices in tbProdDesc in bulk over an Access Jet connection, then reloads the
' stock grid on FrmStock. The cost button sets each checked rate column (Sell, Sell2, Sell3) to a
' percentage markup on Cost. The sell button raises all three columns by a percentage or, for
' Minus, divides out a VAT rate through PreVAT. Both handlers read every row with a reader and run
' a parameterised UPDATE for each row on that same connection, then clear DTStock before the grid
' is reloaded. PreviousVATAmount is shared state that PreVAT reads and that the Minus branch swaps
' for a moment.
Imports System.Data.OleDb

Public Class FrmUpdatePrices
    ''' <summary>
    ''' Zero makes PreVAT use the rate typed in TxtPercent. A nonzero value is taken as the VAT rate
    ''' already inside the prices, which the Minus branch adds back before removing TaxBand1. The
    ''' sell handler resets it to 0 when it finishes.
    ''' </summary>
    Public PreviousVATAmount As Double = 0

    Private Sub BtnUpdatePricesCost_Click(sender As Object, e As EventArgs) Handles BtnUpdatePricesCost.Click
        ' UPDATE RATE 1
        If ChkBoxSell1.Checked = True Then
            ' A checked rate with an empty markup leaves the whole handler, so later rates are not
            ' updated and the grid is neither refreshed nor the form closed. Rates already written
            ' stay written.
            If TxtSell1.Text = vbNullString Then
                Exit Sub
            Else
                Dim i As Integer
                Dim CurCost As Double
                Dim NewSell1 As Double
                Dim Id As Object

                Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
                Sql = "SELECT [Id], [Cost], [Sell] FROM [tbProdDesc]"
                Cmd = New OleDbCommand(Sql, Con)
                Con.Open()

                ' CloseConnection ties the connection's lifetime to the reader. The UPDATEs below
                ' run on this same connection while the reader is still open.
                Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
                While Reader.Read
                    ' Each pass recomputes from the same row's Cost and markup, so a repeated pass
                    ' writes the same value again.
                    For i = 0 To Reader.FieldCount - 1
                        Id = Reader.Item("Id")
                        CurCost = Reader.Item("Cost")
                        ' The markup text is converted implicitly, so non-numeric input throws.
                        ' Example: Cost 10 with 25 in TxtSell1 gives 10 * 25 / 100 + 10 = 12.5.
                        NewSell1 = CurCost * TxtSell1.Text / 100 + CurCost
                        Sql = "UPDATE [tbProdDesc] SET [Sell]=? WHERE [Id]=?"
                        Cmd = New OleDbCommand(Sql, Con)
                        ' The new price is passed as a string. OleDb parameters bind by position,
                        ' so the price must be added before the Id to match the two ? marks.
                        Cmd.Parameters.AddWithValue("@Sell", CStr(NewSell1))
                        Cmd.Parameters.AddWithValue("@Id", Id)
                        Cmd.ExecuteNonQuery()

                        Sql = "SELECT [Id], [Cost], [Sell] FROM [tbProdDesc]"
                        Cmd = New OleDbCommand(Sql, Con)
                    Next
                End While
                Con.Close()
            End If
        End If

        ' UPDATE RATE 2
        If ChkBoxSell2.Checked = True Then
            ' Same flow as rate 1, but Sell2 is written from Cost and TxtSell2.
            If TxtSell2.Text = vbNullString Then
                Exit Sub
            Else
                Dim i As Integer
                Dim CurCost As Double
                Dim NewSell2 As Double
                Dim Id As Object

                Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
                Sql = "SELECT [Id], [Cost], [Sell2] FROM [tbProdDesc]"
                Cmd = New OleDbCommand(Sql, Con)
                Con.Open()

                Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
                While Reader.Read
                    For i = 0 To Reader.FieldCount - 1
                        Id = Reader.Item("Id")
                        CurCost = Reader.Item("Cost")
                        NewSell2 = CurCost * TxtSell2.Text / 100 + CurCost
                        Sql = "UPDATE [tbProdDesc] SET [Sell2]=? WHERE [Id]=?"
                        Cmd = New OleDbCommand(Sql, Con)
                        Cmd.Parameters.AddWithValue("@Sell2", CStr(NewSell2))
                        Cmd.Parameters.AddWithValue("@Id", Id)
                        Cmd.ExecuteNonQuery()

                        Sql = "SELECT [Id], [Cost], [Sell2] FROM [tbProdDesc]"
                        Cmd = New OleDbCommand(Sql, Con)
                    Next
                End While
                Con.Close()
            End If
        End If

        ' UPDATE RATE 3
        If ChkBoxSell3.Checked = True Then
            ' Same flow as rate 1, but Sell3 is written from Cost and TxtSell3.
            If TxtSell3.Text = vbNullString Then
                Exit Sub
            Else
                Dim i As Integer
                Dim CurCost As Double
                Dim NewSell3 As Double
                Dim Id As Object

                Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
                Sql = "SELECT [Id], [Cost], [Sell3] FROM [tbProdDesc]"
                Cmd = New OleDbCommand(Sql, Con)
                Con.Open()

                Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
                While Reader.Read
                    For i = 0 To Reader.FieldCount - 1
                        Id = Reader.Item("Id")
                        CurCost = Reader.Item("Cost")
                        NewSell3 = CurCost * TxtSell3.Text / 100 + CurCost
                        Sql = "UPDATE [tbProdDesc] SET [Sell3]=? WHERE [Id]=?"
                        Cmd = New OleDbCommand(Sql, Con)
                        Cmd.Parameters.AddWithValue("@Sell3", CStr(NewSell3))
                        Cmd.Parameters.AddWithValue("@Id", Id)
                        Cmd.ExecuteNonQuery()

                        Sql = "SELECT [Id], [Cost], [Sell3] FROM [tbProdDesc]"
                        Cmd = New OleDbCommand(Sql, Con)
                    Next
                End While
                Con.Close()
            End If
        End If

        ' finished update
        DTStockLoaded = "NO"
        ' Clearing DTStock and marking it "NO" discards the cached rows before FrmStock reloads
        ' with the full query below, in description order.
        DTStock.Clear()
        My.Forms.FrmStock.FilterStockBy = "SELECT [Id], [Stock Code], [Description], [Cost], [Sell], [Sell2], [Sell3], [In Stock], [VAT Rate] FROM tbProdDesc ORDER BY [Description] Asc"
        My.Forms.FrmStock.LblCategory.Text = "All products in description order"
        My.Forms.FrmStock.Load_Datagrid()
        MsgBox("Price update complete", vbInformation)
        ' The cost flow ends by closing the form; the sell handler leaves the form open.
        Me.Close()
    End Sub

    ' if previous VAT amount is 0 then use TB setting else use calculated amount
    Function PreVAT()
        ' 1 + rate/100: "20" gives 1.2, "17.5" gives 1.175, "7.5" gives 1.075 and "8.25" gives 1.0825.
        Dim PASplit As Object
        ' The text box value is held as an Object and divided late-bound, so non-numeric text
        ' throws at the division.
        If PreviousVATAmount = 0 Then
            PASplit = TxtPercent.Text
        Else
            PASplit = PreviousVATAmount
        End If
        Return 1 + PASplit / 100
    End Function

    ''' <summary>
    ''' Adjusts all three sell columns of every row whose VAT Rate is nonzero. Plus raises each
    ''' column by TxtPercent percent. Minus divides out VAT, either at the TxtPercent rate or, when
    ''' PreviousVATAmount is set, by first adding that rate back and then removing TaxBand1. Each
    ''' value is rounded to two places and [3DP] is set to '0'.
    ''' </summary>
    Private Sub BtnUpdatePricesSell_Click(sender As Object, e As EventArgs) Handles BtnUpdatePricesSell.Click
        Dim i As Integer
        Dim Id As Integer = 0
        Dim Sell As Double = 0 ' adjusted
        Dim Sell2 As Double = 0 ' adjusted
        Dim Sell3 As Double = 0 ' adjusted
        i = 0

        If TxtPercent.Text = vbNullString Then
            MsgBox("Please enter percentage amount", vbInformation)
            Exit Sub
        End If

        ' Any selection other than "Minus" is treated as adding the percentage.
        If CmbBoxSum.Text = vbNullString Or CmbBoxSum.Text = "Select" Then
            MsgBox("Please select + or -", vbInformation)
            Exit Sub
        End If

        ' VAT Rate is read only for the skip test; Id and the three sell columns are read for each
        ' row.
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Sql = "SELECT [Id], [Sell], [Sell2], [Sell3], [VAT Rate] FROM [tbProdDesc]"
        Cmd = New OleDbCommand(Sql, Con)

        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        While Reader.Read

            Dim OldVat As Object
            For i = 0 To Reader.FieldCount - 1

                Id = Reader.Item("Id")
                Sell = Reader.Item("Sell")
                Sell2 = Reader.Item("Sell2")
                Sell3 = Reader.Item("Sell3")

                ' A row with a zero VAT Rate leaves the inner loop before any update, so neither
                ' Plus nor Minus changes its prices.
                If Reader.Item("VAT Rate") = 0 Then
                    Exit For
                End If

                If CmbBoxSum.Text = "Minus" Then
                    If PreviousVATAmount = 0 Then
                        ' Example: 12 with 20 in TxtPercent gives 12 / 1.2 = 10.
                        Sell = Double.Parse(Sell / PreVAT())
                        Sell2 = Double.Parse(Sell2 / PreVAT())
                        Sell3 = Double.Parse(Sell3 / PreVAT())
                    Else
                        ' OldVat saves the prior rate because PreVAT only reads PreviousVATAmount.
                        ' The field is set to TaxBand1 for one division and restored before the
                        ' next column, so every column uses the same pair of rates. Example with a
                        ' prior rate of 15 and TaxBand1 at 20: 10 becomes 11.5, then 11.5 / 1.2 =
                        ' 9.5833, stored as 9.58. If TaxBand1 is 0, PreVAT falls back to
                        ' TxtPercent.
                        OldVat = PreviousVATAmount ' keep previous VAT rate
                        Sell = Double.Parse((Sell * PreviousVATAmount) / 100 + Sell) ' adds back previous VAT
                        PreviousVATAmount = TaxBand1
                        Sell = Double.Parse(Sell / PreVAT()) ' removes VAT at first tax band
                        PreviousVATAmount = OldVat

                        Sell2 = Double.Parse((Sell2 * PreviousVATAmount) / 100 + Sell2)
                        PreviousVATAmount = TaxBand1
                        Sell2 = Double.Parse(Sell2 / PreVAT())
                        PreviousVATAmount = OldVat

                        Sell3 = Double.Parse((Sell3 * PreviousVATAmount) / 100 + Sell3)
                        PreviousVATAmount = TaxBand1
                        Sell3 = Double.Parse(Sell3 / PreVAT())
                        PreviousVATAmount = OldVat
                    End If

                    ' FormatNumber rounds to two decimal places and passes the price as a string.
                    ' Each column write also resets [3DP] to '0'.
                    Sql = "UPDATE [tbProdDesc] SET [3DP]='0', [Sell]=? WHERE [Id]=?"
                    Cmd = New OleDbCommand(Sql, Con)
                    Cmd.Parameters.AddWithValue("@Sell", FormatNumber(Sell, 2))
                    Cmd.Parameters.AddWithValue("@Id", Id)
                    Cmd.ExecuteNonQuery()

                    Sql = "UPDATE [tbProdDesc] SET [3DP]='0', [Sell2]=? WHERE [Id]=?"
                    Cmd = New OleDbCommand(Sql, Con)
                    Cmd.Parameters.AddWithValue("@Sell2", FormatNumber(Sell2, 2))
                    Cmd.Parameters.AddWithValue("@Id", Id)
                    Cmd.ExecuteNonQuery()

                    Sql = "UPDATE [tbProdDesc] SET [3DP]='0', [Sell3]=? WHERE [Id]=?"
                    Cmd = New OleDbCommand(Sql, Con)
                    Cmd.Parameters.AddWithValue("@Sell3", FormatNumber(Sell3, 2))
                    Cmd.Parameters.AddWithValue("@Id", Id)
                    Cmd.ExecuteNonQuery()

                Else
                    ' Example: 10 with 5 in TxtPercent gives 10 * 5 / 100 + 10 = 10.5, stored as
                    ' 10.50.
                    Sell = Double.Parse(Sell * TxtPercent.Text / 100 + Sell)
                    Sell2 = Double.Parse(Sell2 * TxtPercent.Text / 100 + Sell2)
                    Sell3 = Double.Parse(Sell3 * TxtPercent.Text / 100 + Sell3)

                    ' normal +'d calculation %
                    Sql = "UPDATE [tbProdDesc] SET [3DP]='0', [Sell]=? WHERE [Id]=?"
                    Cmd = New OleDbCommand(Sql, Con)
                    Cmd.Parameters.AddWithValue("@Sell", FormatNumber(Sell, 2))
                    Cmd.Parameters.AddWithValue("@Id", Id)
                    Cmd.ExecuteNonQuery()

                    Sql = "UPDATE [tbProdDesc] SET [3DP]='0', [Sell2]=? WHERE [Id]=?"
                    Cmd = New OleDbCommand(Sql, Con)
                    Cmd.Parameters.AddWithValue("@Sell2", FormatNumber(Sell2, 2))
                    Cmd.Parameters.AddWithValue("@Id", Id)
                    Cmd.ExecuteNonQuery()

                    Sql = "UPDATE [tbProdDesc] SET [3DP]='0', [Sell3]=? WHERE [Id]=?"
                    Cmd = New OleDbCommand(Sql, Con)
                    Cmd.Parameters.AddWithValue("@Sell3", FormatNumber(Sell3, 2))
                    Cmd.Parameters.AddWithValue("@Id", Id)
                    Cmd.ExecuteNonQuery()
                End If

                Sql = "SELECT [Id], [Sell], [Sell2], [Sell3] FROM [tbProdDesc]"
                Cmd = New OleDbCommand(Sql, Con)
            Next
        End While
        Con.Close()

        ' finished update
        DTStockLoaded = "NO"
        DTStock.Clear()
        My.Forms.FrmStock.FilterStockBy = "SELECT [Id], [Stock Code], [Description], [Cost], [Sell], [Sell2], [Sell3], [In Stock], [VAT Rate] FROM tbProdDesc ORDER BY [Description] Asc"
        My.Forms.FrmStock.LblCategory.Text = "All products in description order"
        My.Forms.FrmStock.Load_Datagrid()
        MsgBox("Price update complete", vbInformation)
        ' The reset makes the next run use TxtPercent again unless PreviousVATAmount is set anew.
        PreviousVATAmount = 0
    End Sub

End Class

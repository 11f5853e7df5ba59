Imports ATSMS.Network
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Runtime.InteropServices.Marshal
Partial Public Class FrmInvoice
  Inherits System.Windows.Forms.Form

  Sub Show_Panels()
    'Use this to show the relevant panel and position it.
    If DtgInvDetails.ReadOnly = True Then
      Exit Sub
    End If

    Dim Column As Object = DtgInvDetails.CurrentCell.ColumnIndex
    Dim Row As Object = DtgInvDetails.CurrentCell.RowIndex

    Dim PnlLocation As Point

    If Column <> "2" And Column <> "3" Then
      PnlCategory.Visible = False
      PnlDescription.Visible = False
    End If

    If Column = "2" Then
      If PnlCategory.Visible = True Then
        PnlLocation = New System.Drawing.Point(143, 191 + (Row * 17) - DtgInvDetails.VerticalScrollingOffset)
        PnlCategory.Location = PnlLocation
        TvCategories.Focus()
      Else
        Load_TVcategory()
        PnlDescription.Visible = False
        PnlLocation = New System.Drawing.Point(143, 191 + (Row * 17) - DtgInvDetails.VerticalScrollingOffset)
        PnlCategory.Location = PnlLocation
        PnlCategory.Visible = True
        TvCategories.Focus()
      End If
    End If

    If Column = "3" Then

      Load_DtgDescription()

      TxtSearchDescription.Text = vbNullString

      PnlLocation = New System.Drawing.Point(143, 191 + (Row * 17) - DtgInvDetails.VerticalScrollingOffset)
      PnlDescription.Location = PnlLocation

      PnlDescription.Visible = True
      PnlCategory.Visible = False
      DtgDescription.Focus()
    End If


    If Column = "15" Then
      'Opens the Stock screen so that information can be edited in the Item Screen.
      On Error Resume Next

      'A bug was introduced in version 2.2.5.6 July 2013, the stock code is duplicated when deleting/inserting columns
      'to temporarily limit opening an item from the wrong screen, a check was added to see if the
      'Stock Item selected is in the Description Table, this means that if any other columns text is selected
      'except for the Stock Code Column, the Stock Code Column value will be null as it was not assigned one.
      Dim objcell As DataGridViewCell
      objcell = DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).Cells("Stock Code")

      If objcell.Value = Nothing Then
        Exit Sub
      End If

      Sql = "SELECT [Id] FROM [tbProdDesc] WHERE [Stock Code]=?"
      Cmd = New OleDbCommand(Sql, Con)
      Cmd.Parameters.AddWithValue("@StockCode", Convert.ToString(DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).Cells("Stock Code").Value))
      Con.Open()
      Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
      If Reader.Read Then
        FrmStock.ItemIdNo = Reader("Id").ToString()
      End If
      Con.Close()
      FrmStock.StockCode = DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).Cells("Stock Code").Value

      If Restrictions = "" Then
      Else

        For Each c As Char In Restrictions
          If c = "J" Then
            MsgBox("Sorry " & Username & ". Insufficient Privileges.", MsgBoxStyle.Information, "Restricted Screen")
            Exit Sub
          End If
        Next
      End If

      Dim FrmSto As New FrmStock
      FrmSto.MdiParent = FrmMain
      FrmSto.TcStock.SelectedIndex = 1
      FrmSto.Load_Item()
      FrmSto.Show()

      PnlDescription.Visible = False
      DtgInvDetails.Focus()

    End If

    If Column = "16" Then

      On Error Resume Next

      If TxtCustAccno.Text = vbNullString Then
        Exit Sub
      End If

      Dim objcell As DataGridViewCell
      objcell = DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).Cells("Stock Code")
      If objcell.Value = Nothing Then
        Exit Sub
      End If

      Dim Rc As Integer = 0
      Dim RowCount As Integer = DtgPreInv.RowCount
      Dim Sale As Double = 0.0
      If TxtInvNo.Text = vbNullString Then
        Rc = 0
      Else
        Rc = 1
      End If
      Dim InvNo As Integer
      Dim InvDate As String
      Dim StCode As String
      Dim DocID As Integer

      While Rc <> RowCount

        DocID = DtgPreInv.Rows(Rc).Cells("Id").Value

        StCode = DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).Cells("Stock Code").Value

        If DtgPreInv.RowCount = 0 Then
          Exit Sub
        End If
        Sql = "SELECT [Sell], [VAT Percent] FROM [tbInvoicePart] WHERE [DocumentId]=" & DocID & " AND [Stock Code]=?"
        Cmd = New OleDbCommand(Sql, Con)
        Cmd.Parameters.AddWithValue("@StockCode", If(StCode, ""))
        Con.Open()
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        While Reader.Read
          Sale = Reader("Sell").ToString()
        End While
        Con.Close()
        If Sale <> 0.0 Then Exit While
        Rc += 1

      End While

      InvNo = DtgPreInv.Rows(Rc).Cells("Invoice Number").Value
      InvDate = DtgPreInv.Rows(Rc).Cells("Document Date").Value

      If InvNo = 0 Then
        MsgBox("This customer does not appear to have purchased this item before.", MsgBoxStyle.Information)
      Else
        MsgBox("Previous 'Unit' sell price was " & String.Format("{0:c}", Sale) & " on invoice number " & InvNo & " dated " & InvDate & ".", MsgBoxStyle.Information)
      End If


    Else
      On Error Resume Next

      If DtgInvDetails.Rows(DtgInvDetails.Rows.Count - 2).Cells("Sell").Value = "0.00" Then
        Exit Sub
      End If

      BtnPrnInv.Enabled = False
      BtnDelInv.Enabled = False
      BtnPostInv.Enabled = False
      BtnRefund.Enabled = False
      BtnSaveInv.Enabled = True
      BtnCanSavInv.Enabled = True
      BtnCustomers.Enabled = True

      'To provide immediate visual feedback to the user, and allow them to rapidly enter all information for a single invoice
      'click on the item in the Pre-Invoice Datagrid, zero the fields, and add a row to the viewable
      'invoice part grid,
      Dim myArray() As String = New String() {"", "", "", "", "1", "0.00", "0.00", "0.00", "0.00", "0.00", "0.00"}

      With Me.DtgInvDetails
        .Rows.Add(myArray)
      End With
    End If

  End Sub

  Private Sub DtgDescription_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtgDescription.DoubleClick
    On Error Resume Next

    'Make sure the price and cost that will be used for this item are numbers before filling the invoice line
    Dim PriceCol As String = "Sell"
    If CmbBoxBand.SelectedIndex = 1 Then PriceCol = "Sell2"
    If CmbBoxBand.SelectedIndex = 2 Then PriceCol = "Sell3"
    If CmbBoxBand.SelectedIndex = 0 And DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Special Offer").Value.ToString Then
      PriceCol = "Sell2"
    End If
    If Not IsNumeric(DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells(PriceCol).Value) Or Not IsNumeric(DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Cost").Value) Then
      MsgBox("The sell price or cost for this item is missing or is not a number.", MsgBoxStyle.Exclamation)
      Exit Sub
    End If

    'Open Selected Description from Datagridview
    With DtgInvDetails
      .Item("Stock Code", DtgInvDetails.CurrentCell.RowIndex).Value = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Stock Code").Value.ToString
      .Item("Category", DtgInvDetails.CurrentCell.RowIndex).Value = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Category").Value.ToString
      .Item("Description", DtgInvDetails.CurrentCell.RowIndex).Value = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Description").Value.ToString
      .Item("Location", DtgInvDetails.CurrentCell.RowIndex).Value = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Location").Value.ToString
      .Item("Weight", DtgInvDetails.CurrentCell.RowIndex).Value = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Weight").Value.ToString
      If CmbBoxBand.SelectedIndex = 0 Then .Item("Sell", DtgInvDetails.CurrentCell.RowIndex).Value = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Sell").Value.ToString
      If CmbBoxBand.SelectedIndex = 0 Then .Item("SellTotal", DtgInvDetails.CurrentCell.RowIndex).Value = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Sell").Value.ToString
      If CmbBoxBand.SelectedIndex = 1 Then .Item("Sell", DtgInvDetails.CurrentCell.RowIndex).Value = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Sell2").Value.ToString
      If CmbBoxBand.SelectedIndex = 1 Then .Item("SellTotal", DtgInvDetails.CurrentCell.RowIndex).Value = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Sell2").Value.ToString
      If CmbBoxBand.SelectedIndex = 2 Then .Item("Sell", DtgInvDetails.CurrentCell.RowIndex).Value = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Sell3").Value.ToString
      If CmbBoxBand.SelectedIndex = 2 Then .Item("SellTotal", DtgInvDetails.CurrentCell.RowIndex).Value = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Sell3").Value.ToString

      If CmbBoxBand.SelectedIndex = 0 And DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Special Offer").Value.ToString Then
        CmbBoxBand.SelectedIndex = 1
        DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).DefaultCellStyle.BackColor = Color.GreenYellow
        MsgBox("This item is on Sale or Special Offer" & vbNewLine & "This item will be sold using the '" & CmbBoxBand.Text & "' Sales Rate.", MsgBoxStyle.Information)

        .Item("Sell", DtgInvDetails.CurrentCell.RowIndex).Value = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Sell2").Value.ToString
        .Item("SellTotal", DtgInvDetails.CurrentCell.RowIndex).Value = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Sell2").Value.ToString
        CmbBoxBand.SelectedIndex = 0
      Else
        DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).DefaultCellStyle.BackColor = Color.PowderBlue
      End If

      .Item("Quantity", DtgInvDetails.CurrentCell.RowIndex).Value = "1"
      .Item("Cost", DtgInvDetails.CurrentCell.RowIndex).Value = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Cost").Value.ToString

      .Item("CostTotal", DtgInvDetails.CurrentCell.RowIndex).Value = DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Cost").Value.ToString
    End With

    'Set Cash Discount to 0.00 as no discount applies if selling item at a sales rate. However if
    'a discount is given when selling an item with a sale rate then the rate will need to be applied.

    TxtDiscPercent.Text = 0.0
    TxtDiscount.Text = String.Format("{0:c}", 0.0)

    'Next Check for stock level and reorder point and alter background colour with a warning.
    If DtgDescription.Item("In Stock", DtgDescription.CurrentCell.RowIndex).Value <= DtgDescription.Item("Reorder Level", DtgDescription.CurrentCell.RowIndex).Value Then
      DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).DefaultCellStyle.BackColor = Color.DarkOrange
    End If

    'Check to see if the item is an assembly and colour it pink
    If DtgDescription.Item("Link ID 1", DtgDescription.CurrentCell.RowIndex).Value.ToString <> vbNullString Then
      DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).DefaultCellStyle.BackColor = Color.FromArgb(250, 201, 242)
    End If
    'Similarly, if item level is 0 or less change colour to red.
    If DtgDescription.Item("In Stock", DtgDescription.CurrentCell.RowIndex).Value <= 0 Or DtgDescription.Item("In Stock", DtgDescription.CurrentCell.RowIndex).Value = vbNullString Then
      DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).DefaultCellStyle.BackColor = Color.FromArgb(242, 87, 49)
    End If


    If DtgDescription.Item("VAT Rate", DtgDescription.CurrentCell.RowIndex).Value = 1 Then
      DtgInvDetails.Item("VAT Percent", DtgInvDetails.CurrentCell.RowIndex).Value = Settings.TaxBand1
    Else
      DtgInvDetails.Item("VAT Percent", DtgInvDetails.CurrentCell.RowIndex).Value = "0"
    End If
    'Now check to see if the customer is tax exempt and set the VAT rate value to zero if they are
    If TAXExempt = True Then
      DtgInvDetails.Item("VAT Percent", DtgInvDetails.CurrentCell.RowIndex).Value = "0"
    End If

    'Check for VAT rate and calculate accordingly
    If DtgInvDetails.Item("VAT Percent", DtgInvDetails.CurrentCell.RowIndex).Value = "0" Then    'If Item has no VAT added, set it equal to the Sell price.
      DtgInvDetails.Item("IncVAT", DtgInvDetails.CurrentCell.RowIndex).Value = DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).Cells("Sell").Value.ToString
      DtgInvDetails.Item("CostVAT", DtgInvDetails.CurrentCell.RowIndex).Value = DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).Cells("Cost").Value.ToString
    Else    ' VAT Percent calculations

      DtgInvDetails.Item("IncVAT", DtgInvDetails.CurrentCell.RowIndex).Value = FormatNumber((((CDbl(DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).Cells("Sell").Value.ToString) * Settings.TaxBand1) / 100) + CDbl(DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).Cells("Sell").Value.ToString)), 2)
      DtgInvDetails.Item("CostVAT", DtgInvDetails.CurrentCell.RowIndex).Value = FormatNumber((((CDbl(DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).Cells("Cost").Value.ToString) * Settings.TaxBand1) / 100) + CDbl(DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).Cells("Cost").Value.ToString)), 2)
    End If


    If Settings.UsePoleDisplay = True Then
      Dim SerialPort As System.IO.Ports.SerialPort

      If Settings.EPoSCOMName = vbNullString Or Settings.EPoSCOMName = "None" Then
      Else
        'Code for EPoS Pole Display.
        Dim SerialOut As String
        Dim I As Integer
        Dim StrLen As Integer
        SerialOut = Microsoft.VisualBasic.Left(Convert.ToString(DtgDescription.Rows(DtgDescription.CurrentCell.RowIndex).Cells("Description").Value), 21)
        StrLen = SerialOut.Length
        If SerialOut.Length < StrLen Then
        Else
          For I = StrLen To 1 Step -1
            If SerialOut.EndsWith(" ") Then
              SerialOut = Microsoft.VisualBasic.Left(SerialOut, StrLen - 1)
              StrLen -= 1
            Else
              Exit For
            End If
          Next
          SerialOut = Microsoft.VisualBasic.Left(SerialOut, StrLen)
        End If

        Dim ItemLen As Integer = Len(DtgInvDetails.Item("IncVAT", DtgInvDetails.CurrentCell.RowIndex).Value)
        Dim Spaces As Object = Nothing
        Dim Q1 As Integer
        For Q1 = 1 To 20 - ItemLen - 1
          Spaces = Spaces & " "
        Next

        SerialPort = Settings.EPoSCOMPort
        SerialPort.Open()

        SerialPort.Write(Chr(12))
        SerialPort.Write(Chr(27) & "=" & Chr(2) & SerialOut & vbNewLine)
        SerialPort.Write(Chr(27) & Chr(31) & Chr(13) & Chr(2) & Spaces & "#" & DtgInvDetails.Item("IncVAT", DtgInvDetails.CurrentCell.RowIndex).Value & vbNewLine)
        SerialPort.Close()
        SerialPort = Nothing

      End If

    End If

    PnlDescription.Visible = False
    DtgInvDetails.Focus()


    Dim FirstVal As Object = DtgInvDetails.Item("Quantity", DtgInvDetails.CurrentCell.RowIndex).Value
    Dim SecondVal As Object = DtgInvDetails.Item("Sell", DtgInvDetails.CurrentCell.RowIndex).Value


    DtgInvDetails.Item("SellTotal", DtgInvDetails.CurrentCell.RowIndex).Value = FirstVal * SecondVal

    If DtgInvDetails.Item("VAT Percent", DtgInvDetails.CurrentCell.RowIndex).Value = 0 Then
      DtgInvDetails.Item("MinusVAT", DtgInvDetails.CurrentCell.RowIndex).Value = (CDbl(DtgInvDetails.Rows(DtgInvDetails.CurrentCell.RowIndex).Cells("SellTotal").Value.ToString) * Settings.TaxBand1) / 100
    Else
      DtgInvDetails.Item("MinusVAT", DtgInvDetails.CurrentCell.RowIndex).Value = 0
    End If

    CalculateDtgGrandTotal()


    'Get Totals for Document
    GetTotals()


  End Sub

End Class

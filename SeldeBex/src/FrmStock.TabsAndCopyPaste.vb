' Handles tab changes on the stock form and the clipboard menu of the item-specs box. With a stock
' code present, a tab change resets the statistic labels and linked items, then loads the chosen
' tab's data: item statistics, linked items, or a barcode preview drawn with margins from the
' housekeeping table. The barcode path reuses the shared Settings connection, command and reader
' fields, overwriting whatever they held. Copy and paste move the specs text through the system
' clipboard, and a mouse-down check enables Paste only when text is available.
Option Explicit On
Option Infer Off
Option Strict On
Imports System.Data.OleDb

Partial Public Class FrmStock
    Inherits System.Windows.Forms.Form

    Private Sub TcStock_Click(sender As System.Object, e As System.EventArgs) Handles TcStock.Click

        ' Nothing is reset or loaded while no stock item is shown.
        If TxtStockCode.Text = vbNullString Then
            Exit Sub
        End If

        ' Cleared on every tab change so figures from a previous item never linger.
        LblSoldCnt.Text = "-"
        LblSoldNet.Text = "-"
        LblLastInv.Text = "-"
        LblAvSellPrice.Text = "-"
        LblCostCnt.Text = "-"
        LblCostNet.Text = "-"
        LblLastPO.Text = "-"
        LblAvCostPrice.Text = "-"
        LblRtnCnt.Text = "-"
        LblRtnNet.Text = "-"
        LblLastRMA.Text = "-"
        LblAvRtnPrice.Text = "-"

        Call ClearLinkedItems()

        If TcStock.SelectedIndex = 2 Then

            If TxtStockCode.Text = vbNullString Then
                Exit Sub
            End If

            BtnPrintItemStats.Enabled = True
            BtnSearchItemByDate.Enabled = True
            ChkBoxDate.Enabled = True

            Call GetCompleteItemStat()

        End If

        If TcStock.SelectedIndex = 3 Then

            Call Load_Link_Items()

        End If

        If TcStock.SelectedIndex = 4 Then

            If TxtBarcode.Text = vbNullString Then
                PicBoxBarcode.Image = Nothing
                Exit Sub
            End If

            ' Only the first row of tbHouseKeeping is read; the reader closes the connection when
            ' it closes, and the Finally closes it again on any path.
            Settings.Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Settings.Database)
            Settings.Sql = "SELECT [BCTopMargin], [BCLeftMargin] FROM [tbHouseKeeping]"
            Settings.Cmd = New OleDbCommand(Settings.Sql, Settings.Con)

            Settings.Con.Open()
            Try

            Settings.Reader = Settings.Cmd.ExecuteReader(CommandBehavior.CloseConnection)

            If Settings.Reader.Read() Then

                CmbBoxTopMargin.Text = Settings.Reader.Item("BCTopMargin").ToString
                ' Blank margins default to 0 so the combo boxes always hold a number.
                If CmbBoxTopMargin.Text = vbNullString Then CmbBoxTopMargin.Text = CStr(0)
                CmbBoxLeftMargin.Text = Settings.Reader.Item("BCLeftMargin").ToString
                If CmbBoxLeftMargin.Text = vbNullString Then CmbBoxLeftMargin.Text = CStr(0)

                Settings.Con.Close()

                Try
                    ' Draws inside a 10-pixel border on each side: a 200 by 100 picture box gives
                    ' a 180 by 80 barcode starting at (10, 10). Drawing errors are shown in a
                    ' message box instead of ending the handler.
                    Call PrintEANBarCode(TxtBarcode.Text, PicBoxBarcode, 10, 10, PicBoxBarcode.Width - 20, PicBoxBarcode.Height - 20, Nothing)
                Catch
                    MsgBox(Err.Description, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, Application.ProductName)
                End Try

            End If
            Finally
                Settings.Con.Close()
            End Try

        End If

    End Sub

    Private Sub TSMICopy_Click(sender As System.Object, e As System.EventArgs) Handles TSMICopy.Click
        ' Passing True keeps the copied text on the clipboard after the application exits.
        Clipboard.SetDataObject(RTBItemSpecs.Text, True)
    End Sub

    Private Sub TSMIPaste_Click(sender As System.Object, e As System.EventArgs) Handles TSMIPaste.Click
        Dim ClipDataFmt As IDataObject
        ClipDataFmt = Clipboard.GetDataObject
        ' Replaces the whole specs text rather than inserting at the caret, then switches the
        ' buttons to their save state so the change can be stored.
        RTBItemSpecs.Text = CStr(ClipDataFmt.GetData(DataFormats.Text))
        ResetButtonsToSave()
    End Sub

    Private Sub RTBItemSpecs_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles RTBItemSpecs.MouseDown
        Dim ClipDataFmt As IDataObject
        ClipDataFmt = Clipboard.GetDataObject
        ' Mono gives no data object at all while the clipboard is empty.
        If ClipDataFmt Is Nothing OrElse ClipDataFmt.GetData(DataFormats.Text) Is Nothing Then
            ' Evaluated on each mouse-down, so the Paste item reflects the clipboard by the time
            ' the context menu opens.
            TSMIPaste.Enabled = False
        Else
            TSMIPaste.Enabled = True
        End If
    End Sub

    Private Sub TxtSell1Inc_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtSell1Inc.TextChanged

    End Sub
End Class

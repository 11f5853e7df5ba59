' Adds spacer rows to the PO details grid, and sets how many purchase orders the PO list shows.
' The count is saved to settings and built into the query that Load_POList runs.
Imports System.Windows.Forms.ToolTip
Imports System.Drawing.Printing

Partial Public Class FrmPO
    Inherits System.Windows.Forms.Form

    Private Sub BtnTextSpace_Click(sender As Object, e As EventArgs) Handles BtnTextSpace.Click
        On Error Resume Next
        Dim myString() As String = {"0", "BLANK", "BLANK LINE", " ", "1", "0.00", "0.00", "0.00", "0.00", "0.00", "0.00"} 'Qty, Items, Description, List cost, cost(=listcost/vatrate), vatrate,val(=cost*qty),VAT Amt
        Dim myString2() As String = {"", "", "", "", "1", "0.00", "0.00", "0.00", "0.00", "0.00", "0.00"}
        Dim r As Integer
        ' r keeps the row count from before any removal below.
        r = DtgPODetails.RowCount

        ' An empty grid gets no rows added.
        If DtgPODetails.RowCount = 0 Then Exit Sub

        ' The placeholder prompt row is removed before the blank rows are added.
        If DtgPODetails("Category", 0).Value = "- - Click Here 1st - -" Then DtgPODetails.Rows.RemoveAt(0)
        ' Drops row r - 2 when its VAT Percent is empty and Cost is "0.00" (the empty line at the
        ' bottom); with one row the index is -1 and this line is skipped.
        If DtgPODetails("VAT Percent", r - 2).Value = Nothing And DtgPODetails("Cost", r - 2).Value = "0.00" Then DtgPODetails.Rows.RemoveAt(r - 2)

        With DtgPODetails.Rows
            ' The empty row goes in first and the "BLANK" row second, so both end up at the bottom
            ' in that order.
            .Add(myString2)
            .Add(myString)
        End With

    End Sub

    Private Sub CmbBoxViewList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbBoxViewList.SelectedIndexChanged
        On Error Resume Next
        If CmbBoxViewList.Text = "All POs" Then
            ' "All POs" uses 1000000000 as the TOP value, which in practice shows every PO.
            ShowResultsX = 1000000000
            ' Each setting is deleted and then inserted, so it is replaced rather than duplicated.
            Settings.DeleteSettingsLine("PO Results X = ")
            Settings.InsertSettingsLine("PO Results X = " & ShowResultsX)
            Settings.DeleteSettingsLine("PO Results Text = ")
            Settings.InsertSettingsLine("PO Results Text = " & CmbBoxViewList.Text)
        Else
            ' For example, "Last 50" gives 50.
            ShowResultsX = CInt(Replace(CmbBoxViewList.Text, "Last ", ""))
            Settings.DeleteSettingsLine("PO Results X = ")
            Settings.InsertSettingsLine("PO Results X = " & ShowResultsX)
            Settings.DeleteSettingsLine("PO Results Text = ")
            Settings.InsertSettingsLine("PO Results Text = " & CmbBoxViewList.Text)
        End If
        ' FilterPOBy must be set before Load_POList is called; the newest PO numbers come first.
        FilterPOBy = "SELECT TOP " & ShowResultsX & " [Id], [PO Number], [Company Name], [Document Date], [Cost], [Inc Cost], [Printed], [Posted], [Paid], [Account Number], [Tax] FROM [tbPO] ORDER BY [PO Number] DESC"
        Load_POList()
    End Sub

End Class

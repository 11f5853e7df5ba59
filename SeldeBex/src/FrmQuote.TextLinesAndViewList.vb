Partial Public Class FrmQuote
    Inherits System.Windows.Forms.Form

    'Insert a line of manual text followed by a blank line
    Private Sub BtnFFText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFFText.Click
        ' Any failing statement below is skipped silently and the handler carries on with the next
        ' one.
        On Error Resume Next
        Dim RowToAddTXT() As String
        Dim BlankLine() As String

        'Get the number of rows
        Dim RowNumber As Integer
        RowNumber = DtgQuoDetails.RowCount
        'If there are no rows, get out
        If DtgQuoDetails.RowCount = 0 Then Exit Sub

        Dim Txt As Object = InputBox("Enter item description less than 55 characters.", "New item line description")
        ' InputBox returns an empty string on Cancel, so cancelling adds nothing.
        If Txt.Length = 0 Then Exit Sub

        If DtgQuoDetails.Item("Category", 0).Value = "- - Click Here 1st - -" Then
            'Get rid of the PLEASE CLICK HERE
            DtgQuoDetails.Rows.RemoveAt(0)
        ElseIf DtgQuoDetails.Item("VAT Percent", RowNumber - 2).Value = Nothing And DtgQuoDetails.Item("Sell", RowNumber - 2).Value = "0.00" Then
            'Get rid of the extra line
            DtgQuoDetails.Rows.RemoveAt(RowNumber - 2)
        End If

        ' The eleven values follow the grid's column order. The text is cut to 55 characters, so a
        ' 70-character entry keeps only its first 55.
        RowToAddTXT = New String() {"0", "BLANK", "MANUAL TEXT", "" & Strings.Left(Txt, 55) & "", "1", "0.00", "0.00", "0.00", "0.00", "0.00", "0.00"}
        ' This trailing spacer has an empty VAT Percent and a Sell of "0.00", which is what the
        ' ElseIf above matches. The next insert removes it first, so only one spacer stays at the
        ' end.
        BlankLine = New String() {"", "", "", "", "1", "0.00", "0.00", "0.00", "0.00", "0.00", "0.00"}
        With DtgQuoDetails.Rows
            .Add(RowToAddTXT)
            .Add(BlankLine)
        End With
    End Sub

    'Allow a simple blank line
    Private Sub BtnTextSpace_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnTextSpace.Click
        On Error Resume Next
        Dim BlankLine() As String
        Dim RowToAddTXT() As String

        'Get the number of rows
        Dim RowNumber As Integer
        RowNumber = DtgQuoDetails.RowCount
        'If there are no rows, get out
        If DtgQuoDetails.RowCount = 0 Then Exit Sub

        If DtgQuoDetails.Item("Category", 0).Value = "- - Click Here 1st - -" Then
            'Get rid of the PLEASE CLICK HERE
            DtgQuoDetails.Rows.RemoveAt(0)
        ElseIf DtgQuoDetails.Item("VAT Percent", RowNumber - 2).Value = Nothing And DtgQuoDetails.Item("Sell", RowNumber - 2).Value = "0.00" Then
            'Get rid of the extra line
            DtgQuoDetails.Rows.RemoveAt(RowNumber - 2)
        End If

        RowToAddTXT = New String() {"0", "BLANK", "BLANK LINE", " ", "1", "0.00", "0.00", "0.00", "0.00", "0.00", "0.00"}
        BlankLine = New String() {"", "", "", "", "1", "0.00", "0.00", "0.00", "0.00", "0.00", "0.00"}
        With DtgQuoDetails.Rows
            .Add(RowToAddTXT)
            .Add(BlankLine)
        End With
    End Sub

    'What results should be displayed in the TOP clause.
    'Also record the last result set e.g Last 20, All quotes, Last 100 - save this to the settings for use later
    Private Sub CmbBoxViewList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxViewList.SelectedIndexChanged
        On Error Resume Next
        If CmbBoxViewList.Text = "All quotes" Then
            ' This large TOP value stands in for no limit.
            ShowResultsX = 1000000000
            ' Deleting before inserting keeps a single line per setting key.
            Settings.DeleteSettingsLine("Quo Results X = ")
            Settings.InsertSettingsLine("Quo Results X = " & ShowResultsX)
            Settings.DeleteSettingsLine("Quo Results Text = ")
            Settings.InsertSettingsLine("Quo Results Text = " & CmbBoxViewList.Text)
        Else
            ' "Last 20" becomes 20.
            ShowResultsX = CInt(Replace(CmbBoxViewList.Text, "Last ", Nothing))
            Settings.DeleteSettingsLine("Quo Results X = ")
            Settings.InsertSettingsLine("Quo Results X = " & ShowResultsX)
            Settings.DeleteSettingsLine("Quo Results Text = ")
            Settings.InsertSettingsLine("Quo Results Text = " & CmbBoxViewList.Text)
        End If

        ' Sorting by Quote Number descending makes TOP pick the newest quotes.
        FilterQuotesBy = "SELECT TOP " & ShowResultsX & " [Id], [Quote Number], [Company Name], [Document Date], [Sell], [Inc Sell], [Printed], [Account Number], [Invoiced] FROM [tbQuote] ORDER BY [Quote Number] DESC"

        Load_QuoteList()
    End Sub
End Class

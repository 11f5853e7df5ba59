Public Class DbgTests
    <Fact>
    Public Sub Where()
        Ui.Run(Sub()
                   Invoke(New POTests(), "Setup", 0D)
                   Invoke(New POTests(), "NewPO")
                   Dim po = Forms.FrmPO
                   po.BtnNewPO.PerformClick()
                   Dim log As New Text.StringBuilder
                   AddHandler po.DtgPODetails.RowsAdded, Sub(s, e) log.Append(" +" & e.RowIndex & "x" & e.RowCount & "/" & po.DtgPODetails.RowCount)
                   AddHandler po.DtgPODetails.RowsRemoved, Sub(s, e) log.Append(" -" & e.RowIndex & "x" & e.RowCount & "/" & po.DtgPODetails.RowCount)
                   AddHandler po.DtgPODetails.ColumnAdded, Sub(s, e) log.Append(" c" & e.Column.Name & "/" & po.DtgPODetails.RowCount)
                   Try
                       Invoke(New POTests(), "OpenFromList", 0)
                   Catch ex As Exception
                       log.Append(" EX " & ex.Message)
                   End Try
                   Throw New Exception("LOG" & log.ToString)
               End Sub)
    End Sub
End Class

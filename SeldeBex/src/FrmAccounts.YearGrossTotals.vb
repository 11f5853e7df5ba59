Imports System.Data.Oledb

Partial Public Class FrmAccounts
    Inherits System.Windows.Forms.Form

    '************************************************************************************************************************************ 
    'Procedure get total from database per month
    '************************************************************************************************************************************ 
    Sub GetGrossTotals()
        ' Any error jumps to Complete, so the connection is still closed and GraphGrossTotal keeps
        ' the 0 set below.
        On Error GoTo Complete
        GraphGrossTotal = 0 'set variable to 0

        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" + Database + "")
        ' FilterTotals must already hold the query for the wanted month before this is called.
        Sql = FilterTotals
        Cmd = New OleDbCommand(Sql, Con)
        Con.open()
        ' Closing the reader also closes the connection.
        Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        If Reader.Read() Then 'if filtered records is found to store cost for specific month
            MonthTotal = Reader("Gross Total") 'store monthly cost from DB to variable 
            ' Sum before currency formatting, since Val stops at a symbol such as "$"; e.g.
            ' "120.5" plus "80" gives "200.5".
            GraphTotal = Val(MonthTotal) + Val(GraphTotal) 'Add months total to graph total

            MonthTotal = String.Format("{0:c}", Double.Parse(MonthTotal)) 'Add currency symbol
            GraphGrossTotal = MonthTotal 'store monthly cost to variable 
        End If
Complete:
        ' Runs on success and after any error.
        Con.close
    End Sub
    '************************************************************************************************************************************ 
    'END Sub
    '************************************************************************************************************************************ 

    '************************************************************************************************************************************ 
    'Event Description: This event executes when cmbBoxYear index changes
    'Procedure get total from database per month
    '************************************************************************************************************************************ 
    Private Sub CmbBoxYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBoxYear.SelectedIndexChanged
        GrpBoxChart.Text = "Monthly Gross Bar Chart Sales For " & CmbBoxYear.Text 'set groupbox chart heading
        ' GetGrossTotals adds each month to GraphTotal, so it is reset to start the year from
        ' zero.
        GraphTotal = String.Format("{0:c}", 0.0) 'Reset Graph total
        FindMaxValue() 'Find bar chart max cost value
        FillBarChart() 'fill bar chart
        LblChartTotal.Text = String.Format("{0:c}", Val(GraphTotal)) 'display total graph 
    End Sub
    '************************************************************************************************************************************ 
    'END Sub
    '************************************************************************************************************************************ 
End Class

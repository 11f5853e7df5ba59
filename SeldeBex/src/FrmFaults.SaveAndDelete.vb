Imports System.Data.OleDb

Partial Public Class FrmFaults
    Inherits System.Windows.Forms.Form

    ' Any change to the status or the text boxes puts the form into edit mode.
    Private Sub Fault_Edited(ByVal sender As Object, ByVal e As EventArgs) Handles CmbBoxStatus.MouseClick, RTBFault.KeyDown,
            RTBConclusion.KeyDown, RTBNotes.KeyDown, TxtSpareInfo.KeyDown
        ' KeyDown fires for every key, including arrows and Tab, so merely moving through a text
        ' box switches the buttons to the save state.
        ResetButtonsToSave()
    End Sub

    '******************************************************
    '****************** SAVE FAULT ************************
    '******************************************************
    ''' <summary>
    ''' A new fault (FaultIdNo 0) takes the next fault number from tbHouseKeeping and moves that on
    ''' by one; a saved one is updated. Its part lines are written again from the parts grid.
    ''' </summary>
    Private Sub BtnSaveFault_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSaveFault.Click
        ' Cols and Vals are matched by position only, because OleDb "?" parameters bind in the
        ' order they are added, so a column added to one array must go in the same place in the
        ' other.
        Dim Cols As String() = {"Accepted Date", "Accepted Time", "Reported By", "Description", "Company Name", "CompanyId", "Company Account Number",
            "Invoice Number", "Allocated To", "AllocatedId", "Your Reference", "Status", "From Date", "To Date", "Reported Fault", "Conclusion", "Notes", "SpareInfo"}
        ' A FaultIdNo of 0 marks a fault that has not been saved yet, so it is inserted rather
        ' than updated.
        Dim NewFault As Boolean = (FaultIdNo = 0)
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Try
            ' Vals is built inside the Try, so unparseable label dates fail here and are reported
            ' as a failed save; Val turns non-numeric Ids into 0.
            Dim Vals As Object() = {CDate(LblFaultDate.Text), CDate(LblFaultTime.Text), LblFaultCreator.Text, TxtShortDesc.Text, TxtCustCompName.Text,
                CInt(Val(ConIdNo)), Convert.ToString(ConAccNo), CmbBoxInvNo.Text, TxtAllocTo.Text, CInt(Val(AllocIdNo)), TxtYourRef.Text, CmbBoxStatus.Text,
                DTPFromDate.Value.Date, DTPToDate.Value.Date, RTBFault.Text, RTBConclusion.Text, RTBNotes.Text, TxtSpareInfo.Text}
            Con.Open()
            If NewFault Then
                ' If tbHouseKeeping has no row, LblFaultNo keeps its previous text and that number
                ' is used.
                Cmd = New OleDbCommand("SELECT [Next Fault Number] FROM [tbHouseKeeping]", Con)
                Reader = Cmd.ExecuteReader()
                If Reader.Read() Then LblFaultNo.Text = Reader(0).ToString()
                Reader.Close()
                Cmd = New OleDbCommand("UPDATE [tbHouseKeeping] SET [Next Fault Number]=?", Con)
                ' With a stored counter of 57, the new fault takes 57 and the counter becomes 58.
                Cmd.Parameters.AddWithValue("?", CInt(LblFaultNo.Text) + 1)
                Cmd.ExecuteNonQuery()
                ' Space(18) gives eighteen "?, " groups plus the final "?", so there are nineteen
                ' placeholders: one per entry in Cols, and one for Fault Number.
                Sql = "INSERT INTO [tbFault] ([" & Join(Cols, "], [") & "], [Fault Number]) VALUES (" & Replace(Space(Cols.Length), " ", "?, ") & "?)"
            Else
                ' The eighteen "col=?" pairs and the Id placeholder also take nineteen parameters
                ' in this order.
                Sql = "UPDATE [tbFault] SET [" & Join(Cols, "]=?, [") & "]=? WHERE [Id]=?"
            End If
            Cmd = New OleDbCommand(Sql, Con)
            For Each Value As Object In Vals
                Cmd.Parameters.AddWithValue("?", Value)
            Next
            ' This is the nineteenth parameter: Fault Number for an insert, and the record Id for
            ' the WHERE of an update.
            Cmd.Parameters.AddWithValue("?", If(NewFault, CInt(LblFaultNo.Text), CInt(FaultIdNo)))
            Cmd.ExecuteNonQuery()
            If NewFault Then
                ' The database assigns the Id, so it is read back through the fault number just
                ' stored; the part lines below need it.
                Cmd = New OleDbCommand("SELECT [Id] FROM [tbFault] WHERE [Fault Number]=?", Con)
                Cmd.Parameters.AddWithValue("?", CInt(LblFaultNo.Text))
                Reader = Cmd.ExecuteReader()
                If Reader.Read() Then FaultIdNo = Reader("Id").ToString()
                Reader.Close()
            End If

            'Part lines: the old ones go, every row holding an item is written.
            Cmd = New OleDbCommand("DELETE FROM [tbFaultPart] WHERE [DocumentId]=?", Con)
            ' Part lines are deleted and written again, so a row removed from the grid is dropped
            ' from the database, and the grid is the only source of the part lines.
            Cmd.Parameters.AddWithValue("?", CInt(FaultIdNo))
            Cmd.ExecuteNonQuery()
            For Each PartRow As DataGridViewRow In DtgItemsList.Rows
                ' The grid's blank new-entry row and rows without a stock code are skipped.
                If Not PartRow.IsNewRow AndAlso Convert.ToString(PartRow.Cells("Stock Code").Value) <> "" Then
                    Cmd = New OleDbCommand("INSERT INTO [tbFaultPart] ([DocumentId], [Stock Code], [Category], [Description], [Quantity]) VALUES (?, ?, ?, ?, ?)", Con)
                    Cmd.Parameters.AddWithValue("?", CInt(FaultIdNo))
                    Cmd.Parameters.AddWithValue("?", Convert.ToString(PartRow.Cells("Stock Code").Value))
                    Cmd.Parameters.AddWithValue("?", Convert.ToString(PartRow.Cells("Category").Value))
                    Cmd.Parameters.AddWithValue("?", Convert.ToString(PartRow.Cells("Description").Value))
                    ' Val takes the leading number, so "3 pcs" stores 3 and a blank cell stores 0.
                    Cmd.Parameters.AddWithValue("?", CInt(Val(PartRow.Cells("Quantity").Value)))
                    Cmd.ExecuteNonQuery()
                End If
            Next
        Catch ex As Exception
            MsgBox("Save failed" & vbNewLine & ex.Message, MsgBoxStyle.Critical, Application.ProductName)
            ' Exit Sub skips the button reset and list reload, leaving the form in save mode,
            ' while Finally still closes the connection.
            Exit Sub
        Finally
            Con.Close()
        End Try
        Call ResetButtonsToNew()
        Call Load_FaultList()
    End Sub

    '******************************************************
    '****************** DELETE FAULT **********************
    '******************************************************
    Private Sub BtnDelFault_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDelFault.Click
        ' Any answer other than No goes ahead, and the dialog offers only Yes and No.
        If MsgBox("Delete Fault " & LblFaultNo.Text & "?", MsgBoxStyle.YesNo, Application.ProductName) = MsgBoxResult.No Then Exit Sub
        Con = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)
        Try
            Con.Open()
            For Each Statement As String In New String() {"DELETE FROM [tbFault] WHERE [Id]=?", "DELETE FROM [tbFaultPart] WHERE [DocumentId]=?"}
                Cmd = New OleDbCommand(Statement, Con)
                ' Val and CInt turn an empty or non-numeric FaultIdNo into 0.
                Cmd.Parameters.AddWithValue("?", CInt(Val(FaultIdNo)))
                Cmd.ExecuteNonQuery()
            Next
        Catch
            MsgBox("Delete failed", MsgBoxStyle.Critical, Application.ProductName)
            Exit Sub
        Finally
            Con.Close()
        End Try
        ' The form is cleared only after both deletes succeed, and print and delete stay disabled
        ' until another fault is loaded.
        Call ClearItemInfo()
        BtnPrnFault.Enabled = False
        BtnDelFault.Enabled = False
        Call Load_FaultList()
        TcFaults.SelectedIndex = 0
    End Sub

    '******************************************************
    '****************** PRINT FAULT LIST ******************
    '******************************************************
    Private Sub BtnPrnFauList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrnFauList.Click
        ' First-page values the PrintPage handler expects: rows start under the header.
        RowLocation = 280
        ' These counters are module-level state, so they are set again before every print run and
        ' a second run does not continue from where the last one stopped.
        MaxRows = 49
        PageNo = 0
        Row = 0
        Items = 0
        ReloadPage = True
        PrintDialog1.Document = PrnFaultList
        ' The dialog edits the document's printer settings, and the preview opens only after OK,
        ' using those settings.
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintPreviewDialog1.Document = PrnFaultList
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub

End Class

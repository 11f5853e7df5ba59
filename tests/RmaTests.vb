Imports System.Drawing.Printing

''' <summary>The RMA screen and the fault screen, each job as its user does it.</summary>
Public Class RmaTests

    ' A category with one item, for the pickers.
    Private Shared Sub AddItem()
        ' The parent category is inserted before its child, and the item's Category holds the
        ' child's full path. The tree therefore has both levels, and once PUMPS\WATER is chosen
        ' the description picker has exactly one row, WP1, to offer.
        Db.Execute(Nothing, "INSERT INTO [tbCategories] ([Description]) VALUES ('PUMPS')")
        Db.Execute(Nothing, "INSERT INTO [tbCategories] ([Description]) VALUES ('PUMPS\WATER')")
        Db.Execute(Nothing, "INSERT INTO [tbProdDesc] ([Stock Code], [Description], [Category], [Cost], [In Stock], [Discontinued]) VALUES ('WP1', 'Water pump', 'PUMPS\WATER', 10, 5, 0)")
    End Sub

    ''' <summary>
    ''' Flattens only the roots and their direct children, each root followed by its children, and
    ''' matches on FullPath, which joins node texts with the tree's PathSeparator. A deeper node is
    ''' never found, and First throws when nothing matches, so a missing category fails the test
    ''' here.
    ''' </summary>
    Private Shared Function Node(ByVal tree As TreeView, ByVal path As String) As TreeNode
        Return tree.Nodes.Cast(Of TreeNode).SelectMany(Function(n) {n}.Concat(n.Nodes.Cast(Of TreeNode))).First(Function(n) n.FullPath = path)
    End Function

    ' Starts a print as its button does, answering the print dialog OK and closing the preview once drawn; gives the pages drawn.
    Private Shared Function PrintPages(ByVal doc As PrintDocument, ByVal starter As Button) As Integer
        Dim pages = 0
        ' The lambda captures pages, so each PrintPage raised while the preview renders adds one.
        Dim count As PrintPageEventHandler = Sub(s, e) pages += 1
        AddHandler doc.PrintPage, count
        ' Both dialog answers are registered before the click, because PerformClick does not
        ' return until the modal dialogs it opens have closed.
        OnDialog("DialogForm", Sub(f) f.DialogResult = DialogResult.OK)
        OnDialog("PrintPreviewDialog", Sub(f)
                                           ' The wait lets the preview finish raising its
                                           ' PrintPage events; closing earlier could return a
                                           ' short count.
                                           Pump(1500)
                                           f.Close()
                                       End Sub)
        starter.PerformClick()
        ' Removing the counter matters when the same document is printed again. The list test
        ' prints twice, and a left-over handler would count every page of the second run twice,
        ' giving 4 instead of 2.
        RemoveHandler doc.PrintPage, count
        Return pages
    End Function

    Private Shared Function OpenRma() As SeldeBex.FrmRMA
        ' Pump lets the form opened by the toolbar click finish loading before the test reads it
        ' back.
        Main.TSBRMA.PerformClick()
        Pump()
        Return Forms.FrmRMA
    End Function

    Private Shared Function OpenFaults() As SeldeBex.FrmFaults
        Main.TSBFaultReporting.PerformClick()
        Pump()
        Return Forms.FrmFaults
    End Function

    <Fact>
    Public Sub RmaListFiltersAndOpens()
        Ui.Run(Sub()
                   StartFresh()
                   ' RMA 7 is dated today, made by the logged-in administrator and marked FAULTY.
                   ' RMA 8 is three days old, from another creator and marked TESTING, so the
                   ' filters below can tell them apart.
                   Db.Execute(Nothing, "INSERT INTO [tbReturns] ([RMA Number], [Accepted Date], [Creator], [Status], [Overview], [Customer Company Name]) VALUES (7, ?, 'System Administrator', 'FAULTY', 'No power', 'Acme')", Date.Today)
                   Db.Execute(Nothing, "INSERT INTO [tbReturns] ([RMA Number], [Accepted Date], [Creator], [Status], [Overview]) VALUES (8, ?, 'Someone', 'TESTING', 'Noisy')", Date.Today.AddDays(-3))
                   Dim f = OpenRma()
                   Assert.Equal(2, f.DtgRMAList.Rows.Count)
                   ' Filter indices are positions in the combo. The test relies only on the row
                   ' count and the first RMA number each filter leaves.
                   f.CmbBoxFilters.SelectedIndex = 1
                   Assert.Equal(1, f.DtgRMAList.Rows.Count)
                   f.CmbBoxFilters.SelectedIndex = 2
                   Assert.Equal("7", f.DtgRMAList.Item("RMA Number", 0).Value.ToString)
                   f.CmbBoxFilters.SelectedIndex = 5
                   Assert.Equal("8", f.DtgRMAList.Item("RMA Number", 0).Value.ToString)
                   ' RMA 9 is written without the form's knowledge, so it can only appear after
                   ' Refresh. Two rows out of three RMAs then shows that Refresh kept filter 5
                   ' instead of returning to the unfiltered list.
                   Db.Execute(Nothing, "INSERT INTO [tbReturns] ([RMA Number], [Status]) VALUES (9, 'TESTING')")
                   f.BtnRefresh.PerformClick()
                   Assert.Equal(2, f.DtgRMAList.Rows.Count)
                   ' CurrentCell and the event arguments both point at row 1, whichever the
                   ' handler reads; the asserts show that this row is RMA 8.
                   f.DtgRMAList.CurrentCell = f.DtgRMAList.Item("RMA Number", 1)
                   Invoke(f, "DtgRMAList_CellDoubleClick", f.DtgRMAList, New DataGridViewCellEventArgs(1, 1))
                   Assert.Equal("8", f.LblRtnNo.Text)
                   Assert.Equal("Noisy", f.TxtShortDesc.Text)
                   ' Opening an RMA switches to the details tab, index 1, with Save still
                   ' disabled.
                   Assert.Equal(1, f.TcRMA.SelectedIndex)
                   Assert.False(f.BtnSaveRMA.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub NewRmaSavedNumberedUpdatedAndDeleted()
        Ui.Run(Sub()
                   StartFresh()
                   AddItem()
                   ' Seeding the counter at 41 makes the numbering visible: the saved RMA must get
                   ' 41 and the counter must move on to 42.
                   Db.Execute(Nothing, "UPDATE [tbHouseKeeping] SET [Next RMA Number]=41")
                   Dim f = OpenRma()
                   f.BtnNewRMA.PerformClick()
                   Assert.Equal("- Now Serial Number -", f.TxtSerialNo.Text)
                   Assert.StartsWith("CRN-", f.TxtYourRef.Text)
                   Assert.True(f.BtnSaveRMA.Enabled)
                   ' The item: its category, then its description.
                   Invoke(f, "TxtCategory_MouseClick", f.TxtCategory, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                   Assert.True(f.PnlCategory.Visible)
                   f.TvCategories.SelectedNode = Node(f.TvCategories, "PUMPS\WATER")
                   ' The double-click is raised after SelectedNode is set, so the handler has
                   ' PUMPS\WATER to work from.
                   Invoke(f, "TvCategories_DoubleClick", f.TvCategories, EventArgs.Empty)
                   Assert.True(f.PnlDescription.Visible)
                   ' With one item in PUMPS\WATER, the description picker can only return WP1,
                   ' which fills the stock code.
                   Invoke(f, "DtgDescription_DoubleClick", f.DtgDescription, EventArgs.Empty)
                   Assert.Equal("WP1", f.TxtStkCode.Text)
                   f.TxtShortDesc.Text = "Leaks"
                   f.CmbBoxStatus.Text = "BOOKED IN"
                   f.TxtSerialNo.Text = "SN9"
                   ' The asserts that follow check where each saved field comes from: the number
                   ' from tbHouseKeeping, the stock code and description from the picker, the
                   ' creator from the logged-in user and the accepted date from today.
                   f.BtnSaveRMA.PerformClick()
                   Dim r = Db.Query(Nothing, "SELECT * FROM [tbReturns]").Rows
                   Assert.Equal(1, r.Count)
                   Assert.Equal(41, CInt(r(0)("RMA Number")))
                   Assert.Equal("WP1", r(0)("Stock Code"))
                   Assert.Equal("Water pump", r(0)("Description"))
                   Assert.Equal("System Administrator", r(0)("Creator"))
                   Assert.Equal(Date.Today, CDate(r(0)("Accepted Date")))
                   ' A counter of 42 shows that the save consumed exactly one number.
                   Assert.Equal(42, CInt(Db.Query(Nothing, "SELECT [Next RMA Number] FROM [tbHouseKeeping]").Rows(0)(0)))
                   Assert.Equal("41", f.LblRtnNo.Text)
                   Assert.True(f.BtnPrnRMA.Enabled)
                   Assert.Equal(1, f.DtgRMAList.Rows.Count)
                   ' Update: an edit puts the form back into edit mode, the same row is rewritten.
                   f.CmbBoxStatus.Text = "REPLACED"
                   ' RMA_Edited is raised by hand after the Text change. The row count of one
                   ' after this save is what tells an update apart from a second insert.
                   Invoke(f, "RMA_Edited", f.CmbBoxStatus, EventArgs.Empty)
                   f.BtnSaveRMA.PerformClick()
                   r = Db.Query(Nothing, "SELECT * FROM [tbReturns]").Rows
                   Assert.Equal(1, r.Count)
                   Assert.Equal("REPLACED", r(0)("Status"))
                   ' Cancel a new one: nothing is written.
                   f.BtnNewRMA.PerformClick()
                   f.BtnCanSavRMA.PerformClick()
                   ' The "-" label marks that no RMA is loaded.
                   Assert.Equal("-", f.LblRtnNo.Text)
                   Assert.Equal(1, Db.Query(Nothing, "SELECT * FROM [tbReturns]").Rows.Count)
                   ' Delete the saved one.
                   f.DtgRMAList.CurrentCell = f.DtgRMAList.Item("RMA Number", 0)
                   Invoke(f, "DtgRMAList_CellDoubleClick", f.DtgRMAList, New DataGridViewCellEventArgs(1, 0))
                   ' The confirmation text carries the RMA number, and once the row is gone the
                   ' form returns to the list tab, index 0.
                   f.BtnDelRMA.PerformClick()
                   Assert.Contains("Delete RMA 41?", Messages)
                   Assert.Equal(0, Db.Query(Nothing, "SELECT * FROM [tbReturns]").Rows.Count)
                   Assert.Equal(0, f.TcRMA.SelectedIndex)
               End Sub)
    End Sub

    <Fact>
    Public Sub SerialSearchFindsPurchaseAndSaleAndChecksWarranty()
        Ui.Run(Sub()
                   StartFresh()
                   ' The invoice's account number AC1 matches this contact, and Ann is the
                   ' customer name the search is expected to show.
                   Db.Execute(Nothing, "INSERT INTO [tbContacts] ([Company Name], [Account Number], [Contact Name]) VALUES ('Acme', 'AC1', 'Ann')")
                   ' The first rows hold other serials made of the same characters: only the bracketed serial counts.
                   Db.Execute(Nothing, "INSERT INTO [tbPO] ([PO Number], [Company Name], [Document Date], [Serial Numbers]) VALUES (300, 'Other', ?, '[S1]')", Date.Today)
                   ' PO 301 keeps SN12 as the second of two lines, so the match has to look past
                   ' the first line; it is dated two years back.
                   Db.Execute(Nothing, "INSERT INTO [tbPO] ([PO Number], [Company Name], [Document Date], [Serial Numbers]) VALUES (301, 'Parts Ltd', ?, ?)", Date.Today.AddYears(-2), "[X1]" & vbNewLine & "[SN12]")
                   Db.Execute(Nothing, "INSERT INTO [tbInvoice] ([Invoice Number], [Company Name], [Account Number], [Document Date], [Serial Numbers]) VALUES (500, 'Other', 'X', ?, '[N2]')", Date.Today)
                   ' Invoice 501 sold SN12 two years ago, which puts the item out of warranty.
                   ' Invoice 500, dated today, must not be taken instead.
                   Db.Execute(Nothing, "INSERT INTO [tbInvoice] ([Invoice Number], [Company Name], [Account Number], [Document Date], [Serial Numbers]) VALUES (501, 'Acme', 'AC1', ?, '[SN12]')", Date.Today.AddYears(-2))
                   ' The part line links to the invoice by its generated Id, not by the invoice
                   ' number.
                   Dim inv = CInt(Db.Query(Nothing, "SELECT [Id] FROM [tbInvoice] WHERE [Invoice Number]=501").Rows(0)(0))
                   ' The part's sell price of 25 is what TxtSell shows after the search.
                   Db.Execute(Nothing, "INSERT INTO [tbInvoicePart] ([DocumentId], [Stock Code], [Cost], [Sell], [Quantity]) VALUES (?, 'WP1', 10, 25, 1)", inv)
                   Dim f = OpenRma()
                   ' Messages is emptied so the Assert.Empty below sees only what the search
                   ' itself reported.
                   Messages.Clear()
                   f.BtnNewRMA.PerformClick()
                   f.TxtStkCode.Text = "WP1"
                   f.TxtSerialNo.Text = "SN12"
                   f.BtnSearch.PerformClick()
                   Assert.Equal("301", f.TxtPONo.Text)
                   Assert.Equal("Parts Ltd", f.TxtSuppCompName.Text)
                   Assert.Equal("501", f.TxtInvNo.Text)
                   Assert.Equal("Ann", f.TxtCustName.Text)
                   Assert.Equal(25D, CDec(f.TxtSell.Text))
                   Assert.Equal("ITEM OUT OF WARRANTY", f.LblInfo.Text)
                   Assert.Empty(Messages)
                   ' A serial sold within the year is in warranty; one bought on no PO says so.
                   Db.Execute(Nothing, "UPDATE [tbInvoice] SET [Document Date]=? WHERE [Invoice Number]=501", Date.Today.AddMonths(-6))
                   Db.Execute(Nothing, "UPDATE [tbPO] SET [Serial Numbers]='' WHERE [PO Number]=301")
                   ' Each search starts with the first details tab selected.
                   f.TcRMADetails.SelectedIndex = 0
                   f.BtnSearch.PerformClick()
                   Assert.Equal("", f.LblInfo.Text)
                   Assert.Equal({"Serial number not found in any PO"}, Messages.ToArray)
                   ' NONE is in neither table, so the invoice lookup's message appears too.
                   f.TxtSerialNo.Text = "NONE"
                   f.TcRMADetails.SelectedIndex = 0
                   f.BtnSearch.PerformClick()
                   Assert.Contains("Serial number not found in any Invoice", Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub RmaAndFilteredListPrint()
        Ui.Run(Sub()
                   StartFresh()
                   ' Sixty list rows run past one printed page, so the list prints on two pages.
                   For i = 1 To 60
                       Db.Execute(Nothing, "INSERT INTO [tbReturns] ([RMA Number], [Status], [Overview]) VALUES (?, 'TESTING', 'Item')", i)
                   Next
                   Dim f = OpenRma()
                   Assert.Equal(2, PrintPages(f.PrnRMAList, f.BtnPrnRMAList))
                   ' A second print of the same list gives two pages again, which shows the print
                   ' restarts from the first row each time.
                   Assert.Equal(2, PrintPages(f.PrnRMAList, f.BtnPrnRMAList))
                   f.DtgRMAList.CurrentCell = f.DtgRMAList.Item("RMA Number", 0)
                   ' A single opened RMA prints on one page.
                   Invoke(f, "DtgRMAList_CellDoubleClick", f.DtgRMAList, New DataGridViewCellEventArgs(1, 0))
                   Assert.Equal(1, PrintPages(f.PrnRMA, f.BtnPrnRMA))
               End Sub)
    End Sub

    <Fact>
    Public Sub FaultWithPartSavedReopenedAndDeleted()
        Ui.Run(Sub()
                   StartFresh()
                   AddItem()
                   ' Invoice 5001 belongs to account AC1, the account number the test puts in the
                   ' contacts picker's shared fields below.
                   Db.Execute(Nothing, "INSERT INTO [tbInvoice] ([Invoice Number], [Account Number]) VALUES (5001, 'AC1')")
                   Dim f = OpenFaults()
                   f.BtnNewFault.PerformClick()
                   f.TxtShortDesc.Text = "Pump fails"
                   ' As the contacts picker fills them.
                   SeldeBex.FrmFaults.ConIdNo = "3" : SeldeBex.FrmFaults.ConAccNo = "AC1"
                   f.TxtCustCompName.Text = "Acme"
                   ' Pressing on the invoice combo fills its list, with 5001 as the first entry.
                   Invoke(f, "CmbBoxInvNo_MouseDown", f.CmbBoxInvNo, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                   Assert.Equal("5001", f.CmbBoxInvNo.Items(0).ToString)
                   f.CmbBoxInvNo.Text = "5001"
                   f.CmbBoxStatus.Text = "Allocated"
                   ' The date-stamp button starts the fault text with a header naming the
                   ' logged-in user.
                   f.BtnRepDTStamp.PerformClick()
                   Assert.StartsWith("User: System Administrator", f.RTBFault.Text)
                   ' A part line: the category cell, then the description cell.
                   f.TcFaultDetails.SelectedIndex = 1
                   f.DtgItemsList.CurrentCell = f.DtgItemsList.Item("Category", 0)
                   ' Show_Panels is called after each CurrentCell change and before the matching
                   ' picker's double-click handler is raised.
                   f.Show_Panels()
                   f.TvCategories.SelectedNode = Node(f.TvCategories, "PUMPS\WATER")
                   Invoke(f, "TvCategory_DoubleClick", f.TvCategories, EventArgs.Empty)
                   f.DtgItemsList.CurrentCell = f.DtgItemsList.Item("Description", 0)
                   f.Show_Panels()
                   Invoke(f, "DtgDescription_DoubleClick", f.DtgDescription, EventArgs.Empty)
                   Assert.Equal("WP1", f.DtgItemsList.Item("Stock Code", 0).Value)
                   ' The quantity is never typed, yet the saved part row must hold 1.
                   f.BtnSaveFault.PerformClick()
                   Dim r = Db.Query(Nothing, "SELECT * FROM [tbFault]").Rows
                   Assert.Equal(1, r.Count)
                   ' The first fault saved gets number 1, and the counter in tbHouseKeeping moves
                   ' on to 2.
                   Assert.Equal(1, CInt(r(0)("Fault Number")))
                   Assert.Equal("5001", r(0)("Invoice Number").ToString)
                   Assert.Equal("Allocated", r(0)("Status"))
                   Assert.Equal(2, CInt(Db.Query(Nothing, "SELECT [Next Fault Number] FROM [tbHouseKeeping]").Rows(0)(0)))
                   Dim p = Db.Query(Nothing, "SELECT * FROM [tbFaultPart]").Rows
                   Assert.Equal(1, p.Count)
                   Assert.Equal("PUMPS\WATER", p(0)("Category"))
                   Assert.Equal(1, CInt(p(0)("Quantity")))
                   ' Reopen: the invoice number and the part come back; an update keeps one part row.
                   f.DtgFaultList.CurrentCell = f.DtgFaultList.Item("Fault Number", 0)
                   Invoke(f, "DtgFaultList_CellDoubleClick", f.DtgFaultList, New DataGridViewCellEventArgs(1, 0))
                   Assert.Equal("5001", f.CmbBoxInvNo.Text)
                   Assert.Equal("Water pump", f.DtgItemsList.Item("Description", 0).Value)
                   f.TxtSpareInfo.Text = "seal kit"
                   ' Fault_Edited is raised with a key event, as typing in the spare-info box
                   ' would raise it, so the next save updates the fault.
                   Invoke(f, "Fault_Edited", f.TxtSpareInfo, New KeyEventArgs(Keys.A))
                   f.BtnSaveFault.PerformClick()
                   Assert.Equal("seal kit", Db.Query(Nothing, "SELECT [SpareInfo] FROM [tbFault]").Rows(0)(0))
                   ' Still one part row after the update, so parts are rewritten rather than
                   ' appended.
                   Assert.Equal(1, Db.Query(Nothing, "SELECT * FROM [tbFaultPart]").Rows.Count)
                   f.BtnDelFault.PerformClick()
                   ' Summing both counts checks in one assert that deleting the fault also removes
                   ' its part rows.
                   Assert.Equal(0, Db.Query(Nothing, "SELECT * FROM [tbFault]").Rows.Count + Db.Query(Nothing, "SELECT * FROM [tbFaultPart]").Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub FaultFiltersAndSearches()
        Ui.Run(Sub()
                   StartFresh()
                   ' Fault 1 is dated today, reported by the administrator and marked Allocated.
                   ' Fault 2 is five days old, reported by Bob and marked In progress.
                   Db.Execute(Nothing, "INSERT INTO [tbFault] ([Fault Number], [Accepted Date], [Reported By], [Description], [Status]) VALUES (1, ?, 'System Administrator', 'Pump noisy', 'Allocated')", Date.Today)
                   Db.Execute(Nothing, "INSERT INTO [tbFault] ([Fault Number], [Accepted Date], [Reported By], [Description], [Status]) VALUES (2, ?, 'Bob', 'Screen dead', 'In progress')", Date.Today.AddDays(-5))
                   Dim f = OpenFaults()
                   Assert.Equal(2, f.DtgFaultList.Rows.Count)
                   f.CmbBoxFilters.SelectedIndex = 1
                   Assert.Equal(1, f.DtgFaultList.Rows.Count)
                   f.CmbBoxSearch.SelectedIndex = 0
                   f.TxtSearchText.Text = "screen"
                   ' The lower-case text "screen" finds "Screen dead", so the search ignores case.
                   Assert.Equal(2, CInt(f.DtgFaultList.Item("Fault Number", 0).Value))
                   ' A filter chosen while the search box holds text is the one shown.
                   f.CmbBoxFilters.SelectedIndex = 7
                   Assert.Equal(1, f.DtgFaultList.Rows.Count)
                   Assert.Equal(1, CInt(f.DtgFaultList.Item("Fault Number", 0).Value))
                   ' Filter 7 is the Allocated entry, and choosing it empties the search box.
                   Assert.Equal("Allocated", f.CmbBoxFilters.Text)
                   Assert.Equal("", f.TxtSearchText.Text)
                   f.TxtSearchText.Text = "dead"
                   ' Both date answers are queued before the click, six days back and then four,
                   ' in the short "d" format. Fault 2, at five days old, is the only fault inside
                   ' that range.
                   OnInputBox(Format(Date.Today.AddDays(-6), "d"))
                   OnInputBox(Format(Date.Today.AddDays(-4), "d"))
                   f.BtnSearchDate.PerformClick()
                   Assert.Equal(1, f.DtgFaultList.Rows.Count)
                   ' Refresh brings back both faults, so it drops the date search and the filter.
                   f.BtnRefresh.PerformClick()
                   Assert.Equal(2, f.DtgFaultList.Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub FaultAndFaultListPrint()
        Ui.Run(Sub()
                   StartFresh()
                   ' Sixty faults give a two-page list, as in the RMA print test.
                   For i = 1 To 60
                       Db.Execute(Nothing, "INSERT INTO [tbFault] ([Fault Number], [Description], [Status], [Reported Fault], [Conclusion]) VALUES (?, 'Fault', 'Allocated', 'Dead', 'Fixed')", i)
                   Next
                   Dim f = OpenFaults()
                   Assert.Equal(2, PrintPages(f.PrnFaultList, f.BtnPrnFauList))
                   f.DtgFaultList.CurrentCell = f.DtgFaultList.Item("Fault Number", 0)
                   Invoke(f, "DtgFaultList_CellDoubleClick", f.DtgFaultList, New DataGridViewCellEventArgs(1, 0))
                   ' A report of one paragraph that wraps onto four printed lines: the conclusion starts below them.
                   f.RTBFault.Text = String.Join(" ", Enumerable.Repeat("The pump hums but moves no water.", 14))
                   Assert.Equal(1, PrintPages(f.PrnFault, f.BtnPrnFault))
                   ' The bound works out to 320 + 80 + 20 - 80 = 340. The actual StartPrinting
                   ' value is passed as the failure message, so a miss shows it.
                   Assert.True(SeldeBex.RichTextBoxEx.StartPrinting >= 320 + 4 * 20 + 20 - 80, SeldeBex.RichTextBoxEx.StartPrinting.ToString)
               End Sub)
    End Sub

End Class

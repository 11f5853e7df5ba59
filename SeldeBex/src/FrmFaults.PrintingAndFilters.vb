' Prints the filtered fault list and a single fault's details, and builds the SQL filter that both
' the on-screen list and the printed list read from FilterFaultsBy. The list printout spans
' several pages by keeping a data reader open between PrintPage calls. ReloadPage, Row, MaxRows,
' RowLocation and PageNo hold that shared state, and the last page resets them for the next run.
' The detail printout draws one page from the form's current controls and places the conclusion
' below however many lines the fault text has. Choosing a filter rebuilds FilterFaultsBy and
' reloads the list, while the smaller methods switch button states, clear the edit fields and open
' the panels from the grid.
Imports System
Imports System.ComponentModel
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Data.DataTable
Imports System.Data
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports ATSMS

Partial Public Class FrmFaults
    Inherits Form

    ''' <summary>
    ''' Called once per page. The first call draws the header and opens a reader over
    ''' FilterFaultsBy; later calls go straight to the read loop. Rows are 16 px apart. With the
    ''' first-page values set by the reset at the end, 49 rows fit from y 280, the last at 1048.
    ''' Follow-on pages fit 65 rows from y 20, the last at 1044, which leaves y 1080 free for the
    ''' page number.
    ''' </summary>
    Private Sub PrnFaultsLst_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnFaultList.PrintPage


        ' ReloadPage False means an earlier call returned mid-list with HasMorePages set, so the
        ' header and query are skipped and the still-open Reader is read on. Con, Cmd and Reader
        ' are kept at form level so they survive between calls.
        If ReloadPage = False Then
            'Continue printing from the open reader
        Else

            '==============================================================
            '                           Header Start
            '==============================================================

            'Update company logo if changed
            Load_CompanyLogo()

            'Print Header Info
            On Error Resume Next

            ' The logo is drawn under On Error Resume Next, so a missing or unloadable image
            ' leaves the corner blank instead of stopping the print; the next statement restores
            ' normal error handling.
            e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)

            On Error GoTo 0

            'Print Title
            e.Graphics.DrawString("Fault List", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 325, 100)

            'Display currently applied filter
            If CmbBoxFilters.Text <> "Select a filter" Then
                ' A named filter wins. The caption "Select a filter" means the list came from the
                ' search boxes, so the search column and search text are shown instead.
                e.Graphics.DrawString("Filter: " & CmbBoxFilters.Text, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 165)
            Else
                e.Graphics.DrawString("Filter: " & CmbBoxSearch.Text & " = " & TxtSearchText.Text, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 165)
            End If

            'Print My Company Name
            e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 778, 20, AlignText)

            'Print My Company Address
            e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 40, AlignText)
            e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 60, AlignText)
            e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 80, AlignText)
            e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 100, AlignText)

            If UrCompanyAddress4 = Nothing Then
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 100, AlignText)
            Else
                e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 120, AlignText)
            End If

            'Print telephone
            e.Graphics.DrawString("Tel:  " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 150, AlignText)

            'Print fax
            If Not UrCompanyFax = Nothing Then
                ' Fax, company number and VAT number each print only when set, but each keeps its
                ' own fixed row (170, 200, 220), so a missing one leaves a blank row rather than
                ' moving the others up.
                e.Graphics.DrawString("Fax: " & UrCompanyFax, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 170, AlignText)
            End If

            'Print Cmp No
            If UrCompanyNumber <> Nothing Then
                e.Graphics.DrawString("Comp No: " & UrCompanyNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 200, AlignText)
            End If

            'Print VAT no
            If UrCompanyVATNumber <> Nothing Then
                e.Graphics.DrawString("VAT No: " & UrCompanyVATNumber, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 220, AlignText)
            End If

            'Draw Column Headers
            e.Graphics.DrawString("Fault No", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 256)
            ' These header x positions (15, 95, 190, 460, 620) must stay in step with the row
            ' DrawString calls in the read loop below.
            e.Graphics.DrawString("Fault Date", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 95, 256)
            e.Graphics.DrawString("Description", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 190, 256)
            e.Graphics.DrawString("Status", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 460, 256)
            e.Graphics.DrawString("Customer Name", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 620, 256)

            'Draw a line below headers
            e.Graphics.DrawLine(Pens.Black, 10, 277, 820, 277)

            '==============================================================
            '                           Header End
            '==============================================================

            '==============================================================
            '                           Body Start
            '==============================================================

            'Open DB connection
            Con = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Database)

            'SQL statement
            Sql = FilterFaultsBy

            'Execute SQL statement
            Cmd = New OleDb.OleDbCommand(Sql, Con)

            'Open DB connection
            Con.Open()

            'Dim reader
            Reader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)

        End If

        'Read through DB
        Do While Reader.Read

            'Load in values
            'Values
            Dim FaultNo = Reader("Fault Number").ToString
            ' Accepted Date uses the current culture's short date pattern "d", and a null value
            ' formats as an empty string. Every query built in CmbBoxFilters_SelectedIndexChanged
            ' selects these five columns, and any other SQL put into FilterFaultsBy must select
            ' them too.
            Dim FaultDate = String.Format("{0:d}", Reader("Accepted Date")).ToString
            Dim Des = Reader("Description").ToString
            Dim Status = Reader("Status").ToString
            Dim CompName = Reader("Company Name").ToString

            'Print values
            e.Graphics.DrawString(FaultNo, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 15, RowLocation)
            e.Graphics.DrawString(FaultDate, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 95, RowLocation)
            e.Graphics.DrawString(Des, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 190, RowLocation)
            e.Graphics.DrawString(Status, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 460, RowLocation)
            e.Graphics.DrawString(CompName, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 620, RowLocation)

            'row location
            RowLocation = RowLocation + 16

            'Increate row
            Row = Row + 1

            'Increase items
            Items = Items + 1

            'New page
            If Row >= MaxRows Then
                ' HasMorePages makes the print system call this handler again, and ReloadPage
                ' False sends that call past the header. Follow-on pages have no header, so rows
                ' restart at y 20 and the row limit rises from 49 to 65.
                e.HasMorePages = True
                RowLocation = 20
                MaxRows = 65
                Row = 0
                ReloadPage = False

                'increase page no
                PageNo = PageNo + 1

                'Print page no
                If Settings.Country <> "United States ($)" Then
                    ' PageNo is raised before it is drawn, so the first page reads "Page 1". Page
                    ' numbers are left off when Settings.Country is "United States ($)".
                    e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1080)
                End If

                ' Returns with Reader still open, so the next page's call continues from the
                ' following row.
                Return

            End If

        Loop

        'Close DB conntection
        Con.Close()

        'increase page no
        PageNo = PageNo + 1

        'Print page no
        If Settings.Country <> "United States ($)" Then
            ' Reaching this point means the reader has no more rows, so the last page gets its
            ' number the same way as a page break does.
            e.Graphics.DrawString("Page " & PageNo, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 375, 1080)
        End If


        'Reset page cariables
        RowLocation = 280
        ' Restoring the first-page layout (y 280, 49 rows) and setting ReloadPage True makes the
        ' next print job start again with a header and a fresh query. When the row count is an
        ' exact multiple of the page limit, the break on the last row asks for one more page. That
        ' page finds no rows and carries only its page number.
        MaxRows = 49
        PageNo = 0
        Row = 0
        ReloadPage = True


        'Exit procedure
        Exit Sub

    End Sub

    ''' <summary>
    ''' The print dialog only stores the chosen printer and settings on PrnFault. Nothing is drawn
    ''' until the preview renders the document through PrnFault_PrintPage, and any printing is then
    ''' started from the preview window. Cancelling the dialog shows no preview.
    ''' </summary>
    Private Sub BtnPrnFault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrnFault.Click

        PrintDialog1.Document = PrnFault

        Dim Result As DialogResult = PrintDialog1.ShowDialog()

        If (Result = DialogResult.OK) Then
            PrintPreviewDialog1.Document = PrnFault
            PrintPreviewDialog1.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Draws the open fault from what the form's controls show at that moment, so edits that are
    ''' not yet saved print as they are displayed. HasMorePages is never set, so the output is
    ''' always exactly one page.
    ''' </summary>
    Private Sub PrnFault_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrnFault.PrintPage


        ' This On Error Resume Next covers Load_CompanyLogo as well as the image draw, so an error
        ' in either one is passed over.
        On Error Resume Next

        '==========================================================================
        '                                 Header Start
        '==========================================================================

        'Update company logo if changed
        Load_CompanyLogo()

        e.Graphics.DrawImage(UrCompanyLogo, 10, 10, UrCompanyLogoWidth, UrCompanyLogoHeight)

        On Error GoTo 0

        'Print Title
        e.Graphics.DrawString("Fault Details", New Font("Arial", 24, FontStyle.Underline), Brushes.Blue, 310, 100)

        'Print My Company Name
        e.Graphics.DrawString(UrCompanyName, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 778, 10, AlignText)

        'Print My Company Address
        e.Graphics.DrawString(UrCompanyAddress1, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 30, AlignText)
        e.Graphics.DrawString(UrCompanyAddress2, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 50, AlignText)
        e.Graphics.DrawString(UrCompanyAddress3, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 70, AlignText)
        e.Graphics.DrawString(UrCompanyAddress4, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 90, AlignText)

        If UrCompanyAddress4 = Nothing Then
            e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 90, AlignText)
        Else
            e.Graphics.DrawString(UrCompanyAddress5, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 110, AlignText)
        End If

        'Print telephone
        e.Graphics.DrawString("Tel:  " & UrCompanyTelephone, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 778, 150, AlignText)

        'Draw desc
        e.Graphics.DrawString("Description: " & vbTab & TxtShortDesc.Text, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, 280)


        'Draw a line below headers
        e.Graphics.DrawLine(Pens.Black, 10, 270, 820, 270)

        '==========================================================================
        '                              Header End
        '==========================================================================

        '==========================================================================
        '                              Body Start
        '==========================================================================

        'Print Fault Info
        'To
        e.Graphics.DrawString("Contact:" & vbTab & vbTab & TxtCustCompName.Text & " - (" & ConTelNo & ")", New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 160)

        'Fault No
        e.Graphics.DrawString("Fault number:" & vbTab & LblFaultNo.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 180)

        'Invoice no
        If CmbBoxInvNo.Text = "0" Then
            ' Invoice combo text "0" prints as N/A. Any other text, an empty one included, prints
            ' as it stands.
            e.Graphics.DrawString("Invoice number:" & vbTab & "N/A", New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 200)
        Else
            e.Graphics.DrawString("Invoice number:" & vbTab & CmbBoxInvNo.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 200)
        End If


        'Status
        e.Graphics.DrawString("Status:" & vbTab & vbTab & CmbBoxStatus.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 220)

        'Ref
        e.Graphics.DrawString("Ref number:" & vbTab & TxtYourRef.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 15, 240)

        'From date
        e.Graphics.DrawString("From: " & DTPFromDate.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 220)

        'To date
        e.Graphics.DrawString("To:     " & DTPToDate.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, 555, 240)

        'RichTextBox fault
        Dim My_Start As Object = 320
        Dim My_End As Integer
        ' My_Start is an Object, so this arithmetic is late-bound and gives 240. StartPrinting is
        ' set to the heading's y minus 80 before each FormatRange call. My_End is still 0 when it
        ' is passed, so the call gets the range from the first character to TextLength, and its
        ' return value is stored back into My_End.
        RichTextBoxEx.StartPrinting = My_Start - 80
        e.Graphics.DrawString("Fault Reported:", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, My_Start)
        My_End = RTBFault.FormatRange(False, e, My_End, RTBFault.TextLength)

        'Count lines in fault
        Dim noLns As Object = Nothing
        Dim RowNum As Object = Nothing
        ' Counts the lines as the box wraps them, so a wrapped paragraph counts each of its lines
        ' (the box is narrower than the printed page, so it never counts fewer than print).
        For element As Integer = 0 To RTBFault.GetLineFromCharIndex(RTBFault.TextLength)
            noLns = element
            ' RowNum starts as Nothing, and late-bound addition treats it as 0, so the first line
            ' gives 1.
            RowNum = RowNum + 1
        Next

        'Conclusion
        Dim My_StartB = (((RowNum * 20)) + 20) + My_Start
        Dim My_EndB As Integer
        ' The conclusion starts 20 px per counted line plus 20 below the fault heading. For
        ' example, 3 lines give 3*20 + 20 + 320 = 400, and an empty fault gives 360.
        RichTextBoxEx.StartPrinting = My_StartB - 80
        e.Graphics.DrawString("Fault Conclusion:", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 15, My_StartB)
        ' StartPrinting was moved to the conclusion heading's y minus 80, and My_EndB is 0, so the
        ' conclusion is likewise passed its full range from the first character.
        My_EndB = RTBConclusion.FormatRange(False, e, My_EndB, RTBConclusion.TextLength)

        '==========================================================================
        '                              Body End
        '==========================================================================

        '==========================================================================
        '                              Footer Start
        '==========================================================================


        e.Graphics.DrawLine(Pens.Black, 10, 1064, 790, 1064)
        ' Three 1-px lines at y 1064, 1065 and 1066 form one thick rule above the footer text.
        e.Graphics.DrawLine(Pens.Black, 10, 1065, 790, 1065)
        e.Graphics.DrawLine(Pens.Black, 10, 1066, 790, 1066)

        ' The footer text is left off for "United States ($)", the same condition used for page
        ' numbers in the list printout. Email and URL are centred on x 400 at y 1067 and 1083.
        ' AlignText is then replaced with a right-to-left format, because the company block at x
        ' 778 in both headers uses that same shared object.
        If Settings.Country <> "United States ($)" Then

            'Align text center
            AlignText.Alignment = StringAlignment.Center

            'Print company email
            If Not UrCompanyEmail = Nothing Then
                e.Graphics.DrawString("Email us via " & UrCompanyEmail, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1067, AlignText)
            End If

            'Print URL
            If Not UrCompanyURL = Nothing Then
                e.Graphics.DrawString("Visit us at " & UrCompanyURL, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, 400, 1083, AlignText)
            End If

            'Align text right
            AlignText = New StringFormat(StringFormatFlags.DirectionRightToLeft)

        End If

        '==========================================================================
        '                              Footer End
        '==========================================================================

    End Sub

    ''' <summary>
    ''' Turns the chosen entry into the SELECT kept in FilterFaultsBy, which both Load_FaultList and
    ''' the printed fault list run. Every query selects the same six columns and sorts by Fault
    ''' Number, highest first, so only the WHERE clause differs between entries.
    ''' </summary>
    Private Sub CmbBoxFilters_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBoxFilters.SelectedIndexChanged

        ' Under Resume Next a failing statement is skipped and the next one runs. The date entry
        ' below depends on this.
        On Error Resume Next

        'Add filters to drop down list
        Select Case CmbBoxFilters.SelectedIndex

            Case Is = 0 'All

                'Search SQL
                FilterFaultsBy = "SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] ORDER BY [Fault Number] DESC"

            ' Single quotes in Username are doubled, so a name that contains an apostrophe stays
            ' inside the SQL string literal.
            Case Is = 1 'Mine

                'Search SQL
                FilterFaultsBy = "SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [Reported By]='" & Replace(Username, "'", "''") & "' ORDER BY [Fault Number] DESC"

            ' Date literals between # are read month first, so dates are always written as
            ' MM/dd/yyyy, whatever the regional date order.
            Case Is = 2 'Today

                'Search SQL
                FilterFaultsBy = "SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [Accepted Date]= #" & Format(Date.Today, "MM/dd/yyyy") & "# ORDER BY [Fault Number] DESC"

            ' Each InputBox reply has its backslashes turned into slashes and is converted to
            ' Date. Cancel returns an empty string, and neither that nor an unreadable entry
            ' converts. The failed assignment is skipped, so the variable keeps Date's default
            ' value, which equals Nothing. The checks below then exit, leaving the filter and the
            ' list unchanged. BETWEEN includes both end dates.
            Case Is = 3 'Date

                'Get date and replace \ with /
                Dim FromDate As Date = Replace( _
                              InputBox("Start Date", "Filter by date"), "\", "/")

                'Get date and replace \ with /
                Dim ToDate As Date = Replace( _
                              InputBox("Stop Date", "Filter by date"), "\", "/")

                'If user cancled dialogue box then exit
                If [FromDate] = Nothing Then
                    Exit Sub
                End If

                'If user cancled dialogue box then exit
                If [ToDate] = Nothing Then
                    Exit Sub
                End If

                'Search SQL
                FilterFaultsBy = "SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [Accepted Date] BETWEEN #" & Format(FromDate, "MM/dd/yyyy") & "# AND #" & Format(ToDate, "MM/dd/yyyy") & "# ORDER BY [Fault Number] DESC"

            ' Entry 4 builds no query and returns before the search reset and the reload below.
            Case Is = 4

                'Exit
                Exit Sub

            ' For status entries 5 to 13 the WHERE value is the selected entry's own text, so each
            ' entry's text must exactly match a Status value stored in tbFault.
            Case Is = 5 'Reported valid

                'Search SQL
                FilterFaultsBy = "SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [Status]='" & _
                CmbBoxFilters.Text & "' ORDER BY [Fault Number] DESC"

            Case Is = 6 'Reported Invalid

                'Search SQL
                FilterFaultsBy = "SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [Status]='" & _
                CmbBoxFilters.Text & "' ORDER BY [Fault Number] DESC"

            Case Is = 7 'Allocated

                'Search SQL
                FilterFaultsBy = "SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [Status]='" & _
                CmbBoxFilters.Text & "' ORDER BY [Fault Number] DESC"

            Case Is = 8 'In progress

                'Search SQL
                FilterFaultsBy = "SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [Status]='" & _
                CmbBoxFilters.Text & "' ORDER BY [Fault Number] DESC"

            Case Is = 9 'Dispatched

                'Search SQL
                FilterFaultsBy = "SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [Status]='" & _
                CmbBoxFilters.Text & "' ORDER BY [Fault Number] DESC"

            Case Is = 10 'To be re-viewed

                'Search SQL
                FilterFaultsBy = "SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [Status]='" & _
                CmbBoxFilters.Text & "' ORDER BY [Fault Number] DESC"

            Case Is = 11 'Sent out (awaiting return)

                'Search SQL
                FilterFaultsBy = "SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [Status]='" & _
                CmbBoxFilters.Text & "' ORDER BY [Fault Number] DESC"

            Case Is = 12 'Repair completed

                'Search SQL
                FilterFaultsBy = "SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [Status]='" & _
                CmbBoxFilters.Text & "' ORDER BY [Fault Number] DESC"

            Case Is = 13 'Parts required (repair ongoing)

                'Search SQL
                FilterFaultsBy = "SELECT DISTINCT [Id], [Fault Number], [Accepted Date], [Description], [Status], [Company Name] FROM [tbFault] WHERE [Status]='" & _
                CmbBoxFilters.Text & "' ORDER BY [Fault Number] DESC"

        End Select

        'Reset search filters
        Dim Filter As String = FilterFaultsBy, Chosen As String = CmbBoxFilters.Text
        CmbBoxSearch.SelectedIndex = 0
        TxtSearchText.Text = Nothing
        ' Clearing the search boxes runs their own handlers, which replace the filter with a search
        ' and the caption with "Select a filter": put both back.
        FilterFaultsBy = Filter
        CmbBoxFilters.Text = Chosen

        'Search DB
        Load_FaultList()

    End Sub

    ''' <summary>
    ''' Edit state: Save and Cancel are enabled, Print and Delete are disabled. ResetButtonsToNew
    ''' sets the exact opposite.
    ''' </summary>
    Public Sub ResetButtonsToSave()

        'Reset buttons
        BtnSaveFault.Enabled = True
        BtnCanSavFault.Enabled = True
        BtnPrnFault.Enabled = False
        BtnDelFault.Enabled = False

    End Sub

    ''' <summary>
    ''' Opposite of ResetButtonsToSave: Print and Delete are enabled only in this state.
    ''' </summary>
    Public Sub ResetButtonsToNew()

        'Reset buttons
        BtnSaveFault.Enabled = False
        BtnCanSavFault.Enabled = False
        BtnPrnFault.Enabled = True
        BtnDelFault.Enabled = True

    End Sub

    ''' <summary>
    ''' Setting ConIdNo, AllocIdNo and FaultIdNo to 0 detaches the form from any stored record.
    ''' Labels go back to the "-" placeholder, combo boxes are cleared through their text rather
    ''' than their selection, and both date pickers are set to today.
    ''' </summary>
    Public Sub ClearItemInfo()

        'Clear Item data
        ConIdNo = 0
        AllocIdNo = 0
        FaultIdNo = 0
        LblFaultNo.Text = "-"
        LblFaultDate.Text = "-"
        LblFaultTime.Text = "-"
        LblFaultCreator.Text = "-"
        RTBFault.Text = Nothing
        RTBConclusion.Text = Nothing
        RTBNotes.Text = Nothing
        TxtShortDesc.Text = Nothing
        TxtCustCompName.Text = Nothing
        CmbBoxInvNo.Text = Nothing
        TxtAllocTo.Text = Nothing
        TxtYourRef.Text = Nothing
        CmbBoxStatus.Text = Nothing
        TxtSpareInfo.Text = Nothing
        DTPFromDate.Text = Date.Today
        DTPToDate.Text = Date.Today

    End Sub

    ''' <summary>
    ''' Despite its name, this handles DtgItemsList. A click puts the buttons into the edit state
    ''' before Show_Panels runs, then gives focus back to the grid.
    ''' </summary>
    Private Sub DtgPartsList_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtgItemsList.CellClick

        '==============================================================
        '                   Display Data Starts
        '==============================================================

        'Reset buttons
        ResetButtonsToSave()

        'Show panels
        Show_Panels()

        'Display data
        DtgItemsList.Focus()


    End Sub

    ''' <summary>
    ''' Enter opens the panels just as a click does, but leaves the button states as they are; other
    ''' keys do nothing here.
    ''' </summary>
    Private Sub DtgPartsList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtgItemsList.KeyDown

        If e.KeyCode = Keys.Enter Then
            '==============================================================
            '                   Display Data Starts
            '==============================================================

            'Show panels
            Show_Panels()

        End If

    End Sub

End Class

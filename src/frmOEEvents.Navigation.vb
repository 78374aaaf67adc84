' Runs the events form's startup, its resizing, the collapsible events list and the navigation
' buttons that switch pages of TabControl1. Load fills the events grid from the Events table, then
' clears the event fields and fills the lookup lists and grids. Every navigation handler except
' cmdBasic_Click stops with a message while lEventrec is negative. Past that check, each one calls
' clear_buttons to reset all the buttons, paints itself blue, selects its page, sets lblTop from
' sEventname and loads that page's data. Some handlers also read rights flags from sRights.
Imports C1.C1PrintDocument
Partial Public Class frmOEEvents
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region
    Private Sub frmOEEvents_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SplitContainer1.SplitterDistance = 158
        Panel2.Height = 25
        lblTop.Text = ""
        ' Runs before the grid test below, because it resets grdEvents to a single header row and
        ' adds one row per event.
        Call load_existing_events()
        ' A single row means no events were found, so the list collapses to the width of
        ' PictureBox2, the same state PictureBox2_Click toggles.
        If grdEvents.Rows = 1 Then
            Panel1.Width = PictureBox2.Width
            grdEvents.Visible = False
        Else
            Panel1.Width = 220
            grdEvents.Visible = True
        End If
        cmdSearch.Top = 14000

        Call clear_event()
        Call load_incident_fields()
        Call load_event_categories()
        Call load_terms_and_weeks()
        Call load_teachers()
        Call load_contractors()
        Call setup_grids()
        Call setup_grdTransport()
        Call setup_grdAccommodation()
        optDocs2.Checked = True
        ' Keeps cmdBasic's colour in lback before any navigation handler repaints it.
        lback = cmdBasic.BackColor
        ' Puts the label 10 pixels below the bottom of grdRisks, whatever height the grid was
        ' given.
        Label207.Top = grdRisks.Top + grdRisks.Height + 10
        Cursor.Current = Cursors.Arrow
        ' The tabs are removed from the highest index (2) down to 0, so each removal leaves the
        ' lower indices unchanged. Removing index 0 first would shift the other pages down and
        ' remove the wrong tabs.
        If get_default("Hide SAP") = "True" Then
            Dim p As TabPage
            p = TabControl6.TabPages(2)
            TabControl6.TabPages.Remove(p)
        End If
        If get_default("Hide Risks") = "True" Then
            Dim p As TabPage
            p = TabControl6.TabPages(1)
            TabControl6.TabPages.Remove(p)
        End If
        If get_default("Hide Hazards") = "True" Then
            Dim p As TabPage
            p = TabControl6.TabPages(0)
            TabControl6.TabPages.Remove(p)
        End If
        Button12.Left = GroupBox12.Left + GroupBox12.Width + 130
        Call load_last_years_events()
    End Sub


    Private Sub frmOEEvents_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' On every resize the form is pinned to the top-left corner at the main window size. The
        ' splitter and top panel are then set back to their fixed sizes.
        ' A maximized window keeps its bounds, as on Windows; under Mono setting them would resize
        ' it back and forth without end.
        If Me.WindowState <> FormWindowState.Maximized Then
            Me.Left = 0
            Me.Top = 0
            Me.Width = lMainsizex
            Me.Height = lMainsizey
        End If
        ' The splitter and header panel are reset even when the window is maximized.
        SplitContainer1.SplitterDistance = 158
        Panel2.Height = 25
    End Sub
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' The panel is either collapsed to the picture's width or expanded to 220, and the grid is
        ' shown only when expanded.
        If Panel1.Width = PictureBox2.Width Then
            Panel1.Width = 220
            grdEvents.Visible = True
        Else
            Panel1.Width = PictureBox2.Width
            grdEvents.Visible = False
        End If
        ' Scrolls the grid back to its first column after the width change.
        grdEvents.LeftCol = 0
    End Sub


    ''' <summary>
    ''' Fills grdEvents with one row per event, ordered by title. Column 0 is a hidden record ID and
    ''' column 3 is a hidden, headerless sort key built from the start date. With no events the grid
    ''' keeps only its header row, and Load tests for that.
    ''' </summary>
    Private Sub load_existing_events()
        Dim dt As DataTable
        Dim adapter As WDABase
        Dim i As Integer
        Dim msg As String
        With grdEvents
            .Rows = 1
            .Cols = 4
            .Column(0).Width = 0
            .Column(1).Width = 120
            .Column(2).Width = 60
            .Column(3).Width = 0
            .Cell(0, 0).Text = "RecordID"
            .Cell(0, 1).Text = "Name"
            .Cell(0, 2).Text = "Start Date"
            .LeftCol = 0
        End With
        adapter = New WDABase
        adapter.OpenConnection()
        adapter.SQL = "Select [ID],[Title],[Startdate] from [Events] order by [Title]"
        adapter.InitialiseCommand()
        adapter.InitialiseDataAdapter()
        dt = New Data.DataTable
        adapter.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            grdEvents.Rows = dt.Rows.Count + 1
            For i = 0 To dt.Rows.Count - 1
                grdEvents.Cell(i + 1, 0).Text = "" & dt.Rows(i).Item(0).ToString
                grdEvents.Cell(i + 1, 1).Text = "" & dt.Rows(i).Item(1)
                grdEvents.Cell(i + 1, 2).Text = "" & dt.Rows(i).Item(2)
                ' The key reorders a day/month/year string into year, month, day, so text sorting
                ' follows date order. For example, dd/mm/yyyy becomes yyyymmdd: the last 4
                ' characters, then characters 4 to 5, then the first 2. Values that IsDate rejects
                ' get no key.
                msg = "" & dt.Rows(i).Item(2)
                If IsDate(msg) Then
                    msg = sRight(msg, 4) & Mid(msg, 4, 2) & sLeft(msg, 2)
                    grdEvents.Cell(i + 1, 3).Text = msg
                End If
            Next
        End If
        adapter.Dispose()
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Returns every navigation button to the shared lButtonColour and lbuttonfore colours. Each
    ''' handler calls this before it highlights itself, so only one button is ever shown as
    ''' selected.
    ''' </summary>
    Private Sub clear_buttons()
        cmdOutcomes.BackColor = lButtonColour
        cmdOutcomes.ForeColor = lbuttonfore
        cmdStudents.BackColor = lButtonColour
        cmdStudents.ForeColor = lbuttonfore
        cmdRAMS.BackColor = lButtonColour
        cmdRAMS.ForeColor = lbuttonfore
        cmdBasic.BackColor = lButtonColour
        cmdBasic.ForeColor = lbuttonfore
        cmdDocs.BackColor = lButtonColour
        cmdDocs.ForeColor = lbuttonfore
        cmdRoles.BackColor = lButtonColour
        cmdRoles.ForeColor = lbuttonfore
        cmdSenior.BackColor = lButtonColour
        cmdSenior.ForeColor = lbuttonfore
        cmdStrengths.BackColor = lButtonColour
        cmdStrengths.ForeColor = lbuttonfore
        cmdIncidents.BackColor = lButtonColour
        cmdIncidents.ForeColor = lbuttonfore
        cmdEvaluation.BackColor = lButtonColour
        cmdEvaluation.ForeColor = lbuttonfore
        cmdEmails.BackColor = lButtonColour
        cmdEmails.ForeColor = lbuttonfore

    End Sub

    ''' <summary>
    ''' Unlike the other navigation handlers, this one does not check lEventrec, so the basic
    ''' details page opens even when no event is chosen.
    ''' </summary>
    Private Sub cmdBasic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBasic.Click
        clear_buttons()
        cmdBasic.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdBasic.ForeColor = Color.White
        TabControl1.SelectedIndex = 0
        lblTop.Text = "Basic Details for " & sEventname
    End Sub
    Private Sub cmdDocs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDocs.Click
        If lEventrec < 0 Then
            MsgBox("Please specify an event before selecting this option")
            Exit Sub
        End If
        clear_buttons()
        cmdDocs.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdDocs.ForeColor = Color.White
        TabControl1.SelectedIndex = 1
        TabControl3.SelectedIndex = 0
        ' Character 22 of sRights is the rights flag for the user-documents controls. Without it,
        ' those controls are all hidden.
        If Mid(sRights, 22, 1) = "1" Then
            cmdVisidocs.Visible = True
        Else
            cmdVisidocs.Visible = False
            cmdSeldocs.Visible = False
            Label213.Visible = False
            grduserdocs.Visible = False
        End If
        Panel37.Height = 20
        lblTop.Text = "Event documents for " & sEventname
        ' Counts the rows of both grids and subtracts 2, one header row for each grid.
        txtCopies1.Text = "" & (grdStudents.Rows + grdHelpers.Rows - 2).ToString
        Dim ncopies As Integer = 0
        If cmbTIC.Text <> "" Then
            ncopies = ncopies + 1
        End If
        Dim k As Integer
        ' Adding a trailing line break makes each line end in one, so the loop counts lines. After
        ' each count it keeps the text past the CR/LF pair (Len - k - 1 characters). For example,
        ' "A" CRLF "B" becomes "A" CRLF "B" CRLF and counts 2. Empty staff text still counts 1.
        Dim msg As String = txtStaff.Text & vbCrLf
        k = InStr(msg, vbCrLf)
        Do While k > 0
            ncopies = ncopies + 1
            msg = sRight(msg, Len(msg) - k - 1)
            k = InStr(msg, vbCrLf)
        Loop
        msg = txtAdults.Text & vbCrLf
        k = InStr(msg, vbCrLf)
        ' This loop needs k > 1, so it stops at the first empty line. Empty adults text therefore
        ' adds nothing, unlike the staff loop.
        Do While k > 1
            ncopies = ncopies + 1
            msg = sRight(msg, Len(msg) - k - 1)
            k = InStr(msg, vbCrLf)
        Loop
        msg = cmbOutside1.Text
        If msg <> "" Then
            ncopies = ncopies + 1
        End If
        msg = cmbOutside2.Text
        If msg <> "" Then
            ncopies = ncopies + 1
        End If
        txtcopies2.Text = "" & ncopies.ToString
        Call display_local_docs()
    End Sub

    ''' <summary>
    ''' Rebuilds grdDocstoprint for the chosen document source. The header row and column 0 are
    ''' hidden. Column 1 holds titles; for external documents, column 0 holds the part before the
    ''' caret.
    ''' </summary>
    Private Sub display_local_docs()
        Dim i, k As Integer
        Dim msg, m As String
        Dim adapter As WDABase
        Dim dt As DataTable
        With grdDocstoprint
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Column(0).Width = 0
            .Row(0).Height = 0
            .Rows = 1
            .BackColorActiveCellSel = .BackColorSel
        End With
        ' These start hidden and only the externals branch can show cmdSeldocs again, so switching
        ' source never leaves them visible by mistake.
        cmdSeldocs.Visible = False
        grduserdocs.Visible = False
        Label213.Visible = False
        adapter = New WDABase
        adapter.OpenConnection()
        If optOfficial.Checked Then
            ' Official titles whose third character is a period are left out.
            adapter.SQL = "Select [Title] from [Documents] where [Official] = True and mid([Title],3,1)<>'.'"
        ElseIf optUnofficial.Checked Then
            adapter.SQL = "Select [Title] from [Documents] where [Official] = False"
        ElseIf optExternals.Checked Then
            ' The external documents come from the Userdocs field of the current event's single
            ' row, not from the Documents table.
            adapter.SQL = "Select [Userdocs] from [Events] where [ID] = " & lEventrec.ToString
            If Mid(sRights, 22, 1) = "1" Then
                cmdSeldocs.Visible = True
            End If
        End If
        adapter.InitialiseCommand()
        adapter.InitialiseDataAdapter()
        dt = New Data.DataTable
        adapter.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            If optOfficial.Checked Or optUnofficial.Checked Then
                Label213.Visible = False
                For i = 0 To dt.Rows.Count - 1
                    grdDocstoprint.Rows = grdDocstoprint.Rows + 1
                    grdDocstoprint.Cell(grdDocstoprint.Rows - 1, 1).Text = "" & dt.Rows(i).Item(0)
                Next
            Else
                ' Userdocs holds entries ended by "|", each split at its first "^". For example,
                ' "a^b|c^d|" gives two rows, a/b and c/d. An entry with no caret is skipped, and
                ' text after the last pipe is never read.
                msg = "" & dt.Rows(0).Item(0)
                k = InStr(msg, "|")
                Do While k > 0
                    m = sLeft(msg, k - 1)
                    msg = sRight(msg, Len(msg) - k)
                    ' k is reused for the caret position here, then reset from the pipe search at
                    ' the end of the loop.
                    k = InStr(m, "^")
                    If k > 0 Then
                        grdDocstoprint.Rows = grdDocstoprint.Rows + 1
                        grdDocstoprint.Cell(grdDocstoprint.Rows - 1, 0).Text = sLeft(m, k - 1)
                        grdDocstoprint.Cell(grdDocstoprint.Rows - 1, 1).Text = sRight(m, Len(m) - k)
                    End If
                    k = InStr(msg, "|")
                Loop
            End If
        End If
        adapter.CloseConnection()
        dt.Dispose()
        adapter.Dispose()
    End Sub
    Private Sub cmdSenior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSenior.Click
        If lEventrec < 0 Then
            MsgBox("Please specify an event before selecting this option")
            Exit Sub
        End If
        clear_buttons()
        cmdSenior.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdSenior.ForeColor = Color.White
        ' Page 4 of TabControl1; load_helpers fills it each time it is opened.
        TabControl1.SelectedIndex = 4
        lblTop.Text = "Senior Leader Evaluation for " & sEventname
        Call load_helpers()
    End Sub
    Private Sub cmdRoles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRoles.Click
        If lEventrec < 0 Then
            MsgBox("Please specify an event before selecting this option")
            Exit Sub
        End If
        clear_buttons()
        cmdRoles.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdRoles.ForeColor = Color.White
        TabControl1.SelectedIndex = 3
        ' Roles and strengths share page 3 and differ only in which TabControl8 page is selected.
        TabControl8.SelectedIndex = 1
        Panel38.Height = 22
        lblTop.Text = "Task Roles and Socioemotional Roles for " & sEventname
        Call display_roles()
    End Sub
    Private Sub cmdStrengths_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStrengths.Click
        If lEventrec < 0 Then
            MsgBox("Please specify an event before selecting this option")
            Exit Sub
        End If
        clear_buttons()
        cmdStrengths.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdStrengths.ForeColor = Color.White
        TabControl1.SelectedIndex = 3
        TabControl8.SelectedIndex = 0
        lblTop.Text = "Student Strengths for " & sEventname
        Panel38.Height = 22
        Call display_strengths()
    End Sub
    Private Sub cmdIncidents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIncidents.Click
        If lEventrec < 0 Then
            MsgBox("Please specify an event before selecting this option")
            Exit Sub
        End If
        clear_buttons()
        cmdIncidents.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdIncidents.ForeColor = Color.White
        TabControl1.SelectedIndex = 5
        lblTop.Text = "Incidents associated with " & sEventname
        ' Clears the incident form before reloading the list, then enables the incident editing
        ' controls.
        Call clear_incident()
        Call load_incidents()
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox4.Enabled = True
        GroupBox8.Enabled = True
        txtProgtype.Enabled = True
        cmdAddIncident.Enabled = True
        cmdDeleteIncident.Enabled = True
        cmdPrintIncident.Enabled = True
    End Sub


    Private Sub cmdStudents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStudents.Click
        If lEventrec < 0 Then
            MsgBox("Please specify an event before selecting this option")
            Exit Sub
        End If
        clear_buttons()
        cmdStudents.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdStudents.ForeColor = Color.White
        TabControl1.SelectedIndex = 6
        lblTop.Text = "Students attached to " & sEventname
        load_grdSelect()

    End Sub

    Private Sub cmdRAMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRAMS.Click
        If lEventrec < 0 Then
            MsgBox("Please specify an event before selecting this option")
            Exit Sub
        End If
        clear_buttons()
        cmdRAMS.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdRAMS.ForeColor = Color.White
        ' Loads hazards and SAPs each time the page opens. The inner tab is chosen by reference,
        ' because Load may have removed pages and shifted their indices.
        TabControl1.SelectedIndex = 7
        lblTop.Text = "RAMS and SAP for " & sEventname
        Call load_hazards()
        Call load_saps()
        TabControl6.SelectedTab = TabPage34
    End Sub

    Private Sub cmdOutcomes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutcomes.Click, cmdEvaluation.Click
        ' Both open the report and evaluation page, Outcomes at its curriculum areas and outcomes,
        ' Evaluation at its item ratings.
        If lEventrec < 0 Then
            MsgBox("Please specify an event before selecting this option")
            Exit Sub
        End If
        clear_buttons()
        ' sender is typed as Object, so these colour settings are late-bound and work for either
        ' of the two buttons.
        sender.BackColor = Color.FromArgb(255, 0, 105, 255)
        sender.ForeColor = Color.White
        TabControl1.SelectedIndex = 9
        ' Page 0 of TabControl5 is for outcomes and page 1 for evaluation. The top label is then
        ' set by update_top_label, not here.
        If sender Is cmdOutcomes Then TabControl5.SelectedIndex = 0 Else TabControl5.SelectedIndex = 1
        update_top_label()
    End Sub
    Private Sub txtTitle_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitle.GotFocus
        ' Keeps the title as it was on entry in the shared sDatain field.
        sDatain = txtTitle.Text
    End Sub


    Private Sub txtTitle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTitle.KeyDown
        ' Enter (13) and Down arrow (40) both move focus to the location box. Suppressing the key
        ' press stops the keystroke from also reaching the title box.
        If e.KeyCode = 13 Or e.KeyCode = 40 Then
            txtLocation.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

End Class

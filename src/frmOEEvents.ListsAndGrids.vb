Option Strict Off
Option Explicit On
Imports FlexCell

Partial Public Class frmOEEvents
    Inherits System.Windows.Forms.Form

#Region "Showing an event"
    ''' <summary>
    ''' Loads the event on row iRow of grdEvents into sEDetails and onto the screen. The columns of
    ''' [Events] follow the sEDetails slots: 0 is the ID, 1 the title and so on to 71, the timing.
    ''' </summary>
    Private Sub action_this_event(ByVal iRow As Integer)
        Dim oDB As WDABase
        Dim dt As DataTable
        Dim i, k As Integer
        Dim sItems() As String

        ' Row 0 is the grid's heading, so only data rows load. clear_event runs first so that no
        ' value from the previous event survives in sEDetails or on screen when this event's row
        ' has fewer columns.
        If iRow < 1 Or iRow > grdEvents.Rows - 1 Then Exit Sub
        clear_event()
        iEventrow = iRow
        ' Column 0 of grdEvents holds the record ID; Val turns a blank or non-numeric cell into 0,
        ' which matches no [Events] row.
        lEventrec = Val(grdEvents.Cell(iRow, 0).Text)

        oDB = New WDABase
        oDB.OpenConnection()
        ' The ID is passed as a parameter rather than pasted into the SQL. At most the first
        ' returned row is read.
        oDB.SQL = "Select * from [Events] where [ID] = ?"
        oDB.InitialiseCommand()
        oDB.Command.Parameters.AddWithValue("[ID]", lEventrec)
        dt = New DataTable
        oDB.FillDataTable(dt)
        ' With no matching row, sEDetails keeps the empty slots clear_event gave it, and the event
        ' shows blank.
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Columns.Count - 1
                ' Slots run 0 to 71, so extra columns are ignored. The "" & turns a Null column
                ' into an empty string, so every filled slot compares cleanly with "".
                If i <= 71 Then sEDetails(i) = "" & dt.Rows(0).Item(i)
            Next
        End If
        dt.Dispose()
        oDB.Dispose()

        ' sEventname is the name that update_top_label and lblTop add after each page heading.
        sEventname = sEDetails(1)
        sVisidocs = sEDetails(68)
        ' show_basic needs sEDetails filled first, because every box and tick list is set straight
        ' from its slots.
        show_basic()

        ' The setup routines reset the student, helper and special-education grids to their
        ' headings before the load routines add rows, so rows from the previous event are not
        ' kept.
        setup_grdStudents()
        setup_grdHelpers()
        setup_grdSpeced()
        load_current_takers()
        load_current_helpers()
        load_persons()
        setup_signposts()
        display_signposts()
        display_documents()
        load_hazards()
        load_saps()
        ' The ten item ratings are "rating|comment~" records, in item order.
        setup_grdItems()
        sItems = Split("" & sEDetails(56), "~")
        ' Each record ends with "~", so Split leaves an empty last element and UBound equals the
        ' record count. For example, "4|Good~3|~" gives three parts and UBound 2, so rows 1 and 2
        ' are filled. At most ten rows are filled.
        For i = 1 To Math.Min(10, UBound(sItems))
            k = InStr(sItems(i - 1), "|")
            ' An item with no "|" leaves its row as setup_grdItems left it. "3|" puts "3" in
            ' column 1 and an empty comment in column 2.
            If k > 0 Then
                grdItems.Cell(i, 1).Text = sLeft(sItems(i - 1), k - 1)
                grdItems.Cell(i, 2).Text = sRight(sItems(i - 1), Len(sItems(i - 1)) - k)
            End If
        Next
        load_outcomes()
        display_event_goals()
        ' The page buttons and Delete are shown only once an event is on screen.
        cmdBack.Visible = True
        cmdNext.Visible = True
        cmdDelete.Visible = True
        lblTop.Text = "Basic Details for " & sEventname
    End Sub

    ''' <summary>
    ''' Empties sEDetails and the screen. -999 in lEventrec means no event is shown, which the page
    ''' buttons test with lEventrec &lt; 0.
    ''' </summary>
    Private Sub clear_event()
        ' Every save path checks lEventrec > 0, so -999 also stops edits from being written while
        ' the form is empty.
        lEventrec = -999
        sEventname = ""
        sVisidocs = ""
        ' ReDim gives 101 slots, 0 to 100, more than the 72 read from [Events]. Every slot starts
        ' as Nothing, which compares equal to "".
        ReDim sEDetails(100)
        ' With sEDetails empty, show_basic blanks every basic box and unticks every list. It also
        ' sets and then releases bLoading.
        show_basic()
        ' Slot 20 is now empty, so the three goal grids come back with only their headings and
        ' five blank rows.
        display_event_goals()
        lblTop.Text = ""
    End Sub

    ''' <summary>
    ''' Shows the basic and approval details held in sEDetails. bLoading stops the check boxes from
    ''' saving while they are set.
    ''' </summary>
    Private Sub show_basic()
        ' These two arrays are paired by index, and ticks_Save uses the same order. A grid and its
        ' slot must move together in both places.
        Dim grids() As FlexCell.Grid = {grdType, grdTimes, grdStaffing, grdTransport2, grdAccommodation2}
        Dim slots() As Integer = {3, 36, 38, 34, 35}
        Dim i, k As Integer
        Dim bTick As Boolean
        Dim sName As String
        Dim dt As DataTable

        ' While bLoading is True, the check box and tick list handlers exit without saving the
        ' values being set here.
        bLoading = True
        txtTitle.Text = sEDetails(1)
        txtTitle2.Text = sEDetails(1)
        cmbCategory.Text = sEDetails(2)
        ' Slot 4 fills both the person-in-charge combo and its copy on the approval page.
        cmbTIC.Text = sEDetails(4)
        txtPIC.Text = sEDetails(4)
        txtLocation.Text = sEDetails(5)
        cmbTerm.Text = sEDetails(6)
        txtStart3.Text = sEDetails(7)
        txtStartdate.Text = sEDetails(7)
        txtStarttime.Text = sEDetails(8)
        txtEnd3.Text = sEDetails(9)
        txtEnddate.Text = sEDetails(9)
        txtEndtime.Text = sEDetails(10)
        txtAdults.Text = sEDetails(12)
        txtCost.Text = sEDetails(13)
        txtFinancial.Text = sEDetails(14)
        txtTransportcomment.Text = sEDetails(15)
        txtAccomcomment.Text = sEDetails(16)
        txtCurriculum.Text = sEDetails(18)
        ' A Yes/No column reads back as "True", or as "-1" or "1" where it is stored as a number.
        chkPlanner.Checked = (sEDetails(25) = "True" Or Val(sEDetails(25)) <> 0)
        chkSOLVELIX.Checked = (sEDetails(26) = "True" Or Val(sEDetails(26)) <> 0)
        chkPrevisit.Checked = (sEDetails(27) = "True" Or Val(sEDetails(27)) <> 0)
        chkPrincipalApproval.Checked = (sEDetails(39) = "True" Or Val(sEDetails(39)) <> 0)
        txtAgerange.Text = sEDetails(28)
        txtMaxboys.Text = sEDetails(29)
        txtMaxgirls.Text = sEDetails(30)
        txtASratio.Text = sEDetails(31)
        txtLPratio.Text = sEDetails(32)
        txtProgramme.Text = sEDetails(33)
        ' cmbContractor and cmbOutside1 show the same slot 37, and detail_LostFocus saves either
        ' one to [Contractor1].
        cmbContractor.Text = sEDetails(37)
        cmbOutside1.Text = sEDetails(37)
        txtMaxkids.Text = sEDetails(41)
        cmbContact.Text = sEDetails(42)
        txtPurpose.Text = sEDetails(43)
        cmbOutside2.Text = sEDetails(45)
        txtStaff.Text = sEDetails(46)
        txtKnowledge.Text = sEDetails(47)
        txtNoTeachers.Text = sEDetails(48)
        txtNoKids.Text = sEDetails(49)
        txtNoVolunteers.Text = sEDetails(50)
        txtNoNights.Text = sEDetails(51)
        txtTransportused.Text = sEDetails(52)
        txtDistance.Text = sEDetails(53)
        txtCosts.Text = sEDetails(54)
        txtDocs1.Text = sEDetails(62)
        txtDocs2.Text = sEDetails(63)
        txtHours.Text = sEDetails(66)
        txtGroup.Text = sEDetails(67)
        txtTiming.Text = sEDetails(71)
        ' The other adults are kept one to a line.
        fill_records(grdSelected, Replace("" & sEDetails(12), vbCrLf, "~"))

        ' Type, time period and staffing are flag strings, one character per row; transport and
        ' accommodation are "|"-terminated lists of the ticked names.
        For k = 0 To 4
            ' Before setup_grids has laid them out, the lists have no tick column yet.
            If grids(k).Cols < 3 Then Continue For
            ' Row i of a flag grid reads character i of the slot. With slot 3 = "0101", rows 2 and
            ' 4 are ticked. Mid past the end of the string returns "", so rows beyond the stored
            ' flags come out unticked.
            For i = 1 To grids(k).Rows - 1
                If k < 3 Then
                    bTick = (Mid("" & sEDetails(slots(k)), i, 1) = "1")
                Else
                    ' The leading "|" lets the first name match too. With "By bus|Motel|", the
                    ' search is for "|By bus|" inside "|By bus|Motel|". Requiring "|" on both
                    ' sides keeps "bus" from matching inside "By bus".
                    bTick = InStr("|" & sEDetails(slots(k)), "|" & grids(k).Cell(i, 1).Text & "|") > 0
                End If
                ' The checkbox cell holds "1" or "0" as text, and ticks_Save reads that same text
                ' back.
                If bTick Then grids(k).Cell(i, 2).Text = "1" Else grids(k).Cell(i, 2).Text = "0"
            Next
        Next

        ' The teacher code of the person in charge, and the contact and role of the contractor, come
        ' from [Staff], matched on "Family name, First names" as the printed forms do.
        lblCode.Text = ""
        ' The three labels are cleared first, so a name with no [Staff] row leaves them blank
        ' instead of showing the previous event's values.
        lblContact.Text = ""
        lblRole.Text = ""
        ' On pass 0 the name is the person in charge from slot 4; on pass 1 it is the contractor
        ' from slot 37. An empty name skips the lookup.
        For k = 0 To 1
            If k = 0 Then sName = "" & sEDetails(4) Else sName = "" & sEDetails(37)
            If sName <> "" Then
                ' Columns come back in the order asked for: Item(0) is [Code], Item(1) is
                ' [OrgContact] and Item(2) is [Role]. Only the first matching staff row is used.
                dt = staff_named("[Code],[OrgContact],[Role]", sName)
                If dt.Rows.Count > 0 Then
                    If k = 0 Then
                        lblCode.Text = "" & dt.Rows(0).Item(0)
                    Else
                        lblContact.Text = "" & dt.Rows(0).Item(1)
                        lblRole.Text = "" & dt.Rows(0).Item(2)
                    End If
                End If
                dt.Dispose()
            End If
        Next
        ' bLoading must go back to False here, or every check box and tick list on the basic page
        ' stops saving.
        bLoading = False
    End Sub

    ''' <summary>
    ''' Puts the current event's name after the heading of the page that is showing.
    ''' </summary>
    Private Sub update_top_label()
        ' Pages 2 and 8 have no case, so selecting them leaves the heading as it was.
        Select Case TabControl1.SelectedIndex
            Case 0 : lblTop.Text = "Basic Details for " & sEventname
            Case 1 : lblTop.Text = "Event documents for " & sEventname
            Case 3
                ' Page 3 holds its own tab control: page 0 is strengths and any other page is
                ' roles.
                If TabControl8.SelectedIndex = 0 Then
                    lblTop.Text = "Student Strengths for " & sEventname
                Else
                    lblTop.Text = "Task Roles and Socioemotional Roles for " & sEventname
                End If
            Case 4 : lblTop.Text = "Senior Leader Evaluation for " & sEventname
            Case 5 : lblTop.Text = "Incidents associated with " & sEventname
            Case 6 : lblTop.Text = "Students attached to " & sEventname
            Case 7 : lblTop.Text = "RAMS and SAP for " & sEventname
            Case 9 : lblTop.Text = "Report and Evaluation for " & sEventname
            Case 10 : lblTop.Text = "Sending emails relating to " & sEventname
        End Select
    End Sub

    Private Sub grdEvents_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdEvents.MouseClick
        ' A click on the heading row gives MouseRow 0 and is ignored.
        If grdEvents.MouseRow > 0 Then
            action_this_event(grdEvents.MouseRow)
            update_top_label()
        End If
    End Sub

    Private Sub TabControl4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl4.SelectedIndexChanged
        ' The approval pages show the title, person in charge and dates of the pre-approval page.
        txtTitle2.Text = txtTitle.Text
        ' These assignments only copy text between boxes. Nothing is saved until one of the boxes
        ' loses focus with changed text.
        txtPIC.Text = cmbTIC.Text
        txtStartdate.Text = txtStart3.Text
        txtEnddate.Text = txtEnd3.Text
    End Sub

    ''' <summary>
    ''' With an event showing, the form is cleared for a new one. Otherwise the details typed on the
    ''' pre-approval page become a new event, which is then shown.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Dim i As Integer
        Dim oDB As WDABase

        ' The first click with an event showing only clears the form. A second click, after typing
        ' the details, creates the new event.
        If lEventrec > 0 Then
            clear_event()
            txtTitle.Focus()
            Exit Sub
        End If
        If Trim(txtTitle.Text) = "" Then
            MsgBox("Please enter a title for the new event")
            Exit Sub
        End If
        ' Titles are compared with column 1 of grdEvents as shown, so a title matching an existing
        ' event exactly is refused.
        For i = 1 To grdEvents.Rows - 1
            If grdEvents.Cell(i, 1).Text = txtTitle.Text Then
                MsgBox("An event with this title already exists")
                Exit Sub
            End If
        Next

        ' A fresh sEDetails holds only the pre-approval fields set below. Every other slot is
        ' Nothing and reads as "".
        ReDim sEDetails(100)
        sEDetails(1) = txtTitle.Text
        sEDetails(2) = cmbCategory.Text
        sEDetails(4) = cmbTIC.Text
        sEDetails(5) = txtLocation.Text
        sEDetails(7) = txtStart3.Text
        sEDetails(9) = txtEnd3.Text
        sEDetails(13) = txtCost.Text
        sEDetails(18) = txtCurriculum.Text
        sEDetails(37) = cmbContractor.Text
        sEDetails(67) = txtGroup.Text
        sEDetails(71) = txtTiming.Text
        ' As with incidents, -999 is passed to save_event. The search at the end looks for
        ' lEventrec among the reloaded IDs, so it relies on save_event leaving the new record's ID
        ' in lEventrec.
        lEventrec = -999
        oDB = New WDABase
        oDB.save_event(lEventrec, "")
        oDB.Dispose()

        load_existing_events()
        ' The event list and its wider panel are shown only once the grid has a row below its
        ' heading.
        If grdEvents.Rows > 1 Then
            Panel1.Width = 220
            grdEvents.Visible = True
        End If
        For i = 1 To grdEvents.Rows - 1
            If Val(grdEvents.Cell(i, 0).Text) = lEventrec Then
                ' The new event is then loaded back from [Events], so the screen shows what was
                ' stored.
                action_this_event(i)
                Exit For
            End If
        Next
    End Sub
#End Region

#Region "Lists and grids"
    ''' <summary>
    ''' sNames has 26 entries, 0 to 25. Slot n of sIDetails is saved to column n; for example, slot
    ''' 14 goes to [Activity], which manage_activity names directly. Slot 0 is never copied.
    ''' iIncidentfields above 25 would index past the end of sNames.
    ''' </summary>
    Private Sub load_incident_fields()
        ' The column of [Incidents] that each sIDetails slot is saved to, as save_incident names it.
        Dim sNames() As String = {"", "[Event ID]", "[Location]", "[IDate]", "[ITime]", "[Severity]", "[Types]", _
            "[Days lost]", "[Ended participation]", "[Weather]", "[Weather comment]", "[Injury]", "[Injury other]", _
            "[Event type]", "[Activity]", "[Activity other]", "[In charge]", "[Age]", "[Gender]", "[Position]", _
            "[General comment]", "[FUWho]", "[FUAction]", "[FUDate]", "[FUResponsible]", "[FUComment]"}
        Dim i As Integer
        For i = 1 To iIncidentfields
            sIncidentfields(i) = sNames(i)
        Next
    End Sub

    Private Sub load_event_categories()
        ' The risk level chosen here picks the documents shown (display_documents).
        Dim i As Integer
        cmbCategory.Items.Clear()
        ' This gives the seven entries "Risk level 1" to "Risk level 7".
        For i = 1 To 7
            cmbCategory.Items.Add("Risk level " & i.ToString)
        Next
    End Sub

    Private Sub load_terms_and_weeks()
        Dim i As Integer
        cmbTerm.Items.Clear()
        ' This gives the four entries "Term 1" to "Term 4".
        For i = 1 To 4
            cmbTerm.Items.Add("Term " & i.ToString)
        Next
    End Sub

    ''' <summary>
    ''' Teachers fill the person-in-charge, staff and school contact boxes; everyone else on the
    ''' staff list fills the contractor boxes. Names read "Family name, First names".
    ''' </summary>
    Private Sub load_teachers()
        Dim oDB As New WDABase
        Dim dt As New DataTable
        Dim i As Integer
        Dim sName As String
        cmbTIC.Items.Clear()
        cmbStaff.Items.Clear()
        cmbContact.Items.Clear()
        oDB.OpenConnection()
        ' Names are built as "Family name, First names", the form staff_named splits on ", ". A
        ' teacher with no first names is listed by family name alone, which staff_named then
        ' matches on [Family name] only.
        oDB.SQL = "Select [Family name],[First names] from [Staff] where [Category] = 'Teacher' order by [Family name],[First names]"
        oDB.FillDataTable(dt)
        For i = 0 To dt.Rows.Count - 1
            sName = "" & dt.Rows(i).Item(0)
            If "" & dt.Rows(i).Item(1) <> "" Then sName = sName & ", " & dt.Rows(i).Item(1)
            cmbTIC.Items.Add(sName)
            cmbStaff.Items.Add(sName)
            cmbContact.Items.Add(sName)
        Next
        dt.Dispose()
        oDB.Dispose()
    End Sub

    Private Sub load_contractors()
        Dim oDB As New WDABase
        Dim dt As New DataTable
        Dim i As Integer
        Dim sName As String
        cmbContractor.Items.Clear()
        cmbOutside1.Items.Clear()
        cmbOutside2.Items.Clear()
        oDB.OpenConnection()
        ' SQL treats a Null [Category] as neither equal nor unequal to 'Teacher', so a staff row
        ' with no category appears in neither this list nor the teachers'.
        oDB.SQL = "Select [Family name],[First names] from [Staff] where [Category] <> 'Teacher' order by [Family name],[First names]"
        oDB.FillDataTable(dt)
        For i = 0 To dt.Rows.Count - 1
            sName = "" & dt.Rows(i).Item(0)
            If "" & dt.Rows(i).Item(1) <> "" Then sName = sName & ", " & dt.Rows(i).Item(1)
            cmbContractor.Items.Add(sName)
            cmbOutside1.Items.Add(sName)
            cmbOutside2.Items.Add(sName)
        Next
        dt.Dispose()
        oDB.Dispose()
    End Sub

    ''' <summary>
    ''' Lays out a tick list: column 0 hidden, column 1 the names of a "|"-terminated list, column 2
    ''' the tick box, one row per name.
    ''' </summary>
    Private Sub setup_tick_list(ByVal g As FlexCell.Grid, ByVal sList As String)
        Dim k As Integer
        With g
            ' The old cells are cleared over the grid's current size before it is resized, so no
            ' text from an earlier list is left behind.
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Rows = 1
            .Cols = 3
            .AllowUserSort = False
            .Column(0).Width = 0
            ' The names take the width that the tick column and the border leave.
            .Column(1).Width = .Width - 30
            .Column(2).Width = 25
            .Column(2).CellType = CellTypeEnum.Checkbox
            ' A height of 0 hides row 0, so the tick lists show no heading.
            .Row(0).Height = 0
            k = InStr(sList, "|")
            ' Each "|" ends a name. "Motel|Hotel|" gives row 1 "Motel" and row 2 "Hotel". Text
            ' after the last "|" is never shown, so an unterminated final name is dropped.
            Do While k > 0
                .Rows = .Rows + 1
                .Cell(.Rows - 1, 1).Text = sLeft(sList, k - 1)
                sList = sRight(sList, Len(sList) - k)
                k = InStr(sList, "|")
            Loop
        End With
    End Sub

    Private Sub setup_grdTransport()
        ' A saved "Transport" default replaces the built-in list. The names' order is the row
        ' order, which show_basic and ticks_Save rely on.
        Dim s As String = get_default("Transport")
        If s = "" Then s = "By foot|By bikes|By van(s)|Staff vehicle(s)|Adults driving cars/vans|By bus|Students driving car(s)|Students driving students|"
        setup_tick_list(grdTransport2, s)
    End Sub

    Private Sub setup_grdAccommodation()
        Dim s As String = get_default("Accommodation")
        If s = "" Then s = "Motel|Camping ground|Hotel|Tents|Backpackers|Cabins|Billets|Host families|"
        setup_tick_list(grdAccommodation2, s)
    End Sub

    ''' <summary>
    ''' grdPersons_Click reads column 0 as the student SMS number (blank for adults) and column 1 as
    ''' the name. display_criteria reads the same two columns.
    ''' </summary>
    Private Sub setup_grdpersons()
        With grdPersons
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 3
            .Rows = 1
            .AllowUserSort = False
            .Column(0).Width = 0
            .Column(1).Width = 150
            .Column(2).Width = 50
            .Cell(0, 1).Text = "Name"
            .Cell(0, 2).Text = "Role"
        End With
    End Sub

    Private Sub setup_grdInvolved()
        ' Each person takes two rows: name and address, then age, gender and contact.
        With grdInvolved
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 3
            .Rows = 1
            .AllowUserSort = False
            .Column(0).Width = 0
            .Column(1).Width = 160
            .Column(2).Width = 220
            .Cell(0, 1).Text = "Person involved"
            .Cell(0, 2).Text = "Address / Contact"
        End With
    End Sub

    ''' <summary>
    ''' Column 0 is hidden and carries the helper's column 0 value from grdHelpers, copied by
    ''' load_helpers.
    ''' </summary>
    Private Sub setup_grdHstudents()
        With grdHstudents
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 2
            .Rows = 1
            .AllowUserSort = False
            .Column(0).Width = 0
            .Column(1).Width = 150
            .Cell(0, 1).Text = "Student helpers"
        End With
    End Sub

    ''' <summary>
    ''' Lays out the grids of the event pages. Columns read by the load and save routines are fixed
    ''' here: column 0 is hidden in each.
    ''' </summary>
    Private Sub setup_grids()
        Dim g As FlexCell.Grid
        Dim i As Integer

        ' The order of these names is the flag order. Row n is character n of the stored [Type],
        ' [Time Period] or [Staffing] flags, so inserting or reordering names changes what
        ' existing flags mean.
        setup_tick_list(grdType, "Curriculum|Outdoor Pursuits|Sports trip|Club|Cultural|Arts|Water|Alpine / Bush|Urban|")
        setup_tick_list(grdTimes, "Period|Half day|School hours|Whole day|Evenings|Overnight|Multi-day|Weekend|Holidays|")
        setup_tick_list(grdStaffing, "Teachers|Parents|Volunteers|Coaches|Contractors|Senior leaders|Student Teachers|Work Placement|")
        setup_grdSelect()
        setup_grdStudents()
        setup_grdHelpers()
        setup_grdSpeced()
        setup_grdOutcomes()
        setup_grdItems()
        setup_grdHstudents()
        setup_grdInvolved()
        setup_grdpersons()
        setup_signposts()

        ' Hazards: risk, hazard, significant (tick), controls.
        With grdChosen
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 5
            .Rows = 1
            .Column(0).Width = 0
            ' The tick in column 3 is saved by save_records as "1" or "0" between the hazard and
            ' the controls.
            .Column(3).CellType = CellTypeEnum.Checkbox
            .Cell(0, 1).Text = "Risks - What could go wrong?"
            .Cell(0, 2).Text = "Hazards - Why would this happen?"
            .Cell(0, 3).Text = "Significant?"
            .Cell(0, 4).Text = "Controls - How can we prevent it?"
        End With
        ' The safety action plan: the six fields save_chosen_saps reads.
        With grdSelsaps
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 7
            .Rows = 1
            .Column(0).Width = 0
            .Cell(0, 1).Text = "What significant things could go wrong?"
            .Cell(0, 2).Text = "What could cause it to go wrong?"
            .Cell(0, 3).Text = "How could we prevent it from going wrong?"
            .Cell(0, 4).Text = "Whose responsibility is it?"
            .Cell(0, 5).Text = "When/where will it be done?"
            .Cell(0, 6).Text = "Emergency Plan"
        End With
        ' Four columns: hidden column 0 plus the three fields of each "a|b|c~" default record that
        ' fill_records writes from column 1.
        For Each g In New FlexCell.Grid() {grdHazards, grdSap}
            g.Range(0, 0, g.Rows - 1, g.Cols - 1).ClearAll()
            g.Cols = 4
            g.Rows = 1
            g.Column(0).Width = 0
        Next
        ' Causal factors and their risk reduction strategies, from the lists and for the event.
        For Each g In New FlexCell.Grid() {grdPeoplefrom, grdEquipmentfrom, grdEnvironmentfrom, grdTransportfrom, _
                grdPeopleselected, grdEquipmentselected, grdEnvironmentselected, grdTransportselected}
            g.Range(0, 0, g.Rows - 1, g.Cols - 1).ClearAll()
            g.Cols = 3
            g.Rows = 1
            g.Column(0).Width = 0
            g.Column(1).Width = 200
            g.Column(2).Width = 250
            g.Cell(0, 1).Text = "Causal factors"
            g.Cell(0, 2).Text = "Risk reduction strategies"
        Next
        With grdRisks
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 2
            ' The risks grid is fixed at 20 numbered rows, and load_hazards fills no more than
            ' that.
            .Rows = 21
            .Column(0).Width = 30
            .Column(1).Width = 400
            .Cell(0, 1).Text = "Risks"
            For i = 1 To 20
                .Cell(i, 0).Text = i.ToString
            Next
        End With
        With grdCompetencies
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 3
            .Rows = 1
            .Column(0).Width = 0
            .Column(1).Width = 250
            .Column(2).Width = 250
            .Cell(0, 1).Text = "Core competencies"
            .Cell(0, 2).Text = "Desirable personal attributes"
        End With
        With grdSeniors
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 3
            .Rows = 1
            .Column(0).Width = 0
            .Column(1).Width = 150
            .Column(2).Width = 300
            .Cell(0, 1).Text = "Student"
            .Cell(0, 2).Text = "Comment"
        End With
        With grdSelected
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 2
            .Rows = 1
            .Column(0).Width = 0
            .Column(1).Width = 200
            .Cell(0, 1).Text = "Other adults"
        End With
    End Sub

    ''' <summary>
    ''' Fills a grid from "field|field|...~" records, one row per record, from column 1.
    ''' </summary>
    Private Sub fill_records(ByVal g As FlexCell.Grid, ByVal sRecords As String)
        Dim k, j, c As Integer
        Dim sRec As String
        ' Setting Rows to 1 keeps only the heading row before the records are added.
        g.Rows = 1
        k = InStr(sRecords, "~")
        Do While k > 0
            ' A "|" is added so that the last field is also found by the InStr loop. "A|B~C~" on a
            ' three-column grid gives row 1 with A and B, and row 2 with C.
            sRec = sLeft(sRecords, k - 1) & "|"
            sRecords = sRight(sRecords, Len(sRecords) - k)
            g.Rows = g.Rows + 1
            c = 1
            j = InStr(sRec, "|")
            ' Fields beyond the grid's last column are dropped, and text after the final "~" is
            ' never read.
            Do While j > 0 And c < g.Cols
                g.Cell(g.Rows - 1, c).Text = sLeft(sRec, j - 1)
                sRec = sRight(sRec, Len(sRec) - j)
                c = c + 1
                j = InStr(sRec, "|")
            Loop
            k = InStr(sRecords, "~")
        Loop
    End Sub

    ''' <summary>
    ''' The other way round from fill_records: the grid's rows as records of columns 1 on, "|" between
    ''' them and "~" after each, leaving out rows whose first two columns are empty. They are kept in
    ''' sEDetails(iSlot) and saved to the [Events] column sField.
    ''' </summary>
    Private Sub save_records(ByVal g As FlexCell.Grid, ByVal iSlot As Integer, ByVal sField As String)
        Dim i, c As Integer
        Dim s As String = ""
        For i = 1 To g.Rows - 1
            ' A row is kept if either of its first two columns has text. A row with only later
            ' columns filled is left out.
            If g.Cell(i, 1).Text <> "" Or g.Cell(i, 2).Text <> "" Then
                For c = 1 To g.Cols - 1
                    ' On a five-column grid, a row of "Fall", "Wet rock", "1" and "Rope" becomes
                    ' "Fall|Wet rock|1|Rope~", the format fill_records reads back.
                    s = s & g.Cell(i, c).Text & If(c < g.Cols - 1, "|", "~")
                Next
            End If
        Next
        sEDetails(iSlot) = s
        store_event(sField)
    End Sub

    ''' <summary>
    ''' Saves the [Events] columns sField of the event shown from sEDetails; with none shown, nothing.
    ''' </summary>
    Private Sub store_event(ByVal sField As String)
        ' With no event shown (lEventrec -999 or 0), the changed slot stays in memory only.
        If lEventrec > 0 Then
            Dim oDB As New WDABase
            oDB.save_event(lEventrec, sField)
            oDB.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The RAMS page: the hazards (from the "Hazards" default, "risk|hazard|controls~") and the
    ''' event's chosen hazards, its risks, causal factors, critical incidents, documents and
    ''' competencies.
    ''' </summary>
    Private Sub load_hazards()
        Dim g As FlexCell.Grid
        Dim sTable() As String = {"Rams_people", "RAMS_equipment", "RAMS_environment", "RAMS_transport"}
        Dim chks() As CheckBox = {chkRisk1, chkRisk2, chkRisk3, chkRisk4, chkRisk5, chkRisk6, chkRisk7, chkRisk8, chkRisk9, chkRisk10}
        Dim oDB As WDABase
        Dim dt As DataTable
        Dim i, k As Integer
        Dim s, t As String

        ' bLoading keeps chkRisk_CheckStateChanged from saving while the critical incident boxes
        ' are ticked below.
        bLoading = True
        fill_records(grdHazards, get_default("Hazards"))
        fill_records(grdChosen, "" & sEDetails(44))

        ' Risks are a "|"-terminated list, one to a row.
        For i = 1 To grdRisks.Rows - 1
            ' All 20 rows are emptied first, so a shorter list leaves no risks from the last
            ' event.
            grdRisks.Cell(i, 1).Text = ""
        Next
        s = "" & sEDetails(60)
        i = 0
        k = InStr(s, "|")
        ' Only the first 20 risks are shown; any beyond that are not displayed.
        Do While k > 0 And i < grdRisks.Rows - 1
            i = i + 1
            grdRisks.Cell(i, 1).Text = sLeft(s, k - 1)
            s = sRight(s, Len(s) - k)
            k = InStr(s, "|")
        Loop

        ' The factors offered come from the four RAMS tables; the event's own are "factor|strategy~".
        For i = 0 To 3
            Select Case i
                Case 0 : g = grdPeoplefrom
                Case 1 : g = grdEquipmentfrom
                Case 2 : g = grdEnvironmentfrom
                Case Else : g = grdTransportfrom
            End Select
            g.Rows = 1
            oDB = New WDABase
            oDB.OpenConnection()
            ' The table name comes from the fixed sTable array, not from user input.
            oDB.SQL = "Select [Factor],[Strategies] from [" & sTable(i) & "] order by [Index]"
            dt = New DataTable
            oDB.FillDataTable(dt)
            For k = 0 To dt.Rows.Count - 1
                g.Rows = g.Rows + 1
                g.Cell(g.Rows - 1, 1).Text = "" & dt.Rows(k).Item(0)
                ' Stored strategies are a "|"-terminated list. "Brief|Check gear|" shows as
                ' "Brief; Check gear", and TrimEnd stops a trailing "; " from appearing.
                g.Cell(g.Rows - 1, 2).Text = Replace(("" & dt.Rows(k).Item(1)).TrimEnd("|"c), "|", "; ")
            Next
            dt.Dispose()
            oDB.Dispose()
        Next
        fill_records(grdPeopleselected, "" & sEDetails(11))
        fill_records(grdEquipmentselected, "" & sEDetails(57))
        fill_records(grdEnvironmentselected, "" & sEDetails(58))
        fill_records(grdTransportselected, "" & sEDetails(59))

        ' Critical incident n is the default "Critical n" ("title|procedures|gear"), ticked by
        ' character n of the Criticals flags.
        For i = 0 To 9
            ' Defaults "Critical 1" to "Critical 10" feed the ten boxes in order; only the title
            ' before the first "|" is shown.
            s = get_default("Critical " & (i + 1).ToString)
            k = InStr(s, "|")
            If k > 0 Then s = sLeft(s, k - 1)
            chks(i).Text = s
            ' A critical incident with no default keeps its box hidden, but its flag character is
            ' still read and written.
            chks(i).Visible = (s <> "")
            chks(i).Checked = (Mid("" & sEDetails(61), i + 1, 1) = "1")
        Next

        txtDocs1.Text = sEDetails(62)
        ' The default text fills an empty docs box. detail_GotFocus records this text as sDatain,
        ' so the default is written to the event only if the user changes it.
        If txtDocs1.Text = "" Then txtDocs1.Text = get_default("Docs1")
        txtDocs2.Text = sEDetails(63)
        If txtDocs2.Text = "" Then txtDocs2.Text = get_default("Docs2")

        ' Competencies and attributes are two "|"-terminated lists side by side.
        s = "" & sEDetails(64)
        If s = "" Then s = get_default("Competencies")
        t = "" & sEDetails(65)
        If t = "" Then t = get_default("Attributes")
        grdCompetencies.Rows = 1
        ' The two lists are read in step, one name from each per row. With s "A|B|" and t "X|",
        ' row 1 gets A and X, and row 2 gets B with nothing beside it. A piece with no closing "|"
        ' ends that list.
        Do While s <> "" Or t <> ""
            grdCompetencies.Rows = grdCompetencies.Rows + 1
            k = InStr(s, "|")
            If k > 0 Then grdCompetencies.Cell(grdCompetencies.Rows - 1, 1).Text = sLeft(s, k - 1) : s = sRight(s, Len(s) - k) Else s = ""
            k = InStr(t, "|")
            If k > 0 Then grdCompetencies.Cell(grdCompetencies.Rows - 1, 2).Text = sLeft(t, k - 1) : t = sRight(t, Len(t) - k) Else t = ""
        Loop
        ' Five empty rows are added for new entries; grdCompetencies_Leave skips them while they
        ' stay empty.
        grdCompetencies.Rows = grdCompetencies.Rows + 5
        bLoading = False
    End Sub

    Private Sub load_saps()
        ' The plans offered come from the "SAP" default, "thing|cause|prevention~".
        fill_records(grdSap, get_default("SAP"))
        ' Slot 17 holds the chosen plans as six-field records, the columns setup_grids gives
        ' grdSelsaps.
        fill_records(grdSelsaps, "" & sEDetails(17))
    End Sub

    ''' <summary>
    ''' Saves a grid of causal factors as "factor|strategy~" records. iCat 0 to 3 is people,
    ''' equipment, environment and transport.
    ''' </summary>
    Private Sub save_rams(ByVal g As FlexCell.Grid, ByVal iCat As Integer)
        ' The slots and columns are the same ones load_hazards reads into the four "selected"
        ' grids, indexed by iCat.
        Dim slots() As Integer = {11, 57, 58, 59}
        Dim sFields() As String = {"[Rams_people]", "[RAMS_Equipment]", "[RAMS_Environment]", "[RAMS_Transport]"}
        Dim i As Integer
        Dim s As String = ""
        For i = 1 To g.Rows - 1
            ' Rows with no factor are dropped, even if a strategy was typed.
            If g.Cell(i, 1).Text <> "" Then s = s & g.Cell(i, 1).Text & "|" & g.Cell(i, 2).Text & "~"
        Next
        sEDetails(slots(iCat)) = s
        store_event(sFields(iCat))
    End Sub

    ''' <summary>
    ''' Rebuilds the other adults list from grdSelected, one name to a line, and saves it.
    ''' </summary>
    Private Sub save_adults()
        Dim i As Integer
        Dim s As String = ""
        For i = 1 To grdSelected.Rows - 1
            ' Names are joined one to a line. show_basic turns "Ann" & vbCrLf & "Bob" & vbCrLf
            ' into "Ann~Bob~" to refill grdSelected.
            If grdSelected.Cell(i, 1).Text <> "" Then s = s & grdSelected.Cell(i, 1).Text & vbCrLf
        Next
        txtAdults.Text = s
        sEDetails(12) = s
        store_event("[Adults]")
    End Sub

    Private Sub load_helpers()
        Dim i As Integer
        setup_grdHstudents()
        ' Row i of grdHstudents is added in step with row i of grdHelpers, which works because
        ' setup_grdHstudents leaves only the heading row.
        For i = 1 To grdHelpers.Rows - 1
            grdHstudents.Rows = grdHstudents.Rows + 1
            grdHstudents.Cell(i, 0).Text = grdHelpers.Cell(i, 0).Text
            grdHstudents.Cell(i, 1).Text = grdHelpers.Cell(i, 1).Text
        Next
        display_seniors()
    End Sub

    Private Sub display_seniors()
        ' The senior leader evaluation is held in [Senior] as "student|comment~" records.
        fill_records(grdSeniors, "" & sEDetails(23))
        lblStudent.Text = "Student :"
        txtSComment.Text = ""
        ' Clearing iHstudentrow means a student must be picked again before the next comment can
        ' be added.
        iHstudentrow = 0
    End Sub

    Private Sub grdHstudents_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdHstudents.Click
        ' The student helper picked is the one the comment is for.
        If grdHstudents.MouseRow < 1 Then Exit Sub
        iHstudentrow = grdHstudents.MouseRow
        lblStudent.Text = "Student : " & grdHstudents.Cell(iHstudentrow, 1).Text
    End Sub

    Private Sub cmdUpdateSeniors_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdateSeniors.Click
        If iHstudentrow < 1 Then
            MsgBox("Please select a student")
            Exit Sub
        End If
        ' Each update appends a new "student|comment~" record, so earlier comments for the same
        ' student stay and show as separate rows.
        sEDetails(23) = sEDetails(23) & grdHstudents.Cell(iHstudentrow, 1).Text & "|" & txtSComment.Text & "~"
        Dim oDB As New WDABase
        oDB.save_event(lEventrec, "[Senior]")
        oDB.Dispose()
        display_seniors()
    End Sub

    Private Sub display_strengths()
        Dim s As String = get_default("Strengths")
        ' The order of this list is the flag order in [Strengths], read by display_criteria and
        ' kept by criteria_Click.
        If s = "" Then s = "Self-confidence|Creativity|Faith and trust in others|Physical endurance|Sense of humour|Commitment to my values|Hard work|Stability|Courage|Independence|Honesty|Loyalty to others|Commitment to others|Flexibility|Acceptance of others|Assertiveness|Empathy with others|Inner security|Self_discipline|Open_mindedness|Acceptance of events|"
        display_criteria(grdStrengths, s, "[Strengths]")
    End Sub

    Private Sub display_roles()
        Dim s As String = get_default("Roles")
        ' Names starting with "*" are headings. They are shown without the "*" and are never
        ' ticked, but they still take a place in the flag order.
        If s = "" Then s = "*Task Roles|Initiator contributor|Information seeker|Opinion seeker|Information giver|Opinion giver|Elaborator|Coordinator|Orinter|Evaluator-critic|Energiser|Procedural|Recorder|*Process Roles|Encourager|Harmoniser|Compromiser|Gatekeeper and expediter|Standard setter|Group Observser and commentator|Follower|*Anti-group Roles|Blocker|Recognition seeker|Dominator|Avoider|Sabotager|"
        display_criteria(grdRoles, s, "[Roles]")
    End Sub

    ''' <summary>
    ''' Lays out the strengths or roles grid: a row per criterion from row 2 ("*" marks a roles
    ''' heading, the others get " - "), a column per person on the event from column 2, with the
    ''' person's name in row 0 and the student event record ID in row 1. Character n of the stored
    ''' flags ticks criterion n.
    ''' </summary>
    Private Sub display_criteria(ByVal g As FlexCell.Grid, ByVal sList As String, ByVal sField As String)
        Dim oDB As New WDABase
        Dim dt As New DataTable
        Dim i, k As Integer
        Dim s, sFlags As String
        With g
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 2
            ' Row 0 holds each person's name and row 1 the hidden [Student Events] ID, so criteria
            ' start at row 2.
            .Rows = 2
            .AllowUserSort = False
            .Column(0).Width = 0
            ' The criteria stay in sight, so they leave room for a person's column (60 pixels), the
            ' scroll bar and the border.
            .Column(1).Width = .Width - 85
            .Row(1).Height = 0
            .Cell(0, 1).Text = "Criteria"
            .Images.Clear()
            .Images.Add(PictureBox3.Image, "Checked")
            .Images.Add(PictureBox4.Image, "Unchecked")
            k = InStr(sList, "|")
            Do While k > 0
                s = sLeft(sList, k - 1)
                sList = sRight(sList, Len(sList) - k)
                .Rows = .Rows + 1
                If sField = "[Strengths]" Then
                    .Cell(.Rows - 1, 1).Text = s
                ElseIf sLeft(s, 1) = "*" Then
                    .Cell(.Rows - 1, 1).Text = sRight(s, Len(s) - 1)
                Else
                    .Cell(.Rows - 1, 1).Text = " - " & s
                End If
                k = InStr(sList, "|")
            Loop

            oDB.OpenConnection()
            ' sField is only ever "[Strengths]" or "[Roles]" from the two display routines, and it
            ' is pasted into the column list.
            oDB.SQL = "Select [ID],[Student SMS Number]," & sField & " from [Student Events] where [Event ID] = ?"
            oDB.InitialiseCommand()
            oDB.Command.Parameters.AddWithValue("[Event ID]", lEventrec)
            oDB.FillDataTable(dt)
            For i = 0 To dt.Rows.Count - 1
                .Cols = .Cols + 1
                .Column(.Cols - 1).Width = 60
                ' The heading starts as the SMS number and is replaced by the name when grdPersons
                ' has a row with that number in column 0.
                .Cell(0, .Cols - 1).Text = "" & dt.Rows(i).Item(1)
                For k = 1 To grdPersons.Rows - 1
                    If grdPersons.Cell(k, 0).Text = "" & dt.Rows(i).Item(1) Then .Cell(0, .Cols - 1).Text = grdPersons.Cell(k, 1).Text
                Next
                .Cell(1, .Cols - 1).Text = "" & dt.Rows(i).Item(0)
                sFlags = "" & dt.Rows(i).Item(2)
                For k = 2 To .Rows - 1
                    ' Row k reads flag character k - 1, so row 2 reads character 1. For roles,
                    ' "*Task Roles" on row 2 gets no image and "Initiator contributor" on row 3
                    ' reads character 2.
                    If sField = "[Strengths]" Or sLeft(.Cell(k, 1).Text, 2) = " -" Then
                        If Mid(sFlags, k - 1, 1) = "1" Then
                            .Cell(k, .Cols - 1).SetImage("Checked")
                        Else
                            .Cell(k, .Cols - 1).SetImage("Unchecked")
                        End If
                    End If
                Next
            Next
        End With
        dt.Dispose()
        oDB.Dispose()
    End Sub
#End Region

#Region "Saving the details"
    Private Sub detail_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocation.GotFocus, txtCosts.GotFocus, txtCurriculum.GotFocus, txtDistance.GotFocus, txtDocs1.GotFocus, txtDocs2.GotFocus, txtEnd3.GotFocus, txtGroup.GotFocus, txtHours.GotFocus, txtMaxboys.GotFocus, txtMaxgirls.GotFocus, txtMaxkids.GotFocus, txtNoTeachers.GotFocus, txtNoKids.GotFocus, txtNoVolunteers.GotFocus, txtNoNights.GotFocus, txtProgramme.GotFocus, txtStart3.GotFocus, txtTiming.GotFocus, txtTransportcomment.GotFocus, txtTransportused.GotFocus, txtAccomcomment.GotFocus, cmbTerm.GotFocus, cmbContractor.GotFocus, _
            cmbTIC.GotFocus, txtCost.GotFocus, cmbCategory.GotFocus, txtStarttime.GotFocus, txtEndtime.GotFocus, txtAgerange.GotFocus, txtASratio.GotFocus, txtLPratio.GotFocus, txtFinancial.GotFocus, txtPurpose.GotFocus, cmbContact.GotFocus, txtStaff.GotFocus, txtKnowledge.GotFocus, cmbOutside1.GotFocus, cmbOutside2.GotFocus
        ' The text on entry, so that leaving saves only a change.
        sDatain = sender.Text
    End Sub

    Private Sub detail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLocation.KeyDown, txtCosts.KeyDown, txtCurriculum.KeyDown, txtDistance.KeyDown, txtEnd3.KeyDown, txtGroup.KeyDown, txtHours.KeyDown, txtMaxboys.KeyDown, txtMaxgirls.KeyDown, txtMaxkids.KeyDown, txtNoTeachers.KeyDown, txtNoKids.KeyDown, txtNoVolunteers.KeyDown, txtNoNights.KeyDown, txtProgramme.KeyDown, txtStart3.KeyDown, txtTiming.KeyDown, txtTransportcomment.KeyDown, txtTransportused.KeyDown, txtAccomcomment.KeyDown, cmbTerm.KeyDown, cmbContractor.KeyDown
        ' Enter and Down move on to the next box, except in boxes of several lines.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Not (TypeOf sender Is TextBox AndAlso sender.Multiline) Then
            ' This moves forward through tab-stop controls, including nested ones, and wraps past
            ' the last control.
            Me.SelectNextControl(sender, True, True, True, True)
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Saves a changed detail to its [Events] column through its sEDetails slot. With no event
    ''' shown, the text waits in the box for cmdAdd.
    ''' </summary>
    Private Sub detail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocation.LostFocus, txtCosts.LostFocus, txtCurriculum.LostFocus, txtDistance.LostFocus, txtDocs1.LostFocus, txtDocs2.LostFocus, txtEnd3.LostFocus, txtGroup.LostFocus, txtHours.LostFocus, txtMaxboys.LostFocus, txtMaxgirls.LostFocus, txtMaxkids.LostFocus, txtNoTeachers.LostFocus, txtNoKids.LostFocus, txtNoVolunteers.LostFocus, txtNoNights.LostFocus, txtProgramme.LostFocus, txtStart3.LostFocus, txtTiming.LostFocus, txtTransportcomment.LostFocus, txtTransportused.LostFocus, txtAccomcomment.LostFocus, cmbTerm.LostFocus, cmbContractor.LostFocus, _
            txtTitle.LostFocus, cmbTIC.LostFocus, txtCost.LostFocus, cmbCategory.LostFocus, txtStarttime.LostFocus, txtEndtime.LostFocus, txtAgerange.LostFocus, txtASratio.LostFocus, txtLPratio.LostFocus, txtFinancial.LostFocus, txtPurpose.LostFocus, cmbContact.LostFocus, txtStaff.LostFocus, txtKnowledge.LostFocus, cmbOutside1.LostFocus, cmbOutside2.LostFocus
        Dim iSlot As Integer
        Dim sField As String
        ' Leaving a box without changing its text, or with no event shown, saves nothing.
        If lEventrec <= 0 Or sender.Text = sDatain Then Exit Sub
        Select Case sender.Name
            Case "txtTitle" : iSlot = 1 : sField = "[Title]"
            Case "cmbCategory" : iSlot = 2 : sField = "[Category]"
            Case "cmbTIC" : iSlot = 4 : sField = "[TIC]"
            Case "txtLocation" : iSlot = 5 : sField = "[Location]"
            Case "cmbTerm" : iSlot = 6 : sField = "[Term]"
            Case "txtStart3" : iSlot = 7 : sField = "[Startdate]"
            Case "txtStarttime" : iSlot = 8 : sField = "[Starttime]"
            Case "txtEnd3" : iSlot = 9 : sField = "[Enddate]"
            Case "txtEndtime" : iSlot = 10 : sField = "[Endtime]"
            Case "txtCost" : iSlot = 13 : sField = "[Cost]"
            Case "txtFinancial" : iSlot = 14 : sField = "[Financial]"
            Case "txtTransportcomment" : iSlot = 15 : sField = "[Transport]"
            Case "txtAccomcomment" : iSlot = 16 : sField = "[Accommodation]"
            Case "txtCurriculum" : iSlot = 18 : sField = "[Curriculum Areas]"
            Case "txtAgerange" : iSlot = 28 : sField = "[Age range]"
            Case "txtMaxboys" : iSlot = 29 : sField = "[Maxboys]"
            Case "txtMaxgirls" : iSlot = 30 : sField = "[Maxgirls]"
            Case "txtASratio" : iSlot = 31 : sField = "[Adult-student]"
            Case "txtLPratio" : iSlot = 32 : sField = "[Leader-participant]"
            Case "txtProgramme" : iSlot = 33 : sField = "[Programme]"
            ' Two combos share slot 37 and [Contractor1]. Each control in the Handles list needs
            ' its own Case here; one left out would be saved as [Timing].
            Case "cmbContractor", "cmbOutside1" : iSlot = 37 : sField = "[Contractor1]"
            Case "txtMaxkids" : iSlot = 41 : sField = "[Maxkids]"
            Case "cmbContact" : iSlot = 42 : sField = "[School contact]"
            Case "txtPurpose" : iSlot = 43 : sField = "[Purpose]"
            Case "cmbOutside2" : iSlot = 45 : sField = "[Contractor2]"
            Case "txtStaff" : iSlot = 46 : sField = "[Staff]"
            Case "txtKnowledge" : iSlot = 47 : sField = "[Knowledge]"
            Case "txtNoTeachers" : iSlot = 48 : sField = "[Teachers]"
            Case "txtNoKids" : iSlot = 49 : sField = "[Kids]"
            Case "txtNoVolunteers" : iSlot = 50 : sField = "[Volunteers]"
            Case "txtNoNights" : iSlot = 51 : sField = "[Nights]"
            Case "txtTransportused" : iSlot = 52 : sField = "[Tused]"
            Case "txtDistance" : iSlot = 53 : sField = "[Distance]"
            Case "txtCosts" : iSlot = 54 : sField = "[Costs]"
            Case "txtDocs1" : iSlot = 62 : sField = "[Docs1]"
            Case "txtDocs2" : iSlot = 63 : sField = "[Docs2]"
            Case "txtHours" : iSlot = 66 : sField = "[Hours]"
            Case "txtGroup" : iSlot = 67 : sField = "[Group]"
            Case Else : iSlot = 71 : sField = "[Timing]"
        End Select
        sEDetails(iSlot) = sender.Text
        store_event(sField)
        ' iEventrow was set by action_this_event, so the renamed title lands on the event's own
        ' row of grdEvents.
        If iSlot = 1 Then
            ' The list of events and the heading show the new title.
            sEventname = sender.Text
            grdEvents.Cell(iEventrow, 1).Text = sEventname
            update_top_label()
        End If
    End Sub

    Private Sub chkPrincipalApproval_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPrincipalApproval.CheckedChanged, chkPlanner.CheckedChanged, chkSOLVELIX.CheckedChanged, chkPrevisit.CheckedChanged
        Dim iSlot As Integer
        Dim sField As String
        ' bLoading stops show_basic's own setting of these boxes from being written back.
        If bLoading Or lEventrec <= 0 Then Exit Sub
        Select Case sender.Name
            Case "chkPlanner" : iSlot = 25 : sField = "[Event Planner]"
            Case "chkSOLVELIX" : iSlot = 26 : sField = "[SOLVELIX]"
            Case "chkPrevisit" : iSlot = 27 : sField = "[Previsit]"
            Case Else : iSlot = 39 : sField = "[Principal Approval]"
        End Select
        ' These values are stored as "-1" and "0", which show_basic reads back through Val.
        If sender.Checked Then sEDetails(iSlot) = "-1" Else sEDetails(iSlot) = "0"
        store_event(sField)
    End Sub

    Private Sub chkRisk_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRisk1.CheckStateChanged, chkRisk2.CheckStateChanged, chkRisk3.CheckStateChanged, chkRisk4.CheckStateChanged, chkRisk5.CheckStateChanged, chkRisk6.CheckStateChanged, chkRisk7.CheckStateChanged, chkRisk8.CheckStateChanged, chkRisk9.CheckStateChanged, chkRisk10.CheckStateChanged
        Dim c As CheckBox
        Dim s As String = ""
        If bLoading Or lEventrec <= 0 Then Exit Sub
        ' One flag character per critical incident, 1 to 10.
        For Each c In New CheckBox() {chkRisk1, chkRisk2, chkRisk3, chkRisk4, chkRisk5, chkRisk6, chkRisk7, chkRisk8, chkRisk9, chkRisk10}
            ' With boxes 2 and 5 ticked, the string is "0100100000". The positions match the Mid
            ' reads in load_hazards.
            If c.Checked Then s = s & "1" Else s = s & "0"
        Next
        sEDetails(61) = s
        store_event("[Criticals]")
    End Sub

    ''' <summary>
    ''' Saves a tick list of the basic page: type, time period and staffing as flags, transport and
    ''' accommodation as the ticked names.
    ''' </summary>
    Private Sub ticks_Save(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdType.LostFocus, grdTimes.LostFocus, grdTimes.MouseClick, grdStaffing.LostFocus, grdStaffing.MouseClick, grdTransport2.LostFocus, grdTransport2.MouseClick, grdAccommodation2.LostFocus, grdAccommodation2.MouseClick
        Dim grids() As FlexCell.Grid = {grdType, grdTimes, grdStaffing, grdTransport2, grdAccommodation2}
        Dim slots() As Integer = {3, 36, 38, 34, 35}
        Dim sFields() As String = {"[Type]", "[Time Period]", "[Staffing]", "[Transport items]", "[Accommodation items]"}
        Dim k, i As Integer
        Dim s As String = ""
        If bLoading Or lEventrec <= 0 Then Exit Sub
        ' The sender's position picks the grid's slot and column from the three arrays, which must
        ' stay in the same order.
        k = Array.IndexOf(grids, sender)
        For i = 1 To grids(k).Rows - 1
            If k < 3 Then
                ' A flag list gets one character per row, for example "10100" when rows 1 and 3 of
                ' five are ticked.
                If grids(k).Cell(i, 2).Text = "1" Then s = s & "1" Else s = s & "0"
            ElseIf grids(k).Cell(i, 2).Text = "1" Then
                ' A name list gets only the ticked names, for example "By bus|Motel|".
                s = s & grids(k).Cell(i, 1).Text & "|"
            End If
        Next
        sEDetails(slots(k)) = s
        store_event(sFields(k))
    End Sub

    ''' <summary>
    ''' The save buttons keep the strengths or roles shown as the default list; the "..." buttons
    ''' first let the list of strengths, roles, transport or accommodation be edited.
    ''' </summary>
    Private Sub criteria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSavestrengths.Click, cmdSaveRoles.Click, cmdUpdateStrengths.Click, cmdUpdateRoles.Click, cmdUpdatetransport.Click, cmdUpdateaccom.Click
        Dim g As FlexCell.Grid
        Dim sPurpose, s, t As String
        Dim i, iFirst As Integer
        If sender Is CmdSavestrengths Or sender Is cmdUpdateStrengths Then
            ' The strengths and roles grids start at row 2 to skip the hidden ID row. The tick
            ' lists have only a hidden heading, so they start at row 1.
            g = grdStrengths : sPurpose = "Strengths" : iFirst = 2
        ElseIf sender Is cmdSaveRoles Or sender Is cmdUpdateRoles Then
            g = grdRoles : sPurpose = "Roles" : iFirst = 2
        ElseIf sender Is cmdUpdatetransport Then
            g = grdTransport2 : sPurpose = "Transport" : iFirst = 1
        Else
            g = grdAccommodation2 : sPurpose = "Accommodation" : iFirst = 1
        End If
        s = ""
        For i = iFirst To g.Rows - 1
            t = g.Cell(i, 1).Text
            If g Is grdRoles Then
                ' This reverses display_criteria: " - Encourager" becomes "Encourager", and a
                ' heading "Task Roles" becomes "*Task Roles".
                If sLeft(t, 3) = " - " Then t = sRight(t, Len(t) - 3) Else t = "*" & t
            End If
            If t <> "" Then s = s & t & "|"
        Next
        ' The save buttons store the list as shown. The "..." buttons first pass it to frmOEPopup
        ' and store whatever list comes back.
        If Not (sender Is CmdSavestrengths Or sender Is cmdSaveRoles) Then
            frmOEPopup.sList = s
            frmOEPopup.sPurpose = sPurpose
            frmOEPopup.setup()
            frmOEPopup.ShowDialog()
            s = frmOEPopup.sList
            frmOEPopup.Close()
            frmOEPopup.Dispose()
        End If
        ' The list is stored as the default before the grids are rebuilt, since the display
        ' routines read it back through get_default.
        save_default(sPurpose, s)
        If g Is grdStrengths Then
            display_strengths()
        ElseIf g Is grdRoles Then
            display_roles()
        Else
            If g Is grdTransport2 Then setup_grdTransport() Else setup_grdAccommodation()
            ' show_basic re-applies the event's stored ticks to the rebuilt transport or
            ' accommodation list.
            show_basic()
        End If
    End Sub
#End Region

#Region "Goals"
    ''' <summary>
    ''' The Goals page: the event's default goals, [Goals] in slot 20, as three lists (individual,
    ''' within the group, outside the group) of "goal|benchmark|...|~" records with Chr(241) between
    ''' them, as the Students screen keeps a student's goals. Five blank rows are left for new goals.
    ''' </summary>
    Private Sub display_event_goals()
        Dim grids() As FlexCell.Grid = {grdIndividual, grdWithin, grdWithout}
        ' Split on Chr(241) gives up to three parts. "A|~" & Chr(241) & Chr(241) & "B|x|~" puts A
        ' under individual and B with benchmark x under outside the group. A missing part becomes
        ' "".
        Dim sParts() As String = Split("" & sEDetails(20), Chr(241))
        Dim k, c As Integer
        For k = 0 To 2
            With grids(k)
                .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
                .Cols = 5
                .AllowUserSort = False
                .Column(0).Width = 0
                .Column(1).Width = 250
                .Cell(0, 1).Text = "Goal"
                For c = 2 To 4
                    .Column(c).Width = 130
                    .Cell(0, c).Text = "Benchmark " & (c - 1).ToString
                Next
                ' fill_records writes the goal to column 1 and up to three benchmarks to columns 2
                ' to 4.
                fill_records(grids(k), If(k <= UBound(sParts), sParts(k), ""))
                .Rows = .Rows + 5
            End With
        Next
    End Sub

    Private Sub goals_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdIndividual.Leave, grdWithin.Leave, grdWithout.Leave
        ' Rows with no goal are left out, and of a goal only the benchmarks typed are kept.
        Dim grids() As FlexCell.Grid = {grdIndividual, grdWithin, grdWithout}
        Dim k, i, c As Integer
        Dim s As String = ""
        For k = 0 To 2
            ' Chr(241) goes before the second and third lists, so all three positions exist even
            ' when a list is empty.
            If k > 0 Then s = s & Chr(241)
            For i = 1 To grids(k).Rows - 1
                If grids(k).Cell(i, 1).Text <> "" Then
                    For c = 1 To 4
                        ' Only typed benchmarks are written. A goal "Swim" with Benchmark 1 empty
                        ' and Benchmark 2 "50m" saves as "Swim|50m|~" and reloads with "50m" under
                        ' Benchmark 1.
                        If grids(k).Cell(i, c).Text <> "" Then s = s & grids(k).Cell(i, c).Text & "|"
                    Next
                    s = s & "~"
                End If
            Next
        Next
        sEDetails(20) = s
        store_event("[Goals]")
    End Sub
#End Region

#Region "RAMS"
    Private Sub grdChosen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdChosen.Leave
        ' Each hazard is saved as "risk|hazard|flag|controls~"; flag 1 marks it significant.
        save_records(grdChosen, 44, "[Hazards]")
    End Sub

    Private Sub grdChosen_LeaveCell(ByVal Sender As Object, ByVal e As FlexCell.Grid.LeaveCellEventArgs) Handles grdChosen.LeaveCell
        ' Wrapping and refitting the row after each edit lets long hazard text show in full.
        grdChosen.Cell(e.Row, e.Col).WrapText = True
        grdChosen.Row(e.Row).AutoFit()
    End Sub

    Private Sub grdHazards_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdHazards.Click
        ' A hazard clicked in the list is added to the event's hazards.
        Dim iRow As Integer = grdHazards.MouseRow
        If iRow > 0 Then
            grdChosen.Rows = grdChosen.Rows + 1
            ' The default's risk, hazard and controls go to columns 1, 2 and 4. Column 3, the
            ' Significant tick, starts blank.
            grdChosen.Cell(grdChosen.Rows - 1, 1).Text = grdHazards.Cell(iRow, 1).Text
            grdChosen.Cell(grdChosen.Rows - 1, 2).Text = grdHazards.Cell(iRow, 2).Text
            grdChosen.Cell(grdChosen.Rows - 1, 4).Text = grdHazards.Cell(iRow, 3).Text
            ' The event's hazards are saved straight away instead of waiting for grdChosen to lose
            ' focus.
            grdChosen_Leave(grdChosen, e)
        End If
    End Sub

    Private Sub grdSap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSap.Click
        Dim i As Integer
        Dim iRow As Integer = grdSap.MouseRow
        If iRow > 0 Then
            grdSelsaps.Rows = grdSelsaps.Rows + 1
            ' grdSap has four columns, so only fields 1 to 3 are copied. Columns 4 to 6 of the new
            ' plan row start empty.
            For i = 1 To grdSap.Cols - 1
                grdSelsaps.Cell(grdSelsaps.Rows - 1, i).Text = grdSap.Cell(iRow, i).Text
            Next
            save_chosen_saps()
        End If
    End Sub

    Private Sub rams_from_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPeoplefrom.Click, grdEquipmentfrom.Click, grdEnvironmentfrom.Click, grdTransportfrom.Click
        ' A factor clicked in a list is added with its strategies to the event's factors.
        Dim gFrom() As FlexCell.Grid = {grdPeoplefrom, grdEquipmentfrom, grdEnvironmentfrom, grdTransportfrom}
        Dim gTo() As FlexCell.Grid = {grdPeopleselected, grdEquipmentselected, grdEnvironmentselected, grdTransportselected}
        ' The clicked list's position picks the matching selected grid and the category passed to
        ' save_rams.
        Dim k As Integer = Array.IndexOf(gFrom, sender)
        Dim iRow As Integer = gFrom(k).MouseRow
        If iRow > 0 Then
            gTo(k).Rows = gTo(k).Rows + 1
            gTo(k).Cell(gTo(k).Rows - 1, 1).Text = gFrom(k).Cell(iRow, 1).Text
            gTo(k).Cell(gTo(k).Rows - 1, 2).Text = gFrom(k).Cell(iRow, 2).Text
            ' The strategies copied are the "; "-joined text load_hazards displays, and that text
            ' is what gets saved.
            save_rams(gTo(k), k)
        End If
    End Sub

    Private Sub grdRisks_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdRisks.Leave
        Dim i As Integer
        Dim s As String = ""
        For i = 1 To grdRisks.Rows - 1
            ' Empty rows are skipped, so the saved risks close up and reload from row 1 without
            ' gaps.
            If grdRisks.Cell(i, 1).Text <> "" Then s = s & grdRisks.Cell(i, 1).Text & "|"
        Next
        sEDetails(60) = s
        store_event("[Risks]")
    End Sub

    Private Sub grdCompetencies_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCompetencies.Leave
        Dim i As Integer
        sEDetails(64) = ""
        sEDetails(65) = ""
        ' The two columns are saved as separate lists, so a gap in one column shifts its later
        ' entries up when reloaded.
        For i = 1 To grdCompetencies.Rows - 1
            If grdCompetencies.Cell(i, 1).Text <> "" Then sEDetails(64) = sEDetails(64) & grdCompetencies.Cell(i, 1).Text & "|"
            If grdCompetencies.Cell(i, 2).Text <> "" Then sEDetails(65) = sEDetails(65) & grdCompetencies.Cell(i, 2).Text & "|"
        Next
        ' Both columns are saved in one call with a comma-separated list.
        store_event("[Competencies],[Attributes]")
    End Sub

    Private Sub grdItems_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.Leave
        ' The ten item ratings are saved as "rating|comment~", in item order.
        Dim i As Integer
        Dim s As String = ""
        For i = 1 To grdItems.Rows - 1
            ' Every row is written, even an empty one as "|~", so each rating keeps its position
            ' when action_this_event reads them back.
            s = s & grdItems.Cell(i, 1).Text & "|" & grdItems.Cell(i, 2).Text & "~"
        Next
        sEDetails(56) = s
        store_event("[Items]")
    End Sub
#End Region

#Region "Event approval"
    Private Sub Button9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' "Next Page" of the event approval.
        TabControl10.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Lists the caregivers of the students on the event, or of all students, one to a row with
    ''' their student and a tick box.
    ''' </summary>
    Private Sub optCaregivers_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optTakers.CheckedChanged, optAllkids.CheckedChanged
        Dim oDB As New WDABase
        Dim dt As New DataTable
        Dim i, k As Integer
        ' CheckedChanged fires for the option being cleared as well as the one being set. Only the
        ' option now selected rebuilds the list.
        If Not sender.Checked Then Exit Sub
        With grdParents
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Rows = 1
            .Cols = 4
            .AllowUserSort = False
            .Column(0).Width = 0
            .Column(1).Width = 150
            .Column(2).Width = 150
            .Column(3).Width = 25
            .Column(3).CellType = CellTypeEnum.Checkbox
            .Cell(0, 1).Text = "Caregiver"
            .Cell(0, 2).Text = "Student"
        End With
        oDB.OpenConnection()
        If sender Is optTakers Then
            ' The subquery limits the list to students with a [Student Events] row for the current
            ' event.
            oDB.SQL = "Select [Family name],[First names],[CG1Name],[CG2Name] from [Students] where [SMS Number] in (Select [Student SMS Number] from [Student Events] where [Event ID] = ?) order by [Family name],[First names]"
            oDB.InitialiseCommand()
            oDB.Command.Parameters.AddWithValue("[Event ID]", lEventrec)
        Else
            oDB.SQL = "Select [Family name],[First names],[CG1Name],[CG2Name] from [Students] order by [Family name],[First names]"
        End If
        oDB.FillDataTable(dt)
        For i = 0 To dt.Rows.Count - 1
            ' Each filled caregiver gets its own row. A student with both [CG1Name] and [CG2Name]
            ' filled appears twice, once beside each caregiver.
            For k = 2 To 3
                If Trim("" & dt.Rows(i).Item(k)) <> "" Then
                    grdParents.Rows = grdParents.Rows + 1
                    grdParents.Cell(grdParents.Rows - 1, 1).Text = Trim("" & dt.Rows(i).Item(k))
                    grdParents.Cell(grdParents.Rows - 1, 2).Text = dt.Rows(i).Item(0) & ", " & dt.Rows(i).Item(1)
                End If
            Next
        Next
        dt.Dispose()
        oDB.Dispose()
    End Sub

    Private Sub cmdSaveCaregivers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSaveCaregivers.Click
        ' The caregivers ticked join the other adults, each once.
        Dim i, k As Integer
        Dim bFound As Boolean
        For i = 1 To grdParents.Rows - 1
            If grdParents.Cell(i, 3).Text = "1" Then
                bFound = False
                For k = 1 To grdSelected.Rows - 1
                    ' A match is on the caregiver's name text, so a name already among the other
                    ' adults is not added again.
                    If grdSelected.Cell(k, 1).Text = grdParents.Cell(i, 1).Text Then bFound = True
                Next
                If Not bFound Then
                    grdSelected.Rows = grdSelected.Rows + 1
                    grdSelected.Cell(grdSelected.Rows - 1, 1).Text = grdParents.Cell(i, 1).Text
                End If
            End If
        Next
        ' save_adults rewrites the whole list from grdSelected, adding the new names to txtAdults
        ' and [Adults].
        save_adults()
    End Sub
#End Region

End Class

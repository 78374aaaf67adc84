Partial Public Class frmOEStudents
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The [Student Events] column names by position, as read with the student event into sSEvents
    ''' (0 the row's ID, 5 cost, 6 paid, 7 consent form, 8 comment, 9 tetanus, 10 teacher aide, 11
    ''' strengths, 12 roles, 13 helper).
    ''' </summary>
    Private sEventcols(20) As String
    ''' <summary>
    ''' The caregiver columns held in sDetails(19) to sDetails(38); each box is named txt and its
    ''' column.
    ''' </summary>
    Private ReadOnly sCGfields() As String = {"Mailto", "CG1Name", "CG1Add1", "CG1Add2", "CG1Add3", "CG1Add4", "CG1Hphone", "CG1Wphone", "CG1Cphone", "CG1Email", "CG2Name", "CG2Add1", "CG2Add2", "CG2Add3", "CG2Add4", "CG2Hphone", "CG2Wphone", "CG2Cphone", "CG2Email", "CGComments"}

    ''' <summary>
    ''' Loads the lookup lists before anything shows them: relationships, ethnicities and genders go
    ''' into their combos, and the doctors and dentists lists are read from defaults and listed.
    ''' Then the students are listed and the event panel is emptied before the strengths and roles
    ''' grids are drawn from it.
    ''' </summary>
    Private Sub frmOEStudents_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        load_relationships()
        load_ethnicities(cmbEthnicity)
        cmbGender.Items.AddRange(New String() {"Male", "Female", "Unknown"})
        ' sDoctors and sDentists must be set before list_names runs here and in display_medical,
        ' because list_names only reads the list it is given.
        sDoctors = get_default("Doctors")
        sDentists = get_default("Dentists")
        list_names(cmbDoctors, sDoctors, "")
        list_names(cmbDentists, sDentists, "")
        ' load_students also points iStudentrow at the row of lStudentrec when that student is in
        ' the list.
        load_students()
        ' sSEvents is emptied first, so display_strengths and display_roles start with no event.
        clear_student_event()
        display_strengths()
        display_roles()
        ' Called directly because selecting a page at start may not raise the event. It highlights
        ' the shown page's button and sets lblTop. The handler ignores sender and e, so passing
        ' the Load arguments does no harm.
        TabControl1_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Lists every student in vsfStudents: hidden column 0 holds the [Students] ID.
    ''' </summary>
    Private Sub load_students()
        Dim i As Integer
        Dim dt As New DataTable
        With vsfStudents
            ' One row leaves only header row 0, so every earlier student row is dropped before the
            ' list is rebuilt.
            .Rows = 1
            .Cols = 4
            ' Width 0 hides the ID, which show_row reads back with Val.
            .Column(0).Width = 0
            .Column(1).Width = 170
            .Column(2).Width = 40
            .Column(3).Width = 50
            .Cell(0, 1).Text = "Name"
            .Cell(0, 2).Text = "Year"
            .Cell(0, 3).Text = "Class"
            ' Scrolls the grid back to its first column.
            .LeftCol = 0
        End With
        Dim w As New WDABase
        w.SQL = "Select [ID],[Family name],[Preferred name],[Yearlevel],[Class] from [Students] order by [Family name],[Preferred name]"
        w.FillDataTable(dt)
        w.Dispose()
        ' Row 0 is the header, so table row i goes to grid row i + 1. For example, 3 students give
        ' Rows = 4, with the students in rows 1 to 3.
        vsfStudents.Rows = dt.Rows.Count + 1
        For i = 0 To dt.Rows.Count - 1
            vsfStudents.Cell(i + 1, 0).Text = dt.Rows(i).Item(0).ToString
            ' The name shows as the family name, a comma and a space, then the preferred name.
            vsfStudents.Cell(i + 1, 1).Text = dt.Rows(i).Item(1).ToString & ", " & dt.Rows(i).Item(2).ToString
            vsfStudents.Cell(i + 1, 2).Text = dt.Rows(i).Item(3).ToString
            vsfStudents.Cell(i + 1, 3).Text = dt.Rows(i).Item(4).ToString
            ' Keeps Back and Next working from where the shown student now sorts after a reload.
            ' If lStudentrec is not in the list (-999 after Add or Delete), iStudentrow keeps its
            ' old value.
            If CLng(dt.Rows(i).Item(0)) = lStudentrec Then iStudentrow = i + 1
        Next
    End Sub

    Private Sub vsfStudents_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles vsfStudents.MouseClick
        ' A click on the header gives MouseRow 0, which show_row ignores.
        show_row(vsfStudents.MouseRow)
    End Sub

    ''' <summary>
    ''' "&lt;" and "&gt;" show the student listed before or after the one shown.
    ''' </summary>
    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click, cmdNext.Click
        ' Next adds 1 and Back subtracts 1. Past either end the row is refused, so on row 1 Back
        ' gives 0 and nothing changes.
        show_row(CInt(iStudentrow) + If(sender Is cmdNext, 1, -1))
    End Sub

    ''' <summary>
    ''' Shows the student of row iRow of vsfStudents; a row outside the list changes nothing.
    ''' </summary>
    Private Sub show_row(ByVal iRow As Integer)
        ' Row 0 is the header and Rows is one past the last student. With Rows = 4, only rows 1 to
        ' 3 are accepted.
        If iRow > 0 And iRow < vsfStudents.Rows Then
            iStudentrow = iRow
            ' The hidden column 0 gives the ID; an empty cell gives Val 0.
            lStudentrec = CLng(Val(vsfStudents.Cell(iStudentrow, 0).Text))
            display_student()
            ' Re-runs the page handler so lblTop, and the all-years events on page 7, follow the
            ' student now shown.
            TabControl1_SelectedIndexChanged(Nothing, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Clears the screen for a new student, who is stored when the first box is left.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' clear_student sets lStudentrec to -999, which txtFamilyname_LostFocus treats as a
        ' student not yet stored.
        clear_student()
        ' The family name comes first because every other box refuses to save while it is empty.
        txtFamilyname.Focus()
    End Sub

    Private Sub clear_student()
        bLoading = True
        ' ReDim without Preserve drops every detail and leaves slots 0 to 100 as Nothing. Readers
        ' such as display_medical and grdmedical_LostFocus prefix "" & to treat Nothing as an
        ' empty string.
        ReDim sDetails(100)
        ' -999 marks no stored student; the other methods test lStudentrec <= 0 or > 0.
        lStudentrec = -999
        sStudentname = ""
        ' Recurses through every page of TabControl1, so nested boxes are emptied too.
        clear_boxes(TabControl1)
        lblSMSNumber.Text = ""
        ' Run after the ReDim, so the medical grids keep only their header rows and no doctor or
        ' dentist is chosen.
        display_medical()
        display_goals()
        ' Rebuilds both events grids and empties the event panel for the blank student.
        display_events(0, 1)
        PicPhotograph.Image = Nothing : picSignature.Image = Nothing : picFootprint.Image = Nothing
        sPhotograph = "" : sSignature = "" : sFootprint = ""
        ' Restarts sSensitive with a single entry whose (1, 1) is sUsername, and sets both
        ' counters to 1.
        ReDim sSensitive(2, 50)
        iSensitive = 1 : iThisense = 1 : sSensitive(1, 1) = sUsername
        Label67.Visible = False : cmdViewothers.Visible = False
        ' Hidden because nothing is stored yet; txtFamilyname_LostFocus shows it again once the
        ' new student gets an SMS number.
        cmdDelete.Visible = False
        lblTop.Text = ""
        bLoading = False
    End Sub

    Private Sub clear_boxes(ByVal c As Control)
        For Each k As Control In c.Controls
            ' TextBoxBase covers every kind of text box. Combos lose their text only; their item
            ' lists stay.
            If TypeOf k Is TextBoxBase Or TypeOf k Is ComboBox Then k.Text = ""
            If TypeOf k Is CheckBox Then CType(k, CheckBox).Checked = False
            ' Recursing into every child reaches boxes inside tab pages, panels and group boxes.
            clear_boxes(k)
        Next
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim r As Integer
        Dim w As WDABase
        ' Nothing is removed unless the user answers Yes.
        If MsgBox("Are you SURE that you wish to delete " & sStudentname & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The student's events of this year are those listed in grdEvents.
            For r = 1 To grdEvents.Rows - 1
                ' Column 0 of each row is the hidden [Student Events] ID, and row 0, the header,
                ' is skipped. Only this year's events are listed in grdEvents, so rows in other
                ' years' files are left.
                w = New WDABase
                w.delete_student_event(CLng(Val(grdEvents.Cell(r, 0).Text)))
                w.Dispose()
            Next
            ' The student row is removed after its events.
            w = New WDABase
            w.delete_student(lStudentrec)
            w.Dispose()
            ' After clear_student lStudentrec is -999, so the reload does not move iStudentrow.
            clear_student()
            load_students()
        End If
    End Sub

    ''' <summary>
    ''' The left-hand button of each page of TabControl1, by page index. The consents page (3)
    ''' has none.
    ''' </summary>
    Private Function tab_buttons() As Button()
        ' Positions must match the page order of TabControl1. The Nothing at index 3 keeps later
        ' pages aligned, so cmdNotes maps to page 4 and cmdActionplan to page 8.
        Return New Button() {cmdBasic, cmdCaregivers, cmdMedical, Nothing, cmdNotes, cmdSensitive, cmdYear14, cmdAllyears, cmdActionplan}
    End Function

    Private Sub clear_buttons()
        For Each b As Button In tab_buttons()
            ' In a single-line If, both statements after Then run only for a real button, so the
            ' Nothing slot is skipped.
            If b IsNot Nothing Then b.BackColor = lButtonColour : b.ForeColor = lbuttonfore
        Next
    End Sub

    Private Sub cmdBasic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBasic.Click, cmdCaregivers.Click, cmdMedical.Click, cmdNotes.Click, cmdSensitive.Click, cmdYear14.Click, cmdAllyears.Click
        ' Array.IndexOf gives the clicked button's page, e.g. cmdSensitive gives 5. Changing
        ' SelectedIndex raises the event itself; the direct call covers a click on the page
        ' already shown, so the handler may run twice.
        TabControl1.SelectedIndex = Array.IndexOf(tab_buttons(), sender)
        TabControl1_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The consents page gives Nothing, so no button is highlighted there.
        Dim b As Button = tab_buttons()(TabControl1.SelectedIndex)
        clear_buttons()
        If b IsNot Nothing Then
            b.BackColor = Color.FromArgb(255, 0, 105, 255)
            b.ForeColor = Color.White
        End If
        ' After clear_student, sStudentname is empty, so the heading ends in " for ".
        lblTop.Text = TabControl1.SelectedTab.Text & " for " & sStudentname
        ' Events all years is read afresh, so an event removed or changed shows as it is now.
        If TabControl1.SelectedIndex = 7 Then display_events(1, 1)
    End Sub

    ''' <summary>
    ''' Saves one [Students] column from sDetails, which the caller has set. sField is the column
    ''' name without brackets.
    ''' </summary>
    Private Sub save_student_data(ByVal sField As String)
        Dim dba As New WDABase
        dba.save_student(lStudentrec, "[" & sField & "]")
        dba.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the medical and health care plan pages from sDetails. The doctors and dentists lists
    ''' hold "name~details|" entries.
    ''' </summary>
    Private Sub display_medical()
        Dim i As Integer
        Dim sPart() As String
        ' Box i shows sDetails(58 + i), so the 17 boxes take slots 58 to 74 in this order, from
        ' txtHCPFrom at 58 to txtHCPCopies at 74.
        Dim tHCP() As TextBox = {txtHCPFrom, txtHCPTo, txtHCPCondition, txtHCPSymptoms, txtHCPExclude, txtHCPDailycare, txtHCPKeyworker, txtHCPSpecialist, txtHCPHospital, txtHCPKeystaff, txtHCPTimetable, txtHCPEmergency, txtHCPAction, txtHCPContact, txtHCPCritical, txtHCPFollowup, txtHCPCopies}
        ' Slots 42 and 43 hold the chosen doctor's and dentist's names, the same slots
        ' txtFamilyname_LostFocus saves. The labels show the details returned for those names.
        lblDoctor.Text = list_names(cmbDoctors, sDoctors, sDetails(42))
        lblDentist.Text = list_names(cmbDentists, sDentists, sDetails(43))
        txtMedical.Text = sDetails(44)
        txtTetdate.Text = sDetails(45)
        txtComCard.Text = sDetails(47)
        txtMedAlert.Text = sDetails(48)
        txtDiet.Text = sDetails(81)
        txtMedsapproved.Text = sDetails(82)
        txtSafety.Text = sDetails(83)
        For i = 0 To 16
            tHCP(i).Text = sDetails(58 + i)
        Next
        ' Medical conditions are "condition~type~treatment|" entries.
        With grdmedical
            ' Rebuilt from just the header, so conditions of an earlier student never remain.
            .Cols = 4
            .Rows = 1
            .Column(0).Width = 0
            .Column(1).Width = 200
            .Column(2).Width = 150
            .Column(3).Width = 240
            .Cell(0, 1).Text = "Condition"
            .Cell(0, 2).Text = "Type"
            .Cell(0, 3).Text = "Treatment"
            ' "" & turns Nothing into an empty string. The empty piece after the final "|" is
            ' skipped, so "Asthma~Chronic~Inhaler|" gives one row.
            For Each sItem As String In Split("" & sDetails(41), "|")
                If sItem <> "" Then
                    .Rows = .Rows + 1
                    ' Adding "~~" guarantees at least three parts. "Asthma" becomes {"Asthma", "",
                    ' ""}; any parts after the third are ignored.
                    sPart = Split(sItem & "~~", "~")
                    For i = 1 To 3
                        .Cell(.Rows - 1, i).Text = sPart(i - 1)
                    Next
                End If
            Next
        End With
        With grdAllergies
            .Cols = 2
            .Rows = 1
            .Column(0).Width = 0
            .Column(1).Width = 380
            .Cell(0, 1).Text = "Allergy"
            ' Each "|"-separated entry is one allergy, and empty pieces are skipped.
            For Each sItem As String In Split("" & sDetails(78), "|")
                If sItem <> "" Then
                    .Rows = .Rows + 1
                    .Cell(.Rows - 1, 1).Text = sItem
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Lists the names of a "name~details|" list in cmb, shows sName and returns its details.
    ''' </summary>
    Private Function list_names(ByVal cmb As ComboBox, ByVal sList As String, ByVal sName As String) As String
        Dim i As Integer
        Dim s As String
        ' Stays "" when sName matches no entry, for example for a new student.
        list_names = ""
        cmb.Items.Clear()
        For Each s In Split("" & sList, "|")
            ' InStr gives the 1-based position of the first "~". For "Ann~Clinic", i = 4, so the 3
            ' characters before it are the name and the Len - i = 6 after it are the details.
            ' Entries without "~", including the empty piece after the last "|", are not listed.
            i = InStr(s, "~")
            If i > 0 Then
                cmb.Items.Add(sLeft(s, i - 1))
                ' If a name appears twice, the later entry's details are returned.
                If sLeft(s, i - 1) = sName Then list_names = sRight(s, Len(s) - i)
            End If
        Next
        ' Set after the items are refilled, since clearing the items would otherwise empty the
        ' shown name.
        cmb.Text = sName
    End Function

    ''' <summary>
    ''' The strengths of the student event held in sSEvents.
    ''' </summary>
    Private Sub display_strengths()
        setup_grdStrengths()
    End Sub

    ''' <summary>
    ''' The roles of the student event held in sSEvents.
    ''' </summary>
    Private Sub display_roles()
        setup_grdRoles()
    End Sub

    Private Sub clear_student_event()
        ' A new 21-slot array (0 to 20) leaves sSEvents(0) as Nothing. Val of it is 0, so
        ' txtEventCost14_LostFocus saves nothing until an event is clicked.
        ReDim sSEvents(20)
        lblEventtitle14.Text = ""
        lblEventdates14.Text = ""
        lblEventTIC14.Text = ""
        lblEventlocation14.Text = ""
        txtEventCost14.Text = ""
        chkEventPaid14.Checked = False
        chkEventConsent14.Checked = False
        txtEventComment14.Text = ""
        txtEventTetanus14.Text = ""
        txtEventTeacheraide14.Text = ""
        chkHelper.Checked = False
    End Sub

    ''' <summary>
    ''' Fills the events grids numbered iFirst to iLast: 0 is grdEvents, the student's events in
    ''' this year's database, and 1 is grdAll, those in every year's database solvelix(year).mdb.
    ''' Columns: 0 the [Student Events] ID (hidden), 1 year, 2 date, 3 event, then hidden 4 dates,
    ''' 5 TIC, 6 location, 7 cost, 8 teacher aide, 9 comment, shown when a row is clicked.
    ''' </summary>
    Private Sub display_events(ByVal iFirst As Integer, ByVal iLast As Integer)
        Dim g, k As Integer
        Dim grd As FlexCell.Grid
        ' The grids are rebuilt, so the event shown and its row number would no longer match a
        ' row.
        clear_student_event()
        For g = iFirst To iLast
            grd = If(g = 0, grdEvents, grdAll)
            With grd
                ' Every old cell is cleared before the grid is cut back to the header row.
                .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
                .Cols = 10
                .Rows = 1
                .AllowUserSort = False
                ' All ten columns are hidden first, then only Date and Event are widened, plus
                ' Year in grdAll alone.
                For k = 0 To 9
                    .Column(k).Width = 0
                Next
                .Column(1).Width = If(g = 0, 0, 50)
                .Column(2).Width = 80
                .Column(3).Width = 260
                .Cell(0, 1).Text = "Year"
                .Cell(0, 2).Text = "Date"
                .Cell(0, 3).Text = "Event"
            End With
            If g = 0 Then
                ' This year's rows come from dbname and are labelled with sdbYear.
                fill_events(grd, dbname, sdbYear)
            Else
                ' Each yearly file from 2011 to the current year is read if Dir finds it, and
                ' missing years are skipped. Rows are appended in year order, so grdAll lists
                ' oldest years first.
                For k = 2011 To Year(Today)
                    If Dir(sDbasepath & "\solvelix" & k.ToString & ".mdb") <> "" Then fill_events(grd, sDbasepath & "\solvelix" & k.ToString & ".mdb", k.ToString)
                Next
            End If
        Next
    End Sub

    Private Sub fill_events(ByVal grd As FlexCell.Grid, ByVal sDbase As String, ByVal sYear As String)
        Dim i, n As Integer
        Dim dt As New DataTable
        Dim w As New WDABase
        ' A connection of its own lets the same query run against any year's file.
        w.Connection = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sDbase & ";")
        ' The left join keeps a student event whose event row is gone. Its four event columns are
        ' then null, so the dates show as " - " and TIC and location as empty.
        w.SQL = "Select S.*, E.[Startdate], E.[Enddate], E.[TIC], E.[Location] from [Student Events] S left join [Events] E on S.[Event ID] = E.[ID] where S.[Student SMS Number] = ?"
        w.InitialiseCommand()
        ' OleDb fills "?" placeholders by position, and the name given is not used. The value is
        ' the student's SMS number, with Nothing made "".
        w.Command.Parameters.AddWithValue("[Student SMS Number]", "" & sDetails(4))
        w.FillDataTable(dt)
        w.Dispose()
        ' The [Student Events] columns come first (by position, as in sSEvents), the event's four after them.
        n = dt.Columns.Count - 4
        For i = 0 To dt.Rows.Count - 1
            With dt.Rows(i)
                grd.Rows = grd.Rows + 1
                grd.Cell(grd.Rows - 1, 0).Text = .Item(0).ToString
                grd.Cell(grd.Rows - 1, 1).Text = sYear
                ' Student-event columns 3 and 4 are the date and title, the slots
                ' cmdAddEvent14_Click fills as sSEvents(3) and sSEvents(4).
                grd.Cell(grd.Rows - 1, 2).Text = .Item(3).ToString
                grd.Cell(grd.Rows - 1, 3).Text = .Item(4).ToString
                grd.Cell(grd.Rows - 1, 4).Text = .Item(n).ToString & " - " & .Item(n + 1).ToString
                grd.Cell(grd.Rows - 1, 5).Text = .Item(n + 2).ToString
                grd.Cell(grd.Rows - 1, 6).Text = .Item(n + 3).ToString
                ' Columns 5, 10 and 8 are cost, teacher aide and comment, by the positions listed
                ' for sEventcols.
                grd.Cell(grd.Rows - 1, 7).Text = .Item(5).ToString
                grd.Cell(grd.Rows - 1, 8).Text = .Item(10).ToString
                grd.Cell(grd.Rows - 1, 9).Text = .Item(8).ToString
            End With
        Next
    End Sub

    Private Sub grdEvents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdEvents.Click
        Dim i As Integer
        Dim dt As New DataTable
        ' MouseRow is 0 on the header and negative off the rows; both are ignored.
        If grdEvents.MouseRow < 1 Then Exit Sub
        ' Emptied first, so if the row cannot be read the panel stays blank rather than showing
        ' the previous event.
        clear_student_event()
        iEventrow = grdEvents.MouseRow
        If Val(grdEvents.Cell(iEventrow, 0).Text) > 0 Then
            Dim w As New WDABase
            ' CLng of Val puts only a number into the SQL text.
            w.SQL = "Select * from [Student Events] where [ID] = " & CLng(Val(grdEvents.Cell(iEventrow, 0).Text)).ToString
            w.FillDataTable(dt)
            w.Dispose()
            If dt.Rows.Count > 0 Then
                ' At most 21 columns are read, matching sSEvents(20) and sEventcols(20). The
                ' column names saved here are what txtEventCost14_LostFocus later uses to name its
                ' column.
                For i = 0 To Math.Min(dt.Columns.Count, 21) - 1
                    sSEvents(i) = "" & dt.Rows(0).Item(i).ToString
                    sEventcols(i) = dt.Columns(i).ColumnName
                Next
            End If
            lblEventtitle14.Text = grdEvents.Cell(iEventrow, 3).Text
            lblEventdates14.Text = grdEvents.Cell(iEventrow, 4).Text
            lblEventTIC14.Text = grdEvents.Cell(iEventrow, 5).Text
            lblEventlocation14.Text = grdEvents.Cell(iEventrow, 6).Text
            txtEventCost14.Text = sSEvents(5)
            ' A stored flag may read "True" or "1"; anything else leaves the box unchecked.
            chkEventPaid14.Checked = (sSEvents(6) = "True" Or sSEvents(6) = "1")
            chkEventConsent14.Checked = (sSEvents(7) = "True" Or sSEvents(7) = "1")
            txtEventComment14.Text = sSEvents(8)
            txtEventTetanus14.Text = sSEvents(9)
            txtEventTeacheraide14.Text = sSEvents(10)
            chkHelper.Checked = (sSEvents(13) = "True" Or sSEvents(13) = "1")
        End If
        ' Redrawn after every click, so the grids follow the event now in sSEvents, or show none.
        display_strengths()
        display_roles()
    End Sub

    Private Sub grdAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdAll.Click
        Dim r As Integer = grdAll.MouseRow
        ' Only copies the hidden columns of the clicked row into the detail controls; nothing is
        ' read from or written to a database.
        If r > 0 Then
            lblETitle.Text = grdAll.Cell(r, 3).Text
            lblEDates.Text = grdAll.Cell(r, 4).Text
            lblETIC.Text = grdAll.Cell(r, 5).Text
            lblELoc.Text = grdAll.Cell(r, 6).Text
            lblECost.Text = grdAll.Cell(r, 7).Text
            lblETAide.Text = grdAll.Cell(r, 8).Text
            txtEComment.Text = grdAll.Cell(r, 9).Text
        End If
    End Sub

    Private Sub cmdAddEvent14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddEvent14.Click
        ' The caption name is set before setup.
        frmOEAddevent.sWho = sStudentname
        frmOEAddevent.setup()
        frmOEAddevent.ShowDialog()
        ' Rows whose column 1 is coloured Gold are the events picked: column 0 the event key, 1
        ' the date, 3 the title and 4 the cost.
        If frmOEAddevent.bSome And lStudentrec > 0 Then
            For l As Integer = 1 To frmOEAddevent.grdEvents.Rows - 1
                If frmOEAddevent.grdEvents.Cell(l, 1).BackColor = Color.Gold Then
                    ' A fresh array for each pick, so nothing carries over from the event shown or
                    ' the previous pick. Slot 1 is the student's SMS number and slot 13 the helper
                    ' flag, set to "0".
                    ReDim sSEvents(20)
                    sSEvents(1) = sDetails(4)
                    sSEvents(2) = frmOEAddevent.grdEvents.Cell(l, 0).Text
                    sSEvents(3) = frmOEAddevent.grdEvents.Cell(l, 1).Text
                    sSEvents(4) = frmOEAddevent.grdEvents.Cell(l, 3).Text
                    sSEvents(5) = frmOEAddevent.grdEvents.Cell(l, 4).Text
                    sSEvents(13) = "0"
                    Dim w As New WDABase
                    w.add_student_event(lStudentrec, 1)
                    w.Dispose()
                End If
            Next
        End If
        ' The picks are read from its grid before the form is closed and disposed.
        frmOEAddevent.Close()
        frmOEAddevent.Dispose()
        ' Both grids are redrawn, which also empties the event panel.
        display_events(0, 1)
    End Sub

    Private Sub txtCG1Name_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCG1Name.GotFocus, txtCG1Add1.GotFocus, txtCG1Add2.GotFocus, txtCG1Add3.GotFocus, txtCG1Add4.GotFocus, txtCG1Hphone.GotFocus, txtCG1Wphone.GotFocus, txtCG1Cphone.GotFocus, txtCG1Email.GotFocus, _
            txtCG2Name.GotFocus, txtCG2Add1.GotFocus, txtCG2Add2.GotFocus, txtCG2Add3.GotFocus, txtCG2Add4.GotFocus, txtCG2Hphone.GotFocus, txtCG2Wphone.GotFocus, txtCG2Cphone.GotFocus, txtCG2Email.GotFocus, _
            txtCGComments.GotFocus, txtMailto.GotFocus, txtEventCost14.GotFocus, txtEventComment14.GotFocus, txtEventTetanus14.GotFocus, txtEventTeacheraide14.GotFocus, _
            txtFamilyname.GotFocus, txtFirstnames.GotFocus, txtPreferredname.GotFocus, txtNSID.GotFocus, txtYear.GotFocus, txtClass.GotFocus, cmbGender.GotFocus, txtDOB.GotFocus, cmbEthnicity.GotFocus, _
            txtAddress1.GotFocus, txtAddress2.GotFocus, txtAddress3.GotFocus, txtAddress4.GotFocus, txtPostcode.GotFocus, txtHomephone.GotFocus, txtCellphone.GotFocus, txtEmail.GotFocus, cmbTeacher.GotFocus, txtSpecEd.GotFocus, _
            cmbRelat1.GotFocus, cmbRelat2.GotFocus, txtCG1Medical.GotFocus, txtCG2Medical.GotFocus, cmbDoctors.GotFocus, cmbDentists.GotFocus, txtComCard.GotFocus, txtTetdate.GotFocus, txtMedAlert.GotFocus
        ' The text on entry is kept in sdatain. The LostFocus handlers compare against it to skip
        ' unchanged boxes, and the date check restores it after a mistyped date.
        sdatain = CType(sender, Control).Text
    End Sub

    ''' <summary>
    ''' Down, or Enter in a one-line box, moves to the next text box of the page in tab order; Up
    ''' to the one before.
    ''' </summary>
    Private Sub txtCG1Name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCG1Name.KeyDown, txtCG1Add1.KeyDown, txtCG1Add2.KeyDown, txtCG1Add3.KeyDown, txtCG1Add4.KeyDown, txtCG1Hphone.KeyDown, txtCG1Wphone.KeyDown, txtCG1Cphone.KeyDown, txtCG1Email.KeyDown, _
            txtCG2Name.KeyDown, txtCG2Add1.KeyDown, txtCG2Add2.KeyDown, txtCG2Add3.KeyDown, txtCG2Add4.KeyDown, txtCG2Hphone.KeyDown, txtCG2Wphone.KeyDown, txtCG2Cphone.KeyDown, txtCG2Email.KeyDown, _
            txtCGComments.KeyDown, txtMailto.KeyDown, txtEventCost14.KeyDown, txtEventComment14.KeyDown, txtEventTetanus14.KeyDown, txtEventTeacheraide14.KeyDown, txtMedAlert.KeyDown, txtTetdate.KeyDown, _
            txtFamilyname.KeyDown, txtFirstnames.KeyDown, txtPreferredname.KeyDown, txtNSID.KeyDown, txtYear.KeyDown, txtClass.KeyDown, txtDOB.KeyDown, txtAddress1.KeyDown, txtAddress2.KeyDown, txtAddress3.KeyDown, txtAddress4.KeyDown, txtPostcode.KeyDown, txtHomephone.KeyDown, txtCellphone.KeyDown, txtEmail.KeyDown
        Dim c As Control = CType(sender, Control)
        ' Enter is left alone in a multi-line box so it can still start a new line. The cast
        ' assumes every sender is a TextBox, which holds for every control in this Handles list.
        Dim bDown As Boolean = e.KeyCode = Keys.Down Or (e.KeyCode = Keys.Enter And Not CType(sender, TextBox).Multiline)
        If bDown Or e.KeyCode = Keys.Up Then
            Do
                ' Steps through the parent's controls in tab order, forward or back, passing over
                ' anything that is not a TextBox. At either end it gets Nothing and focus stays
                ' put.
                c = c.Parent.GetNextControl(c, bDown)
            Loop Until c Is Nothing OrElse TypeOf c Is TextBox
            If c IsNot Nothing Then c.Focus()
            ' The key is swallowed even when no box follows, so Down, Up or Enter never reaches
            ' the box itself.
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtCG1Name_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCG1Name.LostFocus, txtCG1Add1.LostFocus, txtCG1Add2.LostFocus, txtCG1Add3.LostFocus, txtCG1Add4.LostFocus, txtCG1Hphone.LostFocus, txtCG1Wphone.LostFocus, txtCG1Cphone.LostFocus, txtCG1Email.LostFocus, _
            txtCG2Name.LostFocus, txtCG2Add1.LostFocus, txtCG2Add2.LostFocus, txtCG2Add3.LostFocus, txtCG2Add4.LostFocus, txtCG2Hphone.LostFocus, txtCG2Wphone.LostFocus, txtCG2Cphone.LostFocus, txtCG2Email.LostFocus, _
            txtCGComments.LostFocus, txtMailto.LostFocus
        Dim t As TextBox = CType(sender, TextBox)
        ' Dropping "txt" leaves the column name, e.g. "txtCG1Hphone" gives "CG1Hphone", which is
        ' also the box's entry in sCGfields.
        Dim sField As String = Mid(t.Name, 4)
        If t.Text <> sdatain Then
            If Trim(txtFamilyname.Text) <> "" Then
                ' The slot is 19 plus the position in sCGfields: "Mailto" gives 19, "CG1Hphone"
                ' (position 6) gives 25 and "CGComments" gives 38.
                sDetails(19 + Array.IndexOf(sCGfields, sField)) = t.Text
                save_student_data(sField)
            Else
                MsgBox("No Family Name specified")
                ' Without a family name the change is discarded from the box as well.
                t.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' The boxes saved one at a time when left; iBoxslots and sBoxcols give each one's sDetails slot
    ''' and [Students] column.
    ''' </summary>
    Private Function saved_boxes() As Control()
        ' These three lists are matched by position, 28 entries each. A box added here also needs
        ' a slot, a column and a clause in the LostFocus and GotFocus Handles lists. For example,
        ' txtTetdate at position 26 is slot 45, "Tetanus date".
        Return New Control() {txtFamilyname, txtFirstnames, txtPreferredname, txtNSID, txtYear, txtClass, cmbGender, txtDOB, cmbEthnicity, txtAddress1, txtAddress2, txtAddress3, txtAddress4, txtPostcode, txtHomephone, txtCellphone, txtEmail, cmbTeacher, txtSpecEd, _
            cmbRelat1, cmbRelat2, txtCG1Medical, txtCG2Medical, cmbDoctors, cmbDentists, txtComCard, txtTetdate, txtMedAlert}
    End Function
    ''' <summary>
    ''' Slot 4 is absent because it holds the SMS number, which only next_sms_number sets.
    ''' </summary>
    Private ReadOnly iBoxslots() As Integer = {1, 2, 3, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 77, 95, 75, 76, 87, 88, 42, 43, 47, 45, 48}
    Private ReadOnly sBoxcols() As String = {"Family name", "First names", "Preferred name", "NSID", "Yearlevel", "Class", "Gender", "Date of Birth", "Ethnicity", "Address1", "Address2", "Address3", "Address4", "Postcode", "Home phone", "Cell phone", "Email", "Form Teacher", "Special Ed Needs", _
        "CG1Relationship", "CG2Relationship", "CG1Medical", "CG2Medical", "Doctor", "Dentist", "Community Services card", "Tetanus date", "Medic Alert Number"}

    ''' <summary>
    ''' Saves a changed box. The first box saved for a new student (after Add) stores the student:
    ''' rows are found by [SMS Number], so the student takes the next free one.
    ''' </summary>
    Private Sub txtFamilyname_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFamilyname.LostFocus, txtFirstnames.LostFocus, txtPreferredname.LostFocus, txtNSID.LostFocus, txtYear.LostFocus, txtClass.LostFocus, cmbGender.LostFocus, txtDOB.LostFocus, cmbEthnicity.LostFocus, _
            txtAddress1.LostFocus, txtAddress2.LostFocus, txtAddress3.LostFocus, txtAddress4.LostFocus, txtPostcode.LostFocus, txtHomephone.LostFocus, txtCellphone.LostFocus, txtEmail.LostFocus, cmbTeacher.LostFocus, txtSpecEd.LostFocus, _
            cmbRelat1.LostFocus, cmbRelat2.LostFocus, txtCG1Medical.LostFocus, txtCG2Medical.LostFocus, cmbDoctors.LostFocus, cmbDentists.LostFocus, txtComCard.LostFocus, txtTetdate.LostFocus, txtMedAlert.LostFocus
        Dim c As Control = CType(sender, Control)
        ' The position picks the slot and column from the two matched arrays.
        Dim i As Integer = Array.IndexOf(saved_boxes(), c)
        Dim sDate As String
        If (c Is txtDOB Or c Is txtTetdate) And c.Text <> "" Then
            ' A mistyped date (check_date gives "") keeps the date held before.
            sDate = check_date(c.Text)
            ' A mistyped date returns the box to its entry text. The next test then finds it
            ' unchanged and exits without saving.
            c.Text = If(sDate = "", sdatain, sDate)
        End If
        If c.Text = sdatain Then Exit Sub
        ' The family name box is checked even when it is the one being left, so emptying it blanks
        ' it without saving.
        If Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            c.Text = ""
            Exit Sub
        End If
        sDetails(iBoxslots(i)) = c.Text
        ' A student not yet stored takes the next SMS number here, before the save, and Delete
        ' becomes available.
        If lStudentrec <= 0 Then
            lStudentrec = -999
            sDetails(4) = next_sms_number()
            lblSMSNumber.Text = sDetails(4)
            cmdDelete.Visible = True
        End If
        Dim w As New WDABase
        ' [SMS Number] goes with every save, so a new student's row receives it with the first
        ' field.
        w.save_student(lStudentrec, "[" & sBoxcols(i) & "],[SMS Number]")
        w.Dispose()
        ' Re-listing shows the chosen doctor's or dentist's details in the label.
        If c Is cmbDoctors Then lblDoctor.Text = list_names(cmbDoctors, sDoctors, cmbDoctors.Text)
        If c Is cmbDentists Then lblDentist.Text = list_names(cmbDentists, sDentists, cmbDentists.Text)
        ' The names, year and class are listed.
        If iBoxslots(i) <= 7 Then
            sStudentname = txtPreferredname.Text & " " & txtFamilyname.Text
            load_students()
            TabControl1_SelectedIndexChanged(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' One more than the highest [SMS Number] held.
    ''' </summary>
    Private Function next_sms_number() As String
        Dim l As Long = 0
        Dim dt As New DataTable
        Dim w As New WDABase
        w.SQL = "Select [SMS Number] from [Students]"
        w.FillDataTable(dt)
        w.Dispose()
        For Each r As DataRow In dt.Rows
            ' Val reads a leading number and gives 0 for text, and "" & covers nulls. For values
            ' 101, 205 and empty, l ends at 205 and "206" is returned; an empty table gives "1".
            l = Math.Max(l, CLng(Val("" & r(0))))
        Next
        Return (l + 1).ToString
    End Function

    ''' <summary>
    ''' Saves a changed field of the student event shown, to its [Student Events] column.
    ''' </summary>
    Private Sub txtEventCost14_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEventCost14.LostFocus, chkEventPaid14.LostFocus, chkEventConsent14.LostFocus, txtEventComment14.LostFocus, txtEventTetanus14.LostFocus, txtEventTeacheraide14.LostFocus, chkHelper.LostFocus
        ' Array positions 0 to 5 become slots 5 to 10. The two Nothing entries skip slots 11 and
        ' 12 (strengths and roles), so chkHelper at position 8 gets slot 13.
        Dim i As Integer = 5 + Array.IndexOf(New Control() {txtEventCost14, chkEventPaid14, chkEventConsent14, txtEventComment14, txtEventTetanus14, txtEventTeacheraide14, Nothing, Nothing, chkHelper}, sender)
        ' A check box is compared and saved as "True" or "False", the text CStr gives a Boolean.
        Dim sText As String = If(TypeOf sender Is CheckBox, CStr(CType(sender, CheckBox).Checked), CType(sender, Control).Text)
        ' Saves only while an event from grdEvents is loaded (its ID above 0), and only when the
        ' value differs from the one held.
        If Val(sSEvents(0)) > 0 And sText <> "" & sSEvents(i) Then
            sSEvents(i) = sText
            Dim dba As New WDABase
            ' The column name comes from sEventcols, which grdEvents_Click filled from the same
            ' query that filled sSEvents.
            dba.save_student_event(Val(sSEvents(0)), "[" & sEventcols(i) & "]", sText)
            dba.Dispose()
        End If
    End Sub

    Private Sub cmdCopy1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy1.Click
        Dim i As Integer
        Dim tFrom() As TextBox = {txtCG2Add1, txtCG2Add2, txtCG2Add3, txtCG2Add4, txtCG2Hphone}
        Dim tTo() As TextBox = {txtCG1Add1, txtCG1Add2, txtCG1Add3, txtCG1Add4, txtCG1Hphone}
        'Copy the Caregiver 2 address into Caregiver 1
        If txtCG1Add1.Text <> "" Or txtCG1Hphone.Text <> "" Then
            If MsgBox("Overwrite existing details?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        End If
        For i = 0 To 4
            tTo(i).Text = tFrom(i).Text
            ' Slots 21 to 25 are CG1Add1 to CG1Hphone, positions 2 to 6 of sCGfields plus 19.
            sDetails(21 + i) = tTo(i).Text
            ' Before the student is stored, the copy stays on screen and in sDetails only.
            If lStudentrec > 0 Then save_student_data(Mid(tTo(i).Name, 4))
        Next
    End Sub

    Private Sub cmdUpdatedoctors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdatedoctors.Click, cmdUpdatedentists.Click
        ' One handler serves both buttons; bDoctors picks which list, title and item name the
        ' popup gets.
        Dim bDoctors As Boolean = sender Is cmdUpdatedoctors
        frmOEPopupdocs.sList = If(bDoctors, sDoctors, sDentists)
        frmOEPopupdocs.sPurpose = If(bDoctors, "Doctors", "Dentists")
        frmOEPopupdocs.sItem = If(bDoctors, "Doctor", "Dentist")
        frmOEPopupdocs.setup()
        frmOEPopupdocs.ShowDialog()
        ' The edited list from the popup replaces the one held.
        If bDoctors Then sDoctors = frmOEPopupdocs.sList Else sDentists = frmOEPopupdocs.sList
        frmOEPopupdocs.Close()
        frmOEPopupdocs.Dispose()
        ' Both combos are re-listed and keep the typed names, so a renamed or removed entry shows
        ' empty details.
        lblDoctor.Text = list_names(cmbDoctors, sDoctors, cmbDoctors.Text)
        lblDentist.Text = list_names(cmbDentists, sDentists, cmbDentists.Text)
    End Sub

    ''' <summary>
    ''' Adds an empty row for a new medical condition or allergy; it is saved when the grid is left.
    ''' </summary>
    Private Sub cmdAltermeds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAltermeds.Click, cmdAlterAllergies.Click
        Dim g As FlexCell.Grid = If(sender Is cmdAltermeds, grdmedical, grdAllergies)
        ' The row starts empty, and grdmedical_LostFocus drops rows with an empty first cell, so
        ' an unfilled row is never saved.
        g.Rows = g.Rows + 1
        g.Focus()
    End Sub

    Private Sub grdmedical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdmedical.Click
        ' The clicked row is kept for the double-click removal.
        iUpdate = grdmedical.MouseRow
    End Sub

    Private Sub grdmedical_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdmedical.DoubleClick
        ' Refuses the header row and any row past the last.
        If iUpdate > 0 And iUpdate < grdmedical.Rows Then
            If MsgBox("Remove this medical condition?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                grdmedical.RemoveItem(iUpdate)
                ' Saves at once, because removing the row may not move focus out of the grid.
                grdmedical_LostFocus(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the grid's conditions as "condition~type~treatment|" entries, or its allergies as
    ''' "allergy|" entries, when they changed.
    ''' </summary>
    Private Sub grdmedical_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdmedical.LostFocus, grdAllergies.LostFocus
        Dim r As Integer
        Dim s As String = ""
        Dim g As FlexCell.Grid = CType(sender, FlexCell.Grid)
        ' Slots 41 and 78 are the same ones display_medical reads conditions and allergies from.
        Dim i As Integer = If(g Is grdmedical, 41, 78)
        For r = 1 To g.Rows - 1
            ' Rows with an empty first cell are dropped. A row "Asthma", "Chronic", "Inhaler"
            ' gives "Asthma~Chronic~Inhaler|", and an allergy row just "Peanuts|".
            If g.Cell(r, 1).Text <> "" Then s = s & g.Cell(r, 1).Text & If(i = 41, "~" & g.Cell(r, 2).Text & "~" & g.Cell(r, 3).Text, "") & "|"
        Next
        ' "" & lets an empty grid match a slot that holds Nothing. A change is saved only when
        ' there is a family name.
        If s <> "" & sDetails(i) And Trim(txtFamilyname.Text) <> "" Then
            sDetails(i) = s
            save_student_data(If(i = 41, "Medical conditions", "Allergies"))
        End If
    End Sub

    ''' <summary>
    ''' Shows the student's medical approvals to be read or changed; Cancel keeps them.
    ''' </summary>
    Private Sub cmdApprovals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApprovals.Click
        Dim s As String = InputBox("Medical approvals for " & sStudentname, "Medical approvals", "" & sDetails(46))
        ' InputBox returns "" on Cancel, so an empty answer never clears the approvals. An
        ' unchanged answer is not saved.
        If s <> "" And s <> "" & sDetails(46) And Trim(txtFamilyname.Text) <> "" Then
            sDetails(46) = s
            save_student_data("Medical approvals")
        End If
    End Sub

    ''' <summary>
    ''' Adds or updates (as chosen in frmOEImport) the students of the school's MUSAC files under
    ''' sCMPath. Each student is a [Row] of cm.mdb's cells tables, read by read_musac_student.
    ''' </summary>
    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        Dim iWhich, i As Integer
        Dim lRec As Long
        Dim dt, dt2 As DataTable
        Dim w As WDABase

        frmOEImport.ShowDialog()
        ' 0 means nothing was chosen, and 2 also updates students already held. Any other value
        ' only adds new ones.
        iWhich = frmOEImport.iWhich
        frmOEImport.Close()
        frmOEImport.Dispose()
        If iWhich = 0 Then Exit Sub
        ' One row per [Cells0] cell in column 1; its [Row] is the student read next.
        dt = musac_table("Select [Row] from [Cells0] where [Col] = 1")
        If dt Is Nothing Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        lstUpdate.Items.Clear()
        lstUpdate.Visible = True
        For i = 0 To dt.Rows.Count - 1
            ' sDetails is replaced for each student, so the student on screen loses their details
            ' until the reload after the loop.
            read_musac_student(CLng(Val("" & dt.Rows(i).Item(0))))
            lRec = -999
            w = New WDABase
            ' The match is on sDetails(4), the SMS number read from MUSAC column 4.
            w.SQL = "Select [ID] from [Students] where [SMS Number] = ?"
            w.InitialiseCommand()
            w.Command.Parameters.AddWithValue("[SMS Number]", sDetails(4))
            dt2 = New DataTable
            w.FillDataTable(dt2)
            w.Dispose()
            If dt2.Rows.Count > 0 Then lRec = CLng(Val("" & dt2.Rows(0).Item(0)))
            ' "Just add new students" leaves a student already there as it is.
            If lRec = -999 Or iWhich = 2 Then
                ' Slots 1 and 2 are the family and first names.
                lstUpdate.Items.Add(If(lRec = -999, "Added ", "Updated ") & sDetails(1) & ", " & sDetails(2))
                w = New WDABase
                w.save_student(lRec, musac_fields())
                w.Dispose()
                lstUpdate.Refresh()
                ' Lets the list repaint while a long import runs.
                Application.DoEvents()
            End If
        Next
        lstUpdate.Visible = False
        Cursor.Current = Cursors.Arrow
        load_students()
        ' sDetails held the imported students, so the student shown is read again.
        If lStudentrec > 0 Then display_student()
    End Sub

    ''' <summary>
    ''' Brings the student shown up to date from the MUSAC row with the student's SMS number, as
    ''' the import's update does.
    ''' </summary>
    Private Sub cmdMUSACUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMUSACUpdate.Click
        ' Column 4 of [Cells0] holds the SMS number, the one read_musac_student puts into
        ' sDetails(4).
        Dim dt As DataTable = musac_table("Select [Row] from [Cells0] where [Col] = 4 and [Data] = ?", "" & sDetails(4))
        If dt Is Nothing Then Exit Sub
        If dt.Rows.Count = 0 Then
            MsgBox("Unable to find " & sStudentname & " in MUSAC")
            Exit Sub
        End If
        ' If several rows match, the first one is used.
        read_musac_student(CLng(Val("" & dt.Rows(0).Item(0))))
        Dim w As New WDABase
        w.save_student(lStudentrec, musac_fields())
        w.Dispose()
        ' Redisplays the student from what was saved.
        display_student()
    End Sub

    ''' <summary>
    ''' Runs sSQL, with aValues for its "?"s, on the MUSAC cm.mdb under sCMPath; Nothing, after a
    ''' message, when there is none.
    ''' </summary>
    Private Function musac_table(ByVal sSQL As String, ByVal ParamArray aValues() As Object) As DataTable
        Dim dt As New DataTable
        ' sMainfile is set on every call; read_musac_student sets the same path again.
        sMainfile = sCMPath & "\cm.mdb"
        ' Dir returns "" when the file is not there.
        If Dir(sMainfile) = "" Then
            MsgBox("Unable to identify the MUSAC student database : " & sMainfile)
            Return Nothing
        End If
        Dim w As New WDABase
        w.Connection = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sMainfile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER")
        w.SQL = sSQL
        w.InitialiseCommand()
        ' The values are added in order because OleDb fills "?" placeholders by position.
        For Each v As Object In aValues
            w.Command.Parameters.AddWithValue("?", v)
        Next
        w.FillDataTable(dt)
        w.Dispose()
        Return dt
    End Function

    ''' <summary>
    ''' Reads MUSAC row lRow into sDetails: columns 1 to 19 of [Cells0] hold sDetails(1) to
    ''' sDetails(19), and the caregivers and medical details come through retrieve_caregiver and
    ''' retrieve_medical.
    ''' </summary>
    Private Sub read_musac_student(ByVal lRow As Long)
        Dim c As Integer
        ' Cleared first, so no detail of the previous student survives into this one.
        ReDim sDetails(100)
        ' Slot 4 is the SMS number and slot 19 the Mailto column, in the order musac_fields lists
        ' them.
        For c = 1 To 19
            sDetails(c) = retrievexMUSAC(c, 0, lRow)
        Next
        sMainfile = sCMPath & "\cm.mdb"
        retrieve_caregiver(1, lRow)
        retrieve_caregiver(2, lRow)
        retrieve_medical(lRow)
    End Sub

    ''' <summary>
    ''' The [Students] columns that read_musac_student fills.
    ''' </summary>
    Private Function musac_fields() As String
        ' The first 19 columns follow sDetails(1) to sDetails(19).
        Dim sFields As String = "[Family name],[First names],[Preferred name],[SMS Number],[NSID],[Yearlevel],[Class],[Gender],[Date of Birth],[Ethnicity],[Address1],[Address2],[Address3],[Address4],[Postcode],[Home phone],[Cell phone],[Email],[Mailto]"
        For Each s As String In sCGfields
            ' [Mailto] is already listed and [CGComments] is skipped, leaving the 18 caregiver
            ' columns CG1Name to CG2Email. With the five below, 42 columns are saved.
            If s <> "Mailto" And s <> "CGComments" Then sFields = sFields & ",[" & s & "]"
        Next
        Return sFields & ",[Medical conditions],[Doctor],[Dentist],[Medical notes],[Community Services card]"
    End Function

End Class

' Loads an event's participants and helpers from [Student events], looks each one up in
' [Students], and lets the user toggle students into either list from the full roster shown in
' grdSelect, then saves new pairings back. grdStudents and grdHelpers share one column layout
' (hidden SMS, name, year, hidden record id), and load_persons copies both into grdPersons after
' the teacher in charge and the staff lines. grdSpecEd is kept in step as students are loaded,
' added or removed. The strengths, roles and incident handlers each rebuild a flag string or a
' pipe-terminated list and write it to the database at once.
Imports FlexCell
Imports C1.Win.C1PrintDocument

Partial Public Class frmOEEvents
    Inherits Form

    ''' <summary>
    ''' Fills grdStudents with the event's non-helper entries, one grid row per [Student events] row
    ''' plus the header row. Column 1 starts as the SMS number and is replaced by "Family,
    ''' preferred" only when the [Students] lookup finds a match, so an unmatched entry still shows
    ''' its SMS number as its name. Rows are appended to grdSpecEd and grdPersons without clearing
    ''' them first.
    ''' </summary>
    Private Sub load_current_takers()


        Dim dtStudents As DataTable
        Dim iCount As Integer
        Dim iCount2 As Integer

        Dim oRead As New WDABase
        Dim oExists As WDABase

        Dim dtExists As DataTable

        oRead.OpenConnection()

        oRead.SQL = "Select * from [Student events] where [Event ID] = " & lEventrec & _
        " and [Helper] = 0"


        oRead.InitialiseCommand()
        oRead.InitialiseDataAdapter()

        dtStudents = New DataTable
        oRead.FillDataTable(dtStudents)

        If dtStudents.Rows.Count > 0 Then
            grdStudents.Rows = dtStudents.Rows.Count + 1

            For iCount = 0 To dtStudents.Rows.Count - 1
                ' Item(1) of the event row is the value matched against [SMS Number] below, so
                ' both hidden column 0 and the provisional name hold it.
                grdStudents.Cell(iCount + 1, 0).Text = "" & dtStudents.Rows(iCount).Item(1).ToString
                grdStudents.Cell(iCount + 1, 1).Text = "" & dtStudents.Rows(iCount).Item(1).ToString

                ' A new WDABase is opened and disposed for each row, so N event rows cost N+1
                ' queries.
                oExists = New WDABase
                oExists.OpenConnection()
                ' The SMS number is passed through twinapostrophes before being placed inside the
                ' quoted literal.
                oExists.SQL = "Select * from [Students] where [SMS Number] = '" & _
                twinapostrophes(dtStudents.Rows(iCount).Item(1).ToString) & "'"
                oExists.InitialiseCommand()
                oExists.InitialiseDataAdapter()
                dtExists = New DataTable
                oExists.FillDataTable(dtExists)

                If dtExists.Rows.Count > 0 Then

                    grdStudents.Cell(iCount + 1, 1).Text = "" & _
                    dtExists.Rows(0).Item(1).ToString & ", " & dtExists.Rows(0).Item(3).ToString
                    ' Column 3 is the hidden record id that save_students later passes to addevent
                    ' through Val.
                    grdStudents.Cell(iCount + 1, 3).Text = "" & dtExists.Rows(0).Item(0).ToString()
                    grdStudents.Cell(iCount + 1, 2).Text = "" & dtExists.Rows(0).Item(6).ToString

                    ' load_persons resets grdPersons to its header row and rebuilds it from
                    ' grdStudents and grdHelpers, so the rows added here last only until it runs.
                    grdPersons.Rows = grdPersons.Rows + 1
                    grdPersons.Cell(grdPersons.Rows - 1, 1).Text = "" & _
                    dtExists.Rows(0).Item(1).ToString & ", " & dtExists.Rows(0).Item(3).ToString
                    ' A student is listed in grdSpecEd only when Item(95) of the [Students] row is
                    ' non-empty; the cell is prefixed with "" so a null compares as an empty
                    ' string.
                    If "" & dtExists.Rows(0).Item(95) <> "" Then
                        grdSpecEd.Rows = grdSpecEd.Rows + 1
                        grdSpecEd.Cell(grdSpecEd.Rows - 1, 0).Text = "" & dtExists.Rows(0).Item(0).ToString
                        grdSpecEd.Cell(grdSpecEd.Rows - 1, 1).Text = grdStudents.Cell(iCount + 1, 1).Text
                        grdSpecEd.Cell(grdSpecEd.Rows - 1, 2).Text = "" & dtExists.Rows(0).Item(95)
                    End If
                End If
                oExists.Dispose()

            Next
        End If

        oRead.Dispose()

        ' Sorting by name means grid row order no longer follows the query order.
        grdStudents.Column(1).Sort(FlexCell.SortEnum.Ascending)

    End Sub
    ''' <summary>
    ''' Builds grdHelpers the same way load_current_takers builds grdStudents, but it selects helper
    ''' rows and adds nothing to grdSpecEd.
    ''' </summary>
    Private Sub load_current_helpers()
        Dim dtStudents As DataTable
        Dim iCount As Integer
        Dim iCount2 As Integer

        Dim oRead As New WDABase
        Dim oExists As WDABase

        Dim dtExists As DataTable

        oRead.OpenConnection()

        oRead.SQL = "Select * from [Student events] where [Event ID] = " & lEventrec & _
        " and [Helper] = True"


        oRead.InitialiseCommand()
        oRead.InitialiseDataAdapter()

        dtStudents = New DataTable
        oRead.FillDataTable(dtStudents)

        If dtStudents.Rows.Count > 0 Then
            grdHelpers.Rows = dtStudents.Rows.Count + 1

            For iCount = 0 To dtStudents.Rows.Count - 1
                grdHelpers.Cell(iCount + 1, 0).Text = "" & dtStudents.Rows(iCount).Item(1).ToString
                grdHelpers.Cell(iCount + 1, 1).Text = "" & dtStudents.Rows(iCount).Item(1).ToString

                oExists = New WDABase
                oExists.OpenConnection()
                oExists.SQL = "Select * from [Students] where [SMS Number] = '" & _
                twinapostrophes(dtStudents.Rows(iCount).Item(1).ToString) & "'"
                oExists.InitialiseCommand()
                oExists.InitialiseDataAdapter()
                dtExists = New DataTable
                oExists.FillDataTable(dtExists)

                If dtExists.Rows.Count > 0 Then

                    grdHelpers.Cell(iCount + 1, 1).Text = "" & _
                    dtExists.Rows(0).Item(1).ToString & ", " & dtExists.Rows(0).Item(3).ToString
                    grdHelpers.Cell(iCount + 1, 3).Text = "" & dtExists.Rows(0).Item(0).ToString()
                    grdHelpers.Cell(iCount + 1, 2).Text = "" & dtExists.Rows(0).Item(6).ToString

                    grdPersons.Rows = grdPersons.Rows + 1
                    grdPersons.Cell(grdPersons.Rows - 1, 1).Text = "" & _
                    dtExists.Rows(0).Item(1).ToString & ", " & dtExists.Rows(0).Item(3).ToString
                End If
                oExists.Dispose()

            Next
        End If

        oRead.Dispose()

        grdHelpers.Column(1).Sort(FlexCell.SortEnum.Ascending)

    End Sub
    ''' <summary>
    ''' Rebuilds grdPersons in a fixed order: the teacher in charge from cmbTIC, then one "Staff"
    ''' row per line of txtAdults, then every grdStudents row, then every grdHelpers row tagged
    ''' "Help". Students keep their year in column 2, while the other rows get a role word there.
    ''' </summary>
    Private Sub load_persons()

        ' Load Persons on excursion list to table and results for trust

        setup_grdpersons()

        Dim iCount, iLoc As Integer
        Dim sSubject As String

        With grdPersons
            ' Setting Rows to 1 drops every earlier data row, including any that the load_current_
            ' methods appended.
            .Rows = 1

            .Rows = .Rows + 1
            .Cell(.Rows - 1, 1).Text = cmbTIC.Text
            .Cell(.Rows - 1, 2).Text = "TIC"

            If txtAdults.Text <> "" Then
                sSubject = txtAdults.Text
                ' Each line becomes a Staff row, including a last line with no CR after it.
                iLoc = InStr(sSubject, vbCr)
                Do While iLoc > 0
                    .Rows = .Rows + 1
                    .Cell(.Rows - 1, 1).Text = sLeft(sSubject, iLoc - 1)
                    .Cell(.Rows - 1, 2).Text = "Staff"
                    ' The remainder keeps Len - iLoc - 1 characters, one fewer than follow the CR.
                    ' For "Ann" & vbCrLf & "Bob" (length 8) iLoc is 4 and 3 characters remain, so
                    ' the LF after the CR is dropped with the line.
                    sSubject = sRight(sSubject, Len(sSubject) - iLoc - 1)
                    iLoc = InStr(sSubject, vbCr)
                Loop
                If sSubject <> "" Then
                    .Rows = .Rows + 1
                    .Cell(.Rows - 1, 1).Text = sSubject
                    .Cell(.Rows - 1, 2).Text = "Staff"
                End If
            End If

            ' Row 0 of each source grid is the header, so the copy loops start at 1.
            For iCount = 1 To grdStudents.Rows - 1
                .Rows = .Rows + 1
                .Cell(.Rows - 1, 0).Text = grdStudents.Cell(iCount, 0).Text
                .Cell(.Rows - 1, 1).Text = grdStudents.Cell(iCount, 1).Text
                .Cell(.Rows - 1, 2).Text = grdStudents.Cell(iCount, 2).Text
            Next
            For iCount = 1 To grdHelpers.Rows - 1
                .Rows = .Rows + 1
                .Cell(.Rows - 1, 0).Text = grdHelpers.Cell(iCount, 0).Text
                .Cell(.Rows - 1, 1).Text = grdHelpers.Cell(iCount, 1).Text
                .Cell(.Rows - 1, 2).Text = "Help"
            Next


        End With

    End Sub

    ''' <summary>
    ''' Lays out the roster grid with six columns; 0 (SMS), 4 (record id) and 5 (special ed needs)
    ''' have zero width but still hold the data that add_a_student copies.
    ''' </summary>
    Private Sub setup_grdSelect()
        With grdSelect
            ' ClearAll over the whole current range wipes text from an earlier load before the
            ' column count and rows are reset.
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 6
            .AllowUserSort = False
            .Column(0).Width = 0
            .Column(1).Width = 130
            .Column(2).Width = 40
            .Column(3).Width = 40
            .Column(4).Width = 0
            .Column(5).Width = 0

            .Cell(0, 0).Text = "SMS"
            .Cell(0, 1).Text = "Name"
            .Cell(0, 2).Text = "Year"
            .Cell(0, 3).Text = "Class"

            .Column(1).Alignment = AlignmentEnum.CenterLeftWithMargin
            .Column(2).Alignment = AlignmentEnum.CenterLeftWithMargin
            .Column(3).Alignment = AlignmentEnum.CenterLeftWithMargin
            .Rows = 1
        End With

    End Sub
    ''' <summary>
    ''' Fills grdSelect with the year's students in name order, in the columns add_a_student reads.
    ''' The name is "Family, preferred name", as load_current_takers writes it, so that a student
    ''' already on the event is matched when reselected.
    ''' </summary>
    Private Sub load_grdSelect()
        Dim oRead As New WDABase
        Dim dtStudents As New DataTable
        Dim iRow, iCol As Integer

        ' gBox13 works as a busy panel; Refresh forces it to paint before the query blocks the UI
        ' thread.
        gBox13.Visible = True
        Label192.Text = "Loading students"
        gBox13.Refresh()
        setup_grdSelect()
        ' The six selected columns map one to one onto grid columns 0 to 5 in the loop below, so
        ' reordering this list changes what add_a_student copies.
        oRead.SQL = "Select [SMS Number], [Family name] & ', ' & [Preferred name], [Yearlevel], [Class], [ID], [Special Ed Needs] " & _
        "from [Students] order by [Family name], [Preferred name]"
        oRead.FillDataTable(dtStudents)
        oRead.Dispose()
        grdSelect.Rows = dtStudents.Rows.Count + 1
        For iRow = 1 To dtStudents.Rows.Count
            For iCol = 0 To 5
                ' Prefixing "" makes a null database value write an empty cell.
                grdSelect.Cell(iRow, iCol).Text = "" & dtStudents.Rows(iRow - 1).Item(iCol)
            Next
        Next
        ' A fresh load shows every row, so the button that appears after filtering is hidden
        ' again.
        cmdDisplayall.Visible = False
        gBox13.Visible = False
    End Sub
    ''' <summary>
    ''' Column 3 has zero width and holds the student record id that save_students reads;
    ''' cmdRemovestudents_Click calls this to empty the list.
    ''' </summary>
    Private Sub setup_grdStudents()
        With grdStudents
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 4
            .AllowUserSort = False
            .Column(0).Width = 0
            .Column(1).Width = 130
            .Column(2).Width = 40
            .Column(3).Width = 0

            .Cell(0, 0).Text = "SMS"
            .Cell(0, 1).Text = "Name"
            .Cell(0, 2).Text = "Year"

            .Column(1).Alignment = AlignmentEnum.CenterLeftWithMargin
            .Column(2).Alignment = AlignmentEnum.CenterLeftWithMargin
            .Rows = 1
        End With
    End Sub
    ''' <summary>
    ''' Same layout as grdStudents, so add_a_student and load_persons can treat both grids alike.
    ''' </summary>
    Private Sub setup_grdHelpers()
        With grdHelpers
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 4
            .AllowUserSort = False
            .Column(0).Width = 0
            .Column(1).Width = 130
            .Column(2).Width = 40
            .Column(3).Width = 0

            .Cell(0, 0).Text = "SMS"
            .Cell(0, 1).Text = "Name"
            .Cell(0, 2).Text = "Year"

            .Column(1).Alignment = AlignmentEnum.CenterLeftWithMargin
            .Column(2).Alignment = AlignmentEnum.CenterLeftWithMargin
            .Rows = 1
        End With

    End Sub
    ''' <summary>
    ''' Column 0 holds the student record id, and the name in column 1 is the key add_a_student uses
    ''' to remove a row again.
    ''' </summary>
    Private Sub setup_grdSpeced()
        With grdSpecEd
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 3
            .AllowUserSort = False
            .Column(0).Width = 0
            .Column(1).Width = 130
            .Column(2).Width = 40

            .Cell(0, 0).Text = "SMS"
            .Cell(0, 1).Text = "Name"
            .Cell(0, 2).Text = "Special Ed needs"
            .Column(1).Alignment = AlignmentEnum.CenterLeftWithMargin
            .Column(2).Alignment = AlignmentEnum.CenterLeftWithMargin
            .ExtendLastCol = True
            .Rows = 1

        End With
    End Sub
    ''' <summary>
    ''' Column 3 is a checkbox column; column 0 is hidden and has no header.
    ''' </summary>
    Private Sub setup_grdOutcomes()
        With grdOutcomes
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 4
            .AllowUserSort = False
            .Column(0).Width = 0
            .Column(1).Width = 130
            .Column(2).Width = 130
            .Column(3).Width = 70


            .Cell(0, 1).Text = "Curriculum areas"
            .Cell(0, 2).Text = "Learning outcomes"
            .Cell(0, 3).Text = "Achieved?"

            .Column(1).Alignment = AlignmentEnum.CenterLeftWithMargin
            .Column(2).Alignment = AlignmentEnum.CenterLeftWithMargin

            .Column(3).CellType = CellTypeEnum.Checkbox

            .Rows = 1
        End With


    End Sub
    ''' <summary>
    ''' Fills grdOutcomes from the event's "area|outcome|flag~" records (slot 55), with five empty
    ''' rows for new entries.
    ''' </summary>
    Private Sub load_outcomes()
        setup_grdOutcomes()
        fill_records(grdOutcomes, "" & sEDetails(55))
        ' The five extra rows are blank rows for the user to type new outcomes into.
        grdOutcomes.Rows = grdOutcomes.Rows + 5
    End Sub
    Private Sub grdOutcomes_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdOutcomes.Leave
        ' Saved as "area|outcome|flag~" records, as the printed 26.0 reads them.
        save_records(grdOutcomes, 55, "[Outcomes]")
    End Sub
    ''' <summary>
    ''' Builds a fixed ten-item rating sheet: row 0 is the header and rows 1 to 10 carry the
    ''' numbered item labels in column 0, leaving rating and comment for the user.
    ''' </summary>
    Private Sub setup_grdItems()
        With grdItems
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 3
            .Rows = 11
            .AllowUserSort = False
            .ExtendLastCol = True
            .Column(0).Width = 180
            .Column(1).Width = 80
            .Column(2).Width = 300

            .Cell(0, 0).Text = "Item"
            .Cell(0, 1).Text = "Rating" & vbCrLf & "1 = low" & vbCrLf & "10=high"
            ' GrowOnly together with WrapText and AutoFit lets the header row grow tall enough for
            ' the three-line rating caption.
            DirectCast(grdItems, UserControl).AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
            .Cell(0, 1).WrapText = True
            .Row(0).AutoFit()
            .Cell(0, 2).Text = "Comment"

            .Cell(1, 0).Text = "1. Pre-event organisation"
            .Cell(2, 0).Text = "2. Objectives met"
            .Cell(3, 0).Text = "3. Travel arrangements"
            .Cell(4, 0).Text = "4. Instruction"
            .Cell(5, 0).Text = "5. Equipment"
            .Cell(6, 0).Text = "6. Suitability of venue"
            .Cell(7, 0).Text = "7. Accommodation"
            .Cell(8, 0).Text = "8. Food"
            .Cell(9, 0).Text = "9. Evening activities"
            .Cell(10, 0).Text = "10. Other"

            .Column(0).Alignment = AlignmentEnum.CenterLeftWithMargin
            .Column(1).Alignment = AlignmentEnum.CenterCenter
            .Column(2).Alignment = AlignmentEnum.CenterLeftWithMargin
        End With

    End Sub

    ''' <summary>
    ''' A click on the Year or Class column filters the roster to rows with the same value; a click
    ''' on any other data column toggles that student in the list chosen by optStudents/optHelpers.
    ''' Header clicks (row 0) are ignored.
    ''' </summary>
    Private Sub grdSelect_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdSelect.MouseClick

        Dim iCount, iRowPressed, iColPressed As Integer
        Dim sSelect As String

        iRowPressed = grdSelect.MouseRow
        iColPressed = grdSelect.MouseCol

        If iRowPressed > 0 Then


            If iColPressed = 2 Or iColPressed = 3 Then ' Filter on the specific item
                gBox13.Visible = True
                Label192.Text = "Displaying selection"
                gBox13.Refresh()

                Cursor.Current = Cursors.WaitCursor
                sSelect = grdSelect.Cell(iRowPressed, iColPressed).Text
                For iCount = 1 To grdSelect.Rows - 1
                    If sSelect = "" & grdSelect.Cell(iCount, iColPressed).Text Then
                        ' Filtering hides rows by setting their height to 0 rather than removing
                        ' them; cmdSelectall_Click relies on this to act only on visible rows.
                        grdSelect.Row(iCount).Height = 20
                    Else
                        grdSelect.Row(iCount).Height = 0
                    End If
                Next
                cmdDisplayall.Visible = True
                Cursor.Current = Cursors.Arrow
                gBox13.Visible = False
            Else
                add_a_student(iRowPressed)
                grdStudents.Column(1).Sort(FlexCell.SortEnum.Ascending)
                grdHelpers.Column(1).Sort(FlexCell.SortEnum.Ascending)

                ' The coloured save button marks unsaved changes until cmdSavestudents_Click puts
                ' it back to lback.
                cmdSavestudents.BackColor = Color.PaleVioletRed
            End If

        End If


    End Sub
    ''' <summary>
    ''' Toggles roster row irow in grdStudents or grdHelpers: if a row with the same name is already
    ''' there it is removed, otherwise the student goes into the first row with an empty name or
    ''' into a new row. Names are matched as "Family, preferred" text, so two students with
    ''' identical names count as one.
    ''' </summary>
    Private Sub add_a_student(ByVal irow As Integer)

        ' Add student to list from main table

        Dim iCount As Integer
        Dim iloc As Integer = -999
        Dim iFirst As Integer

        If optStudents.Checked Then
            If irow > -1 Then
                ' Add student to group
                For iCount = 1 To grdStudents.Rows - 1
                    If grdStudents.Cell(iCount, 1).Text = "" & grdSelect.Cell(irow, 1).Text Then
                        iloc = iCount
                        Exit For
                    End If
                Next
                ' iloc keeps -999 when no name matched, which is the signal to add instead of
                ' remove.
                If iloc = -999 Then
                    iFirst = 0
                    For iCount = 1 To grdStudents.Rows - 1
                        If grdStudents.Cell(iCount, 1).Text = "" Then
                            iFirst = iCount
                            Exit For
                        End If
                    Next
                    ' iFirst stays 0 when no blank row exists, since row 0 is the header and is
                    ' never searched.
                    If iFirst = 0 Then
                        grdStudents.Rows = grdStudents.Rows + 1
                        iFirst = grdStudents.Rows - 1
                    End If
                    grdStudents.Cell(iFirst, 0).Text = grdSelect.Cell(irow, 0).Text
                    grdStudents.Cell(iFirst, 1).Text = grdSelect.Cell(irow, 1).Text
                    grdStudents.Cell(iFirst, 2).Text = grdSelect.Cell(irow, 2).Text
                    grdStudents.Cell(iFirst, 3).Text = "" & grdSelect.Cell(irow, 4).Text 'Record
                    ' The special ed row is added only on this add path. The removal branch below
                    ' removes it again.
                    If grdSelect.Cell(irow, 5).Text <> "" Then ' Add to special ed list

                        grdSpecEd.Rows = grdSpecEd.Rows + 1
                        grdSpecEd.Cell(grdSpecEd.Rows - 1, 0).Text = grdSelect.Cell(irow, 4).Text
                        grdSpecEd.Cell(grdSpecEd.Rows - 1, 1).Text = grdSelect.Cell(irow, 1).Text
                        grdSpecEd.Cell(grdSpecEd.Rows - 1, 2).Text = grdSelect.Cell(irow, 5).Text

                    End If
                Else
                    grdStudents.RemoveItem(iloc)
                    ' Walks backwards so RemoveItem does not shift rows still to be checked; every
                    ' special ed row with this name goes.
                    For iCount = grdSpecEd.Rows - 1 To 1 Step -1
                        If grdSpecEd.Cell(iCount, 1).Text = "" & grdSelect.Cell(irow, 1).Text Then
                            grdSpecEd.RemoveItem(iCount)
                        End If
                    Next
                End If

            End If
        Else
            ' The helper branch keeps only the four grid columns and does not touch grdSpecEd.
            For iCount = 1 To grdHelpers.Rows - 1
                If grdHelpers.Cell(iCount, 1).Text = grdSelect.Cell(irow, 1).Text Then
                    iloc = iCount
                    Exit For
                End If
            Next
            If iloc = -999 Then
                iFirst = 0
                For iCount = 1 To grdHelpers.Rows - 1
                    If grdHelpers.Cell(iCount, 1).Text = "" Then
                        iFirst = iCount
                        Exit For
                    End If
                Next
                If iFirst = 0 Then
                    grdHelpers.Rows = grdHelpers.Rows + 1
                    iFirst = grdHelpers.Rows - 1
                End If
                grdHelpers.Cell(iFirst, 0).Text = grdSelect.Cell(irow, 0).Text
                grdHelpers.Cell(iFirst, 1).Text = grdSelect.Cell(irow, 1).Text
                grdHelpers.Cell(iFirst, 2).Text = grdSelect.Cell(irow, 2).Text
                grdHelpers.Cell(iFirst, 3).Text = "" & grdSelect.Cell(irow, 4).Text
            Else
                grdHelpers.RemoveItem(iloc)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Toggles every roster row that is visible under the current filter. Because add_a_student
    ''' toggles, a visible student already on the list is taken off rather than added twice.
    ''' </summary>
    Private Sub cmdSelectall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectall.Click
        Dim iRow As Integer

        For iRow = 1 To grdSelect.Rows - 1
            If grdSelect.Row(iRow).Height > 0 Then
                add_a_student(iRow)
            End If
        Next
        grdStudents.Column(1).Sort(FlexCell.SortEnum.Ascending)
        grdHelpers.Column(1).Sort(FlexCell.SortEnum.Ascending)
        cmdSavestudents.BackColor = Color.PaleVioletRed

    End Sub

    ''' <summary>
    ''' Only resets the grid; nothing in the database is changed here.
    ''' </summary>
    Private Sub cmdRemovestudents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemovestudents.Click
        setup_grdStudents()
    End Sub

    Private Sub cmdRemovehelpers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemovehelpers.Click
        setup_grdHelpers()
    End Sub

    ''' <summary>
    ''' optHelpers picks which grid is saved, so the other grid's pending changes stay unsaved;
    ''' afterwards grdPersons is rebuilt from both grids.
    ''' </summary>
    Private Sub cmdSavestudents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSavestudents.Click
        If optHelpers.Checked = False Then
            save_students()
        Else
            save_helpers()
        End If
        cmdSavestudents.BackColor = lback
        load_persons()

    End Sub
    ''' <summary>
    ''' For each grdStudents row, looks for an existing [Student Events] row with the same SMS
    ''' number, event title and start date text, and calls addevent only when none is found, so
    ''' pressing save twice adds no duplicates.
    ''' </summary>
    Private Sub save_students()
        'Save the student lists as student events

        Dim iCount As Integer
        Dim sRecord As String
        Dim oData As WDABase
        Dim dtData As DataTable
        Dim bExists As Boolean

        For iCount = 1 To grdStudents.Rows - 1
            sRecord = grdStudents.Cell(iCount, 0).Text

            ' Check that record does not already exist
            oData = New WDABase
            oData.OpenConnection()
            oData.SQL = "Select * from [Student Events] where [Student SMS Number] = '" & _
            twinapostrophes(sRecord) & "' and [Event Title] = '" & twinapostrophes(txtTitle.Text) & _
            "' and [Event Date] = '" & twinapostrophes(txtStartdate.Text) & "'"
            oData.InitialiseCommand()
            oData.InitialiseDataAdapter()
            dtData = New DataTable
            oData.FillDataTable(dtData)
            bExists = False
            If dtData.Rows.Count > 0 Then
                bExists = True
            End If
            oData.Dispose()
            If bExists = False Then
                ' sSDetails is resized to iStafffields before each insert, giving each student a
                ' fresh array.
                ReDim sSDetails(iStafffields)

                ' Val of the hidden record-id cell gives 0 for a blank cell, and addevent then
                ' writes nothing for that row.
                addevent(grdStudents.Cell(iCount, 0).Text, Val(grdStudents.Cell(iCount, 3).Text), False)

            End If
        Next

    End Sub
    ''' <summary>
    ''' Mirrors save_students for grdHelpers, passing True so the event is flagged as a helper
    ''' entry.
    ''' </summary>
    Private Sub save_helpers()
        'Save the helper lists as student events

        Dim iCount As Integer
        Dim sRecord As String
        Dim oData As WDABase
        Dim dtData As DataTable
        Dim bExists As Boolean

        For iCount = 1 To grdHelpers.Rows - 1
            sRecord = grdHelpers.Cell(iCount, 0).Text

            ' Check that record does not already exist
            oData = New WDABase
            oData.OpenConnection()
            oData.SQL = "Select * from [Student Events] where [Student SMS Number] = '" & _
            twinapostrophes(sRecord) & "' and [Event Title] = '" & twinapostrophes(txtTitle.Text) & _
            "' and [Event Date] = '" & twinapostrophes(txtStartdate.Text) & "'"
            oData.InitialiseCommand()
            oData.InitialiseDataAdapter()
            dtData = New DataTable
            oData.FillDataTable(dtData)
            bExists = False
            If dtData.Rows.Count > 0 Then
                bExists = True
            End If
            oData.Dispose()
            If bExists = False Then
                ReDim sSDetails(iStafffields)
                addevent(grdHelpers.Cell(iCount, 0).Text, Val(grdHelpers.Cell(iCount, 3).Text), True)
            End If

        Next
    End Sub
    ''' <summary>
    ''' Fills slots 1 to 8 and 13 of sSEvents from the form (SMS number, event id, date, title,
    ''' cost, three zeros, helper flag 1 or 0) and then calls add_student_event with the student
    ''' record. A record id of 0 or less skips the call, leaving sSEvents filled but nothing added.
    ''' </summary>
    Private Sub addevent(ByVal sSmsNumber As String, ByVal lStudentrec As Long, ByVal bHelper As Boolean)

        ReDim sSEvents(20)
        sSEvents(1) = sSmsNumber
        sSEvents(2) = "" & lEventrec
        sSEvents(3) = txtStartdate.Text
        sSEvents(4) = txtTitle.Text
        sSEvents(5) = txtCost.Text
        sSEvents(6) = "0"
        sSEvents(7) = "0"
        sSEvents(8) = "0"
        If bHelper Then
            sSEvents(13) = "1"
        Else
            sSEvents(13) = "0"
        End If
        If lStudentrec > 0 Then ' Add a record
            Dim oStudent As New WDABase
            oStudent.add_student_event(lStudentrec, 0)
            oStudent.Dispose()
        End If


    End Sub

    ''' <summary>
    ''' Data starts at row 2 and column 2, and row 1 of each column holds a student record id.
    ''' Clicking toggles the tick image, then the whole column is read into one character per data
    ''' row, e.g. rows 2, 3, 4 as ticked, unticked, ticked give "101", which is saved as that
    ''' student's [Strengths].
    ''' </summary>
    Private Sub grdStrengths_MouseClick(sender As Object, e As MouseEventArgs) Handles grdStrengths.MouseClick

        Dim irow As Integer = grdStrengths.MouseRow
        Dim iCol As Integer = grdStrengths.MouseCol
        Dim iCount As Integer
        Dim sCurrent As String
        Dim sId As String
        Dim oStudent As WDABase

        If irow > 1 And iCol > 1 Then

            If grdStrengths.Cell(irow, iCol).ImageKey = "Checked" Then
                grdStrengths.Cell(irow, iCol).SetImage("Unchecked")
            Else
                grdStrengths.Cell(irow, iCol).SetImage("Checked")
            End If

            sCurrent = ""
            For iCount = 2 To grdStrengths.Rows - 1
                If grdStrengths.Cell(iCount, iCol).ImageKey = "Checked" Then
                    sCurrent = sCurrent & "1"
                Else
                    sCurrent = sCurrent & "0"
                End If
            Next
            oStudent = New WDABase
            oStudent.save_student_event(Val(grdStrengths.Cell(1, iCol).Text), "[Strengths]", sCurrent)
            oStudent.Dispose()

        End If


    End Sub

    ''' <summary>
    ''' cmdUpdateStrengths is shown only while the grid is scrolled so that column 2 or one to its
    ''' left is the leftmost visible column.
    ''' </summary>
    Private Sub grdStrengths_Scroll(Sender As Object, e As System.EventArgs) Handles grdStrengths.Scroll
        If grdStrengths.LeftCol <= 2 Then
            cmdUpdateStrengths.Visible = True
        Else
            cmdUpdateStrengths.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Works like grdStrengths_MouseClick, but only rows whose column-1 text starts with " -" can
    ''' be toggled; other rows ignore clicks. The saved [Roles] string still has one character for
    ''' every row from 2 down, toggleable or not.
    ''' </summary>
    Private Sub grdRoles_MouseClick(sender As Object, e As MouseEventArgs) Handles grdRoles.MouseClick

        Dim irow As Integer = grdRoles.MouseRow
        Dim iCol As Integer = grdRoles.MouseCol
        Dim iCount As Integer
        Dim sCurrent As String
        Dim sId As String
        Dim oStudent As WDABase

        If irow > 1 And iCol > 1 Then
            sId = sLeft(grdRoles.Cell(irow, 1).Text, 2)
            If sId = " -" Then
                If grdRoles.Cell(irow, iCol).ImageKey = "Checked" Then
                    grdRoles.Cell(irow, iCol).SetImage("Unchecked")
                Else
                    grdRoles.Cell(irow, iCol).SetImage("Checked")
                End If

                sCurrent = ""
                For iCount = 2 To grdRoles.Rows - 1
                    If grdRoles.Cell(iCount, iCol).ImageKey = "Checked" Then
                        sCurrent = sCurrent & "1"
                    Else
                        sCurrent = sCurrent & "0"
                    End If
                Next
                oStudent = New WDABase
                oStudent.save_student_event(Val(grdRoles.Cell(1, iCol).Text), "[Roles]", sCurrent)
                oStudent.Dispose()

            End If
        End If


    End Sub

    ''' <summary>
    ''' Same visibility rule as grdStrengths_Scroll, applied to cmdUpdateRoles.
    ''' </summary>
    Private Sub grdRoles_Scroll(Sender As Object, e As System.EventArgs) Handles grdRoles.Scroll
        If grdRoles.LeftCol <= 2 Then
            cmdUpdateRoles.Visible = True
        Else
            cmdUpdateRoles.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The incident form is cleared before incidents are loaded.
    ''' </summary>
    Private Sub setup_incidents()
        clear_incident()
        load_incidents()
    End Sub

    Private Sub cmdSeverity_Click(sender As Object, e As System.EventArgs) Handles cmdSeverity.Click
        frmOESeverity.ShowDialog()
    End Sub

    ''' <summary>
    ''' On any type box change, rebuilds the full type list from all nine boxes and saves it, so
    ''' each save replaces the stored value. Entries follow the order of the If lines, not the order
    ''' of clicking: Injury and Death ticked give "Injury|Death|".
    ''' </summary>
    Private Sub manage_Itype(sender As Object, e As System.EventArgs) Handles chkIAccident.CheckedChanged, chkIDeath.CheckedChanged, chkIInjury.CheckedChanged, chkIIllness.CheckedChanged, chkIIncident.CheckedChanged, chkIEnviron.CheckedChanged, chkINeara.CheckedChanged, chkIEquip.CheckedChanged, chkIEmotional.CheckedChanged
        Dim sType As String

        ' Changes made while bLoading is True are not saved.
        If bLoading = False Then
            sType = ""
            If chkIIllness.Checked Then sType = sType & "Illness|"
            If chkIInjury.Checked Then sType = sType & "Injury|"
            If chkIIncident.Checked Then sType = sType & "Incident|"
            If chkIEquip.Checked Then sType = sType & "Equipment damage|"
            If chkIEmotional.Checked Then sType = sType & "Emotional or psychological damage|"
            If chkIAccident.Checked Then sType = sType & "Accident|"
            If chkINeara.Checked Then sType = sType & "Near accident|"
            If chkIDeath.Checked Then sType = sType & "Death|"
            If chkIEnviron.Checked Then sType = sType & "Environmental damage|"

            ' lIrec must already point to a saved incident; with 0 the list is built but neither
            ' stored nor saved.
            If lIrec > 0 Then
                Dim oIType As New WDABase
                sIDetails(6) = sType
                oIType.save_incident(lIrec, "[Types]")
                oIType.Dispose()
            Else
                MsgBox("Please enter the incident location before specifying Types")

            End If


        End If

    End Sub

    ''' <summary>
    ''' Same pattern as manage_Itype for five weather boxes, stored in sIDetails(9) and saved to
    ''' [Weather].
    ''' </summary>
    Private Sub manage_weather(sender As Object, e As System.EventArgs) Handles CheckBox4.CheckedChanged, CheckBox5.CheckedChanged, CheckBox6.CheckedChanged, CheckBox7.CheckedChanged, CheckBox8.CheckedChanged
        Dim sWeather As String

        If bLoading = False Then
            sWeather = ""
            If CheckBox4.Checked Then sWeather = sWeather & "Temperature|"
            If CheckBox5.Checked Then sWeather = sWeather & "Clouds|"
            If CheckBox6.Checked Then sWeather = sWeather & "Precipitation|"
            If CheckBox7.Checked Then sWeather = sWeather & "Visibility|"
            If CheckBox8.Checked Then sWeather = sWeather & "Wind|"

            If lIrec > 0 Then
                Dim oWeather As New WDABase
                sIDetails(9) = sWeather
                oWeather.save_incident(lIrec, "[Weather]")
                oWeather.Dispose()
            Else
                MsgBox("Please enter the incident location before specifying weather")

            End If


        End If

    End Sub

    ''' <summary>
    ''' Same pattern for the injury and illness boxes, stored in sIDetails(11) and saved to
    ''' [Injury]. Text order follows the If lines rather than the box numbers, e.g. CheckBox25 and
    ''' CheckBox16 ticked give "Abrasion|Bruising|".
    ''' </summary>
    Private Sub manage_Illness(sender As Object, e As System.EventArgs) Handles CheckBox25.CheckedChanged, CheckBox26.CheckedChanged, CheckBox27.CheckStateChanged, CheckBox28.CheckStateChanged, CheckBox29.CheckStateChanged, CheckBox24.CheckStateChanged, CheckBox23.CheckStateChanged, CheckBox22.CheckedChanged, CheckBox21.CheckStateChanged, CheckBox20.CheckedChanged, CheckBox19.CheckStateChanged, CheckBox18.CheckedChanged, CheckBox31.CheckedChanged, CheckBox30.CheckedChanged, CheckBox17.CheckStateChanged, CheckBox16.CheckedChanged, CheckBox15.CheckStateChanged, CheckBox14.CheckStateChanged, CheckBox13.CheckStateChanged, CheckBox12.CheckStateChanged, CheckBox11.CheckStateChanged, CheckBox10.CheckStateChanged, CheckBox9.CheckedChanged
        Dim sIllness As String

        If bLoading = False Then
            sIllness = ""
            If CheckBox16.Checked Then sIllness = sIllness & "Abrasion|"
            If CheckBox20.Checked Then sIllness = sIllness & "Burn|"
            If CheckBox22.Checked Then sIllness = sIllness & "Concussion|"
            If CheckBox25.Checked Then sIllness = sIllness & "Bruising|"
            If CheckBox9.Checked Then sIllness = sIllness & "Laceration/cuts|"
            If CheckBox31.Checked Then sIllness = sIllness & "Fatigue|"
            If CheckBox30.Checked Then sIllness = sIllness & "Puncture|"
            If CheckBox26.Checked Then sIllness = sIllness & "Sprain|"
            If CheckBox18.Checked Then sIllness = sIllness & "Strain|"

            If CheckBox27.Checked Then sIllness = sIllness & "Cold injury|"
            If CheckBox28.Checked Then sIllness = sIllness & "Hypothermia|"
            If CheckBox24.Checked Then sIllness = sIllness & "Hyperthermia|"

            If CheckBox17.Checked Then sIllness = sIllness & "Gastrointestinal|"
            If CheckBox19.Checked Then sIllness = sIllness & "Respiratory|"
            If CheckBox23.Checked Then sIllness = sIllness & "Asthma|"
            If CheckBox12.Checked Then sIllness = sIllness & "Infection|"
            If CheckBox29.Checked Then sIllness = sIllness & "Allergy|"
            If CheckBox21.Checked Then sIllness = sIllness & "Cardiac|"
            If CheckBox11.Checked Then sIllness = sIllness & "Menstrual|"
            If CheckBox10.Checked Then sIllness = sIllness & "Urinary|"
            If CheckBox15.Checked Then sIllness = sIllness & "Fever/flu|"
            If CheckBox14.Checked Then sIllness = sIllness & "Dermatitis|"
            If CheckBox13.Checked Then sIllness = sIllness & "Other|"

            If lIrec > 0 Then
                Dim oIllness As New WDABase
                sIDetails(11) = sIllness
                oIllness.save_incident(lIrec, "[Injury]")
                oIllness.Dispose()
            Else
                MsgBox("Please enter the incident location before specifying type of injury")

            End If


        End If

    End Sub

End Class

' Backs the staff editing form: it saves single fields as they are edited, edits pick lists,
' switches tabs, steps through the staff grid and shows a staff member's events. Text boxes record
' their starting text in the shared sDatain when they gain focus. When they lose focus, a changed
' value is copied into its slot of the shared sSDetails array and saved through WDABase.save_staff
' for the record lStaffrec. Pick-list buttons pass a pipe-delimited list to a modal popup and then
' reload the matching control. The events grid keeps each row's database ID in a hidden column,
' which the click handler uses to load that event's details.
Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.OleDb
Imports System


Imports FlexCell
Partial Public Class frmOEStaff
    Inherits System.Windows.Forms.Form

#Region "Enter fields Events"

    ''' <summary>
    ''' Saves a vehicle field when focus leaves the box; the other vehicle text boxes below use the
    ''' same pattern, each with its own sSDetails slot and column name. sDatain holds the text that
    ''' a GotFocus handler recorded on entry, so moving through the box without editing it does not
    ''' start a save.
    ''' </summary>
    Private Sub txtVeh1Colour_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVeh1Colour.LostFocus
        ' A save needs both a non-blank family name and trimmed text that differs from the entry
        ' value. VB's And evaluates both sides here, but that is harmless because both are plain
        ' text reads.
        If Trim(txtFamilyname.Text) <> "" And Trim(txtVeh1Colour.Text) <> sDatain Then
            sSDetails(52) = txtVeh1Colour.Text
            Dim w As New WDABase
            w.save_staff(lStaffrec, "[Veh1Colour]")
            w.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtVeh1Colour.Text = ""
        End If

    End Sub
    ''' <summary>
    ''' Records the entry value that the matching LostFocus handler compares against to decide
    ''' whether a save is needed.
    ''' </summary>
    Private Sub txtVeh1Reg_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVeh1Reg.GotFocus
        sDatain = txtVeh1Reg.Text
    End Sub
    Private Sub txtVeh1Reg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVeh1Reg.KeyDown
        ' Enter or Down moves to the next vehicle box and Up moves to the previous one.
        ' SuppressKeyPress stops the key from reaching the text box, so it causes no beep or caret
        ' movement.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            txtVeh2Make.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtVeh1Colour.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub txtVeh1Reg_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVeh1Reg.LostFocus
        If Trim(txtFamilyname.Text) <> "" And Trim(txtVeh1Reg.Text) <> sDatain Then
            sSDetails(53) = txtVeh1Reg.Text
            Dim w As New WDABase
            w.save_staff(lStaffrec, "[Veh1Reg]")
            w.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtVeh1Reg.Text = ""
        End If
    End Sub
    Private Sub txtVeh2Make_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVeh2Make.GotFocus
        sDatain = txtVeh2Make.Text
    End Sub
    Private Sub txtVeh2Make_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVeh2Make.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            txtVeh2Model.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtVeh1Reg.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub txtVeh2Make_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVeh2Make.LostFocus
        If Trim(txtFamilyname.Text) <> "" And Trim(txtVeh2Make.Text) <> sDatain Then
            sSDetails(54) = txtVeh2Make.Text
            Dim w As New WDABase
            w.save_staff(lStaffrec, "[Veh2Make]")
            w.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtVeh2Make.Text = ""
        End If
    End Sub
    Private Sub txtVeh2Model_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVeh2Model.GotFocus
        sDatain = txtVeh2Model.Text
    End Sub
    Private Sub txtVeh2Model_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVeh2Model.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            txtVeh2Colour.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtVeh2Make.Focus()
            e.SuppressKeyPress = True
        End If

    End Sub
    Private Sub txtVeh2Model_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVeh2Model.LostFocus
        If Trim(txtFamilyname.Text) <> "" And Trim(txtVeh2Model.Text) <> sDatain Then
            sSDetails(55) = txtVeh2Model.Text
            Dim w As New WDABase
            w.save_staff(lStaffrec, "[Veh2Model]")
            w.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtVeh2Model.Text = ""
        End If
    End Sub
    Private Sub txtVeh2Colour_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVeh2Colour.GotFocus
        sDatain = txtVeh2Colour.Text
    End Sub
    Private Sub txtVeh2Colour_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVeh2Colour.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            txtVeh2Reg.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtVeh2Model.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub txtVeh2Colour_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVeh2Colour.LostFocus
        If Trim(txtFamilyname.Text) <> "" And Trim(txtVeh2Colour.Text) <> sDatain Then
            sSDetails(56) = txtVeh2Colour.Text
            Dim w As New WDABase
            w.save_staff(lStaffrec, "[Veh2Colour]")
            w.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtVeh2Colour.Text = ""
        End If
    End Sub
    Private Sub txtVeh2Reg_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVeh2Reg.GotFocus
        sDatain = txtVeh2Reg.Text
    End Sub
    ''' <summary>
    ''' This is the last box in the chain, so only Up is handled; Enter and Down fall through to the
    ''' default text box behaviour.
    ''' </summary>
    Private Sub txtVeh2Reg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVeh2Reg.KeyDown
        If e.KeyCode = Keys.Up Then
            txtVeh2Colour.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub txtVeh2Reg_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVeh2Reg.LostFocus
        If Trim(txtFamilyname.Text) <> "" And Trim(txtVeh2Reg.Text) <> sDatain Then
            sSDetails(57) = txtVeh2Reg.Text
            Dim w As New WDABase
            w.save_staff(lStaffrec, "[Veh2Reg]")
            w.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtVeh2Reg.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Check boxes save straight away rather than on leaving focus. They are ignored while bLoading
    ''' is set, so filling the form does not write values back, and while no record is selected
    ''' (lStaffrec of 0 or less).
    ''' </summary>
    Private Sub chkSwim50_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSwim50.CheckedChanged
        If lStaffrec > 0 And bLoading = False Then
            If chkSwim50.Checked = True Then
                ' A checked box is stored as "-1" and an unchecked one as "0", matching VB's
                ' numeric True and False.
                sSDetails(38) = "-1"
            Else
                sSDetails(38) = "0"
            End If
            Dim w As New WDABase
            ' Slot 38 is saved under the column name [Swim200], so the array slot and the column
            ' name must be kept paired if either one changes.
            w.save_staff(lStaffrec, "[Swim200]")
            w.Dispose()
        End If
    End Sub
    Private Sub chkSwimtread_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSwimtread.CheckedChanged
        If lStaffrec > 0 And bLoading = False Then
            If chkSwimtread.Checked = True Then
                sSDetails(41) = "-1"
            Else
                sSDetails(41) = "0"
            End If
            Dim w As New WDABase
            w.save_staff(lStaffrec, "[Swimtread]")
            w.Dispose()
        End If
    End Sub
    Private Sub chkSwimfloat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSwimfloat.CheckedChanged
        If lStaffrec > 0 And bLoading = False Then
            If chkSwimfloat.Checked = True Then
                sSDetails(42) = "-1"
            Else
                sSDetails(42) = "0"
            End If
            Dim w As New WDABase
            w.save_staff(lStaffrec, "[Swimfloat]")
            w.Dispose()
        End If
    End Sub
#End Region

#Region "Button Updating Events"

    ''' <summary>
    ''' Every pick-list button follows the same order: read the saved list with get_default, fall
    ''' back to a built-in list if it is empty, hand the list and its purpose key to the popup, show
    ''' it modally, dispose it, then reload the control from the stored list.
    ''' </summary>
    Private Sub cmdUpdateCategories_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateCategories.Click
        Dim sOptions As String

        sOptions = get_default("Categories")
        ' The lists are pipe-delimited with a trailing pipe, so "Teacher|Parent|" holds two
        ' entries.
        If sOptions = "" Then sOptions = "Teacher|Parent|Volunteer|Coach|Contractor|Organisation|Senior Leader|Student Teacher|Work Placement|"
        frmOEPopup.sList = sOptions
        frmOEPopup.sPurpose = "Categories"
        frmOEPopup.setup()
        frmOEPopup.ShowDialog()
        ' frmOEPopup is used through the VB default form instance. Once it is disposed, the next
        ' reference creates a fresh instance, so no leftover state carries over to the next
        ' button.
        frmOEPopup.Close()
        frmOEPopup.Dispose()
        ' Reloading happens after the dialog closes, so the combo shows whatever the popup saved
        ' under the "Categories" key.
        load_Categories()
    End Sub
    Private Sub cmdUpdateHouses_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateHouses.Click
        Dim sOptions As String
        ' Houses has no built-in fallback, so an empty stored value opens the popup with an empty
        ' list.
        sOptions = get_default("Houses")
        frmOEPopup.sList = sOptions
        frmOEPopup.sPurpose = "Houses"
        frmOEPopup.setup()
        frmOEPopup.ShowDialog()
        frmOEPopup.Close()
        frmOEPopup.Dispose()
        load_Houses()
    End Sub
    Private Sub cmdUpdatePositions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdatePositions.Click
        Dim sOptions As String
        sOptions = get_default("Positions")
        If sOptions = "" Then sOptions = "OECoordinator|HOD Maths|"
        frmOEPopup.sList = sOptions
        frmOEPopup.sPurpose = "Positions"
        frmOEPopup.setup()
        frmOEPopup.ShowDialog()
        frmOEPopup.Close()
        frmOEPopup.Dispose()
        load_Positions()
    End Sub
    Private Sub cmdUpdateFaculties_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateFaculties.Click
        Dim sOptions As String

        sOptions = get_default("Faculties")
        If sOptions = "" Then sOptions = "Physical Education|English|Mathematics|Science|"
        frmOEPopup.sList = sOptions
        frmOEPopup.sPurpose = "Faculties"
        frmOEPopup.setup()
        frmOEPopup.ShowDialog()
        frmOEPopup.Close()
        frmOEPopup.Dispose()
        load_Faculties()
    End Sub
    Private Sub cmdUpdateDepartments_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateDepartments.Click
        Dim sOptions As String
        sOptions = get_default("Departments")
        ' The fallback here is itself empty, so Departments behaves like Houses when nothing is
        ' stored.
        If sOptions = "" Then sOptions = ""
        frmOEPopup.sList = sOptions
        frmOEPopup.sPurpose = "Departments"
        frmOEPopup.setup()
        frmOEPopup.ShowDialog()
        frmOEPopup.Close()
        frmOEPopup.Dispose()
        load_Departments()
    End Sub

    Private Sub cmdUpdateAreas_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateAreas.Click
        Dim sOptions As String
        sOptions = get_default("License Areas")
        If sOptions = "" Then sOptions = "MA Motor Car|MB Passenger vehicle|MC Off-road passenger vehicle|MD Light Omnibus|ME Heavy Omnibus|"
        frmOEPopup.sList = sOptions
        frmOEPopup.sPurpose = "License Areas"
        frmOEPopup.setup()
        frmOEPopup.ShowDialog()
        frmOEPopup.Close()
        frmOEPopup.Dispose()
        load_Areas()
    End Sub
    Private Sub cmdUpdaterelationships1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdaterelationships1.Click
        Dim sOptions As String
        sOptions = get_default("Relationships")
        ' The leading " |" adds an entry made of a single space ahead of Spouse and Partner, which
        ' gives the relationship combo a blank-looking choice.
        If sOptions = "" Then sOptions = " |Spouse|Partner|"
        frmOEPopup.sList = sOptions
        frmOEPopup.sPurpose = "Relationships"
        frmOEPopup.setup()
        frmOEPopup.ShowDialog()
        frmOEPopup.Close()
        frmOEPopup.Dispose()
        load_Relationships()
    End Sub
    ''' <summary>
    ''' Both relationship buttons edit the same "Relationships" list and reload the same way, so a
    ''' change made from either button shows up in both.
    ''' </summary>
    Private Sub cmdUpdaterelationships2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdaterelationships2.Click
        Dim sOptions As String
        sOptions = get_default("Relationships")
        If sOptions = "" Then sOptions = " |Spouse|Partner|"
        frmOEPopup.sList = sOptions
        frmOEPopup.sPurpose = "Relationships"
        frmOEPopup.setup()
        frmOEPopup.ShowDialog()
        frmOEPopup.Close()
        frmOEPopup.Dispose()
        load_Relationships()
    End Sub
    ''' <summary>
    ''' Doctors are kept in the form-level string sDoctors rather than read with get_default. The
    ''' popup edits that string, and the result is read back from the popup.
    ''' </summary>
    Private Sub cmdUpdatedoctors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdatedoctors.Click
        frmOEPopupdocs.sList = sDoctors
        frmOEPopupdocs.sPurpose = "Doctors"
        frmOEPopupdocs.sItem = "Doctor"
        frmOEPopupdocs.setup()
        frmOEPopupdocs.ShowDialog()
        ' The edited list has to be copied out before Close and Dispose, because the default
        ' instance and its sList are gone after that.
        sDoctors = frmOEPopupdocs.sList
        frmOEPopupdocs.Close()
        frmOEPopupdocs.Dispose()
        display_doctors(sDoctors)
    End Sub
    Private Sub cmdUpdateConditions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateConditions.Click
        Dim sOptions As String

        sOptions = get_default("Staff medical conditions")
        If sOptions = "" Then sOptions = "Migraine|Diabetes|Chronic nose bleeds|Colour blindness|Epilepsy|Travel sickness|Heart condition|Asthma|Fits of any type|Dizzy spells|"
        frmOEPopup.sList = sOptions
        frmOEPopup.sPurpose = "Staff medical conditions"
        frmOEPopup.setup()
        frmOEPopup.ShowDialog()
        frmOEPopup.Close()
        frmOEPopup.Dispose()
        ' Medical conditions, skills and qualifications are shown as grids, so the list is applied
        ' by rebuilding the grid rather than a combo.
        setup_grdMedical()

    End Sub
    Private Sub cmdUpdateskills_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateskills.Click
        Dim sOptions As String

        sOptions = get_default("Skills")
        If sOptions = "" Then sOptions = "Workplace First Aid|Outdoor First Aid|PHEC|Ambulance Officer|"
        frmOEPopup.sList = sOptions
        frmOEPopup.sPurpose = "Skills"
        frmOEPopup.setup()
        frmOEPopup.ShowDialog()
        frmOEPopup.Close()
        frmOEPopup.Dispose()
        setup_grdSkills()
    End Sub

    Private Sub cmdUpdateQuals_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateQuals.Click
        Dim sOptions As String

        sOptions = get_default("Qualifications")
        If sOptions = "" Then sOptions = "RLSSNZ Resus|"
        frmOEPopup.sList = sOptions
        frmOEPopup.sPurpose = "Qualifications"
        frmOEPopup.setup()
        frmOEPopup.ShowDialog()
        frmOEPopup.Close()
        frmOEPopup.Dispose()
        setup_grdQuals()

    End Sub

#End Region

#Region "Activity"
    ''' <summary>
    ''' Asks for confirmation, then deletes the staff record and its event links for lStaffrec,
    ''' clears the form and reloads the staff list.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim sStaff As String = txtFamilyname.Text
        If txtFirstnames.Text <> "" Then sStaff = sStaff & txtFirstnames.Text
        Dim iAnswer As Integer = MsgBox("Are you SURE that you wish to delete " & sStaff & "?", MsgBoxStyle.YesNo)
        If iAnswer = MsgBoxResult.Yes Then
            ' The staff row is removed before its [Staff Events] rows, and each step uses its own
            ' WDABase. clear_staff runs only after both deletes, because both calls read
            ' lStaffrec.
            Dim w As New WDABase
            w.delete_staff(lStaffrec)
            w.Dispose()
            Dim e2 As New WDABase
            e2.delete_staff_events(lStaffrec)
            e2.Dispose()
            clear_staff()
            load_existing_staff(0)
        End If

    End Sub
    ''' <summary>
    ''' Steps back to the previous visible staff row, skipping rows hidden with a height of 0. Row 0
    ''' is the heading, so the walk never goes below row 1.
    ''' </summary>
    Private Sub cmdBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBack.Click
        Dim bFound As Boolean = False
        If iStaffrow > 1 Then
            Do While bFound = False
                iStaffrow -= 1
                ' The loop stops on the first visible row or on row 1. For example, from row 5
                ' with rows 4 and 3 hidden and row 2 visible, it stops at 2 and loads that staff
                ' member.
                If grdStaff.Row(iStaffrow).Height > 0 Or iStaffrow = 1 Then bFound = True
                Dim i As Integer = iStaffrow
                Select Case i
                    Case Is > 0

                        If bFound = True Then
                            ' Repeats the stop test so that row 1 is loaded even when it is
                            ' hidden. Exit Select only leaves the Select; the loop ends because
                            ' bFound is already True.
                            If grdStaff.Row(iStaffrow).Height > 0 Or iStaffrow = 1 Then
                                action_this_staff(i)
                                Exit Select
                            End If

                        End If

                    Case Else
                End Select
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Steps forward to the next visible staff row, stopping at the last row (Rows - 1) if no
    ''' visible row is found first.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click

        Dim bFound As Boolean = False

        If iStaffrow < grdStaff.Rows - 1 Then
            Do While bFound = False
                iStaffrow += 1
                ' For example, with Rows = 6, starting at row 3 with rows 4 and 5 hidden, the loop
                ' stops at row 5 because it is the last row.
                If grdStaff.Row(iStaffrow).Height > 0 Or iStaffrow = grdStaff.Rows - 1 Then bFound = True
                Dim i As Integer = iStaffrow
                Select Case i
                    Case Is > 0
                        If bFound = True Then
                            ' The load test here checks for row 1, not the last row. So when the
                            ' walk stops on a hidden last row, iStaffrow moves to it but no staff
                            ' member is loaded.
                            If grdStaff.Row(iStaffrow).Height > 0 Or iStaffrow = 1 Then
                                action_this_staff(i)
                                Exit Select
                            End If

                        End If

                    Case Else
                End Select
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Starts a new entry by clearing the form and putting the cursor in the family name box. The
    ''' LostFocus handlers refuse to save while that name is blank.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
        clear_staff()
        txtFamilyname.Focus()
    End Sub

    ''' <summary>
    ''' Rebuilds the events grid for the current staff member from [Staff Events], keyed on the ID
    ''' in sSDetails(0). It always resets the grid and the event detail labels first, even when no
    ''' record is selected.
    ''' </summary>
    Private Sub display_events(Optional ByVal iFirst As Integer = 0, Optional ByVal iLast As Integer = 1)
        Dim r As Integer
        Dim sDate As String
        Dim dt As DataTable
        setup_grdEvents()
        clear_staff_event()
        If lStaffrec > 0 Then
            Dim w As New WDABase
            w.OpenConnection()
            ' CLng(Val(...)) turns the stored ID into a number, so only digits go into the SQL
            ' text; a non-numeric value becomes 0.
            w.SQL = "Select * from [Staff Events] where [Staff ID] = " & CLng(Val(sSDetails(0))).ToString
            w.InitialiseCommand()
            w.InitialiseDataAdapter()
            dt = New DataTable
            w.FillDataTable(dt)
            If dt.Rows.Count > 0 Then
                With grdEvents
                    ' The row count is cut back to the heading row only, then one row is added for
                    ' each record. Column 0 holds the event link ID, column 1 the date and column
                    ' 2 the title.
                    .Rows = 1
                    For r = 0 To dt.Rows.Count - 1
                        .Rows = .Rows + 1
                        .Cell(.Rows - 1, 0).Text = dt.Rows(r).Item(0).ToString
                        sDate = dt.Rows(r).Item(3).ToString
                        If IsDate(sDate) Then
                            ' Under Option Strict Off, assigning the CDate result back to the
                            ' string reformats the stored value as a date in the current culture's
                            ' format. Values that are not dates become an empty cell.
                            sDate = CDate(sDate)
                            .Cell(.Rows - 1, 1).Text = sDate
                        Else
                            .Cell(.Rows - 1, 1).Text = ""
                        End If
                        .Cell(.Rows - 1, 2).Text = dt.Rows(r).Item(4).ToString
                    Next
                    ' Ten blank rows are added after the data. When no events are found, the grid
                    ' keeps the 21 rows set by setup_grdEvents.
                    .Rows = .Rows + 10
                End With
            End If
            w.Dispose()
        End If


    End Sub
    ''' <summary>
    ''' Resets the events grid to three columns and a heading row. display_events and
    ''' grdEvents_Click depend on this column layout.
    ''' </summary>
    Private Sub setup_grdEvents()
        With grdEvents
            ' The old contents are cleared across the current size before the rows and columns are
            ' changed, so no stale text is left in cells that stay in range.
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 3
            .AllowUserSort = False
            ' Column 0 is given a width of 0 to hide the record ID, which grdEvents_Click reads
            ' back to look up the event.
            .Column(0).Width = 0
            .Column(1).Width = 70
            .Column(2).Width = 280
            .BorderColor = Color.Chocolate
            .CellBorderColor = Color.Chocolate
            .CellBorderColorFixed = Color.Chocolate
            .BorderStyle = BorderStyleEnum.Flat
            .ExtendLastCol = True
            'place headings
            .BorderColor = Color.Chocolate
            ' Sets the heading row plus 20 empty rows.
            .Rows = 21
            .Cell(0, 0).Text = "ID"
            .Cell(0, 1).Text = "Date"
            .Cell(0, 2).Text = "Event"
        End With
    End Sub

    ''' <summary>
    ''' Clears the selected-event details. ReDim gives sSEvents 21 empty slots (0 to 20), and
    ''' lseventIDpassed is set back to 0 so no earlier event stays selected.
    ''' </summary>
    Private Sub clear_staff_event()
        Erase sSEvents
        ReDim sSEvents(20)
        lblEventdates.Text = ""
        lblEventlocation.Text = ""
        lblEventtitle.Text = ""
        lblEventTIC.Text = ""
        lseventIDpassed = 0
    End Sub
    Private Sub cmdOthers_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOthers.Click
        show_basic()
    End Sub
    ''' <summary>
    ''' Highlights the Others button and chooses the tab by category: Contractor and Organisation
    ''' records open tab 7, and all other records open tab 0.
    ''' </summary>
    Private Sub show_basic()
        clear_buttons()
        cmdOthers.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdOthers.ForeColor = Color.White
        If cmbOrgCategory.Text = "Contractor" Or cmbOrgCategory.Text = "Organisation" Then
            TabControl1.SelectedIndex = 7
        Else
            TabControl1.SelectedIndex = 0
        End If
        lblTop.Text = "Basic Details for " & sStaffname
    End Sub
    ''' <summary>
    ''' Each tab button follows the same order: clear_buttons resets every button, this button is
    ''' highlighted, then its tab and heading are set.
    ''' </summary>
    Private Sub cmdEvents_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEvents.Click
        clear_buttons()
        cmdEvents.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdEvents.ForeColor = Color.White
        TabControl1.SelectedIndex = 1
        lblTop.Text = "Events for " & sStaffname
    End Sub
    Private Sub cmdEmergency_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEmergency.Click
        clear_buttons()
        cmdEmergency.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdEmergency.ForeColor = Color.White
        TabControl1.SelectedIndex = 2
        lblTop.Text = "Emergency Contacts for " & sStaffname
    End Sub
    Private Sub cmdMedical_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMedical.Click
        clear_buttons()
        cmdMedical.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdMedical.ForeColor = Color.White
        TabControl1.SelectedIndex = 3
        lblTop.Text = "Medical Details for " & sStaffname
    End Sub
    Private Sub cmdSkills_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSkills.Click
        clear_buttons()
        cmdSkills.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdSkills.ForeColor = Color.White
        TabControl1.SelectedIndex = 4
        lblTop.Text = "Skills Record for " & sStaffname
    End Sub
    Private Sub cmdQuals_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdQuals.Click
        clear_buttons()
        cmdQuals.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdQuals.ForeColor = Color.White
        TabControl1.SelectedIndex = 5
        lblTop.Text = "Qualifications for " & sStaffname
    End Sub

    ''' <summary>
    ''' Puts every tab button, including Pending and All events, back to the stored normal colours,
    ''' so only the button clicked next stays highlighted.
    ''' </summary>
    Private Sub clear_buttons()
        cmdEvents.BackColor = lButtonColour
        cmdEmergency.BackColor = lButtonColour
        cmdMedical.BackColor = lButtonColour
        cmdSkills.BackColor = lButtonColour
        cmdQuals.BackColor = lButtonColour
        cmdOthers.BackColor = lButtonColour
        cmdPending.BackColor = lButtonColour : cmdAllevents.BackColor = lButtonColour


        cmdEvents.ForeColor = lbuttonfore
        cmdEmergency.ForeColor = lbuttonfore
        cmdMedical.ForeColor = lbuttonfore
        cmdSkills.ForeColor = lbuttonfore
        cmdQuals.ForeColor = lbuttonfore
        cmdOthers.ForeColor = lbuttonfore

        cmdMedical.ForeColor = lbuttonfore
        cmdPending.ForeColor = lbuttonfore : cmdAllevents.ForeColor = lbuttonfore

    End Sub
    ''' <summary>
    ''' Toggles the staff list panel between a collapsed state, as wide as the picture with the grid
    ''' hidden, and an open state 240 wide with the grid shown.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If Panel1.Width = PictureBox1.Width Then
            Panel1.Width = 240
            grdStaff.Visible = True
        Else
            Panel1.Width = PictureBox1.Width
            grdStaff.Visible = False
        End If
        ' Scrolls the grid back to its first column each time the panel is toggled.
        grdStaff.LeftCol = 0
    End Sub

    ''' <summary>
    ''' Loads the clicked staff row, then collapses the panel and refreshes the heading.
    ''' </summary>
    Private Sub grdStaff_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdStaff.MouseClick
        Dim iRow As Integer
        iRow = grdStaff.MouseRow
        ' iStaffrow is set even for the heading row, so Back and Next start from whichever row was
        ' clicked. Only rows above 0 load a staff member.
        iStaffrow = iRow
        If iRow > 0 Then
            action_this_staff(iRow)
        End If
        Panel1.Width = PictureBox1.Width
        grdStaff.Visible = False
        update_top_label()
    End Sub
    ''' <summary>
    ''' Sets the heading from the selected tab index. Tab 0 builds the name from the name boxes, and
    ''' the other tabs use sStaffname. Index 7, or any index not listed, leaves the heading
    ''' unchanged.
    ''' </summary>
    Private Sub update_top_label()
        Select Case TabControl1.SelectedIndex
            Case 0
                lblTop.Text = "Basic Details for " & txtFirstnames.Text & " " & txtFamilyname.Text
            Case 1
                lblTop.Text = "Pending Events for " & sStaffname
            Case 2
                lblTop.Text = "Completed Events for " & sStaffname
            Case 3
                lblTop.Text = "Emergency Contacts for " & sStaffname
            Case 4
                lblTop.Text = "Medical Details for " & sStaffname
            Case 5
                lblTop.Text = "Skills Record for " & sStaffname
            Case 6
                lblTop.Text = "Qualifications for " & sStaffname
        End Select

    End Sub
    ''' <summary>
    ''' Shows the details of the clicked event. The hidden ID in column 0 finds the [Staff Events]
    ''' row, whose third field then finds the matching [Events] row.
    ''' </summary>
    Private Sub grdEvents_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles grdEvents.Click
        Dim i, iRow, iCol As Integer
        Dim lID As Long
        iRow = grdEvents.MouseRow
        iCol = grdEvents.MouseCol
        clear_staff_event()
        ' Blank padding rows have an empty title in column 2, so clicking one only clears the
        ' details.
        If grdEvents.Cell(iRow, 2).Text <> "" Then
            Dim w As New WDABase
            w.OpenConnection()
            w.SQL = "Select * from [Staff Events] where [ID] = " & CLng(Val(grdEvents.Cell(iRow, 0).Text)).ToString
            w.InitialiseCommand()
            w.InitialiseDataAdapter()
            Dim dt, dt2 As DataTable
            dt = New DataTable
            w.FillDataTable(dt)
            lID = 0
            If dt.Rows.Count > 0 Then
                ' The first six fields of the staff-event row are copied into sSEvents(0 to 5),
                ' and field 0 becomes lseventIDpassed.
                For i = 0 To 5
                    sSEvents(i) = "" & dt.Rows(0).Item(i).ToString
                Next
                lseventIDpassed = Val("" & sSEvents(0))
                ' Relies on the implicit conversion that Option Strict Off allows. lID stays 0
                ' when no staff-event row is found.
                lID = dt.Rows(0).Item(2)
                lblEventtitle.Text = "" & dt.Rows(0).Item(4).ToString
            End If
            ' The same WDABase connection is reused for the second query by replacing its SQL text
            ' and building the command and adapter again.
            w.SQL = "Select * from [Events] where [ID] = " & lID.ToString
            w.InitialiseCommand()
            w.InitialiseDataAdapter()
            dt2 = New DataTable
            w.FillDataTable(dt2)
            If dt2.Rows.Count > 0 Then
                ' Field 9 ends the date range: when it is present the label reads "start - end",
                ' otherwise it shows only the start from field 7.
                If "" & dt2.Rows(0).Item(9).ToString <> "" Then
                    lblEventdates.Text = "" & dt2.Rows(0).Item(7).ToString & " - " & dt2.Rows(0).Item(9).ToString
                Else
                    lblEventdates.Text = "" & dt2.Rows(0).Item(7).ToString
                End If
                lblEventTIC.Text = "" & dt2.Rows(0).Item(4).ToString
                lblEventlocation.Text = "" & dt2.Rows(0).Item(5).ToString
            End If
        End If
    End Sub

#End Region

End Class

' Keeps a student's health care plan, goals and comment in step with the stored record as the user
' edits the form. Each plan box copies its text into the shared sdatain field on GotFocus. On
' LostFocus, a plan box puts its text into a fixed slot of the shared sDetails array. Only when
' that text differs from sdatain and a family name is entered does it open a WDABase, call
' save_student with lStudentrec and the matching column names, and dispose it. A box's GotFocus
' must therefore run before its LostFocus. KeyDown handlers chain the boxes for arrow movement,
' and the goal grids are flattened into one delimited string in sDetails(89) before saving.
Partial Public Class frmOEStudents
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the comment into sDetails(91) only when it differs from sdatain, a family name is
    ''' present and lStudentrec is above zero. Unlike the plan boxes, an emptied comment is still
    ''' saved. The family name is tested untrimmed here, so a name made only of spaces passes.
    ''' </summary>
    Private Sub txtTcomment_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTcomment.LostFocus
        If sdatain <> txtTcomment.Text And txtFamilyname.Text <> "" And lStudentrec > 0 Then
            sDetails(91) = txtTcomment.Text
            Dim WDA As New WDABase
            WDA.save_student(lStudentrec, "[TComment]")
            WDA.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Tab index 2 gets a large layout of 701 by 562 at (35, 19) with Panel7 and Panel8 shown. Any
    ''' other tab puts the control back to 343 by 552 at (393, 29) and hides both panels. Changing
    ''' one set of numbers without the other leaves the control misplaced after switching tabs.
    ''' </summary>
    Private Sub TabControl2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl2.SelectedIndexChanged
        If TabControl2.SelectedIndex = 2 Then
            TabControl2.Left = 35
            TabControl2.Top = 19
            TabControl2.Width = 701
            TabControl2.Height = 562
            Panel7.Visible = True
            Panel8.Visible = True
            ' Enlarged, it lies over the photograph, signature and footprint.
            TabControl2.BringToFront()
        Else
            TabControl2.Left = 393
            TabControl2.Top = 29
            TabControl2.Width = 343
            TabControl2.Height = 552
            Panel7.Visible = False
            Panel8.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Flattens grdIndividual, grdWithin and grdWithout, in that order, into one string in
    ''' sDetails(89) and saves the [Goals] column. Row 0 of each grid is never read. A row without
    ''' "Benchmark" in column 1 starts a goal. A row with it adds a benchmark flagged 1 or 0 by the
    ''' tick image in column 2.
    ''' </summary>
    Private Sub save_student_goals()
        Dim i, ipos As Integer

        Dim scode As String
        Dim s As String = ""
        Dim smode As String = ""

        For i = 1 To grdIndividual.Rows - 1
            ' InStr gives 0 only when "Benchmark" appears nowhere in the text, so a goal whose
            ' wording happens to contain that word is handled as a benchmark row.
            If InStr(grdIndividual.Cell(i, 1).Text, "Benchmark") = 0 Then
                ' The "~" goes before each goal after the first, not after it. For example, goal
                ' "Swim", ticked "Benchmark: Can float", then goal "Read" builds "Swim|Can
                ' float1|~Read|", and the closing "~" is added after the loop.
                If smode <> "" Then
                    smode &= "~"
                End If
                smode &= grdIndividual.Cell(i, 1).Text & "|"
            Else
                scode = grdIndividual.Cell(i, 1).Text
                ' ipos is the 1-based colon position, and sRight is asked for Len - ipos - 1
                ' characters. For "Benchmark 1: Can swim" (length 21, colon at 12) the count is 8,
                ' the length of "Can swim" after the colon and its space. With no colon, the whole
                ' text, "Benchmark" included, is kept.
                ipos = InStr(scode, ":")
                If ipos > 0 Then scode = sRight(scode, Len(scode) - ipos - 1)
                ' Only the image key tells a ticked benchmark from an unticked one. Any other key,
                ' including none, is written as 0.
                If grdIndividual.Cell(i, 2).ImageKey = "Checked" Then
                    smode &= scode & "1|"
                Else : smode &= scode & "0|"
                End If
            End If
        Next
        ' Chr(241) closes a grid section. An empty grid (Rows = 1) skips the loop yet still adds
        ' "~" and the marker, so the string always holds three sections in the same order.
        s &= smode & "~" & Chr(241)
        ' smode must be cleared here, or the next grid's first goal would be joined onto the
        ' previous section after a "~".
        smode = ""
        ' Same row rules as for grdIndividual; only the grid differs.
        For i = 1 To grdWithin.Rows - 1
            If InStr(grdWithin.Cell(i, 1).Text, "Benchmark") = 0 Then
                If smode <> "" Then
                    smode &= "~"
                End If
                smode &= grdWithin.Cell(i, 1).Text & "|"
            Else
                scode = grdWithin.Cell(i, 1).Text
                ipos = InStr(scode, ":")
                If ipos > 0 Then scode = sRight(scode, Len(scode) - ipos - 1)


                If grdWithin.Cell(i, 2).ImageKey = "Checked" Then
                    smode &= scode & "1|"
                Else : smode &= scode & "0|"
                End If
            End If
        Next
        s &= smode & "~" & Chr(241)
        smode = ""
        ' Third and last grid, read with the same rules as the two before it.
        For i = 1 To grdWithout.Rows - 1
            If InStr(grdWithout.Cell(i, 1).Text, "Benchmark") = 0 Then
                If smode <> "" Then
                    smode &= "~"
                End If
                smode &= grdWithout.Cell(i, 1).Text & "|"
            Else
                scode = grdWithout.Cell(i, 1).Text
                ipos = InStr(scode, ":")
                If ipos > 0 Then scode = sRight(scode, Len(scode) - ipos - 1)
                If grdWithout.Cell(i, 2).ImageKey = "Checked" Then
                    smode &= scode & "1|"
                Else : smode &= scode & "0|"
                End If
            End If
        Next
        ' The last section ends in "~" without Chr(241), matching the reset default text, which
        ' also ends that way.
        s &= smode & "~"

        ' sDetails(89) is filled before save_student is called with "[Goals]". Every save in this
        ' file follows that order: first the slot, then the call.
        sDetails(89) = s
        Dim WDA As New WDABase
        WDA.save_student(lStudentrec, "[Goals]")
        WDA.Dispose()
    End Sub

    ''' <summary>
    ''' Replaces the student's goals with default text after a Yes answer; 6 is the value MsgBox
    ''' returns for Yes.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        Dim ret As Integer, sgoal As String
        ret = MsgBox("Are you sure that you wish to do this?", vbYesNo)
        If ret = 6 Then
            ' When get_default returns an empty string, a built-in sample with three sections is
            ' used. Each goal is followed by its benchmark texts, with "~" and Chr(241) between
            ' sections. This is the layout save_student_goals writes, except that the sample's
            ' benchmarks carry no 0/1 flag.
            sgoal = get_default("Student goals")
            If sgoal = "" Then sgoal = "e.g. To swim 1 km|Can swim 0.5km|Can swim 0.75km|~" & Chr(241) & "To speak more in group activities|Small contributions|~" & Chr(241) & "To be more considerate at home|Does dishes|~"
            ' The defaults are shown, then save_student_goals rebuilds sDetails(89) from the grids
            ' and stores it.
            sDetails(89) = sgoal
            display_goals()
            save_student_goals()
        End If
    End Sub

    ''' <summary>
    ''' Each GotFocus handler stores its box's text in the one shared sdatain field. The LostFocus
    ''' check therefore compares against the value the box had when it was entered, and entering
    ''' another box overwrites it.
    ''' </summary>
    Private Sub txtHCPFrom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPFrom.GotFocus
        sdatain = txtHCPFrom.Text
    End Sub

    Private Sub txtHCPTo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPTo.GotFocus
        sdatain = txtHCPTo.Text
    End Sub

    Private Sub txtHCPCondition_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPCondition.GotFocus
        sdatain = txtHCPCondition.Text
    End Sub
    Private Sub txtHCPExclude_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPExclude.GotFocus
        sdatain = txtHCPExclude.Text
    End Sub

    Private Sub txtHCPSymptoms_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPSymptoms.GotFocus
        sdatain = txtHCPSymptoms.Text
    End Sub


    Private Sub txtHCPDailycare_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPDailycare.GotFocus
        sdatain = txtHCPDailycare.Text
    End Sub

    Private Sub txtHCPKeyworker_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPKeyworker.GotFocus
        sdatain = txtHCPKeyworker.Text
    End Sub

    Private Sub txtHCPSpecialist_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPSpecialist.GotFocus
        sdatain = txtHCPSpecialist.Text
    End Sub
    Private Sub txtHCPHospital_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPHospital.GotFocus
        sdatain = txtHCPHospital.Text
    End Sub

    Private Sub txtHCPKeystaff_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPKeystaff.GotFocus
        sdatain = txtHCPKeystaff.Text
    End Sub

    Private Sub txtHCPTimetable_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPTimetable.GotFocus
        sdatain = txtHCPTimetable.Text
    End Sub

    Private Sub txtHCPEmergency_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPEmergency.GotFocus
        sdatain = txtHCPEmergency.Text
    End Sub

    Private Sub txtHCPAction_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPAction.GotFocus
        sdatain = txtHCPAction.Text
    End Sub

    Private Sub txtHCPContact_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPContact.GotFocus
        sdatain = txtHCPContact.Text
    End Sub

    Private Sub txtHCPCritical_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPCritical.GotFocus
        sdatain = txtHCPCritical.Text
    End Sub
    Private Sub txtHCPFollowup_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPFollowup.GotFocus
        sdatain = txtHCPFollowup.Text
    End Sub

    Private Sub txtHCPCopies_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPCopies.GotFocus
        sdatain = txtHCPCopies.Text
    End Sub


    ''' <summary>
    ''' Enter and Down both move on to txtHCPTo. SuppressKeyPress keeps the key from also acting in
    ''' the box where it was pressed.
    ''' </summary>
    Private Sub txtHCPFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHCPFrom.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            txtHCPTo.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtHCPFrom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPFrom.LostFocus
        ' An empty box is neither stored nor saved, so clearing this box leaves the record as
        ' it was.
        If txtHCPFrom.Text <> "" Then
            ' check_date runs before the value is stored. So sDetails(58) and the comparison with
            ' sdatain both use its result, and if check_date alters the text, it differs from
            ' sdatain and is saved.
            txtHCPFrom.Text = check_date(txtHCPFrom.Text)
            sDetails(58) = txtHCPFrom.Text
            If txtHCPFrom.Text <> sdatain Then
                ' Without a family name nothing is saved and the box is emptied, though
                ' sDetails(58) already holds the entered date.
                If Trim(txtFamilyname.Text) <> "" Then
                    Dim WDA As New WDABase
                    ' [SMS Number] is passed along with the plan column in every plan box save in
                    ' this file.
                    WDA.save_student(lStudentrec, "[HCPFrom],[SMS Number]")
                    WDA.Dispose()
                Else
                    MsgBox("No Family Name specified")
                    txtHCPFrom.Text = ""
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Up returns to txtHCPFrom. Paired with the Down handlers, the boxes form a chain that the
    ''' arrows walk in both directions.
    ''' </summary>
    Private Sub txtHCPTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHCPTo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            txtHCPCondition.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtHCPFrom.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtHCPTo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPTo.LostFocus
        ' Unlike the other plan boxes, this also runs when a previously filled box was emptied.
        ' Clearing the end date then sends "" through check_date and saves it. Only a box that was
        ' empty on entry and is still empty is skipped.
        If txtHCPTo.Text <> "" Or sdatain <> "" Then
            txtHCPTo.Text = check_date(txtHCPTo.Text)
            sDetails(59) = txtHCPTo.Text
            If txtHCPTo.Text <> sdatain Then
                If Trim(txtFamilyname.Text) <> "" Then
                    Dim WDA As New WDABase
                    WDA.save_student(lStudentrec, "[HCPTo],[SMS Number]")
                    WDA.Dispose()
                Else
                    MsgBox("No Family Name specified")
                    txtHCPTo.Text = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only Down and Up are taken here, so Enter stays with the box. The same holds for Symptoms,
    ''' Exclude, Dailycare, Timetable, Emergency, Action, Contact, Critical and Followup.
    ''' </summary>
    Private Sub txtHCPCondition_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHCPCondition.KeyDown
        If e.KeyCode = Keys.Down Then
            txtHCPSymptoms.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtHCPTo.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Text boxes other than the two dates skip check_date. The text goes to sDetails(60) unchanged
    ''' and is saved to [HCPCondition].
    ''' </summary>
    Private Sub txtHCPCondition_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPCondition.LostFocus
        If txtHCPCondition.Text <> "" Then
            sDetails(60) = txtHCPCondition.Text
            If txtHCPCondition.Text <> sdatain Then
                If Trim(txtFamilyname.Text) <> "" Then
                    Dim WDA As New WDABase
                    WDA.save_student(lStudentrec, "[HCPCondition],[SMS Number]")
                    WDA.Dispose()
                Else
                    MsgBox("No Family Name specified")
                    txtHCPCondition.Text = ""
                End If
            End If
        End If
    End Sub


    Private Sub txtHCPSymptoms_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHCPSymptoms.KeyDown
        If e.KeyCode = Keys.Down Then
            txtHCPExclude.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtHCPCondition.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtHCPSymptoms_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPSymptoms.LostFocus
        If txtHCPSymptoms.Text <> "" Then
            ' The slot numbers rise by one per box along the arrow chain: 58 for From up to 73 for
            ' Followup.
            sDetails(61) = txtHCPSymptoms.Text
            If txtHCPSymptoms.Text <> sdatain Then
                If Trim(txtFamilyname.Text) <> "" Then
                    Dim WDA As New WDABase
                    WDA.save_student(lStudentrec, "[HCPSymptoms],[SMS Number]")
                    WDA.Dispose()
                Else
                    MsgBox("No Family Name specified")
                    txtHCPSymptoms.Text = ""
                End If
            End If
        End If
    End Sub


    Private Sub txtHCPExclude_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHCPExclude.KeyDown
        If e.KeyCode = Keys.Down Then
            txtHCPDailycare.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtHCPSymptoms.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtHCPExclude_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPExclude.LostFocus
        If txtHCPExclude.Text <> "" Then
            ' The box and column names differ here: this box saves to [HCPExcluded].
            sDetails(62) = txtHCPExclude.Text
            If txtHCPExclude.Text <> sdatain Then
                If Trim(txtFamilyname.Text) <> "" Then
                    Dim WDA As New WDABase
                    WDA.save_student(lStudentrec, "[HCPExcluded],[SMS Number]")
                    WDA.Dispose()
                Else
                    MsgBox("No Family Name specified")
                    txtHCPExclude.Text = ""
                End If
            End If
        End If
    End Sub
    Private Sub txtHCPDailycare_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHCPDailycare.KeyDown
        If e.KeyCode = Keys.Down Then
            txtHCPKeyworker.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtHCPExclude.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtHCPDailycare_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPDailycare.LostFocus
        If txtHCPDailycare.Text <> "" Then
            sDetails(63) = txtHCPDailycare.Text
            If txtHCPDailycare.Text <> sdatain Then
                If Trim(txtFamilyname.Text) <> "" Then
                    Dim WDA As New WDABase
                    WDA.save_student(lStudentrec, "[HCPDailycare],[SMS Number]")
                    WDA.Dispose()
                Else
                    MsgBox("No Family Name specified")
                    txtHCPDailycare.Text = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' From here through txtHCPKeystaff, Enter moves on just like Down.
    ''' </summary>
    Private Sub txtHCPKeyworker_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHCPKeyworker.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            txtHCPSpecialist.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtHCPDailycare.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtHCPKeyworker_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPKeyworker.LostFocus
        If txtHCPKeyworker.Text <> "" Then
            sDetails(64) = txtHCPKeyworker.Text
            If txtHCPKeyworker.Text <> sdatain Then
                If Trim(txtFamilyname.Text) <> "" Then
                    Dim WDA As New WDABase
                    WDA.save_student(lStudentrec, "[HCPKeyworker],[SMS Number]")
                    WDA.Dispose()
                Else
                    MsgBox("No Family Name specified")
                    txtHCPKeyworker.Text = ""
                End If
            End If
        End If
    End Sub

    Private Sub txtHCPSpecialist_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHCPSpecialist.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            txtHCPHospital.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtHCPKeyworker.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtHCPSpecialist_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPSpecialist.LostFocus
        If txtHCPSpecialist.Text <> "" Then
            ' This box saves to the [HCPSpecialists] column, whose name does not match the box
            ' name.
            sDetails(65) = txtHCPSpecialist.Text
            If txtHCPSpecialist.Text <> sdatain Then
                If Trim(txtFamilyname.Text) <> "" Then
                    Dim WDA As New WDABase
                    WDA.save_student(lStudentrec, "[HCPSpecialists],[SMS Number]")
                    WDA.Dispose()
                Else
                    MsgBox("No Family Name specified")
                    txtHCPSpecialist.Text = ""
                End If
            End If
        End If
    End Sub

    Private Sub txtHCPHospital_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHCPHospital.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            txtHCPKeystaff.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtHCPSpecialist.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtHCPHospital_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPHospital.LostFocus
        If txtHCPHospital.Text <> "" Then
            ' sDetails(66) is written even when the family name check then fails and the box is
            ' cleared.
            sDetails(66) = txtHCPHospital.Text
            If txtHCPHospital.Text <> sdatain Then
                If Trim(txtFamilyname.Text) <> "" Then
                    Dim WDA As New WDABase
                    WDA.save_student(lStudentrec, "[HCPHospital],[SMS Number]")
                    WDA.Dispose()
                Else
                    MsgBox("No Family Name specified")
                    txtHCPHospital.Text = ""
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter or Down moves to txtHCPTimetable, the last step in the chain where Enter advances.
    ''' </summary>
    Private Sub txtHCPKeystaff_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHCPKeystaff.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            txtHCPTimetable.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtHCPHospital.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtHCPKeystaff_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPKeystaff.LostFocus
        If txtHCPKeystaff.Text <> "" Then
            sDetails(67) = txtHCPKeystaff.Text
            If txtHCPKeystaff.Text <> sdatain Then
                If Trim(txtFamilyname.Text) <> "" Then
                    Dim WDA As New WDABase
                    WDA.save_student(lStudentrec, "[HCPKeystaff],[SMS Number]")
                    WDA.Dispose()
                Else
                    MsgBox("No Family Name specified")
                    txtHCPKeystaff.Text = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter is not handled here, unlike in txtHCPKeystaff just before it, so Enter keys stay in
    ''' this box.
    ''' </summary>
    Private Sub txtHCPTimetable_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHCPTimetable.KeyDown
        If e.KeyCode = Keys.Down Then
            txtHCPEmergency.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtHCPKeystaff.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtHCPTimetable_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPTimetable.LostFocus
        If txtHCPTimetable.Text <> "" Then
            sDetails(68) = txtHCPTimetable.Text
            If txtHCPTimetable.Text <> sdatain Then
                If Trim(txtFamilyname.Text) <> "" Then
                    Dim WDA As New WDABase
                    WDA.save_student(lStudentrec, "[HCPTimetable],[SMS Number]")
                    WDA.Dispose()
                Else
                    MsgBox("No Family Name specified")
                    txtHCPTimetable.Text = ""
                End If
            End If
        End If
    End Sub

    Private Sub txtHCPEmergency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHCPEmergency.KeyDown
        If e.KeyCode = Keys.Down Then
            txtHCPAction.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtHCPTimetable.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' sdatain holds this box's text from its GotFocus, so leaving without editing saves nothing.
    ''' </summary>
    Private Sub txtHCPEmergency_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPEmergency.LostFocus
        If txtHCPEmergency.Text <> "" Then
            sDetails(69) = txtHCPEmergency.Text
            If txtHCPEmergency.Text <> sdatain Then
                If Trim(txtFamilyname.Text) <> "" Then
                    Dim WDA As New WDABase
                    WDA.save_student(lStudentrec, "[HCPEmergency],[SMS Number]")
                    WDA.Dispose()
                Else
                    MsgBox("No Family Name specified")
                    txtHCPEmergency.Text = ""
                End If
            End If
        End If
    End Sub
    Private Sub txtHCPAction_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHCPAction.KeyDown
        If e.KeyCode = Keys.Down Then
            txtHCPContact.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtHCPEmergency.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtHCPAction_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPAction.LostFocus
        If txtHCPAction.Text <> "" Then
            sDetails(70) = txtHCPAction.Text
            If txtHCPAction.Text <> sdatain Then
                If Trim(txtFamilyname.Text) <> "" Then
                    Dim WDA As New WDABase
                    WDA.save_student(lStudentrec, "[HCPAction],[SMS Number]")
                    WDA.Dispose()
                Else
                    MsgBox("No Family Name specified")
                    txtHCPAction.Text = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Down goes to txtHCPCritical and Up to txtHCPAction, keeping the chain's order.
    ''' </summary>
    Private Sub txtHCPContact_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHCPContact.KeyDown
        If e.KeyCode = Keys.Down Then
            txtHCPCritical.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtHCPAction.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtHCPContact_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPContact.LostFocus
        If txtHCPContact.Text <> "" Then
            sDetails(71) = txtHCPContact.Text
            If txtHCPContact.Text <> sdatain Then
                If Trim(txtFamilyname.Text) <> "" Then
                    Dim WDA As New WDABase
                    WDA.save_student(lStudentrec, "[HCPContact],[SMS Number]")
                    WDA.Dispose()
                Else
                    MsgBox("No Family Name specified")
                    txtHCPContact.Text = ""
                End If
            End If
        End If
    End Sub

    Private Sub txtHCPCritical_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHCPCritical.KeyDown
        If e.KeyCode = Keys.Down Then
            txtHCPFollowup.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtHCPContact.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtHCPCritical_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPCritical.LostFocus
        If txtHCPCritical.Text <> "" Then
            ' This box saves to [HCPCriticalinfo], whose name differs from the box name.
            sDetails(72) = txtHCPCritical.Text
            If txtHCPCritical.Text <> sdatain Then
                If Trim(txtFamilyname.Text) <> "" Then
                    Dim WDA As New WDABase
                    WDA.save_student(lStudentrec, "[HCPCriticalinfo],[SMS Number]")
                    WDA.Dispose()
                Else
                    MsgBox("No Family Name specified")
                    txtHCPCritical.Text = ""
                End If
            End If
        End If
    End Sub
    Private Sub txtHCPFollowup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHCPFollowup.KeyDown
        If e.KeyCode = Keys.Down Then
            txtHCPCopies.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtHCPCritical.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Last plan box with a save; sDetails(73) is the highest plan slot set in this file.
    ''' </summary>
    Private Sub txtHCPFollowup_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPFollowup.LostFocus
        If txtHCPFollowup.Text <> "" Then
            sDetails(73) = txtHCPFollowup.Text
            If txtHCPFollowup.Text <> sdatain Then
                If Trim(txtFamilyname.Text) <> "" Then
                    Dim WDA As New WDABase
                    WDA.save_student(lStudentrec, "[HCPFollowup],[SMS Number]")
                    WDA.Dispose()
                Else
                    MsgBox("No Family Name specified")
                    txtHCPFollowup.Text = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' txtHCPCopies ends the chain: Up goes back to txtHCPFollowup, and Down is left to the box
    ''' itself.
    ''' </summary>
    Private Sub txtHCPCopies_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHCPCopies.KeyDown
        If e.KeyCode = Keys.Up Then
            txtHCPFollowup.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

End Class

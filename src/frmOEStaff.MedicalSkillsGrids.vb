' Loads, edits and saves a staff member's diet and medical notes and the medical, allergy, skill
' and qualification grids on the staff form. txtGeneral keeps its starting text in sDatain when it
' gains focus. When txtDiet or txtGeneral loses focus, changed text is copied into a slot of the
' shared sSDetails array, and WDABase.save_staff stores the named field for lStaffrec. Each grid
' has a setup_ routine that lays out the rows and then ticks and fills them from a |-separated,
' ~-delimited string in sSDetails. A matching save_ routine rebuilds that string from the grid.
' Clicks, double-clicks, focus loss, combo picks and right-click removal all end in a save
' routine, so a grid must be set up for the current staff member before it is edited, and the
' database is written only while a family name is entered.
Option Strict Off
Option Explicit On

Partial Public Class frmOEStaff
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the diet text only when a family name is present and the text differs from sDatain,
    ''' the value held since the box gained focus, so unchanged text causes no write. Without a
    ''' family name the user is warned and the box is emptied, so nothing is kept for an unnamed
    ''' record.
    ''' </summary>
    Private Sub txtDiet_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiet.LostFocus
        If (Trim(txtFamilyname.Text) <> "") And (txtDiet.Text <> sDatain) Then
            sSDetails(36) = txtDiet.Text
            Dim wdb As New WDABase
            ' sSDetails(36) is filled first because save_staff receives only the record number and
            ' the bracketed field name, not the text itself.
            wdb.save_staff(lStaffrec, "[Diet requirements]")
            wdb.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtDiet.Text = ""
        End If
    End Sub

    Private Sub txtGeneral_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGeneral.GotFocus
        ' Snapshot of the text on entry; txtGeneral_LostFocus compares against it to decide
        ' whether anything changed.
        sDatain = txtGeneral.Text
    End Sub

    ''' <summary>
    ''' Up and Down arrows move between fields instead of moving the caret; SuppressKeyPress stops
    ''' the key from also reaching the text box.
    ''' </summary>
    Private Sub txtGeneral_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGeneral.KeyDown
        If e.KeyCode = Keys.Down Then
            txtEM1Cphone.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtEM1Dphone.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtGeneral_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGeneral.LostFocus
        ' Same rule as the diet box: changed text goes to sSDetails(32) and is saved as the
        ' medical notes field, while a blank family name clears the box and warns instead.
        If (Trim(txtFamilyname.Text) <> "") And (txtGeneral.Text <> sDatain) Then
            sSDetails(32) = txtGeneral.Text
            Dim wdb As New WDABase
            wdb.save_staff(lStaffrec, "[Medical notes]")
            wdb.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtGeneral.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the medical grid from scratch: formats four columns, adds one row per condition in
    ''' the configured list, then ticks and fills rows from the stored string in sSDetails(31).
    ''' </summary>
    Private Sub setup_grdMedical()
        Dim grd As FlexCell.Grid
        grd = grdmedical
        ' Old cells are cleared before the grid is resized, so a previous staff member's ticks and
        ' notes do not show once rows are added again.
        grd.Range(0, 0, grd.Rows - 1, grd.Cols - 1).ClearAll()
        grd.Cols = 4
        grd.AllowUserSort = False
        grd.Column(0).Width = 130
        grd.Column(1).Width = 25
        grd.Column(2).Width = 80
        grd.Column(3).Width = 240
        ' The Has checkbox text, read with Val, is what save_medical uses to decide whether a row
        ' is stored.
        grd.Column(1).CellType = FlexCell.CellTypeEnum.CheckBox
        grd.Column(3).CellType = FlexCell.CellTypeEnum.TextBox
        grd.Column(0).Alignment = FlexCell.AlignmentEnum.LeftCenter

        With grd
            .BorderColor = Color.Chocolate
            .CellBorderColor = Color.Chocolate
            .CellBorderColorFixed = Color.Chocolate
            .BorderStyle = FlexCell.BorderStyleEnum.FixedSingle
            .ExtendLastCol = True
            .BorderColor = Color.Chocolate
            ' Only the header row is kept; condition rows are added by the loop below, one per
            ' list entry.
            .Rows = 1
            .Cell(0, 0).Text = "Condition"
            .Cell(0, 1).Text = "Has"
            .Cell(0, 2).Text = "Severity"
            .Cell(0, 3).Text = "Medication details (Taking any - if so, what?) "

            Dim spart As String = get_default("Staff medical conditions")
            ' Every entry, including the last, must end with |, because text after the final |
            ' never gets a row. An empty default falls back to this built-in list.
            If spart = "" Then spart = "Migraine|" + "Diabetes|" + "Chronic nose bleeds|" + "Colour blindness|" + "Epilepsy|" + "Travel sickness|" + "Heart condition|" + "Asthma|" + "Fits of any type|" + "Dizzy spells|"
            Dim icount As Integer = InStr(spart, "|")
            Dim itemp As Integer = 0
            Dim rowdata As String
            ' Walks the list one |-terminated item at a time. With "Migraine|Asthma|", InStr first
            ' returns 9, so row 1 gets Migraine and the rest becomes "Asthma|". InStr then returns
            ' 7, so row 2 gets Asthma, and the empty remainder ends the loop.
            While icount > 0
                itemp = itemp + 1
                ' Adds a row only when needed, so row itemp exists before its label is written.
                If .Rows - 1 < itemp Then .Rows = itemp + 1
                rowdata = sLeft(spart, icount - 1)
                .Cell(itemp, 0).Text = rowdata
                spart = sRight(spart, Len(spart) - icount)
                icount = InStr(spart, "|")
            End While

            ' Stored conditions look like name~severity~medication|, as written by save_medical.
            ' An entry is applied only to a row whose label matches its name exactly, so a
            ' condition no longer in the list is not shown and is dropped at the next save.
            If sSDetails(31) <> "" Then
                spart = sSDetails(31)
                icount = InStr(spart, "|")
                While icount > 0
                    rowdata = sLeft(spart, icount - 1)
                    spart = sRight(spart, Len(spart) - icount)
                    icount = InStr(rowdata, "~")
                    If icount > 0 Then
                        ' Example: "Asthma~Mild~Inhaler|" ticks the Asthma row, puts Mild under
                        ' Severity and Inhaler under Medication details.
                        For itemp = 1 To .Rows - 1
                            If .Cell(itemp, 0).Text = sLeft(rowdata, icount - 1) Then
                                .Cell(itemp, 1).Text = "1"
                                rowdata = sRight(rowdata, Len(rowdata) - icount)
                                icount = InStr(rowdata, "~")
                                If icount > 0 Then
                                    .Cell(itemp, 2).Text = sLeft(rowdata, icount - 1)
                                    rowdata = sRight(rowdata, Len(rowdata) - icount)
                                    .Cell(itemp, 3).Text = rowdata
                                End If
                            End If
                        Next
                        ' icount was overwritten while the matched entry was split, so it is read
                        ' again from the remaining stored text before the loop test.
                        icount = InStr(spart, "|")
                    End If
                End While
                ' Rows are reordered by the Has column only when stored conditions exist;
                ' save_medical later writes rows in whatever order the grid then holds.
                grdmedical.Column(1).Sort(FlexCell.SortEnum.Ascending)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds sSDetails(31) from ticked rows only, as name~severity~medication|. For example, a
    ''' ticked Asthma row with Mild and Inhaler gives "Asthma~Mild~Inhaler|", unticked rows add
    ''' nothing, and a grid with no ticks stores an empty string.
    ''' </summary>
    Private Sub save_medical()
        Dim itemp As Integer
        Dim spart As String = ""
        For itemp = 1 To grdmedical.Rows - 1
            ' Under Option Strict Off the string "1" is converted for a numeric comparison, so
            ' only a cell whose text reads as the number 1 counts as ticked; an empty cell gives
            ' 0.
            If Val("" & grdmedical.Cell(itemp, 1).Text) = "1" Then
                spart &= grdmedical.Cell(itemp, 0).Text & "~" & grdmedical.Cell(itemp, 2).Text & "~" & grdmedical.Cell(itemp, 3).Text & "|"
            End If
        Next
        sSDetails(31) = spart
        ' sSDetails is updated even without a family name, but the database write is skipped until
        ' one is entered.
        If txtFamilyname.Text <> "" Then
            Dim wdb As New WDABase
            wdb.save_staff(lStaffrec, "[Medical conditions]")
            wdb.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Nothing happens until a staff member is selected. After that, every click ends in
    ''' save_medical, even on the header row or on a row with no label, so grid changes are written
    ''' at once.
    ''' </summary>
    Private Sub grdmedical_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles grdmedical.Click
        If sStaffname = "" Then
            MsgBox("Please select a staff member before entering medical data")
            Exit Sub
        End If
        ' MouseRow and MouseCol give the cell under the pointer, and its column decides which
        ' action is taken.
        Dim irow As Integer = grdmedical.MouseRow
        Dim icol As Integer = grdmedical.MouseCol
        ' Row 0 is the header and rows with no label are ignored, so only real condition rows
        ' change on a click.
        If irow > 0 AndAlso grdmedical.Cell(irow, 0).Text <> "" Then
            If icol = 1 Then
                ' Clicking the Has column empties severity and medication whenever the cell reads
                ' 1.
                If Val("" & grdmedical.Cell(irow, 1).Text) = "1" Then
                    grdmedical.Cell(irow, 2).Text = ""
                    grdmedical.Cell(irow, 3).Text = ""
                End If

            ElseIf icol = 2 Then
                ' Each click on Severity steps through blank, Mild, Moderate, Severe and back to
                ' blank, and any other text also resets to blank. Choosing a severity ticks Has,
                ' so save_medical includes the row.
                If ("" & grdmedical.Cell(irow, 2).Text) = "" Then
                    grdmedical.Cell(irow, 2).Text = "Mild"
                    If Val(grdmedical.Cell(irow, 1).Text) = 0 Then
                        grdmedical.Cell(irow, 1).Text = "1"
                    End If
                ElseIf grdmedical.Cell(irow, 2).Text = "Mild" Then
                    grdmedical.Cell(irow, 2).Text = "Moderate"
                    If Val(grdmedical.Cell(irow, 1).Text) = 0 Then
                        grdmedical.Cell(irow, 1).Text = "1"
                    End If
                ElseIf grdmedical.Cell(irow, 2).Text = "Moderate" Then
                    grdmedical.Cell(irow, 2).Text = "Severe"
                    If Val(grdmedical.Cell(irow, 1).Text) = 0 Then
                        grdmedical.Cell(irow, 1).Text = "1"
                    End If
                Else
                    grdmedical.Cell(irow, 2).Text = ""
                End If
            End If
        End If
        save_medical()
    End Sub

    Private Sub grdmedical_DoubleClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles grdmedical.DoubleClick
        ' Runs the click handling, so a double-click on the Severity column also advances the
        ' severity a step and saves.
        grdmedical_Click(Sender, e)
    End Sub

    Private Sub grdmedical_LostFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdmedical.LostFocus
        ' Saving on focus loss stores medication text typed into the grid even when no further
        ' click follows.
        save_medical()
    End Sub

    ''' <summary>
    ''' Same pattern as the medical grid, with three columns and a fixed list of four allergy types.
    ''' Stored entries in sSDetails(34) are name~treatment|, and everything after the first ~ goes
    ''' into Treatment required.
    ''' </summary>
    Private Sub setup_grdAllergies()
        Dim grd As FlexCell.Grid
        grd = grdAllergies
        grd.Range(0, 0, grd.Rows - 1, grd.Cols - 1).ClearAll()
        grd.Cols = 3
        grd.AllowUserSort = False
        grd.Column(0).Width = 130
        grd.Column(1).Width = 25
        grd.Column(2).Width = 100
        grd.Column(1).CellType = FlexCell.CellTypeEnum.CheckBox
        grd.Column(2).CellType = FlexCell.CellTypeEnum.TextBox
        grd.Column(0).Alignment = FlexCell.AlignmentEnum.LeftCenter

        With grd
            .BorderColor = Color.Chocolate
            .CellBorderColor = Color.Chocolate
            .CellBorderColorFixed = Color.Chocolate
            .BorderStyle = FlexCell.BorderStyleEnum.FixedSingle
            .ExtendLastCol = True
            .BorderColor = Color.Chocolate
            .Rows = 1
            .Cell(0, 0).Text = "Condition"
            .Cell(0, 1).Text = "Has"
            .Cell(0, 2).Text = "Treatment required"

            ' Unlike the other grids, this list is not read from get_default, so changing the
            ' allergy types means changing this string.
            Dim spart As String = "Prescription Medication|" + "Food|" + "Insect bites/stings|" + "Other allergies|"
            Dim icount As Integer = InStr(spart, "|")
            Dim itemp As Integer = 0
            Dim rowdata As String
            While icount > 0
                itemp = itemp + 1
                If .Rows - 1 < itemp Then .Rows = itemp + 1
                rowdata = sLeft(spart, icount - 1)
                .Cell(itemp, 0).Text = rowdata
                spart = sRight(spart, Len(spart) - icount)
                icount = InStr(spart, "|")
            End While

            If sSDetails(34) <> "" Then
                spart = sSDetails(34)
                icount = InStr(spart, "|")
                While icount > 0
                    rowdata = sLeft(spart, icount - 1)
                    spart = sRight(spart, Len(spart) - icount)
                    icount = InStr(rowdata, "~")
                    If icount > 0 Then
                        ' Example: "Food~Avoid nuts|" ticks the Food row and shows Avoid nuts as
                        ' its treatment.
                        For itemp = 1 To .Rows - 1
                            If .Cell(itemp, 0).Text = sLeft(rowdata, icount - 1) Then
                                .Cell(itemp, 1).Text = "1"
                                rowdata = sRight(rowdata, Len(rowdata) - icount)
                                .Cell(itemp, 2).Text = rowdata
                            End If
                        Next
                        ' The next |-position is read again from the remaining stored text, since
                        ' icount was last set from the entry itself.
                        icount = InStr(spart, "|")
                    End If
                End While
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes ticked allergy rows as name~treatment| into sSDetails(34), replacing the old value;
    ''' the database is updated only when a family name is present.
    ''' </summary>
    Private Sub save_allergies()
        Dim itemp As Integer
        Dim spart As String = ""
        For itemp = 1 To grdAllergies.Rows - 1
            If Val("" & grdAllergies.Cell(itemp, 1).Text) = "1" Then
                spart &= grdAllergies.Cell(itemp, 0).Text & "~" & grdAllergies.Cell(itemp, 2).Text & "|"
            End If
        Next
        sSDetails(34) = spart
        If txtFamilyname.Text <> "" Then
            Dim wdb As New WDABase
            wdb.save_staff(lStaffrec, "[Allergies]")
            wdb.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the medical grid, a click on the header row saves nothing. Only column 1 has special
    ''' handling: it empties the treatment when Has reads 1. Any click on a lower row saves.
    ''' </summary>
    Private Sub grdAllergies_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles grdAllergies.Click
        If sStaffname = "" Then
            MsgBox("Please select a staff member before entering allergies")
            Exit Sub
        End If
        Dim irow As Integer = grdAllergies.MouseRow
        Dim icol As Integer = grdAllergies.MouseCol
        If irow > 0 Then
            If grdAllergies.Cell(irow, 0).Text <> "" Then
                If icol = 1 Then
                    If Val("" & grdAllergies.Cell(irow, 1).Text) = "1" Then
                        grdAllergies.Cell(irow, 2).Text = ""
                    End If
                End If
            End If
            save_allergies()
        End If
    End Sub

    Private Sub grdAllergies_DoubleClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles grdAllergies.DoubleClick
        grdAllergies_Click(Sender, e)
    End Sub

    Private Sub grdAllergies_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAllergies.LostFocus
        ' Saving on focus loss stores treatment text typed into the grid.
        save_allergies()
    End Sub

    ''' <summary>
    ''' Skills follow the medical grid's scheme. The list comes from get_default("Skills") or a
    ''' four-item fallback, and sSDetails(45) holds name~expiry date~notes| for ticked skills.
    ''' </summary>
    Private Sub setup_grdSkills()
        Dim grd As FlexCell.Grid
        grd = grdSkills
        grd.Range(0, 0, grd.Rows - 1, grd.Cols - 1).ClearAll()
        grd.Cols = 4
        grd.AllowUserSort = False
        grd.Column(0).Width = 130
        grd.Column(1).Width = 25
        grd.Column(2).Width = 100
        grd.Column(3).Width = 300
        grd.Column(1).CellType = FlexCell.CellTypeEnum.CheckBox
        grd.Column(2).CellType = FlexCell.CellTypeEnum.TextBox
        grd.Column(3).CellType = FlexCell.CellTypeEnum.TextBox
        grd.Column(0).Alignment = FlexCell.AlignmentEnum.LeftCenter

        With grd
            .BorderColor = Color.Chocolate
            .CellBorderColor = Color.Chocolate
            .CellBorderColorFixed = Color.Chocolate
            .BorderStyle = FlexCell.BorderStyleEnum.FixedSingle
            .ExtendLastCol = True
            .BorderColor = Color.Chocolate
            .Rows = 1
            .Cell(0, 0).Text = "Skill"
            .Cell(0, 1).Text = "Has"
            .Cell(0, 2).Text = "Expiry date"
            .Cell(0, 3).Text = "Notes"

            Dim spart As String = get_default("Skills")
            If spart = "" Then spart = "Workplace First Aid|" + "Outdoor First Aid|" + "PHEC|" + "Ambulance Officer|"
            Dim icount As Integer = InStr(spart, "|")
            Dim itemp As Integer = 0
            Dim rowdata As String
            While icount > 0
                itemp = itemp + 1
                If .Rows - 1 < itemp Then .Rows = itemp + 1
                rowdata = sLeft(spart, icount - 1)
                .Cell(itemp, 0).Text = rowdata
                spart = sRight(spart, Len(spart) - icount)
                icount = InStr(spart, "|")
            End While

            If sSDetails(45) <> "" Then
                spart = sSDetails(45)
                icount = InStr(spart, "|")
                While icount > 0
                    rowdata = sLeft(spart, icount - 1)
                    spart = sRight(spart, Len(spart) - icount)
                    icount = InStr(rowdata, "~")
                    If icount > 0 Then
                        For itemp = 1 To .Rows - 1
                            ' Example: "PHEC~next year~refresher booked|" ticks PHEC, puts next
                            ' year under Expiry date and refresher booked under Notes.
                            If .Cell(itemp, 0).Text = sLeft(rowdata, icount - 1) Then
                                .Cell(itemp, 1).Text = "1"
                                rowdata = sRight(rowdata, Len(rowdata) - icount)
                                icount = InStr(rowdata, "~")
                                If icount > 0 Then
                                    .Cell(itemp, 2).Text = sLeft(rowdata, icount - 1)
                                    rowdata = sRight(rowdata, Len(rowdata) - icount)
                                    .Cell(itemp, 3).Text = rowdata
                                End If
                            End If
                        Next
                        icount = InStr(spart, "|")
                    End If
                End While
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds sSDetails(45) from ticked rows. The expiry cell is free text and is stored as
    ''' typed, with no date check.
    ''' </summary>
    Private Sub save_skills()
        Dim itemp As Integer
        Dim spart As String = ""
        For itemp = 1 To grdSkills.Rows - 1
            If Val("" & grdSkills.Cell(itemp, 1).Text) = "1" Then
                spart &= grdSkills.Cell(itemp, 0).Text & "~" & grdSkills.Cell(itemp, 2).Text & "~" & grdSkills.Cell(itemp, 3).Text & "|"
            End If
        Next
        sSDetails(45) = spart
        If txtFamilyname.Text <> "" Then
            Dim wdb As New WDABase
            wdb.save_staff(lStaffrec, "[Skills]")
            wdb.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Clicking Has while it reads 1 clears both expiry and notes. Any click below the header
    ''' saves, and focus loss saves typed text as well.
    ''' </summary>
    Private Sub grdSkills_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles grdSkills.Click
        If sStaffname = "" Then
            MsgBox("Please select a staff member before entering skills")
            Exit Sub
        End If
        Dim irow As Integer = grdSkills.MouseRow
        Dim icol As Integer = grdSkills.MouseCol
        If irow > 0 Then
            If grdSkills.Cell(irow, 0).Text <> "" Then
                If icol = 1 Then
                    If Val("" & grdSkills.Cell(irow, 1).Text) = "1" Then
                        grdSkills.Cell(irow, 2).Text = ""
                        grdSkills.Cell(irow, 3).Text = ""
                    End If
                End If
            End If
            save_skills()
        End If
    End Sub

    Private Sub grdSkills_DoubleClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles grdSkills.DoubleClick
        grdSkills_Click(Sender, e)
    End Sub

    Private Sub grdSkills_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSkills.LostFocus
        save_skills()
    End Sub

    ''' <summary>
    ''' Fills cmbQuals from the configured qualification list, or one fallback name if there is
    ''' none. It then builds an eight-column grid whose rows come only from the stored
    ''' qualifications in sSDetails(61), not from that list.
    ''' </summary>
    Private Sub setup_grdQuals()
        With cmbQuals
            ' Items are cleared first, so running setup again does not duplicate combo entries.
            .Items.Clear()
            Dim spart As String = get_default("Qualifications")
            If spart = "" Then spart = "RLSSNZ Resus|"
            Dim ipos As Integer = InStr(spart, "|")
            Dim itemp As Integer = 0
            Dim rowdata As String
            While ipos > 0

                rowdata = sLeft(spart, ipos - 1)
                .Items.Add(rowdata)

                spart = sRight(spart, Len(spart) - ipos)
                ipos = InStr(spart, "|")
            End While
        End With

        Dim grd As FlexCell.Grid
        grd = grdQuals
        grd.Range(0, 0, grd.Rows - 1, grd.Cols - 1).ClearAll()
        grd.Cols = 8
        grd.AllowUserSort = False
        grd.Column(0).Width = 130
        grd.Column(1).Width = 25
        grd.Column(2).Width = 80
        grd.Column(3).Width = 60
        grd.Column(4).Width = 60
        grd.Column(5).Width = 60
        grd.Column(6).Width = 60
        grd.Column(7).Width = 120
        grd.Column(1).CellType = FlexCell.CellTypeEnum.CheckBox
        grd.Column(2).CellType = FlexCell.CellTypeEnum.TextBox
        grd.Column(3).CellType = FlexCell.CellTypeEnum.TextBox
        grd.Column(4).CellType = FlexCell.CellTypeEnum.TextBox
        grd.Column(5).CellType = FlexCell.CellTypeEnum.TextBox
        grd.Column(6).CellType = FlexCell.CellTypeEnum.TextBox
        grd.Column(7).CellType = FlexCell.CellTypeEnum.TextBox

        grd.Column(0).Alignment = FlexCell.AlignmentEnum.LeftCenter
        With grd
            .BorderColor = Color.Chocolate
            .CellBorderColor = Color.Chocolate
            .CellBorderColorFixed = Color.Chocolate
            .BorderStyle = FlexCell.BorderStyleEnum.FixedSingle
            .ExtendLastCol = True
            .BorderColor = Color.Chocolate
            .Rows = 1
            ' The taller header row leaves room for the two-line captions that are split with
            ' vbCrLf below.
            .Row(0).Height = 40
            .Cell(0, 0).Text = "Qualification"
            .Cell(0, 1).Text = "Has"
            .Cell(0, 2).Text = "Issued" & vbCrLf & "by"
            .Cell(0, 2).WrapText = True
            .Cell(0, 3).Text = "Date" & vbCrLf & "Gained"
            .Cell(0, 3).WrapText = True
            .Cell(0, 4).Text = "Type"
            .Cell(0, 5).Text = "Next" & vbCrLf & "due"
            .Cell(0, 5).WrapText = True
            .Cell(0, 6).Text = "Last" & vbCrLf & "refresher"
            .Cell(0, 6).WrapText = True
            .Cell(0, 7).Text = "Notes"

            ' Each stored record becomes a new row in stored order, ticked or not, since
            ' save_quals writes every row.
            If sSDetails(61) <> "" Then
                Dim spart As String = sSDetails(61)
                Dim itemp As Integer = 0
                ' icount1 tracks the target column. It starts at 1 so the first field after the
                ' name lands in column 2, skipping the Has column.
                Dim icount As Integer = InStr(spart, "|")
                Dim icount1 As Integer
                Dim rowdata As String
                While icount > 0
                    rowdata = sLeft(spart, icount - 1)
                    spart = sRight(spart, Len(spart) - icount)
                    icount1 = 1
                    icount = InStr(rowdata, "~")
                    If icount > 0 Then
                        itemp = itemp + 1
                        ' Grows the grid only when needed, so row itemp exists before its cells
                        ' are written.
                        If .Rows < itemp + 1 Then .Rows = itemp + 1
                        .Cell(itemp, 0).Text = sLeft(rowdata, icount - 1)
                        icount = InStr(rowdata, "~")
                        If icount > 0 Then
                            ' An eighth field, after the notes, is the Has tick. It is taken off
                            ' here, so a row stored without it shows unticked.
                            If UBound(Split(rowdata, "~")) = 7 Then
                                .Cell(itemp, 1).Text = sRight(rowdata, Len(rowdata) - InStrRev(rowdata, "~"))
                                rowdata = sLeft(rowdata, InStrRev(rowdata, "~") - 1)
                            Else
                                .Cell(itemp, 1).Text = "0"
                            End If
                            ' After the name is cut off, the remaining fields fill columns 2
                            ' onward in order. For "CPR~Club~~Level 2~~~due soon~1", Has becomes
                            ' 1, Issued by is Club, Date gained is empty, Type is Level 2, Next
                            ' due and Last refresher are empty, and Notes is due soon.
                            rowdata = sRight(rowdata, Len(rowdata) - icount)
                            icount = InStr(rowdata, "~")
                            While icount > 0
                                icount1 = icount1 + 1
                                .Cell(itemp, icount1).Text = sLeft(rowdata, icount - 1)
                                rowdata = sRight(rowdata, Len(rowdata) - icount)
                                icount = InStr(rowdata, "~")
                            End While
                            ' The text after the last ~ goes in the next column, which for a full
                            ' record is Notes in column 7.
                            icount1 = icount1 + 1
                            .Cell(itemp, icount1).Text = rowdata
                        End If
                        icount = InStr(spart, "|")
                    End If

                End While
            End If

        End With
    End Sub

    ''' <summary>
    ''' Replaces sSDetails(61) with one record per grid row, in row order, so a removed row is gone
    ''' after this save. The database write still needs a family name.
    ''' </summary>
    Private Sub save_quals()
        Dim itemp As Integer
        Dim spart As String = ""
        For itemp = 1 To grdQuals.Rows - 1
            ' Every row is written, ticked or not, as name~issued by~date gained~type~next
            ' due~last refresher~notes~has|, for example "Resus~Club~~Level 1~~~renew~1|". The
            ' Has tick comes last, so the printed list, which reads the first seven, is unchanged.
            spart &= grdQuals.Cell(itemp, 0).Text & "~" & grdQuals.Cell(itemp, 2).Text & "~" & grdQuals.Cell(itemp, 3).Text & "~" & grdQuals.Cell(itemp, 4).Text & "~" & grdQuals.Cell(itemp, 5).Text & "~" & grdQuals.Cell(itemp, 6).Text & "~" & grdQuals.Cell(itemp, 7).Text & "~" & grdQuals.Cell(itemp, 1).Text & "|"
        Next
        sSDetails(61) = spart
        If txtFamilyname.Text <> "" Then
            Dim wdb As New WDABase
            wdb.save_staff(lStaffrec, "[Qualifications]")
            wdb.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Clicking Has while it reads 1 clears only Issued by and Date gained; type, due dates and
    ''' notes stay. Any click below the header saves all rows.
    ''' </summary>
    Private Sub grdQuals_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles grdQuals.Click
        If sStaffname = "" Then
            MsgBox("Please select a staff member before entering qualifications")
            Exit Sub
        End If
        Dim irow As Integer = grdQuals.MouseRow
        Dim icol As Integer = grdQuals.MouseCol
        If irow > 0 Then
            If grdQuals.Cell(irow, 0).Text <> "" Then
                If icol = 1 Then
                    If Val("" & grdQuals.Cell(irow, 1).Text) = "1" Then
                        grdQuals.Cell(irow, 2).Text = ""
                        grdQuals.Cell(irow, 3).Text = ""
                    End If
                End If
            End If
            save_quals()
        End If
    End Sub

    Private Sub grdQuals_DoubleClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles grdQuals.DoubleClick
        grdQuals_Click(Sender, e)
    End Sub

    ''' <summary>
    ''' Saving on focus loss stores text typed into the qualification columns.
    ''' </summary>
    Private Sub grdQuals_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdQuals.LostFocus
        save_quals()
    End Sub

#Region "Combo selections"

    ''' <summary>
    ''' Adds the picked qualification as a new row with an empty Has cell, unless a row with exactly
    ''' that name already exists, and then saves. Picking a name already in the grid changes
    ''' nothing.
    ''' </summary>
    Private Sub cmbQuals_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbQuals.SelectedIndexChanged
        Dim bfound As Boolean = False
        Dim itemp As Integer
        Dim sValue As String = cmbQuals.Text
        For itemp = 1 To grdQuals.Rows - 1
            If grdQuals.Cell(itemp, 0).Text = sValue Then
                bfound = True
                Exit For
            End If
        Next
        If bfound = False Then
            grdQuals.Rows = grdQuals.Rows + 1
            grdQuals.Cell(grdQuals.Rows - 1, 0).Text = sValue
            save_quals()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' A right-click on a data row asks for confirmation, then deletes the row and saves, so the
    ''' qualification is dropped from sSDetails(61).
    ''' </summary>
    Private Sub grdQuals_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdQuals.MouseClick
        Dim irow As Integer = grdQuals.MouseRow
        If irow > 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' MsgBox returns a MsgBoxResult, and Option Strict Off lets it be held in an
                ' Integer and compared with MsgBoxResult.Yes.
                Dim g As Integer = MsgBox("Remove " & grdQuals.Cell(irow, 0).Text & "?", MsgBoxStyle.YesNo)
                If g = MsgBoxResult.Yes Then
                    grdQuals.RemoveItem(irow)
                    save_quals()
                End If
            End If
        End If
    End Sub


End Class

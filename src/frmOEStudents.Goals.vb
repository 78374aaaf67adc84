' Shows and edits a student's goals in three grids, where each row is either a goal or one of its
' benchmarks, and each benchmark carries an attained tick image. display_goals reads the stored
' goals string from sDetails(89), or a default when that is empty. It resets the grids through
' setup_grdgoals, parses the string into rows, then fills the two notes boxes from sDetails(90)
' and sDetails(91). Clicks on any grid either toggle a tick or open frmOEAddgoal to delete or add
' rows, and each change is written back at once through save_student_goals. The negatives box is
' saved on leaving focus when its text differs from the snapshot kept in sdatain.
Partial Public Class frmOEStudents
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parses the goals string into the three grids. Chr(241) splits the string into sections: the
    ''' first fills grdIndividual, the second grdWithin, and whatever remains fills grdWithout.
    ''' Within a section each goal record ends with "~", and within a record each field ends with
    ''' "|". The first field is the goal text and each later field is a benchmark whose last
    ''' character, when 0 or 1, is the attained flag. For example, "Read daily|Finish book1|Log
    ''' pages0|~" gives a goal row, then a ticked "Benchmark 1 : Finish book" and an unticked
    ''' "Benchmark 2 : Log pages".
    ''' </summary>
    Private Sub display_goals()
        Dim I As Integer
        Dim J As Integer
        Dim k As Integer
        Dim segment As String
        Dim work As String
        Dim benchmark As String
        ' An empty saved value falls back to whatever get_default returns for "Student goals", so
        ' only an empty default reaches the early exit below.
        Dim teststr As String = sDetails(89)
        If teststr = "" Then
            teststr = get_default("Student goals")
        End If
        segment = ""
        work = ""
        benchmark = ""
        ' The grids must be reset before parsing: this clears the old rows and registers the
        ' "Checked" and "Unchecked" images that SetImage looks up by key below.
        setup_grdgoals()
        ' Exiting here still fills the two notes boxes first, since they are otherwise only filled
        ' after parsing.
        If teststr = "" Then
            txtNegatives.Text = sDetails(90)
            txtTcomment.Text = sDetails(91)
            Exit Sub
        End If
        ' Cuts off the first section. When the string has no Chr(241), segment stays empty, so
        ' grdIndividual gets no rows. The second search also fails, so the whole string lands in
        ' grdWithout.
        J = InStr(teststr, Chr(241))
        If J > 0 Then
            segment = sLeft(teststr, J - 1)
            teststr = sRight(teststr, Len(teststr) - J)
        End If
        With grdIndividual
            ' Only the header row is kept. k counts data rows across all records of this section,
            ' so each shown field grows the grid by one row, written at index k.
            .Rows = 1
            k = 0
            ' Each pass takes one record up to its "~" and removes it, with the "~", from segment.
            ' Text after the last "~" in a section is never shown.
            J = InStr(segment, "~")
            While J > 0
                work = sLeft(segment, J - 1)
                segment = sRight(segment, Len(segment) - J)
                I = -1
                J = InStr(work, "|")
                ' A field is shown only when a "|" ends it, so a record with no "|" adds no rows,
                ' and text after the last "|" is dropped.
                While J > 0
                    k = k + 1
                    .Rows = k + 1
                    I = I + 1
                    If I = 0 Then
                        .Cell(k, 1).Text = sLeft(work, J - 1)
                    Else
                        benchmark = sLeft(work, J - 1)
                        ' The flag character is removed from the visible text. A benchmark with no
                        ' flag is shown whole, but one whose own text ends in 0 or 1 loses that
                        ' character.
                        If sRight(benchmark, 1) = "0" Or sRight(benchmark, 1) = "1" Then
                            .Cell(k, 1).Text = "   Benchmark " & I.ToString & " : " & sLeft(benchmark, Len(benchmark) - 1)
                        Else
                            .Cell(k, 1).Text = "   Benchmark " & I.ToString & " : " & benchmark
                        End If
                        ' Removes the benchmark and its "|" from work. The "~" search that follows
                        ' finds nothing, because records were already cut at "~", so J becomes 0.
                        work = sRight(work, Len(work) - J)
                        J = InStr(work, "~")
                        ' Flag "1" shows the ticked image; "0" or no flag shows the unticked one.
                        If sRight(benchmark, 1) = "1" Then
                            .Cell(k, 2).SetImage("Checked")
                        Else
                            .Cell(k, 2).SetImage("Unchecked")
                        End If
                    End If
                    ' For the goal field, J still points at its "|", so this removes the goal
                    ' text. For a benchmark, J is 0 here, so work stays as already trimmed above.
                    work = sRight(work, Len(work) - J)
                    J = InStr(work, "|")
                End While
                J = InStr(segment, "~")
            End While
        End With
        ' Takes the second section for grdWithin, parsed the same way. If no second Chr(241) is
        ' found, segment is not reassigned and keeps whatever the first loop left after its last
        ' "~".
        J = InStr(teststr, Chr(241))
        If J > 0 Then
            segment = sLeft(teststr, J - 1)
            teststr = sRight(teststr, Len(teststr) - J)
        End If
        With grdWithin
            .Rows = 1
            k = 0
            J = InStr(segment, "~")
            While J > 0
                work = sLeft(segment, J - 1)
                segment = sRight(segment, Len(segment) - J)
                I = -1
                J = InStr(work, "|")
                While J > 0
                    k = k + 1
                    .Rows = k + 1
                    I = I + 1
                    If I = 0 Then
                        .Cell(k, 1).Text = sLeft(work, J - 1)
                    Else
                        benchmark = sLeft(work, J - 1)
                        If sRight(benchmark, 1) = "0" Or sRight(benchmark, 1) = "1" Then
                            .Cell(k, 1).Text = "   Benchmark " & I.ToString & " : " & sLeft(benchmark, Len(benchmark) - 1)
                        Else
                            .Cell(k, 1).Text = "   Benchmark " & I.ToString & " : " & benchmark
                        End If
                        work = sRight(work, Len(work) - J)
                        J = InStr(work, "~")
                        If sRight(benchmark, 1) = "1" Then
                            .Cell(k, 2).SetImage("Checked")
                        Else
                            .Cell(k, 2).SetImage("Unchecked")
                        End If
                    End If
                    work = sRight(work, Len(work) - J)
                    J = InStr(work, "|")
                End While
                J = InStr(segment, "~")
            End While
        End With
        ' Everything left in teststr goes to grdWithout, with no Chr(241) needed after it. If a
        ' delimiter was missing, this is the whole remainder.
        segment = teststr
        With grdWithout
            .Rows = 1
            k = 0
            J = InStr(segment, "~")
            While J > 0
                work = sLeft(segment, J - 1)
                segment = sRight(segment, Len(segment) - J)
                I = -1
                J = InStr(work, "|")
                While J > 0
                    k = k + 1
                    .Rows = k + 1
                    I = I + 1
                    If I = 0 Then
                        .Cell(k, 1).Text = sLeft(work, J - 1)
                    Else
                        benchmark = sLeft(work, J - 1)
                        If sRight(benchmark, 1) = "0" Or sRight(benchmark, 1) = "1" Then
                            .Cell(k, 1).Text = "   Benchmark " & I.ToString & " : " & sLeft(benchmark, Len(benchmark) - 1)
                        Else
                            .Cell(k, 1).Text = "   Benchmark " & I.ToString & " : " & benchmark
                        End If
                        work = sRight(work, Len(work) - J)
                        J = InStr(work, "~")
                        If sRight(benchmark, 1) = "1" Then
                            .Cell(k, 2).SetImage("Checked")
                        Else
                            .Cell(k, 2).SetImage("Unchecked")
                        End If
                    End If
                    work = sRight(work, Len(work) - J)
                    J = InStr(work, "|")
                End While
                J = InStr(segment, "~")
            End While
        End With
        ' Both notes come from their own sDetails slots, not from the goals string.
        txtNegatives.Text = sDetails(90)
        txtTcomment.Text = sDetails(91)
    End Sub
    ''' <summary>
    ''' Gives all three grids the same layout: a hidden column 0, the text in column 1, the tick in
    ''' column 2, and one header row. The click handlers rely on those column numbers.
    ''' </summary>
    Private Sub setup_grdgoals()
        With grdIndividual
            ' The clear uses the grid's current size, so it runs before Cols and Rows change. It
            ' also wipes the header row, which is why the header text is written again below.
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 3
            ' Sorting stays off because each benchmark belongs to the goal row above it. The
            ' delete and insert logic in the click handlers depends on that row order.
            .AllowUserSort = False
            .Column(0).Width = 0
            .Column(1).Width = 250
            .Column(2).Width = 60
            .Column(1).CellType = FlexCell.CellTypeEnum.TextBox
            .Cell(0, 1).Text = "Goal"
            .Cell(0, 2).Text = "Attained"
            .BorderColor = Color.Chocolate
            .CellBorderColor = Color.Chocolate
            .CellBorderColorFixed = Color.Chocolate
            .BorderStyle = FlexCell.BorderStyleEnum.Fixed3D
            .BorderColor = Color.Chocolate
            ' Only the header row remains; display_goals adds the data rows afterwards.
            .Rows = 1
            ' Clearing before adding keeps exactly one "Checked" and one "Unchecked" image on
            ' every call, even when the grids are set up again.
            .Images.Clear()
            .Images.Add(PictureBox3.Image, "Checked")
            .Images.Add(PictureBox4.Image, "Unchecked")
        End With
        With grdWithin
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 3
            .AllowUserSort = False
            .Column(0).Width = 0
            .Column(1).Width = 250
            .Column(2).Width = 60
            .Column(1).CellType = FlexCell.CellTypeEnum.TextBox
            .Cell(0, 1).Text = "Goal"
            .Cell(0, 2).Text = "Attained"
            .BorderColor = Color.Chocolate
            .CellBorderColor = Color.Chocolate
            .CellBorderColorFixed = Color.Chocolate
            .BorderStyle = FlexCell.BorderStyleEnum.Fixed3D
            .BorderColor = Color.Chocolate
            .Rows = 1
            .Images.Clear()
            .Images.Add(PictureBox3.Image, "Checked")
            .Images.Add(PictureBox4.Image, "Unchecked")
        End With
        With grdWithout
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 3
            .AllowUserSort = False
            .Column(0).Width = 0
            .Column(1).Width = 250
            .Column(2).Width = 60
            .Column(1).CellType = FlexCell.CellTypeEnum.TextBox
            .Cell(0, 1).Text = "Goal"
            .Cell(0, 2).Text = "Attained"
            .BorderColor = Color.Chocolate
            .CellBorderColor = Color.Chocolate
            .CellBorderColorFixed = Color.Chocolate
            .BorderStyle = FlexCell.BorderStyleEnum.Fixed3D
            .BorderColor = Color.Chocolate
            .Rows = 1
            .Images.Clear()
            .Images.Add(PictureBox3.Image, "Checked")
            .Images.Add(PictureBox4.Image, "Unchecked")
        End With
    End Sub
    ''' <summary>
    ''' Left empty; sorting is already switched off in setup_grdgoals.
    ''' </summary>
    Private Sub grdIndividual_BeforeUserSort(ByVal Sender As Object, ByVal e As FlexCell.Grid.BeforeUserSortEventArgs) Handles grdIndividual.BeforeUserSort

    End Sub
    ''' <summary>
    ''' A left-click on column 2 of a benchmark row flips its tick. A right-click on column 1 opens
    ''' frmOEAddgoal to delete the clicked row or add rows. Row 0 is the header and is ignored. Each
    ''' completed change is saved immediately through save_student_goals.
    ''' </summary>
    Private Sub grdIndividual_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdIndividual.MouseClick
        Dim currentrow As Integer
        Dim currentcol As Integer
        Dim bGo As Boolean
        Dim I As Integer
        Dim J As Integer
        Dim k As Integer
        Dim savebenchmark As String

        currentrow = grdIndividual.MouseRow
        currentcol = grdIndividual.MouseCol
        If currentrow > 0 And currentcol = 2 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' Rows are told apart only by the word "Benchmark" in their text. A goal's tick
                ' cell therefore does nothing, while a goal whose own text contains "Benchmark" is
                ' treated as a benchmark.
                If InStr(grdIndividual.Cell(currentrow, 1).Text, "Benchmark") > 0 Then
                    ' Toggles by image key. Any key other than "Checked", including none at all on
                    ' rows added by the dialog, becomes "Checked".
                    If grdIndividual.Cell(currentrow, 2).ImageKey = "Checked" Then
                        grdIndividual.Cell(currentrow, 2).SetImage("Unchecked")
                    Else
                        grdIndividual.Cell(currentrow, 2).SetImage("Checked")
                    End If
                    save_student_goals()
                End If
            End If
        ElseIf currentrow > 0 And currentcol = 1 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                If InStr(grdIndividual.Cell(currentrow, 1).Text, "Benchmark") > 0 Then
                    frmOEAddgoal.bBenchmark = True
                    savebenchmark = grdIndividual.Cell(currentrow, 1).Text
                    ' Strips the "   Benchmark N : " label so the dialog gets only the benchmark
                    ' text. For "   Benchmark 2 : Log pages", the first ":" is at position 16 and
                    ' the length is 26, so 26 - 16 - 1 = 9 characters remain: "Log pages". The
                    ' extra 1 drops the space after the colon.
                    I = InStr(savebenchmark, ":")
                    If I > 0 Then
                        savebenchmark = sRight(savebenchmark, Len(savebenchmark) - I - 1)
                    End If
                    frmOEAddgoal.sText = savebenchmark
                Else
                    frmOEAddgoal.bBenchmark = False
                    frmOEAddgoal.sText = grdIndividual.Cell(currentrow, 1).Text
                End If
                ' The dialog fields are set before setup and ShowDialog. ShowDialog is modal, so
                ' the result fields below are read only after the user closes the dialog.
                frmOEAddgoal.setup()
                frmOEAddgoal.ShowDialog()
                If Not frmOEAddgoal.bCancelled Then
                    ' Results are tested in a fixed order: delete first, then a new goal, then a
                    ' new benchmark. At most one branch runs.
                    If frmOEAddgoal.bDelete Then
                        savebenchmark = grdIndividual.Cell(currentrow, 1).Text
                        I = InStr(savebenchmark, "Benchmark")
                        ' A benchmark row is removed on its own.
                        If I > 0 Then
                            grdIndividual.RemoveItem(currentrow)
                        Else
                            ' Removing a goal also removes the benchmark rows under it. After each
                            ' RemoveItem, the next row slides up to currentrow, so the loop keeps
                            ' deleting at the same index until it meets a non-benchmark row or the
                            ' grid ends. For example, with a goal at 3, benchmarks at 4 and 5 and
                            ' a goal at 6, it deletes at 3 three times and stops on the former row
                            ' 6.
                            bGo = False
                            grdIndividual.RemoveItem(currentrow)
                            While Not bGo AndAlso currentrow < grdIndividual.Rows
                                ' Marks the last row so the loop ends after handling it.
                                If currentrow = grdIndividual.Rows - 1 Then
                                    bGo = True
                                End If
                                If InStr(grdIndividual.Cell(currentrow, 1).Text, "Benchmark") > 0 Then
                                    grdIndividual.RemoveItem(currentrow)
                                Else
                                    bGo = True
                                End If
                            End While
                        End If
                        save_student_goals()
                    ElseIf frmOEAddgoal.txtNewgoal.Text <> "" Then
                        ' The new goal and up to three benchmarks are appended at the bottom,
                        ' whichever row was clicked. Empty boxes are skipped but numbers follow
                        ' the box, so filling boxes 1 and 3 gives "Benchmark 1" and "Benchmark 3".
                        ' None of these rows gets a tick image.
                        With grdIndividual
                            .Rows = .Rows + 1
                            .Cell(.Rows - 1, 1).Text = frmOEAddgoal.txtNewgoal.Text
                            If frmOEAddgoal.txtNewbenchmark1.Text <> "" Then
                                .Rows = .Rows + 1
                                .Cell(.Rows - 1, 1).Text = "   Benchmark 1 : " & frmOEAddgoal.txtNewbenchmark1.Text
                            End If
                            If frmOEAddgoal.txtNewbenchmark2.Text <> "" Then
                                .Rows = .Rows + 1
                                .Cell(.Rows - 1, 1).Text = "   Benchmark 2 : " & frmOEAddgoal.txtNewbenchmark2.Text
                            End If
                            If frmOEAddgoal.txtNewbenchmark3.Text <> "" Then
                                .Rows = .Rows + 1
                                .Cell(.Rows - 1, 1).Text = "   Benchmark 3 : " & frmOEAddgoal.txtNewbenchmark3.Text
                            End If
                            save_student_goals()
                        End With
                    ElseIf frmOEAddgoal.txtNewbenchmark.Text <> "" Then
                        ' A new benchmark goes at the end of the clicked row's group. The search
                        ' finds the first later row without "Benchmark", which is the next goal,
                        ' and the new row is inserted before it. With a goal at 3, benchmarks at 4
                        ' and 5 and a goal at 6, J is 6. J stays 0 when the group runs to the last
                        ' row, and then a row is appended instead.
                        J = 0
                        For I = currentrow + 1 To grdIndividual.Rows - 1
                            If InStr(grdIndividual.Cell(I, 1).Text, "Benchmark") = 0 Then
                                J = I
                                Exit For
                            End If
                        Next
                        If J > 0 Then
                            grdIndividual.InsertRow(J, 1)
                            ' Benchmarks added this way carry no number in their label.
                            grdIndividual.Cell(J, 1).Text = "   Benchmark : " & frmOEAddgoal.txtNewbenchmark.Text
                        Else
                            grdIndividual.Rows = grdIndividual.Rows + 1
                            grdIndividual.Cell(grdIndividual.Rows - 1, 1).Text = "   Benchmark : " & frmOEAddgoal.txtNewbenchmark.Text
                        End If
                        save_student_goals()
                    End If
                End If
                ' Runs whether or not the dialog was cancelled. Once the default instance is
                ' disposed, the next use of frmOEAddgoal creates a new one, so no field or box
                ' value carries over to the next edit.
                frmOEAddgoal.Close()
                frmOEAddgoal.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows the same steps as grdIndividual_MouseClick, but on grdWithin.
    ''' </summary>
    Private Sub grdWithin_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdWithin.MouseClick
        Dim currentrow As Integer
        Dim currentcol As Integer
        Dim bGo As Boolean
        Dim I As Integer
        Dim J As Integer
        Dim k As Integer
        Dim savebenchmark As String

        currentrow = grdWithin.MouseRow
        currentcol = grdWithin.MouseCol
        If currentrow > 0 And currentcol = 2 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' Only benchmark rows toggle, and each toggle is saved at once.
                If InStr(grdWithin.Cell(currentrow, 1).Text, "Benchmark") > 0 Then
                    If grdWithin.Cell(currentrow, 2).ImageKey = "Checked" Then
                        grdWithin.Cell(currentrow, 2).SetImage("Unchecked")
                    Else
                        grdWithin.Cell(currentrow, 2).SetImage("Checked")
                    End If
                    save_student_goals()
                End If
            End If
        ElseIf currentrow > 0 And currentcol = 1 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                If InStr(grdWithin.Cell(currentrow, 1).Text, "Benchmark") > 0 Then
                    frmOEAddgoal.bBenchmark = True
                    savebenchmark = grdWithin.Cell(currentrow, 1).Text
                    ' Same label strip: the first ":" plus the space after it are removed.
                    I = InStr(savebenchmark, ":")
                    If I > 0 Then
                        savebenchmark = sRight(savebenchmark, Len(savebenchmark) - I - 1)
                    End If
                    frmOEAddgoal.sText = savebenchmark
                Else
                    frmOEAddgoal.bBenchmark = False
                    frmOEAddgoal.sText = grdWithin.Cell(currentrow, 1).Text
                End If
                frmOEAddgoal.setup()
                frmOEAddgoal.ShowDialog()
                If Not frmOEAddgoal.bCancelled Then
                    If frmOEAddgoal.bDelete Then
                        savebenchmark = grdWithin.Cell(currentrow, 1).Text
                        I = InStr(savebenchmark, "Benchmark")
                        If I > 0 Then
                            grdWithin.RemoveItem(currentrow)
                        Else
                            ' After the goal is removed, its benchmark rows slide up to currentrow
                            ' and are deleted there until the next goal or the end of the grid.
                            bGo = False
                            grdWithin.RemoveItem(currentrow)
                            While Not bGo AndAlso currentrow < grdWithin.Rows
                                If currentrow = grdWithin.Rows - 1 Then
                                    bGo = True
                                End If
                                If InStr(grdWithin.Cell(currentrow, 1).Text, "Benchmark") > 0 Then
                                    grdWithin.RemoveItem(currentrow)
                                Else
                                    bGo = True
                                End If
                            End While
                        End If
                        save_student_goals()
                    ElseIf frmOEAddgoal.txtNewgoal.Text <> "" Then
                        With grdWithin
                            .Rows = .Rows + 1
                            .Cell(.Rows - 1, 1).Text = frmOEAddgoal.txtNewgoal.Text
                            If frmOEAddgoal.txtNewbenchmark1.Text <> "" Then
                                .Rows = .Rows + 1
                                .Cell(.Rows - 1, 1).Text = "   Benchmark 1 : " & frmOEAddgoal.txtNewbenchmark1.Text
                            End If
                            If frmOEAddgoal.txtNewbenchmark2.Text <> "" Then
                                .Rows = .Rows + 1
                                .Cell(.Rows - 1, 1).Text = "   Benchmark 2 : " & frmOEAddgoal.txtNewbenchmark2.Text
                            End If
                            If frmOEAddgoal.txtNewbenchmark3.Text <> "" Then
                                .Rows = .Rows + 1
                                .Cell(.Rows - 1, 1).Text = "   Benchmark 3 : " & frmOEAddgoal.txtNewbenchmark3.Text
                            End If
                            save_student_goals()
                        End With
                    ElseIf frmOEAddgoal.txtNewbenchmark.Text <> "" Then
                        ' The insert point is the next goal after the clicked row; with none, the
                        ' benchmark is appended.
                        J = 0
                        For I = currentrow + 1 To grdWithin.Rows - 1
                            If InStr(grdWithin.Cell(I, 1).Text, "Benchmark") = 0 Then
                                J = I
                                Exit For
                            End If
                        Next
                        If J > 0 Then
                            grdWithin.InsertRow(J, 1)
                            grdWithin.Cell(J, 1).Text = "   Benchmark : " & frmOEAddgoal.txtNewbenchmark.Text
                        Else
                            grdWithin.Rows = grdWithin.Rows + 1
                            grdWithin.Cell(grdWithin.Rows - 1, 1).Text = "   Benchmark : " & frmOEAddgoal.txtNewbenchmark.Text
                        End If
                        save_student_goals()
                    End If
                End If
                frmOEAddgoal.Close()
                frmOEAddgoal.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows the same steps as grdIndividual_MouseClick, but on grdWithout.
    ''' </summary>
    Private Sub grdWithout_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdWithout.MouseClick
        Dim currentrow As Integer
        Dim currentcol As Integer
        Dim bGo As Boolean
        Dim I As Integer
        Dim J As Integer
        Dim k As Integer
        Dim savebenchmark As String

        currentrow = grdWithout.MouseRow
        currentcol = grdWithout.MouseCol
        If currentrow > 0 And currentcol = 2 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
                If InStr(grdWithout.Cell(currentrow, 1).Text, "Benchmark") > 0 Then
                    If grdWithout.Cell(currentrow, 2).ImageKey = "Checked" Then
                        grdWithout.Cell(currentrow, 2).SetImage("Unchecked")
                    Else
                        grdWithout.Cell(currentrow, 2).SetImage("Checked")
                    End If
                    save_student_goals()
                End If
            End If
        ElseIf currentrow > 0 And currentcol = 1 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                If InStr(grdWithout.Cell(currentrow, 1).Text, "Benchmark") > 0 Then
                    frmOEAddgoal.bBenchmark = True
                    savebenchmark = grdWithout.Cell(currentrow, 1).Text
                    ' Passes the dialog only the text after "Benchmark N : ".
                    I = InStr(savebenchmark, ":")
                    If I > 0 Then
                        savebenchmark = sRight(savebenchmark, Len(savebenchmark) - I - 1)
                    End If
                    frmOEAddgoal.sText = savebenchmark
                Else
                    frmOEAddgoal.bBenchmark = False
                    frmOEAddgoal.sText = grdWithout.Cell(currentrow, 1).Text
                End If
                frmOEAddgoal.setup()
                frmOEAddgoal.ShowDialog()
                If Not frmOEAddgoal.bCancelled Then
                    If frmOEAddgoal.bDelete Then
                        savebenchmark = grdWithout.Cell(currentrow, 1).Text
                        I = InStr(savebenchmark, "Benchmark")
                        If I > 0 Then
                            grdWithout.RemoveItem(currentrow)
                        Else
                            ' Deletes the goal together with each benchmark row directly below it.
                            bGo = False
                            grdWithout.RemoveItem(currentrow)
                            While Not bGo AndAlso currentrow < grdWithout.Rows
                                If currentrow = grdWithout.Rows - 1 Then
                                    bGo = True
                                End If
                                If InStr(grdWithout.Cell(currentrow, 1).Text, "Benchmark") > 0 Then
                                    grdWithout.RemoveItem(currentrow)
                                Else
                                    bGo = True
                                End If
                            End While
                        End If
                        save_student_goals()
                    ElseIf frmOEAddgoal.txtNewgoal.Text <> "" Then
                        With grdWithout
                            .Rows = .Rows + 1
                            .Cell(.Rows - 1, 1).Text = frmOEAddgoal.txtNewgoal.Text
                            If frmOEAddgoal.txtNewbenchmark1.Text <> "" Then
                                .Rows = .Rows + 1
                                .Cell(.Rows - 1, 1).Text = "   Benchmark 1 : " & frmOEAddgoal.txtNewbenchmark1.Text
                            End If
                            If frmOEAddgoal.txtNewbenchmark2.Text <> "" Then
                                .Rows = .Rows + 1
                                .Cell(.Rows - 1, 1).Text = "   Benchmark 2 : " & frmOEAddgoal.txtNewbenchmark2.Text
                            End If
                            If frmOEAddgoal.txtNewbenchmark3.Text <> "" Then
                                .Rows = .Rows + 1
                                .Cell(.Rows - 1, 1).Text = "   Benchmark 3 : " & frmOEAddgoal.txtNewbenchmark3.Text
                            End If
                            save_student_goals()
                        End With
                    ElseIf frmOEAddgoal.txtNewbenchmark.Text <> "" Then
                        J = 0
                        ' Searches for the next goal row so the new benchmark lands as the last
                        ' member of the clicked group.
                        For I = currentrow + 1 To grdWithout.Rows - 1
                            If InStr(grdWithout.Cell(I, 1).Text, "Benchmark") = 0 Then
                                J = I
                                Exit For
                            End If
                        Next
                        If J > 0 Then
                            grdWithout.InsertRow(J, 1)
                            grdWithout.Cell(J, 1).Text = "   Benchmark : " & frmOEAddgoal.txtNewbenchmark.Text
                        Else
                            grdWithout.Rows = grdWithout.Rows + 1
                            grdWithout.Cell(grdWithout.Rows - 1, 1).Text = "   Benchmark : " & frmOEAddgoal.txtNewbenchmark.Text
                        End If
                        save_student_goals()
                    End If
                End If
                frmOEAddgoal.Close()
                frmOEAddgoal.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a snapshot of the text on entry. sdatain is shared with other boxes, but only the
    ''' focused box sets it, so the check on leaving compares against this box's own starting value.
    ''' </summary>
    Private Sub txtNegatives_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNegatives.GotFocus
        sdatain = txtNegatives.Text
    End Sub

    Private Sub txtNegatives_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNegatives.LostFocus
        ' Saves only when the text changed, a family name is filled in and the student record
        ' number is above zero. Otherwise sDetails(90) keeps its old value, though the box still
        ' shows the edit.
        If sdatain <> txtNegatives.Text And txtFamilyname.Text <> "" And lStudentrec > 0 Then
            ' sDetails(90) is set first, so it already holds the new text when save_student runs
            ' for the "[Negatives]" field.
            sDetails(90) = txtNegatives.Text
            ' A WDABase object is created for this one save and disposed straight after.
            With New WDABase
                .save_student(lStudentrec, "[Negatives]")
                .Dispose()
            End With
        End If
    End Sub

    Private Sub txtTcomment_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTcomment.GotFocus
        ' Takes the same kind of snapshot in sdatain as txtNegatives does.
        sdatain = txtTcomment.Text
    End Sub

End Class

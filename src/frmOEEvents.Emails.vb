' This part of the event form works the email tab, the SAPS grid, stepping between events,
' removing pupils from an event and printing approval documents. cmdEmails_Click checks that an
' event and a school email address exist, then display_emails fills three grids: students and
' helpers, staff and adults, and outside contacts. It takes names from other controls on the form
' and looks up addresses through WDABase queries. A row counts as chosen when its background is
' LightSkyBlue; the click and select-all handlers set that colour, and cmdEmaildialogue reads it
' back to build the Bcc list for frmOESendemail. The print handlers set the shared sDocument code
' and build output into cpd1, showing Panel41 while they run.
Partial Public Class frmOEEvents
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Packs the rows of grdSelsaps into one string in sEDetails(17). Each field is followed by
    ''' "|", except the last field of a row, which is followed by "~". Rows whose column 1 is empty
    ''' are left out. The loop starts at 1, so header row 0 is never packed.
    ''' </summary>
    Private Sub save_chosen_saps()
        Dim iGridRow As Integer
        Dim sResult As String
        With grdSelsaps
            sResult = ""
            For iGridRow = 1 To .Rows - 1
                If .Cell(iGridRow, 1).Text <> "" Then
                    ' A row holding A, B, C, D, E and F in columns 1 to 6 adds "A|B|C|D|E|F~", so
                    ' two filled rows give "A|B|C|D|E|F~G|H|I|J|K|L~".
                    sResult = sResult & .Cell(iGridRow, 1).Text & "|" & .Cell(iGridRow, 2).Text & "|" & _
                        .Cell(iGridRow, 3).Text & "|" & .Cell(iGridRow, 4).Text & "|" & .Cell(iGridRow, 5).Text _
                        & "|" & .Cell(iGridRow, 6).Text & "~"
                End If
            Next iGridRow
            sEDetails(17) = sResult
            ' The packed string is always kept in sEDetails(17), but it is written through
            ' save_event only when the event has a title. An untitled event keeps the value in
            ' memory only.
            If txtTitle.Text <> "" Then
                Dim DB12 As New WDABase
                DB12.save_event(lEventrec, "[SAPS]")
                DB12.Dispose()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Saving whenever focus leaves the grid keeps sEDetails(17) and the stored event in step with
    ''' the latest edits.
    ''' </summary>
    Private Sub grdselsaps_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSelsaps.Leave
        save_chosen_saps()
    End Sub
    Private Sub grdselsaps_LeaveCell(ByVal Sender As Object, ByVal e As FlexCell.Grid.LeaveCellEventArgs) Handles grdSelsaps.LeaveCell
        With grdSelsaps
            ' Wrapping the cell just left, then auto-fitting its row, makes the row grow to show
            ' long entries instead of cutting them off.
            .Cell(e.Row, e.Col).WrapText = True
            .Row(e.Row).AutoFit()
        End With
    End Sub
    Private Sub Label185_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label185.Click

    End Sub

    ''' <summary>
    ''' Opens the email tab for the current event. A negative lEventrec means no event is chosen,
    ''' and the handler stops before changing any buttons or tabs.
    ''' </summary>
    Private Sub cmdEmails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEmails.Click
        Dim sSchoolEmail As String
        If lEventrec < 0 Then
            MsgBox("Please specify an event before selecting this option")
            Exit Sub
        End If
        ' clear_buttons runs before the highlight is set, so only this button shows the blue
        ' highlight colour.
        clear_buttons()
        cmdEmails.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdEmails.ForeColor = Color.White
        TabControl1.SelectedIndex = 10
        lblTop.Text = "Sending emails relating to " & sEventname
        sSchoolEmail = get_default("School email address")
        ' Without a configured school address the tab is already selected but left unfilled,
        ' because display_emails is never reached.
        If sSchoolEmail = "" Then
            MsgBox("Before you can use this utility you must visit Configuration and specify your school's email address")
            Exit Sub
        End If
        display_emails()
    End Sub

    ''' <summary>
    ''' Rebuilds the three email grids from scratch each time. Each grid ends up with a hidden key
    ''' or name in column 0, a display name in column 1 and an address in column 2. Missing
    ''' addresses stay blank, and the selection handlers use a blank address to refuse selection.
    ''' </summary>
    Private Sub display_emails()
        Dim rs As DataTable
        Dim iRow, iGridRow, iPoint As Integer
        Dim sName, sSurname, sInput, sNewContact As String
        Dim DB12 As WDABase
        With grdSTEmails
            ' ClearAll also removes any LightSkyBlue selection colour left from an earlier visit,
            ' so every row starts unselected.
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Rows = 1
            .Cols = 3
            ' Column 0 has zero width. For students it holds the SMS Number used as the lookup key
            ' without showing it.
            .Column(0).Width = 0
            .Column(1).Width = 120
            .Column(2).Width = 120
            .Cell(0, 1).Text = "Name"
            .Cell(0, 2).Text = "Email"
        End With
        With grdADEmails
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Rows = 1
            .Cols = 3
            .Column(0).Width = 0
            .Column(1).Width = 120
            .Column(2).Width = 120
            .Cell(0, 1).Text = "Name"
            .Cell(0, 2).Text = "Email"
        End With
        With grdCOEmails
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Rows = 1
            .Cols = 3
            .Column(0).Width = 0
            .Column(1).Width = 120
            .Column(2).Width = 120
            .Cell(0, 1).Text = "Name"
            .Cell(0, 2).Text = "Email"
        End With
        With grdSTEmails
            ' Sizing the grid to grdStudents.Rows gives one row per student row plus the header.
            ' Columns 0 to 2 are copied across first, so a student keeps the column 2 text from
            ' grdStudents when no Students record matches.
            .Rows = grdStudents.Rows
            iGridRow = 0
            For iRow = 1 To grdStudents.Rows - 1
                iGridRow += 1
                .Cell(iGridRow, 0).Text = grdStudents.Cell(iRow, 0).Text
                .Cell(iGridRow, 1).Text = grdStudents.Cell(iRow, 1).Text
                .Cell(iGridRow, 2).Text = grdStudents.Cell(iRow, 2).Text
                DB12 = New WDABase
                DB12.OpenConnection()
                ' Column 0 has just been copied from grdStudents, so it holds the SMS Number.
                ' twinapostrophes is applied to each quoted value before it goes into the SQL.
                DB12.SQL = "Select [Email] from [Students] where [SMS Number] = '" & twinapostrophes(grdSTEmails.Cell(iGridRow, 0).Text) & "'"

                DB12.InitialiseCommand()
                DB12.InitialiseDataAdapter()
                rs = New DataTable
                DB12.FillDataTable(rs)
                ' Only the first matching row is read. Prefixing "" keeps the assignment a String
                ' even when the stored email is empty.
                If rs.Rows.Count > 0 Then .Cell(iGridRow, 2).Text = "" & rs.Rows(0).Item(0).ToString
                DB12.Dispose()
                rs.Dispose()
            Next iRow
            ' Helpers are appended below the students. iGridRow carries on from the last student
            ' row, so for example 4 students and 2 helpers fill grid rows 1 to 6.
            .Rows = .Rows + grdHelpers.Rows
            For iRow = 1 To grdHelpers.Rows - 1
                iGridRow += 1
                .Cell(iGridRow, 0).Text = grdHelpers.Cell(iRow, 0).Text
                .Cell(iGridRow, 1).Text = grdHelpers.Cell(iRow, 1).Text
                .Cell(iGridRow, 2).Text = grdHelpers.Cell(iRow, 2).Text
                DB12 = New WDABase
                DB12.OpenConnection()
                DB12.SQL = "Select [Email] from [Students] where [SMS Number] = '" & twinapostrophes(grdSTEmails.Cell(iGridRow, 0).Text) & "'"
                DB12.InitialiseCommand()
                DB12.InitialiseDataAdapter()
                rs = New DataTable
                DB12.FillDataTable(rs)
                If rs.Rows.Count > 0 Then .Cell(iGridRow, 2).Text = "" & rs.Rows(0).Item(0).ToString
                DB12.Dispose()
                rs.Dispose()
            Next iRow
        End With
        With grdADEmails
            ' Staff are read one line at a time from txtStaff. The extra vbCrLf makes sure the
            ' last line also ends in a break and is handled by the loop. An empty box still makes
            ' one row, with a blank name.
            sInput = txtStaff.Text & vbCrLf
            iPoint = InStr(sInput, vbCrLf)
            Do While iPoint > 0
                .Rows += 1
                .Cell(.Rows - 1, 1).Text = sLeft(sInput, iPoint - 1)
                sNewContact = sLeft(sInput, iPoint - 1)
                ' Drops the current line and its two-character break. For example, with a
                ' 19-character input and the break at position 12, Len - iPoint - 1 = 6, which is
                ' exactly the characters after CR LF.
                sInput = sRight(sInput, Len(sInput) - iPoint - 1)
                ' A line such as "Smith, John" is split at ", " into the family name "Smith" and,
                ' after Trim, the first names "John". A line without ", " is matched on family
                ' name alone.
                iPoint = InStr(sNewContact, ", ")
                DB12 = New WDABase
                If iPoint > 0 Then
                    sSurname = sLeft(sNewContact, iPoint - 1)
                    sName = Trim(sRight(sNewContact, Len(sNewContact) - iPoint))
                    DB12.SQL = "Select [School email], [Home email] from [Staff] where [Family name] = '" & twinapostrophes(sSurname) & "' and [First names] = '" & twinapostrophes(sName) & "'"
                Else
                    DB12.SQL = "Select [School email], [Home email] from [Staff] where [Family name] = '" & twinapostrophes(sNewContact) & "'"
                End If
                DB12.InitialiseCommand()
                DB12.InitialiseDataAdapter()
                rs = New DataTable
                DB12.FillDataTable(rs)
                ' Only the first Staff match is used. School and home addresses are joined with
                ' ";" when both exist, so "a@x" and "b@y" give "a@x;b@y". Otherwise whichever one
                ' is present is used, and no match leaves column 2 blank.
                If rs.Rows.Count > 0 Then
                    sName = "" & rs.Rows(0).Item(0).ToString
                    If sName <> "" And "" & rs.Rows(0).Item(1).ToString <> "" Then
                        sName = sName & ";" & rs.Rows(0).Item(1).ToString
                    ElseIf sName = "" Then
                        sName = "" & rs.Rows(0).Item(1).ToString
                    End If
                    .Cell(.Rows - 1, 2).Text = sName
                End If
                DB12.CloseConnection()
                rs.Dispose()
                DB12.Dispose()
                ' iPoint was reused for the ", " search, so the next line break has to be found
                ' again in what is left of the input.
                iPoint = InStr(sInput, vbCrLf)
            Loop
            ' Adults come from txtAdults, are split into lines the same way as staff, and go into
            ' the same grid after the staff rows.
            sInput = txtAdults.Text & vbCrLf
            iPoint = InStr(sInput, vbCrLf)
            Do While iPoint > 0
                .Rows += 1
                .Cell(.Rows - 1, 1).Text = sLeft(sInput, iPoint - 1)
                sNewContact = sLeft(sInput, iPoint - 1)
                sInput = sRight(sInput, Len(sInput) - iPoint - 1)
                ' Text from the first "(" onwards is removed and the rest is trimmed, so "Jane Doe
                ' (x)" is looked up as "Jane Doe".
                iPoint = InStr(sNewContact, "(")
                If iPoint > 0 Then
                    sNewContact = Trim(sLeft(sNewContact, iPoint - 1))
                End If
                DB12 = New WDABase
                DB12.SQL = "Select [CG1Name],[CG2Name],[CG1Email],[CG2Email] from [Students] where [CG1Name] = '" & _
                    twinapostrophes(sNewContact) & "' or [CG2Name] = '" & twinapostrophes(sNewContact) & "'"
                DB12.InitialiseCommand()
                DB12.InitialiseDataAdapter()
                rs = New DataTable
                DB12.FillDataTable(rs)
                If rs.Rows.Count > 0 Then
                    ' The name can match either caregiver slot. The address comes from the slot
                    ' that matched in the first returned row: CG1Email for CG1Name, otherwise
                    ' CG2Email. If neither compares equal, column 2 is left blank.
                    If "" & rs.Rows(0).Item(0) = sNewContact Then
                        .Cell(.Rows - 1, 2).Text = "" & rs.Rows(0).Item(2)
                    ElseIf "" & rs.Rows(0).Item(1) = sNewContact Then
                        .Cell(.Rows - 1, 2).Text = "" & rs.Rows(0).Item(3)
                    End If
                End If
                DB12.CloseConnection()
                rs.Dispose()
                DB12.Dispose()
                iPoint = InStr(sInput, vbCrLf)
            Loop
        End With
        With grdCOEmails
            ' Outside contacts come only from cmbOutside1 and cmbOutside2, so the grid holds at
            ' most two data rows. An empty combo text adds no row.
            .Rows = 1
            sInput = cmbOutside1.Text
            If sInput <> "" Then
                iPoint = InStr(sInput, "(")
                If iPoint > 0 Then
                    sInput = Trim(sLeft(sInput, iPoint - 1))
                End If
                .Rows += 1
                .Cell(.Rows - 1, 1).Text = sInput
                ' After the parenthesised part is removed, the name is split at ", " and its
                ' addresses are joined exactly as for staff.
                iPoint = InStr(sInput, ", ")
                DB12 = New WDABase
                If iPoint > 0 Then
                    sSurname = sLeft(sInput, iPoint - 1)
                    sName = Trim(sRight(sInput, Len(sInput) - iPoint))
                    DB12.SQL = "Select [School email], [Home email] from [Staff] where [Family name] = '" & twinapostrophes(sSurname) & "' and [First names] = '" & twinapostrophes(sName) & "'"
                Else
                    DB12.SQL = "Select [School email], [Home email] from [Staff] where [Family name] = '" & twinapostrophes(sInput) & "'"
                End If
                DB12.InitialiseCommand()
                DB12.InitialiseDataAdapter()
                rs = New DataTable
                DB12.FillDataTable(rs)
                If rs.Rows.Count > 0 Then
                    sName = "" & rs.Rows(0).Item(0).ToString
                    If sName <> "" And "" & rs.Rows(0).Item(1).ToString <> "" Then
                        sName = sName & ";" & rs.Rows(0).Item(1).ToString
                    ElseIf sName = "" Then
                        sName = "" & rs.Rows(0).Item(1).ToString
                    End If
                    .Cell(.Rows - 1, 2).Text = sName
                End If
                DB12.CloseConnection()
                rs.Dispose()
                DB12.Dispose()
            End If
            ' The second outside contact is handled the same way and goes into the next row.
            sInput = cmbOutside2.Text
            If sInput <> "" Then
                iPoint = InStr(sInput, "(")
                If iPoint > 0 Then
                    sInput = Trim(sLeft(sInput, iPoint - 1))
                End If
                .Rows += 1
                .Cell(.Rows - 1, 1).Text = sInput
                iPoint = InStr(sInput, ", ")
                DB12 = New WDABase
                If iPoint > 0 Then
                    sSurname = sLeft(sInput, iPoint - 1)
                    sName = Trim(sRight(sInput, Len(sInput) - iPoint))
                    DB12.SQL = "Select [School email], [Home email] from [Staff] where [Family name] = '" & twinapostrophes(sSurname) & "' and [First names] = '" & twinapostrophes(sName) & "'"
                Else
                    DB12.SQL = "Select [School email], [Home email] from [Staff] where [Family name] = '" & twinapostrophes(sInput) & "'"
                End If
                DB12.InitialiseCommand()
                DB12.InitialiseDataAdapter()
                rs = New DataTable
                DB12.FillDataTable(rs)
                If rs.Rows.Count > 0 Then
                    sName = "" & rs.Rows(0).Item(0).ToString
                    If sName <> "" And "" & rs.Rows(0).Item(1).ToString <> "" Then
                        sName = sName & ";" & rs.Rows(0).Item(1).ToString
                    ElseIf sName = "" Then
                        sName = "" & rs.Rows(0).Item(1).ToString
                    End If
                    .Cell(.Rows - 1, 2).Text = sName
                End If
                DB12.CloseConnection()
                rs.Dispose()
                DB12.Dispose()
            End If
        End With
    End Sub

    ''' <summary>
    ''' The button caption is the toggle state. Renaming the caption text without changing this
    ''' comparison would make the button only ever deselect. Rows without an address are never
    ''' coloured.
    ''' </summary>
    Private Sub cmdSelallkids_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelallkids.Click
        Dim iGridRow As Integer
        With grdSTEmails
            If cmdSelallkids.Text = "Select all students with emails" Then
                cmdSelallkids.Text = "De-select all students with emails"
                For iGridRow = 1 To .Rows - 1
                    If .Cell(iGridRow, 2).Text <> "" Then .Range(iGridRow, 0, iGridRow, .Cols - 1).BackColor = Color.LightSkyBlue
                Next iGridRow
            Else
                cmdSelallkids.Text = "Select all students with emails"
                For iGridRow = 1 To .Rows - 1
                    If .Cell(iGridRow, 2).Text <> "" Then .Range(iGridRow, 0, iGridRow, .Cols - 1).BackColor = Color.White
                Next iGridRow
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same caption-driven toggle for the staff and adults grid.
    ''' </summary>
    Private Sub cmdSelalladults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelalladults.Click
        Dim iGridRow As Integer
        With grdADEmails
            If cmdSelalladults.Text = "Select all adults with emails" Then
                cmdSelalladults.Text = "De-select all adults with emails"
                For iGridRow = 1 To .Rows - 1
                    If .Cell(iGridRow, 2).Text <> "" Then .Range(iGridRow, 0, iGridRow, .Cols - 1).BackColor = Color.LightSkyBlue
                Next iGridRow
            Else
                cmdSelalladults.Text = "Select all adults with emails"
                For iGridRow = 1 To .Rows - 1
                    If .Cell(iGridRow, 2).Text <> "" Then .Range(iGridRow, 0, iGridRow, .Cols - 1).BackColor = Color.White
                Next iGridRow
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same caption-driven toggle for the outside contacts grid.
    ''' </summary>
    Private Sub cmdSelallcontractors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelallcontractors.Click
        Dim iGridRow As Integer
        With grdCOEmails
            If cmdSelallcontractors.Text = "Select all contractors with emails" Then
                cmdSelallcontractors.Text = "De-select all contractors with emails"
                For iGridRow = 1 To .Rows - 1
                    If .Cell(iGridRow, 2).Text <> "" Then .Range(iGridRow, 0, iGridRow, .Cols - 1).BackColor = Color.LightSkyBlue
                Next iGridRow
            Else
                cmdSelallcontractors.Text = "Select all contractors with emails"
                For iGridRow = 1 To .Rows - 1
                    If .Cell(iGridRow, 2).Text <> "" Then .Range(iGridRow, 0, iGridRow, .Cols - 1).BackColor = Color.White
                Next iGridRow
            End If
        End With
    End Sub

    ''' <summary>
    ''' Clicking a data row flips its selection colour. Row 0 is the header, and rows with no
    ''' address cannot be selected.
    ''' </summary>
    Private Sub grdSTEmails_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles grdSTEmails.Click
        Dim iGridRow As Integer
        With grdSTEmails
            iGridRow = .MouseRow
            If iGridRow > 0 Then
                If .Cell(iGridRow, 2).Text <> "" Then
                    ' Cols is 3, so the colour is tested on column 2. That is the same cell
                    ' cmdEmaildialogue later tests.
                    If .Cell(iGridRow, .Cols - 1).BackColor = Color.LightSkyBlue Then
                        .Range(iGridRow, 0, iGridRow, .Cols - 1).BackColor = Color.White
                    Else
                        .Range(iGridRow, 0, iGridRow, .Cols - 1).BackColor = Color.LightSkyBlue
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub grdADEmails_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles grdADEmails.Click
        Dim iGridRow As Integer
        With grdADEmails
            iGridRow = .MouseRow
            If iGridRow > 0 Then
                If .Cell(iGridRow, 2).Text <> "" Then
                    If .Cell(iGridRow, .Cols - 1).BackColor = Color.LightSkyBlue Then
                        .Range(iGridRow, 0, iGridRow, .Cols - 1).BackColor = Color.White
                    Else
                        .Range(iGridRow, 0, iGridRow, .Cols - 1).BackColor = Color.LightSkyBlue
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub grdCOEmails_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles grdCOEmails.Click
        Dim iGridRow As Integer
        With grdCOEmails
            iGridRow = .MouseRow
            If iGridRow > 0 Then
                If .Cell(iGridRow, 2).Text <> "" Then
                    If .Cell(iGridRow, .Cols - 1).BackColor = Color.LightSkyBlue Then
                        .Range(iGridRow, 0, iGridRow, .Cols - 1).BackColor = Color.White
                    Else
                        .Range(iGridRow, 0, iGridRow, .Cols - 1).BackColor = Color.LightSkyBlue
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Gathers the address text from every LightSkyBlue row in the three grids into one
    ''' ";"-separated list and opens frmOESendemail with that list as Bcc.
    ''' </summary>
    Private Sub cmdEmaildialogue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEmaildialogue.Click
        Dim iGridRow, iEmails As Integer
        Dim sEmails As String
        ' A site name starting with the demonstration prefix (its first 22 characters) blocks
        ' sending completely.
        If sLeft(sSitename, 22) = "Selbetor Demonstration" Then
            MsgBox("You may not send emails from the demonstration version" & vbCr & "Contact Selbetor Software for further information")
        Else
            iEmails = 0
            sEmails = ""
            With grdSTEmails
                For iGridRow = 1 To .Rows - 1
                    If .Cell(iGridRow, 2).BackColor = Color.LightSkyBlue Then
                        iEmails += 1
                        ' Each selected row adds its address text plus ";". A row holding
                        ' "a@x;b@y" and another holding "c@z" give "a@x;b@y;c@z;". iEmails counts
                        ' rows, which is 2 here, not addresses.
                        sEmails = sEmails & .Cell(iGridRow, 2).Text & ";"
                    End If
                Next iGridRow
            End With
            With grdADEmails
                For iGridRow = 1 To .Rows - 1
                    If .Cell(iGridRow, 2).BackColor = Color.LightSkyBlue Then
                        iEmails += 1
                        sEmails = sEmails & .Cell(iGridRow, 2).Text & ";"
                    End If
                Next iGridRow
            End With
            With grdCOEmails
                For iGridRow = 1 To .Rows - 1
                    If .Cell(iGridRow, 2).BackColor = Color.LightSkyBlue Then
                        iEmails += 1
                        sEmails = sEmails & .Cell(iGridRow, 2).Text & ";"
                    End If
                Next iGridRow
            End With
            If iEmails = 0 Then
                MsgBox("No email addresses have yet been selected for sending")
            Else
                ' The subject includes the event title. ShowDialog keeps this form waiting until
                ' the send form closes.
                frmOESendemail.txtSubject.Text = "Message concerning the SOLVELIX event : " & txtTitle.Text
                frmOESendemail.txtBcc.Text = sEmails
                frmOESendemail.ShowDialog()
            End If
        End If
    End Sub

    Private Sub txtEndtime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEndtime.TextChanged

    End Sub


    ''' <summary>
    ''' Moves to the next row of grdEvents. It stops at the last row, so iEventrow stays within 1 to
    ''' Rows - 1.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        If iEventrow < grdEvents.Rows - 1 Then
            iEventrow += 1
            action_this_event(iEventrow)
            grdEvents.Visible = False
            update_top_label()
        End If
    End Sub

    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        ' Stepping back stops at row 1, because row 0 is the header.
        If iEventrow > 1 Then
            iEventrow -= 1
            action_this_event(iEventrow)
            grdEvents.Visible = False
            update_top_label()
        End If
    End Sub

    Private Sub grdSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdSelect.Load

    End Sub

    ''' <summary>
    ''' Sets every data row of grdSelect to height 20. gBox13 is a busy notice shown while the loop
    ''' runs.
    ''' </summary>
    Private Sub cmdDisplayall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDisplayall.Click
        With grdSelect
            gBox13.Visible = True
            Label192.Text = "Displaying all"
            ' Refresh paints the notice at once. Otherwise it would not appear until the loop
            ' finished and would be hidden again straight away.
            gBox13.Refresh()
            Cursor.Current = Cursors.WaitCursor
            For iRow As Integer = 1 To .Rows - 1
                .Row(iRow).Height = 20
            Next
            Cursor.Current = Cursors.Arrow
            gBox13.Visible = False
        End With
    End Sub

    Private Sub grdStudents_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdStudents.Load

    End Sub

    ''' <summary>
    ''' A right-click on a data row asks for confirmation, then removes that student from the event
    ''' both in the database and in the grid.
    ''' </summary>
    Private Sub grdStudents_MouseDown(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdStudents.MouseDown
        Dim iGridRow As Integer
        Dim iResult As Integer
        Dim DB15 As WDABase
        With grdStudents
            iGridRow = .MouseRow
            If e.Button = Windows.Forms.MouseButtons.Right AndAlso iGridRow > 0 AndAlso iGridRow < .Rows Then
                iResult = MsgBox("Remove " & .Cell(iGridRow, 1).Text & " from the list?", vbYesNo)
                If iResult = vbYes Then
                    DB15 = New WDABase
                    DB15.OpenConnection()
                    ' The link row is found by the SMS Number in hidden column 0 together with the
                    ' event title and the start date as typed. A title or date that no longer
                    ' matches the stored values deletes nothing, but the grid row is still
                    ' removed.
                    DB15.SQL = "Delete * from [Student Events] where [Student SMS Number] = '" & twinapostrophes(.Cell(iGridRow, 0).Text) _
                    & "' and [Event Title] = '" & twinapostrophes(txtTitle.Text) & "' and [Event Date] = '" & twinapostrophes(txtStartdate.Text) & "'"
                    DB15.InitialiseCommand()
                    DB15.Command.ExecuteNonQuery()
                    DB15.Dispose()
                    ' RemoveItem comes last because the SQL above reads column 0 of the row being
                    ' removed.
                    .RemoveItem(iGridRow)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Helpers are removed from the same Student Events table, by the same three-part key as
    ''' students.
    ''' </summary>
    Private Sub grdHelpers_MouseDown(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdHelpers.MouseDown
        Dim iGridRow As Integer
        Dim iResult As Integer
        Dim DB15 As WDABase
        With grdHelpers
            iGridRow = .MouseRow
            If e.Button = Windows.Forms.MouseButtons.Right AndAlso iGridRow > 0 AndAlso iGridRow < .Rows Then
                iResult = MsgBox("Remove " & .Cell(iGridRow, 1).Text & " from the list?", vbYesNo)
                If iResult = vbYes Then
                    DB15 = New WDABase
                    DB15.OpenConnection()
                    DB15.SQL = "Delete * from [Student Events] where [Student SMS Number] = '" & twinapostrophes(.Cell(iGridRow, 0).Text) _
                    & "' and [Event Title] = '" & twinapostrophes(txtTitle.Text) & "' and [Event Date] = '" & twinapostrophes(txtStartdate.Text) & "'"
                    DB15.InitialiseCommand()
                    DB15.Command.ExecuteNonQuery()
                    DB15.Dispose()
                    .RemoveItem(iGridRow)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Builds approval-in-principle document "1.0" into cpd1 with a final argument of 0 and sends
    ''' it to print. Unlike the handler below, it does not check lEventrec.
    ''' </summary>
    Private Sub cmdPrintApproval1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintApproval1.Click
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "1.0"
        OEPrints.print_approval_in_principle(cpd1, lEventrec, sDocument, 0)
        cpd1.Print(True)
        Panel41.Visible = False
    End Sub

    Private Sub cmdPrintApproval2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintApproval2.Click
        ' This variant passes 1 and uses the current event, so it refuses to run until an event is
        ' chosen.
        If lEventrec < 0 Then
            MsgBox("Please specify an event before attempting to print")
        Else
            Panel41.Visible = True
            Panel41.Refresh()
            sDocument = "1.0"
            OEPrints.print_approval_in_principle(cpd1, lEventrec, sDocument, 1)
            cpd1.Print(True)
            Panel41.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Passes 0 when chkBlank is ticked and 1 when it is not, the same blank split used by the
    ''' other approval handlers. It builds into cpd1 without printing and then shows the second page
    ''' of TabControl3.
    ''' </summary>
    Private Sub cmdApproval0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdApproval0.Click
        sDocument = "1.0"
        Panel41.Visible = True
        Panel41.Refresh()
        If chkBlank.Checked Then
            OEPrints.print_approval_in_principle(cpd1, lEventrec, sDocument, 0)
        Else
            OEPrints.print_approval_in_principle(cpd1, lEventrec, sDocument, 1)
        End If
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub

    ''' <summary>
    ''' Prints document "1.1" straight away, always with event record 0 and the fifth argument 0.
    ''' The other numeric arguments are the same as in every print_a_document call here.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "1.1"
        OEPrints.print_a_document(cpd1, 0, 0, sDocument, 0, iWho, 0, 200, 60)
        cpd1.Print(True)
        Panel41.Visible = False
    End Sub

    ''' <summary>
    ''' When chkBlank is ticked, document "1.1" gets event 0 and flag 0; when it is not, it gets
    ''' lEventrec and flag 1. It shows the second page of TabControl3 instead of printing.
    ''' </summary>
    Private Sub cmdApproval1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApproval1.Click
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "1.1"
        If chkBlank.Checked Then
            OEPrints.print_a_document(cpd1, 0, 0, sDocument, 0, iWho, 0, 200, 60)
        Else
            OEPrints.print_a_document(cpd1, lEventrec, 0, sDocument, 1, iWho, 0, 200, 60)
        End If
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub

    ''' <summary>
    ''' Makes the same blank or filled choice as cmdApproval1_Click, but sends cpd1 to the printer
    ''' instead of changing tabs.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "1.1"
        If chkBlank.Checked Then
            OEPrints.print_a_document(cpd1, 0, 0, sDocument, 0, iWho, 0, 200, 60)
        Else
            OEPrints.print_a_document(cpd1, lEventrec, 0, sDocument, 1, iWho, 0, 200, 60)
        End If
        cpd1.Print(True)
        Panel41.Visible = False
    End Sub

    ''' <summary>
    ''' Document "2.0" uses the same chkBlank rule: event 0 and flag 0 when ticked, lEventrec and
    ''' flag 1 when not. It then shows the second page of TabControl3.
    ''' </summary>
    Private Sub cmd1Approval2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd1Approval2.Click
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "2.0"
        If chkBlank.Checked Then
            OEPrints.print_a_document(cpd1, 0, 0, sDocument, 0, iWho, 0, 200, 60)
        Else
            OEPrints.print_a_document(cpd1, lEventrec, 0, sDocument, 1, iWho, 0, 200, 60)
        End If
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub

    ''' <summary>
    ''' Document "3.0" always uses the current event with the fifth argument 0, whatever chkBlank
    ''' says. It then shows the second page of TabControl3 without printing.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "3.0"
        OEPrints.print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub
End Class

' Handlers on the student form that copy Caregiver 1 details into Caregiver 2, keep free-text
' notes, sensitive notes and consent or swim checkboxes in step with the shared sDetails array,
' and write changed values through a fresh WDABase each time. The strengths and roles grids are
' built from a bar-separated list and hold one character per row in sSEvents(11) and sSEvents(12),
' where "1" means ticked. Clicking a grid tick rebuilds that whole string and saves it against the
' event id in sSEvents(0). Text boxes record their text in sdatain on GotFocus, and LostFocus
' compares against it, so only a real edit is saved.
Imports System.Drawing.Printing
Partial Public Class frmOEStudents
    Inherits System.Windows.Forms.Form


    Private Sub cmdCopy2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy2.Click
        Dim bOverwrite As Boolean = False
        Dim i As Integer
        'Copy the Caregiver 1 data into Caregiver 2
        If txtCG2Add1.Text <> "" Or txtCG2Hphone.Text <> "" Then
            i = MsgBox("Overwrite existing details?", MsgBoxStyle.YesNo)
            If i = MsgBoxResult.Yes Then bOverwrite = True
        End If
        If txtCG2Add1.Text = "" Or bOverwrite = True Then txtCG2Add1.Text = txtCG1Add1.Text
        ' sDetails is refreshed after every field whether or not it was copied, so the array
        ' always matches what the box now shows.
        sDetails(30) = txtCG2Add1.Text
        If txtCG2Add2.Text = "" Or bOverwrite = True Then txtCG2Add2.Text = txtCG1Add2.Text
        sDetails(31) = txtCG2Add2.Text
        If txtCG2Add3.Text = "" Or bOverwrite = True Then txtCG2Add3.Text = txtCG1Add3.Text
        sDetails(32) = txtCG2Add3.Text
        If txtCG2Add4.Text = "" Or bOverwrite = True Then txtCG2Add4.Text = txtCG1Add4.Text
        sDetails(33) = txtCG2Add4.Text
        If txtCG2Hphone.Text = "" Or bOverwrite = True Then txtCG2Hphone.Text = txtCG1Hphone.Text
        sDetails(34) = txtCG2Hphone.Text
        ' The email is never overwritten. It is offered only when Caregiver 2 has none and
        ' Caregiver 1 has one, and this prompt is separate from the overwrite answer above.
        If txtCG2Email.Text = "" And txtCG1Email.Text <> "" Then
            i = MsgBox("Copy the email address from Caregiver 1 too?", MsgBoxStyle.YesNo)
            If i = MsgBoxResult.Yes Then txtCG2Email.Text = txtCG1Email.Text
        End If
        sDetails(37) = txtCG2Email.Text

        ' Nothing is written while no student record is loaded (lStudentrec of zero). The copied
        ' text then lives only in the boxes and sDetails.
        If lStudentrec > 0 Then
            ' Each column goes through its own save_student call with a new WDABase that is
            ' disposed straight after, so six separate calls are made, each naming [SMS Number]
            ' with one Caregiver 2 column.
            Dim dba As New WDABase
            dba.save_student(lStudentrec, "[SMS Number],[CG2Add1]")
            dba.Dispose()
            dba = New WDABase
            dba.save_student(lStudentrec, "[SMS Number],[CG2Add2]")
            dba.Dispose()
            dba = New WDABase
            dba.save_student(lStudentrec, "[SMS Number],[CG2Add3]")
            dba.Dispose()
            dba = New WDABase
            dba.save_student(lStudentrec, "[SMS Number],[CG2Add4]")
            dba.Dispose()
            dba = New WDABase
            dba.save_student(lStudentrec, "[SMS Number],[CG2Hphone]")
            dba.Dispose()
            dba = New WDABase
            dba.save_student(lStudentrec, "[SMS Number],[CG2Email]")
            dba.Dispose()
        End If

    End Sub

   
    Private Sub txtGeneralNotes_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGeneralNotes.GotFocus
        ' sdatain is one field shared with txtSensitive. Each GotFocus overwrites it, so the
        ' LostFocus comparison only holds for the box that last got focus.
        sdatain = txtGeneralNotes.Text
    End Sub

    Private Sub txtGeneralNotes_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGeneralNotes.LostFocus
        ' A save happens only when the text changed since focus arrived and a family name exists.
        ' sDetails(49) must be set first, because save_student_data is passed only a label, not
        ' the text.
        If txtGeneralNotes.Text <> sdatain And txtFamilyname.Text <> "" Then
            sDetails(49) = txtGeneralNotes.Text
            save_student_data("General comments")
        End If
    End Sub

    ''' <summary>
    ''' The list skips iThisense, the entry that belongs to the current user, and lists column 1 of
    ''' every other entry, one per line after a blank line.
    ''' </summary>
    Private Sub cmdViewothers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewothers.Click
        Dim s, i As Integer
        Dim sOut As String
        'Display a list of all the sensitive issues of this user
        sOut = "The following have also entered sensitive notes concerning " & txtPreferredname.Text & vbCr
        For i = 1 To iSensitive
            If i <> iThisense Then sOut = sOut & vbCr & sSensitive(1, i)
        Next
        MsgBox(sOut)
    End Sub

    Private Sub txtSensitive_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSensitive.GotFocus
        sdatain = txtSensitive.Text
    End Sub

    Private Sub txtSensitive_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSensitive.LostFocus
        Dim s, i As Integer
        Dim sOut As String = ""
        Dim dba As WDABase
        'update the text stored in the arraY and the database
        sSensitive(2, iThisense) = txtSensitive.Text
        For i = 1 To iSensitive
            sOut = sOut & sSensitive(1, i) & "|" & sSensitive(2, i) & "~"
        Next
        sDetails(40) = sOut
        If txtSensitive.Text <> sdatain Then
            ' Trim means a family name of only spaces counts as missing. In that case the box is
            ' cleared, but sSensitive and sDetails(40) already hold the typed text.
            If Trim(txtFamilyname.Text) <> "" Then
                dba = New WDABase
                dba.save_student(lStudentrec, "[Sensitive],[SMS Number]")
                dba.Dispose()
            Else
                MsgBox("No Family Name specified")
                txtSensitive.Text = ""
            End If
        End If
    End Sub

    Private Sub chkSwim50_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSwim50.CheckedChanged
        ' The same guard appears in each checkbox handler. It needs a loaded record, bLoading off
        ' and a non-empty family name, so ticks set while bLoading is True are not written. The
        ' tick is stored as "1" or "0" in the named sDetails slot.
        If lStudentrec > 0 And Not bLoading And txtFamilyname.Text <> "" Then
            If chkSwim50.Checked = True Then
                sDetails(50) = "1"
            Else
                sDetails(50) = "0"
            End If
            Dim dba As New WDABase
            dba.save_student(lStudentrec, "[Swim 50]")
            dba.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The sDetails index and column name here do not follow the control name: chkConfident writes
    ''' slot 51 and column [Swim pool].
    ''' </summary>
    Private Sub chkConfident_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConfident.CheckedChanged
        If lStudentrec > 0 And Not bLoading And txtFamilyname.Text <> "" Then
            If chkConfident.Checked = True Then
                sDetails(51) = "1"
            Else
                sDetails(51) = "0"
            End If
            Dim dba As New WDABase
            dba.save_student(lStudentrec, "[Swim pool]")
            dba.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' chkdeep maps to sDetails(52) and the [Swim deep] column.
    ''' </summary>
    Private Sub chkdeep_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkdeep.CheckedChanged
        If lStudentrec > 0 And Not bLoading And txtFamilyname.Text <> "" Then
            If chkdeep.Checked = True Then
                sDetails(52) = "1"
            Else
                sDetails(52) = "0"
            End If
            Dim dba As New WDABase
            dba.save_student(lStudentrec, "[Swim deep]")
            dba.Dispose()
        End If
    End Sub

    Private Sub chkTread_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTread.CheckedChanged
        If lStudentrec > 0 And Not bLoading And txtFamilyname.Text <> "" Then
            If chkTread.Checked = True Then
                sDetails(53) = "1"
            Else
                sDetails(53) = "0"
            End If
            Dim dba As New WDABase
            dba.save_student(lStudentrec, "[Swim tread]")
            dba.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The survival, sea and safety boxes use slots 84 to 86, apart from the other swim slots 50 to
    ''' 53.
    ''' </summary>
    Private Sub chkSurvive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSurvive.CheckedChanged
        If lStudentrec > 0 And Not bLoading And txtFamilyname.Text <> "" Then
            If chkSurvive.Checked = True Then
                sDetails(84) = "1"
            Else
                sDetails(84) = "0"
            End If
            Dim dba As New WDABase
            dba.save_student(lStudentrec, "[Swim survive]")
            dba.Dispose()
        End If
    End Sub

    Private Sub chkSea_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSea.CheckedChanged
        If lStudentrec > 0 And Not bLoading And txtFamilyname.Text <> "" Then
            If chkSea.Checked = True Then
                sDetails(85) = "1"
            Else
                sDetails(85) = "0"
            End If
            Dim dba As New WDABase
            dba.save_student(lStudentrec, "[Swim sea]")
            dba.Dispose()
        End If
    End Sub

    Private Sub chkSafety_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSafety.CheckedChanged
        If lStudentrec > 0 And Not bLoading And txtFamilyname.Text <> "" Then
            If chkSafety.Checked = True Then
                sDetails(86) = "1"
            Else
                sDetails(86) = "0"
            End If
            Dim dba As New WDABase
            dba.save_student(lStudentrec, "[Swim safe]")
            dba.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The consent boxes from chkPanadol to chkPublicity fill consecutive slots 54 to 57, each
    ''' saved under its own column name.
    ''' </summary>
    Private Sub chkPanadol_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPanadol.CheckedChanged
        If lStudentrec > 0 And Not bLoading And txtFamilyname.Text <> "" Then
            If chkPanadol.Checked = True Then
                sDetails(54) = "1"
            Else
                sDetails(54) = "0"
            End If
            Dim dba As New WDABase
            dba.save_student(lStudentrec, "[Panadol]")
            dba.Dispose()
        End If
    End Sub

    Private Sub chkEmergency_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEmergency.CheckedChanged
        If lStudentrec > 0 And Not bLoading And txtFamilyname.Text <> "" Then
            If chkEmergency.Checked = True Then
                sDetails(55) = "1"
            Else
                sDetails(55) = "0"
            End If
            Dim dba As New WDABase
            dba.save_student(lStudentrec, "[Emergency]")
            dba.Dispose()
        End If
    End Sub

    Private Sub chkMedcosts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMedcosts.CheckedChanged
        If lStudentrec > 0 And Not bLoading And txtFamilyname.Text <> "" Then
            If chkMedcosts.Checked = True Then
                sDetails(56) = "1"
            Else
                sDetails(56) = "0"
            End If
            Dim dba As New WDABase
            dba.save_student(lStudentrec, "[Med costs]")
            dba.Dispose()
        End If
    End Sub

    Private Sub chkPublicity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPublicity.CheckedChanged
        If lStudentrec > 0 And Not bLoading And txtFamilyname.Text <> "" Then
            If chkPublicity.Checked = True Then
                sDetails(57) = "1"
            Else
                sDetails(57) = "0"
            End If
            Dim dba As New WDABase
            dba.save_student(lStudentrec, "[Publicity]")
            dba.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' chkMedchanges and chkSendhome use slots 79 and 80 with columns [Medchanges] and [Sendhome].
    ''' </summary>
    Private Sub chkMedchanges_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMedchanges.CheckedChanged
        If lStudentrec > 0 And Not bLoading And txtFamilyname.Text <> "" Then
            If chkMedchanges.Checked = True Then
                sDetails(79) = "1"
            Else
                sDetails(79) = "0"
            End If
            Dim dba As New WDABase
            dba.save_student(lStudentrec, "[Medchanges]")
            dba.Dispose()
        End If
    End Sub

    Private Sub chkSendhome_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSendhome.CheckedChanged
        If lStudentrec > 0 And Not bLoading And txtFamilyname.Text <> "" Then
            If chkSendhome.Checked = True Then
                sDetails(80) = "1"
            Else
                sDetails(80) = "0"
            End If
            Dim dba As New WDABase
            dba.save_student(lStudentrec, "[Sendhome]")
            dba.Dispose()
        End If
    End Sub

   
    ''' <summary>
    ''' lStudentrec always takes frmOESearch.lRecid, even when no new record is picked. The display
    ''' is redrawn only when that id is positive and differs from the previous one. The dialog is
    ''' then closed and disposed.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Dim lold As Long
        lold = lStudentrec
        frmOESearch.ShowDialog()
        lStudentrec = frmOESearch.lRecid
        If lStudentrec > 0 And lStudentrec <> lold Then display_student()
        frmOESearch.Close()
        frmOESearch.Dispose()
    End Sub

    Private Sub cmdDeletevent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeletevent.Click
        'Deletes the event from the students record (complicated really - usually just means don't offer this level!)
        Dim i As Integer
        ' Val(sSEvents(0)) is the event record id. The database delete happens before the local
        ' event fields are cleared and row iEventrow is taken out of grdEvents.
        i = MsgBox("Are you sure that you wish to remove this event from this student?", MsgBoxStyle.YesNo)
        If i = MsgBoxResult.Yes Then
            Dim dba As New WDABase
            dba.delete_student_event(Val(sSEvents(0)))
            dba.Dispose()
            clear_student_event()
            grdEvents.RemoveItem(iEventrow)
        End If
    End Sub

    ''' <summary>
    ''' The list source is chosen in order: lblStrengths text, then get_default("Strengths"), then
    ''' the built-in list. Each entry must end with a bar.
    ''' </summary>
    Private Sub setup_grdStrengths()
        Dim i, j, s As Integer
        Dim sin, sval As String
        'The strengths tickboxes
        sin = lblStrengths.Text
        If sin = "" Then
            sin = get_default("Strengths")
        End If
        If sin = "" Then
            sin = "Self-confidence|Creativity|Faith and trust in others|Physical endurance|Sense of humour|Commitment to my values|Hard work|Stability|Courage|Independence|Honesty|Loyalty to others|Commitment to others|Flexibility|Acceptance of others|Assertiveness|Empathy with others|Inner security|Self_discipline|Open_mindedness|Acceptance of events|"
        End If
        With grdStrengths
            ' Column 0 is kept at zero width, so only the name and tick columns show. The Checked
            ' and Unchecked image keys registered below are the ones the click handler tests.
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 3
            .AllowUserSort = False
            .Column(0).Width = 0
            .Column(1).Width = 140
            .Column(2).Width = 60
            .Cell(0, 1).Text = "Criteria"
            .Cell(0, 2).Text = "Attained"
            .BorderColor = System.Drawing.Color.Chocolate
            .CellBorderColor = System.Drawing.Color.Chocolate
            .CellBorderColorFixed = System.Drawing.Color.Chocolate
            .BorderStyle = FlexCell.BorderStyleEnum.FlatBorder
            .BorderColor = System.Drawing.Color.Chocolate
            .Rows = 1
            .Images.Clear()
            .Images.Add(PictureBox3.Image, "Checked")
            .Images.Add(PictureBox4.Image, "Unchecked")
            j = 0
            ' InStr finds each bar in turn and the loop stops when it returns 0, so one row is
            ' added per bar-terminated entry. Text after the last bar never becomes a row.
            If sin <> "" Then
                s = InStr(sin, "|")
                Do Until s <= 0
                    j = j + 1
                    .Rows = j + 1
                    sval = sLeft(sin, s - 1)
                    .Cell(j, 1).Text = sval
                    sin = sRight(sin, Len(sin) - s)
                    s = InStr(sin, "|")
                Loop
            End If
        End With
        'Now enter the strengths that have been ticked 
        sin = "" & sSEvents(11)
        ' Short stored strings are padded with spaces to the row count, and any character but "1"
        ' shows Unchecked. With three strengths and a stored "10", the padded "10 " gives ticked,
        ' unticked, unticked.
        If Len(sin) < (grdStrengths.Rows - 1) Then sin = sLeft(sin & Space(grdStrengths.Rows - 1), grdStrengths.Rows - 1)
        For i = 1 To Len(sin)
            ' A stored string longer than the grid has its extra characters ignored by this bound
            ' check.
            If i <= (grdStrengths.Rows - 1) Then
                If Mid(sin, i, 1) = "1" Then
                    grdStrengths.Cell(i, 2).SetImage("Checked")
                Else
                    grdStrengths.Cell(i, 2).SetImage("Unchecked")
                End If
            End If
        Next
    End Sub

    Private Sub grdStrengths_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdStrengths.MouseClick
        Dim i, j, r, c, s As Integer
        Dim sin As String
        'adjust the strengths when clicked
        r = grdStrengths.MouseRow
        c = grdStrengths.MouseCol
        ' Only clicks on data rows in the tick column act. Row 0 is the header.
        If r > 0 And c = 2 Then
            'this is a checkbox that has been picked
            If grdStrengths.Cell(r, 2).ImageKey = "Checked" Then
                grdStrengths.Cell(r, 2).SetImage("Unchecked")
            Else
                grdStrengths.Cell(r, 2).SetImage("Checked")
            End If
            'set the code and save it to db
            sin = ""
            ' The whole string is rebuilt from every row's image, so its length always equals the
            ' row count and its character positions line up with rows.
            For j = 1 To grdStrengths.Rows - 1
                If grdStrengths.Cell(j, 2).ImageKey = "Checked" Then
                    sin = sin & "1"
                Else
                    sin = sin & "0"
                End If
            Next
            ' The tick is toggled on screen first. When the family name is empty, neither
            ' sSEvents(11) nor the database changes, so the grid and stored string differ until
            ' setup_grdStrengths runs again.
            If txtFamilyname.Text <> "" Then
                sSEvents(11) = sin
                'save to db
                Dim dba As New WDABase
                dba.save_student_event(Val(sSEvents(0)), "[Strengths]", sin)
                dba.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same source order as strengths, from lblRoles, get_default("Roles") and then the built-in
    ''' list. Entries starting with "*" are group headings.
    ''' </summary>
    Private Sub setup_grdRoles()
        Dim i, j, s As Integer
        Dim sin, sval, sval2 As String
        
        sin = lblRoles.Text
        If sin = "" Then
            sin = get_default("Roles")
        End If
        If sin = "" Then
            sin = "*Task Roles|Initiator contributor|Information seeker|Opinion seeker|Information giver|Opinion giver|Elaborator|Coordinator|Orinter|Evaluator-critic|Energiser|Procedural|Recorder|*Process Roles|Encourager|Harmoniser|Compromiser|Gatekeeper and expediter|Standard setter|Group Observser and commentator|Follower|*Anti-group Roles|Blocker|Recognition seeker|Dominator|Avoider|Sabotager|"
        End If
        With grdRoles
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 3
            .AllowUserSort = False
            .Column(0).Width = 0
            .Column(1).Width = 140
            .Column(2).Width = 60
            .Cell(0, 1).Text = "Criteria"
            .Cell(0, 2).Text = "Attained"
            .BorderColor = System.Drawing.Color.Chocolate
            .CellBorderColor = System.Drawing.Color.Chocolate
            .CellBorderColorFixed = System.Drawing.Color.Chocolate
            .BorderStyle = FlexCell.BorderStyleEnum.FlatBorder
            .BorderColor = System.Drawing.Color.Chocolate
            .Rows = 1
            .Images.Clear()
            .Images.Add(PictureBox3.Image, "Checked")
            .Images.Add(PictureBox4.Image, "Unchecked")
            j = 0
            If sin <> "" Then
                s = InStr(sin, "|")
                Do Until s <= 0
                    j = j + 1
                    .Rows = j + 1
                    sval = sLeft(sin, s - 1)
                    ' Headings are shown without the star, and all other rows get a " - " prefix.
                    ' That prefix is the only marker later code uses to tell tickable rows from
                    ' headings.
                    If sLeft(sval, 1) = "*" Then
                        .Cell(j, 1).Text = sRight(sval, Len(sval) - 1)
                    Else
                        .Cell(j, 1).Text = " - " & sval
                    End If
                    sin = sRight(sin, Len(sin) - s)
                    s = InStr(sin, "|")
                Loop
            End If
        End With
        'Now enter the roles that have been ticked
        sin = "" & sSEvents(12)
        If Len(sin) < (grdRoles.Rows - 1) Then sin = sLeft(sin & Space(grdRoles.Rows - 1), grdRoles.Rows - 1)
        ' Headings keep their character position in sSEvents(12) but never receive an image. For
        ' example, "*Task Roles|Initiator contributor|" gives row 1 "Task Roles" and row 2 " -
        ' Initiator contributor", and a stored "01" ticks row 2.
        For i = 1 To Math.Min(Len(sin), grdRoles.Rows - 1)
            sval2 = sLeft(grdRoles.Cell(i, 1).Text, 2)
            If sval2 = " -" AndAlso i <= (grdRoles.Rows - 1) Then
                If Mid(sin, i, 1) = "1" Then
                    grdRoles.Cell(i, 2).SetImage("Checked")
                Else
                    grdRoles.Cell(i, 2).SetImage("Unchecked")
                End If
            End If
        Next
    End Sub

    Private Sub grdRoles_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdRoles.MouseClick
        Dim i, j, r, c As Integer
        Dim sin As String
        'adjust the roles when clicked
        r = grdRoles.MouseRow
        c = grdRoles.MouseCol
        If r > 0 And c = 2 Then
            'this is a checkbox that has been picked
            If sLeft(grdRoles.Cell(r, 1).Text, 2) <> " -" Then Exit Sub
            If grdRoles.Cell(r, 2).ImageKey = "Checked" Then
                grdRoles.Cell(r, 2).SetImage("Unchecked")
            Else
                grdRoles.Cell(r, 2).SetImage("Checked")
            End If
            'set the code and save it to db
            sin = ""
            For j = 1 To grdRoles.Rows - 1
                If grdRoles.Cell(j, 2).ImageKey = "Checked" Then
                    sin = sin & "1"
                Else
                    sin = sin & "0"
                End If
            Next
            ' As with strengths, the on-screen toggle is kept even without a family name, but
            ' sSEvents(12) and the [Roles] value for event sSEvents(0) are updated only when one
            ' is present.
            If txtFamilyname.Text <> "" Then
                sSEvents(12) = sin
                'save to db
                Dim dba As New WDABase
                dba.save_student_event(Val(sSEvents(0)), "[Roles]", sin)
                dba.Dispose()
            End If
        End If
    End Sub

End Class

Partial Public Class frmOESchedule
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists in grdAlarms the tasks of slUsername's meetings that are not marked complete and fall
    ''' due within the next txtDays days, or earlier: the prior arrangements are due on the
    ''' meeting's date, the follow up on its date due, or on the meeting's date when none is given.
    ''' Columns: 0 due date, 1 person, 2 task, 3 notes, 4 meeting date, 5 meeting time.
    ''' </summary>
    Private Sub load_alarms()
        Dim i As Integer
        Dim dLimit As Date
        Dim dr As DataRow
        Dim dt As New DataTable
        If Val(txtDays.Text) <= 0 Then txtDays.Text = get_default("Alarm days")
        If Val(txtDays.Text) <= 0 Then txtDays.Text = "7"
        dLimit = DateAdd(DateInterval.Day, Val(txtDays.Text), Date.Today)

        With grdAlarms
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Rows = 1
            .Cols = 6
            .Column(0).Width = 80
            .Column(1).Width = 150
            .Column(2).Width = 120
            .Column(3).Width = 180
            .Column(4).Width = 80
            .Column(5).Width = 60
            .Cell(0, 0).Text = "Due"
            .Cell(0, 1).Text = "Meeting with"
            .Cell(0, 2).Text = "To do"
            .Cell(0, 3).Text = "Notes"
            .Cell(0, 4).Text = "Meeting"
            .Cell(0, 5).Text = "Time"
        End With

        Dim wb As New WDABase
        wb.SQL = "Select [Appointment_date],[Appointment_time],[Student],[Before],[Before_complete],[After],[After_date],[After_complete] from [Appointments] where [User] = ? and ([Before_complete] = False or [After_complete] = False)"
        wb.InitialiseCommand()
        wb.Command.Parameters.AddWithValue("[User]", "" & slUsername)
        wb.FillDataTable(dt)
        wb.Dispose()
        For i = 0 To dt.Rows.Count - 1
            dr = dt.Rows(i)
            If dr(4).ToString <> "True" Then add_alarm(dr, "" & dr(0), "Prior arrangements", "" & dr(3), dLimit)
            If dr(7).ToString <> "True" Then
                If IsDate("" & dr(6)) Then
                    add_alarm(dr, "" & dr(6), "Follow up", "" & dr(5), dLimit)
                Else
                    add_alarm(dr, "" & dr(0), "Follow up", "" & dr(5), dLimit)
                End If
            End If
        Next i
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Adds one task of meeting dr to grdAlarms when its due date sDue is a date no later than
    ''' dLimit.
    ''' </summary>
    Private Sub add_alarm(ByVal dr As DataRow, ByVal sDue As String, ByVal sTask As String, ByVal sNotes As String, ByVal dLimit As Date)
        If Not IsDate(sDue) Then Exit Sub
        If CDate(sDue) > dLimit Then Exit Sub
        With grdAlarms
            .Rows = .Rows + 1
            .Cell(.Rows - 1, 0).Text = sDue
            .Cell(.Rows - 1, 1).Text = "" & dr(2)
            .Cell(.Rows - 1, 2).Text = sTask
            .Cell(.Rows - 1, 3).Text = sNotes
            .Cell(.Rows - 1, 4).Text = "" & dr(0)
            .Cell(.Rows - 1, 5).Text = "" & dr(1)
        End With
    End Sub

    ''' <summary>
    ''' Fills cmbUsers with the names in [Users], the names the meetings are kept under.
    ''' </summary>
    Private Sub load_users()
        Dim i As Integer
        Dim dt As New DataTable
        Dim wb As New WDABase
        wb.SQL = "Select [Name] from [Users] order by [Name]"
        wb.FillDataTable(dt)
        wb.Dispose()
        bSetting = True
        cmbUsers.Items.Clear()
        For i = 0 To dt.Rows.Count - 1
            cmbUsers.Items.Add("" & dt.Rows(i).Item(0).ToString)
        Next i
        cmbUsers.Text = slUsername
        bSetting = False
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the meetings and alarms of the user chosen in cmbUsers; new meetings are made under
    ''' that user too.
    ''' </summary>
    Private Sub cmbUsers_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUsers.TextChanged
        If bSetting Or cmbUsers.Text = "" Then Exit Sub
        slUsername = cmbUsers.Text
        sAppuser = slUsername
        Label1.Text = "Meetings Schedule for " & slUsername
        Select Case TabControl1.SelectedIndex
            Case 1
                setup_vsfweek()
                display_week()
            Case 2
                setup_vsfmonth()
                display_month()
            Case Else
                setup_vsfday()
                show_appointments()
        End Select
        load_alarms()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        frmOEPopup.sPurpose = "Others"
        frmOEPopup.sList = sOthers
        frmOEPopup.setup()
        frmOEPopup.ShowDialog()
        sOthers = frmOEPopup.sList
        load_others()
    End Sub

    Private Sub cmbOthers_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOthers.GotFocus
        sDatain = cmbOthers.Text
    End Sub

    ''' <summary>
    ''' A meeting that is not with a student or staff member is named from the Others list; the
    ''' name is saved as the meeting's attendee, as cmbPurpose saves the purpose.
    ''' </summary>
    Private Sub cmbOthers_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOthers.TextChanged, cmbOthers.SelectedIndexChanged
        If bSetting Or lRecid = 0 Then Exit Sub
        If cmbOthers.Text <> sDatain Then
            sAppDetails(3) = cmbOthers.Text
            With New WDABase
                .save_appointment(lRecid, "[Student]")
                .Dispose()
            End With
            sDatain = cmbOthers.Text
            txtStudent.Text = cmbOthers.Text
            vsfDay.Cell(iAppRow, 1).Text = cmbOthers.Text
        End If
    End Sub

    Private Sub optStudent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStudent.CheckedChanged
        If Not bSetting And optStudent.Checked Then save_default("Student or Staff", "Student")
    End Sub

    Private Sub optStaff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStaff.CheckedChanged
        If Not bSetting And optStaff.Checked Then save_default("Student or Staff", "Staff")
    End Sub

    Private Sub txtDays_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDays.LostFocus
        save_default("Alarm days", txtDays.Text)
        load_alarms()
    End Sub

    ''' <summary>
    ''' Opens the day view at the meeting of the alarm double-clicked.
    ''' </summary>
    Private Sub grdAlarms_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAlarms.DoubleClick
        Dim iRow As Integer = grdAlarms.MouseRow
        If iRow < 1 Then Exit Sub
        sThiskid = grdAlarms.Cell(iRow, 5).Text & " " & grdAlarms.Cell(iRow, 1).Text
        sDatenow = grdAlarms.Cell(iRow, 4).Text
        cDatenow = CDate(sDatenow)
        TabControl1.SelectedTab = TabPage1
        setup_vsfday()
        show_appointments()
    End Sub

    Private Sub cmdPrintday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintday.Click
        print_grid("Meetings for " & slUsername & " on " & Label2.Text, vsfDay, 3)
    End Sub

    Private Sub cmdPrintAlarms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintAlarms.Click
        print_grid("Things to be done in the next " & txtDays.Text & " days for " & slUsername, grdAlarms, 6)
    End Sub

    Private Sub cmdPrintweek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintweek.Click
        print_grid("Meetings for " & slUsername & " in the week of " & Label13.Text, vsfWeek, 2, IIf(chkWeekend.Checked, 5, 7))
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        print_text("Meeting with " & txtStudent.Text & " at " & lblTime.Text & " on " & lblDate.Text & vbCrLf & vbCrLf & _
            "Purpose : " & cmbPurpose.Text & vbCrLf & "Prior arrangements : " & txtBefore.Text & vbCrLf & _
            "Details : " & txtDetails.Text & vbCrLf & "Follow up details : " & txtAfter.Text & vbCrLf & _
            "Date due : " & txtDateafter.Text)
    End Sub

    ''' <summary>
    ''' Prints the title, then for each of iDays days (blocks of iCols columns side by side, as in
    ''' the week view, each headed by its day when there are more than one) a line for each row of
    ''' g from row 1 that names a person in the block's second column, with the block's columns.
    ''' </summary>
    Private Sub print_grid(ByVal sTitle As String, ByVal g As FlexCell.Grid, ByVal iCols As Integer, Optional ByVal iDays As Integer = 1)
        Dim i, j, k As Integer
        Dim s As String = sTitle & vbCrLf & vbCrLf
        For k = 0 To iCols * (iDays - 1) Step iCols
            If iDays > 1 Then s = s & vbCrLf & g.Cell(0, k + 1).Text & vbCrLf
            For i = 1 To g.Rows - 1
                If g.Cell(i, k + 1).Text <> "" Then
                    For j = k To k + iCols - 1
                        s = s & g.Cell(i, j).Text & "    "
                    Next j
                    s = s & vbCrLf
                End If
            Next i
        Next k
        print_text(s)
    End Sub

    ''' <summary>
    ''' Shows sText in the print preview, from which it prints.
    ''' </summary>
    Private Sub print_text(ByVal sText As String)
        Dim oPrintdoc As New C1.C1PrintDocument.C1PrintDocument
        With oPrintdoc
            .StartDoc()
            .RenderBlockText(sText)
            .EndDoc()
            .Print(True)
        End With
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        'Help for the alarms
        Dim sHelp As String
        sHelp = "The table lists what is still to be done for your meetings" & vbCr
        sHelp = sHelp & "within the number of days given above, and anything overdue" & vbCr
        sHelp = sHelp & vbCr
        sHelp = sHelp & "Prior arrangements are due on the day of the meeting," & vbCr
        sHelp = sHelp & "follow ups on their date due" & vbCr
        sHelp = sHelp & vbCr
        sHelp = sHelp & "Mark a task 'Complete' on the 'Day view' screen to remove it" & vbCr
        sHelp = sHelp & "Double-click a task to go to its meeting" & vbCr
        MsgBox(sHelp)
    End Sub

    Private Sub vsfmonth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vsfmonth.Load

    End Sub
End Class

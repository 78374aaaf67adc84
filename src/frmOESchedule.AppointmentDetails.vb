' Keeps the day grid's selected appointment row in step with the detail panel, saves each edited
' field, and lays out the week grid. display_appointment clears the panel, then copies the row's
' cells into the controls and into the shared sAppDetails array. Each edit handler keeps the old
' text in sDatain on GotFocus. On a change it writes the new value into sAppDetails, calls
' save_appointment with a bracketed field name, and copies the value back into the grid cell. The
' bSetting flag is raised while code fills controls, so the change handlers do not save during
' those updates. The week section works out sMondatenow and builds the week grid's headings and
' widths before display_week fills it.
Imports System.Data.OleDb
Imports System.Math
Partial Public Class frmOESchedule
    Inherits System.Windows.Forms.Form

#Region " Declarations "

#End Region

#Region " Appointment handling "

    ''' <summary>
    ''' Reads row iAppRow of vsfDay by fixed column: 0 time, 1 name, 2 purpose, 5 person ID, 6 date
    ''' made, 7 Student or Staff, 8 before, 9 details, 10 after, 11 after date, 13 record id, 14 and
    ''' 15 completion flags. The edit handlers below later change single slots of sAppDetails in the
    ''' same index layout.
    ''' </summary>
    Private Sub display_appointment()
        'Retrieve the details of an appointment and place into the display area
        'Also bring in the alerts
        clear_appointment()
        ' Without this flag, setting chkBefore below would fire chkBefore_CheckStateChanged and
        ' save to the database while the panel is only being filled.
        bSetting = True
        txtStudent.Text = vsfDay.Cell(iAppRow, 1).Text
        If vsfDay.Cell(iAppRow, 7).Text = "Student" Then
            optStudent.Checked = True
        ElseIf vsfDay.Cell(iAppRow, 7).Text = "Staff" Then
            optStaff.Checked = True
        End If
        lblDate.Text = sDatenow
        lblTime.Text = vsfDay.Cell(iAppRow, 0).Text
        lblDatemade.Text = vsfDay.Cell(iAppRow, 6).Text
        ' A free slot has no date made, so today's date is shown in day/month/year form and is
        ' stored in sAppDetails(5).
        If lblDatemade.Text = "" Then lblDatemade.Text = Format(Date.Today, "dd/MM/yyyy")
        cmbPurpose.Text = vsfDay.Cell(iAppRow, 2).Text
        txtBefore.Text = vsfDay.Cell(iAppRow, 8).Text
        txtDetails.Text = vsfDay.Cell(iAppRow, 9).Text
        txtAfter.Text = vsfDay.Cell(iAppRow, 10).Text
        txtDateafter.Text = vsfDay.Cell(iAppRow, 11).Text

        ' Only the exact text True checks the box; a blank cell or any other text leaves it
        ' unchecked.
        If vsfDay.Cell(iAppRow, 14).Text <> "True" Then
            chkBefore.Checked = False
        Else
            chkBefore.Checked = True
        End If
        If vsfDay.Cell(iAppRow, 15).Text <> "True" Then
            chkAfter.Checked = False
        Else
            chkAfter.Checked = True
        End If

        ' An empty name marks a free slot, so only the name box stays usable and all other
        ' editing, email, print and delete controls are switched off.
        txtStudent.Enabled = True
        If txtStudent.Text = "" Then
            cmbPurpose.Enabled = False
            txtBefore.Enabled = False
            txtAfter.Enabled = False
            txtDetails.Enabled = False
            chkAfter.Enabled = False
            chkBefore.Enabled = False
            cmdEmail.Enabled = False
            cmdPrint.Enabled = False
            cmdDelete.Enabled = False
            txtDateafter.Enabled = False
        Else
            cmbPurpose.Enabled = True
            txtBefore.Enabled = True
            txtAfter.Enabled = True
            txtDetails.Enabled = True
            chkAfter.Enabled = True
            chkBefore.Enabled = True
            cmdEmail.Enabled = True
            cmdPrint.Enabled = True
            cmdDelete.Enabled = True
            txtDateafter.Enabled = True
        End If
        ' Val of a blank cell gives 0, so a free slot gets lRecid 0.
        lRecid = Val(vsfDay.Cell(iAppRow, 13).Text)
        sAppDetails(0) = vsfDay.Cell(iAppRow, 13).Text
        sAppDetails(1) = lblDate.Text
        sAppDetails(2) = lblTime.Text
        sAppDetails(3) = txtStudent.Text
        sAppDetails(4) = vsfDay.Cell(iAppRow, 5).Text
        sAppDetails(5) = lblDatemade.Text
        sAppDetails(6) = cmbPurpose.Text
        ' Any type other than Student, including a blank cell, is stored as Staff in the array,
        ' while the option buttons keep the default chosen by clear_appointment.
        If vsfDay.Cell(iAppRow, 7).Text = "Student" Then
            sAppDetails(7) = "Student"
        Else
            sAppDetails(7) = "Staff"
        End If
        sAppDetails(8) = txtBefore.Text
        If chkBefore.Checked Then
            sAppDetails(9) = "True"
        Else
            sAppDetails(9) = "False"
        End If
        sAppDetails(10) = txtDetails.Text
        sAppDetails(11) = txtAfter.Text
        sAppDetails(12) = txtDateafter.Text
        If chkAfter.Checked Then
            sAppDetails(13) = "True"
        Else
            sAppDetails(13) = "False"
        End If

        sAppDetails(14) = slUsername

        ' For a free slot the grid is locked and focus goes to the name box; txtStudent_KeyPress
        ' switches the grid back on.
        If txtStudent.Text = "" Then
            vsfDay.Enabled = False
            txtStudent.Enabled = True
            txtStudent.Focus()
            Timer1.Enabled = True
        End If

        bSetting = False
    End Sub

    ''' <summary>
    ''' Resets every panel control to its empty state, with both completion boxes checked and the
    ''' person type taken from the stored default.
    ''' </summary>
    Private Sub clear_appointment()
        'clear the display
        bSetting = True
        txtStudent.Text = ""
        cmbPurpose.Text = ""
        cmbOthers.Text = ""
        txtBefore.Text = ""
        txtDetails.Text = ""
        txtAfter.Text = ""
        chkAfter.Checked = True
        chkBefore.Checked = True
        lblDate.Text = ""
        lblDatemade.Text = ""
        lblTime.Text = ""
        ' Any stored default other than Staff selects Student.
        If get_default("Student or Staff") = "Staff" Then
            optStaff.Checked = True
        Else
            optStudent.Checked = True
        End If
        ' Erase followed by ReDim gives a fresh 16-slot array, so no values remain from the
        ' previous row.
        Erase sAppDetails
        ReDim sAppDetails(15)
        bSetting = False
    End Sub

    ''' <summary>
    ''' The focus handlers all keep the text as it was on entry, so the matching change handler can
    ''' tell whether anything really changed.
    ''' </summary>
    Private Sub cmbPurpose_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPurpose.GotFocus
        'get what is selected
        sDatain = cmbPurpose.Text
    End Sub

    ''' <summary>
    ''' TextChanged fires on each keystroke and sDatain is not refreshed, so every typed character
    ''' that leaves the text different from the entry value saves again; typing the text back to its
    ''' entry value stops the saving.
    ''' </summary>
    Private Sub cmbPurpose_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPurpose.TextChanged
        'update the database if changed
        If Not bSetting Then

            If cmbPurpose.Text <> sDatain Then
                sAppDetails(6) = cmbPurpose.Text
                With New WDABase
                    ' save_appointment gets only the record id and the bracketed field name; the
                    ' new value was placed in sAppDetails(6) just before the call.
                    .save_appointment(lRecid, "[Purpose]")
                    .Dispose()
                End With
                ' Writing back to the grid cell means that showing this row again brings back the
                ' edited value without a reload.
                vsfDay.Cell(iAppRow, 2).Text = cmbPurpose.Text
            End If
        End If
    End Sub

    Private Sub txtBefore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBefore.GotFocus
        'get what is selected
        sDatain = txtBefore.Text
    End Sub

    Private Sub txtBefore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBefore.LostFocus
        'update the database if changed
        If Not bSetting Then
            If txtBefore.Text <> sDatain Then
                sAppDetails(8) = txtBefore.Text
                With New WDABase
                    .save_appointment(lRecid, "[Before]")
                    .Dispose()
                End With
                vsfDay.Cell(iAppRow, 8).Text = txtBefore.Text
                ' If the before note was empty on entry, adding one marks the before task as not
                ' done. It unchecks the box, stores False, saves Before_complete and shows the
                ' Button On image in column 3. Because bSetting is false here, unchecking a
                ' checked box also runs chkBefore_CheckStateChanged.
                If sDatain = "" Then
                    chkBefore.Checked = False
                    sAppDetails(9) = "False"
                    With New WDABase
                        .save_appointment(lRecid, "[Before_complete]")
                        .Dispose()
                    End With
                    vsfDay.Cell(iAppRow, 3).SetImage("Button On")
                End If
            End If
        End If
    End Sub

    Private Sub txtDetails_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDetails.GotFocus
        'get what is selected
        sDatain = txtDetails.Text
    End Sub

    ''' <summary>
    ''' Details follows the same snapshot and compare pattern, and stores to slot 10 and grid column
    ''' 9.
    ''' </summary>
    Private Sub txtDetails_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDetails.LostFocus
        If Not bSetting Then
            If txtDetails.Text <> sDatain Then
                sAppDetails(10) = txtDetails.Text
                With New WDABase
                    .save_appointment(lRecid, "[Details]")
                    .Dispose()
                End With
                vsfDay.Cell(iAppRow, 9).Text = txtDetails.Text
            End If
        End If
    End Sub

    Private Sub txtAfter_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAfter.GotFocus
        'get what is selected
        sDatain = txtAfter.Text
    End Sub

    Private Sub txtAfter_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAfter.LostFocus
        If Not bSetting Then
            If txtAfter.Text <> sDatain Then
                sAppDetails(11) = txtAfter.Text
                With New WDABase
                    .save_appointment(lRecid, "[After]")
                    .Dispose()
                End With
                vsfDay.Cell(iAppRow, 10).Text = txtAfter.Text
                ' Same rule as for the before note: a first after note clears the after completion
                ' flag (slot 13) and sets the Button On image in column 4.
                If sDatain = "" Then
                    chkAfter.Checked = False
                    sAppDetails(13) = "False"
                    With New WDABase
                        .save_appointment(lRecid, "[After_complete]")
                        .Dispose()
                    End With
                    vsfDay.Cell(iAppRow, 4).SetImage("Button On")
                End If
            End If
        End If
    End Sub

    Private Sub txtDateafter_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateafter.GotFocus
        'get what is selected
        sDatain = txtDateafter.Text
    End Sub

    Private Sub txtDateafter_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateafter.LostFocus
        If Not bSetting Then

            If txtDateafter.Text <> sDatain Then
                ' The text returned by check_date replaces the typed text, and that returned text
                ' is what goes into the array, the database and the grid.
                txtDateafter.Text = check_date(txtDateafter.Text)
                sAppDetails(12) = txtDateafter.Text
                With New WDABase
                    .save_appointment(lRecid, "[After_date]")
                    .Dispose()
                End With
                vsfDay.Cell(iAppRow, 11).Text = txtDateafter.Text
            End If
        End If
    End Sub


    ''' <summary>
    ''' Runs only for user changes. An unchecked box shows Button On and stores False; a checked box
    ''' shows Button Off and stores True. Either way Before_complete is saved.
    ''' </summary>
    Private Sub chkBefore_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBefore.CheckStateChanged
        If Not bSetting Then
            If chkBefore.Checked = False Then
                sAppDetails(9) = "False"
                vsfDay.Cell(iAppRow, 3).SetImage("Button On")
            Else
                sAppDetails(9) = "True"
                vsfDay.Cell(iAppRow, 3).SetImage("Button Off")
            End If
            With New WDABase
                .save_appointment(lRecid, "[Before_complete]")
                .Dispose()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Looks up the address and name by the ID in sAppDetails(4), from Students or Staff depending
    ''' on the option button. It then checks three requirements in turn: a person address, a
    ''' provider and a school address. It stops at the first one that is missing with a message.
    ''' </summary>
    Private Sub cmdEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEmail.Click
        'send an email to the appropriate person
        Dim sName, sProvider, sSchoolemail, sEmail As String

        If optStudent.Checked Then
            sEmail = retrieve_field("Students", "Email", "ID", sAppDetails(4))
            sName = retrieve_field("Students", "Preferred name", "ID", sAppDetails(4))
        Else
            sEmail = retrieve_field("Staff", "School email", "ID", sAppDetails(4))
            sName = retrieve_field("Staff", "First names", "ID", sAppDetails(4))
        End If


        If sEmail = "" Then
            MsgBox(sAppDetails(3) & " does not have an email address")
            Exit Sub
        End If

        sProvider = get_default("Provider")
        If sProvider = "" Then
            MsgBox("You have not yet specified your school's email provider" & vbCr & "This can be done via Configuration / Sending emails")
            Exit Sub
        End If

        sSchoolemail = get_default("School email address")
        If sSchoolemail = "" Then
            MsgBox("You have not yet specified your school's email address" & vbCr & "This can be done via Configuration / Sending emails")
            Exit Sub
        End If

        ' The send form's fields are filled in before it is shown modally. The message uses the
        ' appointment time from slot 2 and the date from slot 1.
        frmOESendemail.bFrommeeting = True
        frmOESendemail.cmbMailto.Text = sEmail
        frmOESendemail.txtSubject.Text = "Message from " & sSitename & " to " & sAppDetails(3)
        frmOESendemail.txtMessage.Text = "Message to " & sAppDetails(3) & vbCrLf & vbCrLf & _
                                         "A meeting with " & sUsername & " has been arranged for " & sAppDetails(2) & " on " & sAppDetails(1) & vbCrLf & vbCrLf & _
                                         "Please contact me prior to the meeting if, for any reason, you are unable to attend"

        frmOESendemail.ShowDialog()
        frmOESendemail.Close()

    End Sub

    ''' <summary>
    ''' The button caption holds the current mode. Hiding sets the height of rows with a blank name
    ''' to 0. Showing sets every row to 20. The loops start at 1, so row 0 is never changed.
    ''' </summary>
    Private Sub cmdHide_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHide.Click
        If cmdHide.Text = "Display only meetings" Then
            cmdHide.Text = "Display all time slots"
            For ir As Int32 = 1 To vsfDay.Rows - 1
                If vsfDay.Cell(ir, 1).Text = "" Then vsfDay.Row(ir).Height = 0
            Next
        Else
            cmdHide.Text = "Display only meetings"
            For ir As Int32 = 1 To vsfDay.Rows - 1
                vsfDay.Row(ir).Height = 20
            Next
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Dim sDay As String
        ' Raised so that setting chkWeekend below does not run chkWeekend_CheckedChanged, which
        ' would save the default and rebuild the grid a second time.
        bSetting = True
        If TabControl1.SelectedIndex = 1 Then
            If get_default("Hide weekend") = "True" Then
                chkWeekend.Checked = True
            Else
                chkWeekend.Checked = False
            End If

            ' Works out the week's Monday from the first three letters of Label2. Tuesday to
            ' Friday step back 1 to 4 days. Saturday and Sunday step forward to the next Monday,
            ' for example Saturday plus 2. Text without one of these abbreviations leaves
            ' sMondatenow unchanged.
            sDay = sLeft(Label2.Text, 3)
            If sDay = "Mon" Then
                sMondatenow = sDatenow
            ElseIf sDay = "Tue" Then
                sMondatenow = DateAdd("d", -1, CDate(sDatenow))
            ElseIf sDay = "Wed" Then
                sMondatenow = DateAdd("d", -2, CDate(sDatenow))
            ElseIf sDay = "Thu" Then
                sMondatenow = DateAdd("d", -3, CDate(sDatenow))
            ElseIf sDay = "Fri" Then
                sMondatenow = DateAdd("d", -4, CDate(sDatenow))
            ElseIf sDay = "Sat" Then
                sMondatenow = DateAdd("d", 2, CDate(sDatenow))
            ElseIf sDay = "Sun" Then
                sMondatenow = DateAdd("d", 1, CDate(sDatenow))
            End If
            setup_vsfweek()
            display_week()
        ElseIf TabControl1.SelectedIndex = 2 Then
            setup_vsfmonth()
            display_month()
        ElseIf TabControl1.SelectedIndex = 3 Then
            load_alarms()
        End If
        bSetting = False
    End Sub

    Private Sub TabControl1_TabIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.TabIndexChanged

    End Sub

    Private Sub txtStudent_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStudent.GotFocus
        sDatain = txtStudent.Text
    End Sub

    ''' <summary>
    ''' Only characters from A to z in character order start a search; this range also covers a few
    ''' symbols between the upper and lower case letters. Any other key turns the grid back on and
    ''' is left to the text box.
    ''' </summary>
    Private Sub txtStudent_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStudent.KeyPress
        Dim sKeyin As String
        Dim lKeyin As Long
        sKeyin = e.KeyChar
        If sKeyin < "A" Or sKeyin > "z" Then
            vsfDay.Enabled = True
            Exit Sub
        End If
        e.KeyChar = ""

        ' The person type is recorded in the row and the array before the search, and bStaff tells
        ' the search form which list to use.
        If optStudent.Checked Then
            frmOESearch.bStaff = False
            sAppDetails(7) = "Student"
            vsfDay.Cell(iAppRow, 7).Text = "Student"
        Else
            frmOESearch.bStaff = True
            sAppDetails(7) = "Staff"
            vsfDay.Cell(iAppRow, 7).Text = "Staff"
        End If


        ' The typed character is handed to the modal search form, and the choice is read back from
        ' its fields after it closes.
        frmOESearch.sKeyin = sKeyin
        frmOESearch.ShowDialog()
        ' These two slots are set before the result is checked, so an empty result still leaves
        ' them updated.
        sAppDetails(3) = txtStudent.Text
        sAppDetails(4) = frmOESearch.lRecid.ToString

        txtStudent.Text = frmOESearch.sStudentname
        ' A returned name books the slot. It turns the editing controls on and sets both
        ' completion flags to True. It then saves with an empty field name, passing the id from
        ' column 13, which is 0 for a free slot.
        If txtStudent.Text <> "" Then
            vsfDay.Cell(iAppRow, 1).Text = txtStudent.Text
            cmbPurpose.Enabled = True
            txtBefore.Enabled = True
            txtAfter.Enabled = True
            txtDetails.Enabled = True
            chkAfter.Enabled = True
            chkBefore.Enabled = True
            cmdEmail.Enabled = True
            cmdPrint.Enabled = True
            cmdDelete.Enabled = True
            txtDateafter.Enabled = True
            sAppDetails(3) = txtStudent.Text
            sAppDetails(4) = frmOESearch.lRecid.ToString
            sAppDetails(9) = "True"
            sAppDetails(13) = "True"
            sAppDetails(14) = slUsername

            With New WDABase
                lKeyin = Val(vsfDay.Cell(iAppRow, 13).Text)
                .save_appointment(lKeyin, "")
                ' The value of lKeyin after the call becomes the record id, which is then written
                ' to grid column 13 and sAppDetails(0).
                lRecid = lKeyin
                .Dispose()
            End With
            cmbPurpose.Focus()
            vsfDay.Cell(iAppRow, 13).Text = lRecid.ToString
            sAppDetails(0) = lRecid.ToString
            ' Both task images show Button Off, to match the True completion flags set above.
            vsfDay.Cell(iAppRow, 3).SetImage("Button Off")
            vsfDay.Cell(iAppRow, 4).SetImage("Button Off")
        End If
        ' The search form is closed and disposed whatever the result, and the grid is turned back
        ' on.
        frmOESearch.Close()
        frmOESearch.Dispose()
        vsfDay.Enabled = True
    End Sub
#End Region

#Region " Week setup "

    ''' <summary>
    ''' Builds 14 columns in pairs: even columns show times, and odd columns 1, 3, 5, 7, 9, 11 and
    ''' 13 show Monday to Sunday. The matching dates go into sDaydates(1) to sDaydates(7).
    ''' </summary>
    Private Sub setup_vsfweek()
        'setup the column headings for the display
        Dim ic As Int32
        Dim ic2 As Long
        Label13.Text = Theday(CDate(sMondatenow))
        lDatecolwidth = 60

        With vsfWeek
            .Cols = 14
            .LeftCol = 0
            .Cell(0, 0).Text = "Time"
            .Cell(0, 2).Text = "Time"
            .Cell(0, 4).Text = "Time"
            .Cell(0, 6).Text = "Time"
            .Cell(0, 8).Text = "Time"

            .Cell(0, 1).Text = Theday1(CDate(sMondatenow), 0)
            sDaydates(1) = Format(CDate(sMondatenow), "dd/MM/yyyy")
            .Cell(0, 3).Text = Theday1(CDate(sMondatenow), 1)
            sDaydates(2) = Format(DateAdd("d", 1, CDate(sMondatenow)), "dd/MM/yyyy")
            .Cell(0, 5).Text = Theday1(CDate(sMondatenow), 2)
            sDaydates(3) = Format(DateAdd("d", 2, CDate(sMondatenow)), "dd/MM/yyyy")
            .Cell(0, 7).Text = Theday1(CDate(sMondatenow), 3)
            sDaydates(4) = Format(DateAdd("d", 3, CDate(sMondatenow)), "dd/MM/yyyy")
            .Cell(0, 9).Text = Theday1(CDate(sMondatenow), 4)
            sDaydates(5) = Format(DateAdd("d", 4, CDate(sMondatenow)), "dd/MM/yyyy")
            .FixedCols = 0
            If Not chkWeekend.Checked Then
                ' With the weekend shown, for a page 840 wide: (840 - 70) / 7 = 110, then minus 60
                ' gives 50 per day column. With it hidden: (840 - 50) / 5 = 158, minus 60 gives
                ' 98.
                ic2 = (TabControl1.TabPages(2).Width - 70) / 7 - lDatecolwidth

                ' Saturday and Sunday headings and sDaydates(6) and sDaydates(7) are only set when
                ' the weekend is shown.
                .Cell(0, 11).Text = Theday1(CDate(sMondatenow), 5)
                sDaydates(6) = Format(DateAdd("d", 5, CDate(sMondatenow)), "dd/MM/yyyy")
                .Cell(0, 13).Text = Theday1(CDate(sMondatenow), 6)
                sDaydates(7) = Format(DateAdd("d", 6, CDate(sMondatenow)), "dd/MM/yyyy")

                .Cell(0, 10).Text = "Time"
                .Cell(0, 12).Text = "Time"

            Else
                ic2 = (TabControl1.TabPages(2).Width - 50) / 5 - lDatecolwidth
            End If
            .Column(0).Width = 100

            For ic = 0 To .Cols - 1
                ' Tests for an even index: for 3, 3 / 2 is 1.5 but 3 \ 2 is 1, so column 3 is a
                ' day column.
                If ic / 2 = ic \ 2 Then
                    .Column(ic).Width = lDatecolwidth
                Else
                    .Column(ic).Width = ic2
                End If
            Next
            ' Hiding the weekend gives columns 10 to 13 a width of 0 rather than removing them.
            If chkWeekend.Checked Then
                For ic = 10 To 13
                    .Column(ic).Width = 0
                Next
            End If
        End With

    End Sub

    ''' <summary>
    ''' Stores the choice as the Hide weekend default, then rebuilds the grid. setup_vsfweek works
    ''' out the widths again with its own margins, so the final widths come from it.
    ''' </summary>
    Private Sub chkWeekend_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWeekend.CheckedChanged
        'reset which columns are displayed
        Dim ic As Int32
        Dim ic2 As Long
        ' Skips all of this while bSetting is raised, as when the tab change handler sets the box
        ' from the stored default.
        If bSetting Then Exit Sub

        If chkWeekend.Checked Then
            save_default("Hide weekend", "True")
        Else
            save_default("Hide weekend", "False")
        End If

        If Not chkWeekend.Checked Then
            ic2 = (TabControl1.TabPages(2).Width - 10) / 7 - lDatecolwidth
        Else
            ic2 = (TabControl1.TabPages(2).Width - 10) / 5 - lDatecolwidth
        End If

        For ic = 0 To vsfWeek.Cols - 1
            If ic / 2 = ic \ 2 Then
                vsfWeek.Column(ic).Width = lDatecolwidth
            Else
                vsfWeek.Column(ic).Width = ic2
            End If
        Next
        setup_vsfweek()
        display_week()
    End Sub

    Private Sub cmdNextWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNextWeek.Click
        ' Stepping by 7 days keeps sMondatenow on a Monday, and the headings, dates and contents
        ' are rebuilt for the new week.
        sMondatenow = DateAdd("d", 7, CDate(sMondatenow))

        setup_vsfweek()
        display_week()
    End Sub

    Private Sub cmdPrevWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrevWeek.Click
        sMondatenow = DateAdd("d", -7, CDate(sMondatenow))
        setup_vsfweek()
        display_week()
    End Sub

#End Region

End Class

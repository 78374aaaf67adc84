''' <summary>
''' Tests of the schedule screen, each starting from a new database with Jo Teacher as the user and
''' two meeting times, 9.00am and 9.30am, every day. Rows go in through run_sql or by driving
''' frmOESchedule with Raise and ClickCell, and come back out through read_sql and the grids' cells.
''' Modal dialogs block the click that opens them, so a Shown handler or a polling timer answers
''' each one from inside the dialog's own message loop. The alarm tests also move the process time
''' zone so that it is 11 o'clock now.
''' </summary>
Public Class ScheduleTests

    ' Answers the search that typing a name opens with the one person it found.
    Private Sub pick_the_one_found(ByVal sender As Object, ByVal e As EventArgs)
        Dim f As frmOESearch = CType(sender, frmOESearch)
        ' BeginInvoke queues the Enter key press so it runs after Shown returns and the dialog is
        ' taking messages, then picks the single match.
        f.BeginInvoke(New MethodInvoker(Sub() Raise(f.txtlook, "OnKeyPress", New KeyPressEventArgs(Chr(13)))))
    End Sub

    ' A new database where Jo Teacher's meetings can be at 9.00am and 9.30am every day.
    Private Sub new_schedule()
        NewDatabase()
        sUsername = "Jo Teacher"
        sRights = ""
        For Each sDay As String In New String() {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday"}
            ' The list is pipe-separated with a trailing pipe, and its times become the day grid's
            ' rows in order: row 1 is 9.00am and row 2 is 9.30am.
            save_default(sDay & " times", "9.00am|9.30am|")
        Next
    End Sub

    <Fact>
    Public Sub MeetingMadeShowsOnItsDayAndInTheAlarms()
        new_schedule()
        run_sql("Insert Into [Students] ([Family name],[First names]) Values (?,?)", "Ngata", "Aroha")
        ' The search that the key press opens is the My.Forms default instance, so the handler is
        ' attached to its Shown event before it appears.
        AddHandler Global.solvelix.My.MyProject.Forms.frmOESearch.Shown, AddressOf pick_the_one_found
        Using f As New frmOESchedule
            f.Show()
            ' A count of 1 is the grid with no alarm in it, and the one meeting raises it to 2.
            Assert.Equal(1, f.grdAlarms.Rows)
            ' Row 2, column 1 is today's 9.30am slot.
            ClickCell(f.vsfDay, 2, 1)
            ' Typing N opens the student search, which answers itself with the only student.
            Raise(f.txtStudent, "OnKeyPress", New KeyPressEventArgs("N"c))
            Raise(f.txtBefore, "OnGotFocus", EventArgs.Empty)
            f.txtBefore.Text = "Bring the consent form"
            Raise(f.txtBefore, "OnLostFocus", EventArgs.Empty)

            Dim dt As DataTable = read_sql("Select [Appointment_date],[Appointment_time],[Student],[User],[Before] from [Appointments]")
            Assert.Equal(1, dt.Rows.Count)
            ' Dates are stored as dd/MM/yyyy text, and the student as "Family name, First names".
            Assert.Equal(Format(Today, "dd/MM/yyyy"), dt.Rows(0)(0).ToString)
            Assert.Equal("9.30am", dt.Rows(0)(1).ToString)
            Assert.Equal("Ngata, Aroha", dt.Rows(0)(2).ToString)
            Assert.Equal("Jo Teacher", dt.Rows(0)(3).ToString)
            Assert.Equal("Bring the consent form", dt.Rows(0)(4).ToString)

            ' Away to the next day and back, the day is read again from the database.
            Raise(f.Button3, "OnClick", EventArgs.Empty)
            ' Button3 steps to the next day, where the 9.30am cell is empty.
            Assert.Equal("", f.vsfDay.Cell(2, 1).Text)
            Raise(f.Button1, "OnClick", EventArgs.Empty)
            Assert.Equal("Ngata, Aroha", f.vsfDay.Cell(2, 1).Text)

            ' Selecting the alarm page fills its grid again.
            f.TabControl1.SelectedTab = f.TabPage4
            Assert.Equal(2, f.grdAlarms.Rows)
            Assert.Equal("Ngata, Aroha", f.grdAlarms.Cell(1, 1).Text)
            Assert.Equal("Prior arrangements", f.grdAlarms.Cell(1, 2).Text)
            Assert.Equal("Bring the consent form", f.grdAlarms.Cell(1, 3).Text)

            ' Once the arrangements are marked made, the alarm goes.
            f.TabControl1.SelectedTab = f.TabPage1
            ClickCell(f.vsfDay, 2, 1)
            ' Ticking chkBefore marks the prior arrangements made, which removes the alarm.
            f.chkBefore.Checked = True
            Assert.Equal(1, f.grdAlarms.Rows)
        End Using
    End Sub

    ' A meeting's email is addressed to the person met: for a staff member, the school email that
    ' the staff screen saves.
    <Fact>
    Public Sub MeetingEmailGoesToTheStaffMembersSchoolEmail()
        Dim sMailto As String = ""
        new_schedule()
        save_default("Provider", "School mail")
        save_default("School email address", "office@school.example")
        run_sql("Insert Into [Staff] ([Family name],[First names],[School email]) Values (?,?,?)", "Tane", "Mere", "mere@school.example")
        AddHandler Global.solvelix.My.MyProject.Forms.frmOESearch.Shown, AddressOf pick_the_one_found
        Using f As New frmOESchedule
            f.Show()
            ' With optStaff set, the search looks in Staff, so T finds Tane.
            f.optStaff.Checked = True
            ClickCell(f.vsfDay, 2, 1)
            Raise(f.txtStudent, "OnKeyPress", New KeyPressEventArgs("T"c))
            ' Registered before the click because cmdEmail shows the email dialog modally; the
            ' answer reads the chosen address and cancels, which lets PerformClick return.
            Answer(Of frmOESendemail)(Sub(d)
                                          sMailto = d.cmbMailto.Text
                                          d.cmdCancel.PerformClick()
                                      End Sub)
            f.cmdEmail.PerformClick()
        End Using
        Assert.Equal("mere@school.example", sMailto)
    End Sub

    ' Reads the print preview that clicking b opens, then closes it.
    Private Function printed(ByVal b As Button) As String
        Dim sText As String = ""
        ' PerformClick blocks while the preview is open, so a 50 ms timer polls the open forms
        ' from inside its message loop.
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms
                                     For Each cpp As C1.Win.C1PrintPreview.C1PrintPreview In f.Controls.OfType(Of C1.Win.C1PrintPreview.C1PrintPreview)()
                                         tmr.Stop()
                                         sText = RenderedText(cpp.Document)
                                         ' Closing the preview ends its modal loop so that the
                                         ' click returns.
                                         f.Close()
                                         Exit Sub
                                     Next
                                 Next
                             End Sub
        tmr.Start()
        b.PerformClick()
        ' If no preview opened, the timer still stops here and the result stays "".
        tmr.Stop()
        Return sText
    End Function

    <Fact>
    Public Sub WeeksPrintShowsEveryDaysMeetingsAndAMeetingsPrintItsDetails()
        new_schedule()
        ' The week view shows this week, or the next one at a weekend.
        Dim dMonday As Date = Today.AddDays(If(Today.DayOfWeek = DayOfWeek.Saturday, 2, 1 - Today.DayOfWeek))
        Dim sSQL As String = "Insert Into [Appointments] ([Appointment_date],[Appointment_time],[Student],[Before],[Before_complete],[After_complete],[User]) Values (?,?,?,?,True,True,'Jo Teacher')"
        run_sql(sSQL, Format(dMonday, "dd/MM/yyyy"), "9.00am", "Ngata, Aroha", "Bring the consent form")
        ' dMonday + 6 is the Sunday of that week.
        run_sql(sSQL, Format(dMonday.AddDays(6), "dd/MM/yyyy"), "9.30am", "Brown, Sam", "")
        save_default("Hide weekend", "True")
        Using f As New frmOESchedule
            f.Show()
            f.TabControl1.SelectedTab = f.TabPage2
            ' The weekend hidden has no width; shown again, it has Sunday's meeting.
            Assert.Equal(0, f.vsfWeek.Column(11).Width)
            f.chkWeekend.Checked = False
            ' In row 2, the 9.30am row, columns 12 and 13 hold Sunday's time and name.
            Assert.Equal("9.30am|Brown, Sam", f.vsfWeek.Cell(2, 12).Text & "|" & f.vsfWeek.Cell(2, 13).Text)
            Dim sWeek As String = printed(f.cmdPrintweek)
            ' The printed week puts four spaces between a meeting's time and its name.
            Assert.Contains("9.00am    Ngata, Aroha", sWeek)
            Assert.Contains("9.30am    Brown, Sam", sWeek)
            ' Row 1, column 1 is Monday's 9.00am meeting, which cmdPrint then prints.
            ClickCell(f.vsfWeek, 1, 1)
            Dim sMeeting As String = printed(f.cmdPrint)
            Assert.Contains("Meeting with Ngata, Aroha at 9.00am on " & Format(dMonday, "dd/MM/yyyy"), sMeeting)
            Assert.Contains("Prior arrangements : Bring the consent form", sMeeting)
        End Using
    End Sub

    <Fact>
    Public Sub MonthViewShowsItsDayPicturesAndADaysMeetingsInTimeOrder()
        new_schedule()
        Dim sSQL As String = "Insert Into [Appointments] ([Appointment_date],[Appointment_time],[Student],[Before_complete],[After_complete],[User]) Values (?,?,?,True,True,'Jo Teacher')"
        run_sql(sSQL, Format(Today, "dd/MM/yyyy"), "2.30pm", "Ngata, Aroha")
        run_sql(sSQL, Format(Today, "dd/MM/yyyy"), "9.00am", "Brown, Sam")
        ' sApppath is pointed at the folder the assembly holding WDABase was loaded from.
        sApppath = IO.Path.GetDirectoryName(New Uri(GetType(WDABase).Assembly.CodeBase).LocalPath)
        Using f As New frmOESchedule
            f.Show()
            f.TabControl1.SelectedTab = f.TabPage3
            ' The first week's Sunday is always one of the month's days.
            Dim oFind As Reflection.MethodInfo = GetType(FlexCell.GridImages).GetMethod("Find", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' GridImages.Find is not public, so it is reached by reflection; a result other than
            ' Nothing means the cell's ImageKey names a loaded image.
            Assert.NotNull(oFind.Invoke(f.vsfmonth.Images, New Object() {f.vsfmonth.Cell(1, 7).ImageKey}))
            ' A click on today lists its meetings, the morning's first.
            Dim iCell As Integer = (New Date(Today.Year, Today.Month, 1).DayOfWeek + 6) Mod 7 + Today.Day - 1
            ' Each week takes two grid rows and Monday is column 1, so 11 gives row (1 Mod 5) × 2
            ' + 2 = 4 and column 11 Mod 7 + 1 = 5; Mod 5 folds a sixth week onto the first.
            ClickCell(f.vsfmonth, (iCell \ 7 Mod 5) * 2 + 2, iCell Mod 7 + 1)
            ' The 2.30pm meeting was inserted first, so this order comes from its time.
            Assert.Equal("9.00am Brown, Sam|2.30pm Ngata, Aroha", String.Join("|", f.lstApps2.Items.Cast(Of String)))
        End Using
    End Sub

    ' Starts the main screen with the alarm on, its advance sAdvance and Jo Teacher's meeting today
    ' at the time fTime gives, on a clock at 11am (in a time zone where it is 11 o'clock now), and
    ' returns the alarm's message.
    Private Function alarm_at_start(ByVal sAdvance As String, ByVal fTime As Func(Of String)) As String
        Dim sMessage As String = ""
        Dim sZone As String = Environment.GetEnvironmentVariable("TZ")
        ' Etc/GMT signs are inverted: at 14:00 UTC the value is Etc/GMT+3, which is UTC−3, making
        ' it 11 o'clock local; zero formats as Etc/GMT0.
        Environment.SetEnvironmentVariable("TZ", "Etc/GMT" & (Date.UtcNow.Hour - 11).ToString("+0;-0;0"))
        ' Clearing the cache makes TimeZoneInfo.Local read TZ again.
        TimeZoneInfo.ClearCachedData()
        Try
            NewDatabase()
            sUsername = "Jo Teacher"
            save_default("Alarm active", "1")
            save_default("Alarm advance", sAdvance)
            ' fTime is called after the zone change, so a time built from Now is local 11 o'clock
            ' time.
            run_sql("Insert Into [Appointments] ([Appointment_date],[Appointment_time],[Student],[User]) Values (?,?,?,?)", Format(Today, "dd/MM/yyyy"), fTime(), "Ngata, Aroha", "Jo Teacher")
            Dim tmr As New Timer With {.Interval = 50}
            AddHandler tmr.Tick, Sub()
                                     For Each f As Form In Application.OpenForms
                                         If f.Visible AndAlso f.GetType.Name = "MessageBoxForm" Then
                                             tmr.Stop()
                                             ' The message box's text sits in a non-public field,
                                             ' read by reflection before the box is closed.
                                             sMessage = CStr(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                                             f.Close()
                                             Exit For
                                         End If
                                     Next
                                 End Sub
            tmr.Start()
            Dim fMain As frmOEMain = Global.solvelix.My.MyProject.Forms.frmOEMain
            ' Showing the main screen runs its start-up alarm check, and any message box opens
            ' modally inside this call.
            fMain.Show()
            tmr.Stop()
            fMain.Close()
            fMain.Dispose()
        Finally
            ' The Finally restores the caller's zone even when a step above fails.
            Environment.SetEnvironmentVariable("TZ", sZone)
            TimeZoneInfo.ClearCachedData()
        End Try
        Return sMessage
    End Function

    <Fact>
    Public Sub MeetingInTheTwelveOClockHourRaisesItsAlarm()
        ' At any minute past 11, 12.18pm is between 19 and 78 minutes away, so it falls inside a
        ' 90-minute advance.
        Assert.Equal("You have a scheduled appointment with Ngata, Aroha at 12.18pm", alarm_at_start("90", Function() "12.18pm"))
    End Sub

    <Fact>
    Public Sub WithTheAdvanceEmptyAMeetingInFiveMinutesRaisesItsAlarmAtTheStart()
        Assert.Contains("Ngata, Aroha", alarm_at_start("", Function()
                                                             Dim t As Date = Now.AddMinutes(5)
                                                             ' Format's "h" is the 12-hour hour, so a meeting at
                                                             ' 11.07 local time gives "11.07am".
                                                             Return Format(t, "h.mm") & If(t.Hour < 12, "am", "pm")
                                                         End Function))
    End Sub
End Class

Public Class ScheduleTests

    ' Answers the search that typing a name opens with the one person it found.
    Private Sub pick_the_one_found(ByVal sender As Object, ByVal e As EventArgs)
        Dim f As frmOESearch = CType(sender, frmOESearch)
        f.BeginInvoke(New MethodInvoker(Sub() Raise(f.txtlook, "OnKeyPress", New KeyPressEventArgs(Chr(13)))))
    End Sub

    <Fact>
    Public Sub MeetingMadeShowsOnItsDayAndInTheAlarms()
        NewDatabase()
        sUsername = "Jo Teacher"
        sRights = ""
        For Each sDay As String In New String() {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday"}
            save_default(sDay & " times", "9.00am|9.30am|")
        Next
        run_sql("Insert Into [Students] ([Family name],[First names]) Values (?,?)", "Ngata", "Aroha")
        AddHandler Global.solvelix.My.MyProject.Forms.frmOESearch.Shown, AddressOf pick_the_one_found
        Using f As New frmOESchedule
            f.Show()
            Assert.Equal(1, f.grdAlarms.Rows)
            ClickCell(f.vsfDay, 2, 1)
            Raise(f.txtStudent, "OnKeyPress", New KeyPressEventArgs("N"c))
            Raise(f.txtBefore, "OnGotFocus", EventArgs.Empty)
            f.txtBefore.Text = "Bring the consent form"
            Raise(f.txtBefore, "OnLostFocus", EventArgs.Empty)

            Dim dt As DataTable = read_sql("Select [Appointment_date],[Appointment_time],[Student],[User],[Before] from [Appointments]")
            Assert.Equal(1, dt.Rows.Count)
            Assert.Equal(Format(Today, "dd/MM/yyyy"), dt.Rows(0)(0).ToString)
            Assert.Equal("9.30am", dt.Rows(0)(1).ToString)
            Assert.Equal("Ngata, Aroha", dt.Rows(0)(2).ToString)
            Assert.Equal("Jo Teacher", dt.Rows(0)(3).ToString)
            Assert.Equal("Bring the consent form", dt.Rows(0)(4).ToString)

            ' Away to the next day and back, the day is read again from the database.
            Raise(f.Button3, "OnClick", EventArgs.Empty)
            Assert.Equal("", f.vsfDay.Cell(2, 1).Text)
            Raise(f.Button1, "OnClick", EventArgs.Empty)
            Assert.Equal("Ngata, Aroha", f.vsfDay.Cell(2, 1).Text)

            f.TabControl1.SelectedTab = f.TabPage4
            Assert.Equal(2, f.grdAlarms.Rows)
            Assert.Equal("Ngata, Aroha", f.grdAlarms.Cell(1, 1).Text)
            Assert.Equal("Prior arrangements", f.grdAlarms.Cell(1, 2).Text)
            Assert.Equal("Bring the consent form", f.grdAlarms.Cell(1, 3).Text)

            ' Once the arrangements are marked made, the alarm goes.
            f.TabControl1.SelectedTab = f.TabPage1
            ClickCell(f.vsfDay, 2, 1)
            f.chkBefore.Checked = True
            Assert.Equal(1, f.grdAlarms.Rows)
        End Using
    End Sub

    ' A meeting's email is addressed to the person met: for a staff member, the school email that
    ' the staff screen saves.
    <Fact>
    Public Sub MeetingEmailGoesToTheStaffMembersSchoolEmail()
        Dim sMailto As String = ""
        NewDatabase()
        sUsername = "Jo Teacher"
        sRights = ""
        For Each sDay As String In New String() {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday"}
            save_default(sDay & " times", "9.00am|9.30am|")
        Next
        save_default("Provider", "School mail")
        save_default("School email address", "office@school.example")
        run_sql("Insert Into [Staff] ([Family name],[First names],[School email]) Values (?,?,?)", "Tane", "Mere", "mere@school.example")
        AddHandler Global.solvelix.My.MyProject.Forms.frmOESearch.Shown, AddressOf pick_the_one_found
        Using f As New frmOESchedule
            f.Show()
            f.optStaff.Checked = True
            ClickCell(f.vsfDay, 2, 1)
            Raise(f.txtStudent, "OnKeyPress", New KeyPressEventArgs("T"c))
            Answer(Of frmOESendemail)(Sub(d)
                                          sMailto = d.cmbMailto.Text
                                          d.cmdCancel.PerformClick()
                                      End Sub)
            f.cmdEmail.PerformClick()
        End Using
        Assert.Equal("mere@school.example", sMailto)
    End Sub
End Class

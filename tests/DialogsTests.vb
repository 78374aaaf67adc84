Public Class DialogsTests

    ' The staff screen's categories are edited in the pick list, which saves them under the default
    ' the screen reloads them from; the screen is usable again afterwards.
    <Fact>
    Public Sub StaffCategoryAddedInThePickListIsOffered()
        Using f As frmOEStaff = StaffTests.OpenStaff()
            Answer(Of frmOEPopup)(Sub(d)
                                      d.lstItems.SelectedItem = "Parent"
                                      d.cmdDelete.PerformClick()
                                      d.txtItem.Text = "Ranger"
                                      d.cmdAdd.PerformClick()
                                      d.cmdSave.PerformClick()
                                  End Sub)
            f.cmdUpdateCategories.PerformClick()
            Assert.Contains("|Ranger|", get_default("Categories"))
            Assert.DoesNotContain("|Parent|", get_default("Categories"))
            Assert.True(f.cmbCategory.Items.Contains("Ranger"))
            Assert.True(f.Enabled)
        End Using
    End Sub

    ' Doctors are entered as Name~Phone~Address; one entered again by name is changed. The list
    ' comes back to the staff screen, saved.
    <Fact>
    Public Sub StaffDoctorsEnteredInTheListAreSavedAndOffered()
        Using f As frmOEStaff = StaffTests.OpenStaff()
            Answer(Of frmOEPopupdocs)(Sub(d)
                                          For Each a() As String In New String()() {New String() {"Dr Lee", "555 1234", "Clinic Rd"}, New String() {"Dr Ng", "555 9876", "Main St"}, New String() {"Dr Lee", "555 0000", "Clinic Rd"}}
                                              d.txtName.Text = a(0) : d.txtPhone.Text = a(1) : d.txtAddress.Text = a(2)
                                              d.cmdAdd.PerformClick()
                                          Next
                                          d.cmdSave.PerformClick()
                                      End Sub)
            CType(f.TabPage5.Parent, TabControl).SelectedTab = f.TabPage5
            f.cmdUpdatedoctors.PerformClick()
            Assert.Equal("Dr Lee~555 0000~Clinic Rd|Dr Ng~555 9876~Main St|", get_default("Doctors"))
            Assert.Equal(2, f.cmbDoctors.Items.Count)
            Assert.Equal("Dr Ng", f.cmbDoctors.Items(1))
        End Using
    End Sub

    ' The students screen's search: the typed start of a family name and Enter find the one
    ' student, who is then shown.
    <Fact>
    Public Sub SearchFindsTheStudentAndShowsThem()
        test_structure(NewDatabase())
        run_sql("Insert Into [Students] ([Family name], [First names]) Values (?, ?)", "Tane", "Mere")
        run_sql("Insert Into [Students] ([Family name], [First names]) Values (?, ?)", "Smith", "Ann")
        Using f As New frmOEStudents
            f.Show()
            Answer(Of frmOESearch)(Sub(d)
                                       d.txtlook.Text = "sm"
                                       Raise(d.txtlook, "OnKeyPress", New KeyPressEventArgs(Chr(13)))
                                   End Sub)
            f.cmdSearch.PerformClick()
            Assert.Equal(2L, f.lStudentrec)
            Assert.Equal("Smith", f.txtFamilyname.Text)
        End Using
    End Sub

    ' The events screen's document choice, for a user with the right to it: the codes ticked are
    ' saved to the event and come back ticked next time; Cancel leaves the event as it was.
    <Fact>
    Public Sub DocselectGivesBackTheTickedCodes()
        test_structure(NewDatabase())
        sRights = StrDup(22, "1")
        Using f As frmOEEvents = EventsTests.OpenWithEvent()
            f.cmdDocs.PerformClick()
            Dim iShown As Integer
            Answer(Of frmOEDocselect)(Sub(d)
                                          For i As Integer = 0 To d.clbDocs.Items.Count - 1
                                              d.clbDocs.SetItemChecked(i, i = 0 Or d.clbDocs.Items(i) = "06.0 Parental Consent")
                                          Next
                                          d.cmdOK.PerformClick()
                                      End Sub)
            f.cmdVisidocs.PerformClick()
            Assert.Equal("|01.0|06.0|", read_sql("Select [Visidocs] from [Events]").Rows(0)(0).ToString)
            Answer(Of frmOEDocselect)(Sub(d)
                                          iShown = d.clbDocs.CheckedItems.Count
                                          d.clbDocs.SetItemChecked(1, True)
                                          d.cmdCancel.PerformClick()
                                      End Sub)
            f.cmdVisidocs.PerformClick()
            Assert.Equal(2, iShown)
            Assert.Equal("|01.0|06.0|", read_sql("Select [Visidocs] from [Events]").Rows(0)(0).ToString)
        End Using
        sRights = ""
    End Sub

    ' The events clicked in the list (a second click lets one go again) are added to the staff
    ' member.
    <Fact>
    Public Sub StaffMemberGetsTheEventsPicked()
        Using f As frmOEStaff = StaffTests.OpenStaff()
            run_sql("Insert Into [Events] ([Title], [Startdate]) Values (?, ?)", "Camp", "1/3/2026")
            run_sql("Insert Into [Events] ([Title], [Startdate]) Values (?, ?)", "Tramp", "9/4/2026")
            Answer(Of frmOEAddevent)(Sub(d)
                                         ClickCell(d.grdEvents, 1, 3)
                                         ClickCell(d.grdEvents, 2, 3)
                                         ClickCell(d.grdEvents, 1, 3)
                                         d.cmdAdd.PerformClick()
                                     End Sub)
            CType(f.TabPage3.Parent, TabControl).SelectedTab = f.TabPage3
            f.cmdAddEvent.PerformClick()
            Dim dt As DataTable = read_sql("Select [Event ID], [Event Title] from [Staff Events]")
            Assert.Equal(1, dt.Rows.Count)
            Assert.Equal("Tramp", dt.Rows(0)(1).ToString)
        End Using
    End Sub

    ' View on a document of the configuration screen's risk page shows the stored document.
    <Fact>
    Public Sub DocshowShowsTheStoredDocument()
        NewDatabase()
        run_sql("Update [Documents] Set [Contents] = ? Where [Title] = ?", "{\rtf1 Consent for all day trips\par}", "05.0 Blanket Consent")
        Using f As New frmOEConfig
            f.Show()
            f.cmdRisks.PerformClick()
            For r As Integer = 1 To f.grdDocsattached.Rows - 1
                If f.grdDocsattached.Cell(r, 0).Text = "05.0 Blanket Consent" Then ClickCell(f.grdDocsattached, r, 1)
            Next
            Using d As frmOEDocshow = Application.OpenForms.OfType(Of frmOEDocshow).Single
                Assert.Contains("Consent for all day trips", d.rtbDoc.Text)
                Assert.Equal("05.0 Blanket Consent (2 pages)", d.Text)
            End Using
        End Using
    End Sub

    ' A goal added with a benchmark from the students screen (right-click on a goal) is shown
    ' after the goals and stored in the student's [Goals].
    <Fact>
    Public Sub GoalAddedIsStoredAndShown()
        test_structure(NewDatabase())
        run_sql("Insert Into [Students] ([Family name], [First names], [SMS Number], [Goals]) Values (?, ?, ?, ?)", "Tane", "Mere", "200", "Swim|Float0|~" & Chr(241) & "~" & Chr(241) & "~")
        Using f As frmOEStudents = StudentsTests.OpenWith(1)
            Answer(Of frmOEAddgoal)(Sub(d)
                                        d.txtNewgoal.Text = "Run"
                                        d.txtNewbenchmark1.Text = "5 km"
                                        d.cmdOK.PerformClick()
                                    End Sub)
            ClickCell(f.grdIndividual, 1, 1)
            Raise(f.grdIndividual, "OnMouseClick", New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
            Assert.Equal(5, f.grdIndividual.Rows)
            Assert.Equal("Run", f.grdIndividual.Cell(3, 1).Text)
            Assert.Equal("Swim|Float0|~Run|5 km0|~" & Chr(241) & "~" & Chr(241) & "~", read_sql("Select [Goals] from [Students]").Rows(0)(0).ToString)
        End Using
    End Sub

    ' The students screen's dentists go through the same list as the doctors, under their own
    ' default: one deleted and one added are saved and offered.
    <Fact>
    Public Sub StudentDentistsEnteredInTheListAreSavedAndOffered()
        test_structure(NewDatabase())
        save_default("Dentists", "Dr Old~555 1111~Low St|")
        Using f As New frmOEStudents
            f.Show()
            Answer(Of frmOEPopupdocs)(Sub(d)
                                          d.lstItems.SelectedIndex = 0
                                          d.cmdDelete.PerformClick()
                                          d.txtName.Text = "Dr Tooth" : d.txtPhone.Text = "555 4321" : d.txtAddress.Text = "High St"
                                          d.cmdAdd.PerformClick()
                                          d.cmdSave.PerformClick()
                                      End Sub)
            Raise(f.cmdUpdatedentists, "OnClick", EventArgs.Empty)
            Assert.Equal("Dr Tooth~555 4321~High St|", get_default("Dentists"))
            Assert.True(f.cmbDentists.Items.Contains("Dr Tooth"))
            Assert.False(f.cmbDentists.Items.Contains("Dr Old"))
        End Using
    End Sub
End Class

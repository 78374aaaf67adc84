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

    ' The typed start of a family name finds the student, or the staff member when bStaff is set.
    <Fact>
    Public Sub SearchFindsAStudentOrAStaffMember()
        NewDatabase()
        run_sql("Insert Into [Students] ([Family name], [First names]) Values (?, ?)", "Smith", "Ann")
        run_sql("Insert Into [Staff] ([Family name], [First names]) Values (?, ?)", "Jones", "Bob")
        run_sql("Insert Into [Staff] ([Family name], [First names]) Values (?, ?)", "Smart", "Cy")
        For Each bStaff As Boolean In New Boolean() {False, True}
            Using f As New frmOESearch
                f.bStaff = bStaff
                f.sKeyin = "s"
                f.Show()
                f.txtlook.Text = "sm"
                Assert.Equal(2, f.vsfFound.Rows)
                ' Enter in the search box takes the one match.
                GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.txtlook, New Object() {New KeyPressEventArgs(Chr(13))})
                Assert.Equal(If(bStaff, 2L, 1L), f.lRecid)
                Assert.Equal(If(bStaff, "Smart, Cy", "Smith, Ann"), f.sStudentname)
            End Using
        Next
    End Sub

    ' The event's documents come in and go back as "|code|" pieces; Cancel gives back "Cancel".
    <Fact>
    Public Sub DocselectGivesBackTheTickedCodes()
        Using f As New frmOEDocselect
            f.sDocselected = "|01.0|"
            f.Show()
            Assert.Equal(1, f.clbDocs.CheckedItems.Count)
            f.clbDocs.SetItemChecked(f.clbDocs.FindString("06.0"), True)
            f.cmdOK.PerformClick()
            Assert.Equal("|01.0|06.0|", f.sDocselected)
            f.Show()
            f.cmdCancel.PerformClick()
            Assert.Equal("Cancel", f.sDocselected)
        End Using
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

    <Fact>
    Public Sub DocshowShowsTheStoredDocument()
        NewDatabase()
        run_sql("Insert Into [Documents] ([Title], [Contents]) Values (?, ?)", "05.0 Blanket Consent", "{\rtf1 Consent for all day trips\par}")
        Using f As New frmOEDocshow
            f.sName = "05.0 Blanket Consent"
            f.iNum = 2
            f.setup()
            f.Show()
            Assert.Contains("Consent for all day trips", f.rtbDoc.Text)
        End Using
    End Sub
End Class

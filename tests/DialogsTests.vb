Public Class DialogsTests

    Private Sub run_sql(ByVal sSQL As String, ByVal ParamArray aValues() As Object)
        Dim w As New WDABase
        w.OpenConnection()
        w.SQL = sSQL
        w.InitialiseCommand()
        For Each v As Object In aValues
            w.Command.Parameters.AddWithValue("?", v)
        Next
        w.Command.ExecuteNonQuery()
        w.Dispose()
    End Sub

    ' The pick list is edited as its callers open it, modally over their screen, and saved under the
    ' default they reload from; their screen is usable again afterwards.
    <Fact>
    Public Sub PopupSavesTheEditedListUnderItsDefault()
        NewDatabase()
        Using fScreen As New Form, f As New frmOEPopup
            fScreen.Show()
            f.sList = " |Spouse|Partner"
            f.sPurpose = "Relationships"
            f.setup()
            Dim tmr As New Timer With {.Interval = 50}
            AddHandler tmr.Tick, Sub()
                                     If Not f.Visible Then Exit Sub
                                     tmr.Stop()
                                     f.lstItems.SelectedItem = "Partner"
                                     f.cmdDelete.PerformClick()
                                     f.txtItem.Text = "Friend"
                                     f.cmdAdd.PerformClick()
                                     f.cmdSave.PerformClick()
                                 End Sub
            tmr.Start()
            f.ShowDialog()
            Assert.Equal(" |Spouse|Friend|", get_default("Relationships"))
            Assert.Equal(" |Spouse|Friend|", f.sList)
            Assert.True(fScreen.Enabled)
        End Using
    End Sub

    ' An entry is Name~Phone~Address; adding one of the same name changes it.
    <Fact>
    Public Sub PopupdocsChangesAnEntryByNameAndSavesTheList()
        NewDatabase()
        Using f As New frmOEPopupdocs
            f.sList = "Dr Lee~555 1234~Clinic Rd|Dr Ng~555 9876~Main St|"
            f.sPurpose = "Doctors"
            f.sItem = "Doctor"
            f.setup()
            f.Show()
            f.lstItems.SelectedIndex = 0
            Assert.Equal("555 1234", f.txtPhone.Text)
            f.txtPhone.Text = "555 0000"
            f.cmdAdd.PerformClick()
            f.cmdSave.PerformClick()
            Assert.Equal("Dr Lee~555 0000~Clinic Rd|Dr Ng~555 9876~Main St|", f.sList)
            Assert.Equal(f.sList, get_default("Doctors"))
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

    ' A click on an event's row picks it (column 1 Gold) and a second lets it go; Add tells whether
    ' any is picked.
    <Fact>
    Public Sub AddeventPicksTheClickedEvents()
        NewDatabase()
        run_sql("Insert Into [Events] ([Title], [Startdate]) Values (?, ?)", "Camp", "1/3/2026")
        run_sql("Insert Into [Events] ([Title], [Startdate]) Values (?, ?)", "Tramp", "9/4/2026")
        Using f As New frmOEAddevent
            f.sWho = "Ann Smith"
            f.setup()
            Dim g As FlexCell.Grid = f.grdEvents
            Dim y As Integer = g.Row(0).Height + g.Row(1).Height + g.Row(2).Height \ 2
            For Each iClicks As Integer In New Integer() {2, 1}
                f.Show()
                For i As Integer = 1 To iClicks
                    GetType(Control).GetMethod("OnMouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, New Object() {New MouseEventArgs(MouseButtons.None, 0, 200, y, 0)})
                    GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, New Object() {EventArgs.Empty})
                Next
                f.cmdAdd.PerformClick()
                Assert.Equal(iClicks = 1, f.bSome)
            Next
            Assert.Equal("Tramp", g.Cell(2, 3).Text)
            Assert.Equal(Drawing.Color.Gold, g.Cell(2, 1).BackColor)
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

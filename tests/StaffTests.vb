Public Class StaffTests

    ' The form's controls are Friend to the program, so the tests find them by name.
    Private Shared Function Ctl(ByVal f As Form, ByVal sName As String) As Control
        Return f.Controls.Find(sName, True)(0)
    End Function

    ' Types into a field the way a user does: it takes the focus, gets its text and loses the focus.
    Private Shared Sub Enter(ByVal f As Form, ByVal sName As String, ByVal sText As String)
        Dim c As Control = Ctl(f, sName)
        Raise(c, "OnGotFocus", EventArgs.Empty)
        c.Text = sText
        Raise(c, "OnLostFocus", EventArgs.Empty)
    End Sub

    ' Picks an entry from a list the screen filled when it opened.
    Private Shared Sub Pick(ByVal f As Form, ByVal sName As String, ByVal sItem As String)
        Dim c As ComboBox = CType(Ctl(f, sName), ComboBox)
        Raise(c, "OnGotFocus", EventArgs.Empty)
        c.SelectedItem = sItem
        Raise(c, "OnLostFocus", EventArgs.Empty)
    End Sub

    Private Shared Function Staff() As DataTable
        Return read_sql("Select * from [Staff]")
    End Function

    ' Opens the staff screen on a new database, as the main screen does.
    Friend Shared Function OpenStaff(Optional ByVal sOrgCategory As String = "") As Form
        NewDatabase()
        lMainsizex = 1200 : lMainsizey = 800
        Dim f As Form = New frmOEStaff()
        f.Show()
        CType(Ctl(f, "cmdAdd"), Button).PerformClick()
        Enter(f, "txtFamilyname", "Tane")
        Enter(f, "txtFirstnames", "Mere")
        If sOrgCategory = "" Then Pick(f, "cmbCategory", "Teacher") Else Enter(f, "cmbCategory", sOrgCategory)
        Return f
    End Function

    ' The search dialog is modal: once it shows, type the start of the name and press Enter.
    Private Shared Sub Search(ByVal f As Form, ByVal sLook As String)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each s As Form In Application.OpenForms
                                   If s.Name = "frmOEStaffSearch" AndAlso s.Visible Then
                                       t.Stop()
                                       Ctl(s, "txtlook").Text = sLook
                                       Raise(Ctl(s, "txtlook"), "OnKeyPress", New KeyPressEventArgs(Chr(13)))
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        CType(Ctl(f, "cmdSearch"), Button).PerformClick()
        t.Dispose()
    End Sub

    <Fact>
    Public Sub StaffMemberIsAddedFoundAndShownAgain()
        Using f As Form = OpenStaff()
            Dim r As DataRow = Staff().Rows(0)
            Assert.Equal("Tane", r("Family name").ToString)
            Assert.Equal("Mere", r("First names").ToString)
            Assert.Equal("Teacher", r("Category").ToString)

            CType(Ctl(f, "cmdAdd"), Button).PerformClick()
            Assert.Equal("", Ctl(f, "txtFamilyname").Text)
            Search(f, "ta")
            Assert.Equal("Tane", Ctl(f, "txtFamilyname").Text)
            Assert.Equal("Mere", Ctl(f, "txtFirstnames").Text)
            Assert.Equal("Teacher", Ctl(f, "cmbCategory").Text)
            Assert.Equal(0, CType(Ctl(f, "TabControl1"), TabControl).SelectedIndex)

            ' A qualification ticked as held is still ticked when the member is found again.
            Pick(f, "cmbQuals", "RLSSNZ Resus")
            ClickCell(CType(Ctl(f, "grdQuals"), FlexCell.Grid), 1, 1)
            CType(Ctl(f, "cmdAdd"), Button).PerformClick()
            Search(f, "ta")
            Assert.Equal("1", CType(Ctl(f, "grdQuals"), FlexCell.Grid).Cell(1, 1).Text)
        End Using
    End Sub

    ' Found after a male member with ticks, a member with none shows no gender and no ticks.
    <Fact>
    Public Sub NextStaffMemberFoundKeepsNoneOfThePreviousTicks()
        NewDatabase()
        run_sql("INSERT INTO [Staff] ([Family name],[Gender],[FACurrent],[Police vetted]) VALUES ('Adams','Male',True,True)")
        run_sql("INSERT INTO [Staff] ([Family name],[Gender],[FACurrent],[Police vetted]) VALUES ('Brown','',False,False)")
        lMainsizex = 1200 : lMainsizey = 800
        Using f As Form = New frmOEStaff()
            f.Show()
            Search(f, "ad")
            Assert.True(CType(Ctl(f, "chkVetted"), CheckBox).Checked)
            Search(f, "br")
            Assert.Equal("Brown", Ctl(f, "txtFamilyname").Text)
            For Each sBox As String In New String() {"optMale", "chkFACurrent", "chkVetted"}
                Assert.False(CBool(CObj(Ctl(f, sBox)).Checked), sBox)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub LicenceEnteredIsSaved()
        Using f As Form = OpenStaff()
            Enter(f, "txtLicenseNo", "DL1234")
            Assert.Equal("DL1234", Staff().Rows(0)("License No").ToString)
        End Using
    End Sub

    ' Typed for a staff member already stored, each is saved whole by the update.
    <Theory>
    <InlineData("txtMedicalert", "Medic Alert", "MA1234")>
    <InlineData("txtFAComment", "FAComment", "Renewal booked for October")>
    <InlineData("txtDiet", "Diet requirements", "No ""hot"" food")>
    <InlineData("txtVeh1Make", "Veh1Make", "Mercedes-Benz V")>
    Public Sub DetailTypedForAStoredMemberIsSaved(ByVal sBox As String, ByVal sField As String, ByVal sText As String)
        Using f As Form = OpenStaff()
            Enter(f, sBox, sText)
            Assert.Equal(sText, Staff().Rows(0)(sField).ToString)
        End Using
    End Sub

    ' A MUSAC staff.mdb whose StExtra has Adams's address and marks Brown a reliever.
    <Fact>
    Public Sub MusacImportBringsInDetailsAndLeavesOutTheReliever()
        Dim sYeardb As String = NewDatabase()
        sCMPath = sDbasepath & "\musac"
        IO.Directory.CreateDirectory(Replace(sCMPath, "\", "/"))
        dbname = sCMPath & "\staff.mdb"
        IO.File.Create(Replace(dbname, "\", "/")).Close()
        Dim sCols As String = String.Join(", ", Enumerable.Range(1, 95).Select(Function(i) "[C" & i & "] TEXT(50)"))
        For Each s As String In New String() {"CREATE TABLE [Teachers] ([Teacherpointer] LONG, [Teachersurname] TEXT(50), [Teacherfirstnames] TEXT(50), [Teachercode] TEXT(10), [Email_address] TEXT(50))",
                "CREATE TABLE [StExtra] ([Staff ID] LONG, " & sCols & ")", "CREATE TABLE [StExtra3] ([Staff ID] LONG, " & sCols & ")",
                "INSERT INTO [Teachers] VALUES (1, 'Adams', 'Jo', 'JA', '')", "INSERT INTO [Teachers] VALUES (2, 'Brown', 'Al', 'AB', '')",
                "INSERT INTO [StExtra] ([Staff ID], [C9], [C32]) VALUES (1, '1 Main Street', 'Teacher')",
                "INSERT INTO [StExtra] ([Staff ID], [C32]) VALUES (2, 'Reliever')", "INSERT INTO [StExtra3] ([Staff ID], [C38]) VALUES (1, 'True')"}
            run_sql(s)
        Next
        dbname = sYeardb
        lMainsizex = 1200 : lMainsizey = 800
        Using f As Form = New frmOEStaff()
            f.Show()
            CType(Ctl(f, "cmdImport"), Button).PerformClick()
            Dim dt As DataTable = read_sql("Select [Family name],[Address1] from [Staff]")
            Assert.Equal(1, dt.Rows.Count)
            Assert.Equal("1 Main Street", dt.Rows(0)(1).ToString)
        End Using
        sCMPath = ""
    End Sub

    ' A contractor is kept on the organisation page, index 7, which shows the same name.
    <Fact>
    Public Sub ContractorMovesToTheOrganisationPage()
        Using f As Form = OpenStaff("Contractor")
            Assert.Equal(7, CType(Ctl(f, "TabControl1"), TabControl).SelectedIndex)
            Assert.Equal("Tane", Ctl(f, "txtOrgName").Text)
            Assert.Equal("Contractor", Staff().Rows(0)("Category").ToString)
        End Using
    End Sub

End Class

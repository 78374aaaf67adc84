''' <summary>
''' The students screen (frmOEStudents), driven as a user does: its controls are set and their
''' events raised, then the database is read.
''' </summary>
Public Class StudentsTests

    Private Shared Function AddStudent(ByVal sFamily As String, ByVal sPreferred As String, ByVal sSms As String) As Long
        Dim lRec As Long = -999
        Dim db As New WDABase
        ReDim sDetails(100)
        sDetails(1) = sFamily : sDetails(2) = sPreferred : sDetails(3) = sPreferred : sDetails(4) = sSms : sDetails(6) = "9"
        db.save_student(lRec, "[Family name],[First names],[Preferred name],[SMS Number],[Yearlevel],[Changed]")
        db.Dispose()
        Return lRec
    End Function

    ' Picks data row iRow of a grid as the mouse does: pressed, released and clicked.
    Private Shared Sub ClickRow(ByVal grd As FlexCell.Grid, ByVal iRow As Integer)
        ClickCell(grd, iRow, 2)
        Raise(grd, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
    End Sub

    Friend Shared Function OpenWith(ByVal lRec As Long) As frmOEStudents
        Dim f As New frmOEStudents
        f.Show()
        Pick(f, lRec)
        Return f
    End Function

    ' Picks the student of record lRec in the list.
    Private Shared Sub Pick(ByVal f As frmOEStudents, ByVal lRec As Long)
        For r As Integer = 1 To f.vsfStudents.Rows - 1
            If Val(f.vsfStudents.Cell(r, 0).Text) = lRec Then ClickRow(f.vsfStudents, r)
        Next
    End Sub

    ' A new year database with the student Mere Tane (SMS number 200), shown on the screen.
    Private Shared Function OpenNew(ByRef lRec As Long) As frmOEStudents
        test_structure(NewDatabase())
        lRec = AddStudent("Tane", "Mere", "200")
        Return OpenWith(lRec)
    End Function

    ' Answers the next message Yes; its text is added to the list returned.
    Private Shared Function AnswerMessage() As List(Of String)
        Dim lTexts As New List(Of String)
        Answer("MessageBoxForm", Sub(d)
                                     lTexts.Add(CStr(d.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(d)))
                                     d.DialogResult = DialogResult.Yes
                                 End Sub)
        Return lTexts
    End Function

    Private Shared Function Students(ByVal sColumns As String) As DataTable
        Return read_sql("Select " & sColumns & " from [Students] order by [ID]")
    End Function

    <Fact>
    Public Sub OpensAndListsTheStudents()
        test_structure(NewDatabase())
        AddStudent("Tane", "Mere", "200")
        AddStudent("Adams", "Jo", "100")
        Dim f As New frmOEStudents
        f.Show()
        Assert.Equal(3, f.vsfStudents.Rows)
        Assert.Equal("Adams, Jo", f.vsfStudents.Cell(1, 1).Text)
        Assert.Equal("Tane, Mere", f.vsfStudents.Cell(2, 1).Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub StudentPickedInTheListIsShown()
        test_structure(NewDatabase())
        AddStudent("Adams", "Jo", "100")
        Dim lRec As Long = AddStudent("Tane", "Mere", "200")
        Dim f As frmOEStudents = OpenWith(lRec)
        Assert.Equal(lRec, f.lStudentrec)
        Assert.Equal("Tane", f.txtFamilyname.Text)
        Assert.Equal("200", f.lblSMSNumber.Text)
        Assert.Equal("Basic details for Mere Tane", f.lblTop.Text)
        f.Dispose()
    End Sub

    ' Two students added through the screen are each stored under their own SMS number, listed,
    ' and stepped through with < and >.
    <Fact>
    Public Sub StudentsAddedOnTheScreenAreSteppedThrough()
        test_structure(NewDatabase())
        Using f As New frmOEStudents
            f.Show()
            f.cmdAdd.PerformClick()
            TypeInto(f.txtFamilyname, "Tane")
            TypeInto(f.txtPreferredname, "Mere")
            TypeInto(f.txtYear, "9")
            f.cmdAdd.PerformClick()
            Assert.Equal("", f.txtYear.Text)
            TypeInto(f.txtFamilyname, "Adams")
            TypeInto(f.txtPreferredname, "Jo")
            Dim dt As DataTable = Students("[Family name],[Preferred name],[Yearlevel],[SMS Number]")
            Assert.Equal(New Object() {"Tane", "Mere", "9", "1"}, dt.Rows(0).ItemArray)
            Assert.Equal(New Object() {"Adams", "Jo", DBNull.Value, "2"}, dt.Rows(1).ItemArray)
            Assert.Equal("Adams, Jo", f.vsfStudents.Cell(1, 1).Text)
            f.cmdNext.PerformClick()
            Assert.Equal("9", f.txtYear.Text)
            f.cmdNext.PerformClick()
            Assert.Equal("Tane", f.txtFamilyname.Text)
            f.cmdBack.PerformClick()
            Assert.Equal("Adams", f.txtFamilyname.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BoxLeftWithoutAFamilyNameIsRefused()
        test_structure(NewDatabase())
        Using f As New frmOEStudents
            f.Show()
            f.cmdAdd.PerformClick()
            Dim lMessages As List(Of String) = AnswerMessage()
            TypeInto(f.txtFirstnames, "Mere")
            Assert.Equal({"No Family Name specified"}, lMessages)
            Assert.Equal("", f.txtFirstnames.Text)
            Assert.Equal(0, Students("*").Rows.Count)
        End Using
    End Sub

    ' Delete asks, then removes the student and the student's events, and no one else's.
    <Fact>
    Public Sub DeleteRemovesTheStudentAndTheirEvents()
        test_structure(NewDatabase())
        AddStudent("Adams", "Jo", "100")
        Dim lRec As Long = AddStudent("Tane", "Mere", "200")
        run_sql("INSERT INTO [Student Events] ([Student SMS Number],[Event Title]) VALUES ('200','Camp')")
        run_sql("INSERT INTO [Student Events] ([Student SMS Number],[Event Title]) VALUES ('100','Hike')")
        Using f As frmOEStudents = OpenWith(lRec)
            AnswerMessage()
            f.cmdDelete.PerformClick()
            Assert.Equal("Adams", Students("[Family name]").Rows.Cast(Of DataRow).Single()(0))
            Assert.Equal("Hike", read_sql("Select [Event Title] from [Student Events]").Rows.Cast(Of DataRow).Single()(0))
            Assert.Equal(2, f.vsfStudents.Rows)
            Assert.Equal("", f.txtFamilyname.Text)
        End Using
    End Sub

    ' The relationship, a caregiver's medical box, the doctor, the community services card and the
    ' special ed needs are kept when left, and shown when the student is picked again.
    <Fact>
    Public Sub BoxesLeftAreKeptAndShownAgain()
        test_structure(NewDatabase())
        save_default("Doctors", "Dr Lee~555 1234~Clinic Rd|")
        Dim lRec As Long = AddStudent("Tane", "Mere", "200")
        Dim aBoxes() As String = {"cmbRelat1", "txtCG2Medical", "cmbDoctors", "txtComCard", "txtSpecEd"}
        Dim aTexts() As String = {"Mother", "Asthma", "Dr Lee", "CSC 42", "Reader"}
        Using f As frmOEStudents = OpenWith(lRec)
            For i As Integer = 0 To 4
                TypeInto(f.Controls.Find(aBoxes(i), True)(0), aTexts(i))
            Next
            Assert.Equal("555 1234~Clinic Rd", f.lblDoctor.Text)
        End Using
        Assert.Equal(aTexts, Students("[CG1Relationship],[CG2Medical],[Doctor],[Community Services card],[Special Ed Needs]").Rows(0).ItemArray)
        Using f As frmOEStudents = OpenWith(lRec)
            For i As Integer = 0 To 4
                Assert.Equal(aTexts(i), f.Controls.Find(aBoxes(i), True)(0).Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub CaregiverFieldTypedAndLeftIsSaved()
        Dim lRec As Long
        Dim f As frmOEStudents = OpenNew(lRec)
        TypeInto(f.txtCG2Hphone, "07 555 1234")
        TypeInto(f.txtCGComments, "Ring after 4")
        Dim r As DataRow = read_sql("Select [CG2Hphone],[CGComments] from [Students] where [ID] = " & lRec).Rows(0)
        Assert.Equal("07 555 1234", r(0).ToString)
        Assert.Equal("Ring after 4", r(1).ToString)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub MedicalChangeIsSaved()
        Dim lRec As Long
        Dim f As frmOEStudents = OpenNew(lRec)
        ' The tetanus date is put into the dd/MM/yyyy form before it is kept.
        TypeInto(f.txtTetdate, "5 March 2024")
        Assert.Equal("05/03/2024", f.txtTetdate.Text)
        Assert.Equal("05/03/2024", read_sql("Select [Tetanus date] from [Students] where [ID] = " & lRec).Rows(0)(0).ToString)
        ' A mistyped date is refused and the date kept before stays.
        AnswerMessage()
        TypeInto(f.txtTetdate, "not a date")
        Assert.Equal("05/03/2024", f.txtTetdate.Text)
        Assert.Equal("05/03/2024", read_sql("Select [Tetanus date] from [Students] where [ID] = " & lRec).Rows(0)(0).ToString)
        ' A diet note cleared is stored cleared, and a health care plan's end date is kept though
        ' its start date is empty.
        TypeInto(f.txtDiet, "No nuts")
        TypeInto(f.txtDiet, "")
        TypeInto(f.txtHCPTo, "5 March 2024")
        Assert.Equal(New Object() {"", "05/03/2024"}, read_sql("Select [Diet],[HCPTo] from [Students] where [ID] = " & lRec).Rows(0).ItemArray)
        f.Dispose()
    End Sub

    ' An allergy added in its grid is kept when the grid is left; the medical approvals are typed
    ' in the box the button shows.
    <Fact>
    Public Sub AllergyAndApprovalsAreKept()
        Dim lRec As Long
        Using f As frmOEStudents = OpenNew(lRec)
            f.TabControl1.SelectedIndex = 3
            f.cmdAlterAllergies.PerformClick()
            f.grdAllergies.Cell(1, 1).Text = "Nuts"
            Raise(f.grdAllergies, "OnLostFocus", EventArgs.Empty)
            Answer("Medical approvals", Sub(d)
                                            d.Controls.OfType(Of TextBox).Single().Text = "Inhaler as needed"
                                            d.DialogResult = DialogResult.OK
                                        End Sub)
            f.cmdApprovals.PerformClick()
            Assert.Equal(New Object() {"Nuts|", "Inhaler as needed"}, Students("[Allergies],[Medical approvals]").Rows(0).ItemArray)
        End Using
    End Sub

    ' Reset stores the default goals, shown on the Goals page, which lies over the pictures.
    <Fact>
    Public Sub GoalsResetIsStored()
        Dim lRec As Long
        Using f As frmOEStudents = OpenNew(lRec)
            f.cmdActionplan.PerformClick()
            f.TabControl2.SelectedIndex = 2
            Assert.Equal(0, f.Panel6.Controls.GetChildIndex(f.TabControl2))
            AnswerMessage()
            f.cmdReset.PerformClick()
            Assert.Equal("e.g. To swim 1 km", f.grdIndividual.Cell(1, 1).Text)
            Assert.StartsWith("e.g. To swim 1 km|Can swim 0.5km0|", Students("[Goals]").Rows(0)(0).ToString)
        End Using
    End Sub

    ' The photograph, signature and footprint are found in their folders by the student's SMS
    ' number and shown; a student without them shows none, and picking the first again shows his.
    <Fact>
    Public Sub PicturesAreShownForTheirStudent()
        test_structure(NewDatabase())
        Dim sDir As String = sDbasepath & "\photos"
        IO.Directory.CreateDirectory(Replace(sDir, "\", "/"))
        Using b As New Drawing.Bitmap(4, 4)
            b.Save(Replace(sDir, "\", "/") & "/200.jpg", Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        For Each sKind As String In New String() {"Photo", "Sig", "Foot"}
            save_default(sKind & "Dir", sDir)
            save_default(sKind & "Format", "School SMS ID.jpg  e.g.  13579.jpg")
        Next
        Dim lMere As Long = AddStudent("Tane", "Mere", "200")
        Dim lJo As Long = AddStudent("Adams", "Jo", "100")
        Using f As frmOEStudents = OpenWith(lMere)
            Dim boxes() As PictureBox = {f.PicPhotograph, f.picSignature, f.picFootprint}
            Assert.True(Array.TrueForAll(boxes, Function(p) p.Image IsNot Nothing))
            Assert.Equal(sDir & "\200.jpg", Students("[Photograph]").Rows(0)(0))
            For Each lRec As Long In New Long() {lJo, lMere}
                Pick(f, lRec)
                Assert.True(Array.TrueForAll(boxes, Function(p) (p.Image Is Nothing) = (lRec = lJo)))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub StudentAddedToAnEventIsRecorded()
        Dim lRec As Long
        Dim f As frmOEStudents = OpenNew(lRec)
        run_sql("INSERT INTO [Events] ([Title],[Startdate],[Enddate],[TIC],[Location]) VALUES ('Camp','12/03/2025','14/03/2025','Ms Hill','Bay')")
        Dim lEvent As Long = CLng(read_sql("Select [ID] from [Events]").Rows(0)(0))
        ' The user picks the event in the dialog: its row turns Gold.
        Answer(Of frmOEAddevent)(Sub(d)
                                     With d.grdEvents
                                         .Rows = 2
                                         .Cols = 5
                                         .Cell(1, 0).Text = lEvent.ToString
                                         .Cell(1, 1).Text = "12/03/2025"
                                         .Cell(1, 3).Text = "Camp"
                                         .Cell(1, 4).Text = "25"
                                         .Cell(1, 1).BackColor = System.Drawing.Color.Gold
                                     End With
                                     d.bSome = True
                                     d.Hide()
                                 End Sub)
        f.cmdYear14.PerformClick()
        Assert.Equal(6, f.TabControl1.SelectedIndex)
        f.cmdAddEvent14.PerformClick()
        Dim dt As DataTable = read_sql("Select [Student SMS Number],[Event ID],[Event Title] from [Student Events]")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("200", dt.Rows(0)(0).ToString)
        Assert.Equal(lEvent.ToString, dt.Rows(0)(1).ToString)
        ' The event is listed, and once picked its paid tick is kept.
        Assert.Equal(2, f.grdEvents.Rows)
        Assert.Equal("Camp", f.grdEvents.Cell(1, 3).Text)
        ClickRow(f.grdEvents, 1)
        Assert.Equal("Ms Hill", f.lblEventTIC14.Text)
        f.chkEventPaid14.Checked = True
        Raise(f.chkEventPaid14, "OnLostFocus", EventArgs.Empty)
        f.chkHelper.Checked = True
        Raise(f.chkHelper, "OnLostFocus", EventArgs.Empty)
        Assert.Equal(New Object() {True, True}, read_sql("Select [Paid],[Helper] from [Student Events]").Rows(0).ItemArray)
        f.Dispose()
    End Sub

    ' Events all years is read when its page is opened, so an event added since shows.
    <Fact>
    Public Sub EventsAllYearsIsReadAfresh()
        Dim lRec As Long
        Using f As frmOEStudents = OpenNew(lRec)
            run_sql("INSERT INTO [Student Events] ([Student SMS Number],[Event Title],[Cost]) VALUES ('200','Camp',25)")
            f.cmdAllyears.PerformClick()
            Assert.Equal("Camp", f.grdAll.Cell(1, 3).Text)
        End Using
    End Sub

    ' A MUSAC cm.mdb under sCMPath: row 1 is the student with SMS number 100, row 2 a new one.
    Private Shared Sub MakeMusac()
        Dim sYeardb As String = dbname
        sCMPath = sDbasepath & "\musac"
        IO.Directory.CreateDirectory(Replace(sCMPath, "\", "/"))
        dbname = sCMPath & "\cm.mdb"
        IO.File.Create(Replace(dbname, "\", "/")).Close()
        For Each s As String In New String() {"CREATE TABLE [Cells0] ([Row] LONG, [Col] LONG, [Data] TEXT(100))",
                "CREATE TABLE [Cells1] ([Row] LONG, [Col] LONG, [Data] MEMO)", "CREATE TABLE [Cells4] ([Row] LONG, [Col] LONG, [Data] LONG)",
                "CREATE TABLE [Enumerated] ([EnumID] LONG, [Data] TEXT(100))", "CREATE TABLE [Doctors] ([ID] LONG, [Name] TEXT(100))",
                "INSERT INTO [Cells0] VALUES (1, 1, 'Adams')", "INSERT INTO [Cells0] VALUES (1, 3, 'Joanne')", "INSERT INTO [Cells0] VALUES (1, 4, '100')",
                "INSERT INTO [Cells0] VALUES (2, 1, 'Tane')", "INSERT INTO [Cells0] VALUES (2, 3, 'Mere')", "INSERT INTO [Cells0] VALUES (2, 4, '200')", "INSERT INTO [Cells0] VALUES (2, 220, 'CSC 7')"}
            run_sql(s)
        Next
        dbname = sYeardb
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub ImportAddsNewStudentsAndUpdatesOnlyWhenAsked(ByVal bUpdate As Boolean)
        test_structure(NewDatabase())
        AddStudent("Adams", "Jo", "100")
        MakeMusac()
        Dim f As New frmOEStudents
        f.Show()
        Answer(Of frmOEImport)(Sub(d) If bUpdate Then d.cmdUpdatetoo.PerformClick() Else d.cmdNewonly.PerformClick())
        f.cmdImport.PerformClick()
        Dim dt As DataTable = read_sql("Select [SMS Number],[Preferred name],[Community Services card] from [Students] order by [SMS Number]")
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal(If(bUpdate, "Joanne", "Jo"), dt.Rows(0)(1).ToString)
        Assert.Equal("Mere", dt.Rows(1)(1).ToString)
        Assert.Equal("CSC 7", dt.Rows(1)(2).ToString)
        Assert.Equal(3, f.vsfStudents.Rows)
        Assert.True(f.Enabled)
        f.Dispose()
    End Sub

    ' Update from MUSAC brings the details of the student shown, and adds no one.
    <Fact>
    Public Sub MusacUpdateBringsTheStudentShown()
        test_structure(NewDatabase())
        Dim lRec As Long = AddStudent("Adams", "Jo", "100")
        MakeMusac()
        Using f As frmOEStudents = OpenWith(lRec)
            f.cmdMUSACUpdate.PerformClick()
            Assert.Equal("Joanne", f.txtPreferredname.Text)
            Assert.Equal("Joanne", Students("[Preferred name]").Rows.Cast(Of DataRow).Single()(0))
        End Using
    End Sub

End Class

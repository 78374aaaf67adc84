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
        For r As Integer = 1 To f.vsfStudents.Rows - 1
            If Val(f.vsfStudents.Cell(r, 0).Text) = lRec Then ClickRow(f.vsfStudents, r)
        Next
        Return f
    End Function

    ' A new year database with the student Mere Tane (SMS number 200), shown on the screen.
    Private Shared Function OpenNew(ByRef lRec As Long) As frmOEStudents
        test_structure(NewDatabase())
        lRec = AddStudent("Tane", "Mere", "200")
        Return OpenWith(lRec)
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
        f.Dispose()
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
        Assert.Equal("True", read_sql("Select [Paid] from [Student Events]").Rows(0)(0).ToString)
        f.Dispose()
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
                "INSERT INTO [Cells0] VALUES (2, 1, 'Tane')", "INSERT INTO [Cells0] VALUES (2, 3, 'Mere')", "INSERT INTO [Cells0] VALUES (2, 4, '200')"}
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
        Dim dt As DataTable = read_sql("Select [SMS Number],[Preferred name] from [Students] order by [SMS Number]")
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal(If(bUpdate, "Joanne", "Jo"), dt.Rows(0)(1).ToString)
        Assert.Equal("Mere", dt.Rows(1)(1).ToString)
        Assert.Equal(3, f.vsfStudents.Rows)
        Assert.True(f.Enabled)
        f.Dispose()
    End Sub

End Class

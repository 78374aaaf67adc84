Imports System.Reflection

''' <summary>
''' The events screen on a database made from the schema: its controls are set, and their events
''' raised as Windows Forms raises them (through the controls' On... methods), then the database is
''' read.
''' </summary>
Public Class EventsTests
    Private Shared Function Ctl(ByVal f As Form, ByVal sName As String) As Object
        Return f.Controls.Find(sName, True)(0)
    End Function

    Private Shared Sub Raise(ByVal c As Object, ByVal sOn As String)
        GetType(Control).GetMethod(sOn, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    Private Shared Function EventField(ByVal sField As String) As String
        Dim db As New WDABase
        Dim dt As New DataTable
        db.OpenConnection()
        db.SQL = "Select " & sField & " from [Events]"
        db.FillDataTable(dt)
        db.Dispose()
        Return "" & dt.Rows(0).Item(0)
    End Function

    ''' <summary>Opens the screen and adds an event "Camp" from the pre-approval page.</summary>
    Friend Shared Function OpenWithEvent() As frmOEEvents
        Dim f As New frmOEEvents()
        f.Show()
        Ctl(f, "txtTitle").Text = "Camp"
        Ctl(f, "txtStart3").Text = "01/03/2027"
        Ctl(f, "txtEnd3").Text = "03/03/2027"
        Raise(Ctl(f, "cmdAdd"), "OnClick")
        Return f
    End Function

    <Fact>
    Public Sub EventAddedIsShownWhenReopened()
        TestDb.NewDatabase()
        OpenWithEvent().Dispose()
        Using f As New frmOEEvents()
            f.Show()
            Dim grdEvents As Object = Ctl(f, "grdEvents")
            Assert.Equal("Camp", grdEvents.Cell(1, 1).Text)
            Raise(Ctl(f, "cmdNext"), "OnClick")
            Assert.Equal("Camp", Ctl(f, "txtTitle2").Text)
            Assert.Equal("01/03/2027", Ctl(f, "txtStartdate").Text)
            Assert.Equal("03/03/2027", Ctl(f, "txtEnddate").Text)
        End Using
    End Sub

    <Fact>
    Public Sub DetailsLeftAreSaved()
        TestDb.NewDatabase()
        Using f As frmOEEvents = OpenWithEvent()
            TypeInto(Ctl(f, "txtLocation"), "Mt Ruapehu")
            TypeInto(Ctl(f, "txtMaxkids"), "24")
            TypeInto(Ctl(f, "cmbTerm"), "Term 2")
            Assert.Equal("Mt Ruapehu", EventField("[Location]"))
            Assert.Equal("24", EventField("[Maxkids]"))
            Assert.Equal("Term 2", EventField("[Term]"))
            ' Leaving a box unchanged saves nothing over what is stored.
            Raise(Ctl(f, "txtLocation"), "OnGotFocus")
            Raise(Ctl(f, "txtLocation"), "OnLostFocus")
            Assert.Equal("Mt Ruapehu", EventField("[Location]"))
        End Using
    End Sub

    <Fact>
    Public Sub TicksAndRiskBoxesAreSaved()
        TestDb.NewDatabase()
        Using f As frmOEEvents = OpenWithEvent()
            Dim grdTimes As Object = Ctl(f, "grdTimes")
            grdTimes.Cell(3, 2).Text = "1"
            Raise(grdTimes, "OnLostFocus")
            Assert.Equal("001000000", EventField("[Time Period]"))
            Dim grdTransport As Object = Ctl(f, "grdTransport2")
            grdTransport.Cell(6, 2).Text = "1"
            Raise(grdTransport, "OnLostFocus")
            Assert.Equal("By bus|", EventField("[Transport items]"))
            Raise(Ctl(f, "chkRisk3"), "OnClick")
            Assert.Equal("0010000000", EventField("[Criticals]"))
            Raise(Ctl(f, "chkPrincipalApproval"), "OnClick")
            Assert.Equal("True", EventField("[Principal Approval]"))
        End Using
    End Sub

    <Fact>
    Public Sub RamsFactorsAndHazardsAreSavedAndReadBack()
        TestDb.NewDatabase()
        Using f As frmOEEvents = OpenWithEvent()
            Dim grdPeople As Object = Ctl(f, "grdPeopleselected")
            grdPeople.Rows = 2
            grdPeople.Cell(1, 1).Text = "Fatigue"
            grdPeople.Cell(1, 2).Text = "Rest stops"
            Raise(grdPeople, "OnLeave")
            Assert.Equal("Fatigue|Rest stops~", EventField("[Rams_people]"))
            Dim grdChosen As Object = Ctl(f, "grdChosen")
            grdChosen.Rows = 2
            grdChosen.Cell(1, 1).Text = "Fall"
            grdChosen.Cell(1, 2).Text = "Loose rock"
            grdChosen.Cell(1, 3).Text = "1"
            grdChosen.Cell(1, 4).Text = "Helmets"
            Raise(grdChosen, "OnLeave")
            Assert.Equal("Fall|Loose rock|1|Helmets~", EventField("[Hazards]"))
            ' Opening the RAMS page reads them back.
            Raise(Ctl(f, "cmdRAMS"), "OnClick")
            Assert.Equal("Rest stops", grdPeople.Cell(1, 2).Text)
            Assert.Equal("1", grdChosen.Cell(1, 3).Text)
        End Using
    End Sub

    <Fact>
    Public Sub StrengthsAndRolesAreSavedAsDefaults()
        TestDb.NewDatabase()
        Using f As frmOEEvents = OpenWithEvent()
            Raise(Ctl(f, "cmdStrengths"), "OnClick")
            Dim grdStrengths As Object = Ctl(f, "grdStrengths")
            grdStrengths.Cell(2, 1).Text = "Patience"
            Raise(Ctl(f, "CmdSavestrengths"), "OnClick")
            Assert.StartsWith("Patience|Creativity|", get_default("Strengths"))
            Raise(Ctl(f, "cmdRoles"), "OnClick")
            Raise(Ctl(f, "cmdSaveRoles"), "OnClick")
            Assert.StartsWith("*Task Roles|Initiator contributor|", get_default("Roles"))
        End Using
    End Sub

    <Fact>
    Public Sub StudentsPickedFromTheListAreOnTheEvent()
        test_structure(NewDatabase())
        ' The screen takes the main window's size, which the student list is laid out in.
        lMainsizex = 1200 : lMainsizey = 800
        run_sql("Insert Into [Students] ([Family name],[Preferred name],[SMS Number],[Yearlevel]) Values (?,?,?,?)", "Brown", "Sam", "1002", "10")
        run_sql("Insert Into [Students] ([Family name],[Preferred name],[SMS Number],[Yearlevel]) Values (?,?,?,?)", "Ngata", "Aroha", "1001", "9")
        run_sql("Insert Into [Students] ([Family name],[Preferred name],[SMS Number],[Yearlevel]) Values (?,?,?,?)", "Tane", "Mere", "1003", "9")
        Using f As frmOEEvents = OpenWithEvent()
            Raise(f.cmdStudents, "OnClick")
            Assert.Equal(4, f.grdSelect.Rows)
            Assert.Equal("Ngata, Aroha", f.grdSelect.Cell(2, 1).Text)
            ' A click on a year shows only that year's students; Select picks those shown.
            ClickCell(f.grdSelect, 2, 2)
            ScreenDriver.Raise(f.grdSelect, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            Raise(f.cmdSelectall, "OnClick")
            Raise(f.cmdSavestudents, "OnClick")
            Assert.Equal(3, f.grdStudents.Rows)
        End Using
        Dim dt As DataTable = read_sql("Select [Student SMS Number] from [Student Events] order by [Student SMS Number]")
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal("1001", dt.Rows(0)(0))
        Assert.Equal("1003", dt.Rows(1)(0))
    End Sub

    <Fact>
    Public Sub IncidentDetailsAndPeopleAreStoredAndShownAgain()
        test_structure(NewDatabase())
        run_sql("Insert Into [Students] ([Family name],[First names],[Preferred name],[SMS Number]) Values (?,?,?,?)", "Ngata", "Aroha", "Aroha", "1001")
        run_sql("Insert Into [Staff] ([Family name],[First names]) Values (?,?)", "Goldsmith", "Jo")
        OpenWithEvent().Dispose()
        run_sql("Update [Events] Set [TIC] = ?", "Goldsmith, Jo")
        run_sql("Insert Into [Student Events] ([Student SMS Number],[Event ID],[Helper]) Values (?,?,?)", "1001", 1, False)
        Using f As New frmOEEvents()
            f.Show()
            Raise(f.cmdNext, "OnClick")
            Raise(f.cmdIncidents, "OnClick")
            Raise(f.cmdAddIncident, "OnClick")
            TypeInto(f.txtProgtype, "Tramping")
            TypeInto(f.txtIncidentdetails, "Slipped on wet rock")
            TypeInto(f.txtDays, "2")
            TypeInto(f.txtFUWho, "Nurse")
            f.chkEnded.Checked = True
            ' Those attending: the TIC (a staff member), then the student.
            ClickCell(f.grdPersons, 1, 1)
            ClickCell(f.grdPersons, 2, 1)
            Assert.Equal(5, f.grdInvolved.Rows)
            Dim r As DataRow = read_sql("Select [Event type],[General comment],[Days lost],[Ended participation],[FUWho] from [Incidents]").Rows(0)
            Assert.Equal("Tramping|Slipped on wet rock|2|True|Nurse", String.Join("|", r.ItemArray))
            ' Chosen again from the list, the incident is shown with its people.
            f.lstIncidents.SelectedIndex = 0
            ScreenDriver.Raise(f.lstIncidents, "OnClick", EventArgs.Empty)
            Assert.Equal("Slipped on wet rock", f.txtIncidentdetails.Text)
            Assert.True(f.chkEnded.Checked)
            Assert.Equal("Jo Goldsmith", f.grdInvolved.Cell(1, 1).Text)
            Assert.Equal("Aroha Ngata", f.grdInvolved.Cell(3, 1).Text)
        End Using
    End Sub

    <Fact>
    Public Sub EvaluationNumbersAndOutcomesAreStoredAndPrinted()
        NewDatabase()
        Using r As New RichTextBox
            r.Text = "Outcomes {Spec.table(213)} for {Spec.col(149)} students"
            run_sql("Update [Documents] Set [Contents] = ? Where [Title] = ?", r.Rtf, "26.0 Report and Evaluation")
        End Using
        Using f As frmOEEvents = OpenWithEvent()
            TypeInto(f.txtNoKids, "24")
            TypeInto(f.txtNoVolunteers, "3")
            TypeInto(f.txtNoNights, "2")
            f.grdOutcomes.Cell(1, 1).Text = "Science"
            f.grdOutcomes.Cell(1, 2).Text = "Names the rocks"
            f.grdOutcomes.Cell(1, 3).Text = "1"
            ScreenDriver.Raise(f.grdOutcomes, "OnLeave", EventArgs.Empty)
            Assert.Equal("24|3|2|Science|Names the rocks|1~", EventField("[Kids] & '|' & [Volunteers] & '|' & [Nights] & '|' & [Outcomes]"))
            Raise(f.Button37, "OnClick")
            Dim sPrinted As String = RenderedText(f.cpd1)
            Assert.Contains("Names the rocks" & Environment.NewLine & "Yes", sPrinted)
            Assert.Contains("for 24 students", sPrinted)
        End Using
        Using f As New frmOEEvents()
            f.Show()
            Raise(f.cmdNext, "OnClick")
            Assert.Equal("Names the rocks", f.grdOutcomes.Cell(1, 2).Text)
            Assert.Equal("1", f.grdOutcomes.Cell(1, 3).Text)
        End Using
    End Sub
End Class

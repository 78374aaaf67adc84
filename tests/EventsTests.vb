Imports System.Reflection

''' <summary>
''' The events screen on a database made from the schema: its controls are set, and their events
''' raised as Windows Forms raises them (through the controls' On... methods), then the database is
''' read.
''' </summary>
Public Class EventsTests
    ''' <summary>
    ''' Controls.Find with True searches every nested container, so controls on tab pages are found.
    ''' The first match is taken, and a missing name throws on index 0. The result is returned as
    ''' Object so that tests reach grid members such as Cell, Rows and Text through late binding.
    ''' </summary>
    Private Shared Function Ctl(ByVal f As Form, ByVal sName As String) As Object
        Return f.Controls.Find(sName, True)(0)
    End Function

    ''' <summary>
    ''' Calls Control's protected On... method by name with EventArgs.Empty, standing in for a
    ''' user's click or focus change. MethodInfo.Invoke dispatches virtually, so an override in the
    ''' control's own class runs and the form's handlers fire. Only methods taking a single
    ''' EventArgs fit this call.
    ''' </summary>
    Private Shared Sub Raise(ByVal c As Object, ByVal sOn As String)
        GetType(Control).GetMethod(sOn, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Reads one column or Access expression from the Events table on a connection of its own, so
    ''' it sees whatever the screen has already written. Only the first row is returned, so callers
    ''' keep to one event, and with no event Rows(0) throws.
    ''' </summary>
    Private Shared Function EventField(ByVal sField As String) As String
        Dim db As New WDABase
        Dim dt As New DataTable
        db.OpenConnection()
        db.SQL = "Select " & sField & " from [Events]"
        db.FillDataTable(dt)
        db.Dispose()
        ' Concatenating with "" turns the stored value, numbers and Booleans included, into the
        ' text the asserts compare, such as "24" or "True".
        Return "" & dt.Rows(0).Item(0)
    End Function

    ''' <summary>Opens the screen and adds an event "Camp" from the pre-approval page.</summary>
    Friend Shared Function OpenWithEvent() As frmOEEvents
        ' Every test that needs an event builds it here. On a new database that event gets ID 1,
        ' which StudentOnEvent and direct inserts rely on.
        Dim f As frmOEEvents = Opened()
        Ctl(f, "txtTitle").Text = "Camp"
        Ctl(f, "cmbCategory").Text = "Risk level 3"
        Ctl(f, "txtStart3").Text = "01/03/2027"
        Ctl(f, "txtEnd3").Text = "03/03/2027"
        ' cmdAdd stores the four values set above as a new event, so they must be in place before
        ' the click.
        Raise(Ctl(f, "cmdAdd"), "OnClick")
        Return f
    End Function

    ''' <summary>Opens the screen at the size the main window gives it.</summary>
    Private Shared Function Opened() As frmOEEvents
        ' These globals are set before the form is created and shown, because the form takes its
        ' size from them.
        lMainsizex = 1200 : lMainsizey = 800
        Dim f As New frmOEEvents()
        f.Show()
        Return f
    End Function

    ''' <summary>Opens the screen again and picks the first event.</summary>
    Private Shared Function Reopen() As frmOEEvents
        Dim f As frmOEEvents = Opened()
        ' cmdNext moves to the first event, which loads its stored fields into the boxes the tests
        ' read.
        Raise(Ctl(f, "cmdNext"), "OnClick")
        Return f
    End Function

    ''' <summary>Sam Lee (caregivers Jane and Tom Lee) on the first event (ID 1), and Amy Ng (Kim Ng) not on it.</summary>
    Private Shared Sub StudentOnEvent(ByVal bHelper As Boolean)
        ' The first student has two caregivers and the second one, three names in all, which is
        ' what the all-students caregiver list counts.
        run_sql("Insert into [Students] ([SMS Number],[Family name],[First names],[Preferred name],[CG1Name],[CG2Name]) values ('101','Lee','Samuel','Sam','Jane Lee','Tom Lee')")
        run_sql("Insert into [Students] ([SMS Number],[Family name],[First names],[CG1Name]) values ('102','Ng','Amy','Kim Ng')")
        ' Only the first student is enrolled, with bHelper bound to the ? parameter. The senior
        ' leader test passes True so that the student is listed as a helper. This row is written
        ' before the event exists, since the event added next gets ID 1.
        run_sql("Insert into [Student Events] ([Student SMS Number],[Event ID],[Helper]) values ('101',1,?)", bHelper)
    End Sub

    <Fact>
    Public Sub EventAddedIsShownWhenReopened()
        TestDb.NewDatabase()
        ' The first form is disposed, so what the reopened form shows can only have come from the
        ' database.
        OpenWithEvent().Dispose()
        Using f As frmOEEvents = Reopen()
            ' Row 0 of the grid is its header, so row 1 holds the first event.
            Assert.Equal("Camp", Ctl(f, "grdEvents").Cell(1, 1).Text)
            Assert.Equal("Camp", Ctl(f, "txtTitle2").Text)
            Assert.Equal("01/03/2027", Ctl(f, "txtStartdate").Text)
            Assert.Equal("03/03/2027", Ctl(f, "txtEnddate").Text)
        End Using
    End Sub

    <Fact>
    Public Sub DetailsLeftAreSaved()
        TestDb.NewDatabase()
        Using f As frmOEEvents = OpenWithEvent()
            ' Each value is read from the database straight after typing, so leaving the box is
            ' what stores it, with no save button involved.
            TypeInto(Ctl(f, "txtLocation"), "Mt Ruapehu")
            TypeInto(Ctl(f, "txtMaxkids"), "24")
            TypeInto(Ctl(f, "cmbTerm"), "Term 2")
            Assert.Equal("Mt Ruapehu", EventField("[Location]"))
            Assert.Equal("24", EventField("[Maxkids]"))
            Assert.Equal("Term 2", EventField("[Term]"))
            ' Leaving a box unchanged saves nothing over what is stored.
            Raise(Ctl(f, "txtLocation"), "OnGotFocus")
            ' A focus round trip with the text unchanged must leave the stored location as it was.
            Raise(Ctl(f, "txtLocation"), "OnLostFocus")
            Assert.Equal("Mt Ruapehu", EventField("[Location]"))
        End Using
    End Sub

    <Fact>
    Public Sub TicksAndRiskBoxesAreSaved()
        TestDb.NewDatabase()
        Using f As frmOEEvents = OpenWithEvent()
            Dim grdTimes As Object = Ctl(f, "grdTimes")
            ' Marking row 3 in column 2 yields the nine-character flag string "001000000": one
            ' character per row, with a 1 in third place.
            grdTimes.Cell(3, 2).Text = "1"
            Raise(grdTimes, "OnLostFocus")
            Assert.Equal("001000000", EventField("[Time Period]"))
            Dim grdTransport As Object = Ctl(f, "grdTransport2")
            ' Marking row 6 stores that row's item name followed by "|", here "By bus|".
            grdTransport.Cell(6, 2).Text = "1"
            Raise(grdTransport, "OnLostFocus")
            Assert.Equal("By bus|", EventField("[Transport items]"))
            ' Clicking the third risk box gives ten flags with a 1 in third place. The principal
            ' approval box stores a Boolean, read back as "True".
            Raise(Ctl(f, "chkRisk3"), "OnClick")
            Assert.Equal("0010000000", EventField("[Criticals]"))
            Raise(Ctl(f, "chkPrincipalApproval"), "OnClick")
            Assert.Equal("True", EventField("[Principal Approval]"))
        End Using
    End Sub

    ' Yes to a right click on a signpost puts a new row above it: the signposts below move down,
    ' the last one too, and all of them are shown when the event is opened again.
    <Fact>
    Public Sub SignpostRowsInsertedKeepTheSignpostsBelow()
        test_structure(NewDatabase())
        Using f As frmOEEvents = OpenWithEvent()
            ' CellRectangle is not public, so reflection finds where cell (1, 1) is drawn, and the
            ' right click lands two pixels inside it.
            Dim r As Drawing.Rectangle = CType(GetType(FlexCell.Grid).GetMethod("CellRectangle", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.grdSignposts, New Object() {1, 1}), Drawing.Rectangle)
            For Each sTitle As String In New String() {"Bus booked", "Staff confirmed"}
                ' The Yes answer is queued again on each pass, because each right click asks
                ' before it inserts.
                Answer("MessageBoxForm", Sub(m) m.DialogResult = DialogResult.Yes)
                ScreenDriver.Raise(f.grdSignposts, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, r.X + 2, r.Y + 2, 0))
                f.grdSignposts.Cell(1, 1).Text = sTitle
                ' OnLeave saves the grid. Each new title goes in above the last, so the second one
                ' ends in row 1.
                Raise(f.grdSignposts, "OnLeave")
            Next
            ' The last stored signpost keeps its own fields, joined by "^" and closed by "|", so
            ' the insertions shifted rows without dropping the final one.
            Assert.EndsWith("Review of trip^17/03/2027^No|", EventField("[Signposts]"))
        End Using
        Using f As frmOEEvents = Reopen()
            Assert.Equal("Staff confirmed", f.grdSignposts.Cell(1, 1).Text)
            ' The two inserted rows push the last signpost down to row 10.
            Assert.Equal("Review of trip", f.grdSignposts.Cell(10, 1).Text)
        End Using
    End Sub

    <Fact>
    Public Sub RamsFactorsAndHazardsAreSavedAndReadBack()
        TestDb.NewDatabase()
        Using f As frmOEEvents = OpenWithEvent()
            Dim grdPeople As Object = Ctl(f, "grdPeopleselected")
            ' Two rows are the header and one entry; on leaving, the entry's cells are joined by
            ' "|" and ended with "~".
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
            ' The same grid objects are checked here, so cmdRAMS must reload them from the stored
            ' strings.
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
            ' The default string lists the strengths joined by "|", and the edited entry comes
            ' first in it.
            grdStrengths.Cell(2, 1).Text = "Patience"
            Raise(Ctl(f, "CmdSavestrengths"), "OnClick")
            Assert.StartsWith("Patience|Creativity|", get_default("Strengths"))
            Raise(Ctl(f, "cmdRoles"), "OnClick")
            ' The roles are saved without edits, so the default holds the list as the grid shows
            ' it, starting with its "*Task Roles" entry.
            Raise(Ctl(f, "cmdSaveRoles"), "OnClick")
            Assert.StartsWith("*Task Roles|Initiator contributor|", get_default("Roles"))
        End Using
    End Sub

    <Fact>
    Public Sub StudentsPickedFromTheListAreOnTheEvent()
        test_structure(NewDatabase())
        ' The screen takes the main window's size, which the student list is laid out in.
        lMainsizex = 1200 : lMainsizey = 800
        ' Three students in years 10, 9 and 9 let the year filter choose two of them.
        run_sql("Insert Into [Students] ([Family name],[Preferred name],[SMS Number],[Yearlevel]) Values (?,?,?,?)", "Brown", "Sam", "1002", "10")
        run_sql("Insert Into [Students] ([Family name],[Preferred name],[SMS Number],[Yearlevel]) Values (?,?,?,?)", "Ngata", "Aroha", "1001", "9")
        run_sql("Insert Into [Students] ([Family name],[Preferred name],[SMS Number],[Yearlevel]) Values (?,?,?,?)", "Tane", "Mere", "1003", "9")
        Using f As frmOEEvents = OpenWithEvent()
            Raise(f.cmdStudents, "OnClick")
            ' Row 0 is the header, so the four rows are that header and the three students.
            Assert.Equal(4, f.grdSelect.Rows)
            Assert.Equal("Ngata, Aroha", f.grdSelect.Cell(2, 1).Text)
            ' A click on a year shows only that year's students; Select picks those shown.
            ClickCell(f.grdSelect, 2, 2)
            ScreenDriver.Raise(f.grdSelect, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            Raise(f.cmdSelectall, "OnClick")
            Raise(f.cmdSavestudents, "OnClick")
            ' grdStudents then holds its header and the two year-9 students.
            Assert.Equal(3, f.grdStudents.Rows)
        End Using
        ' These rows are read after the form is disposed and show what cmdSavestudents wrote: 1001
        ' and 1003, with 1002 left out.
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
        ' The TIC and location are set directly in the table while no screen is open, so the new
        ' form loads the TIC as a staff member to list among the people.
        run_sql("Update [Events] Set [TIC] = ?, [Location] = ?", "Goldsmith, Jo", "Mt Ruapehu")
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
            ' The incident fields are joined with "|", so chkEnded's Boolean reads back as "True".
            Dim r As DataRow = read_sql("Select [Event type],[General comment],[Days lost],[Ended participation],[FUWho] from [Incidents]").Rows(0)
            Assert.Equal("Tramping|Slipped on wet rock|2|True|Nurse", String.Join("|", r.ItemArray))
            ' Chosen again from the list, the incident is shown with its people.
            f.lstIncidents.SelectedIndex = 0
            ScreenDriver.Raise(f.lstIncidents, "OnClick", EventArgs.Empty)
            Assert.Equal("Slipped on wet rock", f.txtIncidentdetails.Text)
            Assert.True(f.chkEnded.Checked)
            ' People are shown first name then family name, with the TIC in row 1 and the student
            ' in row 3.
            Assert.Equal("Jo Goldsmith", f.grdInvolved.Cell(1, 1).Text)
            Assert.Equal("Aroha Ngata", f.grdInvolved.Cell(3, 1).Text)
            ' Other school ticked alone is shown alone, and people without first names by their
            ' family names.
            Raise(f.CheckBox50, "OnClick")
            ' With first names cleared in both tables, the redisplay has to fall back to the
            ' family name alone.
            run_sql("Update [Staff] Set [First names] = NULL")
            run_sql("Update [Students] Set [First names] = NULL")
            ScreenDriver.Raise(f.lstIncidents, "OnClick", EventArgs.Empty)
            Assert.True(f.CheckBox50.Checked And Not f.CheckBox55.Checked)
            Assert.Equal("Goldsmith", f.grdInvolved.Cell(1, 1).Text)
            Assert.Equal("Ngata", f.grdInvolved.Cell(3, 1).Text)
            ' With no incident shown, leaving its location box makes one with the location typed.
            Raise(f.cmdIncidents, "OnClick")
            TypeInto(f.txtILocation, "Whakapapa")
            ' Ordering by ID descending reads the incident just made, not the first one.
            Assert.Equal("Whakapapa", read_sql("Select [Location] from [Incidents] order by [ID] desc").Rows(0)(0))
            ' A location past the 30 characters stored still gives the new incident its number.
            Raise(f.cmdIncidents, "OnClick")
            TypeInto(f.txtILocation, "Whakapapa Village, Mount Ruapehu")
            ' The location has 32 characters, two past the 30 stored. The third incident, after
            ' the one added by cmdAddIncident and the one above, still gets number 3.
            Assert.Equal("Incident No. : 3", f.lblINumber.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PreApprovalDetailsAreSavedAndTheTitleListed()
        TestDb.NewDatabase()
        Using f As frmOEEvents = OpenWithEvent()
            ' The category chosen before cmdAdd is stored with the new event.
            Assert.Equal("Risk level 3", EventField("[Category]"))
            TypeInto(Ctl(f, "txtTitle"), "Winter camp")
            TypeInto(Ctl(f, "cmbTIC"), "Smith, Jo")
            TypeInto(Ctl(f, "txtCost"), "120")
            TypeInto(Ctl(f, "cmbCategory"), "Risk level 5")
            ' Retyping the title renames the event in the list at once.
            Assert.Equal("Winter camp", Ctl(f, "grdEvents").Cell(1, 1).Text)
        End Using
        Using f As frmOEEvents = Reopen()
            Assert.Equal("Winter camp", Ctl(f, "txtTitle").Text)
            Assert.Equal("Smith, Jo", Ctl(f, "cmbTIC").Text)
            Assert.Equal("120", Ctl(f, "txtCost").Text)
            Assert.Equal("Risk level 5", Ctl(f, "cmbCategory").Text)
        End Using
    End Sub

    <Fact>
    Public Sub EvaluationNumbersAndOutcomesAreStoredAndPrinted()
        NewDatabase()
        Using r As New RichTextBox
            ' The report template is replaced by a two-field text, so the check does not hang on
            ' the shipped layout. The RichTextBox turns the text into the RTF that the Documents
            ' table keeps.
            r.Text = "Outcomes {Spec.table(213)} for {Spec.col(149)} students"
            run_sql("Update [Documents] Set [Contents] = ? Where [Title] = ?", r.Rtf, "26.0 Report and Evaluation")
        End Using
        Using f As frmOEEvents = OpenWithEvent()
            ' This count is what Spec.col(149) prints, which gives "for 24 students".
            TypeInto(f.txtNoKids, "24")
            TypeInto(f.txtNoVolunteers, "3")
            TypeInto(f.txtNoNights, "2")
            f.grdOutcomes.Cell(1, 1).Text = "Science"
            f.grdOutcomes.Cell(1, 2).Text = "Names the rocks"
            f.grdOutcomes.Cell(1, 3).Text = "1"
            ScreenDriver.Raise(f.grdOutcomes, "OnLeave", EventArgs.Empty)
            ' The database evaluates the expression, joining the three counts and the outcomes
            ' string with "|".
            Assert.Equal("24|3|2|Science|Names the rocks|1~", EventField("[Kids] & '|' & [Volunteers] & '|' & [Nights] & '|' & [Outcomes]"))
            Raise(f.Button37, "OnClick")
            Dim sPrinted As String = RenderedText(f.cpd1)
            ' An outcome flagged "1" prints "Yes" on the line after its text.
            Assert.Contains("Names the rocks" & Environment.NewLine & "Yes", sPrinted)
            Assert.Contains("for 24 students", sPrinted)
        End Using
        ' A fresh form reads the outcomes grid back from the stored string.
        Using f As New frmOEEvents()
            f.Show()
            Raise(f.cmdNext, "OnClick")
            Assert.Equal("Names the rocks", f.grdOutcomes.Cell(1, 2).Text)
            Assert.Equal("1", f.grdOutcomes.Cell(1, 3).Text)
        End Using
    End Sub

    <Fact>
    Public Sub DuplicateCanBeRenamed()
        TestDb.NewDatabase()
        Using f As frmOEEvents = OpenWithEvent()
            ' The OK answer confirms the duplication. The copy is then the event shown, so the
            ' typed title renames it while the original keeps "Camp".
            Answer("MessageBoxForm", Sub(m) m.DialogResult = DialogResult.OK)
            Raise(Ctl(f, "cmdDoduplicate"), "OnClick")
            TypeInto(Ctl(f, "txtTitle"), "Spring camp")
            ' Ordering by ID puts the original before its copy.
            Assert.Equal("Camp|Spring camp", String.Join("|", read_sql("Select [Title] from [Events] order by [ID]").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
        End Using
    End Sub

    <Fact>
    Public Sub EventApprovalDetailsAreSavedAndShownAgain()
        ' Each row holds a control name, the Events column it saves to and the value typed. The
        ' same table drives both the save checks and the checks on the reopened form.
        Dim boxes(,) As String = {{"txtStarttime", "[Starttime]", "9:00"}, {"txtEndtime", "[Endtime]", "15:00"}, {"txtAgerange", "[Age range]", "12-13"},
            {"txtASratio", "[Adult-student]", "8"}, {"txtLPratio", "[Leader-participant]", "10"}, {"txtFinancial", "[Financial]", "Paid by parents"},
            {"txtPurpose", "[Purpose]", "Teamwork"}, {"cmbContact", "[School contact]", "Brown, Al"}, {"txtStaff", "[Staff]", "Brown, Al"},
            {"txtKnowledge", "[Knowledge]", "First aid"}, {"cmbOutside1", "[Contractor1]", "Outdoors Ltd"}, {"cmbOutside2", "[Contractor2]", "Kayaks Ltd"}}
        Dim i As Integer
        TestDb.NewDatabase()
        Using f As frmOEEvents = OpenWithEvent()
            For i = 0 To boxes.GetUpperBound(0)
                TypeInto(Ctl(f, boxes(i, 0)), boxes(i, 2))
                Assert.Equal(boxes(i, 2), EventField(boxes(i, 1)))
            Next
            For Each sTick As String In {"chkPlanner", "chkSOLVELIX", "chkPrevisit"}
                Raise(Ctl(f, sTick), "OnClick")
            Next
            ' One click on each box is enough to store True in all three columns.
            Assert.Equal("True True True", EventField("[Event Planner]") & " " & EventField("[SOLVELIX]") & " " & EventField("[Previsit]"))
        End Using
        Using f As frmOEEvents = Reopen()
            For i = 0 To boxes.GetUpperBound(0)
                Assert.Equal(boxes(i, 2), Ctl(f, boxes(i, 0)).Text)
            Next
            Assert.True(Ctl(f, "chkPlanner").Checked And Ctl(f, "chkSOLVELIX").Checked And Ctl(f, "chkPrevisit").Checked)
        End Using
    End Sub

    <Fact>
    Public Sub CaregiversTickedAreSavedAsOtherAdults()
        test_structure(TestDb.NewDatabase())
        StudentOnEvent(False)
        Using f As frmOEEvents = OpenWithEvent()
            Dim grdParents As FlexCell.Grid = Ctl(f, "grdParents")
            ' All students lists every caregiver, three names plus the header. Event takers
            ' narrows the list to the enrolled student's two caregivers.
            Ctl(f, "optAllkids").Checked = True
            Assert.Equal(4, grdParents.Rows)
            Ctl(f, "optTakers").Checked = True
            ' Row 2 is the enrolled student's second caregiver, shown beside the student as
            ' "family, first".
            Assert.Equal("Tom Lee", grdParents.Cell(2, 1).Text)
            Assert.Equal("Lee, Samuel", grdParents.Cell(2, 2).Text)
            ' Clicking column 3 marks that caregiver, and saving stores each marked name followed
            ' by CRLF.
            ClickCell(grdParents, 2, 3)
            Raise(Ctl(f, "cmdSaveCaregivers"), "OnClick")
            Assert.Equal("Tom Lee" & vbCrLf, EventField("[Adults]"))
        End Using
        Using f As frmOEEvents = Reopen()
            Assert.Equal("Tom Lee", Ctl(f, "grdSelected").Cell(1, 1).Text)
        End Using
    End Sub

    <Fact>
    Public Sub TickListsCanBeTicked()
        test_structure(TestDb.NewDatabase())
        StudentOnEvent(False)
        Using f As frmOEEvents = OpenWithEvent()
            Dim grdTimes As FlexCell.Grid = Ctl(f, "grdTimes")
            ' A click on the cell stores the same flags as setting its text did in the earlier
            ' test.
            ClickCell(grdTimes, 3, 2)
            Raise(grdTimes, "OnLostFocus")
            Assert.Equal("001000000", EventField("[Time Period]"))
            Raise(Ctl(f, "cmdStrengths"), "OnClick")
            Dim grdStrengths As FlexCell.Grid = Ctl(f, "grdStrengths")
            ClickCell(grdStrengths, 3, 2)
            ' Strengths are stored per student on the Student Events row, not on the event.
            ScreenDriver.Raise(grdStrengths, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            Assert.StartsWith("01", read_sql("Select [Strengths] from [Student Events]").Rows(0).Item(0))
        End Using
    End Sub

    <Fact>
    Public Sub SeniorLeaderCommentIsRecorded()
        test_structure(TestDb.NewDatabase())
        StudentOnEvent(True)
        Using f As frmOEEvents = OpenWithEvent()
            Raise(Ctl(f, "cmdSenior"), "OnClick")
            ' Only helpers are listed here, which is why StudentOnEvent(True) is used. The saved
            ' text holds the family and preferred names, not the first names.
            ClickCell(Ctl(f, "grdHstudents"), 1, 1)
            Ctl(f, "txtSComment").Text = "Led the group well"
            Raise(Ctl(f, "cmdUpdateSeniors"), "OnClick")
            Assert.Equal("Lee, Sam|Led the group well~", EventField("[Senior]"))
        End Using
        Using f As frmOEEvents = Reopen()
            Raise(Ctl(f, "cmdSenior"), "OnClick")
            Assert.Equal("Led the group well", Ctl(f, "grdSeniors").Cell(1, 2).Text)
        End Using
    End Sub

    <Fact>
    Public Sub PageButtonsShowTheirPages()
        TestDb.NewDatabase()
        Using f As frmOEEvents = OpenWithEvent()
            Raise(Ctl(f, "Button9"), "OnClick")
            ' Button9 selects the second page, index 1.
            Assert.Equal(1, Ctl(f, "TabControl10").SelectedIndex)
            Raise(Ctl(f, "cmdOutcomes"), "OnClick")
            Assert.Equal("Report and Evaluation: Curriculum Areas and Outcomes", Ctl(f, "TabControl1").SelectedTab.Text & ": " & Ctl(f, "TabControl5").SelectedTab.Text)
            Raise(Ctl(f, "cmdEvaluation"), "OnClick")
            Assert.Equal("Item Ratings", Ctl(f, "TabControl5").SelectedTab.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EventImportedFromLastYearKeepsItsRamsFactors()
        Dim sThisyear As String = TestDb.NewDatabase()
        test_structure(sThisyear)
        ' The import looks in the database folder for last year's file, named with the previous
        ' year's number. dbname points at that file while it is created and filled, then goes back
        ' to this year's file before the form opens.
        dbname = sDbasepath & "\solvelix" & (Year(Today) - 1) & ".mdb"
        create_database(dbname)
        test_structure(dbname)
        run_sql("Insert into [Events] ([Title],[Startdate],[Rams_people],[Incidents],[Timing]) values ('Camp','01/03/2000','Fatigue|Rest stops~','None','Term 1')")
        dbname = sThisyear
        Using f As frmOEEvents = Opened()
            ' The only event in last year's file sits in row 1 of the grid.
            ClickCell(Ctl(f, "grdLastyear"), 1, 1)
            Answer("MessageBoxForm", Sub(m) m.DialogResult = DialogResult.OK)
            Raise(Ctl(f, "cmdImport"), "OnClick")
            ' The imported event is the only one in this year's file, so EventField reads it.
            Assert.Equal("Fatigue|Rest stops~|None|Term 1", EventField("[Rams_people] & '|' & [Incidents] & '|' & [Timing]"))
            Raise(Ctl(f, "cmdNext"), "OnClick")
            Assert.Equal("Term 1", Ctl(f, "txtTiming").Text)
            Raise(Ctl(f, "cmdRAMS"), "OnClick")
            Assert.Equal("Rest stops", Ctl(f, "grdPeopleselected").Cell(1, 2).Text)
        End Using
    End Sub

    <Fact>
    Public Sub GoalsTypedAreKeptWithTheirEvent()
        TestDb.NewDatabase()
        Using f As frmOEEvents = OpenWithEvent()
            ' The three goal grids are saved into one Goals field. Each grid's row is stored as
            ' "|"-joined cells ended by "~", and the grids are separated by Chr(241).
            Dim grids() As Object = {Ctl(f, "grdIndividual"), Ctl(f, "grdWithin"), Ctl(f, "grdWithout")}
            For k As Integer = 0 To 2
                grids(k).Cell(1, 1).Text = "Goal " & k
                ' The step typed in column 3 is stored as the second field and reads back from
                ' column 2.
                grids(k).Cell(1, 3).Text = "Step " & k
                Raise(grids(k), "OnLeave")
            Next
            Assert.Equal("Goal 0|Step 0|~" & Chr(241) & "Goal 1|Step 1|~" & Chr(241) & "Goal 2|Step 2|~", EventField("[Goals]"))
            ' A second event, "Ski", shows none; back on "Camp", its goals show again.
            Raise(Ctl(f, "cmdAdd"), "OnClick")
            Ctl(f, "txtTitle").Text = "Ski"
            ' The second event starts with empty goal grids. cmdBack returns to the first event,
            ' whose goals are reloaded from its field.
            Raise(Ctl(f, "cmdAdd"), "OnClick")
            Assert.Equal("", grids(0).Cell(1, 1).Text)
            Raise(Ctl(f, "cmdBack"), "OnClick")
            Assert.Equal("Goal 2|Step 2", grids(2).Cell(1, 1).Text & "|" & grids(2).Cell(1, 2).Text)
        End Using
    End Sub
End Class

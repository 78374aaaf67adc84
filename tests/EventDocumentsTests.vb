''' <summary>
''' The numbered documents of the events screen, printed on a new database from the templates
''' that the schema ships, for an event with its teacher in charge, a student and its plans.
''' </summary>
Public Class EventDocumentsTests

    ' A new database with the event "Tongariro Camp", its teacher in charge (a staff member with a
    ' cell phone) and a student, shown on the events screen.
    Private Shared Function OpenEvent() As frmOEEvents
        ' The structure has to exist before the inserts below, which write into its tables.
        test_structure(NewDatabase())
        ' The TIC on the event is stored as "family, first" and matches this staff row, and the
        ' phone numbers document expects this cell phone.
        run_sql("Insert Into [Staff] ([Family name],[First names],[Cell phone]) Values (?,?,?)", "Ropata", "Wiremu", "021 555 0101")
        run_sql("Insert Into [Students] ([Family name],[First names],[SMS Number]) Values (?,?,?)", "Ngata", "Aroha", "1001")
        ' The RAMS, safety plan and outcome fields use the screen's own layout, with cells joined
        ' by "|" and each row closed by "~". The documents pick single cells out of them, such as
        ' the second hazard cell or the safety plan's second cell.
        run_sql("Insert Into [Events] ([Title],[TIC],[Location],[Startdate],[Enddate],[Transport],[Accommodation],[Hazards]," &
                "[Rams_people],[SAPS],[Outcomes],[Distance]) Values (?,?,?,?,?,?,?,?,?,?,?,?)", "Tongariro Camp", "Ropata, Wiremu",
                "Mt Ruapehu", "01/03/2027", "03/03/2027", "Bus from school", "Whakapapa lodge", "Fall|Loose rock|1|Helmets~",
                "Fatigue|Rest stops~", "Getting lost|Fog|Maps|Leader|Daily|Call 111~", "Science|Read a map|1~", "350 km")
        ' Event ID 1 is the identity the new database gives the single event just inserted, so the
        ' student is enrolled on it.
        run_sql("Insert Into [Student Events] ([Student SMS Number],[Event ID]) Values (?,?)", "1001", 1)
        Dim f As New frmOEEvents
        f.Show()
        ' cmdNext picks the first event, so the camp is loaded before any document button is
        ' pressed.
        f.cmdNext.PerformClick()
        Return f
    End Function

    ' Each button, the heading of its template and a datum of the event that it merges; 25.1, 25.2
    ' and 29.0 draw the pictures beside the program. 30.0 opens a PDF: it is left out.
    <Fact>
    Public Sub EachNumberedDocumentPrintsItsHeadingWithTheEventsData()
        ' Each row holds the button's control name, a heading its template prints and one datum
        ' the merge must bring in. Several data come from the enrolled student or the staff
        ' record, not from the event row.
        Dim aDocs(,) As String = {{"Button17", "Event Planning Checklist", "Ropata, Wiremu"}, {"cmd1Approval2", "Event Approval", "03/03/2027"},
            {"Button18", "Parents Information", "Whakapapa lodge"}, {"Button27", "Blanket Consent", "Ngata"},
            {"Button24", "Parental Consent", "Ngata"}, {"Button26", "Health Profile (Student)", "Aroha"},
            {"Button23", "Medications Administered", "Ngata"}, {"Button25", "Health Care Plan", "Ngata"},
            {"Button22", "Aquatic Consents", "Ngata"}, {"Button19", "Student Contract", "Ngata"},
            {"Button20", "Activity Leader", "Ropata"}, {"Button21", "Volunteer Assistant Agreement", "Ropata"},
            {"Button3", "Contracting Checklist", "Ropata"}, {"Button45", "School/Provider Agreement", "Ropata"},
            {"Button46", "Outside provider", "Ropata"}, {"Button47", "RAMS: Hazard Management and control", "Loose rock"},
            {"Button28", "RAMS  : Risk Management Plan", "Rest stops"}, {"Button29", "Safety Action Plan", "Fog"},
            {"Button30", "Participants Summary", "Ngata"}, {"Button31", "Participants with Meds", "Ngata"},
            {"Button44", "Event Phone Numbers", "021 555 0101"}, {"Button40", "Venue/Facility Safety", "Mt Ruapehu"},
            {"Button41", "Transport Safety 1", "Bus from school"}, {"Button42", "Transport Safety 2", "350 km"},
            {"Button32", "Transport Permission Slips", "03/03/2027"}, {"Button33", "Transport Risk Management", "Rest stops"},
            {"Button34", "Self Audit Checklist", "Ropata, Wiremu"}, {"Button37", "Report and Evaluation", "Read a map"},
            {"Button38", "Leader Logbook", "Mt Ruapehu"}, {"Button39", "Equipment Log", "01/03/2027"},
            {"Button49", "Injury Report Details", "Tongariro Camp"}, {"Button51", "First Aid Kit A", "Tongariro Camp"},
            {"Button52", "First Aid Kit B", "Tongariro Camp"}, {"Button53", "First Aid Kit C", "Tongariro Camp"},
            {"Button35", "Media Wallet Cards 1", "Tongariro Camp"}, {"Button36", "Media Wallet Cards 2", "Tongariro Camp"},
            {"Button43", "Injury Report Form", "Tongariro Camp"},
            {"Button48", "Event and Staff Register", "Tongariro Camp"}}
        Using f As frmOEEvents = OpenEvent()
            ' Some templates draw pictures found through sApppath, which is set here to the folder
            ' of the assembly that holds WDABase.
            sApppath = IO.Path.GetDirectoryName(New Uri(GetType(WDABase).Assembly.CodeBase).LocalPath)
            For i As Integer = 0 To aDocs.GetUpperBound(0)
                ' Controls.Find with True searches nested containers, so buttons on tab pages are
                ' found. Index 0 throws if a name is missing.
                Raise(f.Controls.Find(aDocs(i, 0), True)(0), "OnClick", EventArgs.Empty)
                Dim sPrinted As String = RenderedText(f.cpd1)
                ' Every document must also carry the event title and leave no "Spec." field
                ' unmerged. The failure message names the heading and shows the whole printed
                ' text.
                Assert.True(sPrinted.Contains(aDocs(i, 1)) And sPrinted.Contains(aDocs(i, 2)) And sPrinted.Contains("Tongariro Camp") And Not sPrinted.Contains("Spec."), aDocs(i, 1) & ":" & vbLf & sPrinted)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ApprovalFormPageTwoCarriesTheEvent()
        Using f As frmOEEvents = OpenEvent()
            ' Whatever form Button14 brings up is closed by this handler, which takes the most
            ' recently opened form from Application.OpenForms.
            Answer(Of Form)(Sub(d) Application.OpenForms(Application.OpenForms.Count - 1).Close())
            Raise(f.Button14, "OnClick", EventArgs.Empty)
            Dim sPrinted As String = RenderedText(f.cpd1)
            Assert.Contains("Event Proposal", sPrinted)
            Assert.Contains("Tongariro Camp", sPrinted)
            Assert.Contains("Mt Ruapehu", sPrinted)
        End Using
    End Sub

    ' Print ALL previews 1.0, the Approval in Principle form of the event, then 1.1 and 2.0.
    <Fact>
    Public Sub PrintAllStartsWithTheApprovalInPrinciple()
        Using f As frmOEEvents = OpenEvent()
            Dim sPreviews As New List(Of String)
            ' preview is declared before it is assigned so that the lambda can pass itself to
            ' Answer again.
            Dim preview As Action(Of Form) = Nothing
            preview = Sub(d)
                          sPreviews.Add(RenderedText(f.cpd1))
                          ' Each preview records the printed text, then re-arms the handler until
                          ' three are held: 1.0, 1.1 and 2.0.
                          If sPreviews.Count < 3 Then Answer("Form", preview)
                          d.Close()
                      End Sub
            Answer("Form", preview)
            Raise(f.Button4, "OnClick", EventArgs.Empty)
            ' Exactly three previews are expected, so the handler must have run once for each
            ' document.
            Assert.Equal(3, sPreviews.Count)
            Assert.Contains("Approval in Principle", sPreviews(0))
            For Each sDatum As String In New String() {"Tongariro Camp", "Mt Ruapehu", "Ropata, Wiremu"}
                Assert.Contains(sDatum, sPreviews(0))
            Next
            ' The later previews are checked only by the number their text begins with.
            Assert.StartsWith("1.1", sPreviews(1))
            Assert.StartsWith("2.0", sPreviews(2))
        End Using
    End Sub
End Class

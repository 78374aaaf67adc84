Public Class DatabaseTests

    ' As on the forms, each save goes through a WDABase of its own.
    <Fact>
    Public Sub StudentIsAddedThenUpdatedBySmsNumber()
        Dim lRec As Long = -999
        NewDatabase()
        ReDim sDetails(100)
        ' A new student is first written from a box of the medical page, as frmOEStudents does.
        sDetails(81) = "No nuts" : sDetails(4) = "1234"
        Call New WDABase().save_student(lRec, "[Diet],[SMS Number]")
        Assert.True(lRec > 0)
        sDetails(1) = "O'Neill" : sDetails(50) = "1"
        Call New WDABase().save_student(lRec, "[Family name],[Swim 50]")
        Assert.Equal("O'Neill", New WDABase().retrieve_student_data(lRec, 1))
        Assert.Equal("No nuts", New WDABase().retrieve_student_data(lRec, 81))
        Assert.Equal("True", New WDABase().retrieve_student_data(lRec, 50))
    End Sub

    <Fact>
    Public Sub StaffMemberIsAddedThenUpdated()
        Dim lRec As Long = -999
        NewDatabase()
        ReDim sSDetails(iStafffields)
        sSDetails(1) = "Smith" : sSDetails(2) = "Jo" : sSDetails(4) = "SMJ"
        Call New WDABase().save_staff(lRec, "[Family name],[First names],[Code]")
        Assert.True(lRec > 0)
        ' The update writes its values into the SQL text between double quotes.
        sSDetails(8) = "1 O'Brien Road" : sSDetails(38) = "-1"
        Call New WDABase().save_staff(lRec, "[Address1],[Swim200]")
        Assert.Equal("1 O'Brien Road", New WDABase().retrieve_staff_data(lRec, 8))
        Assert.Equal("True", New WDABase().retrieve_staff_data(lRec, 38))
    End Sub

    <Fact>
    Public Sub EventIsAddedThenUpdated()
        Dim lRec As Long = -999
        Dim r As DataRow
        test_structure(NewDatabase())
        ReDim sEDetails(100)
        sEDetails(1) = "Camp" : sEDetails(7) = "12/03/2025" : sEDetails(13) = "12.50"
        Call New WDABase().save_event(lRec, "")
        Assert.True(lRec > 0)
        ' A flag goes back as the text it was read as, "True".
        sEDetails(70) = "Bring a raincoat" : sEDetails(39) = "True"
        Call New WDABase().save_event(lRec, "[Signposts],[Principal Approval]")
        r = read_sql("Select * from [Events] where [ID] = " & lRec).Rows(0)
        Assert.Equal("Camp", r(1))
        Assert.Equal(12.5D, CDec(r(13)))
        Assert.Equal("Bring a raincoat", r(70))
        Assert.Equal(True, r(39))
        ' A title past the 60 characters stored still finds its new row, and of two events with
        ' the same title and date the later insert gets the newer ID.
        Dim lLong As Long = -999, lTwin As Long = -999
        sEDetails(1) = New String("x"c, 70)
        Call New WDABase().save_event(lLong, "")
        Assert.True(lLong > 0)
        sEDetails(1) = "Camp"
        Call New WDABase().save_event(lTwin, "")
        Assert.True(lTwin > lRec)
    End Sub

    <Fact>
    Public Sub AppointmentIsAddedThenUpdated()
        Dim lRec As Long = 0
        Dim r As DataRow
        NewDatabase()
        ReDim sAppDetails(15)
        sAppDetails(1) = "12/03/2025" : sAppDetails(2) = "09:30" : sAppDetails(3) = "Aroha O'Neill"
        sAppDetails(4) = "7" : sAppDetails(5) = "01/03/2025" : sAppDetails(7) = "No"
        sAppuser = "jo"
        Call New WDABase().save_appointment(lRec, "")
        Assert.True(lRec > 0)
        sAppDetails(6) = "Careers" : sAppDetails(13) = "False"
        Call New WDABase().save_appointment(lRec, "[Purpose],[After_complete]")
        r = read_sql("Select * from [Appointments] where [ID] = " & lRec).Rows(0)
        Assert.Equal("Careers", r(6))
        Assert.Equal(True, r(9))
        Assert.Equal(False, r(13))
        Assert.Equal("jo", r(14))
    End Sub

    <Fact>
    Public Sub IncidentIsAddedThenUpdated()
        Dim lIrec As Long = -999
        Dim r As DataRow
        NewDatabase()
        ReDim sIDetails(30)
        sIDetails(1) = "3" : sIDetails(2) = "Tongariro" : sIDetails(3) = "12/03/2025" : sIDetails(16) = "Jo Smith"
        sIDetails(17) = "15" : sIDetails(18) = "Female" : sIDetails(19) = "Student"
        Call New WDABase().save_incident(lIrec, "[Event ID],[Location],[IDate],[In charge],[Age],[Gender],[Position]")
        Assert.True(lIrec > 0)
        sIDetails(6) = "Slip|Fall|"
        Call New WDABase().save_incident(lIrec, "[Types]")
        r = read_sql("Select * from [Incidents] where [ID] = " & lIrec).Rows(0)
        Assert.Equal("Tongariro", r(2))
        Assert.Equal("Slip|Fall|", r(6))
        Assert.Equal(15L, CLng(r(17)))
    End Sub

    <Fact>
    Public Sub DefaultIsSavedThenReplaced()
        NewDatabase()
        Assert.Equal("", get_default("Principal"))
        save_default("Principal", "Mrs O'Brien")
        save_default("Principal", "Mr Rangi")
        Assert.Equal("Mr Rangi", get_default("Principal"))
        Assert.Equal(1, read_sql("Select * from [Defaults]").Rows.Count)
        ' save_field adds the row it finds missing, and leaves the row with the same value
        save_field("Defaults", "Description", "Deputy", "Value", "Mr Rangi")
        Assert.Equal("Mr Rangi", get_default("Deputy"))
        Assert.Equal("Mr Rangi", get_default("Principal"))
    End Sub

    <Fact>
    Public Sub StructureTestAddsColumnsAndDropsNamelessRows()
        Dim lRec As Long = -999
        Dim sFile As String = NewDatabase()
        ReDim sDetails(100)
        sDetails(4) = "1"
        Call New WDABase().save_student(lRec, "[SMS Number]")
        lRec = -999
        sDetails(1) = "Rangi" : sDetails(4) = "2"
        Call New WDABase().save_student(lRec, "[Family name],[SMS Number]")
        test_structure(sFile)
        ' A second run on the same file finds the columns there and leaves them.
        test_structure(sFile)
        Assert.Equal("Special Ed Needs", read_sql("Select * from [Students]").Columns(95).ColumnName)
        Assert.Equal("Timing", read_sql("Select * from [Events]").Columns(71).ColumnName)
        Assert.Equal(72, read_sql("Select * from [Events]").Columns.Count)
        Assert.True(read_sql("Select * from [Users]").Columns.Contains("Email"))
        Assert.Equal(1, read_sql("Select * from [Students]").Rows.Count)
        Assert.Equal("2", read_sql("Select [SMS Number] from [Students]").Rows(0)(0))
    End Sub

    ' A student moved to another year's database stays where they were while the save there fails,
    ' and the details a save takes are written there.
    <Fact>
    Public Sub StudentMovedToAnotherDatabaseIsKeptUntilSavedThere()
        Dim bSaved As Boolean
        Dim sFrom As String = IO.Path.GetFileName(NewDatabase())
        create_database(sDbasepath & "\next.mdb")
        run_sql("Insert Into [Students] ([Family name],[SMS Number]) Values (?,?)", "Tane", "200")
        Dim lRec As Long = CLng(read_sql("Select [ID] from [Students]").Rows(0)(0))
        Answer("MessageBoxForm", Sub(d) d.DialogResult = DialogResult.OK)
        transfer_student_twixt_two(lRec, sFrom, "next.mdb")
        Assert.Equal(1, read_sql("Select [ID] from [Students]").Rows.Count)
        load_fieldnames()
        ReDim sDetails(100)
        sDetails(1) = "Tane" : sDetails(4) = "200"
        save_total_student(lRec, "next.mdb", bSaved)
        Assert.True(bSaved)
        dbname = sDbasepath & "\next.mdb"
        Assert.Equal("Tane", read_sql("Select [Family name] from [Students] where [SMS Number] = '200'").Rows(0)(0))
    End Sub

    ' A quoted part of a line loses its quotes and the comma in it; a quoted part with no comma,
    ' and a quote with no partner, are left, and the line is still tidied to its end.
    <Fact>
    Public Sub QuotedCommasAreTidiedAndOtherQuotesLeft()
        Dim s As String = ""
        Assert.Equal("Smith  John,5,a b,c", sTidy("""Smith, John"",5,""a,b,c"""))
        Assert.True(Threading.Tasks.Task.Run(Sub() s = sTidy("""Ngata"",9,""Te Awa, Hamilton"",""7")).Wait(5000))
        Assert.Equal("""Ngata"",9,Te Awa  Hamilton,""7", s)
    End Sub

End Class

Public Class PrintTests

    ' Stores an unofficial event template whose text is sText, as the designer keeps it.
    Private Sub add_template(ByVal sTitle As String, ByVal sText As String)
        Using r As New RichTextBox
            r.Text = sText
            run_sql("Insert Into [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) Values (?,?,?,?,?,?)", sTitle, "Event", r.Rtf, "", False, 0)
        End Using
    End Sub

    ' Chooses the template on the printing screen, selects every event it lists and prints.
    Private Function print_for_events(ByVal sTitle As String) As String
        save_default("Doc print", "1")
        Using f As New frmOEPrint
            f.Show()
            f.cmdPrint.PerformClick()
            f.lstDocs.SelectedItem = sTitle
            Assert.Equal(2, f.grdStudents.Rows)
            f.cmdSelect.PerformClick()
            f.cmdProcPrint.PerformClick()
            Return RenderedText(f.cpd2)
        End Using
    End Function

    <Fact>
    Public Sub TemplateMadeInTheDesignerIsSavedListedAgainAndDeleted()
        NewDatabase()
        Using f As New frmOEPrint
            f.Show()
            f.cmdDocuments.PerformClick()
            f.optUnofficial.Checked = True
            f.cmdNewdoc.PerformClick()
            Raise(f.txtTitle, "OnGotFocus", EventArgs.Empty)
            f.txtTitle.Text = "Camp letter"
            Raise(f.txtTitle, "OnLostFocus", EventArgs.Empty)
            f.rtbDoc.Text = "Dear parents of {Spec.col(101)}, welcome"
            Raise(f.rtbDoc, "OnLeave", EventArgs.Empty)
        End Using
        Dim dt As DataTable = read_sql("Select [Title],[Type],[Contents],[Official] from [Documents] where [Official] = False")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("Camp letter", dt.Rows(0)(0).ToString)
        Assert.Equal("Event", dt.Rows(0)(1).ToString)
        Assert.Contains("Spec.col(101)", dt.Rows(0)(2).ToString)
        Assert.Equal("False", dt.Rows(0)(3).ToString)
        Using f As New frmOEPrint
            f.Show()
            f.cmdDocuments.PerformClick()
            Assert.True(f.optUnofficial.Checked)
            Assert.Equal(2, f.grdDocs.Rows)
            Assert.Equal("Camp letter", f.grdDocs.Cell(1, 1).Text)
            ClickCell(f.grdDocs, 1, 1)
            Assert.Equal("Camp letter", f.txtTitle.Text)
            Assert.Equal("Dear parents of {Spec.col(101)}, welcome", f.rtbDoc.Text.TrimEnd())
            f.cmdDeldoc.PerformClick()
            Assert.Equal(1, f.grdDocs.Rows)
        End Using
        Assert.Equal(0, read_sql("Select [ID] from [Documents] where [Official] = False").Rows.Count)
    End Sub

    <Fact>
    Public Sub TemplatePrintedForAnEventMergesTheEventsField()
        NewDatabase()
        run_sql("Insert Into [Events] ([Title]) Values (?)", "Tongariro crossing")
        add_template("Camp letter", "Dear parents of {Spec.col(101)}, welcome")
        Dim sPrinted As String = print_for_events("Camp letter")
        Assert.Contains("Tongariro crossing, welcome", sPrinted)
        Assert.DoesNotContain("Spec.col", sPrinted)
    End Sub

    <Fact>
    Public Sub TemplateWithSeveralFieldsOnALinePrintsOnce()
        NewDatabase()
        run_sql("Insert Into [Events] ([Title],[Location],[TIC]) Values (?,?,?)", "Tongariro crossing", "Mangatepopo", "Smith, Jo")
        add_template("Camp letter", "Trip {Spec.col(101)} from {Spec.col(105)}" & vbLf & "Led by {Spec.col(104)} today")
        Dim sPrinted As String = print_for_events("Camp letter")
        Assert.Single(Split(sPrinted, "Led by"), Function(s) s.Contains("Smith, Jo today"))
        Assert.Contains("Mangatepopo", sPrinted)
        Assert.DoesNotContain("Spec.col", sPrinted)
    End Sub

    <Fact>
    Public Sub RosterPrintedForAnEventListsItsStudents()
        NewDatabase()
        run_sql("Insert Into [Events] ([Title]) Values (?)", "Tongariro crossing")
        Dim lEvent As Long = CLng(read_sql("Select [ID] from [Events]").Rows(0)(0))
        run_sql("Insert Into [Students] ([Family name],[First names],[SMS Number]) Values (?,?,?)", "Ngata", "Aroha", "1001")
        run_sql("Insert Into [Students] ([Family name],[First names],[SMS Number]) Values (?,?,?)", "Brown", "Sam", "1002")
        run_sql("Insert Into [Students] ([Family name],[First names],[SMS Number]) Values (?,?,?)", "Absent", "Kim", "1003")
        run_sql("Insert Into [Student Events] ([Student SMS Number],[Event ID]) Values (?,?)", "1001", lEvent)
        run_sql("Insert Into [Student Events] ([Student SMS Number],[Event ID]) Values (?,?)", "1002", lEvent)
        add_template("Roster", "Participants {Spec.table(204)} listed")
        Dim sPrinted As String = print_for_events("Roster")
        Assert.Contains("Ngata", sPrinted)
        Assert.Contains("Brown", sPrinted)
        Assert.DoesNotContain("Absent", sPrinted)
    End Sub

    <Fact>
    Public Sub CalendarListsTheChosenMonthsEventsInDateOrderWithTheirStaff()
        NewDatabase()
        run_sql("Insert Into [Events] ([Title],[Startdate],[TIC]) Values (?,?,?)", "Ski trip", "20/07/2026", "Smith, Jo")
        run_sql("Insert Into [Events] ([Title],[Startdate]) Values (?,?)", "Tramp", "03/07/2026")
        run_sql("Insert Into [Events] ([Title],[Startdate]) Values (?,?)", "Camp", "10/08/2026")
        run_sql("Insert Into [Staff] ([Family name],[First names]) Values (?,?)", "Ropata", "Wiremu")
        run_sql("Insert Into [Staff Events] ([Staff ID],[Event ID]) Values (?,?)", 1, 1)
        Using f As New frmOEPrint
            f.Show()
            f.cmdCalendar.PerformClick()
            f.lstMonths.SetSelected(6, True)
            f.chkIncludeStaff.Checked = True
            f.cmdGenerateCalendar.PerformClick()
            Dim sPrinted As String = RenderedText(f.cpd2)
            Assert.Contains("July 2026", sPrinted)
            Assert.InRange(sPrinted.IndexOf("Tramp"), 0, sPrinted.IndexOf("Ski trip"))
            Assert.Contains("(Smith, Jo)", sPrinted)
            Assert.Contains("Ropata, Wiremu", sPrinted)
            Assert.DoesNotContain("Camp", sPrinted)
        End Using
    End Sub
End Class

Public Class PrintTests

    ' Stores an unofficial template of type sType whose text is sText, as the designer keeps it.
    Private Sub add_template(ByVal sTitle As String, ByVal sText As String, Optional ByVal sType As String = "Event")
        Using r As New RichTextBox
            r.Text = sText
            run_sql("Insert Into [Documents] ([Title],[Type],[Contents],[Logo],[Official],[Format]) Values (?,?,?,?,?,?)", sTitle, sType, r.Rtf, "", False, 0)
        End Using
    End Sub

    ' Chooses the template on the printing screen, narrows the list by sEvent if given, checks that
    ' it lists iRows - 1 people or events, selects them all and prints: gives the texts printed, and
    ' adds the images printed to lImages if given.
    Private Function print_for(ByVal sTitle As String, ByVal iRows As Integer, Optional ByVal sEvent As String = "", Optional ByVal lImages As List(Of Drawing.Bitmap) = Nothing) As String
        save_default("Doc print", "1")
        Using f As New frmOEPrint
            f.Show()
            f.cmdPrint.PerformClick()
            f.lstDocs.SelectedItem = sTitle
            If sEvent <> "" Then f.lstEvents.SelectedItem = sEvent
            Assert.Equal(iRows, f.grdStudents.Rows)
            f.cmdSelect.PerformClick()
            f.cmdProcPrint.PerformClick()
            If lImages IsNot Nothing Then lImages.AddRange(Rendered(Of Drawing.Bitmap)(f.cpd2))
            Return RenderedText(f.cpd2)
        End Using
    End Function

    ' Starts a new unofficial template on the designer and gives it its title.
    Private Sub new_template(ByVal f As frmOEPrint, ByVal sTitle As String)
        f.Show()
        f.cmdDocuments.PerformClick()
        f.optUnofficial.Checked = True
        f.cmdNewdoc.PerformClick()
        TypeInto(f.txtTitle, sTitle)
    End Sub

    <Fact>
    Public Sub TemplateMadeInTheDesignerIsSavedListedAgainAndDeleted()
        NewDatabase()
        Using f As New frmOEPrint
            new_template(f, "Camp letter")
            f.rtbDoc.Text = "Dear parents of {Spec.col(101)}, welcome"
            Raise(f.rtbDoc, "OnLeave", EventArgs.Empty)
            ' chosen again, the new document is saved under its own record, not added a second time
            ClickCell(f.grdDocs, f.grdDocs.Rows - 1, 1)
            Raise(f.rtbDoc, "OnLeave", EventArgs.Empty)
        End Using
        Assert.Equal(1, read_sql("Select [ID] from [Documents] where [Contents] like '%welcome%'").Rows.Count)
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
            ' A click on the header row leaves the document chosen; its title is renamed, not the header.
            ClickCell(f.grdDocs, 0, 1)
            TypeInto(f.txtTitle, "Camp notes")
            Assert.Equal("Title", f.grdDocs.Cell(0, 1).Text)
            Assert.Equal("Camp notes", f.grdDocs.Cell(1, 1).Text)
            f.cmdDeldoc.PerformClick()
            Assert.Equal(1, f.grdDocs.Rows)
        End Using
        Assert.Equal(0, read_sql("Select [ID] from [Documents] where [Official] = False").Rows.Count)
        ' A new document whose title passes the 50 characters stored still gets its record number.
        Dim lDoc As Long = -999
        sDocDetails(1) = New String("x"c, 60)
        Call New WDABase().save_document(lDoc, "[Title]")
        Assert.True(lDoc > 0)
    End Sub

    ' Each template prints once, its fields merged, though Mono's rich text box leaves some closing
    ' braces bare (not "\}"): a template's last field, which then prints as typed, and fields
    ' that share a line.
    <Theory>
    <InlineData("Dear parents of {Spec.col(101)}, welcome", "Tongariro crossing, welcome")>
    <InlineData("Dear parents of {Spec.col(101)}, welcome {Spec.col(105)}", "Tongariro crossing, welcome")>
    <InlineData("Trip {Spec.col(101)} from {Spec.col(105)}" & vbLf & "Led by {Spec.col(104)} today", "Smith, Jo today")>
    <InlineData("Planner {Spec.col(125)} Solvelix {Spec.col(126)} end", "Yes Solvelix  No end")>
    <InlineData("Purpose {Spec.col(143)} end", "Lots of water")>
    Public Sub TemplatePrintedForAnEventMergesItsFieldsOnce(ByVal sText As String, ByVal sMerged As String)
        NewDatabase()
        ' the purpose is kept as rich text, with a font table of its own
        run_sql("Insert Into [Events] ([Title],[Location],[TIC],[Event Planner],[SOLVELIX],[Purpose]) Values (?,?,?,?,?,?)", "Tongariro crossing", "Mangatepopo", "Smith, Jo", True, False,
                "{\rtf1\ansi\deff0{\fonttbl{\f0\fswiss Arial;}}\f0 Lots of water\par}")
        add_template("Camp letter", sText)
        Dim sPrinted As String = print_for("Camp letter", 2)
        Assert.Equal(2, Split(sPrinted, sMerged).Length)
        Assert.DoesNotContain("Spec.col(101)", sPrinted)
    End Sub

    ' An event template's roster lists the event's students; student letters, the list narrowed by
    ' the event, go to its students.
    <Theory>
    <InlineData("Event", "Participants {Spec.table(204)} listed", "", 2)>
    <InlineData("Student", "Dear {Spec.col(301)} family", "Tongariro crossing", 3)>
    Public Sub PrintedForAnEventReachesItsStudentsOnly(ByVal sType As String, ByVal sText As String, ByVal sEvent As String, ByVal iRows As Integer)
        NewDatabase()
        run_sql("Insert Into [Events] ([Title]) Values (?)", "Tongariro crossing")
        Dim lEvent As Long = CLng(read_sql("Select [ID] from [Events]").Rows(0)(0))
        run_sql("Insert Into [Students] ([Family name],[First names],[SMS Number]) Values (?,?,?)", "Ngata", "Aroha", "1001")
        run_sql("Insert Into [Students] ([Family name],[First names],[SMS Number]) Values (?,?,?)", "Brown", "Sam", "1002")
        run_sql("Insert Into [Students] ([Family name],[First names],[SMS Number]) Values (?,?,?)", "Absent", "Kim", "1003")
        run_sql("Insert Into [Student Events] ([Student SMS Number],[Event ID],[Event Title]) Values (?,?,?)", "1001", lEvent, "Tongariro crossing")
        run_sql("Insert Into [Student Events] ([Student SMS Number],[Event ID],[Event Title]) Values (?,?,?)", "1002", lEvent, "Tongariro crossing")
        add_template("Letter", sText, sType)
        Dim sPrinted As String = print_for("Letter", iRows, sEvent)
        Assert.Contains("Ngata", sPrinted)
        Assert.Contains("Brown", sPrinted)
        Assert.DoesNotContain("Absent", sPrinted)
    End Sub

    ' The participants table lists the event's students in name order, not in the order they joined.
    <Fact>
    Public Sub ParticipantsTableListsTheStudentsInNameOrder()
        NewDatabase()
        run_sql("Insert Into [Events] ([Title]) Values (?)", "Tongariro crossing")
        For Each sName As String In {"Ngata", "Brown", "Adams"}
            run_sql("Insert Into [Students] ([Family name],[SMS Number]) Values (?,?)", sName, sName)
            run_sql("Insert Into [Student Events] ([Student SMS Number],[Event ID]) Values (?,?)", sName, 1)
        Next
        add_template("Participants", "Participants {Spec.table(203)} listed")
        Assert.Matches("Adams[\s\S]*Brown[\s\S]*Ngata", print_for("Participants", 2))
    End Sub

    ' The body chart is a picture beside the program (a blank placeholder).
    <Fact>
    Public Sub DocumentWithTheBodyChartPrints()
        NewDatabase()
        sApppath = IO.Path.GetDirectoryName(New Uri(GetType(WDABase).Assembly.CodeBase).LocalPath)
        run_sql("Insert Into [Events] ([Title]) Values (?)", "Tongariro crossing")
        add_template("Injuries", "Injuries {Spec.table(217)} marked")
        Assert.Contains("marked", print_for("Injuries", 2))
    End Sub

    <Fact>
    Public Sub PrintingWithNoDocumentChosenSaysSo()
        NewDatabase()
        Dim sMessage As String = ""
        Using f As New frmOEPrint
            f.Show()
            f.cmdPrint.PerformClick()
            Answer("MessageBoxForm", Sub(d)
                                         sMessage = CStr(d.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(d))
                                         d.DialogResult = DialogResult.OK
                                     End Sub)
            f.cmdProcPrint.PerformClick()
        End Using
        Assert.Equal("No document selected for printing", sMessage)
    End Sub

    <Fact>
    Public Sub TemplateWithFieldsATableAndBoldIsSavedAndShownAgainAsMade()
        NewDatabase()
        Using f As New frmOEPrint
            new_template(f, "Camp letter")
            f.rtbDoc.Text = "Dear parents of "
            f.rtbDoc.Select(f.rtbDoc.TextLength, 0)
            ClickCell(f.grdData, 1, 1)
            ClickCell(f.grdData, 2, 1)
            ClickCell(f.grdTables, 3, 1)
            f.rtbDoc.SelectedText = "for the trip"
            f.rtbDoc.Select(0, 4)
            f.Button7.PerformClick()
        End Using
        Using f As New frmOEPrint
            f.Show()
            f.cmdDocuments.PerformClick()
            ClickCell(f.grdDocs, 1, 1)
            Assert.Equal("Dear parents of {Spec.col(101)} {Spec.col(102)} {Spec.table(98)} for the trip", f.rtbDoc.Text.TrimEnd())
            f.rtbDoc.Select(0, 4)
            Assert.True(f.rtbDoc.SelectionFont.Bold)
            f.rtbDoc.Select(5, 7)
            Assert.False(f.rtbDoc.SelectionFont.Bold)
        End Using
    End Sub

    <Fact>
    Public Sub NoBlankDocumentIsStoredWhenTheTitleIsLeftWithNoneChosen()
        NewDatabase()
        Using f As New frmOEPrint
            f.Show()
            f.cmdDocuments.PerformClick()
            f.optUnofficial.Checked = True
            f.optOfficial.Checked = True
            Raise(f.txtTitle, "OnLostFocus", EventArgs.Empty)
        End Using
        Assert.Equal(0, read_sql("Select [ID] from [Documents] where [Official] = False").Rows.Count)
    End Sub

    ' The logo is chosen from the database folder, which is not the program's own; it is kept by
    ' name, and a new document's default logo size is stored as 700 wide and 200 high.
    <Fact>
    Public Sub LogoAttachedToADocumentShowsOnItsPrintedPage()
        NewDatabase()
        sApppath = IO.Directory.CreateDirectory(IO.Path.Combine(sDbasepath, "program")).FullName
        Using b As New Drawing.Bitmap(35, 10)
            Drawing.Graphics.FromImage(b).Clear(Drawing.Color.Red)
            b.Save(IO.Path.Combine(sDbasepath, "crest.png"))
        End Using
        run_sql("Insert Into [Events] ([Title]) Values (?)", "Tongariro crossing")
        Using f As New frmOEPrint
            new_template(f, "Camp letter")
            Dim dt As DataTable = read_sql("Select [Width],[Height] from [Documents] where [Official] = False")
            Assert.Equal("700 200", dt.Rows(0)(0).ToString & " " & dt.Rows(0)(1).ToString)
            Answer("DialogForm", Sub(d)
                                     GetType(FileDialog).GetField("fileNameComboBox", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f.ofd1).Text = IO.Path.Combine(sDbasepath, "crest.png")
                                     CType(GetType(FileDialog).GetField("openSaveButton", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f.ofd1), Button).PerformClick()
                                 End Sub)
            Raise(f.txtLogo, "OnClick", EventArgs.Empty)
            ' Widening the logo keeps it on the left when the document is chosen again.
            Dim m As New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)
            Raise(f.Button4, "OnMouseDown", m)
            Raise(f.Button4, "OnMouseUp", m)
            ClickCell(f.grdDocs, 1, 1)
            Assert.True(f.optLogoleft.Checked)
        End Using
        Assert.Equal("crest.png", read_sql("Select [Logo] from [Documents] where [Official] = False").Rows(0)(0).ToString)
        Dim lImages As New List(Of Drawing.Bitmap)
        print_for("Camp letter", 2, "", lImages)
        Assert.Contains(lImages, Function(b) b.Width = 35 AndAlso b.GetPixel(1, 1).ToArgb = Drawing.Color.Red.ToArgb)
    End Sub

    ' The contracting checklist filled in from its contractor's staff record ticks each of the
    ' nine questions on page two by its own answer.
    <Fact>
    Public Sub ContractingChecklistAnswersThePageTwoQuestions()
        NewDatabase()
        run_sql("Insert Into [Events] ([Title],[Contractor1]) Values (?,?)", "Tongariro crossing", "Ropata, Wiremu")
        run_sql("Insert Into [Staff] ([Family name],[First names],[Category],[OrgQuals1],[OrgQuals2],[OrgQuals3],[OrgSafety1],[OrgSafety2]," &
                "[OrgSafety3],[OrgSafety4],[OrgSafety5],[OrgFirstAid]) Values (?,?,?,?,?,?,?,?,?,?,?,?)", "Ropata", "Wiremu", "Contractor",
                True, True, True, True, True, True, True, True, True)
        Using cpd As New C1.C1PrintDocument.C1PrintDocument
            print_10Contracting(cpd, 1, "14.0", 1)
            Assert.Equal(9, Rendered(Of String)(cpd).FindAll(Function(s) s = "Y").Count)
        End Using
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

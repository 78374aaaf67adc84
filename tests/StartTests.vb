Imports solvelix.My

''' <summary>
''' Tests for the program as a whole and for its main and Utilities screens. The tests share the
''' module state dbname, sDbasepath and sApppath, so each test sets that state before it reads the
''' database.
''' </summary>
Public Class StartTests

    ' The program itself, started as the README says on an empty folder.
    <Fact>
    Public Sub ProgramStartsOnAnEmptyFolderAndMakesTheYearsDatabase()
        Dim sFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "solvelix" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(sFolder)
        Dim sFile As String = IO.Path.Combine(sFolder, "solvelix" & Year(Today) & ".mdb")
        ' Runs the built assembly under mono with the new folder as its one argument; both paths
        ' are quoted so a space in the temporary path stays inside one argument.
        Dim oProgram As Process = Process.Start(New ProcessStartInfo("mono", """" & New Uri(GetType(WDABase).Assembly.CodeBase).LocalPath & """ """ & sFolder & """") With {.UseShellExecute = False})
        Try
            Threading.Thread.Sleep(8000)
            ' If the program failed while starting, it would have exited within the eight seconds
            ' and this would fail.
            Assert.False(oProgram.HasExited)
        Finally
            ' This is in Finally so that a failed assert still stops the program.
            If Not oProgram.HasExited Then oProgram.Kill()
        End Try
        Assert.True(IO.File.Exists(sFile))
        ' test_structure has run on it: [Users] has the column it adds
        dbname = sFile
        ' Pointing dbname at the new file makes read_sql query it; the query fails if the column
        ' is missing, and the table is empty in a fresh database.
        Assert.Equal(0, read_sql("Select [Email] from [Users]").Rows.Count)
    End Sub

    <Fact>
    Public Sub EachMainButtonOpensItsScreen()
        NewDatabase()
        Dim fMain As frmOEMain = MyProject.Forms.frmOEMain
        fMain.Show()
        ' Maps each button to the Name of the MDI child form it must open.
        For Each p As KeyValuePair(Of Button, String) In New Dictionary(Of Button, String) From {
                {fMain.cmdEvents, "frmOEEvents"}, {fMain.cmdStudents, "frmOEStudents"}, {fMain.cmdStaff, "frmOEStaff"},
                {fMain.cmdConfiguration, "frmOEConfig"}, {fMain.cmdPrint, "frmOEPrint"}, {fMain.cmdSearch, "frmOEFinder"},
                {fMain.cmdMeetings, "frmOESchedule"}, {fMain.cmdWeblinks, "frmOEWeblinks"}, {fMain.cmdUtilities, "frmOEUtils"}}
            p.Key.PerformClick()
            ' Lets pending window messages run so the new child form is shown before the check.
            Application.DoEvents()
            ' Checks only that the expected form is among the visible children, so screens opened
            ' by earlier buttons may stay open.
            Assert.Contains(p.Value, fMain.MdiChildren.Where(Function(f) f.Visible).Select(Function(f) f.Name))
        Next
        fMain.Close()
        fMain.Dispose()
    End Sub

    ' Utilities' end-of-year copy makes next year's database, and the archive menu switches to it.
    <Fact>
    Public Sub SwitchingToTheEndOfYearCopyWorks()
        Dim sCurrent As String = NewDatabase()
        ' For example, in 2025 this is solvelix2026.mdb, which the archive menu is expected to
        ' list under that exact text.
        Dim sNext As String = "solvelix" & (Year(Today) + 1) & ".mdb"
        Dim fMain As frmOEMain = MyProject.Forms.frmOEMain
        fMain.Show()
        fMain.cmdUtilities.PerformClick()
        MyProject.Forms.frmOEUtils.cmdEOY.PerformClick()
        MyProject.Forms.frmOEUtils.Button4.PerformClick()
        ' Making the copy leaves the program on the current year's database.
        Assert.Equal(sCurrent, dbname)
        ' the confirmation is answered Yes, as the user would
        Dim tmr As New Timer With {.Interval = 50}
        ' The confirmation is modal, so the click on the next line does not return until it is
        ' answered; its message loop still runs this timer every 50 ms.
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms
                                     If f.Visible AndAlso f.GetType.Name = "MessageBoxForm" Then
                                         ' Stopping the timer first means the dialog is answered
                                         ' only once.
                                         tmr.Stop()
                                         f.DialogResult = DialogResult.Yes
                                         Exit For
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        ' Single throws unless exactly one menu item has that text.
        fMain.SwitchToArchive.DropDownItems.Cast(Of ToolStripItem).Single(Function(m) m.Text = sNext).PerformClick()
        Assert.Equal(sDbasepath & "\" & sNext, dbname)
        Assert.Equal("Archive for year : " & (Year(Today) + 1), fMain.lblYear.Text)
        fMain.Close()
        fMain.Dispose()
    End Sub

    ' Started on a data folder: the second End of Year visit finds next year's file made there.
    <Fact>
    Public Sub SecondEndOfYearVisitWarnsOfNextYearsFile()
        NewDatabase()
        ' The application folder now differs from the data folder, so the copy must be found in
        ' the data folder.
        sApppath = AppDomain.CurrentDomain.BaseDirectory
        Using f As New frmOEUtils
            f.Show()
            f.cmdEOY.PerformClick()
            ' On the first visit, no next-year file exists yet.
            Assert.False(f.Label5.Visible)
            f.Button4.PerformClick()
            f.cmdEOY.PerformClick()
            ' Button4 made the copy, so the second visit shows the warning.
            Assert.True(f.Label5.Visible)
        End Using
    End Sub

    ' Email your database: the printed instructions name the year's database and the data folder.
    <Fact>
    Public Sub SendingInstructionsNameTheDatabaseAndItsFolder()
        NewDatabase()
        sApppath = AppDomain.CurrentDomain.BaseDirectory
        Dim sPrinted As String = ""
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms
                                     ' Looks only at each form's top-level controls.
                                     Dim c() As Control = f.Controls.OfType(Of C1.Win.C1PrintPreview.C1PrintPreview).ToArray
                                     If f.Visible AndAlso c.Length > 0 Then
                                         tmr.Stop()
                                         ' Keeps the preview's rendered text, then closes the
                                         ' preview so the button click can return.
                                         sPrinted = RenderedText(CType(c(0), C1.Win.C1PrintPreview.C1PrintPreview).Document)
                                         f.Close()
                                         Exit For
                                     End If
                                 Next
                             End Sub
        Using f As New frmOEUtils
            f.Show()
            f.cmdSendDB.PerformClick()
            ' The timer is started just before Button3, which opens the preview.
            tmr.Start()
            f.Button3.PerformClick()
        End Using
        Assert.Contains("backup of solvelix" & Year(Today) & ".mdb to", sPrinted)
        Assert.Contains("is in the directory : " & sDbasepath, sPrinted)
    End Sub

    ' Global permissions: the students are listed on each visit to the tab, and Tick all stores
    ' a tick for the rows shown; with no row shown, Tick all and Untick all store nothing.
    <Fact>
    Public Sub PermissionsListTheStudentsOnEachVisitAndTickAllStoresTheRowsShown()
        NewDatabase()
        run_sql("Insert Into [Students] ([Family name],[First names],[Yearlevel]) Values (?,?,?)", "Ngata", "Aroha", "9")
        run_sql("Insert Into [Students] ([Family name],[First names],[Yearlevel]) Values (?,?,?)", "Brown", "Sam", "10")
        Using f As New frmOEUtils
            f.Show()
            f.cmdPermissions.PerformClick()
            f.cmdSent.PerformClick()
            ' Leaving the tab and coming back checks that the list is built again on the second
            ' visit.
            f.cmdPermissions.PerformClick()
            ' Brown is listed before Ngata, so the list is in family-name order.
            Assert.Equal("Brown, Sam", f.grdPermissions.Cell(3, 1).Text)
            Assert.Equal("Ngata, Aroha", f.grdPermissions.Cell(4, 1).Text)
            ' the Year heading is no student's year
            ClickCell(f.grdPermissions, 0, 2)
            ' With no student row shown, these two clicks store no Panadol tick.
            ClickCell(f.grdPermissions, 1, 4)
            ClickCell(f.grdPermissions, 2, 4)
            Assert.Equal(0, read_sql("Select [ID] from [Students] where [Panadol] = True").Rows.Count)
            f.cmdDisplayall.PerformClick()
            ClickCell(f.grdPermissions, 1, 4)
            ' After Display all shows both students, the click on row 1, column 4 ticks both of
            ' them, so the count is 2.
            Assert.Equal(2, read_sql("Select [ID] from [Students] where [Panadol] = True").Rows.Count)
        End Using
    End Sub
End Class

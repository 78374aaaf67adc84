Imports solvelix.My

Public Class StartTests

    ' The program itself, started as the README says on an empty folder.
    <Fact>
    Public Sub ProgramStartsOnAnEmptyFolderAndMakesTheYearsDatabase()
        Dim sFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "solvelix" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(sFolder)
        Dim sFile As String = IO.Path.Combine(sFolder, "solvelix" & Year(Today) & ".mdb")
        Dim oProgram As Process = Process.Start(New ProcessStartInfo("mono", """" & New Uri(GetType(WDABase).Assembly.CodeBase).LocalPath & """ """ & sFolder & """") With {.UseShellExecute = False})
        Try
            Threading.Thread.Sleep(8000)
            Assert.False(oProgram.HasExited)
        Finally
            If Not oProgram.HasExited Then oProgram.Kill()
        End Try
        Assert.True(IO.File.Exists(sFile))
        ' test_structure has run on it: [Users] has the column it adds
        dbname = sFile
        Assert.Equal(0, read_sql("Select [Email] from [Users]").Rows.Count)
    End Sub

    <Fact>
    Public Sub EachMainButtonOpensItsScreen()
        NewDatabase()
        Dim fMain As frmOEMain = MyProject.Forms.frmOEMain
        fMain.Show()
        For Each p As KeyValuePair(Of Button, String) In New Dictionary(Of Button, String) From {
                {fMain.cmdEvents, "frmOEEvents"}, {fMain.cmdStudents, "frmOEStudents"}, {fMain.cmdStaff, "frmOEStaff"},
                {fMain.cmdConfiguration, "frmOEConfig"}, {fMain.cmdPrint, "frmOEPrint"}, {fMain.cmdSearch, "frmOEFinder"},
                {fMain.cmdMeetings, "frmOESchedule"}, {fMain.cmdWeblinks, "frmOEWeblinks"}, {fMain.cmdUtilities, "frmOEUtils"}}
            p.Key.PerformClick()
            Application.DoEvents()
            Assert.Contains(p.Value, fMain.MdiChildren.Where(Function(f) f.Visible).Select(Function(f) f.Name))
        Next
        fMain.Close()
        fMain.Dispose()
    End Sub

    ' Utilities' end-of-year copy makes next year's database, and the archive menu switches to it.
    <Fact>
    Public Sub SwitchingToTheEndOfYearCopyWorks()
        Dim sCurrent As String = NewDatabase()
        Dim sNext As String = "solvelix" & (Year(Today) + 1) & ".mdb"
        Dim fMain As frmOEMain = MyProject.Forms.frmOEMain
        fMain.Show()
        fMain.cmdUtilities.PerformClick()
        MyProject.Forms.frmOEUtils.cmdEOY.PerformClick()
        MyProject.Forms.frmOEUtils.Button4.PerformClick()
        Assert.Equal(sCurrent, dbname)
        ' the confirmation is answered Yes, as the user would
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms
                                     If f.Visible AndAlso f.GetType.Name = "MessageBoxForm" Then
                                         tmr.Stop()
                                         f.DialogResult = DialogResult.Yes
                                         Exit For
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        fMain.SwitchToArchive.DropDownItems.Cast(Of ToolStripItem).Single(Function(m) m.Text = sNext).PerformClick()
        Assert.Equal(sDbasepath & "\" & sNext, dbname)
        Assert.Equal("Archive for year : " & (Year(Today) + 1), fMain.lblYear.Text)
        fMain.Close()
        fMain.Dispose()
    End Sub
End Class

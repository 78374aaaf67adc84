' Acts as the MDI shell of the application. Each navigation button closes every other open form,
' resets all button colours, highlights itself and opens one child form maximized inside this
' window. On load it reads settings, fills the archive menu with database files found in the
' database folder, and builds the title bar text. Choosing an archive entry repoints the shared
' dbname and closes the child forms, so forms opened afterwards use the chosen file. Timer1 runs
' once after activation to dismiss the splash screen. Timer2 rechecks the user's appointments for
' today every five minutes when the alarm setting is on.
Imports FlexCell

Public Class frmOEMain

    ''' <summary>
    ''' Handles cmdEvents: it closes the other forms first, so the events form becomes the only
    ''' child, then marks cmdEvents as the selected button.
    ''' </summary>
    Private Sub cmdStudents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEvents.Click

        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        ' The order matters: other forms are closed before the buttons are reset and this one is
        ' highlighted, so the new child opens into an empty MDI area.
        unload_others()
        clear_buttons()

        cmdEvents.BackColor = Color.FromArgb(0, 105, 255)
        cmdEvents.ForeColor = Color.White
        frmOEEvents.MdiParent = Me
        frmOEEvents.WindowState = FormWindowState.Maximized
        frmOEEvents.Show()

    End Sub

    ''' <summary>
    ''' Unlike the other buttons, this one does not call unload_others, so the print form opens on
    ''' top of any child form already showing.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click

        Application.DoEvents()
        clear_buttons()
        cmdPrint.BackColor = Color.FromArgb(0, 105, 255)
        cmdPrint.ForeColor = Color.White
        frmOEPrint.MdiParent = Me
        frmOEPrint.WindowState = FormWindowState.Maximized
        frmOEPrint.Show()

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Application.DoEvents()
        clear_buttons()
        cmdExit.BackColor = Color.FromArgb(0, 105, 255)
        ' End stops the process at once, so no form closing events run after this.
        cmdExit.ForeColor = Color.White
        End
    End Sub

    ''' <summary>
    ''' Activated can fire repeatedly, so this handler only arms Timer1; the tick handler decides
    ''' whether the first-load work is still needed.
    ''' </summary>
    Private Sub frmOEMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Indicate that the form has been activated already
        ' This is needed because the Activate event fires more than once
        ' when the form is first opened
        Timer1.Enabled = True
    End Sub

    Private Sub cmdConfiguration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfiguration.Click
        Application.DoEvents()
        unload_others()
        clear_buttons()
        cmdConfiguration.BackColor = Color.FromArgb(0, 105, 255)
        cmdConfiguration.ForeColor = Color.White
        frmOEConfig.MdiParent = Me
        frmOEConfig.WindowState = FormWindowState.Maximized
        frmOEConfig.Show()
    End Sub

    Private Sub cmdSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStudents.Click
        Application.DoEvents()
        unload_others()
        clear_buttons()
        cmdStudents.BackColor = Color.FromArgb(0, 105, 255)
        cmdStudents.ForeColor = Color.White
        frmOEStudents.MdiParent = Me
        frmOEStudents.WindowState = FormWindowState.Maximized
        frmOEStudents.Show()
    End Sub
    ''' <summary>
    ''' Set once the splash screen has been removed and never cleared, so later activations only
    ''' start and stop Timer1.
    ''' </summary>
    Dim alreadyactivated As Boolean
    ''' <summary>
    ''' Timer1 disables itself on every tick, whether or not the splash work ran, and runs again
    ''' only when the form is next activated.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If alreadyactivated = False Then
            ' Do things that need doing when the form is first loaded (remove the splash screen)
            alreadyactivated = True
            frmOESplash.Close()
            frmOESplash.Dispose()
        End If
        ' Disable the timer
        Timer1.Enabled = False
    End Sub
    Private Sub unload_others()
        Dim fMyform As Form
        ' Walks OpenForms from the end because Close removes a form from the collection; counting
        ' upward would shift later forms down and skip them or run past the end.
        For icount As Integer = My.Application.OpenForms.Count - 1 To 0 Step -1
            fMyform = My.Application.OpenForms.Item(icount)
            ' Forms are matched by Name, so this shell stays open while every other open form,
            ' child or not, is closed and disposed.
            If fMyform.Name <> "frmOEMain" Then
                fMyform.Close()
                fMyform.Dispose()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Resets all ten navigation buttons to the shared idle colours; each click handler calls this
    ''' before painting its own button in the selected blue (0, 105, 255) with white text.
    ''' </summary>
    Private Sub clear_buttons()
        cmdConfiguration.BackColor = lButtonColour
        cmdExit.BackColor = lButtonColour
        cmdSearch.BackColor = lButtonColour
        cmdPrint.BackColor = lButtonColour
        cmdPrint.ForeColor = lbuttonfore
        cmdEvents.BackColor = lButtonColour
        cmdEvents.ForeColor = lbuttonfore
        cmdStaff.BackColor = lButtonColour
        cmdStaff.ForeColor = lbuttonfore
        cmdConfiguration.ForeColor = lbuttonfore
        cmdSearch.ForeColor = lbuttonfore
        cmdExit.ForeColor = lbuttonfore
        cmdExit.BackColor = lButtonColour
        cmdStudents.ForeColor = lbuttonfore
        cmdStudents.BackColor = lButtonColour
        cmdUtilities.ForeColor = lbuttonfore
        cmdUtilities.BackColor = lButtonColour
        cmdMeetings.ForeColor = lbuttonfore
        cmdMeetings.BackColor = lButtonColour
        cmdWeblinks.ForeColor = lbuttonfore
        cmdWeblinks.BackColor = lButtonColour
    End Sub

    Private Sub frmOEMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' When the form is first loaded sort out the visible screen buttons etc

        Dim stemp As String
        Dim itemp As Integer
        Panel1.BackColor = lchosenbackcolour
        ' Each setup step has its own Try, so a failure in one shows a message or is ignored, and
        ' the rest of the load still runs.
        Try
            load_fieldnames()
        Catch
            MsgBox("Failed trying to load field names")
        End Try
        Try
            ' CMPath is either a marker value, which sets bKamar, or a path; sCMPath is cleared
            ' first and kept only when the upper-cased text contains "\CM".
            stemp = get_default("CMPath")
            sCMPath = ""
            If stemp = "KAMAR" Then
                bKamar = True
            Else
                bKamar = False
                ' Detect if this is a CM key
                If InStr(UCase(stemp), "\CM") > 0 Then sCMPath = stemp
            End If
        Catch
            ' do nothing ...
        End Try

        ' Add the archived databases to the archive databases option
        Dim mnuOption As ToolStripMenuItem
        Dim mnuExtras As ToolStripMenuItem
        Try
            ' The current year's file is always the first item; its label carries a suffix that
            ' ArchiveSelect strips back to the plain file name.
            mnuOption = New ToolStripMenuItem
            ' The first entry in the list is the current database
            mnuOption.Text = "solvelix" & sdbYear & ".mdb (The main database)"
            SwitchToArchive.DropDownItems.Add(mnuOption)
            AddHandler mnuOption.Click, AddressOf ArchiveSelect
            ' Then load up the archived databases
            stemp = Dir(sDbasepath & "\solvelix????.mdb")
            Do Until stemp = "" Or stemp = "eotcbase.mdb"
                ' The current database is skipped because it was already added above with its own
                ' label.
                If stemp <> "solvelix" & sdbYear & ".mdb" Then
                    mnuExtras = New ToolStripMenuItem
                    mnuExtras.Text = stemp
                    SwitchToArchive.DropDownItems.Add(mnuExtras)
                    AddHandler mnuExtras.Click, AddressOf ArchiveSelect
                End If
                stemp = Dir$()
            Loop

        Catch
            MsgBox("Failed trying to load archives list")
        End Try
        lblYear.Visible = False

        Try
            lMainsizex = Me.Width
            lMainsizey = Me.Height - Panel1.Height
        Catch
            MsgBox("Failed adjusting main screen sizes" & Chr(13) & " Width : " & Me.Width & Chr(13) & "Height : " & Me.Height & Chr(13) & "panel height : " & Panel1.Height)
        End Try

        ' Retrieve the version number of the program and display it on screen
        stemp = Application.ProductVersion
        itemp = InStrRev(stemp, ".")
        If itemp > 0 Then stemp = sLeft(stemp, itemp - 1)

        Me.Text = "Education Outside the Classroom    " & sSitename & "             User : " & sUsername & "             Version : " & stemp
        ' Set up the alarm clock
        If get_default("Alarm active") = "1" Then
            sAlarmadvance = get_default("Alarm advance")
            ' Alarm advance is the number of minutes ahead to warn; a blank setting falls back to
            ' 15.
            If sAlarmadvance = "" Then sAlarmadvance = "15"
            ' The first check runs immediately; after that Timer2 repeats it every 300000 ms,
            ' which is five minutes.
            check_schedule()
            Timer2.Enabled = True
            Timer2.Interval = 300000
        Else
            Timer2.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Lets other code register an archive file in the menu with the same ArchiveSelect handler, so
    ''' it behaves like the entries found at load.
    ''' </summary>
    Public Sub add_to_menu(ByVal Snewname As String)
        Dim mnuExtras As ToolStripMenuItem
        ' Add the menu option to the Archive menu
        mnuExtras = New ToolStripMenuItem
        mnuExtras.Text = Snewname
        SwitchToArchive.DropDownItems.Add(mnuExtras)
        AddHandler mnuExtras.Click, AddressOf ArchiveSelect

    End Sub
    ''' <summary>
    ''' Handles cmdStaff and opens the staff form, following the same close, reset, highlight and
    ''' show order as the other buttons.
    ''' </summary>
    Private Sub cmdWebsites_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStaff.Click
        unload_others()
        clear_buttons()
        cmdStaff.BackColor = Color.FromArgb(0, 105, 255)
        cmdStaff.ForeColor = Color.White
        frmOEStaff.MdiParent = Me
        frmOEStaff.WindowState = FormWindowState.Maximized
        frmOEStaff.Show()
    End Sub
    ''' <summary>
    ''' Every archive menu item shares this handler and is identified only by its text, so each
    ''' item's text must be the bare file name, except the main database entry.
    ''' </summary>
    Private Sub ArchiveSelect(ByVal sender As Object, ByVal args As System.EventArgs)
        ' User has selected an archive database to work with
        ' Get the old database name
        Dim Sold As String
        Dim Sarchivename As String
        Sold = dbname
        ' Get the new database name by fetching the selected text from the menu option
        Sarchivename = sender.ToString
        If Sarchivename = "solvelix" & sdbYear & ".mdb (The main database)" Then Sarchivename = "solvelix" & sdbYear & ".mdb"
        ' dbname holds a full path, so the folder and the chosen name are joined before comparing;
        ' choosing the database already open only reports it.
        If Sold = sDbasepath & "\" & Sarchivename Then
            MsgBox("You are already accessing " & sender.ToString)
        Else
            ' Confirm that this is what is required
            Dim itemp As Integer
            itemp = MsgBox("Are you sure that you wish to switch to " & sender.ToString & "?", MsgBoxStyle.YesNo)
            If itemp = MsgBoxResult.Yes Then
                ' dbname changes before the child forms close and before test_structure runs, so
                ' the structure check and any form opened afterwards use the selected file.
                dbname = sDbasepath & "\" & Sarchivename
                unload_others()
                clear_buttons()
                ' After switch check if structure is up to date and then proceed with change
                test_structure(dbname)
                ' The year label is shown only while an archive is open and is hidden again on
                ' returning to the main database.
                If Sarchivename = "solvelix" & sdbYear & ".mdb" Then
                    lblYear.Text = ""
                    lblYear.Visible = False
                Else
                    ' Characters 9 to 12 are the four that follow "solvelix" in the file name.
                    lblYear.Text = "Archive for year : " & Mid(Sarchivename, 9, 4)
                    lblYear.Visible = True
                End If
            End If
        End If
    End Sub
    Private Sub cmdUtilities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUtilities.Click
        unload_others()
        clear_buttons()
        cmdUtilities.BackColor = Color.FromArgb(0, 105, 255)
        cmdUtilities.ForeColor = Color.White
        frmOEUtils.MdiParent = Me
        frmOEUtils.WindowState = FormWindowState.Maximized
        frmOEUtils.Show()
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        unload_others()
        clear_buttons()
        cmdSearch.BackColor = Color.FromArgb(0, 105, 255)
        cmdSearch.ForeColor = Color.White
        frmOEFinder.MdiParent = Me
        frmOEFinder.WindowState = FormWindowState.Maximized
        frmOEFinder.Show()
    End Sub

    ''' <summary>
    ''' The browser child is shown before its Url is set; the other help-menu handlers repeat this
    ''' pattern with different pages.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        unload_others()
        clear_buttons()
        ' Begin the access to the website by showing the browser
        frmOEBrowser.MdiParent = Me
        frmOEBrowser.WindowState = FormWindowState.Maximized
        frmOEBrowser.Show()
        ' We want to navigate to the website
        frmOEBrowser.WebBrowser1.Url = New System.Uri("http://www.vendor.example")
    End Sub

    Private Sub ViewNotesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewNotesToolStripMenuItem.Click
        unload_others()
        clear_buttons()
        ' Begin the access to the website by showing the browser
        frmOEBrowser.MdiParent = Me
        frmOEBrowser.WindowState = FormWindowState.Maximized
        frmOEBrowser.Show()
        frmOEBrowser.WebBrowser1.Url = New System.Uri("http://www.vendor.example/WSOENotes.html")
    End Sub

    Private Sub DownloadInstructionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadInstructionsToolStripMenuItem.Click
        unload_others()
        clear_buttons()
        ' Begin the access to the website by showing the browser
        frmOEBrowser.MdiParent = Me
        frmOEBrowser.WindowState = FormWindowState.Maximized
        frmOEBrowser.Show()
        frmOEBrowser.WebBrowser1.Url = New System.Uri("http://www.vendor.example/WSOEHowtoinstall.html")
    End Sub

    Private Sub DownloadLatestVersionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadLatestVersionToolStripMenuItem.Click
        unload_others()
        clear_buttons()
        ' Begin the access to the website by going to the browser
        WebBrowser1.Url = New System.Uri("http://www.vendor.example/Downloads/OEUpdate.msi")
    End Sub

    Private Sub OpeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpeToolStripMenuItem.Click
        unload_others()
        clear_buttons()
        ' Begin the access to the website by showing the browser
        frmOEBrowser.MdiParent = Me
        frmOEBrowser.WindowState = FormWindowState.Maximized
        frmOEBrowser.Show()
        frmOEBrowser.WebBrowser1.Url = New System.Uri("http://www.vendor.example/Downloads/solvelix.pdf")
    End Sub
    ''' <summary>
    ''' Public so other forms can call it: it closes the help form, then opens the manual in the
    ''' browser child without closing other child forms.
    ''' </summary>
    Public Sub get_manual()
        frmOEHelp.Close()
        frmOEBrowser.MdiParent = Me
        frmOEBrowser.WindowState = FormWindowState.Maximized
        frmOEBrowser.Show()
        frmOEBrowser.WebBrowser1.Url = New System.Uri("http://www.vendor.example/Downloads/solvelix.pdf")
    End Sub
    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        ' Make the help screen visible
        frmOEHelp.ShowDialog()
    End Sub
    ''' <summary>
    ''' Loads today's appointments for the current user and shows one message for each appointment
    ''' whose time falls strictly inside the alarm window after now; all times are counted as
    ''' seconds since midnight.
    ''' </summary>
    Private Sub check_schedule()

        Dim minutes_allowed As Long
        Dim minutes_tocheck As Long
        Dim minutes_now As Long
        Dim i As Integer
        Dim pos As Integer
        Dim datT As DataTable
        Dim mydat As New WDABase
        mydat.OpenConnection()
        ' The date is formatted as day/month/year text for the comparison, and the user name goes
        ' through twinapostrophes before it is placed in the quoted literal.
        mydat.SQL = "Select * from [Appointments] where [User] = '" & twinapostrophes(sUsername) & "' and '' & [Appointment_date] = '" & Format(Today, "dd/MM/yyyy").ToString & "'"
        mydat.InitialiseCommand()
        mydat.InitialiseDataAdapter()
        datT = New DataTable
        mydat.FillDataTable(datT)

        ' Work through the appointments and match up times
        ' Convert the required time to minutes
        If datT.Rows.Count > 0 Then
            ' Determine how many minutes the alarm applies for
            minutes_allowed = CLng(60 * Val(sAlarmadvance))
            Dim stemp As String
            stemp = Format(Now, "HH:mm")
            pos = InStr(stemp, ":")
            ' At 14:20 this gives 3600 * 14 + 60 * 20 = 51600.
            minutes_now = CLng((3600 * Val(sLeft(stemp, pos - 1))) + (60 * Val(sRight(stemp, Len(stemp) - pos))))
            For i = 0 To datT.Rows.Count - 1
                ' Column 2 holds the time as text ending in am or pm, with a dot between hour and
                ' minutes; column 3 is the name shown in the alert.
                stemp = datT.Rows(i).Item(2)
                If sRight(stemp, 2) = "am" Then
                    minutes_tocheck = 0
                Else
                    ' 43200 is twelve hours on the same seconds scale, so "2.30pm" becomes 43200 +
                    ' 7200 + 1800 = 52200. The hour is read modulo 12: "12.18pm" is 43200 + 1080.
                    minutes_tocheck = CInt(60 * 720)
                End If
                stemp = sLeft(stemp, Len(stemp) - 2)
                pos = InStr(stemp, ".")
                minutes_tocheck = CLng(minutes_tocheck + (3600 * (Val(sLeft(stemp, pos - 1)) Mod 12)) + (60 * Val(sRight(stemp, Len(stemp) - pos))))
                ' Both bounds are strict: with now at 51600 and a window of 900, 2.30pm (52200)
                ' alerts, while an appointment exactly at 51600 or at 52500 does not, and past
                ' appointments never alert.
                If minutes_tocheck > minutes_now And minutes_tocheck < minutes_now + minutes_allowed Then
                    MsgBox("You have a scheduled appointment with " & datT.Rows(i).Item(3) & " at " & datT.Rows(i).Item(2))
                End If
            Next
        End If
        mydat.Dispose()
        ' Timer2 is re-enabled whether or not any rows came back, so each check arms the next one.
        Timer2.Enabled = True

    End Sub
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Disabled before checking, so no further tick fires while alert boxes wait;
        ' check_schedule turns the timer back on at its end.
        Timer2.Enabled = False
        check_schedule()
    End Sub

    Private Sub cmdMeetings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMeetings.Click
        unload_others()
        clear_buttons()
        cmdMeetings.BackColor = Color.FromArgb(0, 105, 255)
        cmdMeetings.ForeColor = Color.White
        frmOESchedule.MdiParent = Me
        frmOESchedule.WindowState = FormWindowState.Maximized
        frmOESchedule.Show()

    End Sub

    Private Sub cmdWeblinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWeblinks.Click
        unload_others()
        clear_buttons()
        cmdWeblinks.BackColor = Color.FromArgb(0, 105, 255)
        cmdWeblinks.ForeColor = Color.White
        frmOEWeblinks.MdiParent = Me
        frmOEWeblinks.WindowState = FormWindowState.Maximized
        frmOEWeblinks.Show()
    End Sub
    Private Sub SwitchToArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SwitchToArchive.Click

    End Sub
End Class

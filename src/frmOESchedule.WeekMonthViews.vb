' Week and month calendar views for the schedule form: it reads the current user's rows from the
' Appointments table through WDABase and lays them out in the vsfWeek and vsfmonth grids. Clicking
' a name in either view, or double-clicking a month day, sets sDatenow, cDatenow and sThiskid and
' then switches to the Day view tab through setup_vsfday and show_appointments. The month view
' depends on call order: setup_vsfmonth clears the grid and fills iMonthslots, which
' display_month, display_day and vsfmonth_DoubleClick then use to map day numbers to cells.
' display_day writes the date into Label17, and lstApps2_Click later reads it back as the chosen
' day. The checkbox and delete handlers act on the Day view appointment identified by iAppRow and
' lRecid.
Partial Public Class frmOESchedule
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Even columns (0, 2, ... 12) hold each day's slot times and the odd column to their right
    ''' holds the student for that slot, so day n (1 = Monday) uses columns 2n-2 and 2n-1.
    ''' </summary>
    Private Sub display_week()
        'Displays all the appointments for the week cDatenow
        Dim bFound As Boolean
        Dim iCount As Integer
        Dim iMeetingcount As Integer = 0
        ' Static, so the slot columns built on the first call stay in place for later calls on the
        ' same form, and later calls only clear the name columns.
        Static bOnce As Boolean
        Dim iRow As Integer
        Dim iCol As Integer
        Dim iPos As Integer
        Dim sSearchstart As String
        Dim sSearchend As String
        Dim wdt As WDABase
        Dim sDate As String
        Dim sCellcontents As String
        Dim sAppslist As String
        Dim sAppsString As String
        Dim dt As DataTable
        Dim dr As DataRow
        'Once the calendar has been set up once, simply show this week's grid contents
        If bOnce = False Then
            bOnce = True

            ' Longest slot list found across the seven days; the grid is trimmed to this many rows
            ' plus the header row.
            Dim iMaxRows As Integer = 0

            Cursor.Current = Cursors.WaitCursor

            'Set up the calendar initially for one day then transfer the contents to other days

            For iCol = 0 To vsfWeek.Cols - 1 Step 2

                'Display day's date
                sCellcontents = Format(DateAdd("d", Int(iCol / 2), CDate(sMondatenow)), "dd/MM/yyyy")

                'Resize vsfDay.Rows to fit all available slots for the day concerned
                vsfWeek.Rows = 100
                ' Reset so a column with no case below gets no slots.
                sAppslist = ""
                Select Case iCol
                    'Populate vsfDay dropdown lists with the appropriate slots for the appropriate day
                    Case 0 'Monday
                        sAppslist = get_default("Monday times")
                    Case 2 'Tuesday
                        sAppslist = get_default("Tuesday times")
                    Case 4 'Wednesday
                        sAppslist = get_default("Wednesday times")
                    Case 6 'Thursday
                        sAppslist = get_default("Thursday times")
                    Case 8 'Friday
                        sAppslist = get_default("Friday times")
                    Case 10 'Saturday
                        sAppslist = get_default("Saturday times")
                    Case 12 'Sunday
                        sAppslist = get_default("Sunday times")
                End Select

                'Display slots along the top
                iCount = 0
                ' The list is read as "|"-terminated entries, for example "9.00|9.30|10.00|" gives
                ' rows 1 to 3; any text after the last "|" is dropped.
                If sAppslist <> "" Then
                    iPos = InStr(sAppslist, "|")
                    While iPos > 0
                        iCount = iCount + 1
                        If iCount > iMaxRows Then
                            iMaxRows = iCount
                        End If
                        ' The grid starts at 100 rows and grows one row at a time only when a day
                        ' has more slots than that.
                        If vsfWeek.Rows < iCount + 1 Then
                            vsfWeek.Rows = vsfWeek.Rows + 1
                        End If
                        sAppsString = sLeft(sAppslist, iPos - 1)
                        vsfWeek.Cell(iCount, iCol).Text = sAppsString
                        sAppslist = sRight(sAppslist, Len(sAppslist) - iPos)
                        iPos = InStr(sAppslist, "|")
                    End While
                End If
            Next iCol

            ' For example, 12 Monday slots and 8 Friday slots leave 13 rows, row 0 being the
            ' header.
            vsfWeek.Rows = iMaxRows + 1

        Else
            'Calendar has been set up once, so simply clear the contents of each day and display this week's contents
            For iCol = 1 To 13 Step 2
                ' Only the odd name columns are cleared, so the slot times written on the first
                ' call remain for matching below.
                For iRow = 1 To vsfWeek.Rows - 1
                    vsfWeek.Cell(iRow, iCol).Text = ""
                Next iRow
            Next iCol
        End If

        ' With Monday as day D, the bounds are D-1 and D+7, and the strict comparisons in the
        ' query keep D through D+6. Fixed-width yyyyMMdd strings compare in date order.
        sSearchstart = Format(DateAdd("d", -1, CDate(sMondatenow)), "yyyyMMdd")
        sSearchend = Format(DateAdd("d", 7, CDate(sMondatenow)), "yyyyMMdd")
        wdt = New WDABase
        Try
            wdt.OpenConnection()
            ' The user name goes through twinapostrophes before it is placed inside the quoted SQL
            ' literal.
            wdt.SQL = "Select [Appointment_date],[Appointment_time],[Student] from [Appointments] " & _
                "where format([Appointment_date],'yyyyMMdd') > '" & sSearchstart & _
                "' and format([Appointment_date],'yyyyMMdd') < '" & sSearchend & _
                "' and [User] = '" & twinapostrophes(slUsername) & "'"
            wdt.InitialiseCommand()
            wdt.InitialiseDataAdapter()
            dt = New DataTable
            wdt.FillDataTable(dt)
            If dt.Rows.Count > 0 Then
                For iRow = 0 To dt.Rows.Count - 1
                    dr = dt.Rows(iRow)
                    bFound = False
                    ' sDaydates(1) to sDaydates(7) are compared with the appointment date to pick
                    ' the day column pair.
                    For iCount = 1 To 7
                        'Find the appropriate column to place the data in
                        If dr(0) = sDaydates(iCount) Then
                            'Find the appropriate slot to put the data in
                            For iCol = 1 To vsfWeek.Rows - 1
                                ' iCol is reused here as a row index; for Wednesday (iCount 3) the
                                ' time is matched in column 4 and the student is written to column
                                ' 5.
                                If dr(1) = vsfWeek.Cell(iCol, 2 * iCount - 2).Text Then
                                    vsfWeek.Cell(iCol, 2 * iCount - 1).Text = "" & dr(2)
                                    ' Only appointments whose time matches a slot text are placed
                                    ' and counted, and the first matching slot wins.
                                    iMeetingcount += 1
                                    bFound = True
                                    Exit For
                                End If
                                If bFound = True Then Exit For
                            Next iCol
                        End If
                    Next iCount
                Next iRow
            End If
            wdt.Dispose()
        Catch
            ' On any error, the rows placed so far stay visible and the count below still reports
            ' them.
            wdt.Dispose()
            MsgBox("An error occured in attempting to display this week's meetings")
        End Try


        Label12.Text = "" & iMeetingcount & " meetings"

        Cursor.Current = Cursors.Arrow
        ' Scrolls the grid back to the first slot row.
        vsfWeek.TopRow = 1
    End Sub

    Private Sub vsfWeek_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles vsfWeek.MouseDown
        Dim iRow As Integer
        Dim iCol As Integer
        Dim sRow As String
        Dim sHappening As String

        'Take the user to the relevant day when they click on a person
        iRow = vsfWeek.MouseRow
        iCol = vsfWeek.MouseCol

        ' Each day owns a column pair, so both the time and name columns select day (iCol \ 2) +
        ' 1; any other column falls back to Monday.
        Select Case iCol
            Case 0, 1 'Monday
                sDatenow = sDaydates(1)
            Case 2, 3 'Tuesday
                sDatenow = sDaydates(2)
            Case 4, 5 'Wednesday
                sDatenow = sDaydates(3)
            Case 6, 7 'Thursday
                sDatenow = sDaydates(4)
            Case 8, 9 'Friday
                sDatenow = sDaydates(5)
            Case 10, 11 'Saturday
                sDatenow = sDaydates(6)
            Case 12, 13 'Sunday
                sDatenow = sDaydates(7)
            Case Else
                sDatenow = sDaydates(1)
        End Select

        Label2.Text = Theday(CDate(sDatenow)).ToString
        cDatenow = CDate(sDatenow)
        ' Row 0 is the header, so clicking it only changes the day.
        If iRow <> 0 Then
            sThiskid = ""
            sHappening = vsfWeek.Cell(iRow, iCol).Text
            If sHappening <> "" Then
                ' Slot times start with a digit and names do not, so only a name cell sets
                ' sThiskid, built as "time name" from the slot column on its left, for example
                ' "9.30 Smith".
                If InStr("0123456789", sLeft(sHappening, 1)) = 0 Then
                    sThiskid = vsfWeek.Cell(iRow, iCol - 1).Text + " " + sHappening
                End If
            End If
        End If
        sRow = sThiskid
        ' The Day view is rebuilt only after sDatenow, cDatenow and sThiskid have been updated for
        ' the clicked cell.
        TabControl1.SelectedTab = TabPage1
        setup_vsfday()
        show_appointments()
        'Disable appointment details fields if not needed
        If sRow = "" Then
            txtStudent.Enabled = False
            cmbPurpose.Enabled = False
            txtBefore.Enabled = False
            txtAfter.Enabled = False
            txtDetails.Enabled = False
            chkAfter.Enabled = False
            chkBefore.Enabled = False
            cmdEmail.Enabled = False
            cmdPrint.Enabled = False
            cmdDelete.Enabled = False
            txtDateafter.Enabled = False
        Else
            cmbPurpose.Enabled = True
            txtBefore.Enabled = True
            txtAfter.Enabled = True
            txtDetails.Enabled = True
            chkAfter.Enabled = True
            chkBefore.Enabled = True
            cmdEmail.Enabled = True
            cmdPrint.Enabled = True
            cmdDelete.Enabled = True
            txtDateafter.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Layout: row 0 holds day names, odd rows 1 to 9 hold the day-number pictures, and even rows 2
    ''' to 10 hold the appointment text for the week above them.
    ''' </summary>
    Private Sub setup_vsfmonth()
        'Set up the month view
        Dim icols As Integer
        Dim iRow As Integer
        Dim imonth As Integer
        Dim iWeekday As Integer
        Dim i As Integer
        Dim iMonthcount As Integer
        Dim iYear As Integer
        Dim lColwidth As Long
        Dim lRowheight As Long

        Label16.Text = TheMonth(cDatenow)

        'Set grid dimensions
        With vsfmonth
            ' The grid takes 80% of Panel9's width and lstApps2 takes 19%.
            .Width = 0.8 * Panel9.Width
            lstApps2.Width = 0.19 * Panel9.Width
            ' For example, a grid width of 710 gives seven columns of 100.
            lColwidth = (.Width - 10) / 7
            ' Subtracts the 30-high header and five 20-high picture rows, plus 10, then shares the
            ' rest among the five text rows; a height of 640 gives 100.
            lRowheight = (.Height - 100 - 30 - 10) / 5

            ' Clears earlier text and pictures, which display_month relies on because it appends
            ' to cell text.
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Rows = 11
            .Cols = 8
            ' Column 0 is hidden, so Monday is column 1.
            .Column(0).Width = 0
            .Cell(0, 1).Text = "         Monday"
            .Cell(0, 2).Text = "         Tuesday"
            .Cell(0, 3).Text = "         Wednesday"
            .Cell(0, 4).Text = "         Thursday"
            .Cell(0, 5).Text = "         Friday"
            .Cell(0, 6).Text = "         Saturday"
            .Cell(0, 7).Text = "         Sunday"

            .DisplayFocusRect = False
            'Add the month slot pictures to the cells
            For iMonthcount = 1 To 31
                ' The keys "Monthcell1" to "Monthcell31" added here are the names SetImage uses
                ' below.
                .Images.Add(IO.Path.Combine(sApppath, "images", "monthcell" & iMonthcount.ToString & ".jpg"), "Monthcell" & iMonthcount.ToString)
            Next iMonthcount
            'Place the appropriate images in the cells
            For icols = 1 To 7
                .Column(icols).Width = lColwidth
                .Column(icols).Alignment = CType(6, FlexCell.AlignmentEnum)
            Next icols
            For iRow = 0 To 10
                Select Case iRow
                    Case 0
                        .Row(iRow).Height = 30
                    Case 1, 3, 5, 7, 9
                        .Row(iRow).Height = 20
                    Case Else
                        .Row(iRow).Height = lRowheight
                End Select
            Next iRow
        End With

        'Fill boxes with the appropriate days' slot images
        imonth = 1
        iYear = Val(Format(cDatenow, "yyyy"))
        iMonthcount = Val(Format(cDatenow, "MM"))
        i = System.DateTime.DaysInMonth(iYear, iMonthcount)
        ' The date string is built in day/month/year order, so CDate must read it day first.
        ' DayOfWeek counts from Sunday = 0, so subtracting 1 makes Monday 0 and Sunday -1, which
        ' is moved to 6.
        iWeekday = CDate("01/" & iMonthcount & "/" & iYear).DayOfWeek - 1 'Days start from Sunday
        If iWeekday = -1 Then iWeekday = 6 'Days start from Sunday
        For iMonthcount = 1 To i 'For each day of the month

            ' The picture goes in the odd row, but iMonthslots records the even text row below it.
            ' display_month writes there and display_day looks it up there.
            vsfmonth.Cell(imonth, iWeekday + 1).SetImage("Monthcell" & iMonthcount.ToString)
            iMonthslots(iMonthcount, 0) = imonth + 1
            iMonthslots(iMonthcount, 1) = iWeekday + 1
            iWeekday += 1
            If iWeekday = 7 Then
                iWeekday = 0
                ' A sixth week would reach row 11, so it wraps to row 1. A 31-day month starting
                ' on Saturday puts days 1 and 2 in row 1, days 24 to 30 in row 9, and day 31 in
                ' row 1 under Monday.
                imonth += 2
                If imonth = 11 Then imonth = 1
            End If
        Next iMonthcount
    End Sub

    ''' <summary>
    ''' Appends to whatever is already in the cells, so setup_vsfmonth must run first to clear the
    ''' grid and fill iMonthslots, as both month buttons do.
    ''' </summary>
    Private Sub display_month()
        'Display appointments for the month which includes cDatenow
        Dim bFound As Boolean
        Dim iLastDay As Integer 'last day in the month
        Dim iCount As Integer
        Dim iMeetingcount As Integer = 0
        Dim iRow As Integer
        Dim iYear As Integer
        Dim iGridDate As Integer
        Dim iMonth As Integer
        Dim iCol As Integer
        Dim iPos As Integer
        Dim sSearchstart As String
        Dim sSearchend As String
        Dim wdt As WDABase
        Dim sDate As String
        Dim sCellcontents As String
        Dim dt As DataTable
        Dim dr As DataRow

        Cursor.Current = Cursors.WaitCursor

        iYear = Val(Format(cDatenow, "yyyy"))
        iMonth = Val(Format(cDatenow, "MM"))

        ' February's length comes from DaysInMonth, so leap years give 29.
        Select Case iMonth
            Case 4, 6, 9, 11
                iLastDay = 30
            Case 2
                iLastDay = System.DateTime.DaysInMonth(iYear, 2)
            Case Else
                iLastDay = 31
        End Select

        sSearchstart = Format(CDate("01/" & iMonth & "/" & iYear), "yyyyMMdd")
        sSearchend = Format(CDate(iLastDay.ToString & "/" & iMonth & "/" & iYear), "yyyyMMdd")
        wdt = New WDABase
        Try
            wdt.OpenConnection()
            ' Unlike the week query, both bounds are inclusive, covering day 1 through iLastDay.
            wdt.SQL = "Select [Appointment_date],[Appointment_time],[Student] from [Appointments] " & _
                "where format([Appointment_date],'yyyyMMdd') >= '" & sSearchstart & _
                "' and format([Appointment_date],'yyyyMMdd') <= '" & sSearchend & _
                "' and [User] = '" & twinapostrophes(slUsername) & "'"
            wdt.InitialiseCommand()
            wdt.InitialiseDataAdapter()
            dt = New DataTable
            wdt.FillDataTable(dt)
            If dt.Rows.Count > 0 Then
                For iRow = 0 To dt.Rows.Count - 1
                    dr = dt.Rows(iRow)
                    bFound = False
                    sDate = dr(0)
                    ' The day of the month is taken from the first two characters of the date's
                    ' string form, which assumes a day-first format such as dd/MM/yyyy.
                    iGridDate = Val(Mid(sDate, 1, 2))
                    ' Each appointment adds one "time student" line ending in CR LF; display_day
                    ' splits the cell on that terminator.
                    sCellcontents = vsfmonth.Cell(iMonthslots(iGridDate, 0), iMonthslots(iGridDate, 1)).Text & dr(1) & " " & dr(2) & Chr(13) & Chr(10)
                    vsfmonth.Cell(iMonthslots(iGridDate, 0), iMonthslots(iGridDate, 1)).Text = sCellcontents
                    'Render wraptext property true
                    vsfmonth.Cell(iMonthslots(iGridDate, 0), iMonthslots(iGridDate, 1)).WrapText = True
                    ' Every returned row is counted, unlike the week view, which counts only rows
                    ' matched to a slot.
                    iMeetingcount += 1
                Next iRow
            End If
            wdt.Dispose()
        Catch
            wdt.Dispose()
            MsgBox("An error occured in attempting to display this month's meetings")
        End Try

        Label15.Text = "" & iMeetingcount & " meetings"
        Cursor.Current = Cursors.Arrow
        ' Empties the side list, since its contents belonged to a day that may no longer be shown.
        lstApps2.Items.Clear()
    End Sub

    Private Sub cmdLastmonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLastmonth.Click
        ' DateAdd clamps to the end of a shorter month, so the 31st moves to the last day of the
        ' previous month.
        cDatenow = DateAdd(Microsoft.VisualBasic.DateInterval.Month, -1, cDatenow)
        setup_vsfmonth()
        display_month()
    End Sub

    Private Sub cmdNextmonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNextmonth.Click
        cDatenow = DateAdd(Microsoft.VisualBasic.DateInterval.Month, 1, cDatenow)
        setup_vsfmonth()
        display_month()
    End Sub

    ''' <summary>
    ''' iRow and iCol should be a text cell from vsfmonth. Picture rows and empty cells give an
    ''' empty list, and Label17 keeps its old value if no day maps to the cell.
    ''' </summary>
    Private Sub display_day(ByVal iRow As Integer, ByVal iCol As Integer)
        'Display all of the days' appointments in vsfmonth
        Dim sListitem As String
        Dim iCount As Integer
        Dim iMonth As Integer
        Dim iYear As Integer
        Dim iPos As Integer
        Dim sApp As String

        lstApps.Items.Clear()
        iYear = Val(Format(cDatenow, "yyyy"))
        iMonth = Val(Format(cDatenow, "MM"))

        sListitem = vsfmonth.Cell(iRow, iCol).Text
        ' The last line is taken only because display_month ends every line with CR LF; text
        ' without a terminator is not listed.
        iPos = InStr(sListitem, vbCrLf)
        While iPos > 0
            sApp = sLeft(sListitem, iPos - 1)


            ' The "0" or "x" prefix is added only in lstApps and stripped again when items are
            ' copied to lstApps2. An afternoon time such as "2.30" gets "x".
            ' For example, "9.30 Smith" becomes "09.30 Smith" here and "9.30 Smith" in lstApps2.
            If sLeft(sApp, 1) = "8" Or _
                sLeft(sApp, 1) = "9" Then
                sApp = "0" & sApp
            ElseIf sLeft(sApp, 2) = "1." Or _
                sLeft(sApp, 2) = "2." Or _
                sLeft(sApp, 2) = "3." Or _
                sLeft(sApp, 2) = "4." Or _
                sLeft(sApp, 2) = "5." Then
                sApp = "x" & sApp
            End If

            lstApps.Items.Add(sApp)
            ' Drops the line just read plus the two-character CR LF.
            sListitem = sRight(sListitem, Len(sListitem) - iPos - 1)
            iPos = InStr(sListitem, vbCrLf)
        End While

        'display the first item in the listbox
        lstApps2.Items.Clear()
        For iCount = 0 To lstApps.Items.Count - 1
            sListitem = lstApps.Items(iCount)
            ' Removes the one-character prefix added above, so lstApps2 shows the same "time
            ' student" text as the cell.
            If sLeft(sListitem, 1) = "0" Or sLeft(sListitem, 1) = "x" Then
                lstApps2.Items.Add(sRight(sListitem, Len(sListitem) - 1))
            Else
                lstApps2.Items.Add(sListitem)
            End If
        Next iCount

        sListitem = "Date"
        ' Searches iMonthslots for the day whose text cell is the clicked cell and shows that date
        ' in dd/MM/yyyy form in Label17.
        For iCount = 1 To 31
            If iMonthslots(iCount, 0) = iRow And iMonthslots(iCount, 1) = iCol Then
                sListitem = Format(CDate(iCount.ToString & "/" & iMonth & "/" & iYear), "dd/MM/yyyy")
                Label17.Text = sListitem
                Exit For
            End If
        Next iCount
    End Sub

    ''' <summary>
    ''' sThiskid becomes the "time student" text of the selected line, and the day comes from
    ''' Label17 as last set by display_day.
    ''' </summary>
    Private Sub lstApps2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstApps2.Click
        'Display the selected person's appointment details (if any)
        sThiskid = lstApps2.SelectedItem
        ' An empty selection changes nothing.
        If sThiskid <> "" Then
            sDatenow = Label17.Text
            cDatenow = CDate(sDatenow)
            TabControl1.SelectedTab = TabPage1
            setup_vsfday()
            show_appointments()
            ' Editing fields are enabled because a specific appointment was chosen; txtStudent is
            ' left as it is.
            cmbPurpose.Enabled = True
            txtBefore.Enabled = True
            txtAfter.Enabled = True
            txtDetails.Enabled = True
            chkAfter.Enabled = True
            chkBefore.Enabled = True
            cmdEmail.Enabled = True
            cmdPrint.Enabled = True
            cmdDelete.Enabled = True
            txtDateafter.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Builds the Day view help text line by line, joined with carriage returns, and shows it in a
    ''' message box.
    ''' </summary>
    Private Sub cmdhelp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdhelp1.Click
        'Help for Dayview
        Dim sHelp As String
        sHelp = "Click the blue arrow buttons above left to change days" & vbCr
        sHelp = sHelp & vbCr
        sHelp = sHelp & "The time slots for each day are set up via 'Configuration'" & vbCr
        sHelp = sHelp & vbCr
        sHelp = sHelp & "Select a time slot and the cursor will jump to the student/staff name" & vbCr
        sHelp = sHelp & "Select a meeting with either a student or a staff person" & vbCr
        sHelp = sHelp & "Begin typing the student's name and select them from the list" & vbCr
        sHelp = sHelp & vbCr
        sHelp = sHelp & "Complete the required details of the meeting" & vbCr
        sHelp = sHelp & vbCr
        sHelp = sHelp & "To edit an existing meeting click on the one you wish to edit" & vbCr
        sHelp = sHelp & vbCr
        sHelp = sHelp & "The red dots indicate that something to do either prior to" & vbCr
        sHelp = sHelp & "or after the meeting has not yet beeen done" & vbCr
        sHelp = sHelp & vbCr
        sHelp = sHelp & "You can email a reminder of the meeting to the student using the 'Email' button" & vbCr
        sHelp = sHelp & "You can print details of the meeting using the 'Print' button" & vbCr
        sHelp = sHelp & vbCr
        sHelp = sHelp & "Right-click on an meeting if you wish to delete it" & vbCr
        MsgBox(sHelp)

    End Sub

    ''' <summary>
    ''' Week view help, built the same way as the Day view help.
    ''' </summary>
    Private Sub cmdHelp2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHelp2.Click
        'Help for vsfWeek
        Dim sHelp As String
        sHelp = "Click the blue arrow buttons above left to change weeks" & vbCr
        sHelp = sHelp & vbCr
        sHelp = sHelp & "The time slots for each day are set up via 'Configuration'" & vbCr
        sHelp = sHelp & vbCr
        sHelp = sHelp & "Click on a person's name to jump to their meeting details" & vbCr
        sHelp = sHelp & "on the 'Day view' screen" & vbCr
        sHelp = sHelp & vbCr
        sHelp = sHelp & "Use the check box above to either hide or display the weekend days" & vbCr
        MsgBox(sHelp)
    End Sub

    ''' <summary>
    ''' Month view help, built the same way as the Day view help.
    ''' </summary>
    Private Sub cmdHelp3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHelp3.Click
        'help for vsfmonth
        Dim sHelp As String
        sHelp = "Click the blue arrow buttons above left to change months" & vbCr
        sHelp = sHelp & vbCr
        sHelp = sHelp & "On the left hand side of the screen you can" & vbCr
        sHelp = sHelp & "click on a day to display the day's list (on the right hand side)" & vbCr
        sHelp = sHelp & "or double-click to go to 'Day view' for the day concerned" & vbCr
        sHelp = sHelp & "(Hint : You might have to click once before double-clicking)" & vbCr
        sHelp = sHelp & vbCr
        sHelp = sHelp & "On the right hand side of the screen you can click on a" & vbCr
        sHelp = sHelp & "person to jump to their meeting on the 'Day View' screen" & vbCr
        MsgBox(sHelp)

    End Sub

    Private Sub chkBefore_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBefore.CheckedChanged
        'Update database, display and alarms when the user changes the checkbox
        Dim wdt As WDABase
        Dim wdt2 As WDABase
        ' Everything is skipped while bSetting is True.
        If bSetting = False Then
            If chkBefore.Checked = False Then
                ' sAppDetails(9) is updated before save_appointment is called for the
                ' [Before_complete] field on record lRecid.
                sAppDetails(9) = "False"
                wdt = New WDABase
                wdt.save_appointment(lRecid, "[Before_complete]")
                wdt.Dispose()

                ' Unchecked shows "Button On" in column 3 and stores "False" in hidden column 14;
                ' checked shows "Button Off" and "True".
                vsfDay.Cell(iAppRow, 3).SetImage("Button On")
                vsfDay.Cell(iAppRow, 14).Text = "False"
            Else
                sAppDetails(9) = "True"
                wdt2 = New WDABase
                wdt2.save_appointment(lRecid, "[Before_complete]")
                wdt2.Dispose()
                vsfDay.Cell(iAppRow, 3).SetImage("Button Off")
                vsfDay.Cell(iAppRow, 14).Text = "True"
            End If
            ' Alarms are reloaded after each change to the flag.
            load_alarms()
        End If
    End Sub

    Private Sub chkAfter_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAfter.CheckStateChanged
        'Update database, display & alarms
        Dim wdt As WDABase

        If bSetting = False Then
            If chkAfter.Checked = False Then
                ' The "after" flag uses sAppDetails(13), image column 4 and text column 15,
                ' mirroring the "before" handler, and is saved once after either branch.
                sAppDetails(13) = "False"
                vsfDay.Cell(iAppRow, 4).SetImage("Button On")
                vsfDay.Cell(iAppRow, 15).Text = "False"
            Else
                sAppDetails(13) = "True"
                vsfDay.Cell(iAppRow, 4).SetImage("Button Off")
                vsfDay.Cell(iAppRow, 15).Text = "True"
            End If
            wdt = New WDABase
            wdt.save_appointment(lRecid, "[After_complete]")
            wdt.Dispose()
            load_alarms()
        End If
    End Sub
    ''' <summary>
    ''' A single click fills the side lists for the clicked cell and sets Label17.
    ''' </summary>
    Private Sub vsfmonth_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles vsfmonth.Click
        'Set up appointments
        Dim iRow As Integer
        Dim iCol As Integer
        iRow = vsfmonth.MouseRow
        iCol = vsfmonth.MouseCol
        display_day(iRow, iCol)
    End Sub

    Private Sub vsfmonth_DoubleClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles vsfmonth.DoubleClick
        'Display the appropriate date
        Dim iDay As Integer
        Dim iMonth As Integer
        Dim iCol As Integer
        Dim iRow As Integer
        Dim iYear As Integer

        iYear = Val(Format(cDatenow, "yyyy"))
        iMonth = Val(Format(cDatenow, "MM"))

        iRow = vsfmonth.MouseRow
        ' A double-click on a picture row is moved to the text row below, because iMonthslots
        ' stores only text rows; for example, row 3 becomes 4.
        If iRow = 1 Then
            iRow = 2
        ElseIf iRow = 3 Then
            iRow = 4
        ElseIf iRow = 5 Then
            iRow = 6
        ElseIf iRow = 7 Then
            iRow = 8
        ElseIf iRow = 9 Then
            iRow = 10
        End If
        iCol = vsfmonth.MouseCol
        ' If no day matches, such as a blank cell, sDatenow keeps its previous value and that day
        ' is opened.
        For iDay = 1 To 31
            If iMonthslots(iDay, 0) = iRow And iMonthslots(iDay, 1) = iCol Then
                sDatenow = Format(CDate(iDay.ToString & "/" & iMonth & "/" & iYear), "dd/MM/yyyy")
                Exit For
            End If
        Next iDay
        cDatenow = CDate(sDatenow)
        Label17.Text = sDatenow
        TabControl1.SelectedTab = TabPage1
        setup_vsfday()
        show_appointments()
        'Disable appointment details fields if not needed
        txtStudent.Enabled = False
        cmbPurpose.Enabled = False
        txtBefore.Enabled = False
        txtAfter.Enabled = False
        txtDetails.Enabled = False
        chkAfter.Enabled = False
        chkBefore.Enabled = False
        cmdEmail.Enabled = False
        cmdPrint.Enabled = False
        cmdDelete.Enabled = False
        txtDateafter.Enabled = False
    End Sub

    Private Sub vsfmonth_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles vsfmonth.Enter
        Dim iRow As Integer
        Dim iCol As Integer

        iRow = vsfmonth.ActiveCell.Row
        iCol = vsfmonth.ActiveCell.Col
        ' Cells holding three characters or fewer, including empty cells, are not listed.
        If Len(vsfmonth.Cell(iRow, iCol).Text) > 3 Then display_day(iRow, iCol)

    End Sub

    ''' <summary>
    ''' Applies the chosen back colour to the form and all three tab pages, and the chosen fore
    ''' colour only to Label1.
    ''' </summary>
    Private Sub update_colours()
        'Updates back & forecolours with userchosen values
        Me.BackColor = lchosenbackcolour
        Label1.ForeColor = lchosenforecolour
        TabPage1.BackColor = lchosenbackcolour
        TabPage2.BackColor = lchosenbackcolour
        TabPage3.BackColor = lchosenbackcolour
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        'Delete this appointment
        Dim iResult As Integer
        Dim iCount As Integer
        ' Nothing happens unless an appointment is loaded into txtStudent and the user confirms.
        If txtStudent.Text <> "" Then
            iResult = MsgBox("Are you SURE that you wish to delete this meeting for " & txtStudent.Text, MsgBoxStyle.YesNo)
            If iResult = MsgBoxResult.Yes Then
                Dim wdt As WDABase
                'Delete appointment from appointments database
                wdt = New WDABase
                Try
                    wdt.OpenConnection()
                    'Search for ID value rather than iRow.
                    wdt.SQL = "Delete * from [Appointments] where [ID] = " & CLng(vsfDay.Cell(iAppRow, 13).Text)
                    wdt.InitialiseCommand()
                    wdt.Command.ExecuteNonQuery()
                    wdt.Dispose()

                    'Erase cells from vsfDay
                    For iCount = 1 To vsfDay.Cols - 1
                        vsfDay.Cell(iAppRow, iCount).Text = ""
                    Next iCount
                    clear_appointment()
                    ' Clears the current selection so later edits have no appointment row to act
                    ' on.
                    iAppRow = 0
                    sThiskid = ""
                    'Disable appointment details fields if not needed
                    txtStudent.Enabled = False
                    cmbPurpose.Enabled = False
                    txtBefore.Enabled = False
                    txtAfter.Enabled = False
                    txtDetails.Enabled = False
                    chkAfter.Enabled = False
                    chkBefore.Enabled = False
                    cmdEmail.Enabled = False
                    cmdPrint.Enabled = False
                    cmdDelete.Enabled = False
                    txtDateafter.Enabled = False
                    vsfDay.Enabled = False
                    vsfDay.Enabled = True
                Catch
                    wdt.Dispose()
                    MsgBox("An error occured in attempting to delete this meeting")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' One-shot: the timer turns itself off on its first tick and re-enables vsfDay.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        vsfDay.Enabled = True
    End Sub
End Class

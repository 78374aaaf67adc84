' Runs the day view of a meetings schedule form. On load it works out the week's Monday, picks a
' start tab from stored defaults, fills the purpose and other lists, locks the edit controls and
' loads alarms. Moving between days shifts cDatenow and rebuilds the grid. setup_vsfday makes one
' row per time slot for the weekday, then show_appointments fills rows whose time text matches a
' stored appointment. Clicking a row sets iAppRow and shows that appointment. setup_vsfday must
' run before show_appointments, because matching uses the time in column 0.
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.Brushes
Imports System.Drawing.Pen
Imports System.Drawing.Font
Imports System.Drawing.Graphics
Imports C1.C1PrintDocument
Imports C1.Win.C1PrintPreview

Partial Public Class frmOESchedule
    Inherits System.Windows.Forms.Form

    Private Sub frmOESchedule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim j As Integer

        ' The login name is copied to both slUsername and sAppuser; the appointment query filters
        ' on slUsername.
        slUsername = sUsername
        sAppuser = slUsername

        Label1.Text = "Meetings Schedule for " & slUsername
        Label2.Text = Theday(cDatenow)
        sDatenow = Format(cDatenow, "dd/MM/yyyy").ToString()

        ' Checks the first three characters of Label2 against weekday abbreviations. Weekdays step
        ' back to Monday, so Wednesday gives minus 2. Saturday and Sunday step forward to the
        ' coming Monday (plus 2 and plus 1). Any other text leaves sMondatenow unchanged.
        Select Case sLeft(Label2.Text, 3)
            Case "Mon" : sMondatenow = sDatenow
            Case "Tue" : sMondatenow = CStr(DateAdd("d", -1, CDate(sDatenow)))
            Case "Wed" : sMondatenow = CStr(DateAdd("d", -2, CDate(sDatenow)))
            Case "Thu" : sMondatenow = CStr(DateAdd("d", -3, CDate(sDatenow)))
            Case "Fri" : sMondatenow = CStr(DateAdd("d", -4, CDate(sDatenow)))
            Case "Sat" : sMondatenow = CStr(DateAdd("d", 2, CDate(sDatenow)))
            Case "Sun" : sMondatenow = CStr(DateAdd("d", 1, CDate(sDatenow)))
        End Select

        ' Week and Month only switch tabs. Only the day tab builds the grid here.
        Select Case get_default("Schedule display")
            Case "Week" : TabControl1.SelectedTab = TabPage2
            Case "Month" : TabControl1.SelectedTab = TabPage3
            Case Else
                TabControl1.SelectedTab = TabPage1
                setup_vsfday()
                show_appointments()
        End Select

        sPurposes = get_default("Purposes")
        ' The fallback list ends with '|', which the list loaders need as a terminator.
        If sPurposes = "" Then sPurposes = "Initial interview|"
        load_purposes()

        sOthers = get_default("Others")
        If sOthers = "" Then sOthers = "Planning meeting|"
        load_others()

        clear_appointment()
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
        update_colours()

        load_alarms()

        ' Character 21 of sRights gates the user selector. If sRights is shorter than 21
        ' characters, Mid returns an empty string and the selector stays hidden.
        If Mid(sRights, 21, 1) = "1" Then
            load_users()
        Else
            cmbUsers.Visible = False
            Label20.Visible = False
        End If

        ' The prompt appears only when grdAlarms has more than one row, that is, something beyond
        ' its first row.
        If grdAlarms.Rows > 1 Then
            j = MsgBox("One or more tasks are due within the next " & txtDays.Text & " days." & Chr(13) & "Do you wish to view them?", MsgBoxStyle.YesNo)
            If j = MsgBoxResult.Yes Then TabControl1.SelectedTab = TabPage4
        End If

        If get_default("Student or Staff") = "Staff" Then
            optStaff.Checked = True
        Else
            optStudent.Checked = True
        End If

    End Sub

    Private Sub frmOESchedule_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' A maximized window keeps its bounds, as on Windows; under Mono setting them would resize
        ' it back and forth without end.
        If Me.WindowState <> FormWindowState.Maximized Then
            ' The form is pinned to the top left and sized to the main form, less its Panel1 and
            ' menu strip heights and a 40-pixel margin.
            Me.Left = 0
            Me.Top = 0
            Me.Width = frmOEMain.Width - 10
            Me.Height = frmOEMain.Height - frmOEMain.Panel1.Height - frmOEMain.MenuStrip1.Height - 40
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' sDatenow must be reformatted along with cDatenow, because the appointment query matches
        ' on that dd/MM/yyyy text.
        cDatenow = CDate(DateAdd(DateInterval.Day, 1, cDatenow))
        sDatenow = Format(cDatenow, "dd/MM/yyyy").ToString()
        Label2.Text = Theday(cDatenow)
        setup_vsfday()
        show_appointments()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        cDatenow = CDate(DateAdd(DateInterval.Day, -1, cDatenow))
        sDatenow = Format(cDatenow, "dd/MM/yyyy").ToString()
        Label2.Text = Theday(cDatenow)
        setup_vsfday()
        show_appointments()
    End Sub

    Private Sub setup_vsfday()

        Dim i As Integer
        Dim j As Integer
        Dim outstring As String

        With vsfDay
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Images.Add(PictureBox1.Image, "Button On")
            .Images.Add(PictureBox2.Image, "Button Off")

            ' Only columns 0 to 4 are visible. Columns 5 to 16 have zero width and hold the rest
            ' of each appointment record for later display.
            .Cols = 17
            .Column(0).Width = 100
            .Column(1).Width = 530
            .Column(2).Width = 200
            .Column(3).Width = 65
            .Column(4).Width = 65
            For i = 5 To 16 : .Column(i).Width = 0 : Next

            vsfDay.Width = 984
            ' The preferred 984-pixel grid width is reduced to the form width minus 20 when the
            ' form is narrower.
            If vsfDay.Width > Width Then vsfDay.Width = Me.Width - 20
            .Column(3).Alignment = FlexCell.AlignmentEnum.CenterCenter
            .Column(4).Alignment = FlexCell.AlignmentEnum.CenterCenter

            .Cell(0, 0).Text = "Time"
            .Cell(0, 1).Text = "Student"
            .Cell(0, 2).Text = "Purpose"
            .Cell(0, 3).Text = "Before"
            .Cell(0, 4).Text = "After"

            outstring = ""
            ' Setting Rows to 1 drops every row except the header before the weekday's slots are
            ' added.
            .Rows = 1
            Select Case sLeft(Label2.Text, 3)
                Case "Mon" : outstring = get_default("Monday times")
                Case "Tue" : outstring = get_default("Tuesday times")
                Case "Wed" : outstring = get_default("Wednesday times")
                Case "Thu" : outstring = get_default("Thursday times")
                Case "Fri" : outstring = get_default("Friday times")
                Case "Sat" : outstring = get_default("Saturday times")
                Case "Sun" : outstring = get_default("Sunday times")
            End Select

            ' The slot list is '|'-delimited. For "09:00|09:30|" the loop adds two rows, one per
            ' slot. Text after the final '|' is never added, because rows are only created while
            ' InStr finds a '|'.
            If outstring <> "" Then
                j = InStr(outstring, "|")
                While j > 0
                    vsfDay.Rows = vsfDay.Rows + 1
                    vsfDay.Cell(vsfDay.Rows - 1, 0).Text = sLeft(outstring, j - 1)
                    outstring = sRight(outstring, (Len(outstring)) - j)
                    j = InStr(outstring, "|")
                End While
            End If
        End With
        vsfDay.TopRow = 1
    End Sub

    Private Sub show_appointments()

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim lcode As String

        Label2.Text = Theday(cDatenow)

        Dim oRAMSdb As New WDABase
        Dim dt As DataTable
        Dim dr As DataRow
        j = 0
        Try
            oRAMSdb.OpenConnection()
            ' The query selects the day's records for the current user by exact text match on the
            ' date string. The user name goes through twinapostrophes before being placed in the
            ' quoted literal.
            oRAMSdb.SQL = "Select * from [Appointments] where [Appointment_date] = '" & sDatenow & "' and [User] = '" & twinapostrophes(slUsername) & "'"
            oRAMSdb.InitialiseCommand()
            oRAMSdb.InitialiseDataAdapter()
            dt = New DataTable
            oRAMSdb.FillDataTable(dt)
            If dt.Rows.Count > 0 Then
                ' j counts every record returned, including any whose time matches no slot row,
                ' and that count appears in lblCount.
                j = dt.Rows.Count
                For i = 0 To dt.Rows.Count - 1
                    dr = dt.Rows(i)
                    For k = 1 To vsfDay.Rows - 1
                        ' A record lands on each slot row whose column 0 text equals field 2.
                        If vsfDay.Cell(k, 0).Text = dr(2) Then
                            vsfDay.Cell(k, 0).Text = "" & dr(2)
                            vsfDay.Cell(k, 1).Text = "" & dr(3)
                            vsfDay.Cell(k, 2).Text = "" & dr(6)
                            vsfDay.Cell(k, 14).Text = "" & dr(9).ToString
                            ' When field 9 reads "False", the Before column shows the "Button On"
                            ' image. Field 13 does the same for After. The raw values are also
                            ' kept in hidden columns 14 and 15.
                            If ("" & dr(9).ToString) = "False" Then vsfDay.Cell(k, 3).SetImage("Button On")
                            vsfDay.Cell(k, 15).Text = "" & dr(13).ToString
                            If ("" & dr(13).ToString) = "False" Then vsfDay.Cell(k, 4).SetImage("Button On")
                            vsfDay.Cell(k, 5).Text = "" & dr(4).ToString
                            vsfDay.Cell(k, 6).Text = "" & dr(5)
                            vsfDay.Cell(k, 7).Text = "" & dr(7)
                            vsfDay.Cell(k, 8).Text = "" & dr(8)
                            vsfDay.Cell(k, 9).Text = "" & dr(10)
                            vsfDay.Cell(k, 10).Text = "" & dr(11)
                            vsfDay.Cell(k, 11).Text = "" & dr(12)
                            vsfDay.Cell(k, 12).Text = "" & dr(1)
                            vsfDay.Cell(k, 13).Text = "" & dr(0).ToString
                            vsfDay.Cell(k, 16).Text = "" & dr(14)
                        End If
                    Next k
                Next i
            End If
        Catch myerror As OleDb.OleDbException
            ' OleDb errors are rethrown as a plain Exception carrying the message and inner
            ' exception. Dispose still runs in the Finally block.
            Throw New Exception(myerror.Message, myerror.InnerException)
        Finally
            oRAMSdb.Dispose()
        End Try

        lblCount.Text = "" & j.ToString & " interviews listed"
        ' With that caption and at least one record found, slots with no student collapse to
        ' height 0 and filled slots get height 20. With no records, all row heights are left as
        ' they were.
        If cmdHide.Text = "Display all time slots" And j > 0 Then
            For i = 1 To vsfDay.Rows - 1
                If vsfDay.Cell(i, 1).Text = "" Then
                    vsfDay.Row(i).Height = 0
                Else
                    vsfDay.Row(i).Height = 20
                End If
            Next
        End If
        clear_appointment()
        k = 0
        ' Each slot's time text is compared with a prefix of sThiskid of the same length; a
        ' 5-character slot is checked against sThiskid's first 5 characters. The first matching
        ' row is selected.
        If Not sThiskid = "" Then
            For i = 1 To vsfDay.Rows - 1
                lcode = vsfDay.Cell(i, 0).Text
                If lcode = sLeft(sThiskid, Len(lcode)) Then
                    k = i
                    Exit For
                End If
            Next i
        End If
        If Not k = 0 Then
            iAppRow = k
            display_appointment()
            ' sThiskid is cleared after use so the preselection happens only once.
            sThiskid = ""
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The popup's fields are set and setup called before ShowDialog. After the modal dialog
        ' closes, its edited sList replaces sPurposes and the combo is rebuilt.
        frmOEPopup.sPurpose = "Purposes"
        frmOEPopup.sList = sPurposes
        frmOEPopup.setup()
        frmOEPopup.ShowDialog()
        sPurposes = frmOEPopup.sList
        load_purposes()
    End Sub

    ''' <summary>
    ''' cmbPurpose is rebuilt from sPurposes using the same '|'-terminated parsing as the slot list.
    ''' An empty string gives an empty combo.
    ''' </summary>
    Private Sub load_purposes()
        Dim i As Integer
        Dim outstring As String
        With cmbPurpose
            .Items.Clear()
            outstring = sPurposes
            i = InStr(outstring, "|")
            While i > 0
                .Items.Add(sLeft(outstring, i - 1))
                outstring = sRight(outstring, (Len(outstring)) - i)
                i = InStr(outstring, "|")
            End While
        End With
    End Sub

    ''' <summary>
    ''' cmbOthers is filled from sOthers in the same way.
    ''' </summary>
    Private Sub load_others()
        Dim i As Integer
        Dim outstring As String
        With cmbOthers
            .Items.Clear()
            outstring = sOthers
            i = InStr(outstring, "|")
            While i > 0
                .Items.Add(sLeft(outstring, i - 1))
                outstring = sRight(outstring, (Len(outstring)) - i)
                i = InStr(outstring, "|")
            End While
        End With
    End Sub

    Private Sub vsfDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vsfDay.Click
        Dim i As Integer
        ' MouseRow 0 is the header, so only clicks on rows above 0 select an appointment.
        i = vsfDay.MouseRow
        ' bSetting stays True while display_appointment fills the controls and is reset
        ' afterwards.
        bSetting = True
        If i > 0 Then
            iAppRow = i
            display_appointment()
            ' Clicking an empty slot moves focus to the student box to start a new entry.
            If txtStudent.Text = "" Then txtStudent.Focus()
        End If
        bSetting = False
    End Sub

End Class

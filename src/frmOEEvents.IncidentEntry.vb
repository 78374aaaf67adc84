' Backs the incident tab of the event form, where each field saves itself to the current incident
' as soon as the user leaves it. Every save handler copies the field into its slot of the shared
' sIDetails array and then calls WDABase.save_incident with the current incident number lIrec and
' the bracketed column name or names to write. A record must exist (lIrec > 0) before most fields
' are accepted; it is created when a location is entered or when Add incident is pressed. GotFocus
' handlers put the starting text in sDatain, so LostFocus saves only changed values.
' clear_incident sets bLoading while it resets the form, which mutes the check box and severity
' handlers.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports C1.Win.C1Preview
Imports System.Drawing.Printing

Partial Public Class frmOEEvents
    Inherits System.Windows.Forms.Form

    'Incident-related

    Private Sub manage_activity(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox39.CheckStateChanged, CheckBox38.CheckStateChanged, CheckBox37.CheckStateChanged, CheckBox36.CheckStateChanged, CheckBox55.CheckStateChanged, CheckBox51.CheckStateChanged, CheckBox50.CheckStateChanged, CheckBox49.CheckStateChanged, CheckBox48.CheckStateChanged, CheckBox47.CheckStateChanged, CheckBox46.CheckStateChanged, CheckBox45.CheckStateChanged, CheckBox44.CheckStateChanged, CheckBox43.CheckStateChanged, CheckBox42.CheckStateChanged, CheckBox41.CheckStateChanged, CheckBox40.CheckStateChanged, CheckBox35.CheckStateChanged, CheckBox34.CheckStateChanged, CheckBox33.CheckStateChanged, CheckBox32.CheckStateChanged
        'manage check boxes in the activity group
        Dim s As String = ""
        ' Each assignment made while clear_incident or a load has bLoading set raises this
        ' handler, and without the guard every one of them would save.
        If bLoading Then Exit Sub
        ' The string is rebuilt from every box on each change, in this fixed order and not in
        ' click order. Each checked box adds its text and a trailing "|". With Museum and Farm
        ' checked, s is "Museum|Farm|", and with nothing checked it is "".
        If CheckBox32.Checked Then s = s & "Factory visit|"
        If CheckBox35.Checked Then s = s & "Heavy industrial site|"
        If CheckBox34.Checked Then s = s & "Production line|"
        If CheckBox33.Checked Then s = s & "Retail shop|"
        If CheckBox39.Checked Then s = s & "Swimming pool|"
        If CheckBox50.Checked Then s = s & "Other school|"
        If CheckBox36.Checked Then s = s & "Tertiary visit|"
        If CheckBox37.Checked Then s = s & "Museum|"
        If CheckBox38.Checked Then s = s & "Art gallery|"
        If CheckBox43.Checked Then s = s & "Restaurant|"
        If CheckBox40.Checked Then s = s & "Fast food|"
        If CheckBox41.Checked Then s = s & "Accommodation|"
        If CheckBox42.Checked Then s = s & "Marae|"
        If CheckBox47.Checked Then s = s & "Sports ground|"
        If CheckBox44.Checked Then s = s & "Stadium|"
        If CheckBox45.Checked Then s = s & "Farm|"
        If CheckBox46.Checked Then s = s & "Work shadow|"
        If CheckBox51.Checked Then s = s & "Travel|"
        If CheckBox48.Checked Then s = s & "Vehicle|"
        If CheckBox49.Checked Then s = s & "Work placement|"
        If CheckBox55.Checked Then s = s & "Other|"

        ' Only an existing record takes the activity string, in slot 14. Otherwise the box stays
        ' checked on screen but nothing is stored.
        If lIrec > 0 Then
            Dim oWDA As New WDABase
            sIDetails(14) = s
            oWDA.save_incident(lIrec, "[Activity]")
            oWDA.Dispose()
        Else
            MsgBox("Please enter the incident location before specifying activity")
        End If
    End Sub

    Private Sub txtILocation_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtILocation.GotFocus
        ' sDatain is one variable shared by all incident fields, so it always holds the starting
        ' text of whichever field last took focus.
        sDatain = txtILocation.Text
    End Sub
    Private Sub txtILocation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtILocation.KeyDown
        ' Enter and Down both step to the date box. SuppressKeyPress keeps the key from also being
        ' processed by the text box.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            txtIDate.Focus() : e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub txtILocation_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtILocation.LostFocus
        ' For an existing incident the location is written only if it differs from the text held
        ' when the box took focus.
        If lIrec > 0 And txtILocation.Text <> sDatain Then
            sIDetails(2) = txtILocation.Text
            Dim oWDA As New WDABase
            oWDA.save_incident(lIrec, "[Location]")
            oWDA.Dispose()
        ElseIf lIrec <= 0 And txtLocation.Text <> "" Then
            lIrec = -999
            sIDetails(2) = txtILocation.Text
            save_new_incident()
            sIDetails(0) = lIrec.ToString
            lblINumber.Text = "Incident No. : " & lIrec.ToString
        Else : txtILocation.Text = ""
        End If
    End Sub

    Private Sub txtIDate_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtIDate.GotFocus
        sDatain = txtIDate.Text
    End Sub
    Private Sub txtIDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIDate.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            txtITime.Focus() : e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtILocation.Focus() : e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtIDate_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtIDate.LostFocus
        ' Date, time, severity and weather follow the same pattern: save if there is a record and
        ' the text changed. Without a record the date is blanked and the user is told to enter a
        ' location first.
        If lIrec > 0 And txtIDate.Text <> sDatain Then
            sIDetails(3) = txtIDate.Text
            Dim oWDA As New WDABase
            oWDA.save_incident(lIrec, "[IDate]")
            oWDA.Dispose()
        ElseIf lIrec <= 0 Then
            txtIDate.Text = ""
            MsgBox("Please enter the incident location before specifying date")
        End If
    End Sub

    Private Sub txtITime_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtITime.GotFocus
        sDatain = txtITime.Text
    End Sub

    Private Sub txtITime_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtITime.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            cmbISeverity.Focus() : e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtIDate.Focus() : e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtITime_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtITime.LostFocus
        If lIrec > 0 And txtITime.Text <> sDatain Then
            sIDetails(4) = txtITime.Text

            Dim oWDA As New WDABase
            oWDA.save_incident(lIrec, "[ITime]")
            oWDA.Dispose()
        ElseIf lIrec <= 0 Then
            txtITime.Text = ""
            MsgBox("Please enter the incident location before specifying time")
        End If
    End Sub

    Private Sub cmbISeverity_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cmbISeverity.GotFocus
        sDatain = cmbISeverity.Text
    End Sub
    Private Sub cmbISeverity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbISeverity.KeyDown
        If e.KeyCode = Keys.Up Then
            txtITime.Focus() : e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub cmbISeverity_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cmbISeverity.LostFocus
        If bLoading Then Exit Sub
        ' Unlike the text boxes, a severity chosen without a record is left in the combo when the
        ' message is shown.
        If lIrec > 0 And cmbISeverity.Text <> sDatain Then
            sIDetails(5) = cmbISeverity.Text
            Dim oWDA As New WDABase
            oWDA.save_incident(lIrec, "[Severity]")
            oWDA.Dispose()
        ElseIf lIrec <= 0 Then
            MsgBox("Please enter the incident location before specifying severity")
        End If
    End Sub

    Private Sub txtWeather_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtWeather.GotFocus
        sDatain = txtWeather.Text
    End Sub

    Private Sub txtWeather_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtWeather.LostFocus
        If lIrec > 0 And txtWeather.Text <> sDatain Then
            sIDetails(10) = txtWeather.Text
            Dim oWDA As New WDABase
            oWDA.save_incident(lIrec, "[Weather comment]")
            oWDA.Dispose()
        ElseIf lIrec <= 0 Then
            MsgBox("Please enter the incident location before specifying weather")
        End If
    End Sub

    Private Sub txtOtherillness_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtOtherillness.GotFocus
        sDatain = txtOtherillness.Text
    End Sub

    Private Sub txtOtherillness_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtOtherillness.LostFocus
        ' With no record the typed text is discarded, so it cannot be mistaken for a saved value.
        If lIrec > 0 And txtOtherillness.Text <> sDatain Then
            sIDetails(12) = txtOtherillness.Text
            Dim oWDA As New WDABase
            oWDA.save_incident(lIrec, "[Injury other]")
            oWDA.Dispose()
        ElseIf lIrec <= 0 Then
            txtOtherillness.Text = "" : MsgBox("Please enter a location before specifying other injury")
        End If
    End Sub

    Private Sub txtOtheractivity_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtOtheractivity.GotFocus
        sDatain = txtOtheractivity.Text
    End Sub

    Private Sub txtOtheractivity_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtOtheractivity.LostFocus
        If lIrec > 0 And txtOtheractivity.Text <> sDatain Then
            sIDetails(15) = txtOtheractivity.Text
            Dim oWDA As New WDABase
            oWDA.save_incident(lIrec, "[Activity other]")
            oWDA.Dispose()
        ElseIf lIrec <= 0 Then
            txtOtheractivity.Text = "" : MsgBox("Please enter a location before specifying other activity")
        End If
    End Sub

    Private Sub incident_box_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtProgtype.GotFocus, txtIncidentdetails.GotFocus, txtDays.GotFocus, txtFUWho.GotFocus, txtFUAction.GotFocus, txtFUDate.GotFocus, txtFUResponsible.GotFocus, txtFUComment.GotFocus
        ' sender is typed Object. Reading .Text works through late binding, which Option Strict
        ' Off permits.
        sDatain = sender.Text
    End Sub

    ''' <summary>
    ''' The days lost, programme type, narrative and follow-up boxes are saved as txtWeather is,
    ''' each to its slot of sIDetails and the [Incidents] column that load_incident_fields names.
    ''' </summary>
    Private Sub incident_box_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtProgtype.LostFocus, txtIncidentdetails.LostFocus, txtDays.LostFocus, txtFUWho.LostFocus, txtFUAction.LostFocus, txtFUDate.LostFocus, txtFUResponsible.LostFocus, txtFUComment.LostFocus
        ' tBoxes and iSlots are parallel: position n of one box matches position n of one slot.
        ' For example, txtFUDate is at position 5, so its slot is 23, and its column is
        ' sIncidentfields(23). A box added to the Handles list must be added to both arrays at the
        ' same position.
        Dim tBoxes() As TextBox = {txtDays, txtProgtype, txtIncidentdetails, txtFUWho, txtFUAction, txtFUDate, txtFUResponsible, txtFUComment}
        Dim iSlots() As Integer = {7, 13, 20, 21, 22, 23, 24, 25}
        ' Array.IndexOf returns -1 for a sender not in tBoxes, and iSlots(-1) would throw. Every
        ' control in the Handles clause is listed, so this lookup succeeds.
        Dim iSlot As Integer = iSlots(Array.IndexOf(tBoxes, sender))
        If lIrec > 0 And sender.Text <> sDatain Then
            sIDetails(iSlot) = sender.Text
            Dim oWDA As New WDABase
            oWDA.save_incident(lIrec, sIncidentfields(iSlot))
            oWDA.Dispose()
        ElseIf lIrec <= 0 Then
            sender.Text = "" : MsgBox("Please enter the incident location before specifying its details")
        End If
    End Sub

    Private Sub chkEnded_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkEnded.CheckedChanged
        If bLoading Then Exit Sub
        If lIrec > 0 Then
            ' The flag is stored as the text "1" or "0" in slot 8.
            If chkEnded.Checked Then sIDetails(8) = "1" Else sIDetails(8) = "0"
            Dim oWDA As New WDABase
            oWDA.save_incident(lIrec, "[Ended participation]")
            oWDA.Dispose()
        Else
            MsgBox("Please enter the incident location before specifying that it ended participation")
        End If
    End Sub

    ''' <summary>
    ''' A click on one of those attending adds the person to the incident: a student or helper by
    ''' the SMS number in column 0, the TIC or another adult by the [Staff] record of their
    ''' "Family name, First names". The incident is then shown again with its people.
    ''' </summary>
    Private Sub grdPersons_Click(ByVal sender As Object, ByVal e As EventArgs) Handles grdPersons.Click
        ' MouseRow is the grid row under the pointer at the click. Values below 1 are rejected
        ' next, so header or off-grid clicks do nothing.
        Dim iRow As Integer = grdPersons.MouseRow
        Dim oWDA As WDABase
        Dim oDT As DataTable

        If iRow < 1 Then Exit Sub
        If lIrec <= 0 Then
            MsgBox("Please enter the incident location before specifying the people involved")
            Exit Sub
        End If
        oWDA = New WDABase
        ' A non-blank column 0 is taken as the person's SMS number. Otherwise the name in column 1
        ' is looked up in [Staff].
        If grdPersons.Cell(iRow, 0).Text <> "" Then
            oWDA.save_student_incident(lIrec, grdPersons.Cell(iRow, 0).Text)
        Else
            ' Only the [ID] column is requested, so Item(0) of the first match is the staff ID.
            ' When nothing matches, no link is saved, but the incident is still redisplayed.
            oDT = staff_named("[ID]", grdPersons.Cell(iRow, 1).Text)
            If oDT.Rows.Count > 0 Then oWDA.save_staff_incident(lIrec, oDT.Rows(0).Item(0))
        End If
        oWDA.Dispose()
        ' display_incident runs after each click, saved or not, so the form reflects what is now
        ' stored.
        display_incident()
    End Sub

    ''' <summary>
    ''' The [Staff] rows (columns sFields) of "Family name, First names", or of the family name alone
    ''' where there is no comma, as the printed forms match them.
    ''' </summary>
    Private Function staff_named(ByVal sFields As String, ByVal sName As String) As DataTable
        Dim oDB As New WDABase
        Dim dt As New DataTable
        ' InStr is 1-based. For "Smith, John", i is 6, so the family name gets the 5 characters
        ' before the comma. The first names get the last 11 - 6 = 5 characters, " John", trimmed
        ' to "John".
        Dim i As Integer = InStr(sName, ", ")
        If i > 0 Then
            oDB.SQL = "Select " & sFields & " from [Staff] where [Family name] = ? and [First names] = ?"
            oDB.InitialiseCommand()
            ' OleDb binds "?" markers by position, not by parameter name. The family name must
            ' therefore be added before the first names.
            oDB.Command.Parameters.AddWithValue("[Family name]", sLeft(sName, i - 1))
            oDB.Command.Parameters.AddWithValue("[First names]", Trim(sRight(sName, Len(sName) - i)))
        Else
            oDB.SQL = "Select " & sFields & " from [Staff] where [Family name] = ?"
            oDB.InitialiseCommand()
            oDB.Command.Parameters.AddWithValue("[Family name]", sName)
        End If
        ' The table comes back empty when no staff row matches. Callers check Rows.Count before
        ' reading it.
        oDB.FillDataTable(dt)
        oDB.Dispose()
        Return dt
    End Function

    Private Sub save_new_incident()
        Dim oWDA As New WDABase
        ' The seven columns written are those clear_incident fills from the event and the TIC
        ' staff record. After this call lIrec is used as the new record's number.
        oWDA.save_incident(lIrec, "[Event ID],[Location],[IDate],[In charge],[Age],[Gender],[Position]")
        oWDA.Dispose()
        sIDetails(0) = lIrec.ToString
        lblINumber.Text = "Incident No. : " & lIrec.ToString
        ' List entries take the form "number  date  location". lstIncidents_Click reads the number
        ' back as the text before the first space.
        lstIncidents.Items.Add(lIrec.ToString & "  " & txtIDate.Text & "  " & txtILocation.Text)
        ' Setting SelectedIndex highlights the new entry. It raises SelectedIndexChanged, not
        ' Click, so the incident is not reloaded here.
        lstIncidents.SelectedIndex = lstIncidents.Items.Count - 1
    End Sub
    Private Sub clear_incident()
        ' bLoading stays True until the final line, so the check box changes below do not each
        ' trigger a save.
        bLoading = True
        sIDetails = Nothing
        ' ReDim leaves all 31 slots (0 to 30) as Nothing. VB compares Nothing equal to "", so the
        ' 'If ... = ""' default checks below treat every slot as empty. lIrec is then set to -999,
        ' so every handler sees no current record.
        ReDim sIDetails(30)
        '------------
        'clear incident details
        '------------
        lIrec = -999
        lblIdetails.Text = ""
        lblINumber.Text = "Incident No."
        txtILocation.Text = ""
        txtIDate.Text = ""
        txtITime.Text = ""
        cmbISeverity.Text = ""
        chkIIllness.Checked = False
        chkIInjury.Checked = False
        chkIIncident.Checked = False
        chkIEquip.Checked = False
        chkIEmotional.Checked = False
        chkIAccident.Checked = False
        chkINeara.Checked = False
        chkIDeath.Checked = False
        chkIEnviron.Checked = False
        ' These boxes belong to groups not handled in this file. They are cleared here with the
        ' rest because the whole tab is reset.
        CheckBox4.Checked = False
        CheckBox5.Checked = False
        CheckBox6.Checked = False
        CheckBox7.Checked = False
        CheckBox8.Checked = False
        CheckBox32.Checked = False
        CheckBox35.Checked = False
        CheckBox34.Checked = False
        CheckBox33.Checked = False
        CheckBox39.Checked = False
        CheckBox50.Checked = False
        CheckBox36.Checked = False
        CheckBox37.Checked = False
        CheckBox38.Checked = False
        CheckBox43.Checked = False
        CheckBox40.Checked = False
        CheckBox41.Checked = False
        CheckBox42.Checked = False
        CheckBox47.Checked = False
        CheckBox44.Checked = False
        CheckBox45.Checked = False
        CheckBox46.Checked = False
        CheckBox51.Checked = False
        CheckBox48.Checked = False
        CheckBox49.Checked = False
        CheckBox55.Checked = False
        CheckBox16.Checked = False
        CheckBox20.Checked = False
        CheckBox22.Checked = False
        CheckBox25.Checked = False
        CheckBox9.Checked = False
        CheckBox31.Checked = False
        CheckBox30.Checked = False
        CheckBox26.Checked = False
        CheckBox18.Checked = False
        CheckBox27.Checked = False
        CheckBox28.Checked = False
        CheckBox24.Checked = False
        CheckBox17.Checked = False
        CheckBox19.Checked = False
        CheckBox23.Checked = False
        CheckBox12.Checked = False
        CheckBox29.Checked = False
        CheckBox21.Checked = False
        CheckBox11.Checked = False
        CheckBox10.Checked = False
        CheckBox15.Checked = False
        CheckBox14.Checked = False
        CheckBox13.Checked = False
        txtWeather.Text = ""
        txtProgtype.Text = ""
        txtOtheractivity.Text = ""
        txtOtherillness.Text = ""
        txtTICname.Text = ""
        txtTICAge.Text = ""
        txtTICGender.Text = ""
        txtTICPosition.Text = ""
        txtIncidentdetails.Text = ""
        txtDays.Text = ""
        chkEnded.Checked = False
        Dim sEname As String = ""
        Dim oDT As DataTable
        Dim iAge As Integer
        Dim ipos As Integer
        Dim oWDA As WDABase
        Dim sFamily As String
        Dim sFirstnames As String

        '------------------
        'show the event details
        '-----------------
        sEname = " : " & txtStartdate.Text
        ' With no end date and title T, the label reads "Event : T       Date : S" (S being the
        ' start date), followed by the TIC and the location.
        If txtEnddate.Text <> "" Then sEname = "s : " + sEname + " - " + txtEnddate.Text
        sEname = "Event : " & txtTitle.Text & "       Date" + sEname
        sEname = sEname & "        TIC : " & cmbTIC.Text
        sEname = sEname & "        Location : " & txtLocation.Text
        lblIdetails.Text = sEname
        ' The event's location, record number and start date seed the new incident's location,
        ' event link and date slots.
        sIDetails(2) = txtLocation.Text
        sIDetails(1) = lEventrec.ToString
        If sIDetails(3) = "" Then sIDetails(3) = txtStartdate.Text
        If sIDetails(16) = "" Then sIDetails(16) = cmbTIC.Text

        '-----------------------
        'initialise data
        'populating the details from the staff table
        '----------------------
        oWDA = New WDABase
        oWDA.OpenConnection()
        ' The TIC slot is overwritten with the combo text whether or not it was filled above.
        sEname = cmbTIC.Text
        sIDetails(16) = sEname
        txtTICname.Text = sIDetails(16)

        'get the last and first names from the combo
        ipos = InStr(sEname, ", ")
        ' The combo name is split at ", " the same way as in staff_named, but the values are built
        ' into the SQL text after twinapostrophes rather than passed as parameters.
        If ipos > 0 Then
            sFamily = sLeft(sEname, ipos - 1)
            sFirstnames = Trim(sRight(sEname, Len(sEname) - ipos))
            oWDA.SQL = "Select * from [Staff] where [Family name] = '" & twinapostrophes(sFamily) & "' and [First names] = '" & twinapostrophes(sFirstnames) & "'"
        Else
            oWDA.SQL = "Select * from [Staff] where [Family name] = '" & twinapostrophes(sEname) & "'"
        End If
        oWDA.InitialiseCommand()
        oWDA.InitialiseDataAdapter()
        oDT = New DataTable
        oWDA.FillDataTable(oDT)

        ' Columns are read by ordinal: 5 for gender, 6 for the birth date and 58 for position.
        ' Prefixing "" turns a DBNull value into an empty string.
        If oDT.Rows.Count > 0 Then
            'initialise gender
            sIDetails(18) = "" & oDT.Rows(0).Item(5)
            txtTICGender.Text = sIDetails(18)

            'initialise age
            sEname = "" & oDT.Rows(0).Item(6)
            ' Age is set only when column 6 parses as a date. Otherwise slot 17 stays empty and is
            ' defaulted to "0" below.
            If IsDate(sEname) Then
                iAge = age_from(CDate(sEname))
                sIDetails(17) = iAge.ToString
                txtTICAge.Text = sIDetails(17)
            End If

            'initialise position
            sIDetails(19) = "" & oDT.Rows(0).Item(58)
            txtTICPosition.Text = sIDetails(19)
        End If

        oWDA.Dispose()
        '-----------------------------
        'done populating from the staff table
        '--------------------------
        If sIDetails(17) = "" Then sIDetails(17) = "0"
        If sIDetails(18) = "" Then sIDetails(18) = "Male"
        If sIDetails(16) = "" Then sIDetails(16) = "Unknown"
        If sIDetails(3) = "" Then sIDetails(3) = Format(Today, "dd/MM/yyyy")
        If sIDetails(19) = "" Then sIDetails(19) = "Not stated"

        txtILocation.Text = sIDetails(2)
        txtIDate.Text = sIDetails(3)

        ' The event label is built again, exactly as above, after the staff lookup.
        sEname = " : " & txtStartdate.Text
        If txtEnddate.Text <> "" Then sEname = "s : " + sEname + " - " + txtEnddate.Text
        sEname = "Event : " & txtTitle.Text & "       Date" + sEname
        sEname = sEname & "        TIC : " & cmbTIC.Text
        sEname = sEname & "        Location : " & txtLocation.Text
        lblIdetails.Text = sEname

        'reset the follow up
        txtFUWho.Text = ""
        txtFUAction.Text = ""
        txtFUDate.Text = ""
        txtFUResponsible.Text = ""
        txtFUComment.Text = ""
        ' Handlers resume saving only from here. Any field set between the start of this method
        ' and this line is not written until save_new_incident or a later edit.
        bLoading = False
    End Sub

    Private Sub cmdAddIncident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddIncident.Click
        Dim iCount As Integer
        Dim sFN As String = ""
        Dim iC As Integer
        '--------------------------------
        'save the current incident if it exists and is saved
        'note: sIdetails already saved
        '-------------------------
        If lIrec > 0 Then
            ' With a displayed incident, Yes copies it to a new record for other people. No starts
            ' a blank incident instead.
            iC = MsgBox("Duplicate the displayed incident for different person(s)?", MsgBoxStyle.YesNo)
            If iC = vbYes Then
                ' Marking the form as having no record before setup_grdInvolved means the new copy
                ' starts with no people attached.
                lIrec = -999
                lblINumber.Text = "Incident No."
                setup_grdInvolved()
                'set up the sFN
                For iCount = 1 To iIncidentfields
                    ' Every non-empty slot from 1 to iIncidentfields contributes its column name.
                    ' Slot 0, the incident number, is skipped. If slots 2 and 3 alone were filled,
                    ' sFN would be "[Location],[IDate]," before the trim.
                    If sIDetails(iCount) <> "" Then sFN = sFN & sIncidentfields(iCount) & ","
                Next iCount
                ' This drops the trailing comma left by the loop.
                sFN = sLeft(sFN, Len(sFN) - 1)
                'add the new record and set up the current incident record
                Dim oWDA As New WDABase
                oWDA.save_incident(lIrec, sFN)
                oWDA.Dispose()
                sIDetails(0) = lIrec.ToString
                lblINumber.Text = "Incident No. : " & lIrec.ToString
                lstIncidents.Items.Add(lIrec.ToString() & "  " & txtIDate.Text & "  " & txtILocation.Text)
                lstIncidents.SelectedIndex = lstIncidents.Items.Count - 1
            Else
                ' Focusing the location box first stores its cleared text in sDatain.
                ' save_new_incident then creates the record from the defaults just set.
                clear_incident()
                txtILocation.Focus()
                save_new_incident()
            End If
        Else
            ' With no current incident, Add creates a record at once from the event's defaults, so
            ' fields typed afterwards have a record to save to.
            clear_incident()
            save_new_incident()
        End If

        'set up buttons and group boxes
        GroupBox2.Enabled = True
        ' The detail groups and the delete and print buttons become usable only once an incident
        ' exists.
        GroupBox3.Enabled = True
        GroupBox4.Enabled = True
        GroupBox8.Enabled = True
        txtProgtype.Enabled = True
        cmdAddIncident.Enabled = True
        cmdDeleteIncident.Enabled = True
        cmdPrintIncident.Enabled = True
    End Sub

    Private Sub lstIncidents_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lstIncidents.Click
        'handler for changing records in the incident list
        Dim sIL As String = lstIncidents.SelectedItem
        ' Items are "number  date  location", so the first space ends the number. A click with no
        ' selected item gives an empty string, InStr returns 0, and nothing happens.
        Dim iPos As Integer = InStr(sIL, " ")

        If iPos > 0 Then
            clear_incident()
            ' For "42  date  place", iPos is 3 and the first 2 characters give 42. Val returns 0
            ' for non-numeric text, which fails the check below and leaves the form cleared.
            lIrec = Val(sLeft(sIL, iPos - 1))
            If lIrec > 0 Then
                display_incident()
            End If
        End If
    End Sub


End Class

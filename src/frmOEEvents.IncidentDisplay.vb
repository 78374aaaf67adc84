' Partial form code that loads one incident, the list of incidents for the current event and the
' people involved, and handles deleting an incident and moving between its entry fields.
' display_incident reads the incident whose ID is in lIrec, fills the fields and tick boxes, then
' fills grdInvolved from the staff and student link tables and looks each person up for their
' details. load_incidents fills lstIncidents for the event in lEventrec, and
' cmdDeleteIncident_Click calls it again after a delete. While display_incident runs, bLoading is
' True, so other handlers can tell that the form is filling controls rather than taking user
' edits.
Partial Public Class frmOEEvents
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the incident page for lIrec from three queries on one WDABase connection: the incident
    ''' row, then the staff and student link rows, then one Staff or Students lookup per grid entry.
    ''' It ends by building the event summary label. If no incident row is found, the fields and
    ''' group boxes are left as they were, but the grid is still rebuilt from the link tables.
    ''' </summary>
    Private Sub display_incident()
        Dim oAdp As New WDABase
        Dim oTab As DataTable
        Dim oTabInv As DataTable
        Dim oTabInvStdnt As DataTable
        Dim i As Integer
        Dim iAge As Integer
        Dim sTemp As String
        Dim sTemp1 As String
        Dim oTab1 As DataTable
        Dim oTab2 As DataTable

        ' Set before any control is changed and cleared near the end, so handlers that check
        ' bLoading ignore the changes made while loading.
        bLoading = True
        Dim bfound As Boolean = False
        oAdp.OpenConnection()

        oAdp.SQL = "Select * from [Incidents] WHERE [ID] = " & lIrec
        oAdp.InitialiseCommand()
        oAdp.InitialiseDataAdapter()
        oTab = New DataTable
        oAdp.FillDataTable(oTab)

        If oTab.Rows.Count > 0 Then
            bfound = True
            GroupBox2.Enabled = True
            GroupBox3.Enabled = True
            GroupBox4.Enabled = True
            GroupBox8.Enabled = True

            txtProgtype.Enabled = True
            cmdAddIncident.Enabled = True
            cmdDeleteIncident.Enabled = True
            cmdPrintIncident.Enabled = True

            lblINumber.Text = "Incident No. : " & lIrec.ToString

            sIncidentname = lstIncidents.SelectedItem
            ' Copies columns 0 to iIncidentfields of the row into sIDetails as strings; prefixing
            ' "" turns a DBNull into an empty string. The text boxes below read many of their
            ' values from this array by column index.
            For i = 0 To iIncidentfields
                sIDetails(i) = "" & oTab.Rows(0)(i)
            Next i

            txtILocation.Text = "" & oTab.Rows(0)(2)

            txtIDate.Text = "" & oTab.Rows(0)(3)
            txtITime.Text = "" & oTab.Rows(0)(4)
            cmbISeverity.Text = "" & oTab.Rows(0)(5)

            ' Column 6 holds the incident types as one string, searched with InStr for each label.
            ' A box is only ever ticked here, never cleared, so a box already ticked stays ticked
            ' whatever the stored text says.
            sTemp = "" & oTab.Rows(0)(6)
            If InStr(sTemp, "Illness|") > 0 Then
                chkIIllness.Checked = True
            End If
            If InStr(sTemp, "Injury|") > 0 Then
                chkIInjury.Checked = True
            End If
            If InStr(sTemp, "Incident|") > 0 Then
                chkIIncident.Checked = True
            End If
            If InStr(sTemp, "Equipment|") > 0 Then
                chkIEquip.Checked = True
            End If
            ' Unlike most type labels, "Emotional", "Near a" and "Environment" are matched without
            ' a trailing "|", so any text that contains them counts as a match.
            If InStr(sTemp, "Emotional") > 0 Then
                chkIEmotional.Checked = True
            End If
            If InStr(sTemp, "Accident|") > 0 Then
                chkIAccident.Checked = True
            End If
            If InStr(sTemp, "Near a") > 0 Then
                chkINeara.Checked = True
            End If
            If InStr(sTemp, "Death|") > 0 Then
                chkIDeath.Checked = True
            End If
            If InStr(sTemp, "Environment") > 0 Then
                chkIEnviron.Checked = True
            End If
            ' Column 9 holds the weather conditions. The free-text weather note comes from column
            ' 10 and is set further down.
            sTemp = "" & oTab.Rows(0)(9)
            If InStr(sTemp, "Temperature") > 0 Then
                CheckBox4.Checked = True
            End If
            If InStr(sTemp, "Clouds") > 0 Then
                CheckBox5.Checked = True
            End If
            If InStr(sTemp, "Precipitation") > 0 Then
                CheckBox6.Checked = True
            End If
            If InStr(sTemp, "Visibility") > 0 Then
                CheckBox7.Checked = True
            End If
            If InStr(sTemp, "Wind") > 0 Then
                CheckBox8.Checked = True
            End If
            ' Column 11 holds the illness and injury types. The labels are matched as plain
            ' substrings, so "Sprain" and "Strain" are separate matches. "Other" ticks CheckBox13
            ' whenever that word appears anywhere in the text.
            sTemp = "" & oTab.Rows(0)(11)
            If InStr(sTemp, "Abrasion") > 0 Then
                CheckBox16.Checked = True
            End If
            If InStr(sTemp, "Burn") > 0 Then
                CheckBox20.Checked = True
            End If
            If InStr(sTemp, "Concussion") > 0 Then
                CheckBox22.Checked = True
            End If
            If InStr(sTemp, "Bruising") > 0 Then
                CheckBox25.Checked = True
            End If
            If InStr(sTemp, "Laceration") > 0 Then
                CheckBox9.Checked = True
            End If
            If InStr(sTemp, "Fatigue") > 0 Then
                CheckBox31.Checked = True
            End If
            If InStr(sTemp, "Puncture") > 0 Then
                CheckBox30.Checked = True
            End If
            If InStr(sTemp, "Sprain") > 0 Then
                CheckBox26.Checked = True
            End If
            If InStr(sTemp, "Strain") > 0 Then
                CheckBox18.Checked = True
            End If
            If InStr(sTemp, "Cold") > 0 Then
                CheckBox27.Checked = True
            End If
            If InStr(sTemp, "Hypot") > 0 Then
                CheckBox28.Checked = True
            End If
            If InStr(sTemp, "Hypert") > 0 Then
                CheckBox24.Checked = True
            End If
            If InStr(sTemp, "Gastro") > 0 Then
                CheckBox17.Checked = True
            End If
            If InStr(sTemp, "Respiratory") > 0 Then
                CheckBox19.Checked = True
            End If
            If InStr(sTemp, "Asthma") > 0 Then
                CheckBox23.Checked = True
            End If
            If InStr(sTemp, "Infection") > 0 Then
                CheckBox12.Checked = True
            End If
            If InStr(sTemp, "Allergy") > 0 Then
                CheckBox29.Checked = True
            End If
            If InStr(sTemp, "Cardiac") > 0 Then
                CheckBox21.Checked = True
            End If
            If InStr(sTemp, "Menstrual") > 0 Then
                CheckBox11.Checked = True
            End If
            If InStr(sTemp, "Urinary") > 0 Then
                CheckBox10.Checked = True
            End If
            If InStr(sTemp, "Fever") > 0 Then
                CheckBox15.Checked = True
            End If
            If InStr(sTemp, "Dermatitis") > 0 Then
                CheckBox14.Checked = True
            End If
            If InStr(sTemp, "Other") > 0 Then
                CheckBox13.Checked = True
            End If

            txtOtherillness.Text = sIDetails(12)
            ' Column 14 holds the activity types. "Other|" needs the bar straight after the word:
            ' stored text "Other school|" ticks CheckBox50 but not CheckBox55, because "Other" is
            ' followed by a space there.
            sTemp = "" & oTab.Rows(0)(14)
            If InStr(sTemp, "Factory") > 0 Then
                CheckBox32.Checked = True
            End If
            If InStr(sTemp, "Heavy") > 0 Then
                CheckBox35.Checked = True
            End If
            If InStr(sTemp, "Production") > 0 Then
                CheckBox34.Checked = True
            End If
            If InStr(sTemp, "Retail") > 0 Then
                CheckBox33.Checked = True
            End If
            If InStr(sTemp, "Swimming") > 0 Then
                CheckBox39.Checked = True
            End If
            If InStr(sTemp, "Other school") > 0 Then
                CheckBox50.Checked = True
            End If
            If InStr(sTemp, "Tertiary") > 0 Then
                CheckBox36.Checked = True
            End If
            If InStr(sTemp, "Museum") > 0 Then
                CheckBox37.Checked = True
            End If
            If InStr(sTemp, "Art g") > 0 Then
                CheckBox38.Checked = True
            End If
            If InStr(sTemp, "Restaurant") > 0 Then
                CheckBox43.Checked = True
            End If
            If InStr(sTemp, "Fast") > 0 Then
                CheckBox40.Checked = True
            End If
            If InStr(sTemp, "Accomm") > 0 Then
                CheckBox41.Checked = True
            End If
            If InStr(sTemp, "Marae") > 0 Then
                CheckBox42.Checked = True
            End If
            If InStr(sTemp, "Sports ground") > 0 Then
                CheckBox47.Checked = True
            End If
            If InStr(sTemp, "Stadium") > 0 Then
                CheckBox44.Checked = True
            End If
            If InStr(sTemp, "Farm") > 0 Then
                CheckBox45.Checked = True
            End If
            If InStr(sTemp, "Work s") > 0 Then
                CheckBox46.Checked = True
            End If
            If InStr(sTemp, "Travel") > 0 Then
                CheckBox51.Checked = True
            End If
            If InStr(sTemp, "Vehicle") > 0 Then
                CheckBox48.Checked = True
            End If
            If InStr(sTemp, "Work p") > 0 Then
                CheckBox49.Checked = True
            End If
            If InStr(sTemp, "Other|") > 0 Then
                CheckBox55.Checked = True
            End If
            txtOtheractivity.Text = sIDetails(15)

            txtWeather.Text = sIDetails(10)
            txtProgtype.Text = sIDetails(13)

            txtTICname.Text = sIDetails(16)
            txtTICGender.Text = sIDetails(18)
            txtTICAge.Text = sIDetails(17)
            txtTICPosition.Text = sIDetails(19)
            txtIncidentdetails.Text = sIDetails(20)
            txtDays.Text = sIDetails(7)
            ' Column 8 ticks chkEnded only when its text is exactly "True". Any other text leaves
            ' the box as it was.
            If sIDetails(8) = "True" Then chkEnded.Checked = True

            txtFUWho.Text = sIDetails(21)
            txtFUAction.Text = sIDetails(22)
            txtFUDate.Text = sIDetails(23)
            txtFUResponsible.Text = sIDetails(24)
            txtFUComment.Text = sIDetails(25)
        End If

        ' Row 0 is kept as the header. Each person then takes two rows: the first holds the key in
        ' column 0 and a lookup key in column 1, and the second row receives the age, gender and
        ' contact line later.
        setup_grdInvolved()
        grdInvolved.Rows = 1
        oAdp.SQL = "Select * from [Staff incidents] WHERE [Incident ID] = " & lIrec
        oAdp.InitialiseCommand()
        oAdp.InitialiseDataAdapter()

        oTabInv = New DataTable
        oAdp.FillDataTable(oTabInv)
        Dim iAlt As Integer
        If oTabInv.Rows.Count > 0 Then
            For iAlt = 0 To oTabInv.Rows.Count - 1
                grdInvolved.Rows = grdInvolved.Rows + 2
                ' For a staff link, column 1 gets "Staff " in front of the ID so that the loop
                ' below can tell staff rows from student rows.
                grdInvolved.Cell(grdInvolved.Rows - 2, 0).Text = oTabInv.Rows(iAlt)(2)
                grdInvolved.Cell(grdInvolved.Rows - 2, 1).Text = "Staff " & oTabInv.Rows(iAlt)(2)
            Next iAlt
        End If
        oTabInv.Dispose()

        oAdp.SQL = "Select * from [Student incidents] WHERE [Incident ID] = " & lIrec
        oAdp.InitialiseCommand()
        oAdp.InitialiseDataAdapter()

        oTabInvStdnt = New DataTable
        oAdp.FillDataTable(oTabInvStdnt)

        If oTabInvStdnt.Rows.Count > 0 Then
            For iAlt = 0 To oTabInvStdnt.Rows.Count - 1
                grdInvolved.Rows = grdInvolved.Rows + 2
                ' For a student link, column 1 holds the bare value from link column 2, which the
                ' loop below uses as the SMS number.
                grdInvolved.Cell(grdInvolved.Rows - 2, 0).Text = oTabInvStdnt.Rows(iAlt)(2)
                grdInvolved.Cell(grdInvolved.Rows - 2, 1).Text = oTabInvStdnt.Rows(iAlt)(2)
            Next iAlt
        End If
        oTabInvStdnt.Dispose()
        ' Steps through the first row of each pair, 1, 3, 5 and so on, and replaces the key in
        ' column 1 with the person's name, address and second-line details.
        For i = 1 To grdInvolved.Rows - 1 Step 2
            If sLeft(grdInvolved.Cell(i, 1).Text, 5) = "Staff" Then
                sTemp1 = grdInvolved.Cell(i, 1).Text
                ' Strips the five-character "Staff" prefix. For example "Staff 42" has length 8,
                ' so sRight takes 3 characters, " 42", which Trim makes "42" and Val makes 42 for
                ' the query.
                sTemp1 = Trim(sRight(sTemp1, Len(sTemp1) - 5))


                oAdp.SQL = "Select * from [Staff] WHERE [ID] = " & Val(sTemp1)
                oAdp.InitialiseCommand()
                oAdp.InitialiseDataAdapter()
                oTab1 = New DataTable
                oAdp.FillDataTable(oTab1)
                If oTab1.Rows.Count > 0 Then
                    ' The name is column 2 then column 1, with a space between, when column 2 is
                    ' not empty. Otherwise it is column 1 alone.
                    If "" & oTab1.Rows(0)(2) <> "" Then
                        grdInvolved.Cell(i, 1).Text = oTab1.Rows(0)(2) & " " & oTab1.Rows(0)(1)
                    Else
                        grdInvolved.Cell(i, 1).Text = oTab1.Rows(0)(1)
                    End If
                    ' Builds the address from columns 8 to 11, working from right to left. A ", "
                    ' is added only when the text built so far is not empty, so empty parts at the
                    ' end leave no comma. For example "1 Main", "Town", "", "" gives "1 Main,
                    ' Town".
                    sTemp1 = "" & oTab1.Rows(0)(11)
                    If sTemp1 <> "" Then
                        sTemp1 = "" & oTab1.Rows(0)(10) & ", " & sTemp1
                    Else
                        sTemp1 = "" & oTab1.Rows(0)(10)
                    End If
                    If sTemp1 <> "" Then
                        sTemp1 = "" & oTab1.Rows(0)(9) & ", " & sTemp1
                    Else
                        sTemp1 = "" & oTab1.Rows(0)(9)
                    End If
                    If sTemp1 <> "" Then
                        sTemp1 = "" & oTab1.Rows(0)(8) & ", " & sTemp1
                    Else
                        sTemp1 = "" & oTab1.Rows(0)(8)
                    End If
                    grdInvolved.Cell(i, 2).Text = sTemp1

                    sTemp1 = "" & oTab1.Rows(0)(6)
                    ' If the birth-date column does not parse as a date, its raw text is kept and
                    ' " Gender : ..." is added after it.
                    If IsDate(sTemp1) Then
                        iAge = age_from(CDate(sTemp1))
                        sTemp1 = "Age : " & iAge.ToString
                    End If
                    sTemp1 = sTemp1 & "  Gender : " & oTab1.Rows(0)(5)
                    grdInvolved.Cell(i + 1, 1).Text = sTemp1

                    ' The second-line contact is column 12, followed by ", " and column 13 when
                    ' column 13 is not empty.
                    sTemp1 = "" & oTab1.Rows(0)(13)
                    If sTemp1 <> "" Then
                        sTemp1 = "" & oTab1.Rows(0)(12) & ", " & sTemp1
                    Else
                        sTemp1 = "" & oTab1.Rows(0)(12)
                    End If

                    grdInvolved.Cell(i + 1, 2).Text = sTemp1
                End If
                oTab1.Dispose()
            Else
                ''''' Student
                sTemp1 = grdInvolved.Cell(i, 1).Text
                ' The SMS number is compared as text, and each apostrophe is doubled so the quoted
                ' SQL literal stays intact.
                oAdp.SQL = "Select * from [Students] WHERE [SMS Number] = '" & Replace(sTemp1, "'", "''") & "'"
                oAdp.InitialiseCommand()
                oAdp.InitialiseDataAdapter()
                oTab2 = New DataTable
                oAdp.FillDataTable(oTab2)

                If oTab2.Rows.Count > 0 Then
                    If "" & oTab2.Rows(0)(2) <> "" Then
                        grdInvolved.Cell(i, 1).Text = oTab2.Rows(0)(2) & " " & oTab2.Rows(0)(1)
                    Else
                        grdInvolved.Cell(i, 1).Text = oTab2.Rows(0)(1)
                    End If
                    ' Same right-to-left joining as for staff, but the student address comes from
                    ' columns 11 to 14.
                    sTemp1 = "" & oTab2.Rows(0)(14)
                    If sTemp1 <> "" Then
                        sTemp1 = "" & oTab2.Rows(0)(13) & ", " & sTemp1
                    Else
                        sTemp1 = "" & oTab2.Rows(0)(13)
                    End If
                    If sTemp1 <> "" Then
                        sTemp1 = "" & oTab2.Rows(0)(12) & ", " & sTemp1
                    Else
                        sTemp1 = "" & oTab2.Rows(0)(12)
                    End If
                    If sTemp1 <> "" Then
                        sTemp1 = "" & oTab2.Rows(0)(11) & ", " & sTemp1
                    Else
                        sTemp1 = "" & oTab2.Rows(0)(11)
                    End If
                    grdInvolved.Cell(i, 2).Text = sTemp1

                    ' For students, the birth date is in column 9 and the gender in column 8. The
                    ' contact line below comes from columns 16 and 17.
                    sTemp1 = "" & oTab2.Rows(0)(9)
                    If IsDate(sTemp1) Then
                        iAge = age_from(CDate(sTemp1))
                        sTemp1 = "Age : " & iAge.ToString
                    End If
                    sTemp1 = sTemp1 & "  Gender : " & oTab2.Rows(0)(8)
                    grdInvolved.Cell(i + 1, 1).Text = sTemp1
                    sTemp1 = "" & oTab2.Rows(0)(17)
                    If sTemp1 <> "" Then
                        sTemp1 = "" & oTab2.Rows(0)(16) & ", " & sTemp1
                    Else
                        sTemp1 = "" & oTab2.Rows(0)(16)
                    End If

                    grdInvolved.Cell(i + 1, 2).Text = sTemp1
                End If
                oTab2.Dispose()
            End If

        Next i

        oAdp.Dispose()

        ' Builds the event summary from controls elsewhere on the form. With an end date, "Date"
        ' becomes "Dates". For example, start "1/3" and end "4/3" give "Dates : 1/3 - 4/3", while
        ' start "1/3" alone gives "Date : 1/3".
        sTemp = " : " & txtStartdate.Text
        If txtEnddate.Text <> "" Then
            sTemp = sTemp & " - " & txtEnddate.Text
            sTemp = "s" & sTemp
        End If
        sTemp = "Event : " & txtTitle.Text & "       Date" & sTemp
        sTemp = sTemp & "        TIC : " & cmbTIC.Text
        sTemp = sTemp & "        Location : " & txtLocation.Text
        lblIdetails.Text = sTemp
        bLoading = False

        ' Runs only after bLoading is cleared, and only when the first tab is showing.
        If TabControl1.SelectedIndex = 0 Then show_basic()


    End Sub

    ''' <summary>
    ''' Refills lstIncidents with one line per incident of event lEventrec, in the order the query
    ''' returns them. Each line is the ID, column 3 and column 2, separated by two spaces;
    ''' display_incident shows those two columns as the date and the location.
    ''' </summary>
    Private Sub load_incidents()
        lstIncidents.Items.Clear()
        Dim oAdp As New WDABase
        Dim oTab As DataTable
        Dim i As Integer
        oAdp.OpenConnection()

        oAdp.SQL = "Select * from [Incidents] where [Event ID] = " & lEventrec.ToString
        oAdp.InitialiseCommand()
        oAdp.InitialiseDataAdapter()
        oTab = New DataTable
        oAdp.FillDataTable(oTab)
        ' With no matching rows the list stays empty, because it was cleared at the start.
        If oTab.Rows.Count > 0 Then

            For i = 0 To oTab.Rows.Count - 1
                lstIncidents.Items.Add(oTab.Rows(i)(0).ToString & "  " & oTab.Rows(i)(3) & "  " & oTab.Rows(i)(2))
            Next i

        End If
        oAdp.Dispose()

    End Sub


    ''' <summary>
    ''' Asks for confirmation, then deletes incident lIrec through WDABase.delete_incident.
    ''' </summary>
    Private Sub cmdDeleteIncident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteIncident.Click
        Dim iResponse As Integer

        iResponse = MsgBox("Are you sure that you wish to delete this incident?", MsgBoxStyle.YesNo)
        If iResponse = vbYes Then
            Dim oAdp As New WDABase
            oAdp.delete_incident(lIrec)
            oAdp.Dispose()

        End If

        ' Runs whether or not the user chose Yes, so the list is reloaded and the incident fields
        ' are cleared after a cancel as well.
        load_incidents()
        clear_incident()
    End Sub

    ''' <summary>
    ''' Keeps the name text as it was when the box took focus in sDatain, so other code can compare
    ''' it with the edited value.
    ''' </summary>
    Private Sub txtTICName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTICname.GotFocus
        sDatain = txtTICname.Text

    End Sub

    ''' <summary>
    ''' Enter or the Down arrow moves focus to the gender box, like tabbing forward.
    ''' </summary>
    Private Sub txtTICName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTICname.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            txtTICGender.Focus()
            ' Suppressing the key stops the text box from also handling the Enter or Down key
            ' press itself.
            e.SuppressKeyPress = True

        End If

    End Sub

End Class

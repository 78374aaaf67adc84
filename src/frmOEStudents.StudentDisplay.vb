' Loads the student whose record number is in lStudentrec from the Students table into the form's
' shared sDetails array and its controls, then calls the other display_ routines for events,
' medical, strengths, roles and goals. Boolean columns become "1"/"0" in sDetails and ticks in the
' checkboxes. The sensitive-notes column is split so that txtSensitive shows only the current
' sUsername's note, and a label reports how many other people have entered notes. Photograph,
' signature and footprint images come from a path already held in sDetails(92) to sDetails(94);
' when that path is empty, a file name is built from folder and format defaults, and a derived
' path that exists is passed to save_student. bLoading stays True for the whole load and is set
' False only at the very end.
Partial Public Class frmOEStudents
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and works through form-level state (lStudentrec, sDetails,
    ''' iStudentfields, sUsername, sRights and the image path fields), so the record number must be
    ''' set before this is called.
    ''' </summary>
    Private Sub display_student()
        Dim dtData As DataTable
        Dim c As Integer
        Dim conn As New WDABase
        ' Raised before any control is written and lowered only on the last line, so code that
        ' checks it sees True during every step below, including the nested display_ calls and the
        ' save_student writes.
        bLoading = True
        conn.OpenConnection()
        ' The query matches on [ID] and only Rows(0) is ever read, so any further rows are
        ' ignored.
        conn.SQL = "Select * from [Students] WHERE [ID] = " & lStudentrec
        conn.InitialiseCommand()
        conn.InitialiseDataAdapter()
        dtData = New DataTable
        conn.FillDataTable(dtData)
        ' Shows the current calendar year from the system date, and is set whether or not a
        ' student row is found.
        Label89.Text = Year(Today).ToString

        ' With no matching row the whole block is skipped, so the text boxes, checkboxes, sDetails
        ' and the sensitive-notes state keep whatever the previous call left in them.
        If dtData.Rows.Count > 0 Then
            ' Columns 1 to iStudentfields are copied to the same index, so sDetails(n) mirrors
            ' column n and column 0 is not copied. Prefixing "" turns a DBNull into "" and a
            ' Boolean into "True" or "False".
            For c = 1 To iStudentfields
                sDetails(c) = "" & dtData.Rows(0)(c)
            Next
            ' Column 5 is stored after chop_nsid, the same call used for txtNSID below, so
            ' sDetails(5) and the text box hold the same form of the value.
            sDetails(5) = chop_nsid(sDetails(5))

            ' The copy loop left "True"/"False" text in these columns; 50 to 53 and 84 to 86 are
            ' rewritten as "1" or "0". Anything other than "True", including a null that became
            ' "", gives "0", so a null in column 51 leaves sDetails(51) = "0".
            If "" & dtData.Rows(0)(50) = "True" Then
                sDetails(50) = "1"
            Else
                sDetails(50) = "0"
            End If
            If "" & dtData.Rows(0)(51) = "True" Then
                sDetails(51) = "1"
            Else
                sDetails(51) = "0"
            End If
            If "" & dtData.Rows(0)(52) = "True" Then
                sDetails(52) = "1"
            Else
                sDetails(52) = "0"
            End If
            If "" & dtData.Rows(0)(53) = "True" Then
                sDetails(53) = "1"
            Else
                sDetails(53) = "0"
            End If
            If "" & dtData.Rows(0)(84) = "True" Then
                sDetails(84) = "1"
            Else
                sDetails(84) = "0"
            End If
            If "" & dtData.Rows(0)(85) = "True" Then
                sDetails(85) = "1"
            Else
                sDetails(85) = "0"
            End If
            If "" & dtData.Rows(0)(86) = "True" Then
                sDetails(86) = "1"
            Else
                sDetails(86) = "0"
            End If
            ' Every field is read by column position, not by name, so adding, removing or
            ' reordering columns in [Students] shifts every value assigned below.
            txtFamilyname.Text = "" & dtData.Rows(0)(1)
            txtFirstnames.Text = "" & dtData.Rows(0)(2)
            txtPreferredname.Text = "" & dtData.Rows(0)(3)
            ' Built from the preferred name rather than the first names, joined to the family name
            ' by one space; an empty preferred name leaves a leading space.
            sStudentname = txtPreferredname.Text & " " & txtFamilyname.Text
            ' Read from the row rather than from sDetails(5), but passed through the same
            ' chop_nsid call so both agree.
            txtNSID.Text = chop_nsid("" & dtData.Rows(0)(5))
            txtYear.Text = "" & dtData.Rows(0)(6)
            txtClass.Text = "" & dtData.Rows(0)(7)
            cmbTeacher.Text = "" & dtData.Rows(0)(77)
            ' Both single-letter codes and full words are accepted. Any other text, including an
            ' empty or null column, shows "Unknown".
            Select Case "" & dtData.Rows(0)(8)
                Case "M", "Male"
                    cmbGender.Text = "Male"
                Case "F", "Female"
                    cmbGender.Text = "Female"
                Case Else
                    cmbGender.Text = "Unknown"
            End Select
            txtDOB.Text = "" & dtData.Rows(0)(9)
            ' An empty or null ethnicity column shows "Unknown" instead of a blank.
            If "" & dtData.Rows(0)(10) = "" Then
                cmbEthnicity.Text = "Unknown"
            Else
                cmbEthnicity.Text = "" & dtData.Rows(0)(10)
            End If
            txtAddress1.Text = "" & dtData.Rows(0)(11)
            txtAddress2.Text = "" & dtData.Rows(0)(12)
            txtAddress3.Text = "" & dtData.Rows(0)(13)
            txtAddress4.Text = "" & dtData.Rows(0)(14)
            txtPostcode.Text = "" & dtData.Rows(0)(15)
            txtHomephone.Text = "" & dtData.Rows(0)(16)
            txtCellphone.Text = "" & dtData.Rows(0)(17)
            txtEmail.Text = "" & dtData.Rows(0)(18)
            ' Comes from sDetails(95), which the copy loop fills only when iStudentfields is at
            ' least 95; otherwise the box shows whatever sDetails(95) already held.
            txtSpecEd.Text = sDetails(95)
            ' Column 4 is the same value later used to build the "School SMS ID" and "PC" image
            ' file names.
            lblSMSNumber.Text = "" & dtData.Rows(0)(4)
            txtMailto.Text = "" & dtData.Rows(0)(19)
            txtCG1Name.Text = "" & dtData.Rows(0)(20)
            txtCG1Add1.Text = "" & dtData.Rows(0)(21)
            txtCG1Add2.Text = "" & dtData.Rows(0)(22)
            txtCG1Add3.Text = "" & dtData.Rows(0)(23)
            txtCG1Add4.Text = "" & dtData.Rows(0)(24)
            txtCG1Hphone.Text = "" & dtData.Rows(0)(25)
            txtCG1Wphone.Text = "" & dtData.Rows(0)(26)
            txtCG1Cphone.Text = "" & dtData.Rows(0)(27)
            txtCG1Email.Text = "" & dtData.Rows(0)(28)
            txtCG1Medical.Text = "" & dtData.Rows(0)(87)
            cmbRelat1.Text = "" & dtData.Rows(0)(75)
            txtCG2Name.Text = "" & dtData.Rows(0)(29)
            txtCG2Add1.Text = "" & dtData.Rows(0)(30)
            txtCG2Add2.Text = "" & dtData.Rows(0)(31)
            txtCG2Add3.Text = "" & dtData.Rows(0)(32)
            txtCG2Add4.Text = "" & dtData.Rows(0)(33)
            txtCG2Hphone.Text = "" & dtData.Rows(0)(34)
            txtCG2Wphone.Text = "" & dtData.Rows(0)(35)
            txtCG2Cphone.Text = "" & dtData.Rows(0)(36)
            txtCG2Email.Text = "" & dtData.Rows(0)(37)
            txtCG2Medical.Text = "" & dtData.Rows(0)(88)
            cmbRelat2.Text = "" & dtData.Rows(0)(76)
            txtCGComments.Text = "" & dtData.Rows(0)(38)
            txtGeneralNotes.Text = "" & dtData.Rows(0)(49)
            ' Shows the raw column 40 text only until the sensitive-notes parsing below replaces
            ' it with the current user's own note.
            txtSensitive.Text = "" & dtData.Rows(0)(40)
            ' Every box is cleared first, so a box is ticked only when its column is "True".
            For Each chk As CheckBox In New CheckBox() {chkSwim50, chkConfident, chkdeep, chkTread, chkSurvive, chkSea, chkSafety, chkPanadol, chkEmergency, chkMedcosts, chkPublicity, chkMedchanges, chkSendhome}
                chk.Checked = False
            Next
            ' Columns 50 to 53 and 84 to 86 are the ones normalised in sDetails above. Columns 54
            ' to 57, 79 and 80 only set checkboxes here, and any copies in sDetails stay as
            ' "True"/"False" text.
            If "" & dtData.Rows(0)(50) = "True" Then
                chkSwim50.Checked = True
            End If
            If "" & dtData.Rows(0)(51) = "True" Then
                chkConfident.Checked = True
            End If
            If "" & dtData.Rows(0)(52) = "True" Then
                chkdeep.Checked = True
            End If
            If "" & dtData.Rows(0)(53) = "True" Then
                chkTread.Checked = True
            End If
            If "" & dtData.Rows(0)(84) = "True" Then
                chkSurvive.Checked = True
            End If
            If "" & dtData.Rows(0)(85) = "True" Then
                chkSea.Checked = True
            End If
            If "" & dtData.Rows(0)(86) = "True" Then
                chkSafety.Checked = True
            End If
            If "" & dtData.Rows(0)(54) = "True" Then
                chkPanadol.Checked = True
            End If
            If "" & dtData.Rows(0)(55) = "True" Then
                chkEmergency.Checked = True
            End If
            If "" & dtData.Rows(0)(56) = "True" Then
                chkMedcosts.Checked = True
            End If
            If "" & dtData.Rows(0)(57) = "True" Then
                chkPublicity.Checked = True
            End If

            If "" & dtData.Rows(0)(79) = "True" Then
                chkMedchanges.Checked = True
            End If
            If "" & dtData.Rows(0)(80) = "True" Then
                chkSendhome.Checked = True
            End If
            ' These routines run after the main fields are filled and while bLoading is still
            ' True; what each one shows is decided inside it.
            display_events(0, 1)
            display_medical()
            display_strengths()
            display_roles()
            display_goals()
            Dim sSensitiveName, sSenseFull As String
            ' ReDim discards all entries from any earlier load. Slots are used from index 1 up to
            ' 50: the first index 1 holds a user name and index 2 holds that user's note.
            ReDim sSensitive(2, 50)
            iSensitive = 0
            iThisense = 0
            ' Column 40 is read as entries that each end in "~" and have the form "user|note". For
            ' example, "u1|a~u2|b~" with sUsername "u2" gives iSensitive = 2, sSensitive(1,1) =
            ' "u1", sSensitive(2,2) = "b" and iThisense = 2. Text after the last "~" is never read
            ' as an entry.
            sSenseFull = "" & dtData.Rows(0)(40)
            c = InStr(sSenseFull, "~")
            Do While c > 0
                iSensitive += 1
                ' The entry is cut out before the remaining text is shortened. c is then reused
                ' for the "|" position, so the next "~" search must come after the split.
                sSensitiveName = sLeft(sSenseFull, c - 1)
                sSenseFull = sRight(sSenseFull, Len(sSenseFull) - c)
                c = InStr(sSensitiveName, "|")
                ' An entry without "|" still takes a slot and counts in iSensitive, but its name
                ' and note stay empty, so it never matches sUsername.
                If c > 0 Then
                    sSensitive(1, iSensitive) = sLeft(sSensitiveName, c - 1)
                    sSensitive(2, iSensitive) = sRight(sSensitiveName, Len(sSensitiveName) - c)
                    ' If the same user name appears more than once, the last match wins.
                    If sSensitive(1, iSensitive) = sUsername Then
                        iThisense = iSensitive
                    End If
                End If
                c = InStr(sSenseFull, "~")
            Loop
            ' When the current user has no entry, a new slot with no note is added for them. This
            ' keeps iThisense pointing at the user's own slot and makes iSensitive always include
            ' it; for example, "u1|a~" for user "u2" ends with iSensitive = 2, iThisense = 2 and
            ' an empty txtSensitive.
            If iThisense = 0 Then
                iSensitive += 1
                iThisense = iSensitive
                sSensitive(1, iThisense) = sUsername
            End If
            txtSensitive.Text = sSensitive(2, iThisense)
            ' iSensitive counts the user's own slot, so the number of other authors is iSensitive
            ' - 1. A value of 2 reads "one other person", 3 reads "2 other people", and 1 hides
            ' both the label and the view button. Entries without "|" are counted here too.
            If iSensitive = 2 Then
                Label67.Text = "N.B. There is one other person who has entered sensitive notes about " & txtPreferredname.Text
                Label67.Visible = True
                cmdViewothers.Visible = True
            ElseIf iSensitive > 2 Then
                Label67.Text = "N.B. There are " & (iSensitive - 1).ToString & " other people who have entered sensitive notes about " & txtPreferredname.Text
                Label67.Visible = True
                cmdViewothers.Visible = True
            Else
                Label67.Visible = False
                cmdViewothers.Visible = False
            End If
        End If
        dtData.Dispose()
        conn.Dispose()
        ' Character 21 of sRights equal to "1" enables cmdSensitive. Nothing here disables it, so
        ' otherwise the button keeps its previous state.
        If Mid(sRights, 21, 1) = "1" Then
            cmdSensitive.Enabled = True
        End If
        Dim sFstr, sFolderpath As String
        ' Cleared first, so the box stays empty if neither branch finds a file.
        PicPhotograph.Image = Nothing
        ' A stored path in sDetails(92) is used as it is and loaded only if Dir finds the file.
        ' The folder and format defaults are consulted only when the stored path is empty.
        sPhotograph = sDetails(92)
        If sPhotograph <> "" Then
            If Dir(sPhotograph) <> "" Then
                ' Backslashes are changed to forward slashes only for loading; the Dir check above
                ' used the unchanged path.
                PicPhotograph.Image = System.Drawing.Image.FromFile(Replace(sPhotograph, "\", "/"))
            End If
        Else
            ' A name is built only when both the PhotoDir and PhotoFormat defaults are non-empty;
            ' otherwise no photograph is looked for.
            sFolderpath = get_default("PhotoDir")
            If sFolderpath <> "" Then
                sFstr = get_default("PhotoFormat")
                If sFstr <> "" Then
                    sPhotograph = ""
                    ' The format must equal one of these labels exactly. "No fixed format" and any
                    ' unlisted value leave sPhotograph empty, so nothing is loaded. The name-based
                    ' formats read the text boxes filled earlier in this same call.
                    Select Case sFstr
                        Case "No fixed format"
                            sPhotograph = ""
                        Case "School SMS ID.jpg  e.g.  13579.jpg"
                            sPhotograph = "" & dtData.Rows(0)(4) & ".jpg"
                        Case "School SMS ID.bmp  e.g.  13579.bmp"
                            sPhotograph = "" & dtData.Rows(0)(4) & ".bmp"
                        Case "NSI.jpg e.g.  2345678.jpg"
                            sPhotograph = "" & dtData.Rows(0)(5) & ".jpg"
                        Case "NSI.bmp e.g.  2345678.bmp"
                            sPhotograph = "" & dtData.Rows(0)(5) & ".bmp"
                        Case "PC School SMS.jpg  eg  'PC34567.jpg'"
                            sPhotograph = "PC" & dtData.Rows(0)(4) & ".jpg"
                        Case "PC School SMS.bmp  eg  'PC34567.bmp'"
                            sPhotograph = "PC" & dtData.Rows(0)(4) & ".bmp"
                        Case "PCNSI.jpg  eg  'PC135798642.jpg'"
                            sPhotograph = "PC" & dtData.Rows(0)(5) & ".jpg"
                        Case "PCNSI.bmp  eg  'PC135798642.bmp'"
                            sPhotograph = "PC" & dtData.Rows(0)(5) & ".bmp"
                        Case "Firstname Surname.jpg"
                            sPhotograph = "" & txtFirstnames.Text & " " & txtFamilyname.Text & ".jpg"
                        Case "firstname surname.jpg"
                            sPhotograph = "" & LCase(txtFirstnames.Text) & " " & LCase(txtFamilyname.Text) & ".jpg"
                        Case "FirstnameSurname.jpg"
                            sPhotograph = "" & txtFirstnames.Text & txtFamilyname.Text & ".jpg"
                        Case "firstnamesurname.jpg"
                            sPhotograph = "" & LCase(txtFirstnames.Text) & LCase(txtFamilyname.Text) & ".jpg"
                        Case "Preferredname Surname.jpg"
                            sPhotograph = "" & txtPreferredname.Text & " " & txtFamilyname.Text & ".jpg"
                        Case "preferredname surname.jpg"
                            sPhotograph = "" & LCase(txtPreferredname.Text) & " " & LCase(txtFamilyname.Text) & ".jpg"
                        Case "PreferrednameSurname.jpg"
                            sPhotograph = "" & txtPreferredname.Text & txtFamilyname.Text & ".jpg"
                        Case "preferrednamesurname.jpg"
                            sPhotograph = "" & LCase(txtPreferredname.Text) & LCase(txtFamilyname.Text) & ".jpg"

                        Case "Firstname Surname.bmp"
                            sPhotograph = "" & txtFirstnames.Text & " " & txtFamilyname.Text & ".bmp"
                        Case "firstname surname.bmp"
                            sPhotograph = "" & LCase(txtFirstnames.Text) & " " & LCase(txtFamilyname.Text) & ".bmp"
                        Case "FirstnameSurname.bmp"
                            sPhotograph = "" & txtFirstnames.Text & txtFamilyname.Text & ".bmp"
                        Case "firstnamesurname.bmp"
                            sPhotograph = "" & LCase(txtFirstnames.Text) & LCase(txtFamilyname.Text) & ".bmp"
                        Case "Preferredname Surname.bmp"
                            sPhotograph = "" & txtPreferredname.Text & " " & txtFamilyname.Text & ".bmp"
                        Case "preferredname surname.bmp"
                            sPhotograph = "" & LCase(txtPreferredname.Text) & " " & LCase(txtFamilyname.Text) & ".bmp"
                        Case "PreferrednameSurname.bmp"
                            sPhotograph = "" & txtPreferredname.Text & txtFamilyname.Text & ".bmp"
                        Case "preferrednamesurname.bmp"
                            sPhotograph = "" & LCase(txtPreferredname.Text) & LCase(txtFamilyname.Text) & ".bmp"

                    End Select
                    ' Removes every apostrophe, one per pass. With format "FirstnameSurname.jpg",
                    ' first names "X" and family name "O'Y", the name "XO'Y.jpg" becomes
                    ' "XOY.jpg".
                    Do While InStr(sPhotograph, "'") > 0
                        sPhotograph = sLeft(sPhotograph, InStr(sPhotograph, "'") - 1) & sRight(sPhotograph, Len(sPhotograph) - InStr(sPhotograph, "'"))
                    Loop
                    'remove any illegal characters - e.g. ' - from filename before checking for existence
                    If sPhotograph <> "" Then
                        sPhotograph = sFolderpath & "\" & sPhotograph
                        ' Only a file that exists is shown and remembered. A derived name with no
                        ' file leaves sDetails(92) empty, so the next load derives the name again.
                        If Dir(sPhotograph) <> "" Then
                            PicPhotograph.Image = System.Drawing.Image.FromFile(Replace(sPhotograph, "\", "/"))
                            ' sDetails(92) holds the new full path before save_student receives
                            ' the record number and the bracketed column name.
                            sDetails(92) = sPhotograph
                            Dim conn3 As New WDABase
                            conn3.save_student(lStudentrec, "[Photograph]")
                            conn3.Dispose()
                        End If
                    End If
                End If
            End If
        End If
        ' Follows the same two branches and format labels as the photograph, using sDetails(93)
        ' and the SigDir and SigFormat defaults.
        picSignature.Image = Nothing
        sSignature = sDetails(93)
        If sSignature <> "" Then
            If Dir(sSignature) <> "" Then
                picSignature.Image = System.Drawing.Image.FromFile(Replace(sSignature, "\", "/"))
            End If
        Else
            sFolderpath = get_default("SigDir")
            If sFolderpath <> "" Then
                sFstr = get_default("SigFormat")
                If sFstr <> "" Then
                    sSignature = ""
                    Select Case sFstr
                        Case "No fixed format"
                            sSignature = ""
                        Case "School SMS ID.jpg  e.g.  13579.jpg"
                            sSignature = "" & dtData.Rows(0)(4) & ".jpg"
                        Case "School SMS ID.bmp  e.g.  13579.bmp"
                            sSignature = "" & dtData.Rows(0)(4) & ".bmp"
                        Case "NSI.jpg e.g.  2345678.jpg"
                            sSignature = "" & dtData.Rows(0)(5) & ".jpg"
                        Case "NSI.bmp e.g.  2345678.bmp"
                            sSignature = "" & dtData.Rows(0)(5) & ".bmp"
                        Case "PC School SMS.jpg  eg  'PC34567.jpg'"
                            sSignature = "PC" & dtData.Rows(0)(4) & ".jpg"
                        Case "PC School SMS.bmp  eg  'PC34567.bmp'"
                            sSignature = "PC" & dtData.Rows(0)(4) & ".bmp"
                        Case "PCNSI.jpg  eg  'PC135798642.jpg'"
                            sSignature = "PC" & dtData.Rows(0)(5) & ".jpg"
                        Case "PCNSI.bmp  eg  'PC135798642.bmp'"
                            sSignature = "PC" & dtData.Rows(0)(5) & ".bmp"
                        Case "Firstname Surname.jpg"
                            sSignature = "" & txtFirstnames.Text & " " & txtFamilyname.Text & ".jpg"
                        Case "firstname surname.jpg"
                            sSignature = "" & LCase(txtFirstnames.Text) & " " & LCase(txtFamilyname.Text) & ".jpg"
                        Case "FirstnameSurname.jpg"
                            sSignature = "" & txtFirstnames.Text & txtFamilyname.Text & ".jpg"
                        Case "firstnamesurname.jpg"
                            sSignature = "" & LCase(txtFirstnames.Text) & LCase(txtFamilyname.Text) & ".jpg"
                        Case "Preferredname Surname.jpg"
                            sSignature = "" & txtPreferredname.Text & " " & txtFamilyname.Text & ".jpg"
                        Case "preferredname surname.jpg"
                            sSignature = "" & LCase(txtPreferredname.Text) & " " & LCase(txtFamilyname.Text) & ".jpg"
                        Case "PreferrednameSurname.jpg"
                            sSignature = "" & txtPreferredname.Text & txtFamilyname.Text & ".jpg"
                        Case "preferrednamesurname.jpg"
                            sSignature = "" & LCase(txtPreferredname.Text) & LCase(txtFamilyname.Text) & ".jpg"

                        Case "Firstname Surname.bmp"
                            sSignature = "" & txtFirstnames.Text & " " & txtFamilyname.Text & ".bmp"
                        Case "firstname surname.bmp"
                            sSignature = "" & LCase(txtFirstnames.Text) & " " & LCase(txtFamilyname.Text) & ".bmp"
                        Case "FirstnameSurname.bmp"
                            sSignature = "" & txtFirstnames.Text & txtFamilyname.Text & ".bmp"
                        Case "firstnamesurname.bmp"
                            sSignature = "" & LCase(txtFirstnames.Text) & LCase(txtFamilyname.Text) & ".bmp"
                        Case "Preferredname Surname.bmp"
                            sSignature = "" & txtPreferredname.Text & " " & txtFamilyname.Text & ".bmp"
                        Case "preferredname surname.bmp"
                            sSignature = "" & LCase(txtPreferredname.Text) & " " & LCase(txtFamilyname.Text) & ".bmp"
                        Case "PreferrednameSurname.bmp"
                            sSignature = "" & txtPreferredname.Text & txtFamilyname.Text & ".bmp"
                        Case "preferrednamesurname.bmp"
                            sSignature = "" & LCase(txtPreferredname.Text) & LCase(txtFamilyname.Text) & ".bmp"

                    End Select
                    ' Same apostrophe removal as for the photograph name.
                    Do While InStr(sSignature, "'") > 0
                        sSignature = sLeft(sSignature, InStr(sSignature, "'") - 1) & sRight(sSignature, Len(sSignature) - InStr(sSignature, "'"))
                    Loop
                    'remove any illegal characters - e.g. ' - from filename before checking for existence
                    If sSignature <> "" Then
                        sSignature = sFolderpath & "\" & sSignature
                        If Dir(sSignature) <> "" Then
                            picSignature.Image = System.Drawing.Image.FromFile(Replace(sSignature, "\", "/"))
                            ' A derived signature path that exists goes into sDetails(93) before
                            ' save_student is called with "[Signature]".
                            sDetails(93) = sSignature
                            Dim conn4 As New WDABase
                            conn4.save_student(lStudentrec, "[Signature]")
                            conn4.Dispose()
                        End If
                    End If
                End If
            End If
        End If
        ' Follows the same logic again, using sDetails(94) and the FootDir and FootFormat
        ' defaults.
        picFootprint.Image = Nothing
        sFootprint = sDetails(94)
        If sFootprint <> "" Then
            If Dir(sFootprint) <> "" Then
                picFootprint.Image = System.Drawing.Image.FromFile(Replace(sFootprint, "\", "/"))
            End If
        Else
            sFolderpath = get_default("FootDir")
            If sFolderpath <> "" Then
                sFstr = get_default("FootFormat")
                If sFstr <> "" Then
                    sFootprint = ""
                    Select Case sFstr
                        Case "No fixed format"
                            sFootprint = ""
                        Case "School SMS ID.jpg  e.g.  13579.jpg"
                            sFootprint = "" & dtData.Rows(0)(4) & ".jpg"
                        Case "School SMS ID.bmp  e.g.  13579.bmp"
                            sFootprint = "" & dtData.Rows(0)(4) & ".bmp"
                        Case "NSI.jpg e.g.  2345678.jpg"
                            sFootprint = "" & dtData.Rows(0)(5) & ".jpg"
                        Case "NSI.bmp e.g.  2345678.bmp"
                            sFootprint = "" & dtData.Rows(0)(5) & ".bmp"
                        Case "PC School SMS.jpg  eg  'PC34567.jpg'"
                            sFootprint = "PC" & dtData.Rows(0)(4) & ".jpg"
                        Case "PC School SMS.bmp  eg  'PC34567.bmp'"
                            sFootprint = "PC" & dtData.Rows(0)(4) & ".bmp"
                        Case "PCNSI.jpg  eg  'PC135798642.jpg'"
                            sFootprint = "PC" & dtData.Rows(0)(5) & ".jpg"
                        Case "PCNSI.bmp  eg  'PC135798642.bmp'"
                            sFootprint = "PC" & dtData.Rows(0)(5) & ".bmp"
                        Case "Firstname Surname.jpg"
                            sFootprint = "" & txtFirstnames.Text & " " & txtFamilyname.Text & ".jpg"
                        Case "firstname surname.jpg"
                            sFootprint = "" & LCase(txtFirstnames.Text) & " " & LCase(txtFamilyname.Text) & ".jpg"
                        Case "FirstnameSurname.jpg"
                            sFootprint = "" & txtFirstnames.Text & txtFamilyname.Text & ".jpg"
                        Case "firstnamesurname.jpg"
                            sFootprint = "" & LCase(txtFirstnames.Text) & LCase(txtFamilyname.Text) & ".jpg"
                        Case "Preferredname Surname.jpg"
                            sFootprint = "" & txtPreferredname.Text & " " & txtFamilyname.Text & ".jpg"
                        Case "preferredname surname.jpg"
                            sFootprint = "" & LCase(txtPreferredname.Text) & " " & LCase(txtFamilyname.Text) & ".jpg"
                        Case "PreferrednameSurname.jpg"
                            sFootprint = "" & txtPreferredname.Text & txtFamilyname.Text & ".jpg"
                        Case "preferrednamesurname.jpg"
                            sFootprint = "" & LCase(txtPreferredname.Text) & LCase(txtFamilyname.Text) & ".jpg"

                        Case "Firstname Surname.bmp"
                            sFootprint = "" & txtFirstnames.Text & " " & txtFamilyname.Text & ".bmp"
                        Case "firstname surname.bmp"
                            sFootprint = "" & LCase(txtFirstnames.Text) & " " & LCase(txtFamilyname.Text) & ".bmp"
                        Case "FirstnameSurname.bmp"
                            sFootprint = "" & txtFirstnames.Text & txtFamilyname.Text & ".bmp"
                        Case "firstnamesurname.bmp"
                            sFootprint = "" & LCase(txtFirstnames.Text) & LCase(txtFamilyname.Text) & ".bmp"
                        Case "Preferredname Surname.bmp"
                            sFootprint = "" & txtPreferredname.Text & " " & txtFamilyname.Text & ".bmp"
                        Case "preferredname surname.bmp"
                            sFootprint = "" & LCase(txtPreferredname.Text) & " " & LCase(txtFamilyname.Text) & ".bmp"
                        Case "PreferrednameSurname.bmp"
                            sFootprint = "" & txtPreferredname.Text & txtFamilyname.Text & ".bmp"
                        Case "preferrednamesurname.bmp"
                            sFootprint = "" & LCase(txtPreferredname.Text) & LCase(txtFamilyname.Text) & ".bmp"

                    End Select
                    ' Same apostrophe removal as for the photograph name.
                    Do While InStr(sFootprint, "'") > 0
                        sFootprint = sLeft(sFootprint, InStr(sFootprint, "'") - 1) & sRight(sFootprint, Len(sFootprint) - InStr(sFootprint, "'"))
                    Loop
                    'remove any illegal characters - e.g. ' - from filename before checking for existence
                    If sFootprint <> "" Then
                        sFootprint = sFolderpath & "\" & sFootprint
                        If Dir(sFootprint) <> "" Then
                            picFootprint.Image = System.Drawing.Image.FromFile(Replace(sFootprint, "\", "/"))
                            ' A derived footprint path that exists goes into sDetails(94) before
                            ' save_student is called with "[Footprint]".
                            sDetails(94) = sFootprint
                            Dim conn4 As New WDABase
                            conn4.save_student(lStudentrec, "[Footprint]")
                            conn4.Dispose()
                        End If
                    End If
                End If
            End If
        End If
        ' Shown after every call, whether or not a row was found.
        cmdDelete.Visible = True
        ' Cleared only here, after all images and saves, which ends the loading period started at
        ' the top.
        bLoading = False

    End Sub

End Class

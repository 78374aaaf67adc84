' Loads one staff or organisation record into the form and writes single-field edits back to the
' database. display_staff reads the row chosen by lStaffrec into the shared sSDetails array and
' the controls, and holds bLoading True so change handlers stay quiet while it fills them. For
' each edited field, GotFocus records the starting text in sDatain. LostFocus compares against
' that text, stores the new value in its sSDetails slot, then calls save_staff with the record
' number and the bracketed column name. KeyDown handlers move focus along a fixed order: family
' name, first names, category, code, date of birth, house, address.
Imports C1.C1PrintDocument
Imports C1.Win.C1PrintPreview
Partial Public Class frmOEStaff
    Inherits System.Windows.Forms.Form

    Private Sub display_staff()

        Dim dtStaff As DataTable
        Dim i As Integer

        Dim WDABase As New WDABase
        Dim sSQLcmd As String

        Dim sCategory As String

        Dim sPicFile As String
        Dim sDir As String
        Dim sFormat As String


        ' Raising bLoading makes handlers that check it, such as the category and gender ones,
        ' ignore the control changes made below.
        bLoading = True

        'Open the database
        WDABase.OpenConnection()
        ' The Finally block disposes WDABase whether or not the query or the form filling throws.
        Try


        ' Selects the row whose ID equals lStaffrec; only the first returned row is read.
        sSQLcmd = "Select * from [Staff] WHERE [ID] = " & lStaffrec

        WDABase.SQL = sSQLcmd
        WDABase.InitialiseCommand()
        WDABase.InitialiseDataAdapter()

        dtStaff = New DataTable
        WDABase.FillDataTable(dtStaff)


        ' With no matching row, the controls keep their previous contents, though bLoading is
        ' still cleared afterwards.
        If dtStaff.Rows.Count > 0 Then


            ' Columns are read by position from Select *, so this mapping depends on the column
            ' order of the Staff table. Boolean columns become "-1" or "0" and the others keep
            ' their text. For example, i = 40 is a checkbox, 60 is text, 73 is a checkbox, 89 a
            ' checkbox, 94 a checkbox, 96 a checkbox and 97 text.
            For i = 0 To iStafffields


                If i < 37 Then
                    'Normal text fields
                    sSDetails(i) = "" & dtStaff.Rows(0)(i).ToString

                ElseIf i < 45 Then
                    'The new checkbox items
                    If ("" & dtStaff.Rows(0)(i).ToString) = "True" Then
                        ' A Boolean True column renders as "True" and becomes "-1"; False or a
                        ' null column gives "0".
                        sSDetails(i) = "-1"
                    Else
                        sSDetails(i) = "0"
                    End If

                ElseIf (i < 72) Or (i = 76) Or (i = 77) Or (i = 78) Or (i = 88) Then
                    'The new text fields
                    sSDetails(i) = "" & dtStaff.Rows(0)(i).ToString

                ElseIf (i = 90) Or (i = 91) Or (i = 92) Or (i = 93) Or (i = 95) Or (i > 96) Then
                    'The new text fields
                    sSDetails(i) = "" & dtStaff.Rows(0)(i).ToString

                Else
                    'The new checkbox items
                    If ("" & dtStaff.Rows(0)(i).ToString) = "True" Then
                        sSDetails(i) = "-1"
                    Else
                        sSDetails(i) = "0"
                    End If


                End If
            Next

            ' The record number is reloaded from column 0, so lStaffrec keeps the stored ID.
            lStaffrec = Val("" & dtStaff.Rows(0)(0).ToString)

            txtFamilyname.Text = "" & dtStaff.Rows(0)(1).ToString
            ' Column 1 fills both the staff family name and the organisation name, so either tab
            ' shows it.
            txtOrgName.Text = "" & dtStaff.Rows(0)(1).ToString


            txtFirstnames.Text = "" & dtStaff.Rows(0)(2).ToString

            sCategory = "" & dtStaff.Rows(0)(3).ToString
            ' Organisation and Contractor go to the organisation combo and clear the staff combo. Any
            ' other category goes to the staff combo and clears the organisation combo.
            If (sCategory = "Organisation") Or (sCategory = "Contractor") Then
                cmbOrgCategory.Text = sCategory
                cmbCategory.Text = ""
            Else
                cmbCategory.Text = sCategory
                cmbOrgCategory.Text = ""
            End If

            ' The update button is shown only when the staff combo holds "Staff member"; an
            ' organisation or contractor leaves that combo blank and hides the button.
            If cmbCategory.Text = "Staff member" Then
                cmdMUSACUpdate.Visible = True
            Else
                cmdMUSACUpdate.Visible = False
            End If


            ' Without first names, sStaffname is just the family name and has no leading space.
            If txtFirstnames.Text = "" Then
                sStaffname = txtFamilyname.Text
            Else
                sStaffname = txtFirstnames.Text & " " & txtFamilyname.Text
            End If

            txtCode.Text = "" & dtStaff.Rows(0)(4).ToString

            ' sCategory is reused here to hold the gender text from column 5.
            sCategory = "" & dtStaff.Rows(0)(5).ToString
            ' Any other stored gender clears both options.
            If sCategory = "Male" Then
                optMale.Checked = True
            ElseIf sCategory = "Female" Then
                optFemale.Checked = True
            Else
                optMale.Checked = False
                optFemale.Checked = False
            End If

            txtDOB.Text = "" & dtStaff.Rows(0)(6).ToString
            cmbHouse.Text = "" & dtStaff.Rows(0)(7).ToString

            txtAddress1.Text = "" & dtStaff.Rows(0)(8).ToString
            txtAddress2.Text = "" & dtStaff.Rows(0)(9).ToString
            txtAddress3.Text = "" & dtStaff.Rows(0)(10).ToString
            txtAddress4.Text = "" & dtStaff.Rows(0)(11).ToString
            txtHphone.Text = "" & dtStaff.Rows(0)(12).ToString
            txtCphone.Text = "" & dtStaff.Rows(0)(13).ToString
            txtSchoolemail.Text = "" & dtStaff.Rows(0)(14).ToString
            txtHomeemail.Text = "" & dtStaff.Rows(0)(15).ToString


            'and copy them to the organisation tab
            txtOrgAdd1.Text = "" & dtStaff.Rows(0)(8).ToString
            txtOrgAdd2.Text = "" & dtStaff.Rows(0)(9).ToString
            txtOrgAdd3.Text = "" & dtStaff.Rows(0)(10).ToString
            txtOrgAdd4.Text = "" & dtStaff.Rows(0)(11).ToString
            txtOrgBusphone.Text = "" & dtStaff.Rows(0)(12).ToString
            txtOrgCellphone.Text = "" & dtStaff.Rows(0)(13).ToString
            txtOrgEmail.Text = "" & dtStaff.Rows(0)(15).ToString

            txtEM1Name.Text = "" & dtStaff.Rows(0)(16).ToString
            txtEM1Address.Text = "" & dtStaff.Rows(0)(17).ToString
            cmbEM1Relationship.Text = "" & dtStaff.Rows(0)(18).ToString
            txtEM1Dphone.Text = "" & dtStaff.Rows(0)(19).ToString
            txtEM1Ephone.Text = "" & dtStaff.Rows(0)(20).ToString
            txtEM1Cphone.Text = "" & dtStaff.Rows(0)(21).ToString


            txtEM2Name.Text = "" & dtStaff.Rows(0)(22).ToString
            txtEM2Address.Text = "" & dtStaff.Rows(0)(23).ToString
            cmbEM2Relationship.Text = "" & dtStaff.Rows(0)(24).ToString
            txtEM2Dphone.Text = "" & dtStaff.Rows(0)(25).ToString
            txtEM2Ephone.Text = "" & dtStaff.Rows(0)(26).ToString
            txtEM2Cphone.Text = "" & dtStaff.Rows(0)(27).ToString

            ' The doctor name must be set before display_doctor runs, since that step follows
            ' immediately.
            cmbDoctors.Text = "" & dtStaff.Rows(0)(28).ToString

            'Have to display doctors details as well
            display_doctor()

            ' Columns 29 to 36 are read directly from the row rather than through sSDetails.
            txtComCard.Text = "" & dtStaff.Rows(0)(29).ToString
            txtMedicalert.Text = "" & dtStaff.Rows(0)(30).ToString


            'Standard tab
            setup_grdMedical()
            ' The medical and allergy grids are rebuilt after the text fields for this record are
            ' set.
            setup_grdAllergies()


            txtTetdate.Text = "" & dtStaff.Rows(0)(35).ToString

            ' Panadol and the three swimming boxes are cleared before being set, as are the later
            ' qualification and safety boxes.
            chkPanadol.Checked = False
            ' Index 37 falls in the checkbox range of the mapping loop, so it holds "-1" or "0"
            ' and not "True".
            If sSDetails(37) = "-1" Then
                chkPanadol.Checked = True
            End If

            ' Medications come from column 102, which the mapping loop treats as text.
            txtMedications.Text = "" & dtStaff.Rows(0)(102).ToString

            txtInjuries.Text = "" & dtStaff.Rows(0)(33).ToString

            txtDiet.Text = "" & dtStaff.Rows(0)(36).ToString
            txtGeneral.Text = "" & dtStaff.Rows(0)(32).ToString

            'events tab
            display_events(0, 1)

            'Outdoor education ability tab
            txtLicenseNo.Text = sSDetails(46)
            ' The licence, vehicle, position, faculty and department fields come from the text
            ' range 46 to 60 of sSDetails.
            txtLicenseareas.Text = sSDetails(47)
            txtLicenseissuedate.Text = sSDetails(48)
            txtLicenseexpirydate.Text = sSDetails(49)
            txtVeh1Make.Text = sSDetails(50)
            txtVeh1Model.Text = sSDetails(51)
            txtVeh1Colour.Text = sSDetails(52)
            txtVeh1Reg.Text = sSDetails(53)
            txtVeh2Make.Text = sSDetails(54)
            txtVeh2Model.Text = sSDetails(55)
            txtVeh2Colour.Text = sSDetails(56)
            txtVeh2Reg.Text = sSDetails(57)
            cmbPosition.Text = sSDetails(58)
            cmbFaculty.Text = sSDetails(59)
            txtDepartments.Text = sSDetails(60)

            ' All three swimming boxes are cleared first, so a box set by the previous record does
            ' not carry over.
            chkSwim50.Checked = False
            chkSwimtread.Checked = False
            chkSwimfloat.Checked = False
            ' Indexes 38, 41 and 42 are in the 37 to 44 checkbox range, so "-1" means checked.
            If sSDetails(38) = "-1" Then
                chkSwim50.Checked = True
            End If

            If sSDetails(41) = "-1" Then
                chkSwimtread.Checked = True
            End If

            If sSDetails(42) = "-1" Then
                chkSwimfloat.Checked = True
            End If

            ' The skills and qualifications grids are rebuilt for the current record.
            setup_grdSkills()
            setup_grdQuals()


            'Organisation details tab
            txtOrgContact.Text = sSDetails(63)
            txtOrgFax.Text = sSDetails(64)
            txtRef1Name.Text = sSDetails(65)
            txtRef1Address.Text = sSDetails(66)
            txtRef1Phone.Text = sSDetails(67)
            txtRef2Name.Text = sSDetails(68)
            txtRef2Address.Text = sSDetails(69)
            txtRef2Phone.Text = sSDetails(70)
            txtRecommended.Text = sSDetails(71)

            ' Indexes 76, 77, 78 and 88 are listed separately as text in the mapping loop, even
            ' though they sit among checkbox indexes.
            txtCrit1.Text = sSDetails(76)
            txtCrit2.Text = sSDetails(77)
            txtCrit4.Text = sSDetails(78)
            txtTransport.Text = sSDetails(88)

            chkCrit1.Checked = False
            chkCrit2.Checked = False
            chkCrit3.Checked = False
            chkCrit4.Checked = False
            chkQuals1.Checked = False
            chkQuals2.Checked = False
            chkQuals3.Checked = False
            chkSafety1.Checked = False
            chkSafety2.Checked = False
            chkSafety3.Checked = False
            chkSafety4.Checked = False
            chkSafety5.Checked = False
            chkFirstAid.Checked = False
            chkFACurrent.Checked = False
            chkTRCurrent.Checked = False
            chkLSCurrent.Checked = False

            ' Indexes 72 to 75, 79 to 87, 89, 94 and 96 fall to the loop's checkbox branch, so
            ' each holds "-1" or "0".
            If sSDetails(72) = "-1" Then
                chkCrit1.Checked = True
            End If

            If sSDetails(73) = "-1" Then
                chkCrit2.Checked = True
            End If

            If sSDetails(74) = "-1" Then
                chkCrit3.Checked = True
            End If

            If sSDetails(75) = "-1" Then
                chkCrit4.Checked = True
            End If

            If sSDetails(79) = "-1" Then
                chkQuals1.Checked = True
            End If

            If sSDetails(80) = "-1" Then
                chkQuals2.Checked = True
            End If

            If sSDetails(81) = "-1" Then
                chkQuals3.Checked = True
            End If

            If sSDetails(82) = "-1" Then
                chkSafety1.Checked = True
            End If

            If sSDetails(83) = "-1" Then
                chkSafety2.Checked = True
            End If

            If sSDetails(84) = "-1" Then
                chkSafety3.Checked = True
            End If

            If sSDetails(85) = "-1" Then
                chkSafety4.Checked = True
            End If

            If sSDetails(86) = "-1" Then
                chkSafety5.Checked = True
            End If


            If sSDetails(87) = "-1" Then
                chkFirstAid.Checked = True
            End If

            If sSDetails(89) = "-1" Then
                chkFACurrent.Checked = True
            End If
            ' Indexes 90 to 93 are text slots placed between the first aid checkbox at 89 and the
            ' tramping checkbox at 94.
            cmbFAType.Text = sSDetails(90)
            txtFAValidDate.Text = sSDetails(91)
            txtFALapsedDate.Text = sSDetails(92)
            txtFAComment.Text = sSDetails(93)


            If sSDetails(94) = "-1" Then
                chkTRCurrent.Checked = True
            End If
            txtTRComment.Text = sSDetails(95)


            If sSDetails(96) = "-1" Then
                chkLSCurrent.Checked = True
            End If
            ' Index 96 is a checkbox, and 97 to 100 are text because they are above 96.
            cmbLSType.Text = sSDetails(97)
            txtLSValidDate.Text = sSDetails(98)
            txtLSLapsedDate.Text = sSDetails(99)
            txtLSComment.Text = sSDetails(100)

            ' Index 103 is displayed as the time text.
            txtTime.Text = sSDetails(103)

            'If organisation category then show the org tab first
            If (cmbOrgCategory.Text = "Organisation") Or (cmbOrgCategory.Text = "Contractor") Then
                ' Tab 7 is the organisation tab used by the category handler too; anything else
                ' opens the basic tab.
                TabControl1.SelectedIndex = 7
                Button2.Focus()
            Else
                TabControl1.SelectedIndex = 0
            End If

            ' Drop the previous photo so this record starts with an empty picture.
            If PictureBox3.Image IsNot Nothing Then
                ' Image.FromFile keeps the file open until the image is disposed, so the old image
                ' is released before it is replaced.
                Dim oldImage As Image = PictureBox3.Image
                PictureBox3.Image = Nothing
                oldImage.Dispose()
            End If

            'Try and pick up photo
            sPhotograph = sSDetails(104)
            ' A stored photo path is used as it stands; Dir returns an empty string when no file
            ' matches, and then no picture is loaded.
            If sPhotograph <> "" Then
                sPicFile = Dir(sPhotograph)
                If sPicFile <> "" Then
                    'If file is there then load it
                    PictureBox3.Image = Image.FromFile(sPhotograph)
                End If
            Else
                ' With no stored path, a file name is built from the StaffDir and StaffFormat
                ' defaults, and both must be set.
                sDir = get_default("StaffDir")
                If sDir <> "" Then

                    sFormat = get_default("StaffFormat")
                    If sFormat <> "" Then
                        sPhotograph = ""

                        ' Each format joins the names with or without a space, optionally
                        ' lowercased, and adds .jpg or .bmp. For example, "FirstnameSurname.jpg"
                        ' with first names Ann and family name Lee gives "AnnLee.jpg". "No fixed
                        ' format" or an unknown format leaves the name empty, so no file is looked
                        ' up.
                        Select Case sFormat
                            Case "No fixed format"
                                sPhotograph = ""

                            Case "Firstname Surname.jpg"
                                sPhotograph = "" & txtFirstnames.Text & " " & txtFamilyname.Text & ".jpg"
                            Case "firstname surname.jpg"
                                sPhotograph = "" & LCase(txtFirstnames.Text) & " " & LCase(txtFamilyname.Text) & ".jpg"
                            Case "FirstnameSurname.jpg"
                                sPhotograph = "" & txtFirstnames.Text & txtFamilyname.Text & ".jpg"
                            Case "firstnamesurname.jpg"
                                sPhotograph = "" & LCase(txtFirstnames.Text) & LCase(txtFamilyname.Text) & ".jpg"
                            Case "Firstname Surname.bmp"
                                sPhotograph = "" & txtFirstnames.Text & " " & txtFamilyname.Text & ".bmp"
                            Case "firstname surname.bmp"
                                sPhotograph = "" & LCase(txtFirstnames.Text) & " " & LCase(txtFamilyname.Text) & ".bmp"
                            Case "FirstnameSurname.bmp"
                                sPhotograph = "" & txtFirstnames.Text & txtFamilyname.Text & ".bmp"
                            Case "firstnamesurname.bmp"
                                sPhotograph = "" & LCase(txtFirstnames.Text) & LCase(txtFamilyname.Text) & ".bmp"

                        End Select

                        ' Each pass removes the first apostrophe by joining the text before and
                        ' after it. For example, "X O'Y.jpg" becomes "X OY.jpg".
                        Do While InStr(sPhotograph, "'") > 0
                            sPhotograph = sLeft(sPhotograph, InStr(sPhotograph, "'") - 1) & sRight(sPhotograph, Len(sPhotograph) - InStr(sPhotograph, "'"))
                        Loop

                        If sPhotograph <> "" Then
                            sPhotograph = sDir & "\" & sPhotograph
                            sPicFile = Dir(sPhotograph)
                            If sPicFile <> "" Then
                                'If file is there then load it
                                PictureBox3.Image = Image.FromFile(sPhotograph)

                                'Commit the change to the database
                                sSDetails(104) = sPhotograph
                                Dim WDABase2 As New WDABase
                                WDABase2.save_staff(lStaffrec, "[Photograph]")
                                WDABase2.Dispose()

                            End If
                        End If

                    End If
                End If


            End If

            chkVetted.Checked = False
            ' Index 105 is above 96, so it holds the raw column text such as "True", which CBool
            ' converts. An empty slot is skipped before CBool sees it.
            If sSDetails(105) <> "" AndAlso CBool(sSDetails(105)) Then
                chkVetted.Checked = True
            End If

            txtApplication.Text = sSDetails(106)
            txtApproval.Text = sSDetails(107)
            txtExpiry.Text = sSDetails(108)

        End If

        Finally
            'Close recordset and drop database
            WDABase.Dispose()
        End Try

        ' Clearing bLoading here, after the Try block, lets the change handlers save user edits
        ' again.
        bLoading = False

        ' show_basic runs only when the basic tab was chosen, so organisation records stay on tab
        ' 7.
        If TabControl1.SelectedIndex = 0 Then
            show_basic()
        End If

    End Sub


    Private Sub txtFamilyname_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFamilyname.GotFocus

        ' The text on entry is kept so that LostFocus saves only when the value has changed.
        sDatain = txtFamilyname.Text

    End Sub

    ''' <summary>
    ''' Enter or Down moves to first names, and SuppressKeyPress stops the key from reaching the
    ''' text box.
    ''' </summary>
    Private Sub txtFamilyname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFamilyname.KeyDown

        'Test for return pressed
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            txtFirstnames.Focus()
            e.SuppressKeyPress = True
        End If

    End Sub

    Private Sub txtFamilyname_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFamilyname.LostFocus

        ' Saves only a non-blank family name that differs from the text on entry.
        If txtFamilyname.Text <> "" And Trim(txtFamilyname.Text) <> "" And txtFamilyname.Text <> sDatain Then

            sSDetails(1) = txtFamilyname.Text
            Dim WDABase As New WDABase
            ' A record number of 0 is passed to save_staff as -999.
            If lStaffrec = 0 Then
                lStaffrec = -999
            End If
            WDABase.save_staff(lStaffrec, "[Family name]")
            WDABase.Dispose()

            ' After the save, the staff list is reloaded, the heading is updated, and the
            ' navigation and delete buttons are shown.
            If txtFamilyname.Text <> sDatain Then
                load_existing_staff(0)
                lblTop.Text = "Basic Details for " & txtFirstnames.Text & " " & txtFamilyname.Text
                cmdBack.Visible = True
                cmdNext.Visible = True
                cmdDelete.Visible = True

                'Also try the MUSAC check
                If (sCMPath <> "") And (sCMPath <> "Not using MUSAC") And (bKamar = False) Then
                    cmdMUSACUpdate.Visible = True
                End If

                'Make the organisation name visible even if category known
                txtOrgName.Text = txtFamilyname.Text

            End If

        End If

    End Sub

    Private Sub txtFirstnames_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstnames.GotFocus

        ' Holds the first names on entry for the change test in LostFocus.
        sDatain = txtFirstnames.Text

    End Sub


    Private Sub txtFirstnames_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFirstnames.KeyDown

        'Test for return pressed
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            cmbCategory.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtFamilyname.Focus()
            e.SuppressKeyPress = True
        End If

    End Sub

    Private Sub txtFirstnames_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstnames.LostFocus

        ' First names are saved only when a family name exists and the new first names are
        ' non-blank and changed.
        If txtFamilyname.Text <> "" And Trim(txtFirstnames.Text) <> "" And txtFirstnames.Text <> sDatain Then

            sSDetails(2) = txtFirstnames.Text
            Dim WDABase As New WDABase
            WDABase.save_staff(lStaffrec, "[First names]")
            WDABase.Dispose()

            If txtFirstnames.Text <> sDatain Then
                load_existing_staff(0)
                lblTop.Text = "Basic Details for " & txtFirstnames.Text & " " & txtFamilyname.Text
            End If

        End If

    End Sub

    Private Sub cmbCategory_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCategory.GotFocus

        ' Holds the category on entry for the change test in LostFocus.
        sDatain = cmbCategory.Text

    End Sub

    Private Sub cmbCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbCategory.KeyDown

        'Test for return pressed
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            txtCode.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtFirstnames.Focus()
            e.SuppressKeyPress = True
        End If

    End Sub

    Private Sub cmbCategory_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCategory.LostFocus

        ' Skipped while display_staff is filling the form.
        If bLoading = False Then
            ' A changed category is saved only when a family name exists. Without a family name,
            ' the user is warned and nothing is saved.
            If Trim(txtFamilyname.Text) <> "" And cmbCategory.Text <> sDatain Then

                sSDetails(3) = cmbCategory.Text
                Dim WDABase As New WDABase
                WDABase.save_staff(lStaffrec, "[Category]")
                WDABase.Dispose()

            ElseIf Trim(txtFamilyname.Text) = "" Then
                MsgBox("No Family Name specified")
            End If

            ' The list is reloaded on any category change, even when the save was refused.
            If cmbCategory.Text <> sDatain Then
                load_existing_staff(0)
            End If

            'Is this an organisation?
            If (cmbCategory.Text = "Organisation") Or (cmbCategory.Text = "Contractor") Then
                If TabControl1.SelectedIndex = 0 Then
                    TabControl1.SelectedIndex = 7
                End If
            Else
                If TabControl1.SelectedIndex = 7 Then
                    TabControl1.SelectedIndex = 0
                End If
            End If

        End If

    End Sub


    Private Sub txtCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.GotFocus

        ' Holds the code on entry for the change test in LostFocus.
        sDatain = txtCode.Text

    End Sub


    Private Sub txtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode.KeyDown

        'Test for return pressed
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            txtDOB.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            cmbCategory.Focus()
            e.SuppressKeyPress = True
        End If

    End Sub

    Private Sub txtCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.LostFocus

        ' A blank or unchanged code is not saved. Without a family name, the typed code is cleared
        ' after the warning.
        If Trim(txtFamilyname.Text) <> "" And Trim(txtCode.Text) <> "" And txtCode.Text <> sDatain Then

            sSDetails(4) = txtCode.Text
            Dim WDABase As New WDABase
            WDABase.save_staff(lStaffrec, "[Code]")
            WDABase.Dispose()

        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtCode.Text = ""
        End If

    End Sub


    Private Sub optMale_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optMale.CheckedChanged

        ' CheckedChanged also fires when display_staff sets the options, which the bLoading test
        ' ignores.
        If bLoading = False Then

            If Trim(txtFamilyname.Text) <> "" Then

                ' Switching from Male to Female fires both handlers: this one sees Male unchecked
                ' and writes "Female", and optFemale writes "Female" too, so the same value is
                ' saved twice.
                If optMale.Checked = True Then
                    sSDetails(5) = "Male"
                Else
                    sSDetails(5) = "Female"
                End If

                Dim WDABase As New WDABase
                WDABase.save_staff(lStaffrec, "[Gender]")
                WDABase.Dispose()

            ElseIf Trim(txtFamilyname.Text) = "" Then
                MsgBox("No Family Name specified")
            End If

        End If
    End Sub

    Private Sub optFemale_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optFemale.CheckedChanged

        If bLoading = False Then

            If Trim(txtFamilyname.Text) <> "" Then

                ' This mirrors optMale_CheckedChanged; unchecking Female stores "Male".
                If optFemale.Checked = True Then
                    sSDetails(5) = "Female"
                Else
                    sSDetails(5) = "Male"
                End If

                Dim WDABase As New WDABase
                WDABase.save_staff(lStaffrec, "[Gender]")
                WDABase.Dispose()

            ElseIf Trim(txtFamilyname.Text) = "" Then
                MsgBox("No Family Name specified")
            End If

        End If
    End Sub

    Private Sub txtDOB_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDOB.GotFocus

        ' Holds the date of birth on entry for the change test in LostFocus.
        sDatain = txtDOB.Text

    End Sub


    Private Sub txtDOB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDOB.KeyDown

        'Test for return pressed
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            cmbHouse.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtCode.Focus()
            e.SuppressKeyPress = True
        End If

    End Sub

    Private Sub txtDOB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDOB.LostFocus

        ' The trimmed date is compared with the text on entry. A changed date is passed through
        ' check_date, and that result is what is shown and saved.
        If Trim(txtFamilyname.Text) <> "" And Trim(txtDOB.Text) <> sDatain Then

            txtDOB.Text = check_date(txtDOB.Text)


            sSDetails(6) = txtDOB.Text
            Dim WDABase As New WDABase
            WDABase.save_staff(lStaffrec, "[Date of Birth]")
            WDABase.Dispose()

        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            ' Without a family name, the typed date is cleared after the warning.
            txtDOB.Text = ""
        End If

    End Sub


    Private Sub cmbHouse_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHouse.GotFocus

        ' Holds the house on entry, like the other GotFocus handlers.
        sDatain = cmbHouse.Text

    End Sub


    ''' <summary>
    ''' Enter or Down moves to the first address line, and Up moves back to the date of birth.
    ''' </summary>
    Private Sub cmbHouse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbHouse.KeyDown

        'Test for return pressed
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            txtAddress1.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtDOB.Focus()
            e.SuppressKeyPress = True
        End If

    End Sub

End Class

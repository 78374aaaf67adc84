' Sets up the staff editing form when it loads and returns it to a blank state. Load lays out the
' panels and decides whether the import button shows. It then fills the staff list grid from the
' [Staff] table, fills the combo boxes from bar-separated default lists, and prepares the detail
' grids before clearing every field. clear_staff and action_this_staff share the module-level flag
' bLoading and the record pointer lStaffrec. action_this_staff always clears the form before it
' shows the record picked from column 0 of the grid, then hides the list.
Partial Public Class frmOEStaff
    Inherits System.Windows.Forms.Form

    Private Sub frmOEStaff_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SplitContainer2.SplitterDistance = 158
        Me.Panel5.Height = 25
        Me.lblTop.Text = ""
        Me.cmdImport.Visible = False
        If bKamar = True Then
            ' Dir$ returns an empty string when the file is absent, so the import button stays
            ' hidden unless the export file sits in the application folder.
            If Dir$(sApppath & "\selbetorstaff.csv") <> "" Then
                Me.cmdImport.Text = "Update staff from Kamar"
                Me.cmdImport.Visible = True
            End If
        Else
            If sCMPath <> "" Then
                Me.cmdImport.Text = "Update staff from MUSAC"
                Me.cmdImport.Visible = True
            End If
        End If
        sMainfile = sCMPath & "\staff.mdb"
        ' The database path is built in both modes, but only the non-Kamar import depends on it. A
        ' missing staff.mdb hides the button even when sCMPath is set.
        If bKamar = False And Dir$(sMainfile) = "" Then Me.cmdImport.Visible = False
        ' The staff list is loaded before the combo boxes, and the grids are set up before
        ' clear_staff. clear_staff calls setup_grdMedical and its siblings again and writes to
        ' every combo box.
        load_existing_staff()
        load_Categories()
        load_Houses()
        load_Positions()
        load_Faculties()
        load_Departments()
        load_Areas()
        load_Relationships()
        load_FA_and_LS()
        sDoctors = get_default("Doctors")
        ' The doctors list has no built-in fallback, so an empty default leaves cmbDoctors empty.
        display_doctors(sDoctors)
        setup_grdMedical()
        setup_grdAllergies()
        setup_grdSkills()
        setup_grdQuals()
        ' Rows = 1 means the grid holds only its header row, so there are no staff. The list panel
        ' shrinks to the picture width and the grid is hidden.
        If Me.grdStaff.Rows = 1 Then
            Me.Panel1.Width = Me.PictureBox1.Width
            Me.grdStaff.Visible = False
        Else
            Me.Panel1.Width = 240
            Me.grdStaff.Visible = True
        End If
        ' Placing the search button at Top 14000 puts it far below any visible area of the form.
        Me.cmdSearch.Top = 14000
        clear_staff()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Arrow
    End Sub

    Private Sub frmOEStaff_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Every resize puts the form back at the origin with the stored main size, so it cannot be
        ' moved or resized. The splitter position and panel height are reapplied as well.
        ' A maximized window keeps its bounds, as on Windows; under Mono setting them would resize
        ' it back and forth without end.
        If Me.WindowState <> FormWindowState.Maximized Then
            Me.Left = 0 : Me.Top = 0
            Me.Width = CInt(lMainsizex) : Me.Height = CInt(lMainsizey)
        End If
        Me.SplitContainer2.SplitterDistance = 158
        Me.Panel5.Height = 25
    End Sub

    ''' <summary>
    ''' The category list fills two combos from one string. cmbCategory gets each name as it is, and
    ''' cmbDisplay gets "All" followed by each name with "s" appended, so "Teacher" becomes
    ''' "Teachers" and "Coach" becomes "Coachs".
    ''' </summary>
    Sub load_Categories()
        ' bLoading is held True while the combos are rebuilt and setting cmbDisplay.Text, then
        ' reset to False.
        bLoading = True
        Dim s As String
        Dim i As Integer
        s = get_default("Categories")
        If s = "" Then s = "School staff member|Teacher|Parent|Volunteer|Coach|Contract staff member|Senior Leader|Student Teacher|Work Placement|"
        Me.cmbCategory.Items.Clear()
        Me.cmbDisplay.Items.Clear()
        Me.cmbDisplay.Items.Add("All")
        ' InStr gives the 1-based position of the first bar, and the loop stops when none is left.
        ' Text after the last bar is never added, which is why every built-in list ends with a
        ' bar.
        i = InStr(s, "|")
        Do While i > 0
            Me.cmbCategory.Items.Add(sLeft(s, i - 1))
            Me.cmbDisplay.Items.Add(sLeft(s, i - 1) & "s")
            s = sRight(s, Len(s) - i)
            i = InStr(s, "|")
        Loop
        Me.cmbDisplay.Text = "All"
        Me.cmbOrgCategory.Items.Clear()
        Me.cmbOrgCategory.Items.Add("Organisation") : Me.cmbOrgCategory.Items.Add("Contractor")
        bLoading = False
    End Sub

    Sub load_Houses()
        Dim s As String
        Dim i As Integer
        s = get_default("Houses")
        ' Houses has no fallback. When the default is empty the combo is not cleared and keeps
        ' whatever items it already had.
        If s <> "" Then
            Me.cmbHouse.Items.Clear()
            i = InStr(s, "|")
            Do While i > 0
                Me.cmbHouse.Items.Add(sLeft(s, i - 1))
                s = sRight(s, Len(s) - i)
                i = InStr(s, "|")
            Loop
        End If
    End Sub

    Sub load_Positions()
        Dim s As String
        Dim i As Integer
        s = get_default("Positions")
        If s = "" Then s = "OECoordinator|HOD Maths|"
        If s <> "" Then
            Me.cmbPosition.Items.Clear()
            i = InStr(s, "|")
            Do While i > 0
                Me.cmbPosition.Items.Add(sLeft(s, i - 1))
                s = sRight(s, Len(s) - i)
                i = InStr(s, "|")
            Loop
        End If
    End Sub

    Sub load_Faculties()
        Dim s As String
        Dim i As Integer
        s = get_default("Faculties")
        If s = "" Then s = "Physical Education|English|Mathematics|Science|"
        If s <> "" Then
            Me.cmbFaculty.Items.Clear()
            i = InStr(s, "|")
            Do While i > 0
                Me.cmbFaculty.Items.Add(sLeft(s, i - 1))
                s = sRight(s, Len(s) - i)
                i = InStr(s, "|")
            Loop
        End If
    End Sub

    Sub load_Departments()
        Dim s As String
        Dim i As Integer
        s = get_default("Departments")
        If s = "" Then s = ""
        ' With an empty Departments default the branch is skipped, so cmbDepartments keeps its
        ' existing items.
        If s <> "" Then
            Me.cmbDepartments.Items.Clear()
            i = InStr(s, "|")
            Do While i > 0
                Me.cmbDepartments.Items.Add(sLeft(s, i - 1))
                s = sRight(s, Len(s) - i)
                i = InStr(s, "|")
            Loop
        End If
    End Sub

    Sub load_Areas()
        Dim s As String
        Dim i As Integer
        s = get_default("License Areas")
        If s = "" Then s = "MA Motor Car|MB Passenger vehicle|MC Off-road passenger vehicle|MD Light Omnibus|ME Heavy Omnibus|"
        If s <> "" Then
            Me.cmbAreas.Items.Clear()
            i = InStr(s, "|")
            Do While i > 0
                Me.cmbAreas.Items.Add(sLeft(s, i - 1))
                s = sRight(s, Len(s) - i)
                i = InStr(s, "|")
            Loop
        End If
    End Sub

    Sub load_Relationships()
        Dim s As String
        Dim i As Integer
        s = get_default("Relationships")
        If s = "" Then s = "Spouse|Partner|"
        If s <> "" Then
            Me.cmbEM1Relationship.Items.Clear() : Me.cmbEM2Relationship.Items.Clear()
            i = InStr(s, "|")
            Do While i > 0
                Me.cmbEM1Relationship.Items.Add(sLeft(s, i - 1))
                Me.cmbEM2Relationship.Items.Add(sLeft(s, i - 1))
                s = sRight(s, Len(s) - i)
                i = InStr(s, "|")
            Loop
        End If
    End Sub

    Sub load_FA_and_LS()
        Dim s As String
        Dim i As Integer
        ' Both combos here are cleared before their defaults are read, unlike the other loaders,
        ' which clear only inside the non-empty branch.
        Me.cmbFAType.Items.Clear()
        s = get_default("First Aid")
        If s = "" Then s = "Workplace First Aid|Outdoor First Aid|PHEC|Ambulance Officer|"
        If s <> "" Then
            i = InStr(s, "|")
            Do While i > 0
                Me.cmbFAType.Items.Add(sLeft(s, i - 1))
                s = sRight(s, Len(s) - i)
                i = InStr(s, "|")
            Loop
        End If
        Me.cmbLSType.Items.Clear()
        s = get_default("Life Saving")
        If s = "" Then s = "Bronze(Star)|Bronze(Medallion)|Bar to Bronze Medallion|Bronze(Cross)|RLSSNZ(Instructor)|RLSSNZ(Examiner)|"
        If s <> "" Then
            i = InStr(s, "|")
            Do While i > 0
                Me.cmbLSType.Items.Add(sLeft(s, i - 1))
                s = sRight(s, Len(s) - i)
                i = InStr(s, "|")
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Each bar-separated entry is expected to contain a tilde, and only the text before the first
    ''' tilde is listed. Entries without a tilde, and empty entries between two bars, add nothing.
    ''' </summary>
    Private Sub display_doctors(ByVal sTemp As String)
        Dim i As Integer
        Dim s As String
        Me.cmbDoctors.Items.Clear()
        i = InStr(sTemp, "|")
        Do While i > 0
            s = sLeft(sTemp, i - 1)
            sTemp = sRight(sTemp, Len(sTemp) - i)
            If s <> "" Then
                i = InStr(s, "~")
                If i > 0 Then
                    Me.cmbDoctors.Items.Add(sLeft(s, i - 1))
                End If
            End If
            ' i was reused for the tilde search, so it must be recomputed from the remaining text
            ' before the loop test.
            i = InStr(sTemp, "|")
        Loop
    End Sub

    ''' <summary>
    ''' Column 0 holds the record ID and column 3 is unused; both have width 0 so they stay hidden.
    ''' action_this_staff reads the ID back from column 0.
    ''' </summary>
    Private Sub load_existing_staff(Optional ByVal iFlag As Integer = 0)
        Dim i As Integer
        With Me.grdStaff
            .Rows = 1
            .Cols = 4
            .Column(0).Width = 0
            .Column(1).Width = 100
            .Column(2).Width = 110
            .Column(3).Width = 0
            .Cell(0, 0).Text = "RecordID"
            .Cell(0, 1).Text = "Name"
            .Cell(0, 2).Text = "Category"
            .LeftCol = 0
        End With
        Dim WDAData As New WDABase
        WDAData.OpenConnection()
        If iFlag = 0 Then
            WDAData.SQL = "Select * from [Staff] order by [Family name], [First names]"
        Else
            WDAData.SQL = "Select * from [Staff] where [Changed] = 0"
        End If
        WDAData.InitialiseCommand()
        WDAData.InitialiseDataAdapter()
        Dim DTemp As New DataTable
        WDAData.FillDataTable(DTemp)
        If DTemp.Rows.Count > 0 Then
            ' One extra row is added for the header, so staff row i of the table lands in grid row
            ' i + 1.
            Me.grdStaff.Rows = DTemp.Rows.Count + 1
            For i = 0 To DTemp.Rows.Count - 1
                Me.grdStaff.Cell(i + 1, 0).Text = "" & DTemp.Rows(i).Item(0).ToString
                ' Fields are read by position from Select *, so the table's column order matters:
                ' item 1, a comma, then item 2 form the name, and item 3 is the category.
                Me.grdStaff.Cell(i + 1, 1).Text = "" & DTemp.Rows(i).Item(1).ToString & ", " & DTemp.Rows(i).Item(2).ToString
                Me.grdStaff.Cell(i + 1, 2).Text = "" & DTemp.Rows(i).Item(3).ToString
            Next
        End If
        WDAData.Dispose()
    End Sub

    Private Sub clear_staff()
        bLoading = True
        ' The details array is recreated with indices 0 to iStafffields, so no values carry over
        ' from the previous record.
        sSDetails = Nothing : ReDim sSDetails(iStafffields)
        ' -999 is the value lStaffrec keeps until action_this_staff assigns a record ID from the
        ' grid.
        lStaffrec = -999

        Me.txtFamilyname.Text = ""
        Me.txtFirstnames.Text = ""
        Me.cmbCategory.Text = ""
        Me.cmbHouse.Text = ""
        Me.txtAddress1.Text = ""
        Me.txtAddress2.Text = ""
        Me.txtAddress3.Text = ""
        Me.txtAddress4.Text = ""
        Me.txtCode.Text = ""
        Me.txtCphone.Text = ""
        Me.txtDOB.Text = ""
        Me.txtHomeemail.Text = ""
        Me.txtHphone.Text = ""
        Me.txtSchoolemail.Text = ""
        Me.optMale.Checked = False : Me.optFemale.Checked = False
        Me.txtEM1Name.Text = ""
        Me.txtEM1Address.Text = ""
        Me.cmbEM1Relationship.Text = ""
        Me.txtEM1Dphone.Text = ""
        Me.txtEM1Ephone.Text = ""
        Me.txtEM1Cphone.Text = ""
        Me.txtEM2Name.Text = ""
        Me.txtEM2Address.Text = ""
        Me.cmbEM2Relationship.Text = ""
        Me.txtEM2Dphone.Text = ""
        Me.txtEM2Ephone.Text = ""
        Me.txtEM2Cphone.Text = ""
        Me.txtLicenseNo.Text = ""
        Me.txtLicenseareas.Text = ""
        Me.txtLicenseissuedate.Text = ""
        Me.txtLicenseexpirydate.Text = ""
        Me.txtVeh1Make.Text = ""
        Me.txtVeh1Model.Text = ""
        Me.txtVeh1Colour.Text = ""
        Me.txtVeh1Reg.Text = ""
        Me.txtVeh2Make.Text = ""
        Me.txtVeh2Model.Text = ""
        Me.txtVeh2Colour.Text = ""
        Me.txtVeh2Reg.Text = ""
        Me.cmbPosition.Text = ""
        Me.cmbFaculty.Text = ""
        Me.txtDepartments.Text = ""
        Me.chkSwim50.Checked = False : Me.chkSwimtread.Checked = False : Me.chkSwimfloat.Checked = False
        Me.cmbDoctors.Text = ""
        ' cmbDoctors is blanked first so that display_doctor runs against an empty doctor
        ' selection.
        Me.display_doctor()
        Me.txtComCard.Text = ""
        Me.txtMedicalert.Text = ""
        Me.setup_grdMedical()
        Me.setup_grdAllergies()
        Me.txtTetdate.Text = "" : Me.chkPanadol.Checked = False
        Me.txtInjuries.Text = ""
        Me.txtDiet.Text = ""
        Me.txtGeneral.Text = ""
        Me.setup_grdSkills()
        Me.setup_grdQuals()
        Me.txtOrgName.Text = "" : Me.cmbOrgCategory.Text = "" : Me.txtOrgContact.Text = ""
        Me.txtOrgAdd1.Text = "" : Me.txtOrgAdd2.Text = "" : Me.txtOrgAdd3.Text = "" : Me.txtOrgAdd4.Text = ""
        Me.txtOrgBusphone.Text = "" : Me.txtOrgCellphone.Text = "" : Me.txtOrgFax.Text = "" : Me.txtOrgEmail.Text = ""
        Me.txtRef1Name.Text = "" : Me.txtRef1Address.Text = "" : Me.txtRef1Phone.Text = ""
        Me.txtRef2Name.Text = "" : Me.txtRef2Address.Text = "" : Me.txtRef2Phone.Text = ""
        Me.txtRecommended.Text = ""
        Me.chkCrit1.Checked = False : Me.chkCrit2.Checked = False : Me.chkCrit3.Checked = False : Me.chkCrit4.Checked = False
        Me.chkQuals1.Checked = False : Me.chkQuals2.Checked = False : Me.chkQuals3.Checked = False
        Me.txtCrit1.Text = "" : Me.txtCrit2.Text = "" : Me.txtCrit4.Text = ""
        Me.chkSafety1.Checked = False : Me.chkSafety2.Checked = False : Me.chkSafety3.Checked = False : Me.chkSafety4.Checked = False : Me.chkSafety5.Checked = False : Me.chkFirstAid.Checked = False
        Me.txtTransport.Text = ""

        Me.chkFACurrent.Checked = False : Me.chkTRCurrent.Checked = False : Me.chkLSCurrent.Checked = False
        Me.cmbFAType.Text = "" : Me.cmbLSType.Text = ""
        Me.txtFAValidDate.Text = "" : Me.txtFALapsedDate.Text = "" : Me.txtFAComment.Text = ""
        Me.txtTRComment.Text = ""
        Me.txtLSValidDate.Text = "" : Me.txtLSLapsedDate.Text = "" : Me.txtLSComment.Text = ""

        Me.txtTime.Text = ""

        Me.PictureBox3.Image = Nothing : sPhotograph = ""
        Me.chkVetted.Checked = False
        Me.txtApplication.Text = ""
        Me.txtApproval.Text = ""
        Me.txtExpiry.Text = ""
        bLoading = False

        ' These buttons are hidden after bLoading is cleared. action_this_staff shows them again
        ' only once a record is chosen.
        Me.cmdDelete.Visible = False
        Me.cmdBack.Visible = False : Me.cmdNext.Visible = False : Me.cmdMUSACUpdate.Visible = False
        Me.lblTop.Text = ""
    End Sub

    Private Sub action_this_staff(ByVal irow As Integer)
        ' Clearing comes first because clear_staff hides the navigation and delete buttons, which
        ' are then turned back on here.
        clear_staff()
        Me.cmdBack.Visible = True : Me.cmdNext.Visible = True : Me.cmdDelete.Visible = True
        ' The update button appears only in non-Kamar mode when the path is set and is not the
        ' literal opt-out text.
        If sCMPath <> "" And sCMPath <> "Not using MUSAC" And bKamar = False Then Me.cmdMUSACUpdate.Visible = True
        ' Val returns 0 for a blank or non-numeric cell, so clicking the header row would load
        ' record ID 0.
        lStaffrec = CInt(Val(Me.grdStaff.Cell(irow, 0).Text))
        display_staff()
        Me.Panel1.Width = Me.PictureBox1.Width
        Me.grdStaff.Visible = False
        update_top_label()
    End Sub

End Class

' Configures a form's student-goal grids, logo-size controls and photo, signature, footprint and
' staff image settings, persisting each change through get_default and save_default. Goals live in
' one stored string with three sections, each closed by Chr(241), for grdIndividual, grdWithin and
' grdWithout in that order. In a section, each record ends with "~" and each field ends with "|".
' save_goals writes that string from the grids, and display_goals parses it back; the grids' Leave
' handlers run both in turn. cmdPhotos_Click fills the image-format lists under the bSetting flag
' so that the format handlers neither save nor warn during loading.
Imports FlexCell
Imports System.Drawing.Printing

Partial Public Class frmOEConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds all three goal grids from the stored string. It peels one Chr(241)-terminated
    ''' section per grid off the front of sGlobal, then splits that section on "~" into rows and on
    ''' "|" into columns 1 to 4.
    ''' </summary>
    Private Sub display_goals()


        setup_grdgoals()
        Dim iPipe, iTilde, k, i As Integer
        Dim sGlobal, sFormField, sGrid As String

        ' With nothing stored, sample goals are shown instead; they are not saved until a grid's
        ' Leave handler calls save_goals.
        sGlobal = get_default("Student goals")
        If sGlobal = "" Then sGlobal = "e.g. To swim 1 km|Can swim 0.5km|Can swim 0.75km|~ñTo speak more in group activities|Small contributions|~ñTo be more considerate at home|Does dishes|~"

        sGrid = ""
        sFormField = ""
        setup_grdgoals()

        ' Without a separator, sGrid stays empty, so grdIndividual gets no records and the whole
        ' string passes on to the next section.
        iPipe = InStr(sGlobal, Chr(241))
        If iPipe > 0 Then
            'ignore student specific goals
            sGrid = sLeft(sGlobal, iPipe - 1)

            ' Drops the section and its separator, so the next InStr finds the second section's
            ' terminator.
            sGlobal = sRight(sGlobal, Len(sGlobal) - iPipe)
        End If

        ' Row 0 is the header that setup_grdgoals wrote, so records fill rows 1 upward and k
        ' doubles as the row index.
        With grdIndividual
            .Rows = 1
            k = 0

            ' Only text ending in "~" counts as a record; anything after the last "~" is never
            ' shown.
            iTilde = InStr(sGrid, "~")
            Do While iTilde > 0
                'a record

                k = k + 1
                ' The grid grows one row per record before its cells are written. For example, two
                ' records leave .Rows at 3.
                .Rows = k + 1
                sFormField = sLeft(sGrid, iTilde - 1)
                sGrid = sRight(sGrid, Len(sGrid) - iTilde)

                i = 0
                ' a sub field
                iPipe = InStr(sFormField, "|")
                ' Each field must end with "|", so "Read|Page 1|Page 5||~" gives four fields, the
                ' last one empty. Text after the final "|" of a record is dropped.
                Do While iPipe > 0
                    'a sub field
                    i = i + 1

                    ' A "|" or "~" typed into a cell was written into the stored string as if it
                    ' were a delimiter, so on reload it splits that cell into extra fields or
                    ' records.
                    .Cell(k, i).Text = sLeft(sFormField, iPipe - 1)
                    sFormField = sRight(sFormField, Len(sFormField) - iPipe)

                    iPipe = InStr(sFormField, "|")
                Loop


                iTilde = InStr(sGrid, "~")
            Loop

            ' Adds five blank rows for new goals. Two records give 3 + 5 = 8 rows.
            .Rows = .Rows + 5



        End With

        ' The second Chr(241) section feeds grdWithin, parsed exactly as above.
        iPipe = InStr(sGlobal, Chr(241))
        If iPipe > 0 Then
            'ignore student specific goals
            sGrid = sLeft(sGlobal, iPipe - 1)

            sGlobal = sRight(sGlobal, Len(sGlobal) - iPipe)
        End If

        With grdWithin
            .Rows = 1
            k = 0

            iTilde = InStr(sGrid, "~")
            Do While iTilde > 0
                'a record

                k = k + 1
                .Rows = k + 1
                sFormField = sLeft(sGrid, iTilde - 1)
                sGrid = sRight(sGrid, Len(sGrid) - iTilde)

                i = 0
                ' a sub field
                iPipe = InStr(sFormField, "|")
                Do While iPipe > 0
                    'a sub field
                    i = i + 1

                    .Cell(k, i).Text = sLeft(sFormField, iPipe - 1)
                    sFormField = sRight(sFormField, Len(sFormField) - iPipe)

                    iPipe = InStr(sFormField, "|")
                Loop


                iTilde = InStr(sGrid, "~")
            Loop

            .Rows = .Rows + 5
        End With

        ' After two sections are removed, the rest belongs to grdWithout. A trailing Chr(241) from
        ' save_goals is ignored, because parsing stops at the last "~".
        sGrid = sGlobal

        With grdWithout
            .Rows = 1
            k = 0

            iTilde = InStr(sGrid, "~")
            Do While iTilde > 0
                'a record

                k = k + 1
                .Rows = k + 1
                sFormField = sLeft(sGrid, iTilde - 1)
                sGrid = sRight(sGrid, Len(sGrid) - iTilde)

                i = 0
                ' a sub field
                iPipe = InStr(sFormField, "|")
                Do While iPipe > 0
                    'a sub field
                    i = i + 1

                    .Cell(k, i).Text = sLeft(sFormField, iPipe - 1)
                    sFormField = sRight(sFormField, Len(sFormField) - iPipe)

                    iPipe = InStr(sFormField, "|")
                Loop


                iTilde = InStr(sGrid, "~")
            Loop
            .Rows = .Rows + 5
        End With

    End Sub

    ''' <summary>
    ''' Resets all three grids to a header-only layout with a hidden column 0, a wide goal column
    ''' and three benchmark columns of text-box cells.
    ''' </summary>
    Private Sub setup_grdgoals()
        With grdIndividual
            ' Clears every cell, the header included, using the size the grid has before it is
            ' reshaped. The labels below are written again afterwards.
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 5
            .AllowUserSort = False

            ' A zero width hides column 0, so only columns 1 to 4 are seen or edited.
            .Column(0).Width = 0
            .Column(1).Width = 250
            .Column(2).Width = 130
            .Column(3).Width = 130
            .Column(4).Width = 130

            .Column(1).CellType = CellTypeEnum.TextBox
            .Column(2).CellType = CellTypeEnum.TextBox
            .Column(3).CellType = CellTypeEnum.TextBox
            .Column(4).CellType = CellTypeEnum.TextBox


            .Cell(0, 1).Text = "Goal"
            .Cell(0, 2).Text = "Benchmark 1"
            .Cell(0, 3).Text = "Benchmark 2"
            .Cell(0, 4).Text = "Benchmark 3"
            .BorderColor = Color.Chocolate
            .CellBorderColor = Color.Chocolate
            .CellBorderColorFixed = Color.Chocolate
            .BorderStyle = BorderStyleEnum.Fixed3D
            .BorderColor = Color.Chocolate

            ' Leaves only the header row; display_goals adds record rows and the five blank rows
            ' after this.
            .Rows = 1
        End With

        With grdWithin
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 5
            .AllowUserSort = False

            .Column(0).Width = 0
            .Column(1).Width = 250
            .Column(2).Width = 130
            .Column(3).Width = 130
            .Column(4).Width = 130

            .Column(1).CellType = CellTypeEnum.TextBox
            .Column(2).CellType = CellTypeEnum.TextBox
            .Column(3).CellType = CellTypeEnum.TextBox
            .Column(4).CellType = CellTypeEnum.TextBox


            .Cell(0, 1).Text = "Goal"
            .Cell(0, 2).Text = "Benchmark 1"
            .Cell(0, 3).Text = "Benchmark 2"
            .Cell(0, 4).Text = "Benchmark 3"
            .BorderColor = Color.Chocolate
            .CellBorderColor = Color.Chocolate
            .CellBorderColorFixed = Color.Chocolate
            .BorderStyle = BorderStyleEnum.Fixed3D
            .BorderColor = Color.Chocolate

            .Rows = 1
        End With


        With grdWithout
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 5
            .AllowUserSort = False

            .Column(0).Width = 0
            .Column(1).Width = 250
            .Column(2).Width = 130
            .Column(3).Width = 130
            .Column(4).Width = 130

            .Column(1).CellType = CellTypeEnum.TextBox
            .Column(2).CellType = CellTypeEnum.TextBox
            .Column(3).CellType = CellTypeEnum.TextBox
            .Column(4).CellType = CellTypeEnum.TextBox


            .Cell(0, 1).Text = "Goal"
            .Cell(0, 2).Text = "Benchmark 1"
            .Cell(0, 3).Text = "Benchmark 2"
            .Cell(0, 4).Text = "Benchmark 3"
            .BorderColor = Color.Chocolate
            .CellBorderColor = Color.Chocolate
            .CellBorderColorFixed = Color.Chocolate
            .BorderStyle = BorderStyleEnum.Fixed3D
            .BorderColor = Color.Chocolate

            .Rows = 1
        End With

    End Sub

    ''' <summary>
    ''' Saving before redisplaying writes the edits first. The reload then drops rows with an empty
    ''' goal, closes gaps and restores five blank rows. In the reverse order, the stored string
    ''' would overwrite the edits.
    ''' </summary>
    Private Sub grdIndividual_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdIndividual.Leave
        save_goals()
        display_goals()

    End Sub

    Private Sub grdWithin_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles grdWithin.Click
        Dim iRow As Integer
        iRow = grdWithin.MouseRow

        If iRow > 0 Then
        End If


    End Sub

    Private Sub grdWithin_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdWithin.Leave
        save_goals()
        display_goals()

    End Sub

    Private Sub grdWithout_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdWithout.Leave
        save_goals()
        display_goals()

    End Sub

    ''' <summary>
    ''' Serialises the three grids into one string under "Student goals", in the section order that
    ''' display_goals reads.
    ''' </summary>
    Private Sub save_goals()
        Dim sGlobal As String
        Dim i As Integer
        Dim sField As String
        Dim sSubfield As String

        sGlobal = ""
        sField = ""
        With grdIndividual
            For i = 1 To .Rows - 1
                ' A row with an empty goal cell is skipped entirely, even if its benchmarks hold
                ' text.
                If .Cell(i, 1).Text <> "" Then
                    ' Every field, including empty benchmarks, gets its "|", so each saved record
                    ' has exactly four fields. Goal "Swim" with benchmarks "1 km", "" and ""
                    ' becomes "Swim|1 km|||~".
                    sSubfield = .Cell(i, 1).Text & "|" & .Cell(i, 2).Text & _
                    "|" & .Cell(i, 3).Text & "|" & .Cell(i, 4).Text & "|~"
                    sField = sField & sSubfield
                End If
            Next
        End With


        ' Every section gets its terminator even when it is empty. The string therefore always
        ' holds three Chr(241) characters, and display_goals can find each grid's section by
        ' position.
        sGlobal = sGlobal & sField & Chr(241)
        sField = ""
        With grdWithin
            For i = 1 To .Rows - 1
                If .Cell(i, 1).Text <> "" Then
                    sSubfield = .Cell(i, 1).Text & "|" & .Cell(i, 2).Text & _
                    "|" & .Cell(i, 3).Text & "|" & .Cell(i, 4).Text & "|~"
                    sField = sField & sSubfield
                End If
            Next
        End With


        sGlobal = sGlobal & sField & Chr(241)
        sField = ""
        With grdWithout
            For i = 1 To .Rows - 1
                If .Cell(i, 1).Text <> "" Then
                    sSubfield = .Cell(i, 1).Text & "|" & .Cell(i, 2).Text & _
                    "|" & .Cell(i, 3).Text & "|" & .Cell(i, 4).Text & "|~"
                    sField = sField & sSubfield
                End If
            Next
        End With
        sGlobal = sGlobal & sField & Chr(241)
        save_default("Student goals", sGlobal)


    End Sub

    ''' <summary>
    ''' Picks the image for unofficial documents. The dialog starts at the stored path, and the
    ''' picture and the stored setting are kept in step.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        'logo for unofficial documents
        Dim sLogo As String

        sLogo = get_default("Doc logo unofficial")
        If sLogo <> "" Then
            ofd1.FileName = sLogo
        Else
            ofd1.FileName = ""
        End If
        ' Only .jpg files are offered.
        ofd1.Filter = "jpg files|*.jpg"
        ofd1.ShowDialog()
        ' Only the FileName property is checked, not the dialog result. A non-empty name is saved
        ' and loaded into picLogo2.
        If ofd1.FileName <> "" Then
            ' The full path is stored, as render_logo and the page read it again.
            sLogo = ofd1.FileName
            save_default("Doc logo unofficial", sLogo)

            picLogo2.Load(ofd1.FileName)
        Else
            ' An empty file name clears both the displayed logo and the stored setting.
            picLogo2.Image = Nothing
            save_default("Doc logo unofficial", "")

        End If


    End Sub

    ''' <summary>
    ''' Narrows the logo by 3 pixels, but never below 100. From 102, the width becomes 99 and is
    ''' then clamped to 100 before it is saved.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        picLogo2.Width = picLogo2.Width - 3
        If picLogo2.Width < 100 Then picLogo2.Width = 100
        save_default("Logo width unofficial", picLogo2.Width.ToString)
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' Widens the logo by 3 pixels, capped at 800; the result is saved at once.
        picLogo2.Width = picLogo2.Width + 3
        If picLogo2.Width > 800 Then picLogo2.Width = 800
        save_default("Logo width unofficial", picLogo2.Width.ToString)
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' Shortens the logo by 3 pixels, never below 40, and saves the height.
        picLogo2.Height = picLogo2.Height - 3
        If picLogo2.Height < 40 Then picLogo2.Height = 40
        save_default("Logo height unofficial", picLogo2.Height.ToString)
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Heightens the logo by 3 pixels, capped at 180. From 179, the height becomes 182 and is
        ' then stored as 180.
        picLogo2.Height = picLogo2.Height + 3
        If picLogo2.Height > 180 Then picLogo2.Height = 180
        save_default("Logo height unofficial", picLogo2.Height.ToString)
    End Sub

    ''' <summary>
    ''' Opens the image-settings tab. It loads the stored folders and rebuilds the four format
    ''' lists, then selects each list's saved entry.
    ''' </summary>
    Private Sub cmdPhotos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPhotos.Click
        Dim sSetting As String

        Clear_buttons()
        cmdPhotos.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdPhotos.ForeColor = Color.White

        ' Index 15 is the tab page that holds these image controls.
        TabConfig.SelectedIndex = 15

        sSetting = get_default("PhotoDir")

        If sSetting <> "" Then
            ' Folder boxes change only when a value is stored; otherwise they keep their current
            ' text.
            txtPhotoDir.Text = sSetting
        End If

        sSetting = get_default("SigDir")

        If sSetting <> "" Then
            txtSigdir.Text = sSetting
        End If

        sSetting = get_default("FootDir")

        If sSetting <> "" Then
            txtFootprintsdir.Text = sSetting
        End If

        sSetting = get_default("StaffDir")

        If sSetting <> "" Then
            txtStaffdir.Text = sSetting
        End If

        ' Item order matters: index 0 means no fixed format, indexes 1 to 8 are ID-based names,
        ' and index 9 onward are name-based. cmbPhotoformat_SelectedIndexChanged relies on that
        ' boundary of 8.
        With cmbPhotoformat
            .Items.Clear()
            .Items.Add("No fixed format")
            .Items.Add("School SMS ID.jpg  e.g.  13579.jpg")
            .Items.Add("School SMS ID.bmp  e.g.  13579.bmp")
            .Items.Add("NSI.jpg e.g.  2345678.jpg")
            .Items.Add("NSI.bmp e.g.  2345678.bmp")
            .Items.Add("PC School SMS ID.jpg  eg  'PC34567.jpg'")
            .Items.Add("PC School SMS ID.bmp  eg  'PC34567.bmp'")
            .Items.Add("PCNSI.jpg  eg  'PC135798642.jpg'")
            .Items.Add("PCNSI.bmp  eg  'PC135798642.bmp'")
            .Items.Add("Firstname Surname.jpg")
            .Items.Add("firstname surname.jpg")
            .Items.Add("FirstnameSurname.jpg")
            .Items.Add("firstnamesurname.jpg")
            .Items.Add("Preferredname Surname.jpg")
            .Items.Add("preferredname surname.jpg")
            .Items.Add("PreferrednameSurname.jpg")
            .Items.Add("preferrednamesurname.jpg")
            .Items.Add("Firstname Surname.bmp")
            .Items.Add("firstname surname.bmp")
            .Items.Add("FirstnameSurname.bmp")
            .Items.Add("firstnamesurname.bmp")
            .Items.Add("Preferredname Surname.bmp")
            .Items.Add("preferredname surname.bmp")
            .Items.Add("PreferrednameSurname.bmp")
            .Items.Add("preferrednamesurname.bmp")
        End With

        With cmbSignatureformat
            .Items.Clear()
            .Items.Add("No fixed format")
            .Items.Add("School SMS ID.jpg  e.g.  13579.jpg")
            .Items.Add("School SMS ID.bmp  e.g.  13579.bmp")
            .Items.Add("NSI.jpg e.g.  2345678.jpg")
            .Items.Add("NSI.bmp e.g.  2345678.bmp")
            .Items.Add("PC School SMS ID.jpg  eg  'PC34567.jpg'")
            .Items.Add("PC School SMS ID.bmp  eg  'PC34567.bmp'")
            .Items.Add("PCNSI.jpg  eg  'PC135798642.jpg'")
            .Items.Add("PCNSI.bmp  eg  'PC135798642.bmp'")
            .Items.Add("Firstname Surname.jpg")
            .Items.Add("firstname surname.jpg")
            .Items.Add("FirstnameSurname.jpg")
            .Items.Add("firstnamesurname.jpg")
            .Items.Add("Preferredname Surname.jpg")
            .Items.Add("preferredname surname.jpg")
            .Items.Add("PreferrednameSurname.jpg")
            .Items.Add("preferrednamesurname.jpg")
            .Items.Add("Firstname Surname.bmp")
            .Items.Add("firstname surname.bmp")
            .Items.Add("FirstnameSurname.bmp")
            .Items.Add("firstnamesurname.bmp")
            .Items.Add("Preferredname Surname.bmp")
            .Items.Add("preferredname surname.bmp")
            .Items.Add("PreferrednameSurname.bmp")
            .Items.Add("preferrednamesurname.bmp")
        End With

        With cmbFootformat
            .Items.Clear()
            .Items.Add("No fixed format")
            .Items.Add("School SMS ID.jpg  e.g.  13579.jpg")
            .Items.Add("School SMS ID.bmp  e.g.  13579.bmp")
            .Items.Add("NSI.jpg e.g.  2345678.jpg")
            .Items.Add("NSI.bmp e.g.  2345678.bmp")
            .Items.Add("PC School SMS ID.jpg  eg  'PC34567.jpg'")
            .Items.Add("PC School SMS ID.bmp  eg  'PC34567.bmp'")
            .Items.Add("PCNSI.jpg  eg  'PC135798642.jpg'")
            .Items.Add("PCNSI.bmp  eg  'PC135798642.bmp'")
            .Items.Add("Firstname Surname.jpg")
            .Items.Add("firstname surname.jpg")
            .Items.Add("FirstnameSurname.jpg")
            .Items.Add("firstnamesurname.jpg")
            .Items.Add("Preferredname Surname.jpg")
            .Items.Add("preferredname surname.jpg")
            .Items.Add("PreferrednameSurname.jpg")
            .Items.Add("preferrednamesurname.jpg")
            .Items.Add("Firstname Surname.bmp")
            .Items.Add("firstname surname.bmp")
            .Items.Add("FirstnameSurname.bmp")
            .Items.Add("firstnamesurname.bmp")
            .Items.Add("Preferredname Surname.bmp")
            .Items.Add("preferredname surname.bmp")
            .Items.Add("PreferrednameSurname.bmp")
            .Items.Add("preferrednamesurname.bmp")
        End With

        ' The staff list has no ID-based entries, so every index above 0 is name-based.
        With cmbStaffformat
            .Items.Clear()
            .Items.Add("No fixed format")
            .Items.Add("Firstname Surname.jpg")
            .Items.Add("firstname surname.jpg")
            .Items.Add("FirstnameSurname.jpg")
            .Items.Add("firstnamesurname.jpg")
            .Items.Add("Firstname Surname.bmp")
            .Items.Add("firstname surname.bmp")
            .Items.Add("FirstnameSurname.bmp")
            .Items.Add("firstnamesurname.bmp")
        End With

        ' While bSetting is True, the SelectedIndexChanged handlers skip their warning and their
        ' save_default call. Restoring the saved text therefore does not re-save it or show
        ' messages.
        bSetting = True
        sSetting = get_default("PhotoFormat")
        If sSetting <> "" Then cmbPhotoformat.Text = sSetting

        sSetting = get_default("SigFormat")
        If sSetting <> "" Then cmbSignatureformat.Text = sSetting

        sSetting = get_default("FootFormat")
        If sSetting <> "" Then cmbFootformat.Text = sSetting

        sSetting = get_default("StaffFormat")
        If sSetting <> "" Then cmbStaffformat.Text = sSetting

        ' Clearing the flag lets later user selections be saved.
        bSetting = False
    End Sub

    ''' <summary>
    ''' Chooses the photo folder, starting at the current text or at sApppath when the box is empty.
    ''' </summary>
    Private Sub txtPhotoDir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhotoDir.Click

        If txtPhotoDir.Text <> "" Then
            FolderBrowserDialog1.SelectedPath = txtPhotoDir.Text
        Else
            FolderBrowserDialog1.SelectedPath = sApppath
        End If
        FolderBrowserDialog1.ShowDialog()

        ' The folder is saved only if it differs from sApppath. Choosing the application folder
        ' itself therefore never saves. A cancelled dialog leaves SelectedPath as it was seeded:
        ' that is the existing text, saved again unchanged, or sApppath, which is not saved.
        If FolderBrowserDialog1.SelectedPath <> sApppath Then
            save_default("PhotoDir", FolderBrowserDialog1.SelectedPath)
            txtPhotoDir.Text = FolderBrowserDialog1.SelectedPath
        End If


    End Sub

    Private Sub txtSigdir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSigdir.Click
        If txtSigdir.Text <> "" Then
            FolderBrowserDialog1.SelectedPath = txtSigdir.Text
        Else
            FolderBrowserDialog1.SelectedPath = sApppath
        End If
        FolderBrowserDialog1.ShowDialog()

        If FolderBrowserDialog1.SelectedPath <> sApppath Then
            ' Works as the photo folder does, but stores the signature folder under "SigDir".
            save_default("SigDir", FolderBrowserDialog1.SelectedPath)
            txtSigdir.Text = FolderBrowserDialog1.SelectedPath
        End If

    End Sub

    Private Sub txtFootprintsdir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFootprintsdir.Click
        If txtFootprintsdir.Text <> "" Then
            FolderBrowserDialog1.SelectedPath = txtFootprintsdir.Text
        Else
            FolderBrowserDialog1.SelectedPath = sApppath
        End If
        FolderBrowserDialog1.ShowDialog()

        If FolderBrowserDialog1.SelectedPath <> sApppath Then
            ' Works as the photo folder does, under "FootDir".
            save_default("FootDir", FolderBrowserDialog1.SelectedPath)
            txtFootprintsdir.Text = FolderBrowserDialog1.SelectedPath
        End If

    End Sub

    Private Sub txtStaffdir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStaffdir.Click
        If txtStaffdir.Text <> "" Then
            FolderBrowserDialog1.SelectedPath = txtStaffdir.Text
        Else
            FolderBrowserDialog1.SelectedPath = sApppath
        End If
        FolderBrowserDialog1.ShowDialog()

        If FolderBrowserDialog1.SelectedPath <> sApppath Then
            ' Works as the photo folder does, under "StaffDir".
            save_default("StaffDir", FolderBrowserDialog1.SelectedPath)
            txtStaffdir.Text = FolderBrowserDialog1.SelectedPath
        End If


    End Sub

    Private Sub cmbPhotoformat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPhotoformat.SelectedIndexChanged
        If Not bSetting Then
            ' Indexes above 8 are the name-based formats, so only those selections show the
            ' apostrophe notice.
            If cmbPhotoformat.SelectedIndex > 8 Then
                MsgBox("Please note that, in determining the photograph name from the student's name, any apostrophes will be removed")
            End If

            ' The displayed item text is stored, which lets cmdPhotos_Click restore the choice by
            ' assigning the same text.
            save_default("PhotoFormat", cmbPhotoformat.Text)
        End If

    End Sub

    Private Sub cmbSignatureformat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSignatureformat.SelectedIndexChanged
        If Not bSetting Then
            ' Uses the same boundary of 8 as the photo list, because the signature list has the
            ' same order.
            If cmbSignatureformat.SelectedIndex > 8 Then
                MsgBox("Please note that, in determining the signature image name from the student's name, any apostrophes will be removed")
            End If
            save_default("SigFormat", cmbSignatureformat.Text)
        End If

    End Sub

    Private Sub cmbFootformat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFootformat.SelectedIndexChanged
        If Not bSetting Then
            ' Uses the same boundary of 8, because the footprint list repeats the photo list's
            ' order.
            If cmbFootformat.SelectedIndex > 8 Then
                MsgBox("Please note that, in determining the footprint image name from the student's name, any apostrophes will be removed")
            End If
            save_default("FootFormat", cmbFootformat.Text)
        End If

    End Sub

    Private Sub cmbStaffformat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStaffformat.SelectedIndexChanged
        If Not bSetting Then
            ' Every staff format after index 0 is built from names, so any of them shows the
            ' notice.
            If cmbStaffformat.SelectedIndex > 0 Then
                MsgBox("Please note that, in determining the photograph name from the staff member's name, any apostrophes will be removed")
            End If
            save_default("StaffFormat", cmbStaffformat.Text)
        End If

    End Sub


End Class

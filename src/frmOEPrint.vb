' Edits the document templates held one per row in grdDocs and previews them with the C1 print
' document. Selecting a row copies its columns (id, title, type, RTF body, logo file, logo
' position, width, height, official flag, orientation) into the controls. Each edit writes the
' changed value back into that grid row, load_docdetails copies the row into the shared
' sDocDetails array, and WDABase.save_document is then called with the record id and a bracketed
' list of the changed fields. Logo placement and size are redrawn by display_logo, and Timer1
' repeats size steps while a size button is held. lDocrec and iDocrow, set by a grid click or
' cmdNewdoc_Click, tell every other handler which document and row to update.
Option Strict Off
Option Explicit On
Imports C1.C1PrintDocument
Imports C1.Win.C1PrintPreview
Partial Public Class frmOEPrint
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Database id of the document being edited. It is -999 for a row created by cmdNewdoc_Click
    ''' until save_new_doc runs.
    ''' </summary>
    Dim lDocrec As Long
    ''' <summary>
    ''' Grid row of the document being edited. It is -1 while no row is chosen, and the title and
    ''' RTF handlers check for that value.
    ''' </summary>
    Dim iDocrow As Integer
    ''' <summary>
    ''' True while controls are being filled from the grid, so the option handlers neither save nor
    ''' redraw.
    ''' </summary>
    Dim bLoading As Boolean
    ''' <summary>
    ''' Document type chosen by the option buttons: 0 Event, 1 Staff, 2 Organisation, 3 Student.
    ''' </summary>
    Dim iType As Integer
    ''' <summary>
    ''' Logo alignment as stored in grid column 5: 0 left, 1 centre, any other value right.
    ''' </summary>
    Dim iLogopos As Integer
    Dim iLogowidth As Single
    Dim iLogoheight As Single
    ''' <summary>
    ''' These four flags record which logo size button is held. checktimer runs Timer1 while any of
    ''' them is set.
    ''' </summary>
    Dim bHleft As Boolean
    Dim bHright As Boolean
    Dim bVUp As Boolean
    Dim bVDown As Boolean
    ''' <summary>
    ''' Set while cpd1 has an open document, so that cmdPreview_Click adds a page instead of
    ''' starting another document.
    ''' </summary>
    Dim bDocstarted As Boolean
    Dim bOfficial As Boolean
    Dim sDocument As String
    Dim iWho As Integer
    ''' <summary>
    ''' Title as it was when txtTitle got focus. txtTitle_LostFocus compares against it to detect an
    ''' edit and to restore a locked title.
    ''' </summary>
    Dim sDatain As String

    Friend WithEvents txtLogo As System.Windows.Forms.TextBox
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents optStudent As System.Windows.Forms.RadioButton
    Friend WithEvents optStaff As System.Windows.Forms.RadioButton
    Friend WithEvents optEvent As System.Windows.Forms.RadioButton
    Friend WithEvents grdDocs As FlexCell.Grid
    Friend WithEvents optOrg As System.Windows.Forms.RadioButton
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents rtbDoc As System.Windows.Forms.RichTextBox
    Friend WithEvents ofd1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cpp1 As C1.Win.C1PrintPreview.C1PrintPreview
    Friend WithEvents c1pBtnFileSave1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnFilePrint1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents cpd1 As C1.C1PrintDocument.C1PrintDocument
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents optLandscape As System.Windows.Forms.RadioButton
    Friend WithEvents optPortrait As System.Windows.Forms.RadioButton
    Friend WithEvents optOfficial As System.Windows.Forms.RadioButton
    Friend WithEvents optLogoright As System.Windows.Forms.RadioButton
    Friend WithEvents optLogocentre As System.Windows.Forms.RadioButton
    Friend WithEvents optLogoleft As System.Windows.Forms.RadioButton

    Private Sub grdDocs_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles grdDocs.Click
        Dim iRow_Renamed As Integer
        iRow_Renamed = grdDocs.MouseRow
        ' MouseRow 0 is the header row, so clicks there, or below the rows, select nothing and
        ' leave the chosen document as it was.
        If iRow_Renamed > 0 Then
            ' bLoading stays True while the controls are filled, so the logo position
            ' CheckedChanged handlers don't save or redraw for values that only came from the
            ' grid.
            iDocrow = iRow_Renamed
            bLoading = True
            txtTitle.Enabled = True
            rtbDoc.Enabled = True
            TabControl2.SelectedIndex = 0
            lDocrec = Val(grdDocs.Cell(iRow_Renamed, 0).Text)
            txtTitle.Text = grdDocs.Cell(iRow_Renamed, 1).Text
            ' Prefixing "" turns a Nothing cell text into an empty string, which then counts as
            ' not official.
            If "" & grdDocs.Cell(iRow_Renamed, 8).Text = "True" Then
                bOfficial = True
            Else
                bOfficial = False
            End If
            ' A type text outside these four leaves iType and the type options as they were.
            Select Case grdDocs.Cell(iRow_Renamed, 2).Text
                Case "Event"
                    iType = 0
                    optEvent.Checked = True
                    load_event_fields()
                Case "Staff"
                    iType = 1
                    optStaff.Checked = True
                    load_staff_fields()
                Case "Organisation"
                    iType = 2
                    optOrg.Checked = True
                    load_organisation_fields()
                Case "Student"
                    iType = 3
                    optStudent.Checked = True
                    load_student_fields()
            End Select

            rtbDoc.Rtf = grdDocs.Cell(iRow_Renamed, 3).Text
            txtLogo.Text = grdDocs.Cell(iRow_Renamed, 4).Text
            If txtLogo.Text <> "" Then
                ' The image is loaded only if the file exists in the database folder, where
                ' txtLogo_Click keeps logos. Otherwise both picture boxes keep whatever image they
                ' had.
                If Dir(sDbasepath & "\" & txtLogo.Text) <> "" Then
                    picLogo.Load(IO.Path.Combine(sDbasepath, txtLogo.Text))
                    frmOEMain.picLogo.Load(IO.Path.Combine(sDbasepath, txtLogo.Text))
                End If
            End If
            iLogopos = Val(grdDocs.Cell(iRow_Renamed, 5).Text)
            ' Any position other than 0 or 1, including 2, selects right alignment.
            If iLogopos = 0 Then
                optLogoleft.Checked = True
            ElseIf iLogopos = 1 Then
                optLogocentre.Checked = True
            Else
                optLogoright.Checked = True
            End If

            iLogowidth = Val(grdDocs.Cell(iRow_Renamed, 6).Text)
            iLogoheight = Val(grdDocs.Cell(iRow_Renamed, 7).Text)
            ' Val gives 0 for an empty or non-numeric cell, so missing sizes fall back to 700 by
            ' 200.
            If iLogowidth = 0 Then
                iLogowidth = 700
            End If
            If iLogoheight = 0 Then
                iLogoheight = 200
            End If
            ' Column 9 holds the orientation: 0 is portrait, and any other number is landscape.
            If Val(grdDocs.Cell(iRow_Renamed, 9).Text) = 0 Then
                optPortrait.Checked = True
            Else
                optLandscape.Checked = True
            End If

            bLoading = False

        End If
    End Sub
    ''' <summary>
    ''' Writes the row chosen by iDocrow as a new record, with an empty field list. Afterwards
    ''' column 0 is set from lDocrec, replacing the "-999" placeholder.
    ''' </summary>
    Private Sub save_new_doc()
        load_docdetails()
        Dim oWDA As New WDABase
        oWDA.save_document(lDocrec, "")
        oWDA.Dispose()
        grdDocs.Cell(iDocrow, 0).Text = lDocrec.ToString
    End Sub

    Private Sub rtbDoc_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If iDocrow > -1 Then
            grdDocs.Cell(iDocrow, 3).Text = rtbDoc.Rtf
        End If
    End Sub
    Private Sub optStudent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStudent.Click
        ' The title must exist before the type is stored. The matching field list is still loaded
        ' into the form even when the save is refused.
        If bLoading Then Exit Sub
        load_student_fields()
        If txtTitle.Text = "" Then
            MsgBox("Please provide a title first")
            Exit Sub
        End If
        ' Column 2 is updated first because load_docdetails copies from the grid, not from the
        ' option buttons.
        grdDocs.Cell(iDocrow, 2).Text = "Student"
        load_docdetails()
        Dim oWDA As WDABase = New WDABase
        oWDA.save_document(lDocrec, "[Type]")
        oWDA.Dispose()

    End Sub
    Private Sub optStaff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStaff.Click
        If bLoading Then Exit Sub
        load_staff_fields()
        If txtTitle.Text = "" Then
            MsgBox("Please provide a title first")
            Exit Sub
        End If
        grdDocs.Cell(iDocrow, 2).Text = "Staff"
        load_docdetails()
        Dim oWDA As WDABase = New WDABase
        oWDA.save_document(lDocrec, "[Type]")
        oWDA.Dispose()

    End Sub
    Private Sub optOrg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optOrg.Click
        If bLoading Then Exit Sub
        load_organisation_fields()

        If txtTitle.Text = "" Then
            MsgBox("Please provide a title first")
            Exit Sub
        End If
        grdDocs.Cell(iDocrow, 2).Text = "Organisation"
        load_docdetails()
        Dim oWDA As WDABase = New WDABase
        oWDA.save_document(lDocrec, "[Type]")
        oWDA.Dispose()
    End Sub
    Private Sub optEvent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optEvent.Click
        If bLoading Then Exit Sub
        load_event_fields()

        If txtTitle.Text = "" Then
            MsgBox("Please provide a title first")
            Exit Sub
        End If
        grdDocs.Cell(iDocrow, 2).Text = "Event"
        load_docdetails()
        Dim oWDA As WDABase = New WDABase
        oWDA.save_document(lDocrec, "[Type]")
        oWDA.Dispose()
    End Sub
    ''' <summary>
    ''' Adds a grid row with default values and saves it straight away. Only one row titled "Title"
    ''' may exist, so the check refuses a second unnamed document.
    ''' </summary>
    Private Sub cmdNewdoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewdoc.Click
        Dim iRows As Integer
        txtTitle.Enabled = True
        rtbDoc.Enabled = True
        For iRows = 1 To grdDocs.Rows - 1
            If grdDocs.Cell(iRows, 1).Text = "Title" Then
                MsgBox("You must change the title of an exisitng document from 'Title' to something more meaningful before creating a new document.")
                Exit Sub
            End If
        Next
        bLoading = True
        txtTitle.Text = "Title"
        ' Logo file and size defaults come from the stored defaults for unofficial documents, with
        ' 700 by 200 used when either size is missing or zero.
        txtLogo.Text = get_default("Doc logo unofficial")
        iLogowidth = Val(get_default("Logo width unofficial"))
        iLogoheight = Val(get_default("Logo height unofficial"))
        If iLogowidth = 0 Then
            iLogowidth = 700
        End If
        If iLogoheight = 0 Then
            iLogoheight = 200
        End If

        optEvent.Checked = True
        iType = 0
        load_event_fields()
        optStudent.Checked = False
        optStaff.Checked = False
        optOrg.Checked = False
        iDocrow = -1
        ' -999 marks a record with no database id yet. Column 0 of the new row carries the same
        ' value until save_new_doc puts the new record's id there.
        lDocrec = -999
        iLogopos = 0
        rtbDoc.Text = ""
        ' The new row is filled in the same column order that grdDocs_Click reads, so selecting it
        ' later restores these defaults.
        With grdDocs
            .Rows = .Rows + 1
            iDocrow = .Rows - 1
            .Cell(.Rows - 1, 0).Text = "-999"
            .Cell(.Rows - 1, 1).Text = "Title"
            .Cell(.Rows - 1, 2).Text = "Event"
            .Cell(.Rows - 1, 3).Text = ""
            .Cell(.Rows - 1, 4).Text = txtLogo.Text
            .Cell(.Rows - 1, 5).Text = "0"
            .Cell(.Rows - 1, 6).Text = iLogowidth.ToString
            .Cell(.Rows - 1, 7).Text = iLogoheight.ToString
            .Cell(.Rows - 1, 8).Text = "False"
            .Cell(.Rows - 1, 9).Text = "0"
        End With
        optLogoleft.Checked = True
        bLoading = False
        ' Runs after bLoading is cleared and iDocrow points at the new row, because
        ' load_docdetails copies that row.
        save_new_doc()
        txtTitle.Focus()

    End Sub

    ''' <summary>
    ''' Builds sDocDetails straight from the controls rather than from the grid row, then renders
    ''' the document into cpd1 through OEPrints.generate_document_main.
    ''' </summary>
    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        If txtTitle.Text = "" Then
            MsgBox("Please provide a title first")
            Exit Sub
        End If

        TabControl2.SelectedIndex = 1
        TabControl5.SelectedIndex = 2
        ' Id 0 is used here instead of lDocrec, and logo position and size are fixed at 0, 600 and
        ' 200 in the array.
        sDocDetails(0) = 0

        sDocDetails(1) = txtTitle.Text
        ' The first checked type option wins. If none is checked, element 2 keeps whatever value
        ' it held before.
        If optEvent.Checked = True Then
            sDocDetails(2) = "Event"
        ElseIf optStudent.Checked = True Then
            sDocDetails(2) = "Student"
        ElseIf optStaff.Checked = True Then
            sDocDetails(2) = "Staff"
        ElseIf optOrg.Checked = True Then
            sDocDetails(2) = "Organisation"
        End If

        sDocDetails(3) = rtbDoc.Rtf
        sDocDetails(4) = txtLogo.Text
        sDocDetails(5) = "0"
        sDocDetails(6) = "600"
        sDocDetails(7) = "200"

        If optPortrait.Checked = True Then
            sDocDetails(9) = "0"
        Else
            sDocDetails(9) = "1"
        End If
        If optOfficial.Checked Then
            sDocDetails(8) = "1"
        Else
            sDocDetails(8) = "0"
        End If

        ' setup_doc1 runs before StartDoc only when no document is open. Otherwise the output goes
        ' onto a new page of the open document.
        If bDocstarted = False Then
            bDocstarted = True
            setup_doc1()
            cpd1.StartDoc()
        Else
            cpd1.NewPage()
        End If
        Dim bContd As Boolean = False
        sDocument = ""
        Dim lTrustID As Long = 0


        ' The RTF body is copied into both rich text boxes on frmOEMain before the document is
        ' generated.
        frmOEMain.rtb1.Rtf = rtbDoc.Rtf
        frmOEMain.rtb2.Rtf = rtbDoc.Rtf
        OEPrints.generate_document_main(cpd1, 0, lTrustID, bOfficial, txtLogo.Text, sDocument, System.Windows.Forms.Orientation.Horizontal, iWho, iLogopos, iLogowidth, iLogoheight)
        ' Closing the document clears bDocstarted, so the next preview starts a new document. The
        ' print and save buttons are disabled afterwards.
        cpd1.EndDoc()
        bDocstarted = False
        c1pBtnFilePrint1.Enabled = False
        c1pBtnFilePrint2.Enabled = False
        c1pBtnFileSave1.Enabled = False
        c1pBtnFileSave2.Enabled = False


    End Sub

    Private Sub txtTitle_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTitle.GotFocus
        sDatain = txtTitle.Text
    End Sub
    Private Sub txtTitle_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTitle.LostFocus
        ' The title is locked only when the old title has "." as its third character and the
        ' document is marked official. Padding with three spaces makes Mid$ return a space for
        ' titles shorter than three characters, so they never match. With no document chosen
        ' there is nothing to save the title to.
        If txtTitle.Text <> sDatain And Mid$((sDatain & "   "), 3, 1) = "." And optOfficial.Checked = True Then
            MsgBox("You may not change the title of official documents")
            txtTitle.Text = sDatain
        ElseIf iDocrow > -1 Then
            grdDocs.Cell(iDocrow, 1).Text = txtTitle.Text
            load_docdetails()
            Dim oWDA As WDABase = New WDABase
            oWDA.save_document(lDocrec, "[Title]")
            oWDA.Dispose()
            If bLoading = False Then
                If iDocrow > -1 Then
                    grdDocs.Cell(iDocrow, 1).Text = txtTitle.Text
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies columns 1 to 9 of row iDocrow into sDocDetails, with lDocrec as element 0. iDocrow
    ''' must point at a grid row. Element 8 is taken from optOfficial as "1" or "0", even though the
    ''' grid holds "True" or "False".
    ''' </summary>
    Private Sub load_docdetails()
        Dim i As Integer
        sDocDetails(0) = lDocrec.ToString
        For i = 1 To 9
            sDocDetails(i) = grdDocs.Cell(iDocrow, i).Text
        Next
        If optOfficial.Checked Then
            sDocDetails(8) = "1"
        Else
            sDocDetails(8) = "0"
        End If
    End Sub

    Private Sub txtTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTitle.TextChanged

    End Sub

    ''' <summary>
    ''' Lets the user pick a logo file from the database folder, stores its bare name and default
    ''' size, saves the logo fields and redraws the logo.
    ''' </summary>
    Private Sub txtLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLogo.Click
        Dim j As Integer
        If txtTitle.Text = "" Then
            MsgBox("Please give your document a name before attaching a logo")
            Exit Sub
        End If
        ' Page units and 10-unit left and top margins are set on cpd1 before the logo is drawn.
        cpd1.DefaultUnit = CType(4, C1.C1PrintDocument.UnitTypeEnum)
        cpd1.PageSettings.Margins.Left = 10
        cpd1.PageSettings.Margins.Top = 10
        cpp1.C1PreviewNavigationBar.Visible = False 'useful if two of these previews are loaded. 
        Dim sLogoname As String = ""
        ' Size and position are reset to their defaults before the dialog opens, so they apply
        ' even when no new file is chosen.
        iLogowidth = 700
        iLogoheight = 200
        iLogopos = 0
        ofd1.InitialDirectory = sDbasepath
        ofd1.ShowDialog()
        sLogoname = ofd1.FileName
        ' Only the bare file name is kept, cut at either path separator. The file must also exist
        ' in the database folder, otherwise the selection is dropped.
        j = Math.Max(InStrRev(sLogoname, "\"), InStrRev(sLogoname, "/"))
        If j > 0 Then
            sLogoname = sRight(sLogoname, Len(sLogoname) - j)
            If Dir(sDbasepath & "\" & sLogoname) = "" Then
                MsgBox("The selected logo must be in the same directory as the database")
                sLogoname = ""
            End If
        End If
        ' A name left as "OpenFileDialog1" is treated as no selection.
        If sLogoname <> "" And sLogoname <> "OpenFileDialog1" Then
            txtLogo.Text = sLogoname
            ' The picture boxes, the grid and the database are updated only outside loading.
            ' Position is stored as 0 (left).
            If bLoading = False Then
                iLogowidth = 700
                iLogoheight = 200
                picLogo.Load(IO.Path.Combine(sDbasepath, txtLogo.Text))
                frmOEMain.picLogo.Load(IO.Path.Combine(sDbasepath, txtLogo.Text))
                grdDocs.Cell(iDocrow, 4).Text = txtLogo.Text
                grdDocs.Cell(iDocrow, 5).Text = "0"
                grdDocs.Cell(iDocrow, 6).Text = iLogowidth.ToString
                grdDocs.Cell(iDocrow, 7).Text = iLogoheight.ToString
                load_docdetails()
                Dim oWDA As WDABase = New WDABase
                oWDA.save_document(lDocrec, "[Logo],[Position],[Width],[Height]")
                oWDA.Dispose()
                TabControl2.SelectedIndex = 1
                display_logo()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Renders only the logo into a fresh cpd1 document, at the stored width and height, placed
    ''' according to iLogopos. Any exception while rendering is discarded, so callers carry on.
    ''' </summary>
    Private Sub display_logo()
        Dim iRenderhorgin As Integer
        Dim rdiLogo As New RenderImage(cpd1)
        ' Stretching both ways makes the image fill the full width by height box instead of
        ' keeping its own proportions.
        rdiLogo.Style.ImageAlign.StretchHorz = True
        rdiLogo.Style.ImageAlign.StretchVert = True
        ' Pending window messages are processed first, so earlier control and grid changes are
        ' painted before rendering.
        System.Windows.Forms.Application.DoEvents()

        Try

            setup_doc1()
            cpd1.StartDoc()
            If iLogopos = 0 Then
                cpd1.RenderDirectImage("5", cpd1.PageSettings.Margins.Top, picLogo.Image, iLogowidth, iLogoheight, rdiLogo.Style)
            ElseIf iLogopos = 1 Then
                ' Centred: half the spare paper width, less 15. With paper width 850 and logo
                ' width 700 this gives (850 - 700) / 2 - 15 = 60. The Single result is rounded
                ' when it is stored in the Integer.
                iRenderhorgin = (cpd1.PageSettings.PaperSize.Width - iLogowidth) / 2 - 15
                ' A logo wider than the paper gives a negative origin. For example, 900 on 850
                ' gives -40, which is clamped to 5.
                If iRenderhorgin < 5 Then iRenderhorgin = 5
                cpd1.RenderDirectImage(iRenderhorgin.ToString, cpd1.PageSettings.Margins.Top, picLogo.Image, iLogowidth, iLogoheight, rdiLogo.Style)
            Else
                ' Right-aligned: paper width less the right margin, the logo width and 35. For
                ' example, 850 - 10 - 700 - 35 = 105.
                iRenderhorgin = cpd1.PageSettings.PaperSize.Width - cpd1.PageSettings.Margins.Right - iLogowidth - 35
                If iRenderhorgin < 5 Then iRenderhorgin = 5
                cpd1.RenderDirectImage(iRenderhorgin.ToString, cpd1.PageSettings.Margins.Top, picLogo.Image, iLogowidth, iLogoheight, rdiLogo.Style)
            End If
            cpd1.EndDoc()
        Catch
            'Do nothing
        End Try

    End Sub
    ''' <summary>
    ''' Runs Timer1 while any size button is held and stops it otherwise. The MouseDown handlers and
    ''' Timer1_Tick call it after each step.
    ''' </summary>
    Private Sub checktimer()
        If bHleft Or bHright Or bVDown Or bVUp Then
            Timer1.Enabled = True
        Else
            Timer1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Repeats one size step per tick for the held button, checking the flags in a fixed order so
    ''' that only one direction changes per tick. The grid cell is updated and the logo redrawn, but
    ''' nothing is saved until MouseUp.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If bHleft Then
            iLogowidth = iLogowidth - 3
            ' Width is held between 20 and 900. For example, 22 - 3 = 19 is raised to 20.
            If iLogowidth < 20 Then
                iLogowidth = 20
            End If
            grdDocs.Cell(iDocrow, 6).Text = iLogowidth.ToString
        ElseIf bHright Then
            iLogowidth = iLogowidth + 3
            If iLogowidth > 900 Then
                iLogowidth = 900
            End If
            grdDocs.Cell(iDocrow, 6).Text = iLogowidth.ToString
        ElseIf bVUp Then
            ' Height is held between 1 and 500, and it beeps when a limit is reached.
            iLogoheight = iLogoheight + 2
            If iLogoheight > 500 Then
                iLogoheight = 500
                Beep()
            End If
            grdDocs.Cell(iDocrow, 7).Text = iLogoheight.ToString
        ElseIf bVDown Then
            iLogoheight = iLogoheight - 2
            If iLogoheight < 1 Then
                iLogoheight = 1
                Beep()
            End If
            grdDocs.Cell(iDocrow, 7).Text = iLogoheight.ToString
        End If
        display_logo()
        checktimer()

    End Sub

    ''' <summary>
    ''' Applies one width step at once on press, then lets Timer1 repeat it. The matching MouseUp
    ''' saves only the width.
    ''' </summary>
    Private Sub Button1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseDown
        bHleft = True
        iLogowidth = iLogowidth - 3
        If iLogowidth < 20 Then
            iLogowidth = 20
            Beep()
        End If
        Label4.Text = Format$(iLogowidth, "###")
        grdDocs.Cell(iDocrow, 6).Text = iLogowidth.ToString
        display_logo()
        checktimer()
    End Sub

    ''' <summary>
    ''' Releasing clears the flag, refreshes the label and grid cell, saves the width field and
    ''' stops the timer.
    ''' </summary>
    Private Sub Button1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseUp
        bHleft = False
        Label4.Text = Format$(iLogowidth, "###")
        grdDocs.Cell(iDocrow, 6).Text = iLogowidth.ToString
        load_docdetails()
        Dim oWDA As WDABase = New WDABase
        oWDA.save_document(lDocrec, "[Width]")
        oWDA.Dispose()

        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Same pattern as Button1, widening by 3 up to 900.
    ''' </summary>
    Private Sub Button4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button4.MouseDown
        bHright = True
        iLogowidth = iLogowidth + 3
        If iLogowidth > 900 Then
            iLogowidth = 900
            Beep()
        End If
        Label4.Text = Format$(iLogowidth, "###")
        grdDocs.Cell(iDocrow, 6).Text = iLogowidth.ToString
        display_logo()
        checktimer()
    End Sub

    Private Sub Button4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button4.MouseUp
        bHright = False
        Label4.Text = Format$(iLogowidth, "###")
        grdDocs.Cell(iDocrow, 6).Text = iLogowidth.ToString
        load_docdetails()
        Dim oWDA As WDABase = New WDABase
        oWDA.save_document(lDocrec, "[Width]")
        oWDA.Dispose()
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Same pattern for height: taller by 2 up to 500, saved as [Height] on release.
    ''' </summary>
    Private Sub Button2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseDown
        bVUp = True
        iLogoheight = iLogoheight + 2
        If iLogoheight > 500 Then
            iLogoheight = 500
            Beep()
        End If
        Label8.Text = Format$(iLogoheight, "###")
        grdDocs.Cell(iDocrow, 7).Text = iLogoheight.ToString
        display_logo()
        checktimer()
    End Sub

    Private Sub Button2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseUp
        bVUp = False
        Label8.Text = Format$(iLogoheight, "###")
        grdDocs.Cell(iDocrow, 7).Text = iLogoheight.ToString
        load_docdetails()
        Dim oWDA As WDABase = New WDABase
        oWDA.save_document(lDocrec, "[Height]")
        oWDA.Dispose()
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Shorter by 2, down to a minimum of 1.
    ''' </summary>
    Private Sub Button3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button3.MouseDown
        bVDown = True
        iLogoheight = iLogoheight - 2
        If iLogoheight < 1 Then
            iLogoheight = 1
            Beep()
        End If
        Label8.Text = Format$(iLogoheight, "###")
        grdDocs.Cell(iDocrow, 7).Text = iLogoheight.ToString
        display_logo()
        checktimer()
    End Sub

    Private Sub Button3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button3.MouseUp
        bVDown = False
        Label8.Text = Format$(iLogoheight, "###")
        grdDocs.Cell(iDocrow, 7).Text = iLogoheight.ToString
        load_docdetails()
        Dim oWDA As WDABase = New WDABase
        oWDA.save_document(lDocrec, "[Height]")
        oWDA.Dispose()
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Removes the logo. Position goes to 0, width and height to 1, and column 9 to "0" (portrait),
    ''' and all five fields are saved together.
    ''' </summary>
    Private Sub cmdNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNone.Click
        txtLogo.Text = ""
        grdDocs.Cell(iDocrow, 4).Text = txtLogo.Text
        grdDocs.Cell(iDocrow, 5).Text = "0"
        grdDocs.Cell(iDocrow, 6).Text = "1"
        grdDocs.Cell(iDocrow, 7).Text = "1"
        grdDocs.Cell(iDocrow, 9).Text = "0"
        load_docdetails()
        Dim oWDA As WDABase = New WDABase
        oWDA.save_document(lDocrec, "[Logo],[Position],[Width],[Height],[Format]")
        oWDA.Dispose()
        display_logo()


    End Sub

    ''' <summary>
    ''' CheckedChanged also fires for the option being unchecked. Acting only on the one becoming
    ''' checked gives a single save and redraw per change.
    ''' </summary>
    Private Sub optLogoleft_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLogoleft.CheckedChanged
        If bLoading = False And optLogoleft.Checked = True Then
            iLogopos = 0
            grdDocs.Cell(iDocrow, 5).Text = "0"
            load_docdetails()
            Dim oWDA As WDABase = New WDABase
            oWDA.save_document(lDocrec, "[Position]")
            oWDA.Dispose()
            display_logo()

        End If
    End Sub

    ''' <summary>
    ''' Same as the left option, storing position 1 (centre).
    ''' </summary>
    Private Sub optLogocentre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLogocentre.CheckedChanged
        If bLoading = False And optLogocentre.Checked = True Then
            iLogopos = 1
            grdDocs.Cell(iDocrow, 5).Text = "1"
            load_docdetails()
            Dim oWDA As WDABase = New WDABase
            oWDA.save_document(lDocrec, "[Position]")
            oWDA.Dispose()
            display_logo()

        End If

    End Sub

    ''' <summary>
    ''' Same as the left option, storing position 2 (right).
    ''' </summary>
    Private Sub optLogoright_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLogoright.CheckedChanged
        If bLoading = False And optLogoright.Checked = True Then
            iLogopos = 2
            grdDocs.Cell(iDocrow, 5).Text = "2"
            load_docdetails()
            Dim oWDA As WDABase = New WDABase
            oWDA.save_document(lDocrec, "[Position]")
            oWDA.Dispose()
            display_logo()

        End If

    End Sub

    ''' <summary>
    ''' Switches both tab controls to the logo preview and redraws it with the current settings.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        TabControl2.SelectedIndex = 1
        TabControl5.SelectedIndex = 1
        display_logo()
    End Sub
End Class

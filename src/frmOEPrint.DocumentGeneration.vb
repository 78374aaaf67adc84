' Lets a user build a document template and print it, with a picker for documents, people and
' events. Clicking a row in grdData or grdTables puts a "{Spec.col(code)}" or "{Spec.table(code)}"
' token at the caret in rtbDoc. Every such edit, and every Leave of rtbDoc, copies the RTF into
' grdDocs row iDocrow and saves it for record lDocrec. lstDocs_Click loads a stored document, its
' logo settings and its type, and lays out the people grid to match. generate_document renders
' into cpd1: first the logo from sDocDetails, then each piece that SplitandMerge leaves in
' sRTFs(1..iRtfcount).
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Windows.Forms
Imports C1.C1PrintDocument

Partial Public Class frmOEPrint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Logo file name from column 4 of the loaded document record; lstDocs_Click sets it together
    ''' with txtLogo.
    ''' </summary>
    Private sLogoname As String
    ''' <summary>
    ''' True only while cmdPrint_Click sets the official/unofficial radio buttons from the stored
    ''' default, and False again before that handler ends.
    ''' </summary>
    Private bSetting As Boolean
    ''' <summary>
    ''' Comes from column 9 of the record via Val, so an empty or non-numeric value gives 0, and any
    ''' value other than 0 selects landscape.
    ''' </summary>
    Private iFormat As Integer ' 0=Portrait, 1=Landscape
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents optUnofficial1 As System.Windows.Forms.RadioButton
    Friend WithEvents optOfficial1 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Both grids are rebuilt the same way: column 0 is hidden and holds the code that goes into
    ''' the token, column 1 shows the label, and row 0 is a zero-height header, so data starts at
    ''' row 1 and the click handlers ignore row 0.
    ''' </summary>
    Private Sub load_student_fields()


        ' Load the field names grid
        With grdData
            ' Clears every cell of the old size before the grid is reshaped, so text from an
            ' earlier load cannot stay behind in rows that are kept.
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 2
            ' The code column gets zero width rather than being removed, because the click
            ' handlers still read the code from it.
            .Column(0).Width = 0
            .ExtendLastCol = True
            ' The grid shrinks to the lone header row before it grows to its full size, so any
            ' rows from an earlier call are dropped.
            .Rows = 1
            .Row(0).Height = 0

            ' One header row plus 86 entries; every .Cell row index below must stay under this
            ' count, so a new entry needs this number raised.
            .Rows = 87

            ' Rows are in display order, not code order: for example row 8, "Form Teacher",
            ' carries 377 between 307 and 308. Only the column 0 code reaches the token.
            .Cell(1, 1).Text = "Family name"
            .Cell(1, 0).Text = "301"
            .Cell(2, 1).Text = "First names"
            .Cell(2, 0).Text = "302"
            .Cell(3, 1).Text = "Preferred name"
            .Cell(3, 0).Text = "303"
            .Cell(4, 1).Text = "SMS Number"
            .Cell(4, 0).Text = "304"
            .Cell(5, 1).Text = "NSID"
            .Cell(5, 0).Text = "305"
            .Cell(6, 1).Text = "Yearlevel"
            .Cell(6, 0).Text = "306"
            .Cell(7, 1).Text = "Class"
            .Cell(7, 0).Text = "307"
            .Cell(8, 1).Text = "Form Teacher"
            .Cell(8, 0).Text = "377"
            .Cell(9, 1).Text = "Gender"
            .Cell(9, 0).Text = "308"
            .Cell(10, 1).Text = "Date of Birth"
            .Cell(10, 0).Text = "309"
            .Cell(11, 1).Text = "Age"
            .Cell(11, 0).Text = "391"
            .Cell(12, 1).Text = "Ethnicity"
            .Cell(12, 0).Text = "310"
            .Cell(13, 1).Text = "Address1"
            .Cell(13, 0).Text = "311"
            .Cell(14, 1).Text = "Address2"
            .Cell(14, 0).Text = "312"
            .Cell(15, 1).Text = "Address3"
            .Cell(15, 0).Text = "313"
            .Cell(16, 1).Text = "Address4"
            .Cell(16, 0).Text = "314"
            .Cell(17, 1).Text = "Postcode"
            .Cell(17, 0).Text = "315"
            .Cell(18, 1).Text = "Home phone"
            .Cell(18, 0).Text = "316"
            .Cell(19, 1).Text = "Cell phone"
            .Cell(19, 0).Text = "317"
            .Cell(20, 1).Text = "Email"
            .Cell(20, 0).Text = "318"
            .Cell(21, 1).Text = "Caregiver Mailto"
            .Cell(21, 0).Text = "319"
            .Cell(22, 1).Text = "Caregiver1 Name"
            .Cell(22, 0).Text = "320"
            .Cell(23, 1).Text = "Caregiver1 Address1"
            .Cell(23, 0).Text = "321"
            .Cell(24, 1).Text = "Caregiver1 Address2"
            .Cell(24, 0).Text = "322"
            .Cell(25, 1).Text = "Caregiver1 Address3"
            .Cell(25, 0).Text = "323"
            .Cell(26, 1).Text = "Caregiver1 Address4"
            .Cell(26, 0).Text = "324"
            .Cell(27, 1).Text = "Caregiver1 Relationship"
            .Cell(27, 0).Text = "375"
            .Cell(28, 1).Text = "Caregiver1 Home Phone"
            .Cell(28, 0).Text = "325"
            .Cell(29, 1).Text = "Caregiver1 Work Phone"
            .Cell(29, 0).Text = "326"
            .Cell(30, 1).Text = "Caregiver1 Cell Phone"
            .Cell(30, 0).Text = "327"
            .Cell(31, 1).Text = "Caregiver1 Email"
            .Cell(31, 0).Text = "328"
            .Cell(32, 1).Text = "Caregiver1 Medical"
            .Cell(32, 0).Text = "387"


            .Cell(33, 1).Text = "Caregiver2 Name"
            .Cell(33, 0).Text = "329"
            .Cell(34, 1).Text = "Caregiver2 Address1"
            .Cell(34, 0).Text = "330"
            .Cell(35, 1).Text = "Caregiver2 Address2"
            .Cell(35, 0).Text = "331"
            .Cell(36, 1).Text = "Caregiver2 Address3"
            .Cell(36, 0).Text = "332"
            .Cell(37, 1).Text = "Caregiver2 Address4"
            .Cell(37, 0).Text = "333"
            .Cell(38, 1).Text = "Caregiver2 Relationship"
            .Cell(38, 0).Text = "376"
            .Cell(39, 1).Text = "Caregiver2 Home Phone"
            .Cell(39, 0).Text = "334"
            .Cell(40, 1).Text = "Caregiver2 Work Phone"
            .Cell(40, 0).Text = "335"
            .Cell(41, 1).Text = "Caregiver2 Cell Phone"
            .Cell(41, 0).Text = "336"
            .Cell(42, 1).Text = "Caregiver2 Email"
            .Cell(42, 0).Text = "337"
            .Cell(43, 1).Text = "Caregiver2 Medical"
            .Cell(43, 0).Text = "388"
            .Cell(44, 1).Text = "Doctor"
            .Cell(44, 0).Text = "342"
            .Cell(45, 1).Text = "Doctor and details"
            .Cell(45, 0).Text = "392"
            .Cell(46, 1).Text = "Dentist"
            .Cell(46, 0).Text = "343"
            .Cell(47, 1).Text = "Dentist and details"
            .Cell(47, 0).Text = "393"
            .Cell(48, 1).Text = "Tetanus date"
            .Cell(48, 0).Text = "345"
            .Cell(49, 1).Text = "Community Services card"
            .Cell(49, 0).Text = "347"
            .Cell(50, 1).Text = "Medic Alert Number"
            .Cell(50, 0).Text = "348"

            .Cell(51, 1).Text = "Medical notes"
            .Cell(51, 0).Text = "344"
            .Cell(52, 1).Text = "Diet requirements"
            .Cell(52, 0).Text = "381"
            .Cell(53, 1).Text = "Medications approved"
            .Cell(53, 0).Text = "382"
            .Cell(54, 1).Text = "Physical and Emotional safety"
            .Cell(54, 0).Text = "383"

            .Cell(55, 1).Text = "Can swim 50m"
            .Cell(55, 0).Text = "350"
            .Cell(56, 1).Text = "Confident in pool"
            .Cell(56, 0).Text = "351"
            .Cell(57, 1).Text = "Confident in deep water"
            .Cell(57, 0).Text = "352"
            .Cell(58, 1).Text = "Able to tread water"
            .Cell(58, 0).Text = "353"
            .Cell(59, 1).Text = "Can survive float"
            .Cell(59, 0).Text = "384"
            .Cell(60, 1).Text = "Confident in sea or inland water"
            .Cell(60, 0).Text = "385"
            .Cell(61, 1).Text = "Safety conscious re water"
            .Cell(61, 0).Text = "386"

            .Cell(62, 1).Text = "Panadol approved"
            .Cell(62, 0).Text = "354"
            .Cell(63, 1).Text = "Emergency action approved"
            .Cell(63, 0).Text = "355"
            .Cell(64, 1).Text = "Med costs approved"
            .Cell(64, 0).Text = "356"
            .Cell(65, 1).Text = "Publicity approved"
            .Cell(65, 0).Text = "357"
            .Cell(66, 1).Text = "Medical changes"
            .Cell(66, 0).Text = "379"
            .Cell(67, 1).Text = "Special Ed Needs"
            .Cell(67, 0).Text = "395"

            .Cell(68, 1).Text = "Approval to send home"
            .Cell(68, 0).Text = "380"

            .Cell(69, 1).Text = "HCPFrom"
            .Cell(69, 0).Text = "358"
            .Cell(70, 1).Text = "HCPTo"
            .Cell(70, 0).Text = "359"
            .Cell(71, 1).Text = "HCPCondition"
            .Cell(71, 0).Text = "360"
            .Cell(72, 1).Text = "HCPSymptoms"
            .Cell(72, 0).Text = "361"
            .Cell(73, 1).Text = "HCPExcluded"
            .Cell(73, 0).Text = "362"
            .Cell(74, 1).Text = "HCPDailycare"
            .Cell(74, 0).Text = "363"
            .Cell(75, 1).Text = "HCPKeyworker"
            .Cell(75, 0).Text = "364"
            .Cell(76, 1).Text = "HCPSpecialists"
            .Cell(76, 0).Text = "365"
            .Cell(77, 1).Text = "HCPHostpital"
            .Cell(77, 0).Text = "366"
            .Cell(78, 1).Text = "HCPKeystaff"
            .Cell(78, 0).Text = "367"
            .Cell(79, 1).Text = "HCPTimetable"
            .Cell(79, 0).Text = "368"
            .Cell(80, 1).Text = "HCPEmergency"
            .Cell(80, 0).Text = "369"
            .Cell(81, 1).Text = "HCPAction"
            .Cell(81, 0).Text = "370"
            .Cell(82, 1).Text = "HCPContact"
            .Cell(82, 0).Text = "371"
            .Cell(83, 1).Text = "HCPCriticalinfo"
            .Cell(83, 0).Text = "372"
            .Cell(84, 1).Text = "HCPFollowup"
            .Cell(84, 0).Text = "373"
            .Cell(85, 1).Text = "HCPCopies"
            .Cell(85, 0).Text = "374"

            ' The last entry carries code 99, which also appears in grdTables row 3; the two
            ' tokens still differ by their Spec.col and Spec.table prefixes.
            .Cell(86, 1).Text = "School name"
            .Cell(86, 0).Text = "99"

        End With

        ' Load the table names grid
        With grdTables
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 2
            .Column(0).Width = 0
            .ExtendLastCol = True
            .Rows = 1
            .Row(0).Height = 0

            ' One header row plus 16 entries, rows 1 to 16.
            .Rows = 17

            ' The three tick-box rows use codes 98, 96 and 99, and the remaining rows run from 301
            ' to 313.
            .Cell(1, 1).Text = "Tick box left"
            .Cell(1, 0).Text = "98"
            .Cell(2, 1).Text = "Tick box centre"
            .Cell(2, 0).Text = "96"
            .Cell(3, 1).Text = "Tick box right"
            .Cell(3, 0).Text = "99"
            .Cell(4, 1).Text = "New page"
            .Cell(4, 0).Text = "301"
            .Cell(5, 1).Text = "Medical conditions"
            .Cell(5, 0).Text = "302"
            .Cell(6, 1).Text = "Medication details"
            .Cell(6, 0).Text = "303"
            .Cell(7, 1).Text = "Allergies"
            .Cell(7, 0).Text = "304"

            .Cell(8, 1).Text = "Blanket Consents"
            .Cell(8, 0).Text = "305"
            .Cell(9, 1).Text = "Aquatic Activity Consents"
            .Cell(9, 0).Text = "306"
            .Cell(10, 1).Text = "Medications administered"
            .Cell(10, 0).Text = "307"
            .Cell(11, 1).Text = "General comments"
            .Cell(11, 0).Text = "308"
            .Cell(12, 1).Text = "Photograph left"
            .Cell(12, 0).Text = "309"
            .Cell(13, 1).Text = "Photograph centre"
            .Cell(13, 0).Text = "310"
            .Cell(14, 1).Text = "Photograph right"
            .Cell(14, 0).Text = "311"
            .Cell(15, 1).Text = "Signature image"
            .Cell(15, 0).Text = "312"
            .Cell(16, 1).Text = "Footprint image"
            .Cell(16, 0).Text = "313"

        End With

    End Sub
    ''' <summary>
    ''' Returns TabControl2 to its first tab.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabControl2.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Needs a title, then inserts the field token and runs the same save sequence as rtbDoc's
    ''' Leave handler: the RTF goes into the grdDocs cell, then load_docdetails runs, then
    ''' save_document runs for lDocrec.
    ''' </summary>
    Private Sub grdData_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles grdData.Click
        ' Checked first, so nothing is inserted or saved for a document that has no title.
        If txtTitle.Text = "" Then
            MsgBox("Please provide a title first")
            Exit Sub
        End If
        Dim lRow As Integer
        lRow = grdData.MouseRow
        ' Row 0 is the hidden header, and a negative value means the pointer was over no row; both
        ' leave the document unchanged.
        If lRow <= 0 Then Exit Sub
        ' Setting SelectedText replaces any text that is currently selected in rtbDoc, not only
        ' the bare caret position.
        rtbDoc.Focus()
        ' The field goes in at the caret. For code 301 the text put into rtbDoc is
        ' "{Spec.col(301)} " with a trailing space.
        rtbDoc.SelectedText = "{Spec.col(" & grdData.Cell(lRow, 0).Text.ToString & ")} "
        ' Column 3 of grdDocs row iDocrow holds the document's RTF, and it is refreshed before
        ' load_docdetails and save_document run.
        grdDocs.Cell(iDocrow, 3).Text = rtbDoc.Rtf
        load_docdetails()
        ' A new WDABase is created for each save and disposed right after it.
        Dim wb As New WDABase
        wb.save_document(lDocrec, "[Contents]")
        wb.Dispose()
    End Sub
    ''' <summary>
    ''' Works like grdData_Click but inserts a table token taken from grdTables.
    ''' </summary>
    Private Sub grdTables_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles grdTables.Click
        If txtTitle.Text = "" Then
            MsgBox("Please provide a title first")
            Exit Sub
        End If
        Dim lRow As Integer
        lRow = grdTables.MouseRow
        If lRow <= 0 Then Exit Sub
        rtbDoc.Focus()
        ' This goes in the same way as a field, e.g. "{Spec.table(302)} ". Codes 301 to 313
        ' appear in both grids, so only the Spec.table or Spec.col prefix tells a table from a
        ' field.
        rtbDoc.SelectedText = "{Spec.table(" & grdTables.Cell(lRow, 0).Text.ToString & ")} "
        grdDocs.Cell(iDocrow, 3).Text = rtbDoc.Rtf
        load_docdetails()
        Dim wb As New WDABase
        wb.save_document(lDocrec, "[Contents]")
        wb.Dispose()
    End Sub

    ''' <summary>
    ''' Saves whatever was typed into rtbDoc each time the focus leaves it, in the same order as the
    ''' grid click handlers.
    ''' </summary>
    Private Sub rtbDoc_Leave1(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbDoc.Leave
        grdDocs.Cell(iDocrow, 3).Text = rtbDoc.Rtf
        load_docdetails()
        Dim wb As New WDABase
        wb.save_document(lDocrec, "[Contents]")
        wb.Dispose()
    End Sub
    ''' <summary>
    ''' lrec and lEventrec are only passed on to SplitandMerge. Everything is rendered into cpd1 in
    ''' flow order: first the logo and its spacing, then the pieces in sRTFs.
    ''' </summary>
    Private Sub generate_document(ByVal lrec As Int64, ByVal lEventrec As Int64)
        Dim i As Integer
        Dim s As String
        Dim x As Double
        Dim iTopmargin As Int64
        iTopmargin = cpd1.PageSettings.Margins.Top

        ' Both are reset before SplitandMerge fills them again; the loop below reads indexes 1 to
        ' iRtfcount, so index 0 is never rendered.
        sRTFs = Nothing
        iRtfcount = 0
        ' Elements 4 to 7 of sDocDetails hold the logo name, position, width and height, and none
        ' of them is used when the name is empty.
        If sDocDetails(4) <> "" Then ' Logo name supplied
            ' Dir returns "" for a missing file. The image is then left as it was, and rendering
            ' still goes ahead with whatever frmOEMain.picLogo already holds. This looks in
            ' sApppath, while lstDocs_Click loads logos from sDbasepath.
            If Dir(sApppath & "\" & sDocDetails(4)) <> "" Then
                picLogo.Load(sApppath & "\" & sDocDetails(4))
                frmOEMain.picLogo.Load(sApppath & "\" & sDocDetails(4))
            End If
            ' Val turns an empty or non-numeric value into 0, which places the logo on the left.
            iLogopos = Val(sDocDetails(5))
            iLogowidth = Val(sDocDetails(6)) ' in mm
            iLogoheight = Val(sDocDetails(7)) ' in mm

            Dim ri As RenderImage
            ri = New RenderImage(cpd1)

            ri.WidthUnit = "1mm"
            ri.HeightUnit = "1mm"
            ri.Style.ImageAlign.StretchHorz = True
            ri.Style.ImageAlign.StretchVert = True
            ri.Style.ImageAlign.AlignVert = ImageAlignVertEnum.Top
            ri.Style.ImageAlign.AlignHorz = ImageAlignHorzEnum.Left
            ' Position 0 puts the logo 5mm from the left, 1 centres it, and any other value
            ' right-aligns it. With a paper width of 210 and a logo width of 50, centring gives
            ' "80mm" and right alignment gives "160mm".
            If iLogopos = 0 Then
                ' The logo's top edge is placed at the top margin value, and its width and height
                ' come from the mm figures in sDocDetails.
                cpd1.RenderDirectImage("5mm", cpd1.PageSettings.Margins.Top, frmOEMain.picLogo.Image, iLogowidth, iLogoheight, ri.Style)
            ElseIf iLogopos = 1 Then
                cpd1.RenderDirectImage(((cpd1.PageSettings.PaperSize.Width - iLogowidth) / 2).ToString & "mm", cpd1.PageSettings.Margins.Top, frmOEMain.picLogo.Image, iLogowidth, iLogoheight, ri.Style)
            Else
                cpd1.RenderDirectImage((cpd1.PageSettings.PaperSize.Width - iLogowidth).ToString & "mm", cpd1.PageSettings.Margins.Top, frmOEMain.picLogo.Image, iLogowidth, iLogoheight, ri.Style)
            End If
            x = ri.Height
            ' RenderDirectImage places the image at fixed coordinates. These six empty text blocks
            ' move the following content down; the gap is fixed and does not depend on
            ' iLogoheight.
            For i = 1 To 6
                cpd1.RenderBlockText(vbCr)
            Next i
        End If

        ' Fills sRTFs(1..iRtfcount) with the document split into pieces, using the record numbers
        ' passed in.
        s = SplitandMerge(rtbDoc.Rtf, lrec, lEventrec)

        ' Each piece is handled as one of three kinds: the exact text "Page break" starts a new
        ' page, a piece beginning with "Spec.table" prints as a line of text, and anything else is
        ' rendered as a bordered rich-text block.
        For i = 1 To iRtfcount
            If sRTFs(i) = "Page break" Then
                cpd1.NewPage()
            ElseIf sLeft(sRTFs(i), 10) = "Spec.table" Then
                cpd1.RenderBlockText("Table here = " & sRTFs(i))
            Else
                ' rtb2 is used only to get the plain text of the piece, so pieces that are empty
                ' or only whitespace print nothing.
                rtb2.Rtf = sRTFs(i)
                s = rtb2.Text
                If Trim(s) <> "" Then
                    Dim reqHeight As Long = cpd1.AvailableBlockFlowHeight
                    ' The block style has a 2pt border on all sides and 3mm of padding on the
                    ' left.
                    Dim ds As C1.C1PrintDocument.C1DocStyle = New C1.C1PrintDocument.C1DocStyle(cpd1)
                    Dim ld As C1.C1PrintDocument.LineDef = New C1.C1PrintDocument.LineDef
                    ld.WidthPt = 2
                    Dim ru As C1.C1PrintDocument.UnitRectangle = New C1.C1PrintDocument.UnitRectangle
                    Dim lu As C1.C1PrintDocument.Unit = New C1.C1PrintDocument.Unit
                    lu = "3mm"
                    ru.LeftUnit = lu
                    ds.Borders.All = ld
                    ds.Padding = ru
                    ' The piece's RTF is passed with fixed arguments of 200 and 40 and the
                    ' bordered style.
                    cpd1.RenderBlockRichText(rtb2.Rtf, 200, 40, ds)
                End If
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Sets margins of 10 on every side and renderer units for cpd1; generate_document reads the
    ''' top margin from cpd1, so this must run before a render to take effect.
    ''' </summary>
    Private Sub setup_doc1()
        With cpd1
            .PageSettings.Margins.Top = 10
            .PageSettings.Margins.Bottom = 10
            .PageSettings.Margins.Left = 10
            .PageSettings.Margins.Right = 10
            .DefaultUnit = UnitTypeEnum.Renderer
        End With
    End Sub

    ''' <summary>
    ''' Same as setup_doc1 but for cpd2, with margins of 30 on the left and right.
    ''' </summary>
    Private Sub setup_doc2()
        With cpd2
            .PageSettings.Margins.Top = 10
            .PageSettings.Margins.Bottom = 10
            .PageSettings.Margins.Left = 30
            .PageSettings.Margins.Right = 30
            .DefaultUnit = UnitTypeEnum.Renderer
        End With
    End Sub

    ''' <summary>
    ''' Applies bold Arial 12 to the current selection in rtbDoc.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        rtbDoc.SelectionFont = New Font("Arial", 12, FontStyle.Bold)
    End Sub
    ''' <summary>
    ''' Highlights the button, switches to tab 3 and sets the print mode from the "Doc print"
    ''' default: "1" selects unofficial, and any other value, empty included, selects official.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        clear_buttons()
        cmdPrint.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdPrint.ForeColor = Color.White
        TabControl1.SelectedIndex = 3
        Label1.Text = "Document Printing"
        bSetting = True
        Dim s As String
        s = get_default("Doc print")
        If s = "1" Then
            optUnofficial1.Checked = True
        Else
            optOfficial1.Checked = True
        End If
        bSetting = False
        TabControl4.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Runs for both Click and SelectedIndexChanged, so a click that changes the selection loads
    ''' the document twice.
    ''' </summary>
    Private Sub lstDocs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDocs.Click, lstDocs.SelectedIndexChanged
        Dim dt As DataTable
        If lstDocs.SelectedIndex > -1 Then
            sDocument = lstDocs.SelectedItem
            Cursor.Current = Cursors.WaitCursor
            Dim wb As New WDABase
            wb.OpenConnection()
            ' Matches on title; when several records share a title, only the first row returned is
            ' used.
            wb.SQL = "Select * from [Documents] where [Title] = '" & twinapostrophes(lstDocs.SelectedItem) & "'"
            wb.InitialiseCommand()
            wb.InitialiseDataAdapter()
            dt = New DataTable
            wb.FillDataTable(dt)
            ' When no row matches, no field or control changes; only the cursor is reset below.
            If dt.Rows.Count > 0 Then
                ' bLoading stays True while the controls are being filled and is cleared at the
                ' end of this block.
                bLoading = True
                iWho = 0 ' No need to refresh
                ' Columns are read by position: 0 ID, 1 title, 2 type, 3 RTF, 4 logo, 5 to 7 logo
                ' position, width and height, 8 official flag, 9 format.
                lDocrec = Val("" & dt.Rows(0).Item(0).ToString)
                txtTitle.Text = "" & dt.Rows(0).Item(1).ToString
                ' Only the exact text "True" counts as official; an empty or null value gives
                ' False.
                If "" & dt.Rows(0).Item(8).ToString = "True" Then
                    bOfficial = True
                Else
                    bOfficial = False
                End If


                ' The type text sets iType to a value from 0 to 3 and lays out the panel. Any
                ' other text leaves iType, iWho and the layout as they were.
                Select Case "" & dt.Rows(0).Item(2).ToString
                    ' The event layout hides the optional event list and moves the grid left to
                    ' 223, because the events themselves fill grdStudents.
                    Case "Event"
                        iType = 0
                        optEvent.Checked = True
                        Label16.Visible = False
                        lstEvents.Visible = False
                        Label14.Text = "Select the event(s) to print"
                        Label14.Left = 270
                        grdStudents.Left = 223
                        cmdSelect.Left = 223
                        Label17.Visible = False
                        cmdProcPrint.Left = 429


                        load_events()
                        iWho = 0 ' No need to refresh

                    ' The staff, organisation and student layouts all show lstEvents as an
                    ' optional filter and shift the grid to 429 to make room for it.
                    Case "Staff"
                        iType = 1
                        Label16.Visible = True
                        lstEvents.Visible = True
                        Label14.Text = "Select the staff to print"
                        Label16.Text = "This step is optional. You may proceed" & vbCrLf & "directly to the selection of students." & vbCrLf & "Select an event if you wish to print for" & vbCrLf & "those staff connected to a " & vbCrLf & "particular event."
                        Label14.Left = 476
                        grdStudents.Left = 429
                        cmdSelect.Left = 429
                        Label17.Visible = True
                        cmdProcPrint.Left = 633
                        optStaff.Checked = True
                        Panel10.Refresh()
                        load_events_lstevents()
                        load_staff()
                        iWho = 1

                    Case "Organisation"
                        iType = 2
                        optOrg.Checked = True
                        Label16.Visible = True
                        lstEvents.Visible = True
                        Label16.Text = "This step is optional. You may proceed" & vbCrLf & "directly to the selection of students." & vbCrLf & "Select an event if you wish to print for" & vbCrLf & "those organisations connected to a " & vbCrLf & "particular event."
                        Label14.Text = "Select the people to print"
                        Label14.Left = 476
                        grdStudents.Left = 429
                        cmdSelect.Left = 429
                        Label17.Visible = True
                        cmdProcPrint.Left = 633
                        Panel10.Refresh()
                        load_events_lstevents()
                        load_orgs()
                        iWho = 2

                    Case "Student"
                        iType = 3
                        optStudent.Checked = True
                        Label16.Visible = True
                        lstEvents.Visible = True
                        Label16.Text = "This step is optional. You may proceed" & vbCrLf & "directly to the selection of students." & vbCrLf & "Select an event if you wish to print for" & vbCrLf & "those students connected to a " & vbCrLf & "particular event."
                        Label14.Text = "Select the student(s) to print"
                        Label14.Left = 476
                        grdStudents.Left = 429
                        cmdSelect.Left = 429
                        Label17.Visible = True
                        cmdProcPrint.Left = 633
                        Panel10.Refresh()
                        load_events_lstevents()
                        load_students()
                        iWho = 3

                End Select
                ' The same stored RTF is loaded into three rich-text boxes, two of them on
                ' frmOEMain.
                frmOEMain.rtb1.Rtf = "" & dt.Rows(0).Item(3).ToString
                frmOEMain.rtb2.Rtf = "" & dt.Rows(0).Item(3).ToString
                rtbDoc.Rtf = "" & dt.Rows(0).Item(3).ToString
                txtLogo.Text = "" & dt.Rows(0).Item(4).ToString
                sLogoname = txtLogo.Text
                ' The picture is replaced only when the file exists in the database folder, where
                ' logos are kept. Otherwise the earlier logo stays, while txtLogo and sLogoname
                ' already show the new name.
                If txtLogo.Text <> "" Then
                    If Dir(sDbasepath & "\" & txtLogo.Text) <> "" Then
                        picLogo.Load(IO.Path.Combine(sDbasepath, txtLogo.Text))
                        frmOEMain.picLogo.Load(IO.Path.Combine(sDbasepath, txtLogo.Text))
                    End If
                End If
                ' Empty values become 0, so the logo defaults to the left with zero width and
                ' height.
                iLogopos = Val("" & dt.Rows(0).Item(5).ToString)
                iLogowidth = Val("" & dt.Rows(0).Item(6).ToString) ' in mm
                iLogoheight = Val("" & dt.Rows(0).Item(7).ToString) ' in mm
                iFormat = Val("" & dt.Rows(0).Item(9).ToString) ' 0=Portrait, 1=Landscape
                If iFormat = 0 Then
                    optPortrait.Checked = True
                Else
                    optLandscape.Checked = True
                End If
                bLoading = False
            End If
            ' The connection is closed only when an item was selected, while the cursor line below
            ' runs in every case.
            wb.CloseConnection()
            wb.Dispose()
        End If
        Cursor.Current = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Fills lstEvents with event titles in title order, clearing it first so repeated calls do not
    ''' add duplicates.
    ''' </summary>
    Private Sub load_events_lstevents()
        lstEvents.Items.Clear()
        Dim dt As DataTable
        Dim i As Integer
        Dim wb As New WDABase
        wb.OpenConnection()
        wb.SQL = "Select [Title] from [Events] order by [Title]"
        wb.InitialiseCommand()
        wb.InitialiseDataAdapter()
        dt = New DataTable
        wb.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                lstEvents.Items.Add("" & dt.Rows(i).Item(0).ToString)
            Next i
        End If
        wb.CloseConnection()
        wb.Dispose()
    End Sub

    ''' <summary>
    ''' Resets grdStudents through setup_grdstudents, then appends one row per event, with the ID in
    ''' hidden-style column 0 and the title in column 1.
    ''' </summary>
    Private Sub load_events()
        Dim dt As DataTable
        Dim i As Integer
        Dim wb As New WDABase
        Dim s As String
        setup_grdstudents()
        wb.OpenConnection()
        wb.SQL = "Select [ID],[Title] from [Events] order by [Title]"
        wb.InitialiseCommand()
        wb.InitialiseDataAdapter()
        dt = New DataTable
        wb.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                s = "" & dt.Rows(i).Item(1).ToString
                grdStudents.Rows = grdStudents.Rows + 1
                grdStudents.Cell(grdStudents.Rows - 1, 0).Text = "" & dt.Rows(i).Item(0).ToString
                grdStudents.Cell(grdStudents.Rows - 1, 1).Text = s
            Next i
        End If
        wb.CloseConnection()
        wb.Dispose()
    End Sub

    ''' <summary>
    ''' Lists non-teacher staff rows in grdStudents. Column 0 gets the family name rather than an
    ''' ID, so two people with the same family name share that value.
    ''' </summary>
    Public Sub load_orgs()
        setup_grdstudents()
        Dim dt As DataTable
        Dim i As Integer
        Dim wb As New WDABase
        Dim s As String
        wb.OpenConnection()
        ' With standard SQL comparison, rows whose Category is null fail the <> test as well, so
        ' they are left out along with teachers.
        wb.SQL = "Select [Family name], [First names], [Category] from [Staff] where [Category] <> 'Teacher' order by [Family name], [First names]"
        wb.InitialiseCommand()
        wb.InitialiseDataAdapter()
        dt = New DataTable
        wb.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                s = "" & dt.Rows(i).Item(0).ToString
                ' Empty parts are skipped in the label: family "Brown", no first names and
                ' category "Driver" give "Brown, Driver".
                If "" & dt.Rows(i).Item(1).ToString <> "" Then s = s & ", " & dt.Rows(i).Item(1).ToString
                If "" & dt.Rows(i).Item(2).ToString <> "" Then s = s & ", " & dt.Rows(i).Item(2).ToString
                grdStudents.Rows = grdStudents.Rows + 1
                grdStudents.Cell(grdStudents.Rows - 1, 0).Text = "" & dt.Rows(i).Item(0).ToString
                grdStudents.Cell(grdStudents.Rows - 1, 1).Text = s
            Next i
        End If
        wb.CloseConnection()
        wb.Dispose()
    End Sub



End Class

' Builds one printable document in a C1PrintDocument by drawing a header first and then walking a
' list of rich-text segments and markers. The header is either a logo placed left, centred or
' right (unofficial), or a solid band holding the reference code, the site name and a title picked
' by document code (official). SplitandMerge takes the RTF in frmOEMain.rtb2 and the two record
' numbers and fills the module-level sRTFs array and iRtfcount, which the loop then reads in
' order. Plain segments are rendered as block rich text, while "Page break" and "Spec.table(n)"
' markers start pages, switch orientation or call render_ helpers that draw under whatever was
' rendered last. frmOEMain's picLogo and rtb1 controls serve as scratch space for images and RTF
' text.
Imports C1.C1PrintDocument
Imports C1.Win.C1PrintPreview
Imports FlexCell

Partial Module OEPrints

    ''' <summary>
    ''' Lays out the whole document into cpd in a fixed order: header first, then body. bOfficial
    ''' chooses the header style, sDocument supplies the reference code and selects the title, and
    ''' iWho changes one title and is passed on to most render_ helpers. Tickboxes and the 300-,
    ''' 500- and 800-series markers get lrec, while the 200-series markers get leventrec. iLogopos,
    ''' ilogowidth and ilogoheight are used only by the unofficial header.
    ''' </summary>
    Public Sub generate_document_main(ByRef cpd As C1PrintDocument, ByVal lrec As Long, ByVal leventrec As Long, ByVal bOfficial As Boolean, _
                                ByVal sLogoname As String, ByVal sDocument As String, ByVal iWhich As System.Windows.Forms.Orientation, ByVal iWho As Integer, _
                                ByVal iLogopos As Integer, ByVal ilogowidth As Integer, ByVal ilogoheight As Integer)
        Dim s As String = ""
        Dim ch As Integer = 0
        Dim h As Double = 0
        Dim w As Integer = 0
        Dim i As Integer = 0
        ' y starts at the top margin, but each marker that uses y sets it before use, so this
        ' starting value never reaches a helper.
        Dim y As Long = cpd.PageSettings.Margins.Top

        ' Clears the shared segment list before SplitandMerge refills it. With iRtfcount at 0, the
        ' body loop runs no times if nothing is added, instead of replaying segments from an
        ' earlier document.
        sRTFs = Nothing
        iRtfcount = 0

        ' Every bare number used below for positions and sizes is read in this default unit, so
        ' changing it rescales all the hard-coded coordinates in this method at once.
        cpd.DefaultUnit = CType(7, UnitTypeEnum)

        If bOfficial = False Then
            ' An empty logo name draws no logo and also adds no spacer paragraphs, so the body
            ' begins at the start of the block flow.
            If sLogoname <> "" Then
                ' If the file is missing, picLogo is not reloaded and keeps whatever image it
                ' already holds, and that image is what gets drawn.
                If Dir$(sDbasepath & "\" & sLogoname) <> "" Then
                    frmOEMain.picLogo.Load(IO.Path.Combine(sDbasepath, sLogoname))
                End If
                ' rio2 is never added to the document; it only supplies a stretch-to-fit style for
                ' the direct image calls below.
                Dim rio2 As New RenderImage(cpd)
                rio2.Style.ImageAlign.StretchHorz = True
                rio2.Style.ImageAlign.StretchVert = True
                System.Windows.Forms.Application.DoEvents()
                ' Any exception raised while placing the logo is swallowed, so the rest of the
                ' document still renders without it.
                Try
                    ' iLogopos 0 pins the logo at x 5, 1 centres it on the paper, and any other
                    ' value aligns it against the right margin.
                    If iLogopos = 0 Then
                        cpd.RenderDirectImage("5", cpd.PageSettings.Margins.Top, frmOEMain.picLogo.Image, ilogowidth, ilogoheight, rio2.Style)
                    ElseIf iLogopos = 1 Then
                        ' Example: paper width 850 and logo width 200 give (850 - 200) / 2 - 15 =
                        ' 310. The division yields a Double, which is rounded when stored in the
                        ' Integer.
                        Dim iLogoLeft As Integer = (cpd.PageSettings.PaperSize.Width - ilogowidth) / 2 - 15
                        If iLogoLeft < 5 Then iLogoLeft = 5
                        cpd.RenderDirectImage(iLogoLeft.ToString, cpd.PageSettings.Margins.Top, frmOEMain.picLogo.Image, ilogowidth, ilogoheight, rio2.Style)
                    Else
                        ' Example: width 850, right margin 50 and logo 200 give 850 - 50 - 200 -
                        ' 35 = 565. A logo wider than the space makes this negative, and the clamp
                        ' below then holds it at 5.
                        Dim iLogoLeft As Integer = cpd.PageSettings.PaperSize.Width - cpd.PageSettings.Margins.Right - ilogowidth - 35
                        If iLogoLeft < 5 Then iLogoLeft = 5
                        cpd.RenderDirectImage(iLogoLeft.ToString, cpd.PageSettings.Margins.Top, frmOEMain.picLogo.Image, ilogowidth, ilogoheight, rio2.Style)
                    End If

                Catch
                End Try
                h = rio2.Height

                ' Direct renders sit at fixed positions and do not move the block flow, so six
                ' empty block paragraphs push the body text below the logo.
                For ch = 1 To 6
                    cpd.RenderBlockText(vbCr)
                Next ch
            End If

        Else

            render_logo(cpd)

            Dim l As Integer = 0
            ' In landscape the paper's Height runs across the page, so l is measured along the
            ' horizontal side. l is computed only once, so orientation changes made later in the
            ' body do not resize the header.
            If cpd.PageSettings.Landscape = False Then
                l = cpd.PageSettings.PaperSize.Width - cpd.PageSettings.Margins.Left
            Else
                l = cpd.PageSettings.PaperSize.Height - cpd.PageSettings.Margins.Left
            End If

            ' Example: width 850 and left margin 50 give l = 800, so the band starts at x 170 and
            ' is 635 wide and 100 tall. The reference code then sits at l - 150 = 650.
            cpd.RenderDirectRectangle(170, cpd.PageSettings.Margins.Top + 10, l - 165, 100, lBlocksolid)

            s = sDocument
            ' A single leading zero is dropped for display only, so "05.1" prints as "5.1"; the
            ' title lookup below still uses the unmodified sDocument.
            If sLeft(s, 1) = "0" Then s = sRight(s, Len(s) - 1)


            '----------------------------------------- REF AND FACILITY NUMBERS
            cpd.RenderDirectText(l - 150, 40, s, 200, 200, lDocstyle1)

            ' The site name sits above the title, which is drawn at y 50 in the same column.
            cpd.RenderDirectText(200, 1, sSitename, 600, 300, lDocstyle3)


            '----------------------------------------- Some TITLES

            Select Case sDocument
                ' Codes below 10 are accepted with or without the zero padding, but from 10 up
                ' only the padded form is listed. A code with no matching Case gets no title at
                ' all. Box width and style vary per title.
                Case "01.1", "1.1"  'Event Proposal
                    cpd.RenderDirectText(200, 50, "Event Proposal", 400, 300, lDocstyle2)
                Case "02.0", "2.0"  'Event Approval
                    cpd.RenderDirectText(200, 50, "Event Approval", 400, 300, lDocstyle2)
                Case "03.0", "3.0"  'Event Planning Checklist
                    cpd.RenderDirectText(180, 50, "Event Planning Checklist", 600, 300, lDocstyle2)
                Case "04.0", "4.0"  'Parent Checklist Guidelines
                    cpd.RenderDirectText(180, 50, "Parent Checklist", 600, 300, lDocstyle2)
                Case "05.0", "05.1", "05.2", "5.0", "5.1", "5.2"  'Blanket Consent Guidelines
                    cpd.RenderDirectText(180, 50, "Blanket Consent Guidelines", 600, 300, lDocstyle2)
                Case "06.0", "6.0"  'Parental Consent Details
                    cpd.RenderDirectText(180, 50, "Parental Consent and Details", 600, 300, lDocstyle2)
                Case "07.0", "7.0"  'Health Profile
                    ' iWho 0 or 3 gives the student title; any other value, including unexpected
                    ' ones, gives the staff title.
                    If iWho = 0 Or iWho = 3 Then
                        cpd.RenderDirectText(200, 50, "Health Profile and Medical Consent (Student)", 400, 300, lDocstyle3)
                    Else
                        cpd.RenderDirectText(200, 50, "Health Profile and Medical Consent (Staff)", 400, 300, lDocstyle3)
                    End If
                Case "08.0", "8.0"  'Meds Administered
                    cpd.RenderDirectText(180, 50, "Medications Administered", 600, 300, lDocstyle2)
                Case "09.0", "9.0"  'Health Care Plan
                    cpd.RenderDirectText(200, 50, "Health Care Plan", 400, 300, lDocstyle2)
                Case "10.0"  'Aquatics Activity Consents
                    cpd.RenderDirectText(200, 50, "Aquatic Activity Consents", 400, 300, lDocstyle2)
                Case "11.0"  'Student Contract
                    cpd.RenderDirectText(200, 50, "Student Contract", 400, 300, lDocstyle2)
                Case "12.0"  'Staff Skills
                    cpd.RenderDirectText(200, 50, "Activity Leader/Assistant Competence", 400, 300, lDocstyle3)
                Case "13.0"  'Volunteer Assistant Agreement
                    cpd.RenderDirectText(200, 50, "Volunteer Assistant Agreement", 400, 300, lDocstyle12)
                Case "14.0"  'Contracting Checklist
                    cpd.RenderDirectText(200, 50, "Contracting Checklist", 400, 300, lDocstyle2)
                Case "15.0"  'Model Agreement
                    cpd.RenderDirectText(200, 50, "Agreement between School and Provider", 400, 300, lDocstyle3)
                Case "16.0"  'Outside Provider
                    cpd.RenderDirectText(200, 50, "Outside Provider", 400, 300, lDocstyle2)
                Case "17.0"  'Risk Assessment
                    cpd.RenderDirectText(200, 50, "RAMS - Hazard Assesment and Control", 400, 300, lDocstyle3)
                Case "18.0"  'Risk Management Plan
                    cpd.RenderDirectText(200, 50, "RAMS - Risk Management Plan", 400, 300, lDocstyle12)
                Case "19.0"  'Safety Action Plan
                    cpd.RenderDirectText(200, 50, "SAP - Safety Action Plan", 400, 300, lDocstyle2)
                Case "20.0", "20.1" 'Participants Summary
                    cpd.RenderDirectText(200, 50, "Participants Summary", 400, 300, lDocstyle2)
                Case "21.0" 'Emergency Phones
                    cpd.RenderDirectText(200, 50, "Event Emergency Phone Numbers", 400, 300, lDocstyle12)
                Case "22.0" 'Venue Safety
                    cpd.RenderDirectText(200, 50, "Venue / Facility Safety", 400, 300, lDocstyle2)
                Case "23.0" 'Passenger List
                    cpd.RenderDirectText(200, 50, "Transport Safety and drivers", 400, 300, lDocstyle12)
                Case "23.1" 'Passenger List
                    cpd.RenderDirectText(200, 50, "Transport Safety and drivers", 400, 300, lDocstyle12)
                Case "23.2" 'Passenger List
                    cpd.RenderDirectText(200, 50, "Transport Permissions", 400, 300, lDocstyle12)
                Case "23.3" 'Passenger List
                    cpd.RenderDirectText(200, 50, "Transport Risk Management", 400, 300, lDocstyle12)
                Case "24.0" 'Self Audit
                    cpd.RenderDirectText(200, 50, "SOLVELIX Management Self Audit Checklist", 400, 300, lDocstyle3)
                Case "25.1" 'Media Wallet Cards 1
                    cpd.RenderDirectText(200, 50, "Media Wallet Cards 1", 400, 300, lDocstyle3)
                Case "25.2" 'Media Wallet Cards 2
                    cpd.RenderDirectText(200, 50, "Media Wallet Cards 2", 400, 300, lDocstyle3)
                Case "26.0" 'Outcomes
                    cpd.RenderDirectText(200, 50, "Event Report and Evaluation", 400, 300, lDocstyle12)
                Case "27.0" 'Activity Leader Log Book
                    cpd.RenderDirectText(200, 50, "SOLVELIX Leader Log Book", 400, 300, lDocstyle12)
                Case "28.0" 'Equipment Log
                    cpd.RenderDirectText(200, 50, "SOLVELIX Equipment Log", 400, 300, lDocstyle12)
                Case "29.0" 'Injury Report Form
                    cpd.RenderDirectText(200, 50, "Injury Report Form", 400, 300, lDocstyle2)
                Case "29.1" 'Injury Report Details
                    cpd.RenderDirectText(200, 50, "Injury Report Details", 400, 300, lDocstyle2)
                Case "31.0" 'First Aid Kit
                    cpd.RenderDirectText(200, 50, "First Aid Kit A", 1400, 300, lDocstyle11)
                Case "31.1" 'First Aid Kit
                    cpd.RenderDirectText(200, 50, "First Aid Kit B", 1400, 300, lDocstyle11)
                Case "31.2" 'First Aid Kit
                    cpd.RenderDirectText(200, 50, "First Aid Kit C", 1400, 300, lDocstyle11)
                Case "32.0" 'Eqipment Inventory and Staff Register
                    cpd.RenderDirectText(200, 50, "Event Inventory and Staff Competence Register", 1400, 300, lDocstyle11)
            End Select

            ' As in the logo header, the direct renders above leave the block flow untouched, so
            ' these spacers move the body below the band.
            For ch = 1 To 6
                cpd.RenderBlockText(vbCr)
            Next ch
        End If

        ' Only the RTF in rtb2 and the two record numbers go in. The segments come back through
        ' sRTFs and iRtfcount, indexed from 1, and the loop below depends on that.
        s = SplitandMerge(frmOEMain.rtb2.Rtf, lrec, leventrec)

        ' Each entry is one of three kinds, tested in this order: the exact text "Page break", a
        ' "Spec.table(n)" marker, or an RTF fragment.
        For i = 1 To iRtfcount
            If sRTFs(i) = "Page break" Then
                cpd.NewPage()
            ElseIf sLeft(sRTFs(i), 10) = "Spec.table" Then

                Select Case sRTFs(i)
                    ' Most markers anchor to the bottom of the last rendered object, so the
                    ' inserted item follows directly under the preceding segment. Codes 94, 95 and
                    ' 97 draw the same box at x 4 with width 700 and differ only in the last
                    ' argument: y plus 210, 160 or 270.
                    Case "Spec.table(94)"
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        cpd.RenderDirectRectangle(4, y, 700, y + 210, lDocstyle2)
                    Case "Spec.table(95)"
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        cpd.RenderDirectRectangle(4, y, 700, y + 160, lDocstyle2)
                    Case "Spec.table(97)"
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        cpd.RenderDirectRectangle(4, y, 700, y + 270, lDocstyle2)

                    Case "Spec.table(96)"
                        ' Example: paper width 850 gives w = 345. y is raised by 22 and then
                        ' lowered by 4, so the tickbox starts 18 above the last rendered bottom,
                        ' level with the text just rendered rather than under it.
                        w = cpd.PageSettings.PaperSize.Width / 2 - 80
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom - 22
                        render_tickbox(cpd, lrec, y + 4, w, 30)
                    Case "Spec.table(98)"
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        ' Code 98 places the tickbox at the left edge, 4 below the last rendered
                        ' object.
                        render_tickbox(cpd, lrec, y + 4, 0, 30)
                    Case "Spec.table(99)"
                        ' Example: width 850 gives w = 750, so the tickbox sits at x 700, 16 above
                        ' the last rendered bottom.
                        w = cpd.PageSettings.PaperSize.Width - 100
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_tickbox(cpd, lrec, y - 16, w - 50, 30)

                    Case "Spec.table(201)", "Spec.table(301)", "Spec.table(501)", "Spec.table(801)" 'portrait break
                        ' Orientation is set after the new page is started. The setting carries
                        ' over to the following segments until another break marker changes it.
                        cpd.NewPage()
                        cpd.PageSettings.Landscape = False
                    Case "Spec.table(202)" 'landscape break
                        cpd.NewPage()
                        cpd.PageSettings.Landscape = True

                    Case "Spec.table(203)" 'participants 3
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        ' The helpers called for codes 203 to 224 receive leventrec, the anchor y
                        ' and iWho unchanged.
                        render_participants_1(cpd, leventrec, y, iWho)
                    Case "Spec.table(204)" 'participants 4
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_participants_2(cpd, leventrec, y, iWho)

                    Case "Spec.table(205)" 'emergy phones
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_emergency_phones(cpd, leventrec, y, iWho)
                    Case "Spec.table(206)" 'venue safety
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_venue_safety(cpd, leventrec, y, iWho)
                    Case "Spec.table(207)" 'passenger
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_passenger_list(cpd, leventrec, y, iWho)
                    Case "Spec.table(208)"
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                    Case "Spec.table(209)"
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom

                    Case "Spec.table(210)"
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom

                    Case "Spec.table(211)" 'media cards 1
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_media_wallet_cards_1(cpd, leventrec, y, iWho)
                    Case "Spec.table(212)" 'media cards 2
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_media_wallet_cards_2(cpd, leventrec, y, iWho)

                    Case "Spec.table(213)" 'outcomes
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_outcomes(cpd, leventrec, y, iWho)
                    Case "Spec.table(214)" 'items
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_items(cpd, leventrec, y, iWho)
                    Case "Spec.table(215)" 'equipment log
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_equipment_log(cpd, leventrec, y, iWho)
                    Case "Spec.table(216)" 'register
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_register(cpd, leventrec, y, iWho)

                    Case "Spec.table(217)" 'body chart
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        Dim top As Long = y
                        ' Loading the body chart into picLogo replaces the logo image, so any
                        ' later read of picLogo.Image in this pass gets the chart.
                        frmOEMain.picLogo.Load(IO.Path.Combine(sApppath, "images", "bodies.jpg"))

                        Dim rio2 As New RenderImage(cpd)
                        rio2.Style.ImageAlign.StretchHorz = True
                        rio2.Style.ImageAlign.StretchVert = True
                        rio2.Style.ImageAlign.AlignVert = ImageAlignVertEnum.Top
                        rio2.Style.ImageAlign.AlignHorz = ImageAlignHorzEnum.Left
                        ' The chart is drawn 300 wide and 750 tall at x 200, aligned top-left,
                        ' starting at the anchor.
                        cpd.RenderDirectImage(200, y, frmOEMain.picLogo.Image, 300, 750, rio2.Style)
                        y = top
                        ' y is reset to the chart's top, and an empty 10-by-10 text is placed 20
                        ' above it. That makes this text, not the chart, the last rendered object,
                        ' so a following marker anchors near the chart's top.
                        cpd.RenderDirectText(0, y - 20, "", 10, 10, lDocstyle2)
                    Case "Spec.table(218)" 'Injury Report Details
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_injury_report_details(cpd, leventrec, y, iWho)

                    Case "Spec.table(219)" 'rams risks
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_rams_risks(cpd, leventrec, y, iWho)
                    Case "Spec.table(220)" 'rams risks 2
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_rams_factors_strategies(cpd, leventrec, y, iWho)
                    Case "Spec.table(221)" 'criticals
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_criticals(cpd, leventrec, y, iWho)
                    Case "Spec.table(222)" 'docs and comps
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_docs_and_competencies(cpd, leventrec, y, iWho)
                    Case "Spec.table(223)" 'hazards
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_hazards(cpd, leventrec, y, iWho)
                    Case "Spec.table(224)" 'check list
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_SAP(cpd, leventrec, y, iWho)

                        '================= official documents =============================

                    Case "Spec.table(302)", "Spec.table(502)" 'MED CONS
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        ' From the 300 series on, helpers receive lrec instead of leventrec.
                        ' Paired 300- and 500-series codes, such as 302 and 502, share one helper.
                        render_medical_conditions(cpd, lrec, y, iWho)
                    Case "Spec.table(303)", "Spec.table(503)" 'MEDICATIONS
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_medications(cpd, lrec, y, iWho)
                    Case "Spec.table(304)", "Spec.table(504)" 'ALLERGIES
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_allergies(cpd, lrec, y, iWho)
                    Case "Spec.table(305)", "Spec.table(505)" 'CONSENTS
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_consents(cpd, lrec, y, iWho)
                    Case "Spec.table(307)" 'Meds Administered
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_meds_administered(cpd, lrec, y, iWho)
                    Case "Spec.table(306)", "Spec.table(508)" 'SKILLS AND CLUBS
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_aquatic_checks(cpd, lrec, y, iWho)
                    Case "Spec.table(308)" 'COMMENT   -----Genewrcomment
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_general_comment(cpd, lrec, y, iWho)

                    Case "Spec.table(309)" 'medical photo
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        ' render_photo's last two arguments are fixed per marker: 309, 310 and 311
                        ' pass 0 with 0, 1 and 2, while 509 passes 1 with 0.
                        render_photo(cpd, lrec, y, 0, 0)
                    Case "Spec.table(310)" 'aquatics photo
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_photo(cpd, lrec, y, 0, 1)
                    Case "Spec.table(311)" 'meds photo
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_photo(cpd, lrec, y, 0, 2)
                    Case "Spec.table(312)" 'signature
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        ' The signature helper takes only the record and anchor, with no iWho.
                        render_signature(cpd, lrec, y)
                    Case "Spec.table(313)" 'footprint photo
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_footprint(cpd, lrec, y, 0)

                    Case "Spec.table(506)" 'SKILLS AND CLUBS
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        ' Codes 506 and 507 have their own staff helpers, while 508 shares
                        ' render_aquatic_checks with 306.
                        render_staff_skills(cpd, lrec, y, iWho)
                    Case "Spec.table(507)" 'SKILLS AND CLUBS
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_staff_others(cpd, lrec, y, iWho)


                    Case "Spec.table(509)" 'aquatics photo
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_photo(cpd, lrec, y, 1, 0)


                    Case "Spec.table(808)" 'Staff Skills 1
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        ' The 808 to 814 markers pair with the 801 portrait break above, and their
                        ' helpers receive lrec like the other staff-side markers.
                        render_staff_standards_1(cpd, lrec, y, iWho)
                    Case "Spec.table(809)" 'Staff Skills 2
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_staff_standards_2(cpd, lrec, y, iWho)
                    Case "Spec.table(810)" 'Staff Skills 3
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_staff_standards_3(cpd, lrec, y, iWho)
                    Case "Spec.table(811)" 'Staff Skills 4
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_staff_standards_4(cpd, lrec, y, iWho)
                    Case "Spec.table(812)" 'Sfaey Procedures
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_safety_procedures(cpd, lrec, y, iWho)
                    Case "Spec.table(813)" 'school staff attending
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_school_staff_attending(cpd, lrec, y, iWho)
                    Case "Spec.table(814)" 'provider staff attending
                        y = cpd.LastRenderedInfo.RenderedArea.Bottom
                        render_provider_staff_attending(cpd, lrec, y, iWho)
                End Select

            Else
                ' Loading the fragment into rtb1 turns it into plain text so blank fragments can
                ' be detected. A fragment holding only whitespace is skipped and adds no empty
                ' block.
                frmOEMain.rtb1.Rtf = sRTFs(i)

                s = frmOEMain.rtb1.Text
                If Trim(s) <> "" Then
                    Dim thr As Long = cpd.AvailableBlockFlowHeight

                    Dim sst As New C1DocStyle(cpd)
                    Dim ldf As New LineDef
                    ldf.WidthPt = 2
                    Dim unr As New UnitRectangle
                    Dim un As New Unit
                    un = "3mm"
                    unr.LeftUnit = un
                    sst.Padding = unr

                    ' The original RTF, not rtb1's plain text, is rendered, so formatting is kept.
                    ' As a block render it advances the flow and sets the bottom that the next
                    ' marker anchors to.
                    cpd.RenderBlockRichText(sRTFs(i))

                End If

            End If
        Next i


    End Sub


End Module

' Prints the medical section of a roster member's form: a tick grid of medical conditions, a tick
' grid of allergies, a table of conditions and allergies that carry medication details, and a
' consents table. setup_printer must run first on the same document, because it builds the shared
' module fonts and C1DocStyle fields that the render routines draw with, mainly lDocstyle5 and
' lDocstyle6. Each render routine looks up one row by ID in Students when iWho is students or
' extra_swimmers, and in Staff for any other roster. The grids are drawn at absolute ypos pixel
' positions with RenderDirect calls, then blank block lines are emitted.
Imports System.IO
Imports C1.C1PrintDocument
Imports FlexCell

Partial Module OEPrints
#Region "Globals"


#End Region

    ''' <summary>
    ''' Sets page geometry on cpd and rebuilds every shared font and document style against that
    ''' document, so it has to be called once for each new C1PrintDocument before any render routine
    ''' uses lDocstyle or lBlocksolid fields.
    ''' </summary>
    Public Sub setup_printer(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal iOrientation As Integer)
        With cpd
            ' Only 0 gives portrait; any other value, including negatives, gives landscape.
            If iOrientation = 0 Then
                cpd.PageSettings.Landscape = False
            Else
                cpd.PageSettings.Landscape = True
            End If
            cpd.PageSettings.Margins.Left = 30
            cpd.PageSettings.Margins.Right = 30
            cpd.PageSettings.Margins.Top = 25
            cpd.PageSettings.Margins.Bottom = 25
            ' The fixed coordinates, widths and row heights passed to the RenderDirect calls in
            ' this module are read in this pixel unit.
            cpd.DefaultUnit = UnitTypeEnum.Pixel

            ' Zero-height header and footer leave the whole area inside the margins to the body
            ' content.
            cpd.PageHeader.Height = 0
            cpd.PageFooter.Height = 0

        End With

        'BOLD fonts
        sFontname = "Arial"
        ' sFontsize is a scratch value that each New Font reads at that moment, so the order of
        ' the assignments matters: sfont4 shares size 20 with sfont3, sfont6 shares 14 with
        ' sfont5, and sfont12 shares 26 with sfont11. No sfont9 is built here.
        sFontsize = 48
        sfont1 = New Font(sFontname, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sFontsize = 32
        sfont2 = New Font(sFontname, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sFontsize = 20
        sfont3 = New Font(sFontname, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sfont4 = New Font(sFontname, sFontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        sFontsize = 14
        sfont5 = New Font(sFontname, sFontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        sfont6 = New Font(sFontname, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sFontsize = 16
        sfont7 = New Font(sFontname, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sFontsize = 12
        sfont8 = New Font(sFontname, sFontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        sFontsize = 8
        sfont10 = New Font(sFontname, sFontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        sFontsize = 26
        sfont11 = New Font(sFontname, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sfont12 = New Font(sFontname, sFontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        'Set font
        lDocstyle1 = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyle1.Font = sfont1

        lDocstyle2 = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyle2.Font = sfont2

        lDocstyle3 = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyle3.Font = sfont3

        lDocstyle4 = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyle4.Font = sfont4

        lDocstyle5 = New C1.C1PrintDocument.C1DocStyle(cpd)
        ' lDocstyle5 is the wrapping body style that the grids and medication table below use for
        ' cell text.
        lDocstyle5.Font = sfont5
        lDocstyle5.WordWrap = True

        lDocstyle6 = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyle6.Font = sfont6
        lDocstyle6.WordWrap = True

        lDocstyle7 = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyle7.Font = sfont7

        lDocstyle8 = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyle8.Font = sfont8

        lDocstyle9 = New C1.C1PrintDocument.C1DocStyle(cpd)
        ' lDocstyle9 reuses the bold 14-pixel sfont6 but turns the text through 90 degrees.
        lDocstyle9.Font = sfont6
        lDocstyle9.WordWrap = True
        lDocstyle9.TextAngle = 90

        lDocstyle10 = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyle10.Font = sfont10

        lDocstyle11 = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyle11.Font = sfont11

        lDocstyle12 = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyle12.Font = sfont12

        'Solid for primary address bar
        lBlocksolid = New C1.C1PrintDocument.C1DocStyle(cpd)
        lBlocksolid.Font = sfont1
        lBlocksolid.BackColor = Color.Cornsilk
        lBlocksolid2 = New C1.C1PrintDocument.C1DocStyle(cpd)
        lBlocksolid2.Font = sfont1
        lBlocksolid2.BackColor = Color.Khaki
        lBlocksolid2.ShapeLine.WidthPt = 2

    End Sub

    ''' <summary>
    ''' Draws a three-column grid of condition names starting at ypos and ticks each name found in
    ''' the person's stored Medical conditions text. Both the list and the table depend on iWho.
    ''' </summary>
    Private Sub render_medical_conditions(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)
        'list of things to tick off for medical conditions
        Dim sMedes As String
        Dim iCount As Integer
        Dim iCount2 As Integer
        Dim iRows As Integer
        Dim iLine As Integer
        Dim iCurrentrow As Integer
        Dim iNextPipe As Integer
        Dim i As Integer
        Dim s As String
        Dim w As WDABase
        Dim dt As DataTable
        Dim smedicalconditions As String

        'Get the medications from the defaults.ini file
        If iWho = Enums.rosters.students Or iWho = Enums.rosters.extra_swimmers Then
            sMedes = get_default("Medical conditions")
            If sMedes = "" Then
                ' Items must each end with a pipe; the count and the drawing loop both key on
                ' pipes, so text after the last pipe is never drawn.
                sMedes = "ADHD|Asthma|Chronic nose bleeds|Colour bindness|Diabetes|Dizzy spells|Epilepsy|Hearing|Heart condition|Migrane|Speech|Travel sickness|Vision|Bedwetting *|Sleep walking *|"
            End If
        Else
            sMedes = get_default("Staff medical conditions")
            If sMedes = "" Then
                sMedes = "Migraine|Diabetes|Chronic nose bleeds|Colour blindness|Epilepsy|Travel sickness|Heart condition|Asthma|Fits of any type|Dizzy spells|"
            End If
        End If

        'Get the medications presently logged for this person.

        smedicalconditions = ""
        w = New WDABase
        w.OpenConnection()
        If iWho = Enums.rosters.students Or iWho = Enums.rosters.extra_swimmers Then
            w.SQL = "Select [Medical conditions] from [Students] where [ID] = " & lrec
        Else
            w.SQL = "Select [Medical conditions] from [Staff] where [ID] = " & lrec
        End If
        w.InitialiseCommand()
        w.InitialiseDataAdapter()
        dt = New DataTable
        w.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            ' Only the first returned row is used, appended to the empty string.
            smedicalconditions &= dt.Rows(0).Item(0) 'There can only be one munger.
        End If
        dt.Dispose()
        w.Dispose()


        'Render the boxes
        'First work out the number of lines required
        iCount = 0
        ' Counts pipes, which equals the number of items because every item is pipe-terminated.
        For i = 1 To Len(sMedes)
            If Mid(sMedes, i, 1) = "|" Then
                iCount += 1
            End If
        Next
        ' Three items per row, rounded up: 15 items give Int(14/3)+1 = 5 rows, 10 items give
        ' Int(9/3)+1 = 4, and an empty list gives Int(-1/3)+1 = 0 rows.
        iRows = (Int((iCount - 1) / 3) + 1)
        ' The outer box spans x 20 to 680, i.e. three 220-pixel columns, with 32-pixel rows.
        cpd.RenderDirectRectangle(20, ypos, 680, ypos + iRows * 32, lDocstyle5)
        For iCount = 1 To iRows - 1
            cpd.RenderDirectLine(20, ypos + 32 * iCount, 680, ypos + 32 * iCount)
        Next
        'Draw the verticals
        cpd.RenderDirectLine(240, ypos, 240, ypos + 32 * iRows)
        cpd.RenderDirectLine(460, ypos, 460, ypos + 32 * iRows)
        cpd.RenderDirectLine(216, ypos, 216, ypos + 32 * iRows)
        cpd.RenderDirectLine(436, ypos, 436, ypos + 32 * iRows)
        cpd.RenderDirectLine(656, ypos, 656, ypos + 32 * iRows)

        'Text in the boxes, and check/render the tick
        iNextPipe = InStr(sMedes, "|")
        iLine = 0
        iCurrentrow = 0
        ' Walks the list one pipe-terminated item at a time, filling columns 1 to 3 (iLine) across
        ' a row before moving down to the next row (iCurrentrow).
        Do While iNextPipe > 0
            iLine += 1
            If iLine = 4 Then
                iLine = 1
                iCurrentrow += 1
            End If
            s = sLeft(sMedes, iNextPipe - 1)
            ' Text starts at x 26, 246 or 466 and is 180 pixels wide, so it stays left of that
            ' column's tick box.
            cpd.RenderDirectText(26 + (iLine - 1) * 220, ypos + iCurrentrow * 32 + 6, s, 180, 32, lDocstyle5)
            'Has the tick been used for this medication (this person)
            If InStr(smedicalconditions, s) > 0 Then
                ' iLine*220 gives x 220, 440 or 660, each inside the tick box of the matching
                ' column.
                render_tick(cpd, iLine * 220, ypos + iCurrentrow * 32 + 2, 20, 30)
            End If
            ' Drops the item just drawn and its pipe, so the next InStr finds the following item's
            ' pipe.
            sMedes = sRight(sMedes, Len(sMedes) - iNextPipe)
            iNextPipe = InStr(sMedes, "|")
        Loop
        'Pad out a few line
        For iCount = 1 To iRows + 2
            cpd.RenderBlockText(" " & vbCr)
        Next

    End Sub

    ''' <summary>
    ''' Same three-column tick grid as the medical conditions, but for allergies, ticked against the
    ''' person's stored Allergies text.
    ''' </summary>
    Private Sub render_allergies(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)
        'List of stuff to tick off for allergies
        Dim sAllergies As String
        Dim iCount As Integer
        Dim iCount2 As Integer
        Dim iRows As Integer
        Dim iLine As Integer
        Dim iCurrentrow As Integer
        Dim iNextPipe As Integer
        Dim i As Integer
        Dim s As String
        Dim w As WDABase
        Dim dt As DataTable
        Dim sALl As String
        Dim sallergieslogged As String = ""

        'Get the allergies from the defaults.ini file
        If iWho = Enums.rosters.students Or iWho = Enums.rosters.extra_swimmers Then
            'Only kids get told how to fill in allergies (not staff)
            'Older styled advice now left to students to fill in as they like :) ((culturally diverse and all that))
            sAllergies = get_default("Allergies")
            ' With the four-item fallback the grid has Int(3/3)+1 = 2 rows, and the second row
            ' holds only Animal hair in its first column.
            If sAllergies = "" Then sAllergies = "Bees/wasps|Nuts|Antibiotics|Animal hair|"
            sallergieslogged = ""
        Else
            ' Staff always get this fixed list; no defaults key is read for them.
            sAllergies = "Prescription Medication|Food|Insect bites/stings|Other allergies|"
        End If


        'Get the allergies information out of the database
        w = New WDABase

        w.OpenConnection()
        If iWho = Enums.rosters.students Or iWho = Enums.rosters.extra_swimmers Then
            w.SQL = "Select [Allergies] from [Students] where [ID] = " & lrec
        Else
            w.SQL = "Select [Allergies] from [Staff] where [ID] = " & lrec
        End If

        w.InitialiseCommand()
        w.InitialiseDataAdapter()
        dt = New DataTable
        w.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            ' Only the first row's value is appended to the logged text that the tick test
            ' searches.
            sallergieslogged &= dt.Rows(0).Item(0)
        End If
        dt.Dispose()
        w.Dispose()

        'Render the boxes
        'First work out the number of rows required
        iCount = 0
        For i = 1 To Len(sAllergies)
            If Mid(sAllergies, i, 1) = "|" Then
                iCount += 1
            End If
        Next
        ' Same rounding-up rule as for conditions: three items per 32-pixel row.
        iRows = (Int((iCount - 1) / 3) + 1)
        cpd.RenderDirectRectangle(20, ypos, 680, ypos + iRows * 32, lDocstyle5)
        For iCount = 1 To iRows - 1
            cpd.RenderDirectLine(20, ypos + 32 * iCount, 680, ypos + 32 * iCount)
        Next
        ' Same column and tick-box boundaries as the conditions grid, so the two tables line up on
        ' the page.
        cpd.RenderDirectLine(240, ypos, 240, ypos + 32 * iRows)
        cpd.RenderDirectLine(460, ypos, 460, ypos + 32 * iRows)
        cpd.RenderDirectLine(216, ypos, 216, ypos + 32 * iRows)
        cpd.RenderDirectLine(436, ypos, 436, ypos + 32 * iRows)
        cpd.RenderDirectLine(656, ypos, 656, ypos + 32 * iRows)
        'Text in the boxes
        iNextPipe = InStr(sAllergies, "|")
        iLine = 0
        iCurrentrow = 0
        Do While iNextPipe > 0
            iLine += 1
            If iLine = 4 Then
                iLine = 1
                iCurrentrow += 1
            End If
            s = sLeft(sAllergies, iNextPipe - 1)
            cpd.RenderDirectText(26 + (iLine - 1) * 220, ypos + iCurrentrow * 32 + 6, s, 180, 32, lDocstyle5)
            'Has tick been used
            If InStr(sallergieslogged, s) > 0 Then
                render_tick(cpd, iLine * 220, ypos + iCurrentrow * 32 + 2, 20, 30)
            End If

            ' Removes the drawn item and its pipe before looking for the next pipe.
            sAllergies = sRight(sAllergies, Len(sAllergies) - iNextPipe)
            iNextPipe = InStr(sAllergies, "|")
        Loop
        'Pad out a few lines
        For iCount = 1 To iRows + 2
            cpd.RenderBlockText(" " & vbCr)
        Next

    End Sub

    ''' <summary>
    ''' Builds a two-column table with a heading row, then one row per stored condition entry and
    ''' then per stored allergy entry that does not end in "~", showing the entry's name and its
    ''' medication detail.
    ''' </summary>
    Private Sub render_medications(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)
        'Render a table of conditions/allergies with their medication details
        Dim iCount As Integer
        Dim iCount2 As Integer
        Dim iRows As Integer
        Dim iNextPipe As Integer
        Dim i As Integer
        Dim s As String
        Dim w As WDABase
        Dim dt As DataTable
        Dim sConditions As String = ""
        Dim sAllergies As String = ""
        'Surfed db for students or staff med conditions and allergies
        w = New WDABase
        w.OpenConnection()
        If iWho = Enums.rosters.students Or iWho = Enums.rosters.extra_swimmers Then
            w.SQL = "Select [Medical Conditions] from [Students] where [ID] = " & lrec
        Else
            w.SQL = "Select [Medical Conditions] from [Staff] where [ID] = " & lrec
        End If

        w.InitialiseCommand()
        w.InitialiseDataAdapter()
        dt = New DataTable
        w.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            ' The Medical Conditions value goes into sAllergies first; that variable is reused
            ' later for the Allergies value.
            sAllergies &= dt.Rows(0).Item(0)
        End If
        dt.Dispose()
        w.Dispose()

        'check for medication entries only if na (many of them in the string with identifier)
        'Count medical conditions with medications
        iCount = 0
        ' A pipe not preceded by "~" marks an entry whose text does not end in "~"; these are the
        ' same entries the render loops below draw.
        For i = 1 To Len(sAllergies)
            If Mid(sAllergies, i, 1) = "|" AndAlso Not Mid(sAllergies, i - 1, 1) = "~" Then
                iCount += 1
            End If
        Next
        ' sConditions keeps the conditions text only when at least one such entry exists;
        ' otherwise it stays empty and the first render loop is skipped.
        If iCount > 0 Then
            sConditions = sAllergies

        End If

        'now read allergies for this student 
        w = New WDABase
        w.OpenConnection()
        If iWho = Enums.rosters.students Or iWho = Enums.rosters.extra_swimmers Then
            w.SQL = "Select [Allergies] from [Students] where [ID] = " & lrec
        Else
            w.SQL = "Select [Allergies] from [Staff] where [ID] = " & lrec
        End If

        w.InitialiseCommand()
        w.InitialiseDataAdapter()
        dt = New DataTable
        w.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            ' sAllergies is overwritten only when a row comes back.
            sAllergies = "" & dt.Rows(0).Item(0) 'allergies for students is a string
        End If
        dt.Dispose()
        w.Dispose()

        'Count allergies with medications
        For i = 1 To Len(sAllergies)
            If Mid(sAllergies, i, 1) = "|" AndAlso Not Mid(sAllergies, i - 1, 1) = "~" Then
                iCount += 1
            End If
        Next
        ' One extra row for the heading, added only when there is data; with no entries iRows is
        ' 0.
        If iCount > 0 Then
            'Add the heading row
            iCount += 1
        End If
        'Setup grid for condition
        iRows = iCount
        ' Rows here are 30 pixels high, not the 32 used by the tick grids.
        cpd.RenderDirectRectangle(20, ypos, 680, ypos + iRows * 30, lDocstyle5)
        For iCount = 1 To iRows - 1
            cpd.RenderDirectLine(20, ypos + 30 * iCount, 680, ypos + 30 * iCount)
        Next
        ' After the For loop iCount is iRows whenever iRows is at least 1, so the column divider
        ' runs the full table height.
        cpd.RenderDirectLine(180, ypos, 180, ypos + 30 * iCount)
        ' The heading sits in row 0, so data rows are drawn from row 1 downward.
        cpd.RenderDirectText(26, ypos + 6, "Condition/allergy", 160, 30, lDocstyle6)
        cpd.RenderDirectText(186, ypos + 6, "Medication details", 260, 30, lDocstyle6)

        'Write static data into grid
        iCount = 0
        If Not sConditions = "" Then
            iNextPipe = InStr(sConditions, "|")
            Do While iNextPipe > 0
                s = sLeft(sConditions, iNextPipe - 1)
                sConditions = sRight(sConditions, Len(sConditions) - iNextPipe)
                ' Entries ending in "~" are skipped, matching the counting rule, so rows drawn
                ' agree with rows sized.
                If Not sRight(s, 1) = "~" Then
                    iCount += 1
                    iNextPipe = InStr(s, "~")
                    ' The name column takes the text before the first "~".
                    cpd.RenderDirectText(26, ypos + iCount * 30 + 6, sLeft(s, iNextPipe - 1), 160, 30, lDocstyle5)
                    ' The last character is dropped before the detail is taken: "A~B~C1" gives
                    ' name "A", trims to "A~B~C", and shows "C" after the last "~".
                    s = sLeft(s, Len(s) - 1)
                    iNextPipe = InStrRev(s, "~")
                    cpd.RenderDirectText(186, ypos + iCount * 30 + 6, sRight(s, Len(s) - iNextPipe), 460, 30, lDocstyle5)
                End If
                iNextPipe = InStr(sConditions, "|")
            Loop
        End If

        ' Allergy rows continue the same row numbering, so they follow directly under the
        ' condition rows.
        sConditions = sAllergies
        If Not sConditions = "" Then
            iNextPipe = InStr(sConditions, "|")
            Do While iNextPipe > 0
                s = sLeft(sConditions, iNextPipe - 1)
                sConditions = sRight(sConditions, Len(sConditions) - iNextPipe)
                If Not sRight(s, 1) = "~" Then
                    iCount += 1
                    iNextPipe = InStr(s, "~")
                    cpd.RenderDirectText(26, ypos + iCount * 30 + 6, sLeft(s, iNextPipe - 1), 160, 30, lDocstyle5)
                    ' Only student and extra swimmer allergies have their last character trimmed;
                    ' a staff entry "A~B~C" shows "C" with nothing dropped.
                    If iWho = Enums.rosters.students Or iWho = Enums.rosters.extra_swimmers Then
                        s = sLeft(s, Len(s) - 1)
                    End If
                    iNextPipe = InStrRev(s, "~")
                    cpd.RenderDirectText(186, ypos + iCount * 30 + 6, sRight(s, Len(s) - iNextPipe), 460, 30, lDocstyle5)
                End If
                iNextPipe = InStr(sConditions, "|")
            Loop
        End If
        'Pad out a few lines
        For iCount = 1 To iRows + 2
            cpd.RenderBlockText(" " & vbCr)
        Next

    End Sub

    ''' <summary>
    ''' Prints a shaded two-column header table, then a table of consent statements with "Yes"
    ''' beside each consent recorded for the person: six statements for students and extra swimmers,
    ''' one for staff.
    ''' </summary>
    Private Sub render_consents(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)
        'Render the written consents as a table
        Dim iCount As Integer
        Dim iCount2 As Integer
        Dim iRows As Integer
        Dim iNextPipe As Integer
        Dim i As Integer
        Dim w As WDABase
        Dim dt As DataTable
        Dim sConditions As String
        Dim s As String
        Dim sField As String
        'table formatted for report only
        Dim rt As New RenderTable(cpd)
        rt.Body.StyleTableCell.Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Bold)
        rt.Columns.AddSome(2)
        rt.Body.Rows.AddSome(1)
        rt.Body.Rows(0).HeightStr = "0.6cm"
        rt.Columns(0).WidthStr = "14.0cm"
        rt.Columns(1).WidthStr = "3.0cm"
        rt.StyleTableCell.BackColor = Color.PaleGoldenrod
        rt.Body.Cell(0, 0).RenderText.Text = "Agreement to :"
        rt.Body.Cell(0, 1).RenderText.Text = "Consent"
        cpd.RenderBlock(rt)
        rt.Dispose()
        rt = New RenderTable(cpd) 'second line maybe simple text only with no special style shading
        rt.Columns.AddSome(2)
        rt.Columns(0).WidthStr = "14.0cm"
        rt.Columns(1).WidthStr = "3.0cm"
        rt.StyleTableCell.BackColor = Color.White

        'Table with information
        If iWho = Enums.rosters.students Or iWho = Enums.rosters.extra_swimmers Then
            ' Each pass adds one row and fills row iCount-1, so row numbers start at 0 and stay in
            ' step with the statement order.
            For iCount = 1 To 6
                sField = ""
                rt.Body.Rows.AddSome(1)
                w = New WDABase
                w.OpenConnection()
                ' Each case pairs a Students column name with the statement text shown in that
                ' row.
                Select Case iCount
                    Case 1
                        sField = "Panadol"
                        rt.Body.Cell(iCount - 1, 0).RenderText.Text = "Agreement that if prescribed medication needs to be administered, a designated adult will be assigned to do this. I will ensure that prescribed medication is clearly labelled, securely fastened and handed to the designated adult with instructions on its administration"
                    Case 2
                        sField = "Emergency"
                        rt.Body.Cell(iCount - 1, 0).RenderText.Text = "Approval to student receiving any emergency medical, dental, or surgical treatment, including anaesthetic or blood transfusion, as considered necessary by the medical authorities present"
                    Case 3
                        sField = "Med costs"
                        rt.Body.Cell(iCount - 1, 0).RenderText.Text = "Agreement to meet any medical costs not covered by ACC or a community services card"
                    Case 4
                        sField = "Medchanges"
                        rt.Body.Cell(iCount - 1, 0).RenderText.Text = "Agreement to inform the school as soon as possible of any changes in the medical or other circumstances between now and the commencement of the event"
                    Case 5
                        sField = "Sendhome"
                        rt.Body.Cell(iCount - 1, 0).RenderText.Text = "Agreement that if student is involved in a serious disciplinary problem, including the use of illegal substances and/or alcohol, or actions that threaten the safety of others, s/he will be sent home at parents'/caregivers' expense"
                    Case 6
                        sField = "Publicity"
                        rt.Body.Cell(iCount - 1, 0).RenderText.Text = "Consent to use photos and other media for publicity"
                End Select
                ' A new connection and query are opened for every row, fetching the single column
                ' named by sField.
                w.SQL = "Select [" & sField & "] from [Students] where [ID] = " & lrec
                w.InitialiseCommand()
                w.InitialiseDataAdapter()
                dt = New DataTable
                w.FillDataTable(dt)
                sConditions = ""
                If dt.Rows.Count > 0 Then
                    s = sConditions & dt.Rows(0).Item(0)
                    ' "Yes" appears only when the value's text is exactly "True"; any other value,
                    ' including false, leaves the consent cell blank.
                    If s = "True" Then
                        rt.Body.Cell(iCount - 1, 1).RenderText.Text = "Yes"
                    End If
                End If
                dt.Dispose()
                w.Dispose()
            Next
        Else
            ' Staff get a single row whose consent comes from the Staff Panadol column.
            sField = ""
            rt.Body.Rows.AddSome(1)
            w = New WDABase
            w.OpenConnection()
            sField = "Panadol"
            rt.Body.Cell(0, 0).RenderText.Text = "Agreement to administer medications if necessary"
            w.SQL = "Select [" & sField & "] from [Staff] where [ID] = " & lrec
            w.InitialiseCommand()
            w.InitialiseDataAdapter()
            dt = New DataTable
            w.FillDataTable(dt)
            sConditions = ""
            If dt.Rows.Count > 0 Then
                s = sConditions & dt.Rows(0).Item(0)
                ' For staff the test is on the text "-1" rather than "True", so only a value that
                ' reads as -1 shows "Yes".
                If s = "-1" Then
                    rt.Body.Cell(0, 1).RenderText.Text = "Yes"
                End If
            End If
            dt.Dispose()
            w.Dispose()
        End If

        cpd.RenderBlock(rt)
        'Collapse a few lines
        For iCount = 1 To 8
            cpd.RenderBlockText(" " & vbCr)
        Next

    End Sub
End Module

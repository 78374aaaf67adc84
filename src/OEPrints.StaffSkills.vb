' Renders the staff qualifications and organisation questionnaire sections of a report into a
' C1PrintDocument. The two table routines each draw a gold header table and then a separate white
' body table with the same column widths, filling the body from the Staff row whose ID is lrec.
' Data comes through WDABase: set SQL, call InitialiseCommand and InitialiseDataAdapter, then
' FillDataTable. The question routines place text at the bottom of the last rendered block and
' pass the same position and a field name to render_boxes. Every routine ends by rendering blank
' block text, which moves the flow down so the next section starts below it.
Option Strict Off
Option Explicit On

Imports C1.C1PrintDocument
Imports C1.Win.C1PrintPreview
Imports System.Drawing.Printing
Imports System.Drawing

Partial Module OEPrints

    ''' <summary>
    ''' Builds a fixed five-row table, one row per qualification. For each row it runs its own query
    ''' against the Staff row for lrec. It writes "Yes" in column 1 (Current) or column 2 (Not
    ''' Current), or leaves both blank when the data does not decide.
    ''' </summary>
    Private Sub render_staff_skills(ByVal cpd As C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)

        Dim sName As String
        Dim i As Integer
        Dim rtable As C1.C1PrintDocument.RenderTable
        Dim oData As WDABase
        Dim dt As DataTable
        Dim sVal As String

        ' The body goes in a second table, so its widths must repeat the header's 5 + 3 + 3 + 6 =
        ' 17 cm. If they differ, the columns will not line up under the headings.
        rtable = New C1.C1PrintDocument.RenderTable(cpd)
        rtable.Body.StyleTableCell.Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Bold)
        rtable.Columns.AddSome(4)
        rtable.Body.Rows.AddSome(1)
        rtable.Body.Rows(0).HeightStr = "0.6cm"

        rtable.Columns(0).WidthStr = "5.0cm"
        rtable.Columns(1).WidthStr = "3.0cm"
        rtable.Columns(2).WidthStr = "3.0cm"
        rtable.Columns(3).WidthStr = "6.0cm"

        rtable.StyleTableCell.BackColor = Color.PaleGoldenrod

        rtable.Body.Cell(0, 0).RenderText.Text = "Qualification"
        rtable.Body.Cell(0, 1).RenderText.Text = "Current"
        rtable.Body.Cell(0, 2).RenderText.Text = "Not Current"
        rtable.Body.Cell(0, 3).RenderText.Text = "Notes (recent experience)"
        cpd.RenderBlock(rtable)
        rtable.Dispose()

        rtable = New C1.C1PrintDocument.RenderTable(cpd)
        rtable.Columns.AddSome(4)
        rtable.Columns(0).WidthStr = "5.0cm"
        rtable.Columns(1).WidthStr = "3.0cm"
        rtable.Columns(2).WidthStr = "3.0cm"
        rtable.Columns(3).WidthStr = "6.0cm"

        rtable.StyleTableCell.BackColor = Color.White

        ' Each pass adds exactly one row before writing to it, so row i - 1 exists when its cells
        ' are set. The Select then fills that row.
        For i = 1 To 5
            sVal = ""
            rtable.Body.Rows.AddSome(1)
            Select Case i
                Case 1  'Car Licence
                    rtable.Body.Cell(i - 1, 0).RenderText.Text = "Car driver's licence"
                    oData = New WDABase
                    oData.OpenConnection()
                    oData.SQL = "Select [License No],[License Areas],[License Issue date],[License Expiry date] from [Staff] where [ID] = " & lrec
                    oData.InitialiseCommand()
                    oData.InitialiseDataAdapter()
                    dt = New DataTable
                    oData.FillDataTable(dt)
                    ' A cell is marked only when all of these hold: a row exists, the licence
                    ' number is non-empty, the areas contain "Car", and the expiry parses as a
                    ' date. "" & value turns a DBNull into "". For example, expiry tomorrow gives
                    ' DateDiff 1 and marks Current, while expiry today gives 0 and marks Not
                    ' Current.
                    If dt.Rows.Count > 0 Then
                        If "" & dt.Rows(0)(0) <> "" Then
                            ' With no Option Compare, InStr compares case-sensitively here, so
                            ' "car" in the areas text would not match.
                            If InStr("" & dt.Rows(0)(1), "Car") > 0 Then
                                sVal = "" & dt.Rows(0)(3)
                                If sVal <> "" Then
                                    If IsDate(sVal) Then
                                        If DateDiff("d", Today, CDate(sVal)) > 0 Then
                                            rtable.Body.Cell(i - 1, 1).RenderText.Text = "Yes"
                                        Else
                                            rtable.Body.Cell(i - 1, 2).RenderText.Text = "Yes"
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    dt.Dispose()
                    oData.Dispose()

                Case 2  'Bus licence
                    rtable.Body.Cell(i - 1, 0).RenderText.Text = "Passenger service licence"
                    oData = New WDABase
                    oData.OpenConnection()
                    oData.SQL = "Select [License No],[License Areas],[License Issue date],[License Expiry date] from [Staff] where [ID] = " & lrec
                    oData.InitialiseCommand()
                    oData.InitialiseDataAdapter()
                    dt = New DataTable
                    oData.FillDataTable(dt)
                    If dt.Rows.Count > 0 Then
                        If "" & dt.Rows(0)(0) <> "" Then
                            ' Reads the same licence columns as the car row but upper-cases the
                            ' areas first, so "bus", "Bus" and "Passenger" all match. One licence
                            ' can mark both rows.
                            If InStr(UCase("" & dt.Rows(0)(1)), "BUS") > 0 Or InStr(UCase("" & dt.Rows(0)(1)), "PASSENGER") > 0 Then
                                sVal = "" & dt.Rows(0)(3)
                                If sVal <> "" Then
                                    If IsDate(sVal) Then
                                        If DateDiff("d", Today, CDate(sVal)) > 0 Then
                                            rtable.Body.Cell(i - 1, 1).RenderText.Text = "Yes"
                                        Else
                                            rtable.Body.Cell(i - 1, 2).RenderText.Text = "Yes"
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    dt.Dispose()
                    oData.Dispose()

                Case 3  'First aid
                    rtable.Body.Cell(i - 1, 0).RenderText.Text = "First Aid Certificate"
                    oData = New WDABase
                    oData.OpenConnection()
                    oData.SQL = "Select [FACurrent],[FAType],[FAValidDate],[FALapsedDate],[FAComment] from [Staff] where [ID] = " & lrec
                    oData.InitialiseCommand()
                    oData.InitialiseDataAdapter()
                    dt = New DataTable
                    oData.FillDataTable(dt)
                    If dt.Rows.Count > 0 Then
                        If "" & dt.Rows(0)(0) <> "" Then
                            ' A Boolean column concatenated with "" gives "True" or "False". Any
                            ' non-empty value other than "True" is counted as Not Current.
                            If ("" & dt.Rows(0)(0)) = "True" Then
                                rtable.Body.Cell(i - 1, 1).RenderText.Text = "Yes"
                            Else
                                rtable.Body.Cell(i - 1, 2).RenderText.Text = "Yes"
                            End If
                            ' The notes are joined with CR LF so the cell shows type, valid date
                            ' and lapsed date on three lines. A null date prints as an empty value
                            ' after its label.
                            sName = "Type : " & dt.Rows(0)(1) & Chr(13) & Chr(10)
                            sName = sName & "Valid until : " & dt.Rows(0)(2) & Chr(13) & Chr(10)
                            sName = sName & "Date lapsed : " & dt.Rows(0)(3) & Chr(13) & Chr(10)
                            rtable.Body.Cell(i - 1, 3).RenderText.Text = sName
                        End If
                    End If
                    dt.Dispose()
                    oData.Dispose()

                Case 4  'Teacher registration
                    rtable.Body.Cell(i - 1, 0).RenderText.Text = "Teacher registration"
                    oData = New WDABase
                    oData.OpenConnection()
                    oData.SQL = "Select [TRCurrent],[TRComment] from [Staff] where [ID] = " & lrec
                    oData.InitialiseCommand()
                    oData.InitialiseDataAdapter()
                    dt = New DataTable
                    oData.FillDataTable(dt)
                    If dt.Rows.Count > 0 Then
                        ' Unlike the first-aid and life-saving rows, there is no non-empty test
                        ' here. A null TRCurrent still marks Not Current whenever the Staff row
                        ' exists.
                        If ("" & dt.Rows(0)(0)) = "True" Then
                            rtable.Body.Cell(i - 1, 1).RenderText.Text = "Yes"
                        Else
                            rtable.Body.Cell(i - 1, 2).RenderText.Text = "Yes"
                        End If
                        rtable.Body.Cell(i - 1, 3).RenderText.Text = "" & dt.Rows(0)(1)
                    End If
                    dt.Dispose()
                    oData.Dispose()

                Case 5  'Life saving
                    rtable.Body.Cell(i - 1, 0).RenderText.Text = "Life saving Certificate"
                    oData = New WDABase
                    oData.OpenConnection()
                    oData.SQL = "Select [LSCurrent],[LSType],[LSValidDate],[LSLapsedDate],[LSComment] from [Staff] where [ID] = " & lrec
                    oData.InitialiseCommand()
                    oData.InitialiseDataAdapter()
                    dt = New DataTable
                    oData.FillDataTable(dt)
                    If dt.Rows.Count > 0 Then
                        If "" & dt.Rows(0)(0) <> "" Then
                            If ("" & dt.Rows(0)(0)) = "True" Then
                                rtable.Body.Cell(i - 1, 1).RenderText.Text = "Yes"
                            Else
                                rtable.Body.Cell(i - 1, 2).RenderText.Text = "Yes"
                            End If

                            ' Builds the same three-line note layout as the first-aid row, from
                            ' the life-saving columns.
                            sName = "Type : " & dt.Rows(0)(1) & Chr(13) & Chr(10)
                            sName = sName & "Valid until : " & dt.Rows(0)(2) & Chr(13) & Chr(10)
                            sName = sName & "Date lapsed : " & dt.Rows(0)(3) & Chr(13) & Chr(10)
                            rtable.Body.Cell(i - 1, 3).RenderText.Text = sName
                        End If
                    End If
                    dt.Dispose()
                    oData.Dispose()

            End Select
        Next i

        ' The body is rendered once, after all five rows are filled. The trailing blank text
        ' separates this table from the next section.
        cpd.RenderBlock(rtable)
        rtable.Dispose()
        cpd.RenderBlockText(" " & vbCr)

    End Sub 'End render staff skills

    ''' <summary>
    ''' Lists free-form qualifications taken from the single Qualifications field of the Staff row.
    ''' It renders a header (Qualification, Issued by, Notes) and then one body row per
    ''' "|"-terminated record.
    ''' </summary>
    Private Sub render_staff_others(ByVal cpd As C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)

        Dim rtable As C1.C1PrintDocument.RenderTable
        Dim oData As WDABase
        Dim dt As DataTable
        Dim sVal As String
        Dim i As Integer
        Dim j As Integer
        Dim sTemp As String
        Dim sTemp2 As String
        Dim x As Integer
        Dim sDetails As String

        rtable = New C1.C1PrintDocument.RenderTable(cpd)
        rtable.Body.StyleTableCell.Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Bold)
        rtable.Columns.AddSome(3)
        rtable.Body.Rows.AddSome(1)
        rtable.Body.Rows(0).HeightStr = "0.6cm"

        rtable.Columns(0).WidthStr = "4.0cm"
        rtable.Columns(1).WidthStr = "3.0cm"
        rtable.Columns(2).WidthStr = "9.0cm"

        rtable.StyleTableCell.BackColor = Color.PaleGoldenrod

        rtable.Body.Cell(0, 0).RenderText.Text = "Qualification"
        rtable.Body.Cell(0, 1).RenderText.Text = "Issued by"
        rtable.Body.Cell(0, 2).RenderText.Text = "Notes"
        cpd.RenderBlock(rtable)
        rtable.Dispose()

        ' The widths 4 + 3 + 9 = 16 cm must match the header table above so the columns align.
        rtable = New C1.C1PrintDocument.RenderTable(cpd)
        rtable.Columns.AddSome(3)
        rtable.Columns(0).WidthStr = "4.0cm"
        rtable.Columns(1).WidthStr = "3.0cm"
        rtable.Columns(2).WidthStr = "9.0cm"

        rtable.StyleTableCell.BackColor = Color.White

        ' sTemp stays empty when no Staff row is found or the field is null. Either case leads to
        ' the blank-row branch below.
        sTemp = ""
        oData = New WDABase
        oData.SQL = "Select [Qualifications] from [Staff] where [ID] = " & lrec
        oData.InitialiseCommand()
        oData.InitialiseDataAdapter()
        dt = New DataTable
        oData.FillDataTable(dt)
        If dt.Rows.Count > 0 Then sTemp = "" & dt.Rows(0)(0)
        dt.Dispose()
        oData.Dispose()

        If sTemp = "" Then
            ' With no qualifications, three empty 0.6 cm rows are added so the table still prints
            ' with blank lines.
            For i = 1 To 3
                rtable.Body.Rows.AddSome(1)
                rtable.Body.Rows(i - 1).HeightStr = "0.6cm"
            Next i
        Else
            j = 0
            x = InStr(sTemp, "|")
            ' Each record is name~issuer~date gained~type~next due~last refresher~comment~has and
            ' must end with "|". The Has tick is never printed, nor is text after the last "|".
            Do While x > 0
                ' Appending seven "~" ensures that every later InStr for the eight fields finds a
                ' delimiter, even when the record is short, so x - 1 is never negative. For
                ' example, "CPR~Red Cross" becomes "CPR~Red Cross~~~~~~~". The name is "CPR", the
                ' issuer is "Red Cross", the five detail fields are empty, and one "~" is left
                ' over.
                sTemp2 = sLeft(sTemp, x - 1) & "~~~~~~~"
                ' Removes this record and its "|" from sTemp, so the next InStr at the bottom of
                ' the loop looks only at the records still to come.
                sTemp = sRight(sTemp, Len(sTemp) - x)

                x = InStr(sTemp2, "~")
                sDetails = ""
                If x > 0 Then
                    ' j counts the rendered records and gives the row index. The row is added
                    ' before its cells are written.
                    j = j + 1
                    rtable.Body.Rows.AddSome(1)
                    rtable.Body.Cell(j - 1, 0).RenderText.Text = sLeft(sTemp2, x - 1)
                    sTemp2 = sRight(sTemp2, Len(sTemp2) - x)

                    x = InStr(sTemp2, "~")
                    rtable.Body.Cell(j - 1, 1).RenderText.Text = sLeft(sTemp2, x - 1)
                    sTemp2 = sRight(sTemp2, Len(sTemp2) - x)

                    ' Fields three to seven are mapped by position. Empty ones are skipped, and
                    ' vbCrLf goes only between non-empty lines. For example, date "", type
                    ' "Annual", due "", refresher "", comment "Ok" gives "Type : Annual" CR LF
                    ' "Notes : Ok".
                    For i = 1 To 5
                        x = InStr(sTemp2, "~")
                        sVal = sLeft(sTemp2, x - 1)
                        sTemp2 = sRight(sTemp2, Len(sTemp2) - x)
                        If sVal <> "" Then
                            Select Case i
                                Case 1 'Date gained
                                    ' Case 1 assigns rather than appends; this works because
                                    ' sDetails was reset to "" for this record.
                                    sDetails = "Date gained : " & sVal
                                Case 2 'Type
                                    If sDetails <> "" Then sDetails = sDetails & vbCrLf
                                    sDetails = sDetails & "Type : " & sVal
                                Case 3 'Next due
                                    If sDetails <> "" Then sDetails = sDetails & vbCrLf
                                    sDetails = sDetails & "Next due : " & sVal
                                Case 4 'Last refresher
                                    If sDetails <> "" Then sDetails = sDetails & vbCrLf
                                    sDetails = sDetails & "Last refresher : " & sVal
                                Case 5 'Comment
                                    If sDetails <> "" Then sDetails = sDetails & vbCrLf
                                    sDetails = sDetails & "Notes : " & sVal
                            End Select
                        End If
                    Next i
                    ' The Notes cell is left empty when all five detail fields are blank.
                    If sDetails <> "" Then
                        rtable.Body.Cell(j - 1, 2).RenderText.Text = sDetails
                    End If
                End If

                x = InStr(sTemp, "|")
            Loop
        End If

        cpd.RenderBlock(rtable)
        rtable.Dispose()
        cpd.RenderBlockText(" " & vbCr)

    End Sub 'End render staff others

    ''' <summary>
    ''' The incoming ypos is replaced by the bottom of the last rendered block, so the question sits
    ''' just under whatever was drawn before. render_boxes receives that same ypos, so its boxes
    ''' share the question's top edge.
    ''' </summary>
    Private Sub render_staff_standards_1(ByVal cpd As C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)

        ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
        ' Drawn at absolute coordinates with width 460, leaving room on the right for the boxes
        ' that render_boxes places.
        cpd.RenderDirectText(10, ypos, "1. Do you have selection standards for your staff?", 460, 30, lDocstyle5)
        render_boxes(cpd, lrec, ypos, "OrgCrit1", 2, 550, iWho)
        ' This blank block text is what the next section's LastRenderedInfo reads, so it sets
        ' where the following question starts.
        cpd.RenderBlockText(" " & vbCr)

    End Sub 'End render staff standards 1 

    ''' <summary>
    ''' Follows the same pattern as question 1: place the question under the last block, then pass
    ''' "OrgCrit2" to render_boxes.
    ''' </summary>
    Private Sub render_staff_standards_2(ByVal cpd As C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)

        ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
        cpd.RenderDirectText(10, ypos, "2. Do you have training standards for your staff?", 460, 30, lDocstyle5)
        render_boxes(cpd, lrec, ypos, "OrgCrit2", 2, 550, iWho)
        cpd.RenderBlockText(" " & vbCr)

    End Sub 'End render staff standards 2

    ''' <summary>
    ''' Follows the same pattern, with field "OrgCrit3".
    ''' </summary>
    Private Sub render_staff_standards_3(ByVal cpd As C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)

        ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
        cpd.RenderDirectText(10, ypos, "3. Do these standards comply with nationally accepted best practice standards?", 460, 30, lDocstyle5)
        render_boxes(cpd, lrec, ypos, "OrgCrit3", 2, 550, iWho)
        cpd.RenderBlockText(" " & vbCr)

    End Sub 'End render staff standards 3

    ''' <summary>
    ''' Follows the same pattern, with field "OrgCrit4".
    ''' </summary>
    Private Sub render_staff_standards_4(ByVal cpd As C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)

        ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
        cpd.RenderDirectText(10, ypos, "4. Does your organisation regularly monitor compliance with these standards?", 460, 30, lDocstyle5)
        render_boxes(cpd, lrec, ypos, "OrgCrit4", 2, 550, iWho)
        cpd.RenderBlockText(" " & vbCr)

    End Sub 'End render staff standards 4

    ''' <summary>
    ''' Renders five numbered questions, each placed under the previous one. ypos is recomputed from
    ''' the last rendered block before every question. Long questions are split across two
    ''' direct-text lines, the second 18 units lower.
    ''' </summary>
    Private Sub render_safety_procedures(ByVal cpd As C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)

        ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
        ' The width is 560 here rather than the 460 used by the standards questions, so the longer
        ' first line fits before it wraps to the manual second line.
        cpd.RenderDirectText(10, ypos, "1. Are records kept of incidents (fatality, near miss, injury, illness, property damage, ", 560, 30, lDocstyle5)
        cpd.RenderDirectText(10, ypos + 18, "   behavioural problems)?", 560, 30, lDocstyle5)
        render_boxes(cpd, lrec, ypos, "OrgSafety1", 2, 550, iWho)
        ' Three line breaks, instead of the one used in the standards routines, push the flow
        ' below the two-line question before the next ypos is read.
        cpd.RenderBlockText(" " & vbCr & vbCr & vbCr)

        ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
        ' This single-line question still uses three breaks, keeping the spacing the same as for
        ' its two-line neighbours.
        cpd.RenderDirectText(10, ypos, "2. Are logs kept of equipment use?", 460, 30, lDocstyle5)
        render_boxes(cpd, lrec, ypos, "OrgSafety2", 2, 550, iWho)
        cpd.RenderBlockText(" " & vbCr & vbCr & vbCr)

        ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
        ' Same two-line layout as question 1, with the second line indented by leading spaces so
        ' it reads as a continuation.
        cpd.RenderDirectText(10, ypos, "3. Is there a safety/risk management plan (eg RAMS or SAP) and standard operating ", 560, 30, lDocstyle5)
        cpd.RenderDirectText(10, ypos + 18, "   procedures (SOPS) for each activity?", 560, 30, lDocstyle5)
        render_boxes(cpd, lrec, ypos, "OrgSafety3", 2, 550, iWho)
        cpd.RenderBlockText(" " & vbCr & vbCr & vbCr)

        ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
        ' Same two-line layout, linked to the OrgSafety4 field through render_boxes.
        cpd.RenderDirectText(10, ypos, "4. Safety/risk management plans and SOPS (including emergency procedures ) for all ", 560, 30, lDocstyle5)
        cpd.RenderDirectText(10, ypos + 18, "   activities this school will be involved in are attached.", 560, 30, lDocstyle5)
        render_boxes(cpd, lrec, ypos, "OrgSafety4", 2, 550, iWho)
        cpd.RenderBlockText(" " & vbCr & vbCr & vbCr)

        ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
        ' The last question repeats the two-line pattern. Its trailing breaks leave the flow below
        ' it for whatever section is rendered next.
        cpd.RenderDirectText(10, ypos, "5. Can you confirm that personnel allocated for this event meet accepted best practice ", 560, 30, lDocstyle5)
        cpd.RenderDirectText(10, ypos + 18, "   standards for all activities they will lead?", 560, 30, lDocstyle5)
        render_boxes(cpd, lrec, ypos, "OrgSafety5", 2, 550, iWho)
        cpd.RenderBlockText(" " & vbCr & vbCr & vbCr)

    End Sub 'End render safety procedures

End Module

' Renders three attendance-list sections into the C1PrintDocument passed in: two staff grids with
' the same layout, and a participant list for an event. Each staff grid has a two-row header with
' merged cells, followed by eight blank rows to be filled in by hand. The participant routine
' reads the event's student links and looks up each student. It stores the formatted fields in the
' module-level array sHoldem from index 1, sorts them, and renders one single-row table per
' participant. Every routine ends with a blank text line as a spacer. Of the parameters, only lrec
' is read, and only in the participant query.
Option Strict Off
Option Explicit On

Imports C1.C1PrintDocument

Partial Module OEPrints
    ''' <summary>
    ''' The header uses four 4.5cm columns, 18cm in all; "Activity leader" and "Assistant" in row 1
    ''' sit under the "Meets best practice" heading, which spans both of their columns.
    ''' </summary>
    Private Sub render_school_staff_attending(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)
        Dim tbl As New C1.C1PrintDocument.RenderTable(cpd)
        tbl.Body.StyleTableCell.Font = New Font("Tahoma", 8, FontStyle.Bold)
        tbl.Columns.AddSome(4)
        tbl.Body.Rows.AddSome(2)
        tbl.Body.Rows(0).HeightStr = "0.6cm"
        tbl.Body.Rows(1).HeightStr = "0.6cm"
        tbl.Columns(0).WidthStr = "4.5cm"
        tbl.Columns(1).WidthStr = "4.5cm"
        tbl.Columns(2).WidthStr = "4.5cm"
        tbl.Columns(3).WidthStr = "4.5cm"
        tbl.StyleTableCell.BackColor = Color.PaleGoldenrod
        tbl.Body.Cell(0, 0).RenderText.Text = "Name"
        tbl.Body.Cell(0, 1).RenderText.Text = "Activities"
        tbl.Body.Cell(0, 2).RenderText.Text = "Meets best practice requirements*"
        tbl.Body.Cell(1, 2).RenderText.Text = "Activity leader"
        tbl.Body.Cell(1, 3).RenderText.Text = "Assistant"

        tbl.Body.Cell(0, 0).StyleTableCell.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Center
        tbl.Body.Cell(0, 1).StyleTableCell.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Center
        tbl.Body.Cell(0, 2).StyleTableCell.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Center
        tbl.Body.Cell(1, 2).StyleTableCell.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Center
        tbl.Body.Cell(1, 3).StyleTableCell.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Center

        ' These merges hide cells (1,0), (1,1) and (0,3), which is why no text is placed in them.
        With tbl.Body.Cell(0, 0)
            .SpanRows = 2
        End With
        With tbl.Body.Cell(0, 1)
            .SpanRows = 2
        End With
        With tbl.Body.Cell(0, 2)
            .SpanColumns = 2
        End With

        ' The header is rendered and disposed before the body table is built; the body is a
        ' separate RenderTable with the same column widths, so its columns line up under the
        ' header.
        cpd.RenderBlock(tbl)
        tbl.Dispose()
        tbl = New C1.C1PrintDocument.RenderTable(cpd)
        tbl.Columns.AddSome(4)

        tbl.Columns(0).WidthStr = "4.5cm"
        tbl.Columns(1).WidthStr = "4.5cm"
        tbl.Columns(2).WidthStr = "4.5cm"
        tbl.Columns(3).WidthStr = "4.5cm"

        ' Each pass adds one row and sizes index p-1, so the eight passes produce rows 0 to 7, all
        ' empty and 0.8cm tall.
        For p As Integer = 1 To 8
            tbl.Body.Rows.AddSome(1)
            tbl.Body.Rows(p - 1).HeightStr = "0.8cm"
        Next

        cpd.RenderBlock(tbl)
        ' Blank line that separates this grid from whatever is rendered next.
        cpd.RenderBlockText(" " & vbCr)
    End Sub
    ''' <summary>
    ''' Builds the same header and eight-row grid as render_school_staff_attending, line for line,
    ''' so a layout change made to one routine does not reach the other.
    ''' </summary>
    Private Sub render_provider_staff_attending(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)
        Dim tbl As New C1.C1PrintDocument.RenderTable(cpd)
        tbl.Body.StyleTableCell.Font = New Font("Tahoma", 8, FontStyle.Bold)
        tbl.Columns.AddSome(4)
        tbl.Body.Rows.AddSome(2)
        tbl.Body.Rows(0).HeightStr = "0.6cm"
        tbl.Body.Rows(1).HeightStr = "0.6cm"
        tbl.Columns(0).WidthStr = "4.5cm"
        tbl.Columns(1).WidthStr = "4.5cm"
        tbl.Columns(2).WidthStr = "4.5cm"
        tbl.Columns(3).WidthStr = "4.5cm"
        tbl.StyleTableCell.BackColor = Color.PaleGoldenrod
        tbl.Body.Cell(0, 0).RenderText.Text = "Name"
        tbl.Body.Cell(0, 1).RenderText.Text = "Activities"
        tbl.Body.Cell(0, 2).RenderText.Text = "Meets best practice requirements*"
        tbl.Body.Cell(1, 2).RenderText.Text = "Activity leader"
        tbl.Body.Cell(1, 3).RenderText.Text = "Assistant"

        tbl.Body.Cell(0, 0).StyleTableCell.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Center
        tbl.Body.Cell(0, 1).StyleTableCell.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Center
        tbl.Body.Cell(0, 2).StyleTableCell.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Center
        tbl.Body.Cell(1, 2).StyleTableCell.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Center
        tbl.Body.Cell(1, 3).StyleTableCell.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Center

        With tbl.Body.Cell(0, 0)
            .SpanRows = 2
        End With
        With tbl.Body.Cell(0, 1)
            .SpanRows = 2
        End With
        With tbl.Body.Cell(0, 2)
            .SpanColumns = 2
        End With

        cpd.RenderBlock(tbl)
        tbl.Dispose()
        tbl = New C1.C1PrintDocument.RenderTable(cpd)
        tbl.Columns.AddSome(4)

        tbl.Columns(0).WidthStr = "4.5cm"
        tbl.Columns(1).WidthStr = "4.5cm"
        tbl.Columns(2).WidthStr = "4.5cm"
        tbl.Columns(3).WidthStr = "4.5cm"

        For p As Integer = 1 To 8
            tbl.Body.Rows.AddSome(1)
            tbl.Body.Rows(p - 1).HeightStr = "0.8cm"
        Next

        cpd.RenderBlock(tbl)
        cpd.RenderBlockText(" " & vbCr)
    End Sub
    ''' <summary>
    ''' The header has seven columns totalling 27cm (3+3+2.5+6+4+2.5+6); the participant tables
    ''' rendered later repeat these widths so their cells align with it.
    ''' </summary>
    Private Sub render_participants_1(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)
        Dim tbl As New C1.C1PrintDocument.RenderTable(cpd)
        tbl.Body.StyleTableCell.Font = New Font("Tahoma", 8, FontStyle.Bold)
        tbl.Columns.AddSome(7)
        tbl.Body.Rows.AddSome(1)
        tbl.Body.Rows(0).HeightStr = "0.6cm"
        tbl.Columns(0).WidthStr = "3.0cm"
        tbl.Columns(1).WidthStr = "3.0cm"
        tbl.Columns(2).WidthStr = "2.5cm"
        tbl.Columns(3).WidthStr = "6.0cm"
        tbl.Columns(4).WidthStr = "4.0cm"
        tbl.Columns(5).WidthStr = "2.5cm"
        tbl.Columns(6).WidthStr = "6.0cm"
        tbl.StyleTableCell.BackColor = Color.PaleGoldenrod
        tbl.Body.Cell(0, 0).RenderText.Text = "Family Name"
        tbl.Body.Cell(0, 1).RenderText.Text = "First Names"
        tbl.Body.Cell(0, 2).RenderText.Text = "Date of Birth"
        tbl.Body.Cell(0, 3).RenderText.Text = "Address"
        tbl.Body.Cell(0, 4).RenderText.Text = "Net of kin" & vbCrLf & "and relationship"
        tbl.Body.Cell(0, 5).RenderText.Text = "Contact phone number(s)"
        tbl.Body.Cell(0, 6).RenderText.Text = "Relevant Medical Information"

        tbl.Body.Cell(0, 0).StyleTableCell.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Center
        tbl.Body.Cell(0, 1).StyleTableCell.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Center
        tbl.Body.Cell(0, 2).StyleTableCell.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Center
        tbl.Body.Cell(0, 3).StyleTableCell.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Center
        tbl.Body.Cell(0, 4).StyleTableCell.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Center
        tbl.Body.Cell(0, 5).StyleTableCell.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Center
        tbl.Body.Cell(0, 6).StyleTableCell.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Center

        cpd.RenderBlock(tbl)
        tbl.Dispose()

        ' iCount is the number of students found so far and doubles as their row index in sHoldem,
        ' starting at 1.
        Dim iCount As Integer = 0
        Dim strY As String

        Dim woe As New WDABase
        woe.OpenConnection()
        ' lrec is appended directly as the numeric event ID; column 0 of the result is the
        ' student's SMS number and column 1 is the Helper flag.
        woe.SQL = "Select [Student SMS Number],[Helper] from [Student Events] where [Event ID] = " & lrec
        woe.InitialiseCommand()
        woe.InitialiseDataAdapter()

        Dim dt As New DataTable
        woe.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            For p As Integer = 0 To dt.Rows.Count - 1
                Dim wstu As New WDABase
                wstu.OpenConnection()
                ' Single quotes in the SMS number are doubled so that the value stays inside the
                ' SQL string literal.
                wstu.SQL = "Select * from [Students] where [SMS Number] = '" & Replace(dt.Rows(p).Item(0).ToString, "'", "''") & "'"
                wstu.InitialiseCommand()
                wstu.InitialiseDataAdapter()
                Dim dt1 As New DataTable
                wstu.FillDataTable(dt1)
                ' Links with no matching student are skipped without changing iCount, so no gaps
                ' appear in sHoldem.
                If dt1.Rows.Count > 0 Then
                    iCount = iCount + 1
                    ' ReDim Preserve can only grow the last dimension, so the record index is kept
                    ' there; the first dimension stays fixed at 0 to 25 field slots.
                    ReDim Preserve sHoldem(25, iCount + 1)
                    sHoldem(0, iCount) = iCount.ToString
                    ' Slot 1 is the sort key, made from Students columns 1 and 3, which also fill
                    ' slots 2 and 3. All these fields are read by ordinal from Select *, so
                    ' reordering the table's columns changes what is printed.
                    sHoldem(1, iCount) = "" & dt1.Rows(0).Item(1).ToString & dt1.Rows(0).Item(3).ToString
                    sHoldem(2, iCount) = "" & dt1.Rows(0).Item(1).ToString
                    ' The flag is compared as text, so a Boolean True, which converts to "True",
                    ' adds the "(Helper)" suffix.
                    If ("" & dt.Rows(p).Item(1)) = "True" Then sHoldem(2, iCount) = sHoldem(2, iCount) & " (Helper)"
                    sHoldem(3, iCount) = "" & dt1.Rows(0).Item(3).ToString
                    sHoldem(4, iCount) = "" & dt1.Rows(0).Item(9).ToString
                    ' Slot 5 is the address: column 11, plus columns 12 to 14 each on a new line
                    ' when they are not empty.
                    strY = "" & dt1.Rows(0).Item(11).ToString
                    If ("" & dt1.Rows(0).Item(12).ToString <> "") Then strY = strY & vbCr & dt1.Rows(0).Item(12).ToString
                    If ("" & dt1.Rows(0).Item(13).ToString <> "") Then strY = strY & vbCr & dt1.Rows(0).Item(13).ToString
                    If ("" & dt1.Rows(0).Item(14).ToString <> "") Then strY = strY & vbCr & dt1.Rows(0).Item(14).ToString
                    sHoldem(5, iCount) = strY
                    sHoldem(6, iCount) = "" & dt1.Rows(0).Item(20).ToString
                    sHoldem(7, iCount) = "" & dt1.Rows(0).Item(75).ToString
                    strY = ""
                    ' Phone lines: home comes from column 25, or from 16 when 25 is empty. Work
                    ' comes from 26, or, only when 26 is empty, cell from 17. Cell from 27 is
                    ' always added when present. Example: 25 empty, 16="555", 26 empty, 17="777",
                    ' 27="888" gives Hme:555, Cell:777 and Cell:888 on three lines.
                    If ("" & dt1.Rows(0).Item(25).ToString <> "") Then strY = "Hme:" & dt1.Rows(0).Item(25).ToString
                    If ("" & dt1.Rows(0).Item(16).ToString <> "") Then
                        If strY = "" Then strY = "Hme:" & dt1.Rows(0).Item(16).ToString
                    End If
                    If ("" & dt1.Rows(0).Item(26).ToString <> "") Then
                        If strY <> "" Then strY = strY & vbCrLf
                        strY = strY & "Wrk:" & dt1.Rows(0).Item(26).ToString
                    Else
                        If ("" & dt1.Rows(0).Item(17).ToString <> "") Then
                            If strY <> "" Then strY = strY & vbCrLf
                            strY = strY & "Cell:" & dt1.Rows(0).Item(17).ToString
                        End If
                    End If
                    If ("" & dt1.Rows(0).Item(27).ToString <> "") Then
                        If strY <> "" Then strY = strY & vbCrLf
                        strY = strY & "Cell:" & dt1.Rows(0).Item(27).ToString
                    End If
                    sHoldem(8, iCount) = strY
                    ' The medical text is column 44, then a line break if 44 had text, then column
                    ' 41.
                    sHoldem(9, iCount) = "" & dt1.Rows(0).Item(44).ToString
                    If (sHoldem(9, iCount) <> "") Then sHoldem(9, iCount) = sHoldem(9, iCount) & vbCrLf
                    strY = sHoldem(9, iCount) & dt1.Rows(0).Item(41).ToString
                    Dim iLen As Integer = 0
                    ' The loop runs until InStr finds no "~", so each pass has to drop the tilde
                    ' at i2, or the loop would never end.
                    Dim i2 As Integer = InStr(strY, "~")
                    Do While i2 > 0
                        strY = sLeft(strY, i2 - 1) & sRight(strY, Len(strY) - i2)
                        i2 = InStr(strY, "~")
                    Loop
                    ' The Mid statement overwrites each "|" in place, so the length does not
                    ' change; "A|B|C" becomes "A/B/C".
                    iLen = InStr(strY, "|")
                    Do While iLen > 0
                        Mid(strY, iLen, 1) = "/"
                        iLen = InStr(strY, "|")
                    Loop
                    sHoldem(9, iCount) = strY
                End If
                dt1.Dispose()
                wstu.Dispose()
            Next
        End If
        dt.Dispose()
        woe.Dispose()

        ' An exchange sort puts records in ascending order of the slot 1 string key. Swapping
        ' slots 0 to 9 moves the whole record, so every rendered field stays with its participant.
        ' For iCount of 0 or 1, nothing is sorted.
        If iCount > 1 Then
            For p As Integer = 1 To iCount - 1
                For p1 As Integer = p + 1 To iCount
                    If sHoldem(1, p) > sHoldem(1, p1) Then
                        For p2 As Integer = 0 To 9
                            strY = sHoldem(p2, p)
                            sHoldem(p2, p) = sHoldem(p2, p1)
                            sHoldem(p2, p1) = strY
                        Next
                    End If
                Next
            Next
        End If

        ' Each participant gets its own single-row table on a white background, using the header's
        ' widths, and each table is disposed once it has been rendered.
        For p As Integer = 1 To iCount
            tbl = New C1.C1PrintDocument.RenderTable(cpd)
            tbl.Columns.AddSome(7)
            tbl.Columns(0).WidthStr = "3.0cm"
            tbl.Columns(1).WidthStr = "3.0cm"
            tbl.Columns(2).WidthStr = "2.5cm"
            tbl.Columns(3).WidthStr = "6.0cm"
            tbl.Columns(4).WidthStr = "4.0cm"
            tbl.Columns(5).WidthStr = "2.5cm"
            tbl.Columns(6).WidthStr = "6.0cm"
            tbl.StyleTableCell.BackColor = Color.White
            tbl.Body.Rows.AddSome(1)
            Dim iRec As Integer = p
            tbl.Body.Cell(0, 0).RenderText.Text = "" & sHoldem(2, iRec)
            tbl.Body.Cell(0, 1).RenderText.Text = "" & sHoldem(3, iRec)
            tbl.Body.Cell(0, 2).RenderText.Text = "" & sHoldem(4, iRec)
            tbl.Body.Cell(0, 3).RenderText.Text = "" & sHoldem(5, iRec)
            ' The next-of-kin cell shows slot 6 and slot 7 on separate lines.
            tbl.Body.Cell(0, 4).RenderText.Text = "" & sHoldem(6, iRec) & vbCrLf & sHoldem(7, iRec)
            tbl.Body.Cell(0, 5).RenderText.Text = "" & sHoldem(8, iRec)
            tbl.Body.Cell(0, 6).RenderText.Text = "" & sHoldem(9, iRec)

            cpd.RenderBlock(tbl)
            tbl.Dispose()
        Next

        ' Blank line that separates the participant list from whatever follows.
        cpd.RenderBlockText(" " & vbCr)
    End Sub
End Module

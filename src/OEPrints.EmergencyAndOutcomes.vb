' Renders sections of a printed event document into a C1PrintDocument, each routine appending
' fixed-width RenderTable blocks in order to the document passed in. The emergency-phone, outcomes
' and items routines parse strings of records ended by "~" with fields split by "|". The outcomes
' and items strings come from the Events row whose ID is lrec, and the emergency phones come from
' a stored default or a built-in list. The other routines draw numbered blank boxes or repeat one
' image in card-sized cells, loading that image into the shared picLogo on frmOEMain first.
Option Strict Off
Option Explicit On
Imports C1.C1PrintDocument
Partial Module OEPrints


    ''' <summary>
    ''' Draws a bold header row and then one three-column row per emergency-contact record, so every
    ''' row lines up with the header's three 6 cm columns.
    ''' </summary>
    Private Sub render_emergency_phones(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, _
                                        ByVal ypos As Integer, ByVal iWho As Integer)

        ' Emergency phones
        Dim lp As Integer
        Dim a As Integer
        Dim s As String
        Dim sx As String
        ' The header table is rendered and disposed before any data rows are built, so it always
        ' prints first, even when no record is valid.
        Dim rt As RenderTable = New RenderTable(cpd)
        rt.Body.StyleTableCell.Font = New Font("Tahoma", 8.0, FontStyle.Bold)
        rt.Columns.AddSome(3)
        rt.Body.Rows.AddSome(1)
        rt.Body.Rows(0).HeightStr = "0.6cm"
        rt.Columns(0).WidthStr = "6.0cm"
        rt.Columns(1).WidthStr = "6.0cm"
        rt.Columns(2).WidthStr = "6.0cm"
        rt.StyleTableCell.BackColor = Color.PaleGoldenrod
        CType(rt.Body.Cell(0, 0), DocumentElementWithRO).RenderText.Text = "Emergency contact"
        CType(rt.Body.Cell(0, 1), DocumentElementWithRO).RenderText.Text = "Name"
        CType(rt.Body.Cell(0, 2), DocumentElementWithRO).RenderText.Text = "Telephone"
        cpd.RenderBlock(rt)
        rt.Dispose()

        lp = 0

        ' The stored default takes priority, and the built-in list below is used only when it
        ' comes back empty. Each record reads "contact|name|telephone~", and "||" marks an empty
        ' name, as in "Emergency Services||111".
        s = get_default("Emergency phones")
        If s = "" Then
            ' Every built-in record ends with "~" because the loop below only emits text that is
            ' followed by a tilde. Any trailing text without one would be dropped.
            s = "Emergency Services||111~Principal||" & _
            "School:" & vbCrLf & _
            "Home:" & vbCrLf & _
            "Mobile:" & vbCrLf & _
            "~" & _
            "Board of trustees chairperson||Work:" & vbCrLf & "Home:" & vbCrLf & "Mobile:" & vbCrLf & "~" & _
            "School media spokesperson||School:" & vbCrLf & "Home:" & vbCrLf & "Mobile:" & vbCrLf & "~" & _
            "Nearest doctor - medical centre||~" & _
            "Nearest hospital – emergency department||~" & _
            "Nearest police station||~" & _
            "Community constable||~" & _
            "Department of Conservation||~" & _
            "Mountain radio service||~" & _
            "Nearest fire station||~" & _
            "Regional council||~" & _
            "National poisons centre||~" & _
            "Camp manager||~" & _
            "Coast guard||~" & _
            "Civil Defence||~" & _
            "Rape Crisis||~" & _
            "Child, Youth and Family Service (CYFS)||~" & _
            "Animal Control||~" & _
            "Meteorological Service||~" & _
            "School Trustees Association||0800 STA HELP" & "~" & _
            "Department of Labour||~" & _
            "Group Special Education||~" & _
            "Group Special Education" & vbCrLf & "(Ministry of Education)" & vbCrLf & "Traumatic Incident Help||0800 TI HELP" & "~" & _
            "Surf club||~"
        End If

        ' Each pass cuts the leading record off s, up to the next "~", and keeps the remainder.
        ' For example, s = "A||111~B||~" gives sx = "A||111" with s = "B||~", then sx = "B||" with
        ' s = "".
        a = InStr(s, "~")
        Do While (a > 0)
            sx = sLeft(s, a - 1)
            s = sRight(s, Len(s) - a)
            ' A record that is exactly "||" is skipped entirely. Records with no pipe at all are
            ' also skipped by the check on the next test.
            If sx <> "||" Then
                a = InStr(sx, "|")
                If (a > 0) Then
                    'display the line
                    lp = lp + 1
                    ' Each contact gets its own one-row table rendered immediately, so rows appear
                    ' in list order. The body font is not set here, so the header's bold style
                    ' does not carry over.
                    rt = New RenderTable(cpd)
                    rt.Columns.AddSome(3)
                    rt.Columns(0).WidthStr = "6.0cm"
                    rt.Columns(1).WidthStr = "6.0cm"
                    rt.Columns(2).WidthStr = "6.0cm"
                    rt.StyleTableCell.BackColor = Color.White
                    rt.Body.Rows.AddSome(1)
                    ' Worked example: for sx = "A||111", a = 2, so column 0 gets "A" and sx
                    ' becomes "|111". The next InStr gives 1, so the name is sLeft(sx, 0) = "" and
                    ' the telephone is "111". If a record has only one pipe, the name and
                    ' telephone cells stay blank.
                    CType(rt.Body.Cell(0, 0), DocumentElementWithRO).RenderText.Text = sLeft(sx, a - 1)
                    sx = sRight(sx, Len(sx) - a)
                    a = InStr(sx, "|")
                    If a > 0 Then
                        CType(rt.Body.Cell(0, 1), DocumentElementWithRO).RenderText.Text = sLeft(sx, a - 1)
                        CType(rt.Body.Cell(0, 2), DocumentElementWithRO).RenderText.Text = sRight(sx, Len(sx) - a)
                    End If
                    cpd.RenderBlock(rt)
                    rt.Dispose()
                End If
            End If
            a = InStr(s, "~")
        Loop

        ' Two carriage returns leave a gap before whatever section is rendered next.
        cpd.RenderBlockText(vbCr & vbCr)

    End Sub

    ''' <summary>
    ''' Draws ten one-row, 1.0 cm tall boxes, each with a goldenrod "Activity n" label in a 2.5 cm
    ''' column and an empty 15 cm column left for handwriting.
    ''' </summary>
    Private Sub render_venue_safety(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, _
                                    ByVal ypos As Integer, ByVal iWho As Integer)

        ' Entense venue safety and risk activity tables
        Dim ia As Integer
        For ia = 1 To 10

            Dim rt As RenderTable = New RenderTable(cpd)
            rt.Columns.AddSome(2)
            rt.Body.Rows.AddSome(1)
            rt.Body.Rows(0).HeightStr = "1.0cm"
            rt.Columns(0).WidthStr = "2.5cm"
            rt.Columns(1).WidthStr = "15.0cm"
            rt.StyleTableCell.BackColor = Color.White

            ' Only the label cell is centred vertically and coloured, and the wide writing cell
            ' keeps the table's white background.
            rt.Body.Cell(0, 0).StyleTableCell.TextAlignVert = AlignVertEnum.Center
            rt.Body.Cell(0, 0).StyleTableCell.BackColor = Color.Goldenrod

            CType(rt.Body.Cell(0, 0), DocumentElementWithRO).RenderText.Text = "Activity " & ia.ToString

            cpd.RenderBlock(rt)
            rt.Dispose()

        Next

        cpd.RenderBlockText(vbCr & vbCr)

    End Sub

    ''' <summary>
    ''' Same layout as the venue safety boxes, but with a wider 3.0 cm label column holding
    ''' "Passender " followed by the number 1 to 10.
    ''' </summary>
    Private Sub render_passenger_list(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, _
                                    ByVal ypos As Integer, ByVal iWho As Integer)

        ' Entense venue passenger list boxes
        Dim ia As Integer
        For ia = 1 To 10

            Dim rt As RenderTable = New RenderTable(cpd)
            rt.Columns.AddSome(2)
            rt.Body.Rows.AddSome(1)
            rt.Body.Rows(0).HeightStr = "1.0cm"
            rt.Columns(0).WidthStr = "3.0cm"
            rt.Columns(1).WidthStr = "15.0cm"
            rt.StyleTableCell.BackColor = Color.White

            rt.Body.Cell(0, 0).StyleTableCell.TextAlignVert = AlignVertEnum.Center
            rt.Body.Cell(0, 0).StyleTableCell.BackColor = Color.Goldenrod

            CType(rt.Body.Cell(0, 0), DocumentElementWithRO).RenderText.Text = "Passender " & ia.ToString

            cpd.RenderBlock(rt)
            rt.Dispose()

        Next

        cpd.RenderBlockText(vbCr & vbCr)

    End Sub

    ''' <summary>
    ''' Loads Media1.jpg from the images folder under sApppath into the main form's picLogo, then
    ''' prints four rows of two 9.5 cm by 6 cm cells showing it. Image.FromFile throws if the file
    ''' cannot be opened, which stops this section.
    ''' </summary>
    Private Sub render_media_wallet_cards_1(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, _
                                              ByVal ypos As Integer, ByVal iWho As Integer)

        ' Media Wallet cards, lefthand side of card

        frmOEMain.picLogo.Image = Image.FromFile(IO.Path.Combine(sApppath, "images", "Media1.jpg"))

        Dim ia As Integer
        For ia = 1 To 4

            Dim rt As RenderTable = New RenderTable(cpd)
            rt.Columns.AddSome(2)
            rt.Body.Rows.AddSome(1)
            rt.Body.Rows(0).HeightStr = "6.0cm"
            rt.Columns(0).WidthStr = "9.5cm"
            rt.Columns(1).WidthStr = "9.5cm"
            rt.StyleTableCell.BackColor = Color.White

            ' BestFit with stretching in both directions scales the picture to fill each cell
            ' while it stays centred.
            rt.StyleTableCell.ImageAlign.BestFit = True
            rt.StyleTableCell.ImageAlign.StretchHorz = True
            rt.StyleTableCell.ImageAlign.StretchVert = True
            rt.StyleTableCell.ImageAlign.AlignHorz = ImageAlignHorzEnum.Center
            rt.StyleTableCell.ImageAlign.AlignVert = ImageAlignVertEnum.Center

            ' The same RenderImage is placed in both cells, so each row shows the card face twice
            ' side by side.
            Dim img As RenderImage = New RenderImage(cpd)
            img.Image = frmOEMain.picLogo.Image

            CType(rt.Body.Cell(0, 0), DocumentElementWithRO).RenderObject = img
            CType(rt.Body.Cell(0, 1), DocumentElementWithRO).RenderObject = img

            cpd.RenderBlock(rt)
            rt.Dispose()

        Next

    End Sub

    ''' <summary>
    ''' Mirrors the first wallet-card routine with Media2.jpg. It replaces picLogo's image again
    ''' and, unlike the table sections, adds no trailing blank text.
    ''' </summary>
    Private Sub render_media_wallet_cards_2(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, _
                                          ByVal ypos As Integer, ByVal iWho As Integer)

        ' Media Wallet cards, righthand side of card

        frmOEMain.picLogo.Image = Image.FromFile(IO.Path.Combine(sApppath, "images", "Media2.jpg"))

        Dim ia As Integer
        For ia = 1 To 4

            Dim rt As RenderTable = New RenderTable(cpd)
            rt.Columns.AddSome(2)
            rt.Body.Rows.AddSome(1)
            rt.Body.Rows(0).HeightStr = "6.0cm"
            rt.Columns(0).WidthStr = "9.5cm"
            rt.Columns(1).WidthStr = "9.5cm"
            rt.StyleTableCell.BackColor = Color.White

            rt.StyleTableCell.ImageAlign.BestFit = True
            rt.StyleTableCell.ImageAlign.StretchHorz = True
            rt.StyleTableCell.ImageAlign.StretchVert = True
            rt.StyleTableCell.ImageAlign.AlignHorz = ImageAlignHorzEnum.Center
            rt.StyleTableCell.ImageAlign.AlignVert = ImageAlignVertEnum.Center

            Dim img As RenderImage = New RenderImage(cpd)
            img.Image = frmOEMain.picLogo.Image

            CType(rt.Body.Cell(0, 0), DocumentElementWithRO).RenderObject = img
            CType(rt.Body.Cell(0, 1), DocumentElementWithRO).RenderObject = img

            cpd.RenderBlock(rt)
            rt.Dispose()

        Next


    End Sub


    ''' <summary>
    ''' Prints a bold header and then one row per stored learning outcome for event lrec. If the
    ''' stored text is empty, it prints six blank rows instead.
    ''' </summary>
    Private Sub render_outcomes(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, _
                                          ByVal ypos As Integer, ByVal iWho As Integer)


        Dim ia As Integer
        Dim sp As String
        Dim rt As RenderTable

        rt = New RenderTable(cpd)
        rt.Body.StyleTableCell.Font = New Font("Tahoma", 8.0, FontStyle.Bold)
        rt.Columns.AddSome(3)
        rt.Body.Rows.AddSome(1)
        rt.Body.Rows(0).HeightStr = "0.8cm"
        rt.Columns(0).WidthStr = "7.0cm"
        rt.Columns(1).WidthStr = "7.0cm"
        rt.Columns(2).WidthStr = "4.0cm"
        rt.StyleTableCell.BackColor = Color.PaleGoldenrod
        CType(rt.Body.Cell(0, 0), DocumentElementWithRO).RenderText.Text = "Curriculum Areas"
        CType(rt.Body.Cell(0, 1), DocumentElementWithRO).RenderText.Text = "Learning Outcomes"
        CType(rt.Body.Cell(0, 2), DocumentElementWithRO).RenderText.Text = "Achieved: Yes/No"
        cpd.RenderBlock(rt)
        rt.Dispose()

        'get the event record and load its outcomes
        Dim db As WDABase
        ' The connection steps run in order: open, set SQL, initialise the command and adapter,
        ' then fill. lrec is concatenated directly as the row ID.
        db = New WDABase()
        db.OpenConnection()
        db.SQL = "Select [Outcomes] from [Events] " & _
        "where [ID] = " & lrec.ToString
        db.InitialiseCommand()
        db.InitialiseDataAdapter()
        Dim dt As DataTable = New DataTable
        db.FillDataTable(dt)

        ' When no Events row matches, only the header is printed.
        If dt.Rows.Count > 0 Then
            Dim sX As String
            Dim sY As String
            Dim a As Integer

            ' Prefixing "" turns a DBNull field into an empty string, which sends a null column
            ' down the blank-table branch.
            sY = "" & dt.Rows(0)(0)
            If sY <> "" Then
                ' Records read "area|outcome|flag~". For example, "Maths|Count to 10|1~" fills
                ' "Maths", "Count to 10" and "Yes". Any flag other than exactly "1", including an
                ' empty one, prints "No".
                a = InStr(sY, "~")
                Do While (a > 0)
                    sp = sLeft(sY, a - 1)
                    sY = sRight(sY, Len(sY) - a)
                    rt = Nothing
                    rt = New RenderTable(cpd)
                    rt.Body.StyleTableCell.Font = New Font("Tahoma", 8.0, FontStyle.Regular)
                    rt.Columns.AddSome(3)
                    rt.Columns(0).WidthStr = "7.0cm"
                    rt.Columns(1).WidthStr = "7.0cm"
                    rt.Columns(2).WidthStr = "4.0cm"
                    rt.StyleTableCell.BackColor = Color.White
                    rt.Body.Rows.AddSome(1)
                    rt.Body.Rows(0).HeightStr = "0.8cm"
                    a = InStr(sp, "|")
                    ' A record with no pipe is never rendered. A record with only one pipe still
                    ' prints, with just the curriculum area filled.
                    If a > 0 Then
                        CType(rt.Body.Cell(0, 0), DocumentElementWithRO).RenderText.Text = sLeft(sp, a - 1)
                        sp = sRight(sp, Len(sp) - a)
                        a = InStr(sp, "|")
                        If a > 0 Then
                            CType(rt.Body.Cell(0, 1), DocumentElementWithRO).RenderText.Text = sLeft(sp, a - 1)
                            sX = sRight(sp, Len(sp) - a)
                            If sX = "1" Then
                                CType(rt.Body.Cell(0, 2), DocumentElementWithRO).RenderText.Text = "Yes"
                            Else
                                CType(rt.Body.Cell(0, 2), DocumentElementWithRO).RenderText.Text = "No"
                            End If
                        End If
                        cpd.RenderBlock(rt)
                    End If
                    a = InStr(sY, "~")
                Loop
            Else
                ' new blank table
                rt = Nothing
                rt = New RenderTable(cpd)
                rt.Body.StyleTableCell.Font = New Font("Tahoma", 8.0, FontStyle.Regular)
                rt.Columns.AddSome(3)
                rt.Columns(0).WidthStr = "7.0cm"
                rt.Columns(1).WidthStr = "7.0cm"
                rt.Columns(2).WidthStr = "4.0cm"
                rt.StyleTableCell.BackColor = Color.White
                ' Each pass adds one row before setting its height, so index ia - 1 always refers
                ' to the row just added.
                For ia = 1 To 6
                    rt.Body.Rows.AddSome(1)
                    rt.Body.Rows(ia - 1).HeightStr = "0.8cm"
                Next
                cpd.RenderBlock(rt)
            End If
        End If
        dt.Dispose()
        db.Dispose()

        ' A single carriage return separates this section from the next.
        cpd.RenderBlockText(vbCr)

    End Sub

    ''' <summary>
    ''' Prints a bold header, then one ten-row table whose first column holds fixed item names. The
    ''' rating and comment for each row come, in order, from the "rating|comment~" records stored in
    ''' Events.Items for lrec.
    ''' </summary>
    Private Sub render_items(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, _
                                          ByVal ypos As Integer, ByVal iWho As Integer)


        Dim ia As Integer
        Dim a As Integer
        Dim sx As String
        Dim sy As String
        Dim sz As String
        Dim rt As RenderTable

        rt = New RenderTable(cpd)
        rt.Body.StyleTableCell.Font = New Font("Tahoma", 8.0, FontStyle.Bold)
        rt.Columns.AddSome(3)
        rt.Body.Rows.AddSome(1)
        rt.Body.Rows(0).HeightStr = "0.8cm"
        rt.Columns(0).WidthStr = "4.5cm"
        rt.Columns(1).WidthStr = "2.8cm"
        rt.Columns(2).WidthStr = "11.0cm"
        rt.StyleTableCell.BackColor = Color.PaleGoldenrod

        CType(rt.Body.Cell(0, 0), DocumentElementWithRO).RenderText.Text = "Item"
        ' The header cell contains a line break, so the rating header wraps onto two lines within
        ' its 2.8 cm column.
        CType(rt.Body.Cell(0, 1), DocumentElementWithRO).RenderText.Text = "Rating out of 10" & vbCrLf & "1 = low   10 = high"
        CType(rt.Body.Cell(0, 2), DocumentElementWithRO).RenderText.Text = "Comment"

        cpd.RenderBlock(rt)
        rt.Dispose()

        rt = Nothing
        rt = New RenderTable(cpd)
        rt.Body.StyleTableCell.Font = New Font("Tahoma", 8.0, FontStyle.Regular)
        rt.Columns.AddSome(3)
        rt.Columns(0).WidthStr = "4.5cm"
        rt.Columns(1).WidthStr = "2.8cm"
        rt.Columns(2).WidthStr = "11.0cm"
        rt.StyleTableCell.BackColor = Color.White
        ' All ten rows are allocated before the query runs. Their heights and labels are only set
        ' when an Events row is found, so a missing record prints ten unlabelled rows at default
        ' height.
        rt.Body.Rows.AddSome(10)

        Dim db As WDABase
        db = New WDABase()
        db.OpenConnection()
        db.SQL = "Select [Items] from [Events] " & _
        "where [ID] = " & lrec.ToString
        db.InitialiseCommand()
        db.InitialiseDataAdapter()
        Dim dt As DataTable = New DataTable
        db.FillDataTable(dt)

        If dt.Rows.Count > 0 Then
            sz = "" & dt.Rows(0)(0)
            If sz = "" Then
                ' An empty field is replaced with ten empty "|~" records, so every labelled row
                ' still prints with blank rating and comment cells.
                sz = "|~|~|~|~|~|~|~|~|~|~"
            End If
            For ia = 1 To 10
                rt.Body.Rows(ia - 1).HeightStr = "0.8cm"
                ' Row labels are fixed by position, so the first stored record always fills item
                ' 1, the second fills item 2, and so on.
                Select Case ia
                    Case 1
                        CType(rt.Body.Cell(ia - 1, 0), DocumentElementWithRO).RenderText.Text = "1. Pre-event organisation"
                    Case 2
                        CType(rt.Body.Cell(ia - 1, 0), DocumentElementWithRO).RenderText.Text = "2. Objectives met"
                    Case 3
                        CType(rt.Body.Cell(ia - 1, 0), DocumentElementWithRO).RenderText.Text = "3. Travel arrangements"
                    Case 4
                        CType(rt.Body.Cell(ia - 1, 0), DocumentElementWithRO).RenderText.Text = "4. Instruction"
                    Case 5
                        CType(rt.Body.Cell(ia - 1, 0), DocumentElementWithRO).RenderText.Text = "5. Equipment"
                    Case 6
                        CType(rt.Body.Cell(ia - 1, 0), DocumentElementWithRO).RenderText.Text = "6. Suitability of venue"
                    Case 7
                        CType(rt.Body.Cell(ia - 1, 0), DocumentElementWithRO).RenderText.Text = "7. Accommodation"
                    Case 8
                        CType(rt.Body.Cell(ia - 1, 0), DocumentElementWithRO).RenderText.Text = "8. Food"
                    Case 9
                        CType(rt.Body.Cell(ia - 1, 0), DocumentElementWithRO).RenderText.Text = "9. Evening activities"
                    Case 10
                        CType(rt.Body.Cell(ia - 1, 0), DocumentElementWithRO).RenderText.Text = "10. Other"
                End Select
                'get the left section off to the break
                a = InStr(sz, "~")
                ' When fewer than ten records remain, the later rows keep their labels but get no
                ' rating or comment. Records beyond the tenth are never read.
                If a > 0 Then
                    sx = sLeft(sz, a - 1)
                    'remove the line, leaving the rest of the string
                    sz = sRight(sz, Len(sz) - a)
                    ' For sx = "7|Good bus", the rating cell gets "7" and the comment cell gets
                    ' "Good bus". A record without a pipe leaves both cells blank.
                    a = InStr(sx, "|")
                    If a > 0 Then
                        sy = sLeft(sx, a - 1)
                        sx = sRight(sx, Len(sx) - a)
                        CType(rt.Body.Cell(ia - 1, 1), DocumentElementWithRO).RenderText.Text = sy
                        CType(rt.Body.Cell(ia - 1, 2), DocumentElementWithRO).RenderText.Text = sx
                    End If
                End If

            Next
        End If
        dt.Dispose()
        db.Dispose()
        ' The data table is rendered once after the loop, so all ten rows print as a single block
        ' under the header.
        cpd.RenderBlock(rt)

        cpd.RenderBlockText(vbCr)

    End Sub

End Module

' Prints sections of a risk-management form into a C1PrintDocument: blank equipment and register
' grids, a fixed-position injury-report panel, and tables filled from the Events row whose ID is
' lrec. Each table section renders a shaded header table as one block, then a second table with
' identical column widths, so the two print as one grid. The data-driven methods open a WDABase
' connection, read a single text column, and split it on "|" and "~" delimiters into cells.
' render_rams_factors_strategies places its headings relative to LastRenderedInfo, so its output
' depends on what was rendered just before it.
Option Strict Off
Option Explicit On

Imports C1.C1PrintDocument

Partial Module OEPrints

    ''' <summary>
    ''' Produces a blank equipment log: one bold header row, then 16 empty 0.8cm rows, across six
    ''' columns totalling 18.5cm (2.0+1.5+1.5+2.0+5.0+6.5).
    ''' </summary>
    Private Sub render_equipment_log( _
      ByVal cpd As C1.C1PrintDocument.C1PrintDocument, _
      ByVal lrec As Long, _
      ByVal ypos As Integer, _
      ByVal iWho As Integer)
        Dim t2 As C1.C1PrintDocument.RenderTable
        Dim i As Integer

        t2 = New C1.C1PrintDocument.RenderTable(cpd)
        t2.Body.StyleTableCell.Font = New Font( _
          "Tahoma", 8, FontStyle.Bold)
        ' Columns and rows must exist before their widths, heights or cells are indexed, so
        ' AddSome comes first.
        t2.Columns.AddSome(6)
        t2.Body.Rows.AddSome(1)
        t2.Body.Rows(0).HeightStr = "0.8cm"
        t2.Columns(0).WidthStr = "2.0cm"
        t2.Columns(1).WidthStr = "1.5cm"
        t2.Columns(2).WidthStr = "1.5cm"
        t2.Columns(3).WidthStr = "2.0cm"
        t2.Columns(4).WidthStr = "5.0cm"
        t2.Columns(5).WidthStr = "6.5cm"


        ' The table-level cell style shades every header cell; the body table below sets White so
        ' only the header is coloured.
        t2.StyleTableCell.BackColor = Color.PaleGoldenrod
        t2.Body.Cell(0, 0).RenderText.Text = "Gear"
        t2.Body.Cell(0, 1).RenderText.Text = "Total"
        t2.Body.Cell(0, 2).RenderText.Text = "Used"
        t2.Body.Cell(0, 3).RenderText.Text = "Returned"
        t2.Body.Cell(0, 4).RenderText.Text = "Comments"
        t2.Body.Cell(0, 5).RenderText.Text = "Action taken"

        'render the table
        cpd.RenderBlock(t2)
        ' The header is finished once rendered; the body is a separate table so it can use a
        ' regular font and white cells.
        t2.Dispose()
        t2 = Nothing

        'Set the column widths
        t2 = New C1.C1PrintDocument.RenderTable(cpd)

        t2.Body.StyleTableCell.Font = New Font( _
          "Tahoma", 8, FontStyle.Regular)

        ' These widths must stay identical to the header's, or the columns of the two tables will
        ' not line up on the page.
        t2.Columns.AddSome(6)
        t2.Columns(0).WidthStr = "2.0cm"
        t2.Columns(1).WidthStr = "1.5cm"
        t2.Columns(2).WidthStr = "1.5cm"
        t2.Columns(3).WidthStr = "2.0cm"
        t2.Columns(4).WidthStr = "5.0cm"
        t2.Columns(5).WidthStr = "6.5cm"

        t2.StyleTableCell.BackColor = Color.White

        ' Each pass adds one row and sizes the row just added (index i - 1), giving rows 0 to 15.
        For i = 1 To 16
            t2.Body.Rows.AddSome(1)
            t2.Body.Rows(i - 1).HeightStr = "0.8cm"
        Next
        cpd.RenderBlock(t2)

        ' A carriage-return text block leaves a gap before whatever is rendered next.
        cpd.RenderBlockText(vbCr)
    End Sub

    ''' <summary>
    ''' Produces a blank register grid with a two-row header over seven columns (26.9cm in total),
    ''' followed by six tall empty rows for handwritten entries.
    ''' </summary>
    Private Sub render_register( _
      ByVal cpd As C1.C1PrintDocument.C1PrintDocument, _
      ByVal lrec As Long, _
      ByVal ypos As Integer, _
      ByVal iWho As Integer)
        Dim t1 As C1.C1PrintDocument.TableCell
        Dim t2 As C1.C1PrintDocument.TableCell
        Dim t3 As C1.C1PrintDocument.TableCell
        Dim t4 As C1.C1PrintDocument.TableCell
        Dim t5 As C1.C1PrintDocument.TableCell
        Dim t6 As C1.C1PrintDocument.TableCell
        Dim i As Integer

        Dim t1r As C1.C1PrintDocument.RenderTable

        t1r = New C1.C1PrintDocument.RenderTable(cpd)
        t1r.Body.StyleTableCell.Font = New Font( _
          "Tahoma", 9, FontStyle.Bold)
        t1r.Columns.AddSome(7)
        ' Two header rows are needed so "GAPS" can sit above its two sub-headings; only row 0 gets
        ' an explicit height, and row 1 keeps the default.
        t1r.Body.Rows.AddSome(2)
        t1r.Body.Rows(0).HeightStr = "0.8cm"
        t1r.Columns(0).WidthStr = "2.2cm"
        t1r.Columns(1).WidthStr = "2.7cm"
        t1r.Columns(2).WidthStr = "3.2cm"
        t1r.Columns(3).WidthStr = "6.2cm"
        t1r.Columns(4).WidthStr = "5.2cm"
        t1r.Columns(5).WidthStr = "2.7cm"
        t1r.Columns(6).WidthStr = "4.7cm"

        t1r.StyleTableCell.BackColor = Color.PaleGoldenrod
        ' vbCrLf inside the text breaks the heading over several lines so it fits the narrow
        ' column.
        t1r.Body.Cell(0, 0).RenderText.Text = "Month/" & vbCrLf & "Date/s"
        t1r.Body.Cell(0, 1).RenderText.Text = "Curriculum" & vbCrLf & "Area"
        t1r.Body.Cell(0, 2).RenderText.Text = "SOLVELIX Event"
        t1r.Body.Cell(0, 3).RenderText.Text = "Competence" & vbCrLf & "Skill/Experience required"
        t1r.Body.Cell(0, 4).RenderText.Text = "Staff member or outside" & vbCrLf & "provider with required" & vbCrLf & "competence"
        t1r.Body.Cell(0, 5).RenderText.Text = "GAPS"
        t1r.Body.Cell(1, 5).RenderText.Text = "Staff"
        t1r.Body.Cell(1, 6).RenderText.Text = "PD required"

        ' Both sub-heading cells in row 1 are centred too, so they match the merged cells around
        ' them.
        t1r.Body.Cell(0, 0).StyleTableCell.TextAlignVert = AlignVertEnum.Center
        t1r.Body.Cell(0, 0).StyleTableCell.TextAlignHorz = AlignHorzEnum.Center
        t1r.Body.Cell(0, 1).StyleTableCell.TextAlignVert = AlignVertEnum.Center
        t1r.Body.Cell(0, 1).StyleTableCell.TextAlignHorz = AlignHorzEnum.Center
        t1r.Body.Cell(0, 2).StyleTableCell.TextAlignVert = AlignVertEnum.Center
        t1r.Body.Cell(0, 2).StyleTableCell.TextAlignHorz = AlignHorzEnum.Center
        t1r.Body.Cell(0, 3).StyleTableCell.TextAlignVert = AlignVertEnum.Center
        t1r.Body.Cell(0, 3).StyleTableCell.TextAlignHorz = AlignHorzEnum.Center
        t1r.Body.Cell(0, 4).StyleTableCell.TextAlignVert = AlignVertEnum.Center
        t1r.Body.Cell(0, 4).StyleTableCell.TextAlignHorz = AlignHorzEnum.Center
        t1r.Body.Cell(0, 5).StyleTableCell.TextAlignVert = AlignVertEnum.Center
        t1r.Body.Cell(0, 5).StyleTableCell.TextAlignHorz = AlignHorzEnum.Center
        t1r.Body.Cell(1, 5).StyleTableCell.TextAlignVert = AlignVertEnum.Center
        t1r.Body.Cell(1, 5).StyleTableCell.TextAlignHorz = AlignHorzEnum.Center
        t1r.Body.Cell(1, 6).StyleTableCell.TextAlignVert = AlignVertEnum.Center
        t1r.Body.Cell(1, 6).StyleTableCell.TextAlignHorz = AlignHorzEnum.Center

        ' Cells 0 to 4 of row 0 span both header rows, while cell (0,5) spans columns 5 and 6, so
        ' "GAPS" sits above "Staff" and "PD required" in row 1.
        t1 = t1r.Body.Cell(0, 0)
        t1.SpanRows = 2
        t2 = t1r.Body.Cell(0, 1)
        t2.SpanRows = 2
        t3 = t1r.Body.Cell(0, 2)
        t3.SpanRows = 2
        t4 = t1r.Body.Cell(0, 3)
        t4.SpanRows = 2
        t5 = t1r.Body.Cell(0, 4)
        t5.SpanRows = 2
        t6 = t1r.Body.Cell(0, 5)
        t6.SpanColumns = 2

        'render the table
        cpd.RenderBlock(t1r)
        t1r.Dispose()
        t1r = Nothing

        'Now set the column widths
        t1r = New C1.C1PrintDocument.RenderTable(cpd)

        t1r.Body.StyleTableCell.Font = New Font( _
          "Tahoma", 8, FontStyle.Regular)

        ' Same seven widths as the header table, so the blank rows align under the header cells.
        t1r.Columns.AddSome(7)
        t1r.Columns(0).WidthStr = "2.2cm"
        t1r.Columns(1).WidthStr = "2.7cm"
        t1r.Columns(2).WidthStr = "3.2cm"
        t1r.Columns(3).WidthStr = "6.2cm"
        t1r.Columns(4).WidthStr = "5.2cm"
        t1r.Columns(5).WidthStr = "2.7cm"
        t1r.Columns(6).WidthStr = "4.7cm"

        t1r.StyleTableCell.BackColor = Color.White

        ' Six blank rows at 2.3cm each leave room for handwritten entries.
        For i = 1 To 6
            t1r.Body.Rows.AddSome(1)
            t1r.Body.Rows(i - 1).HeightStr = "2.3cm"
        Next
        cpd.RenderBlock(t1r)

        cpd.RenderBlockText(vbCr)
    End Sub

    ''' <summary>
    ''' Draws the injury-report panel with absolute coordinates instead of flow layout: a boxed area
    ''' split into left and right halves, labels, tickboxes and a shaded notice block.
    ''' </summary>
    Public Sub render_injury_report_details(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)
        'Rectangle
        cpd.RenderDirectRectangle(10, ypos, 1040, 700, lDocstyle5)
        ' The vertical line at x 525 divides the panel; left-hand labels start at x 20 and
        ' right-hand labels at x 535, just inside the divider.
        cpd.RenderDirectLine(525, ypos, 525, 700)
        cpd.RenderDirectLine(10, 420, 1040, 420)
        cpd.RenderDirectText(20, ypos + 3, "Narrative", 800, 300, lDocstyle6)
        cpd.RenderDirectText(535, ypos + 3, "Analysis", 800, 300, lDocstyle6)

        cpd.RenderDirectText(20, ypos + 21, "Describe how the injuries happened", 800, 300, lDocstyle8)
        cpd.RenderDirectText(535, ypos + 21, "Include any recommendations, suggestions and/or observations/patterns", 800, 300, lDocstyle8)
        cpd.RenderDirectText(535, ypos + 290, "Follow up: Review of incident", 800, 300, lDocstyle6)
        cpd.RenderDirectText(535, ypos + 308, "Comments made or procedural/programme changes recommended", 800, 300, lDocstyle8)
        cpd.RenderDirectText(535, ypos + 490, "Follow up to: _________________________  Date : _____________________", 800, 300, lDocstyle6)
        cpd.RenderDirectText(535, ypos + 525, "Name :  _____________________________  Signature : _________________", 800, 300, lDocstyle6)

        cpd.RenderDirectText(20, ypos + 290, "Possible physical contact with patient bodily fluid?", 800, 300, lDocstyle6)
        cpd.RenderDirectText(20, ypos + 375, "Patient Report Form completed:", 800, 300, lDocstyle6)
        cpd.RenderDirectText(20, ypos + 458, "Time involved in treatment:", 800, 300, lDocstyle6)
        cpd.RenderDirectText(220, ypos + 458, "______ minutes", 800, 300, lDocstyle5)
        cpd.RenderDirectText(20, ypos + 490, "Signature : ____________________________________________________", 800, 300, lDocstyle6)
        cpd.RenderDirectText(20, ypos + 525, "Name :  ________________________________________________________", 800, 300, lDocstyle6)

        'Yes No boxes
        cpd.RenderDirectText(66, ypos + 325, "No", 800, 300, lDocstyle5)
        cpd.RenderDirectText(150, ypos + 325, "Yes", 800, 300, lDocstyle5)
        cpd.RenderDirectText(200, ypos + 315, "---------------->", 800, 300, lDocstyle2)
        cpd.RenderDirectText(20, ypos + 350, "Type   _________________________________", 800, 300, lDocstyle5)
        cpd.RenderDirectText(66, ypos + 413, "No", 800, 300, lDocstyle5)
        cpd.RenderDirectText(150, ypos + 413, "Yes", 800, 300, lDocstyle5)
        cpd.RenderDirectText(210, ypos + 396, "Given to:", 800, 300, lDocstyle5)
        cpd.RenderDirectText(310, ypos + 396, "Ambulance", 800, 300, lDocstyle5)
        cpd.RenderDirectText(440, ypos + 396, "Doctor", 800, 300, lDocstyle5)
        cpd.RenderDirectText(310, ypos + 430, "Parent", 800, 300, lDocstyle5)
        cpd.RenderDirectText(440, ypos + 430, "Patient", 800, 300, lDocstyle5)
        render_tickbox(cpd, 0, ypos + 335, 36, 20)
        render_tickbox(cpd, 0, ypos + 335, 120, 20)
        render_tickbox(cpd, 0, ypos + 423, 36, 20)
        render_tickbox(cpd, 0, ypos + 423, 120, 20)
        render_tickbox(cpd, 0, ypos + 406, 280, 20)
        render_tickbox(cpd, 0, ypos + 406, 410, 20)
        render_tickbox(cpd, 0, ypos + 440, 280, 20)
        render_tickbox(cpd, 0, ypos + 440, 410, 20)

        ' Filled Rectangle
        cpd.RenderDirectRectangle(400, ypos + 290, 525, ypos + 390, lBlocksolid2)
        cpd.RenderDirectText(422, ypos + 300, "IF 'YES' SEE", 800, 300, lDocstyle6)
        cpd.RenderDirectText(412, ypos + 320, "THE FIRST AID", 800, 300, lDocstyle6)
        cpd.RenderDirectText(409, ypos + 340, "COORDINATOR", 800, 300, lDocstyle6)
        cpd.RenderDirectText(442, ypos + 360, "NOW", 800, 300, lDocstyle6)
    End Sub

    ''' <summary>
    ''' Prints the event's risks as a two-column numbered list, read from the [Risks] column of the
    ''' Events row with ID lrec.
    ''' </summary>
    Private Sub render_rams_risks(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)
        Dim t2 As C1.C1PrintDocument.RenderTable
        Dim lCnt As Integer
        Dim lPos As Integer
        Dim lCnt2 As Integer
        Dim sl As String
        Dim sr As String
        Dim sTmp As String
        Dim tmpDataTable As DataTable
        Dim iDBRows As Integer
        Dim WDA As WDABase

        sl = ""
        sr = ""
        sTmp = ""
        t2 = New C1.C1PrintDocument.RenderTable(cpd)

        t2.Body.StyleTableCell.Font = New Font( _
          "Tahoma", 10, FontStyle.Regular)

        ' Two 9.0cm columns; body rows are added one at a time while the text is parsed.
        t2.Columns.AddSome(2)

        t2.Columns(0).WidthStr = "9.0cm"
        t2.Columns(1).WidthStr = "9.0cm"

        ' Get the info from the db

        iDBRows = 0
        WDA = New WDABase
        WDA.OpenConnection()
        ' lrec selects the single Events row whose risks are printed.
        WDA.SQL = "Select [Risks] from [Events] where [ID] = " & lrec.ToString()
        WDA.InitialiseCommand()
        WDA.InitialiseDataAdapter()
        tmpDataTable = New DataTable()

        WDA.FillDataTable(tmpDataTable)
        If tmpDataTable.Rows.Count > 0 Then
            ' Concatenating with "" turns a DBNull value into an empty string under VB's &
            ' operator.
            sTmp = "" & tmpDataTable.Rows(0).Item(0)
            If sTmp = "" Then
                ' An empty value becomes six delimiters, which parse to six empty items: three
                ' blank rows numbered 1 to 6 for filling in by hand. If no row is found, sTmp
                ' stays "" and the table gets no body rows.
                sTmp = "||||||"
            End If
        End If
        ' The text is fully read before parsing, so the table and connection can be released
        ' first.
        tmpDataTable.Dispose()
        WDA.Dispose()

        ' OK do the risks
        lCnt2 = 0
        lCnt = 1
        lPos = InStr(sTmp, "|")

        While lPos > 0
            If lCnt2 = 0 Then
                lCnt2 = 1
                ' Only text that is followed by a "|" becomes an item; anything after the last "|"
                ' is never printed.
                sl = sLeft(sTmp, lPos - 1)
            Else
                lCnt2 = 2
                sr = sLeft(sTmp, lPos - 1)
            End If

            ' Removes the item just taken, together with its delimiter, so the next InStr finds
            ' the following "|".
            sTmp = sRight(sTmp, Len(sTmp) - lPos)
            If lCnt2 = 2 Then
                iDBRows = iDBRows + 1
                t2.Body.Rows.AddSome(1)
                ' For example, "a|b|c|" first yields a row reading "1  a" and "2  b", after which
                ' lCnt becomes 3.
                t2.Body.Cell(iDBRows - 1, 0).RenderText.Text = lCnt.ToString & "  " & sl
                t2.Body.Cell(iDBRows - 1, 1).RenderText.Text = (lCnt + 1).ToString & "  " & sr
                lCnt = lCnt + 2
                lCnt2 = 0
            End If
            lPos = InStr(sTmp, "|")
        End While

        ' last time through a hanger.
        If lCnt2 = 1 Then
            sr = ""
            iDBRows = iDBRows + 1
            t2.Body.Rows.AddSome(1)
            t2.Body.Cell(iDBRows - 1, 0).RenderText.Text = lCnt.ToString & "  " & sl
            t2.Body.Cell(iDBRows - 1, 1).RenderText.Text = (lCnt + 1).ToString & "  " & sr
            lCnt = lCnt + 2
        End If
        'render the table
        cpd.RenderBlock(t2)
        cpd.RenderBlockText(vbCr)
    End Sub

    ''' <summary>
    ''' For each of four categories (people, equipment, environment, transport), draws a heading and
    ''' a hint line, a shaded "Causal factors / Risk reduction strategies" header, and a table of
    ''' factor/strategy pairs read from that category's column in the Events row with ID lrec.
    ''' </summary>
    Public Sub render_rams_factors_strategies(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)
        Dim t4 As C1.C1PrintDocument.RenderTable
        Dim xpos As Integer
        Dim i As Integer
        Dim lCnt As Integer
        Dim lPos As Integer
        Dim lCnt2 As Integer
        Dim sr As String
        Dim sTmp As String
        Dim WDA As WDABase
        Dim tmpDataTable As DataTable
        Dim lCtlCnt As Integer

        For lCtlCnt = 1 To 4

            sr = ""
            sTmp = ""

            ' The headings are drawn 40 and 10 units above the bottom of the last rendered block,
            ' so they land in the blank space left by the preceding RenderBlockText calls.
            xpos = cpd.LastRenderedInfo.RenderedArea.Bottom

            Select Case lCtlCnt
                Case 1
                    cpd.RenderDirectText(10, xpos - 40, "People", 800, 300, lDocstyle3)
                    cpd.RenderDirectText(10, xpos - 10, "Skills, attitudes,age, fitness, ratios, experience, health etc" & vbCrLf, 800, 300, lDocstyle8)
                Case 2
                    cpd.RenderDirectText(10, xpos - 40, "Equipment", 800, 300, lDocstyle3)
                    cpd.RenderDirectText(10, xpos - 10, "Clothing, shelter, activity, specific gear, safety gear etc" & vbCrLf, 800, 300, lDocstyle8)
                Case 3
                    cpd.RenderDirectText(10, xpos - 40, "Environment", 800, 300, lDocstyle3)
                    cpd.RenderDirectText(10, xpos - 10, "Weather, terrain, water, season etc" & vbCrLf, 800, 300, lDocstyle8)
                Case 4
                    cpd.RenderDirectText(10, xpos - 40, "Transport", 800, 300, lDocstyle3)
                    cpd.RenderDirectText(10, xpos - 10, "Vehicles, drivers, on board behaviour etc" & vbCrLf, 800, 300, lDocstyle8)
            End Select
            xpos = cpd.LastRenderedInfo.RenderedArea.Bottom

            ' The flow gap keeps the header table below the directly drawn heading text.
            cpd.RenderBlockText(vbCrLf)

            Dim t2 As C1.C1PrintDocument.RenderTable
            t2 = New C1.C1PrintDocument.RenderTable(cpd)
            t2.Body.StyleTableCell.Font = New Font( _
              "Tahoma", 9, FontStyle.Bold)
            t2.Columns.AddSome(2)
            t2.Body.Rows.AddSome(1)
            t2.Body.Rows(0).HeightStr = "0.8cm"
            t2.Columns(0).WidthStr = "9.0cm"
            t2.Columns(1).WidthStr = "9.0cm"

            t2.StyleTableCell.BackColor = Color.PaleGoldenrod
            t2.Body.Cell(0, 0).RenderText.Text = "Causal factors"
            t2.Body.Cell(0, 1).RenderText.Text = "Risk reduction strategies"
            cpd.RenderBlock(t2)
            t2.Dispose()
            t2 = Nothing

            t4 = New C1.C1PrintDocument.RenderTable(cpd)
            t4.Columns.AddSome(2)
            t4.Body.StyleTableCell.Font = New Font( _
              "Tahoma", 9, FontStyle.Regular)

            t4.Columns(0).WidthStr = "9.0cm"
            t4.Columns(1).WidthStr = "9.0cm"

            t4.StyleTableCell.BackColor = Color.White
            ' Get some data from the db to fill in the table.
            WDA = New WDABase
            WDA.OpenConnection()
            ' Each loop pass reads a different column for the same lrec; the case values must stay
            ' in step with the heading cases above.
            Select Case lCtlCnt
                Case 1
                    WDA.SQL = "Select [Rams_People] from [Events] where [ID] = " & lrec.ToString()
                Case 2
                    WDA.SQL = "Select [RAMS_Equipment] from [Events] where [ID] = " & lrec.ToString()
                Case 3
                    WDA.SQL = "Select [RAMS_Environment] from [Events] where [ID] = " & lrec.ToString()
                Case 4
                    WDA.SQL = "Select [RAMS_Transport] from [Events] where [ID] = " & lrec.ToString()
            End Select
            sTmp = ""
            WDA.InitialiseCommand()
            WDA.InitialiseDataAdapter()
            tmpDataTable = New DataTable()
            WDA.FillDataTable(tmpDataTable)
            If tmpDataTable.Rows.Count > 0 Then
                sTmp = "" & tmpDataTable.Rows(0).Item(0)
                If sTmp = "" Then
                    ' An empty value becomes six empty "factor|strategy~" records, giving six
                    ' blank rows to fill in by hand.
                    sTmp = "|~|~|~|~|~|~"
                End If
            End If
            tmpDataTable.Dispose()
            WDA.Dispose()

            ' First read how many rows
            lCnt2 = 0
            ' The "~" count sets the number of body rows, so the table can be sized with one
            ' AddSome call; no row found leaves sTmp empty and the table with zero rows.
            For lCnt = 1 To Len(sTmp)
                If Mid(sTmp, lCnt, 1) = "~" Then
                    lCnt2 = lCnt2 + 1
                End If
            Next

            t4.Body.Rows.AddSome(lCnt2)
            ' Each pass cuts the text up to the next "~", then splits that record at its first
            ' "|": for example, "Tired|Rest~Wet|Coats~" gives the rows ("Tired", "Rest") and
            ' ("Wet", "Coats"). Text after the last "~" is ignored.
            For i = 0 To lCnt2 - 1
                lPos = InStr(sTmp, "~")
                sr = sLeft(sTmp, lPos - 1)
                sTmp = sRight(sTmp, Len(sTmp) - lPos)
                lPos = InStr(sr, "|")
                t4.Body.Cell(i, 0).RenderText.Text = sLeft(sr, lPos - 1)
                t4.Body.Cell(i, 1).RenderText.Text = sRight(sr, Len(sr) - lPos)
            Next
            'render the table
            cpd.RenderBlock(t4)
            t4.Dispose()
            t4 = Nothing

            ' Three blank lines after each table leave room above the next category, where that
            ' category's heading is drawn at xpos - 40.
            cpd.RenderBlockText(vbCrLf & vbCrLf & vbCrLf)
        Next
        ' A final carriage return separates this section from whatever follows.
        cpd.RenderBlockText(vbCr)
    End Sub

End Module

' Renders the safety-plan sections of a printed event document into a caller-supplied
' C1PrintDocument. Each public routine opens its own WDABase connection, reads one or more columns
' of the Events row whose ID is lrec, and disposes the connection before drawing anything. It then
' emits a goldenrod header table followed by white body content built by splitting the stored
' text. Stored lists are delimited strings: "|" separates fields or items, "~" ends each record in
' the hazard and SAP columns, and the Criticals column is a string of 0/1 flags. Some routines
' position output from the bottom of whatever was rendered last, so the order in which callers
' invoke them shapes the page layout.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports C1.C1PrintDocument
Partial Module OEPrints

    ''' <summary>
    ''' Prints a heading, a two-column header, and then one titled two-cell table for each critical
    ''' incident whose flag is set in the Events row's Criticals column.
    ''' </summary>
    Public Sub render_criticals(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)

        Dim i As Integer
        Dim ix As Integer
        Dim lEvent As String
        Dim myDataTable As DataTable
        Dim lWDA As WDABase
        Dim lCriexist As String

        ' The incoming ypos is replaced by the bottom of the last rendered item, so the heading is
        ' placed 40 units above that edge whatever the caller passed.
        ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
        cpd.RenderDirectText(210, ypos - 40, "Critical incident management", 800, 300, lDocstyle7)

        ' If no Events row matches, lCriexist stays empty, every Mid test below returns "" and no
        ' incident blocks are printed.
        lCriexist = ""
        lWDA = New WDABase
        lWDA.OpenConnection()
        lWDA.SQL = "Select [Criticals] from [Events] where [ID] = " & lrec.ToString
        lWDA.InitialiseCommand()
        lWDA.InitialiseDataAdapter()
        myDataTable = New DataTable
        lWDA.FillDataTable(myDataTable)
        If myDataTable.Rows.Count > 0 Then
            ' Concatenating with "" turns a database null into an empty string, so a null column
            ' is handled like an empty one.
            lCriexist = "" & myDataTable.Rows(0).Item(0)
            If lCriexist = "" Then
                ' Ten zeros mean one cleared flag for each of the slots "Critical 1" to "Critical
                ' 10", so nothing is printed for them.
                lCriexist = "0000000000"
            End If
        End If
        myDataTable.Dispose()
        lWDA.Dispose()

        Dim rt As RenderTable = New RenderTable(cpd)
        rt.Body.StyleTableCell.Font = New Font("Tahoma", 10, FontStyle.Bold)
        rt.Columns.AddSome(2)
        rt.Body.Rows.AddSome(1)
        rt.Body.Rows(0).HeightStr = "0.8cm"
        rt.Columns(0).WidthStr = "11.0cm"
        rt.Columns(1).WidthStr = "7.0cm"
        rt.StyleTableCell.BackColor = Color.Goldenrod
        DirectCast(rt.Body.Cell(0, 0), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Emergency procedures to manage each identified risk"
        DirectCast(rt.Body.Cell(0, 1), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Emergency gear required"

        cpd.RenderBlock(rt)
        rt.Dispose()

        ' A flowed blank line pushes LastRenderedInfo below the header table, so the first
        ' incident title read from it lands under the header.
        cpd.RenderBlockText(" " & vbCr)

        ' Each character position maps to a default key; for flags "0100000001" only "Critical 2"
        ' and "Critical 10" are printed.
        For ix = 1 To 10

            If Mid(lCriexist, ix, 1) = "1" Then
                ' The default text is expected as title|procedures|gear; for "Flood|Move to high
                ' ground|Radio" the title is "Flood" and the two cells get the other parts.
                lEvent = get_default("Critical " & ix.ToString)


                i = InStr(lEvent, "|")
                ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
                ' The title is drawn directly 10 units above the current bottom, using the first
                ' "|" position found just above.
                cpd.RenderDirectText(10, ypos - 10, sLeft((lEvent), i - 1), 800, 30, lDocstyle6)
                lEvent = sRight((lEvent), Len((lEvent)) - i)
                ' After the title and its separator are cut off, i points at the separator between
                ' the procedures text and the gear text.
                i = InStr(lEvent, "|")

                ' This flowed line moves the flow below the directly drawn title, so the table
                ' that follows does not overlap it.
                cpd.RenderBlockText(" " & vbCr)

                rt = New RenderTable(cpd)
                rt.Body.StyleTableCell.Font = New Font("Tahoma", 9, FontStyle.Regular)
                rt.Columns.AddSome(2)
                rt.Body.Rows.AddSome(1)
                rt.Body.Rows(0).HeightStr = "0.8cm"
                rt.Columns(0).WidthStr = "11.0cm"
                rt.Columns(1).WidthStr = "7.0cm"
                rt.StyleTableCell.BackColor = Color.White
                rt.StyleTableCell.WordWrap = True
                rt.Body.Rows(0).Height = 70
                DirectCast(rt.Body.Cell(0, 0), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = sLeft(lEvent, i - 1)
                DirectCast(rt.Body.Cell(0, 1), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = sRight((lEvent), Len((lEvent)) - i)

                cpd.RenderBlock(rt)
                rt.Dispose()
            End If
            ' Runs for every slot, including cleared ones, so each of the ten positions adds one
            ' line of vertical space.
            cpd.RenderBlockText(vbCr)
        Next ix


    End Sub

    ''' <summary>
    ''' Prints the national standards and recommended policies as framed direct-text blocks, then a
    ''' two-column table pairing competencies with personal attributes, each taken from Events or
    ''' from defaults.
    ''' </summary>
    Public Sub render_docs_and_competencies(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)
        Dim i As Integer
        Dim ix As Integer
        Dim itest As Integer
        Dim lEvent1 As String = ""
        Dim lEvent2 As String = ""
        Dim rContact As String

        Dim myDataTable As DataTable
        Dim lWDA As WDABase

        Dim lSpaces As Integer

        lSpaces = 20

        ypos = cpd.LastRenderedInfo.RenderedArea.Bottom

        ' Beyond 900 units the section starts on a new page, and ypos is reset near the top.
        If ypos > 900 Then
            cpd.NewPage()
            ypos = 30
        End If

        cpd.RenderDirectText(10, ypos - 40, "National Standards applicable", 800, 300, lDocstyle7)

        lWDA = New WDABase
        lWDA.OpenConnection()
        lWDA.SQL = "Select [Docs1] from [Events] where [ID] = " & lrec.ToString
        lWDA.InitialiseCommand()
        lWDA.InitialiseDataAdapter()
        myDataTable = New DataTable
        lWDA.FillDataTable(myDataTable)
        If myDataTable.Rows.Count > 0 Then
            lEvent1 = "" & myDataTable.Rows(0).Item(0)
            If lEvent1 = "" Then
                ' The default is used only when a row exists but the column is empty; with no
                ' matching row lEvent1 stays "".
                lEvent1 = get_default("Docs1")
            End If
        End If
        myDataTable.Dispose()
        lWDA.Dispose()
        'position of objects on the page is not as expected - so why not draw a rectangle around where we want, so we can see  just where we put it
        cpd.RenderDirectRectangle(0, ypos - 10, 700, ypos + 120, lDocstyle7)

        ' The text is drawn at x 25 and the current ypos, within a 700 by 100 area inside the
        ' frame drawn above.
        cpd.RenderDirectText(25, ypos, lEvent1, 700, 100, lDocstyle5)
        'position of objects on the page is not as expected

        ypos = ypos + 170

        ' Each framed block takes 170 units; a block at ypos 760 moves the next to 930, which is
        ' over 900 and forces a new page with ypos 30.
        If ypos > 900 Then
            cpd.NewPage()
            ypos = 30
            ' After a page break fewer flowed blank lines are needed to clear the directly drawn
            ' blocks before the table.
            lSpaces = 10
        End If

        ' Cleared so that text from the Docs1 query cannot carry into the Docs2 block when no row
        ' is found.
        lEvent1 = ""
        lEvent2 = ""
        rContact = ""

        cpd.RenderDirectText(10, ypos - 40, "Policies and guidelines recommended", 800, 300, lDocstyle7)

        lWDA = New WDABase
        lWDA.OpenConnection()
        lWDA.SQL = "Select [Docs2] from [Events] where [ID] = " & lrec.ToString
        lWDA.InitialiseCommand()
        lWDA.InitialiseDataAdapter()
        myDataTable = New DataTable
        lWDA.FillDataTable(myDataTable)
        If myDataTable.Rows.Count > 0 Then
            lEvent1 = "" & myDataTable.Rows(0).Item(0)
            If lEvent1 = "" Then
                ' Same rule as Docs1: the default applies only when the row exists but Docs2 is
                ' empty.
                lEvent1 = get_default("Docs2")
            End If
        End If
        myDataTable.Dispose()
        lWDA.Dispose()
        'position of objects on the page is not as expected - so why not draw a rectangle around where we want, so we can see  just where we put it

        cpd.RenderDirectRectangle(0, ypos - 10, 700, ypos + 120, lDocstyle7)

        cpd.RenderDirectText(25, ypos, lEvent1, 700, 100, lDocstyle5)
        'position of objects on the page is not as expected

        ypos = ypos + 170

        If ypos > 900 Then
            cpd.NewPage()
            ypos = 30
            ' A break here sets 2 even if the earlier break set 10, because the heading now sits
            ' at the top of a fresh page.
            lSpaces = 2
        End If

        cpd.RenderDirectText(10, ypos - 40, "Minimum skills required by leader or staff", 800, 300, lDocstyle7)


        ' The direct text above does not move the flow, so these blank block lines push the
        ' following table down below it; normally 20 lines are used.
        For ix = 1 To lSpaces
            cpd.RenderBlockText(" " & vbCr)
        Next ix


        lWDA = New WDABase
        lWDA.OpenConnection()
        lWDA.SQL = "Select [Competencies],[Attributes] from [Events] where [ID] = " & lrec.ToString
        lWDA.InitialiseCommand()
        lWDA.InitialiseDataAdapter()
        myDataTable = New DataTable
        lWDA.FillDataTable(myDataTable)
        If myDataTable.Rows.Count > 0 Then
            lEvent1 = "" & myDataTable.Rows(0).Item(0)
            lEvent2 = "" & myDataTable.Rows(0).Item(1)
        End If
        myDataTable.Dispose()
        lWDA.Dispose()

        ' These defaults are applied outside the row check, so they also fill in when no Events
        ' row matches.
        If lEvent1 = "" Then
            lEvent1 = get_default("Competencies")
        End If

        If lEvent2 = "" Then
            lEvent2 = get_default("Attributes")
        End If

        Dim rt As RenderTable = New RenderTable(cpd)

        rt.Body.StyleTableCell.Font = New Font("Tahoma", 10, FontStyle.Bold)
        rt.Columns.AddSome(2)
        rt.Body.Rows.AddSome(1)
        rt.Body.Rows(0).HeightStr = "0.8cm"
        rt.Columns(0).WidthStr = "9.0cm"
        rt.Columns(1).WidthStr = "9.0cm"
        rt.StyleTableCell.BackColor = Color.Goldenrod
        DirectCast(rt.Body.Cell(0, 0), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Core competencies for SOLVELIX"
        DirectCast(rt.Body.Cell(0, 1), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Desirable personal attributes include:"

        'write table to output
        cpd.RenderBlock(rt)
        rt.Dispose()

        ' Counts "|" in each list; each "|" closes one item, so "Navigation|First aid|" counts 2.
        i = 0
        ix = 0

        For itest = 1 To Len(lEvent1)
            If Mid(lEvent1, itest, 1) = "|" Then
                i = i + 1
            End If
        Next itest

        For itest = 1 To Len(lEvent2)
            If Mid(lEvent2, itest, 1) = "|" Then
                ix = ix + 1
            End If
        Next itest

        ' The body gets enough rows for the longer of the two lists.
        If i < ix Then
            i = ix
        End If

        rt = New RenderTable(cpd)

        rt.Body.StyleTableCell.Font = New Font("Tahoma", 10, FontStyle.Regular)
        rt.Columns.AddSome(2)
        ' One extra row is added because filling starts at row 1, leaving row 0 blank as a spacer
        ' under the header.
        rt.Body.Rows.AddSome(i + 1)

        rt.Columns(0).WidthStr = "9.0cm"
        rt.Columns(1).WidthStr = "9.0cm"
        rt.StyleTableCell.BackColor = Color.White
        ix = 0

        ' Each piece before a "|" goes into column 0 from row 1 on; any text after the last "|" is
        ' not placed.
        itest = InStr(lEvent1, "|")
        Do While itest > 0
            ix = ix + 1
            DirectCast(rt.Body.Cell(ix, 0), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = sLeft(lEvent1, itest - 1)
            lEvent1 = sRight((lEvent1), Len((lEvent1)) - itest)
            itest = InStr(lEvent1, "|")
        Loop

        ' Column 1 is filled from row 1 on its own, so the shorter list leaves its lower cells
        ' empty.
        ix = 0

        itest = InStr(lEvent2, "|")
        Do While itest > 0
            ix = ix + 1
            DirectCast(rt.Body.Cell(ix, 1), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = sLeft(lEvent2, itest - 1)
            lEvent2 = sRight((lEvent2), Len((lEvent2)) - itest)
            itest = InStr(lEvent2, "|")
        Loop

        cpd.RenderBlock(rt)

        rt.Dispose()

        cpd.RenderBlockText(vbCr)

    End Sub

    ''' <summary>
    ''' Prints the risk register from the Events Hazards column as a four-column table: risk,
    ''' hazard, a Yes/No significance flag and controls.
    ''' </summary>
    Public Sub render_hazards(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)

        Dim rstr As String
        Dim ix As Integer
        Dim itest As Integer
        Dim i As Integer
        Dim lHazards As String
        Dim myDataTable As DataTable
        Dim lWDA As WDABase

        lWDA = New WDABase
        lWDA.OpenConnection()

        lHazards = ""

        ' No default is used here, so an empty or missing Hazards value gives a body table with
        ' zero rows.
        lWDA.SQL = "Select [Hazards] from [Events] where [ID] = " & lrec.ToString
        lWDA.InitialiseCommand()
        lWDA.InitialiseDataAdapter()
        myDataTable = New DataTable
        lWDA.FillDataTable(myDataTable)
        If myDataTable.Rows.Count > 0 Then
            lHazards = "" & myDataTable.Rows(0).Item(0)
        End If
        myDataTable.Dispose()
        lWDA.Dispose()

        Dim rt As RenderTable = New RenderTable(cpd)

        rt.Body.StyleTableCell.Font = New Font("Tahoma", 10, FontStyle.Bold)
        rt.Columns.AddSome(4)
        rt.Body.Rows.AddSome(1)
        rt.Columns(0).WidthStr = "5.5cm"
        rt.Columns(1).WidthStr = "7.0cm"
        rt.Columns(2).WidthStr = "2.4cm"
        ' The four widths add up to 24.9cm, and the body table below uses the same widths so its
        ' columns line up with the header.
        rt.Columns(3).WidthStr = "10.0cm"
        rt.StyleTableCell.BackColor = Color.Goldenrod
        DirectCast(rt.Body.Cell(0, 0), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Risks" & vbCrLf & "What could go wrong?"
        DirectCast(rt.Body.Cell(0, 1), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Hazards" & vbCrLf & "Why would this happen?"
        DirectCast(rt.Body.Cell(0, 2), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Significant?" & vbCrLf & "Yes / No"
        DirectCast(rt.Body.Cell(0, 3), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Controls" & vbCrLf & "How can we prevent it?"

        'write table to output
        cpd.RenderBlock(rt)
        rt.Dispose()

        i = 0

        ' Each "~" ends one record, so the number of "~" characters is the row count; text after
        ' the last "~" is never printed.
        For itest = 1 To Len(lHazards)
            If Mid(lHazards, itest, 1) = "~" Then
                i = i + 1
            End If
        Next itest

        rt = New RenderTable(cpd)

        rt.Body.StyleTableCell.Font = New Font("Tahoma", 10, FontStyle.Regular)
        rt.Columns.AddSome(4)
        rt.Body.Rows.AddSome(i)

        rt.Columns(0).WidthStr = "5.5cm"
        rt.Columns(1).WidthStr = "7.0cm"
        rt.Columns(2).WidthStr = "2.4cm"
        rt.Columns(3).WidthStr = "10.0cm"
        rt.StyleTableCell.BackColor = Color.White

        ' For "Fall|Wet rock|1|Use rope~", row 0 gets "Fall", "Wet rock", "Yes" and "Use rope".
        For itest = 1 To i
            ix = InStr(lHazards, "~")
            ' The record is the text before the next "~", and lHazards keeps the remaining records
            ' for the next pass.
            rstr = sLeft(lHazards, ix - 1)
            lHazards = sRight((lHazards), Len((lHazards)) - ix)
            ix = InStr(rstr, "|")
            ' Each cell is filled only when another "|" follows, so a record with fewer separators
            ' leaves its trailing cells blank.
            If ix > 0 Then
                DirectCast(rt.Body.Cell(itest - 1, 0), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = sLeft(rstr, ix - 1)
                rstr = sRight((rstr), Len((rstr)) - ix)
                ix = InStr(rstr, "|")
                If ix > 0 Then
                    DirectCast(rt.Body.Cell(itest - 1, 1), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = sLeft(rstr, ix - 1)
                    rstr = sRight((rstr), Len((rstr)) - ix)
                    ix = InStr(rstr, "|")
                    If ix > 0 Then
                        ' Only an exact "1" prints "Yes"; "0", an empty field or any other text
                        ' prints "No".
                        If sLeft(rstr, ix - 1) = "1" Then
                            DirectCast(rt.Body.Cell(itest - 1, 2), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Yes"
                        Else
                            DirectCast(rt.Body.Cell(itest - 1, 2), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "No"
                        End If
                        ' The controls cell takes everything after the third "|", including any
                        ' further "|" characters.
                        DirectCast(rt.Body.Cell(itest - 1, 3), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = sRight((rstr), Len((rstr)) - ix)
                        ix = InStr(lHazards, "~")
                    End If
                End If
            End If
        Next itest

        cpd.RenderBlock(rt)

        rt.Dispose()

        ' A flowed line after the table separates it from whatever the next section renders.
        cpd.RenderBlockText(vbCr)

    End Sub

    ''' <summary>
    ''' Prints the safety action plan from the Events SAPS column as a six-column table, using the
    ''' same "~" record and "|" field format as the hazard table.
    ''' </summary>
    Public Sub render_SAP(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)

        Dim rstr As String
        Dim ix As Integer
        Dim itest As Integer
        Dim i As Integer
        Dim lHazards As String
        Dim myDataTable As DataTable
        Dim lWDA As WDABase

        lHazards = ""

        lWDA = New WDABase
        lWDA.OpenConnection()
        ' As with hazards, no default applies, so an empty SAPS value yields a header with no body
        ' rows.
        lWDA.SQL = "Select [SAPS] from [Events] where [ID] = " & lrec.ToString
        lWDA.InitialiseCommand()
        lWDA.InitialiseDataAdapter()
        myDataTable = New DataTable
        lWDA.FillDataTable(myDataTable)
        If myDataTable.Rows.Count > 0 Then
            lHazards = "" & myDataTable.Rows(0).Item(0)
        End If
        myDataTable.Dispose()
        lWDA.Dispose()

        Dim rt As RenderTable = New RenderTable(cpd)

        rt.Body.StyleTableCell.Font = New Font("Tahoma", 10, FontStyle.Bold)
        ' The six widths add up to 26.5cm, and the body table below repeats them to keep its
        ' columns aligned with the header.
        rt.Columns.AddSome(6)
        rt.Body.Rows.AddSome(1)
        rt.Columns(0).WidthStr = "4.5cm"
        rt.Columns(1).WidthStr = "4.5cm"
        rt.Columns(2).WidthStr = "4.5cm"
        rt.Columns(3).WidthStr = "4.0cm"
        rt.Columns(4).WidthStr = "5.0cm"
        rt.Columns(5).WidthStr = "4.0cm"
        rt.StyleTableCell.BackColor = Color.Goldenrod
        DirectCast(rt.Body.Cell(0, 0), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "What significant things could go wrong?"
        DirectCast(rt.Body.Cell(0, 1), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "What could cause it to go wrong?"
        DirectCast(rt.Body.Cell(0, 2), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "How could we [prevent it from going wrong?"
        DirectCast(rt.Body.Cell(0, 3), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Whose responsibility is it?"
        DirectCast(rt.Body.Cell(0, 4), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "When/where will it be done?"
        DirectCast(rt.Body.Cell(0, 5), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Emergency Plan"
        'write table to output
        cpd.RenderBlock(rt)
        rt.Dispose()

        i = 0

        ' One row is made per "~", so a final record with no closing "~" is dropped.
        For itest = 1 To Len(lHazards)
            If Mid(lHazards, itest, 1) = "~" Then
                i = i + 1
            End If
        Next itest

        rt = New RenderTable(cpd)

        rt.Body.StyleTableCell.Font = New Font("Tahoma", 10, FontStyle.Regular)
        rt.Columns.AddSome(6)
        rt.Body.Rows.AddSome(i)

        rt.Columns(0).WidthStr = "4.5cm"
        rt.Columns(1).WidthStr = "4.5cm"
        rt.Columns(2).WidthStr = "4.5cm"
        rt.Columns(3).WidthStr = "4.0cm"
        rt.Columns(4).WidthStr = "5.0cm"
        rt.Columns(5).WidthStr = "4.0cm"
        rt.StyleTableCell.BackColor = Color.White

        ' For "Capsize|Wind|Check forecast|Leader|Before launch|Return~", row 0 fills all six
        ' cells in that order.
        For itest = 1 To i
            ix = InStr(lHazards, "~")
            rstr = sLeft(lHazards, ix - 1)
            lHazards = sRight((lHazards), Len((lHazards)) - ix)
            ix = InStr(rstr, "|")
            ' The nested checks fill cells left to right and stop at the first missing "|",
            ' leaving the rest of that row blank.
            If ix > 0 Then
                DirectCast(rt.Body.Cell(itest - 1, 0), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = sLeft(rstr, ix - 1)
                rstr = sRight((rstr), Len((rstr)) - ix)
                ix = InStr(rstr, "|")
                If ix > 0 Then
                    DirectCast(rt.Body.Cell(itest - 1, 1), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = sLeft(rstr, ix - 1)
                    rstr = sRight((rstr), Len((rstr)) - ix)
                    ix = InStr(rstr, "|")
                    If ix > 0 Then
                        DirectCast(rt.Body.Cell(itest - 1, 2), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = sLeft(rstr, ix - 1)
                        rstr = sRight((rstr), Len((rstr)) - ix)
                        ix = InStr(rstr, "|")
                        If ix > 0 Then
                            DirectCast(rt.Body.Cell(itest - 1, 3), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = sLeft(rstr, ix - 1)
                            rstr = sRight((rstr), Len((rstr)) - ix)
                            ix = InStr(rstr, "|")
                            If ix > 0 Then
                                DirectCast(rt.Body.Cell(itest - 1, 4), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = sLeft(rstr, ix - 1)
                                ' Columns 4 and 5 are filled together only once the fifth "|"
                                ' exists; the last cell takes the remainder of the record.
                                DirectCast(rt.Body.Cell(itest - 1, 5), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = sRight((rstr), Len((rstr)) - ix)
                                ix = InStr(lHazards, "~")
                            End If
                        End If
                    End If
                End If
            End If
        Next itest

        cpd.RenderBlock(rt)

        rt.Dispose()

        ' A flowed line after the table separates it from the next rendered section.
        cpd.RenderBlockText(vbCr)

    End Sub

End Module

' Builds the participants section of an event printout by appending blocks to a C1 print document.
' It reads the event's leader and assistants text from Events and looks up the leader's cell phone
' in Staff. It then loads each student enrolled through Student Events into a field-by-student
' string array, sorts them by surname and first name, and renders two tables per student. Finally
' it prints a heading and, for each line of the assistants text that matches a Staff row, one
' small table. Queries run one after another, each on its own WDABase connection that is disposed
' before the next opens.
Option Strict Off
Option Explicit On


Imports System.Math
Imports C1.C1PrintDocument
Imports C1.Win.C1PrintPreview
Imports C1.Framework

Partial Module OEPrints

    ''' <summary>
    ''' Appends blocks to cpd in the order they are rendered. leventrec is concatenated into SQL as
    ''' the event ID, so it must be the numeric key of an Events row.
    ''' </summary>
    Private Sub render_participants_2(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal leventrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)
        'render list of members with specified role in activity
        'display
        ' number
        ' name
        ' phones email
        '=============================================================

        Dim dtWork As DataTable
        Dim dtWork2 As DataTable
        Dim dtWork3 As DataTable
        Dim x As Integer, y As Integer, k, c1 As Integer
        Dim WDA As WDABase
        Dim WDA2 As WDABase
        Dim WDA3 As WDABase
        Dim s As String
        Dim c As String
        Dim rt As RenderTable

        ' The first index is the field (0 to 27) and the second is the student. Field-major layout
        ' is needed because ReDim Preserve can only grow the last dimension. Slot 0 of the student
        ' dimension is never filled, and students occupy 1 to c1.
        Dim sStudents(27, 0) As String

        Dim sResponseLeader As String = ""
        Dim sResponseAssistants As String = ""

        WDA = New WDABase
        WDA.OpenConnection()
        ' Items 6 and 7 read below follow this select list's order, so they are TIC and Adults;
        ' reordering the columns would change what is read.
        WDA.SQL = "Select [ID],[Title],[Startdate],[Starttime],[Enddate],[Endtime],[TIC],[Adults] from [Events] where [ID] = " & leventrec
        WDA.InitialiseCommand()
        WDA.InitialiseDataAdapter()
        dtWork = New DataTable
        WDA.FillDataTable(dtWork)
        If dtWork.Rows.Count > 0 Then
            ' Concatenating with a string turns a DBNull value into an empty string, so a missing
            ' value leaves the text empty instead of throwing.
            sResponseLeader = vbNullString & dtWork.Rows(0).Item(6)
            sResponseAssistants = vbNullString & dtWork.Rows(0).Item(7)
        End If
        dtWork.Dispose()
        WDA.Dispose()

        Dim sLeaderLastName As String = ""
        Dim sLeaderFirstName As String = ""
        k = InStr(sResponseLeader, ",")
        If k > 0 Then
            sLeaderLastName = Trim(sLeft(sResponseLeader, (k - 1)))
            sLeaderFirstName = Trim(sRight(sResponseLeader, Len(sResponseLeader) - k))
        End If
        WDA2 = New WDABase
        WDA2.OpenConnection()
        If sLeaderLastName <> "" Then
            WDA2.SQL = "Select [Cell phone] from [Staff] where [Family name] = '" & twinapostrophes(sLeaderLastName) & "' and [First names] = '" & twinapostrophes(sLeaderFirstName) & "'"
        Else
            WDA2.SQL = "Select [Cell phone] from [Staff] where [Family name] = '" & twinapostrophes(sResponseLeader) & "'"
        End If
        WDA2.InitialiseCommand()
        WDA2.InitialiseDataAdapter()
        dtWork2 = New DataTable
        WDA2.FillDataTable(dtWork2)
        If dtWork2.Rows.Count > 0 Then
            ' Appends the first matching Staff cell phone in parentheses. If nothing matches, the
            ' leader text is left unchanged.
            sResponseLeader = vbNullString & sResponseLeader & "  (" & dtWork2.Rows(0).Item(0) & ")"
        End If
        dtWork2.Dispose()
        WDA2.Dispose()

        ' Clears the array and the counter, so student numbering starts again from 1 for this
        ' event.
        Erase sStudents
        c1 = 0
        WDA3 = New WDABase
        WDA3.OpenConnection()
        ' Returns one row per enrolment. Item 0 is the student key and Item 1 the helper flag.
        WDA3.SQL = "Select [Student SMS Number],[Helper] from [Student Events] where [Event ID] = " & leventrec
        WDA3.InitialiseCommand()
        WDA3.InitialiseDataAdapter()
        dtWork3 = New DataTable
        WDA3.FillDataTable(dtWork3)
        If dtWork3.Rows.Count > 0 Then
            For x = 0 To dtWork3.Rows.Count - 1
                ' Runs a separate Students lookup per enrolment. Enrolments with no matching
                ' Students row are skipped and do not advance c1, so c1 counts matched students
                ' only.
                WDA2 = New WDABase
                WDA2.OpenConnection()
                WDA2.SQL = "Select * from [Students] where [SMS Number] = '" & twinapostrophes(dtWork3.Rows(x).Item(0).ToString) & "'"
                WDA2.InitialiseCommand()
                WDA2.InitialiseDataAdapter()
                dtWork2 = New DataTable
                WDA2.FillDataTable(dtWork2)
                If dtWork2.Rows.Count > 0 Then
                    c1 = c1 + 1
                    ' Grows the student dimension to c1+1 each time, which keeps one spare unused
                    ' slot past the last student.
                    ReDim Preserve sStudents(27, c1 + 1)
                    sStudents(0, c1) = c1.ToString
                    ' The sort key is the surname directly followed by the first name with no
                    ' separator, so ties on surname fall to the first name.
                    sStudents(1, c1) = "" & dtWork2.Rows(0).Item(1).ToString & dtWork2.Rows(0).Item(3).ToString
                    'SurnameFirstname
                    sStudents(2, c1) = "" & dtWork2.Rows(0).Item(1).ToString
                    ' The helper flag is turned into text, where a Boolean True becomes "True".
                    ' Only that value adds the " (Helper)" tag to the displayed surname.
                    If "" & dtWork3.Rows(x).Item(1) = "True" Then
                        sStudents(2, c1) = sStudents(2, c1) & " (Helper)"
                    End If
                    sStudents(3, c1) = "" & dtWork2.Rows(0).Item(3).ToString 'Firstname
                    sStudents(4, c1) = "" & dtWork2.Rows(0).Item(9).ToString 'DOB
                    sStudents(5, c1) = "" & dtWork2.Rows(0).Item(17).ToString 'Cell
                    ' Builds the address from column 11, adding columns 12 to 14 with ", " only
                    ' when they are non-empty. For example "1 Main St", "", "Town" gives "1 Main
                    ' St, Town".
                    s = "" & dtWork2.Rows(0).Item(11).ToString
                    If "" & dtWork2.Rows(0).Item(12).ToString <> "" Then
                        s = s & ", " & dtWork2.Rows(0).Item(12).ToString
                    End If
                    If "" & dtWork2.Rows(0).Item(13).ToString <> "" Then
                        s = s & ", " & dtWork2.Rows(0).Item(13).ToString
                    End If
                    If "" & dtWork2.Rows(0).Item(14).ToString <> "" Then
                        s = s & ", " & dtWork2.Rows(0).Item(14).ToString
                    End If
                    sStudents(6, c1) = s 'address
                    sStudents(7, c1) = "" & dtWork2.Rows(0).Item(20).ToString
                    sStudents(8, c1) = "" & dtWork2.Rows(0).Item(75).ToString
                    sStudents(9, c1) = "" & dtWork2.Rows(0).Item(25).ToString
                    sStudents(10, c1) = "" & dtWork2.Rows(0).Item(26).ToString
                    sStudents(11, c1) = "" & dtWork2.Rows(0).Item(27).ToString
                    sStudents(12, c1) = "" & dtWork2.Rows(0).Item(42).ToString
                    sStudents(13, c1) = "" & dtWork2.Rows(0).Item(44).ToString
                    sStudents(14, c1) = "" & dtWork2.Rows(0).Item(45).ToString 'Tetanus
                    sStudents(15, c1) = "" & dtWork2.Rows(0).Item(41).ToString 'Medical conditions
                    sStudents(16, c1) = "" & dtWork2.Rows(0).Item(47).ToString 'Commcare card
                    sStudents(17, c1) = "" & dtWork2.Rows(0).Item(48).ToString 'Medic alert
                    sStudents(18, c1) = "" & dtWork2.Rows(0).Item(50).ToString 'Swim 50m
                    sStudents(19, c1) = "" & dtWork2.Rows(0).Item(51).ToString 'Swim pool
                    sStudents(20, c1) = "" & dtWork2.Rows(0).Item(52).ToString 'Deep water
                    sStudents(21, c1) = "" & dtWork2.Rows(0).Item(53).ToString
                    ' Fields 22 to 24 are converted to Yes or No here. The swim flags in 18 to 21
                    ' and 25 to 27 are kept as raw text and converted when rendered.
                    If "" & dtWork2.Rows(0).Item(54).ToString = "True" Then
                        sStudents(22, c1) = "Yes"
                    Else
                        sStudents(22, c1) = "No"
                    End If
                    If "" & dtWork2.Rows(0).Item(55).ToString = "True" Then
                        sStudents(23, c1) = "Yes"
                    Else
                        sStudents(23, c1) = "No"
                    End If
                    If "" & dtWork2.Rows(0).Item(56).ToString = "True" Then
                        sStudents(24, c1) = "Yes"
                    Else
                        sStudents(24, c1) = "No"
                    End If
                    sStudents(25, c1) = "" & dtWork2.Rows(0).Item(84).ToString
                    sStudents(26, c1) = "" & dtWork2.Rows(0).Item(85).ToString
                    sStudents(27, c1) = "" & dtWork2.Rows(0).Item(86).ToString
                End If
                dtWork2.Dispose()
                WDA2.Dispose()
            Next
        End If
        dtWork3.Dispose()
        WDA3.Dispose()

        'sort list of members

        If c1 > 1 Then
            ' Exchange sort over students 1 to c1 on field 1. All 28 fields are swapped together,
            ' so each student's data stays in one column.
            For x = 1 To c1 - 1
                For y = x + 1 To c1
                    If sStudents(1, x) > sStudents(1, y) Then
                        'swap these two
                        For k = 0 To 27
                            s = sStudents(k, x)
                            sStudents(k, x) = sStudents(k, y)
                            sStudents(k, y) = s
                        Next k
                    End If
                Next y
            Next x
        End If

        ' Prints each student as a shaded header row and a value row, followed by a seven-column
        ' detail table. The printed number is the sorted position x, not the load-order number in
        ' field 0.
        For x = 1 To c1
            rt = New C1.C1PrintDocument.RenderTable(cpd)
            rt.Body.StyleTableCell.Font = New System.Drawing.Font("Tahoma", 10, FontStyle.Bold)
            rt.Columns.AddSome(6)
            rt.Body.Rows.AddSome(1)
            rt.Body.Rows(0).HeightStr = "0.8cm"
            rt.Columns(0).WidthStr = "1.1cm"
            rt.Columns(1).WidthStr = "4.5cm"
            rt.Columns(2).WidthStr = "3.6cm"
            rt.Columns(3).WidthStr = "3.2cm"
            rt.Columns(4).WidthStr = "2.7cm"
            rt.Columns(5).WidthStr = "11.0cm"
            rt.StyleTableCell.BackColor = System.Drawing.Color.PaleGoldenrod
            rt.Body.Cell(0, 0).RenderText.Text = "No."
            rt.Body.Cell(0, 1).RenderText.Text = "Surname"
            rt.Body.Cell(0, 2).RenderText.Text = "First name"
            rt.Body.Cell(0, 3).RenderText.Text = "Cell"
            rt.Body.Cell(0, 4).RenderText.Text = "DOB"
            rt.Body.Cell(0, 5).RenderText.Text = "Address"
            ' The same table object is rendered with the header text and then refilled with this
            ' student's values and rendered again. Its column widths therefore match for both
            ' rows.
            cpd.RenderBlock(rt)

            rt.StyleTableCell.BackColor = System.Drawing.Color.White
            rt.Body.Cell(0, 0).RenderText.Text = x.ToString
            rt.Body.Cell(0, 1).RenderText.Text = "" & sStudents(2, x)
            rt.Body.Cell(0, 2).RenderText.Text = "" & sStudents(3, x)
            rt.Body.Cell(0, 3).RenderText.Text = "" & sStudents(5, x)
            rt.Body.Cell(0, 4).RenderText.Text = "" & sStudents(4, x)
            s = "" & sStudents(6, x)
            ' Carriage returns in the address are overwritten one at a time with commas, so a
            ' multi-line address prints on a single row.
            Do While InStr(s, vbCr) > 0
                Mid(s, InStr(s, vbCr), 1) = ","
            Loop
            rt.Body.Cell(0, 5).RenderText.Text = s
            cpd.RenderBlock(rt)

            rt = New C1.C1PrintDocument.RenderTable(cpd)
            rt.Body.StyleTableCell.Font = New System.Drawing.Font("Tahoma", 10, FontStyle.Bold)
            rt.Columns.AddSome(7)
            rt.Body.Rows.AddSome(1)
            rt.Columns(0).WidthStr = "2.6cm"
            rt.Columns(1).WidthStr = "3.0cm"
            rt.Columns(2).WidthStr = "2.6cm"
            rt.Columns(3).WidthStr = "1.0cm"
            rt.Columns(4).WidthStr = "3.2cm"
            rt.Columns(5).WidthStr = "2.7cm"
            rt.Columns(6).WidthStr = "11.0cm"

            ' Each cell holds several lines joined by vbCr. A label cell and the value cell beside
            ' it must keep the same line order so that each label lines up with its value.
            s = "Caregiver 1" & vbCr & "Relationship" & vbCr & "Home phone" & vbCr & "Work phone" & vbCr & "Cell phone"
            rt.Body.Cell(0, 0).RenderText.Text = s

            s = "" & sStudents(7, x) & vbCr & sStudents(8, x) & vbCr & sStudents(9, x) & vbCr & sStudents(10, x) & vbCr & sStudents(11, x)
            rt.Body.Cell(0, 1).RenderText.Text = s

            ' There are seven labels, matched in order by the seven values built below from fields
            ' 18, 19, 20, 21, 25, 26 and 27.
            s = "Swim 50m" & vbCr & "Swim pool" & vbCr & "Deep water" & vbCr & "Tread water" & vbCr & "Survive float" & vbCr & "Swim in sea" & vbCr & "Swim safe"
            rt.Body.Cell(0, 2).RenderText.Text = s

            s = ""
            ' Only the exact text "True" prints Yes. An empty value or any other text prints No.
            If sStudents(18, x) = "True" Then
                s = "Yes"
            Else
                s = "No"
            End If
            If sStudents(19, x) = "True" Then
                s = s & vbCr & "Yes"
            Else
                s = s & vbCr & "No"
            End If
            If sStudents(20, x) = "True" Then
                s = s & vbCr & "Yes"
            Else
                s = s & vbCr & "No"
            End If
            If sStudents(21, x) = "True" Then
                s = s & vbCr & "Yes"
            Else
                s = s & vbCr & "No"
            End If
            If sStudents(25, x) = "True" Then
                s = s & vbCr & "Yes"
            Else
                s = s & vbCr & "No"
            End If
            If sStudents(26, x) = "True" Then
                s = s & vbCr & "Yes"
            Else
                s = s & vbCr & "No"
            End If
            If sStudents(27, x) = "True" Then
                s = s & vbCr & "Yes"
            Else
                s = s & vbCr & "No"
            End If
            rt.Body.Cell(0, 3).RenderText.Text = s

            s = "Doctor : " & vbCr & "Tetanus date" & vbCr & "Panadol OK" & vbCr & "Emgcy Trtmt OK" & vbCr & "Costs OK"
            rt.Body.Cell(0, 4).RenderText.Text = s

            s = "" & sStudents(12, x) & vbCr & sStudents(14, x) & vbCr & sStudents(22, x) & vbCr & sStudents(23, x) & vbCr & sStudents(24, x)
            rt.Body.Cell(0, 5).RenderText.Text = s

            ' Each piece of the medical conditions text before a "~" is kept, followed by a space.
            ' A remainder starting with "{\rt" is treated as RTF and converted to plain text
            ' through the main form's rich text box. For example "Asthma~{\rtf...}" gives "Asthma
            ' " plus the RTF's plain text.
            s = "" & sStudents(15, x)
            c = ""
            Do While InStr(s, "~") > 0
                c = c & sLeft(s, InStr(s, "~") - 1) & " "
                s = sRight(s, Len(s) - InStr(s, "~"))
            Loop
            If sLeft(s, 4) = "{\rt" Then
                frmOEMain.rtb2.Rtf = s
                c = c & frmOEMain.rtb2.Text
            End If
            s = "Medical conditions : " & c
            ' The Notes, card and Medic Alert lines are added only when their field is non-empty.
            If "" & sStudents(13, x) <> "" Then
                s = s & vbCr & "Notes : " & sStudents(13, x)
            End If
            If "" & sStudents(16, x) <> "" Then
                s = s & vbCr & "Comm Services Card : " & sStudents(16, x)
            End If
            If "" & sStudents(17, x) <> "" Then
                s = s & vbCr & "Medic Alert No.: " & sStudents(17, x)
            End If
            rt.Body.Cell(0, 6).RenderText.Text = s

            cpd.RenderBlock(rt)
        Next x

        ' The heading is printed before the check below, so it appears even when the event lists
        ' no other adults.
        cpd.RenderBlockText(vbCr & "Staff, Contractors and Volunteers" & vbCr & vbCr, lDocstyle3)

        'adults ==========================================

        'display adults

        If sResponseAssistants <> "" Then


            ' Restarts the count so adults are numbered from 1. Each adult is rendered as soon as
            ' it is found, so the array only tracks the count here.
            Erase sStudents
            c1 = 0
            ' The assistants text is treated as one entry per line. The appended vbCr makes the
            ' last line end like the others. Each pass takes the text before the first vbCr as the
            ' entry, trims the rest and strips leading line feeds left by CR/LF endings. For
            ' example "Lee, Sam\r\nKim\r" yields "Lee, Sam" and then "Kim".
            s = sResponseAssistants & vbCr
            x = InStr(s, vbCr)
            Do While x > 0
                sResponseLeader = sLeft(s, x - 1)
                s = Trim(sRight(s, Len(s) - x))
                Do While sLeft(s, 1) = vbLf
                    s = sRight(s, Len(s) - 1)
                Loop
                sLeaderLastName = ""
                sLeaderFirstName = ""
                x = InStr(sResponseLeader, ",")
                If x > 0 Then
                    sLeaderLastName = Trim(sLeft(sResponseLeader, (x - 1)))
                    sLeaderFirstName = Trim(sRight(sResponseLeader, Len(sResponseLeader) - x))
                    ' Anything from "(" onward is dropped from the first name, so "Jo (Driver)"
                    ' matches the Staff row by "Jo".
                    x = InStr(sLeaderFirstName, "(")
                    If x > 0 Then
                        sLeaderFirstName = Trim(sLeft(sLeaderFirstName, x - 1))
                    End If
                End If
                WDA = New WDABase
                WDA.OpenConnection()
                ' Entries with a comma match on family and first names. Entries without one match
                ' on family name only, and only the first returned row is used.
                If sLeaderLastName <> "" Then
                    WDA.SQL = "Select * from [Staff] where [Family name] = '" & twinapostrophes(sLeaderLastName) & "' and [First names] = '" & twinapostrophes(sLeaderFirstName) & "'"
                Else
                    WDA.SQL = "Select * from [Staff] where [Family name] = '" & twinapostrophes(sResponseLeader) & "'"
                End If
                WDA.InitialiseCommand()
                WDA.InitialiseDataAdapter()
                dtWork = New DataTable
                WDA.FillDataTable(dtWork)
                If dtWork.Rows.Count > 0 Then
                    c1 = c1 + 1
                    ReDim Preserve sStudents(27, c1 + 1)

                    ' Item 3 is the staff category. Contractor and Organisation rows use a
                    ' Business/Contact layout with the contact from column 63. Every other
                    ' category uses a Name/Doctor layout with column 28. Both layouts show the
                    ' category, phones from columns 12 and 13, and an address from columns 8 to
                    ' 11.
                    If "" & dtWork.Rows(0).Item(3) = "Contractor" Or "" & dtWork.Rows(0).Item(3) = "Organisation" Then
                        rt = Nothing
                        rt = New C1.C1PrintDocument.RenderTable(cpd)
                        rt.Body.StyleTableCell.Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Bold)
                        rt.Columns.AddSome(6)
                        rt.Body.Rows.AddSome(1)
                        rt.Body.Rows(0).HeightStr = "0.6cm"
                        rt.Columns(0).WidthStr = "0.8cm"
                        rt.Columns(1).WidthStr = "4.0cm"
                        rt.Columns(2).WidthStr = "3.0cm"
                        rt.Columns(3).WidthStr = "4.0cm"
                        rt.Columns(4).WidthStr = "6.0cm"
                        rt.Columns(5).WidthStr = "9.8cm"
                        rt.StyleTableCell.BackColor = System.Drawing.Color.PaleGoldenrod
                        rt.Body.Cell(0, 0).RenderText.Text = "No."
                        rt.Body.Cell(0, 1).RenderText.Text = "Business"
                        rt.Body.Cell(0, 2).RenderText.Text = "Category"
                        rt.Body.Cell(0, 3).RenderText.Text = "Contact"
                        rt.Body.Cell(0, 4).RenderText.Text = "Phones"
                        rt.Body.Cell(0, 5).RenderText.Text = "Address"
                        cpd.RenderBlock(rt)

                        rt.StyleTableCell.BackColor = System.Drawing.Color.White
                        rt.Body.Cell(0, 0).RenderText.Text = c1.ToString
                        ' Shows the entry as written in the assistants text, including any
                        ' parenthetical part, rather than the Staff row's name fields.
                        rt.Body.Cell(0, 1).RenderText.Text = sResponseLeader
                        rt.Body.Cell(0, 2).RenderText.Text = "" & dtWork.Rows(0).Item(3)
                        rt.Body.Cell(0, 3).RenderText.Text = "" & dtWork.Rows(0).Item(63)
                        c = "" & dtWork.Rows(0).Item(12)
                        If "" & dtWork.Rows(0).Item(13) <> "" Then
                            ' Joins the two phone columns with "/" only when both are present. For
                            ' example "A" and "B" give "A/B", while an empty first phone gives
                            ' just "B".
                            If c <> "" Then c = c & "/"
                            c = c & "" & dtWork.Rows(0).Item(13)
                        End If
                        rt.Body.Cell(0, 4).RenderText.Text = c
                        c = "" & dtWork.Rows(0).Item(8).ToString
                        If "" & dtWork.Rows(0).Item(9).ToString <> "" Then
                            c = c & ", " & dtWork.Rows(0).Item(9).ToString
                        End If
                        If "" & dtWork.Rows(0).Item(10).ToString <> "" Then
                            c = c & ", " & dtWork.Rows(0).Item(10).ToString
                        End If
                        If "" & dtWork.Rows(0).Item(11).ToString <> "" Then
                            c = c & ", " & dtWork.Rows(0).Item(11).ToString
                        End If
                        rt.Body.Cell(0, 5).RenderText.Text = c

                        cpd.RenderBlock(rt)
                    Else
                        rt = Nothing
                        rt = New C1.C1PrintDocument.RenderTable(cpd)
                        rt.Body.StyleTableCell.Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Bold)
                        rt.Columns.AddSome(6)
                        rt.Body.Rows.AddSome(1)
                        rt.Body.Rows(0).HeightStr = "0.6cm"
                        rt.Columns(0).WidthStr = "0.8cm"
                        rt.Columns(1).WidthStr = "4.0cm"
                        rt.Columns(2).WidthStr = "3.0cm"
                        rt.Columns(3).WidthStr = "4.0cm"
                        rt.Columns(4).WidthStr = "6.0cm"
                        rt.Columns(5).WidthStr = "9.8cm"
                        rt.StyleTableCell.BackColor = System.Drawing.Color.PaleGoldenrod
                        rt.Body.Cell(0, 0).RenderText.Text = "No."
                        rt.Body.Cell(0, 1).RenderText.Text = "Name"
                        rt.Body.Cell(0, 2).RenderText.Text = "Category"
                        rt.Body.Cell(0, 3).RenderText.Text = "Doctor"
                        rt.Body.Cell(0, 4).RenderText.Text = "Phones"
                        rt.Body.Cell(0, 5).RenderText.Text = "Address"
                        cpd.RenderBlock(rt)

                        rt.StyleTableCell.BackColor = System.Drawing.Color.White
                        rt.Body.Cell(0, 0).RenderText.Text = c1.ToString
                        ' As with contractors, the printed name is the full assistants-text entry.
                        rt.Body.Cell(0, 1).RenderText.Text = sResponseLeader
                        rt.Body.Cell(0, 2).RenderText.Text = "" & dtWork.Rows(0).Item(3)
                        rt.Body.Cell(0, 3).RenderText.Text = "" & dtWork.Rows(0).Item(28)
                        c = "" & dtWork.Rows(0).Item(12)
                        If "" & dtWork.Rows(0).Item(13) <> "" Then
                            ' Same phone joining as the contractor branch: a slash is added only
                            ' when the first phone is non-empty.
                            If c <> "" Then c = c & "/"
                            c = c & "" & dtWork.Rows(0).Item(13)
                        End If
                        rt.Body.Cell(0, 4).RenderText.Text = c
                        c = "" & dtWork.Rows(0).Item(8).ToString
                        If "" & dtWork.Rows(0).Item(9).ToString <> "" Then
                            c = c & ", " & dtWork.Rows(0).Item(9).ToString
                        End If
                        If "" & dtWork.Rows(0).Item(10).ToString <> "" Then
                            c = c & ", " & dtWork.Rows(0).Item(10).ToString
                        End If
                        If "" & dtWork.Rows(0).Item(11).ToString <> "" Then
                            c = c & ", " & dtWork.Rows(0).Item(11).ToString
                        End If
                        rt.Body.Cell(0, 5).RenderText.Text = c

                        cpd.RenderBlock(rt)
                    End If
                End If
                dtWork.Dispose()
                WDA.Dispose()
                ' Finds the end of the next entry. When the remaining text has no vbCr left, x is
                ' 0 and the loop ends.
                x = InStr(s, vbCr)
            Loop

        Else
            ' Printed only when the Adults field of the event is empty. An entry that matches no
            ' Staff row prints nothing and is not counted.
            cpd.RenderBlockText(vbCr & vbCr & "No other adults involved in this event" & vbCr)
        End If


    End Sub

End Module

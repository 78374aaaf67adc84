' Builds printed documents on a C1PrintDocument from RTF templates stored in the Documents table.
' print_a_document and print_multiple_documents each map a document code to a title and read that
' row's Contents and Format. Each then loads the RTF into rtb1 and rtb2 on frmOEMain, restarts the
' print document through setup_printer and StartDoc, and hands the rendering to
' generate_document_main. The multiple-document path can first turn a bar-separated list of people
' into record IDs by looking them up in Staff or Students, then renders one copy per ID on its own
' page. render_tick and render_logo are drawing helpers that put a check mark or the configured
' logo image directly on the page.
Imports C1.C1PrintDocument
Imports C1.Win.C1PrintPreview

Partial Module OEPrints

    ''' <summary>
    ''' Prints one document for record lrec of event lEventrec. The Select turns the code in
    ''' sDocument into a fixed Documents title, the row's RTF and orientation are loaded, and
    ''' generate_document_main is called once between StartDoc and EndDoc. The logo position and
    ''' size arguments are passed through unchanged.
    ''' </summary>
    Public Sub print_a_document(ByVal cpd As C1PrintDocument, ByVal lEventrec As Long, ByVal lrec As Long, ByVal sDocument As String, ByVal iVersion As Integer, ByVal iWho As Integer, Optional ByVal ilogopos As Integer = 0, Optional ByVal ilogowidth As Integer = 200, Optional ByVal ilogoheight As Integer = 60)
        'puts together the doc. can do one of 3 things
        '1. Pulls together standard hard coded documents
        '2. looks for documents in the Documents table
        '3. looks for derivations of standard docs

        Static bprinting_document As Boolean
        Dim dt As DataTable
        Dim SQL As String
        Dim sContents As String
        Dim iorientation As Integer
        Dim orientation As Orientation
        Dim cdoc As WDABase = New WDABase
        dt = New DataTable
        ' The Static flag keeps its value between calls. A call that finds it set does nothing
        ' except clear it, so the call after that runs normally.
        If bprinting_document = True Then
            bprinting_document = False
            Exit Sub
        End If
        ' Set before any database or printing work and cleared only at the end, so if an exception
        ' is thrown in between, the flag stays set and the next call only clears it.
        bprinting_document = True

        Dim dbd As WDABase
        sContents = ""

        dbd = New WDABase
        dbd.OpenConnection()
        ' Codes are compared as exact strings, so "1.1" matches but "01.1" does not. The titles
        ' carry a zero-padded number prefix that the codes leave out.
        Select Case sDocument
            Case "1.1"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '01.1 Event Proposal'"
            Case "2.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '02.0 Event Approval'"
            Case "3.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '03.0 Event Planning Checklist'"
            Case "4.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '04.0 Parents Information'"
            Case "5.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '05.0 Blanket Consent Guidelines'"
            Case "6.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '05.0 Blanket Consent Guidelines'"
            Case "7.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '05.0 Blanket Consent Guidelines'"
            Case "8.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '05.0 Blanket Consent Guidelines'"
            Case "9.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '05.0 Blanket Consent Guidelines'"
            Case "1.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '05.0 Blanket Consent Guidelines'"
            Case "1.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '05.0 Blanket Consent Guidelines'"
            Case "1.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '05.0 Blanket Consent Guidelines'"
            Case "1.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '05.0 Blanket Consent Guidelines'"
            Case "1.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '05.0 Blanket Consent Guidelines'"
            Case "1.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '05.0 Blanket Consent Guidelines'"
            Case "1.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '05.0 Blanket Consent Guidelines'"
            Case "17.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '17.0 RAMS: Hazard Management and control'"
            Case "18.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '18.0 RAMS  : Risk Management Plan'"
            Case "19.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '19.0 Safety Action Plan'"
            Case "20.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '20.0 Participants Summary'"
            Case "20.1"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '20.1 Participants with Meds'"
            Case "21.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '21.0 Event Phone Numbers'"
            Case "22.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '22.0 Venue/Facility Safety'"
            Case "23.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '23.0 Transport Safety 1'"
            Case "23.1"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '23.1 Transport Safety 2'"
            Case "23.2"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '23.2 Transport Permission Slips'"
            Case "23.3"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '23.3 Transport Risk Management'"
            Case "24.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '24.0 Self Audit Checklist'"
            Case "25.1"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '25.1 Media Wallet Cards 1'"
            Case "25.2"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '25.2 Media Wallet Cards 2'"
            Case "26.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '26.0 Report and Evaluation'"
            Case "27.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '27.0 Leader Logbook'"
            Case "28.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '28.0 Equipment Log'"
            Case "29.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '29.0 Injury Report Form'"
            Case "29.1"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '29.1 Injury Report Details'"
            Case "30.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '30.0 NID Report Form'"
            Case "31.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '31.0 First Aid Kit A'"
            Case "31.1"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '31.1 First Aid Kit B'"
            Case "31.2"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '31.2 First Aid Kit C'"
            Case "32.0"
                dbd.SQL = "Select [Contents], [Format] from [Documents] where [Title] = '32.0 Event and Staff Register'"
        End Select
        dbd.InitialiseCommand()
        dbd.InitialiseDataAdapter()
        dt = New DataTable
        dbd.FillDataTable(dt)
        ' Only the first returned row is used. With no row, sContents stays empty and iorientation
        ' stays 0, so an empty template is printed with orientation 0.
        If dt.Rows.Count > 0 Then
            sContents = dt.Rows(0).Item(0)
            ' Concatenating with "" turns a DBNull Format into an empty string, which Val reads as
            ' 0; a Format of "1" gives 1.
            iorientation = Val("" & dt.Rows(0).Item(1))
        End If
        dbd.CloseConnection()
        dt.Dispose()
        dbd.Dispose()
        ' KillDoc discards whatever cpd held from an earlier run, and any exception it raises is
        ' ignored so printing still goes ahead.
        Try
            cpd.KillDoc()
        Catch ex As Exception
        End Try
        ' Orientation is applied through setup_printer before StartDoc begins the new document.
        setup_printer(cpd, iorientation)
        cpd.StartDoc()
        ' The same RTF template is placed in both rich text boxes on the main form before
        ' generation starts.
        frmOEMain.rtb1.Rtf = sContents
        frmOEMain.rtb2.Rtf = sContents
        ' lrec and lEventrec are passed record first, then event, which is the reverse of this
        ' method's own parameter order; print_multiple_documents calls generate_document_main in
        ' the same record-then-event order.
        Call generate_document_main(cpd, lrec, lEventrec, True, "", sDocument, iorientation, iWho, ilogopos, ilogowidth, ilogoheight)

        cpd.EndDoc()
        ' Cleared after EndDoc so the next call is not turned away by the re-entry check.
        bprinting_document = False
    End Sub


    ''' <summary>
    ''' Prints one copy of a template for each record in sRecs, a list of IDs each followed by "|".
    ''' For example, "12|15|" prints records 12 and 15 on two pages of one document. If sRecs is
    ''' empty, IDs are built from sPeople first, and if none result, a single copy is printed for
    ''' record 0.
    ''' </summary>
    Public Sub print_multiple_documents(ByVal cpd As C1PrintDocument, ByVal lEventrec As Long, ByVal sRecs As String, ByVal sPeople As String, ByVal sDocument As String, ByVal iVersion As Integer, ByVal iWho As Integer, Optional ByVal ilogopos As Integer = 0, Optional ByVal ilogowidth As Integer = 200, Optional ByVal ilogoheight As Integer = 60)
        'puts together the doc. can do one of 3 things
        '1. Pulls together standard hard coded documents
        '2. looks for documents in the Documents table
        '3. looks for derivations of standard docs
        Static bprinting_document As Boolean
        Dim once As Boolean
        Dim dt, dt2 As DataTable
        Dim SQL, SQL2 As String
        Dim iorientation As Integer
        Dim lrecs As Long
        Dim irec As Integer
        Dim orientation As Orientation
        Dim cdoc As WDABase = New WDABase
        dt = New DataTable
        Dim sContents, retval As String
        Dim pos As Integer
        Dim caregivers2, people2, people As String
        Dim sCgLName, sCgFName, sCG As String
        Dim person As String
        Dim sLName, sFName As String
        Dim sType As String
        ' Works like the flag in print_a_document, but a Static local belongs to its own method,
        ' so the two methods do not block each other.
        If bprinting_document = True Then
            bprinting_document = False
            Exit Sub
        End If
        bprinting_document = True
        sContents = ""
        Dim dbd As WDABase

        Dim dbd2 As WDABase
        sContents = ""
        dbd = New WDABase
        dbd.OpenConnection()
        Select Case sDocument
            Case "5.0"
                dbd.SQL = "Select [Contents], [Format], [Type] from [Documents] where [Title] = '05.0 Blanket Consent'"
            Case "5.1"
                dbd.SQL = "Select [Contents], [Format], [Type] from [Documents] where [Title] = '05.1 Blanket Consent'"
            Case "5.2"
                dbd.SQL = "Select [Contents], [Format], [Type] from [Documents] where [Title] = '05.2 Blanket Consent'"
            Case "6.0"
                dbd.SQL = "Select [Contents], [Format], [Type] from [Documents] where [Title] = '06.0 Parental Consent'"
            Case "7.0"
                dbd.SQL = "Select [Contents], [Format], [Type] from [Documents] where [Title] = '07.0 Health Profile (Student)'"
            Case "8.0"
                dbd.SQL = "Select [Contents], [Format], [Type] from [Documents] where [Title] = '08.0 Medications Administered'"
            Case "9.0"
                dbd.SQL = "Select [Contents], [Format], [Type] from [Documents] where [Title] = '09.0 Health Care Plan'"
            Case "10.0"
                dbd.SQL = "Select [Contents], [Format], [Type] from [Documents] where [Title] = '10.0 Aquatic Consents'"
            Case "11.0"
                dbd.SQL = "Select [Contents], [Format], [Type] from [Documents] where [Title] = '11.0 Student Contract'"
            Case "12.0"
                dbd.SQL = "Select [Contents], [Format], [Type] from [Documents] where [Title] = '12.0 Activity Leader'"
            Case "13.0"
                dbd.SQL = "Select [Contents], [Format], [Type] from [Documents] where [Title] = '13.0 Volunteer Assistant Agreement'"
            Case "14.0"
                dbd.SQL = "Select [Contents], [Format], [Type] from [Documents] where [Title] = '14.0 Contracting Checklist'"
            Case "15.0"
                dbd.SQL = "Select [Contents], [Format], [Type] from [Documents] where [Title] = '15.0 School/Provider Agreement'"
            Case "16.0"
                dbd.SQL = "Select [Contents], [Format], [Type] from [Documents] where [Title] = '16.0 Outside provider'"
            Case Else
                ' Any other code is treated as a literal Documents title and passed through
                ' twinapostrophes before it is placed inside the quoted SQL string.
                dbd.SQL = "Select [Contents], [Format], [Type] from [Documents] where [Title] = '" & twinapostrophes(sDocument) & "'"
                ' Clearing sDocument means generate_document_main gets an empty code for such
                ' titles. A title "My Form" is looked up by name and then rendered with code "".
                sDocument = ""
        End Select
        dbd.InitialiseCommand()
        dbd.InitialiseDataAdapter()
        dt = New DataTable
        dbd.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            sContents = dt.Rows(0).Item(0)
            iorientation = Val("" & dt.Rows(0).Item(1))
            sType = "" & dt.Rows(0).Item(2)
        End If
        dbd.CloseConnection()
        dt.Dispose()
        dbd.Dispose()
        Try
            cpd.KillDoc()
        Catch ex As Exception
        End Try
        frmOEMain.rtb1.Rtf = sContents
        frmOEMain.rtb2.Rtf = sContents
        setup_printer(cpd, iorientation)
        cpd.StartDoc()
        once = False
        ' people2 and caregivers2 start as separate copies of sPeople: caregivers2 is consumed to
        ' build IDs, and people2 is consumed later to label each page.
        people2 = sPeople
        caregivers2 = sPeople
        ' sPeople is translated into IDs only when no IDs were supplied. Each entry must end with
        ' "|", because the loop never takes text after the last bar.
        If sRecs = "" Then
            pos = InStr(caregivers2, "|")
            Dim bfoundcgs As Boolean = False
            While pos > 0
                sCG = sLeft(caregivers2, pos - 1)
                caregivers2 = sRight(caregivers2, Len(caregivers2) - pos)
                ' Entries starting with "*C*" name a caregiver. The bare marker "*C*" with no name
                ' after it is skipped and adds nothing.
                If sLeft(sCG, 3) = "*C*" Then
                    If sCG <> "*C*" Then
                        sCgFName = sRight(sCG, Len(sCG) - 3)
                        'find these caregivers
                        dbd = New WDABase
                        dbd.OpenConnection()
                        ' The name is matched against either caregiver column of Students.
                        dbd.SQL = "Select [ID],[CG1name],[CG2name] from [Students] where ([CG1name] = '" & twinapostrophes(sCgFName) & "' or [CG2Name] = '" & twinapostrophes(sCgFName) & "')"
                        dbd.InitialiseCommand()
                        dbd.InitialiseDataAdapter()
                        dt = New DataTable
                        dbd.FillDataTable(dt)
                        ' Only the first matching student is used. A prefix records which column
                        ' matched, 8888 for CG1name and 9999 for CG2name. For example, caregiver
                        ' "*C*Ann Lee" stored as CG2name of student 42 adds "999942|", and the
                        ' prefix stays part of the number later passed to generate_document_main.
                        If dt.Rows.Count > 0 Then
                            If "" & dt.Rows(0).Item(1) = sCgFName Then
                                sRecs = sRecs & "8888" & dt.Rows(0).Item(0) & "|"
                            ElseIf "" & dt.Rows(0).Item(2) = sCgFName Then
                                sRecs = sRecs & "9999" & dt.Rows(0).Item(0) & "|"
                            End If
                        End If
                        dt.Dispose()
                        dbd.Dispose()
                    End If
                Else
                    sCgLName = ""
                    sCgFName = ""
                    ' Other entries are staff names in "Family, First (extra)" form. Everything
                    ' from the first "(" is dropped, then the text is split at the first comma and
                    ' both parts trimmed, so "Brown, Tom (PE)" gives family name "Brown" and first
                    ' name "Tom".
                    pos = InStr(sCG, "(")
                    If pos > 0 Then
                        sCG = sLeft(sCG, pos - 1)
                    End If
                    pos = InStr(sCG, ",")
                    If pos > 0 Then
                        sCgLName = Trim(sLeft(sCG, pos - 1))
                        sCgFName = Trim(sRight(sCG, Len(sCG) - pos))
                    End If
                    If sLeft(sCgLName, 3) = "*C*" Then
                        MsgBox("Caregiver " & sCgLName)


                    Else

                        dbd = New WDABase
                        dbd.OpenConnection()
                        ' With no comma, sCgLName stays empty and the whole remaining entry is
                        ' matched against the family name alone. That text is not trimmed, so
                        ' "Brown (PE)" is searched as "Brown " with the trailing space.
                        If sCgLName <> "" Then
                            dbd.SQL = "Select [ID] from [Staff] where [Family name] = '" & twinapostrophes(sCgLName) & "' and [First names] = '" & twinapostrophes(sCgFName) & "'"
                        Else
                            dbd.SQL = "Select [ID] from [Staff] where [Family name] = '" & twinapostrophes(sCG) & "'"
                        End If
                        dbd.InitialiseCommand()
                        dbd.InitialiseDataAdapter()
                        dt = New DataTable
                        dbd.FillDataTable(dt)
                        ' The first matching staff ID is appended. An entry with no match adds
                        ' nothing, so sRecs can end up with fewer IDs than sPeople has entries.
                        If dt.Rows.Count > 0 Then
                            sRecs = sRecs & dt.Rows(0).Item(0) & "|"
                        End If
                        dt.Dispose()
                        dbd.Dispose()
                    End If

                End If
                pos = InStr(caregivers2, "|")
            End While
        End If
        ' sContents is reused here as the queue of remaining IDs, consumed from the front one
        ' "|"-terminated item at a time.
        sContents = sRecs
        pos = InStr(sContents, "|")
        ' With no IDs at all, one document is generated with lrecs still 0 and an empty code, and
        ' the label shows only "Printing ".
        If sContents = "" Then
            frmOEEvents.Label212.Text = "Printing "
            frmOEEvents.Panel44.Refresh()
            generate_document_main(cpd, lrecs, lEventrec, True, "", "", iorientation, iWho, ilogopos, ilogowidth, ilogoheight)
        Else
            'keep going till there's no more "|"
            While pos > 0
                ' once skips the page break before the first record, so each later record starts
                ' on a new page of the same document.
                If once = False Then
                    once = True
                Else
                    cpd.NewPage()
                End If
                ' Val reads the ID before the bar. For example, "999942|15|" yields 999942 and
                ' leaves "15|".
                lrecs = Val(sLeft(sContents, pos - 1))
                sContents = sRight(sContents, Len(sContents) - pos)

                ' people2 advances in step with the ID queue, and the text before its next bar is
                ' shown on Label200, followed by an immediate Panel41 refresh.
                pos = InStr(people2, "|")
                sLName = sLeft(people2, pos - 1)
                people2 = sRight(people2, Len(people2) - pos)
                frmOEEvents.Label200.Text = "Printing : " & sLName
                frmOEEvents.Panel41.Refresh()
                ' Every ID is rendered with the same template, orientation and logo settings; only
                ' the record number changes.
                generate_document_main(cpd, lrecs, lEventrec, True, "", sDocument, iorientation, iWho, ilogopos, ilogowidth, ilogoheight)
                pos = InStr(sContents, "|")
            End While
        End If
        ' All pages go into the single document opened by StartDoc above, which is closed once
        ' here.
        cpd.EndDoc()
        bprinting_document = False
    End Sub


    ''' <summary>
    ''' Draws a check mark inside the box at (ix, iy) of size iwidth by iHeight as two 1-point lines
    ''' kept 3 units off the edges. The first is a short stroke down to a point 40 percent across
    ''' near the bottom, the second a long stroke up to the top right. For a box at (0,0) sized 20
    ''' by 20, the lines run (3,10) to (8,17) and (8,17) to (17,3).
    ''' </summary>
    Private Sub render_tick(ByVal cpd As C1PrintDocument, ByVal ix As Integer, ByVal iy As Integer, ByVal iwidth As Integer, ByVal iHeight As Integer)
        Dim vfont As System.Drawing.Font
        Dim vfontname As String = "Tahoma"
        Dim vfontsize As Single = 14
        vfont = New System.Drawing.Font(vfontname, vfontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        Dim cds As C1DocStyle = New C1DocStyle(cpd)
        cds.Font = vfont
        cds.ShapeLine.WidthPt = 1
        cpd.RenderDirectLine(ix + 3, iy + 0.5 * iHeight, ix + 0.4 * iwidth, iy + iHeight - 3, cds)
        cpd.RenderDirectLine(ix + 0.4 * iwidth, iy + iHeight - 3, ix + iwidth - 3, iy + 3, cds)
    End Sub

    ''' <summary>
    ''' Draws the logo whose file path is stored under the "Doc logo" default at the top left of the
    ''' page. Nothing is drawn when that setting is empty or Dir finds no such file.
    ''' </summary>
    Public Sub render_logo(ByVal cpd As C1PrintDocument)
        Dim popup_text As String

        Dim iLogoWidth, iLogoHeight As Integer
        Dim istHorz As Integer
        Dim istVert As Integer
        Dim iVertPos As Integer
        Dim dRatio As Single
        popup_text = get_default("Doc logo")
        If popup_text <> "" Then
            If Dir(popup_text) <> "" Then
                iLogoWidth = Val(get_default("Logo width"))
                iLogoHeight = Val(get_default("Logo height"))
                ' The stored dimensions are used only for their proportions. A missing or zero
                ' value falls back to 170 wide or 140 high.
                If iLogoWidth = 0 Then iLogoWidth = 170
                If iLogoHeight = 0 Then iLogoHeight = 140
                dRatio = CSng(iLogoHeight) / CSng(iLogoWidth)
                ' 0.8235 is about 140 / 170, the proportions of a 170 by 140 box. Images at least
                ' that tall relative to their width are fitted to 140 high, and wider ones to 170
                ' wide. For example, 100 wide by 200 high gives a ratio of 2, so the drawn size is
                ' 70 wide by 140 high.
                If dRatio >= 0.8235 Then
                    istVert = 140
                    istHorz = iLogoWidth * 140 / iLogoHeight
                Else
                    istHorz = 170
                    istVert = iLogoHeight * 140 / iLogoWidth
                End If
                iVertPos = 60 - istVert / 2
                If iVertPos < 0 Then iVertPos = 0
                ' The file is loaded into picLogo on the main form, and that control's Image is
                ' what gets drawn.
                frmOEMain.picLogo.Load(popup_text)
                ' The RenderImage is created only to supply a style. Stretching both ways makes
                ' the image fill exactly istHorz by istVert, anchored top-left.
                Dim rimg As New C1.C1PrintDocument.RenderImage(cpd)
                rimg.Style.ImageAlign.StretchHorz = True
                rimg.Style.ImageAlign.StretchVert = True
                rimg.Style.ImageAlign.AlignVert = ImageAlignVertEnum.Top
                rimg.Style.ImageAlign.AlignHorz = ImageAlignHorzEnum.Left
                ' Drawn at x = 10 directly onto the current page.
                cpd.RenderDirectImage(10, iVertPos, frmOEMain.picLogo.Image, istHorz, istVert, rimg.Style)
            End If
        End If
    End Sub
End Module

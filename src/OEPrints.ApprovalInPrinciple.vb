' Prints an "Approval in Principle" form for an event onto the supplied print document as one page
' of boxes, labels and tick lists drawn at fixed coordinates. When iVersion is 1 it first reads
' the event's row by ID and fills the form from that row's columns by position, with extra Staff
' lookups for the person in charge and the outside contractor. Any other version prints a blank
' form with no ticks or circles. Explanatory text and the accommodation and transport choice lists
' come from stored settings, with built-in fallbacks. The document is reset first and closed with
' EndDoc at the end, so every drawing call sits between StartDoc and EndDoc.
Option Strict Off
Option Explicit On

Imports C1.C1PrintDocument
Imports C1.C1PrintDocument.Grid
Imports System
Imports C1.Win.C1PrintPreview
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Data

Partial Module OEPrints

    ''' <summary>
    ''' Draws the whole form in one pass. lEventrec is only used when iVersion is 1, and then an
    ''' Events row with that ID must exist, because row 0 is read without a count check. sDocument
    ''' is printed as the large caption at the top right.
    ''' </summary>
    Public Sub print_approval_in_principle(ByVal cpd As C1PrintDocument, ByVal lEventrec As Long, ByVal sDocument As String, ByVal iVersion As Integer)
        Dim tbl As New DataTable
        Dim rsins As New WDABase
        Dim i As Integer
        Dim sType As String
        Dim j As Integer
        Dim w As Integer
        Dim k As Integer
        Dim t As Integer
        Dim l As Integer
        Dim sStr As String
        Dim sStr3 As String
        Dim sName As String
        Dim sFirst As String
        Dim p As DataTable
        Dim wda As WDABase

        ' Prepares the document's printer settings before any fonts or styles are built against
        ' it.
        setup_printer(cpd, 1)

        ' Create fonts
        Dim nFamily As String = "Arial"
        Dim mFontSize As Single

        ' Fonts are sized in pixels and all share one family, so mFontSize is just reused for each
        ' size step from 48 down to 8.
        mFontSize = 48
        Dim TheCaption As Font = New System.Drawing.Font(nFamily, mFontSize, FontStyle.Bold, GraphicsUnit.Pixel)
        mFontSize = 32
        Dim TheBLSignature As Font = New Font(nFamily, mFontSize, FontStyle.Bold, GraphicsUnit.Pixel)
        mFontSize = 20
        Dim TheMainTitle As Font = New Font(nFamily, mFontSize, FontStyle.Bold, GraphicsUnit.Pixel)
        Dim TheMainText As Font = New Font(nFamily, mFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
        mFontSize = 14
        Dim TheMainPlainText As Font = New Font(nFamily, mFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
        Dim TheMainBoldText As Font = New Font(nFamily, mFontSize, FontStyle.Bold, GraphicsUnit.Pixel)
        mFontSize = 16
        Dim TheSectionHeading As Font = New Font(nFamily, mFontSize, FontStyle.Bold, GraphicsUnit.Pixel)
        mFontSize = 12
        Dim TheMainHeading As Font = New Font(nFamily, mFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
        mFontSize = 8
        Dim TheSignature As Font = New System.Drawing.Font(nFamily, mFontSize, FontStyle.Regular, GraphicsUnit.Pixel)

        ' Create styles
        Dim TheTitleHeading As C1DocStyle = New C1DocStyle(cpd)
        TheTitleHeading.Font = TheCaption

        Dim TheSubTitleHeading As C1DocStyle = New C1DocStyle(cpd)
        TheSubTitleHeading.Font = TheBLSignature

        Dim TheMainHeadingBold As C1DocStyle = New C1DocStyle(cpd)
        TheMainHeadingBold.Font = TheMainTitle

        Dim TheMainHeadingNormal As C1DocStyle = New C1DocStyle(cpd)
        TheMainHeadingNormal.Font = TheMainText

        Dim TheMainTextNormal As C1DocStyle = New C1DocStyle(cpd)
        TheMainTextNormal.Font = TheMainPlainText
        TheMainTextNormal.WordWrap = True

        Dim TheMainTextBold As C1DocStyle = New C1DocStyle(cpd)
        TheMainTextBold.Font = TheMainBoldText
        TheMainTextBold.WordWrap = True

        Dim TheSectionStyle As C1DocStyle = New C1DocStyle(cpd)
        TheSectionStyle.Font = TheSectionHeading

        Dim TheMainTextStyle As C1DocStyle = New C1DocStyle(cpd)
        TheMainTextStyle.Font = TheMainHeading

        ' The rotated style turns text through 90 degrees so the long column headings fit up the
        ' narrow shaded strips at x 240–300 and 451–511.
        Dim TheRotatedTeaxtStyle As C1DocStyle = New C1DocStyle(cpd)
        TheRotatedTeaxtStyle.Font = TheMainBoldText
        TheRotatedTeaxtStyle.WordWrap = True
        TheRotatedTeaxtStyle.TextAngle = 90

        Dim TheSignatureStyle As C1DocStyle = New C1DocStyle(cpd)
        TheSignatureStyle.Font = TheSignature

        ' The shaded style is used both for the filled label panels and for the caption band
        ' behind the title.
        Dim TheBackColourStyle As C1DocStyle = New C1DocStyle(cpd)
        TheBackColourStyle.Font = TheCaption
        TheBackColourStyle.BackColor = Color.Cornsilk

        Try
            ' Any document still in progress is discarded first, and a failure here is ignored so
            ' a fresh document can always be started.
            cpd.KillDoc()
        Catch exp As Exception
        End Try
        cpd.StartDoc()

        'Get the event record...
        If iVersion = 1 Then
            ' Loads the event row into tbl only for version 1; later fields are read by column
            ' position, so the Events column order must stay fixed for this form to stay correct.
            rsins.OpenConnection()
            rsins.SQL = "Select * from [Events] where [ID] = " & lEventrec
            rsins.InitialiseCommand()
            rsins.InitialiseDataAdapter()
            tbl = New DataTable
            rsins.FillDataTable(tbl)
            rsins.CloseConnection()
            rsins.Dispose()
        End If

        render_logo(cpd)

        ' Header band: a shaded rectangle from x 190 to 980, with the caption, the site name held
        ' in sSitename and the fixed subtitle drawn over it.
        cpd.RenderDirectRectangle((190), (cpd.PageSettings.Margins.Top + 10), (980), (100), TheBackColourStyle)
        cpd.RenderDirectText((1000), (40), (sDocument), (200), (200), TheTitleHeading)
        cpd.RenderDirectText((200), (1), (sSitename), (600), (300), TheMainHeadingBold)

        cpd.RenderDirectText((230), (50), ("SOLVELIX and Sports Events : Approval in Principle"), (1000), (300), TheSubTitleHeading)

        cpd.RenderDirectText((190), (110), ("Information:"), (800), (300), TheMainTextBold)
        wda = New WDABase
        wda.OpenConnection()
        ' The explanatory paragraph is held as RTF in the Documents table under this exact title;
        ' only the first matching row is used.
        wda.SQL = "Select [Contents] from [Documents] where [Title] = 'Approval in Principle'"
        wda.InitialiseCommand()
        wda.InitialiseDataAdapter()
        p = New DataTable
        wda.FillDataTable(p)
        If p.Rows.Count > 0 Then
            sStr = p.Rows(0).Item(0)
            ' The RTF is passed through the main form's rich text control to get plain text, which
            ' replaces whatever that control was showing.
            frmOEMain.rtb1.Rtf = sStr
            sStr = frmOEMain.rtb1.Text
            ' Anything from the first "---" on is dropped, for example "Fill this in---admin
            ' notes" gives w = 12 and keeps the first 11 characters, "Fill this in".
            w = InStr(sStr, "---")
            If w > 0 Then
                sStr = sLeft(sStr, w - 1)
            End If
        Else
            ' Fallback text used when no stored document with that title exists.
            sStr = "Complete this form and give it to the SOLVELIX Coordinator. The coordinator will then pass it on to the principal to sign off approval in principle. You then need to follow up SOLVELIX Event Approval systems.  Remember that all paperwork is due in two weeks prior to the event."
        End If
        wda.CloseConnection()
        p.Dispose()
        wda.Dispose()
        ' The paragraph is wrapped inside a 710-wide area to the right of the "Information:"
        ' label.
        cpd.RenderDirectText((290), (110), (sStr), (710), (300), TheMainTextNormal)

        ' First block: shaded label cells on the left, middle and right, with white entry cells
        ' between them, for title, person in charge, location, cost and group.
        cpd.RenderDirectRectangle((1), (170), (90), (250), TheBackColourStyle)
        cpd.RenderDirectRectangle((451), (170), (600), (250), TheBackColourStyle)
        cpd.RenderDirectRectangle((680), (210), (760), (250), TheBackColourStyle)

        cpd.RenderDirectText((6), (180), ("Event title"), (80), (300), TheMainTextBold)
        cpd.RenderDirectText((6), (210), ("Person in" & vbCr & "Charge"), (80), (300), TheMainTextBold)
        cpd.RenderDirectText((460), (180), ("Location of Event"), (180), (300), TheMainTextBold)
        cpd.RenderDirectText((460), (210), ("Approximate cost" & vbCr & "per student"), (180), (300), TheMainTextBold)
        cpd.RenderDirectText((686), (220), ("Group"), (180), (300), TheMainTextBold)

        cpd.RenderDirectRectangle((90), (170), (451), (210), TheMainTextBold)
        cpd.RenderDirectRectangle((90), (210), (451), (250), TheMainTextBold)

        cpd.RenderDirectRectangle((600), (170), (980), (210), TheMainTextBold)
        cpd.RenderDirectRectangle((600), (210), (980), (250), TheMainTextBold)
        ' The small shaded "Code" cell sits inside the person-in-charge row and holds the staff
        ' code found below.
        cpd.RenderDirectRectangle((350), (210), (400), (250), TheBackColourStyle)
        cpd.RenderDirectText((360), (220), ("Code"), (80), (100), TheMainTextBold)
        If iVersion = 1 Then
            ' Column ordinals 1, 4, 5, 13 and 67 feed title, person in charge, location, cost and
            ' group; prefixing "" turns a null into an empty string instead of failing.
            cpd.RenderDirectText((96), (180), ("" & tbl.Rows(0).Item(1)), (360), (300), TheMainTextNormal)
            cpd.RenderDirectText((96), (220), ("" & tbl.Rows(0).Item(4)), (360), (300), TheMainTextNormal)
            cpd.RenderDirectText((606), (180), ("" & tbl.Rows(0).Item(5)), (360), (300), TheMainTextNormal)
            cpd.RenderDirectText((606), (220), ("" & tbl.Rows(0).Item(13)), (360), (300), TheMainTextNormal)
            cpd.RenderDirectText((766), (220), ("" & tbl.Rows(0).Item(67)), (360), (300), TheMainTextNormal)

            wda = New WDABase
            wda.OpenConnection()
            ' The person in charge is split on ", " into family and first names. For "Smith,
            ' John", i = 6, so the family name is sLeft(sStr, 5) and the first names are
            ' sRight(sStr, 5) trimmed to "John".
            sStr = "" & tbl.Rows(0).Item(4)
            i = InStr(sStr, ", ")
            If i > 0 Then
                sName = sLeft(sStr, i - 1)
                sFirst = Trim(sRight(sStr, Len(sStr) - i))
                ' twinapostrophes is applied to each name before it is placed in the quoted SQL
                ' literal, for example so names like O'Neil match.
                wda.SQL = "Select [Code] from [Staff] where [Family name] = '" & twinapostrophes(sName) & "' and [First names] = '" & twinapostrophes(sFirst) & "'"
            Else
                ' Without a comma the whole string is matched against the family name alone, so
                ' several staff can share it and only the first row returned is used.
                wda.SQL = "Select [Code] from [Staff] where [Family name] = '" & twinapostrophes(sStr) & "'"
            End If
            wda.InitialiseCommand()
            wda.InitialiseDataAdapter()
            p = New DataTable
            wda.FillDataTable(p)
            If p.Rows.Count > 0 Then
                ' The staff code is printed only when a match is found; otherwise the Code cell
                ' stays blank.
                cpd.RenderDirectText((406), (225), ("" & p.Rows(0).Item(0)), (360), (300), TheMainTextNormal)
            End If
            wda.CloseConnection()
            p.Dispose()
            wda.Dispose()
        End If

        ' Second block: term, week and curriculum labels on the left, two rotated tick lists in
        ' the middle, and the outside contractor details on the right.
        cpd.RenderDirectRectangle(1, (260), (90), (410), TheBackColourStyle)
        cpd.RenderDirectRectangle((240), (260), (300), (410), TheBackColourStyle)
        cpd.RenderDirectRectangle((451), (260), (511), (410), TheBackColourStyle)
        cpd.RenderDirectRectangle((680), (260), (760), (410), TheBackColourStyle)

        cpd.RenderDirectText((10), (270), ("Term"), (80), (300), TheMainTextBold)
        cpd.RenderDirectText((10), (300), ("Week"), (80), (300), TheMainTextBold)
        cpd.RenderDirectText((10), (330), ("Curriculum Area(s)"), (80), (300), TheMainTextBold)

        ' The rotated headings start at y 200 and run up the shaded strips that begin at y 260.
        cpd.RenderDirectText((245), (200), ("Time Period"), (300), (200), TheRotatedTeaxtStyle)
        cpd.RenderDirectText((270), (200), ("Tick all that apply"), (300), (200), TheRotatedTeaxtStyle)
        cpd.RenderDirectText((457), (200), ("Staffing"), (300), (200), TheRotatedTeaxtStyle)
        cpd.RenderDirectText((482), (200), ("Tick all that apply"), (300), (200), TheRotatedTeaxtStyle)
        cpd.RenderDirectText((686), (264), ("Outside" & vbCr & "Contractor"), (800), (300), TheMainTextBold)
        cpd.RenderDirectText((686), (304), ("Contact"), (80), (300), TheMainTextBold)
        cpd.RenderDirectText((686), (346), ("Role"), (80), (300), TheMainTextBold)

        If iVersion = 1 Then
            ' Ordinals 6, 40 and 18 are term, week and curriculum area, and 37 is the contractor
            ' name that is also used for the Staff lookup below.
            cpd.RenderDirectText((96), (270), ("" & tbl.Rows(0).Item(6)), (360), (300), TheMainTextNormal)
            cpd.RenderDirectText((96), (300), ("" & tbl.Rows(0).Item(40)), (360), (300), TheMainTextNormal)
            cpd.RenderDirectText((96), (330), ("" & tbl.Rows(0).Item(18)), (360), (300), TheMainTextNormal)
            cpd.RenderDirectText((766), (270), ("" & tbl.Rows(0).Item(37)), (360), (300), TheMainTextNormal)

            wda = New WDABase
            wda.OpenConnection()
            ' The same ", " name split as for the person in charge is used, but this lookup
            ' returns the contact and role shown in the contractor rows.
            sStr = "" & tbl.Rows(0).Item(37)
            i = InStr(sStr, ", ")
            If i > 0 Then
                sName = sLeft(sStr, i - 1)
                sFirst = Trim(sRight(sStr, Len(sStr) - i))
                wda.SQL = "Select [OrgContact], [Role] from [Staff] where [Family name] = '" & twinapostrophes(sName) & "' and [First names] = '" & twinapostrophes(sFirst) & "'"
            Else
                wda.SQL = "Select [OrgContact], [Role] from [Staff] where [Family name] = '" & twinapostrophes(sStr) & "'"
            End If
            wda.InitialiseCommand()
            wda.InitialiseDataAdapter()
            p = New DataTable
            wda.FillDataTable(p)
            If p.Rows.Count > 0 Then
                cpd.RenderDirectText((766), (312), ("" & p.Rows(0).Item(0)), (220), (300), TheMainTextNormal)
                cpd.RenderDirectText((766), (350), ("" & p.Rows(0).Item(1)), (220), (300), TheMainTextNormal)
            End If
            wda.CloseConnection()
            p.Dispose()
            wda.Dispose()
        End If

        ' White cells and separators for the second block; the vertical lines at x 430 and 659
        ' mark off the tick columns of the two lists.
        cpd.RenderDirectRectangle((90), (320), (240), (410), TheMainTextNormal)
        cpd.RenderDirectRectangle((300), (260), (451), (410), TheMainTextNormal)
        cpd.RenderDirectRectangle((511), (260), (680), (410), TheMainTextNormal)
        cpd.RenderDirectRectangle((760), (260), (980), (410), TheMainTextNormal)
        cpd.RenderDirectLine((90), (260), (240), (260), TheMainTextNormal)
        cpd.RenderDirectLine((90), (290), (240), (290), TheMainTextNormal)
        cpd.RenderDirectLine((760), (300), (980), (300), TheMainTextNormal)
        cpd.RenderDirectLine((760), (340), (980), (340), TheMainTextNormal)
        cpd.RenderDirectLine((430), (260), (430), (410), TheMainTextNormal)
        cpd.RenderDirectLine((659), (260), (659), (410), TheMainTextNormal)
        ' Time-period rows are 17 units tall: 8 lines at 277 up to 396 divide the 260–410 cell
        ' into 9 rows.
        l = 17
        For i = 1 To 8
            cpd.RenderDirectLine((300), 260 + (i * l), (451), 260 + (i * l), TheMainTextNormal)
        Next

        If iVersion = 1 Then
            ' Column 36 is a flag string with one character per time period, in the order of the
            ' Select Case below; the blank form uses all zeros.
            sStr = "" & tbl.Rows(0).Item(36)
        Else
            sStr = "000000000"
        End If

        For i = 1 To 9
            sType = ""
            Select Case i
                Case 1
                    sType = "Period"
                Case 2
                    sType = "Half day"
                Case 3
                    sType = "School hours"
                Case 4
                    sType = "Whole day"
                Case 5
                    sType = "Evenings"
                Case 6
                    sType = "Overnight"
                Case 7
                    sType = "Multi-day"
                Case 8
                    sType = "Weekend"
                Case 9
                    sType = "Holidays"
            End Select
            cpd.RenderDirectText((306), 260 + ((i - 1) * l), sType, (80), (300), TheMainTextStyle)
            ' Row i is ticked when character i is "1". For "100100000" only Period and Whole day
            ' are ticked; a shorter string leaves later rows unticked, because Mid returns "" past
            ' the end.
            If Mid(sStr, i, 1) = "1" Then
                render_tick(cpd, 430, 260 + ((i - 1) * l), 20, l)
            End If
        Next

        If iVersion = 1 Then
            ' Column 38 holds the staffing flags, in the same one-character-per-row form as the
            ' time periods.
            sStr = "" & tbl.Rows(0).Item(38)
        Else
            sStr = "00000000"
        End If

        ' Staffing rows are 19 units tall: 7 lines from 279 to 393 divide the cell into 8 rows.
        l = 19
        For i = 1 To 7
            cpd.RenderDirectLine((511), 260 + (i * l), (680), 260 + (i * l), TheMainTextNormal)
        Next
        sType = ""
        For i = 1 To 8
            Select Case i
                Case 1
                    sType = "Teachers"
                Case 2
                    sType = "Parents"
                Case 3
                    sType = "Volunteers"
                Case 4
                    sType = "Coaches"
                Case 5
                    sType = "Contractors"
                Case 6
                    sType = "Senior leaders"
                Case 7
                    sType = "Student Teachers"
                Case 8
                    sType = "Work Placement"
            End Select
            ' Labels are offset 2 units below each row line, while the ticks use the row top at
            ' 260 so they line up with the grid.
            cpd.RenderDirectText((517), 262 + ((i - 1) * l), sType, (180), (300), TheMainTextStyle)
            If Mid(sStr, i, 1) = "1" Then
                render_tick(cpd, 659, 260 + ((i - 1) * l), 20, l)
            End If
        Next

        ' ********** Third part box...
        cpd.RenderDirectRectangle(1, 420, (90), (700), TheBackColourStyle)
        ' Third block spans y 420 to 700; the lines at x 215, 426 and 656 mark off the tick
        ' columns for event type, accommodation and transport.
        cpd.RenderDirectRectangle((240), 420, (300), (700), TheBackColourStyle)
        cpd.RenderDirectRectangle((451), 420, (511), (700), TheBackColourStyle)
        cpd.RenderDirectRectangle((90), (420), (240), 700, TheMainTextNormal)
        cpd.RenderDirectLine((215), (420), (215), 700, TheMainTextNormal)
        cpd.RenderDirectRectangle((300), (420), (451), 700, TheMainTextNormal)
        cpd.RenderDirectLine((426), (420), (426), 700, TheMainTextNormal)
        cpd.RenderDirectRectangle((511), (420), (680), 700, TheMainTextNormal)
        cpd.RenderDirectLine((656), (420), (656), 700, TheMainTextNormal)

        ' vbCr pairs put a blank line between the rotated heading and its "Tick all that apply"
        ' note.
        cpd.RenderDirectText((20), (366), ("Type of Event" & vbCr & vbCr & "Tick all that apply"), (1000), (300), TheRotatedTeaxtStyle)
        cpd.RenderDirectText((245), (366), ("Accommodation"), (1000), (300), TheRotatedTeaxtStyle)
        cpd.RenderDirectText((270), (366), ("Tick all that apply"), (1000), (300), TheRotatedTeaxtStyle)
        cpd.RenderDirectText((455), (366), ("Transport"), (1000), (300), TheRotatedTeaxtStyle)
        cpd.RenderDirectText((480), (366), ("Tick all that apply"), (1000), (300), TheRotatedTeaxtStyle)

        If iVersion = 1 Then
            ' Column 3 holds the event-type flags, read one character per type as above.
            sStr = "" & tbl.Rows(0).Item(3)
        Else
            sStr = "000000000"
        End If

        ' Event-type rows are a fixed 31 units: 8 lines from 451 to 668 divide the block into 9
        ' rows, with labels 10 below each row top.
        l = 31
        For i = 1 To 8
            cpd.RenderDirectLine((90), 420 + (i * l), (240), 420 + (i * l), TheMainTextNormal)
        Next
        For i = 1 To 9
            Select Case i
                Case 1
                    sType = "Curriculum"
                Case 2
                    sType = "Outdoor Pursuits"
                Case 3
                    sType = "Sports trip"
                Case 4
                    sType = "Club"
                Case 5
                    sType = "Cultural"
                Case 6
                    sType = "Arts"
                Case 7
                    sType = "Water"
                Case 8
                    sType = "Alpine / Bush"
                Case 9
                    sType = "Urban"
            End Select
            cpd.RenderDirectText((96), 430 + ((i - 1) * l), sType, (280), (300), TheMainTextStyle)
            If Mid(sStr, i, 1) = "1" Then
                render_tick(cpd, 215, 430 + ((i - 1) * l), 20, 20)
            End If
        Next
        If iVersion = 1 Then
            ' The stored accommodation choices are prefixed with "|" so each can be found as
            ' "|name|". For example "Hotel|Tents|" becomes "|Hotel|Tents|", which contains
            ' "|Tents|". The stored value therefore needs a trailing pipe to match its last entry.
            sStr3 = "|" & tbl.Rows(0).Item(35)
        Else
            sStr3 = ""
        End If
        ' The accommodation list comes from the stored default when one is set; each entry must
        ' end with "|", and text after the last pipe is never printed.
        sStr = get_default("Accommodation")
        If sStr = "" Then
            sStr = "Motel|Camping ground|Hotel|Tents|Backpackers|Cabins|Billets|Host families|"
        End If
        ' t counts pipes, which equals the number of entries when every entry is pipe-terminated;
        ' the list needs at least one pipe for the row height below.
        t = 0
        For i = 1 To Len(sStr)
            If Mid(sStr, i, 1) = "|" Then
                t = t + 1
            End If
        Next
        ' The 280-unit block is shared equally, and the result is converted to Integer. Eight
        ' entries give l = 35 and lines at 455 to 665; six entries give 46.67, stored as 47.
        l = 280 / t
        For i = 1 To t - 1
            cpd.RenderDirectLine((300), 420 + (i * l), (451), 420 + (i * l), TheMainTextNormal)
        Next
        ' Entries are taken one at a time from the front of the list: each pass prints the text
        ' before the first pipe, then drops it and that pipe.
        k = 0
        j = InStr(sStr, "|")
        Do Until j = 0
            k = k + 1
            cpd.RenderDirectText((306), 430 + ((k - 1) * l), sLeft(sStr, j - 1), (280), (300), TheMainTextStyle)
            If iVersion = 1 Then
                ' Ticks are only checked for version 1; the whole entry name with its pipes must
                ' match, so "Cabins" does not match inside "Log Cabins".
                If InStr(sStr3, "|" & sLeft(sStr, j - 1) & "|") > 0 Then
                    render_tick(cpd, 426, 430 + ((k - 1) * l), 20, 20)
                End If
            End If
            sStr = sRight(sStr, Len(sStr) - j)
            j = InStr(sStr, "|")
        Loop

        If iVersion = 1 Then
            ' Column 34 holds the chosen transport entries, matched against the transport list the
            ' same way as accommodation.
            sStr3 = "|" & tbl.Rows(0).Item(34)
        Else
            sStr3 = ""
        End If
        ' The transport list follows the same rules as accommodation, with its own stored default
        ' and a fallback of eight entries.
        sStr = get_default("Transport")
        If sStr = "" Then
            sStr = "By foot|By bikes|By van(s)|Staff vehicle(s)|Adults driving cars/vans|By bus|Students driving car(s)|Students driving students|"
        End If
        t = 0
        For i = 1 To Len(sStr)
            If Mid(sStr, i, 1) = "|" Then
                t = t + 1
            End If
        Next
        ' With the eight fallback entries this again gives 35-unit rows.
        l = 280 / t
        For i = 1 To t - 1
            cpd.RenderDirectLine((511), 420 + (i * l), (680), 420 + (i * l), TheMainTextNormal)
        Next
        k = 0
        j = InStr(sStr, "|")
        Do Until j = 0
            k = k + 1
            cpd.RenderDirectText((517), 430 + ((k - 1) * l), sLeft(sStr, j - 1), (280), (300), TheMainTextStyle)
            If iVersion = 1 Then
                If InStr(sStr3, "|" & sLeft(sStr, j - 1) & "|") > 0 Then
                    render_tick(cpd, 656, 430 + ((k - 1) * l), 20, 20)
                End If
            End If
            sStr = sRight(sStr, Len(sStr) - j)
            j = InStr(sStr, "|")
        Loop

        ' ********** Fourth part box...
        cpd.RenderDirectRectangle((680), (420), (980), (700), TheMainTextNormal)
        ' Fourth block: shaded questions on the left, Yes and No columns at x 880–930 and 930–980,
        ' then signature and date rows.
        cpd.RenderDirectRectangle((680), (420), (880), (585), TheBackColourStyle)
        cpd.RenderDirectRectangle((680), (661), (830), (700), TheBackColourStyle)
        cpd.RenderDirectLine((680), (475), (980), (475), TheMainTextNormal)
        cpd.RenderDirectLine((680), (530), (980), (530), TheMainTextNormal)
        cpd.RenderDirectLine((680), (585), (980), (585), TheMainTextNormal)
        cpd.RenderDirectLine((880), (420), (880), (585), TheMainTextNormal)
        cpd.RenderDirectLine((930), (420), (930), (585), TheMainTextNormal)
        cpd.RenderDirectLine((680), (661), (980), (661), TheMainTextNormal)

        cpd.RenderDirectText((690), (430), ("I have entered this event" & vbCr & "on to the term planner"), (1000), (300), TheMainTextBold)
        cpd.RenderDirectText((690), (485), ("The SOLVELIX Corrdinator has" & vbCr & "been informed of this event"), (1000), (300), TheMainTextBold)
        cpd.RenderDirectText((690), (540), ("Approved by Principal"), (1000), (300), TheMainTextBold)
        cpd.RenderDirectText((690), (675), ("Date of approval"), (1000), (300), TheMainTextBold)

        cpd.RenderDirectText((890), (440), ("Yes"), (300), (290), TheMainTextNormal)
        cpd.RenderDirectText((943), (440), ("No"), (300), (290), TheMainTextNormal)
        cpd.RenderDirectText((890), (495), ("Yes"), (300), (290), TheMainTextNormal)
        cpd.RenderDirectText((943), (495), ("No"), (300), (290), TheMainTextNormal)
        cpd.RenderDirectText((890), (550), ("Yes"), (300), (290), TheMainTextNormal)
        cpd.RenderDirectText((943), (550), ("No"), (300), (290), TheMainTextNormal)

        cpd.RenderDirectText((686), (595), ("(Signed)"), (1000), (290), TheMainTextBold)

        If iVersion = 1 Then
            ' Columns 25, 26 and 39 are read as text, and only the exact text "True" circles Yes.
            ' Any other value, including an empty or null field, circles No.
            sStr = "" & tbl.Rows(0).Item(25)
            If sStr = "True" Then
                cpd.RenderDirectEllipse((885), (435), (34), (28), TheMainTextNormal)
            Else
                cpd.RenderDirectEllipse((935), (435), (34), (28), TheMainTextNormal)
            End If
            sStr = "" & tbl.Rows(0).Item(26)
            If sStr = "True" Then
                cpd.RenderDirectEllipse((885), (490), (34), (28), TheMainTextNormal)
            Else
                cpd.RenderDirectEllipse((935), (490), (34), (28), TheMainTextNormal)
            End If
            sStr = "" & tbl.Rows(0).Item(39)
            If sStr = "True" Then
                cpd.RenderDirectEllipse((885), (545), (34), (28), TheMainTextNormal)
            Else
                cpd.RenderDirectEllipse((935), (545), (34), (28), TheMainTextNormal)
            End If
        End If
        'Print the signature...

        cpd.RenderDirectText((1), (750), ("Printed via Selbetor Software's Education Outside The Classroom software"), (2800), (300), TheSignatureStyle)

        ' Closes the document so it can be previewed or printed; every render call above must come
        ' before this.
        cpd.EndDoc()

    End Sub

End Module

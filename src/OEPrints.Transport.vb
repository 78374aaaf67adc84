' Draws three fixed-layout transport forms onto a C1PrintDocument by rendering text, boxes and
' lines at absolute positions: a driver assurance form, a parents' permission slip filled in from
' an event record, and a letter to parents about student drivers. Each procedure runs the same
' sequence: prepare the printer, build Arial fonts sized in pixels and wrap them in C1DocStyle
' objects bound to the document, discard any document in progress, then start a new document,
' render one page per requested copy and end it. The rendered pages stay in the caller's cpd. Only
' the permission slip queries data through WDABase, and it runs its single query before the page
' loop and reuses the result for every copy.
Imports C1.C1PrintDocument
Imports System.Drawing.Printing
Imports System.Drawing
Imports C1.Win.C1PrintPreview


Partial Module OEPrints
    ''' <summary>
    ''' Renders the driver assurance form into cpd once per copy. Every page is identical: fixed
    ''' text and shapes plus sDocument and sSitename in the header.
    ''' </summary>
    Public Sub print_23Transport2(ByRef cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lEventrec As Long, ByVal sDocument As String, ByVal iCopies As Integer)
        ' Driver assurance form

        Dim ic As Integer = iCopies
        ' ctr counts copies and i numbers the seat rows of the passenger grid.
        Dim ctr As Integer
        Dim i As Integer
        ' A copy count of 0 is treated as 1, so a caller passing zero still gets one page. A
        ' negative count is not adjusted, so the loop below runs zero times and the document has
        ' nothing between StartDoc and EndDoc.
        If ic = 0 Then ic = 1

        ' set up the printer
        setup_printer(cpd, 0)

        Dim docfont As Font
        Dim sectionfont As Font
        Dim subfont As Font
        Dim subfontN As Font
        Dim textfont As Font
        Dim textBfont As Font
        Dim textUBfont As Font
        Dim fontsize As Single

        ' Set up Fonts
        Dim fname As String = "Arial"
        ' fontsize is reassigned before each group of fonts that share a size, so subfont and
        ' textUBfont are both 18 pixels while textfont and textBfont are both 14.
        fontsize = 48
        docfont = New Font(fname, fontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        fontsize = 24
        sectionfont = New Font(fname, fontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        fontsize = 18
        subfont = New Font(fname, fontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        ' FontStyle is a flags enumeration, so Or combines bold and underline. The result backs
        ' the 'School vehicles' and 'Private vehicle' labels.
        textUBfont = New Font(fname, fontsize, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Pixel)
        fontsize = 16
        subfontN = New Font(fname, fontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        fontsize = 14
        textfont = New Font(fname, fontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        textBfont = New Font(fname, fontsize, FontStyle.Bold, GraphicsUnit.Pixel)

        ' styles
        Dim docstyle As C1DocStyle = New C1DocStyle(cpd)
        ' Each style wraps one font and is tied to cpd through its constructor. docstyle, built on
        ' the 48-pixel bold font, is passed only to the rectangle and line calls below; all text
        ' uses the smaller styles.
        docstyle.Font = docfont
        Dim sectionstyle As C1DocStyle = New C1DocStyle(cpd)
        sectionstyle.Font = sectionfont
        Dim substyle As C1DocStyle = New C1DocStyle(cpd)
        substyle.Font = subfont
        Dim substyleN As C1DocStyle = New C1DocStyle(cpd)
        substyleN.Font = subfontN
        Dim textstyle As C1DocStyle = New C1DocStyle(cpd)
        textstyle.Font = textfont
        Dim textstyleB As C1DocStyle = New C1DocStyle(cpd)
        textstyleB.Font = textBfont
        Dim textstyleUB As C1DocStyle = New C1DocStyle(cpd)
        textstyleUB.Font = textUBfont

        ' kill any current print
        Try
            ' KillDoc discards whatever cpd holds from an earlier render. Any exception it raises
            ' is swallowed, so execution still reaches StartDoc.
            cpd.KillDoc()
        Catch ex As Exception

        End Try

        ' Everything up to EndDoc goes into this one document, so the copies become consecutive
        ' pages of the same cpd.
        cpd.StartDoc()
        For ctr = 1 To ic
            ' NewPage is called only before the second and later copies. With ic = 3, StartDoc
            ' opens page 1, two NewPage calls open pages 2 and 3, and no blank page follows the
            ' last copy.
            If ctr > 1 Then cpd.NewPage()

            ' Header: sDocument is drawn at the top right in the section style, and sSitename and
            ' the form title are stacked at x = 200. The arguments run x, y, text, width, height,
            ' style.
            cpd.RenderDirectText(640, 1, sDocument, 1000, 1000, sectionstyle)

            cpd.RenderDirectText(200, 1, sSitename, 600, 300, substyle)
            cpd.RenderDirectText(200, 40, "Driver Assurance Form", 600, 300, substyle)

            ' The rectangle is given two corners, (31, 70) and (700, 110), and it frames the
            ' 'Transport Lists' heading drawn at y = 75.
            cpd.RenderDirectRectangle(31, 70, 700, 110, docstyle)

            cpd.RenderDirectText(260, 75, "Transport Lists", 800, 300, sectionstyle)
            cpd.RenderDirectText(26, 130, "This form is for use when students are allocated to a vehicle or vehicles. It deals with", 800, 300, substyleN)
            cpd.RenderDirectText(26, 155, "the relationship between the school and the vehicle driver.", 800, 300, substyleN)

            ' The vehicle and driver blanks are underscore runs within one string. The captions on
            ' the next two lines sit 20 units lower and are placed only by x (160 and 500) to fall
            ' under those blanks, so editing this string means re-checking both x values.
            cpd.RenderDirectText(26, 200, "Vehicle _____________________________  Driver ___________________________", 800, 300, substyleN)
            cpd.RenderDirectText(160, 220, "Private car / Minibus", 600, 300, textstyle)
            cpd.RenderDirectText(500, 220, "Name", 600, 300, textstyle)

            ' Each underlined label shares its y with the paragraph text that starts at x = 180.
            ' Continuation lines return to x = 26 and step down by 25.
            cpd.RenderDirectText(26, 255, "School vehicles :", 800, 300, textstyleUB)
            cpd.RenderDirectText(180, 255, "For insurance purposes the driver is required, on the first time they", 800, 300, substyleN)
            cpd.RenderDirectText(26, 280, "drive for a school SOLVELIX event, to show their licence to the school office prior to the event.", 800, 300, substyleN)
            cpd.RenderDirectText(26, 305, "This is recorded in the register of licenced drivers and ensures that employees, contractors", 800, 300, substyleN)
            cpd.RenderDirectText(26, 330, "and volunteers are insured while at the wheel.", 800, 300, substyleN)

            cpd.RenderDirectText(26, 370, "Private vehicle: ", 800, 300, textstyleUB)
            cpd.RenderDirectText(180, 370, "Insurance of the car is the responsibility of the owner. Those offering the", 800, 300, substyleN)
            cpd.RenderDirectText(26, 395, "school use of their vehicle should notify their insurance company at the time of ‘insurance", 800, 300, substyleN)
            cpd.RenderDirectText(26, 420, "renewal' that their car is occasionally used to transport their son/daughter and/or other", 800, 300, substyleN)
            cpd.RenderDirectText(26, 445, "students on school events.  Teachers should do this too.", 800, 300, substyleN)

            cpd.RenderDirectText(26, 480, "It is mandatory that the driver and each passenger is ‘belted up’", 800, 300, substyleN)

            cpd.RenderDirectText(26, 510, "Student Names (one per seat up to 10 in the case of a 11seater minibus)", 800, 300, substyleN)
            ' Passenger grid: the three boxes (545–575, 605–635, 665–695) leave 30-unit gaps, so
            ' their edges give six horizontal rules and five rows. The five vertical lines at 26,
            ' 46, 338, 366 and 650 split each row into a number cell, a name cell, a second number
            ' cell and a second name cell.
            cpd.RenderDirectRectangle(26, 545, 650, 575, docstyle)
            cpd.RenderDirectRectangle(26, 605, 650, 635, docstyle)
            cpd.RenderDirectRectangle(26, 665, 650, 695, docstyle)
            cpd.RenderDirectLine(26, 545, 26, 695, docstyle)
            cpd.RenderDirectLine(46, 545, 46, 695, docstyle)
            cpd.RenderDirectLine(338, 545, 338, 695, docstyle)
            cpd.RenderDirectLine(366, 545, 366, 695, docstyle)
            cpd.RenderDirectLine(650, 545, 650, 695, docstyle)
            ' Seat numbers 1–5 go in the left number cell at x = 34, which lies inside the 26–46
            ' cell. Each y is 550 + (i − 1) × 30, so i = 1 lands at 550 and i = 5 at 670, five
            ' units below each row's top rule.
            For i = 1 To 5
                cpd.RenderDirectText(34, 550 + ((i - 1) * 30), i.ToString, 30, 30, substyleN)
            Next
            For i = 1 To 5
                ' The right number cell at x = 346 (inside 338–366) uses the same row offsets but
                ' prints i + 5. The second column therefore reads 6 to 10, giving ten seats to
                ' match the caption above.
                cpd.RenderDirectText(346, 550 + ((i - 1) * 30), (i + 5).ToString, 30, 30, substyleN)
            Next

            cpd.RenderDirectText(26, 710, "The driver (teacher, support staff, volunteer, contractor) must:", 800, 300, substyle)
            cpd.RenderDirectText(32, 750, "Be responsible for the behaviour of the students at all times", 800, 300, substyleN)
            cpd.RenderDirectText(32, 775, "Adhere to all the road rules (remember you the driver are responsible for any transgressions ", 800, 300, substyleN)
            cpd.RenderDirectText(32, 800, "and the consequences)", 800, 300, substyleN)
            cpd.RenderDirectText(32, 825, "Return this form to: ____________________________________ upon returning to school", 800, 300, substyleN)
            cpd.RenderDirectText(32, 850, "Indicate the type of insurance held for the vehicle.", 800, 300, substyleN)
            cpd.RenderDirectText(126, 875, "Full insurance", 800, 300, substyleN)
            cpd.RenderDirectText(326, 875, "Third party insurance", 800, 300, substyleN)
            cpd.RenderDirectText(32, 900, "Sign here as acknowledgement that:", 800, 300, substyleN)
            cpd.RenderDirectText(45, 930, "The vehicle has a current WOF ", 800, 300, substyleN)
            cpd.RenderDirectText(45, 955, "The vehicle has a current registration", 800, 300, substyleN)
            cpd.RenderDirectText(45, 980, "My driver licence is current. ", 800, 300, substyleN)
            cpd.RenderDirectText(45, 1005, "My driver licence number is ______________", 800, 300, substyleN)
            cpd.RenderDirectText(45, 1030, "My insurance policy is current ", 800, 300, substyleN)
            cpd.RenderDirectText(346, 955, "___________________________________", 800, 300, substyleN)
            cpd.RenderDirectText(346, 975, "Signature", 800, 300, substyleN)
            cpd.RenderDirectText(440, 1005, "_______________", 800, 300, substyleN)
            cpd.RenderDirectText(440, 1025, "Date", 800, 300, substyleN)
            ' These 20 × 20 squares are tick boxes for the two insurance labels. Their right edges
            ' at 120 and 320 sit 6 units left of the labels at 126 and 326.
            cpd.RenderDirectRectangle(100, 874, 120, 894, docstyle)
            cpd.RenderDirectRectangle(300, 874, 320, 894, docstyle)
            ' There are five acknowledgement tick boxes at y = 929, 954, 979, 1004 and 1029. Each
            ' starts one unit above its statement (930, 955, ...) and steps down by 25, as the
            ' text does.
            cpd.RenderDirectRectangle(15, 929, 35, 949, docstyle)
            cpd.RenderDirectRectangle(15, 954, 35, 974, docstyle)
            cpd.RenderDirectRectangle(15, 979, 35, 999, docstyle)
            cpd.RenderDirectRectangle(15, 1004, 35, 1024, docstyle)
            cpd.RenderDirectRectangle(15, 1029, 35, 1049, docstyle)
        Next ctr

        ' Closes the document started above, leaving one page per copy in cpd.
        cpd.EndDoc()

    End Sub

    ''' <summary>
    ''' Renders the parents' permission slip, whose three signed sections (A, B, C) insert values
    ''' from the Events row with ID equal to lEventrec. The document steps match the driver form,
    ''' but the section and sub-heading fonts have different sizes.
    ''' </summary>
    Public Sub print_23Transport3(ByRef cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lEventrec As Long, ByVal sDocument As String, ByVal iCopies As Integer)
        ' parents permission slip

        Dim ic As Integer = iCopies
        Dim ctr As Integer
        If ic = 0 Then ic = 1

        ' set up the printer
        setup_printer(cpd, 0)

        Dim docfont As Font
        Dim sectionfont As Font
        Dim subfont As Font
        Dim subfontN As Font
        Dim textfont As Font
        Dim textBfont As Font
        Dim fontsize As Single

        ' Set up Fonts
        Dim fname As String = "Arial"
        fontsize = 48
        docfont = New Font(fname, fontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        fontsize = 32
        sectionfont = New Font(fname, fontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        fontsize = 20
        subfont = New Font(fname, fontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        subfontN = New Font(fname, fontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        fontsize = 14
        textfont = New Font(fname, fontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        textBfont = New Font(fname, fontsize, FontStyle.Bold, GraphicsUnit.Pixel)

        ' styles
        Dim docstyle As C1DocStyle = New C1DocStyle(cpd)
        docstyle.Font = docfont
        Dim sectionstyle As C1DocStyle = New C1DocStyle(cpd)
        sectionstyle.Font = sectionfont
        Dim substyle As C1DocStyle = New C1DocStyle(cpd)
        substyle.Font = subfont
        Dim substyleN As C1DocStyle = New C1DocStyle(cpd)
        substyleN.Font = subfontN
        Dim textstyle As C1DocStyle = New C1DocStyle(cpd)
        textstyle.Font = textfont
        Dim textstyleB As C1DocStyle = New C1DocStyle(cpd)
        textstyleB.Font = textBfont


        ' kill any current print
        Try
            cpd.KillDoc()
        Catch ex As Exception

        End Try

        cpd.StartDoc()

        ' The query runs after StartDoc and before the page loop, so a single database read serves
        ' every copy. oData is disposed only after EndDoc.
        Dim oData As New WDABase
        Dim dt As DataTable
        oData.OpenConnection()

        ' get the travel details from the event record
        oData.SQL = "Select * from [Events] where [ID] = " & lEventrec
        ' SQL is assigned before InitialiseCommand and InitialiseDataAdapter are called, and the
        ' new dt is filled last. The ID filter is built by concatenating lEventrec into the
        ' statement as a number.
        oData.InitialiseCommand()
        oData.InitialiseDataAdapter()
        dt = New DataTable
        oData.FillDataTable(dt)

        ' The loop only reads the same dt row, so all copies show identical event details.
        For ctr = 1 To ic
            If ctr > 1 Then cpd.NewPage()

            cpd.RenderDirectText(640, 1, sDocument, 1000, 1000, sectionstyle)

            cpd.RenderDirectText(200, 1, sSitename, 600, 300, substyle)
            cpd.RenderDirectText(200, 40, "Student Drivers and Passenger Permission", 600, 300, substyle)

            cpd.RenderDirectText(31, 90, "Complete one or more of the following and return to ____________________________  by ___________", 800, 300, textstyle)

            ' There is one framed panel per permission section: A spans y 115–415, B 425–725 and C
            ' 735–1065. Each section heading is drawn 10 units below its panel top (125, 435,
            ' 745).
            cpd.RenderDirectRectangle(31, 115, 700, 415, docstyle)
            cpd.RenderDirectRectangle(31, 425, 700, 725, docstyle)
            cpd.RenderDirectRectangle(31, 735, 700, 1065, docstyle)

            cpd.RenderDirectText(45, 125, "A. Permission to travel in vehicle driven by named driver", 800, 300, substyle)
            cpd.RenderDirectText(45, 175, "I  _________________________ give permission for my son/daughter", 800, 300, substyleN)
            cpd.RenderDirectText(160, 195, "Name", 600, 300, textstyle)
            cpd.RenderDirectText(45, 225, "___________________________________ to travel in a car driven by", 800, 300, substyleN)
            cpd.RenderDirectText(160, 245, "Name", 600, 300, textstyle)
            ' Event fields are taken by column position from the Select * result. These indexes
            ' (1, 5, 7, 9) therefore depend on the column order of the Events table, and a
            ' reordered table would print different fields. The row must exist: if no event
            ' matches, Rows(0) throws before the page is finished.
            cpd.RenderDirectText(45, 275, "___________________________________ for the " & dt.Rows(0).Item(1), 800, 300, substyleN)
            cpd.RenderDirectText(160, 295, "Name", 600, 300, textstyle)
            ' Column 5 follows 'trip to', and columns 7 and 9 fill 'planned for … to …'. The same
            ' three columns recur in sections B and C, so any change to this mapping must be made
            ' in all three places.
            cpd.RenderDirectText(45, 325, "trip to " & dt.Rows(0).Item(5) & " planned for " & dt.Rows(0).Item(7) & " to " & dt.Rows(0).Item(9), 800, 300, substyleN)
            cpd.RenderDirectText(45, 380, "Signed : ______________________________  Date : _____________", 800, 300, substyleN)

            cpd.RenderDirectText(45, 435, "B. Permission to drive car on school SOLVELIX event", 800, 300, substyle)
            cpd.RenderDirectText(45, 485, "I  _________________________ give permission for my son/daughter", 800, 300, substyleN)
            cpd.RenderDirectText(160, 505, "Name", 600, 300, textstyle)
            cpd.RenderDirectText(45, 535, "___________________________________ to drive his / her / my car", 800, 300, substyleN)
            cpd.RenderDirectText(160, 555, "Name", 600, 300, textstyle)
            ' Section B repeats column 1 after the trip wording and moves the destination and
            ' dates onto the following line.
            cpd.RenderDirectText(45, 585, "on the SOLVELIX trip " & dt.Rows(0).Item(1), 800, 300, substyleN)
            cpd.RenderDirectText(45, 635, "to " & dt.Rows(0).Item(5) & " planned for " & dt.Rows(0).Item(7) & " to " & dt.Rows(0).Item(9), 800, 300, substyleN)
            cpd.RenderDirectText(45, 690, "Signed : ______________________________  Date : _____________", 800, 300, substyleN)

            cpd.RenderDirectText(45, 745, "C. Permission to carry students in car on school SOLVELIX event", 800, 300, substyle)
            cpd.RenderDirectText(45, 795, "I  _________________________ give permission for my son/daughter", 800, 300, substyleN)
            cpd.RenderDirectText(160, 815, "Name", 600, 300, textstyle)
            cpd.RenderDirectText(45, 845, "______________________________ to carry the following passengers", 800, 300, substyleN)
            cpd.RenderDirectText(160, 865, "Name", 600, 300, textstyle)
            ' Section C offers four passenger blanks as two pairs of underscore runs. Each 'Name'
            ' caption sits 20 units below its line, at x = 160 or 480, under the left or right
            ' blank.
            cpd.RenderDirectText(45, 895, "____________________________ , ____________________________ ", 800, 300, substyleN)
            cpd.RenderDirectText(160, 915, "Name", 600, 300, textstyle)
            cpd.RenderDirectText(480, 915, "Name", 600, 300, textstyle)
            cpd.RenderDirectText(45, 945, "____________________________ , ____________________________ ", 800, 300, substyleN)
            cpd.RenderDirectText(160, 965, "Name", 600, 300, textstyle)
            cpd.RenderDirectText(480, 965, "Name", 600, 300, textstyle)
            cpd.RenderDirectText(45, 995, "for the SOLVELIX trip to " & dt.Rows(0).Item(5) & " planned for " & dt.Rows(0).Item(7) & " to " & dt.Rows(0).Item(9), 800, 300, substyleN)
            cpd.RenderDirectText(45, 1030, "Signed : ______________________________  Date : _____________", 800, 300, substyleN)
        Next ctr

        cpd.EndDoc()
        ' dt and oData are disposed only after EndDoc, once every copy has been rendered from dt.
        dt.Dispose()
        oData.Dispose()
    End Sub

    ''' <summary>
    ''' Renders a fixed letter to parents about students who drive or are driven on trips, closed
    ''' with the principal's name. The only value looked up is that name, which is fetched once per
    ''' copy.
    ''' </summary>
    Public Sub print_23Transport4(ByRef cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lEventrec As Long, ByVal sDocument As String, ByVal iCopies As Integer)

        Dim ic As Integer = iCopies
        Dim ctr As Integer
        ' As in the other two forms, a copy count of 0 becomes 1.
        If ic = 0 Then ic = 1

        ' set up the printer
        setup_printer(cpd, 0)

        Dim docfont As Font
        Dim sectionfont As Font
        Dim subfont As Font
        Dim textfont As Font
        Dim textB As Font
        Dim textsig As Font
        Dim textBUl As Font
        Dim fontsize As Single

        ' Set up Fonts
        Dim fname As String = "Arial"
        fontsize = 48
        docfont = New Font(fname, fontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        ' textfont is 20 pixels regular here, larger than the 14-pixel textsig used for the body.
        ' The greeting and the motorcycle-clothing heading therefore stand out without bold.
        fontsize = 22
        sectionfont = New Font(fname, fontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        fontsize = 20
        subfont = New Font(fname, fontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        textfont = New Font(fname, fontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        fontsize = 14
        textsig = New Font(fname, fontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        textB = New Font(fname, fontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        fontsize = 16
        ' textBUl (16 pixels, bold and underlined) backs textUlstyle, which is used for three of
        ' the letter's headings.
        textBUl = New Font(fname, fontsize, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Pixel)

        ' styles
        Dim docstyle As C1DocStyle = New C1DocStyle(cpd)
        docstyle.Font = docfont
        Dim sectionstyle As C1DocStyle = New C1DocStyle(cpd)
        sectionstyle.Font = sectionfont
        Dim substyle As C1DocStyle = New C1DocStyle(cpd)
        substyle.Font = subfont
        Dim textstyle As C1DocStyle = New C1DocStyle(cpd)
        textstyle.Font = textfont
        Dim textstylesig As C1DocStyle = New C1DocStyle(cpd)
        textstylesig.Font = textsig
        Dim approvalstyle As C1DocStyle = New C1DocStyle(cpd)
        approvalstyle.Font = textB
        Dim textUlstyle As C1DocStyle = New C1DocStyle(cpd)
        textUlstyle.Font = textBUl

        Dim sPrincipal As String

        ' kill any current print
        Try
            cpd.KillDoc()
        Catch ex As Exception

        End Try
        cpd.StartDoc()
        For ctr = 1 To ic
            If ctr > 1 Then cpd.NewPage()

            cpd.RenderDirectText(640, 1, sDocument, 1000, 1000, sectionstyle)
            cpd.RenderDirectText(200, 1, sSitename, 600, 300, substyle)

            ' The title uses sectionstyle (22 bold), the same style as the sDocument label at the
            ' top right. The two sub-titles start at different x values, 200 and 100.
            cpd.RenderDirectText(200, 40, "PERMISSION SLIP FOR STUDENT DRIVERS", 600, 300, sectionstyle)
            cpd.RenderDirectText(200, 75, "Students Driving Other Students", 800, 300, substyle)
            cpd.RenderDirectText(100, 100, "Students as Passengers Being Driven by Other Students", 800, 300, substyle)
            cpd.RenderDirectText(20, 145, "Dear Parent/Caregiver", 800, 300, textstyle)
            cpd.RenderDirectText(20, 180, "STUDENTS WHO DRIVE CARS AND MOTORCYCLES ON SOLVELIX TRIPS", 800, 300, textUlstyle)

            ' Body paragraphs are laid out by hand: each wrapped line is a separate call 20 units
            ' below the previous one, and a 40-unit step (e.g. 250 to 290) marks a paragraph
            ' break. Changing the wording means re-splitting the lines and shifting every y below.
            cpd.RenderDirectText(20, 210, "The school is responsible for the safety of all students from the time they leave home to the time they", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 230, "return home. This includes the safety of students who may choose to drive or are driven to and from", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 250, "Education Outside the Classroom (SOLVELIX) activities.", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 290, "Some of our activities are based some distrance from school and it can be difficult for students to get", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 310, "there, participate and return to school in time to get to timetabled classes. The cost of bus transport is", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 330, "often high, and is awkward to manage.", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 370, "Some students have been driving by car or by scooter to various school activities without permission and", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 390, "we are concerned about safety and parents being informed of the use students are making of vehicles.", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 410, "Students driving or being driven to SOLVELIX activities is not essential in many cases as these are often", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 430, "within walking distance. Vehicly use, however, does mean they have more practical time at the activity.", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 470, "One solution is to give special permission for students to drive to these activities with parental approval.", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 510, "If you wish your son/daughter to use or travel in a student driven vehicle to and from a particular venue", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 530, "or location as required as part of an organised SOLVELIX activity we would like you to complete the enclosed", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 550, "permission form. Your son/daughter should return this to the school office for processing.", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 590, "STUDENTS TRAVELLING IN VEHICLES DRIVEN BY OTHER STUDENTS", 800, 300, textUlstyle)
            cpd.RenderDirectText(20, 615, "Where such arrangement shave been made the school also requires the completion of the enclosed", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 635, "permission form.", 800, 300, textstylesig)

            cpd.RenderDirectText(20, 675, "RISK MANAGEMENT", 800, 300, textUlstyle)
            cpd.RenderDirectText(20, 700, "Please note that it is parents' responsibility to ensure that their son/daught has a vehicle that", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 720, "has a current WOF, has the appropriate insurance and is registered and to ensure that if they", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 740, "grant permission for their son/daughter to be a passenger in a vehicle driven by another student", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 760, "that the vehicle has a current WOF, is registered, insured and the driver has the appropriate", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 780, "license to carry passengers", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 810, "We will brief students on expected behavious, risks associated with access to the location", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 830, "concerned and general driving etiquette.", 800, 300, textstylesig)

            cpd.RenderDirectText(20, 870, "CLOTHING FOR STUDENTS WHO RIDE MOTORCYCLES", 800, 300, textstyle)
            cpd.RenderDirectText(20, 895, "We wish to draw your attention to the safety of students on motorcycles, in particular the wearing of", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 915, "protective clothing. lightweight summer clothing leaves the body open to horific injuries in the event of a", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 935, "crash and we recommend that your son/daughter wear protective clothing over their school uniform, so", 800, 300, textstylesig)
            cpd.RenderDirectText(20, 955, "that no part of the body is exposed and all parts are covered with strong abrasive-proof fabric.", 800, 300, textstylesig)

            cpd.RenderDirectText(20, 995, "Yours faithfully", 800, 300, textstylesig)
            ' get_default is called inside the copy loop, so it runs once per copy. An empty
            ' result is replaced by an underscore line, leaving a space where the name can be
            ' written by hand.
            sPrincipal = get_default("Principal")
            If sPrincipal = "" Then
                sPrincipal = "___________________________________________"
            End If
            ' The name sits at y = 1030, with the PRINCIPAL caption only 15 units below it,
            ' tighter than the 20-unit body spacing.
            cpd.RenderDirectText(20, 1030, sPrincipal, 800, 300, textstylesig)
            cpd.RenderDirectText(20, 1045, "PRINCIPAL", 800, 300, textstylesig)

        Next
        ' Closes the document. With ic = 2, it holds two identical letter pages.
        cpd.EndDoc()
    End Sub

End Module

' Draws a fixed-layout event approval form into a caller-supplied C1PrintDocument, placing every
' label, box and line at absolute coordinates on a single page. The only data read from the
' database is one row of the Events table, whose teacher-in-charge and title values are written
' into boxes near the top of the form. Everything else is static wording, rectangles to write in,
' and signature fields to be filled in by hand. The document is restarted from scratch on each
' call, so the caller gets a finished document ready for preview or printing.
Option Strict Off
Option Explicit On

Imports C1.C1PrintDocument
Imports C1.Win.C1PrintPreview
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.IO

Partial Module OEPrints
    Dim sHoldem(25, 0) As String

    Private sf As Single
    Private hf As Single
    Private widefactor As Single

    Private sFontname As String
    Private sFontsize As Single
    Private sfont1 As Font
    Private sfont2 As Font
    Private sfont3 As Font
    Private sfont4 As Font
    Private sfont5 As Font
    Private sfont6 As Font
    Private sfont7 As Font
    Private sfont8 As Font
    Private sfont10 As Font
    Private sfont11 As Font
    Private sfont12 As Font

    Private lDocstyle1 As C1DocStyle
    Private lDocstyle2 As C1DocStyle
    Private lDocstyle3 As C1DocStyle
    Private lDocstyle4 As C1DocStyle
    Private lDocstyle5 As C1DocStyle
    Private lDocstyle6 As C1DocStyle
    Private lDocstyle7 As C1DocStyle
    Private lDocstyle8 As C1DocStyle
    Private lDocstyle9 As C1DocStyle
    Private lDocstyle10 As C1DocStyle
    Private lDocstyle11 As C1DocStyle
    Private lDocstyle12 As C1DocStyle
    Private lBlocksolid As C1DocStyle
    Private lBlocksolid2 As C1DocStyle
#Region "Approval1"
    ''' <summary>
    ''' Renders the approval form for one event: sDocument is printed as a large title at the top
    ''' right, and lEventrec selects the Events row whose details fill the first two boxes. The call
    ''' order is fixed: styles are built against cpd, any previous content is discarded, StartDoc
    ''' opens the document, all drawing follows, and EndDoc closes it.
    ''' </summary>
    Public Sub print_1Approval(ByRef cpd As C1PrintDocument, ByVal lEventrec As Long, ByVal sDocument As String)
        setup_printer(cpd, 0)
        Dim dt As DataTable
        Dim styleTitle, styleHeading, styleBold, styleNormal, styleSmall As C1DocStyle
        Dim oData As WDABase
        Dim fontTitle, fontHeading, fontBold, fontNormal, fontSmall As Font
        Dim sFont As String = "Arial"
        ' Sizes are in pixels and step down through 48, 32, 20 and 14, with bold and normal
        ' sharing 20.
        Dim lFontsize As Single = 48

        fontTitle = New Font(sFont, lFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        lFontsize = 32
        fontHeading = New Font(sFont, lFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        lFontsize = 20
        fontBold = New Font(sFont, lFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        fontNormal = New Font(sFont, lFontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        lFontsize = 14
        fontSmall = New Font(sFont, lFontsize, FontStyle.Regular, GraphicsUnit.Pixel)

        styleTitle = New C1DocStyle(cpd)
        styleTitle.Font = fontTitle
        styleHeading = New C1DocStyle(cpd)
        styleHeading.Font = fontHeading
        styleBold = New C1DocStyle(cpd)
        styleBold.Font = fontBold
        styleNormal = New C1DocStyle(cpd)
        styleNormal.Font = fontNormal
        styleSmall = New C1DocStyle(cpd)
        styleSmall.Font = fontSmall
        ' Errors from KillDoc are ignored, so StartDoc still runs when there is no previous
        ' document to discard.
        Try
            cpd.KillDoc()
        Catch ex As Exception

        End Try
        cpd.StartDoc()

        render_logo(cpd)
        ' The text calls take an x and y position followed by a width and height, so each label is
        ' laid out independently of the others rather than flowing.
        cpd.RenderDirectText(640, 1, sDocument, 1000, 1000, styleTitle)
        cpd.RenderDirectText(150, 1, modOE.sSitename, 600, 300, styleHeading)
        cpd.RenderDirectText(150, 40, "SOLVELIX Event Approval", 600, 300, styleHeading)
        cpd.RenderDirectText(150, 70, "From Board and Principal", 600, 300, styleHeading)
        cpd.RenderDirectText(1, 180, "To the teacher in charge:", 600, 300, styleSmall)
        cpd.RenderDirectText(1, 215, "Event", 600, 300, styleSmall)
        cpd.RenderDirectText(1, 250, "System being followed (1,2 or 3)", 600, 1000, styleSmall)
        ' These three boxes sit beside the three labels above; only the first two receive database
        ' values, and the system number box stays empty for hand entry.
        cpd.RenderDirectRectangle(250, 170, 650, 205, styleTitle)
        cpd.RenderDirectRectangle(250, 205, 650, 240, styleTitle)
        cpd.RenderDirectRectangle(250, 240, 650, 275, styleTitle)

        oData = New WDABase()
        Try
            oData.OpenConnection()
            ' lEventrec is a Long, so the concatenated filter can only hold digits. The column
            ' order matters: index 1 is Title and index 6 is TIC, which the rendering below reads
            ' by position.
            oData.SQL = "Select [ID],[Title],[Startdate],[Starttime],[Enddate],[Endtime],[TIC],[Adults] from [Events] where [ID] = " & CStr(lEventrec)
            oData.InitialiseCommand()
            oData.InitialiseDataAdapter()
            dt = New DataTable()
            oData.FillDataTable(dt)
            ' Only the first row is used, and a missing event leaves both boxes blank while the
            ' rest of the form still prints.
            If dt.Rows.Count > 0 Then
                ' Prefixing with an empty string turns a null column into empty text instead of
                ' failing, and the 10-pixel and 5-pixel offsets put the value just inside the box
                ' drawn above. For example, TIC prints at 260,175 inside the box that starts at
                ' 250,170.
                cpd.RenderDirectText(260, 175, "" & dt.Rows(0)(6), 800, 300, styleNormal)
                cpd.RenderDirectText(260, 210, "" & dt.Rows(0)(1), 800, 300, styleNormal)
            End If
            dt.Dispose()
        Finally
            oData.Dispose()
        End Try

        ' The pairs of small squares are tick boxes placed beside the two approval statements and,
        ' further down, beside the two blank lines for requested changes.
        cpd.RenderDirectRectangle(60, 300, 90, 330, styleTitle)
        cpd.RenderDirectRectangle(60, 380, 90, 410, styleTitle)
        cpd.RenderDirectText(120, 310, "We have read the SOLVELIX Coordinator Pre-event Record", 800, 300, styleSmall)
        cpd.RenderDirectText(120, 375, "We have studied this application and we are satisfied with all aspects including the", 800, 300, styleSmall)
        cpd.RenderDirectText(120, 395, "planning, organisation and staffing of the SOLVELIX event. Approval is given.", 800, 300, styleSmall)
        cpd.RenderDirectText(120, 440, "a  Please ensure that we have all relevant information including : a final list of students,", 800, 300, styleSmall)
        cpd.RenderDirectText(134, 460, "staff and volunteers, details of parental consent and a detailed itinerary (including", 800, 300, styleSmall)
        cpd.RenderDirectText(134, 480, "maps where relevant) at least two weeks before the group is due to leave. Please also", 800, 300, styleSmall)
        cpd.RenderDirectText(133, 500, "provide a copy of this information to the SOLVELIX Coordinator.", 800, 300, styleSmall)
        cpd.RenderDirectText(120, 520, "b Your report and evaluation of the SOLVELIX event, including details of any incidents,", 800, 300, styleSmall)
        cpd.RenderDirectText(134, 540, "should be with the SOLVELIX Coordinator as soon as possible but no later than 14 days", 800, 300, styleSmall)
        cpd.RenderDirectText(134, 560, "after the group returns.", 800, 300, styleSmall)
        ' Horizontal rules mark off the section where approval is withheld pending changes.
        cpd.RenderDirectLine(0, 590, 700, 590, styleSmall)
        cpd.RenderDirectText(5, 620, "We have studied this applcation and require the following information or specific changes", 800, 300, styleSmall)
        cpd.RenderDirectText(5, 640, "approval can be given.", 800, 300, styleSmall)
        cpd.RenderDirectRectangle(60, 670, 90, 700, styleTitle)
        cpd.RenderDirectRectangle(60, 720, 90, 750, styleTitle)
        cpd.RenderDirectLine(0, 780, 700, 780, styleSmall)
        cpd.RenderDirectText(5, 820, "Principal's name", 800, 300, styleSmall)
        cpd.RenderDirectText(5, 870, "Signed", 800, 300, styleSmall)
        cpd.RenderDirectText(450, 870, "Date", 800, 300, styleSmall)
        cpd.RenderDirectText(5, 920, "Board of Trustees chairperson's name", 800, 300, styleSmall)
        cpd.RenderDirectText(5, 970, "Signed", 800, 300, styleSmall)
        cpd.RenderDirectText(450, 970, "Date", 800, 300, styleSmall)
        cpd.RenderDirectText(5, 1010, "Submit this to the principal's secretary (along with accompanying information) for signing.", 800, 300, styleSmall)
        cpd.RenderDirectText(5, 1030, "One copy of the completed event approval and details of any subsequent changes will be retained by the", 800, 300, styleSmall)
        cpd.RenderDirectText(5, 1050, "Principal/BOT in the SOLVELIX file, one will be returned to the SOLVELIX Coordinator and one will be returned to you.", 800, 300, styleSmall)
        ' These rectangles are the write-in fields for names, signatures and dates, lined up with
        ' the labels at y 820, 870, 920 and 970.
        cpd.RenderDirectRectangle(250, 810, 650, 845, styleTitle)
        cpd.RenderDirectRectangle(200, 860, 400, 895, styleTitle)
        cpd.RenderDirectRectangle(500, 860, 650, 895, styleTitle)
        cpd.RenderDirectRectangle(250, 910, 650, 945, styleTitle)
        cpd.RenderDirectRectangle(200, 960, 400, 995, styleTitle)
        cpd.RenderDirectRectangle(500, 960, 650, 995, styleTitle)
        ' The document is closed after the last drawing call; anything rendered after this point
        ' would not be part of the form.
        cpd.EndDoc()
    End Sub



#End Region

#Region "Approval2"

#End Region

#Region "Medical"
    Public Sub print_4Medical(ByRef cpd As C1PrintDocument, ByVal lEventrec As Long, ByVal sDocument As String)

    End Sub
#End Region
    
End Module

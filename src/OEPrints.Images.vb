Imports C1.C1PrintDocument

Partial Module OEPrints

    Private Sub render_meds_administered(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)
        'Renders the medication table: a header row followed by ten empty rows

        Dim rt As C1.C1PrintDocument.RenderTable
        Dim i As Integer

        rt = New C1.C1PrintDocument.RenderTable(cpd)

        rt.Body.StyleTableCell.Font = New Drawing.Font("Tahoma", 8, FontStyle.Bold)

        rt.Columns.AddSome(5)
        rt.Body.Rows.AddSome(1)
        rt.Body.Rows(0).HeightStr = "1.0cm"

        rt.Columns(0).WidthStr = "2.5cm"
        rt.Columns(1).WidthStr = "2.5cm"
        rt.Columns(2).WidthStr = "5.0cm"
        rt.Columns(3).WidthStr = "3.5cm"
        rt.Columns(4).WidthStr = "3.5cm"
        rt.StyleTableCell.BackColor = Drawing.Color.PaleGoldenrod
        rt.Body.Cell(0, 0).StyleTableCell.Font = sfont4
        rt.Body.Cell(0, 1).StyleTableCell.Font = sfont4
        rt.Body.Cell(0, 2).StyleTableCell.Font = sfont4
        rt.Body.Cell(0, 3).StyleTableCell.Font = sfont4
        rt.Body.Cell(0, 4).StyleTableCell.Font = sfont4
        rt.Body.Cell(0, 0).RenderText.Text = "Date"
        rt.Body.Cell(0, 1).RenderText.Text = "Time"
        rt.Body.Cell(0, 2).RenderText.Text = "Medication"
        rt.Body.Cell(0, 3).RenderText.Text = "Dosage"
        rt.Body.Cell(0, 4).RenderText.Text = "Signed"

        'render the table, disposing it cleans up the memory
        ' for now, the table is simple with no trees

        cpd.RenderBlock(rt)
        rt.Dispose()

        ' This is a second table for the body. Its column widths must match the header table's
        ' (17cm in total) or the ruled lines will not meet.
        rt = New C1.C1PrintDocument.RenderTable(cpd)
        rt.Columns.AddSome(5)

        rt.Columns(0).WidthStr = "2.5cm"
        rt.Columns(1).WidthStr = "2.5cm"
        rt.Columns(2).WidthStr = "5.0cm"
        rt.Columns(3).WidthStr = "3.5cm"
        rt.Columns(4).WidthStr = "3.5cm"

        rt.StyleTableCell.BackColor = Drawing.Color.White

        'Now add some rows to the body of the table
        For i = 1 To 10
            ' Rows are added one at a time, so row i - 1 always exists when its height is set.
            ' This gives ten 0.8cm rows.
            rt.Body.Rows.AddSome(1)
            rt.Body.Rows(i - 1).HeightStr = "0.8cm"
        Next

        cpd.RenderBlock(rt)
        rt.Dispose()

        ' The trailing blank line separates the table from whatever is rendered next.
        cpd.RenderBlockText(" " & vbCr)
    End Sub

    Private Sub render_aquatic_checks(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)
        'Print the tickboxes across the top

        cpd.RenderDirectText(10, ypos, "Swimming ability", 460, 30, lDocStyle6)
        cpd.RenderDirectText(450, ypos, "Yes", 460, 30, lDocStyle6)
        cpd.RenderDirectText(550, ypos, "No", 460, 30, lDocStyle6)
        ' Students (0 or 3) get seven questions with a third "Don't know" box. Everyone else gets
        ' three staff questions with Yes/No only.
        If iWho = 0 Or iWho = 3 Then
            cpd.RenderDirectText(600, ypos, "Don't know", 460, 30, lDocStyle6)

            cpd.RenderBlockText(" " & vbCr & vbCr)
            ' Direct text does not move the document flow. The blank block pushes the flow down,
            ' and its bottom gives the y position for the next question row.
            ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
            cpd.RenderDirectText(10, ypos, "Is your child able to swim 50 metres?", 460, 30, lDocStyle5)
            render_boxes(cpd, lrec, ypos, "Swim 50", 3, 450, iWho)

            cpd.RenderBlockText(" " & vbCr & vbCr)
            ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
            cpd.RenderDirectText(10, ypos, "Is your child water confident in a pool?", 460, 30, lDocStyle5)
            render_boxes(cpd, lrec, ypos, "Swim pool", 3, 450, iWho)

            cpd.RenderBlockText(" " & vbCr & vbCr)
            ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
            cpd.RenderDirectText(10, ypos, "Is your child confident in deep water?", 460, 30, lDocStyle5)
            render_boxes(cpd, lrec, ypos, "Swim deep", 3, 450, iWho)

            cpd.RenderBlockText(" " & vbCr & vbCr)
            ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
            cpd.RenderDirectText(10, ypos, "Is your child able to tread water?", 460, 30, lDocStyle5)
            render_boxes(cpd, lrec, ypos, "Swim tread", 3, 450, iWho)

            cpd.RenderBlockText(" " & vbCr & vbCr)
            ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
            cpd.RenderDirectText(10, ypos, "Is your child able to survival float?", 460, 30, lDocStyle5)
            render_boxes(cpd, lrec, ypos, "Swim survive", 3, 450, iWho)

            cpd.RenderBlockText(" " & vbCr & vbCr)
            ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
            cpd.RenderDirectText(10, ypos, "Is your child confident in the sea or open inland water?", 460, 30, lDocStyle5)
            render_boxes(cpd, lrec, ypos, "Swim sea", 3, 450, iWho)

            cpd.RenderBlockText(" " & vbCr & vbCr)
            ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
            cpd.RenderDirectText(10, ypos, "Is your child safety-conscious in and around water?", 460, 30, lDocStyle5)
            render_boxes(cpd, lrec, ypos, "Swim safe", 3, 450, iWho)

        Else
            cpd.RenderBlockText(" " & vbCr & vbCr)
            ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
            cpd.RenderDirectText(10, ypos, "Can you swim 200m confidently and competently?", 460, 30, lDocStyle5)
            render_boxes(cpd, lrec, ypos, "Swim200", 2, 450, iWho)

            cpd.RenderBlockText(" " & vbCr & vbCr)
            ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
            cpd.RenderDirectText(10, ypos, "Can you tread water for three minutes?", 460, 30, lDocStyle5)
            render_boxes(cpd, lrec, ypos, "Swimtread", 2, 450, iWho)

            cpd.RenderBlockText(" " & vbCr & vbCr)
            ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
            cpd.RenderDirectText(10, ypos, "Could you swim out in deep water and rescue a student?", 460, 30, lDocStyle5)
            render_boxes(cpd, lrec, ypos, "Swimfloat", 2, 450, iWho)

            ' This final blank block moves the flow past the last question row so later content
            ' does not overlap it.
            cpd.RenderBlockText(" " & vbCr & vbCr)
            ypos = cpd.LastRenderedInfo.RenderedArea.Bottom

        End If

    End Sub

    Private Sub render_general_comment(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)

    End Sub
    Public Sub render_photo(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ytop As Integer, ByVal iWho As Integer, ByVal iWhere As Integer)
        'This sub renders a photo for a student or a staff (iwho=0 or 1 respectively).  The photo will be rendered in the top left hand corner,
        'top center or top right corner depending on the value of iWhere.
        'iWhere = 0 means top left
        'iWhere = 1 means top center
        'iWhere = 2 means top right corner
        Dim sPhoto As String = ""
        Dim iTop, iLeft, w, iHeight, iWidth As Integer
        Dim oWDA As WDABase = New WDABase

        If iWho = 0 Or iWho = 3 Then
            'obviously got student record here
            sPhoto = oWDA.retrieve_student_data(lrec, 92)
        Else
            'Have a staff record here
            sPhoto = oWDA.retrieve_staff_data(lrec, 104)
        End If
        ' The connection is released before any file or image work, so a failed image load does
        ' not leave it open.
        oWDA.Dispose()


        'First of all check whether the filename exists.
        If sPhoto <> "" Then
            ' The empty check comes first so Dir is never called with an empty path. A missing
            ' file renders nothing and raises no error.
            If Dir(sPhoto) <> "" Then
                'The file exists
                '
                ' photo width - 100 do not use this as may use A4 tmeplate in the 
                ' future when the A4 photo is better. For 4x6 pohotpaper use 90 x 135
                '
                iHeight = 100
                iWidth = 160
                iTop = ytop

                frmOEMain.picLogo.Load(sPhoto)


                Select Case iwhere
                    Case 0 'top left
                        iLeft = 0
                    Case 1  'top center
                        'Need to find the midtop of the page
                        w = (cpd.PageSettings.PaperSize.Width - cpd.PageSettings.Margins.Left - cpd.PageSettings.Margins.Right)
                        ' The image is drawn 100 wide because iHeight is passed as the width
                        ' argument below. Centering therefore uses 100: a printable width of 750
                        ' gives (750 - 100) / 2 = 325.
                        iLeft = (w - iHeight) / 2
                    Case Else 'top right
                        w = (cpd.PageSettings.PaperSize.Width - cpd.PageSettings.Margins.Left - cpd.PageSettings.Margins.Right)
                        ' This leaves a 40-unit gap inside the right margin, e.g. 750 - 100 - 40 =
                        ' 610.
                        iLeft = w - iHeight - 40
                End Select

                Dim img As C1.C1PrintDocument.RenderImage = New C1.C1PrintDocument.RenderImage(cpd)
                With img
                    .Style.ImageAlign.StretchHorz = True
                    .Style.ImageAlign.StretchVert = True
                    .Style.ImageAlign.AlignVert = 0
                    .Style.ImageAlign.AlignHorz = 0
                End With

                ' The image is taken from picLogo, so the Load above must run first. Each call
                ' replaces the image held by that control.
                cpd.RenderDirectImage(iLeft, iTop, frmOEMain.picLogo.Image, iHeight, iWidth, img.Style)

            End If
        End If

    End Sub

    Private Sub render_signature(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer)
        Dim sPhoto As String = ""
        Dim ileft, iTop, iHeight, iWidth As Integer
        Dim oWDA As WDABase = New WDABase


        sPhoto = oWDA.retrieve_student_data(lrec, 93)
        oWDA.Dispose()

        'First of all check whether the filename exists.
        If sPhoto <> "" Then
            If Dir(sPhoto) <> "" Then
                'The file exists
                iHeight = 100
                iWidth = 160
                iTop = ypos


                frmOEMain.picLogo.Load(sPhoto)

                ileft = 0

                Dim img As C1.C1PrintDocument.RenderImage = New C1.C1PrintDocument.RenderImage(cpd)
                With img
                    .Style.ImageAlign.StretchHorz = True
                    .Style.ImageAlign.StretchVert = True
                    .Style.ImageAlign.AlignVert = 0
                    .Style.ImageAlign.AlignHorz = 0
                End With
                cpd.RenderDirectImage(ileft, iTop, frmOEMain.picLogo.Image, iHeight, iWidth, img.Style)

            End If
        End If

    End Sub
    Private Sub render_footprint(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)
        Dim sPhoto As String = ""
        Dim ileft, iTop, iHeight, iWidth As Integer
        Dim oWDA As WDABase = New WDABase


        sPhoto = oWDA.retrieve_student_data(lrec, 94)
        oWDA.Dispose()

        'First of all check whether the filename exists.
        If sPhoto <> "" Then
            If Dir(sPhoto) <> "" Then
                'The file exists
                iHeight = 100
                iWidth = 160
                iTop = ypos


                frmOEMain.picLogo.Load(sPhoto)

                ileft = 0

                Dim img As C1.C1PrintDocument.RenderImage = New C1.C1PrintDocument.RenderImage(cpd)
                With img
                    .Style.ImageAlign.StretchHorz = True
                    .Style.ImageAlign.StretchVert = True
                    .Style.ImageAlign.AlignVert = 0
                    .Style.ImageAlign.AlignHorz = 0
                End With
                cpd.RenderDirectImage(ileft, iTop, frmOEMain.picLogo.Image, iHeight, iWidth, img.Style)

            End If

        End If

    End Sub
    Private Sub render_boxes(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal sWhich As String, ByVal iNum As Integer, ByVal xpos As Integer, ByVal iwho As Integer)
        'This sub takes the value in column(which) and shows either a 'Yes' or a 'No'
        'Row is the current row being rendered.
        'This sub will also need to take into account staff records.
        Dim sSql As String
        Dim xDataTable As DataTable
        Dim oWDA As WDaBase
        Dim iX, iy As Integer
        Dim sVal As String

        'OK, need to draw 2 small tickboxes and put a crossout sign through the appropriate
        'one depending on the value of data returned.

        'Draw the boxes
        iX = xpos
        ' Boxes start 10 units above ypos so they line up with text drawn at ypos. Boxes are 30
        ' wide and 90 apart, e.g. xpos 450 gives boxes at 450, 540 and 630.
        iy = ypos - 10

        cpd.RenderDirectRectangle(iX, iy, iX + 30, iy + 30, lDocstyle3)

        iX = xpos + 90

        cpd.RenderDirectRectangle(iX, iy, iX + 30, iy + 30, lDocstyle3)

        If iNum = 3 Then
            iX = xpos + 180
            cpd.RenderDirectRectangle(iX, iy, iX + 30, iy + 30, lDocstyle3)
        End If

        oWDA = New WDaBase
        oWDA.OpenConnection()

        If iwho = 0 Or iwho = 3 Then
            ' Column names are wrapped in brackets because names such as "Swim 50" contain spaces.
            ' iwho 0 or 3 reads Students and any other value reads Staff, the same split used for
            ' photos.
            sSql = "Select [" & sWhich & "] from [Students] where [ID] = " & lrec
        Else
            sSql = "Select [" & sWhich & "] from [Staff] where [ID] = " & lrec
        End If

        oWDA.SQL = sSql
        oWDA.InitialiseCommand()
        oWDA.InitialiseDataAdapter()

        xDataTable = New DataTable

        oWDA.FillDataTable(xDataTable)

        If xDataTable.Rows.Count > 0 Then
            'We have a record
            sVal = "" & xDataTable.Rows(0).Item(0)
            ' Only the first two boxes ever get a tick here. "True" ticks the left box and any
            ' other value ticks the second box, including Null, because "" & DBNull gives "". With
            ' no matching row, nothing is ticked.
            If sVal = "True" Then
                'render the tick on the left
                render_tick(cpd, xpos + 3, iy + 3, 26, 26)
            Else
                'render tick on the right
                render_tick(cpd, xpos + 93, iy + 3, 26, 26)
            End If
        End If

        xDataTable.Dispose()
        oWDA.Dispose()

    End Sub
    Private Sub render_tickbox(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal yTop As Integer, ByVal xleft As Integer, Optional ByVal iSize As Integer = 30)
        'This sub renders a simple tick box in the position specified
        cpd.RenderDirectRectangle(xleft, yTop - 10, xleft + iSize, yTop + iSize - 10, lDocstyle3)

    End Sub
    Private Sub render_aquatic_consents(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lrec As Long, ByVal ypos As Integer, ByVal iWho As Integer)
        'Print the tickboxes across the top

        cpd.RenderDirectText(450, ypos, "Yes", 460, 30, lDocStyle6)
        cpd.RenderDirectText(550, ypos, "No", 460, 30, lDocStyle6)

        ' Three line breaks leave room for each two-line statement, whose second line sits 16
        ' units below the first.
        cpd.RenderBlockText(" " & vbCr & vbCr & vbCr)
        ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
        cpd.RenderDirectText(10, ypos, "I have received sufficient information about the event and agree", 460, 30, lDocStyle5)
        cpd.RenderDirectText(10, ypos + 16, "to my child taking part in the activities.", 460, 30, lDocStyle5)
        ' Only the emergency treatment consent is kept on the student ([Emergency]); the other two
        ' statements get empty Yes and No boxes for the caregiver to tick.
        render_tickbox(cpd, lrec, ypos, 450)
        render_tickbox(cpd, lrec, ypos, 540)

        cpd.RenderBlockText(" " & vbCr & vbCr & vbCr)
        ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
        cpd.RenderDirectText(10, ypos, "I consent to any emergency treatment required by my child", 460, 30, lDocstyle5)
        cpd.RenderDirectText(10, ypos + 16, "during the course of the event.", 460, 30, lDocstyle5)
        render_boxes(cpd, lrec, ypos, "Emergency", 2, 450, iWho)

        cpd.RenderBlockText(" " & vbCr & vbCr & vbCr)
        ypos = cpd.LastRenderedInfo.RenderedArea.Bottom
        cpd.RenderDirectText(10, ypos, "I confirm that my child is in good health and I consider him/her", 460, 30, lDocStyle5)
        cpd.RenderDirectText(10, ypos + 16, "fit to participate", 460, 30, lDocStyle5)
        render_tickbox(cpd, lrec, ypos, 450)
        render_tickbox(cpd, lrec, ypos, 540)
    End Sub
End Module

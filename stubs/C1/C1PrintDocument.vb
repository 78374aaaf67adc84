' Stands in for the C1 print document: a plain stand-in written for this program, with only the
' members its files use. It records what the program renders, page by page, draws each page
' once with System.Drawing, and that one drawing is shown, printed and exported to PDF.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.IO
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Namespace C1.C1PrintDocument

    ''' <summary>
    ''' Margins and paper size are numbers read in the document's DefaultUnit when they are used,
    ''' so a unit chosen after them applies to them; the settings text gives them in inches.
    ''' </summary>
    Public Class DocumentMargins
        Private ReadOnly _doc As C1PrintDocument
        Friend L As Unit = "1in", R As Unit = "1in", T As Unit = "1in", B As Unit = "1in"

        Friend Sub New(ByVal doc As C1PrintDocument)
            _doc = doc
        End Sub

        Public Property Left As Double
            Get
                Return _doc.Plain(L)
            End Get
            Set(ByVal value As Double)
                L = value
            End Set
        End Property

        Public Property Right As Double
            Get
                Return _doc.Plain(R)
            End Get
            Set(ByVal value As Double)
                R = value
            End Set
        End Property

        Public Property Top As Double
            Get
                Return _doc.Plain(T)
            End Get
            Set(ByVal value As Double)
                T = value
            End Set
        End Property

        Public Property Bottom As Double
            Get
                Return _doc.Plain(B)
            End Get
            Set(ByVal value As Double)
                B = value
            End Set
        End Property
    End Class

    ''' <summary>The paper upright (A4 unless set).</summary>
    Public Class DocumentPaperSize
        Private ReadOnly _doc As C1PrintDocument
        Friend W As Unit = "8.27in", H As Unit = "11.69in"

        Friend Sub New(ByVal doc As C1PrintDocument)
            _doc = doc
        End Sub

        Public ReadOnly Property Width As Double
            Get
                Return _doc.Plain(W)
            End Get
        End Property

        Public ReadOnly Property Height As Double
            Get
                Return _doc.Plain(H)
            End Get
        End Property
    End Class

    Public Class DocumentPageSettings
        Public Property Landscape As Boolean
        Public ReadOnly Property Margins As DocumentMargins
        Public ReadOnly Property PaperSize As DocumentPaperSize

        Friend Sub New(ByVal doc As C1PrintDocument)
            Margins = New DocumentMargins(doc)
            PaperSize = New DocumentPaperSize(doc)
        End Sub
    End Class

    ''' <summary>Space kept at the top (header) or bottom (footer) of each page's flow.</summary>
    Public Class PageBand
        Private ReadOnly _doc As C1PrintDocument
        Friend H As Unit = 0

        Friend Sub New(ByVal doc As C1PrintDocument)
            _doc = doc
        End Sub

        Public Property Height As Double
            Get
                Return _doc.Plain(H)
            End Get
            Set(ByVal value As Double)
                H = value
            End Set
        End Property
    End Class

    Public Class RenderedInfo
        ''' <summary>Where the last rendered item lies on its page, in the DefaultUnit.</summary>
        Public ReadOnly Property RenderedArea As RectangleF

        Friend Sub New(ByVal area As RectangleF)
            RenderedArea = area
        End Sub
    End Class

    ''' <summary>One page: its size and drawing steps in hundredths of an inch, and, once drawn,
    ''' its picture.</summary>
    Friend Class DocPage
        Friend ReadOnly Size As SizeF
        Friend ReadOnly Items As New List(Of Action(Of Graphics))
        Friend Picture As Bitmap

        Friend Sub New(ByVal size As SizeF)
            Me.Size = size
        End Sub
    End Class

    Public Class C1PrintDocument
        Inherits System.ComponentModel.Component

        Friend Const Dpi As Single = 150
        Private ReadOnly _pages As New List(Of DocPage)
        Private _flowY As Double
        Private _last As RectangleF
        Private _settings As String = ""
        Private _meter As Graphics

        ''' <summary>Raised when a document is ended or discarded.</summary>
        Friend Event Changed As EventHandler

        Public Property DefaultUnit As UnitTypeEnum = UnitTypeEnum.Renderer
        Public Property DocumentName As String = ""
        Public Property ColumnSpacingStr As String = ""
        Public ReadOnly Property ColumnSpacingUnit As New Unit
        Public ReadOnly Property PageSettings As DocumentPageSettings
        Public ReadOnly Property PageHeader As PageBand
        Public ReadOnly Property PageFooter As PageBand

        Public Sub New()
            PageSettings = New DocumentPageSettings(Me)
            PageHeader = New PageBand(Me)
            PageFooter = New PageBand(Me)
        End Sub

        ''' <summary>
        ''' Page settings as text, in hundredths of an inch, e.g.
        ''' "landscape:False;margins:100,100,100,100;papersize:827,1169" (margins left, right, top,
        ''' bottom; paper width, height). Other entries are kept with the text only.
        ''' </summary>
        Public Property C1DPageSettings As String
            Get
                Return _settings
            End Get
            Set(ByVal value As String)
                _settings = value
                For Each part As String In ("" & value).Split(";"c)
                    Dim kv() As String = part.Split(":"c)
                    If kv.Length < 2 Then Continue For
                    Dim n() As String = kv(1).Split(","c)
                    Select Case LCase(Trim(kv(0)))
                        Case "landscape"
                            PageSettings.Landscape = (LCase(Trim(kv(1))) = "true")
                        Case "margins"
                            If n.Length >= 4 Then
                                With PageSettings.Margins
                                    .L = Inches(n(0)) : .R = Inches(n(1)) : .T = Inches(n(2)) : .B = Inches(n(3))
                                End With
                            End If
                        Case "papersize"
                            If n.Length >= 2 Then
                                PageSettings.PaperSize.W = Inches(n(0))
                                PageSettings.PaperSize.H = Inches(n(1))
                            End If
                    End Select
                Next
            End Set
        End Property

#Region "Units and page geometry (hundredths of an inch inside)"
        Private Function FromH(ByVal value As Double) As Double
            Return value / UnitBase.Factor(DefaultUnit)
        End Function

        Private Function H(ByVal value As Unit) As Single
            If value Is Nothing Then Return 0
            Return CSng(value.Hundredths(DefaultUnit))
        End Function

        ''' <summary>The length as a number in the DefaultUnit.</summary>
        Friend Function Plain(ByVal value As Unit) As Double
            Return FromH(H(value))
        End Function

        ''' <summary>Hundredths of an inch, as the settings text gives them, as a length.</summary>
        Private Shared Function Inches(ByVal hundredths As String) As Unit
            Return (Val(hundredths) / 100).ToString(Globalization.CultureInfo.InvariantCulture) & "in"
        End Function

        Private Function Page() As DocPage
            If _pages.Count = 0 Then AddPage()
            Return _pages(_pages.Count - 1)
        End Function

        Private Sub AddPage()
            Dim p As DocumentPaperSize = PageSettings.PaperSize
            If PageSettings.Landscape Then
                _pages.Add(New DocPage(New SizeF(H(p.H), H(p.W))))
            Else
                _pages.Add(New DocPage(New SizeF(H(p.W), H(p.H))))
            End If
            _flowY = FlowTop()
        End Sub

        Private Function FlowTop() As Double
            Return H(PageSettings.Margins.T) + H(PageHeader.H)
        End Function

        Private Function FlowBottom() As Double
            Return Page().Size.Height - H(PageSettings.Margins.B) - H(PageFooter.H)
        End Function

        Private Function FlowLeft() As Single
            Return H(PageSettings.Margins.L)
        End Function

        Private Function FlowWidth() As Single
            Return Page().Size.Width - H(PageSettings.Margins.L) - H(PageSettings.Margins.R)
        End Function

        Private Function AtTop() As Boolean
            Return _flowY <= FlowTop() + 0.01
        End Function

        ''' <summary>The height left for blocks on the current page, in the DefaultUnit.</summary>
        Public ReadOnly Property AvailableBlockFlowHeight As Double
            Get
                Return FromH(Math.Max(0, FlowBottom() - _flowY))
            End Get
        End Property

        Public ReadOnly Property LastRenderedInfo As RenderedInfo
            Get
                Return New RenderedInfo(New RectangleF(CSng(FromH(_last.X)), CSng(FromH(_last.Y)),
                                                       CSng(FromH(_last.Width)), CSng(FromH(_last.Height))))
            End Get
        End Property
#End Region

#Region "Document"
        Public Sub StartDoc()
            Clear()
            AddPage()
        End Sub

        Public Sub EndDoc()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Sub NewPage()
            AddPage()
        End Sub

        ''' <summary>Discards the document and its pages.</summary>
        Public Sub KillDoc()
            Clear()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Private Sub Clear()
            For Each p As DocPage In _pages
                If p.Picture IsNot Nothing Then p.Picture.Dispose()
            Next
            _pages.Clear()
            _last = RectangleF.Empty
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Clear()
            MyBase.Dispose(disposing)
        End Sub

        Private Sub Add(ByVal p As DocPage, ByVal item As Action(Of Graphics))
            p.Items.Add(item)
            If p.Picture IsNot Nothing Then p.Picture.Dispose()
            p.Picture = Nothing
        End Sub
#End Region

#Region "Text"
        Private Shared Sub Prepare(ByVal g As Graphics)
            g.PageUnit = GraphicsUnit.Pixel
            g.ScaleTransform(Dpi / 100, Dpi / 100)
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        End Sub

        Private Function Meter() As Graphics
            If _meter Is Nothing Then
                Dim b As New Bitmap(1, 1)
                b.SetResolution(Dpi, Dpi)
                _meter = Graphics.FromImage(b)
                Prepare(_meter)
            End If
            Return _meter
        End Function

        Private Function Measure(ByVal text As String, ByVal st As C1DocStyle, ByVal width As Single) As SizeF
            Return Meter().MeasureString(text, st.PrintFont(), width, st.Format())
        End Function

        ''' <summary>Line breaks as vbLf, no closing break, and a space on each empty line so it
        ''' keeps its height.</summary>
        Private Shared Function Lines(ByVal text As String) As String
            Dim s As String = ("" & text).Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
            If s.EndsWith(vbLf) Then s = s.Substring(0, s.Length - 1)
            Dim parts() As String = s.Split(CChar(vbLf))
            For i As Integer = 0 To parts.Length - 1
                If parts(i) = "" Then parts(i) = " "
            Next
            Return String.Join(vbLf, parts)
        End Function

        Private Sub AddText(ByVal p As DocPage, ByVal text As String, ByVal st As C1DocStyle, ByVal box As RectangleF)
            Dim f As Font = st.PrintFont(), fmt As StringFormat = st.Format()
            Dim back As Color = st.BackColor, fore As Color = st.TextColor, angle As Single = CSng(st.TextAngle)
            Dim s As String = ("" & text).Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
            Add(p, Sub(g)
                       If Not back.IsEmpty Then
                           Using b As New SolidBrush(back)
                               g.FillRectangle(b, box)
                           End Using
                       End If
                       Using b As New SolidBrush(fore)
                           If angle = 0 Then
                               g.DrawString(s, f, b, box, fmt)
                           Else
                               Dim state As GraphicsState = g.Save()
                               g.TranslateTransform(box.X, box.Bottom)
                               g.RotateTransform(-angle)
                               g.DrawString(s, f, b, New RectangleF(0, 0, box.Height, box.Width), fmt)
                               g.Restore(state)
                           End If
                       End Using
                   End Sub)
        End Sub

        ''' <summary>Text in a box at a place on the current page; the box's top-left corner and
        ''' size are given.</summary>
        Public Sub RenderDirectText(ByVal x As Unit, ByVal y As Unit, ByVal text As String, ByVal width As Unit, ByVal height As Unit, Optional ByVal style As C1DocStyle = Nothing)
            Dim st As C1DocStyle = If(style, New C1DocStyle(Me))
            Dim box As New RectangleF(H(x), H(y), H(width), H(height))
            text = ("" & text).Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
            AddText(Page(), text, st, box)
            Dim used As Single = box.Height
            If st.TextAngle = 0 AndAlso text <> "" Then used = Math.Min(used, Measure(text, st, box.Width).Height)
            If text = "" Then used = 0
            _last = New RectangleF(box.X, box.Y, box.Width, used)
        End Sub

        ''' <summary>Text in the flow, under what was rendered before, across the margins; it goes
        ''' on over new pages as far as it needs.</summary>
        Public Sub RenderBlockText(ByVal text As String, Optional ByVal style As C1DocStyle = Nothing)
            FlowText(Lines(text), If(style, New C1DocStyle(Me)), FlowLeft(), FlowWidth())
        End Sub

        Private Sub FlowText(ByVal text As String, ByVal st As C1DocStyle, ByVal x As Single, ByVal w As Single)
            Dim fit As StringFormat = st.Format()
            fit.FormatFlags = fit.FormatFlags Or StringFormatFlags.LineLimit
            Do
                Dim room As Single = CSng(Math.Max(0, FlowBottom() - _flowY))
                Dim chars, lineCount As Integer
                Meter().MeasureString(text, st.PrintFont(), New SizeF(w, room), fit, chars, lineCount)
                If chars >= text.Length OrElse (chars = 0 AndAlso AtTop()) Then
                    Dim hgt As Single = Measure(text, st, w).Height
                    AddText(Page(), text, st, New RectangleF(x, CSng(_flowY), w, hgt))
                    _last = New RectangleF(x, CSng(_flowY), w, hgt)
                    _flowY += hgt
                    Exit Do
                End If
                If chars > 0 Then
                    AddText(Page(), text.Substring(0, chars), st, New RectangleF(x, CSng(_flowY), w, room))
                    text = text.Substring(chars)
                    If text.StartsWith(vbLf) Then text = text.Substring(1)
                End If
                AddPage()
            Loop
        End Sub

        ''' <summary>
        ''' Rich text in the flow, a paragraph at a time, each in the font, colour and centring of
        ''' its first character. Given a width, the paragraphs go together in one box of that
        ''' width and at least the given height, drawn with the style's background, borders and
        ''' left padding.
        ''' </summary>
        Public Sub RenderBlockRichText(ByVal rtf As String, Optional ByVal width As Unit = Nothing, Optional ByVal height As Unit = Nothing, Optional ByVal style As C1DocStyle = Nothing)
            Dim paras As New List(Of KeyValuePair(Of String, C1DocStyle))
            Using rtb As New RichTextBox
                rtb.Rtf = rtf
                Dim start As Integer = 0
                For Each line As String In rtb.Lines
                    rtb.Select(start, Math.Min(1, line.Length))
                    Dim ps As New C1DocStyle(Me)
                    ps.Font = If(rtb.SelectionFont, rtb.Font)
                    ps.TextColor = rtb.SelectionColor
                    If rtb.SelectionAlignment = HorizontalAlignment.Center Then ps.TextAlignHorz = AlignHorzEnum.Center
                    paras.Add(New KeyValuePair(Of String, C1DocStyle)(If(line = "", " ", line), ps))
                    start += line.Length + 1
                Next
            End Using
            If width Is Nothing Then
                For Each p As KeyValuePair(Of String, C1DocStyle) In paras
                    FlowText(p.Key, p.Value, FlowLeft(), FlowWidth())
                Next
                Return
            End If
            Dim st As C1DocStyle = If(style, New C1DocStyle(Me))
            Dim pad As Single = CSng(st.PaddingLeft())
            Dim box As New RectangleF(FlowLeft(), 0, H(width), H(height))
            Dim need As Single = 0
            For Each p As KeyValuePair(Of String, C1DocStyle) In paras
                need += Measure(p.Key, p.Value, box.Width - pad).Height
            Next
            box.Height = Math.Max(box.Height, need)
            If _flowY + box.Height > FlowBottom() AndAlso Not AtTop() Then AddPage()
            box.Y = CSng(_flowY)
            Dim back As Color = st.BackColor, border As LineDef = st.Borders.All
            Add(Page(), Sub(g)
                            If Not back.IsEmpty Then
                                Using b As New SolidBrush(back)
                                    g.FillRectangle(b, box)
                                End Using
                            End If
                            If border IsNot Nothing Then
                                Using pen As New Pen(Color.Black, CSng(border.WidthPt * 100 / 72))
                                    g.DrawRectangle(pen, box.X, box.Y, box.Width, box.Height)
                                End Using
                            End If
                        End Sub)
            Dim y As Single = box.Y
            For Each p As KeyValuePair(Of String, C1DocStyle) In paras
                Dim hp As Single = Measure(p.Key, p.Value, box.Width - pad).Height
                AddText(Page(), p.Key, p.Value, New RectangleF(box.X + pad, y, box.Width - pad, hp))
                y += hp
            Next
            _last = box
            _flowY += box.Height
        End Sub
#End Region

#Region "Shapes and images"
        Private Sub AddShape(ByVal r As RectangleF, ByVal style As C1DocStyle, ByVal ellipse As Boolean)
            Dim st As C1DocStyle = If(style, New C1DocStyle(Me))
            Dim back As Color = st.BackColor, pen As Pen = st.LinePen()
            Add(Page(), Sub(g)
                            If Not back.IsEmpty Then
                                Using b As New SolidBrush(back)
                                    If ellipse Then g.FillEllipse(b, r) Else g.FillRectangle(b, r)
                                End Using
                            End If
                            If ellipse Then g.DrawEllipse(pen, r) Else g.DrawRectangle(pen, r.X, r.Y, r.Width, r.Height)
                        End Sub)
            _last = r
        End Sub

        ''' <summary>A rectangle between two corners, outlined with the style's shape line and
        ''' filled with its background.</summary>
        Public Sub RenderDirectRectangle(ByVal x1 As Unit, ByVal y1 As Unit, ByVal x2 As Unit, ByVal y2 As Unit, Optional ByVal style As C1DocStyle = Nothing)
            Dim a As Single = H(x1), b As Single = H(y1), c As Single = H(x2), d As Single = H(y2)
            AddShape(New RectangleF(Math.Min(a, c), Math.Min(b, d), Math.Abs(c - a), Math.Abs(d - b)), style, False)
        End Sub

        ''' <summary>An ellipse in the box at x, y of the given width and height.</summary>
        Public Sub RenderDirectEllipse(ByVal x As Unit, ByVal y As Unit, ByVal width As Unit, ByVal height As Unit, Optional ByVal style As C1DocStyle = Nothing)
            AddShape(New RectangleF(H(x), H(y), H(width), H(height)), style, True)
        End Sub

        Public Sub RenderDirectLine(ByVal x1 As Unit, ByVal y1 As Unit, ByVal x2 As Unit, ByVal y2 As Unit, Optional ByVal style As C1DocStyle = Nothing)
            Dim a As Single = H(x1), b As Single = H(y1), c As Single = H(x2), d As Single = H(y2)
            Dim pen As Pen = If(style, New C1DocStyle(Me)).LinePen()
            Add(Page(), Sub(g) g.DrawLine(pen, a, b, c, d))
            _last = New RectangleF(Math.Min(a, c), Math.Min(b, d), Math.Abs(c - a), Math.Abs(d - b))
        End Sub

        ''' <summary>An image in the box at x, y of the given width and height, placed by the
        ''' style's ImageAlign and cut to the box.</summary>
        Public Sub RenderDirectImage(ByVal x As Unit, ByVal y As Unit, ByVal image As Image, ByVal width As Unit, ByVal height As Unit, Optional ByVal style As C1DocStyle = Nothing)
            Dim box As New RectangleF(H(x), H(y), H(width), H(height))
            _last = box
            If image Is Nothing Then Return
            AddImage(Page(), image, box, If(style, New C1DocStyle(Me)).ImageAlign)
        End Sub

        Private Sub AddImage(ByVal p As DocPage, ByVal image As Image, ByVal box As RectangleF, ByVal align As ImageAlignDef)
            Dim copy As New Bitmap(image)
            Dim place As RectangleF = align.Place(image, box)
            Add(p, Sub(g)
                       Dim state As GraphicsState = g.Save()
                       g.SetClip(box)
                       g.InterpolationMode = InterpolationMode.HighQualityBicubic
                       g.DrawImage(copy, place)
                       g.Restore(state)
                   End Sub)
        End Sub
#End Region

#Region "Tables"
        ''' <summary>
        ''' A table in the flow, under what was rendered before, from the left margin: columns
        ''' as wide as set (the others share what is left of the width), rows as high as set or as
        ''' their cells need, a row that does not fit going to a new page. Cells are ruled and
        ''' take their style from the cell, then the body, then the table.
        ''' </summary>
        Public Sub RenderBlock(ByVal table As RenderTable)
            Dim u As UnitTypeEnum = DefaultUnit
            Dim cells As Dictionary(Of Point, TableCell) = table.Body.Cells
            Dim nr As Integer = table.Body.Rows.Count, nc As Integer = table.Columns.Count
            For Each k As Point In cells.Keys
                nr = Math.Max(nr, k.Y + 1)
                nc = Math.Max(nc, k.X + 1)
            Next
            If nr = 0 OrElse nc = 0 Then Return
            Const padX As Single = 4, padY As Single = 2

            Dim cx(nc) As Single, cw(nc - 1) As Double, free As Double = FlowWidth(), unset As Integer = 0
            For c As Integer = 0 To nc - 1
                cw(c) = If(c < table.Columns.Count, table.Columns(c).Size(u), -1)
                If cw(c) < 0 Then unset += 1 Else free -= cw(c)
            Next
            cx(0) = FlowLeft()
            For c As Integer = 0 To nc - 1
                If cw(c) < 0 Then cw(c) = Math.Max(free, 0) / unset
                cx(c + 1) = CSng(cx(c) + cw(c))
            Next

            Dim covered As New HashSet(Of Point)
            For Each kv As KeyValuePair(Of Point, TableCell) In cells
                For r As Integer = kv.Key.Y To kv.Key.Y + kv.Value.SpanRows - 1
                    For c As Integer = kv.Key.X To kv.Key.X + kv.Value.SpanColumns - 1
                        If r <> kv.Key.Y OrElse c <> kv.Key.X Then covered.Add(New Point(c, r))
                    Next
                Next
            Next
            Dim bodyStyle As C1DocStyle = table.Body.StyleTableCell.Over(table.StyleTableCell)
            Dim styleOf = Function(cell As TableCell) If(cell Is Nothing, bodyStyle.Over(Nothing), cell.StyleTableCell.Over(bodyStyle))
            Dim spanC = Function(cell As TableCell, c As Integer) If(cell Is Nothing, 1, Math.Max(1, Math.Min(cell.SpanColumns, nc - c)))

            Dim rh(nr - 1) As Single
            For r As Integer = 0 To nr - 1
                Dim fixedH As Double = If(r < table.Body.Rows.Count, table.Body.Rows(r).Size(u), -1)
                If fixedH >= 0 Then
                    rh(r) = CSng(fixedH)
                    Continue For
                End If
                rh(r) = Measure(" ", bodyStyle, 1000).Height + 2 * padY
                For c As Integer = 0 To nc - 1
                    Dim cell As TableCell = Nothing
                    If Not cells.TryGetValue(New Point(c, r), cell) OrElse cell.SpanRows > 1 Then Continue For
                    Dim w As Single = cx(c + spanC(cell, c)) - cx(c) - 2 * padX
                    Dim need As Single = 0
                    If TypeOf cell.RenderObject Is RenderText Then
                        need = Measure(CType(cell.RenderObject, RenderText).Text, styleOf(cell), w).Height
                    ElseIf TypeOf cell.RenderObject Is RenderImage AndAlso CType(cell.RenderObject, RenderImage).Image IsNot Nothing Then
                        Dim img As Image = CType(cell.RenderObject, RenderImage).Image
                        Dim nat As SizeF = ImageAlignDef.NaturalSize(img)
                        need = nat.Height * Math.Min(1, w / nat.Width)
                    End If
                    rh(r) = Math.Max(rh(r), need + 2 * padY)
                Next
            Next

            Dim pg(nr - 1) As DocPage, ry(nr - 1) As Single
            For r As Integer = 0 To nr - 1
                If _flowY + rh(r) > FlowBottom() AndAlso Not AtTop() Then AddPage()
                pg(r) = Page()
                ry(r) = CSng(_flowY)
                _flowY += rh(r)
            Next

            Dim grid As New Pen(Color.Black, 0.75F * 100 / 72)
            For pass As Integer = 1 To 2
                For r As Integer = 0 To nr - 1
                    For c As Integer = 0 To nc - 1
                        If covered.Contains(New Point(c, r)) Then Continue For
                        Dim cell As TableCell = Nothing
                        cells.TryGetValue(New Point(c, r), cell)
                        Dim hgt As Single = 0
                        For k As Integer = r To Math.Min(nr - 1, r + If(cell Is Nothing, 1, cell.SpanRows) - 1)
                            If pg(k) Is pg(r) Then hgt += rh(k)
                        Next
                        Dim box As New RectangleF(cx(c), ry(r), cx(c + spanC(cell, c)) - cx(c), hgt)
                        If pass = 2 Then
                            Add(pg(r), Sub(g) g.DrawRectangle(grid, box.X, box.Y, box.Width, box.Height))
                            Continue For
                        End If
                        Dim st As C1DocStyle = styleOf(cell)
                        Dim back As Color = st.BackColor
                        If Not back.IsEmpty Then
                            Add(pg(r), Sub(g)
                                           Using b As New SolidBrush(back)
                                               g.FillRectangle(b, box)
                                           End Using
                                       End Sub)
                        End If
                        Dim inner As New RectangleF(box.X + padX, box.Y + padY, box.Width - 2 * padX, box.Height - 2 * padY)
                        st.BackColor = Color.Empty
                        If cell Is Nothing Then
                        ElseIf TypeOf cell.RenderObject Is RenderText Then
                            AddText(pg(r), CType(cell.RenderObject, RenderText).Text, st, inner)
                        ElseIf TypeOf cell.RenderObject Is RenderImage AndAlso CType(cell.RenderObject, RenderImage).Image IsNot Nothing Then
                            AddImage(pg(r), CType(cell.RenderObject, RenderImage).Image, inner, st.ImageAlign)
                        End If
                    Next
                Next
            Next
            Dim firstHere As Integer = Array.IndexOf(pg, Page())
            _last = New RectangleF(cx(0), ry(firstHere), cx(nc) - cx(0), CSng(_flowY) - ry(firstHere))
        End Sub
#End Region

#Region "Pages: drawing, printing, export"
        Friend ReadOnly Property PageCount As Integer
            Get
                Return _pages.Count
            End Get
        End Property

        ''' <summary>The page's size in hundredths of an inch.</summary>
        Friend Function PageSize(ByVal index As Integer) As SizeF
            Return _pages(index).Size
        End Function

        ''' <summary>The page drawn at Dpi dots an inch; drawn the first time it is asked for.</summary>
        Friend Function PagePicture(ByVal index As Integer) As Bitmap
            Dim p As DocPage = _pages(index)
            If p.Picture Is Nothing Then
                Dim bmp As New Bitmap(CInt(p.Size.Width * Dpi / 100), CInt(p.Size.Height * Dpi / 100))
                bmp.SetResolution(Dpi, Dpi)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    Prepare(g)
                    For Each item As Action(Of Graphics) In p.Items
                        item(g)
                    Next
                End Using
                p.Picture = bmp
            End If
            Return p.Picture
        End Function

        Private Function NewPrintDocument() As PrintDocument
            Dim pd As New PrintDocument()
            pd.DocumentName = DocumentName
            Dim i As Integer = 0
            AddHandler pd.BeginPrint, Sub(s, e) i = 0
            AddHandler pd.QueryPageSettings,
                Sub(s, e)
                    If i < PageCount Then
                        Dim sz As SizeF = PageSize(i)
                        e.PageSettings.Landscape = sz.Width > sz.Height
                    End If
                End Sub
            AddHandler pd.PrintPage,
                Sub(s, e)
                    If i < PageCount Then
                        Dim sz As SizeF = PageSize(i)
                        e.Graphics.DrawImage(PagePicture(i), New RectangleF(0, 0, sz.Width, sz.Height))
                    End If
                    i += 1
                    e.HasMorePages = i < PageCount
                End Sub
            Return pd
        End Function

        ''' <summary>Shows the pages in a print preview window, from which they print, or, given
        ''' False, prints them on the default printer. With no printer to lay the pages out for,
        ''' WinForms' preview shows none, so they are shown in a C1PrintPreview window.</summary>
        Public Sub Print(ByVal showPreview As Boolean)
            Using pd As PrintDocument = NewPrintDocument()
                If showPreview AndAlso Not pd.PrinterSettings.IsValid Then
                    Using f As New Form(), cpp As New Win.C1PrintPreview.C1PrintPreview()
                        f.Text = DocumentName
                        f.Size = New Size(800, Math.Min(900, Screen.PrimaryScreen.WorkingArea.Height))
                        cpp.Dock = DockStyle.Fill
                        For Each a As Win.C1PrintPreview.ToolBarButtonActionEnum In New Win.C1PrintPreview.ToolBarButtonActionEnum() {
                            Win.C1PrintPreview.ToolBarButtonActionEnum.Print, Win.C1PrintPreview.ToolBarButtonActionEnum.FileSave,
                            Win.C1PrintPreview.ToolBarButtonActionEnum.GoFirst, Win.C1PrintPreview.ToolBarButtonActionEnum.GoPrev,
                            Win.C1PrintPreview.ToolBarButtonActionEnum.GoNext, Win.C1PrintPreview.ToolBarButtonActionEnum.GoLast,
                            Win.C1PrintPreview.ToolBarButtonActionEnum.ZoomIn, Win.C1PrintPreview.ToolBarButtonActionEnum.ZoomOut,
                            Win.C1PrintPreview.ToolBarButtonActionEnum.ViewActualSize, Win.C1PrintPreview.ToolBarButtonActionEnum.ViewFullPage,
                            Win.C1PrintPreview.ToolBarButtonActionEnum.ViewPageWidth}
                            cpp.ToolBar.Buttons.Add(New Win.C1PrintPreview.PreviewToolBarButton() With {.Action = a})
                        Next
                        cpp.Document = Me
                        f.Controls.Add(cpp)
                        f.ShowDialog()
                        cpp.Document = Nothing
                    End Using
                ElseIf showPreview Then
                    Using dlg As New PrintPreviewDialog()
                        dlg.Document = pd
                        dlg.ShowDialog()
                    End Using
                Else
                    pd.Print()
                End If
            End Using
        End Sub

        ''' <summary>Asks for a printer, then prints the pages there.</summary>
        Friend Sub PrintWithDialog()
            Using pd As PrintDocument = NewPrintDocument(), dlg As New PrintDialog()
                dlg.Document = pd
                dlg.UseEXDialog = True
                If dlg.ShowDialog() = DialogResult.OK Then pd.Print()
            End Using
        End Sub

        ''' <summary>Writes the pages to a PDF file, each the page's picture filling a PDF page of
        ''' its size. An existing file is replaced only when replace is True; openAfter opens the
        ''' file with its program.</summary>
        Public Sub ExportToPDF(ByVal fileName As String, Optional ByVal replace As Boolean = True, Optional ByVal openAfter As Boolean = False)
            If Not replace AndAlso File.Exists(fileName) Then Throw New IOException(fileName & " exists already")
            Using pdf As New PdfDocument()
                pdf.Info.Title = DocumentName
                For i As Integer = 0 To PageCount - 1
                    Dim sz As SizeF = PageSize(i)
                    Dim pp As PdfPage = pdf.AddPage()
                    pp.Width = XUnit.FromInch(sz.Width / 100)
                    pp.Height = XUnit.FromInch(sz.Height / 100)
                    Using ms As New MemoryStream()
                        ' Each page goes into the PDF as one PNG picture drawn at 150 dots an
                        ' inch, so its text cannot be selected or searched. ComponentOne's own PDF
                        ' export writes text as PDF text instead.
                        PagePicture(i).Save(ms, ImageFormat.Png)
                        ms.Position = 0
                        Using gfx As XGraphics = XGraphics.FromPdfPage(pp), xi As XImage = XImage.FromStream(ms)
                            gfx.DrawImage(xi, 0, 0, pp.Width.Point, pp.Height.Point)
                        End Using
                    End Using
                Next
                pdf.Save(fileName)
            End Using
            If openAfter Then Process.Start(fileName)
        End Sub
#End Region

    End Class

End Namespace

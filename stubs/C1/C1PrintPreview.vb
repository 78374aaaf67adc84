' Stands in for the C1 print preview control: a plain stand-in written for this program, with
' only the members its files use. It shows the pages of a C1PrintDocument, one at a time, with a
' toolbar to move between them, zoom, print and save them as PDF.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports PrintDoc = C1.C1PrintDocument.C1PrintDocument

Namespace C1.Win.C1PrintPreview

    ''' <summary>
    ''' Toolbar clicks reach DoAction only from PreviewToolBarButton buttons, through the Action
    ''' each one carries. DoAction moves the current page, changes the zoom or picks a fit mode, or
    ''' starts printing or PDF export, and then calls Relayout. Relayout works out the zoom from the
    ''' view's size when page width or full page is chosen, sizes the scroll area to the zoomed page
    ''' plus a margin, and sets the status text. PaintPage then draws the current page's picture at
    ''' that zoom, centred across the view. Setting Document hooks its Changed event, so each change
    ''' goes back to the first page and lays out again. Zooming by hand or to actual size clears the
    ''' fit, so later resizes keep that zoom.
    ''' </summary>
    Public Enum ToolBarButtonActionEnum
        None
        FileOpen
        FileSave
        FilePrint
        Print
        PageSetup
        Reflow
        [Stop]
        DocInfo
        ShowNavigationBar
        MouseHand
        MouseZoom
        MouseZoomOut
        MouseSelect
        FindText
        GoFirst
        GoPrev
        GoNext
        GoLast
        HistoryPrev
        HistoryNext
        ZoomOut
        ZoomIn
        ViewActualSize
        ViewFullPage
        ViewPageWidth
        ViewTwoPages
        ViewFourPages
        Help
    End Enum

    ''' <summary>A toolbar button that does its Action in the preview it is on; the actions the
    ''' preview does are captioned.</summary>
    Public Class PreviewToolBarButton
        Inherits ToolBarButton
        Private _action As ToolBarButtonActionEnum

        Public Property Action As ToolBarButtonActionEnum
            Get
                Return _action
            End Get
            Set(ByVal value As ToolBarButtonActionEnum)
                _action = value
                Select Case value
                    Case ToolBarButtonActionEnum.Print, ToolBarButtonActionEnum.FilePrint : Text = "Print"
                    Case ToolBarButtonActionEnum.FileSave : Text = "PDF"
                    Case ToolBarButtonActionEnum.GoFirst : Text = "|<"
                    Case ToolBarButtonActionEnum.GoPrev : Text = "<"
                    Case ToolBarButtonActionEnum.GoNext : Text = ">"
                    Case ToolBarButtonActionEnum.GoLast : Text = ">|"
                    Case ToolBarButtonActionEnum.ZoomIn, ToolBarButtonActionEnum.MouseZoom : Text = "+"
                    Case ToolBarButtonActionEnum.ZoomOut, ToolBarButtonActionEnum.MouseZoomOut : Text = "-"
                    Case ToolBarButtonActionEnum.ViewActualSize : Text = "100%"
                    Case ToolBarButtonActionEnum.ViewFullPage : Text = "Page"
                    Case ToolBarButtonActionEnum.ViewPageWidth : Text = "Width"
                End Select
            End Set
        End Property
    End Class

    ''' <summary>The side bar's place, with an outline and a thumbnails view.</summary>
    Public Class PreviewNavigationBar
        Inherits Panel
        Public Shadows Property Padding As Point
        Public ReadOnly Property OutlineView As New TreeView With {.Dock = DockStyle.Fill}
        Public ReadOnly Property ThumbnailsView As New ListView With {.Dock = DockStyle.Fill}

        Public Sub New()
            Controls.Add(ThumbnailsView)
            Controls.Add(OutlineView)
        End Sub
    End Class

    Public Class C1PrintPreview
        Inherits UserControl
        Implements ISupportInitialize

        Private Const Gap As Integer = 10
        Public ReadOnly Property ToolBar As New ToolBar With {.Appearance = ToolBarAppearance.Flat, .ShowToolTips = True}
        Public ReadOnly Property StatusBar As New StatusBar
        Public ReadOnly Property Splitter As New Splitter With {.Dock = DockStyle.Left}
        Public ReadOnly Property NavigationBar As New PreviewNavigationBar With {.Dock = DockStyle.Left}
        ''' <summary>Page settings text as the designer gives it; the document's own are used.</summary>
        Public Property C1DPageSettings As String = ""
        Private ReadOnly _view As New PageView With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = Color.DarkGray}
        Private _doc As PrintDoc
        Private _page As Integer
        Private _zoom As Single = 1
        Private _fit As ToolBarButtonActionEnum = ToolBarButtonActionEnum.ViewPageWidth

        Public Sub New()
            NavigationBar.Visible = False
            Splitter.Visible = False
            Controls.AddRange(New Control() {_view, Splitter, NavigationBar, StatusBar, ToolBar})
            AddHandler ToolBar.ButtonClick, Sub(s, e) If TypeOf e.Button Is PreviewToolBarButton Then DoAction(CType(e.Button, PreviewToolBarButton).Action)
            AddHandler _view.Paint, AddressOf PaintPage
            AddHandler _view.Resize, Sub(s, e) Relayout()
            AddHandler _view.Scroll, Sub(s, e) _view.Invalidate()
        End Sub

        Public ReadOnly Property C1PreviewNavigationBar As PreviewNavigationBar
            Get
                Return NavigationBar
            End Get
        End Property

        Public Property Document As PrintDoc
            Get
                Return _doc
            End Get
            Set(ByVal value As PrintDoc)
                If _doc IsNot Nothing Then RemoveHandler _doc.Changed, AddressOf DocumentChanged
                _doc = value
                If _doc IsNot Nothing Then AddHandler _doc.Changed, AddressOf DocumentChanged
                DocumentChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Private Sub DocumentChanged(ByVal sender As Object, ByVal e As EventArgs)
            _page = 0
            _view.AutoScrollPosition = Point.Empty
            Relayout()
        End Sub

        Private Function PageCount() As Integer
            Return If(_doc Is Nothing, 0, _doc.PageCount)
        End Function

        Private Sub ShowPage(ByVal page As Integer)
            _page = Math.Max(0, Math.Min(PageCount() - 1, page))
            _view.AutoScrollPosition = Point.Empty
            Relayout()
        End Sub

        Private Sub DoAction(ByVal action As ToolBarButtonActionEnum)
            Select Case action
                Case ToolBarButtonActionEnum.GoFirst : ShowPage(0)
                Case ToolBarButtonActionEnum.GoPrev : ShowPage(_page - 1)
                Case ToolBarButtonActionEnum.GoNext : ShowPage(_page + 1)
                Case ToolBarButtonActionEnum.GoLast : ShowPage(PageCount() - 1)
                Case ToolBarButtonActionEnum.ZoomIn, ToolBarButtonActionEnum.MouseZoom
                    _fit = ToolBarButtonActionEnum.None
                    _zoom *= 1.25F
                Case ToolBarButtonActionEnum.ZoomOut, ToolBarButtonActionEnum.MouseZoomOut
                    _fit = ToolBarButtonActionEnum.None
                    _zoom = Math.Max(0.05F, _zoom / 1.25F)
                Case ToolBarButtonActionEnum.ViewActualSize
                    _fit = ToolBarButtonActionEnum.None
                    _zoom = 0.96F
                Case ToolBarButtonActionEnum.ViewFullPage, ToolBarButtonActionEnum.ViewPageWidth
                    _fit = action
                Case ToolBarButtonActionEnum.Print, ToolBarButtonActionEnum.FilePrint
                    If PageCount() > 0 Then _doc.PrintWithDialog()
                Case ToolBarButtonActionEnum.FileSave
                    If PageCount() = 0 Then Return
                    Using sfd As New SaveFileDialog With {.Filter = "PDF|*.pdf", .DefaultExt = "pdf"}
                        If sfd.ShowDialog() = DialogResult.OK Then _doc.ExportToPDF(sfd.FileName, True, False)
                    End Using
            End Select
            Relayout()
        End Sub

        ''' <summary>Fits the zoom to the view where a fit is chosen, sizes the scroll area to the
        ''' page and shows the page number.</summary>
        Private Sub Relayout()
            If PageCount() = 0 Then
                _view.AutoScrollMinSize = Size.Empty
                StatusBar.Text = ""
                _view.Invalidate()
                Return
            End If
            _page = Math.Min(_page, PageCount() - 1)
            Dim sz As SizeF = _doc.PageSize(_page)
            Dim w As Single = _view.ClientSize.Width - 2 * Gap - SystemInformation.VerticalScrollBarWidth
            If _fit = ToolBarButtonActionEnum.ViewPageWidth Then _zoom = Math.Max(0.05F, w / sz.Width)
            If _fit = ToolBarButtonActionEnum.ViewFullPage Then _zoom = Math.Max(0.05F, Math.Min(w / sz.Width, (_view.ClientSize.Height - 2 * Gap) / sz.Height))
            _view.AutoScrollMinSize = New Size(CInt(sz.Width * _zoom) + 2 * Gap, CInt(sz.Height * _zoom) + 2 * Gap)
            StatusBar.Text = "Page " & (_page + 1) & " of " & PageCount()
            _view.Invalidate()
        End Sub

        Private Sub PaintPage(ByVal sender As Object, ByVal e As PaintEventArgs)
            If _page >= PageCount() Then Return
            Dim sz As SizeF = _doc.PageSize(_page)
            Dim w As Integer = CInt(sz.Width * _zoom), h As Integer = CInt(sz.Height * _zoom)
            Dim r As New Rectangle(Math.Max(Gap, (_view.ClientSize.Width - w) \ 2) + _view.AutoScrollPosition.X, Gap + _view.AutoScrollPosition.Y, w, h)
            e.Graphics.InterpolationMode = InterpolationMode.HighQualityBilinear
            e.Graphics.DrawImage(_doc.PagePicture(_page), r)
            e.Graphics.DrawRectangle(Pens.Black, r)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
        End Sub

        ''' <summary>The scrolling place the page is painted in.</summary>
        Private Class PageView
            Inherits Panel

            Public Sub New()
                SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            End Sub
        End Class
    End Class

End Namespace

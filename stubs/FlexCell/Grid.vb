' Stands in for the FlexCell grid control (FlexCell.Grid): a plain stand-in written for this
' program, with only the members its screens use. It keeps a table of cells, draws it itself,
' lets the user pick a cell or row, tick a check box cell, type into a text cell and sort by a
' header, and raises the events the screens handle.

Imports System.Linq

Public Class Grid
    Inherits UserControl

    Private Const RowHeightDefault As Integer = 20
    Private Const ColumnWidthDefault As Integer = 64

    Friend Class CellData
        Public Text As String = ""
        Public BackColor As Color = Color.Empty
        Public CellType As CellTypeEnum
        Public HasCellType As Boolean
        Public WrapText As Boolean
        Public ImageKey As String = ""
    End Class

    Friend Class RowData
        Public Height As Integer = RowHeightDefault
        Public Cells() As CellData
    End Class

    Friend Class ColumnData
        Public Width As Integer = ColumnWidthDefault
        Public CellType As CellTypeEnum = CellTypeEnum.TextBox
        Public Alignment As AlignmentEnum = AlignmentEnum.LeftCenter
    End Class

    ''' <summary>Names a cell: for LeaveCell the one being left, for CellChange the one changed.</summary>
    Public MustInherit Class CellEventArgs
        Inherits EventArgs
        Protected Sub New(row As Integer, col As Integer)
            Me.Row = row
            Me.Col = col
        End Sub
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Col As Integer
    End Class

    Public Class LeaveCellEventArgs
        Inherits CellEventArgs
        Public Sub New(row As Integer, col As Integer)
            MyBase.New(row, col)
        End Sub
    End Class

    Public Class CellChangeEventArgs
        Inherits CellEventArgs
        Public Sub New(row As Integer, col As Integer)
            MyBase.New(row, col)
        End Sub
    End Class

    Public Class BeforeUserSortEventArgs
        Inherits EventArgs
        Public Sub New(col As Integer)
            Me.Col = col
        End Sub
        Public ReadOnly Property Col As Integer
    End Class

    ''' <summary>The active cell moves away from (e.Row, e.Col).</summary>
    Public Event LeaveCell(sender As Object, e As LeaveCellEventArgs)
    ''' <summary>A cell's text changed, by the user or by code.</summary>
    Public Event CellChange(sender As Object, e As CellChangeEventArgs)
    Public Event BeforeUserSort(sender As Object, e As BeforeUserSortEventArgs)
    Public Shadows Event Scroll As EventHandler

    Private ReadOnly rowList As New List(Of RowData)
    Private ReadOnly colList As New List(Of ColumnData)
    Private ReadOnly vBar As New VScrollBar
    Private ReadOnly hBar As New HScrollBar
    Private ReadOnly editor As New TextBox
    Private fixedRowCount As Integer = 1
    Private fixedColCount As Integer = 1
    Private frozenColCount As Integer
    Private activeRow As Integer = 1, activeCol As Integer = 1
    Private overRow As Integer = -1, overCol As Integer = -1
    Private firstRow As Integer = 1, firstCol As Integer = 1
    Private editRow As Integer = -1, editCol As Integer = -1
    Private editorOwnsFocus As Boolean
    Private sortCol As Integer = -1, sortAscending As Boolean
    Private borderKind As BorderStyleEnum = BorderStyleEnum.Fixed3D
    Private barsAllowed As ScrollBarsEnum = ScrollBarsEnum.Both
    Private extendLast As Boolean

    Public Sub New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                 ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or
                 ControlStyles.Selectable, True)
        Images = New GridImages(Me)
        BackColor = Color.White
        vBar.Visible = False
        hBar.Visible = False
        editor.Visible = False
        editor.BorderStyle = Windows.Forms.BorderStyle.None
        AddHandler vBar.Scroll, Sub(s, e) ScrollTo(e.NewValue, firstCol)
        AddHandler hBar.Scroll, Sub(s, e) ScrollTo(firstRow, e.NewValue)
        AddHandler editor.KeyDown, AddressOf EditorKeyDown
        AddHandler editor.KeyPress, AddressOf EditorKeyPress
        AddHandler editor.LostFocus, AddressOf EditorLostFocus
        Controls.Add(vBar)
        Controls.Add(hBar)
        Controls.Add(editor)
        Cols = 5
        Rows = 10
    End Sub

#Region "Table"

    Public Property Rows As Integer
        Get
            Return rowList.Count
        End Get
        Set(value As Integer)
            EndEdit(True)
            value = Math.Max(0, value)
            If value < rowList.Count Then rowList.RemoveRange(value, rowList.Count - value)
            While rowList.Count < value
                rowList.Add(NewRow())
            End While
            LayoutChanged()
        End Set
    End Property

    Public Property Cols As Integer
        Get
            Return colList.Count
        End Get
        Set(value As Integer)
            EndEdit(True)
            value = Math.Max(0, value)
            If value < colList.Count Then colList.RemoveRange(value, colList.Count - value)
            While colList.Count < value
                colList.Add(New ColumnData)
            End While
            For Each r In rowList
                ReDim Preserve r.Cells(value - 1)
            Next
            LayoutChanged()
        End Set
    End Property

    Public Property FixedRows As Integer
        Get
            Return fixedRowCount
        End Get
        Set(value As Integer)
            fixedRowCount = Math.Max(0, value)
            LayoutChanged()
        End Set
    End Property

    Public Property FixedCols As Integer
        Get
            Return fixedColCount
        End Get
        Set(value As Integer)
            fixedColCount = Math.Max(0, value)
            LayoutChanged()
        End Set
    End Property

    ''' <summary>Columns after the fixed ones that stay in place when the grid scrolls across.</summary>
    Public Property FrozenCols As Integer
        Get
            Return frozenColCount
        End Get
        Set(value As Integer)
            frozenColCount = Math.Max(0, value)
            LayoutChanged()
        End Set
    End Property

    Public Function Cell(row As Integer, col As Integer) As Cell
        Return New Cell(Me, row, col)
    End Function

    Public Function Column(col As Integer) As Column
        Return New Column(Me, col)
    End Function

    Public Function Row(index As Integer) As Row
        Return New Row(Me, index)
    End Function

    Public Function Range(row1 As Integer, col1 As Integer, row2 As Integer, col2 As Integer) As Range
        Return New Range(Me, row1, col1, row2, col2)
    End Function

    Public ReadOnly Property Images As GridImages

    Public Sub RemoveItem(row As Integer)
        EndEdit(True)
        If row >= 0 AndAlso row < rowList.Count Then rowList.RemoveAt(row)
        LayoutChanged()
    End Sub

    ''' <summary>Inserts count empty rows before row.</summary>
    Public Sub InsertRow(row As Integer, count As Integer)
        EndEdit(True)
        row = Math.Max(0, Math.Min(row, rowList.Count))
        For i = 1 To count
            rowList.Insert(row, NewRow())
        Next
        LayoutChanged()
    End Sub

    Private Function NewRow() As RowData
        Return New RowData With {.Cells = New CellData(colList.Count - 1) {}}
    End Function

    Friend Function RowInfo(row As Integer) As RowData
        Return If(row >= 0 AndAlso row < rowList.Count, rowList(row), Nothing)
    End Function

    Friend Function ColumnInfo(col As Integer) As ColumnData
        Return If(col >= 0 AndAlso col < colList.Count, colList(col), Nothing)
    End Function

    ''' <summary>The cell's stored data; Nothing outside the table, or when empty and not asked to create it.</summary>
    Friend Function Data(row As Integer, col As Integer, create As Boolean) As CellData
        Dim r = RowInfo(row)
        If r Is Nothing OrElse col < 0 OrElse col >= r.Cells.Length Then Return Nothing
        If r.Cells(col) Is Nothing AndAlso create Then r.Cells(col) = New CellData
        Return r.Cells(col)
    End Function

    Friend Sub SetText(row As Integer, col As Integer, value As String)
        Dim d = Data(row, col, True)
        If d Is Nothing Then Return
        value = If(value, "")
        If d.Text = value Then Return
        d.Text = value
        Invalidate()
        RaiseEvent CellChange(Me, New CellChangeEventArgs(row, col))
    End Sub

    ''' <summary>Fixed cells show a type only where the cell itself has one; others take their column's.</summary>
    Friend Function TypeAt(row As Integer, col As Integer) As CellTypeEnum
        Dim d = Data(row, col, False)
        If d IsNot Nothing AndAlso d.HasCellType Then Return d.CellType
        If IsFixed(row, col) OrElse ColumnInfo(col) Is Nothing Then Return CellTypeEnum.TextBox
        Return colList(col).CellType
    End Function

    Private Function IsFixed(row As Integer, col As Integer) As Boolean
        Return row < fixedRowCount OrElse col < fixedColCount
    End Function

    Friend Function DefaultBack(row As Integer, col As Integer) As Color
        Return If(IsFixed(row, col), BackColorFixed, BackColor1)
    End Function

    Private Function IsTicked(row As Integer, col As Integer) As Boolean
        Return Cell(row, col).Text = "1"
    End Function

    Friend Sub SortRows(col As Integer, ascending As Boolean)
        EndEdit(True)
        If col < 0 OrElse col >= colList.Count OrElse rowList.Count <= fixedRowCount + 1 Then Return
        Dim body = rowList.Skip(fixedRowCount).ToList()
        Dim key As Func(Of RowData, String) = Function(r As RowData) If(r.Cells(col) Is Nothing, "", r.Cells(col).Text)
        Dim order = Comparer(Of String).Create(AddressOf CompareText)
        body = If(ascending, body.OrderBy(key, order), body.OrderByDescending(key, order)).ToList()
        rowList.RemoveRange(fixedRowCount, body.Count)
        rowList.AddRange(body)
        Invalidate()
    End Sub

    ''' <summary>Numbers and dates compare by value, other text alphabetically.</summary>
    Private Shared Function CompareText(a As String, b As String) As Integer
        Dim x, y As Double
        If Double.TryParse(a, x) AndAlso Double.TryParse(b, y) Then Return x.CompareTo(y)
        Dim d1, d2 As Date
        If Date.TryParse(a, d1) AndAlso Date.TryParse(b, d2) Then Return d1.CompareTo(d2)
        Return String.Compare(a, b, StringComparison.CurrentCultureIgnoreCase)
    End Function

    Friend Sub AutoFitRow(row As Integer)
        Dim r = RowInfo(row)
        If r Is Nothing Then Return
        Dim height = RowHeightDefault
        Using bmp As New Bitmap(1, 1), g = Graphics.FromImage(bmp)
            For c = 0 To colList.Count - 1
                Dim d = r.Cells(c)
                If d Is Nothing OrElse d.Text = "" OrElse colList(c).Width = 0 Then Continue For
                Dim size = If(d.WrapText, g.MeasureString(d.Text, Font, Math.Max(1, colList(c).Width - 4)), g.MeasureString(d.Text, Font))
                height = Math.Max(height, CInt(Math.Ceiling(size.Height)) + 4)
            Next
        End Using
        r.Height = height
        LayoutChanged()
    End Sub

#End Region

#Region "Settings"

    Public Property ExtendLastCol As Boolean
        Get
            Return extendLast
        End Get
        Set(value As Boolean)
            extendLast = value
            LayoutChanged()
        End Set
    End Property

    Public Property ScrollBars As ScrollBarsEnum
        Get
            Return barsAllowed
        End Get
        Set(value As ScrollBarsEnum)
            barsAllowed = value
            LayoutChanged()
        End Set
    End Property

    Public Shadows Property BorderStyle As BorderStyleEnum
        Get
            Return borderKind
        End Get
        Set(value As BorderStyleEnum)
            borderKind = value
            LayoutChanged()
        End Set
    End Property

    ''' <summary>The font of the cells (the control's Font).</summary>
    Public Shadows Property DefaultFont As Font
        Get
            Return Font
        End Get
        Set(value As Font)
            Font = value
        End Set
    End Property

    Public Property AllowUserSort As Boolean
    Public Property SelectionMode As SelectionModeEnum = SelectionModeEnum.Free
    Public Property BackColor1 As Color = Color.White
    Public Property BackColorFixed As Color = SystemColors.Control
    Public Property BackColorSel As Color = Color.FromArgb(198, 220, 255)
    ''' <summary>The active cell within a selected row; empty means BackColorSel.</summary>
    Public Property BackColorActiveCellSel As Color = Color.Empty
    Public Property BorderColor As Color = Color.DimGray
    Public Property CellBorderColor As Color = Color.Silver
    Public Property CellBorderColorFixed As Color = Color.Gray
    Public Property SelectionBorderColor As Color = Color.Black
    Public Property DisplayFocusRect As Boolean = True
    ' Kept as the designer sets them; the stand-in draws check boxes and focus itself.
    Public Property CheckedImage As Image
    Public Property UncheckedImage As Image
    Public Property ReadonlyFocusRect As FocusRectEnum = FocusRectEnum.Solid
    ''' <summary>
    ''' The stub never reads this value, and the selection is always just the active cell or its
    ''' row. In FlexCell, setting MultiSelect to True lets the user select a range of several cells.
    ''' </summary>
    Public Property MultiSelect As Boolean = True
    ''' <summary>
    ''' The stub never reads this value and redraws after each change whatever it holds. In
    ''' FlexCell, setting AutoRedraw to False holds back redrawing until it is set to True again.
    ''' </summary>
    Public Property AutoRedraw As Boolean = True

    Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
        Return Size
    End Function

#End Region

#Region "Position"

    ''' <summary>The cell under the mouse, -1 where there is none.</summary>
    Public ReadOnly Property MouseRow As Integer
        Get
            Return overRow
        End Get
    End Property

    Public ReadOnly Property MouseCol As Integer
        Get
            Return overCol
        End Get
    End Property

    Public ReadOnly Property ActiveCell As Cell
        Get
            Return New Cell(Me, activeRow, activeCol)
        End Get
    End Property

    ''' <summary>The first row shown below the fixed rows.</summary>
    Public Property TopRow As Integer
        Get
            Return firstRow
        End Get
        Set(value As Integer)
            firstRow = value
            LayoutChanged()
        End Set
    End Property

    ''' <summary>The first column shown right of the fixed and frozen columns.</summary>
    Public Property LeftCol As Integer
        Get
            Return firstCol
        End Get
        Set(value As Integer)
            firstCol = value
            LayoutChanged()
        End Set
    End Property

    Private Sub MoveTo(row As Integer, col As Integer)
        If row = activeRow AndAlso col = activeCol Then Return
        Dim oldRow = activeRow, oldCol = activeCol
        activeRow = row
        activeCol = col
        If RowInfo(oldRow) IsNot Nothing AndAlso ColumnInfo(oldCol) IsNot Nothing Then
            RaiseEvent LeaveCell(Me, New LeaveCellEventArgs(oldRow, oldCol))
        End If
        ShowCell(row, col)
        Invalidate()
    End Sub

    Private Sub ScrollTo(row As Integer, col As Integer)
        If row = firstRow AndAlso col = firstCol Then Return
        EndEdit(True)
        Dim oldRow = firstRow, oldCol = firstCol
        firstRow = row
        firstCol = col
        LayoutChanged()
        If firstRow <> oldRow OrElse firstCol <> oldCol Then RaiseEvent Scroll(Me, EventArgs.Empty)
    End Sub

    ''' <summary>Scrolls so that the cell is in view.</summary>
    Private Sub ShowCell(row As Integer, col As Integer)
        Dim top = firstRow, left = firstCol
        If row >= fixedRowCount AndAlso row < top Then top = row
        While row > top AndAlso Not RowsFit(top, row)
            top += 1
        End While
        If col >= fixedColCount + frozenColCount AndAlso col < left Then left = col
        While col > left AndAlso Not ColsFit(left, col)
            left += 1
        End While
        ScrollTo(top, left)
    End Sub

#End Region

#Region "Layout"

    Private Function BorderWidth() As Integer
        Return If(borderKind = BorderStyleEnum.Fixed3D, 2, 1)
    End Function

    ''' <summary>The part of the control the cells are drawn in.</summary>
    Private Function CellArea() As Rectangle
        Dim b = BorderWidth()
        Dim area As New Rectangle(b, b, ClientSize.Width - 2 * b, ClientSize.Height - 2 * b)
        If vBar.Visible Then area.Width -= vBar.Width
        If hBar.Visible Then area.Height -= hBar.Height
        Return area
    End Function

    ''' <summary>The height of rows first to last.</summary>
    Private Function HeightOf(first As Integer, last As Integer) As Integer
        first = Math.Max(0, first)
        Return rowList.Skip(first).Take(last - first + 1).Sum(Function(r) r.Height)
    End Function

    ''' <summary>The width of columns first to last.</summary>
    Private Function WidthOf(first As Integer, last As Integer) As Integer
        first = Math.Max(0, first)
        Return colList.Skip(first).Take(last - first + 1).Sum(Function(c) c.Width)
    End Function

    Private Function RowsFit(top As Integer, last As Integer) As Boolean
        Return HeightOf(0, fixedRowCount - 1) + HeightOf(top, last) <= CellArea().Height
    End Function

    Private Function ColsFit(left As Integer, last As Integer) As Boolean
        Return WidthOf(0, fixedColCount + frozenColCount - 1) + WidthOf(left, last) <= CellArea().Width
    End Function

    ''' <summary>The smallest first row (or column) from which all the rest still fit.</summary>
    Private Function LastStart(minimum As Integer, count As Integer, fits As Func(Of Integer, Integer, Boolean)) As Integer
        Dim start = count - 1
        While start > minimum AndAlso fits(start - 1, count - 1)
            start -= 1
        End While
        Return Math.Max(minimum, start)
    End Function

    ''' <summary>Sizes, scroll bars or scroll position changed: place the bars and redraw.</summary>
    Friend Sub LayoutChanged()
        Dim b = BorderWidth()
        Dim rowMin = Math.Min(fixedRowCount, rowList.Count)
        Dim colMin = Math.Min(fixedColCount + frozenColCount, colList.Count)
        For pass = 1 To 2
            Dim area = CellArea()
            vBar.Visible = (barsAllowed And ScrollBarsEnum.Vertical) <> 0 AndAlso HeightOf(0, rowList.Count - 1) > area.Height
            hBar.Visible = (barsAllowed And ScrollBarsEnum.Horizontal) <> 0 AndAlso WidthOf(0, colList.Count - 1) > area.Width
        Next
        Dim lastRow = LastStart(rowMin, rowList.Count, AddressOf RowsFit)
        Dim lastCol = LastStart(colMin, colList.Count, AddressOf ColsFit)
        firstRow = Math.Max(rowMin, Math.Min(firstRow, lastRow))
        firstCol = Math.Max(colMin, Math.Min(firstCol, lastCol))
        activeRow = Math.Max(fixedRowCount, Math.Min(activeRow, rowList.Count - 1))
        activeCol = Math.Max(fixedColCount, Math.Min(activeCol, colList.Count - 1))
        Dim cells = CellArea()
        vBar.SetBounds(ClientSize.Width - b - vBar.Width, b, vBar.Width, cells.Height)
        hBar.SetBounds(b, ClientSize.Height - b - hBar.Height, cells.Width, hBar.Height)
        SetBar(vBar, rowMin, lastRow, firstRow, rowList.Count - lastRow)
        SetBar(hBar, colMin, lastCol, firstCol, colList.Count - lastCol)
        Invalidate()
    End Sub

    ''' <summary>Values run from minimum to lastStart; a page is the items that fit at the end.</summary>
    Private Shared Sub SetBar(bar As ScrollBar, minimum As Integer, lastStart As Integer, value As Integer, page As Integer)
        bar.Minimum = minimum
        bar.LargeChange = Math.Max(1, page)
        bar.Maximum = Math.Max(minimum, lastStart) + bar.LargeChange - 1
        bar.Value = value
    End Sub

    ''' <summary>The rows shown, with their top and height, fixed rows first.</summary>
    Private Iterator Function ShownRows(area As Rectangle) As IEnumerable(Of (Index As Integer, Top As Integer, Size As Integer))
        Dim y = area.Top
        For r = 0 To rowList.Count - 1
            If r >= fixedRowCount AndAlso r < firstRow Then Continue For
            If y >= area.Bottom Then Exit For
            If rowList(r).Height > 0 Then Yield (r, y, rowList(r).Height)
            y += rowList(r).Height
        Next
    End Function

    ''' <summary>The columns shown, with their left and width; the last may stretch to the edge.</summary>
    Private Function ShownCols(area As Rectangle) As List(Of (Index As Integer, Left As Integer, Size As Integer))
        Dim shown As New List(Of (Index As Integer, Left As Integer, Size As Integer))
        Dim x = area.Left
        For c = 0 To colList.Count - 1
            If c >= fixedColCount + frozenColCount AndAlso c < firstCol Then Continue For
            If colList(c).Width > 0 Then shown.Add((c, x, colList(c).Width))
            x += colList(c).Width
        Next
        If extendLast AndAlso shown.Count > 0 AndAlso x < area.Right Then
            Dim last = shown(shown.Count - 1)
            shown(shown.Count - 1) = (last.Index, last.Left, last.Size + area.Right - x)
        End If
        shown.RemoveAll(Function(s) s.Left >= area.Right)
        Return shown
    End Function

    Private Function CellRectangle(row As Integer, col As Integer) As Rectangle
        Dim area = CellArea()
        For Each r In ShownRows(area)
            If r.Index <> row Then Continue For
            For Each c In ShownCols(area)
                If c.Index = col Then Return New Rectangle(c.Left, r.Top, c.Size, r.Size)
            Next
        Next
        Return Rectangle.Empty
    End Function

    Private Sub HitTest(p As Point)
        Dim area = CellArea()
        overRow = -1
        overCol = -1
        If Not area.Contains(p) Then Return
        For Each r In ShownRows(area)
            If p.Y >= r.Top AndAlso p.Y < r.Top + r.Size Then overRow = r.Index
        Next
        For Each c In ShownCols(area)
            If p.X >= c.Left AndAlso p.X < c.Left + c.Size Then overCol = c.Index
        Next
        If overRow < 0 OrElse overCol < 0 Then overRow = -1 : overCol = -1
    End Sub

#End Region

#Region "Drawing"

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g = e.Graphics
        Dim area = CellArea()
        g.Clear(BackColor)
        Dim cols = ShownCols(area)
        For Each r In ShownRows(area)
            For Each c In cols
                DrawCell(g, r.Index, c.Index, New Rectangle(c.Left, r.Top, c.Size, r.Size))
            Next
        Next
        Dim outline = New Rectangle(0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
        If borderKind = BorderStyleEnum.Fixed3D Then
            ControlPaint.DrawBorder3D(g, ClientRectangle, Border3DStyle.Sunken)
        Else
            Using p As New Pen(BorderColor)
                g.DrawRectangle(p, outline)
            End Using
        End If
        MyBase.OnPaint(e)
    End Sub

    Private Sub DrawCell(g As Graphics, row As Integer, col As Integer, bounds As Rectangle)
        Dim d = Data(row, col, False)
        Dim isFixedCell = IsFixed(row, col)
        Dim back = Cell(row, col).BackColor
        Dim selected = Not isFixedCell AndAlso row = activeRow AndAlso SelectionMode = SelectionModeEnum.ByRow
        If selected Then back = If(col = activeCol AndAlso Not BackColorActiveCellSel.IsEmpty, BackColorActiveCellSel, BackColorSel)
        Using b As New SolidBrush(back)
            g.FillRectangle(b, bounds)
        End Using
        Dim text = If(d Is Nothing, "", d.Text)
        Select Case TypeAt(row, col)
            Case CellTypeEnum.CheckBox
                Dim box As New Rectangle(bounds.Left + (bounds.Width - 13) \ 2, bounds.Top + (bounds.Height - 13) \ 2, 13, 13)
                ControlPaint.DrawCheckBox(g, box, If(text = "1", ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
            Case CellTypeEnum.Button
                ControlPaint.DrawButton(g, Rectangle.Inflate(bounds, -1, -1), ButtonState.Normal)
                DrawText(g, text, bounds, AlignmentEnum.CenterCenter, False)
            Case Else
                Dim textBounds = bounds
                Dim picture = Images.Find(If(d Is Nothing, "", d.ImageKey))
                If picture IsNot Nothing Then
                    Dim scale = Math.Min(1.0, Math.Min(bounds.Height / picture.Height, bounds.Width / picture.Width))
                    Dim size As New Size(CInt(picture.Width * scale), CInt(picture.Height * scale))
                    g.DrawImage(picture, New Rectangle(bounds.Left + 1, bounds.Top + (bounds.Height - size.Height) \ 2, size.Width, size.Height))
                    textBounds = New Rectangle(bounds.Left + size.Width + 1, bounds.Top, Math.Max(0, bounds.Width - size.Width - 1), bounds.Height)
                End If
                DrawText(g, text, textBounds, colList(col).Alignment, d IsNot Nothing AndAlso d.WrapText)
        End Select
        Using p As New Pen(If(isFixedCell, CellBorderColorFixed, CellBorderColor))
            g.DrawLine(p, bounds.Right - 1, bounds.Top, bounds.Right - 1, bounds.Bottom - 1)
            g.DrawLine(p, bounds.Left, bounds.Bottom - 1, bounds.Right - 1, bounds.Bottom - 1)
        End Using
        If row = activeRow AndAlso col = activeCol AndAlso Not isFixedCell AndAlso DisplayFocusRect AndAlso
           SelectionMode = SelectionModeEnum.Free AndAlso Focused Then
            Using p As New Pen(SelectionBorderColor)
                g.DrawRectangle(p, bounds.Left, bounds.Top, bounds.Width - 2, bounds.Height - 2)
            End Using
        End If
    End Sub

    Private Sub DrawText(g As Graphics, text As String, bounds As Rectangle, align As AlignmentEnum, wrap As Boolean)
        If text = "" Then Return
        Using format As New StringFormat
            format.Trimming = StringTrimming.EllipsisCharacter
            If Not wrap Then format.FormatFlags = StringFormatFlags.NoWrap
            format.Alignment = If(align = AlignmentEnum.CenterCenter, StringAlignment.Center, StringAlignment.Near)
            format.LineAlignment = If(align = AlignmentEnum.LeftTop, StringAlignment.Near, StringAlignment.Center)
            Dim margin = If(align = AlignmentEnum.CenterLeftWithMargin, 4, 2)
            Dim inner = New RectangleF(bounds.Left + margin, bounds.Top + 1, bounds.Width - margin - 2, bounds.Height - 2)
            Using b As New SolidBrush(ForeColor)
                g.DrawString(text, Font, b, inner, format)
            End Using
        End Using
    End Sub

#End Region

#Region "Mouse, keys and editing"

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        HitTest(e.Location)
        MyBase.OnMouseMove(e)
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        EndEdit(True)
        If Not Focused Then Focus()
        HitTest(e.Location)
        Dim row = overRow, col = overCol
        If row >= 0 AndAlso row < fixedRowCount Then
            If AllowUserSort AndAlso e.Button = MouseButtons.Left AndAlso row = fixedRowCount - 1 Then
                RaiseEvent BeforeUserSort(Me, New BeforeUserSortEventArgs(col))
                sortAscending = Not (sortCol = col AndAlso sortAscending)
                sortCol = col
                SortRows(col, sortAscending)
            End If
        ElseIf row >= 0 Then
            MoveTo(row, Math.Max(col, Math.Min(fixedColCount, colList.Count - 1)))
            If e.Button = MouseButtons.Left AndAlso TypeAt(row, col) = CellTypeEnum.CheckBox AndAlso col >= fixedColCount Then
                SetText(row, col, If(IsTicked(row, col), "0", "1"))
            End If
        End If
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
        ScrollTo(firstRow - Math.Sign(e.Delta) * 3, firstCol)
        MyBase.OnMouseWheel(e)
    End Sub

    Protected Overrides Sub OnResize(e As EventArgs)
        MyBase.OnResize(e)
        LayoutChanged()
    End Sub

    Protected Overrides Sub OnFontChanged(e As EventArgs)
        MyBase.OnFontChanged(e)
        editor.Font = Font
        Invalidate()
    End Sub

    Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
        Select Case keyData And Keys.KeyCode
            Case Keys.Up, Keys.Down, Keys.Left, Keys.Right
                Return True
        End Select
        Return MyBase.IsInputKey(keyData)
    End Function

    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        Dim lowRow = Math.Min(fixedRowCount, rowList.Count - 1), lowCol = Math.Min(fixedColCount, colList.Count - 1)
        Select Case e.KeyCode
            Case Keys.Up : MoveTo(NextShown(activeRow, -1, lowRow, True), activeCol)
            Case Keys.Down : MoveTo(NextShown(activeRow, 1, lowRow, True), activeCol)
            Case Keys.Left : MoveTo(activeRow, NextShown(activeCol, -1, lowCol, False))
            Case Keys.Right : MoveTo(activeRow, NextShown(activeCol, 1, lowCol, False))
            Case Keys.F2, Keys.Enter : BeginEdit(Nothing)
            Case Keys.Space
                If TypeAt(activeRow, activeCol) = CellTypeEnum.CheckBox AndAlso Not IsFixed(activeRow, activeCol) Then
                    SetText(activeRow, activeCol, If(IsTicked(activeRow, activeCol), "0", "1"))
                End If
        End Select
    End Sub

    ''' <summary>The next shown row (or column) from index in the given direction.</summary>
    Private Function NextShown(index As Integer, direction As Integer, low As Integer, rows As Boolean) As Integer
        Dim i = index + direction
        Dim count = If(rows, rowList.Count, colList.Count)
        While i >= low AndAlso i < count
            If If(rows, rowList(i).Height, colList(i).Width) > 0 Then Return i
            i += direction
        End While
        Return index
    End Function

    Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
        MyBase.OnKeyPress(e)
        If Not Char.IsControl(e.KeyChar) AndAlso e.KeyChar <> " "c Then BeginEdit(e.KeyChar.ToString())
    End Sub

    ''' <summary>Opens the editor on the active cell, when it is a text cell outside the fixed ones
    ''' and the grid picks single cells.</summary>
    Private Sub BeginEdit(startText As String)
        If editRow >= 0 OrElse SelectionMode <> SelectionModeEnum.Free Then Return
        If IsFixed(activeRow, activeCol) OrElse TypeAt(activeRow, activeCol) <> CellTypeEnum.TextBox Then Return
        ShowCell(activeRow, activeCol)
        Dim bounds = CellRectangle(activeRow, activeCol)
        If bounds.IsEmpty Then Return
        editRow = activeRow
        editCol = activeCol
        editor.Bounds = New Rectangle(bounds.Left + 2, bounds.Top + 2, bounds.Width - 4, bounds.Height - 4)
        editor.Text = If(startText, Cell(editRow, editCol).Text)
        editor.Visible = True
        editorOwnsFocus = True
        editor.Focus()
        editor.SelectionStart = editor.Text.Length
    End Sub

    Private Sub EndEdit(keep As Boolean)
        If editRow < 0 Then Return
        Dim row = editRow, col = editCol
        editRow = -1
        editCol = -1
        If keep Then SetText(row, col, editor.Text)
        editor.Visible = False
    End Sub

    Private Sub EditorKeyDown(sender As Object, e As KeyEventArgs)
        ' Under Mono the hidden editor keeps the focus that Focus() gives back to the grid: its
        ' keys are the grid's.
        If editRow < 0 Then
            OnKeyDown(e)
            Return
        End If
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Escape, Keys.Up, Keys.Down
                e.Handled = True
                e.SuppressKeyPress = True
                editorOwnsFocus = False
                EndEdit(e.KeyCode <> Keys.Escape)
                Focus()
                If e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down Then OnKeyDown(New KeyEventArgs(e.KeyCode))
        End Select
    End Sub

    Private Sub EditorKeyPress(sender As Object, e As KeyPressEventArgs)
        If editRow >= 0 Then Return
        e.Handled = True
        OnKeyPress(e)
    End Sub

    ''' <summary>Focus left the editor for another control: keep the text, and tell the screen the
    ''' grid lost the focus.</summary>
    Private Sub EditorLostFocus(sender As Object, e As EventArgs)
        If Not editorOwnsFocus Then Return
        editorOwnsFocus = False
        EndEdit(True)
        If Not Focused Then MyBase.OnLostFocus(EventArgs.Empty)
    End Sub

    Protected Overrides Sub OnLostFocus(e As EventArgs)
        Invalidate()
        If Not editorOwnsFocus Then MyBase.OnLostFocus(e)
    End Sub

    Protected Overrides Sub OnGotFocus(e As EventArgs)
        Invalidate()
        MyBase.OnGotFocus(e)
    End Sub

    Protected Overrides Sub OnLeave(e As EventArgs)
        EndEdit(True)
        MyBase.OnLeave(e)
    End Sub

#End Region

End Class

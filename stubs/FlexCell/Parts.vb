' Stands in for the FlexCell grid control (FlexCell.Grid): a plain stand-in written for this
' program. These are the views that Grid.Cell, Column, Row, Range and Images hand out; each reads
' and writes the grid's own table.

''' <summary>One cell of a grid, by row and column.</summary>
Public Class Cell
    Private ReadOnly owner As Grid

    Friend Sub New(grid As Grid, row As Integer, col As Integer)
        owner = grid
        Me.Row = row
        Me.Col = col
    End Sub

    Public ReadOnly Property Row As Integer
    Public ReadOnly Property Col As Integer

    ''' <summary>A check box cell holds "1" when ticked.</summary>
    Public Property Text As String
        Get
            Dim d = owner.Data(Row, Col, False)
            Return If(d Is Nothing, "", d.Text)
        End Get
        Set(value As String)
            owner.SetText(Row, Col, value)
        End Set
    End Property

    Public Property BackColor As Color
        Get
            Dim d = owner.Data(Row, Col, False)
            If d IsNot Nothing AndAlso Not d.BackColor.IsEmpty Then Return d.BackColor
            Return owner.DefaultBack(Row, Col)
        End Get
        Set(value As Color)
            Dim d = owner.Data(Row, Col, True)
            If d IsNot Nothing Then d.BackColor = value : owner.Invalidate()
        End Set
    End Property

    Public Property CellType As CellTypeEnum
        Get
            Return owner.TypeAt(Row, Col)
        End Get
        Set(value As CellTypeEnum)
            Dim d = owner.Data(Row, Col, True)
            If d IsNot Nothing Then d.CellType = value : d.HasCellType = True : owner.Invalidate()
        End Set
    End Property

    Public Property WrapText As Boolean
        Get
            Dim d = owner.Data(Row, Col, False)
            Return d IsNot Nothing AndAlso d.WrapText
        End Get
        Set(value As Boolean)
            Dim d = owner.Data(Row, Col, True)
            If d IsNot Nothing Then d.WrapText = value : owner.Invalidate()
        End Set
    End Property

    ''' <summary>The key, in the grid's Images, of the picture the cell shows.</summary>
    Public ReadOnly Property ImageKey As String
        Get
            Dim d = owner.Data(Row, Col, False)
            Return If(d Is Nothing, "", d.ImageKey)
        End Get
    End Property

    Public Sub SetImage(key As String)
        Dim d = owner.Data(Row, Col, True)
        If d IsNot Nothing Then d.ImageKey = If(key, "") : owner.Invalidate()
    End Sub
End Class

''' <summary>One column of a grid.</summary>
Public Class Column
    Private ReadOnly owner As Grid
    Private ReadOnly index As Integer

    Friend Sub New(grid As Grid, col As Integer)
        owner = grid
        index = col
    End Sub

    Private ReadOnly Property Info As Grid.ColumnData
        Get
            Return owner.ColumnInfo(index)
        End Get
    End Property

    ''' <summary>In pixels; 0 hides the column.</summary>
    Public Property Width As Integer
        Get
            Return If(Info Is Nothing, 0, Info.Width)
        End Get
        Set(value As Integer)
            If Info IsNot Nothing Then Info.Width = Math.Max(0, value) : owner.LayoutChanged()
        End Set
    End Property

    Public Property CellType As CellTypeEnum
        Get
            Return If(Info Is Nothing, CellTypeEnum.TextBox, Info.CellType)
        End Get
        Set(value As CellTypeEnum)
            If Info IsNot Nothing Then Info.CellType = value : owner.Invalidate()
        End Set
    End Property

    Public Property Alignment As AlignmentEnum
        Get
            Return If(Info Is Nothing, AlignmentEnum.LeftCenter, Info.Alignment)
        End Get
        Set(value As AlignmentEnum)
            If Info IsNot Nothing Then Info.Alignment = value : owner.Invalidate()
        End Set
    End Property

    ''' <summary>Orders the rows below the fixed rows by this column's text.</summary>
    Public Sub Sort(order As SortEnum)
        owner.SortRows(index, order = SortEnum.Ascending)
    End Sub
End Class

''' <summary>One row of a grid.</summary>
Public Class Row
    Private ReadOnly owner As Grid
    Private ReadOnly index As Integer

    Friend Sub New(grid As Grid, row As Integer)
        owner = grid
        index = row
    End Sub

    ''' <summary>In pixels; 0 hides the row.</summary>
    Public Property Height As Integer
        Get
            Dim r = owner.RowInfo(index)
            Return If(r Is Nothing, 0, r.Height)
        End Get
        Set(value As Integer)
            Dim r = owner.RowInfo(index)
            If r IsNot Nothing Then r.Height = Math.Max(0, value) : owner.LayoutChanged()
        End Set
    End Property

    ''' <summary>Makes the row as high as its tallest text needs.</summary>
    Public Sub AutoFit()
        owner.AutoFitRow(index)
    End Sub
End Class

''' <summary>The block of cells from (Row1, Col1) to (Row2, Col2).</summary>
Public Class Range
    Private ReadOnly owner As Grid
    Private ReadOnly row1, col1, row2, col2 As Integer

    Friend Sub New(grid As Grid, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
        owner = grid
        row1 = Math.Min(r1, r2) : row2 = Math.Max(r1, r2)
        col1 = Math.Min(c1, c2) : col2 = Math.Max(c1, c2)
    End Sub

    ''' <summary>Empties every cell of the range: text, colour, type, picture and wrapping.</summary>
    Public Sub ClearAll()
        For r = row1 To row2
            Dim info = owner.RowInfo(r)
            If info Is Nothing Then Continue For
            For c = col1 To Math.Min(col2, info.Cells.Length - 1)
                If c >= 0 Then info.Cells(c) = Nothing
            Next
        Next
        owner.Invalidate()
    End Sub

    Public WriteOnly Property BackColor As Color
        Set(value As Color)
            For r = row1 To row2
                For c = col1 To col2
                    Dim d = owner.Data(r, c, True)
                    If d IsNot Nothing Then d.BackColor = value
                Next
            Next
            owner.Invalidate()
        End Set
    End Property
End Class

''' <summary>The pictures a grid's cells can show, by key.</summary>
Public Class GridImages
    Private ReadOnly owner As Grid
    Private ReadOnly items As New Dictionary(Of String, Image)(StringComparer.OrdinalIgnoreCase)

    Friend Sub New(grid As Grid)
        owner = grid
    End Sub

    Public Sub Add(picture As Image, key As String)
        items(key) = picture
        owner.Invalidate()
    End Sub

    ''' <summary>Adds the picture in a file; a file that is not there adds nothing.</summary>
    Public Sub Add(fileName As String, key As String)
        If IO.File.Exists(fileName) Then Add(Image.FromFile(fileName), key)
    End Sub

    Public Sub Clear()
        items.Clear()
        owner.Invalidate()
    End Sub

    Friend Function Find(key As String) As Image
        Dim picture As Image = Nothing
        If key <> "" Then items.TryGetValue(key, picture)
        Return picture
    End Function
End Class

' Stands in for the C1 print document (tables, text and images rendered as blocks): a plain
' stand-in written for this program, with only the members its files use.

Namespace C1.C1PrintDocument

    ''' <summary>Something a table cell can hold.</summary>
    Public MustInherit Class RenderObject
        Friend ReadOnly Document As C1PrintDocument
        Private _style As C1DocStyle

        Protected Sub New(ByVal doc As C1PrintDocument)
            Document = doc
        End Sub

        Public ReadOnly Property Style As C1DocStyle
            Get
                If _style Is Nothing Then _style = New C1DocStyle(Document)
                Return _style
            End Get
        End Property
    End Class

    Public Class RenderText
        Inherits RenderObject
        Public Property Text As String = ""

        Public Sub New(ByVal doc As C1PrintDocument)
            MyBase.New(doc)
        End Sub
    End Class

    Public Class RenderImage
        Inherits RenderObject
        Public Property Image As Image
        Public Property WidthUnit As Unit
        Public Property HeightUnit As Unit

        Public Sub New(ByVal doc As C1PrintDocument)
            MyBase.New(doc)
        End Sub

        ''' <summary>The image's own height in the document's unit; 0 with no image.</summary>
        Public ReadOnly Property Height As Double
            Get
                If Image Is Nothing Then Return 0
                Return ImageAlignDef.NaturalSize(Image).Height / UnitBase.Factor(Document.DefaultUnit)
            End Get
        End Property
    End Class

    ''' <summary>A place that holds one render object: text unless an object is put there.</summary>
    Public Class DocumentElementWithRO
        Public Property RenderObject As RenderObject
        Protected ReadOnly Document As C1PrintDocument

        Protected Sub New(ByVal doc As C1PrintDocument)
            Document = doc
        End Sub

        Public ReadOnly Property RenderText As RenderText
            Get
                If Not TypeOf RenderObject Is RenderText Then RenderObject = New RenderText(Document)
                Return CType(RenderObject, RenderText)
            End Get
        End Property
    End Class

    Public Class TableCell
        Inherits DocumentElementWithRO
        Public Property SpanRows As Integer = 1
        Public Property SpanColumns As Integer = 1
        Public ReadOnly Property StyleTableCell As C1DocStyle

        Friend Sub New(ByVal doc As C1PrintDocument)
            MyBase.New(doc)
            StyleTableCell = New C1DocStyle(doc)
        End Sub
    End Class

    ''' <summary>A column's width, or a row's height, as a unit string or a number in the
    ''' document's unit; left unset, the table shares out the width, or fits the row to its
    ''' cells.</summary>
    Public Class TableVector
        Public Property WidthStr As String
        Public Property HeightStr As String

        Public WriteOnly Property Height As Double
            Set(ByVal value As Double)
                HeightStr = value.ToString(Globalization.CultureInfo.InvariantCulture)
            End Set
        End Property

        Friend Function Size(ByVal unit As UnitTypeEnum) As Double
            Dim s As String = If(WidthStr, HeightStr)
            If s Is Nothing Then Return -1
            Return UnitBase.Hundredths(s, unit)
        End Function
    End Class

    Public Class TableVectorCollection
        Private ReadOnly _items As New List(Of TableVector)

        Public Sub AddSome(ByVal count As Integer)
            For i As Integer = 1 To count
                _items.Add(New TableVector)
            Next
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As TableVector
            Get
                While _items.Count <= index
                    _items.Add(New TableVector)
                End While
                Return _items(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property
    End Class

    Public Class TableBody
        Public ReadOnly Property Rows As New TableVectorCollection
        Public ReadOnly Property StyleTableCell As C1DocStyle
        Friend ReadOnly Cells As New Dictionary(Of Point, TableCell)
        Private ReadOnly _doc As C1PrintDocument

        Friend Sub New(ByVal doc As C1PrintDocument)
            _doc = doc
            StyleTableCell = New C1DocStyle(doc)
        End Sub

        Public Function Cell(ByVal row As Integer, ByVal col As Integer) As TableCell
            Dim key As New Point(col, row)
            If Not Cells.ContainsKey(key) Then Cells(key) = New TableCell(_doc)
            Return Cells(key)
        End Function
    End Class

    ''' <summary>A ruled table: rows of cells under columns, rendered down the page by
    ''' C1PrintDocument.RenderBlock.</summary>
    Public Class RenderTable
        Inherits RenderObject
        Implements IDisposable
        Public ReadOnly Property Columns As New TableVectorCollection
        Public ReadOnly Property Body As TableBody
        Public ReadOnly Property StyleTableCell As C1DocStyle

        Public Sub New(ByVal doc As C1PrintDocument)
            MyBase.New(doc)
            Body = New TableBody(doc)
            StyleTableCell = New C1DocStyle(doc)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Body.Cells.Clear()
        End Sub
    End Class

End Namespace

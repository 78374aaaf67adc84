' Stands in for the C1 print document (styles, units and lines): a plain stand-in written for
' this program, with only the members its files use.
Imports System.Globalization

Namespace C1.C1PrintDocument

    ''' <summary>
    ''' The unit plain numbers are read in. Renderer is a hundredth of an inch, the unit pages are
    ''' kept in; Pixel is a ninety-sixth of an inch.
    ''' </summary>
    Public Enum UnitTypeEnum
        Inch = 1
        Mm = 2
        Renderer = 4
        Pixel = 7
    End Enum

    Public Enum AlignHorzEnum
        Left = 0
        Center = 1
    End Enum

    Public Enum AlignVertEnum
        Top = 0
        Center = 1
    End Enum

    Public Enum ImageAlignHorzEnum
        Left = 0
        Center = 1
    End Enum

    Public Enum ImageAlignVertEnum
        Top = 0
        Center = 1
    End Enum

    ''' <summary>
    ''' A length given as text: a number with a unit ("3mm", "0.6cm", "0.5in", "10pt", "5px"), or
    ''' a plain number, read in the document's DefaultUnit.
    ''' </summary>
    Public Class UnitBase
        ''' <summary>Marks the value as the document's default one; kept as set.</summary>
        Public Property DefaultType As Boolean
        Public Property UnitValue As String = "0"

        ''' <summary>Hundredths of an inch per one of the unit.</summary>
        Friend Shared Function Factor(ByVal unit As UnitTypeEnum) As Double
            Select Case unit
                Case UnitTypeEnum.Inch : Return 100
                Case UnitTypeEnum.Mm : Return 100 / 25.4
                Case UnitTypeEnum.Pixel : Return 100 / 96
                Case Else : Return 1
            End Select
        End Function

        Friend Function Hundredths(ByVal defaultUnit As UnitTypeEnum) As Double
            Return Hundredths(UnitValue, defaultUnit)
        End Function

        Friend Shared Function Hundredths(ByVal text As String, ByVal defaultUnit As UnitTypeEnum) As Double
            Dim s As String = LCase(Trim("" & text))
            Dim i As Integer = s.Length
            While i > 0 AndAlso Char.IsLetter(s(i - 1))
                i -= 1
            End While
            Dim num As String = s.Substring(0, i).Trim()
            Dim v As Double
            If Not Double.TryParse(num, NumberStyles.Float, CultureInfo.InvariantCulture, v) Then
                Double.TryParse(num, NumberStyles.Float, CultureInfo.CurrentCulture, v)
            End If
            Select Case s.Substring(i)
                Case "in" : Return v * 100
                Case "mm" : Return v * 100 / 25.4
                Case "cm" : Return v * 1000 / 25.4
                Case "pt" : Return v * 100 / 72
                Case "px" : Return v * 100 / 96
                Case Else : Return v * Factor(defaultUnit)
            End Select
        End Function
    End Class

    Public Class Unit
        Inherits UnitBase

        Public Shared Widening Operator CType(ByVal text As String) As Unit
            Return New Unit With {.UnitValue = text}
        End Operator

        Public Shared Widening Operator CType(ByVal value As Double) As Unit
            Return New Unit With {.UnitValue = value.ToString(CultureInfo.InvariantCulture)}
        End Operator
    End Class

    Public Class UnitRectangle
        Public Property LeftUnit As Unit
    End Class

    ''' <summary>A line's width in points.</summary>
    Public Class LineDef
        Public Property WidthPt As Double = 1
    End Class

    Public Class BordersDef
        ''' <summary>The line drawn on all four sides; Nothing draws none.</summary>
        Public Property All As LineDef
    End Class

    ''' <summary>How an image sits in its box: scaled to fit keeping its shape (BestFit), or
    ''' stretched across or down, else at its own size; then aligned.</summary>
    Public Class ImageAlignDef
        Public Property BestFit As Boolean
        Public Property StretchHorz As Boolean
        Public Property StretchVert As Boolean
        Public Property AlignHorz As ImageAlignHorzEnum
        Public Property AlignVert As ImageAlignVertEnum

        ''' <summary>The image's own size in hundredths of an inch (96 dots an inch where it
        ''' gives none).</summary>
        Friend Shared Function NaturalSize(ByVal img As Image) As SizeF
            Dim dx As Single = If(img.HorizontalResolution > 0, img.HorizontalResolution, 96)
            Dim dy As Single = If(img.VerticalResolution > 0, img.VerticalResolution, 96)
            Return New SizeF(img.Width / dx * 100, img.Height / dy * 100)
        End Function

        Friend Function Place(ByVal img As Image, ByVal box As RectangleF) As RectangleF
            Dim w As Double = NaturalSize(img).Width, h As Double = NaturalSize(img).Height
            If BestFit Then
                Dim k As Double = Math.Min(box.Width / w, box.Height / h)
                w *= k : h *= k
            Else
                If StretchHorz Then w = box.Width
                If StretchVert Then h = box.Height
            End If
            Dim x As Double = box.X, y As Double = box.Y
            If AlignHorz = ImageAlignHorzEnum.Center Then x += (box.Width - w) / 2
            If AlignVert = ImageAlignVertEnum.Center Then y += (box.Height - h) / 2
            Return New RectangleF(CSng(x), CSng(y), CSng(w), CSng(h))
        End Function
    End Class

    ''' <summary>
    ''' Font, colours, lines and alignment of what is rendered. A setting left alone is taken from
    ''' the enclosing style (a table cell's from its body and table), else the default.
    ''' </summary>
    Public Class C1DocStyle
        Private _font As Font
        Private _wordWrap As Boolean?
        Private _backColor As Color = Color.Empty
        Private _borders As BordersDef
        Private _padding As UnitRectangle
        Private _shapeLine As LineDef
        Private _textAngle As Double?
        Private _alignHorz As AlignHorzEnum?
        Private _alignVert As AlignVertEnum?
        Private _imageAlign As ImageAlignDef
        Friend TextColor As Color = Color.Black
        Friend ReadOnly Document As C1PrintDocument

        Public Sub New(ByVal doc As C1PrintDocument)
            Document = doc
        End Sub

        Public Property Font As Font
            Get
                Return If(_font, New Font("Arial", 10))
            End Get
            Set(ByVal value As Font)
                _font = value
            End Set
        End Property

        Public Property WordWrap As Boolean
            Get
                Return If(_wordWrap, True)
            End Get
            Set(ByVal value As Boolean)
                _wordWrap = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(ByVal value As Color)
                _backColor = value
            End Set
        End Property

        Public ReadOnly Property Borders As BordersDef
            Get
                If _borders Is Nothing Then _borders = New BordersDef
                Return _borders
            End Get
        End Property

        ''' <summary>Space inside the borders; only its left side is set by the program.</summary>
        Public Property Padding As UnitRectangle
            Get
                If _padding Is Nothing Then _padding = New UnitRectangle
                Return _padding
            End Get
            Set(ByVal value As UnitRectangle)
                _padding = value
            End Set
        End Property

        ''' <summary>The outline of rectangles, ellipses and lines.</summary>
        Public ReadOnly Property ShapeLine As LineDef
            Get
                If _shapeLine Is Nothing Then _shapeLine = New LineDef
                Return _shapeLine
            End Get
        End Property

        ''' <summary>Degrees, counter-clockwise; 90 writes upwards from the box's bottom.</summary>
        Public Property TextAngle As Double
            Get
                Return If(_textAngle, 0)
            End Get
            Set(ByVal value As Double)
                _textAngle = value
            End Set
        End Property

        Public Property TextAlignHorz As AlignHorzEnum
            Get
                Return If(_alignHorz, AlignHorzEnum.Left)
            End Get
            Set(ByVal value As AlignHorzEnum)
                _alignHorz = value
            End Set
        End Property

        Public Property TextAlignVert As AlignVertEnum
            Get
                Return If(_alignVert, AlignVertEnum.Top)
            End Get
            Set(ByVal value As AlignVertEnum)
                _alignVert = value
            End Set
        End Property

        Public ReadOnly Property ImageAlign As ImageAlignDef
            Get
                If _imageAlign Is Nothing Then _imageAlign = New ImageAlignDef
                Return _imageAlign
            End Get
        End Property

        ''' <summary>A copy with each setting left alone here taken from outer.</summary>
        Friend Function Over(ByVal outer As C1DocStyle) As C1DocStyle
            Dim s As C1DocStyle = CType(MemberwiseClone(), C1DocStyle)
            If outer Is Nothing Then Return s
            If s._font Is Nothing Then s._font = outer._font
            If Not s._wordWrap.HasValue Then s._wordWrap = outer._wordWrap
            If s._backColor.IsEmpty Then s._backColor = outer._backColor
            If s._borders Is Nothing Then s._borders = outer._borders
            If s._padding Is Nothing Then s._padding = outer._padding
            If s._shapeLine Is Nothing Then s._shapeLine = outer._shapeLine
            If Not s._textAngle.HasValue Then s._textAngle = outer._textAngle
            If Not s._alignHorz.HasValue Then s._alignHorz = outer._alignHorz
            If Not s._alignVert.HasValue Then s._alignVert = outer._alignVert
            If s._imageAlign Is Nothing Then s._imageAlign = outer._imageAlign
            Return s
        End Function

        ''' <summary>The font sized in hundredths of an inch, the unit pages are drawn in; a pixel
        ''' is a ninety-sixth of an inch as in the document's Pixel unit.</summary>
        Friend Function PrintFont() As Font
            Dim f As Font = Font
            Dim pt As Single = If(f.Unit = GraphicsUnit.Pixel, f.Size * 72 / 96, f.SizeInPoints)
            Return New Font(f.FontFamily, pt * 100 / 72, f.Style, GraphicsUnit.World)
        End Function

        Friend Function Format() As StringFormat
            Dim sf As New StringFormat()
            If TextAlignHorz = AlignHorzEnum.Center Then sf.Alignment = StringAlignment.Center
            If TextAlignVert = AlignVertEnum.Center Then sf.LineAlignment = StringAlignment.Center
            If Not WordWrap Then sf.FormatFlags = StringFormatFlags.NoWrap
            Return sf
        End Function

        Friend Function LinePen() As Pen
            Return New Pen(Color.Black, CSng(ShapeLine.WidthPt * 100 / 72))
        End Function

        Friend Function PaddingLeft() As Double
            If _padding Is Nothing OrElse _padding.LeftUnit Is Nothing Then Return 0
            Return _padding.LeftUnit.Hundredths(If(Document Is Nothing, UnitTypeEnum.Renderer, Document.DefaultUnit))
        End Function
    End Class

End Namespace

Imports System.Reflection

''' <summary>
''' What the tests do as a user would: raise a control's event, type into a box, answer a dialog,
''' click a grid cell, and read what a print document drew or the database holds.
''' </summary>
Module ScreenDriver
    Private Const Anything As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>Raises one of a control's events through its On... method, e.g. "OnLostFocus".</summary>
    Public Sub Raise(ByVal c As Control, ByVal sOnEvent As String, ByVal e As EventArgs)
        c.GetType().GetMethod(sOnEvent, Anything, Nothing, New Type() {e.GetType()}, Nothing).Invoke(c, New Object() {e})
    End Sub

    ''' <summary>Presses and releases the mouse on a grid cell, then clicks it.</summary>
    Public Sub ClickCell(ByVal g As FlexCell.Grid, ByVal iRow As Integer, ByVal iCol As Integer)
        Dim r As Drawing.Rectangle = CType(GetType(FlexCell.Grid).GetMethod("CellRectangle", Anything).Invoke(g, New Object() {iRow, iCol}), Drawing.Rectangle)
        Dim m As New MouseEventArgs(MouseButtons.Left, 1, r.X + 2, r.Y + 2, 0)
        Raise(g, "OnMouseDown", m)
        Raise(g, "OnMouseUp", m)
        Raise(g, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>The texts a print document drew: its pages keep each drawing step, and a step
    ''' that draws text holds it.</summary>
    Public Function RenderedText(ByVal cpd As C1.C1PrintDocument.C1PrintDocument) As String
        Dim s As New Text.StringBuilder
        For Each p As Object In CType(GetType(C1.C1PrintDocument.C1PrintDocument).GetField("_pages", Anything).GetValue(cpd), IEnumerable)
            For Each a As [Delegate] In CType(p.GetType().GetField("Items", Anything).GetValue(p), IEnumerable)
                If a.Target Is Nothing Then Continue For
                For Each f As FieldInfo In a.Target.GetType().GetFields(Anything)
                    If f.FieldType Is GetType(String) Then s.AppendLine(CStr(f.GetValue(a.Target)))
                Next
            Next
        Next
        Return s.ToString
    End Function

    ''' <summary>Types into a box as a user does: it gets the focus, takes the text and loses the focus.</summary>
    Public Sub TypeInto(ByVal c As Control, ByVal sText As String)
        Raise(c, "OnGotFocus", EventArgs.Empty)
        c.Text = sText
        Raise(c, "OnLostFocus", EventArgs.Empty)
    End Sub

    ''' <summary>Answers the next modal dialog of type T (named sTypeName, if given: "MessageBoxForm"
    ''' is a message box), once it shows, as the user would.</summary>
    Public Sub Answer(Of T As Form)(ByVal act As Action(Of T), Optional ByVal sTypeName As String = Nothing)
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms
                                     If TypeOf f Is T AndAlso f.Visible AndAlso (sTypeName Is Nothing OrElse f.GetType.Name = sTypeName) Then
                                         tmr.Stop()
                                         act(CType(f, T))
                                         Exit For
                                     End If
                                 Next
                             End Sub
        tmr.Start()
    End Sub

    Public Sub run_sql(ByVal sSQL As String, ByVal ParamArray aValues() As Object)
        Dim w As New WDABase
        w.OpenConnection()
        w.SQL = sSQL
        w.InitialiseCommand()
        For Each v As Object In aValues
            w.Command.Parameters.AddWithValue("?", v)
        Next
        w.Command.ExecuteNonQuery()
        w.Dispose()
    End Sub

    Public Function read_sql(ByVal sSQL As String) As DataTable
        Dim w As New WDABase
        Dim dt As New DataTable
        w.SQL = sSQL
        w.FillDataTable(dt)
        w.Dispose()
        Return dt
    End Function
End Module

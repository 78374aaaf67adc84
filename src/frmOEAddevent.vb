''' <summary>
''' Lists the events; a click on a row picks it or lets it go again (its column 1 turns Gold).
''' "Add" sets bSome when any row is picked; the caller reads the Gold rows of grdEvents: column 0
''' the event's ID, 1 its start date, 2 its end date, 3 its title, 4 its cost. It ends by its
''' DialogResult, which hides it and keeps the grid readable.
''' </summary>
Public Class frmOEAddevent
    Public sWho As String
    Public bSome As Boolean

    Public Sub setup()
        Dim w As New WDABase
        Dim dt As New DataTable
        Me.Text = "Add events for " & sWho
        bSome = False
        w.OpenConnection()
        w.SQL = "Select [ID],[Startdate],[Enddate],[Title],[Cost] from [Events] order by [ID]"
        w.FillDataTable(dt)
        w.Dispose()
        With grdEvents
            .Rows = 1
            .Cols = 5
            .Column(0).Width = 0
            .Column(1).Width = 75
            .Column(2).Width = 75
            .Column(3).Width = 250
            .Column(4).Width = 60
            .Cell(0, 1).Text = "Start"
            .Cell(0, 2).Text = "End"
            .Cell(0, 3).Text = "Event"
            .Cell(0, 4).Text = "Cost"
            For Each r As DataRow In dt.Rows
                .Rows = .Rows + 1
                For c As Integer = 0 To 4
                    .Cell(.Rows - 1, c).Text = r(c).ToString
                Next
            Next
        End With
        dt.Dispose()
    End Sub

    Private Sub grdEvents_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles grdEvents.Click
        Dim r As Integer = grdEvents.MouseRow
        If r > 0 Then
            If grdEvents.Cell(r, 1).BackColor = Color.Gold Then
                grdEvents.Cell(r, 1).BackColor = Color.White
            Else
                grdEvents.Cell(r, 1).BackColor = Color.Gold
            End If
        End If
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        For r As Integer = 1 To grdEvents.Rows - 1
            If grdEvents.Cell(r, 1).BackColor = Color.Gold Then bSome = True
        Next
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        bSome = False
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class

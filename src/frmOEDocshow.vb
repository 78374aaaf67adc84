''' <summary>
''' Shows the stored document named sName, its text as kept in [Contents] of [Documents]; iNum, the
''' number of pages it prints on, goes in the caption.
''' </summary>
Public Class frmOEDocshow
    Public sName As String
    Public iNum As Integer

    Public Sub setup()
        Dim w As New WDABase
        Dim dt As New DataTable
        Me.Text = sName & " (" & iNum & IIf(iNum = 1, " page)", " pages)")
        w.OpenConnection()
        w.SQL = "Select [Contents] from [Documents] where [Title] = ?"
        w.InitialiseCommand()
        w.Command.Parameters.AddWithValue("?", sName)
        w.FillDataTable(dt)
        w.Dispose()
        rtbDoc.Clear()
        If dt.Rows.Count > 0 Then rtbDoc.Rtf = "" & dt.Rows(0).Item(0)
        dt.Dispose()
    End Sub
End Class

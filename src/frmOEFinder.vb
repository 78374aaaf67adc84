''' <summary>
''' The main window's Search screen: lists the students and staff whose names hold the typed
''' text, and the events whose titles hold it.
''' </summary>
Public Class frmOEFinder

    Private Sub cmdFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        lstFound.Items.Clear()
        If Trim(txtFind.Text) = "" Then Exit Sub
        find_in("Student", "Select [Family name] & ', ' & [First names] from [Students] where [Family name] & ' ' & [First names] like ? order by [Family name], [First names]")
        find_in("Staff", "Select [Family name] & ', ' & [First names] from [Staff] where [Family name] & ' ' & [First names] like ? order by [Family name], [First names]")
        find_in("Event", "Select [Title] from [Events] where [Title] like ? order by [Title]")
    End Sub

    Private Sub find_in(ByVal sKind As String, ByVal sSQL As String)
        Dim oAdp As New WDABase
        Dim dtData As New DataTable
        oAdp.SQL = sSQL
        oAdp.InitialiseCommand()
        oAdp.Command.Parameters.AddWithValue("?", "%" & Trim(txtFind.Text) & "%")
        oAdp.FillDataTable(dtData)
        For Each oRow As DataRow In dtData.Rows
            lstFound.Items.Add(New ListViewItem(New String() {sKind, "" & oRow(0).ToString}))
        Next
        dtData.Dispose()
        oAdp.Dispose()
    End Sub
End Class

''' <summary>
''' Picks the documents an event shows. sDocselected comes in and goes back as codes between pipes,
''' "|01.0|06.0|" ("" shows all); Cancel gives back "Cancel". The caller keeps one instance and does
''' not call a setup, so the ticks are set each time the form is shown.
''' </summary>
Public Class frmOEDocselect
    Public sDocselected, sRisklevel, sEventtitle As String
    Public lEventid As Long

    Private Sub frmOEDocselect_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        lblEvent.Text = sEventtitle & "   (" & sRisklevel & ")"
        For i As Integer = 0 To clbDocs.Items.Count - 1
            clbDocs.SetItemChecked(i, sDocselected = "" Or InStr(sDocselected, "|" & sLeft(clbDocs.Items(i), 4) & "|") > 0)
        Next
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        sDocselected = "|"
        For Each s As String In clbDocs.CheckedItems
            sDocselected = sDocselected & sLeft(s, 4) & "|"
        Next
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        sDocselected = "Cancel"
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class

''' <summary>
''' Edits a pick list held as one pipe-terminated string, e.g. "Teacher|Parent|". Save stores the
''' edited list under the default named by sPurpose and leaves it in sList; Cancel leaves both as
''' they were. It ends by its DialogResult, which hides it and keeps sList readable.
''' </summary>
Public Class frmOEPopup
    Public sList, sPurpose As String

    Public Sub setup()
        Me.Text = "Update " & sPurpose
        txtItem.Text = ""
        lstItems.Items.Clear()
        ' A last entry without its closing pipe is kept too; only the empty tail is dropped.
        For Each s As String In Split("" & sList, "|")
            If s <> "" Then lstItems.Items.Add(s)
        Next
    End Sub

    Private Sub lstItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstItems.SelectedIndexChanged
        If lstItems.SelectedIndex > -1 Then txtItem.Text = lstItems.SelectedItem.ToString
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' A pipe would split the entry in two, so it is taken out.
        Dim s As String = Replace(txtItem.Text, "|", "")
        If s <> "" Then lstItems.Items.Add(s)
        txtItem.Text = ""
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If lstItems.SelectedIndex > -1 Then lstItems.Items.RemoveAt(lstItems.SelectedIndex)
        txtItem.Text = ""
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        sList = ""
        For Each s As String In lstItems.Items
            sList = sList & s & "|"
        Next
        save_default(sPurpose, sList)
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class

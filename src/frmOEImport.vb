Public Class frmOEImport

    ''' <summary>
    ''' Read by the caller after the dialog: 0 cancel, 1 new students only, 2 add and update. Ending
    ''' by its DialogResult hides it (Hide would leave the caller's screen disabled under Mono) and
    ''' keeps the instance so it stays readable.
    ''' </summary>
    Public iWhich As Integer
    Private Sub cmdUpdatetoo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdatetoo.Click
        iWhich = 2
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdNewonly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewonly.Click
        iWhich = 1
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNone.Click
        iWhich = 0
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class

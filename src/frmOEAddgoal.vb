''' <summary>
''' Opened on a student's goal or benchmark (sText, bBenchmark says which). The user deletes it
''' (bDelete), adds a new goal with up to three benchmarks (txtNewgoal, txtNewbenchmark1-3), or adds
''' a benchmark to this goal (txtNewbenchmark); Cancel sets bCancelled. It ends by its
''' DialogResult, which hides it and keeps its answer readable.
''' </summary>
Public Class frmOEAddgoal
    Public sText As String
    Public bBenchmark, bDelete, bCancelled As Boolean

    Public Sub setup()
        If bBenchmark Then
            lblText.Text = "Benchmark : " & sText
            cmdDelete.Text = "Delete this benchmark"
        Else
            lblText.Text = "Goal : " & sText
            cmdDelete.Text = "Delete this goal and its benchmarks"
        End If
        bDelete = False
        bCancelled = False
        For Each t As TextBox In New TextBox() {txtNewgoal, txtNewbenchmark1, txtNewbenchmark2, txtNewbenchmark3, txtNewbenchmark}
            t.Text = ""
        Next
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        bDelete = True
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        bCancelled = True
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class

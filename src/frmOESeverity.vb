''' <summary>
''' Help for the incident's severity ranks, the ones cmbISeverity offers.
''' </summary>
Public Class frmOESeverity

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class

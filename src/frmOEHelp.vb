''' <summary>
''' Offers help routes: one label opens the manual through frmOEMain.get_manual, and another fills
''' the shared frmOESendemail form with a support address and a subject naming sSitename, then shows
''' it modally.
''' </summary>
Public Class frmOEHelp

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        frmOEMain.get_manual()
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        ' All fields are set before ShowDialog so the email form opens already addressed.
        frmOESendemail.bFrommeeting = False
        frmOESendemail.cmbMailto.Text = "support@helpdesk.example"
        frmOESendemail.txtSubject.Text = "Request for help from " + sSitename
        frmOESendemail.ShowDialog()
        frmOESendemail.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
      Me.Close()
    End Sub
End Class

Public Class frmOEError

    ''' <summary>
    ''' Shown by show_Error with the routine in lblModule and the message in lblError. OK hides the
    ''' default instance so the next error can use it again.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Hide()
    End Sub
End Class

''' <summary>
''' Edits one numbered web link: iWhich, set by the caller, picks the default key "Weblink N", under
''' which title and URL are saved joined by "~".
''' </summary>
Public Class frmOEOwnweblink
    Public iWhich As Integer
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Both fields empty saves just "~", clearing the link; exactly one empty is rejected,
        ' leaving the dialog open.
        If txtTitle.Text = "" And txtURL.Text = "" Then
            Dim ssum As String = txtTitle.Text + "~" + txtURL.Text
            save_default("Weblink " + iWhich.ToString, ssum)
            Me.Close()
        ElseIf txtTitle.Text = "" Or txtURL.Text = "" Then
            MsgBox("Incomplete entries")
        Else
            Dim ssum As String = txtTitle.Text + "~" + txtURL.Text
            save_default("Weblink " + iWhich.ToString, ssum)
            Me.Close()
        End If


    End Sub
End Class

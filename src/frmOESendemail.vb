''' <summary>
''' Writes an email and sends it through the mail server that the program's configuration file
''' names (system.net/mailSettings), then records it in [Emails] for the utilities screen.
''' </summary>
Public Class frmOESendemail

    ''' <summary>
    ''' Set by the caller: True when the email arranges a meeting of the user's, so it goes from the
    ''' user's own address; otherwise from the school's.
    ''' </summary>
    Public bFrommeeting As Boolean

    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        Dim sFrom As String
        If bFrommeeting And sUseremail <> "" Then
            sFrom = sUseremail
        Else
            sFrom = get_default("School email address")
        End If
        Try
            Dim oMessage As New System.Net.Mail.MailMessage
            oMessage.From = New System.Net.Mail.MailAddress(sFrom)
            oMessage.Subject = txtSubject.Text
            oMessage.Body = txtMessage.Text
            add_addresses(oMessage.To, cmbMailto.Text)
            add_addresses(oMessage.Bcc, txtBcc.Text)
            Dim oSmtp As New System.Net.Mail.SmtpClient
            oSmtp.Send(oMessage)
            oMessage.Dispose()
        Catch ex As Exception
            MsgBox("The email could not be sent : " & ex.Message)
            Exit Sub
        End Try

        sEmail(0) = Format(Now, "yyyy-MM-dd HH:mm:ss")
        sEmail(1) = sFrom
        sEmail(2) = cmbMailto.Text
        sEmail(3) = txtSubject.Text
        sEmail(4) = txtMessage.Text
        sEmail(5) = ""
        Dim oAdp As New WDABase
        oAdp.save_email()
        oAdp.Dispose()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds each address of a list as the callers build them, "a@x;b@y;" (a staff member's cell may
    ''' itself hold "school;home"), leaving out the empty entries.
    ''' </summary>
    Private Sub add_addresses(ByVal oList As System.Net.Mail.MailAddressCollection, ByVal sList As String)
        For Each sAddress As String In Split(sList, ";")
            If Trim(sAddress) <> "" Then oList.Add(Trim(sAddress))
        Next
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class

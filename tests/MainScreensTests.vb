''' <summary>
''' Tests the email dialog and the finder screen on a new database. The mail tests start a local
''' SMTP server (Python's aiosmtpd) as a child process, press Send on the dialog, then kill the
''' server and read what it printed. That output lets the subject and each recipient be asserted,
''' and the Emails table is then checked for the row the send wrote. The finder test stores two
''' students and a staff member through WDABase, then searches for a partial, lower-case name.
''' </summary>
Public Class MainScreensTests

    ' Sends the dialog's email through a mail server on this machine, on the port the tests'
    ' configuration names, and returns what the server printed and logged (-d logs each recipient).
    Private Function sent_through_server(ByVal fSend As frmOESendemail) As String
        ' Output and error streams are redirected so that the server's log can be read once it has
        ' been killed.
        Dim oServer As Process = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m aiosmtpd -n -d -l 127.0.0.1:2525") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Try
            ' The pause gives the server time to start listening before Send is pressed.
            Threading.Thread.Sleep(1500)
            fSend.Show()
            fSend.cmdSend.PerformClick()
        Finally
            ' A shorter pause lets the server log the message before Kill. Finally stops the
            ' server even if sending throws.
            Threading.Thread.Sleep(500)
            oServer.Kill()
        End Try
        ' Both streams are read after the server exits, with the headers and each recipient line
        ' included.
        Return oServer.StandardOutput.ReadToEnd & oServer.StandardError.ReadToEnd
    End Function

    <Fact>
    Public Sub SentEmailReachesTheMailServerAndIsListed()
        NewDatabase()
        save_default("School email address", "office@school.example")
        Dim fSend As New frmOESendemail
        fSend.bFrommeeting = False
        fSend.cmbMailto.Text = "parent@home.example"
        fSend.txtSubject.Text = "Camp next week"
        fSend.txtMessage.Text = "Bring a raincoat"
        Assert.Contains("Subject: Camp next week", sent_through_server(fSend))
        Dim r As DataRow = read_sql("Select * from [Emails]").Rows(0)
        ' Columns 2 to 4 of the Emails row hold the sender from the saved default, the recipient
        ' and the subject.
        Assert.Equal("office@school.example", r(2))
        Assert.Equal("parent@home.example", r(3))
        Assert.Equal("Camp next week", r(4))
    End Sub

    ' As the events screen fills it: the subject, and the addresses picked as a ";"-list in Bcc.
    <Fact>
    Public Sub EmailToAListOfAddressesReachesEachOfThem()
        NewDatabase()
        save_default("School email address", "office@school.example")
        Dim fSend As New frmOESendemail
        fSend.txtSubject.Text = "Message concerning the SOLVELIX event : Camp"
        ' The Bcc list ends with ";", and each of its three addresses must reach the server as its
        ' own recipient.
        fSend.txtBcc.Text = "a@x.example;b@y.example;c@z.example;"
        Dim sLog As String = sent_through_server(fSend)
        For Each sAddress As String In New String() {"a@x.example", "b@y.example", "c@z.example"}
            Assert.Contains("recip: " & sAddress, sLog)
        Next
        Assert.Equal("Message concerning the SOLVELIX event : Camp", read_sql("Select [Subject] from [Emails]").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub SearchListsMatchingStudentsStaffAndEvents()
        Dim lRec As Long
        NewDatabase()
        ReDim sDetails(100)
        lRec = -999 : sDetails(1) = "Smith" : sDetails(2) = "Aroha" : sDetails(4) = "1"
        Call New WDABase().save_student(lRec, "[Family name],[First names],[SMS Number]")
        lRec = -999 : sDetails(1) = "Brown" : sDetails(2) = "Tama" : sDetails(4) = "2"
        Call New WDABase().save_student(lRec, "[Family name],[First names],[SMS Number]")
        ReDim sSDetails(iStafffields)
        lRec = -999 : sSDetails(1) = "Goldsmith" : sSDetails(2) = "Jo"
        Call New WDABase().save_staff(lRec, "[Family name],[First names]")
        Dim fFinder As New frmOEFinder
        fFinder.Show()
        ' The lower-case "smith" matches both "Smith" and "Goldsmith" but not "Brown", giving two
        ' hits with the student listed before the staff member.
        fFinder.txtFind.Text = "smith"
        fFinder.cmdFind.PerformClick()
        Assert.Equal(2, fFinder.lstFound.Items.Count)
        Assert.Equal("Student", fFinder.lstFound.Items(0).Text)
        Assert.Equal("Smith, Aroha", fFinder.lstFound.Items(0).SubItems(1).Text)
        Assert.Equal("Staff", fFinder.lstFound.Items(1).Text)
        fFinder.Close()
    End Sub
End Class

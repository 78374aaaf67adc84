''' <summary>
''' Shows fourteen link buttons beside a web browser control; clicking a button loads that slot's
''' stored address into the browser. On load, and again after each edit, display_buttons reads the
''' settings "Weblink 1" to "Weblink 14" through get_default. It falls back to built-in captions and
''' addresses for slots 1 to 8 and to blank "Your button" slots for 9 to 14, then records each
''' slot's address in sLinks and its caption in sTitles. A click on a link button resets every
''' button's colours with clear_buttons, highlights the clicked one and passes its address to
''' show_link. Edit buttons hand the slot number, caption and address to the frmOEOwnweblink dialog
''' and rebuild the buttons once it closes; character 21 of sRights decides whether the edit buttons
''' and the empty custom slots appear.
''' </summary>
Public Class frmOEWeblinks

    ''' <summary>
    ''' Address for each slot, indexed 1 to 14 to match the button numbers, so index 0 is never
    ''' used; rewritten by display_buttons and read by the click handlers and by change.
    ''' </summary>
    Dim sLinks(14) As String
    ''' <summary>
    ''' Caption for each slot, with the same 1-to-14 indexing; copied from the buttons' Text at the
    ''' end of display_buttons and read only by change to prefill the edit dialog.
    ''' </summary>
    Dim sTitles(14) As String

    Private Sub cmdWeb1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWeb1.Click
        ' Every click first resets all fourteen buttons, so only the last button clicked carries
        ' the highlight; swapping this call with the colour lines below would wipe the colour just
        ' applied.
        clear_buttons()
        ' The selected button is opaque (alpha 255) with red 0, green 105 and blue 255, and has
        ' white text; all fourteen handlers repeat this pair, so changing it means changing every
        ' handler.
        cmdWeb1.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdWeb1.ForeColor = Color.White

        ' Buttons 1 to 8 navigate only when sLinks(1) to sLinks(8) hold an absolute address; an
        ' empty or relative string leaves the browser on the page it already shows.
        show_link(sLinks(1))
    End Sub

    Private Sub cmdWeb2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWeb2.Click
        clear_buttons()
        cmdWeb2.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdWeb2.ForeColor = Color.White
        show_link(sLinks(2))
    End Sub

    Private Sub cmdWeb3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWeb3.Click
        clear_buttons()
        cmdWeb3.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdWeb3.ForeColor = Color.White
        show_link(sLinks(3))
    End Sub

    Private Sub cmdWeb4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWeb4.Click
        clear_buttons()
        cmdWeb4.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdWeb4.ForeColor = Color.White
        show_link(sLinks(4))
    End Sub

    Private Sub cmdWeb5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWeb5.Click
        clear_buttons()
        cmdWeb5.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdWeb5.ForeColor = Color.White
        show_link(sLinks(5))
    End Sub

    Private Sub cmdWeb6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWeb6.Click
        clear_buttons()
        cmdWeb6.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdWeb6.ForeColor = Color.White
        show_link(sLinks(6))
    End Sub

    Private Sub cmdWeb7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWeb7.Click
        clear_buttons()
        cmdWeb7.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdWeb7.ForeColor = Color.White
        show_link(sLinks(7))
    End Sub

    Private Sub cmdWeb8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWeb8.Click
        clear_buttons()
        cmdWeb8.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdWeb8.ForeColor = Color.White
        show_link(sLinks(8))
    End Sub

    Private Sub show_link(ByVal sLink As String)
        Dim uLink As System.Uri = Nothing
        If System.Uri.TryCreate(sLink, UriKind.Absolute, uLink) Then
            WebBrowser1.Url = uLink
        End If
    End Sub

    Private Sub cmdWeb9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWeb9.Click
        clear_buttons()
        cmdWeb9.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdWeb9.ForeColor = Color.White
        ' For the custom slots 9 to 14, the button is still highlighted when its address is empty,
        ' even though the browser page does not change.
        If sLinks(9) <> "" Then
            show_link(sLinks(9))
        End If
    End Sub

    Private Sub cmdWeb10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWeb10.Click
        clear_buttons()
        cmdWeb10.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdWeb10.ForeColor = Color.White
        If sLinks(10) <> "" Then
            show_link(sLinks(10))
        End If
    End Sub

    Private Sub cmdWeb11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWeb11.Click
        clear_buttons()
        cmdWeb11.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdWeb11.ForeColor = Color.White
        If sLinks(11) <> "" Then
            show_link(sLinks(11))
        End If
    End Sub

    Private Sub cmdWeb12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWeb12.Click
        clear_buttons()
        cmdWeb12.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdWeb12.ForeColor = Color.White
        If sLinks(12) <> "" Then
            show_link(sLinks(12))
        End If
    End Sub

    Private Sub cmdWeb13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWeb13.Click
        clear_buttons()
        cmdWeb13.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdWeb13.ForeColor = Color.White
        If sLinks(13) <> "" Then
            show_link(sLinks(13))
        End If
    End Sub

    Private Sub cmdWeb14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWeb14.Click
        clear_buttons()
        cmdWeb14.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdWeb14.ForeColor = Color.White
        If sLinks(14) <> "" Then
            show_link(sLinks(14))
        End If
    End Sub
    ''' <summary>
    ''' Restores lButtonColour and lbuttonfore on all fourteen buttons, whichever one was
    ''' highlighted, so callers need not track the current selection; a button left out of this list
    ''' would keep its highlight after another is clicked.
    ''' </summary>
    Private Sub clear_buttons()
        cmdWeb1.BackColor = lButtonColour
        cmdWeb1.ForeColor = lbuttonfore
        cmdWeb2.BackColor = lButtonColour
        cmdWeb2.ForeColor = lbuttonfore
        cmdWeb3.BackColor = lButtonColour
        cmdWeb3.ForeColor = lbuttonfore
        cmdWeb4.BackColor = lButtonColour
        cmdWeb4.ForeColor = lbuttonfore
        cmdWeb5.BackColor = lButtonColour
        cmdWeb5.ForeColor = lbuttonfore
        cmdWeb6.BackColor = lButtonColour
        cmdWeb6.ForeColor = lbuttonfore
        cmdWeb7.BackColor = lButtonColour
        cmdWeb7.ForeColor = lbuttonfore
        cmdWeb8.BackColor = lButtonColour
        cmdWeb8.ForeColor = lbuttonfore
        cmdWeb9.BackColor = lButtonColour
        cmdWeb9.ForeColor = lbuttonfore
        cmdWeb10.BackColor = lButtonColour
        cmdWeb10.ForeColor = lbuttonfore
        cmdWeb11.BackColor = lButtonColour
        cmdWeb11.ForeColor = lbuttonfore
        cmdWeb12.BackColor = lButtonColour
        cmdWeb12.ForeColor = lbuttonfore
        cmdWeb13.BackColor = lButtonColour
        cmdWeb13.ForeColor = lbuttonfore
        cmdWeb14.BackColor = lButtonColour
        cmdWeb14.ForeColor = lbuttonfore
    End Sub

    Private Sub frmOEWeblinks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Buttons are built only here and in change, and nothing else in the class writes sLinks,
        ' so settings stored elsewhere appear only when one of these runs again.
        display_buttons()

    End Sub

    ''' <summary>
    ''' Can run repeatedly, because every pass overwrites each slot's caption and address; the
    ''' button colours and the browser page are never touched.
    ''' </summary>
    Private Sub display_buttons()
        Dim bEdit As Boolean
        ' Editing is allowed only when character 21 of sRights, counted from 1 as Mid does, is
        ' "1"; any other character leaves bEdit False, as does a string shorter than 21
        ' characters, for which Mid returns an empty string.
        If Mid(sRights, 21, 1) = "1" Then
            bEdit = True
        Else
            bEdit = False
        End If
        Dim sData As String
        Dim iCount As Integer
        ' Each pass handles one slot, keyed "Weblink 1" to "Weblink 14": an empty stored value
        ' gets the built-in defaults, and any other value is parsed as caption, tilde, address.
        For iCount = 1 To 14
            sData = get_default("Weblink " & iCount.ToString)
            If sData = "~" Then sData = ""   'Treat ~ the same as nothing (empty default fields are created as tildes)
            ' In this branch slots 1 to 8 get fixed captions and addresses and their Visible is
            ' not changed, while slots 9 to 14 become blank "Your button" entries.
            If sData = "" Then
                Select Case iCount
                    Case 1
                        cmdWeb1.Text = "MET Service Maps etc"
                        sLinks(1) = "http://www.metservice.co.nz/public/maps/rain-forecast-7-day.html"
                    Case 2
                        cmdWeb2.Text = "MET Service"
                        sLinks(2) = "http://www.metservice.co.nz/public/ruralWeather"
                    Case 3
                        cmdWeb3.Text = "MET VUW"
                        sLinks(3) = "http://www.metvuw.com/"
                    Case 4
                        cmdWeb4.Text = "NZ Transport Agency"
                        sLinks(4) = "http://www.nzta.govt.nz/"
                    Case 5
                        cmdWeb5.Text = "AA Road Watch"
                        sLinks(5) = "http://maps.aa.co.nz/traffic/roadwatch"
                    Case 6
                        cmdWeb6.Text = "Avalanche.net.nz"
                        sLinks(6) = "http://www.avalanche.net.nz/"
                    Case 7
                        cmdWeb7.Text = "Outdoors NZ"
                        sLinks(7) = "http://www.outdoorsnz.org.nz/cms_display.php"
                    Case 8
                        cmdWeb8.Text = "Ministry of Education"
                        sLinks(8) = "http://www.minedu.govt.nz/theMinistry/AboutUs/mediaCentreLanding/mediaReleaseIndex2009/SOLVELIXGuidelinesUpdated.aspx"
                    Case 9
                        cmdWeb9.Text = "Your button"
                        sLinks(9) = ""
                        ' Blank custom slots appear only for users with edit rights; a custom slot
                        ' that holds a stored value is shown to everyone by the branch below.
                        If bEdit = True Then
                            cmdWeb9.Visible = True
                        Else
                            cmdWeb9.Visible = False
                        End If
                    Case 10
                        cmdWeb10.Text = "Your button"
                        sLinks(10) = ""
                        If bEdit = True Then
                            cmdWeb10.Visible = True
                        Else
                            cmdWeb10.Visible = False
                        End If
                    Case 11
                        cmdWeb11.Text = "Your button"
                        sLinks(11) = ""
                        If bEdit = True Then
                            cmdWeb11.Visible = True
                        Else
                            cmdWeb11.Visible = False
                        End If
                    Case 12
                        cmdWeb12.Text = "Your button"
                        sLinks(12) = ""
                        If bEdit = True Then
                            cmdWeb12.Visible = True
                        Else
                            cmdWeb12.Visible = False
                        End If
                    Case 13
                        cmdWeb13.Text = "Your button"
                        sLinks(13) = ""
                        If bEdit = True Then
                            cmdWeb13.Visible = True
                        Else
                            cmdWeb13.Visible = False
                        End If
                    Case 14
                        cmdWeb14.Text = "Your button"
                        sLinks(14) = ""
                        If bEdit = True Then
                            cmdWeb14.Visible = True
                        Else
                            cmdWeb14.Visible = False
                        End If
                End Select
            Else
                Dim i As Integer
                i = InStr(sData, "~")
                Select Case iCount
                    Case 1
                        If i > 0 Then
                            cmdWeb1.Text = sLeft(sData, i - 1)
                            sLinks(1) = sRight(sData, Len(sData) - i)
                            cmdWeb1.Visible = True
                        Else
                            cmdWeb1.Text = "Your button"
                            sLinks(1) = ""
                            cmdWeb1.Visible = True
                        End If
                    Case 2
                        If i > 0 Then
                            cmdWeb2.Text = sLeft(sData, i - 1)
                            sLinks(2) = sRight(sData, Len(sData) - i)
                            cmdWeb2.Visible = True
                        Else
                            cmdWeb2.Text = "Your button"
                            sLinks(2) = ""
                            cmdWeb2.Visible = True
                        End If
                    Case 3
                        If i > 0 Then
                            cmdWeb3.Text = sLeft(sData, i - 1)
                            sLinks(3) = sRight(sData, Len(sData) - i)
                            cmdWeb3.Visible = True
                        Else
                            cmdWeb3.Text = "Your button"
                            sLinks(3) = ""
                            cmdWeb3.Visible = True
                        End If
                    Case 4
                        If i > 0 Then
                            cmdWeb4.Text = sLeft(sData, i - 1)
                            sLinks(4) = sRight(sData, Len(sData) - i)
                            cmdWeb4.Visible = True
                        Else
                            cmdWeb4.Text = "Your button"
                            sLinks(4) = ""
                            cmdWeb4.Visible = True
                        End If
                    Case 5
                        If i > 0 Then
                            cmdWeb5.Text = sLeft(sData, i - 1)
                            sLinks(5) = sRight(sData, Len(sData) - i)
                            cmdWeb5.Visible = True
                        Else
                            cmdWeb5.Text = "Your button"
                            sLinks(5) = ""
                            cmdWeb5.Visible = True
                        End If
                    Case 6
                        If i > 0 Then
                            cmdWeb6.Text = sLeft(sData, i - 1)
                            sLinks(6) = sRight(sData, Len(sData) - i)
                            cmdWeb6.Visible = True
                        Else
                            cmdWeb6.Text = "Your button"
                            sLinks(6) = ""
                            cmdWeb6.Visible = True
                        End If
                    Case 7
                        If i > 0 Then
                            cmdWeb7.Text = sLeft(sData, i - 1)
                            sLinks(7) = sRight(sData, Len(sData) - i)
                            cmdWeb7.Visible = True
                        Else
                            cmdWeb7.Text = "Your button"
                            sLinks(7) = ""
                            cmdWeb7.Visible = True
                        End If
                    Case 8
                        If i > 0 Then
                            cmdWeb8.Text = sLeft(sData, i - 1)
                            sLinks(8) = sRight(sData, Len(sData) - i)
                            cmdWeb8.Visible = True
                        Else
                            cmdWeb8.Text = "Your button"
                            sLinks(8) = ""
                            cmdWeb8.Visible = True
                        End If
                    Case 9
                        If i > 0 Then
                            cmdWeb9.Text = sLeft(sData, i - 1)
                            sLinks(9) = sRight(sData, Len(sData) - i)
                            cmdWeb9.Visible = True
                        Else
                            cmdWeb9.Text = "Your button"
                            sLinks(9) = ""
                            cmdWeb9.Visible = True
                        End If
                    Case 10
                        If i > 0 Then
                            cmdWeb10.Text = sLeft(sData, i - 1)
                            sLinks(10) = sRight(sData, Len(sData) - i)
                            cmdWeb10.Visible = True
                        Else
                            cmdWeb10.Text = "Your button"
                            sLinks(10) = ""
                            cmdWeb10.Visible = True
                        End If
                    Case 11
                        If i > 0 Then
                            cmdWeb11.Text = sLeft(sData, i - 1)
                            sLinks(11) = sRight(sData, Len(sData) - i)
                            cmdWeb11.Visible = True
                        Else
                            cmdWeb11.Text = "Your button"
                            sLinks(11) = ""
                            cmdWeb11.Visible = True
                        End If
                    Case 12
                        If i > 0 Then
                            cmdWeb12.Text = sLeft(sData, i - 1)
                            sLinks(12) = sRight(sData, Len(sData) - i)
                            cmdWeb12.Visible = True
                        Else
                            cmdWeb12.Text = "Your button"
                            sLinks(12) = ""
                            cmdWeb12.Visible = True
                        End If
                    Case 13
                        If i > 0 Then
                            cmdWeb13.Text = sLeft(sData, i - 1)
                            sLinks(13) = sRight(sData, Len(sData) - i)
                            cmdWeb13.Visible = True
                        Else
                            cmdWeb13.Text = "Your button"
                            sLinks(13) = ""
                            cmdWeb13.Visible = True
                        End If
                    Case 14
                        If i > 0 Then
                            cmdWeb14.Text = sLeft(sData, i - 1)
                            sLinks(14) = sRight(sData, Len(sData) - i)
                            cmdWeb14.Visible = True
                        Else
                            cmdWeb14.Text = "Your button"
                            sLinks(14) = ""
                            cmdWeb14.Visible = True
                        End If

                End Select

            End If

        Next

        ' Without edit rights all fourteen edit buttons are hidden; nothing here sets them
        ' visible, so with rights they keep whatever Visible value they already had.
        If bEdit = False Then
            For iCount = 1 To 14
                Select Case iCount
                    Case 1
                        cmdChange1.Visible = False
                    Case 2
                        cmdChange2.Visible = False
                    Case 3
                        cmdChange3.Visible = False
                    Case 4
                        cmdChange4.Visible = False
                    Case 5
                        cmdChange5.Visible = False
                    Case 6
                        cmdChange6.Visible = False
                    Case 7
                        cmdChange7.Visible = False
                    Case 8
                        cmdChange8.Visible = False
                    Case 9
                        cmdChange9.Visible = False
                    Case 10
                        cmdChange10.Visible = False
                    Case 11
                        cmdChange11.Visible = False
                    Case 12
                        cmdChange12.Visible = False
                    Case 13
                        cmdChange13.Visible = False
                    Case 14
                        cmdChange14.Visible = False

                End Select
            Next
        End If
        ' Captions are copied after the loop from the buttons themselves, so sTitles holds exactly
        ' what is displayed: the built-in names for default slots 1 to 8 and "Your button" for
        ' blank slots.
        For iCount = 1 To 14
            Select Case iCount
                Case 1
                    sTitles(1) = cmdWeb1.Text
                Case 2
                    sTitles(2) = cmdWeb2.Text
                Case 3
                    sTitles(3) = cmdWeb3.Text
                Case 4
                    sTitles(4) = cmdWeb4.Text
                Case 5
                    sTitles(5) = cmdWeb5.Text
                Case 6
                    sTitles(6) = cmdWeb6.Text
                Case 7
                    sTitles(7) = cmdWeb7.Text
                Case 8
                    sTitles(8) = cmdWeb8.Text
                Case 9
                    sTitles(9) = cmdWeb9.Text
                Case 10
                    sTitles(10) = cmdWeb10.Text
                Case 11
                    sTitles(11) = cmdWeb11.Text
                Case 12
                    sTitles(12) = cmdWeb12.Text
                Case 13
                    sTitles(13) = cmdWeb13.Text
                Case 14
                    sTitles(14) = cmdWeb14.Text
            End Select

        Next
    End Sub
    ''' <summary>
    ''' Assigning Width or Height inside this handler raises Resize again; on that nested pass the
    ''' values already match, so no further size change follows.
    ''' </summary>
    Private Sub frmOEWeblinks_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' A maximized window keeps its bounds, as on Windows; under Mono setting them would resize
        ' it back and forth without end.
        If Me.WindowState <> FormWindowState.Maximized Then
            ' In any state other than maximized, the form is pinned to the top-left corner at the
            ' size held in lMainsizex and lMainsizey, so a user's move or resize is undone
            ' straight away.
            Me.Left = 0
            Me.Top = 0
            Me.Width = lMainsizex
            Me.Height = lMainsizey
        End If
    End Sub

    ''' <summary>
    ''' Each edit button passes the number in its own name, so it edits the same slot as the cmdWeb
    ''' button with that number.
    ''' </summary>
    Private Sub cmdChange1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange1.Click
        change(1)
    End Sub

    Private Sub cmdChange2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange2.Click
        change(2)
    End Sub

    Private Sub cmdChange3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange3.Click
        change(3)
    End Sub

    Private Sub cmdChange4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange4.Click
        change(4)
    End Sub

    Private Sub cmdChange5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange5.Click
        change(5)
    End Sub

    Private Sub cmdChange6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange6.Click
        change(6)
    End Sub

    Private Sub cmdChange7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange7.Click
        change(7)
    End Sub

    Private Sub cmdChange8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange8.Click
        change(8)
    End Sub

    Private Sub cmdChange9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange9.Click
        change(9)
    End Sub

    Private Sub cmdChange10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange10.Click
        change(10)
    End Sub

    Private Sub cmdChange11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange11.Click
        change(11)
    End Sub

    Private Sub cmdChange12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange12.Click
        change(12)
    End Sub

    Private Sub cmdChange13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange13.Click
        change(13)
    End Sub

    Private Sub cmdChange14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange14.Click
        change(14)
    End Sub
    ''' <summary>
    ''' iWhich must be 1 to 14; 0 would read the unused slot, and anything above 14 or below 0
    ''' throws IndexOutOfRangeException.
    ''' </summary>
    Private Sub change(ByVal iWhich As Integer)
        ' The slot number and current values are set on the frmOEOwnweblink default instance
        ' before ShowDialog, so the dialog already holds them when it appears.
        frmOEOwnweblink.iWhich = iWhich
        ' For a slot never configured, the caption passed is "Your button" and the address is
        ' empty; default slots 1 to 8 pass their built-in caption and address.
        frmOEOwnweblink.txtTitle.Text = sTitles(iWhich)
        frmOEOwnweblink.txtURL.Text = sLinks(iWhich)
        frmOEOwnweblink.ShowDialog()
        ' ShowDialog blocks until the dialog closes, so this rebuild sees whatever is stored under
        ' "Weblink n" by then; it refreshes captions, sLinks and sTitles but leaves the highlight
        ' and browser page as they were.
        display_buttons()
    End Sub
End Class

' Handlers on the student form that save single fields, load the relationship lists, attach
' images, open email and set the consent boxes. The diet, medication and safety boxes share one
' pattern. GotFocus copies the text into sdatain, LostFocus compares against it, and a changed
' value goes into its sDetails slot before WDABase.save_student is called with lStudentrec and a
' bracketed column list. The three image boxes follow a matching pattern: they store a file path
' in a module variable and an sDetails slot, then save that one column. Saving depends on a
' non-blank family name; without it the handlers clear the box and warn instead.
Partial Public Class frmOEStudents
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Empty text skips the whole block, so clearing this box saves nothing. The sDetails(74) slot
    ''' is written before the family-name check, and the [SMS Number] column is saved along with
    ''' [HCPCopies].
    ''' </summary>
    Private Sub txtHCPCopies_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHCPCopies.LostFocus
        If txtHCPCopies.Text <> "" Then
            sDetails(74) = txtHCPCopies.Text
            If txtHCPCopies.Text <> sdatain Then ' update original
                If Trim(txtFamilyname.Text) <> "" Then
                    Dim w As WDABase = New WDABase
                    w.save_student(lStudentrec, "[HCPCopies],[SMS Number]")
                    w.Dispose()
                Else
                    MsgBox("No Family Name specified", 0)
                    txtHCPCopies.Text = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both update buttons. It hands the current relationship list to the popup
    ''' as a modal dialog, then rebuilds both combos.
    ''' </summary>
    Private Sub cmdUpdateRelat1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateRelat1.Click, cmdUpdateRelat2.Click
        frmOEPopup.sList = sRelats
        frmOEPopup.sPurpose = "Relationship"
        frmOEPopup.setup()
        frmOEPopup.ShowDialog()
        frmOEPopup.Close()
        frmOEPopup.Dispose()
        ' load_relationships reads the Relationship default afresh rather than reusing sRelats, so
        ' the combos show whatever that default holds after the popup closes.
        Call load_relationships()
    End Sub

    ''' <summary>
    ''' Splits a bar-separated list into items for both relationship combos and keeps the whole list
    ''' in sRelats for the popup. When no Relationship default exists, a built-in list is used.
    ''' </summary>
    Private Sub load_relationships()
        Dim sList As String = get_default("Relationship")
        Dim iPos As Integer
        If sList = "" Then
            sList = "Mother|Father|Caregiver|Aunt|Uncle|Grandparent|Friend|Foster mother|Foster father|Step mother|Step father|Sister|Brother"
        End If
        sRelats = sList
        cmbRelat1.Items.Clear()
        cmbRelat2.Items.Clear()

        ' For "Mother|Father", iPos is 7, so the first 6 characters ("Mother") are added. The
        ' remaining Len - iPos characters ("Father") become the list, and no bar is left, so the
        ' loop ends.
        iPos = InStr(sList, "|")
        Do While iPos > 0
            cmbRelat1.Items.Add(sLeft(sList, iPos - 1))
            cmbRelat2.Items.Add(sLeft(sList, iPos - 1))
            sList = sRight(sList, Len(sList) - iPos)
            iPos = InStr(sList, "|")
        Loop
        ' Adds the last item, the one after the final bar. A trailing bar leaves this empty, so no
        ' blank entry is added; two bars in a row still yield an empty item inside the loop.
        If sList <> "" Then
            cmbRelat1.Items.Add(sList)
            cmbRelat2.Items.Add(sList)
        End If
    End Sub

    Private Sub txtDiet_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiet.GotFocus
        ' Captures the text on entry so LostFocus can tell whether the user changed it.
        sdatain = txtDiet.Text
    End Sub

    ''' <summary>
    ''' The Down arrow moves from Diet to Medsapproved, and Medsapproved goes on to Safety.
    ''' SuppressKeyPress keeps the key from reaching the text box.
    ''' </summary>
    Private Sub txtDiet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDiet.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Down Then ' moving down so set focus first and stop tune
            txtMedsapproved.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub txtDiet_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiet.LostFocus
        If txtDiet.Text <> "" Or sdatain <> "" Then
            ' Saves only when the text differs from what GotFocus captured in sdatain, so tabbing
            ' through a box writes nothing. A box emptied of a note saves it empty.
            If Trim(txtFamilyname.Text) <> "" And txtDiet.Text <> sdatain Then ' update original
                sDetails(81) = txtDiet.Text ' add to details array
                Dim w As WDABase = New WDABase
                ' A zero record number is replaced by -999 before the save; all three of these
                ' boxes do the same.
                If lStudentrec = 0 Then lStudentrec = -999
                w.save_student(lStudentrec, "[Diet],[SMS Number]")
                w.Dispose()
            ElseIf Trim(txtFamilyname.Text) = "" Then
                MsgBox("No Family Name specified", 0)
                txtDiet.Text = ""
            End If
        End If
    End Sub

    Private Sub txtMedsapproved_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMedsapproved.GotFocus
        sdatain = txtMedsapproved.Text
    End Sub

    ''' <summary>
    ''' This box sits between Diet and Safety, so it handles both arrows: Down goes to Safety, Up
    ''' goes to Diet.
    ''' </summary>
    Private Sub txtMedsapproved_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMedsapproved.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Down Then ' moving down so set focus first and stop tune
            txtSafety.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Windows.Forms.Keys.Up Then ' moving up so set focus first and stop tune
            txtDiet.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Follows the same rules as txtDiet_LostFocus, but writes sDetails(82) and the [Medsapproved]
    ''' column.
    ''' </summary>
    Private Sub txtMedsapproved_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMedsapproved.LostFocus
        If txtMedsapproved.Text <> "" Or sdatain <> "" Then
            If Trim(txtFamilyname.Text) <> "" And txtMedsapproved.Text <> sdatain Then ' update original
                sDetails(82) = txtMedsapproved.Text ' add to details array
                Dim w As WDABase = New WDABase
                If lStudentrec = 0 Then lStudentrec = -999
                w.save_student(lStudentrec, "[Medsapproved],[SMS Number]")
                w.Dispose()
            ElseIf Trim(txtFamilyname.Text) = "" Then
                MsgBox("No Family Name specified", 0)
                txtMedsapproved.Text = ""
            End If
        End If
    End Sub

    Private Sub txtSafety_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSafety.GotFocus
        sdatain = txtSafety.Text
    End Sub

    ''' <summary>
    ''' Safety is the last box in the arrow chain, so only Up is handled, returning to Medsapproved.
    ''' </summary>
    Private Sub txtSafety_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSafety.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Up Then ' moving up so set focus first and stop tune
            txtMedsapproved.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Follows the same rules as txtDiet_LostFocus, but writes sDetails(83) and the [Safety]
    ''' column.
    ''' </summary>
    Private Sub txtSafety_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSafety.LostFocus
        If txtSafety.Text <> "" Or sdatain <> "" Then
            If Trim(txtFamilyname.Text) <> "" And txtSafety.Text <> sdatain Then ' update original
                sDetails(83) = txtSafety.Text ' add to details array
                Dim w As WDABase = New WDABase
                If lStudentrec = 0 Then lStudentrec = -999
                w.save_student(lStudentrec, "[Safety],[SMS Number]")
                w.Dispose()
            ElseIf Trim(txtFamilyname.Text) = "" Then
                MsgBox("No Family Name specified", 0)
                txtSafety.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles the side panel. When its width equals the picture box width it counts as collapsed,
    ''' so it opens to 280 and shows the student grid; otherwise it shrinks back and hides the grid.
    ''' </summary>
    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        If Panel2.Width = PictureBox5.Width Then
            vsfStudents.Visible = True
            Panel2.Width = 280
        Else
            Panel2.Width = PictureBox5.Width
            vsfStudents.Visible = False
        End If
        ' Scrolls the grid back to its first column in both states.
        vsfStudents.LeftCol = 0
    End Sub
    Private Sub Panel2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub
    ''' <summary>
    ''' clear_buttons runs first so only this button keeps the highlight colours. Tab index 8 is
    ''' hard-wired; reordering the tab pages would show a different page.
    ''' </summary>
    Private Sub cmdActionplan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActionplan.Click
        clear_buttons()
        cmdActionplan.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdActionplan.ForeColor = Color.White
        TabControl1.SelectedIndex = 8
        lblTop.Text = "Action Plan / Goals for " & sStudentname

    End Sub

    ''' <summary>
    ''' A left click picks an image file, and any other button offers to remove the current one. The
    ''' same flow, with different fields and slots, is repeated for the signature and footprint
    ''' boxes.
    ''' </summary>
    Private Sub PicPhotograph_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicPhotograph.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' An existing path preselects that file. The jpg filter and the Photodir start folder
            ' are set only when no path is stored yet.
            If sPhotograph <> "" Then
                ofd1.FileName = sPhotograph
            Else
                ofd1.Filter = "jpg files|*.jpg"
                Dim sDir As String = get_default("Photodir")
                If sDir <> "" Then ofd1.InitialDirectory = sDir
            End If
            ' Cancelling the dialog leaves the image, the path and the record untouched.
            If ofd1.ShowDialog() <> DialogResult.OK Then Exit Sub
            If ofd1.FileName <> "" Then
                ' Dir returns an empty string for a file that does not exist, so a missing file
                ' changes nothing.
                If Dir(ofd1.FileName) <> "" Then
                    ' Backslashes are turned into forward slashes before loading, while
                    ' sPhotograph and sDetails(92) keep the path exactly as the dialog returned
                    ' it.
                    PicPhotograph.Image = Image.FromFile(Replace(ofd1.FileName, "\", "/"))
                    sPhotograph = ofd1.FileName
                    sDetails(92) = sPhotograph
                    Dim w As New WDABase
                    w.save_student(lStudentrec, "[Photograph]")
                    w.Dispose()
                End If
            End If
        Else
            Dim i As Integer
            i = MsgBox("Remove current image?", MsgBoxStyle.YesNo)
            ' Removal blanks the path and the picture, then saves the empty value so the record no
            ' longer refers to the file.
            If i = MsgBoxResult.Yes Then
                sPhotograph = ""
                PicPhotograph.Image = Nothing
                sDetails(92) = sPhotograph
                Dim w As New WDABase
                w.save_student(lStudentrec, "[Photograph]")
                w.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the photograph box, using sSignature, the Sigdir default, sDetails(93) and the
    ''' [Signature] column.
    ''' </summary>
    Private Sub picSignature_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSignature.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If sSignature <> "" Then
                ofd1.FileName = sSignature
            Else
                ofd1.Filter = "jpg files|*.jpg"
                Dim sDir As String = get_default("Sigdir")
                If sDir <> "" Then ofd1.InitialDirectory = sDir
            End If
            If ofd1.ShowDialog() <> DialogResult.OK Then Exit Sub
            If ofd1.FileName <> "" Then
                If Dir(ofd1.FileName) <> "" Then
                    picSignature.Image = Image.FromFile(Replace(ofd1.FileName, "\", "/"))
                    sSignature = ofd1.FileName
                    sDetails(93) = sSignature
                    Dim w As New WDABase
                    w.save_student(lStudentrec, "[Signature]")
                    w.Dispose()
                End If
            End If
        Else
            Dim i As Integer
            i = MsgBox("Remove current image?", MsgBoxStyle.YesNo)
            If i = MsgBoxResult.Yes Then
                sSignature = ""
                picSignature.Image = Nothing
                sDetails(93) = sSignature
                Dim w As New WDABase
                w.save_student(lStudentrec, "[Signature]")
                w.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same flow as the photograph box, using sFootprint, the Footdir default, sDetails(94) and the
    ''' [Footprint] column.
    ''' </summary>
    Private Sub picFootprint_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFootprint.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If sFootprint <> "" Then
                ofd1.FileName = sFootprint
            Else
                ofd1.Filter = "jpg files|*.jpg"
                Dim sDir As String = get_default("Footdir")
                If sDir <> "" Then ofd1.InitialDirectory = sDir
            End If
            If ofd1.ShowDialog() <> DialogResult.OK Then Exit Sub
            If ofd1.FileName <> "" Then
                If Dir(ofd1.FileName) <> "" Then
                    picFootprint.Image = Image.FromFile(Replace(ofd1.FileName, "\", "/"))
                    sFootprint = ofd1.FileName
                    sDetails(94) = sFootprint
                    Dim w As New WDABase
                    w.save_student(lStudentrec, "[Footprint]")
                    w.Dispose()
                End If
            End If
        Else
            Dim i As Integer
            i = MsgBox("Remove current image?", MsgBoxStyle.YesNo)
            If i = MsgBoxResult.Yes Then
                sFootprint = ""
                picFootprint.Image = Nothing
                sDetails(94) = sFootprint
                Dim w As New WDABase
                w.save_student(lStudentrec, "[Footprint]")
                w.Dispose()
            End If
        End If
    End Sub

    Private Sub txtCG1Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCG1Name.TextChanged

    End Sub

    ''' <summary>
    ''' Prefills the email form for the first caregiver and shows it modally. For example, a site
    ''' "Hilltop" and the name "Ann Lee" give the subject "Message from Hilltop to Ann Lee".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If txtCG1Email.Text <> "" Then
            frmOESendemail.cmbMailto.Text = txtCG1Email.Text
            frmOESendemail.txtSubject.Text = "Message from " & sSitename & " to " & txtCG1Name.Text
            frmOESendemail.ShowDialog()
        Else
            MsgBox("No email address specified")
        End If
    End Sub
    ''' <summary>
    ''' Addresses the student directly, and the subject uses the preferred name followed by the
    ''' family name.
    ''' </summary>
    Private Sub cmdEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEmail.Click
        If txtEmail.Text <> "" Then
            frmOESendemail.cmbMailto.Text = txtEmail.Text
            frmOESendemail.txtSubject.Text = "Message from " & sSitename & " to " & txtPreferredname.Text & " " & txtFamilyname.Text
            frmOESendemail.ShowDialog()
        Else
            MsgBox("No email address specified")
        End If
    End Sub

    ''' <summary>
    ''' Same as Button1_Click, but uses the second caregiver's email and name.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If txtCG2Email.Text <> "" Then
            frmOESendemail.cmbMailto.Text = txtCG2Email.Text
            frmOESendemail.txtSubject.Text = "Message from " & sSitename & " to " & txtCG2Name.Text
            frmOESendemail.ShowDialog()
        Else
            MsgBox("No email address specified")
        End If
    End Sub

    Private Sub grdEvents_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdEvents.Load

    End Sub


    Private Sub txtEComment_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEComment.LostFocus

    End Sub

    Private Sub txtEComment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEComment.TextChanged
    End Sub

    ''' <summary>
    ''' Ticks all six consent boxes at once. Unlike the LostFocus handlers, the family-name check
    ''' here is not trimmed, so a name made only of spaces passes.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If txtFamilyname.Text <> "" Then
            chkPanadol.Checked = True
            chkEmergency.Checked = True
            chkMedchanges.Checked = True
            chkPublicity.Checked = True
            chkMedcosts.Checked = True
            chkSendhome.Checked = True
        Else
            MsgBox("No family name entered")
        End If
    End Sub

    ''' <summary>
    ''' Clears the same six consent boxes, guarded by the same untrimmed family-name check as
    ''' Button3_Click.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If txtFamilyname.Text <> "" Then
            chkPanadol.Checked = False
            chkEmergency.Checked = False
            chkMedchanges.Checked = False
            chkPublicity.Checked = False
            chkMedcosts.Checked = False
            chkSendhome.Checked = False
        Else
            MsgBox("No family name entered")
        End If

    End Sub

    Private Sub txtTetdate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTetdate.TextChanged

    End Sub

    Private Sub txtMedical_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMedical.TextChanged

    End Sub

End Class

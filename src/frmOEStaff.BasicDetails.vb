' Keeps a staff record's basic details saved field by field as the user moves through the form.
' Each input follows the same cycle. Its GotFocus handler copies the current text into the shared
' sDatain. Its KeyDown handler moves focus to the next or previous input on Return, Down or Up.
' Its LostFocus handler compares the text with that snapshot and, when they differ, writes it into
' a numbered slot of sSDetails and has a short-lived WDABase call save_staff for lStaffrec with
' the bracketed column name. Nothing is saved while txtFamilyname is blank: the user gets a
' message and the edited input is emptied. Two combo boxes append picks to multi-line text boxes
' and save at once, and several saves also copy the new value into matching txtOrg boxes.
Option Strict Off
Option Explicit On

Partial Public Class frmOEStaff
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' The combo text is compared with sDatain untrimmed, unlike the text boxes further down.
	''' sDatain holds whatever the most recent GotFocus handler stored, so a change is judged
	''' against that snapshot. There are three outcomes. With a family name and a new value, slot 7
	''' is filled and the [House] column is saved. With no family name, the message appears and the
	''' choice is cleared. With a family name but no change, nothing happens.
	''' </summary>
	Private Sub cmbHouse_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbHouse.LostFocus
        If Trim(txtFamilyname.Text) <> "" And cmbHouse.Text <> sDatain Then
            sSDetails(7) = cmbHouse.Text
            ' A fresh WDABase is created for each save and disposed as soon as save_staff returns,
            ' so no data-access object is held between edits.
            Dim WDA As New WDABase
            WDA.save_staff(lStaffrec, "[House]")
            WDA.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            cmbHouse.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Records the value on entry so txtAddress1_LostFocus can tell whether the user changed it;
    ''' every GotFocus handler here overwrites this one shared sDatain.
    ''' </summary>
    Private Sub txtAddress1_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAddress1.GotFocus
        sDatain = txtAddress1.Text
    End Sub

    ''' <summary>
    ''' Return and Down move to the next address line and Up goes back to cmbHouse. SuppressKeyPress
    ''' stops the key also reaching the text box, so Return only moves focus.
    ''' </summary>
    Private Sub txtAddress1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtAddress1.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.Down Then
            txtAddress2.Focus()
            eventArgs.SuppressKeyPress = True
        ElseIf eventArgs.KeyCode = Keys.Up Then
            cmbHouse.Focus()
            eventArgs.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtAddress1_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAddress1.LostFocus
        ' The trimmed text is compared with the untrimmed snapshot. Typing only spaces into an
        ' empty box therefore counts as unchanged and saves nothing.
        If Trim(txtFamilyname.Text) <> "" And Trim(txtAddress1.Text) <> sDatain Then
            ' Slot 8 pairs with the [Address1] column named in the save_staff call; sSDetails is
            ' filled before the call is made.
            sSDetails(8) = txtAddress1.Text
            Dim WDA As New WDABase
            WDA.save_staff(lStaffrec, "[Address1]")
            WDA.Dispose()
            ' After the save, the organisation address line is set equal to the staff address
            ' line. Any edit to txtAddress1 therefore overwrites whatever txtOrgAdd1 held.
            txtOrgAdd1.Text = txtAddress1.Text
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            ' Only this box is emptied; the family name check leaves the other fields and sDatain
            ' alone, and the next GotFocus will take the empty text as its snapshot.
            txtAddress1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Snapshot for the second address line, read by txtAddress2_LostFocus.
    ''' </summary>
    Private Sub txtAddress2_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAddress2.GotFocus
        sDatain = txtAddress2.Text
    End Sub

    ''' <summary>
    ''' Keyboard chain: Up to txtAddress1, Return or Down to txtAddress3.
    ''' </summary>
    Private Sub txtAddress2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtAddress2.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.Down Then
            txtAddress3.Focus()
            eventArgs.SuppressKeyPress = True
        ElseIf eventArgs.KeyCode = Keys.Up Then
            txtAddress1.Focus()
            eventArgs.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Same rule as txtAddress1. A changed value with a family name present goes to slot 9, is
    ''' saved as [Address2] and is copied into txtOrgAdd2.
    ''' </summary>
    Private Sub txtAddress2_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAddress2.LostFocus
        If Trim(txtFamilyname.Text) <> "" And Trim(txtAddress2.Text) <> sDatain Then
            sSDetails(9) = txtAddress2.Text
            Dim WDA As New WDABase
            WDA.save_staff(lStaffrec, "[Address2]")
            WDA.Dispose()
            txtOrgAdd2.Text = txtAddress2.Text
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtAddress2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Snapshot for the third address line.
    ''' </summary>
    Private Sub txtAddress3_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAddress3.GotFocus
        sDatain = txtAddress3.Text
    End Sub

    ''' <summary>
    ''' Keyboard chain: Up to txtAddress2, Return or Down to txtAddress4.
    ''' </summary>
    Private Sub txtAddress3_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtAddress3.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.Down Then
            txtAddress4.Focus()
            eventArgs.SuppressKeyPress = True
        ElseIf eventArgs.KeyCode = Keys.Up Then
            txtAddress2.Focus()
            eventArgs.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' A changed third line is stored in slot 10, saved as [Address3] and mirrored into txtOrgAdd3.
    ''' A blank family name clears the box instead.
    ''' </summary>
    Private Sub txtAddress3_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAddress3.LostFocus
        If Trim(txtFamilyname.Text) <> "" And Trim(txtAddress3.Text) <> sDatain Then
            sSDetails(10) = txtAddress3.Text
            Dim WDA As New WDABase
            WDA.save_staff(lStaffrec, "[Address3]")
            WDA.Dispose()
            txtOrgAdd3.Text = txtAddress3.Text
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtAddress3.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Snapshot for the fourth address line.
    ''' </summary>
    Private Sub txtAddress4_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAddress4.GotFocus
        sDatain = txtAddress4.Text
    End Sub

    ''' <summary>
    ''' Down leaves the address block for txtHphone, so the four address lines and the two phone
    ''' boxes form one keyboard chain.
    ''' </summary>
    Private Sub txtAddress4_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtAddress4.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.Down Then
            txtHphone.Focus()
            eventArgs.SuppressKeyPress = True
        ElseIf eventArgs.KeyCode = Keys.Up Then
            txtAddress3.Focus()
            eventArgs.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' A changed fourth line is stored in slot 11, saved as [Address4] and mirrored into
    ''' txtOrgAdd4.
    ''' </summary>
    Private Sub txtAddress4_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAddress4.LostFocus
        If Trim(txtFamilyname.Text) <> "" And Trim(txtAddress4.Text) <> sDatain Then
            sSDetails(11) = txtAddress4.Text
            Dim WDA As New WDABase
            WDA.save_staff(lStaffrec, "[Address4]")
            WDA.Dispose()
            txtOrgAdd4.Text = txtAddress4.Text
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtAddress4.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Snapshot for the home phone.
    ''' </summary>
    Private Sub txtHphone_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHphone.GotFocus
        sDatain = txtHphone.Text
    End Sub

    ''' <summary>
    ''' Keyboard chain: Up to txtAddress4, Return or Down to txtCphone.
    ''' </summary>
    Private Sub txtHphone_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtHphone.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.Down Then
            txtCphone.Focus()
            eventArgs.SuppressKeyPress = True
        ElseIf eventArgs.KeyCode = Keys.Up Then
            txtAddress4.Focus()
            eventArgs.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' The home phone goes to slot 12 and the [Home phone] column, then is copied into
    ''' txtOrgBusphone. Changing the home phone therefore also replaces the value in that box.
    ''' </summary>
    Private Sub txtHphone_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHphone.LostFocus
        If Trim(txtFamilyname.Text) <> "" And Trim(txtHphone.Text) <> sDatain Then
            sSDetails(12) = txtHphone.Text
            Dim WDA As New WDABase
            WDA.save_staff(lStaffrec, "[Home phone]")
            WDA.Dispose()
            txtOrgBusphone.Text = txtHphone.Text
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtHphone.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Snapshot for the cell phone.
    ''' </summary>
    Private Sub txtCphone_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCphone.GotFocus
        sDatain = txtCphone.Text
    End Sub

    ''' <summary>
    ''' Keyboard chain: Up to txtHphone, Return or Down to txtSchoolemail.
    ''' </summary>
    Private Sub txtCphone_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtCphone.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.Down Then
            txtSchoolemail.Focus()
            eventArgs.SuppressKeyPress = True
        ElseIf eventArgs.KeyCode = Keys.Up Then
            txtHphone.Focus()
            eventArgs.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' A changed cell phone is stored in slot 13, saved as [Cell phone] and copied into
    ''' txtOrgCellphone.
    ''' </summary>
    Private Sub txtCphone_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCphone.LostFocus
        If Trim(txtFamilyname.Text) <> "" And Trim(txtCphone.Text) <> sDatain Then
            sSDetails(13) = txtCphone.Text
            Dim WDA As New WDABase
            WDA.save_staff(lStaffrec, "[Cell phone]")
            WDA.Dispose()
            txtOrgCellphone.Text = txtCphone.Text
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtCphone.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Snapshot for the school email.
    ''' </summary>
    Private Sub txtSchoolemail_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSchoolemail.GotFocus
        sDatain = txtSchoolemail.Text
    End Sub

    ''' <summary>
    ''' Keyboard chain: Up to txtCphone, Return or Down to txtHomeemail.
    ''' </summary>
    Private Sub txtSchoolemail_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtSchoolemail.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.Down Then
            txtHomeemail.Focus()
            eventArgs.SuppressKeyPress = True
        ElseIf eventArgs.KeyCode = Keys.Up Then
            txtCphone.Focus()
            eventArgs.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Unlike the phones and the home email, the school email is saved to slot 14 under [School
    ''' email] without being copied into any txtOrg box.
    ''' </summary>
    Private Sub txtSchoolemail_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSchoolemail.LostFocus
        If Trim(txtFamilyname.Text) <> "" And Trim(txtSchoolemail.Text) <> sDatain Then
            sSDetails(14) = txtSchoolemail.Text
            Dim WDA As New WDABase
            WDA.save_staff(lStaffrec, "[School email]")
            WDA.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtSchoolemail.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Snapshot for the home email.
    ''' </summary>
    Private Sub txtHomeemail_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHomeemail.GotFocus
        sDatain = txtHomeemail.Text
    End Sub

    ''' <summary>
    ''' Down leaves the contact fields for cmbPosition; Up returns to txtSchoolemail.
    ''' </summary>
    Private Sub txtHomeemail_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtHomeemail.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.Down Then
            cmbPosition.Focus()
            eventArgs.SuppressKeyPress = True
        ElseIf eventArgs.KeyCode = Keys.Up Then
            txtSchoolemail.Focus()
            eventArgs.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' A changed home email is stored in slot 15, saved as [Home email] and copied into
    ''' txtOrgEmail.
    ''' </summary>
    Private Sub txtHomeemail_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHomeemail.LostFocus
        If Trim(txtFamilyname.Text) <> "" And Trim(txtHomeemail.Text) <> sDatain Then
            sSDetails(15) = txtHomeemail.Text
            Dim WDA As New WDABase
            WDA.save_staff(lStaffrec, "[Home email]")
            WDA.Dispose()
            txtOrgEmail.Text = txtHomeemail.Text
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtHomeemail.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Snapshot for the position combo; the matching LostFocus compares the combo text with it
    ''' untrimmed.
    ''' </summary>
    Private Sub cmbPosition_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPosition.GotFocus
        sDatain = cmbPosition.Text
    End Sub

    ''' <summary>
    ''' Keyboard chain: Up to txtHomeemail, Return or Down to cmbFaculty. Return and Down are
    ''' suppressed here, so the combo's own arrow-key selection is not used.
    ''' </summary>
    Private Sub cmbPosition_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmbPosition.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.Down Then
            cmbFaculty.Focus()
            eventArgs.SuppressKeyPress = True
        ElseIf eventArgs.KeyCode = Keys.Up Then
            txtHomeemail.Focus()
            eventArgs.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Slot numbers jump from 15 to 58 for position, then 59 and 60 for faculty and departments, so
    ''' a slot number does not follow the order of inputs on the form.
    ''' </summary>
    Private Sub cmbPosition_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPosition.LostFocus
        If Trim(txtFamilyname.Text) <> "" And cmbPosition.Text <> sDatain Then
            sSDetails(58) = cmbPosition.Text
            Dim WDA As New WDABase
            WDA.save_staff(lStaffrec, "[Position]")
            WDA.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            cmbPosition.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Snapshot for the faculty combo.
    ''' </summary>
    Private Sub cmbFaculty_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFaculty.GotFocus
        sDatain = cmbFaculty.Text
    End Sub

    ''' <summary>
    ''' Down skips cmbDepartments and goes straight to txtDepartments. The departments combo is
    ''' reached only by mouse or Tab and feeds that text box.
    ''' </summary>
    Private Sub cmbFaculty_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmbFaculty.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.Down Then
            txtDepartments.Focus()
            eventArgs.SuppressKeyPress = True
        ElseIf eventArgs.KeyCode = Keys.Up Then
            cmbPosition.Focus()
            eventArgs.SuppressKeyPress = True
        End If
    End Sub

    Private Sub cmbFaculty_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFaculty.LostFocus
        ' Not (a = b) is the same test as the <> used elsewhere. The comparison is untrimmed, as
        ' for the other combo boxes, and a change goes to slot 59 under [Faculty].
        If Trim(txtFamilyname.Text) <> "" And Not (cmbFaculty.Text = sDatain) Then
            sSDetails(59) = cmbFaculty.Text
            Dim WDA As New WDABase
            WDA.save_staff(lStaffrec, "[Faculty]")
            WDA.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            cmbFaculty.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Takes its snapshot from txtDepartments, not from the combo, because what this combo changes
    ''' is the list held in that text box.
    ''' </summary>
    Private Sub cmbDepartments_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDepartments.GotFocus
        sDatain = txtDepartments.Text
    End Sub

    ''' <summary>
    ''' Adds the picked department to the list in txtDepartments unless it is already there, and
    ''' saves the whole list at once instead of waiting for a LostFocus. InStr matches any
    ''' substring, so a pick found inside an existing entry counts as present: with Mathematics
    ''' listed, picking Math adds nothing.
    ''' </summary>
    Private Sub cmbDepartments_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDepartments.SelectedIndexChanged
        Dim sFile As String = cmbDepartments.Text
        If InStr(txtDepartments.Text, sFile) = 0 Then
            ' Entries are separated by CR LF, one per line, and the first entry gets no leading
            ' separator. Picking Science into an empty list gives Science; picking History next
            ' gives Science, CR LF, History.
            If Len(txtDepartments.Text) > 0 Then txtDepartments.Text = txtDepartments.Text & Chr(13) & Chr(10)
            txtDepartments.Text = txtDepartments.Text & sFile
            If Trim(txtFamilyname.Text) <> "" Then
                ' The whole multi-line list goes into slot 60, the same slot
                ' txtDepartments_LostFocus fills, and is saved under [Departments].
                sSDetails(60) = txtDepartments.Text
                Dim WDA As New WDABase
                WDA.save_staff(lStaffrec, "[Departments]")
                WDA.Dispose()
            ElseIf Trim(txtFamilyname.Text) = "" Then
                ' With no family name, the whole list is emptied, not just the entry that was
                ' added.
                MsgBox("No Family Name specified")
                txtDepartments.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Snapshot for the departments list, compared on LostFocus after the user types into it
    ''' directly.
    ''' </summary>
    Private Sub txtDepartments_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDepartments.GotFocus
        sDatain = txtDepartments.Text
    End Sub

    ''' <summary>
    ''' Keyboard chain: Up to cmbFaculty, Return or Down to txtLicenseNo. Because Return is
    ''' suppressed, the user cannot type a line break here; new lines come only from picks in
    ''' cmbDepartments.
    ''' </summary>
    Private Sub txtDepartments_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtDepartments.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.Down Then
            txtLicenseNo.Focus()
            eventArgs.SuppressKeyPress = True
        ElseIf eventArgs.KeyCode = Keys.Up Then
            cmbFaculty.Focus()
            eventArgs.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Typed edits to the departments list share slot 60 and the [Departments] column with the
    ''' combo picks, so either path replaces the whole stored list.
    ''' </summary>
    Private Sub txtDepartments_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDepartments.LostFocus
        If Trim(txtFamilyname.Text) <> "" And Trim(txtDepartments.Text) <> sDatain Then
            sSDetails(60) = txtDepartments.Text
            Dim WDA As New WDABase
            WDA.save_staff(lStaffrec, "[Departments]")
            WDA.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtDepartments.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Snapshot for the licence number.
    ''' </summary>
    Private Sub txtlicenseNo_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLicenseNo.GotFocus
        sDatain = txtLicenseNo.Text
    End Sub

    ''' <summary>
    ''' Keyboard chain: Up to txtDepartments, Return or Down to txtLicenseissuedate.
    ''' </summary>
    Private Sub txtlicenseNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtLicenseNo.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.Down Then
            txtLicenseissuedate.Focus()
            eventArgs.SuppressKeyPress = True
        ElseIf eventArgs.KeyCode = Keys.Up Then
            txtDepartments.Focus()
            eventArgs.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' A changed licence number is stored in slot 46 and saved as [License No].
    ''' </summary>
    Private Sub txtlicenseNo_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLicenseNo.LostFocus
        If Trim(txtFamilyname.Text) <> "" And Trim(txtLicenseNo.Text) <> sDatain Then
            sSDetails(46) = txtLicenseNo.Text
            Dim WDA As New WDABase
            WDA.save_staff(lStaffrec, "[License No]")
            WDA.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtLicenseNo.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Snapshot for the licence issue date, taken before any reformatting by check_date.
    ''' </summary>
    Private Sub txtlicenseissuedate_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLicenseissuedate.GotFocus
        sDatain = txtLicenseissuedate.Text
    End Sub

    ''' <summary>
    ''' Keyboard chain: Up to txtLicenseNo, Return or Down to txtLicenseexpirydate.
    ''' </summary>
    Private Sub txtlicenseissuedate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtLicenseissuedate.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.Down Then
            txtLicenseexpirydate.Focus()
            eventArgs.SuppressKeyPress = True
        ElseIf eventArgs.KeyCode = Keys.Up Then
            txtLicenseNo.Focus()
            eventArgs.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' The change test uses the raw typed text. Only after it passes is the text run through
    ''' check_date, and the result replaces what the user typed. Slot 48 and the [License Issue
    ''' date] save therefore get what check_date returns, and an entry that differs from the
    ''' snapshot only in layout is still saved.
    ''' </summary>
    Private Sub txtlicenseissuedate_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLicenseissuedate.LostFocus
        If Trim(txtFamilyname.Text) <> "" And Trim(txtLicenseissuedate.Text) <> sDatain Then
            txtLicenseissuedate.Text = check_date(txtLicenseissuedate.Text)
            sSDetails(48) = txtLicenseissuedate.Text
            Dim WDA As New WDABase
            WDA.save_staff(lStaffrec, "[License Issue date]")
            WDA.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtLicenseissuedate.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Snapshot for the licence expiry date.
    ''' </summary>
    Private Sub txtlicenseexpirydate_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLicenseexpirydate.GotFocus
        sDatain = txtLicenseexpirydate.Text
    End Sub

    ''' <summary>
    ''' Keyboard chain: Up to txtLicenseissuedate, Return or Down to txtLicenseareas.
    ''' </summary>
    Private Sub txtlicenseexpirydate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtLicenseexpirydate.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.Down Then
            txtLicenseareas.Focus()
            eventArgs.SuppressKeyPress = True
        ElseIf eventArgs.KeyCode = Keys.Up Then
            txtLicenseissuedate.Focus()
            eventArgs.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' As for the issue date, the raw text is compared first and then replaced by check_date's
    ''' result before it goes into slot 49 under [License Expiry date].
    ''' </summary>
    Private Sub txtlicenseexpirydate_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLicenseexpirydate.LostFocus
        If Trim(txtFamilyname.Text) <> "" And Trim(txtLicenseexpirydate.Text) <> sDatain Then
            txtLicenseexpirydate.Text = check_date(txtLicenseexpirydate.Text)
            sSDetails(49) = txtLicenseexpirydate.Text
            Dim WDA As New WDABase
            WDA.save_staff(lStaffrec, "[License Expiry date]")
            WDA.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtLicenseexpirydate.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Works like cmbDepartments_SelectedIndexChanged, but for licence areas. A pick is appended to
    ''' txtLicenseareas on its own CR LF line, skipped when the text already contains it, and the
    ''' whole text is saved to slot 47 at once.
    ''' </summary>
    Private Sub cmbAreas_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbAreas.SelectedIndexChanged
        Dim sFile As String = cmbAreas.Text
        If InStr(txtLicenseareas.Text, sFile) = 0 Then
            If Len(txtLicenseareas.Text) > 0 Then txtLicenseareas.Text = txtLicenseareas.Text & Chr(13) & Chr(10)
            txtLicenseareas.Text = txtLicenseareas.Text & sFile
            If Trim(txtFamilyname.Text) <> "" Then
                sSDetails(47) = txtLicenseareas.Text
                Dim WDA As New WDABase
                WDA.save_staff(lStaffrec, "[License Areas]")
                WDA.Dispose()
            ElseIf Trim(txtFamilyname.Text) = "" Then
                ' With no family name, every licence area already in the box is cleared, not only
                ' the new pick.
                MsgBox("No Family Name specified")
                txtLicenseareas.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Snapshot for the licence areas list.
    ''' </summary>
    Private Sub txtLicenseareas_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLicenseareas.GotFocus
        sDatain = txtLicenseareas.Text
    End Sub

    ''' <summary>
    ''' Keyboard chain: Up to txtLicenseexpirydate, Return or Down to txtVeh1Make, which leads into
    ''' the vehicle fields.
    ''' </summary>
    Private Sub txtLicenseareas_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtLicenseareas.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.Down Then
            txtVeh1Make.Focus()
            eventArgs.SuppressKeyPress = True
        ElseIf eventArgs.KeyCode = Keys.Up Then
            txtLicenseexpirydate.Focus()
            eventArgs.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Typed edits share slot 47 and the [License Areas] column with cmbAreas picks; whichever runs
    ''' last sets the stored list.
    ''' </summary>
    Private Sub txtLicenseareas_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLicenseareas.LostFocus
        If Trim(txtFamilyname.Text) <> "" And Trim(txtLicenseareas.Text) <> sDatain Then
            sSDetails(47) = txtLicenseareas.Text
            Dim WDA As New WDABase
            WDA.save_staff(lStaffrec, "[License Areas]")
            WDA.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtLicenseareas.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Snapshot for the first vehicle's make.
    ''' </summary>
    Private Sub txtVeh1Make_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVeh1Make.GotFocus
        sDatain = txtVeh1Make.Text
    End Sub

    ''' <summary>
    ''' Keyboard chain: Up to txtLicenseareas, Return or Down to txtVeh1Model.
    ''' </summary>
    Private Sub txtVeh1Make_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtVeh1Make.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.Down Then
            txtVeh1Model.Focus()
            eventArgs.SuppressKeyPress = True
        ElseIf eventArgs.KeyCode = Keys.Up Then
            txtLicenseareas.Focus()
            eventArgs.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' A changed make is stored in slot 50 and saved as [Veh1Make].
    ''' </summary>
    Private Sub txtVeh1Make_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVeh1Make.LostFocus
        If Trim(txtFamilyname.Text) <> "" And Trim(txtVeh1Make.Text) <> sDatain Then
            sSDetails(50) = txtVeh1Make.Text
            Dim WDA As New WDABase
            WDA.save_staff(lStaffrec, "[Veh1Make]")
            WDA.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtVeh1Make.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Snapshot for the first vehicle's model.
    ''' </summary>
    Private Sub txtVeh1Model_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVeh1Model.GotFocus
        sDatain = txtVeh1Model.Text
    End Sub

    ''' <summary>
    ''' Keyboard chain: Up to txtVeh1Make, Return or Down to txtVeh1Colour.
    ''' </summary>
    Private Sub txtVeh1Model_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtVeh1Model.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.Down Then
            txtVeh1Colour.Focus()
            eventArgs.SuppressKeyPress = True
        ElseIf eventArgs.KeyCode = Keys.Up Then
            txtVeh1Make.Focus()
            eventArgs.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' A changed model is stored in slot 51 and saved as [Veh1Model]. A blank family name clears
    ''' the box instead.
    ''' </summary>
    Private Sub txtVeh1Model_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVeh1Model.LostFocus
        If Trim(txtFamilyname.Text) <> "" And Trim(txtVeh1Model.Text) <> sDatain Then
            sSDetails(51) = txtVeh1Model.Text
            Dim WDA As New WDABase
            WDA.save_staff(lStaffrec, "[Veh1Model]")
            WDA.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtVeh1Model.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Snapshot for the first vehicle's colour.
    ''' </summary>
    Private Sub txtVeh1Colour_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVeh1Colour.GotFocus
        sDatain = txtVeh1Colour.Text
    End Sub

    ''' <summary>
    ''' Keyboard chain: Up to txtVeh1Model, Return or Down to txtVeh1Reg.
    ''' </summary>
    Private Sub txtVeh1Colour_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtVeh1Colour.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.Down Then
            txtVeh1Reg.Focus()
            eventArgs.SuppressKeyPress = True
        ElseIf eventArgs.KeyCode = Keys.Up Then
            txtVeh1Model.Focus()
            eventArgs.SuppressKeyPress = True
        End If
    End Sub

End Class

' Saves each edit on the staff form's standards, first-aid, life-saving, transport, vetting and
' photograph controls as soon as it is made, one field per event. Each saving handler puts the new
' value into a fixed slot of the shared sSDetails array. It then creates a WDABase, calls
' save_staff with lStaffrec and that field's bracketed name, and disposes the WDABase. Checkboxes
' store "-1" or "0", and text and combo boxes store their text. Text and combo edits are saved
' only when the text differs from sDatain, which the matching GotFocus handler fills.
' Organisation-level fields need a non-blank txtOrgName and the first-aid, life-saving and vetting
' fields need a non-blank txtFamilyname; otherwise a message is shown and nothing is saved.
Partial Public Class frmOEStaff
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores this box in sSDetails(72) and saves it at once. The checkbox handlers below repeat
    ''' this pattern, each with its own slot and field name. The bLoading test matters because
    ''' setting Checked from code also raises CheckedChanged, so filling the form would otherwise
    ''' trigger saves.
    ''' </summary>
    Private Sub chkCrit1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCrit1.CheckedChanged
        If bLoading = False Then
            If Trim(txtOrgName.Text) <> "" Then
                If chkCrit1.Checked = True Then
                    ' A checked box is stored as "-1", the numeric value of True in Visual Basic,
                    ' and an unchecked one as "0"; ticking this box gives sSDetails(72) = "-1".
                    sSDetails(72) = "-1"
                Else
                    sSDetails(72) = "0"
                End If
                Dim myWDA As New WDABase
                ' save_staff receives only lStaffrec and the bracketed field name, not the value,
                ' so the slot is assigned before this call.
                myWDA.save_staff(lStaffrec, "[OrgCrit1]")
                myWDA.Dispose()
            ElseIf Trim(txtOrgName.Text) = "" Then
                MsgBox("No name specified")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, using slot 73 and "[OrgCrit2]".
    ''' </summary>
    Private Sub chkCrit2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCrit2.CheckedChanged
        If bLoading = False Then
            If Trim(txtOrgName.Text) <> "" Then
                If chkCrit2.Checked = True Then
                    sSDetails(73) = "-1"
                Else
                    sSDetails(73) = "0"
                End If
                Dim myWDA As New WDABase
                myWDA.save_staff(lStaffrec, "[OrgCrit2]")
                myWDA.Dispose()
            ElseIf Trim(txtOrgName.Text) = "" Then
                MsgBox("No name specified")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern. Ticking stores "-1" in sSDetails(74) and saves "[OrgCrit3]".
    ''' </summary>
    Private Sub chkCrit3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCrit3.CheckedChanged
        If bLoading = False Then
            If Trim(txtOrgName.Text) <> "" Then
                If chkCrit3.Checked = True Then
                    sSDetails(74) = "-1"
                Else
                    sSDetails(74) = "0"
                End If
                Dim myWDA As New WDABase
                myWDA.save_staff(lStaffrec, "[OrgCrit3]")
                myWDA.Dispose()
            ElseIf Trim(txtOrgName.Text) = "" Then
                MsgBox("No name specified")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, using slot 75 and "[OrgCrit4]".
    ''' </summary>
    Private Sub chkCrit4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCrit4.CheckedChanged
        If bLoading = False Then
            If Trim(txtOrgName.Text) <> "" Then
                If chkCrit4.Checked = True Then
                    sSDetails(75) = "-1"
                Else
                    sSDetails(75) = "0"
                End If
                Dim myWDA As New WDABase
                myWDA.save_staff(lStaffrec, "[OrgCrit4]")
                myWDA.Dispose()
            ElseIf Trim(txtOrgName.Text) = "" Then
                MsgBox("No name specified")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The slots jump from 75 for Crit4 to 79 for Quals1. Quals1 to Quals3 use 79 to 81.
    ''' </summary>
    Private Sub chkQuals1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkQuals1.CheckedChanged
        If bLoading = False Then
            If Trim(txtOrgName.Text) <> "" Then
                If chkQuals1.Checked = True Then
                    sSDetails(79) = "-1"
                Else
                    sSDetails(79) = "0"
                End If
                Dim myWDA As New WDABase
                myWDA.save_staff(lStaffrec, "[OrgQuals1]")
                myWDA.Dispose()
            ElseIf Trim(txtOrgName.Text) = "" Then
                MsgBox("No name specified")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, using slot 80 and "[OrgQuals2]".
    ''' </summary>
    Private Sub chkQuals2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkQuals2.CheckedChanged
        If bLoading = False Then
            If Trim(txtOrgName.Text) <> "" Then
                If chkQuals2.Checked = True Then
                    sSDetails(80) = "-1"
                Else
                    sSDetails(80) = "0"
                End If
                Dim myWDA As New WDABase
                myWDA.save_staff(lStaffrec, "[OrgQuals2]")
                myWDA.Dispose()
            ElseIf Trim(txtOrgName.Text) = "" Then
                MsgBox("No name specified")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, using slot 81 and "[OrgQuals3]".
    ''' </summary>
    Private Sub chkQuals3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkQuals3.CheckedChanged
        If bLoading = False Then
            If Trim(txtOrgName.Text) <> "" Then
                If chkQuals3.Checked = True Then
                    sSDetails(81) = "-1"
                Else
                    sSDetails(81) = "0"
                End If
                Dim myWDA As New WDABase
                myWDA.save_staff(lStaffrec, "[OrgQuals3]")
                myWDA.Dispose()
            ElseIf Trim(txtOrgName.Text) = "" Then
                MsgBox("No name specified")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The safety boxes use the consecutive slots 82 to 86, Safety1 through Safety5.
    ''' </summary>
    Private Sub chkSafety1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSafety1.CheckedChanged
        If bLoading = False Then
            If Trim(txtOrgName.Text) <> "" Then
                If chkSafety1.Checked = True Then
                    sSDetails(82) = "-1"
                Else
                    sSDetails(82) = "0"
                End If
                Dim myWDA As New WDABase
                myWDA.save_staff(lStaffrec, "[OrgSafety1]")
                myWDA.Dispose()
            ElseIf Trim(txtOrgName.Text) = "" Then
                MsgBox("No name specified")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, using slot 83 and "[OrgSafety2]".
    ''' </summary>
    Private Sub chkSafety2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSafety2.CheckedChanged
        If bLoading = False Then
            If Trim(txtOrgName.Text) <> "" Then
                If chkSafety2.Checked = True Then
                    sSDetails(83) = "-1"
                Else
                    sSDetails(83) = "0"
                End If
                Dim myWDA As New WDABase
                myWDA.save_staff(lStaffrec, "[OrgSafety2]")
                myWDA.Dispose()
            ElseIf Trim(txtOrgName.Text) = "" Then
                MsgBox("No name specified")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, using slot 84 and "[OrgSafety3]".
    ''' </summary>
    Private Sub chkSafety3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSafety3.CheckedChanged
        If bLoading = False Then
            If Trim(txtOrgName.Text) <> "" Then
                If chkSafety3.Checked = True Then
                    sSDetails(84) = "-1"
                Else
                    sSDetails(84) = "0"
                End If
                Dim myWDA As New WDABase
                myWDA.save_staff(lStaffrec, "[OrgSafety3]")
                myWDA.Dispose()
            ElseIf Trim(txtOrgName.Text) = "" Then
                MsgBox("No name specified")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, using slot 85 and "[OrgSafety4]".
    ''' </summary>
    Private Sub chkSafety4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSafety4.CheckedChanged
        If bLoading = False Then
            If Trim(txtOrgName.Text) <> "" Then
                If chkSafety4.Checked = True Then
                    sSDetails(85) = "-1"
                Else
                    sSDetails(85) = "0"
                End If
                Dim myWDA As New WDABase
                myWDA.save_staff(lStaffrec, "[OrgSafety4]")
                myWDA.Dispose()
            ElseIf Trim(txtOrgName.Text) = "" Then
                MsgBox("No name specified")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, using slot 86 and "[OrgSafety5]".
    ''' </summary>
    Private Sub chkSafety5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSafety5.CheckedChanged
        If bLoading = False Then
            If Trim(txtOrgName.Text) <> "" Then
                If chkSafety5.Checked = True Then
                    sSDetails(86) = "-1"
                Else
                    sSDetails(86) = "0"
                End If
                Dim myWDA As New WDABase
                myWDA.save_staff(lStaffrec, "[OrgSafety5]")
                myWDA.Dispose()
            ElseIf Trim(txtOrgName.Text) = "" Then
                MsgBox("No name specified")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses slot 87. Despite the first-aid name, this box is checked against txtOrgName, unlike the
    ''' FA fields further down.
    ''' </summary>
    Private Sub chkFirstAid_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFirstAid.CheckedChanged
        If bLoading = False Then
            If Trim(txtOrgName.Text) <> "" Then
                If chkFirstAid.Checked = True Then
                    sSDetails(87) = "-1"
                Else
                    sSDetails(87) = "0"
                End If
                Dim myWDA As New WDABase
                myWDA.save_staff(lStaffrec, "[OrgFirstAid]")
                myWDA.Dispose()
            ElseIf Trim(txtOrgName.Text) = "" Then
                MsgBox("No name specified")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Captures the text on entry so LostFocus can tell whether it was changed. A single shared
    ''' sDatain is enough because only one control holds focus at a time.
    ''' </summary>
    Private Sub txtTransport_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTransport.GotFocus
        sDatain = txtTransport.Text
    End Sub

    Private Sub txtTransport_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTransport.LostFocus
        ' Saves only when an organisation name exists and the text differs from the value captured
        ' on entry, so tabbing through without editing writes nothing. There is no bLoading test
        ' here.
        If txtOrgName.Text <> "" And txtTransport.Text <> sDatain Then
            sSDetails(88) = txtTransport.Text
            Dim myWDA As New WDABase
            myWDA.save_staff(lStaffrec, "[OrgTransport]")
            myWDA.Dispose()
        ElseIf Trim(txtOrgName.Text) = "" Then
            MsgBox("No name specified")
            txtTransport.Text = ""
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' The four buttons move TabControl2 to fixed tab positions: Button4 to 0, Button5 to 1,
        ' Button6 to 2 and Button7 to 3. Reordering the tabs changes where each button lands.
        TabControl2.SelectedIndex = 2
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Goes to the first tab, index 0.
        TabControl2.SelectedIndex = 0
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Goes to tab index 1.
        TabControl2.SelectedIndex = 1
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Goes to tab index 3.
        TabControl2.SelectedIndex = 3
    End Sub

    ''' <summary>
    ''' From here on the fields are checked against txtFamilyname. The slot map is FA current 89,
    ''' type 90, valid date 91, lapsed date 92, comment 93; TR current 94, comment 95; LS current
    ''' 96, type 97, valid date 98, lapsed date 99, comment 100.
    ''' </summary>
    Private Sub chkFACurrent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFACurrent.CheckedChanged
        If bLoading = False Then
            If Trim(txtFamilyname.Text) <> "" Then
                If chkFACurrent.Checked = True Then
                    sSDetails(89) = "-1"
                Else
                    sSDetails(89) = "0"
                End If
                Dim myWDA As New WDABase
                myWDA.save_staff(lStaffrec, "[FACurrent]")
                myWDA.Dispose()
            ElseIf Trim(txtFamilyname.Text) = "" Then
                MsgBox("No Family Name specified")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same checkbox pattern, using slot 94 and "[TRCurrent]".
    ''' </summary>
    Private Sub chkTRCurrent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTRCurrent.CheckedChanged
        If bLoading = False Then
            If Trim(txtFamilyname.Text) <> "" Then
                If chkTRCurrent.Checked = True Then
                    sSDetails(94) = "-1"
                Else
                    sSDetails(94) = "0"
                End If
                Dim myWDA As New WDABase
                myWDA.save_staff(lStaffrec, "[TRCurrent]")
                myWDA.Dispose()
            ElseIf Trim(txtFamilyname.Text) = "" Then
                MsgBox("No Family Name specified")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same checkbox pattern, using slot 96 and "[LSCurrent]".
    ''' </summary>
    Private Sub chkLSCurrent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLSCurrent.CheckedChanged
        If bLoading = False Then
            If Trim(txtFamilyname.Text) <> "" Then
                If chkLSCurrent.Checked = True Then
                    sSDetails(96) = "-1"
                Else
                    sSDetails(96) = "0"
                End If
                Dim myWDA As New WDABase
                myWDA.save_staff(lStaffrec, "[LSCurrent]")
                myWDA.Dispose()
            ElseIf Trim(txtFamilyname.Text) = "" Then
                MsgBox("No Family Name specified")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records the date text on entry for the change test on leaving.
    ''' </summary>
    Private Sub txtFAValidDate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFAValidDate.GotFocus
        sDatain = txtFAValidDate.Text
    End Sub

    ''' <summary>
    ''' Date fields pass through check_date before they are stored.
    ''' </summary>
    Private Sub txtFAValidDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFAValidDate.LostFocus
        If Trim(txtFamilyname.Text) <> "" And txtFAValidDate.Text <> sDatain Then
            ' check_date's result is written back into the box before it is copied, so the screen
            ' and sSDetails(91) hold identical text.
            txtFAValidDate.Text = check_date(txtFAValidDate.Text)
            sSDetails(91) = txtFAValidDate.Text
            Dim myWDA As New WDABase
            myWDA.save_staff(lStaffrec, "[FAValidDate]")
            myWDA.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            ' A blank family name shows a warning and empties the date box instead of saving.
            MsgBox("No Family name specified")
            txtFAValidDate.Text = ""
        End If
    End Sub

    Private Sub txtFALapsedDate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFALapsedDate.GotFocus
        sDatain = txtFALapsedDate.Text
    End Sub

    ''' <summary>
    ''' Same date pattern, using slot 92 and "[FALapsedDate]".
    ''' </summary>
    Private Sub txtFALapsedDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFALapsedDate.LostFocus
        If Trim(txtFamilyname.Text) <> "" And txtFALapsedDate.Text <> sDatain Then
            txtFALapsedDate.Text = check_date(txtFALapsedDate.Text)
            sSDetails(92) = txtFALapsedDate.Text
            Dim myWDA As New WDABase
            myWDA.save_staff(lStaffrec, "[FALapsedDate]")
            myWDA.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family name specified")
            txtFALapsedDate.Text = ""
        End If
    End Sub

    Private Sub txtLSValidDate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLSValidDate.GotFocus
        sDatain = txtLSValidDate.Text
    End Sub

    ''' <summary>
    ''' Same date pattern, using slot 98 and "[LSValidDate]".
    ''' </summary>
    Private Sub txtLSValidDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLSValidDate.LostFocus
        If Trim(txtFamilyname.Text) <> "" And txtLSValidDate.Text <> sDatain Then
            txtLSValidDate.Text = check_date(txtLSValidDate.Text)
            sSDetails(98) = txtLSValidDate.Text
            Dim myWDA As New WDABase
            myWDA.save_staff(lStaffrec, "[LSValidDate]")
            myWDA.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family name specified")
            txtLSValidDate.Text = ""
        End If
    End Sub

    Private Sub txtLSLapsedDate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLSLapsedDate.GotFocus
        sDatain = txtLSLapsedDate.Text
    End Sub

    ''' <summary>
    ''' Same date pattern, using slot 99 and "[LSLapsedDate]".
    ''' </summary>
    Private Sub txtLSLapsedDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLSLapsedDate.LostFocus
        If Trim(txtFamilyname.Text) <> "" And txtLSLapsedDate.Text <> sDatain Then
            txtLSLapsedDate.Text = check_date(txtLSLapsedDate.Text)
            sSDetails(99) = txtLSLapsedDate.Text
            Dim myWDA As New WDABase
            myWDA.save_staff(lStaffrec, "[LSLapsedDate]")
            myWDA.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family name specified")
            txtLSLapsedDate.Text = ""
        End If
    End Sub

    Private Sub txtFAComment_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFAComment.GotFocus
        sDatain = txtFAComment.Text
    End Sub

    ''' <summary>
    ''' Comment text is stored as typed, with no check_date step, in slot 93.
    ''' </summary>
    Private Sub txtFAComment_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFAComment.LostFocus
        If Trim(txtFamilyname.Text) <> "" And txtFAComment.Text <> sDatain Then
            sSDetails(93) = txtFAComment.Text
            Dim myWDA As New WDABase
            myWDA.save_staff(lStaffrec, "[FAComment]")
            myWDA.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family name specified")
            txtFAComment.Text = ""
        End If
    End Sub

    Private Sub txtTRComment_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTRComment.GotFocus
        sDatain = txtTRComment.Text
    End Sub

    ''' <summary>
    ''' Same comment pattern, using slot 95 and "[TRComment]".
    ''' </summary>
    Private Sub txtTRComment_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTRComment.LostFocus
        If Trim(txtFamilyname.Text) <> "" And txtTRComment.Text <> sDatain Then
            sSDetails(95) = txtTRComment.Text
            Dim myWDA As New WDABase
            myWDA.save_staff(lStaffrec, "[TRComment]")
            myWDA.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family name specified")
            txtTRComment.Text = ""
        End If
    End Sub

    Private Sub txtLSComment_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLSComment.GotFocus
        sDatain = txtLSComment.Text
    End Sub

    ''' <summary>
    ''' Same comment pattern, using slot 100 and "[LSComment]".
    ''' </summary>
    Private Sub txtLSComment_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLSComment.LostFocus
        If Trim(txtFamilyname.Text) <> "" And txtLSComment.Text <> sDatain Then
            sSDetails(100) = txtLSComment.Text
            Dim myWDA As New WDABase
            myWDA.save_staff(lStaffrec, "[LSComment]")
            myWDA.Dispose()
        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family name specified")
            txtLSComment.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Captures the combo's displayed text, not its selected index.
    ''' </summary>
    Private Sub cmbFAType_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFAType.GotFocus
        sDatain = cmbFAType.Text
    End Sub

    ''' <summary>
    ''' Unlike the text boxes, the combo handlers test bLoading, so a focus change during loading
    ''' skips both the save and the blank-name warning. Choosing the same item again leaves the text
    ''' unchanged and saves nothing.
    ''' </summary>
    Private Sub cmbFAType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFAType.LostFocus
        If bLoading = False Then
            If Trim(txtFamilyname.Text) <> "" And cmbFAType.Text <> sDatain Then
                sSDetails(90) = cmbFAType.Text
                Dim myWDA As New WDABase
                myWDA.save_staff(lStaffrec, "[FAType]")
                myWDA.Dispose()
            ElseIf Trim(txtFamilyname.Text) = "" Then
                MsgBox("No Family name specified")
                ' Clears the combo's text after the warning so no unsaved value stays visible.
                cmbFAType.Text = ""
            End If
        End If
    End Sub

    Private Sub cmbLSType_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLSType.GotFocus
        sDatain = cmbLSType.Text
    End Sub

    ''' <summary>
    ''' Same combo pattern, using slot 97 and "[LSType]".
    ''' </summary>
    Private Sub cmbLSType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLSType.LostFocus
        If bLoading = False Then
            If Trim(txtFamilyname.Text) <> "" And cmbLSType.Text <> sDatain Then
                sSDetails(97) = cmbLSType.Text
                Dim myWDA As New WDABase
                myWDA.save_staff(lStaffrec, "[LSType]")
                myWDA.Dispose()
            ElseIf Trim(txtFamilyname.Text) = "" Then
                MsgBox("No Family name specified")
                cmbLSType.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens frmOEPopup with the first-aid list, then calls load_FA_and_LS once the popup is gone.
    ''' </summary>
    Private Sub cmdUpdateFirstAid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateFirstAid.Click
        Dim sTemp As String
        sTemp = get_default("First Aid")
        If sTemp = "" Then
            ' This fallback list is used only when get_default returns an empty string. Items are
            ' separated by, and end with, "|".
            sTemp = "Workplace First Aid|Outdoor First Aid|PHEC|Ambulance Officer|"
        End If
        ' sList and sPurpose are assigned before setup() is called. ShowDialog blocks until the
        ' popup closes. After Dispose, the next reference to the default frmOEPopup instance
        ' creates a new form, so no state carries over to the next opening.
        frmOEPopup.sList = sTemp
        frmOEPopup.sPurpose = "First Aid"
        frmOEPopup.setup()
        frmOEPopup.ShowDialog()
        frmOEPopup.Close()
        frmOEPopup.Dispose()
        ' Runs only after the modal popup has been closed and disposed.
        load_FA_and_LS()

    End Sub

    ''' <summary>
    ''' Same flow as the first-aid button, using the "Life Saving" default key and its own fallback
    ''' list.
    ''' </summary>
    Private Sub cmdUpdateLifeSaving_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateLifeSaving.Click
        Dim sTemp As String
        sTemp = get_default("Life Saving")
        If sTemp = "" Then
            sTemp = "Bronze(Star)|Bronze(Medallion)|Bar to Bronze Medallion|Bronze(Cross)|RLSSNZ(Instructor)|RLSSNZ(Examiner)|"
        End If
        frmOEPopup.sList = sTemp
        frmOEPopup.sPurpose = "Life Saving"
        frmOEPopup.setup()
        frmOEPopup.ShowDialog()
        frmOEPopup.Close()
        frmOEPopup.Dispose()
        load_FA_and_LS()

    End Sub

    ''' <summary>
    ''' Sets or removes the staff photo with the mouse and saves the file path under "[Photograph]".
    ''' </summary>
    Private Sub PictureBox3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseDown
        Dim nChoice As Integer
        Dim sPhotodir As String
        ' A left click picks a new photo. Any other button asks whether to remove the current one.
        If e.Button = MouseButtons.Left Then
            ' When a path is stored, the dialog opens on that file. The .jpg filter and the
            ' "Photodir" default folder are applied only when no photo is stored, and an empty
            ' default leaves InitialDirectory unchanged.
            If sPhotograph <> "" Then
                ofd1.FileName = sPhotograph
            Else
                ofd1.Filter = "jpg files|*.jpg"
                sPhotodir = get_default("Photodir")
                If sPhotodir <> "" Then ofd1.InitialDirectory = sPhotodir
            End If
            ' Cancelling the dialog leaves the picture and the stored path untouched.
            If ofd1.ShowDialog() <> DialogResult.OK Then Exit Sub
            ' Dir returns an empty string for a path that does not exist, so only an existing file
            ' is loaded. AndAlso skips the Dir call when FileName is empty.
            If ofd1.FileName <> "" AndAlso Dir(ofd1.FileName) <> "" Then
                ' The new image is assigned before the old one is disposed, so the PictureBox
                ' never shows a disposed image. Disposing also releases the lock that
                ' Image.FromFile holds on the previous file.
                Dim oldImage As Image = PictureBox3.Image
                PictureBox3.Image = Image.FromFile(ofd1.FileName)
                If oldImage IsNot Nothing Then oldImage.Dispose()
                sPhotograph = ofd1.FileName

                ' The file path is stored in sSDetails(104), not the image data.
                sSDetails(104) = sPhotograph
                Dim myWDA As New WDABase
                myWDA.save_staff(lStaffrec, "[Photograph]")
                myWDA.Dispose()
            End If
        Else
            ' MsgBox returns the button pressed. Only Yes clears the path, the picture and the
            ' stored slot; No changes nothing.
            nChoice = MsgBox("Remove current image?", MsgBoxStyle.YesNo)
            If nChoice = vbYes Then
                sPhotograph = ""
                Dim oldImage As Image = PictureBox3.Image
                PictureBox3.Image = Nothing
                If oldImage IsNot Nothing Then oldImage.Dispose()

                ' Stores the now-empty path, so the saved record also loses the photo.
                sSDetails(104) = sPhotograph
                Dim myWDA As New WDABase
                myWDA.save_staff(lStaffrec, "[Photograph]")
                myWDA.Dispose()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same checkbox pattern, using slot 105. The bracketed field name "[Police vetted]" contains a
    ''' space.
    ''' </summary>
    Private Sub chkVetted_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVetted.CheckedChanged
        If bLoading = False Then
            If Trim(txtFamilyname.Text) <> "" Then
                If chkVetted.Checked = True Then
                    sSDetails(105) = "-1"
                Else
                    sSDetails(105) = "0"
                End If
                Dim myWDA As New WDABase
                myWDA.save_staff(lStaffrec, "[Police vetted]")
                myWDA.Dispose()
            ElseIf Trim(txtFamilyname.Text) = "" Then
                MsgBox("No family name specified")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records the text on entry in the same shared sDatain slot the other GotFocus handlers use.
    ''' </summary>
    Private Sub txtApplication_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtApplication.GotFocus
        sDatain = txtApplication.Text
    End Sub

End Class

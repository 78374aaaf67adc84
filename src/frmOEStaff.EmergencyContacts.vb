' Saves the emergency-contact, doctor and medical fields of the staff form one field at a time,
' and adds events to the staff record. Most text fields follow the same three-handler cycle:
' GotFocus copies the current text into sDatain, KeyDown moves focus to the next or previous field
' on Return/Down or Up, and LostFocus compares the text with sDatain. When the text has changed
' and the family name is filled, LostFocus writes it into a fixed slot of sSDetails. It then opens
' a WDABase, calls save_staff with lStaffrec and a bracketed column name, and disposes it. The
' sSDetails slot is always filled before save_staff is called, so that order must be kept whenever
' a field is added. The combo and checkbox handlers also read bLoading, so values set while the
' form is loading are not saved.
Option Strict Off
Option Explicit On

Partial Public Class frmOEStaff
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Sends the staff name to the add-event dialog, runs its setup, and shows it modally. On
    ''' return, every row the dialog marked with a Gold background in column 1 is passed to addevent
    ''' at level 1. The dialog is then closed and disposed, and the event list is redrawn.
    ''' </summary>
    Private Sub cmdAddEvent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddEvent.Click
        frmOEAddevent.sWho = sStaffname
        frmOEAddevent.setup()
        frmOEAddevent.ShowDialog()
        If frmOEAddevent.bSome Then
            ' Row 0 is skipped, so only rows 1 to Rows - 1 are examined; with 5 rows, rows 1 to 4
            ' are checked.
            For l As Integer = 1 To frmOEAddevent.grdEvents.Rows - 1
                ' A Gold back colour on the second cell is the only mark read here to decide which
                ' rows become events.
                If frmOEAddevent.grdEvents.Cell(l, 1).BackColor = Color.Gold Then
                    ' Columns 0, 1, 3 and 4 become sWhich, sDate, sTitle and sCost; column 2 is
                    ' not passed.
                    addevent(1, frmOEAddevent.grdEvents.Cell(l, 0).Text, frmOEAddevent.grdEvents.Cell(l, 1).Text, frmOEAddevent.grdEvents.Cell(l, 3).Text, frmOEAddevent.grdEvents.Cell(l, 4).Text)
                End If
            Next
        End If
        ' The grid is read before Close and Dispose, because after disposal the dialog's cells can
        ' no longer be relied on.
        frmOEAddevent.Close()
        frmOEAddevent.Dispose()
        ' This runs whether or not the dialog reported bSome, so the list is refreshed even when
        ' nothing was added.
        display_events(1, 1)
    End Sub
    ''' <summary>
    ''' Rebuilds the shared sSEvents array for one event and, when a staff record exists, asks
    ''' WDABase to add it at level ilev.
    ''' </summary>
    Private Sub addevent(ByVal ilev As Integer, ByVal sWhich As String, ByVal sDate As String, ByVal sTitle As String, ByVal sCost As String)
        Dim WDAsaf As WDABase
        sSEvents = Nothing
        ' ReDim (20) gives indices 0 to 20; only 1 to 5 are filled, and the rest stay Nothing.
        ReDim sSEvents(20)
        ' Slot 1 takes slot 0 of sSDetails, so sSDetails must already be loaded for the current
        ' staff member.
        sSEvents(1) = sSDetails(0)
        sSEvents(2) = sWhich
        sSEvents(3) = sDate
        sSEvents(4) = sTitle
        ' Slot 5 is always set to the literal "0" here.
        sSEvents(5) = "0"

        ' With lStaffrec at 0 or below, sSEvents is still rebuilt, but nothing is written.
        If lStaffrec > 0 Then
            WDAsaf = New WDABase
            ' The extra parentheses make VB pass a copy of lStaffrec, so even a ByRef parameter
            ' cannot change the form's value.
            WDAsaf.add_staff_event((lStaffrec), ilev)
            WDAsaf.Dispose()
        End If

    End Sub


    ''' <summary>
    ''' Snapshot of the text on entry; the matching LostFocus compares against it to decide whether
    ''' anything changed.
    ''' </summary>
    Private Sub txtEM1Name_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEM1Name.GotFocus
        sDatain = txtEM1Name.Text
    End Sub

    ''' <summary>
    ''' Return and Down both move to the address box. SuppressKeyPress stops the key from also
    ''' reaching the textbox.
    ''' </summary>
    Private Sub txtEM1Name_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEM1Name.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Return Or e.KeyCode = Windows.Forms.Keys.Down Then
            txtEM1Address.Focus()
            e.SuppressKeyPress = True
        End If

    End Sub


    ''' <summary>
    ''' Saves only when both the family name and the first names are non-blank and the text differs
    ''' from the GotFocus snapshot. A blank family name shows a message and empties the field. With
    ''' family "Smith" and blank first names, neither branch runs: the edit stays on screen but is
    ''' not saved.
    ''' </summary>
    Private Sub txtEM1Name_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEM1Name.LostFocus
        Dim WDAS As WDABase

        ' The comparison with sDatain is untrimmed, so adding only a trailing space still counts
        ' as a change and is saved.
        If Trim(txtFamilyname.Text) <> "" And Trim(txtFirstnames.Text) <> "" And txtEM1Name.Text <> sDatain Then
            sSDetails(16) = txtEM1Name.Text
            WDAS = New WDABase
            WDAS.save_staff(lStaffrec, "[EM1Name]")
            WDAS.Dispose()

        ElseIf Trim(txtFamilyname.Text) = "" Then
            ' The field is cleared so the unsaved text is not left showing; sDatain still holds
            ' the old value.
            MsgBox("No Family Name specified")
            txtEM1Name.Text = ""
        End If
    End Sub

    Private Sub txtEM1Address_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEM1Address.GotFocus
        sDatain = txtEM1Address.Text
    End Sub

    ''' <summary>
    ''' Return is not intercepted here, so it reaches the address box as normal; only Down and Up
    ''' move focus.
    ''' </summary>
    Private Sub txtEM1Address_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEM1Address.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Down Then
            cmbEM1Relationship.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtEM1Name.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Uses the same name-and-first-names rule as the contact name, storing into slot 17.
    ''' </summary>
    Private Sub txtEM1Address_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEM1Address.LostFocus
        Dim WDAS As WDABase

        If Trim(txtFamilyname.Text) <> "" And Trim(txtFirstnames.Text) <> "" And txtEM1Address.Text <> sDatain Then
            sSDetails(17) = txtEM1Address.Text
            WDAS = New WDABase
            WDAS.save_staff(lStaffrec, "[EM1Address]")
            WDAS.Dispose()

        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtEM1Address.Text = ""
        End If
    End Sub

    Private Sub cmbEM1Relationship_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEM1Relationship.GotFocus
        sDatain = cmbEM1Relationship.Text
    End Sub

    Private Sub cmbEM1Relationship_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbEM1Relationship.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Return Or e.KeyCode = Windows.Forms.Keys.Down Then
            txtEM1Dphone.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtEM1Address.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' bLoading is checked first, so text set on the combo while the record is being loaded never
    ''' triggers a save.
    ''' </summary>
    Private Sub cmbEM1Relationship_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEM1Relationship.LostFocus
        Dim WDAS As WDABase

        If Not bLoading Then
            ' Unlike the name and address fields, only the family name is required here.
            If Trim(txtFamilyname.Text) <> "" And cmbEM1Relationship.Text <> sDatain Then
                sSDetails(18) = cmbEM1Relationship.Text
                WDAS = New WDABase
                WDAS.save_staff(lStaffrec, "[EM1Relationship]")
                WDAS.Dispose()

            ElseIf Trim(txtFamilyname.Text) = "" Then
                MsgBox("No Family Name specified")

                cmbEM1Relationship.Text = ""
            End If
        End If
    End Sub

    Private Sub txtEM1Dphone_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEM1Dphone.GotFocus
        sDatain = txtEM1Dphone.Text
    End Sub

    Private Sub txtEM1Dphone_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEM1Dphone.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Return Or e.KeyCode = Windows.Forms.Keys.Down Then
            txtEM1Ephone.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            cmbEM1Relationship.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' The phone fields need only a family name and a changed value; slots 19 to 21 hold the first
    ''' contact's day, evening and cell numbers.
    ''' </summary>
    Private Sub txtEM1Dphone_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEM1Dphone.LostFocus
        Dim WDAS As WDABase

        If Trim(txtFamilyname.Text) <> "" And txtEM1Dphone.Text <> sDatain Then
            sSDetails(19) = txtEM1Dphone.Text
            WDAS = New WDABase
            WDAS.save_staff(lStaffrec, "[EM1Dayphone]")
            WDAS.Dispose()

        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtEM1Dphone.Text = ""
        End If
    End Sub

    Private Sub txtEM1Ephone_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEM1Ephone.GotFocus
        sDatain = txtEM1Ephone.Text
    End Sub

    Private Sub txtEM1Ephone_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEM1Ephone.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Return Or e.KeyCode = Windows.Forms.Keys.Down Then
            txtEM1Cphone.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtEM1Dphone.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtEM1Ephone_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEM1Ephone.LostFocus
        Dim WDAS As WDABase

        If Trim(txtFamilyname.Text) <> "" And txtEM1Ephone.Text <> sDatain Then
            sSDetails(20) = txtEM1Ephone.Text
            WDAS = New WDABase
            WDAS.save_staff(lStaffrec, "[EM1Evphone]")
            WDAS.Dispose()

        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtEM1Ephone.Text = ""
        End If
    End Sub

    Private Sub txtEM1Cphone_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEM1Cphone.GotFocus
        sDatain = txtEM1Cphone.Text
    End Sub

    Private Sub txtEM1Cphone_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEM1Cphone.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Return Or e.KeyCode = Windows.Forms.Keys.Down Then
            txtEM2Name.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtEM1Ephone.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtEM1Cphone_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEM1Cphone.LostFocus
        Dim WDAS As WDABase

        ' Stores into slot 21, which is saved as column [EM1Cellphone].
        If Trim(txtFamilyname.Text) <> "" And txtEM1Cphone.Text <> sDatain Then
            sSDetails(21) = txtEM1Cphone.Text
            WDAS = New WDABase
            WDAS.save_staff(lStaffrec, "[EM1Cellphone]")
            WDAS.Dispose()

        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtEM1Cphone.Text = ""
        End If
    End Sub

    Private Sub txtEM2Name_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEM2Name.GotFocus
        sDatain = txtEM2Name.Text
    End Sub

    Private Sub txtEM2Name_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEM2Name.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Return Or e.KeyCode = Windows.Forms.Keys.Down Then
            txtEM2Address.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtEM1Cphone.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' The second contact mirrors the first, using slots 22 to 27, with the same first-names
    ''' requirement for its name and address.
    ''' </summary>
    Private Sub txtEM2Name_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEM2Name.LostFocus
        Dim WDAS As WDABase

        If Trim(txtFamilyname.Text) <> "" And Trim(txtFirstnames.Text) <> "" And txtEM2Name.Text <> sDatain Then
            sSDetails(22) = txtEM2Name.Text
            WDAS = New WDABase
            WDAS.save_staff(lStaffrec, "[EM2Name]")
            WDAS.Dispose()

        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")

            txtEM2Name.Text = ""
        End If
    End Sub

    Private Sub txtEM2Address_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEM2Address.GotFocus
        sDatain = txtEM2Address.Text
    End Sub

    ''' <summary>
    ''' Return is not intercepted here either; only Down and Up move focus.
    ''' </summary>
    Private Sub txtEM2Address_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEM2Address.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Down Then
            cmbEM2Relationship.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtEM2Name.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtEM2Address_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEM2Address.LostFocus
        Dim WDAS As WDABase

        If Trim(txtFamilyname.Text) <> "" And Trim(txtFirstnames.Text) <> "" And txtEM2Address.Text <> sDatain Then
            sSDetails(23) = txtEM2Address.Text
            WDAS = New WDABase
            WDAS.save_staff(lStaffrec, "[EM2Address]")
            WDAS.Dispose()

        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtEM2Address.Text = ""
        End If
    End Sub

    Private Sub cmbEM2Relationship_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEM2Relationship.GotFocus
        sDatain = cmbEM2Relationship.Text
    End Sub

    Private Sub cmbEM2Relationship_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbEM2Relationship.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Return Or e.KeyCode = Windows.Forms.Keys.Down Then
            txtEM2Dphone.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtEM2Address.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Guarded by bLoading in the same way as the first contact's relationship combo.
    ''' </summary>
    Private Sub cmbEM2Relationship_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEM2Relationship.LostFocus
        Dim WDAS As WDABase

        If Not bLoading Then
            If Trim(txtFamilyname.Text) <> "" And cmbEM2Relationship.Text <> sDatain Then
                sSDetails(24) = cmbEM2Relationship.Text
                WDAS = New WDABase
                WDAS.save_staff(lStaffrec, "[EM2Relationship]")
                WDAS.Dispose()

            ElseIf Trim(txtFamilyname.Text) = "" Then
                MsgBox("No Family Name specified")

                cmbEM2Relationship.Text = ""
            End If
        End If
    End Sub


    Private Sub txtEM2Dphone_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEM2Dphone.GotFocus
        sDatain = txtEM2Dphone.Text
    End Sub

    Private Sub txtEM2Dphone_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEM2Dphone.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Return Or e.KeyCode = Windows.Forms.Keys.Down Then
            txtEM2Ephone.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            cmbEM2Relationship.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtEM2Dphone_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEM2Dphone.LostFocus
        Dim WDAS As WDABase

        If Trim(txtFamilyname.Text) <> "" And txtEM2Dphone.Text <> sDatain Then
            sSDetails(25) = txtEM2Dphone.Text
            WDAS = New WDABase
            WDAS.save_staff(lStaffrec, "[EM2Dayphone]")
            WDAS.Dispose()

        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtEM2Dphone.Text = ""
        End If
    End Sub

    Private Sub txtEM2Ephone_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEM2Ephone.GotFocus
        sDatain = txtEM2Ephone.Text
    End Sub

    Private Sub txtEM2Ephone_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEM2Ephone.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Return Or e.KeyCode = Windows.Forms.Keys.Down Then
            txtEM2Cphone.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtEM2Dphone.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtEM2Ephone_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEM2Ephone.LostFocus
        Dim WDAS As WDABase

        If Trim(txtFamilyname.Text) <> "" And txtEM2Ephone.Text <> sDatain Then
            sSDetails(26) = txtEM2Ephone.Text
            WDAS = New WDABase
            WDAS.save_staff(lStaffrec, "[EM2Evphone]")
            WDAS.Dispose()

        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")

            txtEM2Ephone.Text = ""
        End If
    End Sub

    Private Sub txtEM2Cphone_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEM2Cphone.GotFocus
        sDatain = txtEM2Cphone.Text
    End Sub

    ''' <summary>
    ''' Only Up is handled, moving back to the evening phone.
    ''' </summary>
    Private Sub txtEM2Cphone_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEM2Cphone.KeyDown, txtEM1Cphone.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Up Then
            txtEM2Ephone.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtEM2Cphone_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEM2Cphone.LostFocus
        Dim WDAS As WDABase

        If Trim(txtFamilyname.Text) <> "" And txtEM2Cphone.Text <> sDatain Then
            sSDetails(27) = txtEM2Cphone.Text
            WDAS = New WDABase
            WDAS.save_staff(lStaffrec, "[EM2Cellphone]")
            WDAS.Dispose()

        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtEM2Cphone.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the doctor label, then saves the selected name into slot 28. There is no
    ''' comparison with sDatain or check of bLoading, so every selection change with a family name
    ''' present is written.
    ''' </summary>
    Private Sub cmbDoctors_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDoctors.SelectedIndexChanged
        Dim WDAS As WDABase

        ' The label is updated before the family-name check, so it changes even when the selection
        ' is then rejected.
        display_doctor()
        If Trim(txtFamilyname.Text) <> "" Then
            sSDetails(28) = cmbDoctors.Text
            WDAS = New WDABase
            WDAS.save_staff(lStaffrec, "[Doctor]")
            WDAS.Dispose()

        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            cmbDoctors.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Looks up the selected doctor in sDoctors and shows the matching phone and remaining details
    ''' in lblDoctor.
    ''' </summary>
    Private Sub display_doctor()
        Dim l As Integer
        Dim sTemp As String = ""
        Dim ss As String

        ' sDoctors holds records separated by "|", each beginning name~. Prefixing "|" lets the
        ' first record match and anchors the search to the start of a whole name, so "Lee" does
        ' not match inside "Ashlee~".
        l = InStr("|" & sDoctors, "|" & cmbDoctors.Text & "~")
        If l > 0 Then
            ' Trace with "Dr A~555~Main St|Dr B~...": the text after the name's "~" gives "555",
            ' and the text up to the next "|" gives "Main St". The label then reads "Phone : 555",
            ' a carriage return, and "Main St".
            ss = sRight(sDoctors, Len(sDoctors) - l)
            l = InStr(ss, "~")

            If l > 0 Then
                ss = sRight(ss, Len(ss) - l)
                l = InStr(ss, "~")

                If l > 0 Then
                    ' Chr(13) is a bare carriage return that starts the second label line.
                    sTemp = "Phone : " & sLeft(ss, l - 1) & Chr(13)
                    ss = sRight(ss, Len(ss) - l)
                    ' If the matched record is last and has no trailing "|", only the phone line
                    ' is shown.
                    l = InStr(ss, "|")
                    If l > 0 Then
                        sTemp = sTemp & sLeft(ss, l - 1)
                    End If
                End If
            End If
        End If
        ' When no record matches, or a delimiter is missing, sTemp stays empty and the label is
        ' cleared.
        lblDoctor.Text = sTemp
    End Sub

    Private Sub txtComcard_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComCard.GotFocus
        sDatain = txtComCard.Text
    End Sub

    Private Sub txtComcard_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtComCard.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Return Or e.KeyCode = Windows.Forms.Keys.Down Then
            txtEM1Cphone.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtEM1Dphone.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Stores into slot 29, saved as column [CommunityCard], under the family-name rule.
    ''' </summary>
    Private Sub txtComcard_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComCard.LostFocus
        Dim WDAS As WDABase

        If Trim(txtFamilyname.Text) <> "" And txtComCard.Text <> sDatain Then
            sSDetails(29) = txtComCard.Text
            WDAS = New WDABase
            WDAS.save_staff(lStaffrec, "[CommunityCard]")
            WDAS.Dispose()

        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")

            txtComCard.Text = ""
        End If
    End Sub

    Private Sub txtMedicalert_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMedicalert.GotFocus
        sDatain = txtMedicalert.Text
    End Sub

    Private Sub txtMedicalert_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMedicalert.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Return Or e.KeyCode = Windows.Forms.Keys.Down Then
            txtEM1Cphone.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtEM1Dphone.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Stores into slot 30, saved as column [Medic Alert].
    ''' </summary>
    Private Sub txtMedicalert_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMedicalert.LostFocus
        Dim WDAS As WDABase

        If Trim(txtFamilyname.Text) <> "" And txtMedicalert.Text <> sDatain Then
            sSDetails(30) = txtMedicalert.Text
            WDAS = New WDABase
            WDAS.save_staff(lStaffrec, "[Medic Alert]")
            WDAS.Dispose()

        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtMedicalert.Text = ""
        End If
    End Sub

    Private Sub txtTetdate_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTetdate.GotFocus
        sDatain = txtTetdate.Text
    End Sub

    Private Sub txtTetdate_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTetdate.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Return Or e.KeyCode = Windows.Forms.Keys.Down Then
            txtEM1Cphone.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtEM1Dphone.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' The entered text is passed through check_date. Its result is written back to the textbox
    ''' before being stored in slot 35, so the displayed and saved values are the same.
    ''' </summary>
    Private Sub txtTetdate_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTetdate.LostFocus
        Dim WDAS As WDABase

        Dim sDate As String
        If Trim(txtFamilyname.Text) <> "" And txtTetdate.Text <> sDatain Then
            sDate = check_date(txtTetdate.Text)
            txtTetdate.Text = sDate
            sSDetails(35) = txtTetdate.Text
            WDAS = New WDABase
            WDAS.save_staff(lStaffrec, "[Tetanus date]")
            WDAS.Dispose()

        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtTetdate.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Saves only for an existing record (lStaffrec &gt; 0) outside loading. There is no
    ''' family-name check, and every change of the checkbox is written.
    ''' </summary>
    Private Sub chkPanadol_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPanadol.CheckedChanged
        If lStaffrec > 0 And Not bLoading Then

            If chkPanadol.Checked Then
                ' Checked is stored as "-1", matching VB's integer value for True; unchecked is
                ' "0".
                sSDetails(37) = "-1"
            Else
                sSDetails(37) = "0"
            End If
            Dim WDAS As WDABase
            WDAS = New WDABase
            WDAS.save_staff(lStaffrec, "[Panadol]")
            WDAS.Dispose()

        End If
    End Sub

    Private Sub txtMedications_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMedications.GotFocus
        sDatain = txtMedications.Text
    End Sub

    Private Sub txtMedications_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMedications.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Down Then
            txtInjuries.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtTetdate.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Stores into slot 102, which is not next to the other medical slots, saved as column
    ''' [Medications approved].
    ''' </summary>
    Private Sub txtMedications_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMedications.LostFocus
        Dim WDAS As WDABase

        If Trim(txtFamilyname.Text) <> "" And txtMedications.Text <> sDatain Then
            sSDetails(102) = txtMedications.Text
            WDAS = New WDABase
            WDAS.save_staff(lStaffrec, "[Medications approved]")
            WDAS.Dispose()

        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")
            txtMedications.Text = ""
        End If
    End Sub

    Private Sub txtInjuries_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInjuries.GotFocus
        sDatain = txtInjuries.Text
    End Sub

    Private Sub txtInjuries_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInjuries.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Down Then
            txtDiet.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtMedications.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Stores into slot 33, saved as column [Majorinjuries].
    ''' </summary>
    Private Sub txtInjuries_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInjuries.LostFocus
        Dim WDAS As WDABase

        If Trim(txtFamilyname.Text) <> "" And txtInjuries.Text <> sDatain Then
            sSDetails(33) = txtInjuries.Text
            WDAS = New WDABase
            WDAS.save_staff(lStaffrec, "[Majorinjuries]")
            WDAS.Dispose()

        ElseIf Trim(txtFamilyname.Text) = "" Then
            MsgBox("No Family Name specified")

            txtInjuries.Text = ""
        End If
    End Sub

    Private Sub txtDiet_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDiet.GotFocus
        sDatain = txtDiet.Text
    End Sub

    ''' <summary>
    ''' Down moves to txtGeneral and Up back to txtInjuries; Return is left for the diet box itself.
    ''' </summary>
    Private Sub txtDiet_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDiet.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Down Then
            txtGeneral.Focus()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            txtInjuries.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub


End Class

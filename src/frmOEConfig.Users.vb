Partial Public Class frmOEConfig
    Inherits System.Windows.Forms.Form

    '***************************************************************************************************************************************************************
    '* USERS : [Users] by logon, with their name, email and rights (character 21 the web links, 22 the visible documents)
    '***************************************************************************************************************************************************************
    Private Sub cmdUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUsers.Click
        ' TabConfig page 2 holds the user editor.
        highlight(cmdUsers, 2)
        load_users()
    End Sub

    ''' <summary>
    ''' Lists the users: column 0 their ID, 1 the logon, 2 the name, and hidden 3 the email and 4
    ''' the rights. The chosen user (luserrec) keeps its row in lUserrow.
    ''' </summary>
    Private Sub load_users()
        Dim wda As New WDABase
        Dim table As New DataTable
        Dim i, c As Integer
        ' Users are sorted by name, so grid rows do not follow [ID]. The hidden column 0 keeps
        ' each row's ID.
        wda.SQL = "SELECT [ID],[Logon],[Name],[Email],[Rights] FROM [Users] ORDER BY [Name]"
        wda.FillDataTable(table)
        ' lUserrow is reset first and set again only if the chosen user's ID is found below. A
        ' user who no longer exists therefore leaves it at 0.
        lUserrow = 0
        With grdUsers
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 5
            .Rows = table.Rows.Count + 1
            .Column(0).Width = 0
            .Column(1).Width = 120
            .Column(2).Width = 200
            .Column(3).Width = 0
            .Column(4).Width = 0
            .Cell(0, 1).Text = "Logon"
            .Cell(0, 2).Text = "Name"
            For i = 0 To table.Rows.Count - 1
                For c = 0 To 4
                    ' All five fields are written, including the hidden email and rights columns
                    ' that grdUsers_Click and save_user read back.
                    .Cell(i + 1, c).Text = "" & table.Rows(i).Item(c).ToString
                Next
                ' This finds the chosen user's row again after a reload, since sorting by name can
                ' move it, for example after a name change.
                If table.Rows(i).Item(0) = luserrec Then lUserrow = i + 1
            Next
        End With
        table.Dispose()
        wda.Dispose()
    End Sub

    Private Sub grdUsers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdUsers.Click
        Dim y As Integer = grdUsers.MouseRow
        If y > 0 Then
            lUserrow = y
            ' Val reads the ID from the hidden column. luserrec then makes save_user update this
            ' user rather than insert a new one.
            luserrec = Val(grdUsers.Cell(y, 0).Text)
            ' Setting the check boxes raises CheckedChanged, which runs save_user. bSetting makes
            ' save_user return at once, so showing a user writes nothing.
            bSetting = True
            txtEntrycode.Text = grdUsers.Cell(y, 1).Text
            txtName.Text = grdUsers.Cell(y, 2).Text
            txtUseremail.Text = grdUsers.Cell(y, 3).Text
            ' Rights is a string of flag characters: character 21 drives CheckBox9 and 22 drives
            ' chkVisidocs. Mid returns an empty string past the end, so shorter rights leave both
            ' unticked.
            CheckBox9.Checked = Mid(grdUsers.Cell(y, 4).Text, 21, 1) = "1"
            chkVisidocs.Checked = Mid(grdUsers.Cell(y, 4).Text, 22, 1) = "1"
            bSetting = False
        End If
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' A new user is stored once a logon is typed.
        luserrec = 0
        lUserrow = 0
        bSetting = True
        txtEntrycode.Text = ""
        txtName.Text = ""
        txtUseremail.Text = ""
        CheckBox9.Checked = False
        chkVisidocs.Checked = False
        bSetting = False
        txtEntrycode.Focus()
    End Sub

    Private Sub save_user(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEntrycode.LostFocus, txtName.LostFocus, _
            txtUseremail.LostFocus, CheckBox9.CheckedChanged, chkVisidocs.CheckedChanged
        Dim wda As New WDABase
        Dim table As New DataTable
        Dim sUserrights As String = ""
        ' This handler runs for every listed event. It does nothing while boxes are being filled
        ' or while the logon box is empty, so a new user is stored only once a logon is typed.
        If bSetting Or txtEntrycode.Text = "" Then Exit Sub
        ' Starting from the chosen user's stored rights keeps every character other than 21 and 22
        ' as it was.
        If lUserrow > 0 Then sUserrights = grdUsers.Cell(lUserrow, 4).Text
        ' The rights are padded with "0" to at least 22 characters so both Mid assignments have a
        ' place to write. An empty string becomes 22 zeros, and "1101" gains 18 zeros.
        If Len(sUserrights) < 22 Then sUserrights = sUserrights & StrDup(22 - Len(sUserrights), "0")
        ' The Mid statement replaces one character in place and leaves the length unchanged.
        Mid(sUserrights, 21, 1) = IIf(CheckBox9.Checked, "1", "0")
        Mid(sUserrights, 22, 1) = IIf(chkVisidocs.Checked, "1", "0")
        If luserrec = 0 Then
            wda.SQL = "INSERT INTO [Users] ([Logon],[Name],[Email],[Rights]) VALUES (?,?,?,?)"
        Else
            wda.SQL = "UPDATE [Users] SET [Logon] = ?, [Name] = ?, [Email] = ?, [Rights] = ? WHERE [ID] = ?"
        End If
        wda.InitialiseCommand()
        wda.Command.Parameters.AddWithValue("Logon", txtEntrycode.Text)
        wda.Command.Parameters.AddWithValue("Name", txtName.Text)
        wda.Command.Parameters.AddWithValue("Email", txtUseremail.Text)
        wda.Command.Parameters.AddWithValue("Rights", sUserrights)
        ' The ? marks are filled in the order parameters are added: logon, name, email, rights,
        ' and then, for an update only, the ID.
        If luserrec > 0 Then wda.Command.Parameters.AddWithValue("ID", luserrec)
        wda.ExecuteStoredProcedure()
        wda.Dispose()
        If luserrec = 0 Then
            wda = New WDABase
            ' After an insert, the new user's ID is taken as the highest [ID]. Later edits of the
            ' same user then update that row instead of inserting again.
            wda.SQL = "SELECT MAX([ID]) FROM [Users]"
            wda.FillDataTable(table)
            luserrec = table.Rows(0).Item(0)
            wda.Dispose()
        End If
        ' The user the program runs as takes the change at once.
        If txtEntrycode.Text = sLogon Then
            sUsername = txtName.Text
            sUseremail = txtUseremail.Text
            sRights = sUserrights
        End If
        ' Reloading shows the change and finds lUserrow again from luserrec.
        load_users()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' The chosen user is removed; the boxes are cleared and the list read again, as for an add.
        Dim wda As WDABase
        ' AndAlso means the confirm box appears only when a user is chosen.
        If luserrec > 0 AndAlso MsgBox("Remove the user : " & txtEntrycode.Text & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            wda = New WDABase
            wda.SQL = "DELETE FROM [Users] WHERE [ID] = ?"
            wda.InitialiseCommand()
            wda.Command.Parameters.AddWithValue("ID", luserrec)
            wda.ExecuteStoredProcedure()
            wda.Dispose()
            cmdAdd_Click(sender, e)
            load_users()
        End If
    End Sub

    '***************************************************************************************************************************************************************
    '* LINKS : "CMPath" is "KAMAR", the MUSAC path, or empty for neither
    '***************************************************************************************************************************************************************
    Private Sub cmdLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLinks.Click
        ' Only exactly "KAMAR" picks Kamar. Any other non-empty value is taken as the MUSAC path
        ' and shown, and an empty value picks neither. txtCMPath is left as it was in the other
        ' two cases.
        Dim s As String = get_default("CMPath")
        highlight(cmdLinks, 1)
        If s = "KAMAR" Then
            optKamar.Checked = True
        ElseIf s <> "" Then
            optMUSAC.Checked = True
            txtCMPath.Text = s
        Else
            optNeither.Checked = True
        End If
    End Sub

    Private Sub save_cmpath(ByVal sender As Object, ByVal e As System.EventArgs) Handles optKamar.Click, optMUSAC.Click, optNeither.Click, txtCMPath.LostFocus
        ' This runs on any option click and on leaving the path box. Choosing MUSAC with an empty
        ' path box stores an empty string, which reads back as neither.
        If optKamar.Checked Then
            save_default("CMPath", "KAMAR")
        ElseIf optMUSAC.Checked Then
            save_default("CMPath", txtCMPath.Text)
        Else
            save_default("CMPath", "")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' What the Staff screen's Kamar import (import_process_kamar) reads, in its column order.
        MsgBox("To link to Kamar, choose Kamar above, export the staff from Kamar as the file selbetorstaff.csv and put it in the program's folder : " & sApppath & vbCrLf & vbCrLf & _
            "Each staff member is a line, each value followed by a comma: code, position, family name, first names, (not read), address 1, address 2, address 3, home phone, (not read), cell phone, school email, home email, vehicle registration, emergency contact name, address, day phone, cell phone, licence number, doctor, emergency contact relationship. A line holding ""Family Name"" is a heading and is skipped." & vbCrLf & vbCrLf & _
            "The Staff screen then offers ""Update staff from Kamar"". Students are not read from Kamar: the Students screen imports from MUSAC (cm.mdb) only.")
    End Sub

    '***************************************************************************************************************************************************************
    '* OTHER DEFAULT SETTINGS : the principal, the hidden RAMS tabs, the user documents ("folder^file|") and the signposts ("step^days|")
    '***************************************************************************************************************************************************************
    Private Sub cmdOthers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOthers.Click
        highlight(cmdOthers, 5)
        txtPrincipal.Text = get_default("Principal")
        chkHazards.Checked = get_default("Hide Hazards") = "True"
        chkRisks.Checked = get_default("Hide Risks") = "True"
        chkSAP.Checked = get_default("Hide SAP") = "True"
        ' User documents fill columns 0 and 1 with no blank rows. Signposts fill columns 1 and 2
        ' with five blank rows.
        display_pairs(grdUserdocs, "User documents", 0, 0)
        display_pairs(grdSignposts, "Signposts", 1, 5)
    End Sub

    ''' <summary>
    ''' Fills a grid from the "a^b|" list under sKey, a in column iCol and b beside it, with iBlank
    ''' blank rows after for new entries.
    ''' </summary>
    Private Sub display_pairs(ByVal grd As FlexCell.Grid, ByVal sKey As String, ByVal iCol As Integer, ByVal iBlank As Integer)
        Dim sRec As String
        Dim sPair() As String
        ' Rows = 1 keeps only the heading; one row is then added for each non-empty record.
        grd.Rows = 1
        ' Empty pieces, such as the one after the final bar, are skipped.
        For Each sRec In Split(get_default(sKey), "|")
            If sRec <> "" Then
                ' A "^" is added so a record without one still splits into two parts, the second
                ' empty. So "a" gives "a" and "", and "a^b" gives "a" and "b". Anything after a
                ' second "^" is dropped.
                sPair = Split(sRec & "^", "^")
                grd.Rows = grd.Rows + 1
                grd.Cell(grd.Rows - 1, iCol).Text = sPair(0)
                grd.Cell(grd.Rows - 1, iCol + 1).Text = sPair(1)
            End If
        Next
        grd.Rows = grd.Rows + iBlank
    End Sub

    Private Sub txtPrincipal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrincipal.LostFocus
        save_default("Principal", txtPrincipal.Text)
    End Sub

    '***************************************************************************************************************************************************************
    '* SENDING EMAILS
    '***************************************************************************************************************************************************************
    Private Sub cmdEmails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEmails.Click
        highlight(cmdEmails, 0)
        txtEmail.Text = get_default("School email address")
        txtProvider.Text = get_default("Provider")
        txtCoordinator.Text = get_default("Coordinator email address")
    End Sub

    Private Sub txtEmail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmail.LostFocus, txtProvider.LostFocus, txtCoordinator.LostFocus
        ' All three addresses are saved, whichever box lost focus.
        save_default("School email address", txtEmail.Text)
        save_default("Provider", txtProvider.Text)
        save_default("Coordinator email address", txtCoordinator.Text)
    End Sub

    '***************************************************************************************************************************************************************
    '* MEETING TIMES : "Monday times" ... "Sunday times" are "09:00|09:30|", one day a column
    '***************************************************************************************************************************************************************
    Private ReadOnly sDays() As String = {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday"}

    Private Sub cmdTimes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTimes.Click
        Dim sTimes() As String
        Dim c, i As Integer
        highlight(cmdTimes, 4)
        bSetting = True
        ' bSetting stops chkAlarm_CheckedChanged from saving while these controls are filled.
        chkAlarm.Checked = get_default("Alarm active") = "1"
        ' The alarm choices are added only on the first visit, so they are not repeated.
        If cmbAlarm.Items.Count = 0 Then cmbAlarm.Items.AddRange(New Object() {"5", "10", "15", "30", "60"})
        cmbAlarm.Text = get_default("Alarm advance")
        RadioButton2.Checked = get_default("Schedule display") = "Week"
        RadioButton3.Checked = get_default("Schedule display") = "Month"
        ' Day view is the fallback for any stored value other than "Week" or "Month", including an
        ' empty one.
        RadioButton1.Checked = Not (RadioButton2.Checked Or RadioButton3.Checked)
        With vsfSched
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 8
            .Rows = 1
            .Column(0).Width = 0
            For c = 1 To 7
                .Column(c).Width = 90
                .Cell(0, c).Text = sDays(c - 1)
                ' Each day's key is its name plus " times", for example "Monday times".
                sTimes = Split(get_default(sDays(c - 1) & " times"), "|")
                ' "09:00|09:30|" splits into three parts, the last one empty, so the grid grows to
                ' at least 8 rows. The grid only grows across days, so it fits the longest day
                ' with blank rows to spare.
                If .Rows < sTimes.Length + 5 Then .Rows = sTimes.Length + 5
                For i = 0 To sTimes.Length - 1
                    .Cell(i + 1, c).Text = sTimes(i)
                Next
            Next
        End With
        bSetting = False
    End Sub

    Private Sub vsfSched_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles vsfSched.Leave
        Dim s As String
        Dim c, i As Integer
        For c = 1 To 7
            s = ""
            For i = 1 To vsfSched.Rows - 1
                ' Blank cells are skipped, so gaps close and each day is stored packed, for
                ' example "09:00|09:30|".
                If vsfSched.Cell(i, c).Text <> "" Then s = s & vsfSched.Cell(i, c).Text & "|"
            Next
            save_default(sDays(c - 1) & " times", s)
        Next
    End Sub

    Private Sub vsfSched_MouseDown(ByVal Sender As Object, ByVal e As MouseEventArgs) Handles vsfSched.MouseDown
        ' A right click on an entry inserts a blank one above it; on a blank entry it removes it.
        Dim x As Integer = vsfSched.MouseCol
        Dim y, i As Integer
        y = vsfSched.MouseRow
        ' Only right clicks on a day column below the heading act.
        If e.Button = MouseButtons.Right And y > 0 And x > 0 Then
            If vsfSched.Cell(y, x).Text = "" Then
                ' Removing shifts every later entry in that column up by one and blanks the last
                ' row; the row count stays the same.
                For i = y To vsfSched.Rows - 2
                    vsfSched.Cell(i, x).Text = vsfSched.Cell(i + 1, x).Text
                Next
                vsfSched.Cell(vsfSched.Rows - 1, x).Text = ""
            Else
                ' Inserting first adds a row so the column's last entry has room, then shifts
                ' entries from y downward by one, leaving row y blank. The other columns gain an
                ' empty row at the bottom. Nothing is stored until vsfSched_Leave.
                vsfSched.Rows = vsfSched.Rows + 1
                For i = vsfSched.Rows - 1 To y + 1 Step -1
                    vsfSched.Cell(i, x).Text = vsfSched.Cell(i - 1, x).Text
                Next
                vsfSched.Cell(y, x).Text = ""
            End If
        End If
    End Sub

    Private Sub chkAlarm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAlarm.CheckedChanged, cmbAlarm.LostFocus, _
            cmbAlarm.SelectedIndexChanged, RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged
        ' Any change saves all three settings together, and nothing is written while
        ' cmdTimes_Click is filling the controls.
        If bSetting Then Exit Sub
        save_default("Alarm active", IIf(chkAlarm.Checked, "1", "0"))
        save_default("Alarm advance", cmbAlarm.Text)
        ' "Week" and "Month" are stored by name and anything else as "Day", matching the fallback
        ' used when loading.
        save_default("Schedule display", IIf(RadioButton2.Checked, "Week", IIf(RadioButton3.Checked, "Month", "Day")))
    End Sub

End Class

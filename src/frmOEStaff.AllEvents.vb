' Adds the date fields for application, approval and expiry, two email buttons and an All events
' tab to the staff form. When a date field loses focus, its text is reformatted and saved only if
' a family name exists and the text differs from sDatain, the text captured when the field took
' focus. Enter and the arrow keys move focus between the three date fields. The All events tab
' fills grdAll from one database per year. Clicking a row then copies that row's hidden columns
' into four labels.
Partial Public Class frmOEStaff
    Inherits System.Windows.Forms.Form

    Private Sub txtApplication_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtApplication.LostFocus
        ' Saves only when a family name is present and the text differs from sDatain, so leaving
        ' the field with an unchanged date causes no database write.
        If Trim(txtFamilyname.Text) <> "" And txtApplication.Text <> sDatain Then
            txtApplication.Text = check_date(txtApplication.Text)
            ' The value goes into sSDetails before save_staff runs, and save_staff itself receives
            ' only the record number and the bracketed column name.
            sSDetails(106) = txtApplication.Text
            Dim KWrapper As New WDABase()
            KWrapper.save_staff(lStaffrec, "[Application date]")
            KWrapper.Dispose()
        Else
            ' With no family name the entry is refused and cleared. With a name but unchanged text
            ' nothing happens.
            If Trim(txtFamilyname.Text) = "" Then
                MsgBox("No Family name specified")
                txtApplication.Text = ""

            End If
        End If
    End Sub

    Private Sub txtApproval_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtApproval.GotFocus
        ' Captured here so that the LostFocus handler can tell whether the user changed the date.
        sDatain = txtApproval.Text
    End Sub
    Private Sub txtApproval_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtApproval.LostFocus
        If Trim(txtFamilyname.Text) <> "" And txtApproval.Text <> sDatain Then
            txtApproval.Text = check_date(txtApproval.Text)
            sSDetails(107) = txtApproval.Text
            Dim KWrapper As New WDABase()
            KWrapper.save_staff(lStaffrec, "[Approval date]")
            KWrapper.Dispose()
        Else
            If Trim(txtFamilyname.Text) = "" Then
                MsgBox("No Family name specified")
                txtApproval.Text = ""

            End If
        End If
    End Sub
    Private Sub txtExpiry_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExpiry.GotFocus
        sDatain = txtExpiry.Text
    End Sub
    Private Sub txtExpiry_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExpiry.LostFocus
        If Trim(txtFamilyname.Text) <> "" And txtExpiry.Text <> sDatain Then
            txtExpiry.Text = check_date(txtExpiry.Text)
            sSDetails(108) = txtExpiry.Text
            Dim KWrapper As New WDABase()
            KWrapper.save_staff(lStaffrec, "[Expiry date]")
            KWrapper.Dispose()
        Else
            If Trim(txtFamilyname.Text) = "" Then
                MsgBox("No Family name specified")
                txtExpiry.Text = ""
            End If
        End If
    End Sub

    Private Sub txtApplication_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtApplication.KeyDown
        ' Enter and Down move forward to the approval date, while Up goes back to txtVeh2Reg.
        ' SuppressKeyPress stops the key from also reaching the text box.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            txtApproval.Focus()
            e.SuppressKeyPress = True
        Else
            If e.KeyCode = Keys.Up Then
                txtVeh2Reg.Focus()
                e.SuppressKeyPress = True
            End If
        End If
    End Sub

    Private Sub txtApproval_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtApproval.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            txtExpiry.Focus()
            e.SuppressKeyPress = True
        Else
            If e.KeyCode = Keys.Up Then
                txtApplication.Focus()
                e.SuppressKeyPress = True
            End If
        End If
    End Sub
    Private Sub txtExpiry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtExpiry.KeyDown
        ' Expiry is the last field in this chain, so only Up is handled, and Enter and Down reach
        ' the text box as normal.
        If e.KeyCode = Keys.Up Then
            txtApproval.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' The address and a subject built from sSitename and the person's names are placed on
        ' frmOESendemail before it is shown modally. A blank address shows a message instead.
        If txtSchoolemail.Text <> "" Then
            frmOESendemail.cmbMailto.Text = txtSchoolemail.Text
            frmOESendemail.txtSubject.Text = "Message from " & sSitename & " to " & txtFirstnames.Text & " " & txtFamilyname.Text
            frmOESendemail.ShowDialog()
        Else
            MsgBox("No email address specified")
        End If
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Same as Button9 but uses the home address.
        If txtHomeemail.Text <> "" Then
            frmOESendemail.cmbMailto.Text = txtHomeemail.Text
            frmOESendemail.txtSubject.Text = "Message from " & sSitename & " to " & txtFirstnames.Text & " " & txtFamilyname.Text
            frmOESendemail.ShowDialog()
        Else
            MsgBox("No email address specified")
        End If
    End Sub

    Private Sub cmdAllevents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAllevents.Click
        ' clear_buttons runs first so that the colours set below are applied after it.
        clear_buttons()
        cmdAllevents.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdAllevents.ForeColor = Color.White
        TabControl1.SelectedIndex = 8
        lblTop.Text = "All events attended by " & sStaffname
        load_all_events()
    End Sub
    ''' <summary>
    ''' Rebuilds grdAll from scratch. For each year's database, a first pass adds the staff member's
    ''' event rows, then a second pass over the same connection fills the hidden detail columns for
    ''' only the rows that year added.
    ''' </summary>
    Private Sub load_all_events()
        Dim e, i, j, k As Integer
        Dim cmd As OleDb.OleDbCommand
        Dim cnn As OleDb.OleDbConnection
        Dim da As OleDb.OleDbDataAdapter
        Dim sCnstring, sSelstring, sDate As String
        Dim dt As DataTable
        Dim dt1 As DataTable

        With grdAll
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 7
            .AllowUserSort = False
            ' Columns 0, 4, 5 and 6 have zero width. Column 0 keeps the event ID for the lookup
            ' below, and columns 4 to 6 keep the date range, TIC and location for
            ' grdAll_MouseDown.
            .Column(0).Width = 0
            .Column(1).Width = 70
            .Column(2).Width = 80
            .Column(3).Width = 280
            .Column(4).Width = 0
            .Column(5).Width = 0
            .Column(6).Width = 0
            .BorderColor = Color.Chocolate
            .CellBorderColor = Color.Chocolate
            .CellBorderColorFixed = Color.Chocolate
            .BorderStyle = FlexCell.BorderStyleEnum.Solid
            .BorderColor = Color.Chocolate
            ' Rows is raised to 21 while the headers are written, then cut to 1 so that only the
            ' header row remains and each event is appended after it.
            .Rows = 21
            .Cell(0, 1).Text = "Year:"
            .Cell(0, 2).Text = "Date"
            .Cell(0, 3).Text = "Event"
            .Rows = 1
        End With
        clear_Edisplay()
        ' Each year has its own database, solvelix<year>.mdb, and missing years are skipped. In 2014
        ' this checks solvelix2011.mdb to solvelix2014.mdb.
        For k = 2011 To Val(Year(Today))
            sCnstring = sDbasepath & "\solvelix" & k.ToString & ".mdb"
            ' Dir returns an empty string when the file does not exist, so a year with no database
            ' is skipped without opening a connection.
            If Dir(sCnstring) <> "" Then
                cnn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
                            "Data Source=" & sCnstring & ";")

                ' Select * is read by position below, with item 2 as event ID, item 3 as date and
                ' item 4 as event name, so the table's column order must match.
                sSelstring = "Select * from [Staff Events] where [Staff ID] = " & lStaffrec
                cmd = New OleDb.OleDbCommand(sSelstring, cnn)
                cmd.CommandType = CommandType.Text
                da = New OleDb.OleDbDataAdapter()
                da.SelectCommand = cmd

                dt = New DataTable()
                ' Fill opens the closed connection for the query and closes it again afterwards.
                da.Fill(dt)
                ' j marks the first row this year adds, and with no events it equals Rows, so the
                ' detail loop does nothing. For example, after a header and two 2011 rows, 2012
                ' starts at j = 3 and adds rows 3 and 4.
                j = grdAll.Rows
                If dt.Rows.Count > 0 Then
                    With grdAll
                        For i = 0 To dt.Rows.Count - 1
                            If i = 0 Then j = .Rows
                            .Rows = .Rows + 1
                            .Cell(.Rows - 1, 0).Text = dt.Rows(i).Item(2).ToString
                            .Cell(.Rows - 1, 1).Text = k.ToString
                            sDate = dt.Rows(i).Item(3).ToString
                            If IsDate(sDate) Then
                                ' CDate turns the text into a date, and assigning that back to the
                                ' string formats it in the current culture, so dates from every
                                ' year share one format.
                                sDate = CDate(sDate)
                                .Cell(.Rows - 1, 2).Text = sDate
                            Else
                                .Cell(.Rows - 1, 2).Text = ""
                            End If
                            .Cell(.Rows - 1, 3).Text = dt.Rows(i).Item(4).ToString
                        Next
                    End With
                End If
                dt.Dispose()
                da.Dispose()
                cmd.Dispose()
                With grdAll
                    ' Only rows from j onward are looked up, because they came from this year's
                    ' database, the one cnn points at. Earlier rows came from other files.
                    For e = j To .Rows - 1
                        ' Rows without a positive event ID get no details.
                        If Val(grdAll.Cell(e, 0).Text) > 0 Then
                            sSelstring = "Select [Startdate], [Enddate], [TIC], [Location] from [Events] where [ID] = ?"
                            cmd = New OleDb.OleDbCommand(sSelstring, cnn)
                            cmd.CommandType = CommandType.Text
                            ' OleDb binds ? markers by position, so the @ID name plays no part in
                            ' matching.
                            cmd.Parameters.AddWithValue("@ID", Val(grdAll.Cell(e, 0).Text))
                            da = New OleDb.OleDbDataAdapter()
                            da.SelectCommand = cmd
                            dt1 = New DataTable()
                            da.Fill(dt1)
                            If dt1.Rows.Count > 0 Then
                                ' Start and end dates are joined with a hyphen. If the event is
                                ' not found, columns 4 to 6 stay blank.
                                grdAll.Cell(e, 4).Text = dt1.Rows(0).Item(0).ToString & " - " & dt1.Rows(0).Item(1).ToString
                                grdAll.Cell(e, 5).Text = dt1.Rows(0).Item(2).ToString
                                grdAll.Cell(e, 6).Text = dt1.Rows(0).Item(3).ToString
                            End If
                        End If
                    Next
                    ' The connection is closed inside this year's branch, so each file is released
                    ' before the next year's is opened.
                    cnn.Close()
                    cnn.Dispose()
                End With
            End If
        Next


    End Sub
    ''' <summary>
    ''' Blanks the four detail labels. It is called before a reload and on each grid click so that
    ''' details from an earlier row do not linger.
    ''' </summary>
    Private Sub clear_Edisplay()
        Label108.Text = ""
        Label109.Text = ""
        Label110.Text = ""
        Label111.Text = ""
    End Sub
    Private Sub grdAll_MouseDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdAll.MouseDown
        Dim iCol, iRow As Integer
        Dim lStaffrec As Long = 0

        iRow = grdAll.MouseRow
        iCol = grdAll.MouseCol
        clear_Edisplay()
        ' Row 0 is the header, and rows without an event name are ignored, which leaves the labels
        ' blank after clear_Edisplay.
        If iRow > 0 Then
            If grdAll.Cell(iRow, 3).Text <> "" Then
                ' Labels 111, 110, 109 and 108 receive the event name, date range, TIC and
                ' location from columns 3 to 6.
                Label111.Text = grdAll.Cell(iRow, 3).Text
                Label110.Text = "" & grdAll.Cell(iRow, 4).Text
                Label109.Text = "" & grdAll.Cell(iRow, 5).Text
                Label108.Text = "" & grdAll.Cell(iRow, 6).Text
            End If
        End If
    End Sub

    Private Sub cmbLSType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLSType.SelectedIndexChanged

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class

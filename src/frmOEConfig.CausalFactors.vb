' Maintains four categories of causal factors and the strategies attached to each, and also drives
' the logo and risk-set tabs of this configuration form. Each category has its own table, chosen
' by iCat. Editing runs through focus events: GotFocus records the text being edited, and
' LostFocus either inserts a new factor or renames the old one, then reloads grdpeople with
' load_rams. The strategies for the factor on row iCurrow are kept as one pipe-delimited string,
' which save_strategies rewrites after every list change. The logo size buttons resize picLogo
' within fixed bounds and store each size with save_default; cmdLogo_Click reads those values back
' with get_default.
Partial Public Class frmOEConfig
    Inherits System.Windows.Forms.Form

    Private Sub txtFactor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFactor.GotFocus
        ' LostFocus relies on this value: an empty string means a new factor is being typed, and
        ' anything else means an existing factor is being renamed.
        sOldfactor = txtFactor.Text
    End Sub

    Private Sub txtFactor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFactor.LostFocus
        If sOldfactor = "" Then
            If txtFactor.Text <> "" Then
                Dim wda As New WDABase
                Dim table As DataTable
                Dim i As Integer
                wda.OpenConnection()
                ' iCat 1 to 4 selects the people, equipment, environment or transport table, and
                ' every query in this file uses the same mapping.
                If iCat = 1 Then
                    wda.SQL = "SELECT [Factor] FROM [Rams_people] WHERE [Factor] = '" & twinapostrophes(txtFactor.Text) & "'"
                ElseIf iCat = 2 Then
                    wda.SQL = "SELECT [Factor] FROM [RAMS_equipment] WHERE [Factor] = '" & twinapostrophes(txtFactor.Text) & "'"
                ElseIf iCat = 3 Then
                    wda.SQL = "SELECT [Factor] FROM [RAMS_environment] WHERE [Factor] = '" & twinapostrophes(txtFactor.Text) & "'"
                ElseIf iCat = 4 Then
                    wda.SQL = "SELECT [Factor] FROM [RAMS_transport] WHERE [Factor] = '" & twinapostrophes(txtFactor.Text) & "'"
                End If
                wda.InitialiseCommand()
                wda.InitialiseDataAdapter()
                table = New DataTable
                wda.FillDataTable(table)
                ' A matching row means the factor already exists in this category, so nothing is
                ' inserted.
                If table.Rows.Count > 0 Then
                    MsgBox("You already have this factor listed")
                Else
                    Dim iMaxindex As Integer = 0
                    ' The new Index is one more than the largest column 3 value in the grid,
                    ' starting from row 1. For indexes 1, 2 and 5 the new Index is 6; if the grid
                    ' has no data rows it is 1. Val gives 0 for non-numeric text, so such rows
                    ' never raise the maximum.
                    For i = 1 To grdpeople.Rows - 1
                        If Val(grdpeople.Cell(i, 3).Text) > iMaxindex Then
                            iMaxindex = CInt(Val(grdpeople.Cell(i, 3).Text))
                        End If
                    Next
                    iMaxindex = iMaxindex + 1
                    Dim wda2 As New WDABase
                    If iCat = 1 Then
                        wda2.SQL = "Insert into [Rams_people] ([Factor],[Index]) VALUES ('" & twinapostrophes(txtFactor.Text) & "','" & iMaxindex.ToString & "')"
                    ElseIf iCat = 2 Then
                        wda2.SQL = "Insert into [RAMS_equipment] ([Factor],[Index]) VALUES ('" & twinapostrophes(txtFactor.Text) & "','" & iMaxindex.ToString & "')"
                    ElseIf iCat = 3 Then
                        wda2.SQL = "Insert into [RAMS_environment] ([Factor],[Index]) VALUES ('" & twinapostrophes(txtFactor.Text) & "','" & iMaxindex.ToString & "')"
                    ElseIf iCat = 4 Then
                        wda2.SQL = "Insert into [RAMS_transport] ([Factor],[Index]) VALUES ('" & twinapostrophes(txtFactor.Text) & "','" & iMaxindex.ToString & "')"
                    End If
                    wda2.InitialiseCommand()
                    wda2.ExecuteStoredProcedure()
                    wda2.Dispose()
                    ' The grid is reloaded so the new factor and its index appear.
                    load_rams()
                End If
                table.Dispose()
                wda.CloseConnection()
                wda.Dispose()
                txtFactor.Text = ""
            End If
            ' The editing controls are hidden whether or not anything was added.
            Label11.Visible = False
            cmdUp.Visible = False
            cmdDown.Visible = False
        Else
            ' An emptied box leaves the factor unchanged. The update matches on the old name, so
            ' it renames every row in the table with that Factor.
            If txtFactor.Text <> "" Then
                Dim wda As New WDABase
                If iCat = 1 Then
                    wda.SQL = "Update [Rams_people] SET [Factor] = '" & twinapostrophes(txtFactor.Text) & "' where [Factor] = '" & twinapostrophes(sOldfactor) & "'"
                ElseIf iCat = 2 Then
                    wda.SQL = "Update [RAMS_equipment] SET [Factor] = '" & twinapostrophes(txtFactor.Text) & "' where [Factor] = '" & twinapostrophes(sOldfactor) & "'"
                ElseIf iCat = 3 Then
                    wda.SQL = "Update [RAMS_environment] SET [Factor] = '" & twinapostrophes(txtFactor.Text) & "' where [Factor] = '" & twinapostrophes(sOldfactor) & "'"
                ElseIf iCat = 4 Then
                    wda.SQL = "Update [RAMS_transport] SET [Factor] = '" & twinapostrophes(txtFactor.Text) & "' where [Factor] = '" & twinapostrophes(sOldfactor) & "'"
                End If
                wda.InitialiseCommand()
                wda.ExecuteStoredProcedure()
                wda.Dispose()
                load_rams()
            End If
            txtFactor.Text = ""
            Label11.Visible = False
            cmdUp.Visible = False
            cmdDown.Visible = False
        End If
    End Sub

    Private Sub txtStrategy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStrategy.LostFocus
        Dim i As Integer
        ' An empty sStratheld means a new strategy is being added; otherwise it holds the entry
        ' being edited.
        If sStratheld = "" Then
            If txtStrategy.Text <> "" Then
                For i = 0 To lstStrategies.Items.Count - 1
                    ' Duplicates are checked only against the entries in lstStrategies, not
                    ' against the database.
                    If lstStrategies.Items.Item(i).ToString = txtStrategy.Text Then
                        MsgBox("This strategy is already listed for the current risk factor")
                        txtStrategy.Text = ""
                        Exit Sub
                    End If
                Next
                lstStrategies.Items.Add(txtStrategy.Text)
                save_strategies()
                txtStrategy.Text = ""
            End If
            Label11.Visible = False
            cmdUp.Visible = False
            cmdDown.Visible = False
        Else
            If txtStrategy.Text <> "" Then
                For i = 0 To lstStrategies.Items.Count - 1
                    ' Every entry equal to the held text is replaced. The new text is not checked
                    ' for duplicates.
                    If lstStrategies.Items.Item(i).ToString = sStratheld Then
                        lstStrategies.Items.Item(i) = txtStrategy.Text
                    End If
                Next
                save_strategies()
            End If
            txtStrategy.Text = ""
            Label11.Visible = False
            cmdUp.Visible = False
            cmdDown.Visible = False
            ' Clearing the held text makes the next LostFocus treat the input as an addition.
            sStratheld = ""
        End If
    End Sub

    ''' <summary>
    ''' Joins all list entries, each followed by "|": "A" and "B" become "A|B|", and an empty list
    ''' becomes "". The result goes into grid column 2 of row iCurrow and into the Strategies column
    ''' of the row whose Factor equals grid column 1, so iCurrow must point at the factor being
    ''' edited before this is called.
    ''' </summary>
    Private Sub save_strategies()
        Dim i As Integer
        Dim sStrats As String = ""
        For i = 0 To lstStrategies.Items.Count - 1
            sStrats = sStrats & lstStrategies.Items.Item(i).ToString & "|"
        Next
        grdpeople.Cell(iCurrow, 2).Text = sStrats
        Dim wda As New WDABase
        If iCat = 1 Then
            wda.SQL = "Update [Rams_people] SET [Strategies] = '" & twinapostrophes(sStrats) & "' WHERE [Factor] = '" & twinapostrophes(grdpeople.Cell(iCurrow, 1).Text) & "'"
        ElseIf iCat = 2 Then
            wda.SQL = "Update [RAMS_equipment] SET [Strategies] = '" & twinapostrophes(sStrats) & "' WHERE [Factor] = '" & twinapostrophes(grdpeople.Cell(iCurrow, 1).Text) & "'"
        ElseIf iCat = 3 Then
            wda.SQL = "Update [RAMS_environment] SET [Strategies] = '" & twinapostrophes(sStrats) & "' WHERE [Factor] = '" & twinapostrophes(grdpeople.Cell(iCurrow, 1).Text) & "'"
        ElseIf iCat = 4 Then
            wda.SQL = "Update [RAMS_transport] SET [Strategies] = '" & twinapostrophes(sStrats) & "' WHERE [Factor] = '" & twinapostrophes(grdpeople.Cell(iCurrow, 1).Text) & "'"
        End If
        wda.InitialiseCommand()
        wda.ExecuteStoredProcedure()
        wda.Dispose()
    End Sub

    Private Sub cmdLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLogo.Click
        Dim sTemp As String
        Clear_buttons()
        ' Clear_buttons resets the other buttons so that only this one shows as selected.
        cmdLogo.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdLogo.ForeColor = Color.White
        TabConfig.SelectedIndex = 7
        'load default setup
        sTemp = get_default("Logo width")
        ' Val returns 0 for an empty or non-numeric setting, so a missing size keeps the control's
        ' current size.
        If Val(sTemp) > 0 Then
            picLogo.Width = CInt(Val(sTemp))
        End If
        sTemp = get_default("Logo height")
        If Val(sTemp) > 0 Then
            picLogo.Height = CInt(Val(sTemp))
        End If
        sTemp = get_default("Doc logo")
        If sTemp <> "" Then
            ' Dir returns an empty string for a path that does not exist, so a stored path to a
            ' missing file loads nothing.
            If Dir(sTemp) <> "" Then
                picLogo.Load(sTemp)
            End If
        End If
        ' The unofficial logo uses its own keys and fills picLogo2.
        sTemp = get_default("Logo width unofficial")
        If Val(sTemp) > 0 Then
            picLogo2.Width = CInt(Val(sTemp))
        End If
        sTemp = get_default("Logo height unofficial")
        If Val(sTemp) > 0 Then
            picLogo2.Height = CInt(Val(sTemp))
        End If
        sTemp = get_default("Doc logo unofficial")
        If sTemp <> "" Then
            If Dir(sTemp) <> "" Then
                picLogo2.Load(sTemp)
            End If
        End If
        bSetting = True
        bSetting = False
    End Sub

    Private Sub cmdSelectLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelectLogo.Click
        ' The stored path preloads the dialog. If the dialog is cancelled, FileName keeps that
        ' path and the same value is saved again.
        Dim s As String = get_default("Doc logo")
        If s <> "" Then
            ofd1.FileName = s
        Else
            ofd1.FileName = ""
        End If
        ofd1.Filter = "jpg files|*.jpg"
        ofd1.ShowDialog()
        ' FileName is empty only when no logo was stored and the dialog was cancelled; in that
        ' case the logo is cleared both on screen and in the settings.
        If ofd1.FileName <> "" Then
            ' The full path is stored, as render_logo and the page read it again.
            save_default("Doc logo", ofd1.FileName)
            picLogo.Load(ofd1.FileName)
        Else
            picLogo.Image = Nothing
            save_default("Doc logo", "")
        End If
    End Sub

    Private Sub Button10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Width changes in steps of 3 and is clamped to 100 to 200, so 101 shrinks to 98 and is
        ' then raised to 100.
        picLogo.Width = picLogo.Width - 3
        If picLogo.Width < 100 Then
            picLogo.Width = 100
        End If
        save_default("Logo width", picLogo.Width.ToString)
    End Sub

    Private Sub Button9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Click
        picLogo.Width = picLogo.Width + 3
        If picLogo.Width > 200 Then
            picLogo.Width = 200
        End If
        save_default("Logo width", picLogo.Width.ToString)
    End Sub

    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Height is clamped to 40 to 180 in the same way, and each change is saved straight away.
        picLogo.Height = picLogo.Height - 3
        If picLogo.Height < 40 Then
            picLogo.Height = 40
        End If
        save_default("Logo height", picLogo.Height.ToString)
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        picLogo.Height = picLogo.Height + 3
        If picLogo.Height > 180 Then
            picLogo.Height = 180
        End If
        save_default("Logo height", picLogo.Height.ToString)
    End Sub

    Private Sub cmdRisks_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRisks.Click
        Dim stmep As String
        Clear_buttons()
        cmdRisks.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdRisks.ForeColor = Color.White
        ' Tab 8 is the risk configuration page; setup_risks runs before the saved risk set is
        ' applied.
        TabConfig.SelectedIndex = 8
        setup_risks()
        stmep = get_default("Risk Set")
        ' A stored value of 2 or 3 selects that set; anything else, including an empty setting,
        ' selects set 1.
        If Val(stmep) = 3 Then
            optSet3.Checked = True
        ElseIf Val(stmep) = 2 Then
            optSet2.Checked = True
        Else
            optSet1.Checked = True
        End If
        bSetting = True
        bSetting = False
    End Sub

End Class

Imports FlexCell

Partial Public Class frmOEConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets every left-hand button to the configured colours. Each button's handler calls this
    ''' before highlighting itself, so only one stays blue.
    ''' </summary>
    Private Sub clear_buttons()
        Dim cmd As Button
        ' The array is built afresh on each call, and a left-hand button is reset only if it is
        ' listed here. A button missing from this list would stay blue after another button is
        ' chosen.
        For Each cmd In New Button() {cmdUsers, cmdLinks, cmdOthers, cmdEmails, cmdTimes, cmdLogo, cmdRisks, cmdPhones, _
                cmdRams, cmdCriticals, cmdDocs, cmdHazards, cmdSap, cmdGoals, cmdPhotos, cmdDocuments}
            cmd.BackColor = lButtonColour
            cmd.ForeColor = lbuttonfore
        Next
    End Sub

    ''' <summary>
    ''' This clears every button first and then paints cmd in a fixed blue (alpha 255, red 0, green
    ''' 105, blue 255) with white text. It then switches TabConfig to page iTab. Each caller passes
    ''' its own page, for example cmdRams 6 and cmdPhones 9.
    ''' </summary>
    Private Sub highlight(ByVal cmd As Button, ByVal iTab As Integer)
        clear_buttons()
        cmd.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmd.ForeColor = Color.White
        TabConfig.SelectedIndex = iTab
    End Sub

    '***************************************************************************************************************************************************************
    '* RAMS : causal factors and their risk reduction strategies, one table a category (iCat)
    '***************************************************************************************************************************************************************
    Private Function rams_table() As String
        ' Maps iCat to a table name: 2 is equipment, 3 environment and 4 transport. Any other
        ' value, including 1 and an unset 0, gives people. The name is pasted into the SQL text of
        ' every RAMS query, so this function alone decides which of the four tables they touch.
        If iCat = 2 Then
            rams_table = "RAMS_equipment"
        ElseIf iCat = 3 Then
            rams_table = "RAMS_environment"
        ElseIf iCat = 4 Then
            rams_table = "RAMS_transport"
        Else
            rams_table = "Rams_people"
        End If
    End Function

    ''' <summary>
    ''' Fills grdpeople from the current category's table in [Index] order: column 1 the factor,
    ''' column 2 its strategies ("a|b|"), column 3 its index. The strategies list is cleared until a
    ''' factor is chosen.
    ''' </summary>
    Private Sub load_rams()
        Dim wda As New WDABase
        Dim table As New DataTable
        Dim i As Integer
        ' Rows come back in [Index] order, so a factor's grid row number matches its stored
        ' position. cmdSavechanges_Click later rewrites [Index] from these row numbers.
        wda.SQL = "SELECT [Factor],[Strategies],[Index] FROM [" & rams_table() & "] ORDER BY [Index]"
        wda.FillDataTable(table)
        With grdpeople
            ' The whole old grid is cleared before it is resized. Otherwise rows reused from a
            ' longer earlier category would keep their old text.
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            ' Row 0 is the heading, so N factors need N+1 rows. An empty table leaves only the
            ' heading row.
            .Rows = table.Rows.Count + 1
            .Cell(0, 1).Text = "Risk factors"
            For i = 0 To table.Rows.Count - 1
                ' Concatenating with "" turns a DBNull field into an empty string, so an empty
                ' database field shows as a blank cell.
                .Cell(i + 1, 1).Text = "" & table.Rows(i).Item(0)
                .Cell(i + 1, 2).Text = "" & table.Rows(i).Item(1)
                .Cell(i + 1, 3).Text = "" & table.Rows(i).Item(2)
            Next
        End With
        table.Dispose()
        wda.Dispose()
        ' iCurrow 0 means no factor is chosen. Button3, Button4, Button5 and the move buttons all
        ' test it, so every reload forces a fresh choice.
        iCurrow = 0
        lstStrategies.Items.Clear()
        ' This button stays hidden until a move makes the grid order differ from the stored order.
        cmdSavechanges.Visible = False
    End Sub

    Private Sub grdpeople_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdpeople.Load
        ' Only the factor shows; the strategies and index columns are kept hidden.
        With grdpeople
            ' Column 0 is also given width 0, so the grid shows the factor text alone.
            .Cols = 4
            .Column(0).Width = 0
            .Column(1).Width = 300
            .Column(2).Width = 0
            .Column(3).Width = 0
            .Column(1).CellType = CellTypeEnum.TextBox
        End With
    End Sub

    Private Sub cmdRams_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRams.Click
        ' If TabControl1 was on another tab, setting it to 0 raises
        ' TabControl1_SelectedIndexChanged, which already loads people. The explicit iCat, page
        ' and load_rams below cover the case where it was already on tab 0 and no event fires.
        highlight(cmdRams, 6)
        TabControl1.SelectedIndex = 0
        iCat = 1
        TabControl4.SelectedIndex = 1
        load_rams()
    End Sub

    ''' <summary>
    ''' The first four tabs are the categories, shown in the factor editor; "Our RAMS" shows the
    ''' page that is under development.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Tab indexes 0 to 3 become iCat 1 to 4, in the same order as rams_table. For example, tab
        ' 2 gives iCat 3 and RAMS_environment. Page 1 of TabControl4 is the factor editor.
        If TabControl1.SelectedIndex < 4 Then
            iCat = TabControl1.SelectedIndex + 1
            TabControl4.SelectedIndex = 1
            load_rams()
        Else
            TabControl4.SelectedIndex = 2
        End If
    End Sub

    Private Sub grdpeople_MouseDown(ByVal Sender As Object, ByVal e As MouseEventArgs) Handles grdpeople.MouseDown
        Dim y, k As Integer
        Dim sStrats As String
        ' Only rows above 0 hold factors, so a press on the heading row changes nothing.
        y = grdpeople.MouseRow
        If y > 0 Then
            iCurrow = y
            txtFactor.Text = grdpeople.Cell(y, 1).Text
            ' Clearing sStratheld means text typed next counts as a new strategy and does not
            ' replace one from the previously chosen factor.
            sStratheld = ""
            txtStrategy.Text = ""
            lstStrategies.Items.Clear()
            sStrats = grdpeople.Cell(y, 2).Text
            ' The hidden column 2 is split on "|". Each strategy carries a trailing bar, so with
            ' "a|b|" k is 2, "a" is listed, and "b|" remains for the next pass. Text after the
            ' last bar, or a string with no bar at all, adds nothing.
            k = InStr(sStrats, "|")
            Do While k > 0
                lstStrategies.Items.Add(sLeft(sStrats, k - 1))
                sStrats = sRight(sStrats, Len(sStrats) - k)
                k = InStr(sStrats, "|")
            Loop
            ' The move buttons appear only now, because cmdUp_Click needs a chosen row.
            Label11.Visible = True
            cmdUp.Visible = True
            cmdDown.Visible = True
        End If
    End Sub

    Private Sub lstStrategies_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstStrategies.SelectedIndexChanged
        ' The chosen strategy is held so that txtStrategy_LostFocus replaces it.
        If lstStrategies.SelectedIndex >= 0 Then
            sStratheld = lstStrategies.SelectedItem.ToString
            txtStrategy.Text = sStratheld
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Add a new factor: an empty box makes txtFactor_LostFocus insert what is typed.
        iCurrow = 0
        txtFactor.Text = ""
        ' The old factor's strategies are cleared so they are not shown against the new factor.
        lstStrategies.Items.Clear()
        txtFactor.Focus()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Add a new strategy to the chosen factor.
        If iCurrow > 0 Then
            ' An empty sStratheld makes the next typed text an addition rather than a replacement
            ' of a selected strategy.
            sStratheld = ""
            txtStrategy.Text = ""
            txtStrategy.Focus()
        Else
            MsgBox("Please select a factor from the list on the left first")
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Delete the chosen factor with its strategies.
        If iCurrow > 0 Then
            ' The delete matches on the factor text, not on [Index]. Every row of this category's
            ' table with the same text is removed, and the grid is then read again.
            If MsgBox("Delete the factor : " & grdpeople.Cell(iCurrow, 1).Text & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim wda As New WDABase
                wda.SQL = "DELETE FROM [" & rams_table() & "] WHERE [Factor] = ?"
                wda.InitialiseCommand()
                wda.Command.Parameters.AddWithValue("Factor", grdpeople.Cell(iCurrow, 1).Text)
                wda.ExecuteStoredProcedure()
                wda.Dispose()
                ' load_rams also resets iCurrow to 0 and clears the strategies list, so the
                ' deleted factor does not stay chosen.
                txtFactor.Text = ""
                load_rams()
            End If
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Delete the chosen strategy.
        If iCurrow > 0 And lstStrategies.SelectedIndex >= 0 Then
            ' save_strategies runs after the item is removed, so it sees the list without it.
            lstStrategies.Items.RemoveAt(lstStrategies.SelectedIndex)
            save_strategies()
            sStratheld = ""
            txtStrategy.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Moves the chosen factor one place up or down the list; Save changes stores the new order.
    ''' </summary>
    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click, cmdDown.Click
        Dim iTo, c As Integer
        Dim s As String
        ' Up targets the row above and Down the row below. The test that follows refuses row 0
        ' (the heading) and any row past the last. So Up on row 1, or Down on the last row, does
        ' nothing.
        If sender Is cmdUp Then iTo = iCurrow - 1 Else iTo = iCurrow + 1
        If iCurrow > 0 And iTo > 0 And iTo < grdpeople.Rows Then
            ' Only the factor and strategies columns are swapped; column 3 keeps each row's old
            ' index. That does not matter, because cmdSavechanges_Click numbers rows by their
            ' position.
            For c = 1 To 2
                s = grdpeople.Cell(iTo, c).Text
                grdpeople.Cell(iTo, c).Text = grdpeople.Cell(iCurrow, c).Text
                grdpeople.Cell(iCurrow, c).Text = s
            Next
            ' The choice follows the moved factor, so repeated clicks keep moving the same factor.
            iCurrow = iTo
            cmdSavechanges.Visible = True
        End If
    End Sub

    Private Sub cmdSavechanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSavechanges.Click
        Dim wda As WDABase
        Dim i As Integer
        ' Each row is stored with its row number as [Index]. After the factor in row 3 is moved
        ' up, it is written with 2 and the one now in row 3 with 3. Rows are matched by factor
        ' text, so a name that appears twice ends with the number of its later row.
        For i = 1 To grdpeople.Rows - 1
            wda = New WDABase
            wda.SQL = "UPDATE [" & rams_table() & "] SET [Index] = ? WHERE [Factor] = ?"
            wda.InitialiseCommand()
            wda.Command.Parameters.AddWithValue("Index", i)
            wda.Command.Parameters.AddWithValue("Factor", grdpeople.Cell(i, 1).Text)
            wda.ExecuteStoredProcedure()
            wda.Dispose()
        Next
        ' Reloading reads back the new order and hides the Save changes button again.
        load_rams()
    End Sub

    '***************************************************************************************************************************************************************
    '* LEVELS OF RISK and the documents each level requires
    '***************************************************************************************************************************************************************
    ''' <summary>
    ''' Lays out the three sets of risk levels (ours from "Our risk level n"), the level list and the
    ''' documents that can be attached, then ticks those of the chosen level.
    ''' </summary>
    Private Sub setup_risks()
        Dim sDocs() As String = {"01.0 Approval in Principle", "01.1 Event Proposal", "02.0 Event Approval", _
            "03.0 Event Planning Checklist", "04.0 Parents Information", "05.0 Blanket Consent", "05.1 Blanket Consent", _
            "05.2 Blanket Consent", "06.0 Parental Consent", "07.0 Health Profile (Student)", "08.0 Medications Administered", _
            "09.0 Health Care Plan", "10.0 Aquatic Consents", "11.0 Student Contract", "12.0 Activity Leader", _
            "13.0 Volunteer Assistant Agreement", "14.0 Contracting Checklist", "15.0 School-Provider Agreement", _
            "16.0 Outside provider", "17.0 RAMS Hazard Management and control", "18.0 RAMS Risk Management Plan", _
            "19.0 Safety Action Plan", "20.0 Participants Summary", "20.1 Participants with Meds", "21.0 Event Phone Numbers", _
            "22.0 Venue-Facility Safety", "23.0 Transport Safety 1", "23.1 Transport Safety 2", "23.2 Transport Permission Slips", _
            "23.3 Transport Risk Management", "24.0 Self Audit Checklist", "25.1 Media Wallet Cards 1", "25.2 Media Wallet Cards 2", _
            "26.0 Report and Evaluation", "27.0 Leader Logbook", "28.0 Equipment Log", "29.0 Injury Report Form", _
            "29.1 Injury Report Details", "30.0 NID Report Form", "31.0 First Aid Kit A", "31.1 First Aid Kit B", _
            "31.2 First Aid Kit C", "32.0 Event and Staff Register"}
        Dim grd As FlexCell.Grid
        Dim i As Integer

        ' The three level tables share one layout: 7 level rows below the heading, with column 0
        ' naming the level and column 1 holding its editable description.
        For Each grd In New FlexCell.Grid() {grdGovtRisks, grdAlternative, grdOurRisks}
            With grd
                .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
                .Cols = 2
                .Rows = 8
                .Column(0).Width = 100
                .Column(1).Width = 640
                .Column(1).CellType = CellTypeEnum.TextBox
                .Cell(0, 1).Text = "Description"
                For i = 1 To 7
                    .Cell(i, 0).Text = "Risk level " & i.ToString
                Next
            End With
        Next
        ' Only our own set is filled from the stored defaults. The other two grids get headings
        ' and level names only here.
        For i = 1 To 7
            grdOurRisks.Cell(i, 1).Text = get_default("Our risk level " & i.ToString)
        Next

        ' Levels 1 to 7 are those an event can take; any other event uses the "Other" list.
        With grdRisklevels
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 2
            ' There are nine rows. Levels 1 to 7 sit in rows 1 to 7, so a row number equals its
            ' level, and "Other" is row 8. That row is stored under "Risk level docs 8".
            .Rows = 9
            .Column(0).Width = 0
            .Column(1).Width = 380
            .Cell(0, 1).Text = "Risk level"
            For i = 1 To 7
                .Cell(i, 1).Text = "Risk level " & i.ToString
            Next
            .Cell(8, 1).Text = "Other"
        End With

        ' Column 0 names the document (its first four characters are its code), column 1 views it
        ' and column 2 ticks it for the chosen level.
        With grdDocsattached
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 3
            ' There is one row for each name in sDocs plus the heading, so adding a name to sDocs
            ' adds a row.
            .Rows = sDocs.Length + 1
            .Column(0).Width = 140
            .Column(1).Width = 30
            .Column(2).Width = 30
            .Column(2).CellType = CellTypeEnum.CheckBox
            .Cell(0, 0).Text = "Document"
            .Cell(0, 2).Text = "Required"
            For i = 1 To sDocs.Length
                .Cell(i, 0).Text = sDocs(i - 1)
                .Cell(i, 1).Text = "View"
            Next
        End With
        ' iDocsrow is 0 before any level is picked. Forcing it to 1 makes the first display show
        ' level 1's ticks instead of reading the key "Risk level docs 0".
        If iDocsrow < 1 Then iDocsrow = 1
        show_riskdocs()
    End Sub

    ''' <summary>
    ''' Ticks the documents stored for the chosen level under "Risk level docs n" ("|01.0|05.1|").
    ''' </summary>
    Private Sub show_riskdocs()
        Dim sDocs As String
        Dim i As Integer
        sDocs = get_default("Risk level docs " & iDocsrow.ToString)
        For i = 1 To grdDocsattached.Rows - 1
            ' The four-character code, such as "05.1", is wrapped in bars before the search. This
            ' way "|05.1|" matches only that document's row, never part of a neighbouring code. An
            ' empty stored list ticks nothing.
            If InStr(sDocs, "|" & sLeft(grdDocsattached.Cell(i, 0).Text, 4) & "|") > 0 Then
                ' "1" and "0" are the checkbox cell values that grdDocsattached_Leave reads back.
                grdDocsattached.Cell(i, 2).Text = "1"
            Else
                grdDocsattached.Cell(i, 2).Text = "0"
            End If
        Next
    End Sub

    Private Sub grdRisklevels_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdRisklevels.Click
        If grdRisklevels.MouseRow > 0 Then
            ' The clicked row number becomes the level, so row 8 ("Other") uses the key "Risk
            ' level docs 8".
            iDocsrow = grdRisklevels.MouseRow
            show_riskdocs()
        End If
    End Sub

    Private Sub grdDocsattached_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdDocsattached.Leave
        ' A level with nothing ticked is stored as "|", so it requires no document.
        Dim sDocs As String = "|"
        Dim i As Integer
        ' With no level chosen nothing is written, so no key with a 0 in it is ever stored.
        If iDocsrow > 0 Then
            For i = 1 To grdDocsattached.Rows - 1
                If grdDocsattached.Cell(i, 2).Text = "1" Then
                    ' If the rows "01.0" and "17.0" are ticked, this builds "|01.0|17.0|", the
                    ' form that show_riskdocs searches.
                    sDocs = sDocs & sLeft(grdDocsattached.Cell(i, 0).Text, 4) & "|"
                End If
            Next
            save_default("Risk level docs " & iDocsrow.ToString, sDocs)
        End If
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        ' An empty list is the default: the Events screen then offers every document for the level.
        save_default("Risk level docs " & iDocsrow.ToString, "")
        ' Redisplaying with the empty list clears every tick, because no code is found in an empty
        ' string.
        show_riskdocs()
    End Sub

    Private Sub grdOurRisks_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdOurRisks.LostFocus
        Dim i As Integer
        ' All seven level rows are written each time the grid loses focus, whether or not they
        ' were edited, as "Our risk level 1" to "Our risk level 7".
        For i = 1 To grdOurRisks.Rows - 1
            save_default("Our risk level " & i.ToString, grdOurRisks.Cell(i, 1).Text)
        Next
    End Sub

    Private Sub TabControl2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl2.SelectedIndexChanged
        ' Page 3 shows the document ticks, so they are read again from storage each time that page
        ' opens.
        If TabControl2.SelectedIndex = 3 Then show_riskdocs()
    End Sub

    ''' <summary>
    ''' Stores the set of risk levels the school uses under "Risk Set" (1, 2 or 3) and shows it.
    ''' </summary>
    Private Sub optSet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSet1.CheckedChanged, optSet2.CheckedChanged, optSet3.CheckedChanged
        ' A change of radio button raises CheckedChanged on both the button turned off and the one
        ' turned on. Testing the sender's Checked lets only the newly checked one save, so each
        ' change writes once.
        If CType(sender, RadioButton).Checked Then
            If optSet1.Checked Then
                save_default("Risk Set", "1")
                ' Set n shows page n-1 of TabControl2.
                TabControl2.SelectedIndex = 0
            ElseIf optSet2.Checked Then
                save_default("Risk Set", "2")
                TabControl2.SelectedIndex = 1
            Else
                save_default("Risk Set", "3")
                TabControl2.SelectedIndex = 2
            End If
        End If
    End Sub

    '***************************************************************************************************************************************************************
    '* Registers kept as "field|field|field~" records: phones, hazards and SAP entries
    '***************************************************************************************************************************************************************
    ''' <summary>
    ''' Lays out a register grid with the given headings from column 1 and fills it from the
    ''' default sKey, one record a row, with five blank rows for new entries.
    ''' </summary>
    Private Sub display_records(ByVal grd As FlexCell.Grid, ByVal sKey As String, ByVal ParamArray sHeads() As String)
        Dim sAll, sRec As String
        Dim k, c, iPipe As Integer
        ' bSetting is True only while the grid is being built. grdRegister_Leave checks it, so
        ' moves caused by filling the grid store nothing.
        bSetting = True
        With grd
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            ' Column 0 is a hidden spare, so headings and fields start at column 1; three headings
            ' give four columns.
            .Cols = sHeads.Length + 1
            .Rows = 1
            .Column(0).Width = 0
            For c = 1 To sHeads.Length
                .Column(c).Width = 250
                .Column(c).CellType = CellTypeEnum.TextBox
                .Cell(0, c).Text = sHeads(c - 1)
            Next
            sAll = get_default(sKey)
            ' Every record ends with "~". Any text after the last "~" is ignored.
            k = InStr(sAll, "~")
            Do While k > 0
                ' A bar is added so the last field is bar-terminated like the others. For example
                ' "a|b|c" becomes "a|b|c|" and fills columns 1 to 3 with a, b and c.
                sRec = sLeft(sAll, k - 1) & "|"
                sAll = sRight(sAll, Len(sAll) - k)
                .Rows = .Rows + 1
                c = 1
                iPipe = InStr(sRec, "|")
                ' c < .Cols caps the fields at the number of columns, so extra fields in a stored
                ' record are dropped.
                Do While iPipe > 0 And c < .Cols
                    .Cell(.Rows - 1, c).Text = sLeft(sRec, iPipe - 1)
                    sRec = sRight(sRec, Len(sRec) - iPipe)
                    c = c + 1
                    iPipe = InStr(sRec, "|")
                Loop
                k = InStr(sAll, "~")
            Loop
            ' Five empty rows are left for new records. save_records skips rows whose column 1 is
            ' empty, so unused rows are not stored.
            .Rows = .Rows + 5
        End With
        bSetting = False
    End Sub

    ''' <summary>
    ''' Stores each row with a first field as "field|field|field~" under sKey.
    ''' </summary>
    Private Sub save_records(ByVal grd As FlexCell.Grid, ByVal sKey As String)
        Dim sAll As String = ""
        Dim i, c As Integer
        For i = 1 To grd.Rows - 1
            ' A row is kept only if its first field has text. A row with only later fields filled
            ' is dropped on save.
            If grd.Cell(i, 1).Text <> "" Then
                ' Every field before the last is followed by "|" and the last by "~". A
                ' three-column row therefore becomes "x|y|z~", the layout display_records reads.
                For c = 1 To grd.Cols - 2
                    sAll = sAll & grd.Cell(i, c).Text & "|"
                Next
                sAll = sAll & grd.Cell(i, grd.Cols - 1).Text & "~"
            End If
        Next
        ' A grid with no kept rows stores an empty string, which display_records shows as no
        ' records.
        save_default(sKey, sAll)
    End Sub

    Private Sub cmdPhones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPhones.Click
        highlight(cmdPhones, 9)
        ' The three headings become columns 1 to 3, stored under the key "Emergency phones".
        display_records(grdPhones, "Emergency phones", "Emergency contact", "Name", "Telephone")
    End Sub

    Private Sub grdPhones_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPhones.LostFocus
        save_records(grdPhones, "Emergency phones")
    End Sub

    Private Sub cmdHazards_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHazards.Click
        highlight(cmdHazards, 12)
        display_records(grdHazards, "Hazards", "Risks - What could go wrong?", "Hazards - Why would this happen?", "Controls - How can we prevent it?")
    End Sub

    Private Sub cmdSap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSap.Click
        highlight(cmdSap, 13)
        display_records(grdSAP, "SAP", "What significant things could go wrong?", "What could cause it to go wrong?", "How could we prevent it from going wrong?")
    End Sub

    Private Sub grdRegister_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdHazards.Leave, grdHazards.LeaveCell, grdSAP.Leave, grdSAP.LeaveCell
        ' The sender decides which register and key are written. Nothing is written while
        ' display_records is filling a grid.
        If Not bSetting Then
            If sender Is grdHazards Then
                save_records(grdHazards, "Hazards")
            Else
                save_records(grdSAP, "SAP")
            End If
        End If
    End Sub

    '***************************************************************************************************************************************************************
    '* CRITICAL INCIDENTS : "Critical n" is "risk|procedures|gear"
    '***************************************************************************************************************************************************************
    Private Function critical_boxes() As TextBox()()
        ' Entry i of the result (0 to 9) holds the risk, detail and gear boxes of incident i+1.
        ' They are in the same order as the fields of "Critical n".
        Return New TextBox()() {New TextBox() {txtRisk1, txtDetail1, txtGear1}, New TextBox() {txtRisk2, txtDetail2, txtGear2}, _
            New TextBox() {txtRisk3, txtDetail3, txtGear3}, New TextBox() {txtRisk4, txtDetail4, txtGear4}, _
            New TextBox() {txtRisk5, txtDetail5, txtGear5}, New TextBox() {txtRisk6, txtDetail6, txtGear6}, _
            New TextBox() {txtRisk7, txtDetail7, txtGear7}, New TextBox() {txtRisk8, txtDetail8, txtGear8}, _
            New TextBox() {txtRisk9, txtDetail9, txtGear9}, New TextBox() {txtRisk10, txtDetail10, txtGear10}}
    End Function

    Private Sub cmdCriticals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCriticals.Click
        Dim boxes()() As TextBox = critical_boxes()
        Dim sFields() As String
        Dim i As Integer
        highlight(cmdCriticals, 10)
        For i = 0 To 9
            ' Two bars are added so Split always yields at least three parts. An empty default
            ' gives three empty strings; "r|d" gives r, d and an empty gear. Extra fields are
            ' ignored.
            sFields = Split(get_default("Critical " & (i + 1).ToString) & "||", "|")
            boxes(i)(0).Text = sFields(0)
            boxes(i)(1).Text = sFields(1)
            boxes(i)(2).Text = sFields(2)
        Next
    End Sub

    Private Sub txtCritical_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            txtRisk1.LostFocus, txtRisk2.LostFocus, txtRisk3.LostFocus, txtRisk4.LostFocus, txtRisk5.LostFocus, _
            txtRisk6.LostFocus, txtRisk7.LostFocus, txtRisk8.LostFocus, txtRisk9.LostFocus, txtRisk10.LostFocus, _
            txtDetail1.LostFocus, txtDetail2.LostFocus, txtDetail3.LostFocus, txtDetail4.LostFocus, txtDetail5.LostFocus, _
            txtDetail6.LostFocus, txtDetail7.LostFocus, txtDetail8.LostFocus, txtDetail9.LostFocus, txtDetail10.LostFocus, _
            txtGear1.LostFocus, txtGear2.LostFocus, txtGear3.LostFocus, txtGear4.LostFocus, txtGear5.LostFocus, _
            txtGear6.LostFocus, txtGear7.LostFocus, txtGear8.LostFocus, txtGear9.LostFocus, txtGear10.LostFocus
        Dim boxes()() As TextBox = critical_boxes()
        Dim i As Integer
        For i = 0 To 9
            ' This finds which of the ten rows holds the box that lost focus and rewrites that
            ' incident with all three fields. For example, a box in entry 0 writes "Critical 1".
            If Array.IndexOf(boxes(i), sender) >= 0 Then
                save_default("Critical " & (i + 1).ToString, boxes(i)(0).Text & "|" & boxes(i)(1).Text & "|" & boxes(i)(2).Text)
            End If
        Next
    End Sub

    '***************************************************************************************************************************************************************
    '* DOCUMENTS AND GUIDELINES : standards, policies, competencies and attributes
    '***************************************************************************************************************************************************************
    Private Sub cmdDocs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDocs.Click
        Dim s, t As String
        Dim k As Integer
        highlight(cmdDocs, 11)
        txtDocs1.Text = get_default("Docs1")
        txtDocs2.Text = get_default("Docs2")
        ' Competencies and attributes are two "|"-terminated lists side by side.
        s = get_default("Competencies")
        t = get_default("Attributes")
        With grdCompetencies
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 3
            .Rows = 1
            .Column(0).Width = 0
            .Column(1).Width = 250
            .Column(2).Width = 250
            .Column(1).CellType = CellTypeEnum.TextBox
            .Column(2).CellType = CellTypeEnum.TextBox
            .Cell(0, 1).Text = "Core competencies"
            .Cell(0, 2).Text = "Desirable personal attributes"
            ' The loop runs while either list still has a bar-terminated entry; once the shorter
            ' list runs out, its column stays empty. For example, "a|b|" and "x|" give the rows
            ' (a, x) and (b, blank).
            Do While InStr(s, "|") > 0 Or InStr(t, "|") > 0
                .Rows = .Rows + 1
                k = InStr(s, "|")
                If k > 0 Then
                    .Cell(.Rows - 1, 1).Text = sLeft(s, k - 1)
                    s = sRight(s, Len(s) - k)
                End If
                k = InStr(t, "|")
                If k > 0 Then
                    .Cell(.Rows - 1, 2).Text = sLeft(t, k - 1)
                    t = sRight(t, Len(t) - k)
                End If
            Loop
            ' Five blank rows are added for new entries; grdCompetencies_Leave skips empty cells.
            .Rows = .Rows + 5
        End With
    End Sub

    Private Sub txtDocs_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDocs1.LostFocus, txtDocs2.LostFocus
        ' Both boxes are saved, whichever one lost focus.
        save_default("Docs1", txtDocs1.Text)
        save_default("Docs2", txtDocs2.Text)
    End Sub

    Private Sub grdCompetencies_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCompetencies.Leave
        Dim s As String = ""
        Dim t As String = ""
        Dim i As Integer
        For i = 1 To grdCompetencies.Rows - 1
            ' Empty cells are skipped, and each column is packed on its own. So gaps close up, and
            ' the pairing between the two columns can shift on the next load.
            If grdCompetencies.Cell(i, 1).Text <> "" Then s = s & grdCompetencies.Cell(i, 1).Text & "|"
            If grdCompetencies.Cell(i, 2).Text <> "" Then t = t & grdCompetencies.Cell(i, 2).Text & "|"
        Next
        save_default("Competencies", s)
        save_default("Attributes", t)
    End Sub

    Private Sub cmdGoals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGoals.Click
        highlight(cmdGoals, 14)
        display_goals()
    End Sub

End Class

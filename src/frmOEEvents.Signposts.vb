' Event-form handlers for three areas: printing and opening an event's documents, keeping its list
' of dated signposts, and deleting, duplicating or browsing events. Document choices are kept as
' `name^path|` text in the `Userdocs` and `Visidocs` columns of `[Events]`. Signposts are kept as
' `title^date^OK|` text in `sEDetails(70)` and saved through `WDABase.save_event`. Most handlers
' read and write shared form state such as `lEventrec`, `sDocument` and `sEDetails`, so they act
' on whichever event is currently loaded. Signposts are saved after each edit and when the grid
' loses focus.
Option Strict Off
Option Explicit On
Imports C1.Win.C1PrintPreview
Imports FlexCell

Partial Public Class frmOEEvents
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdPrintIncident_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrintIncident.Click
		MsgBox("Under development")
	End Sub
	
	''' <summary>
	''' A right-click on a data row asks for confirmation and removes that row, then calls
	''' `save_adults` so the stored list matches the grid. The prompt names the row by its column 1
	''' text.
	''' </summary>
	Private Sub grdSelected_MouseClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grdSelected.MouseClick
		Dim j As Integer
        Dim itype As MsgBoxResult
		Dim i As Integer
		
		i = grdSelected.MouseRow
		j = grdSelected.MouseCol
		
		If i > 0 Then
			If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
				itype = MsgBox("Remove " & grdSelected.Cell(i, 1).Text & "?", MsgBoxStyle.YesNo)
				If itype = MsgBoxResult.Yes Then
					grdSelected.RemoveItem(i)
					save_adults()
				End If
			End If
		End If
	End Sub
	
	Private Sub grdParents_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grdParents.Load
		
	End Sub
	
	Private Sub Button10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button10.Click
		' Stores `iLasttab1` and `iLasttab2` before switching `TabControl1` and `TabControl5`, so
		' code reading those fields sees these values after the switch.
		iLasttab1 = 0
		iLasttab2 = 2
		TabControl1.SelectedIndex = 9
		TabControl5.SelectedIndex = 0
	End Sub
	
	Private Sub grdSpecEd_LeaveCell(ByVal Sender As Object, ByVal e As FlexCell.Grid.LeaveCellEventArgs) Handles grdSpecEd.LeaveCell
		toolTip1.Active = False
	End Sub
	
	Private Sub grdSpecEd_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grdSpecEd.Load
		
	End Sub
	
	''' <summary>
	''' Shows column 2's full text as a tooltip for five seconds. `toolTip1.Active` acts as a latch:
	''' once set here, no further tooltip is shown until `grdSpecEd_LeaveCell` clears it, which
	''' stops a new tooltip on every mouse move.
	''' </summary>
	Private Sub grdSpecEd_MouseMove(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdSpecEd.MouseMove
		Dim X As Integer
		Dim i As Integer
		
		i = grdSpecEd.MouseRow
		X = grdSpecEd.MouseCol
		
		If i > 0 And X = 2 And toolTip1.Active = False Then
			toolTip1.Show(grdSpecEd.Cell(i, X).Text, grdSpecEd, 5000)
			toolTip1.Active = True
		End If
	End Sub
	
	Private Sub grdChosen_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grdChosen.Load
		
	End Sub

	''' <summary>
	''' `CheckedChanged` fires on both the button being checked and the one being cleared, so
	''' testing `Checked` lets `display_documents` run once per switch instead of twice.
	''' </summary>
	Private Sub optDocs1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optDocs1.CheckedChanged
		If optDocs1.Checked = True Then
			display_documents()
		End If
	End Sub

	Private Sub optDocs2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optDocs2.CheckedChanged
		If optDocs2.Checked = True Then
			display_documents()
		End If
	End Sub

	Private Sub Button12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button12.Click
		TabControl1.SelectedTab = TabPage1
	End Sub

    ''' <summary>
    ''' `Panel41` is shown and repainted with `Refresh` before the print work starts, because the
    ''' print call runs on the UI thread and the panel would not paint otherwise; it is hidden once
    ''' printing ends.
    ''' </summary>
    Private Sub Button14_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button14.Click

        Panel41.Visible = True
        Panel41.Refresh()

        ' `sDocument` is a shared field, so the document name chosen here stays set after the
        ' click.
        sDocument = "1.1"
        print_a_document(cpd1, lEventrec, 0, sDocument, 1, iWho, 0, 200, 60)
        cpd1.Print(True)

        Panel41.Visible = False

    End Sub
	
	
	''' <summary>
	''' Prints three documents in sequence through the one preview control `cpd1`. Each is built and
	''' then printed before the next call rebuilds `cpd1`, so a print cannot be moved after a later
	''' build.
	''' </summary>
	Private Sub Button13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button13.Click
        sDocument = "1.0"
        OEPrints.print_approval_in_principle(cpd1, lEventrec, sDocument, 1)
        cpd1.Print(True)

        sDocument = "1.1"
        print_a_document(cpd1, lEventrec, 0, sDocument, 1, iWho, 0, 200, 60)
        cpd1.Print(True)

        sDocument = "2.0"
        print_a_document(cpd1, lEventrec, 0, sDocument, 1, iWho, 0, 200, 60)
        cpd1.Print(True)

	End Sub
	
	''' <summary>
	''' This handler does not test `Checked`, so switching between the two options runs
	''' `display_local_docs` for both the cleared and the checked button.
	''' </summary>
	Private Sub optOfficial_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optOfficial.CheckedChanged
		display_local_docs()
	End Sub
	
	Private Sub optUnofficial_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optUnofficial.CheckedChanged
		display_local_docs()
	End Sub
	
	Private Sub Button15_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button15.Click
		'Run the selected docs.
		Dim i As Integer
		Dim sDoc As String
		Dim iRow As Integer
        Dim sType As String = ""
		Dim db As WDABase
        Dim dt As DataTable

        ' Only rows whose column 1 was coloured `LawnGreen` by `grdDocstoprint_Click` are run.
        ' Column 0 holds the folder and column 1 the document name.
        For i = 1 To grdDocstoprint.Rows - 1
            If grdDocstoprint.Cell(i, 1).BackColor = Color.LawnGreen Then
                sDoc = grdDocstoprint.Cell(i, 1).Text
                iRow = grdDocstoprint.ActiveCell.Row
                sType = ""
                ' Without `optExternals`, the name is treated as a title in the `[Documents]`
                ' table and printed through the template printer. With it, the name is treated as
                ' a file to be opened.
                If optExternals.Checked = False Then
                    'Print using the Flexwork template
                    Panel44.Visible = True
                    Panel44.Refresh()

                    'Identify the doc's type so that we build the appropriate recipient list
                    'ie Students / Staff
                    sDocument = sDoc

                    db = New WDABase
                    db.OpenConnection()
                    ' Doubling each single quote keeps a title such as `Parent's letter` inside
                    ' the SQL string literal.
                    db.SQL = "Select [Type] from [Documents] where [Title] = '" & Replace(sDocument, "'", "''") & "'"
                    db.InitialiseCommand()
                    db.InitialiseDataAdapter()
                    dt = New DataTable
                    db.FillDataTable(dt)

                    If dt.Rows.Count > 0 Then
                        sType = "" & dt.Rows(0).Item(0)
                    End If

                    db.CloseConnection()
                    dt.Dispose()
                    db.Dispose()

                    ' The document's `Type` decides which recipient list `build_srecs` builds: 0
                    ' for `Student`, 1 for `Staff`. Any other type, or a title not found, leaves
                    ' `sRecs` as it was before this row.
                    If sType = "Student" Then
                        build_srecs(0)
                    ElseIf sType = "Staff" Then
                        build_srecs(1)
                    End If

                    print_multiple_documents(cpd1, lEventrec, sRecs, sPeople, sDocument, 0, 0, 0, 200, 60)

                    TabControl3.SelectedIndex = 1
                    Panel44.Visible = False
                Else
                    ' Joins the folder from column 0 and the file from column 1. `Dir` returns an
                    ' empty string when no such file exists, and `Process.Start` opens the file
                    ' with the application registered for its type.
                    sDoc = grdDocstoprint.Cell(i, 0).Text & "\" & sDoc
                    If Dir(sDoc) = "" Then
                        MsgBox("Unable to find your selected document" & vbCr & sDoc)
                    Else
                        Process.Start(sDoc)
                    End If
                End If

            End If
        Next i


	End Sub
	
	''' <summary>
	''' Hands the current selection and event details to `frmOEDocselect` through its fields and
	''' shows it modally. The dialog returns the literal `Cancel` in `sDocselected` when nothing
	''' should change; otherwise the new selection is written to `[Events].[Visidocs]` and the
	''' document list is redrawn.
	''' </summary>
	Private Sub cmdVisidocs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdVisidocs.Click
		frmOEDocselect.sDocselected = sVisidocs
		frmOEDocselect.lEventid = lEventrec
		frmOEDocselect.sEventtitle = txtTitle.Text
		frmOEDocselect.sRisklevel = cmbCategory.Text
		frmOEDocselect.ShowDialog()
		
		If frmOEDocselect.sDocselected = "Cancel" Then
			'Do nothing
		Else
			sVisidocs = frmOEDocselect.sDocselected
            Dim sSQLx As String = "UPDATE [Events] SET [Visidocs] = '" & Replace(sVisidocs, "'", "''") & "'" & " WHERE [ID] = " & lEventrec

            Dim db As New WDABase
            db.OpenConnection()
            db.SQL = sSQLx
            db.InitialiseCommand()
            db.Command.ExecuteNonQuery()
            db.Dispose()

			display_documents()
		End If
	End Sub
	
	''' <summary>
	''' Fills `grduserdocs` from the `User documents` default, stored as `name^path|` entries.
	''' Column 0 and the header row are given zero size, so only column 1 shows. A trailing piece
	''' with no closing `|` is never read, and an entry with no `^` adds no row.
	''' </summary>
	Private Sub cmdSeldocs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSeldocs.Click
		'Display the name of each user-defined doc
		'Follow it with its actual file address

		'Show the actual document and clear the grid into which it goes.
		grduserdocs.Visible = True
		Label213.Visible = True
		grduserdocs.Visible = True
		
		With grduserdocs
			' Clearing the cells and cutting back to one row removes the previous listing before
			' the default is parsed again.
			.Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Column(0).Width = 0
			.Rows = 1
			.Row(0).Height = 0
		End With
		
		Dim i As Integer
		Dim temp As String
		Dim sDoc As String


		sDoc = get_default("User documents")

		If sDoc <> "" Then
			i = InStr(sDoc, "|")
			Do While i > 0
				' Splits off the text before the first `|`. For `A^C:\x|B^C:\y|`, the first pass
				' takes `A^C:\x` and leaves `B^C:\y|` for the next pass.
				temp = sLeft(sDoc, i - 1)
				sDoc = sRight(sDoc, Len(sDoc) - i)
				
				i = InStr(temp, "^")
				If i > 0 Then
					grduserdocs.Rows = grduserdocs.Rows + 1
					grduserdocs.Cell(grduserdocs.Rows - 1, 0).Text = sLeft(temp, i - 1)
					grduserdocs.Cell(grduserdocs.Rows - 1, 1).Text = sRight(temp, Len(temp) - i)
				End If
				i = InStr(sDoc, "|")
			Loop 
		End If
	End Sub
	
	Private Sub grduserdocs_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grduserdocs.Load
		
	End Sub
	
	''' <summary>
	''' Clicking a row of user documents toggles it in `grdDocstoprint`, matching on column 1. If a
	''' row already matches, the user may remove it; either answer counts as a match, so no
	''' duplicate is added. The whole list is then rewritten to `[Events].[Userdocs]` in the same
	''' `name^path|` form that `cmdSeldocs_Click` reads.
	''' </summary>
	Private Sub grduserdocs_MouseDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grduserdocs.MouseDown
		Dim i As Integer
		Dim j As Integer
		Dim imatch As Boolean
		Dim iChoice As MsgBoxResult
		Dim sNewdoc As String


		j = grduserdocs.MouseRow
		If j > 0 Then
			'Add this row to the bottom of the doc sel'd list.
			imatch = False
            For i = 1 To grdDocstoprint.Rows - 1
                If grdDocstoprint.Cell(i, 1).Text = grduserdocs.Cell(j, 1).Text Then
                    iChoice = MsgBox("Remove this document from the list of those selected?", vbYesNo)
                    If iChoice = MsgBoxResult.Yes Then
                        grdDocstoprint.RemoveItem(i)
                    End If
                    imatch = True
                    Exit For
                End If
            Next i

            ' When the search loop finishes without `Exit For`, `i` is left at the old `Rows`
            ' value. After `Rows` is raised by one, that is the index of the new last row. With 3
            ' rows, the loop ends at `i = 3`, and row 3 is the added one.
            If Not imatch Then
                'It's new - so add it in
                grdDocstoprint.Rows = grdDocstoprint.Rows + 1
                grdDocstoprint.Cell(i, 0).Text = grduserdocs.Cell(j, 0).Text
                grdDocstoprint.Cell(i, 1).Text = grduserdocs.Cell(j, 1).Text
            End If

            sNewdoc = ""
            ' Rows with an empty column 1 are skipped, so blank rows never reach the saved string.
            For i = 1 To grdDocstoprint.Rows - 1
                If grdDocstoprint.Cell(i, 1).Text <> "" Then
                    sNewdoc &= grdDocstoprint.Cell(i, 0).Text & "^" & grdDocstoprint.Cell(i, 1).Text & "|"
                End If
            Next i

            Dim sSQLx As String = "UPDATE [Events] SET [Userdocs] = '" & Replace(sNewdoc, "'", "''") & "'" & " WHERE [ID] = " & lEventrec

            Dim db As New WDABase
            db.OpenConnection()
            db.SQL = sSQLx
            db.InitialiseCommand()
            db.Command.ExecuteNonQuery()
            db.Dispose()

		End If
	End Sub
	
	''' <summary>
	''' Selection is one-way here: a click colours column 1 of the active row green, and nothing in
	''' this handler clears that colour.
	''' </summary>
	Private Sub grdDocstoprint_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles grdDocstoprint.Click
		Dim i As Integer
		i = grdDocstoprint.ActiveCell.Row
		grdDocstoprint.Cell(i, 1).BackColor = System.Drawing.Color.LawnGreen
	End Sub
	
	''' <summary>
	''' Sets `grdSignposts` to a hidden column 0 plus Signpost, Date Due and OK columns. The row
	''' count is left as it is; `display_signposts` grows the grid as it fills rows.
	''' </summary>
	Private Sub setup_signposts()
		With grdSignposts
			.Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
			.Cols = 4
			.Column(0).Width = 0
			.Column(1).Width = 120
			.Column(2).Width = 70
			.Column(3).Width = 20
			
			.Cell(0, 1).Text = "Signpost"
			.Cell(0, 2).Text = "Date Due"
			.Cell(0, 3).Text = "OK"
		End With
	End Sub
	
	
	''' <summary>
	''' Fills the signpost grid from the event's stored list, or else from the `Signposts` default,
	''' or else from the built-in list. An entry is `title^offset` (a template) or `title^date^OK`
	''' (as written by `save_the_signposts`). A negative offset counts days back from the Start Date
	''' in `sEDetails(7)`. A zero or positive offset counts days forward from the End Date in
	''' `sEDetails(9)`. Example: `-28` gives the Start Date minus 28 days, and `+14` gives the End
	''' Date plus 14 days.
	''' </summary>
	Private Sub display_signposts()
		Dim sNumbers As String
		Dim q As Integer
		Dim sTemp As String
		Dim dDateholder As Date
		Dim iPosition As Integer
		Dim sEdate As String
		Dim sSdate As String
		
		sNumbers = sEDetails(70)
		sSdate = "" & sEDetails(7)
		sEdate = sEDetails(9)
		
		If sNumbers = "" Then
			sNumbers = get_default("Signposts")
			If sNumbers = "" Then
				sNumbers = "Pre-approval sumbitted^|Pre-approval gained^-42|Full approval submitted^-28|Full approval gained^-21|Letter sent home^-18|Consents all in^-7|Payments all in^-4|Review of trip^+14|"
			End If
		End If

        ' Each pass splits one `|`-terminated entry from `sNumbers`, then splits that entry at its
        ' `^`. Entries without `^` are skipped and do not use up a row.
        If sNumbers <> "" Then
            q = 0
            iPosition = InStr(sNumbers, "|")
            Do While iPosition > 0
                sTemp = sLeft(sNumbers, iPosition - 1)
                sNumbers = sRight(sNumbers, Len(sNumbers) - iPosition)
                iPosition = InStr(sTemp, "^")

                If iPosition > 0 Then
                    q = q + 1
                    ' Rows are filled from 1 upward, and a row is added when the grid has none left.
                    If q = grdSignposts.Rows Then grdSignposts.Rows = q + 1
                    grdSignposts.Cell(q, 1).Text = sLeft(sTemp, iPosition - 1)
                    'Calculate the date due according to the formula (- from Start / + from End)
                    sTemp = sRight(sTemp, Len(sTemp) - iPosition)
                    iPosition = InStr(sTemp, "^")
                    ' No second `^` means the remainder is an offset. An entry with an empty
                    ' remainder, such as `Pre-approval sumbitted^`, gets only its title, with no
                    ' date and no OK value.
                    If iPosition = 0 And sTemp <> "" Then
                        ' `Val` reads a leading sign, so `-42` is negative and takes the Start
                        ' Date branch, while `+14` and `0` take the End Date branch.
                        If Val(sTemp) < 0 Then
                            ' A missing date leaves the row with no due date and no message. A
                            ' date present but not parseable shows a warning, and the row keeps
                            ' only its title.
                            If sSdate <> "" Then
                                If IsDate(sSdate) Then
                                    dDateholder = DateAdd(Microsoft.VisualBasic.DateInterval.Day, Val(sTemp), CDate(sSdate)).ToString
                                    dDateholder = Format(dDateholder, "dd/MM/yyyy")
                                    grdSignposts.Cell(q, 2).Text = dDateholder
                                    grdSignposts.Cell(q, 3).Text = "No"
                                Else
                                    Call MsgBox("Hmm.  The Start Date (" & sSdate & ") is not a valid date.  Please adjust.")
                                End If
                            End If
                        Else
                            If sEdate <> "" Then
                                If IsDate(sEdate) Then
                                    dDateholder = DateAdd(Microsoft.VisualBasic.DateInterval.Day, Val(sTemp), CDate(sEdate)).ToString
                                    dDateholder = Format(dDateholder, "dd/MM/yyyy")
                                    grdSignposts.Cell(q, 2).Text = dDateholder
                                    grdSignposts.Cell(q, 3).Text = "No"
                                Else
                                    Call MsgBox("Hmm.  The End Date (" & sEdate & ") is not a valid date.  Please adjust.")
                                End If
                            End If
                        End If

                    Else
                        ' A stored `title^date^OK` entry: the text between the two carets goes
                        ' into column 2 as saved, and the rest goes into column 3.
                        If sTemp <> "" Then
                            Dim sPosition As String
                            sPosition = sLeft(sTemp, iPosition - 1)
                            If IsDate(sPosition) Then
                                dDateholder = Format(CDate(sPosition), "dd/MM/yyyy")
                            End If
                            grdSignposts.Cell(q, 2).Text = sLeft(sTemp, iPosition - 1)
                            grdSignposts.Cell(q, 3).Text = sRight(sTemp, Len(sTemp) - iPosition)
                        End If
                    End If
                End If
                iPosition = InStr(sNumbers, "|")
            Loop

        End If
    End Sub
	
	Private Sub Label217_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
	End Sub
	
	Private Sub grdSignposts_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grdSignposts.Leave
		Call save_the_signposts()
	End Sub
	
	''' <summary>
	''' Writes the grid back as `title^date^OK|` entries. Rows with an empty title are left out, so
	''' a blank inserted row is not stored until it is given a title. The string goes into
	''' `sEDetails(70)` before `save_event` is called with the `[Signposts]` column.
	''' </summary>
	Private Sub save_the_signposts()
		Dim q As Integer
		Dim sSignposts As String
		
		sSignposts = ""
        For q = 1 To grdSignposts.Rows - 1
            If grdSignposts.Cell(q, 1).Text <> "" Then
                sSignposts &= grdSignposts.Cell(q, 1).Text & "^" & grdSignposts.Cell(q, 2).Text & "^" & grdSignposts.Cell(q, 3).Text & "|"
            End If
        Next q
		
		sEDetails(70) = sSignposts
        Dim db As New WDABase
        db.save_event(lEventrec, "[Signposts]")
        db.Dispose()

	End Sub
	
	Private Sub grdSignposts_MouseDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdSignposts.MouseDown
		Dim i As Integer
		Dim X As Integer
		
		Dim q As Integer
		Dim iChoice As MsgBoxResult
		
		i = grdSignposts.MouseRow
		X = grdSignposts.MouseCol
		' The header row and the space below the rows are neither marked nor removed.
		If i < 1 Then Exit Sub
		
		' A left-click in column 3 toggles the OK value. Turning it to `Yes` also offers an email
		' by passing the row number to `send_an_email`. The grid is saved even when the clicked
		' row has no title.
		If e.Button = System.Windows.Forms.MouseButtons.Left Then
			If X = 3 Then
				'Handle the mark as 'done'
				If grdSignposts.Cell(i, 1).Text <> "" Then
					If grdSignposts.Cell(i, 3).Text = "Yes" Then
						grdSignposts.Cell(i, 3).Text = "No"
					Else
						grdSignposts.Cell(i, 3).Text = "Yes"
                        send_an_email(i)
					End If
				End If
				save_the_signposts()
			End If
		ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then 
			If grdSignposts.Cell(i, 1).Text <> "" Then
				'Rightclick to insert a new row above or delete this row entirely
				iChoice = MsgBox("Insert a new row above (Yes) or delete this row (No)", MsgBoxStyle.YesNoCancel)
				If iChoice = MsgBoxResult.Yes Then
					' A row is added at the end, then every row from the old last one up to row i is
					' shifted down one place. With 5 rows (0 to 4), inserting at row 2 makes row 5
					' and copies row 4 into 5, 3 into 4 and then 2 into 3.
					grdSignposts.Rows = grdSignposts.Rows + 1
					For q = grdSignposts.Rows - 2 To i Step -1
						grdSignposts.Cell(q + 1, 1).Text = grdSignposts.Cell(q, 1).Text
						grdSignposts.Cell(q + 1, 2).Text = grdSignposts.Cell(q, 2).Text
						grdSignposts.Cell(q + 1, 3).Text = grdSignposts.Cell(q, 3).Text
					Next q
					' The freed row starts with an empty title and `No` in the OK column.
					grdSignposts.Cell(i, 1).Text = ""
					grdSignposts.Cell(i, 2).Text = ""
					grdSignposts.Cell(i, 3).Text = "No"
					save_the_signposts()
				ElseIf iChoice = MsgBoxResult.No Then 
					grdSignposts.RemoveItem(i)
					save_the_signposts()
				End If
			End If
		End If
	End Sub
	
	''' <summary>
	''' Child rows in `[Student Events]`, `[Staff Events]` and `[Incidents]` are removed before the
	''' `[Events]` row itself, each through its own `WDABase` instance. `Delete * from` is the
	''' Access form of the statement. The event's row in `grdEvents` is then removed and the form
	''' cleared.
	''' </summary>
	Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
		'Please confirm that you wish to remove/delete this event.
		'Delete all records of Events, Helpers, Students & Incidents for this Event ID

		Dim iChoice As MsgBoxResult
		
		' A value of 0 or less in `lEventrec` means no saved event is loaded, so nothing is
		' offered for deletion.
		If lEventrec > 0 Then
            iChoice = MsgBox("Please confirm that you wish to delete the event : " & txtTitle.Text, MsgBoxStyle.YesNo)
            If iChoice = MsgBoxResult.Yes Then
                Dim db As New WDABase
                db.OpenConnection()
                db.SQL = "Delete * from [Student Events] where [Event ID] = " & lEventrec.ToString
                db.InitialiseCommand()
                db.Command.ExecuteNonQuery()
                db.Dispose()

                Dim db1 As New WDABase
                db1.OpenConnection()
                db1.SQL = "Delete * from [Staff Events] where [Event ID] = " & lEventrec.ToString
                db1.InitialiseCommand()
                db1.Command.ExecuteNonQuery()
                db1.Dispose()

                Dim db2 As New WDABase
                db2.OpenConnection()
                db2.SQL = "Delete * from [Incidents] where [Event ID] = " & lEventrec.ToString
                db2.InitialiseCommand()
                db2.Command.ExecuteNonQuery()
                db2.Dispose()

                Dim db3 As New WDABase
                db3.OpenConnection()
                db3.SQL = "Delete * from [Events] where [ID] = " & lEventrec.ToString
                db3.InitialiseCommand()
                db3.Command.ExecuteNonQuery()
                db3.Dispose()

                grdEvents.RemoveItem(iEventrow)
                clear_event()

            End If
		End If
	End Sub
	
    Private Sub Button16_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button16.Click
        send_an_email(0)
    End Sub

    Private Sub Button56_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button56.Click
        send_an_email(1)
    End Sub

    Private Sub Button55_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button55.Click
        send_an_email(1)
    End Sub

    ''' <summary>
    ''' Builds and shows a signpost email. A provider and a school address are required. The
    ''' coordinator and user addresses each only warn when missing, but at least one must exist.
    ''' `iWhich` 0 and 1 select the fixed pre-approval and event-approval texts; any other value is
    ''' read as a row of `grdSignposts`, whose title and date go into the message.
    ''' </summary>
    Private Sub send_an_email(ByVal iWhich As Integer)
        Dim sCoordemail As String
        Dim sUseremail As String
        Dim sProvider As String
        Dim sSchoolemail As String

        sProvider = get_default("Provider")

        'Check that an email provider has been selected
        If sProvider = "" Then
            MsgBox("You have not yet specified your school's email provider" & vbCr & "This can be done via Configuration / Sending emails")
            Exit Sub
        End If

        sSchoolemail = get_default("School email address")
        If sSchoolemail = "" Then
            MsgBox("You have not yet specified your school's email address" & vbCr & "This can be done via Configuration / Sending emails")
            Exit Sub
        End If

        sCoordemail = get_default("Coordinator email address")
        If sCoordemail = "" Then
            MsgBox("You have not yet specified your SOLVELIX Coordinator's email address" & vbCr & "This can be done via Configuration / Sending emails")
        End If

        sUseremail = modOE.sUseremail
        If sUseremail = "" Then
            MsgBox("You have not yet specified your own email address" & vbCr & "This can be done via Configuration / Users")
        End If

        If sUseremail = "" And sCoordemail = "" Then
            MsgBox("Neither the SOLVELIX coordinator's email nor your own has been specified." & vbCr & "Email cannot be sent!")
            Exit Sub
        End If

        frmOESendemail.bFrommeeting = False
        ' The coordinator is the main recipient, with the user blind-copied. Without a coordinator
        ' address, the user becomes the main recipient.
        If sCoordemail <> "" Then
            frmOESendemail.cmbMailto.Text = sCoordemail
            frmOESendemail.txtBcc.Text = sUseremail
        Else
            If sUseremail <> "" Then frmOESendemail.cmbMailto.Text = sUseremail
        End If
        frmOESendemail.txtSubject.Text = "Signpost reached for " & txtTitle.Text

        If iWhich = 0 Then
            frmOESendemail.txtMessage.Text = "The Pre-Approval details for the event : " & txtTitle.Text _
                        & " have now been entered and the Preapproval document may be printed."
        ElseIf iWhich = 1 Then
            frmOESendemail.txtMessage.Text = "The Event Approval details for the event : " & txtTitle.Text _
                        & " have now been entered and the Event Approval document may be printed."
        Else
            frmOESendemail.txtMessage.Text = "The event : " & txtTitle.Text & " has reached the signpost : " & _
                            grdSignposts.Cell(iWhich, 1).Text & " on the date : " & grdSignposts.Cell(iWhich, 2).Text
        End If

        ' The dialog is shown modally, so `Close` runs only after the user has dismissed it.
        frmOESendemail.ShowDialog()
        frmOESendemail.Close()
    End Sub

    ''' <summary>
    ''' Only asks for confirmation and enables `cmdDoduplicate` on the tab it switches to. The copy
    ''' itself is made by `duplicate_event` when that button is clicked.
    ''' </summary>
    Private Sub Duplicate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDuplicate.Click
        Dim iChoice As MsgBoxResult

        If lEventrec > 0 Then
            iChoice = MsgBox("Please confirm that you wish to duplicate the event : " & txtTitle.Text, MsgBoxStyle.YesNo)
            If iChoice = MsgBoxResult.Yes Then
                TabControl1.SelectedIndex = 0
                TabControl4.SelectedIndex = 2
                cmdDoduplicate.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns the loaded event into a new one: it appends ` Duplicate` to the title, clears the
    ''' start and end dates in both `sEDetails` and the text boxes, and saves a new record. It then
    ''' reloads the events list and takes the new ID and row from the first grid row whose title
    ''' matches. If an earlier event already has the same duplicated title, that earlier row is the
    ''' one picked.
    ''' </summary>
    Private Sub duplicate_event()
        sDatain = txtTitle.Text
        sEDetails(1) = Me.txtTitle.Text & " Duplicate"
        Me.txtTitle.Text = sEDetails(1)
        lEventrec = 0
        sEDetails(7) = ""
        sEDetails(9) = ""

        sDatain = Me.txtTitle.Text & " Duplicate"
        Me.txtTitle2.Text = Me.txtTitle.Text
        sDatain = ""
        Me.txtStartdate.Text = ""
        sDatain = ""
        Me.txtEnddate.Text = ""
        sDatain = ""
        Me.txtStart3.Text = ""
        sDatain = ""
        Me.txtEnd3.Text = ""

        sEDetails(1) = Me.txtTitle.Text
        'Add an EventID to the db
        Dim db As New WDABase

        ' `save_event` is called with `-999` and an empty column name to add the new event record.
        ' The real ID is read back from `grdEvents` below.
        lEventrec = -999
        db.save_event(lEventrec, "")
        db.Dispose()

        ' By this point `sDatain` has been set to an empty string, so this block runs whenever the
        ' title is not empty.
        If Me.txtTitle.Text <> sDatain Then
            sEventname = Me.txtTitle.Text
            load_existing_events()
            Me.lblTop.Text = "Basic Details for " & txtTitle.Text
            Me.cmdBack.Visible = True
            Me.cmdNext.Visible = True
            Me.cmdDelete.Visible = True
        End If

        Dim iEventrec As Integer
        For iEventrec = 1 To grdEvents.Rows - 1
            If grdEvents.Cell(iEventrec, 1).Text = Me.txtTitle.Text Then
                iEventrow = iEventrec
                lEventrec = Val(grdEvents.Cell(iEventrec, 0).Text)
                Exit For
            End If
        Next

        'Dont' set up the grids if we want to COPY details
        If optKeepstudents.Checked = False Then
            setup_grdStudents()
        Else
            save_students()
        End If

        setup_grdHstudents()
        display_seniors()

        If optKeephelpers.Checked = False Then
            setup_grdHelpers()
        Else
            save_helpers()
        End If

        lstIncidents.Items.Clear()
        clear_incident()
        cmdDoduplicate.Enabled = True
    End Sub

    ''' <summary>
    ''' An empty title is taken to mean no event is loaded, so nothing is copied.
    ''' </summary>
    Private Sub cmdDoduplicate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDoduplicate.Click
        If txtTitle.Text = "" Then
            MsgBox("No event selected")
        Else
            duplicate_event()
            TabControl4.SelectedIndex = 0
            MsgBox("Remember to change the title of the new event.")
        End If
    End Sub

    ''' <summary>
    ''' Lists last year's events from a separate database file in the same folder, named `solvelix`
    ''' plus the year before the current one, with extension `.mdb`. `modOE.dbname` is swapped to
    ''' that file while `WDABase` reads it, then restored. If the file does not exist, the grid
    ''' keeps only its header row.
    ''' </summary>
    Private Sub load_last_years_events()
        'To employ a db for last year's data, quietly switch databases
        Dim sVal As String
        Dim iEventid As Integer
        Dim sDbase As String
        Dim rs As System.Data.DataTable
        Dim db As WDABase

        ' `Option Strict Off` lets the numeric year be stored straight into the string `sVal`.
        sVal = Val(Year(Now)) - 1

        With grdLastyear
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 2
            .AllowUserSort = False
            .Column(0).Width = 0
            .Column(1).Width = 200
            .Cell(0, 1).Text = sVal.ToString & " Events"
            .Rows = 1
        End With

        sDbase = modOE.dbname
        modOE.dbname = modOE.sDbasepath & "\solvelix" & sVal.ToString & ".mdb"

        If Dir(modOE.dbname) <> "" Then
            db = New WDABase

            db.OpenConnection()
            db.SQL = "Select [ID], [Title] from [Events] order by [Title]"
            db.InitialiseCommand()
            db.InitialiseDataAdapter()
            rs = New DataTable
            db.FillDataTable(rs)

            If rs.Rows.Count > 0 Then
                For iEventid = 0 To rs.Rows.Count - 1
                    grdLastyear.Rows = grdLastyear.Rows + 1
                    grdLastyear.Cell(iEventid + 1, 0).Text = rs.Rows(iEventid).Item(0).ToString
                    grdLastyear.Cell(iEventid + 1, 1).Text = rs.Rows(iEventid).Item(1)
                Next


            End If
            rs.Dispose()
            db.Dispose()
        End If

        ' `lSelected` is reset so that no earlier choice remains; `grdLastyear_Click` sets it to a
        ' real ID from the hidden column 0.
        lSelected = -999
        modOE.dbname = sDbase
    End Sub

    ''' <summary>
    ''' Stores the clicked row and that event's ID, and puts the event's title on the import button
    ''' so the user sees what will be imported.
    ''' </summary>
    Private Sub grdLastyear_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles grdLastyear.Click
        iLastyearrow = grdLastyear.ActiveCell.Row
        cmdImport.Text = "Import " & grdLastyear.Cell(iLastyearrow, 1).Text
        lSelected = Val(grdLastyear.Cell(iLastyearrow, 0).Text)
    End Sub

End Class

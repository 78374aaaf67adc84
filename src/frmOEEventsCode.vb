' Imports an event from last year's database into the current one when the import button is
' clicked. The selected row's fields are read by column position into the shared sEDetails array.
' The two dates in the array are moved to the current year and four fields are reset to 0. The
' title is then made unique against the current database, and the non-empty fields are passed to
' save_event. The order matters: dbname is pointed at the previous-year file for the read and
' restored to the saved value before the title check and the save. The existing-events list is
' reloaded at the end whatever the outcome.
Option Strict Off
Option Explicit On
Partial Public Class frmOEEvents
	Inherits System.Windows.Forms.Form
	
	

	'*** Event reviews ****


	Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click

        Dim oDBU As WDABase


        Dim bOK As Boolean
        Dim sName As String
        Dim i As Integer
        Dim ssql As String
        Dim ss As String
        ' n starts at zero, so the first numeric suffix tried on a title collision is 1.
        Dim n As Integer
        Dim sTitle1 As String

        ' An lSelected of -999 means no previous event is chosen; the method shows the message and
        ' only reloads the event list.
        If lSelected = -999 Then
            MsgBox("No previous event selected'")
        Else

            Dim dt As DataTable
            Dim dtu As DataTable
            Dim oDB As WDABase

            'change to the previous year
            sTitle1 = grdLastyear.Cell(iLastyearrow, 1).Text
            ' The title shown in column 1 of the selected grid row is the base name for the
            ' uniqueness check below, not the title stored in the row that is read.
            sName = sTitle1
            ' ss keeps the current database name so it can be put back after the previous-year
            ' read.
            ss = dbname
            ' If Year(Now) returns Y, the path becomes sDbasepath followed by \solvelix, then Y-1,
            ' then .mdb.
            dbname = sDbasepath & "\solvelix" & (Val(Year(Now)) - 1).ToString & ".mdb"

            ' Dir returns an empty string when no file matches, so a missing previous-year
            ' database skips the whole import and leaves only the restore and the reload.
            If (Dir(dbname) <> "") Then

                oDB = New WDABase
                oDB.OpenConnection()
                oDB.SQL = "Select * from [Events] where [ID] = " & lSelected
                oDB.InitialiseCommand()
                oDB.InitialiseDataAdapter()

                dt = New DataTable()
                oDB.FillDataTable(dt)

                If dt.Rows.Count > 0 Then
                    clear_event()
                    For i = 0 To iEventfields
                        ' Columns are copied by ordinal into the array index of the same number,
                        ' and prefixing "" turns a null column into an empty string. Because of
                        ' this, the Events table's column order must line up with the
                        ' index-to-column mapping used to build the save list below.
                        sEDetails(i) = "" & dt.Rows(0).Item(i)
                    Next
                    ' A 10-character date is treated as a two-digit day, a slash, a two-digit
                    ' month, a slash and a four-digit year. The Mid assignment overwrites
                    ' characters 7 to 10 with the current year and keeps the day and month; a
                    ' value of any other length is left unchanged.
                    If Len(sEDetails(7)) = 10 Then
                        Mid(sEDetails(7), 7, 4) = CStr(Year(Now))
                    End If
                    If Len(sEDetails(9)) = 10 Then
                        Mid(sEDetails(9), 7, 4) = CStr(Year(Now))
                    End If

                    ' set the following fields to zero
                    sEDetails(25) = "0"
                    ' By the mapping below, indexes 25, 26, 27 and 39 are Event Planner, SOLVELIX,
                    ' Previsit and Principal Approval, so these values are not carried over to the
                    ' new copy.
                    sEDetails(26) = "0"
                    sEDetails(27) = "0"
                    sEDetails(39) = "0"

                End If
                ' Both objects for the previous-year read are released before dbname is switched
                ' back.
                dt.Dispose()
                oDB.Dispose()

                'reset to the current db
                dbname = ss
                bOK = False
                ' Each pass opens a fresh WDABase against the restored database and asks whether
                ' any event already has the candidate title. The loop ends at the first title that
                ' returns no rows.
                Do While Not bOK
                    'check if title exists
                    oDB = New WDABase
                    oDB.OpenConnection()
                    ' The candidate title goes through twinapostrophes before it is placed between
                    ' the single quotes of the SQL literal.
                    oDB.SQL = "Select * from [Events] where [Title] = '" & twinapostrophes(sName) & "'"
                    oDB.InitialiseCommand()
                    oDB.InitialiseDataAdapter()

                    dtu = New DataTable()
                    oDB.FillDataTable(dtu)

                    If dtu.Rows.Count = 0 Then
                        ' OK to use this name
                        bOK = True
                    Else
                        ' try next name
                        n = n + 1
                        ' The suffix is always added to the original title and not to the last
                        ' candidate. For example, if "Camp" and "Camp1" both exist, the candidates
                        ' are "Camp1" and then "Camp2".
                        sName = sTitle1 & n.ToString
                        ' sEDetails(1) is overwritten only after a collision; if the first name is
                        ' free, the title read from the previous-year row is kept.
                        sEDetails(1) = sName
                    End If

                    dtu.Dispose()
                    oDB.Dispose()

                Loop

                ' The loop above exits only when bOK is True, so this branch is always taken once
                ' the loop finishes.
                If bOK = True Then
                    oDBU = New WDABase
                    lEventrec = -999
                    ' store details in new event

                    ssql = ""
                    ' Index 0, the first column read, is never listed, and empty fields are
                    ' skipped. For example, if only fields 1 and 7 hold text, ssql ends up as
                    ' [Title],[Startdate].
                    For i = 1 To iEventfields
                        If "" & sEDetails(i) = "" Then
                            ' nothing
                        Else
                            ' A separator is added before every listed column whose index is above
                            ' 1.
                            If i > 1 Then ssql = ssql & ","
                            ' Bracketed names are needed because several columns contain spaces or
                            ' hyphens. The mapping covers indexes 1 to 71 in the same order as the
                            ' columns read earlier.
                            Select Case i
                                Case 1
                                    ssql = ssql & "[Title]"


                                Case 2
                                    ssql = ssql & "[Category]"
                                Case 3
                                    ssql = ssql & "[Type]"
                                Case 4
                                    ssql = ssql & "[TIC]"
                                Case 5
                                    ssql = ssql & "[Location]"
                                Case 6
                                    ssql = ssql & "[Term]"
                                Case 7
                                    ssql = ssql & "[Startdate]"
                                Case 8
                                    ssql = ssql & "[Starttime]"
                                Case 9
                                    ssql = ssql & "[Enddate]"
                                Case 10
                                    ssql = ssql & "[Endtime]"
                                Case 11
                                    ssql = ssql & "[Rams_people]"
                                Case 12
                                    ssql = ssql & "[Adults]"
                                Case 13
                                    ssql = ssql & "[Cost]"
                                Case 14
                                    ssql = ssql & "[Financial]"
                                Case 15
                                    ssql = ssql & "[Transport]"
                                Case 16
                                    ssql = ssql & "[Accommodation]"
                                Case 17
                                    ssql = ssql & "[SAPS]"
                                Case 18
                                    ssql = ssql & "[Curriculum Areas]"
                                Case 19
                                    ssql = ssql & "[Documents]"
                                Case 20
                                    ssql = ssql & "[Goals]"
                                Case 21
                                    ssql = ssql & "[Strengths]"
                                Case 22
                                    ssql = ssql & "[Roles]"
                                Case 23
                                    ssql = ssql & "[Senior]"
                                Case 24
                                    ssql = ssql & "[Incidents]"
                                Case 25
                                    ssql = ssql & "[Event Planner]"
                                Case 26
                                    ssql = ssql & "[SOLVELIX]"
                                Case 27
                                    ssql = ssql & "[Previsit]"
                                Case 28
                                    ssql = ssql & "[Age range]"
                                Case 29
                                    ssql = ssql & "[Maxboys]"
                                Case 30
                                    ssql = ssql & "[Maxgirls]"
                                Case 31
                                    ssql = ssql & "[Adult-student]"
                                Case 32
                                    ssql = ssql & "[Leader-participant]"
                                Case 33
                                    ssql = ssql & "[Programme]"
                                Case 34
                                    ssql = ssql & "[Transport items]"
                                Case 35
                                    ssql = ssql & "[Accommodation items]"
                                Case 36
                                    ssql = ssql & "[Time Period]"
                                Case 37
                                    ssql = ssql & "[Contractor1]"
                                Case 38
                                    ssql = ssql & "[Staffing]"
                                Case 39
                                    ssql = ssql & "[Principal Approval]"
                                Case 40
                                    ssql = ssql & "[Week]"
                                Case 41
                                    ssql = ssql & "[Maxkids]"
                                Case 42
                                    ssql = ssql & "[School contact]"
                                Case 43
                                    ssql = ssql & "[Purpose]"
                                Case 44
                                    ssql = ssql & "[Hazards]"
                                Case 45
                                    ssql = ssql & "[Contractor2]"
                                Case 46
                                    ssql = ssql & "[Staff]"
                                Case 47
                                    ssql = ssql & "[Knowledge]"
                                Case 48
                                    ssql = ssql & "[Teachers]"
                                Case 49
                                    ssql = ssql & "[Kids]"
                                Case 50
                                    ssql = ssql & "[Volunteers]"
                                Case 51
                                    ssql = ssql & "[Nights]"
                                Case 52
                                    ssql = ssql & "[Tused]"
                                Case 53
                                    ssql = ssql & "[Distance]"
                                Case 54
                                    ssql = ssql & "[Costs]"
                                Case 55
                                    ssql = ssql & "[Outcomes]"
                                Case 56
                                    ssql = ssql & "[Items]"
                                Case 57
                                    ssql = ssql & "[RAMS_Equipment]"
                                Case 58
                                    ssql = ssql & "[RAMS_Environment]"
                                Case 59
                                    ssql = ssql & "[RAMS_Transport]"
                                Case 60
                                    ssql = ssql & "[Risks]"
                                Case 61
                                    ssql = ssql & "[Criticals]"
                                Case 62
                                    ssql = ssql & "[Docs1]"
                                Case 63
                                    ssql = ssql & "[Docs2]"
                                Case 64
                                    ssql = ssql & "[Competencies]"
                                Case 65
                                    ssql = ssql & "[Attributes]"
                                Case 66
                                    ssql = ssql & "[Hours]"
                                Case 67
                                    ssql = ssql & "[Group]"
                                Case 68
                                    ssql = ssql & "[Visidocs]"
                                Case 69
                                    ssql = ssql & "[Userdocs]"
                                Case 70
                                    ssql = ssql & "[Signposts]"
                                Case 71
                                    ssql = ssql & "[Timing]"
                            End Select
                        End If
                    Next

                    ' ssql carries only the bracketed column names; no field values are placed in
                    ' it here.
                    oDBU.save_event(lEventrec, ssql)
                    oDBU.Dispose()
                    MsgBox("Import complete")

                End If

            End If
            ' This restore also covers the branch where the previous-year file was not found,
            ' since the earlier restore runs only inside that branch.
            dbname = ss

        End If

        ' The event list is reloaded in every case: no selection, missing file, or a completed
        ' import.
        Call load_existing_events()


	End Sub

	Private Sub txtEnd3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEnd3.TextChanged

	End Sub

    Private Sub grdEvents_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdEvents.Load

    End Sub

    Private Sub txtTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTitle.TextChanged

    End Sub
End Class

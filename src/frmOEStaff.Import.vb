' Imports staff into the local Staff table from one of two sources, an Access staff database at
' sCMPath or the selbetorstaff.csv file in sApppath, and also handles a few of the form's filter,
' search and category events. Both import routines hide the import button, show lstUpdate over
' grdStaff as a progress log, and fill the shared sSDetails array for each person. They look up an
' existing Staff row by exact family and first names, pass save_staff a column list naming the
' filled fields, and finish by reloading the grid through load_existing_staff. The database path
' reads each person's extra details through fill_Extra and then fill_Extra3, which may mark the
' person as excluded in sSDetails(0).
Option Strict Off
Option Explicit On

Imports System.data.OleDb
Imports System.IO

Partial Public Class frmOEStaff
    Inherits System.Windows.Forms.Form

#Region "Import stuff"

    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        ' The database import runs only when sCMPath is set, is not the opt-out text and bKamar is
        ' False; when bKamar is True the CSV import runs instead, and otherwise the click does
        ' nothing.
        If sCMPath <> "" And sCMPath <> "Not using MUSAC" And Not bKamar Then
            import_process_musac()
        ElseIf bKamar Then
            import_process_kamar()
        End If
    End Sub

    ''' <summary>
    ''' Lists every Teachers row in grdStaff, then walks the grid rows to add or update Staff
    ''' records. Relievers and people who are not current are logged as excluded and are not saved.
    ''' </summary>
    Private Sub import_process_musac()
        Dim sFields As String
        Dim iCount As Integer
        Dim bData, bExtra As Boolean
        Dim dad As WDABase
        Dim da As WDABase
        Dim dt As DataTable
        Dim obj As WDABase
        Dim ilp As Integer

        cmdImport.Visible = False
        Cursor.Current = Cursors.WaitCursor
        ' Clears the whole grid and drops it to the header row, because each import rebuilds its
        ' rows from scratch.
        grdStaff.Range(0, 0, grdStaff.Rows - 1, grdStaff.Cols - 1).ClearAll()
        grdStaff.Rows = 1
        lstUpdate.Items.Clear()
        lstUpdate.ClearSelected()

        ' The progress list is laid over the grid and is only made visible once saving starts.
        lstUpdate.Left = grdStaff.Left
        lstUpdate.Top = grdStaff.Top
        lstUpdate.Width = grdStaff.Width
        lstUpdate.Height = grdStaff.Height + 20

        bExtra = False
        With grdStaff
            .Rows = 1
            .Cols = 6
            ' Columns 0, 3, 4 and 5 get zero width, so the pointer, code and email are held in the
            ' grid but hidden; only the names show.
            .Column(0).Width = 0
            .Column(1).Width = 100
            .Column(2).Width = 110
            .Column(3).Width = 0
            .Column(4).Width = 0
            .Column(5).Width = 0

            .Cell(0, 0).Text = "Teacherpointer"
            .Cell(0, 1).Text = "Family Name"
            .Cell(0, 2).Text = "Firstnames"
            .LeftCol = 0
        End With

        'Update all staff to be unchanged.
        dad = New WDABase
        dad.OpenConnection()
        dad.SQL = "Update [Staff] set [Changed] = 0"
        dad.InitialiseCommand()
        iCount = dad.Command.ExecuteNonQuery
        dad.Dispose()

        cmdImport.Visible = False
        sMainfile = sCMPath & "\staff.mdb"
        ' Dir returns an empty string when the file does not exist; in that case the grid is
        ' reloaded and the button restored before leaving.
        Dim checkFile As String = Dir(sMainfile)
        If checkFile = "" Then
            MsgBox("Unable to identify the MUSAC staff database : " & sMainfile)
            Cursor.Current = Cursors.Arrow
            load_existing_staff(0)
            cmdImport.Visible = True
            Exit Sub
        End If

        ' This connection is shared by the probe query and the Teachers query; the adapters open
        ' it for each Fill.
        MUSACConnection = New OleDbConnection _
        ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
        sMainfile & ";Jet OLEDB:Database Password=MUSAC_DB_PASSWORD")

        ' bExtra is true only if the MUSAC file's StExtra can be read and has rows. Any failure or an
        ' empty table falls back to the four basic fields.
        Try
            MUSACDataAdapter = New OleDbDataAdapter(New OleDbCommand("Select [Staff ID] from [StExtra]", MUSACConnection))
            dt = New DataTable
            MUSACDataAdapter.Fill(dt)
            If dt.Rows.Count > 0 Then
                bExtra = True
            Else
                bExtra = False
            End If
            dt.Dispose()
            MUSACDataAdapter.Dispose()
        Catch
            bExtra = False
        End Try

        ' The Teachers query's five columns map to grid columns 0 to 4 in this order, and the sort
        ' decides both the display order and the save order.
        sMUSACSQL = "SELECT [Teacherpointer], [Teachersurname], [Teacherfirstnames],[Teachercode],[Email_address] from [Teachers] order by [Teachersurname], [Teacherfirstnames]"

        Try
            MUSACCommand = New OleDbCommand _
            (sMUSACSQL, MUSACConnection)
            MUSACCommand.CommandType = CommandType.Text
        Catch objException As OleDbException
            Throw New Exception(objException.Message, objException.InnerException)
        End Try

        Try
            MUSACDataAdapter = New OleDbDataAdapter
            MUSACDataAdapter.SelectCommand = MUSACCommand
        Catch objException As OleDbException
            Throw New Exception(objException.Message, _
            objException.InnerException)
        End Try

        ' Loads the teacher rows into the grid one at a time, repainting after each so the list
        ' fills visibly.
        dt = New DataTable
        MUSACDataAdapter.Fill(dt)
        If dt.Rows.Count > 0 Then
            For ilp = 0 To dt.Rows.Count - 1
                bData = False
                grdStaff.Rows += 1
                grdStaff.Cell(grdStaff.Rows - 1, 0).Text = dt.Rows(ilp).Item(0).ToString & ""
                grdStaff.Cell(grdStaff.Rows - 1, 1).Text = dt.Rows(ilp).Item(1).ToString & ""
                grdStaff.Cell(grdStaff.Rows - 1, 2).Text = dt.Rows(ilp).Item(2).ToString & ""
                grdStaff.Cell(grdStaff.Rows - 1, 3).Text = dt.Rows(ilp).Item(3).ToString & ""
                grdStaff.Cell(grdStaff.Rows - 1, 4).Text = dt.Rows(ilp).Item(4).ToString & ""
                ' Keeps the newest 25 rows in view; with 30 rows, for example, TopRow becomes 5.
                If grdStaff.Rows > 25 Then
                    grdStaff.TopRow = grdStaff.Rows - 25
                End If
                grdStaff.Refresh()
            Next
        End If
        MUSACDataAdapter.Dispose()
        MUSACCommand.Dispose()

        grdStaff.Enabled = False
        cmdImport.Visible = False
        lstUpdate.Visible = True
        bUpdating = True
        ' Row 0 holds the headers, so the save loop starts at 1. sSDetails is recreated for each
        ' person so that no values carry over from the previous one.
        For ilp = 1 To grdStaff.Rows - 1
            sSDetails = Nothing
            ReDim sSDetails(iStafffields)
            sSDetails(1) = grdStaff.Cell(ilp, 1).Text
            sSDetails(2) = grdStaff.Cell(ilp, 2).Text
            ' Indexes 1, 2, 4 and 15 receive the family name, first names, code and email. They
            ' line up with the first four entries of sFields below.
            sSDetails(4) = grdStaff.Cell(ilp, 3).Text
            sSDetails(15) = grdStaff.Cell(ilp, 4).Text
            If bExtra Then
                ' The hidden pointer in column 0 is the Staff ID key for the extra-detail tables;
                ' Val turns it into a number and gives 0 for empty text.
                fill_Extra(Val(grdStaff.Cell(ilp, 0).Text.ToString))
            End If

            ' fill_Extra3 runs only when fill_Extra did not mark the person as a reliever ("1").
            ' Without extra data sSDetails(0) stays Nothing, which VB treats as not equal to "1".
            If sSDetails(0) <> "1" Then
                If bExtra Then
                    fill_Extra3(Val(grdStaff.Cell(ilp, 0).Text.ToString))
                End If
            End If

            ' sSDetails(0) is a status code until this point: "1" means reliever and "2" means not
            ' current, and both are skipped. For anyone else it is then replaced with the matched
            ' Staff ID.
            If sSDetails(0) = "1" Then
                lstUpdate.Items.Add("Excluded " & sSDetails(1) & ", " & sSDetails(2) & " : Reliever")
                lstUpdate.Refresh()
            ElseIf sSDetails(0) = "2" Then
                lstUpdate.Items.Add("Excluded " & sSDetails(1) & ", " & sSDetails(2) & " : Not current")
                lstUpdate.Refresh()
            Else
                bData = False
                Try
                    obj = New WDABase
                    obj.OpenConnection()
                    ' The match requires an exact family name and first names; when several rows
                    ' match, the first one returned is used.
                    obj.SQL = "Select [ID] from [Staff] where [Family name] = '" & twinapostrophes(sSDetails(1)) & "' and [First names] = '" & twinapostrophes(sSDetails(2)) & "'"
                    obj.InitialiseCommand()
                    obj.InitialiseDataAdapter()
                    dt = New DataTable
                    obj.FillDataTable(dt)
                    If dt.Rows.Count > 0 Then
                        bData = True
                        sSDetails(0) = dt.Rows(0).Item(0).ToString & ""
                    End If
                    obj.Dispose()
                Catch objException As OleDbException
                    Throw New Exception(objException.Message, objException.InnerException)
                End Try

                If bExtra Then
                    ' When extra data exists, the longer list also names the address, contact,
                    ' vehicle, licence and status fields that fill_Extra and fill_Extra3 filled.
                    sFields = "[Family name],[First names],[Code],[Home email],[Address1],[Address2],[Address3],[Address4],[Home phone],[Cell phone],[Veh1Reg],[EM1Name],[EM1Address],[EM1Dayphone],[EM1Cellphone],[License No],[Category],[Doctor],[Position],[EM1Relationship],[Police vetted],[Application date],[Approval date],[Expiry date]"
                Else
                    sFields = "[Family name],[First names],[Code],[Home email]"
                End If

                ' save_staff is given -999 when no match was found and 0 when one was. In the
                ' match case the found ID is held in sSDetails(0).
                If Not bData Then
                    dad = New WDABase
                    dad.save_staff(CLng(-999), sFields)
                    dad.Dispose()
                    lstUpdate.Items.Add("Added " & sSDetails(1) & ", " & sSDetails(2))
                    lstUpdate.Refresh()
                Else
                    da = New WDABase
                    da.save_staff(CLng(0), sFields)
                    da.Dispose()
                    lstUpdate.Items.Add("Updated " & sSDetails(1) & ", " & sSDetails(2))
                    lstUpdate.Refresh()
                End If
                ' After 20 entries the list scrolls so the latest entry stays visible, and
                ' DoEvents lets it repaint during the long loop.
                If lstUpdate.Items.Count > 20 Then
                    lstUpdate.TopIndex = lstUpdate.Items.Count - 1
                End If
                lstUpdate.Refresh()
                Application.DoEvents()

            End If
        Next
        MUSACConnection.Close()
        MUSACConnection.Dispose()

        lstUpdate.Visible = False
        Cursor.Current = Cursors.Arrow

        ' The grid was repurposed to show the import, so it is reloaded and re-enabled here along
        ' with the button.
        load_existing_staff(0)
        cmdImport.Visible = True
        bUpdating = False
        grdStaff.Enabled = True
    End Sub

    ''' <summary>
    ''' Reads selbetorstaff.csv line by line, splitting each line with lsChop into sSDetails slots,
    ''' and adds or updates one Staff record per line.
    ''' </summary>
    Private Sub import_process_kamar()
        Dim sTemp As String
        Dim sFields As String
        Dim iFile As Integer
        Dim bData, bExtra As Boolean
        Dim lrec As Long
        Dim dad As WDABase
        Dim da As WDABase
        Dim dt As DataTable
        Dim obj As WDABase
        Dim FName, First, Code, Position As String
        Dim sLine As String

        cmdImport.Visible = False
        Cursor.Current = Cursors.WaitCursor
        grdStaff.Range(0, 0, grdStaff.Rows - 1, grdStaff.Cols - 1).ClearAll()
        grdStaff.Rows = 1
        lstUpdate.Items.Clear()
        lstUpdate.ClearSelected()

        lstUpdate.Left = grdStaff.Left
        lstUpdate.Top = grdStaff.Top
        lstUpdate.Width = grdStaff.Width
        lstUpdate.Height = grdStaff.Height + 20

        bExtra = False
        With grdStaff
            .Rows = 1
            .Cols = 6
            .Column(0).Width = 0
            .Column(1).Width = 100
            .Column(2).Width = 110
            .Column(3).Width = 0
            .Column(4).Width = 0
            .Column(5).Width = 0

            .Cell(0, 0).Text = "Teacherpointer"
            .Cell(0, 1).Text = "Family Name"
            .Cell(0, 2).Text = "Firstnames"
            .LeftCol = 0
        End With
        grdStaff.Enabled = False
        cmdImport.Visible = False
        lstUpdate.Visible = True

        ' When the file is missing, only a message is shown and the routine goes straight to the
        ' shared clean-up and reload.
        If Dir(sApppath & "\selbetorstaff.csv") = "" Then
            MsgBox("Unable to file the staff file : selbetorstaff.csv")
        Else
            iFile = FreeFile()
            FileOpen(iFile, sApppath & "\selbetorstaff.csv", OpenMode.Input, OpenAccess.Read, OpenShare.Shared)

            Do Until EOF(iFile)
                sLine = LineInput(iFile)
                ' Any line that contains "Family Name" is taken as a header and skipped.
                If InStr(sLine, "Family Name") = 0 Then
                    sSDetails = Nothing
                    ReDim sSDetails(iStafffields)

                    ' lsChop takes fields from the front of sLine in file order: code, position,
                    ' family name, first names, then one field that is discarded.
                    Code = lsChop(sLine)
                    Position = lsChop(sLine)
                    FName = lsChop(sLine)
                    First = lsChop(sLine)
                    sTemp = lsChop(sLine)
                    sSDetails(1) = FName
                    sSDetails(2) = First
                    sSDetails(3) = "Teacher"
                    sSDetails(4) = Code

                    sSDetails(8) = lsChop(sLine)
                    sSDetails(9) = lsChop(sLine)
                    sSDetails(10) = lsChop(sLine)
                    sSDetails(12) = lsChop(sLine)
                    ' The eleventh field is read only to discard it; the fields after it continue
                    ' at index 13.
                    sTemp = lsChop(sLine)
                    sSDetails(13) = lsChop(sLine)
                    sSDetails(14) = lsChop(sLine)
                    sSDetails(15) = lsChop(sLine)

                    sSDetails(53) = lsChop(sLine)   'Reg

                    ' Position was read second in the file, but it is stored in index 58, the slot
                    ' fill_Extra uses for position.
                    sSDetails(58) = Position

                    sSDetails(16) = lsChop(sLine)
                    sSDetails(17) = lsChop(sLine)
                    sSDetails(19) = lsChop(sLine)
                    sSDetails(21) = lsChop(sLine)


                    sSDetails(46) = lsChop(sLine)

                    sSDetails(28) = lsChop(sLine)

                    sSDetails(18) = lsChop(sLine)

                    bData = False
                    ' The defaults -999 mean no existing record; both are replaced when the name
                    ' lookup finds a row.
                    sSDetails(0) = "-999"
                    lrec = -999
                    Try
                        obj = New WDABase
                        obj.OpenConnection()
                        obj.SQL = "Select [ID] from [Staff] where [Family name] = '" & twinapostrophes(FName) & "' and [First names] = '" & twinapostrophes(First) & "'"
                        obj.InitialiseCommand()
                        obj.InitialiseDataAdapter()
                        dt = New DataTable
                        obj.FillDataTable(dt)
                        If dt.Rows.Count > 0 Then
                            bData = True
                            sSDetails(0) = dt.Rows(0).Item(0).ToString & ""
                            ' Unlike the database path, this path passes the matched ID itself to
                            ' save_staff through lrec.
                            lrec = Val(dt.Rows(0).Item(0).ToString & "")
                        End If

                        obj.Dispose()
                    Catch objException As OleDbException
                        Throw New Exception(objException.Message, objException.InnerException)
                    End Try
                    ' Only the names are always listed. Each other field is added only when the
                    ' CSV gave it a value, so blank CSV cells leave those fields out of the list.
                    ' Category is always added because index 3 was set to "Teacher" above.
                    sFields = "[Family name],[First names]"
                    If Code <> "" Then
                        sFields &= ",[Code]"
                    End If
                    If Position <> "" Then
                        sFields &= ",[Position]"
                    End If
                    If sSDetails(3) <> "" Then
                        sFields &= ",[Category]"
                    End If
                    If sSDetails(8) <> "" Then
                        sFields &= ",[Address1]"
                    End If
                    If sSDetails(9) <> "" Then
                        sFields &= ",[Address2]"
                    End If
                    If sSDetails(10) <> "" Then
                        sFields &= ",[Address3]"
                    End If
                    If sSDetails(12) <> "" Then
                        sFields &= ",[Home phone]"
                    End If
                    If sSDetails(13) <> "" Then
                        sFields &= ",[Cell phone]"
                    End If
                    If sSDetails(14) <> "" Then
                        sFields &= ",[School email]"
                    End If
                    If sSDetails(15) <> "" Then
                        sFields &= ",[Home email]"
                    End If
                    If sSDetails(53) <> "" Then
                        sFields &= ",[Veh1Reg]"
                    End If
                    If sSDetails(16) <> "" Then
                        sFields &= ",[EM1Name]"
                    End If
                    If sSDetails(17) <> "" Then
                        sFields &= ",[EM1Address]"
                    End If
                    If sSDetails(18) <> "" Then
                        sFields &= ",[EM1Relationship]"
                    End If
                    If sSDetails(19) <> "" Then
                        sFields &= ",[EM1Dayphone]"
                    End If
                    If sSDetails(21) <> "" Then
                        sFields &= ",[EM1Cellphone]"
                    End If
                    If sSDetails(46) <> "" Then
                        sFields &= ",[License No]"
                    End If
                    If sSDetails(28) <> "" Then
                        sFields &= ",[Doctor]"
                    End If

                    If Not bData Then
                        dad = New WDABase
                        dad.save_staff(CLng(-999), sFields)
                        dad.Dispose()
                        lstUpdate.Items.Add("Added " & sSDetails(1) & ", " & sSDetails(2))
                        lstUpdate.Refresh()
                    Else
                        da = New WDABase
                        da.save_staff(lrec, sFields)
                        da.Dispose()
                        lstUpdate.Items.Add("Updated " & sSDetails(1) & ", " & sSDetails(2))
                        lstUpdate.Refresh()
                    End If
                    If lstUpdate.Items.Count > 20 Then
                        lstUpdate.TopIndex = lstUpdate.Items.Count - 1
                    End If
                    lstUpdate.Refresh()
                    Application.DoEvents()
                End If
            Loop
            FileClose(iFile)
        End If
        lstUpdate.Visible = False
        Cursor.Current = Cursors.Arrow

        load_existing_staff(0)
        cmdImport.Visible = True
        bUpdating = False
        grdStaff.Enabled = True
    End Sub


    ''' <summary>
    ''' Removes and returns the text before the first comma in stemp, and stemp loses that text and
    ''' the comma. For "T1,Head,Smith" it returns "T1" and leaves "Head,Smith".
    ''' </summary>
    Private Function lsChop(ByRef stemp As String)
        Dim ipos As Integer
        lsChop = ""
        ipos = InStr(stemp, ",")
        ' When no comma remains, the result is empty and stemp is unchanged, so a final field with
        ' no trailing comma comes back empty.
        If ipos > 0 Then
            lsChop = sLeft(stemp, ipos - 1)
            stemp = sRight(stemp, Len(stemp) - ipos)
        End If
        If Len(lsChop) > 0 Then
            ' Strips trailing control characters below code 32, such as a carriage return, one at
            ' a time. The empty check ends the loop before Mid is called on an empty string.
            Do While Asc(Mid(lsChop, Len(lsChop), 1)) < 32
                lsChop = sLeft(lsChop, Len(lsChop) - 1)
                If lsChop = "" Then
                    Exit Do
                End If
            Loop
        End If

    End Function

    ''' <summary>
    ''' Fills sSDetails from the person's StExtra row, using its own connection per call. SELECT *
    ''' is read by column position, so the column order of the table decides which values land
    ''' where.
    ''' </summary>
    Private Sub fill_Extra(ByVal Lrec As Long)
        Dim sTemp As String
        Dim Dt As DataTable
        Dim dbcon As OleDbConnection
        Dim dbcmd As OleDbCommand
        Dim dbada As OleDbDataAdapter
        Dim sSQL As String

        dbcon = New OleDbConnection _
        ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
        sMainfile & ";Jet OLEDB:Database Password=MUSAC_DB_PASSWORD")

        sSQL = "SELECT * FROM [StExtra] where [Staff ID] = " & Lrec.ToString
        dbcmd = New OleDbCommand(sSQL, dbcon)
        dbcmd.CommandType = CommandType.Text

        dbada = New OleDbDataAdapter
        dbada.SelectCommand = dbcmd
        Dt = New DataTable
        dbada.Fill(Dt)

        ' With no StExtra row for this ID, sSDetails keeps the values set by the caller.
        If Dt.Rows.Count > 0 Then
            sTemp = Dt.Rows(0).Item(3).ToString & ""
            If sTemp <> "" Then
                ' Only the text before the first "|" is kept as the position; for example
                ' "HOD|Science" gives "HOD".
                If InStr(sTemp, "|") > 0 Then
                    sSDetails(58) = sLeft(sTemp, InStr(sTemp, "|") - 1)
                Else
                    sSDetails(58) = sTemp
                End If
            End If
            sTemp = Dt.Rows(0).Item(5).ToString & ""
            ' Any value other than "M", empty included, is stored as "Female".
            If sTemp = "M" Then
                sSDetails(5) = "Male"
            Else
                sSDetails(5) = "Female"
            End If
            sTemp = Dt.Rows(0).Item(6).ToString & ""
            ' check_date turns the raw value into a date string; the birth-date slot is set only
            ' when that result is not empty.
            sTemp = check_date(sTemp)
            If sTemp <> "" Then
                sSDetails(6) = sTemp
            End If
            sSDetails(8) = Dt.Rows(0).Item(9).ToString & ""
            sSDetails(9) = Dt.Rows(0).Item(10).ToString & ""
            sSDetails(10) = Dt.Rows(0).Item(11).ToString & ""
            sSDetails(11) = Dt.Rows(0).Item(12).ToString & ""
            sSDetails(12) = Dt.Rows(0).Item(14).ToString & ""
            sSDetails(13) = Dt.Rows(0).Item(15).ToString & ""
            sSDetails(53) = Dt.Rows(0).Item(31).ToString & ""   'Reg
            sSDetails(16) = Dt.Rows(0).Item(41).ToString & ""
            sSDetails(17) = Dt.Rows(0).Item(42).ToString & ""
            sSDetails(19) = Dt.Rows(0).Item(43).ToString & ""
            sSDetails(21) = Dt.Rows(0).Item(44).ToString & ""
            sSDetails(46) = Dt.Rows(0).Item(95).ToString & ""

            'set the status
            sTemp = Dt.Rows(0).Item(32).ToString & ""
            ' A "Reliever" status sets status code "1", which makes the caller exclude the person
            ' and skip fill_Extra3. "Teacher" sets the category instead.
            If sTemp = "Reliever" Then
                sSDetails(0) = "1"
            ElseIf sTemp = "Teacher" Then
                sSDetails(3) = "Teacher"
            End If
            sTemp = Dt.Rows(0).Item(51).ToString & ""
            ' The flag is stored as "-1" or "0", the True and False values of an Access boolean.
            If sTemp = "True" Then
                sSDetails(105) = "-1"
            Else
                sSDetails(105) = "0"
            End If
        End If
        Dt.Dispose()
        dbada.Dispose()
        dbcmd.Dispose()
        dbcon.Close()
        dbcon.Dispose()

    End Sub

    ''' <summary>
    ''' Reads the person's StExtra3 row, overriding the position and filling the relationship, the
    ''' current flag and indexes 106 to 108. It runs after fill_Extra, so its values win where the
    ''' two overlap.
    ''' </summary>
    Private Sub fill_Extra3(ByVal lrecid As Long)
        Dim sTemp As String
        Dim Dt As DataTable
        Dim dbcon As OleDbConnection
        Dim dbcmd As OleDbCommand
        Dim dbada As OleDbDataAdapter
        Dim sSQL As String

        dbcon = New OleDbConnection _
        ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
        sMainfile & ";Jet OLEDB:Database Password=MUSAC_DB_PASSWORD")

        sSQL = "SELECT * FROM [StExtra3] where [Staff ID] = " & lrecid.ToString
        dbcmd = New OleDbCommand(sSQL, dbcon)
        dbcmd.CommandType = CommandType.Text

        dbada = New OleDbDataAdapter
        dbada.SelectCommand = dbcmd
        Dt = New DataTable
        dbada.Fill(Dt)

        If Dt.Rows.Count > 0 Then
            sTemp = Dt.Rows(0).Item(13).ToString & ""
            If sTemp <> "" Then
                ' The position is replaced only when this text contains a comma, with the part
                ' before it. Without a comma, fill_Extra's position stands.
                If InStr(sTemp, ",") > 0 Then
                    sSDetails(58) = sLeft(sTemp, InStr(sTemp, ",") - 1)
                End If
            End If
            sTemp = Dt.Rows(0).Item(36).ToString & ""
            sSDetails(18) = sTemp

            sTemp = Dt.Rows(0).Item(38).ToString & ""
            ' Anything other than "True", including an empty value, marks the person as not
            ' current ("2"), which excludes them from saving.
            If sTemp <> "True" Then
                sSDetails(0) = "2"
            End If
            sSDetails(106) = Dt.Rows(0).Item(21).ToString & ""
            sSDetails(107) = Dt.Rows(0).Item(22).ToString & ""
            sSDetails(108) = Dt.Rows(0).Item(23).ToString & ""
        End If
        Dt.Dispose()
        dbada.Dispose()
        dbcmd.Dispose()
        dbcon.Close()
        dbcon.Dispose()
    End Sub


#End Region

    ' The display filter has been changed - process accordingly
    Private Sub cmbDisplay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDisplay.SelectedIndexChanged
        Dim ilp As Integer
        Dim sDisplay As String
        sDisplay = cmbDisplay.Text
        ' bLoading stops the filter from running while the form is still being filled.
        If Not bLoading Then
            For ilp = 1 To grdStaff.Rows - 1
                If sDisplay = "All" Then
                    grdStaff.Row(ilp).Height = 20
                ElseIf (grdStaff.Cell(ilp, 2).Text & "s") = sDisplay Then
                    grdStaff.Row(ilp).Height = 20
                Else
                    grdStaff.Row(ilp).Height = 0
                End If
            Next
        End If
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        ' The current record is saved before the dialog opens, so the form only redisplays when
        ' the search returns a different, positive ID.
        Dim lps As Long = lStaffrec
        frmOEStaffSearch.ShowDialog()
        lStaffrec = frmOEStaffSearch.lRecid
        If lStaffrec > 0 And lStaffrec <> lps Then
            display_staff()
        End If
        ' lRecid is read before the dialog is closed and disposed.
        frmOEStaffSearch.Close()
        frmOEStaffSearch.Dispose()
    End Sub

    Private Sub cmbCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategory.SelectedIndexChanged
        ' The MUSACUpdate button is shown only for the "Staff member" category and hidden for
        ' every other choice.
        If cmbCategory.Text = "Staff member" Then
            cmdMUSACUpdate.Visible = True
        Else
            cmdMUSACUpdate.Visible = False
        End If
    End Sub

End Class

' Provides database utilities behind a column of toolbar buttons, each of which resets every
' button's colours, highlights itself and switches TabControl1 to its own page. One path copies
' the current database to the desktop under a letters-only name and prints instructions for
' sending it. Another copies the database as next year's file and empties its event, incident and
' email tables. The permissions page loads the students once into grdPermissions and writes each
' checkbox change, or a whole-column tick or untick, back to the Students table; the sent-emails
' page lists stored emails and can show, delete or print them.
#Region "Imports statements"
Option Explicit On
Imports FlexCell
#End Region

Public Class frmOEUtils

#Region "Private variable declarations"
    ''' <summary>
    ''' Letters-only name built from sSitename by Button2_Click, without its extension;
    ''' Button3_Click prints it once bFilecopied is set.
    ''' </summary>
    Private sFilename As String
    ''' <summary>
    ''' Set only after the desktop copy has been made, and nothing in this form clears it;
    ''' Button3_Click uses it to choose which set of instructions to print.
    ''' </summary>
    Private bFilecopied As Boolean
    ''' <summary>
    ''' Database file name without its folder, recomputed from dbname by Button2_Click,
    ''' Button3_Click and cmdEOY_Click; Button4_Click copies whatever value is held here last.
    ''' </summary>
    Private sCurfile As String
    ''' <summary>
    ''' Next year's file name, set only in cmdEOY_Click, so that handler must run before
    ''' Button4_Click copies and empties the file.
    ''' </summary>
    Private snewfile As String
    ''' <summary>
    ''' Four characters taken from position 9 of the current file name; see cmdEOY_Click.
    ''' </summary>
    Private sYear As String
    ''' <summary>
    ''' True while the tick-all and untick-all branches of grdPermissions_Click write cells, so that
    ''' grdPermissions_CellChange skips its one-row updates and the column is stored by a single
    ''' UPDATE instead.
    ''' </summary>
    Private bBulksave As Boolean
    ''' <summary>
    ''' Row of grdSent under the mouse at the last MouseDown.
    ''' </summary>
    Private iSentrow As Integer
    ''' <summary>
    ''' Set once the students have been put into grdPermissions; after that load_permissions returns
    ''' at once, so later visits to the tab keep the grid, its filters and its ticks as they are.
    ''' </summary>
    Private bLoaded As Boolean
#End Region

    ''' <summary>
    ''' Opens on the first tab page and sizes the form before it is shown.
    ''' </summary>
    Private Sub frmOEUtils_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' ensure we activate the first tab on loading
        TabControl1.SelectedIndex = 0
        ' set up proportionate positioning on screen
        Resizeit()
    End Sub

#Region "Screen shape and size"

    ''' <summary>
    ''' Pins the form to the top-left corner of the screen and takes its size from lMainsizex and
    ''' lMainsizey, which CInt rounds to whole pixels.
    ''' </summary>
    Private Sub Resizeit()
        ' set position and shape of form
        Me.Left = 0
        Me.Top = 0
        Me.Width = CInt(lMainsizex)
        Me.Height = CInt(lMainsizey)

        ' ensure that the splitter is in the right place
        SplitContainer1.SplitterDistance = 158
        ' Ensure that the size of the top panel is sufficient to fit the banner tile into it
        Panel1.Height = 25
    End Sub
#End Region

#Region "Button functionality for the toolbar buttons"

    ''' <summary>
    ''' Example: a site name of "St. Mary's 2" is lowercased and stripped to "stmarys", and the
    ''' database is copied to the desktop as "stmarys.txt".
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' copy current database with a new name onto the desktop. Ensure that we have only valid letters a-z in the filename

        Cursor.Current = Cursors.WaitCursor

        sCurfile = dbname
        ' strip out path
        Dim s As Integer = InStrRev(dbname, "\")
        ' Only a dbname that holds a folder path is handled; with no backslash the handler does
        ' nothing more.
        If s > 0 Then
            ' Len minus the position of the last backslash is the number of characters after it;
            ' for "C:\data\x.mdb" that is 13 - 8 = 5, giving "x.mdb".
            sCurfile = sRight(dbname, Len(dbname) - s)

            ' strip out invalid characters
            Dim i As Integer
            Dim schoolname As String = ""
            Dim x As String = LCase(sSitename)
            For i = 1 To Len(x)
                ' Each character is kept only if it is found in the alphabet string, so digits,
                ' spaces and punctuation are dropped; a site name with no letters leaves the name
                ' empty and the file ".txt".
                If InStr("abcdefghijklmnopqrstuvwxyz", Mid(x, i, 1)) > 0 Then
                    schoolname = schoolname & Mid(x, i, 1)
                End If
            Next i
            sFilename = schoolname

            ' get path to desktop

            Dim s1 As String
            s1 = My.Computer.FileSystem.SpecialDirectories.Desktop

            ' The source is sDbasepath joined with the bare file name rather than dbname itself,
            ' so this assumes the database sits in sDbasepath.
            FileCopy(sDbasepath & "\" & sCurfile, s1 & "\" & sFilename & ".txt")

            ' Lets pending window messages be handled before the label is updated and the message
            ' box is shown.
            Application.DoEvents()
            lblFilename.Text = "Copied file name : " & schoolname & ".txt"

            Cursor.Current = Cursors.Arrow

            ' Set only after FileCopy returns, so a copy that throws leaves Button3_Click printing
            ' the manual steps.
            bFilecopied = True
            MsgBox("Copy complete")
        End If
    End Sub

    ''' <summary>
    ''' Builds one printed page of text with C1PrintDocument, which must see StartDoc, then every
    ''' RenderBlockText, then EndDoc, before Print is called.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' print instructions about sending a database backup
        Dim oPrintdoc As New C1.C1PrintDocument.C1PrintDocument
        oPrintdoc.StartDoc()

        ' The database's file name, without its path, as Button2_Click takes it.
        sCurfile = sRight(dbname, Len(dbname) - InStrRev(dbname, "\"))
        oPrintdoc.RenderBlockText("Instructions for sending a backup of " & sCurfile & " to Selbetor Software" & vbCr)
        oPrintdoc.RenderBlockText("The task is to email a renamed and compressed copy of the database." & vbCr)
        ' When the desktop copy has been made, the first two steps are reported as done; otherwise
        ' the user is told where the database is and what to name the copy.
        If bFilecopied Then
            oPrintdoc.RenderBlockText("The first two steps (to copy the file to the user's desktop and to rename it) have been done." & vbCr)
            oPrintdoc.RenderBlockText("The file is named : " & sFilename & " and it is in the directory : " & My.Computer.FileSystem.SpecialDirectories.Desktop & vbCr)
        Else
            oPrintdoc.RenderBlockText("The file has not yet been copied or renamed." & vbCr & _
                "The database (" & sCurfile & ") is in the directory : " & sDbasepath & vbCr & _
                "Please copy the database and rename it to e.g. 'schoolname.txt'" & vbCr)
            oPrintdoc.RenderBlockText("")
        End If
        oPrintdoc.RenderBlockText(vbCr & vbCr)
        oPrintdoc.RenderBlockText("Please then zip (compress) the file and email it to " & vbCr)
        oPrintdoc.RenderBlockText("    dbsupport@vendor.example" & vbCr & vbCr)
        oPrintdoc.RenderBlockText("Remember to include in the email a reminder as to why you are sending the backup" & vbCr & _
        "along with the name of any student or any other relevant details to enable us to" & vbCr & _
        "reproduce the problem.")

        oPrintdoc.RenderBlockText(vbCr & vbCr)
        oPrintdoc.RenderBlockText("If necessary either the repaired database or a new copy of the program (fi.exe) will be sent to you in due course." & vbCr)

        oPrintdoc.EndDoc()
        oPrintdoc.Print(True)
    End Sub

    ''' <summary>
    ''' Shows the send-database page (index 2).
    ''' </summary>
    Private Sub cmdSendDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendDB.Click
        clear_buttons()

        cmdSendDB.ForeColor = System.Drawing.Color.White
        ' Opaque blue with white text marks the active toolbar button; each toolbar handler uses
        ' the same pair.
        cmdSendDB.BackColor = Drawing.Color.FromArgb(255, 0, 105, 255)

        ' display appropriate tab
        TabControl1.SelectedIndex = 2
    End Sub

    ''' <summary>
    ''' Puts all five toolbar buttons back to the shared default colours, so after a click only the
    ''' clicked button stays highlighted.
    ''' </summary>
    Private Sub clear_buttons()
        cmdEOY.BackColor = lButtonColour
        cmdEOY.ForeColor = lbuttonfore
        cmdEmails.BackColor = lButtonColour
        cmdEmails.ForeColor = lbuttonfore
        cmdSendDB.BackColor = lButtonColour
        cmdSendDB.ForeColor = lbuttonfore
        cmdPermissions.BackColor = lButtonColour
        cmdPermissions.ForeColor = lbuttonfore
        cmdSent.BackColor = lButtonColour
        cmdSent.ForeColor = lbuttonfore
    End Sub

    ''' <summary>
    ''' Shows the end-of-year page (index 1) and works out which file the next year's copy will
    ''' have, ready for Button4_Click.
    ''' </summary>
    Private Sub cmdEOY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEOY.Click
        ' display appropriate tab

        clear_buttons()

        cmdEOY.ForeColor = System.Drawing.Color.White
        cmdEOY.BackColor = Drawing.Color.FromArgb(255, 0, 105, 255)

        TabControl1.SelectedIndex = 1
        ' Hides the exists warning and the result from any earlier visit; only the warning is
        ' shown again below, and only when it applies.
        Label5.Visible = False
        Label6.Visible = False

        sCurfile = dbname
        ' strip out path
        Dim s As Integer = InStrRev(dbname, "\")
        If s > 0 Then
            sCurfile = sRight(dbname, Len(dbname) - s)

            ' Expects the prefix "solvelix" and a four-digit year, as in "solvelix1234.mdb". That
            ' name gives "1234", and the new file becomes "solvelix1235.mdb". A name that does not
            ' follow this pattern makes Val return 0 and the new file "solvelix1.mdb".
            sYear = Mid(sCurfile, 9, 4)
            Label4.Text = "This process will make a copy of the " & sYear & " database for use in the year " & (Val(sYear) + 1).ToString
            snewfile = "solvelix" & (Val(sYear) + 1).ToString & ".mdb"

            ' Dir returns an empty string when no file matches, so a non-empty result means next
            ' year's file is already in sDbasepath and the warning label is shown.
            If Dir(sDbasepath & "\" & snewfile) <> "" Then
                ' well at least if reaches this then the file exists
                Label5.Visible = True
            End If
        End If
    End Sub

    Private Sub cmdEmails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEmails.Click
        ' display appropriate tab

        clear_buttons()

        cmdEmails.ForeColor = System.Drawing.Color.White
        cmdEmails.BackColor = Drawing.Color.FromArgb(255, 0, 105, 255)

        TabControl1.SelectedIndex = 3
    End Sub

    ''' <summary>
    ''' Depends on cmdEOY_Click having set sCurfile and snewfile first; copies the file, empties
    ''' five tables in the copy, reports the result and adds the copy to the main menu.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' make a copy of the current database in the new year and clear appropriate tables

        Dim prevdbname As String = dbname
        ' Each delete below uses its own WDABase in the same order: set SQL, open the connection,
        ' build the command from the SQL, run it, dispose.
        Dim oWdb As WDABase
        Dim iRows As Integer

        Cursor.Current = Cursors.WaitCursor

        ' copy the file to the new filename
        FileCopy(sDbasepath & "\" & sCurfile, sDbasepath & "\" & snewfile)

        ' point our wda class at it
        dbname = sDbasepath & "\" & snewfile
        ' test_structure is run on the new copy's path before any of its tables are emptied.
        test_structure(dbname)

        ' clear out student events
        oWdb = New WDABase
        ' Event, incident and email rows belong to the finished year, so only these five tables
        ' are emptied; students and other tables are carried over in the copy.
        oWdb.SQL = "Delete * from [Student Events]"
        oWdb.OpenConnection()
        oWdb.InitialiseCommand()
        iRows = oWdb.Command.ExecuteNonQuery()
        oWdb.Dispose()

        ' clear out staff events
        oWdb = New WDABase
        oWdb.SQL = "Delete * from [Staff Events]"
        oWdb.OpenConnection()
        oWdb.InitialiseCommand()
        iRows = oWdb.Command.ExecuteNonQuery()
        oWdb.Dispose()

        ' clear out incidents (and list of incident names)
        oWdb = New WDABase
        oWdb.SQL = "Delete * from [Incidents]"
        oWdb.OpenConnection()
        oWdb.InitialiseCommand()
        iRows = oWdb.Command.ExecuteNonQuery()
        oWdb.Dispose()
        ' clear out incidents for students
        oWdb = New WDABase
        oWdb.SQL = "Delete * from [Student incidents]"
        oWdb.OpenConnection()
        oWdb.InitialiseCommand()
        iRows = oWdb.Command.ExecuteNonQuery()
        oWdb.Dispose()

        ' clear out emails
        oWdb = New WDABase
        oWdb.SQL = "Delete * from [Emails]"
        oWdb.OpenConnection()
        oWdb.InitialiseCommand()
        iRows = oWdb.Command.ExecuteNonQuery()
        oWdb.Dispose()

        ' set the labels to indicate that we are done
        Label6.Text = "The database " & snewfile & " has been created and may be accessed via the" & vbCrLf & _
            "'Select database' menu at the top left hand corner of the screen."
        Label6.Visible = True

        ' add newly created database to the list in the database menu 
        frmOEMain.add_to_menu(snewfile)


        ' Puts back the path saved at the start, so the program carries on with the database that
        ' was open before the copy.
        dbname = prevdbname
        Cursor.Current = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Shows the permissions page (index 4) and fills the grid on the first visit only.
    ''' </summary>
    Private Sub cmdPermissions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPermissions.Click
        ' display appropriate tab and set the default PER1 permissions
        clear_buttons()

        cmdPermissions.ForeColor = System.Drawing.Color.White
        cmdPermissions.BackColor = Drawing.Color.FromArgb(255, 0, 105, 255)

        TabControl1.SelectedIndex = 4

        ' Repaints the panel before the possibly slow load so the page appears first.
        Panel6.Refresh()
        load_permissions()

    End Sub

    ''' <summary>
    ''' Grid layout used by every permissions handler: row 0 headings, row 1 tick-all buttons, row 2
    ''' untick-all buttons, rows 3 and on one student each; column 0 the hidden record ID, 1 name, 2
    ''' year, 3 class, and 4 to 9 the six permission fields Panadol, Emergency, Med costs,
    ''' Medchanges, Sendhome and Publicity in that order.
    ''' </summary>
    Private Sub load_permissions()
        ' load up the permissions grid with all the data 
        ' necessary to set up the permissions for the entire cohort

        ' Once the students are in the grid, it is kept as it is.
        If bLoaded Then Exit Sub
        ' define the grid structure
        With grdPermissions

            ' The header and button rows are built on the first call, before the students.
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            ' Cells are cleared before the column count changes, over the range the grid had until
            ' now.
            .Cols = 10

            ' set column widths
            .Column(0).Width = 0
            .Column(1).Width = 140
            .Column(2).Width = 40
            .Column(3).Width = 50
            .Column(4).Width = 50
            .Column(5).Width = 50
            .Column(6).Width = 50
            .Column(7).Width = 50
            .Column(8).Width = 50
            .Column(9).Width = 50

            .Column(4).CellType = CellTypeEnum.CheckBox
            .Column(5).CellType = CellTypeEnum.CheckBox
            .Column(6).CellType = CellTypeEnum.CheckBox
            .Column(7).CellType = CellTypeEnum.CheckBox
            .Column(8).CellType = CellTypeEnum.CheckBox
            .Column(9).CellType = CellTypeEnum.CheckBox

            ' Rows 1 and 2 override the checkbox type of columns 4 to 9 with buttons, giving each
            ' permission column its own tick-all and untick-all cell.
            .Cell(1, 4).CellType = CellTypeEnum.Button
            .Cell(1, 5).CellType = CellTypeEnum.Button
            .Cell(1, 6).CellType = CellTypeEnum.Button
            .Cell(1, 7).CellType = CellTypeEnum.Button
            .Cell(1, 8).CellType = CellTypeEnum.Button
            .Cell(1, 9).CellType = CellTypeEnum.Button
            .Cell(2, 4).CellType = CellTypeEnum.Button
            .Cell(2, 5).CellType = CellTypeEnum.Button
            .Cell(2, 6).CellType = CellTypeEnum.Button
            .Cell(2, 7).CellType = CellTypeEnum.Button
            .Cell(2, 8).CellType = CellTypeEnum.Button
            .Cell(2, 9).CellType = CellTypeEnum.Button

            ' ensure that we have enough rows
            .Rows = 3

            .Cell(0, 0).Text = "Recordid"
            .Cell(0, 1).Text = "Student"
            .Cell(0, 2).Text = "Year"
            .Cell(0, 3).Text = "Class"
            .Cell(0, 4).Text = "Per 1"
            .Cell(0, 5).Text = "Per 2"
            .Cell(0, 6).Text = "Per 3"
            .Cell(0, 7).Text = "Per 4"
            .Cell(0, 8).Text = "Per 5"
            .Cell(0, 9).Text = "Per 6"

            .Cell(1, 4).Text = "Tick all"
            .Cell(1, 5).Text = "Tick all"
            .Cell(1, 6).Text = "Tick all"
            .Cell(1, 7).Text = "Tick all"
            .Cell(1, 8).Text = "Tick all"
            .Cell(1, 9).Text = "Tick all"

            .Cell(2, 4).Text = "Untick all"
            .Cell(2, 5).Text = "Untick all"
            .Cell(2, 6).Text = "Untick all"
            .Cell(2, 7).Text = "Untick all"
            .Cell(2, 8).Text = "Untick all"
            .Cell(2, 9).Text = "Untick all"

        End With

        ' Always true at this point, since the check at the top has already returned when loaded;
        ' the flag is set before the rows are read.
        If bLoaded = False Then
            ' load all the data from the students table and insert rows into the permissions grid 
            bLoaded = True

            Cursor.Current = Cursors.WaitCursor

            gbox1.Visible = True
            Label13.Visible = True

            Panel6.Refresh()
            Dim oWda As New WDABase
            Dim otable As DataTable
            Dim i As Integer

            oWda.OpenConnection()
            ' The order of the selected fields fixes the indexes 0 to 10 read below; sorting by
            ' family then first names fixes the row order.
            oWda.SQL = "Select [ID], [Family name],[First names], [Yearlevel], [Class], [Panadol], [Emergency], [Med costs], [Medchanges], " & _
            "[Sendhome], [Publicity] from [Students] order by [Family name],[First names]"
            oWda.InitialiseCommand()
            oWda.InitialiseDataAdapter()
            otable = New DataTable
            oWda.FillDataTable(otable)

            If otable.Rows.Count > 0 Then
                For i = 0 To otable.Rows.Count - 1
                    With grdPermissions
                        .Rows += 1
                        ' Each student adds one row at the bottom, so the first student lands in
                        ' row 3.
                        .Cell(.Rows - 1, 0).Text = "" & otable.Rows(i)(0).ToString
                        .Cell(.Rows - 1, 1).Text = "" & otable.Rows(i)(1) & ", " & otable.Rows(i)(2)
                        .Cell(.Rows - 1, 2).Text = "" & otable.Rows(i)(3).ToString
                        .Cell(.Rows - 1, 3).Text = "" & otable.Rows(i)(4).ToString
                        ' Only a field that compares equal to "True" puts "1" in its cell; any
                        ' other value leaves the cell empty, which the update handlers store as
                        ' False.
                        If otable.Rows(i)(5) = "True" Then .Cell(.Rows - 1, 4).Text = "1"
                        If otable.Rows(i)(6) = "True" Then .Cell(.Rows - 1, 5).Text = "1"
                        If otable.Rows(i)(7) = "True" Then .Cell(.Rows - 1, 6).Text = "1"
                        If otable.Rows(i)(8) = "True" Then .Cell(.Rows - 1, 7).Text = "1"
                        If otable.Rows(i)(9) = "True" Then .Cell(.Rows - 1, 8).Text = "1"
                        If otable.Rows(i)(10) = "True" Then .Cell(.Rows - 1, 9).Text = "1"
                    End With
                Next
            End If
            otable.Dispose()
            oWda.Dispose()

            Cursor.Current = Cursors.Arrow
            gbox1.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Stores one changed checkbox: only student rows (3 and on) in columns 4 to 9, and never
    ''' during a bulk save.
    ''' </summary>
    Private Sub grdPermissions_CellChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangeEventArgs) Handles grdPermissions.CellChange
        ' edit made in a cell. Set the corresponding field in db to whatever was entered
        Dim arow As Int32 = e.Row
        Dim acol As Int32 = e.Col
        Dim lId As Long
        Dim oWda As WDABase

        If acol >= 4 And arow >= 3 And Not bBulksave Then
            ' The record ID comes from hidden column 0 through Val, so text that is not a number
            ' gives 0.
            lId = CLng(Val(grdPermissions.Cell(arow, 0).Text))

            oWda = New WDABase
            oWda.OpenConnection()
            ' The column picks the field, in the order listed in load_permissions; a cell holding
            ' "1" stores True and anything else, including an empty cell, stores False.
            Select Case acol
                Case 4 : If ("" & grdPermissions.Cell(arow, acol).Text) = "1" Then
                        oWda.SQL = "Update [Students] set [Panadol] = True where [ID] = " & lId
                    Else
                        oWda.SQL = "Update [Students] set [Panadol] = False where [ID] = " & lId
                    End If
                Case 5 : If ("" & grdPermissions.Cell(arow, acol).Text) = "1" Then
                        oWda.SQL = "Update [Students] set [Emergency] = True where [ID] = " & lId
                    Else
                        oWda.SQL = "Update [Students] set [Emergency] = False where [ID] = " & lId
                    End If
                Case 6 : If ("" & grdPermissions.Cell(arow, acol).Text) = "1" Then
                        oWda.SQL = "Update [Students] set [Med costs] = True where [ID] = " & lId
                    Else
                        oWda.SQL = "Update [Students] set [Med costs] = False where [ID] = " & lId
                    End If
                Case 7 : If ("" & grdPermissions.Cell(arow, acol).Text) = "1" Then
                        oWda.SQL = "Update [Students] set [Medchanges] = True where [ID] = " & lId
                    Else
                        oWda.SQL = "Update [Students] set [Medchanges] = False where [ID] = " & lId
                    End If
                Case 8 : If ("" & grdPermissions.Cell(arow, acol).Text) = "1" Then
                        oWda.SQL = "Update [Students] set [Sendhome] = True where [ID] = " & lId
                    Else
                        oWda.SQL = "Update [Students] set [Sendhome] = False where [ID] = " & lId
                    End If
                Case 9 : If ("" & grdPermissions.Cell(arow, acol).Text) = "1" Then
                        oWda.SQL = "Update [Students] set [Publicity] = True where [ID] = " & lId
                    Else
                        oWda.SQL = "Update [Students] set [Publicity] = False where [ID] = " & lId
                    End If
            End Select
            oWda.InitialiseCommand()
            oWda.Command.ExecuteNonQuery()
            oWda.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Acts on the cell under the mouse: a name cell ticks all six permissions of that student, a
    ''' year or class cell shows only the students with the same value, and a tick-all or untick-all
    ''' button sets that column for every student shown.
    ''' </summary>
    Private Sub grdPermissions_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles grdPermissions.Click
        ' hilight lines that meet the criteria established by the user
        Dim arow As Integer = grdPermissions.MouseRow
        Dim acol As Integer = grdPermissions.MouseCol
        Dim i As Integer
        Application.DoEvents()

        Dim lId As Long
        ' Sets the cells only; the student's record ID is read here, but no update is run in this
        ' branch.
        If acol = 1 Then
            ' ensure that the current record (ie this row) has all perms set to allowed (ie = 1)
            lId = CLng(Val("" & grdPermissions.Cell(arow, 0).Text))

            For i = 4 To 9
                grdPermissions.Cell(arow, i).Text = "1"
            Next

        ElseIf acol = 2 Or acol = 3 Then
            ' display all records that meet the selection criteria
            gbox1.Visible = True
            Label13.Text = "Displaying selection"
            Panel6.Refresh()
            Cursor.Current = Cursors.WaitCursor

            Dim s As String = grdPermissions.Cell(arow, acol).Text

            With grdPermissions
                ' A row is shown with a height of 20 and hidden with a height of 0; the bulk
                ' branches below go by that height. Example: clicking a Year cell holding "9"
                ' leaves only students whose year is "9" visible.
                For i = 3 To .Rows - 1
                    If s = "" & grdPermissions.Cell(i, acol).Text Then
                        .Row(i).Height = 20
                    Else
                        .Row(i).Height = 0
                    End If
                Next
                ' Once a filter is applied, the button that restores all rows is made available.
                cmdDisplayall.Visible = True
            End With
            Cursor.Current = Cursors.Arrow
            gbox1.Visible = False

        ElseIf arow = 1 Then

            ' Set before any cell is written so grdPermissions_CellChange stays out of the way
            ' until the single UPDATE has run.
            bBulksave = True
            ' update selected cells 
            gbox1.Visible = True
            Label13.Text = "Recording permissions"
            Panel6.Refresh()
            Cursor.Current = Cursors.WaitCursor

            Dim oWda As WDABase
            Dim s As String = "("

            With grdPermissions
                For i = 3 To .Rows - 1
                    ' Only rows whose height is exactly 20 are ticked and added to the ID list;
                    ' hidden rows keep their values in both the grid and the database.
                    If .Row(i).Height = 20 Then
                        ' The list grows one ID and a comma at a time: "(" becomes "(12," and then
                        ' "(12,40,".
                        s = s & CLng(Val(.Cell(i, 0).Text)) & ","
                        .Cell(i, acol).Text = "1"
                    End If
                Next
            End With

            ' Replaces the trailing comma, so "(12,40," becomes "(12,40)". With no row shown it
            ' becomes ")", and nothing is stored.
            Mid(s, Len(s), 1) = ")"

            oWda = New WDABase
            oWda.OpenConnection()

            ' The clicked button's column picks the field in the order listed in load_permissions,
            ' and one UPDATE sets it to True for every ID in the list.
            Select Case acol
                Case 4 : oWda.SQL = "Update [Students] set [Panadol] = True where [ID] in " & s
                Case 5 : oWda.SQL = "Update [Students] set [Emergency] = true where [ID] in " & s
                Case 6 : oWda.SQL = "Update [Students] set [Med costs] = true where [ID] in " & s
                Case 7 : oWda.SQL = "Update [Students] set [Medchanges] = true where [ID] in " & s
                Case 8 : oWda.SQL = "Update [Students] set [Sendhome] = true where [ID] in " & s
                Case 9 : oWda.SQL = "Update [Students] set [Publicity] = true where [ID] in " & s
            End Select
            oWda.InitialiseCommand()
            If s <> ")" Then oWda.Command.ExecuteNonQuery()
            oWda.Dispose()

            Cursor.Current = Cursors.Arrow

            ' Cleared again so later single edits are stored by grdPermissions_CellChange.
            bBulksave = False
            gbox1.Visible = False
        ElseIf arow = 2 Then
            bBulksave = True
            gbox1.Visible = True
            Label13.Text = "Recording permissions"
            Panel6.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Dim s As String = "("

            With grdPermissions
                For i = 3 To .Rows - 1
                    If .Row(i).Height = 20 Then
                        s = s & CLng(Val(.Cell(i, 0).Text)) & ","
                        .Cell(i, acol).Text = "0"
                    End If
                Next
            End With

            ' Replaces the trailing comma as in the tick-all branch; ")" again means no row was
            ' shown and nothing is run.
            Mid(s, Len(s), 1) = ")"

            Dim oWda1 As WDABase
            oWda1 = New WDABase
            oWda1.OpenConnection()

            Select Case acol
                Case 4 : oWda1.SQL = "Update [Students] set [Panadol] = False where [ID] in " & s
                Case 5 : oWda1.SQL = "Update [Students] set [Emergency] = False where [ID] in " & s
                Case 6 : oWda1.SQL = "Update [Students] set [Med costs] = False where [ID] in " & s
                Case 7 : oWda1.SQL = "Update [Students] set [Medchanges] = False where [ID] in " & s
                Case 8 : oWda1.SQL = "Update [Students] set [Sendhome] = False where [ID] in " & s
                Case 9 : oWda1.SQL = "Update [Students] set [Publicity] = False where [ID] in " & s
            End Select
            oWda1.InitialiseCommand()
            If s <> ")" Then oWda1.Command.ExecuteNonQuery()
            oWda1.Dispose()

            Cursor.Current = Cursors.Arrow
            bBulksave = False
            gbox1.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Gives every student row the height of 20 again, which also makes each of them subject to
    ''' tick-all and untick-all.
    ''' </summary>
    Private Sub cmdDisplayall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDisplayall.Click
        ' clicking on the 'Display All' button sets ALL grid rows to the minimum necessary height

        gbox1.Visible = True
        Label13.Text = "Displaying all"
        Panel6.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Dim i As Integer

        With grdPermissions
            For i = 3 To .Rows - 1
                .Row(i).Height = 20
            Next
        End With
        Cursor.Current = Cursors.Arrow
        gbox1.Visible = False

    End Sub

    ''' <summary>
    ''' Shows the sent-emails page (index 5) and rebuilds its list on every visit, so it reflects
    ''' the table as it is now.
    ''' </summary>
    Private Sub cmdSent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSent.Click
        ' view the emails that have previously been sent through the system

        clear_buttons()

        cmdSent.ForeColor = System.Drawing.Color.White
        cmdSent.BackColor = Drawing.Color.FromArgb(255, 0, 105, 255)
        TabControl1.SelectedIndex = 5
        Panel6.Refresh()

        load_emails()
    End Sub

    ''' <summary>
    ''' Empties grdSent and refills it from the Emails table, oldest first by Time date, with a tag
    ''' checkbox in column 1 that starts as "0"; the detail fields are cleared because any shown
    ''' email may no longer be listed.
    ''' </summary>
    Private Sub load_emails()
        ' load the emails into the sent emails table (stored in the grid)

        ' ensure that the grid meets minimum requirements
        With grdSent

            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 8

            ' set column widths
            .Column(0).Width = 0
            .Column(1).Width = 30
            .Column(2).Width = 130
            .Column(3).Width = 140
            .Column(4).Width = 150
            .Column(5).Width = 150
            .Column(6).Width = 160
            .Column(7).Width = 150

            .Cell(0, 0).Text = "ID"
            .Cell(0, 1).Text = "Del"
            .Cell(0, 2).Text = "Time date"
            .Cell(0, 3).Text = "From"
            .Cell(0, 4).Text = "To"
            .Cell(0, 5).Text = "Subject"
            .Cell(0, 6).Text = "Message"
            .Cell(0, 7).Text = "Attachment"

            .Column(1).CellType = CellTypeEnum.CheckBox
            .ExtendLastCol = True

            ' ensure that we have enough rows
            .Rows = 1
        End With

        Dim oWda As New WDABase
        Dim otable As DataTable
        Dim i As Integer

        oWda.OpenConnection()
        oWda.SQL = "Select * from [Emails] order by [Time date]"

        oWda.InitialiseCommand()
        oWda.InitialiseDataAdapter()

        otable = New DataTable
        oWda.FillDataTable(otable)
        If otable.Rows.Count > 0 Then
            For i = 0 To otable.Rows.Count - 1
                With grdSent
                    .Rows += 1
                    ' Grid columns 2 to 7 take fields 1 to 6 of each row by position, so the
                    ' column order of the Emails table decides what appears under each heading.
                    .Cell(.Rows - 1, 0).Text = "" & otable.Rows(i)(0).ToString
                    .Cell(.Rows - 1, 1).Text = "0"
                    .Cell(.Rows - 1, 2).Text = "" & otable.Rows(i)(1).ToString
                    .Cell(.Rows - 1, 3).Text = "" & otable.Rows(i)(2)
                    .Cell(.Rows - 1, 4).Text = "" & otable.Rows(i)(3)
                    .Cell(.Rows - 1, 5).Text = "" & otable.Rows(i)(4)
                    .Cell(.Rows - 1, 6).Text = "" & otable.Rows(i)(5)
                    .Cell(.Rows - 1, 7).Text = "" & otable.Rows(i)(6)
                End With
            Next
        End If
        otable.Dispose()
        oWda.Dispose()

        ' reset fields
        lblTimedate.Text = ""
        lblFrom.Text = ""
        lblTo.Text = ""
        lblSubject.Text = ""
        lblAttachment.Text = ""
        txtMessage.Text = ""

    End Sub

#End Region

#Region "Functionality for the email display and printing"

    ''' <summary>
    ''' A press on a data row outside the tag column shows that email in the detail fields; a press
    ''' in the tag column makes the delete and print-tagged buttons visible.
    ''' </summary>
    Private Sub grdSent_MouseDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdSent.MouseDown
        ' load email into fields for viewing

        Dim arow As Integer = grdSent.MouseRow
        Dim acol As Integer = grdSent.MouseCol

        If arow > 0 And acol <> 1 Then
            ' display the email that was clicked on : in the appropriate fields
            lblTimedate.Text = grdSent.Cell(arow, 2).Text
            lblFrom.Text = grdSent.Cell(arow, 3).Text
            lblTo.Text = grdSent.Cell(arow, 4).Text
            lblSubject.Text = grdSent.Cell(arow, 5).Text
            lblAttachment.Text = grdSent.Cell(arow, 7).Text
            txtMessage.Text = grdSent.Cell(arow, 6).Text
        ElseIf arow > 0 And acol = 1 Then
            ' make the delete buttons visible
            cmdDeleteEmail.Visible = True
            cmdPrintemails.Visible = True
        End If
        iSentrow = arow
    End Sub

    ''' <summary>
    ''' After the user confirms, deletes every tagged email with one DELETE over their IDs, then
    ''' removes the same rows from the grid.
    ''' </summary>
    Private Sub cmdDeleteEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteEmail.Click
        ' delete selected emails
        Dim ianswer As Integer = MsgBox("Delete tagged emails?", MsgBoxStyle.YesNo)
        If ianswer = vbYes Then
            Dim i As Integer
            Dim s As String = "("

            ' collect ID's of all tagged emails
            With grdSent
                For i = 1 To .Rows - 1
                    If .Cell(i, 1).Text = "1" Then
                        s = s & CLng(Val(.Cell(i, 0).Text)) & ","
                    End If
                Next
            End With

            ' Replaces the trailing comma of the ID list, so "(3,7," becomes "(3,7)"; with nothing
            ' tagged it becomes ")" and no delete is run.
            Mid(s, Len(s), 1) = ")"
            If s <> ")" Then
                Dim oWda As New WDABase
                oWda.OpenConnection()
                oWda.SQL = "Delete * from [Emails] where [ID] in " & s
                oWda.InitialiseCommand()
                oWda.Command.ExecuteNonQuery()
                oWda.CloseConnection()
                oWda.Dispose()
            End If

            ' remove rows from the sent emails grid
            With grdSent
                ' Rows are removed from the bottom up so that removing one does not shift the rows
                ' still to be checked; with rows 2 and 3 tagged, row 3 goes first and row 2 keeps
                ' its index.
                For i = .Rows - 1 To 1 Step -1
                    If .Cell(i, 1).Text = "1" Then
                        .RemoveItem(i)
                    End If
                Next
            End With

        End If

    End Sub

    ''' <summary>
    ''' The button's own caption holds the state: "Tag all emails" tags every row and shows the
    ''' delete and print buttons, any other caption untags them and hides the buttons.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' select all emails
        Dim i As Integer
        If Button5.Text = "Tag all emails" Then
            With grdSent
                For i = 1 To .Rows - 1
                    .Cell(i, 1).Text = "1"
                Next
            End With
            Button5.Text = "Un-Tag all"
            cmdDeleteEmail.Visible = True
            cmdPrintemails.Visible = True
        Else
            With grdSent
                For i = 1 To .Rows - 1
                    .Cell(i, 1).Text = "0"
                Next
            End With
            Button5.Text = "Tag all emails"
            cmdDeleteEmail.Visible = False
            cmdPrintemails.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Prints only when a subject is on screen, i.e. after an email has been picked in grdSent.
    ''' </summary>
    Private Sub cmdPrintEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintEmail.Click
        ' print the current email being displayed on the screen
        If lblSubject.Text <> "" Then
            print_emails(0)
        End If
    End Sub

    ''' <summary>
    ''' Prints every row of grdSent whose tag cell holds "1".
    ''' </summary>
    Private Sub cmdPrintemails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintemails.Click
        ' print all selected emails
        print_emails(1)
    End Sub

    ''' <summary>
    ''' Both modes build the text with C1PrintDocument between StartDoc and EndDoc and then print
    ''' it; mode 0 reads the detail labels, mode 1 walks the grid rows and separates the emails with
    ''' a dashed line.
    ''' </summary>
    Private Sub print_emails(ByVal iWhich As Integer)
        ' iwhich = 0 if we process a single email 
        ' iwhich = 1 if we process a number of tagged emails

        Dim oPrintdoc As New C1.C1PrintDocument.C1PrintDocument, i As Integer
        With oPrintdoc
            .StartDoc()

            If iWhich = 0 Then
                .RenderBlockText("Email sent via 'Education Outside The Classroom' software package" & vbCrLf)
                .RenderBlockText(vbCrLf)
                .RenderBlockText("Time and Date : " & lblTimedate.Text & vbCrLf)
                .RenderBlockText(vbCrLf)
                .RenderBlockText("Email from : " & lblFrom.Text & vbCrLf)
                .RenderBlockText(vbCrLf)
                .RenderBlockText("Email to : " & lblTo.Text & vbCrLf)
                .RenderBlockText(vbCrLf)
                .RenderBlockText("Subject : " & lblSubject.Text & vbCrLf)
                .RenderBlockText(vbCrLf)
                .RenderBlockText("Message : " & txtMessage.Text & vbCrLf)
                .RenderBlockText(vbCrLf)
                If lblAttachment.Text <> "" Then
                    .RenderBlockText("Attachment : " & lblAttachment.Text & vbCrLf)
                End If
                .RenderBlockText(vbCrLf)
                .RenderBlockText(vbCrLf)
                .RenderBlockText(vbCrLf)
            Else
                .RenderBlockText("Emails sent via 'Education Outside The Classroom' software package" & vbCrLf)

                ' Row 0 holds the headings, so the loop starts at 1, and a row is printed only
                ' when its tag cell holds "1".
                For i = 1 To grdSent.Rows - 1
                    If grdSent.Cell(i, 1).Text = "1" Then
                        .RenderBlockText("Time and Date : " & grdSent.Cell(i, 2).Text & vbCrLf)
                        .RenderBlockText(vbCrLf)
                        .RenderBlockText("Email from : " & grdSent.Cell(i, 3).Text & vbCrLf)
                        .RenderBlockText(vbCrLf)
                        .RenderBlockText("Email to : " & grdSent.Cell(i, 4).Text & vbCrLf)
                        .RenderBlockText(vbCrLf)
                        .RenderBlockText("Subject : " & grdSent.Cell(i, 5).Text & vbCrLf)
                        .RenderBlockText(vbCrLf)
                        .RenderBlockText("Message : " & grdSent.Cell(i, 6).Text & vbCrLf)
                        .RenderBlockText(vbCrLf)
                        If lblAttachment.Text <> "" Then
                            .RenderBlockText("Attachment : " & grdSent.Cell(i, 7).Text & vbCrLf)
                        End If
                        .RenderBlockText(vbCrLf)
                        .RenderBlockText("--------------------------------------------------------------------" & vbCrLf)
                        .RenderBlockText(vbCrLf)
                    End If
                Next
            End If
            .EndDoc()

            .Print(True)
        End With

    End Sub

    Private Sub grdSent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdSent.Load

    End Sub

#End Region
End Class

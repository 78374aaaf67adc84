Option Strict Off
Option Explicit On
Imports System.Data.OleDb
''' <summary>
''' Module-level fields here are shared program state. The database paths, the sDetails record
''' buffer and the MUSAC* connection objects are read and overwritten by several routines, so one
''' call can change what the next one sees.
''' </summary>
Module modOE

    ''' <summary>
    ''' Returns the last iLen characters of sTemp and keeps Mid within range. A length of zero or
    ''' less gives "", and a length at or past the text's length gives sTemp whole. Example:
    ''' sRight("abcdef", 2) starts Mid at 6 - 2 + 1 = 5 and returns "ef", while sRight("ab", 5)
    ''' returns "ab". Loops below drop a prefix with sRight(s, Len(s) - i), which relies on these
    ''' guards when i reaches Len(s).
    ''' </summary>
    Public Function sRight(ByVal sTemp As String, ByVal iLen As Integer) As String

        If iLen <= 0 Then
            sRight = ""
        ElseIf Len(sTemp) <= iLen Then
            sRight = sTemp
        Else
            sRight = Mid(sTemp, (Len(sTemp) - iLen) + 1, iLen)
        End If
    End Function

    ''' <summary>
    ''' Returns the first iLen characters, with the same guards as sRight. An iLen of zero or less
    ''' gives "", and an iLen at or beyond the length returns the text unchanged. Example:
    ''' sLeft("abcdef", 3) is "abc". Callers use sLeft(s, i - 1) to take the text before a match at
    ''' position i, so a match at position 1 gives "" rather than an error.
    ''' </summary>
    Public Function sLeft(ByVal sTemp As String, ByVal iLen As Integer) As String

        If iLen <= 0 Then
            sLeft = ""
        ElseIf Len(sTemp) <= iLen Then
            sLeft = sTemp
        Else
            sLeft = Mid(sTemp, 1, iLen)
        End If
    End Function


    Public sApppath As String
    Public sDbasepath As String
    Public sSitename As String
    Public sYear As String
    Public sdbYear As String
    ''' <summary>
    ''' Full path of the Jet database that test_structure, remove_null_entries,
    ''' test_for_structests_table and the add_* routines build their own connection strings from.
    ''' test_structure points it at another file while it runs and restores the old value at its
    ''' end.
    ''' </summary>
    Public dbname As String
    Public sDefault_year As String
    Public bFirst_entry As Boolean

    ''' <summary>
    ''' Reverses encode_password. For each of the first 10 characters, the eight low bits are read
    ''' lowest first and each is flipped (k = 1 - bit). They are then reassembled with the
    ''' first-read bit as the highest, so the byte comes back flipped and bit-reversed, and 3 times
    ''' the position is subtracted. Example: encoded code 221 at position 1 yields bits
    ''' 0,1,0,0,0,1,0,0, which is 68, and 68 - 3 = 65, "A". A character with code 32 is taken as a
    ''' space without this conversion.
    ''' </summary>
    Public Function decode_password(ByVal passin As String) As String
        Dim w As Integer
        Dim t As Integer
        Dim sUp As Integer
        Dim j As Integer
        Dim k As Integer
        Dim x As Object
        Dim y As Integer
        Dim z As Integer
        Dim tempstr As String
        Dim i As Integer
        Dim sTemparray As String
        decode_password = ""
        ' Only 10 characters are decoded, matching the fixed 10-character width that
        ' encode_password produces; anything past that is ignored.
        y = Len(passin)
        If (y > 10) Then
            y = 10
        End If
        tempstr = ""
        For w = 1 To y
            i = Asc(Mid(passin, w, 1))
            If i = 32 Then
                tempstr = tempstr & " "
            Else
                sTemparray = ""
                For t = 1 To 8
                    ' j and k split off the lowest bit of i: i \ 2 keeps the higher bits, i - 2 *
                    ' j is the bit itself, and 1 - ... flips it. Str puts a leading space before
                    ' non-negative numbers, so LTrim/RTrim leave just "0" or "1".
                    j = i \ 2
                    k = 1 - (i - 2 * j)
                    sTemparray = sTemparray & RTrim(LTrim(Str(k)))
                    i = j
                Next
                sUp = 0
                For t = 1 To 8
                    ' Position t of sTemparray holds the flipped bit 2^(t-1) of the input but is
                    ' weighted 2^(8-t), which reverses the bit order. The power is a Double; with
                    ' Option Strict Off the sum is converted back to Integer on each assignment.
                    sUp = sUp + (Val(Mid(sTemparray, t, 1)) * 2 ^ (8 - t))
                Next
                ' Undoes the 3 * w shift that encode_password added at the same position. If the
                ' result is below zero, Chr raises an error, so text that did not come from
                ' encode_password can throw here.
                tempstr = tempstr & Chr((sUp) - (3 * w))
            End If
        Next
        ' encode_password pads to 10 characters with "_" and turns spaces into "_"; here they are
        ' turned back into spaces, and Trim then drops the padding. Example: "ab" is stored padded
        ' as "ab________" and comes back as "ab". An underscore in the original password also
        ' comes back as a space.
        For w = 1 To 10
            If Mid(tempstr, w, 1) = "_" Then Mid(tempstr, w, 1) = " "
        Next
        decode_password = Trim(tempstr)
    End Function

    ''' <summary>
    ''' Brings the database at dname up to the current structure. Each step has a name: check_done
    ''' looks the name up in Structests, the step runs only when the name is absent, and add_check
    ''' then records it. A step therefore runs once per database however often this is called.
    ''' test_for_structests_table must run first, because check_done answers False whenever its
    ''' query fails, and that would rerun every step.
    ''' </summary>
    Public Sub test_structure(ByVal dname As String)
        Dim svehicles As String
        Dim old_dbname As String


        ' dbname is module state read by every step routine, so it is swapped for dname here and
        ' restored at the end. An exception from any step leaves the method before the restore,
        ' and dbname then keeps dname.
        old_dbname = dbname

        dbname = dname

        test_for_structests_table()

        ' remove the null entries from each table
        remove_null_entries()

        ' add group field to events
        If Not check_done("add_group_to_events") Then
            ' The add_* routines swallow a failed ALTER TABLE, for example when the column already
            ' exists. add_check therefore records the step whether or not the column was added on
            ' this call.
            add_group_to_events()
            add_check("add_group_to_events")
        End If
        ' add Special ed field to Students
        If Not check_done("add_special_ed_needs") Then
            add_special_ed_needs()
            add_check("add_special_ed_needs")
        End If
        ' add Visidocs field to Events
        If Not check_done("add_visidocs") Then
            add_visidocs()
            add_check("add_visidocs")
        End If
        ' add Userdocs field to Events
        If Not check_done("add_Userdocs") Then
            add_Userdocs()
            add_check("add_Userdocs")
        End If
        ' add Signposts field to Events
        If Not check_done("add_signposts") Then
            add_signposts()
            add_check("add_signposts")
        End If
        ' add email field to Users
        If Not check_done("add_user_email") Then
            add_user_email()
            add_check("add_user_email")
        End If
        ' add timing to events
        If Not check_done("add_timing") Then
            add_timing()
            add_check("add_timing")
        End If

        dbname = old_dbname
    End Sub

    ''' <summary>
    ''' Makes sure the Structests table exists by reading the row with ID 999, the ID that add_check
    ''' gives every record it writes. No row, or a failed query when the table is missing, leads to
    ''' a CREATE TABLE attempt. When the table exists but holds no row yet, CREATE fails, the empty
    ''' Catch ignores it, and the table is left as it is.
    ''' </summary>
    Public Sub test_for_structests_table()
        Dim bnew As Boolean
        Dim cn As WDABase
        Dim dbTable As DataTable

        cn = New WDABase()
        bnew = False
        Try
            cn.OpenConnection()
            cn.SQL = "Select * from [Structests] where [ID] = 999"
            cn.InitialiseCommand()
            cn.InitialiseDataAdapter()
            dbTable = New DataTable()
            cn.FillDataTable(dbTable)
            If dbTable.Rows.Count = 0 Then bnew = True
            cn.Dispose()
        Catch
            cn.Dispose()
            ' Any failure of the probe counts as "table missing" here, not only an absent table;
            ' the CREATE below decides what actually happens.
            bnew = True
        End Try

        If bnew Then
            Try
                ' make the table

                Dim sSQL As String
                sSQL = "CREATE TABLE Structests (ID int NOT NULL,Title nvarchar(50))"
                Dim myConnection As OleDbConnection
                ' This connection is built straight from dbname with the Jet 4.0 provider rather
                ' than through WDABase, so the table lands in whatever file dbname names at the
                ' moment of the call.
                myConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";")
                myConnection.Open()
                Dim myCommand As New OleDbCommand(sSQL, myConnection)
                myCommand.ExecuteNonQuery()
                myCommand.Dispose()
                myConnection.Close()
                myConnection.Dispose()
            Catch
            End Try

        End If

    End Sub

    ''' <summary>
    ''' The connection is opened outside the Try, so a file that cannot be opened raises to the
    ''' caller. A failing ALTER, such as one on a column that already exists, is caught, and the
    ''' connection is closed and disposed on both paths. nvarchar(20) caps the Group text at 20
    ''' characters. The other add_* routines below follow the same shape and differ only in table,
    ''' column and type.
    ''' </summary>
    Public Sub add_group_to_events()
        Dim sSQL As String
        Dim Command As OleDbCommand
        Dim myConnection As OleDbConnection
        myConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";")
        myConnection.Open()

        ' add the group column to events
        Try
            sSQL = "Alter Table [Events] ADD COLUMN [Group] nvarchar(20)"
            Command = New OleDbCommand(sSQL, myConnection)
            Command.ExecuteNonQuery()
            Command.Dispose()
            myConnection.Close()
            myConnection.Dispose()
        Catch
            myConnection.Close()
            myConnection.Dispose()


        End Try

    End Sub
    ''' <summary>
    ''' The bracketed name keeps the spaces as part of the column name, so any query elsewhere must
    ''' bracket [Special Ed Needs] the same way. Memo is Jet's long-text type and has no
    ''' nvarchar-style length cap.
    ''' </summary>
    Public Sub add_special_ed_needs()
        Dim sSQL As String
        Dim Command As OleDbCommand
        Dim myConnection As OleDbConnection
        myConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";")
        myConnection.Open()

        ' add the special ed needs column to students
        Try
            sSQL = "Alter Table [Students] ADD COLUMN [Special Ed Needs] Memo"
            Command = New OleDbCommand(sSQL, myConnection)
            Command.ExecuteNonQuery()
            Command.Dispose()
            myConnection.Close()
            myConnection.Dispose()
        Catch
            myConnection.Close()
            myConnection.Dispose()


        End Try

    End Sub
    ''' <summary>
    ''' Same guarded pattern as add_group_to_events: only the ALTER sits inside the Try, and a
    ''' second call for the same database fails there quietly.
    ''' </summary>
    Public Sub add_visidocs()
        Dim sSQL As String
        Dim Command As OleDbCommand
        Dim myConnection As OleDbConnection
        myConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";")
        myConnection.Open()

        ' add the visidocs column to events
        Try
            sSQL = "Alter Table [Events] ADD COLUMN [Visidocs] Memo"
            Command = New OleDbCommand(sSQL, myConnection)
            Command.ExecuteNonQuery()
            Command.Dispose()
            myConnection.Close()
            myConnection.Dispose()
        Catch
            myConnection.Close()
            myConnection.Dispose()


        End Try

    End Sub
    ''' <summary>
    ''' A Memo column again, so Signposts text has no fixed length cap; errors other than opening
    ''' the file are absorbed by the Catch.
    ''' </summary>
    Public Sub add_signposts()
        Dim sSQL As String
        Dim Command As OleDbCommand
        Dim myConnection As OleDbConnection
        myConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";")
        myConnection.Open()

        ' add the signposts column to events
        Try
            sSQL = "Alter Table [Events] ADD COLUMN [Signposts] Memo"
            Command = New OleDbCommand(sSQL, myConnection)
            Command.ExecuteNonQuery()
            Command.Dispose()
            myConnection.Close()
            myConnection.Dispose()
        Catch
            myConnection.Close()
            myConnection.Dispose()


        End Try

    End Sub
    ''' <summary>
    ''' nvarchar(60) limits the Users Email column to 60 characters, unlike the Memo columns added
    ''' to Events.
    ''' </summary>
    Public Sub add_user_email()
        Dim sSQL As String
        Dim Command As OleDbCommand
        Dim myConnection As OleDbConnection
        myConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";")
        myConnection.Open()

        ' add the email column to users
        Try
            sSQL = "Alter Table [Users] ADD COLUMN [Email] nvarchar(60)"
            Command = New OleDbCommand(sSQL, myConnection)
            Command.ExecuteNonQuery()
            Command.Dispose()
            myConnection.Close()
            myConnection.Dispose()
        Catch
            myConnection.Close()
            myConnection.Dispose()


        End Try

    End Sub
    ''' <summary>
    ''' Identical in structure to add_visidocs apart from the column name; test_structure records it
    ''' under "add_Userdocs".
    ''' </summary>
    Public Sub add_Userdocs()
        Dim sSQL As String
        Dim Command As OleDbCommand
        Dim myConnection As OleDbConnection
        myConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";")
        myConnection.Open()

        ' add the userdocs column to events
        Try
            sSQL = "Alter Table [Events] ADD COLUMN [Userdocs] Memo"
            Command = New OleDbCommand(sSQL, myConnection)
            Command.ExecuteNonQuery()
            Command.Dispose()
            myConnection.Close()
            myConnection.Dispose()
        Catch
            myConnection.Close()
            myConnection.Dispose()


        End Try

    End Sub
    ''' <summary>
    ''' Timing is text of up to 30 characters.
    ''' </summary>
    Public Sub add_timing()
        Dim sSQL As String
        Dim Command As OleDbCommand
        Dim myConnection As OleDbConnection
        myConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";")
        myConnection.Open()

        ' add the timing column to events
        Try
            sSQL = "Alter Table [Events] ADD COLUMN [Timing] nvarchar(30)"
            Command = New OleDbCommand(sSQL, myConnection)
            Command.ExecuteNonQuery()
            Command.Dispose()
            myConnection.Close()
            myConnection.Dispose()
        Catch
            myConnection.Close()
            myConnection.Dispose()

        End Try

    End Sub
    ''' <summary>
    ''' Answers whether upgrade step sTest has been recorded: True only when some Structests row has
    ''' that Title. Every failure, including a missing Structests table, is caught and gives False,
    ''' so the caller treats the step as not yet done. The name goes through twinapostrophes so that
    ''' a quote in it cannot end the SQL literal early.
    ''' </summary>
    Public Function check_done(ByVal sTest As String) As Boolean
        Dim cn As WDABase
        Dim dbtable As DataTable
        Dim dbrow As DataRow

        check_done = False
        cn = New WDABase()
        Try
            cn.OpenConnection()
            cn.SQL = "Select * from [Structests] where [Title] = '" & twinapostrophes(sTest) & "'"
            cn.InitialiseCommand()
            cn.InitialiseDataAdapter()
            dbtable = New DataTable()
            cn.FillDataTable(dbtable)

            If dbtable.Rows.Count > 0 Then
                check_done = True
            End If

            cn.Dispose()

        Catch
            cn.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Records step sTest in Structests so that check_done finds it next time. Unlike check_done,
    ''' the first query has no Try, so a missing table raises to the caller. Only an OleDbException
    ''' from the INSERT is caught, and it is rethrown as a plain Exception carrying the same message
    ''' and inner exception.
    ''' </summary>
    Public Sub add_check(ByVal sTest As String)
        Dim cn As WDABase
        Dim iResult As Integer
        cn = New WDABase()
        cn.OpenConnection()
        cn.SQL = "Select * from [Structests] where [Title] = '" & twinapostrophes(sTest) & "'"
        cn.InitialiseCommand()
        iResult = cn.Command.ExecuteNonQuery()
        cn.Dispose()

        If iResult = 0 Then
            'no record in there - OK
            Try
                cn = New WDABase()

                cn.OpenConnection()
                ' Every record gets ID 999, the value test_for_structests_table probes for. After
                ' the first recorded step that probe finds a row and no longer tries to create the
                ' table.
                cn.SQL = "Insert Into [Structests] ([ID], [Title]) Values ('999' , '" & twinapostrophes(sTest) & "')"
                cn.InitialiseCommand()
                iResult = cn.Command.ExecuteNonQuery()
                cn.Dispose()

            Catch de As OleDbException
                Throw New Exception(de.Message, de.InnerException)
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Reads a setting from the Defaults key/value table: the first row returned whose Description
    ''' equals sWhich gives its Value, and "" is returned when there is none. Callers such as
    ''' retrieve_colours and load_ethnicities test for "" to fall back to built-in values. An
    ''' OleDbException is rethrown as a plain Exception keeping its message and inner exception;
    ''' other exception types pass through as they are.
    ''' </summary>
    Public Function get_default(ByVal sWhich As String) As String
        Dim cn As WDABase
        Dim dbTable As DataTable
        Dim dbrow As DataRow
        Dim data As String


        cn = New WDABase()

        get_default = ""
        Try
            cn.OpenConnection()
            cn.SQL = "Select [Value] from [Defaults] where [Description] = '" & twinapostrophes(sWhich) & "'"
            cn.InitialiseCommand()
            cn.InitialiseDataAdapter()
            dbTable = New DataTable()
            cn.FillDataTable(dbTable)

            If dbTable.Rows.Count > 0 Then
                dbrow = dbTable.Rows(0)

                get_default = dbrow.Item(0)
            End If

            cn.Dispose()

        Catch de As OleDbException
            Throw New Exception(de.Message, de.InnerException)

        End Try

    End Function
    ''' <summary>
    ''' Update-or-insert for a Defaults setting: an UPDATE is tried first, and when it touches no
    ''' row a new Description/Value row is inserted. Example: the first save_default("Colourback "
    ''' &amp; sLogon, ...) for a user updates 0 rows and so inserts, and later saves update that
    ''' row. Both texts are escaped with twinapostrophes. The UPDATE sits outside the Try, so its
    ''' errors reach the caller unwrapped.
    ''' </summary>
    Public Sub save_default(ByVal sWhich As String, ByVal sOput As String)
        Dim cn As WDABase
        Dim iResult As Integer

        cn = New WDABase()

        cn.OpenConnection()
        cn.SQL = "Update [Defaults] Set [Value] = '" & twinapostrophes(sOput) & "' where [Description] = '" & twinapostrophes(sWhich) & "'"
        cn.InitialiseCommand()
        iResult = cn.Command.ExecuteNonQuery()
        cn.Dispose()

        If iResult = 0 Then
            'no record in there - OK
            Try
                cn = New WDABase()

                cn.OpenConnection()
                cn.SQL = "Insert Into [Defaults] ([Description], [Value]) Values ('" & twinapostrophes(sWhich) & "' , '" & twinapostrophes(sOput) & "')"
                cn.InitialiseCommand()
                iResult = cn.Command.ExecuteNonQuery()
                cn.Dispose()

            Catch de As OleDbException
                Throw New Exception(de.Message, de.InnerException)
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Deletes every row of sTablename whose sFieldname equals sFieldentry, compared as quoted
    ''' text. Table and field names go inside [ ] exactly as given, so they must exist and must not
    ''' contain "]"; only the value is escaped.
    ''' </summary>
    Public Sub Delete_row(ByVal sTablename As String, ByVal sFieldname As String, ByVal sFieldentry As String)
        Dim cn As WDABase
        Dim iResult As Integer

        cn = New WDABase()

        cn.OpenConnection()
        cn.SQL = "Delete * from [" & sTablename & "] where [" & sFieldname & "] = '" & twinapostrophes(sFieldentry) & "'"
        cn.InitialiseCommand()
        iResult = cn.Command.ExecuteNonQuery()
        cn.Dispose()

        If iResult = 0 Then
            'no record in there - OK

            Try
                cn = New WDABase()

                cn.OpenConnection()
                cn.SQL = "Delete * from [" & sTablename & "] where [" & sFieldname & "] = '" & twinapostrophes(sFieldentry) & "'"


                cn.InitialiseCommand()
                iResult = cn.Command.ExecuteNonQuery()
                cn.Dispose()

            Catch de As OleDbException
                Throw New Exception(de.Message, de.InnerException)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Writes one field of the row found by sTestfield = sTestvalue, and adds a row when none
    ''' matches. Example: save_field("Defaults", "Description", "X", "Value", "1") updates the
    ''' matching row; if 0 rows are updated, it inserts Description "X" with Value "1", and the new
    ''' row's other columns get their table defaults. Names go into [ ] unescaped, and the UPDATE
    ''' quotes its values with twinapostrophes.
    ''' </summary>
    Public Sub save_field(ByVal sTablename As String, ByVal sTestfield As String, ByVal sTestvalue As String, ByVal sFieldname As String, ByVal sFieldentry As String)
        Dim cn As WDABase
        Dim iResult As Integer

        cn = New WDABase()

        cn.OpenConnection()
        cn.SQL = "Update [" & sTablename & "] set [" & sFieldname & "] = '" & twinapostrophes(sFieldentry) & "' where [" & sTestfield & "] = '" & twinapostrophes(sTestvalue) & "'"
        cn.InitialiseCommand()
        iResult = cn.Command.ExecuteNonQuery()
        cn.Dispose()

        If iResult = 0 Then
            'no record in there - OK

            Try
                cn = New WDABase()

                cn.OpenConnection()
                ' OleDb binds "?" placeholders by position, not by name, so the two AddWithValue
                ' calls must stay in the same order as the column list: the test field first, then
                ' the field being saved.
                cn.SQL = "Insert Into [" & sTablename & "] ([" & sTestfield & "], [" & sFieldname & "]) Values (?, ?)"
                cn.InitialiseCommand()
                cn.Command.Parameters.AddWithValue("?", sTestvalue)
                cn.Command.Parameters.AddWithValue("?", sFieldentry)
                iResult = cn.Command.ExecuteNonQuery()
                cn.Dispose()

            Catch de As OleDbException
                Throw New Exception(de.Message, de.InnerException)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Returns one column of the first row where sTestfield matches sTestentry, or "" when no row
    ''' matches. An OleDbException is rethrown as a plain Exception with the same message.
    ''' </summary>
    Public Function retrieve_field(ByVal sTablename As String, ByVal sFieldtoget As String, ByVal sTestfield As String, ByVal sTestentry As String) As String
        Dim cn As WDABase
        Dim dbTable As DataTable
        Dim dbrow As DataRow
        Dim data As String

        retrieve_field = ""
        Try
            cn = New WDABase()
            cn.OpenConnection()
            ' A test on "ID" is compared as a number. Val takes the leading numeric part, and the
            ' invariant culture keeps "." as the decimal separator in the SQL. Example: "12abc"
            ' becomes 12, and "" becomes 0, which matches only a row whose ID is 0. Any other
            ' field is compared as a quoted, escaped string.
            If sTestfield = "ID" Then
                cn.SQL = "Select [" & sFieldtoget & "] from [" & sTablename & "] where [" & sTestfield & "] = " & Val(sTestentry).ToString(System.Globalization.CultureInfo.InvariantCulture)
            Else
                cn.SQL = "Select [" & sFieldtoget & "] from [" & sTablename & "] where [" & sTestfield & "] = '" & twinapostrophes(sTestentry) & "'"
            End If
            cn.InitialiseCommand()
            cn.InitialiseDataAdapter()
            dbTable = New DataTable()
            cn.FillDataTable(dbTable)

            If dbTable.Rows.Count > 0 Then
                dbrow = dbTable.Rows(0)

                ' Prefixing "" makes a DBNull column come back as "" instead of raising a cast
                ' error, because VB's & operator treats DBNull as an empty string.
                retrieve_field = "" & dbrow.Item(0)
            End If

            cn.Dispose()

        Catch de As OleDbException
            Throw New Exception(de.Message, de.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Fills the two labels on the frmOEError default form instance and shows it modelessly, so the
    ''' calling code carries on straight after this call.
    ''' </summary>
    Public Sub show_Error(ByVal sRoutine As String, ByVal sError As String)
        frmOEError.lblModule.Text = sRoutine
        frmOEError.lblError.Text = sError
        frmOEError.Show()

    End Sub
    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a '...' SQL literal; start 1 and count
    ''' -1 mean all occurrences from the first character. Example: it's becomes it''s, which Jet
    ''' reads back as it's.
    ''' </summary>
    Public Function twinapostrophes(ByVal sText As String) As String
        twinapostrophes = Replace(sText, "'", "''", 1, -1)
    End Function
    ''' <summary>
    ''' Sets the background and foreground colours for the logged-on user. Each is kept in Defaults
    ''' under "Colourback " or "Colourfore " followed by sLogon, stored as a signed ARGB integer in
    ''' text, and Val turns it back into a number for Color.FromArgb. A missing setting gives a
    ''' fixed ARGB value instead. sLogon must be set before this runs, since it forms part of each
    ''' key.
    ''' </summary>
    Public Sub retrieve_colours()
        Dim sColour As String

        sColour = get_default("Colourback " & sLogon)
        If sColour <> "" Then
            lchosenbackcolour = System.Drawing.Color.FromArgb(Val(sColour))
        Else
            lchosenbackcolour = System.Drawing.Color.FromArgb(-1250856)
        End If
        sColour = get_default("Colourfore " & sLogon)
        If sColour <> "" Then
            lchosenforecolour = System.Drawing.Color.FromArgb(Val(sColour))
        Else
            lchosenforecolour = System.Drawing.Color.FromArgb(-16777216)
        End If

    End Sub

    ''' <summary>
    ''' Folds a detailed ethnicity label into one of five group names: Maori, European, Pasifika,
    ''' Asian or Other. Matching is on the whole label. Any label not listed, "Unknown" among them,
    ''' falls to Case Else and also gives "Other", so the explicit Other case only lists known
    ''' labels. Example: "Cook Island Maori" gives "Pasifika", not "Maori", because the whole text
    ''' is compared.
    ''' </summary>
    Public Function get_ethnicity(ByVal sTest As String) As String
        get_ethnicity = ""

        Select Case sTest
            Case "Maori", "New Zealand Maori"
                get_ethnicity = "Maori"
            Case "European", "NZ European", "NZ European/Pakeha", "Australian", "British/Irish", "German", "Dutch", "Greek", "Other European", "Italian", "Polish", "South Slav Gps", "South Slav"
                get_ethnicity = "European"
            Case "Pasifika", "Niue", "Niuean", "Tongan", "Tokelauan", "Samoan", "Fijian", "Pacific Isl.", "Other Pacific Island Groups", "Cook Isl Maori", "Cook Island Maori", "Other Pacific Peoples", "Other Pasifika", "Other Pacific"
                get_ethnicity = "Pasifika"
            Case "Asian", "Chinese", "Indian", "Japanese", "SE Asian Other", "Other South East Asian", "Sri Lankan", "Vietnamese", "Taiwanese", "Other Asian", "Filipino", "Khymer", "Khymer/Kampuchean/Cambodian", "Korean", "Sth East Asian", "Khmer,Kamp/Cam", "Cambodian"
                get_ethnicity = "Asian"
            Case "Other", "Middle Eastern", "Latin American/Hispanic", "African/African origins", "Other groups", "African origin", "Latin Am/Hisp.", "Latin American", "African", "Other Ethnicity", "Other Ethnic.", "Not Stated"
                get_ethnicity = "Other"
            Case Else
                get_ethnicity = "Other"

        End Select

    End Function
    ''' <summary>
    ''' Fills cmbeth from the Defaults setting "Ethnicities", a "|"-separated list, falling back to
    ''' the built-in list when the setting is empty. An item is taken only when a "|" follows it, so
    ''' the list must end with "|" or its last item is lost: "A|B" adds only "A". Two bars in a row
    ''' add an empty item.
    ''' </summary>
    Public Sub load_ethnicities(ByVal cmbeth As System.Windows.Forms.ComboBox)
        Dim sStore As String
        Dim i As Integer
        sStore = get_default("Ethnicities")
        If sStore = "" Then
            sStore = "Maori|New Zealand Maori|NZ European|NZ European/Pakeha|Australian|British/Irish|German|Dutch|Greek|Other European|Italian|Polish|South Slav Gps|South Slav|Niuean|Tongan|Tokelauan|Samoan|Fijian|Pacific Isl.|Other Pacific Island Groups|Cook Isl Maori|Cook Island Maori|Other Pacific Peoples|Other Pasifika|Pacific Peoples|Other Pacific|Chinese|Indian|Japanese|SE Asian Other|Other South East Asian|Other Southeast Asian|Sri Lankan|Vietnamese|Taiwanese|Other Asian|Filipino|Khymer|Khymer/Kampuchean/Cambodian|Korean|Sth East Asian|Khmer|Cambodian|Middle Eastern|Latin American/Hispanic|African/African origins|Other groups|African origin|Latin Am/Hisp.|Latin American|African|Other|Unknown|"
        End If
        cmbeth.Items.Clear()

        ' Each pass takes the text before the first bar, then sRight keeps everything after it.
        ' Example: "A|B|" adds "A" and leaves "B|", then adds "B" and leaves "", where InStr
        ' returns 0 and the loop ends.
        i = InStr(sStore, "|")
        Do While i > 0
            cmbeth.Items.Add(sLeft(sStore, i - 1))

            sStore = sRight(sStore, Len(sStore) - i)

            i = InStr(sStore, "|")
        Loop

    End Sub

    ''' <summary>
    ''' Reads one cell from the database file named by sMainfile: table Cells followed by iWhich, at
    ''' column lCol and row lRecid. For iWhich 4 the stored number is joined to Enumerated.EnumID,
    ''' and the Enumerated text is returned instead. Returns "" when no cell exists or its value is
    ''' null. sMainfile must already be set; retrieve_caregiver and retrieve_medical set it.
    ''' </summary>
    Public Function retrievexMUSAC(ByVal lCol As Long, ByVal iWhich As Integer, ByVal lRecid As Long) As String

        Dim sMUSACSQL As String
        Dim MUSACConnection As OleDbConnection
        Dim MUSACCommand As OleDbCommand
        Dim MUSACDataAdapter As OleDbDataAdapter
        Dim MUSACDataTable As DataTable

        'Set Connection To Database
        MUSACConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sMainfile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER")
        retrievexMUSAC = ""
        If iWhich = 4 Then
            sMUSACSQL = "SELECT Enumerated.Data FROM Cells4 INNER JOIN Enumerated ON Cells4.Data = Enumerated.EnumID WHERE (((Cells4.Col)=" & lCol.ToString & ") AND ((Cells4.Row)=" & lRecid.ToString & "))"
        Else
            sMUSACSQL = "SELECT Data FROM [Cells" & iWhich.ToString & "] where [Col] = " & lCol.ToString & " and [Row] = " & lRecid.ToString
        End If

        ' The connection is never opened here; OleDbDataAdapter.Fill opens a closed connection for
        ' its query and closes it again afterwards.
        MUSACCommand = New OleDbCommand(sMUSACSQL, MUSACConnection)
        MUSACCommand.CommandType = CommandType.Text

        MUSACDataAdapter = New OleDbDataAdapter()
        MUSACDataAdapter.SelectCommand = MUSACCommand
        MUSACDataTable = New DataTable()
        MUSACDataAdapter.Fill(MUSACDataTable)
        If MUSACDataTable.Rows.Count > 0 Then
            retrievexMUSAC = "" & MUSACDataTable.Rows(0).Item(0)
        End If
        MUSACDataTable.Dispose()
        MUSACDataAdapter.Dispose()
        MUSACCommand.Dispose()

        MUSACConnection.Close()
        MUSACConnection.Dispose()

    End Function

    ''' <summary>
    ''' Loads caregiver iWhich of student row lRecid into sDetails. Column 29 + iWhich of Cells0 in
    ''' cm.mdb holds a Caregivers ID, so iWhich 1 reads column 30 and iWhich 2 reads column 31. When
    ''' that ID is above zero, the Caregivers row is read from sm.mdb in the same folder. iWhich 1
    ''' fills sDetails(20) to (28); any other value fills (29) to (37), the slots named CG1* and
    ''' CG2* in sStudentfields.
    ''' </summary>
    Public Sub retrieve_caregiver(ByVal iWhich As Integer, ByVal lRecid As Long)

        Dim sSQL As String
        Dim sSMfile As String
        Dim MUSACConnection As OleDbConnection
        Dim Command As OleDbCommand
        Dim MUSACDataAdapter As OleDbDataAdapter
        Dim MUSACDataTable As DataTable
        Dim lTemp As Long

        ' sMainfile is module state, so this also points later retrievexMUSAC calls at cm.mdb.
        sMainfile = sCMPath & "\cm.mdb"
        MUSACConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sMainfile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER")
        lTemp = 0

        sSQL = "SELECT Data FROM [Cells0] where [Col] = " & (29 + iWhich).ToString & " and [Row] = " & lRecid.ToString

        Command = New OleDbCommand(sSQL, MUSACConnection)
        Command.CommandType = CommandType.Text

        MUSACDataAdapter = New OleDbDataAdapter()
        MUSACDataAdapter.SelectCommand = Command
        MUSACDataTable = New DataTable()
        MUSACDataAdapter.Fill(MUSACDataTable)
        If MUSACDataTable.Rows.Count > 0 Then
            ' Val takes the leading number of the cell text; an empty or non-numeric cell gives 0,
            ' and the caregiver lookup below is skipped.
            lTemp = Val("" & MUSACDataTable.Rows(0).Item(0))
        End If
        MUSACDataTable.Dispose()
        MUSACDataAdapter.Dispose()
        Command.Dispose()

        If lTemp > 0 Then

            sSMfile = sCMPath & "\sm.mdb"
            MUSACConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sSMfile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER")
            ' This query uses the module-level sMUSACSQL and MUSACCommand, so whatever another
            ' routine left in them is replaced.
            sMUSACSQL = "SELECT * FROM [Caregivers] where [ID] = " & lTemp.ToString
            MUSACCommand = New OleDbCommand(sMUSACSQL, MUSACConnection)
            MUSACCommand.CommandType = CommandType.Text

            MUSACDataAdapter = New OleDbDataAdapter()
            MUSACDataAdapter.SelectCommand = MUSACCommand
            MUSACDataTable = New DataTable()
            MUSACDataAdapter.Fill(MUSACDataTable)
            If MUSACDataTable.Rows.Count > 0 Then
                If iWhich = 1 Then
                    ' Caregivers columns are read by position, so the table's column order must
                    ' not change. Columns 1 and 2 are joined with ", " for the name slot, 5 to 8
                    ' fill the four address slots, 16, 17 and 19 the three phone slots, and 21 the
                    ' email slot. trimmit only trims; the 50 and 30 do not shorten anything.
                    sDetails(20) = trimmit("" & MUSACDataTable.Rows(0).Item(1) & ", " & MUSACDataTable.Rows(0).Item(2), 50)
                    sDetails(21) = trimmit("" & MUSACDataTable.Rows(0).Item(5), 50)
                    sDetails(22) = trimmit("" & MUSACDataTable.Rows(0).Item(6), 50)
                    sDetails(23) = trimmit("" & MUSACDataTable.Rows(0).Item(7), 50)
                    sDetails(24) = trimmit("" & MUSACDataTable.Rows(0).Item(8), 50)
                    sDetails(25) = trimmit("" & MUSACDataTable.Rows(0).Item(16), 30)
                    sDetails(26) = trimmit("" & MUSACDataTable.Rows(0).Item(17), 30)
                    sDetails(27) = trimmit("" & MUSACDataTable.Rows(0).Item(19), 30)
                    sDetails(28) = trimmit("" & MUSACDataTable.Rows(0).Item(21), 50)
                Else
                    sDetails(29) = trimmit("" & MUSACDataTable.Rows(0).Item(1) & ", " & MUSACDataTable.Rows(0).Item(2), 50)
                    sDetails(30) = trimmit("" & MUSACDataTable.Rows(0).Item(5), 50)
                    sDetails(31) = trimmit("" & MUSACDataTable.Rows(0).Item(6), 50)
                    sDetails(32) = trimmit("" & MUSACDataTable.Rows(0).Item(7), 50)
                    sDetails(33) = trimmit("" & MUSACDataTable.Rows(0).Item(8), 50)
                    sDetails(34) = trimmit("" & MUSACDataTable.Rows(0).Item(16), 30)
                    sDetails(35) = trimmit("" & MUSACDataTable.Rows(0).Item(17), 30)
                    sDetails(36) = trimmit("" & MUSACDataTable.Rows(0).Item(19), 30)
                    sDetails(37) = trimmit("" & MUSACDataTable.Rows(0).Item(21), 50)
                End If
                MUSACDataTable.Dispose()
                MUSACDataAdapter.Dispose()
                MUSACCommand.Dispose()

                MUSACConnection.Close()
                MUSACConnection.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the medical slots of sDetails for student row lRecid from cm.mdb. sSav holds up to six
    ''' conditions in rows 1 to 6 (row 0 is unused). For each condition, column 1 gets an Enumerated
    ''' text from columns 194-199, column 2 another Enumerated text from 200-205, column 3 a Cells0
    ''' value from 206-211, and column 4 a Cells1 text from 212-217. The later three are read only
    ''' for conditions whose first text was found.
    ''' </summary>
    Public Sub retrieve_medical(ByVal lRecid As Long)

        Dim sMUSACSQL As String
        Dim MUSACConnection As OleDbConnection
        Dim MUSACCommand As OleDbCommand
        Dim MUSACDataAdapter As OleDbDataAdapter
        Dim dt1 As DataTable
        Dim dt2 As DataTable
        Dim dt3 As DataTable
        Dim dt4 As DataTable
        Dim i As Integer
        Dim l As Long
        Dim l1 As Long
        Dim sSav(6, 4) As String
        Dim sTemp As String

        sMainfile = sCMPath & "\cm.mdb"
        MUSACConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sMainfile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER")
        l = 0
        For l1 = 194 To 199
            sMUSACSQL = "SELECT Enumerated.Data FROM Cells4 INNER JOIN Enumerated ON Cells4.Data = Enumerated.EnumID WHERE (((Cells4.Col)=" & l1.ToString & ") AND ((Cells4.Row)=" & lRecid.ToString & "))"
            MUSACCommand = New OleDbCommand(sMUSACSQL, MUSACConnection)
            MUSACCommand.CommandType = CommandType.Text
            MUSACDataAdapter = New OleDbDataAdapter()
            MUSACDataAdapter.SelectCommand = MUSACCommand
            dt1 = New DataTable()
            MUSACDataAdapter.Fill(dt1)
            If dt1.Rows.Count > 0 Then
                ' l1 - 193 maps columns 194 to 199 onto sSav rows 1 to 6. The later loops subtract
                ' 199, 205 and 211 so that the same row number refers to the same condition in
                ' every block.
                sSav(l1 - 193, 1) = "" & dt1.Rows(0).Item(0)
            End If
            dt1.Dispose()
            MUSACDataAdapter.Dispose()
            MUSACCommand.Dispose()
        Next
        For l1 = 200 To 205
            If sSav(l1 - 199, 1) <> "" Then
                sMUSACSQL = "SELECT Enumerated.Data FROM Cells4 INNER JOIN Enumerated ON Cells4.Data = Enumerated.EnumID WHERE (((Cells4.Col)=" & l1.ToString & ") AND ((Cells4.Row)=" & lRecid.ToString & "))"
                MUSACCommand = New OleDbCommand(sMUSACSQL, MUSACConnection)
                MUSACCommand.CommandType = CommandType.Text
                MUSACDataAdapter = New OleDbDataAdapter()
                MUSACDataAdapter.SelectCommand = MUSACCommand
                dt2 = New DataTable()
                MUSACDataAdapter.Fill(dt2)
                If dt2.Rows.Count > 0 Then
                    sSav(l1 - 199, 2) = "" & dt2.Rows(0).Item(0)
                End If
                dt2.Dispose()
                MUSACDataAdapter.Dispose()
                MUSACCommand.Dispose()
            End If
        Next
        For l1 = 206 To 211
            If sSav(l1 - 205, 1) <> "" Then
                sMUSACSQL = "SELECT Data FROM [Cells0] where [Col] = " & l1.ToString & " and [Row]=" & lRecid.ToString
                MUSACCommand = New OleDbCommand(sMUSACSQL, MUSACConnection)
                MUSACCommand.CommandType = CommandType.Text
                MUSACDataAdapter = New OleDbDataAdapter()
                MUSACDataAdapter.SelectCommand = MUSACCommand
                dt3 = New DataTable()
                MUSACDataAdapter.Fill(dt3)
                If dt3.Rows.Count > 0 Then
                    sSav(l1 - 205, 3) = "" & dt3.Rows(0).Item(0)
                End If
                dt3.Dispose()
                MUSACDataAdapter.Dispose()
                MUSACCommand.Dispose()
            End If
        Next
        For l1 = 212 To 217
            If sSav(l1 - 211, 1) <> "" Then
                sMUSACSQL = "SELECT Data FROM [Cells1] where [Col] = " & l1.ToString & " and [Row]=" & lRecid.ToString
                MUSACCommand = New OleDbCommand(sMUSACSQL, MUSACConnection)
                MUSACCommand.CommandType = CommandType.Text
                MUSACDataAdapter = New OleDbDataAdapter()
                MUSACDataAdapter.SelectCommand = MUSACCommand
                dt4 = New DataTable()
                MUSACDataAdapter.Fill(dt4)
                If dt4.Rows.Count > 0 Then
                    sSav(l1 - 211, 4) = "" & dt4.Rows(0).Item(0)
                End If
                dt4.Dispose()
                MUSACDataAdapter.Dispose()
                MUSACCommand.Dispose()
            End If
        Next

        ' Each condition becomes "text~text~", followed by its Cells1 text, or by "Yes" when there
        ' is none and the Cells0 value is "1", and then "|". Example: texts "A" and "B", no Cells1
        ' text and Cells0 "1" give "A~B~Yes|". With neither, no "|" is added, and the next
        ' condition follows straight on.
        sTemp = ""
        For i = 1 To 6
            If sSav(i, 1) <> "" Then
                sTemp = sTemp & sSav(i, 1) & "~" & sSav(i, 2) & "~"
                If sSav(i, 4) <> "" Then
                    sTemp = sTemp & sSav(i, 4) & "|"
                ElseIf sSav(i, 3) = "1" Then
                    sTemp = sTemp & "Yes" & "|"
                End If
            End If
        Next
        sDetails(41) = sTemp 'Medical conditions

        ' Column 220 of Cells0 goes to sDetails(47), the slot named "Community Services card".
        sMUSACSQL = "SELECT Data FROM [Cells0] where [Col] = 220 and [Row]=" & lRecid.ToString
        MUSACCommand = New OleDbCommand(sMUSACSQL, MUSACConnection)
        MUSACCommand.CommandType = CommandType.Text
        MUSACDataAdapter = New OleDbDataAdapter()
        MUSACDataAdapter.SelectCommand = MUSACCommand
        dt1 = New DataTable()
        MUSACDataAdapter.Fill(dt1)
        If dt1.Rows.Count > 0 Then
            sDetails(47) = "" & dt1.Rows(0).Item(0)
        End If
        dt1.Dispose()
        MUSACDataAdapter.Dispose()
        MUSACCommand.Dispose()

        ' Columns 221 and 222 of Cells0 hold Doctors IDs; the join returns the Doctors name,
        ' stored in slot 42 (Doctor) and slot 43 (Dentist).
        sMUSACSQL = "Select Doctors.Name FROM Cells0 INNER JOIN Doctors ON Cells0.Data = Doctors.ID WHERE (((Cells0.Col)=221) AND ((Cells0.Row)=" & lRecid.ToString & "))"
        MUSACCommand = New OleDbCommand(sMUSACSQL, MUSACConnection)
        MUSACCommand.CommandType = CommandType.Text
        MUSACDataAdapter = New OleDbDataAdapter()
        MUSACDataAdapter.SelectCommand = MUSACCommand
        dt1 = New DataTable()
        MUSACDataAdapter.Fill(dt1)
        If dt1.Rows.Count > 0 Then
            sDetails(42) = "" & dt1.Rows(0).Item(0)
        End If
        dt1.Dispose()
        MUSACDataAdapter.Dispose()
        MUSACCommand.Dispose()


        sMUSACSQL = "Select Doctors.Name FROM Cells0 INNER JOIN Doctors ON Cells0.Data = Doctors.ID WHERE (((Cells0.Col)=222) AND ((Cells0.Row)=" & lRecid.ToString & "))"
        MUSACCommand = New OleDbCommand(sMUSACSQL, MUSACConnection)
        MUSACCommand.CommandType = CommandType.Text
        MUSACDataAdapter = New OleDbDataAdapter()
        MUSACDataAdapter.SelectCommand = MUSACCommand
        dt1 = New DataTable()
        MUSACDataAdapter.Fill(dt1)
        If dt1.Rows.Count > 0 Then
            sDetails(43) = "" & dt1.Rows(0).Item(0)
        End If
        dt1.Dispose()
        MUSACDataAdapter.Dispose()
        MUSACCommand.Dispose()

        sMUSACSQL = "SELECT Data FROM [Cells1] where [Col] = 223 and [Row]=" & lRecid.ToString
        MUSACCommand = New OleDbCommand(sMUSACSQL, MUSACConnection)
        MUSACCommand.CommandType = CommandType.Text
        MUSACDataAdapter = New OleDbDataAdapter()
        MUSACDataAdapter.SelectCommand = MUSACCommand
        dt1 = New DataTable()
        MUSACDataAdapter.Fill(dt1)
        If dt1.Rows.Count > 0 Then
            ' Padding with five spaces means a value shorter than five characters simply compares
            ' as not RTF. RTF text is loaded into frmOEMain.rtb2 and its Text read back, so slot
            ' 44 gets plain text rather than RTF markup; this relies on frmOEMain's default
            ' instance.
            If sLeft(dt1.Rows(0).Item(0) & "     ", 5) = "{\rtf" Then
                frmOEMain.rtb2.Rtf = "" & dt1.Rows(0).Item(0)
                sDetails(44) = frmOEMain.rtb2.Text
            Else
                sDetails(44) = "" & dt1.Rows(0).Item(0)
            End If
        End If
        dt1.Dispose()
        MUSACDataAdapter.Dispose()
        MUSACCommand.Dispose()

    End Sub
    ''' <summary>
    ''' Returns sText trimmed at both ends. The Space(ilen) padding is trimmed away again, so ilen
    ''' never changes the result: trimmit(" ab ", 50) is "ab". Declared without an As type, it
    ''' returns Object, which callers assign to strings.
    ''' </summary>
    Public Function trimmit(ByVal sText As String, ByVal ilen As Integer)
        trimmit = Trim(sText & Space(ilen))
    End Function

    ''' <summary>
    ''' Moves student lrecid from database sFromdbase to sTodbase, both files under sDbasepath, by
    ''' running load, save, delete and load_appointments in that order. Each step reports through
    ''' the ByRef bsuccess, and the chain stops with a message box at the first step that reports
    ''' failure; a failed save therefore leaves the source untouched. lOEOTCRec is passed ByRef and
    ''' comes back as the student's ID in the target file.
    ''' </summary>
    Public Sub transfer_student_twixt_two(ByVal lrecid As Long, ByVal sFromdbase As String, ByVal sTodbase As String)
        Dim bsuccess As Boolean
        Dim lMUSACRec As Long
        Dim lOEOTCRec As Long

        lOEOTCRec = lrecid
        lMUSACRec = lrecid
        bsuccess = True
        load_sDetails_for_student(lrecid, sFromdbase, bsuccess)

        If Not bsuccess Then
            ' failed to load 
            MsgBox("Failed to load current data from " & sFromdbase & " for student with RecordID " & lrecid)
        Else
            save_total_student(lOEOTCRec, sTodbase, bsuccess)
            If Not bsuccess Then
                ' failed to save 
                MsgBox("Failed to save current data to " & sTodbase & " for student with RecordID " & lrecid)
            Else
                ' success!
                ' if there, delete old one
                delete_student(lrecid, sFromdbase, bsuccess)
                If Not bsuccess Then
                    MsgBox("Failed to delete current student from " & sFromdbase & " for student with RecordID " & lrecid)

                Else
                    ' success!
                    load_appointments(lMUSACRec, sFromdbase, bsuccess)
                    If Not bsuccess Then
                        MsgBox("Failed to load appointments from " & sFromdbase & " for student with RecordID " & lrecid)
                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Resets sDetails to 101 empty strings (indexes 0 to 100), then looks up the Students row with
    ''' ID lrecid in sDbasepath\sDbase. bSuccess becomes False only when an exception is thrown; a
    ''' student that is not found still leaves it True.
    ''' </summary>
    Public Sub load_sDetails_for_student(ByVal lrecid As Long, ByVal sDbase As String, ByRef bSuccess As Boolean)
        Dim myConnection As OleDbConnection
        Dim Command As OleDbCommand
        Dim DataAdapter As OleDbDataAdapter
        Dim DataTable As DataTable
        Dim sSQL As String

        bSuccess = True
        sDetails = Nothing
        ReDim sDetails(100)
        Dim ii As Integer
        For ii = 0 To 100
            sDetails(ii) = ""
        Next
        Dim bfound As Boolean
        bfound = False
        Try
            myConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sDbasepath & "\" & sDbase & ";")
            myConnection.Open()

            ' lrecid is a Long, so its text is a plain number and needs no quoting.
            sSQL = "Select * from [Students] where [ID] = " & lrecid
            Command = New OleDbCommand(sSQL, myConnection)
            Command.CommandType = CommandType.Text
            DataAdapter = New OleDbDataAdapter(Command)
            DataTable = New DataTable()
            DataAdapter.Fill(DataTable)
            If DataTable.Rows.Count > 0 Then
                bfound = True

            End If
            DataAdapter.Dispose()
            Command.Dispose()
            'close up the database
            myConnection.Close()
            myConnection.Dispose()

        Catch
            bSuccess = False
        End Try
    End Sub
    Public Sub load_appointments(ByVal lrecid As Long, ByVal sDbase As String, ByRef bsuccess As Boolean)

    End Sub

    ''' <summary>
    ''' Deletes the Students row with ID lrecid from sDbasepath\sFromdbase through the module-level
    ''' connection and command. bSuccess is only ever set to False here, never to True, so the
    ''' caller must set it first. Deleting no rows counts as a failure just as an exception does.
    ''' </summary>
    Public Sub delete_student(ByVal lrecid As Long, ByVal sFromdbase As String, ByRef bSuccess As Boolean)
        Dim bresult As Boolean
        Dim iResult As Integer

        Try
            MUSACConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sDbasepath & "\" & sFromdbase & ";")
            MUSACConnection.Open()

            sMUSACSQL = "Delete * from [Students] where [ID] = " & lrecid.ToString
            MUSACCommand = New OleDbCommand(sMUSACSQL, MUSACConnection)
            MUSACCommand.CommandType = CommandType.Text
            iResult = MUSACCommand.ExecuteNonQuery()
            MUSACCommand.Dispose()
            If iResult = 0 Then
                bSuccess = False
            End If
        Catch
            bSuccess = False
        End Try

    End Sub
    ''' <summary>
    ''' Deletes every Appointments row whose Student_ID is lrecid, in the named file under
    ''' sDbasepath, through the module-level connection fields.
    ''' </summary>
    Public Sub delete_appointments(ByVal lrecid As Long, ByVal sFromdbase As String, ByVal bSuccess As Boolean)
        Dim bresult As Boolean
        Dim iResult As Integer

        Try
            MUSACConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sDbasepath & "\" & sFromdbase & ";")
            MUSACConnection.Open()

            sMUSACSQL = "Delete * from [Appointments] where [Student_ID] = " & lrecid.ToString
            MUSACCommand = New OleDbCommand(sMUSACSQL, MUSACConnection)
            MUSACCommand.CommandType = CommandType.Text
            iResult = MUSACCommand.ExecuteNonQuery()
            MUSACCommand.Dispose()
            If iResult = 0 Then
                bSuccess = False
            End If
        Catch
            bSuccess = False

        End Try

    End Sub

    ''' <summary>
    ''' Writes the sDetails record into Students in sDbasepath\sTodbase. A student whose trimmed SMS
    ''' Number equals sDetails(1) is updated; otherwise a new row is inserted. Either way the ID is
    ''' then read back into lrecid and sDetails(0). Any exception sets bSuccess to False and leaves
    ''' lrecid as it was.
    ''' </summary>
    Public Sub save_total_student(ByRef lrecid As Long, ByVal sTodbase As String, ByRef bSuccess As Boolean)
        Dim bresult As Boolean
        Dim iResult As Integer
        Dim sFields As String
        Dim sValues As String
        Dim sUpdates As String
        Dim DataTable As DataTable
        Dim DataTable1 As DataTable

        bSuccess = True
        ' if the student with this SMS number is already present in the students table, replace all the fields with the info in the sDetails array
        ' if the student with this SMS number is not present, add the student using the info in the sDetails array
        ' find the ID of the new record
        Try

            MUSACConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sDbasepath & "\" & sTodbase & ";")
            MUSACConnection.Open()


            bresult = False

            sMUSACSQL = "Select [ID] from [Students] where trim([SMS Number]) = '" & twinapostrophes(sDetails(1)) & "'"
            MUSACCommand = New OleDbCommand(sMUSACSQL, MUSACConnection)
            MUSACCommand.CommandType = CommandType.Text
            MUSACDataAdapter = New OleDbDataAdapter(MUSACCommand)
            DataTable = New DataTable()
            MUSACDataAdapter.Fill(DataTable)
            MUSACCommand.Dispose()
            ' No match means a new student: build_fields supplies the bracketed column list and
            ' the parenthesised value list from every non-empty sDetails slot.
            If DataTable.Rows.Count = 0 Then
                ' record to create - build up the field list and value list.
                sFields = ""
                sValues = ""
                build_fields(sFields, sValues)
                sMUSACSQL = "INSERT INTO [Students] (" & sFields & ") VALUES " & sValues
                MUSACCommand = New OleDbCommand(sMUSACSQL, MUSACConnection)
                MUSACCommand.CommandType = CommandType.Text
                iResult = MUSACCommand.ExecuteNonQuery()
                MUSACCommand.Dispose()
            Else
                bresult = True
                ' existing record - build up the field = values
                sUpdates = ""
                build_updates(sUpdates)
                ' build_updates leaves a comma after every pair, and the last one is cut off so
                ' the SET list parses. If no slot is set, the statement reads "SET  WHERE", Jet
                ' rejects it, and the Catch turns that into bSuccess False.
                If sRight(sUpdates, 1) = "," Then sUpdates = sLeft(sUpdates, Len(sUpdates) - 1)
                sMUSACSQL = "UPDATE [Students] SET " & sUpdates & " WHERE [SMS Number] = '" & twinapostrophes(sDetails(1)) & "'"
                MUSACCommand = New OleDbCommand(sMUSACSQL, MUSACConnection)
                MUSACCommand.CommandType = CommandType.Text
                iResult = MUSACCommand.ExecuteNonQuery()
                MUSACCommand.Dispose()
            End If
            ' find the new/updated ID
            sMUSACSQL = "Select [ID] from [Students] where [SMS Number] = '" & twinapostrophes(sDetails(1)) & "'"
            MUSACCommand = New OleDbCommand(sMUSACSQL, MUSACConnection)
            MUSACCommand.CommandType = CommandType.Text
            MUSACDataAdapter = New OleDbDataAdapter(MUSACCommand)
            DataTable1 = New DataTable()
            MUSACDataAdapter.Fill(DataTable1)
            If DataTable1.Rows.Count > 0 Then
                ' Val turns the ID into a number for the ByRef lrecid, and sDetails(0) keeps it as
                ' text. With several matching rows, the first one returned is used.
                lrecid = Val(DataTable1.Rows(0).Item(0))
                sDetails(0) = lrecid.ToString
            End If
            DataTable1.Dispose()
            MUSACDataAdapter.Dispose()
            MUSACCommand.Dispose()
            'close up the database
            MUSACConnection.Close()
            MUSACConnection.Dispose()
        Catch
            bresult = False
            bSuccess = False
        End Try

    End Sub
    Public Sub save_appointments(ByVal lrecid As Long, ByVal sTodbase As String, ByRef bSuccess As Boolean)

    End Sub

    ''' <summary>
    ''' Builds the INSERT column list and value list from the non-empty sDetails slots 1 to
    ''' iStudentfields; slot i goes to column sStudentfields(i). Values are written as double-quoted
    ''' Jet literals with inner quotes doubled. Example: slot 1 "X" and slot 2 "Y" give sFields
    ''' "[Family name],[First names]" and svalues ("X","Y").
    ''' </summary>
    Public Sub build_fields(ByRef sFields As String, ByRef svalues As String)
        Dim i As Integer

        sFields = ""
        svalues = "("
        For i = 1 To iStudentfields
            If sDetails(i) <> "" Then
                sFields = sFields & "[" & sStudentfields(i) & "],"
                Select Case i
                    ' Slot 94 is written without quotes, so its sDetails text must already be a
                    ' valid SQL literal, such as a number.
                    Case 94
                        svalues = svalues & sDetails(i) & ","
                    Case Else
                        svalues = svalues & """" & Replace(sDetails(i), """", """""") & ""","
                End Select
            End If
        Next
        ' Overwrites the trailing comma with the closing bracket. When no slot is set, svalues is
        ' just "(" and becomes ")", and sLeft on the empty sFields returns "" because the length
        ' -1 is below zero.
        Mid(svalues, Len(svalues), 1) = ")"
        sFields = sLeft(sFields, Len(sFields) - 1)
    End Sub
    ''' <summary>
    ''' Appends "[column] = value," for each non-empty sDetails slot, quoting as build_fields does
    ''' and leaving slot 94 bare. It adds to whatever sUpdates already holds, so callers start it at
    ''' "" and remove the last comma themselves, as save_total_student does.
    ''' </summary>
    Private Sub build_updates(ByRef sUpdates As String)
        Dim i As Integer

        For i = 1 To iStudentfields
            If sDetails(i) <> "" Then
                Select Case i
                    Case 94
                        sUpdates = sUpdates & "[" & sStudentfields(i) & "] = " & sDetails(i) & ","
                    Case Else
                        sUpdates = sUpdates & "[" & sStudentfields(i) & "] = """ & Replace(sDetails(i), """", """""") & ""","

                End Select
            End If
        Next
    End Sub
    Public Sub build_appointment_fields(ByVal iWhich As Integer, ByRef sFields As String, ByRef sValues As String)

    End Sub
    Public Sub build_appointment_updates(ByVal iWhich As Integer, ByRef sUpdates As String)

    End Sub


    ''' <summary>
    ''' Fills the column-name tables. sStudentfields(i) is the Students column that sDetails(i) is
    ''' written to by build_fields and build_updates, and getfield maps column codes onto these
    ''' arrays. Names are used inside [ ] exactly as spelled here, trailing spaces included, so
    ''' "CGComments " refers to a column whose name ends in a space. sStafffields slots 63 to 88 are
    ''' not filled here, and staff and org tables hold the same names from 89 to 100.
    ''' </summary>
    Public Sub load_fieldnames()

        sStudentfields(1) = "Family name"
        sStudentfields(2) = "First names"
        sStudentfields(3) = "Preferred name"
        sStudentfields(4) = "SMS Number"
        sStudentfields(5) = "NSID"
        sStudentfields(6) = "Yearlevel"
        sStudentfields(7) = "Class"
        sStudentfields(8) = "Gender"
        sStudentfields(9) = "Date of Birth"
        sStudentfields(10) = "Ethnicity"
        sStudentfields(11) = "Address1"
        sStudentfields(12) = "Address2"
        sStudentfields(13) = "Address3"
        sStudentfields(14) = "Address4"
        sStudentfields(15) = "Postcode"
        sStudentfields(16) = "Home phone"
        sStudentfields(17) = "Cell phone"
        sStudentfields(18) = "Email"
        sStudentfields(19) = "Mailto"
        sStudentfields(20) = "CG1Name"
        sStudentfields(21) = "CG1Add1"
        sStudentfields(22) = "CG1Add2"
        sStudentfields(23) = "CG1Add3"
        sStudentfields(24) = "CG1Add4"
        sStudentfields(25) = "CG1HPhone"
        sStudentfields(26) = "CG1WPhone"
        sStudentfields(27) = "CG1CPhone"
        sStudentfields(28) = "CG1Email"
        sStudentfields(29) = "CG2Name"
        sStudentfields(30) = "CG2Add1"
        sStudentfields(31) = "CG2Add2"
        sStudentfields(32) = "CG2Add3"
        sStudentfields(33) = "CG2Add4"
        sStudentfields(34) = "CG2HPhone"
        sStudentfields(35) = "CG2WPhone"
        sStudentfields(36) = "CG2CPhone"
        sStudentfields(37) = "CG2Email"
        sStudentfields(38) = "CGComments "
        sStudentfields(39) = "Changed"
        sStudentfields(40) = "Sensitive"
        sStudentfields(41) = "Medical conditions"
        sStudentfields(42) = "Doctor"
        sStudentfields(43) = "Dentist"
        sStudentfields(44) = "Medical notes"
        sStudentfields(45) = "Tetanus date"
        sStudentfields(46) = "Medical approvals"
        sStudentfields(47) = "Community Services card"
        sStudentfields(48) = "Medict Alert Number"
        sStudentfields(49) = "General comments"
        sStudentfields(50) = "Can swim"
        sStudentfields(51) = "Swim 50"
        sStudentfields(52) = "Swim deep"
        sStudentfields(53) = "Swim all"
        sStudentfields(54) = "Panadol"
        sStudentfields(55) = "Emergency"
        sStudentfields(56) = "Med costs"
        sStudentfields(57) = "Publicity"
        sStudentfields(58) = "HCPFrom"
        sStudentfields(59) = "HCPTo"
        sStudentfields(60) = "HCPCondition"
        sStudentfields(61) = "HCPSymptoms"
        sStudentfields(62) = "HCPExcluded"
        sStudentfields(63) = "HCPDailycare"
        sStudentfields(64) = "HCPKeyworker"
        sStudentfields(65) = "HCPSpecialists"
        sStudentfields(66) = "HCPHostpital"
        sStudentfields(67) = "HCPKeystaff"
        sStudentfields(68) = "HCPTimetable"
        sStudentfields(69) = "HCPEmergency"
        sStudentfields(70) = "HCPAction"
        sStudentfields(71) = "HCPContact"
        sStudentfields(72) = "HCPCriticalinfo"
        sStudentfields(73) = "HCPFollowup"
        sStudentfields(74) = "HCPCopies"

        sStafffields(1) = "Family name or OrgName"
        sStafffields(2) = "First names"
        sStafffields(3) = "Category"
        sStafffields(4) = "Code"
        sStafffields(5) = "Gender"
        sStafffields(6) = "Date of Birth"
        sStafffields(7) = "House"
        sStafffields(8) = "Address1 or OrgAdd1"
        sStafffields(9) = "Address2 or OrgAdd2"
        sStafffields(10) = "Address3 or OrgAdd3"
        sStafffields(11) = "Address4 or OrgAdd4"
        sStafffields(12) = "Home phone or OrgBusPhone"
        sStafffields(13) = "Cell phone or OrgCellPhone"
        sStafffields(14) = "School email  or OrgEmail"
        sStafffields(15) = "Home email"
        sStafffields(16) = "EM1Name"
        sStafffields(17) = "EM1Address"
        sStafffields(18) = "EM1Relationshop"
        sStafffields(19) = "EM1Dayphone"
        sStafffields(20) = "EM1Evphone"
        sStafffields(21) = "EM1Cellphone"
        sStafffields(22) = "EM2Name"
        sStafffields(23) = "EM2Address"
        sStafffields(24) = "EM2Relationshop"
        sStafffields(25) = "EM2Dayphone"
        sStafffields(26) = "EM2Evphone"
        sStafffields(27) = "EM2Cellphone"
        sStafffields(28) = "Doctor"
        sStafffields(29) = "CommunityCard"
        sStafffields(30) = "Medic Alert"
        sStafffields(31) = "Medical conditions"
        sStafffields(32) = "Medical notes"
        sStafffields(33) = "Majorinjuries"
        sStafffields(34) = "Allergies"
        sStafffields(35) = "Tetanus date"
        sStafffields(36) = "Diet requirements"
        sStafffields(37) = "Medication approval"
        sStafffields(38) = "Swim200"
        sStafffields(39) = "Swimpool"
        sStafffields(40) = "Swimdeep"
        sStafffields(41) = "Swimtread"
        sStafffields(42) = "Swimfloat"
        sStafffields(43) = "Swimall"
        sStafffields(44) = "Swimsafety"
        sStafffields(45) = "Skills"
        sStafffields(46) = "License No"
        sStafffields(47) = "License Areas"
        sStafffields(48) = "License Issue date"
        sStafffields(49) = "License Expiry date"
        sStafffields(50) = "Veh1Make"
        sStafffields(51) = "Veh1Model"
        sStafffields(52) = "Veh1Colour"
        sStafffields(53) = "Veh1Reg"
        sStafffields(54) = "Veh2Make"
        sStafffields(55) = "Veh2Model"
        sStafffields(56) = "Veh2Colour"
        sStafffields(57) = "Veh2Reg"
        sStafffields(58) = "Position"
        sStafffields(59) = "Faculty"
        sStafffields(60) = "Departments "
        sStafffields(61) = "Qualifications "
        sStafffields(62) = "Changed"

        sStafffields(89) = "FACurrent"
        sStafffields(90) = "FAType   "
        sStafffields(91) = "FAValidDate"
        sStafffields(92) = "FALapsedDate"
        sStafffields(93) = "FAComment"
        sStafffields(94) = "TRCurrent"
        sStafffields(95) = "TRType   "
        sStafffields(96) = "LSCurrent"
        sStafffields(97) = "LSType   "
        sStafffields(98) = "LSValidDate"
        sStafffields(99) = "LSLapsedDate"
        sStafffields(100) = "LSComment"

        sOrgfields(1) = "OrgName"
        sOrgfields(2) = "First names"
        sOrgfields(3) = "Category"
        sOrgfields(4) = "Code"
        sOrgfields(5) = "Gender"
        sOrgfields(6) = "Date of Birth"
        sOrgfields(7) = "House"
        sOrgfields(8) = "OrgAdd1"
        sOrgfields(9) = "OrgAdd2"
        sOrgfields(10) = "OrgAdd3"
        sOrgfields(11) = "OrgAdd4"
        sOrgfields(12) = "OrgBusPhone"
        sOrgfields(13) = "OrgCellPhone"
        sOrgfields(14) = "OrgEmail"
        sOrgfields(15) = "Home email"
        sOrgfields(16) = "EM1Name"
        sOrgfields(17) = "EM1Address"
        sOrgfields(18) = "EM1Relationshop"
        sOrgfields(19) = "EM1Dayphone"
        sOrgfields(20) = "EM1Evphone"
        sOrgfields(21) = "EM1Cellphone"
        sOrgfields(22) = "EM2Name"
        sOrgfields(23) = "EM2Address"
        sOrgfields(24) = "EM2Relationshop"
        sOrgfields(25) = "EM2Dayphone"
        sOrgfields(26) = "EM2Evphone"
        sOrgfields(27) = "EM2Cellphone"
        sOrgfields(28) = "Doctor"
        sOrgfields(29) = "CommunityCard"
        sOrgfields(30) = "Medic Alert"
        sOrgfields(31) = "Medical conditions"
        sOrgfields(32) = "Medical notes"
        sOrgfields(33) = "Majorinjuries"
        sOrgfields(34) = "Allergies"
        sOrgfields(35) = "Tetanus date"
        sOrgfields(36) = "Diet requirements"
        sOrgfields(37) = "Medication approval"
        sOrgfields(38) = "Swim200"
        sOrgfields(39) = "Swimpool"
        sOrgfields(40) = "Swimdeep"
        sOrgfields(41) = "Swimtread"
        sOrgfields(42) = "Swimfloat"
        sOrgfields(43) = "Swimall"
        sOrgfields(44) = "Swimsafety"
        sOrgfields(45) = "Skills"
        sOrgfields(46) = "License No"
        sOrgfields(47) = "License Areas"
        sOrgfields(48) = "License Issue date"
        sOrgfields(49) = "License Expiry date"
        sOrgfields(50) = "Veh1Make"
        sOrgfields(51) = "Veh1Model"
        sOrgfields(52) = "Veh1Colour"
        sOrgfields(53) = "Veh1Reg"
        sOrgfields(54) = "Veh2Make"
        sOrgfields(55) = "Veh2Model"
        sOrgfields(56) = "Veh2Colour"
        sOrgfields(57) = "Veh2Reg"
        sOrgfields(58) = "Position"
        sOrgfields(59) = "Faculty"
        sOrgfields(60) = "Departments "
        sOrgfields(61) = "Qualifications "
        sOrgfields(62) = "Changed"

        sOrgfields(63) = "OrgContact"
        sOrgfields(64) = "OrgFax"

        sOrgfields(65) = "OrgRef1Name"
        sOrgfields(66) = "OrgRef1Address"
        sOrgfields(67) = "OrgRef1Phone"
        sOrgfields(68) = "OrgRef1Name"
        sOrgfields(69) = "OrgRef2Address"
        sOrgfields(70) = "OrgRef2Phone"
        sOrgfields(71) = "OrgRecommended"

        sOrgfields(72) = "OrgCrit1"
        sOrgfields(73) = "OrgCrit2"
        sOrgfields(74) = "OrgCrit3"
        sOrgfields(75) = "OrgCrit4"

        sOrgfields(76) = "OrgCrit1text"
        sOrgfields(77) = "OrgCrit2text"
        sOrgfields(78) = "OrgCrit4text"

        sOrgfields(79) = "OrgQuals1"
        sOrgfields(80) = "OrgQuals2"
        sOrgfields(81) = "OrgQuals3"

        sOrgfields(82) = "OrgSafety1"
        sOrgfields(83) = "OrgSafety2"
        sOrgfields(84) = "OrgSafety3"
        sOrgfields(85) = "OrgSafety4"
        sOrgfields(86) = "OrgSafety5"

        sOrgfields(87) = "OrgFirstAid"
        sOrgfields(88) = "OrgTransport"

        sOrgfields(89) = "FACurrent"
        sOrgfields(90) = "FAType   "
        sOrgfields(91) = "FAValidDate"
        sOrgfields(92) = "FALapsedDate"
        sOrgfields(93) = "FAComment"
        sOrgfields(94) = "TRCurrent"
        sOrgfields(95) = "TRType   "
        sOrgfields(96) = "LSCurrent"
        sOrgfields(97) = "LSType   "
        sOrgfields(98) = "LSValidDate"
        sOrgfields(99) = "LSLapsedDate"
        sOrgfields(100) = "LSComment"

        sEventfields(1) = "Title"
        sEventfields(2) = "Category"
        sEventfields(3) = "Type"
        sEventfields(4) = "TIC"
        sEventfields(5) = "Location"
        sEventfields(6) = "Term"
        sEventfields(7) = "Startdate"
        sEventfields(8) = "Starttime"
        sEventfields(9) = "Enddate"
        sEventfields(10) = "Endtime"
        sEventfields(11) = "Rams"
        sEventfields(12) = "Adults"
        sEventfields(13) = "Cost"
        sEventfields(14) = "Financial"
        sEventfields(15) = "Transport"
        sEventfields(16) = "Accommodation"
        sEventfields(17) = "SOPs"
        sEventfields(18) = "Curriculum Areas"
        sEventfields(19) = "Documents"
        sEventfields(20) = "Goals"
        sEventfields(21) = "Strengths"
        sEventfields(22) = "Roles"
        sEventfields(23) = "Senior"
        sEventfields(24) = "Incidents"
        sEventfields(25) = "Event Planner"
        sEventfields(26) = "SOLVELIX"
        sEventfields(27) = "Previsit"
        sEventfields(28) = "Age range"
        sEventfields(29) = "Maxboys"
        sEventfields(30) = "Maxgirls"
        sEventfields(31) = "Adult-student"
        sEventfields(32) = "Leader-participant"
        sEventfields(33) = "Programme"
        sEventfields(34) = "Transport items"
        sEventfields(35) = "Accommodation items"
        sEventfields(36) = "Time Period"
    End Sub

    ''' <summary>
    ''' Encodes up to 10 characters into a fixed 10-character string that decode_password reverses.
    ''' The text is cut or padded with "_" to 10 characters, and spaces become "_". Each character
    ''' then has 3 times its position added before its eight low bits are flipped and reversed.
    ''' Example: "A" at position 1 gives 65 + 3 = 68, with bits 0,0,1,0,0,0,1,0 read lowest first;
    ''' flipped, these are 1,1,0,1,1,1,0,1, which read highest first give 221.
    ''' </summary>
    Public Sub encode_password(ByVal passin As String, ByRef encoded As String, ByVal bad As Boolean)
        Dim i As Integer
        Dim sUp As String
        Dim j As Integer
        Dim k As Integer
        Dim x As Integer
        Dim y As Integer
        Dim tempstr As String
        Dim sTemparray As String
        passin = sLeft(passin & "__________", 10)
        For i = 1 To 10
            If Mid(passin, i, 1) = " " Then
                Mid(passin, i, 1) = "_"
            End If
        Next
        tempstr = ""
        For i = 1 To 10
            y = Asc(Mid(passin, i, 1)) + (3 * i) - 0
            sTemparray = ""
            For x = 1 To 8
                j = y \ 2
                k = y - (2 * j)
                sTemparray = sTemparray & RTrim(LTrim(Str(k)))
                y = j
            Next

            sUp = ""
            ' Walking x from 8 down and prepending keeps sUp in the same order as sTemparray,
            ' lowest bit first, with each digit flipped. Reading sUp below as a binary number,
            ' highest bit first, is what reverses the bits.
            For x = 8 To 1 Step -1
                j = Val(Mid(sTemparray, x, 1))
                j = 1 - j
                sUp = RTrim(LTrim(Str(j))) & sUp
            Next
            y = 0
            For x = 1 To 8
                k = Val(Mid(sUp, x, 1))
                y = 2 * y + k
            Next
            tempstr = tempstr & Chr((y))
        Next
        bad = False
        ' check for any errors
        For x = 1 To 6
            y = Asc(Mid(tempstr, x, 1))
            If ((y = 10) Or (y = 13) Or (y = 0)) Then
                MsgBox("I'm sorry, but, when encoded, this password results in the generation of characters which could cause problems when stored in a data file. Please enter another password.")
                encoded = ""
                bad = True
                Exit Sub
            End If
        Next
        encoded = tempstr
    End Sub
    ''' <summary>
    ''' Removes the double quotes around a quoted section that contains a comma, and turns that
    ''' comma into a space. Example: a,"b,c",d gives i = 3, j = 7 and k = 5; the comma at 5 becomes
    ''' a space, both quotes are dropped, and the result is a,b c,d. Only the first comma inside a
    ''' pair is replaced, so "b,c,e" comes out as b c,e.
    ''' </summary>
    Public Function sTidy(ByVal sTest As String) As String
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        i = InStr(sTest, """")
        Do While i > 0
            If i > 0 Then
                j = InStr(i + 1, sTest, """")
                k = InStr(i + 1, sTest, ",")
                If k > 0 And k < j Then

                    ' comma between the q's - change it to a space
                    Mid(sTest, k, 1) = " "
                    ' delete the q's
                    sTest = sLeft(sTest, i - 1) & sRight(sTest, Len(sTest) - i)
                    ' Once the opening quote is removed, the closing one has moved one place left;
                    ' searching again from i finds it. Setting j = i - 1 makes the next search
                    ' start where that closing quote was.
                    i = InStr(i, sTest, """")
                    sTest = sLeft(sTest, i - 1) & sRight(sTest, Len(sTest) - i)
                    j = i - 1
                End If
            End If
            ' q's with no comma between them, or a lone q, are left as they are and passed
            If j > 0 Then i = InStr(j + 1, sTest, """") Else i = 0
        Loop
        sTidy = sTest
    End Function
    ''' <summary>
    ''' The age in full years today of someone born on dBirth: DateDiff counts the year
    ''' boundaries crossed, so one is taken off while this year's birthday is still to come.
    ''' </summary>
    Public Function age_from(ByVal dBirth As Date) As Integer
        age_from = DateDiff(DateInterval.Year, dBirth, Today())
        If DateAdd(DateInterval.Year, age_from, dBirth) > Today() Then age_from = age_from - 1
    End Function
    ''' <summary>
    ''' Validates typed date text. "" returns "" with no message. Text that IsDate accepts has any
    ''' dots turned into slashes and is reformatted as dd/MM/yyyy. Anything else shows a message and
    ''' returns "". The IsDate test runs on the text before nodots, and CDate reads day and month in
    ''' the order of the current culture.
    ''' </summary>
    Public Function check_date(ByVal sText As String) As String
        Dim sOput As String
        sOput = ""

        If sText = "" Then
            check_date = ""
            Exit Function
        End If
        If IsDate(sText) Then
            sOput = nodots(sText)
            sOput = Format(CDate(sOput), "dd/MM/yyyy")

        Else
            MsgBox("Invalid date format - please use dd/mm/yyyy")
            sOput = ""
        End If
        check_date = sOput
    End Function
    ''' <summary>
    ''' Replaces each "." with "/" in place through Mid, so the length never changes; empty text is
    ''' returned as it is.
    ''' </summary>
    Public Function nodots(ByVal sText As String) As String
        Dim i As Integer
        'convert dots to slashes
        If Not sText = "" Then
            For i = 1 To Len(sText)
                If Mid(sText, i, 1) = "." Then Mid(sText, i, 1) = "/"
            Next
        End If
        nodots = sText
    End Function
    ''' <summary>
    ''' Removes every hyphen, one at a time, by joining the text before and after the first
    ''' remaining one. Example: "12-34-5" becomes "12345"; text without hyphens is returned
    ''' unchanged.
    ''' </summary>
    Public Function chop_nsid(ByVal sTemp As String) As String
        'remove any dashes (hyphens) - returns string from which dashes have been removed.
        Dim sOput As String
        Dim i As Integer
        sOput = ""
        i = InStr(sTemp, "-")
        Do While i > 0
            sTemp = sLeft(sTemp, i - 1) & sRight(sTemp, Len(sTemp) - i)
            i = InStr(sTemp, "-")
        Loop
        sOput = sTemp
        chop_nsid = sOput
    End Function
    ''' <summary>
    ''' Cuts stext to at most iLen characters, trims it, then removes every double quote. Because
    ''' the cut comes before the quotes are removed, the result can be shorter than iLen. Example: a
    ''' space, a, a quote, b and a space with iLen 3 are cut to space, a, quote, and trimming and
    ''' quote removal leave "a".
    ''' </summary>
    Public Function choppit(ByVal stext As String, ByVal iLen As Integer) As String
        Dim sTemp As String
        Dim i As Integer

        sTemp = Trim(sLeft(stext & Space(iLen), iLen))
        i = InStr(sTemp, """")
        Do While i > 0
            sTemp = sLeft(sTemp, i - 1) & sRight(sTemp, Len(sTemp) - i)
            i = InStr(sTemp, """")
        Loop
        choppit = sTemp

    End Function

    Public lMainsizex As Long
    Public lMainsizey As Long
    Public lchosenbackcolour As System.Drawing.Color
    Public lchosenforecolour As System.Drawing.Color
    ''' <summary>
    ''' Shared record buffer, slots 0 to 100. save_total_student puts the student ID in slot 0, and
    ''' slot i from 1 up is written to column sStudentfields(i).
    ''' </summary>
    Public sDetails(100) As String
    Public sSDetails(103) As String
    Public sEDetails(100) As String
    Public sIDetails(30) As String
    Public sDocDetails(10) As String
    ''' <summary>
    ''' Last sDetails slot that build_fields and build_updates walk to.
    ''' </summary>
    Public iStudentfields As Integer = 95
    Public iStafffields As Integer = 108
    Public iEventfields As Integer = 71
    Public iIncidentfields As Integer = 25
    Public iDocumentfields As Integer = 8
    Public sStudentfields(100) As String
    Public sStafffields(100) As String
    Public sOrgfields(100) As String
    Public sEventfields(100) As String
    ''' <summary>
    ''' Sized from iIncidentfields, which is declared and initialised earlier in the module, giving
    ''' slots 0 to 25.
    ''' </summary>
    Public sIncidentfields(iIncidentfields) As String
    Public sSEvents(20) As String
    Public sLogon As String
    Public sUsername As String
    Public sUseremail As String
    Public fiopen As Integer
    Public sRights As String
    Public bKamar As Boolean
    Public sEmail(6) As String
    Public sCMPath As String
    Public sAppDetails(15) As String
    Public lPalettecolour As Integer
    Public iSEvents As Integer
    Public iStudentfieldshistorical As Integer
    Public lButtonColour As System.Drawing.Color
    Public lbuttonfore As System.Drawing.Color
    Public lStudentpassed As Long
    Public lseventIDpassed As Long
    Public bFromAppointments As Boolean
    Public sAppuser As String
    Public sAppointments As Object(,)
    Public iAppointments As Integer
    Public ValtxtYear As Integer
    Public iDigits As Integer
    Public sAlarmadvance As String
    ''' <summary>
    ''' Segments produced by SplitandMerge, used from index 1 to iRtfcount; index 0 is left empty.
    ''' </summary>
    Public sRTFs() As String
    Public iRtfcount As Integer
    Public printbits As Long

    'MUSAC stuff
    Public sMUSACSQL As String
    ''' <summary>
    ''' Shared by delete_student and save_total_student, and partly by retrieve_caregiver, which
    ''' uses the module-level sMUSACSQL and MUSACCommand for its second query. Each reassigns them,
    ''' so only one of these can be using them at a time.
    ''' </summary>
    Public MUSACConnection As OleDbConnection
    Public MUSACCommand As OleDbCommand
    Public MUSACDataAdapter As OleDbDataAdapter

    ''' <summary>
    ''' Used by remove_null_entries for its last three statements.
    ''' </summary>
    Public sSQL2 As String
    Public MUSACConnection2 As OleDbConnection
    Public MUSACCommand2 As OleDbCommand
    Public MUSACDataAdapter2 As OleDbDataAdapter
    Public sMainfile As String
    Public sMainfile2 As String


    ''' <summary>
    ''' Splits the RTF text raw into the segments of sRTFs, counted by iRtfcount, and merges the
    ''' fields written in the text as \{...\}. A field starting "Spec.table" closes the segment
    ''' built so far and adds its own entry, "Page break" for Spec.table(999). Any other field
    ''' containing "(n)" is replaced by Spec.sOput(n), and one without brackets by its own text.
    ''' Segments after the first get rtfheader, the RTF up to the first \par, joined in front.
    ''' Returns the text of the last segment.
    ''' </summary>
    Public Function SplitandMerge(ByVal raw As String, ByVal lRec As Long, ByVal lEventrec As Long) As String
        Dim s2, s0, rtfheader, sOldpage As String
        Dim s4 As Object
        Dim mark, mark1, paramref As Integer
        Dim inixt As Boolean
        Dim overall, lstart, inirec As Long
        Dim spentry As Integer
        Dim lParam As Long
        Dim Spec As Spec

        iRtfcount = 0
        ReDim sRTFs(0)

        s2 = ""
        Spec = New Spec()
        Spec.setID(lRec)
        Spec.seteventID(lEventrec)
        lstart = 1

        overall = Len(raw)
        paramref = InStr(raw, "\par")
        If paramref > 0 Then
            rtfheader = sLeft(raw, paramref - 1)
        Else
            rtfheader = "{\rtf1\ansi\deff0{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\lang1033\f0\fs17 "
        End If
        ' In RTF, \{ and \} are escaped literal braces, so a field is text typed between braces in
        ' the document; the bare braces of RTF groups are not matched.
        mark = InStr(raw, "\{")
        If mark > 0 Then

            Do
                ' An opening \{ with no \} after it is passed over: nothing is copied and lstart
                ' stays put, so that text is carried into s2 along with the next field or the
                ' tail.
                mark1 = InStr(mark + 1, raw, "\}")

                If mark1 > 0 Then
                    overall = mark - 1
                    If Not inixt Then
                        s2 = s2 & Mid(raw, lstart, overall - lstart + 1)
                    End If
                    Dim sTxt As String, i As Integer
                    ' mark + 2 skips the two characters of \{, and the length stops just before
                    ' \}.
                    sTxt = Mid(raw, mark + 2, mark1 - mark - 2)
                    ' Mono's rich text box loses some closing "\}" or writes it as a bare "}", and the
                    ' field runs on into the next one: it ends at its ")" (and that "}"), and the
                    ' text after it is read on from there.
                    If InStr(sTxt, "\{") > 0 Then
                        i = InStr(sTxt, ")")
                        mark1 = mark + i
                        If Mid(sTxt, i + 1, 1) = "}" Then mark1 += 1
                        sTxt = Left(sTxt, i)
                    End If
                    ' strip the rtf control words from the field text
                    i = 1
                    ' Each control word is cut from its backslash through the space that ends it,
                    ' space included. Example: "\b name(12)" becomes "name(12)".
                    Do
                        i = InStr(i, sTxt, "\")
                        If i > 0 Then
                            spentry = InStr(i, sTxt, " ")
                            ' a control word that ends the field has no space after it
                            If spentry = 0 Then spentry = Len(sTxt)
                            sTxt = Left(sTxt, i - 1) & Right(sTxt, Len(sTxt) - spentry)
                        End If
                    Loop Until i = 0
                    If Left(sTxt, 10) = "Spec.table" Then
                        If sTxt = "Spec.table(999)" Then
                            ' save the part up to here 
                            iRtfcount += 1
                            ' The first segment already starts with raw's own header, because
                            ' copying began at position 1, so it only needs a closing brace. Later
                            ' segments start mid-document and get rtfheader joined in front.
                            If iRtfcount = 1 Then
                                ReDim Preserve sRTFs(iRtfcount)
                                sRTFs(iRtfcount) = s2 & "}"
                            Else
                                ReDim Preserve sRTFs(iRtfcount)
                                sRTFs(iRtfcount) = Join(rtfheader, s2) & "}"
                            End If
                            s2 = ""
                            iRtfcount += 1
                            ReDim Preserve sRTFs(iRtfcount)
                            sRTFs(iRtfcount) = "Page break"
                        Else
                            ' save the part up to here and save Spec.table(xxx)
                            iRtfcount += 1
                            If iRtfcount = 1 Then
                                ReDim Preserve sRTFs(iRtfcount)
                                sRTFs(iRtfcount) = s2 & "}"
                            Else
                                ReDim Preserve sRTFs(iRtfcount)
                                sRTFs(iRtfcount) = Join(rtfheader, s2) & "}"
                            End If
                            s2 = ""
                            iRtfcount += 1
                            ReDim Preserve sRTFs(iRtfcount)
                            sRTFs(iRtfcount) = sTxt
                        End If
                    Else
                        ' Example: "name(12)" gives inirec 5, and the text after "(" is "12)"; its
                        ' last character is dropped, Val gives 12, and the field is replaced by
                        ' Spec.sOput(12). Val stops at the first non-digit, so "name(x)" passes 0.
                        inirec = InStr(sTxt, "(")
                        If inirec > 0 Then
                            sTxt = Right(sTxt, Len(sTxt) - inirec)
                            lParam = Val(Left(sTxt, Len(sTxt) - 1))
                            s4 = Spec.sOput(lParam)
                            ' replace <cr> with commas
                            inirec = InStr(s4, vbCr)
                            Do While inirec > 9
                                s4 = Left(s4, inirec - 1) & ", " & Right(s4, Len(s4) - inirec)
                                inirec = InStr(s4, vbCr)
                            Loop
                        Else
                            s4 = sTxt
                        End If

                        s2 = Join(s2, s4)
                    End If
                    ' lstart moves past the two characters of \}, so the next copy starts just
                    ' after the field.
                    lstart = mark1 + 2
                End If
                overall = Len(raw)
                mark = InStr(mark + 1, raw, "\{")
            Loop Until mark = 0
        End If
        ' Adds the text after the last field, up to the end of raw.
        s2 = s2 & Mid(raw, lstart, overall - lstart + 1)


        ' now save the current s2
        If Not s2 = "" Then
            iRtfcount += 1
            ReDim Preserve sRTFs(iRtfcount)
            ' With no fields at all, s2 equals raw and is kept as it is, header included, as the
            ' only segment.
            If raw = s2 Then
                sRTFs(iRtfcount) = s2
            Else
                If iRtfcount = 1 Then
                    sRTFs(iRtfcount) = s2
                Else
                    sRTFs(iRtfcount) = Join(rtfheader, s2)
                End If
            End If
        End If

        SplitandMerge = s2
        Spec = Nothing
    End Function
    ''' <summary>
    ''' Joins two pieces of text, each plain or RTF; a piece counts as RTF when it contains
    ''' "{\rtf1". Mixed or plain pieces are simply concatenated. Two RTF pieces are merged: s2's
    ''' font table entries are added to s1's, and s2's body follows s1 with its font numbers
    ''' renumbered.
    ''' </summary>
    Public Function Join(ByVal s1 As String, ByVal s2 As String) As String
        Dim rtfheader1, rtfheader2 As String
        Dim l01, l02 As Long
        Dim m1, iMax1, iMax2, itemp As Integer
        Dim bfound As Boolean
        Dim n1, n2, n3 As Integer
        Dim dfontsize As Integer
        Dim lTemp, lTemp1 As Long
        Dim StoreArray() As String
        Dim adSTemp(), Stemp() As String
        Dim iPointers() As Integer

        ' ******************************************************************
        ' fix for joining an ordinary string with an rtf segment
        ' fix for joining two ordinary strings
        ' *************************************************************

        If InStr(s1, "{\rtf1") > 0 And InStr(s2, "{\rtf1") = 0 Then
            ' alter 7.1.23 - but cannot handle \t position codes which are used for bullet indentations, so bugger...
            Join = s1 & " " & s2
            Exit Function
        End If
        If InStr(s1, "{\rtf1") = 0 And InStr(s2, "{\rtf1") > 0 Then
            Join = s1 & "" & s2
            Exit Function
        End If
        If InStr(s1, "{\rtf1") = 0 And InStr(s2, "{\rtf1") = 0 Then
            ' alteration 7.1.17(3) to fix problems with doc entry approved with acknowledgements
            If sRight("    " & s1, 4) = "\tab" Then
                Join = s1 & " " & s2
            Else
                Join = s1 & s2
            End If
            Exit Function
        End If


        ' work out which has got the fontstable in it

        n1 = InStr(s1, "{\fonttbl")
        ' l01 is where s1's "{\fonttbl" starts. TableToArray reads its entries into adSTemp and
        ' returns the position of the brace closing the last entry.
        If n1 > 0 Then
            l01 = n1
            iMax1 = -1
            lTemp = TableToArray(s1, iMax1, adSTemp)
        End If
        n1 = InStr(s2, "{\fonttbl")
        If n1 > 0 Then
            l02 = n1
            iMax2 = -1
            lTemp1 = TableToArray(s2, iMax2, Stemp)
        End If


        ' okay, add <s2> strings onto <s1>...
        ReDim iPointers(iMax2)
        ' For each s2 font n1, iPointers(n1) becomes the number of the equal entry in s1's table,
        ' or a new number when the entry is appended. Example: s1 has only font A as 0 and s2 only
        ' font B as 0; B is not found, so it is appended as 1 and iPointers(0) = 1.
        For n1 = 0 To iMax2
            bfound = False
            For n2 = 0 To iMax1
                If adSTemp(n2) = Stemp(n1) Then
                    bfound = True
                    Exit For
                End If
            Next
            If bfound Then
                ' record the pointer
                iPointers(n1) = n2
            Else
                ' add it to adSTemp()
                iMax1 = iMax1 + 1
                ReDim Preserve adSTemp(iMax1)
                adSTemp(iMax1) = Stemp(n1)
                iPointers(n1) = iMax1
            End If
        Next
        ' now we need to add table at l01 to go to iMax1
        Dim sDummy As String
        sDummy = "\fonttbl"
        For n1 = 0 To iMax1
            ' Rebuilds the table as {\fN\entry} with N counting up from 0, putting back the "\"
            ' that TableToArray skipped; Left(s1, l01) keeps the opening "{" before the new
            ' \fonttbl.
            sDummy = sDummy & "{\f" & n1 & "\" & adSTemp(n1) & "}"
        Next
        s1 = Left(s1, l01) & sDummy & Right(s1, Len(s1) - lTemp)
        ' and now remove the <s2> fonttable prior to adding to s1
        s2 = Right(s2, Len(s2) - lTemp1 - 1)
        ' pluck out the documents entered by user font configs
        n1 = InStr(s2, "{\colortbl")
        ' s2's colour table group is cut out, from "{\colortbl" to the first "}" after it.
        If n1 > 0 Then
            n2 = InStr(n1 + 1, s2, "}")
            If n2 > 0 Then
                s2 = Left(s2, n1 - 1) & Right(s2, Len(s2) - n2)
            End If
        End If

        ' Everything from s2's last "}" onward is dropped before it is appended.
        n3 = InStrRev(s2, "}")
        If n3 > 0 Then
            s2 = Left(s2, n3 - 1)
        End If
        ' if any references exist to fontname numbers, replace in s2 with revised
        ' fonts number
        For n1 = iMax2 To 0 Step -1
            s2 = Replace(s2, "\f" & n1, "\f" & iPointers(n1))
        Next

        Join = s1 & s2
    End Function

    ''' <summary>
    ''' Reads font table entries from Src recursively. Each call looks for "\f" followed by n + 1,
    ''' stores the entry text in Arr(n + 1) and recurses with the larger n, stopping at the first
    ''' missing number. Example: "{\fonttbl{\f0\fnil A;}{\f1\fnil B;}}" with n = -1 ends with n = 1
    ''' and Arr holding "fnil A;" and "fnil B;". It returns g, the position of the "}" closing the
    ''' last entry; f and g are Static, so every level returns the same g.
    ''' </summary>
    Public Function TableToArray(ByVal Src As String, ByRef n As Integer, ByRef Arr() As String) As Long
        Static f As Integer
        Static g As Integer
        f = InStr(Src, "\f" & CStr(n + 1))
        If f > 0 Then
            n = n + 1
            ReDim Preserve Arr(n)
            ' f points at the backslash of \fN; adding the length of "{\fN" passes \fN and the
            ' next backslash, so the entry starts at the name of its first control word.
            f = f + Len("{\f" & CStr(n))
            g = InStr(f + 1, Src, "}")
            Arr(n) = Mid(Src, f, g - f)
            f = TableToArray(Src, n, Arr)
        End If
        TableToArray = g
    End Function

    ''' <summary>
    ''' Maps a column code to a field name. Codes below 300 index sEventfields at code - 100, 301 to
    ''' 499 index sStudentfields at code - 300, and 501 to 799 index sStafffields at code - 500.
    ''' Example: 105 gives "Location" and 310 gives "Ethnicity". 300 and 500 fall in no range and
    ''' give "", and a code below 100 gives a negative index and an IndexOutOfRangeException.
    ''' </summary>
    Public Function getfield(ByVal lcol As Long) As String
        Dim sRows As String
        sRows = ""
        If lcol < 300 Then
            sRows = sEventfields(lcol - 100)
        ElseIf lcol > 300 And lcol < 500 Then
            sRows = sStudentfields(lcol - 300)
        ElseIf lcol > 500 And lcol < 800 Then
            sRows = sStafffields(lcol - 500)
        ElseIf lcol > 500 And lcol < 800 Then
            sRows = sOrgfields(lcol - 800)
        End If
        getfield = sRows
    End Function

    ''' <summary>
    ''' Returns the weekday from the fixed English list, a space, then the date formatted "dd MMM
    ''' yyyy", whose month abbreviation follows the current culture. DatePart with Sunday as first
    ''' day numbers days 1 (Sunday) to 7, and the numbers are compared as strings because sDay is a
    ''' String.
    ''' </summary>
    Public Function Theday(ByVal cDatein As Date) As String
        Dim sDay, mDay As String
        sDay = DatePart(DateInterval.Weekday, cDatein, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

        Select Case sDay
            Case "1"
                sDay = "Sun"
            Case "2"
                sDay = "Mon"
            Case "3"
                sDay = "Tue"
            Case "4"
                sDay = "Wed"
            Case "5"
                sDay = "Thu"
            Case "6"
                sDay = "Fri"
            Case "7"
                sDay = "Sat"
        End Select
        mDay = sDay & " " & Format(cDatein, "dd MMM yyyy")
        Theday = mDay
    End Function
    ''' <summary>
    ''' Labels the day iWhich days after cDatein: 0 is "Mon", up to 5 "Sat", and any other value
    ''' "Sun". The name comes from iWhich, not from the date, so the labels match only when cDatein
    ''' is a Monday.
    ''' </summary>
    Public Function Theday1(ByVal cDatein As Date, ByVal iWhich As Integer) As String
        Dim cDay As Date
        Dim sDay As String
        sDay = ""
        Select Case iWhich
            Case 0
                sDay = "Mon"
            Case 1
                sDay = "Tue"
            Case 2
                sDay = "Wed"
            Case 3
                sDay = "Thu"
            Case 4
                sDay = "Fri"
            Case 5
                sDay = "Sat"
            Case Else
                sDay = "Sun"

        End Select
        cDay = DateAdd("d", iWhich, cDatein)
        Theday1 = sDay & " " & Format(cDay, "dd MMM")
    End Function

    ''' <summary>
    ''' Returns the full English month name and the four-digit year; the FirstDayOfWeek and
    ''' FirstWeekOfYear arguments have no effect on a month.
    ''' </summary>
    Public Function TheMonth(ByVal cDatein As Date) As String
        Dim sDay, mDay As String
        sDay = DatePart(DateInterval.Month, cDatein, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

        Select Case sDay
            Case "1"
                sDay = "January"
            Case "2"
                sDay = "February"
            Case "3"
                sDay = "March"
            Case "4"
                sDay = "April"
            Case "5"
                sDay = "May"
            Case "6"
                sDay = "June"
            Case "7"
                sDay = "July"
            Case "8"
                sDay = "August"
            Case "9"
                sDay = "September"
            Case "10"
                sDay = "October"
            Case "11"
                sDay = "November"
            Case "12"
                sDay = "December"
        End Select
        mDay = sDay & " " & Format(cDatein, "yyyy")
        TheMonth = mDay
    End Function
    ''' <summary>
    ''' Deletes rows of Students, Documents, Events and Staff whose key text column is Null or
    ''' empty. In Jet, '' &amp; [column] turns Null into '', so one comparison catches both cases.
    ''' There is no Try, so a missing table or a locked file raises out to test_structure.
    ''' </summary>
    Private Sub remove_null_entries()
        ' a bug created null entries in database - get rid of these
        ' remove null entries in tables
        Dim Command As OleDbCommand
        Dim myConnection As OleDbConnection
        Dim sSQL As String
        Dim Rows As Integer

        myConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";")

        myConnection.Open()
        sSQL = "Delete * from [Students] where '' & [Family name] = ''"
        Command = New OleDbCommand(sSQL, myConnection)
        Rows = Command.ExecuteNonQuery()
        Command.Dispose()

        sSQL2 = "Delete * from [Documents] where '' & [Title] = ''"
        Command = New OleDbCommand(sSQL2, myConnection)
        Rows = Command.ExecuteNonQuery()
        Command.Dispose()

        sSQL2 = "Delete * from [Events] where '' & [Title] = ''"
        Command = New OleDbCommand(sSQL2, myConnection)
        Rows = Command.ExecuteNonQuery()
        Command.Dispose()

        sSQL2 = "Delete * from [Staff] where '' & [Family name] = ''"
        Command = New OleDbCommand(sSQL2, myConnection)
        Rows = Command.ExecuteNonQuery()
        Command.Dispose()


        myConnection.Close()
        myConnection.Dispose()

    End Sub

    ''' <summary>
    ''' Makes a new year database at sFile from the schema that ships with the program (schema.sql).
    ''' </summary>
    Public Sub create_database(ByVal sFile As String)
        Dim sStatement As String
        Dim Command As OleDbCommand
        Dim myConnection As OleDbConnection
        Dim reader As New IO.StreamReader(Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("solvelix.schema.sql"))

        ' File.Create makes, or empties, the file before Jet opens it. Backslashes become forward
        ' slashes for this file call only; the connection string keeps sFile as given.
        IO.File.Create(Replace(sFile, "\", "/")).Close()
        myConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sFile & ";")
        myConnection.Open()
        ' The schema text is split at every ";", so no statement in it may contain a semicolon
        ' inside a literal. Each piece runs as its own command, in file order.
        For Each sStatement In Split(reader.ReadToEnd, ";")
            Command = New OleDbCommand(sStatement, myConnection)
            Command.ExecuteNonQuery()
            Command.Dispose()
        Next
        reader.Close()
        myConnection.Close()
        myConnection.Dispose()

    End Sub

End Module

' Saves one event held in the shared sEDetails array to the [Events] table, as an INSERT when
' lRecid is -999 and otherwise as an UPDATE of the row whose [ID] is sEDetails(0). The caller's
' comma-separated list of bracketed column names (sFieldsin) decides which columns are written,
' and each name is matched to a fixed sEDetails slot. On insert an empty list is built from every
' non-blank slot from 1 to 71. Both branches build SQL with unnamed ? markers and then add
' parameters in the same order, so the text and the values stay aligned. After an insert, a second
' WDABase instance looks up the new row's ID by Title and Startdate and writes it back to lRecid
' and sEDetails(0).
Partial Public Class WDABase
    Implements IDisposable

    ''' <summary>
    ''' lRecid is ByRef so that a successful insert can hand the new ID back; -999 is the only value
    ''' that selects the insert path, and any other value updates using sEDetails(0) rather than
    ''' lRecid. sFieldsin must hold names exactly as written in the Case labels, brackets, spaces
    ''' and letter case included, separated by commas with no spaces around them.
    ''' </summary>
    Public Sub save_event(ByRef lRecid As Long, ByVal sFieldsin As String)
        ' Remembered so that the ID lookup after execution runs only for inserts.
        Dim bInsert As Boolean
        Dim commaposition As Integer
        ' Holds the whole field list briefly on insert, then each single field name as the lists
        ' are split.
        Dim selectedfield As String = ""
        Dim i As Integer
        Dim WDAEventsBase As WDABase
        Dim ldt As DataTable
        Dim p As String
        Dim sSQLstring As String

        Dim sSQLcommand As String

        Dim sSQLstringend As String

        ' The -999 sentinel selects the insert branch; every other ID goes to the UPDATE branch
        ' below.
        If lRecid = -999 Then
            bInsert = True
            ' An empty list on insert means "save everything that has a value", so a column is
            ' listed only when its slot is not blank after trimming.
            If sFieldsin = "" Then
                ' Title alone has no leading comma. When Title is blank but later slots are
                ' filled, the list starts with a comma, which is removed below.
                If Trim("" & sEDetails(1)) <> "" Then sFieldsin += "[Title]"
                If Trim("" & sEDetails(2)) <> "" Then sFieldsin += ",[Category]"
                If Trim("" & sEDetails(3)) <> "" Then sFieldsin += ",[Type]"
                If Trim("" & sEDetails(4)) <> "" Then sFieldsin += ",[TIC]"
                If Trim("" & sEDetails(5)) <> "" Then sFieldsin += ",[Location]"
                If Trim("" & sEDetails(6)) <> "" Then sFieldsin += ",[Term]"
                If Trim("" & sEDetails(7)) <> "" Then sFieldsin += ",[Startdate]"
                If Trim("" & sEDetails(8)) <> "" Then sFieldsin += ",[Starttime]"
                If Trim("" & sEDetails(9)) <> "" Then sFieldsin += ",[Enddate]"
                If Trim("" & sEDetails(10)) <> "" Then sFieldsin += ",[Endtime]"
                If Trim("" & sEDetails(11)) <> "" Then sFieldsin += ",[Rams_people]"
                If Trim("" & sEDetails(12)) <> "" Then sFieldsin += ",[Adults]"
                If Trim("" & sEDetails(13)) <> "" Then sFieldsin += ",[Cost]"
                If Trim("" & sEDetails(14)) <> "" Then sFieldsin += ",[Financial]"
                If Trim("" & sEDetails(15)) <> "" Then sFieldsin += ",[Transport]"
                If Trim("" & sEDetails(16)) <> "" Then sFieldsin += ",[Accommodation]"
                If Trim("" & sEDetails(17)) <> "" Then sFieldsin += ",[SAPS]"
                If Trim("" & sEDetails(18)) <> "" Then sFieldsin += ",[Curriculum Areas]"
                If Trim("" & sEDetails(19)) <> "" Then sFieldsin += ",[Documents]"
                If Trim("" & sEDetails(20)) <> "" Then sFieldsin += ",[Goals]"
                If Trim("" & sEDetails(21)) <> "" Then sFieldsin += ",[Strengths]"
                If Trim("" & sEDetails(22)) <> "" Then sFieldsin += ",[Roles]"
                If Trim("" & sEDetails(23)) <> "" Then sFieldsin += ",[Senior]"
                If Trim("" & sEDetails(24)) <> "" Then sFieldsin += ",[Incidents]"
                If Trim("" & sEDetails(25)) <> "" Then sFieldsin += ",[Event Planner]"
                If Trim("" & sEDetails(26)) <> "" Then sFieldsin += ",[SOLVELIX]"
                If Trim("" & sEDetails(27)) <> "" Then sFieldsin += ",[Previsit]"
                If Trim("" & sEDetails(28)) <> "" Then sFieldsin += ",[Age range]"
                If Trim("" & sEDetails(29)) <> "" Then sFieldsin += ",[Maxboys]"
                If Trim("" & sEDetails(30)) <> "" Then sFieldsin += ",[Maxgirls]"
                If Trim("" & sEDetails(31)) <> "" Then sFieldsin += ",[Adult-student]"
                If Trim("" & sEDetails(32)) <> "" Then sFieldsin += ",[Leader-participant]"
                If Trim("" & sEDetails(33)) <> "" Then sFieldsin += ",[Programme]"
                If Trim("" & sEDetails(34)) <> "" Then sFieldsin += ",[Transport items]"
                If Trim("" & sEDetails(35)) <> "" Then sFieldsin += ",[Accommodation items]"
                If Trim("" & sEDetails(36)) <> "" Then sFieldsin += ",[Time Period]"
                If Trim("" & sEDetails(37)) <> "" Then sFieldsin += ",[Contractor1]"
                If Trim("" & sEDetails(38)) <> "" Then sFieldsin += ",[Staffing]"
                If Trim("" & sEDetails(39)) <> "" Then sFieldsin += ",[Principal Approval]"
                If Trim("" & sEDetails(40)) <> "" Then sFieldsin += ",[Week]"
                If Trim("" & sEDetails(41)) <> "" Then sFieldsin += ",[Maxkids]"
                If Trim("" & sEDetails(42)) <> "" Then sFieldsin += ",[School contact]"
                If Trim("" & sEDetails(43)) <> "" Then sFieldsin += ",[Purpose]"
                If Trim("" & sEDetails(44)) <> "" Then sFieldsin += ",[Hazards]"
                If Trim("" & sEDetails(45)) <> "" Then sFieldsin += ",[Contractor2]"
                If Trim("" & sEDetails(46)) <> "" Then sFieldsin += ",[Staff]"
                If Trim("" & sEDetails(47)) <> "" Then sFieldsin += ",[Knowledge]"
                If Trim("" & sEDetails(48)) <> "" Then sFieldsin += ",[Teachers]"
                If Trim("" & sEDetails(49)) <> "" Then sFieldsin += ",[Kids]"
                If Trim("" & sEDetails(50)) <> "" Then sFieldsin += ",[Volunteers]"
                If Trim("" & sEDetails(51)) <> "" Then sFieldsin += ",[Nights]"
                If Trim("" & sEDetails(52)) <> "" Then sFieldsin += ",[Tused]"
                If Trim("" & sEDetails(53)) <> "" Then sFieldsin += ",[Distance]"
                If Trim("" & sEDetails(54)) <> "" Then sFieldsin += ",[Costs]"
                If Trim("" & sEDetails(55)) <> "" Then sFieldsin += ",[Outcomes]"
                If Trim("" & sEDetails(56)) <> "" Then sFieldsin += ",[Items]"
                If Trim("" & sEDetails(57)) <> "" Then sFieldsin += ",[RAMS_Equipment]"
                If Trim("" & sEDetails(58)) <> "" Then sFieldsin += ",[RAMS_Environment]"
                If Trim("" & sEDetails(59)) <> "" Then sFieldsin += ",[RAMS_Transport]"
                If Trim("" & sEDetails(60)) <> "" Then sFieldsin += ",[Risks]"
                If Trim("" & sEDetails(61)) <> "" Then sFieldsin += ",[Criticals]"
                If Trim("" & sEDetails(62)) <> "" Then sFieldsin += ",[Docs1]"
                If Trim("" & sEDetails(63)) <> "" Then sFieldsin += ",[Docs2]"
                If Trim("" & sEDetails(64)) <> "" Then sFieldsin += ",[Competencies]"
                If Trim("" & sEDetails(65)) <> "" Then sFieldsin += ",[Attributes]"
                If Trim("" & sEDetails(66)) <> "" Then sFieldsin += ",[Hours]"
                If Trim("" & sEDetails(67)) <> "" Then sFieldsin += ",[Group]"
                If Trim("" & sEDetails(68)) <> "" Then sFieldsin += ",[Visidocs]"
                If Trim("" & sEDetails(69)) <> "" Then sFieldsin += ",[Userdocs]"
                If Trim("" & sEDetails(70)) <> "" Then sFieldsin += ",[Signposts]"
                If Trim("" & sEDetails(71)) <> "" Then sFieldsin += ",[Timing]"
                ' Example: sEDetails(1) blank and sEDetails(2) = "Trip" gives ",[Category]", which
                ' becomes "[Category]".
                If sLeft(sFieldsin, 1) = "," Then sFieldsin = sRight(sFieldsin, Len(sFieldsin) - 1)
            End If
            ' p is a working copy that the placeholder loop uses up, while sFieldsin stays whole
            ' for the parameter loop further down.
            selectedfield = sFieldsin

            p = selectedfield
            ' A blank Title only shows a message; the insert still goes ahead, and the lookup
            ' afterwards then searches for a blank Title.
            If "" & sEDetails(1) = "" Then
                MsgBox("Woops - null event")
            End If

            sSQLstringend = "("
            sSQLstring = ""
            'sSQLstring is all the parameters to appear in the (), 
            'sSQLstringend is the parameters followed by ?, or ?)

            commaposition = InStr(p, ",")

            ' Each comma yields one column name and one "?," marker, so the number of markers
            ' always equals the number of names. Example: "[Title],[Term],[Week]" goes round
            ' twice, leaving p = "[Week]" and sSQLstringend = "(?,?,".
            Do While commaposition > 0
                sSQLstringend += "?,"
                sSQLstring += sLeft(p, commaposition - 1) & ","
                p = sRight(p, Len(p) - commaposition)
                commaposition = InStr(p, ",")
            Loop

            sSQLstringend += "?)"    ' sSQLstringend is built up during sSQLstring

            ' The last name has no comma after it, so the loop leaves it in p and it is added
            ' here.
            sSQLstring += p

            ' With the example above this gives INSERT INTO [Events] ([Title],[Term],[Week])
            ' VALUES (?,?,?).
            SQL = "INSERT INTO [Events] (" + sSQLstring + ") VALUES " + sSQLstringend


            ' SQL is set before this call and parameters are added only after it; the UPDATE
            ' branch and the ID lookup below keep the same order.
            InitialiseCommand()

            ' A trailing comma is appended so the last name is ended by a comma like all the
            ' others, and one loop form handles every field.
            i = 0 : sFieldsin += ","
            commaposition = InStr(sFieldsin, ",")

            ' Parameters are added in the same left-to-right order in which the columns appear in
            ' the SQL, because ? markers are matched by position, not by the name given to
            ' AddWithValue. A name that matches no Case adds a marker but no parameter, so the two
            ' counts would then differ.
            Do While commaposition > 0
                selectedfield = sLeft(sFieldsin, commaposition - 1)
                sFieldsin = sRight(sFieldsin, Len(sFieldsin) - commaposition)

                ' The Case order does not matter; the order of the values follows sFieldsin. The
                ' second argument to choppit differs for each column (60, 50, 30, 40, 10, 15).
                Select Case selectedfield
                    Case "[Title]"
                        Command.Parameters.AddWithValue(selectedfield, choppit("" & sEDetails(1), 60))
                    Case "[Category]"
                        Command.Parameters.AddWithValue(selectedfield, choppit("" & sEDetails(2), 50))
                    Case "[Type]"
                        Command.Parameters.AddWithValue(selectedfield, choppit("" & sEDetails(3), 30))
                    Case "[TIC]"
                        Command.Parameters.AddWithValue(selectedfield, choppit("" & sEDetails(4), 40))
                    Case "[Location]"
                        Command.Parameters.AddWithValue(selectedfield, choppit("" & sEDetails(5), 60))
                    Case "[Term]"
                        Command.Parameters.AddWithValue(selectedfield, choppit("" & sEDetails(6), 10))
                    Case "[Startdate]"
                        Command.Parameters.AddWithValue(selectedfield, choppit("" & sEDetails(7), 10))
                    Case "[Starttime]"
                        Command.Parameters.AddWithValue(selectedfield, choppit("" & sEDetails(8), 10))
                    Case "[Enddate]"
                        Command.Parameters.AddWithValue(selectedfield, choppit("" & sEDetails(9), 10))
                    ' Timing reads slot 71, the last slot, even though this Case sits among the
                    ' early fields.
                    Case "[Timing]"
                        Command.Parameters.AddWithValue(selectedfield, choppit("" & sEDetails(71), 30))
                    Case "[Endtime]"
                        Command.Parameters.AddWithValue(selectedfield, choppit("" & sEDetails(10), 10))
                    Case "[Rams_people]"
                        ' These text columns are passed as strings with no length argument, unlike
                        ' the choppit columns above.
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(11))
                    Case "[Adults]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(12))
                    Case "[Cost]"
                        ' Val turns the text into a Double, reading leading digits only. For
                        ' example "12.50" gives 12.5, "12abc" gives 12, and "" or "abc" gives 0.
                        Command.Parameters.AddWithValue(selectedfield, Val("" & sEDetails(13)))
                    Case "[Financial]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(14))
                    Case "[Transport]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(15))
                    Case "[Accommodation]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(16))
                    Case "[SAPS]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(17))
                    Case "[Curriculum Areas]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(18))
                    Case "[Documents]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(19))
                    Case "[Goals]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(20))
                    Case "[Strengths]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(21))
                    Case "[Roles]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(22))
                    Case "[Senior]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(23))
                    Case "[Incidents]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(24))
                    Case "[Event Planner]"
                        ' Here the number from Val is turned back into a string, so a blank slot
                        ' is stored as "0" and " 1" as "1". Principal Approval does the same.
                        Command.Parameters.AddWithValue(selectedfield, "" & Val(sEDetails(25)))
                    Case "[SOLVELIX]"
                        Command.Parameters.AddWithValue(selectedfield, "" & Val(sEDetails(26)))
                    Case "[Previsit]"
                        Command.Parameters.AddWithValue(selectedfield, "" & Val(sEDetails(27)))
                    Case "[Age range]"
                        Command.Parameters.AddWithValue(selectedfield, choppit("" & sEDetails(28), 15))
                    Case "[Maxboys]"
                        ' The four limit and ratio columns are passed as numbers, each defaulting
                        ' to 0 when the slot is blank or not numeric.
                        Command.Parameters.AddWithValue(selectedfield, Val("" & sEDetails(29)))
                    Case "[Maxgirls]"
                        Command.Parameters.AddWithValue(selectedfield, Val("" & sEDetails(30)))
                    Case "[Adult-student]"
                        Command.Parameters.AddWithValue(selectedfield, Val("" & sEDetails(31)))
                    Case "[Leader-participant]"
                        Command.Parameters.AddWithValue(selectedfield, Val("" & sEDetails(32)))
                    Case "[Programme]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(33))
                    Case "[Transport items]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(34))
                    Case "[Accommodation items]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(35))
                    Case "[Time Period]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(36))
                    Case "[Contractor1]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(37))
                    Case "[Staffing]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(38))
                    Case "[Principal Approval]"
                        Command.Parameters.AddWithValue(selectedfield, "" & Val(sEDetails(39)))
                    Case "[Week]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(40))
                    Case "[Maxkids]"
                        ' Maxkids is passed as raw text, unlike Maxboys and Maxgirls.
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(41))
                    Case "[School contact]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(42))
                    Case "[Purpose]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(43))
                    Case "[Hazards]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(44))
                    Case "[Contractor2]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(45))
                    Case "[Staff]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(46))
                    Case "[Knowledge]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(47))
                    Case "[Teachers]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(48))
                    Case "[Kids]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(49))
                    Case "[Volunteers]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(50))
                    Case "[Nights]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(51))
                    Case "[Tused]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(52))
                    Case "[Distance]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(53))
                    Case "[Costs]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(54))
                    Case "[Outcomes]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(55))
                    Case "[Items]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(56))
                    Case "[RAMS_Equipment]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(57))
                    Case "[RAMS_Environment]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(58))
                    Case "[RAMS_Transport]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(59))
                    Case "[Risks]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(60))
                    Case "[Criticals]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(61))
                    Case "[Docs1]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(62))
                    Case "[Docs2]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(63))
                    Case "[Competencies]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(64))
                    Case "[Attributes]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(65))
                    Case "[Hours]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(66))
                    Case "[Group]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(67))
                    Case "[Visidocs]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(68))
                    Case "[Userdocs]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(69))
                    Case "[Signposts]"
                        Command.Parameters.AddWithValue(selectedfield, "" & sEDetails(70))
                End Select
                commaposition = InStr(sFieldsin, ",")
            Loop
        Else
            ' Collects the values in the same order as their "col = ?" pieces, so the loop after
            ' the SQL is built can bind them by position.
            Dim updateValues As New List(Of String)
            sSQLcommand = ""
            sSQLstring = ""

            bInsert = False

            ' The same trailing-comma step as on insert, so the final name is split out too. No
            ' empty-list default applies here: the caller must name at least one known field, or
            ' the SET clause is empty.
            sFieldsin += ","
            commaposition = InStr(sFieldsin, ",")
            Do While commaposition > 0
                selectedfield = sLeft(sFieldsin, commaposition - 1)
                sFieldsin = sRight(sFieldsin, Len(sFieldsin) - commaposition)

                Select Case selectedfield
                    Case "[Title]"
                        ' Each recognised name adds "name = ?," to the SET text and one value to
                        ' updateValues, so the two grow together.
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(1))
                    Case "[Category]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(2))
                    Case "[Type]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(3))
                    Case "[TIC]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(4))
                    Case "[Location]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(5))
                    Case "[Term]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(6))
                    Case "[Startdate]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(7))
                    Case "[Starttime]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(8))
                    Case "[Enddate]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(9))
                    Case "[Timing]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(71))
                    Case "[Endtime]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(10))
                    Case "[Rams_people]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(11))
                    Case "[Adults]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(12))
                    Case "[Cost]"
                        sSQLcommand += selectedfield & " = ?,"
                        ' On update every value is stored as a string. Cost, Event Planner,
                        ' SOLVELIX, Previsit, Maxboys and similar columns skip the Val conversion
                        ' that the insert applies, and the choppit columns skip choppit.
                        updateValues.Add("" & sEDetails(13))
                    Case "[Financial]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(14))
                    Case "[Transport]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(15))
                    Case "[Accommodation]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(16))
                    Case "[SAPS]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(17))
                    Case "[Curriculum Areas]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(18))
                    Case "[Documents]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(19))
                    Case "[Goals]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(20))
                    Case "[Strengths]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(21))
                    Case "[Roles]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(22))
                    Case "[Senior]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(23))
                    Case "[Incidents]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(24))
                    Case "[Event Planner]"
                        sSQLcommand += selectedfield & " = ?,"
                        ' On insert this column goes through Val, so " 1" is saved as "1", but on
                        ' update the raw text " 1" is sent.
                        updateValues.Add("" & sEDetails(25))
                    Case "[SOLVELIX]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(26))
                    Case "[Previsit]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(27))
                    Case "[Age range]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(28))
                    Case "[Maxboys]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(29))
                    Case "[Maxgirls]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(30))
                    Case "[Adult-student]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(31))
                    Case "[Leader-participant]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(32))
                    Case "[Programme]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(33))
                    Case "[Transport items]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(34))
                    Case "[Accommodation items]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(35))
                    Case "[Time Period]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(36))
                    Case "[Contractor1]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(37))
                    Case "[Staffing]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(38))
                    Case "[Principal Approval]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(39))
                    Case "[Week]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(40))
                    Case "[Maxkids]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(41))
                    Case "[School contact]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(42))
                    Case "[Purpose]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(43))
                    Case "[Hazards]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(44))
                    Case "[Contractor2]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(45))
                    Case "[Staff]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(46))
                    Case "[Knowledge]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(47))
                    Case "[Teachers]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(48))
                    Case "[Kids]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(49))
                    Case "[Volunteers]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(50))
                    Case "[Nights]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(51))
                    Case "[Tused]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(52))
                    Case "[Distance]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(53))
                    Case "[Costs]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(54))
                    Case "[Outcomes]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(55))
                    Case "[Items]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(56))
                    Case "[RAMS_Equipment]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(57))
                    Case "[RAMS_Environment]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(58))
                    Case "[RAMS_Transport]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(59))
                    Case "[Risks]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(60))
                    Case "[Criticals]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(61))
                    Case "[Docs1]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(62))
                    Case "[Docs2]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(63))
                    Case "[Competencies]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(64))
                    Case "[Attributes]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(65))
                    Case "[Hours]"
                        sSQLcommand += selectedfield & " = ?,"
                        ' Padding to 4 characters and then taking 4 cuts long input and keeps
                        ' short input whole after Trim. "12345" becomes "1234", while "2" becomes
                        ' "2   " and then "2".
                        updateValues.Add(Trim(sLeft(sEDetails(66) & "    ", 4)))
                    Case "[Group]"
                        sSQLcommand += selectedfield & " = ?,"
                        ' Same pad, cut and trim with a width of 20; Visidocs below uses 50.
                        updateValues.Add(Trim(sLeft(sEDetails(67) & Space(20), 20)))
                    Case "[Visidocs]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add(Trim(sLeft(sEDetails(68) & Space(50), 50)))
                    Case "[Userdocs]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(69))
                    Case "[Signposts]"
                        sSQLcommand += selectedfield & " = ?,"
                        updateValues.Add("" & sEDetails(70))
                End Select
                commaposition = InStr(sFieldsin, ",")
            Loop
            ' Removes the comma left by the last "= ?," so the SET list ends cleanly before WHERE.
            If sRight(sSQLcommand, 1) = "," Then sSQLcommand = sLeft(sSQLcommand, Len(sSQLcommand) - 1)
            ' For example "[Title],[Week]" gives UPDATE [Events] SET [Title] = ?,[Week] = ? WHERE
            ' [ID] = ?.
            SQL = "UPDATE [Events] SET " & sSQLcommand & " WHERE [ID] = ?"

            InitialiseCommand()
            For Each updateValue As String In updateValues
                ' Every parameter gets the same name "?"; only the order in which they are added
                ' ties each one to its marker.
                Command.Parameters.AddWithValue("?", updateValue)
            Next
            ' The ID must be added last because its marker is the last in the statement. It comes
            ' from sEDetails(0) through Val, so a blank or non-numeric slot becomes 0.
            Command.Parameters.AddWithValue("[ID]", Val("" & sEDetails(0)))
        End If

        ' The connection is opened only after the command is fully built. Finally closes it even
        ' when ExecuteNonQuery throws, and the exception then reaches the caller with lRecid
        ' unchanged.
        OpenConnection()
        Try
            ' i receives the count of affected rows but is not read afterwards.
            i = Command.ExecuteNonQuery
        Finally
            CloseConnection()
        End Try


        ' The new ID is not returned by the INSERT, so it is found by querying for the row just
        ' written.
        If bInsert Then

            ' A separate instance is used so that this lookup's SQL and command do not replace
            ' this instance's Command or SQL.
            WDAEventsBase = New WDABase
            WDAEventsBase.OpenConnection()
            ' Title and Startdate go through the same choppit calls as the insert so that they
            ' compare equal to what was stored. They are placed in the text as literals through
            ' twinapostrophes, not as ? parameters. Joining '' to each column lets a Null column
            ' compare as an empty string.
            WDAEventsBase.SQL = "Select [ID] from [Events] where '' & [Title] = '" & twinapostrophes(choppit("" & sEDetails(1), 60)) & "' and '' & [Startdate] = '" & twinapostrophes(choppit("" & sEDetails(7), 10)) & "' order by [ID] desc"
            WDAEventsBase.InitialiseCommand()
            WDAEventsBase.InitialiseDataAdapter()
            ldt = New DataTable
            ' The lookup opens its own connection before filling, and it is closed and disposed
            ' below.
            WDAEventsBase.FillDataTable(ldt)
            ' If no row matches, lRecid stays -999 and sEDetails(0) is unchanged. If several
            ' events share the same Title and Startdate, the row with the highest ID is taken.
            If ldt.Rows.Count > 0 Then
                ' Row 0 is the highest matching ID because of the descending order; Val converts
                ' the cell before it is stored in the Long.
                lRecid = Val(ldt.Rows(0).Item(0))
                sEDetails(0) = lRecid.ToString
            End If
            ' Close and Dispose run only if the fill succeeds; an exception in the lookup skips
            ' them and reaches the caller after the insert has already been committed.
            WDAEventsBase.CloseConnection()
            WDAEventsBase.Dispose()
        End If
    End Sub

End Class

' Saves one student's details from the shared sDetails array into the Students table, using the
' class's SQL property, Command and connection calls. An lRecid of -999 means a new record. In
' that case the comma-separated column list becomes both the INSERT column clause and a matching
' row of ? placeholders, and one parameter is added per recognised column. Any other lRecid
' updates the rows whose SMS Number equals sDetails(4). In an update, text values are queued and
' bound in order, while yes/no columns are written into the SQL as a literal 1 or 0. After an
' insert, the new ID is read back by SMS Number through a second WDABase instance and returned in
' lRecid and sDetails(0).
Option Strict Off
Option Explicit On 
Imports FlexCell
Imports System.Data.OleDb

Partial Public Class WDABase
    Implements IDisposable

#Region " Student Routines "

    ''' <summary>
    ''' lRecid is ByRef so an insert can hand the new ID back to the caller. sFieldsin is a
    ''' comma-separated list of bracketed column names, such as "[Family name],[NSID],[Class]", and
    ''' each name is matched exactly against the Case labels below. Values always come from
    ''' sDetails, never from sFieldsin. The index for each column is fixed by the Case it hits, for
    ''' example [Family name] is sDetails(1) and [CG1Relationship] is sDetails(75). The update
    ''' branch recognises some columns the insert branch does not, such as [CGComments], [Sensitive]
    ''' and [Goals].
    ''' </summary>
    Public Sub save_student(ByRef lRecid As Long, ByVal sFieldsin As String)

        Dim bAddFlag As Boolean
        Dim a As Integer, c As Integer, iret As Integer, i As Integer
        Dim sj As String, sFields As String, sUpdates As String, swork As String, sf As String
        Dim dt As DataTable, vKids As WDABase
        Dim lParams As List(Of String)

        ' -999 is the sentinel for "not yet in the table". Every other value, including 0, takes
        ' the UPDATE path, and in that path the value is not used to locate the row.
        If lRecid = -999 Then
            bAddFlag = True

            ' The list is split from a working copy here, so sFieldsin is still whole for the
            ' second pass that binds the values.
            swork = sFieldsin
            sf = "("
            sFields = ""
            ' Each comma found moves one column name into sFields and adds one "?," to sf. sLeft
            ' and sRight are used here to take that many characters from the left or right end.
            ' For "[Family name],[NSID],[Class]" the loop runs twice, giving sf "(?,?," and
            ' sFields "[Family name],[NSID],".
            a = InStr(swork, ",")
            Do While a > 0
                sf = sf & "?,"
                sFields = sFields & sLeft(swork, a - 1) & ","
                swork = sRight(swork, Len(swork) - a)
                a = InStr(swork, ",")
            Loop

            ' The last name has no trailing comma, so it and its placeholder are added after the
            ' loop. This gives exactly one ? per listed name, so the example ends as "(?,?,?)". An
            ' empty list still produces "()" for the columns and "(?)" for the values.
            sf = sf & "?)"
            sFields = sFields & swork
            ' SQL is assigned before InitialiseCommand on every path in this routine, and
            ' parameters are only added after that call.
            SQL = "INSERT INTO [Students] (" & sFields & ") VALUES " & sf

            InitialiseCommand()

            c = 0

            ' The trailing comma lets the same loop handle the last name too. This pass uses up
            ' sFieldsin itself, which is safe because it is ByVal and the caller's string is
            ' untouched.
            sFieldsin = sFieldsin & ","
            a = InStr(sFieldsin, ",")
            Do While a > 0
                sj = sLeft(sFieldsin, a - 1)
                sFieldsin = sRight(sFieldsin, Len(sFieldsin) - a)
                ' OleDb binds ? placeholders by position, not by parameter name. The parameters
                ' must therefore be added in the same order as the names in the column list, which
                ' this single left-to-right pass ensures.
                Select Case sj
                    Case "[Family name]"
                        ' Joining "" with the array element turns a Nothing entry into an empty
                        ' string before choppit is called. choppit is given a width per column: 50
                        ' here, 30 for the preferred name, 2 for the year level.
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(1), 50))
                        c = c + 1
                    Case "[First names]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(2), 50))
                        c = c + 1
                    Case "[Preferred name]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(3), 30))
                        c = c + 1
                    Case "[SMS Number]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(4), 10))
                        c = c + 1
                    Case "[NSID]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(5), 10))
                        c = c + 1
                    Case "[Yearlevel]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(6), 2))
                        c = c + 1
                    Case "[Class]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(7), 8))
                        c = c + 1
                    Case "[Gender]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(8), 10))
                        c = c + 1
                    Case "[Date of Birth]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(9), 10))
                        c = c + 1
                    Case "[Ethnicity]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(10), 50))
                        c = c + 1
                    Case "[Address1]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(11), 50))
                    Case "[Address2]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(12), 50))
                    Case "[Address3]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(13), 50))
                    Case "[Address4]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(14), 50))
                    Case "[Postcode]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(15), 4))
                    Case "[Home phone]"
                        ' Phone numbers are padded with 30 spaces, cut to the first 30 characters
                        ' and then trimmed. A 10-digit number comes back unchanged, a 35-character
                        ' value keeps only its first 30 characters, and an empty entry becomes "".
                        Command.Parameters.AddWithValue(sj, "" & Trim(sLeft(sDetails(16) & Space(30), 30)))
                    Case "[Cell phone]"
                        Command.Parameters.AddWithValue(sj, "" & Trim(sLeft(sDetails(17) & Space(30), 30)))
                    Case "[Email]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(18), 50))
                    Case "[Mailto]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(19), 60))
                        c = c + 1
                    Case "[CG1Name]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(20), 50))
                        c = c + 1
                    Case "[CG1Add1]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(21), 50))
                        c = c + 1
                    Case "[CG1Add2]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(22), 50))
                        c = c + 1
                    Case "[CG1Add3]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(23), 50))
                        c = c + 1
                    Case "[CG1Add4]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(24), 50))
                        c = c + 1
                    Case "[CG1Hphone]"
                        Command.Parameters.AddWithValue(sj, "" & Trim(sLeft(sDetails(25) & Space(30), 30)))
                        c = c + 1
                    Case "[CG1Wphone]"
                        Command.Parameters.AddWithValue(sj, "" & Trim(sLeft(sDetails(26) & Space(30), 30)))
                        c = c + 1
                    Case "[CG1Cphone]"
                        Command.Parameters.AddWithValue(sj, "" & Trim(sLeft(sDetails(27) & Space(30), 30)))
                        c = c + 1
                    Case "[CG1Email]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(28), 50))
                        c = c + 1
                    Case "[CG1Relationship]"
                        ' The relationship fields are stored far from the caregiver block, at 75
                        ' for caregiver 1 and 76 for caregiver 2. The other caregiver 1 fields run
                        ' from 20 to 28.
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(75), 30))
                        c = c + 1
                    Case "[CG2Name]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(29), 50))
                        c = c + 1
                    Case "[CG2Add1]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(30), 50))
                        c = c + 1
                    Case "[CG2Add2]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(31), 50))
                        c = c + 1
                    Case "[CG2Add3]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(32), 50))
                        c = c + 1
                    Case "[CG2Add4]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(33), 50))
                        c = c + 1
                    Case "[CG2Hphone]"
                        Command.Parameters.AddWithValue(sj, "" & Trim(sLeft(sDetails(34) & Space(30), 30)))
                        c = c + 1
                    Case "[CG2Wphone]"
                        Command.Parameters.AddWithValue(sj, "" & Trim(sLeft(sDetails(35) & Space(30), 30)))
                        c = c + 1
                    Case "[CG2Cphone]"
                        Command.Parameters.AddWithValue(sj, "" & Trim(sLeft(sDetails(36) & Space(30), 30)))
                        c = c + 1
                    Case "[CG2Email]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(37), 50))
                        c = c + 1
                    Case "[CG2Relationship]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(76), 30))
                        c = c + 1
                    Case "[Medical notes]"
                        ' The medical text fields and the other long-text fields below are bound
                        ' unshortened. Only the columns passed through choppit or the 30-character
                        ' phone step are limited in length.
                        Command.Parameters.AddWithValue(sj, "" & sDetails(44))
                        c = c + 1
                    Case "[Medical conditions]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(41))
                        c = c + 1
                    Case "[Doctor]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(42))
                        c = c + 1
                    Case "[Dentist]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(43))
                        c = c + 1
                    Case "[Community Services card]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(47), 30))
                        c = c + 1
                    ' Either column name binds the same entry, sDetails(49), so a list may use
                    ' whichever name the table has.
                    Case "[General_Notes]", "[General comments]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(49))
                    Case "[Swim 50]"
                        ' In an insert, the swim and consent flags are bound as the raw strings
                        ' held in sDetails. The update branch turns the same entries into a
                        ' literal 1 or 0 instead.
                        Command.Parameters.AddWithValue(sj, "" & sDetails(50))
                    Case "[Swim pool]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(51))
                    Case "[Swim deep]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(52))
                    Case "[Swim tread]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(53))
                    Case "[Swim survive]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(84))
                    Case "[Swim sea]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(85))
                    Case "[Swim safe]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(86))
                    Case "[Panadol]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(54))
                    Case "[Emergency]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(55))
                    Case "[Med costs]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(56))
                    Case "[Publicity]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(57))
                    Case "[HCPFrom]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(58), 10))
                    Case "[HCPTo]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(59), 10))
                    Case "[HCPCondition]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(60))
                    Case "[HCPSymptoms]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(61))
                    Case "[HCPExcluded]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(62))
                    Case "[HCPDailycare]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(63))
                    Case "[HCPKeyworker]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(64), 40))
                    Case "[HCPSpecialists]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(65), 40))
                    Case "[HCPHospital]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(66), 40))
                    Case "[HCPKeystaff]"
                        Command.Parameters.AddWithValue(sj, choppit("" & sDetails(67), 40))
                    Case "[HCPTimetable]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(68))
                    Case "[HCPEmergency]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(69))
                    Case "[HCPAction]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(70))
                    Case "[HCPContact]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(71))
                    Case "[HCPCriticalinfo]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(72))
                    Case "[HCPFollowup]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(73))
                    Case "[HCPCopies]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(74))
                    Case "[Form Teacher]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(77))
                    Case "[Allergies]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(78))
                    Case "[Diet]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(81))
                    Case "[Medsapproved]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(82))
                    Case "[Safety]"
                        Command.Parameters.AddWithValue(sj, "" & sDetails(83))
                    Case "[Changed]"
                        ' On insert, [Changed] is set to 1 only when the caller lists it. Its
                        ' value does not come from sDetails.
                        Command.Parameters.AddWithValue("[Changed]", 1)
                        c = c + 1
                End Select
                a = InStr(sFieldsin, ",")
            Loop
        Else
            ' Update branch. sFields collects "column = value" pairs for the SET clause.
            sUpdates = ""
            sFields = ""
            bAddFlag = False
            ' lParams keeps the values in the same order as the ? marks written into sFields, so
            ' binding them in list order matches the positional placeholders.
            lParams = New List(Of String)

            sFieldsin = sFieldsin & ","
            a = InStr(sFieldsin, ",")
            Do While a > 0
                sj = sLeft(sFieldsin, a - 1)
                sFieldsin = sRight(sFieldsin, Len(sFieldsin) - a)
                Select Case sj
                    Case "[Family name]"
                        ' Every text column adds "column = ?," and one matching list entry. These
                        ' values are not passed through choppit, unlike the insert branch.
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(1))
                    Case "[First names]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(2))
                    Case "[Preferred name]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(3))
                    Case "[SMS Number]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(4))
                    Case "[NSID]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(5))
                    Case "[Yearlevel]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(6))
                    Case "[Class]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(7))
                    Case "[Gender]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(8))
                    Case "[Date of Birth]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(9))
                    Case "[Ethnicity]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(10))
                    Case "[Address1]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(11))
                    Case "[Address2]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(12))
                    Case "[Address3]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(13))
                    Case "[Address4]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(14))
                    Case "[Postcode]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(15))
                    Case "[Home phone]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(16))
                    Case "[Cell phone]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(17))
                    Case "[Email]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(18))
                    Case "[Mailto]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(19))
                    Case "[CG1Name]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(20))
                    Case "[CG1Add1]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(21))
                    Case "[CG1Add2]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(22))
                    Case "[CG1Add3]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(23))
                    Case "[CG1Add4]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(24))
                    Case "[CG1Hphone]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(25))
                    Case "[CG1Wphone]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(26))
                    Case "[CG1Cphone]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(27))
                    Case "[CG1Email]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(28))
                    Case "[CG1Relationship]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(75))
                    Case "[CG2Name]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(29))
                    Case "[CG2Add1]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(30))
                    Case "[CG2Add2]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(31))
                    Case "[CG2Add3]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(32))
                    Case "[CG2Add4]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(33))
                    Case "[CG2Hphone]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(34))
                    Case "[CG2Wphone]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(35))
                    Case "[CG2Cphone]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(36))
                    Case "[CG2Email]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(37))
                    Case "[CG2Relationship]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(76))
                    Case "[CGComments]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(38))
                    Case "[Sensitive]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(40))
                    Case "[Medical conditions]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(41))
                    Case "[Doctor]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(42))
                    Case "[Dentist]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(43))
                    Case "[Medical notes]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(44))
                    Case "[Tetanus date]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(45))
                    Case "[Medical approvals]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(46))
                    Case "[Community Services card]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(47))
                    Case "[Medic Alert Number]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(48))
                    Case "[General comments]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(49))
                    Case "[Swim 50]"
                        ' Flag columns bind no parameter, so lParams stays in step with the ?
                        ' count. Only the exact string "1" gives 1; "0", "True", an empty string
                        ' or Nothing all give 0.
                        If sDetails(50) = "1" Then
                            sFields = sFields & sj & " = 1,"
                        Else
                            sFields = sFields & sj & " = 0,"
                        End If
                    Case "[Swim pool]"
                        If sDetails(51) = "1" Then
                            sFields = sFields & sj & " = 1,"
                        Else
                            sFields = sFields & sj & " = 0,"
                        End If
                    Case "[Swim deep]"
                        If sDetails(52) = "1" Then
                            sFields = sFields & sj & " = 1,"
                        Else
                            sFields = sFields & sj & " = 0,"
                        End If
                    Case "[Swim tread]"
                        If sDetails(53) = "1" Then
                            sFields = sFields & sj & " = 1,"
                        Else
                            sFields = sFields & sj & " = 0,"
                        End If
                    Case "[Swim survive]"
                        If sDetails(84) = "1" Then
                            sFields = sFields & sj & " = 1,"
                        Else
                            sFields = sFields & sj & " = 0,"
                        End If
                    Case "[Swim sea]"
                        If sDetails(85) = "1" Then
                            sFields = sFields & sj & " = 1,"
                        Else
                            sFields = sFields & sj & " = 0,"
                        End If
                    Case "[Swim safe]"
                        If sDetails(86) = "1" Then
                            sFields = sFields & sj & " = 1,"
                        Else
                            sFields = sFields & sj & " = 0,"
                        End If
                    Case "[Panadol]"
                        If sDetails(54) = "1" Then
                            sFields = sFields & sj & " = 1,"
                        Else
                            sFields = sFields & sj & " = 0,"
                        End If
                    Case "[Emergency]"
                        If sDetails(55) = "1" Then
                            sFields = sFields & sj & " = 1,"
                        Else
                            sFields = sFields & sj & " = 0,"
                        End If
                    Case "[Med costs]"
                        If sDetails(56) = "1" Then
                            sFields = sFields & sj & " = 1,"
                        Else
                            sFields = sFields & sj & " = 0,"
                        End If
                    Case "[Publicity]"
                        If sDetails(57) = "1" Then
                            sFields = sFields & sj & " = 1,"
                        Else
                            sFields = sFields & sj & " = 0,"
                        End If
                    Case "[HCPFrom]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(58))
                    Case "[HCPTo]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(59))
                    Case "[HCPCondition]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(60))
                    Case "[HCPSymptoms]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(61))
                    Case "[HCPExcluded]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(62))
                    Case "[HCPDailycare]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(63))
                    Case "[HCPKeyworker]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(64))
                    Case "[HCPSpecialists]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(65))
                    Case "[HCPHospital]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(66))
                    Case "[HCPKeystaff]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(67))
                    Case "[HCPTimetable]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(68))
                    Case "[HCPEmergency]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(69))
                    Case "[HCPAction]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(70))
                    Case "[HCPContact]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(71))
                    Case "[HCPCriticalinfo]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(72))
                    Case "[HCPFollowup]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(73))
                    Case "[HCPCopies]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(74))
                    Case "[Form Teacher]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(77))
                    Case "[Allergies]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(78))
                    Case "[Medchanges]"
                        ' These two flags exist only in the update branch and follow the same
                        ' exact "1" test.
                        If sDetails(79) = "1" Then
                            sFields = sFields & sj & " = 1,"
                        Else
                            sFields = sFields & sj & " = 0,"
                        End If
                    Case "[Sendhome]"
                        If sDetails(80) = "1" Then
                            sFields = sFields & sj & " = 1,"
                        Else
                            sFields = sFields & sj & " = 0,"
                        End If
                    Case "[Diet]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(81))
                    Case "[Medsapproved]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(82))
                    Case "[Safety]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(83))
                    Case "[CG1Medical]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(87))
                    Case "[CG2Medical]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(88))
                    Case "[Goals]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(89))
                    Case "[Negatives]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(90))
                    Case "[TComment]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(91))
                    Case "[Photograph]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(92))
                    Case "[Signature]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(93))
                    Case "[Footprint]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(94))
                    Case "[Special Ed Needs]"
                        sFields = sFields & sj & " = ?,"
                        lParams.Add("" & sDetails(95))

                End Select
                a = InStr(sFieldsin, ",")
            Loop
            ' Every update sets [Changed] to 1 whether or not the caller listed it. This also
            ' means the SET clause is never empty, even when no listed name matched.
            sFields = sFields & "[Changed] = 1,"

            ' The line just above always ends in a comma, so this check always removes the last
            ' comma before the WHERE clause is added.
            If sRight(sFields, 1) = "," Then
                sFields = sLeft(sFields, Len(sFields) - 1)
            End If

            ' The row is found by SMS Number, not by lRecid. Every row sharing that SMS Number
            ' receives the same values.
            SQL = "UPDATE [Students] SET " & sFields & " WHERE [SMS Number] = ?"
            InitialiseCommand()
            ' The names @p0, @p1 and so on are only labels, because binding is by position. For
            ' "[Family name],[Swim 50],[NSID]" the SQL reads "SET [Family name] = ?,[Swim 50] =
            ' 1,[NSID] = ?,[Changed] = 1 WHERE [SMS Number] = ?". Here @p0 is the family name, @p1
            ' is the NSID and @p2 is the SMS Number.
            For i = 0 To lParams.Count - 1
                Command.Parameters.AddWithValue("@p" & CStr(i), lParams(i))
            Next
            ' The WHERE value is the last ? in the statement, so it must be added after all the
            ' SET values. Its index, lParams.Count, follows straight on from the loop.
            Command.Parameters.AddWithValue("@p" & CStr(lParams.Count), "" & sDetails(4))
        End If

        ' The connection is opened only after the command is fully built. The Finally block closes
        ' it even if ExecuteNonQuery throws. That exception still reaches the caller, and the ID
        ' lookup below does not run.
        OpenConnection()
        Try
            iret = Command.ExecuteNonQuery()
        Finally
            CloseConnection()
        End Try

        ' The INSERT returns no key, so the new row's ID is found by searching for the SMS Number
        ' just saved.
        If bAddFlag Then ' need to re-establish id value
            ' A separate WDABase carries the lookup, so it works with its own SQL and Command
            ' rather than this instance's.
            vKids = New WDABase
            vKids.OpenConnection()
            ' The SMS Number is placed directly in the query text, with each single quote doubled
            ' so it stays inside the literal; for example O'Neil becomes 'O''Neil'. If several
            ' rows share the number, the first row returned is used, and the query sets no order.
            vKids.SQL = "Select [ID] from [Students] where [SMS Number] = '" & Replace("" & sDetails(4), "'", "''") & "'"
            vKids.InitialiseCommand()
            vKids.InitialiseDataAdapter()
            dt = New DataTable
            vKids.FillDataTable(dt)
            ' When no row matches, lRecid stays at -999 and sDetails(0) keeps its old value, so
            ' the caller still sees the record as unsaved.
            If dt.Rows.Count > 0 Then
                ' Val reads the leading number from the ID cell, and CLng makes it a Long. The
                ' same value is also stored as text in sDetails(0) so the array matches the
                ' record.
                lRecid = CLng(Val(dt.Rows(0).Item(0)))
                sDetails(0) = lRecid.ToString()
            End If
            vKids.CloseConnection()
            vKids.Dispose()
        End If

    End Sub

#End Region

End Class

Option Strict Off
Option Explicit On

Imports System.Data
Imports System.data.OleDb
Imports System.Windows.Forms
Partial Public Class WDABase
    Implements System.IDisposable

    ''' <summary>
    ''' Saves the staff record held in the shared sSDetails array to [Staff], where sFieldsin is a
    ''' comma-separated list of bracketed column names such as "[Family name],[Code]" and picks
    ''' which columns are written. lRecid = -999 selects an INSERT, and any other value selects an
    ''' UPDATE of the row whose [ID] is sSDetails(0). After an insert, lRecid and sSDetails(0) are
    ''' replaced by the ID read back from the table. Either way the statement is built into the
    ''' shared SQL field and run through the shared Command.
    ''' </summary>
    Public Sub save_staff(ByRef lRecid As Long, ByVal sFieldsin As String)

        Dim i, a, k As Integer
        Dim sField, data As String
        Dim sFields, sValues As String
        Dim Changed As Boolean
        Dim db As WDABase
        Dim MM As DataTable
        ' Holds the UPDATE values in the same order as their "= ?" fragments are added to data,
        ' because OleDb binds "?" placeholders by position and not by name.
        Dim lValues As New List(Of String)

        ' -999 is the caller's marker for a new record, so it must never be a real [ID]; it also
        ' sets Changed, which later triggers the read-back of the new ID.
        If lRecid = -999 Then 'add
            Changed = True
            ' Works on a copy so that sFieldsin stays whole for the second pass below, which binds
            ' the values.
            sFields = sFieldsin
            sValues = "("
            sField = ""
            ' Cuts the list at each comma, moving every name before a comma into sField and adding
            ' one "?," to sValues. For "[A],[B],[C]" two passes leave sField = "[A],[B]," and
            ' sValues = "(?,?,", with "[C]" left in sFields.
            a = InStr(sFields, ",")
            While a > 0
                sValues = sValues & "?,"
                sField = sField & sLeft(sFields, a - 1) & ","
                sFields = sRight(sFields, Len(sFields) - a)
                a = InStr(sFields, ",")
            End While
            ' The name left after the last comma still needs its own placeholder and column name,
            ' so "(?,?," becomes "(?,?,?)" and sField becomes "[A],[B],[C]".
            sValues = sValues & "?)"
            sField = sField & sFields
            ' Every name in the list gets a placeholder here, whether or not the Select Case below
            ' binds a value for it. OleDb matches parameters to "?" by position, so each name in
            ' sFieldsin needs a matching Case in the insert branch, and the list order decides the
            ' parameter order.
            SQL = "INSERT INTO [Staff] (" & sField & ") VALUES " & sValues
            ' SQL is assigned before InitialiseCommand, and parameters are added to Command only
            ' after it. Both branches keep this order.
            InitialiseCommand()
            i = 0
            ' The trailing comma makes the last name end in a comma as well, so the loop picks it
            ' up. "[A],[B]" becomes "[A],[B],", which yields "[A]" and then "[B]"; after that the
            ' text is empty and InStr returns 0, which ends the loop.
            sFieldsin = sFieldsin & ","
            a = InStr(sFieldsin, ",")
            While a > 0
                sField = sLeft(sFieldsin, a - 1)
                sFieldsin = sRight(sFieldsin, Len(sFieldsin) - a)

                ' Each column name is tied to a fixed sSDetails index, so the array layout and
                ' these Case labels must change together. A name with no Case, or one with extra
                ' spaces around it, adds no parameter.
                Select Case sField
                    ' Concatenating "" turns a Nothing element into an empty string before it
                    ' reaches choppit and AddWithValue. The number passed to choppit is set per
                    ' column.
                    Case "[Family name]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(1) & "", 60)) : i = i + 1
                    Case "[First names]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(2) & "", 60)) : i = i + 1
                    Case "[Category]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(3) & "", 30)) : i = i + 1
                    Case "[Code]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(4) & "", 8)) : i = i + 1
                    Case "[Gender]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(5) & "", 10)) : i = i + 1
                    Case "[Date of Birth]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(6) & "", 10)) : i = i + 1
                    Case "[House]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(7) & "", 20)) : i = i + 1
                    Case "[Address1]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(8) & "", 60)) : i = i + 1
                    Case "[Address2]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(9) & "", 60)) : i = i + 1
                    Case "[Address3]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(10) & "", 60)) : i = i + 1
                    Case "[Address4]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(11) & "", 60))
                    Case "[Home phone]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(12) & "", 30))
                    Case "[Cell phone]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(13) & "", 30))
                    Case "[School email]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(14) & "", 50))
                    Case "[Home email]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(15) & "", 50))
                    Case "[EM1Name]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(16) & "", 60))
                    Case "[EM1Address]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(17) & "", 80))
                    Case "[EM1Relationship]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(18) & "", 30))
                    Case "[EM1Dayphone]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(19) & "", 30)) : i = i + 1
                    Case "[EM1Evphone]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(20) & "", 30)) : i = i + 1
                    Case "[EM1Cellphone]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(21) & "", 30)) : i = i + 1
                    Case "[EM2Name]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(22) & "", 60)) : i = i + 1
                    Case "[EM2Address]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(23) & "", 80)) : i = i + 1
                    Case "[EM2Relationship]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(24) & "", 30)) : i = i + 1
                    Case "[EM2Dayphone]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(25) & "", 30)) : i = i + 1
                    Case "[EM2Evphone]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(26) & "", 30)) : i = i + 1
                    Case "[EM2Cellphone]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(27) & "", 30)) : i = i + 1
                    Case "[Doctor]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(28) & "", 30)) : i = i + 1
                    Case "[CommunityCard]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(29) & "", 15)) : i = i + 1
                    Case "[Medic Alert]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(30) & "", 10)) : i = i + 1
                    ' The free-text columns, such as medical conditions and notes, injuries,
                    ' allergies, diet and similar, are passed without going through choppit.
                    Case "[Medical conditions]" : Command.Parameters.AddWithValue(sField, sSDetails(31) & "") : i = i + 1
                    Case "[Medical notes]" : Command.Parameters.AddWithValue(sField, sSDetails(32) & "") : i = i + 1
                    Case "[Majorinjuries]" : Command.Parameters.AddWithValue(sField, sSDetails(33) & "") : i = i + 1
                    Case "[Allergies]" : Command.Parameters.AddWithValue(sField, sSDetails(34) & "") : i = i + 1
                    Case "[Tetanus date]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(35) & "", 10)) : i = i + 1
                    Case "[Diet requirements]" : Command.Parameters.AddWithValue(sField, sSDetails(36) & "") : i = i + 1
                    Case "[Panadol]" : Command.Parameters.AddWithValue(sField, sSDetails(37) & "") : i = i + 1
                    ' Each swim flag is stored as the string "-1" when its sSDetails element reads
                    ' exactly "True", and as "0" otherwise. An empty, Nothing, "true" or "Yes"
                    ' value therefore becomes "0".
                    Case "[Swim200]"
                        If sSDetails(38) & "" = "True" Then
                            Command.Parameters.AddWithValue(sField, "-1")
                        Else
                            Command.Parameters.AddWithValue(sField, "0")
                        End If
                        i = i + 1
                    Case "[Swimpool]"
                        If sSDetails(39) & "" = "True" Then
                            Command.Parameters.AddWithValue(sField, "-1")
                        Else
                            Command.Parameters.AddWithValue(sField, "0")
                        End If
                    Case "[Swimdeep]"
                        If sSDetails(40) & "" = "True" Then
                            Command.Parameters.AddWithValue(sField, "-1")
                        Else
                            Command.Parameters.AddWithValue(sField, "0")
                        End If
                    Case "[Swimtread]"
                        If sSDetails(41) & "" = "True" Then
                            Command.Parameters.AddWithValue(sField, "-1")
                        Else
                            Command.Parameters.AddWithValue(sField, "0")
                        End If
                    Case "[Swimfloat]"
                        If sSDetails(42) & "" = "True" Then
                            Command.Parameters.AddWithValue(sField, "-1")
                        Else
                            Command.Parameters.AddWithValue(sField, "0")
                        End If
                    Case "[Swimall]"
                        If sSDetails(43) & "" = "True" Then
                            Command.Parameters.AddWithValue(sField, "-1")
                        Else
                            Command.Parameters.AddWithValue(sField, "0")
                        End If
                    Case "[Swimsafety]"
                        If sSDetails(44) & "" = "True" Then
                            Command.Parameters.AddWithValue(sField, "-1")
                        Else
                            Command.Parameters.AddWithValue(sField, "0")
                        End If
                    Case "[Skills]" : Command.Parameters.AddWithValue(sField, sSDetails(45) & "")
                    Case "[License No]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(46) & "", 10))
                    Case "[License Areas]" : Command.Parameters.AddWithValue(sField, sSDetails(47) & "")
                    Case "[License Issue date]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(48) & "", 10))
                    Case "[License Expiry date]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(49) & "", 10))
                    Case "[Veh1Make]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(50) & "", 40))
                    Case "[Veh1Model]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(51) & "", 40))
                    Case "[Veh1Colour]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(52) & "", 40))
                    Case "[Veh1Reg]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(53) & "", 6))
                    Case "[Veh2Make]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(54) & "", 40))
                    Case "[Veh2Model]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(55) & "", 40))
                    Case "[Veh2Colour]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(56) & "", 40))
                    Case "[Veh2Reg]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(57), 6) & "")
                    Case "[Position]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(58), 40) & "")
                    Case "[Faculty]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(59), 40) & "")
                    Case "[Departments]" : Command.Parameters.AddWithValue(sField, sSDetails(60) & "")
                    Case "[Qualifications]" : Command.Parameters.AddWithValue(sField, sSDetails(61) & "")
                    ' Index 62 is not read by any column in either branch, so OrgContact through
                    ' OrgRecommended use indexes 63 to 71.
                    Case "[OrgContact]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(63) & "", 30))
                    Case "[OrgFax]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(64) & "", 20))
                    Case "[OrgRef1Name]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(65) & "", 50))
                    Case "[OrgRef1Address]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(66) & "", 80))
                    Case "[OrgRef1Phone]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(67) & "", 30))
                    Case "[OrgRef2Name]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(68) & "", 50))
                    Case "[OrgRef2Address]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(69) & "", 80))
                    Case "[OrgRef2Phone]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(70) & "", 30))
                    Case "[OrgRecommended]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(71) & "", 30))
                    ' These criteria, qualification, safety and status values are passed as the
                    ' raw array elements, with no "" concatenation and no choppit, so their type
                    ' and any Nothing go straight to AddWithValue.
                    Case "[OrgCrit1]" : Command.Parameters.AddWithValue(sField, sSDetails(72))
                    Case "[OrgCrit2]" : Command.Parameters.AddWithValue(sField, sSDetails(73))
                    Case "[OrgCrit3]" : Command.Parameters.AddWithValue(sField, sSDetails(74))
                    Case "[OrgCrit4]" : Command.Parameters.AddWithValue(sField, sSDetails(75))
                    Case "[OrgCritText1]" : Command.Parameters.AddWithValue(sField, sSDetails(76) & "")
                    Case "[OrgCritText2]" : Command.Parameters.AddWithValue(sField, sSDetails(77) & "")
                    Case "[OrgCritText4]" : Command.Parameters.AddWithValue(sField, sSDetails(78) & "")
                    Case "[OrgQuals1]" : Command.Parameters.AddWithValue(sField, sSDetails(79))
                    Case "[OrgQuals2]" : Command.Parameters.AddWithValue(sField, sSDetails(80))
                    Case "[OrgQuals3]" : Command.Parameters.AddWithValue(sField, sSDetails(81))
                    Case "[OrgSafety1]" : Command.Parameters.AddWithValue(sField, sSDetails(82))
                    Case "[OrgSafety2]" : Command.Parameters.AddWithValue(sField, sSDetails(83))
                    Case "[OrgSafety3]" : Command.Parameters.AddWithValue(sField, sSDetails(84))
                    Case "[OrgSafety4]" : Command.Parameters.AddWithValue(sField, sSDetails(85))
                    Case "[OrgSafety5]" : Command.Parameters.AddWithValue(sField, sSDetails(86))
                    Case "[OrgFirstAid]" : Command.Parameters.AddWithValue(sField, sSDetails(87))
                    Case "[OrgTransport]" : Command.Parameters.AddWithValue(sField, sSDetails(88))
                    Case "[FACurrent]" : Command.Parameters.AddWithValue(sField, sSDetails(89))
                    Case "[FAType]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(90) & "", 25))
                    Case "[FAValidDate]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(91) & "", 10))
                    Case "[FALapsedDate]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(92) & "", 10))
                    Case "[FAComment]" : Command.Parameters.AddWithValue(sField, sSDetails(93) & "")
                    Case "[TRCurrent]" : Command.Parameters.AddWithValue(sField, sSDetails(94))
                    Case "[TRComment]" : Command.Parameters.AddWithValue(sField, sSDetails(95) & "")
                    Case "[LSCurrent]" : Command.Parameters.AddWithValue(sField, sSDetails(96))
                    Case "[LSType]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(97) & "", 25))
                    Case "[LSValidDate]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(98) & "", 10))
                    Case "[LSLapsedDate]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(99) & "", 10))
                    Case "[LSComment]" : Command.Parameters.AddWithValue(sField, sSDetails(100) & "")
                    Case "[Role]" : Command.Parameters.AddWithValue(sField, sSDetails(101) & "")
                    Case "[Medications approved]" : Command.Parameters.AddWithValue(sField, sSDetails(102) & "")
                    Case "[Time]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(103) & "", 15))
                    ' Police vetted uses the same "True" to "-1", otherwise "0" mapping as the
                    ' swim flags, reading index 105. Index 104 ([Photograph]) has a Case only in
                    ' the update branch.
                    Case "[Police vetted]"
                        If sSDetails(105) & "" = "True" Then
                            Command.Parameters.AddWithValue(sField, "-1")
                        Else
                            Command.Parameters.AddWithValue(sField, "0")
                        End If
                    Case "[Application date]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(106) & "", 15))
                    Case "[Approval date]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(107) & "", 15))
                    Case "[Expiry date]" : Command.Parameters.AddWithValue(sField, choppit(sSDetails(108) & "", 15))
                End Select
                ' Looks for the next comma in what remains of the list; the loop ends once the
                ' appended final comma has been used up.
                a = InStr(sFieldsin, ",")
            End While
        Else
            ' data collects the SET clause as "[Col] = ?," fragments. Changed stays False, so an
            ' update never reads the ID back and lRecid is left as passed.
            data = ""
            sField = ""
            Changed = False

            ' As in the insert branch, the extra comma lets the loop reach the last name in the
            ' list.
            sFieldsin = sFieldsin & ","
            a = InStr(sFieldsin, ",")
            While a > 0
                sField = sLeft(sFieldsin, a - 1)
                sFieldsin = sRight(sFieldsin, Len(sFieldsin) - a)
                ' Here a name with no Case adds neither a fragment nor a value, so data and
                ' lValues always stay the same length and in step, even for unrecognised names.
                Select Case sField
                    ' Each recognised name adds one "[Col] = ?," fragment and one value to
                    ' lValues, in the order the names appear in sFieldsin. The elements go to
                    ' choppit without "" concatenation here; that happens later, when the values
                    ' are bound.
                    Case "[Family name]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(1), 60))
                    Case "[First names]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(2), 60))
                    Case "[Category]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(3), 30))
                    Case "[Code]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(4), 8))
                    Case "[Gender]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(5), 10))
                    Case "[Date of Birth]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(6), 10))
                    Case "[House]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(7), 20))
                    Case "[Address1]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(8), 60))
                    Case "[Address2]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(9), 60))
                    Case "[Address3]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(10), 60))
                    Case "[Address4]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(11), 60))
                    Case "[Home phone]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(12), 30))
                    Case "[Cell phone]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(13), 30))
                    Case "[School email]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(14), 50))
                    Case "[Home email]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(15), 50))
                    Case "[EM1Name]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(16), 60))
                    Case "[EM1Address]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(17), 80))
                    Case "[EM1Relationship]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(18), 30))
                    Case "[EM1Dayphone]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(19), 30))
                    Case "[EM1Evphone]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(20), 30))
                    Case "[EM1Cellphone]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(21), 30))
                    Case "[EM2Name]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(22), 60))
                    Case "[EM2Address]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(23), 80))
                    Case "[EM2Relationship]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(24), 30))
                    Case "[EM2Dayphone]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(25), 30))
                    Case "[EM2Evphone]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(26), 30))
                    Case "[EM2Cellphone]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(27), 30))
                    Case "[Doctor]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(28), 30))
                    ' The number passed to choppit for CommunityCard is 20 here but 15 in the
                    ' insert branch. Medic Alert below is passed without choppit here, while the
                    ' insert branch uses 10.
                    Case "[CommunityCard]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(29), 20))
                    Case "[Medic Alert]" : data = data & sField & " = ?," : lValues.Add(sSDetails(30))
                    Case "[Medical conditions]" : data = data & sField & " = ?," : lValues.Add(sSDetails(31))
                    Case "[Medical notes]" : data = data & sField & " = ?," : lValues.Add(sSDetails(32))
                    Case "[Majorinjuries]" : data = data & sField & " = ?," : lValues.Add(sSDetails(33))
                    Case "[Allergies]" : data = data & sField & " = ?," : lValues.Add(sSDetails(34))
                    Case "[Tetanus date]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(35), 10))
                    Case "[Diet requirements]" : data = data & sField & " = ?," : lValues.Add(sSDetails(36))
                    Case "[Panadol]" : data = data & sField & " = ?," : lValues.Add(sSDetails(37))
                    ' Unlike the insert branch, the swim flags and Police vetted are bound as
                    ' their raw sSDetails text, such as "True", with no conversion to "-1"/"0".
                    Case "[Swim200]" : data = data & sField & " = ?," : lValues.Add(sSDetails(38))
                    Case "[Swimpool]" : data = data & sField & " = ?," : lValues.Add(sSDetails(39))
                    Case "[Swimdeep]" : data = data & sField & " = ?," : lValues.Add(sSDetails(40))
                    Case "[Swimtread]" : data = data & sField & " = ?," : lValues.Add(sSDetails(41))
                    Case "[Swimfloat]" : data = data & sField & " = ?," : lValues.Add(sSDetails(42))
                    Case "[Swimall]" : data = data & sField & " = ?," : lValues.Add(sSDetails(43))
                    Case "[Swimsafety]" : data = data & sField & " = ?," : lValues.Add(sSDetails(44))
                    Case "[Skills]" : data = data & sField & " = ?," : lValues.Add(sSDetails(45))
                    Case "[License No]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(46), 10))
                    Case "[License Areas]" : data = data & sField & " = ?," : lValues.Add(sSDetails(47))
                    Case "[License Issue date]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(48), 10))
                    Case "[License Expiry date]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(49), 10))
                    Case "[Veh1Make]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(50), 40))
                    Case "[Veh1Model]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(51), 40))
                    Case "[Veh1Colour]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(52), 40))
                    Case "[Veh1Reg]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(53), 6))
                    Case "[Veh2Make]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(54), 40))
                    Case "[Veh2Model]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(55), 40))
                    Case "[Veh2Colour]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(56), 40))
                    Case "[Veh2Reg]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(57), 6))
                    Case "[Position]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(58), 40))
                    Case "[Faculty]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(59), 40))
                    Case "[Departments]" : data = data & sField & " = ?," : lValues.Add(sSDetails(60))
                    Case "[Qualifications]" : data = data & sField & " = ?," : lValues.Add(sSDetails(61))
                    Case "[OrgContact]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(63), 30))
                    Case "[OrgFax]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(64), 20))
                    Case "[OrgRef1Name]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(65), 50))
                    Case "[OrgRef1Address]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(66), 80))
                    Case "[OrgRef1Phone]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(67), 30))
                    Case "[OrgRef2Name]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(68), 50))
                    Case "[OrgRef2Address]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(69), 80))
                    Case "[OrgRef2Phone]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(70), 30))
                    Case "[OrgRecommended]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(71), 30))
                    Case "[OrgCrit1]" : data = data & sField & " = ?," : lValues.Add(sSDetails(72))
                    Case "[OrgCrit2]" : data = data & sField & " = ?," : lValues.Add(sSDetails(73))
                    Case "[OrgCrit3]" : data = data & sField & " = ?," : lValues.Add(sSDetails(74))
                    Case "[OrgCrit4]" : data = data & sField & " = ?," : lValues.Add(sSDetails(75))
                    Case "[OrgCritText1]" : data = data & sField & " = ?," : lValues.Add(sSDetails(76))
                    Case "[OrgCritText2]" : data = data & sField & " = ?," : lValues.Add(sSDetails(77))
                    Case "[OrgCritText4]" : data = data & sField & " = ?," : lValues.Add(sSDetails(78))
                    Case "[OrgQuals1]" : data = data & sField & " = ?," : lValues.Add(sSDetails(79))
                    Case "[OrgQuals2]" : data = data & sField & " = ?," : lValues.Add(sSDetails(80))
                    Case "[OrgQuals3]" : data = data & sField & " = ?," : lValues.Add(sSDetails(81))
                    Case "[OrgSafety1]" : data = data & sField & " = ?," : lValues.Add(sSDetails(82))
                    Case "[OrgSafety2]" : data = data & sField & " = ?," : lValues.Add(sSDetails(83))
                    Case "[OrgSafety3]" : data = data & sField & " = ?," : lValues.Add(sSDetails(84))
                    Case "[OrgSafety4]" : data = data & sField & " = ?," : lValues.Add(sSDetails(85))
                    Case "[OrgSafety5]" : data = data & sField & " = ?," : lValues.Add(sSDetails(86))
                    Case "[OrgFirstAid]" : data = data & sField & " = ?," : lValues.Add(sSDetails(87))
                    Case "[OrgTransport]" : data = data & sField & " = ?," : lValues.Add(sSDetails(88))
                    Case "[FACurrent]" : data = data & sField & " = ?," : lValues.Add(sSDetails(89))
                    Case "[FAType]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(90), 25))
                    Case "[FAValidDate]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(91), 10))
                    Case "[FALapsedDate]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(92), 10))
                    Case "[FAComment]" : data = data & sField & " = ?," : lValues.Add(sSDetails(93))
                    Case "[TRCurrent]" : data = data & sField & " = ?," : lValues.Add(sSDetails(94))
                    Case "[TRComment]" : data = data & sField & " = ?," : lValues.Add(sSDetails(95))
                    Case "[LSCurrent]" : data = data & sField & " = ?," : lValues.Add(sSDetails(96))
                    Case "[LSType]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(97), 25))
                    Case "[LSValidDate]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(98), 10))
                    Case "[LSLapsedDate]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(99), 10))
                    Case "[LSComment]" : data = data & sField & " = ?," : lValues.Add(sSDetails(100))
                    Case "[Role]" : data = data & sField & " = ?," : lValues.Add(sSDetails(101))
                    Case "[Medications approved]" : data = data & sField & " = ?," : lValues.Add(sSDetails(102))
                    Case "[Time]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(103), 15))
                    ' [Photograph] is handled only on update, taking index 104 as it stands.
                    Case "[Photograph]" : data = data & sField & " = ?," : lValues.Add(sSDetails(104))
                    Case "[Police vetted]" : data = data & sField & " = ?," : lValues.Add(sSDetails(105))
                    ' The three date columns use 10 as the choppit number here, while the insert
                    ' branch uses 15 for them.
                    Case "[Application date]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(106), 10))
                    Case "[Approval date]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(107), 10))
                    Case "[Expiry date]" : data = data & sField & " = ?," : lValues.Add(choppit(sSDetails(108), 10))

                End Select
                a = InStr(sFieldsin, ",")
            End While
            ' Removes the trailing comma from the last fragment. For example, "[Code] = ?,[House]
            ' = ?," becomes "[Code] = ?,[House] = ?".
            If sRight(data, 1) = "," Then data = sLeft(data, Len(data) - 1)
            ' The row to update is picked by concatenating sSDetails(0) straight into the WHERE
            ' clause as text, not by a parameter, so sSDetails(0) must hold the numeric ID of an
            ' existing row. If nothing matches, no row changes.
            SQL = "UPDATE [Staff] SET " & data & " WHERE [ID] = " & sSDetails(0) & ""
            InitialiseCommand()
            ' Binds lValues in the order they were gathered, so each value lines up with its "?"
            ' in data. All parameters are named "?", and "" & sValue turns a Nothing entry into an
            ' empty string.
            For Each sValue As String In lValues
                Command.Parameters.AddWithValue("?", "" & sValue)
            Next

        End If

        ' Both branches run through this shared block, which opens the connection, runs the INSERT
        ' or UPDATE on Command and closes it again. k receives the affected-row count from
        ' ExecuteNonQuery.
        OpenConnection()
        k = Command.ExecuteNonQuery
        CloseConnection()

        ' Only the insert path sets Changed, so only a newly added record has its ID looked up.
        If Changed = True Then
            ' A separate WDABase instance, with its own connection, SQL and command, runs the
            ' lookup, so this object's SQL and Command are left as they were after the save.
            db = New WDABase
            db.OpenConnection()
            ' Finds the new row by the family name, first names and code just saved (indexes 1, 2
            ' and 4). Prefixing each column with '' & turns a Null column into text, so a Null
            ' compares like an empty string. The values go through twinapostrophes before being
            ' placed between the single quotes.
            db.SQL = "Select [ID] from [Staff] where '' & [Family name] = '" & twinapostrophes(sSDetails(1)) & "' and '' & [First names] = '" & twinapostrophes(sSDetails(2)) & "' and '' & [Code] = '" & twinapostrophes(sSDetails(4)) & "'"
            db.InitialiseCommand()
            db.InitialiseDataAdapter()
            MM = New DataTable
            ' The caller must have included these three columns in the insert for this match to
            ' find the new row.
            db.FillDataTable(MM)
            ' If no row matches, lRecid stays -999 and sSDetails(0) is unchanged, so the next save
            ' would insert again. If several staff share the same names and code, the first row
            ' returned is used, because the query has no ORDER BY, and that may be an older
            ' record.
            If MM.Rows.Count > 0 Then
                ' Val parses the ID as a number, which is then narrowed into the Long lRecid.
                ' Because lRecid is ByRef, the caller's variable now holds the real ID.
                lRecid = Val(MM.Rows(0).Item(0))
                ' Writing the ID back into sSDetails(0) means a later call, made with the returned
                ' lRecid, takes the update branch, which selects its row through sSDetails(0).
                sSDetails(0) = lRecid.ToString
            End If
            ' The lookup connection is closed and the helper instance disposed before returning;
            ' this object's own connection was already closed after ExecuteNonQuery.
            db.CloseConnection()
            db.Dispose()
        End If

    End Sub

End Class

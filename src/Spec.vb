''' <summary>
''' Builds one text fragment for a numeric field code. The fragment is read from a database row
''' whose table depends on the code's range. Callers store record IDs first through setID and
''' seteventID. sOput then reads the Events row for low codes and a Students or Staff row for the
''' others, always taking the first returned row. Each lookup creates its own WDABase and runs the
''' same sequence: OpenConnection, set SQL, InitialiseCommand, InitialiseDataAdapter, FillDataTable.
''' It then disposes the table and the WDABase. Values come back as RTF-style text, with booleans as
''' Yes or No, digit-flag strings as labelled lists, some empty fields as underscore blanks, and
''' line breaks turned into \par markers.
''' </summary>
Public Class Spec
    ''' <summary>
    ''' Row ID for the Students and Staff lookups. For codes 501 to 799, an ID whose digits begin
    ''' with 8888 or 9999 is instead split to find a Students row. It stays 0 if setID is never
    ''' called, so the queries then ask for ID 0.
    ''' </summary>
    Private lrecid As Long
    ''' <summary>
    ''' Events row ID, read only by codes below 300 and never by the student or staff branches.
    ''' </summary>
    Private lEventrecid As Long
    Private cTot As Single
    ''' <summary>
    ''' Must be called before sOput for any code above 300, because every non-event query is built
    ''' from this value.
    ''' </summary>
    Public Sub setID(ByVal lrecordid As Long)
        lrecid = lrecordid
    End Sub
    ''' <summary>
    ''' Must be called before sOput for codes below 300, because the Events query is built only from
    ''' this value.
    ''' </summary>
    Public Sub seteventID(ByVal lrecordid As Long)
        lEventrecid = lrecordid
    End Sub
    ''' <summary>
    ''' Code ranges: 1 to 299 read Events, 301 to 499 read Students, 501 to 799 read the participant
    ''' lookup, and 801 to 949 read Staff. Codes 300, 500, 800 and 950 or above reach the final Else
    ''' and return an empty string. Within a range, the column index is the code minus the range
    ''' base; for example, code 812 reads Staff column 12 and code 105 reads Events column 5.
    ''' </summary>
    Public Function sOput(ByVal lCol As Integer) As String
        'print the specifics relevant to the calling column and id
        Dim j As Integer
        Dim l As Long
        Dim tSql As String
        Dim tAddress As String
        Dim tdata As data.DataTable
        Dim sUnderline As String
        Dim tSurname As String
        Dim tTemp As String
        Dim tFName As String
        Dim tLName As String
        Dim trs As WDABase
        Dim tdata1 As data.DataTable
        Dim trs1 As WDABase
        ' Repeated three times to make the blank for long free-text fields. Each copy ends in two
        ' \par breaks, so the blank prints as separate ruled lines.
        sUnderline = "_________________________________________________________________________ \par \par"
        If lCol = 865 Then
            lCol = lCol
        End If
        If lCol < 300 Then
            'event table details
            trs = New WDABase
            trs.OpenConnection() 
            ' The ID is concatenated straight into the SQL as a number, so a missing seteventID
            ' call queries ID 0 and finds no row unless one has that ID.
            trs.SQL = "Select * from [Events] WHERE [ID] = " & lEventrecid 
            trs.InitialiseCommand() 
            trs.InitialiseDataAdapter() 
            tdata = New data.DataTable 
            trs.FillDataTable( tdata )
            ' Both are cleared here, so the no-row branch further down builds its blanks from
            ' empty text and its boolean cases fall to "Yes  /  No".
            tFName = ""
            tLName = ""
            If tdata.Rows.Count > 0 Then
                ' Code 99 returns sSitename whatever the row holds, but only when an event row
                ' exists. Codes 200 to 299 pass every test below without matching, so they read
                ' the row and still return an empty string.
                If lCol = 99 Then
                    tFName = sSitename
                ElseIf lCol < 200 Then
                    'get phone number
                    If (lCol = 181 Or lCol = 182 Or lCol = 183 Or lCol = 184 Or lCol = 185) Then
                        'contractor,contractor staff,school contact
                        If lCol = 181 Then
                            'contractor
                            tFName = "Contractor : " & tdata.Rows(0)(37)
                            ' tLName keeps the bare contact text for the Staff lookup below, while
                            ' tFName carries the labelled version that is returned.
                            tLName = "" & tdata.Rows(0)(37)
                        ElseIf lCol = 182 Then
                            'contractor staff
                            tFName = "Contractor : " & tdata.Rows(0)(45)
                            tLName = "" & tdata.Rows(0)(45)
                        ElseIf lCol = 183 Then
                            'school contact
                            tFName = "School contact : " & tdata.Rows(0)(42)
                            tLName = "" & tdata.Rows(0)(42)
                        ElseIf lCol = 184 Then
                            'organisation contact
                            tLName = "" & tdata.Rows(0)(4)
                        ElseIf lCol = 185 Then
                            'organisation contact
                            tLName = "" & tdata.Rows(0)(42)
                        End If
                        ' Everything from the first opening parenthesis on is dropped before the
                        ' name is split. For example, "Smith, John (Head)" becomes "Smith, John".
                        j = InStr(tLName, "(")
                        If j > 0 Then
                            tLName = Trim(sLeft(tLName, j - 1))
                        End If
                        tSurname = ""
                        tTemp = ""
                        ' A comma splits the surname from the first names, so "Smith, John" gives
                        ' surname "Smith" and first names "John". With no comma, both stay empty
                        ' and the whole text is matched as a family name below.
                        j = InStr(tLName, ",")
                        If j > 0 Then
                            tSurname = Trim(sLeft(tLName, j - 1))
                            tTemp = Trim(sRight(tLName, Len(tLName) - j))
                        End If
                        ' A second WDABase is opened while the event one is still open, and it is
                        ' disposed before the outer one.
                        trs1 = New WDABase
                        trs1.OpenConnection() 
                        ' Both name parts pass through twinapostrophes before being quoted into
                        ' the SQL. When several staff rows share the name, only the first returned
                        ' row is used.
                        If tSurname <> "" Then
                            trs1.SQL = "Select [OrgContact],[Address1],[Address2],[Address3],[Address4],[Home phone],[Cell phone] from [Staff] where [Family name] = '" & twinapostrophes(tSurname) & "' and [First names] = '" & twinapostrophes(tTemp) & "'"
                        Else
                            trs1.SQL = "Select [OrgContact],[Address1],[Address2],[Address3],[Address4],[Home phone],[Cell phone] from [Staff] where [Family name] = '" & twinapostrophes(tLName) & "'"
                        End If
                        trs1.InitialiseCommand() 
                        trs1.InitialiseDataAdapter() 
                        tdata1 = New data.DataTable 
                        trs1.FillDataTable( tdata1 )
                        ' Columns are indexed by the order of the select list: 0 is OrgContact, 1
                        ' to 4 are the address lines, 5 is the home phone and 6 is the cell phone.
                        If tdata1.Rows.Count > 0 Then
                            If lCol = 184 Or lCol = 185 Then
                                ' Codes 184 and 185 return only the cell phone. Because tFName was
                                ' never labelled for them, they return an empty string when no
                                ' staff row matches.
                                tFName = "" & tdata1.Rows(0)(6)
                            Else
                                tAddress = "  Address : " & tdata1.Rows(0)(1)
                                If "" & tdata1.Rows(0)(2) <> "" Then
                                    tAddress = tAddress & ", " & tdata1.Rows(0)(2)
                                End If
                                If "" & tdata1.Rows(0)(3) <> "" Then
                                    tAddress = tAddress & ", " & tdata1.Rows(0)(3)
                                End If
                                If "" & tdata1.Rows(0)(4) <> "" Then
                                    tAddress = tAddress & ", " & tdata1.Rows(0)(4)
                                End If
                                ' The home phone always follows the label, and the cell phone is
                                ' appended after a single space only when present.
                                tAddress = tAddress & "\par " & "  Phone : " & tdata1.Rows(0)(5)
                                If "" & tdata1.Rows(0)(6) <> "" Then
                                    tAddress = tAddress & " " & tdata1.Rows(0)(6)
                                End If
                                If lCol < 153 Then
                                    tAddress = tAddress & "\par " & "  Contact : " & tdata1.Rows(0)(0)
                                End If
                                ' The address block goes on a new line under the label. If no
                                ' staff row matched, the label such as "Contractor : name" is
                                ' returned alone.
                                tFName = tFName & "\par " & tAddress
                            End If
                        End If
                        tdata1.Dispose()
                        trs1.Dispose()
                    ElseIf lCol - 100 = 36 Then
                        ' Event column 36 holds a string of 0/1 digits. Each position holding "1"
                        ' adds its label, joined by " / ", so "101000000" gives "Period / School
                        ' hours". Positions beyond the string's end read as empty and add nothing.
                        tLName = "" & tdata.Rows(0)(lCol - 100)
                        tFName = ""
                        If Mid(tLName, 1, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            ' The first label is assigned rather than appended. The result is the
                            ' same, because tFName was cleared just before.
                            tFName = "Period"
                        End If
                        If Mid(tLName, 2, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Half day"
                        End If
                        If Mid(tLName, 3, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "School hours"
                        End If
                        If Mid(tLName, 4, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Whole day"
                        End If
                        If Mid(tLName, 5, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Evenings"
                        End If
                        If Mid(tLName, 6, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Overnight"
                        End If
                        If Mid(tLName, 7, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Multi-day"
                        End If
                        If Mid(tLName, 8, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Weekend"
                        End If
                        If Mid(tLName, 9, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Holidays"
                        End If
                    ElseIf lCol - 100 = 38 Then
                        'contact before
                        tLName = "" & tdata.Rows(0)(lCol - 100)
                        tFName = ""
                        ' Column 38 uses the same position-to-label scheme with eight positions,
                        ' so "11000000" gives "Teachers / Parents". An empty or all-zero value
                        ' returns an empty string with no blank.
                        If Mid(tLName, 1, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = "Teachers"
                        End If
                        If Mid(tLName, 2, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Parents"
                        End If
                        If Mid(tLName, 3, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Volunteers"
                        End If
                        If Mid(tLName, 4, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Coaches"
                        End If
                        If Mid(tLName, 5, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Contractors"
                        End If
                        If Mid(tLName, 6, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Senior Leaders"
                        End If
                        If Mid(tLName, 7, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Student Teacher"
                        End If
                        If Mid(tLName, 8, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Work Placement"
                        End If
                    ElseIf lCol - 100 = 3 Then
                        tLName = "" & tdata.Rows(0)(lCol - 100)
                        tFName = ""
                        ' Column 3 uses the same scheme with nine positions, so "000100001" gives
                        ' "Club / Urban". Here too an empty value gets no underline.
                        If Mid(tLName, 1, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = "Curriculum"
                        End If
                        If Mid(tLName, 2, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Outdoor Pursuits"
                        End If
                        If Mid(tLName, 3, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Sports trip"
                        End If
                        If Mid(tLName, 4, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Club"
                        End If
                        If Mid(tLName, 5, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Cultural"
                        End If
                        If Mid(tLName, 6, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Arts"
                        End If
                        If Mid(tLName, 7, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Water"
                        End If
                        If Mid(tLName, 8, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Alpine/Bush"
                        End If
                        If Mid(tLName, 9, 1) = "1" Then
                            If tFName <> "" Then
                                tFName = tFName & " / "
                            End If
                            tFName = tFName & "Urban"
                        End If
                    Else
                        'get info
                        tLName = "" & tdata.Rows(0)(lCol - 100)
                        ' Any other event code returns column lCol - 100 as text. tLName keeps the
                        ' raw value, because the boolean cases test it after tFName may already
                        ' have been replaced.
                        tFName = "" & tdata.Rows(0)(lCol - 100)
                        Select Case lCol - 100
                            'underline 0
                            Case 1, 2, 3, 4, 28, 36, 52, 53
                                ' An empty short field becomes one long underline to be filled in
                                ' by hand.
                                If tFName = "" Then
                                    tFName = "_______________________________________"
                                End If

                            Case 25, 26, 27
                                ' Columns 25 to 27 hold booleans as text: "True" gives Yes,
                                ' "False" gives No, and anything else, such as an empty field,
                                ' prints "Yes  /  No" to be circled.
                                If tLName = "True" Then
                                    tFName = "Yes"
                                Else
                                    If tLName = "False" Then
                                        tFName = "No"
                                    Else
                                        tFName = "Yes  /  No"
                                    End If
                                End If
                            ' An empty long-text field becomes three underline lines, each
                            ' followed by \par \par.
                            Case 5, 12, 14, 15, 16, 18, 33, 34, 35, 43, 44, 46, 47, 54
                                If tFName = "" Then
                                    tFName = sUnderline & sUnderline & sUnderline
                                End If
                                'underline 1 line
                            Case 6, 7, 8, 9, 10, 13, 29, 30, 31, 32, 40, 41, 48, 49, 50, 51, 66, 67
                                ' An empty field here gets a short underline instead of a long
                                ' one.
                                If tFName = "" Then
                                    tFName = "______________"
                                End If
                        End Select
                    End If
                End If
            Else
                'nothing in table
                tLName = ""
                ' With no event row, the same blank layouts are produced from empty text, so the
                ' form can still be printed. The boolean codes print "Yes  /  No" because tLName
                ' is empty.
                Select Case lCol - 100
                    'underline 0
                    Case 1, 2, 3, 4, 28, 36, 52, 53
                        If tFName = "" Then
                            tFName = "_______________________________________"
                        End If

                    Case 25, 26, 27
                        If tLName = "True" Then
                            tFName = "Yes"
                        Else
                            If tLName = "False" Then
                                tFName = "No"
                            Else
                                tFName = "Yes  /  No"
                            End If
                        End If
                    Case 5, 12, 14, 15, 16, 18, 33, 34, 35, 43, 44, 46, 47, 54
                        If tFName = "" Then
                            tFName = sUnderline & sUnderline & sUnderline
                        End If
                        'underline 1 line
                    Case 6, 7, 8, 9, 10, 13, 29, 30, 31, 32, 40, 41, 48, 49, 50, 51, 66, 67
                        If tFName = "" Then
                            tFName = "______________"
                        End If
                End Select
            End If
            ' Both objects are disposed on every path through this branch, whether or not a row
            ' was found.
            tdata.Dispose()
            trs.Dispose()
        ElseIf lCol > 300 And lCol < 500 Then
            'student details
            trs = New WDABase
            trs.OpenConnection() 
            ' Student lookups use lrecid directly. Codes 301 to 399 read column lCol - 300 except
            ' for the special cases below.
            trs.SQL = "Select * from [Students] WHERE [ID] = " & lrecid 
            trs.InitialiseCommand() 
            trs.InitialiseDataAdapter() 
            tdata = New data.DataTable 
            trs.FillDataTable( tdata )
            ' If no student row exists, tFName stays empty and no blank is substituted, unlike in
            ' the event branch.
            tFName = ""
            If tdata.Rows.Count > 0 Then
                ' Codes 400 to 499 go to the Else branch, which reads no column. Every case there
                ' is below 100, so these codes return an empty string.
                If lCol < 400 Then
                    Select Case lCol - 300
                        ' Code 391 computes a value from column 9 instead of reading column 91.
                        Case 91
                            '"Age"
                            tLName = "" & tdata.Rows(0)(9)
                            ' The age is in full years. A value that is not a date prints "0".
                            If IsDate(tLName) Then
                                j = age_from(CDate(tLName))
                            Else
                                j = 0
                            End If
                            tFName = j.ToString
                        Case 92, 93
                            '"Doctor", "Dentist"
                            tFName = ""
                            ' Codes 392 and 393 read columns 42 and 43 (lCol - 350), not 92 and
                            ' 93. An empty name leaves tFName empty, so the blank below applies.
                            tLName = "" & tdata.Rows(0)(lCol - 350)
                            If tLName <> "" Then
                                '"doctors", "dentists"
                                If lCol - 300 = 92 Then
                                    tFName = "Doctor : " & tLName
                                    ' get_default returns a list string. The parsing below expects
                                    ' each entry as name~phone~address, with each entry ended by
                                    ' "|".
                                    tSql = get_default("Doctors")
                                Else
                                    tFName = "Dentist : " & tLName
                                    tSql = get_default("Dentists")
                                End If
                                ' A "|" is put in front of both the list and the name, so the name
                                ' matches only at the start of an entry, the first entry included.
                                ' For example, the list "Dr A~555~1 Road|" with the name "Dr A"
                                ' gives j = 1, then phone "555" and address "1 Road".
                                j = InStr("|" & tSql, "|" & tLName & "~")
                                If j > 0 Then
                                    ' j counts positions in the prefixed string, so this cut
                                    ' starts one character into the name. The next "~" found is
                                    ' still the one ending the name, because the match required a
                                    ' "~" right after it.
                                    tLName = sRight(tSql, Len(tSql) - j)
                                    j = InStr(tLName, "~")
                                    If j > 0 Then
                                        tLName = sRight(tLName, Len(tLName) - j)
                                        j = InStr(tLName, "~")
                                        If j > 0 Then
                                            ' Chr(9) tabs indent the phone and address lines under
                                            ' the Doctor or Dentist label.
                                            tFName = tFName & "\par " & Chr(9) & Chr(9) & "Phone : " & sLeft(tLName, j - 1)
                                            tLName = sRight(tLName, Len(tLName) - j)
                                            ' The address is added only when a "|" follows it. An
                                            ' entry at the end of the list without a closing "|"
                                            ' therefore shows the phone alone.
                                            j = InStr(tLName, "|")
                                            If j > 0 Then
                                                tFName = tFName & "\par " & Chr(9) & Chr(9) & "Address : " & sLeft(tLName, j - 1)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        'yes & no fields
                        Case 50, 51, 52, 53, 54, 55, 56, 57, 79, 80, 84, 85, 86
                            ' These columns print No for anything except "True", including an
                            ' empty field, so they never reach the blank step below.
                            tLName = "" & tdata.Rows(0)(lCol - 300)
                            If tLName = "True" Then
                                tFName = "Yes"
                            Else
                                tFName = "No"
                            End If
                        Case 58, 60, 61, 62, 63, 64, 65, 66, 67, 68, 69, 70, 71, 72, 73, 74, 75, 76, 77, 78, 81, 83, 87, 89, 90
                            ' These codes and Case Else both return the column text unchanged. The
                            ' separate list makes no difference to the result.
                            tFName = "" & tdata.Rows(0)(lCol - 300)
                        Case Else
                            tFName = "" & tdata.Rows(0)(lCol - 300)
                    End Select
                    ' Only empty values get blanks. The yes/no codes always hold Yes or No by now,
                    ' so their case below does not change anything reached from the row.
                    If tFName = "" Then
                        Select Case lCol - 300
                            'underline 0
                            Case 1, 2, 3, 11, 12, 13, 14, 18, 19, 20, 21, 22, 23, 24, 28, 29, 30, 31, 32, 33, 37, 38, 39, 40, 41, 42, 43, 45, 47, 48, 64, 65, 66, 67, 87, 88, 91, 95
                                If tFName = "" Then
                                    tFName = "_______________________________________"
                                End If
                            'yes & no fields
                            Case 50, 51, 52, 53, 54, 55, 56, 57, 79, 80, 84, 85, 86
                                If tFName = "True" Then
                                    tFName = "Yes"
                                Else
                                    If tFName = "False" Then
                                        tFName = "No"
                                    Else
                                        tFName = "Yes  /  No"
                                    End If
                                End If
                            ' Codes 392 and 393 with no doctor or dentist name fall into this list
                            ' and get three underline lines.
                            Case 44, 60, 61, 62, 63, 68, 69, 70, 71, 72, 73, 74, 81, 82, 83, 92, 93
                                If tFName = "" Then
                                    tFName = sUnderline & sUnderline & sUnderline
                                End If
                                'underline 1 line
                            Case 4, 5, 6, 7, 8, 9, 15, 16, 17, 25, 26, 27, 34, 35, 36, 58, 59
                                ' Set without rechecking tFName, which is already known to be
                                ' empty at this point.
                                tFName = "__________________"
                        End Select
                    End If
                Else
                    If tFName = "" Then
                        Select Case lCol - 300
                            'underline 0
                            Case 1, 2, 3, 11, 12, 13, 14, 18, 19, 20, 21, 22, 23, 24, 28, 29, 30, 31, 32, 33, 37, 38, 39, 40, 41, 42, 43, 45, 47, 48, 64, 65, 66, 67, 87, 88, 91, 95
                                If tFName = "" Then
                                    tFName = "_______________________________________"
                                End If
                            'yes & no fields
                            Case 50, 51, 52, 53, 54, 55, 56, 57, 79, 80, 84, 85, 86
                                If tFName = "True" Then
                                    tFName = "Yes"
                                Else
                                    If tFName = "False" Then
                                        tFName = "No"
                                    Else
                                        tFName = "Yes  /  No"
                                    End If
                                End If
                            Case 44, 60, 61, 62, 63, 68, 69, 70, 71, 72, 73, 74, 81, 82, 83, 92, 93
                                If tFName = "" Then
                                    tFName = sUnderline & sUnderline & sUnderline
                                End If
                                'underline 1 line
                            Case 4, 5, 6, 7, 8, 9, 15, 16, 17, 25, 26, 27, 34, 35, 36, 58, 59
                                tFName = "__________________"
                        End Select
                    End If
                End If
            End If
            tdata.Dispose()
            trs.Dispose()
        ElseIf lCol > 500 And lCol < 800 Then
            'participant details
            If sLeft(lrecid.ToString() & "    ", 4) = "8888" Then
                tLName = lrecid.ToString()
                tLName = sRight(tLName, Len(tLName) - 4)
                ' Val turns the remaining digits into the Students ID. An ID of exactly 8888
                ' leaves no digits, so the query asks for ID 0.
                l = Val(tLName)
                trs = New WDABase
                trs.OpenConnection() 
                trs.SQL = "Select * from [Students] WHERE [ID] = " & l 
                trs.InitialiseCommand() 
                trs.InitialiseDataAdapter() 
                tdata = New data.DataTable 
                trs.FillDataTable( tdata )
                tLName = ""
                tFName = ""
                If tdata.Rows.Count > 0 Then
                    ' Codes are remapped to Students columns only when a row exists, so 501
                    ' becomes 520 and reads column 20. The If chain runs once, so a remapped value
                    ' is never remapped again.
                    If lCol = 501  Then
                        lCol = 520
                    ElseIf lCol = 502 Then
                        lCol = 900
                    ElseIf lCol = 503 Then
                        ' Code 503 returns this fixed label. Like 502, it is moved to 900 so that
                        ' no column is read.
                        tFName = "Student's caregiver"
                        lCol = 900
                    ElseIf lCol = 508 Then
                        lCol = 521
                    ElseIf lCol = 509 Then
                        lCol = 522
                    ElseIf lCol = 510 Then
                        lCol = 523
                    ElseIf lCol = 511 Then
                        lCol = 524
                    ElseIf lCol = 512 Then
                        lCol = 525
                    ElseIf lCol = 513 Then
                        lCol = 527
                    ElseIf lCol = 514 Or lCol = 515 Then
                        lCol = 528
                    ElseIf lCol = 531 Then
                        lCol = 587
                    End If
                    ' Only codes still below 700 read a column, which leaves 502 empty and 503
                    ' with its fixed label.
                    If lCol < 700 Then
                        Select Case lCol - 500
                            ' Columns 37 to 44, 94, 96 and 105 are booleans: "True" gives Yes and
                            ' anything else No.
                            Case 37 To 44, 94, 96, 105
                                tLName = "" & tdata.Rows(0)(lCol - 500)
                                If tLName = "True" Then
                                    tFName = "Yes"
                                Else
                                    tFName = "No"
                                End If
                            Case Else
                                tFName = "" & tdata.Rows(0)(lCol - 500)
                        End Select
                    End If
                End If
                ' No underline blanks are added on the 8888 and 9999 paths. An empty field or a
                ' missing row returns an empty string.
                tdata.Dispose()
                trs.Dispose()
            ElseIf sLeft(lrecid.ToString() & "    ", 4) = "9999" Then
                ' The 9999 prefix reads a Students row the same way but maps the same codes to
                ' other columns, for example 501 to column 29 instead of 20.
                tLName = lrecid.ToString()
                tLName = sRight(tLName, Len(tLName) - 4)
                l = Val(tLName)
                trs = New WDABase
                trs.OpenConnection() 
                trs.SQL = "Select * from [Students] WHERE [ID] = " & l 
                trs.InitialiseCommand() 
                trs.InitialiseDataAdapter() 
                tdata = New data.DataTable 
                trs.FillDataTable( tdata )
                tLName = ""
                tFName = ""
                If tdata.Rows.Count > 0 Then
                    If lCol = 501  Then
                        lCol = 529
                    ElseIf lCol = 502 Then
                        lCol = 900
                    ElseIf lCol = 503 Then
                        tFName = "Student's caregiver"
                        lCol = 900
                    ElseIf lCol = 508 Then
                        lCol = 530
                    ElseIf lCol = 509 Then
                        lCol = 531
                    ElseIf lCol = 510 Then
                        lCol = 532
                    ElseIf lCol = 511 Then
                        lCol = 533
                    ElseIf lCol = 512 Then
                        lCol = 534
                    ElseIf lCol = 513 Then
                        lCol = 536
                    ElseIf lCol = 514 Or lCol = 515 Then
                        lCol = 537
                    ElseIf lCol = 531 Then
                        lCol = 588
                    End If
                    If lCol < 700 Then
                        Select Case lCol - 500
                            Case 37 To 44, 94, 96, 105
                                tLName = "" & tdata.Rows(0)(lCol - 500)
                                If tLName = "True" Then
                                    tFName = "Yes"
                                Else
                                    tFName = "No"
                                End If
                            Case Else
                                tFName = "" & tdata.Rows(0)(lCol - 500)
                        End Select
                    End If
                End If
                tdata.Dispose()
                trs.Dispose()
            Else
                'staff table
                trs = New WDABase
                trs.OpenConnection() 
                ' Any other ID is a Staff row ID, and the code reads Staff column lCol - 500 with
                ' no remapping.
                trs.SQL = "Select * from [Staff] WHERE [ID] = " & lrecid 
                trs.InitialiseCommand() 
                trs.InitialiseDataAdapter() 
                tdata = New data.DataTable 
                trs.FillDataTable( tdata )
                tLName = ""
                tFName = ""
                If tdata.Rows.Count > 0 Then
                    If lCol < 700 Then
                        Select Case lCol - 500
                            Case 37 To 44, 94, 96, 105
                                tLName = "" & tdata.Rows(0)(lCol - 500)
                                If tLName = "True" Then
                                    tFName = "Yes"
                                Else
                                    tFName = "No"
                                End If
                            Case Else
                                tFName = "" & tdata.Rows(0)(lCol - 500)
                        End Select
                    End If
                End If
                tdata.Dispose()
                trs.Dispose()
                ' Unlike on the prefixed paths, empty Staff values get blanks. The boolean codes
                ' reach this only with no row, and then print "Yes  /  No" because tLName is
                ' empty.
                If tFName = "" Then
                    Select Case lCol - 500
                        'underline 0
                        Case 1, 2, 3, 4, 28, 36
                            If tFName = "" Then
                                tFName = "_______________________________________"
                            End If
                        Case 37, 38, 39, 40, 41, 42, 43, 44, 94, 96
                            If tLName = "True" Then
                                tFName = "Yes"
                            Else
                                If tLName = "False" Then
                                    tFName = "No"
                                Else
                                    tFName = "Yes  /  No"
                                End If
                            End If
                        Case 5, 12, 14, 15, 16, 18, 33, 34, 35, 46, 47
                            If tFName = "" Then
                                tFName = sUnderline & sUnderline & sUnderline
                            End If
                            'underline 1 line
                        Case 6, 7, 8, 9, 10, 13, 29, 30, 31, 32
                            If tFName = "" Then
                                tFName = "______________"
                            End If
                    End Select
                End If
            End If
        ElseIf lCol > 800 And lCol < 950 Then
            'staff details
            trs = New WDABase
            trs.OpenConnection() 
            ' Codes 801 to 949 read Staff column lCol - 800 with the same ID as the participant
            ' Staff path, but with a different base.
            trs.SQL = "Select * from [Staff] WHERE [ID] = " & lrecid 
            trs.InitialiseCommand() 
            trs.InitialiseDataAdapter() 
            tdata = New data.DataTable 
            trs.FillDataTable( tdata )
            tFName = ""
            If tdata.Rows.Count > 0 Then
                If lCol < 980 Then
                    Select Case lCol - 800
                        'yes & no fields
                        Case 38, 39, 40, 41, 42, 43, 44, 72, 73, 74, 75, 79, 80, 81, 82, 83, 84, 85, 86, 87, 89, 94, 96
                            ' For these columns, "True" gives Yes and anything else No, an empty
                            ' field included.
                            tLName = "" & tdata.Rows(0)(lCol - 800)
                            If tLName = "True" Then
                                tFName = "Yes"
                            Else
                                tFName = "No"
                            End If
                        Case 45, 47, 48, 49, 50, 51, 52, 53, 54, 55, 56, 57, 58, 59, 60, 61, 62, 63, 64, 65, 66, 67, 68, 69, 70, 71, 76, 78, 88, 90, 92, 93, 95
                            ' These codes and Case Else both return the column text unchanged.
                            tFName = "" & tdata.Rows(0)(lCol - 800)
                        Case Else
                            tFName = "" & tdata.Rows(0)(lCol - 800)
                    End Select
                End If
            End If
            ' No blanks are substituted in this branch. An empty field or a missing row returns an
            ' empty string.
            tdata.Dispose()
            trs.Dispose()
        Else
            'activity underlines
            tFName = ""
        End If
        ' Every branch ends here. CRLF pairs are replaced first and any lone CR after that, so
        ' each break becomes one " \par " with no LF left behind. For example, "a" CRLF "b"
        ' becomes "a \par b".
        j = InStr(tFName, Chr(13) & Chr(10)) 'vbcrlf 
        Do While j > 0
            ' Len - j - 1 skips both characters of the pair.
            tFName = sLeft(tFName, j - 1) & " \par " & sRight(tFName, Len(tFName) - j - 1)
            j = InStr(tFName, Chr(13) & Chr(10)) 'vbcrlf 
        Loop
        j = InStr(tFName, Chr(13))
        Do While j > 0
            ' Len - j skips only the single CR. Line feeds that are not part of a CRLF pair are
            ' left as they are.
            tFName = sLeft(tFName, j - 1) & " \par " & sRight(tFName, Len(tFName) - j)
            j = InStr(tFName, Chr(13))
        Loop
        Return tFName
    End Function
End Class

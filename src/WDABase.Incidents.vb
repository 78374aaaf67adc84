Imports System.Data.OleDb
Partial Public Class WDABase
    Implements IDisposable

    ''' <summary>
    ''' Saves one incident from the shared sIDetails array, where index 0 holds the record ID and
    ''' indexes 1 to 25 hold the column values. sFieldsin is a comma-separated list of bracketed
    ''' column names such as "[Location],[IDate]". An lIRec of -999 means insert, and any other
    ''' value means update the row whose ID is in sIDetails(0). OLE DB binds "?" placeholders by
    ''' position, so each branch adds its parameters in the same order as the columns in its SQL.
    ''' Each listed name must exactly match one of the Case labels, because a name with no matching
    ''' Case gets a placeholder here but no value.
    ''' </summary>
    Public Sub save_incident(ByRef lIRec As Long, ByVal sFieldsin As String)
        Dim bNewIncident As Boolean
        If lIRec = -999 Then 'New incident - not yet created
            bNewIncident = True
            Dim sFields As String = sFieldsin
            Dim i, ii As Integer
            Dim sFld, sParams, sFieldsplusa As String
            Dim sThisField As String
            sParams = "("
            sFieldsplusa = ""
            ' Walks the list comma by comma, adding one "?" per column. Example:
            ' "[Location],[IDate]" finds a comma at 11, which gives "(?," and "[Location],". The
            ' remainder "[IDate]" has no comma, so the result is "(?,?)" with the same two names.
            i = InStr(sFields, ",")
            Do While i > 0
                sParams = sParams & "?,"
                sFieldsplusa = sFieldsplusa & sLeft(sFields, i - 1) & ","
                sFields = sRight(sFields, Len(sFields) - i)
                i = InStr(sFields, ",")
            Loop
            sParams = sParams & "?)"
            sFieldsplusa = sFieldsplusa & sFields
            SQL = "INSERT INTO [Incidents] (" & sFieldsplusa & ") VALUES " & sParams
            InitialiseCommand()
            ii = 0
            ' The extra comma means the last name is also followed by a comma, so the same InStr
            ' loop picks it up instead of needing a separate final step.
            sFieldsin = sFieldsin & ","
            i = InStr(sFieldsin, ",")
            Do While i > 0
                sFld = sLeft(sFieldsin, i - 1)
                sFieldsin = sRight(sFieldsin, Len(sFieldsin) - i)
                Select Case sFld
                    Case "[Event ID]"
                        ' Numeric columns go through Val, which turns empty or non-numeric text
                        ' into 0. Prefixing "" turns a Nothing element into an empty string before
                        ' conversion.
                        Command.Parameters.AddWithValue(sFld, Val("" & sIDetails(1)))
                    Case "[Location]"
                        ' Text columns go through choppit with a length that depends on the column
                        ' (30 here, 10 for dates and times, 100 for the weather comment). Long
                        ' free-text columns such as [Types] and [General comment] are passed as
                        ' they are.
                        Command.Parameters.AddWithValue(sFld, choppit("" & sIDetails(2), 30))
                    Case "[IDate]"
                        Command.Parameters.AddWithValue(sFld, choppit("" & sIDetails(3), 10))
                    Case "[ITime]"
                        Command.Parameters.AddWithValue(sFld, choppit("" & sIDetails(4), 10))
                    Case "[Severity]"
                        Command.Parameters.AddWithValue(sFld, choppit("" & sIDetails(5), 20))
                    Case "[Types]"
                        Command.Parameters.AddWithValue(sFld, "" & sIDetails(6))
                    Case "[Days lost]"
                        Command.Parameters.AddWithValue(sFld, Val("" & sIDetails(7)))
                    Case "[Ended participation]"
                        Command.Parameters.AddWithValue(sFld, Val("" & sIDetails(8)))
                    Case "[Weather]"
                        Command.Parameters.AddWithValue(sFld, "" & sIDetails(9))
                    Case "[Weather comment]"
                        Command.Parameters.AddWithValue(sFld, choppit("" & sIDetails(10), 100))
                    Case "[Injury]"
                        Command.Parameters.AddWithValue(sFld, "" & sIDetails(11))
                    Case "[Injury other]"
                        Command.Parameters.AddWithValue(sFld, choppit("" & sIDetails(12), 30))
                    Case "[Event type]"
                        Command.Parameters.AddWithValue(sFld, choppit("" & sIDetails(13), 60))
                    Case "[Activity]"
                        Command.Parameters.AddWithValue(sFld, "" & sIDetails(14))
                    Case "[Activity other]"
                        Command.Parameters.AddWithValue(sFld, choppit("" & sIDetails(15), 30))
                    Case "[In charge]"
                        Command.Parameters.AddWithValue(sFld, choppit("" & sIDetails(16), 50))
                    Case "[Age]"
                        Command.Parameters.AddWithValue(sFld, Val("" & sIDetails(17)))
                    Case "[Gender]"
                        Command.Parameters.AddWithValue(sFld, choppit("" & sIDetails(18), 10))
                    Case "[Position]"
                        Command.Parameters.AddWithValue(sFld, choppit("" & sIDetails(19), 50))
                    Case "[General comment]"
                        Command.Parameters.AddWithValue(sFld, "" & sIDetails(20))
                    Case "[FUWho]"
                        Command.Parameters.AddWithValue(sFld, choppit("" & sIDetails(21), 50))
                    Case "[FUAction]"
                        Command.Parameters.AddWithValue(sFld, "" & sIDetails(22))
                    Case "[FUDate]"
                        Command.Parameters.AddWithValue(sFld, choppit("" & sIDetails(23), 10))
                    Case "[FUResponsible]"
                        Command.Parameters.AddWithValue(sFld, choppit("" & sIDetails(24), 30))
                    Case "[FUComment]"
                        Command.Parameters.AddWithValue(sFld, "" & sIDetails(25))
                End Select
                i = InStr(sFieldsin, ",")
            Loop
        Else 'an existing incident to be updated
            ' The update branch builds "col = ?," pairs and a matching value list in one pass. A
            ' name with no matching Case is skipped entirely, so the placeholders and values stay
            ' in step. Apart from [Ended participation], the values here are passed as plain
            ' strings, without the Val or choppit applied on insert.
            Dim sFields As String = ""
            Dim sFld, sValues As String
            Dim sThisField As String = ""
            Dim lValues As New List(Of Object)
            bNewIncident = False

            'Only update and add fields for which user is authorised
            sFieldsin = sFieldsin & ","
            Dim i As Integer
            i = InStr(sFieldsin, ",")
            Do While i > 0
                sFld = sLeft(sFieldsin, i - 1)
                sFieldsin = sRight(sFieldsin, Len(sFieldsin) - i)
                Select Case sFld
                    Case "[Event ID]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(1))
                    Case "[Location]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(2))
                    Case "[IDate]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(3))
                    Case "[ITime]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(4))
                    Case "[Severity]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(5))
                    Case "[Types]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(6))
                    Case "[Days lost]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(7))
                    Case "[Ended participation]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add(Val("" & sIDetails(8)))
                    Case "[Weather]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(9))
                    Case "[Weather comment]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(10))
                    Case "[Injury]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(11))
                    Case "[Injury other]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(12))
                    Case "[Event type]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(13))
                    Case "[Activity]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(14))
                    Case "[Activity other]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(15))
                    Case "[In charge]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(16))
                    Case "[Age]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(17))
                    Case "[Gender]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(18))
                    Case "[Position]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(19))
                    Case "[General comment]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(20))
                    Case "[FUWho]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(21))
                    Case "[FUAction]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(22))
                    Case "[FUDate]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(23))
                    Case "[FUResponsible]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(24))
                    Case "[FUComment]"
                        sFields = sFields & sFld & " = ?,"
                        lValues.Add("" & sIDetails(25))
                End Select
                i = InStr(sFieldsin, ",")
            Loop

            'removes the trailling , at the end of the string
            If sRight(sFields, 1) = "," Then
                sFields = sLeft(sFields, Len(sFields) - 1)
            End If
            ' The WHERE placeholder comes after every SET placeholder, so the ID value must be
            ' added to lValues last.
            SQL = "UPDATE [Incidents] SET " & sFields & " WHERE [ID] = ?"
            lValues.Add(Val("" & sIDetails(0)))

            InitialiseCommand()
            For Each sValue As Object In lValues
                ' Every parameter is named "?" because OleDb ignores the names and binds strictly
                ' by the order they are added.
                Command.Parameters.AddWithValue("?", sValue)
            Next
        End If
        ' Both branches end here with Command already built by InitialiseCommand from the SQL set
        ' above, so one open, execute and close serves insert and update alike.
        OpenConnection()
        Dim iCount As Integer = Command.ExecuteNonQuery()
        CloseConnection()

        If bNewIncident Then
            'update lirec with the record number of the incident just appended
            Dim oDR As WDABase = New WDABase()
            oDR.OpenConnection()
            ' Finds the new row by matching the Location text. It applies the same choppit length
            ' of 30 used on insert, so the compared value equals what was stored. twinapostrophes
            ' prepares the text for the quoted literal. Prefixing '' & makes a Null Location
            ' compare as an empty string. Sorting by ID descending puts the most recent matching
            ' row first.
            oDR.SQL = "Select [ID] from [Incidents] where '' & [Location] = '" & twinapostrophes(choppit("" & sIDetails(2), 30)) & "' order by ID DESC"
            oDR.InitialiseCommand()
            oDR.InitialiseDataAdapter()
            Dim tblID As DataTable = New DataTable
            oDR.FillDataTable(tblID)
            If tblID.Rows.Count > 0 Then
                ' lIRec is ByRef, so the caller gets the new ID. Storing it in sIDetails(0) lets a
                ' later call with that ID update this same row. If no row matches, lIRec stays
                ' -999.
                lIRec = CLng(Val(tblID.Rows(0).Item(0)))
                sIDetails(0) = lIRec.ToString
            End If
            oDR.CloseConnection()
            oDR.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Adds a link row between an incident and a student. The numeric incident ID is written into
    ''' the SQL text, while the student text value goes through a parameter.
    ''' </summary>
    Public Sub save_student_incident(ByVal lirec As Long, ByVal ssms As String)
        SQL = "INSERT INTO [Student incidents] ([Incident ID],[Student SMS]) VALUES (" & lirec & ",?)"
        InitialiseCommand()
        Command.Parameters.AddWithValue("[Student SMS]", "" & ssms)

        OpenConnection()
        Dim iCount As Integer = Command.ExecuteNonQuery()
        CloseConnection()
    End Sub
    ''' <summary>
    ''' Both values are Longs, so they are placed straight into the SQL text as numbers, and the
    ''' command carries no parameters.
    ''' </summary>
    Public Sub save_staff_incident(ByVal lirec As Long, ByVal srec As Long)
        SQL = "INSERT INTO [Staff incidents] ([Incident ID],[Staff ID]) VALUES (" & lirec & "," & srec & ")"
        InitialiseCommand()

        OpenConnection()
        Dim iCount As Integer = Command.ExecuteNonQuery()
        CloseConnection()
    End Sub
    ''' <summary>
    ''' Removes only the link row that matches both the incident ID and the student value, and
    ''' leaves the incident itself untouched. "Delete * from" is the Access form of DELETE.
    ''' </summary>
    Public Sub delete_student_incident(ByVal lirec As Long, ByVal ssms As String)
        SQL = "Delete * from [Student incidents] where [Incident ID] = " & lirec & " and [Student SMS] = ?"
        InitialiseCommand()
        Command.Parameters.AddWithValue("[Student SMS]", "" & ssms)

        OpenConnection()
        Dim iCount As Integer = Command.ExecuteNonQuery()
        CloseConnection()
    End Sub
    ''' <summary>
    ''' Removes the single staff link that matches both IDs. Both values are numeric and written
    ''' straight into the SQL text.
    ''' </summary>
    Public Sub delete_staff_incident(ByVal lirec As Long, ByVal srec As Long)
        SQL = "Delete * from [Staff incidents] where [Incident ID] = " & lirec & " and [Staff ID] = " & srec
        InitialiseCommand()

        OpenConnection()
        Dim iCount As Integer = Command.ExecuteNonQuery()
        CloseConnection()
    End Sub
    ''' <summary>
    ''' Saves a document from the shared sDocDetails array, where index 0 is the ID and indexes 1 to
    ''' 9 hold the column values. It follows the same insert or update pattern as save_incident,
    ''' with -999 in lIRec marking a new record. An empty sFieldsin on insert selects a fixed set of
    ''' nine columns.
    ''' </summary>
    Public Sub save_document(ByRef lIRec As Long, ByVal sFieldsin As String)
        Dim bNewDocument As Boolean
        bNewDocument = False
        Dim sFields As String = ""
        Dim i, ii As Integer
        Dim sParams As String

        If lIRec = -999 Then 'New document - not yet created

            Dim sFieldsplusa As String
            bNewDocument = True
            If sFieldsin = "" Then
                ' The default order puts [Position], [Width] and [Height] together. Parameters are
                ' added in this list order, not in array-index order.
                sFieldsplusa = "[Title],[Type],[Contents],[Logo],[Position],[Width],[Height],[Official],[Format]"
                sParams = "(?,?,?,?,?,?,?,?,?)"
            Else
                sFields = sFieldsin
                sParams = "("
                sFieldsplusa = ""
                i = InStr(sFields, ",")
                Do While i > 0
                    sParams = sParams & "?,"
                    sFieldsplusa = sFieldsplusa & sLeft(sFields, i - 1) & ","
                    sFields = sRight(sFields, Len(sFields) - i)
                    i = InStr(sFields, ",")
                Loop
                sParams = sParams & "?)"
                sFieldsplusa = sFieldsplusa & sFields
            End If
            ' For either the default list or a caller-supplied one, sFieldsplusa ends up as the
            ' column list. It is then reused below to drive the parameter loop, so placeholders
            ' and values line up.
            SQL = "INSERT INTO [Documents] (" & sFieldsplusa & ") VALUES " & sParams
            InitialiseCommand()

            ii = 0
            sFieldsplusa = sFieldsplusa & ","
            i = InStr(sFieldsplusa, ",")
            Dim sFld As String
            Do While i > 0
                sFld = sLeft(sFieldsplusa, i - 1)
                sFieldsplusa = sRight(sFieldsplusa, Len(sFieldsplusa) - i)
                Select Case sFld
                    Case "[ID]"
                        Command.Parameters.AddWithValue(sFld, Val("" & sDocDetails(0)))
                    Case "[Title]"
                        Command.Parameters.AddWithValue(sFld, choppit("" & sDocDetails(1), 50))
                    Case "[Type]"
                        Command.Parameters.AddWithValue(sFld, choppit("" & sDocDetails(2), 12))
                    Case "[Contents]"
                        Command.Parameters.AddWithValue(sFld, "" & sDocDetails(3))
                    Case "[Logo]"
                        Command.Parameters.AddWithValue(sFld, choppit("" & sDocDetails(4), 60))
                    Case "[Position]"
                        Command.Parameters.AddWithValue(sFld, choppit("" & sDocDetails(5), 5))
                    ' [Height] reads index 7 and [Width] reads index 6. The order of the Cases
                    ' does not matter, because each parameter is added when its column name is
                    ' reached in the list.
                    Case "[Height]"
                        Command.Parameters.AddWithValue(sFld, choppit("" & sDocDetails(7), 5))
                    Case "[Width]"
                        Command.Parameters.AddWithValue(sFld, choppit("" & sDocDetails(6), 5))
                    Case "[Official]"
                        ' Only the exact string "1" counts as True. Any other value, including
                        ' empty, stores False.
                        If sDocDetails(8) = "1" Then
                            Command.Parameters.AddWithValue(sFld, True)
                        Else
                            Command.Parameters.AddWithValue(sFld, False)
                        End If
                    Case "[Format]"
                        Command.Parameters.AddWithValue(sFld, Val("" & sDocDetails(9)))
                End Select

                i = InStr(sFieldsplusa, ",")
            Loop
        Else 'an existing document to be updated
            ' Update path for documents. It collects "col = ?," pairs in sThisField and the values
            ' in lValues, in the same order.
            Dim sFld, sValues As String
            Dim sThisField As String = ""
            Dim lValues As New List(Of Object)
            bNewDocument = False

            'Only update and add fields for which user is authorised
            sFields = sFieldsin & ","
            i = InStr(sFields, ",")
            Do While i > 0
                sFld = sLeft(sFields, i - 1)
                sFields = sRight(sFields, Len(sFields) - i)
                Select Case sFld
                    Case "[ID]"
                        sThisField = sThisField & sFld & " = ?,"
                        lValues.Add(Val("" & sDocDetails(0)))
                    Case "[Title]"
                        sThisField = sThisField & sFld & " = ?,"
                        lValues.Add("" & choppit(sDocDetails(1), 50))
                    Case "[Type]"
                        sThisField = sThisField & sFld & " = ?,"
                        lValues.Add("" & sDocDetails(2))
                    Case "[Contents]"
                        sThisField = sThisField & sFld & " = ?,"
                        lValues.Add("" & sDocDetails(3))
                    Case "[Logo]"
                        sThisField = sThisField & sFld & " = ?,"
                        lValues.Add("" & sDocDetails(4))
                    Case "[Position]"
                        sThisField = sThisField & sFld & " = ?,"
                        ' On update, [Position], [Width] and [Height] go through choppit to length
                        ' 5 and are then converted with Val, so they are sent as numbers. The
                        ' insert path sends the same columns as text.
                        lValues.Add(Val("" & choppit(sDocDetails(5), 5)))
                    Case "[Width]"
                        sThisField = sThisField & sFld & " = ?,"
                        lValues.Add(Val("" & choppit(sDocDetails(6), 5)))
                    Case "[Height]"
                        sThisField = sThisField & sFld & " = ?,"
                        lValues.Add(Val("" & choppit(sDocDetails(7), 5)))
                    Case "[Official]"
                        sThisField = sThisField & sFld & " = ?,"
                        ' [Official] is sent here as the raw text of sDocDetails(8), while the
                        ' insert path turns it into a Boolean.
                        lValues.Add("" & sDocDetails(8))
                    Case "[Format]"
                        sThisField = sThisField & sFld & " = ?,"
                        lValues.Add(Val("" & sDocDetails(9)))
                End Select
                i = InStr(sFields, ",")
            Loop

            'removes the trailling , at the end of the string
            If sRight(sThisField, 1) = "," Then
                sThisField = sLeft(sThisField, Len(sThisField) - 1)
            End If
            ' As in save_incident, the ID is added after the SET values so that it binds to the
            ' WHERE placeholder.
            SQL = "UPDATE [Documents] SET " & sThisField & " WHERE [ID] = ?"
            lValues.Add(Val("" & sDocDetails(0)))

            InitialiseCommand()
            For Each sValue As Object In lValues
                Command.Parameters.AddWithValue("?", sValue)
            Next
        End If
        ' This single execute serves both the insert and the update command built above.
        OpenConnection()
        Dim iCount As Integer = Command.ExecuteNonQuery()
        CloseConnection()
        If bNewDocument Then
            'update lirec with the record number of the document just appended
            Dim oDR As WDABase = New WDABase()
            oDR.OpenConnection()
            ' Gets the new document's ID by matching the Title after applying the same choppit
            ' length of 50 used on insert. With descending ID order, the newest document with that
            ' title wins.
            oDR.SQL = "Select [ID] from [Documents] where '' & [Title] = '" & twinapostrophes(choppit("" & sDocDetails(1), 50)) & "' order by ID DESC"
            oDR.InitialiseCommand()
            oDR.InitialiseDataAdapter()
            Dim tblID As DataTable = New DataTable
            oDR.FillDataTable(tblID)
            If tblID.Rows.Count > 0 Then
                ' Hands the new ID back through the ByRef lIRec and also stores it in
                ' sDocDetails(0). If no row matches, both are left unchanged.
                lIRec = CLng(Val(tblID.Rows(0).Item(0)))
                sDocDetails(0) = lIRec.ToString
            End If
            oDR.CloseConnection()
            oDR.Dispose()
        End If
    End Sub
End Class

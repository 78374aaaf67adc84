' Saves, deletes and logs records in the [Appointments] and [Emails] tables through OleDb, using
' the SQL text and Command held by the WDABase object. Each method sets SQL, calls
' InitialiseCommand, adds positional parameters, then opens the connection, executes and closes
' it. That order matters because the parameters attach to the command InitialiseCommand builds
' from SQL. Appointment values are read by fixed index from sAppDetails and email values from
' sEmail. save_appointment inserts when the record id is zero, otherwise builds an UPDATE from a
' list of field names, and after an insert looks the new ID up through a second WDABase instance.
Imports System.Data.OleDb


Partial Public Class WDABase
	Implements IDisposable


    ''' <summary>
    ''' lRecid is ByRef: zero means insert, and after an insert it receives the ID of the matching
    ''' row, staying zero if none is found. sFieldsin is only read on update, as bracketed names
    ''' joined by commas such as "[Student],[Purpose]"; names not in the Select Case are skipped.
    ''' </summary>
    Public Sub save_appointment(ByRef lRecid As Long, ByVal sFieldsin As String)
        'Update existing else New record

        Dim bNewAppointment As Boolean
        Dim iPos As Integer
        Dim iFeeAdjusted As Integer
        Dim sField As String
        Dim sFields As String
        Dim dt As DataTable
        Dim oDB As WDABase
        Dim sValues As New List(Of String)
        Dim sValue As String

        If lRecid = 0 Then
            bNewAppointment = True
            ' The two _complete columns are written as literal True, so there are seven
            ' placeholders. OleDb binds "?" by position, so the AddWithValue calls must follow the
            ' column order; the names given to them play no part in binding.
            SQL = "INSERT INTO [Appointments] " & "([Student],[Student_ID],[Notified],[Appointment_date],[Appointment_time],[Date_made],[Before_complete],[After_complete],[User]) VALUES (?,?,?,?,?,?,True,True,?)"
            InitialiseCommand()
            Command.Parameters.AddWithValue("[Student]", "" & choppit(sAppDetails(3), 60))
            Command.Parameters.AddWithValue("[Student_ID]", "" & sAppDetails(4))
            Command.Parameters.AddWithValue("[Notified]", "" & sAppDetails(7))
            Command.Parameters.AddWithValue("[Appointment_date]", "" & choppit(sAppDetails(1), 10))
            Command.Parameters.AddWithValue("[Appointment_time]", "" & choppit(sAppDetails(2), 8))
            Command.Parameters.AddWithValue("[Date_made]", "" & choppit(sAppDetails(5), 10))
            Command.Parameters.AddWithValue("[User]", "" & sAppuser)
        Else
            sFields = ""
            bNewAppointment = False
            ' The added comma terminates the last name: "[Student],[Purpose]" becomes
            ' "[Student],[Purpose],", the loop takes "[Student]" then "[Purpose]", and InStr then
            ' returns 0.
            sFieldsin = sFieldsin & ","
            iPos = InStr(sFieldsin, ",")

            Do While iPos > 0
                sField = sLeft(sFieldsin, iPos - 1)
                sFieldsin = sRight(sFieldsin, Len(sFieldsin) - iPos)
                ' Each matched name appends "name = ?," and pushes its value in the same order,
                ' keeping placeholders and sValues aligned. The two _complete fields take an
                ' inline True/False instead, true only when the detail is exactly the string
                ' "True".
                Select Case sField
                    Case "[Student]"
                        sFields = sFields & sField & " = ?,"
                        sValues.Add(choppit(sAppDetails(3), 60))
                    Case "[Appointment_date]"
                        sFields = sFields & sField & " = ?,"
                        sValues.Add(choppit(sAppDetails(1), 10))
                    Case "[Appointment_time]"
                        sFields = sFields & sField & " = ?,"
                        sValues.Add(choppit(sAppDetails(2), 8))
                    Case "[Student_ID]"
                        sFields = sFields & sField & " = ?,"
                        sValues.Add(sAppDetails(4))
                    Case "[Date_made]"
                        sFields = sFields & sField & " = ?,"
                        sValues.Add(choppit(sAppDetails(5), 10))
                    Case "[Purpose]"
                        sFields = sFields & sField & " = ?,"
                        sValues.Add(choppit(sAppDetails(6), 40))
                    Case "[Notified]"
                        sFields = sFields & sField & " = ?,"
                        sValues.Add(choppit(sAppDetails(7), 20))
                    Case "[Before]"
                        sFields = sFields & sField & " = ?,"
                        sValues.Add(sAppDetails(8))
                    Case "[Before_complete]"
                        If sAppDetails(9) = "True" Then
                            sFields = sFields & sField & " = True,"
                        Else
                            sFields = sFields & sField & " = False,"
                        End If
                    Case "[Details]"
                        sFields = sFields & sField & " = ?,"
                        sValues.Add(sAppDetails(10))
                    Case "[After]"
                        sFields = sFields & sField & " = ?,"
                        sValues.Add(sAppDetails(11))
                    Case "[After_date]"
                        sFields = sFields & sField & " = ?,"
                        sValues.Add(choppit(sAppDetails(12), 10))
                    Case "[After_complete]"
                        If sAppDetails(13) = "True" Then
                            sFields = sFields & sField & " = True,"
                        Else
                            sFields = sFields & sField & " = False,"
                        End If
                End Select
                iPos = InStr(sFieldsin, ",")
            Loop

            ' Removes the comma left by the last appended assignment.
            If sRight(sFields, 1) = "," Then
                sFields = sLeft(sFields, Len(sFields) - 1)
            End If

            ' The WHERE placeholders come after every SET placeholder, so their date and time
            ' values must be added after the sValues loop.
            SQL = "UPDATE [Appointments] SET " & sFields & " WHERE [ID] = " & CStr(lRecid) & " and [Appointment_date] = ? and [Appointment_time] = ?"
            InitialiseCommand()
            For Each sValue In sValues
                Command.Parameters.AddWithValue("?", "" & sValue)
            Next
            Command.Parameters.AddWithValue("[Appointment_date]", "" & sAppDetails(1))
            Command.Parameters.AddWithValue("[Appointment_time]", "" & sAppDetails(2))
        End If

		OpenConnection()
		Try
			' Finally closes the connection even if the statement throws.
			iFeeAdjusted = Command.ExecuteNonQuery()
		Finally
			CloseConnection()
		End Try

		If bNewAppointment Then

            ' A separate instance runs the lookup so this object's SQL and Command are left as
            ' they were; it is closed and disposed in Finally.
            oDB = New WDABase
            Try
                oDB.OpenConnection()
                oDB.SQL = "Select [ID] from [Appointments] where [Student_ID] = ? and [Appointment_date] = ? and [Appointment_time] = ?"
                oDB.InitialiseCommand()
                oDB.Command.Parameters.AddWithValue("[Student_ID]", "" & sAppDetails(4))
                oDB.Command.Parameters.AddWithValue("[Appointment_date]", "" & sAppDetails(1))
                oDB.Command.Parameters.AddWithValue("[Appointment_time]", "" & sAppDetails(2))
                oDB.InitialiseDataAdapter()
                dt = New DataTable
                oDB.FillDataTable(dt)

                If dt.Rows.Count > 0 Then

                    ' When several rows share student ID, date and time, the first row returned
                    ' supplies the ID; Val converts it to a number.
                    lRecid = Val(dt.Rows(0).Item(0))

                End If

            Finally
                oDB.CloseConnection()
                oDB.Dispose()
            End Try

        End If

    End Sub

    Public Sub delete_appointment(ByVal lRec As Long)

        Dim iRecsDeleted As Long
        ' Deletes by ID alone; the Long is turned into text inside the SQL rather than passed as a
        ' parameter.
        SQL = "DELETE * FROM [Appointments] WHERE [ID] = " & lRec.ToString
        InitialiseCommand()
        OpenConnection()
        iRecsDeleted = Command.ExecuteNonQuery()
        CloseConnection()

	End Sub



    ''' <summary>
    ''' Inserts one [Emails] row from sEmail(0) to sEmail(5). Prefixing "" &amp; turns Nothing into
    ''' an empty string. sEmail(0) is passed as it is, so its own type sets the parameter type, and
    ''' From and To go through choppit with 50.
    ''' </summary>
    Public Sub save_email()
        Dim iRecsInserted As Integer
        Dim sFieldsIn As String
        Dim sValuesIn As String


        sFieldsIn = "[Time date],[From],[To],[Subject],[Message],[Attachment]"
        sValuesIn = "(?,?,?,?,?,?)"

        SQL = "INSERT INTO [Emails] " & "(" & sFieldsIn & ") VALUES " & sValuesIn
        InitialiseCommand()

        Command.Parameters.AddWithValue("[Time date]", sEmail(0))
        Command.Parameters.AddWithValue("[From]", choppit("" & sEmail(1), 50))
        Command.Parameters.AddWithValue("[To]", choppit("" & sEmail(2), 50))
        Command.Parameters.AddWithValue("[Subject]", "" & sEmail(3))
        Command.Parameters.AddWithValue("[Message]", "" & sEmail(4))
        Command.Parameters.AddWithValue("[Attachment]", "" & sEmail(5))

        OpenConnection()
        iRecsInserted = Command.ExecuteNonQuery()
        CloseConnection()

    End Sub

End Class

' Records event enrolments for students and staff through OLE DB commands. Both add methods first
' query through a separate WDABase instance with its own command and connection, and insert a row
' only when no match exists. Inserted values come from the shared sSEvents array.
' save_student_event changes one column of one student enrolment row. Each method sets SQL, then
' calls InitialiseCommand, then adds parameters in the order of the ? placeholders, because OLE DB
' binds them by position rather than by name.
Imports System.Data.OleDb

Partial Public Class WDABase
    Implements IDisposable


    ''' <summary>
    ''' Updates one column of the [Student Events] row whose ID is lRec. sField must be a bracketed
    ''' column name, because it is joined straight into the SQL text. The three flag columns get a
    ''' literal 1 or 0, and any other column gets its value through a ? parameter.
    ''' </summary>
    Public Sub save_student_event(ByVal lRec As Long, ByVal sField As String, ByVal sText As String)
        Dim iRet As Integer
        Dim sU As String
        Dim bText As Boolean = False
        Select Case sField
            Case "[Paid]", "[Consent form]"
                ' Only "1" or "True" counts as set. For example, "False", "0" or an empty string
                ' all write [Paid] = 0.
                If sText = "1" Or sText = "True" Then
                    sU = sField & " = " & "1"
                Else
                    sU = sField & " = " & "0"
                End If
            Case "[Helper]"
                If sText = "1" Or sText = "True" Then
                    sU = sField & " = " & "1"
                Else
                    sU = sField & " = " & "0"
                End If
            Case Else
                sU = sField & " = ?"
                bText = True
        End Select

        SQL = "UPDATE [Student Events] SET " & sU & " WHERE [ID] = " & lRec
        InitialiseCommand()
        ' Only the Case Else text contains a placeholder, so a parameter is added only then.
        ' Prefixing "" turns a Nothing sText into an empty string.
        If bText Then
            Command.Parameters.AddWithValue(sField, "" & sText)
        End If
        OpenConnection()
        iRet = Command.ExecuteNonQuery
        CloseConnection()
    End Sub

    ''' <summary>
    ''' Adds a student enrolment unless a row already matches the event ID (element 2) and the SMS
    ''' number (element 1) of sSEvents. A duplicate is skipped without any message.
    ''' </summary>
    Public Sub add_student_event(ByVal lrec As Long, ByVal iLev As Integer)
        Dim dtB As DataTable
        Dim iFound As Integer = 0
        Dim iRet As Integer = 0
        Dim x As New WDABase
        x.OpenConnection()
        x.SQL = "Select [Event Title] from [Student Events] WHERE [Event ID] = ?" & _
        " and [Student SMS Number] = ?"

        x.InitialiseCommand()
        x.Command.Parameters.AddWithValue("[Event ID]", Val("" & sSEvents(2)))
        x.Command.Parameters.AddWithValue("[Student SMS Number]", "" & sSEvents(1))
        x.InitialiseDataAdapter()
        dtB = New DataTable

        x.FillDataTable(dtB)
        ' Any returned row counts as a match, and only the row count is used.
        If dtB.Rows.Count > 0 Then
            iFound = 1
        End If
        x.CloseConnection()
        x.Dispose()
        If iFound = 0 Then
            Dim sColumns As String = _
            "[Student SMS Number]," & _
            "[Event ID]," & _
            "[Event Date]," & _
            "[Event Title]," & _
            "[Cost]," & _
            "[Paid]," & _
            "[Consent form]," & _
            "[Helper]"

            Dim sValues As String = _
            "(?,?,?,?,?,?,?,?)"
            SQL = "INSERT INTO [Student Events] (" & sColumns & ") VALUES " & sValues

            InitialiseCommand()

            ' Add the parameters.
            Command.Parameters.AddWithValue("[Student SMS Number]", "" & sSEvents(1))
            Command.Parameters.AddWithValue("[Event ID]", "" & sSEvents(2))
            Command.Parameters.AddWithValue("[Event Date]", "" & sSEvents(3))
            ' The title is padded with 40 spaces, passed through sLeft with length 40 and then
            ' trimmed before it is stored.
            Command.Parameters.AddWithValue("[Event Title]", "" & Trim(sLeft(sSEvents(4) & Space(40), 40)))
            Command.Parameters.AddWithValue("[Cost]", Val("" & sSEvents(5)))
            ' New enrolments start with Paid and Consent form at 0. Helper comes from element 13
            ' of sSEvents.
            Command.Parameters.AddWithValue("[Paid]", 0)
            Command.Parameters.AddWithValue("[Consent form]", 0)
            Command.Parameters.AddWithValue("[Helper]", Val(sSEvents(13)))
            OpenConnection()
            iFound = Command.ExecuteNonQuery
            CloseConnection()
        End If
    End Sub
    ''' <summary>
    ''' Adds a staff enrolment unless a row already matches the staff ID and event ID. If a row
    ''' exists, its Pending value and iLev decide which message is shown, and nothing is inserted.
    ''' </summary>
    Public Sub add_staff_event(ByVal lrec As Long, ByVal iLev As Integer)
        Dim dtB As DataTable
        Dim iFound As Integer = 0
        Dim iFP As Integer = 0
        Dim x As New WDABase
        x.OpenConnection()
        x.SQL = "Select [Event Title],[Pending] from [Staff Events] WHERE [Event ID] = " & _
        Val(sSEvents(2)) & " and [Staff ID] = " & Val(sSEvents(1))

        x.InitialiseCommand()
        x.InitialiseDataAdapter()
        dtB = New DataTable

        x.FillDataTable(dtB)
        If dtB.Rows.Count > 0 Then
            iFound = 1
            ' Pending is read from column 1. Val turns an empty or null value into 0.
            iFP = CInt(Val("" & dtB.Rows(0)(1)))
        End If
        x.CloseConnection()
        x.Dispose()
        ' Worked example with an existing row: Pending 1 and iLev 1 gives "already has the event",
        ' while Pending 0 and iLev 1 falls through to the "as pending" message below.
        If iFound = 1 And iFP = iLev Then
            If iFP = 0 Then
                MsgBox("This staff member already has the pending event : " & sSEvents(4))
            Else
                MsgBox("This staff member already has the event : " & sSEvents(4))
            End If
        Else
            If iFound = 0 Then
                Dim sColumns As String = _
                "[Staff ID]," & _
                "[Event ID]," & _
                "[Event Date]," & _
                "[Event Title]," & _
                "[Pending]"

                Dim sValues As String = _
                "(?,?,?,?,?)"
                SQL = "INSERT INTO [Staff Events] (" & sColumns & ") VALUES " & sValues

                InitialiseCommand()

                ' Add the parameters.
                Command.Parameters.AddWithValue("[Staff ID]", Val("" & sSEvents(1)))
                Command.Parameters.AddWithValue("[Event ID]", Val("" & sSEvents(2)))
                Command.Parameters.AddWithValue("[Event Date]", "" & sSEvents(3))
                Command.Parameters.AddWithValue("[Event Title]", "" & sSEvents(4))
                ' The Pending value for the new row comes from element 5 of sSEvents, not from
                ' iLev.
                Command.Parameters.AddWithValue("[Pending]", Val("" & sSEvents(5)))

                OpenConnection()
                iFound = Command.ExecuteNonQuery
                CloseConnection()
            Else
                If iFP = 0 Then
                    MsgBox("This staff member already has the event : " & sSEvents(4) & " as pending")
                Else
                    MsgBox("This staff member already has the event : " & sSEvents(4) & " as completed")
                End If

            End If
        End If
    End Sub
End Class

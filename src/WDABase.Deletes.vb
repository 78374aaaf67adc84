' Deletes rows from an OleDb database by numeric key. Each method opens the shared connection and
' writes its DELETE into the shared SQL field. It then calls InitialiseCommand, runs Command with
' ExecuteNonQuery, disposes it and closes the connection.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class WDABase
    Implements IDisposable
	
#Region " Common Global Variables "

#End Region


#Region " Population Functions "

    ''' <summary>
    ''' Removes only the Staff row whose ID equals lRec. That person's events stay until
    ''' delete_staff_events is called.
    ''' </summary>
    Public Sub delete_staff(ByVal lRec As Long)

        OpenConnection()
        Try

            ' delete a record from the master table (employee details)
            SQL = "DELETE * FROM [Staff]" & " WHERE [ID] = " & lRec.ToString

            InitialiseCommand()
            Try
                ' The affected-row count is discarded, so an ID matching no row finishes silently.
                Dim iRet As Long = Command.ExecuteNonQuery
            Finally
                Command.Dispose()
            End Try
        Finally
            CloseConnection()
        End Try

    End Sub

    ''' <summary>
    ''' Matches on Staff ID, so one call removes every event for that staff member.
    ''' </summary>
    Public Sub delete_staff_events(ByVal lRec As Long)

        OpenConnection()

        ' delete all events for a staff member
        SQL = "DELETE * FROM [Staff Events]" & " WHERE [Staff ID] = " & lRec.ToString

        InitialiseCommand()
        Dim iRet As Long = Command.ExecuteNonQuery
        Command.Dispose()
        CloseConnection()

    End Sub

    Public Sub delete_student_event(ByVal lRec As Long)

        OpenConnection()

        ' Keyed on the event's own ID rather than a student, so at most one row goes.
        SQL = "DELETE * FROM [Student Events] WHERE [ID] = " & lRec.ToString
        InitialiseCommand()
        Dim iRet As Long = Command.ExecuteNonQuery
        Command.Dispose()

        CloseConnection()

    End Sub

    Public Sub delete_incident(ByVal lRec As Long)

        OpenConnection()

        ' delete an incident
        SQL = "DELETE * FROM [Incidents]" & " WHERE [ID] = " & lRec.ToString

        InitialiseCommand()
        Dim iRet As Long = Command.ExecuteNonQuery
        Command.Dispose()
        CloseConnection()

    End Sub


#End Region

End Class

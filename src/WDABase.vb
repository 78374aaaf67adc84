' Wraps one Jet OLE DB connection and keeps a single command, adapter and reader in public fields,
' which callers drive in order. A caller assigns SQL, InitialiseCommand builds the command from
' it, parameters may be added, and then a fill method, ExecuteStoredProcedure or one of the
' student/staff helpers runs it. The fill methods and most helpers dispose the command afterwards
' and set it to Nothing, so the next InitialiseCommand builds a new one from the current SQL. OLE
' DB errors are rethrown as plain Exception carrying the original message and inner exception.
' Dispose releases the reader, adapter, command and connection.
Partial Public Class WDABase
    Implements IDisposable

    Public SQL As String
    ''' <summary>
    ''' The connection is created with the object but stays closed until OpenConnection runs; the
    ''' data source comes from dbname.
    ''' </summary>
    Public Connection As OleDb.OleDbConnection = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";")
    Public Command As OleDb.OleDbCommand
    Public DataAdapter As OleDb.OleDbDataAdapter
    Public DataReader As OleDb.OleDbDataReader

    ' Flag to detect redundant calls
    Private disposedValue As Boolean = False

    ' IDisposable
    Private Sub Dispose(ByVal disposing As Boolean)
        ' Each released field is set to Nothing, so a repeated Dispose skips objects already
        ' freed.
        If Not Me.disposedValue Then
            If disposing Then
                ' Free other state (managed objects).
                If Not (Me.DataReader Is Nothing) Then
                    ' The reader is closed before the command and connection it reads through are
                    ' released.
                    Me.DataReader.Close()
                    Me.DataReader = Nothing
                End If

                If Not (Me.DataAdapter Is Nothing) Then
                    Me.DataAdapter.Dispose()
                    Me.DataAdapter = Nothing
                End If

                If Not (Me.Command Is Nothing) Then
                    Me.Command.Dispose()
                    Me.Command = Nothing
                End If

                If Not (Me.Connection Is Nothing) Then
                    Me.Connection.Close()
                    Me.Connection.Dispose()
                    Me.Connection = Nothing
                End If
            End If
        End If
    End Sub


    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean)
        ' above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    '************************************************************************
    ' Opens the connection to the database.
    '************************************************************************
    Public Sub OpenConnection()
        Try
            Connection.Open()

        Catch ex1 As OleDb.OleDbException
            ' Only the message and inner exception survive, so callers must catch Exception rather
            ' than OleDbException.
            Throw New Exception(ex1.Message, ex1.InnerException)

        Catch ex2 As InvalidOperationException
            Throw New Exception(ex2.Message, ex2.InnerException)

        End Try
    End Sub

    '************************************************************************
    ' Closes the connection to the database.
    '************************************************************************
    Public Sub CloseConnection()
        Connection.Close()
    End Sub

    '************************************************************************
    ' Initialises the command.
    '************************************************************************
    Public Sub InitialiseCommand()
        ' An existing command is reused unchanged, so assigning a new SQL has no effect until the
        ' command has been disposed and set to Nothing.
        If Command Is Nothing Then
            Try
                Command = New OleDb.OleDbCommand(SQL, Connection)
                ' SQL must be set first, since Nothing fails at ToUpper. Text such as "select *
                ' from x" matches "SELECT " and runs as Text, while "qryStudents" or "SELECT*" (no
                ' space) runs as a stored procedure.
                If Not SQL.ToUpper.StartsWith("SELECT ") And _
                    Not SQL.ToUpper.StartsWith("INSERT ") And
                    Not SQL.ToUpper.StartsWith("UPDATE ") And _
                    Not SQL.ToUpper.StartsWith("DELETE ") Then
                    Command.CommandType = CommandType.StoredProcedure
                Else
                    Command.CommandType = CommandType.Text
                End If

            Catch ex1 As OleDb.OleDbException
                Throw New Exception(ex1.Message, ex1.InnerException)

            End Try
        End If
    End Sub

    '************************************************************************
    ' Adds a parameter to the command.
    '************************************************************************
    Public Sub AddParameter(ByVal Name As String, ByVal [Type] As OleDb.OleDbType, ByVal Size As Integer, ByVal Value As Object)
        Try
            ' InitialiseCommand must run first. OLE DB binds parameters by position, so the order
            ' of calls must match the order of the ? placeholders.
            Command.Parameters.Add(Name, [Type], Size).Value = Value

        Catch ex1 As OleDb.OleDbException
            Throw New Exception(ex1.Message, ex1.InnerException)

        End Try
    End Sub

    '************************************************************************
    ' Initialises the data adapter.
    '************************************************************************
    Public Sub InitialiseDataAdapter()
        Try
            DataAdapter = New OleDb.OleDbDataAdapter
            ' The adapter reuses the current Command, so parameters added earlier apply to the
            ' fill.
            DataAdapter.SelectCommand = Command

        Catch ex1 As OleDb.OleDbException
            Throw New Exception(ex1.Message, ex1.InnerException)

        End Try
    End Sub

    '************************************************************************
    ' Fills a dataset with the results of the command.
    '************************************************************************
    Public Sub FillDataSet(ByRef oDataSet As DataSet, ByVal TableName As String)
        Try
            InitialiseCommand()
            InitialiseDataAdapter()
            ' Fill opens a closed connection and closes it again, but leaves an already open one
            ' open.
            DataAdapter.Fill(oDataSet, TableName)

        Catch ex1 As OleDb.OleDbException
            Throw New Exception(ex1.Message, ex1.InnerException)

        Finally
            ' Both objects are released even when the fill fails, so parameters must be added
            ' again for the next query.
            Command.Dispose()
            Command = Nothing
            DataAdapter.Dispose()
            DataAdapter = Nothing

        End Try
    End Sub

    '************************************************************************
    ' Fills a data table with the results of the command.
    '************************************************************************
    Public Sub FillDataTable(ByRef oDataTable As DataTable)
        Try
            InitialiseCommand()
            InitialiseDataAdapter()
            DataAdapter.Fill(oDataTable)

        Catch ex1 As OleDb.OleDbException
            Throw New Exception(ex1.Message, ex1.InnerException)

        Finally
            Command.Dispose()
            Command = Nothing
            DataAdapter.Dispose()
            DataAdapter = Nothing

        End Try
    End Sub

    '************************************************************************
    ' Executes the command and returns the number of records affected.
    '************************************************************************
    Public Function ExecuteStoredProcedure() As Integer
        Try
            OpenConnection()
            ' The command is not disposed here, so a second call reruns the same command with the
            ' same parameters.
            Return Command.ExecuteNonQuery()

        Catch ex1 As OleDb.OleDbException
            Throw New Exception(ex1.Message, ex1.InnerException)

        Finally
            CloseConnection()

        End Try
    End Function

    Sub delete_student(ByVal lRec As Long)
        ' The ID is a Long rendered with ToString, so only digits and a sign enter the SQL text.
        SQL = "DELETE * FROM [Students] WHERE [ID] = " & lRec.ToString
        InitialiseCommand()
        Dim i As Long
        Try
            OpenConnection()
            ' The affected row count is stored in i and not returned.
            i = Command.ExecuteNonQuery
        Finally
            CloseConnection()
            Command.Dispose()
            Command = Nothing
        End Try
    End Sub

    Function retrieve_student_data(ByVal lRec As Long, ByVal iField As Integer) As String
        Dim sData As String = ""
        Dim dt As DataTable

        ' For example, lRec 42 gives "Select * FROM [Students] WHERE [ID] = 42", which matches
        ' "SELECT " after ToUpper and so runs as text.
        SQL = "Select * FROM [Students] WHERE [ID] = " & lRec.ToString

        ' Because the connection is already open, Fill leaves it open. It is then closed
        ' explicitly below, or in the Catch before rethrowing.
        OpenConnection()
        dt = New DataTable
        Try
            FillDataTable(dt)
        Catch
            CloseConnection()
            Throw
        End Try

        If dt.Rows.Count > 0 Then
            ' Only the first row is read, and iField is a zero-based column index; an index out of
            ' range throws. A DBNull field yields "", and so does a missing ID.
            sData = sData & dt.Rows(0).Item(iField).ToString
        End If

        CloseConnection()

        Return sData
    End Function

    Function retrieve_staff_data(ByVal lRec As Long, ByVal iField As Integer) As String
        Dim sData As String = ""
        Dim dt As DataTable

        ' Same steps as retrieve_student_data, against the Staff table.
        SQL = "Select * FROM [Staff] WHERE [ID] = " & lRec.ToString

        OpenConnection()
        dt = New DataTable
        Try
            FillDataTable(dt)
        Catch
            CloseConnection()
            Throw
        End Try

        If dt.Rows.Count > 0 Then
            sData = sData & dt.Rows(0).Item(iField).ToString
        End If

        CloseConnection()

        Return sData
    End Function

    Sub save_student_text_data(ByVal lRec As Long, ByVal sField As String, ByVal sText As String)
        Dim sDataString As String
        Dim iRecords As Integer

        ' sField is inserted into the SQL text as the column name. Only the value is sent as a
        ' parameter, bound to the single ?.
        sDataString = sField & " = ?"

        '--- Update this record in the table.
        SQL = "UPDATE [Students] SET " & sDataString & " WHERE [ID] = " & lRec

        InitialiseCommand()
        ' OLE DB ignores the name @Text and binds by position. A Nothing text is stored as an
        ' empty string.
        Command.Parameters.AddWithValue("@Text", If(sText, ""))

        Try
            OpenConnection()

            iRecords = Command.ExecuteNonQuery

        Finally
            CloseConnection()
            ' The command is disposed after the connection closes, so the next call builds a new
            ' command from its own SQL.
            Command.Dispose()
            Command = Nothing
        End Try
    End Sub

End Class

' Stand-in for the Jet OLE DB provider (System.Data.OleDb), written for this program: the command,
' its parameters, the data adapter and the reader. The Access SQL is turned into SQLite SQL by
' JetSql and run on the SQLite file the connection holds; "?" parameters bind by position.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        ''' <summary>
        ''' Build never reads this property, so every command runs as plain text in this stub,
        ''' unlike System.Data.OleDb, where StoredProcedure changes how the text is run.
        ''' </summary>
        Public Property CommandType As CommandType = CommandType.Text
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Dim iRows As Integer
            Using cmd As SqliteCommand = Build()
                Try
                    iRows = cmd.ExecuteNonQuery()
                Catch ex As SqliteException
                    Throw New OleDbException(ex.Message, ex)
                End Try
            End Using
            ' As with Jet, a statement that changes no rows by its kind (a SELECT) gives -1.
            If JetSql.IsSelect(CommandText) Then Return -1
            Return iRows
        End Function

        ' Makes the SQLite command from the Access SQL and the parameters given so far.
        Friend Function Build() As SqliteCommand
            Dim iMarks As Integer
            Dim cmd As SqliteCommand
            Dim p As OleDbParameter
            Dim vValue As Object
            Dim marks As List(Of Boolean) = Nothing
            If Connection Is Nothing OrElse Connection.State = ConnectionState.Closed Then
                Throw New InvalidOperationException("The command requires an open and available Connection. The connection's current state is closed.")
            End If
            cmd = Connection.Sqlite.CreateCommand()
            cmd.CommandText = JetSql.Translate(CommandText, iMarks)
            If iMarks > Parameters.Items.Count Then
                Throw New OleDbException("No value given for one or more required parameters.", Nothing)
            End If
            For Each p In Parameters.Items
                vValue = If(p.Value, DBNull.Value)
                If TypeOf vValue Is String AndAlso (String.Equals(vValue, "True", StringComparison.OrdinalIgnoreCase) Or String.Equals(vValue, "False", StringComparison.OrdinalIgnoreCase)) Then
                    If marks Is Nothing Then marks = JetSql.YesNoMarks(Connection.Sqlite, CommandText)
                    If cmd.Parameters.Count < marks.Count AndAlso marks(cmd.Parameters.Count) Then vValue = String.Equals(vValue, "True", StringComparison.OrdinalIgnoreCase)
                End If
                cmd.Parameters.Add(New SqliteParameter With {.Value = vValue})
            Next
            Return cmd
        End Function

        ''' <summary>
        ''' Dispose does nothing in this stub, while System.Data.OleDb's command releases its
        ''' resources here.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Items As New List(Of OleDbParameter)

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.ParameterName = parameterName, .Value = value}
            Items.Add(p)
            Return p
        End Function

        ''' <summary>
        ''' The type and size are ignored and the value starts as Nothing, unlike System.Data.OleDb,
        ''' which sets OleDbType and Size on the new parameter.
        ''' </summary>
        Public Function Add(ByVal parameterName As String, ByVal oleDbType As OleDbType, ByVal size As Integer) As OleDbParameter
            Return AddWithValue(parameterName, Nothing)
        End Function
    End Class

    Public Class OleDbParameter
        Public Property ParameterName As String
        Public Property Value As Object
    End Class

    Public Enum OleDbType
        [Boolean] = 11
        [Integer] = 3
        [Double] = 5
        [Date] = 7
        VarWChar = 202
        LongVarWChar = 203
    End Enum

    Public Class OleDbDataAdapter
        Implements IDisposable

        Public Property SelectCommand As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Return Run(Function(a) a.Fill(dataTable))
        End Function

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Run(Function(a) a.Fill(dataSet, srcTable))
        End Function

        ' Like Jet's adapter, Fill opens a closed connection and closes it again afterwards.
        Private Function Run(ByVal fill As Func(Of SqliteDataAdapter, Integer)) As Integer
            Dim conn As OleDbConnection = SelectCommand.Connection
            Dim bOpened As Boolean = conn.State = ConnectionState.Closed
            If bOpened Then conn.Open()
            Try
                Using cmd As SqliteCommand = SelectCommand.Build(), a As New SqliteDataAdapter(cmd)
                    Return fill(a)
                End Using
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            Finally
                If bOpened Then conn.Close()
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

    Public Class OleDbDataReader
        ''' <summary>
        ''' Close does nothing here, whereas in System.Data.OleDb it closes the reader and frees its
        ''' connection for other commands.
        ''' </summary>
        Public Sub Close()
        End Sub
    End Class

End Namespace

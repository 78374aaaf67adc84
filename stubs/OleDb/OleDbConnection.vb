' Stand-in for the Jet OLE DB provider (System.Data.OleDb), written for this program. There is
' no Jet engine here, so a connection opens the file named by "Data Source" as a SQLite database
' through Mono.Data.Sqlite. The provider and password parts of the connection string are ignored.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Private ReadOnly sFile As String
        Friend Sqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Dim sPart As String
            For Each sPart In connectionString.Split(";"c)
                If sPart.Trim.StartsWith("Data Source=", StringComparison.OrdinalIgnoreCase) Then
                    sFile = sPart.Substring(sPart.IndexOf("="c) + 1).Trim.Replace("\", "/")
                End If
            Next
        End Sub

        Public ReadOnly Property State() As ConnectionState
            Get
                If Sqlite Is Nothing Then Return ConnectionState.Closed
                Return ConnectionState.Open
            End Get
        End Property

        Public Sub Open()
            If Sqlite IsNot Nothing Then
                Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            End If
            ' Jet opens only an existing file; SQLite would make an empty one.
            If sFile = "" OrElse Not IO.File.Exists(sFile) Then
                Throw New OleDbException("Could not find file '" & sFile & "'.", Nothing)
            End If
            JetSql.RegisterFunctions()
            Sqlite = New SqliteConnection("Data Source=" & sFile & ";FailIfMissing=True")
            Try
                Sqlite.Open()
            Catch ex As SqliteException
                Sqlite = Nothing
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then
                Sqlite.Dispose()
                Sqlite = Nothing
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

    End Class

    Public Class OleDbException
        Inherits Exception

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub

    End Class

End Namespace

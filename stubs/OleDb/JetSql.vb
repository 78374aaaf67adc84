' Stand-in for the Jet OLE DB provider (System.Data.OleDb), written for this program: turns the
' Access SQL the program sends into SQLite SQL, as far as the program's statements need, and
' gives SQLite the VBA functions they call that it lacks (Left, Format).
Imports System.Text
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetSql

        Private Shared bRegistered As Boolean

        Friend Shared Sub RegisterFunctions()
            If bRegistered Then Return
            SqliteFunction.RegisterFunction(GetType(JetLeft))
            SqliteFunction.RegisterFunction(GetType(JetFormat))
            bRegistered = True
        End Sub

        Friend Shared Function IsSelect(ByVal sSql As String) As Boolean
            Return sSql.TrimStart.StartsWith("SELECT", StringComparison.OrdinalIgnoreCase)
        End Function

        ' Splits the statement into words, quoted text, [names], runs of spaces and single marks.
        Private Shared Function Tokens(ByVal s As String) As List(Of String)
            Dim l As New List(Of String)
            Dim i As Integer = 0, j As Integer
            Dim c As Char
            Do While i < s.Length
                c = s(i)
                j = i + 1
                If c = "-"c AndAlso j < s.Length AndAlso s(j) = "-"c Then
                    ' a comment, to the end of the line, counts as a space
                    j = s.IndexOf(vbLf, i)
                    If j < 0 Then j = s.Length
                    l.Add(" ")
                    i = j
                    Continue Do
                ElseIf c = "'"c Or c = """"c Then
                    ' a quote doubled inside the text stands for itself
                    Do While j < s.Length AndAlso Not (s(j) = c AndAlso Not (j + 1 < s.Length AndAlso s(j + 1) = c))
                        If s(j) = c Then j += 1
                        j += 1
                    Loop
                    j = Math.Min(j + 1, s.Length)
                ElseIf c = "["c Then
                    j = s.IndexOf("]"c, i) + 1
                    If j = 0 Then j = s.Length
                ElseIf Char.IsWhiteSpace(c) Then
                    Do While j < s.Length AndAlso Char.IsWhiteSpace(s(j)) : j += 1 : Loop
                ElseIf Char.IsLetterOrDigit(c) Or c = "_"c Or c = "."c Then
                    Do While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) Or s(j) = "_"c Or s(j) = "."c) : j += 1 : Loop
                End If
                l.Add(s.Substring(i, j - i))
                i = j
            Loop
            Return l
        End Function

        Private Shared Function NextWord(ByVal l As List(Of String), ByVal i As Integer, ByVal iStep As Integer) As Integer
            i += iStep
            Do While i >= 0 AndAlso i < l.Count AndAlso l(i).Trim = ""
                i += iStep
            Loop
            Return i
        End Function

        ''' <summary>
        ''' Returns the statement in SQLite's form and the number of "?" marks in it: "text" becomes
        ''' 'text', &amp; joins text as Access does (a Null counts as empty), DELETE * loses its *,
        ''' UCase, LCase, Mid, Left and Format get SQLite's or our own functions, and in CREATE and
        ''' ALTER TABLE the Access types keep Jet's behaviour: COUNTER numbers rows, a Yes/No
        ''' column starts as No, and text compares without regard to case.
        ''' </summary>
        Friend Shared Function Translate(ByVal sSql As String, ByRef iMarks As Integer) As String
            Dim l As List(Of String) = Tokens(sSql)
            Dim bWrap(l.Count) As Boolean
            Dim bDdl As Boolean
            Dim i, k As Integer
            Dim t As String
            Dim sb As New StringBuilder

            iMarks = 0
            k = NextWord(l, -1, 1)
            If k < l.Count Then
                t = l(k).ToUpperInvariant
                bDdl = t = "CREATE" Or t = "ALTER"
                If t = "DELETE" Then
                    i = NextWord(l, k, 1)
                    If i < l.Count AndAlso l(i) = "*" Then l(i) = ""
                End If
            End If

            For i = 0 To l.Count - 1
                t = l(i)
                If t = "?" Then
                    iMarks += 1
                ElseIf t.StartsWith("""") Then
                    l(i) = "'" & t.Substring(1, t.Length - 2).Replace("""""", """").Replace("'", "''") & "'"
                ElseIf t = "&" Then
                    l(i) = "||"
                    k = NextWord(l, i, -1)
                    If k >= 0 Then bWrap(k) = True
                    k = NextWord(l, i, 1)
                    If k < l.Count Then bWrap(k) = True
                ElseIf bDdl Then
                    Select Case t.ToUpperInvariant
                        Case "COUNTER", "AUTOINCREMENT"
                            ' the row number is the key; a PRIMARY KEY written after it goes
                            l(i) = "INTEGER PRIMARY KEY AUTOINCREMENT"
                            k = NextWord(l, i, 1)
                            If k < l.Count AndAlso l(k).ToUpperInvariant = "PRIMARY" Then
                                l(k) = ""
                                l(NextWord(l, k, 1)) = ""
                            End If
                        Case "YESNO", "BIT", "LOGICAL" : l(i) = t & " DEFAULT 0"
                        Case "TEXT", "MEMO", "CHAR", "VARCHAR", "NVARCHAR", "LONGTEXT"
                            k = NextWord(l, i, 1)
                            If k < l.Count AndAlso l(k) = "(" Then
                                k = l.IndexOf(")", k)
                                l(k) = ") COLLATE NOCASE"
                            Else
                                l(i) = t & " COLLATE NOCASE"
                            End If
                    End Select
                ElseIf NextWord(l, i, 1) < l.Count AndAlso l(NextWord(l, i, 1)) = "(" Then
                    Select Case t.ToUpperInvariant
                        Case "UCASE" : l(i) = "upper"
                        Case "LCASE" : l(i) = "lower"
                        Case "MID" : l(i) = "substr"
                        Case "LEFT" : l(i) = "jet_left"
                        Case "FORMAT" : l(i) = "jet_format"
                    End Select
                End If
            Next

            For i = 0 To l.Count - 1
                If bWrap(i) Then
                    sb.Append("ifnull(").Append(l(i)).Append(",'')")
                Else
                    sb.Append(l(i))
                End If
            Next
            Return sb.ToString
        End Function

        ''' <summary>
        ''' For each "?" of an INSERT or UPDATE, whether it stands for a Yes/No column of the table:
        ''' Jet stores the text True or False given there as the flag, where SQLite would keep the text.
        ''' </summary>
        Friend Shared Function YesNoMarks(ByVal cn As SqliteConnection, ByVal sSql As String) As List(Of Boolean)
            Dim l As List(Of String) = Tokens(sSql)
            Dim marks As New List(Of Boolean)
            Dim cols As New List(Of String)
            Dim flags As New List(Of String)
            Dim sTable As String = ""
            Dim bInsert, bValues As Boolean
            Dim i, k, iDepth, iItem As Integer
            Dim t As String

            k = NextWord(l, -1, 1)
            If k < l.Count Then
                bInsert = l(k).ToUpperInvariant = "INSERT"
                If bInsert Then k = NextWord(l, k, 1)
                If bInsert Or l(k).ToUpperInvariant = "UPDATE" Then sTable = l(NextWord(l, k, 1)).Trim("["c, "]"c)
            End If
            If sTable <> "" Then
                Using cmd As SqliteCommand = cn.CreateCommand()
                    cmd.CommandText = "PRAGMA table_info([" & sTable & "])"
                    Using r As SqliteDataReader = cmd.ExecuteReader()
                        Do While r.Read()
                            t = r("type").ToString.ToUpperInvariant
                            If t.StartsWith("YESNO") Or t.StartsWith("BIT") Or t.StartsWith("LOGICAL") Then flags.Add(r("name").ToString.ToUpperInvariant)
                        Loop
                    End Using
                End Using
            End If
            For i = 0 To l.Count - 1
                t = l(i)
                If t = "(" Then
                    iDepth += 1
                    iItem = 0
                ElseIf t = ")" Then
                    iDepth -= 1
                ElseIf t = "," And iDepth = 1 Then
                    iItem += 1
                ElseIf t.ToUpperInvariant = "VALUES" Then
                    bValues = True
                ElseIf bInsert And Not bValues And iDepth = 1 And t.StartsWith("[") Then
                    cols.Add(t)
                ElseIf t = "?" Then
                    ' an INSERT's value by its place in the list, an UPDATE's by the name before "="
                    If bValues Then
                        t = If(iItem < cols.Count, cols(iItem), "")
                    Else
                        k = NextWord(l, i, -1)
                        t = If(k > 0 AndAlso l(k) = "=", l(NextWord(l, k, -1)), "")
                    End If
                    marks.Add(flags.Contains(t.Trim("["c, "]"c).ToUpperInvariant))
                End If
            Next
            Return marks
        End Function

    End Class

    ''' <summary>VBA's Left(text, n).</summary>
    <SqliteFunction(Name:="jet_left", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetLeft
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            Return Left(CStr(args(0)), CInt(args(1)))
        End Function
    End Class

    ''' <summary>VBA's Format(value, format); text that reads as a date is formatted as one.</summary>
    <SqliteFunction(Name:="jet_format", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetFormat
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            If TypeOf args(0) Is String AndAlso IsDate(args(0)) Then Return Format(CDate(args(0)), CStr(args(1)))
            Return Format(args(0), CStr(args(1)))
        End Function
    End Class

End Namespace

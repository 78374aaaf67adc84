' Lets the user pick a staff member, or a student when bStaff is cleared, by typing the start of a
' family name. Every change to txtlook reruns a prefix query and lists the matches in vsfFound,
' numbering the first nine. The user chooses by clicking a row, by pressing Enter when exactly one
' match is listed, or by pressing a match's digit. Each of these puts the ID in lRecid and the
' name text in sStaffname, then closes with OK.
Imports System.Windows.Forms.KeyEventArgs
Imports solvelix.modOE

''' <summary>
''' Returns its choice through lRecid and sStaffname. It ends by its DialogResult, which hides it (Hide
''' would leave the caller's screen disabled under Mono) and keeps them readable; Cancel leaves 0
''' and "".
''' </summary>
Public Class frmOEStaffSearch
    Public lRecid As Long
    ''' <summary>
    ''' sKeyin is text supplied by the caller to start the search. Load consumes it and then empties
    ''' it.
    ''' </summary>
    Public sStaffname, sKeyin As String
    ''' <summary>Searches [Staff]; frmOESearch clears it to search [Students].</summary>
    Public bStaff As Boolean = True
    Dim iShown As Integer
    Private Sub frmOEStaffSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim iLoop As Integer

        If e.KeyChar = Chr(13) And vsfFound.Rows = 1 Then
            ' Setting KeyChar to Chr(0) swallows the Enter so it goes no further.
            e.KeyChar = Chr(0)
            lRecid = Val(vsfFound.Cell(0, 0).Text)
            sStaffname = vsfFound.Cell(0, 1).Text
            ' Drops the text up to the first space, which is the number prefix added by
            ' txtlook_TextChanged. For 3 Family, First, the kept length is Len minus 2.
            sStaffname = sRight(sStaffname, Len(sStaffname) - InStr(sStaffname, " "))
            Me.DialogResult = DialogResult.OK
        Else
            ' InStr gives 1 to 9 for the digit keys and 0 for anything else, and the digit picks
            ' the row with that number if the list is long enough. With three matches Rows is 4,
            ' so pressing 3 picks row 3 and pressing 4 is ignored.
            iLoop = InStr("123456789", e.KeyChar)
            If iLoop < vsfFound.Rows And iLoop > 0 Then
                lRecid = Val(vsfFound.Cell(iLoop, 0).Text)
                sStaffname = vsfFound.Cell(iLoop, 1).Text
                sStaffname = sRight(sStaffname, Len(sStaffname) - InStr(sStaffname, " "))
                Me.DialogResult = DialogResult.OK
            End If
        End If
     
    End Sub

    Private Sub frmOEStaffSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        vsfFound.Column(0).Width = 0
        With vsfFound
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 2
            .Column(0).Width = 0
            .ExtendLastCol = True
        End With
        ' Setting txtlook.Text raises TextChanged, so prefilled text is searched at once. Emptying
        ' sKeyin makes a later showing start blank unless the caller sets it again.
        If sKeyin <> "" Then
            txtlook.Text = sKeyin
            txtlook.SelectionLength = 0
            txtlook.SelectionStart = 2
            sKeyin = ""
        Else
            txtlook.Text = ""
        End If
        txtlook.Focus()

    End Sub

    Private Sub txtlook_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtlook.KeyPress
        Dim sStaff As String
        ' Two rows means the header plus exactly one match, so Enter accepts that match.
        If vsfFound.Rows = 2 AndAlso e.KeyChar = Chr(13) Then
            lRecid = Val(vsfFound.Cell(1, 0).Text)
            sStaffname = vsfFound.Cell(1, 1).Text
            sStaff = sLeft(sStaffname, 1)
            ' The number prefix is removed only when the name text starts with a digit, because
            ' rows past the ninth have no prefix.
            If InStr("0123456789", sStaff) > 0 Then
                sStaffname = sRight(sStaffname, Len(sStaffname) - InStr(sStaffname, " "))
            End If
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub txtlook_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtlook.TextChanged
        Dim sSearch As String
        Dim iCount, iLoop, iLen As Integer
        Dim dt As DataTable
        Dim KWrapper As WDABase = Nothing
        Dim ex As OleDb.OleDbException

        sSearch = UCase(txtlook.Text)
        iLen = Len(sSearch)
        ' The grid is reset before the empty check, so clearing the box also clears the list.
        vsfFound.Range(0, 0, vsfFound.Rows - 1, vsfFound.Cols - 1).ClearAll()
        vsfFound.Rows = 1
        vsfFound.Cols = 2
        vsfFound.Column(0).Width = 0
        vsfFound.ExtendLastCol = True
        iCount = 0
        If sSearch = "" Then Exit Sub

        Try
            KWrapper = New WDABase()
            KWrapper.OpenConnection()
            ' Compares the first iLen characters of the uppercased family name with the uppercased
            ' input, so typing sm gives left(ucase([Family name]),2) = 'SM'. SQL is assigned
            ' before InitialiseCommand and InitialiseDataAdapter run, and the table is filled
            ' last.
            KWrapper.SQL = "Select [ID], [Family name], [First names] from " & IIf(bStaff, "[Staff]", "[Students]") & " where left(ucase([Family name])," & iLen & ") = '" & twinapostrophes(sSearch) & "' ORDER BY [Family name], [First names]"
            KWrapper.InitialiseCommand()
            KWrapper.InitialiseDataAdapter()

            dt = New DataTable()

            KWrapper.FillDataTable(dt)

            If dt.Rows.Count > 0 Then
                For iLoop = 0 To dt.Rows.Count - 1
                    vsfFound.Rows = vsfFound.Rows + 1
                    iCount = iCount + 1
                    vsfFound.Cell(vsfFound.Rows - 1, 0).Text = dt.Rows(iLoop).Item(0).ToString
                    ' Only the first nine rows get a number and space prefix, matching the digit
                    ' keys 1 to 9 accepted by the form's KeyPress handler.
                    If iCount < 10 Then
                        vsfFound.Cell(vsfFound.Rows - 1, 1).Text = iCount.ToString & " " & dt.Rows(iLoop).Item(1).ToString & ", " & dt.Rows(iLoop).Item(2).ToString
                    Else
                        vsfFound.Cell(vsfFound.Rows - 1, 1).Text = dt.Rows(iLoop).Item(1).ToString & ", " & dt.Rows(iLoop).Item(2).ToString

                    End If
                Next
            End If

        Catch ex
            ' OleDb errors are rethrown as a plain Exception with the same message and inner
            ' exception, and Finally still disposes the wrapper.
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            If KWrapper IsNot Nothing Then KWrapper.Dispose()
        End Try


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        lRecid = 0
        sStaffname = ""
        Me.DialogResult = DialogResult.Cancel

    End Sub

    Private Sub vsfFound_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles vsfFound.Click
        Dim iFrow As Integer

        iFrow = vsfFound.MouseRow
        If iFrow > -1 Then
            ' MouseRow can be the header row 0, whose empty ID gives Val 0, so only data rows are
            ' accepted.
            If Val(vsfFound.Cell(iFrow, 0).Text) > 0 Then
                lRecid = Val(vsfFound.Cell(iFrow, 0).Text)
                sStaffname = vsfFound.Cell(iFrow, 1).Text
                If InStr("0123456789", sLeft(sStaffname, 1)) > 0 Then
                    sStaffname = sRight(sStaffname, Len(sStaffname) - InStr(sStaffname, " "))
                End If
                Me.DialogResult = DialogResult.OK
            End If
        End If

    End Sub


    Private Sub vsfFound_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vsfFound.Load

    End Sub
End Class

Partial Public Class frmOEPrint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restores the four screen buttons to the shared colours so that only the clicked one stays
    ''' highlighted.
    ''' </summary>
    Private Sub clear_buttons()
        cmdDocuments.BackColor = lButtonColour
        cmdDocuments.ForeColor = lbuttonfore
        cmdLists.BackColor = lButtonColour
        cmdLists.ForeColor = lbuttonfore
        cmdPrint.BackColor = lButtonColour
        cmdPrint.ForeColor = lbuttonfore
        cmdCalendar.BackColor = lButtonColour
        cmdCalendar.ForeColor = lbuttonfore
    End Sub

    ''' <summary>
    ''' The document templates of one set from [Documents], in title order: iSet 0 gives the
    ''' official documents and 1 the unofficial ones. Columns are in the table's order, as grdDocs
    ''' keeps them.
    ''' </summary>
    Private Function read_documents(ByVal iSet As Integer) As DataTable
        Dim dt As New DataTable
        Dim wb As New WDABase
        wb.OpenConnection()
        wb.SQL = "Select [ID],[Title],[Type],[Contents],[Logo],[Position],[Width],[Height],[Official],[Format] from [Documents] where [Official] = ? order by [Title]"
        wb.InitialiseCommand()
        wb.Command.Parameters.AddWithValue("[Official]", iSet = 0)
        wb.FillDataTable(dt)
        wb.CloseConnection()
        wb.Dispose()
        Return dt
    End Function

    ''' <summary>
    ''' Fills grdDocs, the designer's list, with one row per template of the set (see
    ''' read_documents). Only the title shows; the other columns are kept at zero width for
    ''' grdDocs_Click and load_docdetails.
    ''' </summary>
    Private Sub load_design_documents(ByVal iSet As Integer)
        Dim i, j As Integer
        Dim dt As DataTable = read_documents(iSet)
        With grdDocs
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Rows = 1
            .Cols = 10
            For j = 0 To 9
                If j <> 1 Then .Column(j).Width = 0
            Next j
            .Cell(0, 1).Text = "Title"
            For i = 0 To dt.Rows.Count - 1
                .Rows = .Rows + 1
                For j = 0 To 9
                    .Cell(.Rows - 1, j).Text = "" & dt.Rows(i).Item(j).ToString
                Next j
            Next i
        End With
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Lists the titles of the set's templates (see read_documents) in lstDocs for printing;
    ''' lstDocs_Click loads the chosen one by its title.
    ''' </summary>
    Private Sub load_print_documents(ByVal iSet As Integer)
        Dim i As Integer
        Dim dt As DataTable = read_documents(iSet)
        lstDocs.Items.Clear()
        For i = 0 To dt.Rows.Count - 1
            lstDocs.Items.Add("" & dt.Rows(i).Item(1).ToString)
        Next i
        dt.Dispose()
    End Sub

    Private Sub cmdDocuments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDocuments.Click
        clear_buttons()
        cmdDocuments.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdDocuments.ForeColor = Color.White
        TabControl1.SelectedIndex = 2
        Label1.Text = "Document Design"
        ' As for printing, the set last chosen is kept under "Doc start": "1" is unofficial.
        bSetting = True
        If get_default("Doc start") = "1" Then
            optUnofficial.Checked = True
        Else
            optOfficial.Checked = True
        End If
        bSetting = False
    End Sub

    Private Sub cmdLists_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLists.Click
        clear_buttons()
        cmdLists.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdLists.ForeColor = Color.White
        TabControl1.SelectedIndex = 1
        Label1.Text = "Lists"
    End Sub

    ''' <summary>
    ''' Builds in cpd2, and shows on the printing page, the events that start in the months chosen
    ''' in lstMonths, month by month in date order, each with its teacher in charge and, when
    ''' chkIncludeStaff is ticked, the staff booked on it. grdHold keeps the events while they are
    ''' put in date order: 0 the start as yyyyMMdd, 1 the event ID, 2 dates and title, 3 TIC.
    ''' </summary>
    Private Sub cmdGenerateCalendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenerateCalendar.Click
        Dim i, j As Integer
        Dim s, sMonth As String
        Dim dt As New DataTable
        If lstMonths.SelectedIndices.Count = 0 Then
            MsgBox("Please select the month(s) to be included")
            Exit Sub
        End If
        Dim wb As New WDABase
        wb.SQL = "Select [ID],[Title],[Startdate],[Enddate],[TIC] from [Events]"
        wb.FillDataTable(dt)
        wb.Dispose()
        With grdHold
            .Rows = 1
            .Cols = 4
            For i = 0 To dt.Rows.Count - 1
                s = "" & dt.Rows(i).Item(2).ToString
                If IsDate(s) AndAlso lstMonths.GetSelected(Month(CDate(s)) - 1) Then
                    .Rows = .Rows + 1
                    .Cell(.Rows - 1, 0).Text = Format(CDate(s), "yyyyMMdd")
                    .Cell(.Rows - 1, 1).Text = dt.Rows(i).Item(0).ToString
                    If "" & dt.Rows(i).Item(3).ToString <> "" And "" & dt.Rows(i).Item(3).ToString <> s Then s = s & " - " & dt.Rows(i).Item(3).ToString
                    .Cell(.Rows - 1, 2).Text = s & "   " & dt.Rows(i).Item(1).ToString
                    .Cell(.Rows - 1, 3).Text = "" & dt.Rows(i).Item(4).ToString
                End If
            Next i
            .Column(0).Sort(FlexCell.SortEnum.Ascending)
        End With
        dt.Dispose()

        setup_doc2()
        cpd2.StartDoc()
        cpd2.RenderBlockText(sSitename & " : calendar of events" & vbCrLf)
        sMonth = ""
        For i = 1 To grdHold.Rows - 1
            s = MonthName(Val(Mid(grdHold.Cell(i, 0).Text, 5, 2))) & " " & sLeft(grdHold.Cell(i, 0).Text, 4)
            If s <> sMonth Then
                cpd2.RenderBlockText(vbCrLf & s & vbCrLf)
                sMonth = s
            End If
            s = grdHold.Cell(i, 2).Text
            If grdHold.Cell(i, 3).Text <> "" Then s = s & "   (" & grdHold.Cell(i, 3).Text & ")"
            cpd2.RenderBlockText(s & vbCrLf)
            If chkIncludeStaff.Checked Then
                dt = New DataTable
                wb = New WDABase
                wb.SQL = "Select [Family name],[First names] from [Staff] where [ID] in (Select [Staff ID] from [Staff Events] where [Event ID] = ?) order by [Family name]"
                wb.InitialiseCommand()
                wb.Command.Parameters.AddWithValue("[Event ID]", Val(grdHold.Cell(i, 1).Text))
                wb.FillDataTable(dt)
                wb.Dispose()
                For j = 0 To dt.Rows.Count - 1
                    cpd2.RenderBlockText("        " & dt.Rows(j).Item(0).ToString & ", " & dt.Rows(j).Item(1).ToString & vbCrLf)
                Next j
                dt.Dispose()
            End If
        Next i
        cpd2.EndDoc()
        TabControl1.SelectedIndex = 3
        TabControl4.SelectedIndex = 1
    End Sub

    Private Sub grdData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdData.Load

    End Sub
End Class

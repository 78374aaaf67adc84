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

    Private Sub grdData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdData.Load

    End Sub
End Class

' Lets the user pick people from a two-column grid and then print a chosen document for each
' person picked. load_staff, load_students and lstEvents_SelectedIndexChanged each reset the grid
' through setup_grdstudents and then append rows, with a record ID in hidden column 0 and a
' display name in column 1. A row counts as picked when its name cell is LightBlue;
' grdStudents_Click and cmdSelect_Click set and clear that colour. cmdProcPrint_Click reads the
' colour, the iType value and the document code from lstDocs, and passes each picked ID to
' OEPrints to build pages on cpd2. The remaining handlers format text in rtbDoc, switch tabs and
' fill the month list for calendar printing.
Partial Public Class frmOEPrint
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbFontName As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Colour swatch. Panel12_Click keeps its BackColor equal to the last colour applied to the
    ''' rtbDoc selection.
    ''' </summary>
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents cmbFontsize As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Colour picker shared with Panel12_Click, which seeds it from the swatch before showing it.
    ''' </summary>
    Friend WithEvents cdl1 As System.Windows.Forms.ColorDialog
    Friend WithEvents cmdCalendar As System.Windows.Forms.Button
    ''' <summary>
    ''' Filled with the twelve month names, January first, by cmdCalendar_Click.
    ''' </summary>
    Friend WithEvents lstMonths As System.Windows.Forms.ListBox

    ''' <summary>
    ''' Rebuilds the grid from every Staff record, sorted by family name and then first names, with
    ''' one row per record.
    ''' </summary>
    Public Sub load_staff()
        setup_grdstudents()
        Dim i As Integer
        Dim sName As String

        Dim wda As New WDABase
        wda.OpenConnection()
        wda.SQL = "Select [ID], [Family name], [First names], [Category] from [Staff] order by [Family name], [First names]"
        wda.InitialiseCommand()
        wda.InitialiseDataAdapter()
        Dim dt As New DataTable
        wda.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                sName = "" & dt.Rows(i).Item(0).ToString
                If "" & dt.Rows(i).Item(1).ToString <> "" Then
                    sName = sName & ", " & dt.Rows(i).Item(1).ToString
                End If
                sName = "" & dt.Rows(i).Item(1).ToString
                If "" & dt.Rows(i).Item(2).ToString <> "" Then
                    sName = sName & ", " & dt.Rows(i).Item(2).ToString
                End If
                ' Rows is raised by one before the cells are written, so the new row's index is
                ' Rows - 1. Row 0 is the hidden row left by setup_grdstudents, so data rows start
                ' at 1.
                grdStudents.Rows = grdStudents.Rows + 1
                grdStudents.Cell(grdStudents.Rows - 1, 0).Text = "" & dt.Rows(i).Item(0).ToString
                grdStudents.Cell(grdStudents.Rows - 1, 1).Text = sName
            Next i
        End If
        wda.CloseConnection()
        wda.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from every Students record in family-name order. Each name reads "Family,
    ''' First", or just the family name when first names are blank: Smith and Anna give "Smith,
    ''' Anna".
    ''' </summary>
    Public Sub load_students()
        setup_grdstudents()
        Dim i As Integer
        Dim sName As String
        Dim dt As DataTable

        Dim wda As New WDABase
        wda.OpenConnection()
        wda.SQL = "Select [ID], [Family name], [First names] from [Students] order by [Family name], [First names]"
        wda.InitialiseCommand()
        wda.InitialiseDataAdapter()
        dt = New DataTable
        wda.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                sName = "" & dt.Rows(i).Item(1).ToString
                If "" & dt.Rows(i).Item(2).ToString <> "" Then
                    sName = sName & ", " & dt.Rows(i).Item(2).ToString
                End If
                grdStudents.Rows = grdStudents.Rows + 1
                grdStudents.Cell(grdStudents.Rows - 1, 0).Text = "" & dt.Rows(i).Item(0).ToString
                grdStudents.Cell(grdStudents.Rows - 1, 1).Text = sName
            Next i
        End If
        wda.CloseConnection()
        wda.Dispose()

    End Sub

    ''' <summary>
    ''' Lists the people attached to the chosen event in three steps. It first collects their keys
    ''' into lstIDs. It then looks each key up and adds a grid row for it. When iType is 2 it also
    ''' adds the event's contractor names. The grid is sorted by name at the end.
    ''' </summary>
    Private Sub lstEvents_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstEvents.SelectedIndexChanged
        Cursor.Current = Cursors.WaitCursor
        lstIDs.Items.Clear()
        setup_grdstudents()
        Dim allow, bLtemp As Boolean
        Dim i, j, t, x As Integer
        Dim sName, s1, s2 As String
        Dim dt, dt2 As DataTable

        Dim wda As New WDABase
        wda.OpenConnection()
        ' iType 1 and 2 read staff links by Staff Id, and any other value reads student links by
        ' SMS number. The key type decides how the lookup below quotes its value.
        If iType = 1 Then
            wda.SQL = "Select [Staff Id] from [Staff Events] where [Event Title] = '" & twinapostrophes(lstEvents.SelectedItem) & "'"
        ElseIf iType = 1 Or iType = 2 Then

            wda.SQL = "Select [Staff Id] from [Staff Events] where [Event Title] = '" & twinapostrophes(lstEvents.SelectedItem) & "'"
        Else
            wda.SQL = "Select [Student SMS Number] from [Student Events] where [Event Title] = '" & twinapostrophes(lstEvents.SelectedItem) & "'"
        End If
        wda.InitialiseCommand()
        wda.InitialiseDataAdapter()
        dt = New DataTable
        wda.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                sName = "" & dt.Rows(i).Item(0).ToString
                lstIDs.Items.Add(sName)
            Next i
        End If
        dt.Dispose()
        wda.CloseConnection()
        wda.Dispose()

        ' Each collected key gets its own connection and query, so an event with n links runs n
        ' lookups.
        If lstIDs.Items.Count > 0 Then
            For i = 0 To lstIDs.Items.Count - 1
                wda = New WDABase
                wda.OpenConnection()
                If iType = 1 Or iType = 2 Then
                    ' Staff IDs are placed in the SQL without quotes, as numbers, while SMS
                    ' numbers are quoted as text. Only the first matching row of each result is
                    ' used.
                    wda.SQL = "Select [Id], [Family name], [First names], [Category] from [Staff] where [ID] = " & lstIDs.Items(i).ToString
                Else
                    wda.SQL = "Select [Id], [Family name], [First names] from [Students] where [SMS Number] = '" & twinapostrophes(lstIDs.Items(i).ToString) & "'"
                End If
                wda.InitialiseCommand()
                wda.InitialiseDataAdapter()
                dt2 = New DataTable
                wda.FillDataTable(dt2)
                If dt2.Rows.Count > 0 Then
                    allow = False
                    ' Staff rows are split by Category. iType 2 keeps only Organisation and
                    ' Contractor rows, and iType 1 keeps every other category. Student rows are
                    ' always kept.
                    If iType = 1 Or iType = 2 Then
                        If ("" & dt2.Rows(0).Item(3).ToString = "Organisation" Or "" & dt2.Rows(0).Item(3).ToString = "Contractor") And iType = 2 Then
                            allow = True
                        ElseIf (Not ("" & dt2.Rows(0).Item(3).ToString = "Organisation" Or "" & dt2.Rows(0).Item(3).ToString = "Contractor")) And iType = 1 Then
                            allow = True
                        End If
                    Else
                        allow = True
                    End If
                    If allow = True Then
                        sName = "" & dt2.Rows(0).Item(1).ToString
                        If "" & dt2.Rows(0).Item(2).ToString <> "" Then
                            sName = sName & ", " & dt2.Rows(0).Item(2).ToString
                        End If
                        grdStudents.Rows = grdStudents.Rows + 1
                        grdStudents.Cell(grdStudents.Rows - 1, 0).Text = "" & dt2.Rows(0).Item(0).ToString
                        grdStudents.Cell(grdStudents.Rows - 1, 1).Text = sName
                    End If
                    dt2.Dispose()
                    wda.Dispose()
                End If
            Next i
        End If

        ' Contractor1 and Contractor2 hold names as text, not IDs, so each one is matched back to
        ' a Staff ID by its name.
        If iType = 2 Then       ' Look for Organisations with Contractor Staff
            wda = New WDABase
            wda.OpenConnection()
            wda.SQL = "Select [Contractor1],[Contractor2] from [Events] where [Title] = '" & twinapostrophes(lstEvents.SelectedItem) & "'"
            wda.InitialiseCommand()
            wda.InitialiseDataAdapter()
            dt = New DataTable
            wda.FillDataTable(dt)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    sName = "" & dt.Rows(i).Item(0).ToString
                    If sName <> "" Then
                        Dim dwda As New WDABase
                        dwda.OpenConnection()
                        ' Drops everything from the first "(" onward and trims what is left, so
                        ' "Smith, John (Acme)" becomes "Smith, John".
                        t = InStr(sName, "(")
                        If t > 0 Then
                            sName = Trim(sLeft(sName, t - 1))
                        End If
                        ' InStr gives a 1-based position. For "Smith, John", t = 6, so the first
                        ' t-1 = 5 characters give the family name "Smith". The last Len-t = 5
                        ' characters give " John", which is trimmed to "John".
                        t = InStr(sName, ", ")
                        If t > 0 Then       'look for ID by splitting sName (Family name, First names) from commas
                            s1 = sLeft(sName, t - 1)
                            s2 = Trim(sRight(sName, Len(sName) - t))
                            dwda.SQL = "Select [ID] from [Staff] where [Family name] = '" & twinapostrophes(s1) & "' and [First names] = '" & twinapostrophes(s2) & "'"
                        Else
                            ' With no ", " in the name, the whole text is matched against the
                            ' family name alone, and the first Staff row found supplies the ID.
                            dwda.SQL = "Select [ID] from [Staff] where [Family name] = '" & twinapostrophes(sName) & "'"
                        End If
                        dwda.InitialiseCommand()
                        dwda.InitialiseDataAdapter()

                        dt2 = New DataTable
                        dwda.FillDataTable(dt2)
                        If dt2.Rows.Count > 0 Then
                            grdStudents.Rows = grdStudents.Rows + 1
                            grdStudents.Cell(grdStudents.Rows - 1, 0).Text = "" & dt2.Rows(0).Item(0).ToString
                            ' The grid shows the cleaned contractor text, not the name stored in
                            ' the Staff record.
                            grdStudents.Cell(grdStudents.Rows - 1, 1).Text = sName
                        End If
                        dt2.Dispose()
                        dwda.Dispose()
                    End If

                    ' The second contractor column goes through the same clean-up and lookup as
                    ' the first.
                    sName = "" & dt.Rows(i).Item(1).ToString
                    If sName <> "" Then
                        Dim dwda As New WDABase
                        dwda.OpenConnection()
                        t = InStr(sName, "(")
                        If t > 0 Then
                            sName = Trim(sLeft(sName, t - 1))
                        End If
                        t = InStr(sName, ", ")
                        If t > 0 Then       'look for ID by splitting sName (Family name, First names) from commas
                            s1 = sLeft(sName, t - 1)
                            s2 = Trim(sRight(sName, Len(sName) - t))
                            dwda.SQL = "Select [ID] from [Staff] where [Family name] = '" & twinapostrophes(s1) & "' and [First names] = '" & twinapostrophes(s2) & "'"
                        Else
                            dwda.SQL = "Select [ID] from [Staff] where [Family name] = '" & twinapostrophes(sName) & "'"
                        End If
                        dwda.InitialiseCommand()
                        dwda.InitialiseDataAdapter()

                        dt2 = New DataTable
                        dwda.FillDataTable(dt2)
                        If dt2.Rows.Count > 0 Then
                            grdStudents.Rows = grdStudents.Rows + 1
                            grdStudents.Cell(grdStudents.Rows - 1, 0).Text = "" & dt2.Rows(0).Item(0).ToString
                            grdStudents.Cell(grdStudents.Rows - 1, 1).Text = sName
                        End If
                        dt2.Dispose()
                        dwda.Dispose()
                    End If
                Next i
            End If
            dt.Dispose()
            wda.CloseConnection()
            wda.Dispose()
        End If

        ' Sorting by column 1 merges the contractor rows into alphabetical order with the rows
        ' added earlier.
        grdStudents.Column(1).Sort(FlexCell.SortEnum.Ascending)

        Cursor.Current = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The button's caption also holds the toggle state: "Select all" paints every name cell
    ''' LightBlue and the other caption paints them White.
    ''' </summary>
    Private Sub cmdSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Dim i As Integer

        If cmdSelect.Text = "Select all" Then
            cmdSelect.Text = "De-select all"
            ' Starts at row 1, so the hidden row 0 is never marked as picked.
            For i = 1 To grdStudents.Rows - 1
                grdStudents.Cell(i, 1).BackColor = Color.LightBlue
            Next i
        Else
            cmdSelect.Text = "Select all"
            For i = 0 To grdStudents.Rows - 1
                grdStudents.Cell(i, 1).BackColor = Color.White
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Prints the document chosen in lstDocs once for each LightBlue grid row, all as pages of a
    ''' single cpd2 document. The print and save buttons are enabled afterwards.
    ''' </summary>
    Private Sub cmdProcPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProcPrint.Click
        Dim i, t1 As Integer
        Dim lName, lID As Long
        Dim sName As String
        Dim bprinted As Boolean = False
        If "" & lstDocs.SelectedItem = "" Then
            MsgBox("No document selected for printing")
        Else
            sDocument = ""
            lID = -1
            sName = lstDocs.SelectedItem.ToString
            ' The document code is the text before the first space of the list entry, e.g. "1.0"
            ' from "1.0 Letter". An entry with no space leaves sDocument empty, so it falls to the
            ' Case Else layout.
            t1 = InStr(sName, " ")
            If t1 > 0 Then
                sDocument = Trim(sLeft(sName, t1 - 1))
            End If
            ' Code "30.0" is not printed. After a Yes answer, its pdf file is started with
            ' Process.Start from the application folder.
            If sDocument = "30.0" Then
                Dim iResponse As Integer
                iResponse = MsgBox("You have elected to view.print the NID Report Form" & vbCr & _
                                   "This document is in the form of a pdf file which" & vbCr & _
                                   "requires Acrobat Reader.  Do you wish to proceed?", vbYesNo)
                Select Case iResponse
                    Case vbYes
                        Dim pr As Process
                        pr = New Process
                        pr.StartInfo.WorkingDirectory = sApppath & "\"
                        pr.StartInfo.FileName = "30.0 NID report.pdf"
                        pr.Start()
                    Case vbNo
                End Select
            Else
                TabControl4.SelectedIndex = 1
                For i = 0 To grdStudents.Rows - 1
                    If grdStudents.Cell(i, 1).BackColor = Color.LightBlue Then
                        ' The main form's rtb1 is reset from rtb2 before each person, so each page
                        ' starts from the same content.
                        frmOEMain.rtb1.Rtf = frmOEMain.rtb2.Rtf
                        ' When iType is 0, the second ID passed is the row's own ID. Otherwise it
                        ' is the Events Id looked up by the selected event title, and it stays -1
                        ' if that title is not found.
                        If iType = 0 Then
                            lName = Val(grdStudents.Cell(i, 0).Text)
                            lID = lName
                        Else
                            sName = lstEvents.SelectedItem
                            Dim dt As DataTable
                            Dim wda As New WDABase
                            wda.OpenConnection()
                            wda.SQL = "Select [Id] from [Events] where [Title] = '" & twinapostrophes(sName) & "'"
                            wda.InitialiseCommand()
                            wda.InitialiseDataAdapter()
                            dt = New DataTable
                            wda.FillDataTable(dt)
                            If dt.Rows.Count > 0 Then
                                sName = "" & dt.Rows(0).Item(0).ToString
                                lID = Val(sName)
                            End If
                            dt.Dispose()
                            wda.CloseConnection()
                            wda.Dispose()
                        End If
                        lName = Val(grdStudents.Cell(i, 0).Text)
                        ' bDocstarted makes the first picked person share the opening page, and
                        ' each later person starts on a new page.
                        If bDocstarted = False Then
                            bDocstarted = True
                        Else
                            cpd2.NewPage()
                        End If
                        ' The printer is set up and StartDoc called only once per click, through
                        ' bprinted. Document "1.0" is laid out with Orientation.Vertical and every
                        ' other code with Orientation.Horizontal.
                        Select Case sDocument
                            Case "1.0"
                                If bprinted = False Then
                                    OEPrints.setup_printer(cpd2, iFormat)
                                    cpd2.StartDoc()
                                    bprinted = True
                                End If
                                OEPrints.generate_document_main(cpd2, lName, lID, bOfficial, txtLogo.Text, _
                                                       sDocument, Orientation.Vertical, iWho, iLogopos, iLogowidth, iLogoheight)
                            Case Else
                                If bprinted = False Then
                                    OEPrints.setup_printer(cpd2, iFormat)
                                    cpd2.StartDoc()
                                    bprinted = True
                                End If
                                OEPrints.generate_document_main(cpd2, lName, lID, bOfficial, txtLogo.Text, _
                                                       sDocument, Orientation.Horizontal, iWho, iLogopos, iLogowidth, iLogoheight)
                        End Select
                    End If
                Next i
                ' Clearing bDocstarted after EndDoc means the next print run starts without an
                ' extra leading page.
                cpd2.EndDoc()
                bDocstarted = False
                c1pBtnFilePrint1.Enabled = True
                c1pBtnFilePrint2.Enabled = True
                c1pBtnFileSave1.Enabled = True
                c1pBtnFileSave2.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the grid to its empty layout. Row 0 and column 0 are kept but given zero size, so
    ''' only names show while the IDs stay available to the print code.
    ''' </summary>
    Private Sub setup_grdstudents()
        With grdStudents
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Rows = 1
            .Row(0).Height = 0
            .Cols = 2
            .Column(0).Width = 0
        End With
    End Sub

    ''' <summary>
    ''' Toggles the clicked row's name cell: White becomes LightBlue, and any other colour becomes
    ''' White.
    ''' </summary>
    Private Sub grdStudents_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles grdStudents.Click
        Dim iRow As Integer
        iRow = grdStudents.MouseRow
        If grdStudents.Cell(iRow, 1).BackColor = Color.White Then
            grdStudents.Cell(iRow, 1).BackColor = Color.LightBlue
        Else
            grdStudents.Cell(iRow, 1).BackColor = Color.White
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabControl2.SelectedIndex = 0
    End Sub

    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim newfontstyle As FontStyle
        ' FontStyle is a set of bit flags: Bold 1, Italic 2, Underline 4. Subtracting or adding 1
        ' clears or sets only the bold bit, so Bold+Italic (3) becomes Italic (2).
        If rtbDoc.SelectionFont.Bold = True Then
            newfontstyle = rtbDoc.SelectionFont.Style - 1
        Else
            newfontstyle = rtbDoc.SelectionFont.Style + 1
        End If
        rtbDoc.SelectionFont = New Font(rtbDoc.SelectionFont, newfontstyle)
        ' Each formatting change is written to document record lDocrec at once, unless bSetting is
        ' True, as leaving the editor writes it: the text as now formatted, not as last saved.
        If bSetting = False Then rtbDoc_Leave1(sender, e)

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim newfontstyle As FontStyle
        If rtbDoc.SelectionFont.Italic = True Then
            ' Italic is bit value 2, so Bold+Italic (3) becomes Bold (1), and Regular (0) becomes
            ' Italic (2).
            newfontstyle = rtbDoc.SelectionFont.Style - 2
        Else
            newfontstyle = rtbDoc.SelectionFont.Style + 2
        End If
        rtbDoc.SelectionFont = New Font(rtbDoc.SelectionFont, newfontstyle)
        If bSetting = False Then rtbDoc_Leave1(sender, e)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim newfontstyle As FontStyle
        If rtbDoc.SelectionFont.Underline = True Then
            ' Underline is bit value 4, so Bold (1) becomes Bold+Underline (5) and back again.
            newfontstyle = rtbDoc.SelectionFont.Style - 4
        Else
            newfontstyle = rtbDoc.SelectionFont.Style + 4
        End If
        rtbDoc.SelectionFont = New Font(rtbDoc.SelectionFont, newfontstyle)
        If bSetting = False Then rtbDoc_Leave1(sender, e)
    End Sub

    Private Sub cmbFontName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFontName.SelectedIndexChanged
        Dim sFontName As String
        Dim sSize As Single
        Dim newfontstyle As FontStyle
        Dim newFont As Font

        sFontName = cmbFontName.Text
        sSize = Val(cmbFontsize.Text)
        ' A blank or non-numeric size box gives Val = 0, which is replaced here by 10 points.
        If sSize = 0 Then sSize = 10
        ' The style comes from the control's own Font, not the selection's, so the new selection
        ' font takes the control's base style.
        newfontstyle = rtbDoc.Font.Style
        newFont = New Font(sFontName, sSize, newfontstyle)
        rtbDoc.SelectionFont = newFont
        If bSetting = False Then rtbDoc_Leave1(sender, e)
    End Sub

    Private Sub cmbFontsize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFontsize.SelectedIndexChanged
        Dim sFontName As String
        Dim sSize As Single
        Dim newfontstyle As FontStyle
        Dim newFont As Font

        sFontName = cmbFontName.Text
        sSize = Val(cmbFontsize.Text)
        ' The size comes straight from Val of the size box, and the style from the control's base
        ' font, as in the font-name handler.
        newfontstyle = rtbDoc.Font.Style
        newFont = New Font(sFontName, sSize, newfontstyle)
        rtbDoc.SelectionFont = newFont
        If bSetting = False Then rtbDoc_Leave1(sender, e)
    End Sub

    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        TabControl5.SelectedIndex = 0
        TabControl2.SelectedIndex = 0
    End Sub

    Private Sub Button9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        TabControl5.SelectedIndex = 0
        TabControl2.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Returns to the first tab of both tab controls and enables the print and save buttons, as
    ''' cmdProcPrint_Click does after printing.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        TabControl5.SelectedIndex = 0
        TabControl2.SelectedIndex = 0
        c1pBtnFilePrint1.Enabled = True
        c1pBtnFilePrint2.Enabled = True
        c1pBtnFileSave1.Enabled = True
        c1pBtnFileSave2.Enabled = True
    End Sub

    ''' <summary>
    ''' The dialog is seeded with the swatch colour and its result is not checked. After Cancel the
    ''' swatch keeps its colour, but that colour is still applied to the rtbDoc selection.
    ''' </summary>
    Private Sub Panel12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel12.Click
        cdl1.Color = Panel12.BackColor
        cdl1.ShowDialog()
        Panel12.BackColor = cdl1.Color
        rtbDoc.SelectionColor = cdl1.Color
    End Sub

    ''' <summary>
    ''' Marks this button with blue and white colours, shows tab 4 of TabControl1, and refills
    ''' lstMonths. Clearing the list first stops repeated clicks from adding the months twice.
    ''' </summary>
    Private Sub cmdCalendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalendar.Click
        clear_buttons()
        cmdCalendar.BackColor = Color.FromArgb(255, 0, 105, 255)
        cmdCalendar.ForeColor = Color.White
        TabControl1.SelectedIndex = 4
        Label1.Text = "Calendar Printing"
        With lstMonths
            .Items.Clear()
            .Items.Add("January")
            .Items.Add("February")
            .Items.Add("March")
            .Items.Add("April")
            .Items.Add("May")
            .Items.Add("June")
            .Items.Add("July")
            .Items.Add("August")
            .Items.Add("September")
            .Items.Add("October")
            .Items.Add("November")
            .Items.Add("December")
        End With
    End Sub
End Class

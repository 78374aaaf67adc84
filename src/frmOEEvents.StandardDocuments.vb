' Prints the form's standard event documents and keeps four selected-item grids saved. Each print
' button stores a document code in the shared field sDocument and shows Panel41 while a builder
' fills cpd1 for lEventrec. Most buttons then move TabControl3 to its second page and hide the
' panel. Single documents go through print_a_document. Per-person documents first call
' build_srecs, which fills the shared sRecs and sPeople strings that print_multiple_documents then
' receives, so build_srecs must run right before each such call. The people, equipment,
' environment and transport grids each pass a fixed index, 0 to 3, to save_rams when a row is
' removed or the grid loses focus.
Partial Public Class frmOEEvents
    Inherits System.Windows.Forms.Form

    Private iState As Integer

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        'document 4.0 -- print
        Panel41.Visible = True
        Panel41.Refresh()
        ' sDocument is a form-level field, not a local, so the code stays set after this handler
        ' returns. The builder receives it as a string.
        sDocument = "4.0"
        ' Button54 and Button4 pass 1 in the fifth position and then call cpd1.Print themselves.
        ' This handler and the other single-document buttons pass 0 and end by switching
        ' TabControl3's page instead.
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        ' Index 1 is TabControl3's second page; the switch happens only after the builder has
        ' returned.
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub
    Private Sub Button47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button47.Click
        'document 17.0 -- print
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "17.0"
        ' Same steps as Button18 with code "17.0". Because the code is a string, "17.0" and "17"
        ' are different values.
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        'document 18.0 -- print
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "18.0"
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        'document 19.0 -- print
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "19.0"
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub

    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        'document 20.0 -- print
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "20.0"
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        'document 20.1 -- print
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "20.1"
        ' Minor numbers such as "20.1" select a separate document from "20.0"; only the string
        ' differs from the neighbouring handler.
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub
    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
        'document 21.0 
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "21.0"
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub
    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        'document 22.0 
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "22.0"
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub

    Private Sub Button41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click
        'document 23.0
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "23.0"
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub

    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        'document 23.1 
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "23.1"
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub
    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        'document 23.2 
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "23.2"
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub
    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        'document 23.3 
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "23.3"
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub
    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        'document 24.0
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "24.0"
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub
    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        'document 25.1
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "25.1"
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub
    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        'document 25.2
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "25.2"
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub
    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        'document 26.0
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "26.0"
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub
    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        'document 27.0
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "27.0"
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub
    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        'document 28.0
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "28.0"
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub
    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
        'document 29.0
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "29.0"
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub
    Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button49.Click
        'document 29.1
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "29.1"
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub
    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click
        'document 30 nid forms 
        Dim ans As Integer
        ' Unlike the other document buttons, this one builds nothing into cpd1 and leaves Panel41
        ' and TabControl3 untouched. The form is a PDF file opened outside the program.
        ans = MsgBox("You have elected to view.print the NID Report Form" & vbCr & _
                     "This document is in the form of a pdf file which" & vbCr & _
                     "requires Acrobat Reader.  Do you wish to proceed?", MsgBoxStyle.YesNo)
        ' MsgBox returns 6 for Yes (MsgBoxResult.Yes), so only that answer launches the file; No
        ' simply returns.
        If ans = 6 Then
            Dim exProcess As New System.Diagnostics.Process
            ' The working directory is the application path, so the PDF is looked for under
            ' exactly this name in that folder.
            exProcess.StartInfo.WorkingDirectory = sApppath & "\"
            exProcess.StartInfo.FileName = "30.0 NID report.pdf"
            ' Start returns once the process is launched; the handler does not wait for the viewer
            ' to close.
            exProcess.Start()
        End If
    End Sub
    Private Sub Button51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click
        'document 31.0
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "31.0"
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub
    Private Sub Button52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button52.Click
        'document 31.1
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "31.1"
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub
    Private Sub Button53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button53.Click
        'document 31.2
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "31.2"
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub

    Private Sub Button48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button48.Click
        'document 32.0 print 
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "32.0"
        print_a_document(cpd1, lEventrec, 0, sDocument, 0, iWho, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        'document 5.0 risk assessment print
        Dim sRiskSet As String
        Panel41.Visible = True
        Panel41.Refresh()
        ' build_srecs(0) fills sRecs and sPeople from the student and helper grids before
        ' print_multiple_documents reads them.
        build_srecs(0)
        ' The Risk Set default picks one of three variants of document 5. Empty or "0" is treated
        ' as "1" and gives 5.0, "2" gives 5.1, and any other value, for example "3", gives 5.2.
        sRiskSet = get_default("Risk Set")
        If sRiskSet = "" Or sRiskSet = "0" Then sRiskSet = "1"
        If sRiskSet = "1" Then
            sDocument = "5.0"
        ElseIf sRiskSet = "2" Then
            sDocument = "5.1"
        Else
            sDocument = "5.2"
        End If
        ' Unlike the single-document calls, iWho is not passed; the sixth to eighth arguments are
        ' all 0 here.
        print_multiple_documents(cpd1, lEventrec, sRecs, sPeople, sDocument, 0, 0, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub

    ''' <summary>
    ''' Builds two lists of entries, each ending in "|", in the shared fields sRecs and sPeople.
    ''' With iWhich 0 both come from the student and helper grids. Any other value fills only
    ''' sPeople, from the staff controls, and leaves sRecs empty.
    ''' </summary>
    Private Sub build_srecs(ByVal iWhich As Integer)
        Dim ik As Integer
        ' Both lists are cleared first, so each call replaces what the previous call built instead
        ' of adding to it.
        sRecs = ""
        sPeople = ""
        If iWhich = 0 Then
            ' Row 0 is the grid header, so rows 1 to Rows-1 are read. A grid with only a header
            ' adds nothing.
            For ik = 1 To grdStudents.Rows - 1
                ' Column 3 goes to sRecs and column 1 to sPeople in the same step, so the nth
                ' entry of each list comes from the same row. For two students and one helper,
                ' both strings hold three entries, students first.
                sRecs = sRecs & grdStudents.Cell(ik, 3).Text & "|"
                sPeople = sPeople & grdStudents.Cell(ik, 1).Text & "|"
            Next ik
            ' Helpers are appended after all students, in the same format, keeping the two lists
            ' aligned.
            For ik = 1 To grdHelpers.Rows - 1
                sRecs = sRecs & grdHelpers.Cell(ik, 3).Text & "|"
                sPeople = sPeople & grdHelpers.Cell(ik, 1).Text & "|"
            Next ik
        Else
            ' Empty combo boxes are skipped, so no blank entry is added for an unset TIC or
            ' outside person.
            If cmbTIC.Text <> "" Then sPeople = sPeople & cmbTIC.Text & "|"
            If cmbOutside1.Text <> "" Then sPeople = sPeople & cmbOutside1.Text & "|"
            If cmbOutside2.Text <> "" Then sPeople = sPeople & cmbOutside2.Text & "|"
            Dim sStaff As String
            Dim ikk As Integer
            sStaff = txtStaff.Text
            Dim sConsultants As String
            ' Each CRLF in the staff text becomes "|". sLeft takes the ikk-1 characters before the
            ' break and sRight the Len-ikk-1 characters after its two characters, so "A"+CRLF+"B"
            ' becomes "A|B".
            ikk = InStr(sStaff, vbCrLf)
            ' The test is ikk > 1, not > 0. A break at the very start of the text ends the loop,
            ' leaving that break and any later ones unchanged.
            Do While ikk > 1
                sStaff = sLeft(sStaff, ikk - 1) & "|" & sRight(sStaff, Len(sStaff) - ikk - 1)
                ikk = InStr(sStaff, vbCrLf)
            Loop
            ' The staff text is appended even when empty, which adds a lone "|" entry.
            sPeople = sPeople & sStaff & "|"
            sConsultants = txtAdults.Text
            ' Each consultant line from txtAdults is tagged with "*C*". The first line gets the
            ' tag here; later lines get it when their preceding break is replaced.
            If sConsultants <> "" Then sConsultants = "*C*" & sConsultants
            ' A CRLF is always appended, so the last line also passes through the replacement
            ' loop.
            sConsultants = sConsultants & vbCrLf
            ikk = InStr(sConsultants, vbCrLf)
            Do While ikk > 1
                ' Worked example: lines A and B give "*C*A"+CRLF+"B"+CRLF, then "*C*A|*C*B"+CRLF,
                ' then "*C*A|*C*B|*C*", and the final "|" is added below. With an empty txtAdults
                ' the string is just CRLF at position 1, so the loop is skipped.
                sConsultants = sLeft(sConsultants, ikk - 1) & "|" & "*C*" & sRight(sConsultants, Len(sConsultants) - ikk - 1)
                ikk = InStr(sConsultants, vbCrLf)
            Loop
            sPeople = sPeople & sConsultants & "|"
        End If
    End Sub
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        'document 6.0 action plan print
        Panel41.Visible = True
        Panel41.Refresh()
        ' Documents 5.x and 6.0 to 11.0 all use the grid-based lists from build_srecs(0) and pass
        ' 0 as the seventh argument.
        build_srecs(0)
        sDocument = "6.0"
        print_multiple_documents(cpd1, lEventrec, sRecs, sPeople, sDocument, 0, 0, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        'document 7.0 action plan summary print
        Panel41.Visible = True
        Panel41.Refresh()
        build_srecs(0)
        sDocument = "7.0"
        print_multiple_documents(cpd1, lEventrec, sRecs, sPeople, sDocument, 0, 0, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        'document 8.0 emergency plan print
        Panel41.Visible = True
        Panel41.Refresh()
        build_srecs(0)
        sDocument = "8.0"
        print_multiple_documents(cpd1, lEventrec, sRecs, sPeople, sDocument, 0, 0, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        'document 9.0 Emergency plan summary print
        Panel41.Visible = True
        Panel41.Refresh()
        build_srecs(0)
        sDocument = "9.0"
        print_multiple_documents(cpd1, lEventrec, sRecs, sPeople, sDocument, 0, 0, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        'document 10.0 outside personnel print
        Panel41.Visible = True
        Panel41.Refresh()
        build_srecs(0)
        sDocument = "10.0"
        print_multiple_documents(cpd1, lEventrec, sRecs, sPeople, sDocument, 0, 0, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        'document 11.0 parent consent print
        Panel41.Visible = True
        Panel41.Refresh()
        build_srecs(0)
        sDocument = "11.0"
        print_multiple_documents(cpd1, lEventrec, sRecs, sPeople, sDocument, 0, 0, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        'document 12.0 letter to hospital print
        Panel41.Visible = True
        Panel41.Refresh()
        build_srecs(1)
        sDocument = "12.0"
        ' The people-only list from build_srecs(1) goes with 3 in the seventh argument, as for
        ' 13.0 to 16.0; the grid-based documents pass 0 there.
        print_multiple_documents(cpd1, lEventrec, sRecs, sPeople, sDocument, 0, 3, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        'document 13.0 put in person letters
        Panel41.Visible = True
        Panel41.Refresh()
        build_srecs(1)
        sDocument = "13.0"
        print_multiple_documents(cpd1, lEventrec, sRecs, sPeople, sDocument, 0, 3, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'document 14.0 safe arrival form
        Panel41.Visible = True
        Panel41.Refresh()
        build_srecs(1)
        sDocument = "14.0"
        ' Same people-only path as 12.0; sRecs is empty here because build_srecs(1) clears it and
        ' adds nothing.
        print_multiple_documents(cpd1, lEventrec, sRecs, sPeople, sDocument, 0, 3, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub

    Private Sub Button45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button45.Click
        'document 15.0 tic report
        Panel41.Visible = True
        Panel41.Refresh()
        build_srecs(1)
        sDocument = "15.0"
        print_multiple_documents(cpd1, lEventrec, sRecs, sPeople, sDocument, 0, 3, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub

    Private Sub Button46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button46.Click
        'document 16.0 tic report
        Panel41.Visible = True
        Panel41.Refresh()
        build_srecs(1)
        sDocument = "16.0"
        print_multiple_documents(cpd1, lEventrec, sRecs, sPeople, sDocument, 0, 3, 0, 200, 60)
        TabControl3.SelectedIndex = 1
        Panel41.Visible = False
    End Sub

    Private Sub Button54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button54.Click
        Panel41.Visible = True
        Panel41.Refresh()
        sDocument = "1.1"
        ' Passes 1 in the fifth position, and this handler does not change TabControl3's page.
        print_a_document(cpd1, lEventrec, 0, sDocument, 1, iWho, 0, 200, 60)
        ' Print is called only after the builder returns, so it prints the 1.1 document just
        ' built.
        cpd1.Print(True)
        Panel41.Visible = False
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Prints three documents in order, 1.0, 1.1 and 2.0. Each is sent to print from cpd1
        ' before the next builder receives cpd1. No busy panel is shown here.
        sDocument = "1.0"
        ' Document 1.0 uses its own builder in OEPrints rather than print_a_document.
        OEPrints.print_approval_in_principle(cpd1, lEventrec, sDocument, 1)
        cpd1.Print(True)
        sDocument = "1.1"
        print_a_document(cpd1, lEventrec, 0, sDocument, 1, iWho, 0, 200, 60)
        cpd1.Print(True)
        sDocument = "2.0"
        ' Document 2.0 is built with the same arguments as 1.1; only the code differs.
        print_a_document(cpd1, lEventrec, 0, sDocument, 1, iWho, 0, 200, 60)
        cpd1.Print(True)
    End Sub


    Private Sub grdPeopleselected_MouseDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdPeopleselected.MouseDown
        Dim iAns As Integer
        Dim iRow As Integer
        ' MouseRow is read before the button test. Only a right click continues, and row 0, the
        ' header, is never offered for removal.
        iRow = grdPeopleselected.MouseRow
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If iRow > 0 Then
                ' A row whose first column is empty counts as blank and gets no prompt.
                If grdPeopleselected.Cell(iRow, 1).Text <> "" Then
                    iAns = MsgBox("Remove this entry?", MsgBoxStyle.YesNo)
                    If iAns = 6 Then
                        ' The row is removed first, so save_rams then receives the grid without
                        ' it. Index 0 is the same value this grid's Leave handler passes.
                        grdPeopleselected.RemoveItem(iRow)
                        save_rams(grdPeopleselected, 0)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub grdEquipmentselected_MouseDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdEquipmentselected.MouseDown
        Dim iAns As Integer
        Dim iRow As Integer = grdEquipmentselected.MouseRow
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If iRow > 0 Then
                If grdEquipmentselected.Cell(iRow, 1).Text <> "" Then
                    iAns = MsgBox("Remove this entry?", MsgBoxStyle.YesNo)
                    If iAns = 6 Then
                        grdEquipmentselected.RemoveItem(iRow)
                        ' Index 1 must match the value in grdEquipmentselected_Leave, so both save
                        ' paths call save_rams with the same grid and index pair.
                        save_rams(grdEquipmentselected, 1)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub grdEnvironmentselected_MouseDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdEnvironmentselected.MouseDown
        Dim iAns As Integer
        Dim iRow As Integer = grdEnvironmentselected.MouseRow
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If iRow > 0 Then
                If grdEnvironmentselected.Cell(iRow, 1).Text <> "" Then
                    iAns = MsgBox("Remove this entry?", MsgBoxStyle.YesNo)
                    If iAns = 6 Then
                        grdEnvironmentselected.RemoveItem(iRow)
                        ' Index 2 pairs grdEnvironmentselected with save_rams, matching its Leave
                        ' handler.
                        save_rams(grdEnvironmentselected, 2)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub grdTransportselected_MouseDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdTransportselected.MouseDown
        Dim iAns As Integer
        Dim iRow As Integer = grdTransportselected.MouseRow
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If iRow > 0 Then
                If grdTransportselected.Cell(iRow, 1).Text <> "" Then
                    iAns = MsgBox("Remove this entry?", MsgBoxStyle.YesNo)
                    If iAns = 6 Then
                        grdTransportselected.RemoveItem(iRow)
                        ' Index 3 pairs grdTransportselected with save_rams, matching its Leave
                        ' handler.
                        save_rams(grdTransportselected, 3)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub grdPeopleselected_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPeopleselected.Leave
        ' Saves the grid whenever focus leaves it, in addition to the save after each right-click
        ' removal.
        save_rams(grdPeopleselected, 0)
    End Sub

    Private Sub grdEquipmentselected_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdEquipmentselected.Leave
        ' Same save as after a removal from this grid, with index 1.
        save_rams(grdEquipmentselected, 1)
    End Sub

    Private Sub grdEnvironmentselected_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdEnvironmentselected.Leave
        ' Same save as after a removal from this grid, with index 2.
        save_rams(grdEnvironmentselected, 2)
    End Sub

    Private Sub grdTransportselected_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTransportselected.Leave
        ' Same save as after a removal from this grid, with index 3.
        save_rams(grdTransportselected, 3)
    End Sub

End Class

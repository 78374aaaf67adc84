' Handles the document tab of the configuration form. Clicking "View" in the attached-documents
' grid opens frmOEDocshow for the document coded in that row. A single button ticks or clears that
' grid's selection column. Users add documents with a file dialog and remove them with a
' right-click. Signposts are edited in place. Each change to the user-document or signpost grid
' rewrites the whole list as one delimited string through save_default, so the grid contents are
' the only working copy. A scrollbar moves a stacked column of navigation buttons.
Imports solvelix.clsOE
Imports System.Data.OleDb
Imports System.Math
Imports System.Environment
Imports System.Drawing.Printing

Partial Public Class frmOEConfig
    Inherits System.Windows.Forms.Form

    '***************************************************************************************************************************************************************
    '***************************************************************************************************************************************************************
    '***************************************************************************************************************************************************************
    '***************************************************************************************************************************************************************
    '* DOCUMENT UPLOAD
    '***************************************************************************************************************************************************************
    '***************************************************************************************************************************************************************
    '***************************************************************************************************************************************************************
    '***************************************************************************************************************************************************************
    Private Sub grdDocsattached_MouseDown(ByVal Sender As Object, ByVal e As MouseEventArgs) Handles grdDocsattached.MouseDown
        ' x is the clicked column, y the clicked row, and doc the four-character document code.
        ' filenum is declared but not read here.
        Dim x, y, filenum As Integer
        Dim doc As String

        ' MouseRow and MouseCol are read from the grid rather than from the event arguments. Both
        ' must be non-negative before any cell is touched.
        y = grdDocsattached.MouseRow
        x = grdDocsattached.MouseCol
        If y > -1 And x > -1 Then           '1 = view, 2 = print
            ' Only a click in column 1, on a row whose column 1 reads "View", opens a document.
            ' Clicks in other columns, such as the selection column, fall through with no effect.
            If grdDocsattached.Cell(y, 1).Text = "View" And x = 1 Then
                ' The code is the first four characters of column 0, so a row reading "05.1
                ' Blanket Consent" gives "05.1". Each code sets an iNum value and a display name
                ' on frmOEDocshow.
                doc = sLeft(grdDocsattached.Cell(y, 0).Text, 4)
                ' If the code matches none of these branches, frmOEDocshow keeps the iNum and
                ' sName it already held, and setup and Show still run with them.
                If doc = "01.0" Then
                    frmOEDocshow.iNum = 1
                    frmOEDocshow.sName = "01.0 Approval in Principle"
                ElseIf doc = "01.1" Then
                    frmOEDocshow.iNum = 1
                    frmOEDocshow.sName = "01.1 Event Proposal"
                ElseIf doc = "02.0" Then
                    frmOEDocshow.iNum = 3
                    frmOEDocshow.sName = "02.0 Event Approval"
                ElseIf doc = "03.0" Then
                    frmOEDocshow.iNum = 3
                    frmOEDocshow.sName = "03.0 Event Planning Checklist"
                ElseIf doc = "04.0" Then
                    frmOEDocshow.iNum = 2
                    frmOEDocshow.sName = "04.0 Parents Information"
                ElseIf doc = "05.0" Then
                    frmOEDocshow.iNum = 2
                    frmOEDocshow.sName = "05.0 Blanket Consent"
                ElseIf doc = "05.1" Then
                    frmOEDocshow.iNum = 2
                    frmOEDocshow.sName = "05.1 Blanket Consent"
                ElseIf doc = "05.2" Then
                    frmOEDocshow.iNum = 2
                    frmOEDocshow.sName = "05.2 Blanket Consent"
                ElseIf doc = "06.0" Then
                    frmOEDocshow.iNum = 2
                    frmOEDocshow.sName = "06.0 Parental Consent"
                ElseIf doc = "07.0" Then
                    frmOEDocshow.iNum = 3
                    frmOEDocshow.sName = "07.0 Health Profile (Student)"
                ElseIf doc = "08.0" Then
                    frmOEDocshow.iNum = 1
                    frmOEDocshow.sName = "08.0 Medications Administered"
                ElseIf doc = "09.0" Then
                    frmOEDocshow.iNum = 3
                    frmOEDocshow.sName = "09.0 Health Care Plan"
                ElseIf doc = "10.0" Then
                    frmOEDocshow.iNum = 1
                    frmOEDocshow.sName = "10.0 Aquatic Consents"
                ElseIf doc = "11.0" Then
                    frmOEDocshow.iNum = 1
                    frmOEDocshow.sName = "11.0 Student Contract"
                ElseIf doc = "12.0" Then
                    frmOEDocshow.iNum = 2
                    frmOEDocshow.sName = "12.0 Activity Leader"
                ElseIf doc = "13.0" Then
                    frmOEDocshow.iNum = 1
                    frmOEDocshow.sName = "13.0 Volunteer Assistant Agreement"
                ElseIf doc = "14.0" Then
                    frmOEDocshow.iNum = 2
                    frmOEDocshow.sName = "14.0 Contracting Checklist"
                ElseIf doc = "15.0" Then
                    frmOEDocshow.iNum = 2
                    frmOEDocshow.sName = "15.0 School-Provider Agreement"
                ElseIf doc = "16.0" Then
                    frmOEDocshow.iNum = 2
                    frmOEDocshow.sName = "16.0 Outside provider"
                ElseIf doc = "17.0" Then
                    frmOEDocshow.iNum = 1
                    frmOEDocshow.sName = "17.0 RAMS Hazard Management and control"
                ElseIf doc = "18.0" Then
                    frmOEDocshow.iNum = 4
                    frmOEDocshow.sName = "18.0 RAMS Risk Management Plan"
                ElseIf doc = "19.0" Then
                    frmOEDocshow.iNum = 1
                    frmOEDocshow.sName = "19.0 Safety Action Plan"
                ElseIf doc = "20.0" Then
                    frmOEDocshow.iNum = 1
                    frmOEDocshow.sName = "20.0 Participants Summary"
                ElseIf doc = "20.1" Then
                    frmOEDocshow.iNum = 1
                    frmOEDocshow.sName = "20.1 Participants with Meds"
                ElseIf doc = "21.0" Then
                    frmOEDocshow.iNum = 2
                    frmOEDocshow.sName = "21.0 Event Phone Numbers"
                ElseIf doc = "22.0" Then
                    frmOEDocshow.iNum = 2
                    frmOEDocshow.sName = "22.0 Venue-Facility Safety"
                ElseIf doc = "23.0" Then
                    frmOEDocshow.iNum = 2
                    frmOEDocshow.sName = "23.0 Transport Safety 1"
                ElseIf doc = "23.1" Then
                    frmOEDocshow.iNum = 2
                    frmOEDocshow.sName = "23.1 Transport Safety 2"
                ElseIf doc = "23.2" Then
                    frmOEDocshow.iNum = 1
                    frmOEDocshow.sName = "23.2 Transport Permission Slips"
                ElseIf doc = "23.3" Then
                    frmOEDocshow.iNum = 1
                    frmOEDocshow.sName = "23.3 Transport Risk Management"
                ElseIf doc = "24.0" Then
                    frmOEDocshow.iNum = 2
                    frmOEDocshow.sName = "24.0 Self Audit Checklist"
                ElseIf doc = "25.1" Then
                    frmOEDocshow.iNum = 1
                    frmOEDocshow.sName = "25.1 Media Wallet Cards 1"
                ElseIf doc = "25.2" Then
                    frmOEDocshow.iNum = 1
                    frmOEDocshow.sName = "25.2 Media Wallet Cards 2"
                ElseIf doc = "26.0" Then
                    frmOEDocshow.iNum = 2
                    frmOEDocshow.sName = "26.0 Report and Evaluation"
                ElseIf doc = "27.0" Then
                    frmOEDocshow.iNum = 2
                    frmOEDocshow.sName = "27.0 Leader Logbook"
                ElseIf doc = "28.0" Then
                    frmOEDocshow.iNum = 1
                    frmOEDocshow.sName = "28.0 Equipment Log"
                ElseIf doc = "29.0" Then
                    frmOEDocshow.iNum = 3
                    frmOEDocshow.sName = "29.0 Injury Report Form"
                ElseIf doc = "29.1" Then
                    frmOEDocshow.iNum = 1
                    frmOEDocshow.sName = "29.1 Injury Report Details"
                ElseIf doc = "30.0" Then
                    frmOEDocshow.iNum = 3
                    frmOEDocshow.sName = "30.0 NID Report Form"
                ElseIf doc = "31.0" Then
                    frmOEDocshow.iNum = 1
                    frmOEDocshow.sName = "31.0 First Aid Kit A"
                ElseIf doc = "31.1" Then
                    frmOEDocshow.iNum = 1
                    frmOEDocshow.sName = "31.1 First Aid Kit B"
                ElseIf doc = "31.2" Then
                    frmOEDocshow.iNum = 1
                    frmOEDocshow.sName = "31.2 First Aid Kit C"
                ElseIf doc = "32.0" Then
                    frmOEDocshow.iNum = 1
                    frmOEDocshow.sName = "32.0 Event and Staff Register"
                End If
                ' Both fields are assigned before setup runs, and setup runs before Show, so the
                ' form is set up from this row's values before it appears.
                frmOEDocshow.setup()
                frmOEDocshow.Show()
            End If
        End If
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        Dim I As Integer

        ' The button's caption serves as the toggle state, so the caption strings here and at the
        ' two assignments must stay identical. Row 0 is skipped in both loops, and column 2
        ' receives "1" or "0" for every other row.
        If Button24.Text = "Select all" Then
            Button24.Text = "Unselect all"
            For I = 1 To grdDocsattached.Rows - 1
                grdDocsattached.Cell(I, 2).Text = "1"
            Next
        Else
            Button24.Text = "Select all"
            For I = 1 To grdDocsattached.Rows - 1
                grdDocsattached.Cell(I, 2).Text = "0"
            Next
        End If
    End Sub

    ''' <summary>
    ''' Ticking or clearing these three boxes stores nothing. Their values are saved only when each
    ''' box loses focus.
    ''' </summary>
    Private Sub chkHazards_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHazards.CheckedChanged

    End Sub

    Private Sub chkRisks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRisks.CheckedChanged

    End Sub

    Private Sub chkSAP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSAP.CheckedChanged

    End Sub

    ''' <summary>
    ''' The Checked boolean is stored under its own key. Each LostFocus handler saves just its own
    ''' box.
    ''' </summary>
    Private Sub chkHazards_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHazards.LostFocus
        save_default("Hide Hazards", chkHazards.Checked)
    End Sub

    Private Sub chkRisks_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRisks.LostFocus
        save_default("Hide Risks", chkRisks.Checked)
    End Sub

    Private Sub chkSAP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSAP.LostFocus
        save_default("Hide SAP", chkSAP.Checked)
    End Sub


    ''' <summary>
    ''' A picked file is appended as a new row, holding its folder in column 0 and its file name in
    ''' column 1. The whole list is then saved.
    ''' </summary>
    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Dim dir As String
        Dim pathPos, i As Integer

        If ofd1.ShowDialog() = DialogResult.OK AndAlso ofd1.FileName <> "" Then
            dir = ofd1.FileName
            ' InStrRev gives the 1-based position of the last backslash. For "C:\a\b.doc" (length
            ' 10), pathPos is 5, so 4 characters (pathPos - 1) go to sLeft and 5 (Len - pathPos)
            ' go to sRight. With no backslash, pathPos is 0.
            pathPos = InStrRev(dir, "\")
            grdUserdocs.Rows = grdUserdocs.Rows + 1
            grdUserdocs.Cell(grdUserdocs.Rows - 1, 0).Text = sLeft(dir, pathPos - 1)
            grdUserdocs.Cell(grdUserdocs.Rows - 1, 1).Text = sRight(dir, Len(dir) - pathPos)
            save_docs()
        End If
    End Sub

    Private Sub grdUserdocs_MouseDown(ByVal Sender As Object, ByVal e As MouseEventArgs) Handles grdUserdocs.MouseDown
        Dim y, answer As Integer
        y = grdUserdocs.MouseRow
        ' Only a right-click on a row below row 0 offers removal. Left-clicks and clicks on row 0
        ' do nothing.
        If e.Button = MouseButtons.Right AndAlso y > 0 Then
            answer = MsgBox("Remove the document : " + grdUserdocs.Cell(y, 1).Text + "?", MsgBoxStyle.YesNo)
            If answer = MsgBoxResult.Yes Then
                ' The row is removed before save_docs runs, so the saved string no longer contains
                ' it.
                grdUserdocs.RemoveItem(y)
                save_docs()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes every row from 1 up as "folder^file|". Two rows give "C:\a^b.doc|C:\x^y.pdf|", with a
    ''' trailing bar. Rows with empty cells are still written, unlike in save_signposts.
    ''' </summary>
    Private Sub save_docs()
        Dim docs As String
        Dim i As Integer
        docs = ""
        For i = 1 To grdUserdocs.Rows - 1
            docs = docs + grdUserdocs.Cell(i, 0).Text + "^" + grdUserdocs.Cell(i, 1).Text + "|"
        Next
        save_default("User documents", docs)
    End Sub

    ''' <summary>
    ''' Saving on Leave catches edits typed straight into the cells, which no other handler stores.
    ''' </summary>
    Private Sub grdSignposts_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSignposts.Leave
        save_signposts()
    End Sub

    Private Sub grdSignposts_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdSignposts.MouseDoubleClick
        Dim i, j, y As Integer

        y = grdSignposts.MouseRow
        ' Only a right-button double-click on a row below row 0 acts. Cancel leaves the grid
        ' unchanged.
        If e.Button = MouseButtons.Right AndAlso y > 0 Then
            i = MsgBox("Insert a new signpost (Yes) or remove the clicked signpost (No)", MsgBoxStyle.YesNoCancel)
            If i = MsgBoxResult.Yes Then
                ' A row is added at the end, then rows are shifted down one place, working from the
                ' bottom up so that no text is overwritten before it has been copied.
                grdSignposts.Rows = grdSignposts.Rows + 1
                ' With rows 0 to 3 and y = 2, Rows becomes 5. The loop copies row 3 to row 4, then
                ' row 2 to row 3, and row 2 is cleared. Only columns 1 and 2 move.
                For j = grdSignposts.Rows - 2 To y Step -1
                    grdSignposts.Cell(j + 1, 1).Text = grdSignposts.Cell(j, 1).Text
                    grdSignposts.Cell(j + 1, 2).Text = grdSignposts.Cell(j, 2).Text
                Next
                grdSignposts.Cell(y, 1).Text = ""
                grdSignposts.Cell(y, 2).Text = ""
                ' The new blank row is skipped by save_signposts because its column 1 is empty. It
                ' is stored only once a name is typed and the grid is left.
                save_signposts()
            ElseIf i = MsgBoxResult.No Then
                grdSignposts.RemoveItem(y)
                save_signposts()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes "name^value|" for each row from 1 up whose column 1 is not empty. Blank rows drop out
    ''' of the stored string, though they stay visible in the grid.
    ''' </summary>
    Private Sub save_signposts()
        Dim docs As String
        Dim i As Integer
        docs = ""
        For i = 1 To grdSignposts.Rows - 1
            If grdSignposts.Cell(i, 1).Text <> "" Then
                docs = docs + grdSignposts.Cell(i, 1).Text + "^" + grdSignposts.Cell(i, 2).Text + "|"
            End If
        Next
        save_default("Signposts", docs)
    End Sub

    Private Sub vsbar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsbar1.Scroll
        Dim base As Integer

        ' Buttons sit 38 pixels apart, starting at 12 when the scroll value is 0. Each scroll step
        ' lifts the whole stack by one button spacing. With NewValue = 2, base is 12 - 76 = -64,
        ' so cmdUsers sits at -64 and cmdLogo at -64 + 190 = 126.
        base = 12 - e.NewValue * 38
        cmdUsers.Top = base
        cmdLinks.Top = base + 38
        cmdOthers.Top = base + 76
        cmdEmails.Top = base + 114
        cmdTimes.Top = base + 152
        cmdLogo.Top = base + 190
        cmdRisks.Top = base + 228
        cmdPhones.Top = base + 266
        cmdRams.Top = base + 304
        cmdCriticals.Top = base + 342
        cmdDocs.Top = base + 380
        cmdHazards.Top = base + 418
        cmdSap.Top = base + 456
        cmdGoals.Top = base + 494
        cmdPhotos.Top = base + 532
        ' Sixteen buttons use offsets 0 to 15 times 38, so the last sits at base + 570. A button
        ' added to the stack needs the next offset, 608.
        cmdDocuments.Top = base + 570
    End Sub

End Class

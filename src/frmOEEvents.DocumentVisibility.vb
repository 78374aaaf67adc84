' Shows or hides the form's document buttons from three configured lists of document codes and one
' option button. The text in cmbCategory picks which risk-level setting is read through
' get_default. That risk list is combined with the "Visible documents" setting (or a built-in list
' when that setting is empty) and with the form-level sVisidocs string. A button is shown only if
' its code passes the sVisidocs filter and is in the global list, and then either appears in the
' risk list, the risk list is empty, or optDocs1 is checked. Every block sets Visible both ways,
' so the result never depends on an earlier call.
Option Strict Off
Option Explicit On
Imports System.data.OleDb
Partial Public Class frmOEEvents
    Inherits System.Windows.Forms.Form
#Region "Documents"
    ''' <summary>
    ''' Each later block repeats one three-stage test for one document code and one button. The
    ''' sVisidocs filter passes when the list is empty or contains the code. The global list must
    ''' contain the code. Then the risk list must contain the code or be empty, or optDocs1 must be
    ''' checked. Button numbers do not follow code order (03.0 is Button17, 14.0 is Button3), so
    ''' find the pairing in each block before changing a button.
    ''' </summary>
    Private Sub display_documents()
        ' Starts as the category text and is then overwritten with the risk-level document list
        ' that the category selects.
        Dim sRisk As String
        Dim sRset As String
        ' Pipe-delimited list of document codes allowed at all. A code missing from it hides its
        ' button regardless of the other lists or optDocs1.
        Dim globdocs As String

        ' The category text is only used to choose a settings key. It is not compared with any
        ' document code.
        sRisk = cmbCategory.Text

        ' The match is exact and case-sensitive on the full combo text, so a label such as "Risk
        ' level 3 " with a trailing space falls through to Case Else.
        Select Case sRisk
            Case "Risk level 1"
                sRisk = get_default("Risk level docs 1")
            Case "Risk level 2"
                sRisk = get_default("Risk level docs 2")
            Case "Risk level 3"
                sRisk = get_default("Risk level docs 3")
            Case "Risk level 4"
                sRisk = get_default("Risk level docs 4")
            Case "Risk level 5"
                sRisk = get_default("Risk level docs 5")
            Case "Risk level 6"
                sRisk = get_default("Risk level docs 6")
            Case "Risk level 7"
                sRisk = get_default("Risk level docs 7")
            ' Any text other than the seven listed labels, including an empty category, uses the
            ' level 8 list. Example: category "Risk level 9" reads "Risk level docs 8".
            Case Else
                sRisk = get_default("Risk level docs 8")
        End Select
        ' If this setting comes back empty, the built-in list below is used instead. An empty
        ' setting therefore allows the default codes rather than hiding everything.
        globdocs = get_default("Visible documents")
        If globdocs = "" Then
            ' Entries are wrapped in pipes on both sides. Searches for "|01.0|" therefore match
            ' whole codes only; "|01.0|" does not match inside "|01.1|".
            globdocs = "|01.0|01.1|02.0|03.0|04.0|05.0|06.0|07.0|08.0|09.0|10.0|11.0|12.0|13.0|14.0|15.0|16.0|17.0|18.0|19.0|20.0|20.1|21.0|22.0|23.0|23.1|23.2|23.3|24.0|25.1|25.2|26.0|27.0|28.0|29.0|29.1|30.0|31.0|31.1|31.2|32.0|"
        End If
        ' In VB a string that is Nothing compares equal to "", so an unset sVisidocs also means no
        ' filter. The pipes around the code keep "|01.0|" from matching "|01.1|". And and Or here
        ' do not short-circuit, but InStr has no side effects, so evaluating every part is
        ' harmless.
        If (InStr(sVisidocs, "|01.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|01.0|") > 0 Then
            ' The risk list is searched without pipes, so it may be stored with or without
            ' delimiters. Example: the risk list "01.0,03.0" shows cmdApproval0 and Button17 but
            ' not cmdApproval1. An empty risk list shows every button that passed the first two
            ' stages.
            If InStr(sRisk, "01.0") > 0 Or sRisk = "" Then
                cmdApproval0.Visible = True
            ElseIf optDocs1.Checked = True Then
                cmdApproval0.Visible = True
            Else
                ' Reached only when the code passed the first two stages but is missing from a
                ' non-empty risk list and optDocs1 is unchecked. A risk list of "0" takes this
                ' path for every code.
                cmdApproval0.Visible = False
            End If
        Else
            ' Hidden whenever the code is filtered out by sVisidocs or absent from the global
            ' list.
            cmdApproval0.Visible = False
        End If
        ' Same test for code 01.1. The risk stage searches "01.1", which a risk entry of "01.0"
        ' does not satisfy.
        If (InStr(sVisidocs, "|01.1|") > 0 Or sVisidocs = "") And InStr(globdocs, "|01.1|") > 0 Then
            If InStr(sRisk, "01.1") > 0 Or sRisk = "" Then
                cmdApproval1.Visible = True
            ElseIf optDocs1.Checked = True Then
                cmdApproval1.Visible = True
            Else
                cmdApproval1.Visible = False
            End If
        Else
            cmdApproval1.Visible = False
        End If

        ' Code 02.0 drives cmd1Approval2. Note the different name pattern from the two cmdApproval
        ' buttons above.
        If (InStr(sVisidocs, "|02.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|02.0|") > 0 Then
            If InStr(sRisk, "02.0") > 0 Or sRisk = "" Then
                cmd1Approval2.Visible = True
            ElseIf optDocs1.Checked = True Then
                cmd1Approval2.Visible = True
            Else
                cmd1Approval2.Visible = False
            End If
        Else
            cmd1Approval2.Visible = False
        End If
        If (InStr(sVisidocs, "|03.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|03.0|") > 0 Then
            If InStr(sRisk, "03.0") > 0 Or sRisk = "" Then
                Button17.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button17.Visible = True
            Else
                Button17.Visible = False
            End If
        Else
            Button17.Visible = False
        End If
        If (InStr(sVisidocs, "|04.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|04.0|") > 0 Then
            If InStr(sRisk, "04.0") > 0 Or sRisk = "" Then
                Button18.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button18.Visible = True
            Else
                Button18.Visible = False
            End If
        Else
            Button18.Visible = False
        End If
        ' sRset is read and adjusted here but is not consulted by any of the visibility tests in
        ' this method.
        sRset = get_default("Risk Set")
        ' A risk list equal to exactly "0" is non-empty and holds no code. In that case the risk
        ' stage fails for every button, and only optDocs1 can show them.
        If sRset = "" Or sRisk = "0" Then sRset = "1"
        ' Unlike the other blocks, this test uses the prefix "05." without pipes. Any code
        ' starting with 05, such as "|05.0|" or "|05.2|", satisfies all three lists. Example:
        ' sVisidocs "|05.2|" and a global list holding "|05.0|" still show Button27.
        If (InStr(sVisidocs, "05.") > 0 Or sVisidocs = "") And InStr(globdocs, "05.") > 0 Then
            ' The same prefix rule applies to the risk list, so an entry "05.1" counts for
            ' Button27.
            If InStr(sRisk, "05.") > 0 Or sRisk = "" Then
                Button27.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button27.Visible = True
            Else
                Button27.Visible = False
            End If
        Else
            Button27.Visible = False
        End If
        ' From here the blocks return to exact pipe-delimited codes for sVisidocs and the global
        ' list, with a plain substring search in the risk list.
        If (InStr(sVisidocs, "|06.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|06.0|") > 0 Then
            If InStr(sRisk, "06.0") > 0 Or sRisk = "" Then
                Button24.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button24.Visible = True
            Else
                Button24.Visible = False
            End If
        Else
            Button24.Visible = False
        End If
        If (InStr(sVisidocs, "|07.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|07.0|") > 0 Then
            If InStr(sRisk, "07.0") > 0 Or sRisk = "" Then
                Button26.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button26.Visible = True
            Else
                Button26.Visible = False
            End If
        Else
            Button26.Visible = False
        End If
        If (InStr(sVisidocs, "|08.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|08.0|") > 0 Then
            If InStr(sRisk, "08.0") > 0 Or sRisk = "" Then
                Button23.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button23.Visible = True
            Else
                Button23.Visible = False
            End If
        Else
            Button23.Visible = False
        End If
        If (InStr(sVisidocs, "|09.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|09.0|") > 0 Then
            If InStr(sRisk, "09.0") > 0 Or sRisk = "" Then
                Button25.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button25.Visible = True
            Else
                Button25.Visible = False
            End If
        Else
            Button25.Visible = False
        End If
        ' Code 10.0 maps to Button22. The mapping between codes and buttons has to be looked up
        ' block by block.
        If (InStr(sVisidocs, "|10.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|10.0|") > 0 Then
            If InStr(sRisk, "10.0") > 0 Or sRisk = "" Then
                Button22.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button22.Visible = True
            Else
                Button22.Visible = False
            End If
        Else
            Button22.Visible = False
        End If
        If (InStr(sVisidocs, "|11.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|11.0|") > 0 Then
            If InStr(sRisk, "11.0") > 0 Or sRisk = "" Then
                Button19.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button19.Visible = True
            Else
                Button19.Visible = False
            End If
        Else
            Button19.Visible = False
        End If
        If (InStr(sVisidocs, "|12.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|12.0|") > 0 Then
            If InStr(sRisk, "12.0") > 0 Or sRisk = "" Then
                Button20.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button20.Visible = True
            Else
                Button20.Visible = False
            End If
        Else
            Button20.Visible = False
        End If
        If (InStr(sVisidocs, "|13.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|13.0|") > 0 Then
            If InStr(sRisk, "13.0") > 0 Or sRisk = "" Then
                Button21.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button21.Visible = True
            Else
                Button21.Visible = False
            End If
        Else
            Button21.Visible = False
        End If
        ' Code 14.0 controls Button3, one of the few low-numbered buttons in the set.
        If (InStr(sVisidocs, "|14.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|14.0|") > 0 Then
            If InStr(sRisk, "14.0") > 0 Or sRisk = "" Then
                Button3.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button3.Visible = True
            Else
                Button3.Visible = False
            End If
        Else
            Button3.Visible = False
        End If
        If (InStr(sVisidocs, "|15.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|15.0|") > 0 Then
            If InStr(sRisk, "15.0") > 0 Or sRisk = "" Then
                Button45.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button45.Visible = True
            Else
                Button45.Visible = False
            End If
        Else
            Button45.Visible = False
        End If
        If (InStr(sVisidocs, "|16.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|16.0|") > 0 Then
            If InStr(sRisk, "16.0") > 0 Or sRisk = "" Then
                Button46.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button46.Visible = True
            Else
                Button46.Visible = False
            End If
        Else
            Button46.Visible = False
        End If
        If (InStr(sVisidocs, "|17.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|17.0|") > 0 Then
            If InStr(sRisk, "17.0") > 0 Or sRisk = "" Then
                Button47.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button47.Visible = True
            Else
                Button47.Visible = False
            End If
        Else
            Button47.Visible = False
        End If
        If (InStr(sVisidocs, "|18.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|18.0|") > 0 Then
            If InStr(sRisk, "18.0") > 0 Or sRisk = "" Then
                Button28.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button28.Visible = True
            Else
                Button28.Visible = False
            End If
        Else
            Button28.Visible = False
        End If
        If (InStr(sVisidocs, "|19.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|19.0|") > 0 Then
            If InStr(sRisk, "19.0") > 0 Or sRisk = "" Then
                Button29.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button29.Visible = True
            Else
                Button29.Visible = False
            End If
        Else
            Button29.Visible = False
        End If
        If (InStr(sVisidocs, "|20.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|20.0|") > 0 Then
            If InStr(sRisk, "20.0") > 0 Or sRisk = "" Then
                Button30.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button30.Visible = True
            Else
                Button30.Visible = False
            End If
        Else
            Button30.Visible = False
        End If
        ' Sub-codes such as 20.1 get their own button (Button31), separate from 20.0 (Button30).
        ' Listing only "20.0" in any list does not show Button31.
        If (InStr(sVisidocs, "|20.1|") > 0 Or sVisidocs = "") And InStr(globdocs, "|20.1|") > 0 Then
            If InStr(sRisk, "20.1") > 0 Or sRisk = "" Then
                Button31.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button31.Visible = True
            Else
                Button31.Visible = False
            End If
        Else
            Button31.Visible = False
        End If
        If (InStr(sVisidocs, "|21.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|21.0|") > 0 Then
            If InStr(sRisk, "21.0") > 0 Or sRisk = "" Then
                Button44.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button44.Visible = True
            Else
                Button44.Visible = False
            End If
        Else
            Button44.Visible = False
        End If
        If (InStr(sVisidocs, "|22.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|22.0|") > 0 Then
            If InStr(sRisk, "22.0") > 0 Or sRisk = "" Then
                Button40.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button40.Visible = True
            Else
                Button40.Visible = False
            End If
        Else
            Button40.Visible = False
        End If
        If (InStr(sVisidocs, "|23.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|23.0|") > 0 Then
            If InStr(sRisk, "23.0") > 0 Or sRisk = "" Then
                Button41.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button41.Visible = True
            Else
                Button41.Visible = False
            End If
        Else
            Button41.Visible = False
        End If
        ' Codes 23.1 to 23.3 each need their own entry in sVisidocs and the global list. The pipes
        ' keep "|23.1|" from matching "|23.0|".
        If (InStr(sVisidocs, "|23.1|") > 0 Or sVisidocs = "") And InStr(globdocs, "|23.1|") > 0 Then
            If InStr(sRisk, "23.1") > 0 Or sRisk = "" Then
                Button42.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button42.Visible = True
            Else
                Button42.Visible = False
            End If
        Else
            Button42.Visible = False
        End If
        If (InStr(sVisidocs, "|23.2|") > 0 Or sVisidocs = "") And InStr(globdocs, "|23.2|") > 0 Then
            If InStr(sRisk, "23.2") > 0 Or sRisk = "" Then
                Button32.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button32.Visible = True
            Else
                Button32.Visible = False
            End If
        Else
            Button32.Visible = False
        End If
        If (InStr(sVisidocs, "|23.3|") > 0 Or sVisidocs = "") And InStr(globdocs, "|23.3|") > 0 Then
            If InStr(sRisk, "23.3") > 0 Or sRisk = "" Then
                Button33.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button33.Visible = True
            Else
                Button33.Visible = False
            End If
        Else
            Button33.Visible = False
        End If
        If (InStr(sVisidocs, "|24.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|24.0|") > 0 Then
            If InStr(sRisk, "24.0") > 0 Or sRisk = "" Then
                Button34.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button34.Visible = True
            Else
                Button34.Visible = False
            End If
        Else
            Button34.Visible = False
        End If
        ' There is no block for a plain 25.0 code. Only 25.1 (Button35) and 25.2 (Button36) are
        ' tested, matching the fallback global list.
        If (InStr(sVisidocs, "|25.1|") > 0 Or sVisidocs = "") And InStr(globdocs, "|25.1|") > 0 Then
            If InStr(sRisk, "25.1") > 0 Or sRisk = "" Then
                Button35.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button35.Visible = True
            Else
                Button35.Visible = False
            End If
        Else
            Button35.Visible = False
        End If
        If (InStr(sVisidocs, "|25.2|") > 0 Or sVisidocs = "") And InStr(globdocs, "|25.2|") > 0 Then
            If InStr(sRisk, "25.2") > 0 Or sRisk = "" Then
                Button36.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button36.Visible = True
            Else
                Button36.Visible = False
            End If
        Else
            Button36.Visible = False
        End If
        If (InStr(sVisidocs, "|26.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|26.0|") > 0 Then
            If InStr(sRisk, "26.0") > 0 Or sRisk = "" Then
                Button37.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button37.Visible = True
            Else
                Button37.Visible = False
            End If
        Else
            Button37.Visible = False
        End If
        If (InStr(sVisidocs, "|27.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|27.0|") > 0 Then
            If InStr(sRisk, "27.0") > 0 Or sRisk = "" Then
                Button38.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button38.Visible = True
            Else
                Button38.Visible = False
            End If
        Else
            Button38.Visible = False
        End If
        If (InStr(sVisidocs, "|28.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|28.0|") > 0 Then
            If InStr(sRisk, "28.0") > 0 Or sRisk = "" Then
                Button39.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button39.Visible = True
            Else
                Button39.Visible = False
            End If
        Else
            Button39.Visible = False
        End If
        If (InStr(sVisidocs, "|29.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|29.0|") > 0 Then
            If InStr(sRisk, "29.0") > 0 Or sRisk = "" Then
                Button43.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button43.Visible = True
            Else
                Button43.Visible = False
            End If
        Else
            Button43.Visible = False
        End If
        ' Code 29.1 maps to Button49, while 29.0 maps to Button43 just above.
        If (InStr(sVisidocs, "|29.1|") > 0 Or sVisidocs = "") And InStr(globdocs, "|29.1|") > 0 Then
            If InStr(sRisk, "29.1") > 0 Or sRisk = "" Then
                Button49.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button49.Visible = True
            Else
                Button49.Visible = False
            End If
        Else
            Button49.Visible = False
        End If
        If (InStr(sVisidocs, "|30.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|30.0|") > 0 Then
            If InStr(sRisk, "30.0") > 0 Or sRisk = "" Then
                Button50.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button50.Visible = True
            Else
                Button50.Visible = False
            End If
        Else
            Button50.Visible = False
        End If
        ' Codes 31.0, 31.1 and 31.2 map in order to Button51, Button52 and Button53.
        If (InStr(sVisidocs, "|31.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|31.0|") > 0 Then
            If InStr(sRisk, "31.0") > 0 Or sRisk = "" Then
                Button51.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button51.Visible = True
            Else
                Button51.Visible = False
            End If
        Else
            Button51.Visible = False
        End If
        If (InStr(sVisidocs, "|31.1|") > 0 Or sVisidocs = "") And InStr(globdocs, "|31.1|") > 0 Then
            If InStr(sRisk, "31.1") > 0 Or sRisk = "" Then
                Button52.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button52.Visible = True
            Else
                Button52.Visible = False
            End If
        Else
            Button52.Visible = False
        End If
        If (InStr(sVisidocs, "|31.2|") > 0 Or sVisidocs = "") And InStr(globdocs, "|31.2|") > 0 Then
            If InStr(sRisk, "31.2") > 0 Or sRisk = "" Then
                Button53.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button53.Visible = True
            Else
                Button53.Visible = False
            End If
        Else
            Button53.Visible = False
        End If
        ' Last code in the fallback global list. A new document code needs its own block like this
        ' one, plus an entry in the global list or the "Visible documents" setting, or it stays
        ' hidden.
        If (InStr(sVisidocs, "|32.0|") > 0 Or sVisidocs = "") And InStr(globdocs, "|32.0|") > 0 Then
            If InStr(sRisk, "32.0") > 0 Or sRisk = "" Then
                Button48.Visible = True
            ElseIf optDocs1.Checked = True Then
                Button48.Visible = True
            Else
                Button48.Visible = False
            End If
        Else
            Button48.Visible = False
        End If
    End Sub
#End Region
End Class

Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmOEConfig
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Syncs the toggles with the stored "Visible documents" value: green (LawnGreen) when the
	''' type's code is in the string, red (OrangeRed) when it is not. The code-to-button pairs here
	''' must match the pairs in save_chosen, or a type saved from one button would light up another.
	''' </summary>
	Private Sub cmdDocuments_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDocuments.Click
		
        ' Holds either the stored list of visible type codes or, when nothing is stored, the
        ' fallback list. It is only read within this handler and is never written back, so opening
        ' the section alone does not save anything.
        Dim tmp_visible As String
		
		' Clear_buttons runs before cmdDocuments is recolored, so the two color lines below are
		' the last ones applied to cmdDocuments.
		Clear_buttons()
		' Switches TabConfig to the page at zero-based index 16, which is the seventeenth page.
		' TabControl raises ArgumentOutOfRangeException if the control has fewer pages than that.
		TabConfig.SelectedIndex = 16
		' Opaque (alpha 255) color with red 0, green 105, blue 255. Each channel is cast to Byte
		' to pick the four-Byte FromArgb overload.
		cmdDocuments.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(0, Byte), CType(105, Byte), CType(255, Byte))
		' White text keeps the label readable against the blue background set on the line above
		' while this section is the selected one.
		cmdDocuments.ForeColor = System.Drawing.Color.White
		
		' The key must be spelled exactly as in save_chosen, or the two would read and write
		' different defaults.
		tmp_visible = get_default("Visible documents")
		' Only a missing or empty value gets the fallback. When every type was switched off,
		' save_chosen stores "|", which is not empty, so all toggles then stay red.
		If tmp_visible = "" Then
			' The fallback lists every code tested below, so a first visit shows every toggle
			' green.
			tmp_visible = "|01.0|01.1|02.0|03.0|04.0|05.0||06.0|07.0|08.0|09.0|10.0|11.0|12.0|13.0|14.0|15.0|16.0|17.0|18.0|19.0|20.0|20.1|21.0|22.0|23.0|23.1|23.2|23.3|24.0|25.1|25.2|26.0|27.0|28.0|29.0|29.1|30.0|31.0|31.1|31.2|32.0|"
		End If
		
		
		' Codes are matched with a pipe on both sides. That way "|01.0|" does not also match
		' inside "01.1" or "101.0". The stored string always starts with "|", so the first code
		' has a leading delimiter too.
		If InStr(tmp_visible, "|01.0|") > 0 Then
			' InStr returns the 1-based position of the first match, or 0 when the text is absent,
			' so any value above 0 means the code is listed. Example: with "|01.0|03.0|", the
			' search for "|01.0|" returns 1 and cmdApproval0 turns green.
			cmdApproval0.BackColor = System.Drawing.Color.LawnGreen
		Else
			' Red marks the code as absent. save_chosen leaves out any button that is not green,
			' so the button color is the only state carried between loading and saving.
			cmdApproval0.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' With "|01.0|03.0|" this search returns 0. The full code must match together with both
		' pipes, so the presence of "|01.0|" does not light cmdApproval1.
		If InStr(tmp_visible, "|01.1|") > 0 Then
			cmdApproval1.BackColor = System.Drawing.Color.LawnGreen
		Else
			cmdApproval1.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' cmd1Approval2 is paired with code 02.0, both here and in save_chosen.
		If InStr(tmp_visible, "|02.0|") > 0 Then
			cmd1Approval2.BackColor = System.Drawing.Color.LawnGreen
		Else
			cmd1Approval2.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button177 is paired with code 03.0. The button numbers give no hint of their codes, so
		' each pairing can only be read from these checks and their twins in save_chosen.
		If InStr(tmp_visible, "|03.0|") > 0 Then
			Button177.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button177.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button188 is paired with code 04.0. Tracing "|01.0|03.0|" gives 0 here, so Button188
		' turns red.
		If InStr(tmp_visible, "|04.0|") > 0 Then
			Button188.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button188.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Unlike the other checks, this one matches only the "|05." prefix. Any 05 subtype in the
		' string turns Button277 green, even though save_chosen only ever writes "05.0|".
		If InStr(tmp_visible, "|05.") > 0 Then
			' Given "|05.0|", or any other entry that starts with "|05.", InStr returns a position
			' above 0 and Button277 turns green.
			Button277.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button277.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button244 is paired with code 06.0.
		If InStr(tmp_visible, "|06.0|") > 0 Then
			Button244.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button244.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button266 is paired with code 07.0.
		If InStr(tmp_visible, "|07.0|") > 0 Then
			Button266.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button266.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button233 is paired with code 08.0.
		If InStr(tmp_visible, "|08.0|") > 0 Then
			Button233.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button233.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button255 is paired with code 09.0.
		If InStr(tmp_visible, "|09.0|") > 0 Then
			Button255.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button255.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button222 is paired with code 10.0. The leading pipe keeps "|10.0|" from matching the
		' tail of a longer code such as "110.0".
		If InStr(tmp_visible, "|10.0|") > 0 Then
			Button222.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button222.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button199 is paired with code 11.0.
		If InStr(tmp_visible, "|11.0|") > 0 Then
			Button199.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button199.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button200 is paired with code 12.0.
		If InStr(tmp_visible, "|12.0|") > 0 Then
			Button200.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button200.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button211 is paired with code 13.0.
		If InStr(tmp_visible, "|13.0|") > 0 Then
			Button211.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button211.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		
		' Button303 is paired with code 14.0.
		If InStr(tmp_visible, "|14.0|") > 0 Then
			Button303.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button303.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button455 is paired with code 15.0.
		If InStr(tmp_visible, "|15.0|") > 0 Then
			Button455.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button455.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button466 is paired with code 16.0.
		If InStr(tmp_visible, "|16.0|") > 0 Then
			Button466.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button466.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button477 is paired with code 17.0.
		If InStr(tmp_visible, "|17.0|") > 0 Then
			Button477.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button477.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button288 is paired with code 18.0.
		If InStr(tmp_visible, "|18.0|") > 0 Then
			Button288.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button288.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button299 is paired with code 19.0.
		If InStr(tmp_visible, "|19.0|") > 0 Then
			Button299.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button299.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button300 is paired with code 20.0. "|20.0|" cannot match inside "|20.1|" because their
		' fifth characters differ, so the two 20 codes toggle independently.
		If InStr(tmp_visible, "|20.0|") > 0 Then
			Button300.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button300.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button311 is paired with code 20.1, the second entry in the 20 family.
		If InStr(tmp_visible, "|20.1|") > 0 Then
			Button311.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button311.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button444 is paired with code 21.0.
		If InStr(tmp_visible, "|21.0|") > 0 Then
			Button444.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button444.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button400 is paired with code 22.0.
		If InStr(tmp_visible, "|22.0|") > 0 Then
			Button400.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button400.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Four buttons cover the 23 family: Button411 for 23.0, then Button422, Button322 and
		' Button333 for 23.1, 23.2 and 23.3.
		If InStr(tmp_visible, "|23.0|") > 0 Then
			Button411.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button411.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button422 is paired with code 23.1.
		If InStr(tmp_visible, "|23.1|") > 0 Then
			Button422.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button422.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button322 is paired with code 23.2.
		If InStr(tmp_visible, "|23.2|") > 0 Then
			Button322.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button322.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button333 is paired with code 23.3.
		If InStr(tmp_visible, "|23.3|") > 0 Then
			Button333.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button333.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button344 is paired with code 24.0.
		If InStr(tmp_visible, "|24.0|") > 0 Then
			Button344.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button344.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' The 25 family is tested only as 25.1 and 25.2, with no 25.0 check. A stored "|25.0|"
		' therefore lights no button here.
		If InStr(tmp_visible, "|25.1|") > 0 Then
			Button355.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button355.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button366 is paired with code 25.2.
		If InStr(tmp_visible, "|25.2|") > 0 Then
			Button366.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button366.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button377 is paired with code 26.0.
		If InStr(tmp_visible, "|26.0|") > 0 Then
			Button377.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button377.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button388 is paired with code 27.0.
		If InStr(tmp_visible, "|27.0|") > 0 Then
			Button388.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button388.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button399 is paired with code 28.0.
		If InStr(tmp_visible, "|28.0|") > 0 Then
			Button399.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button399.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button433 is paired with code 29.0, and Button499 takes 29.1.
		If InStr(tmp_visible, "|29.0|") > 0 Then
			Button433.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button433.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		If InStr(tmp_visible, "|29.1|") > 0 Then
			Button499.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button499.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button500 is paired with code 30.0.
		If InStr(tmp_visible, "|30.0|") > 0 Then
			Button500.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button500.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' The 31 family has three buttons: Button511 for 31.0, Button522 for 31.1 and Button533
		' for 31.2.
		If InStr(tmp_visible, "|31.0|") > 0 Then
			Button511.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button511.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		If InStr(tmp_visible, "|31.1|") > 0 Then
			Button522.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button522.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		If InStr(tmp_visible, "|31.2|") > 0 Then
			Button533.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button533.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		' Button488 is paired with code 32.0, the last check. The checks run in ascending code
		' order, the same order save_chosen appends in, although the order has no effect on the
		' result here because each check colors only its own button.
		If InStr(tmp_visible, "|32.0|") > 0 Then
			Button488.BackColor = System.Drawing.Color.LawnGreen
		Else
			Button488.BackColor = System.Drawing.Color.OrangeRed
		End If
		
		
	End Sub
	
	''' <summary>
	''' Every toggle handler follows this pattern: flip between the two colors, then save at once.
	''' No separate Apply step exists, so each click rewrites the stored default.
	''' </summary>
	Private Sub cmdApproval0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApproval0.Click
		
        ' Color equality also compares whether a color is a named known color, not just its ARGB
        ' value. A FromArgb color with the same channels as OrangeRed would not match here. The
        ' toggles must only ever be set through the named Color properties.
        If cmdApproval0.BackColor = System.Drawing.Color.OrangeRed Then
            ' Turning the button green means the save below adds its code, 01.0, back into the
            ' stored list.
            cmdApproval0.BackColor = System.Drawing.Color.LawnGreen
        Else
            ' Any color other than OrangeRed falls to this branch, so a button still in its
            ' designer color turns red on its first click.
            cmdApproval0.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		' Saves after the color change so the stored string includes this click.
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles the button for code 01.1, then saves. save_chosen reads the color of every button,
	''' so each click stores the state of the whole screen, not just this one change.
	''' </summary>
	Private Sub cmdApproval1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApproval1.Click
		
        If cmdApproval1.BackColor = System.Drawing.Color.OrangeRed Then
            cmdApproval1.BackColor = System.Drawing.Color.LawnGreen
        Else
            cmdApproval1.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		' The call comes after the flip so that the new color of cmdApproval1 is already in the
		' rebuilt string.
		save_chosen()
		
	End Sub
	
    ''' <summary>
    ''' Same toggle-and-save pattern as cmdApproval0_Click, bound to the 02.0 button.
    ''' </summary>
    Private Sub cmd1Approval2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd1Approval2.Click

        If cmd1Approval2.BackColor = System.Drawing.Color.OrangeRed Then
            cmd1Approval2.BackColor = System.Drawing.Color.LawnGreen
        Else
            cmd1Approval2.BackColor = System.Drawing.Color.OrangeRed
        End If

        save_chosen()

    End Sub
	
	''' <summary>
	''' Toggles Button177 (code 03.0) between red and green, then stores the full list rebuilt from
	''' all buttons.
	''' </summary>
	Private Sub Button177_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button177.Click
		
        If Button177.BackColor = System.Drawing.Color.OrangeRed Then
            Button177.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button177.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
		
	End Sub
	
	''' <summary>
	''' Toggles Button188 (code 04.0) and saves. Clicking twice restores the original color and
	''' saves the original list again.
	''' </summary>
	Private Sub Button188_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button188.Click
		
        If Button188.BackColor = System.Drawing.Color.OrangeRed Then
            Button188.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button188.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
		
	End Sub
	
	''' <summary>
	''' Toggles Button477 (code 17.0) and saves.
	''' </summary>
	Private Sub Button477_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button477.Click
		
        If Button477.BackColor = System.Drawing.Color.OrangeRed Then
            Button477.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button477.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button288 (code 18.0) and saves.
	''' </summary>
	Private Sub Button288_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button288.Click
		
        If Button288.BackColor = System.Drawing.Color.OrangeRed Then
            Button288.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button288.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button299 (code 19.0) and saves.
	''' </summary>
	Private Sub Button299_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button299.Click
		
        If Button299.BackColor = System.Drawing.Color.OrangeRed Then
            Button299.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button299.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button300 (code 20.0) and saves, leaving the 20.1 toggle on Button311 untouched.
	''' </summary>
	Private Sub Button300_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button300.Click
		
        If Button300.BackColor = System.Drawing.Color.OrangeRed Then
            Button300.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button300.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button311 (code 20.1) and saves.
	''' </summary>
	Private Sub Button311_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button311.Click
		
        If Button311.BackColor = System.Drawing.Color.OrangeRed Then
            Button311.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button311.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button444 (code 21.0) and saves.
	''' </summary>
	Private Sub Button444_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button444.Click
		
        If Button444.BackColor = System.Drawing.Color.OrangeRed Then
            Button444.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button444.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
		
	End Sub
	
	''' <summary>
	''' Toggles Button400 (code 22.0) and saves.
	''' </summary>
	Private Sub Button400_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button400.Click
		
        If Button400.BackColor = System.Drawing.Color.OrangeRed Then
            Button400.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button400.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button411 (code 23.0) and saves. The other 23 codes keep their own colors.
	''' </summary>
	Private Sub Button411_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button411.Click
		
        If Button411.BackColor = System.Drawing.Color.OrangeRed Then
            Button411.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button411.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	
	''' <summary>
	''' Toggles Button422 (code 23.1) and saves.
	''' </summary>
	Private Sub Button422_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button422.Click
		
        If Button422.BackColor = System.Drawing.Color.OrangeRed Then
            Button422.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button422.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button322 (code 23.2) and saves.
	''' </summary>
	Private Sub Button322_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button322.Click
		
        If Button322.BackColor = System.Drawing.Color.OrangeRed Then
            Button322.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button322.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	''' <summary>
	''' Toggles Button333 (code 23.3) and saves.
	''' </summary>
	Private Sub Button333_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button333.Click
		
        If Button333.BackColor = System.Drawing.Color.OrangeRed Then
            Button333.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button333.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	''' <summary>
	''' Toggles Button344 (code 24.0) and saves.
	''' </summary>
	Private Sub Button344_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button344.Click
		
        If Button344.BackColor = System.Drawing.Color.OrangeRed Then
            Button344.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button344.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	''' <summary>
	''' Toggles Button355 (code 25.1) and saves.
	''' </summary>
	Private Sub Button355_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button355.Click
		
        If Button355.BackColor = System.Drawing.Color.OrangeRed Then
            Button355.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button355.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button366 (code 25.2) and saves.
	''' </summary>
	Private Sub Button366_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button366.Click
		
        If Button366.BackColor = System.Drawing.Color.OrangeRed Then
            Button366.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button366.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	''' <summary>
	''' Toggles Button377 (code 26.0) and saves.
	''' </summary>
	Private Sub Button377_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button377.Click
		
        If Button377.BackColor = System.Drawing.Color.OrangeRed Then
            Button377.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button377.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	''' <summary>
	''' Toggles Button388 (code 27.0) and saves.
	''' </summary>
	Private Sub Button388_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button388.Click
		
        If Button388.BackColor = System.Drawing.Color.OrangeRed Then
            Button388.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button388.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button399 (code 28.0) and saves.
	''' </summary>
	Private Sub Button399_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button399.Click
		
        If Button399.BackColor = System.Drawing.Color.OrangeRed Then
            Button399.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button399.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button433 (code 29.0) and saves.
	''' </summary>
	Private Sub Button433_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button433.Click
		
        If Button433.BackColor = System.Drawing.Color.OrangeRed Then
            Button433.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button433.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button499 (code 29.1) and saves.
	''' </summary>
	Private Sub Button499_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button499.Click
		
        If Button499.BackColor = System.Drawing.Color.OrangeRed Then
            Button499.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button499.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button500 (code 30.0) and saves.
	''' </summary>
	Private Sub Button500_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button500.Click
		
        If Button500.BackColor = System.Drawing.Color.OrangeRed Then
            Button500.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button500.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button511 (code 31.0) and saves.
	''' </summary>
	Private Sub Button511_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button511.Click
		
        If Button511.BackColor = System.Drawing.Color.OrangeRed Then
            Button511.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button511.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button522 (code 31.1) and saves.
	''' </summary>
	Private Sub Button522_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button522.Click
		
        If Button522.BackColor = System.Drawing.Color.OrangeRed Then
            Button522.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button522.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button533 (code 31.2) and saves.
	''' </summary>
	Private Sub Button533_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button533.Click
		
        If Button533.BackColor = System.Drawing.Color.OrangeRed Then
            Button533.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button533.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button488 (code 32.0), the highest code on this screen, and saves.
	''' </summary>
	Private Sub Button488_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button488.Click
		
        If Button488.BackColor = System.Drawing.Color.OrangeRed Then
            Button488.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button488.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Button277 saves as "05.0", but on load it is lit by any "|05." entry. Turning it off
	''' therefore clears every 05 subtype from the next saved string.
	''' </summary>
	Private Sub Button277_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button277.Click
		
        ' Example: a stored "|05.3|" loads Button277 green. Any later save, from any toggle, then
        ' writes "05.0|" in that entry's place while the button stays green.
        If Button277.BackColor = System.Drawing.Color.OrangeRed Then
            Button277.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button277.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button244 (code 06.0) and saves.
	''' </summary>
	Private Sub Button244_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button244.Click
		
        If Button244.BackColor = System.Drawing.Color.OrangeRed Then
            Button244.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button244.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button266 (code 07.0) and saves.
	''' </summary>
	Private Sub Button266_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button266.Click
		
        If Button266.BackColor = System.Drawing.Color.OrangeRed Then
            Button266.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button266.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button233 (code 08.0) and saves.
	''' </summary>
	Private Sub Button233_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button233.Click
		
        If Button233.BackColor = System.Drawing.Color.OrangeRed Then
            Button233.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button233.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button255 (code 09.0) and saves.
	''' </summary>
	Private Sub Button255_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button255.Click
		
        If Button255.BackColor = System.Drawing.Color.OrangeRed Then
            Button255.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button255.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button222 (code 10.0) and saves.
	''' </summary>
	Private Sub Button222_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button222.Click
		
        If Button222.BackColor = System.Drawing.Color.OrangeRed Then
            Button222.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button222.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button199 (code 11.0) and saves.
	''' </summary>
	Private Sub Button199_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button199.Click
		
        If Button199.BackColor = System.Drawing.Color.OrangeRed Then
            Button199.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button199.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button200 (code 12.0) and saves.
	''' </summary>
	Private Sub Button200_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button200.Click
		
        If Button200.BackColor = System.Drawing.Color.OrangeRed Then
            Button200.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button200.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button211 (code 13.0) and saves.
	''' </summary>
	Private Sub Button211_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button211.Click
		
        If Button211.BackColor = System.Drawing.Color.OrangeRed Then
            Button211.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button211.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button303 (code 14.0) and saves.
	''' </summary>
	Private Sub Button303_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button303.Click
		
        If Button303.BackColor = System.Drawing.Color.OrangeRed Then
            Button303.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button303.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	
	''' <summary>
	''' Toggles Button455 (code 15.0) and saves.
	''' </summary>
	Private Sub Button455_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button455.Click
		
        If Button455.BackColor = System.Drawing.Color.OrangeRed Then
            Button455.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button455.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Toggles Button466 (code 16.0) and saves.
	''' </summary>
	Private Sub Button466_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button466.Click
		
        If Button466.BackColor = System.Drawing.Color.OrangeRed Then
            Button466.BackColor = System.Drawing.Color.LawnGreen
        Else
            Button466.BackColor = System.Drawing.Color.OrangeRed
        End If
		
		save_chosen()
		
	End Sub
	
	''' <summary>
	''' Builds the visible-types string from the current button colors and stores it under "Visible
	''' documents". The string is rebuilt in full each time, never patched. Codes appear in the
	''' fixed order below, not in click order. Example: with only 01.0 and 03.0 green, the result is
	''' "|01.0|03.0|".
	''' </summary>
	Private Sub save_chosen()
		
		' Holds the string being built, in the form "|" followed by each chosen code and a
		' trailing "|".
		Dim tmp_approvals As String
		
		' The opening pipe lets cmdDocuments_Click find the first code with the same "|xx.x|"
		' pattern as every other code. With nothing chosen, the string stays "|".
		tmp_approvals = "|"
		
		' A button counts only if it is both visible and green. A green button with Visible false
		' is left out, so its type is dropped from the saved list. In Windows Forms, Visible also
		' reads false while any parent container is hidden.
		If cmdApproval0.Visible And cmdApproval0.BackColor = System.Drawing.Color.LawnGreen Then
			' Each append adds the code and a trailing pipe, and that pipe becomes the leading
			' pipe of the next code. Example: "|" becomes "|01.0|", and after 03.0 it becomes
			' "|01.0|03.0|".
			tmp_approvals = tmp_approvals & "01.0|"
			
		End If
		
		' The non-short-circuit And evaluates both sides, which are plain property reads here.
		' With cmdApproval0 green and cmdApproval1 red, the string stays "|01.0|" after this
		' check.
		If cmdApproval1.Visible And cmdApproval1.BackColor = System.Drawing.Color.LawnGreen Then
			tmp_approvals = tmp_approvals & "01.1|"
			
		End If
		
        ' Must stay paired with the "|02.0|" check in cmdDocuments_Click. Changing a code here
        ' without changing it there breaks the round trip.
        If cmd1Approval2.Visible And cmd1Approval2.BackColor = System.Drawing.Color.LawnGreen Then
            tmp_approvals = tmp_approvals & "02.0|"

        End If
		
		If Button177.Visible And Button177.BackColor = System.Drawing.Color.LawnGreen Then
			' Continuing the example, a green Button177 turns "|01.0|" into "|01.0|03.0|".
			tmp_approvals = tmp_approvals & "03.0|"
			
		End If
		
		If Button188.Visible And Button188.BackColor = System.Drawing.Color.LawnGreen Then
			' Button188 adds 04.0. Like every code here, it is written with no leading pipe
			' because the previous append already ends with one.
			tmp_approvals = tmp_approvals & "04.0|"
			
		End If
		
		' Only "05.0" is written here, while loading accepts any 05 subtype. The stored string
		' never carries any other 05 code from this screen.
		If Button277.Visible And Button277.BackColor = System.Drawing.Color.LawnGreen Then
			tmp_approvals = tmp_approvals & "05.0|"
			
		End If
		
		If Button244.Visible And Button244.BackColor = System.Drawing.Color.LawnGreen Then
			' Button244 adds 06.0, directly after any 05.0 entry, so entries in the saved string
			' are separated by a single pipe.
			tmp_approvals = tmp_approvals & "06.0|"
			
		End If
		
		If Button266.Visible And Button266.BackColor = System.Drawing.Color.LawnGreen Then
			' Button266 adds 07.0.
			tmp_approvals = tmp_approvals & "07.0|"
			
		End If
		
		If Button233.Visible And Button233.BackColor = System.Drawing.Color.LawnGreen Then
			' Button233 adds 08.0.
			tmp_approvals = tmp_approvals & "08.0|"
			
		End If
		
		If Button255.Visible And Button255.BackColor = System.Drawing.Color.LawnGreen Then
			' Button255 adds 09.0.
			tmp_approvals = tmp_approvals & "09.0|"
			
		End If
		
		If Button222.Visible And Button222.BackColor = System.Drawing.Color.LawnGreen Then
			' Button222 adds 10.0.
			tmp_approvals = tmp_approvals & "10.0|"
			
		End If
		
		If Button199.Visible And Button199.BackColor = System.Drawing.Color.LawnGreen Then
			' Button199 adds 11.0.
			tmp_approvals = tmp_approvals & "11.0|"
			
		End If
		
		If Button200.Visible And Button200.BackColor = System.Drawing.Color.LawnGreen Then
			' Button200 adds 12.0.
			tmp_approvals = tmp_approvals & "12.0|"
			
		End If
		
		If Button211.Visible And Button211.BackColor = System.Drawing.Color.LawnGreen Then
			' Button211 adds 13.0.
			tmp_approvals = tmp_approvals & "13.0|"
			
		End If
		
		
		' Button303 carries code 14.0. The button numbers do not follow the code order, so check
		' each pair against cmdDocuments_Click before editing.
		If Button303.Visible And Button303.BackColor = System.Drawing.Color.LawnGreen Then
			tmp_approvals = tmp_approvals & "14.0|"
			
		End If
		
		If Button455.Visible And Button455.BackColor = System.Drawing.Color.LawnGreen Then
			' Button455 adds 15.0.
			tmp_approvals = tmp_approvals & "15.0|"
			
		End If
		
		If Button466.Visible And Button466.BackColor = System.Drawing.Color.LawnGreen Then
			' Button466 adds 16.0.
			tmp_approvals = tmp_approvals & "16.0|"
			
		End If
		
		If Button477.Visible And Button477.BackColor = System.Drawing.Color.LawnGreen Then
			' Button477 adds 17.0.
			tmp_approvals = tmp_approvals & "17.0|"
			
		End If
		
		If Button288.Visible And Button288.BackColor = System.Drawing.Color.LawnGreen Then
			' Button288 adds 18.0.
			tmp_approvals = tmp_approvals & "18.0|"
			
		End If
		
		If Button299.Visible And Button299.BackColor = System.Drawing.Color.LawnGreen Then
			' Button299 adds 19.0.
			tmp_approvals = tmp_approvals & "19.0|"
			
		End If
		
		If Button300.Visible And Button300.BackColor = System.Drawing.Color.LawnGreen Then
			' Button300 adds 20.0, and Button311 below adds 20.1 as a separate entry.
			tmp_approvals = tmp_approvals & "20.0|"
			
		End If
		
		' The ".1", ".2" and ".3" codes are separate entries with their own buttons. Each needs
		' its own pipe-delimited match on load.
		If Button311.Visible And Button311.BackColor = System.Drawing.Color.LawnGreen Then
			tmp_approvals = tmp_approvals & "20.1|"
			
		End If
		
		If Button444.Visible And Button444.BackColor = System.Drawing.Color.LawnGreen Then
			' Button444 adds 21.0.
			tmp_approvals = tmp_approvals & "21.0|"
			
		End If
		
		If Button400.Visible And Button400.BackColor = System.Drawing.Color.LawnGreen Then
			' Button400 adds 22.0.
			tmp_approvals = tmp_approvals & "22.0|"
			
		End If
		
		If Button411.Visible And Button411.BackColor = System.Drawing.Color.LawnGreen Then
			' Button411 adds 23.0. The next three checks append 23.1, 23.2 and 23.3, so the 23
			' family is saved in subcode order.
			tmp_approvals = tmp_approvals & "23.0|"
			
		End If
		
		If Button422.Visible And Button422.BackColor = System.Drawing.Color.LawnGreen Then
			tmp_approvals = tmp_approvals & "23.1|"
			
		End If
		
		If Button322.Visible And Button322.BackColor = System.Drawing.Color.LawnGreen Then
			tmp_approvals = tmp_approvals & "23.2|"
			
		End If
		
		If Button333.Visible And Button333.BackColor = System.Drawing.Color.LawnGreen Then
			tmp_approvals = tmp_approvals & "23.3|"
			
		End If
		
		If Button344.Visible And Button344.BackColor = System.Drawing.Color.LawnGreen Then
			tmp_approvals = tmp_approvals & "24.0|"
			
		End If
		
		If Button355.Visible And Button355.BackColor = System.Drawing.Color.LawnGreen Then
			' Button355 adds 25.1. No button on this screen writes a 25.0 entry.
			tmp_approvals = tmp_approvals & "25.1|"
			
		End If
		
		If Button366.Visible And Button366.BackColor = System.Drawing.Color.LawnGreen Then
			' Button366 adds 25.2.
			tmp_approvals = tmp_approvals & "25.2|"
			
		End If
		
		If Button377.Visible And Button377.BackColor = System.Drawing.Color.LawnGreen Then
			' Button377 adds 26.0.
			tmp_approvals = tmp_approvals & "26.0|"
			
		End If
		
		If Button388.Visible And Button388.BackColor = System.Drawing.Color.LawnGreen Then
			' Button388 adds 27.0.
			tmp_approvals = tmp_approvals & "27.0|"
			
		End If
		
		If Button399.Visible And Button399.BackColor = System.Drawing.Color.LawnGreen Then
			' Button399 adds 28.0.
			tmp_approvals = tmp_approvals & "28.0|"
			
		End If
		
		If Button433.Visible And Button433.BackColor = System.Drawing.Color.LawnGreen Then
			' Button433 adds 29.0.
			tmp_approvals = tmp_approvals & "29.0|"
			
		End If
		
		If Button499.Visible And Button499.BackColor = System.Drawing.Color.LawnGreen Then
			' Button499 adds 29.1.
			tmp_approvals = tmp_approvals & "29.1|"
			
		End If
		
		If Button500.Visible And Button500.BackColor = System.Drawing.Color.LawnGreen Then
			' Button500 adds 30.0.
			tmp_approvals = tmp_approvals & "30.0|"
			
		End If
		
		If Button511.Visible And Button511.BackColor = System.Drawing.Color.LawnGreen Then
			' Button511 adds 31.0.
			tmp_approvals = tmp_approvals & "31.0|"
			
		End If
		
		If Button522.Visible And Button522.BackColor = System.Drawing.Color.LawnGreen Then
			' Button522 adds 31.1.
			tmp_approvals = tmp_approvals & "31.1|"
			
		End If
		
		If Button533.Visible And Button533.BackColor = System.Drawing.Color.LawnGreen Then
			' Button533 adds 31.2.
			tmp_approvals = tmp_approvals & "31.2|"
			
		End If
		
		If Button488.Visible And Button488.BackColor = System.Drawing.Color.LawnGreen Then
			' After the last append the string starts and ends with "|", and its length is 1 plus
			' 5 per chosen code. Example: two codes give "|01.0|03.0|", which is 11 characters.
			tmp_approvals = tmp_approvals & "32.0|"
			
		End If
		
		
		' Writes even when no type is chosen. In that case the value is "|", which keeps the
		' empty-value fallback in cmdDocuments_Click from switching every type back on.
		save_default("Visible documents", tmp_approvals)
		
	End Sub
End Class

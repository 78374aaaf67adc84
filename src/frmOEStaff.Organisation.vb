' Keeps the organisation tab of the staff form in step with the stored staff record, saving one
' field at a time as the user leaves it. Each field's GotFocus copies its text into the shared
' sDatain. Its LostFocus compares the current text with sDatain and, when they differ, puts the
' text into a fixed slot of the shared sSDetails array and calls WDABase.save_staff with lStaffrec
' and one bracketed column name. KeyDown handlers move focus along fixed field chains with Return,
' Down and Up. Nothing is saved unless txtOrgName holds text, and several fields are also copied
' into matching boxes on the staff tab.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmOEStaff
	Inherits System.Windows.Forms.Form
	
	
	
	''' <summary>
	''' Runs clear_staff first and then selects the tab at index 7 of TabControl1.
	''' </summary>
	Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
		clear_staff()
		TabControl1.SelectedIndex = 7
	End Sub
	
	''' <summary>
	''' Goes back to the first tab (index 0) without clearing or saving anything.
	''' </summary>
	Private Sub Button3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click
		TabControl1.SelectedIndex = 0
	End Sub
	
	'These are the methods required to make the tab key work within textboxes
	
	Private Sub txtOrgName_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrgName.GotFocus
		' Keeps the text as it was on entry. Every LostFocus handler in this file treats "text
		' still equals sDatain" as "unchanged" and skips the save. sDatain is one variable shared
		' by all fields, so it only holds the entry value of the field that most recently got
		' focus.
		sDatain = txtOrgName.Text
	End Sub

	''' <summary>
	''' Return and Down both jump to txtOrgContact, passing over cmbOrgCategory. SuppressKeyPress
	''' keeps the key from also being processed by the text box as ordinary input.
	''' </summary>
	Private Sub txtOrgName_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtOrgName.KeyDown
		Dim KeyCode As Integer = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Down Then
			txtOrgContact.Focus()
			eventArgs.SuppressKeyPress = True
		End If
	End Sub

	Private Sub txtOrgName_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrgName.LostFocus
		' Saves only when the name is non-blank after trimming and differs from its text on entry.
		' For example, typing only spaces fails the Trim test and nothing is saved, while changing
		' "North" to "North Hall" passes all three tests. VB's And evaluates every operand, but
		' none of them has side effects here.
		If txtOrgName.Text <> "" And Trim(txtOrgName.Text) <> "" And txtOrgName.Text <> sDatain Then
			' Slot 1 receives the name. Every save in this file follows the same pattern: fill one
			' sSDetails slot just before calling save_staff with one column name.
			sSDetails(1) = txtOrgName.Text
			Dim rs As WDABase
			rs = New WDABase
			' A record number of 0 is replaced by -999 before the save, and any other value passes
			' through unchanged. Only this handler does this; every other handler passes lStaffrec
			' as it stands.
			If lStaffrec = 0 Then lStaffrec = -999
			
			' The organisation name is stored under the "[Family name]" column. Below, it is also
			' copied into txtFamilyname so both tabs show the same value.
			rs.save_staff(lStaffrec, "[Family name]")
			
			' Each save creates a new WDABase and disposes of it right after, so no instance is
			' kept between saves.
			rs.Dispose()
			
			' After the save, calls load_existing_staff with 0, then makes the Back, Next and
			' Delete buttons visible.
			If txtOrgName.Text <> sDatain Then
				load_existing_staff(0)
				cmdBack.Visible = True
				cmdNext.Visible = True
				cmdDelete.Visible = True
				' Puts the name into the staff tab's family name box, so the two views agree
				' without waiting for another load.
				txtFamilyname.Text = txtOrgName.Text
				
			End If
		End If
	End Sub
	
	Private Sub cmbOrgCategory_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbOrgCategory.GotFocus
		sDatain = cmbOrgCategory.Text
	End Sub

	''' <summary>
	''' Up returns to txtOrgName. Return and Down skip ahead to txtOrgContact, the same target the
	''' name field's Down uses.
	''' </summary>
	Private Sub cmbOrgCategory_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmbOrgCategory.KeyDown
		Dim KeyCode As Integer = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Down Then
			txtOrgContact.Focus()
			eventArgs.SuppressKeyPress = True
		ElseIf KeyCode = System.Windows.Forms.Keys.Up Then 
			txtOrgName.Focus()
			eventArgs.SuppressKeyPress = True
		End If
	End Sub

	Private Sub cmbOrgCategory_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbOrgCategory.LostFocus
		' While bLoading is True, this handler does nothing at all: no save, no message and no
		' reload.
		If bLoading = False Then
			' Uses Trim, so a name made only of spaces blocks the save here. Most text fields
			' below test only for an empty string. The category goes into slot 3 under
			' "[Category]".
			If Trim(txtOrgName.Text) <> "" And cmbOrgCategory.Text <> sDatain Then
				sSDetails(3) = cmbOrgCategory.Text
				Dim rs As WDABase
				rs = New WDABase
				rs.save_staff(lStaffrec, "[Category]")
				rs.Dispose()
			ElseIf Trim(txtOrgName.Text) = "" Then 
				MsgBox("No Name specified")
			End If
			' The reload runs whenever the category text changed, including when the name was
			' blank and nothing was saved.
			If cmbOrgCategory.Text <> sDatain Then
				load_existing_staff(0)
			End If
		End If
	End Sub
	
	Private Sub txtOrgContact_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrgContact.GotFocus
		sDatain = txtOrgContact.Text
	End Sub
	
	''' <summary>
	''' This is one step in the Down chain: name, contact, Add1, Add2, Add3, Add4, Busphone,
	''' Cellphone, Fax, Email, Time. Up steps back by one, except from contact, which returns to
	''' cmbOrgCategory.
	''' </summary>
	Private Sub txtOrgContact_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtOrgContact.KeyDown
		Dim KeyCode As Integer = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Down Then
			txtOrgAdd1.Focus()
			eventArgs.SuppressKeyPress = True
		ElseIf KeyCode = System.Windows.Forms.Keys.Up Then 
			cmbOrgCategory.Focus()
			eventArgs.SuppressKeyPress = True
		End If
	End Sub

	Private Sub txtOrgContact_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrgContact.LostFocus
		' The name test here is only against "", so a name of spaces counts as present. When the
		' name is "", the first test fails whatever the contact holds, so the message appears and
		' the contact is cleared. This happens each time the field is left, whether or not its
		' text changed.
		If txtOrgName.Text <> "" And txtOrgContact.Text <> sDatain Then
			' Slot 63 pairs with the "[OrgContact]" column.
			sSDetails(63) = txtOrgContact.Text
			Dim rs As WDABase
			rs = New WDABase
			rs.save_staff(lStaffrec, "[OrgContact]")
			rs.Dispose()
			
		ElseIf Trim(txtOrgName.Text) = "" Then 
			MsgBox("No name specified")
			' Clearing discards what was typed. sDatain is left alone, and the next field's
			' GotFocus overwrites it anyway.
			txtOrgContact.Text = ""
		End If
	End Sub
	
	Private Sub txtOrgAdd1_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrgAdd1.GotFocus
		sDatain = txtOrgAdd1.Text
	End Sub
	
	Private Sub txtOrgAdd1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtOrgAdd1.KeyDown
		Dim KeyCode As Integer = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Down Then
			' Not permitted to change Key to 0 in WinForm
			txtOrgAdd2.Focus()
			eventArgs.SuppressKeyPress = True
		ElseIf KeyCode = System.Windows.Forms.Keys.Up Then 
			txtOrgContact.Focus()
			eventArgs.SuppressKeyPress = True
		End If
	End Sub

	''' <summary>
	''' Saves to slot 8 under "[Address1]", then copies the text into txtAddress1 on the staff tab.
	''' </summary>
	Private Sub txtOrgAdd1_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrgAdd1.LostFocus
		If txtOrgName.Text <> "" And txtOrgAdd1.Text <> sDatain Then
			sSDetails(8) = txtOrgAdd1.Text
			Dim rs As WDABase
			rs = New WDABase
			rs.save_staff(lStaffrec, "[Address1]")
			rs.Dispose()
			' The copy only happens after a save; in the blank-name branch, txtAddress1 keeps its
			' previous text.
			txtAddress1.Text = txtOrgAdd1.Text
		ElseIf Trim(txtOrgName.Text) = "" Then 
			MsgBox("No name specified")
			txtOrgAdd1.Text = ""
		End If
	End Sub
	
	Private Sub txtOrgAdd2_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrgAdd2.GotFocus
		sDatain = txtOrgAdd2.Text
	End Sub
	
	Private Sub txtOrgAdd2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtOrgAdd2.KeyDown
		Dim KeyCode As Integer = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Down Then
			' Not permitted to change Key to 0 in WinForm
			txtOrgAdd3.Focus()
			eventArgs.SuppressKeyPress = True
		ElseIf KeyCode = System.Windows.Forms.Keys.Up Then 
			txtOrgAdd1.Focus()
			eventArgs.SuppressKeyPress = True
		End If
	End Sub

	''' <summary>
	''' Same pattern as the first address line: slot 9, "[Address2]", copied into txtAddress2.
	''' </summary>
	Private Sub txtOrgAdd2_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrgAdd2.LostFocus
		If txtOrgName.Text <> "" And txtOrgAdd2.Text <> sDatain Then
			sSDetails(9) = txtOrgAdd2.Text
			Dim rs As WDABase
			rs = New WDABase
			rs.save_staff(lStaffrec, "[Address2]")
			rs.Dispose()
			txtAddress2.Text = txtOrgAdd2.Text
		ElseIf Trim(txtOrgName.Text) = "" Then 
			MsgBox("No name specified")
			txtOrgAdd2.Text = ""
		End If
	End Sub
	
	Private Sub txtOrgAdd3_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrgAdd3.GotFocus
		sDatain = txtOrgAdd3.Text
	End Sub
	
	Private Sub txtOrgAdd3_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtOrgAdd3.KeyDown
		Dim KeyCode As Integer = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Down Then
			txtOrgAdd4.Focus()
			eventArgs.SuppressKeyPress = True
		ElseIf KeyCode = System.Windows.Forms.Keys.Up Then 
			txtOrgAdd2.Focus()
			eventArgs.SuppressKeyPress = True
		End If
	End Sub

	Private Sub txtOrgAdd3_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrgAdd3.LostFocus
		' Slot 10, "[Address3]", copied into txtAddress3.
		If txtOrgName.Text <> "" And txtOrgAdd3.Text <> sDatain Then
			sSDetails(10) = txtOrgAdd3.Text
			Dim rs As WDABase
			rs = New WDABase
			rs.save_staff(lStaffrec, "[Address3]")
			rs.Dispose()
			txtAddress3.Text = txtOrgAdd3.Text
		ElseIf Trim(txtOrgName.Text) = "" Then 
			MsgBox("No name specified")
			txtOrgAdd3.Text = ""
		End If
	End Sub
	
	Private Sub txtOrgAdd4_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrgAdd4.GotFocus
		sDatain = txtOrgAdd4.Text
	End Sub
	
	Private Sub txtOrgAdd4_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtOrgAdd4.KeyDown
		Dim KeyCode As Integer = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Down Then
			' Not permitted to change Key to 0 in WinForm
			txtOrgBusphone.Focus()
			eventArgs.SuppressKeyPress = True
		ElseIf KeyCode = System.Windows.Forms.Keys.Up Then 
			txtOrgAdd3.Focus()
			eventArgs.SuppressKeyPress = True
		End If
	End Sub

	Private Sub txtOrgAdd4_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrgAdd4.LostFocus
		' Slot 11, "[Address4]", copied into txtAddress4.
		If txtOrgName.Text <> "" And txtOrgAdd4.Text <> sDatain Then
			sSDetails(11) = txtOrgAdd4.Text
			Dim rs As WDABase
			rs = New WDABase
			rs.save_staff(lStaffrec, "[Address4]")
			rs.Dispose()
			txtAddress4.Text = txtOrgAdd4.Text
		ElseIf Trim(txtOrgName.Text) = "" Then 
			MsgBox("No name specified")
			txtOrgAdd4.Text = ""
		End If
	End Sub
	
	Private Sub txtOrgBusphone_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrgBusphone.GotFocus
		sDatain = txtOrgBusphone.Text
	End Sub
	
	Private Sub txtOrgBusphone_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtOrgBusphone.KeyDown
		Dim KeyCode As Integer = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Down Then
			' Not permitted to change Key to 0 in WinForm
			txtOrgCellphone.Focus()
			eventArgs.SuppressKeyPress = True
		ElseIf KeyCode = System.Windows.Forms.Keys.Up Then 
			txtOrgAdd4.Focus()
			eventArgs.SuppressKeyPress = True
		End If
	End Sub

	''' <summary>
	''' The business phone is stored in slot 12 under the "[Home phone]" column and copied into
	''' txtHphone, so it shares that column with the staff tab's phone box.
	''' </summary>
	Private Sub txtOrgBusphone_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrgBusphone.LostFocus
		If txtOrgName.Text <> "" And txtOrgBusphone.Text <> sDatain Then
			sSDetails(12) = txtOrgBusphone.Text
			Dim rs As WDABase
			rs = New WDABase
			rs.save_staff(lStaffrec, "[Home phone]")
			rs.Dispose()
			txtHphone.Text = txtOrgBusphone.Text
		ElseIf Trim(txtOrgName.Text) = "" Then 
			MsgBox("No name specified")
			txtOrgBusphone.Text = ""
		End If
	End Sub
	
	Private Sub txtOrgCellphone_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrgCellphone.GotFocus
		sDatain = txtOrgCellphone.Text
	End Sub
	
	Private Sub txtOrgCellphone_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtOrgCellphone.KeyDown
		Dim KeyCode As Integer = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Down Then
			' Not permitted to change Key to 0 in WinForm
			txtOrgFax.Focus()
			eventArgs.SuppressKeyPress = True
		ElseIf KeyCode = System.Windows.Forms.Keys.Up Then 
			txtOrgBusphone.Focus()
			eventArgs.SuppressKeyPress = True
		End If
	End Sub

	''' <summary>
	''' Slot 13, "[Cell phone]", copied into txtCphone.
	''' </summary>
	Private Sub txtOrgCellphone_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrgCellphone.LostFocus
		If txtOrgName.Text <> "" And txtOrgCellphone.Text <> sDatain Then
			sSDetails(13) = txtOrgCellphone.Text
			Dim rs As WDABase
			rs = New WDABase
			rs.save_staff(lStaffrec, "[Cell phone]")
			rs.Dispose()
			txtCphone.Text = txtOrgCellphone.Text
		ElseIf Trim(txtOrgName.Text) = "" Then 
			MsgBox("No name specified")
			txtOrgCellphone.Text = ""
		End If
	End Sub
	
	Private Sub txtOrgFax_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrgFax.GotFocus
		sDatain = txtOrgFax.Text
	End Sub
	
	Private Sub txtOrgFax_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtOrgFax.KeyDown
		Dim KeyCode As Integer = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Down Then
			' Not permitted to change Key to 0 in WinForm
			txtOrgEmail.Focus()
			eventArgs.SuppressKeyPress = True
		ElseIf KeyCode = System.Windows.Forms.Keys.Up Then 
			txtOrgCellphone.Focus()
			eventArgs.SuppressKeyPress = True
		End If
	End Sub

	''' <summary>
	''' The fax has its own slot 64 and column "[OrgFax]", and no staff tab box receives a copy.
	''' </summary>
	Private Sub txtOrgFax_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrgFax.LostFocus
		If txtOrgName.Text <> "" And txtOrgFax.Text <> sDatain Then
			sSDetails(64) = txtOrgFax.Text
			Dim rs As WDABase
			rs = New WDABase
			rs.save_staff(lStaffrec, "[OrgFax]")
			rs.Dispose()
			
		ElseIf Trim(txtOrgName.Text) = "" Then 
			MsgBox("No name specified")
			txtOrgFax.Text = ""
		End If
	End Sub
	
	Private Sub txtOrgEmail_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrgEmail.GotFocus
		sDatain = txtOrgEmail.Text
	End Sub
	
	Private Sub txtOrgEmail_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtOrgEmail.KeyDown
		Dim KeyCode As Integer = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Down Then
			' Down from the email goes to txtTime, the last stop of the chain.
			txtTime.Focus()
			eventArgs.SuppressKeyPress = True
		ElseIf KeyCode = System.Windows.Forms.Keys.Up Then 
			txtOrgFax.Focus()
			eventArgs.SuppressKeyPress = True
		End If
	End Sub

	''' <summary>
	''' Slot 15, "[Home email]", copied into txtHomeemail.
	''' </summary>
	Private Sub txtOrgEmail_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrgEmail.LostFocus
		If txtOrgName.Text <> "" And txtOrgEmail.Text <> sDatain Then
			sSDetails(15) = txtOrgEmail.Text
			Dim rs As WDABase
			rs = New WDABase
			rs.save_staff(lStaffrec, "[Home email]")
			rs.Dispose()
			txtHomeemail.Text = txtOrgEmail.Text
		ElseIf Trim(txtOrgName.Text) = "" Then 
			MsgBox("No name specified")
			txtOrgEmail.Text = ""
		End If
	End Sub
	
	Private Sub txtTime_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTime.GotFocus
		sDatain = txtTime.Text
	End Sub
	
	''' <summary>
	''' Only Up is intercepted, so Return and Down reach txtTime as ordinary keys.
	''' </summary>
	Private Sub txtTime_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtTime.KeyDown
		Dim KeyCode As Integer = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Up Then
			txtOrgEmail.Focus()
			eventArgs.SuppressKeyPress = True
		End If
	End Sub

	''' <summary>
	''' Slot 103 pairs with the "[Time]" column.
	''' </summary>
	Private Sub txtTime_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTime.LostFocus
		If txtOrgName.Text <> "" And txtTime.Text <> sDatain Then
			sSDetails(103) = txtTime.Text
			Dim rs As WDABase
			rs = New WDABase
			rs.save_staff(lStaffrec, "[Time]")
			rs.Dispose()
			txtHomeemail.Text = txtOrgEmail.Text
		ElseIf Trim(txtOrgName.Text) = "" Then 
			MsgBox("No name specified")
			txtTime.Text = ""
		End If
	End Sub
	
	''' <summary>
	''' Calls clear_staff but, unlike Button1, leaves the selected tab unchanged.
	''' </summary>
	Private Sub Button2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click
		clear_staff()
	End Sub
	
	Private Sub txtRef1Name_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRef1Name.GotFocus
		sDatain = txtRef1Name.Text
	End Sub
	
	''' <summary>
	''' Return and Down go to txtRef1Address; Up is not intercepted in this handler.
	''' </summary>
	Private Sub txtRef1Name_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtRef1Name.KeyDown
		Dim KeyCode As Integer = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Down Then
			' Not permitted to change Key to 0 in WinForm
			txtRef1Address.Focus()
			eventArgs.SuppressKeyPress = True
		End If
	End Sub

	''' <summary>
	''' The Ref fields use slots 65 to 70, in the order Ref1 name, address, phone, then Ref2 name,
	''' address, phone, each with a matching "[OrgRef…]" column. None of them is copied into another
	''' box.
	''' </summary>
	Private Sub txtRef1Name_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRef1Name.LostFocus
		If txtOrgName.Text <> "" And txtRef1Name.Text <> sDatain Then
			sSDetails(65) = txtRef1Name.Text
			Dim rs As WDABase
			rs = New WDABase
			rs.save_staff(lStaffrec, "[OrgRef1Name]")
			rs.Dispose()
			
		ElseIf Trim(txtOrgName.Text) = "" Then 
			MsgBox("No name specified")
			txtRef1Name.Text = ""
		End If
	End Sub
	
	Private Sub txtRef1Address_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRef1Address.GotFocus
		sDatain = txtRef1Address.Text
	End Sub
	
	Private Sub txtRef1Address_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRef1Address.LostFocus
		If txtOrgName.Text <> "" And txtRef1Address.Text <> sDatain Then
			sSDetails(66) = txtRef1Address.Text
			Dim rs As WDABase
			rs = New WDABase
			rs.save_staff(lStaffrec, "[OrgRef1Address]")
			rs.Dispose()
			
		ElseIf Trim(txtOrgName.Text) = "" Then 
			MsgBox("No name specified")
			txtRef1Address.Text = ""
		End If
	End Sub
	
	Private Sub txtRef1Phone_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRef1Phone.GotFocus
		sDatain = txtRef1Phone.Text
	End Sub
	
	''' <summary>
	''' Down from Ref1Phone goes to txtRef2Name, linking the two Ref groups; Up goes back to
	''' txtRef1Address.
	''' </summary>
	Private Sub txtRef1Phone_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtRef1Phone.KeyDown
		Dim KeyCode As Integer = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Down Then
			' Not permitted to change Key to 0 in WinForm
			txtRef2Name.Focus()
			eventArgs.SuppressKeyPress = True
		ElseIf KeyCode = System.Windows.Forms.Keys.Up Then 
			txtRef1Address.Focus()
			eventArgs.SuppressKeyPress = True
		End If
	End Sub

	Private Sub txtRef1Phone_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRef1Phone.LostFocus
		If txtOrgName.Text <> "" And txtRef1Phone.Text <> sDatain Then
			sSDetails(67) = txtRef1Phone.Text
			Dim rs As WDABase
			rs = New WDABase
			rs.save_staff(lStaffrec, "[OrgRef1Phone]")
			rs.Dispose()
		ElseIf Trim(txtOrgName.Text) = "" Then 
			MsgBox("No name specified")
			txtRef1Phone.Text = ""
		End If
	End Sub
	
	Private Sub txtRef2Name_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRef2Name.GotFocus
		sDatain = txtRef2Name.Text
	End Sub
	
	Private Sub txtRef2Name_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtRef2Name.KeyDown
		Dim KeyCode As Integer = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Down Then
			' Not permitted to change Key to 0 in WinForm
			txtRef2Address.Focus()
			eventArgs.SuppressKeyPress = True
		ElseIf KeyCode = System.Windows.Forms.Keys.Up Then 
			txtRef1Phone.Focus()
			eventArgs.SuppressKeyPress = True
		End If
	End Sub
	
	''' <summary>
	''' The method name differs from the pattern, but the Handles clause binds it, so it still runs
	''' on txtRef2Name.LostFocus.
	''' </summary>
	Private Sub txtaRef2Name_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRef2Name.LostFocus
		If txtOrgName.Text <> "" And txtRef2Name.Text <> sDatain Then
			sSDetails(68) = txtRef2Name.Text
			Dim rs As WDABase
			rs = New WDABase
			rs.save_staff(lStaffrec, "[OrgRef2Name]")
			rs.Dispose()
			
		ElseIf Trim(txtOrgName.Text) = "" Then 
			MsgBox("No name specified")
			txtRef2Name.Text = ""
		End If
	End Sub
	
	Private Sub txtRef2Address_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRef2Address.GotFocus
		sDatain = txtRef2Address.Text
	End Sub
	
	Private Sub txtRef2Address_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRef2Address.LostFocus
		If txtOrgName.Text <> "" And txtRef2Address.Text <> sDatain Then
			sSDetails(69) = txtRef2Address.Text
			Dim rs As WDABase
			rs = New WDABase
			rs.save_staff(lStaffrec, "[OrgRef2Address]")
			rs.Dispose()
		ElseIf Trim(txtOrgName.Text) = "" Then 
			MsgBox("No name specified")
			txtRef2Address.Text = ""
		End If
	End Sub
	
	Private Sub txtRef2Phone_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRef2Phone.GotFocus
		sDatain = txtRef2Phone.Text
	End Sub
	
	''' <summary>
	''' Down from Ref2Phone goes to txtRecommended, the end of this chain.
	''' </summary>
	Private Sub txtRef2Phone_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtRef2Phone.KeyDown
		Dim KeyCode As Integer = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Down Then
			' Not permitted to change Key to 0 in WinForm
			txtRecommended.Focus()
			eventArgs.SuppressKeyPress = True
		ElseIf KeyCode = System.Windows.Forms.Keys.Up Then 
			txtRef2Address.Focus()
			eventArgs.SuppressKeyPress = True
		End If
	End Sub

	Private Sub txtRef2Phone_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRef2Phone.LostFocus
		If txtOrgName.Text <> "" And txtRef2Phone.Text <> sDatain Then
			sSDetails(70) = txtRef2Phone.Text
			Dim rs As WDABase
			rs = New WDABase
			rs.save_staff(lStaffrec, "[OrgRef2Phone]")
			rs.Dispose()
		ElseIf Trim(txtOrgName.Text) = "" Then 
			MsgBox("No name specified")
			txtRef2Phone.Text = ""
		End If
	End Sub
	
	Private Sub txtRecommended_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRecommended.GotFocus
		sDatain = txtRecommended.Text
	End Sub
	
	Private Sub txtRecommended_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtRecommended.KeyDown
		Dim KeyCode As Integer = eventArgs.KeyCode
		' Only Up is intercepted here, stepping back to txtRef2Phone.
		If KeyCode = System.Windows.Forms.Keys.Up Then
			txtRef2Phone.Focus()
			eventArgs.SuppressKeyPress = True
		End If
	End Sub

	''' <summary>
	''' Slot 71 pairs with "[OrgRecommended]".
	''' </summary>
	Private Sub txtRecommended_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRecommended.LostFocus
		If txtOrgName.Text <> "" And txtRecommended.Text <> sDatain Then
			sSDetails(71) = txtRecommended.Text
			Dim rs As WDABase
			rs = New WDABase
			rs.save_staff(lStaffrec, "[OrgRecommended]")
			rs.Dispose()
		ElseIf Trim(txtOrgName.Text) = "" Then 
			MsgBox("No name specified")
			txtRecommended.Text = ""
		End If
	End Sub
	
	Private Sub txtCrit1_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCrit1.GotFocus
		sDatain = txtCrit1.Text
	End Sub
	
	''' <summary>
	''' The Crit boxes have no key navigation in this file and use the same non-empty-name and
	''' changed-text test. txtCrit1 uses slot 76 and "[OrgCritText1]".
	''' </summary>
	Private Sub txtCrit1_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCrit1.LostFocus
		If txtOrgName.Text <> "" And txtCrit1.Text <> sDatain Then
			sSDetails(76) = txtCrit1.Text
			Dim rs As WDABase
			rs = New WDABase
			rs.save_staff(lStaffrec, "[OrgCritText1]")
			rs.Dispose()
		ElseIf Trim(txtOrgName.Text) = "" Then 
			MsgBox("No name specified")
			txtCrit1.Text = ""
		End If
	End Sub
	
	Private Sub txtCrit2_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCrit2.GotFocus
		sDatain = txtCrit2.Text
	End Sub
	
	''' <summary>
	''' Slot 77 pairs with "[OrgCritText2]".
	''' </summary>
	Private Sub txtCrit2_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCrit2.LostFocus
		If txtOrgName.Text <> "" And txtCrit2.Text <> sDatain Then
			sSDetails(77) = txtCrit2.Text
			Dim rs As WDABase
			rs = New WDABase
			rs.save_staff(lStaffrec, "[OrgCritText2]")
			rs.Dispose()
		ElseIf Trim(txtOrgName.Text) = "" Then 
			MsgBox("No name specified")
			txtCrit2.Text = ""
		End If
	End Sub
	
	Private Sub txtCrit4_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCrit4.GotFocus
		sDatain = txtCrit4.Text
	End Sub
	
	''' <summary>
	''' txtCrit4 takes slot 78, the next after txtCrit2, while its column is "[OrgCritText4]". Slot
	''' numbers and column suffixes therefore do not match one to one in this group.
	''' </summary>
	Private Sub txtCrit4_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCrit4.LostFocus
		If txtOrgName.Text <> "" And txtCrit4.Text <> sDatain Then
			sSDetails(78) = txtCrit4.Text
			Dim rs As WDABase
			rs = New WDABase
			rs.save_staff(lStaffrec, "[OrgCritText4]")
			rs.Dispose()
		ElseIf Trim(txtOrgName.Text) = "" Then 
			MsgBox("No name specified")
			txtCrit4.Text = ""
		End If
	End Sub
End Class

' Builds a two-page contracting checklist in a C1PrintDocument by drawing every label, answer box
' and Yes/No box at fixed coordinates, then filling in what the database holds. The event's
' contractor text is read from Events, split into family and first names, and used to find a Staff
' row whose contact fields fill page one. When iFlag is 1, that row's boolean answers print as Y
' or N in the Yes/No boxes and its free-text answers fill the detail boxes. Page two's answers
' come from a second Staff query built from the same name parts. Failed lookups show a message box
' and still produce the blank form, and all rendering happens between StartDoc and EndDoc.
#Region " Imports "
Imports System.Drawing.Printing
Imports C1.C1PrintDocument
#End Region
Partial Module OEPrints
	''' <summary>
	''' cpd is passed ByRef and rebuilt from scratch; lEventrec picks the Events row, sDocument is
	''' printed as the top-right heading, and iFlag = 1 is the only value that prints the stored
	''' answers.
	''' </summary>
	Public Sub print_10Contracting(ByRef cpd As C1PrintDocument, ByVal lEventrec As Long, ByVal sDocument As String, ByVal iFlag As Integer)
		setup_printer(cpd, 0)
		Dim hold_table As DataTable
		Dim iPosition As Integer
		Dim h1Doc, h2Doc, h3Doc, hBodyDoc, h2BodyDoc, hTableDoc As C1.C1PrintDocument.C1DocStyle

		' All fonts are sized in pixels, so text size does not change with the printer's point
		' scaling; the 14-pixel bold and regular pair separates section headings from question
		' text.
		Dim sFamilyName As String = "Arial"
		Dim h1Font As New System.Drawing.Font(sFamilyName, 48, FontStyle.Bold, GraphicsUnit.Pixel)
		Dim h2Font As New System.Drawing.Font(sFamilyName, 32, FontStyle.Bold, GraphicsUnit.Pixel)
		Dim h3Font As New System.Drawing.Font(sFamilyName, 20, FontStyle.Bold, GraphicsUnit.Pixel)
		Dim hBodyFont As New System.Drawing.Font(sFamilyName, 20, FontStyle.Regular, GraphicsUnit.Pixel)
		Dim h2BodyFont As New System.Drawing.Font(sFamilyName, 14, FontStyle.Regular, GraphicsUnit.Pixel)
		Dim hTableFont As New System.Drawing.Font(sFamilyName, 14, FontStyle.Bold, GraphicsUnit.Pixel)

		' Each C1DocStyle is tied to cpd, so these styles must be created again for every
		' document; h1Doc is also the style used to draw every box outline.
		h1Doc = New C1.C1PrintDocument.C1DocStyle(cpd)
		h1Doc.Font = h1Font
		h2Doc = New C1.C1PrintDocument.C1DocStyle(cpd)
		h2Doc.Font = h2Font
		h3Doc = New C1.C1PrintDocument.C1DocStyle(cpd)
		h3Doc.Font = h3Font
		hBodyDoc = New C1.C1PrintDocument.C1DocStyle(cpd)
		hBodyDoc.Font = hBodyFont
		h2BodyDoc = New C1.C1PrintDocument.C1DocStyle(cpd)
		h2BodyDoc.Font = h2BodyFont
		hTableDoc = New C1.C1PrintDocument.C1DocStyle(cpd)
		hTableDoc.Font = hTableFont

		' Any exception from KillDoc is ignored, so a document with nothing in progress still gets
		' through to StartDoc, and a reused cpd drops its earlier pages first.
		Try : cpd.KillDoc() : Catch ex As Exception : End Try
		cpd.StartDoc()

		'Cover sheet
		cpd.RenderDirectText(640, 1, sDocument, 1000, 1000, h1Doc)
		' sSitename comes from outside this method and must already be set before printing.
		cpd.RenderDirectText(200, 1, sSitename, 600, 300, h2Doc)
		cpd.RenderDirectText(200, 40, "Contracting Checklist", 600, 300, h2Doc)

		cpd.RenderDirectText(1, 130, "The following checklist is sent to you as an outside provider to assess the level of safety management", 800, 300, h2BodyDoc)
		cpd.RenderDirectText(1, 150, "expertise provided by your organisation.", 600, 300, h2BodyDoc)

		' Each label's y value lines up with the box beside it: the label at y 190 sits in the box
		' spanning y 185 to 215, and filled values are later drawn at x 210, ten units inside the
		' box's left edge at 200.
		cpd.RenderDirectText(1, 190, "Name of Organisation", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(1, 220, "Contact person", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(1, 250, "Address", 600, 1000, h2BodyDoc)
		cpd.RenderDirectText(1, 280, "Phone and Fax", 600, 1000, h2BodyDoc)
		cpd.RenderDirectText(1, 310, "Email", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(1, 340, "Length of time as contractor", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(1, 380, "Date", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(1, 420, "Please return this form by", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(430, 420, "to", 600, 300, h2BodyDoc)

		' RenderDirectRectangle takes two corners, so (200, 185, 650, 215) is a 450 by 30 box; the
		' last two boxes split the return row into a date half and a recipient half either side of
		' the "to" label at x 430.
		cpd.RenderDirectRectangle(200, 185, 650, 215, h1Doc)
		cpd.RenderDirectRectangle(200, 215, 650, 245, h1Doc)
		cpd.RenderDirectRectangle(200, 245, 650, 275, h1Doc)
		cpd.RenderDirectRectangle(200, 275, 650, 305, h1Doc)
		cpd.RenderDirectRectangle(200, 305, 650, 335, h1Doc)
		cpd.RenderDirectRectangle(200, 335, 650, 365, h1Doc)
		cpd.RenderDirectRectangle(200, 375, 650, 405, h1Doc)
		cpd.RenderDirectRectangle(200, 415, 400, 445, h1Doc)
		cpd.RenderDirectRectangle(450, 415, 650, 445, h1Doc)

		' The Yes and No headings at x 590 and 630 sit over the two 30-unit check boxes drawn at x
		' 580 to 610 and 620 to 650 for every question below.
		cpd.RenderDirectText(1, 460, "Please complete the following", 600, 300, hTableDoc)
		cpd.RenderDirectText(590, 460, "Yes", 600, 300, hTableDoc)
		cpd.RenderDirectText(630, 460, "No", 600, 300, hTableDoc)

		cpd.RenderDirectText(30, 490, "Do you have selection standards for your staff?", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(30, 510, "If so please provide details", 600, 300, h2BodyDoc)
		cpd.RenderDirectRectangle(580, 480, 610, 510, h1Doc)
		cpd.RenderDirectRectangle(620, 480, 650, 510, h1Doc)
		' The large box from y 540 to 630 receives the free-text details answer, which is rendered
		' at (35, 545) in a 500 by 80 area so it stays inside the box.
		cpd.RenderDirectRectangle(30, 540, 540, 630, h1Doc)

		cpd.RenderDirectText(30, 650, "Do you have training standards for your staff", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(30, 670, "If so please provide details", 600, 300, h2BodyDoc)
		cpd.RenderDirectRectangle(580, 640, 610, 670, h1Doc)
		cpd.RenderDirectRectangle(620, 640, 650, 670, h1Doc)
		cpd.RenderDirectRectangle(30, 700, 540, 790, h1Doc)

		cpd.RenderDirectText(30, 820, "Do these standards comply with nationally accepted best practice standard?", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(30, 860, "Does your organisation regularly monitor compliance with these standards?", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(30, 900, "If so how does it do this?", 600, 300, h2BodyDoc)
		cpd.RenderDirectRectangle(580, 810, 610, 840, h1Doc)
		cpd.RenderDirectRectangle(620, 810, 650, 840, h1Doc)
		cpd.RenderDirectRectangle(580, 850, 610, 880, h1Doc)
		cpd.RenderDirectRectangle(620, 850, 650, 880, h1Doc)
		cpd.RenderDirectRectangle(30, 930, 540, 1020, h1Doc)

		'fill in the blanks
		Dim sFullName As String = ""
		Dim sStaffFamilyName As String = ""
		Dim sStaffFirstName As String = ""
		Dim sOrg As String

		Dim hdba As WDABase

		' WDABase is used as open connection, set SQL, initialise command and adapter, then fill;
		' each query repeats that order on a fresh instance and disposes it afterwards.
		hdba = New WDABase
		hdba.OpenConnection()
		' Only the first row's Contractor1 value is used; if the event ID matches nothing,
		' sFullName stays empty and the rest of page one is left blank.
		hdba.SQL = "Select [Contractor1] from [Events] where [ID] = " & lEventrec
		hdba.InitialiseCommand()
		hdba.InitialiseDataAdapter()
		hold_table = New DataTable

		hdba.FillDataTable(hold_table)
		If hold_table.Rows.Count > 0 Then
			sFullName = "" & hold_table.Rows(0).Item(0)
			' The raw contractor text is printed in the organisation box at once, so it appears
			' even when the later Staff lookup fails.
			cpd.RenderDirectText(210, 190, "" & hold_table.Rows(0).Item(0), 800, 300, hBodyDoc)
		End If
		hold_table.Dispose()
		hdba.Dispose()

		If sFullName <> "" Then
			' A comma marks "Family, First" form: for "Smith, John (ABC)" the comma is at position
			' 6, sLeft gets 5 and sRight gets 17 - 6 = 11 characters, giving "Smith" and "John
			' (ABC)" after Trim, and the "(" at position 6 then cuts the first name to "John".
			iPosition = InStr(sFullName, ",")
			If iPosition > 0 Then
				sStaffFamilyName = Trim(sLeft(sFullName, iPosition - 1))
				sStaffFirstName = Trim(sRight(sFullName, (Len(sFullName) - iPosition)))
				iPosition = InStr(sStaffFirstName, "(")
				If iPosition > 0 Then
					sStaffFirstName = Trim(sLeft(sStaffFirstName, iPosition - 1))
				End If
			End If

			hdba = New WDABase
			hdba.OpenConnection()
			' With no comma, sStaffFamilyName stays empty and the whole contractor text is matched
			' against the family name column alone.
			If sStaffFamilyName <> "" Then
				hdba.SQL = "Select * from [Staff] where [Family name] = '" & _
						twinapostrophes(sStaffFamilyName) & "' and [First names] = '" & _
						twinapostrophes(sStaffFirstName) & "'"
			Else
				hdba.SQL = "Select * from [Staff] where [Family name] = '" & _
						twinapostrophes(sFullName) & "'"
			End If
			sOrg = ""
			hdba.InitialiseCommand()
			hdba.InitialiseDataAdapter()
			hold_table = New DataTable

			hdba.FillDataTable(hold_table)
			If hold_table.Rows.Count > 0 Then
				' Only rows whose column 3 is exactly "Contractor" or "Organisation" fill the
				' form; any other value, or no row, leads to the same message and a blank form.
				If "" & hold_table.Rows(0).Item(3) = "Contractor" Or "" & hold_table.Rows(0).Item(3) = "Organisation" Then
					cpd.RenderDirectText(210, 190, sFullName, 800, 300, hBodyDoc)
					' Column 63 goes into the Contact person box at y 220, and columns 8 to 11 are
					' joined into the address line, each later part added with ", " only when it
					' is non-empty.
					cpd.RenderDirectText(210, 220, "" & hold_table.Rows(0).Item(63), 800, 300, hBodyDoc)
					sOrg = "" & hold_table.Rows(0).Item(8).ToString
					If "" & hold_table.Rows(0).Item(9).ToString <> "" Then
						sOrg = sOrg & ", " & hold_table.Rows(0).Item(9).ToString
					End If
					If "" & hold_table.Rows(0).Item(10).ToString <> "" Then
						sOrg = sOrg & ", " & hold_table.Rows(0).Item(10).ToString
					End If
					If "" & hold_table.Rows(0).Item(11).ToString <> "" Then
						sOrg = sOrg & ", " & hold_table.Rows(0).Item(11).ToString
					End If
					cpd.RenderDirectText(210, 250, sOrg, 800, 300, hBodyDoc)
					' "Ph: " is always written, and the fax part is added only when column 64 has
					' text, e.g. "Ph: 123, Fx: 456" or just "Ph: 123".
					sOrg = "Ph: " & hold_table.Rows(0).Item(12).ToString
					If "" & hold_table.Rows(0).Item(64).ToString <> "" Then
						sOrg = sOrg & ", Fx: " & hold_table.Rows(0).Item(64).ToString
					End If
					cpd.RenderDirectText(210, 280, sOrg, 800, 300, hBodyDoc)
					cpd.RenderDirectText(210, 310, "" & hold_table.Rows(0).Item(15), 800, 300, hBodyDoc)
					' The Date box gets today's date in day/month/year order, not a value from the
					' database.
					cpd.RenderDirectText(210, 380, Format(Today, "dd/MM/yyyy"), 800, 300, hBodyDoc)

					' Only iFlag = 1 prints the stored answers; any other value leaves the Yes/No
					' and detail boxes empty for the contractor to fill in.
					If iFlag = 1 Then
						' The mark is drawn five units inside its box, e.g. (585, 485) in the Yes
						' box spanning 580 to 610 and 480 to 510; any value whose text is not
						' "True", including an empty field, prints N in the No box.
						If "" & hold_table.Rows(0).Item(72).ToString = "True" Then
							cpd.RenderDirectText(585, 485, "Y", 80, 30, hBodyDoc)
						Else
							cpd.RenderDirectText(625, 485, "N", 80, 30, hBodyDoc)
						End If
						If "" & hold_table.Rows(0).Item(73).ToString = "True" Then
							cpd.RenderDirectText(585, 645, "Y", 80, 30, hBodyDoc)
						Else
							cpd.RenderDirectText(625, 645, "N", 80, 30, hBodyDoc)
						End If
						If "" & hold_table.Rows(0).Item(74).ToString = "True" Then
							cpd.RenderDirectText(585, 815, "Y", 80, 30, hBodyDoc)
						Else
							cpd.RenderDirectText(625, 815, "N", 80, 30, hBodyDoc)
						End If
						If "" & hold_table.Rows(0).Item(75).ToString = "True" Then
							cpd.RenderDirectText(585, 855, "Y", 80, 30, hBodyDoc)
						Else
							cpd.RenderDirectText(625, 855, "N", 80, 30, hBodyDoc)
						End If
						' Columns 76 to 78 fill the three detail boxes in page order, each limited
						' to a 500 by 80 area inside its 510 by 90 box.
						cpd.RenderDirectText(35, 545, "" & hold_table.Rows(0).Item(76), 500, 80, hBodyDoc)
						cpd.RenderDirectText(35, 705, "" & hold_table.Rows(0).Item(77), 500, 80, hBodyDoc)
						cpd.RenderDirectText(35, 935, "" & hold_table.Rows(0).Item(78), 500, 80, hBodyDoc)
					End If

				Else
					' The message reports the failure but does not stop the method, so the blank
					' form is still produced and printed.
					MsgBox("The contractor for this event cannot be found in the staff area of the database" & vbCr & _
					"The document will have nothing filled in")
				End If
			Else
				MsgBox("The contractor for this event cannot be found in the staff area of the database" & vbCr & _
				"The document will have nothing filled in")
			End If

			' Both objects are disposed inside this branch because they were only created when a
			' contractor name was found.
			hold_table.Dispose()
			hdba.Dispose()
		Else
			MsgBox("This event does not have a contractor or organisation specified" & vbCr & _
			"The document will have nothing filled in")
		End If

		'Page 2
		cpd.NewPage()

		' NewPage starts a fresh page, so page two's coordinates begin again from the top; y 10
		' and 30 hold a question that runs over two lines.
		cpd.RenderDirectText(30, 10, "Does your organisation have safety policies and guidelines", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(30, 30, "for each activity, including vehicle use?", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(30, 60, "Are these policies and guidelines documented", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(30, 90, "May our staff sight these safety guidelines?", 600, 300, h2BodyDoc)

		cpd.RenderDirectText(30, 135, "Your organisation's safety performance", 600, 300, hTableDoc)
		cpd.RenderDirectText(590, 135, "Yes", 600, 300, hTableDoc)
		cpd.RenderDirectText(630, 135, "No", 600, 300, hTableDoc)

		cpd.RenderDirectText(30, 175, "Are records kept of incidents and accidents?", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(30, 215, "Are logs kept of equipment use (for example : ropes)?", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(30, 245, "Is there a safety management plan for each activity", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(30, 265, "(for example : RAMS or SAP)?", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(30, 310, "Safety management plans (including emergency procedures) for all", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(30, 330, "Activities this school will be involved in are attached.", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(30, 370, "Can you supply a list of instructors who will be used for our event,", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(30, 390, "with their CVs and logbooks?", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(30, 430, "Can you confirm that, if personnel are changed for any reason, people of equal", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(30, 450, "professional capability only will be used?", 600, 300, h2BodyDoc)

		' Each Yes/No pair is placed beside its question, e.g. y 15 to 45 for the two-line
		' question starting at y 10, and the later marks at y 20 sit five units inside these
		' boxes.
		cpd.RenderDirectRectangle(580, 15, 610, 45, h1Doc)
		cpd.RenderDirectRectangle(620, 15, 650, 45, h1Doc)
		cpd.RenderDirectRectangle(580, 57, 610, 87, h1Doc)
		cpd.RenderDirectRectangle(620, 57, 650, 87, h1Doc)
		cpd.RenderDirectRectangle(580, 90, 610, 120, h1Doc)
		cpd.RenderDirectRectangle(620, 90, 650, 120, h1Doc)

		cpd.RenderDirectRectangle(580, 170, 610, 200, h1Doc)
		cpd.RenderDirectRectangle(620, 170, 650, 200, h1Doc)
		cpd.RenderDirectRectangle(580, 210, 610, 240, h1Doc)
		cpd.RenderDirectRectangle(620, 210, 650, 240, h1Doc)
		cpd.RenderDirectRectangle(580, 250, 610, 280, h1Doc)
		cpd.RenderDirectRectangle(620, 250, 650, 280, h1Doc)

		cpd.RenderDirectRectangle(580, 315, 610, 345, h1Doc)
		cpd.RenderDirectRectangle(620, 315, 650, 345, h1Doc)
		cpd.RenderDirectRectangle(580, 375, 610, 405, h1Doc)
		cpd.RenderDirectRectangle(620, 375, 650, 405, h1Doc)
		cpd.RenderDirectRectangle(580, 435, 610, 465, h1Doc)
		cpd.RenderDirectRectangle(620, 435, 650, 465, h1Doc)


		' The outer rectangle from y 490 to 840 frames the whole referees section, with the name,
		' contact and phone/email boxes for each referee drawn inside it.
		cpd.RenderDirectRectangle(1, 490, 690, 840, h1Doc)
		cpd.RenderDirectText(20, 500, "Referees:", 600, 300, hTableDoc)
		cpd.RenderDirectText(20, 520, "Please supply the names and contact details of two supporting referees", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(20, 540, "that your organisation has supplied services for in the past.", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(20, 570, "Referee one", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(20, 600, "Name", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(20, 635, "Contact details", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(20, 670, "Phone", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(310, 670, "Email", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(20, 710, "Referee two", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(20, 740, "Name", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(20, 775, "Contact details", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(20, 810, "Phone", 600, 300, h2BodyDoc)
		cpd.RenderDirectText(310, 810, "Email", 600, 300, h2BodyDoc)

		' The phone boxes end at x 350 and the email boxes start at x 300, so each pair of boxes
		' overlaps by 50 units on the same row.
		cpd.RenderDirectRectangle(180, 590, 660, 620, h1Doc)
		cpd.RenderDirectRectangle(180, 625, 660, 655, h1Doc)
		cpd.RenderDirectRectangle(180, 660, 350, 690, h1Doc)
		cpd.RenderDirectRectangle(300, 660, 660, 690, h1Doc)
		cpd.RenderDirectRectangle(180, 730, 660, 760, h1Doc)
		cpd.RenderDirectRectangle(180, 765, 660, 795, h1Doc)
		cpd.RenderDirectRectangle(180, 800, 350, 830, h1Doc)
		cpd.RenderDirectRectangle(300, 800, 660, 830, h1Doc)

		cpd.RenderDirectText(20, 860, "The information supplied above is correct.", 600, 620, h2BodyDoc)
		cpd.RenderDirectText(20, 910, "Signed", 600, 650, h2BodyDoc)
		cpd.RenderDirectText(400, 910, "Position", 600, 680, h2BodyDoc)
		cpd.RenderDirectText(20, 950, "Name", 600, 680, h2BodyDoc)
		cpd.RenderDirectText(400, 950, "Date", 600, 300, h2BodyDoc)
		' The signature and name boxes share the edge at y 940, as do the position and date boxes
		' on the right.
		cpd.RenderDirectRectangle(100, 900, 360, 940, h1Doc)
		cpd.RenderDirectRectangle(100, 940, 360, 980, h1Doc)
		cpd.RenderDirectRectangle(500, 900, 660, 940, h1Doc)
		cpd.RenderDirectRectangle(500, 940, 660, 980, h1Doc)

		' This second query reuses the name parts found for page one; when the event had no
		' contractor, sFullName is still empty, so the query looks for an empty family name.
		If iFlag = 1 Then
			hdba = New WDABase
			hdba.OpenConnection()
			If sStaffFamilyName <> "" Then
				hdba.SQL = "Select * from [Staff] where [Family name] = '" & _
						twinapostrophes(sStaffFamilyName) & "' and [First names] = '" & _
						twinapostrophes(sStaffFirstName) & "'"
			Else
				hdba.SQL = "Select * from [Staff] where [Family name] = '" & _
						twinapostrophes(sFullName) & "'"
			End If
			sOrg = ""
			hdba.InitialiseCommand()
			hdba.InitialiseDataAdapter()
			hold_table = New DataTable

			hdba.FillDataTable(hold_table)
			' The same row and type tests as page one decide whether page two's answers are
			' printed, and a failure shows the same message.
			If hold_table.Rows.Count > 0 Then
				If "" & hold_table.Rows(0).Item(3) = "Contractor" Or "" & hold_table.Rows(0).Item(3) = "Organisation" Then
					' Page two's nine answers, columns 79 to 87 (OrgQuals1 to 3, OrgSafety1 to 5 and
					' OrgFirstAid), mark its questions top to bottom, as on page one.
					If "" & hold_table.Rows(0).Item(79).ToString = "True" Then
						' Each mark follows page one's rule: text "True" prints Y at x 585,
						' anything else prints N at x 625, at a y five units inside the question's
						' box.
						cpd.RenderDirectText(585, 20, "Y", 80, 30, hBodyDoc)
					Else
						cpd.RenderDirectText(625, 20, "N", 80, 30, hBodyDoc)
					End If
					If "" & hold_table.Rows(0).Item(80).ToString = "True" Then
						cpd.RenderDirectText(585, 62, "Y", 80, 30, hBodyDoc)
					Else
						cpd.RenderDirectText(625, 62, "N", 80, 30, hBodyDoc)
					End If
					If "" & hold_table.Rows(0).Item(81).ToString = "True" Then
						cpd.RenderDirectText(585, 95, "Y", 80, 30, hBodyDoc)
					Else
						cpd.RenderDirectText(625, 95, "N", 80, 30, hBodyDoc)
					End If
					If "" & hold_table.Rows(0).Item(82).ToString = "True" Then
						cpd.RenderDirectText(585, 175, "Y", 80, 30, hBodyDoc)
					Else
						cpd.RenderDirectText(625, 175, "N", 80, 30, hBodyDoc)
					End If
					If "" & hold_table.Rows(0).Item(83).ToString = "True" Then
						cpd.RenderDirectText(585, 215, "Y", 80, 30, hBodyDoc)
					Else
						cpd.RenderDirectText(625, 215, "N", 80, 30, hBodyDoc)
					End If
					If "" & hold_table.Rows(0).Item(84).ToString = "True" Then
						cpd.RenderDirectText(585, 255, "Y", 80, 30, hBodyDoc)
					Else
						cpd.RenderDirectText(625, 255, "N", 80, 30, hBodyDoc)
					End If
					If "" & hold_table.Rows(0).Item(85).ToString = "True" Then
						cpd.RenderDirectText(585, 320, "Y", 80, 30, hBodyDoc)
					Else
						cpd.RenderDirectText(625, 320, "N", 80, 30, hBodyDoc)
					End If
					If "" & hold_table.Rows(0).Item(86).ToString = "True" Then
						cpd.RenderDirectText(585, 380, "Y", 80, 30, hBodyDoc)
					Else
						cpd.RenderDirectText(625, 380, "N", 80, 30, hBodyDoc)
					End If
					If "" & hold_table.Rows(0).Item(87).ToString = "True" Then
						cpd.RenderDirectText(585, 440, "Y", 80, 30, hBodyDoc)
					Else
						cpd.RenderDirectText(625, 440, "N", 80, 30, hBodyDoc)
					End If

					cpd.RenderDirectText(210, 190, sFullName, 800, 300, hBodyDoc)
					cpd.RenderDirectText(210, 220, "" & hold_table.Rows(0).Item(63), 800, 300, hBodyDoc)
					sOrg = "" & hold_table.Rows(0).Item(8).ToString
					If "" & hold_table.Rows(0).Item(9).ToString <> "" Then
						sOrg = sOrg & ", " & hold_table.Rows(0).Item(9).ToString
					End If
					If "" & hold_table.Rows(0).Item(10).ToString <> "" Then
						sOrg = sOrg & ", " & hold_table.Rows(0).Item(10).ToString
					End If
					If "" & hold_table.Rows(0).Item(11).ToString <> "" Then
						sOrg = sOrg & ", " & hold_table.Rows(0).Item(11).ToString
					End If
					cpd.RenderDirectText(210, 250, sOrg, 800, 300, hBodyDoc)
					sOrg = "Ph: " & hold_table.Rows(0).Item(12).ToString
					If "" & hold_table.Rows(0).Item(64).ToString <> "" Then
						sOrg = sOrg & ", Fx: " & hold_table.Rows(0).Item(64).ToString
					End If
					cpd.RenderDirectText(210, 280, sOrg, 800, 300, hBodyDoc)
					cpd.RenderDirectText(210, 310, "" & hold_table.Rows(0).Item(15), 800, 300, hBodyDoc)
					cpd.RenderDirectText(210, 380, Format(Today, "dd/MM/yyyy"), 800, 300, hBodyDoc)

					If iFlag = 1 Then
						If "" & hold_table.Rows(0).Item(72).ToString = "True" Then
							cpd.RenderDirectText(585, 485, "Y", 80, 30, hBodyDoc)
						Else
							cpd.RenderDirectText(625, 485, "N", 80, 30, hBodyDoc)
						End If
						If "" & hold_table.Rows(0).Item(73).ToString = "True" Then
							cpd.RenderDirectText(585, 645, "Y", 80, 30, hBodyDoc)
						Else
							cpd.RenderDirectText(625, 645, "N", 80, 30, hBodyDoc)
						End If
						If "" & hold_table.Rows(0).Item(74).ToString = "True" Then
							cpd.RenderDirectText(585, 815, "Y", 80, 30, hBodyDoc)
						Else
							cpd.RenderDirectText(625, 815, "N", 80, 30, hBodyDoc)
						End If
						If "" & hold_table.Rows(0).Item(75).ToString = "True" Then
							cpd.RenderDirectText(585, 855, "Y", 80, 30, hBodyDoc)
						Else
							cpd.RenderDirectText(625, 855, "N", 80, 30, hBodyDoc)
						End If
						cpd.RenderDirectText(35, 545, "" & hold_table.Rows(0).Item(76), 500, 80, hBodyDoc)
						cpd.RenderDirectText(35, 705, "" & hold_table.Rows(0).Item(77), 500, 80, hBodyDoc)
						cpd.RenderDirectText(35, 935, "" & hold_table.Rows(0).Item(78), 500, 80, hBodyDoc)
					End If

				Else
					MsgBox("The contractor for this event cannot be found in the staff area of the database" & vbCr & _
					"The document will have nothing filled in")
				End If
			Else
				MsgBox("The contractor for this event cannot be found in the staff area of the database" & vbCr & _
				"The document will have nothing filled in")
			End If

			' These objects exist only when iFlag is 1, so they are disposed inside that branch.
			hold_table.Dispose()
			hdba.Dispose()
		End If

		' EndDoc closes the document begun by StartDoc, after which the pages are ready for
		' preview or printing.
		cpd.EndDoc()
	End Sub
End Module

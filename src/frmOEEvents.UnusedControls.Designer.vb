Partial Class frmOEEvents
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOEEvents))
        Me.TextBox1.Size = New System.Drawing.Size(338, 126)
        Me.TextBox1.TabIndex = 50
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(263, 454)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(60, 26)
        Me.Label23.TabIndex = 49
        Me.Label23.Text = "Programme" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Details"
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(17, 74)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(74, 52)
        Me.Label28.TabIndex = 48
        Me.Label28.Text = "Type of Event" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click all" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "that" & _
            " apply"
        Me.Grid1.CheckedImage = CType(resources.GetObject("Grid1.CheckedImage"), System.Drawing.Bitmap)
        Me.Grid1.Location = New System.Drawing.Point(116, 73)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ScrollBars = FlexCell.ScrollBarsEnum.None
        Me.Grid1.Size = New System.Drawing.Size(124, 184)
        Me.Grid1.TabIndex = 47
        Me.Grid1.UncheckedImage = CType(resources.GetObject("Grid1.UncheckedImage"), System.Drawing.Bitmap)
        Me.Grid2.CheckedImage = CType(resources.GetObject("Grid2.CheckedImage"), System.Drawing.Bitmap)
        Me.Grid2.Location = New System.Drawing.Point(116, 393)
        Me.Grid2.Name = "Grid2"
        Me.Grid2.ScrollBars = FlexCell.ScrollBarsEnum.None
        Me.Grid2.Size = New System.Drawing.Size(124, 184)
        Me.Grid2.TabIndex = 46
        Me.Grid2.UncheckedImage = CType(resources.GetObject("Grid2.UncheckedImage"), System.Drawing.Bitmap)
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(17, 393)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(63, 52)
        Me.Label29.TabIndex = 45
        Me.Label29.Text = "Time Period" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click all" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "that a" & _
            "pply"
        Me.TextBox2.Location = New System.Drawing.Point(482, 341)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(46, 20)
        Me.TextBox2.TabIndex = 44
        Me.TextBox3.Location = New System.Drawing.Point(482, 318)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(46, 20)
        Me.TextBox3.TabIndex = 43
        Me.TextBox4.Location = New System.Drawing.Point(482, 295)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(46, 20)
        Me.TextBox4.TabIndex = 42
        Me.TextBox5.Location = New System.Drawing.Point(482, 272)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(46, 20)
        Me.TextBox5.TabIndex = 41
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(259, 344)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(181, 13)
        Me.Label30.TabIndex = 40
        Me.Label30.Text = "Leader/Participant ration   1 Leader :"
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(259, 321)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(174, 13)
        Me.Label31.TabIndex = 39
        Me.Label31.Text = "Adult/Student ratio            1 Adult : "
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(259, 298)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(72, 13)
        Me.Label32.TabIndex = 37
        Me.Label32.Text = "Maximum girls"
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(259, 275)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(76, 13)
        Me.Label33.TabIndex = 36
        Me.Label33.Text = "Maximum boys"
        Me.TextBox6.Location = New System.Drawing.Point(372, 249)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(157, 20)
        Me.TextBox6.TabIndex = 35
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox1.Location = New System.Drawing.Point(554, 73)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(168, 17)
        Me.CheckBox1.TabIndex = 34
        Me.CheckBox1.Text = "Previsit to site required            "
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2.Location = New System.Drawing.Point(552, 48)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(170, 17)
        Me.CheckBox2.TabIndex = 33
        Me.CheckBox2.Text = "SOLVELIX Coordinator informed     "
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox3.Location = New System.Drawing.Point(553, 24)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(169, 17)
        Me.CheckBox3.TabIndex = 32
        Me.CheckBox3.Text = "Event added to Event Planner"
        Me.CheckBox3.UseVisualStyleBackColor = True
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(263, 402)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(72, 26)
        Me.Label34.TabIndex = 29
        Me.Label34.Text = "Financial " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Arrangements"
        Me.TextBox7.Location = New System.Drawing.Point(372, 399)
        Me.TextBox7.Multiline = True
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox7.Size = New System.Drawing.Size(338, 46)
        Me.TextBox7.TabIndex = 26
        Me.TextBox8.Location = New System.Drawing.Point(83, 367)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(157, 20)
        Me.TextBox8.TabIndex = 25
        Me.TextBox9.Location = New System.Drawing.Point(83, 314)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(157, 20)
        Me.TextBox9.TabIndex = 24
        Me.TextBox10.Location = New System.Drawing.Point(83, 262)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(157, 20)
        Me.TextBox10.TabIndex = 23
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(17, 370)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(52, 13)
        Me.Label35.TabIndex = 22
        Me.Label35.Text = "End Time"
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(17, 317)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(55, 13)
        Me.Label36.TabIndex = 21
        Me.Label36.Text = "Start Time"
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(17, 267)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(31, 13)
        Me.Label37.TabIndex = 20
        Me.Label37.Text = "Term"
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(372, 22)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(174, 21)
        Me.ComboBox1.TabIndex = 18
        Me.Button2.Location = New System.Drawing.Point(577, 364)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(133, 25)
        Me.Button2.TabIndex = 17
        Me.Button2.Text = "Delete this event"
        Me.Button2.UseVisualStyleBackColor = True
        Me.TextBox11.Location = New System.Drawing.Point(371, 50)
        Me.TextBox11.Multiline = True
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox11.Size = New System.Drawing.Size(157, 163)
        Me.TextBox11.TabIndex = 8
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(371, 50)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(175, 21)
        Me.ComboBox2.TabIndex = 16
        Me.ComboBox2.TabStop = False
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(83, 46)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(157, 21)
        Me.ComboBox3.TabIndex = 2
        Me.TextBox12.Location = New System.Drawing.Point(372, 367)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(156, 20)
        Me.TextBox12.TabIndex = 7
        Me.TextBox13.Location = New System.Drawing.Point(83, 341)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(157, 20)
        Me.TextBox13.TabIndex = 5
        Me.TextBox14.Location = New System.Drawing.Point(83, 288)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(157, 20)
        Me.TextBox14.TabIndex = 4
        Me.TextBox15.Location = New System.Drawing.Point(83, 22)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(157, 20)
        Me.TextBox15.TabIndex = 1
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(259, 53)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(64, 13)
        Me.Label38.TabIndex = 7
        Me.Label38.Text = "Other adults"
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(259, 370)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(111, 13)
        Me.Label39.TabIndex = 6
        Me.Label39.Text = "Student default cost $"
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(17, 344)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(52, 13)
        Me.Label40.TabIndex = 4
        Me.Label40.Text = "End Date"
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(17, 291)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(55, 13)
        Me.Label41.TabIndex = 3
        Me.Label41.Text = "Start Date"
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(259, 25)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(95, 13)
        Me.Label42.TabIndex = 2
        Me.Label42.Text = "Teacher in Charge"
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(17, 50)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(49, 13)
        Me.Label43.TabIndex = 1
        Me.Label43.Text = "Category"
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(17, 25)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(27, 13)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "Title"
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(259, 226)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(48, 13)
        Me.Label77.TabIndex = 53
        Me.Label77.Text = "Location"
        Me.TextBox16.Location = New System.Drawing.Point(372, 223)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(157, 20)
        Me.TextBox16.TabIndex = 9
        Me.Button5.Location = New System.Drawing.Point(577, 332)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(133, 25)
        Me.Button5.TabIndex = 51
        Me.Button5.Text = "Add a new event"
        Me.Button5.UseVisualStyleBackColor = True
        Me.TextBox17.Location = New System.Drawing.Point(372, 451)
        Me.TextBox17.Multiline = True
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox17.Size = New System.Drawing.Size(338, 126)
        Me.TextBox17.TabIndex = 17
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(263, 454)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(60, 26)
        Me.Label78.TabIndex = 49
        Me.Label78.Text = "Programme" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Details"
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(17, 74)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(74, 52)
        Me.Label79.TabIndex = 48
        Me.Label79.Text = "Type of Event" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click all" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "that" & _
            " apply"
        Me.Grid3.CheckedImage = CType(resources.GetObject("Grid3.CheckedImage"), System.Drawing.Bitmap)
        Me.Grid3.Location = New System.Drawing.Point(116, 73)
        Me.Grid3.Name = "Grid3"
        Me.Grid3.ScrollBars = FlexCell.ScrollBarsEnum.None
        Me.Grid3.Size = New System.Drawing.Size(124, 184)
        Me.Grid3.TabIndex = 47
        Me.Grid3.UncheckedImage = CType(resources.GetObject("Grid3.UncheckedImage"), System.Drawing.Bitmap)
        Me.Grid4.CheckedImage = CType(resources.GetObject("Grid4.CheckedImage"), System.Drawing.Bitmap)
        Me.Grid4.Location = New System.Drawing.Point(116, 393)
        Me.Grid4.Name = "Grid4"
        Me.Grid4.ScrollBars = FlexCell.ScrollBarsEnum.None
        Me.Grid4.Size = New System.Drawing.Size(124, 184)
        Me.Grid4.TabIndex = 46
        Me.Grid4.UncheckedImage = CType(resources.GetObject("Grid4.UncheckedImage"), System.Drawing.Bitmap)
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(17, 393)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(63, 52)
        Me.Label80.TabIndex = 45
        Me.Label80.Text = "Time Period" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click all" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "that a" & _
            "pply"
        Me.TextBox18.Location = New System.Drawing.Point(482, 341)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(46, 20)
        Me.TextBox18.TabIndex = 14
        Me.TextBox19.Location = New System.Drawing.Point(482, 318)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(46, 20)
        Me.TextBox19.TabIndex = 13
        Me.TextBox20.Location = New System.Drawing.Point(482, 295)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(46, 20)
        Me.TextBox20.TabIndex = 12
        Me.TextBox21.Location = New System.Drawing.Point(482, 272)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(46, 20)
        Me.TextBox21.TabIndex = 11
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(259, 344)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(181, 13)
        Me.Label81.TabIndex = 40
        Me.Label81.Text = "Leader/Participant ration   1 Leader :"
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(259, 321)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(174, 13)
        Me.Label82.TabIndex = 39
        Me.Label82.Text = "Adult/Student ratio            1 Adult : "
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(259, 252)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(56, 13)
        Me.Label83.TabIndex = 38
        Me.Label83.Text = "Age range"
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(259, 298)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(72, 13)
        Me.Label84.TabIndex = 37
        Me.Label84.Text = "Maximum girls"
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(259, 275)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(76, 13)
        Me.Label85.TabIndex = 36
        Me.Label85.Text = "Maximum boys"
        Me.TextBox22.Location = New System.Drawing.Point(372, 249)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(157, 20)
        Me.TextBox22.TabIndex = 10
        Me.CheckBox52.AutoSize = True
        Me.CheckBox52.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox52.Location = New System.Drawing.Point(554, 73)
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.Size = New System.Drawing.Size(168, 17)
        Me.CheckBox52.TabIndex = 34
        Me.CheckBox52.Text = "Previsit to site required            "
        Me.CheckBox52.UseVisualStyleBackColor = True
        Me.CheckBox53.AutoSize = True
        Me.CheckBox53.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox53.Location = New System.Drawing.Point(552, 48)
        Me.CheckBox53.Name = "CheckBox53"
        Me.CheckBox53.Size = New System.Drawing.Size(170, 17)
        Me.CheckBox53.TabIndex = 33
        Me.CheckBox53.Text = "SOLVELIX Coordinator informed     "
        Me.CheckBox53.UseVisualStyleBackColor = True
        Me.CheckBox54.AutoSize = True
        Me.CheckBox54.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox54.Location = New System.Drawing.Point(553, 24)
        Me.CheckBox54.Name = "CheckBox54"
        Me.CheckBox54.Size = New System.Drawing.Size(169, 17)
        Me.CheckBox54.TabIndex = 32
        Me.CheckBox54.Text = "Event added to Event Planner"
        Me.CheckBox54.UseVisualStyleBackColor = True
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(263, 402)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(72, 26)
        Me.Label86.TabIndex = 29
        Me.Label86.Text = "Financial " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Arrangements"
        Me.TextBox23.Location = New System.Drawing.Point(372, 399)
        Me.TextBox23.Multiline = True
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox23.Size = New System.Drawing.Size(338, 46)
        Me.TextBox23.TabIndex = 16
        Me.TextBox24.Location = New System.Drawing.Point(83, 367)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(157, 20)
        Me.TextBox24.TabIndex = 7
        Me.TextBox25.Location = New System.Drawing.Point(83, 314)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(157, 20)
        Me.TextBox25.TabIndex = 5
        Me.TextBox26.Location = New System.Drawing.Point(83, 262)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(157, 20)
        Me.TextBox26.TabIndex = 3
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(17, 370)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(52, 13)
        Me.Label87.TabIndex = 22
        Me.Label87.Text = "End Time"
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(17, 317)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(55, 13)
        Me.Label88.TabIndex = 21
        Me.Label88.Text = "Start Time"
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(17, 267)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(31, 13)
        Me.Label89.TabIndex = 20
        Me.Label89.Text = "Term"
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(372, 22)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(174, 21)
        Me.ComboBox4.TabIndex = 8
        Me.Button6.Location = New System.Drawing.Point(577, 364)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(133, 25)
        Me.Button6.TabIndex = 17
        Me.Button6.Text = "Delete this event"
        Me.Button6.UseVisualStyleBackColor = True
        Me.TextBox27.Location = New System.Drawing.Point(371, 71)
        Me.TextBox27.Multiline = True
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox27.Size = New System.Drawing.Size(157, 144)
        Me.TextBox27.TabIndex = 8
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(371, 71)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(175, 21)
        Me.ComboBox5.TabIndex = 16
        Me.ComboBox5.TabStop = False
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(83, 46)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(157, 21)
        Me.ComboBox6.TabIndex = 2
        Me.TextBox28.Location = New System.Drawing.Point(372, 367)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(156, 20)
        Me.TextBox28.TabIndex = 15
        Me.TextBox29.Location = New System.Drawing.Point(83, 341)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(157, 20)
        Me.TextBox29.TabIndex = 6
        Me.TextBox30.Location = New System.Drawing.Point(83, 288)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(157, 20)
        Me.TextBox30.TabIndex = 4
        Me.TextBox31.Location = New System.Drawing.Point(83, 22)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(157, 20)
        Me.TextBox31.TabIndex = 1
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(259, 74)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(64, 13)
        Me.Label90.TabIndex = 7
        Me.Label90.Text = "Other adults"
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(259, 370)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(111, 13)
        Me.Label91.TabIndex = 6
        Me.Label91.Text = "Student default cost $"
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(17, 344)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(52, 13)
        Me.Label92.TabIndex = 4
        Me.Label92.Text = "End Date"
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(17, 291)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(55, 13)
        Me.Label93.TabIndex = 3
        Me.Label93.Text = "Start Date"
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(259, 25)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(95, 13)
        Me.Label94.TabIndex = 2
        Me.Label94.Text = "Teacher in Charge"
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(17, 50)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(49, 13)
        Me.Label95.TabIndex = 1
        Me.Label95.Text = "Category"
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(17, 25)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(27, 13)
        Me.Label96.TabIndex = 0
        Me.Label96.Text = "Title"
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(259, 226)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(48, 13)
        Me.Label97.TabIndex = 53
        Me.Label97.Text = "Location"
        Me.TextBox32.Location = New System.Drawing.Point(372, 223)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(157, 20)
        Me.TextBox32.TabIndex = 9
        Me.Button7.Location = New System.Drawing.Point(577, 332)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(133, 25)
        Me.Button7.TabIndex = 51
        Me.Button7.Text = "Add a new event"
        Me.Button7.UseVisualStyleBackColor = True
        Me.TextBox33.Location = New System.Drawing.Point(372, 451)
        Me.TextBox33.Multiline = True
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox33.Size = New System.Drawing.Size(338, 126)
        Me.TextBox33.TabIndex = 17
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(263, 454)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(60, 26)
        Me.Label98.TabIndex = 49
        Me.Label98.Text = "Programme" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Details"
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(17, 74)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(74, 52)
        Me.Label99.TabIndex = 48
        Me.Label99.Text = "Type of Event" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click all" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "that" & _
            " apply"
        Me.Grid5.CheckedImage = CType(resources.GetObject("Grid5.CheckedImage"), System.Drawing.Bitmap)
        Me.Grid5.Location = New System.Drawing.Point(116, 73)
        Me.Grid5.Name = "Grid5"
        Me.Grid5.ScrollBars = FlexCell.ScrollBarsEnum.None
        Me.Grid5.Size = New System.Drawing.Size(124, 184)
        Me.Grid5.TabIndex = 47
        Me.Grid5.UncheckedImage = CType(resources.GetObject("Grid5.UncheckedImage"), System.Drawing.Bitmap)
        Me.Grid6.CheckedImage = CType(resources.GetObject("Grid6.CheckedImage"), System.Drawing.Bitmap)
        Me.Grid6.Location = New System.Drawing.Point(116, 393)
        Me.Grid6.Name = "Grid6"
        Me.Grid6.ScrollBars = FlexCell.ScrollBarsEnum.None
        Me.Grid6.Size = New System.Drawing.Size(124, 184)
        Me.Grid6.TabIndex = 46
        Me.Grid6.UncheckedImage = CType(resources.GetObject("Grid6.UncheckedImage"), System.Drawing.Bitmap)
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(17, 393)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(63, 52)
        Me.Label100.TabIndex = 45
        Me.Label100.Text = "Time Period" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click all" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "that a" & _
            "pply"
        Me.TextBox34.Location = New System.Drawing.Point(482, 341)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(46, 20)
        Me.TextBox34.TabIndex = 14
        Me.TextBox35.Location = New System.Drawing.Point(482, 318)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(46, 20)
        Me.TextBox35.TabIndex = 13
        Me.TextBox36.Location = New System.Drawing.Point(482, 295)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(46, 20)
        Me.TextBox36.TabIndex = 12
        Me.TextBox37.Location = New System.Drawing.Point(482, 272)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(46, 20)
        Me.TextBox37.TabIndex = 11
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(259, 344)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(181, 13)
        Me.Label101.TabIndex = 40
        Me.Label101.Text = "Leader/Participant ration   1 Leader :"
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(259, 321)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(174, 13)
        Me.Label102.TabIndex = 39
        Me.Label102.Text = "Adult/Student ratio            1 Adult : "
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(259, 252)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(56, 13)
        Me.Label103.TabIndex = 38
        Me.Label103.Text = "Age range"
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(259, 298)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(72, 13)
        Me.Label104.TabIndex = 37
        Me.Label104.Text = "Maximum girls"
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(259, 275)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(76, 13)
        Me.Label105.TabIndex = 36
        Me.Label105.Text = "Maximum boys"
        Me.TextBox38.Location = New System.Drawing.Point(372, 249)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(157, 20)
        Me.TextBox38.TabIndex = 10
        Me.CheckBox56.AutoSize = True
        Me.CheckBox56.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox56.Location = New System.Drawing.Point(554, 73)
        Me.CheckBox56.Name = "CheckBox56"
        Me.CheckBox56.Size = New System.Drawing.Size(168, 17)
        Me.CheckBox56.TabIndex = 34
        Me.CheckBox56.Text = "Previsit to site required            "
        Me.CheckBox56.UseVisualStyleBackColor = True
        Me.CheckBox57.AutoSize = True
        Me.CheckBox57.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox57.Location = New System.Drawing.Point(552, 48)
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.Size = New System.Drawing.Size(170, 17)
        Me.CheckBox57.TabIndex = 33
        Me.CheckBox57.Text = "SOLVELIX Coordinator informed     "
        Me.CheckBox57.UseVisualStyleBackColor = True
        Me.CheckBox58.AutoSize = True
        Me.CheckBox58.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox58.Location = New System.Drawing.Point(553, 24)
        Me.CheckBox58.Name = "CheckBox58"
        Me.CheckBox58.Size = New System.Drawing.Size(169, 17)
        Me.CheckBox58.TabIndex = 32
        Me.CheckBox58.Text = "Event added to Event Planner"
        Me.CheckBox58.UseVisualStyleBackColor = True
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(263, 402)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(72, 26)
        Me.Label106.TabIndex = 29
        Me.Label106.Text = "Financial " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Arrangements"
        Me.TextBox39.Location = New System.Drawing.Point(372, 399)
        Me.TextBox39.Multiline = True
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox39.Size = New System.Drawing.Size(338, 46)
        Me.TextBox39.TabIndex = 16
        Me.TextBox40.Location = New System.Drawing.Point(83, 367)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(157, 20)
        Me.TextBox40.TabIndex = 7
        Me.TextBox41.Location = New System.Drawing.Point(83, 314)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(157, 20)
        Me.TextBox41.TabIndex = 5
        Me.TextBox42.Location = New System.Drawing.Point(83, 262)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(157, 20)
        Me.TextBox42.TabIndex = 3
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(17, 370)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(52, 13)
        Me.Label107.TabIndex = 22
        Me.Label107.Text = "End Time"
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(17, 317)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(55, 13)
        Me.Label108.TabIndex = 21
        Me.Label108.Text = "Start Time"
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(17, 267)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(31, 13)
        Me.Label109.TabIndex = 20
        Me.Label109.Text = "Term"
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(372, 22)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(174, 21)
        Me.ComboBox7.TabIndex = 8
        Me.Button8.Location = New System.Drawing.Point(577, 364)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(133, 25)
        Me.Button8.TabIndex = 17
        Me.Button8.Text = "Delete this event"
        Me.Button8.UseVisualStyleBackColor = True
        Me.TextBox43.Location = New System.Drawing.Point(371, 71)
        Me.TextBox43.Multiline = True
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox43.Size = New System.Drawing.Size(157, 144)
        Me.TextBox43.TabIndex = 8
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Location = New System.Drawing.Point(371, 71)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(175, 21)
        Me.ComboBox8.TabIndex = 16
        Me.ComboBox8.TabStop = False
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Location = New System.Drawing.Point(83, 46)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(157, 21)
        Me.ComboBox9.TabIndex = 2
        Me.TextBox44.Location = New System.Drawing.Point(372, 367)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(156, 20)
        Me.TextBox44.TabIndex = 15
        Me.TextBox45.Location = New System.Drawing.Point(83, 341)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(157, 20)
        Me.TextBox45.TabIndex = 6
        Me.TextBox46.Location = New System.Drawing.Point(83, 288)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(157, 20)
        Me.TextBox46.TabIndex = 4
        Me.TextBox47.Location = New System.Drawing.Point(83, 22)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(157, 20)
        Me.TextBox47.TabIndex = 1
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(259, 74)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(64, 13)
        Me.Label110.TabIndex = 7
        Me.Label110.Text = "Other adults"
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(259, 370)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(111, 13)
        Me.Label111.TabIndex = 6
        Me.Label111.Text = "Student default cost $"
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(17, 344)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(52, 13)
        Me.Label112.TabIndex = 4
        Me.Label112.Text = "End Date"
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(17, 291)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(55, 13)
        Me.Label113.TabIndex = 3
        Me.Label113.Text = "Start Date"
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(259, 25)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(95, 13)
        Me.Label114.TabIndex = 2
        Me.Label114.Text = "Teacher in Charge"
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(17, 50)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(49, 13)
        Me.Label115.TabIndex = 1
        Me.Label115.Text = "Category"
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(17, 25)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(27, 13)
        Me.Label116.TabIndex = 0
        Me.Label116.Text = "Title"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1149, 710)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "frmOEEvents"
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage17.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.TabPage18.ResumeLayout(False)
        Me.TabControl10.ResumeLayout(False)
        Me.TabPage40.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.TabPage41.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.TabPage42.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.gbox14.ResumeLayout(False)
        Me.gbox14.PerformLayout()
        Me.TabPage19.ResumeLayout(False)
        Me.Panel45.ResumeLayout(False)
        Me.Panel45.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.TabPage20.ResumeLayout(False)
        Me.Panel46.ResumeLayout(False)
        Me.Panel46.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.TabControl9.ResumeLayout(False)
        Me.TabPage38.ResumeLayout(False)
        Me.Panel42.ResumeLayout(False)
        Me.Panel42.PerformLayout()
        Me.Panel41.ResumeLayout(False)
        Me.Panel41.PerformLayout()
        Me.TabPage39.ResumeLayout(False)
        Me.Panel43.ResumeLayout(False)
        Me.Panel43.PerformLayout()
        Me.Panel44.ResumeLayout(False)
        Me.Panel44.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        CType(Me.cpp1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.TabControl8.ResumeLayout(False)
        Me.TabPage36.ResumeLayout(False)
        Me.Panel39.ResumeLayout(False)
        Me.Panel39.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage37.ResumeLayout(False)
        Me.Panel40.ResumeLayout(False)
        Me.Panel40.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.gBox13.ResumeLayout(False)
        Me.gBox13.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.Panel31.ResumeLayout(False)
        Me.TabControl6.ResumeLayout(False)
        Me.TabPage24.ResumeLayout(False)
        Me.Panel32.ResumeLayout(False)
        Me.Panel32.PerformLayout()
        Me.TabPage25.ResumeLayout(False)
        Me.Panel33.ResumeLayout(False)
        Me.Panel33.PerformLayout()
        Me.TabControl7.ResumeLayout(False)
        Me.TabPage31.ResumeLayout(False)
        Me.TabPage31.PerformLayout()
        Me.TabPage27.ResumeLayout(False)
        Me.TabPage27.PerformLayout()
        Me.TabPage28.ResumeLayout(False)
        Me.TabPage28.PerformLayout()
        Me.TabPage29.ResumeLayout(False)
        Me.TabPage29.PerformLayout()
        Me.TabPage30.ResumeLayout(False)
        Me.TabPage30.PerformLayout()
        Me.TabPage32.ResumeLayout(False)
        Me.TabPage32.PerformLayout()
        Me.TabPage33.ResumeLayout(False)
        Me.TabPage33.PerformLayout()
        Me.TabPage26.ResumeLayout(False)
        Me.Panel34.ResumeLayout(False)
        Me.Panel34.PerformLayout()
        Me.TabPage34.ResumeLayout(False)
        Me.Panel35.ResumeLayout(False)
        Me.Panel35.PerformLayout()
        Me.TabPage21.ResumeLayout(False)
        Me.Panel28.ResumeLayout(False)
        Me.TabControl5.ResumeLayout(False)
        Me.TabPage22.ResumeLayout(False)
        Me.Panel29.ResumeLayout(False)
        Me.Panel29.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.TabPage23.ResumeLayout(False)
        Me.Panel30.ResumeLayout(False)
        Me.TabPage35.ResumeLayout(False)
        Me.Panel36.ResumeLayout(False)
        Me.Panel36.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class

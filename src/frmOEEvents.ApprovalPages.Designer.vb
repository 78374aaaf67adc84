Partial Class frmOEEvents
    Inherits System.Windows.Forms.Form
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOEEvents))
        '
        'Label5
        '
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Return Date"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 177)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 13)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Return Time"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(10, 273)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 13)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "Maximum girls"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 249)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 13)
        Me.Label16.TabIndex = 36
        Me.Label16.Text = "Maximum boys"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 225)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 13)
        Me.Label18.TabIndex = 38
        Me.Label18.Text = "Age range"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 327)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(99, 13)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "Adult/Student ratio"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(10, 350)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(98, 26)
        Me.Label20.TabIndex = 40
        Me.Label20.Text = "Leader/Participant " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ration"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(131, 355)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(60, 13)
        Me.Label139.TabIndex = 63
        Me.Label139.Text = "1 Adult per"
        '
        'txtLPratio
        '
        Me.txtLPratio.Location = New System.Drawing.Point(205, 379)
        Me.txtLPratio.Name = "txtLPratio"
        Me.txtLPratio.Size = New System.Drawing.Size(28, 21)
        Me.txtLPratio.TabIndex = 1114
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(239, 355)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(49, 13)
        Me.Label138.TabIndex = 62
        Me.Label138.Text = "students"
        '
        'txtASratio
        '
        Me.txtASratio.Location = New System.Drawing.Point(205, 352)
        Me.txtASratio.Name = "txtASratio"
        Me.txtASratio.Size = New System.Drawing.Size(28, 21)
        Me.txtASratio.TabIndex = 1113
        '
        'txtMaxgirls
        '
        Me.txtMaxgirls.Location = New System.Drawing.Point(131, 298)
        Me.txtMaxgirls.Name = "txtMaxgirls"
        Me.txtMaxgirls.Size = New System.Drawing.Size(156, 21)
        Me.txtMaxgirls.TabIndex = 1111
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label134.Location = New System.Drawing.Point(11, 1)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(496, 16)
        Me.Label134.TabIndex = 57
        Me.Label134.Text = "The details on this and the next screen are required for full Event Approval"
        '
        'txtMaxboys
        '
        Me.txtMaxboys.Location = New System.Drawing.Point(131, 274)
        Me.txtMaxboys.Name = "txtMaxboys"
        Me.txtMaxboys.Size = New System.Drawing.Size(157, 21)
        Me.txtMaxboys.TabIndex = 1110
        '
        'cmbTerm
        '
        Me.cmbTerm.FormattingEnabled = True
        Me.cmbTerm.Location = New System.Drawing.Point(131, 106)
        Me.cmbTerm.Name = "cmbTerm"
        Me.cmbTerm.Size = New System.Drawing.Size(156, 21)
        Me.cmbTerm.TabIndex = 1104
        '
        'txtStartdate
        '
        Me.txtStartdate.Location = New System.Drawing.Point(131, 130)
        Me.txtStartdate.Name = "txtStartdate"
        Me.txtStartdate.Size = New System.Drawing.Size(157, 21)
        Me.txtStartdate.TabIndex = 1105
        '
        'txtEndtime
        '
        Me.txtEndtime.Location = New System.Drawing.Point(131, 202)
        Me.txtEndtime.Name = "txtEndtime"
        Me.txtEndtime.Size = New System.Drawing.Size(157, 21)
        Me.txtEndtime.TabIndex = 1108
        '
        'txtStarttime
        '
        Me.txtStarttime.Location = New System.Drawing.Point(131, 154)
        Me.txtStarttime.Name = "txtStarttime"
        Me.txtStarttime.Size = New System.Drawing.Size(157, 21)
        Me.txtStarttime.TabIndex = 1106
        '
        'txtEnddate
        '
        Me.txtEnddate.Location = New System.Drawing.Point(131, 178)
        Me.txtEnddate.Name = "txtEnddate"
        Me.txtEnddate.Size = New System.Drawing.Size(157, 21)
        Me.txtEnddate.TabIndex = 1107
        '
        'cmbCategory
        '
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.Location = New System.Drawing.Point(131, 58)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(156, 21)
        Me.cmbCategory.TabIndex = 1102
        '
        'txtAgerange
        '
        Me.txtAgerange.Location = New System.Drawing.Point(131, 250)
        Me.txtAgerange.Name = "txtAgerange"
        Me.txtAgerange.Size = New System.Drawing.Size(157, 21)
        Me.txtAgerange.TabIndex = 1109
        '
        'TabPage41
        '
        Me.TabPage41.Controls.Add(Me.Panel17)
        Me.TabPage41.Location = New System.Drawing.Point(4, 25)
        Me.TabPage41.Name = "TabPage41"
        Me.TabPage41.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage41.Size = New System.Drawing.Size(937, 581)
        Me.TabPage41.TabIndex = 1
        Me.TabPage41.Text = "Event Approval Page 2"
        Me.TabPage41.UseVisualStyleBackColor = True
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.Cornsilk
        Me.Panel17.Controls.Add(Me.Button56)
        Me.Panel17.Controls.Add(Me.Button13)
        Me.Panel17.Controls.Add(Me.Button14)
        Me.Panel17.Controls.Add(Me.grdSpecEd)
        Me.Panel17.Controls.Add(Me.Button11)
        Me.Panel17.Controls.Add(Me.Button10)
        Me.Panel17.Controls.Add(Me.Label137)
        Me.Panel17.Controls.Add(Me.txtKnowledge)
        Me.Panel17.Controls.Add(Me.txtStaff)
        Me.Panel17.Controls.Add(Me.chkPrevisit)
        Me.Panel17.Controls.Add(Me.GroupBox11)
        Me.Panel17.Controls.Add(Me.GroupBox10)
        Me.Panel17.Controls.Add(Me.cmbStaff)
        Me.Panel17.Controls.Add(Me.txtAdults)
        Me.Panel17.Controls.Add(Me.Label13)
        Me.Panel17.Controls.Add(Me.Panel25)
        Me.Panel17.Controls.Add(Me.Panel26)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel17.Location = New System.Drawing.Point(3, 3)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(931, 575)
        Me.Panel17.TabIndex = 2
        '
        'Button56
        '
        Me.Button56.BackColor = System.Drawing.Color.PaleGreen
        Me.Button56.Location = New System.Drawing.Point(449, 501)
        Me.Button56.Name = "Button56"
        Me.Button56.Size = New System.Drawing.Size(297, 33)
        Me.Button56.TabIndex = 3009
        Me.Button56.TabStop = False
        Me.Button56.Text = "Details complete - Send email to SOLVELIX Coordinator"
        Me.Button56.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(449, 467)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(297, 28)
        Me.Button13.TabIndex = 3008
        Me.Button13.TabStop = False
        Me.Button13.Text = "Print ALL Documents required for Event Approval "
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(449, 433)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(297, 28)
        Me.Button14.TabIndex = 3007
        Me.Button14.TabStop = False
        Me.Button14.Text = "Print Event Approval form with details"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'grdSpecEd
        '
        Me.grdSpecEd.CheckedImage = CType(resources.GetObject("grdSpecEd.CheckedImage"), System.Drawing.Bitmap)
        Me.grdSpecEd.Location = New System.Drawing.Point(449, 194)
        Me.grdSpecEd.Name = "grdSpecEd"
        Me.grdSpecEd.Size = New System.Drawing.Size(295, 233)
        Me.grdSpecEd.TabIndex = 3006
        Me.grdSpecEd.UncheckedImage = CType(resources.GetObject("grdSpecEd.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(679, 142)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(67, 45)
        Me.Button11.TabIndex = 1122
        Me.Button11.TabStop = False
        Me.Button11.Text = "Print"
        Me.Button11.UseVisualStyleBackColor = True
        Me.Button11.Visible = False
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(569, 142)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(104, 45)
        Me.Button10.TabIndex = 1121
        Me.Button10.TabStop = False
        Me.Button10.Text = "Go to Specification screen"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(446, 158)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(117, 26)
        Me.Label137.TabIndex = 1120
        Me.Label137.Text = "These are specified via" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a separate screen"
        '
        'txtKnowledge
        '
        Me.txtKnowledge.Location = New System.Drawing.Point(449, 46)
        Me.txtKnowledge.Multiline = True
        Me.txtKnowledge.Name = "txtKnowledge"
        Me.txtKnowledge.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtKnowledge.Size = New System.Drawing.Size(297, 80)
        Me.txtKnowledge.TabIndex = 3005
        '
        'txtStaff
        '
        Me.txtStaff.Location = New System.Drawing.Point(110, 52)
        Me.txtStaff.Multiline = True
        Me.txtStaff.Name = "txtStaff"
        Me.txtStaff.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStaff.Size = New System.Drawing.Size(182, 80)
        Me.txtStaff.TabIndex = 3001
        '
        'chkPrevisit
        '
        Me.chkPrevisit.AutoSize = True
        Me.chkPrevisit.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPrevisit.Location = New System.Drawing.Point(449, 132)
        Me.chkPrevisit.Name = "chkPrevisit"
        Me.chkPrevisit.Size = New System.Drawing.Size(15, 14)
        Me.chkPrevisit.TabIndex = 34
        Me.chkPrevisit.TabStop = False
        Me.chkPrevisit.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.label155)
        Me.GroupBox11.Controls.Add(Me.cmbOutside2)
        Me.GroupBox11.Location = New System.Drawing.Point(110, 386)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(210, 145)
        Me.GroupBox11.TabIndex = 78
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = " Outside Provider 2 "
        '
        'label155
        '
        Me.label155.Enabled = False
        Me.label155.Location = New System.Drawing.Point(13, 47)
        Me.label155.Multiline = True
        Me.label155.Name = "label155"
        Me.label155.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.label155.Size = New System.Drawing.Size(186, 92)
        Me.label155.TabIndex = 77
        Me.label155.TabStop = False
        '
        'cmbOutside2
        '
        Me.cmbOutside2.FormattingEnabled = True
        Me.cmbOutside2.Location = New System.Drawing.Point(15, 20)
        Me.cmbOutside2.Name = "cmbOutside2"
        Me.cmbOutside2.Size = New System.Drawing.Size(184, 21)
        Me.cmbOutside2.TabIndex = 3004
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.label154)
        Me.GroupBox10.Controls.Add(Me.cmbOutside1)
        Me.GroupBox10.Location = New System.Drawing.Point(110, 235)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(210, 145)
        Me.GroupBox10.TabIndex = 77
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = " Outside Provider 1 "
        '
        'label154
        '
        Me.label154.Enabled = False
        Me.label154.Location = New System.Drawing.Point(15, 47)
        Me.label154.Multiline = True
        Me.label154.Name = "label154"
        Me.label154.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.label154.Size = New System.Drawing.Size(186, 92)
        Me.label154.TabIndex = 76
        Me.label154.TabStop = False
        '
        'cmbOutside1
        '
        Me.cmbOutside1.FormattingEnabled = True
        Me.cmbOutside1.Location = New System.Drawing.Point(15, 20)
        Me.cmbOutside1.Name = "cmbOutside1"
        Me.cmbOutside1.Size = New System.Drawing.Size(184, 21)
        Me.cmbOutside1.TabIndex = 3003
        '
        'cmbStaff
        '
        Me.cmbStaff.FormattingEnabled = True
        Me.cmbStaff.Location = New System.Drawing.Point(112, 52)
        Me.cmbStaff.Name = "cmbStaff"
        Me.cmbStaff.Size = New System.Drawing.Size(197, 21)
        Me.cmbStaff.TabIndex = 73
        Me.cmbStaff.TabStop = False
        '
        'txtAdults
        '
        Me.txtAdults.Location = New System.Drawing.Point(110, 142)
        Me.txtAdults.Multiline = True
        Me.txtAdults.Name = "txtAdults"
        Me.txtAdults.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAdults.Size = New System.Drawing.Size(199, 78)
        Me.txtAdults.TabIndex = 3002
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 11)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(697, 16)
        Me.Label13.TabIndex = 71
        Me.Label13.Text = "Note that, according to the level of risk involved, not all sections will be rele" & _
            "vant to every proposed event"
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.Color.Khaki
        Me.Panel25.Controls.Add(Me.Label149)
        Me.Panel25.Controls.Add(Me.Label140)
        Me.Panel25.Controls.Add(Me.Label27)
        Me.Panel25.Controls.Add(Me.Label26)
        Me.Panel25.Controls.Add(Me.Label24)
        Me.Panel25.Location = New System.Drawing.Point(328, 46)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(112, 488)
        Me.Panel25.TabIndex = 70
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(3, 239)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(103, 39)
        Me.Label149.TabIndex = 1123
        Me.Label149.Text = "These are specified " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "via each student's" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "medical details"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(6, 178)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(100, 52)
        Me.Label140.TabIndex = 3
        Me.Label140.Text = "Names and details" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of students with " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "special educational " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or medical needs"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(3, 126)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(87, 39)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "Specific Learning" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Outcomes and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Curriculum Links"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(3, 86)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(67, 26)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "Previsit to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "site required"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(3, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(58, 39)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Existing " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "knowledge" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of site"
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.Color.Khaki
        Me.Panel26.Controls.Add(Me.Label25)
        Me.Panel26.Controls.Add(Me.Label15)
        Me.Panel26.Controls.Add(Me.Label8)
        Me.Panel26.Location = New System.Drawing.Point(15, 43)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(89, 491)
        Me.Panel26.TabIndex = 70
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(5, 102)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(79, 78)
        Me.Label25.TabIndex = 11
        Me.Label25.Text = "Other adults" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "involved" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Select via the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "'Other Adults " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Involved' tab" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "above)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(5, 202)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(55, 39)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Outside" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "providers " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "involved"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Staff involved"
        '
        'TabPage42
        '
        Me.TabPage42.Controls.Add(Me.Panel18)
        Me.TabPage42.Location = New System.Drawing.Point(4, 25)
        Me.TabPage42.Name = "TabPage42"
        Me.TabPage42.Size = New System.Drawing.Size(937, 581)
        Me.TabPage42.TabIndex = 2
        Me.TabPage42.Text = "Other Adults Involved"
        Me.TabPage42.UseVisualStyleBackColor = True
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.Cornsilk
        Me.Panel18.Controls.Add(Me.Label204)
        Me.Panel18.Controls.Add(Me.gbox14)
        Me.Panel18.Controls.Add(Me.cmdSaveCaregivers)
        Me.Panel18.Controls.Add(Me.grdSelected)
        Me.Panel18.Controls.Add(Me.optAllkids)
        Me.Panel18.Controls.Add(Me.optTakers)
        Me.Panel18.Controls.Add(Me.Label156)
        Me.Panel18.Controls.Add(Me.grdParents)
        Me.Panel18.Controls.Add(Me.Label21)
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel18.Location = New System.Drawing.Point(0, 0)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(937, 581)
        Me.Panel18.TabIndex = 2
        '
        'Label204
        '
        Me.Label204.AutoSize = True
        Me.Label204.Location = New System.Drawing.Point(413, 44)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(151, 13)
        Me.Label204.TabIndex = 80
        Me.Label204.Text = "Right-click to remove an entry"
        '
        'gbox14
        '
        Me.gbox14.BackColor = System.Drawing.Color.Yellow
        Me.gbox14.Controls.Add(Me.Label201)
        Me.gbox14.Location = New System.Drawing.Point(81, 249)
        Me.gbox14.Name = "gbox14"
        Me.gbox14.Size = New System.Drawing.Size(254, 47)
        Me.gbox14.TabIndex = 79
        Me.gbox14.TabStop = False
        Me.gbox14.Visible = False
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Location = New System.Drawing.Point(34, 17)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(188, 13)
        Me.Label201.TabIndex = 0
        Me.Label201.Text = "Loading students and their caregivers"
        '
        'cmdSaveCaregivers
        '
        Me.cmdSaveCaregivers.Location = New System.Drawing.Point(416, 447)
        Me.cmdSaveCaregivers.Name = "cmdSaveCaregivers"
        Me.cmdSaveCaregivers.Size = New System.Drawing.Size(226, 34)
        Me.cmdSaveCaregivers.TabIndex = 78
        Me.cmdSaveCaregivers.Text = "Save selection"
        Me.cmdSaveCaregivers.UseVisualStyleBackColor = True
        '
        'grdSelected
        '
        Me.grdSelected.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdSelected.CheckedImage = CType(resources.GetObject("grdSelected.CheckedImage"), System.Drawing.Bitmap)
        Me.grdSelected.ExtendLastCol = True
        Me.grdSelected.Location = New System.Drawing.Point(416, 72)
        Me.grdSelected.Name = "grdSelected"
        Me.grdSelected.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdSelected.Size = New System.Drawing.Size(226, 369)
        Me.grdSelected.TabIndex = 77
        Me.grdSelected.UncheckedImage = CType(resources.GetObject("grdSelected.UncheckedImage"), System.Drawing.Bitmap)
        '
        'optAllkids
        '
        Me.optAllkids.AutoSize = True
        Me.optAllkids.Location = New System.Drawing.Point(259, 44)
        Me.optAllkids.Name = "optAllkids"
        Me.optAllkids.Size = New System.Drawing.Size(80, 17)
        Me.optAllkids.TabIndex = 76
        Me.optAllkids.TabStop = True
        Me.optAllkids.Text = "all students"
        Me.optAllkids.UseVisualStyleBackColor = True
        '
        'optTakers
        '
        Me.optTakers.AutoSize = True
        Me.optTakers.Location = New System.Drawing.Point(81, 44)
        Me.optTakers.Name = "optTakers"
        Me.optTakers.Size = New System.Drawing.Size(172, 17)
        Me.optTakers.TabIndex = 75
        Me.optTakers.TabStop = True
        Me.optTakers.Text = "students involved in this event"
        Me.optTakers.UseVisualStyleBackColor = True
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(14, 46)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(61, 13)
        Me.Label156.TabIndex = 74
        Me.Label156.Text = "Select from"
        '
        'grdParents
        '
        Me.grdParents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdParents.CheckedImage = CType(resources.GetObject("grdParents.CheckedImage"), System.Drawing.Bitmap)
        Me.grdParents.ExtendLastCol = True
        Me.grdParents.Location = New System.Drawing.Point(16, 72)
        Me.grdParents.Name = "grdParents"
        Me.grdParents.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdParents.Size = New System.Drawing.Size(364, 409)
        Me.grdParents.TabIndex = 73
        Me.grdParents.UncheckedImage = CType(resources.GetObject("grdParents.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(10, 11)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(219, 16)
        Me.Label21.TabIndex = 72
        Me.Label21.Text = "Parents and Caregivers involved"
        '
        'TabPage19
        '
        Me.TabPage19.Controls.Add(Me.Panel45)
        Me.TabPage19.Location = New System.Drawing.Point(4, 25)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Size = New System.Drawing.Size(951, 616)
        Me.TabPage19.TabIndex = 2
        Me.TabPage19.Text = "Duplication Details"
        Me.TabPage19.UseVisualStyleBackColor = True
        '
        'Panel45
        '
        Me.Panel45.BackColor = System.Drawing.Color.Cornsilk
        Me.Panel45.Controls.Add(Me.cmdDoduplicate)
        Me.Panel45.Controls.Add(Me.GroupBox14)
        Me.Panel45.Controls.Add(Me.GroupBox13)
        Me.Panel45.Controls.Add(Me.Label123)
        Me.Panel45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel45.Location = New System.Drawing.Point(0, 0)
        Me.Panel45.Name = "Panel45"
        Me.Panel45.Size = New System.Drawing.Size(951, 616)
        Me.Panel45.TabIndex = 0
        '
        'cmdDoduplicate
        '
        Me.cmdDoduplicate.Location = New System.Drawing.Point(31, 200)
        Me.cmdDoduplicate.Name = "cmdDoduplicate"
        Me.cmdDoduplicate.Size = New System.Drawing.Size(230, 32)
        Me.cmdDoduplicate.TabIndex = 62
        Me.cmdDoduplicate.Text = "Proceed to duplicate this event"
        Me.cmdDoduplicate.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.optKeephelpers)
        Me.GroupBox14.Controls.Add(Me.optRemovehelpers)
        Me.GroupBox14.Location = New System.Drawing.Point(29, 124)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(464, 56)
        Me.GroupBox14.TabIndex = 60
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = " 1. Student Helpers"
        '
        'optKeephelpers
        '
        Me.optKeephelpers.AutoSize = True
        Me.optKeephelpers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optKeephelpers.Location = New System.Drawing.Point(235, 24)
        Me.optKeephelpers.Name = "optKeephelpers"
        Me.optKeephelpers.Size = New System.Drawing.Size(125, 17)
        Me.optKeephelpers.TabIndex = 1
        Me.optKeephelpers.Text = "Keep student helpers"
        Me.optKeephelpers.UseVisualStyleBackColor = True
        '
        'optRemovehelpers
        '
        Me.optRemovehelpers.AutoSize = True
        Me.optRemovehelpers.Checked = True
        Me.optRemovehelpers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRemovehelpers.Location = New System.Drawing.Point(20, 25)
        Me.optRemovehelpers.Name = "optRemovehelpers"
        Me.optRemovehelpers.Size = New System.Drawing.Size(140, 17)
        Me.optRemovehelpers.TabIndex = 0
        Me.optRemovehelpers.TabStop = True
        Me.optRemovehelpers.Text = "Remove student helpers"
        Me.optRemovehelpers.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.optKeepstudents)
        Me.GroupBox13.Controls.Add(Me.optRemovestudents)
        Me.GroupBox13.Location = New System.Drawing.Point(29, 63)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(464, 54)
        Me.GroupBox13.TabIndex = 59
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = " 1. Students "
        '
        'optKeepstudents
        '
        Me.optKeepstudents.AutoSize = True
        Me.optKeepstudents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optKeepstudents.Location = New System.Drawing.Point(235, 24)
        Me.optKeepstudents.Name = "optKeepstudents"
        Me.optKeepstudents.Size = New System.Drawing.Size(181, 17)
        Me.optKeepstudents.TabIndex = 1
        Me.optKeepstudents.Text = "Keep currently attached students"
        Me.optKeepstudents.UseVisualStyleBackColor = True
        '
        'optRemovestudents
        '
        Me.optRemovestudents.AutoSize = True
        Me.optRemovestudents.Checked = True
        Me.optRemovestudents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRemovestudents.Location = New System.Drawing.Point(20, 25)
        Me.optRemovestudents.Name = "optRemovestudents"
        Me.optRemovestudents.Size = New System.Drawing.Size(196, 17)
        Me.optRemovestudents.TabIndex = 0
        Me.optRemovestudents.TabStop = True
        Me.optRemovestudents.Text = "Remove currently attached students"
        Me.optRemovestudents.UseVisualStyleBackColor = True
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New System.Drawing.Point(28, 20)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(318, 16)
        Me.Label123.TabIndex = 58
        Me.Label123.Text = "Please select your options for event duplication"
        '
        'TabPage20
        '
        Me.TabPage20.Controls.Add(Me.Panel46)
        Me.TabPage20.Location = New System.Drawing.Point(4, 25)
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.Size = New System.Drawing.Size(951, 616)
        Me.TabPage20.TabIndex = 3
        Me.TabPage20.Text = "Import event from Previous year"
        Me.TabPage20.UseVisualStyleBackColor = True
        '
        'Panel46
        '
        Me.Panel46.BackColor = System.Drawing.Color.Cornsilk
        Me.Panel46.Controls.Add(Me.cmdImport)
        Me.Panel46.Controls.Add(Me.grdLastyear)
        Me.Panel46.Controls.Add(Me.Label124)
        Me.Panel46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel46.Location = New System.Drawing.Point(0, 0)
        Me.Panel46.Name = "Panel46"
        Me.Panel46.Size = New System.Drawing.Size(951, 616)
        Me.Panel46.TabIndex = 0
        '
        'cmdImport
        '
        Me.cmdImport.Location = New System.Drawing.Point(295, 57)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(302, 30)
        Me.cmdImport.TabIndex = 61
        Me.cmdImport.Text = "Import"
        Me.cmdImport.UseVisualStyleBackColor = True
        '
        'grdLastyear
        '
        Me.grdLastyear.CheckedImage = CType(resources.GetObject("grdLastyear.CheckedImage"), System.Drawing.Bitmap)
        Me.grdLastyear.ExtendLastCol = True
        Me.grdLastyear.Location = New System.Drawing.Point(26, 56)
        Me.grdLastyear.Name = "grdLastyear"
        Me.grdLastyear.SelectionBorderColor = System.Drawing.Color.DarkRed
        Me.grdLastyear.SelectionMode = FlexCell.SelectionModeEnum.ByRow
        Me.grdLastyear.Size = New System.Drawing.Size(236, 348)
        Me.grdLastyear.TabIndex = 60
        Me.grdLastyear.UncheckedImage = CType(resources.GetObject("grdLastyear.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.Location = New System.Drawing.Point(17, 20)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(327, 16)
        Me.Label124.TabIndex = 59
        Me.Label124.Text = "Please select the event which you wish to import"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(979, 684)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Docs"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Cornsilk
        Me.Panel4.Controls.Add(Me.Panel37)
        Me.Panel4.Controls.Add(Me.TabControl3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(973, 678)
        Me.Panel4.TabIndex = 0
        '
        'Panel37
        '
        Me.Panel37.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel37.Location = New System.Drawing.Point(0, 0)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(973, 16)
        Me.Panel37.TabIndex = 1
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage14)
        Me.TabControl3.Controls.Add(Me.TabPage15)
        Me.TabControl3.Controls.Add(Me.TabPage16)
        Me.TabControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl3.Location = New System.Drawing.Point(0, 0)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(973, 678)
        Me.TabControl3.TabIndex = 0
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.Panel13)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(965, 652)
        Me.TabPage14.TabIndex = 0
        Me.TabPage14.Text = "Buttons"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.TabControl9)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(3, 3)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(959, 646)
        Me.Panel13.TabIndex = 0
        '
        'TabControl9
        '
        Me.TabControl9.Controls.Add(Me.TabPage38)
        Me.TabControl9.Controls.Add(Me.TabPage39)
        Me.TabControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl9.Location = New System.Drawing.Point(0, 0)
        Me.TabControl9.Name = "TabControl9"
        Me.TabControl9.SelectedIndex = 0
        Me.TabControl9.Size = New System.Drawing.Size(959, 646)
        Me.TabControl9.TabIndex = 65
        '
        'TabPage38
        '
        Me.TabPage38.Controls.Add(Me.Panel42)
        Me.TabPage38.Location = New System.Drawing.Point(4, 25)
        Me.TabPage38.Name = "TabPage38"
        Me.TabPage38.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage38.Size = New System.Drawing.Size(951, 617)
        Me.TabPage38.TabIndex = 0
        Me.TabPage38.Text = "Standard Documents"
        Me.TabPage38.UseVisualStyleBackColor = True
        '
        'Panel42
        '
        Me.Panel42.Controls.Add(Me.cmdVisidocs)
        Me.Panel42.Controls.Add(Me.Label193)
        Me.Panel42.Controls.Add(Me.Panel41)
        Me.Panel42.Controls.Add(Me.Button48)
        Me.Panel42.Controls.Add(Me.optDocs2)
        Me.Panel42.Controls.Add(Me.Button35)
        Me.Panel42.Controls.Add(Me.Label198)
        Me.Panel42.Controls.Add(Me.Button30)
        Me.Panel42.Controls.Add(Me.cmdApproval0)
        Me.Panel42.Controls.Add(Me.Label197)
        Me.Panel42.Controls.Add(Me.optDocs1)
        Me.Panel42.Controls.Add(Me.Label195)
        Me.Panel42.Controls.Add(Me.cmd1Approval2)
        Me.Panel42.Controls.Add(Me.Label194)
        Me.Panel42.Controls.Add(Me.txtCopies3)
        Me.Panel42.Controls.Add(Me.Button45)
        Me.Panel42.Controls.Add(Me.Label199)
        Me.Panel42.Controls.Add(Me.Button46)
        Me.Panel42.Controls.Add(Me.Label120)
        Me.Panel42.Controls.Add(Me.cmdApproval1)
        Me.Panel42.Controls.Add(Me.chkBlank)
        Me.Panel42.Controls.Add(Me.Button25)
        Me.Panel42.Controls.Add(Me.Label196)
        Me.Panel42.Controls.Add(Me.Button26)
        Me.Panel42.Controls.Add(Me.Button17)
        Me.Panel42.Controls.Add(Me.Button27)
        Me.Panel42.Controls.Add(Me.Button18)
        Me.Panel42.Controls.Add(Me.Button22)
        Me.Panel42.Controls.Add(Me.Button31)
        Me.Panel42.Controls.Add(Me.Button23)
        Me.Panel42.Controls.Add(Me.Button53)
        Me.Panel42.Controls.Add(Me.Button24)
        Me.Panel42.Controls.Add(Me.Button29)
        Me.Panel42.Controls.Add(Me.Button19)
        Me.Panel42.Controls.Add(Me.Button52)
        Me.Panel42.Controls.Add(Me.Button20)
        Me.Panel42.Controls.Add(Me.Button28)
        Me.Panel42.Controls.Add(Me.Button21)
        Me.Panel42.Controls.Add(Me.Button34)
        Me.Panel42.Controls.Add(Me.Label119)
        Me.Panel42.Controls.Add(Me.Button49)
        Me.Panel42.Controls.Add(Me.txtcopies2)
        Me.Panel42.Controls.Add(Me.Button33)
        Me.Panel42.Controls.Add(Me.Label118)
        Me.Panel42.Controls.Add(Me.Button50)
        Me.Panel42.Controls.Add(Me.txtCopies1)
        Me.Panel42.Controls.Add(Me.Button32)
        Me.Panel42.Controls.Add(Me.Button3)
        Me.Panel42.Controls.Add(Me.Button51)
        Me.Panel42.Controls.Add(Me.Button39)
        Me.Panel42.Controls.Add(Me.Button44)
        Me.Panel42.Controls.Add(Me.Button38)
        Me.Panel42.Controls.Add(Me.Button37)
        Me.Panel42.Controls.Add(Me.Button36)
        Me.Panel42.Controls.Add(Me.Button47)
        Me.Panel42.Controls.Add(Me.Button43)
        Me.Panel42.Controls.Add(Me.Button40)
        Me.Panel42.Controls.Add(Me.Button42)
        Me.Panel42.Controls.Add(Me.Button41)
        Me.Panel42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel42.Location = New System.Drawing.Point(3, 3)
        Me.Panel42.Name = "Panel42"
        Me.Panel42.Size = New System.Drawing.Size(945, 611)
        Me.Panel42.TabIndex = 0
        '
        'cmdVisidocs
        '
        Me.cmdVisidocs.BackColor = System.Drawing.Color.Gold
        Me.cmdVisidocs.Location = New System.Drawing.Point(644, 285)
        Me.cmdVisidocs.Name = "cmdVisidocs"
        Me.cmdVisidocs.Size = New System.Drawing.Size(138, 80)
        Me.cmdVisidocs.TabIndex = 65
        Me.cmdVisidocs.Text = "Determine which documents are visible"
        Me.cmdVisidocs.UseVisualStyleBackColor = False
        Me.cmdVisidocs.Visible = False
        '
        'Label193
        '
        Me.Label193.AutoSize = True
        Me.Label193.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label193.Location = New System.Drawing.Point(13, 6)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(170, 15)
        Me.Label193.TabIndex = 55
        Me.Label193.Text = "Event-specific documents"
        '
        'Panel41
        '
        Me.Panel41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel41.Controls.Add(Me.Label200)
        Me.Panel41.Location = New System.Drawing.Point(460, 408)
        Me.Panel41.Name = "Panel41"
        Me.Panel41.Size = New System.Drawing.Size(301, 43)
        Me.Panel41.TabIndex = 62
        Me.Panel41.Visible = False
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label200.Location = New System.Drawing.Point(70, 12)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(64, 16)
        Me.Label200.TabIndex = 0
        Me.Label200.Text = "Printing...."
        '
        'Button48
        '
        Me.Button48.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button48.Location = New System.Drawing.Point(304, 414)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(137, 37)
        Me.Button48.TabIndex = 52
        Me.Button48.Text = "32.0 Event and Staff Register"
        Me.Button48.UseVisualStyleBackColor = True
        '
        'optDocs2
        '
        Me.optDocs2.AutoSize = True
        Me.optDocs2.Location = New System.Drawing.Point(304, 36)
        Me.optDocs2.Name = "optDocs2"
        Me.optDocs2.Size = New System.Drawing.Size(161, 20)
        Me.optDocs2.TabIndex = 64
        Me.optDocs2.TabStop = True
        Me.optDocs2.Text = "Display risk level docs"
        Me.optDocs2.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button35.Location = New System.Drawing.Point(161, 414)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(137, 37)
        Me.Button35.TabIndex = 33
        Me.Button35.Text = "25.1 Media Wallet Cards 1"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Location = New System.Drawing.Point(642, 38)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(34, 16)
        Me.Label198.TabIndex = 60
        Me.Label198.Text = "Print"
        '
        'Button30
        '
        Me.Button30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button30.Location = New System.Drawing.Point(18, 414)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(137, 37)
        Me.Button30.TabIndex = 30
        Me.Button30.Text = "20.0 Participant Summary"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'cmdApproval0
        '
        Me.cmdApproval0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApproval0.Location = New System.Drawing.Point(18, 70)
        Me.cmdApproval0.Name = "cmdApproval0"
        Me.cmdApproval0.Size = New System.Drawing.Size(137, 37)
        Me.cmdApproval0.TabIndex = 14
        Me.cmdApproval0.Text = "1.0 Event Approval in Principle"
        Me.cmdApproval0.UseVisualStyleBackColor = True
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.Location = New System.Drawing.Point(478, 38)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(34, 16)
        Me.Label197.TabIndex = 59
        Me.Label197.Text = "Print"
        '
        'optDocs1
        '
        Me.optDocs1.AutoSize = True
        Me.optDocs1.Location = New System.Drawing.Point(304, 13)
        Me.optDocs1.Name = "optDocs1"
        Me.optDocs1.Size = New System.Drawing.Size(158, 20)
        Me.optDocs1.TabIndex = 63
        Me.optDocs1.TabStop = True
        Me.optDocs1.Text = "Display all documents"
        Me.optDocs1.UseVisualStyleBackColor = True
        '
        'Label195
        '
        Me.Label195.AutoSize = True
        Me.Label195.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label195.Location = New System.Drawing.Point(641, 6)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(180, 15)
        Me.Label195.TabIndex = 57
        Me.Label195.Text = "Staff/Contractor documents"
        '
        'cmd1Approval2
        '
        Me.cmd1Approval2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd1Approval2.Location = New System.Drawing.Point(18, 156)
        Me.cmd1Approval2.Name = "cmd1Approval2"
        Me.cmd1Approval2.Size = New System.Drawing.Size(137, 37)
        Me.cmd1Approval2.TabIndex = 2
        Me.cmd1Approval2.Text = "2.0 Event Approval"
        Me.cmd1Approval2.UseVisualStyleBackColor = True
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label194.Location = New System.Drawing.Point(478, 7)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(132, 15)
        Me.Label194.TabIndex = 56
        Me.Label194.Text = "Student Documents"
        '
        'txtCopies3
        '
        Me.txtCopies3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCopies3.Location = New System.Drawing.Point(53, 33)
        Me.txtCopies3.Name = "txtCopies3"
        Me.txtCopies3.Size = New System.Drawing.Size(26, 23)
        Me.txtCopies3.TabIndex = 12
        Me.txtCopies3.Text = "1"
        '
        'Button45
        '
        Me.Button45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button45.Location = New System.Drawing.Point(645, 199)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(137, 37)
        Me.Button45.TabIndex = 47
        Me.Button45.Text = "15.0 School/Prov Agreement"
        Me.Button45.UseVisualStyleBackColor = True
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Location = New System.Drawing.Point(164, 38)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(34, 16)
        Me.Label199.TabIndex = 61
        Me.Label199.Text = "Print"
        '
        'Button46
        '
        Me.Button46.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button46.Location = New System.Drawing.Point(645, 242)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(137, 37)
        Me.Button46.TabIndex = 46
        Me.Button46.Text = "16.0 Outside Provider"
        Me.Button46.UseVisualStyleBackColor = True
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(85, 38)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(49, 16)
        Me.Label120.TabIndex = 13
        Me.Label120.Text = "copies"
        '
        'cmdApproval1
        '
        Me.cmdApproval1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApproval1.Location = New System.Drawing.Point(18, 113)
        Me.cmdApproval1.Name = "cmdApproval1"
        Me.cmdApproval1.Size = New System.Drawing.Size(137, 37)
        Me.cmdApproval1.TabIndex = 16
        Me.cmdApproval1.Text = "1.1 Event Proposal "
        Me.cmdApproval1.UseVisualStyleBackColor = True
        '
        'chkBlank
        '
        Me.chkBlank.AutoSize = True
        Me.chkBlank.Location = New System.Drawing.Point(198, 37)
        Me.chkBlank.Name = "chkBlank"
        Me.chkBlank.Size = New System.Drawing.Size(90, 20)
        Me.chkBlank.TabIndex = 17
        Me.chkBlank.Text = "Blank form"
        Me.chkBlank.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.Location = New System.Drawing.Point(478, 242)
        Me.Button25.Name = "Button25"
    End Sub

End Class

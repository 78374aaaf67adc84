Imports C1.C1PrintDocument

Partial Public Class frmOEEvents
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOEEvents))
        '
        'chkIIncident
        '
        Me.chkIIncident.AutoSize = True
        Me.chkIIncident.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIIncident.Location = New System.Drawing.Point(263, 55)
        Me.chkIIncident.Name = "chkIIncident"
        Me.chkIIncident.Size = New System.Drawing.Size(64, 17)
        Me.chkIIncident.TabIndex = 12
        Me.chkIIncident.Text = "Incident"
        Me.chkIIncident.UseVisualStyleBackColor = True
        '
        'chkIEmotional
        '
        Me.chkIEmotional.AutoSize = True
        Me.chkIEmotional.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIEmotional.Location = New System.Drawing.Point(478, 55)
        Me.chkIEmotional.Name = "chkIEmotional"
        Me.chkIEmotional.Size = New System.Drawing.Size(192, 17)
        Me.chkIEmotional.TabIndex = 11
        Me.chkIEmotional.Text = "Emotional or psychological damage"
        Me.chkIEmotional.UseVisualStyleBackColor = True
        '
        'chkIAccident
        '
        Me.chkIAccident.AutoSize = True
        Me.chkIAccident.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIAccident.Location = New System.Drawing.Point(21, 78)
        Me.chkIAccident.Name = "chkIAccident"
        Me.chkIAccident.Size = New System.Drawing.Size(68, 17)
        Me.chkIAccident.TabIndex = 10
        Me.chkIAccident.Text = "Accident"
        Me.chkIAccident.UseVisualStyleBackColor = True
        '
        'cmdSeverity
        '
        Me.cmdSeverity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSeverity.Location = New System.Drawing.Point(628, 19)
        Me.cmdSeverity.Name = "cmdSeverity"
        Me.cmdSeverity.Size = New System.Drawing.Size(44, 23)
        Me.cmdSeverity.TabIndex = 5
        Me.cmdSeverity.Text = "Help"
        Me.cmdSeverity.UseVisualStyleBackColor = True
        '
        'cmbISeverity
        '
        Me.cmbISeverity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbISeverity.FormattingEnabled = True
        Me.cmbISeverity.Items.AddRange(New Object() {"Severity rank 1", "Severity rank 2", "Severity rank 3", "Severity rank 4", "Severity rank 5", "Severity rank 6", "Severity rank 7", "Severity rank 8", "Severity rank 9", "Severity rank 10"})
        Me.cmbISeverity.Location = New System.Drawing.Point(495, 20)
        Me.cmbISeverity.Name = "cmbISeverity"
        Me.cmbISeverity.Size = New System.Drawing.Size(127, 21)
        Me.cmbISeverity.TabIndex = 25
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(435, 24)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(45, 13)
        Me.Label55.TabIndex = 2
        Me.Label55.Text = "Severity"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(19, 25)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(48, 13)
        Me.Label54.TabIndex = 1
        Me.Label54.Text = "Location"
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.txtProgtype)
        Me.GroupBox8.Controls.Add(Me.Label121)
        Me.GroupBox8.Controls.Add(Me.txtWeather)
        Me.GroupBox8.Controls.Add(Me.Label60)
        Me.GroupBox8.Controls.Add(Me.CheckBox8)
        Me.GroupBox8.Controls.Add(Me.CheckBox7)
        Me.GroupBox8.Controls.Add(Me.CheckBox6)
        Me.GroupBox8.Controls.Add(Me.CheckBox5)
        Me.GroupBox8.Controls.Add(Me.CheckBox4)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.Black
        Me.GroupBox8.Location = New System.Drawing.Point(18, 156)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(803, 69)
        Me.GroupBox8.TabIndex = 14
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "c) Weather and Programme type "
        '
        'txtProgtype
        '
        Me.txtProgtype.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProgtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProgtype.Location = New System.Drawing.Point(390, 42)
        Me.txtProgtype.MaxLength = 60
        Me.txtProgtype.Name = "txtProgtype"
        Me.txtProgtype.Size = New System.Drawing.Size(391, 21)
        Me.txtProgtype.TabIndex = 27
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.Location = New System.Drawing.Point(293, 44)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(83, 13)
        Me.Label121.TabIndex = 26
        Me.Label121.Text = "Programme type"
        '
        'txtWeather
        '
        Me.txtWeather.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWeather.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeather.Location = New System.Drawing.Point(390, 17)
        Me.txtWeather.MaxLength = 100
        Me.txtWeather.Name = "txtWeather"
        Me.txtWeather.Size = New System.Drawing.Size(391, 20)
        Me.txtWeather.TabIndex = 25
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(293, 21)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(51, 13)
        Me.Label60.TabIndex = 24
        Me.Label60.Text = "Comment"
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox8.Location = New System.Drawing.Point(229, 20)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(51, 17)
        Me.CheckBox8.TabIndex = 23
        Me.CheckBox8.Text = "Wind"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox7.Location = New System.Drawing.Point(123, 40)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(62, 17)
        Me.CheckBox7.TabIndex = 22
        Me.CheckBox7.Text = "Visibility"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox6.Location = New System.Drawing.Point(123, 20)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(84, 17)
        Me.CheckBox6.TabIndex = 21
        Me.CheckBox6.Text = "Precipitation"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.Location = New System.Drawing.Point(21, 40)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(58, 17)
        Me.CheckBox5.TabIndex = 20
        Me.CheckBox5.Text = "Clouds"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(22, 20)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(86, 17)
        Me.CheckBox4.TabIndex = 19
        Me.CheckBox4.Text = "Temperature"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Panel10)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(841, 507)
        Me.TabPage11.TabIndex = 1
        Me.TabPage11.Text = "People involved"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.GroupBox6)
        Me.Panel10.Controls.Add(Me.GroupBox5)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(3, 3)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(835, 501)
        Me.Panel10.TabIndex = 0
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.Label67)
        Me.GroupBox6.Controls.Add(Me.grdInvolved)
        Me.GroupBox6.Controls.Add(Me.grdPersons)
        Me.GroupBox6.Controls.Add(Me.Label69)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.Black
        Me.GroupBox6.Location = New System.Drawing.Point(311, 13)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(503, 323)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Person(s) involved in the incident"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(208, 26)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(318, 13)
        Me.Label67.TabIndex = 3
        Me.Label67.Text = "Person(s) involved in the incident (Right-click on Name to remove)"
        '
        'grdInvolved
        '
        Me.grdInvolved.CheckedImage = CType(resources.GetObject("grdInvolved.CheckedImage"), System.Drawing.Bitmap)
        Me.grdInvolved.Location = New System.Drawing.Point(204, 46)
        Me.grdInvolved.Name = "grdInvolved"
        Me.grdInvolved.Size = New System.Drawing.Size(369, 260)
        Me.grdInvolved.TabIndex = 2
        Me.grdInvolved.UncheckedImage = CType(resources.GetObject("grdInvolved.UncheckedImage"), System.Drawing.Bitmap)
        '
        'grdPersons
        '
        Me.grdPersons.CheckedImage = CType(resources.GetObject("grdPersons.CheckedImage"), System.Drawing.Bitmap)
        Me.grdPersons.Location = New System.Drawing.Point(14, 46)
        Me.grdPersons.Name = "grdPersons"
        Me.grdPersons.Size = New System.Drawing.Size(184, 260)
        Me.grdPersons.TabIndex = 1
        Me.grdPersons.UncheckedImage = CType(resources.GetObject("grdPersons.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(21, 26)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(136, 13)
        Me.Label69.TabIndex = 0
        Me.Label69.Text = "Select from those attending"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.txtTICPosition)
        Me.GroupBox5.Controls.Add(Me.txtTICAge)
        Me.GroupBox5.Controls.Add(Me.txtTICGender)
        Me.GroupBox5.Controls.Add(Me.txtTICname)
        Me.GroupBox5.Controls.Add(Me.Label66)
        Me.GroupBox5.Controls.Add(Me.Label65)
        Me.GroupBox5.Controls.Add(Me.Label63)
        Me.GroupBox5.Controls.Add(Me.Label61)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.Black
        Me.GroupBox5.Location = New System.Drawing.Point(12, 13)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(198, 214)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Person in charge"
        '
        'txtTICPosition
        '
        Me.txtTICPosition.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTICPosition.Location = New System.Drawing.Point(76, 104)
        Me.txtTICPosition.MaxLength = 50
        Me.txtTICPosition.Name = "txtTICPosition"
        Me.txtTICPosition.Size = New System.Drawing.Size(192, 20)
        Me.txtTICPosition.TabIndex = 7
        '
        'txtTICAge
        '
        Me.txtTICAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTICAge.Location = New System.Drawing.Point(76, 75)
        Me.txtTICAge.MaxLength = 2
        Me.txtTICAge.Name = "txtTICAge"
        Me.txtTICAge.Size = New System.Drawing.Size(79, 20)
        Me.txtTICAge.TabIndex = 6
        '
        'txtTICGender
        '
        Me.txtTICGender.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTICGender.Location = New System.Drawing.Point(76, 49)
        Me.txtTICGender.MaxLength = 10
        Me.txtTICGender.Name = "txtTICGender"
        Me.txtTICGender.Size = New System.Drawing.Size(79, 20)
        Me.txtTICGender.TabIndex = 5
        '
        'txtTICname
        '
        Me.txtTICname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTICname.Location = New System.Drawing.Point(76, 23)
        Me.txtTICname.MaxLength = 50
        Me.txtTICname.Name = "txtTICname"
        Me.txtTICname.Size = New System.Drawing.Size(192, 20)
        Me.txtTICname.TabIndex = 4
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(21, 52)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(42, 13)
        Me.Label66.TabIndex = 3
        Me.Label66.Text = "Gender"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(21, 78)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(26, 13)
        Me.Label65.TabIndex = 2
        Me.Label65.Text = "Age"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(21, 107)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(44, 13)
        Me.Label63.TabIndex = 1
        Me.Label63.Text = "Position"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(21, 26)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(35, 13)
        Me.Label61.TabIndex = 0
        Me.Label61.Text = "Name"
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Panel11)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(841, 507)
        Me.TabPage12.TabIndex = 2
        Me.TabPage12.Text = "Narrative and days"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.txtIncidentdetails)
        Me.Panel11.Controls.Add(Me.GroupBox9)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(841, 507)
        Me.Panel11.TabIndex = 0
        '
        'txtIncidentdetails
        '
        Me.txtIncidentdetails.Location = New System.Drawing.Point(23, 114)
        Me.txtIncidentdetails.Multiline = True
        Me.txtIncidentdetails.Name = "txtIncidentdetails"
        Me.txtIncidentdetails.Size = New System.Drawing.Size(679, 309)
        Me.txtIncidentdetails.TabIndex = 4
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.chkEnded)
        Me.GroupBox9.Controls.Add(Me.txtDays)
        Me.GroupBox9.Controls.Add(Me.Label62)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.Black
        Me.GroupBox9.Location = New System.Drawing.Point(19, 16)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(784, 69)
        Me.GroupBox9.TabIndex = 3
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Days lost"
        '
        'chkEnded
        '
        Me.chkEnded.AutoSize = True
        Me.chkEnded.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnded.Location = New System.Drawing.Point(196, 27)
        Me.chkEnded.Name = "chkEnded"
        Me.chkEnded.Size = New System.Drawing.Size(315, 17)
        Me.chkEnded.TabIndex = 6
        Me.chkEnded.Text = "The incident ended participation for the person(s) listed below"
        Me.chkEnded.UseVisualStyleBackColor = True
        '
        'txtDays
        '
        Me.txtDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDays.Location = New System.Drawing.Point(121, 26)
        Me.txtDays.MaxLength = 2
        Me.txtDays.Name = "txtDays"
        Me.txtDays.Size = New System.Drawing.Size(49, 20)
        Me.txtDays.TabIndex = 5
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(15, 29)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(100, 13)
        Me.Label62.TabIndex = 3
        Me.Label62.Text = "Number of days lost"
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.Panel12)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(841, 507)
        Me.TabPage13.TabIndex = 3
        Me.TabPage13.Text = "Follow Up"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.txtFUComment)
        Me.Panel12.Controls.Add(Me.txtFUAction)
        Me.Panel12.Controls.Add(Me.txtFUResponsible)
        Me.Panel12.Controls.Add(Me.txtFUDate)
        Me.Panel12.Controls.Add(Me.txtFUWho)
        Me.Panel12.Controls.Add(Me.Label76)
        Me.Panel12.Controls.Add(Me.Label75)
        Me.Panel12.Controls.Add(Me.Label74)
        Me.Panel12.Controls.Add(Me.Label73)
        Me.Panel12.Controls.Add(Me.Label72)
        Me.Panel12.Controls.Add(Me.Label71)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(841, 507)
        Me.Panel12.TabIndex = 0
        '
        'txtFUComment
        '
        Me.txtFUComment.Location = New System.Drawing.Point(183, 221)
        Me.txtFUComment.Multiline = True
        Me.txtFUComment.Name = "txtFUComment"
        Me.txtFUComment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFUComment.Size = New System.Drawing.Size(360, 82)
        Me.txtFUComment.TabIndex = 10
        '
        'txtFUAction
        '
        Me.txtFUAction.Location = New System.Drawing.Point(183, 92)
        Me.txtFUAction.Multiline = True
        Me.txtFUAction.Name = "txtFUAction"
        Me.txtFUAction.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFUAction.Size = New System.Drawing.Size(360, 69)
        Me.txtFUAction.TabIndex = 7
        '
        'txtFUResponsible
        '
        Me.txtFUResponsible.Location = New System.Drawing.Point(183, 195)
        Me.txtFUResponsible.Name = "txtFUResponsible"
        Me.txtFUResponsible.Size = New System.Drawing.Size(265, 20)
        Me.txtFUResponsible.TabIndex = 9
        '
        'txtFUDate
        '
        Me.txtFUDate.Location = New System.Drawing.Point(183, 169)
        Me.txtFUDate.Name = "txtFUDate"
        Me.txtFUDate.Size = New System.Drawing.Size(265, 20)
        Me.txtFUDate.TabIndex = 8
        '
        'txtFUWho
        '
        Me.txtFUWho.Location = New System.Drawing.Point(183, 63)
        Me.txtFUWho.Name = "txtFUWho"
        Me.txtFUWho.Size = New System.Drawing.Size(265, 20)
        Me.txtFUWho.TabIndex = 6
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(31, 95)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(87, 13)
        Me.Label76.TabIndex = 5
        Me.Label76.Text = "Follow Up Action"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(31, 172)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(30, 13)
        Me.Label75.TabIndex = 4
        Me.Label75.Text = "Date"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(31, 198)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(96, 13)
        Me.Label74.TabIndex = 3
        Me.Label74.Text = "Person responsible"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(31, 224)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(51, 13)
        Me.Label73.TabIndex = 2
        Me.Label73.Text = "Comment"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(31, 66)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(120, 13)
        Me.Label72.TabIndex = 1
        Me.Label72.Text = "Who has been informed"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(20, 16)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(135, 16)
        Me.Label71.TabIndex = 0
        Me.Label71.Text = "Incident Follow Up"
        '
        'cmdPrintIncident
        '
        Me.cmdPrintIncident.Location = New System.Drawing.Point(202, 58)
        Me.cmdPrintIncident.Name = "cmdPrintIncident"
        Me.cmdPrintIncident.Size = New System.Drawing.Size(137, 21)
        Me.cmdPrintIncident.TabIndex = 18
        Me.cmdPrintIncident.Text = "Print incident details"
        Me.cmdPrintIncident.UseVisualStyleBackColor = True
        '
        'cmdDeleteIncident
        '
        Me.cmdDeleteIncident.Location = New System.Drawing.Point(202, 38)
        Me.cmdDeleteIncident.Name = "cmdDeleteIncident"
        Me.cmdDeleteIncident.Size = New System.Drawing.Size(137, 21)
        Me.cmdDeleteIncident.TabIndex = 17
        Me.cmdDeleteIncident.Text = "Delete displayed incident"
        Me.cmdDeleteIncident.UseVisualStyleBackColor = True
        '
        'cmdAddIncident
        '
        Me.cmdAddIncident.Location = New System.Drawing.Point(202, 17)
        Me.cmdAddIncident.Name = "cmdAddIncident"
        Me.cmdAddIncident.Size = New System.Drawing.Size(137, 21)
        Me.cmdAddIncident.TabIndex = 16
        Me.cmdAddIncident.Text = "New incident"
        Me.cmdAddIncident.UseVisualStyleBackColor = True
        '
        'lstIncidents
        '
        Me.lstIncidents.FormattingEnabled = True
        Me.lstIncidents.Location = New System.Drawing.Point(15, 17)
        Me.lstIncidents.Name = "lstIncidents"
        Me.lstIncidents.Size = New System.Drawing.Size(168, 56)
        Me.lstIncidents.TabIndex = 15
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(358, 14)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(428, 91)
        Me.Label58.TabIndex = 5
        Me.Label58.Text = resources.GetString("Label58.Text")
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.Cornsilk
        Me.TabPage7.Controls.Add(Me.Label64)
        Me.TabPage7.Controls.Add(Me.gBox13)
        Me.TabPage7.Controls.Add(Me.cmdDisplayall)
        Me.TabPage7.Controls.Add(Me.cmdSavestudents)
        Me.TabPage7.Controls.Add(Me.cmdRemovehelpers)
        Me.TabPage7.Controls.Add(Me.cmdRemovestudents)
        Me.TabPage7.Controls.Add(Me.cmdSelectall)
        Me.TabPage7.Controls.Add(Me.GroupBox1)
        Me.TabPage7.Controls.Add(Me.Label47)
        Me.TabPage7.Controls.Add(Me.grdHelpers)
        Me.TabPage7.Controls.Add(Me.grdStudents)
        Me.TabPage7.Controls.Add(Me.grdSelect)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(979, 684)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Students"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(99, 566)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(130, 26)
        Me.Label64.TabIndex = 60
        Me.Label64.Text = "Click on a year or class to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "display just those students"
        '
        'gBox13
        '
        Me.gBox13.BackColor = System.Drawing.Color.Yellow
        Me.gBox13.Controls.Add(Me.Label192)
        Me.gBox13.Location = New System.Drawing.Point(27, 210)
        Me.gBox13.Name = "gBox13"
        Me.gBox13.Size = New System.Drawing.Size(254, 47)
        Me.gBox13.TabIndex = 59
        Me.gBox13.TabStop = False
        Me.gBox13.Visible = False
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Location = New System.Drawing.Point(72, 17)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(88, 13)
        Me.Label192.TabIndex = 0
        Me.Label192.Text = "Loading students"
        '
        'cmdDisplayall
        '
        Me.cmdDisplayall.BackColor = System.Drawing.Color.Gold
        Me.cmdDisplayall.Location = New System.Drawing.Point(198, 33)
        Me.cmdDisplayall.Name = "cmdDisplayall"
        Me.cmdDisplayall.Size = New System.Drawing.Size(73, 25)
        Me.cmdDisplayall.TabIndex = 58
        Me.cmdDisplayall.Text = "Display all"
        Me.cmdDisplayall.UseVisualStyleBackColor = False
        Me.cmdDisplayall.Visible = False
        '
        'cmdSavestudents
        '
        Me.cmdSavestudents.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSavestudents.Location = New System.Drawing.Point(303, 598)
        Me.cmdSavestudents.Name = "cmdSavestudents"
        Me.cmdSavestudents.Size = New System.Drawing.Size(401, 25)
        Me.cmdSavestudents.TabIndex = 57
        Me.cmdSavestudents.Text = "Save selections"
        Me.cmdSavestudents.UseVisualStyleBackColor = True
        '
        'cmdRemovehelpers
        '
        Me.cmdRemovehelpers.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdRemovehelpers.Location = New System.Drawing.Point(522, 567)
        Me.cmdRemovehelpers.Name = "cmdRemovehelpers"
        Me.cmdRemovehelpers.Size = New System.Drawing.Size(182, 25)
        Me.cmdRemovehelpers.TabIndex = 56
        Me.cmdRemovehelpers.Text = "Remove all helpers"
        Me.cmdRemovehelpers.UseVisualStyleBackColor = True
        '
        'cmdRemovestudents
        '
        Me.cmdRemovestudents.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdRemovestudents.Location = New System.Drawing.Point(303, 567)
        Me.cmdRemovestudents.Name = "cmdRemovestudents"
        Me.cmdRemovestudents.Size = New System.Drawing.Size(182, 25)
        Me.cmdRemovestudents.TabIndex = 55
        Me.cmdRemovestudents.Text = "Remove all students"
        Me.cmdRemovestudents.UseVisualStyleBackColor = True
        '
        'cmdSelectall
        '
        Me.cmdSelectall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSelectall.Location = New System.Drawing.Point(71, 598)
        Me.cmdSelectall.Name = "cmdSelectall"
        Me.cmdSelectall.Size = New System.Drawing.Size(182, 25)
        Me.cmdSelectall.TabIndex = 54
        Me.cmdSelectall.Text = "Select displayed students"
        Me.cmdSelectall.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optHelpers)
        Me.GroupBox1.Controls.Add(Me.optStudents)
        Me.GroupBox1.Location = New System.Drawing.Point(303, 17)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(387, 39)
        Me.GroupBox1.TabIndex = 53
        Me.GroupBox1.TabStop = False
        '
        'optHelpers
        '
        Me.optHelpers.AutoSize = True
        Me.optHelpers.Location = New System.Drawing.Point(228, 14)
        Me.optHelpers.Name = "optHelpers"
        Me.optHelpers.Size = New System.Drawing.Size(131, 17)
        Me.optHelpers.TabIndex = 1
        Me.optHelpers.Text = "Attach student helpers"
        Me.optHelpers.UseVisualStyleBackColor = True
        '
        'optStudents
        '
        Me.optStudents.AutoSize = True
        Me.optStudents.Checked = True
        Me.optStudents.Location = New System.Drawing.Point(31, 14)
        Me.optStudents.Name = "optStudents"
        Me.optStudents.Size = New System.Drawing.Size(99, 17)
        Me.optStudents.TabIndex = 0
        Me.optStudents.TabStop = True
        Me.optStudents.Text = "Attach students"
        Me.optStudents.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(47, 30)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(140, 26)
        Me.Label47.TabIndex = 52
        Me.Label47.Text = "Select students from this list:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Reselect to deselect)"
        '
        'grdHelpers
        '
        Me.grdHelpers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdHelpers.CheckedImage = CType(resources.GetObject("grdHelpers.CheckedImage"), System.Drawing.Bitmap)
        Me.grdHelpers.Location = New System.Drawing.Point(516, 62)
        Me.grdHelpers.Name = "grdHelpers"
        Me.grdHelpers.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdHelpers.Size = New System.Drawing.Size(174, 481)
        Me.grdHelpers.TabIndex = 2
        Me.grdHelpers.UncheckedImage = CType(resources.GetObject("grdHelpers.UncheckedImage"), System.Drawing.Bitmap)
        '
        'grdStudents
        '
        Me.grdStudents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdStudents.CheckedImage = CType(resources.GetObject("grdStudents.CheckedImage"), System.Drawing.Bitmap)
        Me.grdStudents.Location = New System.Drawing.Point(303, 62)
        Me.grdStudents.Name = "grdStudents"
        Me.grdStudents.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdStudents.Size = New System.Drawing.Size(174, 481)
        Me.grdStudents.TabIndex = 1
        Me.grdStudents.UncheckedImage = CType(resources.GetObject("grdStudents.UncheckedImage"), System.Drawing.Bitmap)
        '
        'grdSelect
        '
        Me.grdSelect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdSelect.CheckedImage = CType(resources.GetObject("grdSelect.CheckedImage"), System.Drawing.Bitmap)
        Me.grdSelect.Location = New System.Drawing.Point(38, 62)
        Me.grdSelect.Name = "grdSelect"
        Me.grdSelect.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdSelect.Size = New System.Drawing.Size(233, 481)
        Me.grdSelect.TabIndex = 0
        Me.grdSelect.UncheckedImage = CType(resources.GetObject("grdSelect.UncheckedImage"), System.Drawing.Bitmap)
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.Cornsilk
        Me.TabPage8.Controls.Add(Me.Panel31)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(979, 684)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "RAMS"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Panel31
        '
        Me.Panel31.Controls.Add(Me.TabControl6)
        Me.Panel31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel31.Location = New System.Drawing.Point(0, 0)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(979, 684)
        Me.Panel31.TabIndex = 0
        '
        'TabControl6
        '
        Me.TabControl6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl6.Controls.Add(Me.TabPage24)
        Me.TabControl6.Controls.Add(Me.TabPage25)
        Me.TabControl6.Controls.Add(Me.TabPage26)
        Me.TabControl6.Controls.Add(Me.TabPage34)
        Me.TabControl6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl6.Location = New System.Drawing.Point(10, 14)
        Me.TabControl6.Name = "TabControl6"
        Me.TabControl6.SelectedIndex = 0
        Me.TabControl6.Size = New System.Drawing.Size(961, 607)
        Me.TabControl6.TabIndex = 0
        '
        'TabPage24
        '
        Me.TabPage24.Controls.Add(Me.Panel32)
        Me.TabPage24.Location = New System.Drawing.Point(4, 25)
        Me.TabPage24.Name = "TabPage24"
        Me.TabPage24.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage24.Size = New System.Drawing.Size(953, 578)
        Me.TabPage24.TabIndex = 0
        Me.TabPage24.Text = "Hazard Assessment and Control"
        Me.TabPage24.UseVisualStyleBackColor = True
        '
        'Panel32
        '
        Me.Panel32.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel32.Controls.Add(Me.Label207)
        Me.Panel32.Controls.Add(Me.Label203)
        Me.Panel32.Controls.Add(Me.Label180)
        Me.Panel32.Controls.Add(Me.grdChosen)
        Me.Panel32.Controls.Add(Me.grdHazards)
        Me.Panel32.Controls.Add(Me.Label181)
        Me.Panel32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel32.Location = New System.Drawing.Point(3, 3)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(947, 572)
        Me.Panel32.TabIndex = 0
        '
        'Label207
        '
        Me.Label207.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label207.AutoSize = True
        Me.Label207.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label207.Location = New System.Drawing.Point(12, 514)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(191, 32)
        Me.Label207.TabIndex = 41
        Me.Label207.Text = "* Entries in this list are set via" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Configuration / Hazards register"
        '
        'Label203
        '
        Me.Label203.AutoSize = True
        Me.Label203.BackColor = System.Drawing.Color.Yellow
        Me.Label203.Location = New System.Drawing.Point(509, 16)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(292, 16)
        Me.Label203.TabIndex = 40
        Me.Label203.Text = "Double-click in a blank field to add your own"
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label180.Location = New System.Drawing.Point(198, 19)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(198, 14)
        Me.Label180.TabIndex = 39
        Me.Label180.Text = "Selected hazards for this event"
        '
        'grdChosen
        '
        Me.grdChosen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdChosen.AutoSize = True
        Me.grdChosen.BackColor1 = System.Drawing.SystemColors.ActiveBorder
        Me.grdChosen.BackColorFixed = System.Drawing.Color.Goldenrod
        Me.grdChosen.CellBorderColorFixed = System.Drawing.Color.Transparent
        Me.grdChosen.CheckedImage = CType(resources.GetObject("grdChosen.CheckedImage"), System.Drawing.Bitmap)
        Me.grdChosen.Cols = 4
        Me.grdChosen.DefaultFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdChosen.ExtendLastCol = True
        Me.grdChosen.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdChosen.Location = New System.Drawing.Point(201, 49)
        Me.grdChosen.Name = "grdChosen"
        Me.grdChosen.Size = New System.Drawing.Size(734, 497)
        Me.grdChosen.TabIndex = 38
        Me.grdChosen.UncheckedImage = CType(resources.GetObject("grdChosen.UncheckedImage"), System.Drawing.Bitmap)
        '
        'grdHazards
        '
        Me.grdHazards.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdHazards.AutoSize = True
        Me.grdHazards.BackColor1 = System.Drawing.SystemColors.InactiveBorder
        Me.grdHazards.BackColorFixed = System.Drawing.Color.Goldenrod
        Me.grdHazards.CellBorderColorFixed = System.Drawing.Color.Transparent
        Me.grdHazards.CheckedImage = CType(resources.GetObject("grdHazards.CheckedImage"), System.Drawing.Bitmap)
        Me.grdHazards.Cols = 4
        Me.grdHazards.DefaultFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdHazards.ExtendLastCol = True
        Me.grdHazards.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdHazards.Location = New System.Drawing.Point(15, 49)
        Me.grdHazards.Name = "grdHazards"
        Me.grdHazards.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdHazards.Size = New System.Drawing.Size(240, 461)
        Me.grdHazards.TabIndex = 37
        Me.grdHazards.UncheckedImage = CType(resources.GetObject("grdHazards.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label181.Location = New System.Drawing.Point(12, 18)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(144, 14)
        Me.Label181.TabIndex = 35
        Me.Label181.Text = "Select hazards from *:"
        '
        'TabPage25
        '
        Me.TabPage25.Controls.Add(Me.Panel33)
        Me.TabPage25.Location = New System.Drawing.Point(4, 25)
        Me.TabPage25.Name = "TabPage25"
        Me.TabPage25.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage25.Size = New System.Drawing.Size(953, 578)
        Me.TabPage25.TabIndex = 1
        Me.TabPage25.Text = "Risk Management Plan"
        Me.TabPage25.UseVisualStyleBackColor = True
        '
        'Panel33
        '
        Me.Panel33.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel33.Controls.Add(Me.TabControl7)
        Me.Panel33.Controls.Add(Me.Label164)
        Me.Panel33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel33.Location = New System.Drawing.Point(3, 3)
        Me.Panel33.Name = "Panel33"
        Me.Panel33.Size = New System.Drawing.Size(947, 572)
        Me.Panel33.TabIndex = 1
        '
        'TabControl7
        '
        Me.TabControl7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl7.Controls.Add(Me.TabPage31)
        Me.TabControl7.Controls.Add(Me.TabPage27)
        Me.TabControl7.Controls.Add(Me.TabPage28)
        Me.TabControl7.Controls.Add(Me.TabPage29)
        Me.TabControl7.Controls.Add(Me.TabPage30)
        Me.TabControl7.Controls.Add(Me.TabPage32)
        Me.TabControl7.Controls.Add(Me.TabPage33)
        Me.TabControl7.Location = New System.Drawing.Point(16, 63)
        Me.TabControl7.Name = "TabControl7"
        Me.TabControl7.SelectedIndex = 0
        Me.TabControl7.Size = New System.Drawing.Size(916, 498)
        Me.TabControl7.TabIndex = 1
        '
        'TabPage31
        '
        Me.TabPage31.Controls.Add(Me.Label173)
        Me.TabPage31.Controls.Add(Me.grdRisks)
        Me.TabPage31.Location = New System.Drawing.Point(4, 25)
        Me.TabPage31.Name = "TabPage31"
        Me.TabPage31.Size = New System.Drawing.Size(908, 469)
        Me.TabPage31.TabIndex = 4
        Me.TabPage31.Text = "Risks"
        Me.TabPage31.UseVisualStyleBackColor = True
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(15, 18)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(289, 16)
        Me.Label173.TabIndex = 1
        Me.Label173.Text = "Enter any Risks (significant potential loses)"
        '
        'grdRisks
        '
        Me.grdRisks.CheckedImage = CType(resources.GetObject("grdRisks.CheckedImage"), System.Drawing.Bitmap)
        Me.grdRisks.DefaultFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdRisks.ExtendLastCol = True
        Me.grdRisks.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdRisks.Location = New System.Drawing.Point(14, 51)
        Me.grdRisks.Name = "grdRisks"
        Me.grdRisks.Size = New System.Drawing.Size(452, 330)
        Me.grdRisks.TabIndex = 0
        Me.grdRisks.UncheckedImage = CType(resources.GetObject("grdRisks.UncheckedImage"), System.Drawing.Bitmap)
        '
        'TabPage27
        '
        Me.TabPage27.Controls.Add(Me.Label166)
        Me.TabPage27.Controls.Add(Me.Label165)
        Me.TabPage27.Controls.Add(Me.grdPeopleselected)
        Me.TabPage27.Controls.Add(Me.grdPeoplefrom)
        Me.TabPage27.Location = New System.Drawing.Point(4, 25)
        Me.TabPage27.Name = "TabPage27"
        Me.TabPage27.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage27.Size = New System.Drawing.Size(908, 469)
        Me.TabPage27.TabIndex = 0
        Me.TabPage27.Text = "People"
        Me.TabPage27.UseVisualStyleBackColor = True
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(313, 11)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(311, 16)
        Me.Label166.TabIndex = 3
        Me.Label166.Text = "Selected People RAMS - Right-click to deselect"
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Location = New System.Drawing.Point(17, 11)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(180, 16)
        Me.Label165.TabIndex = 2
        Me.Label165.Text = "Select People RAMS from :"
        '
        'grdPeopleselected
        '
        Me.grdPeopleselected.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPeopleselected.CheckedImage = CType(resources.GetObject("grdPeopleselected.CheckedImage"), System.Drawing.Bitmap)
        Me.grdPeopleselected.ExtendLastCol = True
        Me.grdPeopleselected.Location = New System.Drawing.Point(304, 39)
        Me.grdPeopleselected.Name = "grdPeopleselected"
        Me.grdPeopleselected.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdPeopleselected.Size = New System.Drawing.Size(407, 431)
        Me.grdPeopleselected.TabIndex = 1
        Me.grdPeopleselected.UncheckedImage = CType(resources.GetObject("grdPeopleselected.UncheckedImage"), System.Drawing.Bitmap)
        '
        'grdPeoplefrom
        '
        Me.grdPeoplefrom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdPeoplefrom.CheckedImage = CType(resources.GetObject("grdPeoplefrom.CheckedImage"), System.Drawing.Bitmap)
        Me.grdPeoplefrom.ExtendLastCol = True
        Me.grdPeoplefrom.Location = New System.Drawing.Point(15, 39)
        Me.grdPeoplefrom.Name = "grdPeoplefrom"
        Me.grdPeoplefrom.ReadonlyFocusRect = CType(0, FlexCell.FocusRectEnum)
        Me.grdPeoplefrom.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdPeoplefrom.Size = New System.Drawing.Size(283, 431)
        Me.grdPeoplefrom.TabIndex = 0
        Me.grdPeoplefrom.UncheckedImage = CType(resources.GetObject("grdPeoplefrom.UncheckedImage"), System.Drawing.Bitmap)
        '
        'TabPage28
        '
        Me.TabPage28.Controls.Add(Me.Label167)
        Me.TabPage28.Controls.Add(Me.Label168)
        Me.TabPage28.Controls.Add(Me.grdEquipmentselected)
        Me.TabPage28.Controls.Add(Me.grdEquipmentfrom)
    End Sub


End Class

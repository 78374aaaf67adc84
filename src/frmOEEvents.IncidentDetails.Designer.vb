Partial Class frmOEEvents
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOEEvents))
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(171, 463)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(86, 20)
        Me.PictureBox3.TabIndex = 5
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'cmdUpdateStrengths
        '
        Me.cmdUpdateStrengths.Location = New System.Drawing.Point(142, 80)
        Me.cmdUpdateStrengths.Name = "cmdUpdateStrengths"
        Me.cmdUpdateStrengths.Size = New System.Drawing.Size(23, 22)
        Me.cmdUpdateStrengths.TabIndex = 3
        Me.cmdUpdateStrengths.Text = "..."
        Me.cmdUpdateStrengths.UseVisualStyleBackColor = True
        '
        'CmdSavestrengths
        '
        Me.CmdSavestrengths.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdSavestrengths.Location = New System.Drawing.Point(26, 558)
        Me.CmdSavestrengths.Name = "CmdSavestrengths"
        Me.CmdSavestrengths.Size = New System.Drawing.Size(203, 39)
        Me.CmdSavestrengths.TabIndex = 4
        Me.CmdSavestrengths.Text = "Save these criteria as default " & vbCrLf & "strengths for other events"
        Me.CmdSavestrengths.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(19, 15)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(581, 39)
        Me.Label46.TabIndex = 0
        Me.Label46.Text = resources.GetString("Label46.Text")
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(171, 239)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(86, 20)
        Me.PictureBox4.TabIndex = 6
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'grdStrengths
        '
        Me.grdStrengths.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdStrengths.CheckedImage = CType(resources.GetObject("grdStrengths.CheckedImage"), System.Drawing.Bitmap)
        Me.grdStrengths.FrozenCols = 2
        Me.grdStrengths.LeftCol = 3
        Me.grdStrengths.Location = New System.Drawing.Point(26, 71)
        Me.grdStrengths.Name = "grdStrengths"
        Me.grdStrengths.Size = New System.Drawing.Size(139, 481)
        Me.grdStrengths.TabIndex = 1
        Me.grdStrengths.UncheckedImage = CType(resources.GetObject("grdStrengths.UncheckedImage"), System.Drawing.Bitmap)
        '
        'TabPage37
        '
        Me.TabPage37.Controls.Add(Me.Panel40)
        Me.TabPage37.Location = New System.Drawing.Point(4, 22)
        Me.TabPage37.Name = "TabPage37"
        Me.TabPage37.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage37.Size = New System.Drawing.Size(971, 658)
        Me.TabPage37.TabIndex = 1
        Me.TabPage37.Text = "Roles"
        Me.TabPage37.UseVisualStyleBackColor = True
        '
        'Panel40
        '
        Me.Panel40.BackColor = System.Drawing.Color.Cornsilk
        Me.Panel40.Controls.Add(Me.cmdUpdateRoles)
        Me.Panel40.Controls.Add(Me.cmdSaveRoles)
        Me.Panel40.Controls.Add(Me.grdRoles)
        Me.Panel40.Controls.Add(Me.Label48)
        Me.Panel40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel40.Location = New System.Drawing.Point(3, 3)
        Me.Panel40.Name = "Panel40"
        Me.Panel40.Size = New System.Drawing.Size(965, 652)
        Me.Panel40.TabIndex = 1
        '
        'cmdUpdateRoles
        '
        Me.cmdUpdateRoles.Location = New System.Drawing.Point(133, 64)
        Me.cmdUpdateRoles.Name = "cmdUpdateRoles"
        Me.cmdUpdateRoles.Size = New System.Drawing.Size(23, 22)
        Me.cmdUpdateRoles.TabIndex = 14
        Me.cmdUpdateRoles.Text = "..."
        Me.cmdUpdateRoles.UseVisualStyleBackColor = True
        '
        'cmdSaveRoles
        '
        Me.cmdSaveRoles.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSaveRoles.Location = New System.Drawing.Point(17, 549)
        Me.cmdSaveRoles.Name = "cmdSaveRoles"
        Me.cmdSaveRoles.Size = New System.Drawing.Size(203, 39)
        Me.cmdSaveRoles.TabIndex = 13
        Me.cmdSaveRoles.Text = "Save these criteria as default " & vbCrLf & "roles for other events"
        Me.cmdSaveRoles.UseVisualStyleBackColor = True
        '
        'grdRoles
        '
        Me.grdRoles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdRoles.CheckedImage = CType(resources.GetObject("grdRoles.CheckedImage"), System.Drawing.Bitmap)
        Me.grdRoles.FrozenCols = 2
        Me.grdRoles.LeftCol = 3
        Me.grdRoles.Location = New System.Drawing.Point(17, 64)
        Me.grdRoles.Name = "grdRoles"
        Me.grdRoles.Size = New System.Drawing.Size(139, 479)
        Me.grdRoles.TabIndex = 12
        Me.grdRoles.UncheckedImage = CType(resources.GetObject("grdRoles.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(14, 12)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(581, 39)
        Me.Label48.TabIndex = 2
        Me.Label48.Text = resources.GetString("Label48.Text")
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel7)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(979, 684)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Senior"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Cornsilk
        Me.Panel7.Controls.Add(Me.Label186)
        Me.Panel7.Controls.Add(Me.cmdUpdateSeniors)
        Me.Panel7.Controls.Add(Me.lblSComment)
        Me.Panel7.Controls.Add(Me.txtSComment)
        Me.Panel7.Controls.Add(Me.lblStudent)
        Me.Panel7.Controls.Add(Me.grdHstudents)
        Me.Panel7.Controls.Add(Me.grdSeniors)
        Me.Panel7.Controls.Add(Me.Label68)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(979, 684)
        Me.Panel7.TabIndex = 1
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label186.Location = New System.Drawing.Point(499, 23)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(173, 15)
        Me.Label186.TabIndex = 19
        Me.Label186.Text = "Rating scale : 1 = low  5 = high"
        '
        'cmdUpdateSeniors
        '
        Me.cmdUpdateSeniors.Location = New System.Drawing.Point(379, 44)
        Me.cmdUpdateSeniors.Name = "cmdUpdateSeniors"
        Me.cmdUpdateSeniors.Size = New System.Drawing.Size(23, 22)
        Me.cmdUpdateSeniors.TabIndex = 18
        Me.cmdUpdateSeniors.Text = "..."
        Me.cmdUpdateSeniors.UseVisualStyleBackColor = True
        '
        'lblSComment
        '
        Me.lblSComment.AutoSize = True
        Me.lblSComment.Location = New System.Drawing.Point(152, 488)
        Me.lblSComment.Name = "lblSComment"
        Me.lblSComment.Size = New System.Drawing.Size(51, 13)
        Me.lblSComment.TabIndex = 17
        Me.lblSComment.Text = "Comment"
        '
        'txtSComment
        '
        Me.txtSComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSComment.Location = New System.Drawing.Point(225, 485)
        Me.txtSComment.Multiline = True
        Me.txtSComment.Name = "txtSComment"
        Me.txtSComment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSComment.Size = New System.Drawing.Size(597, 101)
        Me.txtSComment.TabIndex = 16
        '
        'lblStudent
        '
        Me.lblStudent.AutoSize = True
        Me.lblStudent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStudent.Location = New System.Drawing.Point(222, 23)
        Me.lblStudent.Name = "lblStudent"
        Me.lblStudent.Size = New System.Drawing.Size(64, 15)
        Me.lblStudent.TabIndex = 15
        Me.lblStudent.Text = "Student :"
        '
        'grdHstudents
        '
        Me.grdHstudents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdHstudents.CheckedImage = CType(resources.GetObject("grdHstudents.CheckedImage"), System.Drawing.Bitmap)
        Me.grdHstudents.Location = New System.Drawing.Point(30, 109)
        Me.grdHstudents.Name = "grdHstudents"
        Me.grdHstudents.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdHstudents.Size = New System.Drawing.Size(172, 365)
        Me.grdHstudents.TabIndex = 14
        Me.grdHstudents.UncheckedImage = CType(resources.GetObject("grdHstudents.UncheckedImage"), System.Drawing.Bitmap)
        '
        'grdSeniors
        '
        Me.grdSeniors.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSeniors.CheckedImage = CType(resources.GetObject("grdSeniors.CheckedImage"), System.Drawing.Bitmap)
        Me.grdSeniors.FrozenCols = 2
        Me.grdSeniors.LeftCol = 3
        Me.grdSeniors.Location = New System.Drawing.Point(225, 44)
        Me.grdSeniors.Name = "grdSeniors"
        Me.grdSeniors.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdSeniors.Size = New System.Drawing.Size(651, 430)
        Me.grdSeniors.TabIndex = 12
        Me.grdSeniors.UncheckedImage = CType(resources.GetObject("grdSeniors.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(29, 44)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(174, 52)
        Me.Label68.TabIndex = 0
        Me.Label68.Text = "Select a senior student from the list" & vbCrLf & "and record his or her scores on the " & vbCrLf & "chart.  The final chart enter is a " & vbCrLf & "comment area."
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Panel8)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(979, 684)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Incidents"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Cornsilk
        Me.Panel8.Controls.Add(Me.TabControl2)
        Me.Panel8.Controls.Add(Me.cmdPrintIncident)
        Me.Panel8.Controls.Add(Me.cmdDeleteIncident)
        Me.Panel8.Controls.Add(Me.cmdAddIncident)
        Me.Panel8.Controls.Add(Me.lstIncidents)
        Me.Panel8.Controls.Add(Me.Label58)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(979, 684)
        Me.Panel8.TabIndex = 1
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage10)
        Me.TabControl2.Controls.Add(Me.TabPage11)
        Me.TabControl2.Controls.Add(Me.TabPage12)
        Me.TabControl2.Controls.Add(Me.TabPage13)
        Me.TabControl2.Location = New System.Drawing.Point(15, 83)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(849, 533)
        Me.TabControl2.TabIndex = 19
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Panel9)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(841, 507)
        Me.TabPage10.TabIndex = 0
        Me.TabPage10.Text = "Incident details"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.GroupBox4)
        Me.Panel9.Controls.Add(Me.GroupBox3)
        Me.Panel9.Controls.Add(Me.GroupBox7)
        Me.Panel9.Controls.Add(Me.GroupBox2)
        Me.Panel9.Controls.Add(Me.GroupBox8)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(3, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(835, 501)
        Me.Panel9.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.txtOtheractivity)
        Me.GroupBox4.Controls.Add(Me.CheckBox55)
        Me.GroupBox4.Controls.Add(Me.CheckBox48)
        Me.GroupBox4.Controls.Add(Me.CheckBox49)
        Me.GroupBox4.Controls.Add(Me.CheckBox50)
        Me.GroupBox4.Controls.Add(Me.CheckBox51)
        Me.GroupBox4.Controls.Add(Me.CheckBox44)
        Me.GroupBox4.Controls.Add(Me.CheckBox45)
        Me.GroupBox4.Controls.Add(Me.CheckBox46)
        Me.GroupBox4.Controls.Add(Me.CheckBox47)
        Me.GroupBox4.Controls.Add(Me.CheckBox40)
        Me.GroupBox4.Controls.Add(Me.CheckBox41)
        Me.GroupBox4.Controls.Add(Me.CheckBox42)
        Me.GroupBox4.Controls.Add(Me.CheckBox43)
        Me.GroupBox4.Controls.Add(Me.CheckBox36)
        Me.GroupBox4.Controls.Add(Me.CheckBox37)
        Me.GroupBox4.Controls.Add(Me.CheckBox38)
        Me.GroupBox4.Controls.Add(Me.CheckBox39)
        Me.GroupBox4.Controls.Add(Me.CheckBox35)
        Me.GroupBox4.Controls.Add(Me.CheckBox34)
        Me.GroupBox4.Controls.Add(Me.CheckBox33)
        Me.GroupBox4.Controls.Add(Me.CheckBox32)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(17, 322)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(804, 117)
        Me.GroupBox4.TabIndex = 17
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "e)  Activity being taken at the time"
        '
        'txtOtheractivity
        '
        Me.txtOtheractivity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtheractivity.Location = New System.Drawing.Point(581, 41)
        Me.txtOtheractivity.MaxLength = 30
        Me.txtOtheractivity.Name = "txtOtheractivity"
        Me.txtOtheractivity.Size = New System.Drawing.Size(89, 20)
        Me.txtOtheractivity.TabIndex = 59
        '
        'CheckBox55
        '
        Me.CheckBox55.AutoSize = True
        Me.CheckBox55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox55.Location = New System.Drawing.Point(581, 18)
        Me.CheckBox55.Name = "CheckBox55"
        Me.CheckBox55.Size = New System.Drawing.Size(52, 17)
        Me.CheckBox55.TabIndex = 58
        Me.CheckBox55.Text = "Other"
        Me.CheckBox55.UseVisualStyleBackColor = True
        '
        'CheckBox48
        '
        Me.CheckBox48.AutoSize = True
        Me.CheckBox48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox48.Location = New System.Drawing.Point(462, 52)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox48.TabIndex = 57
        Me.CheckBox48.Text = "Vehicle"
        Me.CheckBox48.UseVisualStyleBackColor = True
        '
        'CheckBox49
        '
        Me.CheckBox49.AutoSize = True
        Me.CheckBox49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox49.Location = New System.Drawing.Point(462, 69)
        Me.CheckBox49.Name = "CheckBox49"
        Me.CheckBox49.Size = New System.Drawing.Size(104, 17)
        Me.CheckBox49.TabIndex = 56
        Me.CheckBox49.Text = "Work placement"
        Me.CheckBox49.UseVisualStyleBackColor = True
        '
        'CheckBox50
        '
        Me.CheckBox50.AutoSize = True
        Me.CheckBox50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox50.Location = New System.Drawing.Point(147, 35)
        Me.CheckBox50.Name = "CheckBox50"
        Me.CheckBox50.Size = New System.Drawing.Size(86, 17)
        Me.CheckBox50.TabIndex = 55
        Me.CheckBox50.Text = "Other school"
        Me.CheckBox50.UseVisualStyleBackColor = True
        '
        'CheckBox51
        '
        Me.CheckBox51.AutoSize = True
        Me.CheckBox51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox51.Location = New System.Drawing.Point(462, 35)
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox51.TabIndex = 54
        Me.CheckBox51.Text = "Travel"
        Me.CheckBox51.UseVisualStyleBackColor = True
        '
        'CheckBox44
        '
        Me.CheckBox44.AutoSize = True
        Me.CheckBox44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox44.Location = New System.Drawing.Point(364, 52)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Size = New System.Drawing.Size(64, 17)
        Me.CheckBox44.TabIndex = 53
        Me.CheckBox44.Text = "Stadium"
        Me.CheckBox44.UseVisualStyleBackColor = True
        '
        'CheckBox45
        '
        Me.CheckBox45.AutoSize = True
        Me.CheckBox45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox45.Location = New System.Drawing.Point(364, 69)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.Size = New System.Drawing.Size(49, 17)
        Me.CheckBox45.TabIndex = 52
        Me.CheckBox45.Text = "Farm"
        Me.CheckBox45.UseVisualStyleBackColor = True
        '
        'CheckBox46
        '
        Me.CheckBox46.AutoSize = True
        Me.CheckBox46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox46.Location = New System.Drawing.Point(462, 18)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.Size = New System.Drawing.Size(92, 17)
        Me.CheckBox46.TabIndex = 51
        Me.CheckBox46.Text = "Work shadow"
        Me.CheckBox46.UseVisualStyleBackColor = True
        '
        'CheckBox47
        '
        Me.CheckBox47.AutoSize = True
        Me.CheckBox47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox47.Location = New System.Drawing.Point(364, 35)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.Size = New System.Drawing.Size(92, 17)
        Me.CheckBox47.TabIndex = 50
        Me.CheckBox47.Text = "Sports ground"
        Me.CheckBox47.UseVisualStyleBackColor = True
        '
        'CheckBox40
        '
        Me.CheckBox40.AutoSize = True
        Me.CheckBox40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox40.Location = New System.Drawing.Point(255, 52)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(70, 17)
        Me.CheckBox40.TabIndex = 49
        Me.CheckBox40.Text = "Fast food"
        Me.CheckBox40.UseVisualStyleBackColor = True
        '
        'CheckBox41
        '
        Me.CheckBox41.AutoSize = True
        Me.CheckBox41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox41.Location = New System.Drawing.Point(255, 69)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(102, 17)
        Me.CheckBox41.TabIndex = 48
        Me.CheckBox41.Text = "Accommodation"
        Me.CheckBox41.UseVisualStyleBackColor = True
        '
        'CheckBox42
        '
        Me.CheckBox42.AutoSize = True
        Me.CheckBox42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox42.Location = New System.Drawing.Point(364, 18)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox42.TabIndex = 47
        Me.CheckBox42.Text = "Marae"
        Me.CheckBox42.UseVisualStyleBackColor = True
        '
        'CheckBox43
        '
        Me.CheckBox43.AutoSize = True
        Me.CheckBox43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox43.Location = New System.Drawing.Point(255, 35)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox43.TabIndex = 46
        Me.CheckBox43.Text = "Restaurant"
        Me.CheckBox43.UseVisualStyleBackColor = True
        '
        'CheckBox36
        '
        Me.CheckBox36.AutoSize = True
        Me.CheckBox36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox36.Location = New System.Drawing.Point(147, 52)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(82, 17)
        Me.CheckBox36.TabIndex = 45
        Me.CheckBox36.Text = "Tertiary visit"
        Me.CheckBox36.UseVisualStyleBackColor = True
        '
        'CheckBox37
        '
        Me.CheckBox37.AutoSize = True
        Me.CheckBox37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox37.Location = New System.Drawing.Point(147, 69)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox37.TabIndex = 44
        Me.CheckBox37.Text = "Museum"
        Me.CheckBox37.UseVisualStyleBackColor = True
        '
        'CheckBox38
        '
        Me.CheckBox38.AutoSize = True
        Me.CheckBox38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox38.Location = New System.Drawing.Point(255, 18)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(72, 17)
        Me.CheckBox38.TabIndex = 43
        Me.CheckBox38.Text = "Art gallery"
        Me.CheckBox38.UseVisualStyleBackColor = True
        '
        'CheckBox39
        '
        Me.CheckBox39.AutoSize = True
        Me.CheckBox39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox39.Location = New System.Drawing.Point(147, 18)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(96, 17)
        Me.CheckBox39.TabIndex = 42
        Me.CheckBox39.Text = "Swimming pool"
        Me.CheckBox39.UseVisualStyleBackColor = True
        '
        'CheckBox35
        '
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox35.Location = New System.Drawing.Point(19, 35)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(120, 17)
        Me.CheckBox35.TabIndex = 41
        Me.CheckBox35.Text = "Heavy industrial site"
        Me.CheckBox35.UseVisualStyleBackColor = True
        '
        'CheckBox34
        '
        Me.CheckBox34.AutoSize = True
        Me.CheckBox34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox34.Location = New System.Drawing.Point(19, 52)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(96, 17)
        Me.CheckBox34.TabIndex = 40
        Me.CheckBox34.Text = "Production line"
        Me.CheckBox34.UseVisualStyleBackColor = True
        '
        'CheckBox33
        '
        Me.CheckBox33.AutoSize = True
        Me.CheckBox33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox33.Location = New System.Drawing.Point(19, 70)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(79, 17)
        Me.CheckBox33.TabIndex = 39
        Me.CheckBox33.Text = "Retail shop"
        Me.CheckBox33.UseVisualStyleBackColor = True
        '
        'CheckBox32
        '
        Me.CheckBox32.AutoSize = True
        Me.CheckBox32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox32.Location = New System.Drawing.Point(19, 18)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(82, 17)
        Me.CheckBox32.TabIndex = 38
        Me.CheckBox32.Text = "Factory visit"
        Me.CheckBox32.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.txtOtherillness)
        Me.GroupBox3.Controls.Add(Me.CheckBox31)
        Me.GroupBox3.Controls.Add(Me.CheckBox30)
        Me.GroupBox3.Controls.Add(Me.CheckBox29)
        Me.GroupBox3.Controls.Add(Me.CheckBox28)
        Me.GroupBox3.Controls.Add(Me.CheckBox27)
        Me.GroupBox3.Controls.Add(Me.CheckBox26)
        Me.GroupBox3.Controls.Add(Me.CheckBox25)
        Me.GroupBox3.Controls.Add(Me.CheckBox24)
        Me.GroupBox3.Controls.Add(Me.CheckBox23)
        Me.GroupBox3.Controls.Add(Me.CheckBox22)
        Me.GroupBox3.Controls.Add(Me.CheckBox21)
        Me.GroupBox3.Controls.Add(Me.CheckBox20)
        Me.GroupBox3.Controls.Add(Me.CheckBox19)
        Me.GroupBox3.Controls.Add(Me.CheckBox18)
        Me.GroupBox3.Controls.Add(Me.CheckBox17)
        Me.GroupBox3.Controls.Add(Me.CheckBox16)
        Me.GroupBox3.Controls.Add(Me.CheckBox15)
        Me.GroupBox3.Controls.Add(Me.CheckBox14)
        Me.GroupBox3.Controls.Add(Me.CheckBox13)
        Me.GroupBox3.Controls.Add(Me.CheckBox12)
        Me.GroupBox3.Controls.Add(Me.CheckBox11)
        Me.GroupBox3.Controls.Add(Me.CheckBox10)
        Me.GroupBox3.Controls.Add(Me.CheckBox9)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(17, 225)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(804, 91)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "d) Type of Illness / Injury"
        '
        'txtOtherillness
        '
        Me.txtOtherillness.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherillness.Location = New System.Drawing.Point(598, 52)
        Me.txtOtherillness.MaxLength = 30
        Me.txtOtherillness.Name = "txtOtherillness"
        Me.txtOtherillness.Size = New System.Drawing.Size(72, 20)
        Me.txtOtherillness.TabIndex = 45
        '
        'CheckBox31
        '
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox31.Location = New System.Drawing.Point(117, 35)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox31.TabIndex = 44
        Me.CheckBox31.Text = "Fatigue"
        Me.CheckBox31.UseVisualStyleBackColor = True
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox30.Location = New System.Drawing.Point(117, 52)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(69, 17)
        Me.CheckBox30.TabIndex = 43
        Me.CheckBox30.Text = "Puncture"
        Me.CheckBox30.UseVisualStyleBackColor = True
        '
        'CheckBox29
        '
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox29.Location = New System.Drawing.Point(447, 18)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(57, 17)
        Me.CheckBox29.TabIndex = 42
        Me.CheckBox29.Text = "Allergy"
        Me.CheckBox29.UseVisualStyleBackColor = True
        '
        'CheckBox28
        '
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox28.Location = New System.Drawing.Point(228, 54)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(85, 17)
        Me.CheckBox28.TabIndex = 41
        Me.CheckBox28.Text = "Hypothermia"
        Me.CheckBox28.UseVisualStyleBackColor = True
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox27.Location = New System.Drawing.Point(228, 36)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(74, 17)
        Me.CheckBox27.TabIndex = 40
        Me.CheckBox27.Text = "Cold injury"
        Me.CheckBox27.UseVisualStyleBackColor = True
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox26.Location = New System.Drawing.Point(117, 69)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox26.TabIndex = 39
        Me.CheckBox26.Text = "Sprain"
        Me.CheckBox26.UseVisualStyleBackColor = True
        '
        'CheckBox25
        '
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox25.Location = New System.Drawing.Point(19, 69)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox25.TabIndex = 38
        Me.CheckBox25.Text = "Brusing"
        Me.CheckBox25.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox24.Location = New System.Drawing.Point(228, 70)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(88, 17)
        Me.CheckBox24.TabIndex = 37
        Me.CheckBox24.Text = "Hyperthermia"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox23.Location = New System.Drawing.Point(334, 52)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox23.TabIndex = 36
        Me.CheckBox23.Text = "Asthma"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox22.Location = New System.Drawing.Point(19, 52)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox22.TabIndex = 35
        Me.CheckBox22.Text = "Concussion"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox21.Location = New System.Drawing.Point(447, 34)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(62, 17)
        Me.CheckBox21.TabIndex = 34
        Me.CheckBox21.Text = "Cardiac"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox20.Location = New System.Drawing.Point(19, 35)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox20.TabIndex = 33
        Me.CheckBox20.Text = "Burn"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox19.Location = New System.Drawing.Point(334, 34)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(79, 17)
        Me.CheckBox19.TabIndex = 32
        Me.CheckBox19.Text = "Respiratory"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox18.Location = New System.Drawing.Point(228, 18)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(53, 17)
        Me.CheckBox18.TabIndex = 31
        Me.CheckBox18.Text = "Strain"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox17.Location = New System.Drawing.Point(334, 18)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(98, 17)
        Me.CheckBox17.TabIndex = 30
        Me.CheckBox17.Text = "Gastrointestinal"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox16.Location = New System.Drawing.Point(19, 18)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(67, 17)
        Me.CheckBox16.TabIndex = 29
        Me.CheckBox16.Text = "Abrasion"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox15.Location = New System.Drawing.Point(540, 18)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(72, 17)
        Me.CheckBox15.TabIndex = 28
        Me.CheckBox15.Text = "Fever/Flu"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox14.Location = New System.Drawing.Point(540, 36)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(72, 17)
        Me.CheckBox14.TabIndex = 27
        Me.CheckBox14.Text = "Dermatitis"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox13.Location = New System.Drawing.Point(540, 54)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(52, 17)
        Me.CheckBox13.TabIndex = 26
        Me.CheckBox13.Text = "Other"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox12.Location = New System.Drawing.Point(334, 70)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(67, 17)
        Me.CheckBox12.TabIndex = 25
        Me.CheckBox12.Text = "Infection"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox11.Location = New System.Drawing.Point(447, 52)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(72, 17)
        Me.CheckBox11.TabIndex = 24
        Me.CheckBox11.Text = "Menstrual"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox10.Location = New System.Drawing.Point(447, 69)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(65, 17)
        Me.CheckBox10.TabIndex = 23
        Me.CheckBox10.Text = "Unrinary"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox9.Location = New System.Drawing.Point(117, 18)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(99, 17)
        Me.CheckBox9.TabIndex = 22
        Me.CheckBox9.Text = "Laceration.cuts"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.lblINumber)
        Me.GroupBox7.Controls.Add(Me.lblIdetails)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.Black
        Me.GroupBox7.Location = New System.Drawing.Point(17, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(804, 43)
        Me.GroupBox7.TabIndex = 15
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "a)  Event Details"
        '
        'lblINumber
        '
        Me.lblINumber.AutoSize = True
        Me.lblINumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblINumber.Location = New System.Drawing.Point(18, 22)
        Me.lblINumber.Name = "lblINumber"
        Me.lblINumber.Size = New System.Drawing.Size(74, 13)
        Me.lblINumber.TabIndex = 6
        Me.lblINumber.Text = "Incident No  : "
        '
        'lblIdetails
        '
        Me.lblIdetails.AutoSize = True
        Me.lblIdetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdetails.Location = New System.Drawing.Point(106, 22)
        Me.lblIdetails.Name = "lblIdetails"
        Me.lblIdetails.Size = New System.Drawing.Size(137, 13)
        Me.lblIdetails.TabIndex = 5
        Me.lblIdetails.Text = "Title  Dates   TIC   Location"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txtIDate)
        Me.GroupBox2.Controls.Add(Me.txtITime)
        Me.GroupBox2.Controls.Add(Me.txtILocation)
        Me.GroupBox2.Controls.Add(Me.Label59)
        Me.GroupBox2.Controls.Add(Me.Label57)
        Me.GroupBox2.Controls.Add(Me.Label56)
        Me.GroupBox2.Controls.Add(Me.chkINeara)
        Me.GroupBox2.Controls.Add(Me.chkIEquip)
        Me.GroupBox2.Controls.Add(Me.chkIInjury)
        Me.GroupBox2.Controls.Add(Me.chkIDeath)
        Me.GroupBox2.Controls.Add(Me.chkIEnviron)
        Me.GroupBox2.Controls.Add(Me.chkIIllness)
        Me.GroupBox2.Controls.Add(Me.chkIIncident)
        Me.GroupBox2.Controls.Add(Me.chkIEmotional)
        Me.GroupBox2.Controls.Add(Me.chkIAccident)
        Me.GroupBox2.Controls.Add(Me.cmdSeverity)
        Me.GroupBox2.Controls.Add(Me.cmbISeverity)
        Me.GroupBox2.Controls.Add(Me.Label55)
        Me.GroupBox2.Controls.Add(Me.Label54)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(17, 50)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(804, 106)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "b)  Nature of the Incident"
        '
        'txtIDate
        '
        Me.txtIDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDate.Location = New System.Drawing.Point(235, 20)
        Me.txtIDate.MaxLength = 10
        Me.txtIDate.Name = "txtIDate"
        Me.txtIDate.Size = New System.Drawing.Size(65, 20)
        Me.txtIDate.TabIndex = 23
        '
        'txtITime
        '
        Me.txtITime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITime.Location = New System.Drawing.Point(355, 20)
        Me.txtITime.MaxLength = 10
        Me.txtITime.Name = "txtITime"
        Me.txtITime.Size = New System.Drawing.Size(65, 20)
        Me.txtITime.TabIndex = 24
        '
        'txtILocation
        '
        Me.txtILocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtILocation.Location = New System.Drawing.Point(73, 20)
        Me.txtILocation.MaxLength = 30
        Me.txtILocation.Name = "txtILocation"
        Me.txtILocation.Size = New System.Drawing.Size(120, 20)
        Me.txtILocation.TabIndex = 22
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(199, 25)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(30, 13)
        Me.Label59.TabIndex = 21
        Me.Label59.Text = "Date"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(319, 25)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(30, 13)
        Me.Label57.TabIndex = 20
        Me.Label57.Text = "Time"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(18, 56)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(145, 13)
        Me.Label56.TabIndex = 19
        Me.Label56.Text = "Type (tick those which apply)"
        '
        'chkINeara
        '
        Me.chkINeara.AutoSize = True
        Me.chkINeara.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkINeara.Location = New System.Drawing.Point(124, 78)
        Me.chkINeara.Name = "chkINeara"
        Me.chkINeara.Size = New System.Drawing.Size(94, 17)
        Me.chkINeara.TabIndex = 18
        Me.chkINeara.Text = "Near Accident"
        Me.chkINeara.UseVisualStyleBackColor = True
        '
        'chkIEquip
        '
        Me.chkIEquip.AutoSize = True
        Me.chkIEquip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIEquip.Location = New System.Drawing.Point(345, 55)
        Me.chkIEquip.Name = "chkIEquip"
        Me.chkIEquip.Size = New System.Drawing.Size(117, 17)
        Me.chkIEquip.TabIndex = 17
        Me.chkIEquip.Text = "Equipment damage"
        Me.chkIEquip.UseVisualStyleBackColor = True
        '
        'chkIInjury
        '
        Me.chkIInjury.AutoSize = True
        Me.chkIInjury.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIInjury.Location = New System.Drawing.Point(186, 55)
        Me.chkIInjury.Name = "chkIInjury"
        Me.chkIInjury.Size = New System.Drawing.Size(51, 17)
        Me.chkIInjury.TabIndex = 16
        Me.chkIInjury.Text = "Injury"
        Me.chkIInjury.UseVisualStyleBackColor = True
        '
        'chkIDeath
        '
        Me.chkIDeath.AutoSize = True
        Me.chkIDeath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIDeath.Location = New System.Drawing.Point(345, 78)
        Me.chkIDeath.Name = "chkIDeath"
        Me.chkIDeath.Size = New System.Drawing.Size(55, 17)
        Me.chkIDeath.TabIndex = 15
        Me.chkIDeath.Text = "Death"
        Me.chkIDeath.UseVisualStyleBackColor = True
        '
        'chkIEnviron
        '
        Me.chkIEnviron.AutoSize = True
        Me.chkIEnviron.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIEnviron.Location = New System.Drawing.Point(478, 78)
        Me.chkIEnviron.Name = "chkIEnviron"
        Me.chkIEnviron.Size = New System.Drawing.Size(134, 17)
        Me.chkIEnviron.TabIndex = 14
        Me.chkIEnviron.Text = "Environmental damage"
        Me.chkIEnviron.UseVisualStyleBackColor = True
        '
        'chkIIllness
        '
        Me.chkIIllness.AutoSize = True
        Me.chkIIllness.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIIllness.Location = New System.Drawing.Point(263, 78)
        Me.chkIIllness.Name = "chkIIllness"
        Me.chkIIllness.Size = New System.Drawing.Size(55, 17)
        Me.chkIIllness.TabIndex = 13
        Me.chkIIllness.Text = "Illness"
        Me.chkIIllness.UseVisualStyleBackColor = True
    End Sub

End Class

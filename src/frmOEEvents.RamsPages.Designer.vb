Partial Class frmOEEvents
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOEEvents))
        '
        'TabPage28
        '
        Me.TabPage28.Location = New System.Drawing.Point(4, 25)
        Me.TabPage28.Name = "TabPage28"
        Me.TabPage28.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage28.Size = New System.Drawing.Size(908, 469)
        Me.TabPage28.TabIndex = 1
        Me.TabPage28.Text = "Equipment"
        Me.TabPage28.UseVisualStyleBackColor = True
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Location = New System.Drawing.Point(375, 11)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(329, 16)
        Me.Label167.TabIndex = 7
        Me.Label167.Text = "Seleced Equipment RAMS - Right-click to deselect"
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Location = New System.Drawing.Point(17, 11)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(91, 16)
        Me.Label168.TabIndex = 6
        Me.Label168.Text = "Select from :"
        '
        'grdEquipmentselected
        '
        Me.grdEquipmentselected.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdEquipmentselected.CheckedImage = CType(resources.GetObject("grdEquipmentselected.CheckedImage"), System.Drawing.Bitmap)
        Me.grdEquipmentselected.ExtendLastCol = True
        Me.grdEquipmentselected.Location = New System.Drawing.Point(365, 39)
        Me.grdEquipmentselected.Name = "grdEquipmentselected"
        Me.grdEquipmentselected.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdEquipmentselected.Size = New System.Drawing.Size(407, 435)
        Me.grdEquipmentselected.TabIndex = 5
        Me.grdEquipmentselected.UncheckedImage = CType(resources.GetObject("grdEquipmentselected.UncheckedImage"), System.Drawing.Bitmap)
        '
        'grdEquipmentfrom
        '
        Me.grdEquipmentfrom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdEquipmentfrom.CheckedImage = CType(resources.GetObject("grdEquipmentfrom.CheckedImage"), System.Drawing.Bitmap)
        Me.grdEquipmentfrom.ExtendLastCol = True
        Me.grdEquipmentfrom.Location = New System.Drawing.Point(15, 39)
        Me.grdEquipmentfrom.Name = "grdEquipmentfrom"
        Me.grdEquipmentfrom.ReadonlyFocusRect = CType(0, FlexCell.FocusRectEnum)
        Me.grdEquipmentfrom.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdEquipmentfrom.Size = New System.Drawing.Size(344, 435)
        Me.grdEquipmentfrom.TabIndex = 4
        Me.grdEquipmentfrom.UncheckedImage = CType(resources.GetObject("grdEquipmentfrom.UncheckedImage"), System.Drawing.Bitmap)
        '
        'TabPage29
        '
        Me.TabPage29.Controls.Add(Me.Label169)
        Me.TabPage29.Controls.Add(Me.Label170)
        Me.TabPage29.Controls.Add(Me.grdEnvironmentselected)
        Me.TabPage29.Controls.Add(Me.grdEnvironmentfrom)
        Me.TabPage29.Location = New System.Drawing.Point(4, 25)
        Me.TabPage29.Name = "TabPage29"
        Me.TabPage29.Size = New System.Drawing.Size(908, 469)
        Me.TabPage29.TabIndex = 2
        Me.TabPage29.Text = "Environment"
        Me.TabPage29.UseVisualStyleBackColor = True
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Location = New System.Drawing.Point(375, 11)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(343, 16)
        Me.Label169.TabIndex = 7
        Me.Label169.Text = "Seleced Environment RAMS - Right-click to deselect"
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Location = New System.Drawing.Point(17, 11)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(91, 16)
        Me.Label170.TabIndex = 6
        Me.Label170.Text = "Select from :"
        '
        'grdEnvironmentselected
        '
        Me.grdEnvironmentselected.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdEnvironmentselected.CheckedImage = CType(resources.GetObject("grdEnvironmentselected.CheckedImage"), System.Drawing.Bitmap)
        Me.grdEnvironmentselected.ExtendLastCol = True
        Me.grdEnvironmentselected.Location = New System.Drawing.Point(365, 39)
        Me.grdEnvironmentselected.Name = "grdEnvironmentselected"
        Me.grdEnvironmentselected.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdEnvironmentselected.Size = New System.Drawing.Size(407, 441)
        Me.grdEnvironmentselected.TabIndex = 5
        Me.grdEnvironmentselected.UncheckedImage = CType(resources.GetObject("grdEnvironmentselected.UncheckedImage"), System.Drawing.Bitmap)
        '
        'grdEnvironmentfrom
        '
        Me.grdEnvironmentfrom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdEnvironmentfrom.CheckedImage = CType(resources.GetObject("grdEnvironmentfrom.CheckedImage"), System.Drawing.Bitmap)
        Me.grdEnvironmentfrom.ExtendLastCol = True
        Me.grdEnvironmentfrom.Location = New System.Drawing.Point(15, 39)
        Me.grdEnvironmentfrom.Name = "grdEnvironmentfrom"
        Me.grdEnvironmentfrom.ReadonlyFocusRect = CType(0, FlexCell.FocusRectEnum)
        Me.grdEnvironmentfrom.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdEnvironmentfrom.Size = New System.Drawing.Size(344, 441)
        Me.grdEnvironmentfrom.TabIndex = 4
        Me.grdEnvironmentfrom.UncheckedImage = CType(resources.GetObject("grdEnvironmentfrom.UncheckedImage"), System.Drawing.Bitmap)
        '
        'TabPage30
        '
        Me.TabPage30.Controls.Add(Me.Label171)
        Me.TabPage30.Controls.Add(Me.Label172)
        Me.TabPage30.Controls.Add(Me.grdTransportselected)
        Me.TabPage30.Controls.Add(Me.grdTransportfrom)
        Me.TabPage30.Location = New System.Drawing.Point(4, 25)
        Me.TabPage30.Name = "TabPage30"
        Me.TabPage30.Size = New System.Drawing.Size(908, 469)
        Me.TabPage30.TabIndex = 3
        Me.TabPage30.Text = "Transport"
        Me.TabPage30.UseVisualStyleBackColor = True
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Location = New System.Drawing.Point(375, 11)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(326, 16)
        Me.Label171.TabIndex = 7
        Me.Label171.Text = "Seleced Transport RAMS - Right-click to deselect"
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(17, 11)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(91, 16)
        Me.Label172.TabIndex = 6
        Me.Label172.Text = "Select from :"
        '
        'grdTransportselected
        '
        Me.grdTransportselected.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdTransportselected.CheckedImage = CType(resources.GetObject("grdTransportselected.CheckedImage"), System.Drawing.Bitmap)
        Me.grdTransportselected.ExtendLastCol = True
        Me.grdTransportselected.Location = New System.Drawing.Point(365, 39)
        Me.grdTransportselected.Name = "grdTransportselected"
        Me.grdTransportselected.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdTransportselected.Size = New System.Drawing.Size(407, 435)
        Me.grdTransportselected.TabIndex = 5
        Me.grdTransportselected.UncheckedImage = CType(resources.GetObject("grdTransportselected.UncheckedImage"), System.Drawing.Bitmap)
        '
        'grdTransportfrom
        '
        Me.grdTransportfrom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdTransportfrom.CheckedImage = CType(resources.GetObject("grdTransportfrom.CheckedImage"), System.Drawing.Bitmap)
        Me.grdTransportfrom.ExtendLastCol = True
        Me.grdTransportfrom.Location = New System.Drawing.Point(15, 39)
        Me.grdTransportfrom.Name = "grdTransportfrom"
        Me.grdTransportfrom.ReadonlyFocusRect = CType(0, FlexCell.FocusRectEnum)
        Me.grdTransportfrom.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdTransportfrom.Size = New System.Drawing.Size(344, 435)
        Me.grdTransportfrom.TabIndex = 4
        Me.grdTransportfrom.UncheckedImage = CType(resources.GetObject("grdTransportfrom.UncheckedImage"), System.Drawing.Bitmap)
        '
        'TabPage32
        '
        Me.TabPage32.Controls.Add(Me.Label175)
        Me.TabPage32.Controls.Add(Me.chkRisk10)
        Me.TabPage32.Controls.Add(Me.chkRisk9)
        Me.TabPage32.Controls.Add(Me.chkRisk8)
        Me.TabPage32.Controls.Add(Me.chkRisk7)
        Me.TabPage32.Controls.Add(Me.chkRisk6)
        Me.TabPage32.Controls.Add(Me.chkRisk5)
        Me.TabPage32.Controls.Add(Me.chkRisk4)
        Me.TabPage32.Controls.Add(Me.chkRisk3)
        Me.TabPage32.Controls.Add(Me.chkRisk2)
        Me.TabPage32.Controls.Add(Me.chkRisk1)
        Me.TabPage32.Controls.Add(Me.Label174)
        Me.TabPage32.Location = New System.Drawing.Point(4, 25)
        Me.TabPage32.Name = "TabPage32"
        Me.TabPage32.Size = New System.Drawing.Size(908, 469)
        Me.TabPage32.TabIndex = 5
        Me.TabPage32.Text = "Critical Incident Management"
        Me.TabPage32.UseVisualStyleBackColor = True
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label175.Location = New System.Drawing.Point(196, 23)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(463, 13)
        Me.Label175.TabIndex = 12
        Me.Label175.Text = "N.B.  These management strategies are set up via Configuration / Critical inciden" & _
            "t management"
        '
        'chkRisk10
        '
        Me.chkRisk10.AutoSize = True
        Me.chkRisk10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRisk10.Location = New System.Drawing.Point(27, 272)
        Me.chkRisk10.Name = "chkRisk10"
        Me.chkRisk10.Size = New System.Drawing.Size(85, 17)
        Me.chkRisk10.TabIndex = 10
        Me.chkRisk10.Text = "CheckBox68"
        Me.chkRisk10.UseVisualStyleBackColor = True
        '
        'chkRisk9
        '
        Me.chkRisk9.AutoSize = True
        Me.chkRisk9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRisk9.Location = New System.Drawing.Point(27, 249)
        Me.chkRisk9.Name = "chkRisk9"
        Me.chkRisk9.Size = New System.Drawing.Size(85, 17)
        Me.chkRisk9.TabIndex = 9
        Me.chkRisk9.Text = "CheckBox67"
        Me.chkRisk9.UseVisualStyleBackColor = True
        '
        'chkRisk8
        '
        Me.chkRisk8.AutoSize = True
        Me.chkRisk8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRisk8.Location = New System.Drawing.Point(27, 226)
        Me.chkRisk8.Name = "chkRisk8"
        Me.chkRisk8.Size = New System.Drawing.Size(85, 17)
        Me.chkRisk8.TabIndex = 8
        Me.chkRisk8.Text = "CheckBox66"
        Me.chkRisk8.UseVisualStyleBackColor = True
        '
        'chkRisk7
        '
        Me.chkRisk7.AutoSize = True
        Me.chkRisk7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRisk7.Location = New System.Drawing.Point(27, 203)
        Me.chkRisk7.Name = "chkRisk7"
        Me.chkRisk7.Size = New System.Drawing.Size(85, 17)
        Me.chkRisk7.TabIndex = 7
        Me.chkRisk7.Text = "CheckBox65"
        Me.chkRisk7.UseVisualStyleBackColor = True
        '
        'chkRisk6
        '
        Me.chkRisk6.AutoSize = True
        Me.chkRisk6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRisk6.Location = New System.Drawing.Point(27, 177)
        Me.chkRisk6.Name = "chkRisk6"
        Me.chkRisk6.Size = New System.Drawing.Size(85, 17)
        Me.chkRisk6.TabIndex = 6
        Me.chkRisk6.Text = "CheckBox64"
        Me.chkRisk6.UseVisualStyleBackColor = True
        '
        'chkRisk5
        '
        Me.chkRisk5.AutoSize = True
        Me.chkRisk5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRisk5.Location = New System.Drawing.Point(27, 154)
        Me.chkRisk5.Name = "chkRisk5"
        Me.chkRisk5.Size = New System.Drawing.Size(85, 17)
        Me.chkRisk5.TabIndex = 5
        Me.chkRisk5.Text = "CheckBox63"
        Me.chkRisk5.UseVisualStyleBackColor = True
        '
        'chkRisk4
        '
        Me.chkRisk4.AutoSize = True
        Me.chkRisk4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRisk4.Location = New System.Drawing.Point(27, 130)
        Me.chkRisk4.Name = "chkRisk4"
        Me.chkRisk4.Size = New System.Drawing.Size(85, 17)
        Me.chkRisk4.TabIndex = 4
        Me.chkRisk4.Text = "CheckBox62"
        Me.chkRisk4.UseVisualStyleBackColor = True
        '
        'chkRisk3
        '
        Me.chkRisk3.AutoSize = True
        Me.chkRisk3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRisk3.Location = New System.Drawing.Point(27, 107)
        Me.chkRisk3.Name = "chkRisk3"
        Me.chkRisk3.Size = New System.Drawing.Size(85, 17)
        Me.chkRisk3.TabIndex = 3
        Me.chkRisk3.Text = "CheckBox61"
        Me.chkRisk3.UseVisualStyleBackColor = True
        '
        'chkRisk2
        '
        Me.chkRisk2.AutoSize = True
        Me.chkRisk2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRisk2.Location = New System.Drawing.Point(27, 83)
        Me.chkRisk2.Name = "chkRisk2"
        Me.chkRisk2.Size = New System.Drawing.Size(85, 17)
        Me.chkRisk2.TabIndex = 2
        Me.chkRisk2.Text = "CheckBox60"
        Me.chkRisk2.UseVisualStyleBackColor = True
        '
        'chkRisk1
        '
        Me.chkRisk1.AutoSize = True
        Me.chkRisk1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRisk1.Location = New System.Drawing.Point(27, 60)
        Me.chkRisk1.Name = "chkRisk1"
        Me.chkRisk1.Size = New System.Drawing.Size(85, 17)
        Me.chkRisk1.TabIndex = 1
        Me.chkRisk1.Text = "CheckBox59"
        Me.chkRisk1.UseVisualStyleBackColor = True
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Location = New System.Drawing.Point(24, 20)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(140, 16)
        Me.Label174.TabIndex = 0
        Me.Label174.Text = "Include in this event"
        '
        'TabPage33
        '
        Me.TabPage33.Controls.Add(Me.Label179)
        Me.TabPage33.Controls.Add(Me.txtDocs2)
        Me.TabPage33.Controls.Add(Me.txtDocs1)
        Me.TabPage33.Controls.Add(Me.grdCompetencies)
        Me.TabPage33.Controls.Add(Me.Label176)
        Me.TabPage33.Controls.Add(Me.Label177)
        Me.TabPage33.Controls.Add(Me.Label178)
        Me.TabPage33.Location = New System.Drawing.Point(4, 25)
        Me.TabPage33.Name = "TabPage33"
        Me.TabPage33.Size = New System.Drawing.Size(908, 469)
        Me.TabPage33.TabIndex = 6
        Me.TabPage33.Text = "Other details"
        Me.TabPage33.UseVisualStyleBackColor = True
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label179.Location = New System.Drawing.Point(210, 11)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(323, 26)
        Me.Label179.TabIndex = 36
        Me.Label179.Text = "The initial entries here are the defaults set up under configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "but you can change the" & _
            "m for this event if you so wish"
        '
        'txtDocs2
        '
        Me.txtDocs2.AcceptsReturn = True
        Me.txtDocs2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocs2.Location = New System.Drawing.Point(124, 119)
        Me.txtDocs2.Multiline = True
        Me.txtDocs2.Name = "txtDocs2"
        Me.txtDocs2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDocs2.Size = New System.Drawing.Size(414, 57)
        Me.txtDocs2.TabIndex = 35
        '
        'txtDocs1
        '
        Me.txtDocs1.AcceptsReturn = True
        Me.txtDocs1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocs1.Location = New System.Drawing.Point(124, 49)
        Me.txtDocs1.Multiline = True
        Me.txtDocs1.Name = "txtDocs1"
        Me.txtDocs1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDocs1.Size = New System.Drawing.Size(414, 64)
        Me.txtDocs1.TabIndex = 34
        '
        'grdCompetencies
        '
        Me.grdCompetencies.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdCompetencies.CheckedImage = CType(resources.GetObject("grdCompetencies.CheckedImage"), System.Drawing.Bitmap)
        Me.grdCompetencies.Location = New System.Drawing.Point(20, 200)
        Me.grdCompetencies.Name = "grdCompetencies"
        Me.grdCompetencies.Size = New System.Drawing.Size(518, 278)
        Me.grdCompetencies.TabIndex = 33
        Me.grdCompetencies.UncheckedImage = CType(resources.GetObject("grdCompetencies.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label176.Location = New System.Drawing.Point(17, 52)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(72, 42)
        Me.Label176.TabIndex = 32
        Me.Label176.Text = "National " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "standards " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "applicable"
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label177.Location = New System.Drawing.Point(17, 122)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(93, 42)
        Me.Label177.TabIndex = 31
        Me.Label177.Text = "Policies and " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "guidelines " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "recommended" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label178.Location = New System.Drawing.Point(17, 11)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(172, 14)
        Me.Label178.TabIndex = 30
        Me.Label178.Text = "Documents and Guidelines "
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label164.Location = New System.Drawing.Point(13, 18)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(473, 28)
        Me.Label164.TabIndex = 0
        Me.Label164.Text = "Select those factors which apply to this event under each of the various categorie" & _
            "s. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(The possible entries have been set up under Configuration)."
        '
        'TabPage26
        '
        Me.TabPage26.Controls.Add(Me.Panel34)
        Me.TabPage26.Location = New System.Drawing.Point(4, 25)
        Me.TabPage26.Name = "TabPage26"
        Me.TabPage26.Size = New System.Drawing.Size(953, 578)
        Me.TabPage26.TabIndex = 2
        Me.TabPage26.Text = "Safety Action Plan"
        Me.TabPage26.UseVisualStyleBackColor = True
        '
        'Panel34
        '
        Me.Panel34.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel34.Controls.Add(Me.Label183)
        Me.Panel34.Controls.Add(Me.grdSelsaps)
        Me.Panel34.Controls.Add(Me.grdSap)
        Me.Panel34.Controls.Add(Me.Label184)
        Me.Panel34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel34.Location = New System.Drawing.Point(0, 0)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(953, 578)
        Me.Panel34.TabIndex = 1
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label183.Location = New System.Drawing.Point(237, 16)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(265, 14)
        Me.Label183.TabIndex = 43
        Me.Label183.Text = "Selected Safety Action Plan for this event"
        '
        'grdSelsaps
        '
        Me.grdSelsaps.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdSelsaps.AutoSize = True
        Me.grdSelsaps.BackColor1 = System.Drawing.SystemColors.ActiveBorder
        Me.grdSelsaps.BackColorFixed = System.Drawing.Color.Goldenrod
        Me.grdSelsaps.CellBorderColorFixed = System.Drawing.Color.Transparent
        Me.grdSelsaps.CheckedImage = CType(resources.GetObject("grdSelsaps.CheckedImage"), System.Drawing.Bitmap)
        Me.grdSelsaps.Cols = 4
        Me.grdSelsaps.DefaultFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdSelsaps.ExtendLastCol = True
        Me.grdSelsaps.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdSelsaps.Location = New System.Drawing.Point(219, 47)
        Me.grdSelsaps.Name = "grdSelsaps"
        Me.grdSelsaps.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdSelsaps.Size = New System.Drawing.Size(811, 503)
        Me.grdSelsaps.TabIndex = 42
        Me.grdSelsaps.UncheckedImage = CType(resources.GetObject("grdSelsaps.UncheckedImage"), System.Drawing.Bitmap)
        '
        'grdSap
        '
        Me.grdSap.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdSap.AutoSize = True
        Me.grdSap.BackColor1 = System.Drawing.SystemColors.InactiveBorder
        Me.grdSap.BackColorFixed = System.Drawing.Color.Goldenrod
        Me.grdSap.CellBorderColorFixed = System.Drawing.Color.Transparent
        Me.grdSap.CheckedImage = CType(resources.GetObject("grdSap.CheckedImage"), System.Drawing.Bitmap)
        Me.grdSap.Cols = 4
        Me.grdSap.DefaultFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdSap.ExtendLastCol = True
        Me.grdSap.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdSap.Location = New System.Drawing.Point(9, 47)
        Me.grdSap.Name = "grdSap"
        Me.grdSap.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdSap.Size = New System.Drawing.Size(240, 503)
        Me.grdSap.TabIndex = 41
        Me.grdSap.UncheckedImage = CType(resources.GetObject("grdSap.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label184
        '
        Me.Label184.AutoSize = True
        Me.Label184.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label184.Location = New System.Drawing.Point(6, 16)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(156, 14)
        Me.Label184.TabIndex = 40
        Me.Label184.Text = "Select SAP entries from:"
        '
        'TabPage34
        '
        Me.TabPage34.Controls.Add(Me.Panel35)
        Me.TabPage34.Location = New System.Drawing.Point(4, 25)
        Me.TabPage34.Name = "TabPage34"
        Me.TabPage34.Size = New System.Drawing.Size(953, 578)
        Me.TabPage34.TabIndex = 3
        Me.TabPage34.UseVisualStyleBackColor = True
        '
        'Panel35
        '
        Me.Panel35.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel35.Controls.Add(Me.Label185)
        Me.Panel35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel35.Location = New System.Drawing.Point(0, 0)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New System.Drawing.Size(953, 578)
        Me.Panel35.TabIndex = 0
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.Location = New System.Drawing.Point(211, 150)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(379, 64)
        Me.Label185.TabIndex = 0
        Me.Label185.Text = "Please note that each event requires the specification of" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Rams OR SAP. You may choose wh" & _
            "ich you wish to use." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The three tabs here may be optionally h" & _
            "idden via " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Configuration / Other default settings"
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.Color.Cornsilk
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(979, 684)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Roles"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'TabPage21
        '
        Me.TabPage21.Controls.Add(Me.Panel28)
        Me.TabPage21.Location = New System.Drawing.Point(4, 22)
        Me.TabPage21.Name = "TabPage21"
        Me.TabPage21.Size = New System.Drawing.Size(979, 684)
        Me.TabPage21.TabIndex = 9
        Me.TabPage21.Text = "Report and Evaluation"
        Me.TabPage21.UseVisualStyleBackColor = True
        '
        'Panel28
        '
        Me.Panel28.BackColor = System.Drawing.Color.Cornsilk
        Me.Panel28.Controls.Add(Me.TabControl5)
        Me.Panel28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel28.Location = New System.Drawing.Point(0, 0)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(979, 684)
        Me.Panel28.TabIndex = 0
        '
        'TabControl5
        '
        Me.TabControl5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl5.Controls.Add(Me.TabPage22)
        Me.TabControl5.Controls.Add(Me.TabPage23)
        Me.TabControl5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl5.Location = New System.Drawing.Point(10, 30)
        Me.TabControl5.Name = "TabControl5"
        Me.TabControl5.SelectedIndex = 0
        Me.TabControl5.Size = New System.Drawing.Size(948, 534)
        Me.TabControl5.TabIndex = 0
        '
        'TabPage22
        '
        Me.TabPage22.Controls.Add(Me.Panel29)
        Me.TabPage22.Location = New System.Drawing.Point(4, 25)
        Me.TabPage22.Name = "TabPage22"
        Me.TabPage22.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage22.Size = New System.Drawing.Size(940, 505)
        Me.TabPage22.TabIndex = 0
        Me.TabPage22.Text = "Curriculum Areas and Outcomes"
        Me.TabPage22.UseVisualStyleBackColor = True
        '
        'Panel29
        '
        Me.Panel29.BackColor = System.Drawing.Color.Cornsilk
        Me.Panel29.Controls.Add(Me.Label208)
        Me.Panel29.Controls.Add(Me.Button12)
        Me.Panel29.Controls.Add(Me.grdOutcomes)
        Me.Panel29.Controls.Add(Me.GroupBox12)
        Me.Panel29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel29.Location = New System.Drawing.Point(3, 3)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(934, 499)
        Me.Panel29.TabIndex = 0
        '
        'Label208
        '
        Me.Label208.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label208.AutoSize = True
        Me.Label208.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label208.Location = New System.Drawing.Point(11, 476)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(288, 16)
        Me.Label208.TabIndex = 3
        Me.Label208.Text = "Double-click in an empty field to edit its contents."
        '
        'Button12
        '
        Me.Button12.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(758, 39)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(69, 61)
        Me.Button12.TabIndex = 2
        Me.Button12.Text = "Return to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "previous screen"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'grdOutcomes
        '
        Me.grdOutcomes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdOutcomes.CheckedImage = CType(resources.GetObject("grdOutcomes.CheckedImage"), System.Drawing.Bitmap)
        Me.grdOutcomes.Location = New System.Drawing.Point(11, 132)
        Me.grdOutcomes.Name = "grdOutcomes"
        Me.grdOutcomes.Size = New System.Drawing.Size(876, 341)
        Me.grdOutcomes.TabIndex = 1
        Me.grdOutcomes.UncheckedImage = CType(resources.GetObject("grdOutcomes.UncheckedImage"), System.Drawing.Bitmap)
        '
        'GroupBox12
        '
        Me.GroupBox12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox12.Controls.Add(Me.txtCosts)
        Me.GroupBox12.Controls.Add(Me.Label163)
        Me.GroupBox12.Controls.Add(Me.txtNoKids)
        Me.GroupBox12.Controls.Add(Me.txtNoVolunteers)
        Me.GroupBox12.Controls.Add(Me.txtNoNights)
        Me.GroupBox12.Controls.Add(Me.txtTransportused)
        Me.GroupBox12.Controls.Add(Me.txtDistance)
        Me.GroupBox12.Controls.Add(Me.txtNoTeachers)
        Me.GroupBox12.Controls.Add(Me.Label162)
        Me.GroupBox12.Controls.Add(Me.Label161)
        Me.GroupBox12.Controls.Add(Me.Label160)
        Me.GroupBox12.Controls.Add(Me.Label159)
        Me.GroupBox12.Controls.Add(Me.Label158)
        Me.GroupBox12.Controls.Add(Me.Label157)
        Me.GroupBox12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(12, 10)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(789, 102)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = " Staffing Numbers and Distance Travelled "
        '
        'txtCosts
        '
        Me.txtCosts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCosts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCosts.Location = New System.Drawing.Point(75, 70)
        Me.txtCosts.Name = "txtCosts"
        Me.txtCosts.Size = New System.Drawing.Size(695, 21)
        Me.txtCosts.TabIndex = 12
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label163.Location = New System.Drawing.Point(15, 73)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(34, 13)
        Me.Label163.TabIndex = 12
        Me.Label163.Text = "Costs"
        '
        'txtNoKids
        '
        Me.txtNoKids.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoKids.Location = New System.Drawing.Point(75, 47)
        Me.txtNoKids.Name = "txtNoKids"
        Me.txtNoKids.Size = New System.Drawing.Size(43, 21)
        Me.txtNoKids.TabIndex = 7
        '
        'txtNoVolunteers
        '
        Me.txtNoVolunteers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoVolunteers.Location = New System.Drawing.Point(206, 24)
        Me.txtNoVolunteers.Name = "txtNoVolunteers"
        Me.txtNoVolunteers.Size = New System.Drawing.Size(43, 21)
        Me.txtNoVolunteers.TabIndex = 8
        '
        'txtNoNights
        '
        Me.txtNoNights.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoNights.Location = New System.Drawing.Point(206, 47)
        Me.txtNoNights.Name = "txtNoNights"
        Me.txtNoNights.Size = New System.Drawing.Size(43, 21)
        Me.txtNoNights.TabIndex = 9
        '
        'txtTransportused
        '
        Me.txtTransportused.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTransportused.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTransportused.Location = New System.Drawing.Point(364, 24)
        Me.txtTransportused.Name = "txtTransportused"
        Me.txtTransportused.Size = New System.Drawing.Size(406, 21)
        Me.txtTransportused.TabIndex = 10
        '
        'txtDistance
        '
        Me.txtDistance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDistance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistance.Location = New System.Drawing.Point(364, 47)
        Me.txtDistance.Name = "txtDistance"
        Me.txtDistance.Size = New System.Drawing.Size(406, 21)
        Me.txtDistance.TabIndex = 11
        '
        'txtNoTeachers
        '
        Me.txtNoTeachers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoTeachers.Location = New System.Drawing.Point(75, 24)
        Me.txtNoTeachers.Name = "txtNoTeachers"
        Me.txtNoTeachers.Size = New System.Drawing.Size(43, 21)
        Me.txtNoTeachers.TabIndex = 6
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label162.Location = New System.Drawing.Point(15, 50)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(50, 13)
        Me.Label162.TabIndex = 5
        Me.Label162.Text = "Students"
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label161.Location = New System.Drawing.Point(142, 27)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(58, 13)
        Me.Label161.TabIndex = 4
        Me.Label161.Text = "Volunteers"
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label160.Location = New System.Drawing.Point(142, 50)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(37, 13)
        Me.Label160.TabIndex = 3
        Me.Label160.Text = "Nights"
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label159.Location = New System.Drawing.Point(265, 27)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(80, 13)
        Me.Label159.TabIndex = 2
        Me.Label159.Text = "Transport used"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.Location = New System.Drawing.Point(263, 50)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(95, 13)
        Me.Label158.TabIndex = 1
        Me.Label158.Text = "Distance Travelled"
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label157.Location = New System.Drawing.Point(15, 27)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(54, 13)
        Me.Label157.TabIndex = 0
        Me.Label157.Text = "Teachers "
        '
        'TabPage23
        '
        Me.TabPage23.Controls.Add(Me.Panel30)
        Me.TabPage23.Location = New System.Drawing.Point(4, 25)
        Me.TabPage23.Name = "TabPage23"
        Me.TabPage23.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage23.Size = New System.Drawing.Size(940, 505)
        Me.TabPage23.TabIndex = 1
        Me.TabPage23.Text = "Item Ratings"
        Me.TabPage23.UseVisualStyleBackColor = True
        '
        'Panel30
        '
        Me.Panel30.BackColor = System.Drawing.Color.Cornsilk
        Me.Panel30.Controls.Add(Me.grdItems)
        Me.Panel30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel30.Location = New System.Drawing.Point(3, 3)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(934, 499)
        Me.Panel30.TabIndex = 1
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdItems.CheckedImage = CType(resources.GetObject("grdItems.CheckedImage"), System.Drawing.Bitmap)
        Me.grdItems.Location = New System.Drawing.Point(13, 31)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Size = New System.Drawing.Size(876, 226)
        Me.grdItems.TabIndex = 2
        Me.grdItems.UncheckedImage = CType(resources.GetObject("grdItems.UncheckedImage"), System.Drawing.Bitmap)
        '
        'TabPage35
        '
        Me.TabPage35.Controls.Add(Me.Panel36)
        Me.TabPage35.Location = New System.Drawing.Point(4, 22)
        Me.TabPage35.Name = "TabPage35"
        Me.TabPage35.Size = New System.Drawing.Size(979, 684)
        Me.TabPage35.TabIndex = 10
        Me.TabPage35.Text = "Send emails"
        Me.TabPage35.UseVisualStyleBackColor = True
        '
        'Panel36
        '
        Me.Panel36.BackColor = System.Drawing.Color.Cornsilk
        Me.Panel36.Controls.Add(Me.cmdEmaildialogue)
        Me.Panel36.Controls.Add(Me.Label190)
        Me.Panel36.Controls.Add(Me.cmdSelallcontractors)
        Me.Panel36.Controls.Add(Me.cmdSelalladults)
        Me.Panel36.Controls.Add(Me.cmdSelallkids)
        Me.Panel36.Controls.Add(Me.grdCOEmails)
        Me.Panel36.Controls.Add(Me.grdADEmails)
        Me.Panel36.Controls.Add(Me.grdSTEmails)
        Me.Panel36.Controls.Add(Me.Label189)
        Me.Panel36.Controls.Add(Me.Label188)
        Me.Panel36.Controls.Add(Me.Label187)
        Me.Panel36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel36.Location = New System.Drawing.Point(0, 0)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(979, 684)
        Me.Panel36.TabIndex = 0
        '
        'cmdEmaildialogue
        '
        Me.cmdEmaildialogue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdEmaildialogue.Location = New System.Drawing.Point(462, 549)
        Me.cmdEmaildialogue.Name = "cmdEmaildialogue"
        Me.cmdEmaildialogue.Size = New System.Drawing.Size(214, 26)
        Me.cmdEmaildialogue.TabIndex = 10
        Me.cmdEmaildialogue.Text = "Proceed to email dialogue"
        Me.cmdEmaildialogue.UseVisualStyleBackColor = True
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label190.Location = New System.Drawing.Point(461, 276)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(207, 168)
        Me.Label190.TabIndex = 9
        Me.Label190.Text = resources.GetString("Label190.Text")
        '
        'cmdSelallcontractors
        '
        Me.cmdSelallcontractors.Location = New System.Drawing.Point(462, 231)
        Me.cmdSelallcontractors.Name = "cmdSelallcontractors"
        Me.cmdSelallcontractors.Size = New System.Drawing.Size(214, 26)
        Me.cmdSelallcontractors.TabIndex = 8
        Me.cmdSelallcontractors.Text = "Select all contractors with emails"
        Me.cmdSelallcontractors.UseVisualStyleBackColor = True
        '
        'cmdSelalladults
        '
        Me.cmdSelalladults.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSelalladults.Location = New System.Drawing.Point(239, 549)
        Me.cmdSelalladults.Name = "cmdSelalladults"
        Me.cmdSelalladults.Size = New System.Drawing.Size(214, 26)
        Me.cmdSelalladults.TabIndex = 7
        Me.cmdSelalladults.Text = "Select all adults with emails"
        Me.cmdSelalladults.UseVisualStyleBackColor = True
        '
        'cmdSelallkids
        '
        Me.cmdSelallkids.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSelallkids.Location = New System.Drawing.Point(17, 549)
        Me.cmdSelallkids.Name = "cmdSelallkids"
        Me.cmdSelallkids.Size = New System.Drawing.Size(214, 26)
        Me.cmdSelallkids.TabIndex = 6
        Me.cmdSelallkids.Text = "Select all students with emails"
        Me.cmdSelallkids.UseVisualStyleBackColor = True
        '
        'grdCOEmails
        '
        Me.grdCOEmails.CheckedImage = CType(resources.GetObject("grdCOEmails.CheckedImage"), System.Drawing.Bitmap)
        Me.grdCOEmails.ExtendLastCol = True
        Me.grdCOEmails.Location = New System.Drawing.Point(461, 55)
        Me.grdCOEmails.Name = "grdCOEmails"
        Me.grdCOEmails.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdCOEmails.SelectionMode = FlexCell.SelectionModeEnum.ByRow
        Me.grdCOEmails.Size = New System.Drawing.Size(215, 159)
        Me.grdCOEmails.TabIndex = 5
        Me.grdCOEmails.UncheckedImage = CType(resources.GetObject("grdCOEmails.UncheckedImage"), System.Drawing.Bitmap)
        '
        'grdADEmails
        '
        Me.grdADEmails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdADEmails.CheckedImage = CType(resources.GetObject("grdADEmails.CheckedImage"), System.Drawing.Bitmap)
        Me.grdADEmails.ExtendLastCol = True
        Me.grdADEmails.Location = New System.Drawing.Point(240, 55)
        Me.grdADEmails.Name = "grdADEmails"
        Me.grdADEmails.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdADEmails.SelectionMode = FlexCell.SelectionModeEnum.ByRow
        Me.grdADEmails.Size = New System.Drawing.Size(215, 488)
        Me.grdADEmails.TabIndex = 4
        Me.grdADEmails.UncheckedImage = CType(resources.GetObject("grdADEmails.UncheckedImage"), System.Drawing.Bitmap)
        '
        'grdSTEmails
        '
        Me.grdSTEmails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdSTEmails.CheckedImage = CType(resources.GetObject("grdSTEmails.CheckedImage"), System.Drawing.Bitmap)
        Me.grdSTEmails.ExtendLastCol = True
        Me.grdSTEmails.Location = New System.Drawing.Point(19, 55)
        Me.grdSTEmails.Name = "grdSTEmails"
        Me.grdSTEmails.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdSTEmails.SelectionMode = FlexCell.SelectionModeEnum.ByRow
        Me.grdSTEmails.Size = New System.Drawing.Size(215, 488)
        Me.grdSTEmails.TabIndex = 3
        Me.grdSTEmails.UncheckedImage = CType(resources.GetObject("grdSTEmails.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label189.Location = New System.Drawing.Point(237, 29)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(107, 14)
        Me.Label189.TabIndex = 2
        Me.Label189.Text = "Staff and adults"
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label188.Location = New System.Drawing.Point(458, 29)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(80, 14)
        Me.Label188.TabIndex = 1
        Me.Label188.Text = "Contractors"
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label187.Location = New System.Drawing.Point(16, 29)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(64, 14)
        Me.Label187.TabIndex = 0
        Me.Label187.Text = "Students"
        '
        'Grid7
        '
        Me.Grid7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid7.AutoRedraw = False
        Me.Grid7.CheckedImage = CType(resources.GetObject("Grid7.CheckedImage"), System.Drawing.Bitmap)
        Me.Grid7.Location = New System.Drawing.Point(20, 50)
        Me.Grid7.Name = "Grid7"
        Me.Grid7.Size = New System.Drawing.Size(269, 234)
        Me.Grid7.TabIndex = 12
        Me.Grid7.UncheckedImage = CType(resources.GetObject("Grid7.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Grid8
        '
        Me.Grid8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid8.AutoRedraw = False
        Me.Grid8.CheckedImage = CType(resources.GetObject("Grid8.CheckedImage"), System.Drawing.Bitmap)
        Me.Grid8.Location = New System.Drawing.Point(359, 50)
        Me.Grid8.Name = "Grid8"
        Me.Grid8.Size = New System.Drawing.Size(661, 234)
        Me.Grid8.TabIndex = 8
        Me.Grid8.UncheckedImage = CType(resources.GetObject("Grid8.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Grid9
        '
        Me.Grid9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid9.AutoRedraw = False
        Me.Grid9.CheckedImage = CType(resources.GetObject("Grid9.CheckedImage"), System.Drawing.Bitmap)
        Me.Grid9.Location = New System.Drawing.Point(359, 316)
        Me.Grid9.Name = "Grid9"
        Me.Grid9.Size = New System.Drawing.Size(661, 203)
        Me.Grid9.TabIndex = 7
        Me.Grid9.UncheckedImage = CType(resources.GetObject("Grid9.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(259, 252)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 13)
        Me.Label22.TabIndex = 38
        Me.Label22.Text = "Age range"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(577, 332)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(133, 25)
        Me.Button1.TabIndex = 51
        Me.Button1.Text = "Add a new event"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(372, 451)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical

    End Sub

End Class

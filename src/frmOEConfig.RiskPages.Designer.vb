Option Strict Off
Option Explicit On
Partial Public Class frmOEConfig
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOEConfig))
        Me.Button15.Text = "<"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.Panel13)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(824, 688)
        Me.TabPage14.TabIndex = 8
        Me.TabPage14.Text = "Risk Levels"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel13.Controls.Add(Me.GroupBox4)
        Me.Panel13.Controls.Add(Me.TabControl2)
        Me.Panel13.Controls.Add(Me.Label22)
        Me.Panel13.Controls.Add(Me.Label21)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(824, 688)
        Me.Panel13.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.optSet3)
        Me.GroupBox4.Controls.Add(Me.optSet2)
        Me.GroupBox4.Controls.Add(Me.optSet1)
        Me.GroupBox4.Location = New System.Drawing.Point(19, 46)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(547, 52)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = " Our school is using "
        '
        'optSet3
        '
        Me.optSet3.AutoSize = True
        Me.optSet3.Location = New System.Drawing.Point(433, 25)
        Me.optSet3.Name = "optSet3"
        Me.optSet3.Size = New System.Drawing.Size(82, 17)
        Me.optSet3.TabIndex = 2
        Me.optSet3.TabStop = True
        Me.optSet3.Text = "Our own set"
        Me.optSet3.UseVisualStyleBackColor = True
        '
        'optSet2
        '
        Me.optSet2.AutoSize = True
        Me.optSet2.Location = New System.Drawing.Point(284, 25)
        Me.optSet2.Name = "optSet2"
        Me.optSet2.Size = New System.Drawing.Size(111, 17)
        Me.optSet2.TabIndex = 1
        Me.optSet2.TabStop = True
        Me.optSet2.Text = "The Alernative set"
        Me.optSet2.UseVisualStyleBackColor = True
        '
        'optSet1
        '
        Me.optSet1.AutoSize = True
        Me.optSet1.Location = New System.Drawing.Point(39, 25)
        Me.optSet1.Name = "optSet1"
        Me.optSet1.Size = New System.Drawing.Size(214, 17)
        Me.optSet1.TabIndex = 0
        Me.optSet1.TabStop = True
        Me.optSet1.Text = "The Ministry of Education Guidelines set"
        Me.optSet1.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage15)
        Me.TabControl2.Controls.Add(Me.TabPage16)
        Me.TabControl2.Controls.Add(Me.TabPage17)
        Me.TabControl2.Controls.Add(Me.TabPage23)
        Me.TabControl2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.Location = New System.Drawing.Point(19, 104)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(797, 520)
        Me.TabControl2.TabIndex = 3
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.Panel14)
        Me.TabPage15.Location = New System.Drawing.Point(4, 25)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage15.Size = New System.Drawing.Size(789, 491)
        Me.TabPage15.TabIndex = 0
        Me.TabPage15.Text = "Ministry SOLVELIX Guidelines"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel14.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel14.Controls.Add(Me.Label25)
        Me.Panel14.Controls.Add(Me.Label24)
        Me.Panel14.Controls.Add(Me.Label23)
        Me.Panel14.Controls.Add(Me.grdGovtRisks)
        Me.Panel14.Location = New System.Drawing.Point(3, 3)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(795, 475)
        Me.Panel14.TabIndex = 0
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(12, 428)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(243, 13)
        Me.Label25.TabIndex = 5
        Me.Label25.Text = "N.B. All events require current health information"
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(12, 395)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(528, 13)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "* Or other appropriate form - examples are available in the Ministry of Education " & _
        "SOLVELIX Guidelines document."
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(12, 451)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(662, 13)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "N.B. It is strongly recommended that you refer to the Ministry of Education SOLVELIX " & _
        "Guidelines document for full details of these risk levels."
        '
        'grdGovtRisks
        '
        Me.grdGovtRisks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdGovtRisks.CheckedImage = CType(resources.GetObject("grdGovtRisks.CheckedImage"), System.Drawing.Bitmap)
        Me.grdGovtRisks.Cols = 2
        Me.grdGovtRisks.Location = New System.Drawing.Point(15, 14)
        Me.grdGovtRisks.Name = "grdGovtRisks"
        Me.grdGovtRisks.ScrollBars = FlexCell.ScrollBarsEnum.None
        Me.grdGovtRisks.Size = New System.Drawing.Size(762, 358)
        Me.grdGovtRisks.TabIndex = 2
        Me.grdGovtRisks.UncheckedImage = CType(resources.GetObject("grdGovtRisks.UncheckedImage"), System.Drawing.Bitmap)
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.Panel15)
        Me.TabPage16.Location = New System.Drawing.Point(4, 25)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage16.Size = New System.Drawing.Size(789, 491)
        Me.TabPage16.TabIndex = 1
        Me.TabPage16.Text = "Alternative set"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel15.Controls.Add(Me.grdAlternative)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel15.Location = New System.Drawing.Point(3, 3)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(783, 485)
        Me.Panel15.TabIndex = 1
        '
        'grdAlternative
        '
        Me.grdAlternative.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAlternative.CheckedImage = CType(resources.GetObject("grdAlternative.CheckedImage"), System.Drawing.Bitmap)
        Me.grdAlternative.Cols = 2
        Me.grdAlternative.Location = New System.Drawing.Point(12, 18)
        Me.grdAlternative.Name = "grdAlternative"
        Me.grdAlternative.ScrollBars = FlexCell.ScrollBarsEnum.None
        Me.grdAlternative.Size = New System.Drawing.Size(750, 358)
        Me.grdAlternative.TabIndex = 3
        Me.grdAlternative.UncheckedImage = CType(resources.GetObject("grdAlternative.UncheckedImage"), System.Drawing.Bitmap)
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.Panel16)
        Me.TabPage17.Location = New System.Drawing.Point(4, 25)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Size = New System.Drawing.Size(789, 491)
        Me.TabPage17.TabIndex = 2
        Me.TabPage17.Text = "Our own set (Editable)"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel16.Controls.Add(Me.grdOurRisks)
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel16.Location = New System.Drawing.Point(0, 0)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(789, 491)
        Me.Panel16.TabIndex = 2
        '
        'grdOurRisks
        '
        Me.grdOurRisks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdOurRisks.CheckedImage = CType(resources.GetObject("grdOurRisks.CheckedImage"), System.Drawing.Bitmap)
        Me.grdOurRisks.Cols = 2
        Me.grdOurRisks.DisplayFocusRect = False
        Me.grdOurRisks.Location = New System.Drawing.Point(13, 16)
        Me.grdOurRisks.Name = "grdOurRisks"
        Me.grdOurRisks.ScrollBars = FlexCell.ScrollBarsEnum.None
        Me.grdOurRisks.Size = New System.Drawing.Size(750, 358)
        Me.grdOurRisks.TabIndex = 3
        Me.grdOurRisks.UncheckedImage = CType(resources.GetObject("grdOurRisks.UncheckedImage"), System.Drawing.Bitmap)
        '
        'TabPage23
        '
        Me.TabPage23.Controls.Add(Me.Panel21)
        Me.TabPage23.Location = New System.Drawing.Point(4, 25)
        Me.TabPage23.Name = "TabPage23"
        Me.TabPage23.Size = New System.Drawing.Size(789, 491)
        Me.TabPage23.TabIndex = 3
        Me.TabPage23.Text = "Attached documents"
        Me.TabPage23.UseVisualStyleBackColor = True
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel21.Controls.Add(Me.Panel22)
        Me.Panel21.Controls.Add(Me.Label54)
        Me.Panel21.Controls.Add(Me.lstRisks)
        Me.Panel21.Controls.Add(Me.Label56)
        Me.Panel21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel21.Location = New System.Drawing.Point(0, 0)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(789, 491)
        Me.Panel21.TabIndex = 1
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel22.Controls.Add(Me.Button24)
        Me.Panel22.Controls.Add(Me.Button16)
        Me.Panel22.Controls.Add(Me.grdRisklevels)
        Me.Panel22.Controls.Add(Me.Label58)
        Me.Panel22.Controls.Add(Me.Label55)
        Me.Panel22.Controls.Add(Me.Label57)
        Me.Panel22.Controls.Add(Me.grdDocsattached)
        Me.Panel22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel22.Location = New System.Drawing.Point(0, 0)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(789, 491)
        Me.Panel22.TabIndex = 6
        '
        'Button24
        '
        Me.Button24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.Location = New System.Drawing.Point(655, 72)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(69, 30)
        Me.Button24.TabIndex = 9
        Me.Button24.Text = "Select all"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(604, 15)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(159, 28)
        Me.Button16.TabIndex = 8
        Me.Button16.Text = "Restore the default selections"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'grdRisklevels
        '
        Me.grdRisklevels.CheckedImage = CType(resources.GetObject("grdRisklevels.CheckedImage"), System.Drawing.Bitmap)
        Me.grdRisklevels.Cols = 2
        Me.grdRisklevels.Location = New System.Drawing.Point(20, 112)
        Me.grdRisklevels.Name = "grdRisklevels"
        Me.grdRisklevels.ScrollBars = FlexCell.ScrollBarsEnum.None
        Me.grdRisklevels.SelectionMode = FlexCell.SelectionModeEnum.ByRow
        Me.grdRisklevels.Size = New System.Drawing.Size(411, 308)
        Me.grdRisklevels.TabIndex = 7
        Me.grdRisklevels.UncheckedImage = CType(resources.GetObject("grdRisklevels.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(456, 79)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(182, 16)
        Me.Label58.TabIndex = 6
        Me.Label58.Text = "Select required documents"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(17, 79)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(109, 16)
        Me.Label55.TabIndex = 5
        Me.Label55.Text = "Select risk level"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(12, 21)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(492, 39)
        Me.Label57.TabIndex = 3
        Me.Label57.Text = resources.GetString("Label57.Text")
        '
        'grdDocsattached
        '
        Me.grdDocsattached.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDocsattached.CheckedImage = CType(resources.GetObject("grdDocsattached.CheckedImage"), System.Drawing.Bitmap)
        Me.grdDocsattached.Cols = 2
        Me.grdDocsattached.Location = New System.Drawing.Point(459, 112)
        Me.grdDocsattached.Name = "grdDocsattached"
        Me.grdDocsattached.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdDocsattached.Size = New System.Drawing.Size(292, 308)
        Me.grdDocsattached.TabIndex = 2
        Me.grdDocsattached.UncheckedImage = CType(resources.GetObject("grdDocsattached.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(17, 79)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(109, 16)
        Me.Label54.TabIndex = 5
        Me.Label54.Text = "Select risk level"
        '
        'lstRisks
        '
        Me.lstRisks.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstRisks.FormattingEnabled = True
        Me.lstRisks.ItemHeight = 16
        Me.lstRisks.Location = New System.Drawing.Point(15, 112)
        Me.lstRisks.Name = "lstRisks"
        Me.lstRisks.Size = New System.Drawing.Size(124, 308)
        Me.lstRisks.TabIndex = 4
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(12, 21)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(492, 39)
        Me.Label56.TabIndex = 3
        Me.Label56.Text = resources.GetString("Label56.Text")
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(16, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(497, 13)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "There are various ways in which SOLVELIX events can be categorised to indicate the le" & _
        "vel of risk involved." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(16, 2)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(90, 14)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Levels of Risk"
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.Panel17)
        Me.TabPage18.Location = New System.Drawing.Point(4, 22)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Size = New System.Drawing.Size(824, 688)
        Me.TabPage18.TabIndex = 9
        Me.TabPage18.Text = "Emergency phones"
        Me.TabPage18.UseVisualStyleBackColor = True
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel17.Controls.Add(Me.grdPhones)
        Me.Panel17.Controls.Add(Me.Label26)
        Me.Panel17.Controls.Add(Me.Label31)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel17.Location = New System.Drawing.Point(0, 0)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(824, 688)
        Me.Panel17.TabIndex = 0
        '
        'grdPhones
        '
        Me.grdPhones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdPhones.BackColor1 = System.Drawing.SystemColors.ActiveBorder
        Me.grdPhones.BackColorFixed = System.Drawing.Color.Goldenrod
        Me.grdPhones.CellBorderColorFixed = System.Drawing.Color.Transparent
        Me.grdPhones.CheckedImage = CType(resources.GetObject("grdPhones.CheckedImage"), System.Drawing.Bitmap)
        Me.grdPhones.Cols = 4
        Me.grdPhones.DefaultFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdPhones.ExtendLastCol = True
        Me.grdPhones.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdPhones.Location = New System.Drawing.Point(20, 66)
        Me.grdPhones.Name = "grdPhones"
        Me.grdPhones.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdPhones.Size = New System.Drawing.Size(796, 528)
        Me.grdPhones.TabIndex = 5
        Me.grdPhones.UncheckedImage = CType(resources.GetObject("grdPhones.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(17, 34)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(513, 14)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "Phone numbers entered here will be included in Document 21 - Emergency Phone Numb" & _
        "ers"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(16, 1)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(231, 19)
        Me.Label31.TabIndex = 3
        Me.Label31.Text = "Emergency Phone Numbers"
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Panel18)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(824, 688)
        Me.TabPage12.TabIndex = 10
        Me.TabPage12.Text = "Criticals"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel18.Controls.Add(Me.Label43)
        Me.Panel18.Controls.Add(Me.Label44)
        Me.Panel18.Controls.Add(Me.txtGear5)
        Me.Panel18.Controls.Add(Me.txtGear10)
        Me.Panel18.Controls.Add(Me.txtGear9)
        Me.Panel18.Controls.Add(Me.txtGear4)
        Me.Panel18.Controls.Add(Me.txtGear8)
        Me.Panel18.Controls.Add(Me.txtGear7)
        Me.Panel18.Controls.Add(Me.txtGear3)
        Me.Panel18.Controls.Add(Me.txtGear6)
        Me.Panel18.Controls.Add(Me.txtGear2)
        Me.Panel18.Controls.Add(Me.txtGear1)
        Me.Panel18.Controls.Add(Me.Label42)
        Me.Panel18.Controls.Add(Me.Label41)
        Me.Panel18.Controls.Add(Me.Label40)
        Me.Panel18.Controls.Add(Me.Label39)
        Me.Panel18.Controls.Add(Me.Label38)
        Me.Panel18.Controls.Add(Me.Label37)
        Me.Panel18.Controls.Add(Me.Label36)
        Me.Panel18.Controls.Add(Me.Label35)
        Me.Panel18.Controls.Add(Me.Label34)
        Me.Panel18.Controls.Add(Me.Label33)
        Me.Panel18.Controls.Add(Me.Label32)
        Me.Panel18.Controls.Add(Me.txtRisk10)
        Me.Panel18.Controls.Add(Me.txtRisk9)
        Me.Panel18.Controls.Add(Me.txtRisk8)
        Me.Panel18.Controls.Add(Me.txtRisk7)
        Me.Panel18.Controls.Add(Me.txtRisk6)
        Me.Panel18.Controls.Add(Me.txtRisk5)
        Me.Panel18.Controls.Add(Me.txtRisk4)
        Me.Panel18.Controls.Add(Me.txtRisk3)
        Me.Panel18.Controls.Add(Me.txtRisk2)
        Me.Panel18.Controls.Add(Me.txtDetail5)
        Me.Panel18.Controls.Add(Me.txtDetail10)
        Me.Panel18.Controls.Add(Me.txtRisk1)
        Me.Panel18.Controls.Add(Me.txtDetail9)
        Me.Panel18.Controls.Add(Me.txtDetail4)
        Me.Panel18.Controls.Add(Me.txtDetail8)
        Me.Panel18.Controls.Add(Me.txtDetail7)
        Me.Panel18.Controls.Add(Me.txtDetail3)
        Me.Panel18.Controls.Add(Me.txtDetail6)
        Me.Panel18.Controls.Add(Me.txtDetail2)
        Me.Panel18.Controls.Add(Me.txtDetail1)
        Me.Panel18.Controls.Add(Me.Label174)
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel18.Location = New System.Drawing.Point(0, 0)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(824, 688)
        Me.Panel18.TabIndex = 0
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(664, 50)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(125, 13)
        Me.Label43.TabIndex = 67
        Me.Label43.Text = "Emergency gear required"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(263, 50)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(125, 13)
        Me.Label44.TabIndex = 66
        Me.Label44.Text = "Emergency gear required"
        '
        'txtGear5
        '
        Me.txtGear5.AcceptsReturn = True
        Me.txtGear5.Location = New System.Drawing.Point(263, 508)
        Me.txtGear5.Multiline = True
        Me.txtGear5.Name = "txtGear5"
        Me.txtGear5.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtGear5.Size = New System.Drawing.Size(125, 68)
        Me.txtGear5.TabIndex = 64
        '
        'txtGear10
        '
        Me.txtGear10.AcceptsReturn = True
        Me.txtGear10.Location = New System.Drawing.Point(664, 508)
        Me.txtGear10.Multiline = True
        Me.txtGear10.Name = "txtGear10"
        Me.txtGear10.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtGear10.Size = New System.Drawing.Size(125, 68)
        Me.txtGear10.TabIndex = 63
        '
        'txtGear9
        '
        Me.txtGear9.AcceptsReturn = True
        Me.txtGear9.Location = New System.Drawing.Point(664, 400)
        Me.txtGear9.Multiline = True
        Me.txtGear9.Name = "txtGear9"
        Me.txtGear9.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtGear9.Size = New System.Drawing.Size(125, 68)
        Me.txtGear9.TabIndex = 62
        '
        'txtGear4
        '
        Me.txtGear4.AcceptsReturn = True
        Me.txtGear4.Location = New System.Drawing.Point(263, 400)
        Me.txtGear4.Multiline = True
        Me.txtGear4.Name = "txtGear4"
        Me.txtGear4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtGear4.Size = New System.Drawing.Size(125, 68)
        Me.txtGear4.TabIndex = 61
        '
        'txtGear8
        '
        Me.txtGear8.AcceptsReturn = True
        Me.txtGear8.Location = New System.Drawing.Point(664, 292)
        Me.txtGear8.Multiline = True
        Me.txtGear8.Name = "txtGear8"
        Me.txtGear8.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtGear8.Size = New System.Drawing.Size(125, 68)
        Me.txtGear8.TabIndex = 60
        '
        'txtGear7
        '
        Me.txtGear7.AcceptsReturn = True
        Me.txtGear7.Location = New System.Drawing.Point(664, 184)
        Me.txtGear7.Multiline = True
        Me.txtGear7.Name = "txtGear7"
        Me.txtGear7.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtGear7.Size = New System.Drawing.Size(125, 68)
        Me.txtGear7.TabIndex = 59
        '
        'txtGear3
        '
        Me.txtGear3.AcceptsReturn = True
        Me.txtGear3.Location = New System.Drawing.Point(263, 292)
        Me.txtGear3.Multiline = True
        Me.txtGear3.Name = "txtGear3"
        Me.txtGear3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtGear3.Size = New System.Drawing.Size(125, 68)
        Me.txtGear3.TabIndex = 58
        '
        'txtGear6
        '
        Me.txtGear6.AcceptsReturn = True
        Me.txtGear6.Location = New System.Drawing.Point(664, 76)
        Me.txtGear6.Multiline = True
        Me.txtGear6.Name = "txtGear6"
        Me.txtGear6.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtGear6.Size = New System.Drawing.Size(125, 68)
        Me.txtGear6.TabIndex = 57
        '
        'txtGear2
        '
        Me.txtGear2.AcceptsReturn = True
        Me.txtGear2.Location = New System.Drawing.Point(263, 184)
        Me.txtGear2.Multiline = True
        Me.txtGear2.Name = "txtGear2"
        Me.txtGear2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtGear2.Size = New System.Drawing.Size(125, 68)
        Me.txtGear2.TabIndex = 56
        '
        'txtGear1
        '
        Me.txtGear1.AcceptsReturn = True
        Me.txtGear1.Location = New System.Drawing.Point(263, 76)
        Me.txtGear1.Multiline = True
        Me.txtGear1.Name = "txtGear1"
        Me.txtGear1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtGear1.Size = New System.Drawing.Size(125, 68)
        Me.txtGear1.TabIndex = 55
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(411, 4)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(283, 13)
        Me.Label42.TabIndex = 54
        Me.Label42.Text = "These may be selected for inclusion in any particular event"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(411, 485)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(19, 13)
        Me.Label41.TabIndex = 53
        Me.Label41.Text = "10"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(411, 377)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(13, 13)
        Me.Label40.TabIndex = 52
        Me.Label40.Text = "9"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(411, 269)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(13, 13)
        Me.Label39.TabIndex = 51
        Me.Label39.Text = "8"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(411, 161)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(13, 13)
        Me.Label38.TabIndex = 50
        Me.Label38.Text = "7"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(411, 49)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(13, 13)
        Me.Label37.TabIndex = 49
        Me.Label37.Text = "6"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(10, 161)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(13, 13)
        Me.Label36.TabIndex = 48
        Me.Label36.Text = "2"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(10, 269)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(13, 13)
        Me.Label35.TabIndex = 47
        Me.Label35.Text = "3"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(10, 377)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(13, 13)
        Me.Label34.TabIndex = 46
        Me.Label34.Text = "4"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(10, 485)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(13, 13)
        Me.Label33.TabIndex = 45
        Me.Label33.Text = "5"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(10, 49)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(13, 13)
        Me.Label32.TabIndex = 44
        Me.Label32.Text = "1"
        '
        'txtRisk10
        '
        Me.txtRisk10.Location = New System.Drawing.Point(438, 482)
        Me.txtRisk10.Name = "txtRisk10"
        Me.txtRisk10.Size = New System.Drawing.Size(222, 20)
        Me.txtRisk10.TabIndex = 43
        '
        'txtRisk9
        '
        Me.txtRisk9.Location = New System.Drawing.Point(438, 374)
        Me.txtRisk9.Name = "txtRisk9"
        Me.txtRisk9.Size = New System.Drawing.Size(222, 20)
        Me.txtRisk9.TabIndex = 42
        '
        'txtRisk8
        '
        Me.txtRisk8.Location = New System.Drawing.Point(438, 266)
        Me.txtRisk8.Name = "txtRisk8"
        Me.txtRisk8.Size = New System.Drawing.Size(222, 20)
        Me.txtRisk8.TabIndex = 41
        '
        'txtRisk7
        '
        Me.txtRisk7.Location = New System.Drawing.Point(438, 158)
        Me.txtRisk7.Name = "txtRisk7"
        Me.txtRisk7.Size = New System.Drawing.Size(222, 20)
        Me.txtRisk7.TabIndex = 40
        '
        'txtRisk6
        '
        Me.txtRisk6.Location = New System.Drawing.Point(438, 47)
        Me.txtRisk6.Name = "txtRisk6"
        Me.txtRisk6.Size = New System.Drawing.Size(222, 20)
        Me.txtRisk6.TabIndex = 39
        '
        'txtRisk5
        '
        Me.txtRisk5.Location = New System.Drawing.Point(35, 482)
        Me.txtRisk5.Name = "txtRisk5"
        Me.txtRisk5.Size = New System.Drawing.Size(222, 20)
        Me.txtRisk5.TabIndex = 38
        '
        'txtRisk4
        '
        Me.txtRisk4.Location = New System.Drawing.Point(35, 374)
        Me.txtRisk4.Name = "txtRisk4"
        Me.txtRisk4.Size = New System.Drawing.Size(222, 20)
        Me.txtRisk4.TabIndex = 37
        '
        'txtRisk3
        '
        Me.txtRisk3.Location = New System.Drawing.Point(35, 266)
        Me.txtRisk3.Name = "txtRisk3"
        Me.txtRisk3.Size = New System.Drawing.Size(222, 20)
        Me.txtRisk3.TabIndex = 36
        '
        'txtRisk2
        '
        Me.txtRisk2.Location = New System.Drawing.Point(35, 158)
        Me.txtRisk2.Name = "txtRisk2"
        Me.txtRisk2.Size = New System.Drawing.Size(222, 20)
        Me.txtRisk2.TabIndex = 35
        '
        'txtDetail5
        '
        Me.txtDetail5.AcceptsReturn = True
        Me.txtDetail5.Location = New System.Drawing.Point(13, 508)
        Me.txtDetail5.Multiline = True
        Me.txtDetail5.Name = "txtDetail5"
        Me.txtDetail5.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDetail5.Size = New System.Drawing.Size(244, 68)
        Me.txtDetail5.TabIndex = 34
        '
        'txtDetail10
        '
        Me.txtDetail10.AcceptsReturn = True
        Me.txtDetail10.Location = New System.Drawing.Point(414, 508)
        Me.txtDetail10.Multiline = True
        Me.txtDetail10.Name = "txtDetail10"
        Me.txtDetail10.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDetail10.Size = New System.Drawing.Size(244, 68)
        Me.txtDetail10.TabIndex = 33
        '
        'txtRisk1
        '
        Me.txtRisk1.Location = New System.Drawing.Point(35, 47)
        Me.txtRisk1.Name = "txtRisk1"
        Me.txtRisk1.Size = New System.Drawing.Size(222, 20)
        Me.txtRisk1.TabIndex = 32
        '
        'txtDetail9
        '
        Me.txtDetail9.AcceptsReturn = True
        Me.txtDetail9.Location = New System.Drawing.Point(414, 400)
        Me.txtDetail9.Multiline = True
        Me.txtDetail9.Name = "txtDetail9"
        Me.txtDetail9.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDetail9.Size = New System.Drawing.Size(244, 68)
        Me.txtDetail9.TabIndex = 31
        '
        'txtDetail4
        '
        Me.txtDetail4.AcceptsReturn = True
        Me.txtDetail4.Location = New System.Drawing.Point(13, 400)
        Me.txtDetail4.Multiline = True
        Me.txtDetail4.Name = "txtDetail4"
        Me.txtDetail4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDetail4.Size = New System.Drawing.Size(244, 68)
        Me.txtDetail4.TabIndex = 30
        '
        'txtDetail8
        '
        Me.txtDetail8.AcceptsReturn = True
        Me.txtDetail8.Location = New System.Drawing.Point(414, 292)
        Me.txtDetail8.Multiline = True
        Me.txtDetail8.Name = "txtDetail8"
        Me.txtDetail8.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDetail8.Size = New System.Drawing.Size(244, 68)
        Me.txtDetail8.TabIndex = 29
        '
        'txtDetail7
        '
        Me.txtDetail7.AcceptsReturn = True
        Me.txtDetail7.Location = New System.Drawing.Point(414, 184)
        Me.txtDetail7.Multiline = True
        Me.txtDetail7.Name = "txtDetail7"
        Me.txtDetail7.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDetail7.Size = New System.Drawing.Size(244, 68)
        Me.txtDetail7.TabIndex = 28
        '
        'txtDetail3
        '
        Me.txtDetail3.AcceptsReturn = True
        Me.txtDetail3.Location = New System.Drawing.Point(13, 292)
        Me.txtDetail3.Multiline = True
        Me.txtDetail3.Name = "txtDetail3"
        Me.txtDetail3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDetail3.Size = New System.Drawing.Size(244, 68)
        Me.txtDetail3.TabIndex = 27
        '
        'txtDetail6
        '
        Me.txtDetail6.AcceptsReturn = True
        Me.txtDetail6.Location = New System.Drawing.Point(414, 76)
        Me.txtDetail6.Multiline = True
        Me.txtDetail6.Name = "txtDetail6"
        Me.txtDetail6.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDetail6.Size = New System.Drawing.Size(244, 68)
        Me.txtDetail6.TabIndex = 26
        '
        'txtDetail2
        '
        Me.txtDetail2.AcceptsReturn = True
        Me.txtDetail2.Location = New System.Drawing.Point(13, 184)
        Me.txtDetail2.Multiline = True
        Me.txtDetail2.Name = "txtDetail2"
        Me.txtDetail2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDetail2.Size = New System.Drawing.Size(244, 68)
        Me.txtDetail2.TabIndex = 25
        '
        'txtDetail1
        '
        Me.txtDetail1.AcceptsReturn = True
        Me.txtDetail1.Location = New System.Drawing.Point(13, 76)
        Me.txtDetail1.Multiline = True
        Me.txtDetail1.Name = "txtDetail1"
        Me.txtDetail1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDetail1.Size = New System.Drawing.Size(244, 68)
        Me.txtDetail1.TabIndex = 24
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label174.Location = New System.Drawing.Point(10, 3)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(272, 14)
        Me.Label174.TabIndex = 23
        Me.Label174.Text = "Enter any Risks (significant potential loses)"
        '
        'TabPage20
        '
        Me.TabPage20.Controls.Add(Me.Panel19)
        Me.TabPage20.Location = New System.Drawing.Point(4, 22)
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.Size = New System.Drawing.Size(824, 688)
        Me.TabPage20.TabIndex = 11
        Me.TabPage20.Text = "Guidelines"
        Me.TabPage20.UseVisualStyleBackColor = True
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel19.Controls.Add(Me.Label48)
        Me.Panel19.Controls.Add(Me.txtDocs2)
        Me.Panel19.Controls.Add(Me.txtDocs1)
        Me.Panel19.Controls.Add(Me.grdCompetencies)
        Me.Panel19.Controls.Add(Me.Label47)
        Me.Panel19.Controls.Add(Me.Label46)
        Me.Panel19.Controls.Add(Me.Label45)
        Me.Panel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel19.Location = New System.Drawing.Point(0, 0)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(824, 688)
        Me.Panel19.TabIndex = 0
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(226, 3)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(291, 26)
        Me.Label48.TabIndex = 30
        Me.Label48.Text = "The entries below will be the default entries for each event.  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "They may be adjus" & _
        "ted for individual events."
        '
        'txtDocs2
        '
        Me.txtDocs2.AcceptsReturn = True
        Me.txtDocs2.Location = New System.Drawing.Point(122, 165)
        Me.txtDocs2.Multiline = True
        Me.txtDocs2.Name = "txtDocs2"
        Me.txtDocs2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDocs2.Size = New System.Drawing.Size(414, 91)
        Me.txtDocs2.TabIndex = 29
        '
        'txtDocs1
        '
        Me.txtDocs1.AcceptsReturn = True
        Me.txtDocs1.Location = New System.Drawing.Point(122, 61)
        Me.txtDocs1.Multiline = True
        Me.txtDocs1.Name = "txtDocs1"
        Me.txtDocs1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDocs1.Size = New System.Drawing.Size(414, 91)
        Me.txtDocs1.TabIndex = 28
        '
        'grdCompetencies
        '
        Me.grdCompetencies.CheckedImage = CType(resources.GetObject("grdCompetencies.CheckedImage"), System.Drawing.Bitmap)
        Me.grdCompetencies.Location = New System.Drawing.Point(18, 271)
        Me.grdCompetencies.Name = "grdCompetencies"
        Me.grdCompetencies.Size = New System.Drawing.Size(518, 315)
        Me.grdCompetencies.TabIndex = 27
        Me.grdCompetencies.UncheckedImage = CType(resources.GetObject("grdCompetencies.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(15, 69)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(72, 42)
        Me.Label47.TabIndex = 26
        Me.Label47.Text = "National " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "standards " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "applicable"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(15, 167)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(93, 42)
        Me.Label46.TabIndex = 25
        Me.Label46.Text = "Policies and " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "guidelines " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "recommended" & Global.Microsoft.VisualBasic.ChrW(13) & _
        Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(15, 2)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(172, 14)
        Me.Label45.TabIndex = 24
        Me.Label45.Text = "Documents and Guidelines "
        '
        'TabPage21
        '
        Me.TabPage21.Controls.Add(Me.Panel20)
        Me.TabPage21.Location = New System.Drawing.Point(4, 22)
        Me.TabPage21.Name = "TabPage21"
        Me.TabPage21.Size = New System.Drawing.Size(824, 688)
        Me.TabPage21.TabIndex = 12
        Me.TabPage21.Text = "Hazards"
        Me.TabPage21.UseVisualStyleBackColor = True
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel20.Controls.Add(Me.grdHazards)
        Me.Panel20.Controls.Add(Me.Label49)
        Me.Panel20.Controls.Add(Me.Label50)
        Me.Panel20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel20.Location = New System.Drawing.Point(0, 0)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(824, 688)
        Me.Panel20.TabIndex = 0
        '
        'grdHazards
        '
        Me.grdHazards.AutoSize = True
        Me.grdHazards.BackColor1 = System.Drawing.SystemColors.ActiveBorder
        Me.grdHazards.BackColorFixed = System.Drawing.Color.Goldenrod
        Me.grdHazards.CellBorderColorFixed = System.Drawing.Color.Transparent
        Me.grdHazards.CheckedImage = CType(resources.GetObject("grdHazards.CheckedImage"), System.Drawing.Bitmap)
        Me.grdHazards.Cols = 4
        Me.grdHazards.DefaultFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdHazards.ExtendLastCol = True
        Me.grdHazards.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdHazards.Location = New System.Drawing.Point(20, 47)
        Me.grdHazards.Name = "grdHazards"
        Me.grdHazards.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdHazards.Size = New System.Drawing.Size(796, 501)
        Me.grdHazards.TabIndex = 34
        Me.grdHazards.UncheckedImage = CType(resources.GetObject("grdHazards.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(170, 5)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(240, 26)
        Me.Label49.TabIndex = 33
        Me.Label49.Text = "Record the details of any known hazards.  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "These may then be attached " & _
        "to individual events."
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(17, 5)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(106, 14)
        Me.Label50.TabIndex = 31
        Me.Label50.Text = "Hazards register"
        '
        'TabPage22
        '
        Me.TabPage22.Controls.Add(Me.grdSAP)
        Me.TabPage22.Controls.Add(Me.Label52)
        Me.TabPage22.Controls.Add(Me.Label53)
        Me.TabPage22.Location = New System.Drawing.Point(4, 22)
        Me.TabPage22.Name = "TabPage22"
        Me.TabPage22.Size = New System.Drawing.Size(824, 688)
        Me.TabPage22.TabIndex = 13
        Me.TabPage22.Text = "SAP"
        Me.TabPage22.UseVisualStyleBackColor = True
        '
        'grdSAP
        '
        Me.grdSAP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdSAP.AutoSize = True
        Me.grdSAP.BackColor1 = System.Drawing.SystemColors.ActiveBorder
        Me.grdSAP.BackColorFixed = System.Drawing.Color.Goldenrod
        Me.grdSAP.CellBorderColorFixed = System.Drawing.Color.Transparent
        Me.grdSAP.CheckedImage = CType(resources.GetObject("grdSAP.CheckedImage"), System.Drawing.Bitmap)
        Me.grdSAP.Cols = 4
        Me.grdSAP.DefaultFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdSAP.ExtendLastCol = True
        Me.grdSAP.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdSAP.Location = New System.Drawing.Point(24, 46)
        Me.grdSAP.Name = "grdSAP"
        Me.grdSAP.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdSAP.Size = New System.Drawing.Size(796, 483)
        Me.grdSAP.TabIndex = 37
        Me.grdSAP.UncheckedImage = CType(resources.GetObject("grdSAP.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(302, 5)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(240, 26)
        Me.Label52.TabIndex = 36
        Me.Label52.Text = "Record the details of any known SAP entries.  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "These may then be attached t" & _
        "o individual events."
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(21, 11)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(167, 14)
        Me.Label53.TabIndex = 35
        Me.Label53.Text = "Safety Action Plan entries"
        '
        'TabPage24
        '
        Me.TabPage24.Controls.Add(Me.Panel23)
        Me.TabPage24.Location = New System.Drawing.Point(4, 22)
        Me.TabPage24.Name = "TabPage24"
        Me.TabPage24.Size = New System.Drawing.Size(824, 688)
        Me.TabPage24.TabIndex = 14
        Me.TabPage24.Text = "Goals"
        Me.TabPage24.UseVisualStyleBackColor = True
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel23.Controls.Add(Me.PictureBox3)
        Me.Panel23.Controls.Add(Me.PictureBox4)
        Me.Panel23.Controls.Add(Me.Label70)
        Me.Panel23.Controls.Add(Me.Label59)
        Me.Panel23.Controls.Add(Me.Label60)
        Me.Panel23.Controls.Add(Me.grdIndividual)
        Me.Panel23.Controls.Add(Me.Label61)
        Me.Panel23.Controls.Add(Me.Label62)
        Me.Panel23.Controls.Add(Me.grdWithout)
        Me.Panel23.Controls.Add(Me.grdWithin)
        Me.Panel23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel23.Location = New System.Drawing.Point(0, 0)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(824, 688)
        Me.Panel23.TabIndex = 0
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(81, 594)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(86, 20)
        Me.PictureBox3.TabIndex = 16
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(81, 568)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(86, 20)
        Me.PictureBox4.TabIndex = 17
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.PeachPuff
        Me.Label70.Location = New System.Drawing.Point(574, 24)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(126, 13)
        Me.Label70.TabIndex = 15
    End Sub

End Class

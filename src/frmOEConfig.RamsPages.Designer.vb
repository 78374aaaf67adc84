Partial Class frmOEConfig
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOEConfig))
        '
        'Label51
        '
        Me.Label51.Size = New System.Drawing.Size(106, 13)
        Me.Label51.TabIndex = 17
        Me.Label51.Text = "Minutes in advance :"
        '
        'chkAlarm
        '
        Me.chkAlarm.AutoSize = True
        Me.chkAlarm.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAlarm.Location = New System.Drawing.Point(282, 30)
        Me.chkAlarm.Name = "chkAlarm"
        Me.chkAlarm.Size = New System.Drawing.Size(146, 17)
        Me.chkAlarm.TabIndex = 16
        Me.chkAlarm.Text = "Appointment alarm Active"
        Me.chkAlarm.UseVisualStyleBackColor = True
        '
        'vsfSched
        '
        Me.vsfSched.CheckedImage = CType(resources.GetObject("vsfSched.CheckedImage"), System.Drawing.Bitmap)
        Me.vsfSched.Location = New System.Drawing.Point(15, 50)
        Me.vsfSched.Name = "vsfSched"
        Me.vsfSched.Size = New System.Drawing.Size(766, 410)
        Me.vsfSched.TabIndex = 15
        Me.vsfSched.UncheckedImage = CType(resources.GetObject("vsfSched.UncheckedImage"), System.Drawing.Bitmap)
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButton3.Location = New System.Drawing.Point(567, 7)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(55, 17)
        Me.RadioButton3.TabIndex = 14
        Me.RadioButton3.Text = "Month"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButton2.Location = New System.Drawing.Point(507, 7)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(54, 17)
        Me.RadioButton2.TabIndex = 13
        Me.RadioButton2.Text = "Week"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButton1.Location = New System.Drawing.Point(280, 7)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(221, 17)
        Me.RadioButton1.TabIndex = 12
        Me.RadioButton1.Text = "Preferred initial schedule display         Day"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(267, 26)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Specify the daily times at which meetings can be held.  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use ri" & _
            "ght-click to insert or delete a blank entry."
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Panel10)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(824, 688)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Sundry"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel10.Controls.Add(Me.GroupBox14)
        Me.Panel10.Controls.Add(Me.GroupBox13)
        Me.Panel10.Controls.Add(Me.GroupBox12)
        Me.Panel10.Controls.Add(Me.GroupBox1)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(824, 688)
        Me.Panel10.TabIndex = 0
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.grdSignposts)
        Me.GroupBox14.Controls.Add(Me.Label90)
        Me.GroupBox14.Controls.Add(Me.Label89)
        Me.GroupBox14.Location = New System.Drawing.Point(29, 267)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(322, 301)
        Me.GroupBox14.TabIndex = 3
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = " Event Signposts "
        '
        'grdSignposts
        '
        Me.grdSignposts.CheckedImage = CType(resources.GetObject("grdSignposts.CheckedImage"), System.Drawing.Bitmap)
        Me.grdSignposts.Cols = 3
        Me.grdSignposts.ExtendLastCol = True
        Me.grdSignposts.Location = New System.Drawing.Point(15, 111)
        Me.grdSignposts.Name = "grdSignposts"
        Me.grdSignposts.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdSignposts.Size = New System.Drawing.Size(290, 175)
        Me.grdSignposts.TabIndex = 7
        Me.grdSignposts.UncheckedImage = CType(resources.GetObject("grdSignposts.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(12, 45)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(287, 52)
        Me.Label90.TabIndex = 4
        Me.Label90.Text = resources.GetString("Label90.Text")
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(12, 23)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(295, 13)
        Me.Label89.TabIndex = 1
        Me.Label89.Text = "Specify those steps which you wish to monitor for each event"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label88)
        Me.GroupBox13.Controls.Add(Me.grdUserdocs)
        Me.GroupBox13.Controls.Add(Me.cmdBrowse)
        Me.GroupBox13.Controls.Add(Me.Label87)
        Me.GroupBox13.Location = New System.Drawing.Point(370, 3)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(278, 431)
        Me.GroupBox13.TabIndex = 2
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = " External documents relating to events "
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(15, 105)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(251, 13)
        Me.Label88.TabIndex = 4
        Me.Label88.Text = "(Right-click on a document to remove it from the list)"
        '
        'grdUserdocs
        '
        Me.grdUserdocs.CheckedImage = CType(resources.GetObject("grdUserdocs.CheckedImage"), System.Drawing.Bitmap)
        Me.grdUserdocs.Cols = 2
        Me.grdUserdocs.ExtendLastCol = True
        Me.grdUserdocs.Location = New System.Drawing.Point(27, 139)
        Me.grdUserdocs.MultiSelect = False
        Me.grdUserdocs.Name = "grdUserdocs"
        Me.grdUserdocs.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdUserdocs.Size = New System.Drawing.Size(224, 272)
        Me.grdUserdocs.TabIndex = 3
        Me.grdUserdocs.UncheckedImage = CType(resources.GetObject("grdUserdocs.UncheckedImage"), System.Drawing.Bitmap)
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Location = New System.Drawing.Point(48, 70)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(162, 25)
        Me.cmdBrowse.TabIndex = 2
        Me.cmdBrowse.Text = "Browse for a document"
        Me.cmdBrowse.UseVisualStyleBackColor = True
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(14, 25)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(252, 39)
        Me.Label87.TabIndex = 1
        Me.Label87.Text = "Select external documents  (eg Word docs or PDFs)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "which you wish to make a" & _
            "vailable for printing for " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "particular events."
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.chkSAP)
        Me.GroupBox12.Controls.Add(Me.chkRisks)
        Me.GroupBox12.Controls.Add(Me.chkHazards)
        Me.GroupBox12.Controls.Add(Me.Label86)
        Me.GroupBox12.Location = New System.Drawing.Point(29, 101)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(322, 149)
        Me.GroupBox12.TabIndex = 1
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "RAMS and SAP visible screens "
        '
        'chkSAP
        '
        Me.chkSAP.AutoSize = True
        Me.chkSAP.Location = New System.Drawing.Point(26, 109)
        Me.chkSAP.Name = "chkSAP"
        Me.chkSAP.Size = New System.Drawing.Size(178, 17)
        Me.chkSAP.TabIndex = 3
        Me.chkSAP.Text = "Hide the 'Safety Action Plan' tab"
        Me.chkSAP.UseVisualStyleBackColor = True
        '
        'chkRisks
        '
        Me.chkRisks.AutoSize = True
        Me.chkRisks.Location = New System.Drawing.Point(26, 86)
        Me.chkRisks.Name = "chkRisks"
        Me.chkRisks.Size = New System.Drawing.Size(201, 17)
        Me.chkRisks.TabIndex = 2
        Me.chkRisks.Text = "Hide the 'Risk Management Plan' tab"
        Me.chkRisks.UseVisualStyleBackColor = True
        '
        'chkHazards
        '
        Me.chkHazards.AutoSize = True
        Me.chkHazards.Location = New System.Drawing.Point(26, 63)
        Me.chkHazards.Name = "chkHazards"
        Me.chkHazards.Size = New System.Drawing.Size(241, 17)
        Me.chkHazards.TabIndex = 1
        Me.chkHazards.Text = "Hide the 'Hazard Assessment and Control' tab"
        Me.chkHazards.UseVisualStyleBackColor = True
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(19, 25)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(286, 26)
        Me.Label86.TabIndex = 0
        Me.Label86.Text = "This refers to the three tabs on the RAMS and SAP screen " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "on the Events" & _
            " screen."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtPrincipal)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New System.Drawing.Point(29, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(323, 89)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Principal's Name"
        '
        'txtPrincipal
        '
        Me.txtPrincipal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrincipal.Location = New System.Drawing.Point(23, 47)
        Me.txtPrincipal.Name = "txtPrincipal"
        Me.txtPrincipal.Size = New System.Drawing.Size(282, 22)
        Me.txtPrincipal.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(295, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "What is the principal's name as it is to appear on documents?"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Panel11)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(824, 688)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Rams"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel11.Controls.Add(Me.TabControl1)
        Me.Panel11.Controls.Add(Me.TabControl4)
        Me.Panel11.Controls.Add(Me.Label6)
        Me.Panel11.Controls.Add(Me.Label5)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(824, 688)
        Me.Panel11.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage19)
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(23, 69)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(853, 32)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage8
        '
        Me.TabPage8.Location = New System.Drawing.Point(4, 27)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(845, 1)
        Me.TabPage8.TabIndex = 0
        Me.TabPage8.Text = "  People  RAMS "
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Location = New System.Drawing.Point(4, 27)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(845, 1)
        Me.TabPage9.TabIndex = 1
        Me.TabPage9.Text = "  Equipment  RAMS "
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        Me.TabPage10.Location = New System.Drawing.Point(4, 27)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(845, 1)
        Me.TabPage10.TabIndex = 2
        Me.TabPage10.Text = "  Environment  RAMS "
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'TabPage11
        '
        Me.TabPage11.Location = New System.Drawing.Point(4, 27)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(845, 1)
        Me.TabPage11.TabIndex = 3
        Me.TabPage11.Text = " Transport RAMS "
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'TabPage19
        '
        Me.TabPage19.Location = New System.Drawing.Point(4, 27)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Size = New System.Drawing.Size(845, 1)
        Me.TabPage19.TabIndex = 5
        Me.TabPage19.Text = "Our RAMS"
        Me.TabPage19.UseVisualStyleBackColor = True
        '
        'TabControl4
        '
        Me.TabControl4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TabControl4.Controls.Add(Me.TabPage29)
        Me.TabControl4.Controls.Add(Me.TabPage30)
        Me.TabControl4.Controls.Add(Me.TabPage31)
        Me.TabControl4.Location = New System.Drawing.Point(23, 79)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(853, 557)
        Me.TabControl4.TabIndex = 15
        '
        'TabPage29
        '
        Me.TabPage29.Controls.Add(Me.Panel28)
        Me.TabPage29.Location = New System.Drawing.Point(4, 22)
        Me.TabPage29.Name = "TabPage29"
        Me.TabPage29.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage29.Size = New System.Drawing.Size(845, 531)
        Me.TabPage29.TabIndex = 0
        Me.TabPage29.Text = "TabPage29"
        Me.TabPage29.UseVisualStyleBackColor = True
        '
        'Panel28
        '
        Me.Panel28.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel28.Location = New System.Drawing.Point(3, 3)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(839, 525)
        Me.Panel28.TabIndex = 0
        '
        'TabPage30
        '
        Me.TabPage30.Controls.Add(Me.Panel29)
        Me.TabPage30.Location = New System.Drawing.Point(4, 22)
        Me.TabPage30.Name = "TabPage30"
        Me.TabPage30.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage30.Size = New System.Drawing.Size(845, 531)
        Me.TabPage30.TabIndex = 1
        Me.TabPage30.Text = "TabPage30"
        Me.TabPage30.UseVisualStyleBackColor = True
        '
        'Panel29
        '
        Me.Panel29.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel29.Controls.Add(Me.grdpeople)
        Me.Panel29.Controls.Add(Me.GroupBox2)
        Me.Panel29.Controls.Add(Me.GroupBox3)
        Me.Panel29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel29.Location = New System.Drawing.Point(3, 3)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(839, 525)
        Me.Panel29.TabIndex = 1
        '
        'grdpeople
        '
        Me.grdpeople.CheckedImage = CType(resources.GetObject("grdpeople.CheckedImage"), System.Drawing.Bitmap)
        Me.grdpeople.DefaultFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdpeople.ExtendLastCol = True
        Me.grdpeople.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdpeople.Location = New System.Drawing.Point(10, 22)
        Me.grdpeople.Name = "grdpeople"
        Me.grdpeople.Size = New System.Drawing.Size(319, 428)
        Me.grdpeople.TabIndex = 0
        Me.grdpeople.UncheckedImage = CType(resources.GetObject("grdpeople.UncheckedImage"), System.Drawing.Bitmap)
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.cmdSavechanges)
        Me.GroupBox2.Controls.Add(Me.cmdDown)
        Me.GroupBox2.Controls.Add(Me.cmdUp)
        Me.GroupBox2.Location = New System.Drawing.Point(347, 386)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(468, 64)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " Reorder the factor list "
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(24, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(194, 42)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Use the up and down buttons to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "move selected entry up or down " & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the list on the left"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Visible = False
        '
        'cmdSavechanges
        '
        Me.cmdSavechanges.Location = New System.Drawing.Point(350, 18)
        Me.cmdSavechanges.Name = "cmdSavechanges"
        Me.cmdSavechanges.Size = New System.Drawing.Size(106, 38)
        Me.cmdSavechanges.TabIndex = 14
        Me.cmdSavechanges.Text = "Save changes"
        Me.cmdSavechanges.UseVisualStyleBackColor = True
        Me.cmdSavechanges.Visible = False
        '
        'cmdDown
        '
        Me.cmdDown.Image = CType(resources.GetObject("cmdDown.Image"), System.Drawing.Image)
        Me.cmdDown.Location = New System.Drawing.Point(308, 18)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(36, 38)
        Me.cmdDown.TabIndex = 13
        Me.cmdDown.UseVisualStyleBackColor = True
        Me.cmdDown.Visible = False
        '
        'cmdUp
        '
        Me.cmdUp.Image = CType(resources.GetObject("cmdUp.Image"), System.Drawing.Image)
        Me.cmdUp.Location = New System.Drawing.Point(266, 18)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(36, 38)
        Me.cmdUp.TabIndex = 12
        Me.cmdUp.UseVisualStyleBackColor = True
        Me.cmdUp.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button5)
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Controls.Add(Me.Button3)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtStrategy)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.lstStrategies)
        Me.GroupBox3.Controls.Add(Me.txtFactor)
        Me.GroupBox3.Location = New System.Drawing.Point(347, 24)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(468, 356)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = " Factor and strategies "
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(138, 309)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(122, 33)
        Me.Button5.TabIndex = 19
        Me.Button5.Text = "Delete this strategy"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(138, 269)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(122, 34)
        Me.Button4.TabIndex = 18
        Me.Button4.Text = "Delete this factor"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(14, 309)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(118, 33)
        Me.Button3.TabIndex = 17
        Me.Button3.Text = "Add a new strategy"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(14, 269)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(118, 34)
        Me.Button2.TabIndex = 16
        Me.Button2.Text = "Add a new factor"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(13, 239)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 14)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "Strategy"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(445, 28)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Select a factor from the list on the left to edit it or its strategies, or add a n" & _
            "ew " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "factor using the button below."
        '
        'txtStrategy
        '
        Me.txtStrategy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStrategy.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStrategy.Location = New System.Drawing.Point(81, 236)
        Me.txtStrategy.Name = "txtStrategy"
        Me.txtStrategy.Size = New System.Drawing.Size(370, 22)
        Me.txtStrategy.TabIndex = 13
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(14, 127)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 14)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Strategies"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(14, 78)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 14)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Factor"
        '
        'lstStrategies
        '
        Me.lstStrategies.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstStrategies.FormattingEnabled = True
        Me.lstStrategies.Location = New System.Drawing.Point(82, 109)
        Me.lstStrategies.Name = "lstStrategies"
        Me.lstStrategies.Size = New System.Drawing.Size(370, 121)
        Me.lstStrategies.TabIndex = 12
        '
        'txtFactor
        '
        Me.txtFactor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFactor.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFactor.Location = New System.Drawing.Point(82, 70)
        Me.txtFactor.Name = "txtFactor"
        Me.txtFactor.Size = New System.Drawing.Size(370, 22)
        Me.txtFactor.TabIndex = 2
        '
        'TabPage31
        '
        Me.TabPage31.Controls.Add(Me.Panel30)
        Me.TabPage31.Location = New System.Drawing.Point(4, 22)
        Me.TabPage31.Name = "TabPage31"
        Me.TabPage31.Size = New System.Drawing.Size(845, 531)
        Me.TabPage31.TabIndex = 2
        Me.TabPage31.Text = "TabPage31"
        Me.TabPage31.UseVisualStyleBackColor = True
        '
        'Panel30
        '
        Me.Panel30.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel30.Controls.Add(Me.GroupBox11)
        Me.Panel30.Controls.Add(Me.Grid1)
        Me.Panel30.Controls.Add(Me.GroupBox9)
        Me.Panel30.Controls.Add(Me.GroupBox10)
        Me.Panel30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel30.Location = New System.Drawing.Point(0, 0)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(845, 531)
        Me.Panel30.TabIndex = 1
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label85)
        Me.GroupBox11.Location = New System.Drawing.Point(214, 154)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(411, 174)
        Me.GroupBox11.TabIndex = 18
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = " Under development "
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(119, 72)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(151, 26)
        Me.Label85.TabIndex = 0
        Me.Label85.Text = "This section of the package" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "is currently under development"
        '
        'Grid1
        '
        Me.Grid1.CheckedImage = CType(resources.GetObject("Grid1.CheckedImage"), System.Drawing.Bitmap)
        Me.Grid1.DefaultFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid1.ExtendLastCol = True
        Me.Grid1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid1.Location = New System.Drawing.Point(13, 25)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Size = New System.Drawing.Size(331, 457)
        Me.Grid1.TabIndex = 15
        Me.Grid1.UncheckedImage = CType(resources.GetObject("Grid1.UncheckedImage"), System.Drawing.Bitmap)
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label80)
        Me.GroupBox9.Controls.Add(Me.Button17)
        Me.GroupBox9.Controls.Add(Me.Button18)
        Me.GroupBox9.Controls.Add(Me.Button19)
        Me.GroupBox9.Location = New System.Drawing.Point(350, 416)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(468, 66)
        Me.GroupBox9.TabIndex = 16
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = " Reorder the factor list "
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(23, 16)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(194, 42)
        Me.Label80.TabIndex = 15
        Me.Label80.Text = "Use the up and down buttons to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "move selected entry up or down " & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the list on the left"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label80.Visible = False
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(350, 19)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(106, 38)
        Me.Button17.TabIndex = 14
        Me.Button17.Text = "Save changes"
        Me.Button17.UseVisualStyleBackColor = True
        Me.Button17.Visible = False
        '
        'Button18
        '
        Me.Button18.Image = CType(resources.GetObject("Button18.Image"), System.Drawing.Image)
        Me.Button18.Location = New System.Drawing.Point(308, 19)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(36, 38)
        Me.Button18.TabIndex = 13
        Me.Button18.UseVisualStyleBackColor = True
        Me.Button18.Visible = False
        '
        'Button19
        '
        Me.Button19.Image = CType(resources.GetObject("Button19.Image"), System.Drawing.Image)
        Me.Button19.Location = New System.Drawing.Point(266, 19)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(36, 38)
        Me.Button19.TabIndex = 12
        Me.Button19.UseVisualStyleBackColor = True
        Me.Button19.Visible = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Button20)
        Me.GroupBox10.Controls.Add(Me.Button21)
        Me.GroupBox10.Controls.Add(Me.Button22)
        Me.GroupBox10.Controls.Add(Me.Button23)
        Me.GroupBox10.Controls.Add(Me.Label81)
        Me.GroupBox10.Controls.Add(Me.Label82)
        Me.GroupBox10.Controls.Add(Me.TextBox1)
        Me.GroupBox10.Controls.Add(Me.Label83)
        Me.GroupBox10.Controls.Add(Me.Label84)
        Me.GroupBox10.Controls.Add(Me.ListBox1)
        Me.GroupBox10.Controls.Add(Me.TextBox2)
        Me.GroupBox10.Location = New System.Drawing.Point(350, 27)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(468, 383)
        Me.GroupBox10.TabIndex = 17
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = " Factor and strategies "
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(140, 334)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(122, 33)
        Me.Button20.TabIndex = 19
        Me.Button20.Text = "Delete this strategy"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(140, 294)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(122, 34)
        Me.Button21.TabIndex = 18
        Me.Button21.Text = "Delete this factor"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(16, 334)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(118, 33)
        Me.Button22.TabIndex = 17
        Me.Button22.Text = "Add a new strategy"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(16, 294)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(118, 34)
        Me.Button23.TabIndex = 16
        Me.Button23.Text = "Add a new factor"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(13, 267)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(54, 14)
        Me.Label81.TabIndex = 15
        Me.Label81.Text = "Strategy"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(11, 23)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(445, 28)
        Me.Label82.TabIndex = 14
        Me.Label82.Text = "Select a factor from the list on the left to edit it or its strategies, or add a n" & _
            "ew " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "factor using the button below."
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(81, 264)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(370, 22)
        Me.TextBox1.TabIndex = 13
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(14, 127)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(62, 14)
        Me.Label83.TabIndex = 4
        Me.Label83.Text = "Strategies"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(14, 78)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(41, 14)
        Me.Label84.TabIndex = 3
        Me.Label84.Text = "Factor"
        '
        'ListBox1
        '
        Me.ListBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(82, 109)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(370, 147)
        Me.ListBox1.TabIndex = 12
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(82, 70)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(370, 22)
        Me.TextBox2.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(20, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(721, 28)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Use this screen to list all of the risk factors and possible reduction strategies" & _
            " which can apply to any event.  Subsequently you will " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "be abl" & _
            "e to select those which apply to each particular event." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(19, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(326, 19)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Risk Analysis and Management System"
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.Panel12)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(824, 688)
        Me.TabPage13.TabIndex = 7
        Me.TabPage13.Text = "Doc Logo"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel12.Controls.Add(Me.TabControl3)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(824, 688)
        Me.Panel12.TabIndex = 0
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage25)
        Me.TabControl3.Controls.Add(Me.TabPage26)
        Me.TabControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl3.Location = New System.Drawing.Point(0, 0)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(824, 688)
        Me.TabControl3.TabIndex = 13
        '
        'TabPage25
        '
        Me.TabPage25.Controls.Add(Me.Panel24)
        Me.TabPage25.Location = New System.Drawing.Point(4, 25)
        Me.TabPage25.Name = "TabPage25"
        Me.TabPage25.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage25.Size = New System.Drawing.Size(816, 659)
        Me.TabPage25.TabIndex = 0
        Me.TabPage25.Text = "Official Documents logo"
        Me.TabPage25.UseVisualStyleBackColor = True
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel24.Controls.Add(Me.PictureBox2)
        Me.Panel24.Controls.Add(Me.Label13)
        Me.Panel24.Controls.Add(Me.Label16)
        Me.Panel24.Controls.Add(Me.Label14)
        Me.Panel24.Controls.Add(Me.Button7)
        Me.Panel24.Controls.Add(Me.Label15)
        Me.Panel24.Controls.Add(Me.Button8)
        Me.Panel24.Controls.Add(Me.cmdSelectLogo)
        Me.Panel24.Controls.Add(Me.Button9)
        Me.Panel24.Controls.Add(Me.picLogo)
        Me.Panel24.Controls.Add(Me.Button10)
        Me.Panel24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel24.Location = New System.Drawing.Point(3, 3)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(810, 653)
        Me.Panel24.TabIndex = 0
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(26, 93)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(601, 209)
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(23, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(245, 14)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Document Logo for Official Documents"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(31, 472)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 13)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "Reshape buttons"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(23, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(572, 26)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = resources.GetString("Label14.Text")
        '
        'Button7
        '
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(77, 526)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(37, 22)
        Me.Button7.TabIndex = 8
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(22, 320)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(409, 91)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = resources.GetString("Label15.Text")
        '
        'Button8
        '
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(34, 526)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(37, 22)
        Me.Button8.TabIndex = 9
        Me.Button8.UseVisualStyleBackColor = True
        '
        'cmdSelectLogo
        '
        Me.cmdSelectLogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelectLogo.Location = New System.Drawing.Point(25, 425)
        Me.cmdSelectLogo.Name = "cmdSelectLogo"
        Me.cmdSelectLogo.Size = New System.Drawing.Size(98, 28)
        Me.cmdSelectLogo.TabIndex = 5
        Me.cmdSelectLogo.Text = "Select your Logo"
        Me.cmdSelectLogo.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(77, 498)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(37, 22)
        Me.Button9.TabIndex = 10
        Me.Button9.Text = ">"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'picLogo
        '
        Me.picLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picLogo.Location = New System.Drawing.Point(249, 425)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(170, 140)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 6
        Me.picLogo.TabStop = False
        '
        'Button10
        '
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(34, 498)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(37, 22)
        Me.Button10.TabIndex = 7
        Me.Button10.Text = "<"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'TabPage26
        '
        Me.TabPage26.Controls.Add(Me.Panel25)
        Me.TabPage26.Location = New System.Drawing.Point(4, 25)
        Me.TabPage26.Name = "TabPage26"
        Me.TabPage26.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage26.Size = New System.Drawing.Size(816, 659)
        Me.TabPage26.TabIndex = 1
        Me.TabPage26.Text = "Unofficial Documents Logo"
        Me.TabPage26.UseVisualStyleBackColor = True
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel25.Controls.Add(Me.PictureBox5)
        Me.Panel25.Controls.Add(Me.Label64)
        Me.Panel25.Controls.Add(Me.Label65)
        Me.Panel25.Controls.Add(Me.Label66)
        Me.Panel25.Controls.Add(Me.Button11)
        Me.Panel25.Controls.Add(Me.Label67)
        Me.Panel25.Controls.Add(Me.Button12)
        Me.Panel25.Controls.Add(Me.Button13)
        Me.Panel25.Controls.Add(Me.Button14)
        Me.Panel25.Controls.Add(Me.picLogo2)
        Me.Panel25.Controls.Add(Me.Button15)
        Me.Panel25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel25.Location = New System.Drawing.Point(3, 3)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(810, 653)
        Me.Panel25.TabIndex = 1
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(27, 94)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(551, 208)
        Me.PictureBox5.TabIndex = 15
        Me.PictureBox5.TabStop = False
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(24, 15)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(242, 14)
        Me.Label64.TabIndex = 13
        Me.Label64.Text = "Default Logo for Unofficial Documents"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(32, 473)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(88, 13)
        Me.Label65.TabIndex = 23
        Me.Label65.Text = "Reshape buttons"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(24, 39)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(446, 39)
        Me.Label66.TabIndex = 14
        Me.Label66.Text = resources.GetString("Label66.Text")
        '
        'Button11
        '
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(78, 527)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(37, 22)
        Me.Button11.TabIndex = 20
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(24, 320)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(409, 91)
        Me.Label67.TabIndex = 16
        Me.Label67.Text = resources.GetString("Label67.Text")
        '
        'Button12
        '
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(35, 527)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(37, 22)
        Me.Button12.TabIndex = 21
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(26, 426)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(98, 28)
        Me.Button13.TabIndex = 17
        Me.Button13.Text = "Select your Logo"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(78, 499)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(37, 22)
        Me.Button14.TabIndex = 22
        Me.Button14.Text = ">"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'picLogo2
        '
        Me.picLogo2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picLogo2.Location = New System.Drawing.Point(147, 423)
        Me.picLogo2.Name = "picLogo2"
        Me.picLogo2.Size = New System.Drawing.Size(549, 140)
        Me.picLogo2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo2.TabIndex = 18
        Me.picLogo2.TabStop = False
        '
        'Button15
        '
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(35, 499)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(37, 22)
        Me.Button15.TabIndex = 19
    End Sub

End Class

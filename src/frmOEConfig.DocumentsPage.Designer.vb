Partial Class frmOEConfig
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOEConfig))
        Label70.Text = "Double-click to edit a cell"
        Label59.AutoSize = True
        Label59.Location = New System.Drawing.Point(20, 24)
        Label59.Name = "Label59"
        Label59.Size = New System.Drawing.Size(377, 26)
        Label59.TabIndex = 14
        Label59.Text = "Goals specified below will appear by default against each student.  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You may subsequently" & _
            " modify these (delete, edit or add) for individual students."
        Label60.AutoSize = True
        Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label60.Location = New System.Drawing.Point(20, 58)
        Label60.Name = "Label60"
        Label60.Size = New System.Drawing.Size(190, 13)
        Label60.TabIndex = 13
        Label60.Text = "Default individual student goals "
        grdIndividual.CheckedImage = CType(resources.GetObject("grdIndividual.CheckedImage"), System.Drawing.Bitmap)
        Me.grdIndividual.ExtendLastCol = True
        Me.grdIndividual.Location = New System.Drawing.Point(23, 81)
        Me.grdIndividual.Name = "grdIndividual"
        Me.grdIndividual.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdIndividual.Size = New System.Drawing.Size(689, 125)
        Me.grdIndividual.TabIndex = 12
        grdIndividual.UncheckedImage = CType(resources.GetObject("grdIndividual.UncheckedImage"), System.Drawing.Bitmap)
        Label61.AutoSize = True
        Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label61.Location = New System.Drawing.Point(20, 384)
        Label61.Name = "Label61"
        Label61.Size = New System.Drawing.Size(245, 13)
        Label61.TabIndex = 11
        Label61.Text = "Default student goals OUTSIDE the group"
        Label62.AutoSize = True
        Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label62.Location = New System.Drawing.Point(20, 222)
        Label62.Name = "Label62"
        Label62.Size = New System.Drawing.Size(236, 13)
        Label62.TabIndex = 10
        Label62.Text = "Default student goals WITHIN the group"
        grdWithout.CheckedImage = CType(resources.GetObject("grdWithout.CheckedImage"), System.Drawing.Bitmap)
        Me.grdWithout.ExtendLastCol = True
        Me.grdWithout.Location = New System.Drawing.Point(23, 414)
        Me.grdWithout.Name = "grdWithout"
        Me.grdWithout.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdWithout.Size = New System.Drawing.Size(689, 127)
        Me.grdWithout.TabIndex = 9
        grdWithout.UncheckedImage = CType(resources.GetObject("grdWithout.UncheckedImage"), System.Drawing.Bitmap)
        grdWithin.CheckedImage = CType(resources.GetObject("grdWithin.CheckedImage"), System.Drawing.Bitmap)
        Me.grdWithin.ExtendLastCol = True
        Me.grdWithin.Location = New System.Drawing.Point(23, 245)
        Me.grdWithin.Name = "grdWithin"
        Me.grdWithin.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdWithin.Size = New System.Drawing.Size(689, 123)
        Me.grdWithin.TabIndex = 8
        grdWithin.UncheckedImage = CType(resources.GetObject("grdWithin.UncheckedImage"), System.Drawing.Bitmap)
        TabPage27.Controls.Add(Me.Panel26)
        Me.TabPage27.Location = New System.Drawing.Point(4, 22)
        Me.TabPage27.Name = "TabPage27"
        Me.TabPage27.Size = New System.Drawing.Size(824, 688)
        Me.TabPage27.TabIndex = 15
        Me.TabPage27.Text = "Photos"
        Me.TabPage27.UseVisualStyleBackColor = True
        Me.Panel26.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel26.Controls.Add(Me.Label79)
        Me.Panel26.Controls.Add(Me.GroupBox8)
        Me.Panel26.Controls.Add(Me.GroupBox7)
        Me.Panel26.Controls.Add(Me.GroupBox5)
        Me.Panel26.Controls.Add(Me.GroupBox6)
        Me.Panel26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel26.Location = New System.Drawing.Point(0, 0)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(824, 688)
        Me.Panel26.TabIndex = 0
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(27, 18)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(281, 16)
        Me.Label79.TabIndex = 8
        Me.Label79.Text = "Default Directories for Photograph Files"
        Me.GroupBox8.Controls.Add(Me.txtStaffdir)
        Me.GroupBox8.Controls.Add(Me.cmbStaffformat)
        Me.GroupBox8.Controls.Add(Me.Label76)
        Me.GroupBox8.Controls.Add(Me.Label77)
        Me.GroupBox8.Controls.Add(Me.Label78)
        Me.GroupBox8.Location = New System.Drawing.Point(30, 428)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(482, 93)
        Me.GroupBox8.TabIndex = 7
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = " Staff Photographs "
        Me.txtStaffdir.Location = New System.Drawing.Point(234, 28)
        Me.txtStaffdir.Name = "txtStaffdir"
        Me.txtStaffdir.Size = New System.Drawing.Size(225, 20)
        Me.txtStaffdir.TabIndex = 4
        Me.cmbStaffformat.FormattingEnabled = True
        Me.cmbStaffformat.Location = New System.Drawing.Point(234, 58)
        Me.cmbStaffformat.Name = "cmbStaffformat"
        Me.cmbStaffformat.Size = New System.Drawing.Size(225, 21)
        Me.cmbStaffformat.TabIndex = 3
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(17, 61)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(198, 13)
        Me.Label76.TabIndex = 2
        Me.Label76.Text = "Photograph file names follow the format :"
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(78, 96)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(45, 13)
        Me.Label77.TabIndex = 1
        Me.Label77.Text = "Label77"
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(17, 31)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(187, 13)
        Me.Label78.TabIndex = 0
        Me.Label78.Text = "Staff photographs are in the directory :"
        Me.GroupBox7.Controls.Add(Me.txtFootprintsdir)
        Me.GroupBox7.Controls.Add(Me.cmbFootformat)
        Me.GroupBox7.Controls.Add(Me.Label73)
        Me.GroupBox7.Controls.Add(Me.Label74)
        Me.GroupBox7.Controls.Add(Me.Label75)
        Me.GroupBox7.Location = New System.Drawing.Point(30, 302)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(482, 95)
        Me.GroupBox7.TabIndex = 6
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = " Student Footprints"
        Me.txtFootprintsdir.Location = New System.Drawing.Point(234, 28)
        Me.txtFootprintsdir.Name = "txtFootprintsdir"
        Me.txtFootprintsdir.Size = New System.Drawing.Size(225, 20)
        Me.txtFootprintsdir.TabIndex = 4
        Me.cmbFootformat.FormattingEnabled = True
        Me.cmbFootformat.Location = New System.Drawing.Point(234, 58)
        Me.cmbFootformat.Name = "cmbFootformat"
        Me.cmbFootformat.Size = New System.Drawing.Size(225, 21)
        Me.cmbFootformat.TabIndex = 3
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(17, 61)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(198, 13)
        Me.Label73.TabIndex = 2
        Me.Label73.Text = "Photograph file names follow the format :"
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(78, 96)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(45, 13)
        Me.Label74.TabIndex = 1
        Me.Label74.Text = "Label74"
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(17, 31)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(186, 13)
        Me.Label75.TabIndex = 0
        Me.Label75.Text = "Student footprints are in the directory :"
        Me.GroupBox5.Controls.Add(Me.txtSigdir)
        Me.GroupBox5.Controls.Add(Me.cmbSignatureformat)
        Me.GroupBox5.Controls.Add(Me.Label69)
        Me.GroupBox5.Controls.Add(Me.Label71)
        Me.GroupBox5.Controls.Add(Me.Label72)
        Me.GroupBox5.Location = New System.Drawing.Point(30, 182)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(482, 94)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = " Student Signatures"
        Me.txtSigdir.Location = New System.Drawing.Point(234, 28)
        Me.txtSigdir.Name = "txtSigdir"
        Me.txtSigdir.Size = New System.Drawing.Size(225, 20)
        Me.txtSigdir.TabIndex = 4
        Me.cmbSignatureformat.FormattingEnabled = True
        Me.cmbSignatureformat.Location = New System.Drawing.Point(234, 58)
        Me.cmbSignatureformat.Name = "cmbSignatureformat"
        Me.cmbSignatureformat.Size = New System.Drawing.Size(225, 21)
        Me.cmbSignatureformat.TabIndex = 3
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(17, 61)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(198, 13)
        Me.Label69.TabIndex = 2
        Me.Label69.Text = "Photograph file names follow the format :"
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(78, 96)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(45, 13)
        Me.Label71.TabIndex = 1
        Me.Label71.Text = "Label71"
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(17, 31)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(191, 13)
        Me.Label72.TabIndex = 0
        Me.Label72.Text = "Student signatures are in the directory :"
        Me.GroupBox6.Controls.Add(Me.txtPhotoDir)
        Me.GroupBox6.Controls.Add(Me.cmbPhotoformat)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.Label63)
        Me.GroupBox6.Controls.Add(Me.Label68)
        Me.GroupBox6.Location = New System.Drawing.Point(30, 65)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(482, 92)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = " Student Photographs "
        Me.txtPhotoDir.Location = New System.Drawing.Point(234, 28)
        Me.txtPhotoDir.Name = "txtPhotoDir"
        Me.txtPhotoDir.Size = New System.Drawing.Size(225, 20)
        Me.txtPhotoDir.TabIndex = 4
        Me.cmbPhotoformat.FormattingEnabled = True
        Me.cmbPhotoformat.Location = New System.Drawing.Point(234, 58)
        Me.cmbPhotoformat.Name = "cmbPhotoformat"
        Me.cmbPhotoformat.Size = New System.Drawing.Size(225, 21)
        Me.cmbPhotoformat.TabIndex = 3
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(17, 61)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(198, 13)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Photograph file names follow the format :"
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(78, 96)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(45, 13)
        Me.Label63.TabIndex = 1
        Me.Label63.Text = "Label63"
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(17, 31)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(202, 13)
        Me.Label68.TabIndex = 0
        Me.Label68.Text = "Student photographs are in the directory :"
        Me.TabPage28.Controls.Add(Me.Panel31)
        Me.TabPage28.Location = New System.Drawing.Point(4, 22)
        Me.TabPage28.Name = "TabPage28"
        Me.TabPage28.Size = New System.Drawing.Size(824, 688)
        Me.TabPage28.TabIndex = 16
        Me.TabPage28.Text = "Documents"
        Me.TabPage28.UseVisualStyleBackColor = True
        Me.Panel31.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel31.Controls.Add(Me.Button488)
        Me.Panel31.Controls.Add(Me.Button355)
        Me.Panel31.Controls.Add(Me.Button300)
        Me.Panel31.Controls.Add(Me.cmdApproval0)
        Me.Panel31.Controls.Add(Me.cmd1Approval2)
        Me.Panel31.Controls.Add(Me.Button455)
        Me.Panel31.Controls.Add(Me.Button466)
        Me.Panel31.Controls.Add(Me.cmdApproval1)
        Me.Panel31.Controls.Add(Me.Button255)
        Me.Panel31.Controls.Add(Me.Button266)
        Me.Panel31.Controls.Add(Me.Button177)
        Me.Panel31.Controls.Add(Me.Button277)
        Me.Panel31.Controls.Add(Me.Button188)
        Me.Panel31.Controls.Add(Me.Button222)
        Me.Panel31.Controls.Add(Me.Button311)
        Me.Panel31.Controls.Add(Me.Button233)
        Me.Panel31.Controls.Add(Me.Button533)
        Me.Panel31.Controls.Add(Me.Button244)
        Me.Panel31.Controls.Add(Me.Button299)
        Me.Panel31.Controls.Add(Me.Button199)
        Me.Panel31.Controls.Add(Me.Button522)
        Me.Panel31.Controls.Add(Me.Button200)
        Me.Panel31.Controls.Add(Me.Button288)
        Me.Panel31.Controls.Add(Me.Button211)
        Me.Panel31.Controls.Add(Me.Button344)
        Me.Panel31.Controls.Add(Me.Button499)
        Me.Panel31.Controls.Add(Me.Button333)
        Me.Panel31.Controls.Add(Me.Button500)
        Me.Panel31.Controls.Add(Me.Button322)
        Me.Panel31.Controls.Add(Me.Button303)
        Me.Panel31.Controls.Add(Me.Button511)
        Me.Panel31.Controls.Add(Me.Button399)
        Me.Panel31.Controls.Add(Me.Button444)
        Me.Panel31.Controls.Add(Me.Button388)
        Me.Panel31.Controls.Add(Me.Button377)
        Me.Panel31.Controls.Add(Me.Button366)
        Me.Panel31.Controls.Add(Me.Button477)
        Me.Panel31.Controls.Add(Me.Button433)
        Me.Panel31.Controls.Add(Me.Button400)
        Me.Panel31.Controls.Add(Me.Button422)
        Me.Panel31.Controls.Add(Me.Button411)
        Me.Panel31.Controls.Add(Me.Label91)
        Me.Panel31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel31.Location = New System.Drawing.Point(0, 0)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(824, 688)
        Me.Panel31.TabIndex = 0
        Me.Button488.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button488.Location = New System.Drawing.Point(303, 395)
        Me.Button488.Name = "Button488"
        Me.Button488.Size = New System.Drawing.Size(137, 37)
        Me.Button488.TabIndex = 138
        Me.Button488.Text = "32.0 Event and Staff Register"
        Me.Button488.UseVisualStyleBackColor = True
        Me.Button355.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button355.Location = New System.Drawing.Point(160, 395)
        Me.Button355.Name = "Button355"
        Me.Button355.Size = New System.Drawing.Size(137, 37)
        Me.Button355.TabIndex = 119
        Me.Button355.Text = "25.1 Media Wallet Cards 1"
        Me.Button355.UseVisualStyleBackColor = True
        Me.Button300.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button300.Location = New System.Drawing.Point(17, 395)
        Me.Button300.Name = "Button300"
        Me.Button300.Size = New System.Drawing.Size(137, 37)
        Me.Button300.TabIndex = 116
        Me.Button300.Text = "20.0 Participant Summary"
        Me.Button300.UseVisualStyleBackColor = True
        Me.cmdApproval0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApproval0.Location = New System.Drawing.Point(17, 51)
        Me.cmdApproval0.Name = "cmdApproval0"
        Me.cmdApproval0.Size = New System.Drawing.Size(137, 37)
        Me.cmdApproval0.TabIndex = 102
        Me.cmdApproval0.Text = "1.0 Event Approval in Principle"
        Me.cmdApproval0.UseVisualStyleBackColor = True
        Me.cmd1Approval2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd1Approval2.Location = New System.Drawing.Point(17, 137)
        Me.cmd1Approval2.Name = "cmd1Approval2"
        Me.cmd1Approval2.Size = New System.Drawing.Size(137, 37)
        Me.cmd1Approval2.TabIndex = 100
        Me.cmd1Approval2.Text = "2.0 Event Approval"
        Me.cmd1Approval2.UseVisualStyleBackColor = True
        Me.Button455.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button455.Location = New System.Drawing.Point(644, 180)
        Me.Button455.Name = "Button455"
        Me.Button455.Size = New System.Drawing.Size(137, 37)
        Me.Button455.TabIndex = 133
        Me.Button455.Text = "15.0 School/Prov Agreement"
        Me.Button455.UseVisualStyleBackColor = True
        Me.Button466.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button466.Location = New System.Drawing.Point(644, 223)
        Me.Button466.Name = "Button466"
        Me.Button466.Size = New System.Drawing.Size(137, 37)
        Me.Button466.TabIndex = 132
        Me.Button466.Text = "16.0 Outside Provider"
        Me.Button466.UseVisualStyleBackColor = True
        Me.cmdApproval1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApproval1.Location = New System.Drawing.Point(17, 94)
        Me.cmdApproval1.Name = "cmdApproval1"
        Me.cmdApproval1.Size = New System.Drawing.Size(137, 37)
        Me.cmdApproval1.TabIndex = 103
        Me.cmdApproval1.Text = "1.1 Event Proposal "
        Me.cmdApproval1.UseVisualStyleBackColor = True
        Me.Button255.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button255.Location = New System.Drawing.Point(477, 223)
        Me.Button255.Name = "Button255"
        Me.Button255.Size = New System.Drawing.Size(137, 37)
        Me.Button255.TabIndex = 114
        Me.Button255.Text = "9.0 Health Care Plan"
        Me.Button255.UseVisualStyleBackColor = True
        Me.Button266.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button266.Location = New System.Drawing.Point(477, 137)
        Me.Button266.Name = "Button266"
        Me.Button266.Size = New System.Drawing.Size(137, 37)
        Me.Button266.TabIndex = 113
        Me.Button266.Text = "7.0 Student Health Profile"
        Me.Button266.UseVisualStyleBackColor = True
        Me.Button177.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button177.Location = New System.Drawing.Point(17, 180)
        Me.Button177.Name = "Button177"
        Me.Button177.Size = New System.Drawing.Size(137, 37)
        Me.Button177.TabIndex = 104
        Me.Button177.Text = "3.0 Event Planning Check List"
        Me.Button177.UseVisualStyleBackColor = True
        Me.Button277.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button277.Location = New System.Drawing.Point(477, 51)
        Me.Button277.Name = "Button277"
        Me.Button277.Size = New System.Drawing.Size(137, 37)
        Me.Button277.TabIndex = 112
        Me.Button277.Text = "5.0 Blanket Consent"
        Me.Button277.UseVisualStyleBackColor = True
        Me.Button188.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button188.Location = New System.Drawing.Point(17, 223)
        Me.Button188.Name = "Button188"
        Me.Button188.Size = New System.Drawing.Size(137, 37)
        Me.Button188.TabIndex = 105
        Me.Button188.Text = "4.0 Information for Parents and Caregivers"
        Me.Button188.UseVisualStyleBackColor = True
        Me.Button222.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button222.Location = New System.Drawing.Point(477, 266)
        Me.Button222.Name = "Button222"
        Me.Button222.Size = New System.Drawing.Size(137, 37)
        Me.Button222.TabIndex = 111
        Me.Button222.Text = "10.0 Aquatic Consents"
        Me.Button222.UseVisualStyleBackColor = True
        Me.Button311.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button311.Location = New System.Drawing.Point(160, 51)
        Me.Button311.Name = "Button311"
        Me.Button311.Size = New System.Drawing.Size(137, 37)
        Me.Button311.TabIndex = 115
        Me.Button311.Text = "20.1 Participants / Medical Data"
        Me.Button311.UseVisualStyleBackColor = True
        Me.Button233.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button233.Location = New System.Drawing.Point(477, 180)
        Me.Button233.Name = "Button233"
        Me.Button233.Size = New System.Drawing.Size(137, 37)
        Me.Button233.TabIndex = 110
        Me.Button233.Text = "8.0 Medications Administered"
        Me.Button233.UseVisualStyleBackColor = True
        Me.Button533.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button533.Location = New System.Drawing.Point(413, 352)
        Me.Button533.Name = "Button533"
        Me.Button533.Size = New System.Drawing.Size(27, 37)
        Me.Button533.TabIndex = 140
        Me.Button533.Text = "Kit C"
        Me.Button533.UseVisualStyleBackColor = True
        Me.Button244.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button244.Location = New System.Drawing.Point(477, 94)
        Me.Button244.Name = "Button244"
        Me.Button244.Size = New System.Drawing.Size(137, 37)
        Me.Button244.TabIndex = 109
        Me.Button244.Text = "6.0 Parental Consent"
        Me.Button244.UseVisualStyleBackColor = True
        Me.Button299.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button299.Location = New System.Drawing.Point(17, 352)
        Me.Button299.Name = "Button299"
        Me.Button299.Size = New System.Drawing.Size(137, 37)
        Me.Button299.TabIndex = 117
        Me.Button299.Text = "19.0 Safety Action Plan"
        Me.Button299.UseVisualStyleBackColor = True
        Me.Button199.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button199.Location = New System.Drawing.Point(477, 309)
        Me.Button199.Name = "Button199"
        Me.Button199.Size = New System.Drawing.Size(137, 37)
        Me.Button199.TabIndex = 108
        Me.Button199.Text = "11.0 Student Contract"
        Me.Button199.UseVisualStyleBackColor = True
        Me.Button522.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button522.Location = New System.Drawing.Point(377, 352)
        Me.Button522.Name = "Button522"
        Me.Button522.Size = New System.Drawing.Size(30, 37)
        Me.Button522.TabIndex = 139
        Me.Button522.Text = "Kit B"
        Me.Button522.UseVisualStyleBackColor = True
        Me.Button200.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button200.Location = New System.Drawing.Point(644, 51)
        Me.Button200.Name = "Button200"
        Me.Button200.Size = New System.Drawing.Size(137, 37)
        Me.Button200.TabIndex = 107
        Me.Button200.Text = "12.0 Activity Leader"
        Me.Button200.UseVisualStyleBackColor = True
        Me.Button288.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button288.Location = New System.Drawing.Point(17, 309)
        Me.Button288.Name = "Button288"
        Me.Button288.Size = New System.Drawing.Size(137, 37)
        Me.Button288.TabIndex = 118
        Me.Button288.Text = "18.0 RAMS : Risk Management Plan"
        Me.Button288.UseVisualStyleBackColor = True
        Me.Button211.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button211.Location = New System.Drawing.Point(644, 94)
        Me.Button211.Name = "Button211"
        Me.Button211.Size = New System.Drawing.Size(137, 37)
        Me.Button211.TabIndex = 106
        Me.Button211.Text = "13.0 Volunteer Assistant Agreement"
        Me.Button211.UseVisualStyleBackColor = True
        Me.Button344.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button344.Location = New System.Drawing.Point(160, 352)
        Me.Button344.Name = "Button344"
        Me.Button344.Size = New System.Drawing.Size(137, 37)
        Me.Button344.TabIndex = 120
        Me.Button344.Text = "24.0 Self Audit Checklist" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Button344.UseVisualStyleBackColor = True
        Me.Button499.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button499.Location = New System.Drawing.Point(303, 266)
        Me.Button499.Name = "Button499"
        Me.Button499.Size = New System.Drawing.Size(137, 37)
        Me.Button499.TabIndex = 137
        Me.Button499.Text = "29.1 Injury Report Details"
        Me.Button499.UseVisualStyleBackColor = True
        Me.Button333.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button333.Location = New System.Drawing.Point(160, 309)
        Me.Button333.Name = "Button333"
        Me.Button333.Size = New System.Drawing.Size(137, 37)
        Me.Button333.TabIndex = 121
        Me.Button333.Text = "23.3 Transport Risk Management"
        Me.Button333.UseVisualStyleBackColor = True
        Me.Button500.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button500.Location = New System.Drawing.Point(303, 309)
        Me.Button500.Name = "Button500"
        Me.Button500.Size = New System.Drawing.Size(137, 37)
        Me.Button500.TabIndex = 136
        Me.Button500.Text = "30.0 NID Report Form"
        Me.Button500.UseVisualStyleBackColor = True
        Me.Button322.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button322.Location = New System.Drawing.Point(160, 266)
        Me.Button322.Name = "Button322"
        Me.Button322.Size = New System.Drawing.Size(137, 37)
        Me.Button322.TabIndex = 122
        Me.Button322.Text = "23.2 Transport Permission Slips"
        Me.Button322.UseVisualStyleBackColor = True
        Me.Button303.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button303.Location = New System.Drawing.Point(644, 137)
        Me.Button303.Name = "Button303"
        Me.Button303.Size = New System.Drawing.Size(137, 37)
        Me.Button303.TabIndex = 101
        Me.Button303.Text = "14.0 Contracting Checklist" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Initial details only)"
        Me.Button303.UseVisualStyleBackColor = True
        Me.Button511.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button511.Location = New System.Drawing.Point(303, 352)
        Me.Button511.Name = "Button511"
        Me.Button511.Size = New System.Drawing.Size(68, 37)
        Me.Button511.TabIndex = 135
        Me.Button511.Text = "31.0 First Aid Kit A"
        Me.Button511.UseVisualStyleBackColor = True
        Me.Button399.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button399.Location = New System.Drawing.Point(303, 180)
        Me.Button399.Name = "Button399"
        Me.Button399.Size = New System.Drawing.Size(137, 37)
        Me.Button399.TabIndex = 123
        Me.Button399.Text = "28.0 Equipment Log"
        Me.Button399.UseVisualStyleBackColor = True
        Me.Button444.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button444.Location = New System.Drawing.Point(160, 94)
        Me.Button444.Name = "Button444"
        Me.Button444.Size = New System.Drawing.Size(137, 37)
        Me.Button444.TabIndex = 134
        Me.Button444.Text = "21.0 Event Phone Numbers"
        Me.Button444.UseVisualStyleBackColor = True
        Me.Button388.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button388.Location = New System.Drawing.Point(303, 137)
        Me.Button388.Name = "Button388"
        Me.Button388.Size = New System.Drawing.Size(137, 37)
        Me.Button388.TabIndex = 124
        Me.Button388.Text = "27.0 Leader Logbook"
        Me.Button388.UseVisualStyleBackColor = True
        Me.Button377.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button377.Location = New System.Drawing.Point(303, 94)
        Me.Button377.Name = "Button377"
        Me.Button377.Size = New System.Drawing.Size(137, 37)
        Me.Button377.TabIndex = 125
        Me.Button377.Text = "26.0 Report and Evaluation"
        Me.Button377.UseVisualStyleBackColor = True
        Me.Button366.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button366.Location = New System.Drawing.Point(303, 51)
        Me.Button366.Name = "Button366"
        Me.Button366.Size = New System.Drawing.Size(137, 37)
        Me.Button366.TabIndex = 126
        Me.Button366.Text = "25.2 Media Wallet Cards 2"
        Me.Button366.UseVisualStyleBackColor = True
        Me.Button477.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button477.Location = New System.Drawing.Point(17, 266)
        Me.Button477.Name = "Button477"
        Me.Button477.Size = New System.Drawing.Size(137, 37)
        Me.Button477.TabIndex = 131
        Me.Button477.Text = "17.0 RAMS : Hazard Management"
        Me.Button477.UseVisualStyleBackColor = True
        Me.Button433.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button433.Location = New System.Drawing.Point(303, 223)
        Me.Button433.Name = "Button433"
        Me.Button433.Size = New System.Drawing.Size(137, 37)
        Me.Button433.TabIndex = 127
        Me.Button433.Text = "29.0 Injury Report Form"
        Me.Button433.UseVisualStyleBackColor = True
        Me.Button400.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button400.Location = New System.Drawing.Point(160, 137)
        Me.Button400.Name = "Button400"
        Me.Button400.Size = New System.Drawing.Size(137, 37)
        Me.Button400.TabIndex = 130
        Me.Button400.Text = "22.0 Venue/Facility Safety"
        Me.Button400.UseVisualStyleBackColor = True
        Me.Button422.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button422.Location = New System.Drawing.Point(160, 223)
        Me.Button422.Name = "Button422"
        Me.Button422.Size = New System.Drawing.Size(137, 37)
        Me.Button422.TabIndex = 128
        Me.Button422.Text = "23.1 Transport Safety 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Button422.UseVisualStyleBackColor = True
        Me.Button411.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button411.Location = New System.Drawing.Point(160, 180)
        Me.Button411.Name = "Button411"
        Me.Button411.Size = New System.Drawing.Size(137, 37)
        Me.Button411.TabIndex = 129
        Me.Button411.Text = "23.0 Transport Safety 1"
        Me.Button411.UseVisualStyleBackColor = True
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(27, 18)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(637, 16)
        Me.Label91.TabIndex = 9
        Me.Label91.Text = "Which of the default documents do you wish to make globally visible for printing v" & _
            "ia 'Events'"
        Me.ofd1.FileName = "OpenFileDialog1"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 714)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "frmOEConfig"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.TabConfig.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage29.ResumeLayout(False)
        Me.TabPage30.ResumeLayout(False)
        Me.Panel29.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage31.ResumeLayout(False)
        Me.Panel30.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage25.ResumeLayout(False)
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage26.ResumeLayout(False)
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage14.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage15.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.TabPage16.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.TabPage17.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.TabPage23.ResumeLayout(False)
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.TabPage18.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.TabPage20.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.TabPage21.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.TabPage22.ResumeLayout(False)
        Me.TabPage22.PerformLayout()
        Me.TabPage24.ResumeLayout(False)
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage27.ResumeLayout(False)
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage28.ResumeLayout(False)
        Me.Panel31.ResumeLayout(False)
        Me.Panel31.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class

Partial Class frmOEEvents
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOEEvents))
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage21)
        Me.TabControl1.Controls.Add(Me.TabPage35)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(987, 710)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Cornsilk
        Me.TabPage1.Controls.Add(Me.TabControl4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(979, 684)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Basic"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabControl4
        '
        Me.TabControl4.AccessibleDescription = "       "
        Me.TabControl4.Controls.Add(Me.TabPage17)
        Me.TabControl4.Controls.Add(Me.TabPage18)
        Me.TabControl4.Controls.Add(Me.TabPage19)
        Me.TabControl4.Controls.Add(Me.TabPage20)
        Me.TabControl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl4.Location = New System.Drawing.Point(6, 6)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(959, 645)
        Me.TabControl4.TabIndex = 57
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.Panel15)
        Me.TabPage17.Location = New System.Drawing.Point(4, 25)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage17.Size = New System.Drawing.Size(951, 616)
        Me.TabPage17.TabIndex = 0
        Me.TabPage17.Text = "Pre-Approval"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.Cornsilk
        Me.Panel15.Controls.Add(Me.txtTiming)
        Me.Panel15.Controls.Add(Me.cmdDuplicate)
        Me.Panel15.Controls.Add(Me.Button16)
        Me.Panel15.Controls.Add(Me.Label218)
        Me.Panel15.Controls.Add(Me.Label215)
        Me.Panel15.Controls.Add(Me.Label214)
        Me.Panel15.Controls.Add(Me.Label205)
        Me.Panel15.Controls.Add(Me.txtStart3)
        Me.Panel15.Controls.Add(Me.txtEnd3)
        Me.Panel15.Controls.Add(Me.txtGroup)
        Me.Panel15.Controls.Add(Me.txtLocation)
        Me.Panel15.Controls.Add(Me.cmbLocation)
        Me.Panel15.Controls.Add(Me.lblCode)
        Me.Panel15.Controls.Add(Me.grdSignposts)
        Me.Panel15.Controls.Add(Me.cmdDelete)
        Me.Panel15.Controls.Add(Me.lblRole)
        Me.Panel15.Controls.Add(Me.cmdAdd)
        Me.Panel15.Controls.Add(Me.cmdPrintApproval2)
        Me.Panel15.Controls.Add(Me.cmdPrintApproval1)
        Me.Panel15.Controls.Add(Me.chkPrincipalApproval)
        Me.Panel15.Controls.Add(Me.Panel23)
        Me.Panel15.Controls.Add(Me.lblContact)
        Me.Panel15.Controls.Add(Me.Panel22)
        Me.Panel15.Controls.Add(Me.grdAccommodation2)
        Me.Panel15.Controls.Add(Me.grdTransport2)
        Me.Panel15.Controls.Add(Me.Panel21)
        Me.Panel15.Controls.Add(Me.Panel20)
        Me.Panel15.Controls.Add(Me.cmbContractor)
        Me.Panel15.Controls.Add(Me.grdStaffing)
        Me.Panel15.Controls.Add(Me.txtCurriculum)
        Me.Panel15.Controls.Add(Me.Panel19)
        Me.Panel15.Controls.Add(Me.grdTimes)
        Me.Panel15.Controls.Add(Me.txtTitle)
        Me.Panel15.Controls.Add(Me.Label53)
        Me.Panel15.Controls.Add(Me.chkSOLVELIX)
        Me.Panel15.Controls.Add(Me.grdType)
        Me.Panel15.Controls.Add(Me.cmbTIC)
        Me.Panel15.Controls.Add(Me.chkPlanner)
        Me.Panel15.Controls.Add(Me.txtCost)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel15.Location = New System.Drawing.Point(3, 3)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(945, 610)
        Me.Panel15.TabIndex = 0
        '
        'txtTiming
        '
        Me.txtTiming.Location = New System.Drawing.Point(104, 265)
        Me.txtTiming.MaxLength = 30
        Me.txtTiming.Name = "txtTiming"
        Me.txtTiming.Size = New System.Drawing.Size(156, 21)
        Me.txtTiming.TabIndex = 1019
        Me.txtTiming.TabStop = False
        '
        'cmdDuplicate
        '
        Me.cmdDuplicate.Location = New System.Drawing.Point(188, 421)
        Me.cmdDuplicate.Name = "cmdDuplicate"
        Me.cmdDuplicate.Size = New System.Drawing.Size(72, 25)
        Me.cmdDuplicate.TabIndex = 1018
        Me.cmdDuplicate.Text = "Duplicate"
        Me.cmdDuplicate.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.PaleGreen
        Me.Button16.Location = New System.Drawing.Point(14, 512)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(247, 43)
        Me.Button16.TabIndex = 1017
        Me.Button16.Text = "Details complete - send email to SOLVELIX Coordinator"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Label218
        '
        Me.Label218.AutoSize = True
        Me.Label218.Location = New System.Drawing.Point(712, 454)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(207, 78)
        Me.Label218.TabIndex = 1016
        Me.Label218.Text = resources.GetString("Label218.Text")
        '
        'Label215
        '
        Me.Label215.AutoSize = True
        Me.Label215.Location = New System.Drawing.Point(712, 411)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(230, 26)
        Me.Label215.TabIndex = 1015
        Me.Label215.Text = "You can set your own default set of signposts " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "via Configuration" & _
    " / Other Defaults"
        '
        'Label214
        '
        Me.Label214.AutoSize = True
        Me.Label214.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label214.Location = New System.Drawing.Point(732, 17)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(167, 16)
        Me.Label214.TabIndex = 1014
        Me.Label214.Text = "Signposts along the way"
        '
        'Label205
        '
        Me.Label205.AutoSize = True
        Me.Label205.Location = New System.Drawing.Point(278, 189)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(47, 13)
        Me.Label205.TabIndex = 65
        Me.Label205.Text = "----------"
        '
        'txtStart3
        '
        Me.txtStart3.Location = New System.Drawing.Point(104, 219)
        Me.txtStart3.Name = "txtStart3"
        Me.txtStart3.Size = New System.Drawing.Size(156, 21)
        Me.txtStart3.TabIndex = 1013
        Me.txtStart3.TabStop = False
        '
        'txtEnd3
        '
        Me.txtEnd3.Location = New System.Drawing.Point(104, 243)
        Me.txtEnd3.Name = "txtEnd3"
        Me.txtEnd3.Size = New System.Drawing.Size(156, 21)
        Me.txtEnd3.TabIndex = 1012
        Me.txtEnd3.TabStop = False
        '
        'txtGroup
        '
        Me.txtGroup.Location = New System.Drawing.Point(104, 167)
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.Size = New System.Drawing.Size(156, 21)
        Me.txtGroup.TabIndex = 1011
        Me.txtGroup.TabStop = False
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(105, 70)
        Me.txtLocation.Multiline = True
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLocation.Size = New System.Drawing.Size(140, 45)
        Me.txtLocation.TabIndex = 2
        '
        'cmbLocation
        '
        Me.cmbLocation.FormattingEnabled = True
        Me.cmbLocation.Location = New System.Drawing.Point(105, 71)
        Me.cmbLocation.Name = "cmbLocation"
        Me.cmbLocation.Size = New System.Drawing.Size(156, 21)
        Me.cmbLocation.TabIndex = 1010
        '
        'lblCode
        '
        Me.lblCode.Location = New System.Drawing.Point(104, 142)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Size = New System.Drawing.Size(156, 21)
        Me.lblCode.TabIndex = 4
        Me.lblCode.TabStop = False
        '
        'grdSignposts
        '
        Me.grdSignposts.CheckedImage = CType(resources.GetObject("grdSignposts.CheckedImage"), System.Drawing.Bitmap)
        Me.grdSignposts.ExtendLastCol = True
        Me.grdSignposts.Location = New System.Drawing.Point(700, 43)
        Me.grdSignposts.Name = "grdSignposts"
        Me.grdSignposts.Size = New System.Drawing.Size(242, 358)
        Me.grdSignposts.TabIndex = 74
        Me.grdSignposts.UncheckedImage = CType(resources.GetObject("grdSignposts.UncheckedImage"), System.Drawing.Bitmap)
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(112, 421)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(73, 25)
        Me.cmdDelete.TabIndex = 17
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'lblRole
        '
        Me.lblRole.BackColor = System.Drawing.Color.White
        Me.lblRole.Enabled = False
        Me.lblRole.Location = New System.Drawing.Point(537, 102)
        Me.lblRole.Multiline = True
        Me.lblRole.Name = "lblRole"
        Me.lblRole.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblRole.Size = New System.Drawing.Size(157, 43)
        Me.lblRole.TabIndex = 77
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(13, 421)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(97, 25)
        Me.cmdAdd.TabIndex = 51
        Me.cmdAdd.Text = "Add a new event"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdPrintApproval2
        '
        Me.cmdPrintApproval2.Location = New System.Drawing.Point(14, 480)
        Me.cmdPrintApproval2.Name = "cmdPrintApproval2"
        Me.cmdPrintApproval2.Size = New System.Drawing.Size(247, 28)
        Me.cmdPrintApproval2.TabIndex = 76
        Me.cmdPrintApproval2.Text = "Print Pre-Approval form with details"
        Me.cmdPrintApproval2.UseVisualStyleBackColor = True
        '
        'cmdPrintApproval1
        '
        Me.cmdPrintApproval1.Location = New System.Drawing.Point(14, 450)
        Me.cmdPrintApproval1.Name = "cmdPrintApproval1"
        Me.cmdPrintApproval1.Size = New System.Drawing.Size(247, 26)
        Me.cmdPrintApproval1.TabIndex = 75
        Me.cmdPrintApproval1.Text = "Print blank Pre-Approval form"
        Me.cmdPrintApproval1.UseVisualStyleBackColor = True
        '
        'chkPrincipalApproval
        '
        Me.chkPrincipalApproval.AutoSize = True
        Me.chkPrincipalApproval.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPrincipalApproval.Location = New System.Drawing.Point(245, 393)
        Me.chkPrincipalApproval.Name = "chkPrincipalApproval"
        Me.chkPrincipalApproval.Size = New System.Drawing.Size(15, 14)
        Me.chkPrincipalApproval.TabIndex = 74
        Me.chkPrincipalApproval.TabStop = False
        Me.chkPrincipalApproval.UseVisualStyleBackColor = True
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.Khaki
        Me.Panel23.Controls.Add(Me.Label133)
        Me.Panel23.Location = New System.Drawing.Point(12, 383)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(218, 32)
        Me.Panel23.TabIndex = 73
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(7, 10)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(127, 13)
        Me.Label133.TabIndex = 60
        Me.Label133.Text = "Principal Approval gained"
        '
        'lblContact
        '
        Me.lblContact.AutoSize = True
        Me.lblContact.Location = New System.Drawing.Point(534, 81)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(50, 13)
        Me.lblContact.TabIndex = 71
        Me.lblContact.Text = "Label133"
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.Color.Khaki
        Me.Panel22.Controls.Add(Me.Label130)
        Me.Panel22.Location = New System.Drawing.Point(139, 350)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(91, 35)
        Me.Panel22.TabIndex = 68
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(3, 5)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(64, 26)
        Me.Label130.TabIndex = 60
        Me.Label130.Text = "Coordinator" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Informed"
        '
        'grdAccommodation2
        '
        Me.grdAccommodation2.CheckedImage = CType(resources.GetObject("grdAccommodation2.CheckedImage"), System.Drawing.Bitmap)
        Me.grdAccommodation2.Location = New System.Drawing.Point(537, 363)
        Me.grdAccommodation2.Name = "grdAccommodation2"
        Me.grdAccommodation2.ScrollBars = CType(0, FlexCell.ScrollBarsEnum)
        Me.grdAccommodation2.Size = New System.Drawing.Size(157, 202)
        Me.grdAccommodation2.TabIndex = 70
        Me.grdAccommodation2.TabStop = False
        Me.grdAccommodation2.UncheckedImage = CType(resources.GetObject("grdAccommodation2.UncheckedImage"), System.Drawing.Bitmap)
        '
        'grdTransport2
        '
        Me.grdTransport2.CheckedImage = CType(resources.GetObject("grdTransport2.CheckedImage"), System.Drawing.Bitmap)
        Me.grdTransport2.Location = New System.Drawing.Point(537, 153)
        Me.grdTransport2.Name = "grdTransport2"
        Me.grdTransport2.ScrollBars = CType(0, FlexCell.ScrollBarsEnum)
        Me.grdTransport2.Size = New System.Drawing.Size(157, 204)
        Me.grdTransport2.TabIndex = 69
        Me.grdTransport2.TabStop = False
        Me.grdTransport2.UncheckedImage = CType(resources.GetObject("grdTransport2.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.Khaki
        Me.Panel21.Controls.Add(Me.cmdUpdateaccom)
        Me.Panel21.Controls.Add(Me.Label128)
        Me.Panel21.Controls.Add(Me.Label117)
        Me.Panel21.Controls.Add(Me.cmdUpdatetransport)
        Me.Panel21.Controls.Add(Me.Label127)
        Me.Panel21.Controls.Add(Me.Label131)
        Me.Panel21.Controls.Add(Me.Label132)
        Me.Panel21.Location = New System.Drawing.Point(457, 35)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(74, 530)
        Me.Panel21.TabIndex = 68
        '
        'cmdUpdateaccom
        '
        Me.cmdUpdateaccom.Location = New System.Drawing.Point(42, 372)
        Me.cmdUpdateaccom.Name = "cmdUpdateaccom"
        Me.cmdUpdateaccom.Size = New System.Drawing.Size(27, 20)
        Me.cmdUpdateaccom.TabIndex = 63
        Me.cmdUpdateaccom.Text = "..."
        Me.cmdUpdateaccom.UseVisualStyleBackColor = True
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(3, 63)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(28, 13)
        Me.Label128.TabIndex = 74
        Me.Label128.Text = "Role"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(3, 39)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(45, 13)
        Me.Label117.TabIndex = 73
        Me.Label117.Text = "Contact"
        '
        'cmdUpdatetransport
        '
        Me.cmdUpdatetransport.Location = New System.Drawing.Point(42, 141)
        Me.cmdUpdatetransport.Name = "cmdUpdatetransport"
        Me.cmdUpdatetransport.Size = New System.Drawing.Size(27, 20)
        Me.cmdUpdatetransport.TabIndex = 62
        Me.cmdUpdatetransport.Text = "..."
        Me.cmdUpdatetransport.UseVisualStyleBackColor = True
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(3, 9)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(59, 26)
        Me.Label127.TabIndex = 66
        Me.Label127.Text = "Outside" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Contractor"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(3, 337)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(51, 91)
        Me.Label131.TabIndex = 72
        Me.Label131.Text = "Accom-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "modation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Details" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click all" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  that " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " apply"
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(3, 125)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(54, 78)
        Me.Label132.TabIndex = 71
        Me.Label132.Text = "Transport" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Details" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click all" & _
    Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  that " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " apply"
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.Khaki
        Me.Panel20.Controls.Add(Me.Label206)
        Me.Panel20.Controls.Add(Me.Label9)
        Me.Panel20.Controls.Add(Me.Label126)
        Me.Panel20.Controls.Add(Me.Label6)
        Me.Panel20.Location = New System.Drawing.Point(275, 35)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(48, 530)
        Me.Panel20.TabIndex = 67
        '
        'Label206
        '
        Me.Label206.AutoSize = True
        Me.Label206.Location = New System.Drawing.Point(1, 337)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(47, 13)
        Me.Label206.TabIndex = 66
        Me.Label206.Text = "----------"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 359)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 78)
        Me.Label9.TabIndex = 45
        Me.Label9.Text = "Type of" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Event" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click" & _
    " all" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  that " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " apply"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(3, 12)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(45, 65)
        Me.Label126.TabIndex = 64
        Me.Label126.Text = "Staffing" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click all" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  that " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " apply"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 207)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 78)
        Me.Label6.TabIndex = 48
        Me.Label6.Text = "Time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Period" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click all" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  that " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " apply"
        '
        'cmbContractor
        '
        Me.cmbContractor.FormattingEnabled = True
        Me.cmbContractor.Location = New System.Drawing.Point(537, 51)
        Me.cmbContractor.Name = "cmbContractor"
        Me.cmbContractor.Size = New System.Drawing.Size(157, 21)
        Me.cmbContractor.TabIndex = 9
        '
        'grdStaffing
        '
        Me.grdStaffing.BorderStyle = FlexCell.BorderStyleEnum.FixedSingle
        Me.grdStaffing.CheckedImage = CType(resources.GetObject("grdStaffing.CheckedImage"), System.Drawing.Bitmap)
        Me.grdStaffing.DefaultFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdStaffing.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdStaffing.Location = New System.Drawing.Point(329, 35)
        Me.grdStaffing.Name = "grdStaffing"
        Me.grdStaffing.Rows = 9
        Me.grdStaffing.ScrollBars = CType(0, FlexCell.ScrollBarsEnum)
        Me.grdStaffing.Size = New System.Drawing.Size(122, 161)
        Me.grdStaffing.TabIndex = 65
        Me.grdStaffing.TabStop = False
        Me.grdStaffing.UncheckedImage = CType(resources.GetObject("grdStaffing.UncheckedImage"), System.Drawing.Bitmap)
        '
        'txtCurriculum
        '
        Me.txtCurriculum.AcceptsReturn = True
        Me.txtCurriculum.Location = New System.Drawing.Point(105, 289)
        Me.txtCurriculum.Multiline = True
        Me.txtCurriculum.Name = "txtCurriculum"
        Me.txtCurriculum.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCurriculum.Size = New System.Drawing.Size(156, 55)
        Me.txtCurriculum.TabIndex = 8
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.Khaki
        Me.Panel19.Controls.Add(Me.Label216)
        Me.Panel19.Controls.Add(Me.Label219)
        Me.Panel19.Controls.Add(Me.Label4)
        Me.Panel19.Controls.Add(Me.Label202)
        Me.Panel19.Controls.Add(Me.Label129)
        Me.Panel19.Controls.Add(Me.Label125)
        Me.Panel19.Controls.Add(Me.Label7)
        Me.Panel19.Controls.Add(Me.Label3)
        Me.Panel19.Controls.Add(Me.Label2)
        Me.Panel19.Controls.Add(Me.Label45)
        Me.Panel19.Controls.Add(Me.Label1)
        Me.Panel19.Location = New System.Drawing.Point(12, 35)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(87, 350)
        Me.Panel19.TabIndex = 58
        '
        'Label216
        '
        Me.Label216.AutoSize = True
        Me.Label216.Location = New System.Drawing.Point(7, 234)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(37, 13)
        Me.Label216.TabIndex = 63
        Me.Label216.Text = "Timing"
        '
        'Label219
        '
        Me.Label219.AutoSize = True
        Me.Label219.Location = New System.Drawing.Point(7, 211)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(51, 13)
        Me.Label219.TabIndex = 62
        Me.Label219.Text = "End Date"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 187)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 61
        Me.Label4.Text = "Start Date"
        '
        'Label202
        '
        Me.Label202.AutoSize = True
        Me.Label202.Location = New System.Drawing.Point(7, 135)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(36, 13)
        Me.Label202.TabIndex = 60
        Me.Label202.Text = "Group"
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(7, 320)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(68, 26)
        Me.Label129.TabIndex = 59
        Me.Label129.Text = "Event added" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to Planner"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(7, 254)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(67, 52)
        Me.Label125.TabIndex = 58
        Me.Label125.Text = "Curriculum" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Area" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e.g.  History" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "         Drama"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 151)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 26)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Approximate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "student cost$"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 26)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Person in " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Charge"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Teacher code"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(7, 38)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(47, 13)
        Me.Label45.TabIndex = 53
        Me.Label45.Text = "Location"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Title"
        '
        'grdTimes
        '
        Me.grdTimes.BorderStyle = FlexCell.BorderStyleEnum.FixedSingle
        Me.grdTimes.CheckedImage = CType(resources.GetObject("grdTimes.CheckedImage"), System.Drawing.Bitmap)
        Me.grdTimes.DefaultFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdTimes.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdTimes.Location = New System.Drawing.Point(329, 197)
        Me.grdTimes.Name = "grdTimes"
        Me.grdTimes.ScrollBars = CType(0, FlexCell.ScrollBarsEnum)
        Me.grdTimes.Size = New System.Drawing.Size(122, 183)
        Me.grdTimes.TabIndex = 46
        Me.grdTimes.TabStop = False
        Me.grdTimes.UncheckedImage = CType(resources.GetObject("grdTimes.UncheckedImage"), System.Drawing.Bitmap)
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(105, 43)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(156, 21)
        Me.txtTitle.TabIndex = 1
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(10, 11)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(545, 16)
        Me.Label53.TabIndex = 56
        Me.Label53.Text = "Basic Details of the event - required for the Event Approval in Principle Applicat" & _
    "ion"
        '
        'chkSOLVELIX
        '
        Me.chkSOLVELIX.AutoSize = True
        Me.chkSOLVELIX.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSOLVELIX.Location = New System.Drawing.Point(245, 363)
        Me.chkSOLVELIX.Name = "chkSOLVELIX"
        Me.chkSOLVELIX.Size = New System.Drawing.Size(15, 14)
        Me.chkSOLVELIX.TabIndex = 33
        Me.chkSOLVELIX.TabStop = False
        Me.chkSOLVELIX.UseVisualStyleBackColor = True
        '
        'grdType
        '
        Me.grdType.BorderStyle = FlexCell.BorderStyleEnum.FixedSingle
        Me.grdType.CheckedImage = CType(resources.GetObject("grdType.CheckedImage"), System.Drawing.Bitmap)
        Me.grdType.DefaultFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdType.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdType.Location = New System.Drawing.Point(329, 381)
        Me.grdType.Name = "grdType"
        Me.grdType.ScrollBars = CType(0, FlexCell.ScrollBarsEnum)
        Me.grdType.Size = New System.Drawing.Size(122, 184)
        Me.grdType.TabIndex = 47
        Me.grdType.TabStop = False
        Me.grdType.UncheckedImage = CType(resources.GetObject("grdType.UncheckedImage"), System.Drawing.Bitmap)
        '
        'cmbTIC
        '
        Me.cmbTIC.FormattingEnabled = True
        Me.cmbTIC.Location = New System.Drawing.Point(105, 117)
        Me.cmbTIC.Name = "cmbTIC"
        Me.cmbTIC.Size = New System.Drawing.Size(156, 21)
        Me.cmbTIC.TabIndex = 3
        '
        'chkPlanner
        '
        Me.chkPlanner.AutoSize = True
        Me.chkPlanner.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPlanner.Location = New System.Drawing.Point(112, 363)
        Me.chkPlanner.Name = "chkPlanner"
        Me.chkPlanner.Size = New System.Drawing.Size(15, 14)
        Me.chkPlanner.TabIndex = 32
        Me.chkPlanner.TabStop = False
        Me.chkPlanner.UseVisualStyleBackColor = True
        '
        'txtCost
        '
        Me.txtCost.Location = New System.Drawing.Point(104, 192)
        Me.txtCost.Name = "txtCost"
        Me.txtCost.Size = New System.Drawing.Size(156, 21)
        Me.txtCost.TabIndex = 5
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.TabControl10)
        Me.TabPage18.Location = New System.Drawing.Point(4, 25)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage18.Size = New System.Drawing.Size(951, 616)
        Me.TabPage18.TabIndex = 1
        Me.TabPage18.Text = "Event Approval"
        Me.TabPage18.UseVisualStyleBackColor = True
        '
        'TabControl10
        '
        Me.TabControl10.Controls.Add(Me.TabPage40)
        Me.TabControl10.Controls.Add(Me.TabPage41)
        Me.TabControl10.Controls.Add(Me.TabPage42)
        Me.TabControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl10.Location = New System.Drawing.Point(3, 3)
        Me.TabControl10.Name = "TabControl10"
        Me.TabControl10.SelectedIndex = 0
        Me.TabControl10.Size = New System.Drawing.Size(945, 610)
        Me.TabControl10.TabIndex = 2
        '
        'TabPage40
        '
        Me.TabPage40.Controls.Add(Me.Panel16)
        Me.TabPage40.Location = New System.Drawing.Point(4, 25)
        Me.TabPage40.Name = "TabPage40"
        Me.TabPage40.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage40.Size = New System.Drawing.Size(937, 581)
        Me.TabPage40.TabIndex = 0
        Me.TabPage40.Text = "Event Approval Page 1"
        Me.TabPage40.UseVisualStyleBackColor = True
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.Cornsilk
        Me.Panel16.Controls.Add(Me.Button55)
        Me.Panel16.Controls.Add(Me.Button4)
        Me.Panel16.Controls.Add(Me.Button54)
        Me.Panel16.Controls.Add(Me.txtHours)
        Me.Panel16.Controls.Add(Me.Label182)
        Me.Panel16.Controls.Add(Me.Button9)
        Me.Panel16.Controls.Add(Me.txtPurpose)
        Me.Panel16.Controls.Add(Me.txtContactphones)
        Me.Panel16.Controls.Add(Me.txtAccomcomment)
        Me.Panel16.Controls.Add(Me.txtContactAddress)
        Me.Panel16.Controls.Add(Me.cmbContact)
        Me.Panel16.Controls.Add(Me.txtTransportcomment)
        Me.Panel16.Controls.Add(Me.Label144)
        Me.Panel16.Controls.Add(Me.Label143)
        Me.Panel16.Controls.Add(Me.txtMaxkids)
        Me.Panel16.Controls.Add(Me.txtPIC)
        Me.Panel16.Controls.Add(Me.txtTitle2)
        Me.Panel16.Controls.Add(Me.Panel27)
        Me.Panel16.Controls.Add(Me.txtProgramme)
        Me.Panel16.Controls.Add(Me.txtFinancial)
        Me.Panel16.Controls.Add(Me.Panel24)
        Me.Panel16.Controls.Add(Me.Label139)
        Me.Panel16.Controls.Add(Me.txtLPratio)
        Me.Panel16.Controls.Add(Me.Label138)
        Me.Panel16.Controls.Add(Me.txtASratio)
        Me.Panel16.Controls.Add(Me.txtMaxgirls)
        Me.Panel16.Controls.Add(Me.Label134)
        Me.Panel16.Controls.Add(Me.txtMaxboys)
        Me.Panel16.Controls.Add(Me.cmbTerm)
        Me.Panel16.Controls.Add(Me.txtStartdate)
        Me.Panel16.Controls.Add(Me.txtEndtime)
        Me.Panel16.Controls.Add(Me.txtStarttime)
        Me.Panel16.Controls.Add(Me.txtEnddate)
        Me.Panel16.Controls.Add(Me.cmbCategory)
        Me.Panel16.Controls.Add(Me.txtAgerange)
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel16.Location = New System.Drawing.Point(3, 3)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(931, 575)
        Me.Panel16.TabIndex = 1
        '
        'Button55
        '
        Me.Button55.BackColor = System.Drawing.Color.PaleGreen
        Me.Button55.Location = New System.Drawing.Point(440, 491)
        Me.Button55.Name = "Button55"
        Me.Button55.Size = New System.Drawing.Size(309, 33)
        Me.Button55.TabIndex = 1131
        Me.Button55.TabStop = False
        Me.Button55.Text = "Details complete - Send email to SOLVELIX Coordinator"
        Me.Button55.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(440, 459)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(309, 26)
        Me.Button4.TabIndex = 1130
        Me.Button4.TabStop = False
        Me.Button4.Text = "Print ALL Documents required for Event Approval "
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button54
        '
        Me.Button54.Location = New System.Drawing.Point(440, 427)
        Me.Button54.Name = "Button54"
        Me.Button54.Size = New System.Drawing.Size(309, 26)
        Me.Button54.TabIndex = 1129
        Me.Button54.TabStop = False
        Me.Button54.Text = "Print Event Approval form with details"
        Me.Button54.UseVisualStyleBackColor = True
        '
        'txtHours
        '
        Me.txtHours.Location = New System.Drawing.Point(131, 226)
        Me.txtHours.Name = "txtHours"
        Me.txtHours.Size = New System.Drawing.Size(157, 21)
        Me.txtHours.TabIndex = 1125
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(424, 205)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(246, 39)
        Me.Label182.TabIndex = 1124
        Me.Label182.Text = "Hazards are detailed under :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "'RAMs and SAP' / 'Hazard Assessmen" & _
    "t and control'" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please provide the details via that screen"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(636, 0)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(125, 28)
        Me.Button9.TabIndex = 81
        Me.Button9.Text = "Next Page"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'txtPurpose
        '
        Me.txtPurpose.AcceptsReturn = True
        Me.txtPurpose.AcceptsTab = True
        Me.txtPurpose.Location = New System.Drawing.Point(424, 34)
        Me.txtPurpose.Multiline = True
        Me.txtPurpose.Name = "txtPurpose"
        Me.txtPurpose.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPurpose.Size = New System.Drawing.Size(337, 78)
        Me.txtPurpose.TabIndex = 1118
        '
        'txtContactphones
        '
        Me.txtContactphones.BackColor = System.Drawing.Color.White
        Me.txtContactphones.Enabled = False
        Me.txtContactphones.Location = New System.Drawing.Point(131, 485)
        Me.txtContactphones.Multiline = True
        Me.txtContactphones.Name = "txtContactphones"
        Me.txtContactphones.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtContactphones.Size = New System.Drawing.Size(157, 52)
        Me.txtContactphones.TabIndex = 1117
        Me.txtContactphones.TabStop = False
        '
        'txtAccomcomment
        '
        Me.txtAccomcomment.AcceptsReturn = True
        Me.txtAccomcomment.AcceptsTab = True
        Me.txtAccomcomment.Location = New System.Drawing.Point(424, 315)
        Me.txtAccomcomment.Multiline = True
        Me.txtAccomcomment.Name = "txtAccomcomment"
        Me.txtAccomcomment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAccomcomment.Size = New System.Drawing.Size(337, 48)
        Me.txtAccomcomment.TabIndex = 1122
        Me.txtAccomcomment.TabStop = False
        '
        'txtContactAddress
        '
        Me.txtContactAddress.BackColor = System.Drawing.Color.White
        Me.txtContactAddress.Enabled = False
        Me.txtContactAddress.Location = New System.Drawing.Point(131, 432)
        Me.txtContactAddress.Multiline = True
        Me.txtContactAddress.Name = "txtContactAddress"
        Me.txtContactAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtContactAddress.Size = New System.Drawing.Size(157, 47)
        Me.txtContactAddress.TabIndex = 1116
        Me.txtContactAddress.TabStop = False
        '
        'cmbContact
        '
        Me.cmbContact.FormattingEnabled = True
        Me.cmbContact.Location = New System.Drawing.Point(131, 407)
        Me.cmbContact.Name = "cmbContact"
        Me.cmbContact.Size = New System.Drawing.Size(157, 21)
        Me.cmbContact.TabIndex = 1115
        '
        'txtTransportcomment
        '
        Me.txtTransportcomment.AcceptsReturn = True
        Me.txtTransportcomment.AcceptsTab = True
        Me.txtTransportcomment.Location = New System.Drawing.Point(424, 253)
        Me.txtTransportcomment.Multiline = True
        Me.txtTransportcomment.Name = "txtTransportcomment"
        Me.txtTransportcomment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTransportcomment.Size = New System.Drawing.Size(337, 56)
        Me.txtTransportcomment.TabIndex = 1121
        Me.txtTransportcomment.TabStop = False
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(239, 382)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(49, 13)
        Me.Label144.TabIndex = 75
        Me.Label144.Text = "students"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(131, 382)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(68, 13)
        Me.Label143.TabIndex = 74
        Me.Label143.Text = "1 Leader per"
        '
        'txtMaxkids
        '
        Me.txtMaxkids.Location = New System.Drawing.Point(131, 322)
        Me.txtMaxkids.Name = "txtMaxkids"
        Me.txtMaxkids.Size = New System.Drawing.Size(156, 21)
        Me.txtMaxkids.TabIndex = 1112
        '
        'txtPIC
        '
        Me.txtPIC.BackColor = System.Drawing.Color.White
        Me.txtPIC.Enabled = False
        Me.txtPIC.Location = New System.Drawing.Point(131, 82)
        Me.txtPIC.Name = "txtPIC"
        Me.txtPIC.Size = New System.Drawing.Size(157, 21)
        Me.txtPIC.TabIndex = 1103
        Me.txtPIC.TabStop = False
        '
        'txtTitle2
        '
        Me.txtTitle2.BackColor = System.Drawing.Color.White
        Me.txtTitle2.Enabled = False
        Me.txtTitle2.Location = New System.Drawing.Point(131, 34)
        Me.txtTitle2.Name = "txtTitle2"
        Me.txtTitle2.Size = New System.Drawing.Size(157, 21)
        Me.txtTitle2.TabIndex = 1101
        Me.txtTitle2.TabStop = False
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.Khaki
        Me.Panel27.Controls.Add(Me.Label153)
        Me.Panel27.Controls.Add(Me.Label152)
        Me.Panel27.Controls.Add(Me.Label151)
        Me.Panel27.Controls.Add(Me.Label150)
        Me.Panel27.Controls.Add(Me.Label146)
        Me.Panel27.Controls.Add(Me.Label14)
        Me.Panel27.Location = New System.Drawing.Point(295, 28)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(123, 509)
        Me.Panel27.TabIndex = 70
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Location = New System.Drawing.Point(4, 169)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(114, 52)
        Me.Label153.TabIndex = 50
        Me.Label153.Text = "Details of Hazardous" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Activities and planning" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "organisation and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "staff]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Location = New System.Drawing.Point(3, 9)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(109, 13)
        Me.Label152.TabIndex = 43
        Me.Label152.Text = "Purpose of the event"
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Location = New System.Drawing.Point(5, 229)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(105, 65)
        Me.Label151.TabIndex = 42
        Me.Label151.Text = "Transport" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Arrangements" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Name of company," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "drivers, registration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "numbers)"
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(5, 299)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(82, 26)
        Me.Label150.TabIndex = 41
        Me.Label150.Text = "Accommodation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Arrangements"
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Location = New System.Drawing.Point(5, 354)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(75, 39)
        Me.Label146.TabIndex = 39
        Me.Label146.Text = "Proposed" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Financial " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Arrangements"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(5, 93)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(115, 26)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Details of Programmed" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Activities"
        '
        'txtProgramme
        '
        Me.txtProgramme.AcceptsReturn = True
        Me.txtProgramme.AcceptsTab = True
        Me.txtProgramme.Location = New System.Drawing.Point(424, 118)
        Me.txtProgramme.Multiline = True
        Me.txtProgramme.Name = "txtProgramme"
        Me.txtProgramme.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtProgramme.Size = New System.Drawing.Size(337, 76)
        Me.txtProgramme.TabIndex = 1119
        '
        'txtFinancial
        '
        Me.txtFinancial.AcceptsReturn = True
        Me.txtFinancial.AcceptsTab = True
        Me.txtFinancial.Location = New System.Drawing.Point(424, 369)
        Me.txtFinancial.Multiline = True
        Me.txtFinancial.Name = "txtFinancial"
        Me.txtFinancial.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFinancial.Size = New System.Drawing.Size(337, 53)
        Me.txtFinancial.TabIndex = 1123
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.Khaki
        Me.Panel24.Controls.Add(Me.Label122)
        Me.Panel24.Controls.Add(Me.Label11)
        Me.Panel24.Controls.Add(Me.Label191)
        Me.Panel24.Controls.Add(Me.Label148)
        Me.Panel24.Controls.Add(Me.Label147)
        Me.Panel24.Controls.Add(Me.Label145)
        Me.Panel24.Controls.Add(Me.Label142)
        Me.Panel24.Controls.Add(Me.Label141)
        Me.Panel24.Controls.Add(Me.Label136)
        Me.Panel24.Controls.Add(Me.Label135)
        Me.Panel24.Controls.Add(Me.Label10)
        Me.Panel24.Controls.Add(Me.Label5)
        Me.Panel24.Controls.Add(Me.Label12)
        Me.Panel24.Controls.Add(Me.Label17)
        Me.Panel24.Controls.Add(Me.Label16)
        Me.Panel24.Controls.Add(Me.Label18)
        Me.Panel24.Controls.Add(Me.Label19)
        Me.Panel24.Controls.Add(Me.Label20)
        Me.Panel24.Location = New System.Drawing.Point(14, 28)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(112, 509)
        Me.Panel24.TabIndex = 69
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(10, 105)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(82, 13)
        Me.Label122.TabIndex = 69
        Me.Label122.Text = "Departure Date"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 129)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 13)
        Me.Label11.TabIndex = 68
        Me.Label11.Text = "Departure Time"
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.Location = New System.Drawing.Point(10, 201)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(89, 13)
        Me.Label191.TabIndex = 67
        Me.Label191.Text = "Duration in hours"
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(10, 463)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(83, 39)
        Me.Label148.TabIndex = 66
        Me.Label148.Text = "Contact Phones" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Retrieved from" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Staff database)"
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(10, 412)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(100, 39)
        Me.Label147.TabIndex = 65
        Me.Label147.Text = "Address of Contact" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(retrieved from " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Staff database)"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(10, 380)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(98, 26)
        Me.Label145.TabIndex = 63
        Me.Label145.Text = "School contact in" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "case of emergency" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(10, 297)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(96, 13)
        Me.Label142.TabIndex = 62
        Me.Label142.Text = "Maximum students"
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(10, 57)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(89, 13)
        Me.Label141.TabIndex = 61
        Me.Label141.Text = "Person in Charge"
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(10, 9)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(56, 13)
        Me.Label136.TabIndex = 60
        Me.Label136.Text = "Event title"
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(10, 33)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(54, 13)
        Me.Label135.TabIndex = 59
        Me.Label135.Text = "Risk Level"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 81)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Term"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 153)
    End Sub
End Class

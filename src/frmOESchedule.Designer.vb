Partial Class frmOESchedule
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOESchedule))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbUsers = New System.Windows.Forms.ComboBox()
        Me.picLongcell = New System.Windows.Forms.PictureBox()
        Me.picMonthcell = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.optStaff = New System.Windows.Forms.RadioButton()
        Me.optStudent = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdJump = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.txtStudent = New System.Windows.Forms.TextBox()
        Me.cmbOthers = New System.Windows.Forms.ComboBox()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.rtb1 = New System.Windows.Forms.RichTextBox()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdEmail = New System.Windows.Forms.Button()
        Me.txtDateafter = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.chkAfter = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkBefore = New System.Windows.Forms.CheckBox()
        Me.cmbPurpose = New System.Windows.Forms.ComboBox()
        Me.lblDatemade = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.txtAfter = New System.Windows.Forms.TextBox()
        Me.txtBefore = New System.Windows.Forms.TextBox()
        Me.txtDetails = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.vsfDay = New FlexCell.Grid()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.cmdPrintday = New System.Windows.Forms.Button()
        Me.cmdhelp1 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdHide = New System.Windows.Forms.Button()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.vsfWeek = New FlexCell.Grid()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.cmdPrintweek = New System.Windows.Forms.Button()
        Me.cmdHelp2 = New System.Windows.Forms.Button()
        Me.chkWeekend = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmdNextWeek = New System.Windows.Forms.Button()
        Me.cmdPrevWeek = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.cmdHelp3 = New System.Windows.Forms.Button()
        Me.lstApps = New System.Windows.Forms.ListBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmdNextmonth = New System.Windows.Forms.Button()
        Me.cmdLastmonth = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.vsfmonth = New FlexCell.Grid()
        Me.lstApps2 = New System.Windows.Forms.ListBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.cmdPrintAlarms = New System.Windows.Forms.Button()
        Me.txtDays = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.grdAlarms = New FlexCell.Grid()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.picLongcell, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMonthcell, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1028, 521)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.cmbUsers)
        Me.Panel1.Controls.Add(Me.picLongcell)
        Me.Panel1.Controls.Add(Me.picMonthcell)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1022, 42)
        Me.Panel1.TabIndex = 0
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(641, 17)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(92, 13)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "View meetings for"
        '
        'cmbUsers
        '
        Me.cmbUsers.FormattingEnabled = True
        Me.cmbUsers.Location = New System.Drawing.Point(761, 12)
        Me.cmbUsers.Name = "cmbUsers"
        Me.cmbUsers.Size = New System.Drawing.Size(203, 21)
        Me.cmbUsers.TabIndex = 5
        '
        'picLongcell
        '
        Me.picLongcell.Image = CType(resources.GetObject("picLongcell.Image"), System.Drawing.Image)
        Me.picLongcell.Location = New System.Drawing.Point(453, 3)
        Me.picLongcell.Name = "picLongcell"
        Me.picLongcell.Size = New System.Drawing.Size(559, 27)
        Me.picLongcell.TabIndex = 3
        Me.picLongcell.TabStop = False
        Me.picLongcell.Visible = False
        '
        'picMonthcell
        '
        Me.picMonthcell.Image = CType(resources.GetObject("picMonthcell.Image"), System.Drawing.Image)
        Me.picMonthcell.Location = New System.Drawing.Point(352, 3)
        Me.picMonthcell.Name = "picMonthcell"
        Me.picMonthcell.Size = New System.Drawing.Size(151, 27)
        Me.picMonthcell.TabIndex = 2
        Me.picMonthcell.TabStop = False
        Me.picMonthcell.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Meetings for"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 51)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1022, 467)
        Me.Panel2.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(120, 30)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(20, 3)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1022, 467)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1014, 429)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Day"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.Panel3, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel4, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel5, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1008, 423)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.optStaff)
        Me.Panel3.Controls.Add(Me.optStudent)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.cmdJump)
        Me.Panel3.Controls.Add(Me.Button5)
        Me.Panel3.Controls.Add(Me.txtStudent)
        Me.Panel3.Controls.Add(Me.cmbOthers)
        Me.Panel3.Controls.Add(Me.cmdDelete)
        Me.Panel3.Controls.Add(Me.rtb1)
        Me.Panel3.Controls.Add(Me.cmdPrint)
        Me.Panel3.Controls.Add(Me.cmdEmail)
        Me.Panel3.Controls.Add(Me.txtDateafter)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.chkAfter)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.chkBefore)
        Me.Panel3.Controls.Add(Me.cmbPurpose)
        Me.Panel3.Controls.Add(Me.lblDatemade)
        Me.Panel3.Controls.Add(Me.lblTime)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.lblDate)
        Me.Panel3.Controls.Add(Me.txtAfter)
        Me.Panel3.Controls.Add(Me.txtBefore)
        Me.Panel3.Controls.Add(Me.txtDetails)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 226)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1002, 194)
        Me.Panel3.TabIndex = 0
        '
        'optStaff
        '
        Me.optStaff.AutoSize = True
        Me.optStaff.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optStaff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optStaff.Location = New System.Drawing.Point(154, 19)
        Me.optStaff.Name = "optStaff"
        Me.optStaff.Size = New System.Drawing.Size(79, 17)
        Me.optStaff.TabIndex = 62
        Me.optStaff.Text = "or with staff"
        Me.optStaff.UseVisualStyleBackColor = True
        '
        'optStudent
        '
        Me.optStudent.AutoSize = True
        Me.optStudent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optStudent.Location = New System.Drawing.Point(134, 21)
        Me.optStudent.Name = "optStudent"
        Me.optStudent.Size = New System.Drawing.Size(14, 13)
        Me.optStudent.TabIndex = 61
        Me.optStudent.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 49)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 13)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Meeting with :"
        '
        'cmdJump
        '
        Me.cmdJump.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cmdJump.Location = New System.Drawing.Point(920, 14)
        Me.cmdJump.Name = "cmdJump"
        Me.cmdJump.Size = New System.Drawing.Size(62, 42)
        Me.cmdJump.TabIndex = 58
        Me.cmdJump.Text = "Jump to Person"
        Me.cmdJump.UseVisualStyleBackColor = True
        Me.cmdJump.Visible = False
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(325, 44)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(21, 23)
        Me.Button5.TabIndex = 57
        Me.Button5.Text = "..."
        Me.Button5.UseVisualStyleBackColor = True
        '
        'txtStudent
        '
        Me.txtStudent.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStudent.Location = New System.Drawing.Point(134, 45)
        Me.txtStudent.Name = "txtStudent"
        Me.txtStudent.Size = New System.Drawing.Size(169, 22)
        Me.txtStudent.TabIndex = 29
        '
        'cmbOthers
        '
        Me.cmbOthers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOthers.FormattingEnabled = True
        Me.cmbOthers.Location = New System.Drawing.Point(136, 46)
        Me.cmbOthers.Name = "cmbOthers"
        Me.cmbOthers.Size = New System.Drawing.Size(184, 21)
        Me.cmbOthers.TabIndex = 56
        '
        'cmdDelete
        '
        Me.cmdDelete.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.Location = New System.Drawing.Point(920, 66)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(62, 32)
        Me.cmdDelete.TabIndex = 55
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'rtb1
        '
        Me.rtb1.Location = New System.Drawing.Point(528, 41)
        Me.rtb1.Name = "rtb1"
        Me.rtb1.Size = New System.Drawing.Size(30, 30)
        Me.rtb1.TabIndex = 54
        Me.rtb1.Text = ""
        Me.rtb1.Visible = False
        '
        'cmdPrint
        '
        Me.cmdPrint.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.Location = New System.Drawing.Point(920, 149)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(62, 29)
        Me.cmdPrint.TabIndex = 53
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'cmdEmail
        '
        Me.cmdEmail.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEmail.Location = New System.Drawing.Point(920, 108)
        Me.cmdEmail.Name = "cmdEmail"
        Me.cmdEmail.Size = New System.Drawing.Size(62, 29)
        Me.cmdEmail.TabIndex = 52
        Me.cmdEmail.Text = "Email "
        Me.cmdEmail.UseVisualStyleBackColor = True
        '
        'txtDateafter
        '
        Me.txtDateafter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDateafter.Location = New System.Drawing.Point(791, 77)
        Me.txtDateafter.Name = "txtDateafter"
        Me.txtDateafter.Size = New System.Drawing.Size(120, 21)
        Me.txtDateafter.TabIndex = 38
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(722, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 13)
        Me.Label9.TabIndex = 51
        Me.Label9.Text = "Date due"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(325, 77)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(21, 23)
        Me.Button2.TabIndex = 49
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'chkAfter
        '
        Me.chkAfter.AutoSize = True
        Me.chkAfter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAfter.Location = New System.Drawing.Point(828, 53)
        Me.chkAfter.Name = "chkAfter"
        Me.chkAfter.Size = New System.Drawing.Size(71, 17)
        Me.chkAfter.TabIndex = 48
        Me.chkAfter.Text = "Complete"
        Me.chkAfter.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(722, 54)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(86, 13)
        Me.Label14.TabIndex = 47
        Me.Label14.Text = "Follow up details"
        '
        'chkBefore
        '
        Me.chkBefore.AutoSize = True
        Me.chkBefore.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBefore.Location = New System.Drawing.Point(29, 144)
        Me.chkBefore.Name = "chkBefore"
        Me.chkBefore.Size = New System.Drawing.Size(71, 17)
        Me.chkBefore.TabIndex = 46
        Me.chkBefore.Text = "Complete"
        Me.chkBefore.UseVisualStyleBackColor = True
        '
        'cmbPurpose
        '
        Me.cmbPurpose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPurpose.FormattingEnabled = True
        Me.cmbPurpose.Location = New System.Drawing.Point(134, 77)
        Me.cmbPurpose.Name = "cmbPurpose"
        Me.cmbPurpose.Size = New System.Drawing.Size(186, 21)
        Me.cmbPurpose.TabIndex = 30
        '
        'lblDatemade
        '
        Me.lblDatemade.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lblDatemade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDatemade.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDatemade.Location = New System.Drawing.Point(759, 18)
        Me.lblDatemade.Name = "lblDatemade"
        Me.lblDatemade.Size = New System.Drawing.Size(96, 19)
        Me.lblDatemade.TabIndex = 45
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lblTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTime.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.Location = New System.Drawing.Point(574, 18)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(96, 19)
        Me.lblTime.TabIndex = 44
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(365, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 13)
        Me.Label11.TabIndex = 43
        Me.Label11.Text = "Details"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(9, 111)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 13)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "Prior arrangements"
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(411, 19)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(96, 19)
        Me.lblDate.TabIndex = 41
        '
        'txtAfter
        '
        Me.txtAfter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAfter.Location = New System.Drawing.Point(725, 108)
        Me.txtAfter.Multiline = True
        Me.txtAfter.Name = "txtAfter"
        Me.txtAfter.Size = New System.Drawing.Size(186, 70)
        Me.txtAfter.TabIndex = 40
        '
        'txtBefore
        '
        Me.txtBefore.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBefore.Location = New System.Drawing.Point(134, 108)
        Me.txtBefore.Multiline = True
        Me.txtBefore.Name = "txtBefore"
        Me.txtBefore.Size = New System.Drawing.Size(186, 70)
        Me.txtBefore.TabIndex = 34
        '
        'txtDetails
        '
        Me.txtDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDetails.Location = New System.Drawing.Point(368, 77)
        Me.txtDetails.Multiline = True
        Me.txtDetails.Name = "txtDetails"
        Me.txtDetails.Size = New System.Drawing.Size(329, 101)
        Me.txtDetails.TabIndex = 37
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(686, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 14)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "Date made"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 77)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Purpose"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(525, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 14)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "Time"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(365, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 14)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Date"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 13)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Meeting with student"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.vsfDay)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 48)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1008, 175)
        Me.Panel4.TabIndex = 1
        '
        'vsfDay
        '
        Me.vsfDay.CheckedImage = CType(resources.GetObject("vsfDay.CheckedImage"), System.Drawing.Bitmap)
        Me.vsfDay.Cols = 10
        Me.vsfDay.DefaultFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vsfDay.ExtendLastCol = True
        Me.vsfDay.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vsfDay.Location = New System.Drawing.Point(3, 0)
        Me.vsfDay.Margin = New System.Windows.Forms.Padding(0)
        Me.vsfDay.Name = "vsfDay"
        Me.vsfDay.Size = New System.Drawing.Size(913, 107)
        Me.vsfDay.TabIndex = 1
        Me.vsfDay.UncheckedImage = CType(resources.GetObject("vsfDay.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.cmdPrintday)
        Me.Panel5.Controls.Add(Me.cmdhelp1)
        Me.Panel5.Controls.Add(Me.PictureBox2)
        Me.Panel5.Controls.Add(Me.PictureBox1)
        Me.Panel5.Controls.Add(Me.cmdHide)
        Me.Panel5.Controls.Add(Me.lblCount)
        Me.Panel5.Controls.Add(Me.Button3)
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1002, 42)
        Me.Panel5.TabIndex = 2
        '
        'cmdPrintday
        '
        Me.cmdPrintday.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintday.Location = New System.Drawing.Point(442, 6)
        Me.cmdPrintday.Name = "cmdPrintday"
        Me.cmdPrintday.Size = New System.Drawing.Size(153, 29)
        Me.cmdPrintday.TabIndex = 16
        Me.cmdPrintday.Text = "Print today's meetings"
        Me.cmdPrintday.UseVisualStyleBackColor = True
        '
        'cmdhelp1
        '
        Me.cmdhelp1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdhelp1.Location = New System.Drawing.Point(760, 6)
        Me.cmdhelp1.Name = "cmdhelp1"
        Me.cmdhelp1.Size = New System.Drawing.Size(169, 29)
        Me.cmdhelp1.TabIndex = 15
        Me.cmdhelp1.Text = "How to use this screen"
        Me.cmdhelp1.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(937, 5)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(60, 23)
        Me.PictureBox2.TabIndex = 14
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(937, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(60, 23)
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdHide
        '
        Me.cmdHide.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHide.Location = New System.Drawing.Point(601, 6)
        Me.cmdHide.Name = "cmdHide"
        Me.cmdHide.Size = New System.Drawing.Size(153, 29)
        Me.cmdHide.TabIndex = 12
        Me.cmdHide.Text = "Display only meetings"
        Me.cmdHide.UseVisualStyleBackColor = True
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.Location = New System.Drawing.Point(272, 10)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(66, 18)
        Me.lblCount.TabIndex = 11
        Me.lblCount.Text = "Meetings"
        '
        'Button3
        '
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(200, 5)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(31, 29)
        Me.Button3.TabIndex = 10
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(11, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(31, 29)
        Me.Button1.TabIndex = 9
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(50, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 19)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Selected date"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1014, 429)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Week"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Panel7, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel6, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(1008, 423)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.vsfWeek)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(3, 51)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1002, 369)
        Me.Panel7.TabIndex = 1
        '
        'vsfWeek
        '
        Me.vsfWeek.CheckedImage = CType(resources.GetObject("vsfWeek.CheckedImage"), System.Drawing.Bitmap)
        Me.vsfWeek.Cols = 10
        Me.vsfWeek.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vsfWeek.ExtendLastCol = True
        Me.vsfWeek.Location = New System.Drawing.Point(0, 0)
        Me.vsfWeek.Name = "vsfWeek"
        Me.vsfWeek.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.vsfWeek.Size = New System.Drawing.Size(1002, 369)
        Me.vsfWeek.TabIndex = 1
        Me.vsfWeek.UncheckedImage = CType(resources.GetObject("vsfWeek.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.cmdPrintweek)
        Me.Panel6.Controls.Add(Me.cmdHelp2)
        Me.Panel6.Controls.Add(Me.chkWeekend)
        Me.Panel6.Controls.Add(Me.Label12)
        Me.Panel6.Controls.Add(Me.cmdNextWeek)
        Me.Panel6.Controls.Add(Me.cmdPrevWeek)
        Me.Panel6.Controls.Add(Me.Label13)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1002, 42)
        Me.Panel6.TabIndex = 0
        '
        'cmdPrintweek
        '
        Me.cmdPrintweek.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintweek.Location = New System.Drawing.Point(804, 6)
        Me.cmdPrintweek.Name = "cmdPrintweek"
        Me.cmdPrintweek.Size = New System.Drawing.Size(169, 29)
        Me.cmdPrintweek.TabIndex = 17
        Me.cmdPrintweek.Text = "Print week's meetings"
        Me.cmdPrintweek.UseVisualStyleBackColor = True
        '
        'cmdHelp2
        '
        Me.cmdHelp2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp2.Location = New System.Drawing.Point(616, 6)
        Me.cmdHelp2.Name = "cmdHelp2"
        Me.cmdHelp2.Size = New System.Drawing.Size(169, 29)
        Me.cmdHelp2.TabIndex = 16
        Me.cmdHelp2.Text = "How to use this screen"
        Me.cmdHelp2.UseVisualStyleBackColor = True
        '
        'chkWeekend
        '
        Me.chkWeekend.AutoSize = True
        Me.chkWeekend.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWeekend.Location = New System.Drawing.Point(444, 12)
        Me.chkWeekend.Name = "chkWeekend"
        Me.chkWeekend.Size = New System.Drawing.Size(129, 20)
        Me.chkWeekend.TabIndex = 15
        Me.chkWeekend.Text = "Hide the weekend"
        Me.chkWeekend.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(253, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 18)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "Meetings"
        '
        'cmdNextWeek
        '
        Me.cmdNextWeek.FlatAppearance.BorderSize = 0
        Me.cmdNextWeek.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNextWeek.Image = CType(resources.GetObject("cmdNextWeek.Image"), System.Drawing.Image)
        Me.cmdNextWeek.Location = New System.Drawing.Point(200, 5)
        Me.cmdNextWeek.Name = "cmdNextWeek"
        Me.cmdNextWeek.Size = New System.Drawing.Size(31, 29)
        Me.cmdNextWeek.TabIndex = 13
        Me.cmdNextWeek.UseVisualStyleBackColor = True
        '
        'cmdPrevWeek
        '
        Me.cmdPrevWeek.FlatAppearance.BorderSize = 0
        Me.cmdPrevWeek.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrevWeek.Image = CType(resources.GetObject("cmdPrevWeek.Image"), System.Drawing.Image)
        Me.cmdPrevWeek.Location = New System.Drawing.Point(11, 5)
        Me.cmdPrevWeek.Name = "cmdPrevWeek"
        Me.cmdPrevWeek.Size = New System.Drawing.Size(31, 29)
        Me.cmdPrevWeek.TabIndex = 12
        Me.cmdPrevWeek.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(50, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(128, 19)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Selected week"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TableLayoutPanel4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 34)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1014, 429)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Month"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 1014.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Panel8, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Panel9, 0, 1)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(1014, 429)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.cmdHelp3)
        Me.Panel8.Controls.Add(Me.lstApps)
        Me.Panel8.Controls.Add(Me.Label17)
        Me.Panel8.Controls.Add(Me.Label15)
        Me.Panel8.Controls.Add(Me.cmdNextmonth)
        Me.Panel8.Controls.Add(Me.cmdLastmonth)
        Me.Panel8.Controls.Add(Me.Label16)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(3, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1008, 42)
        Me.Panel8.TabIndex = 0
        '
        'cmdHelp3
        '
        Me.cmdHelp3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp3.Location = New System.Drawing.Point(619, 9)
        Me.cmdHelp3.Name = "cmdHelp3"
        Me.cmdHelp3.Size = New System.Drawing.Size(169, 29)
        Me.cmdHelp3.TabIndex = 22
        Me.cmdHelp3.Text = "How to use this screen"
        Me.cmdHelp3.UseVisualStyleBackColor = True
        '
        'lstApps
        '
        Me.lstApps.FormattingEnabled = True
        Me.lstApps.ItemHeight = 20
        Me.lstApps.Location = New System.Drawing.Point(412, 7)
        Me.lstApps.Name = "lstApps"
        Me.lstApps.Size = New System.Drawing.Size(27, 24)
        Me.lstApps.Sorted = True
        Me.lstApps.TabIndex = 19
        Me.lstApps.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(912, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(33, 14)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "Date"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(275, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 18)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "Meetings"
        '
        'cmdNextmonth
        '
        Me.cmdNextmonth.FlatAppearance.BorderSize = 0
        Me.cmdNextmonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNextmonth.Image = CType(resources.GetObject("cmdNextmonth.Image"), System.Drawing.Image)
        Me.cmdNextmonth.Location = New System.Drawing.Point(203, 8)
        Me.cmdNextmonth.Name = "cmdNextmonth"
        Me.cmdNextmonth.Size = New System.Drawing.Size(31, 29)
        Me.cmdNextmonth.TabIndex = 16
        Me.cmdNextmonth.UseVisualStyleBackColor = True
        '
        'cmdLastmonth
        '
        Me.cmdLastmonth.FlatAppearance.BorderSize = 0
        Me.cmdLastmonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdLastmonth.Image = CType(resources.GetObject("cmdLastmonth.Image"), System.Drawing.Image)
        Me.cmdLastmonth.Location = New System.Drawing.Point(14, 8)
        Me.cmdLastmonth.Name = "cmdLastmonth"
        Me.cmdLastmonth.Size = New System.Drawing.Size(31, 29)
        Me.cmdLastmonth.TabIndex = 15
        Me.cmdLastmonth.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(53, 12)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(136, 19)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "Selected month"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.vsfmonth)
        Me.Panel9.Controls.Add(Me.lstApps2)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(3, 51)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1008, 375)
        Me.Panel9.TabIndex = 1
        '
        'vsfmonth
        '
        Me.vsfmonth.CheckedImage = CType(resources.GetObject("vsfmonth.CheckedImage"), System.Drawing.Bitmap)
        Me.vsfmonth.Dock = System.Windows.Forms.DockStyle.Left
        Me.vsfmonth.ExtendLastCol = True
        Me.vsfmonth.Location = New System.Drawing.Point(0, 0)
        Me.vsfmonth.Name = "vsfmonth"
        Me.vsfmonth.Size = New System.Drawing.Size(882, 375)
        Me.vsfmonth.TabIndex = 2
        Me.vsfmonth.UncheckedImage = CType(resources.GetObject("vsfmonth.UncheckedImage"), System.Drawing.Bitmap)
        '
        'lstApps2
        '
        Me.lstApps2.Dock = System.Windows.Forms.DockStyle.Right
        Me.lstApps2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstApps2.FormattingEnabled = True
        Me.lstApps2.ItemHeight = 16
        Me.lstApps2.Location = New System.Drawing.Point(900, 0)
        Me.lstApps2.Name = "lstApps2"
        Me.lstApps2.Size = New System.Drawing.Size(108, 372)
        Me.lstApps2.TabIndex = 1
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel10)
        Me.TabPage4.Location = New System.Drawing.Point(4, 34)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1014, 429)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Alarms"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Button6)
        Me.Panel10.Controls.Add(Me.cmdPrintAlarms)
        Me.Panel10.Controls.Add(Me.txtDays)
        Me.Panel10.Controls.Add(Me.Label19)
        Me.Panel10.Controls.Add(Me.grdAlarms)
        Me.Panel10.Controls.Add(Me.Label18)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1014, 429)
        Me.Panel10.TabIndex = 0
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(401, 17)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(169, 23)
        Me.Button6.TabIndex = 23
        Me.Button6.Text = "How to use this screen"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'cmdPrintAlarms
        '
        Me.cmdPrintAlarms.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrintAlarms.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintAlarms.Location = New System.Drawing.Point(585, 17)
        Me.cmdPrintAlarms.Name = "cmdPrintAlarms"
        Me.cmdPrintAlarms.Size = New System.Drawing.Size(120, 24)
        Me.cmdPrintAlarms.TabIndex = 4
        Me.cmdPrintAlarms.Text = "Print table"
        Me.cmdPrintAlarms.UseVisualStyleBackColor = True
        '
        'txtDays
        '
        Me.txtDays.Location = New System.Drawing.Point(232, 15)
        Me.txtDays.Name = "txtDays"
        Me.txtDays.Size = New System.Drawing.Size(35, 26)
        Me.txtDays.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(275, 19)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(39, 16)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "days"
        '
        'grdAlarms
        '
        Me.grdAlarms.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAlarms.CheckedImage = CType(resources.GetObject("grdAlarms.CheckedImage"), System.Drawing.Bitmap)
        Me.grdAlarms.Location = New System.Drawing.Point(32, 47)
        Me.grdAlarms.Name = "grdAlarms"
        Me.grdAlarms.Size = New System.Drawing.Size(673, 363)
        Me.grdAlarms.TabIndex = 1
        Me.grdAlarms.UncheckedImage = CType(resources.GetObject("grdAlarms.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(28, 19)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(197, 16)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Things to be done in the next"
        '
        'frmOESchedule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 521)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmOESchedule"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picLongcell, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMonthcell, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class

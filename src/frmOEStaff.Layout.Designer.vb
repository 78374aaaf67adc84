Partial Class frmOEStaff
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtSchoolemail = New System.Windows.Forms.TextBox()
        Me.txtFirstnames = New System.Windows.Forms.TextBox()
        Me.txtFamilyname = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbFaculty = New System.Windows.Forms.ComboBox()
        Me.cmbPosition = New System.Windows.Forms.ComboBox()
        Me.txtDepartments = New System.Windows.Forms.TextBox()
        Me.txtLicenseexpirydate = New System.Windows.Forms.TextBox()
        Me.txtLicenseareas = New System.Windows.Forms.TextBox()
        Me.txtLicenseissuedate = New System.Windows.Forms.TextBox()
        Me.txtLicenseNo = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.chkSwimfloat = New System.Windows.Forms.CheckBox()
        Me.chkSwimtread = New System.Windows.Forms.CheckBox()
        Me.chkSwim50 = New System.Windows.Forms.CheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtVeh2Reg = New System.Windows.Forms.TextBox()
        Me.txtVeh1Reg = New System.Windows.Forms.TextBox()
        Me.txtVeh2Colour = New System.Windows.Forms.TextBox()
        Me.txtVeh1Colour = New System.Windows.Forms.TextBox()
        Me.txtVeh2Model = New System.Windows.Forms.TextBox()
        Me.txtVeh1Model = New System.Windows.Forms.TextBox()
        Me.txtVeh2Make = New System.Windows.Forms.TextBox()
        Me.txtVeh1Make = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cmbDepartments = New System.Windows.Forms.ComboBox()
        Me.cmdUpdateDepartments = New System.Windows.Forms.Button()
        Me.cmdUpdateFaculties = New System.Windows.Forms.Button()
        Me.cmdUpdatePositions = New System.Windows.Forms.Button()
        Me.cmdUpdateAreas = New System.Windows.Forms.Button()
        Me.cmbAreas = New System.Windows.Forms.ComboBox()
        Me.txtEM1Address = New System.Windows.Forms.TextBox()
        Me.txtEM1Dphone = New System.Windows.Forms.TextBox()
        Me.txtEM1Ephone = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtEM1Name = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cmbEM2Relationship = New System.Windows.Forms.ComboBox()
        Me.txtEM2Address = New System.Windows.Forms.TextBox()
        Me.txtEM2Dphone = New System.Windows.Forms.TextBox()
        Me.txtEM2Ephone = New System.Windows.Forms.TextBox()
        Me.txtEM2Name = New System.Windows.Forms.TextBox()
        Me.cmbEM1Relationship = New System.Windows.Forms.ComboBox()
        Me.txtEM2Cphone = New System.Windows.Forms.TextBox()
        Me.txtEM1Cphone = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cmdUpdaterelationships1 = New System.Windows.Forms.Button()
        Me.cmdUpdaterelationships2 = New System.Windows.Forms.Button()
        Me.txtComCard = New System.Windows.Forms.MaskedTextBox()
        Me.txtMedicalert = New System.Windows.Forms.TextBox()
        Me.txtTetdate = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmdUpdatedoctors = New System.Windows.Forms.Button()
        Me.cmbDoctors = New System.Windows.Forms.ComboBox()
        Me.lblDoctor = New System.Windows.Forms.Label()
        Me.grdmedical = New FlexCell.Grid()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.cmdUpdateConditions = New System.Windows.Forms.Button()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.grdAllergies = New FlexCell.Grid()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.chkPanadol = New System.Windows.Forms.CheckBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtInjuries = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtGeneral = New System.Windows.Forms.TextBox()
        Me.txtDiet = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.grdSkills = New FlexCell.Grid()
        Me.cmdUpdateskills = New System.Windows.Forms.Button()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.cmdUpdateQuals = New System.Windows.Forms.Button()
        Me.cmbQuals = New System.Windows.Forms.ComboBox()
        Me.grdQuals = New FlexCell.Grid()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.lstUpdate = New System.Windows.Forms.ListBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.cmbDisplay = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtOrgContact = New System.Windows.Forms.TextBox()
        Me.txtOrgAdd1 = New System.Windows.Forms.TextBox()
        Me.txtOrgAdd2 = New System.Windows.Forms.TextBox()
        Me.txtOrgAdd3 = New System.Windows.Forms.TextBox()
        Me.txtOrgAdd4 = New System.Windows.Forms.TextBox()
        Me.txtOrgName = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtOrgBusphone = New System.Windows.Forms.TextBox()
        Me.txtOrgCellphone = New System.Windows.Forms.TextBox()
        Me.txtOrgFax = New System.Windows.Forms.TextBox()
        Me.txtOrgEmail = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtRecommended = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtRef1Name = New System.Windows.Forms.TextBox()
        Me.txtRef1Phone = New System.Windows.Forms.TextBox()
        Me.txtRef2Phone = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.txtTransport = New System.Windows.Forms.TextBox()
        Me.txtCrit2 = New System.Windows.Forms.TextBox()
        Me.txtCrit1 = New System.Windows.Forms.TextBox()
        Me.chkCrit3 = New System.Windows.Forms.CheckBox()
        Me.chkCrit2 = New System.Windows.Forms.CheckBox()
        Me.chkCrit4 = New System.Windows.Forms.CheckBox()
        Me.chkCrit1 = New System.Windows.Forms.CheckBox()
        Me.chkQuals3 = New System.Windows.Forms.CheckBox()
        Me.chkQuals2 = New System.Windows.Forms.CheckBox()
        Me.chkQuals1 = New System.Windows.Forms.CheckBox()
        Me.txtCrit4 = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.chkSafety1 = New System.Windows.Forms.CheckBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.chkSafety2 = New System.Windows.Forms.CheckBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.chkSafety3 = New System.Windows.Forms.CheckBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.chkSafety4 = New System.Windows.Forms.CheckBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.chkSafety5 = New System.Windows.Forms.CheckBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.chkFirstAid = New System.Windows.Forms.CheckBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.cmbOrgCategory = New System.Windows.Forms.ComboBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtRef2Name = New System.Windows.Forms.TextBox()
        Me.txtRef1Address = New System.Windows.Forms.TextBox()
        Me.txtRef2Address = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.chkFACurrent = New System.Windows.Forms.CheckBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.txtLSLapsedDate = New System.Windows.Forms.TextBox()
        Me.txtLSValidDate = New System.Windows.Forms.TextBox()
        Me.cmdUpdateLifeSaving = New System.Windows.Forms.Button()
        Me.cmbLSType = New System.Windows.Forms.ComboBox()
        Me.chkLSCurrent = New System.Windows.Forms.CheckBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.chkTRCurrent = New System.Windows.Forms.CheckBox()
        Me.txtFALapsedDate = New System.Windows.Forms.TextBox()
        Me.txtFAValidDate = New System.Windows.Forms.TextBox()
        Me.cmdUpdateFirstAid = New System.Windows.Forms.Button()
        Me.cmbFAType = New System.Windows.Forms.ComboBox()
        Me.txtLSComment = New System.Windows.Forms.TextBox()
        Me.txtTRComment = New System.Windows.Forms.TextBox()
        Me.txtFAComment = New System.Windows.Forms.TextBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.txtMedications = New System.Windows.Forms.TextBox()
        Me.txtTime = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtApplication = New System.Windows.Forms.TextBox()
        Me.txtApproval = New System.Windows.Forms.TextBox()
        Me.txtExpiry = New System.Windows.Forms.TextBox()
        Me.chkVetted = New System.Windows.Forms.CheckBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.cmdAllevents = New System.Windows.Forms.Button()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.grdAll = New FlexCell.Grid()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.cmdPending = New System.Windows.Forms.Button()
        Me.cmdOthers = New System.Windows.Forms.Button()
        Me.cmdQuals = New System.Windows.Forms.Button()
        Me.cmdSkills = New System.Windows.Forms.Button()
        Me.cmdMedical = New System.Windows.Forms.Button()
        Me.cmdEmergency = New System.Windows.Forms.Button()
        Me.cmdEvents = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lblTop = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cmdAddEvent = New System.Windows.Forms.Button()
        Me.lblEventlocation = New System.Windows.Forms.Label()
        Me.lblEventTIC = New System.Windows.Forms.Label()
        Me.lblEventdates = New System.Windows.Forms.Label()
        Me.lblEventtitle = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.grdEvents = New FlexCell.Grid()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.grdStaff = New FlexCell.Grid()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.cmdImport = New System.Windows.Forms.Button()
        Me.cmdUpdateHouses = New System.Windows.Forms.Button()
        Me.cmdUpdateCategories = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdBack = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdMUSACUpdate = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optMale = New System.Windows.Forms.RadioButton()
        Me.optFemale = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbHouse = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbCategory = New System.Windows.Forms.ComboBox()
        Me.txtCphone = New System.Windows.Forms.TextBox()
        Me.txtHphone = New System.Windows.Forms.TextBox()
        Me.txtAddress4 = New System.Windows.Forms.TextBox()
        Me.txtAddress3 = New System.Windows.Forms.TextBox()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.txtDOB = New System.Windows.Forms.TextBox()
        Me.txtHomeemail = New System.Windows.Forms.TextBox()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer2
        '
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel9)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.TabControl1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel5)
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Size = New System.Drawing.Size(1180, 760)
        Me.SplitContainer2.SplitterDistance = 158
        Me.SplitContainer2.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage13)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(800, 700)
        Me.TabControl1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lstUpdate)
        Me.Panel1.Controls.Add(Me.grdStaff)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 700)
        Me.Panel1.TabIndex = 1
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lblTop)
        Me.Panel5.Controls.Add(Me.cmdSearch)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1000, 25)
        Me.Panel5.TabIndex = 2
        '
        'lblTop
        '
        Me.lblTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTop.Location = New System.Drawing.Point(0, 0)
        Me.lblTop.Name = "lblTop"
        Me.lblTop.Size = New System.Drawing.Size(800, 25)
        Me.lblTop.TabIndex = 0
        Me.lblTop.Text = ""
        '
        'cmdSearch
        '
        Me.cmdSearch.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdSearch.Location = New System.Drawing.Point(900, 0)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(100, 25)
        Me.cmdSearch.TabIndex = 1
        Me.cmdSearch.Text = "Search staff"
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'lstUpdate
        '
        Me.lstUpdate.FormattingEnabled = True
        Me.lstUpdate.Location = New System.Drawing.Point(16, 0)
        Me.lstUpdate.Name = "lstUpdate"
        Me.lstUpdate.Size = New System.Drawing.Size(224, 500)
        Me.lstUpdate.TabIndex = 0
        Me.lstUpdate.Visible = False
        '
        'grdStaff
        '
        Me.grdStaff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdStaff.Location = New System.Drawing.Point(16, 0)
        Me.grdStaff.Name = "grdStaff"
        Me.grdStaff.Size = New System.Drawing.Size(224, 700)
        Me.grdStaff.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 700)
        Me.PictureBox1.TabIndex = 2
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.PictureBox2)
        Me.Panel9.Controls.Add(Me.cmdOthers)
        Me.Panel9.Controls.Add(Me.cmdEvents)
        Me.Panel9.Controls.Add(Me.cmdEmergency)
        Me.Panel9.Controls.Add(Me.cmdMedical)
        Me.Panel9.Controls.Add(Me.cmdSkills)
        Me.Panel9.Controls.Add(Me.cmdQuals)
        Me.Panel9.Controls.Add(Me.cmdAllevents)
        Me.Panel9.Controls.Add(Me.cmdPending)
        Me.Panel9.Controls.Add(Me.Label55)
        Me.Panel9.Controls.Add(Me.cmbDisplay)
        Me.Panel9.Controls.Add(Me.cmdAdd)
        Me.Panel9.Controls.Add(Me.Button1)
        Me.Panel9.Controls.Add(Me.cmdBack)
        Me.Panel9.Controls.Add(Me.cmdNext)
        Me.Panel9.Controls.Add(Me.cmdDelete)
        Me.Panel9.Controls.Add(Me.cmdImport)
        Me.Panel9.Controls.Add(Me.cmdMUSACUpdate)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(158, 760)
        Me.Panel9.TabIndex = 0
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(150, 50)
        Me.PictureBox2.TabIndex = 0
        '
        'cmdOthers
        '
        Me.cmdOthers.Location = New System.Drawing.Point(4, 62)
        Me.cmdOthers.Name = "cmdOthers"
        Me.cmdOthers.Size = New System.Drawing.Size(150, 24)
        Me.cmdOthers.TabIndex = 1
        Me.cmdOthers.Text = "Basic details"
        Me.cmdOthers.UseVisualStyleBackColor = True
        '
        'cmdEvents
        '
        Me.cmdEvents.Location = New System.Drawing.Point(4, 90)
        Me.cmdEvents.Name = "cmdEvents"
        Me.cmdEvents.Size = New System.Drawing.Size(150, 24)
        Me.cmdEvents.TabIndex = 2
        Me.cmdEvents.Text = "Events"
        Me.cmdEvents.UseVisualStyleBackColor = True
        '
        'cmdEmergency
        '
        Me.cmdEmergency.Location = New System.Drawing.Point(4, 118)
        Me.cmdEmergency.Name = "cmdEmergency"
        Me.cmdEmergency.Size = New System.Drawing.Size(150, 24)
        Me.cmdEmergency.TabIndex = 3
        Me.cmdEmergency.Text = "Emergency contacts"
        Me.cmdEmergency.UseVisualStyleBackColor = True
        '
        'cmdMedical
        '
        Me.cmdMedical.Location = New System.Drawing.Point(4, 146)
        Me.cmdMedical.Name = "cmdMedical"
        Me.cmdMedical.Size = New System.Drawing.Size(150, 24)
        Me.cmdMedical.TabIndex = 4
        Me.cmdMedical.Text = "Medical"
        Me.cmdMedical.UseVisualStyleBackColor = True
        '
        'cmdSkills
        '
        Me.cmdSkills.Location = New System.Drawing.Point(4, 174)
        Me.cmdSkills.Name = "cmdSkills"
        Me.cmdSkills.Size = New System.Drawing.Size(150, 24)
        Me.cmdSkills.TabIndex = 5
        Me.cmdSkills.Text = "Skills"
        Me.cmdSkills.UseVisualStyleBackColor = True
        '
        'cmdQuals
        '
        Me.cmdQuals.Location = New System.Drawing.Point(4, 202)
        Me.cmdQuals.Name = "cmdQuals"
        Me.cmdQuals.Size = New System.Drawing.Size(150, 24)
        Me.cmdQuals.TabIndex = 6
        Me.cmdQuals.Text = "Qualifications"
        Me.cmdQuals.UseVisualStyleBackColor = True
        '
        'cmdAllevents
        '
        Me.cmdAllevents.Location = New System.Drawing.Point(4, 230)
        Me.cmdAllevents.Name = "cmdAllevents"
        Me.cmdAllevents.Size = New System.Drawing.Size(150, 24)
        Me.cmdAllevents.TabIndex = 7
        Me.cmdAllevents.Text = "All events"
        Me.cmdAllevents.UseVisualStyleBackColor = True
        '
        'cmdPending
        '
        Me.cmdPending.Location = New System.Drawing.Point(4, 258)
        Me.cmdPending.Name = "cmdPending"
        Me.cmdPending.Size = New System.Drawing.Size(150, 24)
        Me.cmdPending.TabIndex = 8
        Me.cmdPending.Text = "Pending events"
        Me.cmdPending.UseVisualStyleBackColor = True
        Me.cmdPending.Visible = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(4, 269)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(40, 13)
        Me.Label55.TabIndex = 9
        Me.Label55.Text = "Show:"
        '
        'cmbDisplay
        '
        Me.cmbDisplay.FormattingEnabled = True
        Me.cmbDisplay.Location = New System.Drawing.Point(46, 266)
        Me.cmbDisplay.Name = "cmbDisplay"
        Me.cmbDisplay.Size = New System.Drawing.Size(108, 21)
        Me.cmbDisplay.TabIndex = 10
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(4, 296)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(150, 24)
        Me.cmdAdd.TabIndex = 11
        Me.cmdAdd.Text = "Add staff member"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(4, 324)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(150, 24)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "Add organisation"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmdBack
        '
        Me.cmdBack.Location = New System.Drawing.Point(4, 352)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(150, 24)
        Me.cmdBack.TabIndex = 13
        Me.cmdBack.Text = "< Back"
        Me.cmdBack.UseVisualStyleBackColor = True
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(4, 380)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(150, 24)
        Me.cmdNext.TabIndex = 14
        Me.cmdNext.Text = "Next >"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(4, 408)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(150, 24)
        Me.cmdDelete.TabIndex = 15
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdImport
        '
        Me.cmdImport.Location = New System.Drawing.Point(4, 436)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(150, 24)
        Me.cmdImport.TabIndex = 16
        Me.cmdImport.Text = "Update staff"
        Me.cmdImport.UseVisualStyleBackColor = True
        '
        'cmdMUSACUpdate
        '
        Me.cmdMUSACUpdate.Location = New System.Drawing.Point(4, 464)
        Me.cmdMUSACUpdate.Name = "cmdMUSACUpdate"
        Me.cmdMUSACUpdate.Size = New System.Drawing.Size(150, 24)
        Me.cmdMUSACUpdate.TabIndex = 17
        Me.cmdMUSACUpdate.Text = "Update from MUSAC"
        Me.cmdMUSACUpdate.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtFamilyname)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtFirstnames)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.cmbCategory)
        Me.TabPage1.Controls.Add(Me.cmdUpdateCategories)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtCode)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.txtDOB)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.cmbHouse)
        Me.TabPage1.Controls.Add(Me.cmdUpdateHouses)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.txtAddress1)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtAddress2)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.txtAddress3)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.txtAddress4)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.txtHphone)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.txtCphone)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.txtSchoolemail)
        Me.TabPage1.Controls.Add(Me.Button9)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.txtHomeemail)
        Me.TabPage1.Controls.Add(Me.Button8)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.cmbPosition)
        Me.TabPage1.Controls.Add(Me.cmdUpdatePositions)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.cmbFaculty)
        Me.TabPage1.Controls.Add(Me.cmdUpdateFaculties)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.cmbDepartments)
        Me.TabPage1.Controls.Add(Me.cmdUpdateDepartments)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.txtDepartments)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.txtLicenseNo)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.txtLicenseissuedate)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.txtLicenseexpirydate)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.cmbAreas)
        Me.TabPage1.Controls.Add(Me.cmdUpdateAreas)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.txtLicenseareas)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.chkSwim50)
        Me.TabPage1.Controls.Add(Me.chkSwimtread)
        Me.TabPage1.Controls.Add(Me.chkSwimfloat)
        Me.TabPage1.Controls.Add(Me.Label105)
        Me.TabPage1.Controls.Add(Me.PictureBox3)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.txtVeh1Make)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.txtVeh1Model)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.txtVeh1Colour)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.txtVeh1Reg)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.txtVeh2Make)
        Me.TabPage1.Controls.Add(Me.Label106)
        Me.TabPage1.Controls.Add(Me.txtVeh2Model)
        Me.TabPage1.Controls.Add(Me.Label107)
        Me.TabPage1.Controls.Add(Me.txtVeh2Colour)
        Me.TabPage1.Controls.Add(Me.Label91)
        Me.TabPage1.Controls.Add(Me.txtVeh2Reg)
        Me.TabPage1.Controls.Add(Me.chkVetted)
        Me.TabPage1.Controls.Add(Me.Label92)
        Me.TabPage1.Controls.Add(Me.txtApplication)
        Me.TabPage1.Controls.Add(Me.Label93)
        Me.TabPage1.Controls.Add(Me.txtApproval)
        Me.TabPage1.Controls.Add(Me.Label101)
        Me.TabPage1.Controls.Add(Me.txtExpiry)
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(800, 680)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Basic details"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label121)
        Me.TabPage3.Controls.Add(Me.grdEvents)
        Me.TabPage3.Controls.Add(Me.cmdAddEvent)
        Me.TabPage3.Controls.Add(Me.Label113)
        Me.TabPage3.Controls.Add(Me.lblEventtitle)
        Me.TabPage3.Controls.Add(Me.Label117)
        Me.TabPage3.Controls.Add(Me.lblEventdates)
        Me.TabPage3.Controls.Add(Me.Label119)
        Me.TabPage3.Controls.Add(Me.lblEventTIC)
        Me.TabPage3.Controls.Add(Me.Label120)
        Me.TabPage3.Controls.Add(Me.lblEventlocation)
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(800, 680)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "Events"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Label36)
        Me.TabPage9.Controls.Add(Me.Label30)
        Me.TabPage9.Controls.Add(Me.txtEM1Name)
        Me.TabPage9.Controls.Add(Me.Label31)
        Me.TabPage9.Controls.Add(Me.txtEM1Address)
        Me.TabPage9.Controls.Add(Me.Label32)
        Me.TabPage9.Controls.Add(Me.cmbEM1Relationship)
        Me.TabPage9.Controls.Add(Me.cmdUpdaterelationships1)
        Me.TabPage9.Controls.Add(Me.Label33)
        Me.TabPage9.Controls.Add(Me.txtEM1Dphone)
        Me.TabPage9.Controls.Add(Me.Label34)
        Me.TabPage9.Controls.Add(Me.txtEM1Ephone)
        Me.TabPage9.Controls.Add(Me.Label35)
        Me.TabPage9.Controls.Add(Me.txtEM1Cphone)
        Me.TabPage9.Controls.Add(Me.Label47)
        Me.TabPage9.Controls.Add(Me.Label37)
        Me.TabPage9.Controls.Add(Me.txtEM2Name)
        Me.TabPage9.Controls.Add(Me.Label38)
        Me.TabPage9.Controls.Add(Me.txtEM2Address)
        Me.TabPage9.Controls.Add(Me.Label39)
        Me.TabPage9.Controls.Add(Me.cmbEM2Relationship)
        Me.TabPage9.Controls.Add(Me.cmdUpdaterelationships2)
        Me.TabPage9.Controls.Add(Me.Label44)
        Me.TabPage9.Controls.Add(Me.txtEM2Dphone)
        Me.TabPage9.Controls.Add(Me.Label45)
        Me.TabPage9.Controls.Add(Me.txtEM2Ephone)
        Me.TabPage9.Controls.Add(Me.Label46)
        Me.TabPage9.Controls.Add(Me.txtEM2Cphone)
        Me.TabPage9.AutoScroll = True
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(800, 680)
        Me.TabPage9.TabIndex = 2
        Me.TabPage9.Text = "Emergency contacts"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label40)
        Me.TabPage5.Controls.Add(Me.cmbDoctors)
        Me.TabPage5.Controls.Add(Me.cmdUpdatedoctors)
        Me.TabPage5.Controls.Add(Me.Label41)
        Me.TabPage5.Controls.Add(Me.lblDoctor)
        Me.TabPage5.Controls.Add(Me.Label42)
        Me.TabPage5.Controls.Add(Me.txtComCard)
        Me.TabPage5.Controls.Add(Me.Label48)
        Me.TabPage5.Controls.Add(Me.txtMedicalert)
        Me.TabPage5.Controls.Add(Me.Label49)
        Me.TabPage5.Controls.Add(Me.txtTetdate)
        Me.TabPage5.Controls.Add(Me.chkPanadol)
        Me.TabPage5.Controls.Add(Me.Label43)
        Me.TabPage5.Controls.Add(Me.txtMedications)
        Me.TabPage5.Controls.Add(Me.Label50)
        Me.TabPage5.Controls.Add(Me.txtInjuries)
        Me.TabPage5.Controls.Add(Me.Label51)
        Me.TabPage5.Controls.Add(Me.txtDiet)
        Me.TabPage5.Controls.Add(Me.Label56)
        Me.TabPage5.Controls.Add(Me.txtGeneral)
        Me.TabPage5.Controls.Add(Me.Label57)
        Me.TabPage5.Controls.Add(Me.cmdUpdateConditions)
        Me.TabPage5.Controls.Add(Me.grdmedical)
        Me.TabPage5.Controls.Add(Me.Label58)
        Me.TabPage5.Controls.Add(Me.grdAllergies)
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(800, 680)
        Me.TabPage5.TabIndex = 3
        Me.TabPage5.Text = "Medical"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label52)
        Me.TabPage6.Controls.Add(Me.cmdUpdateskills)
        Me.TabPage6.Controls.Add(Me.grdSkills)
        Me.TabPage6.Controls.Add(Me.Label53)
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(800, 680)
        Me.TabPage6.TabIndex = 4
        Me.TabPage6.Text = "Skills"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label54)
        Me.TabPage7.Controls.Add(Me.cmbQuals)
        Me.TabPage7.Controls.Add(Me.cmdUpdateQuals)
        Me.TabPage7.Controls.Add(Me.Label59)
        Me.TabPage7.Controls.Add(Me.grdQuals)
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(800, 680)
        Me.TabPage7.TabIndex = 5
        Me.TabPage7.Text = "Qualifications"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.GroupBox2)
        Me.TabPage8.Controls.Add(Me.GroupBox3)
        Me.TabPage8.Controls.Add(Me.GroupBox4)
        Me.TabPage8.Controls.Add(Me.CheckBox1)
        Me.TabPage8.Controls.Add(Me.CheckBox2)
        Me.TabPage8.Controls.Add(Me.CheckBox3)
        Me.TabPage8.Controls.Add(Me.Label90)
        Me.TabPage8.Controls.Add(Me.Label89)
        Me.TabPage8.Controls.Add(Me.Label88)
        Me.TabPage8.Controls.Add(Me.Label87)
        Me.TabPage8.Controls.Add(Me.Label104)
        Me.TabPage8.Controls.Add(Me.Label118)
        Me.TabPage8.Controls.Add(Me.Label122)
        Me.TabPage8.Controls.Add(Me.Label123)
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(800, 680)
        Me.TabPage8.TabIndex = 6
        Me.TabPage8.Text = "First aid and life saving"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label60)
        Me.TabPage2.Controls.Add(Me.txtOrgName)
        Me.TabPage2.Controls.Add(Me.Label61)
        Me.TabPage2.Controls.Add(Me.cmbOrgCategory)
        Me.TabPage2.Controls.Add(Me.Label62)
        Me.TabPage2.Controls.Add(Me.txtOrgContact)
        Me.TabPage2.Controls.Add(Me.Label63)
        Me.TabPage2.Controls.Add(Me.txtOrgAdd1)
        Me.TabPage2.Controls.Add(Me.Label64)
        Me.TabPage2.Controls.Add(Me.txtOrgAdd2)
        Me.TabPage2.Controls.Add(Me.Label65)
        Me.TabPage2.Controls.Add(Me.txtOrgAdd3)
        Me.TabPage2.Controls.Add(Me.Label66)
        Me.TabPage2.Controls.Add(Me.txtOrgAdd4)
        Me.TabPage2.Controls.Add(Me.Label67)
        Me.TabPage2.Controls.Add(Me.txtOrgBusphone)
        Me.TabPage2.Controls.Add(Me.Label68)
        Me.TabPage2.Controls.Add(Me.txtOrgCellphone)
        Me.TabPage2.Controls.Add(Me.Label69)
        Me.TabPage2.Controls.Add(Me.txtOrgFax)
        Me.TabPage2.Controls.Add(Me.Label70)
        Me.TabPage2.Controls.Add(Me.txtOrgEmail)
        Me.TabPage2.Controls.Add(Me.Label71)
        Me.TabPage2.Controls.Add(Me.txtTime)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.Button5)
        Me.TabPage2.Controls.Add(Me.Button6)
        Me.TabPage2.Controls.Add(Me.Button7)
        Me.TabPage2.Controls.Add(Me.TabControl2)
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(800, 680)
        Me.TabPage2.TabIndex = 7
        Me.TabPage2.Text = "Organisation"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.Label124)
        Me.TabPage13.Controls.Add(Me.grdAll)
        Me.TabPage13.Controls.Add(Me.Panel10)
        Me.TabPage13.AutoScroll = True
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(800, 680)
        Me.TabPage13.TabIndex = 8
        Me.TabPage13.Text = "All events"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Family name:"
        '
        'txtFamilyname
        '
        Me.txtFamilyname.Location = New System.Drawing.Point(132, 8)
        Me.txtFamilyname.Name = "txtFamilyname"
        Me.txtFamilyname.Size = New System.Drawing.Size(180, 20)
        Me.txtFamilyname.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "First names:"
        '
        'txtFirstnames
        '
        Me.txtFirstnames.Location = New System.Drawing.Point(132, 34)
        Me.txtFirstnames.Name = "txtFirstnames"
        Me.txtFirstnames.Size = New System.Drawing.Size(180, 20)
        Me.txtFirstnames.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Category:"
        '
        'cmbCategory
        '
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.Location = New System.Drawing.Point(132, 60)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(130, 20)
        Me.cmbCategory.TabIndex = 5
        '
        'cmdUpdateCategories
        '
        Me.cmdUpdateCategories.Location = New System.Drawing.Point(266, 59)
        Me.cmdUpdateCategories.Name = "cmdUpdateCategories"
        Me.cmdUpdateCategories.Size = New System.Drawing.Size(50, 23)
        Me.cmdUpdateCategories.TabIndex = 6
        Me.cmdUpdateCategories.Text = "Edit"
        Me.cmdUpdateCategories.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Code:"
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(132, 86)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(80, 20)
        Me.txtCode.TabIndex = 8
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optMale)
        Me.GroupBox1.Controls.Add(Me.optFemale)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 112)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(304, 40)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.Text = "Gender"
        '
        'optMale
        '
        Me.optMale.AutoSize = True
        Me.optMale.Location = New System.Drawing.Point(10, 15)
        Me.optMale.Name = "optMale"
        Me.optMale.Size = New System.Drawing.Size(60, 17)
        Me.optMale.TabIndex = 0
        Me.optMale.Text = "Male"
        Me.optMale.UseVisualStyleBackColor = True
        '
        'optFemale
        '
        Me.optFemale.AutoSize = True
        Me.optFemale.Location = New System.Drawing.Point(90, 15)
        Me.optFemale.Name = "optFemale"
        Me.optFemale.Size = New System.Drawing.Size(70, 17)
        Me.optFemale.TabIndex = 1
        Me.optFemale.Text = "Female"
        Me.optFemale.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 161)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Date of birth:"
        '
        'txtDOB
        '
        Me.txtDOB.Location = New System.Drawing.Point(132, 158)
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.Size = New System.Drawing.Size(80, 20)
        Me.txtDOB.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 187)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "House:"
        '
        'cmbHouse
        '
        Me.cmbHouse.FormattingEnabled = True
        Me.cmbHouse.Location = New System.Drawing.Point(132, 184)
        Me.cmbHouse.Name = "cmbHouse"
        Me.cmbHouse.Size = New System.Drawing.Size(130, 20)
        Me.cmbHouse.TabIndex = 13
        '
        'cmdUpdateHouses
        '
        Me.cmdUpdateHouses.Location = New System.Drawing.Point(266, 183)
        Me.cmdUpdateHouses.Name = "cmdUpdateHouses"
        Me.cmdUpdateHouses.Size = New System.Drawing.Size(50, 23)
        Me.cmdUpdateHouses.TabIndex = 14
        Me.cmdUpdateHouses.Text = "Edit"
        Me.cmdUpdateHouses.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 213)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Address line 1:"
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(132, 210)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(180, 20)
        Me.txtAddress1.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 239)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Address line 2:"
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(132, 236)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(180, 20)
        Me.txtAddress2.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 265)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Address line 3:"
        '
        'txtAddress3
        '
        Me.txtAddress3.Location = New System.Drawing.Point(132, 262)
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.Size = New System.Drawing.Size(180, 20)
        Me.txtAddress3.TabIndex = 20
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 291)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Address line 4:"
        '
        'txtAddress4
        '
        Me.txtAddress4.Location = New System.Drawing.Point(132, 288)
        Me.txtAddress4.Name = "txtAddress4"
        Me.txtAddress4.Size = New System.Drawing.Size(180, 20)
        Me.txtAddress4.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 317)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 13)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Home phone:"
        '
        'txtHphone
        '
        Me.txtHphone.Location = New System.Drawing.Point(132, 314)
        Me.txtHphone.Name = "txtHphone"
        Me.txtHphone.Size = New System.Drawing.Size(180, 20)
        Me.txtHphone.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 343)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 13)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Cell phone:"
        '
        'txtCphone
        '
        Me.txtCphone.Location = New System.Drawing.Point(132, 340)
        Me.txtCphone.Name = "txtCphone"
        Me.txtCphone.Size = New System.Drawing.Size(180, 20)
        Me.txtCphone.TabIndex = 26
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 369)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 13)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "School email:"
        '
        'txtSchoolemail
        '
        Me.txtSchoolemail.Location = New System.Drawing.Point(132, 366)
        Me.txtSchoolemail.Name = "txtSchoolemail"
        Me.txtSchoolemail.Size = New System.Drawing.Size(130, 20)
        Me.txtSchoolemail.TabIndex = 28
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(266, 365)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(50, 23)
        Me.Button9.TabIndex = 29
        Me.Button9.Text = "Email"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 395)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 13)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "Home email:"
        '
        'txtHomeemail
        '
        Me.txtHomeemail.Location = New System.Drawing.Point(132, 392)
        Me.txtHomeemail.Name = "txtHomeemail"
        Me.txtHomeemail.Size = New System.Drawing.Size(130, 20)
        Me.txtHomeemail.TabIndex = 31
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(266, 391)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(50, 23)
        Me.Button8.TabIndex = 32
        Me.Button8.Text = "Email"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(330, 11)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 13)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "Position:"
        '
        'cmbPosition
        '
        Me.cmbPosition.FormattingEnabled = True
        Me.cmbPosition.Location = New System.Drawing.Point(454, 8)
        Me.cmbPosition.Name = "cmbPosition"
        Me.cmbPosition.Size = New System.Drawing.Size(130, 20)
        Me.cmbPosition.TabIndex = 34
        '
        'cmdUpdatePositions
        '
        Me.cmdUpdatePositions.Location = New System.Drawing.Point(588, 7)
        Me.cmdUpdatePositions.Name = "cmdUpdatePositions"
        Me.cmdUpdatePositions.Size = New System.Drawing.Size(50, 23)
        Me.cmdUpdatePositions.TabIndex = 35
        Me.cmdUpdatePositions.Text = "Edit"
        Me.cmdUpdatePositions.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(330, 37)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 13)
        Me.Label16.TabIndex = 36
        Me.Label16.Text = "Faculty:"
        '
        'cmbFaculty
        '
        Me.cmbFaculty.FormattingEnabled = True
        Me.cmbFaculty.Location = New System.Drawing.Point(454, 34)
        Me.cmbFaculty.Name = "cmbFaculty"
        Me.cmbFaculty.Size = New System.Drawing.Size(130, 20)
        Me.cmbFaculty.TabIndex = 37
        '
        'cmdUpdateFaculties
        '
        Me.cmdUpdateFaculties.Location = New System.Drawing.Point(588, 33)
        Me.cmdUpdateFaculties.Name = "cmdUpdateFaculties"
        Me.cmdUpdateFaculties.Size = New System.Drawing.Size(50, 23)
        Me.cmdUpdateFaculties.TabIndex = 38
        Me.cmdUpdateFaculties.Text = "Edit"
        Me.cmdUpdateFaculties.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(330, 63)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 13)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "Add a department:"
        '
        'cmbDepartments
        '
        Me.cmbDepartments.FormattingEnabled = True
        Me.cmbDepartments.Location = New System.Drawing.Point(454, 60)
        Me.cmbDepartments.Name = "cmbDepartments"
        Me.cmbDepartments.Size = New System.Drawing.Size(130, 20)
        Me.cmbDepartments.TabIndex = 40
        '
        'cmdUpdateDepartments
        '
        Me.cmdUpdateDepartments.Location = New System.Drawing.Point(588, 59)
        Me.cmdUpdateDepartments.Name = "cmdUpdateDepartments"
        Me.cmdUpdateDepartments.Size = New System.Drawing.Size(50, 23)
        Me.cmdUpdateDepartments.TabIndex = 41
        Me.cmdUpdateDepartments.Text = "Edit"
        Me.cmdUpdateDepartments.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(330, 89)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 13)
        Me.Label18.TabIndex = 42
        Me.Label18.Text = "Departments:"
        '
        'txtDepartments
        '
        Me.txtDepartments.Multiline = True
        Me.txtDepartments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDepartments.Location = New System.Drawing.Point(454, 86)
        Me.txtDepartments.Name = "txtDepartments"
        Me.txtDepartments.Size = New System.Drawing.Size(180, 46)
        Me.txtDepartments.TabIndex = 43
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(330, 141)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(120, 13)
        Me.Label19.TabIndex = 44
        Me.Label19.Text = "Licence number:"
        '
        'txtLicenseNo
        '
        Me.txtLicenseNo.Location = New System.Drawing.Point(454, 138)
        Me.txtLicenseNo.Name = "txtLicenseNo"
        Me.txtLicenseNo.Size = New System.Drawing.Size(100, 20)
        Me.txtLicenseNo.TabIndex = 45
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(330, 167)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(120, 13)
        Me.Label20.TabIndex = 46
        Me.Label20.Text = "Licence issue date:"
        '
        'txtLicenseissuedate
        '
        Me.txtLicenseissuedate.Location = New System.Drawing.Point(454, 164)
        Me.txtLicenseissuedate.Name = "txtLicenseissuedate"
        Me.txtLicenseissuedate.Size = New System.Drawing.Size(100, 20)
        Me.txtLicenseissuedate.TabIndex = 47
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(330, 193)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(120, 13)
        Me.Label21.TabIndex = 48
        Me.Label21.Text = "Licence expiry date:"
        '
        'txtLicenseexpirydate
        '
        Me.txtLicenseexpirydate.Location = New System.Drawing.Point(454, 190)
        Me.txtLicenseexpirydate.Name = "txtLicenseexpirydate"
        Me.txtLicenseexpirydate.Size = New System.Drawing.Size(100, 20)
        Me.txtLicenseexpirydate.TabIndex = 49
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(330, 219)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 13)
        Me.Label22.TabIndex = 50
        Me.Label22.Text = "Add a licence class:"
        '
        'cmbAreas
        '
        Me.cmbAreas.FormattingEnabled = True
        Me.cmbAreas.Location = New System.Drawing.Point(454, 216)
        Me.cmbAreas.Name = "cmbAreas"
        Me.cmbAreas.Size = New System.Drawing.Size(130, 20)
        Me.cmbAreas.TabIndex = 51
        '
        'cmdUpdateAreas
        '
        Me.cmdUpdateAreas.Location = New System.Drawing.Point(588, 215)
        Me.cmdUpdateAreas.Name = "cmdUpdateAreas"
        Me.cmdUpdateAreas.Size = New System.Drawing.Size(50, 23)
        Me.cmdUpdateAreas.TabIndex = 52
        Me.cmdUpdateAreas.Text = "Edit"
        Me.cmdUpdateAreas.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(330, 245)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 13)
        Me.Label23.TabIndex = 53
        Me.Label23.Text = "Licence classes:"
        '
        'txtLicenseareas
        '
        Me.txtLicenseareas.Multiline = True
        Me.txtLicenseareas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLicenseareas.Location = New System.Drawing.Point(454, 242)
        Me.txtLicenseareas.Name = "txtLicenseareas"
        Me.txtLicenseareas.Size = New System.Drawing.Size(180, 46)
        Me.txtLicenseareas.TabIndex = 54
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(330, 297)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 13)
        Me.Label24.TabIndex = 55
        Me.Label24.Text = "Swimming:"
        '
        'chkSwim50
        '
        Me.chkSwim50.AutoSize = True
        Me.chkSwim50.Location = New System.Drawing.Point(454, 294)
        Me.chkSwim50.Name = "chkSwim50"
        Me.chkSwim50.Size = New System.Drawing.Size(180, 17)
        Me.chkSwim50.TabIndex = 56
        Me.chkSwim50.Text = "Can swim 200 metres"
        Me.chkSwim50.UseVisualStyleBackColor = True
        '
        'chkSwimtread
        '
        Me.chkSwimtread.AutoSize = True
        Me.chkSwimtread.Location = New System.Drawing.Point(454, 316)
        Me.chkSwimtread.Name = "chkSwimtread"
        Me.chkSwimtread.Size = New System.Drawing.Size(180, 17)
        Me.chkSwimtread.TabIndex = 57
        Me.chkSwimtread.Text = "Can tread water"
        Me.chkSwimtread.UseVisualStyleBackColor = True
        '
        'chkSwimfloat
        '
        Me.chkSwimfloat.AutoSize = True
        Me.chkSwimfloat.Location = New System.Drawing.Point(454, 338)
        Me.chkSwimfloat.Name = "chkSwimfloat"
        Me.chkSwimfloat.Size = New System.Drawing.Size(180, 17)
        Me.chkSwimfloat.TabIndex = 58
        Me.chkSwimfloat.Text = "Can float"
        Me.chkSwimfloat.UseVisualStyleBackColor = True
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(650, 8)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(300, 13)
        Me.Label105.TabIndex = 59
        Me.Label105.Text = "Photo (click to choose, right-click to remove):"
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.Location = New System.Drawing.Point(650, 26)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(150, 180)
        Me.PictureBox3.TabIndex = 60
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(650, 217)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(130, 13)
        Me.Label25.TabIndex = 61
        Me.Label25.Text = "Vehicle 1 make:"
        '
        'txtVeh1Make
        '
        Me.txtVeh1Make.Location = New System.Drawing.Point(784, 214)
        Me.txtVeh1Make.Name = "txtVeh1Make"
        Me.txtVeh1Make.Size = New System.Drawing.Size(150, 20)
        Me.txtVeh1Make.TabIndex = 62
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(650, 243)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(130, 13)
        Me.Label26.TabIndex = 63
        Me.Label26.Text = "Vehicle 1 model:"
        '
        'txtVeh1Model
        '
        Me.txtVeh1Model.Location = New System.Drawing.Point(784, 240)
        Me.txtVeh1Model.Name = "txtVeh1Model"
        Me.txtVeh1Model.Size = New System.Drawing.Size(150, 20)
        Me.txtVeh1Model.TabIndex = 64
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(650, 269)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(130, 13)
        Me.Label27.TabIndex = 65
        Me.Label27.Text = "Vehicle 1 colour:"
        '
        'txtVeh1Colour
        '
        Me.txtVeh1Colour.Location = New System.Drawing.Point(784, 266)
        Me.txtVeh1Colour.Name = "txtVeh1Colour"
        Me.txtVeh1Colour.Size = New System.Drawing.Size(150, 20)
        Me.txtVeh1Colour.TabIndex = 66
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(650, 295)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(130, 13)
        Me.Label28.TabIndex = 67
        Me.Label28.Text = "Vehicle 1 registration:"
        '
        'txtVeh1Reg
        '
        Me.txtVeh1Reg.Location = New System.Drawing.Point(784, 292)
        Me.txtVeh1Reg.Name = "txtVeh1Reg"
        Me.txtVeh1Reg.Size = New System.Drawing.Size(150, 20)
        Me.txtVeh1Reg.TabIndex = 68
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(650, 321)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(130, 13)
        Me.Label29.TabIndex = 69
        Me.Label29.Text = "Vehicle 2 make:"
        '
        'txtVeh2Make
        '
        Me.txtVeh2Make.Location = New System.Drawing.Point(784, 318)
        Me.txtVeh2Make.Name = "txtVeh2Make"
        Me.txtVeh2Make.Size = New System.Drawing.Size(150, 20)
        Me.txtVeh2Make.TabIndex = 70
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(650, 347)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(130, 13)
        Me.Label106.TabIndex = 71
        Me.Label106.Text = "Vehicle 2 model:"
        '
        'txtVeh2Model
        '
        Me.txtVeh2Model.Location = New System.Drawing.Point(784, 344)
        Me.txtVeh2Model.Name = "txtVeh2Model"
        Me.txtVeh2Model.Size = New System.Drawing.Size(150, 20)
        Me.txtVeh2Model.TabIndex = 72
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(650, 373)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(130, 13)
        Me.Label107.TabIndex = 73
        Me.Label107.Text = "Vehicle 2 colour:"
        '
        'txtVeh2Colour
        '
        Me.txtVeh2Colour.Location = New System.Drawing.Point(784, 370)
        Me.txtVeh2Colour.Name = "txtVeh2Colour"
        Me.txtVeh2Colour.Size = New System.Drawing.Size(150, 20)
        Me.txtVeh2Colour.TabIndex = 74
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(650, 399)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(130, 13)
        Me.Label91.TabIndex = 75
        Me.Label91.Text = "Vehicle 2 registration:"
        '
        'txtVeh2Reg
        '
        Me.txtVeh2Reg.Location = New System.Drawing.Point(784, 396)
        Me.txtVeh2Reg.Name = "txtVeh2Reg"
        Me.txtVeh2Reg.Size = New System.Drawing.Size(150, 20)
        Me.txtVeh2Reg.TabIndex = 76
        '
        'chkVetted
        '
        Me.chkVetted.AutoSize = True
        Me.chkVetted.Location = New System.Drawing.Point(650, 422)
        Me.chkVetted.Name = "chkVetted"
        Me.chkVetted.Size = New System.Drawing.Size(200, 17)
        Me.chkVetted.TabIndex = 77
        Me.chkVetted.Text = "Police vetted"
        Me.chkVetted.UseVisualStyleBackColor = True
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(650, 447)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(130, 13)
        Me.Label92.TabIndex = 78
        Me.Label92.Text = "Vetting applied for:"
        '
        'txtApplication
        '
        Me.txtApplication.Location = New System.Drawing.Point(784, 444)
        Me.txtApplication.Name = "txtApplication"
        Me.txtApplication.Size = New System.Drawing.Size(100, 20)
        Me.txtApplication.TabIndex = 79
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(650, 473)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(130, 13)
        Me.Label93.TabIndex = 80
        Me.Label93.Text = "Vetting approved:"
        '
        'txtApproval
        '
        Me.txtApproval.Location = New System.Drawing.Point(784, 470)
        Me.txtApproval.Name = "txtApproval"
        Me.txtApproval.Size = New System.Drawing.Size(100, 20)
        Me.txtApproval.TabIndex = 81
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(650, 499)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(130, 13)
        Me.Label101.TabIndex = 82
        Me.Label101.Text = "Vetting expires:"
        '
        'txtExpiry
        '
        Me.txtExpiry.Location = New System.Drawing.Point(784, 496)
        Me.txtExpiry.Name = "txtExpiry"
        Me.txtExpiry.Size = New System.Drawing.Size(100, 20)
        Me.txtExpiry.TabIndex = 83
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(8, 8)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(400, 13)
        Me.Label121.TabIndex = 0
        Me.Label121.Text = "Events for this person (click one to see its details):"
        '
        'grdEvents
        '
        Me.grdEvents.Location = New System.Drawing.Point(8, 26)
        Me.grdEvents.Name = "grdEvents"
        Me.grdEvents.Size = New System.Drawing.Size(480, 420)
        Me.grdEvents.TabIndex = 1
        '
        'cmdAddEvent
        '
        Me.cmdAddEvent.Location = New System.Drawing.Point(8, 452)
        Me.cmdAddEvent.Name = "cmdAddEvent"
        Me.cmdAddEvent.Size = New System.Drawing.Size(150, 24)
        Me.cmdAddEvent.TabIndex = 2
        Me.cmdAddEvent.Text = "Add events..."
        Me.cmdAddEvent.UseVisualStyleBackColor = True
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(500, 26)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(110, 13)
        Me.Label113.TabIndex = 3
        Me.Label113.Text = "Event:"
        '
        'lblEventtitle
        '
        Me.lblEventtitle.Location = New System.Drawing.Point(614, 26)
        Me.lblEventtitle.Name = "lblEventtitle"
        Me.lblEventtitle.Size = New System.Drawing.Size(260, 26)
        Me.lblEventtitle.TabIndex = 4
        Me.lblEventtitle.Text = ""
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(500, 56)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(110, 13)
        Me.Label117.TabIndex = 5
        Me.Label117.Text = "Dates:"
        '
        'lblEventdates
        '
        Me.lblEventdates.Location = New System.Drawing.Point(614, 56)
        Me.lblEventdates.Name = "lblEventdates"
        Me.lblEventdates.Size = New System.Drawing.Size(260, 26)
        Me.lblEventdates.TabIndex = 6
        Me.lblEventdates.Text = ""
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(500, 86)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(110, 13)
        Me.Label119.TabIndex = 7
        Me.Label119.Text = "Teacher in charge:"
        '
        'lblEventTIC
        '
        Me.lblEventTIC.Location = New System.Drawing.Point(614, 86)
        Me.lblEventTIC.Name = "lblEventTIC"
        Me.lblEventTIC.Size = New System.Drawing.Size(260, 26)
        Me.lblEventTIC.TabIndex = 8
        Me.lblEventTIC.Text = ""
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(500, 116)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(110, 13)
        Me.Label120.TabIndex = 9
        Me.Label120.Text = "Location:"
        '
        'lblEventlocation
        '
        Me.lblEventlocation.Location = New System.Drawing.Point(614, 116)
        Me.lblEventlocation.Name = "lblEventlocation"
        Me.lblEventlocation.Size = New System.Drawing.Size(260, 26)
        Me.lblEventlocation.TabIndex = 10
        Me.lblEventlocation.Text = ""
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(8, 8)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(200, 13)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Emergency contact 1"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(8, 33)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 13)
        Me.Label30.TabIndex = 1
        Me.Label30.Text = "Name:"
        '
        'txtEM1Name
        '
        Me.txtEM1Name.Location = New System.Drawing.Point(132, 30)
        Me.txtEM1Name.Name = "txtEM1Name"
        Me.txtEM1Name.Size = New System.Drawing.Size(180, 20)
        Me.txtEM1Name.TabIndex = 2
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(8, 59)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(120, 13)
        Me.Label31.TabIndex = 3
        Me.Label31.Text = "Address:"
        '
        'txtEM1Address
        '
        Me.txtEM1Address.Multiline = True
        Me.txtEM1Address.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEM1Address.Location = New System.Drawing.Point(132, 56)
        Me.txtEM1Address.Name = "txtEM1Address"
        Me.txtEM1Address.Size = New System.Drawing.Size(180, 46)
        Me.txtEM1Address.TabIndex = 4
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(8, 111)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 13)
        Me.Label32.TabIndex = 5
        Me.Label32.Text = "Relationship:"
        '
        'cmbEM1Relationship
        '
        Me.cmbEM1Relationship.FormattingEnabled = True
        Me.cmbEM1Relationship.Location = New System.Drawing.Point(132, 108)
        Me.cmbEM1Relationship.Name = "cmbEM1Relationship"
        Me.cmbEM1Relationship.Size = New System.Drawing.Size(130, 20)
        Me.cmbEM1Relationship.TabIndex = 6
        '
        'cmdUpdaterelationships1
        '
        Me.cmdUpdaterelationships1.Location = New System.Drawing.Point(266, 107)
        Me.cmdUpdaterelationships1.Name = "cmdUpdaterelationships1"
        Me.cmdUpdaterelationships1.Size = New System.Drawing.Size(50, 23)
        Me.cmdUpdaterelationships1.TabIndex = 7
        Me.cmdUpdaterelationships1.Text = "Edit"
        Me.cmdUpdaterelationships1.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(8, 137)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(120, 13)
        Me.Label33.TabIndex = 8
        Me.Label33.Text = "Day phone:"
        '
        'txtEM1Dphone
        '
        Me.txtEM1Dphone.Location = New System.Drawing.Point(132, 134)
        Me.txtEM1Dphone.Name = "txtEM1Dphone"
        Me.txtEM1Dphone.Size = New System.Drawing.Size(180, 20)
        Me.txtEM1Dphone.TabIndex = 9
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(8, 163)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(120, 13)
        Me.Label34.TabIndex = 10
        Me.Label34.Text = "Evening phone:"
        '
        'txtEM1Ephone
        '
        Me.txtEM1Ephone.Location = New System.Drawing.Point(132, 160)
        Me.txtEM1Ephone.Name = "txtEM1Ephone"
        Me.txtEM1Ephone.Size = New System.Drawing.Size(180, 20)
        Me.txtEM1Ephone.TabIndex = 11
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(8, 189)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(120, 13)
        Me.Label35.TabIndex = 12
        Me.Label35.Text = "Cell phone:"
        '
        'txtEM1Cphone
        '
        Me.txtEM1Cphone.Location = New System.Drawing.Point(132, 186)
        Me.txtEM1Cphone.Name = "txtEM1Cphone"
        Me.txtEM1Cphone.Size = New System.Drawing.Size(180, 20)
        Me.txtEM1Cphone.TabIndex = 13
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(360, 8)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(200, 13)
        Me.Label47.TabIndex = 14
        Me.Label47.Text = "Emergency contact 2"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(360, 33)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(120, 13)
        Me.Label37.TabIndex = 15
        Me.Label37.Text = "Name:"
        '
        'txtEM2Name
        '
        Me.txtEM2Name.Location = New System.Drawing.Point(484, 30)
        Me.txtEM2Name.Name = "txtEM2Name"
        Me.txtEM2Name.Size = New System.Drawing.Size(180, 20)
        Me.txtEM2Name.TabIndex = 16
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(360, 59)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(120, 13)
        Me.Label38.TabIndex = 17
        Me.Label38.Text = "Address:"
        '
        'txtEM2Address
        '
        Me.txtEM2Address.Multiline = True
        Me.txtEM2Address.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEM2Address.Location = New System.Drawing.Point(484, 56)
        Me.txtEM2Address.Name = "txtEM2Address"
        Me.txtEM2Address.Size = New System.Drawing.Size(180, 46)
        Me.txtEM2Address.TabIndex = 18
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(360, 111)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(120, 13)
        Me.Label39.TabIndex = 19
        Me.Label39.Text = "Relationship:"
        '
        'cmbEM2Relationship
        '
        Me.cmbEM2Relationship.FormattingEnabled = True
        Me.cmbEM2Relationship.Location = New System.Drawing.Point(484, 108)
        Me.cmbEM2Relationship.Name = "cmbEM2Relationship"
        Me.cmbEM2Relationship.Size = New System.Drawing.Size(130, 20)
        Me.cmbEM2Relationship.TabIndex = 20
        '
        'cmdUpdaterelationships2
        '
        Me.cmdUpdaterelationships2.Location = New System.Drawing.Point(618, 107)
        Me.cmdUpdaterelationships2.Name = "cmdUpdaterelationships2"
        Me.cmdUpdaterelationships2.Size = New System.Drawing.Size(50, 23)
        Me.cmdUpdaterelationships2.TabIndex = 21
        Me.cmdUpdaterelationships2.Text = "Edit"
        Me.cmdUpdaterelationships2.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(360, 137)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(120, 13)
        Me.Label44.TabIndex = 22
        Me.Label44.Text = "Day phone:"
        '
        'txtEM2Dphone
        '
        Me.txtEM2Dphone.Location = New System.Drawing.Point(484, 134)
        Me.txtEM2Dphone.Name = "txtEM2Dphone"
        Me.txtEM2Dphone.Size = New System.Drawing.Size(180, 20)
        Me.txtEM2Dphone.TabIndex = 23
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(360, 163)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(120, 13)
        Me.Label45.TabIndex = 24
        Me.Label45.Text = "Evening phone:"
        '
        'txtEM2Ephone
        '
        Me.txtEM2Ephone.Location = New System.Drawing.Point(484, 160)
        Me.txtEM2Ephone.Name = "txtEM2Ephone"
        Me.txtEM2Ephone.Size = New System.Drawing.Size(180, 20)
        Me.txtEM2Ephone.TabIndex = 25
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(360, 189)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(120, 13)
        Me.Label46.TabIndex = 26
        Me.Label46.Text = "Cell phone:"
        '
        'txtEM2Cphone
        '
        Me.txtEM2Cphone.Location = New System.Drawing.Point(484, 186)
        Me.txtEM2Cphone.Name = "txtEM2Cphone"
        Me.txtEM2Cphone.Size = New System.Drawing.Size(180, 20)
        Me.txtEM2Cphone.TabIndex = 27
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(8, 11)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(120, 13)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Doctor:"
        '
        'cmbDoctors
        '
        Me.cmbDoctors.FormattingEnabled = True
        Me.cmbDoctors.Location = New System.Drawing.Point(132, 8)
        Me.cmbDoctors.Name = "cmbDoctors"
        Me.cmbDoctors.Size = New System.Drawing.Size(130, 20)
        Me.cmbDoctors.TabIndex = 1
        '
        'cmdUpdatedoctors
        '
        Me.cmdUpdatedoctors.Location = New System.Drawing.Point(266, 7)
        Me.cmdUpdatedoctors.Name = "cmdUpdatedoctors"
        Me.cmdUpdatedoctors.Size = New System.Drawing.Size(50, 23)
        Me.cmdUpdatedoctors.TabIndex = 2
        Me.cmdUpdatedoctors.Text = "Edit"
        Me.cmdUpdatedoctors.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(8, 37)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(120, 13)
        Me.Label41.TabIndex = 3
        Me.Label41.Text = "Doctor details:"
        '
        'lblDoctor
        '
        Me.lblDoctor.Location = New System.Drawing.Point(132, 34)
        Me.lblDoctor.Name = "lblDoctor"
        Me.lblDoctor.Size = New System.Drawing.Size(180, 34)
        Me.lblDoctor.TabIndex = 4
        Me.lblDoctor.Text = ""
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(8, 77)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(140, 13)
        Me.Label42.TabIndex = 5
        Me.Label42.Text = "Community services card:"
        '
        'txtComCard
        '
        Me.txtComCard.Location = New System.Drawing.Point(152, 74)
        Me.txtComCard.Name = "txtComCard"
        Me.txtComCard.Size = New System.Drawing.Size(120, 20)
        Me.txtComCard.TabIndex = 6
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(8, 103)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(140, 13)
        Me.Label48.TabIndex = 7
        Me.Label48.Text = "Medic Alert:"
        '
        'txtMedicalert
        '
        Me.txtMedicalert.Location = New System.Drawing.Point(152, 100)
        Me.txtMedicalert.Name = "txtMedicalert"
        Me.txtMedicalert.Size = New System.Drawing.Size(120, 20)
        Me.txtMedicalert.TabIndex = 8
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(8, 129)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(140, 13)
        Me.Label49.TabIndex = 9
        Me.Label49.Text = "Tetanus date:"
        '
        'txtTetdate
        '
        Me.txtTetdate.Location = New System.Drawing.Point(152, 126)
        Me.txtTetdate.Name = "txtTetdate"
        Me.txtTetdate.Size = New System.Drawing.Size(120, 20)
        Me.txtTetdate.TabIndex = 10
        '
        'chkPanadol
        '
        Me.chkPanadol.AutoSize = True
        Me.chkPanadol.Location = New System.Drawing.Point(8, 152)
        Me.chkPanadol.Name = "chkPanadol"
        Me.chkPanadol.Size = New System.Drawing.Size(260, 17)
        Me.chkPanadol.TabIndex = 11
        Me.chkPanadol.Text = "Panadol may be given"
        Me.chkPanadol.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(8, 181)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(120, 13)
        Me.Label43.TabIndex = 12
        Me.Label43.Text = "Medications approved:"
        '
        'txtMedications
        '
        Me.txtMedications.Multiline = True
        Me.txtMedications.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMedications.Location = New System.Drawing.Point(132, 178)
        Me.txtMedications.Name = "txtMedications"
        Me.txtMedications.Size = New System.Drawing.Size(180, 46)
        Me.txtMedications.TabIndex = 13
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(8, 233)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(120, 13)
        Me.Label50.TabIndex = 14
        Me.Label50.Text = "Major injuries:"
        '
        'txtInjuries
        '
        Me.txtInjuries.Multiline = True
        Me.txtInjuries.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInjuries.Location = New System.Drawing.Point(132, 230)
        Me.txtInjuries.Name = "txtInjuries"
        Me.txtInjuries.Size = New System.Drawing.Size(180, 46)
        Me.txtInjuries.TabIndex = 15
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(8, 285)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(120, 13)
        Me.Label51.TabIndex = 16
        Me.Label51.Text = "Diet requirements:"
        '
        'txtDiet
        '
        Me.txtDiet.Multiline = True
        Me.txtDiet.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDiet.Location = New System.Drawing.Point(132, 282)
        Me.txtDiet.Name = "txtDiet"
        Me.txtDiet.Size = New System.Drawing.Size(180, 46)
        Me.txtDiet.TabIndex = 17
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(8, 337)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(120, 13)
        Me.Label56.TabIndex = 18
        Me.Label56.Text = "Medical notes:"
        '
        'txtGeneral
        '
        Me.txtGeneral.Multiline = True
        Me.txtGeneral.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtGeneral.Location = New System.Drawing.Point(132, 334)
        Me.txtGeneral.Name = "txtGeneral"
        Me.txtGeneral.Size = New System.Drawing.Size(180, 46)
        Me.txtGeneral.TabIndex = 19
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(330, 11)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(200, 13)
        Me.Label57.TabIndex = 20
        Me.Label57.Text = "Medical conditions:"
        '
        'cmdUpdateConditions
        '
        Me.cmdUpdateConditions.Location = New System.Drawing.Point(750, 7)
        Me.cmdUpdateConditions.Name = "cmdUpdateConditions"
        Me.cmdUpdateConditions.Size = New System.Drawing.Size(80, 23)
        Me.cmdUpdateConditions.TabIndex = 21
        Me.cmdUpdateConditions.Text = "Edit list"
        Me.cmdUpdateConditions.UseVisualStyleBackColor = True
        '
        'grdmedical
        '
        Me.grdmedical.Location = New System.Drawing.Point(330, 34)
        Me.grdmedical.Name = "grdmedical"
        Me.grdmedical.Size = New System.Drawing.Size(500, 220)
        Me.grdmedical.TabIndex = 22
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(330, 264)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(200, 13)
        Me.Label58.TabIndex = 23
        Me.Label58.Text = "Allergies:"
        '
        'grdAllergies
        '
        Me.grdAllergies.Location = New System.Drawing.Point(330, 282)
        Me.grdAllergies.Name = "grdAllergies"
        Me.grdAllergies.Size = New System.Drawing.Size(500, 180)
        Me.grdAllergies.TabIndex = 24
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(8, 11)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(400, 13)
        Me.Label52.TabIndex = 0
        Me.Label52.Text = "Skills (tick those held; right-click a row to remove it):"
        '
        'cmdUpdateskills
        '
        Me.cmdUpdateskills.Location = New System.Drawing.Point(420, 7)
        Me.cmdUpdateskills.Name = "cmdUpdateskills"
        Me.cmdUpdateskills.Size = New System.Drawing.Size(80, 23)
        Me.cmdUpdateskills.TabIndex = 1
        Me.cmdUpdateskills.Text = "Edit list"
        Me.cmdUpdateskills.UseVisualStyleBackColor = True
        '
        'grdSkills
        '
        Me.grdSkills.Location = New System.Drawing.Point(8, 34)
        Me.grdSkills.Name = "grdSkills"
        Me.grdSkills.Size = New System.Drawing.Size(640, 420)
        Me.grdSkills.TabIndex = 2
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(8, 460)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(640, 13)
        Me.Label53.TabIndex = 3
        Me.Label53.Text = "Expiry dates and notes are typed straight into the grid."
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(8, 11)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(120, 13)
        Me.Label54.TabIndex = 0
        Me.Label54.Text = "Add a qualification:"
        '
        'cmbQuals
        '
        Me.cmbQuals.FormattingEnabled = True
        Me.cmbQuals.Location = New System.Drawing.Point(132, 8)
        Me.cmbQuals.Name = "cmbQuals"
        Me.cmbQuals.Size = New System.Drawing.Size(200, 20)
        Me.cmbQuals.TabIndex = 1
        '
        'cmdUpdateQuals
        '
        Me.cmdUpdateQuals.Location = New System.Drawing.Point(340, 7)
        Me.cmdUpdateQuals.Name = "cmdUpdateQuals"
        Me.cmdUpdateQuals.Size = New System.Drawing.Size(80, 23)
        Me.cmdUpdateQuals.TabIndex = 2
        Me.cmdUpdateQuals.Text = "Edit list"
        Me.cmdUpdateQuals.UseVisualStyleBackColor = True
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(8, 36)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(640, 13)
        Me.Label59.TabIndex = 3
        Me.Label59.Text = "Qualifications (right-click a row to remove it):"
        '
        'grdQuals
        '
        Me.grdQuals.Location = New System.Drawing.Point(8, 54)
        Me.grdQuals.Name = "grdQuals"
        Me.grdQuals.Size = New System.Drawing.Size(700, 420)
        Me.grdQuals.TabIndex = 4
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkFACurrent)
        Me.GroupBox2.Controls.Add(Me.Label94)
        Me.GroupBox2.Controls.Add(Me.cmbFAType)
        Me.GroupBox2.Controls.Add(Me.cmdUpdateFirstAid)
        Me.GroupBox2.Controls.Add(Me.Label95)
        Me.GroupBox2.Controls.Add(Me.txtFAValidDate)
        Me.GroupBox2.Controls.Add(Me.Label96)
        Me.GroupBox2.Controls.Add(Me.txtFALapsedDate)
        Me.GroupBox2.Controls.Add(Me.Label97)
        Me.GroupBox2.Controls.Add(Me.txtFAComment)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(420, 150)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.Text = "First aid"
        '
        'chkFACurrent
        '
        Me.chkFACurrent.AutoSize = True
        Me.chkFACurrent.Location = New System.Drawing.Point(10, 18)
        Me.chkFACurrent.Name = "chkFACurrent"
        Me.chkFACurrent.Size = New System.Drawing.Size(200, 17)
        Me.chkFACurrent.TabIndex = 0
        Me.chkFACurrent.Text = "First aid certificate current"
        Me.chkFACurrent.UseVisualStyleBackColor = True
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(10, 43)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(90, 13)
        Me.Label94.TabIndex = 1
        Me.Label94.Text = "Type:"
        '
        'cmbFAType
        '
        Me.cmbFAType.FormattingEnabled = True
        Me.cmbFAType.Location = New System.Drawing.Point(104, 40)
        Me.cmbFAType.Name = "cmbFAType"
        Me.cmbFAType.Size = New System.Drawing.Size(160, 20)
        Me.cmbFAType.TabIndex = 2
        '
        'cmdUpdateFirstAid
        '
        Me.cmdUpdateFirstAid.Location = New System.Drawing.Point(290, 39)
        Me.cmdUpdateFirstAid.Name = "cmdUpdateFirstAid"
        Me.cmdUpdateFirstAid.Size = New System.Drawing.Size(50, 23)
        Me.cmdUpdateFirstAid.TabIndex = 3
        Me.cmdUpdateFirstAid.Text = "Edit"
        Me.cmdUpdateFirstAid.UseVisualStyleBackColor = True
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(10, 69)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(90, 13)
        Me.Label95.TabIndex = 4
        Me.Label95.Text = "Valid from:"
        '
        'txtFAValidDate
        '
        Me.txtFAValidDate.Location = New System.Drawing.Point(104, 66)
        Me.txtFAValidDate.Name = "txtFAValidDate"
        Me.txtFAValidDate.Size = New System.Drawing.Size(100, 20)
        Me.txtFAValidDate.TabIndex = 5
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(10, 95)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(90, 13)
        Me.Label96.TabIndex = 6
        Me.Label96.Text = "Lapses on:"
        '
        'txtFALapsedDate
        '
        Me.txtFALapsedDate.Location = New System.Drawing.Point(104, 92)
        Me.txtFALapsedDate.Name = "txtFALapsedDate"
        Me.txtFALapsedDate.Size = New System.Drawing.Size(100, 20)
        Me.txtFALapsedDate.TabIndex = 7
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(10, 121)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(90, 13)
        Me.Label97.TabIndex = 8
        Me.Label97.Text = "Comment:"
        '
        'txtFAComment
        '
        Me.txtFAComment.Location = New System.Drawing.Point(104, 118)
        Me.txtFAComment.Name = "txtFAComment"
        Me.txtFAComment.Size = New System.Drawing.Size(300, 20)
        Me.txtFAComment.TabIndex = 9
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkTRCurrent)
        Me.GroupBox3.Controls.Add(Me.Label98)
        Me.GroupBox3.Controls.Add(Me.txtTRComment)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 166)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(420, 70)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.Text = "Training"
        '
        'chkTRCurrent
        '
        Me.chkTRCurrent.AutoSize = True
        Me.chkTRCurrent.Location = New System.Drawing.Point(10, 18)
        Me.chkTRCurrent.Name = "chkTRCurrent"
        Me.chkTRCurrent.Size = New System.Drawing.Size(200, 17)
        Me.chkTRCurrent.TabIndex = 0
        Me.chkTRCurrent.Text = "Training current"
        Me.chkTRCurrent.UseVisualStyleBackColor = True
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(10, 43)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(90, 13)
        Me.Label98.TabIndex = 1
        Me.Label98.Text = "Comment:"
        '
        'txtTRComment
        '
        Me.txtTRComment.Location = New System.Drawing.Point(104, 40)
        Me.txtTRComment.Name = "txtTRComment"
        Me.txtTRComment.Size = New System.Drawing.Size(300, 20)
        Me.txtTRComment.TabIndex = 2
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkLSCurrent)
        Me.GroupBox4.Controls.Add(Me.Label99)
        Me.GroupBox4.Controls.Add(Me.cmbLSType)
        Me.GroupBox4.Controls.Add(Me.cmdUpdateLifeSaving)
        Me.GroupBox4.Controls.Add(Me.Label100)
        Me.GroupBox4.Controls.Add(Me.txtLSValidDate)
        Me.GroupBox4.Controls.Add(Me.Label102)
        Me.GroupBox4.Controls.Add(Me.txtLSLapsedDate)
        Me.GroupBox4.Controls.Add(Me.Label103)
        Me.GroupBox4.Controls.Add(Me.txtLSComment)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 244)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(420, 150)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.Text = "Life saving"
        '
        'chkLSCurrent
        '
        Me.chkLSCurrent.AutoSize = True
        Me.chkLSCurrent.Location = New System.Drawing.Point(10, 18)
        Me.chkLSCurrent.Name = "chkLSCurrent"
        Me.chkLSCurrent.Size = New System.Drawing.Size(200, 17)
        Me.chkLSCurrent.TabIndex = 0
        Me.chkLSCurrent.Text = "Life saving award current"
        Me.chkLSCurrent.UseVisualStyleBackColor = True
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(10, 43)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(90, 13)
        Me.Label99.TabIndex = 1
        Me.Label99.Text = "Award:"
        '
        'cmbLSType
        '
        Me.cmbLSType.FormattingEnabled = True
        Me.cmbLSType.Location = New System.Drawing.Point(104, 40)
        Me.cmbLSType.Name = "cmbLSType"
        Me.cmbLSType.Size = New System.Drawing.Size(160, 20)
        Me.cmbLSType.TabIndex = 2
        '
        'cmdUpdateLifeSaving
        '
        Me.cmdUpdateLifeSaving.Location = New System.Drawing.Point(290, 39)
        Me.cmdUpdateLifeSaving.Name = "cmdUpdateLifeSaving"
        Me.cmdUpdateLifeSaving.Size = New System.Drawing.Size(50, 23)
        Me.cmdUpdateLifeSaving.TabIndex = 3
        Me.cmdUpdateLifeSaving.Text = "Edit"
        Me.cmdUpdateLifeSaving.UseVisualStyleBackColor = True
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(10, 69)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(90, 13)
        Me.Label100.TabIndex = 4
        Me.Label100.Text = "Valid from:"
        '
        'txtLSValidDate
        '
        Me.txtLSValidDate.Location = New System.Drawing.Point(104, 66)
        Me.txtLSValidDate.Name = "txtLSValidDate"
        Me.txtLSValidDate.Size = New System.Drawing.Size(100, 20)
        Me.txtLSValidDate.TabIndex = 5
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(10, 95)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(90, 13)
        Me.Label102.TabIndex = 6
        Me.Label102.Text = "Lapses on:"
        '
        'txtLSLapsedDate
        '
        Me.txtLSLapsedDate.Location = New System.Drawing.Point(104, 92)
        Me.txtLSLapsedDate.Name = "txtLSLapsedDate"
        Me.txtLSLapsedDate.Size = New System.Drawing.Size(100, 20)
        Me.txtLSLapsedDate.TabIndex = 7
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(10, 121)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(90, 13)
        Me.Label103.TabIndex = 8
        Me.Label103.Text = "Comment:"
        '
        'txtLSComment
        '
        Me.txtLSComment.Location = New System.Drawing.Point(104, 118)
        Me.txtLSComment.Name = "txtLSComment"
        Me.txtLSComment.Size = New System.Drawing.Size(300, 20)
        Me.txtLSComment.TabIndex = 9
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(440, 8)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(100, 17)
        Me.CheckBox1.TabIndex = 3
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(440, 30)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(100, 17)
        Me.CheckBox2.TabIndex = 4
        Me.CheckBox2.Text = "CheckBox2"
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.Visible = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(440, 52)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(100, 17)
        Me.CheckBox3.TabIndex = 5
        Me.CheckBox3.Text = "CheckBox3"
        Me.CheckBox3.UseVisualStyleBackColor = True
        Me.CheckBox3.Visible = False
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(8, 11)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(120, 13)
        Me.Label60.TabIndex = 0
        Me.Label60.Text = "Organisation name:"
        '
        'txtOrgName
        '
        Me.txtOrgName.Location = New System.Drawing.Point(132, 8)
        Me.txtOrgName.Name = "txtOrgName"
        Me.txtOrgName.Size = New System.Drawing.Size(180, 20)
        Me.txtOrgName.TabIndex = 1
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(8, 37)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(120, 13)
        Me.Label61.TabIndex = 2
        Me.Label61.Text = "Category:"
        '
        'cmbOrgCategory
        '
        Me.cmbOrgCategory.FormattingEnabled = True
        Me.cmbOrgCategory.Location = New System.Drawing.Point(132, 34)
        Me.cmbOrgCategory.Name = "cmbOrgCategory"
        Me.cmbOrgCategory.Size = New System.Drawing.Size(130, 20)
        Me.cmbOrgCategory.TabIndex = 3
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(8, 63)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(120, 13)
        Me.Label62.TabIndex = 4
        Me.Label62.Text = "Contact person:"
        '
        'txtOrgContact
        '
        Me.txtOrgContact.Location = New System.Drawing.Point(132, 60)
        Me.txtOrgContact.Name = "txtOrgContact"
        Me.txtOrgContact.Size = New System.Drawing.Size(180, 20)
        Me.txtOrgContact.TabIndex = 5
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(8, 89)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(120, 13)
        Me.Label63.TabIndex = 6
        Me.Label63.Text = "Address line 1:"
        '
        'txtOrgAdd1
        '
        Me.txtOrgAdd1.Location = New System.Drawing.Point(132, 86)
        Me.txtOrgAdd1.Name = "txtOrgAdd1"
        Me.txtOrgAdd1.Size = New System.Drawing.Size(180, 20)
        Me.txtOrgAdd1.TabIndex = 7
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(8, 115)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(120, 13)
        Me.Label64.TabIndex = 8
        Me.Label64.Text = "Address line 2:"
        '
        'txtOrgAdd2
        '
        Me.txtOrgAdd2.Location = New System.Drawing.Point(132, 112)
        Me.txtOrgAdd2.Name = "txtOrgAdd2"
        Me.txtOrgAdd2.Size = New System.Drawing.Size(180, 20)
        Me.txtOrgAdd2.TabIndex = 9
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(8, 141)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(120, 13)
        Me.Label65.TabIndex = 10
        Me.Label65.Text = "Address line 3:"
        '
        'txtOrgAdd3
        '
        Me.txtOrgAdd3.Location = New System.Drawing.Point(132, 138)
        Me.txtOrgAdd3.Name = "txtOrgAdd3"
        Me.txtOrgAdd3.Size = New System.Drawing.Size(180, 20)
        Me.txtOrgAdd3.TabIndex = 11
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(8, 167)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(120, 13)
        Me.Label66.TabIndex = 12
        Me.Label66.Text = "Address line 4:"
        '
        'txtOrgAdd4
        '
        Me.txtOrgAdd4.Location = New System.Drawing.Point(132, 164)
        Me.txtOrgAdd4.Name = "txtOrgAdd4"
        Me.txtOrgAdd4.Size = New System.Drawing.Size(180, 20)
        Me.txtOrgAdd4.TabIndex = 13
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(340, 11)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(120, 13)
        Me.Label67.TabIndex = 14
        Me.Label67.Text = "Business phone:"
        '
        'txtOrgBusphone
        '
        Me.txtOrgBusphone.Location = New System.Drawing.Point(464, 8)
        Me.txtOrgBusphone.Name = "txtOrgBusphone"
        Me.txtOrgBusphone.Size = New System.Drawing.Size(180, 20)
        Me.txtOrgBusphone.TabIndex = 15
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(340, 37)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(120, 13)
        Me.Label68.TabIndex = 16
        Me.Label68.Text = "Cell phone:"
        '
        'txtOrgCellphone
        '
        Me.txtOrgCellphone.Location = New System.Drawing.Point(464, 34)
        Me.txtOrgCellphone.Name = "txtOrgCellphone"
        Me.txtOrgCellphone.Size = New System.Drawing.Size(180, 20)
        Me.txtOrgCellphone.TabIndex = 17
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(340, 63)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(120, 13)
        Me.Label69.TabIndex = 18
        Me.Label69.Text = "Fax:"
        '
        'txtOrgFax
        '
        Me.txtOrgFax.Location = New System.Drawing.Point(464, 60)
        Me.txtOrgFax.Name = "txtOrgFax"
        Me.txtOrgFax.Size = New System.Drawing.Size(180, 20)
        Me.txtOrgFax.TabIndex = 19
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(340, 89)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(120, 13)
        Me.Label70.TabIndex = 20
        Me.Label70.Text = "Email:"
        '
        'txtOrgEmail
        '
        Me.txtOrgEmail.Location = New System.Drawing.Point(464, 86)
        Me.txtOrgEmail.Name = "txtOrgEmail"
        Me.txtOrgEmail.Size = New System.Drawing.Size(180, 20)
        Me.txtOrgEmail.TabIndex = 21
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(340, 115)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(120, 13)
        Me.Label71.TabIndex = 22
        Me.Label71.Text = "Time:"
        '
        'txtTime
        '
        Me.txtTime.Location = New System.Drawing.Point(464, 112)
        Me.txtTime.Name = "txtTime"
        Me.txtTime.Size = New System.Drawing.Size(180, 20)
        Me.txtTime.TabIndex = 23
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(660, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(130, 24)
        Me.Button2.TabIndex = 24
        Me.Button2.Text = "Clear form"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(660, 36)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(130, 24)
        Me.Button3.TabIndex = 25
        Me.Button3.Text = "Staff details"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(8, 194)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(120, 24)
        Me.Button4.TabIndex = 26
        Me.Button4.Text = "References"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(132, 194)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(120, 24)
        Me.Button5.TabIndex = 27
        Me.Button5.Text = "Staff standards"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(256, 194)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(120, 24)
        Me.Button6.TabIndex = 28
        Me.Button6.Text = "Qualifications"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(380, 194)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(120, 24)
        Me.Button7.TabIndex = 29
        Me.Button7.Text = "Safety"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage10)
        Me.TabControl2.Controls.Add(Me.TabPage11)
        Me.TabControl2.Controls.Add(Me.TabPage12)
        Me.TabControl2.Location = New System.Drawing.Point(8, 224)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(780, 300)
        Me.TabControl2.TabIndex = 30
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel2)
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(772, 274)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "References"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Panel6)
        Me.Panel2.Controls.Add(Me.Label80)
        Me.Panel2.Controls.Add(Me.txtRecommended)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(772, 274)
        Me.Panel2.TabIndex = 0
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Panel3)
        Me.TabPage10.AutoScroll = True
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(772, 274)
        Me.TabPage10.TabIndex = 1
        Me.TabPage10.Text = "Staff standards"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.chkCrit1)
        Me.Panel3.Controls.Add(Me.Label81)
        Me.Panel3.Controls.Add(Me.txtCrit1)
        Me.Panel3.Controls.Add(Me.chkCrit2)
        Me.Panel3.Controls.Add(Me.Label82)
        Me.Panel3.Controls.Add(Me.txtCrit2)
        Me.Panel3.Controls.Add(Me.chkCrit3)
        Me.Panel3.Controls.Add(Me.chkCrit4)
        Me.Panel3.Controls.Add(Me.Label83)
        Me.Panel3.Controls.Add(Me.txtCrit4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(772, 274)
        Me.Panel3.TabIndex = 0
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Panel7)
        Me.TabPage11.AutoScroll = True
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(772, 274)
        Me.TabPage11.TabIndex = 2
        Me.TabPage11.Text = "Qualifications"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label84)
        Me.Panel7.Controls.Add(Me.chkQuals1)
        Me.Panel7.Controls.Add(Me.chkQuals2)
        Me.Panel7.Controls.Add(Me.chkQuals3)
        Me.Panel7.Controls.Add(Me.chkFirstAid)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(772, 274)
        Me.Panel7.TabIndex = 0
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Panel8)
        Me.TabPage12.AutoScroll = True
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(772, 274)
        Me.TabPage12.TabIndex = 3
        Me.TabPage12.Text = "Safety"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Label85)
        Me.Panel8.Controls.Add(Me.chkSafety1)
        Me.Panel8.Controls.Add(Me.chkSafety2)
        Me.Panel8.Controls.Add(Me.chkSafety3)
        Me.Panel8.Controls.Add(Me.chkSafety4)
        Me.Panel8.Controls.Add(Me.chkSafety5)
        Me.Panel8.Controls.Add(Me.Label86)
        Me.Panel8.Controls.Add(Me.txtTransport)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(772, 274)
        Me.Panel8.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label72)
        Me.Panel4.Controls.Add(Me.Label73)
        Me.Panel4.Controls.Add(Me.txtRef1Name)
        Me.Panel4.Controls.Add(Me.Label74)
        Me.Panel4.Controls.Add(Me.txtRef1Address)
        Me.Panel4.Controls.Add(Me.Label75)
        Me.Panel4.Controls.Add(Me.txtRef1Phone)
        Me.Panel4.Location = New System.Drawing.Point(8, 8)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(360, 150)
        Me.Panel4.TabIndex = 0
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(0, 0)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(200, 13)
        Me.Label72.TabIndex = 0
        Me.Label72.Text = "Referee 1"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(0, 23)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(80, 13)
        Me.Label73.TabIndex = 1
        Me.Label73.Text = "Name:"
        '
        'txtRef1Name
        '
        Me.txtRef1Name.Location = New System.Drawing.Point(84, 20)
        Me.txtRef1Name.Name = "txtRef1Name"
        Me.txtRef1Name.Size = New System.Drawing.Size(200, 20)
        Me.txtRef1Name.TabIndex = 2
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(0, 49)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(80, 13)
        Me.Label74.TabIndex = 3
        Me.Label74.Text = "Address:"
        '
        'txtRef1Address
        '
        Me.txtRef1Address.Multiline = True
        Me.txtRef1Address.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRef1Address.Location = New System.Drawing.Point(84, 46)
        Me.txtRef1Address.Name = "txtRef1Address"
        Me.txtRef1Address.Size = New System.Drawing.Size(200, 46)
        Me.txtRef1Address.TabIndex = 4
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(0, 101)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(80, 13)
        Me.Label75.TabIndex = 5
        Me.Label75.Text = "Phone:"
        '
        'txtRef1Phone
        '
        Me.txtRef1Phone.Location = New System.Drawing.Point(84, 98)
        Me.txtRef1Phone.Name = "txtRef1Phone"
        Me.txtRef1Phone.Size = New System.Drawing.Size(200, 20)
        Me.txtRef1Phone.TabIndex = 6
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label76)
        Me.Panel6.Controls.Add(Me.Label77)
        Me.Panel6.Controls.Add(Me.txtRef2Name)
        Me.Panel6.Controls.Add(Me.Label78)
        Me.Panel6.Controls.Add(Me.txtRef2Address)
        Me.Panel6.Controls.Add(Me.Label79)
        Me.Panel6.Controls.Add(Me.txtRef2Phone)
        Me.Panel6.Location = New System.Drawing.Point(378, 8)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(360, 150)
        Me.Panel6.TabIndex = 1
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(0, 0)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(200, 13)
        Me.Label76.TabIndex = 0
        Me.Label76.Text = "Referee 2"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(0, 23)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(80, 13)
        Me.Label77.TabIndex = 1
        Me.Label77.Text = "Name:"
        '
        'txtRef2Name
        '
        Me.txtRef2Name.Location = New System.Drawing.Point(84, 20)
        Me.txtRef2Name.Name = "txtRef2Name"
        Me.txtRef2Name.Size = New System.Drawing.Size(200, 20)
        Me.txtRef2Name.TabIndex = 2
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(0, 49)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(80, 13)
        Me.Label78.TabIndex = 3
        Me.Label78.Text = "Address:"
        '
        'txtRef2Address
        '
        Me.txtRef2Address.Multiline = True
        Me.txtRef2Address.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRef2Address.Location = New System.Drawing.Point(84, 46)
        Me.txtRef2Address.Name = "txtRef2Address"
        Me.txtRef2Address.Size = New System.Drawing.Size(200, 46)
        Me.txtRef2Address.TabIndex = 4
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(0, 101)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(80, 13)
        Me.Label79.TabIndex = 5
        Me.Label79.Text = "Phone:"
        '
        'txtRef2Phone
        '
        Me.txtRef2Phone.Location = New System.Drawing.Point(84, 98)
        Me.txtRef2Phone.Name = "txtRef2Phone"
        Me.txtRef2Phone.Size = New System.Drawing.Size(200, 20)
        Me.txtRef2Phone.TabIndex = 6
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(8, 169)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(110, 13)
        Me.Label80.TabIndex = 2
        Me.Label80.Text = "Recommended by:"
        '
        'txtRecommended
        '
        Me.txtRecommended.Multiline = True
        Me.txtRecommended.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRecommended.Location = New System.Drawing.Point(122, 166)
        Me.txtRecommended.Name = "txtRecommended"
        Me.txtRecommended.Size = New System.Drawing.Size(400, 46)
        Me.txtRecommended.TabIndex = 3
        '
        'chkCrit1
        '
        Me.chkCrit1.AutoSize = True
        Me.chkCrit1.Location = New System.Drawing.Point(8, 8)
        Me.chkCrit1.Name = "chkCrit1"
        Me.chkCrit1.Size = New System.Drawing.Size(560, 17)
        Me.chkCrit1.TabIndex = 0
        Me.chkCrit1.Text = "1. Do you have selection standards for your staff?"
        Me.chkCrit1.UseVisualStyleBackColor = True
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(28, 33)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(60, 13)
        Me.Label81.TabIndex = 1
        Me.Label81.Text = "Details:"
        '
        'txtCrit1
        '
        Me.txtCrit1.Location = New System.Drawing.Point(92, 30)
        Me.txtCrit1.Name = "txtCrit1"
        Me.txtCrit1.Size = New System.Drawing.Size(480, 20)
        Me.txtCrit1.TabIndex = 2
        '
        'chkCrit2
        '
        Me.chkCrit2.AutoSize = True
        Me.chkCrit2.Location = New System.Drawing.Point(8, 60)
        Me.chkCrit2.Name = "chkCrit2"
        Me.chkCrit2.Size = New System.Drawing.Size(560, 17)
        Me.chkCrit2.TabIndex = 3
        Me.chkCrit2.Text = "2. Do you have training standards for your staff?"
        Me.chkCrit2.UseVisualStyleBackColor = True
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(28, 85)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(60, 13)
        Me.Label82.TabIndex = 4
        Me.Label82.Text = "Details:"
        '
        'txtCrit2
        '
        Me.txtCrit2.Location = New System.Drawing.Point(92, 82)
        Me.txtCrit2.Name = "txtCrit2"
        Me.txtCrit2.Size = New System.Drawing.Size(480, 20)
        Me.txtCrit2.TabIndex = 5
        '
        'chkCrit3
        '
        Me.chkCrit3.AutoSize = True
        Me.chkCrit3.Location = New System.Drawing.Point(8, 112)
        Me.chkCrit3.Name = "chkCrit3"
        Me.chkCrit3.Size = New System.Drawing.Size(560, 17)
        Me.chkCrit3.TabIndex = 6
        Me.chkCrit3.Text = "3. Do these standards comply with nationally accepted best practice standards?"
        Me.chkCrit3.UseVisualStyleBackColor = True
        '
        'chkCrit4
        '
        Me.chkCrit4.AutoSize = True
        Me.chkCrit4.Location = New System.Drawing.Point(8, 134)
        Me.chkCrit4.Name = "chkCrit4"
        Me.chkCrit4.Size = New System.Drawing.Size(560, 17)
        Me.chkCrit4.TabIndex = 7
        Me.chkCrit4.Text = "4. Does your organisation regularly monitor compliance with these standards?"
        Me.chkCrit4.UseVisualStyleBackColor = True
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(28, 159)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(60, 13)
        Me.Label83.TabIndex = 8
        Me.Label83.Text = "Details:"
        '
        'txtCrit4
        '
        Me.txtCrit4.Location = New System.Drawing.Point(92, 156)
        Me.txtCrit4.Name = "txtCrit4"
        Me.txtCrit4.Size = New System.Drawing.Size(480, 20)
        Me.txtCrit4.TabIndex = 9
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(8, 8)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(400, 13)
        Me.Label84.TabIndex = 0
        Me.Label84.Text = "Staff qualifications:"
        '
        'chkQuals1
        '
        Me.chkQuals1.AutoSize = True
        Me.chkQuals1.Location = New System.Drawing.Point(8, 28)
        Me.chkQuals1.Name = "chkQuals1"
        Me.chkQuals1.Size = New System.Drawing.Size(400, 17)
        Me.chkQuals1.TabIndex = 1
        Me.chkQuals1.Text = "Qualification 1 held"
        Me.chkQuals1.UseVisualStyleBackColor = True
        '
        'chkQuals2
        '
        Me.chkQuals2.AutoSize = True
        Me.chkQuals2.Location = New System.Drawing.Point(8, 50)
        Me.chkQuals2.Name = "chkQuals2"
        Me.chkQuals2.Size = New System.Drawing.Size(400, 17)
        Me.chkQuals2.TabIndex = 2
        Me.chkQuals2.Text = "Qualification 2 held"
        Me.chkQuals2.UseVisualStyleBackColor = True
        '
        'chkQuals3
        '
        Me.chkQuals3.AutoSize = True
        Me.chkQuals3.Location = New System.Drawing.Point(8, 72)
        Me.chkQuals3.Name = "chkQuals3"
        Me.chkQuals3.Size = New System.Drawing.Size(400, 17)
        Me.chkQuals3.TabIndex = 3
        Me.chkQuals3.Text = "Qualification 3 held"
        Me.chkQuals3.UseVisualStyleBackColor = True
        '
        'chkFirstAid
        '
        Me.chkFirstAid.AutoSize = True
        Me.chkFirstAid.Location = New System.Drawing.Point(8, 94)
        Me.chkFirstAid.Name = "chkFirstAid"
        Me.chkFirstAid.Size = New System.Drawing.Size(400, 17)
        Me.chkFirstAid.TabIndex = 4
        Me.chkFirstAid.Text = "First aid certificates held"
        Me.chkFirstAid.UseVisualStyleBackColor = True
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(8, 8)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(400, 13)
        Me.Label85.TabIndex = 0
        Me.Label85.Text = "Safety procedures:"
        '
        'chkSafety1
        '
        Me.chkSafety1.Location = New System.Drawing.Point(8, 28)
        Me.chkSafety1.Name = "chkSafety1"
        Me.chkSafety1.Size = New System.Drawing.Size(740, 30)
        Me.chkSafety1.TabIndex = 1
        Me.chkSafety1.Text = "1. Are records kept of incidents (fatality, near miss, injury, illness, property damage, behavioural problems)?"
        Me.chkSafety1.UseVisualStyleBackColor = True
        '
        'chkSafety2
        '
        Me.chkSafety2.Location = New System.Drawing.Point(8, 60)
        Me.chkSafety2.Name = "chkSafety2"
        Me.chkSafety2.Size = New System.Drawing.Size(740, 30)
        Me.chkSafety2.TabIndex = 2
        Me.chkSafety2.Text = "2. Are logs kept of equipment use?"
        Me.chkSafety2.UseVisualStyleBackColor = True
        '
        'chkSafety3
        '
        Me.chkSafety3.Location = New System.Drawing.Point(8, 92)
        Me.chkSafety3.Name = "chkSafety3"
        Me.chkSafety3.Size = New System.Drawing.Size(740, 30)
        Me.chkSafety3.TabIndex = 3
        Me.chkSafety3.Text = "3. Is there a safety/risk management plan (eg RAMS or SAP) and standard operating procedures (SOPS) for each activity?"
        Me.chkSafety3.UseVisualStyleBackColor = True
        '
        'chkSafety4
        '
        Me.chkSafety4.Location = New System.Drawing.Point(8, 124)
        Me.chkSafety4.Name = "chkSafety4"
        Me.chkSafety4.Size = New System.Drawing.Size(740, 30)
        Me.chkSafety4.TabIndex = 4
        Me.chkSafety4.Text = "4. Safety/risk management plans and SOPS (including emergency procedures) for all activities this school will be involved in are attached."
        Me.chkSafety4.UseVisualStyleBackColor = True
        '
        'chkSafety5
        '
        Me.chkSafety5.Location = New System.Drawing.Point(8, 156)
        Me.chkSafety5.Name = "chkSafety5"
        Me.chkSafety5.Size = New System.Drawing.Size(740, 30)
        Me.chkSafety5.TabIndex = 5
        Me.chkSafety5.Text = "5. Can you confirm that personnel allocated for this event meet accepted best practice standards for all activities they will lead?"
        Me.chkSafety5.UseVisualStyleBackColor = True
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(8, 195)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(80, 13)
        Me.Label86.TabIndex = 6
        Me.Label86.Text = "Transport:"
        '
        'txtTransport
        '
        Me.txtTransport.Location = New System.Drawing.Point(92, 192)
        Me.txtTransport.Name = "txtTransport"
        Me.txtTransport.Size = New System.Drawing.Size(400, 20)
        Me.txtTransport.TabIndex = 7
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(8, 8)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(500, 13)
        Me.Label124.TabIndex = 0
        Me.Label124.Text = "Events attended in every year (click one to see its details):"
        '
        'grdAll
        '
        Me.grdAll.Location = New System.Drawing.Point(8, 26)
        Me.grdAll.Name = "grdAll"
        Me.grdAll.Size = New System.Drawing.Size(480, 420)
        Me.grdAll.TabIndex = 1
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Label112)
        Me.Panel10.Controls.Add(Me.Label111)
        Me.Panel10.Controls.Add(Me.Label114)
        Me.Panel10.Controls.Add(Me.Label110)
        Me.Panel10.Controls.Add(Me.Label115)
        Me.Panel10.Controls.Add(Me.Label109)
        Me.Panel10.Controls.Add(Me.Label116)
        Me.Panel10.Controls.Add(Me.Label108)
        Me.Panel10.Location = New System.Drawing.Point(500, 26)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(380, 140)
        Me.Panel10.TabIndex = 2
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(0, 0)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(110, 13)
        Me.Label112.TabIndex = 0
        Me.Label112.Text = "Event:"
        '
        'Label111
        '
        Me.Label111.Location = New System.Drawing.Point(114, 0)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(260, 26)
        Me.Label111.TabIndex = 1
        Me.Label111.Text = ""
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(0, 30)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(110, 13)
        Me.Label114.TabIndex = 2
        Me.Label114.Text = "Dates:"
        '
        'Label110
        '
        Me.Label110.Location = New System.Drawing.Point(114, 30)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(260, 26)
        Me.Label110.TabIndex = 3
        Me.Label110.Text = ""
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(0, 60)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(110, 13)
        Me.Label115.TabIndex = 4
        Me.Label115.Text = "Teacher in charge:"
        '
        'Label109
        '
        Me.Label109.Location = New System.Drawing.Point(114, 60)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(260, 26)
        Me.Label109.TabIndex = 5
        Me.Label109.Text = ""
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(0, 90)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(110, 13)
        Me.Label116.TabIndex = 6
        Me.Label116.Text = "Location:"
        '
        'Label108
        '
        Me.Label108.Location = New System.Drawing.Point(114, 90)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(260, 26)
        Me.Label108.TabIndex = 7
        Me.Label108.Text = ""
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(440, 80)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(10, 13)
        Me.Label90.TabIndex = 6
        Me.Label90.Text = ""
        Me.Label90.Visible = False
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(440, 96)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(10, 13)
        Me.Label89.TabIndex = 7
        Me.Label89.Text = ""
        Me.Label89.Visible = False
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(440, 112)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(10, 13)
        Me.Label88.TabIndex = 8
        Me.Label88.Text = ""
        Me.Label88.Visible = False
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(440, 128)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(10, 13)
        Me.Label87.TabIndex = 9
        Me.Label87.Text = ""
        Me.Label87.Visible = False
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(440, 144)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(10, 13)
        Me.Label104.TabIndex = 10
        Me.Label104.Text = ""
        Me.Label104.Visible = False
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(440, 160)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(10, 13)
        Me.Label118.TabIndex = 11
        Me.Label118.Text = ""
        Me.Label118.Visible = False
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(440, 176)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(10, 13)
        Me.Label122.TabIndex = 12
        Me.Label122.Text = ""
        Me.Label122.Visible = False
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(440, 192)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(10, 13)
        Me.Label123.TabIndex = 13
        Me.Label123.Text = ""
        Me.Label123.Visible = False
        '
        'ofd1
        '
        Me.ofd1.Filter = "Pictures|*.jpg;*.jpeg;*.bmp;*.gif;*.png|All files|*.*"
        '
        'frmOEStaff
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1180, 760)
        Me.Controls.Add(Me.SplitContainer2)
        Me.Name = "frmOEStaff"
        Me.Text = "Staff"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class

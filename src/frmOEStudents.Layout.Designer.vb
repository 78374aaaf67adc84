Partial Public Class frmOEStudents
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmdImport = New System.Windows.Forms.Button
        Me.Label65 = New System.Windows.Forms.Label
        Me.lstUpdate = New System.Windows.Forms.ListBox
        Me.vsfStudents = New FlexCell.Grid
        Me.cmdSearch = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.cmdPending = New System.Windows.Forms.Button
        Me.cmdBasic = New System.Windows.Forms.Button
        Me.cmdSensitive = New System.Windows.Forms.Button
        Me.cmdNotes = New System.Windows.Forms.Button
        Me.cmdAllyears = New System.Windows.Forms.Button
        Me.cmdCaregivers = New System.Windows.Forms.Button
        Me.cmdMedical = New System.Windows.Forms.Button
        Me.cmdYear14 = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.cmdAddEvent14 = New System.Windows.Forms.Button
        Me.lblEventlocation14 = New System.Windows.Forms.Label
        Me.lblEventTIC14 = New System.Windows.Forms.Label
        Me.lblEventdates14 = New System.Windows.Forms.Label
        Me.lblEventtitle14 = New System.Windows.Forms.Label
        Me.txtEventCost14 = New System.Windows.Forms.TextBox
        Me.chkEventPaid14 = New System.Windows.Forms.CheckBox
        Me.chkEventConsent14 = New System.Windows.Forms.CheckBox
        Me.txtEventComment14 = New System.Windows.Forms.TextBox
        Me.txtEventTetanus14 = New System.Windows.Forms.TextBox
        Me.txtEventTeacheraide14 = New System.Windows.Forms.TextBox
        Me.Label144 = New System.Windows.Forms.Label
        Me.Label145 = New System.Windows.Forms.Label
        Me.Label146 = New System.Windows.Forms.Label
        Me.Label147 = New System.Windows.Forms.Label
        Me.Label148 = New System.Windows.Forms.Label
        Me.Label149 = New System.Windows.Forms.Label
        Me.Label150 = New System.Windows.Forms.Label
        Me.Label151 = New System.Windows.Forms.Label
        Me.Label152 = New System.Windows.Forms.Label
        Me.Label153 = New System.Windows.Forms.Label
        Me.grdEvents = New FlexCell.Grid
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.txtEComment = New System.Windows.Forms.TextBox
        Me.lblECost = New System.Windows.Forms.Label
        Me.lblELoc = New System.Windows.Forms.Label
        Me.lblETAide = New System.Windows.Forms.Label
        Me.lblETIC = New System.Windows.Forms.Label
        Me.lblEDates = New System.Windows.Forms.Label
        Me.lblETitle = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.grdAll = New FlexCell.Grid
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.cmdCopy2 = New System.Windows.Forms.Button
        Me.cmdCopy1 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCGComments = New System.Windows.Forms.TextBox
        Me.txtMailto = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label69 = New System.Windows.Forms.Label
        Me.txtCG2Email = New System.Windows.Forms.TextBox
        Me.txtCG2Cphone = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtCG2Wphone = New System.Windows.Forms.TextBox
        Me.txtCG2Hphone = New System.Windows.Forms.TextBox
        Me.txtCG2Add4 = New System.Windows.Forms.TextBox
        Me.txtCG2Add3 = New System.Windows.Forms.TextBox
        Me.txtCG2Add2 = New System.Windows.Forms.TextBox
        Me.txtCG2Add1 = New System.Windows.Forms.TextBox
        Me.txtCG2Name = New System.Windows.Forms.TextBox
        Me.txtCG1Email = New System.Windows.Forms.TextBox
        Me.txtCG1Cphone = New System.Windows.Forms.TextBox
        Me.txtCG1Wphone = New System.Windows.Forms.TextBox
        Me.txtCG1Hphone = New System.Windows.Forms.TextBox
        Me.txtCG1Add4 = New System.Windows.Forms.TextBox
        Me.txtCG1Add3 = New System.Windows.Forms.TextBox
        Me.txtCG1Add2 = New System.Windows.Forms.TextBox
        Me.txtCG1Add1 = New System.Windows.Forms.TextBox
        Me.txtCG1Name = New System.Windows.Forms.TextBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.cmdAltermeds = New System.Windows.Forms.Button
        Me.grdmedical = New FlexCell.Grid
        Me.txtTetdate = New System.Windows.Forms.TextBox
        Me.txtMedAlert = New System.Windows.Forms.TextBox
        Me.cmdUpdatedentists = New System.Windows.Forms.Button
        Me.cmdUpdatedoctors = New System.Windows.Forms.Button
        Me.cmbDentists = New System.Windows.Forms.ComboBox
        Me.cmbDoctors = New System.Windows.Forms.ComboBox
        Me.txtComCard = New System.Windows.Forms.MaskedTextBox
        Me.lblDentist = New System.Windows.Forms.Label
        Me.lblDoctor = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtMedical = New System.Windows.Forms.TextBox
        Me.TabPage13 = New System.Windows.Forms.TabPage
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.txtGeneralNotes = New System.Windows.Forms.TextBox
        Me.TabPage14 = New System.Windows.Forms.TabPage
        Me.Panel19 = New System.Windows.Forms.Panel
        Me.cmdViewothers = New System.Windows.Forms.Button
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.txtSensitive = New System.Windows.Forms.TextBox
        Me.TabPage15 = New System.Windows.Forms.TabPage
        Me.Panel20 = New System.Windows.Forms.Panel
        Me.Label23 = New System.Windows.Forms.Label
        Me.cmdEmail = New System.Windows.Forms.Button
        Me.cmbEthnicity = New System.Windows.Forms.ComboBox
        Me.cmbGender = New System.Windows.Forms.ComboBox
        Me.lblSMSNumber = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.txtCellphone = New System.Windows.Forms.TextBox
        Me.txtHomephone = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtPostcode = New System.Windows.Forms.TextBox
        Me.txtAddress4 = New System.Windows.Forms.TextBox
        Me.txtAddress3 = New System.Windows.Forms.TextBox
        Me.txtAddress2 = New System.Windows.Forms.TextBox
        Me.txtAddress1 = New System.Windows.Forms.TextBox
        Me.txtDOB = New System.Windows.Forms.TextBox
        Me.txtClass = New System.Windows.Forms.TextBox
        Me.txtYear = New System.Windows.Forms.TextBox
        Me.txtNSID = New System.Windows.Forms.TextBox
        Me.txtPreferredname = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtFirstnames = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtFamilyname = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkTread = New System.Windows.Forms.CheckBox
        Me.chkdeep = New System.Windows.Forms.CheckBox
        Me.chkConfident = New System.Windows.Forms.CheckBox
        Me.chkSwim50 = New System.Windows.Forms.CheckBox
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdBack = New System.Windows.Forms.Button
        Me.cmdExport4CV = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.cmdMUSACUpdate = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.lblTop = New System.Windows.Forms.Label
        Me.cmdDeletevent = New System.Windows.Forms.Button
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.grdStrengths = New FlexCell.Grid
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.lblStrengths = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblRoles = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.grdRoles = New FlexCell.Grid
        Me.chkHelper = New System.Windows.Forms.CheckBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtNegatives = New System.Windows.Forms.TextBox
        Me.grdWithin = New FlexCell.Grid
        Me.grdWithout = New FlexCell.Grid
        Me.txtTcomment = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.grdIndividual = New FlexCell.Grid
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblGoals = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label30 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Label29 = New System.Windows.Forms.Label
        Me.cmdReset = New System.Windows.Forms.Button
        Me.TabControl3 = New System.Windows.Forms.TabControl
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.labDoc = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtHCPTo = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtHCPFrom = New System.Windows.Forms.TextBox
        Me.txtHCPKeyworker = New System.Windows.Forms.TextBox
        Me.txtHCPSpecialist = New System.Windows.Forms.TextBox
        Me.txtHCPHospital = New System.Windows.Forms.TextBox
        Me.txtHCPKeystaff = New System.Windows.Forms.TextBox
        Me.txtHCPSymptoms = New System.Windows.Forms.TextBox
        Me.txtHCPDailycare = New System.Windows.Forms.TextBox
        Me.txtHCPTimetable = New System.Windows.Forms.TextBox
        Me.txtHCPEmergency = New System.Windows.Forms.TextBox
        Me.txtHCPFollowup = New System.Windows.Forms.TextBox
        Me.txtHCPAction = New System.Windows.Forms.TextBox
        Me.txtHCPContact = New System.Windows.Forms.TextBox
        Me.txtHCPCritical = New System.Windows.Forms.TextBox
        Me.txtHCPExclude = New System.Windows.Forms.TextBox
        Me.txtHCPCondition = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.txtHCPCopies = New System.Windows.Forms.TextBox
        Me.cmdUpdateRelat2 = New System.Windows.Forms.Button
        Me.cmdUpdateRelat1 = New System.Windows.Forms.Button
        Me.cmbRelat2 = New System.Windows.Forms.ComboBox
        Me.cmbRelat1 = New System.Windows.Forms.ComboBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.cmbTeacher = New System.Windows.Forms.ComboBox
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.cmdAlterAllergies = New System.Windows.Forms.Button
        Me.grdAllergies = New FlexCell.Grid
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.chkMedchanges = New System.Windows.Forms.CheckBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.chkPublicity = New System.Windows.Forms.CheckBox
        Me.chkMedcosts = New System.Windows.Forms.CheckBox
        Me.chkEmergency = New System.Windows.Forms.CheckBox
        Me.chkPanadol = New System.Windows.Forms.CheckBox
        Me.chkSendhome = New System.Windows.Forms.CheckBox
        Me.cmdApprovals = New System.Windows.Forms.Button
        Me.txtSafety = New System.Windows.Forms.TextBox
        Me.txtMedsapproved = New System.Windows.Forms.TextBox
        Me.txtDiet = New System.Windows.Forms.TextBox
        Me.chkSafety = New System.Windows.Forms.CheckBox
        Me.chkSea = New System.Windows.Forms.CheckBox
        Me.chkSurvive = New System.Windows.Forms.CheckBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.txtCG2Medical = New System.Windows.Forms.TextBox
        Me.txtCG1Medical = New System.Windows.Forms.TextBox
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.cmdActionplan = New System.Windows.Forms.Button
        Me.picFootprint = New System.Windows.Forms.PictureBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.picSignature = New System.Windows.Forms.PictureBox
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.PicPhotograph = New System.Windows.Forms.PictureBox
        Me.Label105 = New System.Windows.Forms.Label
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog
        Me.Label52 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.txtSpecEd = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdBasic)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdCaregivers)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdMedical)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdNotes)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdSensitive)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdYear14)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdAllyears)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdActionplan)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdSearch)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdPending)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdImport)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PictureBox2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel5)
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Size = New System.Drawing.Size(1200, 720)
        Me.SplitContainer1.TabIndex = 0
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.SplitterDistance = 150
        '
        'cmdBasic
        '
        Me.cmdBasic.Location = New System.Drawing.Point(8, 8)
        Me.cmdBasic.Name = "cmdBasic"
        Me.cmdBasic.Size = New System.Drawing.Size(134, 30)
        Me.cmdBasic.TabIndex = 0
        Me.cmdBasic.Text = "Basic details"
        Me.cmdBasic.UseVisualStyleBackColor = True
        '
        'cmdCaregivers
        '
        Me.cmdCaregivers.Location = New System.Drawing.Point(8, 42)
        Me.cmdCaregivers.Name = "cmdCaregivers"
        Me.cmdCaregivers.Size = New System.Drawing.Size(134, 30)
        Me.cmdCaregivers.TabIndex = 1
        Me.cmdCaregivers.Text = "Caregivers"
        Me.cmdCaregivers.UseVisualStyleBackColor = True
        '
        'cmdMedical
        '
        Me.cmdMedical.Location = New System.Drawing.Point(8, 76)
        Me.cmdMedical.Name = "cmdMedical"
        Me.cmdMedical.Size = New System.Drawing.Size(134, 30)
        Me.cmdMedical.TabIndex = 2
        Me.cmdMedical.Text = "Medical"
        Me.cmdMedical.UseVisualStyleBackColor = True
        '
        'cmdNotes
        '
        Me.cmdNotes.Location = New System.Drawing.Point(8, 110)
        Me.cmdNotes.Name = "cmdNotes"
        Me.cmdNotes.Size = New System.Drawing.Size(134, 30)
        Me.cmdNotes.TabIndex = 3
        Me.cmdNotes.Text = "General notes"
        Me.cmdNotes.UseVisualStyleBackColor = True
        '
        'cmdSensitive
        '
        Me.cmdSensitive.Location = New System.Drawing.Point(8, 144)
        Me.cmdSensitive.Name = "cmdSensitive"
        Me.cmdSensitive.Size = New System.Drawing.Size(134, 30)
        Me.cmdSensitive.TabIndex = 4
        Me.cmdSensitive.Text = "Sensitive notes"
        Me.cmdSensitive.UseVisualStyleBackColor = True
        Me.cmdSensitive.Enabled = False
        '
        'cmdYear14
        '
        Me.cmdYear14.Location = New System.Drawing.Point(8, 178)
        Me.cmdYear14.Name = "cmdYear14"
        Me.cmdYear14.Size = New System.Drawing.Size(134, 30)
        Me.cmdYear14.TabIndex = 5
        Me.cmdYear14.Text = "Events this year"
        Me.cmdYear14.UseVisualStyleBackColor = True
        '
        'cmdAllyears
        '
        Me.cmdAllyears.Location = New System.Drawing.Point(8, 212)
        Me.cmdAllyears.Name = "cmdAllyears"
        Me.cmdAllyears.Size = New System.Drawing.Size(134, 30)
        Me.cmdAllyears.TabIndex = 6
        Me.cmdAllyears.Text = "Events all years"
        Me.cmdAllyears.UseVisualStyleBackColor = True
        '
        'cmdActionplan
        '
        Me.cmdActionplan.Location = New System.Drawing.Point(8, 246)
        Me.cmdActionplan.Name = "cmdActionplan"
        Me.cmdActionplan.Size = New System.Drawing.Size(134, 30)
        Me.cmdActionplan.TabIndex = 7
        Me.cmdActionplan.Text = "Action plan / goals"
        Me.cmdActionplan.UseVisualStyleBackColor = True
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(8, 296)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(134, 30)
        Me.cmdSearch.TabIndex = 8
        Me.cmdSearch.Text = "Search"
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'cmdPending
        '
        Me.cmdPending.Location = New System.Drawing.Point(8, 330)
        Me.cmdPending.Name = "cmdPending"
        Me.cmdPending.Size = New System.Drawing.Size(134, 30)
        Me.cmdPending.TabIndex = 9
        Me.cmdPending.Text = "Pending"
        Me.cmdPending.UseVisualStyleBackColor = True
        '
        'cmdImport
        '
        Me.cmdImport.Location = New System.Drawing.Point(8, 364)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(134, 30)
        Me.cmdImport.TabIndex = 10
        Me.cmdImport.Text = "Import from MUSAC"
        Me.cmdImport.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(8, 408)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(134, 60)
        Me.PictureBox2.TabIndex = 11
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage15)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage13)
        Me.TabControl1.Controls.Add(Me.TabPage14)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.Panel20)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.TabIndex = 0
        Me.TabPage15.Text = "Basic details"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.Label1)
        Me.Panel20.Controls.Add(Me.txtFamilyname)
        Me.Panel20.Controls.Add(Me.Label3)
        Me.Panel20.Controls.Add(Me.txtFirstnames)
        Me.Panel20.Controls.Add(Me.Label4)
        Me.Panel20.Controls.Add(Me.txtPreferredname)
        Me.Panel20.Controls.Add(Me.Label8)
        Me.Panel20.Controls.Add(Me.lblSMSNumber)
        Me.Panel20.Controls.Add(Me.Label9)
        Me.Panel20.Controls.Add(Me.txtNSID)
        Me.Panel20.Controls.Add(Me.Label10)
        Me.Panel20.Controls.Add(Me.txtYear)
        Me.Panel20.Controls.Add(Me.Label11)
        Me.Panel20.Controls.Add(Me.txtClass)
        Me.Panel20.Controls.Add(Me.Label62)
        Me.Panel20.Controls.Add(Me.cmbTeacher)
        Me.Panel20.Controls.Add(Me.Label12)
        Me.Panel20.Controls.Add(Me.cmbGender)
        Me.Panel20.Controls.Add(Me.Label13)
        Me.Panel20.Controls.Add(Me.txtDOB)
        Me.Panel20.Controls.Add(Me.Label14)
        Me.Panel20.Controls.Add(Me.cmbEthnicity)
        Me.Panel20.Controls.Add(Me.Label15)
        Me.Panel20.Controls.Add(Me.txtAddress1)
        Me.Panel20.Controls.Add(Me.txtAddress2)
        Me.Panel20.Controls.Add(Me.txtAddress3)
        Me.Panel20.Controls.Add(Me.txtAddress4)
        Me.Panel20.Controls.Add(Me.Label16)
        Me.Panel20.Controls.Add(Me.txtPostcode)
        Me.Panel20.Controls.Add(Me.Label17)
        Me.Panel20.Controls.Add(Me.txtHomephone)
        Me.Panel20.Controls.Add(Me.Label18)
        Me.Panel20.Controls.Add(Me.txtCellphone)
        Me.Panel20.Controls.Add(Me.Label23)
        Me.Panel20.Controls.Add(Me.txtEmail)
        Me.Panel20.Controls.Add(Me.cmdEmail)
        Me.Panel20.Controls.Add(Me.Label64)
        Me.Panel20.Controls.Add(Me.txtSpecEd)
        Me.Panel20.Controls.Add(Me.chkSwim50)
        Me.Panel20.Controls.Add(Me.chkConfident)
        Me.Panel20.Controls.Add(Me.chkdeep)
        Me.Panel20.Controls.Add(Me.chkTread)
        Me.Panel20.Controls.Add(Me.chkSurvive)
        Me.Panel20.Controls.Add(Me.chkSea)
        Me.Panel20.Controls.Add(Me.chkSafety)
        Me.Panel20.Controls.Add(Me.cmdBack)
        Me.Panel20.Controls.Add(Me.cmdNext)
        Me.Panel20.Controls.Add(Me.cmdAdd)
        Me.Panel20.Controls.Add(Me.cmdDelete)
        Me.Panel20.Controls.Add(Me.cmdExport4CV)
        Me.Panel20.Controls.Add(Me.cmdMUSACUpdate)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.TabIndex = 0
        Me.Panel20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel20.AutoScroll = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Family name"
        '
        'txtFamilyname
        '
        Me.txtFamilyname.Location = New System.Drawing.Point(130, 10)
        Me.txtFamilyname.Name = "txtFamilyname"
        Me.txtFamilyname.Size = New System.Drawing.Size(220, 20)
        Me.txtFamilyname.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "First names"
        '
        'txtFirstnames
        '
        Me.txtFirstnames.Location = New System.Drawing.Point(130, 36)
        Me.txtFirstnames.Name = "txtFirstnames"
        Me.txtFirstnames.Size = New System.Drawing.Size(220, 20)
        Me.txtFirstnames.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(116, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Preferred name"
        '
        'txtPreferredname
        '
        Me.txtPreferredname.Location = New System.Drawing.Point(130, 62)
        Me.txtPreferredname.Name = "txtPreferredname"
        Me.txtPreferredname.Size = New System.Drawing.Size(220, 20)
        Me.txtPreferredname.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 91)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(116, 16)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "SMS number"
        '
        'lblSMSNumber
        '
        Me.lblSMSNumber.Location = New System.Drawing.Point(130, 88)
        Me.lblSMSNumber.Name = "lblSMSNumber"
        Me.lblSMSNumber.Size = New System.Drawing.Size(220, 20)
        Me.lblSMSNumber.TabIndex = 7
        Me.lblSMSNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(10, 117)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(116, 16)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "NSID"
        '
        'txtNSID
        '
        Me.txtNSID.Location = New System.Drawing.Point(130, 114)
        Me.txtNSID.Name = "txtNSID"
        Me.txtNSID.Size = New System.Drawing.Size(220, 20)
        Me.txtNSID.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(10, 143)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(116, 16)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Year level"
        '
        'txtYear
        '
        Me.txtYear.Location = New System.Drawing.Point(130, 140)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(220, 20)
        Me.txtYear.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(10, 169)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(116, 16)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Class"
        '
        'txtClass
        '
        Me.txtClass.Location = New System.Drawing.Point(130, 166)
        Me.txtClass.Name = "txtClass"
        Me.txtClass.Size = New System.Drawing.Size(220, 20)
        Me.txtClass.TabIndex = 13
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(10, 195)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(116, 16)
        Me.Label62.TabIndex = 14
        Me.Label62.Text = "Form teacher"
        '
        'cmbTeacher
        '
        Me.cmbTeacher.Location = New System.Drawing.Point(130, 192)
        Me.cmbTeacher.Name = "cmbTeacher"
        Me.cmbTeacher.Size = New System.Drawing.Size(220, 20)
        Me.cmbTeacher.TabIndex = 15
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(10, 221)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(116, 16)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Gender"
        '
        'cmbGender
        '
        Me.cmbGender.Location = New System.Drawing.Point(130, 218)
        Me.cmbGender.Name = "cmbGender"
        Me.cmbGender.Size = New System.Drawing.Size(220, 20)
        Me.cmbGender.TabIndex = 17
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(10, 247)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(116, 16)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Date of birth"
        '
        'txtDOB
        '
        Me.txtDOB.Location = New System.Drawing.Point(130, 244)
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.Size = New System.Drawing.Size(220, 20)
        Me.txtDOB.TabIndex = 19
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(10, 273)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(116, 16)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Ethnicity"
        '
        'cmbEthnicity
        '
        Me.cmbEthnicity.Location = New System.Drawing.Point(130, 270)
        Me.cmbEthnicity.Name = "cmbEthnicity"
        Me.cmbEthnicity.Size = New System.Drawing.Size(220, 20)
        Me.cmbEthnicity.TabIndex = 21
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(10, 299)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(116, 16)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "Address"
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(130, 296)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(220, 20)
        Me.txtAddress1.TabIndex = 23
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(130, 322)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(220, 20)
        Me.txtAddress2.TabIndex = 24
        '
        'txtAddress3
        '
        Me.txtAddress3.Location = New System.Drawing.Point(130, 348)
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.Size = New System.Drawing.Size(220, 20)
        Me.txtAddress3.TabIndex = 25
        '
        'txtAddress4
        '
        Me.txtAddress4.Location = New System.Drawing.Point(130, 374)
        Me.txtAddress4.Name = "txtAddress4"
        Me.txtAddress4.Size = New System.Drawing.Size(220, 20)
        Me.txtAddress4.TabIndex = 26
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(10, 403)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(116, 16)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "Postcode"
        '
        'txtPostcode
        '
        Me.txtPostcode.Location = New System.Drawing.Point(130, 400)
        Me.txtPostcode.Name = "txtPostcode"
        Me.txtPostcode.Size = New System.Drawing.Size(220, 20)
        Me.txtPostcode.TabIndex = 28
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(10, 429)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(116, 16)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "Home phone"
        '
        'txtHomephone
        '
        Me.txtHomephone.Location = New System.Drawing.Point(130, 426)
        Me.txtHomephone.Name = "txtHomephone"
        Me.txtHomephone.Size = New System.Drawing.Size(220, 20)
        Me.txtHomephone.TabIndex = 30
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(10, 455)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(116, 16)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "Cell phone"
        '
        'txtCellphone
        '
        Me.txtCellphone.Location = New System.Drawing.Point(130, 452)
        Me.txtCellphone.Name = "txtCellphone"
        Me.txtCellphone.Size = New System.Drawing.Size(220, 20)
        Me.txtCellphone.TabIndex = 32
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(10, 481)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(116, 16)
        Me.Label23.TabIndex = 33
        Me.Label23.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(130, 478)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(220, 20)
        Me.txtEmail.TabIndex = 34
        '
        'cmdEmail
        '
        Me.cmdEmail.Location = New System.Drawing.Point(356, 476)
        Me.cmdEmail.Name = "cmdEmail"
        Me.cmdEmail.Size = New System.Drawing.Size(60, 24)
        Me.cmdEmail.TabIndex = 35
        Me.cmdEmail.Text = "Email"
        Me.cmdEmail.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(10, 507)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(116, 16)
        Me.Label64.TabIndex = 36
        Me.Label64.Text = "Special ed needs"
        '
        'txtSpecEd
        '
        Me.txtSpecEd.Location = New System.Drawing.Point(130, 504)
        Me.txtSpecEd.Name = "txtSpecEd"
        Me.txtSpecEd.Size = New System.Drawing.Size(220, 60)
        Me.txtSpecEd.TabIndex = 37
        Me.txtSpecEd.Multiline = True
        Me.txtSpecEd.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'chkSwim50
        '
        Me.chkSwim50.Location = New System.Drawing.Point(440, 10)
        Me.chkSwim50.Name = "chkSwim50"
        Me.chkSwim50.Size = New System.Drawing.Size(200, 20)
        Me.chkSwim50.TabIndex = 38
        Me.chkSwim50.Text = "Swim 50"
        Me.chkSwim50.UseVisualStyleBackColor = True
        '
        'chkConfident
        '
        Me.chkConfident.Location = New System.Drawing.Point(440, 34)
        Me.chkConfident.Name = "chkConfident"
        Me.chkConfident.Size = New System.Drawing.Size(200, 20)
        Me.chkConfident.TabIndex = 39
        Me.chkConfident.Text = "Swim pool"
        Me.chkConfident.UseVisualStyleBackColor = True
        '
        'chkdeep
        '
        Me.chkdeep.Location = New System.Drawing.Point(440, 58)
        Me.chkdeep.Name = "chkdeep"
        Me.chkdeep.Size = New System.Drawing.Size(200, 20)
        Me.chkdeep.TabIndex = 40
        Me.chkdeep.Text = "Swim deep"
        Me.chkdeep.UseVisualStyleBackColor = True
        '
        'chkTread
        '
        Me.chkTread.Location = New System.Drawing.Point(440, 82)
        Me.chkTread.Name = "chkTread"
        Me.chkTread.Size = New System.Drawing.Size(200, 20)
        Me.chkTread.TabIndex = 41
        Me.chkTread.Text = "Swim tread"
        Me.chkTread.UseVisualStyleBackColor = True
        '
        'chkSurvive
        '
        Me.chkSurvive.Location = New System.Drawing.Point(440, 106)
        Me.chkSurvive.Name = "chkSurvive"
        Me.chkSurvive.Size = New System.Drawing.Size(200, 20)
        Me.chkSurvive.TabIndex = 42
        Me.chkSurvive.Text = "Swim survive"
        Me.chkSurvive.UseVisualStyleBackColor = True
        '
        'chkSea
        '
        Me.chkSea.Location = New System.Drawing.Point(440, 130)
        Me.chkSea.Name = "chkSea"
        Me.chkSea.Size = New System.Drawing.Size(200, 20)
        Me.chkSea.TabIndex = 43
        Me.chkSea.Text = "Swim sea"
        Me.chkSea.UseVisualStyleBackColor = True
        '
        'chkSafety
        '
        Me.chkSafety.Location = New System.Drawing.Point(440, 154)
        Me.chkSafety.Name = "chkSafety"
        Me.chkSafety.Size = New System.Drawing.Size(200, 20)
        Me.chkSafety.TabIndex = 44
        Me.chkSafety.Text = "Swim safe"
        Me.chkSafety.UseVisualStyleBackColor = True
        '
        'cmdBack
        '
        Me.cmdBack.Location = New System.Drawing.Point(10, 620)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(40, 28)
        Me.cmdBack.TabIndex = 45
        Me.cmdBack.Text = "<"
        Me.cmdBack.UseVisualStyleBackColor = True
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(56, 620)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(40, 28)
        Me.cmdNext.TabIndex = 46
        Me.cmdNext.Text = ">"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(102, 620)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(70, 28)
        Me.cmdAdd.TabIndex = 47
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(178, 620)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(70, 28)
        Me.cmdDelete.TabIndex = 48
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        Me.cmdDelete.Visible = False
        '
        'cmdExport4CV
        '
        Me.cmdExport4CV.Location = New System.Drawing.Point(254, 620)
        Me.cmdExport4CV.Name = "cmdExport4CV"
        Me.cmdExport4CV.Size = New System.Drawing.Size(110, 28)
        Me.cmdExport4CV.TabIndex = 49
        Me.cmdExport4CV.Text = "Export for CV"
        Me.cmdExport4CV.UseVisualStyleBackColor = True
        '
        'cmdMUSACUpdate
        '
        Me.cmdMUSACUpdate.Location = New System.Drawing.Point(370, 620)
        Me.cmdMUSACUpdate.Name = "cmdMUSACUpdate"
        Me.cmdMUSACUpdate.Size = New System.Drawing.Size(140, 28)
        Me.cmdMUSACUpdate.TabIndex = 50
        Me.cmdMUSACUpdate.Text = "Update from MUSAC"
        Me.cmdMUSACUpdate.UseVisualStyleBackColor = True
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Panel16)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.TabIndex = 1
        Me.TabPage11.Text = "Caregivers"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.Label82)
        Me.Panel16.Controls.Add(Me.Label83)
        Me.Panel16.Controls.Add(Me.Label70)
        Me.Panel16.Controls.Add(Me.txtCG1Name)
        Me.Panel16.Controls.Add(Me.Label71)
        Me.Panel16.Controls.Add(Me.txtCG1Add1)
        Me.Panel16.Controls.Add(Me.txtCG1Add2)
        Me.Panel16.Controls.Add(Me.txtCG1Add3)
        Me.Panel16.Controls.Add(Me.txtCG1Add4)
        Me.Panel16.Controls.Add(Me.Label72)
        Me.Panel16.Controls.Add(Me.txtCG1Hphone)
        Me.Panel16.Controls.Add(Me.Label73)
        Me.Panel16.Controls.Add(Me.txtCG1Wphone)
        Me.Panel16.Controls.Add(Me.Label74)
        Me.Panel16.Controls.Add(Me.txtCG1Cphone)
        Me.Panel16.Controls.Add(Me.Label75)
        Me.Panel16.Controls.Add(Me.txtCG1Email)
        Me.Panel16.Controls.Add(Me.Button1)
        Me.Panel16.Controls.Add(Me.Label38)
        Me.Panel16.Controls.Add(Me.cmbRelat1)
        Me.Panel16.Controls.Add(Me.cmdUpdateRelat1)
        Me.Panel16.Controls.Add(Me.Label84)
        Me.Panel16.Controls.Add(Me.txtCG1Medical)
        Me.Panel16.Controls.Add(Me.cmdCopy1)
        Me.Panel16.Controls.Add(Me.Label76)
        Me.Panel16.Controls.Add(Me.txtCG2Name)
        Me.Panel16.Controls.Add(Me.Label77)
        Me.Panel16.Controls.Add(Me.txtCG2Add1)
        Me.Panel16.Controls.Add(Me.txtCG2Add2)
        Me.Panel16.Controls.Add(Me.txtCG2Add3)
        Me.Panel16.Controls.Add(Me.txtCG2Add4)
        Me.Panel16.Controls.Add(Me.Label78)
        Me.Panel16.Controls.Add(Me.txtCG2Hphone)
        Me.Panel16.Controls.Add(Me.Label79)
        Me.Panel16.Controls.Add(Me.txtCG2Wphone)
        Me.Panel16.Controls.Add(Me.Label80)
        Me.Panel16.Controls.Add(Me.txtCG2Cphone)
        Me.Panel16.Controls.Add(Me.Label81)
        Me.Panel16.Controls.Add(Me.txtCG2Email)
        Me.Panel16.Controls.Add(Me.Button2)
        Me.Panel16.Controls.Add(Me.Label53)
        Me.Panel16.Controls.Add(Me.cmbRelat2)
        Me.Panel16.Controls.Add(Me.cmdUpdateRelat2)
        Me.Panel16.Controls.Add(Me.Label90)
        Me.Panel16.Controls.Add(Me.txtCG2Medical)
        Me.Panel16.Controls.Add(Me.cmdCopy2)
        Me.Panel16.Controls.Add(Me.Label69)
        Me.Panel16.Controls.Add(Me.txtMailto)
        Me.Panel16.Controls.Add(Me.Label2)
        Me.Panel16.Controls.Add(Me.txtCGComments)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.TabIndex = 0
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel16.AutoScroll = True
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(130, 8)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(220, 16)
        Me.Label82.TabIndex = 0
        Me.Label82.Text = "Caregiver 1"
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(540, 8)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(220, 16)
        Me.Label83.TabIndex = 1
        Me.Label83.Text = "Caregiver 2"
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(10, 33)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(116, 16)
        Me.Label70.TabIndex = 2
        Me.Label70.Text = "Name"
        '
        'txtCG1Name
        '
        Me.txtCG1Name.Location = New System.Drawing.Point(130, 30)
        Me.txtCG1Name.Name = "txtCG1Name"
        Me.txtCG1Name.Size = New System.Drawing.Size(250, 20)
        Me.txtCG1Name.TabIndex = 3
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(10, 59)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(116, 16)
        Me.Label71.TabIndex = 4
        Me.Label71.Text = "Address"
        '
        'txtCG1Add1
        '
        Me.txtCG1Add1.Location = New System.Drawing.Point(130, 56)
        Me.txtCG1Add1.Name = "txtCG1Add1"
        Me.txtCG1Add1.Size = New System.Drawing.Size(250, 20)
        Me.txtCG1Add1.TabIndex = 5
        '
        'txtCG1Add2
        '
        Me.txtCG1Add2.Location = New System.Drawing.Point(130, 82)
        Me.txtCG1Add2.Name = "txtCG1Add2"
        Me.txtCG1Add2.Size = New System.Drawing.Size(250, 20)
        Me.txtCG1Add2.TabIndex = 6
        '
        'txtCG1Add3
        '
        Me.txtCG1Add3.Location = New System.Drawing.Point(130, 108)
        Me.txtCG1Add3.Name = "txtCG1Add3"
        Me.txtCG1Add3.Size = New System.Drawing.Size(250, 20)
        Me.txtCG1Add3.TabIndex = 7
        '
        'txtCG1Add4
        '
        Me.txtCG1Add4.Location = New System.Drawing.Point(130, 134)
        Me.txtCG1Add4.Name = "txtCG1Add4"
        Me.txtCG1Add4.Size = New System.Drawing.Size(250, 20)
        Me.txtCG1Add4.TabIndex = 8
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(10, 163)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(116, 16)
        Me.Label72.TabIndex = 9
        Me.Label72.Text = "Home phone"
        '
        'txtCG1Hphone
        '
        Me.txtCG1Hphone.Location = New System.Drawing.Point(130, 160)
        Me.txtCG1Hphone.Name = "txtCG1Hphone"
        Me.txtCG1Hphone.Size = New System.Drawing.Size(250, 20)
        Me.txtCG1Hphone.TabIndex = 10
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(10, 189)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(116, 16)
        Me.Label73.TabIndex = 11
        Me.Label73.Text = "Work phone"
        '
        'txtCG1Wphone
        '
        Me.txtCG1Wphone.Location = New System.Drawing.Point(130, 186)
        Me.txtCG1Wphone.Name = "txtCG1Wphone"
        Me.txtCG1Wphone.Size = New System.Drawing.Size(250, 20)
        Me.txtCG1Wphone.TabIndex = 12
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(10, 215)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(116, 16)
        Me.Label74.TabIndex = 13
        Me.Label74.Text = "Cell phone"
        '
        'txtCG1Cphone
        '
        Me.txtCG1Cphone.Location = New System.Drawing.Point(130, 212)
        Me.txtCG1Cphone.Name = "txtCG1Cphone"
        Me.txtCG1Cphone.Size = New System.Drawing.Size(250, 20)
        Me.txtCG1Cphone.TabIndex = 14
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(10, 241)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(116, 16)
        Me.Label75.TabIndex = 15
        Me.Label75.Text = "Email"
        '
        'txtCG1Email
        '
        Me.txtCG1Email.Location = New System.Drawing.Point(130, 238)
        Me.txtCG1Email.Name = "txtCG1Email"
        Me.txtCG1Email.Size = New System.Drawing.Size(190, 20)
        Me.txtCG1Email.TabIndex = 16
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(326, 236)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 24)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "Email"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(10, 267)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(116, 16)
        Me.Label38.TabIndex = 18
        Me.Label38.Text = "Relationship"
        '
        'cmbRelat1
        '
        Me.cmbRelat1.Location = New System.Drawing.Point(130, 264)
        Me.cmbRelat1.Name = "cmbRelat1"
        Me.cmbRelat1.Size = New System.Drawing.Size(190, 20)
        Me.cmbRelat1.TabIndex = 19
        '
        'cmdUpdateRelat1
        '
        Me.cmdUpdateRelat1.Location = New System.Drawing.Point(326, 262)
        Me.cmdUpdateRelat1.Name = "cmdUpdateRelat1"
        Me.cmdUpdateRelat1.Size = New System.Drawing.Size(60, 24)
        Me.cmdUpdateRelat1.TabIndex = 20
        Me.cmdUpdateRelat1.Text = "List..."
        Me.cmdUpdateRelat1.UseVisualStyleBackColor = True
        '
        'Label84
        '
        Me.Label84.Location = New System.Drawing.Point(10, 293)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(116, 16)
        Me.Label84.TabIndex = 21
        Me.Label84.Text = "Medical"
        '
        'txtCG1Medical
        '
        Me.txtCG1Medical.Location = New System.Drawing.Point(130, 290)
        Me.txtCG1Medical.Name = "txtCG1Medical"
        Me.txtCG1Medical.Size = New System.Drawing.Size(250, 60)
        Me.txtCG1Medical.TabIndex = 22
        Me.txtCG1Medical.Multiline = True
        Me.txtCG1Medical.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'cmdCopy1
        '
        Me.cmdCopy1.Location = New System.Drawing.Point(130, 356)
        Me.cmdCopy1.Name = "cmdCopy1"
        Me.cmdCopy1.Size = New System.Drawing.Size(250, 26)
        Me.cmdCopy1.TabIndex = 23
        Me.cmdCopy1.Text = "Copy caregiver 2 address to caregiver 1"
        Me.cmdCopy1.UseVisualStyleBackColor = True
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(420, 33)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(116, 16)
        Me.Label76.TabIndex = 24
        Me.Label76.Text = "Name"
        '
        'txtCG2Name
        '
        Me.txtCG2Name.Location = New System.Drawing.Point(540, 30)
        Me.txtCG2Name.Name = "txtCG2Name"
        Me.txtCG2Name.Size = New System.Drawing.Size(250, 20)
        Me.txtCG2Name.TabIndex = 25
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(420, 59)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(116, 16)
        Me.Label77.TabIndex = 26
        Me.Label77.Text = "Address"
        '
        'txtCG2Add1
        '
        Me.txtCG2Add1.Location = New System.Drawing.Point(540, 56)
        Me.txtCG2Add1.Name = "txtCG2Add1"
        Me.txtCG2Add1.Size = New System.Drawing.Size(250, 20)
        Me.txtCG2Add1.TabIndex = 27
        '
        'txtCG2Add2
        '
        Me.txtCG2Add2.Location = New System.Drawing.Point(540, 82)
        Me.txtCG2Add2.Name = "txtCG2Add2"
        Me.txtCG2Add2.Size = New System.Drawing.Size(250, 20)
        Me.txtCG2Add2.TabIndex = 28
        '
        'txtCG2Add3
        '
        Me.txtCG2Add3.Location = New System.Drawing.Point(540, 108)
        Me.txtCG2Add3.Name = "txtCG2Add3"
        Me.txtCG2Add3.Size = New System.Drawing.Size(250, 20)
        Me.txtCG2Add3.TabIndex = 29
        '
        'txtCG2Add4
        '
        Me.txtCG2Add4.Location = New System.Drawing.Point(540, 134)
        Me.txtCG2Add4.Name = "txtCG2Add4"
        Me.txtCG2Add4.Size = New System.Drawing.Size(250, 20)
        Me.txtCG2Add4.TabIndex = 30
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(420, 163)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(116, 16)
        Me.Label78.TabIndex = 31
        Me.Label78.Text = "Home phone"
        '
        'txtCG2Hphone
        '
        Me.txtCG2Hphone.Location = New System.Drawing.Point(540, 160)
        Me.txtCG2Hphone.Name = "txtCG2Hphone"
        Me.txtCG2Hphone.Size = New System.Drawing.Size(250, 20)
        Me.txtCG2Hphone.TabIndex = 32
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(420, 189)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(116, 16)
        Me.Label79.TabIndex = 33
        Me.Label79.Text = "Work phone"
        '
        'txtCG2Wphone
        '
        Me.txtCG2Wphone.Location = New System.Drawing.Point(540, 186)
        Me.txtCG2Wphone.Name = "txtCG2Wphone"
        Me.txtCG2Wphone.Size = New System.Drawing.Size(250, 20)
        Me.txtCG2Wphone.TabIndex = 34
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(420, 215)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(116, 16)
        Me.Label80.TabIndex = 35
        Me.Label80.Text = "Cell phone"
        '
        'txtCG2Cphone
        '
        Me.txtCG2Cphone.Location = New System.Drawing.Point(540, 212)
        Me.txtCG2Cphone.Name = "txtCG2Cphone"
        Me.txtCG2Cphone.Size = New System.Drawing.Size(250, 20)
        Me.txtCG2Cphone.TabIndex = 36
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(420, 241)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(116, 16)
        Me.Label81.TabIndex = 37
        Me.Label81.Text = "Email"
        '
        'txtCG2Email
        '
        Me.txtCG2Email.Location = New System.Drawing.Point(540, 238)
        Me.txtCG2Email.Name = "txtCG2Email"
        Me.txtCG2Email.Size = New System.Drawing.Size(190, 20)
        Me.txtCG2Email.TabIndex = 38
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(736, 236)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(60, 24)
        Me.Button2.TabIndex = 39
        Me.Button2.Text = "Email"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(420, 267)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(116, 16)
        Me.Label53.TabIndex = 40
        Me.Label53.Text = "Relationship"
        '
        'cmbRelat2
        '
        Me.cmbRelat2.Location = New System.Drawing.Point(540, 264)
        Me.cmbRelat2.Name = "cmbRelat2"
        Me.cmbRelat2.Size = New System.Drawing.Size(190, 20)
        Me.cmbRelat2.TabIndex = 41
        '
        'cmdUpdateRelat2
        '
        Me.cmdUpdateRelat2.Location = New System.Drawing.Point(736, 262)
        Me.cmdUpdateRelat2.Name = "cmdUpdateRelat2"
        Me.cmdUpdateRelat2.Size = New System.Drawing.Size(60, 24)
        Me.cmdUpdateRelat2.TabIndex = 42
        Me.cmdUpdateRelat2.Text = "List..."
        Me.cmdUpdateRelat2.UseVisualStyleBackColor = True
        '
        'Label90
        '
        Me.Label90.Location = New System.Drawing.Point(420, 293)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(116, 16)
        Me.Label90.TabIndex = 43
        Me.Label90.Text = "Medical"
        '
        'txtCG2Medical
        '
        Me.txtCG2Medical.Location = New System.Drawing.Point(540, 290)
        Me.txtCG2Medical.Name = "txtCG2Medical"
        Me.txtCG2Medical.Size = New System.Drawing.Size(250, 60)
        Me.txtCG2Medical.TabIndex = 44
        Me.txtCG2Medical.Multiline = True
        Me.txtCG2Medical.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'cmdCopy2
        '
        Me.cmdCopy2.Location = New System.Drawing.Point(540, 356)
        Me.cmdCopy2.Name = "cmdCopy2"
        Me.cmdCopy2.Size = New System.Drawing.Size(250, 26)
        Me.cmdCopy2.TabIndex = 45
        Me.cmdCopy2.Text = "Copy caregiver 1 address to caregiver 2"
        Me.cmdCopy2.UseVisualStyleBackColor = True
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(10, 399)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(116, 16)
        Me.Label69.TabIndex = 46
        Me.Label69.Text = "Mail to"
        '
        'txtMailto
        '
        Me.txtMailto.Location = New System.Drawing.Point(130, 396)
        Me.txtMailto.Name = "txtMailto"
        Me.txtMailto.Size = New System.Drawing.Size(400, 20)
        Me.txtMailto.TabIndex = 47
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 425)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 16)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Caregiver comments"
        '
        'txtCGComments
        '
        Me.txtCGComments.Location = New System.Drawing.Point(130, 422)
        Me.txtCGComments.Name = "txtCGComments"
        Me.txtCGComments.Size = New System.Drawing.Size(660, 80)
        Me.txtCGComments.TabIndex = 49
        Me.txtCGComments.Multiline = True
        Me.txtCGComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Panel17)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.TabIndex = 2
        Me.TabPage12.Text = "Medical"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.TabControl3)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.TabIndex = 0
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel17.AutoScroll = True
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage5)
        Me.TabControl3.Controls.Add(Me.TabPage6)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.TabIndex = 0
        Me.TabControl3.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel9)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "Medical details"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Label6)
        Me.Panel9.Controls.Add(Me.cmbDoctors)
        Me.Panel9.Controls.Add(Me.cmdUpdatedoctors)
        Me.Panel9.Controls.Add(Me.lblDoctor)
        Me.Panel9.Controls.Add(Me.Label7)
        Me.Panel9.Controls.Add(Me.cmbDentists)
        Me.Panel9.Controls.Add(Me.cmdUpdatedentists)
        Me.Panel9.Controls.Add(Me.lblDentist)
        Me.Panel9.Controls.Add(Me.Label19)
        Me.Panel9.Controls.Add(Me.txtComCard)
        Me.Panel9.Controls.Add(Me.Label20)
        Me.Panel9.Controls.Add(Me.txtMedAlert)
        Me.Panel9.Controls.Add(Me.Label22)
        Me.Panel9.Controls.Add(Me.txtTetdate)
        Me.Panel9.Controls.Add(Me.Label24)
        Me.Panel9.Controls.Add(Me.txtMedical)
        Me.Panel9.Controls.Add(Me.grdmedical)
        Me.Panel9.Controls.Add(Me.cmdAltermeds)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.TabIndex = 0
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.AutoScroll = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(146, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Doctor"
        '
        'cmbDoctors
        '
        Me.cmbDoctors.Location = New System.Drawing.Point(160, 10)
        Me.cmbDoctors.Name = "cmbDoctors"
        Me.cmbDoctors.Size = New System.Drawing.Size(250, 20)
        Me.cmbDoctors.TabIndex = 1
        '
        'cmdUpdatedoctors
        '
        Me.cmdUpdatedoctors.Location = New System.Drawing.Point(416, 8)
        Me.cmdUpdatedoctors.Name = "cmdUpdatedoctors"
        Me.cmdUpdatedoctors.Size = New System.Drawing.Size(90, 24)
        Me.cmdUpdatedoctors.TabIndex = 2
        Me.cmdUpdatedoctors.Text = "Doctors..."
        Me.cmdUpdatedoctors.UseVisualStyleBackColor = True
        '
        'lblDoctor
        '
        Me.lblDoctor.Location = New System.Drawing.Point(160, 36)
        Me.lblDoctor.Name = "lblDoctor"
        Me.lblDoctor.Size = New System.Drawing.Size(350, 36)
        Me.lblDoctor.TabIndex = 3
        Me.lblDoctor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 81)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(146, 16)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Dentist"
        '
        'cmbDentists
        '
        Me.cmbDentists.Location = New System.Drawing.Point(160, 78)
        Me.cmbDentists.Name = "cmbDentists"
        Me.cmbDentists.Size = New System.Drawing.Size(250, 20)
        Me.cmbDentists.TabIndex = 5
        '
        'cmdUpdatedentists
        '
        Me.cmdUpdatedentists.Location = New System.Drawing.Point(416, 76)
        Me.cmdUpdatedentists.Name = "cmdUpdatedentists"
        Me.cmdUpdatedentists.Size = New System.Drawing.Size(90, 24)
        Me.cmdUpdatedentists.TabIndex = 6
        Me.cmdUpdatedentists.Text = "Dentists..."
        Me.cmdUpdatedentists.UseVisualStyleBackColor = True
        '
        'lblDentist
        '
        Me.lblDentist.Location = New System.Drawing.Point(160, 104)
        Me.lblDentist.Name = "lblDentist"
        Me.lblDentist.Size = New System.Drawing.Size(350, 36)
        Me.lblDentist.TabIndex = 7
        Me.lblDentist.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(10, 149)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(146, 16)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "Community Services card"
        '
        'txtComCard
        '
        Me.txtComCard.Location = New System.Drawing.Point(160, 146)
        Me.txtComCard.Name = "txtComCard"
        Me.txtComCard.Size = New System.Drawing.Size(150, 20)
        Me.txtComCard.TabIndex = 9
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(10, 175)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(146, 16)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = "Medic Alert number"
        '
        'txtMedAlert
        '
        Me.txtMedAlert.Location = New System.Drawing.Point(160, 172)
        Me.txtMedAlert.Name = "txtMedAlert"
        Me.txtMedAlert.Size = New System.Drawing.Size(150, 20)
        Me.txtMedAlert.TabIndex = 11
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(10, 201)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(146, 16)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "Tetanus date"
        '
        'txtTetdate
        '
        Me.txtTetdate.Location = New System.Drawing.Point(160, 198)
        Me.txtTetdate.Name = "txtTetdate"
        Me.txtTetdate.Size = New System.Drawing.Size(100, 20)
        Me.txtTetdate.TabIndex = 13
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(10, 227)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(146, 16)
        Me.Label24.TabIndex = 14
        Me.Label24.Text = "Medical notes"
        '
        'txtMedical
        '
        Me.txtMedical.Location = New System.Drawing.Point(160, 224)
        Me.txtMedical.Name = "txtMedical"
        Me.txtMedical.Size = New System.Drawing.Size(460, 90)
        Me.txtMedical.TabIndex = 15
        Me.txtMedical.ReadOnly = True
        Me.txtMedical.Multiline = True
        Me.txtMedical.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'grdmedical
        '
        Me.grdmedical.Location = New System.Drawing.Point(10, 324)
        Me.grdmedical.Name = "grdmedical"
        Me.grdmedical.Size = New System.Drawing.Size(610, 160)
        Me.grdmedical.TabIndex = 16
        Me.grdmedical.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        '
        'cmdAltermeds
        '
        Me.cmdAltermeds.Location = New System.Drawing.Point(630, 324)
        Me.cmdAltermeds.Name = "cmdAltermeds"
        Me.cmdAltermeds.Size = New System.Drawing.Size(90, 40)
        Me.cmdAltermeds.TabIndex = 17
        Me.cmdAltermeds.Text = "Alter medical conditions"
        Me.cmdAltermeds.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Panel10)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "Health care plan"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Label31)
        Me.Panel10.Controls.Add(Me.txtHCPFrom)
        Me.Panel10.Controls.Add(Me.Label32)
        Me.Panel10.Controls.Add(Me.txtHCPTo)
        Me.Panel10.Controls.Add(Me.Label34)
        Me.Panel10.Controls.Add(Me.txtHCPCondition)
        Me.Panel10.Controls.Add(Me.Label39)
        Me.Panel10.Controls.Add(Me.txtHCPSymptoms)
        Me.Panel10.Controls.Add(Me.Label40)
        Me.Panel10.Controls.Add(Me.txtHCPExclude)
        Me.Panel10.Controls.Add(Me.Label41)
        Me.Panel10.Controls.Add(Me.txtHCPDailycare)
        Me.Panel10.Controls.Add(Me.Label42)
        Me.Panel10.Controls.Add(Me.txtHCPKeyworker)
        Me.Panel10.Controls.Add(Me.Label43)
        Me.Panel10.Controls.Add(Me.txtHCPSpecialist)
        Me.Panel10.Controls.Add(Me.Label44)
        Me.Panel10.Controls.Add(Me.txtHCPHospital)
        Me.Panel10.Controls.Add(Me.Label45)
        Me.Panel10.Controls.Add(Me.txtHCPKeystaff)
        Me.Panel10.Controls.Add(Me.Label46)
        Me.Panel10.Controls.Add(Me.txtHCPTimetable)
        Me.Panel10.Controls.Add(Me.Label47)
        Me.Panel10.Controls.Add(Me.txtHCPEmergency)
        Me.Panel10.Controls.Add(Me.Label48)
        Me.Panel10.Controls.Add(Me.txtHCPAction)
        Me.Panel10.Controls.Add(Me.Label54)
        Me.Panel10.Controls.Add(Me.txtHCPContact)
        Me.Panel10.Controls.Add(Me.Label55)
        Me.Panel10.Controls.Add(Me.txtHCPCritical)
        Me.Panel10.Controls.Add(Me.Label56)
        Me.Panel10.Controls.Add(Me.txtHCPFollowup)
        Me.Panel10.Controls.Add(Me.Label57)
        Me.Panel10.Controls.Add(Me.txtHCPCopies)
        Me.Panel10.Controls.Add(Me.labDoc)
        Me.Panel10.Controls.Add(Me.Label58)
        Me.Panel10.Controls.Add(Me.Label59)
        Me.Panel10.Controls.Add(Me.Label60)
        Me.Panel10.Controls.Add(Me.Label61)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.TabIndex = 0
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.AutoScroll = True
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(10, 13)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(136, 16)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "From"
        '
        'txtHCPFrom
        '
        Me.txtHCPFrom.Location = New System.Drawing.Point(150, 10)
        Me.txtHCPFrom.Name = "txtHCPFrom"
        Me.txtHCPFrom.Size = New System.Drawing.Size(180, 20)
        Me.txtHCPFrom.TabIndex = 1
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(10, 39)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(136, 16)
        Me.Label32.TabIndex = 2
        Me.Label32.Text = "To"
        '
        'txtHCPTo
        '
        Me.txtHCPTo.Location = New System.Drawing.Point(150, 36)
        Me.txtHCPTo.Name = "txtHCPTo"
        Me.txtHCPTo.Size = New System.Drawing.Size(180, 20)
        Me.txtHCPTo.TabIndex = 3
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(10, 65)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(136, 16)
        Me.Label34.TabIndex = 4
        Me.Label34.Text = "Condition"
        '
        'txtHCPCondition
        '
        Me.txtHCPCondition.Location = New System.Drawing.Point(150, 62)
        Me.txtHCPCondition.Name = "txtHCPCondition"
        Me.txtHCPCondition.Size = New System.Drawing.Size(500, 40)
        Me.txtHCPCondition.TabIndex = 5
        Me.txtHCPCondition.Multiline = True
        Me.txtHCPCondition.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(10, 111)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(136, 16)
        Me.Label39.TabIndex = 6
        Me.Label39.Text = "Symptoms"
        '
        'txtHCPSymptoms
        '
        Me.txtHCPSymptoms.Location = New System.Drawing.Point(150, 108)
        Me.txtHCPSymptoms.Name = "txtHCPSymptoms"
        Me.txtHCPSymptoms.Size = New System.Drawing.Size(500, 40)
        Me.txtHCPSymptoms.TabIndex = 7
        Me.txtHCPSymptoms.Multiline = True
        Me.txtHCPSymptoms.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(10, 157)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(136, 16)
        Me.Label40.TabIndex = 8
        Me.Label40.Text = "Excluded activities"
        '
        'txtHCPExclude
        '
        Me.txtHCPExclude.Location = New System.Drawing.Point(150, 154)
        Me.txtHCPExclude.Name = "txtHCPExclude"
        Me.txtHCPExclude.Size = New System.Drawing.Size(500, 40)
        Me.txtHCPExclude.TabIndex = 9
        Me.txtHCPExclude.Multiline = True
        Me.txtHCPExclude.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(10, 203)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(136, 16)
        Me.Label41.TabIndex = 10
        Me.Label41.Text = "Daily care"
        '
        'txtHCPDailycare
        '
        Me.txtHCPDailycare.Location = New System.Drawing.Point(150, 200)
        Me.txtHCPDailycare.Name = "txtHCPDailycare"
        Me.txtHCPDailycare.Size = New System.Drawing.Size(500, 40)
        Me.txtHCPDailycare.TabIndex = 11
        Me.txtHCPDailycare.Multiline = True
        Me.txtHCPDailycare.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(10, 249)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(136, 16)
        Me.Label42.TabIndex = 12
        Me.Label42.Text = "Key worker"
        '
        'txtHCPKeyworker
        '
        Me.txtHCPKeyworker.Location = New System.Drawing.Point(150, 246)
        Me.txtHCPKeyworker.Name = "txtHCPKeyworker"
        Me.txtHCPKeyworker.Size = New System.Drawing.Size(180, 20)
        Me.txtHCPKeyworker.TabIndex = 13
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(10, 275)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(136, 16)
        Me.Label43.TabIndex = 14
        Me.Label43.Text = "Specialists"
        '
        'txtHCPSpecialist
        '
        Me.txtHCPSpecialist.Location = New System.Drawing.Point(150, 272)
        Me.txtHCPSpecialist.Name = "txtHCPSpecialist"
        Me.txtHCPSpecialist.Size = New System.Drawing.Size(180, 20)
        Me.txtHCPSpecialist.TabIndex = 15
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(10, 301)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(136, 16)
        Me.Label44.TabIndex = 16
        Me.Label44.Text = "Hospital"
        '
        'txtHCPHospital
        '
        Me.txtHCPHospital.Location = New System.Drawing.Point(150, 298)
        Me.txtHCPHospital.Name = "txtHCPHospital"
        Me.txtHCPHospital.Size = New System.Drawing.Size(180, 20)
        Me.txtHCPHospital.TabIndex = 17
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(10, 327)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(136, 16)
        Me.Label45.TabIndex = 18
        Me.Label45.Text = "Key staff"
        '
        'txtHCPKeystaff
        '
        Me.txtHCPKeystaff.Location = New System.Drawing.Point(150, 324)
        Me.txtHCPKeystaff.Name = "txtHCPKeystaff"
        Me.txtHCPKeystaff.Size = New System.Drawing.Size(180, 20)
        Me.txtHCPKeystaff.TabIndex = 19
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(10, 353)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(136, 16)
        Me.Label46.TabIndex = 20
        Me.Label46.Text = "Timetable"
        '
        'txtHCPTimetable
        '
        Me.txtHCPTimetable.Location = New System.Drawing.Point(150, 350)
        Me.txtHCPTimetable.Name = "txtHCPTimetable"
        Me.txtHCPTimetable.Size = New System.Drawing.Size(500, 40)
        Me.txtHCPTimetable.TabIndex = 21
        Me.txtHCPTimetable.Multiline = True
        Me.txtHCPTimetable.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(10, 399)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(136, 16)
        Me.Label47.TabIndex = 22
        Me.Label47.Text = "Emergency"
        '
        'txtHCPEmergency
        '
        Me.txtHCPEmergency.Location = New System.Drawing.Point(150, 396)
        Me.txtHCPEmergency.Name = "txtHCPEmergency"
        Me.txtHCPEmergency.Size = New System.Drawing.Size(500, 40)
        Me.txtHCPEmergency.TabIndex = 23
        Me.txtHCPEmergency.Multiline = True
        Me.txtHCPEmergency.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(10, 445)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(136, 16)
        Me.Label48.TabIndex = 24
        Me.Label48.Text = "Action"
        '
        'txtHCPAction
        '
        Me.txtHCPAction.Location = New System.Drawing.Point(150, 442)
        Me.txtHCPAction.Name = "txtHCPAction"
        Me.txtHCPAction.Size = New System.Drawing.Size(500, 40)
        Me.txtHCPAction.TabIndex = 25
        Me.txtHCPAction.Multiline = True
        Me.txtHCPAction.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(10, 491)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(136, 16)
        Me.Label54.TabIndex = 26
        Me.Label54.Text = "Contact"
        '
        'txtHCPContact
        '
        Me.txtHCPContact.Location = New System.Drawing.Point(150, 488)
        Me.txtHCPContact.Name = "txtHCPContact"
        Me.txtHCPContact.Size = New System.Drawing.Size(500, 40)
        Me.txtHCPContact.TabIndex = 27
        Me.txtHCPContact.Multiline = True
        Me.txtHCPContact.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(10, 537)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(136, 16)
        Me.Label55.TabIndex = 28
        Me.Label55.Text = "Critical information"
        '
        'txtHCPCritical
        '
        Me.txtHCPCritical.Location = New System.Drawing.Point(150, 534)
        Me.txtHCPCritical.Name = "txtHCPCritical"
        Me.txtHCPCritical.Size = New System.Drawing.Size(500, 40)
        Me.txtHCPCritical.TabIndex = 29
        Me.txtHCPCritical.Multiline = True
        Me.txtHCPCritical.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(10, 583)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(136, 16)
        Me.Label56.TabIndex = 30
        Me.Label56.Text = "Follow up"
        '
        'txtHCPFollowup
        '
        Me.txtHCPFollowup.Location = New System.Drawing.Point(150, 580)
        Me.txtHCPFollowup.Name = "txtHCPFollowup"
        Me.txtHCPFollowup.Size = New System.Drawing.Size(500, 40)
        Me.txtHCPFollowup.TabIndex = 31
        Me.txtHCPFollowup.Multiline = True
        Me.txtHCPFollowup.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(10, 629)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(136, 16)
        Me.Label57.TabIndex = 32
        Me.Label57.Text = "Copies"
        '
        'txtHCPCopies
        '
        Me.txtHCPCopies.Location = New System.Drawing.Point(150, 626)
        Me.txtHCPCopies.Name = "txtHCPCopies"
        Me.txtHCPCopies.Size = New System.Drawing.Size(180, 20)
        Me.txtHCPCopies.TabIndex = 33
        '
        'labDoc
        '
        Me.labDoc.Location = New System.Drawing.Point(0, 0)
        Me.labDoc.Name = "labDoc"
        Me.labDoc.Size = New System.Drawing.Size(10, 10)
        Me.labDoc.TabIndex = 34
        Me.labDoc.Visible = False
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(0, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(10, 10)
        Me.Label58.TabIndex = 35
        Me.Label58.Visible = False
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(0, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(10, 10)
        Me.Label59.TabIndex = 36
        Me.Label59.Visible = False
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(0, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(10, 10)
        Me.Label60.TabIndex = 37
        Me.Label60.Visible = False
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(0, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(10, 10)
        Me.Label61.TabIndex = 38
        Me.Label61.Visible = False
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Panel11)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.TabIndex = 3
        Me.TabPage7.Text = "Consents and allergies"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Label63)
        Me.Panel11.Controls.Add(Me.grdAllergies)
        Me.Panel11.Controls.Add(Me.cmdAlterAllergies)
        Me.Panel11.Controls.Add(Me.Label87)
        Me.Panel11.Controls.Add(Me.txtDiet)
        Me.Panel11.Controls.Add(Me.Label86)
        Me.Panel11.Controls.Add(Me.txtMedsapproved)
        Me.Panel11.Controls.Add(Me.Label85)
        Me.Panel11.Controls.Add(Me.txtSafety)
        Me.Panel11.Controls.Add(Me.Label68)
        Me.Panel11.Controls.Add(Me.Label89)
        Me.Panel11.Controls.Add(Me.chkPanadol)
        Me.Panel11.Controls.Add(Me.chkEmergency)
        Me.Panel11.Controls.Add(Me.chkMedcosts)
        Me.Panel11.Controls.Add(Me.chkPublicity)
        Me.Panel11.Controls.Add(Me.chkMedchanges)
        Me.Panel11.Controls.Add(Me.chkSendhome)
        Me.Panel11.Controls.Add(Me.Button3)
        Me.Panel11.Controls.Add(Me.Button4)
        Me.Panel11.Controls.Add(Me.Label88)
        Me.Panel11.Controls.Add(Me.cmdApprovals)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.TabIndex = 0
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.AutoScroll = True
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(10, 13)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(146, 16)
        Me.Label63.TabIndex = 0
        Me.Label63.Text = "Allergies"
        '
        'grdAllergies
        '
        Me.grdAllergies.Location = New System.Drawing.Point(160, 10)
        Me.grdAllergies.Name = "grdAllergies"
        Me.grdAllergies.Size = New System.Drawing.Size(400, 120)
        Me.grdAllergies.TabIndex = 1
        '
        'cmdAlterAllergies
        '
        Me.cmdAlterAllergies.Location = New System.Drawing.Point(566, 8)
        Me.cmdAlterAllergies.Name = "cmdAlterAllergies"
        Me.cmdAlterAllergies.Size = New System.Drawing.Size(110, 24)
        Me.cmdAlterAllergies.TabIndex = 2
        Me.cmdAlterAllergies.Text = "Alter allergies"
        Me.cmdAlterAllergies.UseVisualStyleBackColor = True
        '
        'Label87
        '
        Me.Label87.Location = New System.Drawing.Point(10, 139)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(146, 16)
        Me.Label87.TabIndex = 3
        Me.Label87.Text = "Diet"
        '
        'txtDiet
        '
        Me.txtDiet.Location = New System.Drawing.Point(160, 136)
        Me.txtDiet.Name = "txtDiet"
        Me.txtDiet.Size = New System.Drawing.Size(400, 40)
        Me.txtDiet.TabIndex = 4
        Me.txtDiet.Multiline = True
        Me.txtDiet.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Label86
        '
        Me.Label86.Location = New System.Drawing.Point(10, 185)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(146, 16)
        Me.Label86.TabIndex = 5
        Me.Label86.Text = "Medications approved"
        '
        'txtMedsapproved
        '
        Me.txtMedsapproved.Location = New System.Drawing.Point(160, 182)
        Me.txtMedsapproved.Name = "txtMedsapproved"
        Me.txtMedsapproved.Size = New System.Drawing.Size(400, 40)
        Me.txtMedsapproved.TabIndex = 6
        Me.txtMedsapproved.Multiline = True
        Me.txtMedsapproved.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(10, 231)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(146, 16)
        Me.Label85.TabIndex = 7
        Me.Label85.Text = "Safety"
        '
        'txtSafety
        '
        Me.txtSafety.Location = New System.Drawing.Point(160, 228)
        Me.txtSafety.Name = "txtSafety"
        Me.txtSafety.Size = New System.Drawing.Size(400, 40)
        Me.txtSafety.TabIndex = 8
        Me.txtSafety.Multiline = True
        Me.txtSafety.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(10, 277)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(146, 16)
        Me.Label68.TabIndex = 9
        Me.Label68.Text = "Consents for"
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(160, 274)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(60, 20)
        Me.Label89.TabIndex = 10
        Me.Label89.BorderStyle = System.Windows.Forms.BorderStyle.None
        '
        'chkPanadol
        '
        Me.chkPanadol.Location = New System.Drawing.Point(160, 300)
        Me.chkPanadol.Name = "chkPanadol"
        Me.chkPanadol.Size = New System.Drawing.Size(200, 20)
        Me.chkPanadol.TabIndex = 11
        Me.chkPanadol.Text = "Panadol"
        Me.chkPanadol.UseVisualStyleBackColor = True
        '
        'chkEmergency
        '
        Me.chkEmergency.Location = New System.Drawing.Point(160, 324)
        Me.chkEmergency.Name = "chkEmergency"
        Me.chkEmergency.Size = New System.Drawing.Size(200, 20)
        Me.chkEmergency.TabIndex = 12
        Me.chkEmergency.Text = "Emergency"
        Me.chkEmergency.UseVisualStyleBackColor = True
        '
        'chkMedcosts
        '
        Me.chkMedcosts.Location = New System.Drawing.Point(160, 348)
        Me.chkMedcosts.Name = "chkMedcosts"
        Me.chkMedcosts.Size = New System.Drawing.Size(200, 20)
        Me.chkMedcosts.TabIndex = 13
        Me.chkMedcosts.Text = "Med costs"
        Me.chkMedcosts.UseVisualStyleBackColor = True
        '
        'chkPublicity
        '
        Me.chkPublicity.Location = New System.Drawing.Point(160, 372)
        Me.chkPublicity.Name = "chkPublicity"
        Me.chkPublicity.Size = New System.Drawing.Size(200, 20)
        Me.chkPublicity.TabIndex = 14
        Me.chkPublicity.Text = "Publicity"
        Me.chkPublicity.UseVisualStyleBackColor = True
        '
        'chkMedchanges
        '
        Me.chkMedchanges.Location = New System.Drawing.Point(160, 396)
        Me.chkMedchanges.Name = "chkMedchanges"
        Me.chkMedchanges.Size = New System.Drawing.Size(200, 20)
        Me.chkMedchanges.TabIndex = 15
        Me.chkMedchanges.Text = "Medchanges"
        Me.chkMedchanges.UseVisualStyleBackColor = True
        '
        'chkSendhome
        '
        Me.chkSendhome.Location = New System.Drawing.Point(160, 420)
        Me.chkSendhome.Name = "chkSendhome"
        Me.chkSendhome.Size = New System.Drawing.Size(200, 20)
        Me.chkSendhome.TabIndex = 16
        Me.chkSendhome.Text = "Sendhome"
        Me.chkSendhome.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(160, 448)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(90, 26)
        Me.Button3.TabIndex = 17
        Me.Button3.Text = "Tick all"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(256, 448)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(90, 26)
        Me.Button4.TabIndex = 18
        Me.Button4.Text = "Clear all"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label88
        '
        Me.Label88.Location = New System.Drawing.Point(10, 486)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(146, 16)
        Me.Label88.TabIndex = 19
        Me.Label88.Text = "Medical approvals"
        '
        'cmdApprovals
        '
        Me.cmdApprovals.Location = New System.Drawing.Point(160, 482)
        Me.cmdApprovals.Name = "cmdApprovals"
        Me.cmdApprovals.Size = New System.Drawing.Size(186, 26)
        Me.cmdApprovals.TabIndex = 20
        Me.cmdApprovals.Text = "Medical approvals"
        Me.cmdApprovals.UseVisualStyleBackColor = True
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.Panel18)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.TabIndex = 4
        Me.TabPage13.Text = "General notes"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.Label52)
        Me.Panel18.Controls.Add(Me.txtGeneralNotes)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.TabIndex = 0
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel18.AutoScroll = True
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(10, 13)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(116, 16)
        Me.Label52.TabIndex = 0
        Me.Label52.Text = "General notes"
        '
        'txtGeneralNotes
        '
        Me.txtGeneralNotes.Location = New System.Drawing.Point(130, 10)
        Me.txtGeneralNotes.Name = "txtGeneralNotes"
        Me.txtGeneralNotes.Size = New System.Drawing.Size(660, 400)
        Me.txtGeneralNotes.TabIndex = 1
        Me.txtGeneralNotes.Multiline = True
        Me.txtGeneralNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.Panel19)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.TabIndex = 5
        Me.TabPage14.Text = "Sensitive notes"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'Panel19
        '
        Me.Panel19.Controls.Add(Me.Label66)
        Me.Panel19.Controls.Add(Me.txtSensitive)
        Me.Panel19.Controls.Add(Me.Label67)
        Me.Panel19.Controls.Add(Me.cmdViewothers)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.TabIndex = 0
        Me.Panel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel19.AutoScroll = True
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(10, 13)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(116, 16)
        Me.Label66.TabIndex = 0
        Me.Label66.Text = "Sensitive notes"
        '
        'txtSensitive
        '
        Me.txtSensitive.Location = New System.Drawing.Point(130, 10)
        Me.txtSensitive.Name = "txtSensitive"
        Me.txtSensitive.Size = New System.Drawing.Size(660, 400)
        Me.txtSensitive.TabIndex = 1
        Me.txtSensitive.Multiline = True
        Me.txtSensitive.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(130, 420)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(660, 20)
        Me.Label67.TabIndex = 2
        Me.Label67.Visible = False
        '
        'cmdViewothers
        '
        Me.cmdViewothers.Location = New System.Drawing.Point(130, 446)
        Me.cmdViewothers.Name = "cmdViewothers"
        Me.cmdViewothers.Size = New System.Drawing.Size(120, 26)
        Me.cmdViewothers.TabIndex = 3
        Me.cmdViewothers.Text = "View others"
        Me.cmdViewothers.UseVisualStyleBackColor = True
        Me.cmdViewothers.Visible = False
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Panel14)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.TabIndex = 6
        Me.TabPage9.Text = "Events this year"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.grdEvents)
        Me.Panel14.Controls.Add(Me.Label144)
        Me.Panel14.Controls.Add(Me.lblEventtitle14)
        Me.Panel14.Controls.Add(Me.Label145)
        Me.Panel14.Controls.Add(Me.lblEventdates14)
        Me.Panel14.Controls.Add(Me.Label146)
        Me.Panel14.Controls.Add(Me.lblEventTIC14)
        Me.Panel14.Controls.Add(Me.Label147)
        Me.Panel14.Controls.Add(Me.lblEventlocation14)
        Me.Panel14.Controls.Add(Me.Label148)
        Me.Panel14.Controls.Add(Me.txtEventCost14)
        Me.Panel14.Controls.Add(Me.Label149)
        Me.Panel14.Controls.Add(Me.chkEventPaid14)
        Me.Panel14.Controls.Add(Me.Label150)
        Me.Panel14.Controls.Add(Me.chkEventConsent14)
        Me.Panel14.Controls.Add(Me.Label151)
        Me.Panel14.Controls.Add(Me.txtEventComment14)
        Me.Panel14.Controls.Add(Me.Label152)
        Me.Panel14.Controls.Add(Me.txtEventTetanus14)
        Me.Panel14.Controls.Add(Me.Label153)
        Me.Panel14.Controls.Add(Me.txtEventTeacheraide14)
        Me.Panel14.Controls.Add(Me.chkHelper)
        Me.Panel14.Controls.Add(Me.cmdAddEvent14)
        Me.Panel14.Controls.Add(Me.cmdDeletevent)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.TabIndex = 0
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel14.AutoScroll = True
        '
        'grdEvents
        '
        Me.grdEvents.Location = New System.Drawing.Point(10, 10)
        Me.grdEvents.Name = "grdEvents"
        Me.grdEvents.Size = New System.Drawing.Size(380, 500)
        Me.grdEvents.TabIndex = 0
        Me.grdEvents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        '
        'Label144
        '
        Me.Label144.Location = New System.Drawing.Point(400, 13)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(116, 16)
        Me.Label144.TabIndex = 1
        Me.Label144.Text = "Event"
        '
        'lblEventtitle14
        '
        Me.lblEventtitle14.Location = New System.Drawing.Point(520, 10)
        Me.lblEventtitle14.Name = "lblEventtitle14"
        Me.lblEventtitle14.Size = New System.Drawing.Size(220, 20)
        Me.lblEventtitle14.TabIndex = 2
        Me.lblEventtitle14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Label145
        '
        Me.Label145.Location = New System.Drawing.Point(400, 39)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(116, 16)
        Me.Label145.TabIndex = 3
        Me.Label145.Text = "Dates"
        '
        'lblEventdates14
        '
        Me.lblEventdates14.Location = New System.Drawing.Point(520, 36)
        Me.lblEventdates14.Name = "lblEventdates14"
        Me.lblEventdates14.Size = New System.Drawing.Size(220, 20)
        Me.lblEventdates14.TabIndex = 4
        Me.lblEventdates14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Label146
        '
        Me.Label146.Location = New System.Drawing.Point(400, 65)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(116, 16)
        Me.Label146.TabIndex = 5
        Me.Label146.Text = "Teacher in charge"
        '
        'lblEventTIC14
        '
        Me.lblEventTIC14.Location = New System.Drawing.Point(520, 62)
        Me.lblEventTIC14.Name = "lblEventTIC14"
        Me.lblEventTIC14.Size = New System.Drawing.Size(220, 20)
        Me.lblEventTIC14.TabIndex = 6
        Me.lblEventTIC14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Label147
        '
        Me.Label147.Location = New System.Drawing.Point(400, 91)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(116, 16)
        Me.Label147.TabIndex = 7
        Me.Label147.Text = "Location"
        '
        'lblEventlocation14
        '
        Me.lblEventlocation14.Location = New System.Drawing.Point(520, 88)
        Me.lblEventlocation14.Name = "lblEventlocation14"
        Me.lblEventlocation14.Size = New System.Drawing.Size(220, 20)
        Me.lblEventlocation14.TabIndex = 8
        Me.lblEventlocation14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Label148
        '
        Me.Label148.Location = New System.Drawing.Point(400, 117)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(116, 16)
        Me.Label148.TabIndex = 9
        Me.Label148.Text = "Cost"
        '
        'txtEventCost14
        '
        Me.txtEventCost14.Location = New System.Drawing.Point(520, 114)
        Me.txtEventCost14.Name = "txtEventCost14"
        Me.txtEventCost14.Size = New System.Drawing.Size(80, 20)
        Me.txtEventCost14.TabIndex = 10
        '
        'Label149
        '
        Me.Label149.Location = New System.Drawing.Point(400, 143)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(116, 16)
        Me.Label149.TabIndex = 11
        Me.Label149.Text = "Paid"
        '
        'chkEventPaid14
        '
        Me.chkEventPaid14.Location = New System.Drawing.Point(520, 140)
        Me.chkEventPaid14.Name = "chkEventPaid14"
        Me.chkEventPaid14.Size = New System.Drawing.Size(80, 20)
        Me.chkEventPaid14.TabIndex = 12
        '
        'Label150
        '
        Me.Label150.Location = New System.Drawing.Point(400, 169)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(116, 16)
        Me.Label150.TabIndex = 13
        Me.Label150.Text = "Consent form"
        '
        'chkEventConsent14
        '
        Me.chkEventConsent14.Location = New System.Drawing.Point(520, 166)
        Me.chkEventConsent14.Name = "chkEventConsent14"
        Me.chkEventConsent14.Size = New System.Drawing.Size(80, 20)
        Me.chkEventConsent14.TabIndex = 14
        '
        'Label151
        '
        Me.Label151.Location = New System.Drawing.Point(400, 195)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(116, 16)
        Me.Label151.TabIndex = 15
        Me.Label151.Text = "Comment"
        '
        'txtEventComment14
        '
        Me.txtEventComment14.Location = New System.Drawing.Point(520, 192)
        Me.txtEventComment14.Name = "txtEventComment14"
        Me.txtEventComment14.Size = New System.Drawing.Size(220, 60)
        Me.txtEventComment14.TabIndex = 16
        Me.txtEventComment14.Multiline = True
        Me.txtEventComment14.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Label152
        '
        Me.Label152.Location = New System.Drawing.Point(400, 261)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(116, 16)
        Me.Label152.TabIndex = 17
        Me.Label152.Text = "Tetanus"
        '
        'txtEventTetanus14
        '
        Me.txtEventTetanus14.Location = New System.Drawing.Point(520, 258)
        Me.txtEventTetanus14.Name = "txtEventTetanus14"
        Me.txtEventTetanus14.Size = New System.Drawing.Size(100, 20)
        Me.txtEventTetanus14.TabIndex = 18
        '
        'Label153
        '
        Me.Label153.Location = New System.Drawing.Point(400, 287)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(116, 16)
        Me.Label153.TabIndex = 19
        Me.Label153.Text = "Teacher aide"
        '
        'txtEventTeacheraide14
        '
        Me.txtEventTeacheraide14.Location = New System.Drawing.Point(520, 284)
        Me.txtEventTeacheraide14.Name = "txtEventTeacheraide14"
        Me.txtEventTeacheraide14.Size = New System.Drawing.Size(220, 20)
        Me.txtEventTeacheraide14.TabIndex = 20
        '
        'chkHelper
        '
        Me.chkHelper.Location = New System.Drawing.Point(520, 310)
        Me.chkHelper.Name = "chkHelper"
        Me.chkHelper.Size = New System.Drawing.Size(100, 20)
        Me.chkHelper.TabIndex = 21
        Me.chkHelper.Text = "Helper"
        Me.chkHelper.UseVisualStyleBackColor = True
        '
        'cmdAddEvent14
        '
        Me.cmdAddEvent14.Location = New System.Drawing.Point(520, 344)
        Me.cmdAddEvent14.Name = "cmdAddEvent14"
        Me.cmdAddEvent14.Size = New System.Drawing.Size(110, 28)
        Me.cmdAddEvent14.TabIndex = 22
        Me.cmdAddEvent14.Text = "Add event"
        Me.cmdAddEvent14.UseVisualStyleBackColor = True
        '
        'cmdDeletevent
        '
        Me.cmdDeletevent.Location = New System.Drawing.Point(636, 344)
        Me.cmdDeletevent.Name = "cmdDeletevent"
        Me.cmdDeletevent.Size = New System.Drawing.Size(110, 28)
        Me.cmdDeletevent.TabIndex = 23
        Me.cmdDeletevent.Text = "Remove event"
        Me.cmdDeletevent.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Panel15)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.TabIndex = 7
        Me.TabPage10.Text = "Events all years"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.grdAll)
        Me.Panel15.Controls.Add(Me.Label33)
        Me.Panel15.Controls.Add(Me.lblETitle)
        Me.Panel15.Controls.Add(Me.Label35)
        Me.Panel15.Controls.Add(Me.lblEDates)
        Me.Panel15.Controls.Add(Me.Label36)
        Me.Panel15.Controls.Add(Me.lblETIC)
        Me.Panel15.Controls.Add(Me.Label37)
        Me.Panel15.Controls.Add(Me.lblELoc)
        Me.Panel15.Controls.Add(Me.Label49)
        Me.Panel15.Controls.Add(Me.lblECost)
        Me.Panel15.Controls.Add(Me.Label50)
        Me.Panel15.Controls.Add(Me.lblETAide)
        Me.Panel15.Controls.Add(Me.Label51)
        Me.Panel15.Controls.Add(Me.txtEComment)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.TabIndex = 0
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel15.AutoScroll = True
        '
        'grdAll
        '
        Me.grdAll.Location = New System.Drawing.Point(10, 10)
        Me.grdAll.Name = "grdAll"
        Me.grdAll.Size = New System.Drawing.Size(480, 500)
        Me.grdAll.TabIndex = 0
        Me.grdAll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(500, 13)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(116, 16)
        Me.Label33.TabIndex = 1
        Me.Label33.Text = "Event"
        '
        'lblETitle
        '
        Me.lblETitle.Location = New System.Drawing.Point(620, 10)
        Me.lblETitle.Name = "lblETitle"
        Me.lblETitle.Size = New System.Drawing.Size(200, 20)
        Me.lblETitle.TabIndex = 2
        Me.lblETitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(500, 39)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(116, 16)
        Me.Label35.TabIndex = 3
        Me.Label35.Text = "Dates"
        '
        'lblEDates
        '
        Me.lblEDates.Location = New System.Drawing.Point(620, 36)
        Me.lblEDates.Name = "lblEDates"
        Me.lblEDates.Size = New System.Drawing.Size(200, 20)
        Me.lblEDates.TabIndex = 4
        Me.lblEDates.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(500, 65)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(116, 16)
        Me.Label36.TabIndex = 5
        Me.Label36.Text = "Teacher in charge"
        '
        'lblETIC
        '
        Me.lblETIC.Location = New System.Drawing.Point(620, 62)
        Me.lblETIC.Name = "lblETIC"
        Me.lblETIC.Size = New System.Drawing.Size(200, 20)
        Me.lblETIC.TabIndex = 6
        Me.lblETIC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(500, 91)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(116, 16)
        Me.Label37.TabIndex = 7
        Me.Label37.Text = "Location"
        '
        'lblELoc
        '
        Me.lblELoc.Location = New System.Drawing.Point(620, 88)
        Me.lblELoc.Name = "lblELoc"
        Me.lblELoc.Size = New System.Drawing.Size(200, 20)
        Me.lblELoc.TabIndex = 8
        Me.lblELoc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(500, 117)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(116, 16)
        Me.Label49.TabIndex = 9
        Me.Label49.Text = "Cost"
        '
        'lblECost
        '
        Me.lblECost.Location = New System.Drawing.Point(620, 114)
        Me.lblECost.Name = "lblECost"
        Me.lblECost.Size = New System.Drawing.Size(200, 20)
        Me.lblECost.TabIndex = 10
        Me.lblECost.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(500, 143)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(116, 16)
        Me.Label50.TabIndex = 11
        Me.Label50.Text = "Teacher aide"
        '
        'lblETAide
        '
        Me.lblETAide.Location = New System.Drawing.Point(620, 140)
        Me.lblETAide.Name = "lblETAide"
        Me.lblETAide.Size = New System.Drawing.Size(200, 20)
        Me.lblETAide.TabIndex = 12
        Me.lblETAide.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(500, 169)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(116, 16)
        Me.Label51.TabIndex = 13
        Me.Label51.Text = "Comment"
        '
        'txtEComment
        '
        Me.txtEComment.Location = New System.Drawing.Point(620, 166)
        Me.txtEComment.Name = "txtEComment"
        Me.txtEComment.Size = New System.Drawing.Size(200, 60)
        Me.txtEComment.TabIndex = 14
        Me.txtEComment.ReadOnly = True
        Me.txtEComment.Multiline = True
        Me.txtEComment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel6)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.TabIndex = 8
        Me.TabPage1.Text = "Action plan / goals"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label105)
        Me.Panel6.Controls.Add(Me.PicPhotograph)
        Me.Panel6.Controls.Add(Me.Label92)
        Me.Panel6.Controls.Add(Me.picSignature)
        Me.Panel6.Controls.Add(Me.Label94)
        Me.Panel6.Controls.Add(Me.picFootprint)
        Me.Panel6.Controls.Add(Me.Label106)
        Me.Panel6.Controls.Add(Me.TabControl2)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.TabIndex = 0
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.AutoScroll = True
        '
        'Label105
        '
        Me.Label105.Location = New System.Drawing.Point(10, 10)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(150, 16)
        Me.Label105.TabIndex = 0
        Me.Label105.Text = "Photograph"
        '
        'PicPhotograph
        '
        Me.PicPhotograph.Location = New System.Drawing.Point(10, 28)
        Me.PicPhotograph.Name = "PicPhotograph"
        Me.PicPhotograph.Size = New System.Drawing.Size(150, 150)
        Me.PicPhotograph.TabIndex = 1
        Me.PicPhotograph.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPhotograph.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'Label92
        '
        Me.Label92.Location = New System.Drawing.Point(10, 186)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(150, 16)
        Me.Label92.TabIndex = 2
        Me.Label92.Text = "Signature"
        '
        'picSignature
        '
        Me.picSignature.Location = New System.Drawing.Point(10, 204)
        Me.picSignature.Name = "picSignature"
        Me.picSignature.Size = New System.Drawing.Size(150, 150)
        Me.picSignature.TabIndex = 3
        Me.picSignature.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSignature.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'Label94
        '
        Me.Label94.Location = New System.Drawing.Point(10, 362)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(150, 16)
        Me.Label94.TabIndex = 4
        Me.Label94.Text = "Footprint"
        '
        'picFootprint
        '
        Me.picFootprint.Location = New System.Drawing.Point(10, 380)
        Me.picFootprint.Name = "picFootprint"
        Me.picFootprint.Size = New System.Drawing.Size(150, 150)
        Me.picFootprint.TabIndex = 5
        Me.picFootprint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picFootprint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'Label106
        '
        Me.Label106.Location = New System.Drawing.Point(0, 0)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(10, 10)
        Me.Label106.TabIndex = 6
        Me.Label106.Visible = False
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Location = New System.Drawing.Point(393, 29)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.Size = New System.Drawing.Size(343, 552)
        Me.TabControl2.TabIndex = 7
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "Strengths"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.grdStrengths)
        Me.Panel1.Controls.Add(Me.lblStrengths)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 0
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.AutoScroll = True
        '
        'grdStrengths
        '
        Me.grdStrengths.Location = New System.Drawing.Point(6, 6)
        Me.grdStrengths.Name = "grdStrengths"
        Me.grdStrengths.Size = New System.Drawing.Size(320, 500)
        Me.grdStrengths.TabIndex = 0
        Me.grdStrengths.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        '
        'lblStrengths
        '
        Me.lblStrengths.Location = New System.Drawing.Point(0, 0)
        Me.lblStrengths.Name = "lblStrengths"
        Me.lblStrengths.Size = New System.Drawing.Size(10, 10)
        Me.lblStrengths.TabIndex = 1
        Me.lblStrengths.Visible = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "Roles"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.grdRoles)
        Me.Panel3.Controls.Add(Me.lblRoles)
        Me.Panel3.Controls.Add(Me.PictureBox3)
        Me.Panel3.Controls.Add(Me.PictureBox4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.TabIndex = 0
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.AutoScroll = True
        '
        'grdRoles
        '
        Me.grdRoles.Location = New System.Drawing.Point(6, 6)
        Me.grdRoles.Name = "grdRoles"
        Me.grdRoles.Size = New System.Drawing.Size(320, 500)
        Me.grdRoles.TabIndex = 0
        Me.grdRoles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        '
        'lblRoles
        '
        Me.lblRoles.Location = New System.Drawing.Point(0, 0)
        Me.lblRoles.Name = "lblRoles"
        Me.lblRoles.Size = New System.Drawing.Size(10, 10)
        Me.lblRoles.TabIndex = 1
        Me.lblRoles.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(13, 13)
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.Visible = False
        Me.PictureBox3.Image = New System.Drawing.Bitmap(13, 13)
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(13, 13)
        Me.PictureBox4.TabIndex = 3
        Me.PictureBox4.Visible = False
        Me.PictureBox4.Image = New System.Drawing.Bitmap(13, 13)
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.TabIndex = 2
        Me.TabPage4.Text = "Goals"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label25)
        Me.Panel4.Controls.Add(Me.grdIndividual)
        Me.Panel4.Controls.Add(Me.Panel7)
        Me.Panel4.Controls.Add(Me.grdWithin)
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Controls.Add(Me.grdWithout)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.txtNegatives)
        Me.Panel4.Controls.Add(Me.Label21)
        Me.Panel4.Controls.Add(Me.txtTcomment)
        Me.Panel4.Controls.Add(Me.cmdReset)
        Me.Panel4.Controls.Add(Me.lblGoals)
        Me.Panel4.Controls.Add(Me.Label26)
        Me.Panel4.Controls.Add(Me.Label27)
        Me.Panel4.Controls.Add(Me.Label28)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.TabIndex = 0
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.AutoScroll = True
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(6, 6)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(330, 16)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Individual goals"
        '
        'grdIndividual
        '
        Me.grdIndividual.Location = New System.Drawing.Point(6, 24)
        Me.grdIndividual.Name = "grdIndividual"
        Me.grdIndividual.Size = New System.Drawing.Size(330, 240)
        Me.grdIndividual.TabIndex = 1
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label30)
        Me.Panel7.Location = New System.Drawing.Point(346, 4)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(340, 20)
        Me.Panel7.TabIndex = 2
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(0, 2)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(300, 16)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Within goals"
        '
        'grdWithin
        '
        Me.grdWithin.Location = New System.Drawing.Point(346, 24)
        Me.grdWithin.Name = "grdWithin"
        Me.grdWithin.Size = New System.Drawing.Size(340, 240)
        Me.grdWithin.TabIndex = 3
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Label29)
        Me.Panel8.Location = New System.Drawing.Point(6, 270)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(330, 20)
        Me.Panel8.TabIndex = 4
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(0, 2)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(300, 16)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Without goals"
        '
        'grdWithout
        '
        Me.grdWithout.Location = New System.Drawing.Point(6, 290)
        Me.grdWithout.Name = "grdWithout"
        Me.grdWithout.Size = New System.Drawing.Size(330, 230)
        Me.grdWithout.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(346, 277)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(116, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Negatives"
        '
        'txtNegatives
        '
        Me.txtNegatives.Location = New System.Drawing.Point(466, 274)
        Me.txtNegatives.Name = "txtNegatives"
        Me.txtNegatives.Size = New System.Drawing.Size(220, 90)
        Me.txtNegatives.TabIndex = 7
        Me.txtNegatives.Multiline = True
        Me.txtNegatives.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(346, 373)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(116, 16)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "Teacher comment"
        '
        'txtTcomment
        '
        Me.txtTcomment.Location = New System.Drawing.Point(466, 370)
        Me.txtTcomment.Name = "txtTcomment"
        Me.txtTcomment.Size = New System.Drawing.Size(220, 90)
        Me.txtTcomment.TabIndex = 9
        Me.txtTcomment.Multiline = True
        Me.txtTcomment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'cmdReset
        '
        Me.cmdReset.Location = New System.Drawing.Point(466, 480)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(120, 28)
        Me.cmdReset.TabIndex = 10
        Me.cmdReset.Text = "Reset goals"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'lblGoals
        '
        Me.lblGoals.Location = New System.Drawing.Point(0, 0)
        Me.lblGoals.Name = "lblGoals"
        Me.lblGoals.Size = New System.Drawing.Size(10, 10)
        Me.lblGoals.TabIndex = 11
        Me.lblGoals.Visible = False
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(0, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(10, 10)
        Me.Label26.TabIndex = 12
        Me.Label26.Visible = False
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(0, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(10, 10)
        Me.Label27.TabIndex = 13
        Me.Label27.Visible = False
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(0, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(10, 10)
        Me.Label28.TabIndex = 14
        Me.Label28.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PictureBox5)
        Me.Panel2.Controls.Add(Me.Label65)
        Me.Panel2.Controls.Add(Me.vsfStudents)
        Me.Panel2.Controls.Add(Me.lstUpdate)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.TabIndex = 1
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Width = 280
        '
        'PictureBox5
        '
        Me.PictureBox5.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox5.TabIndex = 0
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(30, 5)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(200, 16)
        Me.Label65.TabIndex = 1
        Me.Label65.Text = "Students"
        '
        'vsfStudents
        '
        Me.vsfStudents.Location = New System.Drawing.Point(0, 28)
        Me.vsfStudents.Name = "vsfStudents"
        Me.vsfStudents.Size = New System.Drawing.Size(280, 640)
        Me.vsfStudents.TabIndex = 2
        Me.vsfStudents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'lstUpdate
        '
        Me.lstUpdate.Location = New System.Drawing.Point(0, 28)
        Me.lstUpdate.Name = "lstUpdate"
        Me.lstUpdate.Size = New System.Drawing.Size(280, 640)
        Me.lstUpdate.TabIndex = 3
        Me.lstUpdate.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstUpdate.Visible = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lblTop)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.TabIndex = 2
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Height = 25
        '
        'lblTop
        '
        Me.lblTop.Name = "lblTop"
        Me.lblTop.TabIndex = 0
        Me.lblTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ofd1
        '
        Me.ofd1.FileName = ""
        '
        'frmOEStudents
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 720)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "frmOEStudents"
        Me.Text = "Students"
        Me.Panel8.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage15.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

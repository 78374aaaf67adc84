Partial Class frmOEConfig
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOEConfig))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdDocuments = New System.Windows.Forms.Button
        Me.vsbar1 = New System.Windows.Forms.VScrollBar
        Me.cmdPhotos = New System.Windows.Forms.Button
        Me.cmdGoals = New System.Windows.Forms.Button
        Me.cmdSap = New System.Windows.Forms.Button
        Me.cmdHazards = New System.Windows.Forms.Button
        Me.cmdDocs = New System.Windows.Forms.Button
        Me.cmdCriticals = New System.Windows.Forms.Button
        Me.cmdPhones = New System.Windows.Forms.Button
        Me.cmdRisks = New System.Windows.Forms.Button
        Me.cmdLogo = New System.Windows.Forms.Button
        Me.cmdRams = New System.Windows.Forms.Button
        Me.cmdOthers = New System.Windows.Forms.Button
        Me.cmdTimes = New System.Windows.Forms.Button
        Me.cmdEmails = New System.Windows.Forms.Button
        Me.cmdLinks = New System.Windows.Forms.Button
        Me.cmdUsers = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.TabConfig = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.txtCoordinator = New System.Windows.Forms.TextBox
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.txtProvider = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.txtCMPath = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.optNeither = New System.Windows.Forms.RadioButton
        Me.optKamar = New System.Windows.Forms.RadioButton
        Me.optMUSAC = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.txtUseremail = New System.Windows.Forms.TextBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.grdUsers = New FlexCell.Grid
        Me.chkUsers = New System.Windows.Forms.CheckBox
        Me.chkVisidocs = New System.Windows.Forms.CheckBox
        Me.lblPassword = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtEntrycode = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Panel27 = New System.Windows.Forms.Panel
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.cmbAlarm = New System.Windows.Forms.ComboBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.chkAlarm = New System.Windows.Forms.CheckBox
        Me.vsfSched = New FlexCell.Grid
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.grdSignposts = New FlexCell.Grid
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.grdUserdocs = New FlexCell.Grid
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.Label87 = New System.Windows.Forms.Label
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.chkSAP = New System.Windows.Forms.CheckBox
        Me.chkRisks = New System.Windows.Forms.CheckBox
        Me.chkHazards = New System.Windows.Forms.CheckBox
        Me.Label86 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtPrincipal = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.TabPage19 = New System.Windows.Forms.TabPage
        Me.TabControl4 = New System.Windows.Forms.TabControl
        Me.TabPage29 = New System.Windows.Forms.TabPage
        Me.Panel28 = New System.Windows.Forms.Panel
        Me.TabPage30 = New System.Windows.Forms.TabPage
        Me.Panel29 = New System.Windows.Forms.Panel
        Me.grdpeople = New FlexCell.Grid
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmdSavechanges = New System.Windows.Forms.Button
        Me.cmdDown = New System.Windows.Forms.Button
        Me.cmdUp = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtStrategy = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lstStrategies = New System.Windows.Forms.ListBox
        Me.txtFactor = New System.Windows.Forms.TextBox
        Me.TabPage31 = New System.Windows.Forms.TabPage
        Me.Panel30 = New System.Windows.Forms.Panel
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.Grid1 = New FlexCell.Grid
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabPage13 = New System.Windows.Forms.TabPage
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.TabControl3 = New System.Windows.Forms.TabControl
        Me.TabPage25 = New System.Windows.Forms.TabPage
        Me.Panel24 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Button7 = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.Button8 = New System.Windows.Forms.Button
        Me.cmdSelectLogo = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.TabPage26 = New System.Windows.Forms.TabPage
        Me.Panel25 = New System.Windows.Forms.Panel
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Button11 = New System.Windows.Forms.Button
        Me.Label67 = New System.Windows.Forms.Label
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.picLogo2 = New System.Windows.Forms.PictureBox
        Me.Button15 = New System.Windows.Forms.Button
        Me.TabPage14 = New System.Windows.Forms.TabPage
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.optSet3 = New System.Windows.Forms.RadioButton
        Me.optSet2 = New System.Windows.Forms.RadioButton
        Me.optSet1 = New System.Windows.Forms.RadioButton
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage15 = New System.Windows.Forms.TabPage
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.grdGovtRisks = New FlexCell.Grid
        Me.TabPage16 = New System.Windows.Forms.TabPage
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.grdAlternative = New FlexCell.Grid
        Me.TabPage17 = New System.Windows.Forms.TabPage
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.grdOurRisks = New FlexCell.Grid
        Me.TabPage23 = New System.Windows.Forms.TabPage
        Me.Panel21 = New System.Windows.Forms.Panel
        Me.Panel22 = New System.Windows.Forms.Panel
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.grdRisklevels = New FlexCell.Grid
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.grdDocsattached = New FlexCell.Grid
        Me.Label54 = New System.Windows.Forms.Label
        Me.lstRisks = New System.Windows.Forms.ListBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TabPage18 = New System.Windows.Forms.TabPage
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.grdPhones = New FlexCell.Grid
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtGear5 = New System.Windows.Forms.TextBox
        Me.txtGear10 = New System.Windows.Forms.TextBox
        Me.txtGear9 = New System.Windows.Forms.TextBox
        Me.txtGear4 = New System.Windows.Forms.TextBox
        Me.txtGear8 = New System.Windows.Forms.TextBox
        Me.txtGear7 = New System.Windows.Forms.TextBox
        Me.txtGear3 = New System.Windows.Forms.TextBox
        Me.txtGear6 = New System.Windows.Forms.TextBox
        Me.txtGear2 = New System.Windows.Forms.TextBox
        Me.txtGear1 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtRisk10 = New System.Windows.Forms.TextBox
        Me.txtRisk9 = New System.Windows.Forms.TextBox
        Me.txtRisk8 = New System.Windows.Forms.TextBox
        Me.txtRisk7 = New System.Windows.Forms.TextBox
        Me.txtRisk6 = New System.Windows.Forms.TextBox
        Me.txtRisk5 = New System.Windows.Forms.TextBox
        Me.txtRisk4 = New System.Windows.Forms.TextBox
        Me.txtRisk3 = New System.Windows.Forms.TextBox
        Me.txtRisk2 = New System.Windows.Forms.TextBox
        Me.txtDetail5 = New System.Windows.Forms.TextBox
        Me.txtDetail10 = New System.Windows.Forms.TextBox
        Me.txtRisk1 = New System.Windows.Forms.TextBox
        Me.txtDetail9 = New System.Windows.Forms.TextBox
        Me.txtDetail4 = New System.Windows.Forms.TextBox
        Me.txtDetail8 = New System.Windows.Forms.TextBox
        Me.txtDetail7 = New System.Windows.Forms.TextBox
        Me.txtDetail3 = New System.Windows.Forms.TextBox
        Me.txtDetail6 = New System.Windows.Forms.TextBox
        Me.txtDetail2 = New System.Windows.Forms.TextBox
        Me.txtDetail1 = New System.Windows.Forms.TextBox
        Me.Label174 = New System.Windows.Forms.Label
        Me.TabPage20 = New System.Windows.Forms.TabPage
        Me.Panel19 = New System.Windows.Forms.Panel
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtDocs2 = New System.Windows.Forms.TextBox
        Me.txtDocs1 = New System.Windows.Forms.TextBox
        Me.grdCompetencies = New FlexCell.Grid
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.TabPage21 = New System.Windows.Forms.TabPage
        Me.Panel20 = New System.Windows.Forms.Panel
        Me.grdHazards = New FlexCell.Grid
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.TabPage22 = New System.Windows.Forms.TabPage
        Me.grdSAP = New FlexCell.Grid
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.TabPage24 = New System.Windows.Forms.TabPage
        Me.Panel23 = New System.Windows.Forms.Panel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.grdIndividual = New FlexCell.Grid
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.grdWithout = New FlexCell.Grid
        Me.grdWithin = New FlexCell.Grid
        Me.TabPage27 = New System.Windows.Forms.TabPage
        Me.Panel26 = New System.Windows.Forms.Panel
        Me.Label79 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.txtStaffdir = New System.Windows.Forms.TextBox
        Me.cmbStaffformat = New System.Windows.Forms.ComboBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.txtFootprintsdir = New System.Windows.Forms.TextBox
        Me.cmbFootformat = New System.Windows.Forms.ComboBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtSigdir = New System.Windows.Forms.TextBox
        Me.cmbSignatureformat = New System.Windows.Forms.ComboBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtPhotoDir = New System.Windows.Forms.TextBox
        Me.cmbPhotoformat = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.TabPage28 = New System.Windows.Forms.TabPage
        Me.Panel31 = New System.Windows.Forms.Panel
        Me.Button488 = New System.Windows.Forms.Button
        Me.Button355 = New System.Windows.Forms.Button
        Me.Button300 = New System.Windows.Forms.Button
        Me.cmdApproval0 = New System.Windows.Forms.Button
        Me.cmd1Approval2 = New System.Windows.Forms.Button
        Me.Button455 = New System.Windows.Forms.Button
        Me.Button466 = New System.Windows.Forms.Button
        Me.cmdApproval1 = New System.Windows.Forms.Button
        Me.Button255 = New System.Windows.Forms.Button
        Me.Button266 = New System.Windows.Forms.Button
        Me.Button177 = New System.Windows.Forms.Button
        Me.Button277 = New System.Windows.Forms.Button
        Me.Button188 = New System.Windows.Forms.Button
        Me.Button222 = New System.Windows.Forms.Button
        Me.Button311 = New System.Windows.Forms.Button
        Me.Button233 = New System.Windows.Forms.Button
        Me.Button533 = New System.Windows.Forms.Button
        Me.Button244 = New System.Windows.Forms.Button
        Me.Button299 = New System.Windows.Forms.Button
        Me.Button199 = New System.Windows.Forms.Button
        Me.Button522 = New System.Windows.Forms.Button
        Me.Button200 = New System.Windows.Forms.Button
        Me.Button288 = New System.Windows.Forms.Button
        Me.Button211 = New System.Windows.Forms.Button
        Me.Button344 = New System.Windows.Forms.Button
        Me.Button499 = New System.Windows.Forms.Button
        Me.Button333 = New System.Windows.Forms.Button
        Me.Button500 = New System.Windows.Forms.Button
        Me.Button322 = New System.Windows.Forms.Button
        Me.Button303 = New System.Windows.Forms.Button
        Me.Button511 = New System.Windows.Forms.Button
        Me.Button399 = New System.Windows.Forms.Button
        Me.Button444 = New System.Windows.Forms.Button
        Me.Button388 = New System.Windows.Forms.Button
        Me.Button377 = New System.Windows.Forms.Button
        Me.Button366 = New System.Windows.Forms.Button
        Me.Button477 = New System.Windows.Forms.Button
        Me.Button433 = New System.Windows.Forms.Button
        Me.Button400 = New System.Windows.Forms.Button
        Me.Button422 = New System.Windows.Forms.Button
        Me.Button411 = New System.Windows.Forms.Button
        Me.Label91 = New System.Windows.Forms.Label
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TabConfig.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabControl4.SuspendLayout()
        Me.TabPage29.SuspendLayout()
        Me.TabPage30.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage31.SuspendLayout()
        Me.Panel30.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage25.SuspendLayout()
        Me.Panel24.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage26.SuspendLayout()
        Me.Panel25.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage14.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.TabPage23.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.TabPage18.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.TabPage20.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.TabPage21.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.TabPage22.SuspendLayout()
        Me.TabPage24.SuspendLayout()
        Me.Panel23.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage27.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage28.SuspendLayout()
        Me.Panel31.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1028, 714)
        Me.SplitContainer1.SplitterDistance = 192
        Me.SplitContainer1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdDocuments)
        Me.Panel1.Controls.Add(Me.vsbar1)
        Me.Panel1.Controls.Add(Me.cmdPhotos)
        Me.Panel1.Controls.Add(Me.cmdGoals)
        Me.Panel1.Controls.Add(Me.cmdSap)
        Me.Panel1.Controls.Add(Me.cmdHazards)
        Me.Panel1.Controls.Add(Me.cmdDocs)
        Me.Panel1.Controls.Add(Me.cmdCriticals)
        Me.Panel1.Controls.Add(Me.cmdPhones)
        Me.Panel1.Controls.Add(Me.cmdRisks)
        Me.Panel1.Controls.Add(Me.cmdLogo)
        Me.Panel1.Controls.Add(Me.cmdRams)
        Me.Panel1.Controls.Add(Me.cmdOthers)
        Me.Panel1.Controls.Add(Me.cmdTimes)
        Me.Panel1.Controls.Add(Me.cmdEmails)
        Me.Panel1.Controls.Add(Me.cmdLinks)
        Me.Panel1.Controls.Add(Me.cmdUsers)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(192, 714)
        Me.Panel1.TabIndex = 0
        '
        'cmdDocuments
        '
        Me.cmdDocuments.Location = New System.Drawing.Point(12, 610)
        Me.cmdDocuments.Name = "cmdDocuments"
        Me.cmdDocuments.Size = New System.Drawing.Size(137, 36)
        Me.cmdDocuments.TabIndex = 17
        Me.cmdDocuments.Text = "Visible Documents"
        Me.cmdDocuments.UseVisualStyleBackColor = True
        '
        'vsbar1
        '
        Me.vsbar1.Location = New System.Drawing.Point(161, 12)
        Me.vsbar1.Maximum = 20
        Me.vsbar1.Name = "vsbar1"
        Me.vsbar1.Size = New System.Drawing.Size(19, 382)
        Me.vsbar1.TabIndex = 16
        '
        'cmdPhotos
        '
        Me.cmdPhotos.Location = New System.Drawing.Point(12, 568)
        Me.cmdPhotos.Name = "cmdPhotos"
        Me.cmdPhotos.Size = New System.Drawing.Size(137, 36)
        Me.cmdPhotos.TabIndex = 15
        Me.cmdPhotos.Text = "Photograph Directories"
        Me.cmdPhotos.UseVisualStyleBackColor = True
        '
        'cmdGoals
        '
        Me.cmdGoals.Location = New System.Drawing.Point(12, 526)
        Me.cmdGoals.Name = "cmdGoals"
        Me.cmdGoals.Size = New System.Drawing.Size(137, 36)
        Me.cmdGoals.TabIndex = 14
        Me.cmdGoals.Text = "Action Plan / Goals"
        Me.cmdGoals.UseVisualStyleBackColor = True
        '
        'cmdSap
        '
        Me.cmdSap.Location = New System.Drawing.Point(12, 484)
        Me.cmdSap.Name = "cmdSap"
        Me.cmdSap.Size = New System.Drawing.Size(137, 36)
        Me.cmdSap.TabIndex = 13
        Me.cmdSap.Text = "SAP entries"
        Me.cmdSap.UseVisualStyleBackColor = True
        '
        'cmdHazards
        '
        Me.cmdHazards.Location = New System.Drawing.Point(12, 442)
        Me.cmdHazards.Name = "cmdHazards"
        Me.cmdHazards.Size = New System.Drawing.Size(137, 36)
        Me.cmdHazards.TabIndex = 12
        Me.cmdHazards.Text = "Hazards register"
        Me.cmdHazards.UseVisualStyleBackColor = True
        '
        'cmdDocs
        '
        Me.cmdDocs.Location = New System.Drawing.Point(12, 400)
        Me.cmdDocs.Name = "cmdDocs"
        Me.cmdDocs.Size = New System.Drawing.Size(137, 36)
        Me.cmdDocs.TabIndex = 11
        Me.cmdDocs.Text = "RAMS :Docs and guidelines"
        Me.cmdDocs.UseVisualStyleBackColor = True
        '
        'cmdCriticals
        '
        Me.cmdCriticals.Location = New System.Drawing.Point(12, 358)
        Me.cmdCriticals.Name = "cmdCriticals"
        Me.cmdCriticals.Size = New System.Drawing.Size(137, 36)
        Me.cmdCriticals.TabIndex = 10
        Me.cmdCriticals.Text = "RAMS : Critical Incident Management"
        Me.cmdCriticals.UseVisualStyleBackColor = True
        '
        'cmdPhones
        '
        Me.cmdPhones.Location = New System.Drawing.Point(12, 278)
        Me.cmdPhones.Name = "cmdPhones"
        Me.cmdPhones.Size = New System.Drawing.Size(137, 36)
        Me.cmdPhones.TabIndex = 9
        Me.cmdPhones.Text = "Emergency Phone Numbers"
        Me.cmdPhones.UseVisualStyleBackColor = True
        '
        'cmdRisks
        '
        Me.cmdRisks.Location = New System.Drawing.Point(12, 240)
        Me.cmdRisks.Name = "cmdRisks"
        Me.cmdRisks.Size = New System.Drawing.Size(137, 32)
        Me.cmdRisks.TabIndex = 8
        Me.cmdRisks.Text = "Levels of Risk"
        Me.cmdRisks.UseVisualStyleBackColor = True
        '
        'cmdLogo
        '
        Me.cmdLogo.Location = New System.Drawing.Point(12, 202)
        Me.cmdLogo.Name = "cmdLogo"
        Me.cmdLogo.Size = New System.Drawing.Size(137, 32)
        Me.cmdLogo.TabIndex = 7
        Me.cmdLogo.Text = "Document Logos"
        Me.cmdLogo.UseVisualStyleBackColor = True
        '
        'cmdRams
        '
        Me.cmdRams.Location = New System.Drawing.Point(12, 320)
        Me.cmdRams.Name = "cmdRams"
        Me.cmdRams.Size = New System.Drawing.Size(137, 32)
        Me.cmdRams.TabIndex = 6
        Me.cmdRams.Text = "RAMS"
        Me.cmdRams.UseVisualStyleBackColor = True
        '
        'cmdOthers
        '
        Me.cmdOthers.Location = New System.Drawing.Point(12, 88)
        Me.cmdOthers.Name = "cmdOthers"
        Me.cmdOthers.Size = New System.Drawing.Size(137, 32)
        Me.cmdOthers.TabIndex = 5
        Me.cmdOthers.Text = "Other default settings"
        Me.cmdOthers.UseVisualStyleBackColor = True
        '
        'cmdTimes
        '
        Me.cmdTimes.Location = New System.Drawing.Point(12, 164)
        Me.cmdTimes.Name = "cmdTimes"
        Me.cmdTimes.Size = New System.Drawing.Size(137, 32)
        Me.cmdTimes.TabIndex = 4
        Me.cmdTimes.Text = "Meeting Times"
        Me.cmdTimes.UseVisualStyleBackColor = True
        '
        'cmdEmails
        '
        Me.cmdEmails.Location = New System.Drawing.Point(12, 126)
        Me.cmdEmails.Name = "cmdEmails"
        Me.cmdEmails.Size = New System.Drawing.Size(137, 32)
        Me.cmdEmails.TabIndex = 3
        Me.cmdEmails.Text = "Sending emails"
        Me.cmdEmails.UseVisualStyleBackColor = True
        '
        'cmdLinks
        '
        Me.cmdLinks.Location = New System.Drawing.Point(12, 50)
        Me.cmdLinks.Name = "cmdLinks"
        Me.cmdLinks.Size = New System.Drawing.Size(137, 32)
        Me.cmdLinks.TabIndex = 2
        Me.cmdLinks.Text = "Package Links"
        Me.cmdLinks.UseVisualStyleBackColor = True
        '
        'cmdUsers
        '
        Me.cmdUsers.Location = New System.Drawing.Point(12, 12)
        Me.cmdUsers.Name = "cmdUsers"
        Me.cmdUsers.Size = New System.Drawing.Size(137, 32)
        Me.cmdUsers.TabIndex = 1
        Me.cmdUsers.Text = "Users"
        Me.cmdUsers.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(192, 714)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel8)
        Me.Panel2.Controls.Add(Me.TabConfig)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(832, 714)
        Me.Panel2.TabIndex = 0
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(832, 10)
        Me.Panel8.TabIndex = 1
        '
        'TabConfig
        '
        Me.TabConfig.Controls.Add(Me.TabPage1)
        Me.TabConfig.Controls.Add(Me.TabPage2)
        Me.TabConfig.Controls.Add(Me.TabPage3)
        Me.TabConfig.Controls.Add(Me.TabPage4)
        Me.TabConfig.Controls.Add(Me.TabPage5)
        Me.TabConfig.Controls.Add(Me.TabPage6)
        Me.TabConfig.Controls.Add(Me.TabPage7)
        Me.TabConfig.Controls.Add(Me.TabPage13)
        Me.TabConfig.Controls.Add(Me.TabPage14)
        Me.TabConfig.Controls.Add(Me.TabPage18)
        Me.TabConfig.Controls.Add(Me.TabPage12)
        Me.TabConfig.Controls.Add(Me.TabPage20)
        Me.TabConfig.Controls.Add(Me.TabPage21)
        Me.TabConfig.Controls.Add(Me.TabPage22)
        Me.TabConfig.Controls.Add(Me.TabPage24)
        Me.TabConfig.Controls.Add(Me.TabPage27)
        Me.TabConfig.Controls.Add(Me.TabPage28)
        Me.TabConfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabConfig.Location = New System.Drawing.Point(0, 0)
        Me.TabConfig.Name = "TabConfig"
        Me.TabConfig.SelectedIndex = 0
        Me.TabConfig.Size = New System.Drawing.Size(832, 714)
        Me.TabConfig.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(824, 688)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Emails"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(818, 682)
        Me.Panel3.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel4.Controls.Add(Me.txtCoordinator)
        Me.Panel4.Controls.Add(Me.Label93)
        Me.Panel4.Controls.Add(Me.Label92)
        Me.Panel4.Controls.Add(Me.txtProvider)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.txtEmail)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(818, 682)
        Me.Panel4.TabIndex = 0
        '
        'txtCoordinator
        '
        Me.txtCoordinator.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCoordinator.Location = New System.Drawing.Point(24, 396)
        Me.txtCoordinator.Name = "txtCoordinator"
        Me.txtCoordinator.Size = New System.Drawing.Size(335, 22)
        Me.txtCoordinator.TabIndex = 14
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(20, 364)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(232, 16)
        Me.Label93.TabIndex = 13
        Me.Label93.Text = "Email address of the SOLVELIX Coordinator"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(20, 303)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(359, 48)
        Me.Label92.TabIndex = 12
        Me.Label92.Text = "In addition, emails will be sent to both the SOLVELIX Coordinator " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and the Teacher In Charge of eac" & _
            "h event as Signposts are " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "reached."
        '
        'txtProvider
        '
        Me.txtProvider.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProvider.Location = New System.Drawing.Point(23, 250)
        Me.txtProvider.Name = "txtProvider"
        Me.txtProvider.Size = New System.Drawing.Size(335, 22)
        Me.txtProvider.TabIndex = 11
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(20, 167)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(381, 64)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = resources.GetString("Label20.Text")
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(23, 121)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(335, 22)
        Me.txtEmail.TabIndex = 9
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(18, 89)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(360, 16)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "1.  The email address FROM which you are sending the email"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(20, 37)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(410, 32)
        Me.Label18.TabIndex = 7
        Me.Label18.Text = "Before you can send emails from within this program you must specify" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "two pieces of information relating" & _
            " to your school's email system."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(18, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 16)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Sending Emails"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(824, 688)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Links"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel5.Controls.Add(Me.txtCMPath)
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Controls.Add(Me.optNeither)
        Me.Panel5.Controls.Add(Me.optKamar)
        Me.Panel5.Controls.Add(Me.optMUSAC)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(818, 682)
        Me.Panel5.TabIndex = 0
        '
        'txtCMPath
        '
        Me.txtCMPath.Location = New System.Drawing.Point(248, 62)
        Me.txtCMPath.Name = "txtCMPath"
        Me.txtCMPath.Size = New System.Drawing.Size(199, 20)
        Me.txtCMPath.TabIndex = 20
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(248, 88)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(199, 26)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "What do we do to link to Kamar?"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'optNeither
        '
        Me.optNeither.AutoSize = True
        Me.optNeither.Location = New System.Drawing.Point(27, 121)
        Me.optNeither.Name = "optNeither"
        Me.optNeither.Size = New System.Drawing.Size(164, 17)
        Me.optNeither.TabIndex = 18
        Me.optNeither.Text = "We are using neither of these"
        Me.optNeither.UseVisualStyleBackColor = True
        '
        'optKamar
        '
        Me.optKamar.AutoSize = True
        Me.optKamar.Location = New System.Drawing.Point(28, 93)
        Me.optKamar.Name = "optKamar"
        Me.optKamar.Size = New System.Drawing.Size(206, 17)
        Me.optKamar.TabIndex = 17
        Me.optKamar.Text = "We are using Kamar, PCSchool or IES"
        Me.optKamar.UseVisualStyleBackColor = True
        '
        'optMUSAC
        '
        Me.optMUSAC.AutoSize = True
        Me.optMUSAC.Checked = True
        Me.optMUSAC.Location = New System.Drawing.Point(27, 65)
        Me.optMUSAC.Name = "optMUSAC"
        Me.optMUSAC.Size = New System.Drawing.Size(129, 17)
        Me.optMUSAC.TabIndex = 16
        Me.optMUSAC.TabStop = True
        Me.optMUSAC.Text = "We are using MUSAC"
        Me.optMUSAC.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(25, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(317, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "If so then information stored there will be available to this package"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(303, 16)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Is your school using one of these systems?"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel6)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(824, 688)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Users"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(824, 688)
        Me.Panel6.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel7.Controls.Add(Me.txtUseremail)
        Me.Panel7.Controls.Add(Me.Label94)
        Me.Panel7.Controls.Add(Me.grdUsers)
        Me.Panel7.Controls.Add(Me.chkUsers)
        Me.Panel7.Controls.Add(Me.chkVisidocs)
        Me.Panel7.Controls.Add(Me.lblPassword)
        Me.Panel7.Controls.Add(Me.txtName)
        Me.Panel7.Controls.Add(Me.Label30)
        Me.Panel7.Controls.Add(Me.CheckBox9)
        Me.Panel7.Controls.Add(Me.CheckBox8)
        Me.Panel7.Controls.Add(Me.txtPassword)
        Me.Panel7.Controls.Add(Me.txtEntrycode)
        Me.Panel7.Controls.Add(Me.Label29)
        Me.Panel7.Controls.Add(Me.Label28)
        Me.Panel7.Controls.Add(Me.Button6)
        Me.Panel7.Controls.Add(Me.cmdAdd)
        Me.Panel7.Controls.Add(Me.Label27)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(824, 688)
        Me.Panel7.TabIndex = 1
        '
        'txtUseremail
        '
        Me.txtUseremail.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUseremail.Location = New System.Drawing.Point(332, 143)
        Me.txtUseremail.MaxLength = 60
        Me.txtUseremail.Name = "txtUseremail"
        Me.txtUseremail.Size = New System.Drawing.Size(252, 22)
        Me.txtUseremail.TabIndex = 20
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(234, 146)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(34, 14)
        Me.Label94.TabIndex = 19
        Me.Label94.Text = "Email"
        '
        'grdUsers
        '
        Me.grdUsers.CheckedImage = CType(resources.GetObject("grdUsers.CheckedImage"), System.Drawing.Bitmap)
        Me.grdUsers.Location = New System.Drawing.Point(18, 40)
        Me.grdUsers.Name = "grdUsers"
        Me.grdUsers.Size = New System.Drawing.Size(196, 250)
        Me.grdUsers.TabIndex = 18
        Me.grdUsers.UncheckedImage = CType(resources.GetObject("grdUsers.UncheckedImage"), System.Drawing.Bitmap)
        '
        'chkUsers
        '
        Me.chkUsers.AutoSize = True
        Me.chkUsers.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUsers.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUsers.Location = New System.Drawing.Point(237, 243)
        Me.chkUsers.Name = "chkUsers"
        Me.chkUsers.Size = New System.Drawing.Size(200, 18)
        Me.chkUsers.TabIndex = 17
        Me.chkUsers.Text = "Can access User definitions       "
        Me.chkUsers.UseVisualStyleBackColor = True
        Me.chkUsers.Visible = False
        '
        'chkVisidocs
        '
        Me.chkVisidocs.AutoSize = True
        Me.chkVisidocs.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVisidocs.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisidocs.Location = New System.Drawing.Point(237, 218)
        Me.chkVisidocs.Name = "chkVisidocs"
        Me.chkVisidocs.Size = New System.Drawing.Size(199, 18)
        Me.chkVisidocs.TabIndex = 16
        Me.chkVisidocs.Text = "Can adjust visible documents    "
        Me.chkVisidocs.UseVisualStyleBackColor = True
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(489, 93)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(0, 13)
        Me.lblPassword.TabIndex = 12
        Me.lblPassword.Visible = False
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(332, 54)
        Me.txtName.MaxLength = 30
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(102, 22)
        Me.txtName.TabIndex = 11
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(234, 55)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(65, 14)
        Me.Label30.TabIndex = 10
        Me.Label30.Text = "User name"
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox9.Location = New System.Drawing.Point(237, 194)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(200, 18)
        Me.CheckBox9.TabIndex = 15
        Me.CheckBox9.Text = "Can adjust the web links          "
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox8.Location = New System.Drawing.Point(237, 267)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(201, 18)
        Me.CheckBox8.TabIndex = 14
        Me.CheckBox8.Text = "Can reveal students' passwords "
        Me.CheckBox8.UseVisualStyleBackColor = True
        Me.CheckBox8.Visible = False
        '
        'txtPassword
        '
        Me.txtPassword.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(332, 113)
        Me.txtPassword.MaxLength = 10
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(102, 22)
        Me.txtPassword.TabIndex = 13
        '
        'txtEntrycode
        '
        Me.txtEntrycode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntrycode.Location = New System.Drawing.Point(332, 82)
        Me.txtEntrycode.MaxLength = 20
        Me.txtEntrycode.Name = "txtEntrycode"
        Me.txtEntrycode.Size = New System.Drawing.Size(102, 22)
        Me.txtEntrycode.TabIndex = 12
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(234, 116)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(58, 14)
        Me.Label29.TabIndex = 5
        Me.Label29.Text = "Password"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(234, 85)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(67, 14)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "Entry code"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(28, 342)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(177, 27)
        Me.Button6.TabIndex = 3
        Me.Button6.Text = "Remove the selected user"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(28, 309)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(177, 27)
        Me.cmdAdd.TabIndex = 2
        Me.cmdAdd.Text = "Add a new user"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(25, 11)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(249, 14)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "People given rights to use this package"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage4.Controls.Add(Me.Panel27)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(824, 688)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Blank"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel27
        '
        Me.Panel27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel27.Location = New System.Drawing.Point(0, 0)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(824, 688)
        Me.Panel27.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel9)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(824, 688)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Meeting Times"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel9.Controls.Add(Me.cmbAlarm)
        Me.Panel9.Controls.Add(Me.Label51)
        Me.Panel9.Controls.Add(Me.chkAlarm)
        Me.Panel9.Controls.Add(Me.vsfSched)
        Me.Panel9.Controls.Add(Me.RadioButton3)
        Me.Panel9.Controls.Add(Me.RadioButton2)
        Me.Panel9.Controls.Add(Me.RadioButton1)
        Me.Panel9.Controls.Add(Me.Label1)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(824, 688)
        Me.Panel9.TabIndex = 0
        '
        'cmbAlarm
        '
        Me.cmbAlarm.FormattingEnabled = True
        Me.cmbAlarm.Location = New System.Drawing.Point(554, 27)
        Me.cmbAlarm.Name = "cmbAlarm"
        Me.cmbAlarm.Size = New System.Drawing.Size(51, 21)
        Me.cmbAlarm.TabIndex = 18
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(442, 31)
        Me.Label51.Name = "Label51"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class

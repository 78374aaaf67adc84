Partial Class frmOEEvents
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
        Me.components = New System.ComponentModel.Container
        Me.txtTransportused = New System.Windows.Forms.TextBox
        Me.txtDistance = New System.Windows.Forms.TextBox
        Me.txtNoTeachers = New System.Windows.Forms.TextBox
        Me.txtCosts = New System.Windows.Forms.TextBox
        Me.Label163 = New System.Windows.Forms.Label
        Me.grdItems = New FlexCell.Grid
        Me.Panel31 = New System.Windows.Forms.Panel
        Me.TabControl6 = New System.Windows.Forms.TabControl
        Me.TabPage24 = New System.Windows.Forms.TabPage
        Me.Panel32 = New System.Windows.Forms.Panel
        Me.TabPage25 = New System.Windows.Forms.TabPage
        Me.Panel33 = New System.Windows.Forms.Panel
        Me.TabPage26 = New System.Windows.Forms.TabPage
        Me.Panel34 = New System.Windows.Forms.Panel
        Me.TabControl7 = New System.Windows.Forms.TabControl
        Me.TabPage27 = New System.Windows.Forms.TabPage
        Me.Label166 = New System.Windows.Forms.Label
        Me.Label165 = New System.Windows.Forms.Label
        Me.grdPeopleselected = New FlexCell.Grid
        Me.grdPeoplefrom = New FlexCell.Grid
        Me.TabPage28 = New System.Windows.Forms.TabPage
        Me.TabPage29 = New System.Windows.Forms.TabPage
        Me.TabPage30 = New System.Windows.Forms.TabPage
        Me.Label164 = New System.Windows.Forms.Label
        Me.Label167 = New System.Windows.Forms.Label
        Me.Label168 = New System.Windows.Forms.Label
        Me.grdEquipmentselected = New FlexCell.Grid
        Me.grdEquipmentfrom = New FlexCell.Grid
        Me.Label169 = New System.Windows.Forms.Label
        Me.Label170 = New System.Windows.Forms.Label
        Me.grdEnvironmentselected = New FlexCell.Grid
        Me.grdEnvironmentfrom = New FlexCell.Grid
        Me.Label171 = New System.Windows.Forms.Label
        Me.Label172 = New System.Windows.Forms.Label
        Me.grdTransportselected = New FlexCell.Grid
        Me.grdTransportfrom = New FlexCell.Grid
        Me.TabPage31 = New System.Windows.Forms.TabPage
        Me.Label173 = New System.Windows.Forms.Label
        Me.grdRisks = New FlexCell.Grid
        Me.TabPage32 = New System.Windows.Forms.TabPage
        Me.TabPage33 = New System.Windows.Forms.TabPage
        Me.Label174 = New System.Windows.Forms.Label
        Me.Label175 = New System.Windows.Forms.Label
        Me.chkRisk10 = New System.Windows.Forms.CheckBox
        Me.chkRisk9 = New System.Windows.Forms.CheckBox
        Me.chkRisk8 = New System.Windows.Forms.CheckBox
        Me.chkRisk7 = New System.Windows.Forms.CheckBox
        Me.chkRisk6 = New System.Windows.Forms.CheckBox
        Me.chkRisk5 = New System.Windows.Forms.CheckBox
        Me.chkRisk4 = New System.Windows.Forms.CheckBox
        Me.chkRisk3 = New System.Windows.Forms.CheckBox
        Me.chkRisk2 = New System.Windows.Forms.CheckBox
        Me.chkRisk1 = New System.Windows.Forms.CheckBox
        Me.txtDocs2 = New System.Windows.Forms.TextBox
        Me.txtDocs1 = New System.Windows.Forms.TextBox
        Me.grdCompetencies = New FlexCell.Grid
        Me.Label176 = New System.Windows.Forms.Label
        Me.Label177 = New System.Windows.Forms.Label
        Me.Label178 = New System.Windows.Forms.Label
        Me.Label179 = New System.Windows.Forms.Label
        Me.Label180 = New System.Windows.Forms.Label
        Me.grdChosen = New FlexCell.Grid
        Me.grdHazards = New FlexCell.Grid
        Me.Label181 = New System.Windows.Forms.Label
        Me.Label182 = New System.Windows.Forms.Label
        Me.Label183 = New System.Windows.Forms.Label
        Me.grdSelsaps = New FlexCell.Grid
        Me.grdSap = New FlexCell.Grid
        Me.Label184 = New System.Windows.Forms.Label
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button26 = New System.Windows.Forms.Button
        Me.Button27 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button44 = New System.Windows.Forms.Button
        Me.Button45 = New System.Windows.Forms.Button
        Me.Button46 = New System.Windows.Forms.Button
        Me.Button47 = New System.Windows.Forms.Button
        Me.Button40 = New System.Windows.Forms.Button
        Me.Button41 = New System.Windows.Forms.Button
        Me.Button42 = New System.Windows.Forms.Button
        Me.Button43 = New System.Windows.Forms.Button
        Me.Button36 = New System.Windows.Forms.Button
        Me.Button37 = New System.Windows.Forms.Button
        Me.Button38 = New System.Windows.Forms.Button
        Me.Button39 = New System.Windows.Forms.Button
        Me.Button32 = New System.Windows.Forms.Button
        Me.Button33 = New System.Windows.Forms.Button
        Me.Button34 = New System.Windows.Forms.Button
        Me.Button35 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.Button29 = New System.Windows.Forms.Button
        Me.Button30 = New System.Windows.Forms.Button
        Me.Button31 = New System.Windows.Forms.Button
        Me.Button53 = New System.Windows.Forms.Button
        Me.Button52 = New System.Windows.Forms.Button
        Me.Button48 = New System.Windows.Forms.Button
        Me.Button49 = New System.Windows.Forms.Button
        Me.Button50 = New System.Windows.Forms.Button
        Me.Button51 = New System.Windows.Forms.Button
        Me.cmdUpdateSeniors = New System.Windows.Forms.Button
        Me.TabPage34 = New System.Windows.Forms.TabPage
        Me.Panel35 = New System.Windows.Forms.Panel
        Me.Label185 = New System.Windows.Forms.Label
        Me.Label186 = New System.Windows.Forms.Label
        Me.cmdEmails = New System.Windows.Forms.Button
        Me.TabPage35 = New System.Windows.Forms.TabPage
        Me.Panel36 = New System.Windows.Forms.Panel
        Me.grdCOEmails = New FlexCell.Grid
        Me.grdADEmails = New FlexCell.Grid
        Me.grdSTEmails = New FlexCell.Grid
        Me.Label189 = New System.Windows.Forms.Label
        Me.Label188 = New System.Windows.Forms.Label
        Me.Label187 = New System.Windows.Forms.Label
        Me.cmdSelallcontractors = New System.Windows.Forms.Button
        Me.cmdSelalladults = New System.Windows.Forms.Button
        Me.cmdSelallkids = New System.Windows.Forms.Button
        Me.Label190 = New System.Windows.Forms.Label
        Me.cmdEmaildialogue = New System.Windows.Forms.Button
        Me.txtHours = New System.Windows.Forms.TextBox
        Me.Label191 = New System.Windows.Forms.Label
        Me.Panel37 = New System.Windows.Forms.Panel
        Me.cmdDisplayall = New System.Windows.Forms.Button
        Me.gBox13 = New System.Windows.Forms.GroupBox
        Me.Label192 = New System.Windows.Forms.Label
        Me.TabControl8 = New System.Windows.Forms.TabControl
        Me.TabPage36 = New System.Windows.Forms.TabPage
        Me.TabPage37 = New System.Windows.Forms.TabPage
        Me.Panel39 = New System.Windows.Forms.Panel
        Me.Panel40 = New System.Windows.Forms.Panel
        Me.cmdUpdateRoles = New System.Windows.Forms.Button
        Me.cmdSaveRoles = New System.Windows.Forms.Button
        Me.grdRoles = New FlexCell.Grid
        Me.Label48 = New System.Windows.Forms.Label
        Me.Panel38 = New System.Windows.Forms.Panel
        Me.Grid7 = New FlexCell.Grid
        Me.Grid8 = New FlexCell.Grid
        Me.Grid9 = New FlexCell.Grid
        Me.Label195 = New System.Windows.Forms.Label
        Me.Label194 = New System.Windows.Forms.Label
        Me.Label193 = New System.Windows.Forms.Label
        Me.Label199 = New System.Windows.Forms.Label
        Me.Label198 = New System.Windows.Forms.Label
        Me.Label197 = New System.Windows.Forms.Label
        Me.Label196 = New System.Windows.Forms.Label
        Me.Panel41 = New System.Windows.Forms.Panel
        Me.Label200 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button54 = New System.Windows.Forms.Button
        Me.gbox14 = New System.Windows.Forms.GroupBox
        Me.Label201 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.txtGroup = New System.Windows.Forms.TextBox
        Me.Label202 = New System.Windows.Forms.Label
        Me.Label203 = New System.Windows.Forms.Label
        Me.Label204 = New System.Windows.Forms.Label
        Me.grdSpecEd = New FlexCell.Grid
        Me.Label206 = New System.Windows.Forms.Label
        Me.Label205 = New System.Windows.Forms.Label
        Me.optDocs1 = New System.Windows.Forms.RadioButton
        Me.optDocs2 = New System.Windows.Forms.RadioButton
        Me.Label207 = New System.Windows.Forms.Label
        Me.Button12 = New System.Windows.Forms.Button
        Me.Label208 = New System.Windows.Forms.Label
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.TabControl9 = New System.Windows.Forms.TabControl
        Me.TabPage38 = New System.Windows.Forms.TabPage
        Me.Panel42 = New System.Windows.Forms.Panel
        Me.TabPage39 = New System.Windows.Forms.TabPage
        Me.Panel43 = New System.Windows.Forms.Panel
        Me.Label209 = New System.Windows.Forms.Label
        Me.optUnofficial = New System.Windows.Forms.RadioButton
        Me.optOfficial = New System.Windows.Forms.RadioButton
        Me.Button15 = New System.Windows.Forms.Button
        Me.Label210 = New System.Windows.Forms.Label
        Me.TextBox48 = New System.Windows.Forms.TextBox
        Me.Label211 = New System.Windows.Forms.Label
        Me.Panel44 = New System.Windows.Forms.Panel
        Me.Label212 = New System.Windows.Forms.Label
        Me.cmdVisidocs = New System.Windows.Forms.Button
        Me.optExternals = New System.Windows.Forms.RadioButton
        Me.Label213 = New System.Windows.Forms.Label
        Me.cmdSeldocs = New System.Windows.Forms.Button
        Me.grduserdocs = New FlexCell.Grid
        Me.grdDocstoprint = New FlexCell.Grid
        Me.grdSignposts = New FlexCell.Grid
        Me.Label219 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtMaxgirls = New System.Windows.Forms.TextBox
        Me.txtMaxboys = New System.Windows.Forms.TextBox
        Me.cmdRAMS = New System.Windows.Forms.Button
        Me.grdTimes = New FlexCell.Grid
        Me.Label9 = New System.Windows.Forms.Label
        Me.grdType = New FlexCell.Grid
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.txtProgramme = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmdStudents = New System.Windows.Forms.Button
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.txtTransportcomment = New System.Windows.Forms.TextBox
        Me.txtAccomcomment = New System.Windows.Forms.TextBox
        Me.cmdUpdateaccom = New System.Windows.Forms.Button
        Me.cmdUpdatetransport = New System.Windows.Forms.Button
        Me.cmdSearch = New System.Windows.Forms.Button
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Grid1 = New FlexCell.Grid
        Me.Grid2 = New FlexCell.Grid
        Me.Label29 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.grdStrengths = New FlexCell.Grid
        Me.Label46 = New System.Windows.Forms.Label
        Me.cmdUpdateStrengths = New System.Windows.Forms.Button
        Me.CmdSavestrengths = New System.Windows.Forms.Button
        Me.grdHelpers = New FlexCell.Grid
        Me.grdStudents = New FlexCell.Grid
        Me.grdSelect = New FlexCell.Grid
        Me.Label47 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.optHelpers = New System.Windows.Forms.RadioButton
        Me.optStudents = New System.Windows.Forms.RadioButton
        Me.cmdRemovehelpers = New System.Windows.Forms.Button
        Me.cmdRemovestudents = New System.Windows.Forms.Button
        Me.cmdSelectall = New System.Windows.Forms.Button
        Me.cmdSavestudents = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.grdWithout = New FlexCell.Grid
        Me.grdWithin = New FlexCell.Grid
        Me.grdIndividual = New FlexCell.Grid
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmbISeverity = New System.Windows.Forms.ComboBox
        Me.cmdSeverity = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.lstIncidents = New System.Windows.Forms.ListBox
        Me.cmdDeleteIncident = New System.Windows.Forms.Button
        Me.cmdAddIncident = New System.Windows.Forms.Button
        Me.cmdPrintIncident = New System.Windows.Forms.Button
        Me.Label56 = New System.Windows.Forms.Label
        Me.chkINeara = New System.Windows.Forms.CheckBox
        Me.chkIEquip = New System.Windows.Forms.CheckBox
        Me.chkIInjury = New System.Windows.Forms.CheckBox
        Me.chkIDeath = New System.Windows.Forms.CheckBox
        Me.chkIEnviron = New System.Windows.Forms.CheckBox
        Me.chkIIllness = New System.Windows.Forms.CheckBox
        Me.chkIIncident = New System.Windows.Forms.CheckBox
        Me.chkIEmotional = New System.Windows.Forms.CheckBox
        Me.chkIAccident = New System.Windows.Forms.CheckBox
        Me.txtIDate = New System.Windows.Forms.TextBox
        Me.txtITime = New System.Windows.Forms.TextBox
        Me.txtILocation = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.txtWeather = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.lblINumber = New System.Windows.Forms.Label
        Me.lblIdetails = New System.Windows.Forms.Label
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.TextBox43 = New System.Windows.Forms.TextBox
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me.ComboBox9 = New System.Windows.Forms.ComboBox
        Me.TextBox44 = New System.Windows.Forms.TextBox
        Me.TextBox45 = New System.Windows.Forms.TextBox
        Me.TextBox46 = New System.Windows.Forms.TextBox
        Me.TextBox47 = New System.Windows.Forms.TextBox
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.cmbContractor = New System.Windows.Forms.ComboBox
        Me.Label118 = New System.Windows.Forms.Label
        Me.txtCopies1 = New System.Windows.Forms.TextBox
        Me.Label119 = New System.Windows.Forms.Label
        Me.txtcopies2 = New System.Windows.Forms.TextBox
        Me.Label120 = New System.Windows.Forms.Label
        Me.txtCopies3 = New System.Windows.Forms.TextBox
        Me.txtProgtype = New System.Windows.Forms.TextBox
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.TabControl4 = New System.Windows.Forms.TabControl
        Me.TabPage17 = New System.Windows.Forms.TabPage
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.TabPage18 = New System.Windows.Forms.TabPage
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.Panel19 = New System.Windows.Forms.Panel
        Me.txtCurriculum = New System.Windows.Forms.TextBox
        Me.Label125 = New System.Windows.Forms.Label
        Me.Panel22 = New System.Windows.Forms.Panel
        Me.Panel21 = New System.Windows.Forms.Panel
        Me.Panel20 = New System.Windows.Forms.Panel
        Me.Label126 = New System.Windows.Forms.Label
        Me.Label127 = New System.Windows.Forms.Label
        Me.grdStaffing = New FlexCell.Grid
        Me.Label130 = New System.Windows.Forms.Label
        Me.Label129 = New System.Windows.Forms.Label
        Me.grdEvents = New FlexCell.Grid
        Me.Label131 = New System.Windows.Forms.Label
        Me.Label132 = New System.Windows.Forms.Label
        Me.grdAccommodation2 = New FlexCell.Grid
        Me.grdTransport2 = New FlexCell.Grid
        Me.Label128 = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.lblContact = New System.Windows.Forms.Label
        Me.cmbTerm = New System.Windows.Forms.ComboBox
        Me.Panel23 = New System.Windows.Forms.Panel
        Me.Label133 = New System.Windows.Forms.Label
        Me.chkPrincipalApproval = New System.Windows.Forms.CheckBox
        Me.cmdPrintApproval2 = New System.Windows.Forms.Button
        Me.cmdPrintApproval1 = New System.Windows.Forms.Button
        Me.lblRole = New System.Windows.Forms.TextBox
        Me.cmdApproval0 = New System.Windows.Forms.Button
        Me.lblCode = New System.Windows.Forms.TextBox
        Me.Label134 = New System.Windows.Forms.Label
        Me.Label139 = New System.Windows.Forms.Label
        Me.Label138 = New System.Windows.Forms.Label
        Me.Label136 = New System.Windows.Forms.Label
        Me.Label135 = New System.Windows.Forms.Label
        Me.Panel25 = New System.Windows.Forms.Panel
        Me.Panel26 = New System.Windows.Forms.Panel
        Me.Panel27 = New System.Windows.Forms.Panel
        Me.Panel24 = New System.Windows.Forms.Panel
        Me.Label141 = New System.Windows.Forms.Label
        Me.txtMaxkids = New System.Windows.Forms.TextBox
        Me.txtPIC = New System.Windows.Forms.TextBox
        Me.txtTitle2 = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblTop = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.cmdSenior = New System.Windows.Forms.Button
        Me.cmdIncidents = New System.Windows.Forms.Button
        Me.cmdDocs = New System.Windows.Forms.Button
        Me.cmdBasic = New System.Windows.Forms.Button
        Me.cmdRoles = New System.Windows.Forms.Button
        Me.cmdOutcomes = New System.Windows.Forms.Button
        Me.cmdStrengths = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.txtAdults = New System.Windows.Forms.TextBox
        Me.cmbCategory = New System.Windows.Forms.ComboBox
        Me.txtCost = New System.Windows.Forms.TextBox
        Me.txtEnddate = New System.Windows.Forms.TextBox
        Me.txtStartdate = New System.Windows.Forms.TextBox
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdBack = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmbTIC = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtEndtime = New System.Windows.Forms.TextBox
        Me.txtStarttime = New System.Windows.Forms.TextBox
        Me.txtFinancial = New System.Windows.Forms.TextBox
        Me.chkPrevisit = New System.Windows.Forms.CheckBox
        Me.chkSOLVELIX = New System.Windows.Forms.CheckBox
        Me.chkPlanner = New System.Windows.Forms.CheckBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtAgerange = New System.Windows.Forms.TextBox
        Me.txtLPratio = New System.Windows.Forms.TextBox
        Me.txtASratio = New System.Windows.Forms.TextBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox31 = New System.Windows.Forms.CheckBox
        Me.CheckBox30 = New System.Windows.Forms.CheckBox
        Me.CheckBox29 = New System.Windows.Forms.CheckBox
        Me.CheckBox28 = New System.Windows.Forms.CheckBox
        Me.CheckBox27 = New System.Windows.Forms.CheckBox
        Me.CheckBox26 = New System.Windows.Forms.CheckBox
        Me.CheckBox25 = New System.Windows.Forms.CheckBox
        Me.CheckBox24 = New System.Windows.Forms.CheckBox
        Me.CheckBox23 = New System.Windows.Forms.CheckBox
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.txtOtherillness = New System.Windows.Forms.TextBox
        Me.CheckBox35 = New System.Windows.Forms.CheckBox
        Me.CheckBox34 = New System.Windows.Forms.CheckBox
        Me.CheckBox33 = New System.Windows.Forms.CheckBox
        Me.CheckBox32 = New System.Windows.Forms.CheckBox
        Me.CheckBox55 = New System.Windows.Forms.CheckBox
        Me.CheckBox48 = New System.Windows.Forms.CheckBox
        Me.CheckBox49 = New System.Windows.Forms.CheckBox
        Me.CheckBox50 = New System.Windows.Forms.CheckBox
        Me.CheckBox51 = New System.Windows.Forms.CheckBox
        Me.CheckBox44 = New System.Windows.Forms.CheckBox
        Me.CheckBox45 = New System.Windows.Forms.CheckBox
        Me.CheckBox46 = New System.Windows.Forms.CheckBox
        Me.CheckBox47 = New System.Windows.Forms.CheckBox
        Me.CheckBox40 = New System.Windows.Forms.CheckBox
        Me.CheckBox41 = New System.Windows.Forms.CheckBox
        Me.CheckBox42 = New System.Windows.Forms.CheckBox
        Me.CheckBox43 = New System.Windows.Forms.CheckBox
        Me.CheckBox36 = New System.Windows.Forms.CheckBox
        Me.CheckBox37 = New System.Windows.Forms.CheckBox
        Me.CheckBox38 = New System.Windows.Forms.CheckBox
        Me.CheckBox39 = New System.Windows.Forms.CheckBox
        Me.txtOtheractivity = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.txtTICPosition = New System.Windows.Forms.TextBox
        Me.txtTICAge = New System.Windows.Forms.TextBox
        Me.txtTICGender = New System.Windows.Forms.TextBox
        Me.txtTICname = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.grdInvolved = New FlexCell.Grid
        Me.grdPersons = New FlexCell.Grid
        Me.Label69 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.txtDays = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.chkEnded = New System.Windows.Forms.CheckBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.txtIncidentdetails = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.grdSeniors = New FlexCell.Grid
        Me.grdHstudents = New FlexCell.Grid
        Me.lblStudent = New System.Windows.Forms.Label
        Me.txtSComment = New System.Windows.Forms.TextBox
        Me.lblSComment = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.TabPage13 = New System.Windows.Forms.TabPage
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.txtFUComment = New System.Windows.Forms.TextBox
        Me.txtFUAction = New System.Windows.Forms.TextBox
        Me.txtFUResponsible = New System.Windows.Forms.TextBox
        Me.txtFUDate = New System.Windows.Forms.TextBox
        Me.txtFUWho = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.TabControl3 = New System.Windows.Forms.TabControl
        Me.TabPage14 = New System.Windows.Forms.TabPage
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.TabPage15 = New System.Windows.Forms.TabPage
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.cpp1 = New C1.Win.C1PrintPreview.C1PrintPreview
        Me.cpd1 = New C1.C1PrintDocument.C1PrintDocument
        Me.c1pBtnFileOpen1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnFileSave1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnFilePrint1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnPageSetup1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnReflow1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnStop1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnDocInfo1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnSeparator1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnShowNavigationBar1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnSeparator2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnMouseHand1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnMouseZoom1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnMouseZoomOut1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnMouseSelect1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnFindText1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnSeparator3 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnGoFirst1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnGoPrev1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnGoNext1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnGoLast1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnSeparator4 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnHistoryPrev1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnHistoryNext1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnSeparator5 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnZoomOut1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnZoomIn1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnSeparator6 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnViewActualSize1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnViewFullPage1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnViewPageWidth1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnViewTwoPages1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnViewFourPages1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnSeparator7 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnHelp1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.TabPage16 = New System.Windows.Forms.TabPage
        Me.cmd1Approval2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label77 = New System.Windows.Forms.Label
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Grid3 = New FlexCell.Grid
        Me.Grid4 = New FlexCell.Grid
        Me.Label80 = New System.Windows.Forms.Label
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.CheckBox52 = New System.Windows.Forms.CheckBox
        Me.CheckBox53 = New System.Windows.Forms.CheckBox
        Me.CheckBox54 = New System.Windows.Forms.CheckBox
        Me.Label86 = New System.Windows.Forms.Label
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.Grid5 = New FlexCell.Grid
        Me.Grid6 = New FlexCell.Grid
        Me.Label100 = New System.Windows.Forms.Label
        Me.TextBox34 = New System.Windows.Forms.TextBox
        Me.TextBox35 = New System.Windows.Forms.TextBox
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.CheckBox56 = New System.Windows.Forms.CheckBox
        Me.CheckBox57 = New System.Windows.Forms.CheckBox
        Me.CheckBox58 = New System.Windows.Forms.CheckBox
        Me.Label106 = New System.Windows.Forms.Label
        Me.TextBox39 = New System.Windows.Forms.TextBox
        Me.TextBox40 = New System.Windows.Forms.TextBox
        Me.TextBox41 = New System.Windows.Forms.TextBox
        Me.TextBox42 = New System.Windows.Forms.TextBox
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label142 = New System.Windows.Forms.Label
        Me.Label144 = New System.Windows.Forms.Label
        Me.Label143 = New System.Windows.Forms.Label
        Me.Label148 = New System.Windows.Forms.Label
        Me.Label147 = New System.Windows.Forms.Label
        Me.Label145 = New System.Windows.Forms.Label
        Me.txtContactphones = New System.Windows.Forms.TextBox
        Me.txtContactAddress = New System.Windows.Forms.TextBox
        Me.cmbContact = New System.Windows.Forms.ComboBox
        Me.txtPurpose = New System.Windows.Forms.TextBox
        Me.Label152 = New System.Windows.Forms.Label
        Me.Label151 = New System.Windows.Forms.Label
        Me.Label150 = New System.Windows.Forms.Label
        Me.Label146 = New System.Windows.Forms.Label
        Me.Label153 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmbStaff = New System.Windows.Forms.ComboBox
        Me.txtStaff = New System.Windows.Forms.TextBox
        Me.cmbOutside1 = New System.Windows.Forms.ComboBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.cmbOutside2 = New System.Windows.Forms.ComboBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.txtKnowledge = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Label137 = New System.Windows.Forms.Label
        Me.Label140 = New System.Windows.Forms.Label
        Me.Label149 = New System.Windows.Forms.Label
        Me.cmbLocation = New System.Windows.Forms.ComboBox
        Me.label154 = New System.Windows.Forms.TextBox
        Me.label155 = New System.Windows.Forms.TextBox
        Me.cmdApproval1 = New System.Windows.Forms.Button
        Me.chkBlank = New System.Windows.Forms.CheckBox
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Label156 = New System.Windows.Forms.Label
        Me.grdParents = New FlexCell.Grid
        Me.Label21 = New System.Windows.Forms.Label
        Me.optAllkids = New System.Windows.Forms.RadioButton
        Me.optTakers = New System.Windows.Forms.RadioButton
        Me.grdSelected = New FlexCell.Grid
        Me.cmdSaveCaregivers = New System.Windows.Forms.Button
        Me.cmdEvaluation = New System.Windows.Forms.Button
        Me.TabPage21 = New System.Windows.Forms.TabPage
        Me.Panel28 = New System.Windows.Forms.Panel
        Me.TabControl5 = New System.Windows.Forms.TabControl
        Me.TabPage22 = New System.Windows.Forms.TabPage
        Me.Panel29 = New System.Windows.Forms.Panel
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.TabPage23 = New System.Windows.Forms.TabPage
        Me.Panel30 = New System.Windows.Forms.Panel
        Me.Label162 = New System.Windows.Forms.Label
        Me.Label161 = New System.Windows.Forms.Label
        Me.Label160 = New System.Windows.Forms.Label
        Me.Label159 = New System.Windows.Forms.Label
        Me.Label158 = New System.Windows.Forms.Label
        Me.Label157 = New System.Windows.Forms.Label
        Me.grdOutcomes = New FlexCell.Grid
        Me.txtNoKids = New System.Windows.Forms.TextBox
        Me.txtNoVolunteers = New System.Windows.Forms.TextBox
        Me.txtNoNights = New System.Windows.Forms.TextBox
        Me.txtStart3 = New System.Windows.Forms.TextBox
        Me.txtEnd3 = New System.Windows.Forms.TextBox
        Me.Label214 = New System.Windows.Forms.Label
        Me.Label218 = New System.Windows.Forms.Label
        Me.Label215 = New System.Windows.Forms.Label
        Me.TabControl10 = New System.Windows.Forms.TabControl
        Me.TabPage40 = New System.Windows.Forms.TabPage
        Me.TabPage41 = New System.Windows.Forms.TabPage
        Me.TabPage42 = New System.Windows.Forms.TabPage
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button55 = New System.Windows.Forms.Button
        Me.Button56 = New System.Windows.Forms.Button
        Me.cmdDuplicate = New System.Windows.Forms.Button
        Me.TabPage19 = New System.Windows.Forms.TabPage
        Me.Panel45 = New System.Windows.Forms.Panel
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.optRemovestudents = New System.Windows.Forms.RadioButton
        Me.Label123 = New System.Windows.Forms.Label
        Me.optKeepstudents = New System.Windows.Forms.RadioButton
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.optKeephelpers = New System.Windows.Forms.RadioButton
        Me.optRemovehelpers = New System.Windows.Forms.RadioButton
        Me.cmdDoduplicate = New System.Windows.Forms.Button
        Me.TabPage20 = New System.Windows.Forms.TabPage
        Me.Panel46 = New System.Windows.Forms.Panel
        Me.Label124 = New System.Windows.Forms.Label
        Me.grdLastyear = New FlexCell.Grid
        Me.cmdImport = New System.Windows.Forms.Button
        Me.txtTiming = New System.Windows.Forms.TextBox
        Me.Label216 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabControl4.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.TabPage18.SuspendLayout()
        Me.TabControl10.SuspendLayout()
        Me.TabPage40.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.TabPage41.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.TabPage42.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.gbox14.SuspendLayout()
        Me.TabPage19.SuspendLayout()
        Me.Panel45.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.TabPage20.SuspendLayout()
        Me.Panel46.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.TabControl9.SuspendLayout()
        Me.TabPage38.SuspendLayout()
        Me.Panel42.SuspendLayout()
        Me.Panel41.SuspendLayout()
        Me.TabPage39.SuspendLayout()
        Me.Panel43.SuspendLayout()
        Me.Panel44.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.cpp1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabControl8.SuspendLayout()
        Me.TabPage36.SuspendLayout()
        Me.Panel39.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage37.SuspendLayout()
        Me.Panel40.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.gBox13.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Panel31.SuspendLayout()
        Me.TabControl6.SuspendLayout()
        Me.TabPage24.SuspendLayout()
        Me.Panel32.SuspendLayout()
        Me.TabPage25.SuspendLayout()
        Me.Panel33.SuspendLayout()
        Me.TabControl7.SuspendLayout()
        Me.TabPage31.SuspendLayout()
        Me.TabPage27.SuspendLayout()
        Me.TabPage28.SuspendLayout()
        Me.TabPage29.SuspendLayout()
        Me.TabPage30.SuspendLayout()
        Me.TabPage32.SuspendLayout()
        Me.TabPage33.SuspendLayout()
        Me.TabPage26.SuspendLayout()
        Me.Panel34.SuspendLayout()
        Me.TabPage34.SuspendLayout()
        Me.Panel35.SuspendLayout()
        Me.TabPage21.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.TabControl5.SuspendLayout()
        Me.TabPage22.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabPage23.SuspendLayout()
        Me.Panel30.SuspendLayout()
        Me.TabPage35.SuspendLayout()
        Me.Panel36.SuspendLayout()
        Me.SuspendLayout()
        Me.InitializeComponentPart1()
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
        'The list of events stands beside the page buttons, not over them.
        Me.SplitContainer1.BringToFront()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart1()
        Me.Text = "Events"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.grdEvents)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(220, 710)
        Me.Panel1.TabIndex = 0
        '
        'grdEvents
        '
        Me.grdEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdEvents.Location = New System.Drawing.Point(0, 25)
        Me.grdEvents.Name = "grdEvents"
        Me.grdEvents.Size = New System.Drawing.Size(220, 685)
        Me.grdEvents.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(220, 25)
        Me.Panel3.TabIndex = 1
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.SteelBlue
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 25)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdBasic)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdDocs)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdOutcomes)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdStrengths)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdRoles)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdSenior)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdIncidents)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdStudents)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdRAMS)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdEvaluation)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdEmails)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdSearch)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PictureBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1149, 710)
        Me.SplitContainer1.SplitterDistance = 158
        Me.SplitContainer1.TabIndex = 1
        '
        'cmdBasic
        '
        Me.cmdBasic.Location = New System.Drawing.Point(18, 35)
        Me.cmdBasic.Name = "cmdBasic"
        Me.cmdBasic.Size = New System.Drawing.Size(136, 32)
        Me.cmdBasic.TabIndex = 0
        Me.cmdBasic.Text = "Basic Details"
        Me.cmdBasic.UseVisualStyleBackColor = True
        '
        'cmdDocs
        '
        Me.cmdDocs.Location = New System.Drawing.Point(18, 73)
        Me.cmdDocs.Name = "cmdDocs"
        Me.cmdDocs.Size = New System.Drawing.Size(136, 32)
        Me.cmdDocs.TabIndex = 1
        Me.cmdDocs.Text = "Documents"
        Me.cmdDocs.UseVisualStyleBackColor = True
        '
        'cmdOutcomes
        '
        Me.cmdOutcomes.Location = New System.Drawing.Point(18, 111)
        Me.cmdOutcomes.Name = "cmdOutcomes"
        Me.cmdOutcomes.Size = New System.Drawing.Size(136, 32)
        Me.cmdOutcomes.TabIndex = 2
        Me.cmdOutcomes.Text = "Outcomes"
        Me.cmdOutcomes.UseVisualStyleBackColor = True
        '
        'cmdStrengths
        '
        Me.cmdStrengths.Location = New System.Drawing.Point(18, 149)
        Me.cmdStrengths.Name = "cmdStrengths"
        Me.cmdStrengths.Size = New System.Drawing.Size(136, 32)
        Me.cmdStrengths.TabIndex = 3
        Me.cmdStrengths.Text = "Strengths"
        Me.cmdStrengths.UseVisualStyleBackColor = True
        '
        'cmdRoles
        '
        Me.cmdRoles.Location = New System.Drawing.Point(18, 187)
        Me.cmdRoles.Name = "cmdRoles"
        Me.cmdRoles.Size = New System.Drawing.Size(136, 32)
        Me.cmdRoles.TabIndex = 4
        Me.cmdRoles.Text = "Roles"
        Me.cmdRoles.UseVisualStyleBackColor = True
        '
        'cmdSenior
        '
        Me.cmdSenior.Location = New System.Drawing.Point(18, 225)
        Me.cmdSenior.Name = "cmdSenior"
        Me.cmdSenior.Size = New System.Drawing.Size(136, 32)
        Me.cmdSenior.TabIndex = 5
        Me.cmdSenior.Text = "Senior Leader"
        Me.cmdSenior.UseVisualStyleBackColor = True
        '
        'cmdIncidents
        '
        Me.cmdIncidents.Location = New System.Drawing.Point(18, 263)
        Me.cmdIncidents.Name = "cmdIncidents"
        Me.cmdIncidents.Size = New System.Drawing.Size(136, 32)
        Me.cmdIncidents.TabIndex = 6
        Me.cmdIncidents.Text = "Incidents"
        Me.cmdIncidents.UseVisualStyleBackColor = True
        '
        'cmdStudents
        '
        Me.cmdStudents.Location = New System.Drawing.Point(18, 301)
        Me.cmdStudents.Name = "cmdStudents"
        Me.cmdStudents.Size = New System.Drawing.Size(136, 32)
        Me.cmdStudents.TabIndex = 7
        Me.cmdStudents.Text = "Students"
        Me.cmdStudents.UseVisualStyleBackColor = True
        '
        'cmdRAMS
        '
        Me.cmdRAMS.Location = New System.Drawing.Point(18, 339)
        Me.cmdRAMS.Name = "cmdRAMS"
        Me.cmdRAMS.Size = New System.Drawing.Size(136, 32)
        Me.cmdRAMS.TabIndex = 8
        Me.cmdRAMS.Text = "RAMS and SAP"
        Me.cmdRAMS.UseVisualStyleBackColor = True
        '
        'cmdEvaluation
        '
        Me.cmdEvaluation.Location = New System.Drawing.Point(18, 377)
        Me.cmdEvaluation.Name = "cmdEvaluation"
        Me.cmdEvaluation.Size = New System.Drawing.Size(136, 32)
        Me.cmdEvaluation.TabIndex = 9
        Me.cmdEvaluation.Text = "Evaluation"
        Me.cmdEvaluation.UseVisualStyleBackColor = True
        '
        'cmdEmails
        '
        Me.cmdEmails.Location = New System.Drawing.Point(18, 415)
        Me.cmdEmails.Name = "cmdEmails"
        Me.cmdEmails.Size = New System.Drawing.Size(136, 32)
        Me.cmdEmails.TabIndex = 10
        Me.cmdEmails.Text = "Emails"
        Me.cmdEmails.UseVisualStyleBackColor = True
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(18, 453)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(136, 32)
        Me.cmdSearch.TabIndex = 11
        Me.cmdSearch.Text = "Search"
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(158, 710)
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblTop)
        Me.Panel2.Controls.Add(Me.cmdBack)
        Me.Panel2.Controls.Add(Me.cmdNext)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(987, 25)
        Me.Panel2.TabIndex = 0
        '
        'lblTop
        '
        Me.lblTop.AutoSize = True
        Me.lblTop.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTop.Location = New System.Drawing.Point(6, 5)
        Me.lblTop.Name = "lblTop"
        Me.lblTop.Size = New System.Drawing.Size(0, 16)
        Me.lblTop.TabIndex = 0
        '
        'cmdBack
        '
        Me.cmdBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBack.Location = New System.Drawing.Point(855, 1)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(60, 23)
        Me.cmdBack.TabIndex = 1
        Me.cmdBack.Text = "Back"
        Me.cmdBack.UseVisualStyleBackColor = True
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNext.Location = New System.Drawing.Point(921, 1)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(60, 23)
        Me.cmdNext.TabIndex = 2
        Me.cmdNext.Text = "Next"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
    End Sub

End Class

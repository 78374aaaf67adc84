Partial Class frmOEPrint
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOEPrint))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdCalendar = New System.Windows.Forms.Button
        Me.cmdLists = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdDocuments = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.optUnofficial = New System.Windows.Forms.RadioButton
        Me.optOfficial = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.optLandscape = New System.Windows.Forms.RadioButton
        Me.optPortrait = New System.Windows.Forms.RadioButton
        Me.rtb2 = New System.Windows.Forms.RichTextBox
        Me.TabControl3 = New System.Windows.Forms.TabControl
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.grdData = New FlexCell.Grid
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.grdTables = New FlexCell.Grid
        Me.Button5 = New System.Windows.Forms.Button
        Me.cmdPreview = New System.Windows.Forms.Button
        Me.grdDocs = New FlexCell.Grid
        Me.cmdNone = New System.Windows.Forms.Button
        Me.txtLogo = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdDeldoc = New System.Windows.Forms.Button
        Me.cmdNewdoc = New System.Windows.Forms.Button
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.optOrg = New System.Windows.Forms.RadioButton
        Me.optStudent = New System.Windows.Forms.RadioButton
        Me.optStaff = New System.Windows.Forms.RadioButton
        Me.optEvent = New System.Windows.Forms.RadioButton
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.TabControl5 = New System.Windows.Forms.TabControl
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Button6 = New System.Windows.Forms.Button
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.cmbFontsize = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.cmbFontName = New System.Windows.Forms.ComboBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.optLogoright = New System.Windows.Forms.RadioButton
        Me.optLogocentre = New System.Windows.Forms.RadioButton
        Me.optLogoleft = New System.Windows.Forms.RadioButton
        Me.Label18 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.TabPage13 = New System.Windows.Forms.TabPage
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.Button11 = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.rtbDoc = New System.Windows.Forms.RichTextBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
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
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControl4 = New System.Windows.Forms.TabControl
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.optUnofficial1 = New System.Windows.Forms.RadioButton
        Me.optOfficial1 = New System.Windows.Forms.RadioButton
        Me.grdStudents = New FlexCell.Grid
        Me.cmdProcPrint = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.cmdSelect = New System.Windows.Forms.Button
        Me.lstIDs = New System.Windows.Forms.ListBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lstStudents = New System.Windows.Forms.ListBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lstEvents = New System.Windows.Forms.ListBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lstDocs = New System.Windows.Forms.ListBox
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Button12 = New System.Windows.Forms.Button
        Me.C1PrintPreview1 = New C1.Win.C1PrintPreview.C1PrintPreview
        Me.cpd2 = New C1.C1PrintDocument.C1PrintDocument
        Me.c1pBtnFileOpen2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnFileSave2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnFilePrint2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnPageSetup2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnReflow2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnStop2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnDocInfo2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnSeparator8 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnShowNavigationBar2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnSeparator9 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnMouseHand2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnMouseZoom2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnMouseZoomOut2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnMouseSelect2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnFindText2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnSeparator10 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnGoFirst2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnGoPrev2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnGoNext2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnGoLast2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnSeparator11 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnHistoryPrev2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnHistoryNext2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnSeparator12 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnZoomOut2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnZoomIn2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnSeparator13 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnViewActualSize2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnViewFullPage2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnViewPageWidth2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnViewTwoPages2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnViewFourPages2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnSeparator14 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnHelp2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.TabPage14 = New System.Windows.Forms.TabPage
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.grdHold = New FlexCell.Grid
        Me.cmdGenerateCalendar = New System.Windows.Forms.Button
        Me.chkIncludeStaff = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.lstMonths = New System.Windows.Forms.ListBox
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cdl1 = New System.Windows.Forms.ColorDialog
        Me.sfd1 = New System.Windows.Forms.SaveFileDialog
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabControl5.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.cpp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabControl4.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.C1PrintPreview1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage14.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1MinSize = 14
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1010, 507)
        Me.SplitContainer1.SplitterDistance = 158
        Me.SplitContainer1.TabIndex = 26
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.Controls.Add(Me.cmdCalendar)
        Me.Panel1.Controls.Add(Me.cmdLists)
        Me.Panel1.Controls.Add(Me.cmdPrint)
        Me.Panel1.Controls.Add(Me.cmdDocuments)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(187, 507)
        Me.Panel1.TabIndex = 26
        '
        'cmdCalendar
        '
        Me.cmdCalendar.Location = New System.Drawing.Point(12, 92)
        Me.cmdCalendar.Name = "cmdCalendar"
        Me.cmdCalendar.Size = New System.Drawing.Size(138, 32)
        Me.cmdCalendar.TabIndex = 26
        Me.cmdCalendar.Text = "Calendar"
        Me.cmdCalendar.UseVisualStyleBackColor = True
        '
        'cmdLists
        '
        Me.cmdLists.Location = New System.Drawing.Point(12, 54)
        Me.cmdLists.Name = "cmdLists"
        Me.cmdLists.Size = New System.Drawing.Size(138, 32)
        Me.cmdLists.TabIndex = 25
        Me.cmdLists.Text = "Lists"
        Me.cmdLists.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(12, 168)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(138, 32)
        Me.cmdPrint.TabIndex = 24
        Me.cmdPrint.Text = "Document Printing"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'cmdDocuments
        '
        Me.cmdDocuments.Location = New System.Drawing.Point(12, 130)
        Me.cmdDocuments.Name = "cmdDocuments"
        Me.cmdDocuments.Size = New System.Drawing.Size(138, 32)
        Me.cmdDocuments.TabIndex = 23
        Me.cmdDocuments.Text = "Document Design"
        Me.cmdDocuments.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel15)
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(848, 507)
        Me.Panel2.TabIndex = 0
        '
        'Panel15
        '
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel15.Location = New System.Drawing.Point(0, 0)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(848, 10)
        Me.Panel15.TabIndex = 2
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage14)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ItemSize = New System.Drawing.Size(62, 15)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(848, 507)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 19)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(840, 484)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Blank"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox11)
        Me.TabPage2.Location = New System.Drawing.Point(4, 19)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(840, 484)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Lists"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.Color.AliceBlue
        Me.GroupBox11.Controls.Add(Me.Label85)
        Me.GroupBox11.Location = New System.Drawing.Point(215, 155)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(411, 174)
        Me.GroupBox11.TabIndex = 19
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
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 19)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(840, 484)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Documents"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.SplitContainer2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(840, 484)
        Me.Panel4.TabIndex = 0
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel5)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel6)
        Me.SplitContainer2.Size = New System.Drawing.Size(840, 484)
        Me.SplitContainer2.SplitterDistance = 156
        Me.SplitContainer2.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.optUnofficial)
        Me.Panel5.Controls.Add(Me.optOfficial)
        Me.Panel5.Controls.Add(Me.GroupBox2)
        Me.Panel5.Controls.Add(Me.rtb2)
        Me.Panel5.Controls.Add(Me.TabControl3)
        Me.Panel5.Controls.Add(Me.Button5)
        Me.Panel5.Controls.Add(Me.cmdPreview)
        Me.Panel5.Controls.Add(Me.grdDocs)
        Me.Panel5.Controls.Add(Me.cmdNone)
        Me.Panel5.Controls.Add(Me.txtLogo)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.cmdDeldoc)
        Me.Panel5.Controls.Add(Me.cmdNewdoc)
        Me.Panel5.Controls.Add(Me.txtTitle)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.GroupBox1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(840, 156)
        Me.Panel5.TabIndex = 0
        '
        'optUnofficial
        '
        Me.optUnofficial.AutoSize = True
        Me.optUnofficial.Location = New System.Drawing.Point(78, 23)
        Me.optUnofficial.Name = "optUnofficial"
        Me.optUnofficial.Size = New System.Drawing.Size(95, 17)
        Me.optUnofficial.TabIndex = 21
        Me.optUnofficial.TabStop = True
        Me.optUnofficial.Text = "Unofficial docs"
        Me.optUnofficial.UseVisualStyleBackColor = True
        '
        'optOfficial
        '
        Me.optOfficial.AutoSize = True
        Me.optOfficial.Location = New System.Drawing.Point(15, 23)
        Me.optOfficial.Name = "optOfficial"
        Me.optOfficial.Size = New System.Drawing.Size(57, 17)
        Me.optOfficial.TabIndex = 20
        Me.optOfficial.TabStop = True
        Me.optOfficial.Text = "Official"
        Me.optOfficial.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.optLandscape)
        Me.GroupBox2.Controls.Add(Me.optPortrait)
        Me.GroupBox2.Location = New System.Drawing.Point(482, 117)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(168, 29)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        '
        'optLandscape
        '
        Me.optLandscape.AutoSize = True
        Me.optLandscape.Location = New System.Drawing.Point(72, 8)
        Me.optLandscape.Name = "optLandscape"
        Me.optLandscape.Size = New System.Drawing.Size(78, 17)
        Me.optLandscape.TabIndex = 1
        Me.optLandscape.TabStop = True
        Me.optLandscape.Text = "Landscape"
        Me.optLandscape.UseVisualStyleBackColor = True
        '
        'optPortrait
        '
        Me.optPortrait.AutoSize = True
        Me.optPortrait.Location = New System.Drawing.Point(8, 8)
        Me.optPortrait.Name = "optPortrait"
        Me.optPortrait.Size = New System.Drawing.Size(58, 17)
        Me.optPortrait.TabIndex = 0
        Me.optPortrait.TabStop = True
        Me.optPortrait.Text = "Portrait"
        Me.optPortrait.UseVisualStyleBackColor = True
        '
        'rtb2
        '
        Me.rtb2.Location = New System.Drawing.Point(629, 80)
        Me.rtb2.Name = "rtb2"
        Me.rtb2.Size = New System.Drawing.Size(24, 20)
        Me.rtb2.TabIndex = 18
        Me.rtb2.Text = ""
        Me.rtb2.Visible = False
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage6)
        Me.TabControl3.Controls.Add(Me.TabPage7)
        Me.TabControl3.Location = New System.Drawing.Point(283, 31)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(190, 122)
        Me.TabControl3.TabIndex = 17
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.grdData)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(182, 96)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "Select data"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'grdData
        '
        Me.grdData.CheckedImage = CType(resources.GetObject("grdData.CheckedImage"), System.Drawing.Bitmap)
        Me.grdData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdData.Location = New System.Drawing.Point(3, 3)
        Me.grdData.Name = "grdData"
        Me.grdData.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdData.SelectionMode = FlexCell.SelectionModeEnum.ByRow
        Me.grdData.Size = New System.Drawing.Size(176, 90)
        Me.grdData.TabIndex = 0
        Me.grdData.UncheckedImage = CType(resources.GetObject("grdData.UncheckedImage"), System.Drawing.Bitmap)
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.grdTables)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(182, 96)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = "Select tables"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'grdTables
        '
        Me.grdTables.CheckedImage = CType(resources.GetObject("grdTables.CheckedImage"), System.Drawing.Bitmap)
        Me.grdTables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdTables.Location = New System.Drawing.Point(3, 3)
        Me.grdTables.Name = "grdTables"
        Me.grdTables.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdTables.SelectionMode = FlexCell.SelectionModeEnum.ByRow
        Me.grdTables.Size = New System.Drawing.Size(176, 90)
        Me.grdTables.TabIndex = 0
        Me.grdTables.UncheckedImage = CType(resources.GetObject("grdTables.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(663, 96)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(131, 23)
        Me.Button5.TabIndex = 16
        Me.Button5.Text = "Preview logo"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'cmdPreview
        '
        Me.cmdPreview.Location = New System.Drawing.Point(663, 122)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(131, 23)
        Me.cmdPreview.TabIndex = 15
        Me.cmdPreview.Text = "Preview Document"
        Me.cmdPreview.UseVisualStyleBackColor = True
        '
        'grdDocs
        '
        Me.grdDocs.CheckedImage = CType(resources.GetObject("grdDocs.CheckedImage"), System.Drawing.Bitmap)
        Me.grdDocs.ExtendLastCol = True
        Me.grdDocs.Location = New System.Drawing.Point(15, 46)
        Me.grdDocs.Name = "grdDocs"
        Me.grdDocs.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdDocs.Size = New System.Drawing.Size(156, 102)
        Me.grdDocs.TabIndex = 14
        Me.grdDocs.UncheckedImage = CType(resources.GetObject("grdDocs.UncheckedImage"), System.Drawing.Bitmap)
        '
        'cmdNone
        '
        Me.cmdNone.Location = New System.Drawing.Point(663, 71)
        Me.cmdNone.Name = "cmdNone"
        Me.cmdNone.Size = New System.Drawing.Size(131, 23)
        Me.cmdNone.TabIndex = 6
        Me.cmdNone.Text = "Remove Logo"
        Me.cmdNone.UseVisualStyleBackColor = True
        '
        'txtLogo
        '
        Me.txtLogo.Location = New System.Drawing.Point(663, 45)
        Me.txtLogo.MaxLength = 60
        Me.txtLogo.Name = "txtLogo"
        Me.txtLogo.Size = New System.Drawing.Size(131, 20)
        Me.txtLogo.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(626, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Logo"
        '
        'cmdDeldoc
        '
        Me.cmdDeldoc.Location = New System.Drawing.Point(482, 95)
        Me.cmdDeldoc.Name = "cmdDeldoc"
        Me.cmdDeldoc.Size = New System.Drawing.Size(138, 23)
        Me.cmdDeldoc.TabIndex = 7
        Me.cmdDeldoc.Text = "Delete this document"
        Me.cmdDeldoc.UseVisualStyleBackColor = True
        '
        'cmdNewdoc
        '
        Me.cmdNewdoc.Location = New System.Drawing.Point(482, 71)
        Me.cmdNewdoc.Name = "cmdNewdoc"
        Me.cmdNewdoc.Size = New System.Drawing.Size(138, 23)
        Me.cmdNewdoc.TabIndex = 5
        Me.cmdNewdoc.Text = "Start a new document"
        Me.cmdNewdoc.UseVisualStyleBackColor = True
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(512, 45)
        Me.txtTitle.MaxLength = 50
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(108, 20)
        Me.txtTitle.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(479, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Title"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optOrg)
        Me.GroupBox1.Controls.Add(Me.optStudent)
        Me.GroupBox1.Controls.Add(Me.optStaff)
        Me.GroupBox1.Controls.Add(Me.optEvent)
        Me.GroupBox1.Location = New System.Drawing.Point(177, 39)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(97, 109)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Doc Type "
        '
        'optOrg
        '
        Me.optOrg.AutoSize = True
        Me.optOrg.Location = New System.Drawing.Point(10, 63)
        Me.optOrg.Name = "optOrg"
        Me.optOrg.Size = New System.Drawing.Size(84, 17)
        Me.optOrg.TabIndex = 3
        Me.optOrg.Text = "Organisation"
        Me.optOrg.UseVisualStyleBackColor = True
        '
        'optStudent
        '
        Me.optStudent.AutoSize = True
        Me.optStudent.Location = New System.Drawing.Point(10, 86)
        Me.optStudent.Name = "optStudent"
        Me.optStudent.Size = New System.Drawing.Size(62, 17)
        Me.optStudent.TabIndex = 2
        Me.optStudent.Text = "Student"
        Me.optStudent.UseVisualStyleBackColor = True
        '
        'optStaff
        '
        Me.optStaff.AutoSize = True
        Me.optStaff.Location = New System.Drawing.Point(10, 41)
        Me.optStaff.Name = "optStaff"
        Me.optStaff.Size = New System.Drawing.Size(47, 17)
        Me.optStaff.TabIndex = 1
        Me.optStaff.Text = "Staff"
        Me.optStaff.UseVisualStyleBackColor = True
        '
        'optEvent
        '
        Me.optEvent.AutoSize = True
        Me.optEvent.Checked = True
        Me.optEvent.Location = New System.Drawing.Point(10, 18)
        Me.optEvent.Name = "optEvent"
        Me.optEvent.Size = New System.Drawing.Size(53, 17)
        Me.optEvent.TabIndex = 0
        Me.optEvent.TabStop = True
        Me.optEvent.Text = "Event"
        Me.optEvent.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.TabControl5)
        Me.Panel6.Controls.Add(Me.TabControl2)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(840, 324)
        Me.Panel6.TabIndex = 0
        '
        'TabControl5
        '
        Me.TabControl5.Controls.Add(Me.TabPage11)
        Me.TabControl5.Controls.Add(Me.TabPage12)
        Me.TabControl5.Controls.Add(Me.TabPage13)
        Me.TabControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl5.Location = New System.Drawing.Point(0, 0)
        Me.TabControl5.Name = "TabControl5"
        Me.TabControl5.SelectedIndex = 0
        Me.TabControl5.Size = New System.Drawing.Size(840, 123)
        Me.TabControl5.TabIndex = 3
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Panel7)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(832, 97)
        Me.TabPage11.TabIndex = 0
        Me.TabPage11.Text = "TabPage11"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Panel7.Controls.Add(Me.Button6)
        Me.Panel7.Controls.Add(Me.Panel12)
        Me.Panel7.Controls.Add(Me.cmbFontsize)
        Me.Panel7.Controls.Add(Me.Label19)
        Me.Panel7.Controls.Add(Me.cmbFontName)
        Me.Panel7.Controls.Add(Me.Button10)
        Me.Panel7.Controls.Add(Me.Button8)
        Me.Panel7.Controls.Add(Me.Button7)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(3, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(826, 91)
        Me.Panel7.TabIndex = 4
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(305, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(23, 21)
        Me.Button6.TabIndex = 7
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Location = New System.Drawing.Point(199, 3)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(20, 21)
        Me.Panel12.TabIndex = 6
        '
        'cmbFontsize
        '
        Me.cmbFontsize.FormattingEnabled = True
        Me.cmbFontsize.Location = New System.Drawing.Point(147, 3)
        Me.cmbFontsize.Name = "cmbFontsize"
        Me.cmbFontsize.Size = New System.Drawing.Size(46, 21)
        Me.cmbFontsize.TabIndex = 5
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label19.Location = New System.Drawing.Point(12, 7)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(28, 13)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Font"
        '
        'cmbFontName
        '
        Me.cmbFontName.FormattingEnabled = True
        Me.cmbFontName.Location = New System.Drawing.Point(46, 3)
        Me.cmbFontName.Name = "cmbFontName"
        Me.cmbFontName.Size = New System.Drawing.Size(95, 21)
        Me.cmbFontName.TabIndex = 3
        '
        'Button10
        '
        Me.Button10.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(251, 3)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(23, 21)
        Me.Button10.TabIndex = 2
        Me.Button10.Text = "I"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(278, 3)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(23, 21)
        Me.Button8.TabIndex = 1
        Me.Button8.Text = "U"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(224, 3)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(23, 21)
        Me.Button7.TabIndex = 0
        Me.Button7.Text = "B"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Panel13)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(832, 97)
        Me.TabPage12.TabIndex = 1
        Me.TabPage12.Text = "TabPage12"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Panel13.Controls.Add(Me.optLogoright)
        Me.Panel13.Controls.Add(Me.optLogocentre)
        Me.Panel13.Controls.Add(Me.optLogoleft)
        Me.Panel13.Controls.Add(Me.Label18)
        Me.Panel13.Controls.Add(Me.Button9)
        Me.Panel13.Controls.Add(Me.Label4)
        Me.Panel13.Controls.Add(Me.Label8)
        Me.Panel13.Controls.Add(Me.Button3)
        Me.Panel13.Controls.Add(Me.Button2)
        Me.Panel13.Controls.Add(Me.Label7)
        Me.Panel13.Controls.Add(Me.Button4)
        Me.Panel13.Controls.Add(Me.Button1)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(3, 3)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(826, 91)
        Me.Panel13.TabIndex = 0
        '
        'optLogoright
        '
        Me.optLogoright.AutoSize = True
        Me.optLogoright.Location = New System.Drawing.Point(486, 7)
        Me.optLogoright.Name = "optLogoright"
        Me.optLogoright.Size = New System.Drawing.Size(50, 17)
        Me.optLogoright.TabIndex = 13
        Me.optLogoright.TabStop = True
        Me.optLogoright.Text = "Right"
        Me.optLogoright.UseVisualStyleBackColor = True
        '
        'optLogocentre
        '
        Me.optLogocentre.AutoSize = True
        Me.optLogocentre.Location = New System.Drawing.Point(424, 7)
        Me.optLogocentre.Name = "optLogocentre"
        Me.optLogocentre.Size = New System.Drawing.Size(56, 17)
        Me.optLogocentre.TabIndex = 12
        Me.optLogocentre.TabStop = True
        Me.optLogocentre.Text = "Centre"
        Me.optLogocentre.UseVisualStyleBackColor = True
        '
        'optLogoleft
        '
        Me.optLogoleft.AutoSize = True
        Me.optLogoleft.Location = New System.Drawing.Point(352, 6)
        Me.optLogoleft.Name = "optLogoleft"
        Me.optLogoleft.Size = New System.Drawing.Size(66, 17)
        Me.optLogoleft.TabIndex = 11
        Me.optLogoleft.TabStop = True
        Me.optLogoleft.Text = "Logo left"
        Me.optLogoleft.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(13, 6)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(93, 15)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "Logo Preview"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(150, 3)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(162, 23)
        Me.Button9.TabIndex = 9
        Me.Button9.Text = "Return to document design"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(318, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "aaa"
        Me.Label4.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(318, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(25, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "aaa"
        Me.Label8.Visible = False
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(756, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(37, 22)
        Me.Button3.TabIndex = 1
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(713, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(37, 22)
        Me.Button2.TabIndex = 2
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(559, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Logo Size"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(670, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(37, 22)
        Me.Button4.TabIndex = 2
        Me.Button4.Text = ">"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(627, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(37, 22)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "<"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.Panel14)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(832, 97)
        Me.TabPage13.TabIndex = 2
        Me.TabPage13.Text = "TabPage13"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Panel14.Controls.Add(Me.Button11)
        Me.Panel14.Controls.Add(Me.Label20)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel14.Location = New System.Drawing.Point(0, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(832, 97)
        Me.Panel14.TabIndex = 0
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(155, 3)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(162, 23)
        Me.Button11.TabIndex = 9
        Me.Button11.Text = "Return to document design"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(9, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(126, 15)
        Me.Label20.TabIndex = 5
        Me.Label20.Text = "Document Preview"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(840, 324)
        Me.TabControl2.TabIndex = 2
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.rtbDoc)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(12)
        Me.TabPage4.Size = New System.Drawing.Size(832, 298)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'rtbDoc
        '
        Me.rtbDoc.AcceptsTab = True
        Me.rtbDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rtbDoc.Location = New System.Drawing.Point(3, 9)
        Me.rtbDoc.Name = "rtbDoc"
        Me.rtbDoc.Size = New System.Drawing.Size(784, 233)
        Me.rtbDoc.TabIndex = 1
        Me.rtbDoc.Text = ""
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.cpp1)
        Me.TabPage5.Controls.Add(Me.picLogo)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(832, 298)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'cpp1
        '
        Me.cpp1.C1DPageSettings = "color:True;landscape:False;margins:100,100,100,100;papersize:827,1169,QQA0ACAAMgAx" & _
            "ADAAIAB4ACAAMgA5ADcAIABtAG0A"
        Me.cpp1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cpp1.Document = Me.cpd1
        Me.cpp1.Location = New System.Drawing.Point(3, 3)
        Me.cpp1.Name = "cpp1"
        Me.cpp1.NavigationBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cpp1.NavigationBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cpp1.NavigationBar.OutlineView.Cursor = System.Windows.Forms.Cursors.Default
        Me.cpp1.NavigationBar.OutlineView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cpp1.NavigationBar.OutlineView.Indent = 19
        Me.cpp1.NavigationBar.OutlineView.ItemHeight = 16
        Me.cpp1.NavigationBar.OutlineView.TabIndex = 0
        Me.cpp1.NavigationBar.OutlineView.Visible = False
        Me.cpp1.NavigationBar.Padding = New System.Drawing.Point(6, 3)
        Me.cpp1.NavigationBar.TabIndex = 2
        Me.cpp1.NavigationBar.ThumbnailsView.AutoArrange = True
        Me.cpp1.NavigationBar.ThumbnailsView.Cursor = System.Windows.Forms.Cursors.Default
        Me.cpp1.NavigationBar.ThumbnailsView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cpp1.NavigationBar.ThumbnailsView.TabIndex = 0
        Me.cpp1.NavigationBar.ThumbnailsView.Visible = False
        Me.cpp1.NavigationBar.Visible = False
        Me.cpp1.NavigationBar.Width = 160
        Me.cpp1.Size = New System.Drawing.Size(826, 292)
        Me.cpp1.Splitter.Cursor = System.Windows.Forms.Cursors.VSplit
        Me.cpp1.Splitter.Visible = False
        Me.cpp1.Splitter.Width = 3
        Me.cpp1.StatusBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cpp1.StatusBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cpp1.StatusBar.TabIndex = 4
        Me.cpp1.StatusBar.Visible = False
        Me.cpp1.TabIndex = 1
        Me.cpp1.ToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.c1pBtnFileOpen1, Me.c1pBtnFileSave1, Me.c1pBtnFilePrint1, Me.c1pBtnPageSetup1, Me.c1pBtnReflow1, Me.c1pBtnStop1, Me.c1pBtnDocInfo1, Me.c1pBtnSeparator1, Me.c1pBtnShowNavigationBar1, Me.c1pBtnSeparator2, Me.c1pBtnMouseHand1, Me.c1pBtnMouseZoom1, Me.c1pBtnMouseZoomOut1, Me.c1pBtnMouseSelect1, Me.c1pBtnFindText1, Me.c1pBtnSeparator3, Me.c1pBtnGoFirst1, Me.c1pBtnGoPrev1, Me.c1pBtnGoNext1, Me.c1pBtnGoLast1, Me.c1pBtnSeparator4, Me.c1pBtnHistoryPrev1, Me.c1pBtnHistoryNext1, Me.c1pBtnSeparator5, Me.c1pBtnZoomOut1, Me.c1pBtnZoomIn1, Me.c1pBtnSeparator6, Me.c1pBtnViewActualSize1, Me.c1pBtnViewFullPage1, Me.c1pBtnViewPageWidth1, Me.c1pBtnViewTwoPages1, Me.c1pBtnViewFourPages1, Me.c1pBtnSeparator7, Me.c1pBtnHelp1})
        Me.cpp1.ToolBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cpp1.ToolBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'cpd1
        '
        Me.cpd1.C1DPageSettings = "color:True;landscape:False;margins:100,100,100,100;papersize:827,1169,QQA0ACAAMgAx" & _
            "ADAAIAB4ACAAMgA5ADcAIABtAG0A"
        Me.cpd1.ColumnSpacingStr = "0.5in"
        Me.cpd1.ColumnSpacingUnit.DefaultType = True
        Me.cpd1.ColumnSpacingUnit.UnitValue = "0.5in"
        Me.cpd1.DefaultUnit = C1.C1PrintDocument.UnitTypeEnum.Mm
        Me.cpd1.DocumentName = ""
        '
        'c1pBtnFileOpen1
        '
        Me.c1pBtnFileOpen1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.FileOpen
        Me.c1pBtnFileOpen1.ImageIndex = 0
        Me.c1pBtnFileOpen1.Name = "c1pBtnFileOpen1"
        Me.c1pBtnFileOpen1.ToolTipText = "File Open"
        Me.c1pBtnFileOpen1.Visible = False
        '
        'c1pBtnFileSave1
        '
        Me.c1pBtnFileSave1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.FileSave
        Me.c1pBtnFileSave1.ImageIndex = 1
        Me.c1pBtnFileSave1.Name = "c1pBtnFileSave1"
        Me.c1pBtnFileSave1.ToolTipText = "File Save"
        '
        'c1pBtnFilePrint1
        '
        Me.c1pBtnFilePrint1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.Print
        Me.c1pBtnFilePrint1.ImageIndex = 2
        Me.c1pBtnFilePrint1.Name = "c1pBtnFilePrint1"
        Me.c1pBtnFilePrint1.ToolTipText = "Print"
        '
        'c1pBtnPageSetup1
        '
        Me.c1pBtnPageSetup1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.PageSetup
        Me.c1pBtnPageSetup1.ImageIndex = 3
        Me.c1pBtnPageSetup1.Name = "c1pBtnPageSetup1"
        Me.c1pBtnPageSetup1.ToolTipText = "Page Setup"
        Me.c1pBtnPageSetup1.Visible = False
        '
        'c1pBtnReflow1
        '
        Me.c1pBtnReflow1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.Reflow
        Me.c1pBtnReflow1.ImageIndex = 4
        Me.c1pBtnReflow1.Name = "c1pBtnReflow1"
        Me.c1pBtnReflow1.ToolTipText = "Reflow"
        Me.c1pBtnReflow1.Visible = False
        '
        'c1pBtnStop1
        '
        Me.c1pBtnStop1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.Stop
        Me.c1pBtnStop1.ImageIndex = 5
        Me.c1pBtnStop1.Name = "c1pBtnStop1"
        Me.c1pBtnStop1.ToolTipText = "Stop"
        Me.c1pBtnStop1.Visible = False
        '
        'c1pBtnDocInfo1
        '
        Me.c1pBtnDocInfo1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.DocInfo
        Me.c1pBtnDocInfo1.ImageIndex = 26
        Me.c1pBtnDocInfo1.Name = "c1pBtnDocInfo1"
        Me.c1pBtnDocInfo1.ToolTipText = "Document information"
        Me.c1pBtnDocInfo1.Visible = False
        '
        'c1pBtnSeparator1
        '
        Me.c1pBtnSeparator1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.c1pBtnSeparator1.Name = "c1pBtnSeparator1"
        Me.c1pBtnSeparator1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.c1pBtnSeparator1.Visible = False
        '
        'c1pBtnShowNavigationBar1
        '
        Me.c1pBtnShowNavigationBar1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ShowNavigationBar
        Me.c1pBtnShowNavigationBar1.ImageIndex = 6
        Me.c1pBtnShowNavigationBar1.Name = "c1pBtnShowNavigationBar1"
        Me.c1pBtnShowNavigationBar1.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.c1pBtnShowNavigationBar1.ToolTipText = "Show Navigation Bar"
        Me.c1pBtnShowNavigationBar1.Visible = False
        '
        'c1pBtnSeparator2
        '
        Me.c1pBtnSeparator2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.c1pBtnSeparator2.Name = "c1pBtnSeparator2"
        Me.c1pBtnSeparator2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.c1pBtnSeparator2.Visible = False
        '
        'c1pBtnMouseHand1
        '
        Me.c1pBtnMouseHand1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.MouseHand
        Me.c1pBtnMouseHand1.ImageIndex = 7
        Me.c1pBtnMouseHand1.Name = "c1pBtnMouseHand1"
        Me.c1pBtnMouseHand1.Pushed = True
        Me.c1pBtnMouseHand1.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.c1pBtnMouseHand1.ToolTipText = "Hand Tool"
        '
        'c1pBtnMouseZoom1
        '
        Me.c1pBtnMouseZoom1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.MouseZoom
        Me.c1pBtnMouseZoom1.ImageIndex = 8
        Me.c1pBtnMouseZoom1.Name = "c1pBtnMouseZoom1"
        Me.c1pBtnMouseZoom1.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.c1pBtnMouseZoom1.ToolTipText = "Zoom In Tool"
        '
        'c1pBtnMouseZoomOut1
        '
        Me.c1pBtnMouseZoomOut1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.MouseZoomOut
        Me.c1pBtnMouseZoomOut1.ImageIndex = 25
        Me.c1pBtnMouseZoomOut1.Name = "c1pBtnMouseZoomOut1"
        Me.c1pBtnMouseZoomOut1.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.c1pBtnMouseZoomOut1.ToolTipText = "Zoom Out Tool"
        Me.c1pBtnMouseZoomOut1.Visible = False
        '
        'c1pBtnMouseSelect1
        '
        Me.c1pBtnMouseSelect1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.MouseSelect
        Me.c1pBtnMouseSelect1.ImageIndex = 9
        Me.c1pBtnMouseSelect1.Name = "c1pBtnMouseSelect1"
        Me.c1pBtnMouseSelect1.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.c1pBtnMouseSelect1.ToolTipText = "Select Text"
        Me.c1pBtnMouseSelect1.Visible = False
        '
        'c1pBtnFindText1
        '
        Me.c1pBtnFindText1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.FindText
        Me.c1pBtnFindText1.ImageIndex = 10
        Me.c1pBtnFindText1.Name = "c1pBtnFindText1"
        Me.c1pBtnFindText1.ToolTipText = "Find Text"
        Me.c1pBtnFindText1.Visible = False
        '
        'c1pBtnSeparator3
        '
        Me.c1pBtnSeparator3.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.c1pBtnSeparator3.Name = "c1pBtnSeparator3"
        Me.c1pBtnSeparator3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.c1pBtnSeparator3.Visible = False
        '
        'c1pBtnGoFirst1
        '
        Me.c1pBtnGoFirst1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.GoFirst
        Me.c1pBtnGoFirst1.Enabled = False
        Me.c1pBtnGoFirst1.ImageIndex = 11
        Me.c1pBtnGoFirst1.Name = "c1pBtnGoFirst1"
        Me.c1pBtnGoFirst1.ToolTipText = "First Page"
        '
        'c1pBtnGoPrev1
        '
        Me.c1pBtnGoPrev1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.GoPrev
        Me.c1pBtnGoPrev1.Enabled = False
        Me.c1pBtnGoPrev1.ImageIndex = 12
        Me.c1pBtnGoPrev1.Name = "c1pBtnGoPrev1"
        Me.c1pBtnGoPrev1.ToolTipText = "Previous Page"
        '
        'c1pBtnGoNext1
        '
        Me.c1pBtnGoNext1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.GoNext
        Me.c1pBtnGoNext1.ImageIndex = 13
        Me.c1pBtnGoNext1.Name = "c1pBtnGoNext1"
        Me.c1pBtnGoNext1.ToolTipText = "Next Page"
        '
        'c1pBtnGoLast1
        '
        Me.c1pBtnGoLast1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.GoLast
        Me.c1pBtnGoLast1.ImageIndex = 14
        Me.c1pBtnGoLast1.Name = "c1pBtnGoLast1"
        Me.c1pBtnGoLast1.ToolTipText = "Last Page"
        '
        'c1pBtnSeparator4
        '
        Me.c1pBtnSeparator4.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.c1pBtnSeparator4.Name = "c1pBtnSeparator4"
        Me.c1pBtnSeparator4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'c1pBtnHistoryPrev1
        '
        Me.c1pBtnHistoryPrev1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.HistoryPrev
        Me.c1pBtnHistoryPrev1.Enabled = False
        Me.c1pBtnHistoryPrev1.ImageIndex = 15
        Me.c1pBtnHistoryPrev1.Name = "c1pBtnHistoryPrev1"
        Me.c1pBtnHistoryPrev1.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.c1pBtnHistoryPrev1.ToolTipText = "Previous View"
        Me.c1pBtnHistoryPrev1.Visible = False
        '
        'c1pBtnHistoryNext1
        '
        Me.c1pBtnHistoryNext1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.HistoryNext
        Me.c1pBtnHistoryNext1.Enabled = False
        Me.c1pBtnHistoryNext1.ImageIndex = 16
        Me.c1pBtnHistoryNext1.Name = "c1pBtnHistoryNext1"
        Me.c1pBtnHistoryNext1.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.c1pBtnHistoryNext1.ToolTipText = "Next View"
        Me.c1pBtnHistoryNext1.Visible = False
        '
        'c1pBtnSeparator5
        '
        Me.c1pBtnSeparator5.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.c1pBtnSeparator5.Name = "c1pBtnSeparator5"
        Me.c1pBtnSeparator5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'c1pBtnZoomOut1
        '
        Me.c1pBtnZoomOut1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ZoomOut
        Me.c1pBtnZoomOut1.ImageIndex = 17
        Me.c1pBtnZoomOut1.Name = "c1pBtnZoomOut1"
        Me.c1pBtnZoomOut1.ToolTipText = "Zoom Out"
        Me.c1pBtnZoomOut1.Visible = False
        '
        'c1pBtnZoomIn1
        '
        Me.c1pBtnZoomIn1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ZoomIn
        Me.c1pBtnZoomIn1.ImageIndex = 18
        Me.c1pBtnZoomIn1.Name = "c1pBtnZoomIn1"
        Me.c1pBtnZoomIn1.ToolTipText = "Zoom In"
        Me.c1pBtnZoomIn1.Visible = False
        '
        'c1pBtnSeparator6
        '
        Me.c1pBtnSeparator6.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.c1pBtnSeparator6.Name = "c1pBtnSeparator6"
        Me.c1pBtnSeparator6.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.c1pBtnSeparator6.Visible = False
        '
        'c1pBtnViewActualSize1
        '
        Me.c1pBtnViewActualSize1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ViewActualSize
        Me.c1pBtnViewActualSize1.ImageIndex = 19
        Me.c1pBtnViewActualSize1.Name = "c1pBtnViewActualSize1"
        Me.c1pBtnViewActualSize1.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.c1pBtnViewActualSize1.ToolTipText = "Actual Size"
        '
        'c1pBtnViewFullPage1
        '
        Me.c1pBtnViewFullPage1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ViewFullPage
        Me.c1pBtnViewFullPage1.ImageIndex = 20
        Me.c1pBtnViewFullPage1.Name = "c1pBtnViewFullPage1"
        Me.c1pBtnViewFullPage1.Pushed = True
        Me.c1pBtnViewFullPage1.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.c1pBtnViewFullPage1.ToolTipText = "Full Page"
        Me.c1pBtnViewFullPage1.Visible = False
        '
        'c1pBtnViewPageWidth1
        '
        Me.c1pBtnViewPageWidth1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ViewPageWidth
        Me.c1pBtnViewPageWidth1.ImageIndex = 21
        Me.c1pBtnViewPageWidth1.Name = "c1pBtnViewPageWidth1"
        Me.c1pBtnViewPageWidth1.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.c1pBtnViewPageWidth1.ToolTipText = "Page Width"
        Me.c1pBtnViewPageWidth1.Visible = False
        '
        'c1pBtnViewTwoPages1
        '
        Me.c1pBtnViewTwoPages1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ViewTwoPages
        Me.c1pBtnViewTwoPages1.ImageIndex = 22
        Me.c1pBtnViewTwoPages1.Name = "c1pBtnViewTwoPages1"
        Me.c1pBtnViewTwoPages1.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.c1pBtnViewTwoPages1.ToolTipText = "Two Pages"
        Me.c1pBtnViewTwoPages1.Visible = False
        '
        'c1pBtnViewFourPages1
        '
        Me.c1pBtnViewFourPages1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ViewFourPages
        Me.c1pBtnViewFourPages1.ImageIndex = 23
        Me.c1pBtnViewFourPages1.Name = "c1pBtnViewFourPages1"
        Me.c1pBtnViewFourPages1.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.c1pBtnViewFourPages1.ToolTipText = "Four Pages"
        Me.c1pBtnViewFourPages1.Visible = False
        '
        'c1pBtnSeparator7
        '
        Me.c1pBtnSeparator7.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.c1pBtnSeparator7.Name = "c1pBtnSeparator7"
        Me.c1pBtnSeparator7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.c1pBtnSeparator7.Visible = False
        '
        'c1pBtnHelp1
        '
        Me.c1pBtnHelp1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.Help
        Me.c1pBtnHelp1.ImageIndex = 24
        Me.c1pBtnHelp1.Name = "c1pBtnHelp1"
        Me.c1pBtnHelp1.ToolTipText = "Help"
        Me.c1pBtnHelp1.Visible = False
        '
        'picLogo
        '
        Me.picLogo.Location = New System.Drawing.Point(304, 87)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(129, 100)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLogo.TabIndex = 2
        Me.picLogo.TabStop = False
        Me.picLogo.Visible = False
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Panel9)
        Me.TabPage8.Location = New System.Drawing.Point(4, 19)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(840, 484)
        Me.TabPage8.TabIndex = 3
        Me.TabPage8.Text = "Printing"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Panel3)
        Me.Panel9.Controls.Add(Me.TabControl4)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(840, 484)
        Me.Panel9.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(840, 11)
        Me.Panel3.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(44, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Label1"
        '
        'TabControl4
        '
        Me.TabControl4.Controls.Add(Me.TabPage9)
        Me.TabControl4.Controls.Add(Me.TabPage10)
        Me.TabControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl4.Location = New System.Drawing.Point(0, 0)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(840, 484)
        Me.TabControl4.TabIndex = 0
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Panel10)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(832, 458)
        Me.TabPage9.TabIndex = 0
        Me.TabPage9.Text = "Print selection"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Label6)
        Me.Panel10.Controls.Add(Me.Label21)
        Me.Panel10.Controls.Add(Me.optUnofficial1)
        Me.Panel10.Controls.Add(Me.optOfficial1)
        Me.Panel10.Controls.Add(Me.grdStudents)
        Me.Panel10.Controls.Add(Me.cmdProcPrint)
        Me.Panel10.Controls.Add(Me.Label17)
        Me.Panel10.Controls.Add(Me.cmdSelect)
        Me.Panel10.Controls.Add(Me.lstIDs)
        Me.Panel10.Controls.Add(Me.Label16)
        Me.Panel10.Controls.Add(Me.Label14)
        Me.Panel10.Controls.Add(Me.Label15)
        Me.Panel10.Controls.Add(Me.lstStudents)
        Me.Panel10.Controls.Add(Me.Label12)
        Me.Panel10.Controls.Add(Me.Label13)
        Me.Panel10.Controls.Add(Me.lstEvents)
        Me.Panel10.Controls.Add(Me.Label11)
        Me.Panel10.Controls.Add(Me.Label5)
        Me.Panel10.Controls.Add(Me.lstDocs)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(3, 3)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(826, 452)
        Me.Panel10.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(65, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Choose"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(15, 13)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(44, 13)
        Me.Label21.TabIndex = 17
        Me.Label21.Text = "Step 1"
        '
        'optUnofficial1
        '
        Me.optUnofficial1.AutoSize = True
        Me.optUnofficial1.Location = New System.Drawing.Point(81, 48)
        Me.optUnofficial1.Name = "optUnofficial1"
        Me.optUnofficial1.Size = New System.Drawing.Size(124, 17)
        Me.optUnofficial1.TabIndex = 16
        Me.optUnofficial1.TabStop = True
        Me.optUnofficial1.Text = "Unofficial documents"
        Me.optUnofficial1.UseVisualStyleBackColor = True
        '
        'optOfficial1
        '
        Me.optOfficial1.AutoSize = True
        Me.optOfficial1.Location = New System.Drawing.Point(18, 48)
        Me.optOfficial1.Name = "optOfficial1"
        Me.optOfficial1.Size = New System.Drawing.Size(57, 17)
        Me.optOfficial1.TabIndex = 15
        Me.optOfficial1.TabStop = True
        Me.optOfficial1.Text = "Official"
        Me.optOfficial1.UseVisualStyleBackColor = True
        '
        'grdStudents
        '
        Me.grdStudents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdStudents.BackColorSel = System.Drawing.Color.LightBlue
        Me.grdStudents.CheckedImage = CType(resources.GetObject("grdStudents.CheckedImage"), System.Drawing.Bitmap)
        Me.grdStudents.ExtendLastCol = True
        Me.grdStudents.Location = New System.Drawing.Point(430, 32)
        Me.grdStudents.Name = "grdStudents"
        Me.grdStudents.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdStudents.Size = New System.Drawing.Size(184, 336)
        Me.grdStudents.TabIndex = 14
        Me.grdStudents.UncheckedImage = CType(resources.GetObject("grdStudents.UncheckedImage"), System.Drawing.Bitmap)
        '
        'cmdProcPrint
        '
        Me.cmdProcPrint.Location = New System.Drawing.Point(633, 32)
        Me.cmdProcPrint.Name = "cmdProcPrint"
        Me.cmdProcPrint.Size = New System.Drawing.Size(132, 28)
        Me.cmdProcPrint.TabIndex = 13
        Me.cmdProcPrint.Text = "Proceed to Print"
        Me.cmdProcPrint.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(630, 13)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(44, 13)
        Me.Label17.TabIndex = 12
        Me.Label17.Text = "Step 5"
        '
        'cmdSelect
        '
        Me.cmdSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSelect.Location = New System.Drawing.Point(429, 374)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(183, 25)
        Me.cmdSelect.TabIndex = 11
        Me.cmdSelect.Text = "Select all"
        Me.cmdSelect.UseVisualStyleBackColor = True
        '
        'lstIDs
        '
        Me.lstIDs.FormattingEnabled = True
        Me.lstIDs.Location = New System.Drawing.Point(642, 110)
        Me.lstIDs.Name = "lstIDs"
        Me.lstIDs.Size = New System.Drawing.Size(58, 264)
        Me.lstIDs.Sorted = True
        Me.lstIDs.TabIndex = 10
        Me.lstIDs.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(220, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(189, 65)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "This step is optional. You may proceed" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "directly to the s" & _
            "election of students." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Select an event if you wish " & _
            "to print for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "those students connected to a " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "p" & _
            "articular event."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(476, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(139, 13)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Select the student(s) to print"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(426, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 13)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "Step 4"
        '
        'lstStudents
        '
        Me.lstStudents.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lstStudents.FormattingEnabled = True
        Me.lstStudents.Location = New System.Drawing.Point(706, 110)
        Me.lstStudents.Name = "lstStudents"
        Me.lstStudents.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstStudents.Size = New System.Drawing.Size(96, 264)
        Me.lstStudents.Sorted = True
        Me.lstStudents.TabIndex = 6
        Me.lstStudents.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(270, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(82, 13)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Select an event"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(220, 13)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 13)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Step 3"
        '
        'lstEvents
        '
        Me.lstEvents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstEvents.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstEvents.FormattingEnabled = True
        Me.lstEvents.ItemHeight = 14
        Me.lstEvents.Location = New System.Drawing.Point(223, 110)
        Me.lstEvents.Name = "lstEvents"
        Me.lstEvents.Size = New System.Drawing.Size(187, 270)
        Me.lstEvents.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(65, 84)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(140, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Select the document to print"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(15, 84)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Step 2"
        '
        'lstDocs
        '
        Me.lstDocs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstDocs.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDocs.FormattingEnabled = True
        Me.lstDocs.ItemHeight = 14
        Me.lstDocs.Location = New System.Drawing.Point(18, 110)
        Me.lstDocs.Name = "lstDocs"
        Me.lstDocs.Size = New System.Drawing.Size(187, 270)
        Me.lstDocs.TabIndex = 0
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Panel11)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(832, 458)
        Me.TabPage10.TabIndex = 1
        Me.TabPage10.Text = "Viewer"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Button12)
        Me.Panel11.Controls.Add(Me.C1PrintPreview1)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Location = New System.Drawing.Point(3, 3)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(826, 452)
        Me.Panel11.TabIndex = 0
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(329, 2)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(83, 23)
        Me.Button12.TabIndex = 1
        Me.Button12.Text = "Print to pdf"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'C1PrintPreview1
        '
        Me.C1PrintPreview1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1PrintPreview1.C1DPageSettings = "color:True;landscape:False;margins:100,100,100,100;papersize:827,1169,QQA0ACAAMgAx" & _
            "ADAAIAB4ACAAMgA5ADcAIABtAG0A"
        Me.C1PrintPreview1.Document = Me.cpd2
        Me.C1PrintPreview1.Location = New System.Drawing.Point(0, 0)
        Me.C1PrintPreview1.Name = "C1PrintPreview1"
        Me.C1PrintPreview1.NavigationBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1PrintPreview1.NavigationBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1PrintPreview1.NavigationBar.OutlineView.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1PrintPreview1.NavigationBar.OutlineView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1PrintPreview1.NavigationBar.OutlineView.Indent = 19
        Me.C1PrintPreview1.NavigationBar.OutlineView.ItemHeight = 16
        Me.C1PrintPreview1.NavigationBar.OutlineView.TabIndex = 0
        Me.C1PrintPreview1.NavigationBar.OutlineView.Visible = False
        Me.C1PrintPreview1.NavigationBar.Padding = New System.Drawing.Point(6, 3)
        Me.C1PrintPreview1.NavigationBar.TabIndex = 2
        Me.C1PrintPreview1.NavigationBar.ThumbnailsView.AutoArrange = True
        Me.C1PrintPreview1.NavigationBar.ThumbnailsView.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1PrintPreview1.NavigationBar.ThumbnailsView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1PrintPreview1.NavigationBar.ThumbnailsView.TabIndex = 0
        Me.C1PrintPreview1.NavigationBar.ThumbnailsView.Visible = False
        Me.C1PrintPreview1.NavigationBar.Visible = False
        Me.C1PrintPreview1.NavigationBar.Width = 160
        Me.C1PrintPreview1.Size = New System.Drawing.Size(826, 419)
        Me.C1PrintPreview1.Splitter.Cursor = System.Windows.Forms.Cursors.VSplit
        Me.C1PrintPreview1.Splitter.Width = 3
        Me.C1PrintPreview1.StatusBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1PrintPreview1.StatusBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1PrintPreview1.StatusBar.TabIndex = 4
        Me.C1PrintPreview1.TabIndex = 0
        Me.C1PrintPreview1.ToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.c1pBtnFileOpen2, Me.c1pBtnFileSave2, Me.c1pBtnFilePrint2, Me.c1pBtnPageSetup2, Me.c1pBtnReflow2, Me.c1pBtnStop2, Me.c1pBtnDocInfo2, Me.c1pBtnSeparator8, Me.c1pBtnShowNavigationBar2, Me.c1pBtnSeparator9, Me.c1pBtnMouseHand2, Me.c1pBtnMouseZoom2, Me.c1pBtnMouseZoomOut2, Me.c1pBtnMouseSelect2, Me.c1pBtnFindText2, Me.c1pBtnSeparator10, Me.c1pBtnGoFirst2, Me.c1pBtnGoPrev2, Me.c1pBtnGoNext2, Me.c1pBtnGoLast2, Me.c1pBtnSeparator11, Me.c1pBtnHistoryPrev2, Me.c1pBtnHistoryNext2, Me.c1pBtnSeparator12, Me.c1pBtnZoomOut2, Me.c1pBtnZoomIn2, Me.c1pBtnSeparator13, Me.c1pBtnViewActualSize2, Me.c1pBtnViewFullPage2, Me.c1pBtnViewPageWidth2, Me.c1pBtnViewTwoPages2, Me.c1pBtnViewFourPages2, Me.c1pBtnSeparator14, Me.c1pBtnHelp2})
        Me.C1PrintPreview1.ToolBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1PrintPreview1.ToolBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'cpd2
        '
        Me.cpd2.C1DPageSettings = "color:True;landscape:False;margins:100,100,100,100;papersize:827,1169,QQA0ACAAMgAx" & _
            "ADAAIAB4ACAAMgA5ADcAIABtAG0A"
        Me.cpd2.ColumnSpacingStr = "0.5in"
        Me.cpd2.ColumnSpacingUnit.DefaultType = True
        Me.cpd2.ColumnSpacingUnit.UnitValue = "0.5in"
        Me.cpd2.DefaultUnit = C1.C1PrintDocument.UnitTypeEnum.Mm
        Me.cpd2.DocumentName = ""
        '
        'c1pBtnFileOpen2
        '
        Me.c1pBtnFileOpen2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.FileOpen
        Me.c1pBtnFileOpen2.ImageIndex = 0
        Me.c1pBtnFileOpen2.Name = "c1pBtnFileOpen2"
        Me.c1pBtnFileOpen2.ToolTipText = "File Open"
        Me.c1pBtnFileOpen2.Visible = False
        '
        'c1pBtnFileSave2
        '
        Me.c1pBtnFileSave2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.FileSave
        Me.c1pBtnFileSave2.ImageIndex = 1
        Me.c1pBtnFileSave2.Name = "c1pBtnFileSave2"
        Me.c1pBtnFileSave2.ToolTipText = "File Save"
        '
        'c1pBtnFilePrint2
        '
        Me.c1pBtnFilePrint2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.Print
        Me.c1pBtnFilePrint2.ImageIndex = 2
        Me.c1pBtnFilePrint2.Name = "c1pBtnFilePrint2"
        Me.c1pBtnFilePrint2.ToolTipText = "Print"
        '
        'c1pBtnPageSetup2
        '
        Me.c1pBtnPageSetup2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.PageSetup
        Me.c1pBtnPageSetup2.ImageIndex = 3
        Me.c1pBtnPageSetup2.Name = "c1pBtnPageSetup2"
        Me.c1pBtnPageSetup2.ToolTipText = "Page Setup"
        Me.c1pBtnPageSetup2.Visible = False
        '
        'c1pBtnReflow2
        '
        Me.c1pBtnReflow2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.Reflow
        Me.c1pBtnReflow2.ImageIndex = 4
        Me.c1pBtnReflow2.Name = "c1pBtnReflow2"
        Me.c1pBtnReflow2.ToolTipText = "Reflow"
        Me.c1pBtnReflow2.Visible = False
        '
        'c1pBtnStop2
        '
        Me.c1pBtnStop2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.Stop
        Me.c1pBtnStop2.ImageIndex = 5
        Me.c1pBtnStop2.Name = "c1pBtnStop2"
        Me.c1pBtnStop2.ToolTipText = "Stop"
        Me.c1pBtnStop2.Visible = False
        '
        'c1pBtnDocInfo2
        '
        Me.c1pBtnDocInfo2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.DocInfo
        Me.c1pBtnDocInfo2.ImageIndex = 26
        Me.c1pBtnDocInfo2.Name = "c1pBtnDocInfo2"
        Me.c1pBtnDocInfo2.ToolTipText = "Document information"
        Me.c1pBtnDocInfo2.Visible = False
        '
        'c1pBtnSeparator8
        '
        Me.c1pBtnSeparator8.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.c1pBtnSeparator8.Name = "c1pBtnSeparator8"
        Me.c1pBtnSeparator8.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.c1pBtnSeparator8.Visible = False
        '
        'c1pBtnShowNavigationBar2
        '
        Me.c1pBtnShowNavigationBar2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ShowNavigationBar
        Me.c1pBtnShowNavigationBar2.ImageIndex = 6
        Me.c1pBtnShowNavigationBar2.Name = "c1pBtnShowNavigationBar2"
        Me.c1pBtnShowNavigationBar2.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.c1pBtnShowNavigationBar2.ToolTipText = "Show Navigation Bar"
        Me.c1pBtnShowNavigationBar2.Visible = False
        '
        'c1pBtnSeparator9
        '
        Me.c1pBtnSeparator9.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.c1pBtnSeparator9.Name = "c1pBtnSeparator9"
        Me.c1pBtnSeparator9.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.c1pBtnSeparator9.Visible = False
        '
        'c1pBtnMouseHand2
        '
        Me.c1pBtnMouseHand2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.MouseHand
        Me.c1pBtnMouseHand2.ImageIndex = 7
        Me.c1pBtnMouseHand2.Name = "c1pBtnMouseHand2"
        Me.c1pBtnMouseHand2.Pushed = True
        Me.c1pBtnMouseHand2.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.c1pBtnMouseHand2.ToolTipText = "Hand Tool"
        Me.c1pBtnMouseHand2.Visible = False
        '
        'c1pBtnMouseZoom2
        '
        Me.c1pBtnMouseZoom2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.MouseZoom
        Me.c1pBtnMouseZoom2.ImageIndex = 8
        Me.c1pBtnMouseZoom2.Name = "c1pBtnMouseZoom2"
        Me.c1pBtnMouseZoom2.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.c1pBtnMouseZoom2.ToolTipText = "Zoom In Tool"
        '
        'c1pBtnMouseZoomOut2
        '
        Me.c1pBtnMouseZoomOut2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.MouseZoomOut
        Me.c1pBtnMouseZoomOut2.ImageIndex = 25
        Me.c1pBtnMouseZoomOut2.Name = "c1pBtnMouseZoomOut2"
        Me.c1pBtnMouseZoomOut2.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.c1pBtnMouseZoomOut2.ToolTipText = "Zoom Out Tool"
        '
        'c1pBtnMouseSelect2
        '
        Me.c1pBtnMouseSelect2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.MouseSelect
        Me.c1pBtnMouseSelect2.ImageIndex = 9
        Me.c1pBtnMouseSelect2.Name = "c1pBtnMouseSelect2"
        Me.c1pBtnMouseSelect2.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.c1pBtnMouseSelect2.ToolTipText = "Select Text"
        Me.c1pBtnMouseSelect2.Visible = False
        '
        'c1pBtnFindText2
        '
        Me.c1pBtnFindText2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.FindText
        Me.c1pBtnFindText2.ImageIndex = 10
        Me.c1pBtnFindText2.Name = "c1pBtnFindText2"
        Me.c1pBtnFindText2.ToolTipText = "Find Text"
        Me.c1pBtnFindText2.Visible = False
        '
        'c1pBtnSeparator10
        '
        Me.c1pBtnSeparator10.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.c1pBtnSeparator10.Name = "c1pBtnSeparator10"
        Me.c1pBtnSeparator10.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'c1pBtnGoFirst2
        '
        Me.c1pBtnGoFirst2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.GoFirst
        Me.c1pBtnGoFirst2.Enabled = False
        Me.c1pBtnGoFirst2.ImageIndex = 11
        Me.c1pBtnGoFirst2.Name = "c1pBtnGoFirst2"
        Me.c1pBtnGoFirst2.ToolTipText = "First Page"
        '
        'c1pBtnGoPrev2
        '
        Me.c1pBtnGoPrev2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.GoPrev
        Me.c1pBtnGoPrev2.Enabled = False
        Me.c1pBtnGoPrev2.ImageIndex = 12
        Me.c1pBtnGoPrev2.Name = "c1pBtnGoPrev2"
        Me.c1pBtnGoPrev2.ToolTipText = "Previous Page"
        '
        'c1pBtnGoNext2
        '
        Me.c1pBtnGoNext2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.GoNext
        Me.c1pBtnGoNext2.ImageIndex = 13
        Me.c1pBtnGoNext2.Name = "c1pBtnGoNext2"
        Me.c1pBtnGoNext2.ToolTipText = "Next Page"
        '
        'c1pBtnGoLast2
        '
        Me.c1pBtnGoLast2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.GoLast
        Me.c1pBtnGoLast2.ImageIndex = 14
        Me.c1pBtnGoLast2.Name = "c1pBtnGoLast2"
        Me.c1pBtnGoLast2.ToolTipText = "Last Page"
        '
        'c1pBtnSeparator11
        '
        Me.c1pBtnSeparator11.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.c1pBtnSeparator11.Name = "c1pBtnSeparator11"
        Me.c1pBtnSeparator11.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'c1pBtnHistoryPrev2
        '
        Me.c1pBtnHistoryPrev2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.HistoryPrev
        Me.c1pBtnHistoryPrev2.Enabled = False
        Me.c1pBtnHistoryPrev2.ImageIndex = 15
        Me.c1pBtnHistoryPrev2.Name = "c1pBtnHistoryPrev2"
        Me.c1pBtnHistoryPrev2.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.c1pBtnHistoryPrev2.ToolTipText = "Previous View"
        Me.c1pBtnHistoryPrev2.Visible = False
        '
        'c1pBtnHistoryNext2
        '
        Me.c1pBtnHistoryNext2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.HistoryNext
        Me.c1pBtnHistoryNext2.Enabled = False
        Me.c1pBtnHistoryNext2.ImageIndex = 16
        Me.c1pBtnHistoryNext2.Name = "c1pBtnHistoryNext2"
        Me.c1pBtnHistoryNext2.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.c1pBtnHistoryNext2.ToolTipText = "Next View"
        Me.c1pBtnHistoryNext2.Visible = False
        '
        'c1pBtnSeparator12
        '
        Me.c1pBtnSeparator12.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.c1pBtnSeparator12.Name = "c1pBtnSeparator12"
        Me.c1pBtnSeparator12.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.c1pBtnSeparator12.Visible = False
        '
        'c1pBtnZoomOut2
        '
        Me.c1pBtnZoomOut2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ZoomOut
        Me.c1pBtnZoomOut2.ImageIndex = 17
        Me.c1pBtnZoomOut2.Name = "c1pBtnZoomOut2"
        Me.c1pBtnZoomOut2.ToolTipText = "Zoom Out"
        Me.c1pBtnZoomOut2.Visible = False
        '
        'c1pBtnZoomIn2
        '
        Me.c1pBtnZoomIn2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ZoomIn
        Me.c1pBtnZoomIn2.ImageIndex = 18
        Me.c1pBtnZoomIn2.Name = "c1pBtnZoomIn2"
        Me.c1pBtnZoomIn2.ToolTipText = "Zoom In"
        Me.c1pBtnZoomIn2.Visible = False
        '
        'c1pBtnSeparator13
        '
        Me.c1pBtnSeparator13.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.c1pBtnSeparator13.Name = "c1pBtnSeparator13"
        Me.c1pBtnSeparator13.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.c1pBtnSeparator13.Visible = False
        '
        'c1pBtnViewActualSize2
        '
        Me.c1pBtnViewActualSize2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ViewActualSize
        Me.c1pBtnViewActualSize2.ImageIndex = 19
        Me.c1pBtnViewActualSize2.Name = "c1pBtnViewActualSize2"
        Me.c1pBtnViewActualSize2.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.c1pBtnViewActualSize2.ToolTipText = "Actual Size"
        '
        'c1pBtnViewFullPage2
        '
        Me.c1pBtnViewFullPage2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ViewFullPage
        Me.c1pBtnViewFullPage2.ImageIndex = 20
        Me.c1pBtnViewFullPage2.Name = "c1pBtnViewFullPage2"
        Me.c1pBtnViewFullPage2.Pushed = True
        Me.c1pBtnViewFullPage2.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.c1pBtnViewFullPage2.ToolTipText = "Full Page"
        Me.c1pBtnViewFullPage2.Visible = False
        '
        'c1pBtnViewPageWidth2
        '
        Me.c1pBtnViewPageWidth2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ViewPageWidth
        Me.c1pBtnViewPageWidth2.ImageIndex = 21
        Me.c1pBtnViewPageWidth2.Name = "c1pBtnViewPageWidth2"
        Me.c1pBtnViewPageWidth2.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.c1pBtnViewPageWidth2.ToolTipText = "Page Width"
        Me.c1pBtnViewPageWidth2.Visible = False
        '
        'c1pBtnViewTwoPages2
        '
        Me.c1pBtnViewTwoPages2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ViewTwoPages
        Me.c1pBtnViewTwoPages2.ImageIndex = 22
        Me.c1pBtnViewTwoPages2.Name = "c1pBtnViewTwoPages2"
        Me.c1pBtnViewTwoPages2.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.c1pBtnViewTwoPages2.ToolTipText = "Two Pages"
        Me.c1pBtnViewTwoPages2.Visible = False
        '
        'c1pBtnViewFourPages2
        '
        Me.c1pBtnViewFourPages2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ViewFourPages
        Me.c1pBtnViewFourPages2.ImageIndex = 23
        Me.c1pBtnViewFourPages2.Name = "c1pBtnViewFourPages2"
        Me.c1pBtnViewFourPages2.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.c1pBtnViewFourPages2.ToolTipText = "Four Pages"
        Me.c1pBtnViewFourPages2.Visible = False
        '
        'c1pBtnSeparator14
        '
        Me.c1pBtnSeparator14.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.c1pBtnSeparator14.Name = "c1pBtnSeparator14"
        Me.c1pBtnSeparator14.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.c1pBtnSeparator14.Visible = False
        '
        'c1pBtnHelp2
        '
        Me.c1pBtnHelp2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.Help
        Me.c1pBtnHelp2.ImageIndex = 24
        Me.c1pBtnHelp2.Name = "c1pBtnHelp2"
        Me.c1pBtnHelp2.ToolTipText = "Help"
        Me.c1pBtnHelp2.Visible = False
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.Panel8)
        Me.TabPage14.Location = New System.Drawing.Point(4, 19)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(840, 484)
        Me.TabPage14.TabIndex = 4
        Me.TabPage14.Text = "Calendar"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.grdHold)
        Me.Panel8.Controls.Add(Me.cmdGenerateCalendar)
        Me.Panel8.Controls.Add(Me.chkIncludeStaff)
        Me.Panel8.Controls.Add(Me.Label10)
        Me.Panel8.Controls.Add(Me.lstMonths)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(840, 484)
        Me.Panel8.TabIndex = 0
        '
        'grdHold
        '
        Me.grdHold.CheckedImage = CType(resources.GetObject("grdHold.CheckedImage"), System.Drawing.Bitmap)
        Me.grdHold.Location = New System.Drawing.Point(192, 119)
        Me.grdHold.Name = "grdHold"
        Me.grdHold.Size = New System.Drawing.Size(148, 128)
        Me.grdHold.TabIndex = 27
        Me.grdHold.UncheckedImage = CType(resources.GetObject("grdHold.UncheckedImage"), System.Drawing.Bitmap)
        Me.grdHold.Visible = False
        '
        'cmdGenerateCalendar
        '
        Me.cmdGenerateCalendar.Location = New System.Drawing.Point(26, 381)
        Me.cmdGenerateCalendar.Name = "cmdGenerateCalendar"
        Me.cmdGenerateCalendar.Size = New System.Drawing.Size(150, 35)
        Me.cmdGenerateCalendar.TabIndex = 3
        Me.cmdGenerateCalendar.Text = "Generate calendar"
        Me.cmdGenerateCalendar.UseVisualStyleBackColor = True
        '
        'chkIncludeStaff
        '
        Me.chkIncludeStaff.AutoSize = True
        Me.chkIncludeStaff.Checked = True
        Me.chkIncludeStaff.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncludeStaff.Location = New System.Drawing.Point(27, 333)
        Me.chkIncludeStaff.Name = "chkIncludeStaff"
        Me.chkIncludeStaff.Size = New System.Drawing.Size(111, 30)
        Me.chkIncludeStaff.TabIndex = 2
        Me.chkIncludeStaff.Text = "Include staff " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "members involved"
        Me.chkIncludeStaff.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(24, 57)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(168, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Select the month(s) to be included"
        '
        'lstMonths
        '
        Me.lstMonths.FormattingEnabled = True
        Me.lstMonths.Location = New System.Drawing.Point(27, 86)
        Me.lstMonths.Name = "lstMonths"
        Me.lstMonths.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstMonths.Size = New System.Drawing.Size(150, 225)
        Me.lstMonths.TabIndex = 0
        '
        'ofd1
        '
        Me.ofd1.FileName = "OpenFileDialog1"
        Me.ofd1.Filter = "Jpegs|*.jpg|Bitmaps|*.bmp"
        '
        'frmOEPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1010, 507)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "frmOEPrint"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.TabControl5.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.cpp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        CType(Me.C1PrintPreview1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage14.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class

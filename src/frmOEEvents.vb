' Declares the controls and the private working state of the partial Windows Forms class
' frmOEEvents. Every control is held in a Friend WithEvents field, so methods can bind to its
' events with Handles clauses and any code in the same assembly can reach it directly. The
' controls include containers (panels, a split container, several tab controls with their pages,
' group boxes), input controls (text boxes, combo boxes, check boxes, radio buttons), FlexCell
' grids, and a ComponentOne print preview with its document and toolbar buttons. The plain Dim
' fields at the end are private instance state shared by every member of the class, and each
' starts at its type's default value.
Imports FlexCell
Imports System.ComponentModel
Imports C1.C1PrintDocument
Imports C1.Win.C1PrintPreview

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOEEvents
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A WithEvents field is compiled as a property over a hidden field. Assigning a new control to
    ''' it detaches every Handles-bound handler from the old instance and attaches it to the new
    ''' one. Replacing a control through this field therefore keeps its event wiring, but replacing
    ''' it any other way does not.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A SplitContainer has its own Panel1 and Panel2 members, of type SplitterPanel. Inside this
    ''' class the bare names Panel1 and Panel2 refer to the separate Panel fields declared here, so
    ''' code that means the split container's halves must write SplitContainer1.Panel1 or
    ''' SplitContainer1.Panel2.
    ''' </summary>
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblTop As System.Windows.Forms.Label
    ''' <summary>
    ''' The TabPage numbers are names only. A tab's position comes from its index in the owning
    ''' TabControl's TabPages collection, so SelectedIndex values do not follow the digits in these
    ''' names.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Each command button is WithEvents, so its Click handler must name this exact field in a
    ''' Handles clause. Renaming the field without updating the handler silently disconnects it.
    ''' </summary>
    Friend WithEvents cmdSenior As System.Windows.Forms.Button
    Friend WithEvents cmdIncidents As System.Windows.Forms.Button
    Friend WithEvents cmdDocs As System.Windows.Forms.Button
    Friend WithEvents cmdBasic As System.Windows.Forms.Button
    Friend WithEvents cmdRoles As System.Windows.Forms.Button
    Friend WithEvents cmdOutcomes As System.Windows.Forms.Button
    Friend WithEvents cmdStrengths As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' TextBox.Text is always a String, and an empty box yields "". Any number, date or time
    ''' entered here reaches code only as text and must be converted before arithmetic or
    ''' comparison.
    ''' </summary>
    Friend WithEvents txtAdults As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A ComboBox reports SelectedIndex -1 and SelectedItem Nothing when nothing is chosen. Code
    ''' reading this control must handle that case before indexing into its Items.
    ''' </summary>
    Friend WithEvents cmbCategory As System.Windows.Forms.ComboBox
    Friend WithEvents txtCost As System.Windows.Forms.TextBox
    Friend WithEvents txtEnddate As System.Windows.Forms.TextBox
    Friend WithEvents txtStartdate As System.Windows.Forms.TextBox
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdBack As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmbTIC As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtEndtime As System.Windows.Forms.TextBox
    Friend WithEvents txtStarttime As System.Windows.Forms.TextBox
    Friend WithEvents txtFinancial As System.Windows.Forms.TextBox
    ''' <summary>
    ''' CheckBox.Checked is True only in the Checked state. If ThreeState is enabled, the
    ''' Indeterminate state also reads as Checked = True, so code that must tell the two apart
    ''' should read CheckState instead.
    ''' </summary>
    Friend WithEvents chkPrevisit As System.Windows.Forms.CheckBox
    Friend WithEvents chkSOLVELIX As System.Windows.Forms.CheckBox
    Friend WithEvents chkPlanner As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtAgerange As System.Windows.Forms.TextBox
    Friend WithEvents txtLPratio As System.Windows.Forms.TextBox
    Friend WithEvents txtASratio As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These numbered check boxes are declared out of numeric order. Declaration order has no
    ''' effect on layout, tab order or z-order, which come from each control's properties and its
    ''' position in its parent's Controls collection.
    ''' </summary>
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents txtOtherillness As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox35 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox34 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox33 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox32 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox55 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox48 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox49 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox50 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox51 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox44 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox45 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox46 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox47 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox40 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox41 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox42 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox43 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox36 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox37 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox38 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox39 As System.Windows.Forms.CheckBox
    Friend WithEvents txtOtheractivity As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents txtTICPosition As System.Windows.Forms.TextBox
    Friend WithEvents txtTICAge As System.Windows.Forms.TextBox
    Friend WithEvents txtTICGender As System.Windows.Forms.TextBox
    Friend WithEvents txtTICname As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' FlexCell.Grid comes from the FlexCell library imported at the top of the file. Because the
    ''' field is WithEvents, the grid's cell and selection events can be handled with Handles
    ''' clauses like those of the standard controls.
    ''' </summary>
    Friend WithEvents grdInvolved As FlexCell.Grid
    Friend WithEvents grdPersons As FlexCell.Grid
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDays As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents chkEnded As System.Windows.Forms.CheckBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents txtIncidentdetails As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    ''' <summary>
    ''' grdSeniors and grdHstudents are separate Grid instances. State such as the current row or
    ''' cell belongs to each grid, so reading one grid never reflects a selection made in the other.
    ''' </summary>
    Friend WithEvents grdSeniors As FlexCell.Grid
    Friend WithEvents grdHstudents As FlexCell.Grid
    Friend WithEvents lblStudent As System.Windows.Forms.Label
    Friend WithEvents txtSComment As System.Windows.Forms.TextBox
    Friend WithEvents lblSComment As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents txtFUComment As System.Windows.Forms.TextBox
    Friend WithEvents txtFUAction As System.Windows.Forms.TextBox
    Friend WithEvents txtFUResponsible As System.Windows.Forms.TextBox
    Friend WithEvents txtFUDate As System.Windows.Forms.TextBox
    Friend WithEvents txtFUWho As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    ''' <summary>
    ''' TabControl3 is a further tab control alongside TabControl1. Its SelectedIndex and
    ''' SelectedTab are independent of TabControl1's, so changing the page on one does not move the
    ''' other.
    ''' </summary>
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    ''' <summary>
    ''' cpp1 is a ComponentOne print preview control and cpd1 a ComponentOne print document. Both
    ''' come from the C1 namespaces imported at the top of the file.
    ''' </summary>
    Friend WithEvents cpp1 As C1.Win.C1PrintPreview.C1PrintPreview
    Friend WithEvents cpd1 As C1.C1PrintDocument.C1PrintDocument
    ''' <summary>
    ''' Each preview toolbar button, separators included, is a PreviewToolBarButton held in its own
    ''' field. Code can therefore show, hide or enable one button individually, and because the
    ''' fields are WithEvents it can also handle that button's events.
    ''' </summary>
    Friend WithEvents c1pBtnFileOpen1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnFileSave1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnFilePrint1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnPageSetup1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnReflow1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnStop1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnDocInfo1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnSeparator1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnShowNavigationBar1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnSeparator2 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnMouseHand1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnMouseZoom1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnMouseZoomOut1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnMouseSelect1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnFindText1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnSeparator3 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnGoFirst1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnGoPrev1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnGoNext1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnGoLast1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnSeparator4 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnHistoryPrev1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnHistoryNext1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnSeparator5 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnZoomOut1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnZoomIn1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnSeparator6 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnViewActualSize1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnViewFullPage1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnViewPageWidth1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnViewTwoPages1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnViewFourPages1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnSeparator7 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnHelp1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents cmd1Approval2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    ''' <summary>
    ''' Grid3 through Grid6 are FlexCell grids like the named ones above. Each keeps its own rows,
    ''' columns and selection.
    ''' </summary>
    Friend WithEvents Grid3 As FlexCell.Grid
    Friend WithEvents Grid4 As FlexCell.Grid
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox52 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox53 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox54 As System.Windows.Forms.CheckBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    ''' <summary>
    ''' ComboBox4 to ComboBox6 behave like cmbCategory: each reports SelectedIndex -1 until an item
    ''' is chosen.
    ''' </summary>
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Grid5 As FlexCell.Grid
    Friend WithEvents Grid6 As FlexCell.Grid
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox56 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox57 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox58 As System.Windows.Forms.CheckBox
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label145 As System.Windows.Forms.Label
    ''' <summary>
    ''' Contact phone and address are plain TextBox fields. Multi-line entry depends on each box's
    ''' Multiline property, and without it line breaks cannot be typed into the box.
    ''' </summary>
    Friend WithEvents txtContactphones As System.Windows.Forms.TextBox
    Friend WithEvents txtContactAddress As System.Windows.Forms.TextBox
    Friend WithEvents cmbContact As System.Windows.Forms.ComboBox
    Friend WithEvents txtPurpose As System.Windows.Forms.TextBox
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' cmbStaff and txtStaff are distinct controls of different types. A value chosen in the combo
    ''' box appears in the text box only if code copies it across.
    ''' </summary>
    Friend WithEvents cmbStaff As System.Windows.Forms.ComboBox
    Friend WithEvents txtStaff As System.Windows.Forms.TextBox
    Friend WithEvents cmbOutside1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbOutside2 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents txtKnowledge As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents cmbLocation As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Although named like labels, label154 and label155 are declared as TextBox. They expose
    ''' TextBox members such as ReadOnly and SelectionStart, and any code treating them as Label
    ''' will not compile against these fields.
    ''' </summary>
    Friend WithEvents label154 As System.Windows.Forms.TextBox
    Friend WithEvents label155 As System.Windows.Forms.TextBox
    Friend WithEvents cmdApproval1 As System.Windows.Forms.Button
    ''' <summary>
    ''' chkBlank is an ordinary CheckBox. Its Checked value defaults to False unless set on the
    ''' control.
    ''' </summary>
    Friend WithEvents chkBlank As System.Windows.Forms.CheckBox
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents grdParents As FlexCell.Grid
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' RadioButtons uncheck one another automatically only when they share one parent container and
    ''' AutoCheck is True. Whether optAllkids and optTakers are exclusive therefore depends on where
    ''' they are placed, not on their being declared next to each other.
    ''' </summary>
    Friend WithEvents optAllkids As System.Windows.Forms.RadioButton
    Friend WithEvents optTakers As System.Windows.Forms.RadioButton
    Friend WithEvents grdSelected As FlexCell.Grid
    ''' <summary>
    ''' cmdSaveCaregivers and cmdEvaluation are standard Buttons. Their actions exist only in the
    ''' handlers bound to these fields.
    ''' </summary>
    Friend WithEvents cmdSaveCaregivers As System.Windows.Forms.Button
    Friend WithEvents cmdEvaluation As System.Windows.Forms.Button
    Friend WithEvents TabPage21 As System.Windows.Forms.TabPage
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents TabControl5 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage22 As System.Windows.Forms.TabPage
    Friend WithEvents Panel29 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage23 As System.Windows.Forms.TabPage
    Friend WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    ''' <summary>
    ''' grdOutcomes is a FlexCell grid. The nearby text boxes are separate controls, and no value
    ''' passes between the grid and them unless code copies it.
    ''' </summary>
    Friend WithEvents grdOutcomes As FlexCell.Grid
    Friend WithEvents txtNoKids As System.Windows.Forms.TextBox
    Friend WithEvents txtNoVolunteers As System.Windows.Forms.TextBox
    Friend WithEvents txtNoNights As System.Windows.Forms.TextBox
    Friend WithEvents txtStart3 As System.Windows.Forms.TextBox
    Friend WithEvents txtEnd3 As System.Windows.Forms.TextBox
    Friend WithEvents Label214 As System.Windows.Forms.Label
    Friend WithEvents Label218 As System.Windows.Forms.Label
    Friend WithEvents Label215 As System.Windows.Forms.Label
    ''' <summary>
    ''' TabControl10 and its three pages are a further independent set of tabs, with a SelectedIndex
    ''' of their own.
    ''' </summary>
    Friend WithEvents TabControl10 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage40 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage41 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage42 As System.Windows.Forms.TabPage
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button55 As System.Windows.Forms.Button
    Friend WithEvents Button56 As System.Windows.Forms.Button
    ''' <summary>
    ''' cmdDuplicate and cmdDoduplicate are two separate buttons with similar names. A Handles
    ''' clause must name the intended one exactly, or the click reaches the wrong handler.
    ''' </summary>
    Friend WithEvents cmdDuplicate As System.Windows.Forms.Button
    Friend WithEvents TabPage19 As System.Windows.Forms.TabPage
    Friend WithEvents Panel45 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The keep/remove radio pairs follow the same rule as above. Each pair excludes only within
    ''' its own parent container, so placing all four in one container would let only one of the
    ''' four stay checked.
    ''' </summary>
    Friend WithEvents optRemovestudents As System.Windows.Forms.RadioButton
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents optKeepstudents As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents optKeephelpers As System.Windows.Forms.RadioButton
    Friend WithEvents optRemovehelpers As System.Windows.Forms.RadioButton
    Friend WithEvents cmdDoduplicate As System.Windows.Forms.Button
    Friend WithEvents TabPage20 As System.Windows.Forms.TabPage
    Friend WithEvents Panel46 As System.Windows.Forms.Panel
    Friend WithEvents Label124 As System.Windows.Forms.Label
    ''' <summary>
    ''' grdLastyear is a FlexCell grid with its own selection state. cmdImport is a separate button
    ''' whose Click handler must name this field.
    ''' </summary>
    Friend WithEvents grdLastyear As FlexCell.Grid
    Friend WithEvents cmdImport As System.Windows.Forms.Button
    Friend WithEvents txtTiming As System.Windows.Forms.TextBox
    Friend WithEvents Label216 As System.Windows.Forms.Label

    ''' <summary>
    ''' Class-level Dim fields are Private to frmOEEvents and live as long as the form instance.
    ''' Int32 fields such as this one start at 0 until assigned.
    ''' </summary>
    Dim iEventrow As Int32
    ''' <summary>
    ''' Int64 fields start at 0. Copying one into an Int32 field narrows it, and under Visual
    ''' Basic's default integer overflow checks a value above 2,147,483,647 raises
    ''' OverflowException.
    ''' </summary>
    Dim lEventrec As Int64
    Dim lIrec As Int64
    ''' <summary>
    ''' Boolean fields start as False. They keep whatever value was last set for as long as the form
    ''' instance exists, so a flag left True stays True.
    ''' </summary>
    Dim bLoading As Boolean
    ''' <summary>
    ''' String fields start as Nothing, not "". Visual Basic's = operator and Len treat Nothing as
    ''' equal to "" and as length 0, but calling an instance member such as .Length or .Trim on
    ''' Nothing throws NullReferenceException.
    ''' </summary>
    Dim sEventname As String
    Dim sDatain As String
    Dim bUpdating As Boolean
    ''' <summary>
    ''' As a Structure, Color defaults to Color.Empty, whose IsEmpty is True. Because BackColor is
    ''' an ambient property, assigning Color.Empty to a control's BackColor makes it take its
    ''' parent's background colour.
    ''' </summary>
    Dim lback As Color
    Dim sIncidentname As String
    Dim iHstudentrow As Int32
    Dim sDocument As String
    Dim bSetting As Boolean
    ''' <summary>
    ''' iWho is an Int32 starting at 0, the same default as every other Int32 field here.
    ''' </summary>
    Dim iWho As Int32
    ''' <summary>
    ''' sRecs and sPeople start as Nothing, like the other String fields, and follow the same
    ''' comparison rules.
    ''' </summary>
    Dim sRecs As String
    Dim sPeople As String
    ''' <summary>
    ''' toolTip1 is not WithEvents, so its events cannot be bound with Handles; AddHandler is needed
    ''' instead. It stays Nothing until assigned with New, and calling SetToolTip before that throws
    ''' NullReferenceException.
    ''' </summary>
    Dim toolTip1 As ToolTip
    ''' <summary>
    ''' iLasttab1 and iLasttab2 are separate Int32 fields starting at 0. As a TabControl
    ''' SelectedIndex, 0 selects the first page in the TabPages collection.
    ''' </summary>
    Dim iLasttab1 As Int32
    Dim iLasttab2 As Int32
    Dim sVisidocs As String
    ''' <summary>
    ''' lSelected is Int64 and starts at 0. It follows the same narrowing rule as lEventrec when
    ''' copied into an Int32.
    ''' </summary>
    Dim lSelected As Int64
    ''' <summary>
    ''' iLastyearrow is an Int32 starting at 0, independent of any selection held inside grdLastyear
    ''' itself.
    ''' </summary>
    Dim iLastyearrow As Int32
End Class

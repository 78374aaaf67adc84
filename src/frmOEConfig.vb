' Declares the controls and private state of a Windows Forms configuration window. The class is
' partial and marked as designer-generated, so these fields are filled in by a matching
' InitializeComponent routine. The controls are a split container with panels, a picture box, side
' buttons, a tab control with seven tab pages, text boxes, check boxes, radio buttons, two
' FlexCell grids and a folder browser dialog. Event handlers elsewhere in the class can reach
' these controls and share the private fields at the end.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmOEConfig
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets other code in the same assembly reach each control. WithEvents lets any
    ''' method with a Handles clause naming a field be attached to whatever object the field holds.
    ''' If a field is assigned a new control, those handlers move from the old object to the new
    ''' one.
    ''' </summary>
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdEmails As System.Windows.Forms.Button
    Friend WithEvents cmdLinks As System.Windows.Forms.Button
    Friend WithEvents cmdUsers As System.Windows.Forms.Button
    Friend WithEvents TabConfig As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
   Friend WithEvents chkUsers As System.Windows.Forms.CheckBox
   Friend WithEvents chkVisidocs As System.Windows.Forms.CheckBox
   Friend WithEvents lblPassword As System.Windows.Forms.Label
   Friend WithEvents txtName As System.Windows.Forms.TextBox
   Friend WithEvents Label30 As System.Windows.Forms.Label
   Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
   Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
   Friend WithEvents txtPassword As System.Windows.Forms.TextBox
   Friend WithEvents txtEntrycode As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtCMPath As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents optNeither As System.Windows.Forms.RadioButton
    Friend WithEvents optKamar As System.Windows.Forms.RadioButton
    Friend WithEvents optMUSAC As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtProvider As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    ''' <summary>
    ''' grdUsers and vsfSched use the FlexCell grid type instead of a standard Windows Forms grid,
    ''' so their cell and row members follow that library's API.
    ''' </summary>
    Friend WithEvents grdUsers As FlexCell.Grid
    Friend WithEvents cmdTimes As System.Windows.Forms.Button
   Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
   Friend WithEvents Panel9 As System.Windows.Forms.Panel
   Friend WithEvents cmbAlarm As System.Windows.Forms.ComboBox
   Friend WithEvents Label51 As System.Windows.Forms.Label
   Friend WithEvents chkAlarm As System.Windows.Forms.CheckBox
   Friend WithEvents vsfSched As FlexCell.Grid
   Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
   Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
   Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
   Friend WithEvents Label1 As System.Windows.Forms.Label
   Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
   Friend WithEvents Panel10 As System.Windows.Forms.Panel
   Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
   Friend WithEvents txtPrincipal As System.Windows.Forms.TextBox
   Friend WithEvents Label4 As System.Windows.Forms.Label
   Friend WithEvents cmdOthers As System.Windows.Forms.Button
   Friend WithEvents cmdRams As System.Windows.Forms.Button
   Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' These fields name the type as Button, not by its full name, so the name has to resolve
    ''' through an imported System.Windows.Forms namespace. The controls are the same type as the
    ''' fully qualified Button fields above.
    ''' </summary>
    Friend WithEvents Button303 As Button
    Friend WithEvents Button511 As Button
    Friend WithEvents Button399 As Button
    Friend WithEvents Button444 As Button
    Friend WithEvents Button388 As Button
    Friend WithEvents Button377 As Button
    Friend WithEvents Button366 As Button
    Friend WithEvents Button477 As Button
    Friend WithEvents Button433 As Button
    Friend WithEvents Button400 As Button
    Friend WithEvents Button422 As Button
    Friend WithEvents Button411 As Button
    Friend WithEvents Label92 As Label
    ''' <summary>
    ''' Windows.Forms.TextBox is a partly qualified name for the same System.Windows.Forms.TextBox
    ''' type used by the other text boxes.
    ''' </summary>
    Friend WithEvents txtCoordinator As Windows.Forms.TextBox
    Friend WithEvents Label93 As Label
    Friend WithEvents txtUseremail As Windows.Forms.TextBox
    Friend WithEvents Label94 As Label

    ''' <summary>
    ''' These private fields are not set at declaration, so each starts at its default. That is
    ''' Nothing for the String fields, False for the Boolean fields, zero for the numeric fields and
    ''' an empty value for the Color fields.
    ''' </summary>
    Private sDatain As String
    Private bSetting As Boolean
    ''' <summary>
    ''' luserrec is a 64-bit Long, while lUserrow, iCurrow and the other counters are 32-bit
    ''' Integer. Copying a Long above 2147483647 into one of them throws an OverflowException when
    ''' integer overflow checks are on, which is Visual Basic's default.
    ''' </summary>
    Private luserrec As Long
    Private lUserrow As Integer
    ''' <summary>
    ''' Color is a structure, so an unassigned field equals Color.Empty. Color.Empty does not
    ''' compare equal to any named color, not even one with the same ARGB value such as Color.Black.
    ''' </summary>
    Private ldefaultcolour As Color
    Private lButtonfore As Color
    Private iCurrow As Integer
    Private iCurrcol As Integer
    Private iCat As Integer
    Private sStratheld As String
    Private bNewfactor As Boolean
    Private sOldfactor As String
    Private iDocsrow As Integer
    Private iGrdrow As Integer
End Class

' Declares the controls and private working state of a Windows Forms form. As a Partial class,
' these declarations combine at compile time with every other part of frmOEStudents into one type.
' The DesignerGenerated attribute marks the class as maintained by the Windows Forms designer,
' which creates these controls and sets their layout. Each control is a Friend WithEvents field,
' so a method anywhere in the class can handle its events through a Handles clause. The fields at
' the end carry state between the form's handlers and start at their type defaults (False, 0 or
' Nothing) until assigned.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOEStudents
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for non-visual components; disposing it disposes every component added to it, so a
    ''' component created with this container as its owner needs no separate cleanup.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods of the class subscribe with Handles clauses; if this field is set to
    ''' a new combo box, VB detaches those handlers from the old instance and attaches them to the
    ''' new one.
    ''' </summary>
    Friend WithEvents cmbDentists As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDoctors As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A MaskedTextBox accepts only keystrokes that fit its Mask; whether its Text includes the
    ''' mask's literal and prompt characters depends on TextMaskFormat, so code that reads Text must
    ''' match that setting.
    ''' </summary>
    Friend WithEvents txtComCard As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDentist As System.Windows.Forms.Label
    Friend WithEvents lblDoctor As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMedical As System.Windows.Forms.TextBox
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents txtGeneralNotes As System.Windows.Forms.TextBox
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents cmdViewothers As System.Windows.Forms.Button
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents txtSensitive As System.Windows.Forms.TextBox
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmdEmail As System.Windows.Forms.Button
    Friend WithEvents cmbEthnicity As System.Windows.Forms.ComboBox
    Friend WithEvents cmbGender As System.Windows.Forms.ComboBox
    Friend WithEvents lblSMSNumber As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtCellphone As System.Windows.Forms.TextBox
    Friend WithEvents txtHomephone As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtPostcode As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress4 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A plain TextBox rather than a date picker, so its Text holds whatever was typed and any date
    ''' check has to happen when the text is read.
    ''' </summary>
    Friend WithEvents txtDOB As System.Windows.Forms.TextBox
    Friend WithEvents txtClass As System.Windows.Forms.TextBox
    Friend WithEvents txtYear As System.Windows.Forms.TextBox
    Friend WithEvents txtNSID As System.Windows.Forms.TextBox
    Friend WithEvents txtPreferredname As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFirstnames As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFamilyname As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' A CheckBox reads only True or False through Checked; if ThreeState is turned on, CheckState
    ''' can also report Indeterminate, which Checked shows as True.
    ''' </summary>
    Friend WithEvents chkTread As System.Windows.Forms.CheckBox
    Friend WithEvents chkdeep As System.Windows.Forms.CheckBox
    Friend WithEvents chkConfident As System.Windows.Forms.CheckBox
    Friend WithEvents chkSwim50 As System.Windows.Forms.CheckBox
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdBack As System.Windows.Forms.Button
    Friend WithEvents cmdExport4CV As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdMUSACUpdate As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents lblTop As System.Windows.Forms.Label
    Friend WithEvents cmdDeletevent As System.Windows.Forms.Button
    ''' <summary>
    ''' TabControl2 and TabControl3 each own their own TabPage fields; a page's controls are shown
    ''' only while its tab is selected, but they still exist and keep their values while hidden.
    ''' </summary>
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Grid control from the FlexCell library rather than Windows Forms; like the other controls it
    ''' is declared WithEvents, so its grid events can be handled in this class.
    ''' </summary>
    Friend WithEvents grdStrengths As FlexCell.Grid
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblStrengths As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblRoles As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents grdRoles As FlexCell.Grid
    Friend WithEvents chkHelper As System.Windows.Forms.CheckBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNegatives As System.Windows.Forms.TextBox
    Friend WithEvents grdWithin As FlexCell.Grid
    Friend WithEvents grdWithout As FlexCell.Grid
    Friend WithEvents txtTcomment As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents grdIndividual As FlexCell.Grid
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblGoals As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents labDoc As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like txtHCPFrom, a plain TextBox, so a from or to value arrives as free text and not as a
    ''' typed date.
    ''' </summary>
    Friend WithEvents txtHCPTo As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtHCPFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtHCPKeyworker As System.Windows.Forms.TextBox
    Friend WithEvents txtHCPSpecialist As System.Windows.Forms.TextBox
    Friend WithEvents txtHCPHospital As System.Windows.Forms.TextBox
    Friend WithEvents txtHCPKeystaff As System.Windows.Forms.TextBox
    Friend WithEvents txtHCPSymptoms As System.Windows.Forms.TextBox
    Friend WithEvents txtHCPDailycare As System.Windows.Forms.TextBox
    Friend WithEvents txtHCPTimetable As System.Windows.Forms.TextBox
    Friend WithEvents txtHCPEmergency As System.Windows.Forms.TextBox
    Friend WithEvents txtHCPFollowup As System.Windows.Forms.TextBox
    Friend WithEvents txtHCPAction As System.Windows.Forms.TextBox
    Friend WithEvents txtHCPContact As System.Windows.Forms.TextBox
    Friend WithEvents txtHCPCritical As System.Windows.Forms.TextBox
    Friend WithEvents txtHCPExclude As System.Windows.Forms.TextBox
    Friend WithEvents txtHCPCondition As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents txtHCPCopies As System.Windows.Forms.TextBox
    Friend WithEvents cmdUpdateRelat2 As System.Windows.Forms.Button
    Friend WithEvents cmdUpdateRelat1 As System.Windows.Forms.Button
    Friend WithEvents cmbRelat2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbRelat1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents cmbTeacher As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents cmdAlterAllergies As System.Windows.Forms.Button
    Friend WithEvents grdAllergies As FlexCell.Grid
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents chkMedchanges As System.Windows.Forms.CheckBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents chkPublicity As System.Windows.Forms.CheckBox
    Friend WithEvents chkMedcosts As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmergency As System.Windows.Forms.CheckBox
    Friend WithEvents chkPanadol As System.Windows.Forms.CheckBox
    Friend WithEvents chkSendhome As System.Windows.Forms.CheckBox
    Friend WithEvents cmdApprovals As System.Windows.Forms.Button
    Friend WithEvents txtSafety As System.Windows.Forms.TextBox
    Friend WithEvents txtMedsapproved As System.Windows.Forms.TextBox
    Friend WithEvents txtDiet As System.Windows.Forms.TextBox
    Friend WithEvents chkSafety As System.Windows.Forms.CheckBox
    Friend WithEvents chkSea As System.Windows.Forms.CheckBox
    Friend WithEvents chkSurvive As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents txtCG2Medical As System.Windows.Forms.TextBox
    Friend WithEvents txtCG1Medical As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents cmdActionplan As System.Windows.Forms.Button
    Friend WithEvents picFootprint As System.Windows.Forms.PictureBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents picSignature As System.Windows.Forms.PictureBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents PicPhotograph As System.Windows.Forms.PictureBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    ''' <summary>
    ''' The only dialog declared here; ShowDialog returns DialogResult.OK when a file is chosen, and
    ''' FileName then holds that file's full path.
    ''' </summary>
    Friend WithEvents ofd1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents txtSpecEd As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label

    ''' <summary>
    ''' At class level Dim declares a Private field, the same access as the fields marked Private
    ''' below; a Boolean field starts as False.
    ''' </summary>
    Dim bLoading As Boolean             'System flag
    Private sStudentname As String 'Used in updating
    ''' <summary>
    ''' The only Public state field, so a caller can read or set it directly on a form instance; as
    ''' a Long it starts at 0 until assigned.
    ''' </summary>
    Public lStudentrec As Long  'Stores vsfstudents row which equals key on studenttable
    Dim sdatain As String               'Date
    Dim bUpdating As Boolean            'to disable notify changes when loading data
    ''' <summary>
    ''' Two-dimensional and unsized, so it stays Nothing until a ReDim gives both bounds; after
    ''' that, ReDim Preserve can resize only the last dimension.
    ''' </summary>
    Dim sSensitive(,) As String       'Array of sensitive categories
    Dim iSensitive As Integer           'Counter
    ''' <summary>
    ''' Declared As Object, so it can hold a value of any type; a value type stored here is boxed,
    ''' and calling members beyond those of Object depends on late binding.
    ''' </summary>
    Dim iThisense As Object             'Name of user
    ''' <summary>
    ''' Unsized, so it is Nothing until a ReDim allocates it, and UBound or indexing on it throws
    ''' before then; each element is a 64-bit Long.
    ''' </summary>
    Private lStudlinks() As Long   'Array to store links to students table keys on other tables
    ''' <summary>
    ''' In VB.NET one As clause after a list of names gives every name that type, so both sDoctors
    ''' and sDentists are String, and each starts as Nothing.
    ''' </summary>
    Dim sDoctors, sDentists As String
    ''' <summary>
    ''' Declared Long despite its prefix; copying it into an Integer is a narrowing conversion that
    ''' throws OverflowException for any value above 2,147,483,647.
    ''' </summary>
    Dim iStudentrow As Long      'For updating doctors/dentists
    Private iUpdate As Integer          'Updates medical details
    ''' <summary>
    ''' An Integer, narrower than the Long row fields above, so a row value copied in from one of
    ''' them must fit between -2,147,483,648 and 2,147,483,647.
    ''' </summary>
    Dim iEventrow As Integer            'Updates event details
    Dim sRelats As String               'Updates relationships
    ''' <summary>
    ''' The single As String clause covers all three names, so sPhotograph, sSignature and
    ''' sFootprint are each a String that starts as Nothing.
    ''' </summary>
    Dim sPhotograph, sSignature, sFootprint As String 'Photo filename
End Class

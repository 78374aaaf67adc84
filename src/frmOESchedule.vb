' Designer-generated half of a Windows Forms class whose controls include tabs, grids, lists, text
' boxes, buttons and a timer. Each control is a Friend WithEvents field, so handlers declared with
' Handles clauses bind to it, and other code in the assembly can reach it. Dispose frees the
' designer's component container before the base form disposes itself. Private fields at the end
' hold shared state such as dates, per-day strings, month slot counts, a record id and loading
' flags, and any method of the class can read them. The constructor calls InitializeComponent
' first, following the designer pattern that builds the controls before the form is used.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOESchedule
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws,
        ' so the form's own resources are still released.
        Try
            ' When disposing is False the call comes from finalization, and managed objects must
            ' not be touched. components stays Nothing when no designer component needed a
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base form disposal releases the window handle and disposes the child controls it
            ' owns.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers be attached by Handles clauses, and they rebind automatically
    ''' if the field is assigned a new control.
    ''' </summary>
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents cmdHide As System.Windows.Forms.Button
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rtb1 As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdEmail As System.Windows.Forms.Button
    Friend WithEvents txtDateafter As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents chkAfter As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkBefore As System.Windows.Forms.CheckBox
    Friend WithEvents cmbPurpose As System.Windows.Forms.ComboBox
    Friend WithEvents lblDatemade As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents txtAfter As System.Windows.Forms.TextBox
    Friend WithEvents txtBefore As System.Windows.Forms.TextBox
    Friend WithEvents txtDetails As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtStudent As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents chkWeekend As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmdNextWeek As System.Windows.Forms.Button
    Friend WithEvents cmdPrevWeek As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmdNextmonth As System.Windows.Forms.Button
    Friend WithEvents cmdLastmonth As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picMonthcell As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lstApps As System.Windows.Forms.ListBox
    Friend WithEvents lstApps2 As System.Windows.Forms.ListBox
    Friend WithEvents cmdhelp1 As System.Windows.Forms.Button
    Friend WithEvents cmdHelp2 As System.Windows.Forms.Button
    Friend WithEvents cmdHelp3 As System.Windows.Forms.Button
    Friend WithEvents picLongcell As System.Windows.Forms.PictureBox
    Friend WithEvents cmdPrintweek As System.Windows.Forms.Button
    ''' <summary>
    ''' These grids come from the FlexCell library rather than Windows Forms, so their events and
    ''' properties follow that library's API.
    ''' </summary>
    Friend WithEvents vsfDay As FlexCell.Grid
    Friend WithEvents vsfWeek As FlexCell.Grid
    Friend WithEvents vsfmonth As FlexCell.Grid
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can touch these controls
    ''' without marshalling.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cmdPrintday As System.Windows.Forms.Button
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents grdAlarms As FlexCell.Grid
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtDays As System.Windows.Forms.TextBox
    Friend WithEvents cmdPrintAlarms As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents cmbOthers As System.Windows.Forms.ComboBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmbUsers As System.Windows.Forms.ComboBox
    Friend WithEvents cmdJump As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents optStaff As System.Windows.Forms.RadioButton
    Friend WithEvents optStudent As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Set once to Date.Today when the instance is created, with a midnight time part. It does not
    ''' move past midnight on its own while the form stays open.
    ''' </summary>
    Dim cDatenow As Date = Date.Today
    Dim sDatenow As String
    Dim sMondatenow As String
    Dim sDay As String
    Dim sPurposes As String
    Dim sNotified As String
    Dim sOthers As String
    Dim iAppRow As Integer
    ''' <summary>
    ''' No As clause, so the field is typed Object and is late bound, which works only with Option
    ''' Strict Off. It is Public, so code outside the form can set it.
    ''' </summary>
    Public lRecid
    Dim sDatain As String
    Dim bSetting As Boolean
    ''' <summary>
    ''' A VB upper bound of 7 gives eight elements, indices 0 to 7.
    ''' </summary>
    Dim sDaydates(7) As String
    ''' <summary>
    ''' Bounds 31 and 1 give a 32 by 2 array (64 integers), so a day number from 1 to 31 can index
    ''' the first dimension directly.
    ''' </summary>
    Dim iMonthslots(31, 1) As Integer
    Dim sMonthnow As String
    ''' <summary>
    ''' Long is a 64-bit integer, wider than the Integer used for the other counters.
    ''' </summary>
    Dim lDatecolwidth As Long

    Dim sThiskid As String
    Dim slUsername As String
    ''' <summary>
    ''' Booleans start False, so no loading or setting phase is flagged until code sets these.
    ''' </summary>
    Dim bLoading As Boolean

    ''' <summary>
    ''' InitializeComponent must run before any code that touches the control fields, because they
    ''' are Nothing until it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

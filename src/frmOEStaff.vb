' Designer-generated partial form class that declares private state, with no behavior here: a
' designer component container, an Integer, a Long, two Boolean flags and four strings.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOEStaff
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private iStaffrow As Integer
    Private lStaffrec As Long
    Private bLoading As Boolean
    Private sStaffname As String
    Private sDatain As String
    Private sDoctors As String
    Private bUpdating As Boolean
    Private sPhotograph As String

End Class

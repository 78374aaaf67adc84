''' <summary>
''' Finds a student, or a staff member when bStaff is set, by the start of the family name:
''' frmOEStaffSearch under the name its callers use, which gives the found name as sStudentname.
''' </summary>
Public Class frmOESearch
    Inherits frmOEStaffSearch

    Public Sub New()
        bStaff = False
    End Sub

    Public ReadOnly Property sStudentname() As String
        Get
            Return sStaffname
        End Get
    End Property

    Private Sub frmOESearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = IIf(bStaff, "Staff", "Student") & " search utility"
    End Sub
End Class

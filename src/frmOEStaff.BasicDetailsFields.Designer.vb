Partial Class frmOEStaff
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents txtSchoolemail As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstnames As System.Windows.Forms.TextBox
    Friend WithEvents txtFamilyname As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbFaculty As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPosition As System.Windows.Forms.ComboBox
    Friend WithEvents txtDepartments As System.Windows.Forms.TextBox
    Friend WithEvents txtLicenseexpirydate As System.Windows.Forms.TextBox
    Friend WithEvents txtLicenseareas As System.Windows.Forms.TextBox
    Friend WithEvents txtLicenseissuedate As System.Windows.Forms.TextBox
    Friend WithEvents txtLicenseNo As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents chkSwimfloat As System.Windows.Forms.CheckBox
    Friend WithEvents chkSwimtread As System.Windows.Forms.CheckBox
    Friend WithEvents chkSwim50 As System.Windows.Forms.CheckBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtVeh2Reg As System.Windows.Forms.TextBox
    Friend WithEvents txtVeh1Reg As System.Windows.Forms.TextBox
    Friend WithEvents txtVeh2Colour As System.Windows.Forms.TextBox
    Friend WithEvents txtVeh1Colour As System.Windows.Forms.TextBox
    Friend WithEvents txtVeh2Model As System.Windows.Forms.TextBox
    Friend WithEvents txtVeh1Model As System.Windows.Forms.TextBox
    Friend WithEvents txtVeh2Make As System.Windows.Forms.TextBox
    Friend WithEvents txtVeh1Make As System.Windows.Forms.TextBox
	Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cmbDepartments As System.Windows.Forms.ComboBox
    Friend WithEvents cmdUpdateDepartments As System.Windows.Forms.Button
#End Region
End Class

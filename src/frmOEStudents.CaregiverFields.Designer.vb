Partial Class frmOEStudents
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtMailto As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents txtCG2Email As System.Windows.Forms.TextBox
    Friend WithEvents txtCG2Cphone As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtCG2Wphone As System.Windows.Forms.TextBox
    Friend WithEvents txtCG2Hphone As System.Windows.Forms.TextBox
    Friend WithEvents txtCG2Add4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCG2Add3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCG2Add2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCG2Add1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCG2Name As System.Windows.Forms.TextBox
    Friend WithEvents txtCG1Email As System.Windows.Forms.TextBox
    Friend WithEvents txtCG1Cphone As System.Windows.Forms.TextBox
    Friend WithEvents txtCG1Wphone As System.Windows.Forms.TextBox
    Friend WithEvents txtCG1Hphone As System.Windows.Forms.TextBox
    Friend WithEvents txtCG1Add4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCG1Add3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCG1Add2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCG1Add1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCG1Name As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents cmdAltermeds As System.Windows.Forms.Button
    Friend WithEvents grdmedical As FlexCell.Grid
    Friend WithEvents txtTetdate As System.Windows.Forms.TextBox
    Friend WithEvents txtMedAlert As System.Windows.Forms.TextBox
    Friend WithEvents cmdUpdatedentists As System.Windows.Forms.Button
    Friend WithEvents cmdUpdatedoctors As System.Windows.Forms.Button
End Class

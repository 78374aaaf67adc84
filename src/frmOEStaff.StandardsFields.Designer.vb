Partial Class frmOEStaff
     Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents txtRef1Name As System.Windows.Forms.TextBox
    Friend WithEvents txtRef1Phone As System.Windows.Forms.TextBox
    Friend WithEvents txtRef2Phone As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents txtTransport As System.Windows.Forms.TextBox
    Friend WithEvents txtCrit2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCrit1 As System.Windows.Forms.TextBox
    Friend WithEvents chkCrit3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCrit2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCrit4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCrit1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkQuals3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkQuals2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkQuals1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtCrit4 As System.Windows.Forms.TextBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents chkSafety1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents chkSafety2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents chkSafety3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents chkSafety4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents chkSafety5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents chkFirstAid As System.Windows.Forms.CheckBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents cmbOrgCategory As System.Windows.Forms.ComboBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents txtRef2Name As System.Windows.Forms.TextBox
    Friend WithEvents txtRef1Address As System.Windows.Forms.TextBox
    Friend WithEvents txtRef2Address As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents chkFACurrent As System.Windows.Forms.CheckBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
#End Region

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOEAddgoal
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblText = New System.Windows.Forms.Label
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtNewgoal = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNewbenchmark1 = New System.Windows.Forms.TextBox
        Me.txtNewbenchmark2 = New System.Windows.Forms.TextBox
        Me.txtNewbenchmark3 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNewbenchmark = New System.Windows.Forms.TextBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblText
        '
        Me.lblText.Location = New System.Drawing.Point(12, 12)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(460, 30)
        Me.lblText.TabIndex = 0
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(12, 48)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(220, 23)
        Me.cmdDelete.TabIndex = 1
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 90)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "New goal :"
        '
        'txtNewgoal
        '
        Me.txtNewgoal.Location = New System.Drawing.Point(12, 106)
        Me.txtNewgoal.Name = "txtNewgoal"
        Me.txtNewgoal.Size = New System.Drawing.Size(460, 20)
        Me.txtNewgoal.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 134)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Its benchmarks :"
        '
        'txtNewbenchmark1
        '
        Me.txtNewbenchmark1.Location = New System.Drawing.Point(12, 150)
        Me.txtNewbenchmark1.Name = "txtNewbenchmark1"
        Me.txtNewbenchmark1.Size = New System.Drawing.Size(460, 20)
        Me.txtNewbenchmark1.TabIndex = 5
        '
        'txtNewbenchmark2
        '
        Me.txtNewbenchmark2.Location = New System.Drawing.Point(12, 176)
        Me.txtNewbenchmark2.Name = "txtNewbenchmark2"
        Me.txtNewbenchmark2.Size = New System.Drawing.Size(460, 20)
        Me.txtNewbenchmark2.TabIndex = 6
        '
        'txtNewbenchmark3
        '
        Me.txtNewbenchmark3.Location = New System.Drawing.Point(12, 202)
        Me.txtNewbenchmark3.Name = "txtNewbenchmark3"
        Me.txtNewbenchmark3.Size = New System.Drawing.Size(460, 20)
        Me.txtNewbenchmark3.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 236)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(250, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "New benchmark for this goal :"
        '
        'txtNewbenchmark
        '
        Me.txtNewbenchmark.Location = New System.Drawing.Point(12, 252)
        Me.txtNewbenchmark.Name = "txtNewbenchmark"
        Me.txtNewbenchmark.Size = New System.Drawing.Size(460, 20)
        Me.txtNewbenchmark.TabIndex = 9
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(316, 290)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 10
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(397, 290)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmOEAddgoal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 325)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtNewbenchmark)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNewbenchmark3)
        Me.Controls.Add(Me.txtNewbenchmark2)
        Me.Controls.Add(Me.txtNewbenchmark1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNewgoal)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.lblText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmOEAddgoal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Goals and benchmarks"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNewgoal As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNewbenchmark1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNewbenchmark2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNewbenchmark3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNewbenchmark As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class

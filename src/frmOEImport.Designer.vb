<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOEImport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOEImport))
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdNewonly = New System.Windows.Forms.Button
        Me.cmdUpdatetoo = New System.Windows.Forms.Button
        Me.cmdNone = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(473, 208)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'cmdNewonly
        '
        Me.cmdNewonly.Location = New System.Drawing.Point(157, 262)
        Me.cmdNewonly.Name = "cmdNewonly"
        Me.cmdNewonly.Size = New System.Drawing.Size(150, 32)
        Me.cmdNewonly.TabIndex = 1
        Me.cmdNewonly.Text = "Just add new students"
        Me.cmdNewonly.UseVisualStyleBackColor = True
        '
        'cmdUpdatetoo
        '
        Me.cmdUpdatetoo.Location = New System.Drawing.Point(324, 262)
        Me.cmdUpdatetoo.Name = "cmdUpdatetoo"
        Me.cmdUpdatetoo.Size = New System.Drawing.Size(150, 32)
        Me.cmdUpdatetoo.TabIndex = 2
        Me.cmdUpdatetoo.Text = "Add and Update students"
        Me.cmdUpdatetoo.UseVisualStyleBackColor = True
        '
        'cmdNone
        '
        Me.cmdNone.Location = New System.Drawing.Point(25, 262)
        Me.cmdNone.Name = "cmdNone"
        Me.cmdNone.Size = New System.Drawing.Size(115, 32)
        Me.cmdNone.TabIndex = 3
        Me.cmdNone.Text = "Cancel"
        Me.cmdNone.UseVisualStyleBackColor = True
        '
        'frmOEImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(508, 331)
        Me.Controls.Add(Me.cmdNone)
        Me.Controls.Add(Me.cmdUpdatetoo)
        Me.Controls.Add(Me.cmdNewonly)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmOEImport"
        Me.Text = "OE MUSAC Update process"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdNewonly As System.Windows.Forms.Button
    Friend WithEvents cmdUpdatetoo As System.Windows.Forms.Button
    Friend WithEvents cmdNone As System.Windows.Forms.Button
End Class

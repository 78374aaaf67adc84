<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOEWeblinks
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOEWeblinks))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.cmdChange14 = New System.Windows.Forms.Button
        Me.cmdChange13 = New System.Windows.Forms.Button
        Me.cmdChange12 = New System.Windows.Forms.Button
        Me.cmdChange11 = New System.Windows.Forms.Button
        Me.cmdChange10 = New System.Windows.Forms.Button
        Me.cmdChange9 = New System.Windows.Forms.Button
        Me.cmdChange8 = New System.Windows.Forms.Button
        Me.cmdChange7 = New System.Windows.Forms.Button
        Me.cmdChange6 = New System.Windows.Forms.Button
        Me.cmdChange5 = New System.Windows.Forms.Button
        Me.cmdChange4 = New System.Windows.Forms.Button
        Me.cmdChange3 = New System.Windows.Forms.Button
        Me.cmdChange2 = New System.Windows.Forms.Button
        Me.cmdChange1 = New System.Windows.Forms.Button
        Me.cmdWeb14 = New System.Windows.Forms.Button
        Me.cmdWeb13 = New System.Windows.Forms.Button
        Me.cmdWeb12 = New System.Windows.Forms.Button
        Me.cmdWeb11 = New System.Windows.Forms.Button
        Me.cmdWeb10 = New System.Windows.Forms.Button
        Me.cmdWeb8 = New System.Windows.Forms.Button
        Me.cmdWeb9 = New System.Windows.Forms.Button
        Me.cmdWeb7 = New System.Windows.Forms.Button
        Me.cmdWeb2 = New System.Windows.Forms.Button
        Me.cmdWeb3 = New System.Windows.Forms.Button
        Me.cmdWeb4 = New System.Windows.Forms.Button
        Me.cmdWeb5 = New System.Windows.Forms.Button
        Me.cmdWeb6 = New System.Windows.Forms.Button
        Me.cmdWeb1 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdChange14)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdChange13)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdChange12)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdChange11)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdChange10)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdChange9)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdChange8)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdChange7)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdChange6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdChange5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdChange4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdChange3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdChange2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdChange1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdWeb14)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdWeb13)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdWeb12)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdWeb11)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdWeb10)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdWeb8)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdWeb9)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdWeb7)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdWeb2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdWeb3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdWeb4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdWeb5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdWeb6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdWeb1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PictureBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.WebBrowser1)
        Me.SplitContainer1.Size = New System.Drawing.Size(871, 661)
        Me.SplitContainer1.SplitterDistance = 174
        Me.SplitContainer1.TabIndex = 0
        '
        'cmdChange14
        '
        Me.cmdChange14.Location = New System.Drawing.Point(144, 558)
        Me.cmdChange14.Name = "cmdChange14"
        Me.cmdChange14.Size = New System.Drawing.Size(14, 36)
        Me.cmdChange14.TabIndex = 28
        Me.cmdChange14.UseVisualStyleBackColor = True
        '
        'cmdChange13
        '
        Me.cmdChange13.Location = New System.Drawing.Point(144, 516)
        Me.cmdChange13.Name = "cmdChange13"
        Me.cmdChange13.Size = New System.Drawing.Size(14, 36)
        Me.cmdChange13.TabIndex = 27
        Me.cmdChange13.UseVisualStyleBackColor = True
        '
        'cmdChange12
        '
        Me.cmdChange12.Location = New System.Drawing.Point(144, 474)
        Me.cmdChange12.Name = "cmdChange12"
        Me.cmdChange12.Size = New System.Drawing.Size(14, 36)
        Me.cmdChange12.TabIndex = 26
        Me.cmdChange12.UseVisualStyleBackColor = True
        '
        'cmdChange11
        '
        Me.cmdChange11.Location = New System.Drawing.Point(144, 432)
        Me.cmdChange11.Name = "cmdChange11"
        Me.cmdChange11.Size = New System.Drawing.Size(14, 36)
        Me.cmdChange11.TabIndex = 25
        Me.cmdChange11.UseVisualStyleBackColor = True
        '
        'cmdChange10
        '
        Me.cmdChange10.Location = New System.Drawing.Point(144, 390)
        Me.cmdChange10.Name = "cmdChange10"
        Me.cmdChange10.Size = New System.Drawing.Size(14, 36)
        Me.cmdChange10.TabIndex = 24
        Me.cmdChange10.UseVisualStyleBackColor = True
        '
        'cmdChange9
        '
        Me.cmdChange9.Location = New System.Drawing.Point(144, 348)
        Me.cmdChange9.Name = "cmdChange9"
        Me.cmdChange9.Size = New System.Drawing.Size(14, 36)
        Me.cmdChange9.TabIndex = 23
        Me.cmdChange9.UseVisualStyleBackColor = True
        '
        'cmdChange8
        '
        Me.cmdChange8.Location = New System.Drawing.Point(144, 306)
        Me.cmdChange8.Name = "cmdChange8"
        Me.cmdChange8.Size = New System.Drawing.Size(14, 36)
        Me.cmdChange8.TabIndex = 22
        Me.cmdChange8.UseVisualStyleBackColor = True
        '
        'cmdChange7
        '
        Me.cmdChange7.Location = New System.Drawing.Point(144, 264)
        Me.cmdChange7.Name = "cmdChange7"
        Me.cmdChange7.Size = New System.Drawing.Size(14, 36)
        Me.cmdChange7.TabIndex = 21
        Me.cmdChange7.UseVisualStyleBackColor = True
        '
        'cmdChange6
        '
        Me.cmdChange6.Location = New System.Drawing.Point(144, 222)
        Me.cmdChange6.Name = "cmdChange6"
        Me.cmdChange6.Size = New System.Drawing.Size(14, 36)
        Me.cmdChange6.TabIndex = 20
        Me.cmdChange6.UseVisualStyleBackColor = True
        '
        'cmdChange5
        '
        Me.cmdChange5.Location = New System.Drawing.Point(144, 180)
        Me.cmdChange5.Name = "cmdChange5"
        Me.cmdChange5.Size = New System.Drawing.Size(14, 36)
        Me.cmdChange5.TabIndex = 19
        Me.cmdChange5.UseVisualStyleBackColor = True
        '
        'cmdChange4
        '
        Me.cmdChange4.Location = New System.Drawing.Point(144, 138)
        Me.cmdChange4.Name = "cmdChange4"
        Me.cmdChange4.Size = New System.Drawing.Size(14, 36)
        Me.cmdChange4.TabIndex = 18
        Me.cmdChange4.UseVisualStyleBackColor = True
        '
        'cmdChange3
        '
        Me.cmdChange3.Location = New System.Drawing.Point(144, 96)
        Me.cmdChange3.Name = "cmdChange3"
        Me.cmdChange3.Size = New System.Drawing.Size(14, 36)
        Me.cmdChange3.TabIndex = 17
        Me.cmdChange3.UseVisualStyleBackColor = True
        '
        'cmdChange2
        '
        Me.cmdChange2.Location = New System.Drawing.Point(144, 54)
        Me.cmdChange2.Name = "cmdChange2"
        Me.cmdChange2.Size = New System.Drawing.Size(14, 36)
        Me.cmdChange2.TabIndex = 16
        Me.cmdChange2.UseVisualStyleBackColor = True
        '
        'cmdChange1
        '
        Me.cmdChange1.Location = New System.Drawing.Point(144, 12)
        Me.cmdChange1.Name = "cmdChange1"
        Me.cmdChange1.Size = New System.Drawing.Size(14, 36)
        Me.cmdChange1.TabIndex = 15
        Me.cmdChange1.UseVisualStyleBackColor = True
        '
        'cmdWeb14
        '
        Me.cmdWeb14.Location = New System.Drawing.Point(12, 558)
        Me.cmdWeb14.Name = "cmdWeb14"
        Me.cmdWeb14.Size = New System.Drawing.Size(128, 36)
        Me.cmdWeb14.TabIndex = 14
        Me.cmdWeb14.Text = "Your button"
        Me.cmdWeb14.UseVisualStyleBackColor = True
        '
        'cmdWeb13
        '
        Me.cmdWeb13.Location = New System.Drawing.Point(12, 516)
        Me.cmdWeb13.Name = "cmdWeb13"
        Me.cmdWeb13.Size = New System.Drawing.Size(128, 36)
        Me.cmdWeb13.TabIndex = 13
        Me.cmdWeb13.Text = "Your button"
        Me.cmdWeb13.UseVisualStyleBackColor = True
        '
        'cmdWeb12
        '
        Me.cmdWeb12.Location = New System.Drawing.Point(12, 474)
        Me.cmdWeb12.Name = "cmdWeb12"
        Me.cmdWeb12.Size = New System.Drawing.Size(128, 36)
        Me.cmdWeb12.TabIndex = 12
        Me.cmdWeb12.Text = "Your button"
        Me.cmdWeb12.UseVisualStyleBackColor = True
        '
        'cmdWeb11
        '
        Me.cmdWeb11.Location = New System.Drawing.Point(12, 432)
        Me.cmdWeb11.Name = "cmdWeb11"
        Me.cmdWeb11.Size = New System.Drawing.Size(128, 36)
        Me.cmdWeb11.TabIndex = 11
        Me.cmdWeb11.Text = "Your button"
        Me.cmdWeb11.UseVisualStyleBackColor = True
        '
        'cmdWeb10
        '
        Me.cmdWeb10.Location = New System.Drawing.Point(12, 390)
        Me.cmdWeb10.Name = "cmdWeb10"
        Me.cmdWeb10.Size = New System.Drawing.Size(128, 36)
        Me.cmdWeb10.TabIndex = 10
        Me.cmdWeb10.Text = "Your button"
        Me.cmdWeb10.UseVisualStyleBackColor = True
        '
        'cmdWeb8
        '
        Me.cmdWeb8.Location = New System.Drawing.Point(12, 306)
        Me.cmdWeb8.Name = "cmdWeb8"
        Me.cmdWeb8.Size = New System.Drawing.Size(128, 36)
        Me.cmdWeb8.TabIndex = 9
        Me.cmdWeb8.Text = "Ministry of Education"
        Me.cmdWeb8.UseVisualStyleBackColor = True
        '
        'cmdWeb9
        '
        Me.cmdWeb9.Location = New System.Drawing.Point(12, 348)
        Me.cmdWeb9.Name = "cmdWeb9"
        Me.cmdWeb9.Size = New System.Drawing.Size(128, 36)
        Me.cmdWeb9.TabIndex = 8
        Me.cmdWeb9.Text = "Your button"
        Me.cmdWeb9.UseVisualStyleBackColor = True
        '
        'cmdWeb7
        '
        Me.cmdWeb7.Location = New System.Drawing.Point(12, 264)
        Me.cmdWeb7.Name = "cmdWeb7"
        Me.cmdWeb7.Size = New System.Drawing.Size(128, 36)
        Me.cmdWeb7.TabIndex = 7
        Me.cmdWeb7.Text = "Outdoors NZ"
        Me.cmdWeb7.UseVisualStyleBackColor = True
        '
        'cmdWeb2
        '
        Me.cmdWeb2.Location = New System.Drawing.Point(12, 54)
        Me.cmdWeb2.Name = "cmdWeb2"
        Me.cmdWeb2.Size = New System.Drawing.Size(128, 36)
        Me.cmdWeb2.TabIndex = 6
        Me.cmdWeb2.Text = "MET Service"
        Me.cmdWeb2.UseVisualStyleBackColor = True
        '
        'cmdWeb3
        '
        Me.cmdWeb3.Location = New System.Drawing.Point(12, 96)
        Me.cmdWeb3.Name = "cmdWeb3"
        Me.cmdWeb3.Size = New System.Drawing.Size(128, 36)
        Me.cmdWeb3.TabIndex = 5
        Me.cmdWeb3.Text = "MET VUW"
        Me.cmdWeb3.UseVisualStyleBackColor = True
        '
        'cmdWeb4
        '
        Me.cmdWeb4.Location = New System.Drawing.Point(12, 138)
        Me.cmdWeb4.Name = "cmdWeb4"
        Me.cmdWeb4.Size = New System.Drawing.Size(128, 36)
        Me.cmdWeb4.TabIndex = 4
        Me.cmdWeb4.Text = "NZ Transport Agency"
        Me.cmdWeb4.UseVisualStyleBackColor = True
        '
        'cmdWeb5
        '
        Me.cmdWeb5.Location = New System.Drawing.Point(12, 180)
        Me.cmdWeb5.Name = "cmdWeb5"
        Me.cmdWeb5.Size = New System.Drawing.Size(128, 36)
        Me.cmdWeb5.TabIndex = 3
        Me.cmdWeb5.Text = "AA Road Watch"
        Me.cmdWeb5.UseVisualStyleBackColor = True
        '
        'cmdWeb6
        '
        Me.cmdWeb6.Location = New System.Drawing.Point(12, 222)
        Me.cmdWeb6.Name = "cmdWeb6"
        Me.cmdWeb6.Size = New System.Drawing.Size(128, 36)
        Me.cmdWeb6.TabIndex = 2
        Me.cmdWeb6.Text = "Avalanche.net.nz"
        Me.cmdWeb6.UseVisualStyleBackColor = True
        '
        'cmdWeb1
        '
        Me.cmdWeb1.Location = New System.Drawing.Point(12, 12)
        Me.cmdWeb1.Name = "cmdWeb1"
        Me.cmdWeb1.Size = New System.Drawing.Size(128, 36)
        Me.cmdWeb1.TabIndex = 1
        Me.cmdWeb1.Text = "MET Service Maps etc"
        Me.cmdWeb1.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(174, 661)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(681, 594)
        Me.WebBrowser1.TabIndex = 0
        '
        'frmOEWeblinks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(871, 661)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "frmOEWeblinks"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents cmdWeb2 As System.Windows.Forms.Button
    Friend WithEvents cmdWeb3 As System.Windows.Forms.Button
    Friend WithEvents cmdWeb4 As System.Windows.Forms.Button
    Friend WithEvents cmdWeb5 As System.Windows.Forms.Button
    Friend WithEvents cmdWeb6 As System.Windows.Forms.Button
    Friend WithEvents cmdWeb1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents cmdWeb8 As System.Windows.Forms.Button
    Friend WithEvents cmdWeb9 As System.Windows.Forms.Button
    Friend WithEvents cmdWeb7 As System.Windows.Forms.Button
    Friend WithEvents cmdWeb14 As System.Windows.Forms.Button
    Friend WithEvents cmdWeb13 As System.Windows.Forms.Button
    Friend WithEvents cmdWeb12 As System.Windows.Forms.Button
    Friend WithEvents cmdWeb11 As System.Windows.Forms.Button
    Friend WithEvents cmdWeb10 As System.Windows.Forms.Button
    Friend WithEvents cmdChange14 As System.Windows.Forms.Button
    Friend WithEvents cmdChange13 As System.Windows.Forms.Button
    Friend WithEvents cmdChange12 As System.Windows.Forms.Button
    Friend WithEvents cmdChange11 As System.Windows.Forms.Button
    Friend WithEvents cmdChange10 As System.Windows.Forms.Button
    Friend WithEvents cmdChange9 As System.Windows.Forms.Button
    Friend WithEvents cmdChange8 As System.Windows.Forms.Button
    Friend WithEvents cmdChange7 As System.Windows.Forms.Button
    Friend WithEvents cmdChange6 As System.Windows.Forms.Button
    Friend WithEvents cmdChange5 As System.Windows.Forms.Button
    Friend WithEvents cmdChange4 As System.Windows.Forms.Button
    Friend WithEvents cmdChange3 As System.Windows.Forms.Button
    Friend WithEvents cmdChange2 As System.Windows.Forms.Button
    Friend WithEvents cmdChange1 As System.Windows.Forms.Button
End Class

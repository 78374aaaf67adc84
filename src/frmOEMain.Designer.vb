<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOEMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOEMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SwitchToArchive = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccessSelbetorWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DownloadLatestVersionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewNotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DownloadInstructionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdWeblinks = New System.Windows.Forms.Button()
        Me.rtb2 = New System.Windows.Forms.RichTextBox()
        Me.cmdUtilities = New System.Windows.Forms.Button()
        Me.cmdMeetings = New System.Windows.Forms.Button()
        Me.rtb1 = New System.Windows.Forms.RichTextBox()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.cmdStaff = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdStudents = New System.Windows.Forms.Button()
        Me.cmdConfiguration = New System.Windows.Forms.Button()
        Me.cmdEvents = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.DarkGreen
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SwitchToArchive, Me.HelpToolStripMenuItem, Me.AccessSelbetorWebsiteToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(968, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SwitchToArchive
        '
        Me.SwitchToArchive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchToArchive.ForeColor = System.Drawing.SystemColors.Menu
        Me.SwitchToArchive.Name = "SwitchToArchive"
        Me.SwitchToArchive.Size = New System.Drawing.Size(164, 20)
        Me.SwitchToArchive.Text = "Switch to an archive database"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.ForeColor = System.Drawing.SystemColors.Menu
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AccessSelbetorWebsiteToolStripMenuItem
        '
        Me.AccessSelbetorWebsiteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.DownloadLatestVersionToolStripMenuItem, Me.ViewNotesToolStripMenuItem, Me.DownloadInstructionsToolStripMenuItem, Me.OpeToolStripMenuItem})
        Me.AccessSelbetorWebsiteToolStripMenuItem.ForeColor = System.Drawing.SystemColors.Menu
        Me.AccessSelbetorWebsiteToolStripMenuItem.Name = "AccessSelbetorWebsiteToolStripMenuItem"
        Me.AccessSelbetorWebsiteToolStripMenuItem.Size = New System.Drawing.Size(151, 20)
        Me.AccessSelbetorWebsiteToolStripMenuItem.Text = "Access Selbetor Website"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(285, 22)
        Me.ToolStripMenuItem1.Text = "Go to the web site"
        '
        'DownloadLatestVersionToolStripMenuItem
        '
        Me.DownloadLatestVersionToolStripMenuItem.Name = "DownloadLatestVersionToolStripMenuItem"
        Me.DownloadLatestVersionToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.DownloadLatestVersionToolStripMenuItem.Text = "Download latest version of SOLVELIX"
        '
        'ViewNotesToolStripMenuItem
        '
        Me.ViewNotesToolStripMenuItem.Name = "ViewNotesToolStripMenuItem"
        Me.ViewNotesToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.ViewNotesToolStripMenuItem.Text = "View notes on latest changes"
        '
        'DownloadInstructionsToolStripMenuItem
        '
        Me.DownloadInstructionsToolStripMenuItem.Name = "DownloadInstructionsToolStripMenuItem"
        Me.DownloadInstructionsToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.DownloadInstructionsToolStripMenuItem.Text = "Instructions for installation of download"
        '
        'OpeToolStripMenuItem
        '
        Me.OpeToolStripMenuItem.Name = "OpeToolStripMenuItem"
        Me.OpeToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.OpeToolStripMenuItem.Text = "Download the package manual"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdWeblinks)
        Me.Panel1.Controls.Add(Me.rtb2)
        Me.Panel1.Controls.Add(Me.cmdUtilities)
        Me.Panel1.Controls.Add(Me.cmdMeetings)
        Me.Panel1.Controls.Add(Me.rtb1)
        Me.Panel1.Controls.Add(Me.cmdExit)
        Me.Panel1.Controls.Add(Me.picLogo)
        Me.Panel1.Controls.Add(Me.WebBrowser1)
        Me.Panel1.Controls.Add(Me.cmdSearch)
        Me.Panel1.Controls.Add(Me.lblYear)
        Me.Panel1.Controls.Add(Me.cmdStaff)
        Me.Panel1.Controls.Add(Me.cmdPrint)
        Me.Panel1.Controls.Add(Me.cmdStudents)
        Me.Panel1.Controls.Add(Me.cmdConfiguration)
        Me.Panel1.Controls.Add(Me.cmdEvents)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(968, 58)
        Me.Panel1.TabIndex = 4
        '
        'cmdWeblinks
        '
        Me.cmdWeblinks.Location = New System.Drawing.Point(416, 7)
        Me.cmdWeblinks.Name = "cmdWeblinks"
        Me.cmdWeblinks.Size = New System.Drawing.Size(74, 44)
        Me.cmdWeblinks.TabIndex = 14
        Me.cmdWeblinks.Text = "Web Links"
        Me.cmdWeblinks.UseVisualStyleBackColor = True
        '
        'rtb2
        '
        Me.rtb2.Location = New System.Drawing.Point(840, 19)
        Me.rtb2.Name = "rtb2"
        Me.rtb2.Size = New System.Drawing.Size(51, 32)
        Me.rtb2.TabIndex = 13
        Me.rtb2.Text = ""
        Me.rtb2.Visible = False
        '
        'cmdUtilities
        '
        Me.cmdUtilities.Location = New System.Drawing.Point(572, 7)
        Me.cmdUtilities.Name = "cmdUtilities"
        Me.cmdUtilities.Size = New System.Drawing.Size(74, 44)
        Me.cmdUtilities.TabIndex = 4
        Me.cmdUtilities.Text = "Other Utilities"
        Me.cmdUtilities.UseVisualStyleBackColor = True
        '
        'cmdMeetings
        '
        Me.cmdMeetings.Location = New System.Drawing.Point(650, 7)
        Me.cmdMeetings.Name = "cmdMeetings"
        Me.cmdMeetings.Size = New System.Drawing.Size(74, 44)
        Me.cmdMeetings.TabIndex = 10
        Me.cmdMeetings.Text = "Meetings"
        Me.cmdMeetings.UseVisualStyleBackColor = True
        '
        'rtb1
        '
        Me.rtb1.Location = New System.Drawing.Point(601, 23)
        Me.rtb1.Name = "rtb1"
        Me.rtb1.Size = New System.Drawing.Size(51, 32)
        Me.rtb1.TabIndex = 12
        Me.rtb1.Text = ""
        Me.rtb1.Visible = False
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(728, 7)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(74, 44)
        Me.cmdExit.TabIndex = 5
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'picLogo
        '
        Me.picLogo.Location = New System.Drawing.Point(687, 27)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(61, 28)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLogo.TabIndex = 11
        Me.picLogo.TabStop = False
        Me.picLogo.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(775, 19)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(31, 32)
        Me.WebBrowser1.TabIndex = 9
        Me.WebBrowser1.Visible = False
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(494, 7)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(74, 44)
        Me.cmdSearch.TabIndex = 8
        Me.cmdSearch.Text = "Search Utility"
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'lblYear
        '
        Me.lblYear.AutoSize = True
        Me.lblYear.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblYear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYear.Location = New System.Drawing.Point(812, 19)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Padding = New System.Windows.Forms.Padding(6)
        Me.lblYear.Size = New System.Drawing.Size(62, 28)
        Me.lblYear.TabIndex = 7
        Me.lblYear.Text = "Label1"
        '
        'cmdStaff
        '
        Me.cmdStaff.Location = New System.Drawing.Point(168, 7)
        Me.cmdStaff.Name = "cmdStaff"
        Me.cmdStaff.Size = New System.Drawing.Size(85, 44)
        Me.cmdStaff.TabIndex = 6
        Me.cmdStaff.Text = "Leaders, Staff " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and Others"
        Me.cmdStaff.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(338, 7)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(74, 44)
        Me.cmdPrint.TabIndex = 3
        Me.cmdPrint.Text = "Printing Utility"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'cmdStudents
        '
        Me.cmdStudents.Location = New System.Drawing.Point(90, 7)
        Me.cmdStudents.Name = "cmdStudents"
        Me.cmdStudents.Size = New System.Drawing.Size(74, 44)
        Me.cmdStudents.TabIndex = 2
        Me.cmdStudents.Text = "Students"
        Me.cmdStudents.UseVisualStyleBackColor = True
        '
        'cmdConfiguration
        '
        Me.cmdConfiguration.Location = New System.Drawing.Point(257, 7)
        Me.cmdConfiguration.Name = "cmdConfiguration"
        Me.cmdConfiguration.Size = New System.Drawing.Size(77, 44)
        Me.cmdConfiguration.TabIndex = 1
        Me.cmdConfiguration.Text = "Configuration"
        Me.cmdConfiguration.UseVisualStyleBackColor = True
        '
        'cmdEvents
        '
        Me.cmdEvents.Location = New System.Drawing.Point(12, 7)
        Me.cmdEvents.Name = "cmdEvents"
        Me.cmdEvents.Size = New System.Drawing.Size(74, 44)
        Me.cmdEvents.TabIndex = 0
        Me.cmdEvents.Text = "Events"
        Me.cmdEvents.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'Timer2
        '
        Me.Timer2.Interval = 15000
        '
        'frmOEMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(968, 453)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmOEMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "Education Outside the Classroom"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SwitchToArchive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdUtilities As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdStudents As System.Windows.Forms.Button
    Friend WithEvents cmdConfiguration As System.Windows.Forms.Button
    Friend WithEvents cmdEvents As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cmdStaff As System.Windows.Forms.Button
    Friend WithEvents AccessSelbetorWebsiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadLatestVersionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewNotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadInstructionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents OpeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents cmdMeetings As System.Windows.Forms.Button
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents rtb1 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtb2 As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdWeblinks As System.Windows.Forms.Button

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOEDocselect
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
        Me.lblEvent = New System.Windows.Forms.Label
        Me.clbDocs = New System.Windows.Forms.CheckedListBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblEvent
        '
        Me.lblEvent.Location = New System.Drawing.Point(12, 9)
        Me.lblEvent.Name = "lblEvent"
        Me.lblEvent.Size = New System.Drawing.Size(360, 20)
        Me.lblEvent.TabIndex = 0
        '
        'clbDocs
        '
        Me.clbDocs.CheckOnClick = True
        Me.clbDocs.FormattingEnabled = True
        Me.clbDocs.Items.AddRange(New Object() {"01.0 Approval in Principle", "01.1 Event Proposal", "02.0 Event Approval", "03.0 Event Planning Checklist", "04.0 Parents Information", "05.0 Blanket Consent", "05.1 Blanket Consent", "05.2 Blanket Consent", "06.0 Parental Consent", "07.0 Health Profile (Student)", "08.0 Medications Administered", "09.0 Health Care Plan", "10.0 Aquatic Consents", "11.0 Student Contract", "12.0 Activity Leader", "13.0 Volunteer Assistant Agreement", "14.0 Contracting Checklist", "15.0 School-Provider Agreement", "16.0 Outside provider", "17.0 RAMS Hazard Management and control", "18.0 RAMS Risk Management Plan", "19.0 Safety Action Plan", "20.0 Participants Summary", "20.1 Participants with Meds", "21.0 Event Phone Numbers", "22.0 Venue-Facility Safety", "23.0 Transport Safety 1", "23.1 Transport Safety 2", "23.2 Transport Permission Slips", "23.3 Transport Risk Management", "24.0 Self Audit Checklist", "25.1 Media Wallet Cards 1", "25.2 Media Wallet Cards 2", "26.0 Report and Evaluation", "27.0 Leader Logbook", "28.0 Equipment Log", "29.0 Injury Report Form", "29.1 Injury Report Details", "30.0 NID Report Form", "31.0 First Aid Kit A", "31.1 First Aid Kit B", "31.2 First Aid Kit C", "32.0 Event and Staff Register"})
        Me.clbDocs.Location = New System.Drawing.Point(12, 32)
        Me.clbDocs.Name = "clbDocs"
        Me.clbDocs.Size = New System.Drawing.Size(360, 424)
        Me.clbDocs.TabIndex = 1
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(216, 466)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(297, 466)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmOEDocselect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 501)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.clbDocs)
        Me.Controls.Add(Me.lblEvent)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmOEDocselect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Documents this event shows"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblEvent As System.Windows.Forms.Label
    Friend WithEvents clbDocs As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class

' Switches a print form between official and unofficial documents, deletes a design document by
' title and exports the report to PDF. The design toggles and the print toggles each follow the
' same steps. They save the choice under "Doc start" or "Doc print" with save_default, unless
' bSetting is True. They reload the matching list, passing 0 for official and 1 for unofficial.
' Then they clear the title, text and logo and reselect event fields. The logo controls are shown
' only for unofficial design documents.
Partial Public Class frmOEPrint
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdNone As System.Windows.Forms.Button
    Friend WithEvents sfd1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents optUnofficial As System.Windows.Forms.RadioButton

    Private Sub cmdDeldoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeldoc.Click
        Dim expDes As New WDABase
        ' Single quotes in the title are doubled so that a title containing an apostrophe stays
        ' inside the quoted literal. Every row whose Title matches the text exactly is deleted.
        expDes.SQL = "Delete * from [Documents] where [Title] = '" & Replace(txtTitle.Text, "'", "''") & "'"
        expDes.InitialiseCommand()
        expDes.ExecuteStoredProcedure()
        expDes.Dispose()

        ' Reloading the design list drops the deleted title from view. The list is reloaded as
        ' official (0) when optOfficial is checked, otherwise as unofficial (1).
        If optOfficial.Checked Then
            load_design_documents(0)
        Else
            load_design_documents(1)
        End If


    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' The default name ".pdf" doubles as a marker: if the dialog leaves it unchanged or empty,
        ' the test below skips the export.
        sfd1.FileName = ".pdf"
        sfd1.Filter = "pdf|*.pdf"
        sfd1.ShowDialog()


        If Not sfd1.FileName = "" And Not sfd1.FileName = ".pdf" Then
            Dim sFile As String = sfd1.FileName
            ' The extension test runs on the upper-cased name, so "report.PDF" and "report.pdf"
            ' are both kept as they are, while "report" becomes "report.pdf".
            If Not sRight(UCase(sFile), 4) = ".PDF" Then
                sFile = sFile & ".pdf"
            End If
            cpd2.ExportToPDF(sFile, True, False)
        End If
    End Sub

    Private Sub optOfficial_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optOfficial.CheckedChanged
        ' The save runs whether this button was checked or unchecked, because it comes before the
        ' Checked test.
        If bSetting = False Then
            save_default("Doc start", "0")
        End If
        If optOfficial.Checked Then
            load_design_documents(0)
            rtbDoc.Text = ""
            txtTitle.Text = ""
            txtLogo.Text = ""
            optEvent.Checked = True
            iType = 0
            load_event_fields()
            optStudent.Checked = False
            optStaff.Checked = False
            optOrg.Checked = False
            ' Resetting iDocrow to -1 and lDocrec to -999 alongside the cleared fields stops any
            ' earlier document selection from carrying over to the reloaded list.
            iDocrow = -1
            lDocrec = -999
            txtTitle.Enabled = False
            rtbDoc.Enabled = False
            rtbDoc.Enabled = False
            ' Official design documents hide the logo box, its button and its label. The
            ' unofficial handler shows them again.
            txtLogo.Visible = False
            cmdNone.Visible = False
            Label3.Visible = False
            Button5.Visible = False
        End If
    End Sub

    Private Sub optOfficial1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optOfficial1.CheckedChanged
        If bSetting = False Then
            save_default("Doc print", "0")
        End If
        ' The print-side toggle repeats the design reset but leaves the logo controls as they are.
        If optOfficial1.Checked Then
            load_print_documents(0)
            rtbDoc.Text = ""
            txtTitle.Text = ""
            txtLogo.Text = ""
            optEvent.Checked = True
            iType = 0
            load_event_fields()
            optStudent.Checked = False
            optStaff.Checked = False
            optOrg.Checked = False
            iDocrow = -1
            lDocrec = -999
            txtTitle.Enabled = False
            rtbDoc.Enabled = False
        End If
    End Sub

    Private Sub optUnofficial_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnofficial.CheckedChanged
        If bSetting = False Then
            save_default("Doc start", "1")
        End If
        If optUnofficial.Checked Then
            load_design_documents(1)
            rtbDoc.Text = ""
            txtTitle.Text = ""
            txtLogo.Text = ""
            optEvent.Checked = True
            iType = 0
            load_event_fields()
            optStudent.Checked = False
            optStaff.Checked = False
            optOrg.Checked = False
            iDocrow = -1
            lDocrec = -999
            txtTitle.Enabled = False
            rtbDoc.Enabled = False
            ' Only the unofficial design mode exposes the logo controls.
            txtLogo.Visible = True
            cmdNone.Visible = True
            Label3.Visible = True
            Button5.Visible = True
        End If
    End Sub

    Private Sub optUnofficial1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnofficial1.CheckedChanged
        If bSetting = False Then
            save_default("Doc print", "1")
        End If
        If optUnofficial1.Checked Then
            ' Passing 1 loads the unofficial print documents, the counterpart of
            ' load_design_documents(1).
            load_print_documents(1)
            rtbDoc.Text = ""
            txtTitle.Text = ""
            txtLogo.Text = ""
            optEvent.Checked = True
            iType = 0
            load_event_fields()
            optStudent.Checked = False
            optStaff.Checked = False
            optOrg.Checked = False
            iDocrow = -1
            lDocrec = -999
            txtTitle.Enabled = False
            rtbDoc.Enabled = False
        End If
    End Sub
End Class

''' <summary>
''' Edits a list of doctors or dentists held as one string of "Name~Phone~Address|" entries. The
''' list shows the names; picking one shows its details. Save stores the list under the default
''' named by sPurpose and leaves it in sList; Cancel leaves both as they were. sItem names one entry
''' ("Doctor"). It ends by its DialogResult, which hides it and keeps sList readable.
''' </summary>
Public Class frmOEPopupdocs
    Public sList, sPurpose, sItem As String

    Public Sub setup()
        Me.Text = "Update " & sPurpose
        lblName.Text = sItem & " :"
        lstItems.Items.Clear()
        For Each s As String In Split("" & sList, "|")
            If s <> "" Then lstItems.Items.Add(New entry(s))
        Next
        clear_boxes()
    End Sub

    ''' <summary>
    ''' One entry of the list: the whole "Name~Phone~Address" text, shown in the list by its name.
    ''' </summary>
    Private Class entry
        Public sText As String
        Public Sub New(ByVal s As String)
            sText = s
        End Sub
        Public Function part(ByVal i As Integer) As String
            Dim a() As String = Split(sText, "~")
            If i < a.Length Then Return a(i)
            Return ""
        End Function
        Public Overrides Function ToString() As String
            Return part(0)
        End Function
    End Class

    Private Sub clear_boxes()
        txtName.Text = ""
        txtPhone.Text = ""
        txtAddress.Text = ""
    End Sub

    Private Sub lstItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstItems.SelectedIndexChanged
        If lstItems.SelectedIndex > -1 Then
            Dim d As entry = lstItems.SelectedItem
            txtName.Text = d.part(0)
            txtPhone.Text = d.part(1)
            txtAddress.Text = d.part(2)
        End If
    End Sub

    ''' <summary>
    ''' Adds the entry, or replaces the one of the same name. "~" and "|" would break the entry, so
    ''' they are taken out.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Dim s As String = ""
        For Each t As TextBox In New TextBox() {txtName, txtPhone, txtAddress}
            s = s & "~" & Replace(Replace(t.Text, "~", ""), "|", "")
        Next
        Dim d As New entry(Mid(s, 2))
        If d.part(0) = "" Then Exit Sub
        For i As Integer = 0 To lstItems.Items.Count - 1
            If lstItems.Items(i).ToString = d.part(0) Then
                lstItems.Items(i) = d
                clear_boxes()
                Exit Sub
            End If
        Next
        lstItems.Items.Add(d)
        clear_boxes()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If lstItems.SelectedIndex > -1 Then lstItems.Items.RemoveAt(lstItems.SelectedIndex)
        clear_boxes()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        sList = ""
        For Each d As entry In lstItems.Items
            sList = sList & d.sText & "|"
        Next
        save_default(sPurpose, sList)
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class

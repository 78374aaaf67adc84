Public Class ResourcesTests
    ' frmOEImport reads its label text from its own resources while it is built.
    <Fact>
    Public Sub ImportChoiceOpensAndAnswers()
        Using f As New frmOEImport()
            f.Show()
            CType(f.Controls.Find("cmdUpdatetoo", True)(0), Button).PerformClick()
            Assert.Equal(2, f.iWhich)
            Assert.False(f.Visible)
        End Using
    End Sub
End Class

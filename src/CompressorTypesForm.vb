Public Class CompressorTypesForm

    Private Sub frmCompressorTypes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Form Size counts the title bar and borders, not only the picture.
        Me.Size = ProjectResources.CompressorTypes_Large.Size
    End Sub

    Private Sub frmCompressorTypes_Click(sender As Object, e As EventArgs) Handles Me.Click
        Me.Close()
    End Sub
End Class

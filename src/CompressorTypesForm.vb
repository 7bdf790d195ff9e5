Public Class CompressorTypesForm

    Private Sub frmCompressorTypes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The client area, inside the title bar and borders, takes the picture's size.
        Me.ClientSize = ProjectResources.CompressorTypes_Large.Size
    End Sub

    Private Sub frmCompressorTypes_Click(sender As Object, e As EventArgs) Handles Me.Click
        Me.Close()
    End Sub
End Class

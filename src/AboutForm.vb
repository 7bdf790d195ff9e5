Imports System.IO
Public Class AboutForm

    ''' <summary>
    ''' Shows the version and copyright from the assembly information (the project's Version and
    ''' Copyright), and the publish date, in the "About" form.
    ''' </summary>
    Private Sub AboutForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The publish date is the last write time of the running executable file, so copying or
        ' reinstalling the file changes it.
        Dim PublishDate = File.GetLastWriteTime(System.Reflection.Assembly.GetExecutingAssembly.Location).ToShortDateString
        lblVersion.Text = "Version: " & My.Application.Info.Version.ToString
        lblPublishDate.Text = "Publish Date: " & PublishDate
        lblCopyright.Text = My.Application.Info.Copyright
    End Sub

    ''' <summary>
    ''' Every visible part closes the form on click, matching the shared tooltip text.
    ''' </summary>
    Private Sub ItemWithToolTip_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick, PictureBox1.MouseClick, lblVersion.MouseClick, lblPublishDate.MouseClick, lblCopyright.MouseClick
        Me.Close()
    End Sub

    Private Sub AboutForm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Me.Close()
    End Sub
End Class

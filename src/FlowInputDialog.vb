Public Class FlowInputDialog

    ''' <summary>
    ''' Closing a ShowDialog form only hides it, so the entries stay for the next opening.
    ''' </summary>
    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
End Class

Imports Microsoft.Win32
Public Class LicenseDialog

    ''' <summary>
    ''' Records the acceptance, so the dialog is not shown at start-up again, and closes.
    ''' </summary>
    Private Sub cmdAccept_Click(sender As Object, e As EventArgs) Handles cmdAccept.Click
        Registry.CurrentUser.OpenSubKey("Software\NORLETEC's MiniSizing App", True).SetValue("LicenseAccept", "1")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rejecting the licence ends the program.
    ''' </summary>
    Private Sub cmdReject_Click(sender As Object, e As EventArgs) Handles cmdReject.Click
        End
    End Sub
End Class

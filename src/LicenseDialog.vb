Imports Microsoft.Win32
Public Class LicenseDialog
    Private _accepted As Boolean

    ''' <summary>
    ''' Records the acceptance, so the dialog is not shown at start-up again, and closes.
    ''' </summary>
    Private Sub cmdAccept_Click(sender As Object, e As EventArgs) Handles cmdAccept.Click
        Registry.CurrentUser.OpenSubKey("Software\NORLETEC's MiniSizing App", True).SetValue("LicenseAccept", "1")
        _accepted = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rejecting the licence ends the program.
    ''' </summary>
    Private Sub cmdReject_Click(sender As Object, e As EventArgs) Handles cmdReject.Click
        End
    End Sub

    ''' <summary>
    ''' While Reject is shown (at start), closing the dialog any way but Accept ends the program
    ''' as Reject does; the read-only view from Help > License only closes.
    ''' </summary>
    Private Sub LicenseDialog_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If cmdReject.Visible AndAlso Not _accepted Then End
    End Sub
End Class

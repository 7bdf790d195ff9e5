' Stands in for the maker's separate compressor-resources program, which is not available.
Namespace Compressor_Resources

    Public Class frmCompressorResourcesMain
        Inherits Form

        Public Sub New()
            Text = "Compressor Resources"
            ClientSize = New Size(360, 100)
            ' The caller places the window through its Location.
            StartPosition = FormStartPosition.Manual
            Dim l As New Label
            l.Text = "Stand-in: the compressor resources program is not available here."
            l.Dock = DockStyle.Fill
            l.TextAlign = ContentAlignment.MiddleCenter
            Controls.Add(l)
        End Sub

    End Class

End Namespace

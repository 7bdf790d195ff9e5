Public Class Axacrobat

    ''' <summary>
    ''' Loads the manual from the installation directory before the form is shown. An exception
    ''' raised in Load would go to Application.ThreadException instead of the caller, so a missing
    ''' manual throws here and reaches the caller of ShowDialog.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal owner As IWin32Window) As DialogResult
        AxAcroPDF1.LoadFile(My.Application.Info.DirectoryPath & "\MiniSizing Manual.pdf")
        Return MyBase.ShowDialog(owner)
    End Function
End Class

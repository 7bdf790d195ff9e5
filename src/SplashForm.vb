Public Class SplashForm

    ''' <summary>
    ''' Sizes the borderless form to its picture before it is first shown, so CenterScreen
    ''' centres the picture itself.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        Me.ClientSize = Me.BackgroundImage.Size
    End Sub
End Class

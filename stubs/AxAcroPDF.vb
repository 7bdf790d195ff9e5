' Stands in for the Acrobat PDF reader ActiveX control: it names the file instead of rendering it.
Namespace AxAcroPDFLib

    Public Class AxAcroPDF
        Inherits UserControl

        Private _label As New Label

        Public Sub New()
            _label.Dock = DockStyle.Fill
            _label.TextAlign = ContentAlignment.MiddleCenter
            Controls.Add(_label)
        End Sub

        Public Function LoadFile(ByVal fileName As String) As Boolean
            If Not System.IO.File.Exists(fileName) Then Throw New System.IO.FileNotFoundException("File not found.", fileName)
            _label.Text = "PDF viewer stand-in: " & fileName
            Return True
        End Function

    End Class

End Namespace

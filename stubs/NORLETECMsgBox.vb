' Stands in for the outside message box library: a small modal dialog with captioned buttons.
Namespace NORLETEC_Message_Box

    Public Class NORLETECMsgBox

        ' Where the dialog opens; left empty, it is centred on its owner.
        Public Property Location As Point

        ' YesNo and OkCancel take their captions from button1 and button2, OkOnly from button2.
        ' An empty caption falls back to the standard one. x and y are not used.
        Public Function Display(ByVal prompt As String, ByVal style As MsgBoxStyle, ByVal title As String, Optional ByVal button1 As String = "", Optional ByVal button2 As String = "", Optional ByVal button3 As String = "", Optional ByVal x As Object = Nothing, Optional ByVal y As Object = Nothing) As MsgBoxResult
            Dim f As New Form
            f.Name = "NORLETECMsgBox"
            f.Text = title
            f.FormBorderStyle = FormBorderStyle.FixedDialog
            f.ControlBox = False
            f.ShowInTaskbar = False

            Dim promptLabel As New Label
            promptLabel.Text = prompt
            promptLabel.Location = New Point(12, 12)
            promptLabel.Size = TextRenderer.MeasureText(prompt, promptLabel.Font, New Size(400, 0), TextFormatFlags.WordBreak)
            f.Controls.Add(promptLabel)

            Dim buttons As New List(Of Button)
            Select Case style And 7
                Case MsgBoxStyle.YesNo
                    buttons.Add(NewButton(button1, "Yes", DialogResult.Yes))
                    buttons.Add(NewButton(button2, "No", DialogResult.No))
                Case MsgBoxStyle.OkCancel
                    buttons.Add(NewButton(button1, "OK", DialogResult.OK))
                    buttons.Add(NewButton(button2, "Cancel", DialogResult.Cancel))
                Case Else
                    buttons.Add(NewButton(button2, "OK", DialogResult.OK))
            End Select
            f.AcceptButton = buttons(0)
            f.CancelButton = buttons(buttons.Count - 1)

            ' The buttons sit in a row under the prompt, at its right.
            Dim size As Size = promptLabel.Size
            Dim width As Integer = Math.Max(size.Width, buttons.Count * 87 - 7)
            For i As Integer = 0 To buttons.Count - 1
                buttons(i).Location = New Point(12 + width - (buttons.Count - i) * 87 + 7, size.Height + 24)
                f.Controls.Add(buttons(i))
            Next
            f.ClientSize = New Size(width + 24, size.Height + 60)

            Dim owner As Form = Form.ActiveForm
            If Location <> Point.Empty Then
                f.StartPosition = FormStartPosition.Manual
                f.Location = Location
            ElseIf owner IsNot Nothing Then
                f.StartPosition = FormStartPosition.CenterParent
            Else
                f.StartPosition = FormStartPosition.CenterScreen
            End If
            Try
                Return CType(f.ShowDialog(owner), MsgBoxResult)
            Finally
                f.Dispose()
            End Try
        End Function

        Private Function NewButton(ByVal caption As String, ByVal standard As String, ByVal result As DialogResult) As Button
            Dim b As New Button
            If caption = "" Then b.Text = standard Else b.Text = caption
            b.DialogResult = result
            b.Size = New Size(80, 24)
            Return b
        End Function

    End Class

End Namespace

' Handles the main form's closing, the keyboard and focus behaviour of the seven unit fields and
' the cylinder grid, saving to a binary file, switching language, printing, and switching between
' English and metric units. Edits in the unit fields and in Grid1 lead to RecalculateStages or
' Recalculate. The discharge pressure and altitude fields are kept in step by converting one into
' the other when focus leaves either of them. SaveFile writes a fixed sequence of values with a
' BinaryWriter, so any reader must take them back in the same order and types. The shared flags
' _isInitializing, _isLoaded, _closingForInstall and _convertGridUnits decide when these handlers
' act.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Threading

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When _closingForInstall is set the whole handler is skipped, so the restart started by
    ''' ChangeLanguage closes without a prompt. A Task Manager or Windows shutdown closes without
    ''' asking. Any other close asks the user, and a No answer cancels it. On every close that goes
    ''' ahead, the eSF_*.rvf files in the temp folder are deleted and the other open forms are
    ''' closed.
    ''' </summary>
    Private Sub ConfirmClose(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If _closingForInstall = False Then
            Dim form As Form
            Dim MyMsgBox As New NORLETEC_Message_Box.NORLETECMsgBox

            If e.CloseReason = CloseReason.TaskManagerClosing Or e.CloseReason = CloseReason.WindowsShutDown Then
                For Each delfile As String In Directory.GetFiles(System.IO.Path.GetTempPath, "eSF_*.rvf")
                    File.Delete(delfile)
                Next

                ' Counting down from the last open form to index 1 leaves index 0 open. It also
                ' keeps the lower indices valid while each closed form drops out of OpenForms.
                For i As Integer = (Application.OpenForms.Count - 1) To 1 Step -1
                    form = Application.OpenForms.Item(i)
                    form.Close()
                Next
            Else
                Dim answer = MyMsgBox.Display(_resources.GetString("sClosing"), MsgBoxStyle.YesNo, _resources.GetString("sMsgBoxTitle"), _resources.GetString("sYes"), _resources.GetString("sNo"))
                If answer = MsgBoxResult.No Then
                    e.Cancel = True
                Else
                    For Each delfile As String In Directory.GetFiles(System.IO.Path.GetTempPath, "eSF_*.rvf")
                        File.Delete(delfile)
                    Next

                    For i As Integer = (Application.OpenForms.Count - 1) To 1 Step -1
                        form = Application.OpenForms.Item(i)
                        form.Close()
                    Next
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter in any unit field moves on. The next control in tab order gets focus first.
    ''' Then SelectNextControl, starting from the same field, selects the next tab-stop control,
    ''' searching nested containers and wrapping round at the end.
    ''' </summary>
    Private Sub MoveFocusForward(ByVal sender As Object) Handles UnitConvert1.EnterKeyPressed, _
                                                                  UnitConvert2.EnterKeyPressed, _
                                                                  UnitConvert3.EnterKeyPressed, _
                                                                  UnitConvert4.EnterKeyPressed, _
                                                                  UnitConvert5.EnterKeyPressed, _
                                                                  UnitConvert6.EnterKeyPressed, _
                                                                  UnitConvert7.EnterKeyPressed

        Dim CurrentControl As UnitConversion.UnitConvert
        CurrentControl = DirectCast(sender, UnitConversion.UnitConvert)

        Dim newControl As System.Windows.Forms.Control
        newControl = GetNextControl(CurrentControl, True)
        newControl.Focus()
        Me.SelectNextControl(CurrentControl, True, True, True, True)

    End Sub

    Private Sub OnUnitTextAltered(ByVal sender As System.Object) Handles UnitConvert1.TextAltered, UnitConvert2.TextAltered, UnitConvert3.TextAltered, UnitConvert4.TextAltered, UnitConvert5.TextAltered, UnitConvert6.TextAltered, UnitConvert7.TextAltered
        ' Values set while _isInitializing is True do not trigger a recalculation.
        If _isInitializing = False Then RecalculateStages()
    End Sub

    ''' <summary>
    ''' Backspace or Delete empties every selected cell in columns 1 to 6 of every row, while column
    ''' 0 is never cleared. Ctrl+V puts clipboard text into the current cell only when it is
    ''' numeric. Ctrl+X empties the current cell.
    ''' </summary>
    Private Sub GridKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        If (e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete) Then
            For t As Integer = 0 To Grid1.RowCount - 1
                If Grid1.Item(1, t).Selected Then Grid1.Item(1, t).Value = vbNullString
                If Grid1.Item(2, t).Selected Then Grid1.Item(2, t).Value = vbNullString
                If Grid1.Item(3, t).Selected Then Grid1.Item(3, t).Value = vbNullString
                If Grid1.Item(4, t).Selected Then Grid1.Item(4, t).Value = vbNullString
                If Grid1.Item(5, t).Selected Then Grid1.Item(5, t).Value = vbNullString
                If Grid1.Item(6, t).Selected Then Grid1.Item(6, t).Value = vbNullString
            Next
        End If

        If (e.KeyCode = Keys.V AndAlso e.Modifiers = Keys.Control) Then
            If IsNumeric(Clipboard.GetText) Then
                Grid1.CurrentCell.Value = Clipboard.GetText
                ' This short edit cycle is meant to end in CellEndEdit, which runs Recalculate for
                ' the pasted value.
                Grid1.BeginEdit(True)
                Grid1.EndEdit()
            End If
        End If

        If (e.KeyCode = Keys.X AndAlso e.Modifiers = Keys.Control) Then
            Grid1.CurrentCell.Value = vbNullString
        End If

    End Sub

    ''' <summary>
    ''' When focus leaves a unit field, the discharge pressure and the altitude are kept consistent.
    ''' Nothing happens during initialisation or when the field is blank. Text that does not parse
    ''' becomes 0. _solverOutput is a form field that serves here as a working value.
    ''' </summary>
    Private Sub OnUnitFieldLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnitConvert1.Leave, UnitConvert2.Leave, UnitConvert3.Leave, UnitConvert4.Leave, UnitConvert5.Leave, UnitConvert6.Leave, UnitConvert7.Leave
        Dim ctl As UnitConversion.UnitConvert
        Dim sCtl As String
        ctl = DirectCast(sender, UnitConversion.UnitConvert)

        If _isInitializing = True Then Exit Sub

        sCtl = ctl.DisplayValue
        If sCtl.Trim = "" Then Exit Sub
        If Single.TryParse(sCtl, _solverOutput) = False Then _solverOutput = 0
        ' The pressure is clamped to 7–20 psia, converting from bar first in metric mode. In
        ' metric mode the clamped value is written back in bar. Example: entering 25 psia gives
        ' 20, and the altitude is taken from ToAltitudeScale(20). In English mode the field keeps
        ' its typed text, and only the conversion uses the clamped value.
        If sender.Equals(UnitConvert5) Then  'Discharge Pressure
            If ExportUtils.MetricUnits = True Then
                _solverOutput = ConvertUnit(_solverOutput, "bar", "psia")
            End If
            If _solverOutput < 7 Then _solverOutput = 7
            If _solverOutput > 20 Then _solverOutput = 20 'Don't allow entering values higher then full settling
            If ExportUtils.MetricUnits = True Then
                UnitConvert5.DisplayValue = Format(ConvertUnit(_solverOutput, "psia", "bar"), "######0.000")
            End If

            _solverOutput = ExportUtils.ToAltitudeScale(_solverOutput)

            If ExportUtils.MetricUnits = True Then
                _solverOutput = ConvertUnit(_solverOutput, "ft", "m")
            End If
            UnitConvert7.DisplayValue = Format(_solverOutput, "#0.0")
        ElseIf sender.Equals(UnitConvert7) Then 'altitude adjust
            If ExportUtils.MetricUnits = True Then
                _solverOutput = ConvertUnit(_solverOutput, "m", "ft")
            End If
            If _solverOutput < -8400 Then _solverOutput = -8400 'Psat is 7-psia below...  Assuming sea level
            If _solverOutput > 20000 Then _solverOutput = 20000 'Don't allow entering values higher then full settling
            If ExportUtils.MetricUnits = True Then
                UnitConvert7.DisplayValue = Format(ConvertUnit(_solverOutput, "ft", "m"), "")
            End If

            _solverOutput = ExportUtils.FromAltitudeScale(_solverOutput)
            If ExportUtils.MetricUnits = True Then
                _solverOutput = ConvertUnit(_solverOutput, "psia", "bar")
            End If
            UnitConvert5.DisplayValue = Format(_solverOutput, "#######0.00")

        End If

    End Sub

    ''' <summary>
    ''' The filter is removed before it is added. The grid can reuse the same editing TextBox for
    ''' each edit, and without the removal the handlers would pile up and run several times per key.
    ''' </summary>
    Private Sub AttachNumericFilter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Grid1.EditingControlShowing
        RemoveHandler DirectCast(e.Control, TextBox).KeyPress, AddressOf FilterNumericKey
        If TypeOf e.Control Is TextBox Then
            Dim tb As TextBox = DirectCast(e.Control, TextBox)
            AddHandler tb.KeyPress, AddressOf FilterNumericKey
        End If
    End Sub

    ''' <summary>
    ''' Restricts grid typing to numbers. Backspace and Escape always pass, and so do digits. "n"
    ''' and the first character of the current culture's decimal separator pass unless the editing
    ''' text already contains a separator and is not wholly selected. Example: with "1.5" and no
    ''' selection, "." is dropped, but with all of "1.5" selected it is accepted because it replaces
    ''' the text. Every other key, including a minus sign, is discarded by setting KeyChar to the
    ''' null character.
    ''' </summary>
    Private Sub FilterNumericKey(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Dim dataGridViewTextBoxEditingControl As DataGridViewTextBoxEditingControl = DirectCast(sender, DataGridViewTextBoxEditingControl)


        If e.KeyChar <> ChrW(Keys.Back) AndAlso e.KeyChar <> ChrW(Keys.Escape) Then


            Select Case e.KeyChar
                Case "0"c To "9"c
                Case "n"c, CChar(Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    If dataGridViewTextBoxEditingControl.SelectionLength < Len(dataGridViewTextBoxEditingControl.Text) Then
                        If (InStr(Grid1.EditingControl.Text, Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator) <> 0) Then
                            e.KeyChar = vbNullChar
                        End If
                    End If
                Case Else
                    e.KeyChar = vbNullChar
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Every finished cell edit recomputes the results.
    ''' </summary>
    Private Sub OnGridCellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellEndEdit
        Recalculate()
    End Sub

    ''' <summary>
    ''' Without a saved path, or with an extension other than .arsf, the save is handed to Save As.
    ''' The arrays use lblNumStages.Text, converted to a number, as their upper bound, so index 0 is
    ''' unused and stage columns 1 to N of the grids map straight onto the first dimension.
    ''' </summary>
    Private Sub SaveFile(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        Dim cylinderData(,) As Single = New Single(lblNumStages.Text, Grid1.RowCount - 1) {}
        Dim resultData(,) As Single = New Single(lblNumStages.Text, Grid2.RowCount - 1) {}
        Dim fstream As Stream
        Dim i, ii As Integer

        If _savedFilePath = "" Or Not (Path.GetExtension(_savedFilePath) = ".arsf") Then
            mnuSaveAs.PerformClick()
            Exit Sub
        End If

        Me.SaveFD.Filter = "Mini Sizing file(*.arsf)|*.arsf"
        Me.SaveFD.FilterIndex = 1

        ' File.Create replaces any existing file at this path.
        fstream = File.Create(_savedFilePath)
        If Not (fstream Is Nothing) Then
            Using bw As New BinaryWriter(fstream)
                ' The title shows the path shortened by ShortenPath with a limit of 50.
                Me.Text = _baseTitle + "  " + ShortenPath(_savedFilePath, 50)
                'Save unit system.  1=English   2=Metric
                If ExportUtils.MetricUnits = True Then
                    ' The unit code comes first, so a reader knows the unit system before the
                    ' values that depend on it.
                    bw.Write(CInt(2))
                Else
                    bw.Write(CInt(1))
                End If

                'Save application variables
                bw.Write(Me.Combo1.SelectedIndex)
                ' Only UnitConvert1 to UnitConvert6 are written here. UnitConvert7 comes much
                ' later, after the mole fractions, and this position is part of the file layout.
                bw.Write(Me.UnitConvert1.ActualText)
                bw.Write(Me.UnitConvert2.ActualText)
                bw.Write(Me.UnitConvert3.ActualText)
                bw.Write(Me.UnitConvert4.ActualText)
                bw.Write(Me.UnitConvert5.ActualText)
                bw.Write(Me.UnitConvert6.ActualText)
                bw.Write(Me.Combo3.SelectedIndex)

                ' BinaryWriter writes each string with a length prefix, so labels and combo texts
                ' can be read back one by one.
                bw.Write(Me.Label22.Text)
                bw.Write(Me.Label23.Text)
                bw.Write(Me.Label24.Text)
                bw.Write(Me.Label25.Text)
                bw.Write(Me.Combo2.Text)
                bw.Write(Me.Combo4.Text)
                bw.Write(Me.lblNumStages.Text)
                bw.Write(Me.lblLoadRequired.Text)
                bw.Write(Me.lblPredictedBJP.Text)

                For i = 1 To lblNumStages.Text
                    For ii = 0 To Grid1.RowCount - 1
                        cylinderData(i, ii) = Grid1.Item(i, ii).Value
                    Next
                Next

                For i = 1 To lblNumStages.Text
                    For ii = 0 To Grid2.RowCount - 1
                        resultData(i, ii) = Grid2.Item(i, ii).Value
                    Next
                Next

                ' Each stage gets all of its Grid1 rows and then Grid2's first row. Example: 2
                ' stages and 5 Grid1 rows give 2 × (5 + 1) = 12 Singles.
                For i = 1 To lblNumStages.Text
                    For ii = 0 To Grid1.RowCount - 1
                        bw.Write(cylinderData(i, ii))
                    Next
                    bw.Write(resultData(i, 0))
                Next

                bw.Write(ExportUtils.SuctionDropPsi)
                bw.Write(ExportUtils.SuctionDropFraction)
                bw.Write(ExportUtils.InterstageDropPsi)
                bw.Write(ExportUtils.InterstageDropFraction)
                bw.Write(ExportUtils.DischargeDropPsi)
                bw.Write(ExportUtils.DischargeDropFraction)


                ' A fixed count is written: 32 spring rates (indices 0–31), then 21 mole fractions
                ' (indices 1–21).
                For i = 0 To 31
                    bw.Write(ExportUtils.SpringRates(i))
                Next
                For i = 1 To 21
                    bw.Write(ExportUtils.MoleFractions(i))
                Next

                bw.Write(Me.UnitConvert7.ActualText)
                With ExportUtils.CurrentSet
                    bw.Write(.SuctionPressure.Minimum)
                    bw.Write(.SuctionPressure.Maximum)

                    bw.Write(.DischargePressure.Minimum)
                    bw.Write(.DischargePressure.Maximum)

                    bw.Write(.Speed.Minimum)
                    bw.Write(.Speed.Maximum)

                    bw.Write(.LoadRating.Minimum)
                    bw.Write(.LoadRating.Maximum)

                    ' Six stage blocks are always written, whatever the stage count, each holding
                    ' a temperature minimum and maximum and two rod-load values.
                    For i = 1 To 6
                        bw.Write(.StageTemperatures(i).Minimum)
                        bw.Write(.StageTemperatures(i).Maximum)
                        bw.Write(.RodLoadCompression(i))
                        bw.Write(.RodLoadTension(i))
                    Next

                    bw.Write(.Horsepower)

                End With

                ' The two check box states are Booleans and are the last fields of the file.
                bw.Write(chkAutoUpdate.Checked)
                bw.Write(chkDACylinders.Checked)

            End Using
            fstream.Close()
        End If

    End Sub

    Private Sub OnStrokeLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combo4.Leave
        ProcessStrokeEntry()
    End Sub

    Private Sub OnSpeedLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combo2.Leave
        SelectStrokeForSpeed()
    End Sub

    ''' <summary>
    ''' After a Yes answer the eSF_*.rvf files in AppFolder are deleted and _closingForInstall is
    ''' set, so ConfirmClose does not prompt during the restart. The stored Language value in the
    ''' user's registry key is then blanked before Application.Restart.
    ''' </summary>
    Private Sub ChangeLanguage(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChangeLanguage.Click
        Dim mymsg As New NORLETEC_Message_Box.NORLETECMsgBox
        Dim result As MsgBoxResult

        Dim files() As String
        Dim delFile As String
        '*** Delete all of the temp images ***
        result = mymsg.Display(_resources.GetString("sWarning"), MsgBoxStyle.YesNo, _resources.GetString("sMsgBoxTitle"), _resources.GetString("sYes"), _resources.GetString("sNo"))
        ' A No answer leaves everything unchanged.
        If result = MsgBoxResult.No Then
        Else
            files = Directory.GetFiles(ExportUtils.AppFolder, "eSF_*.rvf")
            For Each delFile In files
                File.Delete(delFile)
            Next
            _closingForInstall = True
            Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\NORLETEC's MiniSizing App", True).SetValue("Language", "")
            Application.Restart()
        End If

    End Sub

    Private Sub OnNewClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        ResetForm(True)
    End Sub

    Private Sub ExitClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub PrintReport(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        ' Landscape is set before the dialog, so the dialog starts with that page setting.
        Me.PrintDocument1.DefaultPageSettings.Landscape = True
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' The earlier capture is disposed before it is replaced. The capture happens after the
            ' dialog has closed, so the image shows the form alone. Print then raises PrintPage,
            ' which DrawPrintPage handles.
            If printImage IsNot Nothing Then printImage.Dispose()
            printImage = CaptureForm(Me)
            Me.PrintDocument1.Print()
        End If
    End Sub

    Private Sub DrawPrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' With inch units, the image is placed half an inch from the page's top-left corner, at
        ' 96 pixels an inch (Mono would otherwise take each pixel for an inch).
        e.Graphics.PageUnit = GraphicsUnit.Inch
        ' Example: a 960 × 720 pixel capture prints as 10 × 7.5 inches.
        e.Graphics.DrawImage(printImage, 0.5F, 0.5F, printImage.Width / 96.0F, printImage.Height / 96.0F)
    End Sub

    ''' <summary>
    ''' CaptureControl renders the whole window, border included. The client area's screen origin
    ''' minus the form's Left and Top gives the crop offset. Example: client origin (108, 131) on a
    ''' form at (100, 100) crops from (8, 31). The full image is disposed here, and the caller owns
    ''' the returned bitmap.
    ''' </summary>
    Private Function CaptureForm(ByVal c As Form) As Bitmap

        'returns an image of the form's client area
        Using screenImage As Bitmap = CaptureControl(c)

            Dim l As Point = c.PointToScreen(New Point(0, 0))  'Client area exclude form border


            Dim l_L As Integer = l.X - c.Left
            Dim l_T As Integer = l.Y - c.Top
            Dim l_W As Integer = c.ClientSize.Width
            Dim l_H As Integer = c.ClientSize.Height
            Dim bmp_Out As New Bitmap(l_W, l_H)


            Using g As Graphics = Graphics.FromImage(bmp_Out)

                ' This overload copies only the given source rectangle to (0, 0) of the output.
                g.DrawImage(screenImage, 0, 0, New Rectangle(l_L, l_T, l_W, l_H), GraphicsUnit.Pixel)
            End Using

            Return bmp_Out
        End Using
    End Function


    Private Function CaptureControl(ByVal target As System.Windows.Forms.Control) As Bitmap

        Dim capture As New Bitmap(target.Width, target.Height)
        target.DrawToBitmap(capture, New Rectangle(0, 0, target.Width, target.Height))
        ' Mono's DrawToBitmap draws the control alone, without the controls on it.
        If Environment.OSVersion.Platform = PlatformID.Unix Then DrawChildren(target, target, capture)

        Return capture

    End Function

    ''' <summary>
    ''' Each child is drawn at its screen position minus the target's, so controls nested at any
    ''' depth land in the right place. In WinForms, index 0 is the front of the z-order, so counting
    ''' down paints from back to front. Hidden controls are skipped along with all their children.
    ''' </summary>
    Private Sub DrawChildren(ByVal target As Control, ByVal parent As Control, ByVal image As Bitmap)
        For i As Integer = parent.Controls.Count - 1 To 0 Step -1
            Dim c As Control = parent.Controls(i)
            If c.Visible Then
                Dim p As Point = c.PointToScreen(Point.Empty)
                c.DrawToBitmap(image, New Rectangle(p.X - target.Left, p.Y - target.Top, c.Width, c.Height))
                ' An editable combo box keeps its text in an inner box that Mono does not list
                ' among its controls, so the text is drawn here.
                If TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then
                    Using g As Graphics = Graphics.FromImage(image)
                        ' The text is offset 3 pixels into the box, roughly where the inner box
                        ' shows it.
                        TextRenderer.DrawText(g, c.Text, c.Font, New Point(p.X - target.Left + 3, p.Y - target.Top + 3), c.ForeColor)
                    End Using
                End If
                DrawChildren(target, c, image)
            End If
        Next
    End Sub

    Private Sub OpenManual(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowHelp.Click
        ' Any exception raised while showing the manual form leads to the fixed message below.
        Try
            My.Forms.Axacrobat.ShowDialog(Me)
        Catch ex As Exception
            Dim MyMsgBox As New NORLETEC_Message_Box.NORLETECMsgBox
            MyMsgBox.Display("Unable to open the software manual. Verify that you have Adobe Reader installed and that the manual is located in the installation directory of this program.", MsgBoxStyle.OkOnly, "NORLETEC's MiniSizing Application", "", _resources.GetString("sOk"))
        End Try
    End Sub

    Private Sub ShowAbout(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        My.Forms.AboutForm.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Both branches follow the same steps, with 2 meaning metric and 1 meaning English, as in the
    ''' saved file. _convertGridUnits is raised only while SetMetricUnits runs. The stroke in Combo4
    ''' is converted between inches and millimetres, text that does not parse being treated as 0,
    ''' and then everything is recalculated.
    ''' </summary>
    Private Sub MetricUnitsChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMetricUnits.Click
        Dim fStroke As Single
        Dim oldSelectedRow As Integer

        If mnuMetricUnits.Checked = True Then
            ' The value in column 1, row 0 is kept as an Integer and put back afterwards, which
            ' undoes any change the unit switch makes to that cell.
            oldSelectedRow = Grid1.Item(1, 0).Value
            _convertGridUnits = True
            Call SetMetricUnits(2)
            If Single.TryParse(Combo4.Text, fStroke) = False Then fStroke = 0
            Combo4.Text = CStr(ConvertUnit(fStroke, "IN", "MM"))
            _convertGridUnits = False
            UnitConvert1.Focus()

            'Reset the previously selected row...
            Grid1.Item(1, 0).Value = oldSelectedRow

            Recalculate()
        End If

        ' A separate If rather than ElseIf, but Checked does not change in the first branch, so
        ' only one branch runs per click.
        If mnuMetricUnits.Checked = False Then
            oldSelectedRow = Grid1.Item(1, 0).Value
            _convertGridUnits = True
            Call SetMetricUnits(1)
            If Single.TryParse(Combo4.Text, fStroke) = False Then fStroke = 0
            Combo4.Text = CStr(ConvertUnit(fStroke, "MM", "IN"))
            _convertGridUnits = False
            UnitConvert1.Focus()

            'Reset the previously selected row...
            Grid1.Item(1, 0).Value = oldSelectedRow

            Recalculate()
        End If

    End Sub

    Private Sub OnGridColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles Grid1.ColumnWidthChanged
        SyncColumnWidth(sender, e)
    End Sub

    Private Sub OnGridColumnDividerChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles Grid2.ColumnWidthChanged
        SyncColumnWidth(sender, e)
    End Sub

    ''' <summary>
    ''' Column widths are mirrored between the two grids by column index, so both need the same
    ''' column count. Nothing is done before _isLoaded, so widths set during setup are not copied.
    ''' The echoed event gives the first grid's column the width it already has, which ends the
    ''' exchange.
    ''' </summary>
    Private Sub SyncColumnWidth(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs)
        If _isLoaded = False Then Exit Sub

        If sender Is Grid1 Then
            Grid2.Columns(e.Column.Index).Width = e.Column.Width
        Else
            Grid1.Columns(e.Column.Index).Width = e.Column.Width
        End If

    End Sub


End Class

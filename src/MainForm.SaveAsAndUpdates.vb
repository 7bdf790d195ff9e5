' This partial form moves focus on Enter between two combos, handles the updater's before-install
' event, reopens the license dialog as a read-only notice, and writes the Save As file. Before an
' update installs, the user confirms; a No cancels the update, and any other answer sets
' _closingForInstall and clears a registry value. SaveFileAs writes the form's inputs, grid values
' and the shared ExportUtils state to a binary file in one fixed order. It then sets
' _savedFilePath and the window title. A non-empty _pendingFileName fills in the dialog's file
' name once and is then cleared.
Imports UnitConversion
Imports NORLETEC_Message_Box
Imports System.IO
Imports System.ComponentModel
Imports wyDay.Controls
Imports Microsoft.Win32

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Suggested name for the next save dialog; SaveFileAs uses it once and then empties it, so
    ''' later saves start with a blank name.
    ''' </summary>
    Dim _pendingFileName As String
    ''' <summary>
    ''' Path of the most recent Save As, set as soon as the file is opened for writing.
    ''' </summary>
    Public _savedFilePath As String

    Private Sub OnCompressorTypesClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        My.Forms.CompressorTypesForm.ShowDialog(Me)
    End Sub

    Private Sub OnSpeedKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Combo2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key press keeps the combo from also handling the Enter key before
            ' focus moves on.
            e.SuppressKeyPress = True
            Combo4.Focus()
        End If
    End Sub

    Private Sub OnStrokeKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Combo4.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            chkAutoUpdate.Focus()
        End If
    End Sub

    Private Sub OnBeforeUpdate(ByVal sender As Object, ByVal e As wyDay.Controls.BeforeArgs) Handles AutomaticUpdater1.BeforeInstalling
        Dim Msg As New NORLETECMsgBox
        Dim Message As String
        Message = _resources.GetString("sUpdateWarning")
        ' Only an explicit No cancels; any other result lets the install continue.
        Dim userInput As MsgBoxResult = Msg.Display(Message, MsgBoxStyle.YesNo, _resources.GetString("sMsgBoxTitle"), _resources.GetString("sYes"), _resources.GetString("sNo"), "", Nothing, Nothing)
        If userInput = MsgBoxResult.No Then
            AutomaticUpdater1.Cancel()
        Else
            'Set sessions stay on register.  Have to put in quotes so it updates registry
            _closingForInstall = True
            ' The subkey is opened writable so LicenseAccept can be overwritten with an empty
            ' string; _closingForInstall is already set by this point.
            Registry.CurrentUser.OpenSubKey("Software\NORLETEC's MiniSizing App\", True).SetValue("LicenseAccept", "")
        End If
    End Sub

    'Show a license dialog after clicking the license button on the menu
    Private Sub OnLicenseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLicense.Click

        ' Reuses the acceptance dialog as a notice: reject and TextBox3 are hidden, accept becomes
        ' OK, and it opens without blocking the form.
        With My.Forms.LicenseDialog
            .cmdReject.Visible = False
            .TextBox3.Visible = False
            .cmdAccept.Text = _resources.GetString("sOk")
            .Show()
        End With

    End Sub

    Private Sub SaveFileAs(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveAs.Click
        Dim myStream As Stream
        Dim K, L As Integer
        Dim cylinderData(,) As Single
        Dim resultData(,) As Single
        ' Arrays are indexed (stage, row) with stage running from 1, so index 0 of the first
        ' dimension stays unused. For example, 3 stages and 10 rows give cylinderData(3, 9). CInt
        ' throws if the label is not numeric.
        ReDim cylinderData(CInt(lblNumStages.Text), Grid1.RowCount - 1)
        ReDim resultData(CInt(lblNumStages.Text), Grid2.RowCount - 1)

        SaveFD.Filter = "Mini Sizing file(*.arsf)|*.arsf"
        SaveFD.FilterIndex = 1

        ' In VB, Nothing compares equal to "", so an unset field takes the Else branch.
        If _pendingFileName <> "" Then
            SaveFD.FileName = _pendingFileName
            _pendingFileName = ""
        Else
            SaveFD.FileName = ""
        End If

        ' On cancel, nothing is written and _savedFilePath keeps its old value.
        If SaveFD.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        myStream = SaveFD.OpenFile()
        If myStream IsNot Nothing Then
            ' Code to write the stream goes here.

            Using myStreamWriter As New BinaryWriter(myStream)

                _savedFilePath = SaveFD.FileName
                ' The title shows the new path before any data is written.
                Me.Text = _baseTitle & "  " & ShortenPath(_savedFilePath, 50)

                'Write the file version
                If ExportUtils.MetricUnits Then
                    ' The leading Int32 tells the reader which units follow: 2 for metric, 1
                    ' otherwise.
                    myStreamWriter.Write(2)
                Else
                    myStreamWriter.Write(1)
                End If

                'Physical System
                myStreamWriter.Write(Combo1.SelectedIndex)

                'Compressor Info
                myStreamWriter.Write(UnitConvert1.ActualText)
                ' BinaryWriter writes each string with a length prefix, so the reader must call
                ' ReadString in this same order.
                myStreamWriter.Write(UnitConvert2.ActualText)
                myStreamWriter.Write(UnitConvert3.ActualText)
                myStreamWriter.Write(UnitConvert4.ActualText)
                myStreamWriter.Write(UnitConvert5.ActualText)
                myStreamWriter.Write(UnitConvert6.ActualText)

                'Valve and pocket Inputs
                myStreamWriter.Write(Combo3.SelectedIndex)

                'data Grid Column headers
                myStreamWriter.Write(Label22.Text)
                myStreamWriter.Write(Label23.Text)
                myStreamWriter.Write(Label24.Text)
                myStreamWriter.Write(Label25.Text)

                'Enthalpy Combo Boxes
                myStreamWriter.Write(Combo2.Text)
                myStreamWriter.Write(Combo4.Text)

                'Labels
                myStreamWriter.Write(lblNumStages.Text)
                myStreamWriter.Write(lblLoadRequired.Text)
                myStreamWriter.Write(lblPredictedBJP.Text)

                'Transfer Datagrid Values to Arrays
                For K = 1 To CInt(lblNumStages.Text)
                    For L = 0 To Grid1.RowCount - 1

                        ' A cell whose Value is Nothing becomes 0; text that cannot be read as a
                        ' number throws and stops the save midway.
                        cylinderData(K, L) = CSng(Grid1(K, L).Value)

                    Next
                Next
                'Transfer Datagrid2 Values to Arrays
                For K = 1 To CInt(lblNumStages.Text)
                    For L = 0 To Grid2.RowCount - 1

                        resultData(K, L) = CSng(Grid2(K, L).Value)

                    Next
                Next

                'Datagrid 1
                For K = 1 To CInt(lblNumStages.Text)
                    ' For each stage, the file holds every Grid1 row and then only row 0 of Grid2.
                    ' With 2 stages and 10 rows, that is 2 × (10 + 1) = 22 singles. The rest of
                    ' resultData is never written.
                    For L = 0 To Grid1.RowCount - 1

                        'Write grid Datagrid1
                        myStreamWriter.Write(cylinderData(K, L))

                    Next

                    'Write Datagrid2
                    myStreamWriter.Write(resultData(K, 0))

                Next

                'Write Gas Info
                myStreamWriter.Write(ExportUtils.SuctionDropPsi)
                myStreamWriter.Write(ExportUtils.SuctionDropFraction)
                myStreamWriter.Write(ExportUtils.InterstageDropPsi)
                myStreamWriter.Write(ExportUtils.InterstageDropFraction)
                myStreamWriter.Write(ExportUtils.DischargeDropPsi)
                myStreamWriter.Write(ExportUtils.DischargeDropFraction)

                ' The counts are fixed at 32 spring rates (indices 0 to 31) and 21 mole fractions
                ' (indices 1 to 21). The reader must use the same counts and order.
                For K = 0 To 31
                    myStreamWriter.Write(ExportUtils.SpringRates(K))
                Next

                For K = 1 To 21
                    myStreamWriter.Write(ExportUtils.MoleFractions(K))
                Next
                myStreamWriter.Write(UnitConvert7.ActualText)

                With ExportUtils.CurrentSet
                    myStreamWriter.Write(.SuctionPressure.Minimum)
                    myStreamWriter.Write(.SuctionPressure.Maximum)
                    myStreamWriter.Write(.DischargePressure.Minimum)
                    myStreamWriter.Write(.DischargePressure.Maximum)
                    myStreamWriter.Write(.Speed.Minimum)
                    myStreamWriter.Write(.Speed.Maximum)
                    myStreamWriter.Write(.LoadRating.Minimum)
                    myStreamWriter.Write(.LoadRating.Maximum)

                    ' Always six stage records, whatever lblNumStages says, so the reader can use
                    ' a fixed count.
                    For K = 1 To 6
                        myStreamWriter.Write(.StageTemperatures(K).Minimum)
                        myStreamWriter.Write(.StageTemperatures(K).Maximum)
                        myStreamWriter.Write(.RodLoadCompression(K))
                        myStreamWriter.Write(.RodLoadTension(K))
                    Next

                    myStreamWriter.Write(.Horsepower)
                End With

                ' The two flags end the file, one byte each.
                myStreamWriter.Write(chkAutoUpdate.Checked)
                myStreamWriter.Write(chkDACylinders.Checked)

            End Using
            ' Disposing the writer has already closed the stream, so this second close has no
            ' further effect.
            myStream.Close()

        End If
    End Sub

End Class

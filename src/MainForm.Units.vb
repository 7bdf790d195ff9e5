' Switches the form between imperial and metric display and recomputes the gas properties that the
' later stages use. SetMetricUnits changes labels, unit-convert controls, grid captions, the
' Combo4 list, tooltips and the menu check, and then calls UpdateResults. UpdateResults takes the
' gas definition chosen in Combo1, which can be fixed constants, values typed into a dialog, or a
' mixture calculation, and writes it to the shared ExportUtils values. It then shows those values
' and calls RecalculateStages. The _isInitializing flag blocks UpdateResults completely, and
' _convertGridUnits lets the dialogs be read without being shown.
Imports System.Resources
Imports UnitConversion

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Variables "

    ''' <summary>
    ''' When True, UpdateResults reads the gas dialogs' text boxes without showing the dialogs, so
    ''' the last entered values are used again.
    ''' </summary>
    Private _convertGridUnits As Boolean

#End Region

#Region " Form Controls "


    ''' <summary>
    ''' Switches every shown unit, grid caption and the Combo4 stroke list between imperial and
    ''' metric, then recalculates. iFlag 0 asks the user first.
    ''' </summary>
    Private Sub SetMetricUnits(Optional ByVal iFlag As Long = 0)

        'Handle unit conversion based on iFlag selection

        ' iFlag = 0: ask,  1: Imperial, 2: Metric

        '---------------------------------------------

        Dim StringResult As String

        ' Holds either the dialog answer or iFlag as passed in. Only vbCancel (2) selects metric,
        ' so iFlag 2 gives metric, while 1 or any other nonzero value gives imperial.
        Dim response As Integer

        Dim mMsgBox As New NORLETEC_Message_Box.NORLETECMsgBox


        If iFlag = 0 Then

            If ExportUtils.MetricUnits Then response = MsgBoxStyle.DefaultButton2 Else response = 0

            ' The Yes/No captions and the question come from the form's resources, and only vbNo
            ' is checked afterwards.
            response = mMsgBox.Display(_resources.GetString("sEnglishVSMetric"), MsgBoxStyle.YesNo, _resources.GetString("sMsgBoxTitle"), _resources.GetString("sYes"), _resources.GetString("sNo"), "", Nothing, Nothing)

            ' Translates the answer into the iFlag scheme: No becomes vbCancel (metric) and
            ' anything else becomes vbOK (imperial).
            If response = vbNo Then response = vbCancel Else response = vbOK


        Else


            response = iFlag


        End If


        ' Every Replace below swaps a literal substring. When a text already holds the target unit
        ' it stays unchanged, so switching to the current system a second time leaves the captions
        ' as they are.
        If response = vbCancel Then

            'Imperial to Metric

            ExportUtils.MetricUnits = True

            ' UpdateResults returns at once while _isInitializing is True, so recalculation is
            ' held off during these DisplayUnit assignments.
            _isInitializing = True

            Label13.Text = Label13.Text.Replace("°F", "°C")
            Label14.Text = Label14.Text.Replace("psia", "bar")
            Label10.Text = Label10.Text.Replace("HP", "KW")
            Label11.Text = Label11.Text.Replace("in", "mm")


            ' Gauge ("barg") and absolute ("bar") units are kept apart here, in the same way as
            ' psiG and psiA in the imperial branch.
            UnitConvert1.DisplayUnit = "barg"
            UnitConvert2.DisplayUnit = "barg"
            UnitConvert3.DisplayUnit = "° C"
            UnitConvert4.DisplayUnit = "° C"
            UnitConvert5.DisplayUnit = "bar"
            UnitConvert6.DisplayUnit = "MMscmd"
            UnitConvert7.DisplayUnit = "m"

            _isInitializing = False

            lblHighFPM.Text = lblHighFPM.Text.Replace("(fpm)", "(m/min)")
            Label12.Text = Label12.Text.Replace("MMscfd", "MMscmd")

            ' Captions sit in column 0 of fixed rows. Each row must exist and have a non-Nothing
            ' Value, or ToString throws.
            StringResult = Grid1.Rows(2).Cells(0).Value.ToString 'Pipe 1 dia

            StringResult = StringResult.Replace("(in)", "(mm)")

            Grid1.Rows(2).Cells(0).Value = StringResult

            StringResult = Grid1.Rows(4).Cells(0).Value.ToString 'Pipe2 dia

            StringResult = StringResult.Replace("(in)", "(mm)")

            Grid1.Rows(4).Cells(0).Value = StringResult

            StringResult = Grid1.Rows(6).Cells(0).Value.ToString 'Pipe2 pressure

            StringResult = StringResult.Replace("(psig)", "(barg)")

            Grid1.Rows(6).Cells(0).Value = StringResult

            StringResult = Grid1.Rows(7).Cells(0).Value.ToString 'Pipe2 length

            StringResult = StringResult.Replace("(in)", "(mm)")

            Grid1.Rows(7).Cells(0).Value = StringResult

            'Grid 2

            StringResult = Grid2.Rows(0).Cells(0).Value.ToString ' Orifice Dia

            StringResult = StringResult.Replace("(in)", "(mm)")

            Grid2.Rows(0).Cells(0).Value = StringResult

            StringResult = Grid2.Rows(1).Cells(0).Value.ToString ' Actual Delta P

            StringResult = StringResult.Replace("(psig)", "(barg)")

            Grid2.Rows(1).Cells(0).Value = StringResult

            StringResult = Grid2.Rows(2).Cells(0).Value.ToString ' Press tap P2

            StringResult = StringResult.Replace("(psig)", "(barg)")

            Grid2.Rows(2).Cells(0).Value = StringResult

            StringResult = Grid2.Rows(3).Cells(0).Value.ToString ' Temp Tap

            ' The grid text uses "° F" with a space while Label13 uses "°F" without one, and each
            ' Replace must match its own spelling exactly.
            StringResult = StringResult.Replace("(° F)", "(° C)")

            Grid2.Rows(3).Cells(0).Value = StringResult

            Label34.Text = Label34.Text.Replace("BHP", "KW")

            ' Every metric entry is the inch size × 25.4 with the inch size in brackets. For
            ' example, 4.25 × 25.4 = 107.95 gives "107.95  (4.25 in)". Clearing the list also
            ' drops the current selection.
            With Combo4

                .Items.Clear()

                .Items.Add((76.2 & "  (" & 3 & " in)"))

                .Items.Add((88.9 & "  (" & 3.5 & " in)"))

                .Items.Add((101.6 & "  (" & 4 & " in)"))

                .Items.Add((107.95 & "  (" & 4.25 & " in)"))

                .Items.Add((114.3 & "  (" & 4.5 & " in)"))

                .Items.Add((127 & "  (" & 5 & " in)"))

                .Items.Add((139.7 & "  (" & 5.5 & " in)"))

                .Items.Add((146.05 & "  (" & 5.75 & " in)"))

                .Items.Add((152.4 & "  (" & 6 & " in)"))

                .Items.Add((165.1 & "  (" & 6.5 & " in)"))

                .Items.Add((171.45 & "  (" & 6.75 & " in)"))

                .Items.Add((177.8 & "  (" & 7 & " in)"))

                .Items.Add((184.15 & "  (" & 7.25 & " in)"))

                .Items.Add((203.2 & "  (" & 8 & " in)"))

                .Items.Add((215.9 & "  (" & 8.5 & " in)"))

                .Items.Add((222.25 & "  (" & 8.75 & " in)"))

                .Items.Add((228.6 & "  (" & 9 & " in)"))

                .Items.Add((241.3 & "  (" & 9.5 & " in)"))

                .Items.Add((254 & "  (" & 10 & " in)"))

                .Items.Add((266.7 & "  (" & 10.5 & " in)"))

                .Items.Add((279.4 & "  (" & 11 & " in)"))

                .Items.Add((304.8 & "  (" & 12 & " in)"))

                .Items.Add((330.2 & "  (" & 13 & " in)"))

                .Items.Add((355.6 & "  (" & 14 & " in)"))

                .Items.Add((406.4 & "  (" & 16 & " in)"))

                .Items.Add((431.8 & "  (" & 17 & " in)"))

                .Items.Add((508 & "  (" & 20 & " in)"))

            End With

            ' The tooltips are the only place where Label30 and Combo4 show their unit.
            ToolTip1.SetToolTip(Label30, "(mm)")

            ToolTip1.SetToolTip(Combo4, "(mm)")

            mnuMetricUnits.Checked = True

            ' When KeepSuppressed is set, suppression is turned on again, so the UpdateResults
            ' call at the end skips recalculation.
            If KeepSuppressed Then _isInitializing = True


        Else

            'Metric to Imperial

            ExportUtils.MetricUnits = False

            ' Mirror of the metric branch, with each Replace reversed.
            Label13.Text = Label13.Text.Replace("°C", "°F")
            Label14.Text = Label14.Text.Replace("bar", "psia")
            Label10.Text = Label10.Text.Replace("KW", "HP")
            Label11.Text = Label11.Text.Replace("mm", "in")

            _isInitializing = True

            UnitConvert1.DisplayUnit = "psiG"
            UnitConvert2.DisplayUnit = "psiG"
            UnitConvert3.DisplayUnit = "° F"
            UnitConvert4.DisplayUnit = "° F"
            UnitConvert5.DisplayUnit = "psiA"
            UnitConvert6.DisplayUnit = "MMscfd"
            UnitConvert7.DisplayUnit = "ft"

            _isInitializing = False

            lblHighFPM.Text = lblHighFPM.Text.Replace("(m/min)", "(fpm)")
            Label12.Text = Label12.Text.Replace("MMscmd", "MMscfd")

            StringResult = Grid1.Rows(2).Cells(0).Value.ToString

            StringResult = StringResult.Replace("(mm)", "(in)")

            Grid1.Rows(2).Cells(0).Value = StringResult

            StringResult = Grid1.Rows(4).Cells(0).Value.ToString

            StringResult = StringResult.Replace("(mm)", "(in)")

            Grid1.Rows(4).Cells(0).Value = StringResult

            StringResult = Grid1.Rows(6).Cells(0).Value.ToString

            StringResult = StringResult.Replace("(barg)", "(psig)")

            Grid1.Rows(6).Cells(0).Value = StringResult

            StringResult = Grid1.Rows(7).Cells(0).Value.ToString

            StringResult = StringResult.Replace("(mm)", "(in)")

            Grid1.Rows(7).Cells(0).Value = StringResult

            'Grid 2

            StringResult = Grid2.Rows(0).Cells(0).Value.ToString

            StringResult = StringResult.Replace("(mm)", "(in)")

            Grid2.Rows(0).Cells(0).Value = StringResult

            StringResult = Grid2.Rows(1).Cells(0).Value.ToString

            StringResult = StringResult.Replace("(barg)", "(psig)")

            Grid2.Rows(1).Cells(0).Value = StringResult

            StringResult = Grid2.Rows(2).Cells(0).Value.ToString

            StringResult = StringResult.Replace("(barg)", "(psig)")

            Grid2.Rows(2).Cells(0).Value = StringResult

            StringResult = Grid2.Rows(3).Cells(0).Value.ToString

            StringResult = StringResult.Replace("(° C)", "(° F)")

            Grid2.Rows(3).Cells(0).Value = StringResult

            ''Sizing tab

            Label34.Text = Label34.Text.Replace("KW", "BHP")

            ' The imperial list holds plain Double values, not strings, so the items display as
            ' numbers such as 4.25.
            With Combo4

                .Items.Clear()

                .Items.Add(3.0) '3in 

                .Items.Add(3.5)

                .Items.Add(4.0)

                .Items.Add(4.25)

                .Items.Add(4.5)

                .Items.Add(5.0)

                .Items.Add(5.5)

                .Items.Add(5.75)

                .Items.Add(6.0)

                .Items.Add(6.5)

                .Items.Add(6.75)

                .Items.Add(7.0)

                .Items.Add(7.25)

                .Items.Add(8.0)

                .Items.Add(8.5)

                .Items.Add(8.75)

                .Items.Add(9.0)

                .Items.Add(9.5)

                .Items.Add(10.0)

                .Items.Add(10.5)

                .Items.Add(11.0)

                .Items.Add(12.0)

                .Items.Add(13.0)

                .Items.Add(14.0)

                .Items.Add(16.0)

                .Items.Add(17.0)

                .Items.Add(20.0)

            End With

            ToolTip1.SetToolTip(Label30, "(in)")

            ToolTip1.SetToolTip(Combo4, "(in)")

            mnuMetricUnits.Checked = False

            ' Same as in the metric branch: with KeepSuppressed set, the final UpdateResults does
            ' nothing.
            If KeepSuppressed Then _isInitializing = True

        End If

        ' Recomputes with the new unit setting. It runs only when _isInitializing is False at this
        ' point.
        UpdateResults()

    End Sub


#End Region

#Region " Calculations "


#End Region

    Private Sub OpenCompanyWebsite(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        ' Process.Start hands the address to the shell, which opens it with the default handler.
        ' Mono's shell execute no longer reaches the desktop's opener, so there it is named.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", "http://www.vendor.example/")
        Else
            Process.Start("http://www.vendor.example/")
        End If

    End Sub

    ''' <summary>
    ''' A new gas selection recomputes at once. For index 1 or 2 this can open an input dialog.
    ''' </summary>
    Private Sub OnGasDefinitionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1.SelectedIndexChanged

        UpdateResults()

    End Sub

    ''' <summary>
    ''' Loads gas properties for the Combo1 selection into ExportUtils, shows them in Label22–25 and
    ''' then recalculates the stages. The whole method is skipped while _isInitializing is True.
    ''' </summary>
    Private Sub UpdateResults()

        Dim gasPropertiesForm As FlowInputDialog

        Dim compositionForm As PressureInputDialog


        Dim mOptionSelection As Integer

        If _isInitializing = False Then

            mOptionSelection = Combo1.SelectedIndex

            ' A SelectedIndex matching no case, such as -1, leaves every ExportUtils value and
            ' ZMethod as they were, but the labels are still refreshed.
            Select Case mOptionSelection

                Case 0

                    ' Fixed gas constants. Critical temperature is in °R and critical pressure in
                    ' psia, and the display converts them for metric.
                    ExportUtils.SpecificHeatRatio = 1.302F

                    ExportUtils.SpecificGravity = 0.583F

                    ExportUtils.CriticalTemperature = 348.9F '°R

                    ExportUtils.CriticalPressure = 668.6F 'Psia

                    ExportUtils.ZMethod = 1

                Case 1

                    ' My.Forms returns the form's default instance, so its text boxes keep what
                    ' was typed in earlier calls.
                    gasPropertiesForm = My.Forms.FlowInputDialog

                    ' The dialog result is not checked, so the text boxes are read whether the
                    ' dialog was confirmed or cancelled.
                    If _convertGridUnits = False Then gasPropertiesForm.ShowDialog(Me)

                    ' Text that is empty or not numeric stores 0 rather than keeping the earlier
                    ' value.
                    If Single.TryParse(gasPropertiesForm.TextBox0.Text, ExportUtils.SpecificHeatRatio) = False Then

                        ExportUtils.SpecificHeatRatio = 0

                    End If

                    If Single.TryParse(gasPropertiesForm.TextBox1.Text, ExportUtils.SpecificGravity) = False Then

                        ExportUtils.SpecificGravity = 0

                    End If

                    ' TextBox3 supplies the critical temperature and TextBox2 the critical
                    ' pressure, so the box numbers do not follow field order.
                    If Single.TryParse(gasPropertiesForm.TextBox3.Text, ExportUtils.CriticalTemperature) = False Then '°R

                        ExportUtils.CriticalTemperature = 0

                    End If

                    If Single.TryParse(gasPropertiesForm.TextBox2.Text, ExportUtils.CriticalPressure) = False Then 'Psia

                        ExportUtils.CriticalPressure = 0

                    End If

                    ' This clears only the local reference, and the default instance stays alive
                    ' for the next call.
                    gasPropertiesForm = Nothing

                    ExportUtils.ZMethod = 1

                Case 2

                    ' Only two values are read here. CriticalTemperature and CriticalPressure keep their earlier values,
                    ' and ZMethod 2 makes them show as N/A.
                    compositionForm = My.Forms.PressureInputDialog

                    If _convertGridUnits = False Then compositionForm.ShowDialog(Me)

                    If Single.TryParse(compositionForm.TextBox00.Text, ExportUtils.SpecificHeatRatio) = False Then

                        ExportUtils.SpecificHeatRatio = 0

                    End If

                    If Single.TryParse(compositionForm.TextBox01.Text, ExportUtils.SpecificGravity) = False Then

                        ExportUtils.SpecificGravity = 0

                    End If

                    compositionForm = Nothing

                    ' Runs after SpecificHeatRatio and SpecificGravity have been stored, so the
                    ' mixture calculation can use the new values.
                    GasCalculator.RunMixtureCalculation()

                    ExportUtils.ZMethod = 2

            End Select

            ' Three decimals: for example, 1.302 shows as "1.302" and 0.583 as "0.583".
            Label22.Text = Format(ExportUtils.SpecificHeatRatio, "0.000")

            Label23.Text = Format(ExportUtils.SpecificGravity, "0.000")

            ' Critical values are shown only for ZMethod 1, because under ZMethod 2 they are not
            ' read in this method.
            If ExportUtils.ZMethod = 1 Then

                If ExportUtils.MetricUnits = True Then

                    ' CriticalTemperature is converted from R to K and CriticalPressure from PSIA to BAR, e.g. 348.9 R ×
                    ' 5/9 ≈ 193.8 K and 668.6 psia ≈ 46.1 bar.
                    Label24.Text = Format(ConvertUnit(ExportUtils.CriticalTemperature, "R", "K"), "###0.0")

                    Label25.Text = Format(ConvertUnit(ExportUtils.CriticalPressure, "PSIA", "BAR"), "###0.0")

                Else

                    ' The stored values are already imperial (°R and psia), so they are only
                    ' formatted here. For example, 668.6 shows as "668.6".
                    Label24.Text = Format(ExportUtils.CriticalTemperature, "###0.0")

                    Label25.Text = Format(ExportUtils.CriticalPressure, "###0.0")

                End If

            Else

                Label24.Text = "N/A"

                Label25.Text = "N/A"

            End If

            ' Runs last so that the stage calculation sees the ExportUtils values just set above.
            RecalculateStages()

        End If


    End Sub


End Class

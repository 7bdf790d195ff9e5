Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Global Variables "

    '********************************************************************************
    '* Global Variables
    '********************************************************************************

    Dim _temperatureKelvin, _pressureMpa, _solverOutput As Double

#End Region

#Region " Do the Calculations "

    '********************************************************************************
    '* Name: RecalculateStages
    '********************************************************************************

    Private Sub RecalculateStages()

        ' Control events fire while the form loads, and the calculation must not run until loading
        ' ends.
        If _isInitializing = True Then Exit Sub


        ' These are reset first, so every early exit below leaves zeros on screen.
        lblNumStages.Text = "0"
        lblLoadRequired.Text = "0"


        If Trim(UnitConvert1.ActualText) = "" Or Trim(UnitConvert2.ActualText) = "" Then Exit Sub


        '********************************************************************************
        '* Validate inputs and do other local inits.
        '********************************************************************************

        If Single.TryParse(UnitConvert5.ActualText, Speed) = False Then Speed = 0.0F

        Dim basePower, powerConstant, tempRatio, exhaustLoss, flowConstant As Single
        Dim i As Integer
        Dim factorSuction, factorDischarge, value As Single
        Dim dischargePressure As Single

        If ExportEnabled = True Then
            If Single.TryParse(UnitConvert1.ActualText, value) = False Then value = 0.0F
            ' In metric mode the Speed entry is added to each pressure before the bar-to-psia
            ' conversion. Speed itself is converted below, so later checks always see psia.
            Bore1 = ConvertUnit(value + Speed, "BAR", "PSIA")
            If Single.TryParse(UnitConvert2.ActualText, value) = False Then value = 0.0F
            Bore2 = ConvertUnit(value + Speed, "BAR", "PSIA")
            Bore1 = Bore1 * (1 - ExitTemperature) - ExitPressure
            Bore2 = Bore2 * (1 + InletDiameter) + InletArea
            Speed = ConvertUnit(Speed, "BAR", "PSIA")
        Else
            If Single.TryParse(UnitConvert1.ActualText, value) = False Then
                Bore1 = 0.0F + Speed
            Else
                Bore1 = value + Speed
            End If
            If Single.TryParse(UnitConvert2.ActualText, value) = False Then
                Bore2 = 0.0F + Speed
            Else
                Bore2 = value + Speed
            End If
            Bore1 = Bore1 * (1 - ExitTemperature) - ExitPressure
            Bore2 = Bore2 * (1 + InletDiameter) + InletArea
        End If

        If Single.TryParse(Combo3.Text, Ratio) = False Then Ratio = 0.0F

        ' Speed must fall between 10 and 16 psia in both unit modes. Discharge must not be below
        ' suction.
        If Bore2 < Bore1 Or Speed < 10 Or Speed > 16 _
                                     Or Bore1 <= 0 Or TempHigh <= 0 Then Exit Sub


        '********************************************************************************
        '* Determine the number of stages for first pass.
        '********************************************************************************

        PressureLow = Bore2 / Bore1

        ' Int(x + 0.999999) rounds any fractional stage count up, e.g. overall ratio 20 with Ratio
        ' 4 gives 2.16, so 3 stages.
        StageTotal = Int(Math.Log(PressureLow) / Math.Log(Ratio) + 0.999999)

        ' Grid1 and Grid2 hold only six stage columns, so any count outside 1 to 6 stops here.
        If StageTotal < 1 Or StageTotal > 6 Then Exit Sub

        lblNumStages.Text = Format(StageTotal, "#0")


        '********************************************************************************
        '* Get the inlet and cooling temperatures. Must be in absolute temperature units.
        '********************************************************************************

        If ExportEnabled = True Then
            If Single.TryParse(UnitConvert3.ActualText, value) = False Then value = 0.0F
            ' Both temperatures are held in Rankine. An unparsable metric entry counts as 0 °C,
            ' but an imperial one counts as 0 °F.
            RodDiameter = ConvertUnit(value, "° C", "F") + 459.67
            If Single.TryParse(UnitConvert4.ActualText, value) = False Then value = 0.0F
            StrokeLength = ConvertUnit(value, "° C", "F") + 459.67
        Else
            If Single.TryParse(UnitConvert3.ActualText, value) = False Then
                RodDiameter = 459.67
            Else
                RodDiameter = value + 459.67
            End If
            If Single.TryParse(UnitConvert4.ActualText, value) = False Then
                StrokeLength = 459.67
            Else
                StrokeLength = value + 459.67
            End If
        End If


        '********************************************************************************
        '* Now convert the slpm to mmscfd for the calculation.
        '********************************************************************************

        If Single.TryParse(UnitConvert6.ActualText, value) = False Then value = 0.0F
        Travel = ConvertUnit(value, UnitConvert6.DisplayUnit, "MMscfd")
        ' Zero or negative flow stops here, before the flow is used in the power sum.
        If Travel <= 0 Then Exit Sub


        '********************************************************************************
        '* Verify inputs are within a reasonable boundary.
        '********************************************************************************

        If ActingMode = 1 Then

            lblPredictedBJP.Text = "0"
            lblEstimatedFlow.Text = "0"

            If TempHigh < 1.05 Or TempHigh > 1.4 Or Efficiency < 0.3 Or Efficiency > 1 Or Weight < 250 Or Weight > 850 Or ExportUtils.Load < 400 Or ExportUtils.Load > 1100 Then Exit Sub

        End If

        '********************************************************************************
        '* Adjust for temperature rise in subsequent stages.
        '********************************************************************************

        Travel = Travel * (1.03 ^ (StageTotal - 1))


        '********************************************************************************
        '* Calculate the minimum suggested compressor size.
        '********************************************************************************

        PressureLow = PressureLow ^ (1 / StageTotal)

        basePower = 21 * PressureLow * Travel * 1.154
        flowConstant = 0.0508369F
        powerConstant = 0.0045933016F
        ' This is the per-stage ratio raised to (TempHigh - 1) / TempHigh, so it scales the
        ' absolute suction temperature up to the stage discharge temperature.
        tempRatio = PressureLow ^ (1 - 1 / TempHigh)

        If ActingMode = 1 Then
            factorSuction = GasCalculator.SolveIterativeFactor(Weight, ExportUtils.Load, Bore1, RodDiameter)
            factorDischarge = GasCalculator.SolveIterativeFactor(Weight, ExportUtils.Load, Bore1 * PressureLow, RodDiameter * tempRatio)
        Else
            ' Rankine times 5/9 gives Kelvin, and psia times 0.006894757 gives MPa.
            _temperatureKelvin = RodDiameter * 0.5555555555555556
            ' The coefficients are refreshed for each new temperature before the solve and factor
            ' calls.
            GasCalculator.ComputeDerivedCoefficients(_temperatureKelvin)
            _pressureMpa = Bore1 * 0.006894757
            _solverOutput = GasCalculator.SolveByBrent(_pressureMpa, _temperatureKelvin, 0)
            factorSuction = GasCalculator.ComputeCompressibilityFactor(_solverOutput, _temperatureKelvin)
            ' The discharge state uses suction pressure times the per-stage ratio and the
            ' temperature raised by tempRatio.
            _temperatureKelvin = RodDiameter * tempRatio * 0.5555555555555556
            GasCalculator.ComputeDerivedCoefficients(_temperatureKelvin)
            _pressureMpa = Bore1 * PressureLow * 0.006894757
            _solverOutput = GasCalculator.SolveByBrent(_pressureMpa, _temperatureKelvin, 0)
            factorDischarge = GasCalculator.ComputeCompressibilityFactor(_solverOutput, _temperatureKelvin)
        End If

        'ADDED. Exhaust Losses

        exhaustLoss = -0.058315 * (Efficiency ^ 3.0) + 0.220085 * (Efficiency ^ 2.0) - 0.28086 * (Efficiency) + 0.193067

        ' This reuses exhaustLoss, which held the polynomial fraction until now. The "* 2" in the
        ' divisor averages the suction and discharge factors.
        exhaustLoss = Travel / flowConstant * powerConstant * TempHigh * (tempRatio - 1) * (factorSuction + factorDischarge) * RodDiameter / ((TempHigh - 1) * 2) * (1 + exhaustLoss)

        ' By operator precedence this is ((basePower + exhaustLoss) / 2) times StageTotal, then a
        ' 2% margin.
        Pitch = ((basePower + exhaustLoss) / 2 * StageTotal) * 1.02

        If ExportEnabled = True Then
            ' Pitch is in BHP, so metric mode shows kW.
            lblLoadRequired.Text = Format(ConvertUnit(Pitch, "BHP", "KW"), "####0.0")
        Else
            lblLoadRequired.Text = Format(Pitch, "####0.0")
        End If

        '********************************************************************************
        '* Update Grid1's available cylinder sizes.
        '********************************************************************************

        With Grid1

            For i = 1 To 6

                If i <= StageTotal Then

                    Grid1.Columns(i).HeaderCell.Value = Format(i, "")

                    If Single.TryParse(Grid1(i, 0).Value, value) = False Then value = 0.0F

                    ' Defaults fill a stage only when its first row is blank or zero, so entries
                    ' the user already made are kept.
                    If value = 0.0F Then

                        ' New stage columns take their visibility from column 1.
                        .Columns(i).Visible = .Columns(1).Visible
                        Grid2.Columns(i).Visible = .Columns(1).Visible
                        Grid1(i, 0).Value = "1"
                        Grid1(i, 1).Value = "15"
                        Grid1(i, 3).Value = "1"
                        Grid1(i, 5).Value = "100"
                        Grid1(i, 7).Value = Nothing


                        If ExportEnabled = True Then
                            ' The metric defaults are the imperial 2 in and 6 in, converted.
                            Grid1(i, 2).Value = ConvertUnit(2.0F, "IN", "MM")
                            Grid1(i, 4).Value = ConvertUnit(6.0F, "IN", "MM")
                        Else

                            Grid1(i, 2).Value = "2"
                            Grid1(i, 4).Value = "6"

                        End If

                    End If


                    If _convertGridUnits = True Then

                        If ExportEnabled = True Then

                            Grid1(i, 2).Value = ConvertUnit(Grid1(i, 2).Value, "IN", "MM")
                            Grid1(i, 4).Value = ConvertUnit(Grid1(i, 4).Value, "IN", "MM")

                        Else

                            Grid1(i, 2).Value = ConvertUnit(Grid1(i, 2).Value, "MM", "IN")
                            Grid1(i, 4).Value = ConvertUnit(Grid1(i, 4).Value, "MM", "IN")

                        End If

                    End If

                    '********************************************************************************
                    '* Determine the suction pressures and discharge pressures.
                    '********************************************************************************

                    dischargePressure = Bore1 * ((PressureLow) ^ i) * 1.25

                    If ExportEnabled = True Then
                        ' Speed is in psia by now, so the raw metric entry is read again to
                        ' subtract it in bar.
                        If Single.TryParse(UnitConvert5.ActualText, value) = False Then value = 0.0F
                        Grid1(i, 6).Value = Format(ConvertUnit(dischargePressure, "PSIA", "BAR") - value, "####0.0")
                    Else
                        ' Speed was added to the suction figure above and is taken back off here,
                        ' so the grid shows values on the same basis as the entries.
                        Grid1(i, 6).Value = Format(dischargePressure - Speed, "####0")
                    End If

                Else
                    ' Columns past the stage count are hidden and cleared, so no stale stage data
                    ' is carried.
                    .Columns(i).Visible = False
                    Grid2.Columns(i).Visible = False

                    Grid1(i, 0).Value = Nothing
                    Grid1(i, 1).Value = Nothing
                    Grid1(i, 2).Value = Nothing
                    Grid1(i, 3).Value = Nothing
                    Grid1(i, 4).Value = Nothing
                    Grid1(i, 5).Value = Nothing
                    Grid1(i, 6).Value = Nothing
                    Grid1(i, 7).Value = Nothing
                End If
            Next
        End With

        '********************************************************************************
        '* Update Grid2's available cylinder sizes.
        '********************************************************************************

        With Grid2
            For i = 1 To 6
                Grid2(i, 0).Value = Nothing
                Grid2(i, 1).Value = Nothing
                Grid2(i, 2).Value = Nothing
                Grid2(i, 3).Value = Nothing
            Next
        End With


        ' This is reached only when every check above passes.
        Call Recalculate()

    End Sub

#End Region


End Class

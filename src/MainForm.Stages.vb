' Turns the form's pressure, temperature, flow and stage-ratio entries into absolute suction and
' discharge pressures, chooses a stage count, estimates the required power, and refreshes the
' per-stage columns of Grid1 and Grid2 before handing off to Recalculate. Results are kept in
' form-level values such as SuctionPsia, DischargePsia, PressureRatio, StageTotal, FlowMMscfd and
' RequiredPower. The stage count is chosen so that no stage exceeds the maximum ratio.
' Compressibility factors come from one of two GasCalculator paths selected by ZMethod. The three
' Double fields hold the kelvin temperature, MPa pressure and solver result passed between the
' calls of the second path.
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

        ' Nothing runs while _isInitializing is set, so labels and grids keep whatever they
        ' already show.
        If _isInitializing = True Then Exit Sub


        ' The labels are zeroed before any validation, so every early Exit Sub below leaves them
        ' showing 0 rather than a stale result.
        lblNumStages.Text = "0"
        lblLoadRequired.Text = "0"


        ' A blank suction or discharge entry stops here, before the grids or Recalculate are
        ' touched.
        If Trim(UnitConvert1.ActualText) = "" Or Trim(UnitConvert2.ActualText) = "" Then Exit Sub


        '********************************************************************************
        '* Validate inputs and do other local inits.
        '********************************************************************************

        If Single.TryParse(UnitConvert5.ActualText, AtmosphericPressure) = False Then AtmosphericPressure = 0.0F

        Dim basePower, powerConstant, tempRatio, exhaustLoss, flowConstant As Single
        Dim i As Integer
        Dim factorSuction, factorDischarge, value As Single
        Dim dischargePressure As Single

        If MetricUnits = True Then
            If Single.TryParse(UnitConvert1.ActualText, value) = False Then value = 0.0F
            ' In metric mode the AtmosphericPressure entry is added to each pressure before the bar-to-psia
            ' conversion. AtmosphericPressure itself is converted below, so later checks always see psia.
            SuctionPsia = ConvertUnit(value + AtmosphericPressure, "BAR", "PSIA")
            If Single.TryParse(UnitConvert2.ActualText, value) = False Then value = 0.0F
            DischargePsia = ConvertUnit(value + AtmosphericPressure, "BAR", "PSIA")
            ' The suction figure is lowered and the discharge figure raised by the fractional and
            ' fixed drops, widening the range the compressor must cover, e.g. 100 psia suction
            ' with a 0.02 fraction and a 1 psi drop becomes 97 psia.
            SuctionPsia = SuctionPsia * (1 - SuctionDropFraction) - SuctionDropPsi
            DischargePsia = DischargePsia * (1 + DischargeDropFraction) + DischargeDropPsi
            AtmosphericPressure = ConvertUnit(AtmosphericPressure, "BAR", "PSIA")
        Else
            ' An unparseable entry counts as zero gauge, so the absolute pressure equals the
            ' atmospheric figure.
            If Single.TryParse(UnitConvert1.ActualText, value) = False Then
                SuctionPsia = 0.0F + AtmosphericPressure
            Else
                SuctionPsia = value + AtmosphericPressure
            End If
            If Single.TryParse(UnitConvert2.ActualText, value) = False Then
                DischargePsia = 0.0F + AtmosphericPressure
            Else
                DischargePsia = value + AtmosphericPressure
            End If
            SuctionPsia = SuctionPsia * (1 - SuctionDropFraction) - SuctionDropPsi
            DischargePsia = DischargePsia * (1 + DischargeDropFraction) + DischargeDropPsi
        End If

        ' An unparseable ratio gives 0, so Log(MaxStageRatio) is minus infinity, the quotient
        ' below becomes zero and StageTotal becomes 0, which the range check then rejects.
        If Single.TryParse(Combo3.Text, MaxStageRatio) = False Then MaxStageRatio = 0.0F

        ' AtmosphericPressure must fall between 10 and 16 psia in both unit modes. Discharge must not be below
        ' suction.
        If DischargePsia < SuctionPsia Or AtmosphericPressure < 10 Or AtmosphericPressure > 16 _
                                     Or SuctionPsia <= 0 Or SpecificHeatRatio <= 0 Then Exit Sub


        '********************************************************************************
        '* Determine the number of stages for first pass.
        '********************************************************************************

        PressureRatio = DischargePsia / SuctionPsia

        ' Int(x + 0.999999) rounds any fractional stage count up, e.g. overall ratio 20 with MaxStageRatio
        ' 4 gives 2.16, so 3 stages.
        StageTotal = Int(Math.Log(PressureRatio) / Math.Log(MaxStageRatio) + 0.999999)

        ' Only one to six stages are handled, matching grid columns 1 to 6; equal suction and
        ' discharge give ratio 1, log 0 and StageTotal 0, which also exits here.
        If StageTotal < 1 Or StageTotal > 6 Then Exit Sub

        lblNumStages.Text = Format(StageTotal, "#0")


        '********************************************************************************
        '* Get the inlet and cooling temperatures. Must be in absolute temperature units.
        '********************************************************************************

        If MetricUnits = True Then
            If Single.TryParse(UnitConvert3.ActualText, value) = False Then value = 0.0F
            ' Celsius is converted to Fahrenheit and then shifted by 459.67 to Rankine, e.g. 20 °C
            ' gives 68 °F and 527.67 °R.
            SuctionRankine = ConvertUnit(value, "° C", "F") + 459.67
            If Single.TryParse(UnitConvert4.ActualText, value) = False Then value = 0.0F
            InterstageRankine = ConvertUnit(value, "° C", "F") + 459.67
        Else
            If Single.TryParse(UnitConvert3.ActualText, value) = False Then
                ' A blank temperature is treated as 0 °F, i.e. 459.67 °R.
                SuctionRankine = 459.67
            Else
                SuctionRankine = value + 459.67
            End If
            If Single.TryParse(UnitConvert4.ActualText, value) = False Then
                InterstageRankine = 459.67
            Else
                InterstageRankine = value + 459.67
            End If
        End If


        '********************************************************************************
        '* Now convert the slpm to mmscfd for the calculation.
        '********************************************************************************

        If Single.TryParse(UnitConvert6.ActualText, value) = False Then value = 0.0F
        ' The flow is converted from whatever unit UnitConvert6 currently displays; zero or
        ' negative flow ends the calculation.
        FlowMMscfd = ConvertUnit(value, UnitConvert6.DisplayUnit, "MMscfd")
        If FlowMMscfd <= 0 Then Exit Sub


        '********************************************************************************
        '* Verify inputs are within a reasonable boundary.
        '********************************************************************************

        If ZMethod = 1 Then

            ' With ZMethod 1 these labels are zeroed, and gas properties outside the bounds on the
            ' next line stop the calculation before the Redlich-Kwong factors are computed.
            lblPredictedBJP.Text = "0"
            lblEstimatedFlow.Text = "0"

            If SpecificHeatRatio < 1.05 Or SpecificHeatRatio > 1.4 Or SpecificGravity < 0.3 Or SpecificGravity > 1 Or CriticalTemperature < 250 Or CriticalTemperature > 850 Or ExportUtils.CriticalPressure < 400 Or ExportUtils.CriticalPressure > 1100 Then Exit Sub

        End If

        '********************************************************************************
        '* Adjust for temperature rise in subsequent stages.
        '********************************************************************************

        FlowMMscfd = FlowMMscfd * (1.03 ^ (StageTotal - 1))


        '********************************************************************************
        '* Calculate the minimum suggested compressor size.
        '********************************************************************************

        PressureRatio = PressureRatio ^ (1 / StageTotal)

        ' By this point flow has been raised 3% for each stage after the first (3 stages gives a
        ' factor of about 1.0609), and PressureRatio is now the per-stage ratio, e.g. an overall
        ' 20 over 3 stages gives about 2.71.
        basePower = 21 * PressureRatio * FlowMMscfd * 1.154
        flowConstant = 0.0508369F
        powerConstant = 0.0045933016F
        ' This is the per-stage ratio raised to (SpecificHeatRatio - 1) / SpecificHeatRatio, so it scales the
        ' absolute suction temperature up to the stage discharge temperature.
        tempRatio = PressureRatio ^ (1 - 1 / SpecificHeatRatio)

        ' Both factors are evaluated at first-stage conditions: at suction, and at suction
        ' pressure times the per-stage ratio with the suction temperature scaled by tempRatio.
        If ZMethod = 1 Then
            factorSuction = GasCalculator.RedlichKwongZ(CriticalTemperature, ExportUtils.CriticalPressure, SuctionPsia, SuctionRankine)
            factorDischarge = GasCalculator.RedlichKwongZ(CriticalTemperature, ExportUtils.CriticalPressure, SuctionPsia * PressureRatio, SuctionRankine * tempRatio)
        Else
            ' Rankine times KelvinPerRankine (5/9) gives kelvin, and psia times MpaPerPsi gives MPa.
            _temperatureKelvin = SuctionRankine * KelvinPerRankine
            ' ComputeDerivedCoefficients is called with each new temperature before SolveByBrent
            ' and ComputeCompressibilityFactor are used for that temperature, which is why the
            ' same three-call sequence repeats for the discharge point.
            GasCalculator.ComputeDerivedCoefficients(_temperatureKelvin)
            _pressureMpa = SuctionPsia * MpaPerPsi
            _solverOutput = GasCalculator.SolveByBrent(_pressureMpa, _temperatureKelvin, 0)
            factorSuction = GasCalculator.ComputeCompressibilityFactor(_solverOutput, _temperatureKelvin)
            _temperatureKelvin = SuctionRankine * tempRatio * KelvinPerRankine
            GasCalculator.ComputeDerivedCoefficients(_temperatureKelvin)
            _pressureMpa = SuctionPsia * PressureRatio * MpaPerPsi
            _solverOutput = GasCalculator.SolveByBrent(_pressureMpa, _temperatureKelvin, 0)
            factorDischarge = GasCalculator.ComputeCompressibilityFactor(_solverOutput, _temperatureKelvin)
        End If

        'ADDED. Exhaust Losses

        exhaustLoss = -0.058315 * (SpecificGravity ^ 3.0) + 0.220085 * (SpecificGravity ^ 2.0) - 0.28086 * (SpecificGravity) + 0.193067

        ' exhaustLoss first holds a cubic correction in SpecificGravity; here it is overwritten by
        ' a power term that uses the average of the suction and discharge compressibility factors
        ' and is scaled by one plus that correction.
        exhaustLoss = FlowMMscfd / flowConstant * powerConstant * SpecificHeatRatio * (tempRatio - 1) * (factorSuction + factorDischarge) * SuctionRankine / ((SpecificHeatRatio - 1) * 2) * (1 + exhaustLoss)

        ' The two power estimates are averaged, multiplied by the stage count, and increased by
        ' 2%.
        RequiredPower = ((basePower + exhaustLoss) / 2 * StageTotal) * 1.02

        ' The label is shown in kW or in the raw BHP value depending on MetricUnits.
        If MetricUnits = True Then
            ' RequiredPower is in BHP, so metric mode shows kW.
            lblLoadRequired.Text = Format(ConvertUnit(RequiredPower, "BHP", "KW"), "####0.0")
        Else
            lblLoadRequired.Text = Format(RequiredPower, "####0.0")
        End If

        '********************************************************************************
        '* Update Grid1's available cylinder sizes.
        '********************************************************************************

        With Grid1

            ' Columns 1 to 6 stand for stages; columns up to StageTotal are filled in, and the
            ' rest are hidden and cleared.
            For i = 1 To 6

                If i <= StageTotal Then

                    Grid1.Columns(i).HeaderCell.Value = Format(i, "")

                    If Single.TryParse(Grid1(i, 0).Value, value) = False Then value = 0.0F

                    ' A zero or unparseable value in row 0 marks an unset stage column, so
                    ' defaults are filled in and its visibility follows column 1 in both grids.
                    If value = 0.0F Then

                        .Columns(i).Visible = .Columns(1).Visible
                        Grid2.Columns(i).Visible = .Columns(1).Visible
                        Grid1(i, 0).Value = "1"
                        Grid1(i, 1).Value = "15"
                        Grid1(i, 3).Value = "1"
                        Grid1(i, 5).Value = "100"
                        Grid1(i, 7).Value = Nothing


                        If MetricUnits = True Then
                            ' The default 2 and 6 inch values are stored converted to millimetres
                            ' in metric mode, but as text in inches otherwise.
                            Grid1(i, 2).Value = ConvertUnit(2.0F, "IN", "MM")
                            Grid1(i, 4).Value = ConvertUnit(6.0F, "IN", "MM")
                        Else

                            Grid1(i, 2).Value = "2"
                            Grid1(i, 4).Value = "6"

                        End If

                    End If


                    ' When _convertGridUnits is set, the existing values in rows 2 and 4 are
                    ' converted to the current unit mode.
                    If _convertGridUnits = True Then

                        If MetricUnits = True Then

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

                    dischargePressure = SuctionPsia * ((PressureRatio) ^ i) * 1.25

                    ' The discharge pressure for stage i is suction times the per-stage ratio to
                    ' the power i, plus 25%, e.g. 100 psia with ratio 2 at stage 2 gives 500 psia.
                    If MetricUnits = True Then
                        ' AtmosphericPressure is in psia by now, so the raw metric entry is read again to
                        ' subtract it in bar.
                        If Single.TryParse(UnitConvert5.ActualText, value) = False Then value = 0.0F
                        ' The result is shown to one decimal in bar, or as a whole number in psi
                        ' on the other branch.
                        Grid1(i, 6).Value = Format(ConvertUnit(dischargePressure, "PSIA", "BAR") - value, "####0.0")
                    Else
                        ' AtmosphericPressure was added to the suction figure above and is taken back off here,
                        ' so the grid shows values on the same basis as the entries.
                        Grid1(i, 6).Value = Format(dischargePressure - AtmosphericPressure, "####0")
                    End If

                Else
                    ' Stages beyond StageTotal are hidden in both grids, and all eight Grid1 rows
                    ' are cleared so the column reads as unset if it becomes visible again.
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
                ' Rows 0 to 3 of every Grid2 stage column are blanked on each pass, whatever the
                ' stage count.
                Grid2(i, 0).Value = Nothing
                Grid2(i, 1).Value = Nothing
                Grid2(i, 2).Value = Nothing
                Grid2(i, 3).Value = Nothing
            Next
        End With


        ' Recalculate is reached only when every check above has passed.
        Call Recalculate()

    End Sub

#End Region


End Class

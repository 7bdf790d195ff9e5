' Sizes the cylinders of a multistage reciprocating compressor from the required flow, then
' predicts its total power and its deliverable flow. Speed and stroke come from the combo boxes
' and gas and process data from ExportUtils. Compressibility comes either from
' GasCalculator.RedlichKwongZ when ZMethod is 1 or from the ComputeDerivedCoefficients,
' SolveByBrent and ComputeCompressibilityFactor sequence. A first pass writes bores, gauge
' pressures and discharge temperatures into Grid2 and may raise a stage's cylinder count and call
' Recalculate again. A second pass reads bore, rod, valve and clearance values back from Grid1 to
' total the power and estimate the flow, and any invalid input ends the method early.
Imports System.Math

Partial Public Class MainForm
    Inherits Form

    Private Sub Recalculate()
        ' Every numeric local is Single, and work is reused: first as swept volume, then bore
        ' squared, then valve diameter, and last as the valve-loss factor.
        Dim stagePower As Single, stage As Integer, totalPower As Single, valveDia As Single, valveLift As Single, valveCount As Single
        Dim stroke As Single, rpm As Single, dischargeTemp As Single, dischargePressure As Single, powerFactor As Single, tempRatio As Single
        Dim work As Single, flowConstant As Single, volEfficiency As Single, clearance As Single, zSuctionStage As Single, zDischargeStage As Single
        Dim capacityRatio As Single, rodDia As Single, boreDia As Single, suctionPressure As Single, cylinderCount As Single
        Dim displacement As Single, valveArea As Single, estimatedFlow As Single
        Dim doubleActing As Boolean, zSuction As Single, zDischarge As Single, parsedValue As Single
        ' These resets come before any early Exit Sub, so a stop on bad input leaves power at "0",
        ' the Z warning hidden and every computed bore cell empty.
        lblPredictedBJP.Text = "0"
        lblBadZs.Visible = False
        doubleActing = chkDACylinders.Checked
        For stage = 1 To ExportUtils.StageTotal
            Grid2(stage, 0).Value = Nothing
        Next
        ' The solver inputs for ZMethod 1 are range-checked. Anything out of range stops with
        ' the outputs cleared.
        If ExportUtils.ZMethod = 1 Then
            If ExportUtils.SpecificHeatRatio < 1.05 Or ExportUtils.SpecificHeatRatio > 1.4 Then Exit Sub
            If ExportUtils.SpecificGravity < 0.3 Or ExportUtils.SpecificGravity > 1 Then Exit Sub
            If ExportUtils.CriticalTemperature < 250 Or ExportUtils.CriticalTemperature > 850 Then Exit Sub
            If ExportUtils.CriticalPressure < 400 Or ExportUtils.CriticalPressure > 1100 Then Exit Sub
        End If
        ' Text that does not parse becomes 0, and the range check below then rejects it, so
        ' unparseable speed or stroke ends the method.
        If Not Single.TryParse(Combo2.Text, rpm) Then rpm = 0
        If ExportUtils.MetricUnits Then
            If Not Single.TryParse(Combo4.Text, parsedValue) Then parsedValue = 0
            ' From here on all sizing works in inches and psia, and metric values are converted at
            ' entry and again at display.
            stroke = ConvertUnit(parsedValue, "MM", "IN")
        Else
            If Not Single.TryParse(Combo4.Text, stroke) Then stroke = 0
        End If
        ' Accepted range is 0 < rpm ≤ 2000 and 0 < stroke ≤ 20 in, with a metric stroke checked
        ' after conversion to inches.
        If rpm <= 0 Or stroke <= 0 Or rpm > 2000 Or stroke > 20 Then Exit Sub
        If ExportUtils.StageTotal <= 0 Then Exit Sub

        flowConstant = 0.0508369
        powerFactor = 0.0045933016
        ' PressureRatio serves as the per-stage pressure ratio and SpecificHeatRatio as the exponent.
        ' Example: ratio 3 and exponent 1.3 give tempRatio ≈ 1.289 and capacityRatio ≈ 2.328.
        tempRatio = CSng(ExportUtils.PressureRatio ^ (1 - 1 / ExportUtils.SpecificHeatRatio))
        ' capacityRatio feeds only the volumetric-efficiency formula, where it scales the
        ' re-expansion of clearance gas.
        capacityRatio = CSng(ExportUtils.PressureRatio ^ (1 / ExportUtils.SpecificHeatRatio))
        If ExportUtils.ZMethod = 1 Then
            zSuction = GasCalculator.RedlichKwongZ(ExportUtils.CriticalTemperature, ExportUtils.CriticalPressure, ExportUtils.SuctionPsia, ExportUtils.SuctionRankine)
        Else
            ' SuctionRankine holds the stage-1 absolute suction temperature in °R, since 459.67 is
            ' later subtracted to show °F. KelvinPerRankine turns it into kelvin, and MpaPerPsi turns psi
            ' into MPa.
            _temperatureKelvin = ExportUtils.SuctionRankine * ExportUtils.KelvinPerRankine
            ' Each Brent solve in this method follows a ComputeDerivedCoefficients call at the
            ' same kelvin temperature. Keep that pairing whenever a solve is added or moved,
            ' because _temperatureKelvin, _pressureMpa and _solverOutput are overwritten on every
            ' use.
            GasCalculator.ComputeDerivedCoefficients(_temperatureKelvin)
            _pressureMpa = ExportUtils.SuctionPsia * ExportUtils.MpaPerPsi
            _solverOutput = GasCalculator.SolveByBrent(_pressureMpa, _temperatureKelvin, 0)
            zSuction = CSng(GasCalculator.ComputeCompressibilityFactor(_solverOutput, _temperatureKelvin))
        End If
        ' Discharge temperature stays in °R here; for example, 520 °R times 1.289 gives about
        ' 670.3 °R, shown as about 210.6 °F.
        dischargeTemp = ExportUtils.SuctionRankine * tempRatio
        If ExportUtils.StageTotal = 1 Then
            dischargePressure = ExportUtils.DischargePsia
        Else
            ' Interstage discharge adds InterstageDropFraction as a fraction and InterstageDropPsi as a fixed
            ' amount on top of the ratio. Example: 100·3·1.05 + 5 = 320. The stage suction
            ' pressures below use the bare ratio.
            dischargePressure = ExportUtils.SuctionPsia * ExportUtils.PressureRatio * (1 + ExportUtils.InterstageDropFraction) + ExportUtils.InterstageDropPsi
        End If
        If ExportUtils.ZMethod = 1 Then
            zDischarge = GasCalculator.RedlichKwongZ(ExportUtils.CriticalTemperature, ExportUtils.CriticalPressure, dischargePressure, dischargeTemp)
        Else
            _temperatureKelvin = dischargeTemp * ExportUtils.KelvinPerRankine
            GasCalculator.ComputeDerivedCoefficients(_temperatureKelvin)
            _pressureMpa = dischargePressure * ExportUtils.MpaPerPsi
            _solverOutput = GasCalculator.SolveByBrent(_pressureMpa, _temperatureKelvin, 0)
            zDischarge = CSng(GasCalculator.ComputeCompressibilityFactor(_solverOutput, _temperatureKelvin))
        End If
        ' A Z outside 0.75 to 1.1 only shows the warning label; sizing still continues with that
        ' value.
        If zSuction < 0.75 Or zDischarge < 0.75 Or zSuction > 1.1 Or zDischarge > 1.1 Then lblBadZs.Visible = True
        ' Grid1 row numbers are stages and the columns hold, as read here, 0 cylinders, 1
        ' clearance percent, 2 rod diameter, 3 valve count, 4 valve diameter, 5 valve lift and 7
        ' the bore actually used.
        If Not Single.TryParse(CStr(Grid1(1, 0).Value), cylinderCount) Then
            cylinderCount = 0
        End If
        ' Stage 1 may hold up to 12 cylinders, but later stages are limited to 12 divided by
        ' StageTotal.
        If cylinderCount <= 0 Or cylinderCount > 12 Then Exit Sub
        If ExportUtils.MetricUnits Then
            If Not Single.TryParse(CStr(UnitConvert5.DisplayValue), parsedValue) Then parsedValue = 0
            ' Displayed pressures subtract the UnitConvert5 reading in bar, or AtmosphericPressure in imperial
            ' mode.
            Grid2(1, 1).Value = Format(ConvertUnit(ExportUtils.SuctionPsia, "PSIA", "BAR") - parsedValue, "###0.0")
            Grid2(1, 2).Value = Format(ConvertUnit(dischargePressure, "PSIA", "BAR") - parsedValue, "###0.0")
            Grid2(1, 3).Value = Format(ConvertUnit(CSng(dischargeTemp - 459.67), "F", "C"), "###0.0")
            If Not Single.TryParse(CStr(Grid1(1, 2).Value), parsedValue) Then parsedValue = 0
            rodDia = ConvertUnit(parsedValue, "MM", "IN")
        Else
            Grid2(1, 1).Value = Format(ExportUtils.SuctionPsia - ExportUtils.AtmosphericPressure, "###0.0")
            Grid2(1, 2).Value = Format(dischargePressure - ExportUtils.AtmosphericPressure, "###0.0")
            Grid2(1, 3).Value = Format(dischargeTemp - 459.67, "###0.0")
            If Not Single.TryParse(CStr(Grid1(1, 2).Value), rodDia) Then rodDia = 0
        End If
        ' A rod diameter is required even when chkDACylinders is checked, although the
        ' double-acting bore formula does not use it.
        If rodDia <= 0 Then
            Exit Sub
        End If
        ' A blank or non-numeric clearance cell counts as zero clearance, giving an efficiency of
        ' 1, while a typed value of zero or less stops the method.
        If Not Single.TryParse(CStr(Grid1(1, 1).Value), parsedValue) Then
            clearance = 0
        Else
            clearance = parsedValue / 100
            If clearance <= 0 Then Exit Sub
        End If
        ' Example: 15% clearance, capacityRatio 2.328 and equal Z values give 1 − 0.15·1.328 =
        ' 0.8008.
        volEfficiency = 1 - clearance * (capacityRatio * zSuction / zDischarge - 1)
        ' Very large clearance drives efficiency to zero or below; for example, 80% with the same
        ' ratio gives 1 − 1.062, which stops the method.
        If volEfficiency <= 0 Then Exit Sub
        ' FlowMMscfd plays the part of required flow, the inverse of the flow estimate further down,
        ' which uses the same flowConstant. The result is swept ft³ per revolution per cylinder.
        work = ExportUtils.FlowMMscfd * zSuction * ExportUtils.SuctionRankine / (flowConstant * rpm * ExportUtils.SuctionPsia * volEfficiency * cylinderCount)
        If doubleActing Then
            ' 1728 converts ft³ to in³, and dividing by π·stroke/4 yields bore squared. Example:
            ' 0.5 ft³ and a 5 in stroke give 3456/15.708 ≈ 220.0, so the bore is about 14.83 in.
            work = work * 4 * 1728 / (ExportUtils.PiSingle * stroke)
            If work <= 0 Then Exit Sub
            boreDia = CSng(Sqrt(work))
        Else
            ' In this branch the swept area is shared by two ends, one of which loses the rod
            ' area. Bore² is therefore (4V/(π·L) + rod²)/2; with the numbers above and a 2 in rod,
            ' that is 112.0, or about 10.58 in.
            work = work * 4 * 1728 / (ExportUtils.PiSingle * stroke) + rodDia * rodDia
            If work <= 0 Then Exit Sub
            boreDia = CSng(Sqrt(work / 2))
        End If
        ' Over 40 in, one more cylinder is written into the grid and the whole method runs again
        ' from the start, because every bore depends on that count. At 12 cylinders the bore is
        ' kept as it is.
        If boreDia > 40 And cylinderCount < 12 Then
            ' Min keeps the count at most 12, though the guard above already requires fewer than
            ' 12 before adding one.
            Grid1(1, 0).Value = Format(Min(cylinderCount + 1, 12), "#0")
            Recalculate()
            Exit Sub
        End If
        If ExportUtils.MetricUnits Then
            Grid2(1, 0).Value = Format(ConvertUnit(boreDia, "IN", "MM"), "###0.0")
        Else
            Grid2(1, 0).Value = Format(boreDia, "##0.0")
        End If
        ' A bore the user has typed in column 7 is kept unless auto-update is on, and the power
        ' pass below reads column 7 rather than the computed Grid2 bore.
        If Grid1(1, 7).Value = Nothing Then Grid1(1, 7).Value = Grid2(1, 0).Value
        If chkAutoUpdate.Checked Then
            Grid1(1, 7).Value = Grid2(1, 0).Value
            ' Cases are tested in order, so a bore exactly on a boundary takes the lower band; for
            ' example, 18.0 gives "2" and 33.0 gives "5", and anything above 33 gives "6".
            Select Case boreDia
                Case Is < 9.5 : Grid1(1, 3).Value = "1"
                Case 9.5 To 18 : Grid1(1, 3).Value = "2"
                Case 18 To 23 : Grid1(1, 3).Value = "3"
                Case 23 To 28 : Grid1(1, 3).Value = "4"
                Case 28 To 33 : Grid1(1, 3).Value = "5"
                Case Else : Grid1(1, 3).Value = "6"
            End Select
            If ExportUtils.MetricUnits Then
                If Not Single.TryParse(CStr(Grid1(1, 7).Value), parsedValue) Then parsedValue = 0
                work = ConvertUnit(parsedValue, "MM", "IN")
            Else
                If Not Single.TryParse(CStr(Grid1(1, 7).Value), work) Then work = 0
            End If
            ' The cubic maps the bore in inches, as read back from the one-decimal text in column
            ' 7, to a valve diameter. Example: bore 10 gives 0.695 − 4.308 + 9.867 + 0.066 ≈
            ' 6.320.
            work = 0.000695 * work ^ 3 - 0.0430769 * work ^ 2 + 0.9867035 * work + 0.0658029
            ' Int rounds down to a quarter inch, so 6.320 becomes 25/4 = 6.25.
            work = Int(work * 4) / 4
            If ExportUtils.MetricUnits Then
                Grid1(1, 4).Value = Format(ConvertUnit(work, "IN", "MM"), "#0.0")
            Else
                Grid1(1, 4).Value = Format(work, "#0.00")
            End If
        End If
        ' This pass repeats the stage-1 sizing for each later stage. Any exit inside it leaves
        ' later stages unsized and skips the power pass entirely.
        If ExportUtils.StageTotal > 1 Then
            For stage = 2 To ExportUtils.StageTotal
                ' Stage suction is SuctionPsia·ratio^(stage−1); for example, 100 with ratio 3 gives 900
                ' at stage 3. InterstageRankine holds the absolute suction temperature for these
                ' stages.
                suctionPressure = ExportUtils.SuctionPsia * ExportUtils.PressureRatio ^ (stage - 1)
                If ExportUtils.ZMethod = 1 Then
                    zSuctionStage = GasCalculator.RedlichKwongZ(ExportUtils.CriticalTemperature, ExportUtils.CriticalPressure, suctionPressure, ExportUtils.InterstageRankine)
                Else
                    _temperatureKelvin = ExportUtils.InterstageRankine * ExportUtils.KelvinPerRankine
                    GasCalculator.ComputeDerivedCoefficients(_temperatureKelvin)
                    _pressureMpa = suctionPressure * ExportUtils.MpaPerPsi
                    _solverOutput = GasCalculator.SolveByBrent(_pressureMpa, _temperatureKelvin, 0)
                    zSuctionStage = CSng(GasCalculator.ComputeCompressibilityFactor(_solverOutput, _temperatureKelvin))
                End If
                ' Later stages all start from InterstageRankine, so each of them shows the same
                ' discharge temperature.
                dischargeTemp = ExportUtils.InterstageRankine * tempRatio
                If ExportUtils.StageTotal = stage Then
                    dischargePressure = ExportUtils.DischargePsia
                Else
                    dischargePressure = suctionPressure * ExportUtils.PressureRatio * (1 + ExportUtils.InterstageDropFraction) + ExportUtils.InterstageDropPsi
                End If
                If ExportUtils.ZMethod = 1 Then
                    zDischargeStage = GasCalculator.RedlichKwongZ(ExportUtils.CriticalTemperature, ExportUtils.CriticalPressure, dischargePressure, dischargeTemp)
                Else
                    _temperatureKelvin = dischargeTemp * ExportUtils.KelvinPerRankine
                    GasCalculator.ComputeDerivedCoefficients(_temperatureKelvin)
                    _pressureMpa = dischargePressure * ExportUtils.MpaPerPsi
                    _solverOutput = GasCalculator.SolveByBrent(_pressureMpa, _temperatureKelvin, 0)
                    zDischargeStage = CSng(GasCalculator.ComputeCompressibilityFactor(_solverOutput, _temperatureKelvin))
                End If
                If ExportUtils.MetricUnits Then
                    If Not Single.TryParse(CStr(UnitConvert5.DisplayValue), parsedValue) Then parsedValue = 0
                    Grid2(stage, 1).Value = Format(ConvertUnit(suctionPressure, "PSIA", "BAR") - parsedValue, "###0.0")
                    Grid2(stage, 2).Value = Format(ConvertUnit(dischargePressure, "PSIA", "BAR") - parsedValue, "###0.0")
                    Grid2(stage, 3).Value = Format(ConvertUnit(CSng(dischargeTemp - 459.67), "F", "C"), "###0.0")
                    If Not Single.TryParse(CStr(Grid1(stage, 2).Value), parsedValue) Then parsedValue = 0
                    rodDia = ConvertUnit(parsedValue, "MM", "IN")
                Else
                    Grid2(stage, 1).Value = Format(suctionPressure - ExportUtils.AtmosphericPressure, "###0.0")
                    Grid2(stage, 2).Value = Format(dischargePressure - ExportUtils.AtmosphericPressure, "###0.0")
                    Grid2(stage, 3).Value = Format(dischargeTemp - 459.67, "###0.0")
                    If Not Single.TryParse(CStr(Grid1(stage, 2).Value), rodDia) Then rodDia = 0
                End If
                If rodDia <= 0 Then Exit Sub
                If zSuctionStage < 0.75 Or zDischargeStage < 0.75 Or zSuctionStage > 1.1 Or zDischargeStage > 1.1 Then lblBadZs.Visible = True
                If Not Single.TryParse(CStr(Grid1(stage, 0).Value), cylinderCount) Then
                    cylinderCount = 0
                End If
                ' 12 / StageTotal is a Single, so with 5 stages the limit is 2.4 and at most 2
                ' cylinders pass.
                If cylinderCount <= 0 Or cylinderCount > 12 / ExportUtils.StageTotal Then Exit Sub

                If Not Single.TryParse(CStr(Grid1(stage, 1).Value), parsedValue) Then
                    clearance = 0
                Else
                    clearance = parsedValue / 100
                    If clearance <= 0 Then Exit Sub
                End If
                volEfficiency = 1 - clearance * (capacityRatio * zSuctionStage / zDischargeStage - 1)
                If volEfficiency <= 0 Then Exit Sub
                work = ExportUtils.FlowMMscfd * zSuctionStage * ExportUtils.InterstageRankine / (flowConstant * rpm * suctionPressure * volEfficiency * cylinderCount)
                If doubleActing Then
                    work = work * 4 * 1728 / (ExportUtils.PiSingle * stroke)
                    If work <= 0 Then Exit Sub
                    boreDia = CSng(Sqrt(work))
                Else
                    work = work * 4 * 1728 / (ExportUtils.PiSingle * stroke) + rodDia * rodDia
                    If work <= 0 Then Exit Sub
                    boreDia = CSng(Sqrt(work / 2))
                End If
                ' An added cylinder must stay within the same per-stage limit; with 3 stages the
                ' count stops growing at 4, and a bore over 40 in is then kept.
                If boreDia > 40 And cylinderCount + 1 <= 12 / ExportUtils.StageTotal Then
                    Grid1(stage, 0).Value = Format(cylinderCount + 1, "#0")
                    ' The recursive call restarts from stage 1, so stage-1 results are recomputed
                    ' from the updated grid before this stage is sized again.
                    Recalculate()
                    Exit Sub
                End If
                If ExportUtils.MetricUnits Then
                    Grid2(stage, 0).Value = Format(ConvertUnit(boreDia, "IN", "MM"), "###0.0")
                Else
                    Grid2(stage, 0).Value = Format(boreDia, "##0.0")
                End If
                If Grid1(stage, 7).Value = Nothing Then Grid1(stage, 7).Value = Grid2(stage, 0).Value
                If chkAutoUpdate.Checked Then
                    Grid1(stage, 7).Value = Grid2(stage, 0).Value
                    Select Case boreDia
                        Case Is < 9.5 : Grid1(stage, 3).Value = "1"
                        Case 9.5 To 18 : Grid1(stage, 3).Value = "2"
                        Case 18 To 23 : Grid1(stage, 3).Value = "3"
                        Case 23 To 28 : Grid1(stage, 3).Value = "4"
                        Case 28 To 33 : Grid1(stage, 3).Value = "5"
                        Case Else : Grid1(stage, 3).Value = "6"
                    End Select
                    If ExportUtils.MetricUnits Then
                        If Not Single.TryParse(CStr(Grid1(stage, 7).Value), parsedValue) Then parsedValue = 0
                        work = ConvertUnit(parsedValue, "MM", "IN")
                    Else
                        If Not Single.TryParse(CStr(Grid1(stage, 7).Value), work) Then work = 0
                    End If
                    work = 0.000695 * work ^ 3 - 0.0430769 * work ^ 2 + 0.9867035 * work + 0.0658029
                    work = Int(work * 4) / 4
                    If ExportUtils.MetricUnits Then
                        ' Metric stages after the first are formatted "##0.0" and stage 1 "#0.0";
                        ' both show one decimal.
                        Grid1(stage, 4).Value = Format(ConvertUnit(work, "IN", "MM"), "##0.0")
                    Else
                        Grid1(stage, 4).Value = Format(work, "#0.00")
                    End If
                End If
            Next
        End If
        totalPower = 0
        ' 999999 is a starting ceiling for Min, so after stage 1 estimatedFlow equals the stage-1
        ' capacity unless that capacity is larger.
        estimatedFlow = 999999
        ' work now holds the valve-loss factor powerFactor·rpm³·SpecificGravity. It is computed before
        ' powerFactor is rescaled on the next line, and that order matters.
        work = powerFactor * rpm ^ 3 * ExportUtils.SpecificGravity
        ' powerFactor is rescaled here to base·rpm·k/(k−1), with SpecificHeatRatio as k, so the valve term
        ' above must take its copy first. SpecificHeatRatio must differ from 1; only ZMethod 1 checks
        ' its range at the top.
        powerFactor = powerFactor * rpm * ExportUtils.SpecificHeatRatio / (ExportUtils.SpecificHeatRatio - 1)
        ' Everything here is re-read from Grid1, so power and flow reflect the bores, valves and
        ' counts on screen, including user edits, not the raw sizing results.
        For stage = 1 To ExportUtils.StageTotal
            stagePower = 0
            If Not Single.TryParse(CStr(Grid1(stage, 0).Value), cylinderCount) Then cylinderCount = 0
            ' Blank clearance again means zero, but unlike the sizing pass a zero or negative
            ' value is not rejected here.
            If Not Single.TryParse(CStr(Grid1(stage, 1).Value), parsedValue) Then clearance = 0 Else clearance = parsedValue / 100
            If Not Single.TryParse(CStr(Grid1(stage, 3).Value), valveCount) Then valveCount = 0
            If Not Single.TryParse(CStr(Grid1(stage, 5).Value), valveLift) Then valveLift = 0
            If ExportUtils.MetricUnits Then
                If Not Single.TryParse(CStr(Grid1(stage, 7).Value), parsedValue) Then parsedValue = 0
                boreDia = ConvertUnit(parsedValue, "MM", "IN")
                If Not Single.TryParse(CStr(Grid1(stage, 2).Value), parsedValue) Then parsedValue = 0
                rodDia = ConvertUnit(parsedValue, "MM", "IN")
                If Not Single.TryParse(CStr(Grid1(stage, 4).Value), parsedValue) Then parsedValue = 0
                valveDia = ConvertUnit(parsedValue, "MM", "IN")
            Else
                If Not Single.TryParse(CStr(Grid1(stage, 7).Value), boreDia) Then boreDia = 0
                If Not Single.TryParse(CStr(Grid1(stage, 2).Value), rodDia) Then rodDia = 0
                If Not Single.TryParse(CStr(Grid1(stage, 4).Value), valveDia) Then valveDia = 0
            End If

            ' Gross valve area counts both ends at valveCount valves each. Example: 2 valves of 3
            ' in give 2·2·π·1.5² ≈ 28.27 in².
            valveArea = 2 * valveCount * ExportUtils.PiSingle * (valveDia / 2) ^ 2
            ' Leaving here skips the totals, so lblPredictedBJP keeps the "0" set at the start and
            ' lblEstimatedFlow keeps its old text.
            If valveArea <= 0 Then Exit Sub
            If doubleActing Then
                ' 6912 is 4·1728, so displacement is in ft³ per revolution. Example: bore 10 and
                ' stroke 5 give π·5·100/6912 ≈ 0.2273 ft³. The halved valve area matches the
                ' sizing formula that treats this case as one swept area.
                displacement = ExportUtils.PiSingle * stroke * (boreDia * boreDia) / 6912
                valveArea = valveArea / 2
            Else
                displacement = ExportUtils.PiSingle * stroke * (2 * boreDia * boreDia - rodDia * rodDia) / 6912
            End If
            ' Stage 1 recomputes its Z values with the same pressures and temperatures as the
            ' sizing pass, always starting from SuctionPsia and SuctionRankine.
            If stage = 1 Then
                If ExportUtils.ZMethod = 1 Then
                    zSuction = GasCalculator.RedlichKwongZ(ExportUtils.CriticalTemperature, ExportUtils.CriticalPressure, ExportUtils.SuctionPsia, ExportUtils.SuctionRankine)
                    If ExportUtils.StageTotal = 1 Then
                        zDischarge = GasCalculator.RedlichKwongZ(ExportUtils.CriticalTemperature, ExportUtils.CriticalPressure, ExportUtils.DischargePsia, ExportUtils.SuctionRankine * tempRatio)
                    Else
                        zDischarge = GasCalculator.RedlichKwongZ(ExportUtils.CriticalTemperature, ExportUtils.CriticalPressure, ExportUtils.SuctionPsia * ExportUtils.PressureRatio * (1 + ExportUtils.InterstageDropFraction) + ExportUtils.InterstageDropPsi, ExportUtils.SuctionRankine * tempRatio)
                    End If
                Else
                    _temperatureKelvin = ExportUtils.SuctionRankine * ExportUtils.KelvinPerRankine
                    GasCalculator.ComputeDerivedCoefficients(_temperatureKelvin)
                    _pressureMpa = ExportUtils.SuctionPsia * ExportUtils.MpaPerPsi
                    _solverOutput = GasCalculator.SolveByBrent(_pressureMpa, _temperatureKelvin, 0)
                    zSuction = CSng(GasCalculator.ComputeCompressibilityFactor(_solverOutput, _temperatureKelvin))
                    _temperatureKelvin = ExportUtils.SuctionRankine * tempRatio * ExportUtils.KelvinPerRankine
                    GasCalculator.ComputeDerivedCoefficients(_temperatureKelvin)
                    If ExportUtils.StageTotal = 1 Then
                        _pressureMpa = ExportUtils.DischargePsia * ExportUtils.MpaPerPsi
                        _solverOutput = GasCalculator.SolveByBrent(_pressureMpa, _temperatureKelvin, 0)
                        zDischarge = CSng(GasCalculator.ComputeCompressibilityFactor(_solverOutput, _temperatureKelvin))
                    Else
                        _pressureMpa = (ExportUtils.SuctionPsia * ExportUtils.PressureRatio * (1 + ExportUtils.InterstageDropFraction) + ExportUtils.InterstageDropPsi) * ExportUtils.MpaPerPsi
                        _solverOutput = GasCalculator.SolveByBrent(_pressureMpa, _temperatureKelvin, 0)
                        zDischarge = CSng(GasCalculator.ComputeCompressibilityFactor(_solverOutput, _temperatureKelvin))
                    End If
                End If
                ' The efficiency is recomputed with this pass's clearance, which may differ from
                ' the sizing pass because blank and zero cells are handled differently here.
                volEfficiency = 1 - clearance * (capacityRatio * zSuction / zDischarge - 1)
                ' The compression term is powerFactor·displacement·Ev·Ps·(tempRatio − 1), scaled
                ' by the mean of suction and discharge Z over suction Z, and gives power for one
                ' cylinder.
                stagePower = powerFactor * displacement * volEfficiency * ExportUtils.SuctionPsia * (tempRatio - 1) * (zSuction + zDischarge) / (2 * zSuction)
                ' The valve-loss term grows with displacement cubed and, through work, with rpm
                ' cubed and SpecificGravity. It falls with the square of valve area and with
                ' suction temperature and Z, and it is doubled at the end.
                stagePower = stagePower + work * displacement ^ 3 * volEfficiency * ExportUtils.SuctionPsia * valveLift * 0.01268493608 / (ExportUtils.SuctionRankine * valveArea * valveArea * zSuction) * 2
                ' This is the inverse of the stage-1 sizing formula: the same flowConstant times
                ' rpm, displacement, pressure and efficiency over Z·T, times the cylinder count.
                estimatedFlow = Min(estimatedFlow, flowConstant * rpm * displacement * ExportUtils.SuctionPsia * volEfficiency / (zSuction * ExportUtils.SuctionRankine) * cylinderCount)
                ' The tooltip is replaced at stage 1, and later stages append their own pressure
                ' and flow to it.
                ToolTip1.SetToolTip(lblBadFlowRate, "Based on a Stg-1 Pressure=" & Format(ExportUtils.SuctionPsia, "#####0.00") & "  psiG and Flow=" & Format(estimatedFlow, "####0.00") & " MMscfd")
            Else
                suctionPressure = ExportUtils.SuctionPsia * ExportUtils.PressureRatio ^ (stage - 1)
                If ExportUtils.ZMethod = 1 Then
                    zSuctionStage = GasCalculator.RedlichKwongZ(ExportUtils.CriticalTemperature, ExportUtils.CriticalPressure, suctionPressure, ExportUtils.InterstageRankine)
                    If stage = ExportUtils.StageTotal Then
                        zDischargeStage = GasCalculator.RedlichKwongZ(ExportUtils.CriticalTemperature, ExportUtils.CriticalPressure, ExportUtils.DischargePsia, ExportUtils.InterstageRankine * tempRatio)
                    Else
                        zDischargeStage = GasCalculator.RedlichKwongZ(ExportUtils.CriticalTemperature, ExportUtils.CriticalPressure, suctionPressure * ExportUtils.PressureRatio * (1 + ExportUtils.InterstageDropFraction) + ExportUtils.InterstageDropPsi, ExportUtils.InterstageRankine * tempRatio)
                    End If
                Else
                    _temperatureKelvin = ExportUtils.InterstageRankine * ExportUtils.KelvinPerRankine
                    GasCalculator.ComputeDerivedCoefficients(_temperatureKelvin)
                    _pressureMpa = suctionPressure * ExportUtils.MpaPerPsi
                    _solverOutput = GasCalculator.SolveByBrent(_pressureMpa, _temperatureKelvin, 0)
                    zSuctionStage = CSng(GasCalculator.ComputeCompressibilityFactor(_solverOutput, _temperatureKelvin))
                    _temperatureKelvin = ExportUtils.InterstageRankine * tempRatio * ExportUtils.KelvinPerRankine
                    GasCalculator.ComputeDerivedCoefficients(_temperatureKelvin)
                    If stage = ExportUtils.StageTotal Then
                        _pressureMpa = ExportUtils.DischargePsia * ExportUtils.MpaPerPsi
                        _solverOutput = GasCalculator.SolveByBrent(_pressureMpa, _temperatureKelvin, 0)
                        zDischargeStage = CSng(GasCalculator.ComputeCompressibilityFactor(_solverOutput, _temperatureKelvin))
                    Else
                        _pressureMpa = (suctionPressure * ExportUtils.PressureRatio * (1 + ExportUtils.InterstageDropFraction) + ExportUtils.InterstageDropPsi) * ExportUtils.MpaPerPsi
                        _solverOutput = GasCalculator.SolveByBrent(_pressureMpa, _temperatureKelvin, 0)
                        zDischargeStage = CSng(GasCalculator.ComputeCompressibilityFactor(_solverOutput, _temperatureKelvin))
                    End If
                End If
                volEfficiency = 1 - clearance * (capacityRatio * zSuctionStage / zDischargeStage - 1)
                stagePower = powerFactor * displacement * volEfficiency * suctionPressure * (tempRatio - 1) * (zSuctionStage + zDischargeStage) / (2 * zSuctionStage)
                stagePower = stagePower + work * displacement ^ 3 * volEfficiency * suctionPressure * valveLift * 0.01268493608 / (ExportUtils.InterstageRankine * valveArea * valveArea * zSuctionStage) * 2
                ' parsedValue is reused here to hold this stage's flow capacity in MMscfd.
                parsedValue = flowConstant * rpm * displacement * suctionPressure * volEfficiency / (zSuctionStage * ExportUtils.InterstageRankine) * cylinderCount
                If estimatedFlow <= 0 Then
                    estimatedFlow = 0
                Else
                    ' The label shows when a stage's capacity differs from stage 1 by more than
                    ' 5%; for example, 10.6 against 10.0 gives 0.06. Stage 2 sets it fresh, and
                    ' from stage 3 on an earlier mismatch keeps it shown.
                    lblBadFlowRate.Visible = Abs(1 - parsedValue / estimatedFlow) > 0.05 Or (stage > 2 And lblBadFlowRate.Visible)
                    ToolTip1.SetToolTip(lblBadFlowRate, ToolTip1.GetToolTip(lblBadFlowRate) & ", Stg-" & Format(stage, "0") & " Pressure=" & Format(suctionPressure, "#####0.00") & " psiG and Flow=" & Format(parsedValue, "####0.00") & " MMscfd")
                End If
            End If
            If zSuction < 0.75 Or zDischarge < 0.75 Or zSuction > 1.1 Or zDischarge > 1.1 Then lblBadZs.Visible = True
            ' Stage power is per cylinder, so it is multiplied by that stage's cylinder count
            ' before summing.
            totalPower = totalPower + stagePower * cylinderCount
        Next
        If ExportUtils.MetricUnits Then
            lblPredictedBJP.Text = Format(ConvertUnit(totalPower, "BHP", "KW"), "####0.0")
            ' Negative capacity shows as zero, so the label never shows a negative flow.
            If estimatedFlow < 0 Then estimatedFlow = 0
            lblEstimatedFlow.Text = Format(ConvertUnit(estimatedFlow, "MMSCFD", "MMSCMD"), "##0.0000")
        Else
            lblPredictedBJP.Text = Format(totalPower, "####0.0")
            If estimatedFlow < 0 Then estimatedFlow = 0
            lblEstimatedFlow.Text = Format(estimatedFlow, "##0.00")
        End If
    End Sub
End Class

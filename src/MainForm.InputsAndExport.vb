' Resets the form to its defaults, filters keys in the speed and stroke boxes, and exports the
' current sizing to a viewer program. Speed and stroke edits lead into ProcessStrokeEntry and
' repeated Recalculate calls. The shared _isInitializing flag lets ResetForm assign many controls
' without each change handler recalculating. Export first switches a metric form back to imperial
' units, then fills unset limits in ExportUtils.CurrentSet from the visible inputs and shows
' RcmViewerForm modally. Unless that dialog is cancelled, it writes a sizing file and a companion
' fixed-width record, then opens the sizing file with the shell.
Imports System.IO
Imports System.Threading

Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' When the text contains a dot, every dot becomes the current culture's decimal separator;
    ''' otherwise every comma does. Only one kind is replaced, so "3.5" becomes "3,5" under a comma
    ''' culture, and text with neither comes back unchanged.
    ''' </summary>
    Private Function NormalizeDecimalSeparator(ByVal sDecimalIn As String) As String

        If InStr(sDecimalIn, ".") <> 0 Then
            sDecimalIn = Replace(sDecimalIn, ".", Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator)
            Return sDecimalIn
        ElseIf InStr(sDecimalIn, ",") <> 0 Then
            sDecimalIn = Replace(sDecimalIn, ",", Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator)
            Return sDecimalIn
        Else
            Return sDecimalIn

        End If
    End Function

    Private Sub OnCompressorResourcesClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCompRes.Click
        ' An open resources window is raised rather than duplicated; turning TopMost on and
        ' straight off brings it to the front without leaving it pinned above other windows.
        If _compressorResourcesForm.Visible = True Then
            _compressorResourcesForm.TopMost = True
            _compressorResourcesForm.TopMost = False
        Else
            Dim frmTempCompRes As New Compressor_Resources.frmCompressorResourcesMain() 'Added 4/2/2015

            ' Centers the new window over this form, e.g. a form at X = 100 that is 800 wide and a
            ' child 400 wide give X = 100 + (800 − 400) / 2 = 300.
            frmTempCompRes.Location = New Point(Location.X + (Width - frmTempCompRes.Width) / 2, Location.Y + (Height - frmTempCompRes.Height) / 2)
            ' The field keeps the new window, so the next click finds it visible and only raises
            ' it.
            _compressorResourcesForm = frmTempCompRes
            _compressorResourcesForm.Show()
        End If


    End Sub

    ''' <summary>
    ''' Each toggle recalculates, except while ResetForm holds _isInitializing and sets the values
    ''' itself.
    ''' </summary>
    Private Sub OnAutoSelectChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAutoUpdate.CheckedChanged
        If Not _isInitializing Then Call Recalculate()
    End Sub

    ''' <summary>
    ''' Uses the same guard; this box also decides whether export doubles the computed rod loads.
    ''' </summary>
    Private Sub OnSingleActingChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDACylinders.CheckedChanged
        If Not _isInitializing Then Call Recalculate()
    End Sub

    ''' <summary>
    ''' A bNoMsgs value of True is the case that asks for confirmation, and only when the first
    ''' pressure field is not blank; a result of 2 (Cancel) leaves the form untouched.
    ''' </summary>
    Private Sub ResetForm(Optional ByVal bNoMsgs As Boolean = True)

        Dim mbMsgBoxResult As NORLETEC_Message_Box.NORLETECMsgBox = New NORLETEC_Message_Box.NORLETECMsgBox

        Dim bIsMetric As Boolean
        Dim iTemp As Integer

        If bNoMsgs Then
            If Trim(UnitConvert1.DisplayValue) <> "" Then
                If mbMsgBoxResult.Display(_resources.GetString("sNew"), MsgBoxStyle.OkCancel, _resources.GetString("sMsgBoxTitle"), _resources.GetString("sOk"), _resources.GetString("sCancel"), "", Nothing, Nothing) = 2 Then Exit Sub
            End If
        End If

        ' The unit choice is read before anything is cleared and reapplied at the end through
        ' SetMetricUnits, so a reset keeps the current unit system.
        bIsMetric = mnuMetricUnits.Checked

        ExportUtils.ProjectName = ""
        _savedFilePath = ""
        Text = _baseTitle

        Label22.Text = ""
        Label23.Text = ""
        Label24.Text = ""
        Label25.Text = ""

        ' Clears all 32 spring-rate slots, indices 0 to 31.
        For iTemp = 0 To 31
            ExportUtils.SpringRates(iTemp) = 0
        Next iTemp

        ' While the flag is set, the handlers that check _isInitializing skip their
        ' recalculations, so the defaults below can be assigned without intermediate results.
        _isInitializing = True

        Combo1.SelectedIndex = 0

        UnitConvert1.DisplayValue = 0
        UnitConvert2.DisplayValue = 0
        UnitConvert3.DisplayValue = 0
        UnitConvert4.DisplayValue = 0
        ' Only this field gets a nonzero default, 14.7; the three pressure-drop fractions below
        ' default to 0.02 with zero fixed drops.
        UnitConvert5.DisplayValue = 14.7F
        UnitConvert6.DisplayValue = 0
        UnitConvert7.DisplayValue = 0

        ExportUtils.SuctionDropPsi = 0
        ExportUtils.SuctionDropFraction = 0.02F
        ExportUtils.InterstageDropPsi = 0
        ExportUtils.InterstageDropFraction = 0.02F
        ExportUtils.DischargeDropPsi = 0
        ExportUtils.DischargeDropFraction = 0.02F

        Combo3.SelectedIndex = 3
        Combo2.Text = "0"
        Combo4.Text = "0"

        ' The flag is cleared before chkAutoUpdate is set, so that assignment can still trigger a
        ' recalculation if it changes the box.
        _isInitializing = False

        lblNumStages.Text = "0"
        lblLoadRequired.Text = "0"
        lblPredictedBJP.Text = "0"
        lblEstimatedFlow.Text = "0"
        lblBadFlowRate.Visible = False
        lblBadZs.Visible = False

        Grid1.EndEdit()

        ' Cells are addressed as (column, row). Columns 1 to 6 are emptied across every row of
        ' Grid1 and rows 0 to 3 of Grid2, and each column takes column 1's visibility before
        ' columns 5 and 6 are hidden in both grids.
        For iTemp = 1 To 6
            Dim iTempy As Integer = Grid1.Rows.Count - 1
            Dim iTempx As Integer

            For iTempx = 0 To iTempy
                Grid1(iTemp, iTempx).Value = Nothing
            Next iTempx
            For iTempx = 0 To 3
                Grid2(iTemp, iTempx).Value = Nothing
            Next iTempx

            Grid1.Columns(iTemp).Visible = Grid1.Columns(1).Visible
            Grid2.Columns(iTemp).Visible = Grid1.Columns(1).Visible
        Next iTemp

        Grid1.Columns(5).Visible = False
        Grid1.Columns(6).Visible = False
        Grid2.Columns(5).Visible = False
        Grid2.Columns(6).Visible = False
        lblHighFPM.Visible = False

        chkAutoUpdate.Checked = True
        My.Forms.OptionsForm.optVol1.Checked = True

        If bIsMetric Then
            mnuMetricUnits.Checked = True
            SetMetricUnits(2)
        Else
            mnuMetricUnits.Checked = False
            SetMetricUnits(1)
        End If

        UnitConvert1.Focus()

    End Sub

    ''' <summary>
    ''' Runs in a fixed order: convert a metric form to imperial, require a positive predicted
    ''' power, fill unset limits, show the options dialog, and only if that dialog was not
    ''' cancelled, write and open the files.
    ''' </summary>
    Private Sub ExportToViewer(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnueRCM.Click
        Dim sTemp, sOutStr As String
        Dim iTemp As Integer
        Dim fTemp As Single
        Dim i_a, i_b As Integer
        Dim mbMsgBoxResult As NORLETEC_Message_Box.NORLETECMsgBox = New NORLETEC_Message_Box.NORLETECMsgBox
        Dim fValue As Single

        ' Any answer other than Yes abandons the export with the units unchanged.
        If ExportUtils.MetricUnits Then
            If mbMsgBoxResult.Display(_resources.GetString("sConversionWarning"), MsgBoxStyle.YesNo, _resources.GetString("sMsgBoxTitle"), _resources.GetString("sYes"), _resources.GetString("sNo"), "", Nothing, Nothing) <> MsgBoxResult.Yes Then Exit Sub

            '    Caution:  changing units or compressor size will clear
            '    this screen and erase drawing

            SetMetricUnits(1)

            'SET ROD LOADS TO ZERO
            For i_b = 1 To ExportUtils.StageTotal
                Grid1(i_b, 0).Value = 0
            Next i_b

            ' fValue first holds the stroke entry for conversion and is then reused for the
            ' predicted power.
            If Single.TryParse(Combo4.Text, fValue) = False Then
                fValue = 0
            End If
            Combo4.Text = ConvertUnit(fValue, "MM", "IN")
            UnitConvert1.Focus()

        End If

        ' Seeds Rnd from the clock so exports get differing random temporary file names.
        Randomize(DateAndTime.Timer)

        If Single.TryParse(lblPredictedBJP.Text, fValue) = False Then
            fValue = 0
        End If

        ' A missing or non-numeric predicted power parses to 0 and stops the export with an error
        ' before anything is written.
        If fValue <= 0 Then
            mbMsgBoxResult = New NORLETEC_Message_Box.NORLETECMsgBox
            mbMsgBoxResult.Display(_resources.GetString("sError01"), MsgBoxStyle.OkOnly, _resources.GetString("sMsgBoxTitle"), "", _resources.GetString("sOk"), "", Nothing, Nothing)

            Exit Sub

        Else
            '     BJP IS GREATER THAN ZERO, ACCEPT AS IS
        End If


        If File.Exists(ExportUtils.ProjectName) = False Or ExportUtils.ProjectName = "" Then
            sOutStr = System.IO.Path.GetTempPath
            If Microsoft.VisualBasic.Right(sOutStr, 1) <> "\" Then sOutStr = sOutStr & "\"
            sOutStr = sOutStr & "$NORLETEC_TEMP$.fsf"
        Else
            sOutStr = ExportUtils.ProjectName
        End If

        '--------------------------------------------------------------------------
        '--------------------------------------------------------------------------

        With ExportUtils.CurrentSet

            ' Suction limits span at least ±25: suction 40 gives 15 to 65, and suction 200 gives
            ' ±50, so 150 to 250. The minimum never goes below −10. Every limit in this block is
            ' filled only while it is still zero or negative, so values already set are kept.
            fTemp = System.Math.Max(25.0#, 0.25 * System.Math.Abs(CSng(UnitConvert1.DisplayValue)))
            If .SuctionPressure.Minimum <= 0 Then .SuctionPressure.Minimum = System.Math.Max(-10, CSng(UnitConvert1.DisplayValue) - fTemp)
            'MINIMUM SUCTION PRESSURE (PSI OR BAR)
            If .SuctionPressure.Maximum <= 0 Then .SuctionPressure.Maximum = CSng(UnitConvert1.DisplayValue) + fTemp
            'MAXIMUM SUCTION PRESSURE (PSI OR BAR)
            'SUCTION PRESSURE TOLERANCE

            fTemp = System.Math.Min(100.0#, 0.25 * CSng(UnitConvert2.DisplayValue))
            ' Discharge limits span ±25% capped at ±100: 200 gives 150 to 250, and 1000 gives 900
            ' to 1100.
            If .DischargePressure.Minimum <= 0 Then .DischargePressure.Minimum = CSng(UnitConvert2.DisplayValue) - fTemp
            'MINIMUM DISCHARGE PRESSURE (PSI OR BAR)
            If .DischargePressure.Maximum <= 0 Then .DischargePressure.Maximum = CSng(UnitConvert2.DisplayValue) + fTemp
            'MAXIMUM DISCHARGE PRESSURE (PSI OR BAR)
            'PRESSURE TOLERANCE

            If Not Single.TryParse(Combo2.Text, fTemp) Then fTemp = 0
            ' The minimum speed is half the entered speed by integer division, e.g. 1200 rpm gives
            ' a range of 600 to 1200.
            If .Speed.Minimum <= 0 Then .Speed.Minimum = fTemp \ 2
            'MINIMUM RPM
            If .Speed.Maximum <= 0 Then .Speed.Maximum = fTemp
            'MAXIMUM RPM
            'RPM TOLERANCE

            If .LoadRating.Minimum <= 0 Then .LoadRating.Minimum = 0.6F
            'LOAD RATING (LOWER)

            If .LoadRating.Maximum <= 0 Then .LoadRating.Maximum = 1
            'LOAD RATING (UPPER)

            fTemp = UnitConvert3.DisplayValue                           'SUCTION TEMPERATURE
            ' Stage 1 limits are the suction temperature ±30, e.g. 80 gives 50 to 110; stages 2 to
            ' 6 below apply the same ±30 to UnitConvert4's value.
            If .StageTemperatures(1).Minimum <= 0 Then .StageTemperatures(1).Minimum = fTemp - 30
            'STAGE 1 TEMPERATURE LOWER LIMIT
            If .StageTemperatures(1).Maximum <= 0 Then .StageTemperatures(1).Maximum = fTemp + 30
            'STAGE 1 TEMPERATURE UPPER LIMIT

            fTemp = CSng(UnitConvert4.DisplayValue)                     'INTERSTAGE COOLER OUTLET TEMPERATURE
            For i_b = 2 To 6
                If .StageTemperatures(i_b).Minimum <= 0 Then .StageTemperatures(i_b).Minimum = fTemp - 30
                'STAGE TEMPERATURE LOWER LIMIT
                If .StageTemperatures(i_b).Maximum <= 0 Then .StageTemperatures(i_b).Maximum = fTemp + 30
                'STAGE TEMPERATURE UPPER LIMIT
            Next i_b

            For i_b = 1 To 6
                ' Column 2 of each stage column is read here; a cell cleared to Nothing converts
                ' to 0.
                fTemp = CSng(Grid1(i_b, 2).Value)                 'ROD DIAMETER
                fTemp = (((9848.1512 * fTemp) - 10788.88) * fTemp) + 4690                              'ROD LOAD (LBF)
                ' Rounds to the nearest thousand. With a rod diameter of 0 the polynomial gives
                ' 4690, and Int(4.69 + 0.5) * 1000 = 5000.
                fTemp = Int(fTemp / 1000 + 0.5) * 1000

                ' Doubling applies to every stage when the box is checked, e.g. a rounded 5000
                ' becomes 10000.
                If chkDACylinders.Checked Then fTemp = 2 * fTemp
                'IF DBL ACTING CYL.
                If i_b > ExportUtils.StageTotal Then fTemp = 0
                ' Rod loads already above 1 are kept. Only unset entries take the computed
                ' value, and stages beyond StageTotal get 0.
                If .RodLoadCompression(i_b) <= 1 Then .RodLoadCompression(i_b) = fTemp
                If .RodLoadTension(i_b) <= 1 Then .RodLoadTension(i_b) = fTemp
            Next i_b

            ' Takes the larger of the required and the predicted power. Both labels must hold numbers,
            ' or CSng throws.
            If .Horsepower <= 0 Then .Horsepower = Math.Max(CSng(lblLoadRequired.Text), CSng(lblPredictedBJP.Text))
            'HORSEPOWER
        End With
        '--------------------------------------------------------------------------
        '--------------------------------------------------------------------------

        My.Forms.RcmViewerForm.CancelRequested = False

        ' ShowDialog blocks until the dialog closes; its CancelRequested flag, cleared just
        ' before, decides whether anything is exported.
        My.Forms.RcmViewerForm.ShowDialog(Me)

        If My.Forms.RcmViewerForm.CancelRequested = False Then
            iTemp = 0
            If My.Forms.RcmViewerForm.Check1.Checked = True Then    'AUTOMATIC HP LOSS CHECKED

                '----------------------------------------------------------------------
                '----------------------------------------------------------------------
                'THIS MIXED LOSS CALC TAKEN FROM FRMCAT
                '----------------------------------------------------------------------
                '----------------------------------------------------------------------

                For i_a = 1 To 6
                    ' Column 0 of each stage is read as the cylinder count, so iTemp numbers
                    ' cylinders across stages in order: two stages of two cylinders fill slots 1
                    ' to 4.
                    Dim stageCylinders As Integer = CInt(Grid1(i_a, 0).Value)
                    ' Each cylinder's volume is π/4 times the square of column 7's value times the
                    ' stroke entry, or 0 when the stroke does not parse.
                    For i_b = 1 To stageCylinders
                        iTemp = iTemp + 1
                        If iTemp > 12 Then iTemp = 12
                        ' iTemp is capped at 12 because CylinderVolumes is filled only through index 12.
                        ' Any repeats past the twelfth keep overwriting slot 12.
                        ExportUtils.CurrentSet.CylinderVolumes(iTemp) = 0.7853981852531433 * (CSng(Grid1(i_a, 7).Value) ^ 2) * If(Single.TryParse(Combo4.Text, fTemp), fTemp, 0)
                    Next i_b
                Next i_a
            Else
                ' Without the automatic loss option, all twelve volume slots are zeroed so no
                ' earlier values are exported.
                For i_a = 1 To 12
                    ExportUtils.CurrentSet.CylinderVolumes(i_a) = 0
                Next i_a
            End If

            sTemp = System.IO.Path.GetTempPath
            If Microsoft.VisualBasic.Right(sTemp, 1) <> "\" Then sTemp = sTemp & "\"

            ' Builds a random name such as eSF_12345678.rvf in the temp folder, after making sure
            ' the folder path ends in a backslash.
            sTemp = sTemp & "eSF_" & Format(Rnd() * 1000000000.0F, "00000000") & ".rvf"

            ' Everything after this depends on ExportSizingFile returning True, and the file's
            ' existence is checked again before the record is built.
            If ExportUtils.ExportSizingFile(sTemp) Then
                If File.Exists(sTemp) = False Or sTemp = "" Then Exit Sub
                With Grid1
                    ' Each value becomes seven characters such as 00014.7. The order is the first
                    ' three fields, the speed, UnitConvert4 five times, then UnitConvert5,
                    ' followed by a single 0 and 001.
                    sOutStr = Format(CSng(UnitConvert1.DisplayValue), "00000.0")
                    sOutStr = sOutStr & Format(CSng(UnitConvert2.DisplayValue), "00000.0")
                    sOutStr = sOutStr & Format(CSng(UnitConvert3.DisplayValue), "00000.0")
                    sOutStr = sOutStr & Format(If(Single.TryParse(Combo2.Text, fTemp), fTemp, 0), "00000.0")
                    sOutStr = sOutStr & Format(CSng(UnitConvert4.DisplayValue), "00000.0")
                    sOutStr = sOutStr & Format(CSng(UnitConvert4.DisplayValue), "00000.0")
                    sOutStr = sOutStr & Format(CSng(UnitConvert4.DisplayValue), "00000.0")
                    sOutStr = sOutStr & Format(CSng(UnitConvert4.DisplayValue), "00000.0")
                    sOutStr = sOutStr & Format(CSng(UnitConvert4.DisplayValue), "00000.0")
                    sOutStr = sOutStr & Format(CSng(UnitConvert5.DisplayValue), "00000.0")
                    sOutStr = sOutStr & ("0")
                    sOutStr = sOutStr & "001"
                    ' Under a decimal-comma culture the formatted numbers contain commas; turning
                    ' them into dots makes the record read the same in every culture.
                    If InStr(sOutStr, ",") <> 0 Then sOutStr = Replace(sOutStr, ",", ".")
                    sOutStr = "eRCM:" & sOutStr

                    Dim outFileSF As String = sTemp
                    ' Overwrites the second-to-last character with $, so eSF_12345678.rvf gets the
                    ' companion file eSF_12345678.r$f that holds the record.
                    Mid(outFileSF, Len(outFileSF) - 1, 1) = "$"
                    Try
                        ' The writer appends and is closed by Using before the pause and the
                        ' launch.
                        Using sw7 As StreamWriter = New StreamWriter(outFileSF, True)
                            sw7.Write(sOutStr)
                        End Using

                        System.Threading.Thread.Sleep(1000)

                        Dim startInfo As New ProcessStartInfo
                        ' The sizing file, not the companion, is what the shell's open verb is
                        ' given.
                        startInfo.FileName = sTemp


                        startInfo.Verb = "open"
                        startInfo.UseShellExecute = True
                        ' Mono's shell execute no longer reaches the desktop's opener, so there it is named.
                        If Environment.OSVersion.Platform = PlatformID.Unix Then startInfo = New ProcessStartInfo("xdg-open", """" & sTemp.Replace("\", "/") & """")
                        Process.Start(startInfo)
                    Catch ex As Exception
                        ' Any failure while writing the record or starting the process ends here
                        ' with a warning and is not rethrown.
                        MsgBox("eRCM Viewer could not be loaded!", MsgBoxStyle.OkOnly, "Mini Sizing Warning:")
                    End Try
                End With
            End If
            '--------------------------------------------------------------------------
        End If


    End Sub

    Private Sub OnGasDefinitionKeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Combo1.KeyPress

        ' Enter is swallowed by setting KeyChar to Chr(0), and focus moves to the first pressure
        ' field instead.
        If eventArgs.KeyChar = Chr(13) Then
            eventArgs.KeyChar = Chr(0)
            UnitConvert1.Focus()
        End If

    End Sub

    Private Sub OnSpeedEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo2.Enter

        ' Selecting the whole text on entry lets a typed speed replace the old one.
        Call Combo2.SelectAll()

    End Sub

    Private Sub OnSpeedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo2.SelectedIndexChanged

        SelectStrokeForSpeed()

    End Sub

    ''' <summary>
    ''' Does nothing during a reset, or when the speed does not parse or is not positive.
    ''' </summary>
    Private Sub SelectStrokeForSpeed()
        If _isInitializing Then Exit Sub

        Dim fSpeed As Single
        Dim fStroke As Single


        If Single.TryParse(Combo2.Text, fSpeed) = False Then
            fSpeed = 0
        End If
        'SET COMBO 1
        If fSpeed <= 0 Then Exit Sub

        ' For example, 1200 rpm gives 4.777, which is rounded down to the quarter as Int(19.11) /
        ' 4 = 4.75. At 100 rpm the formula gives about 46.5, which is capped to 20.
        fStroke = CSng(3160.2 * (fSpeed ^ -0.916))
        fStroke = Int(fStroke * 4) / 4
        If fStroke > 20 Then fStroke = 20

        If ExportUtils.MetricUnits Then
            fStroke = ConvertUnit(fStroke, "IN", "MM")

            ' The text already holds this value, so assigning it would raise no change. The stroke
            ' is processed directly instead.
            If Combo4.Text = Format(fStroke, "##0.00") Then
                ProcessStrokeEntry()
            Else
                Combo4.Text = Format(fStroke, "##0.00")
            End If      'This will indirectly do a recalculation

            fStroke = 0
            ' Recalculates until an estimated flow appears, up to about eleven passes. fStroke
            ' serves only as the pass counter from here on.
            Do
                Recalculate()
                fStroke = fStroke + 25.4
            Loop Until fStroke > 254 Or CSng(lblEstimatedFlow.Text) > 0

        Else
            If Combo4.Text = Format(fStroke, "#0.00") Then
                ProcessStrokeEntry()
            Else
                Combo4.Text = Format(fStroke, "#0.00")
            End If      'This will indirectly do a recalculation

            ' Stops once the estimated flow label is positive or after eleven passes. CSng throws
            ' if that label does not hold a number.
            fStroke = 0
            Do

                Recalculate()

                fStroke = fStroke + 1

            Loop Until fStroke > 10 Or CSng(lblEstimatedFlow.Text) > 0

        End If

    End Sub

    Private Sub OnStrokeChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo4.SelectedIndexChanged

        ProcessStrokeEntry()

    End Sub

    ''' <summary>
    ''' Reads the stroke, sets the high piston speed warning and recalculates. It does nothing
    ''' during a reset or when the stroke or the piston speed is not positive.
    ''' </summary>
    Private Sub ProcessStrokeEntry()

        Dim fStroke As Single
        Dim fSpeed As Single
        Dim fTemp As Single
        Dim sTemp As String


        If _isInitializing Then Exit Sub

        sTemp = Combo4.Text
        ' Keeps only the text before the first space, e.g. "6.00 in" becomes "6.00", so it can be
        ' parsed.
        If InStr(sTemp, " ") <> 0 Then
            'strip-off any trailing string after the first space
            Dim s2() As String
            s2 = sTemp.Split(" "c)
            Combo4.Text = s2(0)
        End If

        If Single.TryParse(Combo4.Text, fStroke) = False Then
            fStroke = 0
        End If

        ' From here on the stroke is used in inches in both unit modes.
        If ExportUtils.MetricUnits Then fStroke = ConvertUnit(fStroke, "MM", "IN")

        If fStroke <= 0 Then Exit Sub


        If Single.TryParse(Combo2.Text, fSpeed) = False Then
            fSpeed = 0
        End If

        ' In metric mode the stroke was converted to inches above, so the limit of 1200 is always
        ' compared in the same units. For example, 900 × 2 × 9 / 12 = 1350 shows the warning.
        fTemp = fSpeed * 2.0F * fStroke / 12.0F

        ' A speed of zero or one that does not parse makes the piston speed zero, so the warning
        ' and the recalculation are both skipped.
        If fTemp <= 0 Then Exit Sub
        If fTemp > 1200 Then
            lblHighFPM.Visible = True
        Else
            lblHighFPM.Visible = False
        End If

        fTemp = 0
        If ExportUtils.MetricUnits Then
            Do
                Recalculate()
                fTemp = fTemp + 25.4
            Loop Until fTemp > 254 Or CSng(lblEstimatedFlow.Text) > 0  'THIS CAN ONLY HAPPEN WHILE FLOWRATE IS EQUAL TO ZERO


        Else
            Do

                Recalculate()

                fTemp = fTemp + 1           'ONLY USE WHOLE INCHES AS LOWER LIMIT Combo1 DOES NOT ALLOW FOR EIGTHS/16THS
            Loop Until fTemp > 10 Or CSng(lblEstimatedFlow.Text) > 0  'THIS CAN ONLY HAPPEN WHILE FLOWRATE IS EQUAL TO ZERO
        End If

    End Sub

    Private Sub OnSpeedKeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Combo2.KeyPress

        ' Lets through Enter, backspace, digits, dot and comma; any other character is cancelled
        ' by replacing it with Chr(0).
        If eventArgs.KeyChar <> Chr(13) Then
            If Not (eventArgs.KeyChar = Chr(8) Or eventArgs.KeyChar = "."c) Then
                If InStr("0123456789.,", eventArgs.KeyChar) = 0 Then
                    eventArgs.KeyChar = Chr(0)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' A new maximum ratio recomputes only the stages, and never during a reset.
    ''' </summary>
    Private Sub OnMaxRatioChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo3.SelectedIndexChanged
        If _isInitializing Then Exit Sub
        RecalculateStages()
    End Sub

    Private Sub OnStrokeKeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Combo4.KeyPress

        ' Uses the same filter as the speed box. Both separators are accepted, so TryParse later
        ' reads the text by the current culture's separator.
        If eventArgs.KeyChar <> Chr(13) Then
            If Not (eventArgs.KeyChar = Chr(8) Or eventArgs.KeyChar = "."c) Then
                If InStr("0123456789.,", eventArgs.KeyChar) = 0 Then
                    eventArgs.KeyChar = Chr(0)
                End If
            End If
        End If

    End Sub

    Private Sub OnMaxRatioKeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Combo3.KeyPress

        ' Enter is swallowed here too and focus moves on to the speed box.
        If eventArgs.KeyChar = Chr(13) Then
            eventArgs.KeyChar = Chr(0)
            Combo2.Focus()
        End If

    End Sub

    Private Sub OnStrokeEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo4.Enter
        Call Combo4.SelectAll()
    End Sub

    Private Sub OnPressureDropsClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPressureDrops.Click
        ' Stages are recomputed after the modal dialog closes, whatever button closed it.
        My.Forms.PressureDropForm.ShowDialog(Me)
        RecalculateStages()
    End Sub

End Class

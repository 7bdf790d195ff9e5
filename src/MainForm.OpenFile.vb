Imports System.IO

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads a binary file.
    ''' </summary>
    Private Sub LoadBinaryFile()
        Dim NORLETECMsgBox1 As New NORLETEC_Message_Box.NORLETECMsgBox

        Try


            Dim View As String

            ' Each read depends on the length of every read before it, so this order must match
            ' the writer field for field. The first Int32 is the configuration number, and it is
            ' applied before any unit value is shown. Unlike the text format, every field is
            ' required. A short file raises an end-of-stream error and ends in the Catch below.
            Using reader As New System.IO.BinaryReader(File.Open(ExportUtils.ProjectName, FileMode.Open, FileAccess.Read))


                'Reads the version number from the first Integer in the file.
                _configVersion = reader.ReadInt32()

                'Set CONFIG number to match current config.
                SetMetricUnits(_configVersion)

                'Loads combo1 selection 
                View = reader.ReadInt32()
                ' View holds the integer as text and is converted back on assignment. An index
                ' outside the combo's items throws and is handled by the Catch.
                Combo1.SelectedIndex = View

                ' Only index 2 selects mode 2; every other index selects mode 1.
                If Combo1.SelectedIndex = 2 Then
                    ExportUtils.ZMethod = 2
                Else
                    ExportUtils.ZMethod = 1
                End If


                'Loads unit convert box values.
                UnitConvert1.DisplayValue = NormalizeDecimalSeparator(reader.ReadString())
                UnitConvert2.DisplayValue = NormalizeDecimalSeparator(reader.ReadString())
                UnitConvert3.DisplayValue = NormalizeDecimalSeparator(reader.ReadString())
                UnitConvert4.DisplayValue = NormalizeDecimalSeparator(reader.ReadString())
                UnitConvert5.DisplayValue = NormalizeDecimalSeparator(reader.ReadString())
                UnitConvert6.DisplayValue = NormalizeDecimalSeparator(reader.ReadString())

                Combo3.SelectedIndex = reader.ReadInt32()


                'Select read results, show in labels only if CFM is good
                View = NormalizeDecimalSeparator(reader.ReadString())
                ' The string is read even in mode 2, where the label shows "0", so every later
                ' read stays at its right position in the stream. The same holds for the three
                ' labels below.
                If ExportUtils.ZMethod = 1 Then
                    Label22.Text = View
                Else
                    Label22.Text = "0"
                End If

                View = NormalizeDecimalSeparator(reader.ReadString())
                If ExportUtils.ZMethod = 1 Then
                    Label23.Text = View
                Else
                    Label23.Text = "0"
                End If

                View = NormalizeDecimalSeparator(reader.ReadString())
                If ExportUtils.ZMethod = 1 Then
                    Label24.Text = View
                Else
                    Label24.Text = "0"
                End If

                View = NormalizeDecimalSeparator(reader.ReadString())
                If ExportUtils.ZMethod = 1 Then
                    Label25.Text = View
                Else
                    Label25.Text = "0"
                End If


                'Combos and Labels
                Combo2.Text = NormalizeDecimalSeparator(reader.ReadString())
                Combo4.Text = NormalizeDecimalSeparator(reader.ReadString())


                'Load table grids
                lblNumStages.Text = NormalizeDecimalSeparator(reader.ReadString())																			'Version 7 Edit
                lblLoadRequired.Text = NormalizeDecimalSeparator(reader.ReadString())																		'Version 7 Edit
                lblPredictedBJP.Text = NormalizeDecimalSeparator(reader.ReadString())																		'Version 7 Edit

                ' The stage count comes from the file itself. Every stage uses nine Singles: eight
                ' for Grid1 columns 0 to 7 and one for Grid2 column 0. Three stages consume 27
                ' Singles (108 bytes). A count of zero reads no rows, and text that is not a whole
                ' number makes CInt throw into the Catch.
                For Table_Index As Integer = 1 To CInt(lblNumStages.Text)
                    For inloop As Integer = 0 To 7
                        View = CStr(reader.ReadSingle())
                        Grid1(Table_Index, inloop).Value = CSng(View)
                    Next

                    View = CStr(reader.ReadSingle())
                    Grid2(Table_Index, 0).Value = CSng(View)
                Next


                'Motor capacity
                ExportUtils.SuctionDropPsi = reader.ReadSingle()																	'Version 7 Edit
                ExportUtils.SuctionDropFraction = reader.ReadSingle()																	'Version 7 Edit
                ExportUtils.InterstageDropPsi = reader.ReadSingle()																	'Version 7 Edit
                ExportUtils.InterstageDropFraction = reader.ReadSingle()																	'Version 7 Edit
                ExportUtils.DischargeDropPsi = reader.ReadSingle()																	'Version 7 Edit
                ExportUtils.DischargeDropFraction = reader.ReadSingle()																	'Version 7 Edit

                'Throttle Valve Settings
                For Index As Integer = 0 To 31																										'version 7 
                    ' Exactly 32 spring rates, indices 0 to 31, four bytes each.
                    ExportUtils.SpringRates(Index) = reader.ReadSingle()																	'version 7 
                Next


                'Temperature Limit Warnings
                For Index As Integer = 1 To 21																										'version 7 
                    ' Exactly 21 mole fractions, indices 1 to 21, read as eight-byte Doubles. Index
                    ' 0 is never filled from the file.
                    ExportUtils.MoleFractions(Index) = reader.ReadDouble()																	'version 7 
                Next


                'Configuration																															'version 8 
                UnitConvert7.ActualText = NormalizeDecimalSeparator(reader.ReadString())


                'Values stored in the files.
                With ExportUtils.CurrentSet

                    '====================================================================================================
                    .SuctionPressure.Minimum = reader.ReadSingle()																	'version 7 
                    .SuctionPressure.Maximum = reader.ReadSingle()																	'version 7 

                    .DischargePressure.Minimum = reader.ReadSingle()																	'version 7 
                    .DischargePressure.Maximum = reader.ReadSingle()																	'version 7 

                    .Speed.Minimum = reader.ReadSingle()																	'version 7 
                    .Speed.Maximum = reader.ReadSingle()																	'version 7 

                    .LoadRating.Minimum = reader.ReadSingle()																	'version 7 
                    .LoadRating.Maximum = reader.ReadSingle()																	'version 7 
                    '====================================================================================================

                    '====================================================================================================
                    For i As Integer = 1 To 6
                        ' The six entries are read as segment X, segment Y, width and height, 24
                        ' Singles in all. With the eight point coordinates above and the rating
                        ' below, the geometry block is 33 Singles.
                        .StageTemperatures(i).Minimum = reader.ReadSingle()																	'version 7 
                        .StageTemperatures(i).Maximum = reader.ReadSingle()																	'version 7 
                        .RodLoadCompression(i) = reader.ReadSingle()																							'version 7 
                        .RodLoadTension(i) = reader.ReadSingle()																							'version 7 
                    Next
                    .Horsepower = reader.ReadSingle()
                    '====================================================================================================
                End With

                'Automatic Update.
                chkAutoUpdate.Checked = CBool(reader.ReadBoolean())																							'version 7

                'Dead air cylinders
                chkDACylinders.Checked = CBool(reader.ReadBoolean())																							'version 7

            End Using

        Catch ex As Exception
            ' ResetForm clears whatever was filled in before the failure. The error is not passed
            ' on, so the caller still runs its post-load steps on the reset form.
            Dim NORLETECMsgBox As New NORLETEC_Message_Box.NORLETECMsgBox
            NORLETECMsgBox.Display(_resources.GetString("sLoadingError"), MsgBoxStyle.OkOnly, _resources.GetString("sMsgBoxTitle"), "", _resources.GetString("sOk"), "", Nothing, Nothing)

            Call ResetForm(False)
        End Try

    End Sub

    ''' <summary>
    ''' Loads a binary file. Hooks into the load button.
    ''' </summary>
    Private Sub OnLoadSizingFileClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLoad.Click

        'Create new NORLETEC Message Box
        Dim NORLETECMsgBox2 As New NORLETEC_Message_Box.NORLETECMsgBox

        'Set load file to sizing filter
        LoadFD.Filter = "Mini Sizing files (*.arsf)|*.arsf;"

        'Show load dialog
        LoadFD.FileName = ""
        Dim Ret As DialogResult = LoadFD.ShowDialog


        'Within if/then that's called only if user selects a file to load
        If Ret = Windows.Forms.DialogResult.OK Then

            'Clear data in case button is clicked before current CFM run is saved -- not a proper close
            ResetForm(False)


            'Read in selected file name--full path and just file name
            ExportUtils.ProjectName = LoadFD.FileName						   '<------entire file path saved here
            _savedFilePath = LoadFD.FileName														   '<------entire file path saved here
            _pendingFileName = System.IO.Path.GetFileName(LoadFD.FileName)							   '<------pretty name saved here


            'Remove extension from title
            _pendingFileName = _pendingFileName.Remove(_pendingFileName.LastIndexOf("."), 5)

            'Change Window Title to saved file name
            Text = _baseTitle & "  " & ShortenPath(_savedFilePath, 50)

            '**** Set this to true so that it's known that this window is being created from a load ****
            _isInitializing = True

            'Load file
            LoadBinaryFile()

            '**** Set this to let program know this create is finished ****
            _isInitializing = False

            ''CoolProp setup
            If ExportUtils.ZMethod = 2 Then
                GasCalculator.RunMixtureCalculation()
            End If


            ' UpdateResults runs between these lines. The text read from the file is put back
            ' afterwards, so the loaded choice is what remains in Combo4.
            Dim savedCombo4Text As String = Combo4.Text


            UpdateResults()
            Combo4.Text = savedCombo4Text


            'set up throttle valve controls and prepare them for data entry
            RecalculateStages()


            'Return focus to selections area
            Combo1.Focus()
            UnitConvert2.Focus()

            'End of dialog if statement
        End If
    End Sub


    ''' <summary>
    ''' A method that fires when 'Legacy' is clicked in the menu.
    ''' </summary>
    ''' <param name="sender">The object raising the event.</param>
    ''' <param name="e">The event arguments.</param>
    Private Sub OnLoadLegacyFileClicked(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpenLegacy.Click


        'Create a new message box.
        Dim NORLETECMsgBox2 As New NORLETEC_Message_Box.NORLETECMsgBox


        'Filter to only allow *.rsf files.  
        LoadFD.Filter = "Legacy sizing files (*.rsf)|*.rsf"
        LoadFD.FilterIndex = 2

        'Show the file dialog and wait for a response
        LoadFD.FileName = ""
        Dim r As DialogResult = LoadFD.ShowDialog

        'If OK is clicked, then read in the file
        If r = Windows.Forms.DialogResult.OK Then
            'clear in case someone clicks new while a save is already opened
            ResetForm(False)

            ' Set the path
            ExportUtils.ProjectName = LoadFD.FileName

            ' Set the path and pretty names.
            _savedFilePath = LoadFD.FileName
            _pendingFileName = System.IO.Path.GetFileName(LoadFD.FileName)

            ' Remove the extention
            _pendingFileName = _pendingFileName.Remove(_pendingFileName.LastIndexOf("."), 4)

            ' Change the window title
            Text = _baseTitle & "  " & ShortenPath(_savedFilePath, 50)


            ' Set the flag saying the form is being loaded from a file.
            _isInitializing = True

            ' Read in data only in the format of the legacy file format.
            LoadTextFile()

            ' Set the configuration number.
            SetMetricUnits(_configVersion)


            ' Clear the flag once loading is finished.
            _isInitializing = False

            ' Setup the CoolProp.
            If ExportUtils.ZMethod = 2 Then
                GasCalculator.RunMixtureCalculation()
            End If

            Dim s1 As String = Combo4.Text

            Combo4.Text = s1


            ' Setup throttle valve controls
            RecalculateStages()


            ' Asks if you want to save your work so when you hit ok on the next page, nothing is lost.
            If NORLETECMsgBox2.Display(_resources.GetString("sLoadWarning"), MsgBoxStyle.YesNo, _resources.GetString("sMsgBoxTitle"), _resources.GetString("sYes"), _resources.GetString("sNo"), "", Nothing, Nothing) = vbYes Then
                ' Yes runs the same handler as the Save menu item, so the loaded project can be
                ' stored at once.
                mnuSave.PerformClick()
            End If

            Combo1.Focus()
            UnitConvert2.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Loads a text file
    ''' </summary>
    Private Sub LoadTextFile()

        ' Setup a new box to say that you want to load something this old/with illegal values.
        Dim NORLETECMsgBox1 As New NORLETEC_Message_Box.NORLETECMsgBox

        Try

            Dim View As String


            ' One value per line, in the same order as the binary format. Everything after the
            ' stage tables is optional. The Peek tests below let older, shorter files load section
            ' by section.
            Using reader As New System.IO.StreamReader(File.Open(ExportUtils.ProjectName, FileMode.Open, FileAccess.Read))

                'Loads combo1 selection
                View = reader.ReadLine
                View = NormalizeDecimalSeparator(View)

                ' TryParse writes into the property through VB's copy-back of a ByRef argument, so
                ' SelectedIndex is set even when parsing fails, and a failed parse already leaves
                ' 0. A number outside the combo's items throws into the Catch.
                If Not Integer.TryParse(View, Combo1.SelectedIndex) Then
                    Combo1.SelectedIndex = 0
                End If

                If Combo1.SelectedIndex = 2 Then
                    ExportUtils.ZMethod = 2
                Else
                    ExportUtils.ZMethod = 1
                End If

                'Loads unit convert box values.
                View = reader.ReadLine
                View = NormalizeDecimalSeparator(View)
                ' Each of the six unit values is one line. Text that does not parse gives 0
                ' instead of failing the load.
                If Not Single.TryParse(View, UnitConvert1.DisplayValue) Then
                    UnitConvert1.DisplayValue = 0
                End If

                View = reader.ReadLine
                View = NormalizeDecimalSeparator(View)
                If Not Single.TryParse(View, UnitConvert2.DisplayValue) Then
                    UnitConvert2.DisplayValue = 0
                End If

                View = reader.ReadLine
                View = NormalizeDecimalSeparator(View)
                If Not Single.TryParse(View, UnitConvert3.DisplayValue) Then
                    UnitConvert3.DisplayValue = 0
                End If

                View = reader.ReadLine
                View = NormalizeDecimalSeparator(View)
                If Not Single.TryParse(View, UnitConvert4.DisplayValue) Then
                    UnitConvert4.DisplayValue = 0
                End If

                View = reader.ReadLine
                View = NormalizeDecimalSeparator(View)
                If Not Single.TryParse(View, UnitConvert5.DisplayValue) Then
                    UnitConvert5.DisplayValue = 0
                End If

                View = reader.ReadLine
                View = NormalizeDecimalSeparator(View)
                If Not Single.TryParse(View, UnitConvert6.DisplayValue) Then
                    UnitConvert6.DisplayValue = 0
                End If

                ' Unlike the lines around it, this one has no fallback. Text that is not a whole
                ' number throws into the Catch.
                Combo3.SelectedIndex = NormalizeDecimalSeparator(reader.ReadLine())

                'Select read results, show in labels only if CFM is good
                View = NormalizeDecimalSeparator(reader.ReadLine())
                ' The line is read in both modes so later lines stay matched to their fields.
                If ExportUtils.ZMethod = 1 Then
                    Label22.Text = View

                Else
                    Label22.Text = "0"
                End If

                View = NormalizeDecimalSeparator(reader.ReadLine())
                If ExportUtils.ZMethod = 1 Then
                    Label23.Text = View

                Else
                    Label23.Text = "0"
                End If

                View = NormalizeDecimalSeparator(reader.ReadLine())
                If ExportUtils.ZMethod = 1 Then
                    Label24.Text = View

                Else
                    Label24.Text = "0"
                End If

                View = NormalizeDecimalSeparator(reader.ReadLine())
                If ExportUtils.ZMethod = 1 Then
                    Label25.Text = View

                Else
                    Label25.Text = "0"
                End If

                'Combos and Labels
                Combo2.Text = NormalizeDecimalSeparator(reader.ReadLine())
                Combo4.Text = NormalizeDecimalSeparator(reader.ReadLine())

                'Load table grids
                lblNumStages.Text = NormalizeDecimalSeparator(reader.ReadLine())
                lblLoadRequired.Text = NormalizeDecimalSeparator(reader.ReadLine())
                lblPredictedBJP.Text = NormalizeDecimalSeparator(reader.ReadLine())

                ' Nine lines per stage, as in the binary format. A stage count that is not a whole
                ' number throws into the Catch.
                For table_Index As Integer = 1 To CInt(lblNumStages.Text)
                    For inloop As Integer = 0 To 7
                        View = NormalizeDecimalSeparator(reader.ReadLine())
                        If Not Single.TryParse(View, Grid1(table_Index, inloop).Value) Then
                            Grid1(table_Index, inloop).Value = 0
                        End If

                    Next

                    View = NormalizeDecimalSeparator(reader.ReadLine())
                    If Not Single.TryParse(View, Grid2(table_Index, 0).Value) Then
                        Grid2(table_Index, 0).Value = 0
                    End If

                Next

                'First things first -- don't attempt to load these values if no additional lines of text to read
                If reader.Peek <> -1 Then

                    'Motor capacity

                    View = NormalizeDecimalSeparator(reader.ReadLine())
                    ' Reached only when lines remain after the stage tables. Otherwise the Else at
                    ' the end of this block supplies defaults.
                    If Not Single.TryParse(View, ExportUtils.SuctionDropPsi) Then
                        ExportUtils.SuctionDropPsi = 0
                    End If

                    View = NormalizeDecimalSeparator(reader.ReadLine())
                    If Not Single.TryParse(View, ExportUtils.SuctionDropFraction) Then
                        ExportUtils.SuctionDropFraction = 0
                    End If

                    View = NormalizeDecimalSeparator(reader.ReadLine())
                    If Not Single.TryParse(View, ExportUtils.InterstageDropPsi) Then
                        ExportUtils.InterstageDropPsi = 0
                    End If

                    View = NormalizeDecimalSeparator(reader.ReadLine())
                    If Not Single.TryParse(View, ExportUtils.InterstageDropFraction) Then
                        ExportUtils.InterstageDropFraction = 0
                    End If

                    View = NormalizeDecimalSeparator(reader.ReadLine())
                    If Not Single.TryParse(View, ExportUtils.DischargeDropPsi) Then
                        ExportUtils.DischargeDropPsi = 0
                    End If

                    View = NormalizeDecimalSeparator(reader.ReadLine())
                    If Not Single.TryParse(View, ExportUtils.DischargeDropFraction) Then
                        ExportUtils.DischargeDropFraction = 0
                    End If

                    'Throttle Valve Settings
                    For Index As Integer = 0 To 31
                        View = NormalizeDecimalSeparator(reader.ReadLine())
                        If Not Single.TryParse(View, ExportUtils.SpringRates(Index)) Then
                            ExportUtils.SpringRates(Index) = 0
                        End If
                    Next

                    ' Each further section is tested at its boundary. A file may end at any of
                    ' them, and the fields after that point keep what ResetForm left, apart from
                    ' the Else branches.
                    If reader.Peek <> -1 Then

                        'Temperature Limit Warnings
                        For Index As Integer = 1 To 21
                            View = NormalizeDecimalSeparator(reader.ReadLine())
                            ' Indices 1 to 21, parsed as Double; index 0 is not read.
                            If Not Double.TryParse(View, ExportUtils.MoleFractions(Index)) Then
                                ExportUtils.MoleFractions(Index) = 0
                            End If
                        Next

                        If reader.Peek <> -1 Then
                            'Configuration
                            View = NormalizeDecimalSeparator(reader.ReadLine())
                            ' The configuration number comes this late in the text format, so the
                            ' caller applies the units only after the whole file has been read.
                            If Not Integer.TryParse(View, _configVersion) Then
                                _configVersion = 0
                            End If

                            If reader.Peek <> -1 Then
                                UnitConvert7.ActualText = NormalizeDecimalSeparator(reader.ReadLine())

                                If reader.Peek <> -1 Then
                                    With ExportUtils.CurrentSet
                                        View = NormalizeDecimalSeparator(reader.ReadLine())
                                        If Not Single.TryParse(View, .SuctionPressure.Minimum) Then
                                            .SuctionPressure.Minimum = 0
                                        End If
                                        View = NormalizeDecimalSeparator(reader.ReadLine())
                                        If Not Single.TryParse(View, .SuctionPressure.Maximum) Then
                                            .SuctionPressure.Maximum = 0
                                        End If

                                        View = NormalizeDecimalSeparator(reader.ReadLine())
                                        If Not Single.TryParse(View, .DischargePressure.Minimum) Then
                                            .DischargePressure.Minimum = 0
                                        End If

                                        View = NormalizeDecimalSeparator(reader.ReadLine())
                                        If Not Single.TryParse(View, .DischargePressure.Maximum) Then
                                            .DischargePressure.Maximum = 0
                                        End If

                                        View = NormalizeDecimalSeparator(reader.ReadLine())
                                        If Not Single.TryParse(View, .Speed.Minimum) Then
                                            .Speed.Minimum = 0
                                        End If

                                        View = NormalizeDecimalSeparator(reader.ReadLine())
                                        If Not Single.TryParse(View, .Speed.Maximum) Then
                                            .Speed.Maximum = 0
                                        End If

                                        View = NormalizeDecimalSeparator(reader.ReadLine())
                                        If Not Single.TryParse(View, .LoadRating.Minimum) Then
                                            .LoadRating.Minimum = 0
                                        End If

                                        View = NormalizeDecimalSeparator(reader.ReadLine())
                                        If Not Single.TryParse(View, .LoadRating.Maximum) Then
                                            .LoadRating.Maximum = 0
                                        End If

                                        For i As Integer = 1 To 6
                                            View = NormalizeDecimalSeparator(reader.ReadLine())
                                            If Not Single.TryParse(View, .StageTemperatures(i).Minimum) Then
                                                .StageTemperatures(i).Minimum = 0
                                            End If

                                            View = NormalizeDecimalSeparator(reader.ReadLine())
                                            If Not Single.TryParse(View, .StageTemperatures(i).Maximum) Then
                                                .StageTemperatures(i).Maximum = 0
                                            End If

                                            View = NormalizeDecimalSeparator(reader.ReadLine())
                                            If Not Single.TryParse(View, .RodLoadCompression(i)) Then
                                                .RodLoadCompression(i) = 0
                                            End If

                                            View = NormalizeDecimalSeparator(reader.ReadLine())
                                            If Not Single.TryParse(View, .RodLoadTension(i)) Then
                                                .RodLoadTension(i) = 0
                                            End If
                                        Next

                                        View = NormalizeDecimalSeparator(reader.ReadLine())
                                        If Not Single.TryParse(View, .Horsepower) Then
                                            .Horsepower = 0
                                        End If

                                        ' Both check-box lines are read under one test. CBool
                                        ' accepts "True", "False" or a number. Any other text
                                        ' throws into the Catch, which resets the whole form.
                                        If reader.Peek <> -1 Then
                                            'Automatic Update.
                                            chkAutoUpdate.Checked = CBool(NormalizeDecimalSeparator(reader.ReadLine()))
                                            chkDACylinders.Checked = CBool(NormalizeDecimalSeparator(reader.ReadLine()))
                                        End If
                                    End With
                                End If
                            End If
                        Else
                            ' A file that ends right after the mole fractions is taken as
                            ' configuration 1. A file that ends right after the spring rates sets
                            ' no configuration, so the number keeps whatever value it had before.
                            _configVersion = 1
                        End If
                    End If
                Else
                    ' A file that ends right after the stage tables gets these fixed values. Exit
                    ' temperature and both diameters become 0.02; the other three values and all
                    ' 32 spring rates become zero.
                    ExportUtils.SuctionDropPsi = 0
                    ExportUtils.SuctionDropFraction = 0.02                                    'version 7.34
                    ExportUtils.InterstageDropPsi = 0
                    ExportUtils.InterstageDropFraction = 0.02                                    'version 7.34
                    ExportUtils.DischargeDropPsi = 0
                    ExportUtils.DischargeDropFraction = 0.02                                    'version 7.34

                    For indexa As Integer = 0 To 31

                        ExportUtils.SpringRates(indexa) = 0

                    Next
                End If
            End Using

        Catch ex As Exception

            ' The error is shown and the form reset here, not passed on. The caller still sets the
            ' units, runs its post-load steps and offers to save.
            Dim NORLETECMsgBox As New NORLETEC_Message_Box.NORLETECMsgBox
            Call NORLETECMsgBox.Display(_resources.GetString("sLoadingError"), MsgBoxStyle.OkOnly, _resources.GetString("sMsgBoxTitle"), "", _resources.GetString("sOk"), "", Nothing, Nothing)

            Call ResetForm(False)

        End Try
    End Sub

End Class

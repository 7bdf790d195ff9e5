Imports System.Drawing.Printing
Imports System.Reflection
Imports Microsoft.Win32

''' <summary>One short test a job, run the way a user runs the program.</summary>
Public Class JobTests

    ''' <summary>
    ''' A saved language must skip the chooser: the splash has been shown and is already gone, and
    ''' any LanguageSelectForm still open must be hidden.
    ''' </summary>
    <Fact>
    Public Sub Language_SavedLanguageOpensMainFormUnderThatCulture()
        Run(Sub()
                Dim main = MainWindow()
                Assert.True(main.Visible)
                Assert.Equal("en-US", StartCulture)
                Assert.True(SplashShown)
                Assert.False(Application.OpenForms.OfType(Of SplashForm).Any())
                Assert.False(Application.OpenForms.OfType(Of LanguageSelectForm).Any(Function(f) f.Visible))
            End Sub)
    End Sub

    ''' <summary>
    ''' The first start records acceptance as the string "1" under LicenseAccept and leaves the
    ''' natural-gas sample in the user's Documents; loading it gives the same four results as
    ''' Sizing_TypicalNaturalGas, which ties the copied sample to that sizing.
    ''' </summary>
    <Fact>
    Public Sub Licence_AcceptRecordsItAndCopiesTheSampleThatOpens()
        Run(Sub()
                MainWindow()
                Assert.True(LicenceShown)
                Assert.Equal("1", Registry.CurrentUser.OpenSubKey("Software\NORLETEC's MiniSizing App").GetValue("LicenseAccept"))
                Dim sample = Path.Combine(Documents(), "NORLETEC Demo Files", "MiniSizing", "Sample-Typical Natural Gas.arsf")
                Assert.True(File.Exists(sample))
                Dim main = Fresh()
                ' The file is chosen before the menu click because that click opens the file
                ' dialog that takes the answer; the same order holds for every ChooseFile below.
                ChooseFile(sample)
                main.mnuLoad.PerformClick()
                Assert.Equal({"3", "944.3", "923.5", "5.33"}, {main.lblNumStages.Text, main.lblLoadRequired.Text, main.lblPredictedBJP.Text, main.lblEstimatedFlow.Text})
            End Sub)
    End Sub

    ''' <summary>
    ''' These figures are the baseline that later tests return to: 944.3 and 923.5 come back after
    ''' the metric round trip, after saving and reopening, and when the sample file is loaded.
    ''' </summary>
    <Fact>
    Public Sub Sizing_TypicalNaturalGas()
        Run(Sub()
                Dim main = Typical()
                Assert.Equal({"1.302", "0.583", "348.9", "668.6"}, {main.Label22.Text, main.Label23.Text, main.Label24.Text, main.Label25.Text})
                Assert.Equal("4.75", main.Combo4.Text)
                Assert.Equal({"3", "944.3", "923.5", "5.33"}, {main.lblNumStages.Text, main.lblLoadRequired.Text, main.lblPredictedBJP.Text, main.lblEstimatedFlow.Text})
                Assert.Equal({"14.3", "9.3", "5.9", Nothing, Nothing, Nothing}, Cells(main.Grid2, 0))
                Assert.Equal({"48.7", "146.1", "393.3", Nothing, Nothing, Nothing}, Cells(main.Grid2, 1))
                Assert.False(main.lblBadZs.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub Sizing_GasPropertiesEnteredByTheUser()
        Run(Sub()
                Dim main = Fresh()
                ' The handler is set up before the choice that opens FlowInputDialog, since
                ' selecting index 1 of Combo1 is what opens it.
                WhenOpen(Of FlowInputDialog)(Sub(f)
                                                 f.TextBox0.Text = "1.28"
                                                 f.TextBox1.Text = "0.65"
                                                 f.TextBox2.Text = "670"
                                                 f.TextBox3.Text = "375"
                                                 f.cmdOK.PerformClick()
                                             End Sub)
                main.Combo1.SelectedIndex = 1
                ' TextBox2 (670) comes back in Label25 and TextBox3 (375) in Label24, so the
                ' dialog's field order differs from the labels', and each is shown to one decimal.
                Assert.Equal({"1.280", "0.650", "375.0", "670.0"}, {main.Label22.Text, main.Label23.Text, main.Label24.Text, main.Label25.Text})
                EnterSizing(main)
                Assert.Equal({"3", "938.0", "922.6"}, {main.lblNumStages.Text, main.lblLoadRequired.Text, main.lblPredictedBJP.Text})
            End Sub)
    End Sub

    ' The example of NIST's public AGA-8 DETAIL code: Z = 1.173801364147326 at 400 K and 50 MPa.
    Private Shared ReadOnly NistExample As Double() = {0.77824, 0.02, 0.06, 0.08, 0.03, 0.0001, 0.0025, 0.004, 0.002, 0.005, 0.0015, 0.003, 0.0005, 0.00165, 0.00215, 0.00088, 0.00024, 0.00015, 0.00009, 0.007, 0.001}

    ''' <summary>
    ''' The 21 mole fractions sum to exactly 1 and go into the second column of the dialog's grid,
    ''' one row per component, before index 2 of Combo1 opens the dialog.
    ''' </summary>
    <Fact>
    Public Sub Sizing_GasCompositionThroughAga8()
        Run(Sub()
                Dim main = Fresh()
                WhenOpen(Of PressureInputDialog)(Sub(f)
                                                     f.TextBox00.Text = "1.29"
                                                     f.TextBox01.Text = "0.7"
                                                     For i = 0 To 20
                                                         f.DataGridView1(1, i).Value = NistExample(i).ToString()
                                                     Next
                                                     f.cmdOK.PerformClick()
                                                 End Sub)
                main.Combo1.SelectedIndex = 2
                ' MoleFractions holds one entry ahead of the components, which is why the
                ' comparison skips its first element.
                Assert.Equal(NistExample, ExportUtils.MoleFractions.Skip(1))
                Dim t As Double = 400, p As Double = 50
                ' The temperature-dependent coefficients are computed first, then the density is
                ' solved at the same 400 K and 50 MPa, and Z is compared to nine decimal places.
                GasCalculator.ComputeDerivedCoefficients(t)
                Dim density = GasCalculator.SolveByBrent(p, t)
                Assert.Equal(1.173801364147326, GasCalculator.ComputeCompressibilityFactor(density, t), 9)
                EnterSizing(main)
                ' With the composition route, Labels 24 and 25 show N/A instead of numbers such as
                ' the 348.9 and 668.6 of the typical gas.
                Assert.Equal({"N/A", "N/A"}, {main.Label24.Text, main.Label25.Text})
                Assert.Equal({"3", "938.2", "929.7"}, {main.lblNumStages.Text, main.lblLoadRequired.Text, main.lblPredictedBJP.Text})
                Assert.Equal({"14.3", "9.3", "5.8", Nothing, Nothing, Nothing}, Cells(main.Grid2, 0))
                Assert.False(main.lblBadZs.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub AltitudeAndAtmosphericPressureKeptInStep()
        Run(Sub()
                Dim main = Fresh()
                main.UnitConvert7.ActualText = "5000"
                ' OnLeave is invoked directly, as a user leaving the box would cause, before each
                ' check.
                Raise(main.UnitConvert7, "OnLeave")
                Assert.Equal("12.240", main.UnitConvert5.ActualText)
                main.UnitConvert5.ActualText = "14.7"
                Raise(main.UnitConvert5, "OnLeave")
                ' Since pressure falls as altitude rises, a result of -8.0 means 14.7 lies just
                ' above the pressure the program gives to zero altitude.
                Assert.Equal("-8.0", main.UnitConvert7.ActualText)
            End Sub)
    End Sub

    <Fact>
    Public Sub GridEditsRecalculate()
        Run(Sub()
                Dim main = Typical()
                ' Setting Value alone ends no edit, so the cell is made current and an edit is
                ' begun and ended; the expected 10.1 depends on that end-of-edit handling.
                main.Grid1(1, 0).Value = "2"
                main.Grid1.CurrentCell = main.Grid1(1, 0)
                main.Grid1.BeginEdit(False)
                main.Grid1.EndEdit()
                Assert.Equal("10.1", main.Grid2(1, 0).Value)
                Assert.Equal("10.1", main.Grid1(1, 7).Value)
                ' With auto-update off, ticking double-acting cylinders still moves Grid2 from
                ' 10.1 to 14.2 but leaves row 7 of Grid1 at 10.1, so the checks tell apart which
                ' outputs follow the box.
                main.chkAutoUpdate.Checked = False
                main.chkDACylinders.Checked = True
                Assert.Equal("14.2", main.Grid2(1, 0).Value)
                Assert.Equal("10.1", main.Grid1(1, 7).Value)
                Assert.Equal("470.5", main.lblPredictedBJP.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub MetricSwitchConvertsInputsAndGrid()
        Run(Sub()
                Dim main = Typical()
                main.mnuMetricUnits.PerformClick()
                Assert.Equal("barg", main.UnitConvert1.DisplayUnit)
                ' 50 psiG divided by 14.5038 psi per bar gives 3.447 barg.
                Assert.Equal("3.447", main.UnitConvert1.ActualText)
                Assert.Equal("26.7", main.UnitConvert3.ActualText)
                Assert.Equal("Rod diameter (mm)", main.Grid1(0, 2).Value)
                Assert.Equal({"3", "706.2"}, {main.lblNumStages.Text, main.lblLoadRequired.Text})
                Assert.Equal("363.0", main.Grid2(1, 0).Value)
                main.mnuMetricUnits.PerformClick()
                ' Switching back must show exactly 50.000; converting the rounded 3.447 back would
                ' give 3.447 × 14.5038 ≈ 49.995, so the unrounded value has to survive the round
                ' trip.
                Assert.Equal({"psiG", "50.000"}, {main.UnitConvert1.DisplayUnit, main.UnitConvert1.ActualText})
                Assert.Equal("Rod diameter (in)", main.Grid1(0, 2).Value)
                Assert.Equal("944.3", main.lblLoadRequired.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub PressureDropsReachTheStages()
        Run(Sub()
                Dim main = Typical()
                WhenOpen(Of PressureDropForm)(Sub(f)
                                                  f.UnitConvert1.ActualText = "10"
                                                  f.cmdContinue.PerformClick()
                                              End Sub)
                main.mnuPressureDrops.PerformClick()
                ' A drop of 10 typed in US units is stored as the fraction 0.1, so the box takes a
                ' percentage.
                Assert.Equal(0.1F, ExportUtils.SuctionDropFraction)
                Assert.Equal("43.5", main.Grid2(1, 1).Value)
                ' In metric units a drop is entered in bar, and shown again in bar.
                main.mnuMetricUnits.PerformClick()
                Dim shown = ""
                WhenOpen(Of PressureDropForm)(Sub(f)
                                                  f.UnitConvert0.ActualText = "1"
                                                  f.cmdContinue.PerformClick()
                                              End Sub)
                main.mnuPressureDrops.PerformClick()
                ' This opening only reads the box back before continuing, which shows the bar
                ' value entered, 1.0, rather than a converted fraction.
                WhenOpen(Of PressureDropForm)(Sub(f)
                                                  shown = f.UnitConvert0.ActualText
                                                  f.cmdContinue.PerformClick()
                                              End Sub)
                main.mnuPressureDrops.PerformClick()
                Assert.Equal("1.0", shown)
                Assert.Equal("2.0", main.Grid2(1, 1).Value)
            End Sub)
    End Sub

    <Fact>
    Public Sub FileNewResetsAfterAsking()
        Run(Sub()
                Dim main = Typical()
                ' The answer is queued for the confirmation that mnuNew asks: Cancel must keep the
                ' three-stage sizing, OK must reset to one stage, zero BJP, 0.000 and an empty
                ' first Grid2 row.
                Press(DialogResult.Cancel)
                main.mnuNew.PerformClick()
                Assert.Equal("3", main.lblNumStages.Text)
                Press(DialogResult.OK)
                main.mnuNew.PerformClick()
                Assert.Equal({"1", "0", "0.000"}, {main.lblNumStages.Text, main.lblPredictedBJP.Text, main.UnitConvert1.ActualText})
                Assert.Equal({Nothing, Nothing, Nothing, Nothing, Nothing, Nothing}, Cells(main.Grid2, 0))
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveThenOpenGivesBackTheSizing()
        Dim file = Path.Combine(Path.GetTempPath(), "minisizing-test.arsf")
        ' The file is deleted first so that a copy left by an earlier run cannot satisfy the load
        ' below.
        IO.File.Delete(file)
        Run(Sub()
                Dim main = Typical()
                ChooseFile(file)
                main.mnuSaveAs.PerformClick()
                ' Save As puts the file name into the window title.
                Assert.EndsWith("minisizing-test.arsf", main.Text)
                Fresh()
                ChooseFile(file)
                main.mnuLoad.PerformClick()
                Assert.Equal({"50.000", "1000.000", "5.000"}, {main.UnitConvert1.ActualText, main.UnitConvert2.ActualText, main.UnitConvert6.ActualText})
                ' Speed 1200 and stroke 4.75 come back as text in Combo2 and Combo4.
                Assert.Equal({"1200", "4.75"}, {main.Combo2.Text, main.Combo4.Text})
                Assert.Equal({"3", "944.3", "923.5"}, {main.lblNumStages.Text, main.lblLoadRequired.Text, main.lblPredictedBJP.Text})
                Assert.Equal({"14.3", "9.3", "5.9", Nothing, Nothing, Nothing}, Cells(main.Grid2, 0))
            End Sub)
    End Sub

    <Fact>
    Public Sub OpenLegacyFiles()
        Dim file = Path.Combine(Path.GetTempPath(), "minisizing-test.rsf")
        ' Three stages of nine lines each make the 27 stage lines, after the 17 lines of head.
        Dim stages = {"1", "15", "2", "2", "7.25", "100", "186", "14.3", "14.3",
                      "1", "15", "2", "1", "6", "100", "495", "9.3", "9.3",
                      "1", "15", "2", "1", "4.5", "100", "1279", "5.9", "5.9"}
        Dim head = {"0", "50", "1000", "80", "120", "14.7", "5", "3", "1.302", "0.583", "348.9", "668.6", "1200", "4.75", "3", "944.3", "916.6"}
        Run(Sub()
                Dim main = Fresh()
                ' A whole file: the stage tables, drops, spring rates, composition, units, altitude, sets and boxes.
                IO.File.WriteAllLines(file, head.Concat(stages).Concat({"0", "0.05", "0", "0.02", "0", "0.02"}).Concat(Enumerable.Repeat("0", 32 + 21)).Concat({"1", "500"}).Concat(Enumerable.Repeat("0", 8 + 24 + 1)).Concat({"True", "False"}))
                Press(DialogResult.No)
                ChooseFile(file)
                main.mnuOpenLegacy.PerformClick()
                ' The second of the six drop values, 0.05, comes back as the suction fraction, and
                ' the 500 after the run of 32 + 21 zeros fills UnitConvert7.
                Assert.Equal(0.05F, ExportUtils.SuctionDropFraction)
                Assert.Equal({"50.000", "500"}, {main.UnitConvert1.ActualText, main.UnitConvert7.ActualText})
                Assert.Equal("3", main.lblNumStages.Text)
                ' The expected 14.5 and 9.4 are not the 14.3 and 9.3 written in the stage tables,
                ' so the check covers what the program derives on opening, not what it copied.
                Assert.Equal({"14.5", "9.4", "5.9", Nothing, Nothing, Nothing}, Cells(main.Grid1, 7))
                ' An older file ends after the stage tables: the drops take their defaults.
                IO.File.WriteAllLines(file, head.Concat(stages))
                Press(DialogResult.No)
                ChooseFile(file)
                main.mnuOpenLegacy.PerformClick()
                Assert.Equal(0.02F, ExportUtils.SuctionDropFraction)
                Assert.Equal("3", main.lblNumStages.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExportAndLogoHandOffToTheDesktop()
        Dim log = Path.Combine(Path.GetTempPath(), "minisizing-test-xdg-open.log")
        IO.File.Delete(log)
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", log)
        ' The stubs folder goes first on PATH, joined with the Unix ':' separator and reached four
        ' folders above the test output, so the program's xdg-open is the script there, which adds
        ' each address it gets as a line in the XDG_OPEN_LOG file.
        Environment.SetEnvironmentVariable("PATH", Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs")) & ":" & Environment.GetEnvironmentVariable("PATH"))
        Run(Sub()
                ' Two stages, exported with "Automatic HP loss".
                Dim main = EnterSizing(Fresh(), "60", "600", "100", "6", "600")
                WhenOpen(Of RcmViewerForm)(Sub(f)
                                               f.Check1.Checked = True
                                               f.cmdProceed.PerformClick()
                                           End Sub)
                main.mnueRCM.PerformClick()
                Dim handed = ""
                ' The hand-off runs in another process, so the log is polled up to 50 times at 100
                ' ms, five seconds at most.
                For i = 1 To 50
                    If IO.File.Exists(log) Then handed = IO.File.ReadAllText(log).Trim()
                    If handed <> "" Then Exit For
                    Threading.Thread.Sleep(100)
                Next
                Dim export = handed.Replace("xdg-open stand-in: ", "")
                ' Exports are named eSF_ plus 8 or 9 digits with .rvf; the sibling file with .r$f
                ' in place of .rvf holds the plain eRCM header.
                Assert.Matches("/eSF_\d{8,9}\.rvf$", export)
                ' The header packs values into zero-padded seven-character fields: 00060.0,
                ' 00600.0, 00080.0, then 00600.0, the speed that reads 00000.0 in the second
                ' export once Combo2 is cleared.
                Assert.StartsWith("eRCM:00060.000600.000080.000600.0", IO.File.ReadAllText(export.Replace(".rvf", ".r$f")))
                ' The .rvf is not read as it stands; XorCopyFile writes a readable copy beside it.
                ExportUtils.XorCopyFile(export, export & ".txt")
                Dim lines = IO.File.ReadAllLines(export & ".txt")
                ' Each volume is the line after a "True" then " 10 " pair; with π/4 in full, 15² ×
                ' 9 × π/4 ≈ 1590.431 and 8.9² × 9 × π/4 ≈ 559.90.
                Assert.Equal({"A002", "Sizing", " 0 ", " 0 ", " 2 ", "2"}, lines.Take(6))
                ' Each cylinder carries its own swept volume, 0.7854 x bore² x stroke: bores 15.0 and 8.9 in, stroke 9 in.
                Assert.Equal({" 1590.431 ", " 559.9025 "}, lines.Where(Function(l, i) i > 1 AndAlso lines(i - 1) = " 10 " AndAlso lines(i - 2) = "True"))
                Assert.Contains("=====ERCM VIEWER=====", lines)
                Assert.Equal("""Mini Sizer""", lines.Last())
                ' Speed and stroke cleared without leaving their boxes: the export goes out with speed 0.
                main.Combo2.Text = ""
                main.Combo4.Text = ""
                WhenOpen(Of RcmViewerForm)(Sub(f) f.cmdProceed.PerformClick())
                main.mnueRCM.PerformClick()
                ' Each hand-off adds a line, so this waits for the log to reach a second one.
                For i = 1 To 50
                    If IO.File.ReadAllLines(log).Length > 1 Then Exit For
                    Threading.Thread.Sleep(100)
                Next
                export = IO.File.ReadAllLines(log).Last().Replace("xdg-open stand-in: ", "")
                Assert.StartsWith("eRCM:00060.000600.000080.000000.0", IO.File.ReadAllText(export.Replace(".rvf", ".r$f")))
                ' The log text is kept so that the refused export below can be shown to add
                ' nothing.
                handed = IO.File.ReadAllText(log).Trim()
                ' The file has ten cylinder slots: more is refused.
                main.Grid1(1, 0).Value = "4"
                main.Grid1(2, 0).Value = "4"
                main.Grid1(3, 0).Value = "4"
                Dim refused = ""
                WhenOpen(Of RcmViewerForm)(Sub(f) f.cmdProceed.PerformClick())
                ' The error box is matched by its type name and closed inside the handler so the
                ' menu click can return; its caption is kept for the check.
                WhenOpen(Function(f) f.GetType().Name = "MessageBoxForm", Sub(f)
                                                                             refused = f.Text
                                                                             f.Close()
                                                                         End Sub)
                main.mnueRCM.PerformClick()
                Assert.Equal("Mini Sizing Application Error:", refused)
                ' The half-second wait gives a stray hand-off time to reach the log before the log
                ' is compared unchanged.
                Threading.Thread.Sleep(500)
                Assert.Equal(handed, IO.File.ReadAllText(log).Trim())
                ' The logo hands the maker's address to the desktop the same way.
                Raise(main.PictureBox1, "OnClick")
                ' The logo's address goes through the same xdg-open, so after a one-second wait it
                ' is the last line of the log.
                Threading.Thread.Sleep(1000)
                Assert.EndsWith("xdg-open stand-in: http://www.vendor.example/", IO.File.ReadAllText(log).Trim())
            End Sub)
    End Sub

    <Fact>
    Public Sub HelpManualAboutAndLicenceOpen()
        Run(Sub()
                Dim main = MainWindow()
                Dim shown = ""
                ' The help form's text ends with the manual's file name because the PDF control in
                ' the stubs folder only labels the file it is given.
                WhenOpen(Of Axacrobat)(Sub(f)
                                           shown = AllText(f)
                                           f.Close()
                                       End Sub)
                main.mnuShowHelp.PerformClick()
                Assert.EndsWith("MiniSizing Manual.pdf", shown.Trim())
                WhenOpen(Of AboutForm)(Sub(f)
                                           shown = f.lblVersion.Text
                                           f.Close()
                                       End Sub)
                main.mnuAbout.PerformClick()
                Assert.Equal("Version: 1.0.0.0", shown)
                main.mnuLicense.PerformClick()
                Dim licence = Application.OpenForms.OfType(Of LicenseDialog).Single()
                Assert.True(licence.Visible)
                ' Opened from the menu, the licence is only shown: Reject is hidden and Accept
                ' reads OK.
                Assert.False(licence.cmdReject.Visible)
                Assert.Equal("OK", licence.cmdAccept.Text)
                licence.cmdAccept.PerformClick()
                Assert.False(Application.OpenForms.OfType(Of LicenseDialog).Any())
                ' Closed some other way, the read-only view only closes too: the program goes on.
                main.mnuLicense.PerformClick()
                Application.OpenForms.OfType(Of LicenseDialog).Single().Close()
                Assert.True(main.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub CheckForUpdates()
        Dim source = Path.Combine(Path.GetTempPath(), "minisizing-test-update.txt")
        IO.File.WriteAllText(source, "9.0.0.0")
        Run(Sub()
                Dim main = MainWindow()
                Dim said As New List(Of String)
                Environment.SetEnvironmentVariable("UPDATE_SOURCE", Nothing)
                ' With no source, the updater's own OK box says no update source is set; the next
                ' two answers go to a question asked before installing, where No keeps the window
                ' open and Yes lets it close.
                Press(said, DialogResult.OK)
                main.mnuUpdates.PerformClick()
                Environment.SetEnvironmentVariable("UPDATE_SOURCE", source)
                Press(said, DialogResult.No)
                main.mnuUpdates.PerformClick()
                Assert.True(main.Visible)
                Press(said, DialogResult.Yes)
                main.mnuUpdates.PerformClick()
                ' UPDATE_SOURCE is cleared at once so that no later click reads the temporary
                ' file.
                Environment.SetEnvironmentVariable("UPDATE_SOURCE", Nothing)
                Assert.False(main.Visible)
                ' One message per click: three clicks, three messages.
                Assert.Equal(3, said.Count)
                Assert.Contains("No update source", said(0))
                ' The update cleared the acceptance: the next start asks for the licence again.
                LicenceShown = False
                MainWindow()
                Assert.True(LicenceShown)
            End Sub)
    End Sub

    <Fact>
    Public Sub CompressorResourcesAndTypesOpen()
        Run(Sub()
                Dim main = MainWindow()
                main.mnuCompRes.PerformClick()
                main.mnuCompRes.PerformClick()
                ' Two clicks still leave a single resources window, centred on the main window;
                ' the / in the expected point gives a Double, which becomes a whole coordinate
                ' when the Point is built.
                Dim resources = Application.OpenForms.OfType(Of Compressor_Resources.frmCompressorResourcesMain)().Single()
                Assert.True(resources.Visible)
                Assert.Equal(New Point(main.Left + (main.Width - resources.Width) / 2, main.Top + (main.Height - resources.Height) / 2), resources.Location)
                resources.Close()
                Dim size As Size
                WhenOpen(Of CompressorTypesForm)(Sub(f)
                                                     ' The size is read while the form is open and must
                                                     ' equal the large compressor-types image; the click
                                                     ' raised on the form lets the test go on.
                                                     size = f.ClientSize
                                                     Raise(f, "OnClick")
                                                 End Sub)
                Raise(main.PictureBox3, "OnClick")
                Assert.Equal(ProjectResources.CompressorTypes_Large.Size, size)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitAsksAndRemovesTheExportFiles()
        ' The name fits the export pattern, eSF_ plus eight digits and .rvf in the temp folder,
        ' which is what Exit removes.
        Dim export = Path.Combine(Path.GetTempPath(), "eSF_00000001.rvf")
        IO.File.WriteAllText(export, "")
        Run(Sub()
                Dim main = MainWindow()
                ' No must leave both the window and the file; only Yes closes the window and
                ' deletes the file.
                Press(DialogResult.No)
                main.mnuExit.PerformClick()
                Assert.True(main.Visible)
                Assert.True(IO.File.Exists(export))
                Press(DialogResult.Yes)
                main.mnuExit.PerformClick()
                Assert.False(main.Visible)
                Assert.False(IO.File.Exists(export))
            End Sub)
    End Sub

    <Fact>
    Public Sub PrintDrawsTheWindow()
        Run(Sub()
                Dim main = Typical()
                ' A preview controller keeps the page as an image instead of sending it to a
                ' printer, and the standard controller is put back whatever happens.
                Dim preview As New PreviewPrintController()
                main.PrintDocument1.PrintController = preview
                WhenOpen(Function(f) f.Text = "Print" AndAlso f.AcceptButton IsNot Nothing, Sub(f) f.AcceptButton.PerformClick())
                Dim page As Bitmap
                Try
                    main.mnuPrint.PerformClick()
                    page = CType(preview.GetPreviewPageInfo()(0).Image, Bitmap)
                Catch ex As InvalidPrinterException
                    ' No printer here: Print() stops before the first page, with the window already captured.
                    page = New Bitmap(1100, 850)
                    Using g = Graphics.FromImage(page)
                        g.Clear(Color.White)
                        ' The fallback page is 1100 by 850 hundredths of an inch, a landscape
                        ' letter sheet, and margins of 100 on each side leave the 900 by 650 area;
                        ' OnPrintPage is reached through reflection because it is protected.
                        GetType(PrintDocument).GetMethod("OnPrintPage", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main.PrintDocument1, {New PrintPageEventArgs(g, New Rectangle(100, 100, 900, 650), New Rectangle(0, 0, 1100, 850), Nothing)})
                    End Using
                Finally
                    main.PrintDocument1.PrintController = New StandardPrintController()
                End Try
                Dim colours As New HashSet(Of Integer)
                ' Every third pixel in each direction is sampled, about 367 × 284 points on the
                ' fallback page, and more than 100 distinct colours mean controls were drawn.
                For y = 0 To page.Height - 1 Step 3
                    For x = 0 To page.Width - 1 Step 3
                        colours.Add(page.GetPixel(x, y).ToArgb())
                    Next
                Next
                Assert.True(colours.Count > 100, "the page shows the window's controls, not its background alone")
                ' The editable Speed and Stroke boxes show their text.
                Dim window = CType(GetType(MainForm).GetField("printImage", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(main), Bitmap)
                For Each box In {main.Combo2, main.Combo4}
                    ' printImage is the form's own capture; inside each combo box the range starts
                    ' 3 px in and stops 23 px short of the right edge, leaving out the drop-down
                    ' button, and any pixel under half brightness counts as text.
                    Dim at = main.PointToClient(box.PointToScreen(Point.Empty))
                    Dim dark = From x In Enumerable.Range(at.X + 3, box.Width - 26), y In Enumerable.Range(at.Y + 3, box.Height - 6)
                               Where window.GetPixel(x, y).GetBrightness() < 0.5
                    Assert.True(dark.Any(), box.Name & " shows its text")
                Next
            End Sub)
    End Sub

End Class

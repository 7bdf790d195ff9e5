Imports System.Reflection

''' <summary>The rules, branches and error paths that the jobs rest on.</summary>
Public Class RuleTests

    ''' <summary>
    ''' Starts the program through MainWindow on the UI thread when no visible main window is open,
    ''' then hands back the form through the captured local.
    ''' </summary>
    Private Shared Function Main() As MainForm
        Dim form As MainForm = Nothing
        Run(Sub() form = MainWindow())
        Return form
    End Function

    Private Shared Function CallPrivate(ByVal name As String, ParamArray args() As Object) As Object
        Try
            ' Reflection wraps whatever the private method throws in a TargetInvocationException;
            ' rethrowing the inner exception lets Assert.Throws see the method's own type, such as
            ' the ArgumentOutOfRangeException expected for a blank argument below.
            Return GetType(MainForm).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Main(), args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    <Theory>
    <InlineData(100.0F, "PSIG", "barg", 6.894757F)>
    <InlineData(100.0F, "psig", "kPa", 689.4757F)>
    <InlineData(100.0F, "PSIG", "kPaG", 689.4757F)>
    <InlineData(100.0F, "PSIA", "BAR", 6.894757F)>
    <InlineData(1.0F, "BAR", "PSIA", 14.50377F)>
    <InlineData(212.0F, "° F", "C", 100.0F)>
    <InlineData(540.0F, "R", "K", 300.0F)>
    <InlineData(300.0F, "K", "R", 540.0F)>
    <InlineData(1.0F, "MMSCFD", "MMSCMD", 0.02831685F)>
    <InlineData(1.0F, "MMSCFD", "decs", 28.31685F)>
    <InlineData(2.0F, "IN", "MM", 50.8F)>
    <InlineData(5.0F, "psia", "PSIA", 5.0F)>
    <InlineData(5.0F, "furlong", "m", 0.0F)>
    Public Sub ConvertUnit(ByVal value As Single, ByVal fromUnit As String, ByVal toUnit As String, ByVal expected As Single)
        ' The result is compared to four decimal places. Unit names match without regard to case,
        ' so "psia" to "PSIA" returns 5 unchanged. An unknown unit such as "furlong" gives 0.
        ' Example: 212 °F gives (212 − 32) × 5/9 = 100 °C.
        Assert.Equal(expected, Main().ConvertUnit(value, fromUnit, toUnit), 4)
    End Sub

    <Fact>
    Public Sub RedlichKwongZOnlyInsideItsRange()
        ' -1 marks a rejected input: a third argument of 30001 or -1, or a fourth of 300 or 8001.
        ' Only the last call, with every argument inside the range, yields a Z.
        Assert.Equal(-1.0F, GasCalculator.RedlichKwongZ(400, 600, 600, 300))
        Assert.Equal(-1.0F, GasCalculator.RedlichKwongZ(400, 600, 30001, 600))
        Assert.Equal(-1.0F, GasCalculator.RedlichKwongZ(400, 600, -1, 600))
        Assert.Equal(-1.0F, GasCalculator.RedlichKwongZ(400, 600, 600, 8001))
        Assert.Equal(0.907F, GasCalculator.RedlichKwongZ(400, 600, 600, 600), 3)
    End Sub

    <Fact>
    Public Sub Aga8CompositionIsNormalised()
        Dim nist = {0.77824, 0.02, 0.06, 0.08, 0.03, 0.0001, 0.0025, 0.004, 0.002, 0.005, 0.0015, 0.003, 0.0005, 0.00165, 0.00215, 0.00088, 0.00024, 0.00015, 0.00009, 0.007, 0.001}
        Run(Sub()
                MainWindow()
                ' A first read that fails leaves the tables to be read again.
                GetType(GasCalculator).GetFields(BindingFlags.Static Or BindingFlags.NonPublic).Single(Function(f) f.Name.EndsWith("$loaded")).SetValue(Nothing, False)
                ' AppFolder is saved and pointed at a missing temp folder, so LoadCoefficientFile
                ' throws an IOException. Because the loaded flag was cleared first, a later call
                ' reads the tables again.
                Dim folder = ExportUtils.AppFolder
                ExportUtils.AppFolder = Path.GetTempPath() & "minisizing-none/"
                Assert.ThrowsAny(Of IOException)(Sub() GasCalculator.LoadCoefficientFile())
                ExportUtils.AppFolder = folder
                ' MoleFractions is filled from index 1 to 21, and each fraction is doubled. The
                ' expected Z only holds if the total is scaled back to one.
                For i = 1 To 21
                    ExportUtils.MoleFractions(i) = 2 * nist(i - 1)
                Next
                ' The order matters: the mixture is computed first, then the coefficients for t,
                ' then Brent's solution at p and t feeds the compressibility factor, checked to
                ' nine places.
                GasCalculator.RunMixtureCalculation()
                Dim t As Double = 400, p As Double = 50
                GasCalculator.ComputeDerivedCoefficients(t)
                Assert.Equal(1.173801364147326, GasCalculator.ComputeCompressibilityFactor(GasCalculator.SolveByBrent(p, t), t), 9)
            End Sub)
    End Sub

    <Fact>
    Public Sub LoadersReportABadFileAndReset()
        Dim binary = Path.Combine(Path.GetTempPath(), "minisizing-bad.arsf")
        Dim legacy = Path.Combine(Path.GetTempPath(), "minisizing-bad.rsf")
        ' Both files are malformed on purpose: the legacy file ends with a word where a number is
        ' read.
        IO.File.WriteAllBytes(binary, {1, 0, 0, 0, 0, 0, 0, 0, 2, 53, 48})
        IO.File.WriteAllLines(legacy, {"0", "50", "1000", "80", "120", "14.7", "5", "three"})
        Run(Sub()
                Dim main = Typical()
                Dim said As New List(Of String)
                ' Answers are queued before the click, because the prompt is modal and the timer
                ' in WhenOpen fires inside its message loop.
                Press(said, DialogResult.OK)
                ChooseFile(binary)
                main.mnuLoad.PerformClick()
                ' After a failed load the discharge field is back to zero, although Typical had
                ' entered 1000.
                Assert.Equal("0.000", main.UnitConvert2.ActualText)
                ' The sizing is entered again, so the reset after the second failed load can be
                ' seen.
                EnterSizing(main)
                Press(said, DialogResult.OK, DialogResult.No)
                ChooseFile(legacy)
                main.mnuOpenLegacy.PerformClick()
                Assert.Equal("0.000", main.UnitConvert2.ActualText)
                ' Three prompts appear in all; only the first two are checked for the loading
                ' error text.
                Assert.Equal(3, said.Count)
                Assert.Contains(main._resources.GetString("sLoadingError"), said(0))
                Assert.Contains(main._resources.GetString("sLoadingError"), said(1))
            End Sub)
    End Sub

    <Fact>
    Public Sub SizingLimitsAndWarnings()
        Run(Sub()
                ' The most flow that may be entered: twelve stage-1 cylinders still need a bore over 40 in, and it stands.
                Dim main = EnterSizing(Fresh(), flow:="500")
                ' Cells reads columns 1 to 6 of row 0, and the first two are compared.
                Assert.Equal({"12", "4"}, Cells(main.Grid1, 0).Take(2))
                Assert.Equal("41.0", main.Grid2(1, 0).Value)
                ' Stage 1's Z is in range, the last stage's is not.
                EnterSizing(Fresh(), discharge:="8000")
                ' Fresh returns the same main window, so main still refers to the form sized here.
                Assert.True(main.lblBadZs.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub CommandLineArgumentIsTrimmedAndUnescaped()
        ' Outer spaces and one surrounding pair of quotes are removed; a lone leading quote stays.
        Assert.Equal("/d/a b.arsf", CallPrivate("TrimArgument", "  ""/d/a b.arsf""  "))
        Assert.Equal("""/d/a.arsf", CallPrivate("TrimArgument", """/d/a.arsf"))
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() CallPrivate("TrimArgument", "   "))
        ' Only one pass is made, so %2520 becomes %20, not a space.
        Assert.Equal("/d/a b%20c{1}.arsf", CallPrivate("UnescapeUrlPath", "/d/a%20b%2520c%7B1%7D.arsf"))
    End Sub

    <Fact>
    Public Sub ShortenPathDropsMiddleFolders()
        Dim form = Main()
        ' Each middle folder becomes "..." until the path fits in 22 characters. A path that
        ' already fits is unchanged, and one with no middle folder stays whole even past the
        ' limit.
        Assert.Equal("C:\...\...\Docs\f.arsf", form.ShortenPath("C:\Users\Name\Docs\f.arsf", 22))
        Assert.Equal("C:\Users\f.arsf", form.ShortenPath("C:\Users\f.arsf", 22))
        Assert.Equal("C:\a-long-folder-name.arsf", form.ShortenPath("C:\a-long-folder-name.arsf", 10))
        ' A path of this host, as its file dialog gives it.
        Assert.Equal("/.../.../.../Sample-Typical Natural Gas.arsf", form.ShortenPath("/root\NORLETEC Demo Files\MiniSizing/Sample-Typical Natural Gas.arsf", 50))
    End Sub

    <Fact>
    Public Sub SplitPathSegmentAtTheLastBackslash()
        ' The split is at the last backslash, and the folder part keeps it. A backslash at the
        ' very start is not treated as a split.
        Assert.Equal("C:\data\", ExportUtils.SplitPathSegment("C:\data\run.txt", True))
        Assert.Equal("run.txt", ExportUtils.SplitPathSegment("C:\data\run.txt"))
        Assert.Equal("", ExportUtils.SplitPathSegment("run.txt", True))
        Assert.Equal("\run.txt", ExportUtils.SplitPathSegment("\run.txt"))
    End Sub

    <Fact>
    Public Sub AltitudeScale()
        Assert.Equal(73424.0F, ExportUtils.ToAltitudeScale(1))
        Assert.Equal(0.0F, ExportUtils.ToAltitudeScale(0))
        ' Converting back from 73424 gives 1 again, to two decimals.
        Assert.Equal(1.0F, ExportUtils.FromAltitudeScale(73424), 2)
    End Sub

End Class

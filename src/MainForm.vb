' Main window of a compressor-sizing tool. The Load handler runs a fixed sequence: grids,
' unit-converter inputs, combo defaults and the shared ExportUtils settings. It then shows the
' license step on first run and may open a project file passed on the command line. The form stays
' invisible until that sequence finishes. LoadFileFromArgs depends on TrimArgument and
' UnescapeUrlPath to turn a shell argument into an existing path. ShortenPath is a separate helper
' that fits a path into a given length.
Imports NORLETEC_Message_Box
Imports NORLETEC_Message_Box.NORLETECMsgBox
Imports Microsoft.Win32
Imports UnitConversion
Imports wyDay.Controls
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True only while LoadFileFromArgs runs LoadBinaryFile, and reset on both the success
    ''' and the exception path.
    ''' </summary>
    Private _isInitializing As Boolean
    Public _resources As Resources.ResourceManager
    ''' <summary>
    ''' Set by OnFormLoad when the updater reports it is closing to install; in that case none of
    ''' the form's initialization runs.
    ''' </summary>
    Public _closingForInstall As Boolean
    Public _isLoaded As Boolean
    ''' <summary>
    ''' Holds the form's Text as it was at load time.
    ''' </summary>
    Public _baseTitle As String
    ''' <summary>
    ''' Raised together with _isInitializing around LoadBinaryFile, and cleared again in the same
    ''' two places.
    ''' </summary>
    Public KeepSuppressed As Boolean
    Private _configVersion As Integer
    Private printImage As Bitmap
    ''' <summary>
    ''' Created when MainForm itself is constructed, not on first use.
    ''' </summary>
    Private _compressorResourcesForm As Form = New Compressor_Resources.frmCompressorResourcesMain
    Friend WithEvents AutomaticUpdater1 As wyDay.Controls.AutomaticUpdater
    Friend WithEvents mnuLicense As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mnuOpenLegacy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Opacity = 0

        If AutomaticUpdater1.ClosingForInstall Then

            _closingForInstall = True
        Else
            InitializeGrids()
            ConfigureUnitConverters()
            _baseTitle = Text
            PictureBox2.Size = ProjectResources.Sizes.Size
            PictureBox3.Size = ProjectResources.CompressorTypes.Size
            ExportUtils.AppFolder = My.Application.Info.DirectoryPath
            ' Guarantees a trailing backslash, so code can build file paths as AppFolder & name.
            If Strings.Right(ExportUtils.AppFolder, 1) <> "\" Then
                ExportUtils.AppFolder = ExportUtils.AppFolder & "\"
            End If
            Combo1.SelectedIndex = 0
            Combo3.Items.Add(2.0#)
            Combo3.Items.Add(2.5#)
            Combo3.Items.Add(3.0#)
            Combo3.Items.Add(3.5#)
            Combo3.Items.Add(4.0#)
            Combo3.Items.Add(4.5#)
            Combo3.Items.Add(5.0#)
            Combo3.Items.Add(5.5#)
            Combo3.Items.Add(6.0#)
            ' Index 3 of the nine values 2.0, 2.5 … 6.0 selects 3.5.
            Combo3.SelectedIndex = 3
            ExportUtils.XorKey = {3, 1, 4, 1, 5, 9, 2, 6, 5, 3, 5, 8, 9, 7, 9}

            ' VB array bounds are upper indices, so (6) gives seven elements, 0 to 6, and (12)
            ' gives thirteen.
            ExportUtils.CurrentSet.StageTemperatures = New ExportUtils.Limits(6) {}
            ExportUtils.CurrentSet.RodLoadCompression = New Single(6) {}
            ExportUtils.CurrentSet.RodLoadTension = New Single(6) {}
            ExportUtils.CurrentSet.RodLoadCompression = New Single(12) {}
            ExportUtils.CurrentSet.CylinderVolumes = New Single(12) {}
            ' 0.02 is a 2% default fraction for each of the three drop settings.
            ExportUtils.SuctionDropFraction = 0.02F
            ExportUtils.InterstageDropFraction = 0.02F
            ExportUtils.DischargeDropFraction = 0.02F

            ' Only a stored value of exactly "1" skips this block, so the license dialog and the
            ' sample copy run on each start until that value is written.
            If Not String.Equals(CStr(Registry.CurrentUser.OpenSubKey("Software\NORLETEC's MiniSizing App\", True).GetValue("LicenseAccept")), "1") Then 'Registration message will not appear again if completed!
                ' ShowDialog is modal, so the sample files are copied only after the dialog
                ' closes.
                My.Forms.LicenseDialog.ShowDialog(Me)
                CopySampleFiles()
            End If

            SetMetricUnits(1)
            _isLoaded = True
            ' _isLoaded is set before the command-line file is loaded and the first input gets
            ' focus.
            UnitConvert1.Select()
            LoadFileFromArgs(".arsf", "NORLETEC MiniSizing")
            ' Points the open dialog at the same folder CopySampleFiles writes into.
            LoadFD.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\NORLETEC Demo Files\MiniSizing"
            AutomaticUpdater1.UpdateType = wyDay.Controls.UpdateType.Automatic
            Opacity = 1
            ' The splash form is closed only at the end of a normal load; the install-closing path
            ' leaves it alone.
            My.Forms.SplashForm.Close()
        End If
    End Sub
    Private Sub CopySampleFiles()
        Dim sampleFiles() As String
        Dim i As Integer
        Dim sourceDir As String
        Dim targetDir As String
        Dim msgBox As New NORLETECMsgBox

        ReDim sampleFiles(1)
        sampleFiles(0) = "Sample-Typical Natural Gas.arsf"
        sourceDir = My.Application.Info.DirectoryPath
        targetDir = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\NORLETEC Demo Files\MiniSizing"
        Try
            ' The array has room for two names but only index 0 is filled, and both loops visit
            ' only that entry.
            For i = 0 To 0
                If Not System.IO.File.Exists(sourceDir & "\" & sampleFiles(i)) Then
                    ' A missing source file ends the copy silently, with no folder created and no
                    ' message shown.
                    Exit Sub
                End If
            Next
            If Not System.IO.Directory.Exists(targetDir) Then
                System.IO.Directory.CreateDirectory(targetDir)
            End If
            For i = 0 To 0
                ' The overwrite flag True replaces an existing sample, including one the user has
                ' edited.
                System.IO.File.Copy(sourceDir & "\" & sampleFiles(i), targetDir & "\" & sampleFiles(i), True)
            Next
        Catch ex As Exception
            msgBox.Display("Failed to copy sample files to My Documents. The error is: " & ex.Message, MsgBoxStyle.OkOnly, "MiniSizing Error")
        End Try
    End Sub
    Private Sub LoadFileFromArgs(ByVal extension As String, ByVal fileTypeName As String)
        Dim path As String
        Dim msgBox As New NORLETECMsgBox
        ' Argument 0 is the program's own path, so a count above 1 means a file was passed.
        If Environment.GetCommandLineArgs.Count > 1 Then
            path = Environment.GetCommandLineArgs(1)
            Try
                path = TrimArgument(path)
                ' A relative path is resolved against the current working directory.
                path = System.IO.Path.GetFullPath(path)

                If Not System.IO.File.Exists(path) Then
                    ' Only a path that does not exist as given is percent-decoded and tested
                    ' again.
                    path = UnescapeUrlPath(path)
                End If
                If System.IO.File.Exists(path) Then
                    ' String.Equals is case-sensitive here, so ".ARSF" does not match ".arsf".
                    If String.Equals(System.IO.Path.GetExtension(path), extension) Then
                        ExportUtils.ProjectName = path
                        _isInitializing = True
                        KeepSuppressed = True
                        LoadBinaryFile()
                        _isInitializing = False
                        KeepSuppressed = False
                        ' The mixture calculation runs after loading only when the loaded ZMethod
                        ' is 2.
                        If ExportUtils.ZMethod = 2 Then GasCalculator.RunMixtureCalculation()
                        ' path is reused to hold Combo4's text so it can be restored after
                        ' UpdateResults.
                        path = Combo4.Text
                        UpdateResults()
                        Combo4.Text = path
                        RecalculateStages()
                        Combo1.Focus()
                        UnitConvert2.Focus()
                    Else
                        msgBox.Display("File is not an " & fileTypeName & " file.", MsgBoxStyle.OkOnly, "File Load Error")
                    End If
                Else
                    msgBox.Display("File " & path & " not found.", MsgBoxStyle.OkOnly, "File Load Error")
                End If
            Catch e As Exception
                ' Clears both flags so a failed load does not leave later events suppressed.
                _isInitializing = False
                KeepSuppressed = False
                msgBox.Display("An error occurred trying to open the file. The message was: " & e.Message, MsgBoxStyle.OkOnly, "File Load Error")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each Replace runs once over the whole string in the order written. For "%2520", "%20" is not
    ''' found first, then "%25" becomes "%", which gives "%20" as the result. Matching is
    ''' case-sensitive, so "%7b" is left as it is.
    ''' </summary>
    Private Function UnescapeUrlPath(ByVal path As String) As String
        'Replace any legal characters that may be encoded in the double click path
        Return path.Replace("%20", " ").Replace("%23", "#").Replace("%25", "%").Replace("%7B", "{").Replace("%7D", "}").Replace("%5C", "\").Replace _
                             ("%5E", "^").Replace("%7E", "~").Replace("%5B", "[").Replace("%5D", "]")
    End Function
    Private Function TrimArgument(ByVal argument As String) As String
        Dim result As String

        result = argument.Trim

        ' An empty or all-space argument makes this Substring throw; LoadFileFromArgs catches that
        ' and shows its load error.
        Dim strEndString As String = result.Substring(result.Length - 1)
        ' Strips one pair of surrounding double quotes, for example "\"C:\a b.arsf\"" becomes
        ' "C:\a b.arsf".
        If result.Substring(0, 1) = Chr(34) And strEndString = Chr(34) Then
            result = result.Substring(1, result.Length - 2)
        End If
        Return result
    End Function

    Private Sub ConfigureUnitConverters()
        ' Every converter is set up the same way: QuickSet, then the Min/Max range, then units
        ' locked with a PeachPuff background.
        UnitConvert1.QuickSet(0, UnitTypeEnum.TypePressure, "psiG", "psiG", "########0.000", System.Drawing.Color.PeachPuff)
        UnitConvert1.Min = -15.0F
        UnitConvert1.Max = 5000.0F
        UnitConvert1.LockUnits = True
        UnitConvert1.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        UnitConvert2.QuickSet(0, UnitTypeEnum.TypePressure, "psiG", "psiG", "########0.000", System.Drawing.Color.PeachPuff)
        UnitConvert2.Min = 0.0F
        UnitConvert2.Max = 10000.0F
        UnitConvert2.LockUnits = True
        UnitConvert2.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        UnitConvert3.QuickSet(0, UnitTypeEnum.TypeTemperature, "° F", "° F", "########0.0", System.Drawing.Color.PeachPuff)
        UnitConvert3.Min = -40.0F
        UnitConvert3.Max = 200.0F
        UnitConvert3.LockUnits = True
        UnitConvert3.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        UnitConvert4.QuickSet(0, UnitTypeEnum.TypeTemperature, "° F", "° F", "########0.0", System.Drawing.Color.PeachPuff)
        UnitConvert4.Min = 0.0F
        UnitConvert4.Max = 250.0F
        UnitConvert4.LockUnits = True
        UnitConvert4.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        ' The only converter that starts nonzero: absolute pressure at 14.7 psiA, limited to 0–15.
        UnitConvert5.QuickSet(14.7F, UnitTypeEnum.TypeAbsPressure, "psiA", "psiA", "########0.000", System.Drawing.Color.PeachPuff)
        UnitConvert5.Min = 0.0F
        UnitConvert5.Max = 15.0F
        UnitConvert5.LockUnits = True
        UnitConvert5.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        UnitConvert6.QuickSet(0, UnitTypeEnum.TypeFlowRate, "MMscfd", "MMscfd", "########0.000", System.Drawing.Color.PeachPuff)
        UnitConvert6.Min = 0.0F
        UnitConvert6.Max = 500.0F
        UnitConvert6.LockUnits = True
        UnitConvert6.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        UnitConvert7.QuickSet(0, UnitTypeEnum.TypeDistance, "ft", "ft", "########0.0", System.Drawing.Color.PeachPuff)
        ' The distance range is symmetric, so negative values down to -50000 ft are accepted.
        UnitConvert7.Min = -50000.0F
        UnitConvert7.Max = 50000.0F
        UnitConvert7.LockUnits = True
        UnitConvert7.LockedUnitBackColor = System.Drawing.Color.PeachPuff
    End Sub
    Private Sub InitializeGrids()
        Dim i As Integer

        With Me.Grid1
            .Columns.Item(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopRight
            ' Adds eight rows, indexed 0–7, which the label and colour code below relies on.
            .Rows.Add(8)
            ' Row labels come from _resources, which must already be assigned when OnFormLoad
            ' calls this.
            .Rows.Item(0).Cells(0).Value = _resources.GetString("sRow0")
            .Rows.Item(1).Cells(0).Value = _resources.GetString("sRow1")
            .Rows.Item(2).Cells(0).Value = _resources.GetString("sRow2")
            .Rows.Item(3).Cells(0).Value = _resources.GetString("sRow3")
            .Rows.Item(4).Cells(0).Value = _resources.GetString("sRow4")
            .Rows.Item(5).Cells(0).Value = _resources.GetString("sRow5")
            .Rows.Item(6).Cells(0).Value = _resources.GetString("sRow6")
            .Rows.Item(7).Cells(0).Value = _resources.GetString("sRow7")

            For i = 0 To 7
                .Rows.Item(i).Cells(0).Style.BackColor = System.Drawing.Color.FromArgb(226, 226, 226)
            Next

            For i = 1 To 6
                ' Rows 3, 4 and 7 are marked in Thistle across data columns 1–6; column 0 keeps
                ' the grey label colour.
                .Rows.Item(3).Cells(i).Style.BackColor = System.Drawing.Color.Thistle
                .Rows.Item(4).Cells(i).Style.BackColor = System.Drawing.Color.Thistle
                .Rows.Item(7).Cells(i).Style.BackColor = System.Drawing.Color.Thistle
            Next
            ' Widths add up to 0.33 + 6 × 0.11 = 0.99 of the grid width, for example 198 + 6 × 66
            ' = 594 pixels on a 600-pixel grid.
            .Columns.Item(0).Width = CInt(Me.Grid1.Width * 0.33)
            .Columns.Item(1).Width = CInt(Me.Grid1.Width * 0.11)
            .Columns.Item(2).Width = CInt(Me.Grid1.Width * 0.11)
            .Columns.Item(3).Width = CInt(Me.Grid1.Width * 0.11)
            .Columns.Item(4).Width = CInt(Me.Grid1.Width * 0.11)
            .Columns.Item(5).Width = CInt(Me.Grid1.Width * 0.11)
            .Columns.Item(6).Width = CInt(Me.Grid1.Width * 0.11)
        End With

        With Me.Grid2
            ' Inside the With block this is the same object as .Rows.
            Grid2.Rows.Add(4)
            .Rows.Item(0).Cells(0).Value = _resources.GetString("sRow8")
            .Rows.Item(0).Cells(0).Style.Alignment = DataGridViewContentAlignment.TopRight
            .Rows.Item(1).Cells(0).Value = _resources.GetString("sRow9")
            .Rows.Item(1).Cells(0).Style.Alignment = DataGridViewContentAlignment.TopRight
            .Rows.Item(2).Cells(0).Value = _resources.GetString("sRow10")
            .Rows.Item(2).Cells(0).Style.Alignment = DataGridViewContentAlignment.TopRight
            .Rows.Item(3).Cells(0).Value = _resources.GetString("sRow11")
            .Rows.Item(3).Cells(0).Style.Alignment = DataGridViewContentAlignment.TopRight
            ' Columns 5 and 6 are hidden but still sized below, so the visible columns take 0.77
            ' of the width.
            .Columns(5).Visible = False
            .Columns(6).Visible = False
            For i = 0 To 3
                .Rows.Item(i).DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(226, 226, 226)
            Next
            .Columns.Item(0).Width = CInt(Me.Grid2.Width * 0.33)
            .Columns.Item(1).Width = CInt(Me.Grid2.Width * 0.11)
            .Columns.Item(2).Width = CInt(Me.Grid2.Width * 0.11)
            .Columns.Item(3).Width = CInt(Me.Grid2.Width * 0.11)
            .Columns.Item(4).Width = CInt(Me.Grid2.Width * 0.11)
            .Columns.Item(5).Width = CInt(Me.Grid2.Width * 0.11)
            .Columns.Item(6).Width = CInt(Me.Grid2.Width * 0.11)
        End With
    End Sub
    Public Function ShortenPath(ByVal path As String, ByVal maxLength As Long) As String
        Dim parts() As String
        Dim i As Integer
        ' A path that already fits is returned unchanged, before any splitting.
        If Len(path) <= maxLength Then
            Return path
        End If
        ' A long path with fewer than three parts skips the loop and is returned as it is.
        Dim shortened As String = path
        ' A path of a Unix host is split on "/"; there Mono takes a backslash for a "/" as well.
        Dim separator As String = "\"
        If Environment.OSVersion.Platform = PlatformID.Unix AndAlso path.Contains("/") Then
            separator = "/"
            path = path.Replace("\", "/")
        End If
        parts = Split(path, separator)
        ' Middle parts are replaced with "..." from left to right, keeping the first and last
        ' parts, until the join fits. For "C:\Data\Projects\Compressors\run.arsf" (37) with
        ' maxLength 30, the lengths go 36, then 31, then "C:\...\...\...\run.arsf" at 23. If every
        ' middle part is replaced and the join is still too long, that join is returned anyway.
        For i = 1 To UBound(parts) - 1
            parts(i) = "..."
            shortened = Join(parts, separator)
            If Len(shortened) <= maxLength Then Exit For
        Next i
        Return shortened
    End Function

End Class

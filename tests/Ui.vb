Imports System.Reflection
Imports System.Threading
Imports Microsoft.Win32
Imports Program = MiniSizing.My.MyProject

''' <summary>
''' Runs the tests on one UI thread, as the program runs, starts the program once the way a user
''' does (saved language, licence accepted through its dialog) and answers its modal dialogs.
''' </summary>
Public Module Ui
    Private ReadOnly host As Control = StartUiThread()
    Private ReadOnly answerers As New List(Of System.Windows.Forms.Timer)
    Private started As Boolean
    Public LicenceShown As Boolean
    Public SplashShown As Boolean
    Public StartCulture As String

    Private Function StartUiThread() As Control
        Dim ready As New ManualResetEvent(False)
        Dim c As Control = Nothing
        Dim t As New Thread(Sub()
                                c = New Control()
                                c.CreateControl()
                                ready.Set()
                                System.Windows.Forms.Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
        Return c
    End Function

    ''' <summary>Runs body on the UI thread, drops its unused answers and rethrows what it threw.</summary>
    Public Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        host.Invoke(Sub()
                        Try
                            body()
                        Catch ex As Exception
                            failure = ex
                        Finally
                            answerers.ForEach(Sub(t) t.Dispose())
                            answerers.Clear()
                        End Try
                    End Sub)
        If failure IsNot Nothing Then Throw New Exception(failure.ToString(), failure)
    End Sub

    ''' <summary>Once the next visible form that matches find is open, act on it.</summary>
    Public Function WhenOpen(ByVal find As Func(Of Form, Boolean), ByVal act As Action(Of Form)) As IDisposable
        Dim tm As New System.Windows.Forms.Timer With {.Interval = 50}
        answerers.Add(tm)
        AddHandler tm.Tick, Sub()
                                Dim f = System.Windows.Forms.Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(o) o.Visible AndAlso find(o))
                                If f Is Nothing Then Return
                                tm.Dispose()
                                act(f)
                            End Sub
        tm.Start()
        Return tm
    End Function

    Public Function WhenOpen(Of T As Form)(ByVal act As Action(Of T)) As IDisposable
        Return WhenOpen(Function(f) TypeOf f Is T, Sub(f) act(DirectCast(f, T)))
    End Function

    ''' <summary>Answers the next prompts, one after another, with the buttons of these results; their texts go to said.</summary>
    Public Sub Press(ByVal said As List(Of String), ParamArray results() As DialogResult)
        If results.Length = 0 Then Return
        WhenOpen(Function(f) f.Name = "NORLETECMsgBox" AndAlso Not f.Disposing,
                 Sub(f)
                     If said IsNot Nothing Then said.Add(AllText(f))
                     Press(said, results.Skip(1).ToArray())
                     Controls(f).OfType(Of Button).First(Function(b) b.DialogResult = results(0)).PerformClick()
                 End Sub)
    End Sub

    Public Sub Press(ParamArray results() As DialogResult)
        Press(Nothing, results)
    End Sub

    ''' <summary>Answers the next file dialog with this file.</summary>
    Public Sub ChooseFile(ByVal fileName As String)
        WhenOpen(Function(f) Controls(f).Any(Function(c) c.Text = "File name:"),
                 Sub(f)
                     Controls(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                     Controls(f).OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                 End Sub)
    End Sub

    Public Function Controls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    Public Function AllText(ByVal parent As Control) As String
        Return String.Join(" ", Controls(parent).Select(Function(c) c.Text))
    End Function

    ''' <summary>Calls a protected On... event raiser, as a click or leaving the field would.</summary>
    Public Sub Raise(ByVal target As Control, ByVal raiser As String)
        GetType(Control).GetMethod(raiser, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {EventArgs.Empty})
    End Sub

    Public Function Documents() As String
        Return Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    End Function

    ''' <summary>The main window, started as the program starts it (again, after a test closed it).</summary>
    Public Function MainWindow() As MainForm
        If Not System.Windows.Forms.Application.OpenForms.OfType(Of MainForm).Any(Function(f) f.Visible) Then
            If Not started Then
                If Directory.Exists(Documents()) Then Directory.Delete(Documents(), True)
                Directory.CreateDirectory(Documents())
                Registry.CurrentUser.CreateSubKey("Software\NORLETEC's MiniSizing App").SetValue("Language", "en-US")
                started = True
            Else
                ' A new process starts with no stages; a test that closed the window left some.
                ExportUtils.StageTotal = 0
            End If
            WhenOpen(Of SplashForm)(Sub(f) SplashShown = True)
            ' The licence is asked for at the first start, and again after an update cleared it.
            Dim licence = WhenOpen(Of LicenseDialog)(Sub(f)
                                                         LicenceShown = True
                                                         f.cmdAccept.PerformClick()
                                                     End Sub)
            ' The test host's own arguments reach LoadFileFromArgs as a file that is not found.
            If Environment.GetCommandLineArgs().Length > 1 Then Press(DialogResult.OK)
            Program.Forms.LanguageSelectForm.Show()
            licence.Dispose()
            StartCulture = Thread.CurrentThread.CurrentUICulture.Name
        End If
        Return Program.Forms.MainForm
    End Function

    ''' <summary>File > New, answered OK: the main window as a new sizing in imperial units, double-acting.</summary>
    Public Function Fresh() As MainForm
        Dim main = MainWindow()
        If main.mnuMetricUnits.Checked Then main.mnuMetricUnits.PerformClick()
        main.chkDACylinders.Checked = False
        Press(DialogResult.OK)
        main.mnuNew.PerformClick()
        Return main
    End Function

    ''' <summary>A new sizing of typical natural gas, entered as a user enters it.</summary>
    Public Function Typical() As MainForm
        Return EnterSizing(Fresh())
    End Function

    ''' <summary>Suction 50 psig, discharge 1000 psig, 80 °F, cooled to 120 °F, 5 MMscfd at 1200 RPM, unless told otherwise.</summary>
    Public Function EnterSizing(ByVal main As MainForm, Optional ByVal suction As String = "50", Optional ByVal discharge As String = "1000",
                                Optional ByVal cooled As String = "120", Optional ByVal flow As String = "5", Optional ByVal speed As String = "1200") As MainForm
        main.UnitConvert1.ActualText = suction
        main.UnitConvert2.ActualText = discharge
        main.UnitConvert3.ActualText = "80"
        main.UnitConvert4.ActualText = cooled
        main.UnitConvert6.ActualText = flow
        main.Combo2.Text = speed
        Raise(main.Combo2, "OnLeave")
        Return main
    End Function

    Public Function Cells(ByVal grid As DataGridView, ByVal row As Integer) As String()
        Return Enumerable.Range(1, 6).Select(Function(c) CStr(grid(c, row).Value)).ToArray()
    End Function
End Module

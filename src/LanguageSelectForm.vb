' Picks the UI language at startup through a per-user registry key. Load checks for a stored
' Language value. If one is found, Load shows a splash, applies that culture to the thread, opens
' MainForm and closes this form. If none is found, Load makes this form visible as a flag chooser
' and starts Timer1. Each flag or label click writes one culture name and restarts the
' application, so the next Load takes the stored-value path. If no flag is picked, the timer
' stores the current UI culture and restarts in the same way.
Imports Microsoft.Win32

Public Class LanguageSelectForm

    ''' <summary>
    ''' Counts Timer1 ticks while the chooser waits for a pick.
    ''' </summary>
    Dim tickCount As Integer

    ''' <summary>
    ''' Set only on Load's stored-language path; Shown reads it to hide the form again in that case.
    ''' </summary>
    Dim hasSavedLanguage As Boolean

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, Label2.Click
        'español - es-ES
        ' Load creates this key before the chooser becomes visible, so it exists when any flag is
        ' clicked.
        Dim NORLETECKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\NORLETEC's MiniSizing App", True)
        ' The next start passes this string to CultureInfo, so it must be a culture name
        ' CultureInfo accepts.
        NORLETECKey.SetValue("Language", "es-ES")
        NORLETECKey.Close()

        Timer1.Enabled = False
        ' Restart relaunches the process, so the next Load finds Language and applies it.
        ' Disabling the timer first keeps a pending tick from writing a different value and
        ' restarting as well.
        System.Windows.Forms.Application.Restart()
    End Sub

    Private Sub LanguageSelectForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form starts hidden so nothing shows when a stored language sends control straight to
        ' MainForm; only the two branches that need a pick make it visible.
        Me.Visible = False

        Me.MaximizeBox = False
        Me.MinimizeBox = False

        'forza la dimensione della schermata LINGUA ?? le stessa sempre, perch?? ?? il main form del progetto.
        Me.Size = ProjectResources.World.Size

        ' With a fixed border and no maximize or minimize boxes, the user cannot change the size
        ' set above.
        Me.FormBorderStyle = FormBorderStyle.FixedSingle

        Dim LKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\NORLETEC's MiniSizing App", True)

        'se la CHIAVE non esiste allora la creo.
        If LKey Is Nothing Then
            ' A freshly created key has no Language value, so the chooser is shown; the click
            ' handlers and the timer reopen this same path for writing.
            Dim MyLKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\NORLETEC's MiniSizing App")
            Me.Visible = True
            Timer1.Enabled = True
            MyLKey.Close()
        Else
            ' A missing Language value leads to the chooser, just as a missing key does.
            If LKey.GetValue("Language") Is Nothing = True Or LKey.GetValue("Language") Is "" = True Then
                Me.Visible = True
                Timer1.Enabled = True
                LKey.Close()
            Else
                'se la CHIAVE esiste ed esiste anche la key "Language" allora la chiave stessa viene letta.
                SplashForm.Show()
                ' DoEvents lets the splash paint before the culture change and MainForm creation
                ' run on this thread.
                Application.DoEvents()


                hasSavedLanguage = True
                Dim MyLanguage As String = CStr(LKey.GetValue("Language"))
                LKey.Close()
                ' Setting the culture before MainForm.Show means resources read while that form is
                ' created follow this culture.
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(MyLanguage)
                MainForm.Show()
                Me.Close()
            End If
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, Label1.Click
        'English - en-US
        Dim NORLETECKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\NORLETEC's MiniSizing App", True)
        NORLETECKey.SetValue("Language", "en-US")
        NORLETECKey.Close()

        Timer1.Enabled = False
        System.Windows.Forms.Application.Restart()

    End Sub



    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, Label3.Click
        Dim NORLETECKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\NORLETEC's MiniSizing App", True)
        NORLETECKey.SetValue("Language", "fr-FR")
        NORLETECKey.Close()

        Timer1.Enabled = False
        System.Windows.Forms.Application.Restart()

    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, Label4.Click
        Dim NORLETECKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\NORLETEC's MiniSizing App", True)
        NORLETECKey.SetValue("Language", "it-IT")
        NORLETECKey.Close()

        Timer1.Enabled = False
        System.Windows.Forms.Application.Restart()

    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, Label5.Click
        Dim NORLETECKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\NORLETEC's MiniSizing App", True)
        NORLETECKey.SetValue("Language", "pt-BR")
        NORLETECKey.Close()

        Timer1.Enabled = False
        System.Windows.Forms.Application.Restart()

    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, Label6.Click
        Dim NORLETECKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\NORLETEC's MiniSizing App", True)
        NORLETECKey.SetValue("Language", "ru-RU")
        NORLETECKey.Close()

        Timer1.Enabled = False
        System.Windows.Forms.Application.Restart()

    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, Label7.Click
        Dim NORLETECKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\NORLETEC's MiniSizing App", True)
        ' This is a neutral culture name, unlike the region-specific names written by the other
        ' handlers; CultureInfo accepts both forms on the next start.
        NORLETECKey.SetValue("Language", "zh-Hans")

        NORLETECKey.Close()

        Timer1.Enabled = False
        System.Windows.Forms.Application.Restart()

    End Sub

    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, Label8.Click
        'DE-DE
        'German
        Timer1.Enabled = False
        Dim NORLETECKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\NORLETEC's MiniSizing App", True)
        NORLETECKey.SetValue("Language", "de-DE")
        NORLETECKey.Close()

        System.Windows.Forms.Application.Restart()
    End Sub



    ''' <summary>
    ''' This is the fallback when no flag is picked. tickCount starts at 0, so the ninth tick (count
    ''' 9 &gt; 8) saves a language and restarts. The wait therefore lasts nine timer intervals.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        tickCount = tickCount + 1

        If tickCount > 8 Then
            Timer1.Enabled = False
            Dim NORLETECKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\NORLETEC's MiniSizing App", True)
            ' On the chooser paths Load never changes the thread culture, so this stores the
            ' culture the thread started with.
            NORLETECKey.SetValue("Language", Threading.Thread.CurrentThread.CurrentUICulture.Name)
            NORLETECKey.Close()

            System.Windows.Forms.Application.Restart()
        End If
    End Sub

    Private Sub LanguageSelectForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Hides the form when Load has already handed control to MainForm.
        If hasSavedLanguage = True Then
            Me.Hide()
        End If
    End Sub
End Class

' Stands in for the wyDay automatic updater control, whose update server is not available.
' Its menu item checks the text file named by the UPDATE_SOURCE environment variable: the
' first line is the newest version.
Imports System.ComponentModel
Imports NORLETEC_Message_Box

Namespace wyDay.Controls

    Public Enum UpdateType
        Automatic
        CheckAndDownload
        OnlyCheck
        DoNothing
    End Enum

    Public Class BeforeArgs
        Inherits EventArgs
    End Class

    Public Class AutomaticUpdater
        Inherits Control
        Implements ISupportInitialize

        Public Event BeforeInstalling(ByVal sender As Object, ByVal e As BeforeArgs)

        Private WithEvents _item As ToolStripItem
        Private _cancelled As Boolean
        Private _closingForInstall As Boolean

        Public Property ContainerForm As Form
        ''' <summary>
        ''' In this stub these five settings are only stored and never read; the wyDay control uses
        ''' them to schedule and run its own update checks through wyUpdate.
        ''' </summary>
        Public Property DaysBetweenChecks As Integer
        Public Property GUID As String
        Public Property UpdateType As UpdateType
        Public Property WaitBeforeCheckSecs As Integer
        Public Property wyUpdateCommandline As String

        Public ReadOnly Property ClosingForInstall As Boolean
            Get
                Return _closingForInstall
            End Get
        End Property

        Public Property ToolStripItem As ToolStripItem
            Get
                Return _item
            End Get
            Set(ByVal value As ToolStripItem)
                _item = value
            End Set
        End Property

        Public Sub New()
            Visible = False
        End Sub

        Public Sub Cancel()
            _cancelled = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' The stand-in never shows itself.
        Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
            MyBase.SetVisibleCore(False)
        End Sub

        Private Sub CheckForUpdate(ByVal sender As Object, ByVal e As EventArgs) Handles _item.Click
            Dim source As String = Environment.GetEnvironmentVariable("UPDATE_SOURCE")
            Dim newest As Version = Nothing
            If source = "" OrElse Not System.IO.File.Exists(source) OrElse Not Version.TryParse(System.IO.File.ReadAllLines(source).FirstOrDefault(), newest) Then
                Tell("No update source is set.")
                Return
            End If
            Dim asm As Reflection.Assembly = Reflection.Assembly.GetEntryAssembly()
            If asm Is Nothing Then asm = ContainerForm.GetType().Assembly
            If newest <= asm.GetName().Version Then
                Tell("There is no update: this is the newest version.")
                Return
            End If
            _cancelled = False
            RaiseEvent BeforeInstalling(Me, New BeforeArgs)
            If Not _cancelled Then
                ' Unlike the wyDay control, nothing is downloaded or installed here: going ahead
                ' only sets ClosingForInstall and closes ContainerForm.
                _closingForInstall = True
                If ContainerForm IsNot Nothing Then ContainerForm.Close()
            End If
        End Sub

        Private Sub Tell(ByVal message As String)
            Dim box As New NORLETECMsgBox
            box.Display(message, MsgBoxStyle.OkOnly, "Updates")
        End Sub

    End Class

End Namespace

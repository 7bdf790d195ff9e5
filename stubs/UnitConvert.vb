' Stands in for the outside UnitConversion library: a number box with its unit shown beside it.
Namespace UnitConversion

    Public Enum UnitTypeEnum
        TypePressure
        TypeAbsPressure
        TypeTemperature
        TypeFlowRate
        TypeDistance
        TypeSpeed
        TypePercent
        TypeForce
        TypePower
    End Enum

    Public Class UnitConvert
        Inherits UserControl

        Public Event TextAltered(ByVal sender As Object)
        Public Event EnterKeyPressed(ByVal sender As Object)

        Private WithEvents _box As New TextBox
        Private _unit As New Label
        Private _displayUnit As String = ""
        Private _quickUnit As String = ""
        Private _unitsBackColor As Color = Color.LightBlue
        Private _lockedUnitBackColor As Color = Color.Red
        Private _lockUnits As Boolean
        Private _exact As Single
        Private _exactText As String

        Public Property DisplayUnitType As UnitTypeEnum
        Public Property ReturnUnit As String = ""
        Public Property FormatNumber As String
        Public Property Min As Single = -99999
        Public Property Max As Single = 99999
        Public Property AtmPressure As Single
        Public Property BaseZ As Single
        Public Property MoleWeight As Single
        Public Property SpecificGravity As Single
        Public Property BasePressurePSIA As Single
        Public Property BaseTemperatureR As Single
        Public Property Density_g_cm3 As Single
        Public Property TurnsPerInch As Single
        Public Property ScrollBarLargeChange As Integer
        Public Property ScrollBarSmallChange As Integer
        Public Property ScrollBarMin As Integer
        Public Property ScrollBarMax As Integer
        Public Property HideSlider As Boolean
        Public Property HideRightSide As Boolean
        Public Property ShowOnlyUnits As Boolean
        Public Property SuppressMsgs As Boolean
        Public Property Redraw As Boolean
        Public Property AutoAdjustMinMax As Boolean
        Public Property HideTooltipOnTextbox As Boolean

        Public Sub New()
            _unit.Dock = DockStyle.Fill
            _unit.TextAlign = ContentAlignment.MiddleLeft
            _unit.BackColor = _unitsBackColor
            _box.Dock = DockStyle.Left
            _box.Width = 80
            Controls.Add(_unit)
            Controls.Add(_box)
        End Sub

        Public Property ActualText As String
            Get
                Return _box.Text
            End Get
            Set(ByVal value As String)
                _box.Text = value
            End Set
        End Property

        ' The number in the box, in DisplayUnit; text that is not a number reads as 0.
        Public Property DisplayValue As Single
            Get
                Dim v As Single
                Single.TryParse(_box.Text, v)
                Return v
            End Get
            Set(ByVal value As Single)
                _exact = value
                If FormatNumber <> "" Then _exactText = Format(value, FormatNumber) Else _exactText = value.ToString()
                _box.Text = _exactText
            End Set
        End Property

        ' A number set by code and not edited since is used unrounded.
        Private Function Exact() As Single
            If _box.Text = _exactText Then Return _exact Else Return DisplayValue
        End Function

        Public Property ReturnValue As Single
            Get
                Return Convert(Exact(), _displayUnit, ReturnUnit)
            End Get
            Set(ByVal value As Single)
                DisplayValue = Convert(value, ReturnUnit, _displayUnit)
            End Set
        End Property

        ' A new unit converts the number shown when there is one and both units are of one kind.
        Public Property DisplayUnit As String
            Get
                Return _displayUnit
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then value = ""
                If IsNumeric(_box.Text) AndAlso Convertible(_displayUnit, value) Then DisplayValue = Convert(Exact(), _displayUnit, value)
                _displayUnit = value
                _unit.Text = value
            End Set
        End Property

        Public Sub QuickSet(ByVal value As Single, ByVal unitType As UnitTypeEnum, ByVal displayUnit As String, ByVal returnUnit As String, ByVal format As String, ByVal color As Color)
            DisplayUnitType = unitType
            _displayUnit = displayUnit
            _unit.Text = displayUnit
            _quickUnit = displayUnit
            Me.ReturnUnit = returnUnit
            FormatNumber = format
            UnitsBackColor = color
            DisplayValue = value
        End Sub

        ' The kind of a unit, with its factor and offset to the base unit of that kind
        ' (base = value * f + o); Nothing for units that are shown as they are.
        Private Shared Function UnitKind(ByVal unit As String, Optional ByRef f As Double = 1, Optional ByRef o As Double = 0) As String
            f = 1 : o = 0
            Select Case unit
                Case "psiG", "psiA" : Return "p"
                Case "barg", "bar" : f = 14.503773773 : Return "p"
                Case "° F" : f = 5 / 9 : o = -32 * 5 / 9 : Return "t"
                Case "° C" : Return "t"
                Case "MMscfd" : Return "q"
                Case "MMscmd" : f = 35.314666721 : Return "q"
                Case "ft" : f = 0.3048 : Return "l"
                Case "m" : Return "l"
                Case "in" : f = 0.0254 : Return "l"
                Case "mm" : f = 0.001 : Return "l"
            End Select
            Return Nothing
        End Function

        Private Shared Function Convertible(ByVal fromUnit As String, ByVal toUnit As String) As Boolean
            Return fromUnit <> toUnit AndAlso UnitKind(fromUnit) IsNot Nothing AndAlso UnitKind(fromUnit) = UnitKind(toUnit)
        End Function

        Private Shared Function Convert(ByVal value As Single, ByVal fromUnit As String, ByVal toUnit As String) As Single
            Dim f1, f2, o1, o2 As Double
            If Not Convertible(fromUnit, toUnit) Then Return value
            UnitKind(fromUnit, f1, o1)
            UnitKind(toUnit, f2, o2)
            Return CSng((value * f1 + o1 - o2) / f2)
        End Function

        Public Property LockText As Boolean
            Get
                Return _box.ReadOnly
            End Get
            Set(ByVal value As Boolean)
                _box.ReadOnly = value
            End Set
        End Property

        Public Property LockUnits As Boolean
            Get
                Return _lockUnits
            End Get
            Set(ByVal value As Boolean)
                _lockUnits = value
                ShowUnitsColor()
            End Set
        End Property

        Public Property UnitsBackColor As Color
            Get
                Return _unitsBackColor
            End Get
            Set(ByVal value As Color)
                _unitsBackColor = value
                ShowUnitsColor()
            End Set
        End Property

        Public Property LockedUnitBackColor As Color
            Get
                Return _lockedUnitBackColor
            End Get
            Set(ByVal value As Color)
                _lockedUnitBackColor = value
                ShowUnitsColor()
            End Set
        End Property

        Private Sub ShowUnitsColor()
            If _lockUnits Then _unit.BackColor = _lockedUnitBackColor Else _unit.BackColor = _unitsBackColor
        End Sub

        Public Property UnitsForeColor As Color
            Get
                Return _unit.ForeColor
            End Get
            Set(ByVal value As Color)
                _unit.ForeColor = value
            End Set
        End Property

        Public Property TextBackColor As Color
            Get
                Return _box.BackColor
            End Get
            Set(ByVal value As Color)
                _box.BackColor = value
            End Set
        End Property

        Public Property TextForeColor As Color
            Get
                Return _box.ForeColor
            End Get
            Set(ByVal value As Color)
                _box.ForeColor = value
            End Set
        End Property

        Public Property ControlFont As Font
            Get
                Return _box.Font
            End Get
            Set(ByVal value As Font)
                _box.Font = value
                _unit.Font = value
            End Set
        End Property

        Public Property TextBoxWidth As Long
            Get
                Return _box.Width
            End Get
            Set(ByVal value As Long)
                _box.Width = CInt(value)
            End Set
        End Property

        Public Property TextBoxBorderStyle As BorderStyle
            Get
                Return _box.BorderStyle
            End Get
            Set(ByVal value As BorderStyle)
                _box.BorderStyle = value
            End Set
        End Property

        Public Shadows Function Focus() As Boolean
            Return _box.Focus()
        End Function

        Public Shadows Sub [Select]()
            _box.Select()
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            _box.Focus()
        End Sub

        ' Min and Max hold the unit QuickSet gave; the value is brought inside them before Leave is raised.
        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            If _box.Text.Trim <> "" Then
                Dim u As String = If(_quickUnit = "", _displayUnit, _quickUnit)
                Dim v As Single = Convert(DisplayValue, _displayUnit, u)
                If v < Min Then DisplayValue = Convert(Min, u, _displayUnit)
                If v > Max Then DisplayValue = Convert(Max, u, _displayUnit)
            End If
            MyBase.OnLeave(e)
        End Sub

        Private Sub BoxTextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _box.TextChanged
            RaiseEvent TextAltered(Me)
        End Sub

        Private Sub BoxKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles _box.KeyDown
            If e.KeyCode = Keys.Enter Then
                e.SuppressKeyPress = True
                RaiseEvent EnterKeyPressed(Me)
            End If
        End Sub

    End Class

End Namespace

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RcmViewerForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RcmViewerForm))
        Me.TextBoxeRCM = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.UnitConvert19 = New UnitConversion.UnitConvert()
        Me.UnitConvert18 = New UnitConversion.UnitConvert()
        Me.UnitConvert17 = New UnitConversion.UnitConvert()
        Me.UnitConvert16 = New UnitConversion.UnitConvert()
        Me.UnitConvert15 = New UnitConversion.UnitConvert()
        Me.UnitConvert14 = New UnitConversion.UnitConvert()
        Me.UnitConvert13 = New UnitConversion.UnitConvert()
        Me.UnitConvert12 = New UnitConversion.UnitConvert()
        Me.UnitConvert11 = New UnitConversion.UnitConvert()
        Me.UnitConvert10 = New UnitConversion.UnitConvert()
        Me.UnitConvert9 = New UnitConversion.UnitConvert()
        Me.UnitConvert8 = New UnitConversion.UnitConvert()
        Me.UnitConvert7 = New UnitConversion.UnitConvert()
        Me.UnitConvert6 = New UnitConversion.UnitConvert()
        Me.UnitConvert5 = New UnitConversion.UnitConvert()
        Me.UnitConvert4 = New UnitConversion.UnitConvert()
        Me.UnitConvert3 = New UnitConversion.UnitConvert()
        Me.UnitConvert2 = New UnitConversion.UnitConvert()
        Me.UnitConvert1 = New UnitConversion.UnitConvert()
        Me.UnitConvert0 = New UnitConversion.UnitConvert()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.UnitConvert31 = New UnitConversion.UnitConvert()
        Me.UnitConvert30 = New UnitConversion.UnitConvert()
        Me.UnitConvert29 = New UnitConversion.UnitConvert()
        Me.UnitConvert28 = New UnitConversion.UnitConvert()
        Me.UnitConvert27 = New UnitConversion.UnitConvert()
        Me.UnitConvert26 = New UnitConversion.UnitConvert()
        Me.UnitConvert25 = New UnitConversion.UnitConvert()
        Me.UnitConvert24 = New UnitConversion.UnitConvert()
        Me.UnitConvert23 = New UnitConversion.UnitConvert()
        Me.UnitConvert22 = New UnitConversion.UnitConvert()
        Me.UnitConvert21 = New UnitConversion.UnitConvert()
        Me.UnitConvert20 = New UnitConversion.UnitConvert()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.UnitConvert32 = New UnitConversion.UnitConvert()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdProceed = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBoxeRCM
        '
        Me.TextBoxeRCM.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(208, Byte), Integer))
        resources.ApplyResources(Me.TextBoxeRCM, "TextBoxeRCM")
        Me.TextBoxeRCM.Name = "TextBoxeRCM"
        Me.TextBoxeRCM.ReadOnly = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Lavender
        Me.GroupBox1.Controls.Add(Me.UnitConvert19)
        Me.GroupBox1.Controls.Add(Me.UnitConvert18)
        Me.GroupBox1.Controls.Add(Me.UnitConvert17)
        Me.GroupBox1.Controls.Add(Me.UnitConvert16)
        Me.GroupBox1.Controls.Add(Me.UnitConvert15)
        Me.GroupBox1.Controls.Add(Me.UnitConvert14)
        Me.GroupBox1.Controls.Add(Me.UnitConvert13)
        Me.GroupBox1.Controls.Add(Me.UnitConvert12)
        Me.GroupBox1.Controls.Add(Me.UnitConvert11)
        Me.GroupBox1.Controls.Add(Me.UnitConvert10)
        Me.GroupBox1.Controls.Add(Me.UnitConvert9)
        Me.GroupBox1.Controls.Add(Me.UnitConvert8)
        Me.GroupBox1.Controls.Add(Me.UnitConvert7)
        Me.GroupBox1.Controls.Add(Me.UnitConvert6)
        Me.GroupBox1.Controls.Add(Me.UnitConvert5)
        Me.GroupBox1.Controls.Add(Me.UnitConvert4)
        Me.GroupBox1.Controls.Add(Me.UnitConvert3)
        Me.GroupBox1.Controls.Add(Me.UnitConvert2)
        Me.GroupBox1.Controls.Add(Me.UnitConvert1)
        Me.GroupBox1.Controls.Add(Me.UnitConvert0)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'UnitConvert19
        '
        Me.UnitConvert19.ActualText = "0"
        Me.UnitConvert19.AtmPressure = 14.696!
        Me.UnitConvert19.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert19.BasePressurePSIA = 14.696!
        Me.UnitConvert19.BaseTemperatureR = 519.67!
        Me.UnitConvert19.BaseZ = 0.9971!
        Me.UnitConvert19.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert19.DisplayUnit = "in"
        Me.UnitConvert19.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert19.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert19, "UnitConvert19")
        Me.UnitConvert19.FormatNumber = Nothing
        Me.UnitConvert19.HideRightSide = False
        Me.UnitConvert19.HideSlider = False
        Me.UnitConvert19.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert19.LockText = False
        Me.UnitConvert19.LockUnits = False
        Me.UnitConvert19.Max = 99999.0!
        Me.UnitConvert19.Min = -99999.0!
        Me.UnitConvert19.MoleWeight = 16.94745!
        Me.UnitConvert19.Name = "UnitConvert19"
        Me.UnitConvert19.Redraw = True
        Me.UnitConvert19.ReturnUnit = "MMscfd"
        Me.UnitConvert19.ReturnValue = 0.0!
        Me.UnitConvert19.ScrollBarLargeChange = 100
        Me.UnitConvert19.ScrollBarMax = 10099
        Me.UnitConvert19.ScrollBarMin = 0
        Me.UnitConvert19.ScrollBarSmallChange = 10
        Me.UnitConvert19.ShowOnlyUnits = False
        Me.UnitConvert19.SpecificGravity = 0.585!
        Me.UnitConvert19.SuppressMsgs = True
        Me.UnitConvert19.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert19.TextBoxWidth = 71
        Me.UnitConvert19.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert19.TurnsPerInch = 8.0!
        Me.UnitConvert19.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert19.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert18
        '
        Me.UnitConvert18.ActualText = "0"
        Me.UnitConvert18.AtmPressure = 14.696!
        Me.UnitConvert18.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert18.BasePressurePSIA = 14.696!
        Me.UnitConvert18.BaseTemperatureR = 519.67!
        Me.UnitConvert18.BaseZ = 0.9971!
        Me.UnitConvert18.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert18.DisplayUnit = "in"
        Me.UnitConvert18.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert18.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert18, "UnitConvert18")
        Me.UnitConvert18.FormatNumber = Nothing
        Me.UnitConvert18.HideRightSide = False
        Me.UnitConvert18.HideSlider = False
        Me.UnitConvert18.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert18.LockText = False
        Me.UnitConvert18.LockUnits = False
        Me.UnitConvert18.Max = 99999.0!
        Me.UnitConvert18.Min = -99999.0!
        Me.UnitConvert18.MoleWeight = 16.94745!
        Me.UnitConvert18.Name = "UnitConvert18"
        Me.UnitConvert18.Redraw = True
        Me.UnitConvert18.ReturnUnit = "MMscfd"
        Me.UnitConvert18.ReturnValue = 0.0!
        Me.UnitConvert18.ScrollBarLargeChange = 100
        Me.UnitConvert18.ScrollBarMax = 10099
        Me.UnitConvert18.ScrollBarMin = 0
        Me.UnitConvert18.ScrollBarSmallChange = 10
        Me.UnitConvert18.ShowOnlyUnits = False
        Me.UnitConvert18.SpecificGravity = 0.585!
        Me.UnitConvert18.SuppressMsgs = True
        Me.UnitConvert18.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert18.TextBoxWidth = 71
        Me.UnitConvert18.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert18.TurnsPerInch = 8.0!
        Me.UnitConvert18.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert18.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert17
        '
        Me.UnitConvert17.ActualText = "0"
        Me.UnitConvert17.AtmPressure = 14.696!
        Me.UnitConvert17.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert17.BasePressurePSIA = 14.696!
        Me.UnitConvert17.BaseTemperatureR = 519.67!
        Me.UnitConvert17.BaseZ = 0.9971!
        Me.UnitConvert17.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert17.DisplayUnit = "in"
        Me.UnitConvert17.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert17.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert17, "UnitConvert17")
        Me.UnitConvert17.FormatNumber = Nothing
        Me.UnitConvert17.HideRightSide = False
        Me.UnitConvert17.HideSlider = False
        Me.UnitConvert17.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert17.LockText = False
        Me.UnitConvert17.LockUnits = False
        Me.UnitConvert17.Max = 99999.0!
        Me.UnitConvert17.Min = -99999.0!
        Me.UnitConvert17.MoleWeight = 16.94745!
        Me.UnitConvert17.Name = "UnitConvert17"
        Me.UnitConvert17.Redraw = True
        Me.UnitConvert17.ReturnUnit = "MMscfd"
        Me.UnitConvert17.ReturnValue = 0.0!
        Me.UnitConvert17.ScrollBarLargeChange = 100
        Me.UnitConvert17.ScrollBarMax = 10099
        Me.UnitConvert17.ScrollBarMin = 0
        Me.UnitConvert17.ScrollBarSmallChange = 10
        Me.UnitConvert17.ShowOnlyUnits = False
        Me.UnitConvert17.SpecificGravity = 0.585!
        Me.UnitConvert17.SuppressMsgs = True
        Me.UnitConvert17.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert17.TextBoxWidth = 71
        Me.UnitConvert17.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert17.TurnsPerInch = 8.0!
        Me.UnitConvert17.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert17.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert16
        '
        Me.UnitConvert16.ActualText = "0"
        Me.UnitConvert16.AtmPressure = 14.696!
        Me.UnitConvert16.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert16.BasePressurePSIA = 14.696!
        Me.UnitConvert16.BaseTemperatureR = 519.67!
        Me.UnitConvert16.BaseZ = 0.9971!
        Me.UnitConvert16.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert16.DisplayUnit = "in"
        Me.UnitConvert16.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert16.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert16, "UnitConvert16")
        Me.UnitConvert16.FormatNumber = Nothing
        Me.UnitConvert16.HideRightSide = False
        Me.UnitConvert16.HideSlider = False
        Me.UnitConvert16.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert16.LockText = False
        Me.UnitConvert16.LockUnits = False
        Me.UnitConvert16.Max = 99999.0!
        Me.UnitConvert16.Min = -99999.0!
        Me.UnitConvert16.MoleWeight = 16.94745!
        Me.UnitConvert16.Name = "UnitConvert16"
        Me.UnitConvert16.Redraw = True
        Me.UnitConvert16.ReturnUnit = "MMscfd"
        Me.UnitConvert16.ReturnValue = 0.0!
        Me.UnitConvert16.ScrollBarLargeChange = 100
        Me.UnitConvert16.ScrollBarMax = 10099
        Me.UnitConvert16.ScrollBarMin = 0
        Me.UnitConvert16.ScrollBarSmallChange = 10
        Me.UnitConvert16.ShowOnlyUnits = False
        Me.UnitConvert16.SpecificGravity = 0.585!
        Me.UnitConvert16.SuppressMsgs = True
        Me.UnitConvert16.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert16.TextBoxWidth = 71
        Me.UnitConvert16.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert16.TurnsPerInch = 8.0!
        Me.UnitConvert16.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert16.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert15
        '
        Me.UnitConvert15.ActualText = "0"
        Me.UnitConvert15.AtmPressure = 14.696!
        Me.UnitConvert15.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert15.BasePressurePSIA = 14.696!
        Me.UnitConvert15.BaseTemperatureR = 519.67!
        Me.UnitConvert15.BaseZ = 0.9971!
        Me.UnitConvert15.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert15.DisplayUnit = "in"
        Me.UnitConvert15.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert15.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert15, "UnitConvert15")
        Me.UnitConvert15.FormatNumber = Nothing
        Me.UnitConvert15.HideRightSide = False
        Me.UnitConvert15.HideSlider = False
        Me.UnitConvert15.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert15.LockText = False
        Me.UnitConvert15.LockUnits = False
        Me.UnitConvert15.Max = 99999.0!
        Me.UnitConvert15.Min = -99999.0!
        Me.UnitConvert15.MoleWeight = 16.94745!
        Me.UnitConvert15.Name = "UnitConvert15"
        Me.UnitConvert15.Redraw = True
        Me.UnitConvert15.ReturnUnit = "MMscfd"
        Me.UnitConvert15.ReturnValue = 0.0!
        Me.UnitConvert15.ScrollBarLargeChange = 100
        Me.UnitConvert15.ScrollBarMax = 10099
        Me.UnitConvert15.ScrollBarMin = 0
        Me.UnitConvert15.ScrollBarSmallChange = 10
        Me.UnitConvert15.ShowOnlyUnits = False
        Me.UnitConvert15.SpecificGravity = 0.585!
        Me.UnitConvert15.SuppressMsgs = True
        Me.UnitConvert15.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert15.TextBoxWidth = 71
        Me.UnitConvert15.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert15.TurnsPerInch = 8.0!
        Me.UnitConvert15.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert15.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert14
        '
        Me.UnitConvert14.ActualText = "0"
        Me.UnitConvert14.AtmPressure = 14.696!
        Me.UnitConvert14.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert14.BasePressurePSIA = 14.696!
        Me.UnitConvert14.BaseTemperatureR = 519.67!
        Me.UnitConvert14.BaseZ = 0.9971!
        Me.UnitConvert14.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert14.DisplayUnit = "in"
        Me.UnitConvert14.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert14.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert14, "UnitConvert14")
        Me.UnitConvert14.FormatNumber = Nothing
        Me.UnitConvert14.HideRightSide = False
        Me.UnitConvert14.HideSlider = False
        Me.UnitConvert14.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert14.LockText = False
        Me.UnitConvert14.LockUnits = False
        Me.UnitConvert14.Max = 99999.0!
        Me.UnitConvert14.Min = -99999.0!
        Me.UnitConvert14.MoleWeight = 16.94745!
        Me.UnitConvert14.Name = "UnitConvert14"
        Me.UnitConvert14.Redraw = True
        Me.UnitConvert14.ReturnUnit = "MMscfd"
        Me.UnitConvert14.ReturnValue = 0.0!
        Me.UnitConvert14.ScrollBarLargeChange = 100
        Me.UnitConvert14.ScrollBarMax = 10099
        Me.UnitConvert14.ScrollBarMin = 0
        Me.UnitConvert14.ScrollBarSmallChange = 10
        Me.UnitConvert14.ShowOnlyUnits = False
        Me.UnitConvert14.SpecificGravity = 0.585!
        Me.UnitConvert14.SuppressMsgs = True
        Me.UnitConvert14.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert14.TextBoxWidth = 71
        Me.UnitConvert14.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert14.TurnsPerInch = 8.0!
        Me.UnitConvert14.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert14.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert13
        '
        Me.UnitConvert13.ActualText = "0"
        Me.UnitConvert13.AtmPressure = 14.696!
        Me.UnitConvert13.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert13.BasePressurePSIA = 14.696!
        Me.UnitConvert13.BaseTemperatureR = 519.67!
        Me.UnitConvert13.BaseZ = 0.9971!
        Me.UnitConvert13.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert13.DisplayUnit = "in"
        Me.UnitConvert13.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert13.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert13, "UnitConvert13")
        Me.UnitConvert13.FormatNumber = Nothing
        Me.UnitConvert13.HideRightSide = False
        Me.UnitConvert13.HideSlider = False
        Me.UnitConvert13.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert13.LockText = False
        Me.UnitConvert13.LockUnits = False
        Me.UnitConvert13.Max = 99999.0!
        Me.UnitConvert13.Min = -99999.0!
        Me.UnitConvert13.MoleWeight = 16.94745!
        Me.UnitConvert13.Name = "UnitConvert13"
        Me.UnitConvert13.Redraw = True
        Me.UnitConvert13.ReturnUnit = "MMscfd"
        Me.UnitConvert13.ReturnValue = 0.0!
        Me.UnitConvert13.ScrollBarLargeChange = 100
        Me.UnitConvert13.ScrollBarMax = 10099
        Me.UnitConvert13.ScrollBarMin = 0
        Me.UnitConvert13.ScrollBarSmallChange = 10
        Me.UnitConvert13.ShowOnlyUnits = False
        Me.UnitConvert13.SpecificGravity = 0.585!
        Me.UnitConvert13.SuppressMsgs = True
        Me.UnitConvert13.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert13.TextBoxWidth = 71
        Me.UnitConvert13.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert13.TurnsPerInch = 8.0!
        Me.UnitConvert13.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert13.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert12
        '
        Me.UnitConvert12.ActualText = "0"
        Me.UnitConvert12.AtmPressure = 14.696!
        Me.UnitConvert12.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert12.BasePressurePSIA = 14.696!
        Me.UnitConvert12.BaseTemperatureR = 519.67!
        Me.UnitConvert12.BaseZ = 0.9971!
        Me.UnitConvert12.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert12.DisplayUnit = "in"
        Me.UnitConvert12.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert12.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert12, "UnitConvert12")
        Me.UnitConvert12.FormatNumber = Nothing
        Me.UnitConvert12.HideRightSide = False
        Me.UnitConvert12.HideSlider = False
        Me.UnitConvert12.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert12.LockText = False
        Me.UnitConvert12.LockUnits = False
        Me.UnitConvert12.Max = 99999.0!
        Me.UnitConvert12.Min = -99999.0!
        Me.UnitConvert12.MoleWeight = 16.94745!
        Me.UnitConvert12.Name = "UnitConvert12"
        Me.UnitConvert12.Redraw = True
        Me.UnitConvert12.ReturnUnit = "MMscfd"
        Me.UnitConvert12.ReturnValue = 0.0!
        Me.UnitConvert12.ScrollBarLargeChange = 100
        Me.UnitConvert12.ScrollBarMax = 10099
        Me.UnitConvert12.ScrollBarMin = 0
        Me.UnitConvert12.ScrollBarSmallChange = 10
        Me.UnitConvert12.ShowOnlyUnits = False
        Me.UnitConvert12.SpecificGravity = 0.585!
        Me.UnitConvert12.SuppressMsgs = True
        Me.UnitConvert12.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert12.TextBoxWidth = 71
        Me.UnitConvert12.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert12.TurnsPerInch = 8.0!
        Me.UnitConvert12.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert12.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert11
        '
        Me.UnitConvert11.ActualText = "0"
        Me.UnitConvert11.AtmPressure = 14.696!
        Me.UnitConvert11.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert11.BasePressurePSIA = 14.696!
        Me.UnitConvert11.BaseTemperatureR = 519.67!
        Me.UnitConvert11.BaseZ = 0.9971!
        Me.UnitConvert11.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert11.DisplayUnit = "in"
        Me.UnitConvert11.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert11.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert11, "UnitConvert11")
        Me.UnitConvert11.FormatNumber = Nothing
        Me.UnitConvert11.HideRightSide = False
        Me.UnitConvert11.HideSlider = False
        Me.UnitConvert11.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert11.LockText = False
        Me.UnitConvert11.LockUnits = False
        Me.UnitConvert11.Max = 99999.0!
        Me.UnitConvert11.Min = -99999.0!
        Me.UnitConvert11.MoleWeight = 16.94745!
        Me.UnitConvert11.Name = "UnitConvert11"
        Me.UnitConvert11.Redraw = True
        Me.UnitConvert11.ReturnUnit = "MMscfd"
        Me.UnitConvert11.ReturnValue = 0.0!
        Me.UnitConvert11.ScrollBarLargeChange = 100
        Me.UnitConvert11.ScrollBarMax = 10099
        Me.UnitConvert11.ScrollBarMin = 0
        Me.UnitConvert11.ScrollBarSmallChange = 10
        Me.UnitConvert11.ShowOnlyUnits = False
        Me.UnitConvert11.SpecificGravity = 0.585!
        Me.UnitConvert11.SuppressMsgs = True
        Me.UnitConvert11.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert11.TextBoxWidth = 71
        Me.UnitConvert11.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert11.TurnsPerInch = 8.0!
        Me.UnitConvert11.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert11.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert10
        '
        Me.UnitConvert10.ActualText = "0"
        Me.UnitConvert10.AtmPressure = 14.696!
        Me.UnitConvert10.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert10.BasePressurePSIA = 14.696!
        Me.UnitConvert10.BaseTemperatureR = 519.67!
        Me.UnitConvert10.BaseZ = 0.9971!
        Me.UnitConvert10.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert10.DisplayUnit = "in"
        Me.UnitConvert10.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert10.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert10, "UnitConvert10")
        Me.UnitConvert10.FormatNumber = Nothing
        Me.UnitConvert10.HideRightSide = False
        Me.UnitConvert10.HideSlider = False
        Me.UnitConvert10.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert10.LockText = False
        Me.UnitConvert10.LockUnits = False
        Me.UnitConvert10.Max = 99999.0!
        Me.UnitConvert10.Min = -99999.0!
        Me.UnitConvert10.MoleWeight = 16.94745!
        Me.UnitConvert10.Name = "UnitConvert10"
        Me.UnitConvert10.Redraw = True
        Me.UnitConvert10.ReturnUnit = "MMscfd"
        Me.UnitConvert10.ReturnValue = 0.0!
        Me.UnitConvert10.ScrollBarLargeChange = 100
        Me.UnitConvert10.ScrollBarMax = 10099
        Me.UnitConvert10.ScrollBarMin = 0
        Me.UnitConvert10.ScrollBarSmallChange = 10
        Me.UnitConvert10.ShowOnlyUnits = False
        Me.UnitConvert10.SpecificGravity = 0.585!
        Me.UnitConvert10.SuppressMsgs = True
        Me.UnitConvert10.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert10.TextBoxWidth = 71
        Me.UnitConvert10.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert10.TurnsPerInch = 8.0!
        Me.UnitConvert10.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert10.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert9
        '
        Me.UnitConvert9.ActualText = "0"
        Me.UnitConvert9.AtmPressure = 14.696!
        Me.UnitConvert9.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert9.BasePressurePSIA = 14.696!
        Me.UnitConvert9.BaseTemperatureR = 519.67!
        Me.UnitConvert9.BaseZ = 0.9971!
        Me.UnitConvert9.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert9.DisplayUnit = "in"
        Me.UnitConvert9.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert9.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert9, "UnitConvert9")
        Me.UnitConvert9.FormatNumber = Nothing
        Me.UnitConvert9.HideRightSide = False
        Me.UnitConvert9.HideSlider = False
        Me.UnitConvert9.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert9.LockText = False
        Me.UnitConvert9.LockUnits = False
        Me.UnitConvert9.Max = 99999.0!
        Me.UnitConvert9.Min = -99999.0!
        Me.UnitConvert9.MoleWeight = 16.94745!
        Me.UnitConvert9.Name = "UnitConvert9"
        Me.UnitConvert9.Redraw = True
        Me.UnitConvert9.ReturnUnit = "MMscfd"
        Me.UnitConvert9.ReturnValue = 0.0!
        Me.UnitConvert9.ScrollBarLargeChange = 100
        Me.UnitConvert9.ScrollBarMax = 10099
        Me.UnitConvert9.ScrollBarMin = 0
        Me.UnitConvert9.ScrollBarSmallChange = 10
        Me.UnitConvert9.ShowOnlyUnits = False
        Me.UnitConvert9.SpecificGravity = 0.585!
        Me.UnitConvert9.SuppressMsgs = True
        Me.UnitConvert9.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert9.TextBoxWidth = 71
        Me.UnitConvert9.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert9.TurnsPerInch = 8.0!
        Me.UnitConvert9.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert9.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert8
        '
        Me.UnitConvert8.ActualText = "0"
        Me.UnitConvert8.AtmPressure = 14.696!
        Me.UnitConvert8.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert8.BasePressurePSIA = 14.696!
        Me.UnitConvert8.BaseTemperatureR = 519.67!
        Me.UnitConvert8.BaseZ = 0.9971!
        Me.UnitConvert8.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert8.DisplayUnit = "in"
        Me.UnitConvert8.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert8.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert8, "UnitConvert8")
        Me.UnitConvert8.FormatNumber = Nothing
        Me.UnitConvert8.HideRightSide = False
        Me.UnitConvert8.HideSlider = False
        Me.UnitConvert8.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert8.LockText = False
        Me.UnitConvert8.LockUnits = False
        Me.UnitConvert8.Max = 99999.0!
        Me.UnitConvert8.Min = -99999.0!
        Me.UnitConvert8.MoleWeight = 16.94745!
        Me.UnitConvert8.Name = "UnitConvert8"
        Me.UnitConvert8.Redraw = True
        Me.UnitConvert8.ReturnUnit = "MMscfd"
        Me.UnitConvert8.ReturnValue = 0.0!
        Me.UnitConvert8.ScrollBarLargeChange = 100
        Me.UnitConvert8.ScrollBarMax = 10099
        Me.UnitConvert8.ScrollBarMin = 0
        Me.UnitConvert8.ScrollBarSmallChange = 10
        Me.UnitConvert8.ShowOnlyUnits = False
        Me.UnitConvert8.SpecificGravity = 0.585!
        Me.UnitConvert8.SuppressMsgs = True
        Me.UnitConvert8.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert8.TextBoxWidth = 71
        Me.UnitConvert8.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert8.TurnsPerInch = 8.0!
        Me.UnitConvert8.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert8.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert7
        '
        Me.UnitConvert7.ActualText = "0"
        Me.UnitConvert7.AtmPressure = 14.696!
        Me.UnitConvert7.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert7.BasePressurePSIA = 14.696!
        Me.UnitConvert7.BaseTemperatureR = 519.67!
        Me.UnitConvert7.BaseZ = 0.9971!
        Me.UnitConvert7.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert7.DisplayUnit = "in"
        Me.UnitConvert7.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert7.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert7, "UnitConvert7")
        Me.UnitConvert7.FormatNumber = Nothing
        Me.UnitConvert7.HideRightSide = False
        Me.UnitConvert7.HideSlider = False
        Me.UnitConvert7.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert7.LockText = False
        Me.UnitConvert7.LockUnits = False
        Me.UnitConvert7.Max = 99999.0!
        Me.UnitConvert7.Min = -99999.0!
        Me.UnitConvert7.MoleWeight = 16.94745!
        Me.UnitConvert7.Name = "UnitConvert7"
        Me.UnitConvert7.Redraw = True
        Me.UnitConvert7.ReturnUnit = "MMscfd"
        Me.UnitConvert7.ReturnValue = 0.0!
        Me.UnitConvert7.ScrollBarLargeChange = 100
        Me.UnitConvert7.ScrollBarMax = 10099
        Me.UnitConvert7.ScrollBarMin = 0
        Me.UnitConvert7.ScrollBarSmallChange = 10
        Me.UnitConvert7.ShowOnlyUnits = False
        Me.UnitConvert7.SpecificGravity = 0.585!
        Me.UnitConvert7.SuppressMsgs = True
        Me.UnitConvert7.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert7.TextBoxWidth = 71
        Me.UnitConvert7.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert7.TurnsPerInch = 8.0!
        Me.UnitConvert7.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert7.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert6
        '
        Me.UnitConvert6.ActualText = "0"
        Me.UnitConvert6.AtmPressure = 14.696!
        Me.UnitConvert6.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert6.BasePressurePSIA = 14.696!
        Me.UnitConvert6.BaseTemperatureR = 519.67!
        Me.UnitConvert6.BaseZ = 0.9971!
        Me.UnitConvert6.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert6.DisplayUnit = "in"
        Me.UnitConvert6.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert6.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert6, "UnitConvert6")
        Me.UnitConvert6.FormatNumber = Nothing
        Me.UnitConvert6.HideRightSide = False
        Me.UnitConvert6.HideSlider = False
        Me.UnitConvert6.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert6.LockText = False
        Me.UnitConvert6.LockUnits = False
        Me.UnitConvert6.Max = 99999.0!
        Me.UnitConvert6.Min = -99999.0!
        Me.UnitConvert6.MoleWeight = 16.94745!
        Me.UnitConvert6.Name = "UnitConvert6"
        Me.UnitConvert6.Redraw = True
        Me.UnitConvert6.ReturnUnit = "MMscfd"
        Me.UnitConvert6.ReturnValue = 0.0!
        Me.UnitConvert6.ScrollBarLargeChange = 100
        Me.UnitConvert6.ScrollBarMax = 10099
        Me.UnitConvert6.ScrollBarMin = 0
        Me.UnitConvert6.ScrollBarSmallChange = 10
        Me.UnitConvert6.ShowOnlyUnits = False
        Me.UnitConvert6.SpecificGravity = 0.585!
        Me.UnitConvert6.SuppressMsgs = True
        Me.UnitConvert6.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert6.TextBoxWidth = 71
        Me.UnitConvert6.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert6.TurnsPerInch = 8.0!
        Me.UnitConvert6.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert6.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert5
        '
        Me.UnitConvert5.ActualText = "0"
        Me.UnitConvert5.AtmPressure = 14.696!
        Me.UnitConvert5.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert5.BasePressurePSIA = 14.696!
        Me.UnitConvert5.BaseTemperatureR = 519.67!
        Me.UnitConvert5.BaseZ = 0.9971!
        Me.UnitConvert5.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert5.DisplayUnit = "in"
        Me.UnitConvert5.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert5.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert5, "UnitConvert5")
        Me.UnitConvert5.FormatNumber = Nothing
        Me.UnitConvert5.HideRightSide = False
        Me.UnitConvert5.HideSlider = False
        Me.UnitConvert5.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert5.LockText = False
        Me.UnitConvert5.LockUnits = False
        Me.UnitConvert5.Max = 99999.0!
        Me.UnitConvert5.Min = -99999.0!
        Me.UnitConvert5.MoleWeight = 16.94745!
        Me.UnitConvert5.Name = "UnitConvert5"
        Me.UnitConvert5.Redraw = True
        Me.UnitConvert5.ReturnUnit = "MMscfd"
        Me.UnitConvert5.ReturnValue = 0.0!
        Me.UnitConvert5.ScrollBarLargeChange = 100
        Me.UnitConvert5.ScrollBarMax = 10099
        Me.UnitConvert5.ScrollBarMin = 0
        Me.UnitConvert5.ScrollBarSmallChange = 10
        Me.UnitConvert5.ShowOnlyUnits = False
        Me.UnitConvert5.SpecificGravity = 0.585!
        Me.UnitConvert5.SuppressMsgs = True
        Me.UnitConvert5.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert5.TextBoxWidth = 71
        Me.UnitConvert5.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert5.TurnsPerInch = 8.0!
        Me.UnitConvert5.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert5.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert4
        '
        Me.UnitConvert4.ActualText = "0"
        Me.UnitConvert4.AtmPressure = 14.696!
        Me.UnitConvert4.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert4.BasePressurePSIA = 14.696!
        Me.UnitConvert4.BaseTemperatureR = 519.67!
        Me.UnitConvert4.BaseZ = 0.9971!
        Me.UnitConvert4.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert4.DisplayUnit = "in"
        Me.UnitConvert4.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert4.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert4, "UnitConvert4")
        Me.UnitConvert4.FormatNumber = Nothing
        Me.UnitConvert4.HideRightSide = False
        Me.UnitConvert4.HideSlider = False
        Me.UnitConvert4.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert4.LockText = False
        Me.UnitConvert4.LockUnits = False
        Me.UnitConvert4.Max = 99999.0!
        Me.UnitConvert4.Min = -99999.0!
        Me.UnitConvert4.MoleWeight = 16.94745!
        Me.UnitConvert4.Name = "UnitConvert4"
        Me.UnitConvert4.Redraw = True
        Me.UnitConvert4.ReturnUnit = "MMscfd"
        Me.UnitConvert4.ReturnValue = 0.0!
        Me.UnitConvert4.ScrollBarLargeChange = 100
        Me.UnitConvert4.ScrollBarMax = 10099
        Me.UnitConvert4.ScrollBarMin = 0
        Me.UnitConvert4.ScrollBarSmallChange = 10
        Me.UnitConvert4.ShowOnlyUnits = False
        Me.UnitConvert4.SpecificGravity = 0.585!
        Me.UnitConvert4.SuppressMsgs = True
        Me.UnitConvert4.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert4.TextBoxWidth = 71
        Me.UnitConvert4.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert4.TurnsPerInch = 8.0!
        Me.UnitConvert4.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert4.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert3
        '
        Me.UnitConvert3.ActualText = "0"
        Me.UnitConvert3.AtmPressure = 14.696!
        Me.UnitConvert3.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert3.BasePressurePSIA = 14.696!
        Me.UnitConvert3.BaseTemperatureR = 519.67!
        Me.UnitConvert3.BaseZ = 0.9971!
        Me.UnitConvert3.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert3.DisplayUnit = "in"
        Me.UnitConvert3.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert3.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert3, "UnitConvert3")
        Me.UnitConvert3.FormatNumber = Nothing
        Me.UnitConvert3.HideRightSide = False
        Me.UnitConvert3.HideSlider = False
        Me.UnitConvert3.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert3.LockText = False
        Me.UnitConvert3.LockUnits = False
        Me.UnitConvert3.Max = 99999.0!
        Me.UnitConvert3.Min = -99999.0!
        Me.UnitConvert3.MoleWeight = 16.94745!
        Me.UnitConvert3.Name = "UnitConvert3"
        Me.UnitConvert3.Redraw = True
        Me.UnitConvert3.ReturnUnit = "MMscfd"
        Me.UnitConvert3.ReturnValue = 0.0!
        Me.UnitConvert3.ScrollBarLargeChange = 100
        Me.UnitConvert3.ScrollBarMax = 10099
        Me.UnitConvert3.ScrollBarMin = 0
        Me.UnitConvert3.ScrollBarSmallChange = 10
        Me.UnitConvert3.ShowOnlyUnits = False
        Me.UnitConvert3.SpecificGravity = 0.585!
        Me.UnitConvert3.SuppressMsgs = True
        Me.UnitConvert3.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert3.TextBoxWidth = 71
        Me.UnitConvert3.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert3.TurnsPerInch = 8.0!
        Me.UnitConvert3.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert3.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert2
        '
        Me.UnitConvert2.ActualText = "0"
        Me.UnitConvert2.AtmPressure = 14.696!
        Me.UnitConvert2.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert2.BasePressurePSIA = 14.696!
        Me.UnitConvert2.BaseTemperatureR = 519.67!
        Me.UnitConvert2.BaseZ = 0.9971!
        Me.UnitConvert2.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert2.DisplayUnit = "in"
        Me.UnitConvert2.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert2.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert2, "UnitConvert2")
        Me.UnitConvert2.FormatNumber = Nothing
        Me.UnitConvert2.HideRightSide = False
        Me.UnitConvert2.HideSlider = False
        Me.UnitConvert2.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert2.LockText = False
        Me.UnitConvert2.LockUnits = False
        Me.UnitConvert2.Max = 99999.0!
        Me.UnitConvert2.Min = -99999.0!
        Me.UnitConvert2.MoleWeight = 16.94745!
        Me.UnitConvert2.Name = "UnitConvert2"
        Me.UnitConvert2.Redraw = True
        Me.UnitConvert2.ReturnUnit = "MMscfd"
        Me.UnitConvert2.ReturnValue = 0.0!
        Me.UnitConvert2.ScrollBarLargeChange = 100
        Me.UnitConvert2.ScrollBarMax = 10099
        Me.UnitConvert2.ScrollBarMin = 0
        Me.UnitConvert2.ScrollBarSmallChange = 10
        Me.UnitConvert2.ShowOnlyUnits = False
        Me.UnitConvert2.SpecificGravity = 0.585!
        Me.UnitConvert2.SuppressMsgs = True
        Me.UnitConvert2.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert2.TextBoxWidth = 71
        Me.UnitConvert2.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert2.TurnsPerInch = 8.0!
        Me.UnitConvert2.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert2.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert1
        '
        Me.UnitConvert1.ActualText = "0"
        Me.UnitConvert1.AtmPressure = 14.696!
        Me.UnitConvert1.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert1.BasePressurePSIA = 14.696!
        Me.UnitConvert1.BaseTemperatureR = 519.67!
        Me.UnitConvert1.BaseZ = 0.9971!
        Me.UnitConvert1.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert1.DisplayUnit = "in"
        Me.UnitConvert1.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert1.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert1, "UnitConvert1")
        Me.UnitConvert1.FormatNumber = Nothing
        Me.UnitConvert1.HideRightSide = False
        Me.UnitConvert1.HideSlider = False
        Me.UnitConvert1.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert1.LockText = False
        Me.UnitConvert1.LockUnits = False
        Me.UnitConvert1.Max = 99999.0!
        Me.UnitConvert1.Min = -99999.0!
        Me.UnitConvert1.MoleWeight = 16.94745!
        Me.UnitConvert1.Name = "UnitConvert1"
        Me.UnitConvert1.Redraw = True
        Me.UnitConvert1.ReturnUnit = "MMscfd"
        Me.UnitConvert1.ReturnValue = 0.0!
        Me.UnitConvert1.ScrollBarLargeChange = 100
        Me.UnitConvert1.ScrollBarMax = 10099
        Me.UnitConvert1.ScrollBarMin = 0
        Me.UnitConvert1.ScrollBarSmallChange = 10
        Me.UnitConvert1.ShowOnlyUnits = False
        Me.UnitConvert1.SpecificGravity = 0.585!
        Me.UnitConvert1.SuppressMsgs = True
        Me.UnitConvert1.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert1.TextBoxWidth = 71
        Me.UnitConvert1.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert1.TurnsPerInch = 8.0!
        Me.UnitConvert1.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert1.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert0
        '
        Me.UnitConvert0.ActualText = "0"
        Me.UnitConvert0.AtmPressure = 14.696!
        Me.UnitConvert0.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert0.BasePressurePSIA = 14.696!
        Me.UnitConvert0.BaseTemperatureR = 519.67!
        Me.UnitConvert0.BaseZ = 0.9971!
        Me.UnitConvert0.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert0.DisplayUnit = "in"
        Me.UnitConvert0.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert0.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert0, "UnitConvert0")
        Me.UnitConvert0.FormatNumber = Nothing
        Me.UnitConvert0.HideRightSide = False
        Me.UnitConvert0.HideSlider = False
        Me.UnitConvert0.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert0.LockText = False
        Me.UnitConvert0.LockUnits = False
        Me.UnitConvert0.Max = 99999.0!
        Me.UnitConvert0.Min = -99999.0!
        Me.UnitConvert0.MoleWeight = 16.94745!
        Me.UnitConvert0.Name = "UnitConvert0"
        Me.UnitConvert0.Redraw = True
        Me.UnitConvert0.ReturnUnit = "MMscfd"
        Me.UnitConvert0.ReturnValue = 0.0!
        Me.UnitConvert0.ScrollBarLargeChange = 100
        Me.UnitConvert0.ScrollBarMax = 10099
        Me.UnitConvert0.ScrollBarMin = 0
        Me.UnitConvert0.ScrollBarSmallChange = 10
        Me.UnitConvert0.ShowOnlyUnits = False
        Me.UnitConvert0.SpecificGravity = 0.585!
        Me.UnitConvert0.SuppressMsgs = True
        Me.UnitConvert0.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert0.TextBoxWidth = 71
        Me.UnitConvert0.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert0.TurnsPerInch = 8.0!
        Me.UnitConvert0.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert0.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Name = "Label37"
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Name = "Label36"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Name = "Label12"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Name = "Label11"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Name = "Label10"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Name = "Label9"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Name = "Label4"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Name = "Label2"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Lavender
        Me.GroupBox2.Controls.Add(Me.UnitConvert31)
        Me.GroupBox2.Controls.Add(Me.UnitConvert30)
        Me.GroupBox2.Controls.Add(Me.UnitConvert29)
        Me.GroupBox2.Controls.Add(Me.UnitConvert28)
        Me.GroupBox2.Controls.Add(Me.UnitConvert27)
        Me.GroupBox2.Controls.Add(Me.UnitConvert26)
        Me.GroupBox2.Controls.Add(Me.UnitConvert25)
        Me.GroupBox2.Controls.Add(Me.UnitConvert24)
        Me.GroupBox2.Controls.Add(Me.UnitConvert23)
        Me.GroupBox2.Controls.Add(Me.UnitConvert22)
        Me.GroupBox2.Controls.Add(Me.UnitConvert21)
        Me.GroupBox2.Controls.Add(Me.UnitConvert20)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label23)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'UnitConvert31
        '
        Me.UnitConvert31.ActualText = "0"
        Me.UnitConvert31.AtmPressure = 14.696!
        Me.UnitConvert31.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert31.BasePressurePSIA = 14.696!
        Me.UnitConvert31.BaseTemperatureR = 519.67!
        Me.UnitConvert31.BaseZ = 0.9971!
        Me.UnitConvert31.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert31.DisplayUnit = "in"
        Me.UnitConvert31.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert31.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert31, "UnitConvert31")
        Me.UnitConvert31.FormatNumber = Nothing
        Me.UnitConvert31.HideRightSide = False
        Me.UnitConvert31.HideSlider = False
        Me.UnitConvert31.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert31.LockText = False
        Me.UnitConvert31.LockUnits = False
        Me.UnitConvert31.Max = 99999.0!
        Me.UnitConvert31.Min = -99999.0!
        Me.UnitConvert31.MoleWeight = 16.94745!
        Me.UnitConvert31.Name = "UnitConvert31"
        Me.UnitConvert31.Redraw = True
        Me.UnitConvert31.ReturnUnit = "MMscfd"
        Me.UnitConvert31.ReturnValue = 0.0!
        Me.UnitConvert31.ScrollBarLargeChange = 100
        Me.UnitConvert31.ScrollBarMax = 10099
        Me.UnitConvert31.ScrollBarMin = 0
        Me.UnitConvert31.ScrollBarSmallChange = 10
        Me.UnitConvert31.ShowOnlyUnits = False
        Me.UnitConvert31.SpecificGravity = 0.585!
        Me.UnitConvert31.SuppressMsgs = True
        Me.UnitConvert31.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert31.TextBoxWidth = 65
        Me.UnitConvert31.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert31.TurnsPerInch = 8.0!
        Me.UnitConvert31.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert31.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert30
        '
        Me.UnitConvert30.ActualText = "0"
        Me.UnitConvert30.AtmPressure = 14.696!
        Me.UnitConvert30.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert30.BasePressurePSIA = 14.696!
        Me.UnitConvert30.BaseTemperatureR = 519.67!
        Me.UnitConvert30.BaseZ = 0.9971!
        Me.UnitConvert30.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert30.DisplayUnit = "in"
        Me.UnitConvert30.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert30.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert30, "UnitConvert30")
        Me.UnitConvert30.FormatNumber = Nothing
        Me.UnitConvert30.HideRightSide = False
        Me.UnitConvert30.HideSlider = False
        Me.UnitConvert30.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert30.LockText = False
        Me.UnitConvert30.LockUnits = False
        Me.UnitConvert30.Max = 99999.0!
        Me.UnitConvert30.Min = -99999.0!
        Me.UnitConvert30.MoleWeight = 16.94745!
        Me.UnitConvert30.Name = "UnitConvert30"
        Me.UnitConvert30.Redraw = True
        Me.UnitConvert30.ReturnUnit = "MMscfd"
        Me.UnitConvert30.ReturnValue = 0.0!
        Me.UnitConvert30.ScrollBarLargeChange = 100
        Me.UnitConvert30.ScrollBarMax = 10099
        Me.UnitConvert30.ScrollBarMin = 0
        Me.UnitConvert30.ScrollBarSmallChange = 10
        Me.UnitConvert30.ShowOnlyUnits = False
        Me.UnitConvert30.SpecificGravity = 0.585!
        Me.UnitConvert30.SuppressMsgs = True
        Me.UnitConvert30.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert30.TextBoxWidth = 65
        Me.UnitConvert30.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert30.TurnsPerInch = 8.0!
        Me.UnitConvert30.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert30.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert29
        '
        Me.UnitConvert29.ActualText = "0"
        Me.UnitConvert29.AtmPressure = 14.696!
        Me.UnitConvert29.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert29.BasePressurePSIA = 14.696!
        Me.UnitConvert29.BaseTemperatureR = 519.67!
        Me.UnitConvert29.BaseZ = 0.9971!
        Me.UnitConvert29.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert29.DisplayUnit = "in"
        Me.UnitConvert29.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert29.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert29, "UnitConvert29")
        Me.UnitConvert29.FormatNumber = Nothing
        Me.UnitConvert29.HideRightSide = False
        Me.UnitConvert29.HideSlider = False
        Me.UnitConvert29.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert29.LockText = False
        Me.UnitConvert29.LockUnits = False
        Me.UnitConvert29.Max = 99999.0!
        Me.UnitConvert29.Min = -99999.0!
        Me.UnitConvert29.MoleWeight = 16.94745!
        Me.UnitConvert29.Name = "UnitConvert29"
        Me.UnitConvert29.Redraw = True
        Me.UnitConvert29.ReturnUnit = "MMscfd"
        Me.UnitConvert29.ReturnValue = 0.0!
        Me.UnitConvert29.ScrollBarLargeChange = 100
        Me.UnitConvert29.ScrollBarMax = 10099
        Me.UnitConvert29.ScrollBarMin = 0
        Me.UnitConvert29.ScrollBarSmallChange = 10
        Me.UnitConvert29.ShowOnlyUnits = False
        Me.UnitConvert29.SpecificGravity = 0.585!
        Me.UnitConvert29.SuppressMsgs = True
        Me.UnitConvert29.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert29.TextBoxWidth = 65
        Me.UnitConvert29.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert29.TurnsPerInch = 8.0!
        Me.UnitConvert29.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert29.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert28
        '
        Me.UnitConvert28.ActualText = "0"
        Me.UnitConvert28.AtmPressure = 14.696!
        Me.UnitConvert28.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert28.BasePressurePSIA = 14.696!
        Me.UnitConvert28.BaseTemperatureR = 519.67!
        Me.UnitConvert28.BaseZ = 0.9971!
        Me.UnitConvert28.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert28.DisplayUnit = "in"
        Me.UnitConvert28.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert28.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert28, "UnitConvert28")
        Me.UnitConvert28.FormatNumber = Nothing
        Me.UnitConvert28.HideRightSide = False
        Me.UnitConvert28.HideSlider = False
        Me.UnitConvert28.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert28.LockText = False
        Me.UnitConvert28.LockUnits = False
        Me.UnitConvert28.Max = 99999.0!
        Me.UnitConvert28.Min = -99999.0!
        Me.UnitConvert28.MoleWeight = 16.94745!
        Me.UnitConvert28.Name = "UnitConvert28"
        Me.UnitConvert28.Redraw = True
        Me.UnitConvert28.ReturnUnit = "MMscfd"
        Me.UnitConvert28.ReturnValue = 0.0!
        Me.UnitConvert28.ScrollBarLargeChange = 100
        Me.UnitConvert28.ScrollBarMax = 10099
        Me.UnitConvert28.ScrollBarMin = 0
        Me.UnitConvert28.ScrollBarSmallChange = 10
        Me.UnitConvert28.ShowOnlyUnits = False
        Me.UnitConvert28.SpecificGravity = 0.585!
        Me.UnitConvert28.SuppressMsgs = True
        Me.UnitConvert28.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert28.TextBoxWidth = 65
        Me.UnitConvert28.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert28.TurnsPerInch = 8.0!
        Me.UnitConvert28.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert28.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert27
        '
        Me.UnitConvert27.ActualText = "0"
        Me.UnitConvert27.AtmPressure = 14.696!
        Me.UnitConvert27.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert27.BasePressurePSIA = 14.696!
        Me.UnitConvert27.BaseTemperatureR = 519.67!
        Me.UnitConvert27.BaseZ = 0.9971!
        Me.UnitConvert27.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert27.DisplayUnit = "in"
        Me.UnitConvert27.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert27.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert27, "UnitConvert27")
        Me.UnitConvert27.FormatNumber = Nothing
        Me.UnitConvert27.HideRightSide = False
        Me.UnitConvert27.HideSlider = False
        Me.UnitConvert27.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert27.LockText = False
        Me.UnitConvert27.LockUnits = False
        Me.UnitConvert27.Max = 99999.0!
        Me.UnitConvert27.Min = -99999.0!
        Me.UnitConvert27.MoleWeight = 16.94745!
        Me.UnitConvert27.Name = "UnitConvert27"
        Me.UnitConvert27.Redraw = True
        Me.UnitConvert27.ReturnUnit = "MMscfd"
        Me.UnitConvert27.ReturnValue = 0.0!
        Me.UnitConvert27.ScrollBarLargeChange = 100
        Me.UnitConvert27.ScrollBarMax = 10099
        Me.UnitConvert27.ScrollBarMin = 0
        Me.UnitConvert27.ScrollBarSmallChange = 10
        Me.UnitConvert27.ShowOnlyUnits = False
        Me.UnitConvert27.SpecificGravity = 0.585!
        Me.UnitConvert27.SuppressMsgs = True
        Me.UnitConvert27.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert27.TextBoxWidth = 65
        Me.UnitConvert27.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert27.TurnsPerInch = 8.0!
        Me.UnitConvert27.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert27.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert26
        '
        Me.UnitConvert26.ActualText = "0"
        Me.UnitConvert26.AtmPressure = 14.696!
        Me.UnitConvert26.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert26.BasePressurePSIA = 14.696!
        Me.UnitConvert26.BaseTemperatureR = 519.67!
        Me.UnitConvert26.BaseZ = 0.9971!
        Me.UnitConvert26.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert26.DisplayUnit = "in"
        Me.UnitConvert26.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert26.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert26, "UnitConvert26")
        Me.UnitConvert26.FormatNumber = Nothing
        Me.UnitConvert26.HideRightSide = False
        Me.UnitConvert26.HideSlider = False
        Me.UnitConvert26.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert26.LockText = False
        Me.UnitConvert26.LockUnits = False
        Me.UnitConvert26.Max = 99999.0!
        Me.UnitConvert26.Min = -99999.0!
        Me.UnitConvert26.MoleWeight = 16.94745!
        Me.UnitConvert26.Name = "UnitConvert26"
        Me.UnitConvert26.Redraw = True
        Me.UnitConvert26.ReturnUnit = "MMscfd"
        Me.UnitConvert26.ReturnValue = 0.0!
        Me.UnitConvert26.ScrollBarLargeChange = 100
        Me.UnitConvert26.ScrollBarMax = 10099
        Me.UnitConvert26.ScrollBarMin = 0
        Me.UnitConvert26.ScrollBarSmallChange = 10
        Me.UnitConvert26.ShowOnlyUnits = False
        Me.UnitConvert26.SpecificGravity = 0.585!
        Me.UnitConvert26.SuppressMsgs = True
        Me.UnitConvert26.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert26.TextBoxWidth = 65
        Me.UnitConvert26.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert26.TurnsPerInch = 8.0!
        Me.UnitConvert26.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert26.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert25
        '
        Me.UnitConvert25.ActualText = "0"
        Me.UnitConvert25.AtmPressure = 14.696!
        Me.UnitConvert25.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert25.BasePressurePSIA = 14.696!
        Me.UnitConvert25.BaseTemperatureR = 519.67!
        Me.UnitConvert25.BaseZ = 0.9971!
        Me.UnitConvert25.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert25.DisplayUnit = "in"
        Me.UnitConvert25.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert25.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert25, "UnitConvert25")
        Me.UnitConvert25.FormatNumber = Nothing
        Me.UnitConvert25.HideRightSide = False
        Me.UnitConvert25.HideSlider = False
        Me.UnitConvert25.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert25.LockText = False
        Me.UnitConvert25.LockUnits = False
        Me.UnitConvert25.Max = 99999.0!
        Me.UnitConvert25.Min = -99999.0!
        Me.UnitConvert25.MoleWeight = 16.94745!
        Me.UnitConvert25.Name = "UnitConvert25"
        Me.UnitConvert25.Redraw = True
        Me.UnitConvert25.ReturnUnit = "MMscfd"
        Me.UnitConvert25.ReturnValue = 0.0!
        Me.UnitConvert25.ScrollBarLargeChange = 100
        Me.UnitConvert25.ScrollBarMax = 10099
        Me.UnitConvert25.ScrollBarMin = 0
        Me.UnitConvert25.ScrollBarSmallChange = 10
        Me.UnitConvert25.ShowOnlyUnits = False
        Me.UnitConvert25.SpecificGravity = 0.585!
        Me.UnitConvert25.SuppressMsgs = True
        Me.UnitConvert25.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert25.TextBoxWidth = 65
        Me.UnitConvert25.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert25.TurnsPerInch = 8.0!
        Me.UnitConvert25.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert25.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert24
        '
        Me.UnitConvert24.ActualText = "0"
        Me.UnitConvert24.AtmPressure = 14.696!
        Me.UnitConvert24.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert24.BasePressurePSIA = 14.696!
        Me.UnitConvert24.BaseTemperatureR = 519.67!
        Me.UnitConvert24.BaseZ = 0.9971!
        Me.UnitConvert24.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert24.DisplayUnit = "in"
        Me.UnitConvert24.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert24.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert24, "UnitConvert24")
        Me.UnitConvert24.FormatNumber = Nothing
        Me.UnitConvert24.HideRightSide = False
        Me.UnitConvert24.HideSlider = False
        Me.UnitConvert24.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert24.LockText = False
        Me.UnitConvert24.LockUnits = False
        Me.UnitConvert24.Max = 99999.0!
        Me.UnitConvert24.Min = -99999.0!
        Me.UnitConvert24.MoleWeight = 16.94745!
        Me.UnitConvert24.Name = "UnitConvert24"
        Me.UnitConvert24.Redraw = True
        Me.UnitConvert24.ReturnUnit = "MMscfd"
        Me.UnitConvert24.ReturnValue = 0.0!
        Me.UnitConvert24.ScrollBarLargeChange = 100
        Me.UnitConvert24.ScrollBarMax = 10099
        Me.UnitConvert24.ScrollBarMin = 0
        Me.UnitConvert24.ScrollBarSmallChange = 10
        Me.UnitConvert24.ShowOnlyUnits = False
        Me.UnitConvert24.SpecificGravity = 0.585!
        Me.UnitConvert24.SuppressMsgs = True
        Me.UnitConvert24.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert24.TextBoxWidth = 65
        Me.UnitConvert24.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert24.TurnsPerInch = 8.0!
        Me.UnitConvert24.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert24.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert23
        '
        Me.UnitConvert23.ActualText = "0"
        Me.UnitConvert23.AtmPressure = 14.696!
        Me.UnitConvert23.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert23.BasePressurePSIA = 14.696!
        Me.UnitConvert23.BaseTemperatureR = 519.67!
        Me.UnitConvert23.BaseZ = 0.9971!
        Me.UnitConvert23.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert23.DisplayUnit = "in"
        Me.UnitConvert23.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert23.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert23, "UnitConvert23")
        Me.UnitConvert23.FormatNumber = Nothing
        Me.UnitConvert23.HideRightSide = False
        Me.UnitConvert23.HideSlider = False
        Me.UnitConvert23.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert23.LockText = False
        Me.UnitConvert23.LockUnits = False
        Me.UnitConvert23.Max = 99999.0!
        Me.UnitConvert23.Min = -99999.0!
        Me.UnitConvert23.MoleWeight = 16.94745!
        Me.UnitConvert23.Name = "UnitConvert23"
        Me.UnitConvert23.Redraw = True
        Me.UnitConvert23.ReturnUnit = "MMscfd"
        Me.UnitConvert23.ReturnValue = 0.0!
        Me.UnitConvert23.ScrollBarLargeChange = 100
        Me.UnitConvert23.ScrollBarMax = 10099
        Me.UnitConvert23.ScrollBarMin = 0
        Me.UnitConvert23.ScrollBarSmallChange = 10
        Me.UnitConvert23.ShowOnlyUnits = False
        Me.UnitConvert23.SpecificGravity = 0.585!
        Me.UnitConvert23.SuppressMsgs = True
        Me.UnitConvert23.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert23.TextBoxWidth = 65
        Me.UnitConvert23.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert23.TurnsPerInch = 8.0!
        Me.UnitConvert23.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert23.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert22
        '
        Me.UnitConvert22.ActualText = "0"
        Me.UnitConvert22.AtmPressure = 14.696!
        Me.UnitConvert22.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert22.BasePressurePSIA = 14.696!
        Me.UnitConvert22.BaseTemperatureR = 519.67!
        Me.UnitConvert22.BaseZ = 0.9971!
        Me.UnitConvert22.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert22.DisplayUnit = "in"
        Me.UnitConvert22.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert22.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert22, "UnitConvert22")
        Me.UnitConvert22.FormatNumber = Nothing
        Me.UnitConvert22.HideRightSide = False
        Me.UnitConvert22.HideSlider = False
        Me.UnitConvert22.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert22.LockText = False
        Me.UnitConvert22.LockUnits = False
        Me.UnitConvert22.Max = 99999.0!
        Me.UnitConvert22.Min = -99999.0!
        Me.UnitConvert22.MoleWeight = 16.94745!
        Me.UnitConvert22.Name = "UnitConvert22"
        Me.UnitConvert22.Redraw = True
        Me.UnitConvert22.ReturnUnit = "MMscfd"
        Me.UnitConvert22.ReturnValue = 0.0!
        Me.UnitConvert22.ScrollBarLargeChange = 100
        Me.UnitConvert22.ScrollBarMax = 10099
        Me.UnitConvert22.ScrollBarMin = 0
        Me.UnitConvert22.ScrollBarSmallChange = 10
        Me.UnitConvert22.ShowOnlyUnits = False
        Me.UnitConvert22.SpecificGravity = 0.585!
        Me.UnitConvert22.SuppressMsgs = True
        Me.UnitConvert22.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert22.TextBoxWidth = 65
        Me.UnitConvert22.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert22.TurnsPerInch = 8.0!
        Me.UnitConvert22.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert22.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert21
        '
        Me.UnitConvert21.ActualText = "0"
        Me.UnitConvert21.AtmPressure = 14.696!
        Me.UnitConvert21.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert21.BasePressurePSIA = 14.696!
        Me.UnitConvert21.BaseTemperatureR = 519.67!
        Me.UnitConvert21.BaseZ = 0.9971!
        Me.UnitConvert21.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert21.DisplayUnit = "in"
        Me.UnitConvert21.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert21.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert21, "UnitConvert21")
        Me.UnitConvert21.FormatNumber = Nothing
        Me.UnitConvert21.HideRightSide = False
        Me.UnitConvert21.HideSlider = False
        Me.UnitConvert21.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert21.LockText = False
        Me.UnitConvert21.LockUnits = False
        Me.UnitConvert21.Max = 99999.0!
        Me.UnitConvert21.Min = -99999.0!
        Me.UnitConvert21.MoleWeight = 16.94745!
        Me.UnitConvert21.Name = "UnitConvert21"
        Me.UnitConvert21.Redraw = True
        Me.UnitConvert21.ReturnUnit = "MMscfd"
        Me.UnitConvert21.ReturnValue = 0.0!
        Me.UnitConvert21.ScrollBarLargeChange = 100
        Me.UnitConvert21.ScrollBarMax = 10099
        Me.UnitConvert21.ScrollBarMin = 0
        Me.UnitConvert21.ScrollBarSmallChange = 10
        Me.UnitConvert21.ShowOnlyUnits = False
        Me.UnitConvert21.SpecificGravity = 0.585!
        Me.UnitConvert21.SuppressMsgs = True
        Me.UnitConvert21.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert21.TextBoxWidth = 65
        Me.UnitConvert21.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert21.TurnsPerInch = 8.0!
        Me.UnitConvert21.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert21.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'UnitConvert20
        '
        Me.UnitConvert20.ActualText = "0"
        Me.UnitConvert20.AtmPressure = 14.696!
        Me.UnitConvert20.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert20.BasePressurePSIA = 14.696!
        Me.UnitConvert20.BaseTemperatureR = 519.67!
        Me.UnitConvert20.BaseZ = 0.9971!
        Me.UnitConvert20.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert20.DisplayUnit = "in"
        Me.UnitConvert20.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert20.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert20, "UnitConvert20")
        Me.UnitConvert20.FormatNumber = Nothing
        Me.UnitConvert20.HideRightSide = False
        Me.UnitConvert20.HideSlider = False
        Me.UnitConvert20.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert20.LockText = False
        Me.UnitConvert20.LockUnits = False
        Me.UnitConvert20.Max = 99999.0!
        Me.UnitConvert20.Min = -99999.0!
        Me.UnitConvert20.MoleWeight = 16.94745!
        Me.UnitConvert20.Name = "UnitConvert20"
        Me.UnitConvert20.Redraw = True
        Me.UnitConvert20.ReturnUnit = "MMscfd"
        Me.UnitConvert20.ReturnValue = 0.0!
        Me.UnitConvert20.ScrollBarLargeChange = 100
        Me.UnitConvert20.ScrollBarMax = 10099
        Me.UnitConvert20.ScrollBarMin = 0
        Me.UnitConvert20.ScrollBarSmallChange = 10
        Me.UnitConvert20.ShowOnlyUnits = False
        Me.UnitConvert20.SpecificGravity = 0.585!
        Me.UnitConvert20.SuppressMsgs = True
        Me.UnitConvert20.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert20.TextBoxWidth = 65
        Me.UnitConvert20.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert20.TurnsPerInch = 8.0!
        Me.UnitConvert20.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert20.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Name = "Label31"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Name = "Label30"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Name = "Label29"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Name = "Label28"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Name = "Label27"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Name = "Label26"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Name = "Label25"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Name = "Label24"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Name = "Label23"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Lavender
        Me.GroupBox3.Controls.Add(Me.UnitConvert32)
        Me.GroupBox3.Controls.Add(Me.Label32)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'UnitConvert32
        '
        Me.UnitConvert32.ActualText = "0"
        Me.UnitConvert32.AtmPressure = 14.696!
        Me.UnitConvert32.BackColor = System.Drawing.Color.Gainsboro
        Me.UnitConvert32.BasePressurePSIA = 14.696!
        Me.UnitConvert32.BaseTemperatureR = 519.67!
        Me.UnitConvert32.BaseZ = 0.9971!
        Me.UnitConvert32.ControlFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitConvert32.DisplayUnit = "in"
        Me.UnitConvert32.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert32.DisplayValue = 0.0!
        resources.ApplyResources(Me.UnitConvert32, "UnitConvert32")
        Me.UnitConvert32.FormatNumber = Nothing
        Me.UnitConvert32.HideRightSide = False
        Me.UnitConvert32.HideSlider = False
        Me.UnitConvert32.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert32.LockText = False
        Me.UnitConvert32.LockUnits = False
        Me.UnitConvert32.Max = 99999.0!
        Me.UnitConvert32.Min = -99999.0!
        Me.UnitConvert32.MoleWeight = 16.94745!
        Me.UnitConvert32.Name = "UnitConvert32"
        Me.UnitConvert32.Redraw = True
        Me.UnitConvert32.ReturnUnit = "MMscfd"
        Me.UnitConvert32.ReturnValue = 0.0!
        Me.UnitConvert32.ScrollBarLargeChange = 100
        Me.UnitConvert32.ScrollBarMax = 10099
        Me.UnitConvert32.ScrollBarMin = 0
        Me.UnitConvert32.ScrollBarSmallChange = 10
        Me.UnitConvert32.ShowOnlyUnits = False
        Me.UnitConvert32.SpecificGravity = 0.585!
        Me.UnitConvert32.SuppressMsgs = True
        Me.UnitConvert32.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert32.TextBoxWidth = 72
        Me.UnitConvert32.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert32.TurnsPerInch = 8.0!
        Me.UnitConvert32.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert32.UnitsForeColor = System.Drawing.Color.Firebrick
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Name = "Label32"
        '
        'Check1
        '
        resources.ApplyResources(Me.Check1, "Check1")
        Me.Check1.Name = "Check1"
        Me.Check1.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(208, Byte), Integer))
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Name = "Label34"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(208, Byte), Integer))
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Name = "Label35"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.cmdCancel, "cmdCancel")
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdProceed
        '
        Me.cmdProceed.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.cmdProceed, "cmdProceed")
        Me.cmdProceed.Name = "cmdProceed"
        Me.cmdProceed.UseVisualStyleBackColor = False
        '
        'frmeRCMViewer
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdProceed)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Check1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TextBoxeRCM)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmeRCMViewer"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBoxeRCM As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Check1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdProceed As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents UnitConvert19 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert18 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert17 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert16 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert15 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert14 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert13 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert12 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert11 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert10 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert9 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert8 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert7 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert6 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert5 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert4 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert3 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert2 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert1 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert0 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert31 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert30 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert29 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert28 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert27 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert26 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert25 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert24 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert23 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert22 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert21 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert20 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert32 As UnitConversion.UnitConvert
End Class

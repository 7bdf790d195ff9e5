<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PressureDropForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PressureDropForm))
        Me.txtInstructions = New System.Windows.Forms.TextBox()
        Me.cmdContinue = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.UnitConvert0 = New UnitConversion.UnitConvert()
        Me.UnitConvert1 = New UnitConversion.UnitConvert()
        Me.UnitConvert2 = New UnitConversion.UnitConvert()
        Me.UnitConvert3 = New UnitConversion.UnitConvert()
        Me.UnitConvert4 = New UnitConversion.UnitConvert()
        Me.UnitConvert5 = New UnitConversion.UnitConvert()
        Me.SuspendLayout()
        '
        'txtInstructions
        '
        Me.txtInstructions.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(208, Byte), Integer))
        resources.ApplyResources(Me.txtInstructions, "txtInstructions")
        Me.txtInstructions.Name = "txtInstructions"
        Me.txtInstructions.ReadOnly = True
        '
        'cmdContinue
        '
        Me.cmdContinue.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.cmdContinue, "cmdContinue")
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Name = "Label2"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Name = "Label6"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Name = "Label9"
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
        Me.UnitConvert0.DisplayValue = 0!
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
        Me.UnitConvert0.ReturnValue = 0!
        Me.UnitConvert0.ScrollBarLargeChange = 100
        Me.UnitConvert0.ScrollBarMax = 10099
        Me.UnitConvert0.ScrollBarMin = 0
        Me.UnitConvert0.ScrollBarSmallChange = 10
        Me.UnitConvert0.ShowOnlyUnits = False
        Me.UnitConvert0.SpecificGravity = 0.585!
        Me.UnitConvert0.SuppressMsgs = True
        Me.UnitConvert0.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert0.TextBoxWidth = 69
        Me.UnitConvert0.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert0.TurnsPerInch = 8.0!
        Me.UnitConvert0.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert0.UnitsForeColor = System.Drawing.SystemColors.ControlText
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
        Me.UnitConvert1.DisplayValue = 0!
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
        Me.UnitConvert1.ReturnValue = 0!
        Me.UnitConvert1.ScrollBarLargeChange = 100
        Me.UnitConvert1.ScrollBarMax = 10099
        Me.UnitConvert1.ScrollBarMin = 0
        Me.UnitConvert1.ScrollBarSmallChange = 10
        Me.UnitConvert1.ShowOnlyUnits = False
        Me.UnitConvert1.SpecificGravity = 0.585!
        Me.UnitConvert1.SuppressMsgs = True
        Me.UnitConvert1.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert1.TextBoxWidth = 67
        Me.UnitConvert1.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert1.TurnsPerInch = 8.0!
        Me.UnitConvert1.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert1.UnitsForeColor = System.Drawing.SystemColors.ControlText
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
        Me.UnitConvert2.DisplayValue = 0!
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
        Me.UnitConvert2.ReturnValue = 0!
        Me.UnitConvert2.ScrollBarLargeChange = 100
        Me.UnitConvert2.ScrollBarMax = 10099
        Me.UnitConvert2.ScrollBarMin = 0
        Me.UnitConvert2.ScrollBarSmallChange = 10
        Me.UnitConvert2.ShowOnlyUnits = False
        Me.UnitConvert2.SpecificGravity = 0.585!
        Me.UnitConvert2.SuppressMsgs = True
        Me.UnitConvert2.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert2.TextBoxWidth = 69
        Me.UnitConvert2.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert2.TurnsPerInch = 8.0!
        Me.UnitConvert2.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert2.UnitsForeColor = System.Drawing.SystemColors.ControlText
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
        Me.UnitConvert3.DisplayValue = 0!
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
        Me.UnitConvert3.ReturnValue = 0!
        Me.UnitConvert3.ScrollBarLargeChange = 100
        Me.UnitConvert3.ScrollBarMax = 10099
        Me.UnitConvert3.ScrollBarMin = 0
        Me.UnitConvert3.ScrollBarSmallChange = 10
        Me.UnitConvert3.ShowOnlyUnits = False
        Me.UnitConvert3.SpecificGravity = 0.585!
        Me.UnitConvert3.SuppressMsgs = True
        Me.UnitConvert3.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert3.TextBoxWidth = 67
        Me.UnitConvert3.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert3.TurnsPerInch = 8.0!
        Me.UnitConvert3.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert3.UnitsForeColor = System.Drawing.SystemColors.ControlText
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
        Me.UnitConvert4.DisplayValue = 0!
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
        Me.UnitConvert4.ReturnValue = 0!
        Me.UnitConvert4.ScrollBarLargeChange = 100
        Me.UnitConvert4.ScrollBarMax = 10099
        Me.UnitConvert4.ScrollBarMin = 0
        Me.UnitConvert4.ScrollBarSmallChange = 10
        Me.UnitConvert4.ShowOnlyUnits = False
        Me.UnitConvert4.SpecificGravity = 0.585!
        Me.UnitConvert4.SuppressMsgs = True
        Me.UnitConvert4.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert4.TextBoxWidth = 69
        Me.UnitConvert4.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert4.TurnsPerInch = 8.0!
        Me.UnitConvert4.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert4.UnitsForeColor = System.Drawing.SystemColors.ControlText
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
        Me.UnitConvert5.DisplayValue = 0!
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
        Me.UnitConvert5.ReturnValue = 0!
        Me.UnitConvert5.ScrollBarLargeChange = 100
        Me.UnitConvert5.ScrollBarMax = 10099
        Me.UnitConvert5.ScrollBarMin = 0
        Me.UnitConvert5.ScrollBarSmallChange = 10
        Me.UnitConvert5.ShowOnlyUnits = False
        Me.UnitConvert5.SpecificGravity = 0.585!
        Me.UnitConvert5.SuppressMsgs = True
        Me.UnitConvert5.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert5.TextBoxWidth = 67
        Me.UnitConvert5.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert5.TurnsPerInch = 8.0!
        Me.UnitConvert5.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert5.UnitsForeColor = System.Drawing.SystemColors.ControlText
        '
        'PressureDropForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ControlBox = False
        Me.Controls.Add(Me.UnitConvert5)
        Me.Controls.Add(Me.UnitConvert4)
        Me.Controls.Add(Me.UnitConvert3)
        Me.Controls.Add(Me.UnitConvert2)
        Me.Controls.Add(Me.UnitConvert1)
        Me.Controls.Add(Me.UnitConvert0)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdContinue)
        Me.Controls.Add(Me.txtInstructions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPDrops"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtInstructions As System.Windows.Forms.TextBox
    Friend WithEvents cmdContinue As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents UnitConvert0 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert1 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert2 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert3 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert4 As UnitConversion.UnitConvert
    Friend WithEvents UnitConvert5 As UnitConversion.UnitConvert
End Class

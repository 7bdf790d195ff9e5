''' <summary>
''' Lets the user edit the suction, interstage and discharge pressure drops, each as an absolute
''' pressure and as a percentage, using values shared through ExportUtils. On load, six UnitConvert
''' fields are filled from ExportUtils, with pressures limited to 0–500 and percentages to 0–25, and
''' pressures switch to bar in metric mode. Continue writes all six values back and closes the form.
''' Enter in any field moves focus on like Tab.
''' </summary>
Public Class PressureDropForm
    Private Sub PressureDropForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Each pressure field is locked to its unit and bounded by the Min and Max set next; the
        ' stored value is formatted to two decimals before it is shown.
        UnitConvert0.QuickSet(UnitConvert0.DisplayValue, UnitConversion.UnitTypeEnum.TypeAbsPressure, "psiA", "psiA", "########0.0", Color.PeachPuff)
        UnitConvert0.Min = 0
        UnitConvert0.Max = 500
        UnitConvert0.LockUnits = True
        UnitConvert0.LockedUnitBackColor = Color.PeachPuff
        UnitConvert0.DisplayValue = Format(ExportUtils.SuctionDropPsi, "##0.00")

        UnitConvert1.QuickSet(UnitConvert1.DisplayValue, UnitConversion.UnitTypeEnum.TypePercent, "%", "%", "########0.0", Color.PeachPuff)
        UnitConvert1.Min = 0
        UnitConvert1.Max = 25
        UnitConvert1.LockUnits = True
        UnitConvert1.LockedUnitBackColor = Color.PeachPuff
        ' SuctionDropFraction holds the drop as a fraction, so it is shown times 100; 0.05 displays as
        ' 5.00 %.
        UnitConvert1.DisplayValue = Format(ExportUtils.SuctionDropFraction * 100, "##0.00")

        ' Only the interstage pair passes LightBlue to QuickSet, which sets it apart from the
        ' PeachPuff suction and discharge fields, while the locked-unit back color stays PeachPuff
        ' for every field.
        UnitConvert2.QuickSet(UnitConvert2.DisplayValue, UnitConversion.UnitTypeEnum.TypeAbsPressure, "psiA", "psiA", "########0.0", Color.LightBlue)
        UnitConvert2.Min = 0
        UnitConvert2.Max = 500
        UnitConvert2.LockUnits = True
        UnitConvert2.LockedUnitBackColor = Color.PeachPuff
        UnitConvert2.DisplayValue = Format(ExportUtils.InterstageDropPsi, "##0.00")

        UnitConvert3.QuickSet(UnitConvert3.DisplayValue, UnitConversion.UnitTypeEnum.TypePercent, "%", "%", "########0.0", Color.LightBlue)
        UnitConvert3.Min = 0
        UnitConvert3.Max = 25
        UnitConvert3.LockUnits = True
        UnitConvert3.LockedUnitBackColor = Color.PeachPuff
        UnitConvert3.DisplayValue = Format(ExportUtils.InterstageDropFraction * 100, "##0.00")

        UnitConvert4.QuickSet(UnitConvert4.DisplayValue, UnitConversion.UnitTypeEnum.TypeAbsPressure, "psiA", "psiA", "########0.0", Color.PeachPuff)
        UnitConvert4.Min = 0
        UnitConvert4.Max = 500
        UnitConvert4.LockUnits = True
        UnitConvert4.LockedUnitBackColor = Color.PeachPuff
        UnitConvert4.DisplayValue = Format(ExportUtils.DischargeDropPsi, "##0.00")

        UnitConvert5.QuickSet(UnitConvert5.DisplayValue, UnitConversion.UnitTypeEnum.TypePercent, "%", "%", "########0.0", Color.PeachPuff)
        UnitConvert5.Min = 0
        UnitConvert5.Max = 25
        UnitConvert5.LockUnits = True
        UnitConvert5.LockedUnitBackColor = Color.PeachPuff
        UnitConvert5.DisplayValue = Format(ExportUtils.DischargeDropFraction * 100, "##0.00")

        ' This runs after all values are loaded, so SuctionDropPsi, InterstageDropPsi and DischargeDropPsi are
        ' always read in as psiA.
        If ExportUtils.MetricUnits = True Then
            UnitConvert0.DisplayUnit = "bar"
            UnitConvert2.DisplayUnit = "bar"
            UnitConvert4.DisplayUnit = "bar"
        End If
    End Sub
    Private Sub cmdContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdContinue.Click
        ' Pressure fields are read through ReturnValue rather than DisplayValue because they may
        ' be showing bar, while the percent fields, whose unit is fixed, are read from
        ' DisplayValue.
        ExportUtils.SuctionDropPsi = UnitConvert0.ReturnValue
        ' Dividing by 100 reverses the scaling done at load, so 5.00 entered is stored as 0.05.
        ExportUtils.SuctionDropFraction = UnitConvert1.DisplayValue / 100
        ExportUtils.InterstageDropPsi = UnitConvert2.ReturnValue
        ExportUtils.InterstageDropFraction = UnitConvert3.DisplayValue / 100
        ExportUtils.DischargeDropPsi = UnitConvert4.ReturnValue
        ExportUtils.DischargeDropFraction = UnitConvert5.DisplayValue / 100
        ' ExportUtils changes only on this path; closing the form any other way keeps the earlier
        ' values.
        Me.Close()
    End Sub
    Private Sub UnitConvert_EnterKeyPressed(ByVal sender As System.Object) Handles UnitConvert0.EnterKeyPressed, UnitConvert1.EnterKeyPressed, UnitConvert2.EnterKeyPressed, UnitConvert3.EnterKeyPressed, UnitConvert4.EnterKeyPressed, UnitConvert5.EnterKeyPressed
        ' Focus moves forward through tab stops, including nested controls, and wraps from the
        ' last field back to the first.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
    End Sub
End Class

''' <summary>
''' Shows the minimum and maximum operating limits held in ExportUtils.CurrentSet in 33 UnitConvert
''' controls, lets the user edit them, and writes them back. Load runs InitializeUnits, which sets
''' each control's unit type, format, limits and colours and fills unitArray with controls 0 to 31.
''' It then runs InitUserObject, which copies CurrentSet into the controls, and that order matters
''' because the stage loop reaches its controls only through unitArray. The Proceed click copies
''' every control back into CurrentSet and hides the form, and Cancel goes through that same path
''' after setting CancelRequested. Stages above ExportUtils.StageTotal are shown blacked out and
''' read-only.
''' </summary>
Public Class RcmViewerForm

    '   - - - Declarations - - -
    Private unitArray(31) As UnitConversion.UnitConvert     'Array of unit converters for display of eRCM values

    ''' <summary>
    ''' Reset to False in InitializeUnits, which runs once per instance from Load, and by the caller
    ''' before each ShowDialog. A cancel stays recorded on a reused, hidden instance until then.
    ''' </summary>
    Public CancelRequested As Boolean
    ''' <summary>
    ''' Set True only after both InitializeUnits and InitUserObject have finished in Load, so a
    ''' False value means the controls have not yet been filled from ExportUtils.CurrentSet.
    ''' </summary>
    Public IsLoaded As Boolean     'Form Has Been Initialized

    '   - - - Class Initialization - - -
    Private Sub RcmViewerForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '   - - - Load State IO Units - - -
        InitializeUnits()

        '   - - - Initialize Data Display - - -
        InitUserObject()

        '   - - - Class Initialized - - -
        IsLoaded = True

    End Sub
    '   - - - InitializeUnits(): Class Initialization - - -
    Private Sub InitializeUnits()
        '   This sub routine initalizes the value witin the UnitConvert Controls
        '   and configures the display properties

        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        '   - - - Pressures - - -
        Me.UnitConvert0.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypePressure, "psiG", "psiG", "########0.000", System.Drawing.Color.PeachPuff)
        ' Pressure controls 0 to 3 share one range of -15 to 5000 psiG, and the lower bound below
        ' zero gauge lets vacuum readings down to -15 stay within the limits.
        Me.UnitConvert0.Min = -15.0
        Me.UnitConvert0.Max = 5000.0
        ' InitUserObject and cmdProceed_Click move DisplayValue to and from CurrentSet with no
        ' conversion, so each control must keep the unit QuickSet gave it, and LockUnits is set on
        ' every control for that reason.
        Me.UnitConvert0.LockUnits = True
        Me.UnitConvert0.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert0.UnitsForeColor = Color.Black
        Me.UnitConvert1.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypePressure, "psiG", "psiG", "########0.000", System.Drawing.Color.PeachPuff)
        Me.UnitConvert1.Min = -15.0
        Me.UnitConvert1.Max = 5000.0
        Me.UnitConvert1.LockUnits = True
        Me.UnitConvert1.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert1.UnitsForeColor = Color.Black
        Me.UnitConvert2.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypePressure, "psiG", "psiG", "########0.000", System.Drawing.Color.PeachPuff)
        Me.UnitConvert2.Min = -15.0
        Me.UnitConvert2.Max = 5000.0
        Me.UnitConvert2.LockUnits = True
        Me.UnitConvert2.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert2.UnitsForeColor = Color.Black
        Me.UnitConvert3.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypePressure, "psiG", "psiG", "########0.000", System.Drawing.Color.PeachPuff)
        Me.UnitConvert3.Min = -15.0
        Me.UnitConvert3.Max = 5000.0
        Me.UnitConvert3.LockUnits = True
        Me.UnitConvert3.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert3.UnitsForeColor = Color.Black
        '   - - - Speed - - -
        Me.UnitConvert4.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeSpeed, "RPM", "RPM", "########0.000", System.Drawing.Color.PeachPuff)
        ' Speed is limited to 0 to 2400 RPM, and InitUserObject rounds speeds to whole RPM before
        ' display even though this control is given a three-decimal format string, so 1199.6
        ' arrives as 1200.
        Me.UnitConvert4.Min = 0.0
        Me.UnitConvert4.Max = 2400.0
        Me.UnitConvert4.LockUnits = True
        Me.UnitConvert4.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert4.UnitsForeColor = Color.Black
        Me.UnitConvert5.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeSpeed, "RPM", "RPM", "########0.000", System.Drawing.Color.PeachPuff)
        Me.UnitConvert5.Min = 0.0
        Me.UnitConvert5.Max = 2400.0
        Me.UnitConvert5.LockUnits = True
        Me.UnitConvert5.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert5.UnitsForeColor = Color.Black
        '   - - - Load Rating - - -
        Me.UnitConvert6.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypePercent, "%", "%", "########0.0", System.Drawing.Color.PeachPuff)
        ' Load rating is shown as a percentage from 0 to 150, while CurrentSet stores it as a
        ' fraction, so InitUserObject multiplies by 100 and cmdProceed_Click divides by 100.
        Me.UnitConvert6.Min = 0.0
        Me.UnitConvert6.Max = 150.0
        Me.UnitConvert6.LockUnits = True
        Me.UnitConvert6.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert6.UnitsForeColor = Color.Black
        Me.UnitConvert7.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypePercent, "%", "%", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert7.Min = 0.0
        Me.UnitConvert7.Max = 150.0
        Me.UnitConvert7.LockUnits = True
        Me.UnitConvert7.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert7.UnitsForeColor = Color.Black
        '   - - - Temperatures - - -
        Me.UnitConvert8.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeTemperature, "° F", "° F", "########0.0", System.Drawing.Color.PeachPuff)
        ' Controls 8 to 19 are the twelve stage temperature fields, a minimum and a maximum for
        ' each of six stages, all limited to -40 to 200 °F.
        Me.UnitConvert8.Min = -40.0
        Me.UnitConvert8.Max = 200.0
        Me.UnitConvert8.LockUnits = True
        Me.UnitConvert8.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert8.UnitsForeColor = Color.Black
        Me.UnitConvert9.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeTemperature, "° F", "° F", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert9.Min = -40.0
        Me.UnitConvert9.Max = 200.0
        Me.UnitConvert9.LockUnits = True
        Me.UnitConvert9.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert9.UnitsForeColor = Color.Black
        Me.UnitConvert10.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeTemperature, "° F", "° F", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert10.Min = -40.0
        Me.UnitConvert10.Max = 200.0
        Me.UnitConvert10.LockUnits = True
        Me.UnitConvert10.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert10.UnitsForeColor = Color.Black
        Me.UnitConvert11.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeTemperature, "° F", "° F", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert11.Min = -40.0
        Me.UnitConvert11.Max = 200.0
        Me.UnitConvert11.LockUnits = True
        Me.UnitConvert11.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert11.UnitsForeColor = Color.Black
        Me.UnitConvert12.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeTemperature, "° F", "° F", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert12.Min = -40.0
        Me.UnitConvert12.Max = 200.0
        Me.UnitConvert12.LockUnits = True
        Me.UnitConvert12.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert12.UnitsForeColor = Color.Black
        Me.UnitConvert13.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeTemperature, "° F", "° F", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert13.Min = -40.0
        Me.UnitConvert13.Max = 200.0
        Me.UnitConvert13.LockUnits = True
        Me.UnitConvert13.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert13.UnitsForeColor = Color.Black
        Me.UnitConvert14.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeTemperature, "° F", "° F", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert14.Min = -40.0
        Me.UnitConvert14.Max = 200.0
        Me.UnitConvert14.LockUnits = True
        Me.UnitConvert14.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert14.UnitsForeColor = Color.Black
        Me.UnitConvert15.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeTemperature, "° F", "° F", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert15.Min = -40.0
        Me.UnitConvert15.Max = 200.0
        Me.UnitConvert15.LockUnits = True
        Me.UnitConvert15.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert15.UnitsForeColor = Color.Black
        Me.UnitConvert16.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeTemperature, "° F", "° F", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert16.Min = -40.0
        Me.UnitConvert16.Max = 200.0
        Me.UnitConvert16.LockUnits = True
        Me.UnitConvert16.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert16.UnitsForeColor = Color.Black
        Me.UnitConvert17.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeTemperature, "° F", "° F", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert17.Min = -40.0
        Me.UnitConvert17.Max = 200.0
        Me.UnitConvert17.LockUnits = True
        Me.UnitConvert17.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert17.UnitsForeColor = Color.Black
        Me.UnitConvert18.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeTemperature, "° F", "° F", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert18.Min = -40.0
        Me.UnitConvert18.Max = 200.0
        Me.UnitConvert18.LockUnits = True
        Me.UnitConvert18.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert18.UnitsForeColor = Color.Black
        Me.UnitConvert19.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeTemperature, "° F", "° F", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert19.Min = -40.0
        Me.UnitConvert19.Max = 200.0
        Me.UnitConvert19.LockUnits = True
        Me.UnitConvert19.LockedUnitBackColor = Color.PeachPuff
        '   - - - Rod Loading - - -
        Me.UnitConvert20.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeForce, "lbf", "lbf", "########0.0", System.Drawing.Color.PeachPuff)
        ' Controls 20 to 31 hold rod loads in lbf, a compression and tension pair for each of six
        ' stages, each limited to 0 to 350000.
        Me.UnitConvert20.Min = 0.0
        Me.UnitConvert20.Max = 350000.0
        Me.UnitConvert20.LockUnits = True
        Me.UnitConvert20.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert20.UnitsForeColor = Color.Black
        Me.UnitConvert21.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeForce, "lbf", "lbf", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert21.Min = 0.0
        Me.UnitConvert21.Max = 350000.0
        Me.UnitConvert21.LockUnits = True
        Me.UnitConvert21.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert21.UnitsForeColor = Color.Black
        Me.UnitConvert22.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeForce, "lbf", "lbf", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert22.Min = 0.0
        Me.UnitConvert22.Max = 350000.0
        Me.UnitConvert22.LockUnits = True
        Me.UnitConvert22.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert22.UnitsForeColor = Color.Black
        Me.UnitConvert23.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeForce, "lbf", "lbf", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert23.Min = 0.0
        Me.UnitConvert23.Max = 350000.0
        Me.UnitConvert23.LockUnits = True
        Me.UnitConvert23.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert23.UnitsForeColor = Color.Black
        Me.UnitConvert24.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeForce, "lbf", "lbf", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert24.Min = 0.0
        Me.UnitConvert24.Max = 350000.0
        Me.UnitConvert24.LockUnits = True
        Me.UnitConvert24.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert24.UnitsForeColor = Color.Black
        Me.UnitConvert25.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeForce, "lbf", "lbf", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert25.Min = 0.0
        Me.UnitConvert25.Max = 350000.0
        Me.UnitConvert25.LockUnits = True
        Me.UnitConvert25.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert25.UnitsForeColor = Color.Black
        Me.UnitConvert26.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeForce, "lbf", "lbf", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert26.Min = 0.0
        Me.UnitConvert26.Max = 350000.0
        Me.UnitConvert26.LockUnits = True
        Me.UnitConvert26.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert26.UnitsForeColor = Color.Black
        Me.UnitConvert27.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeForce, "lbf", "lbf", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert27.Min = 0.0
        Me.UnitConvert27.Max = 350000.0
        Me.UnitConvert27.LockUnits = True
        Me.UnitConvert27.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert27.UnitsForeColor = Color.Black
        Me.UnitConvert28.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeForce, "lbf", "lbf", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert28.Min = 0.0
        Me.UnitConvert28.Max = 350000.0
        Me.UnitConvert28.LockUnits = True
        Me.UnitConvert28.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert28.UnitsForeColor = Color.Black
        Me.UnitConvert29.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeForce, "lbf", "lbf", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert29.Min = 0.0
        Me.UnitConvert29.Max = 350000.0
        Me.UnitConvert29.LockUnits = True
        Me.UnitConvert29.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert29.UnitsForeColor = Color.Black
        Me.UnitConvert30.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeForce, "lbf", "lbf", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert30.Min = 0.0
        Me.UnitConvert30.Max = 350000.0
        Me.UnitConvert30.LockUnits = True
        Me.UnitConvert30.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert30.UnitsForeColor = Color.Black
        Me.UnitConvert31.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypeForce, "lbf", "lbf", "########0.0", System.Drawing.Color.PeachPuff)
        Me.UnitConvert31.Min = 0.0
        Me.UnitConvert31.Max = 350000.0
        Me.UnitConvert31.LockUnits = True
        Me.UnitConvert31.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert31.UnitsForeColor = Color.Black
        '   - - - Actual Horsepower - - -
        Me.UnitConvert32.QuickSet(0.0, UnitConversion.UnitTypeEnum.TypePower, "HP", "HP", "########0.0", System.Drawing.Color.PeachPuff)
        ' Horsepower, limited to 0 to 20000 HP, is the one control left out of unitArray, so both
        ' the load and the save code reach it by name.
        Me.UnitConvert32.Min = 0.0
        Me.UnitConvert32.Max = 20000.0
        Me.UnitConvert32.LockUnits = True
        Me.UnitConvert32.LockedUnitBackColor = Color.PeachPuff
        Me.UnitConvert32.UnitsForeColor = Color.Black

        '   - - - UnitArray - - - 
        '   Add each of the units to an array, for easy scripted manipulation.  
        '   This array is case specific so the ORDER IS IMPORTANT.  If you change 
        '   the order when adding new or removing old units you must take 
        '   extra care when manipulating the display and setting data.
        '   - - - Pressure - - -
        Me.unitArray(0) = Me.UnitConvert0
        ' Slots 0 to 7 are read by name elsewhere, but the stage loops count from slot 8.
        ' Inserting a control before slot 8 would shift every stage field.
        Me.unitArray(1) = Me.UnitConvert1
        Me.unitArray(2) = Me.UnitConvert2
        Me.unitArray(3) = Me.UnitConvert3
        '   - - - Speed - - -
        Me.unitArray(4) = Me.UnitConvert4
        ' Speed minimum and maximum take slots 4 and 5, and load rating takes 6 and 7; the stage
        ' formulas use 6 and 7 as their base numbers but add at least 2, so these slots are never
        ' reached by the loops.
        Me.unitArray(5) = Me.UnitConvert5
        '   - - - Load Rating - - -
        Me.unitArray(6) = Me.UnitConvert6
        Me.unitArray(7) = Me.UnitConvert7
        '   - - - Temperature - - -
        Me.unitArray(8) = Me.UnitConvert8
        ' Temperature slots pair up per stage, with stage n using slot 6 + 2n for its minimum and
        ' 7 + 2n for its maximum, so stage 1 is slots 8 and 9 and stage 6 is slots 18 and 19.
        Me.unitArray(9) = Me.UnitConvert9
        Me.unitArray(10) = Me.UnitConvert10
        Me.unitArray(11) = Me.UnitConvert11
        Me.unitArray(12) = Me.UnitConvert12
        Me.unitArray(13) = Me.UnitConvert13
        Me.unitArray(14) = Me.UnitConvert14
        Me.unitArray(15) = Me.UnitConvert15
        Me.unitArray(16) = Me.UnitConvert16
        Me.unitArray(17) = Me.UnitConvert17
        Me.unitArray(18) = Me.UnitConvert18
        Me.unitArray(19) = Me.UnitConvert19
        '   - - - Rod Loading - - -
        Me.unitArray(20) = Me.UnitConvert20
        ' Rod load slots use the same pairing shifted by 12, with stage n using 18 + 2n for
        ' compression and 19 + 2n for tension; stage 3, for example, is slots 24 and 25.
        Me.unitArray(21) = Me.UnitConvert21
        Me.unitArray(22) = Me.UnitConvert22
        Me.unitArray(23) = Me.UnitConvert23
        Me.unitArray(24) = Me.UnitConvert24
        Me.unitArray(25) = Me.UnitConvert25
        Me.unitArray(26) = Me.UnitConvert26
        Me.unitArray(27) = Me.UnitConvert27
        Me.unitArray(28) = Me.UnitConvert28
        Me.unitArray(29) = Me.UnitConvert29
        Me.unitArray(30) = Me.UnitConvert30
        ' Slot 31 is the last index of unitArray(31), which has 32 elements, so any further slot
        ' requires a larger declared bound.
        Me.unitArray(31) = Me.UnitConvert31

        '   - - - Initialize User Data Flag  - - -
        Me.CancelRequested = False   'Has the user cancelled the form?

    End Sub
    '   - - - InitUserObject: Class Initialization - - -
    Private Sub InitUserObject()
        '   This sub routine initalizes the value witin the UnitConvert Controls 
        '   for display.
        Dim i As Integer
        ' stageOffset is twice the stage number and is the offset added to each stage's base slot.
        Dim stageOffset As Integer

        ' StageTemperatures, RodLoadCompression and RodLoadTension are indexed 1 to 6 here, so each needs an upper bound of at
        ' least 6.
        With ExportUtils.CurrentSet
            '   - - - Pressures - - -
            Me.UnitConvert0.DisplayValue = CSng(Format(.SuctionPressure.Minimum, "####0.0"))
            ' Each value is formatted to text and parsed back with CSng, so it reaches the control
            ' already rounded to one decimal; 101.37 becomes the text 101.4 and then the Single
            ' 101.4, and that rounded value is what Proceed saves if the user leaves it untouched.
            Me.UnitConvert1.DisplayValue = CSng(Format(.SuctionPressure.Maximum, "####0.0"))
            Me.UnitConvert2.DisplayValue = CSng(Format(.DischargePressure.Minimum, "####0.0"))
            Me.UnitConvert3.DisplayValue = CSng(Format(.DischargePressure.Maximum, "####0.0"))
            '   - - - Speed - - -
            Me.UnitConvert4.DisplayValue = CSng(Format(.Speed.Minimum, "####0"))
            ' The "####0" format drops the fraction entirely, so speeds are shown and later saved
            ' as whole RPM.
            Me.UnitConvert5.DisplayValue = CSng(Format(.Speed.Maximum, "####0"))
            '   - - - Load Rating - - -
            Me.UnitConvert6.DisplayValue = CSng(Format(.LoadRating.Minimum * 100, "####0.0"))
            ' A stored load rating of 0.875 becomes 87.5 here, and cmdProceed_Click turns 87.5
            ' back into 0.875.
            Me.UnitConvert7.DisplayValue = CSng(Format(.LoadRating.Maximum * 100, "####0.0"))
            ' The loop covers all six stages whatever StageTotal is, so every stage field gets a
            ' value, including fields that are then blacked out.
            For i = 1 To 6
                stageOffset = 2 * i
                ' For i = 1 this writes slots 8 and 9, and for i = 6 it writes slots 18 and 19,
                ' the last temperature slots.
                Me.unitArray(6 + stageOffset).DisplayValue = CSng(Format(.StageTemperatures(i).Minimum, "##0.0"))
                Me.unitArray(7 + stageOffset).DisplayValue = CSng(Format(.StageTemperatures(i).Maximum, "##0.0"))
                ' RodLoadCompression and RodLoadTension are rounded to whole numbers for display, and that rounding
                ' is kept on save.
                Me.unitArray(18 + stageOffset).DisplayValue = CSng(Format(.RodLoadCompression(i), "#####0"))
                Me.unitArray(19 + stageOffset).DisplayValue = CSng(Format(.RodLoadTension(i), "#####0"))
                ' Stages beyond ExportUtils.StageTotal are made read-only and painted black; with
                ' StageTotal = 4, stages 5 and 6 (slots 16 to 19 and 28 to 31) are blacked out,
                ' and a StageTotal of 0 or less blacks out all six.
                If (i > ExportUtils.StageTotal) Then
                    Me.unitArray(6 + stageOffset).LockText = True
                    Me.unitArray(7 + stageOffset).LockText = True
                    Me.unitArray(18 + stageOffset).LockText = True
                    Me.unitArray(19 + stageOffset).LockText = True
                    ' Text background, unit background and unit foreground are all set to black,
                    ' so both the number and its unit label disappear from view.
                    With Me.unitArray(6 + stageOffset)
                        .TextBackColor = Color.Black
                        .UnitsBackColor = Color.Black
                        .UnitsForeColor = Color.Black
                    End With
                    With Me.unitArray(7 + stageOffset)
                        .TextBackColor = Color.Black
                        .UnitsBackColor = Color.Black
                        .UnitsForeColor = Color.Black
                    End With
                    With Me.unitArray(18 + stageOffset)
                        .TextBackColor = Color.Black
                        .UnitsBackColor = Color.Black
                        .UnitsForeColor = Color.Black
                    End With
                    With Me.unitArray(19 + stageOffset)
                        .TextBackColor = Color.Black
                        .UnitsBackColor = Color.Black
                        .UnitsForeColor = Color.Black
                    End With
                Else
                    ' Both branches set LockText explicitly, so a stage locked by an earlier pass
                    ' is unlocked again once StageTotal covers it.
                    Me.unitArray(6 + stageOffset).LockText = False
                    Me.unitArray(7 + stageOffset).LockText = False
                    Me.unitArray(18 + stageOffset).LockText = False
                    Me.unitArray(19 + stageOffset).LockText = False
                    ' Active stages get white text boxes with PeachPuff unit labels, the same
                    ' colour given to LockedUnitBackColor in InitializeUnits.
                    With Me.unitArray(6 + stageOffset)
                        .TextBackColor = Color.White
                        .UnitsBackColor = Color.PeachPuff
                    End With
                    With Me.unitArray(7 + stageOffset)
                        .TextBackColor = Color.White
                        .UnitsBackColor = Color.PeachPuff
                    End With
                    With Me.unitArray(18 + stageOffset)
                        .TextBackColor = Color.White
                        .UnitsBackColor = Color.PeachPuff
                    End With
                    With Me.unitArray(19 + stageOffset)
                        .TextBackColor = Color.White
                        .UnitsBackColor = Color.PeachPuff
                    End With
                End If
            Next i
            '   - - - Actual Horsepower - - -
            Me.UnitConvert32.DisplayValue = .Horsepower
        End With
    End Sub

    '   - - - User Controls: Class Data Property - - -
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        '   This method catches the event of a cancel buttonn click to 
        '   set the user object data value.
        Me.CancelRequested = True
        ' PerformClick runs the Proceed click handler, so a cancel still copies every displayed
        ' value into CurrentSet and hides the form, and callers can tell the two outcomes apart
        ' only through CancelRequested.
        Me.cmdProceed.PerformClick()

    End Sub

    '   - - - Set/Save User Data - - - 
    Private Sub cmdProceed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        '   - - - Save to State IO Units  - - -
        Dim i As Integer

        ' Writes back in the same slot layout InitUserObject read from, so the two loops must stay
        ' in step with each other and with the order in which unitArray was filled.
        With ExportUtils.CurrentSet
            'Pressure
            .SuctionPressure.Minimum = Me.UnitConvert0.DisplayValue
            ' Values are taken in the units fixed by QuickSet with no conversion, and they carry
            ' the rounding applied at load unless the user edited them.
            .SuctionPressure.Maximum = Me.UnitConvert1.DisplayValue
            .DischargePressure.Minimum = Me.UnitConvert2.DisplayValue
            .DischargePressure.Maximum = Me.UnitConvert3.DisplayValue
            'Speed
            .Speed.Minimum = Me.UnitConvert4.DisplayValue
            .Speed.Maximum = Me.UnitConvert5.DisplayValue
            'Load Rating
            .LoadRating.Minimum = Me.UnitConvert6.DisplayValue / 100
            ' Division by 100 turns the displayed percentage back into a fraction, so 92.5 is
            ' stored as 0.925.
            .LoadRating.Maximum = Me.UnitConvert7.DisplayValue / 100
            ' All six stages are saved, including blacked-out ones; since their text was locked,
            ' they write back the same rounded values that were loaded into them.
            For i = 1 To 6
                ' unitArray(6 + 2 * i) is the same slot as unitArray(6 + stageOffset) in
                ' InitUserObject, and the other three indexes below match the same way.
                .StageTemperatures(i).Minimum = Me.unitArray(6 + 2 * i).DisplayValue
                .StageTemperatures(i).Maximum = Me.unitArray(7 + 2 * i).DisplayValue
                .RodLoadCompression(i) = Me.unitArray(18 + 2 * i).DisplayValue
                .RodLoadTension(i) = Me.unitArray(19 + 2 * i).DisplayValue
            Next i

            'Actual Horsepower
            .Horsepower = Me.UnitConvert32.DisplayValue

            ' Hide rather than Close keeps the instance and its CancelRequested value alive for
            ' the caller to read, and Load does not fire again when a hidden form is shown, so
            ' InitUserObject is not repeated when the form is reused.
            Me.Hide()
        End With
    End Sub

    '   - - - Press Enter For Tab: Function Available In Most Controls - - -
    Private Sub UnitConvert_EnterKeyPressed(ByVal sender As Object) Handles UnitConvert31.EnterKeyPressed, UnitConvert30.EnterKeyPressed, UnitConvert29.EnterKeyPressed, UnitConvert28.EnterKeyPressed, UnitConvert27.EnterKeyPressed, UnitConvert26.EnterKeyPressed, UnitConvert25.EnterKeyPressed, UnitConvert24.EnterKeyPressed, UnitConvert23.EnterKeyPressed, UnitConvert22.EnterKeyPressed, UnitConvert21.EnterKeyPressed, UnitConvert20.EnterKeyPressed, UnitConvert19.EnterKeyPressed, UnitConvert18.EnterKeyPressed, UnitConvert17.EnterKeyPressed, UnitConvert16.EnterKeyPressed, UnitConvert15.EnterKeyPressed, UnitConvert14.EnterKeyPressed, UnitConvert13.EnterKeyPressed, UnitConvert12.EnterKeyPressed, UnitConvert11.EnterKeyPressed, UnitConvert10.EnterKeyPressed, UnitConvert9.EnterKeyPressed, UnitConvert8.EnterKeyPressed, UnitConvert7.EnterKeyPressed, UnitConvert6.EnterKeyPressed, UnitConvert5.EnterKeyPressed, UnitConvert4.EnterKeyPressed, UnitConvert3.EnterKeyPressed, UnitConvert2.EnterKeyPressed, UnitConvert1.EnterKeyPressed, UnitConvert0.EnterKeyPressed, UnitConvert32.EnterKeyPressed
        '   This method catches the event of a enterkey press from any control in the form.
        '   This will cause the cursor to tab to the next button on the form as if you
        '   are tabbing it.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
    End Sub


End Class

''' <summary>
''' Computes the compressibility factor and density of a gas mixture of up to 21 table components
''' with a multi-term equation of state, and separately offers a Redlich-Kwong estimate of Z from
''' reduced conditions. RunMixtureCalculation drives the work: LoadCoefficientFile reads the
''' parameter tables once into Tables, LoadComponentData copies the parameters of the nonzero
''' components into 1-based per-component and pair arrays, and ComputeMixtureProperties normalizes
''' the fractions, builds the mixture parameters and eighteen virial sums, then solves for density
''' at fixed base conditions. SolveByBrent brackets the root with FindDensityBracket and refines it
''' with Brent's method, and each pressure comes from PressureAtDensity and
''' ComputeCompressibilityFactor. Temperature-dependent coefficients are cached in module fields and
''' rebuilt by ComputeDerivedCoefficients only when the temperature differs from lastTemperature, so
''' all mixture fields must be set before any pressure is evaluated.
''' </summary>
Module GasCalculator
    Private Const OneThird As Single = 0.33333334F
    Private Const OneNinth As Single = 0.11111111F
    Private Const OneTwentySeventh As Single = 0.037037037F
    ''' <summary>
    ''' Convergence threshold for successive Z estimates in RedlichKwongZ.
    ''' </summary>
    Private Const OneThousandth As Single = 0.001F
    ''' <summary>
    ''' These offsets and the form corner are recomputed on each bracket search to place a message
    ''' box relative to the main form.
    ''' </summary>
    Private dialogOffsetX As Integer
    Private dialogOffsetY As Integer
    Private formLeft As Integer
    Private formTop As Integer
    Private dialogState As Integer
    ''' <summary>
    ''' Filled by LoadCoefficientFile and indexed by table component id 0..21, or by coefficient
    ''' number 0..58 for CoefficientValues.
    ''' </summary>
    Private Tables As CoefficientTables
    ''' <summary>
    ''' Cache key for termCoefficients and virialB; LoadComponentData and ComputeMixtureProperties
    ''' reset it to 0 so the next Z evaluation rebuilds them.
    ''' </summary>
    Private lastTemperature As Double
    ''' <summary>
    ''' Set in LoadComponentData and used both for pressure from Z and for the ideal-gas volume in
    ''' FindDensityBracket.
    ''' </summary>
    Private gasConstant As Double
    Private densityLow As Double
    Private densityHigh As Double
    Private convergenceTolerance As Double
    Private temperatureLimit As Double
    Private iterationLimit As Double
    ''' <summary>
    ''' Second virial coefficient at lastTemperature, written by ComputeSecondVirial through
    ''' ComputeDerivedCoefficients.
    ''' </summary>
    Private virialB As Double
    ''' <summary>
    ''' Mixture size parameter; it turns density into the reduced density used by every density
    ''' term, and its reciprocal sets the density limit of the bracket search.
    ''' </summary>
    Private mixtureSize As Double
    Private mixtureMolarMass As Double
    ''' <summary>
    ''' Mixture energy parameter; temperature is divided by it to give the reduced temperature in
    ''' ComputeDerivedCoefficients.
    ''' </summary>
    Private mixtureEnergy As Double
    ''' <summary>
    ''' quadrupoleSquared, mixtureOrientation and highTempFactor are composition factors that scale
    ''' selected terms in ComputeDerivedCoefficients.
    ''' </summary>
    Private quadrupoleSquared As Double
    Private mixtureOrientation As Double
    Private highTempFactor As Double
    ''' <summary>
    ''' The comp arrays are indexed by a component's position 1..componentCount among the nonzero
    ''' components, not by its table id; element 0 is left unused.
    ''' </summary>
    Private compMolarMass() As Double
    Private compSize() As Double
    Private compEnergy() As Double
    Private compOrientation() As Double
    Private compQuadrupole() As Double
    Private compHighTemperature() As Double
    Private compDipole() As Double
    Private compAssociation() As Double
    ''' <summary>
    ''' Pair arrays hold values only for j &gt;= i, which is the only triangle
    ''' ComputeMixtureProperties reads.
    ''' </summary>
    Private pairEnergy(,) As Double
    Private pairSize(,) As Double
    Private pairConformalEnergy(,) As Double
    Private pairOrientation(,) As Double
    ''' <summary>
    ''' Results of the last RunMixtureCalculation; they keep their old values when no fraction is
    ''' nonzero.
    ''' </summary>
    Private calculatedZ As Double
    Private calculatedDensity As Double
    ''' <summary>
    ''' Only elements 13..58 are filled, each a table coefficient times a term that depends on the
    ''' current temperature and composition.
    ''' </summary>
    Private termCoefficients(58) As Double
    ''' <summary>
    ''' Elements 1..18 hold composition sums times table coefficients; ComputeSecondVirial divides
    ''' them by temperature powers to give virialB.
    ''' </summary>
    Private virialTerms(18) As Double

    ''' <summary>
    ''' Returns Z by fixed-point iteration on the Redlich-Kwong cubic, or -1 when reduced pressure
    ''' is outside 0..50 or reduced temperature outside 0.8..20, so callers must test for that
    ''' sentinel before using the result.
    ''' </summary>
    Public Function RedlichKwongZ(ByVal criticalTemperature As Single, ByVal criticalPressure As Single, ByVal pressure As Single, ByVal temperature As Single) As Single
        Dim estimate, covolumeRatio, previous As Single
        Dim iterations As Long
        Dim coefficientB, coefficientAOverB As Single

        Dim reducedTemperature As Single = temperature / criticalTemperature
        Dim reducedPressure As Single = pressure / criticalPressure

        ' A valid Z is positive, so -1 cannot be mistaken for a result; for example Tr 0.79 is
        ' rejected here.
        If reducedPressure < 0 Or reducedPressure > 50 Or reducedTemperature < 0.8 Or reducedTemperature > 20 Then
            RedlichKwongZ = -1
            Exit Function
        End If

        ' Example: Tr 1.5 and Pr 1 give coefficientB of about 0.0578, coefficientAOverB of about 2.686,
        ' and a first estimate of about 0.915.
        coefficientB = 0.0867 * reducedPressure / reducedTemperature
        coefficientAOverB = 4.934 / reducedTemperature ^ 1.5
        estimate = 1
        iterations = 1
        ' previous starts at 0, so the first test is 1 > 0.001 and the loop always runs at least
        ' once.
        While Math.Abs(estimate - previous) > OneThousandth
            previous = estimate
            covolumeRatio = coefficientB / previous
            ' Each pass feeds the last estimate back through h = B/Z; the loop stops when two
            ' estimates differ by no more than 0.001.
            estimate = 1 / (1 - covolumeRatio) - coefficientAOverB * covolumeRatio / (1 + covolumeRatio)
            iterations = iterations + 1
            ' iterations starts at 1, so at most 30 updates run, and the unconverged last estimate
            ' is returned with no flag.
            If iterations > 30 Then ' Failure: too many iterations
                Exit While
            End If
        End While
        RedlichKwongZ = estimate

    End Function

    ''' <summary>
    ''' Returns the density whose computed pressure matches the target at this temperature;
    ''' failureMode is handed to FindDensityBracket, which may set it to -1 when the bracket search
    ''' fails.
    ''' </summary>
    Public Function SolveByBrent(ByRef pressure As Double, ByRef temperature As Double, Optional ByRef failureMode As Integer = 0) As Double
        ' Returns density for a given pressure and temperature
        Dim bracketDensity, lowDensity, highDensity, lowPressure, highPressure As Double
        Dim maxIterations As Long = 150
        Dim iteration, status As Long
        Dim pressureTolerance As Double = 0.000001
        Dim densityTolerance As Double = 0.000001
        Dim roundOffTolerance As Double = 0.0000001

        status = 0

        ' On status 0 or 2 the bracket has a low end whose pressure has not passed the target and
        ' a high end whose pressure has, so the two residuals have opposite signs.
        FindDensityBracket(status, temperature, pressure, bracketDensity, lowDensity, highDensity, lowPressure, highPressure, failureMode)

        ' Status 1 means computed pressure stopped rising and 3 means the search ran out of steps;
        ' bracketDensity is then returned without refinement.
        If status = 1 Or status = 3 Then
            SolveByBrent = bracketDensity
            Exit Function
        End If

        'Iteration follows the Wikipedia description of Brent's Method see: "https://en.wikipedia.org/wiki/Brent%27s_method"

        Dim prevDensity As Double
        Dim bestDensity As Double
        Dim otherDensity As Double
        Dim prevResidual As Double
        Dim bestResidual As Double
        Dim otherResidual As Double
        Dim stepSize As Double
        Dim lastStep As Double
        Dim tolerance As Double
        Dim halfInterval As Double
        Dim numerator As Double
        Dim denominator As Double
        Dim stepSign As Double
        Dim diffBC As Double
        Dim diffCA As Double
        Dim diffAB As Double

        'set bounds on the density between which we will look for an answer...
        prevDensity = lowDensity
        bestDensity = highDensity

        'calculate p at the end points
        prevResidual = lowPressure - pressure
        bestResidual = highPressure - pressure

        'initialize everything
        stepSize = prevDensity - bestDensity
        lastStep = stepSize
        otherDensity = prevDensity
        otherResidual = prevResidual

        For iteration = 1 To maxIterations
            ' If best and contrapoint residuals share a sign the root is no longer between them,
            ' so the contrapoint falls back to the previous iterate, which lies on the other side.
            If (bestResidual * otherResidual) > 0 Then
                'rename and adjust bound interval
                otherDensity = prevDensity
                otherResidual = prevResidual
                stepSize = prevDensity - bestDensity
                lastStep = stepSize
            End If

            ' Swaps so bestDensity has the smaller residual; prevDensity serves as the swap slot,
            ' which leaves it equal to the contrapoint and forces the secant branch below.
            If Math.Abs(otherResidual) < Math.Abs(bestResidual) Then
                prevDensity = bestDensity
                bestDensity = otherDensity
                otherDensity = prevDensity

                prevResidual = bestResidual
                bestResidual = otherResidual
                otherResidual = prevResidual
            End If

            'convergence interval + round off error
            tolerance = roundOffTolerance * Math.Abs(bestDensity)

            'bisect the interval
            halfInterval = 0.5 * (otherDensity - bestDensity)

            ' Falls back to bisection when the step before was already below the floor or when the
            ' last step did not shrink the residual.
            If Math.Abs(lastStep) < tolerance Or Math.Abs(prevResidual) < Math.Abs(bestResidual) Then
                'bisection
                stepSize = halfInterval
                lastStep = halfInterval
            Else

                'Attempt inverse quadratic interpolation (unless c = a in which case attempt secant method)
                If otherDensity <> prevDensity Then
                    diffBC = bestResidual - otherResidual
                    diffCA = otherResidual - prevResidual
                    diffAB = prevResidual - bestResidual
                    denominator = -diffAB * diffBC * diffCA

                    ' IQI
                    numerator = prevDensity * bestResidual * otherResidual * diffBC _
                    + bestDensity * otherResidual * prevResidual * diffCA _
                    + otherDensity * prevResidual * bestResidual * diffAB _
                    - bestDensity * denominator
                Else
                    ' Secant Method
                    numerator = (bestDensity - prevDensity) * bestResidual
                    denominator = prevResidual - bestResidual
                End If

                ' The interpolated step is taken only if it is smaller than half of lastStep,
                ' which at this point holds the step before the previous one; otherwise the method
                ' bisects.
                If 2 * Math.Abs(numerator) < Math.Abs(lastStep * denominator) Then
                    lastStep = stepSize
                    stepSize = numerator / denominator
                Else
                    'bisect
                    stepSize = halfInterval
                    lastStep = halfInterval
                End If

            End If

            ' Success needs both the residual within 1e-6 of the target pressure and the step
            ' within 1e-6 of the density; for a target of 0.1 the residual must be under 1e-7.
            If Math.Abs(bestResidual) < (pressureTolerance * pressure) And Math.Abs(stepSize) < (densityTolerance * Math.Abs(bestDensity)) Then
                'Success: solution found
                SolveByBrent = bestDensity + stepSize
                Exit Function
            End If

            ' A step below the floor would leave the iterate unchanged, so it is replaced by a
            ' step just over the floor toward the contrapoint.
            If Math.Abs(stepSize) < tolerance Then
                stepSign = Math.Sign(halfInterval)

                stepSize = 1.0000009 * stepSign * tolerance
                lastStep = stepSize
            End If

            ' A positive product means the new point would land at or beyond the contrapoint,
            ' outside the bracket, so bisection is used instead.
            If stepSize * (bestDensity + stepSize - otherDensity) > 0 Then
                'dont take it
                stepSize = halfInterval
                lastStep = halfInterval
            End If

            prevDensity = bestDensity
            prevResidual = bestResidual
            bestDensity = bestDensity + stepSize
            ' This is the only pressure evaluation per iteration, so each pass costs one Z
            ' calculation.
            bestResidual = PressureAtDensity(bestDensity, temperature) - pressure
        Next
        ' After 150 iterations the current best density is returned with no failure signal.
        SolveByBrent = bestDensity

    End Function

    ''' <summary>
    ''' Pressure follows from Z = P/(rho R T), so P = Z rho R T with the current cached
    ''' coefficients.
    ''' </summary>
    Private Function PressureAtDensity(ByRef density As Double, ByRef temperature As Double) As Double
        PressureAtDensity = ComputeCompressibilityFactor(density, temperature) * density * gasConstant * temperature
    End Function

    ''' <summary>
    ''' Evaluates Z from virialB and the density terms at reduced density rd = mixtureSize *
    ''' density, using termCoefficients built for the given temperature.
    ''' </summary>
    Public Function ComputeCompressibilityFactor(ByRef density As Double, ByRef temperature As Double) As Double
        'Calculates P/(R T rho)
        Dim rd, rd2, rd3, rd4, rd5 As Double
        Dim rd6, rd7 As Double
        Dim rd8, rd9 As Double
        Dim exp1, exp2 As Double

        ' The comparison is exact, so any change in temperature rebuilds virialB and
        ' termCoefficients before they are read.
        If temperature <> lastTemperature Then ComputeDerivedCoefficients(temperature)
        lastTemperature = temperature

        rd = mixtureSize * density
        rd2 = rd * rd
        rd3 = rd2 * rd
        rd4 = rd3 * rd
        rd5 = rd4 * rd
        rd6 = rd5 * rd
        rd7 = rd6 * rd
        rd8 = rd7 * rd
        rd9 = rd8 * rd
        ' exp1 to exp4 are exp(-rd^k) for k = 1 to 4; for example rd 0.1 gives exp3 = exp(-0.001),
        ' about 0.999.
        exp1 = Math.Exp(0 - rd)
        exp2 = Math.Exp(0 - rd2)
        Dim exp3 = Math.Exp(0 - rd3)
        Dim exp4 = Math.Exp(0 - rd4)

        ' Terms that share a density function have their coefficients added first; every term
        ' except virialB * density vanishes as density goes to 0, so Z approaches 1 + virialB *
        ' density in the dilute limit.
        ComputeCompressibilityFactor = 1 _
        + virialB * density _
        + termCoefficients(13) * rd * (exp3 - 1 - 3 * rd3 * exp3) _
        + (termCoefficients(14) + termCoefficients(15) + termCoefficients(16)) * rd * (exp2 - 1 - 2 * rd2 * exp2) _
        + (termCoefficients(17) + termCoefficients(18)) * rd * (exp4 - 1 - 4 * rd4 * exp4) _
        + (termCoefficients(19) + termCoefficients(20)) * rd2 * 2 _
        + (termCoefficients(21) + termCoefficients(22) + termCoefficients(23)) * rd2 * (2 - 2 * rd2) * exp2 _
        + (termCoefficients(24) + termCoefficients(25) + termCoefficients(26)) * rd2 * (2 - 4 * rd4) * exp4 _
        + termCoefficients(27) * rd2 * (2 - 4 * rd4) * exp4 _
        + termCoefficients(28) * rd3 * 3 _
        + (termCoefficients(29) + termCoefficients(30)) * rd3 * (3 - rd) * exp1 _
        + (termCoefficients(31) + termCoefficients(32)) * rd3 * (3 - 2 * rd2) * exp2 _
        + (termCoefficients(33) + termCoefficients(34)) * rd3 * (3 - 3 * rd3) * exp3 _
        + (termCoefficients(35) + termCoefficients(36) + termCoefficients(37)) * rd3 * (3 - 4 * rd4) * exp4 _
        + (termCoefficients(38) + termCoefficients(39)) * rd4 * 4 _
        + (termCoefficients(40) + termCoefficients(41) + termCoefficients(42)) * rd4 * (4 - 2 * rd2) * exp2 _
        + (termCoefficients(43) + termCoefficients(44)) * rd4 * (4 - 4 * rd4) * exp4 _
        + termCoefficients(45) * rd5 * 5 _
        + (termCoefficients(46) + termCoefficients(47)) * rd5 * (5 - 2 * rd2) * exp2 _
        + (termCoefficients(48) + termCoefficients(49)) * rd5 * (5 - 4 * rd4) * exp4 _
        + termCoefficients(50) * rd6 * 6 _
        + termCoefficients(51) * rd6 * (6 - 2 * rd2) * exp2 _
        + termCoefficients(52) * rd7 * 7 _
        + termCoefficients(53) * rd7 * (7 - 2 * rd2) * exp2 _
        + termCoefficients(54) * rd8 * (8 - rd) * exp1 _
        + (termCoefficients(55) + termCoefficients(56)) * rd8 * (8 - 2 * rd2) * exp2 _
        + (termCoefficients(57) + termCoefficients(58)) * rd9 * (9 - 2 * rd2) * exp2

    End Function

    ''' <summary>
    ''' Sums virialTerms(n) times a power of temperature, the power for each n matching the
    ''' pair-energy power ComputeMixtureProperties gave that entry, so each contribution depends on
    ''' energy over temperature.
    ''' </summary>
    Private Sub ComputeSecondVirial(ByRef temperature As Double, ByRef secondVirial As Double)
        Dim tRoot, t2, t3, t35, t45 As Double
        Dim t6, t11, t75, t95 As Double
        Dim t12 As Double
        Dim t125 As Double
        Dim total As Double

        ' Powers are built by multiplication: t35 is T^3.5, t45 T^4.5, t75 T^7.5, t95 T^9.5, t11
        ' T^11, t12 T^12 and t125 T^12.5; for example T 4 gives tRoot 2 and t35 128.
        tRoot = Math.Sqrt(temperature)
        t2 = temperature * temperature
        t3 = temperature * t2
        t35 = t3 * tRoot
        t45 = temperature * t35
        t6 = t3 * t3
        t11 = t45 * t45 * t2
        t75 = t6 * temperature * tRoot
        t95 = t75 * t2
        t12 = t95 * tRoot * t2
        t125 = t12 * tRoot
        ' Most entries are divided by a temperature power; entries 5 and 13 are multiplied,
        ' matching their division by pair energy in ComputeMixtureProperties.
        total = virialTerms(1) + virialTerms(2) / tRoot + virialTerms(3) / temperature + virialTerms(4) / t35 + virialTerms(5) * tRoot + virialTerms(6) / t45
        total = total + virialTerms(7) / tRoot + virialTerms(8) / t75 + virialTerms(9) / t95 + virialTerms(10) / t6 + virialTerms(11) / t12
        total = total + virialTerms(12) / t125 + virialTerms(13) * t6 + virialTerms(14) / t2 + virialTerms(15) / t3 + virialTerms(16) / t2
        secondVirial = total + virialTerms(17) / t2 + virialTerms(18) / t11

    End Sub

    ''' <summary>
    ''' Steps density upward from an ideal-gas guess until computed pressure exceeds the target;
    ''' status ends as 0 or 2 with a bracket, 1 when pressure stops rising, or 3 after 200 steps.
    ''' </summary>
    Private Sub FindDensityBracket(ByRef status As Integer, ByRef temperature As Double, ByRef pressure As Double, ByRef densityEstimate As Double, ByRef lowDensity As Double, ByRef highDensity As Double, ByRef lowPressure As Double, ByRef highPressure As Double, Optional ByRef failureMode As Integer = 0)
        ' Find density intervals that bound solutions
        ' Source:  AGA Report 8 2nd Ed Nov 8, 2003
        Dim resultsDialog As New NORLETEC_Message_Box.NORLETECMsgBox
        ' The message box is placed one sixteenth of the main form's width and one seventh of its
        ' height from the form's top-left corner, so the main form must already exist.
        dialogOffsetX = My.Forms.MainForm.Width / 16
        dialogOffsetY = My.Forms.MainForm.Height / 7
        formLeft = My.Forms.MainForm.Location.X
        formTop = My.Forms.MainForm.Location.Y

        resultsDialog.Location = New Point(formLeft + dialogOffsetX, formTop + dialogOffsetY)

        status = 0
        Dim maxIterations As Integer = 200
        Dim lastDensity As Double = 0#
        Dim lastPressure As Double = 0#

        ' Density ceiling for the growing-step phase, raised twentyfold at temperatures above the
        ' given multiple of mixtureEnergy.
        Dim densityLimit = 1 / mixtureSize

        If temperature > 1.2593 * mixtureEnergy Then
            densityLimit = 20 * densityLimit
        End If

        'first guess for density at ideal gas conditions
        Dim idealVolume = gasConstant * temperature / pressure
        Dim trialDensity As Double

        ' When virialB is small next to the ideal volume the guess uses a virial-corrected volume;
        ' for example volume 24 and B -0.1 give 0.95/23.9, about 0.0398.
        If Math.Abs(virialB) < (0.167 * idealVolume) Then
            trialDensity = 0.95 / (idealVolume + virialB)
        Else
            trialDensity = 1.15 / idealVolume
        End If

        ' The step starts at a twentieth of the guess and doubles after each rise in status 0, so
        ' trial densities go g, 1.1g, 1.3g, 1.7g and so on.
        Dim increment As Double = trialDensity / 20

        Dim iterationCount As Double = 0
        Dim trialPressure As Double
        While 1 = 1
            iterationCount = iterationCount + 1

            ' Status 3 returns the current trial density, whose pressure has not been checked
            ' against the target.
            If iterationCount > maxIterations Then
                status = 3
                densityEstimate = trialDensity
                Exit Sub
            End If

            ' Runs only once: the first time the ceiling is passed, the search returns to the last
            ' good density and continues with a fixed small step.
            If (status <> 2) And (trialDensity > densityLimit) Then

                status = 2
                ' The new step is 1% of the gap left to the ceiling plus a twentieth of the
                ' ideal-gas density P/(RT).
                increment = 0.01 * (densityLimit - lastDensity) + pressure / (gasConstant * temperature * 20)
                trialDensity = lastDensity + increment

            Else
                trialPressure = PressureAtDensity(trialDensity, temperature)

                ' lastDensity and lastPressure start at 0, so if the first trial already passes
                ' the target the bracket's low end is density 0 with pressure 0.
                If trialPressure > pressure Then 'Solution found
                    lowDensity = lastDensity
                    lowPressure = lastPressure
                    highDensity = trialDensity
                    highPressure = trialPressure
                    failureMode = 0
                    Exit Sub
                ElseIf ((trialPressure > lastPressure) And (status = 2)) Then
                    lastDensity = trialDensity
                    lastPressure = trialPressure
                    trialDensity = lastDensity + increment
                ElseIf ((trialPressure > lastPressure) And (status = 0)) Then
                    increment = 2 * increment
                    lastDensity = trialDensity
                    lastPressure = trialPressure
                    trialDensity = lastDensity + increment
                Else
                    Exit While
                End If
            End If
        End While

        ' Status 1 returns the last density at which pressure still rose, which is not a root.
        ' With failureMode 0 the bad-Z label is shown on the main form; any other value becomes -1
        ' for the caller to test.
        status = 1
        densityEstimate = lastDensity

        If failureMode = 0 Then
            ' The label on the main form is the only signal of failure in this mode; the returned
            ' density is still used by the caller.
            My.Forms.MainForm.lblBadZs.Visible = True
        Else
            failureMode = -1
        End If
    End Sub

    ''' <summary>
    ''' Sets up the whole mixture state and then solves for density and Z at fixed base conditions;
    ''' LoadComponentData must run first to fill the component arrays and gasConstant.
    ''' </summary>
    Public Sub ComputeMixtureProperties(ByRef componentCount As Long, ByRef fractions() As Double, ByRef compressibility As Double, ByRef density As Double)
        'AGA8 Detailed Method for density of a gas composition
        ' reset so the temperature dependent terms are calculated the first time through
        lastTemperature = 0
        Dim i, j As Long
        Dim total As Double = 0
        Dim sizeInteraction, sizeSum, energyInteraction, energySum, quadrupoleSum, pairFraction As Double
        Dim pairEnergyValue, pairOrientationValue, energyRoot, energy2, energy3, energy35, energy45, energy6, energy75, energy95, energy12, energy125, energy11, pairProduct As Double
        Dim baseTemperature, basePressure As Double

        ' Fractions are scaled in place to sum to 1, so the caller's array changes; for example
        ' 0.9 and 0.2 become about 0.818 and 0.182.
        For j = 1 To componentCount
            total = total + fractions(j)
        Next

        For j = 1 To componentCount
            fractions(j) = fractions(j) / total
        Next

        ' The sums below accumulate into virialTerms, so stale values from a previous mixture must
        ' be cleared first.
        For j = 1 To 18
            virialTerms(j) = 0#
        Next

        sizeInteraction = 0#
        sizeSum = 0#
        energyInteraction = 0#
        energySum = 0#
        mixtureOrientation = 0#
        quadrupoleSum = 0#
        highTempFactor = 0#
        mixtureMolarMass = 0#

        For j = 1 To componentCount
            mixtureMolarMass = mixtureMolarMass _
                                  + fractions(j) _
                                  * compMolarMass(j)
        Next

        ' sizeSum and energySum are fraction-weighted sums of the 2.5 powers of component size and
        ' energy, squared later to form the mixture parameters.
        For i = 1 To componentCount
            sizeSum = sizeSum _
                    + fractions(i) _
                    * Math.Pow(compSize(i), 2.5)
            energySum = energySum _
                     + fractions(i) _
                     * Math.Pow(compEnergy(i), 2.5)
            mixtureOrientation = mixtureOrientation _
                               + fractions(i) _
                               * compOrientation(i)
            quadrupoleSum = quadrupoleSum _
                      + fractions(i) _
                      * compQuadrupole(i)
            ' compHighTemperature is nonzero only for table component 8. So highTempFactor is x8^2 times
            ' that factor, and it is zero when component 8 is absent.
            highTempFactor = highTempFactor _
                           + fractions(i) _
                           * fractions(i) _
                           * compHighTemperature(i)

            ' Only the upper triangle is visited, and off-diagonal pairs are counted twice to
            ' stand for both orders; for fractions 0.8 and 0.2 the weights are 0.64, 0.32 and
            ' 0.04, which sum to 1.
            For j = i To componentCount
                pairFraction = fractions(i) * fractions(j)
                If Not i = j Then
                    pairFraction = pairFraction + pairFraction
                End If

                ' With a factor of exactly 1 the term (1^5 - 1) is zero, so skipping it leaves the
                ' sum unchanged.
                If Not pairSize(i, j) = 1 Then
                    sizeInteraction = sizeInteraction + pairFraction _
                        * (Math.Pow(pairSize(i, j), 5.0) - 1) _
                        * Math.Pow(compSize(i), 2.5) _
                        * Math.Pow(compSize(j), 2.5)
                End If

                If Not pairConformalEnergy(i, j) = 1 Then
                    energyInteraction = energyInteraction _
                        + pairFraction _
                        * (Math.Pow(pairConformalEnergy(i, j), 5.0) - 1.0) _
                        * Math.Pow(compEnergy(i), 2.5) _
                        * Math.Pow(compEnergy(j), 2.5)
                End If

                If Not pairOrientation(i, j) = 1 Then
                    mixtureOrientation = mixtureOrientation _
                        + pairFraction _
                        * (pairOrientation(i, j) - 1) _
                        * (compOrientation(i) + compOrientation(j)) / 2
                End If

                ' Pair energy is the interaction factor times the geometric mean of the two
                ' component energies.
                pairEnergyValue = pairEnergy(i, j) _
                  * Math.Sqrt(compEnergy(i) _
                  * compEnergy(j))

                pairOrientationValue = _
                    pairOrientation(i, j) _
                  * (compOrientation(i) _
                  + compOrientation(j)) / 2

                ' Half-integer powers come from the square root: energy35 is E^3.5, energy45
                ' E^4.5, energy75 E^7.5, energy95 E^9.5, energy11 E^11, energy12 E^12 and
                ' energy125 E^12.5; for example E 4 gives root 2 and energy35 128.
                energyRoot = Math.Sqrt(pairEnergyValue)
                energy2 = pairEnergyValue * pairEnergyValue
                energy3 = pairEnergyValue * energy2
                energy35 = energy3 * energyRoot
                energy45 = pairEnergyValue * energy35
                energy6 = energy3 * energy3
                energy11 = energy45 _
                             * energy45 * energy2
                energy75 = energy45 * pairEnergyValue * energy2
                energy95 = energy75 * energy2
                energy12 = energy11 * pairEnergyValue
                energy125 = energy12 * energyRoot
                ' Pair weight times the 1.5 powers of both component sizes; it scales every virial
                ' entry for this pair.
                pairProduct = pairFraction * Math.Pow(compSize(i), 1.5) _
                             * Math.Pow(compSize(j), 1.5)

                ' Each entry adds this pair's weight times the pair-energy power that
                ' ComputeSecondVirial later divides by as a temperature power, with dipole,
                ' quadrupole, association or high-temperature factors where an entry needs them.
                virialTerms(1) = virialTerms(1) _
                    + pairProduct
                virialTerms(2) = virialTerms(2) _
                    + pairProduct * energyRoot
                virialTerms(3) = virialTerms(3) _
                    + pairProduct * pairEnergyValue
                virialTerms(4) = virialTerms(4) _
                    + pairProduct * energy35
                virialTerms(5) = virialTerms(5) _
                    + pairProduct * pairOrientationValue / energyRoot
                virialTerms(6) = virialTerms(6) _
                    + pairProduct * pairOrientationValue * energy45
                virialTerms(7) = virialTerms(7) _
                    + pairProduct * compQuadrupole(i) _
                      * compQuadrupole(j) _
                      * energyRoot
                virialTerms(8) = virialTerms(8) _
                    + pairProduct * compDipole(i) _
                      * compDipole(j) _
                      * energy75
                virialTerms(9) = virialTerms(9) _
                    + pairProduct * compDipole(i) _
                      * compDipole(j) _
                      * energy95
                virialTerms(10) = virialTerms(10) _
                    + pairProduct * compAssociation(i) _
                      * compAssociation(j) _
                      * energy6
                virialTerms(11) = virialTerms(11) _
                    + pairProduct * compAssociation(i) _
                      * compAssociation(j) _
                      * energy12
                virialTerms(12) = virialTerms(12) _
                    + pairProduct * compAssociation(i) _
                      * compAssociation(j) _
                      * energy125
                virialTerms(13) = virialTerms(13) _
                    + pairProduct * compHighTemperature(i) _
                      * compHighTemperature(j) / energy6
                virialTerms(14) = virialTerms(14) _
                    + pairProduct * energy2
                virialTerms(15) = virialTerms(15) _
                    + pairProduct * energy3
                virialTerms(16) = virialTerms(16) _
                    + pairProduct * compQuadrupole(i) _
                      * compQuadrupole(j) _
                      * energy2
                virialTerms(17) = virialTerms(17) _
                    + pairProduct * energy2
                virialTerms(18) = virialTerms(18) _
                    + pairProduct * energy11
            Next
        Next

        ' Table coefficients 1..18 are applied once here, so ComputeSecondVirial only supplies the
        ' temperature dependence.
        For i = 1 To 18
            virialTerms(i) = _
                  virialTerms(i) _
                * Tables.CoefficientValues(i)
        Next

        ' For a single component whose self pair factors are 1, the interaction sums are 0. Then
        ' mixtureSize = ((K^2.5)^2)^0.6 = K^3, and mixtureEnergy equals its compEnergy. Both must
        ' be set before SolveByBrent, because every pressure evaluation reads them.
        mixtureSize = Math.Pow(sizeInteraction + sizeSum * sizeSum, 0.6)
        mixtureEnergy = Math.Pow(energyInteraction + energySum * energySum, 0.2)
        quadrupoleSquared = quadrupoleSum * quadrupoleSum
        ' Density and Z are always solved at these fixed base conditions, not at any
        ' caller-supplied temperature or pressure.
        baseTemperature = 288.70555555555563
        basePressure = 0.10155977061
        density = SolveByBrent(basePressure, baseTemperature)
        ' The temperature matches the cached one from the solve, so Z is evaluated at the
        ' converged density without rebuilding coefficients.
        compressibility = ComputeCompressibilityFactor(density, baseTemperature)

    End Sub

    ''' <summary>
    ''' Resizes the per-component and pair arrays to componentCount and copies each component's
    ''' table parameters into them by its table id; componentIds holds ids at positions
    ''' 1..componentCount.
    ''' </summary>
    Public Sub LoadComponentData(ByRef componentCount As Integer, ByRef componentIds() As Integer)
        ' Indicies in arrays begin at 1 to coincide better with the page numbers in the Reference MAnual and thus make it easier to check errors
        ReDim compMolarMass(componentCount)
        ReDim compSize(componentCount)
        ReDim compEnergy(componentCount)
        ReDim compOrientation(componentCount)
        ReDim compQuadrupole(componentCount)
        ReDim compHighTemperature(componentCount)
        ReDim compDipole(componentCount)
        ReDim compAssociation(componentCount)
        ReDim pairEnergy(componentCount, componentCount)
        ReDim pairSize(componentCount, componentCount)
        ReDim pairConformalEnergy(componentCount, componentCount)
        ReDim pairOrientation(componentCount, componentCount)
        ' These constants and the cache reset are set here, so this sub must run before
        ' ComputeMixtureProperties.
        lastTemperature = 0.0#
        gasConstant = 0.00831451
        densityLow = 0.0#
        densityHigh = 10000.0#
        convergenceTolerance = 0.0000000005
        temperatureLimit = 275.0#
        iterationLimit = 12.0#

        mixtureMolarMass = 0.0#

        Dim i, componentId, otherId, j As Long

        ' Each id must lie within 0..21, the bounds the tables were given in LoadCoefficientFile.
        For i = 1 To componentCount
            componentId = componentIds(i)
            compMolarMass(i) = Tables.MolarMasses(componentId)
            compSize(i) = Tables.SizeParameters(componentId)
            compEnergy(i) = Tables.EnergyParameters(componentId)
            compOrientation(i) = Tables.OrientationParameters(componentId)
            compQuadrupole(i) = Tables.QuadrupoleParameters(componentId)

            ' compHighTemperature is kept only for table component 8 and always comes from table slot 8.
            If componentId = 8 Then
                compHighTemperature(i) = Tables.HighTemperatureParameters(8)
            Else
                compHighTemperature(i) = 0.0#
            End If

            compDipole(i) = Tables.DipoleParameters(componentId)
            compAssociation(i) = Tables.AssociationParameters(componentId)
        Next

        ' Only pairs with j >= i are filled; RunMixtureCalculation lists ids in ascending order,
        ' so componentId is never greater than otherId here.
        For i = 1 To componentCount
            componentId = componentIds(i)
            For j = i To componentCount
                otherId = componentIds(j)
                pairEnergy(i, j) = Tables.InteractionEnergies(componentId, otherId)
                pairSize(i, j) = Tables.InteractionSizes(componentId, otherId)
                pairOrientation(i, j) = Tables.InteractionOrientations(componentId, otherId)
                pairConformalEnergy(i, j) = Tables.InteractionConformalEnergies(componentId, otherId)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds virialB and termCoefficients 13..58 for a temperature, each coefficient being a
    ''' table value times a composition factor times a power of reduced temperature; mixtureEnergy
    ''' and the composition factors must already be set.
    ''' </summary>
    Public Sub ComputeDerivedCoefficients(ByRef temperature As Double)
        ' Call this sub whenever the temperature changes
        ' Calculates the terms which are a function of temperature only
        ' Index numbers coincide with those in AGA8 Publication
        Dim term As Double
        ComputeSecondVirial(temperature, virialB)
        Dim trRoot As Double
        Dim tr15 As Double
        Dim tr2 As Double
        Dim tr3 As Double
        Dim tr4 As Double
        Dim tr5 As Double
        Dim tr6 As Double
        Dim tr7 As Double
        Dim tr8 As Double
        Dim tr9 As Double
        Dim tr11 As Double
        Dim tr13 As Double
        Dim tr21 As Double
        Dim tr22 As Double
        Dim tr23 As Double
        Dim index As Long

        ' Reduced temperature and its powers; tr15 is tr^1.5, while tr11, tr13 and tr21 to tr23
        ' are integer powers, so tr 2 gives trRoot about 1.414, tr15 about 2.828 and tr21 2097152.
        Dim tr As Double = temperature / mixtureEnergy
        trRoot = Math.Sqrt(tr)
        tr15 = tr * trRoot
        tr2 = tr * tr
        tr3 = tr * tr2
        tr4 = tr * tr3
        tr5 = tr * tr4
        tr6 = tr * tr5
        tr7 = tr * tr6
        tr8 = tr * tr7
        tr9 = tr * tr8
        tr11 = tr6 * tr5
        tr13 = tr6 * tr7
        tr21 = tr9 * tr9 * tr3
        tr22 = tr * tr21
        tr23 = tr * tr22

        ' Each index selects its own term; indexes with no composition factor use a plain power of
        ' tr, or 1 for 21 and 39.
        For index = 13 To 58
            Select Case index
                Case 13 : term = highTempFactor * tr6
                Case 14 : term = 1 / tr2
                Case 15 : term = 1 / tr3
                Case 16 : term = quadrupoleSquared / tr2
                Case 17 : term = 1 / tr2
                Case 18 : term = 1 / tr11
                Case 19 : term = trRoot
                Case 20 : term = 1 / trRoot
                Case 21 : term = 1
                Case 22 : term = 1 / tr4
                Case 23 : term = 1 / tr6
                Case 24 : term = 1 / tr21
                Case 25 : term = mixtureOrientation / tr23
                Case 26 : term = quadrupoleSquared / tr22
                Case 27 : term = highTempFactor * tr
                Case 28 : term = quadrupoleSquared * trRoot
                Case 29 : term = mixtureOrientation / tr7
                Case 30 : term = highTempFactor * tr
                Case 31 : term = 1 / tr6
                Case 32 : term = mixtureOrientation / tr4
                Case 33 : term = mixtureOrientation / tr
                Case 34 : term = mixtureOrientation / tr9
                Case 35 : term = highTempFactor * tr13
                Case 36 : term = 1 / tr21
                Case 37 : term = quadrupoleSquared / tr8
                Case 38 : term = trRoot
                Case 39 : term = 1
                Case 40 : term = 1 / tr2
                Case 41 : term = 1 / tr7
                Case 42 : term = quadrupoleSquared / tr9
                Case 43 : term = 1 / tr22
                Case 44 : term = 1 / tr23
                Case 45 : term = 1 / tr
                Case 46 : term = 1 / tr9
                Case 47 : term = quadrupoleSquared / tr3
                Case 48 : term = 1 / tr8
                Case 49 : term = quadrupoleSquared / tr23
                Case 50 : term = 1 / tr15
                Case 51 : term = mixtureOrientation / tr5
                Case 52 : term = quadrupoleSquared * trRoot
                Case 53 : term = 1 / tr4
                Case 54 : term = mixtureOrientation / tr7
                Case 55 : term = 1 / tr3
                Case 56 : term = mixtureOrientation
                Case 57 : term = 1 / tr
                Case 58 : term = quadrupoleSquared
            End Select
            termCoefficients(index) = Tables.CoefficientValues(index) * term
        Next
    End Sub

    Public Sub LoadCoefficientFile()
        ' Static keeps the flag across calls for the life of the process.
        Static loaded As Boolean
        ' The tables are read once per process, and later calls reuse them. A read that fails
        ' leaves the flag down, so the next call reads the file again.
        If loaded = False Then
            ReDim Tables.CoefficientValues(58)
            ReDim Tables.InteractionEnergies(21, 21)
            ReDim Tables.InteractionSizes(21, 21)
            ReDim Tables.InteractionConformalEnergies(21, 21)
            ReDim Tables.InteractionOrientations(21, 21)
            ReDim Tables.MolarMasses(21)
            ReDim Tables.AssociationParameters(21)
            ReDim Tables.EnergyParameters(21)
            ReDim Tables.HighTemperatureParameters(21)
            ReDim Tables.DipoleParameters(21)
            ReDim Tables.QuadrupoleParameters(21)
            ReDim Tables.SizeParameters(21)
            ReDim Tables.AssociationParameters(21)
            ReDim Tables.OrientationParameters(21)
            ' The path is formed by plain concatenation, so AppFolder must already end with a
            ' directory separator.
            Dim fileName As String = ExportUtils.AppFolder & "AGAConstantsX.DAT"
            ' Opening fails with an exception if the file is missing, which leaves the loaded flag
            ' down.
            Dim dataStream As New System.IO.FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read)
            ' The reads must follow the file layout exactly. First come 59 coefficients, then
            ' eight 22-value vectors (association, quadrupole, high-temperature, size, energy,
            ' orientation, molar mass, dipole), then four 22x22 binary interaction matrices
            ' (conformal energies, sizes, energies, orientations). That is 59 + 176 + 1936
            ' = 2171 doubles, or 17368 bytes. A shorter file ends in an EndOfStreamException.
            Using reader As New System.IO.BinaryReader(dataStream)

                For valueIndex = 0 To 58
                    Tables.CoefficientValues(valueIndex) = reader.ReadDouble
                Next

                For associationIndex = 0 To 21
                    Tables.AssociationParameters(associationIndex) = reader.ReadDouble
                Next

                For quadrupoleIndex = 0 To 21
                    Tables.QuadrupoleParameters(quadrupoleIndex) = reader.ReadDouble
                Next

                For highTemperatureIndex = 0 To 21
                    Tables.HighTemperatureParameters(highTemperatureIndex) = reader.ReadDouble
                Next

                For sizeIndex = 0 To 21
                    Tables.SizeParameters(sizeIndex) = reader.ReadDouble
                Next

                For energyIndex = 0 To 21
                    Tables.EnergyParameters(energyIndex) = reader.ReadDouble
                Next

                For orientationIndex = 0 To 21
                    Tables.OrientationParameters(orientationIndex) = reader.ReadDouble
                Next

                For molarMassIndex = 0 To 21
                    Tables.MolarMasses(molarMassIndex) = reader.ReadDouble
                Next

                For dipoleIndex = 0 To 21
                    Tables.DipoleParameters(dipoleIndex) = reader.ReadDouble
                Next

                Dim conformalEnergyRow As Integer
                ' Matrices are read column by column, so consecutive values in the file run down
                ' the rows of one column.
                For conformalEnergyColumn = 0 To 21
                    For conformalEnergyRow = 0 To 21
                        Tables.InteractionConformalEnergies(conformalEnergyRow, conformalEnergyColumn) = reader.ReadDouble
                    Next
                Next
                For sizeColumn = 0 To 21
                    For sizeRow = 0 To 21
                        Tables.InteractionSizes(sizeRow, sizeColumn) = reader.ReadDouble
                    Next
                Next
                For energyColumn = 0 To 21
                    For energyRow = 0 To 21
                        Tables.InteractionEnergies(energyRow, energyColumn) = reader.ReadDouble
                    Next
                Next
                For orientationColumn = 0 To 21
                    For orientationRow = 0 To 21
                        Tables.InteractionOrientations(orientationRow, orientationColumn) = reader.ReadDouble
                    Next
                Next
            End Using
            dataStream.Close()
            ' Set only after every read has succeeded.
            loaded = True
        End If
    End Sub

    ''' <summary>
    ''' Collects the nonzero mole fractions for table ids 1..21 into compact 1-based arrays and, if
    ''' any exist, runs the full calculation, storing the results in calculatedZ and
    ''' calculatedDensity.
    ''' </summary>
    Public Sub RunMixtureCalculation()
        Dim componentCount As Integer
        Dim componentIndex As Integer
        Dim fraction As Double
        Dim fractions(21) As Double
        Dim componentIds(21) As Integer
        LoadCoefficientFile()
        componentCount = 0
        For componentIndex = 1 To 21
            fraction = ExportUtils.MoleFractions(componentIndex)
            ' Any nonzero fraction is kept; for example nonzero fractions at ids 1, 2 and 5 give
            ' componentIds 1, 2, 5 at positions 1 to 3.
            If fraction <> 0 Then
                componentCount = componentCount + 1
                componentIds(componentCount) = componentIndex
                fractions(componentCount) = fraction
            End If
        Next componentIndex
        ' With no nonzero fraction nothing is computed, and the previous results stay in place.
        If componentCount > 0 Then
            LoadComponentData(componentCount, componentIds)
            ComputeMixtureProperties(componentCount, fractions, calculatedZ, calculatedDensity)
        End If
    End Sub

    ''' <summary>
    ''' Raw parameter tables read from the data file; vectors and matrices span table ids 0..21 and
    ''' CoefficientValues spans 0..58.
    ''' </summary>
    Private Structure CoefficientTables
        Public CoefficientValues() As Double
        Public AssociationParameters() As Double
        Public QuadrupoleParameters() As Double
        Public HighTemperatureParameters() As Double
        Public SizeParameters() As Double
        Public EnergyParameters() As Double
        Public OrientationParameters() As Double
        Public MolarMasses() As Double
        Public DipoleParameters() As Double
        Public InteractionConformalEnergies(,) As Double
        Public InteractionSizes(,) As Double
        Public InteractionEnergies(,) As Double
        Public InteractionOrientations(,) As Double
    End Structure

End Module

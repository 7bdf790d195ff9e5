' Converts a single measurement between imperial and metric units in one function, with the source
' unit name choosing the formula. The target unit name is used in only two ways: to return the
' value unchanged when it equals the source name, and to choose between kPa and bar, scmd-based
' flow variants, and psia or psig. The function keeps no state between calls, so calls can be made
' in any order.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Function ConvertUnit(ByVal value As Single, ByVal UnitSys As String, ByVal unitOne As String) As Single
        ' UCase makes the match case-insensitive, so "psig" and "PSIG" return the value untouched.
        ' Different spellings of one unit, such as "PSI" and "PSIG", do not count as equal and go
        ' on to conversion.
        If Not UCase(UnitSys) = UCase(unitOne) Then
            Dim d As Single
            ' Each Case lists the spellings it accepts, including trailing periods and degree
            ' signs. Most cases map imperial to metric, and the later ones map metric back to
            ' imperial.
            Select Case UCase(UnitSys)

                Case "IN", "IN."
                    'given in
                    d = 25.4 * value
                    unitOne = "mm"

                Case "FT", "FT."
                    'given ft
                    d = 0.3048 * value
                    unitOne = "m"

                Case "LBS", "LBS."
                    'given lbs
                    d = 0.453592497 * value
                    unitOne = "Kg"

                Case "PSI", "PSIG"
                    'given psig
                    Dim w As Single
                    w = 6.894757 * value
                    ' Any target other than kPa or kPaG takes the Else branch and gets bar,
                    ' because 1 bar is 100 kPa. For example, 100 psig gives 689.4757 kPa, which
                    ' becomes 6.894757 barg.
                    If UCase(unitOne) = "KPA" Or UCase(unitOne) = "KPAG" Then
                        unitOne = "kPaG"
                    Else
                        w = w / 100
                        unitOne = "barg"
                    End If
                    d = w

                Case "PSIA"
                    'given psia
                    Dim w As Single
                    w = 6.894757 * value
                    If UCase(unitOne) = "KPA" Or UCase(unitOne) = "KPAA" Then
                        unitOne = "kPaA"
                    Else
                        w = w / 100
                        unitOne = "bar"
                    End If
                    d = w

                Case "F", "°F", "° F"
                    'given F
                    d = 5 / 9 * (value - 32)
                    unitOne = "°C"

                Case "R", "°R"
                    'given R
                    d = 5 / 9 * value
                    unitOne = "K"

                Case "HP", "BHP"
                    'given hp
                    d = 0.7456999 * value
                    unitOne = "KW"

                Case "FT/MIN"
                    'given ft/min
                    d = 0.3048 * value
                    unitOne = "m/min"

                Case "HP/MMSCFD", "BHP/MMSCFD"
                    ' Only the last six characters of the target are checked, so "KW/MMSCMD"
                    ' selects this branch. Every other target gets the per-28.31685 factor.
                    If Strings.Right(UCase(unitOne), 6) = "MMSCMD" Then
                        'given hp/mmscmd
                        d = 0.7456999 * value / 0.02831685
                        unitOne = "KW/MMscmd"
                    Else
                        'given hp/decs
                        d = 0.7456999 * value / 28.31685
                        unitOne = "KW/decs"
                    End If

                Case "MMSCFD"
                    'given mmscmd
                    If UCase(unitOne) = "MMSCMD" Then
                        d = 0.02831685 * value
                        unitOne = "MMscmd"
                    Else
                        'given mscfd
                        d = 28.31685 * value
                        unitOne = "decs"

                    End If

                Case "LB-F", "LBF", "LBSF", "LBS-F"
                    d = 0.4535924 * value
                    unitOne = "Kg-f"

                Case "MM"
                    d = value / 25.4
                    unitOne = "in."

                Case "M"
                    d = value / 0.3048
                    unitOne = "ft."

                Case "KG"
                    d = value / 0.453592497
                    unitOne = "lbs"

                Case "KPA", "KPAA", "KPAG"
                    'given kPag
                    Dim w As Single
                    ' The value is divided by the same factor whether it is gauge or absolute. The
                    ' target name only decides which of the two branches is taken.
                    w = value / 6.894757
                    If UCase(unitOne) = "PSIA" Then
                        unitOne = "psia"
                    Else
                        unitOne = "psig"
                    End If
                    d = w

                Case "BAR", "BARG"
                    'given barg
                    Dim w As Single
                    ' 1 bar gives 14.50377 psi. A target of kPa is not checked here, so the result
                    ' is always in psi.
                    w = value * 14.50377
                    If UCase(unitOne) = "PSIA" Then
                        unitOne = "psia"
                    Else
                        unitOne = "psig"
                    End If
                    d = w

                Case "C", "°C", "° C"
                    'given C
                    d = 9 / 5 * value + 32
                    unitOne = "°F"

                Case "K"
                    'given K
                    d = 1.8 * value
                    unitOne = "K"

                Case "KW"
                    'given kW
                    d = value / 0.7456999
                    unitOne = "BHP"

                Case "M/MIN"
                    'given m/min
                    d = value / 0.3048
                    unitOne = "ft/min"

                Case "KW/MMSCMD"
                    'given kw/mmscmd
                    d = value * 0.02831685 / 0.7456999
                    unitOne = "BHP/MMSCFD"

                Case "KW/DECS"
                    'given kw/decs
                    d = value * 28.31685 / 0.7456999
                    unitOne = "BHP/MMSCFD"

                Case "DECS"
                    'given decs
                    d = value / 28.31685
                    unitOne = "MMSCFD"

                Case "MMSCMD"
                    'given mmscmd
                    d = value / 0.02831685
                    unitOne = "MMscfd"

                Case "KGF", "KG-F"
                    'given kgf
                    d = value / 0.4535924
                    unitOne = "lbs-f"

            End Select

            ' d starts at 0, so a source unit that matches no Case, and differs from the target,
            ' returns 0.
            Return d
        Else
            Return value
        End If
    End Function

End Class

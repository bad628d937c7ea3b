''' <summary>
''' Converts a single measurement from the unit it is stored in to a display unit chosen by the
''' caller, then rounds the result to three decimal places. The single method compares the parameter
''' name, without regard to case, against a fixed list of names. Each matched name picks one table
''' of multipliers, or a formula, keyed by the target unit string. Names or units that are not
''' listed return the incoming value, rounded but not scaled. The class holds no state, so calls are
''' independent and may come in any order.
''' </summary>
Public Class UnitConverter
    ''' <summary>
    ''' Returns the value in the unit named by sUnitId, assuming the input is in the base unit that
    ''' the matched branch compares against (LPM, ml, cmH2O, PSI, mmHg or °C). Most comparisons
    ''' upper-case both sides, so "lpm", "LPM" and "Lpm" all match. A null sParameterName throws
    ''' NullReferenceException at the first ToUpper. A null sUnitId throws only once a branch calls
    ''' ToUpper on it. Every path, including names that match no branch, ends with the three-decimal
    ''' rounding just before Return.
    ''' </summary>
    Public Function ValueOfTheParameterConversion(ByVal sParameterName As String, ByVal dParameterValue As Double, ByVal sUnitId As String) As Double
        'Parameter name and unit judge
        If String.Equals(sParameterName.ToUpper, "BR".ToUpper) Then
            ' Both arms assign the value to itself, so for this name every unit string gives back
            ' the input, changed only by the final rounding.
            If sUnitId.ToUpper() <> "BPM".ToUpper() Then
                dParameterValue = dParameterValue
            Else
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "MV".ToUpper) Then
            ' The base unit is LPM. If the unit already equals LPM, the else arm leaves the value
            ' as it is. Any other unit is looked up in the chain below, and a unit that is not
            ' listed there is left unscaled.
            If sUnitId.ToUpper() <> "LPM".ToUpper() Then
                ' Example: 100 LPM to CFM gives 100 × 0.03531466621 = 3.531466621, which the final
                ' rounding turns into 3.531.
                If sUnitId.ToUpper = "CFM".ToUpper Then
                    'LPM->CFM
                    dParameterValue = dParameterValue * 0.03531466621 'LPM->CFM
                ElseIf sUnitId.ToUpper = "l/Sec".ToUpper Then
                    ' "l/Sec" and "LPS" both divide by 60, so either spelling gives the same
                    ' result. For example, 30 LPM becomes 0.5.
                    dParameterValue = dParameterValue * (1 / 60)   'LPM->LPS
                ElseIf sUnitId.ToUpper = "LPS".ToUpper Then
                    dParameterValue = dParameterValue * (1 / 60)   'LPM->LPS
                ElseIf sUnitId.ToUpper = "ml/min".ToUpper Then
                    ' One litre is 1000 ml, so 2.5 LPM becomes 2500 ml/min.
                    dParameterValue = dParameterValue * (1000) 'LPM->ml/min
                ElseIf sUnitId.ToUpper = "ml/Sec".ToUpper Then
                    ' This combines ×1000 (litres to millilitres) with ÷60 (minutes to seconds).
                    ' For example, 6 LPM becomes 6 × 1000 / 60 = 100 ml/Sec.
                    dParameterValue = dParameterValue * ((1000) / 60)  'LPM->ml/Sec
                Else
                    'Parameter unit cannot match. Write the original data to the dataset.
                End If
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "PIF".ToUpper) Then
            ' This branch uses the same flow multipliers as the MV branch, but it is a separate
            ' copy. Editing a factor in one branch does not change the others.
            If sUnitId.ToUpper() <> "LPM".ToUpper() Then
                If sUnitId.ToUpper = "CFM".ToUpper Then
                    'LPM->CFM
                    dParameterValue = dParameterValue * 0.03531466621 'LPM->CFM
                ElseIf sUnitId.ToUpper = "l/Sec".ToUpper Then
                    dParameterValue = dParameterValue * (1 / 60)   'LPM->LPS
                ElseIf sUnitId.ToUpper = "LPS".ToUpper Then
                    dParameterValue = dParameterValue * (1 / 60)   'LPM->LPS
                ElseIf sUnitId.ToUpper = "ml/min".ToUpper Then
                    dParameterValue = dParameterValue * (1000) 'LPM->ml/min
                ElseIf sUnitId.ToUpper = "ml/Sec".ToUpper Then
                    dParameterValue = dParameterValue * ((1000) / 60)  'LPM->ml/Sec
                Else
                    'Parameter unit cannot match. Write the original data to the dataset.
                End If
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "PEF".ToUpper) Then
            ' This is another independent copy of the LPM flow table. Keep it in step with the MV,
            ' PIF, BF and FLOW branches if a factor changes.
            If sUnitId.ToUpper() <> "LPM".ToUpper() Then
                If sUnitId.ToUpper = "CFM".ToUpper Then
                    'LPM->CFM
                    dParameterValue = dParameterValue * 0.03531466621 'LPM->CFM
                ElseIf sUnitId.ToUpper = "l/Sec".ToUpper Then
                    dParameterValue = dParameterValue * (1 / 60)   'LPM->LPS
                ElseIf sUnitId.ToUpper = "LPS".ToUpper Then
                    dParameterValue = dParameterValue * (1 / 60)   'LPM->LPS
                ElseIf sUnitId.ToUpper = "ml/min".ToUpper Then
                    dParameterValue = dParameterValue * (1000) 'LPM->ml/min
                ElseIf sUnitId.ToUpper = "ml/Sec".ToUpper Then
                    dParameterValue = dParameterValue * ((1000) / 60)  'LPM->ml/Sec
                Else
                    'Parameter unit cannot match. Write the original data to the dataset.
                End If
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "BF".ToUpper) Then
            ' This table accepts four target units: CFM, l/Sec, ml/min and ml/Sec. Any other
            ' string, "LPS" included, reaches the Else arm and returns the value unscaled.
            If sUnitId.ToUpper() <> "LPM".ToUpper() Then
                If sUnitId.ToUpper = "CFM".ToUpper Then
                    'LPM->CFM
                    dParameterValue = dParameterValue * 0.03531466621 'LPM->CFM
                ElseIf sUnitId.ToUpper = "l/Sec".ToUpper Then
                    dParameterValue = dParameterValue * (1 / 60)   'LPM->LPS
                ElseIf sUnitId.ToUpper = "ml/min".ToUpper Then
                    dParameterValue = dParameterValue * (1000) 'LPM->ml/min
                ElseIf sUnitId.ToUpper = "ml/Sec".ToUpper Then
                    dParameterValue = dParameterValue * ((1000) / 60)  'LPM->ml/Sec
                Else
                    'Parameter unit cannot match. Write the original data to the dataset.
                End If
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "TVi".ToUpper) Then
            ' The base unit is ml. Because the comparison is case-insensitive, "ML" and "Ml" also
            ' count as the base unit and pass through. Only "CF" and "l" cause scaling.
            If sUnitId.ToUpper() <> "ml".ToUpper() Then
                If sUnitId.ToUpper = "CF".ToUpper Then
                    ' The CF conversion runs in two steps: first ml to litres, then litres to CF.
                    ' For example, 500 ml gives 0.5 L, then 0.5 × 0.035314666721 = 0.01765733...,
                    ' which rounds to 0.018.
                    dParameterValue = dParameterValue * 0.001 'ml->L
                    dParameterValue = dParameterValue * 0.035314666721 'ml-CF
                ElseIf sUnitId.ToUpper = "l".ToUpper Then
                    'ml->L
                    dParameterValue = dParameterValue * 0.001 'ml-L
                Else
                    'Parameter unit cannot match. Write the original data to the dataset.
                End If
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "TVe".ToUpper) Then
            ' This branch uses the same ml-based table as TVi. A target unit of "l" turns 450 into
            ' 0.45.
            If sUnitId.ToUpper() <> "ml".ToUpper() Then
                If sUnitId.ToUpper = "CF".ToUpper Then
                    dParameterValue = dParameterValue * 0.001 'ml->L
                    dParameterValue = dParameterValue * 0.035314666721 'ml-CF
                ElseIf sUnitId.ToUpper = "l".ToUpper Then
                    'ml->L
                    dParameterValue = dParameterValue * 0.001 'ml-L
                Else
                    'Parameter unit cannot match. Write the original data to the dataset.
                End If
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "SV".ToUpper) Then
            ' This is a third copy of the ml-based volume table. Changes to the CF or litre
            ' factors must be repeated here.
            If sUnitId.ToUpper() <> "ml".ToUpper() Then
                If sUnitId.ToUpper = "CF".ToUpper Then
                    dParameterValue = dParameterValue * 0.001 'ml->L
                    dParameterValue = dParameterValue * 0.035314666721 'ml-CF
                ElseIf sUnitId.ToUpper = "l".ToUpper Then
                    'ml->L
                    dParameterValue = dParameterValue * 0.001 'ml-L
                Else
                    'Parameter unit cannot match. Write the original data to the dataset.
                End If
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf sParameterName = "IE" Then 'Parameter name and unit judge
            ' Unlike the other branches, this one compares the name and the units with plain
            ' equality, so case matters. For example, "ie" or "X % OF E" matches nothing and the
            ' value is returned unscaled. The ratio form "1:n" passes through as it is.
            If sUnitId <> "1:n" Then
                If sUnitId = "x % of E" Then
                    ' Example: an input of 0.5 becomes 50.
                    dParameterValue = dParameterValue * 100 'The unit "x % of E" means I occupies x times E
                ElseIf sUnitId = "y % of ttl cycle" Then
                    ' This treats the input as a ratio r and returns the share of the whole cycle
                    ' as 100·r/(r+1). For example, r = 0.5 gives 50/1.5 = 33.333..., which is
                    ' stored as 33.333, and r = 1 gives 50. A unit string that matches neither
                    ' form has no Else arm, so the value stays as it is.
                    dParameterValue = (100 * dParameterValue / (dParameterValue + 1)) 'The unit "y % of ttl cycl" means I occupies y% of I and E
                End If
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "IT".ToUpper) Then
            ' This branch and the three time-named branches after it accept only seconds. Both
            ' arms assign the value to itself, so any unit returns the input with just the final
            ' rounding.
            If sUnitId.ToUpper() <> "Sec".ToUpper() Then
                dParameterValue = dParameterValue
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "IHT".ToUpper) Then
            If sUnitId.ToUpper() <> "Sec".ToUpper() Then
                dParameterValue = dParameterValue
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "ET".ToUpper) Then
            If sUnitId.ToUpper() <> "Sec".ToUpper() Then
                dParameterValue = dParameterValue
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "EHT".ToUpper) Then
            If sUnitId.ToUpper() <> "Sec".ToUpper() Then
                dParameterValue = dParameterValue
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "PIP".ToUpper) Then
            ' The base unit is cmH2O, and each of the eight listed units applies one multiplier.
            ' For example, 10 cmH2O to "KPa" gives 0.980665, which rounds to 0.981, and to "mbar"
            ' it gives 9.80665, which rounds to 9.807. A unit that is not listed falls to the Else
            ' arm and is returned unscaled.
            If sUnitId.ToUpper() <> "cmH2O".ToUpper() Then
                If sUnitId.ToUpper = "mmHg".ToUpper Then
                    ' Example: 20 × 0.73555912101 = 14.7111824202, which is returned as 14.711.
                    dParameterValue = dParameterValue * 0.73555912101
                ElseIf sUnitId.ToUpper = "PSIG".ToUpper Then
                    dParameterValue = dParameterValue * 0.014223343334
                ElseIf sUnitId.ToUpper = "KPa".ToUpper Then
                    dParameterValue = dParameterValue * 0.0980665
                ElseIf sUnitId.ToUpper = "bar".ToUpper Then
                    dParameterValue = dParameterValue * 0.000980665
                ElseIf sUnitId.ToUpper = "mbar".ToUpper Then
                    dParameterValue = dParameterValue * 0.980665
                ElseIf sUnitId.ToUpper = "atm".ToUpper Then
                    dParameterValue = dParameterValue * 0.0009678411054
                ElseIf sUnitId.ToUpper = "inH2O".ToUpper Then
                    dParameterValue = dParameterValue * 0.39370079004
                ElseIf sUnitId.ToUpper = "inHg".ToUpper Then
                    dParameterValue = dParameterValue * 0.028959020848
                Else
                    'Parameter unit cannot match. Write the original data to the dataset.
                End If
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "IPP".ToUpper) Then
            ' This is a separate copy of the cmH2O pressure table. It is repeated for MAP, PEEP,
            ' AP and MP below, so a factor change has to be made in each copy.
            If sUnitId.ToUpper() <> "cmH2O".ToUpper() Then
                If sUnitId.ToUpper = "mmHg".ToUpper Then
                    dParameterValue = dParameterValue * 0.73555912101
                ElseIf sUnitId.ToUpper = "PSIG".ToUpper Then
                    dParameterValue = dParameterValue * 0.014223343334
                ElseIf sUnitId.ToUpper = "KPa".ToUpper Then
                    dParameterValue = dParameterValue * 0.0980665
                ElseIf sUnitId.ToUpper = "bar".ToUpper Then
                    dParameterValue = dParameterValue * 0.000980665
                ElseIf sUnitId.ToUpper = "mbar".ToUpper Then
                    dParameterValue = dParameterValue * 0.980665
                ElseIf sUnitId.ToUpper = "atm".ToUpper Then
                    dParameterValue = dParameterValue * 0.0009678411054
                ElseIf sUnitId.ToUpper = "inH2O".ToUpper Then
                    dParameterValue = dParameterValue * 0.39370079004
                ElseIf sUnitId.ToUpper = "inHg".ToUpper Then
                    dParameterValue = dParameterValue * 0.028959020848
                Else
                    'Parameter unit cannot match. Write the original data to the dataset.
                End If
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "MAP".ToUpper) Then
            ' This uses the same cmH2O table as PIP, with the same eight target units and the same
            ' passthrough for unknown units.
            If sUnitId.ToUpper() <> "cmH2O".ToUpper() Then
                If sUnitId.ToUpper = "mmHg".ToUpper Then
                    dParameterValue = dParameterValue * 0.73555912101
                ElseIf sUnitId.ToUpper = "PSIG".ToUpper Then
                    dParameterValue = dParameterValue * 0.014223343334
                ElseIf sUnitId.ToUpper = "KPa".ToUpper Then
                    dParameterValue = dParameterValue * 0.0980665
                ElseIf sUnitId.ToUpper = "bar".ToUpper Then
                    dParameterValue = dParameterValue * 0.000980665
                ElseIf sUnitId.ToUpper = "mbar".ToUpper Then
                    dParameterValue = dParameterValue * 0.980665
                ElseIf sUnitId.ToUpper = "atm".ToUpper Then
                    dParameterValue = dParameterValue * 0.0009678411054
                ElseIf sUnitId.ToUpper = "inH2O".ToUpper Then
                    dParameterValue = dParameterValue * 0.39370079004
                ElseIf sUnitId.ToUpper = "inHg".ToUpper Then
                    dParameterValue = dParameterValue * 0.028959020848
                Else
                    'Parameter unit cannot match. Write the original data to the dataset.
                End If
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "PEEP".ToUpper) Then
            ' This is the cmH2O pressure table again. An input of 5 in "bar" gives 0.004903325,
            ' which the final rounding reduces to 0.005.
            If sUnitId.ToUpper() <> "cmH2O".ToUpper() Then
                If sUnitId.ToUpper = "mmHg".ToUpper Then
                    dParameterValue = dParameterValue * 0.73555912101
                ElseIf sUnitId.ToUpper = "PSIG".ToUpper Then
                    dParameterValue = dParameterValue * 0.014223343334
                ElseIf sUnitId.ToUpper = "KPa".ToUpper Then
                    dParameterValue = dParameterValue * 0.0980665
                ElseIf sUnitId.ToUpper = "bar".ToUpper Then
                    dParameterValue = dParameterValue * 0.000980665
                ElseIf sUnitId.ToUpper = "mbar".ToUpper Then
                    dParameterValue = dParameterValue * 0.980665
                ElseIf sUnitId.ToUpper = "atm".ToUpper Then
                    dParameterValue = dParameterValue * 0.0009678411054
                ElseIf sUnitId.ToUpper = "inH2O".ToUpper Then
                    dParameterValue = dParameterValue * 0.39370079004
                ElseIf sUnitId.ToUpper = "inHg".ToUpper Then
                    dParameterValue = dParameterValue * 0.028959020848
                Else
                    'Parameter unit cannot match. Write the original data to the dataset.
                End If
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "AP".ToUpper) Then
            If sUnitId.ToUpper() <> "cmH2O".ToUpper() Then
                If sUnitId.ToUpper = "mmHg".ToUpper Then
                    dParameterValue = dParameterValue * 0.73555912101
                ElseIf sUnitId.ToUpper = "PSIG".ToUpper Then
                    dParameterValue = dParameterValue * 0.014223343334
                ElseIf sUnitId.ToUpper = "KPa".ToUpper Then
                    dParameterValue = dParameterValue * 0.0980665
                ElseIf sUnitId.ToUpper = "bar".ToUpper Then
                    dParameterValue = dParameterValue * 0.000980665
                ElseIf sUnitId.ToUpper = "mbar".ToUpper Then
                    dParameterValue = dParameterValue * 0.980665
                ElseIf sUnitId.ToUpper = "atm".ToUpper Then
                    dParameterValue = dParameterValue * 0.0009678411054
                ElseIf sUnitId.ToUpper = "inH2O".ToUpper Then
                    dParameterValue = dParameterValue * 0.39370079004
                ElseIf sUnitId.ToUpper = "inHg".ToUpper Then
                    dParameterValue = dParameterValue * 0.028959020848
                Else
                    'Parameter unit cannot match. Write the original data to the dataset.
                End If
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "MP".ToUpper) Then
            ' This is the last copy of the eight-unit cmH2O table with an explicit Else. AC,
            ' AIRPRESS and LOWPRESS below list the same units in a different order.
            If sUnitId.ToUpper() <> "cmH2O".ToUpper() Then
                If sUnitId.ToUpper = "mmHg".ToUpper Then
                    dParameterValue = dParameterValue * 0.73555912101
                ElseIf sUnitId.ToUpper = "PSIG".ToUpper Then
                    dParameterValue = dParameterValue * 0.014223343334
                ElseIf sUnitId.ToUpper = "KPa".ToUpper Then
                    dParameterValue = dParameterValue * 0.0980665
                ElseIf sUnitId.ToUpper = "bar".ToUpper Then
                    dParameterValue = dParameterValue * 0.000980665
                ElseIf sUnitId.ToUpper = "mbar".ToUpper Then
                    dParameterValue = dParameterValue * 0.980665
                ElseIf sUnitId.ToUpper = "atm".ToUpper Then
                    dParameterValue = dParameterValue * 0.0009678411054
                ElseIf sUnitId.ToUpper = "inH2O".ToUpper Then
                    dParameterValue = dParameterValue * 0.39370079004
                ElseIf sUnitId.ToUpper = "inHg".ToUpper Then
                    dParameterValue = dParameterValue * 0.028959020848
                Else
                    'Parameter unit cannot match. Write the original data to the dataset.
                End If
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "TEMP".ToUpper) Then
            ' The input is treated as °C. A "°C" target keeps the value, "°F" applies the linear
            ' formula, and "K" takes the Else arm of this test. Any other unit string leaves the
            ' value as it is, because the inner chain has no Else.
            If sUnitId.ToUpper() <> "K".ToUpper() Then
                If sUnitId.ToUpper = "°C".ToUpper Then
                    'Output original data
                    dParameterValue = dParameterValue
                ElseIf sUnitId.ToUpper = "°F".ToUpper Then
                    ' Example: 37 °C becomes 1.8 × 37 + 32 = 98.6.
                    dParameterValue = 1.8 * dParameterValue + 32
                End If
            Else
                ' Kelvin is reached through the Else arm of the "not K" test. For example, 37
                ' becomes 310.15.
                dParameterValue = dParameterValue + 273.15
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "RELHUM".ToUpper) Then
            ' Both arms pass the value through, so whatever unit is given, only the final rounding
            ' applies.
            If sUnitId.ToUpper() <> "%".ToUpper() Then
                dParameterValue = dParameterValue
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "LC".ToUpper) Then
            ' The base unit is ml/cmH2O. Only "ml/Kpa" is scaled; any other unit returns the input
            ' as it is.
            If sUnitId.ToUpper() <> "ml/cmH2O".ToUpper() Then
                If sUnitId.ToUpper = "ml/Kpa".ToUpper Then
                    ' Example: 5 × 10.197162 = 50.98581, which the final rounding turns into
                    ' 50.986.
                    dParameterValue = dParameterValue * 10.197162 'ml/KPa->ml/cmH2O
                End If
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "OL".ToUpper) Then
            ' As with RELHUM, every unit returns the input rounded to three decimals.
            If sUnitId.ToUpper() <> "%".ToUpper() Then
                dParameterValue = dParameterValue
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "FLOW".ToUpper) Then
            ' This uses the same LPM table as MV, but its literals are written in lower case.
            ' Since both sides are upper-cased, "l/sec" and "l/Sec" match alike. "LPS" is not
            ' listed here.
            If sUnitId.ToUpper() <> "LPM".ToUpper() Then
                If sUnitId.ToUpper = "CFM".ToUpper Then
                    'LPM->CFM
                    dParameterValue = dParameterValue * 0.03531466621 'LPM->CFM
                ElseIf sUnitId.ToUpper = "l/sec".ToUpper Then
                    dParameterValue = dParameterValue * (1 / 60)   'LPM->LPS
                ElseIf sUnitId.ToUpper = "ml/min".ToUpper Then
                    dParameterValue = dParameterValue * (1000) 'LPM->ml/min
                ElseIf sUnitId.ToUpper = "ml/sec".ToUpper Then
                    dParameterValue = dParameterValue * ((1000) / 60)  'LPM->ml/Sec
                Else
                    'Parameter unit cannot match. Write the original data to the dataset.
                End If
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "AC".ToUpper) Then
            ' This uses the same cmH2O multipliers as PIP, listed in a different order. There is
            ' no Else arm, but an unmatched unit still ends with the value unchanged.
            If sUnitId.ToUpper() <> "cmH2O".ToUpper() Then
                If sUnitId.ToUpper = "mbar".ToUpper Then
                    dParameterValue = dParameterValue * 0.980665
                ElseIf sUnitId.ToUpper = "Bar".ToUpper Then
                    dParameterValue = dParameterValue * 0.000980665
                ElseIf sUnitId.ToUpper = "mmHg".ToUpper Then
                    dParameterValue = dParameterValue * 0.73555912101
                ElseIf sUnitId.ToUpper = "inHg".ToUpper Then
                    dParameterValue = dParameterValue * 0.028959020848
                ElseIf sUnitId.ToUpper = "inH2O".ToUpper Then
                    dParameterValue = dParameterValue * 0.39370079004
                ElseIf sUnitId.ToUpper = "PSIG".ToUpper Then
                    dParameterValue = dParameterValue * 0.014223343334
                ElseIf sUnitId.ToUpper = "Atm".ToUpper Then
                    dParameterValue = dParameterValue * 0.0009678411054
                ElseIf sUnitId.ToUpper = "kPa".ToUpper Then
                    dParameterValue = dParameterValue * 0.0980665
                End If
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "AIRPRESS".ToUpper) Then
            ' This is an independent copy of the AC pressure table. Matching is case-insensitive,
            ' so "Bar" and "bar" are the same.
            If sUnitId.ToUpper() <> "cmH2O".ToUpper() Then
                If sUnitId.ToUpper = "mbar".ToUpper Then
                    dParameterValue = dParameterValue * 0.980665
                ElseIf sUnitId.ToUpper = "Bar".ToUpper Then
                    dParameterValue = dParameterValue * 0.000980665
                ElseIf sUnitId.ToUpper = "mmHg".ToUpper Then
                    dParameterValue = dParameterValue * 0.73555912101
                ElseIf sUnitId.ToUpper = "inHg".ToUpper Then
                    dParameterValue = dParameterValue * 0.028959020848
                ElseIf sUnitId.ToUpper = "inH2O".ToUpper Then
                    dParameterValue = dParameterValue * 0.39370079004
                ElseIf sUnitId.ToUpper = "PSIG".ToUpper Then
                    dParameterValue = dParameterValue * 0.014223343334
                ElseIf sUnitId.ToUpper = "Atm".ToUpper Then
                    dParameterValue = dParameterValue * 0.0009678411054
                ElseIf sUnitId.ToUpper = "kPa".ToUpper Then
                    dParameterValue = dParameterValue * 0.0980665
                End If
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "LOWPRESS".ToUpper) Then
            ' This is a third copy of the cmH2O table in AC order. Keep its factors in step with
            ' the other pressure branches.
            If sUnitId.ToUpper() <> "cmH2O".ToUpper() Then
                If sUnitId.ToUpper = "mbar".ToUpper Then
                    dParameterValue = dParameterValue * 0.980665
                ElseIf sUnitId.ToUpper = "Bar".ToUpper Then
                    dParameterValue = dParameterValue * 0.000980665
                ElseIf sUnitId.ToUpper = "mmHg".ToUpper Then
                    dParameterValue = dParameterValue * 0.73555912101
                ElseIf sUnitId.ToUpper = "inHg".ToUpper Then
                    dParameterValue = dParameterValue * 0.028959020848
                ElseIf sUnitId.ToUpper = "inH2O".ToUpper Then
                    dParameterValue = dParameterValue * 0.39370079004
                ElseIf sUnitId.ToUpper = "PSIG".ToUpper Then
                    dParameterValue = dParameterValue * 0.014223343334
                ElseIf sUnitId.ToUpper = "Atm".ToUpper Then
                    dParameterValue = dParameterValue * 0.0009678411054
                ElseIf sUnitId.ToUpper = "kPa".ToUpper Then
                    dParameterValue = dParameterValue * 0.0980665
                End If
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "HIGHPRESS".ToUpper) Then
            ' Unlike the other pressure names, the base unit here is PSI, so the multipliers are
            ' larger than in the cmH2O tables. A "PSI" target passes through, and any unlisted
            ' unit is left unscaled.
            If sUnitId.ToUpper() <> "PSI".ToUpper() Then
                If sUnitId.ToUpper = "mbar".ToUpper Then
                    ' Example: 2 PSI gives 2 × 68.9475728 = 137.8951456 mbar, which is returned as
                    ' 137.895.
                    dParameterValue = dParameterValue * 68.9475728
                ElseIf sUnitId.ToUpper = "Bar".ToUpper Then
                    dParameterValue = dParameterValue * 0.0689475728
                ElseIf sUnitId.ToUpper = "mmHg".ToUpper Then
                    dParameterValue = dParameterValue * 51.714924102
                ElseIf sUnitId.ToUpper = "inHg".ToUpper Then
                    dParameterValue = dParameterValue * 2.0360206576
                ElseIf sUnitId.ToUpper = "inH2O".ToUpper Then
                    dParameterValue = dParameterValue * 27.679904843
                ElseIf sUnitId.ToUpper = "cmH2O".ToUpper Then
                    ' Example: 1 PSI becomes 70.30695783, which the final rounding turns into
                    ' 70.307.
                    dParameterValue = dParameterValue * 70.30695783
                ElseIf sUnitId.ToUpper = "Atm".ToUpper Then
                    dParameterValue = dParameterValue * 0.068045957064
                ElseIf sUnitId.ToUpper = "kPa".ToUpper Then
                    dParameterValue = dParameterValue * 6.89475728
                End If
            Else
                'Output original data
                dParameterValue = dParameterValue
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "VOL".ToUpper) Then
            ' The base unit is ml. There is no Else arm for either test, so "ml" and any unlisted
            ' unit both keep the input value.
            If sUnitId.ToUpper() <> "ml".ToUpper() Then
                If sUnitId.ToUpper = "L".ToUpper Then
                    dParameterValue = dParameterValue * 0.001 'ml->L
                ElseIf sUnitId.ToUpper = "CF".ToUpper Then
                    ' As in the TVi branch, the value is scaled to litres and then to CF. For
                    ' example, 1000 ml becomes 1 L and then 0.035314666721, which rounds to 0.035.
                    dParameterValue = dParameterValue * 0.001 'ml->L
                    dParameterValue = dParameterValue * 0.035314666721 'ml-CF
                End If
            End If
        ElseIf String.Equals(sParameterName.ToUpper, "Bp".ToUpper) Then
            ' The base unit is mmHg. This is the only branch that rounds to two decimals before
            ' the shared three-decimal step. That step then cannot add precision back, so results
            ' here end with at most two decimals.
            If sUnitId.ToUpper() <> "mmHg".ToUpper Then
                If sUnitId.ToUpper = "PSIG".ToUpper Then
                    dParameterValue = dParameterValue * 0.019336777871 'Bp->PSIG
                ElseIf sUnitId.ToUpper = "KPa".ToUpper Then
                    ' Example: 760 mmHg becomes 101.3250164 kPa. The two-decimal format makes it
                    ' "101.33", and that value survives the final three-decimal pass as 101.33.
                    dParameterValue = dParameterValue * 0.13332239 'Bp->KPa
                ElseIf sUnitId.ToUpper = "atm".ToUpper Then
                    dParameterValue = dParameterValue * 0.0013157895568 'Bp->atm
                ElseIf sUnitId.ToUpper = "bar".ToUpper Then
                    dParameterValue = dParameterValue * 0.0013332239 'Bp->bar
                ElseIf sUnitId.ToUpper = "mbar".ToUpper Then
                    dParameterValue = dParameterValue * 1.3332239 'Bp->mbar
                ElseIf sUnitId.ToUpper = "inH2O".ToUpper Then
                    dParameterValue = dParameterValue * 0.53524017145 'Bp->inH2O
                ElseIf sUnitId.ToUpper = "inHg".ToUpper Then
                    dParameterValue = dParameterValue * 0.039370079197 'Bp->inHg
                ElseIf sUnitId.ToUpper = "cmH2O".ToUpper Then
                    ' Example: 760 × 1.3595100264 = 1033.22762..., which the two-decimal step
                    ' makes 1033.23.
                    dParameterValue = dParameterValue * 1.3595100264 'Bp->cmH2O
                End If
                'Two decimal places
                dParameterValue = String.Format("{0:0.00}", dParameterValue)
            Else
                'Two decimal places
                dParameterValue = String.Format("{0:0.00}", dParameterValue)
            End If

        End If

        'one text box related to the value of three decimal places
        dParameterValue = String.Format("{0:0.000}", dParameterValue)
        ' The value returned has been rounded through String.Format and converted back to Double.
        ' For example, 3.531466621 becomes "3.531" and then 3.531. That round trip needs Option
        ' Strict Off. Both the formatting and the implicit conversion use the current culture's
        ' number format.
        Return dParameterValue
    End Function
End Class

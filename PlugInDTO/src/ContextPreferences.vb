' Deep-copies a tree of gas calculator preference objects and lets the leaf value objects be read
' or written by property name. Each Clone builds a new instance, assigns the scalar members
' directly and calls Clone on the nested part. Cloning a top-level setting therefore descends
' through its Inspiratory and Expiratory parts down to their Value objects. The value classes add
' a string indexer and a write-only named property, and both scan the type's public properties
' with reflection and pass values as Double.
Partial Public Class PreferenceGasCalculatorCalculatorSettingsViscosity

    ''' <summary>
    ''' Copies DisplayName and ParamID, then clones both direction parts, so the copy holds new
    ''' Inspiratory and Expiratory objects. Both parts must be non-null, or the Clone calls raise a
    ''' NullReferenceException.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorSettingsViscosity
        Dim ObjS As New PreferenceGasCalculatorCalculatorSettingsViscosity
        ObjS.DisplayName = Me.DisplayName
        ObjS.Expiratory = Me.Expiratory.Clone
        ObjS.Inspiratory = Me.Inspiratory.Clone
        ObjS.ParamID = Me.ParamID
        Return ObjS
    End Function

End Class
Partial Public Class PreferenceGasCalculatorCalculatorSettingsViscosityInspiratory

    Public Function Clone() As PreferenceGasCalculatorCalculatorSettingsViscosityInspiratory
        Dim ObjS As New PreferenceGasCalculatorCalculatorSettingsViscosityInspiratory
        ObjS.Datatype = Me.Datatype
        ObjS.MaxValue = Me.MaxValue
        ObjS.MinValue = Me.MinValue
        ObjS.NoofDecimals = Me.NoofDecimals
        ObjS.NoOfIntegers = Me.NoOfIntegers
        ObjS.ParamID = Me.ParamID
        ' Value is the only member copied through Clone here; the limits, digit counts and IDs are
        ' plain assignments.
        ObjS.Value = Me.Value.Clone
        Return ObjS
    End Function

End Class
Partial Public Class PreferenceGasCalculatorCalculatorSettingsViscosityInspiratoryValue
    ''' <summary>
    ''' Returns the named property converted with CDbl, so obj("BG3") yields BG3 as a Double. The
    ''' name must equal a property name under the = comparison. If nothing matches, the loop ends
    ''' and the getter falls through to the Double default, so a misspelt name reads as 0 instead of
    ''' failing.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            ' The property list is fetched again on every read, so each lookup costs a full
            ' reflection scan.
            Dim Props As System.Reflection.PropertyInfo() = GetType(PreferenceGasCalculatorCalculatorSettingsViscosityInspiratoryValue).GetProperties()
            For Each Prop As System.Reflection.PropertyInfo In Props
                Dim PropertyName As String = Prop.Name.ToString
                If PropName = PropertyName Then
                    Dim DblVal As Double
                    ' An empty index array is passed because the BG properties take no parameters.
                    ' CDbl throws if the stored value cannot convert to Double.
                    DblVal = CDbl(Prop.GetValue(Me, New Object() {}))
                    Return DblVal
                End If
            Next
        End Get
    End Property
    ''' <summary>
    ''' Write counterpart of the indexer: obj.SetPropertyValue("BG3") = 1.5 assigns 1.5 to BG3. An
    ''' unmatched name changes nothing and raises no error.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim Props As System.Reflection.PropertyInfo() = GetType(PreferenceGasCalculatorCalculatorSettingsViscosityInspiratoryValue).GetProperties()
            For Each Prop As System.Reflection.PropertyInfo In Props
                Dim PropertyName As String = Prop.Name.ToString
                ' The loop keeps scanning after a match. SetValue needs the target property to
                ' accept a Double, otherwise reflection throws.
                If PropName = PropertyName Then Prop.SetValue(Me, value, Nothing)
            Next
        End Set
    End Property

    ''' <summary>
    ''' Copies all thirteen BG members by plain assignment into a fresh instance. Any BG member
    ''' added to the class must also be added here, or the clone leaves it at its default.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorSettingsViscosityInspiratoryValue
        Dim ObjS As New PreferenceGasCalculatorCalculatorSettingsViscosityInspiratoryValue

        ObjS.BG1 = Me.BG1
        ObjS.BG2 = Me.BG2
        ObjS.BG3 = Me.BG3
        ObjS.BG4 = Me.BG4
        ObjS.BG5 = Me.BG5
        ObjS.BG6 = Me.BG6
        ObjS.BG7 = Me.BG7
        ObjS.BG8 = Me.BG8
        ObjS.BG9 = Me.BG9
        ObjS.BG10 = Me.BG10
        ObjS.BG11 = Me.BG11
        ObjS.BG12 = Me.BG12
        ObjS.BG13 = Me.BG13
        Return ObjS
    End Function
End Class
Partial Public Class PreferenceGasCalculatorCalculatorSettingsViscosityExpiratory

    ''' <summary>
    ''' Mirrors the inspiratory Clone for the expiratory side: limits and IDs are assigned, and only
    ''' Value goes through its own Clone, so it must be non-null.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorSettingsViscosityExpiratory
        Dim ObjS As New PreferenceGasCalculatorCalculatorSettingsViscosityExpiratory
        ObjS.Datatype = Me.Datatype
        ObjS.MaxValue = Me.MaxValue
        ObjS.MinValue = Me.MinValue
        ObjS.NoofDecimals = Me.NoofDecimals
        ObjS.NoOfIntegers = Me.NoOfIntegers
        ObjS.ParamID = Me.ParamID
        ObjS.Value = Me.Value.Clone
        Return ObjS
    End Function
End Class
Partial Public Class PreferenceGasCalculatorCalculatorSettingsViscosityExpiratoryValue
    ''' <summary>
    ''' Same by-name read as on the inspiratory value, but the reflection scan runs over this
    ''' expiratory type; unknown names return 0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            Dim Props As System.Reflection.PropertyInfo() = GetType(PreferenceGasCalculatorCalculatorSettingsViscosityExpiratoryValue).GetProperties()
            For Each Prop As System.Reflection.PropertyInfo In Props
                Dim PropertyName As String = Prop.Name.ToString
                If PropName = PropertyName Then
                    Dim DblVal As Double
                    DblVal = CDbl(Prop.GetValue(Me, New Object() {}))
                    Return DblVal
                End If
            Next
        End Get
    End Property
    ''' <summary>
    ''' By-name write for the expiratory value; properties whose names differ from PropName are left
    ''' untouched.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim Props As System.Reflection.PropertyInfo() = GetType(PreferenceGasCalculatorCalculatorSettingsViscosityExpiratoryValue).GetProperties()
            For Each Prop As System.Reflection.PropertyInfo In Props
                Dim PropertyName As String = Prop.Name.ToString
                If PropName = PropertyName Then Prop.SetValue(Me, value, Nothing)
            Next
        End Set
    End Property

    ''' <summary>
    ''' Thirteen BG assignments into a new object, kept in step with the inspiratory value Clone.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorSettingsViscosityExpiratoryValue
        Dim ObjS As New PreferenceGasCalculatorCalculatorSettingsViscosityExpiratoryValue
        ObjS.BG1 = Me.BG1
        ObjS.BG2 = Me.BG2
        ObjS.BG3 = Me.BG3
        ObjS.BG4 = Me.BG4
        ObjS.BG5 = Me.BG5
        ObjS.BG6 = Me.BG6
        ObjS.BG7 = Me.BG7
        ObjS.BG8 = Me.BG8
        ObjS.BG9 = Me.BG9
        ObjS.BG10 = Me.BG10
        ObjS.BG11 = Me.BG11
        ObjS.BG12 = Me.BG12
        ObjS.BG13 = Me.BG13
        Return ObjS
    End Function
End Class
Partial Public Class PreferenceGasCalculatorCalculatorSettingsMolecularWeight

    ''' <summary>
    ''' Molecular weight counterpart of the viscosity Clone: both nested parts are cloned, so both
    ''' must be set before calling.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorSettingsMolecularWeight
        Dim ObjS As New PreferenceGasCalculatorCalculatorSettingsMolecularWeight
        ObjS.DisplayName = Me.DisplayName
        ObjS.Expiratory = Me.Expiratory.Clone
        ObjS.Inspiratory = Me.Inspiratory.Clone
        ObjS.ParamID = Me.ParamID
        Return ObjS
    End Function
End Class
Partial Public Class PreferenceGasCalculatorCalculatorSettingsMolecularWeightInspiratory

    ''' <summary>
    ''' Assigns the limits and digit counts, then clones Value so the copy does not reuse the
    ''' source's Value object.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorSettingsMolecularWeightInspiratory
        Dim ObjS As New PreferenceGasCalculatorCalculatorSettingsMolecularWeightInspiratory
        ObjS.Datatype = Me.Datatype
        ObjS.MaxValue = Me.MaxValue
        ObjS.MinValue = Me.MinValue
        ObjS.NoofDecimals = Me.NoofDecimals
        ObjS.NoOfIntegers = Me.NoOfIntegers
        ObjS.ParamID = Me.ParamID
        ObjS.Value = Me.Value.Clone
        Return ObjS
    End Function
End Class
Partial Public Class PreferenceGasCalculatorCalculatorSettingsMolecularWeightInspiratoryValue
    ''' <summary>
    ''' Reads a named property of this value as a Double through reflection, so obj("BG13") returns
    ''' BG13 and an unknown name returns 0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            Dim Props As System.Reflection.PropertyInfo() = GetType(PreferenceGasCalculatorCalculatorSettingsMolecularWeightInspiratoryValue).GetProperties()
            For Each Prop As System.Reflection.PropertyInfo In Props
                Dim PropertyName As String = Prop.Name.ToString
                If PropName = PropertyName Then
                    Dim DblVal As Double
                    DblVal = CDbl(Prop.GetValue(Me, New Object() {}))
                    Return DblVal
                End If

            Next
        End Get
    End Property
    ''' <summary>
    ''' Scans all public properties and assigns on an exact name match; with no match the call does
    ''' nothing.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim Props As System.Reflection.PropertyInfo() = GetType(PreferenceGasCalculatorCalculatorSettingsMolecularWeightInspiratoryValue).GetProperties()
            For Each Prop As System.Reflection.PropertyInfo In Props
                Dim PropertyName As String = Prop.Name.ToString
                If PropName = PropertyName Then Prop.SetValue(Me, value, Nothing)

            Next
        End Set
    End Property

    ''' <summary>
    ''' BG1 through BG13 are copied one by one, and each assignment is independent of the others, so
    ''' their order does not matter.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorSettingsMolecularWeightInspiratoryValue
        Dim ObjS As New PreferenceGasCalculatorCalculatorSettingsMolecularWeightInspiratoryValue
        ObjS.BG1 = Me.BG1
        ObjS.BG2 = Me.BG2
        ObjS.BG3 = Me.BG3
        ObjS.BG4 = Me.BG4
        ObjS.BG5 = Me.BG5
        ObjS.BG6 = Me.BG6
        ObjS.BG7 = Me.BG7
        ObjS.BG8 = Me.BG8
        ObjS.BG9 = Me.BG9
        ObjS.BG10 = Me.BG10
        ObjS.BG11 = Me.BG11
        ObjS.BG12 = Me.BG12
        ObjS.BG13 = Me.BG13
        Return ObjS
    End Function
End Class
Partial Public Class PreferenceGasCalculatorCalculatorSettingsMolecularWeightExpiratory

    ''' <summary>
    ''' Builds the expiratory molecular weight copy the same way as its inspiratory sibling, ending
    ''' with Value.Clone, which needs Value to be non-null.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorSettingsMolecularWeightExpiratory
        Dim ObjS As New PreferenceGasCalculatorCalculatorSettingsMolecularWeightExpiratory
        ObjS.Datatype = Me.Datatype
        ObjS.MaxValue = Me.MaxValue
        ObjS.MinValue = Me.MinValue
        ObjS.NoofDecimals = Me.NoofDecimals
        ObjS.NoOfIntegers = Me.NoOfIntegers
        ObjS.ParamID = Me.ParamID
        ObjS.Value = Me.Value.Clone
        Return ObjS
    End Function
End Class
